''' <summary>
''' Hands btnFinished, taken from the event sender as a Button, to m1.EnterGreenButton when the
''' pointer enters and m1.LeaveGreenButton when it leaves.
''' </summary>
Public Class fmHelpStockNumbers

    Private Sub btnFinished_MouseEnter(sender As Object, e As EventArgs) Handles btnFinished.MouseEnter
        m1.EnterGreenButton(CType(sender, Button))
    End Sub

    Private Sub btnFinished_MouseLeave(sender As Object, e As EventArgs) Handles btnFinished.MouseLeave
        m1.LeaveGreenButton(CType(sender, Button))
    End Sub
End Class
