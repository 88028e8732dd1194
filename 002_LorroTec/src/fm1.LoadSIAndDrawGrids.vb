' Loads one sales invoice into a read-only fmSI dialog and builds the column layouts of the main
' form's in-stock, ex-stock, sale-or-return and finance grids. Each Draw method binds a binding
' source held by the form (PISource, SISource, SorSource, FinanceSource) to its grid and adds
' columns by hand with locally built or form-level cell styles. The optional columns are chosen
' from the settings row mysettings, and null settings fields are given defaults as they are read.
' DrawPIGrid and DrawSIGrid share PISource and each sets its InStock filter, so whichever runs
' last decides what that source shows. LoadSI looks up the purchase and sales rows by stock number
' and then either offers to purge the orphaned cash-book entries or shows the dialog, writes the
' computed margin back to the sales row, and closes other open forms after the dialog returns.
Option Explicit On
Option Infer Off

Imports vb = Microsoft.VisualBasic
Imports System.Data.SqlTypes
Imports System.ComponentModel
Imports Newtonsoft.Json

Partial Public Class fm1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' StockNumber is the key shared by PurchaseInvoice.StockNumber and SalesInvoice.ExStockNumber.
    ''' Passing True for DisableNavButtons greys out the dialog's first, last, next and previous
    ''' buttons, so only this one record can be viewed.
    ''' </summary>
    Public Sub LoadSI(ByVal StockNumber As Integer, ByVal DisableNavButtons As Boolean)
        Dim MySI As New fmSI

        ' The purchase row must exist before anything else happens. If it is missing, only a
        ' message is shown and no dialog is created or opened.
        Dim pirow As MTAv3DataSet.PurchaseInvoiceRow = ds.PurchaseInvoice.FindByStockNumber(StockNumber)
        If pirow Is Nothing Then
            MessageBox.Show("Stock number " & FormatNumber(StockNumber, 0) & " not found.", "This stock number does not exist.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            '*********************************************************************************
            '
            ' SI Read only section
            '
            '*********************************************************************************
            Dim tmpPos As Integer = SISource.Find("ExStockNumber", StockNumber)

            Dim SIRow As MTAv3DataSet.SalesInvoiceRow
            ' A missing sales row means the stock number has a purchase record but no sale, for
            ' example after the sale was deleted.
            SIRow = ds.SalesInvoice.FindByExStockNumber(StockNumber)

            If SIRow Is Nothing Then
                ' Answering No leaves all data untouched. Answering Yes removes every
                ' CBInvoicesSource entry for this stock number so that the sale can be entered
                ' again, and the dialog is still not shown.
                If MessageBox.Show("Stock number " & FormatNumber(StockNumber, 0) & _
                " Not found." & vbCrLf & Chr(13) & Chr(10) & _
                    "Do you want to delete sales invoices with this stock number and then re-enter the sale?", "Ths stock number does not exist, maybe it was deleted?", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.No Then
                    Exit Sub
                Else
                    Dim mytext As String = "StockNumber = " & StockNumber.ToString
                    Dim myFilterString As String
                    ' The user's current filter is saved so it can be put back once the source has
                    ' been narrowed to this one stock number.
                    myFilterString = CBInvoicesSource.Filter
                    CBInvoicesSource.Filter = mytext

                    ' Each pass removes the current item of the filtered view, and Count drops by
                    ' one each time. The loop therefore ends when no matching rows are left: two
                    ' cash-book rows for the stock number take two passes, and none take zero.
                    While CBInvoicesSource.Count > 0
                        CBInvoicesSource.Remove(CBInvoicesSource.Current)
                    End While

                    ' The earlier filter is restored before exiting, so the cash-book grid returns
                    ' to the view the user had.
                    CBInvoicesSource.Filter = myFilterString
                    Exit Sub
                End If
            End If

            ' ReadSI is given the dialog to fill from the stored invoice. The settings below then
            ' adjust that filled dialog, which is why they come after this call.
            ReadSI(StockNumber, MySI)

            With MySI
                ' Marks the dialog as showing a stored invoice rather than a new one.
                .IsANewSalesInvoice = fmSI.IsNewSI.ExistingInvoice
                .ActiveControl = MySI.btnViewPI
                .Text = "READ-ONLY: If editing is required then, delete this record and raise the invoice again with required changes."

                If DisableNavButtons Then
                    .btnFirst.Enabled = False
                    .btnLast.Enabled = False
                    .btnNext.Enabled = False
                    .btnPrevious.Enabled = False
                End If

                ' These labels and captions are drawn in the shadow colour so they look disabled.
                ' The part-exchange group itself is still enabled further down.
                .gboxPX.ForeColor = SystemColors.ButtonShadow
                .Label26.ForeColor = SystemColors.ButtonShadow
                .Label28.ForeColor = SystemColors.ButtonShadow
                .Label32.ForeColor = SystemColors.ButtonShadow
                .Label24.ForeColor = SystemColors.ButtonShadow
                .lblPXMilesOrKm.ForeColor = SystemColors.ButtonShadow
                .Label4.ForeColor = SystemColors.ButtonShadow
                .Label7.ForeColor = SystemColors.ButtonShadow
                .Label8.ForeColor = SystemColors.ButtonShadow
                .Label23.ForeColor = SystemColors.ButtonShadow
                .Label22.ForeColor = SystemColors.ButtonShadow
                .Label29.ForeColor = SystemColors.ButtonShadow
                .Label30.ForeColor = SystemColors.ButtonShadow
                .Label9.ForeColor = SystemColors.ButtonShadow
                .Label31.ForeColor = SystemColors.ButtonShadow
                .chboxMOT.ForeColor = SystemColors.ButtonShadow
                .Label25.ForeColor = SystemColors.ButtonShadow
                .radbtnPXYesQalifying.ForeColor = SystemColors.ButtonShadow
                .radbtnPXNoQualifying.ForeColor = SystemColors.ButtonShadow
                .Label2.ForeColor = SystemColors.ButtonShadow
                .lblVATRate.ForeColor = SystemColors.ButtonShadow
                .Label33.ForeColor = SystemColors.ButtonShadow
                .Label43.ForeColor = SystemColors.ButtonShadow

                ' The finance controls are disabled outright, so the finance details cannot be
                ' changed here.
                .btnFinanceCo.Enabled = False
                .radbtnFinanceYes.Enabled = False
                .radbtnFinanceNo.Enabled = False
                .tbLoanAmount.Enabled = False
                .tbAgreementRef.Enabled = False

                ' Save stays enabled but is coloured green, and its tooltip explains that all
                ' fields are read-only. The data-check button is switched off.
                .gboxPX.Enabled = True
                .btnSave.Enabled = True
                .btnGetDataCheck.Enabled = False
                .btnSave.BackColor = Color.LightGreen
                .ToolTip1.SetToolTip(MySI.btnSave, "All fields are set to READ ONLY.  Delete this record and re-enter to make any changes.")


                Dim Margin As String
                ' The state of the Exported checkbox decides which export flag
                ' ExStockSalesAnalysis receives. Both calls suppress the margin form and return
                ' the margin as a string.
                If .CheckBoxExported.CheckState = CheckState.Checked Then
                    Margin = .ExStockSalesAnalysis(fmSI.ShowMarginForm.DoNOTDisplayMarginForm, fmSI.Exported.IsExport, StockNumber)
                Else
                    Margin = .ExStockSalesAnalysis(fmSI.ShowMarginForm.DoNOTDisplayMarginForm, fmSI.Exported.NotExported, StockNumber)
                End If


                ' Only a numeric, non-empty margin string is shown. The £ sign is removed so that
                ' CDec can parse the value: "£150.00" becomes 150.00 and is shown in blue, and
                ' "-150" is negative and shown in red.
                If IsNumeric(Margin) And Margin <> "" Then
                    Dim iMargin As String = ""
                    ' A conversion or display error here is shown in a message box and does not
                    ' stop the dialog from loading.
                    Try
                        MySI.lblSalesMargin.Text = "Margin ex VAT: " & Margin
                        iMargin = Replace(Margin, "£", "")

                        If CDec(iMargin) < 0 Then
                            MySI.lblSalesMargin.ForeColor = Color.Red
                        Else
                            MySI.lblSalesMargin.ForeColor = Color.Blue
                        End If
                    Catch ex As Exception
                        MessageBox.Show(ex.Message, "debug")
                    End Try

                    ' The £-stripped margin in iMargin is stored on the sales row as
                    ' ExStockMargin, so the value lives in the dataset and not only on the label.
                    If IsNumeric(Margin) = True Then
                        Dim DataRowSI As MTAv3DataSet.SalesInvoiceRow
                        DataRowSI = ds.SalesInvoice.FindByExStockNumber(StockNumber)
                        If Not DataRowSI Is Nothing Then
                            DataRowSI.ExStockMargin = CDec(iMargin)
                        End If
                    End If
                End If

                ' View PX is enabled only when the part-exchange allowance field holds a number.
                If IsNumeric(.tbSIPXAllowance.Text) And .tbSIPXAllowance.Text <> "" Then
                    .btnViewPX.Enabled = True
                Else
                    .btnViewPX.Enabled = False
                End If

                ' ShowDialog blocks until the user closes the dialog, so the form clean-up below
                ' runs only after that.
                MySI.ShowDialog()

                ' ToList takes a snapshot of OpenForms, so closing forms inside the loop does not
                ' change the collection being enumerated. Forms whose names pass the Is checks
                ' against fm1 and fmStockMargins are not closed.
                For Each frm As Form In System.Windows.Forms.Application.OpenForms.Cast(Of Form).ToList()
                    If Not frm.Name Is "fm1" And Not frm.Name Is "fmStockMargins" Then
                        frm.Close()
                    End If

                Next 'frm

            End With
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the in-stock grid. The wait cursor is set here and reset both at the end and on the
    ''' early exit when there are no settings.
    ''' </summary>
    Public Sub DrawPIGrid()

        Me.Cursor = Cursors.WaitCursor

        Try
            ' A failure while filling the stock details is logged, and drawing carries on.
            FillINStockDetails()
        Catch ex As Exception
            AddLogOnLine(ex.Message & " Error on FillInStockDetails. fm1-1199 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try

        ' Without settings no optional columns can be chosen. The cursor is reset before exiting,
        ' otherwise it would stay as the wait cursor.
        If mysettings Is Nothing Then
            Me.Cursor = Me.DefaultCursor
            Exit Sub
        End If

        ' A null ShowCosts is stored as 1, so costs are fetched unless the setting is explicitly
        ' something else.
        If mysettings.IsShowCostsNull Then
            mysettings.ShowCosts = 1
        End If

        If mysettings.ShowCosts = 1 Then
            GetCosts()
        End If

        ' ShowMoT is compared with 1 directly and is not given a default here.
        If mysettings.ShowMoT = 1 Then
            CheckALLPIMoTDates()
        End If

        Try
            ' PISource is shared with DrawSIGrid, which sets its filter to InStock = False. This
            ' line puts it back to in-stock rows only.
            dgInStock.DataSource = PISource
            PISource.Filter = "InStock = True"
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error drawing PIGrid : fm1-527", MessageBoxButtons.OK, MessageBoxIcon.Error)
            AddLogOnLine(ex.Message & "fm1-760 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try

        ' The tooltip is balloon-styled, with its delays set in milliseconds: 5000 ms before it
        ' disappears, and 100 ms before it first appears or reappears.
        Dim MyToolTip As New ToolTip()
        MyToolTip.Active = True
        'set up different timings for the tooltip
        MyToolTip.ShowAlways = True
        MyToolTip.AutoPopDelay = 5000
        MyToolTip.AutomaticDelay = 500
        MyToolTip.InitialDelay = 100
        MyToolTip.ReshowDelay = 100
        MyToolTip.IsBalloon = True ' display as a balloon
        MyToolTip.ToolTipTitle = "TIP:"

        ' The column setup runs after binding and filtering, so the columns are built against the
        ' in-stock view.
        SetUPPIColumns()

        ' Import colouring applies only to NI dealers and needs the columns to exist, so it comes
        ' last.
        If mysettings.NIDealer Then
            ColourImportsOnInStock()
        End If

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Rebuilds the ex-stock grid from SISource, optionally filtered by date, with optional make
    ''' and days-in-stock columns. It then copies makes onto the sales rows and reselects the
    ''' previous row.
    ''' </summary>
    Public Sub DrawSIGrid(ByVal CountChanged As Boolean)

        ' If there are no settings at all, the method stops. Otherwise mysettings is reloaded from
        ' the first Settings row, and a table with no rows also ends the method before the grid is
        ' touched.
        If mysettings Is Nothing Then
            Exit Sub
        End If

        Dim DSpos As Integer = GetTotalDaysInStock()

        Try
            mysettings = ds.Settings.Rows(0)
        Catch ex As Exception
            Exit Sub
        End Try

        dgExStock.DataSource = SISource

        ' The shared PISource is switched to out-of-stock rows; DrawPIGrid switches it back.
        PISource.Filter = "InStock = False"

        ' A null GlobalFilter defaults to True, so the date filter applies unless it has been
        ' turned off.
        If mysettings.IsGlobalFilterNull Then
            mysettings.GlobalFilter = True
        End If

        ' When GlobalFilter is on, only sales whose DateOfSale falls after the stored FilterDate
        ' remain, and the date is written into the filter as long-date text. When it is off, every
        ' sale is listed.
        If mysettings.GlobalFilter = True Then
            '***************************************************************************
            '
            'Filter on the date set in menu item Filter.
            '   School termly period etc.
            '
            '***************************************************************************
            SISource.Filter = "DateOfSale > '" & FormatDateTime(mysettings.FilterDate, DateFormat.LongDate) & "'"
        Else
            SISource.RemoveFilter()
        End If

        Dim dgtextstyle As New DataGridViewCellStyle
        With dgtextstyle
            .Alignment = DataGridViewContentAlignment.MiddleCenter
            .BackColor = SystemColors.ButtonFace
            .SelectionBackColor = Color.Teal
            ' "#0" shows whole numbers with no decimals, so 12.0 is shown as 12.
            .Format = "#0"
        End With

        Dim dgDatestyle As New DataGridViewCellStyle
        With dgDatestyle
            .Alignment = DataGridViewContentAlignment.MiddleCenter
            .BackColor = SystemColors.ButtonFace
            .SelectionBackColor = Color.Teal
        End With

        Dim dgCurrStyle As New DataGridViewCellStyle
        With dgCurrStyle
            .BackColor = SystemColors.ButtonFace
            .SelectionBackColor = Color.Teal
            .Alignment = DataGridViewContentAlignment.MiddleRight
            ' "C2" shows currency with two decimals in the current culture's format.
            .Format = "C2"
        End With

        Dim dgTextAddr As New DataGridViewCellStyle
        With dgTextAddr
            .BackColor = SystemColors.ButtonFace
            .SelectionBackColor = Color.Teal
        End With

        '
        ' *********************************************** Setting up the fields for the grid
        '
        dgExStock.DataSource = Nothing
        ' The columns are cleared first so that repeated calls do not add duplicate columns.
        dgExStock.Columns.Clear()
        dgExStock.Columns.Add("StockNumber", "Stock Number")
        dgExStock.Columns("StockNumber").DataPropertyName = "ExStockNumber"
        dgExStock.Columns("StockNumber").Width = 110
        dgExStock.Columns("StockNumber").DefaultCellStyle = dgtextstyle

        dgtextstyle.Format = "d"
        dgExStock.Columns.Add("DateOfSale", "Date Sold")
        dgExStock.Columns("DateOfSale").DataPropertyName = "DateOfSale"

        dgExStock.Columns("DateOfSale").DefaultCellStyle = dgDatestyle
        dgExStock.Columns("DateOfSale").Width = 80


        '**************************************************************************
        '   SII show Days In Stock
        '**************************************************************************
        If mysettings.IsShowDaysInEXStockNull Then
            ' A null setting is stored as 0, which hides the days-in-stock column.
            mysettings.ShowDaysInEXStock = 0
        End If
        If mysettings.ShowDaysInEXStock = 1 Then
            dgExStock.Columns.Add("DaysINStock", "Days in Stock")
            dgExStock.Columns("DaysINStock").DataPropertyName = "DaysExStock"
            dgExStock.Columns("DaysINStock").Width = 105
            dgExStock.Columns("DaysINStock").DefaultCellStyle = dgtextstyle

        End If

        dgExStock.Columns.Add("SoldPrice", "Sold Price")
        dgExStock.Columns("SoldPrice").DataPropertyName = "SoldPrice"
        dgExStock.Columns("SoldPrice").DefaultCellStyle = dgCurrStyle

        '**************************************************************************
        '   add show make to EX-stock grid
        '**************************************************************************
        If mysettings.IsShowMakeOnSIListNull Then
            ' A null setting is stored as False. The Else branch below writes False again, so the
            ' setting always ends up as a definite value.
            mysettings.ShowMakeOnSIList = False
        End If
        If mysettings.ShowMakeOnSIList = True Then
            dgExStock.Columns.Add("ShowMakeOnSIList", "Make")
            dgExStock.Columns("ShowMakeOnSIList").DataPropertyName = "Make"
            ' The make column shares the fill space with ExStockDetails, whose FillWeight is the
            ' default 100. With weights 20 and 100, make gets 20/120, about 17%, of the spare
            ' width.
            dgExStock.Columns("ShowMakeOnSIList").DefaultCellStyle = dgCurrStyle
            dgExStock.Columns("ShowMakeOnSIList").FillWeight = 20
            dgExStock.Columns("ShowMakeOnSIList").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        Else
            mysettings.ShowMakeOnSIList = False
        End If

        dgExStock.Columns.Add("ExStockDetails", "EX-Stock Vehicles")
        dgExStock.Columns("ExStockDetails").DataPropertyName = "ExStockDetails"
        dgExStock.Columns("ExStockDetails").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        dgExStock.Columns("ExStockDetails").DefaultCellStyle = dgTextAddr
        ' Bound once the columns are set up, so that they get their values (under Mono they otherwise stay empty).
        dgExStock.AutoGenerateColumns = False : dgExStock.DataSource = SISource

        '**************************************************************************
        ' has to be after init of columns to avoid crash
        '**************************************************************************
        Try
            ' Sorting needs the columns to exist. Rows are shown newest sale first, and a failure
            ' to sort is ignored so the grid is still shown.
            dgExStock.Sort(dgExStock.Columns("DateOfSale"), System.ComponentModel.ListSortDirection.Descending)
        Catch ex As Exception
            'do nothing
        End Try

        ' Colouring and detail filling run after the sort, so they see the final row order.
        ColourImportsOnExStock()
        GetDetails()

        '
        ' ******************************************************** need to show MAKE on Sales Invoice list
        '
        If mysettings.IsShowMakeOnSIListNull Then
            mysettings.ShowMakeOnSIList = False
        End If

        ' For each grid row, the make is copied from the purchase row to the matching sales row so
        ' that the Make column has a value.
        If mysettings.ShowMakeOnSIList = True Then
            Dim dataRowPI As MTAv3DataSet.PurchaseInvoiceRow
            Dim dataRowSI As MTAv3DataSet.SalesInvoiceRow
            Dim dgrow As Integer
            Dim dgstock As Integer
            For dgrow = 0 To dgExStock.RowCount - 1

                Try
                    ' Cell 0 is the stock-number column added first. A non-numeric or empty value,
                    ' or an error reading it, ends the whole method, which also skips the
                    ' reselection and ColourCashGrid below.
                    If IsNumeric(dgExStock.Rows(dgrow).Cells(0).Value.ToString) Then
                        dgstock = dgExStock.Rows(dgrow).Cells(0).Value
                    Else
                        Exit Sub
                    End If
                Catch
                    Exit Sub
                End Try

                dataRowPI = ds.PurchaseInvoice.FindByStockNumber(dgstock)
                If dataRowPI Is Nothing Then
                    ' A stock number with no purchase row has no make to copy and is skipped.
                    Continue For
                End If

                dataRowSI = ds.SalesInvoice.FindByExStockNumber(dgstock)

                Try
                    ' If no sales row matches, the assignment throws. The error is shown and
                    ' logged, and the loop moves on to the next row.
                    dataRowSI.Make = dataRowPI.Make
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Purchase invoice not found.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    AddLogOnLine(ex.Message & " fm1-1111 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
                End Try
            Next
        End If

        Try
            ' ExStockNumber is a form-level value. A positive value means a row was selected
            ' before, so after the rebuild the first row with that stock number is selected again.
            If ExStockNumber > 0 Then
                Dim rwcntr As Integer
                For rwcntr = 0 To dgExStock.RowCount - 1
                    If IsNumeric(dgExStock.Rows(rwcntr).Cells(0).Value.ToString) And dgExStock.Rows(rwcntr).Cells(0).Value.ToString <> "" Then
                        If CInt(dgExStock.Rows(rwcntr).Cells(0).Value) = ExStockNumber Then
                            dgExStock.Rows(rwcntr).Cells(0).Selected = True
                            Exit For
                        End If
                    End If
                Next rwcntr
            End If

            ' Colouring shares the Try with the reselection, so an error in either one is logged
            ' and not shown to the user.
            ColourCashGrid()
        Catch ex As Exception
            AddLogOnLine(ex.Message & " Error reselecting or colouring ex-stock grid. Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try

    End Sub

    ''' <summary>
    ''' Builds the sale-or-return grid from SorSource, with optional make, days-in-stock and MoT
    ''' columns that also set the check state of the matching menu items.
    ''' </summary>
    Public Sub DrawSorGrid()
        dgSorStock.DataSource = SorSource

        ' The columns are cleared so that repeated calls do not add duplicate columns.
        dgSorStock.Columns.Clear()

        Dim dgDatestyle As New DataGridViewCellStyle
        With dgDatestyle
            .Alignment = DataGridViewContentAlignment.MiddleCenter
            .BackColor = SystemColors.ButtonFace
            .SelectionBackColor = Color.Teal
            ' A fixed day-first pattern is used, with a two-digit day and month and a four-digit
            ' year, whatever the current culture is.
            .Format = "dd/MM/yyyy"
        End With

        Dim dgtextstyle As New DataGridViewCellStyle
        With dgtextstyle
            .Alignment = DataGridViewContentAlignment.MiddleLeft
            .BackColor = SystemColors.ButtonFace
            .SelectionBackColor = Color.Teal
        End With

        Dim dgCurrStyle As New DataGridViewCellStyle
        With dgCurrStyle
            .BackColor = SystemColors.ButtonFace
            .SelectionBackColor = Color.Teal
            .Alignment = DataGridViewContentAlignment.MiddleRight
            .Format = "C2"
        End With

        Dim dgtextstyleCent As New DataGridViewCellStyle
        With dgtextstyleCent
            .Alignment = DataGridViewContentAlignment.MiddleCenter
            .BackColor = SystemColors.ButtonFace
            .SelectionBackColor = Color.Teal
        End With


        Dim dgtextstyleCentDays As New DataGridViewCellStyle
        With dgtextstyleCentDays
            .Alignment = DataGridViewContentAlignment.MiddleCenter
            .BackColor = SystemColors.ButtonFace
            .SelectionBackColor = Color.Teal
            .Format = "#0"
        End With

        dgSorStock.Columns.Add("Reg", "Registration")
        dgSorStock.Columns("Reg").Visible = True
        dgSorStock.Columns("Reg").DataPropertyName = "Reg"
        dgSorStock.Columns("Reg").DefaultCellStyle = dgtextstyleCent

        dgSorStock.Columns.Add("DateOfAcquisition", "Date Acquired")
        dgSorStock.Columns("DateOfAcquisition").DataPropertyName = "DateOfAcquisition"
        dgSorStock.Columns("DateOfAcquisition").DefaultCellStyle = dgDatestyle
        dgSorStock.Columns("DateOfAcquisition").Width = 110

        dgSorStock.Columns.Add("Details", "Description")
        dgSorStock.Columns("Details").DataPropertyName = "Details"
        dgSorStock.Columns("Details").DefaultCellStyle = dgtextstyle

        dgSorStock.Columns("Details").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        ' Details fills the spare width with a weight of 50 against the other fill columns.
        dgSorStock.Columns("Details").FillWeight = 50
        '**************************************************************************
        '   add show make to SOR stock grid
        '**************************************************************************
        If mysettings.IsShowMakeOnSORListNull Then
            ' A null setting is stored as 0, which hides the make column.
            mysettings.ShowMakeOnSORList = 0
        End If

        ' The make setting also sets the check state of tmsiShowSORDaysInStock, and the
        ' days-in-stock block below may set it again.
        If mysettings.ShowMakeOnSORList = 1 Then
            Me.tmsiShowSORDaysInStock.Checked = True
            dgSorStock.Columns.Add("ShowMakeOnSIList", "Make")
            dgSorStock.Columns("ShowMakeOnSIList").DataPropertyName = "Make"
            dgSorStock.Columns("ShowMakeOnSIList").DefaultCellStyle = dgtextstyle
            dgSorStock.Columns("ShowMakeOnSIList").AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
        Else
            Me.tmsiShowSORDaysInStock.Checked = False
        End If


        dgSorStock.Columns.Add("Price", "Retail Price")
        dgSorStock.Columns("Price").DataPropertyName = "Price"
        dgSorStock.Columns("Price").DefaultCellStyle = dgCurrStyle

        dgSorStock.Columns.Add("Supplier_Name", "Supplier")
        dgSorStock.Columns("Supplier_Name").DataPropertyName = "Supplier_Name"
        dgSorStock.Columns("Supplier_Name").DefaultCellStyle = dgtextstyle
        dgSorStock.Columns("Supplier_Name").AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells

        '*********************************************************************************************************
        '   SOR show days in stock
        '*********************************************************************************************************
        If mysettings.IsShowDaysInSORStockNull Then
            ' A null setting is stored as 1, so days in stock are shown by default.
            mysettings.ShowDaysInSORStock = 1
        End If

        ' The days column is added only when DisplaySIVandMargins is True. When it is False, the
        ' menu item keeps whatever check state the make block gave it.
        If mysettings.DisplaySIVandMargins = True Then
            If mysettings.ShowDaysInSORStock = 1 Then
                Me.tmsiShowSORDaysInStock.Checked = True
                dgSorStock.Columns.Add("DaysInStock", "Days in Stock")
                dgSorStock.Columns("DaysInStock").DataPropertyName = "DaysInStock"
                dgSorStock.Columns("DaysInStock").HeaderCell.Style.WrapMode = DataGridViewTriState.False
                dgSorStock.Columns("DaysInStock").DefaultCellStyle = dgtextstyleCentDays
                dgSorStock.Columns("DaysInStock").AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            Else
                tmsiShowSORDaysInStock.Checked = False
            End If
        End If
        '*********************************************************************************************************
        '   SOR show MOT
        '*********************************************************************************************************
        If mysettings.IsShowSORMOTNull Then
            ' A null setting is stored as 0, which hides the MoT column.
            mysettings.ShowSORMOT = 0
        End If

        ' The MoT column is bound to MOTExpiryDate and uses the fixed day-first date format. The
        ' menu item's check state follows the setting.
        If mysettings.ShowSORMOT = 1 Then
            ShowMoTSORExpiryDatesToolStripMenuItem1.CheckState = CheckState.Checked
            dgSorStock.Columns.Add("MoTExpires", "MoT expires")
            dgSorStock.Columns("MoTExpires").DataPropertyName = "MOTExpiryDate"
            dgSorStock.Columns("MoTExpires").DefaultCellStyle = dgDatestyle
            dgSorStock.Columns("MoTExpires").AutoSizeMode = DataGridViewAutoSizeColumnMode.ColumnHeader
        Else
            ShowMoTSORExpiryDatesToolStripMenuItem1.CheckState = CheckState.Unchecked
        End If

        ' Detail filling and sorting run only when there are rows, so an empty source leaves just
        ' the column headers.
        If SorSource.Count > 0 Then
            ' FillSorStockDetails is given the whole SORVehicles table, not only the rows in the
            ' current view.
            FillSorStockDetails(ds.SORVehicles)

            '**************************************************************************
            ' has to be after init of columns to avoid crash
            '**************************************************************************
            Try
                dgSorStock.Sort(dgSorStock.Columns("DateOfAcquisition"), System.ComponentModel.ListSortDirection.Descending)

            Catch ex As Exception
                'do nothing
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Switches the menu to the finance companies first, then builds the finance grid.
    ''' </summary>
    Public Sub DrawFinanceGrid()
        SetMenu(MainMenuFinanceCompanies)

        Me.Cursor = Cursors.WaitCursor

        ' The grid is built only while it has no rows. Once it has been bound with data, later
        ' calls skip the rebuild, while an empty finance table causes a rebuild on every call.
        If dgFinance.Rows.Count = 0 Then

            dgFinance.DataSource = FinanceSource

            dgFinance.Columns.Clear()
            dgFinance.DataSource = Nothing
            dgFinance.Columns.Add("FinanceNumber", "Finance No")
            dgFinance.Columns("FinanceNumber").DataPropertyName = "FinanceNumber"
            dgFinance.Columns("FinanceNumber").Width = 90
            ' TextStyleCenter and TextStyle are form-level styles, not local ones, so they are
            ' shared with any other grid that uses them.
            dgFinance.Columns("FinanceNumber").DefaultCellStyle = TextStyleCenter
            dgFinance.Columns("FinanceNumber").Visible = True

            TextStyleCenter.ForeColor = Color.Black
            dgFinance.Columns.Add("CompanyName", "Finance Company")
            dgFinance.Columns("CompanyName").DataPropertyName = "CompanyName"
            dgFinance.Columns("CompanyName").Width = 120
            dgFinance.Columns("CompanyName").DefaultCellStyle = TextStyle

            dgFinance.Columns.Add("Name", "Contact Name")
            dgFinance.Columns("Name").DataPropertyName = "Name"
            dgFinance.Columns("Name").Width = 120
            dgFinance.Columns("Name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            dgFinance.Columns("Name").DefaultCellStyle = TextStyle
            ' Name and Address split the spare width 30 to 70: 500 pixels of spare width give
            ' about 150 and 350.
            dgFinance.Columns("Name").FillWeight = 30

            dgFinance.Columns.Add("Address", "Address")
            dgFinance.Columns("Address").DataPropertyName = "Address"
            dgFinance.Columns("Address").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            dgFinance.Columns("Address").DefaultCellStyle = TextStyle
            dgFinance.Columns("Address").FillWeight = 70


            dgFinance.Columns.Add("Telephone", "Telephone")
            dgFinance.Columns("Telephone").DataPropertyName = "Telephone"
            dgFinance.Columns("Telephone").Width = 110
            dgFinance.Columns("Telephone").DefaultCellStyle = TextStyle
            ' Bound once the columns are set up, so that they get their values (under Mono they otherwise stay empty).
            dgFinance.AutoGenerateColumns = False : dgFinance.DataSource = FinanceSource

        End If

        ' The cursor is reset whether or not the grid was rebuilt.
        Me.Cursor = Cursors.Default

    End Sub

End Class
