''' <summary>
''' Uses the same hover wiring as fmHelpInvoiceBillType: btnFinished's enter and leave events pass
''' the sender, cast to Button, to EnterGreenButton and LeaveGreenButton.
''' </summary>
Public Class fmHelpInvoiceEnterAPayment

    Private Sub btnFinished_MouseEnter(sender As Object, e As EventArgs) Handles btnFinished.MouseEnter
        EnterGreenButton(CType(sender, Button))
    End Sub

    Private Sub btnFinished_MouseLeave(sender As Object, e As EventArgs) Handles btnFinished.MouseLeave
        LeaveGreenButton(CType(sender, Button))
    End Sub
End Class
