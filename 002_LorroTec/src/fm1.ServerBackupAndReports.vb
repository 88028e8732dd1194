Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class fm1
    Inherits System.Windows.Forms.Form

    Private Sub btnEnterInvoice_EnabledChanged(sender As Object, e As EventArgs) Handles btnEnterInvoice.EnabledChanged, btnEditInvoice.EnabledChanged, btnDeleteInvoice.EnabledChanged, btnEnterCashbookPayment.EnabledChanged, btnPrintCategories.EnabledChanged
        EnableBorderOnButton(sender)
    End Sub

    ''' <summary>
    ''' The status bar repeats the tip, which still shows as a balloon.
    ''' </summary>
    Private Sub ToolTip1_Popup(sender As Object, e As PopupEventArgs) Handles ToolTip1.Popup
        ToolStripStatusLabel1.Text = ToolTip1.GetToolTip(e.AssociatedControl)
    End Sub

    Private Sub VATAdvice_Click(sender As Object, e As EventArgs) Handles VATAdvice.Click
        Try
            Process.Start("https://www.gov.uk/guidance/vat-margin-schemes-notice-718")
        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Opening a context menu's "Go to a stock number" puts focus in its box, as the main menu's do.
    ''' </summary>
    Private Sub ToolStripMenuItem1_DropDownOpened(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.DropDownOpened
        ToolStripTextBox1.Focus()
    End Sub

    Private Sub ToolStripMenuItem3_DropDownOpened(sender As Object, e As EventArgs) Handles ToolStripMenuItem3.DropDownOpened
        ToolStripTextBox2.Focus()
    End Sub

    ''' <summary>
    ''' The ex-stock context menu's "Go to this record." goes to the number in its own box.
    ''' </summary>
    Private Sub ToolStripMenuItem4_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem4.Click
        If SISource.Count > 0 Then
            If IsNumeric(ToolStripTextBox2.Text) Then GoToStockRecord(CInt(ToolStripTextBox2.Text))
        Else
            MessageBox.Show("There are no ex-stock vehicles to go to.", "Unable to continue.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub tbContact_Leave(sender As Object, e As EventArgs) Handles tbContact.Leave
        'Trim any spaces from end of string
        tbContact.Text = tbContact.Text.Trim
    End Sub

    Private Sub tmsiBackupCurrentDataToMTAServer_Click(sender As Object, e As EventArgs) Handles tmsiBackupCurrentDataToMTAServer.Click
        Cursor = Cursors.WaitCursor
        SaveData(EnumIsProgramClosing.No, IsUpload.Yes)
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' fmRestoreFromServer lists the dealer's backups on the MTA server; the one chosen there is
    ''' downloaded into the data folder and loaded as a local data file is.
    ''' </summary>
    Private Sub tmsiRestoreDataFromMTAServer_Click(sender As Object, e As EventArgs) Handles tmsiRestoreDataFromMTAServer.Click
        Dim Restore As New fmRestoreFromServer
        Cursor = Cursors.WaitCursor
        Dim Listed As Boolean = Restore.GetFiles(mysettings.CompanyName, mysettings.Dealer_ID.ToString)
        Cursor = Cursors.Default
        If Not Listed Then Exit Sub
        Restore.ShowDialog()
        If Restore.FileToBackUp = "" Then Exit Sub
        Dim LocalFile As String = MdbFolder & "\" & Restore.FileToBackUp
        Try
            Cursor = Cursors.WaitCursor
            My.Computer.Network.DownloadFile("ftp://ftp.backup-server.example/httpdocs/UserData/" & mysettings.CompanyName & " ID-" & mysettings.Dealer_ID.ToString & "/" & Restore.FileToBackUp,
                                             LocalFile, "FTP_USER_PLACEHOLDER", "FTP_PASSWORD_PLACEHOLDER", False, 100000, True)
        Catch ex As Exception
            Cursor = Cursors.Default
            MessageBox.Show(ex.Message, "Unable to download the data file from the MTA server.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            AddLogOnLine(ex.Message & " Restore from server. Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
            Exit Sub
        End Try
        If OpenDataFile(LocalFile, False) <> "" Then MessageBox.Show("File successfully restored.", "Restoration completed.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Cursor = Cursors.Default
    End Sub

    Private Sub radbtnDebtors_CheckedChanged(sender As Object, e As EventArgs) Handles radbtnDebtors.CheckedChanged, radbtnCreditors.CheckedChanged
        Dim Radio As RadioButton = CType(sender, RadioButton)
        If Not Radio.Checked Then Exit Sub
        PrintDebtorsOrCreditorsReport(If(Radio Is radbtnDebtors, ReportType.Debtors, ReportType.Creditors))
        ' Unchecked also when the date range was cancelled, so the next click prints again.
        Radio.Checked = False
    End Sub

    ''' <summary>
    ''' The one-shot report buttons with no routine of their own. Behind the cash-book password each
    ''' asks for a date range (the twelve months to today), shows its report in fmReport and is
    ''' unchecked again. Profit and Loss also takes the warranty profit of the vehicles sold in the
    ''' range and the stock held (count and SIV ex VAT); Payments lists the cash-book payments of the
    ''' range from CashBookPayments1, as the payments search prints them.
    ''' </summary>
    Private Sub radbtnPandL_CheckedChanged(sender As Object, e As EventArgs) Handles radbtnPandL.CheckedChanged, radbtnCards.CheckedChanged, radbtnDD.CheckedChanged, radbtnSalesStaff.CheckedChanged, radbtnPurchaseStaff.CheckedChanged, radbtnTransactions.CheckedChanged
        Dim Radio As RadioButton = CType(sender, RadioButton)
        If Not Radio.Checked Then Exit Sub
        Dim Report As String = "ProfitAndLoss", Title As String = "Profit and Loss Report."
        If Radio Is radbtnCards Then Report = "Cards" : Title = "Credit/Debit Cards Report."
        If Radio Is radbtnDD Then Report = "DirectDebits" : Title = "Direct Debits/Standing Orders Report."
        If Radio Is radbtnSalesStaff Then Report = "SalesStaff" : Title = "Sales Staff Report."
        If Radio Is radbtnPurchaseStaff Then Report = "PurchaseStaff" : Title = "Purchasing Staff Report."
        If Radio Is radbtnTransactions Then Report = "Payments" : Title = "Payments Report."
        Dim Rpt As New ReportDocument
        Try
            If CheckCBPasswordIsSet() Then Exit Sub
            Dim Range As New fmSelectDateRange
            Range.Text = Title
            Range.dtTo.Value = Today.Date
            Range.dtFrom.Value = DateAdd(DateInterval.Month, -12, Today.Date)
            If Range.ShowDialog() <> DialogResult.OK Then Exit Sub
            Dim FromDate As Date = Range.dtFrom.Value.Date, ToDate As Date = Range.dtTo.Value.Date
            Cursor = Cursors.WaitCursor
            If mysettings.NIDealer AndAlso (Report = "ProfitAndLoss" OrElse Report = "Payments") Then
                DownloadReportNI(Report & "a.rpt")
                Rpt.FileName = "rassdk://" & My.Application.Info.DirectoryPath & "\ReportsNI\" & Report & "a.rpt"
            Else
                Rpt.FileName = "rassdk://" & My.Application.Info.DirectoryPath & "\Reports\" & Report & ".rpt"
            End If
            Rpt.SetDataSource(ds)
            If Report = "Payments" Then
                ds.CashBookPayments1.Clear()
                For Each Payment In ds.CashBookPayments.Where(Function(p) p.RowState <> DataRowState.Deleted AndAlso Not p.IsNull("PaymentDate") AndAlso p.PaymentDate.Date >= FromDate AndAlso p.PaymentDate.Date <= ToDate)
                    ds.CashBookPayments1.ImportRow(Payment)
                Next
            Else
                Rpt.SetParameterValue("FromDate", FromDate)
                Rpt.SetParameterValue("ToDate", ToDate)
                Rpt.SetParameterValue("CurrencySymbol", CurrencySymbol)
            End If
            If Report = "ProfitAndLoss" Then
                Rpt.SetParameterValue("WarrantyProfit", ds.SalesInvoice.Where(Function(s) s.RowState <> DataRowState.Deleted AndAlso Not s.IsDateOfSaleNull AndAlso s.DateOfSale.Date >= FromDate AndAlso s.DateOfSale.Date <= ToDate).Sum(Function(s) FindWarrantyMargin(s.ExStockNumber)))
                Rpt.SetParameterValue("SIVTotal", GetSIVTotal())
                Rpt.SetParameterValue("StockCount", ds.PurchaseInvoice.Select("InStock = True").Length)
            End If
            Dim Viewer As New fmReport
            Viewer.CrystalReportViewer1.ReportSource = Rpt
            Viewer.CrystalReportViewer1.Zoom(2)
            Viewer.Text = Title
            Viewer.Height = 745
            Viewer.Width = 938
            Cursor = Cursors.Default
            Viewer.ShowDialog()
        Catch ex As Exception
            If InStr(ex.Message, "Could not load file or assembly 'CrystalDecisions.CrystalReports.Engine") > 0 Then
                NotifyCrystalReportsNotInstalled(ex.Message, "")
            Else
                AddLogOnLine(ex.Message & " Print report failed (" & Report & "). Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
            End If
        Finally
            Rpt.Dispose()
            Cursor = Cursors.Default
            Radio.Checked = False
        End Try
    End Sub

End Class
