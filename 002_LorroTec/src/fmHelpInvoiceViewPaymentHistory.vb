''' <summary>
''' Passes the Finished button to the shared EnterGreenButton routine when the mouse pointer enters
''' it, and to LeaveGreenButton when the pointer leaves.
''' </summary>
Public Class fmHelpInvoiceViewPaymentHistory

    Private Sub btnFinished_MouseEnter(sender As System.Object, e As System.EventArgs) Handles btnFinished.MouseEnter
        EnterGreenButton(Me.btnFinished)
    End Sub

    Private Sub btnFinished_MouseLeave(sender As System.Object, e As System.EventArgs) Handles btnFinished.MouseLeave
        LeaveGreenButton(Me.btnFinished)
    End Sub

End Class
