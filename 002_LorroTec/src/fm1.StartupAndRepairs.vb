' Runs the main form's startup: it loads the data file, picks a setup path from the AskUserForData
' result, and then runs a fixed series of repair routines over the shared dataset ds and the
' settings row mysettings. Most of these routines change typed rows in memory and save them
' through the matching table adapter and binding source. Repairs that read
' mysettings.DefaultVATRate must run after mysettings is set, so they sit after the settings
' checks. Some paths end the process with End, and nothing after that point runs. A grid hover
' handler at the end shows a hand cursor over valid stock numbers.
Imports System.ComponentModel
Imports System.Web.Services.Description
Imports CrystalDecisions.CrystalReports.Engine
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Serialization
Imports ZipForge

Partial Public Class fm1
    Inherits System.Windows.Forms.Form

    Private Sub InitialiseCYRODOR(filename As String)
        Cursor = Cursors.WaitCursor
        Call GetAllPurchasersPostCode()
        Dim fileAvail As String = "" 'Assume mdb not available

        ' LoadData only runs while DataLoaded is false. The splash progress bar is set to 100 here
        ' and to 50 later in startup.
        If DataLoaded = False Then
            LoadData(False, False, filename, PasswordRequest.ask)
            splashfm2.Show()
            splashfm2.Refresh()
            splashfm2.progbar.Value = 100
        End If

        Cursor = Cursors.WaitCursor

        ' A missing settings row is treated as a fresh install, and the user is asked where the
        ' data is. Otherwise the existing row is flagged DDUser and saved at once.
        If mysettings Is Nothing Then
            JustInstalled = True
            fileAvail = AskUserForData()
        Else
            UserStatus = IsNewUser.existinguser
            mysettings.DDUser = True
            SettingsTableAdapter.Update(mysettings)
            SettingsSource.EndEdit()
        End If

        ' On the HasData path the folder of the chosen LorroTec.mdb becomes MdbFolder, and the
        ' connection string is built from it. Every table except user passwords is filled from
        ' that string. DataLoaded becomes true only if every fill succeeds; on an exception the
        ' error is shown and logged, and startup carries on.
        If fileAvail = "HasData" Then
            UserStatus = IsNewUser.existinguser
            'Get path to mdb file  Could be on Y drive or locally on C Drive
            OpenFileDialog1.Filter = "LorroTec data file (LorroTec.mdb)|LorroTec.mdb"
            OpenFileDialog1.FilterIndex = 1
            If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
                Try
                    MdbFolder = My.Computer.FileSystem.GetParentPath(OpenFileDialog1.FileName)
                    My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\CYRODOR Software Solutions\LorroTec\mdbFolder", "mdbFolder", My.Application.Info.DirectoryPath)
                    ConnectionString = "Provider = Microsoft.Jet.OLEDB.4.0;Data Source=" & MdbFolder & "\LorroTec.mdb;Persist Security Info=True;Jet OLEDB:Database Password =YOUR_DB_PASSWORD"
                    OpenCYRODORDataFile(OpenFileDialog1.FileName, True)
                    FillUserPasswordsTable(My.Settings.MTADBConnectionString)
                    FillSettingsTable(ConnectionString)
                    FillPITable(ConnectionString)
                    FillSITable(ConnectionString)
                    FillCategoriesTable(ConnectionString)
                    FillCBInvoicesTable(ConnectionString)
                    FillCashbookPaymentsTable(ConnectionString)
                    FillCashbookPayments1Table(ConnectionString)
                    FillWarrantyTable(ConnectionString)
                    FillContactsTable(ConnectionString)
                    FillSorTable(ConnectionString)
                    FillFinanceCompaniesTable(ConnectionString)
                    FillNIDealerTable(ConnectionString)
                    DataLoaded = True
                Catch ex As Exception
                    Cursor = Cursors.Default
                    MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    AddLogOnLine(ex.Message & " fm1-3724 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
                End Try
            Else
                ' Cancelling the file dialog leaves no data source, so the application closes, and
                ' End stops the process here.
                MessageBox.Show("Since no data file has been selected, the program will now close.", "Unable to continue without a data file.", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                Call CloseApplicationOpenWindows()
                End

            End If

        ElseIf fileAvail = "HasBackup" Then
            UserStatus = IsNewUser.existinguser
            ' Choosing Cancel leaves the sub early and skips every later repair. Choosing OK
            ' closes the program so it can reopen when the backup file is double-clicked.
            Dim result As DialogResult = MessageBox.Show("Go to the location where the backed up data file is stored and double click on it there." & vbCrLf & vbCrLf & "Bear in mind that CYRODOR will from then on, refer to this location to get/keep the data file, so be advised that the location will need to have access permission and best not to restore from a temporary directoy.  The documents folder is recommended.", "Be advised regarding restoring a data file.", MessageBoxButtons.OKCancel, MessageBoxIcon.Information)
            If result = vbCancel Then Exit Sub

            MessageBox.Show("CYRODOR will now close and will reopen when the backed up data file is double-clicked on.", "Program closing pending a data file restoration.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Call CloseApplicationOpenWindows()
            End
        ElseIf fileAvail = "NewUser" Then
            ' The settings form is modal. The program closes only when the Settings table is still
            ' empty and the dialog did not return OK. A saved row with a non-OK result still
            ' continues.
            UserStatus = IsNewUser.newuser
            Dim f As New fmSettings
            Dim result As DialogResult = f.ShowDialog()
            If ds.Settings.Count = 0 Then
                If result <> DialogResult.OK Then
                    MessageBox.Show("Unable to continue without dealer details being entered.", "CYRODOR will need to be restarted.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Try
                        CloseApplicationOpenWindows()
                        End
                    Catch ex As Exception
                        Call CloseApplicationOpenWindows()
                        End
                    End Try
                End If
            End If
        End If
        ' On a fresh install the first Settings row is taken. An empty table is recognised by
        ' matching the exception text, and the program closes. Any other error is only logged,
        ' which leaves mysettings as Nothing.
        If mysettings Is Nothing Then 'Just installed
            Try
                mysettings = ds.Settings.Rows(0)
            Catch ex As Exception
                If InStr(ex.Message, "There is no row at position 0.") > 0 Then
                    MessageBox.Show("The dealer details have not been entered yet.", "The program will now close.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    CloseApplicationOpenWindows()
                    End
                Else
                    AddLogOnLine(ex.Message & " fm1-6133 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
                End If
            End Try
        End If

        Try
            ' The authorisation date is set to seven days after Today.
            SetAuthorisation(DateAdd(DateInterval.Day, 7, Today)) 'Reset last access to be within a week
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error updating authorisation.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            AddLogOnLine(ex.Message & " fm1-3778 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try

        ' The check for an existing session is skipped for new users.
        If UserStatus <> IsNewUser.newuser Then CheckForAlreadyUsing()

        Try
            ' The notification goes out when either flag asks for it, and IsNewUser is cleared
            ' only after it succeeds. On failure, My.Settings.NewUserNotified is set to false.
            If mysettings.IsNewUser = True Or mysettings.DDUser = False Then
                NotifyCYRODOROfNewUser()
                mysettings.IsNewUser = False
            End If
        Catch ex As Exception
            My.Settings.NewUserNotified = False
        End Try

        If SwitchLocalDataFileActive = True Then SwitchLocalDataFileActive = False

        Try
            Call DrawPIGrid()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "fm1-6574", MessageBoxButtons.OK, MessageBoxIcon.Error)
            AddLogOnLine(ex.Message & " fm1-3839 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try
        Try
            ' A sort failure is ignored on purpose so startup can continue.
            dgInStock.Sort(dgInStock.Columns(0), System.ComponentModel.ListSortDirection.Descending)
        Catch ex As Exception

        End Try

        ' The repair steps from here on read and change rows in ds, so they depend on the tables
        ' filled and mysettings set above.
        GetNewActivation(RestoredFile)

        RestrictTimeoutRange()

        Call FixAmpersandBug()

        Call FixFinanceCompanyMissingOrContactMissingBug()

        CheckVATRatePrecisions()
        Try
            NIDealerCheckForCategory()
        Catch ex As Exception

        End Try


        ' A failure here is logged with "User not notified", and no message is shown.
        Dim success As Boolean = CheckVitalCategoriesExist()
        If Not success Then AddLogOnLine("m13963 Error on CheckVitalCategoriesExist() Version:" & My.Application.Info.Version.ToString, "User not notified", LogCode.CodeError, 0)

        Try
            Fm1SetButtonsAndMenu()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "fm1-6588", MessageBoxButtons.OK, MessageBoxIcon.Error)
            AddLogOnLine(ex.Message & " fm1-3856 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try

        ' This is a second fallback in case the earlier error path left mysettings unset.
        If mysettings Is Nothing Then mysettings = ds.Settings.Rows(0)

        Call GetAllPurchasersPostCode()

        ' GB-to-NI rows must be zeroed before FixSIVATZeroForVATQ runs below. Otherwise a row
        ' still at the default rate would be marked VAT qualifying again.
        FixGBtoNIVATRates()
        'Set display filter to last 6 years           6 x 365 days + 1 x 366 days 6 years    6 x 365.25 days = every 4 years will lose a day
        '2191 = 365 x 6             2192 = 366 x 6       2191.5 = 365.25 x 6  
        'Set last day of filtering for previous year and minus 6 years to get start day
        If mysettings.IsFilterDateNull Then mysettings.FilterDate = GetFirstJanSixYearsAgo()
        ' A null GlobalFilter defaults to true, so the six-year date filter applies.
        If mysettings.IsGlobalFilterNull Then mysettings.GlobalFilter = True

        If mysettings.GlobalFilter = True Then
            ' The filter compares InvoiceDate with a short-date string. When the global filter is
            ' off, the fixed 1900 start date keeps practically every invoice visible.
            CBInvoicesSource.Filter = "InvoiceDate >= '" & FormatDateTime(mysettings.FilterDate, DateFormat.ShortDate) & "'"
        Else
            CBInvoicesSource.Filter = "InvoiceDate >= '" & FormatDateTime(#1/1/1900#, DateFormat.ShortDate) & "'"
        End If
        DtTmPkrTo.Value = Today.Date

        ' This saves the FilterDate and GlobalFilter defaults that may have been set above.
        SettingsSource.EndEdit()
        SettingsTableAdapter.Update(mysettings)

        Call FixOrphanSIs()
        ' An NI dealer with no NIDealer rows gets SetGNtoNIasZero.
        If mysettings.NIDealer Then
            If NIDealerSource.Count = 0 Then
                Call SetGNtoNIasZero()
            End If
        End If
        Call FixDateSoldBug()

        Call FixVATRateNotZeroBug()
        Call FixSORTradeValueIssue()

        ' The splash progress bar drops back to 50 while the remaining checks run.
        splashfm2.progbar.Value = 50
        splashfm2.Cursor = Cursors.WaitCursor
        CheckSellingPriceForZeroError()

        Call RemoveSIsWithNoPI()
        Call SetVATCategoriesAboveZero()

        Call FixSIVATZeroForVATQ()
        'Tempory to fix/remove Blank Purchaser_ID issue in Dev.
        Try
            Call FixPurchaserIDIssue()
        Catch ex As Exception

        End Try

        ' A failure in FixStartUp is treated as a damaged data file: a message is shown and the
        ' process ends.
        Try
            Call FixStartUp()
        Catch ex As Exception
            MessageBox.Show(ex.Message & vbCrLf & vbCrLf & "Error on data file (ref:fm1-530).  Call CYRODOR for assistance or restore from a previous backed up data file.", "Data file error!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End
        End Try

        ' The missing-categories report runs only on a fixed list of named computers, and only
        ' when ShowMissingCats is true.
        If My.Computer.Name = "workstation-1.example" Or My.Computer.Name = "workstation-2.example" Or My.Computer.Name = "workstation-3.example" Or My.Computer.Name = "workstation-4.example" Or My.Computer.Name = "workstation-5.example" Then
            If ShowMissingCats = True Then Call ShowMissingCategories()
        End If
        splashfm2.Close()
        Call DrawPIGrid()

        ' The marker file name is the company name with every invalid file-name character, plus
        ' backslash and colon, replaced by an underscore. The computer name and dealer ID follow,
        ' so "A/B Motors" gives "A_B Motors <computer> ID <id>.txt". The file is written only if
        ' it does not already exist, and it records the time, the data folder, the lookup count
        ' and the version.
        Dim s As String = My.Application.Info.DirectoryPath & "\" & String.Join("_", mysettings.CompanyName.Split(IO.Path.GetInvalidFileNameChars().Concat("\:").ToArray())) & " " & My.Computer.Name & " ID " & mysettings.Dealer_ID.ToString & ".txt"
        If My.Computer.FileSystem.FileExists(s) = False Then My.Computer.FileSystem.WriteAllText(s, Format(Now, "dddd dd/MM/yyyy 'at' h.mm tt") & " Data folder at: " & MdbFolder & ". Lookups: " & FormatNumber(GlobalLookupCount, 0, TriState.False, TriState.False, TriState.True) & " Version " & My.Application.Info.Version.ToString & vbCrLf, True)

    End Sub
    ''' <summary>
    ''' Finds purchase invoices with GBtoNI = 1 whose VATRate equals the default rate, sets their
    ''' rate to zero and marks them not VAT qualifying. With a default of 20, a row at 20 becomes 0
    ''' and a row at 5 is unchanged. Rows with a null GBtoNI are skipped. The table is saved only if
    ''' at least one row changed, and a save error is shown to the user.
    ''' </summary>
    Sub FixGBtoNIVATRates()
        Dim IsVatFixed As Boolean = False
        'Nov 2024 fix for 20% VAT rate changed to zero if it should be
        For Each ThisPI As MTAv3DataSet.PurchaseInvoiceRow In ds.PurchaseInvoice.Rows
            With ThisPI
                If .IsGBtoNINull Then Continue For
                If .GBtoNI = 1 Then
                    If .VATRate = CDec(mysettings.DefaultVATRate) Then
                        .VATQualifying = False
                        .VATRate = 0
                        IsVatFixed = True
                    End If
                End If
            End With
        Next
        Try
            If IsVatFixed Then
                Call PISource.EndEdit()
                Call PITableAdapter.Update(ds.PurchaseInvoice)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' For each sales invoice sold after the cutoff, this triggers the save button on fmSI. For
    ''' each purchase invoice, it triggers the save button on fmPI. A sales invoice with a null sale
    ''' date only produces a message. An exception from the fmPI clicks is not caught here and goes
    ''' to the caller's fatal handler.
    ''' </summary>
    Sub FixStartUp()
        For Each thisSI As MTAv3DataSet.SalesInvoiceRow In ds.SalesInvoice
            If thisSI.IsDateOfSaleNull Then
                MessageBox.Show("fix start up error on SI" & thisSI.ExStockNumber.ToString)
            Else
                If thisSI.DateOfSale > #7/1/2023# Then
                    Try
                        fmSI.btnSave.PerformClick()
                    Catch ex As Exception
                        MessageBox.Show("fix start up error on PI")
                    End Try
                End If
            End If

        Next
        For Each thisPI As MTAv3DataSet.PurchaseInvoiceRow In ds.PurchaseInvoice
            fmPI.btnSave.PerformClick()
        Next
    End Sub
    ''' <summary>
    ''' Passes the stock number of each purchase invoice dated after the cutoff to
    ''' UpdatePIinCashbook. A failure on one row is swallowed and the loop moves on. An exception
    ''' raised outside that call is caught by the outer handler, which ends the loop silently.
    ''' </summary>
    Sub FixMissingPurchaseInvoices()
        Try
            For Each thisPI As MTAv3DataSet.PurchaseInvoiceRow In ds.PurchaseInvoice
                If thisPI.DateOfPurchase > #7/1/2023# Then
                    Try
                        UpdatePIinCashbook(thisPI.StockNumber)
                    Catch ex As Exception
                    End Try
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Only cashbook rows dated on or before the cutoff and holding InvoiceToOrFromID "-1" are
    ''' repaired.
    ''' </summary>
    Sub FixPurchaserIDIssue()
        'Remove blank purchaser ids (SI)
        Me.Cursor = Cursors.AppStarting
        Dim SIStockNumber As Integer
        Dim Purchaser_Name As String

        For Each ThisCB As MTAv3DataSet.CBInvoicesRow In ds.CBInvoices
            If ThisCB.InvoiceDate > #7/1/2023# Then Continue For
            If ThisCB.InvoiceToOrFromID = "-1" Then
                SIStockNumber = ThisCB.StockNumber
                ' A cashbook row with no matching sales invoice is left unchanged.
                Dim thissi As MTAv3DataSet.SalesInvoiceRow = ds.SalesInvoice.FindByExStockNumber(SIStockNumber)
                If thissi Is Nothing Then
                    Continue For
                Else
                    ' The purchaser name falls back to the company name when Purchaser_Name is
                    ' blank.
                    If thissi.IsPurchaser_NameNull Or thissi.Purchaser_Name = "" Then Purchaser_Name = thissi.Purchaser_CompanyName Else Purchaser_Name = thissi.Purchaser_Name
                    ThisCB.InvoiceToOrFrom = Purchaser_Name
                    ' The loop does not exit on a match, so when several contacts match, the last
                    ' one's number is kept.
                    For Each ThisContact As MTAv3DataSet.ContactsRow In ds.Contacts
                        If ThisContact.Name = Purchaser_Name Or ThisContact.CompanyName = Purchaser_Name Then ThisCB.InvoiceToOrFromID = ThisContact.ContactNumber.ToString
                    Next
                    ' Each repaired row is saved on its own, and save errors are ignored.
                    Try
                        CBInvoicesSource.EndEdit()
                        CBInvoicesTableAdapter.Update(ThisCB)
                    Catch ex As Exception

                    End Try

                End If
            End If
        Next
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Repairs purchase invoices whose Supplier_ID is -1. GetContactID on the supplier company name
    ''' supplies a first value. The first contact whose name or company name matches then overwrites
    ''' it, and the row is saved. When no contact matches, the GetContactID value stays in memory
    ''' and is not saved here.
    ''' </summary>
    Sub FixMinusOnePIComtact()
        Dim Supplier_Name As String = ""
        For Each thisrow As MTAv3DataSet.PurchaseInvoiceRow In ds.PurchaseInvoice
            If thisrow.Supplier_ID = -1 Then
                If thisrow.Supplier_Name = "" Or thisrow.IsSupplier_NameNull Then
                    Supplier_Name = thisrow.Supplier_CompanyName
                Else
                    Supplier_Name = thisrow.Supplier_Name
                End If

                thisrow.Supplier_ID = GetContactID(thisrow.Supplier_CompanyName)
                For Each ThisContact As MTAv3DataSet.ContactsRow In ds.Contacts
                    If ThisContact.Name = Supplier_Name Or ThisContact.CompanyName = Supplier_Name Then
                        thisrow.Supplier_ID = ThisContact.ContactNumber
                        PISource.EndEdit()
                        PITableAdapter.Update(thisrow)
                        Exit For
                    End If
                Next
            End If

        Next
    End Sub
    ''' <summary>
    ''' For every sales invoice sold after the cutoff, calls fmSI.UpdateCashbook as an existing
    ''' invoice, passing its stock number and purchaser ID. The buyer name falls back to the company
    ''' name when Purchaser_Name is blank.
    ''' </summary>
    Sub CorrectCashBookMissingItems()
        Dim x As Decimal
        Dim Buyer As String
        For Each thisrow As MTAv3DataSet.SalesInvoiceRow In ds.SalesInvoice
            If thisrow.DateOfSale <= #7/1/2023# Then Continue For
            If thisrow.Purchaser_Name = "" Then Buyer = thisrow.Purchaser_CompanyName Else Buyer = thisrow.Purchaser_Name
            x = fmSI.AdditionalUnpaidInvoicesToCustomer(thisrow.ExStockNumber, Buyer)
            fmSI.UpdateCashbook(thisrow.ExStockNumber, thisrow.Purchaser_ID.ToString, fmSI.IsNewSI.ExistingInvoice)
        Next
    End Sub
    ''' <summary>
    ''' Marks every purchase invoice at the default VAT rate as VAT qualifying. The change stays in
    ''' memory, and no adapter update is made in this method.
    ''' </summary>
    Sub FixSIVATZeroForVATQ()
        'Make all vat qualifying PI's have VAT Rate for those who work with a VAT Rate in Settings rather than tracking by stock item
        'So that reports will filter with the correct vat rate
        For Each ThisPI As MTAv3DataSet.PurchaseInvoiceRow In ds.PurchaseInvoice
            If ThisPI.VATRate = CDec(mysettings.DefaultVATRate) Then ThisPI.VATQualifying = True
        Next
    End Sub
    ''' <summary>
    ''' Adds the "Northern Ireland revalued SIVs" cashbook category if it is missing, and saves only
    ''' that new row.
    ''' </summary>
    Sub NIDealerCheckForCategory()
        Dim CBRow As MTAv3DataSet.CashBookCategoriesRow
        CBRow = ds.CashBookCategories.FindByCategory("Northern Ireland revalued SIVs")
        If CBRow Is Nothing Then
            CBRow = ds.CashBookCategories.NewRow
            CBRow.Category = "Northern Ireland revalued SIVs"
            ' The VAT rate is stored as text with two decimals, so a default of 20 becomes
            ' "20.00".
            CBRow.VATRate = FormatNumber(mysettings.DefaultVATRate, 2, TriState.False, TriState.False, TriState.True).ToString

            CBRow.IncludeOnVATReport = True
            CBRow.IncludeOnProfitAndLoss = True

            Try
                ' A failure while adding or saving the category is only logged.
                ds.CashBookCategories.Rows.Add(CBRow)
                Call CategoriesTableAdapter.Update(CBRow)
            Catch ex As Exception
                AddLogOnLine(ex.Message & " Error adding NI Category. fm1-479 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' For each cashbook invoice whose category is missing from the categories table, copies the
    ''' name to the clipboard and shows it. The new row is never added to the table. A category
    ''' missing from several invoices is shown once per invoice.
    ''' </summary>
    Sub ShowMissingCategories()
        For Each thisrow As MTAv3DataSet.CBInvoicesRow In ds.CBInvoices
            If ds.CashBookCategories.FindByCategory(thisrow.Category) Is Nothing Then
                Try
                    Dim x As MTAv3DataSet.CashBookCategoriesRow = ds.CashBookCategories.NewRow
                    x.Category = thisrow.Category
                    Clipboard.SetText(x.Category)
                    MessageBox.Show(x.Category, "In clipboard")
                Catch ex As Exception
                    AddLogOnLine(ex.Message & " Missing categories error. Version: " & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
                End Try

            End If
        Next
    End Sub

    ''' <summary>
    ''' Shows a hand cursor only over column 2 cells holding a positive number, and the default
    ''' cursor everywhere else, including header rows.
    ''' </summary>
    Private Sub dgLookups_CellMouseEnter(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgLookups.CellMouseEnter
        If e.ColumnIndex <> 2 Or e.RowIndex < 0 Then
            dgLookups.Cursor = Cursors.Default
        Else
            Try
                ' A null cell value throws on ToString and is caught below, which gives the
                ' default cursor.
                If IsNumeric(dgLookups.Rows(e.RowIndex).Cells(2).Value.ToString) And dgLookups.Rows(e.RowIndex).Cells(2).Value.ToString <> "" Then
                    ' The parsed value is written to the shared StockNumber field before the sign
                    ' check, so a value of 0 or below still replaces it. A value of "1234" gives a
                    ' hand cursor, while "abc" leaves StockNumber unchanged.
                    StockNumber = CType(dgLookups.Rows(e.RowIndex).Cells(2).Value.ToString, Integer)
                Else
                    dgLookups.Cursor = Cursors.Default
                    Exit Sub
                End If
            Catch ex As Exception
                dgLookups.Cursor = Cursors.Default
                Exit Sub
            End Try
            If StockNumber > 0 Then
                dgLookups.Cursor = Cursors.Hand
            Else
                dgLookups.Cursor = Cursors.Default
            End If
        End If
    End Sub

End Class
