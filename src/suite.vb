' Runs a main window that reads settings from two INI files beside the executable, shows the
' chosen device's details, and starts external helper programs for that device. conf.ini's Suite
' section holds the global values (First, LastDevice, connection, Version, checkupdates), and
' device.ini has one section per device slot, Device1 to Device3. Each launcher click reads
' LastDevice and the checked radio button again, so it uses the stored choice rather than anything
' cached at load. Picking a device writes LastDevice and then runs the load handler again to
' refresh the display. A timer polls for the helper processes by name, and an optional update
' check downloads a version file and compares it with the local one.
Imports System.Threading
Imports System.Runtime.InteropServices

Public Class suite

    ''' <summary>
    ''' Win32 INI writer, used only by IniWrite; it returns zero on failure and nonzero on success.
    ''' </summary>
    Private Declare Auto Function WritePrivateProfileString Lib _
    "kernel32.dll" (ByVal lpApplicationName As String, ByVal lpKeyName _
    As String, ByVal lpString As String, ByVal lpFileName As String) _
    As Int32

    ''' <summary>
    ''' Win32 INI reader, used only by IniRead. It writes the value into the string passed as
    ''' lpReturnedString and returns the number of characters copied, not counting the terminating
    ''' null.
    ''' </summary>
    Private Declare Auto Function GetPrivateProfileString Lib _
    "kernel32.dll" (ByVal lpApplicationName As String, ByVal lpKeyName _
    As String, ByVal lpDefault As String, ByVal lpReturnedString As String, _
    ByVal nSize As Int32, ByVal lpFileName As String) As Int32

    ''' <summary>
    ''' Returns True when the API call succeeds. On failure it either returns False or, if
    ''' bRaiseError is set, throws with a message chosen by whether the file exists. Every caller in
    ''' this file passes False and ignores the result.
    ''' </summary>
    Friend Function IniWrite(ByVal Filename As String, ByVal Section As String, _
        ByVal Key As String, ByVal Value As String, Optional ByVal bRaiseError As Boolean = False) As Boolean

        Dim x As Integer
        Dim strError As String

        x = WritePrivateProfileString(Section, Key, Value, Filename)

        ' Both conditions must hold, so with the default bRaiseError a failure shows only as a
        ' False return.
        If x = 0 And bRaiseError = True Then
            If Not System.IO.File.Exists(Filename) Then strError = "Impossibile trovare il file " & Filename _
            Else strError = "Impossibile eseguire l'operazione: accesso al file non consentito"

            Throw New System.Exception(strError)

        End If

        ' IIf maps the API's zero to False and any other value to True.
        Return IIf(x = 0, False, True)

    End Function

    ''' <summary>
    ''' Returns the stored value, or lpDefault when the key is missing. Callers compare the result
    ''' as a plain string, so "1" and " 1" are different values.
    ''' </summary>
    Friend Function IniRead(ByVal Filename As String, ByVal Section As String, _
        ByVal Key As String, Optional ByVal lpDefault As String = "", Optional _
        ByVal bRaiseError As Boolean = False) As String

        ' The 255-character buffer limits the result: the API copies at most nSize - 1 characters,
        ' so a 300-character value comes back as its first 254.
        Dim strTmp As String = New String(" "c, 255)
        Dim strError As String
        Dim lenRes As Integer

        ' When the key is missing the API copies lpDefault into the buffer, so lenRes is the
        ' length of the default. For example, default "0.0" gives 3 and default "" gives 0.
        lenRes = GetPrivateProfileString(Section, Key, lpDefault, strTmp, strTmp.Length(), Filename)

        ' A zero length can mean an empty value, a missing key with an empty default, or a missing
        ' file. These cases look the same unless bRaiseError asks for an exception.
        If lenRes = 0 Then
            If bRaiseError = True Then
                If Not System.IO.File.Exists(Filename) Then strError = "Impossibile trovare il file " & Filename _
                Else strError = "Impossibile eseguire l'operazione: la sezione o la chiave sono errate " & _
                "oppure l'accesso al file non è consentito"

                Throw New System.Exception(strError)

            End If
        End If

        ' Cuts off the space padding. For example, a stored "wifi" gives lenRes 4 and returns
        ' "wifi".
        Return strTmp.Substring(0, lenRes)

    End Function

    ''' <summary>
    ''' Wraps a value in double quotes using the Windows command-line quoting rule. Any run of
    ''' backslashes before a quote is doubled and the quote is escaped, so a\"b becomes "a\\\"b".
    ''' Trailing backslashes are also doubled, so dir\ becomes "dir\\" and the closing quote is not
    ''' escaped. A null value becomes an empty quoted pair.
    ''' </summary>
    Private Function QuoteArg(ByVal value As String) As String
        If value Is Nothing Then value = ""
        value = System.Text.RegularExpressions.Regex.Replace(value, "(\\*)""", "$1$1\""")
        value = System.Text.RegularExpressions.Regex.Replace(value, "(\\+)$", "$1$1")
        Return """" & value & """"
    End Function

    ''' <summary>
    ''' Fills the window from the INI files. The cmddisp handlers also call it directly, so every
    ''' step runs again on each device switch, including the first-run dialogs, the radio buttons
    ''' and the update check. Starting the already running timer again only keeps it enabled.
    ''' </summary>
    Private Sub suite_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim devicestring As String = ""
        Dim devicename As String
        Dim firmware As String
        Dim space As String
        Dim suiteversion As String
        Dim wifiip As String
        Dim updatecheck As String

        Dim pathname As String = Application.StartupPath
        timer.Start()


        ' Only First = "1" opens setup. A missing key reads as "" and skips it, and this handler
        ' never resets the flag.
        If IniRead(pathname & "\conf.ini", "Suite", "First", "", False) = "1" Then
            config.ShowDialog()

            If config.DialogResult = DialogResult.OK Then
                ' The device dialog opens only when the settings dialog was confirmed with OK.
                dispositivo.ShowDialog()
            End If


        End If


        Dim deviceraw As String = IniRead(pathname & "\conf.ini", "Suite", "LastDevice", "", False)

        ' Only LastDevice values 1 to 3 select a section; any other value leaves devicestring
        ' empty, so the device keys read as empty. The tray menu check marks follow the same choice.
        If deviceraw = "1" Then
            devicestring = "Device1"
            Device1ToolStripMenuItem.Checked = True
            Device2ToolStripMenuItem.Checked = False
            Device3ToolStripMenuItem.Checked = False

        ElseIf deviceraw = "2" Then
            devicestring = "Device2"
            Device1ToolStripMenuItem.Checked = False
            Device2ToolStripMenuItem.Checked = True
            Device3ToolStripMenuItem.Checked = False
        ElseIf deviceraw = "3" Then
            devicestring = "Device3"
            Device1ToolStripMenuItem.Checked = False
            Device2ToolStripMenuItem.Checked = False
            Device3ToolStripMenuItem.Checked = True
        End If

        ' Each branch reads Model again. Any model not listed, including an empty value, falls
        ' through to the generic image.
        If IniRead(pathname & "\device.ini", devicestring, "Model", "", False) = "iPhone 2G" Then
            imgdevice.ImageLocation = pathname & "\devices\iphone2g.png"

        ElseIf IniRead(pathname & "\device.ini", devicestring, "Model", "", False) = "iPhone 3G" Then
            imgdevice.ImageLocation = pathname & "\devices\iphone3g.png"

        ElseIf IniRead(pathname & "\device.ini", devicestring, "Model", "", False) = "iPod Touch" Then
            imgdevice.ImageLocation = pathname & "\devices\ipod.png"
        Else
            imgdevice.ImageLocation = pathname & "\devices\other.png"

        End If


        devicename = IniRead(pathname & "\device.ini", devicestring, "Name", "", False)
        firmware = IniRead(pathname & "\device.ini", devicestring, "Firmware", "", False)
        space = IniRead(pathname & "\device.ini", devicestring, "Size", "", False)
        wifiip = IniRead(pathname & "\device.ini", devicestring, "WiFiIp", "", False)

        lblinfo.Text = "Using: " & devicename & " - " & firmware & " - " & space & " - IP: " & wifiip
        suiteversion = IniRead(pathname & "\conf.ini", "Suite", "Version", "", False)

        lblversion.Text = "iPhone Tunnel Suite Version: " & suiteversion


        Dim confighere As String = IniRead(pathname & "\device.ini", devicestring, "ConfDone", "", False)
        ' Only an explicit "0" replaces the info line; a missing ConfDone key reads as "" and
        ' leaves it unchanged.
        If confighere = "0" Then
            lblinfo.Text = "Set up this new device! Press 'Devices'!"
        End If

        ' The buttons and menu items are labelled from all three sections, whichever device is
        ' selected.
        cmddisp1.Text = IniRead(pathname & "\device.ini", "Device1", "Name", "", False)
        cmddisp2.Text = IniRead(pathname & "\device.ini", "Device2", "Name", "", False)
        cmddisp3.Text = IniRead(pathname & "\device.ini", "Device3", "Name", "", False)

        Device1ToolStripMenuItem.Text = IniRead(pathname & "\device.ini", "Device1", "Name", "", False)
        Device2ToolStripMenuItem.Text = IniRead(pathname & "\device.ini", "Device2", "Name", "", False)
        Device3ToolStripMenuItem.Text = IniRead(pathname & "\device.ini", "Device3", "Name", "", False)


        ' The default "0" matches neither branch, so no radio button is set and whatever was
        ' already checked stays checked. On a rerun that is the previous choice.
        Dim connectionselected As String = IniRead(pathname & "\conf.ini", "Suite", "connection", "0", False)

        If connectionselected = "tunnel" Then
            radiotunnel.Checked = True

        ElseIf connectionselected = "wifi" Then
            radiowifi.Checked = True

        End If

        ' The update check needs both an available network and checkupdates = "1"; a missing key
        ' defaults to "0".
        If My.Computer.Network.IsAvailable Then
            Dim check As String = IniRead(pathname & "\conf.ini", "Suite", "checkupdates", "0", False)
            If check = "1" Then
                ' Deleting the old copy first is needed because this DownloadFile overload does
                ' not overwrite an existing file.
                If My.Computer.FileSystem.FileExists(pathname & "\data\lastversion.ini") Then _
                    My.Computer.FileSystem.DeleteFile(pathname & "\data\lastversion.ini")
                Try
                    My.Computer.Network.DownloadFile("http://www.lorvarel.net/itunnel/lastversion.ini", pathname & "\data\lastversion.ini")
                Catch unreachable As System.Net.WebException
                    ' Without the update server's answer there is nothing to compare.
                    Exit Sub
                End Try

                ' The versions are compared as strings for inequality, not for order. Any
                ' difference raises the balloon, even when the local version is newer. A missing
                ' OnlineVersion reads as "0.0", so an empty local Version also counts as
                ' different.
                updatecheck = IniRead(pathname & "\data\lastversion.ini", "Suite", "OnlineVersion", "0.0", False)
                If Not suiteversion = updatecheck Then
                    notify.BalloonTipTitle = "iPhone Tunnel Suite: Update Avaible!"
                    notify.BalloonTipText = "An Update is avaible, click 'Update' on main screen to Update!"
                    ' The argument is the balloon timeout in milliseconds.
                    notify.ShowBalloonTip(1000)
                End If
            End If
        End If


    End Sub

    ''' <summary>
    ''' Download-and-compare like the one at load, but the result is shown as one of two dialogs
    ''' instead of a balloon. Here a missing local Version defaults to "0.0", so if both keys are
    ''' missing the versions match and updateok is shown.
    ''' </summary>
    Private Sub imgaggiorna_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imgaggiorna.Click
        Dim updatecheck As String
        Dim suiteversion As String
        Dim pathname As String = Application.StartupPath

        If My.Computer.Network.IsAvailable Then
            If My.Computer.FileSystem.FileExists(pathname & "\data\lastversion.ini") Then _
                My.Computer.FileSystem.DeleteFile(pathname & "\data\lastversion.ini")
            ' The pressed image stays until the MouseLeave handler puts back the plain one.
            imgaggiorna.ImageLocation = pathname & "\buttons\aggiorna_p.png"
            Try
                My.Computer.Network.DownloadFile("http://www.lorvarel.net/itunnel/lastversion.ini", pathname & "\data\lastversion.ini")
            Catch unreachable As System.Net.WebException
                ' Without the update server's answer there is nothing to compare.
                Exit Sub
            End Try

            updatecheck = IniRead(pathname & "\data\lastversion.ini", "Suite", "OnlineVersion", "0.0", False)
            suiteversion = IniRead(pathname & "\conf.ini", "Suite", "Version", "0.0", False)
            If Not suiteversion = updatecheck Then
                updatenotok.ShowDialog()

            Else
                updateok.ShowDialog()

            End If


        Else
            ' With no network the click does nothing.
            Exit Sub

        End If

    End Sub

    ''' <summary>
    ''' The _h image is the hover state, and the MouseLeave handler restores the plain image.
    ''' </summary>
    Private Sub imgaggiorna_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles imgaggiorna.MouseEnter
        Dim pathname As String = Application.StartupPath
        imgaggiorna.ImageLocation = pathname & "\buttons\aggiorna_h.png"

    End Sub

    Private Sub imgaggiorna_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles imgaggiorna.MouseLeave
        Dim pathname As String = Application.StartupPath
        imgaggiorna.ImageLocation = pathname & "\buttons\aggiorna.png"
    End Sub

    Private Sub imgimpostazioni_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imgimpostazioni.Click
        Dim pathname As String = Application.StartupPath
        ' The _p image marks the pressed state. The settings dialog is modal, so this handler
        ' returns only after it closes.
        imgimpostazioni.ImageLocation = pathname & "\buttons\impostazioni_p.png"
        config.ShowDialog()
    End Sub

    Private Sub imgimpostazioni_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles imgimpostazioni.MouseEnter
        Dim pathname As String = Application.StartupPath
        imgimpostazioni.ImageLocation = pathname & "\buttons\impostazioni_h.png"

    End Sub

    Private Sub imgimpostazioni_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles imgimpostazioni.MouseLeave
        Dim pathname As String = Application.StartupPath
        imgimpostazioni.ImageLocation = pathname & "\buttons\impostazioni.png"

    End Sub


    ''' <summary>
    ''' Starts the tunnel helper hidden, with the fixed arguments "22 22". With Wait set and a 10 ms
    ''' timeout, Shell waits at most 10 ms and then returns while the helper keeps running.
    ''' </summary>
    Private Sub imgitunnel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imgitunnel.Click
        Dim pathname As String = Application.StartupPath
        Shell(pathname & "\iTunnel\iTunnel.exe 22 22", AppWinStyle.Hide, True, 10)
    End Sub

    Private Sub imgitunnel_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles imgitunnel.MouseEnter
        Dim pathname As String = Application.StartupPath
        imgitunnel.ImageLocation = pathname & "\buttons\itunnel_h.png"

    End Sub

    Private Sub imgitunnel_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles imgitunnel.MouseLeave
        Dim pathname As String = Application.StartupPath
        imgitunnel.ImageLocation = pathname & "\buttons\itunnel.png"

    End Sub


    ''' <summary>
    ''' Works out the selected device, its password and an address that depends on the connection
    ''' mode, and starts the tunnel first if needed. It then launches the iConnect client hidden
    ''' with fixed options and answers its console prompt.
    ''' </summary>
    Private Sub imgplink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imgplink.Click
        Dim ret As IntPtr

        Dim deviceraw As String
        Dim devicestring As String = ""
        Dim deviceip As String
        Dim password As String
        Dim pathname As String = Application.StartupPath

        imgplink.ImageLocation = pathname & "\buttons\plink_p.png"

        deviceraw = IniRead(pathname & "\conf.ini", "Suite", "LastDevice", "", False)

        If deviceraw = "1" Then
            devicestring = "Device1"

        ElseIf deviceraw = "2" Then
            devicestring = "Device2"

        ElseIf deviceraw = "3" Then
            devicestring = "Device3"

        End If

        password = IniRead(pathname & "\device.ini", devicestring, "Password", "", False)

        ' If neither radio button is checked, deviceip stays Nothing and the target becomes just
        ' "root@".
        If radiowifi.Checked = True Then
            deviceip = IniRead(pathname & "\device.ini", devicestring, "WiFiIp", "", False)

        ElseIf radiotunnel.Checked = True Then
            deviceip = IniRead(pathname & "\device.ini", devicestring, "Tunnelip", "", False)

            ' In tunnel mode the tunnel helper starts only when no process with that name is
            ' running, so repeated clicks do not start a second copy.
            If Process.GetProcessesByName("iTunnel").Length = 0 Then
                imgitunnel_Click(sender, e)
            End If
        End If


        ' Both the user@host target and the password pass through QuoteArg, so spaces or quotes in
        ' them stay inside one argument each.
        Shell(pathname & "\iConnect\iConnect.exe -N -D 1080 " & QuoteArg("root@" & _
        deviceip) & " -pw " & QuoteArg(password), AppWinStyle.Hide, True, 10)

        ' The console window is looked up by its class and by the client's path, which is its
        ' title. If no window matches, no keys are sent.
        ret = FindWindow("ConsoleWindowClass", pathname & "\iConnect\iConnect.exe")

        If ret = IntPtr.Zero Then
            Exit Sub
        End If

        ' The console window is brought to the front first, because SendKeys types into whichever
        ' window has focus. SendWait types "y", then Send types Enter.
        SetForegroundWindow(ret)
        SendKeys.SendWait("y")
        SendKeys.Send("{ENTER}")

    End Sub

    Private Sub imgplink_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles imgplink.MouseEnter
        Dim pathname As String = Application.StartupPath
        imgplink.ImageLocation = pathname & "\buttons\plink_h.png"
    End Sub

    Private Sub imgplink_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles imgplink.MouseLeave
        Dim pathname As String = Application.StartupPath
        imgplink.ImageLocation = pathname & "\buttons\plink.png"
    End Sub


    ''' <summary>
    ''' Resolves the device, password and address the same way as the iConnect launcher, including
    ''' starting the tunnel on demand, and then opens the terminal program visibly with focus.
    ''' </summary>
    Private Sub imgputty_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imgputty.Click
        Dim pathname As String = Application.StartupPath
        Dim deviceip As String
        Dim password As String
        Dim deviceraw As String
        Dim devicestring As String = ""

        imgputty.ImageLocation = pathname & "\buttons\putty_p.png"

        deviceraw = IniRead(pathname & "\conf.ini", "Suite", "LastDevice", "", False)

        If deviceraw = "1" Then
            devicestring = "Device1"

        ElseIf deviceraw = "2" Then
            devicestring = "Device2"

        ElseIf deviceraw = "3" Then
            devicestring = "Device3"

        End If

        password = IniRead(pathname & "\device.ini", devicestring, "Password", "", False)

        If radiowifi.Checked = True Then
            deviceip = IniRead(pathname & "\device.ini", devicestring, "WiFiIp", "", False)

        ElseIf radiotunnel.Checked = True Then
            deviceip = IniRead(pathname & "\device.ini", devicestring, "Tunnelip", "", False)

            If Process.GetProcessesByName("iTunnel").Length = 0 Then
                imgitunnel_Click(sender, e)
            End If
        End If


        ' Shell returns after at most 10 ms while the terminal keeps running.
        Shell(pathname & "\Terminal\Terminal.exe " & QuoteArg("root@" & _
            deviceip) & " -pw " & QuoteArg(password), AppWinStyle.NormalFocus, True, 10)

    End Sub

    Private Sub imgputty_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles imgputty.MouseEnter
        Dim pathname As String = Application.StartupPath
        imgputty.ImageLocation = pathname & "\buttons\putty_h.png"
    End Sub

    Private Sub imgputty_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles imgputty.MouseLeave
        Dim pathname As String = Application.StartupPath
        imgputty.ImageLocation = pathname & "\buttons\putty.png"
    End Sub

    ''' <summary>
    ''' Resolves the device the same way as the other launchers and opens the file browser on an
    ''' sftp URL for the root user.
    ''' </summary>
    Private Sub imgwinscp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imgwinscp.Click
        Dim pathname As String = Application.StartupPath
        Dim deviceip As String
        Dim password As String
        Dim deviceraw As String
        Dim devicestring As String = ""

        imgwinscp.ImageLocation = pathname & "\buttons\winscp_p.png"

        deviceraw = IniRead(pathname & "\conf.ini", "Suite", "LastDevice", "", False)

        If deviceraw = "1" Then
            devicestring = "Device1"

        ElseIf deviceraw = "2" Then
            devicestring = "Device2"

        ElseIf deviceraw = "3" Then
            devicestring = "Device3"

        End If

        password = IniRead(pathname & "\device.ini", devicestring, "Password", "", False)

        If radiowifi.Checked = True Then
            deviceip = IniRead(pathname & "\device.ini", devicestring, "WiFiIp", "", False)

        ElseIf radiotunnel.Checked = True Then
            deviceip = IniRead(pathname & "\device.ini", devicestring, "Tunnelip", "", False)

            If Process.GetProcessesByName("iTunnel").Length = 0 Then
                imgitunnel_Click(sender, e)
            End If
        End If


        ' The whole URL, password included, is passed as a single quoted argument. The password
        ' is escaped for the URL, so an @, : or / in it does not end the user part.
        Shell(pathname & "\FileBrowser\FileBrowser.exe " & QuoteArg("sftp://root:" & _
        Uri.EscapeDataString(password) & "@" & deviceip), AppWinStyle.NormalFocus, True, 10)


    End Sub


    Private Sub imgwinscp_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles imgwinscp.MouseEnter
        Dim pathname As String = Application.StartupPath
        imgwinscp.ImageLocation = pathname & "\buttons\winscp_h.png"
    End Sub

    Private Sub imgwinscp_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles imgwinscp.MouseLeave
        Dim pathname As String = Application.StartupPath
        imgwinscp.ImageLocation = pathname & "\buttons\winscp.png"
    End Sub


    Private Sub imgdispositivo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imgdispositivo.Click
        Dim pathname As String = Application.StartupPath
        imgdispositivo.ImageLocation = pathname & "\buttons\dispositivo_p.png"
        ' The device dialog is modal. When it returns normally, the window is still alive and this
        ' handler just ends.
        dispositivo.ShowDialog()
        ' Under Mono a Save restarts from inside this dialog's loop, so only that loop ends and
        ' this window is already disposed: the old instance ends here.
        If Me.IsDisposed Then End
    End Sub

    Private Sub imgdispositivo_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles imgdispositivo.MouseEnter
        Dim pathname As String = Application.StartupPath
        imgdispositivo.ImageLocation = pathname & "\buttons\dispositivo_h.png"

    End Sub

    Private Sub imgdispositivo_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles imgdispositivo.MouseLeave
        Dim pathname As String = Application.StartupPath
        imgdispositivo.ImageLocation = pathname & "\buttons\dispositivo.png"

    End Sub

    ''' <summary>
    ''' Saves slot 1 as LastDevice, then reruns the load handler so the labels, image and menu check
    ''' marks show the new device. The update check and the first-run test also run again.
    ''' </summary>
    Private Sub cmddisp1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmddisp1.Click
        Dim pathname As String = Application.StartupPath

        IniWrite(pathname & "\conf.ini", "Suite", "LastDevice", "1", False)
        suite_Load(sender, e)

    End Sub

    Private Sub cmddisp2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmddisp2.Click
        Dim pathname As String = Application.StartupPath

        IniWrite(pathname & "\conf.ini", "Suite", "LastDevice", "2", False)
        suite_Load(sender, e)

    End Sub

    Private Sub cmddisp3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmddisp3.Click
        Dim pathname As String = Application.StartupPath

        IniWrite(pathname & "\conf.ini", "Suite", "LastDevice", "3", False)
        suite_Load(sender, e)

    End Sub

    ''' <summary>
    ''' Each tick shows, for each helper, whether at least one process with that name is running.
    ''' GetProcessesByName takes the name without ".exe".
    ''' </summary>
    Private Sub timer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timer.Tick
        Dim iconnectstring As String
        Dim itunnelstring As String

        If Process.GetProcessesByName("iTunnel").Length >= 1 Then
            itunnelstatus.ForeColor = Color.GreenYellow
            itunnelstatus.Text = "Running!"
            itunnelstring = "Running!"
        Else
            itunnelstatus.ForeColor = Color.Yellow
            itunnelstatus.Text = "Stopped!"
            itunnelstring = "Stopped!"

        End If

        If Process.GetProcessesByName("iConnect").Length >= 1 Then
            iconnectstatus.ForeColor = Color.GreenYellow
            iconnectstatus.Text = "Running!"
            iconnectstring = "Running!"
        Else
            iconnectstatus.ForeColor = Color.Yellow
            iconnectstatus.Text = "Stopped!"
            iconnectstring = "Stopped!"

        End If

        ' The tray tooltip has room for these strings. Its longest form, "iTunnel Status:
        ' Stopped!" (24) + CrLf (2) + "iConnect Status: Stopped!" (25), is 51 characters.
        networkicon.Text = "iTunnel Status: " & itunnelstring & vbCrLf & "iConnect Status: " & iconnectstring


    End Sub


    ''' <summary>
    ''' Application.Exit raises FormClosing on this window, and that handler hides both tray icons.
    ''' </summary>
    Private Sub ExitSuiteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitSuiteToolStripMenuItem.Click
        Me.Visible = True
        Application.Exit()

    End Sub

    Private Sub suite_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Under Mono a tray icon still shown at exit keeps the process from ending. Exit Suite,
        ' the close button and a restart all close this window first.
        notify.Visible = False
        networkicon.Visible = False
    End Sub

    Private Sub ShowSuiteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowSuiteToolStripMenuItem.Click
        Me.Visible = True

    End Sub

    ''' <summary>
    ''' Hides the main window and shows the tray icon. The Show Suite menu item makes the window
    ''' visible again.
    ''' </summary>
    Private Sub imgtray_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imgtray.Click
        Me.Visible = False
        notify.Visible = True

    End Sub

    ''' <summary>
    ''' Each tray menu handler below forwards to the matching button handler, so the menu and the
    ''' buttons behave the same.
    ''' </summary>
    Private Sub ITunnelLaunchToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ITunnelLaunchToolStripMenuItem.Click
        imgitunnel_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Returns a zero handle when no window has both the given class and the given title.
    ''' </summary>
    Public Declare Auto Function FindWindow Lib "USER32.DLL" Alias "FindWindow" _
    (ByVal lpClassName As String, ByVal lpWindowName As String) As IntPtr

    ''' <summary>
    ''' Used before SendKeys so the keystrokes go to the console window found by FindWindow.
    ''' </summary>
    Public Declare Auto Function SetForegroundWindow Lib "USER32.DLL" Alias "SetForegroundWindow" _
    (ByVal hWnd As IntPtr) As Boolean

    Private Sub SettingsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SettingsToolStripMenuItem.Click
        imgdispositivo_Click(sender, e)

    End Sub

    Private Sub TerminalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TerminalToolStripMenuItem.Click
        imgputty_Click(sender, e)

    End Sub

    Private Sub FileBrowserToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FileBrowserToolStripMenuItem.Click
        imgwinscp_Click(sender, e)

    End Sub

    Private Sub IConnectToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IConnectToolStripMenuItem.Click
        imgplink_Click(sender, e)

    End Sub


    ''' <summary>
    ''' Ends every process with this exact image name through a late-bound WMI query. When nothing
    ''' matches, the loop runs zero times.
    ''' </summary>
    Private Sub killitunnel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles killitunnel.Click
        Dim objWMIService As Object
        Dim colProcess As Object
        Dim objProcess As Object

        objWMIService = GetObject("winmgmts:")
        colProcess = objWMIService.ExecQuery("Select * FROM Win32_Process WHERE Name='iTunnel.exe'")

        For Each objProcess In colProcess
            ' Terminate is resolved at run time, because the objects are declared As Object.
            objProcess.Terminate()
        Next

    End Sub

    Private Sub killiconnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles killiconnect.Click
        Dim objWMIService As Object
        Dim colProcess As Object
        Dim objProcess As Object

        objWMIService = GetObject("winmgmts:")
        ' Same as killitunnel_Click, but for the iConnect client's image name.
        colProcess = objWMIService.ExecQuery("Select * FROM Win32_Process WHERE Name='iConnect.exe'")

        For Each objProcess In colProcess
            objProcess.Terminate()
        Next
    End Sub

    ''' <summary>
    ''' The device menu items go through the cmddisp handlers, so the load rerun updates their check
    ''' marks.
    ''' </summary>
    Private Sub Device1ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Device1ToolStripMenuItem.Click
        cmddisp1_Click(sender, e)

    End Sub

    Private Sub Device2ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Device2ToolStripMenuItem.Click
        cmddisp2_Click(sender, e)

    End Sub

    Private Sub Device3ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Device3ToolStripMenuItem.Click
        cmddisp3_Click(sender, e)

    End Sub

End Class
