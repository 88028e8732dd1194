''' <summary>
''' Passes btnFinished, cast from the event sender to Button, to m1.EnterGreenButton on mouse enter
''' and m1.LeaveGreenButton on mouse leave.
''' </summary>
Public Class fmHelpSOR

    Private Sub btnFinished_MouseEnter(sender As Object, e As EventArgs) Handles btnFinished.MouseEnter
        m1.EnterGreenButton(CType(sender, Button))
    End Sub

    Private Sub btnFinished_MouseLeave(sender As Object, e As EventArgs) Handles btnFinished.MouseLeave
        m1.LeaveGreenButton(CType(sender, Button))
    End Sub

End Class
