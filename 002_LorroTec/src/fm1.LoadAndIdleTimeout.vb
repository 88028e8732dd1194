Partial Public Class fm1
    Implements IMessageFilter

    ''' <summary>
    ''' The start-up: the data file (a new user's details first), the clock check against the time
    ''' service and the log-in with the start-up password; then the idle time-out watches for input.
    ''' </summary>
    Private Sub fm1_Load(sender As Object, e As EventArgs) Handles Me.Load
        InitialiseCYRODOR(My.Application.DataFileName)
        ClassGetTime.CheckTime()
        CheckHMRCPassword()
        Application.AddMessageFilter(Me)
        IdleTimer.Interval = 1000
        IdleTimer.Start()
        Cursor = Cursors.Default
    End Sub

    ' Closing: the idle time-out stops and the in-use marker leaves the data folder (fm1_Closed and fm1_FormClosed tidy the Settings row).
    Private Sub fm1_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        IdleTimer.Stop()
        Application.RemoveMessageFilter(Me)
        Try
            IO.File.Delete(IO.Path.Combine(MdbFolder, "MTA Currently In Use.txt"))
        Catch ex As Exception
        End Try
    End Sub

    ' The tick of the program's last key or mouse message: the idle time where GetLastInputInfo (user32) is missing, as under Mono.
    Private LastInputTick As Integer = Environment.TickCount

    Public Function PreFilterMessage(ByRef m As Message) As Boolean Implements IMessageFilter.PreFilterMessage
        If (m.Msg >= &H100 AndAlso m.Msg <= &H109) OrElse (m.Msg >= &H200 AndAlso m.Msg <= &H20E) Then LastInputTick = Environment.TickCount
        Return False
    End Function

    ' After TimeOutSetting minutes without input, fmTimeOut counts down to closing MTA.
    Private Sub IdleTimer_Tick(sender As Object, e As EventArgs) Handles IdleTimer.Tick
        Dim Info As New LASTINPUTINFO With {.cbSize = 8}
        Dim LastInput As Long = LastInputTick
        Try
            If GetLastInputInfo(Info) Then LastInput = Info.dwTime
        Catch ex As Exception
        End Try
        If mysettings Is Nothing OrElse ((Environment.TickCount - LastInput) And &HFFFFFFFFL) < mysettings.TimeOutSetting * 60000 OrElse Application.OpenForms.OfType(Of fmTimeOut).Any Then Exit Sub
        Call New fmTimeOut().Show()
    End Sub
End Class
