' The test exe's own start: it exits through Environment.Exit, because a plain return from Main
' was seen to crash Mono's shutdown (SIGABRT) in most runs, even with no test run.
Module Program
    Sub Main(ByVal args As String())
        Environment.Exit(Xunit.Runner.InProc.SystemConsole.ConsoleRunner.Run(args).GetAwaiter().GetResult())
    End Sub
End Module
