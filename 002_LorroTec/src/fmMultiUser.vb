''' <summary>
''' Routes btnFinished's mouse-enter and mouse-leave events to the shared EnterGreenButton and
''' LeaveGreenButton routines, passing the button itself as sender.
''' </summary>
Public Class fmMultiUser

    Private Sub btnFinished_MouseEnter(sender As Object, e As EventArgs) Handles btnFinished.MouseEnter
        Call EnterGreenButton(sender)

    End Sub

    Private Sub btnFinished_MouseLeave(sender As Object, e As EventArgs) Handles btnFinished.MouseLeave

        Call LeaveGreenButton(sender)

    End Sub

End Class
