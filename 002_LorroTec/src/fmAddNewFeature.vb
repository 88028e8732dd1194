Public Class fmAddNewFeature
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        If TextBox1.Text = String.Empty Then
            MessageBox.Show("A feature is required before finishing.", "Unable to save new feature.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            TextBox1.Focus()
            ' No result is set on this path, so the dialog stays open. The Enter key also comes
            ' here because this is the accept button.
            Me.DialogResult = DialogResult.None
        Else
            Me.DialogResult = DialogResult.OK
        End If
    End Sub

    Private Sub btnSave_MouseEnter(sender As Object, e As EventArgs) Handles btnSave.MouseEnter
        EnterGreenButton(btnSave)
    End Sub
    Private Sub btnSave_MouseLeave(sender As Object, e As EventArgs) Handles btnSave.MouseLeave
        LeaveGreenButton(btnSave)
    End Sub
    Private Sub btnCancel_MouseEnter(sender As Object, e As EventArgs) Handles btnCancel.MouseEnter
        EnterRedButton(btnCancel)
    End Sub
    Private Sub btnCancel_MouseLeave(sender As Object, e As EventArgs) Handles btnCancel.MouseLeave
        LeaveRedButton(btnCancel)
    End Sub
End Class
