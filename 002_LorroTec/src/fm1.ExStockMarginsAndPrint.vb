' Event handlers on the main form for the cash-book grid, the ex-stock margins view, the printed
' stock list and a set of help dialogs and web pages. The direction radio buttons and the
' description filter all redraw the cash book through DrawCBGrid, passing it the current state of
' every filter control, so any control's value can change the result. The ex-stock margins handler
' narrows the shared SISource and PISource binding sources to a chosen date range, shows a margins
' dialog and then restores both filters. The cash-book double-click goes either to a vehicle
' editor or to invoice editing, depending on which column was clicked and which radio buttons are
' set. The stock list print loads a Crystal Reports file, binds it to the whole dataset and sorts
' it to match the in-stock grid.
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Web.Services.Description
Imports CrystalDecisions.Shared
Imports System.IO

Partial Public Class fm1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Redraws the cash book for outgoing entries. The invoice number of the current row is read
    ''' first so the binding source can be moved back to that invoice. On any exception the grid and
    ''' count labels are shown again and the cursor is reset, so the form is never left hidden or
    ''' stuck on the wait cursor.
    ''' </summary>
    Private Sub radbtnOutgoing_MouseClick(sender As Object, e As MouseEventArgs) Handles radbtnOutgoing.MouseClick
        Dim CurrentDataRowView As DataRowView
        Dim InvoiceNumber As Integer
        ' With an empty grid there is no current row to read, so InvoiceNumber stays 0 and no
        ' repositioning is attempted below.
        If Me.dgCashbook.RowCount > 0 Then
            CurrentDataRowView = CBInvoicesSource.Current
            InvoiceNumber = CurrentDataRowView("InvoiceNumber")
        End If
        Try
            If Me.dgCashbook.RowCount > 0 Then
                CurrentDataRowView = CBInvoicesSource.Current
                InvoiceNumber = CurrentDataRowView("InvoiceNumber")
            End If
            ' The redraw only runs when this button ends up checked after the click.
            If radbtnOutgoing.Checked = True Then
                Me.Cursor = Cursors.WaitCursor
                HideGridandCountLabels(True)
                If Me.dgCashbook.RowCount > 0 Then
                    CBInvoicesSource.Position = CBInvoicesSource.Find("InvoiceNumber", InvoiceNumber)
                End If

                ' Outgoing has no flag of its own in this call. It is the case where both the
                ' Incoming and BothInOut flags are False.
                DrawCBGrid(DtTmPkrFrom.Value.Date, DtTmPkrTo.Value.Date, Me.tbStockNumber.Text, Me.combCategory.Text, Me.tbReference.Text, tbDescription.Text, Me.tbContact.Text, Me.radbtnPaid.Checked, Me.radbtnIncoming.Checked, Me.radbtnBothInOut.Checked, Me.radbtnBothPaidUnpaid.Checked, Me.cbExport.Checked, mysettings.GlobalFilter)
                HideGridandCountLabels(False)
                Me.Cursor = Cursors.Default

            End If


        Catch ex As Exception

            HideGridandCountLabels(False)
            Me.Cursor = Cursors.Default

        End Try
        ' The grid is shown again on every path, including after an exception.
        Me.dgCashbook.Show()
    End Sub

    ''' <summary>
    ''' Same flow as the outgoing handler. Here radbtnIncoming.Checked is True when DrawCBGrid runs,
    ''' so the call selects incoming entries.
    ''' </summary>
    Private Sub radbtnIncoming_MouseClick(sender As Object, e As MouseEventArgs) Handles radbtnIncoming.MouseClick
        Dim CurrentDataRowView As DataRowView
        Dim InvoiceNumber As Integer
        If Me.dgCashbook.RowCount > 0 Then
            CurrentDataRowView = CBInvoicesSource.Current
            InvoiceNumber = CurrentDataRowView("InvoiceNumber")
        End If
        Try
            If Me.dgCashbook.RowCount > 0 Then
                CurrentDataRowView = CBInvoicesSource.Current
                InvoiceNumber = CurrentDataRowView("InvoiceNumber")
            End If
            If radbtnIncoming.Checked = True Then

                HideGridandCountLabels(True)
                Me.Cursor = Cursors.WaitCursor


                If Me.dgCashbook.RowCount > 0 Then
                    CBInvoicesSource.Position = CBInvoicesSource.Find("InvoiceNumber", InvoiceNumber)
                End If
                DrawCBGrid(DtTmPkrFrom.Value.Date, DtTmPkrTo.Value.Date, Me.tbStockNumber.Text, Me.combCategory.Text, Me.tbReference.Text, tbDescription.Text, Me.tbContact.Text, Me.radbtnPaid.Checked, Me.radbtnIncoming.Checked, Me.radbtnBothInOut.Checked, Me.radbtnBothPaidUnpaid.Checked, Me.cbExport.Checked, mysettings.GlobalFilter)
                HideGridandCountLabels(False)
                Me.Cursor = Cursors.Default
            End If
        Catch ex As Exception

            HideGridandCountLabels(False)
            Me.Cursor = Cursors.Default

        End Try
        Me.dgCashbook.Show()
    End Sub

    ''' <summary>
    ''' Unlike the other two direction handlers, this one acts only while the button has focus, and
    ''' it restores the remembered invoice after the redraw rather than before it.
    ''' </summary>
    Private Sub radbtnBothInOut_MouseClick(sender As Object, e As MouseEventArgs) Handles radbtnBothInOut.MouseClick
        Dim CurrentDataRowView As DataRowView
        Dim InvoiceNumber As Integer
        If Me.dgCashbook.RowCount > 0 Then
            CurrentDataRowView = CBInvoicesSource.Current
            InvoiceNumber = CurrentDataRowView("InvoiceNumber")
        End If
        If radbtnBothInOut.Focused Then
            Try

                HideGridandCountLabels(True)
                If radbtnBothInOut.Checked Then

                    Me.Cursor = Cursors.WaitCursor
                    DrawCBGrid(DtTmPkrFrom.Value.Date, DtTmPkrTo.Value.Date, Me.tbStockNumber.Text, Me.combCategory.Text, Me.tbReference.Text, tbDescription.Text, Me.tbContact.Text, Me.radbtnPaid.Checked, Me.radbtnIncoming.Checked, Me.radbtnBothInOut.Checked, Me.radbtnBothPaidUnpaid.Checked, Me.cbExport.Checked, mysettings.GlobalFilter)
                    HideGridandCountLabels(False)

                    Me.Cursor = Cursors.Default
                End If
            Catch ex As Exception
                HideGridandCountLabels(False)
                Me.Cursor = Cursors.Default
            End Try
        End If
        ' Moves back to the invoice that was current before the redraw. If the grid was empty
        ' beforehand, InvoiceNumber is still 0 here.
        If Me.dgCashbook.RowCount > 0 Then
            CBInvoicesSource.Position = CBInvoicesSource.Find("InvoiceNumber", InvoiceNumber)
        End If

    End Sub

    ''' <summary>
    ''' Opens a fixed guidance page through the shell, so it shows in the user's default browser.
    ''' </summary>
    Private Sub NewToMarginScheme_Click(sender As Object, e As EventArgs) Handles NewToMarginScheme.Click

        ' Open the noted URL in a default browser
        Call System.Diagnostics.Process.Start("https://www.gov.uk/vat-vehicle-sales")

    End Sub

    ''' <summary>
    ''' Adds a new invoice for the category in the first selected row of dgCategories, then clicks
    ''' the cash-book header button to switch to the cash-book view. At least one row must be
    ''' selected, because SelectedRows(0) is read unconditionally.
    ''' </summary>
    Private Sub MTAiEnterTransactionForCategory2_Click(sender As Object, e As EventArgs) Handles MTAiEnterTransactionForCategory2.Click

        Dim Category As String
        Category = dgCategories.SelectedRows(0).Cells("Category").Value.ToString

        If Category Is Nothing Then
            Exit Sub
        Else
            AddInvoice(Category, 0, Nothing)
            btnHeaderCashbook.PerformClick()

        End If

    End Sub

    ''' <summary>
    ''' Hover effects on the help button are delegated to shared helpers that take the button as
    ''' sender.
    ''' </summary>
    Private Sub btnHelp_MouseEnter(sender As Object, e As EventArgs) Handles btnHelp.MouseEnter
        HelpButtonEnter(sender)
    End Sub
    Private Sub btnHelp_MouseLeave(sender As Object, e As EventArgs) Handles btnHelp.MouseLeave

        HelpButtonLeave(sender)
    End Sub

    Private Sub lblClearReference_Click(sender As Object, e As EventArgs) Handles lblClearReference.Click
        Me.tbReference.Clear()
    End Sub

    ''' <summary>
    ''' Finds the header button that is currently active, so the search can recolour it once the
    ''' dialog closes.
    ''' </summary>
    Private Sub SearchCashBookPaymentsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SearchCashBookPaymentsToolStripMenuItem.Click
        Dim CurrentButton As Button
        CurrentButton = GetCurrentHeaderButton()
        SeachForCashBookPaymentReferences(CurrentButton)
    End Sub
    ''' <summary>
    ''' Shows the payment-references dialog modally. After it closes, the given button's background
    ''' is set to teal. Any exception is logged along with the application version.
    ''' </summary>
    Public Sub SeachForCashBookPaymentReferences(CurrentButton As Button)
        Dim fmXXX As New fmCashBookReferences
        Try

            fmXXX.ShowDialog()
            CurrentButton.BackColor = Color.Teal
        Catch ex As Exception
            AddLogOnLine(ex.Message & "Print report failed. fm1-12329. Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try

    End Sub

    Private Sub btnViewEditPayments_MouseEnter(sender As Object, e As EventArgs)
        EnterButton(sender)
    End Sub

    Private Sub btnViewEditPayments_MouseLeave(sender As Object, e As EventArgs)
        LeaveButton(sender)
    End Sub


    Private Sub btnSelectContacts_Click(sender As Object, e As EventArgs)

        Me.Close()

    End Sub
    ''' <summary>
    ''' Both menu items reuse the stock grid's double-click handler with Nothing for sender and
    ''' event args, so that handler must cope with null arguments.
    ''' </summary>
    Private Sub EditTheSelectedVehiclesDetailsToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles EditTheSelectedVehiclesDetailsToolStripMenuItem1.Click
        dgSorStock_CellDoubleClick(Nothing, Nothing)
    End Sub

    Private Sub MTAiEditSor2_Click(sender As Object, e As EventArgs) Handles MTAiEditSor2.Click

        dgSorStock_CellDoubleClick(Nothing, Nothing)

    End Sub


    ''' <summary>
    ''' Shows ex-stock margins for a chosen date range. The radio button is used as a momentary
    ''' trigger: every exit path unchecks it. Each uncheck raises this handler again, which then
    ''' leaves at once through the Not Checked branch.
    ''' </summary>
    Private Sub radbtnExStockMargins_CheckedChanged(sender As Object, e As EventArgs) Handles radbtnExStockMargins.CheckedChanged
        Me.Cursor = Cursors.WaitCursor

        If Not radbtnExStockMargins.Checked Then
            Me.Cursor = Cursors.Default
            Exit Sub
        Else
            ' The count is taken before any date filter is applied, so it reflects whatever filter
            ' SISource already had.
            If SISource.Count = 0 Then
                MessageBox.Show("There are currently no ex-stock items.", "No margins to display", MessageBoxButtons.OK, MessageBoxIcon.Information)
                radbtnExStockMargins.Checked = False
                Me.Cursor = Cursors.Default
                Exit Sub
            Else
                ' A True result from the cash-book password check cancels the view.
                If CheckCBPasswordIsSet() Then
                    radbtnExStockMargins.Checked = False
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If
            End If
        End If

        Dim strCurrentSISearch As String = SISource.Filter
        Dim fmExStockMargins As New fmStockMargins
        Dim MarginBoldFont As New Font("Microsoft Sans Serif", 11, FontStyle.Underline, GraphicsUnit.Pixel)
        ' Both filters are saved here and written back on every exit after this point that changes
        ' them.
        Dim OldSISearch As String = SISource.Filter
        Dim OldPISearch As String = PISource.Filter

        Dim cellstyle As New DataGridViewCellStyle()
        Dim cellstyle2 As New DataGridViewCellStyle()
        Dim cellstyle3 As New DataGridViewCellStyle()
        Dim cellstyleMain As New DataGridViewCellStyle()
        Dim cellstyleSP As New DataGridViewCellStyle()

        ' The range dialog defaults to the twelve months ending today. DateAdd takes the From date
        ' one year back from the To date.
        Dim dateRange As New fmSelectDateRange
        dateRange.Text = "Select period for ex-stock margins to view."
        dateRange.dtTo.Value = Today.Date
        dateRange.dtFrom.Value = DateAdd(DateInterval.Month, -12, dateRange.dtTo.Value)
        If dateRange.ShowDialog <> Windows.Forms.DialogResult.OK Then
            Me.Cursor = Cursors.Default
            radbtnExStockMargins.Checked = False
            Exit Sub
        Else
            ' StartDate, EndDate and the two filter strings are not declared in this method, so
            ' they keep their values after the handler returns.
            StartDate = dateRange.dtFrom.Value.Date
            EndDate = dateRange.dtTo.Value.Date
            Dim startDay As Integer = Microsoft.VisualBasic.DateAndTime.Day(dateRange.dtFrom.Value)
            Dim startMonth As Integer = Microsoft.VisualBasic.DateAndTime.Month(dateRange.dtFrom.Value)
            Dim startYear As Integer = Microsoft.VisualBasic.DateAndTime.Year(dateRange.dtFrom.Value)
            ' DataView filter expressions need dates as #month/day/year# literals in that order
            ' whatever the locale. For example, day 5 of month 3 of year Y becomes "#3/5/Y#".
            StartDateString = "#" & startMonth.ToString & "/" & startDay.ToString & "/" & startYear.ToString & "#"

            Dim endDay As Integer = Microsoft.VisualBasic.DateAndTime.Day(dateRange.dtTo.Value)
            Dim endMonth As Integer = Microsoft.VisualBasic.DateAndTime.Month(dateRange.dtTo.Value)
            Dim endYear As Integer = Microsoft.VisualBasic.DateAndTime.Year(dateRange.dtTo.Value)
            EndDateString = "#" & endMonth.ToString & "/" & endDay.ToString & "/" & endYear.ToString & "#"
            ' Both bounds are inclusive. Because the literals carry no time, a DateOfSale holding
            ' a time later than midnight on the end day falls outside the range.
            SISource.Filter = "DateOfSale >= " & StartDateString & " and DateOfSale <= " & EndDateString
            PISource.Filter = "DateOfPurchase >= " & StartDateString & " and DateOfPurchase <= " & EndDateString

            ' More than 100 sales in range asks for confirmation. Any answer other than Yes (No,
            ' Cancel or closing the box) restores both filters and unchecks the button.
            If SISource.Count > 100 Then
                If MessageBox.Show("This operation may take a few minutes to complete." & vbCrLf & vbCrLf & "Do you want to continue?", "Be advised please.", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Information) <> Windows.Forms.DialogResult.Yes Then
                    SISource.Filter = OldSISearch
                    PISource.Filter = OldPISearch
                    Me.Cursor = Cursors.Default
                    radbtnExStockMargins.Checked = False
                    Exit Sub
                End If
            End If
        End If

        ' Stock-number style: blue, underlined 11-pixel font, with "#0" showing the number as a
        ' whole number.
        With cellstyle
            .Alignment = DataGridViewContentAlignment.MiddleCenter
            .BackColor = SystemColors.ButtonFace
            .SelectionBackColor = SystemColors.ButtonFace
            .SelectionForeColor = Color.Blue
            .ForeColor = Color.Blue
            .Format = "#0"
            .Font = MarginBoldFont
        End With
        With cellstyleMain
            .Alignment = DataGridViewContentAlignment.MiddleLeft
            .BackColor = SystemColors.ButtonFace
            .SelectionBackColor = SystemColors.ButtonFace
        End With
        With cellstyleSP
            .BackColor = SystemColors.ButtonFace
            .SelectionBackColor = SystemColors.ButtonFace
            .Alignment = DataGridViewContentAlignment.MiddleCenter
        End With
        ' Currency style used for the SIV, sold price and margin columns. BackColor is assigned
        ' twice; the later ButtonFace value is the one that takes effect.
        With cellstyle2
            .BackColor = SystemColors.Info
            .SelectionBackColor = SystemColors.ButtonFace
            .Alignment = DataGridViewContentAlignment.MiddleRight
            .ForeColor = SystemColors.WindowText
            .BackColor = SystemColors.ButtonFace
            .Format = "C2"
        End With
        ' Short-date style, applied to the date of sale and also to the days-in-stock column.
        With cellstyle3
            .BackColor = SystemColors.ButtonFace
            .SelectionBackColor = SystemColors.ButtonFace
            .Format = "d"
            .Alignment = DataGridViewContentAlignment.MiddleCenter
        End With

        ' Defines the margins grid's eight columns only; no rows are added here. Styles are
        ' assigned by column index, so the Add order and the indexes 0 to 7 must stay in step.
        With fmExStockMargins.dgMargins
            .Columns.Clear()
            .Columns.Add("StockNumber", "Stock No.")
            .Columns(0).DefaultCellStyle = cellstyle
            .Columns(0).HeaderCell.Style.WrapMode = DataGridViewTriState.False
            .Columns(0).AutoSizeMode = DataGridViewAutoSizeColumnMode.ColumnHeader
            .Columns(0).HeaderText = "Stock No."
            .Columns.Add("DateOfSale", "Date of Sale")
            .Columns(1).DefaultCellStyle = cellstyle3
            .Columns(1).HeaderCell.Style.WrapMode = DataGridViewTriState.False
            .Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.ColumnHeader
            .Columns(1).HeaderText = "Date of Sale"
            .Columns.Add("DaysInStock", "Days In Stock")
            .Columns(2).DefaultCellStyle = cellstyle3
            .Columns(2).HeaderCell.Style.WrapMode = DataGridViewTriState.False
            .Columns(2).AutoSizeMode = DataGridViewAutoSizeColumnMode.ColumnHeader
            .Columns(2).HeaderText = "Days In Stock"
            .Columns.Add("SalesPerson", "Sales Person")
            .Columns(3).DefaultCellStyle = cellstyleSP
            .Columns(3).HeaderCell.Style.WrapMode = DataGridViewTriState.False
            .Columns(3).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            .Columns(3).HeaderText = "Sales Person"

            .Columns.Add("MakeAndModel", "Make and Model")
            .Columns(4).DefaultCellStyle = cellstyleMain
            .Columns(4).HeaderCell.Style.WrapMode = DataGridViewTriState.False
            ' Make and Model takes up whatever width the other columns leave.
            .Columns(4).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            .Columns(4).HeaderText = "Make and Model"

            .Columns.Add("SIV", "SIV")
            .Columns(5).DefaultCellStyle = cellstyle2
            .Columns(5).HeaderCell.Style.WrapMode = DataGridViewTriState.False
            .Columns(5).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            .Columns(5).HeaderText = "SIV"
            .Columns.Add("SoldPrice", "Sold Price")
            .Columns(6).DefaultCellStyle = cellstyle2
            .Columns(6).HeaderCell.Style.WrapMode = DataGridViewTriState.False
            .Columns(6).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            .Columns(6).HeaderText = "Sold Price"
            .Columns.Add("Margin", "Margin")
            .Columns(7).DefaultCellStyle = cellstyle2
            .Columns(7).HeaderCell.Style.WrapMode = DataGridViewTriState.False
            .Columns(7).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            .Columns(7).HeaderText = "Margin"

        End With
        Me.StatusStrip1.Items(0).ForeColor = SystemColors.ControlText
        Me.StatusStrip1.Items(0).Text = "View ex-stock margins."
        fmExStockMargins.InStockMargin = False
        fmExStockMargins.Cursor = Cursors.Default

        Try
            ' Blocks until the margins dialog closes. During that time SISource and PISource still
            ' hold the date-range filters. Exceptions from the dialog are logged rather than
            ' shown.
            fmExStockMargins.ShowDialog()
        Catch ex As Exception
            AddLogOnLine(ex.Message & " Error printing Ex-Stock Margins report.  fm1-12916" & "Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try

        ' Unchecking re-enters this handler, which exits early, and the two sources get back the
        ' filters they had before.
        radbtnExStockMargins.Checked = False
        SISource.Filter = OldSISearch
        PISource.Filter = OldPISearch
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' A double-click on a stock-number cell (column 4 when Incoming or Outgoing is set, column 12
    ''' when a paid-state option is set) opens the vehicle. An in-stock vehicle goes to the in-stock
    ''' editor; any other goes to LoadSI for its sale. Any other double-click edits the invoice in
    ''' the row's first cell. A null event or a header row (RowIndex below 0) does nothing but reset
    ''' the cursor.
    ''' </summary>
    Private Sub dgCashbook_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgCashbook.CellDoubleClick
        Me.Cursor = Cursors.WaitCursor
        Dim fmSI As New fmSI
        If e Is Nothing Then
            Me.Cursor = Me.DefaultCursor
            Exit Sub
        End If
        If e.RowIndex < 0 Then
            Me.Cursor = Me.DefaultCursor
            Exit Sub
        End If
        ' was it a click on a tax point stock number? If so and stock info is still in stock get pre filled and colour changed tax point info.
        Try
            ' A DBNull stock number gives an empty string and is not numeric, so such rows fall
            ' through to invoice editing. Any exception in this block is swallowed and also falls
            ' through.
            If IsNumeric(Me.dgCashbook.SelectedRows(0).Cells("StockNumber").Value.ToString) And Me.dgCashbook.SelectedRows(0).Cells("StockNumber").Value.ToString <> "" Then
                Dim StockNumber As Integer = CInt(Me.dgCashbook.SelectedRows(0).Cells("StockNumber").Value)
                If StockNumber > 0 Then
                    ' No point doubleclick on a stock number if they have selected "both"
                    If (radbtnIncoming.Checked Or radbtnOutgoing.Checked) And e.ColumnIndex = 4 Then

                        Dim CurrentPurchaseInvoiceRow As MTAv3DataSet.PurchaseInvoiceRow

                        CurrentPurchaseInvoiceRow = ds.PurchaseInvoice.FindByStockNumber(StockNumber)
                        ' When no purchase invoice has this stock number, nothing is opened and
                        ' the Exit Sub below still ends the handler.
                        If CurrentPurchaseInvoiceRow Is Nothing Then
                        Else
                            If CurrentPurchaseInvoiceRow.InStock Then

                                EditInStockVehicle(0, False, False, StockNumber, False, False)

                            Else
                                fmSI.StockNumber = StockNumber
                                LoadSI(StockNumber, False)
                            End If
                        End If
                        Exit Sub
                    ElseIf (radbtnBothPaidUnpaid.Checked Or radbtnPaid.Checked Or radbtnUnpaid.Checked) And e.ColumnIndex = 12 Then

                        Dim CurrentPurchaseInvoiceRow As MTAv3DataSet.PurchaseInvoiceRow

                        CurrentPurchaseInvoiceRow = ds.PurchaseInvoice.FindByStockNumber(StockNumber)
                        If CurrentPurchaseInvoiceRow Is Nothing Then
                        Else
                            If CurrentPurchaseInvoiceRow.InStock Then

                                EditInStockVehicle(0, False, False, StockNumber, False, False)

                            Else
                                fmSI.StockNumber = StockNumber
                                LoadSI(StockNumber, False)
                            End If
                        End If
                        Exit Sub

                    End If
                Else

                End If
            Else


            End If
        Catch ex As Exception
        End Try
        ' Not tax point or export so proceed
        Dim InvoiceNumber As Integer
        ' A row whose first cell is not numeric ends the handler without editing.
        If IsNumeric(Me.dgCashbook.CurrentRow.Cells(0).Value.ToString) Then
            InvoiceNumber = Me.dgCashbook.CurrentRow.Cells(0).Value
        Else
            Me.Cursor = Me.DefaultCursor
            Exit Sub
        End If


        EditInvoice(InvoiceNumber)
        ' After EditInvoice returns, every row whose first cell matches the invoice is selected
        ' and scrolled into view. With more than one match, the last one stays at the top.
        For Each row As DataGridViewRow In dgCashbook.Rows

            If CInt(row.Cells(0).Value) = InvoiceNumber Then
                dgCashbook.Rows(row.Index).Selected = True

                dgCashbook.FirstDisplayedScrollingRowIndex = row.Index

            End If
        Next
        Me.Cursor = Me.DefaultCursor

    End Sub

    ''' <summary>
    ''' Opens a fixed guidance page in the default browser. Unlike the margin-scheme link, a failure
    ''' to start the browser is caught and logged.
    ''' </summary>
    Private Sub ToolStripMenuItemVATExports_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItemVATExports.Click

        ' Open the noted URL in a default browser
        Try

            Call System.Diagnostics.Process.Start("https://www.gov.uk/guidance/vat-exports-dispatches-and-supplying-goods-abroad")

        Catch ex As Exception
            AddLogOnLine(ex.Message & " Process start error 13189. Version: " & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Both the context menu item and the toolbar menu item print the same stock list.
    ''' </summary>
    Private Sub ToolStripMenuItem6_Click(sender As Object, e As EventArgs) Handles ContextPrintDisplayedStockList.Click, ToolStripMenuItem6.Click
        PrintDisplayedInStockList()

    End Sub

    ''' <summary>
    ''' Prints the in-stock list through the Crystal Reports viewer. The report file is chosen by
    ''' the NIDealer setting, bound to the whole dataset and sorted like the in-stock grid. Finally
    ''' radbtnCategories is unchecked and the cursor reset.
    ''' </summary>
    Private Sub PrintDisplayedInStockList()

        Try
            Me.Cursor = Cursors.WaitCursor
            Dim frmReport As New fmReport
            Dim myreport As New ReportDocument
            Try

                Me.Cursor = Cursors.WaitCursor

                With frmReport
                    If mysettings.NIDealer Then
                        ' The NI report is fetched by DownloadReportNI before its path is given to
                        ' the report document, so the file is in place when it loads.
                        DownloadReportNI("StockLista.rpt")
                        myreport.FileName = "rassdk://" & My.Application.Info.DirectoryPath & "\ReportsNI\StockLista.rpt"
                    Else
                        myreport.FileName = "rassdk://" & My.Application.Info.DirectoryPath & "\Reports\StockList.rpt"
                    End If
                    myreport.SetDataSource(ds)
                    .CrystalReportViewer1.ReportSource = myreport
                    .CrystalReportViewer1.Zoom(2)
                    .Text = "Stock List"
                    .Height = 745
                    .Width = 938

                    ' When the grid has no sorted column, or the report's first table has no field
                    ' by that column's name, F1 ends up Nothing. The first sort field then keeps
                    ' its own field or is left unchanged by the swallowed exception.
                    Dim ColumnHeader = dgInStock.SortedColumn
                    Dim SortOrder = dgInStock.SortOrder
                    Dim F1 As FieldDefinition
                    Try
                        F1 = myreport.Database.Tables(0).Fields(ColumnHeader.Name)
                    Catch ex As Exception
                        F1 = Nothing
                    End Try
                    Try
                        myreport.DataDefinition.SortFields(0).Field = F1
                    Catch ex As Exception

                    End Try

                    ' In the Windows Forms SortOrder enum, 1 is Ascending. Any other value,
                    ' including no sort at all, gives descending. If the report has no sort field,
                    ' these lines throw and the error handling below takes over.
                    If SortOrder = 1 Then
                        myreport.DataDefinition.SortFields(0).SortDirection = CrystalDecisions.Shared.SortDirection.AscendingOrder
                    Else
                        myreport.DataDefinition.SortFields(0).SortDirection = CrystalDecisions.Shared.SortDirection.DescendingOrder
                    End If

                    ' The viewer is modal, so the report is disposed only after the user closes
                    ' it.
                    .ShowDialog()

                    myreport.Dispose()
                End With
                radbtnCategories.Checked = False

            Catch ex As Exception
                ' A missing Crystal Reports engine assembly is detected from the exception message
                ' and reported with its own notice. Every other error is shown and logged.
                myreport.Dispose()
                If InStr(ex.Message, "Could not load file or assembly 'CrystalDecisions.CrystalReports.Engine") > 0 Then
                    NotifyCrystalReportsNotInstalled(ex.Message, "")
                Else
                    MessageBox.Show(ex.Message, "Error fm1-6119", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    AddLogOnLine(ex.Message & " fm1-7211 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
                End If
            Finally
                radbtnCategories.Checked = False
                Me.Cursor = Cursors.Default
            End Try


        Catch ex As Exception
            ' Catches failures that happen outside the inner Try, such as creating the report form
            ' or the report document.
            If InStr(ex.Message, "Could not load file or assembly 'CrystalDecisions.CrystalReports.Engine") > 0 Then
                NotifyCrystalReportsNotInstalled(ex.Message, "")
            Else
                MessageBox.Show(ex.Message, "Error fm1-6861", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                AddLogOnLine(ex.Message & " fm1-7223 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
            End If

        End Try

    End Sub

    ''' <summary>
    ''' The menu item reuses the header-button handler with Nothing as its argument.
    ''' </summary>
    Private Sub ViewPrintCashBookInvoicesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ViewCashBookInvoicesToolStripMenuItem.Click
        CashBookHeaderButtonClicked(Nothing)
    End Sub

    ''' <summary>
    ''' Acts as a momentary trigger. Checking it prints, and then it is unchecked unless
    ''' PrintCashBookInvoices has already unchecked it. Unchecking raises this handler again, which
    ''' does nothing because Checked is False.
    ''' </summary>
    Private Sub radbtnCashBookInvoices_CheckedChanged(sender As Object, e As EventArgs) Handles radbtnCashBookInvoices.CheckedChanged
        If Me.radbtnCashBookInvoices.Checked Then
            PrintCashBookInvoices()
            If Me.radbtnCashBookInvoices.Checked Then
                Me.radbtnCashBookInvoices.Checked = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' Checking the box enables the description filter, clears "all invoices" and moves focus to
    ''' the text box. Unchecking it disables and empties the filter and redraws the grid. In both
    ''' cases focus then returns to the grid.
    ''' </summary>
    Private Sub cbDescription_CheckedChanged(sender As Object, e As EventArgs) Handles cbDescription.CheckedChanged
        If cbDescription.Checked Then
            cbAllInvoices.CheckState = CheckState.Unchecked

            tbDescription.Enabled = True
            tbDescription.BackColor = SystemColors.Window
            lblClearDescription.Visible = True
            Me.ActiveControl() = Me.gpbxDescription
            If tbDescription.CanFocus Then
                tbDescription.Focus()
            End If

        Else
            tbDescription.Enabled = False
            tbDescription.BackColor = SystemColors.Control
            lblClearDescription.Visible = False
            ' Clearing text that was not empty raises TextChanged, which redraws the grid once
            ' before the explicit redraw below.
            tbDescription.Text = String.Empty
            ' When none of the five filter boxes is left checked, the "all invoices" box is
            ' checked again so at least one filter option is always set.
            If Me.cbStockNumber.CheckState = CheckState.Unchecked And Me.cbContact.CheckState = CheckState.Unchecked And Me.cbDates.CheckState = CheckState.Unchecked And Me.cbDescription.CheckState = CheckState.Unchecked And Me.cbCategory.CheckState = CheckState.Unchecked Then
                Me.cbAllInvoices.CheckState = CheckState.Checked
            End If

            DrawCBGrid(DtTmPkrFrom.Value.Date, DtTmPkrTo.Value.Date, tbStockNumber.Text, combCategory.Text, tbReference.Text, tbDescription.Text, tbContact.Text, radbtnPaid.Checked, radbtnIncoming.Checked, radbtnBothInOut.Checked, radbtnBothPaidUnpaid.Checked, cbExport.Checked, mysettings.GlobalFilter)

        End If

        If Me.dgCashbook.CanFocus Then
            Me.dgCashbook.Focus()
        End If
    End Sub

    Private Sub lblClearDescription_Click(sender As Object, e As EventArgs) Handles lblClearDescription.Click
        Me.tbDescription.Clear()
    End Sub

    ''' <summary>
    ''' Each help icon opens a new modal help form on every click.
    ''' </summary>
    Private Sub PictureBox7_Click(sender As Object, e As EventArgs) Handles PictureBox7.Click
        Dim fm As New fmHelpCBDateRange
        fm.ShowDialog()
    End Sub

    Private Sub PictureBox5_Click(sender As Object, e As EventArgs) Handles PictureBox5.Click
        Dim fm As New fmHelpCBCategory
        fm.ShowDialog()
    End Sub

    Private Sub PictureBox8_Click(sender As Object, e As EventArgs) Handles PictureBox8.Click
        Dim fm As New fmHelpCBPrintReport
        fm.ShowDialog()
    End Sub

    Private Sub PictureBox4_Click(sender As Object, e As EventArgs) Handles PictureBox4.Click
        Dim fm As New fmHelpCBReference
        fm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Every edit to the description redraws the cash book, using the current values of all filter
    ''' controls.
    ''' </summary>
    Private Sub tbDescription_TextChanged(sender As Object, e As EventArgs) Handles tbDescription.TextChanged
        DrawCBGrid(DtTmPkrFrom.Value.Date, DtTmPkrTo.Value.Date, tbStockNumber.Text, combCategory.Text, tbReference.Text, tbDescription.Text, tbContact.Text, radbtnPaid.Checked, radbtnIncoming.Checked, radbtnBothInOut.Checked, radbtnBothPaidUnpaid.Checked, cbExport.Checked, mysettings.GlobalFilter)

    End Sub

    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click
        Dim fm As New fmHelpCBDescription
        fm.ShowDialog()
    End Sub

    Private Sub PictureBox6_Click(sender As Object, e As EventArgs) Handles PictureBox6.Click
        Dim fm As New fmHelpCBContactfm
        fm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Two menu items share this handler for the in-stock help form.
    ''' </summary>
    Private Sub ToolStripMenuItem5_Click_1(sender As Object, e As EventArgs) Handles MenuInStockVehiclesAdvice.Click, ToolStripMenuItem7.Click
        Dim fm As New fmHelpInStock
        fm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Two menu items share this handler for the ex-stock help form.
    ''' </summary>
    Private Sub ToolStripMenuItem8_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem8.Click, ToolStripMenuItem10.Click
        Dim fm As New fmHelpExStock
        fm.ShowDialog()
    End Sub

End Class
