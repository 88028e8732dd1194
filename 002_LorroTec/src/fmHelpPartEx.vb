''' <summary>
''' Passes btnFinished's mouse-enter and mouse-leave events, with the button as sender, to the
''' common EnterGreenButton and LeaveGreenButton routines.
''' </summary>
Public Class fmHelpPartEx

    Private Sub btnFinished_MouseEnter(sender As Object, e As EventArgs) Handles btnFinished.MouseEnter
        EnterGreenButton(sender)
    End Sub

    Private Sub btnFinished_MouseLeave(sender As Object, e As EventArgs) Handles btnFinished.MouseLeave
        LeaveGreenButton(sender)
    End Sub

End Class
