<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Module Program

    ' The device dialog's Save ends in Application.Restart, which starts this exe again with
    ' the same arguments. While a test sets RestartMarker, such a start only writes that file.
    Friend Const RestartMarker As String = "SUITE_TESTS_RESTART_MARKER"

    Private Declare Sub EndProcess Lib "libc" Alias "_exit" (ByVal status As Integer)

    Function Main(ByVal args As String()) As Integer
        Dim marker As String = Environment.GetEnvironmentVariable(RestartMarker)
        If marker <> "" Then
            File.WriteAllText(marker, "restarted")
            Return 0
        End If
        Dim result As Integer = Xunit.Runner.InProc.SystemConsole.ConsoleRunner.Run(args).GetAwaiter().GetResult()
        ' Mono's shutdown then finalizes the tests' leftover WinForms objects off their threads
        ' and at times crashes after the summary; the result is decided, so the process ends here.
        Console.Out.Flush()
        EndProcess(result)
        Return result
    End Function

End Module
