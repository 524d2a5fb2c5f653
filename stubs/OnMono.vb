' Stand-ins for the two Visual Basic runtime members that fail under Mono; the build compiles
' this file in only off Windows, where they take the place of Interaction's.
' - GetObject("winmgmts:"): WMI is not here. Its service's ExecQuery answers the Win32_Process
'   query by Name with the running processes of that name, each with a Terminate that ends it.
'   Any other path goes on to Interaction.GetObject.
' - Shell: Mono's doubles every backslash of the arguments, so the escaped quotes that QuoteArg
'   writes break the line. This one splits the line by the Windows rules and hands each
'   argument on whole. There are no windows to style.
Module OnMono

    Public Function GetObject(Optional ByVal PathName As String = Nothing, Optional ByVal [Class] As String = Nothing) As Object
        If PathName = "winmgmts:" Then Return New WmiService()
        Return Interaction.GetObject(PathName, [Class])
    End Function

    Public Class WmiService
        Public Function ExecQuery(ByVal query As String) As Object
            Dim name As String = Text.RegularExpressions.Regex.Match(query, "Name='([^']*)'").Groups(1).Value
            Dim found As New Collections.Generic.List(Of Win32Process)
            For Each running As Process In Process.GetProcessesByName(IO.Path.GetFileNameWithoutExtension(name))
                found.Add(New Win32Process With {.Running = running})
            Next
            Return found
        End Function
    End Class

    Public Class Win32Process
        Friend Running As Process

        Public Sub Terminate()
            Running.Kill()
        End Sub
    End Class

    Public Function Shell(ByVal PathName As String, Optional ByVal Style As AppWinStyle = AppWinStyle.MinimizedFocus, _
            Optional ByVal Wait As Boolean = False, Optional ByVal Timeout As Integer = -1) As Integer
        Dim args As New Collections.Generic.List(Of String)
        Dim arg As New Text.StringBuilder()
        Dim slashes As Integer = 0
        Dim quoted, started As Boolean
        ' 2n backslashes and a quote give n backslashes and open or close a quoted run; 2n+1
        ' give n and a literal quote; backslashes before anything else stay as they are.
        For Each c As Char In PathName & " "
            If c = "\"c Then
                slashes += 1
                Continue For
            End If
            If c = """"c Then
                arg.Append("\"c, slashes \ 2)
                If slashes Mod 2 = 1 Then arg.Append(c) Else quoted = Not quoted
                started = True
            Else
                arg.Append("\"c, slashes)
                If Char.IsWhiteSpace(c) And Not quoted Then
                    If started Or arg.Length > 0 Then args.Add(arg.ToString())
                    arg.Clear()
                    started = False
                Else
                    arg.Append(c)
                End If
            End If
            slashes = 0
        Next
        ' Mono splits ProcessStartInfo.Arguments as a shell would: each argument goes in double
        ' quotes, with its backslashes and quotes escaped.
        Dim line As New Text.StringBuilder()
        For i As Integer = 1 To args.Count - 1
            line.Append(" """).Append(Text.RegularExpressions.Regex.Replace(args(i), "([\\""])", "\$1")).Append(""""c)
        Next
        Using tool As Process = Process.Start(New ProcessStartInfo(args(0), line.ToString()) With {.UseShellExecute = False})
            If Wait AndAlso tool.WaitForExit(Timeout) Then Return 0
            Return tool.Id
        End Using
    End Function

End Module
