''' <summary>
''' Checks Form1's open-from-server and save-to-server buttons against the demo server, which is
''' started once for the class on a free loopback port and served on a background thread. Each test
''' routes the default web proxy to that port. Requests addressed to the demo server's host name
''' therefore reach this listener, which accepts any host.
''' </summary>
Public Class ServerTests
    Inherits FormTest

    ''' <summary>
    ''' Initialized once, when the class is first used, so all tests share one server.
    ''' </summary>
    Private Shared ReadOnly Port As Integer = StartServer()

    Private Shared Function StartServer() As Integer
        Dim port = FreePort()
        Dim listener = DemoServer.DemoServer.Start(port.ToString())
        Dim thread As New Threading.Thread(Sub() DemoServer.DemoServer.Serve(listener)) With {.IsBackground = True}
        thread.Start()
        Return port
    End Function

    ''' <summary>
    ''' Port 0 lets the system pick an unused port, which is released again so the caller can bind
    ''' it.
    ''' </summary>
    Private Shared Function FreePort() As Integer
        Dim probe As New Sockets.TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        FreePort = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
    End Function

    Public Sub New()
        ' xUnit builds a new instance for each test, so this undoes a proxy that an earlier test
        ' redirected.
        WebRequest.DefaultWebProxy = New WebProxy("http://127.0.0.1:" & Port)
    End Sub

    <Fact>
    Public Sub OpenFromServerShowsTheSample()
        Click(Form, "btnOpenServer")
        Assert.Equal("sample.doc", Viewer(Form).DocumentName)
        Assert.Equal(File.ReadAllText(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "sample.doc")), Part(Of TextBox)(Form).Text)
    End Sub

    <Fact>
    Public Sub SaveToServerUploadsTheEditedDocument()
        Click(Form, "btnCreateExcel")
        Part(Of TextBox)(Form).Text = "1;2;3"
        Dim message = Click(Form, "SavetoServer")
        Assert.Equal("Upload successfully! You can download the file from http://www.demo-server.example/demo/Untitled.xls", message)
        Using client As New WebClient
            Assert.Equal("1;2;3", client.DownloadString("http://www.demo-server.example/demo/Untitled.xls"))
        End Using
    End Sub

    <Fact>
    Public Sub OpenFromServerReportsAServerThatDoesNotAnswer()
        ' A port just found free has no listener, so the proxied request fails and no document is
        ' opened.
        WebRequest.DefaultWebProxy = New WebProxy("http://127.0.0.1:" & FreePort())
        Assert.StartsWith("Failed to open the office document from a remote server.", Click(Form, "btnOpenServer"))
        Assert.False(Viewer(Form).IsOpened)
    End Sub
End Class
