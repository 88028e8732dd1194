''' <summary>
''' Gives btnFinished the shared green hover look: EnterGreenButton when the pointer enters,
''' LeaveGreenButton when it leaves.
''' </summary>
Public Class fmHelpFinance

    Private Sub btnFinished_MouseLeave(sender As System.Object, e As System.EventArgs) Handles btnFinished.MouseLeave
        LeaveGreenButton(Me.btnFinished)
    End Sub

    Private Sub btnFinished_MouseEnter(sender As System.Object, e As System.EventArgs) Handles btnFinished.MouseEnter
        EnterGreenButton(Me.btnFinished)
    End Sub
End Class
