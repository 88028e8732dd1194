''' <summary>
''' Routes the Finished button's mouse enter and leave events to shared green-button hover helpers,
''' passing the sender cast to Button.
''' </summary>
Public Class fmHelpZeroRatedVAT
    Private Sub btnFinished_MouseEnter(sender As Object, e As EventArgs) Handles btnFinished.MouseEnter
        EnterGreenButton(CType(sender, Button))
    End Sub

    Private Sub btnFinished_MouseLeave(sender As Object, e As EventArgs) Handles btnFinished.MouseLeave
        LeaveGreenButton(CType(sender, Button))
    End Sub
End Class
