''' <summary>
''' Starts the stand-in server once, on a free port of this machine, for every test that asks for
''' one of its URLs.
''' </summary>
Friend Module StandIn
    
    Private ReadOnly Port As Integer = Start()
    
    Friend Function Url(ByVal service As String) As String
        Return "http://localhost:" & Port & "/" & service
    End Function
    
    Private Function Start() As Integer
        Dim probe As New Sockets.TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        Dim free As Integer = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
        Dim server As New Thread(Sub() StandInServer.Program.Main({free.ToString()})) With {.IsBackground = True}
        server.Start()
        For attempt As Integer = 1 To 50
            Try
                Using client As New Sockets.TcpClient("localhost", free)
                End Using
                Return free
            Catch ex As Sockets.SocketException
                Thread.Sleep(100)
            End Try
        Next
        Throw New TimeoutException("The stand-in server did not start.")
    End Function
End Module
