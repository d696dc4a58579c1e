Public Class GPRSTests
    Private Const Schluessel = "Comm\ConnMgr\Planner\Settings"

    Private Declare Function dup Lib "libc" (ByVal fd As Integer) As Integer
    Private Declare Function dup2 Lib "libc" (ByVal fd As Integer, ByVal ziel As Integer) As Integer
    Private Declare Function oeffne Lib "libc" Alias "open" (ByVal pfad As String, ByVal flags As Integer, ByVal modus As Integer) As Integer
    Private Declare Function schliesse Lib "libc" Alias "close" (ByVal fd As Integer) As Integer

    ''' <summary>
    ''' Runs aktion with the process's standard output going to a file and returns what was
    ''' written there, the native stand-in's lines included.
    ''' </summary>
    Private Shared Function Ausgabe(ByVal aktion As Action) As String
        Dim datei = IO.Path.GetTempFileName()
        Dim alt = dup(1)
        Dim fd = oeffne(datei, 1, 0)
        dup2(fd, 1)
        schliesse(fd)
        Try
            aktion()
        Finally
            dup2(alt, 1)
            schliesse(alt)
        End Try
        Return IO.File.ReadAllText(datei)
    End Function

    ''' <summary>
    ''' Opens the GPRS form from Form1's menu and hands it to aktion while it is shown.
    ''' </summary>
    Private Shared Sub Oeffne(ByVal f As Form1, ByVal aktion As Action(Of GPRS))
        Antworte(Sub(box)
                     aktion(CType(box, GPRS))
                     box.Close()
                 End Sub)
        f.MenuItem13.PerformClick()
    End Sub

    <Fact>
    Public Sub UebernehmenSchreibtUndLiestDieWerte()
        Microsoft.Win32.Registry.LocalMachine.DeleteSubKeyTree(Schluessel, False)
        Dim f = Starte("de-DE")
        ' Without the key the form opens all the same; Übernehmen makes it.
        Oeffne(f, Sub(g)
                      Assert.Equal("", g.TextBox1.Text)
                      Assert.True(g.RadioButton2.Checked)
                      g.RadioButton1.Checked = True
                      g.TextBox1.Text = "30"
                      g.MenuItem1.PerformClick()
                  End Sub)
        Dim k = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(Schluessel)
        Assert.Equal(30, k.GetValue("CacheTime"))
        Assert.Equal("~GPRS!", k.GetValue("SuspendResume"))
        ' A time that is no number leaves the stored one.
        Oeffne(f, Sub(g)
                      Assert.True(g.RadioButton1.Checked)
                      Assert.Equal("30", g.TextBox1.Text)
                      g.RadioButton2.Checked = True
                      g.TextBox1.Text = "bald"
                      g.MenuItem1.PerformClick()
                  End Sub)
        Oeffne(f, Sub(g)
                      Assert.True(g.RadioButton2.Checked)
                      Assert.Equal("30", g.TextBox1.Text)
                  End Sub)
        f.Close()
    End Sub

    <Fact>
    Public Sub SoftresetRuftDenKernNurNachJa()
        Dim f = Starte("en-US")
        Dim nein = "", ja = ""
        Oeffne(f, Sub(g)
                      Assert.Equal("Apply", g.MenuItem1.Text)
                      g.TextBox1.Text = "45"
                      Antworte("No")
                      nein = Ausgabe(AddressOf g.MenuItem2.PerformClick)
                      Antworte("Yes")
                      ja = Ausgabe(AddressOf g.MenuItem2.PerformClick)
                  End Sub)
        Assert.Equal("Softreset...", Titel)
        Assert.DoesNotContain("KernelIoControl", nein)
        Assert.Contains("KernelIoControl 0x101003C", ja)
        ' The values are written before the question.
        Assert.Equal(45, Microsoft.Win32.Registry.LocalMachine.OpenSubKey(Schluessel).GetValue("CacheTime"))
        f.Close()
    End Sub
End Class
