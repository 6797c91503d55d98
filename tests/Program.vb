''' <summary>
''' The test program's start. xunit's console runner queues a watchdog on the thread pool as it
''' returns, and Mono aborts the whole process when its shutdown meets that item as it starts; the
''' pause lets the item settle first.
''' </summary>
Module Program
    Function Main(args As String()) As Integer
        Dim result = Xunit.Runner.InProc.SystemConsole.ConsoleRunner.Run(args).GetAwaiter().GetResult()
        Threading.Thread.Sleep(300)
        Return result
    End Function
End Module
