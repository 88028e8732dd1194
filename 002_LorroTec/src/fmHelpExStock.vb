''' <summary>
''' Hands the finished button, taken from the event sender as a Button, to EnterGreenButton as the
''' pointer enters and to LeaveGreenButton as it leaves.
''' </summary>
Public Class fmHelpExStock
    Private Sub btnFinished_MouseEnter(sender As Object, e As EventArgs) Handles btnFinished.MouseEnter
        EnterGreenButton(CType(sender, Button))
    End Sub

    Private Sub btnFinished_MouseLeave(sender As Object, e As EventArgs) Handles btnFinished.MouseLeave
        LeaveGreenButton(CType(sender, Button))
    End Sub
End Class
