Imports Changer.My.MyProject

''' <summary>The update check that GENETIX runs as it loads, against the test's own server.</summary>
<Collection("Update server")>
Public Class UpdaterTests
    Implements IDisposable

    ''' <summary>
    ''' The "Update server" collection fixture is shared by every test in the collection, so
    ''' whatever a test changes on it (the offered Version.txt, the ping host) has to be put back in
    ''' Dispose.
    ''' </summary>
    Private ReadOnly Server As UpdateServer
    ''' <summary>
    ''' The build for version 99.0 is expected under this name beside the application's startup
    ''' path.
    ''' </summary>
    Private ReadOnly Download As String = IO.Path.Combine(Windows.Forms.Application.StartupPath, "GENETIX-99.0.exe")

    Public Sub New(server As UpdateServer)
        Me.Server = server
    End Sub

    Private Function Texts(boxes As List(Of Tuple(Of String, String))) As String()
        Return boxes.Select(Function(box) box.Item2).ToArray()
    End Function

    <Fact>
    Public Sub NewerVersionIsDownloadedOnYes()
        ' A version and a changelog separated by a semicolon, as the assertion below shows:
        ' "99.0;Fixes" becomes "Version 99.0" and "Changelog: " followed by "Fixes".
        Server.Offer("99.0;Fixes")
        ' Yes goes to every box, so the question and then the restart notice are both answered.
        Dim boxes = Answering(AddressOf Forms.GENETIX.Show, DialogResult.Yes)
        Assert.Equal("Download Update", boxes(0).Item1)
        Assert.Equal("Do you want to download the latest update?" & vbCrLf & "Version 99.0" & vbCrLf & "Changelog: " & vbCrLf & "Fixes", boxes(0).Item2)
        Assert.Equal("Update was downloaded, it will restart now!", boxes(1).Item2)
        ' The server's GENETIX.exe holds the text "build", so the saved file must hold exactly
        ' that.
        Assert.Equal("build", IO.File.ReadAllText(Download))
    End Sub

    <Fact>
    Public Sub NewerVersionRefusedOnNoEnds()
        Server.Offer("99.0;Fixes")
        ' This is taken before Run because a disposed default instance gets replaced with a new
        ' form when it is next read through Forms.
        Dim main = Forms.GENETIX
        ' The whole application runs, not just Show, so answering No can end it; Run returns only
        ' once its main form has gone.
        Dim boxes = Answering(Sub() Call New Changer.My.MyApplication().Run({}), DialogResult.No)
        Assert.Equal("Update was not downloaded!", Texts(boxes)(1))
        Assert.False(IO.File.Exists(Download))
        Assert.True(main.IsDisposed)
    End Sub

    <Fact>
    Public Sub SameVersionDeletesEarlierBuilds()
        ' A leftover build at the download path, which a check that finds no newer version should
        ' remove.
        IO.File.WriteAllText(Download, "earlier build")
        Dim main = Forms.GENETIX
        ' The fixture offers the installed version, so no box should appear.
        Assert.Empty(Answering(AddressOf main.Show))
        Assert.False(IO.File.Exists(Download))
        Assert.True(main.Visible)
    End Sub

    <Fact>
    Public Sub FailedChecksSayWhyAndShowGenetix()
        ' The .invalid top-level domain never resolves, so the reachability check fails before any
        ' download.
        Environment.SetEnvironmentVariable("UPDATER_PING_HOST", "no-such-host.invalid")
        Assert.Equal({"URL might be invalid or you are not connected to the internet!"}, Texts(Answering(AddressOf Forms.GENETIX.Show)))
        Assert.True(Forms.GENETIX.Visible)
        ' Load runs only on a form's first show, so the forms are disposed to make the next
        ' Forms.GENETIX a new instance that checks again.
        CloseAllForms()
        Environment.SetEnvironmentVariable("UPDATER_PING_HOST", "127.0.0.1")
        ' Without Version.txt the server answers not found.
        Server.Offer(Nothing)
        Assert.Equal({"The requested Update is down for maintanance! Starting current version"}, Texts(Answering(AddressOf Forms.GENETIX.Show)))
        Assert.True(Forms.GENETIX.Visible)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Environment.SetEnvironmentVariable("UPDATER_PING_HOST", "127.0.0.1")
        Server.Offer(UpdateServer.Installed & ";no changes")
        IO.File.Delete(Download)
        CloseAllForms()
    End Sub
End Class
