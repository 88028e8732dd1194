''' <summary>
''' Routes mouse enter and leave on btnFinished to the shared EnterGreenButton and LeaveGreenButton
''' helpers, passing the button itself.
''' </summary>
Public Class fmHelpCBDescription
    Private Sub btnFinished_MouseEnter(sender As Object, e As EventArgs) Handles btnFinished.MouseEnter
        EnterGreenButton(sender)
    End Sub

    Private Sub btnFinished_MouseLeave(sender As Object, e As EventArgs) Handles btnFinished.MouseLeave
        LeaveGreenButton(sender)
    End Sub
End Class
