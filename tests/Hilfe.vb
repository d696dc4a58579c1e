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
        Return f
    End Function

    Sub SchreibeListe(ByVal ParamArray zeilen() As String)
        IO.Directory.CreateDirectory("/My Documents")
        IO.File.WriteAllLines(Liste, zeilen)
    End Sub

    ''' <summary>
    ''' Hands the next modal box to aktion once it is active, from a timer, which runs while the
    ''' box waits.
    ''' </summary>
    Sub Antworte(ByVal aktion As Action(Of Form))
        Dim t As New Timer()
        Dim ticks = 0
        t.Interval = 100
        AddHandler t.Tick, Sub()
                               ticks += 1
                               For Each f As Form In Application.OpenForms
                                   ' Past 5 s a box that was never activated is answered all the same.
                                   If f.Modal AndAlso f.Visible AndAlso (f IsNot mb OrElse mb.Label1.Text = mbTitel OrElse ticks > 50) Then
                                       t.Stop()
                                       aktion(f)
                                       Exit Sub
                                   End If
                               Next
                           End Sub
        t.Start()
    End Sub

    ''' <summary>
    ''' Clicks the button of a MsgBox that gives this answer.
    ''' </summary>
    Sub Klicke(ByVal f As Form, ByVal antwort As DialogResult)
        For Each c As Control In f.Controls
            If TypeOf c Is Button AndAlso CType(c, Button).DialogResult = antwort Then
                CType(c, Button).PerformClick()
                Exit Sub
            End If
        Next
    End Sub
End Module
