''' <summary>
''' What the tests share: starting Form1 as Form1.Main does and answering modal boxes.
''' </summary>
Module Hilfe
    Public Const Liste As String = "/My Documents/Internet Webcams.txt"

    ''' <summary>
    ''' Opens Form1 as Form1.Main does, with the given UI language.
    ''' </summary>
    Function Starte(ByVal kultur As String) As Form1
        Threading.Thread.CurrentThread.CurrentUICulture = New Globalization.CultureInfo(kultur)
        Dim f As New Form1()
        f.Show()
        ' The window manager maximizes the form a moment later.
        Warte(Function() False, 300)
        Return f
    End Function

    ''' <summary>
    ''' Runs the message loop until bedingung holds or ms have passed; returns bedingung.
    ''' </summary>
    Function Warte(ByVal bedingung As Func(Of Boolean), Optional ByVal ms As Integer = 10000) As Boolean
        Dim bis = Now.AddMilliseconds(ms)
        Do Until bedingung() OrElse Now > bis
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        Return bedingung()
    End Function

    ''' <summary>
    ''' Makes the working folder a new one whose windows/ holds the programs that Shellx starts,
    ''' each a script that notes its name and argument in the returned file.
    ''' </summary>
    Function Programme() As String
        Dim ordner = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        IO.Directory.CreateDirectory(IO.Path.Combine(ordner, "windows"))
        For Each name In {"player", "wmplayer", "iexplore", "tmail"}
            Dim datei = IO.Path.Combine(ordner, "windows", name & ".exe")
            IO.File.WriteAllText(datei, "#!/bin/sh" & vbLf & "echo " & name & " ""$*"" >> " & ordner & "/aufrufe.txt" & vbLf)
            Process.Start("chmod", "+x " & datei).WaitForExit()
        Next
        ' Linux tells Windows\wmplayer.exe from windows\wmplayer.exe, where MONO_IOMAP does not.
        Process.Start("ln", "-s windows " & ordner & "/Windows").WaitForExit()
        Environment.CurrentDirectory = ordner
        Return IO.Path.Combine(ordner, "aufrufe.txt")
    End Function

    Sub SchreibeListe(ByVal ParamArray zeilen() As String)
        IO.Directory.CreateDirectory("/My Documents")
        IO.File.WriteAllLines(Liste, zeilen)
    End Sub

    ''' <summary>
    ''' Hands the topmost modal box to aktion once it is shown, from a timer, which runs while the
    ''' box waits.
    ''' </summary>
    Sub Antworte(ByVal aktion As Action(Of Form))
        Dim t As New Timer()
        Dim ticks = 0
        t.Interval = 100
        AddHandler t.Tick, Sub()
                               ticks += 1
                               Dim f = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(x) x.Modal AndAlso x.Visible)
                               ' msgboxX fills in its text when activated; past 5 s one that was never
                               ' activated is answered all the same.
                               If f Is Nothing OrElse (f Is mb AndAlso mb.Label1.Text <> mbTitel AndAlso ticks <= 50) Then Exit Sub
                               t.Stop()
                               aktion(f)
                           End Sub
        t.Start()
    End Sub

    Public Titel As String

    ''' <summary>
    ''' Answers the next MsgBox with the button that bears this text ("OK", "Yes", "No") and keeps
    ''' its title in Titel.
    ''' </summary>
    Sub Antworte(ByVal knopf As String)
        Antworte(Sub(box)
                     Titel = box.Text
                     For Each c As Control In box.Controls
                         If TypeOf c Is Button AndAlso c.Text.Replace("&", "") = knopf Then
                             CType(c, Button).PerformClick()
                             Exit Sub
                         End If
                     Next
                 End Sub)
    End Sub
End Module
