' Prepares the in-stock purchase-invoice grid on the main form and keeps the shared dataset rows
' it binds to up to date. Settings decide which columns appear and how the menu checkmarks are
' set. Each in-stock row gets a summary text, a days-in-stock count and an ex-VAT cost, and its
' MoT expiry date is tidied. Cells are coloured by age, or red where an NI dealer import is found.
' Null settings are replaced with defaults in the settings row before they are read.
' SetUPPIColumns ends by working out first use, setting the window title and colouring the days
' column, so the bound row fields should be filled before it runs.
Imports LorroTec.m1
Partial Public Class fm1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the window title from one of three formats: a welcome on first use, a GB title when
    ''' NIDealer is False, or an NI title otherwise. Each GB or NI title shows the SIV total only
    ''' when DisplaySIVandMargins is True.
    ''' </summary>
    Public Sub SetMainPageText()
        ' SIVTotal is recomputed on every call, even for formats that don't show it, so the shared
        ' value always matches current stock.
        SIVTotal = GetSIVTotal()

        ' CheckFirstUse is set by SetUPPIColumns from the registry check just before it calls this
        ' method.
        If CheckFirstUse = IsFirstUse.FirstUse Then
            Me.Text = "Welcome to Motor Traders Assistant,  Version " & My.Application.Info.Version.ToString & "."
        ElseIf mysettings.NIDealer = False Then                                       'If GB
            If mysettings Is Nothing Then
                ' FormatNumber with 0 decimals and digit grouping turns a count of 1234 into
                ' "1,234" under a comma-grouping culture. FormatCurrency keeps two decimals, a
                ' leading zero and grouping, and shows negatives with a minus sign rather than
                ' brackets.
                Me.Text = "Motor Traders Assistant, Version " & My.Application.Info.Version.ToString & ". Current stock count: " & FormatNumber(PISource.Count, 0, TriState.False, TriState.False, TriState.True) & ". SIV ex-VATTotal: " & FormatCurrency(SIVTotal, 2, TriState.True, TriState.False, TriState.True) & "." 'This should appear at the most ONLY ONCE!!!
            Else
                If mysettings.DisplaySIVandMargins = True Then
                    ' The logon stamp uses a short weekday name, then day/month/year, then a
                    ' 12-hour time with a dot between hours and minutes and an AM/PM marker.
                    Me.Text = "GB " & mysettings.CompanyName & ", MTAv" & My.Application.Info.Version.ToString & ". Stock count: " & FormatNumber(PISource.Count, 0, TriState.False, TriState.False, TriState.True) & ". SIV ex-VAT Total: " & FormatCurrency(SIVTotal, 2, TriState.True, TriState.False, TriState.True) & ". Logged on: " & Format(Now, "ddd dd/MM/yyyy 'at' h.mm tt")
                Else
                    Me.Text = "GB " & mysettings.CompanyName & ", MTAv" & My.Application.Info.Version.ToString & ". Stock count: " & FormatNumber(PISource.Count, 0, TriState.False, TriState.False, TriState.True) & ". Logged on: " & Format(Now, "ddd dd/MM/yyyy 'at' h.mm tt")
                End If
            End If
        Else
            If mysettings Is Nothing Then
                Me.Text = "Motor Traders Assistant, Version " & My.Application.Info.Version.ToString & ". Current stock count: " & FormatNumber(PISource.Count, 0, TriState.False, TriState.False, TriState.True) & ". SIV ex-VATTotal: " & FormatCurrency(SIVTotal, 2, TriState.True, TriState.False, TriState.True) & "." 'This should appear at the most ONLY ONCE!!!
            Else
                If mysettings.DisplaySIVandMargins = True Then
                    ' Mirrors the GB branch; only the "NI" prefix differs.
                    Me.Text = "NI " & mysettings.CompanyName & ", MTAv" & My.Application.Info.Version.ToString & ". Stock count: " & FormatNumber(PISource.Count, 0, TriState.False, TriState.False, TriState.True) & ". SIV ex-VAT Total: " & FormatCurrency(SIVTotal, 2, TriState.True, TriState.False, TriState.True) & ". Logged on: " & Format(Now, "ddd dd/MM/yyyy 'at' h.mm tt")
                Else
                    Me.Text = "NI " & mysettings.CompanyName & ", MTAv" & My.Application.Info.Version.ToString & ". Stock count: " & FormatNumber(PISource.Count, 0, TriState.False, TriState.False, TriState.True) & ". Logged on: " & Format(Now, "ddd dd/MM/yyyy 'at' h.mm tt")
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Walks every purchase invoice row and fills the bound InStockDetails and DaysInStock fields
    ''' for rows that are in stock. Null Colour and null MilesOrKm are written back into the row as
    ''' "N/A" and "Miles", so these defaults become real changes in the dataset.
    ''' </summary>
    Private Sub FillINStockDetails()
        Try
            Dim Plate As String = String.Empty
            Dim SPB As String = String.Empty
            Dim ColorCode As String = String.Empty
            Dim MakerName As String = String.Empty
            Dim ModeName As String = String.Empty
            Dim MileageText As String = String.Empty

            ' The enumerator is non-generic, so each Current item is cast to the typed row below.
            Dim ns As IEnumerator = ds.PurchaseInvoice.GetEnumerator

            Dim P As MTAv3DataSet.PurchaseInvoiceRow = Nothing

            Do While ns.MoveNext
                P = CType(ns.Current, MTAv3DataSet.PurchaseInvoiceRow)
                If P Is Nothing Then Continue Do
                ' Reading a field of a deleted DataRow throws, so deleted rows must be skipped
                ' before any field access.
                If P.RowState = DataRowState.Deleted Then Continue Do
                If Not P.InStock Then Continue Do
                With P
                    ' The plate text comes from GetPlate applied to the DOR field; the
                    ' registration follows it in brackets.
                    Plate = GetPlate(.DOR)
                    SPB = " (" & .Reg & ")"
                    If .IsColourNull Then
                        .Colour = "N/A"
                    End If
                    ColorCode = " " & .Colour & " "
                    ' Make is read through Item by column name; ToString turns a DBNull make into
                    ' an empty string instead of throwing.
                    MakerName = .Item("Make").ToString
                    If .IsMileageNull Then
                        MileageText = String.Empty
                    Else
                        If P.IsMilesOrKmNull Then
                            P.MilesOrKm = "Miles"
                        End If
                        ' Mileage 0 and 1 are written plainly; larger values are grouped, so 45230
                        ' with "Miles" becomes " (45,230 miles)" because the unit is lower-cased.
                        Select Case .Mileage
                            Case 0
                                MileageText = " (0 " & LCase(P.MilesOrKm) & ")"
                            Case 1
                                MileageText = " (1 " & LCase(P.MilesOrKm) & ")"
                            Case Is > 0
                                MileageText = " (" & FormatNumber(.Mileage.ToString, 0, TriState.False, TriState.False, TriState.True) & " " & LCase(P.MilesOrKm) & ")"
                        End Select
                    End If
                        ModeName = " " & .Model
                        ' The parts are joined with their own spacing, giving text such as plate,
                        ' " (reg)", " Red ", make, " model", " (45,230 miles)".
                        .InStockDetails = Plate & SPB & ColorCode & MakerName & ModeName & MileageText
                        ' DateDiff by day counts calendar-day boundaries: a vehicle bought
                        ' yesterday gives 1 and one bought today gives 0.
                        .DaysInStock = DateDiff(DateInterval.Day, .DateOfPurchase, Today.Date)
                End With
            Loop

        Catch ex As Exception
            ' Any exception ends the whole loop, so rows after the failing one keep their previous
            ' details.
            MessageBox.Show(ex.Message, "Error drawing grid details. Error fm1-587", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            AddLogOnLine(ex.Message & " fm1-988 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Colours each DaysInStock cell in bands: under 30 days green, 30 to 59 yellow, 60 or more
    ''' red. For example 45 gives yellow, and a non-numeric value counts as 0 and so gives green. It
    ''' runs only under the same two settings that make SetUPPIColumns add the column.
    ''' </summary>
    Public Sub ColourDays()
        ' Null settings get defaults written into the settings row, so the test below compares
        ' concrete values.
        If mysettings.IsShowPIDaysInStockNull Then mysettings.ShowPIDaysInStock = 0
        If mysettings.IsDisplaySIVandMarginsNull Then mysettings.DisplaySIVandMargins = False
        If mysettings.ShowPIDaysInStock = 1 And mysettings.DisplaySIVandMargins = True Then
            If dgInStock.Columns.Contains("DaysInStock") Then
                Dim I As Integer      'Row index
                Dim T As Integer      'Value
                For I = 0 To dgInStock.Rows.Count - 1
                    If IsNumeric(dgInStock.Rows(I).Cells("DaysInStock").Value.ToString) Then
                        ' The cell value is converted implicitly to Integer; the IsNumeric check
                        ' above keeps text values out of this conversion.
                        T = dgInStock.Rows(I).Cells("DaysInStock").Value
                    Else
                        T = 0
                    End If
                    If T < 30 Then
                        dgInStock.Rows(I).Cells("DaysInStock").Style() = m1.DaysInStockStyleGreen
                    ElseIf T >= 30 And T < 60 Then
                        dgInStock.Rows(I).Cells("DaysInStock").Style() = m1.DaysInStockStyleYellow
                    ElseIf T >= 60 Then
                        dgInStock.Rows(I).Cells("DaysInStock").Style() = m1.DaysInStockStyleRed
                    End If
                Next
            End If
        End If
    End Sub
    ''' <summary>
    ''' For NI dealers only, paints the first cell red when that row's stock number is found in the
    ''' NIDealer table. Column 0 is the StockNumber column, which SetUPPIColumns always adds first.
    ''' </summary>
    Public Sub ColourImportsOnInStock()
        If mysettings.NIDealer = False Then Exit Sub
        Dim s As Integer
        Dim c As MTAv3DataSet.NIDealerRow
        Try
            For Each r As DataGridViewRow In dgInStock.Rows              'check everystock number.
                ' The first cell value is converted to Integer for the primary-key lookup; a
                ' failure here ends the loop and shows the message below.
                s = r.Cells(0).Value
                c = ds.NIDealer.FindByStockNumber(s)
                If c Is Nothing Then Continue For
                r.Cells(0).Style = DaysInStockStyleRed
            Next
        Catch exc As Exception
            MessageBox.Show(exc.Message, "Error on InStock color for NI")
        End Try
    End Sub
    ''' <summary>
    ''' Blanks column 2 of the current row when it holds a date earlier than the cutoff literal
    ''' below. Column 2 is the MoT expiry column only when ShowMoT is 1, because that column is
    ''' added third. All exceptions are swallowed silently.
    ''' </summary>
    Public Sub HideMOTColValueOnEditedRow()
        Try
            If dgInStock.Rows.Count > 0 Then

                ' CurrentRow is the row holding the current cell; if there is none, the exception
                ' is swallowed by the empty Catch.
                Dim rowWithInvMathcingEditedName As DataGridViewRow = dgInStock.CurrentRow

                If rowWithInvMathcingEditedName.Cells(2).Value Is DBNull.Value Then Exit Sub
                If IsDate(rowWithInvMathcingEditedName.Cells(2).Value) = True Then
                    ' The cell is set to DBNull, so the grid shows it empty; when the grid is
                    ' data-bound the value goes back to MOTExpiryDate.
                    If CDate(rowWithInvMathcingEditedName.Cells(2).Value) < #1/1/1999# Then
                        rowWithInvMathcingEditedName.Cells(2).Value = DBNull.Value
                    Else
                    End If
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Same check as ColourImportsOnInStock but on dgExStock; its first cell must also hold the
    ''' stock number.
    ''' </summary>
    Public Sub ColourImportsOnExStock()                 'Set the color of Nidealer imported cars in dgExStock
        If mysettings.NIDealer = False Then Exit Sub
        Dim s As Integer
        Dim c As MTAv3DataSet.NIDealerRow
        Try
            For Each r As DataGridViewRow In dgExStock.Rows              'check everystock number.
                s = r.Cells(0).Value
                c = ds.NIDealer.FindByStockNumber(s)
                If c Is Nothing Then Continue For
                r.Cells(0).Style = DaysInStockStyleRed
            Next
        Catch exc As Exception
            MessageBox.Show(exc.Message, "NI is nothing error")
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds the in-stock grid columns, always StockNumber then InStockDetails, then optional
    ''' columns in a fixed order, each governed by a setting, and syncs the menu checkmarks to
    ''' match. The column order matters because other methods read cells by index. After the columns
    ''' it decides first use, refreshes the title and colours the days column, each step in its own
    ''' Try so one failure doesn't block the next.
    ''' </summary>
    Private Sub SetUPPIColumns()
        'Set up InStock grid
        Try
            dgInStock.Columns.Clear()

            ' Despite its name this style centres content; "#0" shows whole numbers with no
            ' decimals.
            Dim MiddleRight As New DataGridViewCellStyle
            MiddleRight.Alignment = DataGridViewContentAlignment.MiddleCenter
            MiddleRight.BackColor = SystemColors.ButtonFace
            MiddleRight.SelectionBackColor = Color.Teal
            MiddleRight.Format = ("#0")

            ' Green text is the default for DaysInStock; ColourDays later replaces each cell's
            ' style by age band.
            Dim MiddleRightGRdays As New DataGridViewCellStyle
            MiddleRightGRdays.Alignment = DataGridViewContentAlignment.MiddleCenter
            MiddleRightGRdays.BackColor = SystemColors.ButtonFace
            MiddleRightGRdays.ForeColor = Color.Green
            MiddleRightGRdays.SelectionBackColor = Color.Teal
            MiddleRightGRdays.Format = ("#0")

            Dim LeftGreyBack As New DataGridViewCellStyle
            LeftGreyBack.BackColor = SystemColors.ButtonFace
            LeftGreyBack.SelectionBackColor = Color.Teal

            Dim RightGray As New DataGridViewCellStyle
            RightGray.BackColor = SystemColors.ButtonFace
            RightGray.SelectionBackColor = Color.Teal
            RightGray.Alignment = DataGridViewContentAlignment.MiddleRight
            ' "C2" shows currency with two decimals in the current culture.
            RightGray.Format = ("C2")

            dgInStock.Columns.Clear()

            ' StockNumber must stay the first column because the import-colouring methods read
            ' Cells(0) as the stock number.
            dgInStock.Columns.Add("StockNumber", "Stock No.")
            dgInStock.Columns("StockNumber").DataPropertyName = "StockNumber"
            dgInStock.Columns("StockNumber").HeaderCell.Style.WrapMode = DataGridViewTriState.False
            dgInStock.Columns("StockNumber").DefaultCellStyle = MiddleRight
            dgInStock.Columns("StockNumber").AutoSizeMode = DataGridViewAutoSizeColumnMode.ColumnHeader

            dgInStock.Columns.Add("InStockDetails", "Vehicles currently IN Stock.")
            dgInStock.Columns("InStockDetails").DataPropertyName = "InStockDetails"
            dgInStock.Columns("InStockDetails").DefaultCellStyle = LeftGreyBack
            dgInStock.Columns("InStockDetails").HeaderCell.Style.WrapMode = DataGridViewTriState.False
            dgInStock.Columns("InStockDetails").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            ' Fill mode with weight 80 lets the details column take the width the other columns
            ' leave.
            dgInStock.Columns("InStockDetails").FillWeight = 80

            'MoT Dates switch on instock grid
            If mysettings.IsShowMoTNull Then
                mysettings.ShowMoT = 0
            End If
            ' When ShowMoT is not 1 no column is added and the menu checkmark is left as it is.
            If mysettings.ShowMoT = 1 Then
                ShowMoTExpiryDatesToolStripMenuItem.CheckState = CheckState.Checked
                dgInStock.Columns.Add("MoTExpires", "MoT expires")
                dgInStock.Columns("MoTExpires").DataPropertyName = ("MOTExpiryDate")
                ' DateStyle comes from the imported m1 module.
                dgInStock.Columns("MoTExpires").DefaultCellStyle = DateStyle
                dgInStock.Columns("MoTExpires").AutoSizeMode = DataGridViewAutoSizeColumnMode.ColumnHeader
            Else         'Hide the MoT Date column
            End If

            If mysettings.IsInStockListShowSalesmanLeadNull Then
                mysettings.InStockListShowSalesmanLead = 0
            End If
            If mysettings.InStockListShowSalesmanLead = 1 Then
                tmsiShowBuyerLocationToolStripMenuItem.CheckState() = CheckState.Checked
                dgInStock.Columns.Add("SalesmanLead", "Buyer/Location")
                ' The Buyer/Location header is bound to the StaffPurchaserName field.
                dgInStock.Columns("SalesmanLead").DataPropertyName = ("StaffPurchaserName")
                dgInStock.Columns("SalesmanLead").DefaultCellStyle = LeftGreyBack
                dgInStock.Columns("SalesmanLead").AutoSizeMode = DataGridViewAutoSizeColumnMode.ColumnHeader
            Else         'Hide the Buyer/Location column
                tmsiShowBuyerLocationToolStripMenuItem.CheckState() = CheckState.Unchecked
            End If

            If mysettings.IsShowMakeOnPIListNull Then
                mysettings.ShowMakeOnPIList = False
            End If
            If mysettings.ShowMakeOnPIList = True Then
                Me.tmsiShowMakeColum.Checked = True
                dgInStock.Columns.Add("Make", "Make")
                dgInStock.Columns("Make").DataPropertyName = ("Make")
                dgInStock.Columns("Make").DefaultCellStyle = LeftGreyBack
                dgInStock.Columns("Make").AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            Else         'Hide Make
                Me.tmsiShowMakeColum.Checked = False
            End If

            If mysettings.ShowSIVOnPIList = True Then
                Me.tmsiShowSIV.Checked = True
                dgInStock.Columns.Add("SIV", "SIV")
                dgInStock.Columns("SIV").DataPropertyName = ("SIV")
                dgInStock.Columns("SIV").DefaultCellStyle = RightGray
                dgInStock.Columns("SIV").HeaderCell.Style.WrapMode = DataGridViewTriState.False
                dgInStock.Columns("SIV").AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            Else
                Me.tmsiShowSIV.Checked = False
            End If

            If mysettings.ShowTradePriceOnPIList = True Then
                Me.tsmiShowTrade.Checked = True
                dgInStock.Columns.Add("TradePrice", "Trade Price")
                dgInStock.Columns("TradePrice").HeaderCell.Style.WrapMode = DataGridViewTriState.False
                dgInStock.Columns("TradePrice").DataPropertyName = ("TradePrice")
                dgInStock.Columns("TradePrice").DefaultCellStyle = RightGray
                dgInStock.Columns("TradePrice").AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            Else
                Me.tsmiShowTrade.Checked = False
            End If

            If mysettings.ShowRetailPriceOnPIList = True Then
                Me.tsmiShowRetail.Checked = True
                dgInStock.Columns.Add("Price", "Retail Price")
                dgInStock.Columns("Price").DataPropertyName = ("Price")
                dgInStock.Columns("Price").HeaderCell.Style.WrapMode = DataGridViewTriState.False
                dgInStock.Columns("Price").DefaultCellStyle = RightGray
                dgInStock.Columns("Price").AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            Else
                Me.tsmiShowRetail.Checked = False
            End If

            If mysettings.IsDisplaySIVandMarginsNull Then                                    'Display SIV if user wants (mysettings.DisplaySIVandMargins).
                mysettings.DisplaySIVandMargins = False
            End If
            ' Days in stock is offered only when SIV and margins are shown; otherwise the menu
            ' item is disabled and unchecked, whatever ShowPIDaysInStock holds.
            If mysettings.DisplaySIVandMargins = True Then
                ShowDaysInStockToolStripMenuItem.Enabled = True
                If mysettings.IsShowPIDaysInStockNull Then mysettings.ShowPIDaysInStock = 0
                If mysettings.ShowPIDaysInStock = 1 Then
                    ShowDaysInStockToolStripMenuItem.CheckState = CheckState.Checked
                    dgInStock.Columns.Add("DaysInStock", "Days in Stock")
                    dgInStock.Columns("DaysInStock").DataPropertyName = ("DaysInStock")
                    dgInStock.Columns("DaysInStock").HeaderCell.Style.WrapMode = DataGridViewTriState.False
                    dgInStock.Columns("DaysInStock").DefaultCellStyle = MiddleRightGRdays
                    dgInStock.Columns("DaysInStock").AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
                Else
                    ShowDaysInStockToolStripMenuItem.CheckState = CheckState.Unchecked
                End If

            Else
                ShowDaysInStockToolStripMenuItem.Enabled = False
                ShowDaysInStockToolStripMenuItem.CheckState = CheckState.Unchecked
            End If

            ' A null ShowCosts defaults to 1, so costs are shown, unlike the other null defaults
            ' above, which hide their columns.
            If mysettings.IsShowCostsNull = True Then
                mysettings.ShowCosts = 1
                ShowCostsToolStripMenuItem.Checked = True
            End If

            If mysettings.ShowCosts = 1 Then
                ShowCostsToolStripMenuItem.Checked = True
                ' The Costs column also needs ShowPIDaysInStock = 1; without it the menu is
                ' unchecked while ShowCosts stays 1. If ShowCosts isn't 1, the checkmark is not
                ' touched.
                If Not mysettings.IsShowPIDaysInStockNull AndAlso mysettings.ShowPIDaysInStock = 1 Then
                    dgInStock.Columns.Add("Costs", "Costs (ex VAT)")
                    dgInStock.Columns("Costs").DataPropertyName = ("Costs")
                    dgInStock.Columns("Costs").HeaderCell.Style.WrapMode = DataGridViewTriState.False
                    dgInStock.Columns("Costs").DefaultCellStyle = RightGray
                    dgInStock.Columns("Costs").AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
                Else
                    ShowCostsToolStripMenuItem.Checked = False
                End If
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error drawing PI Grid: fm1-624", MessageBoxButtons.OK, MessageBoxIcon.Error)
            AddLogOnLine(ex.Message & " fm1-933 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try

        ' First use is decided only by whether this current-user registry key exists; the key is
        ' closed at once because no value is read from it.
        Try
            Dim regkey As Microsoft.Win32.RegistryKey
            regkey = My.Computer.Registry.CurrentUser.OpenSubKey("Software\ObvoNix\LorroTec\mdbFolder")
            If Not regkey Is Nothing Then
                regkey.Close()
                CheckFirstUse = IsFirstUse.NotFirstUse
                SetMainPageText()
            Else
                CheckFirstUse = IsFirstUse.FirstUse
                SetMainPageText()
            End If
        Catch ex As Exception
            AddLogOnLine(ex.Message & " Error on SetMainPageText. fm1-1414. Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try
        Try
            ' ColourDays runs only when the grid has rows, and its failure is logged without
            ' stopping the cursor reset.
            If dgInStock.RowCount > 0 Then ColourDays()
        Catch ex As Exception
            AddLogOnLine(ex.Message & " Error on ColourDays(), fm1-1423. Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try

        ' Every step above catches its own exceptions, so this line always runs.
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' For every live row with a MoT date, sets HasMOT to 1 if the date is after today. Otherwise
    ''' it clears the date and sets HasMOT to 0, so a MoT expiring today counts as expired. Rows
    ''' with no MoT date keep their HasMOT value. Only the message is logged, not the stack trace.
    ''' </summary>
    Public Sub CheckALLPIMoTDates()  'Clear MoT expiry date if older than today
        Dim ns As IEnumerator = ds.PurchaseInvoice.GetEnumerator
        Dim p As MTAv3DataSet.PurchaseInvoiceRow
        Try
            Do While ns.MoveNext
                ' Current is an Object and is cast to the typed row by implicit conversion.
                p = ns.Current
                If p.RowState = DataRowState.Deleted Then Continue Do
                If p.IsMOTExpiryDateNull Then Continue Do
                If DateTime.Compare(p.MOTExpiryDate.Date, Today.Date) > 0 Then
                    'Count as IF HasMoT = 1
                    p.HasMOT = 1
                Else
                    p.SetMOTExpiryDateNull()
                    p.HasMOT = 0
                End If
            Loop
        Catch ex As Exception
            AddLogOnLine(ex.Message & " fm1-538 checkallpimotdates Version:" & My.Application.Info.Version.ToString, "", LogCode.CodeError, 0)
        End Try


    End Sub
    ''' <summary>
    ''' Finds the first row with the given stock number, replaces a null Costs with 0 and, if the
    ''' row is in stock, recomputes Costs from the invoice ex-VAT total. The Return stops at that
    ''' first match, so later rows with the same number are not touched.
    ''' </summary>
    Private Sub GetCosts(ByVal StockNumber As Integer)      'Get the Costs for the given stock number
        Try
            Dim r As IEnumerator = ds.PurchaseInvoice.GetEnumerator
            Dim Costs As Decimal = vbNullString
            Dim p As MTAv3DataSet.PurchaseInvoiceRow = Nothing
            Do While r.MoveNext
                p = r.Current
                If p Is Nothing Then Continue Do
                If p.StockNumber <> StockNumber Then Continue Do
                ' Out-of-stock rows keep their stored Costs; the only change is that a null
                ' becomes 0.
                If p.IsCostsNull Then p.Costs = 0
                If p.InStock Then p.Costs = GetInvoiceExVATTotalForStockNumber(p.StockNumber)
                Return
            Loop
        Catch ex As Exception
            AddLogOnLine(ex.Message & " fm1-714. Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try
    End Sub
    ''' <summary>
    ''' Recomputes Costs for every live in-stock row. The generic enumerator is disposed by Using,
    ''' and with no Try here any exception goes up to the caller.
    ''' </summary>
    Private Sub GetCosts()      'Get the Costs on all stock
        Dim r As IEnumerator(Of MTAv3DataSet.PurchaseInvoiceRow) = ds.PurchaseInvoice.GetEnumerator
        Dim p As MTAv3DataSet.PurchaseInvoiceRow
        Using r
            Do While r.MoveNext
                p = r.Current
                If p.RowState = DataRowState.Deleted Then Continue Do
                If p.InStock = True Then
                    p.Costs = m1.GetInvoiceExVATTotalForStockNumber(p.StockNumber)
                End If
            Loop
        End Using
    End Sub
    ''' <summary>
    ''' Does two jobs in one pass: clears a MoT date equal to the OLE Automation zero date, then
    ''' recomputes Costs for in-stock rows the same way as the parameterless GetCosts. Unlike that
    ''' overload, it skips Nothing items and logs errors instead of raising them.
    ''' </summary>
    Private Sub MOTDates()  'Clear MoT expiry date if it is '00:00 30/12/1899' And get the costs. InStock Only.
        Try

            Dim r As IEnumerator = ds.PurchaseInvoice.GetEnumerator
            Dim p As MTAv3DataSet.PurchaseInvoiceRow = Nothing
            Do While r.MoveNext
                p = r.Current
                If p Is Nothing Then Continue Do
                If p.RowState = DataRowState.Deleted Then Continue Do
                ' DateTime.Compare checks the full value, time included, so only the exact
                ' midnight zero date is cleared.
                If Not p.IsMOTExpiryDateNull AndAlso DateTime.Compare(p.MOTExpiryDate, #12/30/1899#) = 0 Then
                    p.SetMOTExpiryDateNull()
                End If

                If p.InStock = True Then
                    p.Costs = GetInvoiceExVATTotalForStockNumber(p.StockNumber)

                End If
            Loop
        Catch ex As Exception
            AddLogOnLine(ex.Message & " fm1-714. Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try
    End Sub
End Class
