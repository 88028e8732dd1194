''' <summary>
''' Asks for the startup password and offers a reset path when it is forgotten. On load it warns if
''' Caps Lock is on, and the hover handlers restyle the buttons through shared colour helpers.
''' Cancel ends the whole program, because nothing can continue without a password. The
''' forgot-password click runs ForgotPassword, which checks the connection, asks for confirmation,
''' stores an encrypted generated password in the settings row, emails the plain password and then
''' shuts the program down.
''' </summary>
Public Class fmEnterCBPassword

    Private Sub fmEnterCBPassword_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The check runs only once, at load, so turning Caps Lock on later while typing gives no
        ' warning.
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
    Private Sub btnCancel_MouseEnter(sender As Object, e As EventArgs) Handles btnCancel.MouseEnter
        EnterRedButton(sender)
    End Sub
    Private Sub btnCancel_MouseLeave(sender As Object, e As EventArgs) Handles btnCancel.MouseLeave
        LeaveRedButton(sender)
    End Sub
    Private Sub btnForgotPassword_MouseEnter(sender As Object, e As EventArgs)
        EnterButton(sender)
    End Sub
    Private Sub btnForgotPassword_MouseLeave(sender As Object, e As EventArgs)
        EnterButton(sender)
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        MessageBox.Show("MTA unable to continue and will now close", "No password supplied", MessageBoxButtons.OK, MessageBoxIcon.Information)
        ' Open windows are closed first, and then End stops the process straight away instead of
        ' just closing this dialog.
        CloseApplicationOpenWindows()
        End
    End Sub
    Private Sub btnForgotPassword_Click(sender As Object, e As EventArgs) Handles btnForgotPassword.Click
        ' The wait cursor covers the connection check, the save and the email send. The reset to
        ' the default cursor below is reached only when ForgotPassword returns.
        Cursor = Cursors.WaitCursor
        ' ForgotPassword ends the program on every path except being offline, a failed password
        ' save or a failed email send, so the two lines below run only in those cases.
        ForgotPassword()
        ActiveControl = TextBox1
        Cursor = Cursors.Default
    End Sub
    Sub ForgotPassword()
        Dim CheckOwner As Boolean = False

        ' This check comes before anything else, so being offline leaves the stored password
        ' untouched.
        If InternetConnected() = False Then
            MessageBox.Show("It is not possible to change the start up password unless the computer is online.", "Not on line, unable to continue.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        ' Answering No ends the program instead of returning to the password prompt.
        If MessageBox.Show("The current password will reset and a new startup password will be send to the email address that is contained in the Dealer Settings (" & mysettings.Email & ")" & vbCrLf & vbCrLf & "Do you want to continue now to reset the MTA startup password?", "Startup Password Reset", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            CheckOwner = True
        Else
            CloseApplicationOpenWindows()
            End
        End If

        Dim newPassword As String = generatePassword()
        ' The current encrypted value is kept so it can be put back if encrypting or saving
        ' throws.
        Dim oldPassword As String = mysettings.HMRCPassword
        'encrypt the newPassword and save it in the settings.
        Try
            ' Only the encrypted form goes into the settings row, while the plain newPassword is
            ' kept for the email body. EndEdit commits the pending edit on the binding source, and
            ' the adapter then writes the row back to the database.
            Dim encryptedPassword As String = EncryptString(newPassword)
            mysettings.HMRCPassword = encryptedPassword
            SettingsSource.EndEdit()
            SettingsTableAdapter.Update(mysettings)
        Catch ex As Exception
            ' Putting the old value back keeps the in-memory row on the previous password, which
            ' still matches what the user knows.
            mysettings.HMRCPassword = oldPassword
            AddLogOnLine(ex.Message & " Error saving new password.  m14286 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
            MessageBox.Show("The new startup password could not be saved, so no email has been sent. Please try again.", "Password reset failed.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
        ' Send Email to User's Email Address
        Dim email As String = mysettings.Email
        Dim subject As String = "New password notification from Northwind Dealer Systems."
        ' The body holds the plain new password, and this email is the only place the user is told
        ' it.
        Dim body As String = "You sent an email requesting a password reset for your data on " & _
            "Motor Traders Assistant." & vbCrLf & vbCrLf & _
            "Your new password is: -" & vbCrLf & vbCrLf & newPassword & vbCrLf & vbCrLf & _
            "FOR YOUR SECURITY" & vbCrLf & _
            "If you did not request a password reset, please contact the MTA " & _
            "support desk at 01632 960123." & vbCrLf & vbCrLf & _
            "We highly recommend that after you log on to MTA that you visit " & _
            "the Settings menu and change your password to one of your " & _
            "choosing and any note of it is only made in a secure location."

        'send email from donotreply to client email address 
        '( email may not turn up if spam checker at work is blocking it or in their junk mail box.)
        Try
            ' If sending throws, the new password has already been saved, but the catch only
            ' writes a log entry and control goes back to the prompt.
            SendEmailFromDoNotReply(subject, body)
            Me.Close()
            MessageBox.Show("An email has been sent to the email address in your dealer settings (" & mysettings.Email & ")" _
                & vbCrLf & vbCrLf & "If you do not seem to have received it, please check your spam or junk mail folders.  " _
                & "If you still cannot  find it, please contact the MTA Help Desk and if after normal hours by email to admin@northwind-dealer.example.", _
                "Password reset successful.", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            ' After the two messages the program ends, so the next start uses the emailed
            ' password.
            MessageBox.Show("MTA will now close. You can use the password sent to " & mysettings.Email & " to log on next time you open MTA.", "Check email for new password.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            CloseApplicationOpenWindows()
            End
        Catch ex As Exception
            AddLogOnLine(ex.Message & " Error sending password reset email.  m1-4305 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try
    End Sub
End Class
