''' <summary>
''' Covers the picture panel and the list update, with a Webserver running in each test. Seiten maps
''' a URL path to the bytes served there, and Anzahl(path) is checked against the number of loads
''' each action should cause. Selecting a row or pressing Preview shows Panel2 and loads the row's
''' picture. «, » and ~ step within the list's bounds or reload the picture. pic sizes PictureBox1
''' by the image's aspect ratio. The Update menu replaces webcams.xml from the server, or keeps the
''' file when nothing is served.
''' </summary>
Public Class VorschauTests
    <Fact>
    Public Sub ZeilenwahlUndVorschauKnopfZeigenDasBild()
        Using server As New Webserver()
            ' The key is the URL path alone, so the Hamburg row's picture is served whatever host
            ' its URL names.
            server.Seiten("/hafen.jpg") = Webserver.Bild(320, 240)
            Dim f = Starte("de-DE")
            f.ListView1.Items(1).Selected = True
            ' PictureBox1 may turn visible only after the download, so the test waits for it
            ' instead of asserting at once.
            Assert.True(Warte(Function() f.PictureBox1.Visible))
            Assert.True(f.Panel2.Visible)
            Assert.Equal("Hafen (Hamburg)", f.Label3.Text)
            Assert.Equal(New Size(320, 240), f.PictureBox1.Image.Size)
            f.Button2.PerformClick()
            Assert.False(f.Panel2.Visible)
            f.Button1.PerformClick()
            Assert.True(f.Panel2.Visible)
            ' One fetch comes from the row selection and one from Preview. Preview downloads the
            ' picture again instead of reusing the one already shown.
            Assert.Equal(2, server.Anzahl("/hafen.jpg"))
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub PanelKnoepfeBlaetternUndLadenNeu()
        Using server As New Webserver()
            Dim sat = "/v2/img/wx/SAT_w30/GOES12/l/" & Now.ToString("yyyyMMdd") & "0000.jpg"
            For Each pfad In {"/zugspitze.jpg", "/hafen.jpg", "/dom.jpg", sat}
                server.Seiten(pfad) = Webserver.Bild(40, 30)
            Next
            Dim f = Starte("de-DE")
            f.ListView1.Items(0).Selected = True
            Assert.True(Warte(Function() f.Label3.Text = "Zugspitze (Alpen)" AndAlso f.PictureBox1.Visible))
            ' « does not go before the first row.
            f.Button5.PerformClick()
            ' Nothing is awaited here, so the message loop runs for 300 ms to let any stray load
            ' happen. Only then does the test check that nn stayed 0 and that no second fetch was
            ' made.
            Warte(Function() False, 300)
            Assert.Equal(0, nn)
            Assert.Equal(1, server.Anzahl("/zugspitze.jpg"))
            f.Button4.PerformClick()
            Assert.True(Warte(Function() f.Label3.Text = "Hafen (Hamburg)" AndAlso f.PictureBox1.Visible))
            f.Button5.PerformClick()
            Assert.True(Warte(Function() f.Label3.Text = "Zugspitze (Alpen)" AndAlso f.PictureBox1.Visible))
            ' The last row is the Earth, whose picture is today's from the satellite server.
            f.ListView1.Items(3).Selected = True
            Assert.True(Warte(Function() f.Label3.Text = "Erde (Satellit)" AndAlso f.PictureBox1.Visible))
            Assert.Equal(1, server.Anzahl(sat))
            ' » does not go past the last row; ~ loads the picture again.
            f.Button4.PerformClick()
            Warte(Function() False, 300)
            ' nn stays 3 at the last of four rows and nothing new is fetched, while ~ below
            ' fetches the same picture again straight away.
            Assert.Equal(3, nn)
            Assert.Equal(1, server.Anzahl(sat))
            f.Button3.PerformClick()
            Assert.Equal(2, server.Anzahl(sat))
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub BildgroesseNachSeitenverhaeltnis()
        Using server As New Webserver()
            server.Seiten("/breit.jpg") = Webserver.Bild(400, 100)
            server.Seiten("/hoch.jpg") = Webserver.Bild(100, 200)
            server.Seiten("/quadrat.jpg") = Webserver.Bild(100, 100)
            Dim f = Starte("de-DE")
            ' pic is called directly, so Panel2 is made visible by hand. hoehe is the panel height
            ' below the picture's top, less a 4-pixel margin.
            f.Panel2.Visible = True
            Dim p = f.PictureBox1
            Dim breite = f.Panel2.Width, hoehe = f.Panel2.Height - p.Top - 4
            ' Wide: the full panel width.
            f.pic("http://cam.example/breit.jpg")
            ' A 400x100 image is four times as wide as high. With a panel width of 240 it gets 232
            ' by 58 at (4, 24).
            Assert.Equal(New Rectangle(4, 24, breite - 8, CInt((breite - 8) / 4)), p.Bounds)
            ' Tall: the height left below the buttons, centred.
            f.pic("http://cam.example/hoch.jpg")
            ' A 100x200 image is half as wide as high. With hoehe 200 it is 100 wide, and its left
            ' edge is (breite − 100) / 2.
            Assert.Equal(New Rectangle(CInt((breite - CInt(hoehe / 2)) / 2), 24, CInt(hoehe / 2), hoehe), p.Bounds)
            ' Square: as high as tall, and as wide as high.
            f.pic("http://cam.example/quadrat.jpg")
            Assert.Equal(New Rectangle(CInt((breite - hoehe) / 2), 24, hoehe, hoehe), p.Bounds)
            ' A failed download leaves no picture; a resize lays out the panel's buttons all the same.
            f.pic("http://cam.example/fehlt.jpg")
            f.ClientSize = New Size(300, 400)
            ' At a client width of 300, Button2's Left is expected to be 280.
            Assert.Equal(280, f.Button2.Left)
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub UpdateErsetztDieListe()
        ' The test overwrites webcams.xml in the program folder. It therefore keeps the text and
        ' writes it back in Finally, even when an assertion fails.
        Dim datei = Pfad & "webcams.xml"
        Dim alt = IO.File.ReadAllText(datei)
        Try
            Using server As New Webserver()
                ' The served file is the current one with one more ID 1 entry, Tor in Berlin,
                ' placed before the Earth. The count therefore rises from 4 to 5, and Berlin sorts
                ' Tor into the second row.
                server.Seiten("/download/radio/webcams.xml") = Text.Encoding.UTF8.GetBytes(alt.Replace("<webcams><Webcam>Erde", "<webcams><Webcam>Tor</Webcam><Standort>Berlin</Standort><URL>http://cam.example/tor.jpg</URL><ID>1</ID></webcams><webcams><Webcam>Erde"))
                Dim f = Starte("de-DE")
                ' The answer is armed before the click because the update box is modal, and the
                ' click returns only once that box is answered.
                Antworte("OK")
                f.MenuItem9.PerformClick()
                Assert.Equal("Update...", Titel)
                Assert.Equal("Auswahl: (5)", f.Label4.Text)
                Assert.Equal("Tor", f.ListView1.Items(1).Text)
                Assert.Contains("<Webcam>Tor</Webcam>", IO.File.ReadAllText(datei))
                f.Close()
            End Using
        Finally
            IO.File.WriteAllText(datei, alt)
        End Try
    End Sub

    <Fact>
    Public Sub UpdateOhneVerbindungBehaeltDieDatei()
        ' No page is set, so the list cannot be fetched and the notice box appears, while the file
        ' and its four rows stay as they were.
        Using server As New Webserver()
            Dim f = Starte("de-DE")
            Dim alt = IO.File.ReadAllText(Pfad & "webcams.xml")
            Antworte("OK")
            f.MenuItem9.PerformClick()
            Assert.Equal("Hinweis...", Titel)
            Assert.Equal(alt, IO.File.ReadAllText(Pfad & "webcams.xml"))
            Assert.Equal("Auswahl: (4)", f.Label4.Text)
            f.Close()
        End Using
    End Sub
End Class
