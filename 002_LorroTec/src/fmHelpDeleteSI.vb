''' <summary>
''' Routes hover events on btnFinished to EnterGreenButton on entry and LeaveGreenButton on exit,
''' casting the sender to Button before each call.
''' </summary>
Public Class fmHelpDeleteSI

    Private Sub btnFinished_MouseEnter(sender As Object, e As EventArgs) Handles btnFinished.MouseEnter
        EnterGreenButton(DirectCast(sender, Button))
    End Sub

    Private Sub btnFinished_MouseLeave(sender As Object, e As EventArgs) Handles btnFinished.MouseLeave
        LeaveGreenButton(DirectCast(sender, Button))
    End Sub

End Class
