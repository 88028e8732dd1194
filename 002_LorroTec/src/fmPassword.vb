''' <summary>
''' Collects a new password twice, runs it through ValidatePassword and closes the dialog with
''' DialogResult.OK when every check passes. The canCancel flag links the buttons to FormClosing: a
''' failed save sets it, so any close attempt is refused, including the one that Enter in the
''' confirmation box requests, while Cancel and a successful save clear it first. A separate button
''' removes the stored cashbook password from the settings table and then blanks the matching
''' user-password row. Hover events go to shared Enter/Leave helpers, and tooltips are shown in the
''' status strip instead.
''' </summary>
Public Class fmPassword
    ''' <summary>
    ''' Starts False, so the close box works until the first failed save; after that only Cancel or
    ''' a successful save lets the form close.
    ''' </summary>
    Public canCancel As Boolean = False 'used to prevent user closing form.   Button click is allowed.

    Private Sub fmPassword_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Checked once at load only; toggling Caps Lock later gives no warning.
        If My.Computer.Keyboard.CapsLock = True Then
            MessageBox.Show("Just to let you know, that Caps Lock is ON", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    Private Sub btnSave_MouseEnter(sender As Object, e As EventArgs) Handles btnSave.MouseEnter
        EnterGreenButton(sender)
    End Sub

    Private Sub btnSave_MouseLeave(sender As Object, e As EventArgs) Handles btnSave.MouseLeave
        LeaveGreenButton(sender)
    End Sub

    Private Sub btnRemove_MouseEnter(sender As Object, e As EventArgs)
        EnterButton(sender)
    End Sub

    Private Sub btnRemove_MouseLeave(sender As Object, e As EventArgs)
        LeaveButton(sender)
    End Sub

    Private Sub btnCancel_MouseEnter(sender As Object, e As EventArgs) Handles btnCancel.MouseEnter
        EnterRedButton(sender)
    End Sub

    Private Sub btnCancel_MouseLeave(sender As Object, e As EventArgs) Handles btnCancel.MouseLeave
        LeaveRedButton(sender)
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        'Perform validation checks and record the password.
        If ValidatePassword() Then
            canCancel = False
            DialogResult = Windows.Forms.DialogResult.OK
        Else
            ' True here makes FormClosing cancel the close that Enter in the confirmation box asks
            ' for, and keeps the entries for correction.
            canCancel = True
            ActiveControl = txtbxPassword
        End If
    End Sub
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        ' Cleared before Close so FormClosing lets the form shut even when an earlier failed save
        ' left it True.
        canCancel = False
        Me.Close()
    End Sub

    Private Sub txtbxConfirm_KeyDown(sender As Object, e As KeyEventArgs) Handles txtbxConfirm.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Reuses the Save logic with no sender; it sets canCancel, which decides whether the
            ' close requested on the next line goes through.
            btnSave_Click(Nothing, Nothing)
            ' Set even when validation failed; on a modal dialog this requests a close, which
            ' FormClosing refuses while canCancel is True.
            DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

    Function ValidatePassword() As Boolean
        'Perform validation checks and record the password.
        If txtbxPassword.Text = "" Then
            MessageBox.Show("A password needs to be entered to continue", "Password not set.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        Else
            ' The password is known to be non-empty here, so this catches only an empty
            ' confirmation.
            If txtbxPassword.Text = "" Or txtbxConfirm.Text = "" Then
                MessageBox.Show("A password and a confirmation is required to continue", "Password not set.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            If txtbxPassword.Text = "Mypassword123" Then
                MessageBox.Show("Nice try...  but that particular password is not acceptable.", "Mypassword123 is for example only", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            If txtbxPassword.Text <> txtbxConfirm.Text Then
                MessageBox.Show("The password and confirmation do not match.", "Bad password", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            If Len(txtbxPassword.Text) < 8 Then
                MessageBox.Show("A minimum of 8 characters is required.", "Bad password", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            ' The final check is delegated; its failure message spells out the length, upper case,
            ' lower case and digit rules for the user.
            If Not fmHMRCPassword.ValidatePassword(txtbxPassword.Text, 8, 1, 1, 1) Then
                MessageBox.Show("Password is not of correct format." & vbNewLine & vbNewLine & "The password must be at least 8 characters long and contain at least one upper case letter, at least one lower case letter and at least one number.", "Re-enter password as per requirements below.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If

            Return True
        End If
    End Function

    Private Sub ToolTip1_Popup(sender As Object, e As PopupEventArgs) Handles ToolTip1.Popup
        ' Copies the tip into the status strip and cancels the popup, so hints appear only in the
        ' status bar.
        ToolStripStatusLabel1.Text = ToolTip1.GetToolTip(e.AssociatedControl)
        e.Cancel = True
    End Sub

    Private Sub fmPassword_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        e.Cancel = canCancel
    End Sub

    Private Sub btnForgotPassword_MouseEnter(sender As Object, e As EventArgs) Handles btnRemovePassword.MouseEnter
        EnterButton(sender)
    End Sub

    Private Sub btnForgotPassword_MouseLeave(sender As Object, e As EventArgs) Handles btnRemovePassword.MouseLeave
        LeaveButton(sender)
    End Sub

    Private Sub btnForgotPassword_Click(sender As Object, e As EventArgs) Handles btnRemovePassword.Click

        Select Case MessageBox.Show("Are you sure that you want to delete the Cashbook password?", "Confirmation required.", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            Case Windows.Forms.DialogResult.No 'Cancel
                Exit Sub
        End Select

        ' Kept so that a failed save can restore the in-memory setting.
        Dim OldCBPassword As String = mysettings.CBPassword
        ' Records whether the database update succeeded, which the Catch uses to tell a failed
        ' removal from a later email or log failure.
        Dim Saved As Boolean = False
        Try
            mysettings.CBPassword = ""
            SettingsSource.EndEdit()
            SettingsTableAdapter.Update(mysettings)
            Saved = True

            MessageBox.Show("Cashbook password successfully removed.")

            SendEmailFromDoNotReply("The email is to confirm to " & mysettings.CompanyName & " that the Cash book password was deleted on " & Format(Now(), "dddd dd/MM/yyyy 'at' h.mm tt") & ".", "Cashbook password has been deleted.")

            AddLogOnLine(mysettings.CompanyName & "The Cashbook password was deleted on " & Format(Now(), "dddd dd/MM/yyyy 'at' h.mm tt") & ".", "", LogCode.Other, 0)

            ' Close does not end this handler; the user-password row below is still cleared, also
            ' when the email or the log fails.
            Close()

        Catch ex As Exception
            AddLogOnLine(ex.Message & " Error on remove password.  fmPassword-118. Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
            ' Only a failure before the update completed aborts; later failures are logged, and
            ' the handler goes on to clear the user row.
            If Not Saved Then
                mysettings.CBPassword = OldCBPassword
                MessageBox.Show("The Cashbook password could not be removed.", "Password not removed.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
        End Try

        ' Reloads the table so the rows updated below are current.
        UserPasswordsTableAdapter.Fill(ds.UserPasswords)

        Dim UsersRows() As DataRow = Nothing
        UsersRows = ds.UserPasswords.Select("DealerID = " & mysettings.Dealer_ID.ToString)
        If UsersRows.Length = 0 Then Exit Sub

        ' Only the first matching row is blanked, even if the filter returns several.
        With UsersRows(0)
            .Item("CashBookPassword") = ""

        End With

        UserPasswordsSource.EndEdit()
        ' Sends only the selected rows, not the whole table.
        UserPasswordsTableAdapter.Update(UsersRows)

    End Sub
End Class
