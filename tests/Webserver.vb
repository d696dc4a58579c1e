''' <summary>
''' The tests' own web server on 127.0.0.1, reached by the program as its HTTP proxy, as the
''' stand-in server is: it answers a path with the bytes set for it, else 404, and notes each path
''' asked for.
''' </summary>
Class Webserver
    Implements IDisposable

    Public ReadOnly Seiten As New Concurrent.ConcurrentDictionary(Of String, Byte())
    Public ReadOnly Abrufe As New Concurrent.ConcurrentQueue(Of String)
    Private ReadOnly listener As New Net.HttpListener()

    Sub New()
        listener.Prefixes.Add("http://*:8091/")
        listener.Start()
        Net.WebRequest.DefaultWebProxy = New Net.WebProxy("http://127.0.0.1:8091/")
        listener.BeginGetContext(AddressOf Antworte, Nothing)
    End Sub

    Private Sub Antworte(ByVal ar As IAsyncResult)
        Dim k As Net.HttpListenerContext
        Try
            k = listener.EndGetContext(ar)
        Catch
            Return
        End Try
        listener.BeginGetContext(AddressOf Antworte, Nothing)
        Dim pfad = k.Request.Url.AbsolutePath
        Abrufe.Enqueue(pfad)
        Dim daten() As Byte = Nothing
        If Seiten.TryGetValue(pfad, daten) Then
            k.Response.OutputStream.Write(daten, 0, daten.Length)
        Else
            k.Response.StatusCode = 404
        End If
        k.Response.Close()
    End Sub

    Shared Function Bild(ByVal breite As Integer, ByVal hoehe As Integer) As Byte()
        Using bmp As New Bitmap(breite, hoehe), ms As New IO.MemoryStream()
            bmp.Save(ms, Imaging.ImageFormat.Png)
            Return ms.ToArray()
        End Using
    End Function

    Function Anzahl(ByVal pfad As String) As Integer
        Return Abrufe.Where(Function(p) p = pfad).Count()
    End Function

    Sub Dispose() Implements IDisposable.Dispose
        listener.Close()
    End Sub
End Class
