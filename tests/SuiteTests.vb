' The main window: start, device choice, tray and picture buttons.
Public Class SuiteTests

    <Fact>
    Public Sub StartShowsTheChosenDeviceFromBothFiles()
        Prepare("First=0|LastDevice=1|connection=wifi|checkupdates=0")
        Using form As suite = MainWindow()
            form.Show()
            ' Name, Firmware, Size and WiFiIp come from Device1's section, where "ñ" checks that
            ' characters stay whole; the version line comes from conf.ini's Version.
            Assert.Equal("Using: " & Device1 & " - 2.0.1 - 16 GB - IP: 127.0.0.9", form.lblinfo.Text)
            Assert.Equal("iPhone Tunnel Suite Version: 2.7", form.lblversion.Text)
            ' Each device button and tray item takes its section's Name.
            Assert.Equal({Device1, "Phone", "Spare"}, {form.cmddisp1.Text, form.cmddisp2.Text, form.cmddisp3.Text})
            Assert.Equal("Spare", form.Device3ToolStripMenuItem.Text)
            Assert.True(form.Device1ToolStripMenuItem.Checked)
            ' Model chooses the picture in Folder\devices.
            Assert.Equal(Folder & "\devices\ipod.png", form.imgdevice.ImageLocation)
            Assert.True(form.radiowifi.Checked)
        End Using
    End Sub

    ' Neither key is required: without LastDevice no section is read, without ConfDone no
    ' set-up prompt is shown.
    <Fact>
    Public Sub StartAndTheDeviceDialogGoOnWithoutLastDeviceOrConfDone()
        ' Without LastDevice, every field is empty, which shows the label's pattern "Using: name -
        ' firmware - size - IP: address".
        Prepare("First=0|connection=tunnel|checkupdates=0")
        Using form As suite = MainWindow()
            form.Show()
            Assert.Equal("Using:  -  -  - IP: ", form.lblinfo.Text)
        End Using
        ' The device dialog also opens with an empty name.
        Using dialog As New dispositivo()
            dialog.Show()
            Assert.Equal("", dialog.txtname.Text)
        End Using
        Prepare()
        ' This section has neither ConfDone nor Model, yet its values are shown and the set-up
        ' prompt is not.
        WriteIni("device.ini", "[Device1]|Name=Bare|Firmware=2.0|Size=8 GB|WiFiIp=127.0.0.8")
        Using form As suite = MainWindow()
            form.Show()
            Assert.Equal("Using: Bare - 2.0 - 8 GB - IP: 127.0.0.8", form.lblinfo.Text)
        End Using
    End Sub

    <Fact>
    Public Sub SelectingADeviceWritesLastDeviceAndReloads()
        Prepare()
        Using form As suite = MainWindow()
            ' Show and the device click both set imgdevice's ImageLocation, so each is waited out
            ' before the next.
            Loaded(form.imgdevice, AddressOf form.Show)
            Loaded(form.imgdevice, AddressOf form.cmddisp2.PerformClick)
            Assert.Contains("LastDevice=2", ReadIni("conf.ini"))
            ' Device 2 has ConfDone=0, so the prompt replaces the device details.
            Assert.Equal("Set up this new device! Press 'Devices'!", form.lblinfo.Text)
            ' Device 2's model selects iphone3g.png.
            Assert.Equal(Folder & "\devices\iphone3g.png", form.imgdevice.ImageLocation)
            Assert.True(form.Device2ToolStripMenuItem.Checked)
            ' The tray menu item selects a device too, and unchecks the item for the other one.
            form.Device1ToolStripMenuItem.PerformClick()
            Assert.Contains("LastDevice=1", ReadIni("conf.ini"))
            Assert.StartsWith("Using: " & Device1, form.lblinfo.Text)
            Assert.False(form.Device2ToolStripMenuItem.Checked)
        End Using
    End Sub

    <Fact>
    Public Sub TrayPictureHidesTheWindowAndShowSuiteBringsItBack()
        Prepare()
        Using form As suite = MainWindow()
            form.Show()
            ' The tray picture hides the window and shows the notify icon.
            Raise(form.imgtray, "OnClick")
            Assert.False(form.Visible)
            Assert.True(form.notify.Visible)
            form.ShowSuiteToolStripMenuItem.PerformClick()
            Assert.True(form.Visible)
        End Using
    End Sub

    ' Under Mono a tray icon still shown at exit keeps the process running.
    <Fact>
    Public Sub ClosingTheWindowTakesBothTrayIconsAway()
        Prepare()
        Using form As suite = MainWindow()
            form.Show()
            form.Close()
            ' Closing hides both tray icons, notify and networkicon.
            Assert.False(form.notify.Visible)
            Assert.False(form.networkicon.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub PictureButtonsShowTheirHoverAndPressedArt()
        Prepare()
        Using form As suite = MainWindow()
            form.Show()
            ' Hovering sets the "_h" art.
            Loaded(form.imgdispositivo, Sub() Raise(form.imgdispositivo, "OnMouseEnter"))
            Assert.Equal(Folder & "\buttons\dispositivo_h.png", form.imgdispositivo.ImageLocation)
            ' The click opens the device dialog modally; Button2 closes it so the click returns.
            Using exit_ As New Answer(Of dispositivo)(Sub(dialog) dialog.Button2.PerformClick())
                Loaded(form.imgdispositivo, Sub() Raise(form.imgdispositivo, "OnClick"))
            End Using
            ' The "_p" art stays after the dialog closes, until the mouse leaves.
            Assert.Equal(Folder & "\buttons\dispositivo_p.png", form.imgdispositivo.ImageLocation)
            Raise(form.imgdispositivo, "OnMouseLeave")
            Assert.Equal(Folder & "\buttons\dispositivo.png", form.imgdispositivo.ImageLocation)
        End Using
    End Sub

End Class
