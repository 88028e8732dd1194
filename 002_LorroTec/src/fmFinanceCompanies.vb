' Lists finance companies from the shared dataset's FinanceCompanies table in a grid, filters them
' as the user types, and opens a separate form to add or edit a company or deletes the selected
' one straight to the database. SetUpFinanceGrid builds six columns whose order must match the
' values SearchFinanceCompaniesOnFinancefm adds to each row, and every selection path reads the
' finance number from cell 0. Typing in the search box, Show All, form load and the return from
' the add or edit form all refill the grid through the search method, which clears the grid and
' adds rows by hand rather than binding it. The form title serves as a status line with counts,
' and the public CanClose flag decides whether the form may close.
Imports System.ComponentModel

Public Class fmFinanceCompanies
    ''' <summary>
    ''' Public row field; SearchFinanceCompaniesOnFinancefm declares a local of the same name, so
    ''' the search never writes to this field.
    ''' </summary>
    Public FinanceRow As MTAv3DataSet.FinanceCompaniesRow
    Public NewFinanceCompany As String
    ''' <summary>
    ''' Set by the add path to the number of the newly added company once its grid row has been
    ''' found and selected.
    ''' </summary>
    Public FinanceNumber As Integer
    ''' <summary>
    ''' Read in FormClosing: while False, every attempt to close the form is cancelled.
    ''' </summary>
    Public CanClose As Boolean = True

    ''' <summary>
    ''' Deletes the company in the first selected grid row, using the finance number in cell 0 as
    ''' the key into the dataset table.
    ''' </summary>
    Private Sub btnDeleteFinanceCompany_Click(sender As Object, e As EventArgs) Handles btnDeleteFinanceCompany.Click, DeleteTheSelectedContactToolStripMenuItem.Click
        Dim CurrentFinanceNumber As Integer
        Dim DeleteRow As MTAv3DataSet.FinanceCompaniesRow = Nothing

        If dgFinanceCompanies.SelectedRows.Count = 0 Then
            MessageBox.Show("A finance company needs to be selected in order to continue.", "No finance company selected.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            Try
                CurrentFinanceNumber = dgFinanceCompanies.SelectedRows(0).Cells(0).Value

                ' If no dataset row has this number, the result is Nothing, the Delete call below
                ' throws, and the Catch block reports it.
                DeleteRow = ds.FinanceCompanies.FindByFinanceNumber(CurrentFinanceNumber)
                ' Delete only marks the row as Deleted in the dataset; the adapter Update on the
                ' next line sends the DELETE to the database.
                DeleteRow.Delete()

                FinanceTableAdapter.Update(DeleteRow)


                ' Clearing the search and pressing Show All reloads the grid, so the removed
                ' company disappears from the list.
                tbSearch.Clear()
                btnShowAll.PerformClick()

            Catch ex As Exception
                AddLogOnLine(ex.Message & " Error on delete finance.  fmFinanceCompanies-77 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
                ' Undoes the Deleted mark when the database update failed, so the dataset row is
                ' shown again and stays consistent with the database.
                If DeleteRow IsNot Nothing AndAlso DeleteRow.RowState = DataRowState.Deleted Then DeleteRow.RejectChanges()
                MessageBox.Show("The finance company could not be deleted." & vbCrLf & ex.Message, "Delete failed.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If

    End Sub

    Private Sub btnSaveFinance_Click(sender As Object, e As EventArgs) Handles btnSaveFinance.Click, dgFinanceCompanies.DoubleClick
    End Sub

    ''' <summary>
    ''' Lists every company; passing String.Empty selects the full-list branch of the search method,
    ''' and the grid is then sorted by company name.
    ''' </summary>
    Private Sub btnShowAll_Click(sender As Object, e As EventArgs) Handles btnShowAll.Click
        tbSearch.Clear()
        SearchFinanceCompaniesOnFinancefm(String.Empty)
        ' A sort failure is ignored so that the list still shows, just unsorted.
        Try
            dgFinanceCompanies.Sort(dgFinanceCompanies.Columns("CompanyName"), ListSortDirection.Ascending)
        Catch ex As Exception

        End Try
        ' Clearing the selection stops Enter or Delete from acting on a row the user never chose.
        dgFinanceCompanies.ClearSelection()
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        ' Abandons any pending edit on the binding source so that unsaved changes are not kept.
        FinanceSource.CancelEdit()
        tbSearch.Clear()
    End Sub

    ''' <summary>
    ''' Opens the single-company form modally for the given number, then reloads the list and
    ''' selects and scrolls to the edited row by matching cell 0.
    ''' </summary>
    Private Sub EditFinanceCompany(FinanceNumber As Integer)
        Dim newFom As New fmFinanceCompany
        With newFom
            .FinanceNumber = FinanceNumber
            .ShowDialog()
        End With
        btnShowAll.PerformClick()
        For Each DR As DataGridViewRow In dgFinanceCompanies.Rows
            If CInt(DR.Cells(0).Value) = FinanceNumber Then
                DR.Selected = True
                Exit For
            End If
        Next
        dgFinanceCompanies.FirstDisplayedScrollingRowIndex = (dgFinanceCompanies.SelectedRows(0).Index)
    End Sub

    ''' <summary>
    ''' Rebuilds the columns, reports and logs any failure, and always updates the title with the
    ''' current row count.
    ''' </summary>
    Public Sub DrawFinanceGrid()
        Try
            SetUpFinanceGrid()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error with Finance Grid", MessageBoxButtons.OK, MessageBoxIcon.Error)
            AddLogOnLine(ex.Message & " fmFinanceCompanies-55 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try
        SetHeaderText()
    End Sub

    Public Sub SetHeaderText()
        Me.Text = "Finance Companies List (" & dgFinanceCompanies.RowCount.ToString & " finance companies)."
    End Sub

    ''' <summary>
    ''' Removes all rows and columns and adds six in a fixed order; Rows.Add elsewhere passes values
    ''' by position, so this order must stay FinanceNumber, CompanyName, Name, Address, Telephone,
    ''' Email.
    ''' </summary>
    Public Sub SetUpFinanceGrid()
        dgFinanceCompanies.Rows.Clear()
        dgFinanceCompanies.Columns.Clear()

        dgFinanceCompanies.Columns.Add("FinanceNumber", "Finance No")
        dgFinanceCompanies.Columns("FinanceNumber").DataPropertyName = "FinanceNumber"
        dgFinanceCompanies.Columns("FinanceNumber").Visible = True
        dgFinanceCompanies.Columns("FinanceNumber").Width = 90
        dgFinanceCompanies.Columns("FinanceNumber").DefaultCellStyle = TextStyleCenter
        dgFinanceCompanies.Columns("FinanceNumber").Visible = True
        TextStyleCenter.ForeColor = Color.Black

        dgFinanceCompanies.Columns.Add("CompanyName", "Finance Company")
        dgFinanceCompanies.Columns("CompanyName").DataPropertyName = "CompanyName"
        dgFinanceCompanies.Columns("CompanyName").Width = 120
        ' CompanyName and Address are the only Fill columns, so they share the leftover width in
        ' the ratio of their FillWeights, 30 to 70; for example, 500 spare pixels give about 150
        ' to CompanyName and 350 to Address.
        dgFinanceCompanies.Columns("CompanyName").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        dgFinanceCompanies.Columns("CompanyName").DefaultCellStyle = TextStyle
        dgFinanceCompanies.Columns("CompanyName").FillWeight = 30

        dgFinanceCompanies.Columns.Add("Name", "Contact")
        dgFinanceCompanies.Columns("Name").DataPropertyName = "Name"
        dgFinanceCompanies.Columns("Name").Width = 120
        dgFinanceCompanies.Columns("Name").DefaultCellStyle = TextStyle


        dgFinanceCompanies.Columns.Add("Address", "Address")
        dgFinanceCompanies.Columns("Address").DataPropertyName = "Address"
        dgFinanceCompanies.Columns("Address").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        dgFinanceCompanies.Columns("Address").DefaultCellStyle = TextStyle
        dgFinanceCompanies.Columns("Address").FillWeight = 70

        dgFinanceCompanies.Columns.Add("Telephone", "Telephone")
        dgFinanceCompanies.Columns("Telephone").DataPropertyName = "Telephone"
        dgFinanceCompanies.Columns("Telephone").Width = 110
        dgFinanceCompanies.Columns("Telephone").DefaultCellStyle = TextStyle
        ' The rows are added with the e-mail address last; it is kept out of sight (Mono refuses more values than columns).
        dgFinanceCompanies.Columns.Add("Email", "Email") : dgFinanceCompanies.Columns("Email").Visible = False

    End Sub

    ''' <summary>
    ''' Refills the grid from the dataset: a non-empty SearchString keeps only rows where any of
    ''' eight text fields contains it, ignoring case, while an empty one lists every row with a
    ''' positive finance number.
    ''' </summary>
    Public Sub SearchFinanceCompaniesOnFinancefm(SearchString As String)
        Dim f As String
        ' A single enumerator is created here; each call uses it in only one of the two loops
        ' below, because the search branch exits before the full list begins.
        Dim CompanyEnumerator As IEnumerator = ds.FinanceCompanies.GetEnumerator
        Dim FinanceRow As MTAv3DataSet.FinanceCompaniesRow = Nothing

        dgFinanceCompanies.Rows.Clear()

        Try
            ' Without a binding source nothing more is done, and the grid stays empty after the
            ' Clear above.
            If FinanceSource Is Nothing Then Exit Sub
            If FinanceSource.Count > 0 Then

                Try
                    SetUpFinanceGrid()

                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Error with Finance Company Grid", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    AddLogOnLine(ex.Message & " fmFinanceCompanies-222 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
                End Try

            End If
        Catch ex As Exception
            AddLogOnLine(ex.Message & " Error on SearchFinanceCompaniesOnFinancefm() fmFinanceCompanies-45 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try


        Try
            If SearchString <> String.Empty Then
                ' Both the search text and each field are lower-cased, making the match
                ' case-insensitive; "bank" matches "First Bank Ltd" because InStr finds it at
                ' position 7, which is greater than 0.
                f = LCase(SearchString)

                SetUpFinanceGrid()
                Try
                    While CompanyEnumerator.MoveNext
                        FinanceRow = CompanyEnumerator.Current
                        If FinanceRow Is Nothing Then Continue While
                        ' Reading the fields of a Deleted row throws, so such rows are skipped
                        ' before any field is read.
                        If FinanceRow.RowState = DataRowState.Deleted Then Continue While

                        With FinanceRow
                            ' Nulls are read as String.Empty into locals before LCase reads them.
                            ' The row itself is not written.
                            Dim sAddress As String = If(.IsAddressNull, String.Empty, .Address)
                            Dim sComments As String = If(.IsCommentsNull, String.Empty, .Comments)
                            Dim sCompanyName As String = If(.IsCompanyNameNull, String.Empty, .CompanyName)
                            Dim sEmail As String = If(.IsEmailNull, String.Empty, .Email)
                            Dim sFax As String = If(.IsFaxNull, String.Empty, .Fax)
                            Dim sName As String = If(.IsNameNull, String.Empty, .Name)
                            Dim sTelephone As String = If(.IsTelephoneNull, String.Empty, .Telephone)
                            Dim sURL As String = If(.IsURLNull, String.Empty, .URL)

                            ' Comments, Fax and URL are searched even though they are not shown,
                            ' so a row can match on text the user cannot see in the grid.
                            If (InStr(LCase(sAddress), f)) > 0 Or (InStr(LCase(sComments), f)) > 0 Or (InStr(LCase(sCompanyName), f)) > 0 _
                                Or (InStr(LCase(sEmail), f)) > 0 Or (InStr(LCase(sFax), f)) > 0 Or (InStr(LCase(sName), f)) > 0 Or (InStr(LCase(sTelephone), f)) > 0 Or (InStr(LCase(sURL), f)) > 0 _
                                Then
                                ' Six values in column order; Email goes into the hidden last
                                ' column.
                                dgFinanceCompanies.Rows.Add(.FinanceNumber, sCompanyName, sName, sAddress, sTelephone, sEmail)
                            End If
                        End With
                    End While

                Catch ex As Exception
                    AddLogOnLine(ex.Message & " fmFinanceCompanies-118 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
                End Try

                ' The title reports the number of matches, with separate wording for exactly one
                ' match and for none.
                If dgFinanceCompanies.Rows.Count > 1 Then
                    Text = "Search finance companies for """ & SearchString & """ found " & dgFinanceCompanies.Rows.Count.ToString & " entries."
                Else
                    If dgFinanceCompanies.Rows.Count = 1 Then
                        Text = "Search of finance companies for """ & SearchString & """ found one record only."
                    Else
                        Text = "No records found to match """ & SearchString & """" & ""
                    End If
                End If

                ' Returns here so that the full-list code below does not overwrite the filtered
                ' rows.
                Exit Sub
            End If

            SetUpFinanceGrid()

            While CompanyEnumerator.MoveNext
                FinanceRow = CompanyEnumerator.Current
                If FinanceRow Is Nothing Then Continue While
                If FinanceRow.RowState = DataRowState.Deleted Then Continue While

                With FinanceRow
                    Dim FinanceNumber As Integer = .FinanceNumber
                    ' Rows whose number is below 1 are left out of the full list, though the
                    ' search branch above does not filter them.
                    If FinanceNumber < 1 Then Continue While

                    Dim cName As String
                    ' The full list copies fields into locals and never writes to the row, like
                    ' the search branch above.
                    If .IsNameNull Then cName = "" Else cName = .Name

                    Dim fName As String
                    If .IsCompanyNameNull Then fName = "" Else fName = .CompanyName

                    Dim faddress As String
                    If .IsAddressNull Then faddress = "" Else faddress = .Address

                    Dim telephone As String
                    If .IsTelephoneNull Then telephone = "" Else telephone = .Telephone
                    Dim email As String
                    If .IsEmailNull Then email = "" Else email = .Email

                    dgFinanceCompanies.Rows.Add(FinanceNumber, fName, cName, faddress, telephone, email)
                End With
            End While

            ' The title shows the total number of rows listed.
            Text = "Finance Companies List - All records displayed (" & dgFinanceCompanies.Rows.Count.ToString & ")"
        Catch ex As Exception
            AddLogOnLine(ex.Message & " fmFinanceCompanies-196 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try
    End Sub

    Private Sub dgFinanceCompanies_KeyDown(sender As Object, e As KeyEventArgs) Handles dgFinanceCompanies.KeyDown
        ' Enter raises btnSaveFinance's Click; suppressing the key stops the grid's default Enter
        ' action of moving down to the next row.
        If e.KeyCode = Keys.Enter Then
            btnSaveFinance.PerformClick()
            e.SuppressKeyPress = True
        End If
    End Sub

    ''' <summary>
    ''' Shows the tooltip text in the status strip and cancels the popup, so hints appear there
    ''' instead of as a floating box.
    ''' </summary>
    Private Sub ToolTip1_Popup(sender As Object, e As PopupEventArgs) Handles ToolTip1.Popup
        ToolStripStatusLabel1.Text = ToolTip1.GetToolTip(e.AssociatedControl)
        e.Cancel = True
    End Sub

    ''' <summary>
    ''' Every keystroke runs a full search, including clearing the box, which lists all companies
    ''' again.
    ''' </summary>
    Private Sub tbSearch_TextChanged(sender As Object, e As EventArgs) Handles tbSearch.TextChanged
        Try
            SearchFinanceCompaniesOnFinancefm(tbSearch.Text)
        Catch ex As Exception
            AddLogOnLine(ex.Message & " fmFinanceCompanies-307 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try
    End Sub

    Private Sub tbSearch_KeyDown(sender As Object, e As KeyEventArgs) Handles tbSearch.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnSaveFinance.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Shared hover styling for the standard buttons; Save uses the green variant and Close the red
    ''' one below.
    ''' </summary>
    Private Sub btnAddContact_MouseEnter(sender As Object, e As EventArgs) Handles btnShowAll.MouseEnter, btnAddFinanceCompany.MouseEnter, btnDeleteFinanceCompany.MouseEnter, btnEditFinanceCompany.MouseEnter
        EnterButton(sender)
    End Sub

    Private Sub btnAddContact_MouseLeave(sender As Object, e As EventArgs) Handles btnShowAll.MouseLeave, btnAddFinanceCompany.MouseLeave, btnDeleteFinanceCompany.MouseLeave, btnEditFinanceCompany.MouseLeave
        LeaveButton(sender)
    End Sub

    Private Sub btnShowAll_EnabledChanged(sender As Object, e As EventArgs) Handles btnAddFinanceCompany.EnabledChanged _
        , btnDeleteFinanceCompany.EnabledChanged, btnEditFinanceCompany.EnabledChanged, btnShowAll.EnabledChanged
        EnableBorderOnButton(sender)
    End Sub

    Private Sub btnSaveContacts_MouseEnter(sender As Object, e As EventArgs) Handles btnSaveFinance.MouseEnter
        EnterGreenButton(sender)
    End Sub

    Private Sub btnSaveContacts_MouseLeave(sender As Object, e As EventArgs) Handles btnSaveFinance.MouseLeave
        LeaveGreenButton(sender)
    End Sub

    Private Sub btnClose_MouseEnter(sender As Object, e As EventArgs) Handles btnClose.MouseEnter
        EnterRedButton(sender)
    End Sub

    Private Sub btnClose_MouseLeave(sender As Object, e As EventArgs) Handles btnClose.MouseLeave
        LeaveRedButton(sender)
    End Sub

    ''' <summary>
    ''' Edits the selected company; if several rows are selected, the loop keeps the number of the
    ''' last selected row in grid order.
    ''' </summary>
    Private Sub btnEditFinanceCompany_Click(sender As Object, e As EventArgs) Handles btnEditFinanceCompany.Click, EditTheSelectedContactToolStripMenuItem.Click
        Dim FinanceNumber As Integer

        If dgFinanceCompanies.SelectedRows.Count = 0 Then
            MessageBox.Show("You need to hightlight a row before can edit a particular row.", "No Finance Company is selected.", MessageBoxButtons.OK, MessageBoxIcon.Question)
            Exit Sub
        End If

        Try
            For i As Integer = 0 To dgFinanceCompanies.Rows.Count - 1
                If dgFinanceCompanies.Rows(i).Selected = True Then
                    FinanceNumber = dgFinanceCompanies.Rows(i).Cells(0).Value
                End If
            Next
        Catch ex As Exception
            ' Any failure while reading the selection ends the edit without a message.
            Exit Sub
        End Try

        ' A number of 0, meaning nothing usable was read, opens no editor.
        If FinanceNumber > 0 Then
            EditFinanceCompany(FinanceNumber)
        End If
    End Sub

    Private Sub fmFinanceCompanies_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Restores a minimized form so that it is visible when it loads.
        If Me.WindowState = FormWindowState.Minimized Then Me.WindowState = FormWindowState.Normal
        Try
            dgFinanceCompanies.Sort(dgFinanceCompanies.Columns("CompanyName"), ListSortDirection.Ascending)
        Catch ex As Exception

        End Try

        ' Show All fills the grid, sorts it and clears the selection, leaving focus in the search
        ' box ready for typing.
        btnShowAll.PerformClick()
        dgFinanceCompanies.ClearSelection()
        If tbSearch.CanFocus Then tbSearch.Focus()
    End Sub

    Private Sub fmFinanceCompanies_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If CanClose Then
            e.Cancel = False
            ' When closing is allowed, a minimized or maximized window is set back to Normal
            ' first.
            If Me.WindowState = FormWindowState.Minimized Or Me.WindowState = FormWindowState.Maximized Then _
                Me.WindowState = FormWindowState.Normal
        Else
            e.Cancel = True
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Opens the single-company form in new-company mode, then refreshes the list and selects,
    ''' sorts and scrolls to the added company.
    ''' </summary>
    Private Sub btnAddFinanceCompany_Click(sender As Object, e As EventArgs) Handles btnAddFinanceCompany.Click, AddANewContactToolStripMenuItem.Click
        Dim ffm As New fmFinanceCompany
        With ffm
            .NewFinanceCompany = True
            Try
                .ShowDialog()
            Catch ex As Exception
                AddLogOnLine(ex.Message & " Error on adding Finance Company.  fmFinanceCompanies-37 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
            End Try
        End With

        Try
            DrawFinanceGrid()
            ' Setting the text runs a search through TextChanged; Show All on the next line then
            ' clears the box and lists every company.
            tbSearch.Text = NewFinanceCompany

            btnShowAll.PerformClick()

            Try

                ' The new row is matched by the finance number that the company form holds after
                ' closing; any failure here, including no company being returned, is ignored.
                For Each DR As DataGridViewRow In dgFinanceCompanies.Rows
                    If CInt(DR.Cells(0).Value) = ffm.ThisFinanceCompany.FinanceNumber Then
                        DR.Selected = True
                        FinanceNumber = ffm.ThisFinanceCompany.FinanceNumber
                        Exit For
                    End If
                Next

            Catch ex As Exception

            End Try

            Try
                ' Sorting after selection keeps the new row selected and places it in company-name
                ' order, so the scroll below uses its sorted index.
                dgFinanceCompanies.Sort(dgFinanceCompanies.Columns("CompanyName"), ListSortDirection.Ascending)
            Catch ex As Exception
                AddLogOnLine(ex.Message & " error on dgFinanceCompaniesSort fmFinanceCompanies-477 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
            End Try


            Try
                If Not dgFinanceCompanies.SelectedRows Is Nothing Then dgFinanceCompanies.FirstDisplayedScrollingRowIndex = dgFinanceCompanies.SelectedRows(0).Index
            Catch ex As Exception

            End Try

        Catch ex As Exception
            AddLogOnLine(ex.Message & " error adding Finance Company-499 33a. Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try
    End Sub
End Class
