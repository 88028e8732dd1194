Imports ComponentAce.Compression.ZipForge
Public Class fmPreferences
    Private OriginalStandardVATRate As Double
    Private OriginalCurrentIPTRate As Double
    Public Logo As Image
    Private GraphicsButtonCheckedOnOpen As RadioButton 'Lets us know what the button checked is originally.
    ''' <summary>
    ''' Read by fmPreferences_FormClosing, which cancels the close while this is False. It starts
    ''' True, and each assignment in the shown code sets it to True again just before Me.Close.
    ''' </summary>
    Private CanClose As Boolean = True
    Private ReadOnlyDataFileNotFound As Boolean = False 'relates this to the Readonly datafile copy. Informs whether LorroTec.mdb was missing.
    Public DataFileNotFound As Boolean = False
    ''' <summary>
    ''' Public, so a caller can assign its own fm1. As declared, it is a new fm1 created along with
    ''' this form, not the default instance reached by writing fm1. The read-only branch of
    ''' btnChangeDataFile_Click redraws through fm1, not through this field.
    ''' </summary>
    Public Mainfm As New fm1

    ''' <summary>
    ''' Fills the controls from mysettings, applies defaults and wording updates to the row, and
    ''' saves the row once before the form is used. Any exception outside the inner save is logged
    ''' and leaves the remaining controls as the designer set them.
    ''' </summary>
    Private Sub fmPreferences_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' A Nothing settings row means no settings are loaded. Only the four footer text boxes
            ' get default wording, and the method returns before any other control or the database
            ' is touched.
            If mysettings Is Nothing Then
                tbPurchaseInvoiceBottomLineOne.Text = "Input Tax Deduction has not and will not be claimed by me in respect of the vehicle sold on this invoice. This invoice is for a second hand margin scheme supply."
                tbPurchaseInvoiceBottomLineTwo.Text = "Deposits are non-refundable.  Title to the purchased vehicle does not pass from the seller until cheques are cleared through the bank."
                tbSalesInvoiceBottomLineOne.Text = "Nothing herein contained is intended to affect, nor will it affect a consumer's statutory rights under the Consumer Rights Act 2015 or the Unfair Contract Terms Act 1977 or any amendment thereof."
                tbSalesInvoiceBottomLineTwo.Text = "Deposits are non-refundable.  Title to the purchased vehicle does not pass from the seller until cheques are cleared through the bank."
                Exit Sub
            Else 'Normal user with valid credentials
                ' Starts an edit on the settings row. The corrections made further down
                ' (legislation wording, a null backup date, timeout and filter defaults) are
                ' written out by the EndEdit and Update at the end of this method.
                mysettings.BeginEdit()
                ' Any blank footer box gets default text first. The four assignments from
                ' mysettings further down then replace all four boxes, so this text stays only if
                ' an exception stops the method before that point.
                If tbPurchaseInvoiceBottomLineOne.Text = String.Empty Then
                    tbPurchaseInvoiceBottomLineOne.Text = "Nothing herein contained is intended to affect, nor will it affect a consumer's statutory rights under the Consumer Rights Act 2015 or the Unfair Contract Terms Act 1977 or any amendment thereof."
                End If
                If tbPurchaseInvoiceBottomLineTwo.Text = String.Empty Then
                    tbPurchaseInvoiceBottomLineTwo.Text = "Deposits are non-refundable.  Title to the purchased vehicle does not pass from the seller until cheques are cleared through the bank."
                End If
                If tbSalesInvoiceBottomLineOne.Text = String.Empty Then
                    tbSalesInvoiceBottomLineOne.Text = "Input Tax Deduction has not and will not be claimed by me in respect of the vehicle sold on this invoice. This invoice is for a second hand margin scheme supply."
                End If
                If tbSalesInvoiceBottomLineTwo.Text = String.Empty Then
                    tbSalesInvoiceBottomLineTwo.Text = "Deposits are non-refundable.  Title to the purchased vehicle does not pass from the seller until cheques are cleared through the bank."
                End If

                ' Each boolean flag sets both buttons of its pair, so the pair always matches the
                ' stored value.
                If mysettings.AutoUploadBackup = True Then
                    radbtnAutoYes.Checked = True
                    radbtnAutoNo.Checked = False
                Else
                    radbtnAutoYes.Checked = False
                    radbtnAutoNo.Checked = True
                End If

                ' MilesOrKm is compared with exact strings. Any other value, an empty one for
                ' example, leaves both buttons in their designer state.
                If mysettings.MilesOrKm = "Miles" Then
                    radbtnMiles.Checked = True
                    radbtnKm.Checked = False
                ElseIf mysettings.MilesOrKm = "Km" Then
                    radbtnMiles.Checked = False
                    radbtnKm.Checked = True
                End If

                ' The Show flags are the strings "Yes" and "No". A value that is neither checks no
                ' button of the pair.
                If mysettings.ShowPurchaseInvoiceBottomLineOne = "Yes" Then
                    rdbtnPIYesCondition.Checked = True
                End If
                If (mysettings.ShowPurchaseInvoiceBottomLineOne = "No") Then
                    rdbtnPINoCondition.Checked = True
                End If

                If mysettings.ShowReportHeadings Then
                    rbtnDetails.Checked = True
                    rbtnBlank.Checked = False
                Else
                    rbtnDetails.Checked = False
                    rbtnBlank.Checked = True
                End If

                ' The purchase TD pair is driven by ShowPurchaseInvoiceBottomLineOne, the same
                ' flag that was just tested for the purchase condition pair above.
                If mysettings.ShowPurchaseInvoiceBottomLineOne = "Yes" Then
                    rdbtnPIYesTD.Checked = True
                End If
                If (mysettings.ShowPurchaseInvoiceBottomLineOne = "No") Then
                    rdbtnPINoTD.Checked = True
                End If

                ' This check runs after the earlier one, so whenever
                ' ShowPurchaseInvoiceBottomLineTwo is "Yes" or "No" it decides the final state of
                ' the purchase condition pair.
                If mysettings.ShowPurchaseInvoiceBottomLineTwo = "Yes" Then
                    rdbtnPIYesCondition.Checked = True
                End If
                If mysettings.ShowPurchaseInvoiceBottomLineTwo = "No" Then
                    rdbtnPINoCondition.Checked = True
                End If

                If mysettings.ShowSalesInvoiceBottomLineOne = "Yes" Then
                    rdbtnSIYesTD.Checked = True
                End If
                If mysettings.ShowSalesInvoiceBottomLineOne = "No" Then
                    rdbtnSINoTD.Checked = True
                End If

                If mysettings.ShowSalesInvoiceBottomLineTwo = "Yes" Then
                    rdbtnSIYesCondition.Checked = True
                End If
                If mysettings.ShowSalesInvoiceBottomLineTwo = "No" Then
                    rdbtnSINoCondition.Checked = True
                End If

                ' A stored footer that exactly matches the older odometer wording is replaced with
                ' the wording that cites the newer regulations. The same is done for the sales
                ' footer below. Any edit to the stored text, even one character, stops the match
                ' and the text is left as it is.
                If mysettings.PurchaseInvoiceBottomLineOne = "TRADE DESCRIPTIONS ACT 1972: We have been unable to confirm the mileage recorded on this odometer and therefore it must be considered incorrect." Then
                    mysettings.PurchaseInvoiceBottomLineOne = "The Consumer Protection from Unfair Trading Regulations 2008: We have been unable to confirm the mileage recorded on this odometer and therefore it must be considered incorrect." 'change reference legislation
                End If

                If mysettings.SalesInvoiceBottomLineOne = "TRADE DESCRIPTIONS ACT 1972: We have been unable to confirm the mileage recorded on this odometer and therefore it must be considered incorrect." Then
                    mysettings.SalesInvoiceBottomLineOne = "The Consumer Protection from Unfair Trading Regulations 2008: We have been unable to confirm the mileage recorded on this odometer and therefore it must be considered incorrect." 'change reference legislation
                End If

                ' The boxes now take the stored texts. These are empty for any footer switched off
                ' in btnFinished_Click, because switching a footer off clears its stored text.
                tbPurchaseInvoiceBottomLineOne.Text = mysettings.PurchaseInvoiceBottomLineOne
                tbPurchaseInvoiceBottomLineTwo.Text = mysettings.PurchaseInvoiceBottomLineTwo
                tbSalesInvoiceBottomLineOne.Text = mysettings.SalesInvoiceBottomLineOne
                tbSalesInvoiceBottomLineTwo.Text = mysettings.SalesInvoiceBottomLineTwo

                If mysettings.DisplaySIVandMargins = True Then
                    radbtnShowSIVYes.Checked = True
                    radbtnShowSIVNo.Checked = False
                Else
                    radbtnShowSIVYes.Checked = False
                    radbtnShowSIVNo.Checked = True
                End If
                ' Shows the full path of the data file inside MdbFolder. btnChangeDataFile_Click
                ' uses this label as the source path when it copies the file to a new folder.
                lblmdbFileLocation.Text = MdbFolder & "\LorroTec.mdb"
                ' A null backup date is replaced with a fixed sentinel date. The next test reads
                ' that sentinel as "no backup made yet".
                If mysettings.IsLastBackupDateNull Then
                    mysettings.LastBackupDate = #1/1/2000#
                End If
                If mysettings.LastBackupDate = #1/1/2000# Then
                    lblLastOnLineBackupTime.Text = "None made yet."
                Else
                    ' Builds the long date, then " at ", then the time as h.mm with AM/PM. For
                    ' example, a backup at 14:05 ends with " at 2.05 PM.".
                    lblLastOnLineBackupTime.Text = FormatDateTime(mysettings.LastBackupDate, DateFormat.LongDate) & " at " & Format(mysettings.LastBackupDate, "h.mm tt") & "."
                End If
                ' When the stored timeout has text, it is shown in tbTimeOut. The fallback of 60
                ' is written to the row but not into the box.
                If mysettings.TimeOutSetting.ToString = "" Then
                    mysettings.TimeOutSetting = 60
                Else
                    tbTimeOut.Text = mysettings.TimeOutSetting.ToString
                End If
                ' A null GlobalFilter defaults to on, and a null FilterDate defaults to the date
                ' from GetFirstJanSixYearsAgo. Both defaults are in place before the checkbox and
                ' picker are set from them.
                If mysettings.IsGlobalFilterNull Then
                    mysettings.GlobalFilter = True
                End If
                If mysettings.GlobalFilter Then
                    CheckBoxFilter.Checked = True
                Else
                    CheckBoxFilter.Checked = False
                End If
                If mysettings.IsFilterDateNull Then
                    mysettings.FilterDate = GetFirstJanSixYearsAgo()
                End If
                ' Assigning the picker can raise DateTimePickerFilter_ValueChanged when the value
                ' differs. That handler writes the date part back into mysettings.FilterDate.
                DateTimePickerFilter.Value = mysettings.FilterDate

                ' Saves the defaults and wording changes made above. A failure here is swallowed
                ' so that the form still opens.
                Try
                    SettingsSource.EndEdit()
                    SettingsTableAdapter.Update(mysettings) 'Save in case changes made in preferences.
                Catch ex As Exception

                End Try
            End If

        Catch ex As Exception
            AddLogOnLine(ex.Message & " error on setting preferences.  fmPreferences-140 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try

    End Sub

    ''' <summary>
    ''' Copies every control into mysettings, refreshes the main form and saves the row. This
    ''' handler does not close the form.
    ''' </summary>
    Private Sub btnFinished_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles btnFinished.Click

        ' My.Settings, which holds the buyer and seller suggestion lists, is saved first, even
        ' when there is no settings row.
        My.Settings.Save()
        If mysettings Is Nothing Then
            Exit Sub
        End If
        ' The wait cursor is set before the first Try. The Finally further down resets it after
        ' the main block, including on the early exit for an empty data file.
        Me.Cursor = Cursors.WaitCursor

        Try
            ' The timeout box is saved only when its text is numeric and non-empty. If the
            ' assignment or the save throws, the inner catch puts 60 back into the row.
            If IsNumeric(tbTimeOut.Text) And tbTimeOut.Text <> "" Then
                Try
                    mysettings.TimeOutSetting = CDbl(tbTimeOut.Text)
                    My.Settings.Save()
                    SettingsSource.EndEdit()
                    SettingsTableAdapter.Update(mysettings)
                Catch ex As Exception 'setting Value must be greater than the MinValue and less than the MaxValue
                    mysettings.TimeOutSetting = 60
                End Try
            Else
                ' Non-numeric or empty text is only logged, and the timeout already in the row
                ' stays.
                AddLogOnLine("Timeout setting is non-numeric", "btnFinished 44", LogCode.CodeError, 0)
            End If
        Catch ex As Exception
            AddLogOnLine(ex.Message & " error on preferences 41. Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try

        My.Settings.Save()
        Try
            ' If neither auto-upload button is checked, the stored flag is left unchanged.
            If radbtnAutoYes.Checked = True Then
                mysettings.AutoUploadBackup = True
            ElseIf radbtnAutoNo.Checked = True Then
                mysettings.AutoUploadBackup = False
            End If

            ' Choosing No for a footer clears both the stored text and its box. If that footer is
            ' switched back to Yes later, it prints empty until text is typed or a default button
            ' is used.
            If rdbtnPINoTD.Checked Then
                mysettings.ShowPurchaseInvoiceBottomLineOne = "No"
                mysettings.PurchaseInvoiceBottomLineOne = "" 'Initially blank. Can be changed in preferences.
                tbPurchaseInvoiceBottomLineOne.Clear()
            Else
                mysettings.PurchaseInvoiceBottomLineOne = tbPurchaseInvoiceBottomLineOne.Text
            End If

            ' Same rule for the second purchase footer: No clears the stored text and the box,
            ' otherwise the box text is stored as typed.
            If rdbtnPINoCondition.Checked Then
                mysettings.ShowPurchaseInvoiceBottomLineTwo = "No"
                mysettings.PurchaseInvoiceBottomLineTwo = "" 'Initially blank. Can be changed in preferences.
                tbPurchaseInvoiceBottomLineTwo.Clear()
            Else
                mysettings.PurchaseInvoiceBottomLineTwo = tbPurchaseInvoiceBottomLineTwo.Text
            End If

            ' Same rule for the first sales footer.
            If rdbtnSINoTD.Checked Then
                mysettings.ShowSalesInvoiceBottomLineOne = "No"
                mysettings.SalesInvoiceBottomLineOne = "" 'Initially blank. Can be changed in preferences.
                tbSalesInvoiceBottomLineOne.Clear()
            Else
                mysettings.SalesInvoiceBottomLineOne = tbSalesInvoiceBottomLineOne.Text
            End If

            ' Same rule for the second sales footer.
            If rdbtnSINoCondition.Checked Then
                mysettings.ShowSalesInvoiceBottomLineTwo = "No"
                mysettings.SalesInvoiceBottomLineTwo = "" 'Initially blank. Can be changed in preferences.
                tbSalesInvoiceBottomLineTwo.Clear()
            Else
                mysettings.SalesInvoiceBottomLineTwo = tbSalesInvoiceBottomLineTwo.Text
            End If

            ' Details checked means report headings are shown. Any other state, including Blank,
            ' turns them off.
            If rbtnDetails.Checked = True Then
                mysettings.ShowReportHeadings = True
            Else
                mysettings.ShowReportHeadings = False
            End If

            ' These four lines set every Show flag again from the Yes buttons alone, so the "No"
            ' assignments above only decide whether text is cleared. A pair with neither button
            ' checked is stored as "No".
            If rdbtnPIYesTD.Checked = True Then mysettings.ShowPurchaseInvoiceBottomLineOne = "Yes" Else mysettings.ShowPurchaseInvoiceBottomLineOne = "No"
            If rdbtnPIYesCondition.Checked = True Then mysettings.ShowPurchaseInvoiceBottomLineTwo = "Yes" Else mysettings.ShowPurchaseInvoiceBottomLineTwo = "No"
            If rdbtnSIYesTD.Checked = True Then mysettings.ShowSalesInvoiceBottomLineOne = "Yes" Else mysettings.ShowSalesInvoiceBottomLineOne = "No"
            If rdbtnSIYesCondition.Checked = True Then mysettings.ShowSalesInvoiceBottomLineTwo = "Yes" Else mysettings.ShowSalesInvoiceBottomLineTwo = "No"
            ' Anything other than Miles checked is saved as Km, including the case where neither
            ' button is checked.
            If radbtnMiles.Checked Then
                mysettings.MilesOrKm = "Miles"
            Else
                mysettings.MilesOrKm = "Km"
            End If

            If radbtnShowSIVYes.Checked Then
                mysettings.DisplaySIVandMargins = True
            Else 'Hide margins in windows in stock and ex-stock
                mysettings.DisplaySIVandMargins = False
            End If


            ' The flag is set in the row before the redraw, so DrawPIGrid and SetMainPageText can
            ' read the new choices from mysettings before the final save. The display changes even
            ' if that save later fails.
            If CheckBoxFilter.Checked Then mysettings.GlobalFilter = True Else mysettings.GlobalFilter = False

            Mainfm.DrawPIGrid()
            Mainfm.SetMainPageText()
            ' With the filter on, the row is saved once here, and only then does FilterDate take
            ' the picker's date part. That date reaches the database only through the save that
            ' follows.
            If CheckBoxFilter.Checked Then
                mysettings.GlobalFilter = True
                SettingsSource.EndEdit()
                SettingsTableAdapter.Update(mysettings)
                mysettings.FilterDate = DateTimePickerFilter.Value.Date
            End If

            ' Last save of all pending row edits. Its two catches decide whether the user sees the
            ' empty-file guidance or a general failure message.
            My.Settings.Save()
            Try
                SettingsSource.EndEdit()
                SettingsTableAdapter.Update(mysettings) 'Save in case changes made in preferences.
            Catch eximmid As IndexOutOfRangeException
                MessageBox.Show("The database file (LorroTec.mdb), is an empty data file." & vbCrLf & vbCrLf _
                & "Please close MTA and find a backed up data file and double click on it to load it into and start up MTA." _
                & vbCrLf & vbCrLf & "Note that the backed up datafile location will become the working directory from then on," _
                     & vbCrLf & "so if you want a particular directory to become the working directory, copy or move the" _
                     & "backed up data file to that location and then double click on it there (close MTA first.)", "No data at this location.", _
                     MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Cursor = System.Windows.Forms.Cursors.Default
                Exit Sub
            Catch eximmi As Exception
                ' Any other save failure is shown and logged. The changed values stay in the
                ' in-memory row but are not written out.
                MessageBox.Show(eximmi.Message, "The preferences could not be saved.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                AddLogOnLine(eximmi.Message & " error saving preferences. Version:" & My.Application.Info.Version.ToString, eximmi.ToString, LogCode.CodeError, 0)

            End Try
        Finally
            Me.Cursor = System.Windows.Forms.Cursors.Default

        End Try

    End Sub

    ''' <summary>
    ''' CancelEdit on the binding source drops edits not yet committed. Values already saved by
    ''' earlier Update calls, such as those in Load or btnSetDefaultFilterDate_Click, stay saved.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click 'Cancels if user presses cross
        SettingsSource.CancelEdit()
        CanClose = True
        Me.Close()
    End Sub

    Private Sub btnWarranties_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWarranties.Click
        ' Opens the warranty types editor modally. Nothing in this form depends on what that
        ' editor returns.
        Dim frmWarranty = New fmWarrantyTypes
        frmWarranty.ShowDialog()
    End Sub

    ''' <summary>
    ''' Passes the current standard and lower VAT rates to fmCategories as text with two decimals,
    ''' no leading zero and grouped digits. A rate of 20 shows as "20.00", and 0.5 shows as ".50".
    ''' </summary>
    Private Sub btnVATRates_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVATRates.Click
        Dim frmCategories = New fmCategories
        frmCategories.tbStandardVAT.Text = FormatNumber(mysettings.DefaultVATRate, 2, TriState.False, TriState.False, TriState.True).ToString
        frmCategories.tbReducedVAT.Text = FormatNumber(mysettings.LowerVATrate, 2, TriState.False, TriState.False, TriState.True).ToString
        frmCategories.ShowDialog()
    End Sub

    ''' <summary>
    ''' After confirmation, clears the buyer suggestion list kept in My.Settings. If the list is
    ''' Nothing, nothing is cleared but the success message still shows. The empty list is written
    ''' out by a later My.Settings.Save, such as the one in btnFinished_Click.
    ''' </summary>
    Private Sub btnClearBuyers_Click(sender As System.Object, e As System.EventArgs) Handles btnClearBuyers.Click
        If MessageBox.Show("Are you sure that you want to delete the suggested entries in the buyers text box?", "The buyer history will be reset.", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            Try
                If My.Settings.PIBuyerList Is Nothing Then
                Else
                    My.Settings.PIBuyerList.Clear()
                End If
                MessageBox.Show("All entries for suggested buyers have been deleted.", "Successfully cleared entries.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Error fmPref-287", MessageBoxButtons.OK, MessageBoxIcon.Error)
                AddLogOnLine(ex.Message & " pref281 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Same flow as btnClearBuyers_Click, applied to the seller suggestion list.
    ''' </summary>
    Private Sub btnClearSellers_Click(sender As System.Object, e As System.EventArgs) Handles btnClearSellers.Click
        If MessageBox.Show("Are you sure that you want to delete the suggested entries in the sellers text box?", "The seller history will be reset.", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            Try
                If My.Settings.SISellersList Is Nothing Then
                Else
                    My.Settings.SISellersList.Clear()
                End If
                MessageBox.Show("All entries for suggested sellers have been deleted.", "Successfully cleared entries.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Error fmPref-299", MessageBoxButtons.OK, MessageBoxIcon.Error)
                AddLogOnLine(ex.Message & " pref303 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Moves the working data file to a user-chosen folder. On the normal path, the folder may
    ''' already hold a data file to switch to, or the current file can be copied there. On the path
    ''' used while SwitchLocalDataFileActive is True, the folder must already hold a data file.
    ''' </summary>
    Public Sub btnChangeDataFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChangeDataFile.Click

        ' The folder dialog is set up once here, and both branches below use it.
        With FolderBrowserDialog1
            .Description = "Select a folder for the location of the LorroTec data file (LorroTec.mdb)."
            .RootFolder = Environment.SpecialFolder.Desktop
            .ShowNewFolderButton = True
        End With

        If SwitchLocalDataFileActive = False Then 'Normal operation for LorroTec.mdb file (Not read only version)
            ' Answering No ends the method before the folder dialog is opened.
            If MessageBox.Show("Please be aware that if the data file is shared by other MTA users in a shared location, e.g., a DropBox folder, then changing the location of the data file will prevent data being synchronised between users computers if they are not using the same shared data folder." & vbCrLf & vbCrLf & "Are you sure that you want to continue?", "Care required when changing data file locations!", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If

            If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' Any selected path containing either of these folder names is refused, and the
                ' location stays as it was.
                If InStr(FolderBrowserDialog1.SelectedPath, "Temporary Internet Files") > 0 Or InStr(FolderBrowserDialog1.SelectedPath, "AppData") > 0 Then
                    MessageBox.Show("It is not permitted to store an MTA data file in a temporary system directory as it may be unintentionally deleted during disk maintenance operations.", "Select another directory for the data file.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    MessageBox.Show("The location of the data file has not been changed.", "No action taken.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If

                ' A folder that already holds a data file leads to a switch to that file.
                ' Answering No offers another pick by running this handler again through
                ' PerformClick, and this call exits once that nested run returns.
                If My.Computer.FileSystem.FileExists(FolderBrowserDialog1.SelectedPath & "\LorroTec.mdb") Then
                    If MessageBox.Show("A database file already exists at " & FolderBrowserDialog1.SelectedPath & "." & vbCrLf & vbCrLf & "Would you like to load this existing MTA data file?", "The current data file will be replaced.  Are you sure?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                        If MessageBox.Show("Select an alternative location for the MTA data file." & vbCrLf & vbCrLf & "Needs to be a location with correct access permissions, e.g., Document folder.", "Location needed that does not contain an MTA data file.", MessageBoxButtons.OKCancel, MessageBoxIcon.Information) = Windows.Forms.DialogResult.OK Then
                            btnChangeDataFile.PerformClick()
                        Else
                            MessageBox.Show("The location of the data file has not been changed.", "No action taken.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Exit Sub
                        End If
                        Exit Sub
                    Else 'Change data file 
                        Try
                            If My.Computer.FileSystem.DirectoryExists(FolderBrowserDialog1.SelectedPath) Then
                                If MessageBox.Show("After changing the data file, it is recommended to check carefully that the correct data is then being displayed" & vbCrLf & vbCrLf & "Before changing the location of the MTA datafile, a backup of your current data will be stored on the MTA server.", "A necessary precaution to protect your data file.", MessageBoxButtons.OK, MessageBoxIcon.Information) = Windows.Forms.DialogResult.OK Then
                                    ' The backup name is built from the company name, the dealer
                                    ' ID and the current time. The time part is the weekday,
                                    ' day-month-year, "at", hour.minutes and AM/PM, followed by
                                    ' ".mta3". The backup is uploaded before the registry is
                                    ' changed.
                                    Dim NewBackupName As String = mysettings.CompanyName & " ID-" & mysettings.Dealer_ID.ToString & " " & Format(Now, "ddd d-MM-yyyy 'at' h.mm tt") & ".mta3"
                                    CreateBackUp(EnumIsProgramClosing.No, IsUpload.Yes, NewBackupName, True, ShowDoneWindow.Yes, True)
                                    Try 'Change the reg entry to the new folder location

                                        ' After the registry write, Me.Close runs the closing
                                        ' handlers (CanClose is True by then). The method then
                                        ' keeps running, so the confirmation still appears after
                                        ' the form has closed.
                                        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\MTA Software Solutions\LorroTec\mdbFolder", "mdbFolder", MdbFolder, Microsoft.Win32.RegistryValueKind.String)
                                        lblmdbFileLocation.Text = FolderBrowserDialog1.SelectedPath
                                        CanClose = True
                                        Me.Close()
                                        MessageBox.Show("The change of data file location has successfully been completed." & vbCrLf & vbCrLf & "MTA data will now be loaded from " & FolderBrowserDialog1.SelectedPath & "\LorroTec.mdb.", "Data file location changed.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                        SwitchLocalDataFileActive = False
                                    Catch ex As Exception
                                        ' A failure in the registry write or the close is logged.
                                        ' The full exception text is shown only on a fixed list of
                                        ' machine names.
                                        AddLogOnLine(ex.Message & " Error on changing data file location. fmPreferences-318 Version" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
                                        If My.Computer.Name = "dev-pc-1.example" Or My.Computer.Name = "dev-pc-2.example" Or My.Computer.Name = "dev-pc-3.example" Or My.Computer.Name = "dev-pc-4.example" Or My.Computer.Name = "dev-pc-5.example" Then
                                            MessageBox.Show(ex.ToString, "AE-36 Shows to MTA computers only.")
                                        End If
                                    End Try
                                Else
                                    MessageBox.Show("It is not safe to change the data file location without first creating a backed up data file to the MTA server.", "The data file location will not be changed.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    Exit Sub
                                End If
                            End If
                        Catch ex As Exception
                            ' Any other failure on this path is shown, logged and handed to
                            ' fm1.CloseDownDueToTempDataFileUsage.
                            MessageBox.Show(ex.Message, "Error copying LorroTec.mdb file to new location at " & FolderBrowserDialog1.SelectedPath & ".", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            AddLogOnLine(ex.Message & " fm1-7757 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
                            fm1.CloseDownDueToTempDataFileUsage()
                        End Try
                    End If

                Else
                    Try

                        ' This is the branch for a folder with no data file. If the user agrees,
                        ' the current file is copied there; Cancel or No ends the method with no
                        ' change.
                        If My.Computer.FileSystem.FileExists(FolderBrowserDialog1.SelectedPath & "\LorroTec.mdb") = False Then
                            If MessageBox.Show("There is no data file (LorroTec.mdb) in the selected folder." & vbCrLf & vbCrLf & "You need to copy your current data to this location." & vbCrLf & vbCrLf & "Would you like to do this now?", "No data file (LorroTec.mdb) at the selected location.", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then
                                Try
                                    ' Overwrite is False, so the copy fails if a LorroTec.mdb
                                    ' already exists at the destination. The source is the full
                                    ' path shown in lblmdbFileLocation.
                                    My.Computer.FileSystem.CopyFile(lblmdbFileLocation.Text, FolderBrowserDialog1.SelectedPath & "\LorroTec.mdb", False)
                                    MessageBox.Show("The data file has been copied over to the new location.", "Succcessful copy made.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    ' After a successful copy, the label holds the new full file
                                    ' path and the registry points at the new folder.
                                    lblmdbFileLocation.Text = FolderBrowserDialog1.SelectedPath & "\LorroTec.mdb"
                                    Try 'Change the reg entry to the new folder location
                                        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\MTA Software Solutions\LorroTec\mdbFolder", "mdbFolder", FolderBrowserDialog1.SelectedPath, Microsoft.Win32.RegistryValueKind.String)
                                    Catch ex As Exception
                                        AddLogOnLine(ex.Message & " fm-pref 281 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
                                    End Try
                                Catch ex As Exception
                                    MessageBox.Show(ex.Message, "LorroTec.mdb file copy operation failed.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                    AddLogOnLine(ex.Message & " pref351 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
                                    ' A failed copy exits before the later steps change MdbFolder,
                                    ' the registry or the loaded data.
                                    Exit Sub
                                End Try
                            Else
                                MessageBox.Show("The location of the data file has not been changed.", "No action taken.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Exit Sub
                            End If
                        End If
                    Catch ex As Exception
                        ' Errors not caught by the inner blocks are logged, and the method carries
                        ' on to the common steps below.
                        AddLogOnLine(ex.Message & " Error on changing mdbfile location. fm1-10187 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
                    End Try
                End If 'Not exists operation

            Else
                ' A cancelled folder dialog ends the method with the location unchanged.
                MessageBox.Show("The operation to change the data file location has been aborted.", "The data file location has not been changed.", MessageBoxButtons.OK, MessageBoxIcon.Information)

                Exit Sub
            End If
            ' Reached from both the existing-file path and the copy path unless an Exit Sub came
            ' first. MdbFolder becomes the chosen folder and is written to the registry again.
            MdbFolder = FolderBrowserDialog1.SelectedPath
            Try
                Try 'Change the reg entry to the new folder location
                    My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\MTA Software Solutions\LorroTec\mdbFolder", "mdbFolder", MdbFolder, Microsoft.Win32.RegistryValueKind.String)
                Catch ex As Exception
                    AddLogOnLine(ex.Message & " fm-pref 281 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
                End Try

                'clear the current computer name entry in the SettingsTable before the code attempts to upload data. 

                Try
                    ' Only a concurrency failure is caught around this save. Any other exception
                    ' skips LoadData and the redraws and goes to the outer catch.
                    mysettings.CurrentComputerName = String.Empty
                    SettingsSource.EndEdit()
                    SettingsTableAdapter.Update(mysettings) 'Save in case changes made in preferences.
                Catch ex As DBConcurrencyException

                End Try

                ' Reloads the program's data from the new location, with a password prompt
                ' requested.
                LoadData(False, False, lblmdbFileLocation.Text & "\lorrotec.mdb", PasswordRequest.ask)

                Try
                    ' Closes the first open form named SplashScreen1, if there is one. Exit For
                    ' stops the loop right after Close, because closing a form changes OpenForms
                    ' while it is being iterated.
                    For Each frm As Form In My.Application.OpenForms
                        If frm.Name = "SplashScreen1" Then
                            frm.Close()
                            Exit For
                        End If
                    Next
                Catch ex As Exception

                End Try

                Try
                    If Mainfm.dgExStock.Visible Then 'If not visible, this forces ex-stock to load first time with the latest data
                        Mainfm.DrawSIGrid(False)
                    End If

                    ' Only grids currently visible on Mainfm are redrawn, each through its own
                    ' draw method.
                    If Mainfm.dgInStock.Visible Then
                        Mainfm.DrawPIGrid()
                    End If

                Catch ex As Exception
                    AddLogOnLine(ex.Message & " fm-pref 302 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
                End Try 'This forces ScreenGrid To Load.
            Catch ex As Exception
                AddLogOnLine(ex.Message & " fmpref-f306 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
            End Try


        Else 'This is the else for the normal operation. It is now the read only db version of MTA

            ' This path runs while SwitchLocalDataFileActive is True. It shows no shared-folder
            ' warning and does no temp-folder check, and it accepts only a folder that already
            ' contains a data file.
            If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then


                If My.Computer.FileSystem.FileExists(FolderBrowserDialog1.SelectedPath & "\LorroTec.mdb") Then
                    Try
                        ' Same backup-then-switch order as the normal path. Here the registry gets
                        ' the selected folder directly, and the form closes before the label and
                        ' the confirmation are updated.
                        If MessageBox.Show("Before changing the location of the MTA datafile, a backup of your current data will be stored on the MTA server.", "A necessary precaution to protect your data file.", MessageBoxButtons.OK, MessageBoxIcon.Information) = Windows.Forms.DialogResult.OK Then
                            Dim NewBackupName As String = mysettings.CompanyName & " ID-" & mysettings.Dealer_ID.ToString & " " & Format(Now, "ddd d-MM-yyyy 'at' h.mm tt") & ".mta3"
                            CreateBackUp(EnumIsProgramClosing.No, IsUpload.Yes, NewBackupName, True, ShowDoneWindow.Yes, True)
                            Try 'Change the reg entry to the new folder location

                                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\MTA Software Solutions\LorroTec\mdbFolder", "mdbFolder", FolderBrowserDialog1.SelectedPath, Microsoft.Win32.RegistryValueKind.String)
                                CanClose = True
                                Me.Close()
                                lblmdbFileLocation.Text = FolderBrowserDialog1.SelectedPath
                                MessageBox.Show("The change of data file location has successfully been completed." & vbCrLf & vbCrLf & "MTA data will now be loaded from " & FolderBrowserDialog1.SelectedPath & "\LorroTec.mdb.", "Data file location changed.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Catch ex As Exception
                                AddLogOnLine(ex.Message & " Error on changing data file location. fmPreferences-318 Version" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
                                If My.Computer.Name = "dev-pc-1.example" Or My.Computer.Name = "dev-pc-2.example" Or My.Computer.Name = "dev-pc-3.example" Or My.Computer.Name = "dev-pc-4.example" Or My.Computer.Name = "dev-pc-5.example" Then
                                    MessageBox.Show(ex.ToString, "AE-36 Shows to MTA computers only.")
                                End If
                            End Try
                        Else
                            MessageBox.Show("It is not safe to change the data file location without first creating a backed up data file to the MTA server.", "The data file location will not be changed.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Exit Sub
                        End If

                    Catch ex As Exception
                        ' A failure anywhere in the switch is shown, logged and handed to
                        ' fm1.CloseDownDueToTempDataFileUsage, as on the normal path.
                        MessageBox.Show(ex.Message, "Error copying LorroTec.mdb file to new location at " & FolderBrowserDialog1.SelectedPath & ".", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        AddLogOnLine(ex.Message & " fm1-7757 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
                        fm1.CloseDownDueToTempDataFileUsage()
                    End Try

                Else
                    ' With no data file in the chosen folder, the user is told, any splash screen
                    ' is closed and the method ends with nothing changed.
                    MessageBox.Show("There is no data file (LorroTec.mdb) in the selected folder.", "The switch data file operation will now be aborted.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Try 'Close the splash screen when shutting down due to a read-only database issue.
                        For Each frm As Form In My.Application.OpenForms
                            If frm.Name = "SplashScreen1" Then
                                frm.Close()
                                Exit For
                            End If
                        Next
                    Catch ex As Exception
                        AddLogOnLine(ex.Message & " Error on change data file.  fmPreferences-452 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
                    End Try
                    Exit Sub
                End If
            Else
                MessageBox.Show("The operation to change the data file location has been aborted.", "The data file location has not been changed.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' MdbFolder is updated before the reload, so code reading it during LoadData sees the
            ' new folder.
            MdbFolder = FolderBrowserDialog1.SelectedPath
            Try
                'Change the reg entry to the new folder location Done at program closure.
                Try  'clear the current computer name entry in the SettingsTable before the code attempts to upload data.
                    mysettings.CurrentComputerName = String.Empty
                    SettingsSource.EndEdit()
                    SettingsTableAdapter.Update(mysettings) 'Save in case changes made in preferences.
                Catch ex As Exception
                    ' A failed save of the cleared computer name is logged, and the reload still
                    ' goes ahead.
                    AddLogOnLine(ex.Message & " Error setting computer name to nil on data file change. Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
                End Try

                LoadData(False, False, FolderBrowserDialog1.SelectedPath & "\lorrotec.mdb", PasswordRequest.ask)  ' Re-load the data with the reset now altered.
                SwitchLocalDataFileActive = False 'False = the new data file is an altered data file but not a backup. Needs to be reset to the correct data file.

                Try
                    ' This path redraws through the default fm1 instance rather than through the
                    ' Mainfm field.
                    If fm1.dgExStock.Visible Then 'If not visible, this forces ex-stock to load first time with the latest data
                        fm1.DrawSIGrid(False)
                    End If

                    If fm1.dgInStock.Visible Then
                        fm1.DrawPIGrid()
                    End If

                Catch ex As Exception
                    AddLogOnLine(ex.Message & " fm-pref 302 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
                Finally
                    ' Inside Finally, so the splash screen is closed whether or not the redraw
                    ' succeeded.
                    Try 'Close the splash screen when shutting down due to a read-only database issue.
                        For Each frm As Form In My.Application.OpenForms
                            If frm.Name = "SplashScreen1" Then
                                frm.Close()
                                Exit For
                            End If
                        Next
                    Catch ex As Exception
                        AddLogOnLine(ex.Message & " Error on change data file.  fmPreferences-497 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
                    End Try
                End Try 'This forces ScreenGrid To Load.
            Catch ex As Exception
                ' Errors from the reload itself are logged, and the method ends with the new
                ' MdbFolder already set.
                AddLogOnLine(ex.Message & " fmpref-f306 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
            End Try

        End If


    End Sub

    ''' <summary>
    ''' Each default button fills one footer box with standard wording and selects that footer's Yes
    ''' button. Nothing is saved until Finished is pressed.
    ''' </summary>
    Private Sub btnPI1Default_Click(sender As System.Object, e As System.EventArgs) Handles btnPI1Default.Click
        tbPurchaseInvoiceBottomLineOne.Text = "The Consumer Protection from Unfair Trading Regulations, 2008.  We have been unable to confirm the mileage recorded on this vehicle's odometer and therefore it must be considered incorrect."
        rdbtnPIYesTD.Checked = True
        rdbtnPINoTD.Checked = False
    End Sub
    ''' <summary>
    ''' Default for the second purchase footer, using the deposit and title wording.
    ''' </summary>
    Private Sub btnPI2Default_Click(sender As System.Object, e As System.EventArgs) Handles btnPI2Default.Click
        tbPurchaseInvoiceBottomLineTwo.Text = "Deposits are non-refundable.  Title to the purchased vehicle does not pass from the seller until cheques are cleared through the bank."
        rdbtnPIYesCondition.Checked = True
        rdbtnPINoCondition.Checked = False
    End Sub
    ''' <summary>
    ''' Default for the first sales footer, using the same regulation wording as the first purchase
    ''' footer.
    ''' </summary>
    Private Sub btnSI1Default_Click(sender As System.Object, e As System.EventArgs) Handles btnSI1Default.Click
        tbSalesInvoiceBottomLineOne.Text = "The Consumer Protection from Unfair Trading Regulations, 2008.  We have been unable to confirm the mileage recorded on this vehicle's odometer and therefore it must be considered incorrect."
        rdbtnSIYesTD.Checked = True
        rdbtnSINoTD.Checked = False
    End Sub
    Private Sub btnSI2Default_Click(sender As System.Object, e As System.EventArgs) Handles btnSI2Default.Click
        tbSalesInvoiceBottomLineTwo.Text = "Deposits are non-refundable.  Title to the purchased vehicle does not pass from the seller until cheques are cleared through the bank."
        rdbtnSIYesCondition.Checked = True
        rdbtnSINoCondition.Checked = False
    End Sub

    ''' <summary>
    ''' Instead of showing a popup, each tooltip's text is copied into the status bar and the popup
    ''' is cancelled.
    ''' </summary>
    Private Sub ToolTip1_Popup(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PopupEventArgs) Handles ToolTip1.Popup
        ToolStripStatusLabel1.Text = Me.ToolTip1.GetToolTip(e.AssociatedControl)
        e.Cancel = True
    End Sub

    ''' <summary>
    ''' One handler serves all four default buttons and passes the button whose Enabled state
    ''' changed to EnableBorderOnButton.
    ''' </summary>
    Private Sub btnPI1Default_EnabledChanged(sender As System.Object, e As System.EventArgs) Handles btnPI2Default.EnabledChanged, _
        btnPI1Default.EnabledChanged, btnSI2Default.EnabledChanged, btnSI1Default.EnabledChanged
        EnableBorderOnButton(sender)
    End Sub

    ''' <summary>
    ''' One pair of hover handlers serves all the action buttons, and the four default buttons have
    ''' a pair of their own below.
    ''' </summary>
    Private Sub btnWarranties_MouseEnter(sender As System.Object, e As System.EventArgs) Handles btnWarranties.MouseEnter, _
        btnVATRates.MouseEnter, btnChangeDataFile.MouseEnter, btnClearBuyers.MouseEnter, btnSetDefaultFilterDate.MouseEnter, _
        btnClearSellers.MouseEnter
        EnterButton(sender)
    End Sub

    Private Sub btnWarranties_MouseLeave(sender As System.Object, e As System.EventArgs) Handles btnWarranties.MouseLeave, _
        btnVATRates.MouseLeave, btnChangeDataFile.MouseLeave, btnClearBuyers.MouseLeave, btnSetDefaultFilterDate.MouseLeave, _
        btnClearSellers.MouseLeave
        LeaveButton(sender)
    End Sub

    Private Sub btnPI1Default_MouseEnter(sender As System.Object, e As System.EventArgs) Handles btnPI2Default.MouseEnter, _
        btnPI1Default.MouseEnter, btnSI2Default.MouseEnter, btnSI1Default.MouseEnter
        EnterButton(sender)
    End Sub

    Private Sub btnPI1Default_MouseLeave(sender As System.Object, e As System.EventArgs) Handles btnPI2Default.MouseLeave, _
        btnPI1Default.MouseLeave, btnSI1Default.MouseLeave, btnSI2Default.MouseLeave
        LeaveButton(sender)
    End Sub

    ''' <summary>
    ''' Finished uses the green hover helpers and Cancel uses the red ones.
    ''' </summary>
    Private Sub btnFinished_MouseEnter(sender As Object, e As System.EventArgs) Handles btnFinished.MouseEnter
        EnterGreenButton(sender)

    End Sub

    Private Sub btnFinished_MouseLeave(sender As Object, e As System.EventArgs) Handles btnFinished.MouseLeave
        LeaveGreenButton(sender)
    End Sub

    Private Sub btnCancel_MouseEnter(sender As Object, e As System.EventArgs) Handles btnCancel.MouseEnter
        EnterRedButton(sender)
    End Sub

    Private Sub btnCancel_MouseLeave(sender As Object, e As System.EventArgs) Handles btnCancel.MouseLeave
        LeaveRedButton(sender)
    End Sub

    Private Sub tbStandardVAT_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.KeyChar = (IsDigitOnlyChar(e.KeyChar))
    End Sub

    ''' <summary>
    ''' The footer box is cleared only when No is checked while it has focus, which is how a user
    ''' click is told apart. Checks made in code during Load do not have focus and keep the text.
    ''' </summary>
    Private Sub rdbtnPINoTD_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rdbtnPINoTD.CheckedChanged
        If rdbtnPINoTD.Checked And rdbtnPINoTD.Focused Then
            tbPurchaseInvoiceBottomLineOne.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Same focus test for the second purchase footer's No button.
    ''' </summary>
    Private Sub rdbtnPINoCondition_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rdbtnPINoCondition.CheckedChanged
        If rdbtnPINoCondition.Checked And rdbtnPINoCondition.Focused Then
            tbPurchaseInvoiceBottomLineTwo.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Same focus test for the first sales footer's No button.
    ''' </summary>
    Private Sub rdbtnSINoTD_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rdbtnSINoTD.CheckedChanged
        If rdbtnSINoTD.Checked And rdbtnSINoTD.Focused Then
            tbSalesInvoiceBottomLineOne.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Same focus test for the second sales footer's No button.
    ''' </summary>
    Private Sub rdbtnSINoCondition_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rdbtnSINoCondition.CheckedChanged
        If rdbtnSINoCondition.Checked And rdbtnSINoCondition.Focused Then
            tbSalesInvoiceBottomLineTwo.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Each typed character is replaced by whatever IsDigitOnlyChar returns for it.
    ''' </summary>
    Private Sub tbTimeOut_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles tbTimeOut.KeyPress
        e.KeyChar = (IsDigitOnlyChar(e.KeyChar))
    End Sub

    ''' <summary>
    ''' Cancels the close whenever CanClose is False, and allows it otherwise.
    ''' </summary>
    Private Sub fmPreferences_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If CanClose = False Then
            e.Cancel = True
        Else
            e.Cancel = False
        End If
    End Sub

    Private Sub tbTimeOut_Leave(sender As Object, e As System.EventArgs) Handles tbTimeOut.Leave
        ' OrElse short-circuits, so CInt runs only on numeric text. The range test uses the
        ' rounded value, but CDbl stores the unrounded one. For example, "0.6" rounds to 1 and
        ' passes, so 0.6 is stored, while "0.4" rounds to 0 and is rejected.
        If Not IsNumeric(tbTimeOut.Text) OrElse CInt(tbTimeOut.Text) > 60 OrElse CInt(tbTimeOut.Text) <= 0 Then
            ' Invalid text is cleared and focus goes back to the box, and the value already in the
            ' row is kept.
            MessageBox.Show("The timer needs to be set above zero and up to 60 minutes.", "Time out period needs to be set.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            tbTimeOut.Clear()
            ActiveControl = tbTimeOut
        Else
            ' A valid value goes straight into the settings row. It reaches the database only
            ' through a later Update.
            mysettings.TimeOutSetting = CDbl(tbTimeOut.Text)
        End If
    End Sub

    Private Sub Button1_MouseEnter(sender As Object, e As System.EventArgs)
        EnterGreenButton(sender)
    End Sub

    Private Sub Button1_MouseLeave(sender As Object, e As System.EventArgs)
        LeaveGreenButton(sender)
    End Sub

    ''' <summary>
    ''' Only a toggle made while the checkbox is the active control writes to mysettings. The value
    ''' set in code during Load is not copied back here.
    ''' </summary>
    Private Sub CheckBoxFilter_CheckedChanged(sender As Object, e As System.EventArgs) Handles CheckBoxFilter.CheckedChanged
        If Me.ActiveControl Is CheckBoxFilter Then
            If CheckBoxFilter.Checked Then
                mysettings.GlobalFilter = True
            Else
                mysettings.GlobalFilter = False
            End If
        Else

        End If
    End Sub

    ''' <summary>
    ''' Every value change, including one made in Load, writes only the date part into the row
    ''' without saving it.
    ''' </summary>
    Private Sub DateTimePickerFilter_ValueChanged(sender As Object, e As System.EventArgs) Handles DateTimePickerFilter.ValueChanged
        mysettings.FilterDate = DateTimePickerFilter.Value.Date
    End Sub

    ''' <summary>
    ''' Runs on every close, including Cancel and a data file switch. It re-runs the header button
    ''' click of the ex-stock or cashbook view on Mainfm when that view is visible.
    ''' </summary>
    Private Sub fmPreferences_Closed(sender As Object, e As System.EventArgs) Handles Me.Closed
        If Mainfm.dgExStock.Visible Then Mainfm.btnHeaderEXStock.PerformClick()
        If Mainfm.dgCashbook.Visible Then Mainfm.btnHeaderCashbook.PerformClick()
    End Sub

    ''' <summary>
    ''' Resets the filter date to the value from GetFirstJanSixYearsAgo and saves it at once, so
    ''' Cancel does not undo this reset.
    ''' </summary>
    Private Sub btnSetDefaultFilterDate_Click(sender As Object, e As System.EventArgs) Handles btnSetDefaultFilterDate.Click
        mysettings.FilterDate = GetFirstJanSixYearsAgo()
        DateTimePickerFilter.Value = mysettings.FilterDate
        SettingsSource.EndEdit()
        SettingsTableAdapter.Update(mysettings)
    End Sub


End Class
