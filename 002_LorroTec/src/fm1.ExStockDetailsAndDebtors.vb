' Builds a readable description of each sold vehicle from its sales and purchase invoice rows. It
' also recalculates cashbook invoice balances and prints a debtors or creditors report through
' Crystal Reports. Other routines jump to a stock record in the in-stock or ex-stock grid and keep
' the header buttons and main menu showing the active section. Everything reads and writes the
' shared dataset ds, and the grids see it through the binding sources CBInvoicesSource, PISource
' and SISource. The report path asks for a date range first, then calls FillCBInvoiceTableBalances
' before it checks the invoice count and binds ds to the report. ResetButton reads ButtonState and
' hands the matching button to SetButtonColour, which repaints the ten header buttons before it
' highlights one.
Imports LorroTec.Email
Imports System.Data
Imports System.Data.SqlClient
Imports System.IO
Imports System.Math
Imports System.Reflection
Imports LorroTec.MTAException
Imports System.Drawing.Printing
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports ZipForge
Partial Public Class fm1
    Inherits System.Windows.Forms.Form


#Region "Routines"

#Region "SI"

    ''' <summary>
    ''' Walks the ex-stock grid rows in order and writes a composed text into ExStockDetails on each
    ''' matching sales invoice. The first row with no sales or purchase invoice ends the whole
    ''' routine through Exit Sub, so rows after it keep their old text.
    ''' </summary>
    Public Sub GetDetails()

        If dgExStock.Rows.Count = 0 Then Exit Sub

        Dim PLate As String
        Dim Reg As String
        Dim Colour As String
        Dim Make As String
        Dim Model As String
        Dim Details As String
        Dim Mileage As String
        Dim sir As MTAv3DataSet.SalesInvoiceRow
        Dim pir As MTAv3DataSet.PurchaseInvoiceRow
        Dim J As Integer



        For J = 0 To dgExStock.RowCount - 1
            Dim StockNumber As Integer
            ' A first cell that is not numeric becomes stock number 0, which is then looked up
            ' like any other number.
            If IsNumeric(dgExStock.Rows(J).Cells(0).Value.ToString) Then
                StockNumber = CInt(dgExStock.Rows(J).Cells(0).Value)
            Else
                StockNumber = 0
            End If


            ' The sales row is found by ExStockNumber and the purchase row by StockNumber, and
            ' both keys are the grid's first cell value.
            sir = ds.SalesInvoice.FindByExStockNumber(StockNumber)
            If sir Is Nothing Then Exit Sub

            pir = ds.PurchaseInvoice.FindByStockNumber(StockNumber)
            If pir Is Nothing Then Exit Sub

            ' A null unit becomes "Miles", and "Miles" or "Km" is kept. Any other text is replaced
            ' by the purchase invoice's unit.
            If sir.IsMilesOrKmNull Then
                sir.MilesOrKm = "Miles"
            ElseIf sir.MilesOrKm = "Miles" Or sir.MilesOrKm = "Km" Then
                'done nothing
            Else
                sir.MilesOrKm = pir.MilesOrKm

            End If

            ' Trade sales take the purchase TradePrice and all other sales take Price. Reading a
            ' null typed column throws, and the catch compares the message text to tell which
            ' column was null. A null Price sets the type to "Retail" and uses TradePrice. A null
            ' TradePrice sets the type to "Trade" and uses Price. Any other exception is swallowed
            ' and SoldPrice is left unchanged.
            Try
                If sir.SaleType = "Trade" Then
                    sir.SoldPrice = pir.TradePrice
                Else
                    sir.SoldPrice = pir.Price
                End If
            Catch ex As Exception
                If ex.Message = "The value for column 'Price' in table 'PurchaseInvoice' is DBNull." Then
                    sir.SaleType = "Retail"
                    sir.SoldPrice = pir.TradePrice
                End If
                If ex.Message = "The value for column 'TradePrice' in table 'PurchaseInvoice' is DBNull." Then
                    sir.SaleType = "Trade"
                    sir.SoldPrice = pir.Price
                End If

            End Try



            ' The plate text comes from GetPlate on the registration date when there is one,
            ' otherwise from the stored Plate, otherwise it is empty.
            If Not pir.IsDORNull Then
                PLate = GetPlate(pir.DOR)
            Else
                If Not pir.IsPlateNull Then
                    PLate = pir.Plate
                Else
                    PLate = String.Empty
                End If
            End If

            ' Each piece carries its own leading space or brackets. An empty piece then drops out
            ' of the joined text without leaving a double space.
            If pir.IsRegNull Then
                Reg = String.Empty
            Else
                Reg = " (" & pir.Reg & ")"

            End If


            If pir.IsMakeNull Then Make = String.Empty Else Make = " " & pir.Make

            If pir.IsModelNull Then Model = String.Empty Else Model = " " & pir.Model
            If pir.IsDetailsNull Then
                'do nothing
            Else
                Details = " " & pir.Details
            End If

            If sir.IsVehicleSold_ColourNull Then
                Colour = String.Empty
            Else
                Colour = " " & sir.VehicleSold_Colour
            End If

            If sir.IsVehicleSold_MileageNull Then
                Mileage = String.Empty
            Else
                ' Select Case takes the first case that matches, so 0 and 1 are handled before Is
                ' > 0. A negative mileage falls to Case Else and gives no mileage text. For
                ' example, 12345 in Miles gives " (12,345 miles)", with digit grouping and no
                ' decimals.
                Select Case sir.VehicleSold_Mileage
                    Case Is = 0
                        Mileage = " (0 " & LCase(sir.MilesOrKm) & ")"
                    Case Is = 1
                        Mileage = " (1 " & LCase(sir.MilesOrKm) & ")"
                    Case Is > 0
                        Mileage = " (" & FormatNumber(sir.VehicleSold_Mileage, 0, TriState.True, TriState.False, TriState.True) & " " & LCase(sir.MilesOrKm) & ")"
                    Case Else
                        Mileage = String.Empty
                End Select
            End If
            ' For example, plate "61", reg "AB12CDE", colour Red, make Ford, model Focus and 12345
            ' miles join to "61 (AB12CDE) Red Ford Focus (12,345 miles)".
            sir.ExStockDetails = PLate & Reg & Colour & Make & Model & Mileage
        Next



    End Sub

#End Region

    ''' <summary>
    ''' Opens the invoice form modally as a new invoice with the category already set. Control
    ''' returns here once the dialog closes.
    ''' </summary>
    Private Sub EnterCashbookTransactionForCategory(Category As String)

        Dim fmInvoice As New fmInvoice
        fmInvoice.Category = Category

        fmInvoice.IsNewInvoice = True
        fmInvoice.ShowDialog()

    End Sub


    ''' <summary>
    ''' Sorts only when the ex-stock grid is visible and has columns. Column 0 is sorted descending,
    ''' and any error is shown and logged.
    ''' </summary>
    Private Sub SetSISortOrderDescending()
        Try
            If dgExStock.Visible = True Then
                If dgExStock.Columns.Count > 0 Then dgExStock.Sort(dgExStock.Columns(0), ComponentModel.ListSortDirection.Descending)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error fm1-2942", MessageBoxButtons.OK, MessageBoxIcon.Error)
            AddLogOnLine(ex.Message & " fm1-4262" & " Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Returns False at once if Condition is passed in as False. When it is True, the result is
    ''' True unless a row with UserInvoice = True has a balance that is neither 0 nor equal to its
    ''' InvoiceAmount. For example, amount 100 with balance 40 returns False. Null balances are
    ''' written back to the table as 0 along the way.
    ''' </summary>
    Private Function CheckIfAllBalancesEqualInvoiceamountOrZero(FromDate As Date, ToDate As Date, Condition As Boolean) As Boolean

        Cursor = Cursors.WaitCursor

        Dim HoldMyfilter As String = CBInvoicesSource.Filter
        Dim F As String
        Dim T As String

        Dim startDay As Integer = FromDate.Day
        Dim startMonth As Integer = FromDate.Month
        Dim startYear As Integer = FromDate.Year

        ' DataView filter expressions read date literals month first, so the parts are joined as
        ' #month/day/year#.
        F = "#" & startMonth.ToString & "/" & startDay.ToString & "/" & startYear.ToString & "#"
        Dim endDay As Integer = ToDate.Day
        Dim endMonth As Integer = ToDate.Month
        Dim endYear As Integer = ToDate.Year

        T = "#" & endMonth.ToString & "/" & endDay.ToString & "/" & endYear.ToString & "#"

        If Condition = True Then
            CBInvoicesSource.Filter = "InvoiceDate >= " & F & " and InvoiceDate <= " & T & " and UserInvoice = True"
        Else
            CBInvoicesSource.Filter = "InvoiceDate >= " & F & " and InvoiceDate <= " & T & " and UserInvoice = False"
        End If
        Dim CB As MTAv3DataSet.CBInvoicesRow
        ' The loop walks the whole ds.CBInvoices table, so only the UserInvoice test limits which
        ' rows are checked. The dates in the binding source filter do not.
        For Each CB In ds.CBInvoices
            If CB Is Nothing Then Continue For
            If CB.RowState = DataRowState.Deleted Then Continue For

            If CB.IsBalanceNull Then CB.Balance = 0

            If CB.InvoiceAmount = CB.Balance Then Continue For
            If CB.Balance = 0 Then Continue For
            If CB.UserInvoice <> Condition Then Continue For
            Condition = False
            ' The filter saved on entry is restored and the cursor reset on both exits.
            CBInvoicesSource.Filter = HoldMyfilter
            Cursor = Cursors.Default
            Return Condition

        Next
        CBInvoicesSource.Filter = HoldMyfilter
        Cursor = Cursors.Default
        Return Condition

    End Function

    ''' <summary>
    ''' Asks for a date range, then recalculates balances as of the To date. If CBInvoicesSource is
    ''' empty it stops with a message. Otherwise it loads the report file, binds ds to it and passes
    ''' the type, currency symbol and both dates as report parameters.
    ''' </summary>
    Private Sub PrintDebtorsOrCreditorsReport(Type As ReportType)
        Dim SelectDateRange As New fmSelectDateRange
        ' The dialog title follows the Debtors radio button, not the Type argument.
        If radbtnDebtors.Checked = True Then
            SelectDateRange.Text = "Debtors Report"
        Else
            SelectDateRange.Text = "Creditors Report"
        End If
        SelectDateRange.dtTo.Value = Today.Date
        ' The dialog defaults to the 12 months ending today.
        SelectDateRange.dtFrom.Value = DateAdd(DateInterval.Month, -12, SelectDateRange.dtTo.Value)
        If SelectDateRange.ShowDialog = DialogResult.OK Then

            Me.Cursor = Cursors.WaitCursor
            ' Balances are computed at the chosen end date, so the report shows the amounts
            ' outstanding at that point.
            FillCBInvoiceTableBalances(SelectDateRange.dtTo.Value.Date)
            Me.Cursor = Cursors.Default

            If Type = ReportType.Debtors Then
                ' The count reflects whatever filter CBInvoicesSource currently has.
                If CBInvoicesSource.Count < 1 Then
                    MessageBox.Show("There are no invoices yet.", "Unable to produce a debtors report.",
                                    MessageBoxButtons.OK,
                                    MessageBoxIcon.Information)
                    Exit Sub
                End If
            ElseIf Type = ReportType.Creditors Then
                If CBInvoicesSource.Count < 1 Then
                    MessageBox.Show("There are no invoices yet.", "Unable to produce a creditors report.",
                                    MessageBoxButtons.OK,
                                    MessageBoxIcon.Information)
                    Exit Sub
                End If

            End If

            Dim rptReport As New ReportDocument
            Dim fmR As New fmReport
            Try
                With fmR

                    Dim Debtors As Boolean
                    If Type = ReportType.Debtors Then Debtors = True Else Debtors = False
                    ' A failure to load or bind the report file is only logged. Setting the
                    ' parameters still runs and can throw into the outer catch.
                    Try
                        If mysettings.NIDealer = True Then
                            'download the report
                            DownloadReportNI("Debtorsa.rpt")
                            rptReport.FileName = "rassdk://" & My.Application.Info.DirectoryPath & "\ReportsNI\Debtorsa.rpt"
                        Else
                            rptReport.FileName = "rassdk://" & My.Application.Info.DirectoryPath & "\Reports\Debtors.rpt"
                        End If
                        rptReport.SetDataSource(ds)
                    Catch ex As Exception
                        AddLogOnLine(ex.Message & "Print report failed. fm1-7172. Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
                    End Try
                    If Type = ReportType.Debtors Then
                        rptReport.SetParameterValue("Type", True)
                        .Text = "Debtors Report."
                    Else
                        rptReport.SetParameterValue("Type", False)
                        .Text = "Creditors Report"

                    End If


                    rptReport.SetParameterValue("CurrencySymbol", CurrencySymbol)
                    rptReport.SetParameterValue("FromDate", SelectDateRange.dtFrom.Value.Date)
                    rptReport.SetParameterValue("ToDate", SelectDateRange.dtTo.Value.Date)



                    .CrystalReportViewer1.ReportSource = rptReport
                    .CrystalReportViewer1.Zoom(2)
                    fmR.Height = 745
                    fmR.Width = 938
                    fmR.ShowDialog()
                    rptReport.Dispose()
                End With

            Catch ex As Exception
                ' A missing Crystal Reports runtime is recognised from the message text and
                ' reported to the user. Every other failure is only logged.
                If InStr(ex.Message, "Could not load file or assembly 'CrystalDecisions.CrystalReports.Engine") > 0 Then
                    NotifyCrystalReportsNotInstalled(ex.Message, "")
                Else
                    AddLogOnLine(ex.Message & "Print report failed. fm1-7159. Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
                End If
            Finally

                ' This block runs only after OK on the dialog and a non-empty source, because the
                ' early Exit Sub calls come before the Try. It unchecks the radio button that
                ' matches the report type.
                If Type = ReportType.Debtors Then
                    radbtnDebtors.Checked = False
                Else
                    radbtnCreditors.Checked = False
                End If


                Me.Cursor = Cursors.Default
            End Try
        End If

    End Sub




    ''' <summary>
    ''' Sets every non-deleted CBInvoices row's Balance to CalculateCBInvoiceBalance for its invoice
    ''' number as of onDate. A null balance is set to 0 first and is then overwritten.
    ''' </summary>
    Public Sub FillCBInvoiceTableBalances(onDate As Date)

        For Each CB As MTAv3DataSet.CBInvoicesRow In ds.CBInvoices
            If CB Is Nothing Then Continue For
            If CB.RowState = DataRowState.Deleted Then Continue For

            If CB.IsBalanceNull Then CB.Balance = 0

            CB.Balance = CalculateCBInvoiceBalance(CB.InvoiceNumber, onDate)

        Next

    End Sub



    ''' <summary>
    ''' Shows the record in the in-stock grid if the vehicle is still in stock, otherwise in the
    ''' ex-stock grid through the sales invoice. An unknown stock number leaves pir as Nothing.
    ''' Reading InStock then throws, and the outer catch reports "Record not found". A concurrency
    ''' error goes to the restart routine instead. The Finally block clears all four goto text boxes
    ''' on every path.
    ''' </summary>
    Private Sub GoToStockRecord(StockNumber As Integer)
        Refresh() 'added as lastoption.

        Try


            Dim pir As MTAv3DataSet.PurchaseInvoiceRow
            Try
                Try

                    pir = ds.PurchaseInvoice.FindByStockNumber(StockNumber)

                    If pir.InStock = True Then
                        ' The in-stock filter is applied before the view switch and Find, so the
                        ' position is looked up among in-stock rows only.
                        PISource.Filter = "InStock = true"
                        If Not dgInStock.Visible Then btnHeaderInStock.PerformClick()
                        PISource.Position = PISource.Find("StockNumber", StockNumber)

                    Else
                        'it is ex stock
                        'go to sales invoice
                        DrawSIGrid(False)
                        ' SISource is positioned again after the ex-stock view is shown, so the
                        ' selection holds once the switch has happened.
                        SISource.Position = SISource.Find("ExStockNumber", StockNumber)

                        If Not dgExStock.Visible Then btnHeaderEXStock.PerformClick()
                        SISource.Position = SISource.Find("ExStockNumber", StockNumber)

                    End If


                Catch ex As DBConcurrencyException
                    ErrorDetectedRestartMTA(ex.Message & " fm1-6895 + Version:" & My.Application.Info.Version.ToString & vbNewLine & ex.ToString, forceRestart.restart)
                End Try

            Catch ex As Exception

                MessageBox.Show("Record not found.", "Unable to locate", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End Try

        Finally

            ToolTxtBxInStockGoto2.Clear()
            ToolStripTextBox1.Clear()
            ToolTxtBxExStockGoto2.Clear()
            ToolStripTextBox2.Clear()

        End Try

    End Sub

    ''' <summary>
    ''' Maps the current ButtonState to its header button, and Lookups maps to
    ''' btnHeaderCashBookPayments. A state not listed leaves the colours unchanged.
    ''' </summary>
    Private Sub ResetButton()

        Select Case ButtonState
            Case ToolButtonState.Cashbook : SetButtonColour(btnHeaderCashbook)
            Case ToolButtonState.Categories : SetButtonColour(btnHeaderCategories)
            Case ToolButtonState.Contacts : SetButtonColour(btnHeaderContacts)
            Case ToolButtonState.ExitMTA : SetButtonColour(btnHeaderExit)
            Case ToolButtonState.ExStock : SetButtonColour(btnHeaderEXStock)
            Case ToolButtonState.Finance : SetButtonColour(btnHeaderFinance)
            Case ToolButtonState.InStock : SetButtonColour(btnHeaderInStock)
            Case ToolButtonState.Lookups : SetButtonColour(btnHeaderCashBookPayments)
            Case ToolButtonState.Reports : SetButtonColour(btnHeaderReports)
            Case ToolButtonState.SorStock : SetButtonColour(btnHeaderSorStock)
        End Select

    End Sub

    ''' <summary>
    ''' Puts each header button back to its own default colours, then highlights the given button in
    ''' teal. Each button is refreshed straight away.
    ''' </summary>
    Private Sub SetButtonColour(Button As Button)

        btnHeaderCashbook.BackColor = Color.WhiteSmoke
        btnHeaderCashbook.ForeColor = Color.Blue
        btnHeaderCashbook.Refresh()
        btnHeaderCategories.BackColor = Color.WhiteSmoke
        btnHeaderCategories.ForeColor = Color.Maroon
        btnHeaderCategories.Refresh()
        btnHeaderContacts.BackColor = Color.WhiteSmoke
        btnHeaderContacts.ForeColor = Color.Maroon
        btnHeaderContacts.Refresh()
        btnHeaderExit.BackColor = Color.WhiteSmoke
        btnHeaderExit.ForeColor = Color.Red
        btnHeaderExit.Refresh()
        btnHeaderFinance.BackColor = Color.WhiteSmoke
        btnHeaderFinance.ForeColor = Color.Green
        btnHeaderFinance.Refresh()
        btnHeaderInStock.BackColor = Color.WhiteSmoke
        btnHeaderInStock.ForeColor = Color.Green
        btnHeaderInStock.Refresh()
        btnHeaderCashBookPayments.BackColor = Color.WhiteSmoke
        btnHeaderCashBookPayments.ForeColor = Color.Maroon
        btnHeaderCashBookPayments.Refresh()
        btnHeaderReports.BackColor = Color.WhiteSmoke
        btnHeaderReports.ForeColor = Color.Green
        btnHeaderReports.Refresh()
        btnHeaderSorStock.BackColor = Color.WhiteSmoke
        btnHeaderSorStock.ForeColor = Color.Maroon
        btnHeaderSorStock.Refresh()
        btnHeaderEXStock.BackColor = Color.WhiteSmoke
        btnHeaderEXStock.ForeColor = Color.Blue
        btnHeaderEXStock.Refresh()

        Button.ForeColor = SystemColors.HighlightText
        Button.BackColor = Color.Teal
        Button.Refresh()

    End Sub

    ''' <summary>
    ''' Hides the eight named main menu items, then shows the one passed in. Passing Nothing leaves
    ''' them all hidden.
    ''' </summary>
    Private Sub SetMenu(MenuToDisplay As ToolStripMenuItem)

        Try


            MainMenu.Items("MainMenuInStockVehicles").Available = False
            MainMenu.Items("MainMenuExStockVehicles").Available = False
            MainMenu.Items("MainMenuSORVehicles").Available = False
            MainMenu.Items("MainMenuFinanceCompanies").Available = False
            MainMenu.Items("MainMenuCategories").Available = False
            MainMenu.Items("MainMenuContacts").Available = False
            MainMenu.Items("MainMenuCBInvoices").Available = False
            MainMenu.Items("MainMenuCBPayments").Available = False

            If Not MenuToDisplay Is Nothing Then MenuToDisplay.Available = True

        Catch ex As System.NullReferenceException

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error selecting menu, Error fm1-622", MessageBoxButtons.OK, MessageBoxIcon.Error)
            AddLogOnLine(ex.Message & " fm1-4534" & " Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try

    End Sub

#End Region
End Class
