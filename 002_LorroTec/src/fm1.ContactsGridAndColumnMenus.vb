' Keeps the column menus of several stock grids in step with the stored display settings, runs the
' cash book grid filters, and searches, lays out and edits contacts. Each column menu's Opening
' handler first gives any null setting a default, then copies the setting into the menu ticks.
' Each Click handler writes the tick back to mysettings, saves it with SettingsSource.EndEdit and
' then SettingsTableAdapter.Update, and redraws its grid. The cash book handlers all call
' DrawCBGrid with the same arguments, read from the filter controls. Typing in the contact search
' box builds the grid columns if the grid is empty and then runs SearchContacts. EditContact saves
' one row and then reloads the whole list.
Imports Microsoft.Win32
Imports LorroTec.m1
Imports System.Data.Sql
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports ZipForge
Imports System.ComponentModel
Partial Public Class fm1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Stores the tick as the integer 1 or 0, which is how ContextMenuStripColumns_Opening reads it
    ''' back. The redraw sits outside the Try, so the grid uses the in-memory value even if saving
    ''' to the database fails.
    ''' </summary>
    Private Sub ShowDaysInStockToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowDaysInStockToolStripMenuItem.Click
        Try

            If ShowDaysInStockToolStripMenuItem.CheckState = CheckState.Checked Then
                mysettings.ShowPIDaysInStock = 1
            Else
                mysettings.ShowPIDaysInStock = 0
            End If

            ' EndEdit commits any pending binding-source edit to the settings row before the
            ' adapter writes it out, so the new value is included in the Update.
            SettingsSource.EndEdit()
            SettingsTableAdapter.Update(mysettings)

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error setting show days in stock on grid.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            AddLogOnLine(ex.Message & " fm1-8791" & " Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError)
        End Try

        ' Runs after the save whether it succeeded or not, so the visible columns always match the
        ' value now held in mysettings.
        DrawPIGrid()

    End Sub

    ''' <summary>
    ''' Every setting is null-checked before it is read, because a typed dataset property throws on
    ''' a DBNull value. Defaults used here: retail and trade prices shown, SIV and make hidden,
    ''' salesman lead off (0), MoT on (1). These defaults are only set in memory; this handler does
    ''' not save them.
    ''' </summary>
    Private Sub ContextMenuStripColumns_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStripColumns.Opening

        If mysettings.IsShowRetailPriceOnPIListNull Then
            mysettings.ShowRetailPriceOnPIList = True
        End If

        If mysettings.ShowRetailPriceOnPIList Then : tsmiShowRetail.Checked = True
        Else : tsmiShowRetail.Checked = False
        End If

        If mysettings.IsShowTradePriceOnPIListNull Then
            mysettings.ShowTradePriceOnPIList = True
        End If

        If mysettings.ShowTradePriceOnPIList Then : tsmiShowTrade.Checked = True
        Else : tsmiShowTrade.Checked = False
        End If

        If mysettings.IsShowSIVOnPIListNull Then
            mysettings.ShowSIVOnPIList = False
        End If

        If mysettings.ShowSIVOnPIList Then : tmsiShowSIV.Checked = True
        Else : tmsiShowSIV.Checked = False
        End If

        If mysettings.IsShowMakeOnPIListNull Then
            mysettings.ShowMakeOnPIList = False
        End If

        If mysettings.ShowMakeOnPIList Then : tmsiShowMakeColum.Checked = True
        Else : tmsiShowMakeColum.Checked = False
        End If

        If mysettings.IsInStockListShowSalesmanLeadNull Then
            mysettings.InStockListShowSalesmanLead = 0
        End If

        ' This integer flag drives the item for the buyer location column. Only the value 1 ticks
        ' it, so any other stored number shows as unticked.
        If mysettings.InStockListShowSalesmanLead = 1 Then
            tmsiShowBuyerLocationToolStripMenuItem.Checked = True
        Else
            tmsiShowBuyerLocationToolStripMenuItem.Checked = False
        End If

        If mysettings.IsShowMoTNull Then
            mysettings.ShowMoT = 1
        End If

        If mysettings.ShowMoT = 1 Then
            ShowMoTExpiryDatesToolStripMenuItem.Checked = True
        Else
            ShowMoTExpiryDatesToolStripMenuItem.Checked = False
        End If

        ' Days in stock is only offered when SIV and margins are displayed. Otherwise the setting
        ' is forced to 0 and the item is unticked and disabled, so it cannot be switched on from
        ' this menu. This handler does not save the forced 0.
        If mysettings.DisplaySIVandMargins = True Then
            ShowDaysInStockToolStripMenuItem.Enabled = True
            If mysettings.IsShowPIDaysInStockNull Then
                mysettings.ShowPIDaysInStock = 1
            End If

            If mysettings.ShowPIDaysInStock = 1 Then
                ShowDaysInStockToolStripMenuItem.Checked = True
            Else
                ShowDaysInStockToolStripMenuItem.Checked = False
            End If
        Else
            mysettings.ShowPIDaysInStock = 0
            ShowDaysInStockToolStripMenuItem.Checked = False
            ShowDaysInStockToolStripMenuItem.Enabled = False
        End If


    End Sub

    ''' <summary>
    ''' All three SOR settings default to 1 (shown) when null. A stored value other than 1 counts as
    ''' off.
    ''' </summary>
    Private Sub ContextMenuSORStockColumns_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuSORStockColumns.Opening


        'opening Sor column context shows make and days in stock selection
        If mysettings.IsShowMakeOnSORListNull Then
            mysettings.ShowMakeOnSORList = 1
        End If

        If mysettings.ShowMakeOnSORList = 1 Then
            tmsiShowSORMake.Checked = True
        Else
            tmsiShowSORMake.Checked = False
        End If

        If mysettings.IsShowDaysInSORStockNull Then
            mysettings.ShowDaysInSORStock = 1
        End If

        If mysettings.ShowDaysInSORStock = 1 Then
            tmsiShowSORDaysInStock.Checked = True
        Else
            tmsiShowSORDaysInStock.Checked = False
        End If

        If mysettings.IsShowSORMOTNull Then
            mysettings.ShowSORMOT = 1
        End If

        If mysettings.ShowSORMOT = 1 Then
            ShowMoTSORExpiryDatesToolStripMenuItem1.Checked = True
        Else
            ShowMoTSORExpiryDatesToolStripMenuItem1.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' The two settings here use different types. Make on the SI list is a Boolean that defaults to
    ''' False, while days in EX stock is an integer that defaults to 0, and only 1 ticks its item.
    ''' </summary>
    Private Sub ContextMenuExStockHeader_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuExStockHeader.Opening
        If mysettings.IsShowMakeOnSIListNull Then
            mysettings.ShowMakeOnSIList = False
        End If

        If mysettings.ShowMakeOnSIList = True Then
            ShowMakeColumnToolStripMenuItem.Checked = True
        Else
            ShowMakeColumnToolStripMenuItem.Checked = False

        End If

        If mysettings.IsShowDaysInEXStockNull Then
            mysettings.ShowDaysInEXStock = 0
        End If

        If mysettings.ShowDaysInEXStock = 1 Then
            ShowSIDaysInStockToolStripMenuItem1.Checked = True
        Else
            ShowSIDaysInStockToolStripMenuItem1.Checked = False
        End If

    End Sub

    ''' <summary>
    ''' Reads the item's Checked state at click time and stores it as a Boolean, matching the type
    ''' used in ContextMenuExStockHeader_Opening.
    ''' </summary>
    Private Sub ShowMakeColumnToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowMakeColumnToolStripMenuItem.Click
        If ShowMakeColumnToolStripMenuItem.Checked Then
            mysettings.ShowMakeOnSIList = True
        Else
            mysettings.ShowMakeOnSIList = False
        End If

        Try
            SettingsSource.EndEdit()
            SettingsTableAdapter.Update(mysettings)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error setting Show Makes on Exstock List", MessageBoxButtons.OK, MessageBoxIcon.Error)
            AddLogOnLine(ex.Message & " fm1-8927" & " Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError)
        End Try

        ' Called even when saving fails, so the ex-stock grid follows the in-memory setting.
        DrawSIGrid(False)
    End Sub

    ''' <summary>
    ''' Despite its name, this handler is wired to ShowSIDaysInStockToolStripMenuItem1. It stores 1
    ''' or 0 in ShowDaysInEXStock, the field the ex-stock header menu reads.
    ''' </summary>
    Private Sub ShowDaysInStockToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowSIDaysInStockToolStripMenuItem1.Click
        If ShowSIDaysInStockToolStripMenuItem1.Checked Then
            mysettings.ShowDaysInEXStock = 1
        Else
            mysettings.ShowDaysInEXStock = 0
        End If

        Try
            SettingsSource.EndEdit()
            SettingsTableAdapter.Update(mysettings)

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error setting Show Days in Stock on Exstock List", MessageBoxButtons.OK, MessageBoxIcon.Error)
            AddLogOnLine(ex.Message & " fm1-8943" & " Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError)
        End Try

        DrawSIGrid(False)
    End Sub


    Private Sub txtbxContact_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbContact.Enter

        If tbContact.Focused = False And sender.ToString <> "System.Windows.Forms.CheckBox, CheckState: 1" Then Exit Sub
    End Sub

    ''' <summary>
    ''' Refills the category list each time the combo becomes enabled, so categories added since the
    ''' last time appear.
    ''' </summary>
    Private Sub combCategory_EnabledChanged(sender As Object, e As EventArgs) Handles combCategory.EnabledChanged

        If combCategory.Enabled Then
            Dim cRow As MTAv3DataSet.CashBookCategoriesRow
            Dim cat = ds.CashBookCategories.GetEnumerator
            combCategory.Items.Clear()
            While cat.MoveNext()
                cRow = cat.Current
                ' Deleted rows are skipped because reading a field of a deleted DataRow throws.
                If cRow Is Nothing Then Continue While
                If cRow.RowState = DataRowState.Deleted Then Continue While
                combCategory.Items.Add(cRow.Category)
            End While
        End If
    End Sub

    ''' <summary>
    ''' How the category filter is built depends on whether CBInvoicesSource already has a filter.
    ''' With no filter, it sets an exact match, e.g. "Category = 'Fuel'". With an existing filter,
    ''' it appends a lower-cased wildcard clause, e.g. "X" becomes "X and Category like '*fuel*'".
    ''' Each change of selection while a filter is present appends one more clause.
    ''' </summary>
    Private Sub combxCategory_SelectedIndexChanged(sender As Object, e As EventArgs) Handles combCategory.SelectedIndexChanged

        Try

            If CBInvoicesSource.Filter <> "" Then
                Dim escapedText As String = combCategory.Text
                ' Doubling single quotes keeps a name such as O'Neil inside the filter's string
                ' literal, giving 'O''Neil'.
                escapedText = Replace(escapedText, "'", "''")
                CBInvoicesSource.Filter += " and Category like '*" & LCase(escapedText) & "*'"

            Else
                CBInvoicesSource.Filter = "Category = '" & Replace(combCategory.Text, "'", "''") & "'"
            End If

            ' The date pickers pass .Date, so the time part is dropped and only whole days bound
            ' the range. The raw combo text is passed as well, separately from the filter set
            ' above.
            DrawCBGrid(DtTmPkrFrom.Value.Date, DtTmPkrTo.Value.Date, tbStockNumber.Text, combCategory.Text, tbReference.Text, tbDescription.Text, tbContact.Text, radbtnPaid.Checked, radbtnIncoming.Checked, radbtnBothInOut.Checked, radbtnBothPaidUnpaid.Checked, cbExport.Checked, mysettings.GlobalFilter)


        Catch ex As Exception
            ' Errors here are only logged; no message box is shown.
            AddLogOnLine(ex.Message & " fm1-9005" & " Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError)
        End Try
    End Sub

    Private Sub lblClearContact_MouseClick(sender As Object, e As MouseEventArgs) Handles lblClearContact.MouseClick
        tbContact.Clear()
        ' Redraws straight away with the now empty contact text, so the grid stops filtering by
        ' contact.
        DrawCBGrid(DtTmPkrFrom.Value.Date, DtTmPkrTo.Value.Date, tbStockNumber.Text, combCategory.Text, tbReference.Text, tbDescription.Text, tbContact.Text, radbtnPaid.Checked, radbtnIncoming.Checked, radbtnBothInOut.Checked, radbtnBothPaidUnpaid.Checked, cbExport.Checked, mysettings.GlobalFilter)
    End Sub

    ''' <summary>
    ''' Same save-then-redraw pattern as the days-in-stock toggle, storing ShowCosts as 1 or 0.
    ''' </summary>
    Private Sub ShowCostsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ShowCostsToolStripMenuItem.Click
        Try

            If ShowCostsToolStripMenuItem.Checked Then
                mysettings.ShowCosts = 1
            Else
                mysettings.ShowCosts = 0
            End If

            SettingsSource.EndEdit()
            SettingsTableAdapter.Update(mysettings)

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error setting show costs in stock on grid.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            AddLogOnLine(ex.Message & " fm1-8986" & " Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError)
        End Try

        DrawPIGrid()
    End Sub

    Private Sub tbStockNumber_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tbStockNumber.KeyPress
        ' The typed character is replaced by the result of IsDigitOnlyChar, which is how the key
        ' is filtered before it reaches the box.
        e.KeyChar = IsDigitOnlyChar(e.KeyChar)

    End Sub

    ''' <summary>
    ''' Returns False only when From is later than To and btnFetch is the active control. In that
    ''' case it shows a message and moves focus to the From picker. In every other case, including a
    ''' reversed range reached some other way, it returns True.
    ''' </summary>
    Public Function IsValidDateRange(ByVal FromDate As Date, ByVal ToDate As Date) As Boolean
        If FromDate > ToDate Then

            If ActiveControl Is btnFetch Then

                If ActiveControl Is btnFetch Then
                    MessageBox.Show("Invalid Date Range : The 'From' date is later than the 'To' date.", "The date order needs to be set correctly.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ActiveControl = DtTmPkrFrom
                    Return False
                Else
                    Return True
                End If
            Else
                Return True
            End If
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Text that is not numeric counts as 0, so "abc" becomes 1. CInt rounds, e.g. "2.5" becomes 2
    ''' and then 3. An exception from CInt or the addition falls into the empty Catch, which leaves
    ''' the text and the grid unchanged.
    ''' </summary>
    Private Sub btnUp_Click(sender As Object, e As EventArgs) Handles btnUp.Click
        Try
            Dim num As Integer
            If IsNumeric(tbStockNumber.Text) Then
                num = CInt(tbStockNumber.Text)
            Else
                num = 0
            End If

            num += 1
            tbStockNumber.Text = num.ToString
            DrawCBGrid(DtTmPkrFrom.Value.Date, DtTmPkrTo.Value.Date, tbStockNumber.Text, combCategory.Text, tbReference.Text, tbDescription.Text, tbContact.Text, radbtnPaid.Checked, radbtnIncoming.Checked, radbtnBothInOut.Checked, radbtnBothPaidUnpaid.Checked, cbExport.Checked, mysettings.GlobalFilter)

        Catch ex As Exception

        End Try

    End Sub

    Private Sub btnDown_Click(sender As Object, e As EventArgs) Handles btnDown.Click
        Try
            Dim num As Integer
            If IsNumeric(tbStockNumber.Text) Then
                num = CInt(tbStockNumber.Text)
            Else
                num = 0
            End If

            ' The value stops at 0: "0" gives -1, which is raised back to 0. A non-numeric text
            ' therefore also ends as 0.
            num -= 1
            If num < 0 Then num = 0
            tbStockNumber.Text = num.ToString
            DrawCBGrid(DtTmPkrFrom.Value.Date, DtTmPkrTo.Value.Date, tbStockNumber.Text, combCategory.Text, tbReference.Text, tbDescription.Text, tbContact.Text, radbtnPaid.Checked, radbtnIncoming.Checked, radbtnBothInOut.Checked, radbtnBothPaidUnpaid.Checked, cbExport.Checked, mysettings.GlobalFilter)

        Catch ex As Exception

        End Try
    End Sub

    Private Sub tbStockNumber_KeyDown(sender As Object, e As KeyEventArgs) Handles tbStockNumber.KeyDown
        ' Only Enter triggers a redraw, so typing alone does not refetch. Unlike the reference
        ' box, the stock number is passed untrimmed.
        If e.KeyCode = Keys.Enter Then
            DrawCBGrid(DtTmPkrFrom.Value.Date, DtTmPkrTo.Value.Date, tbStockNumber.Text, combCategory.Text, tbReference.Text, tbDescription.Text, tbContact.Text, radbtnPaid.Checked, radbtnIncoming.Checked, radbtnBothInOut.Checked, radbtnBothPaidUnpaid.Checked, cbExport.Checked, mysettings.GlobalFilter)
        End If
    End Sub

    Private Sub tbReference_KeyDown(sender As Object, e As KeyEventArgs) Handles tbReference.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' The reference is trimmed and written back into the box before the redraw, so stray
            ' spaces do not reach the filter.
            tbReference.Text = Trim(tbReference.Text)
            DrawCBGrid(DtTmPkrFrom.Value.Date, DtTmPkrTo.Value.Date, tbStockNumber.Text, combCategory.Text, tbReference.Text, tbDescription.Text, tbContact.Text, radbtnPaid.Checked, radbtnIncoming.Checked, radbtnBothInOut.Checked, radbtnBothPaidUnpaid.Checked, cbExport.Checked, mysettings.GlobalFilter)
        End If
    End Sub

    ''' <summary>
    ''' The colouring is applied again after each sort, so it follows the new row order. Imports are
    ''' coloured only for NI dealers.
    ''' </summary>
    Private Sub dgInStock_Sorted(sender As Object, e As EventArgs) Handles dgInStock.Sorted

        ColourDays()
        If mysettings.NIDealer = True Then
            ColourImportsOnInStock()
        End If
    End Sub

    ''' <summary>
    ''' Lower-cases the search text and every field, so matching ignores case. A row matches if any
    ''' of the ten fields contains the text. An empty search matches every row, because InStr with
    ''' an empty search string returns 1. Matching rows go into dgContacts, while the caption counts
    ''' the rows of dg.
    ''' </summary>
    Public Sub SearchContacts(ByVal SearchString As String, ByVal dg As DataGridView)

        Dim SearchStr = LCase(SearchString)
        dg.Rows.Clear()

        Try
            ' This inner Try means an exception part-way through the scan, such as a null field on
            ' a typed row, ends the scan but keeps the rows found so far. The caption below is
            ' still set.
            Try
                For Each row As MTAv3DataSet.ContactsRow In ds.Contacts
                    If InStr(LCase(row.Address), SearchStr) > 0 Or InStr(LCase(row.Comments), SearchStr) > 0 Or _
                       InStr(LCase(row.CompanyName), SearchStr) > 0 Or InStr(LCase(row.Email), SearchStr) > 0 Or _
                       InStr(LCase(row.Fax), SearchStr) > 0 Or InStr(LCase(row.Mobile), SearchStr) > 0 Or _
                       InStr(LCase(row.Name), SearchStr) > 0 Or InStr(LCase(row.Telephone), SearchStr) > 0 Or _
                       InStr(LCase(row.SupplierVATReg), SearchStr) > 0 Or InStr(LCase(row.URL), SearchStr) > 0 Then
                        ' The eight values are in the same order as the eight columns built by
                        ' SetUpContactsGrid and DrawContactGrid, so each value lands in the right
                        ' column.
                        dgContacts.Rows.Add(row.ContactNumber, row.Name, row.CompanyName, row.Address, row.Telephone, row.Mobile, row.Email, row.SupplierVATReg)
                    End If
                Next
            Catch ex As Exception
                AddLogOnLine(ex.Message & " Error on search contacts for PI or SOR. fm1-11716" & " Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError)
            End Try

            ' Writes the result into the form caption: the total for an empty search, and
            ' otherwise a wording chosen by a count of many, one, or none.
            If SearchString = "" Then
                Me.Text = "Contacts List - All records displayed (" & dg.Rows.Count.ToString & ")"
            Else
                If dg.Rows.Count > 1 Then
                    Me.Text = "Search of Contacts for """ & SearchString & """ found " & dg.Rows.Count.ToString & " entries."
                ElseIf dg.Rows.Count = 1 Then
                    Me.Text = "Search of Contacts for """ & SearchString & """ found one record only."
                ElseIf dg.Rows.Count = 0 Then
                    Me.Text = "No records found to match """ & SearchString & """" & ""
                End If
            End If
        Catch ex As Exception
            AddLogOnLine(ex.Message & " fm1-11733" & " Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError)
        End Try
    End Sub

    ''' <summary>
    ''' Unbinds and empties the grid, then builds eight fixed-width columns in the order
    ''' SearchContacts fills them. Address fills the remaining width.
    ''' </summary>
    Public Sub SetUpContactsGrid(ByVal dg As DataGridView)

        dg.DataSource = Nothing
        dg.Rows.Clear()
        dg.Columns.Clear()

        'set up columns
        dg.Columns.Add("ContactNumber", "Contact No")
        dg.Columns("ContactNumber").DataPropertyName = "ContactNumber"
        dg.Columns("ContactNumber").Visible = True
        dg.Columns("ContactNumber").AutoSizeMode = DataGridViewAutoSizeColumnMode.ColumnHeader
        dg.Columns("ContactNumber").DefaultCellStyle = TextStyleCenter
        TextStyleCenter.ForeColor = Color.Black

        dg.Columns.Add("Name", "Contact Name")
        dg.Columns("Name").DataPropertyName = "Name"
        dg.Columns("Name").Width = 110
        dg.Columns("Name").DefaultCellStyle = TextStyle


        dg.Columns.Add("CompanyName", "Company")
        dg.Columns("CompanyName").DataPropertyName = "CompanyName"
        dg.Columns("CompanyName").Width = 110
        dg.Columns("CompanyName").DefaultCellStyle = TextStyle

        dg.Columns.Add("Address", "Address")
        dg.Columns("Address").DataPropertyName = "Address"
        dg.Columns("Address").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        dg.Columns("Address").DefaultCellStyle = TextStyle

        dg.Columns.Add("Telephone", "Telephone")
        dg.Columns("Telephone").DataPropertyName = "Telephone"
        dg.Columns("Telephone").Width = 90
        dg.Columns("Telephone").DefaultCellStyle = TextStyle

        dg.Columns.Add("Mobile", "Mobile")
        dg.Columns("Mobile").DataPropertyName = "Mobile"
        dg.Columns("Mobile").Width = 90
        dg.Columns("Mobile").DefaultCellStyle = TextStyle

        dg.Columns.Add("Email", "Email")
        dg.Columns("Email").DataPropertyName = "Email"
        dg.Columns("Email").Width = 90
        dg.Columns("Email").DefaultCellStyle = TextStyle

        dg.Columns.Add("SupplierVATReg", "VAT No.")
        dg.Columns("SupplierVATReg").DataPropertyName = "SupplierVATReg"
        dg.Columns("SupplierVATReg").Width = 90
        dg.Columns("SupplierVATReg").DefaultCellStyle = TextStyle

    End Sub

    ''' <summary>
    ''' Rebuilds the columns only when the grid has no rows. A grid that already holds rows keeps
    ''' its columns and widths. This layout sizes most columns to fill the width, unlike
    ''' SetUpContactsGrid. The cursor is reset either way.
    ''' </summary>
    Public Sub DrawContactGrid(ByVal dg As DataGridView)
        'clear the columns if there area no rows- sign this was populated with filter columns and no entries matched the filter. Dont want to see those columns if they arent relevant
        If dg.Rows.Count = 0 Then
            dg.Columns.Clear()

            'set up columns
            dg.Columns.Add("ContactNumber", "ID")
            dg.Columns("ContactNumber").DataPropertyName = "ContactNumber"
            dg.Columns("ContactNumber").Visible = True
            dg.Columns("ContactNumber").AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            dg.Columns("ContactNumber").DefaultCellStyle = TextStyleCenter
            TextStyleCenter.ForeColor = Color.Black

            dg.Columns.Add("Name", "Name")
            dg.Columns("Name").DataPropertyName = "Name"
            dg.Columns("Name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            dg.Columns("Name").DefaultCellStyle = TextStyle
            dg.Columns("Name").SortMode = DataGridViewColumnSortMode.Automatic

            dg.Columns.Add("CompanyName", "Company Name")
            dg.Columns("CompanyName").DataPropertyName = "CompanyName"
            dg.Columns("CompanyName").DefaultCellStyle = TextStyle
            dg.Columns("CompanyName").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

            dg.Columns.Add("Address", "Address")
            dg.Columns("Address").DataPropertyName = "Address"
            dg.Columns("Address").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            dg.Columns("Address").DefaultCellStyle = TextStyle

            dg.Columns.Add("Telephone", "Telephone")
            dg.Columns("Telephone").DataPropertyName = "Telephone"
            dg.Columns("Telephone").AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            dg.Columns("Telephone").DefaultCellStyle = TextStyle

            dg.Columns.Add("Mobile", "Mobile")
            dg.Columns("Mobile").DataPropertyName = "Mobile"
            dg.Columns("Mobile").Width = 80
            dg.Columns("Mobile").DefaultCellStyle = TextStyle

            dg.Columns.Add("Email", "Email")
            dg.Columns("Email").DataPropertyName = "Email"
            dg.Columns("Email").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            dg.Columns("Email").DefaultCellStyle = TextStyle

            dg.Columns.Add("SupplierVATReg", "VAT No")
            dg.Columns("SupplierVATReg").DataPropertyName = "SupplierVATReg"
            dg.Columns("SupplierVATReg").Width = 90
            dg.Columns("SupplierVATReg").DefaultCellStyle = TextStyle
        End If
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub EditContact(ByVal ContactNumber As Integer)

        ' An authorisation check that returns False stops the edit. If the check itself throws,
        ' the error is only logged and editing goes on.
        Try
            If CheckAuthorisations(mysettings.Dealer_ID) = False Then Exit Sub
        Catch ex As Exception
            AddLogOnLine(ex.Message & " Error on CheckAuthorisations fm1-11876" & " Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError)
        End Try

        Dim contactForm = New fmContact
        contactForm.ContactNumber = ContactNumber

        ' The form is filled from the in-memory row, not from the grid cells, so all eleven fields
        ' are shown even though the grid holds eight.
        Dim row As MTAv3DataSet.ContactsRow = ds.Contacts.FindByContactNumber(ContactNumber)

        With contactForm
            .tbCompanyName.Text = row.CompanyName
            .tbContact.Text = row.Name
            .tbTelephone.Text = row.Telephone
            .tbFax.Text = row.Fax
            .tbMobile.Text = row.Mobile
            .tbEmail.Text = row.Email
            .tbURL.Text = row.URL
            .tbSupplierVATReg.Text = row.SupplierVATReg
            .tbComments.Text = row.Comments
            .tbAddress.Text = row.Address
            .tbPostCode.Text = row.PostCode
        End With

        ' Cancel leaves the row untouched. Any other dialog result writes every field back, even
        ' fields that were not changed.
        If contactForm.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub

        With row
            .CompanyName = contactForm.tbCompanyName.Text
            .Name = contactForm.tbContact.Text
            .Telephone = contactForm.tbTelephone.Text
            .Fax = contactForm.tbFax.Text
            .Mobile = contactForm.tbMobile.Text
            .Email = contactForm.tbEmail.Text
            .URL = contactForm.tbURL.Text
            .SupplierVATReg = contactForm.tbSupplierVATReg.Text
            .Comments = contactForm.tbComments.Text
            ' Line breaks in the address are replaced with ", ", so a two-line "1 High St" and
            ' "Town" is stored as "1 High St, Town" and fits on one grid line.
            .Address = Replace(contactForm.tbAddress.Text, vbNewLine, ", ")
            .PostCode = contactForm.tbPostCode.Text
        End With

        ContactsSource.EndEdit()
        ' Only this one row is sent to the database. The list is then reloaded with an empty
        ' search, so every contact shows whatever was typed in the search box.
        ContactsTableAdapter.Update(row)
        Call SearchContacts("", dgContacts)

    End Sub

    ''' <summary>
    ''' Runs on every keystroke. The columns are built only when the grid is empty, and then the
    ''' search refills the rows from ds.Contacts.
    ''' </summary>
    Public Sub txtbxSearch_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSearchContacts.TextChanged
        Try
            If dgContacts.Rows.Count = 0 Then DrawContactGrid(dgContacts)
            SearchContacts(tbSearchContacts.Text, dgContacts)
        Catch ex As Exception
            AddLogOnLine(ex.Message & " fm1-9397" & " Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError)
        End Try

    End Sub

End Class
