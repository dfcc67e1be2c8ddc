''' <summary>
''' Python's http.server on 127.0.0.1 over a temporary folder, as in stubs/update-server, with the
''' Updater's settings pointed at it. It serves "build" as GENETIX.exe and offers the installed
''' version, so that GENETIX starts without an update, until a test offers another.
''' </summary>
Public Class UpdateServer
    Implements IDisposable

    Public Shared ReadOnly Installed As String = GetType(Changer.Updater).Assembly.GetName().Version.ToString()
    Private ReadOnly Folder As String = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())).FullName
    Private ReadOnly Server As Process

    Public Sub New()
        Dim probe As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        probe.Start()
        Dim port = CType(probe.LocalEndpoint, Net.IPEndPoint).Port
        probe.Stop()
        IO.File.WriteAllText(IO.Path.Combine(Folder, "GENETIX.exe"), "build")
        Offer(Installed & ";no changes")
        Server = Process.Start(New ProcessStartInfo("python3", $"-m http.server {port} --bind 127.0.0.1 --directory ""{Folder}""") With {.UseShellExecute = False, .RedirectStandardError = True})
        Server.BeginErrorReadLine()
        Dim url = $"http://127.0.0.1:{port}/"
        Environment.SetEnvironmentVariable("UPDATER_PING_HOST", "127.0.0.1")
        Environment.SetEnvironmentVariable("UPDATER_VERSION_URL", url & "Version.txt")
        Environment.SetEnvironmentVariable("UPDATER_BUILD_URL", url & "GENETIX.exe")
        Using client As New Net.WebClient
            For tries = 1 To 50
                Try
                    client.DownloadString(url)
                    Exit For
                Catch ex As Net.WebException
                    Threading.Thread.Sleep(100)
                End Try
            Next
        End Using
    End Sub

    ''' <summary>Serves the given text as Version.txt; Nothing takes the file away.</summary>
    Public Sub Offer(versionFile As String)
        Dim path = IO.Path.Combine(Folder, "Version.txt")
        If versionFile Is Nothing Then IO.File.Delete(path) Else IO.File.WriteAllText(path, versionFile)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Server.Kill()
        IO.Directory.Delete(Folder, True)
    End Sub
End Class

<CollectionDefinition("Update server")>
Public Class UpdateServerCollection
    Implements ICollectionFixture(Of UpdateServer)
End Class
