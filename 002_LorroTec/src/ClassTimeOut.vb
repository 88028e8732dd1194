Imports System
Imports System.Timers
Public Class ClassTimeOut
    Private Shared TimeOutTimer As Timer

    Public Shared Sub Main()
        ' Normally, the timer is declared at the class level, 
        ' so that it stays in scope as long as it is needed. 
        ' If the timer is declared in a long-running method,   
        ' KeepAlive must be used to prevent garbage collection 
        ' from occurring before the method ends. 
        ' Hook up the Elapsed event for the timer.  
        TimeOutTimer = New Timer(5000)
        ' Elapsed fires every 5000 ms (5 s) on a thread-pool thread and keeps repeating, since
        ' AutoReset defaults to True.
        AddHandler TimeOutTimer.Elapsed, New ElapsedEventHandler(AddressOf OnTimedEvent)
        TimeOutTimer.Enabled = True
    End Sub

    Private Shared Sub OnTimedEvent(ByVal source As Object, ByVal e As ElapsedEventArgs)
        Console.WriteLine("The Elapsed event was raised at {0}", e.SignalTime)


    End Sub
End Class
