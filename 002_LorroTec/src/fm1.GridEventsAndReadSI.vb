Partial Public Class fm1
    Inherits System.Windows.Forms.Form

#Region "Variables"
#End Region

#Region "form1"

#Region "lookups tabpage"
    ''' <summary>
    ''' View > Lookup records shows the lookups panel. No header button stands for it, so none stays
    ''' highlighted, and no list's menu is shown.
    ''' </summary>
    Private Sub tsmiLookups2_Click(sender As Object, e As EventArgs) Handles tsmiLookups2.Click
        ButtonState = ToolButtonState.Lookups
        SetButtonColour(btnHeaderCashBookPayments)
        btnHeaderCashBookPayments.BackColor = Color.WhiteSmoke
        btnHeaderCashBookPayments.ForeColor = Color.Maroon
        SetMenu(Nothing)
        SetVisibilities(PanelLookUps)
    End Sub

    ''' <summary>
    ''' Lists a month's lookup log, picked in the data folder, in dgLookups: a row of date and
    ''' registration for each line.
    ''' </summary>
    Private Sub btnViewLookupRecords_Click(sender As Object, e As EventArgs) Handles btnViewLookupRecords.Click
        OpenFileDiagLookUpLog222.InitialDirectory = MdbFolder
        OpenFileDiagLookUpLog222.Filter = "Lookup log files (*.csv)|*.csv"
        OpenFileDiagLookUpLog222.FileName = ""
        If OpenFileDiagLookUpLog222.ShowDialog() <> DialogResult.OK Then Exit Sub
        Dim Lookups As New DataTable
        Lookups.Columns.Add("Date")
        Lookups.Columns.Add("Registration")
        For Each Line As String In IO.File.ReadAllLines(OpenFileDiagLookUpLog222.FileName)
            If Line.Trim <> "" Then Lookups.Rows.Add(Line.Split(","c))
        Next
        dgLookups.DataSource = Lookups
    End Sub

    ''' <summary>
    ''' A click on a lookup row opens the latest purchase invoice for that registration, or else its
    ''' sale-or-return record. Header clicks are ignored.
    ''' </summary>
    Private Sub dgLookups_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgLookups.CellClick
        'user has clicked on a cell on the lookup tab.  Check if the row num has been entered in a lookup table.  If so bring up the purchase invoice

        Dim PIRow As MTAv3DataSet.PurchaseInvoiceRow = Nothing 'track the current row while cycling through the Purchase invoice table
        Dim PIRowCycler As IEnumerator = ds.PurchaseInvoice.GetEnumerator()
        '* track the highest stock number found so far while cycling through the Purchase Invoice table
        Dim CurrentStockNo As Integer = 0
        Dim RowFound As Boolean = False
        Dim FoundRow As MTAv3DataSet.PurchaseInvoiceRow = Nothing
        Dim filter As String

        'track the current row while cycling through the SOR table
        Dim SorCurrentRow As MTAv3DataSet.SORVehiclesRow
        'cycle through the table
        Dim SorRowCycler As IEnumerator = ds.SORVehicles.GetEnumerator()
        Dim foundinSOR As Boolean = False

        'registration of the clicked row in the look up table
        Dim RowReg As String
        Dim fmpi As New fmPI()

        If e Is Nothing Then Exit Sub
        If e.RowIndex < 0 Then Exit Sub

        Cursor = Cursors.WaitCursor
        ' The current filter is saved and cleared while the record is found and opened. Finally
        ' puts it back on every path, including when an error is only logged.
        filter = PISource.Filter
        PISource.RemoveFilter()

        Try

            'get registration of the clicked row in the lookup table

            RowReg = dgLookups.Rows(e.RowIndex).Cells(1).Value.ToString
            ' Spaces are removed on both sides of the comparison, so a registration stored with
            ' spaces matches the same one without them.
            RowReg = Replace(RowReg, " ", "")

            'load the purchase invoice if the row has been used in PI table, or the sales return if SIV has been created.
            'to do this search for reg of the clicked row in the purchase invoice and sor table
            'if the reg is found, then get the highest stock number, i.e. the latest transaction for the registration in the purchase invoice

            While PIRowCycler.MoveNext()
                PIRow = PIRowCycler.Current
                'If the row is deleted, ignore it
                If (PIRow.RowState = DataRowState.Deleted) Then
                    Continue While
                End If
                If Replace(PIRow.Reg, " ", "") = RowReg Then


                    ' The highest stock number is taken as the latest transaction. The comparison
                    ' is strictly greater, so on a tie the first row stays. A row with stock
                    ' number 0 or less is never picked, because the search starts from 0.
                    If PIRow.StockNumber > CurrentStockNo Then
                        CurrentStockNo = PIRow.StockNumber
                        FoundRow = PIRow
                        'record that the registration has been found in the PI table
                        RowFound = True
                    End If
                End If
            End While

            'open latest record.  This may be a PI or a Sales Return, open appropriate form
            If RowFound Then
                ' The two calls differ only in the third argument, which follows the InStock flag
                ' of the latest row.
                If FoundRow.InStock Then
                    editinstockvehicle(0, False, True, CurrentStockNo, True, False)
                Else
                    'If SIV created then the vehicle is sold.  It is also either an export, or Sales return or a sold to other dealer, i.e. internal stock movement.  
                    'Search these in the SOR table.
                    'load the Sales Return 
                    editinstockvehicle(0, False, False, CurrentStockNo, True, False)
                End If
                PISource.Filter = filter
            Else
                'find the record and load it into the SOR form.
                Do While SorRowCycler.MoveNext
                    SorCurrentRow = SorRowCycler.Current
                    If SorCurrentRow.RowState = DataRowState.Deleted Then
                        Continue Do
                    End If
                    If Replace(SorCurrentRow.Reg, " ", "") = RowReg Then
                        LoadSORState(fmpi, SorCurrentRow.Reg, False)
                        foundinSOR = True
                        Exit Do
                    End If
                Loop
                ' RowFound is always False on this branch, so the message means the registration
                ' is in neither table.
                If foundinSOR = False Then
                    If RowFound = False Then MessageBox.Show("A vehicle record for " & RowReg & " has not been found in the data file.", "Record not found.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If


        Catch ex As Exception
            AddLogOnLine(ex.Message & " fm1-166 dglookups, cell click Version:" & My.Application.Info.Version.ToString, "", LogCode.CodeError, 0)
        Finally
            PISource.Filter = filter
            Cursor = Cursors.Default
        End Try
    End Sub
#End Region

#Region "dgInStock"
    Public Sub dgInStock_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgInStock.CellDoubleClick
        If e Is Nothing Then Exit Sub
        If e.RowIndex < 0 Then Exit Sub

        If IsNumeric(dgInStock.CurrentRow.Cells("StockNumber").Value.ToString) And dgInStock.CurrentRow.Cells("StockNumber").Value.ToString <> "" Then
            If mysettings Is Nothing Then
            End If
            EditInStockVehicle(0, False, False, CInt(dgInStock.CurrentRow.Cells("StockNumber").Value), True, False)
        Else
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' A right click on the header switches to the column menu, and any click on a data row
    ''' switches to the row menu. A left click on the header leaves the menu as it was. Under
    ''' Mono header clicks reach it only as ColumnHeaderMouseClick, raised before the menu opens.
    ''' </summary>
    Private Sub dgInStock_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs) Handles dgInStock.CellMouseDown, dgInStock.ColumnHeaderMouseClick
        If e.Button = Windows.Forms.MouseButtons.Right And e.RowIndex = -1 Then
            dgInStock.ContextMenuStrip = ContextMenuStripColumns
        ElseIf e.RowIndex <> -1 Then
            dgInStock.ContextMenuStrip = ContextMenuINStock
        End If

        If e.RowIndex = -1 Then 'Then user has right mouse clicked on a element of the repsective col/row headers.  NOTE THAT THIS WILL ALSO NEED TO BE CODED SEPARATELY DEPENDING ON THE DATAGRIDVIEW IN QUESTION
            Exit Sub
        End If

        CellMouseDown(dgInStock, e.RowIndex, e.ColumnIndex)

    End Sub
#End Region

#Region "dgExStock"
    ''' <summary>
    ''' Opens the sales invoice for the ex-stock row. The search filter is not kept.
    ''' </summary>
    Public Sub dgExStock_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgExStock.CellDoubleClick

        Dim fmSI As New fmSI
        Cursor = Cursors.WaitCursor
        Dim StockNumber As Integer

        If IsNumeric(dgExStock.CurrentRow.Cells("StockNumber").Value.ToString) And dgExStock.CurrentRow.Cells("StockNumber").Value.ToString <> "" Then
            StockNumber = CInt(dgExStock.CurrentRow.Cells("StockNumber").Value.ToString)
            LoadSI(StockNumber, False) 'sets parameter keep search filter to false

            Try
                'colour DG to show selected stocknumber
                For Each row As DataGridViewRow In dgExStock.Rows
                    If CInt(row.Cells("StockNumber").Value) = StockNumber Then
                        dgExStock.Rows(row.Index).Selected = True 'highlights the row in the datagrid.
                        dgExStock.FirstDisplayedScrollingRowIndex = row.Index
                    End If
                Next
            Catch ex As Exception
            End Try
        Else
            Exit Sub
        End If
        If fmSI.lblPurchaserCompany.Text <> "" Or fmSI.lblPurchaserName.Text <> "" Then
            MessageBox.Show(fmSI.ToString)
        End If

        Cursor = Cursors.Default
    End Sub

    Private Sub dgExStock_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs) Handles dgExStock.CellMouseDown, dgExStock.ColumnHeaderMouseClick

        If e.Button = Windows.Forms.MouseButtons.Right And e.RowIndex = -1 Then
            dgExStock.ContextMenuStrip = ContextMenuExStockHeader
        ElseIf e.RowIndex <> -1 Then
            dgExStock.ContextMenuStrip = MTAiContextMenuExStock
        End If

        If e.RowIndex = -1 Then  'Then user has right mouse clicked on a element of the repsective col/row headers.  NOTE THAT THIS WILL ALSO NEED TO BE CODED SEPARATELY DEPENDING ON THE DATAGRIDVIEW IN QUESTION
            Exit Sub
        End If
        CellMouseDown(dgExStock, e.RowIndex, e.ColumnIndex)

    End Sub

    Private Sub dgExStock_CellMouseEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgExStock.CellMouseEnter
        If e.RowIndex = -1 Then
            ' The tooltip text follows whether the ShowMakeOnSIList column is present.
            If dgExStock.Columns.Contains("ShowMakeOnSIList") Then
                ToolTip1.SetToolTip(dgExStock, "Right click and untick 'Make' to hide the Make column.")
            Else
                ToolTip1.SetToolTip(dgExStock, "Right click and tick 'Make' to display Make column.")
            End If
        Else
            ToolTip1.SetToolTip(dgExStock, "Press [Enter key] or double click on a row to edit an ex-stock vehicle record.")
        End If
    End Sub
#End Region

#Region "DgSor"
    Private Sub dgSorStock_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgSorStock.CellDoubleClick
        Dim MsgText As String = String.Empty
        If dgSorStock.Rows.Count > 0 Then
            Try

                ' Here the stocknumber of the new SOR vehicle is set.
                MsgText = FindReg(dgSorStock.CurrentRow.Cells("Reg").Value.ToString, 0)
                ' FindReg reports a miss with the text "Not found", which is also used as the
                ' message caption.
                If MsgText = "Not found" Then
                    MessageBox.Show("The registration was not found in the Sale or Return list.", MsgText, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                Else
                    EditSORVehicle(dgSorStock.CurrentRow.Cells("Reg").Value.ToString)
                End If

            Catch ex As System.NullReferenceException
                'This can occur if the user double clicks on the empty area below the last record on the dgsorsource.  This is caught here and no error message is given.
                MessageBox.Show("Click on the row to edit.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)

            Catch ex As Exception

                Cursor = Cursors.Default
                AddLogOnLine(ex.Message & " fm1-8099 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
            End Try
        Else
            MessageBox.Show("There are no sale or return vehicle records to edit.", "Empty Sor list.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
    End Sub


    Private Sub dgSorStock_KeyDown(sender As Object, e As KeyEventArgs) Handles dgSorStock.KeyDown
        Dim fmpi As New fmPI()
        If SorSource.Count = 0 Then Exit Sub

        ' SuppressKeyPress stops the grid from also moving to the next row on Enter.
        If e.KeyCode = Keys.Enter Then
            LoadSORState(fmpi, dgSorStock.CurrentRow.Cells("Reg").Value.ToString, False)
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub dgSorStock_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs) Handles dgSorStock.CellMouseDown, dgSorStock.ColumnHeaderMouseClick

        If e.Button = Windows.Forms.MouseButtons.Right And e.RowIndex = -1 Then
            dgSorStock.ContextMenuStrip = ContextMenuSORStockColumns
        ElseIf e.RowIndex <> -1 Then
            dgSorStock.ContextMenuStrip = ContextMenuStripSor
        End If
        If e.RowIndex = -1 Then 'Then user has right mouse clicked on a element of the repsective col/row headers.  NOTE THAT THIS WILL ALSO NEED TO BE CODED SEPARATELY DEPENDING ON THE DATAGRIDVIEW IN QUESTION
            Exit Sub
        End If
        CellMouseDown(dgSorStock, e.RowIndex, e.ColumnIndex)

    End Sub
#End Region
#Region "dgContacts"
    Private Sub dgContacts_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs) Handles dgContacts.CellMouseDown
        If e.RowIndex = -1 Then 'Then user has right mouse clicked on a element of the repsective col/row headers.  NOTE THAT THIS WILL ALSO NEED TO BE CODED SEPARATELY DEPENDING ON THE DATAGRIDVIEW IN QUESTION
            Exit Sub
        End If

    End Sub
#End Region

#Region "dgFinance"
    Private Sub dgFinance_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgFinance.CellDoubleClick

        If e Is Nothing Then Exit Sub
        If e.RowIndex < 0 Then Exit Sub

        Try
            If IsNumeric(dgFinance.CurrentRow.Cells("FinanceNumber").Value.ToString) And dgFinance.CurrentRow.Cells("FinanceNumber").Value.ToString <> "" Then
                EditFinanceCompany(CInt(dgFinance.CurrentRow.Cells("FinanceNumber").Value))
            Else
                Exit Sub
            End If
        Catch ex As NullReferenceException
            MessageBox.Show("Click on the row to edit.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            AddLogOnLine(ex.Message & " fm1-385 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error fm1-2271")
            AddLogOnLine(ex.Message & " fm1-389 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try

    End Sub

    Private Sub dgFinance_KeyDown(sender As Object, e As KeyEventArgs) Handles dgFinance.KeyDown
        If FinanceSource.Count = 0 Then Exit Sub

        If e.KeyCode = Keys.Enter Then
            If IsNumeric(dgFinance.CurrentRow.Cells("FinanceNumber").Value.ToString) And dgFinance.CurrentRow.Cells("FinanceNumber").Value.ToString <> "" Then
                EditFinanceCompany(CInt(dgFinance.CurrentRow.Cells("FinanceNumber").Value))
            End If
            ' The key press is suppressed even when FinanceNumber is not numeric, so Enter never
            ' moves the row.
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub dgFinance_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs) Handles dgFinance.CellMouseDown
        If e.RowIndex = -1 Then
            Exit Sub
        End If

        CellMouseDown(dgFinance, e.RowIndex, e.ColumnIndex)
    End Sub
#End Region

#Region "dgCashbook"
    Private Sub dgCashbook_KeyDown(sender As Object, e As KeyEventArgs) Handles dgCashbook.KeyDown
        If CBInvoicesSource.Count = 0 Then Exit Sub

        If e.KeyCode = Keys.Enter Then
            ' A failure to read the cell leaves without suppressing the key, so Enter then moves
            ' the row as usual.
            Try
                If dgCashbook.CurrentRow.Cells("InvoiceNumber").Value Is Nothing Then
                    Exit Sub
                End If
            Catch ex As Exception

                Exit Sub
            End Try
            If IsNumeric(dgCashbook.CurrentRow.Cells("InvoiceNumber").Value.ToString) And dgCashbook.CurrentRow.Cells("InvoiceNumber").Value.ToString <> "" Then

                'openinvoice
                EditInvoice(CInt(dgCashbook.CurrentRow.Cells("InvoiceNumber").Value))
            End If
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub dgCashbook_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs) Handles dgCashbook.CellMouseDown
        If e.RowIndex = -1 Then
            Exit Sub
        End If
        CellMouseDown(dgCashbook, e.RowIndex, e.ColumnIndex)
    End Sub
#End Region

#Region "dgCategories"
    Private Sub dgCategories_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs) Handles dgCategories.CellMouseDown
        If e.RowIndex = -1 Then
            Exit Sub
        End If

        CellMouseDown(dgCategories, e.RowIndex, e.ColumnIndex)

    End Sub

    ''' <summary>
    ''' The transaction labels are refreshed on every cell entry, not only on row changes.
    ''' </summary>
    Private Sub dgCategories_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgCategories.CellEnter
        SetTransactionLabels()
    End Sub
#End Region

#End Region
#Region "Edit SI Form Code"

#Region "Load SI "
    ''' <summary>
    ''' Fills the read-only sales invoice form for an ex-stock vehicle. The sales invoice and
    ''' purchase invoice rows must both exist. If either is missing, or the warranty check fails,
    ''' the method returns with the form unfilled.
    ''' </summary>
    Public Sub ReadSI(ByVal StockNumber As Integer, ByVal SIfm As fmSI)  'currently only loads for Ex-Stock vehicles
        Dim SIRow As MTAv3DataSet.SalesInvoiceRow = Nothing
        Dim BPRow As MTAv3DataSet.PurchaseInvoiceRow = Nothing
        Dim SupplierRow As MTAv3DataSet.PurchaseInvoiceRow = Nothing
        Dim WarRow As MTAv3DataSet.WarrantyRow = Nothing
        Dim financeRow As MTAv3DataSet.FinanceCompaniesRow = Nothing
        Dim FinId As Integer

        Dim fullFinance As String

        Dim rowsettings As MTAv3DataSet.SettingsRow = DirectCast(ds.Settings.Rows(0), MTAv3DataSet.SettingsRow)
        ' A missing default VAT rate is set to 20 and written to the database on read. Settings
        ' must already hold a first row, or Rows(0) throws.
        If rowsettings.IsDefaultVATRateNull Then
            rowsettings.DefaultVATRate = 20
            SettingsSource.EndEdit()
            SettingsTableAdapter.Update(rowsettings)
        End If

        SIRow = ds.SalesInvoice.FindByExStockNumber(StockNumber)

        If SIRow Is Nothing Then
            Cursor = Cursors.Default
            Exit Sub
        End If

        Try
            ' Loading has a side effect. A multi-line purchaser address is joined with ", " and
            ' saved at once. For example, three lines become one line with two commas. If this
            ' fails it is only logged and loading goes on.
            If InStr(SIRow.PurchaserAddress, vbNewLine) > 0 Then
                SIRow.PurchaserAddress = Replace(SIRow.PurchaserAddress, vbNewLine, ", ")
                SISource.EndEdit()
                SITableAdapter.Update(SIRow)
            End If
        Catch ex As Exception
            AddLogOnLine(ex.Message & " Error fixing multiline purchase address.  fm1-745.  Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try


        BPRow = ds.PurchaseInvoice.FindByStockNumber(StockNumber)
        If BPRow Is Nothing Then
            Cursor = Cursors.Default
            Exit Sub
        End If

        'Appear to be no differences in loading in SI properties if Btb stock or PX stock.  Opposite to when we are editing a PI.  Here it appears that PX and Ex-Stock records are the same except for stock number.  PX vehicle is loaded into current record as an SI.  For Ex-stock, the current record is loaded as an SI.
        'So:  if the stocknumber is that of a px, then we still need to load this stock number into the SIfm.  It is loaded in the partexchange stock number lbl and it's details put into the PX Details grpbox.

        'Here we fill SI fields. We must check if SIRow is but to be paid AND a Realised P/X, in which case we need to attend to the Radio btn for  part ex.
        If My.Forms.fmSI.CheckWarrantyExistInSalesInvoice(StockNumber) = False Then
            Exit Sub
        End If

        ColourImportsOnExStock()

        Dim myfm As fmSI = SIfm

        With myfm
            .SetNavButtonEnables()
            .lblStockNumber.Text = StockNumber.ToString
            If SIRow.IsDateOfSaleNull Then
                .dttmpkrDateOfSale.Value = Today.Date
            Else
                .dttmpkrDateOfSale.Value = SIRow.DateOfSale.Date
            End If
            .dttmpkrDateOfSale.Enabled = False

            If SIRow.IsSaleTypeNull Then
                .radbtnTrade.Checked = False
                .radbtnRetail.Checked = True
            End If

            If SIRow.SaleType = "Trade" Then
                .radbtnTrade.Checked = True
                .radbtnRetail.Checked = False
            Else
                .radbtnTrade.Checked = False
                .radbtnRetail.Checked = True
            End If
            .radbtnTrade.Enabled = False
            .radbtnRetail.Enabled = False

            ' Trade sales show the trade price and all others the retail price, both taken from
            ' the purchase invoice row.
            If SIRow.IsSaleTypeNull Then
                .lblSellingPrice.Text = "Error"
            End If
            If SIRow.SaleType = "Trade" Then
                .lblSellingPrice.Text = FormatCurrency(BPRow.TradePrice, 2, True, False, True)
            Else
                .lblSellingPrice.Text = FormatCurrency(BPRow.Price, 2, True, False, True)
            End If

            ' A null deposit and a zero deposit both show as "None". The part-exchange allowance
            ' below follows the same rule.
            If SIRow.IsDepositPaidNull Then
                .tbDepositPaid.Text = "None"
            Else
                If SIRow.DepositPaid = 0 Then
                    .tbDepositPaid.Text = "None"
                Else
                    .tbDepositPaid.Text = FormatCurrency(SIRow.DepositPaid)
                End If
            End If
            .tbDepositPaid.Enabled = False

            If SIRow.IsSIPXAllowanceNull Then
                .tbSIPXAllowance.Text = "None"
            Else
                If SIRow.SIPXAllowance = 0 Then
                    .tbSIPXAllowance.Text = "None"
                Else
                    .tbSIPXAllowance.Text = FormatCurrency(SIRow.SIPXAllowance)
                End If
            End If
            .tbSIPXAllowance.Enabled = False

            If SIRow.IsSalesPersonNull = True Then
                .tbSalesPerson.Clear()
            Else
                .tbSalesPerson.Text = SIRow.SalesPerson
            End If
            .tbSalesPerson.Enabled = False

            If SIRow.IsRoadTax_AmountNull Then
                .CheckBoxRoadTax.CheckState = CheckState.Unchecked
            Else
                If SIRow.RoadTax_Amount > 0 Then
                    .CheckBoxRoadTax.CheckState = CheckState.Checked
                Else
                    .CheckBoxRoadTax.CheckState = CheckState.Unchecked
                End If
            End If
            .CheckBoxRoadTax.Enabled = False

            ' This block overrides the one above. The box ends Checked when the road tax amount is
            ' null or 0 and Unchecked when it is positive.
            If SIRow.IsRoadTax_AmountNull Then
                .tbRoadTax.Text = "None"
                .CheckBoxRoadTax.CheckState = CheckState.Checked
            Else
                If SIRow.RoadTax_Amount = 0 Then
                    .tbRoadTax.Text = "None"
                    .CheckBoxRoadTax.CheckState = CheckState.Checked
                Else
                    .tbRoadTax.Text = FormatCurrency(SIRow.RoadTax_Amount, 2, True, False, True)
                    .CheckBoxRoadTax.CheckState = CheckState.Unchecked
                End If
            End If
            .tbRoadTax.Enabled = False

            ' A missing Make stops loading here, so every later field keeps its previous content.
            If BPRow.IsMakeNull Then
                Cursor = Cursors.Default
                Exit Sub
            Else
                .lblMake.Text = BPRow.Make
            End If

            If BPRow.VATQualifying = True Then
                .CheckBoxVATQualifying.CheckState = CheckState.Checked
            Else
                .CheckBoxVATQualifying.CheckState = CheckState.Unchecked
            End If

            If SIRow.IsExportedNull Then
                SIRow.Exported = 0
            End If

            If SIRow.Exported = 1 Then
                .CheckBoxExported.CheckState = CheckState.Checked
            Else
                .CheckBoxExported.CheckState = CheckState.Unchecked
            End If
            ' This overrides the Exported flag just applied. The box ends Checked only when
            ' VATRate is 0, whatever Exported holds.
            If SIRow.VATRate = 0 Then '<------------- remember that DenoteAnExport() function checks if an export and flags the stock number.
                .CheckBoxExported.CheckState = CheckState.Checked
            Else
                .CheckBoxExported.CheckState = CheckState.Unchecked
            End If

            ' Any value other than "Miles" shows the Km label.
            If rowsettings.IsMilesOrKmNull Then
                .lblMileageOrKm.Text = "Mileage:"
            ElseIf rowsettings.MilesOrKm = "Miles" Then
                .lblMileageOrKm.Text = "Mileage:"
            Else
                .lblMileageOrKm.Text = "Km:"
            End If

            If BPRow.IsMileageNull Then
                .lblMileage.Text = "Unknown"
            Else
                .lblMileage.Text = FormatNumber(BPRow.Mileage, 0, True, False, True)
            End If

            If BPRow.IsModelNull Then
            Else
                .lblModel.Text = BPRow.Model
            End If

            .lblRegistration.Text = BPRow.Reg
            .lblPlate.Text = BPRow.Plate

            If SIRow.IsWarranty_DealerPriceNull Then
                .lblWarrantyCharge.Text = "No warranty charge applies."
            Else
                If SIRow.Warranty_DealerPrice = 0 Then
                    .lblWarrantyCharge.Text = "No warranty charge applies."
                Else
                    .lblWarrantyCharge.Text = "Warranty charge " & FormatCurrency(SIRow.Warranty_DealerPrice, 2, True, False, True)
                End If
            End If

            If BPRow.IsEngineNumberNull Then
                .lblEngineNumber.Text = ""
            Else
                .lblEngineNumber.Text = BPRow.EngineNumber
            End If

            If SIRow.IsVehicleSold_ColourNull Then
                .lblColour.Text = ""
            Else
                .lblColour.Text = SIRow.VehicleSold_Colour
            End If
            If SIRow.IsWarranty_TypeNull Then
                .combobxWarranty.Text = "No warranty implied or given (" & CurrencySymbol & "0.00)"

            Else
                If SIRow.Warranty_Type = "No warranty implied or given" Then
                    .combobxWarranty.Text = SIRow.Warranty_Type & " (" & CurrencySymbol & "0.00)"
                Else
                    .combobxWarranty.Text = SIRow.Warranty_Type
                End If
            End If
            .combobxWarranty.Enabled = False

            If BPRow.IsChassisNumberNull Then
                .lblChassisNumber.Text = ""
            Else
                .lblChassisNumber.Text = BPRow.ChassisNumber
            End If

            ' DORB is set to False in memory only, because BPRow is not saved in this method.
            If BPRow.IsDORBNull Then
                BPRow.DORB = False
                .lblDateOfReg.Text = "Unknown"
            Else
                .lblDateOfReg.Text = FormatDateTime(BPRow.DOR, DateFormat.LongDate)
            End If

            ' When the public comment is empty, the sold-vehicle comment is shown instead and
            ' copied into the purchase row in memory.
            If BPRow.IsPublic_CommentsNull Then
                If SIRow.IsVehicleSold_CommentNull Then
                    SIRow.VehicleSold_Comment = ""
                End If
                BPRow.Public_Comments = ""
                .rtbInvoiceComments.Text = ""
            Else
                .rtbInvoiceComments.Text = BPRow.Public_Comments
                If BPRow.Public_Comments = "" Then
                    BPRow.Public_Comments = SIRow.VehicleSold_Comment
                    .rtbInvoiceComments.Text = SIRow.VehicleSold_Comment
                End If
            End If
            .rtbInvoiceComments.Enabled = False
            Call SIfm.GetPXDetails(SIRow.PXVehicle_StockNumber) 'fills labels in pxdetails grpbox

            SIfm.SetPurchaserLabels(StockNumber)
            .btnPurchaser.Enabled = True
            .lblPurchaser_ID.Text = SIRow.Purchaser_ID.ToString
            If SIRow.IsFinanceCompany_LoanAmountNull Then
                SIRow.FinanceCompany_LoanAmount = 0
            End If
            ' The null test is always False here because a null loan was set to 0 just above. A
            ' loan of 0 or less means no finance.
            If SIRow.IsFinanceCompany_LoanAmountNull = True Or SIRow.FinanceCompany_LoanAmount <= 0 Then
                SIfm.tbLoanAmount.Clear()
                SIfm.tbAgreementRef.Clear()
                SIfm.lblFinanceCo.Text = ""
                SIfm.radbtnFinanceNo.Checked = True
                SIfm.tbLoanAmount.Enabled = False
                SIfm.tbAgreementRef.Enabled = False
                SIfm.btnFinanceCo.Enabled = False
            Else
                If SIRow.IsFinanceCompany_LoanAmountNull = True Or SIRow.FinanceCompany_LoanAmount = 0 Then
                    SIfm.tbLoanAmount.Clear()
                Else
                    SIfm.tbLoanAmount.Text = FormatCurrency(SIRow.FinanceCompany_LoanAmount, 2, True, False, True)
                End If
                If SIRow.IsFinanceCompany_AgreementReferenceNull = True Or SIRow.FinanceCompany_AgreementReference = "" Then
                    SIfm.tbAgreementRef.Clear()
                Else
                    SIfm.tbAgreementRef.Text = SIRow.FinanceCompany_AgreementReference
                End If
                ' The finance name is FinanceCompany_Company if present, then FinanceCompany_Name,
                ' else empty. An empty name hides the address as well.
                If SIRow.IsFinanceCompany_CompanyNull = True Or SIRow.FinanceCompany_Company = "" Then  'become or statement, when load in a finance company by adding a new record,(i.e. Not the dropdown method) then the company can be null
                    If SIRow.IsFinanceCompany_NameNull = True Or SIRow.FinanceCompany_Name = "" Then
                        fullFinance = ""
                    Else
                        fullFinance = SIRow.FinanceCompany_Name
                    End If
                Else
                    fullFinance = SIRow.FinanceCompany_Company
                End If
                If fullFinance = "" Then
                    SIfm.lblFinanceCo.Text = ""
                Else
                    SIfm.lblFinanceCo.Text = fullFinance & vbNewLine & SIRow.FinanceCompany_FullAddress
                End If
                If SIRow.IsFinanceIDNull = True Then
                    FinId = GetFinanceID(fullFinance)
                End If
                ' FinId is a local that starts at 0, so the ID is always looked up from
                ' fullFinance and overwrites any FinanceID already stored on the row.
                If FinId = 0 Then FinId = GetFinanceID(fullFinance)
                SIRow.FinanceID = FinId.ToString
                SIfm.radbtnFinanceYes.Checked = True
                SISource.EndEdit()
                ' Update writes the whole SIRow, so in-memory changes made earlier in this method
                ' are saved with the finance fields, such as Exported set to 0 and the comment set
                ' to "". When there is no finance, those changes are not saved here.
                SITableAdapter.Update(SIRow)
            End If

            ' BPRow is reused for the part-exchange vehicle from here on. DisposalMethod "Sold" is
            ' set in memory only and is not saved in this method.
            BPRow = ds.PurchaseInvoice.FindByStockNumber(SIRow.PXVehicle_StockNumber)
            If BPRow Is Nothing Then
                SIfm.lblPXVehicle_StockNumber.Text = "N/A"
            Else
                BPRow.DisposalMethod = "Sold"
                ' A part-exchange row with a null OverAllowance is shown as no P/X, even though
                ' the row exists.
                If BPRow.IsOverAllowanceNull Then
                    SIfm.lblPXVehicle_StockNumber.Text = "N/A"
                    myfm.gboxPX.Text = "No P/X for this sales invoice."
                Else
                    SIfm.lblPXVehicle_StockNumber.Text = BPRow.StockNumber.ToString
                    If BPRow.OverAllowance = 0 Then

                        myfm.gboxPX.Text = "Part Exchange Vehicle Details."
                    Else
                        myfm.gboxPX.Text = "Part Exchange Vehicle Details. Note: An over-allowance of " & FormatCurrency(BPRow.OverAllowance, 2, True, False, True) & " was given on the SIV."
                    End If
                End If
            End If

        End With 'SIfm
        myfm = Nothing
        Cursor = Cursors.Default

    End Sub
#End Region

#End Region

End Class
