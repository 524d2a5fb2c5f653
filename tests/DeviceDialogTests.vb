' The first run and the device dialog.
Public Class DeviceDialogTests

    <Fact>
    Public Sub FirstRunLeadsToTheDeviceDialogWhoseSaveWritesTheDeviceAndRestarts()
        ' First=1 with LastDevice=2 picks the section that is not set up yet (ConfDone=0,
        ' Name=Phone), so the device dialog opens on it.
        Prepare("First=1|LastDevice=2|connection=tunnel|checkupdates=0")
        ' Save ends in a restart, and the restarted exe only writes this file, so deleting it
        ' first makes its existence the proof of a restart.
        Dim marker As String = Path.Combine(Folder, "restarted.txt")
        File.Delete(marker)
        Environment.SetEnvironmentVariable(RestartMarker, marker)
        Try
            ' The answers exist before Show because both dialogs are modal: Show blocks in the
            ' settings dialog and then in the device dialog, and only their timers, ticking inside
            ' each modal loop, click through.
            Using form As suite = MainWindow(), settings As New Answer(Of config)(Sub(dialog) dialog.Button1.PerformClick()),
                    fill As New Answer(Of dispositivo)(
                    Sub(dialog)
                        ' The dialog opens filled from device 2's section, with firm1 disabled for
                        ' that model.
                        Assert.Equal("Phone", dialog.txtname.Text)
                        Assert.True(dialog.iphone3.Checked)
                        Assert.False(dialog.firm1.Enabled)
                        ' Choosing the other model enables firm5, which the test then picks.
                        dialog.ipod.Checked = True
                        Assert.True(dialog.firm5.Enabled)
                        dialog.firm5.Checked = True
                        dialog.size4.Checked = True
                        dialog.txtname.Text = "Touch"
                        dialog.wifiip.Text = "127.0.0.7"
                        dialog.txtpass.Text = "alpine"
                        dialog.Button1.PerformClick()
                    End Sub)
                form.Show()
                Assert.True(settings.Shown And fill.Shown)
            End Using
            ' The restart is another process, so the loop is pumped until its file appears.
            Assert.True(Pump(Function() File.Exists(marker)), "no restart")
        Finally
            ' Cleared even when an assertion fails, so no later start of this exe is taken for a
            ' restart.
            Environment.SetEnvironmentVariable(RestartMarker, Nothing)
        End Try
        Dim device As String = ReadIni("device.ini")
        ' Cuts from the [Device2] header to [Device3], so device 1's lines cannot match; this
        ' relies on Device3 following Device2.
        Dim device2 As String = device.Substring(device.IndexOf("[Device2]"), device.IndexOf("[Device3]") - device.IndexOf("[Device2]"))
        ' TunnelIp and Port are expected though never typed; each line ends in vbCrLf, so only
        ' whole values match.
        For Each line As String In {"Name=Touch", "Model=iPod Touch", "Firmware=1.1.5", "Size=32 GB", "TunnelIp=127.0.0.1", _
                "WiFiIp=127.0.0.7", "Port=22", "Password=alpine", "ConfDone=1"}
            Assert.Contains(line & vbCrLf, device2)
        Next
        ' Save ends the first run.
        Assert.Contains("First=0", ReadIni("conf.ini"))
        Using form As suite = MainWindow()
            form.Show()
            ' The label shows the WiFiIp even though connection is tunnel.
            Assert.Equal("Using: Touch - 1.1.5 - 32 GB - IP: 127.0.0.7", form.lblinfo.Text)
            Assert.Equal(Folder & "\devices\ipod.png", form.imgdevice.ImageLocation)
        End Using
    End Sub

    ' Exit leaves First=1, so a reload asks again; a Save from the Settings button in between
    ' must not count as this answer.
    <Fact>
    Public Sub FirstRunClosedWithExitOpensNoDeviceDialog()
        Prepare("First=1|LastDevice=1|connection=tunnel|checkupdates=0")
        Using form As suite = MainWindow(), devices As New Answer(Of dispositivo)(Sub(dialog) dialog.Close())
            Using settings As New Answer(Of config)(Sub(dialog) dialog.Button2.PerformClick())
                ' Loaded waits for imgdevice, because Show sets its ImageLocation.
                Loaded(form.imgdevice, AddressOf form.Show)
                Assert.True(settings.Shown)
            End Using
            ' Saving from the Settings button leaves OK as this default instance's DialogResult.
            Using settings As New Answer(Of config)(Sub(dialog) dialog.Button1.PerformClick())
                Raise(form.imgimpostazioni, "OnClick")
            End Using
            ' Choosing device 2 reloads and asks again; Cancel must win over that leftover OK.
            Using settings As New Answer(Of config)(Sub(dialog) dialog.Button2.PerformClick())
                Loaded(form.imgdevice, AddressOf form.cmddisp2.PerformClick)
                Assert.True(settings.Shown)
            End Using
            Assert.False(devices.Shown)
        End Using
        Assert.Contains("First=1", ReadIni("conf.ini"))
    End Sub

    <Fact>
    Public Sub SaveWithoutPasswordWarnsAndWritesNothing()
        Prepare()
        Dim before As String = ReadIni("device.ini")
        Dim message As String = Nothing
        ' The warning is a modal MsgBox form, caught as any Form.
        Using dialog As New dispositivo(), warning As New Answer(Of Form)(
                Sub(box)
                    message = MessageText(box)
                    box.Close()
                End Sub)
            dialog.Show()
            ' The field starts full, so emptying it is what triggers the warning.
            Assert.Equal(Password, dialog.txtpass.Text)
            dialog.txtpass.Text = ""
            dialog.Button1.PerformClick()
        End Using
        Assert.Equal("Alcune informazioni essenziali sono mancanti!", message)
        ' The file must stay the same to the byte.
        Assert.Equal(before, ReadIni("device.ini"))
    End Sub

End Class
