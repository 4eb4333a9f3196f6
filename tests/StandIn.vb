''' <summary>
''' Starts the register stand-in (stubs/ariregister/start) on a free port for the tests and stops it
''' at the end.
''' </summary>
Public Class StandIn
    Implements IDisposable

    Public Const Username As String = "tester"
    Public Const Password As String = "secret"
    Public ReadOnly Port As Integer
    Private ReadOnly mProcess As Process

    Public Sub New()
        Port = FreePort()
        ' The script is found four folders above the test binaries, so this depends on the build
        ' output layout.
        Dim script = IO.Path.GetFullPath(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../stubs/ariregister/start"))
        mProcess = Process.Start(New ProcessStartInfo("bash", String.Join(" ", """" & script & """", Port, Username, Password)) With {.UseShellExecute = False})
        Dim deadline = DateTime.Now.AddMinutes(3)
        Do
            Try
                Using client As New Net.Sockets.TcpClient("localhost", Port)
                End Using
                Exit Do
            Catch ex As Net.Sockets.SocketException When DateTime.Now < deadline AndAlso Not mProcess.HasExited
                Threading.Thread.Sleep(200)
            End Try
        Loop
    End Sub

    ''' <summary>A local port where nothing listens.</summary>
    Public Shared Function FreePort() As Integer
        Dim probe As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        probe.Start()
        FreePort = CType(probe.LocalEndpoint, Net.IPEndPoint).Port
        probe.Stop()
    End Function

    Public ReadOnly Property URL As String
        Get
            Return "https://localhost:" & Port & "/"
        End Get
    End Property

    Public Function NewCompanyInfo() As RIKCompanyInfo
        Return New RIKCompanyInfo With {.URL = URL, .Username = Username, .Password = Password}
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not mProcess.HasExited Then mProcess.Kill()
    End Sub
End Class
