' The suite settings dialog and the update check.
Public Class SettingsTests

    <Fact>
    Public Sub SettingsButtonShowsStoredValuesAndSaveTakesEffectAtTheNextStart()
        ' checkupdates=1 makes this first start query the server; the served 2.7 equals Version,
        ' so no notice follows.
        Prepare("First=0|LastDevice=1|connection=tunnel|checkupdates=1")
        Using server As New UpdateServer("[Suite]" & vbCrLf & "OnlineVersion=2.7" & vbCrLf)
            Using form As suite = MainWindow(), settings As New Answer(Of config)(
                    Sub(dialog)
                        ' The dialog reflects conf.ini: tunnel and "1".
                        Assert.True(dialog.radiotunnel.Checked)
                        Assert.True(dialog.chkupdates.Checked)
                        dialog.radiowifi.Checked = True
                        dialog.chkupdates.Checked = False
                        dialog.Button1.PerformClick()
                    End Sub)
                form.Show()
                ' imgimpostazioni is a picture, so its protected OnClick is raised as a mouse
                ' click would.
                Raise(form.imgimpostazioni, "OnClick")
                Assert.True(settings.Shown)
            End Using
            ' The trailing vbCrLf makes only whole values match.
            Assert.Contains("connection=wifi" & vbCrLf, ReadIni("conf.ini"))
            Assert.Contains("checkupdates=0" & vbCrLf, ReadIni("conf.ini"))
            ' Counts the requests made so far, so the next start can be checked for adding none.
            Dim checks As Integer = server.Requests.Count
            Using form As suite = MainWindow()
                form.Show()
                ' The next start reads connection=wifi into the main form's radio.
                Assert.True(form.radiowifi.Checked)
            End Using
            ' checkupdates=0 now, so the start sends no request.
            Assert.Equal(checks, server.Requests.Count)
        End Using
    End Sub

    ''' <summary>
    ''' A differing version brings updatenotok and an equal one updateok; the stale copy with 0.1
    ''' shows that the download replaces it rather than being read.
    ''' </summary>
    <Theory>
    <InlineData("2.8", GetType(updatenotok), True)>
    <InlineData("2.7", GetType(updateok), False)>
    Public Sub UpdateButtonFetchesTheLastVersionAndSaysWhetherItDiffers(ByVal online As String, ByVal says As Type, ByVal earlierCopy As Boolean)
        Prepare()
        If earlierCopy Then WriteIni(Path.Combine("data", "lastversion.ini"), "[Suite]|OnlineVersion=0.1") _
            Else File.Delete(Path.Combine(Folder, "data", "lastversion.ini"))
        Dim served As String = "[Suite]" & vbCrLf & "OnlineVersion=" & online & vbCrLf
        Dim shown As Form = Nothing
        ' Catches whichever modal form shows first and closes it.
        Using server As New UpdateServer(served), form As suite = MainWindow(), answer As New Answer(Of Form)(
                Sub(dialog)
                    shown = dialog
                    dialog.Close()
                End Sub)
            form.Show()
            Raise(form.imgaggiorna, "OnClick")
            Assert.IsType(says, shown)
            ' Default Prepare has checkupdates=0, so the button's fetch is the only request;
            ' through the proxy the request line carries the absolute URL.
            Assert.Equal("GET http://www.lorvarel.net/itunnel/lastversion.ini HTTP/1.1", server.Requests.Single())
        End Using
        ' The downloaded body is saved unchanged as data\lastversion.ini.
        Assert.Equal(served, ReadIni(Path.Combine("data", "lastversion.ini")))
    End Sub

    <Fact>
    Public Sub StartChecksForUpdatesWhenAskedAndShowsABalloonForAnotherVersion()
        Prepare("First=0|LastDevice=1|connection=tunnel|checkupdates=1")
        Dim served As String = "[Suite]" & vbCrLf & "OnlineVersion=3.0" & vbCrLf
        File.Delete(Path.Combine(Folder, "data", "lastversion.ini"))
        Using server As New UpdateServer(served), form As suite = MainWindow()
            form.Show()
            Assert.Single(server.Requests)
            ' 3.0 differs from Version 2.7, so the start sets the balloon title.
            Assert.Equal("iPhone Tunnel Suite: Update Avaible!", form.notify.BalloonTipTitle)
        End Using
        Assert.Equal(served, ReadIni(Path.Combine("data", "lastversion.ini")))
    End Sub

    ' An update server that cannot be reached leaves nothing to compare: no balloon, no dialog.
    <Fact>
    Public Sub StartAndUpdateButtonGoOnWhenTheServerCannotBeReached()
        Prepare("First=0|LastDevice=1|connection=tunnel|checkupdates=1")
        ' Disposed before use, the listener's port refuses connections while still being the
        ' proxy.
        Dim gone As New UpdateServer("")
        gone.Dispose()
        Using form As suite = MainWindow(), answer As New Answer(Of Form)(Sub(dialog) dialog.Close())
            form.Show()
            Assert.Equal("", form.notify.BalloonTipTitle)
            Raise(form.imgaggiorna, "OnClick")
            ' An unreachable server brings no dialog.
            Assert.False(answer.Shown)
        End Using
    End Sub

End Class
