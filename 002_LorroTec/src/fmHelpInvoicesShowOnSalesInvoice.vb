''' <summary>
''' Passes the btnFinished mouse enter and leave events, with the button as sender, to the
''' EnterGreenButton and LeaveGreenButton routines.
''' </summary>
Public Class fmHelpInvoicesShowOnSalesInvoice

#Region "GreenButtonStuff"
    Private Sub btnFinished_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFinished.MouseEnter
        EnterGreenButton(sender)
    End Sub

    Private Sub btnFinished_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFinished.MouseLeave
        LeaveGreenButton(sender)
    End Sub
#End Region


End Class
