''' <summary>
''' Runs the tests, then leaves at once: Mono's shutdown can abort the runner's own timer threads
''' and crash after every test has passed.
''' </summary>
Module TestProgram
    Private Declare Sub ExitProcess Lib "libc" Alias "_exit" (ByVal iStatus As Integer)

    Function Main(ByVal args() As String) As Integer
        Dim iFailed As Integer = Xunit.Runner.InProc.SystemConsole.ConsoleRunner.Run(args).GetAwaiter().GetResult()
        Console.Out.Flush()
        ExitProcess(iFailed)
        Return iFailed
    End Function
End Module
