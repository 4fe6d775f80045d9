' WinForms state is shared, so the test classes run one after another.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Friend Module Program
    ' Mono 6.8 aborts in its own shutdown after xunit's runner about one run in two; leaving
    ' through Environment.Exit ends the process before that shutdown, with the runner's result.
    Function Main(args As String()) As Integer
        Dim result = Xunit.Runner.InProc.SystemConsole.ConsoleRunner.Run(args).GetAwaiter().GetResult()
        Environment.Exit(result)
        Return result
    End Function
End Module
