''' <summary>
''' The suite's own settings in conf.ini (section Suite): connection (tunnel or wifi) and
''' checkupdates ("1" turns the update check at start on). It reads and writes through the
''' main form's IniRead and IniWrite.
''' </summary>
Public Class config

    Private Sub config_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim iniplace As String = Application.StartupPath
        radiowifi.Checked = suite.IniRead(iniplace & "\conf.ini", "Suite", "connection") = "wifi"
        radiotunnel.Checked = Not radiowifi.Checked
        chkupdates.Checked = suite.IniRead(iniplace & "\conf.ini", "Suite", "checkupdates") = "1"
    End Sub

    ' OK lets the first run go on to the device dialog.
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim iniplace As String = Application.StartupPath
        suite.IniWrite(iniplace & "\conf.ini", "Suite", "connection", IIf(radiowifi.Checked, "wifi", "tunnel"))
        suite.IniWrite(iniplace & "\conf.ini", "Suite", "checkupdates", IIf(chkupdates.Checked, "1", "0"))
        Me.DialogResult = DialogResult.OK
    End Sub

    ' Cancel is set, not left to Close: Mono keeps the last DialogResult of this default instance.
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub

End Class
