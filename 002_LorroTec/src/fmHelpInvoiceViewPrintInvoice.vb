''' <summary>
''' Passes the Finished button to EnterGreenButton on mouse enter and to LeaveGreenButton on mouse
''' leave, the same hover handling the other help forms use.
''' </summary>
Public Class fmHelpInvoiceViewPrintInvoice

    Private Sub btnFinished_MouseEnter(sender As System.Object, e As System.EventArgs) Handles btnFinished.MouseEnter
        EnterGreenButton(Me.btnFinished)
    End Sub

    Private Sub btnFinished_MouseLeave(sender As System.Object, e As System.EventArgs) Handles btnFinished.MouseLeave
        LeaveGreenButton(Me.btnFinished)
    End Sub

End Class
