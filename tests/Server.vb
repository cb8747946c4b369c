' Starts ./serve on a free port for the test run and ends its whole process tree afterwards.
Public Class Server
    Implements IDisposable

    Public ReadOnly Url As String
    Private ReadOnly Serve As Process

    Public Sub New()
        ' Port 0 makes the OS pick a free port, and the listener is stopped so serve can bind to
        ' it.
        Dim listener As New Sockets.TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        Dim port = CType(listener.LocalEndpoint, IPEndPoint).Port
        listener.Stop()
        Url = $"http://127.0.0.1:{port}/"
        ' Goes four levels up from the test output folder to the serve script.
        Dim start As New ProcessStartInfo(IO.Path.GetFullPath(IO.Path.Combine(AppContext.BaseDirectory, "../../../../serve")))
        start.Environment("PORT") = port.ToString()
        Serve = Process.Start(start)
        Using client As New HttpClient()
            ' This polls for up to 240 × 0.5 s, about two minutes. The AggregateException that
            ' .Result throws while nothing is listening yet is ignored.
            For attempt = 1 To 240
                Try
                    If client.GetAsync(Url & "alert-example.aspx").Result.IsSuccessStatusCode Then Return
                Catch ex As AggregateException
                End Try
                Threading.Thread.Sleep(500)
            Next
        End Using
        ' Kills serve before throwing, so a failed start leaves no server behind.
        Dispose()
        Throw New Exception("./serve did not answer")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Kill(True) also ends any child processes started by serve.
        Serve.Kill(True)
    End Sub

End Class
