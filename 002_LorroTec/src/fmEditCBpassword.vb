''' <summary>
''' Checks a typed password against one of two stored passwords, chosen by the caption the caller
''' gives the form, and reports a match as DialogResult.OK. The Forgot button hands off to
''' ForgotCBPassword and closes the dialog, and the other handlers pass hovered buttons to shared
''' hover helpers.
''' </summary>
Public Class fmEditCBpassword
    Private Sub btnCancel_MouseEnter(sender As Object, e As EventArgs) Handles btnCancel.MouseEnter
        Call EnterRedButton(sender)
    End Sub

    Private Sub btnCancel_MouseLeave(sender As Object, e As EventArgs) Handles btnCancel.MouseLeave
        Call LeaveRedButton(sender)
    End Sub

    Private Sub btnFinished_MouseEnter(sender As Object, e As EventArgs) Handles btnFinished.MouseEnter
        Call EnterGreenButton(sender)
    End Sub

    Private Sub btnFinished_MouseLeave(sender As Object, e As EventArgs) Handles btnFinished.MouseLeave
        Call LeaveGreenButton(sender)
    End Sub

    Private Sub btnFinished_Click(sender As Object, e As EventArgs) Handles btnFinished.Click
        ' The caption must equal one of these two strings exactly; with any other caption neither
        ' branch runs, and clicking Finished leaves the dialog open.
        If Me.Text = "Enter the current cash book password." Then
            ' The stored setting is decrypted on each click and compared with the typed text as
            ' entered.
            If DecryptString(mysettings.CBPassword) = tbPassword.Text Then
                Me.DialogResult = DialogResult.OK
                Me.Close()
            Else
                MessageBox.Show("The password entered was incorrect.", "Wrong password.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ' No result is set on this path, so the dialog stays open for another try.
                Me.DialogResult = DialogResult.None
            End If
        ElseIf Me.Text = "Enter the current start up password." Then
            ' The start-up password is the one kept in the HMRCPassword setting.
            If DecryptString(mysettings.HMRCPassword) = tbPassword.Text Then
                Me.DialogResult = DialogResult.OK
                Me.Close()
            Else
                MessageBox.Show("The password entered was incorrect.", "Wrong password.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.DialogResult = DialogResult.None
            End If
        End If
    End Sub

    Private Sub btnForgotPassword_MouseEnter(sender As Object, e As EventArgs) Handles btnForgotPassword.MouseEnter
        Call EnterButton(sender)
    End Sub

    Private Sub btnForgotPassword_MouseLeave(sender As Object, e As EventArgs) Handles btnForgotPassword.MouseLeave
        Call LeaveButton(sender)
    End Sub

    Private Sub btnForgotPassword_Click(sender As Object, e As EventArgs) Handles btnForgotPassword.Click
        Call ForgotCBPassword()
        ' No result is set before closing, so a ShowDialog caller receives Cancel rather than OK.
        Close()
    End Sub
End Class
