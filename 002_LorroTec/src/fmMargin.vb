' This form lists the cashbook invoices booked against one stock number in a grid, leaving out the
' vehicle, warranty, road tax, finance-settlement and import categories, and ends the list with a
' totals row. It also colours rows whose balance is not zero, lets the user edit or delete the
' highlighted invoice, and prints a Crystal Reports margin report. DrawMarginGrid fills the grid
' and adds into the ExVATTotal, VATTotal and InvoiceAmountTotal fields. ColourMarginGrid, the edit
' and delete handlers and the report all rely on the totals row being last and on those fields.
' Callers must set the public fields SIV, Trade, Retail, StockNumber and OverallMarginString and
' draw the grid before the report is printed.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports VB = Microsoft.VisualBasic
Public Class fmMargin

    ''' <summary>
    ''' Stock number that the report button passes to PrintInStockMarginReport.
    ''' </summary>
    Public StockNumber As Integer
    ''' <summary>
    ''' SIV, Trade and Retail are sent unchanged to the report as parameters of the same names.
    ''' </summary>
    Public SIV As Double
    Public Trade As Double
    Public Retail As Double
    Public CashbookCost As Double
    ''' <summary>
    ''' Added, unrounded, to the margin in GetExVATMarginForExStockVehicle when a VAT-qualifying
    ''' purchase that is no longer in stock is sold at a zero VAT rate.
    ''' </summary>
    Public InvoiceExVATTotal As Double
    Public InvoiceIncVATTotal As Double

    ''' <summary>
    ''' Shared, so every instance of the form uses one value. It is reapplied to CBInvoicesSource
    ''' after an invoice is edited from the grid.
    ''' </summary>
    Public Shared CashbookFilter As String
    Public ExVATMargin As Double
    Public SoldPrice As Double
    Public MarginParameterForReport As Double
    Public WarrantyVAT As Decimal
    Public WarrantyMargin As Decimal
    Public WarrantyNetMargin As Decimal
    Public WarrantySalePrice As Decimal
    Public WarrantySalePriceExVAT As Decimal
    Public WarrantyPurchasePrice As Decimal
    Public WarrantyPurchaseVATRate As Decimal
    Public WarrantyPurchasePriceExVAT As Decimal
    Public EffectiveMargin As Decimal
    ''' <summary>
    ''' Converted with CDec when the report is printed, so it must hold decimal text such as
    ''' "1500.00". Any other text throws an error, which the report's outer handler shows as a
    ''' warning.
    ''' </summary>
    Public OverallMarginString As String
    ''' <summary>
    ''' These running totals are only ever added to, never reset. A second DrawMarginGrid call on
    ''' the same instance adds onto the earlier totals, and the report sends whatever they hold.
    ''' </summary>
    Public ExVATTotal As Decimal
    Public VATTotal As Decimal
    Public InvoiceAmountTotal As Decimal

    ''' <summary>
    ''' Rebuilds the grid columns from scratch, so repeated calls do not duplicate them. Rows.Add in
    ''' DrawMarginGrid fills cells by position, so the order here must stay InvoiceNumber, date,
    ''' description, from, to, VAT rate, ex VAT, VAT, amount, balance. The delete handler also reads
    ''' the hidden InvoiceNumber column as Cells(0).
    ''' </summary>
    Private Sub SetUpMarginGridColumns()
        With Me.dgMargin
            .Columns.Clear()
            ' Kept hidden but present, because the edit and delete handlers read the invoice
            ' number from the current row.
            .Columns.Add("InvoiceNumber", "InvoiceNumber")
            .Columns("InvoiceNumber").Visible = False
            .Columns("InvoiceNumber").DataPropertyName = "InvoiceNumber"

            .Columns.Add("InvoiceDate", "Date")
            .Columns("InvoiceDate").Width = 70
            .Columns("InvoiceDate").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("InvoiceDate").SortMode = DataGridViewColumnSortMode.Automatic
            .Columns("InvoiceDate").DataPropertyName = "InvoiceDate"

            .Columns.Add("Description", "Description")
            .Columns("Description").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            .Columns("Description").DefaultCellStyle = m1.TextStyleLeft
            .Columns("Description").SortMode = DataGridViewColumnSortMode.Automatic
            .Columns("Description").DataPropertyName = "Description"

            .Columns.Add("InvoiceFrom", "Invoice From")
            .Columns("InvoiceFrom").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            .Columns("InvoiceFrom").DefaultCellStyle = m1.TextStyleLeft
            .Columns("InvoiceFrom").SortMode = DataGridViewColumnSortMode.Automatic
            .Columns("InvoiceFrom").DataPropertyName = "InvoiceFrom"

            .Columns.Add("InvoiceTo", "Invoice To")
            .Columns("InvoiceTo").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            .Columns("InvoiceTo").DefaultCellStyle = m1.TextStyleLeft
            .Columns("InvoiceTo").SortMode = DataGridViewColumnSortMode.Automatic
            .Columns("InvoiceTo").DataPropertyName = "InvoiceTo"

            .Columns.Add("VATRate", "VAT Rate %")
            .Columns("VATRate").Width = 90
            .Columns("VATRate").SortMode = DataGridViewColumnSortMode.Automatic
            .Columns("VATRate").DefaultCellStyle = m1.DecimalStyle
            .Columns("VATRate").DataPropertyName = "VATRate"
            .Columns("VATRate").AutoSizeMode = DataGridViewAutoSizeColumnMode.ColumnHeader

            .Columns.Add("ExVAT", "Ex VAT")
            .Columns("ExVAT").Width = 90
            .Columns("ExVAT").SortMode = DataGridViewColumnSortMode.Automatic
            .Columns("ExVAT").DefaultCellStyle = m1.CurrencyStyle
            .Columns("ExVAT").DataPropertyName = "ExVAT"
            .Columns("ExVAT").AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells

            .Columns.Add("VAT", "VAT")
            .Columns("VAT").Width = 90
            .Columns("VAT").SortMode = DataGridViewColumnSortMode.Automatic
            .Columns("VAT").DefaultCellStyle = m1.CurrencyStyle
            .Columns("VAT").AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            .Columns("VAT").DataPropertyName = "VATAmount"

            .Columns.Add("InvoiceAmount", "Amount")
            .Columns("InvoiceAmount").Width = 90
            .Columns("InvoiceAmount").SortMode = DataGridViewColumnSortMode.Automatic
            .Columns("InvoiceAmount").DefaultCellStyle = m1.CurrencyStyle
            .Columns("InvoiceAmount").DataPropertyName = "InvoiceAmount"
            .Columns("InvoiceAmount").AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells

            .Columns.Add("Balance", "Balance")
            .Columns("Balance").Width = 90
            .Columns("Balance").SortMode = DataGridViewColumnSortMode.Automatic
            .Columns("Balance").DefaultCellStyle = m1.CurrencyStyle
            .Columns("Balance").DataPropertyName = "Balance"
            .Columns("Balance").AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells

            .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .ColumnHeadersDefaultCellStyle.BackColor = SystemColors.ButtonFace
            .ColumnHeadersDefaultCellStyle.ForeColor = SystemColors.WindowText
        End With
    End Sub

    ''' <summary>
    ''' Reuses the double-click handler. Passing Nothing for both arguments works because that
    ''' handler uses only CurrentRow, never sender or e.
    ''' </summary>
    Private Sub EditTheHighlightedInvoiceToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EditTheHighlightedInvoiceToolStripMenuItem.Click
        Call Me.dgMargin_CellDoubleClick(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' StockNumberString is joined straight into a DataTable filter expression, so it must be
    ''' numeric text. If the filter fails, the error is logged and the method leaves before the
    ''' columns are rebuilt, so the grid keeps its earlier rows.
    ''' </summary>
    Public Sub DrawMarginGrid(StockNumberString As String, OverallMarginString As String)
        fm1.Cursor = Cursors.WaitCursor

        Dim i As Integer
        Dim ExVAT As Decimal
        Dim VAT As Decimal
        Dim InvoiceAmount As Decimal
        Dim VatRate As Decimal
        Dim Balance As Decimal

        Dim dv() As DataRow
        Try
            ' Selects the invoices for the stock number whose Category is none of the listed
            ' purchase, sale, deposit, warranty, road tax, finance and import categories.
            dv = ds.CBInvoices.Select("StockNumber = " + StockNumberString + _
                                      " and Category <> 'Vehicle Purchases'" +
                                      " and Category <> 'Vehicle Payments Outstanding'" +
                                      " and Category <> 'Vehicle Deposits'" +
                                      " and Category <> 'Vehicle Sales'" +
                                      " and Category <> 'Vehicle Finance'" +
                                      " and Category <> 'Warranty Sales'" +
                                      " and Category <> 'Warranty Purchases'" +
                                      " and Category <> 'Road Tax Purchases'" +
                                      " and Category <> 'Finance Settlements'" +
                                      " and Category <> 'GB to NI Imports'" +
                                      " and Category <> 'Road Tax Supplies'")
            SetUpMarginGridColumns()
        Catch ex As Exception
            AddLogOnLine(ex.Message + " fmMargin-131 Version:" + My.Application.Info.Version.ToString(), "", LogCode.CodeError, 0)
            fm1.Cursor = Cursors.Default
            Exit Sub
        End Try
        Me.dgMargin.Rows.Clear()
        Try
            i = 0
            With dgMargin
                For i = 0 To dv.Length - 1
                    ' Amounts are rounded to two places before they are shown and summed, so the
                    ' totals equal the sum of the shown values. Decimal Math.Round rounds halves
                    ' to even, so 2.345 becomes 2.34 and 2.355 becomes 2.36. VATRate and Balance
                    ' are not rounded.
                    ExVAT = Math.Round(CDec(dv(i).Item("ExVAT")), 2)
                    VAT = Math.Round(CDec(dv(i).Item("VATAmount")), 2)
                    InvoiceAmount = Math.Round(CDec(dv(i).Item("InvoiceAmount")), 2)
                    VatRate = CDec(dv(i).Item("VATRate"))
                    Balance = CDec(dv(i).Item("Balance"))

                    ' Rows with an empty InvoiceFrom are shown and totalled with their ex-VAT, VAT
                    ' and amount negated. For example 100, 20 and 120 appear as -100, -20 and -120
                    ' and lower each total by that much. Balance keeps its sign.
                    If dv(i).Item("InvoiceFrom").ToString = String.Empty Or dv(i) Is Nothing Then
                        Me.dgMargin.Rows.Add(dv(i).Item("InvoiceNumber"), _
                                             FormatDateTime(CDate(dv(i).Item("InvoiceDate")), DateFormat.ShortDate), _
                                             dv(i).Item("Description"), _
                                             dv(i).Item("InvoiceFrom"), _
                                             dv(i).Item("InvoiceTo"), VatRate, _
                                             ExVAT * -1, _
                                             VAT * -1, _
                                             InvoiceAmount * -1, _
                                             Balance)
                        Me.ExVATTotal += ExVAT * -1
                        Me.VATTotal += VAT * -1
                        Me.InvoiceAmountTotal += InvoiceAmount * -1
                    Else
                        Me.dgMargin.Rows.Add(dv(i).Item("InvoiceNumber"), FormatDateTime(CDate(dv(i).Item("InvoiceDate")), DateFormat.ShortDate), _
                                             dv(i).Item("Description"), _
                                             dv(i).Item("InvoiceFrom"), _
                                             dv(i).Item("InvoiceTo"), _
                                             VatRate, _
                                             ExVAT, _
                                             VAT, _
                                             InvoiceAmount, _
                                             Balance)

                        Me.ExVATTotal += ExVAT
                        Me.VATTotal += VAT
                        Me.InvoiceAmountTotal += InvoiceAmount
                    End If
                Next
                ' The totals row carries no invoice number. "Totals :" sits in the VAT Rate column
                ' and the three totals are currency strings, with a minus sign rather than
                ' parentheses for negatives and with grouped digits. If any row above throws, for
                ' example CDec on a null amount, the catch below is reached first and no totals
                ' row is added.
                Me.dgMargin.Rows.Add(Nothing, Nothing, Nothing, Nothing, Nothing, _
                    "Totals :", _
                    FormatCurrency(Me.ExVATTotal, 2, TriState.True, TriState.False, TriState.True), _
                    FormatCurrency(Me.VATTotal, 2, TriState.True, TriState.False, TriState.True), _
                    FormatCurrency(Me.InvoiceAmountTotal, 2, TriState.True, TriState.False, TriState.True), _
                    String.Empty)
            End With

            ' Sorting is switched off once the grid is filled, overriding the Automatic modes set
            ' earlier. This keeps the totals row at the bottom, where ColourMarginGrid and the
            ' row-count checks expect it.
            For Each column As DataGridViewColumn In dgMargin.Columns
                column.SortMode = DataGridViewColumnSortMode.NotSortable
            Next

        Catch ex As Exception
            AddLogOnLine(ex.Message + " Error on drawmarginsgrid Version:" + My.Application.Info.Version.ToString(), ex.ToString(), LogCode.CodeError, 0)
        End Try
        ' The cursor is reset after both success and a logged error. The early exit above resets
        ' it separately.
        fm1.Cursor = Cursors.Default
    End Sub


    ''' <summary>
    ''' Returns 0 when there is no sales invoice. The SIV parameter hides the SIV field inside this
    ''' method. Trade sales use PI.TradePrice and other sale types use PI.Price, each minus SIV.
    ''' Only a VAT-qualifying purchase that is not in stock, sold at a zero VAT rate, returns the
    ''' raw difference plus InvoiceExVATTotal. Every other case treats the difference as
    ''' VAT-inclusive at the "Vehicle Payments Outstanding" rate and rounds the ex-VAT result to two
    ''' places. With TradePrice 10000 and SIV 8800, 1200 is passed in as the inclusive amount. Any
    ''' error, including a Nothing PI, is logged and the function returns the default 0.
    ''' </summary>
    Private Function GetExVATMarginForExStockVehicle(PI As MTAv3DataSet.PurchaseInvoiceRow,
                                                     SI As MTAv3DataSet.SalesInvoiceRow,
                                                     SIV As Decimal) As Double
        If SI Is Nothing Then
            Return 0
        Else
            If SI.SaleType = "Trade" Then
                Try
                    If Not PI.InStock Then
                        If PI.VATQualifying And SI.VATRate = 0 Then
                            Return (PI.TradePrice - SIV) + Me.InvoiceExVATTotal
                        Else
                            Return Math.Round(GetExVATAmountFromIncVATAmount(PI.TradePrice - SIV, SetVATRateForCategoryAndDate("Vehicle Payments Outstanding", False)), 2)
                        End If
                    Else
                        Return Math.Round(GetExVATAmountFromIncVATAmount(PI.TradePrice - SIV, SetVATRateForCategoryAndDate("Vehicle Payments Outstanding", False)), 2)
                    End If
                Catch ex As Exception
                    AddLogOnLine(ex.Message + " Error on getting margin for ex-stock Trade sale.  Version:" + My.Application.Info.Version.ToString,
                                 ex.ToString,
                                 LogCode.CodeError, 0)
                End Try
            Else
                Try
                    If Not PI.InStock Then
                        If PI.VATQualifying And SI.VATRate = 0 Then
                            Return (PI.Price - SIV) + Me.InvoiceExVATTotal
                        Else
                            Return Math.Round(GetExVATAmountFromIncVATAmount(PI.Price - SIV, SetVATRateForCategoryAndDate("Vehicle Payments Outstanding", False)), 2)
                        End If
                    Else
                        Return Math.Round(GetExVATAmountFromIncVATAmount(PI.Price - SIV, SetVATRateForCategoryAndDate("Vehicle Payments Outstanding", False)), 2)
                    End If
                Catch ex As Exception
                    AddLogOnLine(ex.Message + " Error on getting margin for in-stock Trade sale.  Version:" + My.Application.Info.Version.ToString,
                                 ex.ToString,
                                 LogCode.CodeError, 0)
                End Try
            End If
        End If
    End Function

    ''' <summary>
    ''' Skips the last row because it is the totals row. If only the totals row exists, the loop
    ''' from 0 to -1 never runs.
    ''' </summary>
    Public Sub ColourMarginGrid()
        Dim value As Integer
        If Not dgMargin.Rows.Count > 0 Then Exit Sub
        With Me.dgMargin
            Dim i As Integer
            For i = 0 To .RowCount - 2  'Last row is the total row
                Try
                    ' CInt rounds halves to even, so a balance of 0.4 or 0.5 becomes 0 and shows
                    ' black, while 0.6 becomes 1 and shows red. A blank cell converts to 0. A
                    ' conversion error on one row is swallowed and that row keeps its earlier
                    ' colours.
                    value = CInt(Me.dgMargin.Rows(i).Cells("Balance").Value)
                    If value <> 0 Then
                        'set forecolor to red if balance <> 0
                        .Rows(i).DefaultCellStyle.ForeColor = Color.Red
                        .Rows(i).DefaultCellStyle.SelectionForeColor = Color.Pink
                    Else
                        .Rows(i).DefaultCellStyle.ForeColor = Color.Black
                        .Rows(i).DefaultCellStyle.SelectionForeColor = Color.White
                    End If
                Catch ex As Exception
                End Try
            Next i
        End With
    End Sub

    ''' <summary>
    ''' A single row means only the totals row is present. The invoice number comes from the hidden
    ''' column of the current row, not from the clicked cell in e.
    ''' </summary>
    Public Sub dgMargin_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgMargin.CellDoubleClick
        If dgMargin.Rows.Count = 1 Then
            MessageBox.Show("There are no rows to edit.", "Empty table.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        'Edit invoice
        Dim invoiceno As Integer
        Try
            ' On the totals row the value is Nothing, so ToString throws and the catch leaves
            ' quietly. Non-numeric text leaves through the Else branch.
            If IsNumeric(Me.dgMargin.Rows(Me.dgMargin.CurrentRow.Index).Cells("InvoiceNumber").Value.ToString()) Then
                If Me.dgMargin.Rows(Me.dgMargin.CurrentRow.Index).Cells("InvoiceNumber").Value.ToString = "" Then
                    Exit Sub
                Else
                    invoiceno = CInt(Me.dgMargin.Rows(Me.dgMargin.CurrentRow.Index).Cells("InvoiceNumber").Value)
                End If
            Else
                Exit Sub
            End If
        Catch ex As Exception
            Exit Sub
        End Try

        Try
            fm1.EditInvoice(invoiceno)
        Catch ex As Exception
            AddLogOnLine(ex.Message + "Error on dgMarginCellDoubleClick Version:" + My.Application.Info.Version.ToString(), ex.ToString(), LogCode.CodeError, 0)
        End Try

        ' CashbookFilter is reapplied to CBInvoicesSource whether or not the edit succeeded.
        CBInvoicesSource.Filter = CashbookFilter
        Dim rowsCBInvoices As MTAv3DataSet.CBInvoicesRow
        rowsCBInvoices = ds.CBInvoices.FindByInvoiceNumber(invoiceno)
        If rowsCBInvoices Is Nothing Then
            'do nothing
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Moves the current cell to the cell under the mouse for any button, so the context-menu edit
    ''' and delete act on the row that was clicked. Clicking a header gives index -1, and the
    ''' resulting error is swallowed.
    ''' </summary>
    Private Sub dgMargin_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs) Handles dgMargin.CellMouseDown
        Try
            If dgMargin.Rows.Count > 1 Then
                Me.dgMargin.CurrentCell = Me.dgMargin.Rows(e.RowIndex).Cells(e.ColumnIndex)
            Else
                Exit Sub
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' A count of one or less means no invoice rows, only the totals row at most.
    ''' </summary>
    Private Sub DeleteTheHighlightedInvoiceToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DeleteTheHighlightedInvoiceToolStripMenuItem.Click
        If dgMargin.Rows.Count <= 1 Then
            MessageBox.Show("There are no rows to delete.", "Empty table.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Dim InvoiceNumber As Integer
        ' Cells(0) is the hidden InvoiceNumber column. The totals row holds Nothing, which
        ' Convert.ToString turns into "". That fails IsNumeric, so invoice 0 is looked up and the
        ' handler leaves if no such row exists.
        If IsNumeric(Convert.ToString(Me.dgMargin.Rows(Me.dgMargin.CurrentRow.Index).Cells(0).Value)) Then
            If Me.dgMargin.Rows(Me.dgMargin.CurrentRow.Index).Cells(0).Value.ToString = "" Then
                Exit Sub
            Else
                InvoiceNumber = CInt(Me.dgMargin.Rows(Me.dgMargin.CurrentRow.Index).Cells(0).Value)
            End If
        Else
            InvoiceNumber = 0
        End If
        Dim rowCBInvoices As MTAv3DataSet.CBInvoicesRow = Nothing
        rowCBInvoices = ds.CBInvoices.FindByInvoiceNumber(InvoiceNumber)
        If rowCBInvoices Is Nothing Then Exit Sub
        Dim InvoiceStockNumber As Integer = rowCBInvoices.StockNumber
        Try
            ' The form closes after a successful delete rather than redrawing, so the margin
            ' figures are rebuilt only when the user reopens the analysis. On failure the form
            ' stays open.
            fm1.DeleteInvoice(InvoiceNumber)
            MessageBox.Show("Row successfully deleted.", "Reopen Sales Analysis to update the analysis.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            AddLogOnLine(ex.Message + " Delete highlighted invoice on margin form error.  fmMargin-339 Version:" + My.Application.Info.Version.ToString(), "", LogCode.CodeError, 0)
            Exit Sub
        End Try

        Me.Close()
    End Sub

    ''' <summary>
    ''' Reads the totals left by DrawMarginGrid, so the grid must be drawn first or the totals go
    ''' out as zero. When mysettings.NIDealer is set, the report file is first downloaded into
    ''' ReportsNI and loaded from there. Otherwise it is loaded from the local Reports folder.
    ''' </summary>
    Public Sub PrintInStockMarginReport(StockNumber As Integer)
        Dim fmR As New fmReport
        Dim rptDoc As New ReportDocument
        Try
            Me.Cursor = Cursors.WaitCursor
            With fmR
                .Text = "Margin Report"
                If mysettings.NIDealer Then

                    m1.DownloadReportNI("Margina.rpt")

                    rptDoc.FileName = My.Application.Info.DirectoryPath & "\ReportsNI\Margina.rpt"
                Else
                    rptDoc.FileName = My.Application.Info.DirectoryPath & "\Reports\Margin.rpt"
                End If

                Dim results As IList = CBInvoicesSource.List
                rptDoc.SetDataSource(results)
                rptDoc.SetDataSource(ds)
                rptDoc.SetParameterValue("StockNumber", StockNumber)
                rptDoc.SetParameterValue("ExVATTotal", Me.ExVATTotal)
                rptDoc.SetParameterValue("VATTotal", Me.VATTotal)
                rptDoc.SetParameterValue("InvoiceAmountTotal", Me.InvoiceAmountTotal)
                ' Any margin type other than Retail, Trade or Sold shows an error and leaves. The
                ' Finally block still disposes the report and the viewer form.
                If TypeOfMargin = MarginType.Retail Then
                    rptDoc.SetParameterValue("TypeOfMargin", "Retail")
                ElseIf TypeOfMargin = MarginType.Trade Then
                    rptDoc.SetParameterValue("TypeOfMargin", "Trade")
                ElseIf TypeOfMargin = MarginType.Sold Then
                    rptDoc.SetParameterValue("TypeOfMargin", "Sold")
                Else
                    MessageBox.Show("Error on margin type", "Error fmMargin-205", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
                Dim PI As MTAv3DataSet.PurchaseInvoiceRow = Nothing
                Try
                    ' A typed FindBy call returns Nothing for a missing stock number. PI.Make
                    ' below then throws, and the outer handler shows and logs the error.
                    PI = ds.PurchaseInvoice.FindByStockNumber(StockNumber)
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Error with stock number.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    AddLogOnLine(ex.Message + " margin338 Version:" + My.Application.Info.Version.ToString(), ex.ToString(), LogCode.CodeError, 0)
                    rptDoc.Dispose()
                    fmR.Dispose()
                    Exit Sub
                End Try
                rptDoc.SetParameterValue("Make", PI.Make)
                rptDoc.SetParameterValue("Model", PI.Model)
                rptDoc.SetParameterValue("Reg", PI.Reg)
                rptDoc.SetParameterValue("SIV", SIV)
                rptDoc.SetParameterValue("Trade", Trade)
                rptDoc.SetParameterValue("Retail", Retail)
                Dim VATOnWarranty As Decimal
                Dim MarginAmount As Decimal
                Dim OverallMarginIncWarranty As Decimal
                ' The overall margin sent to the report is the CDec of OverallMarginString plus
                ' the value from FindWarrantyMargin. For example, "1500.00" plus 40 gives 1540,
                ' which is passed as text.
                VATOnWarranty = FindWarrantyMargin(StockNumber)
                MarginAmount = CDec(OverallMarginString)
                OverallMarginIncWarranty = MarginAmount + VATOnWarranty
                rptDoc.SetParameterValue("OverallMarginExVAT", OverallMarginIncWarranty.ToString)
                rptDoc.SetParameterValue("HeaderLine1", Me.lblExplanation.Text)
                rptDoc.PrintOptions.PaperOrientation = PaperOrientation.Landscape
                .CrystalReportViewer1.ReportSource = rptDoc
                .CrystalReportViewer1.Zoom(2)
                .Width = 938
                .Height = 745

                ' ShowDialog blocks until the report window is closed, and only then are the
                ' report and the viewer form disposed.
                .ShowDialog()
                rptDoc.Dispose()
                fmR.Dispose()
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error fmMargin-226", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            AddLogOnLine(ex.Message + " margin358 Version:" + My.Application.Info.Version.ToString(), ex.ToString(), LogCode.CodeError, 0)
        Finally
            rptDoc.Dispose()
            fmR.Dispose()
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Prints the report for the form's StockNumber field.
    ''' </summary>
    Private Sub btnViewPurchaseInvoice_Click(sender As Object, e As EventArgs) Handles btnViewMarginsReport.Click
        Me.Cursor = Cursors.WaitCursor
        PrintInStockMarginReport(Me.StockNumber)

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Sends each tooltip's text to the status strip label and cancels the popup, so no tooltip
    ''' balloon appears.
    ''' </summary>
    Private Sub ToolTip1_Popup(sender As Object, e As PopupEventArgs) Handles ToolTip1.Popup
        ToolStripStatusLabel1.Text = ToolTip1.GetToolTip(e.AssociatedControl)
        e.Cancel = True
    End Sub

    ''' <summary>
    ''' Follows the sales invoice of this stock number to its part-exchange vehicle and returns that
    ''' vehicle's OverAllowance. Each missing link returns 0: no purchase invoice, no sale, no
    ''' part-exchange stock number, no part-exchange purchase invoice, or a null allowance. Return
    ''' Nothing in a Decimal function also yields 0, and so does a logged error.
    ''' </summary>
    Public Function GetOverAllowance(ByVal StockNumber As Integer) As Decimal
        Dim rowsPurchaseInvoice As MTAv3DataSet.PurchaseInvoiceRow = Nothing
        Dim rowsSalesInvoice As MTAv3DataSet.SalesInvoiceRow = Nothing
        rowsPurchaseInvoice = ds.PurchaseInvoice.FindByStockNumber(StockNumber)
        If rowsPurchaseInvoice Is Nothing Then Return 0

        rowsSalesInvoice = ds.SalesInvoice.FindByExStockNumber(StockNumber)
        If rowsSalesInvoice Is Nothing Then Return 0

        Try
            If rowsPurchaseInvoice Is Nothing Then
                Return Nothing
            Else
                Dim rowsPXPurchaseInvoice As MTAv3DataSet.PurchaseInvoiceRow = Nothing
                If rowsSalesInvoice.IsPXVehicle_StockNumberNull Then
                    Return 0
                Else
                    rowsPXPurchaseInvoice = ds.PurchaseInvoice.FindByStockNumber(rowsSalesInvoice.PXVehicle_StockNumber)
                    If rowsPXPurchaseInvoice Is Nothing Then
                        Return 0
                    Else
                        If rowsPXPurchaseInvoice.IsOverAllowanceNull Then
                            Return 0
                        Else
                            Return CDec(rowsPXPurchaseInvoice.OverAllowance)
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            AddLogOnLine(ex.Message + " fmMargin-438 OverAllowance error. Version: " + My.Application.Info.Version.ToString, "", LogCode.CodeError, 0)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Takes the absolute difference, so the order of cost and price does not change the result.
    ''' Cost 200 and price 320 both give 120, which is treated as VAT-inclusive at the "Warranty
    ''' Sales" rate, and the VAT part is returned.
    ''' </summary>
    Public Function GetVATAmountOnWarranty(DealerCost As Decimal, DealerPrice As Decimal) As Decimal
        Dim WarrantyNetMargin As Decimal = Math.Abs(DealerPrice - DealerCost)
        Return GetVATAmountFromIncVATAmount(WarrantyNetMargin, GetVATRateFromCategory("Warranty Sales"))
    End Function

    ''' <summary>
    ''' Saves the application settings each time this form closes.
    ''' </summary>
    Private Sub fmMargin_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Passes its arguments in reverse order. Because GetVATAmountOnWarranty uses Math.Abs on the
    ''' difference, the result is the same either way.
    ''' </summary>
    Private Function GetWarrantyNetMargin(DealerCost As Decimal, DealerPrice As Decimal) As Decimal
        Return GetVATAmountOnWarranty(DealerPrice, DealerCost)
    End Function

    ''' <summary>
    ''' The hover and enabled-state handlers only restyle the report button through the shared
    ''' button helpers.
    ''' </summary>
    Private Sub btnViewPurchaseInvoice_MouseEnter(sender As Object, e As EventArgs) Handles btnViewMarginsReport.MouseEnter
        EnterButton(CType(sender, Button))
    End Sub
    Private Sub btnViewPurchaseInvoice_MouseLeave(sender As Object, e As EventArgs) Handles btnViewMarginsReport.MouseLeave
        LeaveButton(CType(sender, Button))
    End Sub
    Private Sub btnViewPurchaseInvoice_EnabledChanged(sender As Object, e As EventArgs) Handles btnViewMarginsReport.EnabledChanged
        EnableBorderOnButton(CType(sender, Button))
    End Sub

    ''' <summary>
    ''' The save button uses the green variants of the hover helpers.
    ''' </summary>
    Private Sub btnSave_MouseEnter(sender As Object, e As EventArgs) Handles btnSave.MouseEnter
        EnterGreenButton(CType(sender, Button))
    End Sub
    Private Sub btnSave_MouseLeave(sender As Object, e As EventArgs) Handles btnSave.MouseLeave
        LeaveGreenButton(CType(sender, Button))
    End Sub

End Class
