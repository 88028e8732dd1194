''' <summary>
''' Passes the save button to the shared green-button hover helpers as the pointer enters and leaves
''' it.
''' </summary>
Public Class fmDisposalMethod
    Private Sub btnSave_MouseEnter(sender As Object, e As EventArgs) Handles btnSave.MouseEnter
        Call EnterGreenButton(sender)

    End Sub

    Private Sub btnSave_MouseLeave(sender As Object, e As EventArgs) Handles btnSave.MouseLeave
        Call LeaveGreenButton(sender)
    End Sub
End Class
