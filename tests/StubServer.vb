Imports System.Net

''' <summary>
''' Serves the stand-in site stubs/archive on 127.0.0.1 (a free port) for a test, as the README's
''' python3 command does; a missing file answers 404.
''' </summary>
Public Class StubServer
    Implements IDisposable

    ''' <summary>Host and port, without scheme, as the URL settings take it.</summary>
    Public ReadOnly Address As String
    Public ReadOnly Root As String
    Private ReadOnly lsnServer As New HttpListener

    Public Sub New()
        Root = AppDomain.CurrentDomain.BaseDirectory
        ' Climbs one parent directory at a time from the test binaries' folder until one holds
        ' stubs/archive, so the stubs are found however deep the build output sits.
        Do Until Directory.Exists(Path.Combine(Root, "stubs", "archive"))
            Root = Path.GetDirectoryName(Root.TrimEnd(Path.DirectorySeparatorChar))
        Loop
        Root = Path.Combine(Root, "stubs", "archive")
        ' Binding port 0 makes the system choose a free loopback port; the socket is stopped at
        ' once so that HttpListener can take the same port.
        Dim tcpFree As New Sockets.TcpListener(IPAddress.Loopback, 0)
        tcpFree.Start()
        Address = "127.0.0.1:" & CType(tcpFree.LocalEndpoint, IPEndPoint).Port
        tcpFree.Stop()
        lsnServer.Prefixes.Add("http://" & Address & "/")
        lsnServer.Start()
        lsnServer.BeginGetContext(AddressOf Serve, Nothing)
    End Sub

    Private Sub Serve(ByVal arResult As IAsyncResult)
        Dim ctxRequest As HttpListenerContext
        Try
            ' EndGetContext throws once Dispose has closed the listener, and returning then ends
            ' the chain of callbacks.
            ctxRequest = lsnServer.EndGetContext(arResult)
        Catch
            Return
        End Try
        ' Re-arming before the file is read lets the next request be accepted while this one is
        ' still being answered.
        lsnServer.BeginGetContext(AddressOf Serve, Nothing)
        Dim strFile As String = Path.Combine(Root, ctxRequest.Request.Url.AbsolutePath.TrimStart("/"c))
        ' A request for "/" trims to an empty path, which Combine maps to Root itself, so the
        ' archive's own index.html is served.
        If Directory.Exists(strFile) Then strFile = Path.Combine(strFile, "index.html")
        If File.Exists(strFile) Then
            Dim bytData() As Byte = File.ReadAllBytes(strFile)
            ctxRequest.Response.ContentLength64 = bytData.Length
            ctxRequest.Response.OutputStream.Write(bytData, 0, bytData.Length)
        Else
            ctxRequest.Response.StatusCode = 404
        End If
        ctxRequest.Response.Close()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        lsnServer.Close()
    End Sub

End Class
