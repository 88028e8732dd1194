' Lets the user find, add, edit, delete, print and pick contacts from the Contacts table in ds,
' shown in the dgContacts2 grid and filtered by the text in tbSearch. Every change to the data
' ends by calling SearchContactsOnContactsfm, which rebuilds the grid's columns, refills its rows
' from ds.Contacts and updates the window title. Grid rows are read back through the
' "ContactNumber" cell, so the row layout written by the search and the column names set by
' fm1.SetUpContactsGrid must agree. The select button stores the chosen row in ContactRow and
' ContactID for the caller to read after the dialog closes. Printing passes the whole dataset to a
' Crystal report, along with the grid's row count, search text and sort order.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.ComponentModel

Public Class fmContacts
    ''' <summary>
    ''' Set by the select button from the grid's current row. It is Nothing when that number has no
    ''' row in ds.Contacts, and unchanged when the grid is empty, so a caller must test it as well
    ''' as the dialog result.
    ''' </summary>
    Public ContactRow As MTAv3DataSet.ContactsRow
    ''' <summary>
    ''' Set from the same grid cell as ContactRow, even when the lookup of that number finds no row.
    ''' </summary>
    Public ContactID As Integer
    Public NameStringToFind As String
    Public AddressLine1 As String
    Public PINumber As Integer

    ''' <summary>
    ''' The value returned by fm1.AddContact is used as the new contact's number, and 0 ends the
    ''' handler. For a positive number the handler rebuilds the grid and fills the search box with
    ''' the contact's name. It then reruns the search and makes the new row the current cell. Each
    ''' step has its own Try, so a failure is logged and the later steps still run.
    ''' </summary>
    Public Sub btnAddContact_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddContact.Click, AddANewContactToolStripMenuItem.Click
        Dim clickedActionOK As Integer

        Dim newContactRow As MTAv3DataSet.ContactsRow = Nothing

        Try
            clickedActionOK = fm1.AddContact()
            If clickedActionOK = 0 Then Exit Sub

        Catch ex As Exception
            AddLogOnLine(ex.Message & " error on contact number in add contact.  fmContacts-18 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try

        ' Only a positive number reaches the lookup. For a negative one, newContactRow stays
        ' Nothing.
        Try
            If clickedActionOK > 0 Then
                'A contact was added!
                newContactRow = ds.Contacts.FindByContactNumber(clickedActionOK)
                If newContactRow Is Nothing Then
                    MessageBox.Show("Contact not found.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    AddLogOnLine("User informed Contact not found.", "fmContacts-20", LogCode.CodeError, 0)
                End If
                Cursor = Cursors.Default
            Else
                'Nothing was clicked on.
            End If
        Catch ex As Exception
            AddLogOnLine(ex.Message & " error on contact number in add contact.  fmContacts-33 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try

        Try
            fm1.SetUpContactsGrid(dgContacts2)
        Catch ex As Exception
            AddLogOnLine(ex.Message & " error on setupcontactsgrid in add contact.  fmContacts-34 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try
        Try
            ' When no row was found, reading CompanyName throws. The Catch logs it and the search
            ' box keeps its old text.
            If newContactRow.CompanyName = "" Then
                ' Assigning new text fires txtbxSearch_TextChanged, which already runs a search.
                ' The explicit search below runs it again even when the text did not change.
                tbSearch.Text = newContactRow.Name
            Else
                tbSearch.Text = newContactRow.CompanyName
            End If

        Catch ex As Exception
            AddLogOnLine(ex.Message & " error on setupcontactsgrid in add contact.  fmContacts-53 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try

        Try
            SearchContactsOnContactsfm(tbSearch.Text, dgContacts2)
        Catch ex As Exception
            AddLogOnLine(ex.Message & " error on searchcontactsoncontactsfm in add contact.  fmContacts-49 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try

        'This bit is to highlight a new contact on the grid.
        Try
            Dim rowitem As Integer
            ' Stops at the first row whose number matches. If the filtered grid does not show the
            ' new contact, the current cell stays where it was.
            For rowitem = 0 To dgContacts2.Rows.Count - 1
                If CInt(dgContacts2.Rows(rowitem).Cells("ContactNumber").Value) = clickedActionOK Then
                    dgContacts2.CurrentCell = dgContacts2.Rows(rowitem).Cells("ContactNumber")
                    Exit Sub
                End If
            Next
        Catch ex As Exception
            AddLogOnLine(ex.Message & " error on add contact fmContacts-63 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try

    End Sub
    ''' <summary>
    ''' Reads the contact number from the grid's current row and opens it in EditContact. A Cancel
    ''' ends the handler with the grid untouched. Otherwise the grid is refiltered with the same
    ''' search text and the edited contact is selected again. A failure while reading the cells
    ''' exits without any message.
    ''' </summary>
    Private Sub btnEditContact_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditContact.Click, EditTheSelectedContactToolStripMenuItem.Click
        Dim SelectedRowCurrentCell As Integer
        Dim ContactNumber As Integer
        If dgContacts2.CurrentCell Is Nothing Then Exit Sub


        Try
            If IsNumeric(dgContacts2.CurrentCell.OwningRow.Index.ToString) And dgContacts2.CurrentCell.OwningRow.Index.ToString <> "" Then
                SelectedRowCurrentCell = dgContacts2.CurrentCell.OwningRow.Index
            Else
                Exit Sub
            End If
        Catch
            Exit Sub
        End Try

        Try
            If IsNumeric(dgContacts2.CurrentRow.Cells("ContactNumber").Value.ToString) And dgContacts2.CurrentRow.Cells("ContactNumber").Value.ToString <> "" Then
                ContactNumber = CInt(dgContacts2.CurrentRow.Cells("ContactNumber").Value)
            Else
                Exit Sub
            End If
        Catch
            Exit Sub
        End Try

        ' A number of 0 or less skips the edit, but the grid is still refreshed below.
        If ContactNumber > 0 Then
            If EditContact(ContactNumber) = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If
        End If

        Try
            SearchContactsOnContactsfm(tbSearch.Text, dgContacts2)
        Catch ex As Exception
            AddLogOnLine(ex.Message & " Error on edit contact.  fmContacts-68 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try

        Try
            GoToContactOnGrid(ContactNumber)
        Catch ex As Exception
            AddLogOnLine(ex.Message & " Error on edit contact.  fmContacts-99 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try

        Me.Refresh()
        tbSearch.Focus()
    End Sub
    ''' <summary>
    ''' Scans the rows in order and skips any whose ContactNumber cell is not numeric. The first
    ''' match becomes the current row, and if nothing matches the selection is left unchanged.
    ''' </summary>
    Private Sub GoToContactOnGrid(ByVal ContactNumber As Integer)
        Dim rowitem As Integer
        For rowitem = 0 To dgContacts2.RowCount - 1
            If IsNumeric(dgContacts2.Rows(rowitem).Cells("ContactNumber").Value.ToString) And dgContacts2.Rows(rowitem).Cells("ContactNumber").Value.ToString <> "" Then
                If CInt(dgContacts2.Rows(rowitem).Cells("ContactNumber").Value) = ContactNumber Then
                    ' Rows are filled by column index in SearchContactsOnContactsfm, so index 2 is
                    ' the column that received CompanyName.
                    dgContacts2.CurrentCell = dgContacts2.Rows(rowitem).Cells(2)
                    Exit For
                End If
            End If
        Next rowitem
    End Sub
    ''' <summary>
    ''' Needs at least one selected grid row and a non-empty ContactsSource. It reads the number
    ''' from the current row, and DeleteContact then asks for confirmation and removes the contact.
    ''' </summary>
    Private Sub btnDeleteContact_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteContact.Click, DeleteTheSelectedContactToolStripMenuItem.Click
        Dim ContactNumber As Integer
        If dgContacts2.SelectedRows.Count = 0 Then
            MessageBox.Show("A contact needs to be selected in order to continue.", "No contact selected.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        If ContactsSource.Count > 0 Then
            Try
                If IsNumeric(dgContacts2.CurrentRow.Cells("ContactNumber").Value.ToString) And dgContacts2.CurrentRow.Cells("ContactNumber").Value.ToString <> "" Then
                    ContactNumber = CInt(dgContacts2.CurrentRow.Cells("ContactNumber").Value)
                Else
                    ContactNumber = 0
                End If

            Catch ex As Exception
                MessageBox.Show(ex.Message, "Error deleting contact.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                AddLogOnLine(ex.Message & " fmContacts=204 Version:" & My.Application.Info.Version.ToString, "", LogCode.CodeError, 0)
            End Try

            If ContactNumber > 0 Then
                DeleteContact(ContactNumber)
                ' The count is taken after DeleteContact returns. If the user declined, it is the
                ' unchanged row count.
                Me.Text = "Contacts List - All records displayed (" & dgContacts2.Rows.Count.ToString & ")"
            End If
        Else
            MessageBox.Show("There are no contact records to delete.", "Unable to delete any contacts.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub
    ''' <summary>
    ''' On success this handler sets ContactRow and ContactID and assigns no DialogResult itself.
    ''' Every failure path sets DialogResult to OK, which closes the modal form with ContactRow
    ''' either Nothing or unchanged.
    ''' </summary>
    Private Sub btnSaveContacts_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSelectContact.Click
        'This is the "Finished / Select Contact" button.
        'To be successful, a contact needs to be selected on the contacts grid.

        If dgContacts2.Rows.Count = 0 Then
            MessageBox.Show("No contact selected.", "Contact not found.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.DialogResult = DialogResult.OK
            Exit Sub
        Else
            Try
                If IsNumeric(dgContacts2.CurrentRow.Cells("ContactNumber").Value.ToString) And dgContacts2.CurrentRow.Cells("ContactNumber").Value.ToString <> "" Then
                    ' The typed table's FindByContactNumber looks the number up by primary key and
                    ' returns Nothing when no row has it.
                    Me.ContactRow = ds.Contacts.FindByContactNumber(CInt(dgContacts2.CurrentRow.Cells("ContactNumber").Value))
                    Me.ContactID = CInt(dgContacts2.CurrentRow.Cells("ContactNumber").Value)
                    If Me.ContactRow Is Nothing Then
                        Me.DialogResult = DialogResult.OK
                        Exit Sub
                    End If
                Else
                    Me.DialogResult = DialogResult.OK
                    Exit Sub
                End If
            Catch ex As Exception
                Me.DialogResult = DialogResult.OK

            End Try
        End If
    End Sub
    ''' <summary>
    ''' Clear fires TextChanged, which runs a search with empty text; the explicit call then fills
    ''' the grid with every contact again.
    ''' </summary>
    Private Sub btnShowAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowAll.Click
        tbSearch.Clear()
        SearchContactsOnContactsfm("", dgContacts2)
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Discards any pending edits on the three binding sources before the form returns Cancel.
        ContactsSource.CancelEdit()
        SorSource.CancelEdit()
        PISource.CancelEdit()
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
    ''' <summary>
    ''' Sorts the grid if it has no sort yet and loads one of two report files depending on
    ''' mysettings.NIDealer. It binds ds and sets the ContactCount and searchPhrase parameters. The
    ''' grid's sort column and direction are copied onto the report's first sort field. The viewer
    ''' is shown modally, and the Finally disposes the report and the form on every exit, including
    ''' the Exit Sub paths.
    ''' </summary>
    Public Sub btnPrintContactList_Click(sender As Object, e As EventArgs) Handles btnPrintContactList.Click
        Dim crReportDocument As ReportDocument
        Dim frmReport As fmReport
        Dim crSortField As CrystalDecisions.CrystalReports.Engine.FieldDefinition

        ' Sorting on the first displayed column gives SortedColumn a value, since the report's
        ' sort field is taken from it below.
        If dgContacts2.SortedColumn Is Nothing Then
            dgContacts2.Sort(dgContacts2.Columns.GetFirstColumn(DataGridViewElementStates.Displayed), ListSortDirection.Ascending)
        End If
        Try
            frmReport = New fmReport
            crReportDocument = New ReportDocument
            frmReport.Cursor = Cursors.WaitCursor
            Try
                With frmReport
                    'download report if NI
                    If mysettings.NIDealer Then
                        DownloadReportNI("contacts804a.rpt")
                        crReportDocument.FileName = My.Application.Info.DirectoryPath & "/ReportsNI/contacts804a.rpt"
                    Else
                        crReportDocument.FileName = My.Application.Info.DirectoryPath & "/reports/contacts804.rpt"
                    End If

                    ' The report's data comes from the dataset, not the grid's rows. The grid
                    ' contributes only the count, the search text and the sort.
                    crReportDocument.SetDataSource(ds)

                    ' Formats the count with no decimals and with digit grouping. For example,
                    ' 1234 rows become "1,234" in an English culture.
                    crReportDocument.SetParameterValue("ContactCount", FormatNumber(dgContacts2.Rows.Count, 0, TriState.True, TriState.False, TriState.True))
                    crReportDocument.SetParameterValue("searchPhrase", tbSearch.Text)
                    .CrystalReportViewer1.ReportSource = crReportDocument
                    .CrystalReportViewer1.Zoom(2)
                    .Text = "Contacts List"

                    'Sort the report grid.
                    Try
                        ' The report field is found by the grid column's Name. If the report table
                        ' has no field of that name this throws, and the user is told to pick a
                        ' column.
                        crSortField = crReportDocument.Database.Tables(0).Fields(dgContacts2.SortedColumn.Name)
                        crReportDocument.SetParameterValue("SortName", dgContacts2.SortedColumn.Name)
                        crReportDocument.DataDefinition.SortFields(0).Field = crSortField
                    Catch VBException As Exception
                        MessageBox.Show("The column to sort on needs to be selected." & vbCrLf & vbCrLf & "The column to sort can be selected by clicking on the column header on the contacts table.", "No sort column selected.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End Try

                    Try
                        ' Maps the grid's sort order onto the report's first sort field and passes
                        ' its name as the SortOrder parameter. Any other order becomes
                        ' NoSortOrder.
                        If dgContacts2.SortOrder = SortOrder.Ascending Then
                            crReportDocument.DataDefinition.SortFields(0).SortDirection = SortDirection.AscendingOrder
                            crReportDocument.SetParameterValue("SortOrder", SortDirection.AscendingOrder.ToString)
                        ElseIf dgContacts2.SortOrder = SortOrder.Descending Then
                            crReportDocument.DataDefinition.SortFields(0).SortDirection = SortDirection.DescendingOrder
                            crReportDocument.SetParameterValue("SortOrder", SortDirection.DescendingOrder.ToString)
                        Else
                            crReportDocument.DataDefinition.SortFields(0).SortDirection = SortDirection.NoSortOrder
                            crReportDocument.SetParameterValue("SortOrder", SortDirection.NoSortOrder.ToString)
                        End If
                    Catch VBException As Exception
                        MessageBox.Show("The column to sort on needs to be selected." & vbCrLf & vbCrLf & "The column to sort can be selected by clicking on the column header on the contacts table.", "No sort column selected.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End Try

                    .Width = 938
                    .Height = 745
                    ' Blocks until the user closes the viewer. Disposal happens only after that.
                    .ShowDialog()
                    crReportDocument.Dispose()
                End With
            Catch ex As Exception
                ' A missing Crystal Reports engine is recognised by the text of the load error. It
                ' is reported through NotifyCrystalReportsNotInstalled, and any other error is
                ' logged.
                If InStr(ex.Message, "Could not load file or assembly 'CrystalDecisions.CrystalReports.Engine") > 0 Then
                    NotifyCrystalReportsNotInstalled(ex.Message, "")
                Else
                    AddLogOnLine(ex.Message & "Print report failed. fmContacts-614. Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
                End If
            Finally
                frmReport.Cursor = Cursors.Default
                crReportDocument.Dispose()
                frmReport.Dispose()
            End Try
        Catch ex As Exception
            If InStr(ex.Message, "Could not load file or assembly 'CrystalDecisions.CrystalReports.Engine") > 0 Then
                NotifyCrystalReportsNotInstalled(ex.Message, "")
            Else
                AddLogOnLine(ex.Message & " Error printing contacts list. m1-2870 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Copies the contact's fields into a new fmContact dialog. On OK it writes the text boxes back
    ''' to the same row and saves that row to the database through the table adapter. It returns
    ''' Cancel only when the dialog is cancelled. A failed save is logged and still returns OK.
    ''' </summary>
    Private Function EditContact(ByVal ContactNumber As Integer) As DialogResult
        'Open a "Contact" form to allow it to be edited.
        Dim frm As New fmContact
        frm.ContactNumber = ContactNumber
        ' The number must exist in ds.Contacts. Otherwise ContactsRow is Nothing, and the first
        ' field read below throws out of this function.
        Dim ContactsRow As MTAv3DataSet.ContactsRow = ds.Contacts.FindByContactNumber(ContactNumber)
        With frm
            .tbAddress.Text = ContactsRow.Address
            .tbComments.Text = ContactsRow.Comments
            .tbCompanyName.Text = ContactsRow.CompanyName
            .tbEmail.Text = ContactsRow.Email
            .tbFax.Text = ContactsRow.Fax
            .tbMobile.Text = ContactsRow.Mobile
            .tbContact.Text = ContactsRow.Name
            .tbSupplierVATReg.Text = ContactsRow.SupplierVATReg
            .tbTelephone.Text = ContactsRow.Telephone
            .tbURL.Text = ContactsRow.URL
            .tbPostCode.Text = ContactsRow.PostCode
        End With
        If frm.ShowDialog() = DialogResult.Cancel Then
            frm.Dispose()
            Return DialogResult.Cancel
        End If
        With ContactsRow
            ' Line breaks in the address become comma separators. For example, "12 High St"
            ' followed by a new line and "Town" is stored as "12 High St, Town".
            .Address = Replace(frm.tbAddress.Text, vbCrLf, ", ")
            .Comments = frm.tbComments.Text
            .CompanyName = frm.tbCompanyName.Text
            .Email = frm.tbEmail.Text
            .Fax = frm.tbFax.Text
            .Mobile = frm.tbMobile.Text
            .Name = frm.tbContact.Text
            .SupplierVATReg = frm.tbSupplierVATReg.Text
            .Telephone = frm.tbTelephone.Text
            .URL = frm.tbURL.Text
            ' Clears Address1 to Address5 so that the single Address field is the only address the
            ' row holds.
            .SetAddress1Null()
            .SetAddress2Null()
            .SetAddress3Null()
            .SetAddress4Null()
            .SetAddress5Null()
            .SetPostCodeNull()
            .PostCode = frm.tbPostCode.Text
        End With
        frm.Dispose()
        Try
            ' Commits any pending edit on the binding source before Update writes the row's
            ' changes to the database.
            ContactsSource.EndEdit()
            m1.ContactsTableAdapter.Update(ContactsRow)
        Catch ex As Exception
            AddLogOnLine(ex.Message & " Error on Edit Contact. fmContacts-280 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
            Return DialogResult.OK
        End Try
        Return DialogResult.OK
    End Function

    ''' <summary>
    ''' Empties the grid and rebuilds dgContacts2's columns. Every row of ds.Contacts is then tested
    ''' against the search text, and each match is added to dg. Last, the window title is set from
    ''' the number of results.
    ''' </summary>
    Public Sub SearchContactsOnContactsfm(ByVal SearchString As String, ByVal dg As DataGridView)
        Dim SearchStr As String = ""
        ' Both the search text and each field are lowercased, so matching ignores case. For
        ' example, "smi" matches "Smith". An empty search matches every row, because InStr returns
        ' 1 when the text sought is empty.
        SearchStr = LCase(SearchString) 'All search strings converted to lower case.
        dg.Rows.Clear()

        Try
            'Load the contacts datagrid.
            'This is used also by the create VAT invoices routine to re-load the contacts db.
            If ContactsSource Is Nothing Then
                Exit Sub
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error with Contacts Grid", MessageBoxButtons.OK, MessageBoxIcon.Error)
            AddLogOnLine(ex.Message & " contacts-336 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try

        Try 'This will completely reload the contacts grid with the columns in the right order and names.
            ' Rebuilds the columns of dgContacts2 itself, whichever grid was passed as dg.
            fm1.SetUpContactsGrid(dgContacts2)
        Catch ex As Exception
            AddLogOnLine(ex.Message & " Error in setupContactsGrid for dgContacts2.  fmContacts-414  Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
            MessageBox.Show(ex.Message, "debug fmContacts-414")

        End Try

        Try

            ' A null text field reads as an empty string, so LCase reads every field without
            ' writing to the row.
            For Each row As MTAv3DataSet.ContactsRow In ds.Contacts

                ' A row matches when the text appears anywhere in any of these ten fields. Or
                ' evaluates all ten InStr calls even after one has matched.
                If InStr(LCase(row.Address), SearchStr) > 0 Or _
                        InStr(LCase(row.Comments), SearchStr) > 0 Or _
                        InStr(LCase(row.CompanyName), SearchStr) > 0 Or _
                        InStr(LCase(row.Email), SearchStr) > 0 Or _
                        InStr(LCase(row.Fax), SearchStr) > 0 Or _
                        InStr(LCase(row.Mobile), SearchStr) > 0 Or _
                        InStr(LCase(row.Name), SearchStr) > 0 Or _
                        InStr(LCase(row.Telephone), SearchStr) > 0 Or _
                        InStr(LCase(row.SupplierVATReg), SearchStr) > 0 Or _
                        InStr(LCase(row.URL), SearchStr) > 0 Then

                    ' Values fill columns by position, so ContactNumber, Name, CompanyName and the
                    ' rest land in the grid's first eight columns in this order.
                    dg.Rows.Add(New Object() {row.ContactNumber, row.Name, row.CompanyName, row.Address, row.Telephone, row.Mobile, row.Email, row.SupplierVATReg})
                End If
            Next
        Catch ex As Exception
            ' Reading a field of a row marked deleted throws, and this is recognised by the
            ' exception's text. The user is told, and the title is not updated.
            If InStr(ex.Message, "Deleted row information cannot be accessed through the row") > 0 Then
                MessageBox.Show("It appears that the contact seached for has been already deleted.", "Contact not found in search.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            AddLogOnLine(ex.Message & " Error looking up contact in contacts2.  fmContacts-406.  Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try

        Try
            ' The title tests tbSearch.Text rather than SearchString. With an empty search box it
            ' shows the table's total row count; otherwise it shows the grid's count, for example
            ' "found 3 entries".
            If tbSearch.Text = "" Then
                Me.Text = "Contacts List - All records displayed (" & ds.Contacts.Rows.Count.ToString & ")"
            Else
                If dg.Rows.Count > 1 Then
                    Me.Text = "Search of Contacts for """ & SearchString & """ found " & dg.Rows.Count.ToString & " entries."
                ElseIf dg.Rows.Count = 1 Then
                    Me.Text = "Search of Contacts for """ & SearchString & """ found one record only."
                ElseIf dg.Rows.Count = 0 Then
                    Me.Text = "No records found to match """ & SearchString & """"
                End If
            End If
        Catch ex As Exception
            AddLogOnLine(ex.Message & " Error on search contacts on contacts2.  fmContacts-421.  Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try

    End Sub
    ''' <summary>
    ''' Finds the row by number and asks for confirmation, naming the contact by company or else by
    ''' person. It deletes the record from the database with a SQL DELETE. It then removes the row
    ''' from ds.Contacts and the selected row from the grid. The Finally resets the cursor and focus
    ''' on every path.
    ''' </summary>
    Private Sub DeleteContact(ByVal ContactNumber As Integer)
        'Deletes contact record in memory and on MS Access db.
        If dgContacts2.Rows.Count = 0 Then
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        Try

            Dim ContactsRow As MTAv3DataSet.ContactsRow = Nothing
            Dim ContactName As String = String.Empty
            ContactsRow = ds.Contacts.FindByContactNumber(ContactNumber)
            If ContactsRow Is Nothing Then
                tbSearch.Focus()
                Me.Cursor = Cursors.Default
                Exit Sub
            Else
                ' A non-empty CompanyName replaces whatever was set here, and otherwise Name is
                ' used.
                If ContactsRow.IsNameNull Then
                    ContactName = ContactsRow.CompanyName
                End If
                ' CompanyName is read without a null check, since a null text field reads as an
                ' empty string. The company name is shown in preference to the person's name.
                If ContactsRow.CompanyName <> String.Empty Then
                    ContactName = ContactsRow.CompanyName
                Else
                    ContactName = ContactsRow.Name
                End If
                If MessageBox.Show("Are you sure that you want to PERMANENTLY delete the contact record for " & ContactName & "?", "Confirmation of permanent deletion required.", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                    tbSearch.Focus()
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If
            End If
            Try
                Me.Cursor = Cursors.WaitCursor
                ' The database row is deleted first. RemoveContactsRow then takes the row out of
                ' the in-memory table entirely, so no later adapter Update sends a delete for it.
                CreateOleDbCommand("DELETE FROM Contacts WHERE ContactNumber = " & ContactNumber.ToString, ConnectionString)
                ds.Contacts.RemoveContactsRow(ContactsRow)

                ' Removes the first selected grid row and assumes it is the contact just deleted.
                ' The caller has already checked that a row is selected.
                dgContacts2.Rows.Remove(dgContacts2.SelectedRows(0))
                Me.Cursor = Me.DefaultCursor
            Catch ex As System.Data.DBConcurrencyException
                ErrorDetectedRestartMTA(ex.Message & " fmContacts-208 + Version:" & My.Application.Info.Version.ToString & vbCrLf & ex.ToString, forceRestart.restart)
            End Try

        Catch ex As Exception
            ErrorDetectedRestartMTA(ex.Message & " fmContacts-208 + Version:" & My.Application.Info.Version.ToString & vbCrLf & ex.ToString, forceRestart.norestart)
        Finally
            Me.Cursor = Cursors.Default
            tbSearch.Focus()
        End Try
    End Sub
    ''' <summary>
    ''' Pressing Enter in the grid acts like the select button. SuppressKeyPress stops the grid's
    ''' usual move down to the next row.
    ''' </summary>
    Private Sub dgContacts_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgContacts2.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnSelectContact.PerformClick()
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub dgContacts_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgContacts2.CellDoubleClick
        btnSelectContact.PerformClick()
    End Sub

    Private Sub dgContacts_CellMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgContacts2.CellMouseDown
        'Right clicking on the cell will now set the current cell to the one that was just right clicked.
        'This will enable the call to be highlighted and will make working with the selected call possible.
        CellMouseDown(dgContacts2, e.RowIndex, e.ColumnIndex)
    End Sub

    ''' <summary>
    ''' Cancelling the popup means the tooltip text appears only in the status bar label.
    ''' </summary>
    Private Sub ToolTip1_Popup(ByVal sender As Object, ByVal e As System.Windows.Forms.PopupEventArgs) Handles ToolTip1.Popup
        'This updates Status Bar label with Tool Tips to ensure that the user can see them properly.
        ToolStripStatusLabel1.Text = ToolTip1.GetToolTip(e.AssociatedControl)
        e.Cancel = True
    End Sub

    ''' <summary>
    ''' Runs the full search on every change to the text, so each keystroke rescans every contact.
    ''' </summary>
    Public Sub txtbxSearch_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSearch.TextChanged
        Try
            SearchContactsOnContactsfm(tbSearch.Text, dgContacts2)
        Catch ex As Exception
            AddLogOnLine(ex.Message & " contacts-488 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try
    End Sub
    ''' <summary>
    ''' Enter in the search box selects the grid's current row through the select button.
    ''' </summary>
    Private Sub txtbxSearch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbSearch.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnSelectContact.PerformClick()
        End If
    End Sub
#Region "Buttons"

    ''' <summary>
    ''' One handler serves the MouseEnter event of all five listed buttons, and the ones below pair
    ''' with it for MouseLeave and EnabledChanged.
    ''' </summary>
    Private Sub btnAddContact_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowAll.MouseEnter, btnAddContact.MouseEnter, btnPrintContactList.MouseEnter, btnEditContact.MouseEnter, btnDeleteContact.MouseEnter
        EnterButton(sender)
    End Sub

    Private Sub btnAddContact_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowAll.MouseLeave, btnAddContact.MouseLeave, btnPrintContactList.MouseLeave, btnEditContact.MouseLeave, btnDeleteContact.MouseLeave
        LeaveButton(sender)
    End Sub

    Private Sub btnShowAll_EnabledChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowAll.EnabledChanged, btnAddContact.EnabledChanged, btnEditContact.EnabledChanged, btnDeleteContact.EnabledChanged
        EnableBorderOnButton(sender)
    End Sub
    Private Sub btnSaveContacts_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectContact.MouseEnter
        EnterGreenButton(sender)
    End Sub

    Private Sub btnSaveContacts_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectContact.MouseLeave
        LeaveGreenButton(sender)
    End Sub

    Private Sub btnClose_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.MouseEnter
        EnterRedButton(sender)
    End Sub

    Private Sub btnClose_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.MouseLeave
        LeaveRedButton(sender)
    End Sub
#End Region

    ''' <summary>
    ''' A minimised form is restored to Normal before the grid's columns are built. The grid is then
    ''' filled using the current search text and sorted by Name, descending.
    ''' </summary>
    Private Sub fmContacts_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Ensure form is not minimized maximized etc.

        If Me.WindowState = Windows.Forms.FormWindowState.Minimized Then
            Me.WindowState = Windows.Forms.FormWindowState.Normal
        End If

        fm1.SetUpContactsGrid(dgContacts2)
        SearchContactsOnContactsfm(tbSearch.Text, dgContacts2)

        Try
            ' A failed sort, such as when there is no column named Name, is ignored and leaves the
            ' grid unsorted.
            dgContacts2.Sort(dgContacts2.Columns("Name"), ListSortDirection.Descending)
        Catch ex As Exception

        End Try

        If tbSearch.CanFocus Then tbSearch.Focus()

    End Sub

    ''' <summary>
    ''' A minimised or maximised form is set back to Normal as it closes.
    ''' </summary>
    Private Sub fmContacts_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If Me.WindowState = Windows.Forms.FormWindowState.Minimized Or Me.WindowState = Windows.Forms.FormWindowState.Maximized Then
            Me.WindowState = Windows.Forms.FormWindowState.Normal
        End If
    End Sub

End Class
