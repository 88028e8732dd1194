''' <summary>
''' Passes the Finished button to the shared EnterGreenButton and LeaveGreenButton helpers whenever
''' the mouse pointer enters or leaves it.
''' </summary>
Public Class fmHelpSIV

    Private Sub btnFinished_MouseEnter(sender As Object, e As EventArgs) Handles btnFinished.MouseEnter
        EnterGreenButton(sender)
    End Sub
    Private Sub btnFinished_MouseLeave(sender As Object, e As EventArgs) Handles btnFinished.MouseLeave
        LeaveGreenButton(sender)
    End Sub
End Class
