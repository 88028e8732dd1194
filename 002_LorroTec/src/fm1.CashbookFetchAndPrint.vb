' Drives the contacts and cashbook parts of the main form: editing the selected contact,
' refreshing the cashbook grid when filters change, exporting a data file and printing the
' cashbook as a report. Most filter handlers pass the same set of control values to DrawCBGrid.
' Fetch first checks the date range, then uses DrawCBGridInOut when a single direction is chosen
' and DrawCBGrid otherwise. The paid/unpaid radio handlers save the current invoice number before
' redrawing and move CBInvoicesSource back to it afterwards. Printing copies the grid's sort
' column, sort order and filter settings into report parameters, and most failures are logged
' through AddLogOnLine rather than passed up to the caller.
Option Strict On
Option Explicit On
Partial Public Class fm1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Serves both the Edit button and the menu item. ContactNumber is shared form state that is
    ''' not declared here, and it is only reassigned when the selected row's cell holds a number.
    ''' </summary>
    Private Sub btnEditContact_Click(sender As System.Object, e As System.EventArgs) Handles btnEditContact.Click, MTAiEditContact2.Click
        Try
            ' Only a False result blocks editing. If the authorisation check throws, the error is
            ' logged and editing goes ahead.
            If Not CheckAuthorisations(mysettings.Dealer_ID) Then Exit Sub
        Catch ex As Exception
            AddLogOnLine(ex.Message & " Error on CheckAuthorisations fm1-11925 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try
        Try
            Dim RowCount As Integer
            Try
                ' Counts only the selected rows. Anything other than exactly one, whether none or
                ' several, shows the prompt and stops.
                RowCount = dgContacts.Rows.GetRowCount(DataGridViewElementStates.Selected)
                If RowCount <> 1 Then
                    MessageBox.Show("Select a Contact row to be edited.", "No row has been highlighted.", MessageBoxButtons.OK, MessageBoxIcon.Question)
                    Exit Sub
                End If
                ' Scrolls the grid so the selected row is the first one displayed before its
                ' contact number is read.
                dgContacts.FirstDisplayedScrollingRowIndex = dgContacts.SelectedRows(0).Index
                ' Both parts of the test are evaluated because And does not short-circuit. If the
                ' cell value is Nothing, ToString throws, and the inner Catch below logs the
                ' error.
                If IsNumeric(dgContacts.CurrentRow.Cells("ContactNumber").Value.ToString) And dgContacts.CurrentRow.Cells("ContactNumber").Value.ToString <> "" Then
                    ContactNumber = CInt(dgContacts.CurrentRow.Cells("ContactNumber").Value)
                    ' Moves the current cell onto column 1 of the selected row so that CurrentRow
                    ' and the selection point at the same row.
                    dgContacts.CurrentCell = dgContacts.SelectedRows(0).Cells(1)
                End If
            Catch ex As Exception
                AddLogOnLine(ex.Message & " Error on edit contact. fm1-12024 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
            End Try

            ' Only a positive contact number opens the editor. A zero or negative value falls
            ' through silently.
            If ContactNumber > 0 Then
                EditContact(ContactNumber)
                Try
                    'Try to put the row that was being edited back to where it was in the grid view.
                    For Each ThisRow As DataGridViewRow In dgContacts.Rows
                        ' Compares as text, so a cell value of 42 matches ContactNumber 42 through
                        ' "42". The loop stops at the first match, so with duplicate numbers the
                        ' first row in grid order is chosen.
                        If ThisRow.Cells("ContactNumber").Value.ToString = ContactNumber.ToString Then
                            dgContacts.CurrentCell = dgContacts.Rows(ThisRow.Index).Cells(1)
                            ThisRow.Selected = True
                            ' After the row is reselected, the last entry in SelectedRows is
                            ' scrolled to the top of the visible area.
                            dgContacts.FirstDisplayedScrollingRowIndex = dgContacts.SelectedRows(dgContacts.SelectedRows.Count - 1).Index
                            Exit For
                        End If
                    Next
                Catch ex As Exception
                    AddLogOnLine(ex.Message & " Error on edit contact. fm1-12035 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
                End Try
            End If
        Catch ex As Exception
            AddLogOnLine(ex.Message & " Error on edit contact. fm1-12045 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Redraws the cashbook on every keystroke in the contact box, using every current filter value
    ''' rather than the contact text alone.
    ''' </summary>
    Private Sub tbContact_TextChanged(sender As Object, e As System.EventArgs) Handles tbContact.TextChanged
        DrawCBGrid(DtTmPkrFrom.Value.Date, DtTmPkrTo.Value.Date, tbStockNumber.Text, combCategory.Text, tbReference.Text, tbDescription.Text, tbContact.Text, radbtnPaid.Checked, radbtnIncoming.Checked, radbtnBothInOut.Checked, radbtnBothPaidUnpaid.Checked, cbExport.Checked, mysettings.GlobalFilter)
    End Sub

    ''' <summary>
    ''' Puts a title on the form that shows the total number of contacts, ignoring any search filter
    ''' currently applied to ContactsSource.
    ''' </summary>
    Private Sub ShowContactsHeaderText()
        Dim ThisFilter As String = ContactsSource.Filter
        Dim cCount As Integer
        ' The order matters: the filter string is saved, removed for the count, then put back. For
        ' example, a filter showing 3 of 120 contacts still gives "Contacts : 120", and the grid
        ' returns to its filtered view.
        ContactsSource.RemoveFilter()
        cCount = ContactsSource.Count
        ContactsSource.Filter = ThisFilter
        ' The NIDealer flag picks the title prefix. The company name is added only when settings
        ' are present.
        If mysettings.NIDealer Then
            If mysettings Is Nothing Then
                Me.Text = "NI Dealer. Motor Traders Assistant, Version " & My.Application.Info.Version.ToString & ". Contacts : " & cCount.ToString
            Else
                Me.Text = "NI Dealer. " & mysettings.CompanyName & " using Motor Traders Assistant, Version " & My.Application.Info.Version.ToString & ". Contacts : " & cCount.ToString
            End If
        Else
            If mysettings Is Nothing Then
                Me.Text = "GB Dealer. Motor Traders Assistant, Version " & My.Application.Info.Version.ToString & ". Contacts : " & cCount.ToString
            Else
                Me.Text = "GB Dealer. " & mysettings.CompanyName & " using Motor Traders Assistant, Version " & My.Application.Info.Version.ToString & ". Contacts : " & cCount.ToString
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes the program's data file to a folder the user picks, so it can be attached to an
    ''' email.
    ''' </summary>
    Private Sub MenuDataFileToAccountant_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuDataFileToAccountant.Click
        Me.Cursor = Cursors.WaitCursor
        Dim ThisFolder As String = SetBackupFolder("Select a folder to save the MTA data file to and then attach the backed-up data file to an email for sending.")
        ' SetBackupFolder returns an empty string when the user cancels. In that case nothing is
        ' written and the cursor is reset before leaving.
        If ThisFolder = "" Then
            MessageBox.Show("No MTA data file was created.", "Operations was cancelled.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        ' Builds the file name by splitting the company name on every invalid file-name character,
        ' plus backslash and colon (a String is a sequence of Char, so Concat adds both), and
        ' joining the pieces with underscores. The pattern adds the weekday name, the day without
        ' a leading zero, a two-digit month, a four-digit year, then "at" with the hour and
        ' minutes separated by a dot.
        ThisFolder &= "\Exported MTA data file for " & String.Join("_", mysettings.CompanyName.Split(IO.Path.GetInvalidFileNameChars().Concat("\:").ToArray())) & " on " & Format(Now, "ddd d-MM-yyyy 'at' h.mm tt") & ".mta3"
        ' The full file path built above is passed to CreateBackUp together with fixed options for
        ' a manual export.
        CreateBackUp(EnumIsProgramClosing.No, IsUpload.No, ThisFolder, False, ShowDoneWindow.No, True)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnClearContactSearchBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearContactSearchBox.Click
        tbSearchContacts.Clear()
    End Sub

    ''' <summary>
    ''' One hover handler is shared by ten controls. The CType cast throws if any of them is not a
    ''' Button.
    ''' </summary>
    Private Sub btnClearContactSearchBox_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClearContactSearchBox.MouseEnter, btnAddContact.MouseEnter, btnEditContact.MouseEnter, btnDeleteContact.MouseEnter, btnEnterInvoice.MouseEnter, btnEditInvoice.MouseEnter, btnDeleteInvoice.MouseEnter, btnPrintCashbook.MouseEnter, btnPrintMultipleInvoice.MouseEnter, btnFetch.MouseEnter
        EnterButton(CType(sender, System.Windows.Forms.Button))
    End Sub

    Private Sub btnClearContactSearchBox_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClearContactSearchBox.MouseLeave, btnAddContact.MouseLeave, btnEditContact.MouseLeave, btnDeleteContact.MouseLeave, btnEnterInvoice.MouseLeave, btnEditInvoice.MouseLeave, btnDeleteInvoice.MouseLeave, btnPrintCashbook.MouseLeave, btnPrintMultipleInvoice.MouseLeave, btnFetch.MouseLeave
        LeaveButton(CType(sender, System.Windows.Forms.Button))
    End Sub

    ''' <summary>
    ''' Does nothing while any other form is open. It passes Nothing as the event args, so Fetch
    ''' will not show the empty-result message.
    ''' </summary>
    Private Sub btnFetch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFetch.Click
        If My.Application.OpenForms.Count > 1 Then Exit Sub
        Fetch(Nothing, sender)
    End Sub

    ''' <summary>
    ''' When e is Nothing, the "no invoices found" message is skipped. Both callers in this form
    ''' pass Nothing.
    ''' </summary>
    Public Sub Fetch(ByVal e As System.EventArgs, ByVal sender As Object)
        Me.Cursor = Cursors.WaitCursor
        ' An invalid range ends the fetch with the grid left as it was.
        If IsValidDateRange(DtTmPkrFrom.Value.Date, DtTmPkrTo.Value.Date) = False Then
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        'Check that the Date range has a date in the future and, if it has, check that the user really wants to do this.
        If Date.Compare(DtTmPkrFrom.Value.Date, Today.Date) > 0 Then 'Date Range is in the future.
            ' Answering No sends focus back to the From picker and cancels the fetch. Answering
            ' Yes continues with the future range.
            If MessageBox.Show("The From date is in the future.  Is this correct?", "Confirmation of future date range required.", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.No Then
                DtTmPkrFrom.Focus()
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
        End If
        Try
            ' The single-direction branch passes RememberedStockNumber instead of the stock number
            ' text box, and reads cbExport through its CheckState.
            If radbtnIncoming.Checked = True Or radbtnOutgoing.Checked = True Then 'we are doing in out in other words not the Both option
                Try
                    DrawCBGridInOut(DtTmPkrFrom.Value.Date, DtTmPkrTo.Value.Date, RememberedStockNumber.ToString, combCategory.Text, tbReference.Text, tbDescription.Text, tbContact.Text, radbtnPaid.Checked, radbtnIncoming.Checked, radbtnBothInOut.Checked, radbtnBothPaidUnpaid.Checked, cbExport.CheckState = CheckState.Checked, mysettings.GlobalFilter)
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Error drawing Cashbook in/out grid.  Error 2915", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    AddLogOnLine(ex.Message & " fm1-9467 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
                End Try
            Else
                Try
                    DrawCBGrid(DtTmPkrFrom.Value.Date, DtTmPkrTo.Value.Date, tbStockNumber.Text, combCategory.Text, tbReference.Text, tbDescription.Text, tbContact.Text, radbtnPaid.Checked, radbtnIncoming.Checked, radbtnBothInOut.Checked, radbtnBothPaidUnpaid.Checked, cbExport.Checked, mysettings.GlobalFilter)
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Error drawing Cashbook grid.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    AddLogOnLine(ex.Message & " Error drawing Cashbook grid. Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
                End Try
            End If
            ' Repaints the form before the row count is checked, so the redrawn grid is visible
            ' behind any message box.
            Me.Refresh()
            Dim AlertMessage As String = String.Empty
            ' Builds the message from the two radio groups. For example, Incoming plus Unpaid
            ' gives "No INCOMING invoices that are UNPAID and match the criteria have been found."
            If dgCashbook.Rows.Count = 0 Then
                If e IsNot Nothing Then
                    If radbtnIncoming.Checked Then
                        AlertMessage = "No INCOMING invoices"
                    ElseIf radbtnOutgoing.Checked Then
                        AlertMessage = "No OUTGOING invoices"
                    ElseIf radbtnBothInOut.Checked Then
                        AlertMessage = "No incoming or outgoing invoices"
                    End If
                    If radbtnPaid.Checked Then
                        AlertMessage = AlertMessage & " that are PAID and match the criteria have been found."
                    ElseIf radbtnUnpaid.Checked Then
                        AlertMessage = AlertMessage & " that are UNPAID and match the criteria have been found."
                    ElseIf radbtnBothPaidUnpaid.Checked Then
                        AlertMessage = AlertMessage & " that match the criteria have been found."
                    End If
                    ' The cursor is reset before the modal message appears, so the user does not
                    ' see a wait cursor while reading it.
                    Me.Cursor = Cursors.Default
                    MessageBox.Show(AlertMessage, "Search result.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error fm1-2986", MessageBoxButtons.OK, MessageBoxIcon.Error)
            AddLogOnLine(ex.Message & " fm1-9510 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        Finally
            ' Runs on every path through the Try, including errors, so the wait cursor set at the
            ' top is always cleared.
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub cbAllInvoices_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbAllInvoices.CheckedChanged
        ' When ticked, every filter checkbox is cleared and the contact, reference, description
        ' and category inputs are emptied.
        If cbAllInvoices.CanFocus Then 'to prevent inadvertent firing of events during form loading if Top 500 was selected last time program was used.
            If cbAllInvoices.Checked Then
                cbCategory.CheckState = CheckState.Unchecked
                cbContact.CheckState = CheckState.Unchecked
                cbDates.CheckState = CheckState.Unchecked
                cbStockNumber.CheckState = CheckState.Unchecked
                cbReference.CheckState = CheckState.Unchecked
                cbDescription.CheckState = CheckState.Unchecked
                cbExport.CheckState = CheckState.Unchecked
                tbContact.Clear()
                tbReference.Clear()
                tbContact.Clear()
                tbDescription.Clear()
                combCategory.Text = String.Empty
            End If
        End If
        ' Focus goes back to the grid whether or not the checkbox was ticked.
        If dgCashbook.CanFocus Then dgCashbook.Focus()
    End Sub

    ''' <summary>
    ''' Hides the grid and its two count labels while a redraw runs, then shows them again when
    ''' passed False.
    ''' </summary>
    Private Sub HideGridandCountLabels(ByVal Hide As Boolean)
        If Hide Then
            dgCashbook.Hide()
            lblInvoiceDispayCount.Visible = False
            lblInvoiceDisplayedText.Visible = False
        Else
            dgCashbook.Show()
            lblInvoiceDispayCount.Visible = True
            lblInvoiceDisplayedText.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' The two guards let the handler run only when the active control's text is "Both", which
    ''' keeps property changes made during form setup from triggering a redraw.
    ''' </summary>
    Public Sub radbtnBothPaidUnpaid_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radbtnBothPaidUnpaid.CheckedChanged
        If Me.ActiveControl Is Nothing Then Exit Sub
        If Me.ActiveControl.Text <> "Both" Then Exit Sub 'this prevents inadvertent firing of event during initialisation
        ' Stays 0 when the grid is empty. Otherwise it holds the invoice number of the current row
        ' so that row can be reselected after the redraw.
        Dim ThisInvoiceNumber As Integer
        If dgCashbook.RowCount > 0 Then
            ' Assumes CBInvoicesSource is bound to a DataView, so that Current is a DataRowView
            ' with an InvoiceNumber column.
            Dim ThisDRV As DataRowView = CType(CBInvoicesSource.Current, DataRowView)
            ThisInvoiceNumber = CInt(ThisDRV.Item("InvoiceNumber"))
        End If
        Try
            ' CheckedChanged fires on the button losing its check as well as the one gaining it.
            ' This test means only the newly checked button redraws.
            If radbtnBothPaidUnpaid.Checked = True Then
                HideGridandCountLabels(True)
                Me.Cursor = Cursors.WaitCursor
                DrawCBGrid(DtTmPkrFrom.Value.Date, DtTmPkrTo.Value.Date, tbStockNumber.Text, combCategory.Text, tbReference.Text, tbDescription.Text, tbContact.Text, radbtnPaid.Checked, radbtnIncoming.Checked, radbtnBothInOut.Checked, radbtnBothPaidUnpaid.Checked, cbExport.Checked, mysettings.GlobalFilter)
                HideGridandCountLabels(False)
                Me.Cursor = Cursors.Default
            End If
        Catch ex As Exception
            ' On failure the grid is shown again and the exception is swallowed without logging.
            HideGridandCountLabels(False)
        End Try
        If dgCashbook.RowCount > 0 Then
            ' Moves the binding source back to the saved invoice. For example, if invoice 1057 was
            ' current before the switch and is still listed, it becomes current again.
            CBInvoicesSource.Position = CBInvoicesSource.Find("InvoiceNumber", ThisInvoiceNumber)
        End If
    End Sub

    ''' <summary>
    ''' Same save, redraw and reselect pattern as the Both handler, but without the active-control
    ''' guard, so it also reacts to checks set by code.
    ''' </summary>
    Private Sub radbtnUnpaid_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radbtnUnpaid.CheckedChanged
        Dim ThisInvoiceNumber As Integer
        If dgCashbook.RowCount > 0 Then
            Dim ThisDRV As DataRowView = CType(CBInvoicesSource.Current, DataRowView)
            ThisInvoiceNumber = CInt(ThisDRV.Item("InvoiceNumber"))
        End If
        Try
            If radbtnUnpaid.Checked = True Then
                HideGridandCountLabels(True)
                Me.Cursor = Cursors.WaitCursor
                DrawCBGrid(DtTmPkrFrom.Value.Date, DtTmPkrTo.Value.Date, tbStockNumber.Text, combCategory.Text, tbReference.Text, tbDescription.Text, tbContact.Text, radbtnPaid.Checked, radbtnIncoming.Checked, radbtnBothInOut.Checked, radbtnBothPaidUnpaid.Checked, cbExport.Checked, mysettings.GlobalFilter)
                HideGridandCountLabels(False)
                Me.Cursor = Cursors.Default
            End If
        Catch ex As Exception
            HideGridandCountLabels(False)
        End Try
        If dgCashbook.RowCount > 0 Then
            CBInvoicesSource.Position = CBInvoicesSource.Find("InvoiceNumber", ThisInvoiceNumber)
        End If

    End Sub

    ''' <summary>
    ''' Same pattern as the Unpaid handler. Here the wait cursor is set before the grid is hidden.
    ''' </summary>
    Private Sub radbtnPaid_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radbtnPaid.CheckedChanged
        Dim ThisInvoiceNumber As Integer
        If dgCashbook.RowCount > 0 Then
            Dim ThisDRV As DataRowView = CType(CBInvoicesSource.Current, DataRowView)
            ThisInvoiceNumber = CInt(ThisDRV.Item("InvoiceNumber"))
        End If
        Try
            If radbtnPaid.Checked = True Then
                Me.Cursor = Cursors.WaitCursor
                HideGridandCountLabels(True)
                DrawCBGrid(DtTmPkrFrom.Value.Date, DtTmPkrTo.Value.Date, tbStockNumber.Text, combCategory.Text, tbReference.Text, tbDescription.Text, tbContact.Text, radbtnPaid.Checked, radbtnIncoming.Checked, radbtnBothInOut.Checked, radbtnBothPaidUnpaid.Checked, cbExport.Checked, mysettings.GlobalFilter)
                HideGridandCountLabels(False)
                Me.Cursor = Cursors.Default
            End If
        Catch ex As Exception
            HideGridandCountLabels(False)
        End Try
        If dgCashbook.RowCount > 0 Then
            CBInvoicesSource.Position = CBInvoicesSource.Find("InvoiceNumber", ThisInvoiceNumber)
        End If
    End Sub

    ''' <summary>
    ''' Picks one of four report files, based on the NIDealer flag and whether a single direction is
    ''' selected. The NI variants are fetched through DownloadReportNI before their path is set.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintCashbook.Click
        Dim ThisReportWindow As fmReport = Nothing
        Dim CRep As CrystalDecisions.CrystalReports.Engine.ReportDocument = Nothing
        Try
            ThisReportWindow = New fmReport
            CRep = New CrystalDecisions.CrystalReports.Engine.ReportDocument
            Me.Cursor = Cursors.WaitCursor
            Dim oSF As CrystalDecisions.CrystalReports.Engine.FieldDefinition
            With ThisReportWindow
                .Text = "Cashbook Report"
                If mysettings.NIDealer Then
                    If radbtnIncoming.Checked Or radbtnOutgoing.Checked Then
                        DownloadReportNI("CashbookInOuta.rpt")
                        CRep.FileName = "rassdk://" & My.Application.Info.DirectoryPath & "\ReportsNI\" & "CashbookInOuta.rpt"
                    Else
                        DownloadReportNI("Cashbooka.rpt")
                        CRep.FileName = "rassdk://" & My.Application.Info.DirectoryPath & "\ReportsNI\" & "Cashbooka.rpt"
                    End If
                Else
                    If radbtnIncoming.Checked Or radbtnOutgoing.Checked Then
                        CRep.FileName = "rassdk://" & My.Application.Info.DirectoryPath & "\Reports\" & "CashbookInOut.rpt"
                    Else
                        CRep.FileName = "rassdk://" & My.Application.Info.DirectoryPath & "\Reports\" & "Cashbook.rpt"
                    End If
                End If
                ' The report is fed the binding source's List, so it receives the rows as
                ' CBInvoicesSource currently holds them.
                Dim ThisListOfCBInvoices As System.Collections.IList = CBInvoicesSource.List
                CRep.SetDataSource(ThisListOfCBInvoices)
                ' These are form-level fields. If the grid is unsorted, SortedColumn is Nothing,
                ' so reading its Name throws, oSF becomes Nothing, and the SortColumn parameter
                ' call then throws and is ignored.
                ThisSortedColumn = dgCashbook.SortedColumn
                ThisSortOrder = dgCashbook.SortOrder
                If mysettings.NIDealer Then
                    ' Only the general (non-direction) report gets its first sort field replaced
                    ' by the grid's sorted column. The in/out reports receive the column name only
                    ' as the SortColumn parameter.
                    If CRep.FileName = "rassdk://" & My.Application.Info.DirectoryPath & "\ReportsNI\" & "Cashbooka.rpt" Then
                        Try
                            oSF = CRep.Database.Tables(0).Fields(ThisSortedColumn.Name)
                        Catch ex As Exception
                            'in case the sorted column name does not exist in this report
                            oSF = Nothing
                        End Try
                        Try
                            CRep.DataDefinition.SortFields(0).Field = oSF
                            CRep.SetParameterValue("SortColumn", oSF.Name)
                        Catch ex As Exception
                            'in case the sorted column name does not exist in this report
                        End Try
                    Else
                        Try
                            oSF = CRep.Database.Tables(0).Fields(ThisSortedColumn.Name)
                        Catch ex As Exception
                            'in case the sorted column name does not exist in this report
                            oSF = Nothing
                        End Try
                        Try
                            CRep.SetParameterValue("SortColumn", oSF.Name)
                        Catch ex As Exception
                        End Try
                    End If
                    ' The grid's direction is copied into the report's first sort field and the
                    ' SortOrder parameter. With no grid sort, neither is set, and only the stored
                    ' ThisSortOrder field becomes Descending.
                    If ThisSortOrder = SortOrder.Ascending Then
                        CRep.DataDefinition.SortFields(0).SortDirection = CrystalDecisions.Shared.SortDirection.AscendingOrder
                        CRep.SetParameterValue("SortOrder", "Ascending")
                    ElseIf ThisSortOrder = SortOrder.Descending Then
                        CRep.DataDefinition.SortFields(0).SortDirection = CrystalDecisions.Shared.SortDirection.DescendingOrder
                        CRep.SetParameterValue("SortOrder", "Descending")
                    Else
                        ThisSortOrder = SortOrder.Descending
                    End If
                Else
                    If CRep.FileName = "rassdk://" & My.Application.Info.DirectoryPath & "\Reports\" & "Cashbook.rpt" Then
                        Try
                            oSF = CRep.Database.Tables(0).Fields(ThisSortedColumn.Name)
                        Catch ex As Exception
                            'in case the sorted column name does not exist in this report
                            oSF = Nothing
                        End Try
                        Try
                            CRep.DataDefinition.SortFields(0).Field = oSF
                            CRep.SetParameterValue("SortColumn", oSF.Name)
                        Catch ex As Exception
                            'in case the sorted column name does not exist in this report
                        End Try
                    Else
                        Try
                            oSF = CRep.Database.Tables(0).Fields(ThisSortedColumn.Name)
                        Catch ex As Exception
                            'in case the sorted column name does not exist in this report
                            oSF = Nothing
                        End Try
                        Try
                            CRep.SetParameterValue("SortColumn", oSF.Name)
                        Catch ex As Exception
                        End Try
                    End If
                    If ThisSortOrder = SortOrder.Ascending Then
                        CRep.DataDefinition.SortFields(0).SortDirection = CrystalDecisions.Shared.SortDirection.AscendingOrder
                        CRep.SetParameterValue("SortOrder", "Ascending")
                    ElseIf ThisSortOrder = SortOrder.Descending Then
                        CRep.DataDefinition.SortFields(0).SortDirection = CrystalDecisions.Shared.SortDirection.DescendingOrder
                        CRep.SetParameterValue("SortOrder", "Descending")
                    Else
                        ThisSortOrder = SortOrder.Descending
                    End If

                End If

                ' RecordCount is the number of grid rows, passed as text.
                CRep.SetParameterValue("RecordCount", dgCashbook.Rows.Count.ToString)
                CRep.SetParameterValue("ShowAllInvoices", cbAllInvoices.Checked)
                CRep.SetParameterValue("ByDates", cbDates.Checked)
                CRep.SetParameterValue("ByStockNumber", cbStockNumber.Checked)
                CRep.SetParameterValue("ByContact", cbContact.Checked)
                CRep.SetParameterValue("ByReference", cbReference.Checked)
                CRep.SetParameterValue("ByCategory", cbCategory.Checked)
                CRep.SetParameterValue("CurrencySymbol", CurrencySymbol)

                ' With the date filter off, a fixed wide range is passed so that the FromDate and
                ' ToDate parameters always have a value.
                If cbDates.Checked = True Then
                    CRep.SetParameterValue("FromDate", DtTmPkrFrom.Value)
                    CRep.SetParameterValue("ToDate", DtTmPkrTo.Value)
                Else
                    CRep.SetParameterValue("FromDate", #1/1/1999#)
                    CRep.SetParameterValue("ToDate", #1/1/2199#)
                End If
                ' StockNumber is "0" unless the box is ticked and the text is numeric. For
                ' example, "12A" gives "0" and "125" gives "125".
                If cbStockNumber.Checked = True Then
                    If tbStockNumber.Text <> String.Empty Then
                        If IsNumeric(tbStockNumber.Text) And tbStockNumber.Text <> "" Then
                            CRep.SetParameterValue("StockNumber", tbStockNumber.Text)
                        Else
                            CRep.SetParameterValue("StockNumber", "0")
                        End If
                    Else
                        CRep.SetParameterValue("StockNumber", "0")
                    End If
                Else
                    CRep.SetParameterValue("StockNumber", "0")
                End If
                ' When a filter is off, a fixed placeholder string is passed so that every text
                ' parameter still receives a value.
                If cbContact.Checked = True Then
                    CRep.SetParameterValue("Contact", tbContact.Text)
                Else
                    CRep.SetParameterValue("Contact", "dummystring")
                End If
                If cbReference.Checked = True Then
                    CRep.SetParameterValue("Reference", tbReference.Text)
                Else
                    CRep.SetParameterValue("Reference", "dummystring")
                End If
                If cbCategory.Checked = True Then
                    CRep.SetParameterValue("Category", combCategory.Text)
                Else
                    CRep.SetParameterValue("Category", "dummystring")
                End If
                ' Each radio group sets its parameter from whichever of its buttons is checked.
                If radbtnBothInOut.Checked Then CRep.SetParameterValue("InOut", "Both")
                If radbtnIncoming.Checked Then CRep.SetParameterValue("InOut", "In")
                If radbtnOutgoing.Checked Then CRep.SetParameterValue("InOut", "Out")
                If radbtnBothPaidUnpaid.Checked Then CRep.SetParameterValue("PaidUnpaid", "Both")
                If radbtnPaid.Checked Then CRep.SetParameterValue("PaidUnpaid", "Paid")
                If radbtnUnpaid.Checked Then CRep.SetParameterValue("PaidUnpaid", "Unpaid")
                ' The report is shown landscape, zoomed, in a fixed-size window. ShowDialog blocks
                ' until the viewer is closed, and only then is the report disposed.
                CRep.PrintOptions.PaperOrientation = CrystalDecisions.Shared.PaperOrientation.Landscape
                .CrystalReportViewer1.ReportSource = CRep
                .CrystalReportViewer1.Zoom(2)
                .Width = 938
                .Height = 745
                .ShowDialog()
                CRep.Dispose()
            End With
        Catch ex As Exception
            ' A missing report engine assembly is detected by the text of the exception message
            ' and reported separately. Any other failure is logged.
            If InStr(ex.Message, "Could not load file or assembly 'CrystalDecisions.CrystalReports.Engine") > 0 Then
                NotifyCrystalReportsNotInstalled(ex.Message, ex.ToString)
            Else
                AddLogOnLine(ex.Message & "Print report failed. fm1-12161. Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
            End If
        Finally
            ' Disposes the report and the viewer window whether the print succeeded or failed,
            ' then restores the cursor.
            If CRep IsNot Nothing Then CRep.Dispose()
            If ThisReportWindow IsNot Nothing Then ThisReportWindow.Dispose()
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub gpbxDates_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gpbxDates.VisibleChanged
        ' Repaints the whole form whenever the date group box is shown or hidden.
        Me.Refresh()
    End Sub

    Private Sub dgCashbook_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgCashbook.Sorted
        ' Reapplies the grid colouring after each user sort, since sorting changes which row sits
        ' at each position.
        ColourCashGrid()
    End Sub

    Private Sub tbStockNumber_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbStockNumber.TextChanged
        ' A lone "0" is cleared from the box. The fetch only runs while the box has focus, so text
        ' set by code does not trigger a fetch.
        If tbStockNumber.Text = "0" Then tbStockNumber.Clear()
        If tbStockNumber.Focused Then
            Fetch(Nothing, sender)
        End If
    End Sub

    Private Sub tbReference_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbReference.TextChanged
        ' Redraws the cashbook on every keystroke in the reference box, using all current filter
        ' values.
        DrawCBGrid(DtTmPkrFrom.Value.Date, DtTmPkrTo.Value.Date, tbStockNumber.Text, combCategory.Text, tbReference.Text, tbDescription.Text, tbContact.Text, radbtnPaid.Checked, radbtnIncoming.Checked, radbtnBothInOut.Checked, radbtnBothPaidUnpaid.Checked, cbExport.Checked, mysettings.GlobalFilter)
    End Sub

    Private Sub dgCashbook_CellMouseLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgCashbook.CellMouseLeave
        ' Puts the grid's cursor back to the default when the mouse leaves a cell.
        If e.ColumnIndex <> 11 Or e.ColumnIndex <> 4 Then
            dgCashbook.Cursor = Cursors.Default
        End If
    End Sub
End Class
