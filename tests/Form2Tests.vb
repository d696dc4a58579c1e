Public Class Form2Tests
    ''' <summary>
    ''' Opens the own list editor from Form1's menu, as a user does.
    ''' </summary>
    Private Shared Function Oeffne(ByVal f As Form1) As Form2
        f.MenuItem10.PerformClick()
        Return Application.OpenForms.OfType(Of Form2)().Last()
    End Function

    Private Shared Sub Fuelle(ByVal f2 As Form2, ByVal name As String, ByVal ort As String, ByVal url As String)
        f2.TextBox1.Text = name
        f2.TextBox2.Text = ort
        f2.TextBox3.Text = url
        f2.Button1.PerformClick()
    End Sub

    <Fact>
    Public Sub NeuUndHinzufuegenSpeichernDieListe()
        ' A short line, such as one written by hand, is kept with the rows after it.
        SchreibeListe("Notiz", "Turm|Pisa|http://a.example/t.jpg")
        Dim f = Starte("de-DE")
        Dim f2 = Oeffne(f)
        Assert.Equal("Turm", f2.ListView1.Items(1).Text)
        ' Portrait and landscape layouts follow the window's shape.
        f2.ClientSize = New Size(240, 320)
        Assert.Equal(New Point(160, 144), f2.Button1.Location)
        f2.ClientSize = New Size(320, 240)
        Assert.Equal(New Point(240, 40), f2.Button1.Location)
        Fuelle(f2, "Dom", "Köln", "http://b.example/d.jpg")
        ' With a field empty nothing is added.
        Fuelle(f2, "Leer", "", "http://c.example/l.jpg")
        f2.Button3.PerformClick()
        Assert.Equal("", f2.TextBox1.Text & f2.TextBox2.Text & f2.TextBox3.Text)
        Assert.Equal({"Notiz||", "Turm|Pisa|http://a.example/t.jpg", "Dom|Köln|http://b.example/d.jpg"}, IO.File.ReadAllLines(Liste))
        f2.MenuItem5.PerformClick()
        Assert.False(f2.Visible)
        ' Back in the main window, the own list shows the rows as saved.
        f.ComboBox2.SelectedIndex = 2
        Assert.Equal("Dom", f.ListView1.Items(2).Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub ZeilenwahlAendertStattHinzuzufuegen()
        SchreibeListe("Turm|Pisa|http://a.example/t.jpg", "Dom|Köln|http://b.example/d.jpg")
        Dim f = Starte("de-DE")
        Dim f2 = Oeffne(f)
        f2.ListView1.Items(1).Selected = True
        Assert.Equal("Ändern", f2.Button1.Text)
        Assert.Equal("http://b.example/d.jpg", f2.TextBox3.Text)
        Fuelle(f2, "Dom", "Cologne", "http://b.example/d2.jpg")
        Assert.Equal({"Turm|Pisa|http://a.example/t.jpg", "Dom|Cologne|http://b.example/d2.jpg"}, IO.File.ReadAllLines(Liste))
        ' Neu switches back to adding.
        f2.Button3.PerformClick()
        Assert.Equal("Hinzufügen", f2.Button1.Text)
        Fuelle(f2, "Tor", "Berlin", "http://c.example/t.jpg")
        Assert.Equal(3, IO.File.ReadAllLines(Liste).Length)
        f.Close()
    End Sub

    <Fact>
    Public Sub ZeileLoeschenNurNachJa()
        SchreibeListe("Turm|Pisa|http://a.example/t.jpg", "Dom|Köln|http://b.example/d.jpg")
        Dim f = Starte("de-DE")
        Dim f2 = Oeffne(f)
        ' With no row selected, nothing is deleted.
        f2.MenuItem2.PerformClick()
        Assert.Equal(2, f2.ListView1.Items.Count)
        f2.ListView1.Items(0).Selected = True
        Antworte("No")
        f2.MenuItem2.PerformClick()
        Assert.Equal("Löschen...", Titel)
        Assert.Equal(2, f2.ListView1.Items.Count)
        Antworte("Yes")
        f2.MenuItem2.PerformClick()
        Assert.Equal({"Dom|Köln|http://b.example/d.jpg"}, IO.File.ReadAllLines(Liste))
        f.Close()
    End Sub

    <Fact>
    Public Sub EnglischeTexteUndHilfe()
        Dim f = Starte("en-US")
        Dim f2 = Oeffne(f)
        Assert.Equal("Add Cam", f2.Button1.Text)
        Assert.Equal("Delete Row", f2.MenuItem2.Text)
        Antworte(Sub(box) mb.Button1.PerformClick())
        f2.MenuItem4.PerformClick()
        Assert.Equal("Help...", mb.Label1.Text)
        Assert.StartsWith("You can also edit this list", mb.TextBox1.Text)
        f.Close()
    End Sub
End Class
