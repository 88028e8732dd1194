Imports System.Data.OleDb
Imports System.IO
Imports System.Math

Partial Public Class fm1
    Inherits System.Windows.Forms.Form

#Region "Public Variables"

#End Region

    ''' <summary>
    ''' Handles the header button and three menu items for the in-stock view. A Teal back colour on
    ''' the header button marks the view already showing, so a repeat click returns at once. Both
    ''' grids are hidden while DrawPIGrid rebuilds the data. dgInStock is shown again at the end,
    ''' and also from the Catch, so a failure during the redraw does not leave the grid hidden or
    ''' the wait cursor on.
    ''' </summary>
    Private Sub btnInStock_Click(sender As Object, e As EventArgs) Handles btnHeaderInStock.Click, MainMenuInStockVehicles.Click, tsmiInStock.Click, tsmiInStock2.Click
        Try
            If btnHeaderInStock.BackColor = Color.Teal Then Exit Sub
            ButtonState = ToolButtonState.InStock
            Cursor = Cursors.WaitCursor

            dgInStock.Hide()
            dgExStock.Hide()

            DrawPIGrid()
            SetButtonColour(btnHeaderInStock)
            ' CheckFirstUse is set before SetMainPageText and SetVisibilities run, so those calls
            ' see the not-first-use state.
            CheckFirstUse = IsFirstUse.NotFirstUse
            SetMainPageText()
            SetVisibilities(dgInStock)
            SetMenu(MainMenuInStockVehicles)
            dgInStock.Show()
            dgInStock.Focus()
            Cursor = Cursors.Default
        Catch ex As Exception
            dgInStock.Show()
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' CellFormatting fires for each cell as it is painted. Only NI dealers get the tooltip, and
    ''' only on column 0, the stock number column. The red colour the tooltip describes is not
    ''' applied here.
    ''' </summary>
    Private Sub dgExStock_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles dgExStock.CellFormatting
        If mysettings.NIDealer = True Then
            If e.ColumnIndex = 0 Then dgExStock.Rows(e.RowIndex).Cells(e.ColumnIndex).ToolTipText = "Red stock numbers indicate a vehicle that used the VAT Payment Scheme."
        End If
    End Sub

    ''' <summary>
    ''' Switches to the ex-stock view unless its header button is already Teal. The window title
    ''' starts with "NI " or "GB " from mysettings.NIDealer, then the text from SetExStockTitle for
    ''' the total days in stock. When GlobalFilter is on, the filter date in short date form is
    ''' added, for example "NI &lt;title&gt;  EX-STOCK LIST FILTERED FROM &lt;date&gt;.".
    ''' </summary>
    Public Sub btnEXStock_Click(sender As Object, e As EventArgs) Handles btnHeaderEXStock.Click, MainMenuExStockVehicles.Click, tsmiExStock.Click, tsmiExStock2.Click
        If btnHeaderEXStock.BackColor = Color.Teal Then Exit Sub
        Cursor = Cursors.WaitCursor
        ButtonState = ToolButtonState.ExStock
        SetButtonColour(btnHeaderEXStock)
        SetVisibilities(dgExStock)
        ' The grid is drawn after SetVisibilities has switched the visible panel to dgExStock.
        DrawSIGrid(False)
        SetMenu(MainMenuExStockVehicles)
        If mysettings.NIDealer = True Then
            If mysettings.GlobalFilter Then
                Text = "NI " & SetExStockTitle(GetTotalDaysInStock()) & "  EX-STOCK LIST FILTERED FROM " & FormatDateTime(mysettings.FilterDate, DateFormat.ShortDate) & "."
            Else
                Text = "NI " & SetExStockTitle(GetTotalDaysInStock())
            End If
        Else
            If mysettings.GlobalFilter Then
                Text = "GB " & SetExStockTitle(GetTotalDaysInStock()) & "  EX-STOCK LIST FILTERED FROM " & FormatDateTime(mysettings.FilterDate, DateFormat.ShortDate) & "."
            Else
                Text = "GB " & SetExStockTitle(GetTotalDaysInStock())
            End If
        End If
        Cursor = Cursors.Default
        ' Focus is only requested when the grid can take it, so a hidden or disabled grid is left
        ' alone.
        If dgExStock.CanFocus Then dgExStock.Focus()
    End Sub

    ''' <summary>
    ''' Switches to the sale-or-return view. The title reports SorSource.Count, which is read before
    ''' DrawSorGrid runs. The dealer prefix (NI or GB) and the company name come from mysettings.
    ''' </summary>
    Private Sub btnSorStock_Click(sender As Object, e As EventArgs) Handles btnHeaderSorStock.Click, MainMenuSORVehicles.Click, tsmiViewSor.Click, tsmiViewSor2.Click
        If btnHeaderSorStock.BackColor = Color.Teal Then Exit Sub
        SetButtonColour(btnHeaderSorStock)
        ButtonState = ToolButtonState.SorStock
        SetButtonColour(btnHeaderSorStock)
        If mysettings.NIDealer = True Then
            If mysettings Is Nothing Then
                Text = "NI Dealer.  Motor Traders Assistant, Version " & My.Application.Info.Version.ToString & ". Sale or Return Vehicles currently in stock :" & " " & SorSource.Count.ToString
            Else
                Text = "NI Dealer. " & mysettings.CompanyName & " using Motor Traders Assistant, Version " & My.Application.Info.Version.ToString & ". Sale or Return Vehicles currently in stock :" & " " & SorSource.Count.ToString
            End If
        Else
            If mysettings Is Nothing Then
                Text = "GB Dealer.  Motor Traders Assistant, Version " & My.Application.Info.Version.ToString & ". Sale or Return Vehicles currently in stock :" & " " & SorSource.Count.ToString
            Else
                Text = "GB Dealer. " & mysettings.CompanyName & " using Motor Traders Assistant, Version " & My.Application.Info.Version.ToString & ". Sale or Return Vehicles currently in stock :" & " " & SorSource.Count.ToString
            End If
        End If

        DrawSorGrid()
        SetVisibilities(dgSorStock)
        SetMenu(MainMenuSORVehicles)
        dgSorStock.Focus()
    End Sub

    ''' <summary>
    ''' Calls the application's shutdown handler directly with empty arguments. The wait cursor
    ''' stays on while the application closes.
    ''' </summary>
    Public Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnHeaderExit.Click
        Cursor = Cursors.WaitCursor
        My.Application.MyApplication_Shutdown(Nothing, Nothing)
    End Sub

    Private Sub btnDeleteInvoice_Click(sender As Object, e As EventArgs) Handles btnDeleteInvoice.Click
        ' dgCashbook takes focus before the shared delete handler is reused with empty arguments.
        dgCashbook.Focus()
        MTAiDeleteInvoice_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Adding a cashbook payment needs dealer settings, and stops when CheckCBPasswordIsSet returns
    ''' True. It then switches to the cashbook view and starts a new invoice in the category of the
    ''' current dgCategories row, so that grid must have a current row.
    ''' </summary>
    Private Sub btnEnterCashbookPayment_Click(sender As Object, e As EventArgs) Handles btnEnterCashbookPayment.Click
        If mysettings Is Nothing Then
            MessageBox.Show("The dealer settings need to be set before entries may be made into the Cashbook.", "Unable to continue without dealer details.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        If CheckCBPasswordIsSet() Then Exit Sub
        Call btnCashbook_Click(sender, e)
        ' AddInvoice is given the category text, 0 and Nothing as its other arguments.
        AddInvoice(dgCategories.CurrentRow.Cells("Category").Value.ToString, 0, Nothing)
    End Sub

    ''' <summary>
    ''' Prints the categories by checking the radio button and calling its CheckedChanged handler
    ''' directly. It then unchecks the button, so the report choice is left cleared afterwards.
    ''' </summary>
    Private Sub btnPrintCategories_Click(sender As Object, e As EventArgs) Handles btnPrintCategories.Click
        radbtnCategories.Checked = True
        Call radbtnCategories_CheckedChanged(Nothing, Nothing)
        radbtnCategories.Checked = False
    End Sub

    ''' <summary>
    ''' Runs when the ex-stock header button changes colour. When the button stops being Teal,
    ''' meaning the view is being left, the ExStockNumber of the current SISource row is stored in
    ''' CurrentExStockNumber. An empty source or a null current row stores nothing. Errors are shown
    ''' to the user and logged.
    ''' </summary>
    Private Sub btnEXStock_BackColorChanged(sender As Object, e As EventArgs) Handles btnHeaderEXStock.BackColorChanged
        Try
            If btnHeaderEXStock.BackColor <> Color.Teal Then
                If SISource.Count > 0 Then
                    Dim row As DataRowView = CType(SISource.Current, DataRowView)
                    If row Is Nothing Then Exit Sub
                    CurrentExStockNumber = CInt(row.Item("ExStockNumber"))
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error on Ex Stock Button colour change: fm1-7295", MessageBoxButtons.OK, MessageBoxIcon.Error)
            AddLogOnLine(ex.Message + " fm1-5383 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Clears all six cashbook filter checkboxes.
    ''' </summary>
    Private Sub UncheckAllBoxes()
        cbAllInvoices.CheckState = CheckState.Unchecked
        cbDates.CheckState = CheckState.Unchecked
        cbStockNumber.CheckState = CheckState.Unchecked
        cbContact.CheckState = CheckState.Unchecked
        cbReference.CheckState = CheckState.Unchecked
        cbCategory.CheckState = CheckState.Unchecked
    End Sub

    ''' <summary>
    ''' The method is Shared, so it reaches the labels through the default form instance
    ''' My.Forms.fm1. A count of 1 gives "One" with the singular text, and 0 gives "Zero". Any other
    ''' count is formatted with digit grouping and no decimals, for example 1234 becomes "1,234" in
    ''' a culture that groups with commas.
    ''' </summary>
    Public Shared Sub SetInvoiceCountLabel()
        If CBInvoicesSource.Count = 1 Then
            My.Forms.fm1.lblInvoiceDispayCount.Text = "One"
            My.Forms.fm1.lblInvoiceDisplayedText.Text = "Invoice displayed."
        ElseIf CBInvoicesSource.Count = 0 Then
            My.Forms.fm1.lblInvoiceDispayCount.Text = "Zero"
            My.Forms.fm1.lblInvoiceDisplayedText.Text = "Invoices displayed."
        Else
            My.Forms.fm1.lblInvoiceDispayCount.Text = FormatNumber(CBInvoicesSource.Count, 0, TriState.True, TriState.False, TriState.True)
            My.Forms.fm1.lblInvoiceDisplayedText.Text = "Invoices displayed."
        End If
    End Sub

    ''' <summary>
    ''' The three vehicle categories are hidden from view, not removed from the grid or the data. A
    ''' row whose first cell is null throws inside the Try and is skipped.
    ''' </summary>
    Private Sub DeletenNotNeededCategoriesFromCategoriesGrid()
        For Each row As DataGridViewRow In dgCategories.Rows
            Try
                If row.Cells(0).Value.ToString = "Vehicle Sales" Or row.Cells(0).Value.ToString = "Vehicle Deposits" Or row.Cells(0).Value.ToString = "Vehicle Payments Outstanding" Then
                    row.Visible = False
                End If
            Catch ex As Exception

            End Try
        Next
    End Sub

    ''' <summary>
    ''' Recalculates the stored balance of the invoice shown in grid row i. It skips road tax,
    ''' finance and warranty categories, and rows flagged ShowOnInvoice. The result is written to
    ''' the CBInvoices data row and to the grid's Balance cell. If no invoice has that number,
    ''' nothing changes.
    ''' </summary>
    Private Sub UpdateBalance(i As Integer)
        If dgCashbook.Rows(i).Cells("Category").Value.ToString = "Road Tax Supplies" Or dgCashbook.Rows(i).Cells("Category").Value.ToString = "Vehicle Finance" Or dgCashbook.Rows(i).Cells("ShowOnInvoice").Value.ToString = "True" Or dgCashbook.Rows(i).Cells("Category").Value.ToString = "Warranty Sales" Or dgCashbook.Rows(i).Cells("Category").Value.ToString = "Warranty Purchases" Then
            Exit Sub
        End If

        Dim cbRow As MTAv3DataSet.CBInvoicesRow = ds.CBInvoices.FindByInvoiceNumber(CInt(dgCashbook.Rows(i).Cells("InvoiceNumber").Value))
        If cbRow Is Nothing Then Exit Sub
        cbRow.Balance = CalculateCBInvoiceBalance(CInt(dgCashbook.Rows(i).Cells("InvoiceNumber").Value))
        dgCashbook.Rows(i).Cells("Balance").Value = cbRow.Balance
    End Sub

    ''' <summary>
    ''' Each row's InvoiceTo is compared with the first row's value, not with the row before it. A
    ''' difference returns an empty string, but only while tbContact has text. Example: with rows
    ''' "A", "A", "B" and a contact entered, the third row differs from "A" and the result is "".
    ''' With tbContact empty, the last row's value is returned. A grid with one row or none returns
    ''' "".
    ''' </summary>
    Public Function CheckInvoiceToOneAllEntries() As String
        Dim i As Integer
        Dim InvoiceTo As String = ""
        Dim PreviousInvoiceTo As String = ""
        If dgCashbook.Rows.Count > 1 Then
            For i = 0 To dgCashbook.Rows.Count - 1
                InvoiceTo = dgCashbook.Rows(i).Cells("InvoiceTo").Value.ToString
                If i = 0 Then
                    PreviousInvoiceTo = InvoiceTo
                Else
                    If PreviousInvoiceTo <> InvoiceTo And tbContact.Text <> "" Then
                        Return String.Empty
                    End If
                End If
            Next
        End If
        Return InvoiceTo
    End Function

    ''' <summary>
    ''' Fills in blank InvoiceToOrFrom names from the ID stored on the same invoice. Vehicle Finance
    ''' rows look the ID up in FinanceCompanies. Vehicle Deposits rows look it up in Contacts and
    ''' use the company name, or the person's name when the company is blank. Each repaired row is
    ''' saved on its own straight away, and IDs with no match are left blank.
    ''' </summary>
    Public Sub FixFinanceCompanyMissingOrContactMissingBug()
        Dim FCRow As MTAv3DataSet.FinanceCompaniesRow
        Dim CRow As MTAv3DataSet.ContactsRow
        For Each invRow As MTAv3DataSet.CBInvoicesRow In ds.CBInvoices
            If invRow.Category = "Vehicle Finance" Then
                If invRow.IsInvoiceToOrFromNull OrElse invRow.InvoiceToOrFrom = "" Then
                    FCRow = ds.FinanceCompanies.FindByFinanceNumber(CInt(invRow.InvoiceToOrFromID))
                    If FCRow Is Nothing = False Then
                        invRow.InvoiceToOrFrom = FCRow.CompanyName
                        CBInvoicesSource.EndEdit()
                        CBInvoicesTableAdapter.Update(invRow)
                    End If
                End If
            End If
            If invRow.Category = "Vehicle Deposits" Then
                If invRow.IsInvoiceToOrFromNull OrElse invRow.InvoiceToOrFrom = "" Then
                    CRow = ds.Contacts.FindByContactNumber(CInt(invRow.InvoiceToOrFromID))
                    If CRow Is Nothing = False Then
                        If CRow.IsCompanyNameNull OrElse CRow.CompanyName = "" Then
                            invRow.InvoiceToOrFrom = CRow.Name
                        Else
                            invRow.InvoiceToOrFrom = CRow.CompanyName
                        End If
                        CBInvoicesSource.EndEdit()
                        CBInvoicesTableAdapter.Update(invRow)
                    End If
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Runs the start-up checks in order. If CheckForUpdaterVersionLessThan2001 is true, the
    ''' updater executable is downloaded over the copy beside the application, with a 10-second
    ''' timeout. Next come the upgrade check, the authorisation download and the authorisation
    ''' check. Finally the password dialog opens modally, with the dealer ID filled in as the user
    ''' name and the cursor in the password box. A failure in either of the first two steps is
    ''' logged and does not stop the later steps.
    ''' </summary>
    Public Sub CheckHMRCPassword()
        If mysettings Is Nothing Then Exit Sub
        If CheckForUpdaterVersionLessThan2001() Then
            Try
                My.Computer.Network.DownloadFile("ftp://ftp.dealer-software.example/httpdocs/LorroTec/MTAv3Updater.exe",
                               My.Application.Info.DirectoryPath & "\MTAv3Updater.exe",
                               "updateuser", "FTP_PASSWORD_PLACEHOLDER", False, 10000, True)
            Catch ex As Exception
                AddLogOnLine(ex.Message + " Error checking for updater version.  fm1-10509  Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
            End Try
        End If
        Try
            CheckForUpgrade(False, False, True)
        Catch ex As Exception
            AddLogOnLine(ex.Message + " 7988 On load. Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try

        DownloadAuthorisationStatus(mysettings.Dealer_ID)
        CheckAuthorisations(mysettings.Dealer_ID)

        Dim fmHMRCPW As fmHMRCPassword = New fmHMRCPassword()
        With fmHMRCPW
            .tbUserName.Text = mysettings.Dealer_ID.ToString
            .ActiveControl = .tbPassword
            .ShowDialog()
        End With
    End Sub

    ''' <summary>
    ''' Any category whose VATRate is a non-zero number is marked IncludeOnVATReport. Example: "20"
    ''' sets the flag, while "0" or non-numeric text leaves the row untouched. The flag is never
    ''' cleared here. The whole CashBookCategories table is then saved.
    ''' </summary>
    Public Sub SetVATCategoriesAboveZero()
        Try
            Dim row As DataRowView = Nothing
            Dim dVatAmount As Decimal
            dVatAmount = 0
            For Each row In CategoriesSource
                If IsNumeric(row("VATRate").ToString) = True Then
                    If row("VATRate").ToString <> "" Then
                        dVatAmount = CDec(row("VATRate").ToString)
                        If dVatAmount <> CDec(0) Then
                            row("IncludeOnVATReport") = True
                        End If
                    End If
                End If
            Next
            CategoriesSource.EndEdit()
            CategoriesTableAdapter.Update(ds.CashBookCategories)
        Catch ex As Exception
            ' A missing-file error shows two messages, closes the open windows and ends the
            ' process with End. Any other error goes to ErrorDetectedRestartMTA with a restart
            ' request, then to the online log.
            If InStr(ex.Message, "Could not find file '") > 0 Then
                MessageBox.Show("The data file has been moved and needs to be at " & MdbFolder & ".", "Has a recent restore from a backed up datafile moved the data file location?", MessageBoxButtons.OK, MessageBoxIcon.Question)
                MessageBox.Show("In order to protect your data file, MTA will now close and the location of the data file needs to be changed to the original location within the MTA Settings when MTA restarts", "Contact MTA help desk if you need to.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                CloseApplicationOpenWindows()
                End
            Else
                ErrorDetectedRestartMTA(ex.Message + " fm1-6188 + Version:" & My.Application.Info.Version.ToString & vbNewLine & ex.ToString, forceRestart.restart)
                AddLogOnLine(ex.Message + " Missing datafile error. Version: " & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Deletes each sales invoice whose ExStockNumber has no PurchaseInvoice with the same
    ''' StockNumber. Any exception ends the loop silently.
    ''' </summary>
    Public Shared Sub RemoveSIsWithNoPI()
        Try
            Dim PIrow As MTAv3DataSet.PurchaseInvoiceRow
            For Each SIrow As MTAv3DataSet.SalesInvoiceRow In ds.SalesInvoice
                PIrow = ds.PurchaseInvoice.FindByStockNumber(SIrow.ExStockNumber)
                If PIrow Is Nothing Then
                    SIrow.Delete()
                    SIrow.AcceptChanges()
                    SITableAdapter.Update(SIrow)
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Walks every SORVehicles row and sets a null TradePrice or Price to 0. When Price is 0 and
    ''' TradePrice is not, the value moves across. Example: Price null and TradePrice 4500 become
    ''' Price 4500 and TradePrice 0. Only rows where that move happens are written back through
    ''' SorTableAdapter. Errors are logged without the stack trace.
    ''' </summary>
    Public Sub FixSORTradeValueIssue()
        Try
            Dim enumerator As IEnumerator = ds.SORVehicles.GetEnumerator()
            Dim row As MTAv3DataSet.SORVehiclesRow = Nothing
            While enumerator.MoveNext
                row = CType(enumerator.Current, MTAv3DataSet.SORVehiclesRow)
                If row.IsTradePriceNull Then
                    row.TradePrice = CDec(0)
                End If
                If row.IsPriceNull Then
                    row.Price = CDec(0)
                End If
                If IsNumeric(row.TradePrice.ToString) = True And row.TradePrice.ToString <> "" Then
                    If row.Price = CDec(0) And row.TradePrice <> CDec(0) Then
                        row.Price = row.TradePrice
                        row.TradePrice = CDec(0)
                        SorSource.EndEdit()
                        SorTableAdapter.Update(row)
                    End If
                End If
            End While
        Catch ex As Exception
            AddLogOnLine(ex.Message + " Error on FixSORTradeValueIssue, fm1-5775 Version:" & My.Application.Info.Version.ToString, "", LogCode.CodeError, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Calls DeleteSI for a sales invoice only when the purchase-invoice lookup for its stock
    ''' number throws. A found or missing purchase invoice causes no action, and exceptions from
    ''' DeleteSI are caught and not reported.
    ''' </summary>
    Public Sub FixOrphanSIs()
        For Each row As MTAv3DataSet.SalesInvoiceRow In ds.SalesInvoice

            Try
                Dim PIrow As MTAv3DataSet.PurchaseInvoiceRow = ds.PurchaseInvoice.FindByStockNumber(row.ExStockNumber)
            Catch ex As Exception
                Try
                    DeleteSI(row.ExStockNumber)
                Catch ex2 As Exception
                    If ex2.Message = "Deleted row information cannot be accessed through the row." Then
                    End If
                End Try
            End Try
        Next
    End Sub

    ''' <summary>
    ''' Returns False if the monthly lookup CSV cannot be downloaded; that case is not logged.
    ''' Otherwise a restore entry is logged with LogCode.Restore and the function returns True. The
    ''' subject text depends on whether the restore was local or server.
    ''' </summary>
    Private Function SendRestoreMessage(ByVal IsLocal As IsLocal, ByVal OldFileName As String, ByVal NewFileName As String) As Boolean
        If IsLocal = fm1.IsLocal.Local Then
        Else
        End If
        Try
            Dim subjectMsg As String = ""
            Dim detailMsg As String = ""
            Dim dealerMsg As String = ""
            Dim companyMsg As String = ""
            Dim versionMsg As String = ""
            If IsLocal = fm1.IsLocal.Local Then
                subjectMsg = "Local data restored."
            Else
                subjectMsg = "Server data restored."
            End If
            If mysettings IsNot Nothing Then
                dealerMsg = mysettings.Dealer_ID.ToString & vbNewLine
                companyMsg = mysettings.CompanyName
            Else
                dealerMsg = "No set."
                companyMsg = "Unknown"
            End If
            versionMsg = My.Application.Info.Version.ToString
            If versionMsg = String.Empty Then
                versionMsg = "No version available."
            Else
                versionMsg = "Version " & versionMsg
            End If

            dealerMsg = mysettings.Dealer_ID.ToString
            companyMsg = mysettings.CompanyName
            Dim DealerAddress1 As String
            If mysettings.IsAddress1Null Then
                DealerAddress1 = String.Empty
            Else
                DealerAddress1 = mysettings.Address1
            End If
            Dim DealerAddress2 As String
            If mysettings.IsAddress2Null Then
                DealerAddress2 = String.Empty
            Else
                DealerAddress2 = mysettings.Address2
            End If
            Dim DealerAddress3 As String
            If mysettings.IsAddress3Null Then
                DealerAddress3 = String.Empty
            Else
                DealerAddress3 = mysettings.Address3
            End If
            Dim DealerAddress4 As String
            If mysettings.IsAddress4Null Then
                DealerAddress4 = String.Empty
            Else
                DealerAddress4 = mysettings.Address4
            End If
            Dim DealerAddress5 As String
            If mysettings.IsAddress5Null Then
                DealerAddress5 = String.Empty
            Else
                DealerAddress5 = mysettings.Address5
            End If
            Dim DealerPostcode As String
            If mysettings.IsPostCodeNull Then
                DealerPostcode = String.Empty
            Else
                DealerPostcode = mysettings.PostCode
            End If
            Dim DealerTelephone As String
            If mysettings.IsTelephoneNull Then
                DealerTelephone = String.Empty
            Else
                DealerTelephone = mysettings.Telephone
            End If
            Dim DealerMobile As String
            If mysettings.IsMobileNull Then
                DealerMobile = String.Empty
            Else
                DealerMobile = mysettings.Mobile
            End If
            Dim DealerEmail As String
            If mysettings.IsEmailNull Then
                DealerEmail = String.Empty
            Else
                DealerEmail = mysettings.Email
            End If
            versionMsg = My.Application.Info.Version.ToString
            Dim InstallDate As Date
            Dim lastLogOnDate As Date
            If mysettings.IsLastLogOnDateNull = True Then
                lastLogOnDate = #1/1/2000#
            Else
                If My.Computer.Network.IsAvailable Then
                    lastLogOnDate = mysettings.LastLogOnDate
                End If
            End If
            If mysettings.IsInstallDateNull = True Then
                InstallDate = #1/1/2000#
            Else
                InstallDate = mysettings.InstallDate
            End If
            Dim allowedLookups As Integer
            If mysettings.IsAllowedLookupsNull = True Then
                allowedLookups = 1
            Else
                allowedLookups = mysettings.AllowedLookups
            End If
            ' The array has seven slots (0 to 6). Slots 0 to 5 receive the five address lines and
            ' the postcode in order, with an empty string for a blank part, so each part keeps a
            ' fixed position.
            Dim DealerAddressBlob(6) As String
            Dim i = 0
            Dim NewFile As String
            If DealerAddress1 <> String.Empty Then
                DealerAddressBlob(i) = DealerAddress1
            Else
                DealerAddressBlob(i) = String.Empty
            End If
            i = i + 1
            If DealerAddress2 <> String.Empty Then
                DealerAddressBlob(i) = DealerAddress2
            Else
                DealerAddressBlob(i) = String.Empty
            End If
            i = i + 1
            If DealerAddress3 <> String.Empty Then
                DealerAddressBlob(i) = DealerAddress3
            Else
                DealerAddressBlob(i) = String.Empty
            End If
            i = i + 1
            If DealerAddress4 <> String.Empty Then
                DealerAddressBlob(i) = DealerAddress4
            Else
                DealerAddressBlob(i) = String.Empty
            End If
            i = i + 1
            If DealerAddress5 <> String.Empty Then
                DealerAddressBlob(i) = DealerAddress5
            Else
                DealerAddressBlob(i) = String.Empty
            End If
            i = i + 1
            If DealerPostcode <> String.Empty Then
                DealerAddressBlob(i) = DealerPostcode
            Else
                DealerAddressBlob(i) = String.Empty
            End If

            Try
                Dim CompanyCheck = mysettings.CompanyName
                ' The file name is built as "<CompanyName> - <Dealer_ID> <GetMonthName text>
                ' <year>.csv" in the application folder. The same name is requested from the
                ' server, with a 10-second timeout, and any existing local file is overwritten.
                NewFile = My.Application.Info.DirectoryPath & "\" & mysettings.CompanyName & " - " & mysettings.Dealer_ID.ToString & " " & GetMonthName() & " " & Today.Year.ToString & ".csv"
                My.Computer.Network.DownloadFile("http://www.dealer-software.example/Lookups/" & mysettings.CompanyName & " - " & mysettings.Dealer_ID.ToString & " " & GetMonthName() & " " & Today.Year.ToString & ".csv",
                           NewFile, Nothing, Nothing, False, 10000, True)

            Catch ex As Exception
                Return False
            End Try

            ' Only NewFileName's parent folder is lowercased, so OldFileName must already be
            ' lowercase to match. Example: OldFileName "c:\data" and NewFileName "C:\Data\x.mdb"
            ' give parent "c:\data", and the shorter "Restored file is" message is used. Otherwise
            ' both the old and new locations are reported.
            If OldFileName = LCase(My.Computer.FileSystem.GetParentPath(NewFileName)) Then
                detailMsg = vbNewLine & "Restored file is " & NewFileName & vbNewLine & "Lookup count is " & FormatNumber(GlobalLookupCount, 0, TriState.False, TriState.False, TriState.True) & vbNewLine & "Version = " & versionMsg & vbNewLine & "Computer name = " & My.Computer.Name & "."
            Else
                detailMsg = vbNewLine & "Old file name was " & OldFileName & " and new file location is " & NewFileName & vbNewLine & "Lookup count is " & FormatNumber(GlobalLookupCount, 0, TriState.False, TriState.False, TriState.True) & vbNewLine & "Version = " & versionMsg & vbNewLine & "Computer name = " & My.Computer.Name & "."
            End If
            ' The detail text carries the lookup count, the version and the computer name, with
            ' the count formatted without digit grouping.
            AddLogOnLine("fm1-4079 Version:" & My.Application.Info.Version.ToString & " " & subjectMsg, detailMsg, LogCode.Restore, 0)
            Return True
        Catch ex As Exception
            AddLogOnLine(ex.Message + " fm1-4085 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
            Return False
        End Try
    End Function

End Class
