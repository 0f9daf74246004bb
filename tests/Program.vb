Friend Module Program
    ' The runner starts a timer on the thread pool as it returns; Mono aborts the process when
    ' it exits while that timer is being made, so the exit waits for it.
    Function Main(args As String()) As Integer
        Main = Xunit.Runner.InProc.SystemConsole.ConsoleRunner.Run(args).GetAwaiter().GetResult()
        Threading.Thread.Sleep(500)
    End Function
End Module
