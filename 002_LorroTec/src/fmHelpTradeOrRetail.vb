''' <summary>
''' On mouse enter and leave of btnFinished, casts the sender to Button and passes it to
''' m1.EnterGreenButton or m1.LeaveGreenButton respectively.
''' </summary>
Public Class fmHelpTradeOrRetail

    Private Sub btnFinished_MouseEnter(sender As Object, e As EventArgs) Handles btnFinished.MouseEnter
        m1.EnterGreenButton(CType(sender, Button))
    End Sub

    Private Sub btnFinished_MouseLeave(sender As Object, e As EventArgs) Handles btnFinished.MouseLeave
        m1.LeaveGreenButton(CType(sender, Button))
    End Sub
End Class
