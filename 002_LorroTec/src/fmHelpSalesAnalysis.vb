''' <summary>
''' Hands btnFinished's hover events to EnterGreenButton on entry and LeaveGreenButton on exit, each
''' receiving the button as sender.
''' </summary>
Public Class fmHelpSalesAnalysis

    Private Sub btnFinished_MouseEnter(sender As Object, e As EventArgs) Handles btnFinished.MouseEnter
        EnterGreenButton(sender)
    End Sub

    Private Sub btnFinished_MouseLeave(sender As Object, e As EventArgs) Handles btnFinished.MouseLeave
        LeaveGreenButton(sender)
    End Sub
End Class
