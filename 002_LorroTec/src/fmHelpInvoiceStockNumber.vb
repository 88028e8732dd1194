''' <summary>
''' Hands the btnFinished button to EnterGreenButton when the pointer moves onto it, and to
''' LeaveGreenButton when the pointer moves off.
''' </summary>
Public Class fmHelpInvoiceStockNumber

    Private Sub btnFinished_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFinished.MouseEnter
        Call EnterGreenButton(sender)
    End Sub

    Private Sub btnFinished_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFinished.MouseLeave
        Call LeaveGreenButton(sender)
    End Sub

End Class
