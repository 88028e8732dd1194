''' <summary>
''' Forwards pointer hover on btnFinished as the sender: EnterGreenButton runs on mouse entry and
''' LeaveGreenButton on mouse exit, in that pairing.
''' </summary>
Public Class fmHelpInvoiceVATAdvice

    Private Sub btnFinished_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFinished.MouseEnter
        Call EnterGreenButton(sender)
    End Sub

    Private Sub btnFinished_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFinished.MouseLeave
        Call LeaveGreenButton(sender)
    End Sub

End Class
