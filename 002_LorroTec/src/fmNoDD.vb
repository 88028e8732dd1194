''' <summary>
''' Gives the Save button the shared green hover styling on mouse enter and removes it on leave.
''' </summary>
Public Class fmNoDD

    Private Sub btnSave_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.MouseEnter
        EnterGreenButton(sender)
    End Sub

    Private Sub btnSave_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.MouseLeave
        LeaveGreenButton(sender)
    End Sub

End Class
