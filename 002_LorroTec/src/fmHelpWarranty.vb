''' <summary>
''' Forwards pointer movement over btnFinished to EnterGreenButton when the mouse arrives and to
''' LeaveGreenButton when it departs, each receiving the button.
''' </summary>
Public Class fmHelpWarranty

    Private Sub btnFinished_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFinished.MouseEnter
        EnterGreenButton(sender)
    End Sub

    Private Sub btnFinished_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFinished.MouseLeave
        LeaveGreenButton(sender)
    End Sub
End Class
