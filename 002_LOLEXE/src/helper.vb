Imports System
Imports System.Timers
Public Class helper
    Public Shared _finished As Boolean = False
    Public Shared WithEvents Timer As New System.Timers.Timer()
    
    ''' <summary>
    ''' amt is in milliseconds. Blocks until Elapsed sets _finished, then resets the flag for the
    ''' next call.
    ''' </summary>
    Public Shared Sub Wait(ByVal amt As Integer)
        Timer.Interval = amt
        Timer.Start()
        Do Until _finished = True
        Loop
        _finished = False
    End Sub

    Public Shared Sub time_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles Timer.Elapsed
        Timer.Stop()
        _finished = True
    End Sub
End Class
