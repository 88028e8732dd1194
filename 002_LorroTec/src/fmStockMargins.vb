''' <summary>
''' The margins grid. The caller (fm1 reports: in-stock or ex-stock margins) adds the columns of
''' dgMargins, sets InStockMargin and filters PISource or SISource; Load adds one row per vehicle in
''' that filtered list, in the caller's column order.
''' </summary>
Public Class fmStockMargins
    ''' <summary>
    ''' True: the vehicles in PISource that are in stock. False: the sales in SISource (ex-stock).
    ''' </summary>
    Public InStockMargin As Boolean

    Private Sub fmStockMargins_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Cursor = Cursors.WaitCursor
        If InStockMargin Then
            Text = "In-stock margins."
            For Each view As DataRowView In PISource
                Dim pi As MTAv3DataSet.PurchaseInvoiceRow = CType(view.Row, MTAv3DataSet.PurchaseInvoiceRow)
                If pi.InStock = False Then Continue For
                dgMargins.Rows.Add(pi.StockNumber, pi("DateOfPurchase"), pi("StaffPurchaserName"), MakeAndModel(pi),
                                   pi("SIV"), pi("TradePrice"), Margin(pi.StockNumber, True), pi("Price"), Margin(pi.StockNumber, False))
            Next
        Else
            Text = "Ex-stock margins from " & FormatDateTime(StartDate, DateFormat.ShortDate) & " to " & FormatDateTime(EndDate, DateFormat.ShortDate) & "."
            For Each view As DataRowView In SISource
                Dim si As MTAv3DataSet.SalesInvoiceRow = CType(view.Row, MTAv3DataSet.SalesInvoiceRow)
                Dim pi As MTAv3DataSet.PurchaseInvoiceRow = ds.PurchaseInvoice.FindByStockNumber(si.ExStockNumber)
                If pi Is Nothing Then Continue For
                Dim IsTrade As Boolean = Not si.IsSaleTypeNull AndAlso si.SaleType = "Trade"
                ' The sold price is the trade or retail price of the purchase invoice, as the ex-stock list shows it.
                Dim SoldPrice As Object = si("SoldPrice")
                If SoldPrice Is DBNull.Value Then SoldPrice = If(IsTrade, pi("TradePrice"), pi("Price"))
                Dim DaysInStock As Object = DBNull.Value
                If Not si.IsDateOfSaleNull AndAlso Not pi.IsDateOfPurchaseNull Then DaysInStock = DateDiff(DateInterval.Day, pi.DateOfPurchase.Date, si.DateOfSale.Date)
                dgMargins.Rows.Add(si.ExStockNumber, si("DateOfSale"), DaysInStock, si("SalesPerson"), MakeAndModel(pi),
                                   pi("SIV"), SoldPrice, Margin(si.ExStockNumber, IsTrade, True))
            Next
        End If
        Cursor = Cursors.Default
    End Sub

    Private Function MakeAndModel(pi As MTAv3DataSet.PurchaseInvoiceRow) As String
        Return Trim(pi("Make").ToString & " " & pi("Model").ToString)
    End Function

    ''' <summary>
    ''' The vehicle's full margin at its trade or retail price (m1.GetFullMarginsForPI), with the
    ''' warranty margin of a sale added; blank when it cannot be worked out.
    ''' </summary>
    Private Function Margin(StockNumber As Integer, IsTrade As Boolean, Optional IsSold As Boolean = False) As Object
        Try
            If IsSold Then Return GetFullMarginsForPI(StockNumber, IsTrade) + FindWarrantyMargin(StockNumber)
            Return GetFullMarginsForPI(StockNumber, IsTrade)
        Catch ex As Exception
            Return DBNull.Value
        End Try
    End Function

    Private Sub dgMargins_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgMargins.CellDoubleClick
        If e.RowIndex < 0 OrElse e.ColumnIndex <> 0 Then Exit Sub
        Dim StockNumber As Integer = CInt(dgMargins.Rows(e.RowIndex).Cells(0).Value)
        If InStockMargin Then
            fm1.EditInStockVehicle(0, False, False, StockNumber, True, False)
        Else
            fm1.LoadSI(StockNumber, True)
        End If
    End Sub

    Private Sub btnClose_MouseEnter(sender As Object, e As EventArgs) Handles btnClose.MouseEnter
        EnterRedButton(sender)
    End Sub

    Private Sub btnClose_MouseLeave(sender As Object, e As EventArgs) Handles btnClose.MouseLeave
        LeaveRedButton(sender)
    End Sub
End Class
