''' <summary>
''' Finds vehicles by registration among the purchase invoices (in and ex stock) and the sale or
''' return vehicles. Spaces and case are ignored and part of a registration is enough.
''' </summary>
Public Class fmSearch

    ''' <summary>
    ''' The column names StockNumber and Status are read back by name when a row is double-clicked,
    ''' so renaming them stops vehicles from opening.
    ''' </summary>
    Private Sub fmSearch_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        With dgResults.Columns
            .Add("StockNumber", "Stock No.")
            .Add("Reg", "Registration")
            .Add("MakeAndModel", "Make and Model")
            .Add("Status", "Status")
            .Add("Date", "Purchased")
        End With
        ActiveControl = tbReg
    End Sub

    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        ' The search text is upper-cased with its spaces removed, as IsMatch does to each stored
        ' registration, so "ab12 cde" finds "AB12CDE". Input of only spaces becomes empty and is
        ' refused below.
        Dim Wanted As String = Replace(UCase(tbReg.Text), " ", "")
        dgResults.Rows.Clear()
        If Wanted = String.Empty Then
            lblResult.Text = "Enter all or part of a registration."
            ActiveControl = tbReg
            Exit Sub
        End If
        For Each pi As DataRow In ds.PurchaseInvoice.Rows
            ' Deleted rows are skipped because reading their fields would throw.
            If pi.RowState = DataRowState.Deleted OrElse Not IsMatch(pi("Reg"), Wanted) Then Continue For
            ' A null InStock counts as sold.
            Dim Status As String = If(pi("InStock") IsNot DBNull.Value AndAlso CBool(pi("InStock")), "In stock", "Sold (ex-stock)")
            dgResults.Rows.Add(pi("StockNumber"), pi("Reg"), Trim(pi("Make").ToString & " " & pi("Model").ToString), Status, ShortDate(pi("DateOfPurchase")))
        Next
        For Each sor As DataRow In ds.SORVehicles.Rows
            If sor.RowState = DataRowState.Deleted OrElse Not IsMatch(sor("Reg"), Wanted) Then Continue For
            ' Sale or return vehicles get a blank stock number, so the double-click handler's
            ' IsNumeric check ignores them.
            dgResults.Rows.Add("", sor("Reg"), Trim(sor("Make").ToString & " " & sor("Model").ToString), "Sale or return", ShortDate(sor("DateOfAcquisition")))
        Next
        If dgResults.Rows.Count = 0 Then
            lblResult.Text = "No vehicle with a registration containing " & Wanted & "."
        Else
            lblResult.Text = dgResults.Rows.Count.ToString & " vehicle(s) found."
        End If
    End Sub

    ''' <summary>
    ''' InStr is 1-based and returns 0 when the text is absent, so "AB12 CDE" becomes "AB12CDE" and
    ''' matches a search for "12C" at position 3. A null registration becomes an empty string and
    ''' never matches.
    ''' </summary>
    Private Function IsMatch(Reg As Object, Wanted As String) As Boolean
        Return InStr(Replace(UCase(Reg.ToString), " ", ""), Wanted) > 0
    End Function

    ''' <summary>
    ''' Null dates become blank cells instead of reaching CDate.
    ''' </summary>
    Private Function ShortDate(Value As Object) As String
        If Value Is DBNull.Value Then Return String.Empty
        Return FormatDateTime(CDate(Value), DateFormat.ShortDate)
    End Function

    ''' <summary>
    ''' Opens a stock vehicle: the purchase invoice when in stock, the sales invoice when sold.
    ''' </summary>
    Private Sub dgResults_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgResults.CellDoubleClick
        ' Double-clicking the column header gives a row index of -1.
        If e.RowIndex < 0 Then Exit Sub
        Dim Cells As DataGridViewCellCollection = dgResults.Rows(e.RowIndex).Cells
        If Not IsNumeric(Cells("StockNumber").Value) Then Exit Sub
        Dim StockNumber As Integer = CInt(Cells("StockNumber").Value)
        ' This must match the "In stock" text set in the search loop exactly, or in-stock vehicles
        ' open as sales.
        If Cells("Status").Value.ToString = "In stock" Then
            fm1.EditInStockVehicle(0, False, False, StockNumber, True, False)
        Else
            fm1.LoadSI(StockNumber, True)
        End If
    End Sub

    ''' <summary>
    ''' Hover colouring is handled by the shared green and red button helpers.
    ''' </summary>
    Private Sub btnSearch_MouseEnter(sender As Object, e As EventArgs) Handles btnSearch.MouseEnter
        EnterGreenButton(sender)
    End Sub

    Private Sub btnSearch_MouseLeave(sender As Object, e As EventArgs) Handles btnSearch.MouseLeave
        LeaveGreenButton(sender)
    End Sub

    Private Sub btnClose_MouseEnter(sender As Object, e As EventArgs) Handles btnClose.MouseEnter
        EnterRedButton(sender)
    End Sub

    Private Sub btnClose_MouseLeave(sender As Object, e As EventArgs) Handles btnClose.MouseLeave
        LeaveRedButton(sender)
    End Sub
End Class
