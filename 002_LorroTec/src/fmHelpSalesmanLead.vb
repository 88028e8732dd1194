''' <summary>
''' Hands the Finished button, as sender, to the shared EnterGreenButton and LeaveGreenButton
''' helpers when the pointer enters or leaves it.
''' </summary>
Public Class fmHelpSalesmanLead

    Private Sub btnFinished_MouseEnter(sender As Object, e As EventArgs) Handles btnFinished.MouseEnter
        EnterGreenButton(sender)
    End Sub
    Private Sub btnFinished_MouseLeave(sender As Object, e As EventArgs) Handles btnFinished.MouseLeave
        LeaveGreenButton(sender)
    End Sub
End Class
