' Drives the Cashbook section of the main form and the header buttons that switch between its
' sections. Each section handler ignores a click when its header button is already Teal; otherwise
' it sets ButtonState, the button colour, the main menu, the visible panel and the window title,
' then redraws that section's grid. The Cashbook path checks the Cashbook password, keeps any
' stock number selected in a stock grid, sets the date range, recalculates every invoice balance
' and then fetches, while SetCBFilter turns the filter controls into a row filter on
' CBInvoicesSource. ConfirmDeleteInvoice picks a warning by category and payments, then removes
' the payments before handing the invoice to DeleteInvoice, which writes the deletion to the
' database. LoadInvoiceState copies one cashbook row into an invoice form and writes default
' values back into the row where fields are null.
Imports CrystalDecisions
Imports System.Windows.Forms
Imports System.ComponentModel
Imports System.Deployment.Application

Partial Public Class fm1
    Inherits System.Windows.Forms.Form


#Region "Cashbook"

    ''' <summary>
    ''' Shared, so it works on the invoice form passed in and on fm1's default instance rather than
    ''' on Me. It reads the row's fields into the form's controls. For several null fields it also
    ''' writes a default back into the row: today's date, "Vehicle Accessories", VAT False, the
    ''' settings VAT rate, a single space for Description and ShowOnInvoice False. Callers should
    ''' expect the row to be changed by loading it.
    ''' </summary>
    Public Shared Sub LoadInvoiceState(Invoicefm As fmInvoice, InvoiceRow As MTAv3DataSet.CBInvoicesRow, StockNumber As Integer)
        With Invoicefm

            Dim PIrow As MTAv3DataSet.PurchaseInvoiceRow = ds.PurchaseInvoice.FindByStockNumber(StockNumber)
            If PIrow Is Nothing Then

            End If

            .lblInvoiceNumber.Text = InvoiceRow.InvoiceNumber.ToString
            ' A row with no InvoiceToOrFrom stops here, after only the invoice number is shown.
            ' Every later control keeps whatever value it already had.
            If InvoiceRow.IsInvoiceToOrFromNull Then Exit Sub
            .tbInvoiceToOrFrom.Text = InvoiceRow.InvoiceToOrFrom

            ' A missing contact ID is looked up by contact name and stored in the row. On that
            ' path lblPaidByID is left unchanged.
            If InvoiceRow.IsInvoiceToOrFromIDNull Then
                InvoiceRow.InvoiceToOrFromID = GetContactID(InvoiceRow.InvoiceToOrFrom)
            Else
                .lblPaidByID.Text = InvoiceRow.InvoiceToOrFromID
            End If


            ' UserInvoice True is shown as the company's own invoice. The supplier is the company
            ' name and Outgoing is checked. False shows the contact as supplier and checks
            ' Incoming.
            If InvoiceRow.UserInvoice Then
                ' Purchase Invoice
                .lblSupplier.Text = mysettings.CompanyName
                .radbtnIncoming.Checked = False ' Company -> Customer - Sales Invoice
                .radbtnOutgoing.Checked = True  ' Customer -> Company = Purchase Invoice
            Else
                ' Sales Invoice
                .lblSupplier.Text = InvoiceRow.InvoiceToOrFrom
                .radbtnIncoming.Checked = True  ' Company -> Customer - Sales Invoice
                .radbtnOutgoing.Checked = False  ' Customer -> Company = Purchase Invoice
            End If

            ' A null date is filled with today, both in the row and on the picker. The stored date
            ' and the shown date therefore match.
            If InvoiceRow.IsInvoiceDateNull Then
                InvoiceRow.InvoiceDate = Today.Date
                .dttmpkrInvoiceDate.Value = Today.Date
            Else
                .dttmpkrInvoiceDate.Value = InvoiceRow.InvoiceDate.Date
            End If
            .combxCategory.Text = InvoiceRow.Category
            If InvoiceRow.IsCategoryNull Then
                InvoiceRow.Category = "Vehicle Accessories"
                .combxCategory.Text = "Vehicle Accessories"
            Else
                .combxCategory.Text = InvoiceRow.Category
            End If

            ' The ECM flag drives the export checkbox on the main form's default instance, not a
            ' control on the invoice form.
            If InvoiceRow.ECM Then
                fm1.cbExport.CheckState = CheckState.Checked
            Else
                fm1.cbExport.CheckState = CheckState.Unchecked
            End If
            If InvoiceRow.IsVATNull Then InvoiceRow.VAT = False

            If InvoiceRow.VAT Then
                .chkbxVAT.CheckState = CheckState.Checked
            Else
                .chkbxVAT.CheckState = CheckState.Unchecked
            End If

            ' A null VAT rate is filled from DefaultVATRate, which is itself first set to 20 when
            ' it is null. If reading that setting fails, the row gets 20 and the error is logged.
            ' lblVATRate is only written when the row already had a rate.
            If InvoiceRow.IsVATRateNull Then
                If mysettings.IsDefaultVATRateNull Then
                    mysettings.DefaultVATRate = 20D
                End If
                Try
                    InvoiceRow.VATRate = CDec(mysettings.DefaultVATRate)
                Catch ex As Exception
                    InvoiceRow.VATRate = CDec(20)
                    AddLogOnLine(ex.Message & "LoadInvoiceState-5770 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError)

                End Try
            Else
                ' The rate is shown with two decimals and a percent sign, so a rate of 20 appears
                ' as "20.00%".
                .lblVATRate.Text = FormatNumber(InvoiceRow.VATRate, 2, True, False, True) & "%"
            End If

            If InvoiceRow.IsReferenceNull Then
                .tbReference.Text = ""
            Else
                .tbReference.Text = InvoiceRow.Reference
            End If

            If InvoiceRow.IsDescriptionNull Then
                InvoiceRow.Description = " " ' Need a character to prevent a bug in the code that checks for existing descriptions - The bug found 28-06-2023
            Else
                .tbDescription.Text = InvoiceRow.Description
            End If
            ' When ShowOnInvoice is null the row is set to False, but the checkbox is not touched.
            ' The checkbox only follows the stored value when one already exists.
            If InvoiceRow.IsShowOnInvoiceNull Then
                InvoiceRow.ShowOnInvoice = False
            Else
                If InvoiceRow.ShowOnInvoice Then
                    .ChbxShowSI.CheckState = CheckState.Checked
                Else
                    .ChbxShowSI.CheckState = CheckState.Unchecked
                End If
            End If

            ' Amount and balance are formatted as currency with two decimals. Negative values
            ' appear in parentheses because of the fourth argument passed to FormatCurrency.
            .tbInvoiceAmount.Text = FormatCurrency(InvoiceRow.InvoiceAmount, 2, True, False, True)

            .lblBalance.Text = FormatCurrency(InvoiceRow.Balance, 2, True, False, True)

            .tbStockNumber.Text = InvoiceRow.StockNumber.ToString
            fm1.SetInvoiceCountLabel()

            ' Holding Ctrl and Shift together while the invoice loads skips
            ' SetEnablesForProtectedCategories. The controls then keep their current enabled state
            ' whatever the category is.
            If My.Computer.Keyboard.CtrlKeyDown And My.Computer.Keyboard.ShiftKeyDown Then

            Else
                .SetEnablesForProtectedCategories(.combxCategory.Text)
            End If

            ' Runs last, once the balance and invoice number are final, so the paid labels reflect
            ' the loaded row.
            .SetPaidLabelsDisplay(InvoiceRow.Balance, InvoiceRow.InvoiceNumber)
        End With

    End Sub

    ''' <summary>
    ''' Marks the cashbook row as deleted and pushes that single row through CBInvoicesTableAdapter,
    ''' then recolours the grid. Payments are not removed here. ConfirmDeleteInvoice calls
    ''' DeletePaymentsOnInvoice first where payments exist.
    ''' </summary>
    Public Sub DeleteInvoice(InvoiceNumber As Integer) ' Deletes Invoice from the database 
        Try
            ' A False result from CheckAuthorisations for the dealer ends the method before
            ' anything is deleted.
            If CheckAuthorisations(mysettings.Dealer_ID) = False Then
                Exit Sub
            End If
        Catch ex As Exception
            AddLogOnLine(ex.Message & " Error on CheckAuthorisations fm1-6010" & " Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError)
        End Try
        Try
            ' Comparing an Integer with Nothing tests for 0, so invoice number 0 deletes nothing.
            If InvoiceNumber = Nothing Then
                Exit Sub
            Else
                Dim CBIRow As MTAv3DataSet.CBInvoicesRow = ds.CBInvoices.FindByInvoiceNumber(InvoiceNumber)

                ' When no row has this number, only the payments recorded against the number are
                ' deleted. The method then returns without touching the grid.
                If CBIRow Is Nothing Then
                    DeletePaymentsOnInvoice(InvoiceNumber)
                    Exit Sub
                Else
                    CBIRow.Delete()
                    ' Delete on a row that was never saved detaches it instead of marking it
                    ' Deleted. This line handles any row whose state is not Deleted after the
                    ' call.
                    If CBIRow.RowState <> DataRowState.Deleted Then CBIRow.AcceptChanges()

                    ' Ending the binding-source edit first keeps a pending grid edit from being
                    ' left open when the adapter writes the row.
                    CBInvoicesSource.EndEdit()
                    CBInvoicesTableAdapter.Update(CBIRow)
                    ColourCashGrid()
                End If
            End If
        Catch ex As Exception
            AddLogOnLine(ex.Message & " Error on DeleteInvoice() + fm1-5763. Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the wait cursor, then looks the invoice up again so a row that is already gone does
    ''' nothing. Rows in the categories listed below get a longer warning with Yes, No and Cancel.
    ''' Other rows get a plain Yes or No question whose wording depends on whether payments exist
    ''' and whether the amount is negative. On Yes, payments are deleted before the invoice.
    ''' </summary>
    Public Sub ConfirmDeleteInvoice(InvoiceNumber As Integer)
        Me.Cursor = Cursors.WaitCursor
        dgCashbook.Focus() ' This allows the user to move down the Cashbook list with the cursor keys after a Purchase Invoice has been deleted. (The selected row moves down one row)

        Dim FoundCBI As DataRow = ds.CBInvoices.FindByInvoiceNumber(InvoiceNumber) ' Check that the record is still in the cashbook -  has not already been deleted.
        If FoundCBI IsNot Nothing Then

            ' Read Invoice details into variables
            If FoundCBI("Category").ToString = "Vehicle Purchases" Or FoundCBI("Category").ToString = "Vehicle Deposits" Or FoundCBI("Category").ToString = "Vehicle Payments Outstanding" Or FoundCBI("Category").ToString = "Credit Note" Or FoundCBI("Category").ToString = "Road Tax Supplies" Or FoundCBI("Category").ToString = "Road Tax Purchases" Or FoundCBI("Category").ToString = "Vehicle Finance" Or FoundCBI("Category").ToString = "Warranty Purchases" Or FoundCBI("Category").ToString = "Warranty Sales" Then
                ' For these listed categories, the invoice and its payments are deleted only on
                ' Yes. This path then redraws the grid with the current filter controls, so the
                ' deleted row drops out of view.
                If PaymentsExist(InvoiceNumber) Then
                    If MessageBox.Show("Are you sure that you want to PERMANENTLY delete the invoice for " & FoundCBI("InvoiceToOrFrom").ToString & " And all payments made on this invoice?" & vbCrLf & vbCrLf & "Be advised that this Cashbook invoice was generated automatically And should Not normally be deleted manually from the Cashbook. To delete this invoice it Is recommended that you delete the vehicle purchase invoice after which this Cashbook invoice will also be automatically deleted." & vbCrLf & vbCrLf & "Do you still want to delete this Cashbook invoice manually now?", "Confirmation required.", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                        DeletePaymentsOnInvoice(InvoiceNumber)
                        DeleteInvoice(InvoiceNumber)
                        SetInvoiceCountLabel()
                        DrawCBGrid(DtTmPkrFrom.Value.Date, DtTmPkrTo.Value.Date, tbStockNumber.Text, combCategory.Text, tbReference.Text, tbDescription.Text, tbContact.Text, radbtnPaid.Checked, radbtnIncoming.Checked, radbtnBothInOut.Checked, radbtnBothPaidUnpaid.Checked, cbExport.Checked, mysettings.GlobalFilter)
                    Else
                        Me.Cursor = Cursors.Default
                        Exit Sub
                    End If
                Else
                    ' With no payments, only the invoice row is deleted. No and Cancel both leave
                    ' everything unchanged.
                    If MessageBox.Show("Are you sure that you want to PERMANENTLY delete the invoice for " & FoundCBI("InvoiceToOrFrom").ToString & "?" & vbCrLf & vbCrLf & "Be advised that this Cashbook invoice was generated automatically And should Not normally be deleted manually from the Cashbook. To delete this invoice it Is recommended that you delete the vehicle purchase invoice after which this Cashbook invoice will also be automatically deleted." & vbCrLf & vbCrLf & "Do you still want to delete this Cashbook invoice manually now?", "Confirmation required.", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                        DeleteInvoice(InvoiceNumber)
                        SetInvoiceCountLabel()
                        Me.Cursor = Cursors.Default
                        Exit Sub
                    Else
                        Me.Cursor = Cursors.Default
                        Exit Sub
                    End If
                End If
            Else
                If PaymentsExist(InvoiceNumber) Then
                    ' With payments present, a blank or non-numeric InvoiceAmount deletes nothing
                    ' and just resets the cursor.
                    If IsNumeric(FoundCBI("InvoiceAmount").ToString) And FoundCBI("InvoiceAmount").ToString <> "" Then
                        ' A negative amount is worded as a credit note. For example, -150 asks
                        ' about deleting "the credit note", while 150 asks about "the invoice Or
                        ' credit note".
                        If CDec(FoundCBI("InvoiceAmount")) < 0 Then
                            If MessageBox.Show("Are you sure that you want to PERMANENTLY delete the credit note for " & FoundCBI("InvoiceToOrFrom").ToString & " And all payments made on this credit note?", "Confirmation required.", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                                DeletePaymentsOnInvoice(InvoiceNumber)
                                DeleteInvoice(InvoiceNumber)
                                SetInvoiceCountLabel()
                            Else
                                Me.Cursor = Cursors.Default
                                Exit Sub
                            End If
                        Else
                            If MessageBox.Show("Are you sure that you want to PERMANENTLY delete the invoice Or credit note for " & FoundCBI("InvoiceToOrFrom").ToString & " And all payments made on it?", "Confirmation required.", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                                DeletePaymentsOnInvoice(InvoiceNumber)
                                DeleteInvoice(InvoiceNumber)
                                SetInvoiceCountLabel()
                            Else
                                Me.Cursor = Cursors.Default
                                Exit Sub
                            End If
                        End If
                    Else
                        Me.Cursor = Cursors.Default
                        Exit Sub
                    End If
                Else
                    If MessageBox.Show("Are you sure that you want to PERMANENTLY delete the invoice for " & FoundCBI("InvoiceToOrFrom").ToString & "?", "Confirmation required.", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                        DeleteInvoice(InvoiceNumber)
                        SetInvoiceCountLabel()
                        Me.Cursor = Cursors.Default
                    Else
                        Me.Cursor = Cursors.Default
                        Exit Sub
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds a DataView row-filter expression from the filter checkboxes and the values passed in,
    ''' then assigns it to CBInvoicesSource. The base clause always excludes invoice number 0 or
    ''' below and the categories 'Warranty Sales' and 'GB to NI Imports'. Each further condition is
    ''' joined with "and". A checked box whose value is empty adds nothing.
    ''' </summary>
    Public Sub SetCBFilter(DateFrom As Date, DateTo As Date, StockNumber As String, Category As String, InvoiceRef As String, Description As String, Contact As String, Paid As Boolean, Incoming As Boolean, BothInAndOut As Boolean, BothPaidAndUnPaid As Boolean, [Export] As Boolean, GlobalFilter As Boolean, FilterDate As Date)

        Dim strFilter As String = "InvoiceNumber > 0 and Category <> 'Warranty Sales' and Category <> 'GB to NI Imports'"

        If mysettings.GlobalFilter Then
            ' With the global filter on, only invoices dated after the settings FilterDate are
            ' kept. The date is written as a quoted short-date string.
            strFilter &= " And InvoiceDate > '" & mysettings.FilterDate.ToShortDateString & "'"
        Else

        End If


        If cbDates.CheckState = CheckState.Checked Then
            ' The range is read from DtTmPkrFrom and DtTmPkrTo, widened by one day on each side
            ' and formatted as long dates. This lets the strict > and < still include both end
            ' days, whatever the time of day. A range from day D to day E becomes InvoiceDate >
            ' D-1 and < E+1.
            strFilter &= " And (InvoiceDate > #" & FormatDateTime(DateAdd(DateInterval.Day, -1, DtTmPkrFrom.Value), DateFormat.LongDate) & "#)" & " And (InvoiceDate < #" & FormatDateTime(DateAdd(DateInterval.Day, 1, DtTmPkrTo.Value), DateFormat.LongDate) & "#)"
        End If

        If cbStockNumber.CheckState = CheckState.Checked Then
            If StockNumber = Nothing Then
            Else
                ' The stock number is appended without quotes, so it is compared as a number. A
                ' non-numeric entry makes the expression invalid.
                strFilter &= " And StockNumber = " & StockNumber
            End If
        End If

        If cbContact.CheckState = CheckState.Checked Then
            If Contact = Nothing Then
            Else
                ' Single quotes are doubled so a name containing an apostrophe stays inside the
                ' quoted literal. The lower-cased text is wrapped in * wildcards, which makes it a
                ' contains match.
                Contact = Replace(Contact, "'", "''")
                strFilter &= " and InvoiceToOrFrom like " & ("'*" & LCase(Contact) & "*'")
            End If
        End If

        If cbReference.Checked Then
            If InvoiceRef = Nothing Then
            Else
                InvoiceRef = Replace(InvoiceRef, "'", "''")
                strFilter &= " and Reference like " & ("'*" & LCase(InvoiceRef) & "*'")
            End If
        End If

        If cbDescription.Checked Then
            If Description = Nothing Then
            Else
                Description = Replace(Description, "'", "''")
                strFilter &= " and Description like " & ("'*" & LCase(Description) & "*'")
            End If
        End If

        If cbCategory.CheckState = CheckState.Checked Then
            If Category = Nothing Then
            Else
                Category = Replace(Category, "'", "''")
                ' Category is an exact match after quote doubling, unlike the wildcard text
                ' filters above.
                strFilter &= " and Category = '" & Category & "'"
            End If
        End If

        ' When both directions are wanted, nothing is added. Otherwise Incoming keeps UserInvoice
        ' = False and outgoing keeps UserInvoice = True, matching how LoadInvoiceState sets the
        ' radio buttons.
        If BothInAndOut = True Then
        Else
            If Incoming Then
                strFilter &= " and UserInvoice = False"
            Else
                strFilter &= " and UserInvoice = True"
            End If
        End If

        If BothPaidAndUnPaid = True Then
        Else
            ' Paid means a balance of exactly 0. Any non-zero balance, including a negative one,
            ' counts as unpaid.
            If Paid Then
                strFilter &= " and Balance = 0"
            Else
                strFilter &= " and Balance <> 0"
            End If
        End If

        ' Export only ever narrows the list to ECM rows. Unchecked adds no condition, so ECM rows
        ' are not excluded.
        If [Export] Then
            strFilter &= " and ECM = True"
        End If

        Try
            ' The filter is only reassigned when the text differs. Setting Filter makes the
            ' binding source refilter the list. Any exception from an expression the view rejects
            ' is swallowed, leaving the previous filter in place.
            If strFilter = CBInvoicesSource.Filter Then
            Else

                CBInvoicesSource.Filter = strFilter

            End If
        Catch ex As Exception
        End Try

    End Sub

#Region "All Button go to - Cashbook"
    ''' <summary>
    ''' Shared handler for the Finance header button and both Finance menu items. A Teal header
    ''' button means Finance is already showing, so repeated clicks do nothing.
    ''' </summary>
    Private Sub btnFinance_Click(sender As System.Object, e As System.EventArgs) Handles btnHeaderFinance.Click, tsmiFinance2.Click, tsmiFinance.Click

        If btnHeaderFinance.BackColor = Color.Teal Then
            Exit Sub ' Do Nothing as Finance Companies Button already pressed.
        Else
            Me.Cursor = Cursors.WaitCursor
            SetVisibilities(dgFinance)
            btnHeaderFinance.Focus()
            ButtonState = ToolButtonState.Finance
            SetButtonColour(btnHeaderFinance)
            SetMenu(MainMenuFinanceCompanies)
            ' The grid is drawn before the title is built, so the Finance Companies count in the
            ' title uses the freshly drawn row count.
            DrawFinanceGrid()

            If mysettings.NIDealer = True Then
                If mysettings Is Nothing Then
                    Me.Text = "NI Dealer. Motor Traders Assistant, v" & My.Application.Info.Version.ToString & ". Finance Companies : " & dgFinance.Rows.Count.ToString
                Else
                    Me.Text = "NI Dealer. " & mysettings.CompanyName & " using Motor Traders Assistant, v" & My.Application.Info.Version.ToString & ". Finance Companies : " & dgFinance.Rows.Count.ToString
                End If
            Else
                If mysettings Is Nothing Then
                    Me.Text = "GB Dealer. Motor Traders Assistant, v" & My.Application.Info.Version.ToString & ". Finance Companies : " & dgFinance.Rows.Count.ToString
                Else
                    Me.Text = "GB Dealer. " & mysettings.CompanyName & " using Motor Traders Assistant, v" & My.Application.Info.Version.ToString & ". Finance Companies : " & dgFinance.Rows.Count.ToString
                End If
            End If
            dgFinance.Focus()
            ' Clearing the selection after focusing leaves no finance company highlighted when the
            ' section opens.
            dgFinance.ClearSelection()

            Me.Cursor = Cursors.Default
        End If
    End Sub


#End Region


    ''' <summary>
    ''' Opens the Cashbook from elsewhere in the program. A non-zero StockNumber ticks the
    ''' stock-number filter and fills in the number, so the grid opens showing only that vehicle's
    ''' invoices. Since 0 equals Nothing for an Integer, 0 opens the unfiltered Cashbook.
    ''' </summary>
    Public Sub CashBookButtonClicked(StockNumber As Integer)

        Me.Refresh() ' Used to reset the Colours of the buttons
        If btnHeaderCashbook.BackColor = Color.Teal Then
            Exit Sub ' Do nothing as Cashbook Button already pressed.
        End If

        Dim PWR As Boolean
        ' A True result from the password check ends the switch here. The previous section stays
        ' on screen.
        PWR = CheckCBPasswordIsSet()

        If PWR Then
            Me.Cursor = Cursors.Default
            Exit Sub
        Else
            Me.Cursor = Cursors.WaitCursor ' Changes the cursor shape to indicate that the function is doing something.

            Me.Text = "Motor Traders' Assistant, Version " & My.Application.Info.Version.Major.ToString & "." & My.Application.Info.Version.Minor.ToString & "." & My.Application.Info.Version.Build.ToString & "." & My.Application.Info.Version.Revision.ToString & ". Cashbook"


            ' Button state, colour, menu and panel are set before drawing, so DrawCBGrid runs
            ' against the visible Cashbook panel.
            ButtonState = ToolButtonState.Cashbook
            SetButtonColour(btnHeaderCashbook)
            SetMenu(MainMenuCBInvoices)
            SetVisibilities(PanelCashbook) ' This should make the Cashbook panel visible
            Me.Refresh()
            dgCashbook.Focus()
            If StockNumber = Nothing Then
                DrawCBGrid(DtTmPkrFrom.Value.Date, DtTmPkrTo.Value.Date, tbStockNumber.Text, combCategory.Text, tbReference.Text, tbDescription.Text, tbContact.Text, radbtnPaid.Checked, radbtnIncoming.Checked, radbtnBothInOut.Checked, radbtnBothPaidUnpaid.Checked, cbExport.Checked, mysettings.GlobalFilter)
            Else
                cbStockNumber.CheckState = CheckState.Checked
                tbStockNumber.Text = StockNumber.ToString
                DrawCBGrid(DtTmPkrFrom.Value.Date, DtTmPkrTo.Value.Date, tbStockNumber.Text, combCategory.Text, tbReference.Text, tbDescription.Text, tbContact.Text, radbtnPaid.Checked, radbtnIncoming.Checked, radbtnBothInOut.Checked, radbtnBothPaidUnpaid.Checked, cbExport.Checked, mysettings.GlobalFilter)
                Me.Refresh()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Switch used by the Cashbook header button and menus. The SORReg argument is not read in the
    ''' body. The stock number selected in the In Stock or Ex Stock grid is kept, the grid and count
    ''' labels are hidden during loading, and the dates and window title are reset. All balances are
    ''' then recalculated before Fetch. Any exception is logged without telling the user.
    ''' </summary>
    Public Sub CashBookHeaderButtonClicked(SORReg As String)
        Try

            If btnHeaderCashbook.BackColor = Color.Teal Then Exit Sub ' Do Nothing if Cashbook Button already pressed.

            Dim PWR As Boolean
            PWR = CheckCBPasswordIsSet() ' This prompts for the Password to acces Financial information etc.

            If PWR Then
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

            Try

                ' Only the section whose header button is Teal supplies RememberedStockNumber, and
                ' only when its source has rows. If no row is selected, SelectedRows(0) throws,
                ' and the inner Catch logs it.
                If btnHeaderInStock.BackColor = Color.Teal Then
                    ' If the StockNumber is nothing and the In Stock tab is currently selected then remember the StockNumber currently selected
                    If PISource.Count > 0 Then RememberedStockNumber = dgInStock.SelectedRows(0).Cells("StockNumber").Value

                End If

                If btnHeaderEXStock.BackColor = Color.Teal Then
                    ' If the StockNumber is nothing and the EXStock tab is currently selected then remember the StockNumber currently selected
                    If SISource.Count > 0 Then RememberedStockNumber = dgExStock.SelectedRows(0).Cells("StockNumber").Value

                End If

            Catch ex As Exception
                AddLogOnLine(ex.Message & " Error on CashBookHeaderButtonClicked fm1-6190" & " Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError)
            End Try

            HideGridandCountLabels(True)

            Me.Cursor = Cursors.WaitCursor ' Changes the cursor shape to indicate that the function is doing somethi


            ' A remembered number above 0 opens the Cashbook filtered to that stock number.
            ' Otherwise the stock-number box is disabled, greyed and cleared, and the filter
            ' checkbox unticked.
            If RememberedStockNumber > 0 Then
                cbStockNumber.Checked = True ' This will trigger the DoFilter routine
                tbStockNumber.Text = RememberedStockNumber.ToString
            Else
                tbStockNumber.Enabled = False
                tbStockNumber.BackColor = System.Drawing.SystemColors.Control
                tbStockNumber.Clear()
                cbStockNumber.Checked = False
            End If

            ' The title shows the NI or GB dealer type and the company name. When the global
            ' filter is on, it also shows the date the invoice list is filtered from.
            If mysettings.NIDealer = True Then
                If mysettings Is Nothing Then

                    Me.Text = "NI Dealer. Motor Traders Assistant, Version " & My.Application.Info.Version.ToString & "."
                ElseIf mysettings.GlobalFilter Then

                    Me.Text = "NI Dealer. " & mysettings.CompanyName & " using Motor Traders Assistant, v" & My.Application.Info.Version.ToString & ". INVOICE Date LIST FILTERED FROM " & FormatDateTime(mysettings.FilterDate, DateFormat.ShortDate) & "."
                Else
                    Me.Text = "NI Dealer. " & mysettings.CompanyName & " using Motor Traders Assistant, v" & My.Application.Info.Version.ToString & "."
                End If
            Else
                If mysettings Is Nothing Then

                    Me.Text = "GB Dealer. Motor Traders Assistant, Version " & My.Application.Info.Version.ToString & "."
                ElseIf mysettings.GlobalFilter Then

                    Me.Text = "GB Dealer. " & mysettings.CompanyName & " using Motor Traders Assistant, v" & My.Application.Info.Version.ToString & ". INVOICE Date LIST FILTERED FROM " & FormatDateTime(mysettings.FilterDate, DateFormat.ShortDate) & "."
                Else
                    Me.Text = "GB Dealer. " & mysettings.CompanyName & " using Motor Traders Assistant, v" & My.Application.Info.Version.ToString & "."
                End If
            End If

            Try

                ButtonState = ToolButtonState.Cashbook
                SetButtonColour(btnHeaderCashbook)
                SetMenu(MainMenuCBInvoices)
                SetVisibilities(PanelCashbook) ' This should make the Cashbook panel visible
            Catch ex As Exception
                AddLogOnLine(ex.Message & "fm1-5129" & " Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError)
            End Try


            ' The From date is the global FilterDate when that filter is on. Otherwise it is three
            ' months before today, so a switch on a mid-month day starts the list on the same day
            ' three months back. To is always today.
            If mysettings.GlobalFilter Then
                DtTmPkrFrom.Value = mysettings.FilterDate
            Else
                DtTmPkrFrom.Value = DateAdd(DateInterval.Month, -3, Today.Date)
            End If

            DtTmPkrTo.Value = Today.Date
            dgCashbook.Focus()

            ' Balances are recalculated to today before Fetch. This way the Paid and Unpaid
            ' filter, which tests Balance against 0, sees current figures.
            CalculatedAllCBInvoiceBalances(Today)

            Try
                Fetch(Nothing, Nothing)
            Catch ex As Exception
                AddLogOnLine(ex.Message & "fm1-5145" & " Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError)
            End Try

            HideGridandCountLabels(False)
            If dgCashbook.CanFocus Then dgCashbook.Focus() ' This sets the focus on the Grid so that the up and down arrow keys can be used to select invoices without using the mouse

            ' An empty grid after fetching leads to a call to UpdatePIinCashbook with the form's
            ' StockNumber member.
            If dgCashbook.Rows.Count = 0 Then
                UpdatePIinCashbook(StockNumber)
            End If

        Catch ex As Exception
            AddLogOnLine(ex.Message & " fm1-5102, User not notified." & " Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError)
        End Try
    End Sub

#Region "All Button go to - Cashbook"

    ''' <summary>
    ''' Header button, main menu item and both toolbar items all route through
    ''' CashBookHeaderButtonClicked. No stock number is passed, so only a number remembered from a
    ''' stock grid can filter the list.
    ''' </summary>
    Private Sub btnCashbook_Click(sender As System.Object, e As System.EventArgs) Handles btnHeaderCashbook.Click, MainMenuCBInvoices.Click, tsmiCashbook.Click, tsmiCashbook2.Click

        CashBookHeaderButtonClicked(Nothing)
    End Sub

#End Region

    ''' <summary>
    ''' Opens Contacts. The search handler is called directly to apply the current search text to
    ''' the list. Any filter on ContactsSource is then removed and the grid sorted by Name.
    ''' </summary>
    Private Sub btnContacts_Click(sender As System.Object, e As System.EventArgs) Handles btnHeaderContacts.Click, MainMenuContacts.Click, tsmiContacts.Click, tsmiContacts2.Click

        If btnHeaderContacts.BackColor = Color.Teal Then
            Exit Sub ' Do nothing as Contacts Button already pressed.
        Else
            Me.Cursor = Cursors.WaitCursor ' Changes the cursor shape to indicate that the function is doing somethi
            btnHeaderContacts.Focus()
            ButtonState = ToolButtonState.Contacts
            SetButtonColour(btnHeaderContacts)
            SetVisibilities(PanelContacts)
            txtbxSearch_TextChanged(Nothing, Nothing)
            SetMenu(MainMenuContacts)
            ShowContactsHeaderText()

            ContactsSource.RemoveFilter()
            ' Sorting runs only when the grid shows more than one row.
            If dgContacts.Rows.Count > 1 Then
                dgContacts.Sort(dgContacts.Columns("Name"), System.ComponentModel.ListSortDirection.Ascending)
            End If

            dgContacts.ClearSelection()
            ' Focus goes to the search box only when the grid is visible, so typing starts a
            ' search straight away.
            If dgContacts.Visible Then ActiveControl = tbSearchContacts
            Me.Cursor = Cursors.Default
        End If

    End Sub

    ''' <summary>
    ''' Opens Reports. Reports has no menu of its own, so SetMenu receives Nothing. The title is
    ''' built from the dealer type and company name in the same way as the other sections.
    ''' </summary>
    Private Sub btnReports_Click(sender As System.Object, e As System.EventArgs) Handles btnHeaderReports.Click, tsmiReports.Click, tsmiReports2.Click

        If btnHeaderReports.BackColor = Color.Teal Then
            Exit Sub ' Do nothing as Reports Button already pressed.
        Else
            Me.Cursor = Cursors.WaitCursor
            btnHeaderReports.Focus()
            ButtonState = ToolButtonState.Reports
            SetButtonColour(btnHeaderReports)
            SetVisibilities(PanelReports)
            SetMenu(Nothing)

            If mysettings.NIDealer = True Then
                If mysettings Is Nothing Then
                    Me.Text = "NI dealer. Motor Traders Assistant, Version " & My.Application.Info.Version.ToString & ". Reports."
                Else
                    Me.Text = "NI dealer. " & mysettings.CompanyName & " using Motor Traders Assistant, Version " & My.Application.Info.Version.ToString & ". Reports."
                End If
            Else
                If mysettings Is Nothing Then
                    Me.Text = "GB dealer. Motor Traders Assistant, Version " & My.Application.Info.Version.ToString & ". Reports."
                Else
                    Me.Text = "GB dealer. " & mysettings.CompanyName & " using Motor Traders Assistant, Version " & My.Application.Info.Version.ToString & ". Reports."
                End If
            End If

            Me.Cursor = Cursors.Default
            Me.KeyPreview = True ' This allows keystrokes (Keydown events) to be processed by the form and then passed to the control that has the focus.

        End If
    End Sub

    ''' <summary>
    ''' Opens Categories with a date range from one month before today up to today. The grid is then
    ''' drawn and given focus.
    ''' </summary>
    Private Sub btnCategories_Click(sender As System.Object, e As System.EventArgs) Handles btnHeaderCategories.Click, MainMenuCategories.Click, tsmiCategories.Click, tsmiCategories2.Click

        If btnHeaderCategories.BackColor = Color.Teal Then
            Exit Sub ' Do nothing as Categories Button already pressed.
        Else
            Me.Cursor = Cursors.WaitCursor
            ButtonState = ToolButtonState.Categories
            btnHeaderCategories.Focus()
            SetButtonColour(btnHeaderCategories)
            SetVisibilities(PanelCategories)
            PanelCategories.Refresh()

            If mysettings.NIDealer = True Then
                If mysettings Is Nothing Then
                    ' The category count in the title is read from CategoriesSource before
                    ' DrawCategoriesGrid runs with the new one-month range.
                    Me.Text = "NI dealer. Motor Traders Assistant, Version " & My.Application.Info.Version.ToString & ". " & "Categories : " & CategoriesSource.Count.ToString
                Else
                    Me.Text = "NI dealer. " & mysettings.CompanyName & " using Motor Traders Assistant, Version " & My.Application.Info.Version.ToString & ". " & "Categories : " & CategoriesSource.Count.ToString
                End If
            Else
                If mysettings Is Nothing Then
                    Me.Text = "GB dealer. Motor Traders Assistant, Version " & My.Application.Info.Version.ToString & ". " & "Categories : " & CategoriesSource.Count.ToString
                Else
                    Me.Text = "GB dealer. " & mysettings.CompanyName & " using Motor Traders Assistant, Version " & My.Application.Info.Version.ToString & ". " & "Categories : " & CategoriesSource.Count.ToString
                End If
            End If

            SetMenu(MainMenuCategories)

            dttmpkrCategoryFrom.Value = DateAdd(DateInterval.Month, -1, Today.Date)
            dttmpkrCategoryTo.Value = Today.Date
            DrawCategoriesGrid()

            Me.Cursor = Cursors.Default
            dgCategories.Focus()
        End If

    End Sub


#End Region ' Cashbook

End Class
