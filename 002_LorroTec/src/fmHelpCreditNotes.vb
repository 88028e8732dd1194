''' <summary>
''' Passes the Finished button's mouse-enter and mouse-leave events, with the sender cast to Button,
''' to the shared EnterGreenButton and LeaveGreenButton helpers.
''' </summary>
Public Class fmHelpCreditNotes

    Private Sub btnFinished_MouseEnter(sender As Object, e As EventArgs) Handles btnFinished.MouseEnter
        EnterGreenButton(DirectCast(sender, Button))
    End Sub

    Private Sub btnFinished_MouseLeave(sender As Object, e As EventArgs) Handles btnFinished.MouseLeave
        LeaveGreenButton(DirectCast(sender, Button))
    End Sub

End Class
