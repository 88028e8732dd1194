' Click handlers for the main form's finance, cashbook, contacts, stock, sale-or-return and
' category menus, context menus and buttons. Most handlers first call CheckAuthorisations with the
' dealer ID and stop if it returns False or throws, logging the throw through AddLogOnLine. They
' then read a key from the relevant grid's current or selected row and pass it to an add, edit or
' delete routine held elsewhere on the form or on fmCategories. After an add or edit, several
' handlers search the grid for the returned key, select that row and scroll it into view, and some
' rebuild the window title with fresh counts. Failures are shown in message boxes, logged with the
' application version, or both.
Option Infer Off
Imports System.Data.SqlClient
Imports System.Net.Mail
Imports System.Windows
Imports System.Windows.Forms.DataFormats
Imports System.ComponentModel
Imports System.Drawing.Printing
Imports System.Drawing
Imports CrystalDecisions.CrystalReports.Engine
Imports ZipForge
Imports Newtonsoft.Json
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource

Partial Public Class fm1
    Inherits System.Windows.Forms.Form

#Region "Finance"
    ''' <summary>
    ''' Deletes the vehicle on the current dgExStock row by its StockNumber cell, then recolours the
    ''' grid and rebuilds the title from the total days in stock.
    ''' </summary>
    Private Sub tsmiDeleteSI_Click(sender As Object, e As EventArgs) Handles DeleteThisSalesInvoiceToolStripMenuItem.Click, tsmiDeleteSI.Click, tsmiDeleteSI2.Click
        Try
            ' An exception from the authorisation check is logged and treated as a refusal, so
            ' nothing is deleted.
            If Not CheckAuthorisations(mysettings.Dealer_ID) Then Exit Sub
        Catch ex As Exception
            AddLogOnLine(ex.Message & " Error on CheckAuthorisations fm1-8335 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
            Exit Sub
        End Try
        'dgExStock
        Try
            ' Testing for an empty grid first matters because CurrentRow is Nothing when there are
            ' no rows, and reading its cells would throw.
            If dgExStock.Rows.Count = 0 Then
                MessageBox.Show("There are no ex-stock items to delete.", "Empty list.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' The stock number must be non-empty and numeric: "125" goes on to deletion, while ""
            ' or "A12" leaves silently with no message.
            If Not dgExStock.CurrentRow.Cells("StockNumber").Value.ToString = String.Empty Then
                If IsNumeric(dgExStock.CurrentRow.Cells("StockNumber").Value.ToString) And (Not dgExStock.CurrentRow.Cells("StockNumber").Value.ToString = "") Then
                    Try
                        ' Errors from the deletion or the recolouring are swallowed by the inner
                        ' Try, so the title below is still refreshed.
                        DeleteExStockVehicle((CType(dgExStock.CurrentRow.Cells("StockNumber").Value.ToString, Integer)))
                        ColourImportsOnExStock()
                    Catch
                        'Continue even with error as the view has not been changed.
                    End Try
                Else
                    Exit Sub
                End If
            Else
                Exit Sub
            End If
            ' The title is only rebuilt when the deletion path was reached; both early exits above
            ' skip it.
            Text = SetExStockTitle(GetTotalDaysInStock())
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error deleting ex-stock vehicle.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            AddLogOnLine(ex.Message & " fm1-6153 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try
    End Sub
    ''' <summary>
    ''' Opens the add-finance-company routine directly, with no authorisation check in this handler.
    ''' </summary>
    Private Sub tsmiAddFinance_Click(sender As Object, e As EventArgs) Handles tsmiContextAddFinance.Click, tsmiAddFinance.Click, tsmiAddFinance2.Click
        AddFinanceCompany()
    End Sub
    Private Sub tsmiEditFinance_Click(sender As Object, e As EventArgs) Handles tsmiContextEditFinance.Click, tsmiEditFinance.Click, tsmiEditFinance2.Click
        Try
            If Not CheckAuthorisations(mysettings.Dealer_ID) Then Exit Sub
        Catch ex As Exception
            AddLogOnLine(ex.Message & " Error on CheckAuthorisations fm1-8376 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
            Exit Sub
        End Try
        ' An empty FinanceSource is reported instead of reading CurrentRow, which would be
        ' Nothing.
        If FinanceSource.Count > 0 Then
            Try
                ' The raw cell Value, not a converted integer, is passed to EditFinanceCompany. A
                ' missing current row or a Nothing cell value raises NullReferenceException, which
                ' is reported as "click on the row" rather than logged.
                If IsNumeric(dgFinance.CurrentRow.Cells("FinanceNumber").Value.ToString) And Not dgFinance.CurrentRow.Cells("FinanceNumber").Value.ToString = "" Then EditFinanceCompany(dgFinance.CurrentRow.Cells("FinanceNumber").Value)
            Catch ex As NullReferenceException
                MessageBox.Show("Click on the row to edit.", "Row not selected.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Error fm1-2271")
                AddLogOnLine(ex.Message & " fm1-6171 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
            End Try
        Else
            MessageBox.Show("There are no finance records to edit.", "Unable to edit.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
    Private Sub tsmiDeleteFinance_Click(sender As Object, e As EventArgs) Handles tsmiContextDeleteFinance.Click, tsmiDeleteFinance.Click, tsmiDeleteFinance2.Click
        Try
            If Not CheckAuthorisations(mysettings.Dealer_ID) Then Exit Sub
        Catch ex As Exception
            AddLogOnLine(ex.Message & " Error on CheckAuthorisations fm1-8403 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
            Exit Sub
        End Try
        If FinanceSource.Count > 0 Then
            ' The wait cursor is restored on every path: the NullReferenceException branch resets
            ' it and exits, and the general branch resets it and then falls through to the reset
            ' after the Try.
            Me.Cursor = Cursors.WaitCursor
            Try
                If IsNumeric(dgFinance.CurrentRow.Cells("FinanceNumber").Value.ToString) And Not dgFinance.CurrentRow.Cells("FinanceNumber").Value.ToString = "" Then DeleteFinanceCompany(dgFinance.CurrentRow.Cells("FinanceNumber").Value)
            Catch ex As NullReferenceException
                MessageBox.Show("Click on the row to delete.", "No row is selected.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Cursor = Cursors.Default
                Exit Sub
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Error fm1-5419")
                AddLogOnLine(ex.Message & " fm1-6190 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
                Me.Cursor = Cursors.Default
            End Try
            Me.Cursor = Cursors.Default
        Else
            MessageBox.Show("There are no finance records to delete.", "Nothing to delete.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
#End Region

#Region "Cashbook"
    ''' <summary>
    ''' Public handler, also wired to btnEditInvoice, that opens the invoice editor for the first
    ''' selected cashbook row. It has no authorisation check.
    ''' </summary>
    Public Sub MTAiEditInvoice_Click(sender As Object, e As EventArgs) Handles MTAiEditInvoice.Click, EditPayHighlightedInvoiceToolStripMenuItem.Click, MTAiEditInvoice2.Click, btnEditInvoice.Click
        If CBInvoicesSource.Count > 0 Then
            ' Focus is given to the grid before the selection is inspected.
            dgCashbook.Focus()
            If dgCashbook.SelectedRows.Count = 0 Then
                MessageBox.Show("A row needs to be selected to continue.", "No row selected.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                ' The InvoiceNumber cell must be non-empty and numeric; otherwise the handler ends
                ' without a message.
                If IsNumeric(dgCashbook.SelectedRows(0).Cells("InvoiceNumber").Value.ToString) And Not dgCashbook.SelectedRows(0).Cells("InvoiceNumber").Value.ToString = "" Then
                    EditInvoice(dgCashbook.SelectedRows(0).Cells("InvoiceNumber").Value)
                    If NewPaymentInvoiceNumber > 0 Then
                        ' if an entry has just been made and the invoice editor opened
                        ' then select the original invoice and make that the selected row
                        ' the returned value from the editor is 0 if no cashbook entry
                        ' that number will be the clicked row's cell value
                        For Each _row As DataGridViewRow In dgCashbook.Rows
                            ' The match is made on the first cell of each row, converted to
                            ' Integer, not on the named InvoiceNumber column, so that column must
                            ' stay in position 0.
                            If CType(_row.Cells(0).Value, Integer) = NewPaymentInvoiceNumber Then
                                _row.Selected = True
                                Exit For
                            End If
                        Next
                        ' Scrolls so the first selected row is the top displayed row after the
                        ' editor returns.
                        dgCashbook.FirstDisplayedScrollingRowIndex = dgCashbook.SelectedRows(0).Index
                    End If
                End If
            End If
        Else
            MessageBox.Show("There are no Cashbook invoices to edit.", "Unable to edit.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
    Private Sub MTAiDeleteInvoice_Click(sender As Object, e As EventArgs) Handles MTAiDeleteInvoice.Click, DeleteHighlightedInvoiceToolStripMenuItem.Click, MTAiDeleteInvoice2.Click
        Try
            If Not CheckAuthorisations(mysettings.Dealer_ID) Then Exit Sub
        Catch ex As Exception
            AddLogOnLine(ex.Message & " Error on CheckAuthorisations fm1-8453 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
            Exit Sub
        End Try
        ' A Nothing CurrentRow is caught here, before any cell is read or focus is moved.
        If dgCashbook.CurrentRow Is Nothing Then
            MessageBox.Show("There are no listed Cashbook invoices to delete.", "Unable to delete.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        dgCashbook.Focus()
        ' InvNumber starts at 0, so an empty or non-numeric InvoiceNumber cell leaves it at 0 and
        ' ConfirmDeleteInvoice still receives 0.
        Dim InvNumber As Integer
        If CBInvoicesSource.Count > 0 Then
            Try
                If IsNumeric(dgCashbook.CurrentRow.Cells("InvoiceNumber").Value.ToString) And Not dgCashbook.CurrentRow.Cells("InvoiceNumber").Value.ToString = "" Then
                    InvNumber = CType(dgCashbook.CurrentRow.Cells("InvoiceNumber").Value, Integer)
                    ' Numeric values below 1, such as "0" or "-3", end the handler without calling
                    ' ConfirmDeleteInvoice.
                    If InvNumber < 1 Then Exit Sub
                End If
                ' Any confirmation and deletion of the invoice are left to ConfirmDeleteInvoice.
                ConfirmDeleteInvoice(InvNumber)
            Catch ex As NullReferenceException
                MessageBox.Show("Click on the row to delete.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Catch ex As Exception
                AddLogOnLine(ex.Message & " fm1-6289 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
            End Try
        Else
            MessageBox.Show("There are no Cashbook invoices to delete.", "Unable to delete.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Starts a new cashbook invoice, optionally tied to a stock number taken from the selected
    ''' cashbook row when the stock-number checkbox is ticked.
    ''' </summary>
    Private Sub MTAiAddInvoice_Click(sender As Object, e As EventArgs) Handles MTAiAddInvoice.Click, CreateANewInvoiceToolStripMenuItem.Click, MTAiAddInvoice2.Click, btnEnterInvoice.Click
        Try
            If Not CheckAuthorisations(mysettings.Dealer_ID) Then Exit Sub
        Catch ex As Exception
            AddLogOnLine(ex.Message & " Error on CheckAuthorisations fm1-8492 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
            Exit Sub
        End Try
        ' Dealer settings are required before any cashbook entry can be started.
        If mysettings Is Nothing Then
            MessageBox.Show("The dealer settings need to be set before entries may be made into the Cashbook.", "Unable to continue without dealer details.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Dim MyStockNumber As Integer
        ' The outer Try/Finally restores the cursor on every exit, including the Exit Sub taken
        ' after the grid refetch below.
        Me.Cursor = Cursors.WaitCursor
        Try
            Try
                If cbStockNumber.Checked Then
                    ' When fmEntryFields is called from here, a stock number will not be set, unless 
                    ' carried in from a dgSorStock or dgExStock click
                    If tbStockNumber.Text = "" Then
                        MyStockNumber = 0
                    Else
                        ' when the stock number check box is checked, the grid may be empty
                        ' if that is not tested for, then the grid is filled and blank eventually
                        Try
                            ' SelectedRows(0) throws an index-out-of-range exception when no row
                            ' is selected; the catch below handles that case.
                            If Not dgCashbook.SelectedRows(0) Is Nothing Then
                                ' The stock number is taken only if the StockNumber cell is
                                ' numeric and non-empty; otherwise MyStockNumber stays 0.
                                If IsNumeric(dgCashbook.SelectedRows(0).Cells("StockNumber").Value.ToString) And Not dgCashbook.SelectedRows(0).Cells("StockNumber").Value.ToString = "" Then MyStockNumber = CType(dgCashbook.SelectedRows(0).Cells("StockNumber").Value, Integer)
                            Else
                                MyStockNumber = 0
                            End If
                        Catch ex As Exception
                            ' The out-of-range case is recognised by its message text. It resets
                            ' both filters to "both", clicks Fetch to reload the grid, and leaves
                            ' without adding an invoice. Other exceptions fall through with
                            ' MyStockNumber still 0.
                            If InStr(ex.Message, "Index was out of range.") > 0 Then
                                radbtnBothInOut.Checked = True
                                radbtnBothPaidUnpaid.Checked = True
                                btnFetch.PerformClick()
                                Exit Sub
                            End If
                        End Try
                    End If
                Else
                    ' when the new record button is clicked stocknumber === 0
                    MyStockNumber = 0
                End If

                ' A positive stock number, e.g. 57, prompts the user. Yes keeps the box checked,
                ' stores 57 in StockNumber and passes it on. No unchecks the box, clears the text
                ' box and passes 0.
                If MyStockNumber > 0 Then
                    If MessageBox.Show("Does this invoice relate to stock number " & MyStockNumber.ToString & "?", "Relates to a stock number?",
                                    MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                        cbStockNumber.CheckState = CheckState.Checked
                        StockNumber = MyStockNumber
                        AddInvoice(String.Empty, MyStockNumber, Nothing)
                    Else
                        cbStockNumber.CheckState = CheckState.Unchecked
                        tbStockNumber.Clear()
                        AddInvoice(String.Empty, 0, Nothing)
                    End If
                Else
                    ' When a stocknumber is available, the checkbox will retain that number to be used should the next cashbook entry relate to it
                    ' When the add a new cashbook entry button is clicked, the previous cashbooke entry is ignored unless the checkbox has a value
                    ' because this call is on a newmentry, it should be set to zero
                    ' and is unlike a call from the grid
                    If cbStockNumber.CheckState = CheckState.Unchecked Then
                        MessageBox.Show("Please remember to enter a stock number if this invoice is related to vehicle record.", "Stock numbers are needed to calculate margins.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                    AddInvoice(String.Empty, 0, Nothing)
                End If
            Catch ex As Exception
                AddLogOnLine(ex.Message & " Error on new contact button clicked.  fm1-8654 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
            End Try
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

#End Region

#Region "Contacts"
    ''' <summary>
    ''' Adds a contact, refreshes the contact count in the title, then selects and scrolls to the
    ''' new contact's row.
    ''' </summary>
    Private Sub MTAiAddContact_Click(sender As Object, e As EventArgs) Handles AddANewCategoryToolStripMenuItem1.Click, MTAiAddContact.Click, MTAiAddContact2.Click, btnAddContact.Click
        Try
            If Not CheckAuthorisations(mysettings.Dealer_ID) Then Exit Sub
        Catch ex As Exception
            AddLogOnLine(ex.Message & " Error on CheckAuthorisations fm1-8560 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
            Exit Sub
        End Try
        Try
            ' AddContact returns the new contact number, and 0 is treated below as nothing added.
            Dim ContactNumber As Integer = AddContact()
            ' The title is rebuilt before the zero check, so the count refreshes even when no
            ' contact was added.
            Text = mysettings.CompanyName & " using Motor Traders Assistant, Version " & My.Application.Info.Version.ToString & ". Contacts : " & dgContacts.Rows.Count.ToString
            If ContactNumber = 0 Then Exit Sub
            For Each _row As DataGridViewRow In dgContacts.Rows
                ' Row and contact number are compared as strings, e.g. "42" = "42", and the first
                ' matching row wins.
                If _row.Cells("ContactNumber").Value.ToString = ContactNumber.ToString Then
                    ' Setting CurrentCell to column 1 moves the grid's current row to the match
                    ' before it is selected and scrolled to the last selected row's index.
                    dgContacts.CurrentCell = dgContacts.Rows(_row.Index).Cells(1)
                    _row.Selected = True
                    dgContacts.FirstDisplayedScrollingRowIndex = dgContacts.SelectedRows(dgContacts.SelectedRows.Count - 1).Index
                    Exit For
                End If
            Next
        Catch ex As Exception
            AddLogOnLine(ex.Message & " Error adding contact.  fm1-8364 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try
    End Sub
    ''' <summary>
    ''' Permanently deletes one contact after confirmation: the typed-dataset row is deleted, the
    ''' change is written through ContactsTableAdapter, and the grid row is removed.
    ''' </summary>
    Private Sub MTAiDeleteContact_Click(sender As Object, e As EventArgs) Handles DeleteTheSelectedCategoryToolStripMenuItem1.Click, MTAiDeleteContact.Click, MTAiDeleteContact2.Click, btnDeleteContact.Click
        Try
            If Not CheckAuthorisations(mysettings.Dealer_ID) Then Exit Sub
        Catch ex As Exception
            AddLogOnLine(ex.Message & " Error on CheckAuthorisations fm1-8592 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
            Exit Sub
        End Try
        If ContactsSource.Count > 0 Then
            ' Exactly one selected row is required; none or several both show the same prompt.
            Dim selectedcount As Integer = dgContacts.Rows.GetRowCount(DataGridViewElementStates.Selected)
            If Not selectedcount = 1 Then
                MessageBox.Show("Select a Contact row to be deleted.", "No row has been highlighted.", MessageBoxButtons.OK, MessageBoxIcon.Question)
            Else
                Dim ContactNumber As Integer
                Try
                    ' The contact number is read from CurrentRow. An empty or non-numeric cell
                    ' leaves ContactNumber at 0, which makes the deletion block below do nothing.
                    If IsNumeric(dgContacts.CurrentRow.Cells("ContactNumber").Value.ToString) And Not dgContacts.CurrentRow.Cells("ContactNumber").Value.ToString = "" Then ContactNumber = CType(dgContacts.CurrentRow.Cells("ContactNumber").Value, Integer)
                Catch ex As Exception
                    ' The error is shown and logged, but execution continues to the next block
                    ' with ContactNumber still 0.
                    MessageBox.Show(ex.Message, "Error deleting contact.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    AddLogOnLine(ex.Message & " fm1-6405 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
                End Try
                Try
                    If ContactNumber > 0 Then
                        ' Looks up the dataset row by its ContactNumber key for the confirmation
                        ' text and the deletion.
                        Dim drv As MTAv3DataSet.ContactsRow = ds.Contacts.FindByContactNumber(ContactNumber)
                        Dim CompanyOrPerson As String
                        ' The confirmation names the person, falling back to CompanyName when Name
                        ' is null or empty.
                        If drv.IsNameNull OrElse drv.Name = "" Then
                            CompanyOrPerson = drv.CompanyName
                        Else
                            CompanyOrPerson = drv.Name
                        End If
                        If MessageBox.Show("Are you sure that you want to PERMANENTLY delete the contact record for " & CompanyOrPerson & "?", "Confirmation of permanent deletion required.", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
                            tbSearchContacts.Focus()
                            Me.Cursor = Cursors.Default
                            Exit Sub
                        End If
                        ' Delete marks the row for removal, and Update on that single row then
                        ' writes the deletion to the database.
                        drv.Delete()
                        If drv.RowState <> DataRowState.Deleted Then drv.AcceptChanges()
                        ContactsSource.EndEdit()
                        ContactsTableAdapter.Update(CType(drv, DataRow))
                        ' The grid's selected row is removed and the title count is rebuilt from
                        ' the remaining rows.
                        dgContacts.Rows.Remove(dgContacts.SelectedRows(0))
                        Text = mysettings.CompanyName & " using Motor Traders Assistant, Version " & My.Application.Info.Version.ToString & ". Contacts : " & dgContacts.Rows.Count.ToString
                        Me.Cursor = Cursors.Default
                    End If
                Catch ex As Exception
                    AddLogOnLine(ex.Message & " Error deleting contact  fm1-8689 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
                End Try
            End If
        Else
            MessageBox.Show("There are no contact records to delete.", "Unable to delete any contacts.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
#End Region

#Region "Stock"
    ''' <summary>
    ''' Adds a vehicle to sale-or-return stock through AddSorToStock, with no authorisation check in
    ''' this handler.
    ''' </summary>
    Private Sub MTAiAddSor_Click(sender As Object, e As EventArgs) Handles MTAiAddSor.Click, AddAVehicleToSorStockToolStripMenuItem1.Click, MTAiAddSor2.Click
        AddSorToStock()
    End Sub
    ''' <summary>
    ''' Asks fmCategories to add a category, which returns its name or Nothing, then selects and
    ''' scrolls to that row in dgCategories. Every path returns an empty string. A name not found in
    ''' the grid makes row Nothing, and the resulting exception is logged.
    ''' </summary>
    Public Function fmAddCategory() As String
        Try
            Dim result As String = fmCategories.AddCategory()
            If result Is Nothing Then Return ""
            Dim row As DataGridViewRow = FindValue(result)
            row.Selected = True
            dgCategories.FirstDisplayedScrollingRowIndex = dgCategories.SelectedRows(0).Index
        Catch ex As Exception
            AddLogOnLine(ex.Message & " Error on adding a category.  fm1-8762. Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
            Return ""
        End Try
        Return ""
    End Function
    ''' <summary>
    ''' Linear, case-sensitive search of dgCategories for the first row whose Category cell equals
    ''' the given name. It returns Nothing when no row matches or when an exception is logged.
    ''' </summary>
    Public Function FindValue(Category As String) As DataGridViewRow
        Try
            For Each _row As DataGridViewRow In dgCategories.Rows
                If _row.Cells("Category").Value.ToString = Category Then
                    Return _row
                End If
            Next
            Return Nothing
        Catch ex As Exception
            AddLogOnLine(ex.Message & " Error on search for category. fm1-8625.  Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Opens fmPI modally in SOR mode, loaded by LoadSORState for the given registration. On
    ''' return, if the registration box is not empty, it looks up the SORVehicles row by the
    ''' registration shown there and saves through SaveSOR.
    ''' </summary>
    Private Sub EditSORVehicle(Reg As String)
        Dim purchaseForm As New fmPI
        Dim sr As MTAv3DataSet.SORVehiclesRow = Nothing
        LoadSORState(purchaseForm, Reg, False)
        purchaseForm.lblStockNumberlbl.Text = "Registration :   "
        purchaseForm.btnRaiseSI.Enabled = True
        purchaseForm.IsPIorSor = fmPI.PIorSor.Sor
        purchaseForm.ShowDialog()
        If Not purchaseForm.tbRegistration.Text = "" Then
            sr = ds.SORVehicles.FindByReg(purchaseForm.tbRegistration.Text)
            ' If no SOR row has that registration, the handler leaves before the grid is redrawn
            ' or the title is rebuilt.
            If sr Is Nothing Then Exit Sub
            SaveSOR(sr, purchaseForm, False)
        End If
        DrawSorGrid()
        ' The title combines the PISource count, SIVTotal to two decimals and the SOR grid row
        ' count. Counts use grouped digits with no decimals, e.g. 1234 becomes "1,234" under a
        ' culture that groups with commas.
        Text = "Motor Traders' Assistant, version " & My.Application.Info.Version.ToString & ". Vehicles in stock: " & FormatNumber(PISource.Count, 0, TriState.False, TriState.False, TriState.True) & ". SIV Total (ex-VAT): " & FormatCurrency(SIVTotal, 2, TriState.True, TriState.False, TriState.True) & ". SOR Vehicles currently in stock: " & FormatNumber(dgSorStock.Rows.Count, 0, TriState.False, TriState.False, TriState.True) & "."
    End Sub
#End Region

#Region "Stock - SOR"
    Private Sub MTAiDeleteSor_Click(sender As Object, e As EventArgs) Handles MTAiDeleteSor.Click, RemoveSelectedVehicleFromSorStockdisposedOfNotSoldToolStripMenuItem.Click, MTAiDeleteSor2.Click
        Try
            If Not CheckAuthorisations(mysettings.Dealer_ID) Then Exit Sub
        Catch ex As Exception
            AddLogOnLine(ex.Message & " Error on CheckAuthorisations fm1-8716 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
            Exit Sub
        End Try
        ' An empty SOR list ends the handler silently.
        If SorSource.Count = 0 Then Exit Sub
        ' The registration in the current row's Reg cell is the key handed to DeleteSor.
        Dim sorreg As String = dgSorStock.CurrentRow.Cells("Reg").Value.ToString
        DeleteSor(sorreg)
    End Sub
#End Region

#Region "Stock - Categories"
    Private Sub MTAiEditCategory_Click(sender As Object, e As EventArgs) Handles MTAiEditCategory.Click, EditTheSelectedCategoryToolStripMenuItem.Click, MTAiEditCategory2.Click
        Try
            If Not CheckAuthorisations(mysettings.Dealer_ID) Then Exit Sub
        Catch ex As Exception
            AddLogOnLine(ex.Message & " Error on CheckAuthorisations fm1-8753 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
            Exit Sub
        End Try
        If dgCategories.SelectedRows.Count = 0 Then
            MessageBox.Show("Highlight the row to be edited.", "No row selected", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' Cells 0 to 3 of the selected row are read as category, rate, active and on-web, in the
        ' column order DrawCategoriesGrid sets.
        Dim active As String = dgCategories.SelectedRows(0).Cells.Item(2).Value.ToString
        Dim activebool As Boolean
        ' The cell text must be exactly "True" or "False", as Boolean.ToString gives; anything
        ' else, such as an empty cell, ends the handler without a message.
        Select Case active
            Case "True"
                activebool = True
            Case "False"
                activebool = False
            Case Else
                Exit Sub
        End Select
        Dim onweb As String = dgCategories.SelectedRows(0).Cells.Item(3).Value.ToString
        Dim onwebbool As Boolean
        ' Same rule for the on-web flag: values other than "True" or "False" leave the category
        ' unedited.
        Select Case onweb
            Case "True"
                onwebbool = True
            Case "False"
                onwebbool = False
            Case Else
                Exit Sub
        End Select
        ' An empty or non-numeric rate is passed as 0.
        fmCategories.EditCategory(dgCategories.SelectedRows(0).Cells.Item(0).Value.ToString, If(IsNumeric(dgCategories.SelectedRows(0).Cells.Item(1).Value), CType(dgCategories.SelectedRows(0).Cells.Item(1).Value, Double), 0), activebool, onwebbool)
    End Sub
    ''' <summary>
    ''' Passes the category name from the first cell of the selected row to
    ''' fmCategories.DeleteCategory, after the usual authorisation check.
    ''' </summary>
    Private Sub MTAiDeleteCategory_Click(sender As Object, e As EventArgs) Handles MTAiDeleteCategory.Click, DeleteTheSelectedCategoryToolStripMenuItem.Click, MTAiDeleteCategory2.Click
        Try
            If Not CheckAuthorisations(mysettings.Dealer_ID) Then Exit Sub
        Catch ex As Exception
            AddLogOnLine(ex.Message & " Error on CheckAuthorisations fm1-8791 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
            Exit Sub
        End Try
        ' Without a highlighted row there is no name to pass, so the user is prompted and nothing
        ' is deleted.
        If dgCategories.SelectedRows.Count = 0 Then
            MessageBox.Show("Highlight the row to be deleted.", "No row selected", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Dim s As String = dgCategories.SelectedRows(0).Cells.Item(0).Value.ToString
        fmCategories.DeleteCategory(s)
    End Sub
#End Region

End Class
