''' <summary>
''' Forwards mouse-enter and mouse-leave on btnFinished to the shared EnterGreenButton and
''' LeaveGreenButton helpers, passing the button itself as sender.
''' </summary>
Public Class fmHelpPDI

    Private Sub btnFinished_MouseEnter(sender As Object, e As EventArgs) Handles btnFinished.MouseEnter
        EnterGreenButton(sender)
    End Sub

    Private Sub btnFinished_MouseLeave(sender As Object, e As EventArgs) Handles btnFinished.MouseLeave
        LeaveGreenButton(sender)
    End Sub

End Class
