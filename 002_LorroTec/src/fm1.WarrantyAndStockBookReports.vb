Imports System.IO

Partial Public Class fm1
    Inherits System.Windows.Forms.Form

#Region "Reports"

    ''' <summary>
    ''' Shows the warranty types report, with the VAT rate of the "Warranty Sales" category and the
    ''' currency symbol as parameters. Only the checked state does anything. The reset to False in
    ''' the Finally raises this handler again, and that call skips the body.
    ''' </summary>
    Public Sub radbtnWarranties_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles radbtnWarranties.CheckedChanged
        Try
            If radbtnWarranties.Checked Then
                Me.Cursor = Cursors.WaitCursor
                Dim fmr As New fmReport
                Dim CryRpt As New CrystalDecisions.CrystalReports.Engine.ReportDocument
                Dim fmw As New fmWarrantyTypes 'show the form so that the prompts are available.
                Try
                    Me.Cursor = Cursors.WaitCursor
                    With fmr
                        If mysettings.NIDealer Then
                            DownloadReportNI("Warrantiesa.rpt")
                            CryRpt.FileName = "rassdk://" & My.Application.Info.DirectoryPath & "\ReportsNI\Warrantiesa.rpt"
                        Else
                            ' GB dealers get the report from the Reports folder with no download
                            ' step, unlike NI dealers.
                            CryRpt.FileName = "rassdk://" & My.Application.Info.DirectoryPath & "\Reports\Warranties.rpt"
                        End If

                        CryRpt.SetDataSource(ds)
                        .CrystalReportViewer1.ReportSource = CryRpt
                        .CrystalReportViewer1.Zoom(2)
                        .Text = "Current Warranty Types"
                        ' The rate is looked up each time the report opens, so a changed category
                        ' rate appears on the next run.
                        CryRpt.SetParameterValue("WarrantySalesVATRate", GetVATRateFromCategory("Warranty Sales"))
                        CryRpt.SetParameterValue("CurrencySymbol", CurrencySymbol)
                        .Height = 745
                        .Width = 938
                        .ShowDialog()
                        ' The report is disposed again in the Finally, so it is released on every
                        ' path.
                        CryRpt.Dispose()
                    End With
                    radbtnWarranties.Checked = False
                Catch ex As System.Exception
                    ' A missing Crystal Reports engine assembly is reported to the user. Other
                    ' report failures are only logged.
                    If InStr(ex.Message, "Could not load file or assembly 'CrystalDecisions.CrystalReports.Engine") > 0 Then
                        NotifyCrystalReportsNotInstalled(ex.Message, "")
                    Else
                        AddLogOnLine(ex.Message & "Print report failed. fm1-9183. Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
                    End If
                Finally
                    CryRpt.Dispose()
                    radbtnWarranties.Checked = False
                    Me.Cursor = Cursors.Default
                End Try
            End If
        Catch ex As System.Exception
            ' This outer catch covers failures before the inner Try, such as creating the viewer
            ' or report objects, and shows a message for anything other than a missing engine.
            If InStr(ex.Message, "Could not load file or assembly 'CrystalDecisions.CrystalReports.Engine") > 0 Then
                NotifyCrystalReportsNotInstalled(ex.Message, "")
            Else
                MessageBox.Show(ex.Message, "Error fm1-6817", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                AddLogOnLine(ex.Message & " fm1-7183 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Shows vehicle sales for a date range the user chooses, by default one month ending today. It
    ''' acts only when radbtnVehicleSalesData is checked; otherwise it just clears that button.
    ''' </summary>
    Private Sub PrintVehicleSalesData()
        Try
            If radbtnVehicleSalesData.Checked Then
                Dim dateRange As New fmSelectDateRange
                dateRange.Text = "Set a date range (one month from today is the default."
                dateRange.dtTo.Value = Today.Date
                ' As in the VAT handler, dtFrom moves one month back from its own current value.
                dateRange.dtFrom.Value = DateAdd(DateInterval.Month, -1, dateRange.dtFrom.Value).Date
                dateRange.ToolStripStatusLabel1.Text = "A one month period selected by default."
                If dateRange.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                    Me.Cursor = Cursors.WaitCursor
                    Dim fmp As New fmReport
                    Dim CryRpt As New CrystalDecisions.CrystalReports.Engine.ReportDocument
                    Try
                        Me.Cursor = Cursors.WaitCursor
                        With fmp
                            If mysettings.NIDealer Then
                                DownloadReportNI("VehicleSalesDataa.rpt")
                                CryRpt.FileName = "rassdk://" & My.Application.Info.DirectoryPath & "\ReportsNI\VehicleSalesDataa.rpt"
                            Else
                                DownloadReportGB("VehicleSalesData.rpt")
                                CryRpt.FileName = "rassdk://" & My.Application.Info.DirectoryPath & "\Reports\VehicleSalesData.rpt"
                            End If

                            CryRpt.SetDataSource(ds)
                            ' The full DateTime values of the pickers are passed, time of day
                            ' included, whereas the VAT report passes only their date parts.
                            CryRpt.SetParameterValue("FromDate", dateRange.dtFrom.Value)
                            CryRpt.SetParameterValue("ToDate", dateRange.dtTo.Value)
                            .CrystalReportViewer1.ReportSource = CryRpt
                            .CrystalReportViewer1.Zoom(2)
                            .Text = "Vehicle Sales Data"
                            .Height = 745
                            .Width = 938
                            .ShowDialog()
                            CryRpt.Dispose()
                        End With
                        radbtnVehicleSalesData.Checked = False
                    Catch ex As System.Exception
                        If InStr(ex.Message, "Could not load file or assembly 'CrystalDecisions.CrystalReports.Engine") > 0 Then
                            NotifyCrystalReportsNotInstalled(ex.Message, "")
                        Else
                            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            AddLogOnLine(ex.Message & " Print report failed. Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
                        End If
                    Finally
                        ' The viewer form is released on every path. The report document is
                        ' disposed only after ShowDialog returns normally.
                        fmp.Dispose()
                        radbtnVehicleSalesData.Checked = False
                        Me.Cursor = Cursors.Default
                    End Try

                Else
                    ' Cancelling clears the option and restores the cursor set above.
                    radbtnVehicleSalesData.Checked = False
                    Me.Cursor = Cursors.Default
                End If

            Else
                radbtnVehicleSalesData.Checked = False
            End If
        Catch ex As System.Exception
            If InStr(ex.Message, "Could not load file or assembly 'CrystalDecisions.CrystalReports.Engine") > 0 Then
                NotifyCrystalReportsNotInstalled(ex.Message, "")
            Else
                MessageBox.Show(ex.Message, "Error fm1-6861", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                AddLogOnLine(ex.Message & " fm1-7223 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Shows the current categories report. It is bound to ds with no parameters, so it lists
    ''' whatever categories the dataset holds.
    ''' </summary>
    Private Sub PrintCategoriesReport()
        Try
            If radbtnCategories.Checked Then
                Me.Cursor = Cursors.WaitCursor
                Dim fmr As New fmReport
                Dim CryRpt As New CrystalDecisions.CrystalReports.Engine.ReportDocument
                Try
                    Me.Cursor = Cursors.WaitCursor
                    With fmr
                        If mysettings.NIDealer Then
                            DownloadReportNI("Categoriesa.rpt")
                            CryRpt.FileName = "rassdk://" & My.Application.Info.DirectoryPath & "\ReportsNI\Categoriesa.rpt"
                        Else
                            CryRpt.FileName = "rassdk://" & My.Application.Info.DirectoryPath & "\Reports\Categories.rpt"
                        End If

                        CryRpt.SetDataSource(ds)
                        .CrystalReportViewer1.ReportSource = CryRpt
                        .CrystalReportViewer1.Zoom(2)
                        .Text = "Current Categories"
                        .Height = 745
                        .Width = 938
                        .ShowDialog()
                        CryRpt.Dispose()
                    End With
                    radbtnCategories.Checked = False
                Catch ex As System.Exception
                    If InStr(ex.Message, "Could not load file or assembly 'CrystalDecisions.CrystalReports.Engine") > 0 Then
                        NotifyCrystalReportsNotInstalled(ex.Message, "")
                    Else
                        AddLogOnLine(ex.Message & " Print report failed. Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
                    End If
                Finally
                    ' The option is reset on every path so it can be chosen again. The report
                    ' document is disposed only after ShowDialog returns normally.
                    radbtnCategories.Checked = False
                    Me.Cursor = Cursors.Default
                End Try
            End If
        Catch ex As System.Exception
            If InStr(ex.Message, "Could not load file or assembly 'CrystalDecisions.CrystalReports.Engine") > 0 Then
                NotifyCrystalReportsNotInstalled(ex.Message, "")
            Else
                MessageBox.Show(ex.Message, "Error fm1-6861", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                AddLogOnLine(ex.Message & " fm1-7223 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Delegates to PrintCategoriesReport, which checks the button's state itself, so the event
    ''' raised by unchecking does nothing.
    ''' </summary>
    Public Sub radbtnCategories_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles radbtnCategories.CheckedChanged
        PrintCategoriesReport()
    End Sub

    ''' <summary>
    ''' Copies each part-exchanged vehicle's positive over-allowance from its stock record onto the
    ''' sales invoice it was traded against, saving each changed invoice row at once. The stock book
    ''' handler calls this before binding its report.
    ''' </summary>
    Private Sub UpdateSIPXAllowances()
        Dim rwCounter As Integer 'counter for loop
        Dim drOld As MTAv3DataSet.SalesInvoiceRow = Nothing    'current sales invoice row old
        Dim drNew As MTAv3DataSet.PurchaseInvoiceRow = Nothing   'current stock invoice row new
        Try
            For rwCounter = 0 To ds.SalesInvoice.Count - 1
                drOld = ds.SalesInvoice(rwCounter)
                If drOld Is Nothing Then Continue For
                If drOld.RowState = DataRowState.Deleted Then Continue For
                ' A null allowance is set to zero in memory. It reaches the database only if this
                ' row is also saved below.
                If drOld.IsPXOverAllowanceNull Then drOld.PXOverAllowance = 0 'always update over allowance to allow for part exchange in or out after table creation.
                ' The sales invoice's PX stock number finds the traded-in vehicle in
                ' PurchaseInvoice. No match means there is nothing to copy for this invoice.
                drNew = ds.PurchaseInvoice.FindByStockNumber(drOld.PXVehicle_StockNumber)
                If drNew Is Nothing Then Continue For
                If drNew.RowState = DataRowState.Deleted Then Continue For
                ' A stock row without PXForVehicleStockNumber was not taken in part exchange, so
                ' its allowance is not copied.
                If drNew.IsPXForVehicleStockNumberNull Then Continue For 'not PX
                If drNew.IsOverAllowanceNull Then Continue For
                ' Only positive values are copied. An over-allowance of 300 on the stock row sets
                ' PXOverAllowance on the sales row to 300, while zero or negative values leave the
                ' sales row unchanged.
                If drNew.OverAllowance > 0 Then
                    drOld.PXOverAllowance = drNew.OverAllowance
                    SISource.EndEdit()
                    ' Each changed row is written immediately rather than in one batch after the
                    ' loop.
                    SITableAdapter.Update(drOld)
                End If
            Next
        Catch ex As System.Exception
            ' Any exception ends the whole loop. Rows already written stay saved.
            AddLogOnLine(ex.Message & " f1-6938 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the stock book for a chosen stock-number range, make and model, after the
    ''' authorisation and password checks. It refreshes part-exchange allowances before binding the
    ''' report.
    ''' </summary>
    Private Sub radbtnStockBook_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles radbtnStockBook.CheckedChanged
        ' The name uses today's long date, so the delete in the Finally matches only a file named
        ' on the same day.
        Dim TempFile As String = My.Computer.FileSystem.SpecialDirectories.Temp & "\StockBook " & FormatDateTime(Today, DateFormat.LongDate) & ".txt"
        Try
            If radbtnStockBook.Checked Then
                Dim fm As fmSelectStockNumberRangeWithMakeModel
                Try
                    ' A failed authorisation leaves without clearing the button. An exception from
                    ' the check is logged, and the report goes ahead.
                    If Not CheckAuthorisations(mysettings.Dealer_ID) Then Exit Sub
                Catch ex As System.Exception
                    AddLogOnLine(ex.Message & " Error on CheckAuthorisations fm1-9785 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
                End Try
                'check for CB password set.
                If CheckCBPasswordIsSet() Then
                    radbtnStockBook.Checked = False
                    Exit Sub
                End If
                fm = New fmSelectStockNumberRangeWithMakeModel
                fm.MyCounterType = fmSelectStockNumberRangeWithMakeModel.CounterType.StockNumbers
                If fm.ShowDialog = System.Windows.Forms.DialogResult.OK Then

                    Me.Refresh()
                    Me.Cursor = Cursors.WaitCursor

                    ' This runs before the report is bound so that the PXOverAllowance values in
                    ' ds are current when the report reads them.
                    UpdateSIPXAllowances()

                    Dim cryRpt As New CrystalDecisions.CrystalReports.Engine.ReportDocument
                    Dim fmr As New fmReport
                    Try
                        Me.Cursor = Cursors.WaitCursor
                        With fmr
                            .Cursor = Cursors.WaitCursor
                            .Text = "Stock Book Report."

                            If mysettings.NIDealer Then
                                DownloadReportNI("StockBooka.rpt")
                                cryRpt.FileName = "rassdk://" & My.Application.Info.DirectoryPath & "\ReportsNI\StockBooka.rpt"
                            Else
                                DownloadReportGB("StockBook.rpt")
                                cryRpt.FileName = "rassdk://" & My.Application.Info.DirectoryPath & "\Reports\StockBook.rpt"
                            End If

                            cryRpt.SetDataSource(ds)
                            cryRpt.SetParameterValue("LowestStockNumber", fm.NumericFrom.Value)
                            cryRpt.SetParameterValue("HighestStockNumber", fm.NumericTo.Value)
                            ' Make and model are passed as typed, empty text included.
                            cryRpt.SetParameterValue("Make", fm.tbMake.Text)
                            cryRpt.SetParameterValue("Model", fm.tbModel.Text)
                            .CrystalReportViewer1.ReportSource = cryRpt
                            .CrystalReportViewer1.Zoom(2)
                            ' Hides the viewer's side tool panel.
                            .CrystalReportViewer1.ToolPanelView = CrystalDecisions.Windows.Forms.ToolPanelViewType.None
                            .Width = 938
                            .Height = 745
                            ' The main form's cursor is reset before the modal viewer opens and
                            ' waits for the user.
                            Me.Cursor = Cursors.Default
                            .ShowDialog()
                            cryRpt.Dispose()
                        End With
                        radbtnStockBook.Checked = False 'to enable re-print from this point.
                    Catch ex As System.Exception
                        AddLogOnLine(ex.Message & "Print report failed. fm1-9334. Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
                    Finally
                        Me.Cursor = Cursors.Default
                        cryRpt.Dispose()
                        radbtnStockBook.Checked = False
                        Try
                            ' A failure to delete the file is shown only on a fixed set of machine
                            ' names and is otherwise ignored.
                            If My.Computer.FileSystem.FileExists(TempFile) Then My.Computer.FileSystem.DeleteFile(TempFile)
                        Catch oe As Exception
                            If My.Computer.Name = "TOVIK_LAPTOP" Or
                            My.Computer.Name = "Nora-Laptop" Or
                            My.Computer.Name = "BENDELLLAPTOP" Or
                            My.Computer.Name = "TEDDELLLAPTOP" Or
                            My.Computer.Name = "2023DELL" Then
                                MessageBox.Show(oe.ToString, "For Tovik use only")
                            End If
                        End Try
                    End Try

                Else
                    radbtnStockBook.Checked = False
                End If
            End If
        Catch ex As System.Exception
            ' Failures outside the inner report block are shown and logged here, for example from
            ' creating the range dialog. The button is not cleared on this path.
            MessageBox.Show(ex.Message, "Error fm1-6278", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            AddLogOnLine(ex.Message & " fm1-7281 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try
    End Sub

#End Region

End Class
