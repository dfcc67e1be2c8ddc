Imports System.Net, System.IO, System.Reflection, System.ComponentModel, System.Net.NetworkInformation

''' <summary>
''' Checks a remote version file and, if it lists a newer version and the user agrees, downloads the
''' build beside the running executable and starts it. RunUpdate drives the whole flow: it pings a
''' host, fetches the version file and parses its first semicolon field as a Version to compare with
''' the installed one. The build URL gives both the download source and the local file name. When no
''' newer version exists, earlier downloaded builds are removed. Environment variables can override
''' both URLs and the ping host.
''' </summary>
Public Class Updater

#Region "Variables"
    Private _CurrentVersion As Version
    Private _InstalledVersion As Version = My.Application.Info.Version
    Private _VersionFileURL As String = If(Environment.GetEnvironmentVariable("UPDATER_VERSION_URL"), "https://updates.example/hwidchanger/master/Version.txt")
    Private _BuildURL As String = If(Environment.GetEnvironmentVariable("UPDATER_BUILD_URL"), "https://updates.example/hwidchanger/raw/master/GENETIX.exe")
    Private _WebClient As WebClient
    Private _Delay As Integer = 2500
#End Region

#Region "Getter"
    Public ReadOnly Property BuildFileExtention() As String
        Get
            ' Path.GetExtension keeps any query string, so the result is cut at the first '?'; for
            ' example ".exe?raw=1" gives ".exe".
            Return Path.GetExtension(_BuildURL).Split("?"c)(0)
        End Get
    End Property

    Public ReadOnly Property BuildFileOnlyName() As String
        Get
            Return Path.GetFileNameWithoutExtension(_BuildURL)
        End Get
    End Property

    ''' <summary>
    ''' The version file is split on semicolons, with field 0 as the version and field 1 as the
    ''' changelog; an index past the last field throws, which RunUpdate's outer handler catches.
    ''' </summary>
    Public ReadOnly Property BuildVersion(changelog As String, pos As Integer) As String
        Get
            Return changelog.Split(";"c)(pos)
        End Get
    End Property

#End Region

#Region "Methods"
    Public Function RunUpdate()
        Dim client As New WebClient()
        ' Reachability is tested by pinging a separate host, not the update URL, so a host that
        ' drops ICMP skips the update entirely.
        If IsURLAvailable(If(Environment.GetEnvironmentVariable("UPDATER_PING_HOST"), "google.de")) = True Then
            Try
                Dim rawOutput = client.DownloadString(_VersionFileURL)
                Dim CurrentFileVersion = BuildVersion(rawOutput, 0)
                ' Text that does not parse as a Version throws and ends in the maintenance message
                ' below.
                _CurrentVersion = New Version(CurrentFileVersion)
                If _CurrentVersion > _InstalledVersion Then
                    Try
                        ' For a build named "App.exe" and version "1.2.0", the target is
                        ' StartupPath\App-1.2.0.exe.
                        Dim ziel = Application.StartupPath & "\" & BuildFileOnlyName & "-" & CurrentFileVersion & BuildFileExtention
                        If MsgBox("Do you want to download the latest update?" & vbCrLf & "Version " & CurrentFileVersion & vbCrLf & "Changelog: " & vbCrLf & BuildVersion(rawOutput, 1), MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Download Update") = MsgBoxResult.Yes Then
                            ' The synchronous download ensures the file is complete before
                            ' Process.Start runs it.
                            DownloadBuild(ziel)
                            MsgBox("Update was downloaded, it will restart now!")
                            Process.Start(ziel)
                            Application.Exit()
                        Else
                            MsgBox("Update was not downloaded!")
                            GENETIX.Close()
                            Application.Exit()
                            Exit Function
                        End If
                    Catch ex As Exception
                        MsgBox(ex.ToString)
                    End Try
                Else
                    Try
                        ' The name*extension pattern also matches the running executable, hence
                        ' the skip below; any error, such as a locked file, is silently ignored.
                        Dim AllDownloadedBuilds() As String = Directory.GetFiles(Application.StartupPath, BuildFileOnlyName & "*" & BuildFileExtention)
                        For Each BuildFile As String In AllDownloadedBuilds
                            If BuildFile <> Application.ExecutablePath Then File.Delete(BuildFile)
                        Next
                    Catch ex As Exception

                    End Try
                End If
            Catch ex As Exception
                MsgBox("The requested Update is down for maintanance! Starting current version")
            End Try
        Else
            MsgBox("URL might be invalid or you are not connected to the internet!")
        End If
        ' Every path that reaches the end returns 0.
        Return 0
    End Function
#End Region

#Region "Updater"

    Private Function IsURLAvailable(url As String)
        Dim pingSender As New Ping()
        Try
            ' Send throws when the host cannot be resolved, and that case is reported as
            ' unavailable.
            Return pingSender.Send(url).Status = IPStatus.Success
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns True as soon as the download starts, not when it finishes; only a malformed URI is
    ''' handled here.
    ''' </summary>
    Private Function DownloadBuildAsync(ByVal ziel As String) As Boolean
        Dim uriSource As Uri
        Try
            _WebClient = New WebClient
            uriSource = New Uri(_BuildURL)
            _WebClient.DownloadFileAsync(uriSource, ziel)

        Catch ex As UriFormatException
            MessageBox.Show(ex.Message)
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Blocks until the file is written; network errors are not caught here, so RunUpdate's inner
    ''' handler shows them.
    ''' </summary>
    Private Function DownloadBuild(ByVal ziel As String) As Boolean
        Dim uriSource As Uri
        Try
            _WebClient = New WebClient
            uriSource = New Uri(_BuildURL)
            _WebClient.DownloadFile(uriSource, ziel)
        Catch ex As UriFormatException
            MessageBox.Show(ex.Message)
            Return False
        End Try

        Return True
    End Function
#End Region

End Class
