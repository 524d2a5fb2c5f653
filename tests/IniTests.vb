' The Windows INI rules that both forms' IniRead and IniWrite rely on (the stand-in library).
Public Class IniTests

    ''' <summary>
    ''' Both forms' IniRead and IniWrite fit these shapes, so one Check covers both; raise chooses
    ''' between throwing and returning the default or False.
    ''' </summary>
    Private Delegate Function Reader(ByVal file As String, ByVal section As String, ByVal key As String, ByVal lpDefault As String, ByVal raise As Boolean) As String
    Private Delegate Function Writer(ByVal file As String, ByVal section As String, ByVal key As String, ByVal value As String, ByVal raise As Boolean) As Boolean

    <Fact>
    Public Sub SuiteFollowsTheIniRules()
        ' The form is never shown, so only the two methods run.
        Using form As New suite()
            Check(AddressOf form.IniRead, AddressOf form.IniWrite)
        End Using
    End Sub

    <Fact>
    Public Sub DispositivoFollowsTheIniRules()
        Using form As New dispositivo()
            Check(AddressOf form.IniRead, AddressOf form.IniWrite)
        End Using
    End Sub

    Private Sub Check(ByVal read As Reader, ByVal write As Writer)
        ' ini is joined with "\" as the forms pass paths; file reaches the same file through
        ' Path.Combine for direct reads.
        Dim ini As String = Folder & "\rules.ini"
        Dim file As String = Path.Combine(Folder, "rules.ini")
        IO.File.Delete(file)
        ' Reading: names in any case, a default for what is missing, characters whole, 254 at most.
        WriteIni("rules.ini", "[Device1]|TunnelIp = 127.0.0.1|Name=Niño ñ||[Other]|Long=" & New String("x"c, 300))
        ' Spaces around "=" are trimmed, and section and key match in any case.
        Assert.Equal("127.0.0.1", read(ini, "DEVICE1", "Tunnelip", "", False))
        Assert.Equal("Niño ñ", read(ini, "Device1", "name", "", False))
        ' A 300-character value comes back cut to 254.
        Assert.Equal(254, read(ini, "Other", "Long", "", False).Length)
        ' A missing key, section or file each yields the default; an empty default yields "".
        Assert.Equal("none", read(ini, "Device1", "Model", "none", False))
        Assert.Equal("none", read(ini, "Device4", "Name", "none", False))
        Assert.Equal("none", read(Folder & "\missing.ini", "Device1", "Name", "none", False))
        Assert.Equal("", read(ini, "Device1", "Model", "", False))
        ' With raise set, a missing file throws instead, naming the full path.
        Dim missing As Exception = Assert.ThrowsAny(Of Exception)(Function() read(Folder & "\missing.ini", "Device1", "Name", "", True))
        Assert.Equal("Impossibile trovare il file " & Folder & "\missing.ini", missing.Message)
        ' Writing: a key's value is replaced, and a key, a section or a file is added.
        Assert.True(write(ini, "device1", "TUNNELIP", "127.0.0.2", False))
        ' A new key goes to the end of its section, before the blank line.
        Assert.True(write(ini, "Device1", "Password", "ñ x", False))
        ' A new section is appended at the end of the file with no blank line before it.
        Assert.True(write(ini, "Device2", "Name", "Phone", False))
        Assert.Equal("[Device1]|TunnelIp=127.0.0.2|Name=Niño ñ|Password=ñ x||[Other]|Long=" & New String("x"c, 300) & "|[Device2]|Name=Phone|", _
            IO.File.ReadAllText(file).Replace(vbCrLf, "|"))
        Assert.Equal("ñ x", read(ini, "Device1", "Password", "", False))
        IO.File.Delete(file)
        ' An absent file is created holding just the section and the key.
        Assert.True(write(ini, "Suite", "First", "0", False))
        Assert.Equal("[Suite]" & vbCrLf & "First=0" & vbCrLf, IO.File.ReadAllText(file))
        ' A folder that is not there can't be written.
        Assert.False(write(Folder & "\nowhere\rules.ini", "Suite", "First", "0", False))
        Dim unwritable As Exception = Assert.ThrowsAny(Of Exception)(Function() write(Folder & "\nowhere\rules.ini", "Suite", "First", "0", True))
        Assert.Equal("Impossibile trovare il file " & Folder & "\nowhere\rules.ini", unwritable.Message)
        IO.File.Delete(file)
    End Sub

End Class
