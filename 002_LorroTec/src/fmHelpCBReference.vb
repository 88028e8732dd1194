''' <summary>
''' Routes the Finished button's mouse enter and leave events to m1.EnterGreenButton and
''' m1.LeaveGreenButton, handing over the raised sender unchanged.
''' </summary>
Public Class fmHelpCBReference
    Private Sub btnFinished_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFinished.MouseEnter
        m1.EnterGreenButton(sender)
    End Sub
    Private Sub btnFinished_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFinished.MouseLeave
        m1.LeaveGreenButton(sender)
    End Sub

End Class
