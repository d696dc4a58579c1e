''' <summary>
''' Stand-in for the webcam servers, the satellite picture server and the list server
''' www.webcam-lists.example: a small web server on 127.0.0.1 that the program reaches as its
''' HTTP proxy (http_proxy). A GET gets the file below www/ at the URL's path; a .jpg path with no
''' such file gets a picture showing that path and the current time, as a live webcam sends one;
''' anything else gets 404. Start: mono Server.exe [port], 8080 by default.
''' </summary>
Module Server
    Sub Main(ByVal args() As String)
        Dim port = "8080"
        If args.Length > 0 Then port = args(0)
        Dim ordner = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "www")
        Dim listener As New Net.HttpListener()
        ' A proxy is asked for other hosts' URLs, so the prefix takes any host name; Mono then
        ' listens on all addresses, and is reached on 127.0.0.1.
        listener.Prefixes.Add("http://*:" & port & "/")
        listener.Start()
        Console.WriteLine("Stand-in web server: http_proxy=http://127.0.0.1:" & port)
        Do
            Dim k = listener.GetContext()
            Dim pfad = k.Request.Url.AbsolutePath
            Dim datei = IO.Path.Combine(ordner, Uri.UnescapeDataString(pfad).TrimStart("/"c))
            Dim daten() As Byte = Nothing
            If Not datei.StartsWith(ordner) Then
            ElseIf IO.File.Exists(datei) Then
                daten = IO.File.ReadAllBytes(datei)
            ElseIf LCase(pfad).EndsWith(".jpg") Then
                daten = Bild(k.Request.Url.Host & pfad)
            End If
            Console.WriteLine(k.Request.Url.ToString() & If(daten Is Nothing, " 404", ""))
            If daten Is Nothing Then
                k.Response.StatusCode = 404
            Else
                k.Response.OutputStream.Write(daten, 0, daten.Length)
            End If
            k.Response.Close()
        Loop
    End Sub

    ''' <summary>
    ''' A 320 by 240 JPEG showing the text and the current time.
    ''' </summary>
    Function Bild(ByVal text As String) As Byte()
        Using bmp As New Bitmap(320, 240), g = Graphics.FromImage(bmp), ms As New IO.MemoryStream()
            g.Clear(Color.SteelBlue)
            g.DrawString(text & vbCrLf & Now.ToString("yyyy-MM-dd HH:mm:ss"), New Font("Tahoma", 12), Brushes.White, New RectangleF(8, 8, 304, 224))
            bmp.Save(ms, Imaging.ImageFormat.Jpeg)
            Return ms.ToArray()
        End Using
    End Function
End Module
