''' <summary>
''' Counts down on a timer after warning with a sound and, unless the user cancels with the button,
''' Escape or Space, closes the main form and ends the application. Cancelling stops this form's
''' timer and the password form's Timer1, sets CompTime and closes the form.
''' </summary>
Public Class fmTimeOut

    Dim Counter As Integer = 121
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimeOutTimer.Tick
        Counter -= 1
        lblTimeRemaining.Text = "Time remaining before shut down: " & Counter.ToString & " seconds."
        ' Load sets Counter to 31, so the first tick shows 30 and the 31st tick reaches 0 and
        ' shuts down.
        If Counter <= 0 Then
            TimeOutTimer.Stop()
            TimeOutTimer.Enabled = False
            Me.Cursor = Cursors.WaitCursor
            TimingOut = True
            AutoTimeOut = True

            ' Both flags are set before fm1 is closed and the shutdown handler is called directly;
            ' End then stops the process.
            My.Forms.fm1.Close()
            My.Application.MyApplication_Shutdown(Nothing, Nothing)
            End
        End If
    End Sub

    Private Sub fmTimeOut_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'play sound on pop up
        My.Computer.Audio.Play(My.Application.Info.DirectoryPath + "\" + "LookUpDone.wav")
        TimeOutTimer.Enabled = True
        TimeOutTimer.Start()
        Counter = 31
        lblCurrentTimeSetting.Text = "The current automatic shut down time is set for " & mysettings.TimeOutSetting.ToString & " minutes."
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        CancelShutDown()
    End Sub

    Private Sub fmTimeOut_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Or e.KeyCode = Keys.Space Then
            CancelShutDown()
        End If
        ' Every key press is suppressed, not only the two that cancel.
        e.SuppressKeyPress = True
    End Sub

    Private Sub CancelShutDown()
        TimeOutTimer.Stop()
        My.Forms.fmHMRCPassword.Timer1.Enabled = False
        My.Forms.fmHMRCPassword.Timer1.Stop()
        CompTime = 1
        Me.Close()
    End Sub

    Private Sub btnCancel_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.MouseEnter
        EnterGreenButton(CType(sender, Button))
    End Sub

    Private Sub btnCancel_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.MouseLeave
        LeaveGreenButton(CType(sender, Button))
    End Sub
End Class
