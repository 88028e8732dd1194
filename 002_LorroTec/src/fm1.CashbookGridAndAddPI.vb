' Builds the cashbook and category grids on the main form, and runs the dialogs that add a vehicle
' purchase record or edit one. DrawCBGrid applies the cashbook filter and rebuilds the grid with
' separate incoming, outgoing and balance columns, then recomputes each shown row's balance. When
' the incoming or outgoing radio button is checked it hands off to DrawCBGridInOut, which shows
' one amount column instead. Both grid builders follow the same order: hide the grid, filter,
' rebuild columns, rebind, sort, colour, show. Both read CBInvoicesSource, the form's filter
' controls and mysettings. AddVehicleToStock and EditInStockVehicle set up an fmPI dialog, show it
' modally and, when its result accepts the entry, save through SavePI and redraw the purchase
' grid.
Partial Public Class fm1
    Inherits System.Windows.Forms.Form

#Region "CashBook Subs"


    ''' <summary>
    ''' Display the cashbook invoices grid as per what needs to be seen.
    ''' </summary>
    Public Sub DrawCBGrid(DateFrom As Date, DateTo As Date, StockNumber As String, Category As String, InvoiceRef As String, Description As String, Contact As String, Paid As Boolean, Incoming As Boolean, BothInAndOut As Boolean, BothPaidAndUnPaid As Boolean, Export As Boolean, GlobalFilter As Boolean)

        Try
            ' A single-direction view takes the simpler layout and returns early, so the combined
            ' layout below is built only when neither the incoming nor the outgoing radio button
            ' is checked.
            If radbtnOutgoing.Checked = True Or radbtnIncoming.Checked = True Then
                ' The global filter passed on comes from mysettings, not from the GlobalFilter
                ' parameter.
                DrawCBGridInOut(DateFrom, DateTo, StockNumber, Category, InvoiceRef, Description, Contact, Paid, Incoming, BothInAndOut, BothPaidAndUnPaid, Export, mysettings.GlobalFilter)
                Exit Sub
            End If

            ' Typed dataset row used later to write each displayed invoice's recalculated balance
            ' back into ds.CBInvoices.
            Dim CurrentRow As MTAv3DataSet.CBInvoicesRow
            ' The wait cursor is reset at the end of the method, after the Try block, so it is
            ' restored even when an exception is logged.
            Me.Cursor = Cursors.WaitCursor

            With dgCashbook
                ' The grid stays hidden while its columns are cleared and rebuilt, and is shown
                ' again only after sorting and colouring.
                .Hide()
                .DataSource = CBInvoicesSource
                ' The filter takes its dates and search texts from the form's own controls and
                ' mysettings; of this method's parameters, only the Boolean flags are passed on.
                SetCBFilter(DtTmPkrFrom.Value.Date, DtTmPkrTo.Value.Date, tbStockNumber.Text, combCategory.Text, tbReference.Text, tbDescription.Text, tbContact.Text, Paid, Incoming, BothInAndOut, BothPaidAndUnPaid, Export, mysettings.GlobalFilter, mysettings.FilterDate)
                ' The scroll position is saved before the columns are cleared, so it can be
                ' restored after the rebuild and sort; -1 means no row was displayed.
                FirstRowIndex = .FirstDisplayedScrollingRowIndex

                .AutoGenerateColumns = False ' as Windows leaves it after Clear: Mono makes the columns again when one is added
                .Columns.Clear()
                ' InvoiceNumber must stay the first column, because the balance loop below reads
                ' the invoice number from Cells(0).
                .Columns.Add("InvoiceNumber", "Inv. No.")
                .Columns("InvoiceNumber").DataPropertyName = "InvoiceNumber"
                .Columns("InvoiceNumber").Visible = True
                .Columns("InvoiceNumber").DefaultCellStyle = LUNumberStyleUnderlined
                .Columns("InvoiceNumber").AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells


                .Columns.Add("InvoiceDate", "Date")
                .Columns("InvoiceDate").DataPropertyName = "InvoiceDate"
                .Columns("InvoiceDate").Width = 68
                .Columns("InvoiceDate").DefaultCellStyle = DateStyle

                .Columns.Add("Description", "Description")
                .Columns("Description").DataPropertyName = "Description"
                ' Description and PaymentReference are the Fill columns and share the spare width
                ' by FillWeight: with 840 pixels free, 34 and 50 give 340 and 500 pixels.
                .Columns("Description").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                .Columns("Description").FillWeight = 34
                .Columns("Description").DefaultCellStyle = TextStyleLeft


                ' Empty, Empty2 and Empty3 have no DataPropertyName, so they stay unbound and only
                ' act as narrow gaps between the incoming, outgoing and balance groups.
                .Columns.Add("Empty", String.Empty)
                .Columns("Empty").Width = 5 ' the minimum width: Windows raises 1 to it, Mono refuses 1
                .Columns("Empty").DefaultCellStyle = TextStyleLeft
                .Columns("Empty").Resizable = DataGridViewTriState.False

                .Columns.Add("InvoiceFrom", "Incoming Inv. From")
                .Columns("InvoiceFrom").DefaultCellStyle = TextStyleLeft
                .Columns("InvoiceFrom").DataPropertyName = "InvoiceFrom"
                ' With ColumnHeader sizing, the FillWeight of 33 set next has no effect on this
                ' column's width; the same holds for InvoiceTo.
                .Columns("InvoiceFrom").AutoSizeMode = DataGridViewAutoSizeColumnMode.ColumnHeader
                .Columns("InvoiceFrom").FillWeight = 33

                .Columns.Add("AmountFrom", "Amount")
                .Columns("AmountFrom").Width = 70
                .Columns("AmountFrom").DefaultCellStyle = CurrencyStyle
                .Columns("AmountFrom").DataPropertyName = "AmountFrom"

                .Columns.Add("Empty2", String.Empty)
                .Columns("Empty2").Width = 5
                .Columns("Empty2").DefaultCellStyle = TextStyleLeft
                .Columns("Empty2").Resizable = DataGridViewTriState.False

                .Columns.Add("InvoiceTo", "Outgoing Inv. To")
                .Columns("InvoiceTo").AutoSizeMode = DataGridViewAutoSizeColumnMode.ColumnHeader
                .Columns("InvoiceTo").FillWeight = 33
                .Columns("InvoiceTo").DefaultCellStyle = TextStyleLeft
                .Columns("InvoiceTo").DataPropertyName = "InvoiceTo"

                .Columns.Add("AmountTo", "Amount")
                .Columns("AmountTo").Width = 70
                .Columns("AmountTo").DefaultCellStyle = CurrencyStyle
                .Columns("AmountTo").DataPropertyName = "AmountTo"

                ' Balance is bound like the other columns, but its values are overwritten by the
                ' loop after rebinding.
                .Columns.Add("Balance", "Balance")
                .Columns("Balance").DataPropertyName = "Balance"
                .Columns("Balance").DefaultCellStyle = CurrencyStyle
                .Columns("Balance").Width = 70

                .Columns.Add("Empty3", String.Empty)
                .Columns("Empty3").Width = 5
                .Columns("Empty3").DefaultCellStyle = TextStyleLeft
                .Columns("Empty3").Resizable = DataGridViewTriState.False

                .Columns.Add("PaymentReference", "Inv. Reference")
                ' The column is named PaymentReference but binds to the Reference field; code that
                ' looks the column up must use the column name.
                .Columns("PaymentReference").DataPropertyName = "Reference"
                .Columns("PaymentReference").Width = 130
                .Columns("PaymentReference").DefaultCellStyle = TextStyleLeft
                .Columns("PaymentReference").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                .Columns("PaymentReference").FillWeight = 50

                .Columns.Add("StockNumber", "Stock No.")
                .Columns("StockNumber").DataPropertyName = "StockNumber"
                .Columns("StockNumber").Width = 80
                ' This changes the shared TextStyleCenter style for every grid using it; the
                ' StockNumber column itself uses LUNumberStyleUnderlined. DrawCBGridInOut sets the
                ' same style to blue.
                TextStyleCenter.ForeColor = Color.Black
                .Columns("StockNumber").DefaultCellStyle = LUNumberStyleUnderlined

                ' ShowOnInvoice and Category are hidden but bound, so their values are present in
                ' each row's cells without being displayed.
                .Columns.Add("ShowOnInvoice", "Show on Invoice")
                .Columns("ShowOnInvoice").DataPropertyName = "ShowOnInvoice"
                .Columns("ShowOnInvoice").Visible = False

                .Columns.Add("Category", "Category")
                .Columns("Category").DataPropertyName = "Category"
                .Columns("Category").Visible = False
            End With
            dgCashbook.DataSource = Nothing ' Mono fills columns added to a bound grid only when it is bound again
            dgCashbook.DataSource = CBInvoicesSource

            ' Only rows that pass the current filter are visited, so balances are recalculated
            ' only for the invoices on screen.
            For Each row As DataGridViewRow In dgCashbook.Rows
                ' The lookup uses the invoice number in the first cell; a row whose number is not
                ' found in ds.CBInvoices is skipped.
                CurrentRow = ds.CBInvoices.FindByInvoiceNumber(CInt(row.Cells(0).Value))
                If CurrentRow IsNot Nothing Then
                    ' The recalculated balance is written back to the dataset row, and the bound
                    ' Balance column shows it.
                    CurrentRow.Balance = CalculateCBInvoiceBalance(CInt(row.Cells(0).Value))
                End If
            Next

        Catch ex As Exception
            ' The error is logged, not rethrown; sorting, labelling, colouring and showing the
            ' grid still run after it.
            AddLogOnLine(ex.Message & " Error in DrawCBGrid.  fm1-1944 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, GetLookupCount)
        End Try


        'Sort
        dgCashbook.Sort(dgCashbook.Columns("InvoiceDate"), System.ComponentModel.ListSortDirection.Descending)

        'Turn the Label on as the grid is loaded.
        SetInvoiceCountLabel()

        ' The saved position is restored only when it is a real index still inside the new row
        ' count. For example, 40 saved with 25 rows now shown leaves the scroll where it is.
        If FirstRowIndex >= dgCashbook.Rows.Count Or FirstRowIndex = -1 Then
        Else
            dgCashbook.FirstDisplayedScrollingRowIndex = FirstRowIndex
        End If

        'Gridview Line colour change.
        ColourCashGrid()

        ' Matches the Hide at the start of the column rebuild.
        dgCashbook.Show()

        Me.Cursor = Cursors.Default


    End Sub

    ''' <summary>
    ''' Single-direction layout: one To/From column and one Amount column replace the separate
    ''' incoming and outgoing groups, and the VAT rate and category are shown as well.
    ''' </summary>
    Public Sub DrawCBGridInOut(FromDate As Date, ToDate As Date, StockNumberString As String, Category As String, Reference As String, Description As String, Contact As String, IsPaid As Boolean, isIncoming As Boolean, BothInAndOut As Boolean, BothPaidAndUnpaid As Boolean, Export As Boolean, GlobalFilter As Boolean)
        ' Hidden during the rebuild; Show near the end of the method makes it visible again.
        dgCashbook.Hide()

        SetCBFilter(DtTmPkrFrom.Value.Date, DtTmPkrTo.Value.Date, tbStockNumber.Text, combCategory.Text, tbReference.Text, tbDescription.Text, tbContact.Text, IsPaid, isIncoming, BothInAndOut, BothPaidAndUnpaid, Export, mysettings.GlobalFilter, mysettings.FilterDate)
        ' The sorted column is read before Columns.Clear removes it. Sorting by it later can fail,
        ' and the Try blocks then swallow the exception, leaving the grid in its bound order.
        Dim sortedColumn As DataGridViewColumn = dgCashbook.SortedColumn


        Dim dg As DataGridView = dgCashbook
        dg.DataSource = CBInvoicesSource

        dg.AutoGenerateColumns = False
        dg.Columns.Clear()
        dg.Columns.Add("InvoiceNumber", "Inv. No.")
        dg.Columns("InvoiceNumber").DataPropertyName = "InvoiceNumber"
        dg.Columns("InvoiceNumber").Visible = True
        dg.Columns("InvoiceNumber").DefaultCellStyle = LUNumberStyleUnderlined
        dg.Columns("InvoiceNumber").AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells

        dg.Columns.Add("InvoiceDate", "Date")
        dg.Columns("InvoiceDate").DataPropertyName = "InvoiceDate"
        dg.Columns("InvoiceDate").Width = 68
        dg.Columns("InvoiceDate").DefaultCellStyle = DateStyle

        ' One column shows both directions through the InvoiceToOrFrom field.
        dg.Columns.Add("InvoiceTo", "Invoice To/From")
        dg.Columns("InvoiceTo").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        dg.Columns("InvoiceTo").DefaultCellStyle = TextStyleLeft
        dg.Columns("InvoiceTo").DataPropertyName = "InvoiceToOrFrom"


        dg.Columns.Add("PaymentReference", "Reference")
        dg.Columns("PaymentReference").DataPropertyName = "Reference"
        dg.Columns("PaymentReference").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        dg.Columns("PaymentReference").DefaultCellStyle = TextStyleLeft

        dg.Columns.Add("StockNumber", "Stk No.")
        dg.Columns("StockNumber").DataPropertyName = "StockNumber"
        dg.Columns("StockNumber").Width = 68
        ' Sets the shared TextStyleCenter style to blue, where DrawCBGrid sets it to black;
        ' StockNumber itself uses LUNumberStyleUnderlined.
        TextStyleCenter.ForeColor = Color.Blue
        dg.Columns("StockNumber").DefaultCellStyle = LUNumberStyleUnderlined


        dg.Columns.Add("Description", "Description")
        dg.Columns("Description").DataPropertyName = "Description"
        dg.Columns("Description").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        dg.Columns("Description").DefaultCellStyle = TextStyleLeft

        dg.Columns.Add("Category", "Category")
        dg.Columns("Category").DataPropertyName = "Category"
        dg.Columns("Category").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        dg.Columns("Category").DefaultCellStyle = TextStyleLeft

        dg.Columns.Add("InvoiceAmount", "Amount")
        dg.Columns("InvoiceAmount").Width = 70
        dg.Columns("InvoiceAmount").DefaultCellStyle = CurrencyStyle
        dg.Columns("InvoiceAmount").DataPropertyName = "InvoiceAmount"

        dg.Columns.Add("Balance", "Balance")
        dg.Columns("Balance").DataPropertyName = "Balance"
        dg.Columns("Balance").Width = 70
        dg.Columns("Balance").DefaultCellStyle = CurrencyStyle

        ' Displays each invoice's VATRate field with DecimalStyle.
        dg.Columns.Add("VAT", "VAT %")
        dg.Columns("VAT").DataPropertyName = "VATRate"
        dg.Columns("VAT").Width = 50
        dg.Columns("VAT").DefaultCellStyle = DecimalStyle

        dg.Columns.Add("ShowOnInvoice", "ShowOnInvoice")
        dg.Columns("ShowOnInvoice").DataPropertyName = "ShowOnInvoice"
        dg.Columns("ShowOnInvoice").Visible = False

        dg.DataSource = Nothing ' Mono fills columns added to a bound grid only when it is bound again
        dg.DataSource = CBInvoicesSource
        Try
            ' A failed sort, such as one with no previously sorted column, is ignored so the grid
            ' is still drawn.
            dg.Sort(sortedColumn, System.ComponentModel.ListSortDirection.Descending)
        Catch ex As Exception
            'do nothing.

        End Try
        ' Clears only the local alias; dgCashbook keeps its columns and binding.
        dg = Nothing

        'PROCESS INVOICE LABEL
        If IsNumeric(lblInvoiceDispayCount.Text) And lblInvoiceDispayCount.Text <> "" Then
            ' The label still holds the count from an earlier draw. 1 and 0 become words; any
            ' other number is replaced by the grid's current row count with no decimals and
            ' grouped digits, so 1234 rows shows as 1,234 in a culture using commas.
            If CInt(lblInvoiceDispayCount.Text) = 1 Then
                lblInvoiceDispayCount.Text = "One"
                lblInvoiceDisplayedText.Text = "Invoice displayed"
            ElseIf CInt(lblInvoiceDispayCount.Text) = 0 Then
                lblInvoiceDispayCount.Text = "Zero"
                lblInvoiceDisplayedText.Text = "Invoices displayed"
            Else
                lblInvoiceDisplayedText.Text = "Invoice count is"
                lblInvoiceDispayCount.Text = FormatNumber(dgCashbook.Rows.Count, 0, TriState.True, TriState.False, TriState.True)
            End If
        Else
            ' Text that is not a number, such as "One" left by an earlier call, is cleared here.
            lblInvoiceDispayCount.Text = String.Empty
        End If

        Try
            ' Second sort attempt with the same column; errors are ignored again.
            dgCashbook.Sort(sortedColumn, System.ComponentModel.ListSortDirection.Descending)
        Catch ex As Exception
            'ignore error
        End Try

        'Gridview Line colour change.
        ColourCashGrid()

        ' SetInvoiceCountLabel runs after this and may set the count labels again.
        dgCashbook.Show()

        'Turn the Label on as the grid is loaded.
        SetInvoiceCountLabel()


    End Sub

    ''' <summary>
    ''' Builds the category columns only when the grid has no rows. VATRate and the two report flags
    ''' are bound but hidden so their values stay in the rows. The call after the If block runs on
    ''' every call.
    ''' </summary>
    Public Sub DrawCategoriesGrid()
        'Same Procedure is used both for CB and CAR.
        If dgCategories.Rows.Count = 0 Then
            ' The grid is bound before the columns are cleared and added, with AutoGenerateColumns
            ' off, and then rebound, as the cashbook grids do.
            dgCategories.DataSource = CategoriesSource
            dgCategories.AutoGenerateColumns = False
            dgCategories.Columns.Clear()
            dgCategories.Columns.Add("Category", "Categories")
            dgCategories.Columns("Category").DataPropertyName = "Category"
            dgCategories.Columns("Category").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            dgCategories.Columns("Category").DefaultCellStyle = TextStyle

            dgCategories.Columns.Add("VATRate", "VAT Rate (%)")
            dgCategories.Columns("VATRate").DataPropertyName = "VATRate"
            dgCategories.Columns("VATRate").Visible = False

            dgCategories.Columns.Add("IncludeOnVATReport", "Include on VAT Report")
            dgCategories.Columns("IncludeOnVATReport").DataPropertyName = "IncludeOnVATReport"
            dgCategories.Columns("IncludeOnVATReport").Visible = False

            dgCategories.Columns.Add("IncludeOnProfitAndLoss", "Include on Profit and Loss Report")
            dgCategories.Columns("IncludeOnProfitAndLoss").DataPropertyName = "IncludeOnProfitAndLoss"
            dgCategories.Columns("IncludeOnProfitAndLoss").Visible = False

            dgCategories.DataSource = Nothing ' Mono fills columns added to a bound grid only when it is bound again
            dgCategories.DataSource = CategoriesSource
            Try
                ' Sorting failures are ignored so an empty or unsortable list still displays.
                dgCategories.Sort(dgCategories.Columns("Category"), System.ComponentModel.ListSortDirection.Ascending)
            Catch ex2 As Exception
                'Do nothing at all.
            End Try

        End If

        ' Runs whether or not the columns were just built, so categories are pruned on every
        ' redraw.
        DeletenNotNeededCategoriesFromCategoriesGrid()


    End Sub
#End Region

#Region "Purchase Invoice Subs"

    ''' <summary>
    ''' Opens fmPI as a blank new-record dialog. Unless it closes with Abort or Cancel, a new
    ''' PurchaseInvoice row is built from it by SavePI and the purchase grid is redrawn.
    ''' </summary>
    Public Sub AddVehicleToStock()
        Dim CurrentRow As MTAv3DataSet.PurchaseInvoiceRow = Nothing
        Dim ThePurchaseInvoiceForm As New fmPI
        Dim Result As DialogResult = New DialogResult

        With ThePurchaseInvoiceForm
            .IsNewPI = True

            'New for DeliveryNote
            If PISource.Count = 0 Then
                .tbStockNumber.Enabled = True
                .tbStockNumber.BackColor = SystemColors.Window
                .tbStockNumber.ReadOnly = False
            Else
                .tbStockNumber.Enabled = False
                .tbStockNumber.BackColor = SystemColors.Control
                .tbStockNumber.ReadOnly = True
            End If

            ' The proposed number is filled in either way; when the box is locked it is the number
            ' the new record gets.
            .tbStockNumber.Text = GetNextStockNumber.ToString
            .btnPrintSORAgreement.Enabled = False
            .btnPrintSORAgreement.Hide()

            ' Buttons that need a saved record, such as printing or moving between records, are
            ' disabled for a record that does not exist yet.
            .btnPrintPDI.Enabled = False

            .btnFirst.Enabled = False
            .btnLast.Enabled = False
            .btnPrevious.Enabled = False
            .btnNext.Enabled = False

            .dtpkrDateOfPurchase.Value = Today.Date
            .tbSIV.Clear()
            ' The trade and retail prices start as placeholder text, and their margin buttons stay
            ' disabled until prices exist.
            .tbTradePrice.Text = "Not entered"
            .btnTradeMargin.Enabled = False
            .tbRRP.Text = "Not entered"
            .btnRetailMargin.Enabled = False
            .tbStaffName.Clear()
            .lblPIVATRate.Text = "VAT rate: 0.00%"

            .tbPlate.Enabled = False

            .dtpkrDateReg.Value = Today.Date

            .btnViewPurchaseInvoice.Enabled = False
            .btnRaiseSI.Enabled = True
            .btnEnterTransaction.Enabled = False

            .IsPIorSor = fmPI.PIorSor.PI
            .Text = "Enter a new vehicle stock record."

            .dtpkrDateReg.Visible = True

            ' For NI dealers the Imported button is visible but disabled on a new record; for
            ' others it is hidden.
            If mysettings.NIDealer = True Then

                .btnImported.Show()
                .btnImported.Enabled = False

            Else
                .btnImported.Hide()

            End If


        End With

        Result = ThePurchaseInvoiceForm.ShowDialog

        ' Both Abort and Cancel discard any pending edit on PISource, and nothing is saved.
        If Result = Windows.Forms.DialogResult.Abort Or Result = Windows.Forms.DialogResult.Cancel Then
            PISource.CancelEdit()

        Else
            ' SavePI gets a fresh row from the PurchaseInvoice table and True for a new record,
            ' where EditInStockVehicle passes an existing row and False.
            CurrentRow = CType(ds.PurchaseInvoice.NewRow, MTAv3DataSet.PurchaseInvoiceRow)
            SavePI(CurrentRow, ThePurchaseInvoiceForm, True)
            DrawPIGrid()

            ' After saving, the purchase grid's position moves to its first row when the dialog's
            ' stock number is numeric or empty.
            If IsNumeric(ThePurchaseInvoiceForm.tbStockNumber.Text) Or ThePurchaseInvoiceForm.tbStockNumber.Text = String.Empty Then
                PISource.Position = 0
            End If

        End If

    End Sub

    ''' <summary>
    ''' StockNo picks the record to edit. ParentStockNumber is used only when isPX is True, to label
    ''' and restrict a part-exchange record. IsExStock limits navigation and editing. CanCancel and
    ''' FromSor set the cancel and raise-invoice buttons.
    ''' </summary>
    Public Sub EditInStockVehicle(ParentStockNumber As Integer, isPX As Boolean, IsExStock As Boolean, StockNo As Integer, CanCancel As Boolean, FromSor As Boolean)

        Dim CurrentRow As MTAv3DataSet.PurchaseInvoiceRow = Nothing
        Dim ThePurchaseInvoiceForm As New fmPI
        Dim Result As DialogResult = New DialogResult
        Me.Cursor = Cursors.WaitCursor

        ' The table is reloaded from the database and the grid redrawn before the lookup, so the
        ' dialog starts from stored data.
        PITableAdapter.Fill(ds.PurchaseInvoice)
        DrawPIGrid()

        Dim RowPos As Integer

        Try
            CurrentRow = ds.PurchaseInvoice.FindByStockNumber(StockNo)

            ' An unknown stock number returns quietly after restoring the cursor, with no message.
            If CurrentRow Is Nothing Then
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

            ' A missing MOT expiry date is replaced by 1 January 1900 and saved straight away. The
            ' string reads the same in day-first and month-first cultures.
            If CurrentRow.IsMOTExpiryDateNull Then
                CurrentRow.MOTExpiryDate = Date.Parse("01/01/1900")
                PISource.EndEdit()
                PITableAdapter.Update(CurrentRow)


            End If
        Catch ex As Exception
            AddLogOnLine(ex.Message & " fm1-1824 EditInStockVehicle error, Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try

        Try

            ' If the lookup above threw, CurrentRow is still Nothing; reading InStock then fails,
            ' and this block shows the not-found message and exits.
            ThePurchaseInvoiceForm.CanCancel = CanCancel
            ThePurchaseInvoiceForm.FromSOR = FromSor

            If FromSor = True Then
                ThePurchaseInvoiceForm.btnRaiseSI.Enabled = True
            Else
                ' Outside the SOR flow, a sales invoice can be raised only for a vehicle that is
                ' still in stock.
                ThePurchaseInvoiceForm.btnRaiseSI.Enabled = CurrentRow.InStock
            End If

        Catch ex As Exception
            MessageBox.Show("Error, unable to find stock number " & StockNo.ToString, "Vehicle stock number not found.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try

        Try
            With ThePurchaseInvoiceForm
                .IsPIorSor = fmPI.PIorSor.PI

                If IsExStock Then
                    .btnFirst.Enabled = False
                    .btnNext.Enabled = False
                    .btnPrevious.Enabled = False
                    .btnLast.Enabled = False
                    .btnGetDataCheck.Enabled = False

                End If

                ' The FromSor block further down sets the cancel button again, so FromSor decides
                ' its final state.
                If CanCancel Then
                    .btnCancel.Enabled = True
                    .btnCancel.BackColor = Color.Red
                    .btnCancel.ForeColor = Color.White
                Else
                    .btnCancel.Enabled = False
                    .btnCancel.BackColor = SystemColors.Control
                    .btnCancel.ForeColor = Color.Black
                End If

                ' Moves the purchase binding source to the edited vehicle's record.
                PISource.Position = PISource.Find("StockNumber", StockNo)

                If FromSor Then
                    .btnCancel.Enabled = False
                    .btnCancel.BackColor = SystemColors.Control
                    .btnCancel.ForeColor = Color.Black
                Else
                    .btnCancel.Enabled = True
                    .btnCancel.BackColor = Color.Red
                    .btnCancel.ForeColor = Color.White
                End If

                ' The Sold labels are shown only for vehicles that are no longer in stock.
                If CurrentRow.InStock Then
                    .lblSold1.Visible = False
                    .lblSold2.Visible = False
                Else
                    .lblSold1.Visible = True
                    .lblSold2.Visible = True
                End If

            End With
        Catch ex As Exception
            AddLogOnLine(ex.Message & " fm1-2476 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try


        ' These settings are applied after LoadPIState fills the form from the row.
        LoadPIState(CurrentRow, ThePurchaseInvoiceForm, False)
        Me.Cursor = Cursors.Default

        Try
            With ThePurchaseInvoiceForm
                ' Ex-stock records get a read-only tooltip on Save and lose data-check, options
                ' and supplier selection; other records have them enabled.
                If IsExStock Then
                    ThePurchaseInvoiceForm.btnGetDataCheck.Enabled = False
                    ThePurchaseInvoiceForm.btnOptions.Enabled = False
                    ThePurchaseInvoiceForm.btnSelectSupplier.Enabled = False
                    ThePurchaseInvoiceForm.ToolTip2.SetToolTip(ThePurchaseInvoiceForm.btnSave, "All fields are set to READ ONLY, except for the purchase date and SIV value.  Delete this record and re-enter to make other changes.")
                Else
                    ThePurchaseInvoiceForm.btnGetDataCheck.Enabled = True
                    ThePurchaseInvoiceForm.btnOptions.Enabled = True
                    ThePurchaseInvoiceForm.btnSelectSupplier.Enabled = True
                    ThePurchaseInvoiceForm.btnSave.Enabled = True
                End If

                ' A part-exchange record keeps Save enabled, with price, purchase date,
                ' registration and vehicle identity fields locked, and its title names the parent
                ' stock number.
                If isPX = True Then
                    .btnSave.Enabled = True
                    .btnSave.BackColor = Color.LightGreen
                    .btnSave.ForeColor = Color.Black
                    .tbSIV.Enabled = False
                    .lblPXStockNo.Text = ParentStockNumber.ToString

                    .Text = ThePurchaseInvoiceForm.Text & " (A PART EXCHANGE FOR STOCK NUMBER " & ParentStockNumber.ToString & ". Editing limited to preserve correct data.)"

                    .dtpkrDateOfPurchase.Enabled = False
                    .tbRegistration.Enabled = False
                    .tbFuel.Enabled = False
                    .tbEngcc.Enabled = False
                    .tbMake.Enabled = False
                    .tbModel.Enabled = False
                    .tbDrs.Enabled = False
                    .tbSeats.Enabled = False
                    .tbEngineNo.Enabled = False
                    .tbChassisNo.Enabled = False
                    .tbGears.Enabled = False
                    .dtpkrDateReg.Enabled = False
                End If
            End With

            ' The MOT date is checked only when its picker is visible on the form.
            If ThePurchaseInvoiceForm.DateTimePickerMOT.Visible = True Then ThePurchaseInvoiceForm.CheckMOTDate(ThePurchaseInvoiceForm.DateTimePickerMOT)

        Catch ex As Exception
            AddLogOnLine(ex.Message & " fm1-2524 Version:" & My.Application.Info.Version.ToString, ex.Message, LogCode.CodeError, 0)
        End Try

        'New for GBtoNI. Show or hide the "Imported" button on the FmPI form.
        Try
            ' A null GBtoNI flag is treated as 0 by setting it on the in-memory row before the
            ' comparison.
            If CurrentRow.IsGBtoNINull = True Then CurrentRow.GBtoNI = 0

            ' Only a value of 1 shows the Imported button.
            If CurrentRow.GBtoNI = 1 Then
                ThePurchaseInvoiceForm.btnImported.Show()
                ThePurchaseInvoiceForm.btnImported.ForeColor = Color.Red
                ThePurchaseInvoiceForm.btnImported.BackColor = Color.Azure
            Else
                ThePurchaseInvoiceForm.btnImported.Hide()
                ThePurchaseInvoiceForm.btnImported.ForeColor = SystemColors.ControlText
                ThePurchaseInvoiceForm.btnImported.BackColor = Color.Azure
            End If
        Catch ex As Exception
            AddLogOnLine(ex.Message & " Imported button colour change error. Version: " & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try

        HideMOTColValueOnEditedRow()


        Result = ThePurchaseInvoiceForm.ShowDialog

        ' OK and Yes both save. Abort returns at once. Any other result skips saving and, not
        ' being Yes, does nothing more.
        If Result = Windows.Forms.DialogResult.OK Or Result = Windows.Forms.DialogResult.Yes Then
            'read the stock number from the save form in case it has been changed.
            If IsNumeric(ThePurchaseInvoiceForm.tbStockNumber.Text) And ThePurchaseInvoiceForm.tbStockNumber.Text <> "" Then
                StockNo = CInt(ThePurchaseInvoiceForm.tbStockNumber.Text)
            End If
            ' The row is looked up again by the possibly changed stock number before SavePI writes
            ' to it.
            CurrentRow = ds.PurchaseInvoice.FindByStockNumber(StockNo)

            If CurrentRow Is Nothing Then
                MessageBox.Show("Error, unable to find stock number " & StockNo.ToString, "Vehicle stock number not found. Error fm1-902.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

            SavePI(CurrentRow, ThePurchaseInvoiceForm, False)

            If IsNumeric(ThePurchaseInvoiceForm.tbStockNumber.Text) And ThePurchaseInvoiceForm.tbStockNumber.Text <> "" Then
                StockNo = CInt(ThePurchaseInvoiceForm.tbStockNumber.Text)
            End If

            RowPos = PISource.Find("StockNumber", StockNo)
            DrawPIGrid()

        ElseIf Result = Windows.Forms.DialogResult.Abort Then
            Exit Sub
        End If

        ' Yes also opens the cashbook filtered to this stock number and the Vehicle Preparation
        ' category, then starts a new invoice for it.
        If Result = DialogResult.Yes Then


            Try

                combCategory.Text = "Vehicle Preparation"

                ' The filter checkboxes and text are set before btnCashbook_Click, so the cashbook
                ' opens already showing this vehicle's entries.
                cbStockNumber.Checked = True
                tbStockNumber.Text = StockNo.ToString
                cbCategory.Checked = True

                btnCashbook_Click(Nothing, Nothing)
                ' AddInvoice receives the category text set above and the stock number that was
                ' saved.
                AddInvoice(combCategory.Text, StockNo, Nothing)
            Catch ex As Exception
                AddLogOnLine(ex.Message & " fm1-2569 Version:" & My.Application.Info.Version.ToString, ex.Message, LogCode.CodeError, 0)
            End Try
        End If
    End Sub

#End Region

End Class
