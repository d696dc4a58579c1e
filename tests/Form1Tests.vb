<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Each test starts Form1 through Starte, acts on it as a user would, and checks the rows, labels
''' and modal boxes. Tests run one after another because they share Module1's globals, the box form
''' mb and the list file.
''' </summary>
Public Class Form1Tests
    ''' <summary>
    ''' Flattens the list into name, location and URL for each row, joined by | and ended by ;, so a
    ''' whole list is compared in one assertion. It relies on every row having three subitems.
    ''' </summary>
    Private Shared Function Zeilen(ByVal f As Form1) As String
        Dim s = ""
        For Each item As ListViewItem In f.ListView1.Items
            s &= item.Text & "|" & item.SubItems(1).Text & "|" & item.SubItems(2).Text & ";"
        Next
        Return s
    End Function

    <Fact>
    Public Sub StartZeigtDieWebcamliste()
        Dim f = Starte("de-DE")
        ' At start, the first entry, the webcam list, is chosen.
        Assert.Equal(0, f.ComboBox2.SelectedIndex)
        ' Only ID 1 rows, sorted by location.
        Assert.Equal("Zugspitze|Alpen|http://cam.alpen.example/zugspitze.jpg;Hafen|Hamburg|http://cam.hamburg.example/hafen.jpg;Dom|Köln|http://cam.koeln.example/dom.jpg;Erde|Satellit|Sat;", Zeilen(f))
        ' The label's count includes the Earth row, whose URL is Sat, so four rows give (4).
        Assert.Equal("Auswahl: (4)", f.Label4.Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub ListenWechselnMitDerAuswahl()
        ' The own list file gets five lines: one blank, one with only two fields, and one after
        ' that.
        SchreibeListe("Turm|Pisa|http://cam.pisa.example/turm.jpg", "", "Brücke|Mostar|http://cam.mostar.example/b.jpg", "kaputt|ohne URL", "Spät|Nie|http://x.example/y.jpg")
        Dim f = Starte("de-DE")
        f.ComboBox2.SelectedIndex = 1
        Assert.Equal("Nachrichten|Berlin|http://video.berlin.example/live.wmv;Strand|Sylt|http://video.sylt.example/strand.asx;", Zeilen(f))
        Assert.Equal("Auswahl: (2)", f.Label4.Text)
        ' The blank line is skipped; the short line is read with its fields missing, and the rows after it too.
        f.ComboBox2.SelectedIndex = 2
        ' Four rows come from five lines, because only the blank line is dropped and the two-field
        ' row gets an empty URL.
        Assert.Equal("Turm|Pisa|http://cam.pisa.example/turm.jpg;Brücke|Mostar|http://cam.mostar.example/b.jpg;kaputt|ohne URL|;Spät|Nie|http://x.example/y.jpg;", Zeilen(f))
        Assert.Equal("Auswahl: (4)", f.Label4.Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub EnglischLiestDieEnglischeListe()
        Dim f = Starte("en-US")
        ' An English UI culture sets Sprache to 1, which switches the menu texts, the list names
        ' and the list that is read.
        Assert.Equal(1, Sprache)
        Assert.Equal("Exit", f.MenuItem1.Text)
        Assert.Equal("Preview", f.Button1.Text)
        Assert.Equal(New Object() {"Webcamlist", "Video Webcams", "Own List"}, f.ComboBox2.Items.Cast(Of Object).ToArray())
        ' The English list has its own names but is still sorted by location, which here puts
        ' Cologne before Hamburg.
        Assert.Equal("Zugspitze|Alps|http://cam.alpen.example/zugspitze.jpg;Cathedral|Cologne|http://cam.koeln.example/dom.jpg;Harbour|Hamburg|http://cam.hamburg.example/hafen.jpg;Earth|Satellite|Sat;", Zeilen(f))
        Assert.Equal("Choice: (4)", f.Label4.Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub HilfeZeigtDenTextImEigenenFenster()
        Dim f = Starte("de-DE")
        Dim farbe As Color, bild As Boolean
        ' The timer reads the box while it is modal and then presses its Button1. The values are
        ' copied out because the asserts run only after the box has returned.
        Antworte(Sub(box)
                     farbe = mb.BackColor
                     bild = mb.PictureBox1.Image Is mb.PictureBox3.Image
                     mb.Button1.PerformClick()
                 End Sub)
        f.MenuItem3.PerformClick()
        Assert.Equal("Hilfe...", mb.Label1.Text)
        Assert.StartsWith("Um die Bilder der Webcams anzuzeigen", mb.TextBox1.Text)
        Assert.Equal(Color.FromArgb(200, 255, 198), farbe)
        Assert.True(bild)
        ' mbOK holds the box's answer, which is 4 after Button1.
        Assert.Equal(4, mbOK)
        f.Close()
    End Sub

    <Fact>
    Public Sub MsgBoxBFarbeUndBildNachIcon()
        ' The MsgBoxStyle values Critical, Exclamation and Information pair by index with a
        ' picture box and a back colour, e.g. 48 with PictureBox4 and the second colour.
        Dim icons = New Integer() {16, 48, 64}
        Dim bilder = New PictureBox() {mb.PictureBox5, mb.PictureBox4, mb.PictureBox2}
        Dim farben = New Color() {Color.FromArgb(246, 243, 206), Color.FromArgb(255, 222, 198), Color.FromArgb(198, 231, 255)}
        For i = 0 To 2
            Dim farbe As Color, bild As Image = Nothing
            ' Closed without OK, the box answers 3.
            Antworte(Sub(box)
                         farbe = box.BackColor
                         bild = mb.PictureBox1.Image
                         box.Close()
                     End Sub)
            Assert.Equal(3, MsgBoxB("Text", icons(i), CStr(i)))
            Assert.Equal(farben(i), farbe)
            ' Assert.Same checks that the box shows the very Image object of the matching picture
            ' box.
            Assert.Same(bilder(i).Image, bild)
        Next
    End Sub

    <Fact>
    Public Sub CopyrightUndInfo()
        Dim f = Starte("de-DE")
        Antworte(Sub(box) mb.Button1.PerformClick())
        f.MenuItem8.PerformClick()
        Assert.Equal("Copyright...", mb.Label1.Text)
        Assert.Equal(IO.File.ReadAllText(Pfad & "copyright.txt"), mb.TextBox1.Text)
        Assert.Contains("Internet Webcams.Net", mb.TextBox1.Text)
        Antworte(Sub(box) mb.Button1.PerformClick())
        f.MenuItem4.PerformClick()
        Assert.Equal("Info...", mb.Label1.Text)
        Assert.Contains("Internet Webcams.Net", mb.TextBox1.Text)
        ' The info text is expected to carry the program name and the version 1.8.
        Assert.Contains("1.8", mb.TextBox1.Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub BeendenSchliesstDasFenster()
        Dim f = Starte("de-DE")
        ' Exit closes Form1, and closing a shown form disposes it, which IsDisposed shows.
        f.MenuItem1.PerformClick()
        Assert.True(f.IsDisposed)
    End Sub
End Class
