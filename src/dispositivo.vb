''' <summary>
''' A settings form edits one device profile kept in device.ini beside the executable, and the
''' section it uses is picked by the Suite/LastDevice value in conf.ini. Load reads that section and
''' checks the matching model, firmware and size options. Checking a model makes its handler enable
''' the allowed firmware and size options, and option_EnabledChanged unchecks any option that gets
''' disabled. Button1 writes the form back to the same section, clears the First flag, sets ConfDone
''' and restarts the application, while Button2 closes the form without saving. IniRead and IniWrite
''' wrap the kernel32 profile calls and are the form's only file access.
''' </summary>
Public Class dispositivo

#Region "INI Manager"

    'dichiarazione delle API di Windows
    Private Declare Auto Function GetPrivateProfileString Lib "kernel32" _
    (ByVal lpApplicationName As String, ByVal lpKeyName As String, _
    ByVal lpDefault As String, ByVal lpReturnedString As String, _
    ByVal nSize As Integer, ByVal lpFileName As String) As Integer

    Private Declare Auto Function WritePrivateProfileString Lib "kernel32" _
    (ByVal lpApplicationName As String, ByVal lpKeyName As String, _
    ByVal lpString As String, ByVal lpFileName As String) As Integer

    Friend Function IniRead(ByVal Filename As String, ByVal Section As String, ByVal Key As String, _
            Optional ByVal lpDefault As String = "", Optional ByVal bRaiseError As Boolean = False) As String
        ' The 255-character buffer limits the value: a longer stored value comes back cut to 254
        ' characters, because the API keeps one slot for its terminator.
        Dim returnValue As New String(" "c, 255)
        Dim Characters As Integer
        Dim msg As String

        ' The API returns how many characters it copied, not counting the terminator. A missing
        ' key falls back to lpDefault, so with lpDefault "x" the result is 1 and "x", not 0.
        Characters = GetPrivateProfileString(Section, Key, lpDefault, _
            returnValue, returnValue.Length, Filename)
        ' Zero means the key is missing and there is no default, or the stored value is empty.
        ' Both cases return an empty string unless bRaiseError asks for an exception.
        If Characters = 0 Then 'lettura non riuscita
            If bRaiseError Then 'solleva eccezione ?
                If Not System.IO.File.Exists(Filename) Then
                    msg = "Impossibile trovare il file " & Filename
                Else
                    msg = "Impossibile eseguire l'operazione: la sezione o la chiave sono errate " & _
                        "oppure l'accesso al file non è consentito"
                End If
                Throw New System.Exception(msg)
            Else 'non fare nulla
            End If
        End If
        ' The buffer is still padded with spaces after the copied text, so only the counted
        ' characters are kept. For example, a stored "8 GB" gives 4, which returns "8 GB".
        Return returnValue.Substring(0, Characters)
    End Function

    Friend Function IniWrite(ByVal Filename As String, ByVal Section As String, ByVal Key As String, _
            ByVal Value As String, Optional ByVal bRaiseError As Boolean = False) As Boolean
        Dim msg As String
        Dim Characters As Integer

        ' WritePrivateProfileString returns nonzero on success and zero on failure. The result is
        ' held in Characters only to test it against zero.
        Characters = WritePrivateProfileString(Section, Key, Value, Filename)
        If Characters = 0 And bRaiseError Then 'scrittura non riuscita; solleva eccezione
            If Not System.IO.File.Exists(Filename) Then
                msg = "Impossibile trovare il file " & Filename
            Else
                msg = "Impossibile eseguire l'operazione: accesso al file non consentito"
            End If
            Throw New System.Exception(msg)
        End If
        ' IIf returns an Object, which is converted to Boolean on return, so the result is True
        ' exactly when the API call succeeded.
        Return IIf(Characters = 0, False, True)
    End Function

#End Region

    ''' <summary>
    ''' This also runs when the option is unchecked, since it never tests Checked.
    ''' </summary>
    Private Sub iphone2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles iphone2.CheckedChanged
        ' Every model handler sets all twelve options, so the handler that runs last decides which
        ' options stay usable. With this model, firmware 1.1.5 and 32 GB are off.
        firm1.Enabled = True
        firm2.Enabled = True
        firm3.Enabled = True
        firm4.Enabled = True
        firm5.Enabled = False
        firm6.Enabled = True
        firm7.Enabled = True
        firm8.Enabled = True
        size1.Enabled = True
        size2.Enabled = True
        size3.Enabled = True
        size4.Enabled = False
    End Sub

    Private Sub iphone3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles iphone3.CheckedChanged
        ' This model allows only firmware 2.0, 2.0.1 and 2.0.2 with 8 GB or 16 GB. Disabling firm1
        ' to firm5, size1 and size4 unchecks them through option_EnabledChanged.
        firm1.Enabled = False
        firm2.Enabled = False
        firm3.Enabled = False
        firm4.Enabled = False
        firm5.Enabled = False
        firm6.Enabled = True
        firm7.Enabled = True
        firm8.Enabled = True
        size1.Enabled = False
        size2.Enabled = True
        size3.Enabled = True
        size4.Enabled = False
    End Sub

    Private Sub ipod_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ipod.CheckedChanged
        ' Every firmware option is allowed here, and only 4 GB is disabled.
        firm1.Enabled = True
        firm2.Enabled = True
        firm3.Enabled = True
        firm4.Enabled = True
        firm5.Enabled = True
        firm6.Enabled = True
        firm7.Enabled = True
        firm8.Enabled = True
        size1.Enabled = False
        size2.Enabled = True
        size3.Enabled = True
        size4.Enabled = True
    End Sub

    ''' <summary>
    ''' An option that the chosen model disables is unchecked as well, so Save cannot write it.
    ''' </summary>
    Private Sub option_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles firm1.EnabledChanged, _
        firm2.EnabledChanged, firm3.EnabledChanged, firm4.EnabledChanged, firm5.EnabledChanged, size1.EnabledChanged, size4.EnabledChanged
        ' The Handles list matches exactly the controls that some model handler disables. Any
        ' option disabled by a model handler in future must be added to it, or it can stay checked
        ' while greyed out. Enabled and Checked are reached late-bound through the Object sender.
        If Not sender.Enabled Then sender.Checked = False
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim devicestring As String = ""
        Dim iniplace, tunnel, wifi, port, pass, dev As String
        ' Both INI files are resolved against the executable's folder, not the current directory.
        iniplace = Application.StartupPath
        tunnel = tunnelip.Text
        wifi = wifiip.Text
        port = txtport.Text
        pass = txtpass.Text
        ' Only LastDevice values 1 to 3 select a section.
        dev = IniRead(iniplace & "\conf.ini", "Suite", "LastDevice")
        If dev = "1" Then
            devicestring = "Device1"
        ElseIf dev = "2" Then
            devicestring = "Device2"
        ElseIf dev = "3" Then
            devicestring = "Device3"
        End If
        ' Only name, WiFi IP and password are required. Tunnel IP and port are saved even when
        ' empty.
        If txtname.Text <> "" And wifiip.Text <> "" And txtpass.Text <> "" Then
            Call IniWrite(iniplace & "\device.ini", devicestring, "Name", txtname.Text)
            ' Each group writes only its first checked option. When no option in a group is
            ' checked, that key is not written and device.ini keeps its earlier value.
            If iphone2.Checked = True Then
                Call IniWrite(iniplace & "\device.ini", devicestring, "Model", "iPhone 2G")
            ElseIf iphone3.Checked = True Then
                Call IniWrite(iniplace & "\device.ini", devicestring, "Model", "iPhone 3G")
            ElseIf ipod.Checked = True Then
                Call IniWrite(iniplace & "\device.ini", devicestring, "Model", "iPod Touch")
            End If
            If firm1.Checked = True Then
                Call IniWrite(iniplace & "\device.ini", devicestring, "Firmware", "1.1.1")
            ElseIf firm2.Checked = True Then
                Call IniWrite(iniplace & "\device.ini", devicestring, "Firmware", "1.1.2")
            ElseIf firm3.Checked = True Then
                Call IniWrite(iniplace & "\device.ini", devicestring, "Firmware", "1.1.3")
            ElseIf firm4.Checked = True Then
                Call IniWrite(iniplace & "\device.ini", devicestring, "Firmware", "1.1.4")
            ElseIf firm5.Checked = True Then
                Call IniWrite(iniplace & "\device.ini", devicestring, "Firmware", "1.1.5")
            ElseIf firm6.Checked = True Then
                Call IniWrite(iniplace & "\device.ini", devicestring, "Firmware", "2.0")
            ElseIf firm7.Checked = True Then
                Call IniWrite(iniplace & "\device.ini", devicestring, "Firmware", "2.0.1")
            ElseIf firm8.Checked = True Then
                Call IniWrite(iniplace & "\device.ini", devicestring, "Firmware", "2.0.2")
            End If
            If size1.Checked = True Then
                Call IniWrite(iniplace & "\device.ini", devicestring, "Size", "4 GB")
            ElseIf size2.Checked = True Then
                Call IniWrite(iniplace & "\device.ini", devicestring, "Size", "8 GB")
            ElseIf size3.Checked = True Then
                Call IniWrite(iniplace & "\device.ini", devicestring, "Size", "16 GB")
            ElseIf size4.Checked = True Then
                Call IniWrite(iniplace & "\device.ini", devicestring, "Size", "32 GB")
            End If
            ' Tunnel IP, WiFi IP, port and password are written exactly as typed, with no format
            ' checks.
            Call IniWrite(iniplace & "\device.ini", devicestring, "TunnelIp", tunnel)
            Call IniWrite(iniplace & "\device.ini", devicestring, "WiFiIp", wifi)
            Call IniWrite(iniplace & "\device.ini", devicestring, "Port", port)
            Call IniWrite(iniplace & "\device.ini", devicestring, "Password", pass)
            ' First is set to 0 in conf.ini, and ConfDone is the last key written to the device
            ' section.
            Call IniWrite(iniplace & "\conf.ini", "Suite", "First", "0")
            Call IniWrite(iniplace & "\device.ini", devicestring, "ConfDone", "1")
            ' The new instance reads the files just written. The form then closes once the Restart
            ' call returns.
            Application.Restart()
            Me.Close()
        Else
            MsgBox("Alcune informazioni essenziali sono mancanti!", MsgBoxStyle.Critical, "Attenzione")
        End If
    End Sub

    Private Sub dispositivo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim devicestring As String = ""
        Dim iniplace, dev As String
        iniplace = Application.StartupPath
        ' The section is mapped from LastDevice in the same way as in Button1_Click, and the two
        ' must stay in step so that loading and saving use the same section.
        dev = IniRead(iniplace & "\conf.ini", "Suite", "LastDevice")
        If dev = "1" Then
            devicestring = "Device1"
        ElseIf dev = "2" Then
            devicestring = "Device2"
        ElseIf dev = "3" Then
            devicestring = "Device3"
        End If
        ' With bRaiseError left False, a missing file or key leaves the field empty instead of
        ' raising an error.
        txtname.Text = IniRead(iniplace & "\device.ini", devicestring, "Name")
        ' Each ElseIf reads the file again, so a firmware of "2.0.2" costs eight reads. The model
        ' is restored first so that its handler enables the right options before firmware and size
        ' are checked. A saved option that the model disables is unchecked again by
        ' option_EnabledChanged.
        If IniRead(iniplace & "\device.ini", devicestring, "Model") = "iPhone 2G" Then
            iphone2.Checked = True
        ElseIf IniRead(iniplace & "\device.ini", devicestring, "Model") = "iPhone 3G" Then
            iphone3.Checked = True
        ElseIf IniRead(iniplace & "\device.ini", devicestring, "Model") = "iPod Touch" Then
            ipod.Checked = True
        End If
        ' The stored text must equal the label written by Button1_Click exactly. Any other value
        ' leaves every firmware option as the designer set it.
        If IniRead(iniplace & "\device.ini", devicestring, "Firmware") = "1.1.1" Then
            firm1.Checked = True
        ElseIf IniRead(iniplace & "\device.ini", devicestring, "Firmware") = "1.1.2" Then
            firm2.Checked = True
        ElseIf IniRead(iniplace & "\device.ini", devicestring, "Firmware") = "1.1.3" Then
            firm3.Checked = True
        ElseIf IniRead(iniplace & "\device.ini", devicestring, "Firmware") = "1.1.4" Then
            firm4.Checked = True
        ElseIf IniRead(iniplace & "\device.ini", devicestring, "Firmware") = "1.1.5" Then
            firm5.Checked = True
        ElseIf IniRead(iniplace & "\device.ini", devicestring, "Firmware") = "2.0" Then
            firm6.Checked = True
        ElseIf IniRead(iniplace & "\device.ini", devicestring, "Firmware") = "2.0.1" Then
            firm7.Checked = True
        ElseIf IniRead(iniplace & "\device.ini", devicestring, "Firmware") = "2.0.2" Then
            firm8.Checked = True
        End If
        If IniRead(iniplace & "\device.ini", devicestring, "Size") = "4 GB" Then
            size1.Checked = True
        ElseIf IniRead(iniplace & "\device.ini", devicestring, "Size") = "8 GB" Then
            size2.Checked = True
        ElseIf IniRead(iniplace & "\device.ini", devicestring, "Size") = "16 GB" Then
            size3.Checked = True
        ElseIf IniRead(iniplace & "\device.ini", devicestring, "Size") = "32 GB" Then
            size4.Checked = True
        End If
        ' Only WiFi IP and password are loaded into text boxes. TunnelIp and Port are written by
        ' Button1_Click but not read back here.
        wifiip.Text = IniRead(iniplace & "\device.ini", devicestring, "WiFiIp")
        txtpass.Text = IniRead(iniplace & "\device.ini", devicestring, "Password")
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' The form closes without writing anything, and the application is not restarted.
        Me.Close()
    End Sub

End Class
