''' <summary>
''' Hands btnFinished's mouse-enter and mouse-leave events to EnterGreenButton and LeaveGreenButton,
''' passing the button itself as the sender in both cases.
''' </summary>
Public Class fmHelpAboutCreditNotes
    Private Sub btnFinished_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFinished.MouseEnter
        EnterGreenButton(sender)
    End Sub

    Private Sub btnFinished_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFinished.MouseLeave
        LeaveGreenButton(sender)
    End Sub
End Class
