' Handles the main form's menu commands, cashbook filter checkboxes and two report launchers, all
' working on the shared dataset ds and its settings row mysettings. Each display toggle copies a
' menu item's check state into mysettings, writes it through SettingsTableAdapter, then calls
' DrawPIGrid so the list reflects the new flag. Each cashbook filter checkbox enables or clears
' its own input and unticks cbAllInvoices when turned on. When a filter is turned off,
' cbAllInvoices is ticked again only if every other filter is also off, and most paths then redraw
' dgCashbook through DrawCBGrid using the current control values. The finance and retail stock
' radio buttons act as one-shot launchers: they build a report over ds, show it modally, and
' uncheck themselves on every exit path.
Option Explicit On
Imports System.Windows.Forms

Partial Public Class fm1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens a new settings dialog modally. Its CheckBoxNI is ticked beforehand when NIDealerSource
    ''' holds at least one row, so the dialog opens already reflecting that state.
    ''' </summary>
    Private Sub tsmiDealerDetails_Click(sender As Object, e As EventArgs) Handles tsmiDealerDetails.Click, tsmiDealerDetails2.Click

        Dim myfmSettings As New fmSettings

        If NIDealerSource.Count <> 0 Then
            myfmSettings.CheckBoxNI.Checked = True
        End If

        myfmSettings.ShowDialog()
    End Sub

    ''' <summary>
    ''' One handler is shared by every registration-search menu item, so each of them opens its own
    ''' fresh modal fmSearch instance.
    ''' </summary>
    Private Sub tsmiSearch_Click(sender As Object, e As EventArgs) Handles tsmiSearch.Click, tsmiSearch2.Click, tsmiContextSearchReg.Click, SearchOnAVehicleRegistrationToolStripMenuItem1.Click, SearchOnAVehicleRegistrationToolStripMenuItem222.Click, SearchOnAVehicleRegistrationToolStripMenuItem22.Click, SearchOnAVehicleRegistrationToolStripMenuItem2.Click, SearchOnAVehicleRegistrationToolStripMenuItem3.Click, SearchOnAVehicleRegistrationToolStripMenuItem.Click

        Dim myFmSearch As New fmSearch
        myFmSearch.BringToFront()
        myFmSearch.ShowDialog()
    End Sub

    ''' <summary>
    ''' Routes the menu exit through the header button's click, so both ways of exiting run the same
    ''' handler.
    ''' </summary>
    Private Sub tsmiExit_Click(sender As Object, e As EventArgs) Handles tsmiExit.Click, tsmiExit2.Click
        btnHeaderExit.PerformClick()
    End Sub

    ''' <summary>
    ''' Copies the menu check state into the settings row. EndEdit commits the row's edit before
    ''' Update writes ds.Settings to the database. If the save fails, the error is shown and logged.
    ''' The grid is still redrawn from the in-memory flag, which may then differ from what is
    ''' stored.
    ''' </summary>
    Private Sub tsmiShowRetail_Click(sender As Object, e As EventArgs) Handles tsmiShowRetail.Click

        If tsmiShowRetail.Checked = True Then
            mysettings.ShowRetailPriceOnPIList = True
        Else
            mysettings.ShowRetailPriceOnPIList = False
        End If

        Try
            mysettings.EndEdit()
            SettingsTableAdapter.Update(ds.Settings)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error setting Show Retail Price on List", MessageBoxButtons.OK, MessageBoxIcon.Error)
            AddLogOnLine(ex.Message & " fm1-6575 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try
        DrawPIGrid()
    End Sub

    ''' <summary>
    ''' Uses the same save-then-redraw pattern as the retail toggle, this time for the trade price
    ''' column flag.
    ''' </summary>
    Private Sub tsmiShowTrade_Click(sender As Object, e As EventArgs) Handles tsmiShowTrade.Click

        If tsmiShowTrade.Checked = True Then
            mysettings.ShowTradePriceOnPIList = True
        Else
            mysettings.ShowTradePriceOnPIList = False
        End If

        Try
            mysettings.EndEdit()
            SettingsTableAdapter.Update(ds.Settings)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error setting Show Trade Price on List", MessageBoxButtons.OK, MessageBoxIcon.Error)
            AddLogOnLine(ex.Message & " fm1-6591 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try
        DrawPIGrid()

    End Sub

    ''' <summary>
    ''' Uses the same save-then-redraw pattern for the make column flag.
    ''' </summary>
    Private Sub tmsiShowMakeColum_Click(sender As Object, e As EventArgs) Handles tmsiShowMakeColum.Click

        If tmsiShowMakeColum.Checked = True Then
            mysettings.ShowMakeOnPIList = True
        Else
            mysettings.ShowMakeOnPIList = False
        End If

        Try
            mysettings.EndEdit()
            SettingsTableAdapter.Update(ds.Settings)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error setting Show Makes on List", MessageBoxButtons.OK, MessageBoxIcon.Error)
            AddLogOnLine(ex.Message & " fm1-6607 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try
        DrawPIGrid()

    End Sub

    ''' <summary>
    ''' Uses the same pattern for the SIV column flag. Here EndEdit is called on SettingsSource
    ''' rather than on the row itself.
    ''' </summary>
    Private Sub tmsiShowSIV_Click(sender As Object, e As EventArgs) Handles tmsiShowSIV.Click

        If tmsiShowSIV.Checked = True Then
            mysettings.ShowSIVOnPIList = True
        Else
            mysettings.ShowSIVOnPIList = False
        End If

        Try
            SettingsSource.EndEdit()
            SettingsTableAdapter.Update(ds.Settings)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error setting Show SIV on List", MessageBoxButtons.OK, MessageBoxIcon.Error)
            AddLogOnLine(ex.Message & " fm1-6623 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try

        DrawPIGrid()

    End Sub

    ''' <summary>
    ''' ShowMoT is stored as 1 or 0 rather than as a Boolean. The whole assignment and save sits
    ''' inside the Try block, and DrawPIGrid runs whether or not the save succeeds.
    ''' </summary>
    Private Sub ShowMoTExpiryDatesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ShowMoTExpiryDatesToolStripMenuItem.Click
        Try
            If ShowMoTExpiryDatesToolStripMenuItem.Checked = True Then
                mysettings.ShowMoT = 1
            Else
                mysettings.ShowMoT = 0
            End If
            SettingsSource.EndEdit()
            SettingsTableAdapter.Update(mysettings)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error setting show MoT on grid.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            AddLogOnLine(ex.Message & " fm1-6639 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try

        DrawPIGrid()
    End Sub

    ''' <summary>
    ''' Raises a cashbook invoice for the selected ex-stock vehicle. An empty grid gets an
    ''' information message. A current row whose StockNumber is empty or not numeric ends the method
    ''' silently, so AddInvoice only ever receives a numeric stock number string.
    ''' </summary>
    Private Sub tsmiRaiseCashbookInvoiceForSIVehicle_Click(sender As Object, e As EventArgs) Handles tsmiRaiseCashbookInvoiceForSIVehicle.Click, tsmiRaiseCBInvoice.Click
        Try

            If dgExStock.Rows.Count = 0 Then
                MessageBox.Show("There are no ex-stock items to raise a Cashbook invoice for.", "Empty list.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            If dgExStock.CurrentRow.Cells("StockNumber").Value.ToString <> String.Empty Then
                If IsNumeric(dgExStock.CurrentRow.Cells("StockNumber").Value.ToString) And dgExStock.CurrentRow.Cells("StockNumber").Value.ToString <> "" Then
                    AddInvoice("", dgExStock.CurrentRow.Cells("StockNumber").Value.ToString, Nothing)
                Else : Exit Sub
                End If
            Else : Exit Sub

            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error raising Cashbook invoice for ex-stock vehicle.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            AddLogOnLine(ex.Message & " fm1-6661 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the guide through the shell's default handler for the address. A failure is only
    ''' logged, and the user sees no message.
    ''' </summary>
    Private Sub DownloadToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DownloadToolStripMenuItem.Click
        Dim QuickGuide As String = "https://www.dealerhelp.example/LorroTec_Quick_Start_Guide.pdf"
        Try
            Process.Start(QuickGuide)
        Catch ex As Exception
            AddLogOnLine(ex.Message & " Failed to view Quick Start Guide. fm1-8970 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Toggles the cashbook date filter. Turning it on enables the pickers and unticks
    ''' cbAllInvoices. Turning it off disables them and re-ticks cbAllInvoices only when the stock
    ''' number, contact, reference and category filters are all unticked. In both cases the From
    ''' date is then reset and the grid redrawn.
    ''' </summary>
    Private Sub ckbxDates_CheckedChanged(sender As Object, e As EventArgs) Handles cbDates.CheckedChanged
        If cbDates.Checked Then
            gpbxDates.Enabled = True
            DtTmPkrTo.Enabled = True
            DtTmPkrFrom.Enabled = True
            cbAllInvoices.CheckState = CheckState.Unchecked
            DtTmPkrFrom.Focus()
        Else
            gpbxDates.Enabled = False
            DtTmPkrTo.Enabled = False
            DtTmPkrFrom.Enabled = False
            If cbStockNumber.CheckState = CheckState.Unchecked And cbContact.CheckState = CheckState.Unchecked And cbReference.CheckState = CheckState.Unchecked And cbCategory.CheckState = CheckState.Unchecked Then
                cbAllInvoices.CheckState = CheckState.Checked
            End If
        End If
        ' With the global filter on, the From date comes from the stored FilterDate. Otherwise it
        ' is three months before today, so the 10th of one month gives the 10th of the month three
        ' months earlier.
        If mysettings.GlobalFilter Then
            DtTmPkrFrom.Value = mysettings.FilterDate
        Else
            DtTmPkrFrom.Value = DateAdd(DateInterval.Month, -3, Today.Date)
        End If

        ' A To date still at 1 January 2000 is treated as never set and replaced with today, so
        ' the range passed to DrawCBGrid ends at the current day.
        If DtTmPkrTo.Value.Date = #1/1/2000# Then
            DtTmPkrTo.Value = Today.Date
        End If
        DrawCBGrid(DtTmPkrFrom.Value.Date, DtTmPkrTo.Value.Date, tbStockNumber.Text, combCategory.Text, tbReference.Text, tbDescription.Text, tbContact.Text, radbtnPaid.Checked, radbtnIncoming.Checked, radbtnBothInOut.Checked, radbtnBothPaidUnpaid.Checked, cbExport.Checked, mysettings.GlobalFilter)
        If dgCashbook.CanFocus Then dgCashbook.Focus()
    End Sub

    ''' <summary>
    ''' Toggles the stock number filter. Ticking only enables, recolours and focuses the text box,
    ''' and does not redraw. Unticking clears the text first, so the DrawCBGrid call below receives
    ''' an empty stock number. It then re-ticks cbAllInvoices if the other four filters are off.
    ''' </summary>
    Private Sub ckbxStockNumber_CheckedChanged(sender As Object, e As EventArgs) Handles cbStockNumber.CheckedChanged
        If cbStockNumber.Checked Then
            cbAllInvoices.CheckState = CheckState.Unchecked
            tbStockNumber.Enabled = True
            tbStockNumber.BackColor = SystemColors.Window
            tbStockNumber.ForeColor = SystemColors.WindowText
            tbStockNumber.BackColor = System.Drawing.SystemColors.Window
            If tbStockNumber.CanFocus Then tbStockNumber.Focus()
        Else
            tbStockNumber.Clear()
            tbStockNumber.Enabled = False
            tbStockNumber.BackColor = SystemColors.Control
            tbStockNumber.BackColor = System.Drawing.SystemColors.Control
            If cbDates.CheckState = CheckState.Unchecked And cbContact.CheckState = CheckState.Unchecked And cbReference.CheckState = CheckState.Unchecked And cbCategory.CheckState = CheckState.Unchecked Then
                cbAllInvoices.CheckState = CheckState.Checked

            End If
            DrawCBGrid(DtTmPkrFrom.Value.Date, DtTmPkrTo.Value.Date, tbStockNumber.Text, combCategory.Text, tbReference.Text, tbDescription.Text, tbContact.Text, radbtnPaid.Checked, radbtnIncoming.Checked, radbtnBothInOut.Checked, radbtnBothPaidUnpaid.Checked, cbExport.Checked, mysettings.GlobalFilter)
        End If

        If dgCashbook.CanFocus Then dgCashbook.Focus()

    End Sub

    ''' <summary>
    ''' Toggles the contact filter. Ticking wipes any earlier text and shows the clear label, ready
    ''' for fresh input. Unticking empties the text before DrawCBGrid, so no leftover contact value
    ''' narrows the grid.
    ''' </summary>
    Private Sub ckbxContact_CheckedChanged(sender As Object, e As EventArgs) Handles cbContact.CheckedChanged
        If cbContact.Checked() Then
            cbAllInvoices.CheckState = CheckState.Unchecked
            tbContact.Enabled = True
            tbContact.BackColor = SystemColors.Window
            lblClearContact.Visible = True
            tbContact.Clear()
            If tbContact.CanFocus() Then tbContact.Focus()
        Else
            tbContact.Enabled = False
            tbContact.Text = String.Empty
            tbContact.BackColor = SystemColors.Control
            lblClearContact.Visible = False
            If cbDates.CheckState = CheckState.Unchecked And cbStockNumber.CheckState = CheckState.Unchecked And cbReference.CheckState = CheckState.Unchecked And cbCategory.CheckState = CheckState.Unchecked Then
                cbAllInvoices.CheckState = CheckState.Checked
            End If
            DrawCBGrid(DtTmPkrFrom.Value.Date, DtTmPkrTo.Value.Date, tbStockNumber.Text, combCategory.Text, tbReference.Text, tbDescription.Text, tbContact.Text, radbtnPaid.Checked, radbtnIncoming.Checked, radbtnBothInOut.Checked, radbtnBothPaidUnpaid.Checked, cbExport.Checked, mysettings.GlobalFilter)
        End If

        If dgCashbook.CanFocus() Then dgCashbook.Focus()

    End Sub

    ''' <summary>
    ''' Toggles the reference filter, following the same pattern as the contact filter. The text is
    ''' emptied before the redraw so a stale reference is never passed to DrawCBGrid.
    ''' </summary>
    Private Sub ckbxReference_CheckedChanged(sender As Object, e As EventArgs) Handles cbReference.CheckedChanged
        If cbReference.Checked Then
            cbAllInvoices.CheckState = CheckState.Unchecked
            tbReference.Enabled = True
            tbReference.BackColor = SystemColors.Window
            lblClearReference.Visible = True
            tbReference.Focus()
        Else
            tbReference.Enabled = False
            tbReference.BackColor = SystemColors.Control
            lblClearReference.Visible = False
            tbReference.Text = String.Empty
            If cbStockNumber.CheckState = CheckState.Unchecked And cbContact.CheckState = CheckState.Unchecked And cbDates.CheckState = CheckState.Unchecked And cbCategory.CheckState = CheckState.Unchecked Then
                cbAllInvoices.CheckState = CheckState.Checked
            End If
            DrawCBGrid(DtTmPkrFrom.Value.Date, DtTmPkrTo.Value.Date, tbStockNumber.Text, combCategory.Text, tbReference.Text, tbDescription.Text, tbContact.Text, radbtnPaid.Checked, radbtnIncoming.Checked, radbtnBothInOut.Checked, radbtnBothPaidUnpaid.Checked, cbExport.Checked, mysettings.GlobalFilter)
        End If
        If dgCashbook.CanFocus Then dgCashbook.Focus()
    End Sub

    ''' <summary>
    ''' Toggles the category filter. Unticking calls DrawCombCategory, which disables the combo,
    ''' blanks its text and reloads its items, so DrawCBGrid receives an empty category.
    ''' </summary>
    Private Sub ckbxCategory_CheckedChanged(sender As Object, e As EventArgs) Handles cbCategory.CheckedChanged
        If cbCategory.Checked Then
            cbAllInvoices.CheckState = CheckState.Unchecked
            combCategory.Enabled = True
            combCategory.Focus()
        Else
            DrawCombCategory()
            If cbStockNumber.CheckState = CheckState.Unchecked And cbContact.CheckState = CheckState.Unchecked And cbDates.CheckState = CheckState.Unchecked And cbReference.CheckState = CheckState.Unchecked Then
                cbAllInvoices.CheckState = CheckState.Checked
            End If
            DrawCBGrid(DtTmPkrFrom.Value.Date, DtTmPkrTo.Value.Date, tbStockNumber.Text, combCategory.Text, tbReference.Text, tbDescription.Text, tbContact.Text, radbtnPaid.Checked, radbtnIncoming.Checked, radbtnBothInOut.Checked, radbtnBothPaidUnpaid.Checked, cbExport.Checked, mysettings.GlobalFilter)
        End If

        If dgCashbook.CanFocus Then dgCashbook.Focus()

    End Sub

    ''' <summary>
    ''' Rebuilds the category drop-down from ds.CashBookCategories and leaves it disabled with empty
    ''' text. Callers re-enable it, as the category checkbox does when ticked.
    ''' </summary>
    Public Sub DrawCombCategory()

        combCategory.Enabled = False
        combCategory.Text = String.Empty
        Dim myCategoriesRow As MTAv3DataSet.CashBookCategoriesRow

        Dim myEnum As IEnumerator = ds.CashBookCategories.GetEnumerator
        combCategory.Items.Clear()

        While myEnum.MoveNext()
            myCategoriesRow = myEnum.Current
            If myCategoriesRow Is Nothing Then Continue While
            ' Deleted rows stay in the table until changes are accepted, and reading Category from
            ' one would throw, so they are skipped along with Nothing entries.
            If myCategoriesRow.RowState = DataRowState.Deleted Then Continue While
            combCategory.Items.Add(myCategoriesRow.Category)
        End While
    End Sub

    ''' <summary>
    ''' Four events share this handler: both pickers' ValueChanged and Leave. When
    ''' ValidateToFromDates returns False, a notice is shown and SetTransactionLabels is skipped, so
    ''' the labels keep their last values.
    ''' </summary>
    Private Sub dttmpkrCategoryFrom_ValueChanged(sender As Object, e As EventArgs) Handles dttmpkrCategoryFrom.ValueChanged, dttmpkrCategoryFrom.Leave, dttmpkrCategoryTo.Leave, dttmpkrCategoryTo.ValueChanged
        If ValidateToFromDates(dttmpkrCategoryFrom.Value.Date, dttmpkrCategoryTo.Value.Date) = False Then
            MessageBox.Show("The From Date cannot be later than the to date.", "Invalid date range.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        SetTransactionLabels()
    End Sub

    Private Sub radbtnIncoming_CheckedChanged(sender As Object, e As EventArgs)
        If dgCashbook.RowCount <= 0 Then Exit Sub
        Dim myRowView As DataRowView = CBInvoicesSource.Current

        Dim myCBInvoice As Integer = myRowView("InvoiceNumber")

    End Sub

    ''' <summary>
    ''' Shows the finance companies report. FinanceSource must hold at least two entries: a count of
    ''' 0 or 1 shows the notice and unchecks the button. Unchecking the button re-enters this
    ''' handler with Checked False, which skips the guard and the report block and leaves only the
    ''' row loop.
    ''' </summary>
    Private Sub radbtnFinance_CheckedChanged(sender As Object, e As EventArgs) Handles radbtnFinance.CheckedChanged

        If FinanceSource.Count < 2 And radbtnFinance.Checked Then
            MessageBox.Show("There are no finance companies listed.", "Unable to display finance companies table.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            radbtnFinance.Checked = False
            Exit Sub
        End If

        Dim row As MTAv3DataSet.FinanceCompaniesRow
        Dim myEnum As IEnumerator = ds.FinanceCompanies.GetEnumerator
        While myEnum.MoveNext()
            row = myEnum.Current
            If row Is Nothing Then Continue While
            If row.RowState = DataRowState.Deleted Then Continue While
            row.Address = row.Address

        End While

        Try
            If radbtnFinance.Checked = True Then
                Cursor = Cursors.WaitCursor
                Dim frmRpt As New fmReport
                Dim rpt As New CrystalDecisions.CrystalReports.Engine.ReportDocument

                Try
                    With frmRpt
                        Cursor = Cursors.WaitCursor
                        If mysettings.NIDealer Then
                            DownloadReportNI("FinanceCompaniesa.rpt")
                            rpt.FileName = "rassdk://" & My.Application.Info.DirectoryPath & "\ReportsNI\FinanceCompaniesa.rpt"
                        Else
                            rpt.FileName = "rassdk://" & My.Application.Info.DirectoryPath & "\Reports\FinanceCompanies.rpt"
                        End If
                        ' Binding the whole dataset lets the report read the FinanceCompanies rows
                        ' already held in memory, without a separate query.
                        rpt.SetDataSource(ds)
                        frmRpt.CrystalReportViewer1.ReportSource = (rpt)
                        frmRpt.CrystalReportViewer1.Zoom(2)
                        frmRpt.Text = "Finance Companies List."
                        frmRpt.Height = 745
                        frmRpt.Width = 938
                        ' ShowDialog blocks until the viewer closes, so the report is disposed and
                        ' the button unchecked only after the user has finished with it.
                        frmRpt.ShowDialog()
                        rpt.Dispose()
                        frmRpt = Nothing
                        radbtnFinance.Checked = False
                    End With
                Catch ex As Exception
                    ' Errors while building or showing the report are only logged. The Finally
                    ' block then unchecks the button and restores the cursor whether or not the
                    ' report appeared.
                    AddLogOnLine(ex.Message & "Print report failed. fm1-9009. Version:" & My.Application.Info.Version.ToString, ex.ToString(), LogCode.CodeError, 0)
                Finally
                    radbtnFinance.Checked = False
                    Cursor = Cursors.Default
                End Try
            End If

        Catch ex As Exception
            ' This outer handler covers failures outside the inner Try. It resets the button and
            ' cursor itself and also shows a warning.
            radbtnFinance.Checked = False
            Cursor = Cursors.Default
            MessageBox.Show(ex.Message, "Unable to display finance companies table.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            AddLogOnLine(ex.Message & " Print report failed. Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try

    End Sub

    ''' <summary>
    ''' Prints the retail stock list through a fixed chain of gates. A True result from
    ''' CheckCBPasswordIsSet aborts, a False result from ShowStockOnDate aborts, and a cancelled
    ''' parameter dialog aborts. Each abort unchecks the button so it can be chosen again.
    ''' </summary>
    Private Sub radbtnRetailStockList_CheckedChanged(sender As Object, e As EventArgs) Handles radbtnRetailStockList.CheckedChanged
        Try
            If radbtnRetailStockList.Checked Then

                If CheckCBPasswordIsSet() Then
                    radbtnRetailStockList.Checked = False
                    Exit Sub
                End If

                If ShowStockOnDate() = False Then
                    radbtnRetailStockList.Checked = False
                    Exit Sub
                End If

                ' The vehicle count for the title is the in-stock grid's row count at this point,
                ' taken after ShowStockOnDate has run and before the parameter dialog opens.
                StockCountOnADate = dgInStock.Rows.Count

                Dim myfmGetInStockReportParams As New fmGetInStockReportParams
                If myfmGetInStockReportParams.ShowDialog = Windows.Forms.DialogResult.Cancel Then
                    radbtnRetailStockList.Checked = False
                    Exit Sub
                End If
                ' Repaints the main form after the parameter dialog closes, before the slower
                ' report load begins.
                Me.Refresh()

                Dim frmRpt1 As New fmReport
                Dim rpt1 As New CrystalDecisions.CrystalReports.Engine.ReportDocument

                If mysettings.NIDealer Then
                    DownloadReportNI("RetailLista.rpt")
                    rpt1.FileName = My.Application.Info.DirectoryPath & "\ReportsNI\RetailLista.rpt"
                Else
                    DownloadReportGB("RetailList.rpt")
                    rpt1.FileName = My.Application.Info.DirectoryPath & "\Reports\RetailList.rpt"
                End If

                Try
                    With frmRpt1
                        Cursor = Cursors.WaitCursor
                        rpt1.SetDataSource(ds)
                        frmRpt1.CrystalReportViewer1.ReportSource = (rpt1)
                        frmRpt1.CrystalReportViewer1.Zoom(2)
                        frmRpt1.Text = "Retail Stock List as at " & Format(StockDate.Date, "dddd d MMMM, yyyy")
                        Dim myVehiclePaymentOutstandingCashbookCategoryRow As MTAv3DataSet.CashBookCategoriesRow = Nothing
                        ' If no "Vehicle Payments Outstanding" category exists, FindByCategory
                        ' returns Nothing and reading VATRate below throws. That exception is
                        ' caught by the inner handler and logged, and no report appears.
                        myVehiclePaymentOutstandingCashbookCategoryRow = ds.CashBookCategories.FindByCategory("Vehicle Payments Outstanding")

                        With myfmGetInStockReportParams
                            ' When no settings row is held, the settings table is refilled from
                            ' the database and its first row becomes mysettings.
                            If mysettings Is Nothing Then
                                FillSettingsTable(ConnectionString)
                                mysettings = ds.Settings.Rows(0)

                            End If
                            rpt1.SetParameterValue("VATRate", myVehiclePaymentOutstandingCashbookCategoryRow.VATRate)

                            ' Every flag parameter is first set to False, then each ticked box on
                            ' the parameter dialog turns its own flag to True. This way every
                            ' parameter has a value even when nothing is ticked.
                            rpt1.SetParameterValue("ShowTrade", False)
                            rpt1.SetParameterValue("ShowSIV", False)
                            rpt1.SetParameterValue("ShowPurchaseDate", False)
                            rpt1.SetParameterValue("ShowRegistration", False)
                            rpt1.SetParameterValue("ShowStockNumber", False)
                            rpt1.SetParameterValue("ShowSor", False)
                            rpt1.SetParameterValue("ShowAcquisitionDate", False)
                            rpt1.SetParameterValue("ShowExVAT", False)
                            rpt1.SetParameterValue("ShowRetail", False)
                            rpt1.SetParameterValue("CurrencySymbol", CurrencySymbol)
                            rpt1.SetParameterValue("DaysInStock", False)

                            If .chkbxTradeValues.CheckState = CheckState.Checked Then rpt1.SetParameterValue("ShowTrade", True)
                            If .chkbxSIVValues.CheckState = CheckState.Checked Then rpt1.SetParameterValue("ShowSIV", True)
                            If .chkbxPurchaseDates.CheckState = CheckState.Checked Then rpt1.SetParameterValue("ShowPurchaseDate", True)
                            If .chkbxRegistrationNumber.CheckState = CheckState.Checked Then rpt1.SetParameterValue("ShowRegistration", True)
                            If .chkbxStockNumber.CheckState = CheckState.Checked Then rpt1.SetParameterValue("ShowStockNumber", True)
                            If .chkbxRetailValues.CheckState = CheckState.Checked Then rpt1.SetParameterValue("ShowRetail", True)
                            If .CheckBoxSor.CheckState = CheckState.Checked Then rpt1.SetParameterValue("ShowSor", True)
                            If .chkbxExVAT.CheckState = CheckState.Checked Then rpt1.SetParameterValue("ShowExVAT", True)
                            If .chkbxDaysInStock.CheckState = CheckState.Checked Then rpt1.SetParameterValue("DaysInStock", True)

                            rpt1.SetParameterValue("StockDate", StockDate.Date)
                            Dim myStockCountOnDate As Integer = StockCountOnADate
                            Dim SORVehicles As Data.DataRow()

                            ' Counts SOR vehicles with a non-empty Reg. For example, 40 in-stock
                            ' grid rows and 3 such SOR rows give 43 in the title when the SOR box
                            ' is ticked, and 40 when it is not.
                            SORVehicles = ds.SORVehicles.Select("Reg <> ''")
                            Dim result As Integer = SORVehicles.GetLength(0)

                            If .CheckBoxSor.CheckState = CheckState.Checked Then myStockCountOnDate = myStockCountOnDate + result

                            ' FormatNumber uses no decimals, no leading-zero or bracket forms, and
                            ' digit grouping, so a count of 1250 appears as "1,250" under a
                            ' comma-grouping culture.
                            rpt1.SetParameterValue("TitleText", "Vehicle Stock Held on " & FormatDateTime(StockDate, DateFormat.LongDate) & " (" & FormatNumber(myStockCountOnDate, 0, TriState.False, TriState.False, TriState.True) & " vehicles)")

                        End With
                        ' The viewer is sized to a fixed 938 by 745, the same size as the finance
                        ' report window.
                        frmRpt1.Width = 938
                        frmRpt1.Height = 745
                        frmRpt1.ShowDialog()
                        rpt1.Dispose()
                        frmRpt1.Dispose()
                        frmRpt1 = Nothing
                        radbtnRetailStockList.Checked = False
                    End With
                Catch ex As Exception
                    ' A "Load report failed" error triggers a second download of the same report
                    ' file and asks the user to restart and retry. The Exit Sub still runs the
                    ' Finally block, so the button is unchecked and the cursor reset.
                    If InStr(ex.Message, "Load report failed") > 0 Then
                        If mysettings.NIDealer Then
                            DownloadReportNI("RetailLista.rpt")
                        Else
                            DownloadReportGB("RetailList.rpt")
                        End If
                        MessageBox.Show("The report failed to load and a replacement downloaded from the MTA server." & vbCrLf & vbCrLf & "Please close MTA and then try again to print this report.  Sorry for your inconvenience.", "Automatic repair attempted.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub

                    Else : AddLogOnLine(ex.Message & "Print report failed. fm1-9128. Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
                    End If
                Finally
                    ' The Finally block runs on every path. After a successful view frmRpt1 is
                    ' already Nothing, so the IsNot Nothing check skips a second dispose of the
                    ' form.
                    rpt1.Dispose()
                    If frmRpt1 IsNot Nothing Then frmRpt1.Dispose()
                    radbtnRetailStockList.Checked = False
                    Cursor = Cursors.Default

                End Try
            End If

        Catch ex As Exception
            ' This outer handler recognises a missing Crystal Reports engine assembly by its
            ' message text and hands off to NotifyCrystalReportsNotInstalled. Any other error is
            ' shown as a warning and logged.
            radbtnRetailStockList.Checked = False
            If InStr(ex.Message, "Could not load file or assembly 'CrystalDecisions.CrystalReports.Engine") > 0 Then
                NotifyCrystalReportsNotInstalled(ex.Message, "")
            Else
                MessageBox.Show(ex.Message, "Error fm1-6655", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                AddLogOnLine(ex.Message & " fm1-7094Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
            End If
        End Try
    End Sub

End Class
