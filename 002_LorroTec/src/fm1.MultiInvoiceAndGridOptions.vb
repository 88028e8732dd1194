' Adds handlers to the main form for printing one combined invoice that covers all of a contact's
' unpaid outgoing invoices, opening help pages, and toggling list and grid display options. The
' multi-invoice handler checks the contact and selected cashbook row and loads a Crystal report
' file. It fills the report parameters from the settings row, the invoice row and the matching
' contact. It then asks for a date and footer text and shows the report in a viewer form. The
' option toggles write a flag to the shared settings row, sometimes save it through the table
' adapter, and redraw the affected grid.
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class fm1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds and shows one invoice for every unpaid outgoing invoice of the contact on the
    ''' selected cashbook row. Each early exit inside the large Try still runs its Finally, so the
    ''' report, the viewer form and the date/footer dialog are always disposed.
    ''' </summary>
    Private Sub btnPrintMultipleInvoice_Click(sender As System.Object, e As System.EventArgs) Handles btnPrintMultipleInvoice.Click
        '
        'Test that a contact has been selected and process invoices for that contact.
        Dim fmMultiInvoice As New fmPrintCBMultiInvoice

        Cursor = Cursors.WaitCursor
        '
        If tbContact.Enabled = False Then
            MessageBox.Show("A contact needs to be selected before an invoice can be produced.", "Contact required to continue.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            cbCategory.CheckState = CheckState.Unchecked
            cbDates.CheckState = CheckState.Unchecked
            cbStockNumber.CheckState = CheckState.Unchecked
            cbReference.CheckState = CheckState.Unchecked
            tbContact.Text = String.Empty
            tbReference.Text = String.Empty
            tbContact.Text = String.Empty
            combCategory.Text = String.Empty
            cbContact.CheckState = CheckState.Checked
            ActiveControl = tbContact
            Cursor = Cursors.Default
            Exit Sub
        End If
        If tbContact.Text = "" Then
            MessageBox.Show("A contact needs to be selected before an invoice can be produced.", "Contact required to continue.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Cursor = Cursors.Default
            Exit Sub
        End If
        '

        Dim cbinvrow As MTAv3DataSet.CBInvoicesRow = Nothing  'This last is to either make it nothing or to set the row if it is a row to find specific client invoices.
        Dim invNum As Integer
        Try
            ' The grid may have rows but no selection, so the selection count is checked before
            ' reading the first selected row.
            If dgCashbook.SelectedRows.Count = 0 Then

                MessageBox.Show("No row is selected.", "Select a row to continue.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ' A DBNull cell gives an empty string from ToString, so both tests are needed before
            ' the value is converted to an Integer.
            If IsNumeric(dgCashbook.SelectedRows(0).Cells("InvoiceNumber").Value.ToString) And dgCashbook.SelectedRows(0).Cells("InvoiceNumber").Value.ToString <> "" Then
                invNum = dgCashbook.SelectedRows(0).Cells("InvoiceNumber").Value
            Else
                Exit Sub
            End If
            ' A primary-key lookup, which returns Nothing when the invoice number is not in the
            ' table.
            cbinvrow = ds.CBInvoices.FindByInvoiceNumber(invNum)
            '
            If cbinvrow Is Nothing Then
                Cursor = Cursors.Default
                Exit Sub
            End If
            If cbinvrow.IsUserInvoiceNull Then
                Cursor = Cursors.Default
                Exit Sub
            End If
            ' Only UserInvoice = True rows are accepted here; the message treats those as OUTGOING
            ' invoices.
            If cbinvrow.UserInvoice = False Then
                MessageBox.Show("The item selected for multiple payments on that contact needs to be on an OUTGOING invoice.", "Only OUTGOING invoices may be collectively paid.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            Else
                ' The combined invoice needs at least two unpaid invoices for the contact, so a
                ' count of 0 or 1 stops here.
                If CountUnpaidInvoicesForContact(cbinvrow.InvoiceToOrFrom) <= 1 Then
                    MessageBox.Show("This button only applies to contacts with more than one unpaid outstanding invoice.", "Unable to continue.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Cursor = Cursors.Default
                    Exit Sub
                Else
                    ' The contact box takes the grid's InvoiceTo text, which also passes the
                    ' empty-contact check below.
                    tbContact.Text = dgCashbook.SelectedRows(0).Cells("InvoiceTo").Value.ToString
                End If
            End If
            '

        Catch ex As Exception
            AddLogOnLine(ex.Message & " fm1-8248. Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try

        'Invoice number selected in grid.
        If dgCashbook.SelectedRows.Count = 0 Then
            MessageBox.Show("An invoice row needs to be selected to continue.", "No selection made.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Cursor = Cursors.Default
            Exit Sub
        End If
        Dim TransStockNumber As Integer
        ' An invoice with no stock number leaves it 0.
        If IsNumeric(dgCashbook.SelectedRows(0).Cells("StockNumber").Value) Then TransStockNumber = dgCashbook.SelectedRows(0).Cells("StockNumber").Value
        ' The report's invoice-number text is built from the contact name before the report is
        ' loaded.
        Dim strRptInvNumb As String = GenerateReportInvoiceNumberforMultipleInvoice(cbinvrow.InvoiceToOrFrom)
        If tbContact.Text = String.Empty Then
            MessageBox.Show("Please select a contact for the invoice.", "Contact name required to continue.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            If tbContact.CanFocus = True Then tbContact.Focus()
            Cursor = Cursors.Default
            Exit Sub
        End If
        '
        '
        Dim fmSalesReport As New fmReport
        Dim rptSales As New ReportDocument
        '
        If dgCashbook.RowCount = 0 Then
            MessageBox.Show("There are no OUTGOING items listed.", "Nothing to report.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Cursor = Cursors.Default
            rptSales.Dispose()
            fmSalesReport.Dispose()
            Exit Sub
        End If
        Try
            With fmSalesReport
                '
                '
                If mysettings.NIDealer = True Then
                    DownloadReportNI("CashBookMultipleInvoicea.rpt")
                    rptSales.FileName = "rassdk://" + My.Application.Info.DirectoryPath + "\ReportsNI\CashBookMultipleInvoicea.rpt"
                Else
                    DownloadReportGB("CashBookMultipleInvoice.rpt")
                    rptSales.FileName = "rassdk://" + My.Application.Info.DirectoryPath + "\Reports\CashBookMultipleInvoice.rpt"
                End If
                ' The whole dataset is handed to the report. The parameters set below are what
                ' make it specific to this contact.
                rptSales.SetDataSource(ds)
                .CrystalReportViewer1.ReportSource = rptSales
                .CrystalReportViewer1.Width = 938
                .CrystalReportViewer1.Height = 745
                .CrystalReportViewer1.Zoom(2)
                '
                '
                Dim result As DialogResult
                ' When the contact has several stock numbers, no question is asked. Otherwise, a
                ' positive stock number on this invoice prompts a question where Cancel abandons
                ' the report and Yes or No both carry on.
                If IsMultipleStockNumbers(cbinvrow.InvoiceToOrFrom) = True Then
                Else
                    If cbinvrow.IsStockNumberNull = False Then
                        If cbinvrow.StockNumber > 0 Then
                            result = MessageBox.Show("Do you want show the vehicle details on this invoice?", "Include vehicle details?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                            If result = DialogResult.Cancel Then
                                Cursor = Cursors.Default
                                rptSales.Dispose()
                                fmSalesReport.Dispose()
                                Exit Sub
                            End If
                        End If
                    End If
                End If
                '
                If cbinvrow.IsBalanceNull Then cbinvrow.Balance = 0
                ' For example, a balance of 0 sets WhetherPaid to True, and 35.00 sets it to
                ' False.
                If cbinvrow.Balance = 0 Then
                    rptSales.SetParameterValue("WhetherPaid", True)
                Else
                    rptSales.SetParameterValue("WhetherPaid", False)
                End If

                rptSales.SetParameterValue("InvoiceNumber", strRptInvNumb)
                rptSales.SetParameterValue("DealerName", mysettings.CompanyName)
                rptSales.SetParameterValue("CurrencySymbol", CurrencySymbol)
                ' A missing or empty VAT number is passed as 0 instead of text.
                If mysettings.IsDealer_VATNumberNull = True OrElse mysettings.Dealer_VATNumber = String.Empty Then
                    rptSales.SetParameterValue("VATReg", 0)
                Else
                    rptSales.SetParameterValue("VATReg", mysettings.Dealer_VATNumber)
                End If

                ' Each null address line is passed as an empty string, because the report still
                ' needs a value for every parameter.
                If mysettings.IsAddress1Null = True Then
                    rptSales.SetParameterValue("A1", "")
                Else
                    rptSales.SetParameterValue("A1", mysettings.Address1)
                End If
                If mysettings.IsAddress2Null = True Then
                    rptSales.SetParameterValue("A2", "")
                Else
                    rptSales.SetParameterValue("A2", mysettings.Address2)
                End If
                If mysettings.IsAddress3Null = True Then
                    rptSales.SetParameterValue("A3", "")
                Else
                    rptSales.SetParameterValue("A3", mysettings.Address3)
                End If
                If mysettings.IsAddress4Null = True Then
                    rptSales.SetParameterValue("A4", "")
                Else
                    rptSales.SetParameterValue("A4", mysettings.Address4)
                End If
                If mysettings.IsAddress5Null = True Then
                    rptSales.SetParameterValue("A5", "")
                Else
                    rptSales.SetParameterValue("A5", mysettings.Address5)
                End If
                rptSales.SetParameterValue("PC", mysettings.PostCode)
                rptSales.SetParameterValue("Tel", mysettings.Telephone)
                rptSales.SetParameterValue("Email", mysettings.Email)
                If mysettings.IsURLNull Then
                    rptSales.SetParameterValue("URL", "")
                Else
                    rptSales.SetParameterValue("URL", mysettings.URL)
                End If
                rptSales.SetParameterValue("HeaderStyle", mysettings.ShowReportHeadings)
                If mysettings.IsAcceptCardsNull Then
                    rptSales.SetParameterValue("AcceptCards", False)
                Else
                    rptSales.SetParameterValue("AcceptCards", mysettings.AcceptCards)
                End If
                If mysettings.IsDisplayBankDetailsNull Then
                    rptSales.SetParameterValue("DisplayBankDetails", False)
                Else
                    rptSales.SetParameterValue("DisplayBankDetails", mysettings.DisplayBankDetails)
                End If
                ' Bank fields get real values only when DisplayBankDetails is set; otherwise all
                ' six get a single space so the parameters are still filled.
                If Not mysettings.IsDisplayBankDetailsNull AndAlso mysettings.DisplayBankDetails = True Then
                    If mysettings.IsBankNameNull Then
                        rptSales.SetParameterValue("BankName", " ")
                    Else
                        rptSales.SetParameterValue("BankName", mysettings.BankName)
                    End If
                    If mysettings.IsBankAccountNumberNull Then
                        rptSales.SetParameterValue("BankAccountNumber", " ")
                    Else
                        rptSales.SetParameterValue("BankAccountNumber", mysettings.BankAccountNumber)
                    End If
                    If mysettings.IsBankSortcode1Null Then
                        rptSales.SetParameterValue("BankSortCode1", " ")
                    Else
                        rptSales.SetParameterValue("BankSortCode1", mysettings.BankSortcode1)
                    End If
                    If mysettings.IsBankSortcode2Null Then
                        rptSales.SetParameterValue("BankSortCode2", " ")
                    Else
                        rptSales.SetParameterValue("BankSortCode2", mysettings.BankSortcode2)
                    End If
                    If mysettings.IsBankSortcode3Null Then
                        rptSales.SetParameterValue("BankSortCode3", " ")
                    Else
                        rptSales.SetParameterValue("BankSortCode3", mysettings.BankSortcode3)
                    End If
                    If mysettings.IsBankAccountNameNull Then
                        rptSales.SetParameterValue("BankAccountName", " ")
                    Else
                        rptSales.SetParameterValue("BankAccountName", mysettings.BankAccountName)
                    End If
                Else
                    rptSales.SetParameterValue("BankName", " ")
                    rptSales.SetParameterValue("BankAccountNumber", " ")
                    rptSales.SetParameterValue("BankSortCode1", " ")
                    rptSales.SetParameterValue("BankSortCode2", " ")
                    rptSales.SetParameterValue("BankSortCode3", " ")
                    rptSales.SetParameterValue("BankAccountName", " ")
                End If
                rptSales.SetParameterValue("ContactName", cbinvrow.InvoiceToOrFrom)
                '
                'Get the address from the contacts table
                Dim contstartRowsARRAY() As DataRow = Nothing
                Dim contRowS As MTAv3DataSet.ContactsRow
                Dim consearchString As String = ""
                Dim contactname As String = ""
                Try
                    ' Without a contact name there is nothing to look up, so the report is
                    ' abandoned.
                    If cbinvrow.IsInvoiceToOrFromNull Then
                        Cursor = Cursors.Default
                        rptSales.Dispose()
                        fmSalesReport.Dispose()
                        Exit Sub
                    End If
                    contactname = cbinvrow.InvoiceToOrFrom
                    ' Doubling single quotes keeps a name with an apostrophe from ending the
                    ' string literal in the DataTable filter. For example, O'Neil becomes O''Neil.
                    contactname = Replace(contactname, "'", "''")
                    'First search on company name.
                    consearchString = "CompanyName like '" & LCase(contactname) & "'"
                    contstartRowsARRAY = ds.Contacts.Select(consearchString)
                    If contstartRowsARRAY Is Nothing Then
                        Cursor = Cursors.Default
                        rptSales.Dispose()
                        fmSalesReport.Dispose()
                        Exit Sub
                    End If
                    'Then search on Name, when no company name matched
                    If contstartRowsARRAY.Length = 0 Then
                        consearchString = "Name like '" & LCase(contactname) & "'"
                        contstartRowsARRAY = ds.Contacts.Select(consearchString)
                    End If
                    ' A contact matching neither name still gets an invoice, just with a blank
                    ' address. When several contacts match, the first one is used.
                    If contstartRowsARRAY.Length = 0 Then
                        rptSales.SetParameterValue("InvoiceToAddress", "")
                    Else
                        contRowS = contstartRowsARRAY(0)
                        If contRowS Is Nothing Then
                            Cursor = Cursors.Default
                            rptSales.Dispose()
                            fmSalesReport.Dispose()
                            Exit Sub
                        End If
                        If contRowS.IsAddressNull Then
                            rptSales.SetParameterValue("InvoiceToAddress", "")
                        Else
                            rptSales.SetParameterValue("InvoiceToAddress", contRowS.Address)
                        End If
                    End If
                Catch ex As Exception
                    ' This Exit Sub still passes through the outer Finally, so the report objects
                    ' are disposed even though they are not disposed here.
                    AddLogOnLine(" fm1-8533 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
                    Exit Sub
                Finally
                End Try


                '
                '
                Dim TodaysDate As Date = Today.Date
                Dim bottomString As String = String.Empty
                '
                fmMultiInvoice.DateTimePicker1.Value = Today.Date
                '
                If fmMultiInvoice.ShowDialog() = DialogResult.Cancel Then
                    Cursor = Cursors.Default
                    rptSales.Dispose()
                    fmSalesReport.Dispose()
                    fmMultiInvoice.Dispose()
                    Exit Sub
                End If
                ' The dialog marks its footer text in red through the text box colour. That colour
                ' is passed to the report as the word Red or Black.
                If fmMultiInvoice.TextBox1.ForeColor = Color.Red Then
                    rptSales.SetParameterValue("FontColour", "Red")
                Else
                    rptSales.SetParameterValue("FontColour", "Black")
                End If
                '
                TodaysDate = fmMultiInvoice.DateTimePicker1.Value.Date
                bottomString = fmMultiInvoice.TextBox1.Text
                rptSales.SetParameterValue("InvoiceDate", TodaysDate)
                rptSales.SetParameterValue("BottomLine", bottomString)
                '
                If DtTmPkrFrom.Enabled = True Then
                    rptSales.SetParameterValue("DateFrom", DtTmPkrFrom.Value.Date)
                    rptSales.SetParameterValue("DateTo", DtTmPkrTo.Value.Date)
                Else
                    rptSales.SetParameterValue("DateFrom", New Date(2000, 1, 1))
                    rptSales.SetParameterValue("DateTo", Now.Date)
                End If

                '
                Cursor = Cursors.WaitCursor
                Try
                    ' If the contact has no unpaid outgoing invoices, this shows a message. A
                    ' failure here is reported and logged, but the report still opens.
                    CalculateInvoiceBalancesForMultiInvoice(contactname)
                Catch ex As Exception
                    Cursor = Cursors.Default
                    MessageBox.Show("Error calculating Cashbook invoice balances.", "Report may be incorrect.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    AddLogOnLine(ex.Message & " fm1-8535 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
                End Try
                '
                .CrystalReportViewer1.ReportSource = rptSales
                .CrystalReportViewer1.Height = 745
                .CrystalReportViewer1.Width = 938
                .CrystalReportViewer1.Zoom(2)
                .ShowDialog()
            End With
        Catch ex As Exception
            Cursor = Cursors.Default
            AddLogOnLine(ex.Message & "Print report failed. fm1-11055. Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        Finally
            Cursor = Cursors.Default
            rptSales.Dispose()
            fmSalesReport.Dispose()
            fmMultiInvoice.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Sums the Balance of every CBInvoices row for the contact with a non-zero balance and
    ''' UserInvoice True. For example, balances 120.50 and -20.00 plus one at 0 give 100.50.
    ''' </summary>
    Public Function CalculateInvoiceBalancesForMultiInvoice(ByVal InvoiceToOrFrom As String) As Decimal
        'Loop through the unpaid outgoing invoices and total their balances.
        Dim cbArray() As DataRow = Nothing
        Try
            ' The name goes into the filter unescaped, and LIKE without wildcards needs an exact
            ' whole-name match.
            cbArray = ds.CBInvoices.Select("InvoiceToOrFrom like '" + InvoiceToOrFrom + "' and Balance <> 0 and UserInvoice = True")
        Catch ex As Exception
            AddLogOnLine(ex.Message & " fm18592 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try
        Dim i As Integer
        If cbArray.Length > 0 Then
            Dim balAmount As Decimal
            For i = 0 To cbArray.Length - 1
                ' Item returns Object, so each balance is converted to Decimal implicitly as it is
                ' added.
                balAmount = balAmount + cbArray(i).Item("Balance")
            Next
            Return balAmount
        Else
            ' The message and the 0 result come only when no rows match. Rows whose balances
            ' cancel out, such as 50 and -50, also return 0 but show no message.
            MessageBox.Show("There are no unpaid outgoing invoices for " + InvoiceToOrFrom + ".", "No invoices to display.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return 0
        End If

    End Function
    '
    '
    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        ' Opens the help video through the shell in the default browser; a failure is shown with
        ' its error code.
        Try
            '
            System.Diagnostics.Process.Start("https://www.youtube.com/embed/45RYJ7oqJOk")
        Catch ex As Exception
            MessageBox.Show(ex.Message & " fm1-11278 Error on btnHelp_Click.  Verion:" & My.Application.Info.Version.ToString, ex.ToString, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    '
    '
    ' Help Tab code
    '
#Region "Help Tab"
    Private Sub ConnectToTechnicianToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ConnectToTechnicianToolStripMenuItem.Click
        '
        Dim response As DialogResult = MessageBox.Show("Please contact the MTA Help Desk on 01632 960000 and a technician will give you a six digit PIN.  Then we can assist you remotely", "Let us help you...", MessageBoxButtons.OK, MessageBoxIcon.Information)
        ' After the message, the remote-support page opens in the browser.
        If response = DialogResult.Cancel Then
            Exit Sub
        Else
            Process.Start("https://secure.logmeinrescue.com/Customer/Code.aspx")
        End If
    End Sub
#End Region
    '
    '
#Region "Right-Click SOR Functions"
    ''' <summary>
    ''' Sets the days-in-stock flag from the menu check state before the SOR grid is redrawn, so the
    ''' redraw sees the new value. This handler does not save the flag to the database.
    ''' </summary>
    Private Sub tmsiShowSIDaysExStock_Click(sender As System.Object, e As System.EventArgs) Handles tmsiShowSORDaysInStock.Click
        If mysettings.IsShowDaysInSORStockNull Then mysettings.ShowDaysInSORStock = 0
        If tmsiShowSORDaysInStock.Checked = True Then
            mysettings.ShowDaysInSORStock = 1
        Else
            mysettings.ShowDaysInSORStock = 0
        End If
        DrawSorGrid()
    End Sub
    ''' <summary>
    ''' Opens a help video in the browser; failures are shown, not logged.
    ''' </summary>
    Private Sub ViewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewToolStripMenuItem.Click
        Try
            '
            System.Diagnostics.Process.Start("https://www.youtube.com/watch?v=EQEOImy-TS4")
        Catch ex As Exception
            MessageBox.Show(ex.Message & " fm1-11309 Error on starting help video.  Version:" & My.Application.Info.Version.ToString, ex.ToString, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    '
    '
    Private Sub ViewPurchaseInvoiceDetailsForTheSelectedVehicleToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewToolStripMenuItem1.Click, ViewPurchaseInvoiceDetailsForTheSelectedVehicleToolStripMenuItem.Click
        'Open the purchase invoice for the selected purchase/vehicle.
        If PISource.Count > 0 Then
            Try
                ' The cell must hold a non-empty number. Rows without one are ignored silently.
                If IsNumeric(dgExStock.CurrentRow.Cells("StockNumber").Value.ToString) And dgExStock.CurrentRow.Cells("StockNumber").Value.ToString <> "" Then
                    StockNumber = dgExStock.CurrentRow.Cells("StockNumber").Value
                    EditInStockVehicle(0, False, True, StockNumber, True, False)
                End If
            Catch ex As System.NullReferenceException
                MessageBox.Show("Click on the row to edit.", "No row selected.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Catch ex As Exception
                Cursor = Cursors.Default
                MessageBox.Show(ex.Message, "Error fm1-7640")
                AddLogOnLine(ex.Message & " fm1-8631 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
            End Try
        Else
            MessageBox.Show("There are not vehicle purchase invoices to edit.", "Unable to edit.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
#End Region
    '
    '
#Region "Header Row functions"
    ''' <summary>
    ''' Shows a hand cursor over cells that can be clicked. RowIndex &gt;= 0 leaves out the header
    ''' row, which reports -1.
    ''' </summary>
    Private Sub dgCashbook_CellMouseEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgCashbook.CellMouseEnter
        Dim stoNumb As Integer

        ' Column 4 gets the hand only while one of the three direction filters is checked and the
        ' cell holds a number.
        If radbtnBothInOut.Checked = True Or radbtnIncoming.Checked = True Or radbtnOutgoing.Checked = True Then
            If e.ColumnIndex = 4 And e.RowIndex >= 0 Then
                Try
                    ' A null cell value makes ToString throw, and the Catch then falls back to the
                    ' default cursor.
                    If IsNumeric(dgCashbook.Rows(e.RowIndex).Cells(4).Value.ToString) Then
                        stoNumb = dgCashbook.Rows(e.RowIndex).Cells(4).Value.ToString
                        dgCashbook.Cursor = Cursors.Hand
                    Else
                        dgCashbook.Cursor = Cursors.Default
                        Exit Sub
                    End If
                Catch ex As Exception
                    dgCashbook.Cursor = Cursors.Default
                    Exit Sub
                End Try
            End If
        End If
        ' Column 12 is checked the same way but regardless of the direction filters.
        If e.ColumnIndex = 12 And e.RowIndex >= 0 Then
            Try
                If IsNumeric(dgCashbook.Rows(e.RowIndex).Cells(12).Value.ToString) Then
                    stoNumb = dgCashbook.Rows(e.RowIndex).Cells(12).Value.ToString
                    dgCashbook.Cursor = Cursors.Hand
                Else
                    dgCashbook.Cursor = Cursors.Default
                    Exit Sub
                End If
            Catch ex As Exception
                dgCashbook.Cursor = Cursors.Default
                Exit Sub
            End Try
        End If

        ' Column 0 shows the hand on every data row without checking its value.
        If e.ColumnIndex = 0 And e.RowIndex >= 0 Then dgCashbook.Cursor = Cursors.Hand
    End Sub
    ''' <summary>
    ''' Sets the salesman/lead flag from the menu check, then saves it and redraws the
    ''' purchase-invoice grid.
    ''' </summary>
    Private Sub ShowBuyerLocationToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles tmsiShowBuyerLocationToolStripMenuItem.Click
        'PI List in fm1.  Value is used in stockList function to set whether buyer lead/ salesman also shows.
        If mysettings.IsInStockListShowSalesmanLeadNull Then mysettings.InStockListShowSalesmanLead = 0
        If tmsiShowBuyerLocationToolStripMenuItem.Checked = True Then
            mysettings.InStockListShowSalesmanLead = 1
        Else
            mysettings.InStockListShowSalesmanLead = 0
        End If

        'Write setting to DB.
        Try
            ' Edits to the settings row are committed before the adapter writes it. A failed save
            ' is shown and logged, but the grid is still redrawn.
            mysettings.EndEdit()
            SettingsTableAdapter.Update(mysettings)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error setting Show Saleman/Lead on List", MessageBoxButtons.OK, MessageBoxIcon.Error)
            AddLogOnLine(ex.Message & " fm1-8739 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)

        End Try
        DrawPIGrid()
    End Sub
#End Region
    '
    '
#Region "ShowMots"
    ''' <summary>
    ''' Stores the SOR MoT-expiry flag as 1 or 0 from the menu check, saves it and redraws the SOR
    ''' grid.
    ''' </summary>
    Private Sub ShowMoTExpiryDatesToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles ShowMoTSORExpiryDatesToolStripMenuItem1.Click
        Try
            If mysettings.IsShowSORMOTNull = True Then mysettings.ShowSORMOT = 1
            If ShowMoTSORExpiryDatesToolStripMenuItem1.Checked = True Then
                mysettings.ShowSORMOT = 1
            Else
                mysettings.ShowSORMOT = 0
            End If
            ' Pending binding edits are ended before the update so the changed flag is included in
            ' the save.
            SettingsSource.EndEdit()
            SettingsTableAdapter.Update(mysettings)

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error setting show MoT on SOR grid.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            AddLogOnLine(ex.Message & " fm1-8759 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        Finally
        End Try
        ' The redraw runs even when the save fails, so the grid reflects the in-memory flag.
        DrawSorGrid()
    End Sub
#End Region
    '
    '
#Region "Right-Click Functions on SOR Grid"
    ''' <summary>
    ''' Stores whether makes show on the SOR list as 1 or 0, saves it and redraws the SOR grid even
    ''' when the save fails.
    ''' </summary>
    Private Sub tmsiShowSORMake_Click(sender As System.Object, e As System.EventArgs) Handles tmsiShowSORMake.Click
        If tmsiShowSORMake.Checked = True Then
            mysettings.ShowMakeOnSORList = 1
        Else
            mysettings.ShowMakeOnSORList = 0
        End If
        Try
            SettingsSource.EndEdit()
            SettingsTableAdapter.Update(mysettings)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error setting Show Makes on List", MessageBoxButtons.OK, MessageBoxIcon.Error)
            AddLogOnLine(ex.Message & " fm1-8775 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)

        End Try
        DrawSorGrid()
    End Sub

#End Region
End Class
