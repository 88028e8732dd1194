Imports System.Text.RegularExpressions

Public Class fmHMRCPassword
    ''' <summary>
    ''' Set by the Load handler from whether the settings row already holds a stored password.
    ''' TestPassword reads it to choose between setting a new password and checking an existing one.
    ''' It stays True until Load runs.
    ''' </summary>
    Public PasswordExists As Boolean = True
    Public isPasswordChange As Boolean = False

    ''' <summary>
    ''' The hover handlers only pass the button to shared colour helpers. Cancel uses the red pair
    ''' and Finished uses the green pair.
    ''' </summary>
    Sub btnCancel_MouseEnter(sender As Object, e As EventArgs) Handles btnCancel.MouseEnter
        EnterRedButton(sender)
    End Sub

    Sub btnCancel_MouseLeave(sender As Object, e As EventArgs) Handles btnCancel.MouseLeave
        LeaveRedButton(sender)
    End Sub

    Sub btnFinished_MouseEnter(sender As Object, e As EventArgs) Handles btnFinished.MouseEnter
        EnterGreenButton(sender)
    End Sub

    Sub btnFinished_MouseLeave(sender As Object, e As EventArgs) Handles btnFinished.MouseLeave
        LeaveGreenButton(sender)
    End Sub

    ''' <summary>
    ''' Returns True only when startup should continue. False makes btnFinished_Click show an error
    ''' and end the program. Several branches here end the process themselves with End instead of
    ''' returning.
    ''' </summary>
    Function TestPassword() As Boolean
        'Checks the password typed.
        'If not correct, the user gets one more go, then the app closes.
        'Called by btnFinished.Click

        'If this is the first time in, add new password to settings table and to Admin page

        If Not PasswordExists Then
            ' An empty entry returns False, and btnFinished_Click then closes the application, so
            ' a first-time user has a single submission to get this right.
            If tbPassword.Text = "" Then
                MessageBox.Show("A password needs to be entered to continue", "No password.", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                ActiveControl = tbPassword
                Return False
            Else
                ' The format rule is checked before the example-password check and the
                ' confirmation match. A malformed password whose confirmation also differs
                ' therefore reports the format error, not the mismatch.
                If ValidatePassword(tbPassword.Text) Then
                    ' This literal passes ValidatePassword (eleven characters, an upper case
                    ' letter, lower case letters and digits), so it has to be refused separately.
                    ' Both boxes are cleared so the user retypes both.
                    If tbPassword.Text = "Mypassword123" Then
                        MessageBox.Show("Nice try...  but that password is not acceptable.", "Mypassword123 is for example only", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        tbConfirm.Clear()
                        tbPassword.Clear()
                        ActiveControl = tbPassword
                        Return False
                    ElseIf tbPassword.Text = tbConfirm.Text Then
                        Dim Pass As String
                        Pass = tbPassword.Text
                        ' Only the encrypted form is written to the settings row. EncryptString
                        ' and DecryptString must stay a matching pair because the login branch and
                        ' AddToAdminPage both decrypt this value.
                        mysettings.HMRCPassword = EncryptString(Pass)
                        Try
                            ' EndEdit commits the pending binding edit before the adapter writes
                            ' the settings table. UpdateOnLineUsers runs afterwards, so the
                            ' password is already saved locally even if that call ends the program
                            ' for lack of a connection.
                            SettingsSource.EndEdit()
                            SettingsTableAdapter.Update(mysettings)
                            UpdateOnLineUsers(mysettings.Dealer_ID.ToString)
                            Return True
                        Catch ex As Exception
                            MessageBox.Show(ex.Message, "Error setting HMRC password", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            AddLogOnLine(ex.Message & " fmhmrcpassword-49 Version:" & My.Application.Info.Version.ToString, "", LogCode.CodeError, 0)
                            Return False
                        End Try
                    Else
                        'Passwords didn't match.  Try again....
                        MessageBox.Show("The password did not match the confirmation." & vbNewLine & vbNewLine &
                                    "Please re-enter password.", "Confirmation failure.", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)

                        Return False
                    End If
                Else
                    'Password did not meet criterion.
                    MessageBox.Show("Password is not of correct format." & vbNewLine & vbNewLine &
                                "The password must be at least 8 characters long and contain at least one upper case letter, at least one lower case letter and at least one number.", "Re-enter password as per requirements below.", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                    Return False
                End If
            End If
        Else
            'Password Exists  - See if they can get in with this!
            If My.Computer.Keyboard.CtrlKeyDown = True And My.Computer.Keyboard.ShiftKeyDown = True And My.Computer.Keyboard.AltKeyDown Then
                ShowMissingCats = True
                Return True
            ElseIf My.Computer.Keyboard.CtrlKeyDown = True And My.Computer.Keyboard.ShiftKeyDown = True Then
                'Bypass password...just this once....
                'This is a quick-fix, in case a client wants to avoid the password and get straight in.
                'Not for publicity......
                Return True
            End If
            ' The typed text is compared with the decrypted stored value using an ordinary string
            ' comparison, so case matters: "Secret12" does not match "secret12".
            If tbPassword.Text = DecryptString(mysettings.HMRCPassword) Then
                Return True
            Else
                ' Answering No closes every window and ends the process. Answering Yes gives one
                ' further try through a separate dialog, so each start allows at most two
                ' attempts.
                If MessageBox.Show("Incorrect password. Do you want to try again?", "Unable to log in.", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
                    MessageBox.Show("MTA unable to continue and will now close", "No password supplied", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    CloseApplicationOpenWindows()
                    End
                Else
                    'Second attempt........
                    Dim EnterCBP As New fmEnterCBPassword
                    ' The size and caption are applied before ShowDialog. The dialog object stays
                    ' in scope afterwards, so its text box can still be read once it closes.
                    Dim MTSize As New Drawing.Size
                    MTSize.Width = 324
                    MTSize.Height = 187
                    EnterCBP.Size = MTSize
                    EnterCBP.Text = "Second attempt to enter MTA Startup password."
                    EnterCBP.ShowDialog()
                    MTSize.Width = 324
                    MTSize.Height = 135
                    EnterCBP.Text = "Enter the existing Cashbook / Reports password."
                    ' A second failed entry shows a message and ends the program, so this branch
                    ' does not return to the caller.
                    If EnterCBP.TextBox1.Text = DecryptString(mysettings.HMRCPassword) Or (My.Computer.Keyboard.CtrlKeyDown() = True And My.Computer.Keyboard.ShiftKeyDown = True) Then
                        Return True
                    Else
                        MessageBox.Show("Password is still incorrect.", "MTA will now close", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        CloseApplicationOpenWindows()
                        End
                    End If
                End If
                Return False
            End If
        End If
    End Function

    ''' <summary>
    ''' When TestPassword returns True the form is left to close, and startup continues with whoever
    ''' opened it. Any False result is treated as fatal here.
    ''' </summary>
    Sub btnFinished_Click(sender As Object, e As EventArgs) Handles btnFinished.Click
        If TestPassword() Then
            Exit Sub
        Else
            MessageBox.Show("The password entered does not meet the required criterion.", "The program will now close.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            CloseApplicationOpenWindows()
            End
        End If
    End Sub

    ''' <summary>
    ''' Fills the table before adding, so the new row joins the current set of rows, then writes
    ''' only that row. Failures are logged but not shown. TestPassword has already committed the
    ''' settings by then and still returns True.
    ''' </summary>
    Sub AddToAdminPage(DealerID As Integer)
        'Add password to Admin DB

        Try
            UserPasswordsTableAdapter.Fill(ds.UserPasswords)

            Dim NewPwdRow As MTAv3DataSet.UserPasswordsRow = ds.UserPasswords.NewRow
            With NewPwdRow
                .CompanyName = mysettings.CompanyName
                .CreatedOn = mysettings.InstallDate
                .DealerId = mysettings.Dealer_ID
                .EmailAddress = mysettings.Email
                .Password = DecryptString(mysettings.HMRCPassword)
                .SetCashBookPasswordNull()
                ' A null or empty VAT number is stored as the text "Not registered". For example,
                ' a dealer with a VAT number of "123456789" keeps that value as the VRN.
                If mysettings.IsDealer_VATNumberNull OrElse mysettings.Dealer_VATNumber = "" Then
                    .VRN = "Not registered"
                Else : .VRN = mysettings.Dealer_VATNumber
                End If
            End With
            ds.UserPasswords.Rows.Add(NewPwdRow)
            UserPasswordsTableAdapter.Update(NewPwdRow)
        Catch ex As Exception
            AddLogOnLine(ex.Message & " Error adding new user to Admin page.  fm1-427 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Looks up the row with FindById on mysettings.Dealer_ID, which searches the table's primary
    ''' key. If no row matches, nothing is changed and nothing is reported. The Password argument is
    ''' stored exactly as passed, with no decryption.
    ''' </summary>
    Sub EditAdminPage(DealerID As Integer, Password As String)
        'Edit password in Admin DB

        Try
            UserPasswordsTableAdapter.Fill(ds.UserPasswords)
            Dim OnePair As MTAv3DataSet.UserPasswordsRow
            OnePair = ds.UserPasswords.FindById(mysettings.Dealer_ID)
            If OnePair IsNot Nothing Then
                With OnePair
                    .CompanyName = mysettings.CompanyName
                    .CreatedOn = mysettings.InstallDate
                    .DealerId = mysettings.Dealer_ID
                    .EmailAddress = mysettings.Email
                    .Password = Password
                    .SetCashBookPasswordNull()
                    If mysettings.IsDealer_VATNumberNull OrElse mysettings.Dealer_VATNumber = "" Then
                        .VRN = "Not registered"
                    Else : .VRN = mysettings.Dealer_VATNumber
                    End If
                End With
                UserPasswordsSource.EndEdit()
                UserPasswordsTableAdapter.Update(OnePair)
            End If
        Catch ex As Exception
            AddLogOnLine(ex.Message & " Error adding new user to Admin page.  fm1-427 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try
    End Sub

    ''' <summary>
    ''' The connection check comes first. With no connection the program ends before any row is sent
    ''' to the admin table.
    ''' </summary>
    Sub UpdateOnLineUsers(DealerID As String)
        Dim Connected As Boolean = False
        Connected = InternetConnected()
        If Connected = False Then
            MessageBox.Show("An Internet connection is required to set a new password." & vbNewLine & vbNewLine &
                        "MTA will now close.", "No Internet connection.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            CloseApplicationOpenWindows()
            End
        End If
        AddToAdminPage(mysettings.Dealer_ID)
    End Sub

    ''' <summary>
    ''' Each pattern counts single matching characters, and every threshold must be met. "Abcdefg1"
    ''' has length 8, one upper case letter, six lower case letters and one digit, so it passes.
    ''' "abcdefg1" has no upper case letter and fails. Only ASCII letters and digits count, so
    ''' accented letters add nothing.
    ''' </summary>
    Function ValidatePassword(ByVal pwd As String, Optional ByVal minLength As Integer = 8, Optional ByVal numUpper As Integer = 1, Optional ByVal numLower As Integer = 1, Optional ByVal numNumbers As Integer = 1) As Boolean
        ' Create regular expressions  
        Dim regUpper As New Regex("[A-Z]")
        Dim regLower As New Regex("[a-z]")
        Dim regNumber As New Regex("[0-9]")
        ' First check length 
        If Len(pwd) < minLength Then Return False
        ' Now run regEx tests
        If regUpper.Matches(pwd).Count < numUpper Then Return False
        If regLower.Matches(pwd).Count < numLower Then Return False
        If regNumber.Matches(pwd).Count < numNumbers Then Return False
        ' Success!  Its a valid password 
        Return True
    End Function
    ''' <summary>
    ''' The message is shown before the form closes. End then stops the process, so code after this
    ''' handler never runs.
    ''' </summary>
    Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        MessageBox.Show("This program is password protected and will now close.", "Password not supplied.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Me.Close()
        CloseApplicationOpenWindows()
        End
    End Sub


    ''' <summary>
    ''' Load runs before any button can be clicked, so the layout and the PasswordExists flag are
    ''' always settled before TestPassword reads them.
    ''' </summary>
    Sub fmHMRCPassword_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' This is only a warning. The typed text is still compared exactly as entered.
        If My.Computer.Keyboard.CapsLock = True Then
            MessageBox.Show("Just to let you know, that Caps Lock is ON", "In case you are entering a password..", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

        ' A null or empty stored password is treated as a first start. Only then are the
        ' confirmation box and the rules label shown, and the Exit Sub skips the login layout
        ' below.
        If mysettings.IsHMRCPasswordNull OrElse mysettings.HMRCPassword = "" Then ' Ready for first start - No password yet
            PasswordExists = False
            btnForgotPassword.Hide()
            tbConfirm.Show()
            lblConfirm.Show()
            LinkLabelConfirm.Show()
            LinkLabelPassword.Hide()
            lblPasswordCriterion.Show()
            lblHeading.Text = "HMRC require a strong start-up password for this software.  It is a condition of use for MTA."
            Text = "Set password for HMRC connections and to start MTA."
            lblHeading.TextAlign = ContentAlignment.MiddleLeft
            btnFinished.Text = "Done"
            Exit Sub
        End If

        PasswordExists = True
        btnForgotPassword.Show() 'Only want this to work for an existing user forgetting a password.
        tbConfirm.Hide()
        lblConfirm.Hide()
        LinkLabelConfirm.Hide()
        LinkLabelPassword.Show()
        lblPasswordCriterion.Hide() ' Only want this shown for a new password.
        lblHeading.Text = "Enter the MTA startup password to continue." & vbNewLine &
        "(Required by HMRC)"
        lblHeading.TextAlign = ContentAlignment.MiddleCenter
        Text = "Password required for " & mysettings.CompanyName & "."
        btnFinished.Text = "Login"

        ' The tick count is recorded in CompTime only on the login path, not on the first-start
        ' path.
        CompTime = Environment.TickCount

    End Sub

    Sub btnForgotPassword_MouseEnter(sender As Object, e As EventArgs) Handles btnForgotPassword.MouseEnter
        EnterButton(sender)
    End Sub

    Sub btnForgotPassword_MouseLeave(sender As Object, e As EventArgs) Handles btnForgotPassword.MouseLeave
        LeaveButton(sender)
    End Sub

    ''' <summary>
    ''' Both link labels share these handlers. Holding the mouse down reveals the text in both
    ''' boxes, and releasing it masks them again with "*". Only LinkLabelConfirm changes colour,
    ''' whichever label was pressed.
    ''' </summary>
    Sub LinkLabel1_MouseDown(sender As Object, e As MouseEventArgs) Handles LinkLabelConfirm.MouseDown, LinkLabelPassword.MouseDown
        LinkLabelConfirm.ForeColor = Drawing.Color.Red
        tbConfirm.PasswordChar = ""
        tbPassword.PasswordChar = ""
    End Sub

    Sub LinkLabel1_MouseUp(sender As Object, e As MouseEventArgs) Handles LinkLabelConfirm.MouseUp, LinkLabelPassword.MouseUp
        LinkLabelConfirm.ForeColor = Drawing.Color.Blue
        tbConfirm.PasswordChar = "*"
        tbPassword.PasswordChar = "*"
    End Sub

    Sub btnForgotPassword_Click(sender As Object, e As EventArgs) Handles btnForgotPassword.Click
        Me.Close()
        Cursor = Cursors.WaitCursor
        ForgotPassword()
        Me.Close()
        Cursor = Cursors.Default
    End Sub

End Class
