''' <summary>
''' Passes the finished button, cast from each event's sender, to EnterGreenButton when the mouse
''' enters it and to LeaveGreenButton when the mouse leaves.
''' </summary>
Public Class fmHelpCBFetchResult
    Private Sub btnFinished_MouseEnter(sender As Object, e As EventArgs) Handles btnFinished.MouseEnter
        EnterGreenButton(CType(sender, Button))
    End Sub

    Private Sub btnFinished_MouseLeave(sender As Object, e As EventArgs) Handles btnFinished.MouseLeave
        LeaveGreenButton(CType(sender, Button))
    End Sub
End Class
