' The four device tools, their status and the stop icons.
Public Class ToolTests
    Implements IDisposable

    ''' <summary>
    ''' Each name is both a process name and a folder under Folder whose program logs every start.
    ''' </summary>
    Private Shared ReadOnly Tools As String() = {"iTunnel", "iConnect", "Terminal", "FileBrowser"}

    ' The password as the file browser's URL holds it.
    Private Const UrlPassword As String = "al%20pine%22x%40%3A%2F"

    ''' <summary>
    ''' xUnit makes a new instance for each test, so this constructor and Dispose wrap every test:
    ''' leftover tool processes end and the logs are removed.
    ''' </summary>
    Public Sub New()
        EndTools()
        For Each tool As String In Tools
            File.Delete(LogOf(tool))
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        EndTools()
    End Sub

    ''' <summary>
    ''' Waits for each exit, so the next test counts only its own processes.
    ''' </summary>
    Private Shared Sub EndTools()
        For Each tool As String In Tools
            For Each running As Process In Process.GetProcessesByName(tool)
                running.Kill()
                running.WaitForExit()
            Next
        Next
    End Sub

    Private Shared Function LogOf(ByVal tool As String) As String
        Return Path.Combine(Folder, tool, tool & ".exe.log")
    End Function

    ' The lines that the tool's stand-in logged, one a start, each argument in brackets.
    Private Shared Function Started(ByVal tool As String) As String()
        ' Tools start asynchronously, so it waits for a non-empty log; after ten seconds it
        ' returns an empty array, which makes the assertion fail.
        If Not Pump(Function() File.Exists(LogOf(tool)) AndAlso New FileInfo(LogOf(tool)).Length > 0) Then Return {}
        Return File.ReadAllLines(LogOf(tool))
    End Function

    <Fact>
    Public Sub WiFiModeStartsEachToolWithTheDeviceAddressAndPassword()
        Prepare("First=0|LastDevice=1|connection=wifi|checkupdates=0")
        Using form As suite = MainWindow()
            form.Show()
            form.IConnectToolStripMenuItem.PerformClick()
            Raise(form.imgputty, "OnClick")
            form.FileBrowserToolStripMenuItem.PerformClick()
            ' The brackets show that the password reaches the tool whole, as one argument, despite
            ' its space and quote.
            Assert.Equal({"[-N] [-D] [1080] [root@127.0.0.9] [-pw] [" & Password & "]"}, Started("iConnect"))
            Assert.Equal({"[root@127.0.0.9] [-pw] [" & Password & "]"}, Started("Terminal"))
            Assert.Equal({"[sftp://root:" & UrlPassword & "@127.0.0.9]"}, Started("FileBrowser"))
            ' In wifi mode, iTunnel is never started.
            Assert.False(File.Exists(LogOf("iTunnel")))
        End Using
    End Sub

    <Fact>
    Public Sub TunnelModeStartsITunnelOnceAndFirstThenUsesTheTunnelAddress()
        Prepare()
        Using form As suite = MainWindow()
            form.Show()
            ' In tunnel mode, the first tool starts iTunnel with "22 22"; the single iTunnel line
            ' shows the second tool does not start another.
            Raise(form.imgplink, "OnClick")
            Raise(form.imgwinscp, "OnClick")
            Assert.Equal({"[22] [22]"}, Started("iTunnel"))
            Assert.Equal({"[-N] [-D] [1080] [root@127.0.0.1] [-pw] [" & Password & "]"}, Started("iConnect"))
            Assert.Equal({"[sftp://root:" & UrlPassword & "@127.0.0.1]"}, Started("FileBrowser"))
            ' Compares process Ids to check that iTunnel started before iConnect.
            Assert.True(Process.GetProcessesByName("iTunnel").Single().Id < Process.GetProcessesByName("iConnect").Single().Id)
        End Using
    End Sub

    ' Without a LastDevice no section is chosen, so the tools start with empty values.
    <Fact>
    Public Sub ToolsStartWithoutALastDevice()
        Prepare("First=0|connection=wifi|checkupdates=0")
        Using form As suite = MainWindow()
            form.Show()
            Raise(form.imgplink, "OnClick")
            Raise(form.imgputty, "OnClick")
            Raise(form.imgwinscp, "OnClick")
            ' The empty host and password still take their argument places, as "[]" shows.
            Assert.Equal({"[-N] [-D] [1080] [root@] [-pw] []"}, Started("iConnect"))
            Assert.Equal({"[root@] [-pw] []"}, Started("Terminal"))
            Assert.Equal({"[sftp://root:@]"}, Started("FileBrowser"))
        End Using
    End Sub

    <Fact>
    Public Sub StatusFollowsTheToolsAndTheStopIconsEndEveryOneOfThatName()
        Prepare()
        Using form As suite = MainWindow()
            form.Show()
            Raise(form.imgitunnel, "OnClick")
            form.ITunnelLaunchToolStripMenuItem.PerformClick()
            ' Status labels update asynchronously, so the loop is pumped until they change.
            Assert.True(Pump(Function() form.itunnelstatus.Text = "Running!"))
            Assert.Equal("Stopped!", form.iconnectstatus.Text)
            ' The network icon's text joins both statuses with vbCrLf.
            Assert.Equal("iTunnel Status: Running!" & vbCrLf & "iConnect Status: Stopped!", form.networkicon.Text)
            Assert.Equal(2, Process.GetProcessesByName("iTunnel").Length)
            Raise(form.imgplink, "OnClick")
            Assert.True(Pump(Function() form.iconnectstatus.Text = "Running!"))
            ' Each stop icon ends every process of its name, both iTunnel copies included.
            Raise(form.killitunnel, "OnClick")
            Raise(form.killiconnect, "OnClick")
            Assert.True(Pump(Function() form.itunnelstatus.Text = "Stopped!" And form.iconnectstatus.Text = "Stopped!"))
            Assert.Empty(Process.GetProcessesByName("iTunnel"))
        End Using
    End Sub

End Class
