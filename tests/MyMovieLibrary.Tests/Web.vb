''' <summary>
''' Starts the web stand-in (IMDb and the update server) as the programs' HTTP proxy, with its
''' releases folder in the temporary HOME.
''' </summary>
Friend Module Web
    Public Releases As String
    Private server As Process

    Sub Start()
        Releases = Ui.Home & "/releases"
        IO.Directory.CreateDirectory(Releases)
        Dim listener As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        listener.Start()
        Dim port As Integer = CType(listener.LocalEndpoint, Net.IPEndPoint).Port
        listener.Stop()
        server = Process.Start(New ProcessStartInfo("mono", "WebStub.exe " & port & " """ & Releases & """") With {.UseShellExecute = False})
        For tries = 1 To 100
            Try
                Using client As New Net.Sockets.TcpClient("127.0.0.1", port)
                End Using
                Exit For
            Catch ex As Net.Sockets.SocketException
                Threading.Thread.Sleep(100)
            End Try
        Next
        Environment.SetEnvironmentVariable("http_proxy", "http://127.0.0.1:" & port)
    End Sub

    Sub [Stop]()
        If server IsNot Nothing AndAlso Not server.HasExited Then server.Kill()
    End Sub
End Module

''' <summary>The tests that share the UI thread; the web stand-in stops after the last of them.</summary>
<CollectionDefinition("Ui")>
Public Class UiCollection
    Implements ICollectionFixture(Of WebStopper)
End Class

Public Class WebStopper
    Implements IDisposable
    Public Sub Dispose() Implements IDisposable.Dispose
        Web.Stop()
    End Sub
End Class
