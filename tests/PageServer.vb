' Serves the tests' pages on 127.0.0.1, each path to its bytes, until it is disposed.
Public Class PageServer
    Implements IDisposable
    Private ReadOnly listener As New HttpListener
    Public ReadOnly Root As String

    Public Sub New(pages As Dictionary(Of String, Byte()))
        ' Port 0 lets the system pick a free loopback port, which the HttpListener then takes over
        ' once the probe stops.
        Dim probe As New Sockets.TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        Root = "http://127.0.0.1:" & CType(probe.LocalEndpoint, IPEndPoint).Port & "/"
        probe.Stop()
        listener.Prefixes.Add(Root)
        listener.Start()
        Dim serving As New Threading.Thread(Sub() Serve(pages))
        ' A background thread does not keep the test process alive after the tests end.
        serving.IsBackground = True
        serving.Start()
    End Sub

    Private Sub Serve(pages As Dictionary(Of String, Byte()))
        While listener.IsListening
            Dim context As HttpListenerContext
            Try
                ' Dispose closes the listener, which makes GetContext throw and so ends this loop
                ' and the thread.
                context = listener.GetContext()
            Catch ex As Exception
                Return
            End Try
            Dim body() As Byte = Nothing
            ' Requests are matched by path alone, so Root & "show.php/cat" looks up
            ' "/show.php/cat"; unknown paths get 404.
            If pages.TryGetValue(context.Request.Url.AbsolutePath, body) Then
                context.Response.OutputStream.Write(body, 0, body.Length)
            Else
                context.Response.StatusCode = 404
            End If
            ' Closing the response sends it.
            context.Response.Close()
        End While
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        listener.Close()
    End Sub
End Class
