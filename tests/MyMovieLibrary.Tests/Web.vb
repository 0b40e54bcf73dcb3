''' <summary>
''' Starts the web stand-in (IMDb and the update server) as the programs' HTTP proxy, with its
''' releases folder in the temporary HOME, and puts the opener stand-in on PATH.
''' </summary>
Friend Module Web
    Public Releases As String
    Public OpenerLog As String
    Private server As Process

    Sub Start()
        Releases = Ui.Home & "/releases"
        OpenerLog = Ui.Home & "/opened.log"
        IO.Directory.CreateDirectory(Releases)
        Dim listener As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        listener.Start()
        Dim port As Integer = CType(listener.LocalEndpoint, Net.IPEndPoint).Port
        listener.Stop()
        server = Process.Start(New ProcessStartInfo("mono", "WebStub.exe " & port & " """ & Releases & """") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        server.StandardOutput.ReadLine()
        AddHandler AppDomain.CurrentDomain.ProcessExit, Sub() server.Kill()
        Dim root As String = IO.Path.GetFullPath(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../.."))
        Environment.SetEnvironmentVariable("http_proxy", "http://127.0.0.1:" & port)
        Environment.SetEnvironmentVariable("PATH", root & "/stubs/bin:" & Environment.GetEnvironmentVariable("PATH"))
        Environment.SetEnvironmentVariable("XDG_OPEN_LOG", OpenerLog)
    End Sub

    ''' <summary>The paths and URLs handed to the opener so far.</summary>
    Function Opened() As String()
        Return If(IO.File.Exists(OpenerLog), IO.File.ReadAllLines(OpenerLog), New String() {})
    End Function
End Module
