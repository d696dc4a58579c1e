''' <summary>
''' Checks which outside program Form1 starts, and with which argument. Programme puts scripts in
''' the place of the player, browser and mail program, and each script logs its call to a file.
''' Aufrufe waits until that log has enough lines. Video rows and own-list URLs ending in wmv or asx
''' go to the media player. The show-all menu writes vorschau.htm and opens it in the browser. The
''' e-mail and internet items start the mail program and the browser.
''' </summary>
Public Class ProgrammeTests
    ''' <summary>
    ''' The scripts run as separate processes, so this polls through Warte for up to its 10 s
    ''' default. On timeout it returns whatever lines exist, and the assert then shows which call is
    ''' missing.
    ''' </summary>
    Private Shared Function Aufrufe(ByVal datei As String, ByVal anzahl As Integer) As String()
        Warte(Function() IO.File.Exists(datei) AndAlso IO.File.ReadAllLines(datei).Length >= anzahl)
        Return IO.File.ReadAllLines(datei)
    End Function

    <Fact>
    Public Sub VideoUndWmvAsxGehenAnDenMediaPlayer()
        Dim log = Programme()
        ' The upper-case ASX still counts as a stream, because datei3 lowers the last three
        ' characters before they are compared.
        SchreibeListe("Strom|Ort|http://v.example/strom.ASX", "Film|Ort|http://v.example/film.wmv")
        Dim f = Starte("de-DE")
        f.ComboBox2.SelectedIndex = 1
        f.ListView1.Items(0).Selected = True
        Aufrufe(log, 1)
        ' In the own list, only the URL's ending tells a stream.
        f.ComboBox2.SelectedIndex = 2
        f.ListView1.Items(0).Selected = True
        Aufrufe(log, 2)
        f.ListView1.Items(1).Selected = True
        ' This machine's version is past 2002, so the later player is taken.
        Assert.Equal({"wmplayer http://video.berlin.example/live.wmv", "wmplayer http://v.example/strom.ASX", "wmplayer http://v.example/film.wmv"}, Aufrufe(log, 3))
        ' Streams open in the outside player, so the picture panel stays hidden.
        Assert.False(f.Panel2.Visible)
        f.Close()
    End Sub

    <Fact>
    Public Sub AlleAnzeigenSchreibtVorschauUndOeffnetDenBrowser()
        Dim log = Programme()
        SchreibeListe("A|Ort A|http://a.example/a.jpg", "B|Ort B|http://b.example/b.jpg", "C|Ort C|http://c.example/c.jpg")
        Dim f = Starte("de-DE")
        f.ComboBox2.SelectedIndex = 2
        f.MenuItem12.PerformClick()
        Assert.Equal({"iexplore " & Pfad & "vorschau.htm"}, Aufrufe(log, 1))
        ' The asserts rebuild the sizes from the form's own width. For example, with f.Width 240
        ' each cell is 110 wide, and each picture is 110 / 1.3, about 84.6, high.
        Dim zelle = (f.Width - 20) / 2
        Dim html = IO.File.ReadAllText(Pfad & "vorschau.htm")
        ' Two cells a row: the third cam opens the second row.
        Assert.Equal(2, html.Split({"<tr>"}, StringSplitOptions.None).Length - 1)
        Assert.Equal(3, html.Split({"<td "}, StringSplitOptions.None).Length - 1)
        Assert.Contains("<table border='0' width='" & f.Width - 20 & "' id='table1'>", html)
        Dim z = Environment.NewLine
        Assert.Contains("</td>" & z & "</tr>" & z & "<tr>" & z & "<td width='" & zelle & "'>", html)
        Assert.Contains("<img border='0' src='http://c.example/c.jpg' width='" & zelle & "' height='" & zelle / 1.3 & "'><br>" & z & "C&nbsp;(Ort C)</font>", html)
        f.Close()
    End Sub

    <Fact>
    Public Sub EMailUndInternetOeffnenMailUndBrowser()
        Dim log = Programme()
        Dim f = Starte("de-DE")
        f.MenuItem5.PerformClick()
        Aufrufe(log, 1)
        f.MenuItem6.PerformClick()
        Assert.Equal({"tmail -to info@webcam-lists.example", "iexplore http://www.webcam-lists.example/"}, Aufrufe(log, 2))
        f.Close()
    End Sub
End Class
