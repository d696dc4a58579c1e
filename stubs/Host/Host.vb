''' <summary>
''' Stand-in for the device's programs that Shellx starts: windows\player.exe and
''' Windows\wmplayer.exe (the media player), windows\iexplore.exe (the browser) and
''' windows\tmail.exe (the mail program). The build puts it under those four paths beside
''' Webcams.exe; it prints the name it was started under and its argument.
''' </summary>
Module Host
    Sub Main(ByVal args() As String)
        Console.WriteLine(AppDomain.CurrentDomain.FriendlyName & " " & Join(args, " "))
    End Sub
End Module
