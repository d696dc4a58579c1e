''' <summary>
''' Globals and helpers shared by Form1, Form2 and GPRS.
''' </summary>
Module Module1
    Public app As String
    Public exe As String
    Public ver As String
    ' The program's folder, where the lists, their schemas and copyright.txt lie.
    Public Pfad As String
    ' 0 German, 1 English.
    Public Sprache As Integer
    ' False while a list is filled, so selection events are ignored.
    Public Power As Boolean
    ' True while Form2's button changes the selected row instead of adding one.
    Public changex As Boolean
    ' The row shown in the picture panel.
    Public nn As Integer

    ''' <summary>
    ''' The folder of the exe, ending in a separator. CodeBase names it even where a test runner
    ''' runs a copy.
    ''' </summary>
    Function apath() As String
        Return IO.Path.GetDirectoryName(New Uri(Reflection.Assembly.GetExecutingAssembly().CodeBase).LocalPath) & IO.Path.DirectorySeparatorChar
    End Function

    Sub readSprache()
        If Globalization.CultureInfo.CurrentUICulture.TwoLetterISOLanguageName = "de" Then
            Sprache = 0
        Else
            Sprache = 1
        End If
    End Sub

    ''' <summary>
    ''' Two digits, e.g. 3 gives "03".
    ''' </summary>
    Function lenX(ByVal n As Object) As String
        Return Right("0" & n, 2)
    End Function

    ''' <summary>
    ''' The last three characters in lower case, the extension of a URL such as "wmv".
    ''' </summary>
    Function datei3(ByVal url As Object) As String
        Return LCase(Right(url, 3))
    End Function

    ''' <summary>
    ''' The Pocket PC year of the running Windows CE version: 3 and below is 2002 or earlier.
    ''' </summary>
    Function VersionOS() As Integer
        Select Case Environment.OSVersion.Version.Major
            Case Is <= 3
                Return 2002
            Case 4
                Return 2003
            Case Else
                Return 2005
        End Select
    End Function

    Sub Shellx(ByVal program As String, ByVal argument As String)
        Process.Start(program, argument)
    End Sub

    ''' <summary>
    ''' 11 shows the wait cursor, 0 the normal one.
    ''' </summary>
    Sub mouse(ByVal n As Integer)
        If n = 11 Then
            Cursor.Current = Cursors.WaitCursor
        Else
            Cursor.Current = Cursors.Default
        End If
    End Sub

    Sub Programminfo2()
        MsgBoxB(app & vbCrLf & "Version " & ver, vbInformation, "Info...")
    End Sub

    Sub mailTorvirel()
        Shellx("windows\tmail.exe", "-to info@webcam-lists.example")
    End Sub

    Sub wwwTorvirel()
        Shellx("windows\iexplore.exe", "http://www.webcam-lists.example/")
    End Sub
End Module
