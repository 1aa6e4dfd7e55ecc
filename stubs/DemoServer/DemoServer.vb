' Stand-in for the demo web server that Form1 opens documents from and uploads them to. It listens at
' the port given as its argument; a run reaches it as http_proxy=http://127.0.0.1:PORT.
Public Module DemoServer
    Private ReadOnly Latin1 As System.Text.Encoding = System.Text.Encoding.GetEncoding("ISO-8859-1")
    Private ReadOnly Uploads As New Dictionary(Of String, Byte())

    Public Sub Main(args As String())
        Serve(Start(args(0)))
    End Sub

    Public Function Start(port As String) As HttpListener
        Dim listener As New HttpListener
        ' Any host name: requests that come through a proxy carry the demo server's name.
        listener.Prefixes.Add("http://*:" & port & "/")
        listener.Start()
        Return listener
    End Function

    Public Sub Serve(listener As HttpListener)
        Do
            Dim context = listener.GetContext()
            Dim data As Byte() = Nothing
            Dim path = context.Request.Url.AbsolutePath
            If context.Request.HttpMethod = "POST" AndAlso path = "/demo/upload_weboffice.php" Then
                data = {}
                Upload(context.Request)
            ElseIf path = "/demo/samples/sample.doc" Then
                data = File.ReadAllBytes(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "sample.doc"))
            ElseIf path.StartsWith("/demo/") Then
                Uploads.TryGetValue(Uri.UnescapeDataString(path.Substring(6)), data)
            End If
            If data Is Nothing Then
                context.Response.StatusCode = 404
                data = {}
            End If
            context.Response.OutputStream.Write(data, 0, data.Length)
            context.Response.Close()
        Loop
    End Sub

    ''' <summary>Keeps the file part of a multipart/form-data body under its file name.</summary>
    Private Sub Upload(request As HttpListenerRequest)
        Dim body = New StreamReader(request.InputStream, Latin1).ReadToEnd()
        Dim boundary = vbCrLf & "--" & request.ContentType.Substring(request.ContentType.IndexOf("boundary=") + 9)
        For Each part In body.Split({boundary}, StringSplitOptions.None)
            Dim nameStart = part.IndexOf("filename=""")
            If nameStart < 0 Then Continue For
            nameStart += 10
            Dim contentStart = part.IndexOf(vbCrLf & vbCrLf) + 4
            Uploads(part.Substring(nameStart, part.IndexOf("""", nameStart) - nameStart)) = Latin1.GetBytes(part.Substring(contentStart))
        Next
    End Sub
End Module
