Imports System.Data.OleDb
Imports System.Data
Imports Newtonsoft.Json
Imports System.Math

Partial Public Class fm1
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripMenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem9.Click, ToolStripMenuItem12.Click
        Dim ffm As New fmHelpSOR
        ffm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Checks for an upgrade first, then the cash book password. It records which header is
    ''' highlighted, highlights the payments header while the search runs, then gives the highlight
    ''' and focus back to the earlier header. ActiveButton is used below without a null check, so
    ''' one header button is expected to be teal when this runs.
    ''' </summary>
    Private Sub btnHeaderCashBookPayments_Click(sender As Object, e As EventArgs) Handles btnHeaderCashBookPayments.Click, MainMenuCBPayments.Click, ToolStripMenuItem11.Click
        ' The upgrade check is only attempted when the machine reports a network connection, so
        ' offline use goes straight to the password check.
        If My.Computer.Network.IsAvailable Then CheckForUpgrade(True, False, False)
        If CheckCBPasswordIsSet() Then
            ' If check failed, do not change current button colour.
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        ' The wait cursor is set only once the password check has passed, so a failed check
        ' returns with the default cursor.
        Me.Cursor = Cursors.WaitCursor
        ' Captured before the payments button is recoloured; after that, GetCurrentHeaderButton
        ' would return the payments button instead.
        Dim ActiveButton As Button = GetCurrentHeaderButton()
        ButtonState = ToolButtonState.Cashbook
        SetButtonColour(btnHeaderCashBookPayments)
        ' The search receives the previously active header rather than the payments button.
        SeachForCashBookPaymentReferences(ActiveButton)
        Me.Cursor = Cursors.WaitCursor
        ' Restoring the earlier header's colour means the payments button stays highlighted only
        ' for the duration of the search.
        SetButtonColour(ActiveButton)
        If ActiveButton.CanFocus Then
            Me.ActiveControl = ActiveButton
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Back colour is the only record of the active header here. Buttons are tested in a fixed
    ''' order and the first teal one wins. For example, if both the cash book and contacts headers
    ''' were teal, the cash book header is returned. If none is teal, Nothing comes back and callers
    ''' must cope with it.
    ''' </summary>
    Public Function GetCurrentHeaderButton() As Button
        If btnHeaderCashbook.BackColor = Color.Teal Then
            Return btnHeaderCashbook
        ElseIf btnHeaderCashBookPayments.BackColor = Color.Teal Then
            Return btnHeaderCashBookPayments
        ElseIf btnHeaderCategories.BackColor = Color.Teal Then
            Return btnHeaderCategories
        ElseIf btnHeaderContacts.BackColor = Color.Teal Then
            Return btnHeaderContacts
        ElseIf btnHeaderFinance.BackColor = Color.Teal Then
            Return btnHeaderFinance
        ElseIf btnHeaderInStock.BackColor = Color.Teal Then
            Return btnHeaderInStock
        ElseIf btnHeaderReports.BackColor = Color.Teal Then
            Return btnHeaderReports
        ElseIf btnHeaderEXStock.BackColor = Color.Teal Then
            Return btnHeaderEXStock
        ElseIf btnHeaderSorStock.BackColor = Color.Teal Then
            Return btnHeaderSorStock
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Enter and leave both cast sender with CType, so only Button controls can be wired to these
    ''' two handlers.
    ''' </summary>
    Private Sub btnDown_MouseEnter(sender As Object, e As EventArgs) Handles btnDown.MouseEnter, btnUp.MouseEnter
        EnterButton(CType(sender, Button))
    End Sub

    Private Sub btnDown_MouseLeave(sender As Object, e As EventArgs) Handles btnDown.MouseLeave, btnUp.MouseLeave
        LeaveButton(CType(sender, Button))
    End Sub


    ''' <summary>
    ''' Each help picture box opens its own help form modally; the main form is blocked until it
    ''' closes.
    ''' </summary>
    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        Dim ffm As New fmHelpCBStockNumbers
        ffm.ShowDialog()
    End Sub

    Private Sub PictureBox3_Click(sender As Object, e As EventArgs) Handles PictureBox3.Click
        Dim ffm As New fmHelpCBFetchResult
        ffm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Process.Start hands the address to the system's default browser. A failure is written to the
    ''' log with its own code and the program version, and no message is shown to the user.
    ''' </summary>
    Private Sub RetrieveVATPaymentsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RetrieveVATPaymentsToolStripMenuItem.Click
        Try
            System.Diagnostics.Process.Start("https://www.dealerportal.example/HMRC/payments")
        Catch ex As Exception
            AddLogOnLine(ex.Message & " Process start error. 13441  Version: " & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as the payments link, with a different page and log code.
    ''' </summary>
    Private Sub ToolStripMenuItem14_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem14.Click
        Try
            System.Diagnostics.Process.Start("https://www.dealerportal.example/HMRC/liabilities")
        Catch ex As Exception
            AddLogOnLine(ex.Message & " Process start error. 13450  Version: " & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try
    End Sub

    Private Sub RetrievVATObligationsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RetrievVATObligationsToolStripMenuItem.Click
        Try
            System.Diagnostics.Process.Start("https://www.dealerportal.example/HMRC/obligation")
        Catch ex As Exception
            AddLogOnLine(ex.Message & " Process start error. 13459  Version: " & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try
    End Sub

    Private Sub ViewVATReturnToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ViewVATReturnToolStripMenuItem.Click
        Try
            System.Diagnostics.Process.Start("https://www.dealerportal.example/HMRC/returnswithkey")
        Catch ex As Exception
            AddLogOnLine(ex.Message & " Process start error. 13468  Version: " & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try
    End Sub

    ''' <summary>
    ''' No submission happens from this menu item. The user is sent to the Reports VAT Return, where
    ''' the submit question is asked.
    ''' </summary>
    Private Sub SubmitVATReturnToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SubmitVATReturnToolStripMenuItem.Click
        MessageBox.Show("Please go to Reports and select VAT Return to generate a VAT report." & vbCrLf & vbCrLf & "Then respond to the question whether to submit a VAT report to HMRC from there.", "Generate a VAT report first.", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' Sets up the shared password dialog for the cash book password, validates the new value and
    ''' saves it encrypted to the settings row. If a non-empty value is saved, the same dealer's row
    ''' in the UserPasswords table is refreshed with the dealer details and both passwords. Finally
    ''' an email with the new password goes to the settings address. Every failure ends in a log
    ''' entry rather than an exception reaching the menu.
    ''' </summary>
    Sub ChangeCBPassword()

        Dim ffm As New fmPassword
        Dim rSize As New Size
        rSize.Height = 366
        rSize.Width = 605
        Try
            ffm.Text = "Here you can add or change the Cash Book Password."
            ffm.lblTIP.Text = "TIP : It is not a good idea to have the cashbook password the same as the startup password."
            ffm.Size = rSize
            ' OrElse tests for null first, so CBPassword is never read from a null column. Reading
            ' a null column through a typed row property raises an exception.
            If mysettings.IsCBPasswordNull OrElse mysettings.CBPassword = "" Then
                ffm.lblNoCBpasswordSet.Show()
                ffm.btnRemovePassword.Enabled = False
            Else
                ffm.lblNoCBpasswordSet.Hide()
                ffm.btnRemovePassword.Enabled = True
            End If
            ' Cancel leaves the settings and the password table untouched.
            If ffm.ShowDialog = DialogResult.Cancel Then Exit Sub
            ' On a weak password the method returns after the message. The dialog has already
            ' closed, so the user must open the menu again to retry.
            If Not fmHMRCPassword.ValidatePassword(ffm.txtbxPassword.Text, 8, 1, 1, 1) Then
                If MessageBox.Show("The password must be between 8 amd 20 alphanumeric characters long and include an uppercase letter, a lower case letter and a digit and with no special characters allowed. e.g., Mypassword123", "Password is too weak, Please try again.", MessageBoxButtons.OK, MessageBoxIcon.Information) = DialogResult.OK Then
                    ffm.ActiveControl = ffm.txtbxPassword
                    Exit Sub
                End If
            End If

            ' First save of the encrypted password. If it fails, the method leaves before the
            ' password table is touched.
            Try

                UserPasswordsTableAdapter.Fill(ds.UserPasswords)
                mysettings.CBPassword = EncryptString(ffm.txtbxPassword.Text)
                mysettings.EndEdit()
                SettingsTableAdapter.Update(mysettings)
            Catch ex As Exception
                AddLogOnLine(ex.Message & " Error on creating cashbook password.  fm1-13245  Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
                Exit Sub
            End Try
            ' The password is encrypted and saved a second time, and only this Update's row count
            ' decides success below.
            mysettings.CBPassword = EncryptString(ffm.txtbxPassword.Text)

            SettingsSource.EndEdit()
            Dim RecordsUpdated As Integer = SettingsTableAdapter.Update(mysettings)
            ' An Integer used as a condition is true for any non-zero count, so a single updated
            ' row counts as success.
            If RecordsUpdated Then
                If Not (mysettings.IsCBPasswordNull Or mysettings.CBPassword = "") Then
                    'After the cash book password has been changed, also change it in the MTA password table.
                    Dim foundrows() As DataRow = Nothing
                    ' The lookup filter is built from Dealer_ID. Any exception here is only shown
                    ' to the user, and execution continues to the second lookup.
                    Try

                        UserPasswordsTableAdapter.Fill(ds.UserPasswords)
                        foundrows = ds.UserPasswords.Select("DealerID = " & mysettings.Dealer_ID.ToString)
                        If foundrows.Length = 0 Then
                            MessageBox.Show("DealerID " & mysettings.Dealer_ID.ToString & " is not found.")
                            AddLogOnLine("DealerID " & mysettings.Dealer_ID.ToString & " is not found.", "fm1-13188 Version:" & My.Application.Info.Version.ToString, LogCode.CodeError, 0)
                            Exit Sub
                        End If

                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                    ' Refilled and searched again, so the row edited below comes from freshly
                    ' loaded data.
                    UserPasswordsTableAdapter.Fill(ds.UserPasswords)

                    'Load foundrows with the matched DealerID record if it exists.
                    foundrows = ds.UserPasswords.Select("DealerID = " & mysettings.Dealer_ID.ToString)
                    If foundrows.Length = 0 Then
                        MessageBox.Show("DealerID " & mysettings.Dealer_ID.ToString & " is not found.")
                        AddLogOnLine("DealerID " & mysettings.Dealer_ID.ToString & " is not found.", "fm1-13313 Version:" & My.Application.Info.Version.ToString, LogCode.CodeError, 0)
                    End If

                    ' Only the first matching row is edited, but the whole array is passed to
                    ' Update later.
                    Dim row As DataRow = foundrows(0)

                    ' The id is read into an Int16 and written back unchanged.
                    Dim id As Int16 = row("id")
                    row("id") = id
                    row("CompanyName") = mysettings.CompanyName
                    ' A missing or empty VAT number is stored as the text "Not registered" rather
                    ' than left empty.
                    If mysettings.IsDealer_VATNumberNull OrElse mysettings.Dealer_VATNumber = "" Then
                        row("VRN") = "Not registered"
                    Else
                        row("VRN") = mysettings.Dealer_VATNumber
                    End If
                    row("CreatedOn") = mysettings.InstallDate
                    row("DealerId") = mysettings.Dealer_ID
                    row("EmailAddress") = mysettings.Email
                    ' Both passwords go into the row in decrypted form: the startup one from
                    ' HMRCPassword, and the cash book one from the value just saved.
                    row("Password") = DecryptString(mysettings.HMRCPassword)
                    row("CashBookPassword") = DecryptString(mysettings.CBPassword)
                    ' Clearing the local variable does not discard the edits; they stay in
                    ' foundrows(0) for the Update below.
                    row = Nothing

                    Try

                        ' A failure here is logged but does not stop the success message and email
                        ' that follow.
                        UserPasswordsSource.EndEdit()
                        UserPasswordsTableAdapter.Update(foundrows)
                        AddLogOnLine(mysettings.CompanyName & " Cashbook password changed on " & Format(Now(), "ddd dd/MM/yyyy 'at' h.mm tt") & ".", "", LogCode.Other, 0)
                    Catch ex As Exception
                        AddLogOnLine(ex.Message & " Error on creating startup password.  fm1-13371  Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
                    End Try

                Else
                    ffm.lblNoCBpasswordSet.Hide()
                    ffm.btnRemovePassword.Enabled = True
                End If
                MessageBox.Show("Please check that the email address taken from your dealer settings is the correct address (" & mysettings.Email & ") to send this message to and check spam or junk mail if you do not find it in your usual inbox.", "Success.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' The email carries the decrypted new password and goes to the address held in the
                ' dealer settings.
                SendEmailFromDoNotReply("Your cash book password had been changed.", "Your cash book password has been changed and is now '" & DecryptString(mysettings.CBPassword) & "'." & vbCrLf & vbCrLf & "If this was not you, please change both your MTA Cashbook password and your MTA Startup password, then check who has access to your MTA program.")
            Else
                ' Reached when the second settings Update reports zero rows.
                MessageBox.Show("Update of the cash book password was not done.")
                AddLogOnLine("Update of the cash book password was not done.", "fm1-13351 Version:" & My.Application.Info.Version.ToString, LogCode.CodeError, 0)
            End If
        Catch ex As Exception
            ' Also catches exceptions raised while editing the row, such as when no matching row
            ' was found by the second lookup.
            AddLogOnLine(ex.Message & " Error on updating change of cash book password.  fm1-13276 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try

    End Sub

    ''' <summary>
    ''' Works in the reverse order to the cash book change. The UserPasswords row is updated first,
    ''' and the encrypted startup password is saved to settings only if that succeeded. A failure in
    ''' the first step therefore leaves the settings with the old password. The remove button is
    ''' hidden because a startup password cannot be removed.
    ''' </summary>
    Sub ChangeStartUpPassword()

        Dim ffm As New fmPassword
        Dim rSize As New Size
        ' A smaller dialog height than the cash book version, since the no-password label and
        ' remove button are hidden.
        rSize.Height = 301
        rSize.Width = 605
        Try
            ffm.Text = "Here you can change the startup password."
            ffm.lblTIP.Text = "TIP: It is not a good idea to have the startup password the same as the cash book password."
            ffm.lblNoCBpasswordSet.Hide()
            ffm.btnRemovePassword.Hide()
            ffm.Size = rSize
            ' Caps Lock is checked before the dialog opens, so the warning appears before the user
            ' starts typing.
            If My.Computer.Keyboard.CapsLock Then
                MessageBox.Show("Just to let you know, that Caps Lock is ON", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
            If ffm.ShowDialog = DialogResult.Cancel Then Exit Sub
            If Not fmHMRCPassword.ValidatePassword(ffm.txtbxPassword.Text, 8, 1, 1, 1) Then
                If MessageBox.Show("The password must be between 8 amd 20 alphanumeric characters long and include an uppercase letter, a lower case letter and a digit and with no special characters allowed. e.g., Mypassword123", "Password is too weak, Please try again.", MessageBoxButtons.OK, MessageBoxIcon.Information) = DialogResult.OK Then
                    ffm.ActiveControl = ffm.txtbxPassword
                    Exit Sub
                End If
            End If
            Try

                UserPasswordsTableAdapter.Fill(ds.UserPasswords)

                Dim foundrows() As DataRow = Nothing
                foundrows = ds.UserPasswords.Select("DealerID = " & mysettings.Dealer_ID.ToString)
                If foundrows.Length = 0 Then
                    MessageBox.Show("DealerID " & mysettings.Dealer_ID.ToString & " is not found.")
                    AddLogOnLine("DealerID " & mysettings.Dealer_ID.ToString & " is not found.", "fm1-13313 Version:" & My.Application.Info.Version.ToString, LogCode.CodeError, 0)
                    ' Exiting here happens before HMRCPassword is changed, so the stored startup
                    ' password stays as it was.
                    Exit Sub
                End If

                Dim row As DataRow = foundrows(0)

                Dim id As Int16 = row("id")
                row("id") = id
                row("CompanyName") = mysettings.CompanyName
                If mysettings.IsDealer_VATNumberNull OrElse mysettings.Dealer_VATNumber = "" Then
                    row("VRN") = "Not registered"
                Else
                    row("VRN") = mysettings.Dealer_VATNumber
                End If
                row("CreatedOn") = mysettings.InstallDate
                row("DealerId") = mysettings.Dealer_ID
                row("EmailAddress") = mysettings.Email
                ' The new password is written as typed, before any encryption.
                row("Password") = ffm.txtbxPassword.Text
                ' The existing cash book password is copied across decrypted, so this row save
                ' does not change it.
                row("CashBookPassword") = DecryptString(mysettings.CBPassword)
                row = Nothing

                UserPasswordsSource.EndEdit()
                UserPasswordsTableAdapter.Update(foundrows)
            Catch ex As Exception
                AddLogOnLine(ex.Message & " Error on creating startup password.  fm1-13371  Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
                Exit Sub
            End Try
            ' Encrypted and set on the settings row only after the UserPasswords Update has
            ' returned without an exception.
            mysettings.HMRCPassword = EncryptString(ffm.txtbxPassword.Text)

            SettingsSource.EndEdit()
            Dim RecordsUpdated As Integer = SettingsTableAdapter.Update(mysettings)
            If RecordsUpdated Then
                MessageBox.Show("Please check that the email address taken from your dealer settings (" & mysettings.Email & ") is the correct address to send this message to and check spam or junk mail if you do not find it in your usual inbox.", "Success.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' A failure to send the email is logged only; the settings change made above
                ' stands.
                Try
                    SendEmailFromDoNotReply("Your MTA startup password had been changed.", "Your MTA startup password was changed on " & Format(Now(), "dddd dd/MM/yyyy 'at' h.mm tt") & " to '" & DecryptString(mysettings.HMRCPassword) & "'.  If this was not you, please change your MTA password again and check who has access to your MTA program.")
                    AddLogOnLine(mysettings.CompanyName & " Change startup password request succeeded.", "", LogCode.Other, 0)
                Catch ex As Exception
                    AddLogOnLine("Error changing start up password. fm1-14817 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
                End Try
            Else
                MessageBox.Show("Update of start up password was not done.")
                AddLogOnLine("Update of start up password was not done.", "fm1-13351 Version: " & My.Application.Info.Version.ToString, LogCode.CodeError, 0)
            End If
        Catch ex As Exception
            AddLogOnLine(ex.Message & " Error on updating change of startup password.  fm1-13152 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try

    End Sub

    ''' <summary>
    ''' Asks for the current startup password in a small dialog before any change is offered. Only
    ''' an OK result from that dialog leads to ChangeStartUpPassword. Any other result ends here
    ''' without a change.
    ''' </summary>
    Sub ConfirmStartUpPassword()
        Dim ffm As New fmEditCBpassword
        Dim rSize As New Size
        rSize.Width = 313
        rSize.Height = 181
        With ffm
            .Text = "Enter the current start up password."
            .Label1.Text = "It is necessary to confirm the existing password before it can be changed."
        End With
        ffm.Size = rSize
        If My.Computer.Keyboard.CapsLock Then
            MessageBox.Show("Just to let you know, that Caps Lock is ON", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
        If ffm.ShowDialog = DialogResult.OK Then
            ChangeStartUpPassword()
        End If
    End Sub

    ''' <summary>
    ''' The menu item always passes through the confirmation step, never straight to the change.
    ''' </summary>
    Sub ChangeStartupPasswordToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ChangeStartupPasswordToolStripMenuItem.Click
        ConfirmStartUpPassword()
    End Sub

    Private Sub TsmiRegisterForMTD_Click(sender As Object, e As EventArgs) Handles tsmiRegisterForMTD.Click
        Dim frm As New fmMTDRegister
        frm.ShowDialog()
    End Sub

    Private Sub WatchTheHelpVideoForMTAWithMTDToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles WatchTheHelpVideoForMTAWithMTDToolStripMenuItem.Click
        Try
            System.Diagnostics.Process.Start("https://video.example/help/mtd")
        Catch ex As Exception
            AddLogOnLine(ex.Message & " Error on watching help video.  fm1-13203 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try
    End Sub

    Private Sub FileMenuMTAAndSecurity_Click(sender As Object, e As EventArgs) Handles FileMenuMTAAndSecurity.Click
        Dim frm As New fmPoliciesAndSecurity
        frm.ShowDialog()

    End Sub

    ''' <summary>
    ''' Runs the payments search without the upgrade check, the password check or any header
    ''' recolouring.
    ''' </summary>
    Private Sub SearchCashBookPayments_Click(sender As Object, e As EventArgs)
        Dim ActiveButton As Button = GetCurrentHeaderButton()
        SeachForCashBookPaymentReferences(ActiveButton)
    End Sub

    ''' <summary>
    ''' Both credit note menu items open the same help form modally.
    ''' </summary>
    Private Sub HelpWithCreditNotesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HelpWithCreditNotesToolStripMenuItem.Click, AboutCreditNotesToolStripMenuItem.Click
        Dim frm As New fmHelpAboutCreditNotes
        fmHelpAboutCreditNotes.ShowDialog()
    End Sub

    ''' <summary>
    ''' Reads the Category cell of the first selected grid row, so at least one row must be
    ''' selected. An empty selection makes SelectedRows(0) throw.
    ''' </summary>
    Private Sub EnterATransactionForTheSelectedCategoryToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EnterATransactionForTheSelectedCategoryToolStripMenuItem.Click
        Dim SelectedCategory As String = dgCategories.SelectedRows(0).Cells("Category").Value.ToString
        If SelectedCategory Is Nothing Then Exit Sub
        ' Creates the entry for the chosen category, then clicks the cash book header so that view
        ' is shown.
        AddInvoice(SelectedCategory, 0, Nothing)
        btnHeaderCashbook.PerformClick()
    End Sub

    ''' <summary>
    ''' The flag is true only while the preferences dialog is open, because ShowDialog blocks until
    ''' it closes.
    ''' </summary>
    Private Sub ToolStripMenuItemSwitchLocalDataFiles_Click(sender As Object, e As EventArgs)
        SwitchLocalDataFileActive = True
        Dim frm As New fmPreferences
        frm.ShowDialog()
        SwitchLocalDataFileActive = False
    End Sub

    ''' <summary>
    ''' Unlike the earlier links, failures in these guidance links are shown in a message box rather
    ''' than logged.
    ''' </summary>
    Private Sub ViewAHelpVideoForThisToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Try
            Process.Start("https://video.example/help/local-data-files")
        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the public GOV.UK guidance page in the default browser.
    ''' </summary>
    Private Sub TradingNorthernIrelandPostBrexitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TradingNorthernIrelandPostBrexitToolStripMenuItem.Click
        Try
            Process.Start("https://www.gov.uk/guidance/trading-and-moving-goods-in-and-out-of-northern-ireland-from-1-january-2021")
        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub ExportingFromUKToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExportingFromUKToolStripMenuItem.Click
        Try
            Process.Start("https://www.gov.uk/guidance/vat-on-goods-exported-from-the-uk-notice-703?step-by-step-nav=1faad9b3-e5ef-47f6-a3ba-4715e7e4f263#content")
        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub CorrectVATReturnErrorsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CorrectVATReturnErrorsToolStripMenuItem.Click
        Try
            Process.Start("https://www.gov.uk/vat-corrections")
        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub VATPaymentDeadlinesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VATPaymentDeadlinesToolStripMenuItem.Click
        Try
            Process.Start("https://www.gov.uk/vat-payment-deadlines")
        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Tidies the stored VAT number when the main form closes and saves it only if something
    ''' changed. If the form closes before the settings row exists, there is nothing to tidy.
    ''' Example: "gb 12 34" loses "gb" and both spaces, giving "1234", and then one Update is made.
    ''' </summary>
    Private Sub fm1_Closed(sender As Object, e As EventArgs) Handles Me.Closed
        Dim NumbersFixed As Boolean = False
        If mysettings Is Nothing Then
            Exit Sub
        End If
        ' Any exception while tidying is swallowed. Whatever was already replaced is still saved
        ' by the next block.
        Try
            ' InStr returns a 1-based position, or 0 when the text is absent. Only "GB" and "gb"
            ' are removed; mixed case is left alone.
            If InStr(mysettings.Dealer_VATNumber, "GB") > 0 Then
                mysettings.Dealer_VATNumber = Replace(mysettings.Dealer_VATNumber, "GB", "")
                NumbersFixed = True
            End If
            If InStr(mysettings.Dealer_VATNumber, "gb") > 0 Then
                mysettings.Dealer_VATNumber = Replace(mysettings.Dealer_VATNumber, "gb", "")
                NumbersFixed = True
            End If
            ' Replace removes every space in one call, so the loop body runs at most once.
            Do While InStr(mysettings.Dealer_VATNumber, " ") > 0
                mysettings.Dealer_VATNumber = Replace(mysettings.Dealer_VATNumber, " ", "")
                NumbersFixed = True
            Loop
        Catch ex As Exception
        End Try
        Try

            If NumbersFixed Then
                SettingsSource.EndEdit()
                SettingsTableAdapter.Update(mysettings)
            End If
        Catch ex As Exception
            AddLogOnLine("fm1-13053 Error correcting VAT number. Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' CheckedChanged fires on both checking and unchecking. The Text test restricts the work to
    ''' when the focused control is the "Both" button. The current invoice number is captured and
    ''' the binding source is then moved back to that invoice, so the selection stays on the same
    ''' invoice.
    ''' </summary>
    Private Sub radbtnBothInOut_CheckedChanged(sender As Object, e As EventArgs) Handles radbtnBothInOut.CheckedChanged
        If ActiveControl Is Nothing Then Exit Sub
        If ActiveControl.Text <> "Both" Then
            Exit Sub
        End If
        Dim DRV As DataRowView
        Dim CurrentInvoiceNumber As Integer
        ' With no rows, CurrentInvoiceNumber stays 0 and no repositioning happens.
        If dgCashbook.RowCount > 0 Then
            DRV = CBInvoicesSource.Current
            CurrentInvoiceNumber = DRV.Item("InvoiceNumber")
        End If
        If dgCashbook.RowCount > 0 Then
            CBInvoicesSource.Position = CBInvoicesSource.Find("InvoiceNumber", CurrentInvoiceNumber)
        End If
    End Sub

End Class
