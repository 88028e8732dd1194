Imports System.ComponentModel

''' <summary>
''' Maintains the warranty table. Rows are keyed by WarrantyType, "No warranty implied or given"
''' cannot be edited or deleted, and warranties used on a sales invoice are blocked from change.
''' </summary>
Public Class fmWarrantyTypes

    Private Sub EditWarranty(ByVal WarrantyType As String)
        ' fmWT-01

        'this instantiates the form fmWarranty for either a new value, or for editing an
        'existing value. In this case editing an existing value.

        Dim myWarranty As New fmWarranty
        Dim WarrantyRowToEdit As MTAv3DataSet.WarrantyRow = Nothing
        Dim intRowNumber As Integer

        ' The fall-back warranty is refused by exact name before anything is loaded.
        If WarrantyType = "No warranty implied or given" Then
            MessageBox.Show("The entry in the warranty table for 'No warranty implied or given' cannot be edited (to avoid errors).", "Protected entry in warranty list.  Unable to edit. ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        myWarranty.IsNewWarranty = False
        ' Find returns the position of the matching WarrantyType in the binding source.
        intRowNumber = WarrantiesSource.Find("WarrantyType", WarrantyType)

        'this loads values from the DB into the form fmWarranty before opening it
        'use rowcursor to find the correct values to edit
        Dim rowcurr As DataRowView
        rowcurr = WarrantiesSource(intRowNumber)
        ' Snapshot of the stored values taken before the dialog opens, so the in-use check after
        ' OK can compare against what was there.
        Dim WarrantyTypeI As String = rowcurr("WarrantyType").ToString
        Dim CompanyI As String = rowcurr("Company").ToString
        Dim DealerPriceI As Decimal = rowcurr("DealerPrice")
        Dim DealerCostI As Decimal = rowcurr("DealerCost")
        Dim VATI As String = rowcurr("VAT").ToString

        If rowcurr("VAT").ToString = "Yes" Then myWarranty.chbxVAT.CheckState = CheckState.Checked Else myWarranty.chbxVAT.CheckState = CheckState.Unchecked

        'use the sql-filled datatable to find the correct values to edit
        WarrantyRowToEdit = ds.Warranty.FindByWarrantyType(WarrantyType)

        'populate the existing warranty details into via myWarranty so they can be edited.
        If WarrantyRowToEdit("VAT").ToString = "Yes" Then
            myWarranty.chbxVAT.CheckState = CheckState.Checked
        ElseIf WarrantyRowToEdit("VAT").ToString = "No" Then
            myWarranty.chbxVAT.CheckState = CheckState.Unchecked
        Else
            ' Any VAT value other than "Yes" or "No" shows as Indeterminate. On save, anything not
            ' Checked is written as "No".
            myWarranty.chbxVAT.CheckState = CheckState.Indeterminate
        End If
        myWarranty.tbWarrantyType.Text = WarrantyRowToEdit.WarrantyType
        ' Two decimals, no parentheses for negatives, digit grouping on. For example, 1234.5 shows
        ' as 1,234.50 with the culture's currency symbol.
        myWarranty.tbCost.Text = FormatCurrency(WarrantyRowToEdit.DealerCost, 2, TriState.True, TriState.False, TriState.True)
        myWarranty.tbRetail.Text = FormatCurrency(WarrantyRowToEdit.DealerPrice, 2, TriState.True, TriState.False, TriState.True)
        myWarranty.combCompany.Text = WarrantyRowToEdit.Company

        ' CheckWarrantyInUse shows its own message, so the caller leaves without a further prompt.
        ' The check runs before the dialog opens, so an in-use warranty never reaches the editor.
        If CheckWarrantyInUse(WarrantyRowToEdit.WarrantyType) = True Then Exit Sub

        Dim dr As DialogResult = myWarranty.ShowDialog()
        If dr = System.Windows.Forms.DialogResult.OK Then
            ' this updates the stock row in DB
            Try
                ' The rename is assigned on its own, before any other field, because WarrantyType
                ' is the table's unique key. A duplicate name throws here, and the edit stops with
                ' the other fields still holding their old values.
                WarrantyRowToEdit.WarrantyType = myWarranty.tbWarrantyType.Text
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Please try another value or abandon this operation.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End Try


            'If a sales invoice has already been fully entered, only try to update the dealer price, cost and company, as
            'all other possible values have already been used to calculate the final stock values.
            'Look through all the invoices for a reference to the stock item.
            If CheckWarrantyInUse(WarrantyRowToEdit.WarrantyType) = True Then
                If WarrantyRowToEdit.Company <> CompanyI Or WarrantyRowToEdit.DealerPrice <> DealerPriceI Or WarrantyRowToEdit.DealerCost <> DealerCostI Or WarrantyRowToEdit.VAT <> VATI Then
                    MessageBox.Show("This warranty is currently in use and may not be edited in order to perserve the integrity of the data file", "Warranties already in use cannot be edited to avoid data errors", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
            End If


            WarrantyRowToEdit.Company = myWarranty.combCompany.Text

            If myWarranty.chbxVAT.CheckState = CheckState.Checked Then
                WarrantyRowToEdit.VAT = "Yes"
            Else : WarrantyRowToEdit.VAT = "No"
            End If

            ' IsNumeric accepts the currency-formatted text written at 287. Text that is not
            ' numeric leaves the stored price unchanged.
            If IsNumeric(myWarranty.tbRetail.Text) Then WarrantyRowToEdit.DealerPrice = myWarranty.tbRetail.Text
            If IsNumeric(myWarranty.tbCost.Text) Then WarrantyRowToEdit.DealerCost = myWarranty.tbCost.Text

            intRowNumber = WarrantiesSource.Find("WarrantyType", myWarranty.tbWarrantyType.Text)

            ' Validate returns False when a control on this form fails validation. In that case
            ' nothing is written to the database.
            If Me.Validate Then
                Try
                    WarrantiesSource.EndEdit()
                    ' Passing a single row sends only that row's pending change to the database.
                    WarrantiesTableAdapter.Update(WarrantyRowToEdit)
                Catch ex As Exception
                    ' A duplicate is recognised only by this text in the exception message. Any
                    ' other failure is logged and reported, and the grid is still redrawn.
                    If InStr(ex.Message, "constrained to be unique") > 0 Then
                        MessageBox.Show("The warranty type '" & myWarranty.tbWarrantyType.Text & "' is already present in the warranties table.", "Duplicate warranty type not allowed.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If
                    AddLogOnLine(ex.Message & " Error editing warranty. fmWT-61. Version:" & My.Application.Info.Version.ToString, "", LogCode.CodeError, 0)
                    MessageBox.Show(ex.Message, "The warranty changes could not be saved to the database.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
                Try
                    DrawWarrantyGrid()
                Catch ex As Exception
                    AddLogOnLine(ex.Message & " Error drawing warranty grid.  fmWarrantyTypes-80 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
                End Try


            End If

        End If

    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click

        ' Printing is handled by the main form, by selecting its warranties option and calling
        ' that option's handler directly with no sender or arguments.
        fm1.radbtnWarranties.Checked = True
        Call fm1.radbtnWarranties_CheckedChanged(Nothing, Nothing)

    End Sub
    Public Sub btnAddWarranty_Click(sender As Object, e As EventArgs) Handles btnAddWarranty.Click, AddANewWarrantyToolStripMenuItem.Click
        'fmWT-02
        'Add a new warranty entry by opening form fmWarranty in addition mode
        Dim myWarranty As New fmWarranty
        myWarranty.IsNewWarranty = True
        If myWarranty.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub

        Dim WarrantyRow As MTAv3DataSet.WarrantyRow
        WarrantyRow = ds.Warranty.NewRow

        With WarrantyRow
            .Company = myWarranty.combCompany.Text

            ' A blank or non-numeric cost or price leaves that column at the row's default.
            If IsNumeric(myWarranty.tbCost.Text) And myWarranty.tbCost.Text <> "" Then .DealerCost = myWarranty.tbCost.Text
            If IsNumeric(myWarranty.tbRetail.Text) And myWarranty.tbRetail.Text <> "" Then .DealerPrice = myWarranty.tbRetail.Text
            If myWarranty.chbxVAT.CheckState = CheckState.Checked Then
                .VAT = "Yes"
            Else : .VAT = "No"
            End If
            .WarrantyType = myWarranty.tbWarrantyType.Text
        End With

        Try
            ' Rows.Add enforces the unique WarrantyType key. A duplicate is rejected here, before
            ' anything is sent to the database.
            ds.Warranty.Rows.Add(WarrantyRow)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Please try another value or abandon this operation.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

        Try
            WarrantiesSource.EndEdit()
            ' A failed database update is logged and reported, and the row stays in the dataset as Added.
            WarrantiesTableAdapter.Update(WarrantyRow)
        Catch ex As Exception
            AddLogOnLine(ex.Message & " Error adding new warranty.  fmWarrantyTypes-124 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
            MessageBox.Show(ex.Message, "The new warranty could not be saved to the database.", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub btnEditWarranty_Click(sender As Object, e As EventArgs) Handles EditTheSelectedWarrantyToolStripMenuItem.Click, btnEditWarranty.Click
        'fmWT-03
        'Call the sub to edit warranty entries.

        EditWarranty(Me.dgWarranties.CurrentRow.Cells.Item("WarrantyType").Value.ToString)

    End Sub

    ''' <summary>
    ''' Returns True on the first sales invoice whose Warranty_Type matches, after naming its stock
    ''' number. Any exception during the scan is treated as not in use.
    ''' </summary>
    Function CheckWarrantyInUse(ByVal WarrantyType As String) As Boolean
        'fmWT-11
        'Check through the sales invoices to check is the warranty type is currently in use.
        'If true, deletion should not be permitted as it will cause data inconsistency

        Try
            For Each SIR As MTAv3DataSet.SalesInvoiceRow In ds.SalesInvoice
                If SIR Is Nothing Then
                    'do nothing
                Else
                    If SIR.Warranty_Type = WarrantyType Then
                        MessageBox.Show("It is not possible to edit or delete the warranty type '" & WarrantyType & "' because it is currently in use on the Sales Invoice for stock number " & SIR.ExStockNumber.ToString & ".", "To prevent a data file error.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        CheckWarrantyInUse = True
                        Exit Function
                    End If
                End If
            Next
            CheckWarrantyInUse = False
        Catch ex As Exception
            CheckWarrantyInUse = False
        End Try

    End Function

    Private Sub btnDeleteWarranty_Click(sender As Object, e As EventArgs) Handles DeleteTheSelectedWarrantyToolStripMenuItem.Click, btnDeleteWarranty.Click
        'fmWT-12
        'a request to delete a warranty entry. Double check with MsgBox.

        'check authorisations and execute a return statement if not granted
        Try
            ' If the authorisation check itself throws, the error is logged and the delete
            ' continues.
            If fm1.CheckAuthorisations(mysettings.Dealer_ID) = False Then Exit Sub
        Catch ex As Exception
            AddLogOnLine(ex.Message & " Error on CheckAuthorisations fmWarrantyTypes-256 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try


        Me.Cursor = Cursors.WaitCursor

        Try

            'check to see if warranty type is 'No warranty implied or given' - don't allow it to be deleted; it is the fall-back default.
            If lblWarrantyType.Text = "No warranty implied or given" Then
                MessageBox.Show("The entry in the warranty table for 'No warranty implied or given' cannot be deleted (to avoid errors).", "Protected entry in warranty list.  Unable to delete. ", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim strWarrantyType As String = String.Empty

            Dim WarrantyRow As MTAv3DataSet.WarrantyRow

            ' The lookup is by primary key, so the label text must match a WarrantyType exactly.
            WarrantyRow = ds.Warranty.FindByWarrantyType(lblWarrantyType.Text)

            strWarrantyType = WarrantyRow.WarrantyType

            'check to see if this row is already in use on the SalesInvoice; if so it should not be deleted.
            If CheckWarrantyInUse(WarrantyRow.WarrantyType) = True Then Exit Sub

            'confirmatory deletion MsgBox
            'if the MsgBox is answered with No, then leave the sub and do nothing.
            'Otherwise, delete the row, reset the binding and update the datagrid
            If MessageBox.Show("Are you sure that you want to PERMANENTLY delete the warranty type " & strWarrantyType & "?", "Confirmation of permanent deletion required.", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
                WarrantiesSource.EndEdit()
                Exit Sub
            End If


            'delete the row from the database
            WarrantyRow.Delete()

            If WarrantyRow.RowState <> System.Data.DataRowState.Deleted Then
                WarrantyRow.AcceptChanges()
            End If

            Try
                WarrantiesSource.EndEdit()
                WarrantiesTableAdapter.Update(WarrantyRow)
            Catch ex As Exception
                ' A database failure on delete forces an application restart rather than leaving
                ' the dataset and database out of step.
                ErrorDetectedRestartMTA(ex.Message & " fmWarrantyTypes-221 + Version:" & My.Application.Info.Version.ToString & vbNewLine & ex.ToString, forceRestart.restart)
            End Try

        Catch ex As Exception
            ErrorDetectedRestartMTA(ex.Message & " fmWarrantyTypes-224 + Version:" & My.Application.Info.Version.ToString & vbNewLine & ex.ToString, forceRestart.restart)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub dgWarranties_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgWarranties.CellDoubleClick
        'fmWT-14
        EditWarranty(Me.dgWarranties.CurrentRow.Cells.Item("WarrantyType").Value.ToString)
    End Sub

    Private Sub dgWarranties_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs) Handles dgWarranties.CellMouseDown
        CellMouseDown(dgWarranties, e.RowIndex, e.ColumnIndex)
    End Sub

    Private Sub fmWarrantyTypes_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        'fmWT-16
        'save window location to the settings file
        My.Settings.fmWarrantyTypesLocation = Me.Location
        My.Settings.fmWarrantyTypesSize = Me.Size

        'If user has 'restored/maximised/minimised' the formSize may be incorrectly set
        Dim FSize As System.Drawing.Size

        ' The window bounds are meaningless when minimised or maximised, so a fixed size is stored
        ' instead. Its width of 791 is below MinimumSize (994 x 378), so the next load widens the
        ' form to the minimum.
        If Me.WindowState = FormWindowState.Minimized Or Me.WindowState = FormWindowState.Maximized Then
            FSize.Height = 377
            FSize.Width = 791
            My.Settings.fmWarrantyTypesSize = FSize
        End If

        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' The title shows mysettings.DefaultWarranty, so call this after that value changes.
    ''' </summary>
    Private Sub SetWarrantyTypesWindowText()
        'update the text in the form window to reflect the possibly changed default warranty.
        Me.Text = "Warranty Table (Default Warranty is '" & mysettings.DefaultWarranty & "')"
    End Sub

    Private Sub fmWarrantyTypes_Load(sender As Object, e As EventArgs) Handles Me.Load
        'fmWT-17
        'retrieve window location from last use as stored in My.Settings and load the SQL data table (prepopulated) into the fmWarrantyTypes datagrid
        'and redraw the grid (as it is disposed each time the form is launched)
        'set the default warranty as bolded
        Me.Cursor = Cursors.WaitCursor

        If Me.WindowState = FormWindowState.Minimized Then Me.WindowState = FormWindowState.Normal
        Me.Location = My.Settings.fmWarrantyTypesLocation

        'check the location of fmWarrantyTypes to ensure it's on screen - somehow it does wander off
        Dim DefaultSize As System.Drawing.Point
        DefaultSize.X = 300
        DefaultSize.Y = 300

        'coerce the form back onto the MDI host if required 
        If (Me.Location.X < 0 And Me.Location.Y < 0) Then Me.Location = DefaultSize

        'if the location does not exist for some reason, then revert to some reasonable default
        If (Me.Location.X = 300 And Me.Location.Y = 300) Or (Me.Location.X = 0 And Me.Location.Y = 0) Then
            Dim screenWidth, screenHeight As Integer
            Dim workingRectangle As Rectangle = New Rectangle()

            ' Get the working area excluding taskbar.
            workingRectangle = Screen.GetWorkingArea(DefaultSize)

            ' Calculate screen width and location in pixel values.
            screenWidth = CInt(workingRectangle.Width / 2) - CInt(Me.Size.Width / 2)
            ' Centre on the working area of the screen containing 300,300. For example, a 1920 x
            ' 1040 area and a 994 x 378 form give X = 960 - 497 = 463 and Y = 520 - 189 = 331. The
            ' current size is used, because the saved size is applied only afterwards.
            screenHeight = CInt(workingRectangle.Height / 2) - CInt(Me.Size.Height / 2)

            DefaultSize.X = screenWidth
            DefaultSize.Y = screenHeight

            Me.Location = DefaultSize

        Else : Me.Location = My.Settings.fmWarrantyTypesLocation
        End If

        Me.Size = My.Settings.fmWarrantyTypesSize

        'update the text in the form window to reflect the possibly changed default warranty.
        SetWarrantyTypesWindowText()

        Try
            DrawWarrantyGrid()
            'highlight the default warranty in the datagrid, by scanning the first COLUMN (not necessarily the first displayed column) for the value of default
            Try
                ' With exactly one warranty in the table, that row is made the default and saved
                ' to the Settings table. Exit Sub here still runs the outer Finally that restores
                ' the cursor.
                If Me.dgWarranties.RowCount = 1 Then
                    ' Cell indexes follow the order columns are added in DrawWarrantyGrid: 0
                    ' WarrantyType, 4 VAT, 5 DefaultWarranty. Reordering those columns changes
                    ' what these indexes hit.
                    dgWarranties.Rows(0).Cells(5).Value = "Yes"
                    dgWarranties.Rows(0).Cells(4).Value = "No"
                    If mysettings.DefaultWarranty = Me.dgWarranties.Rows(0).Cells(0).Value.ToString Then
                        Exit Sub
                    Else
                        mysettings.DefaultWarranty = Me.dgWarranties.Rows(0).Cells(0).Value.ToString
                        SettingsSource.EndEdit()
                        SettingsTableAdapter.Update(ds.Settings)
                        Exit Sub
                    End If
                End If

            Catch ex As Exception
                AddLogOnLine(ex.Message & " Error on loading warranty single row table. fmWT-237 Version:" & My.Application.Info.Version.ToString, "", LogCode.CodeError, 0)
            End Try

            Dim i As Integer
            For i = 0 To dgWarranties.RowCount - 1
                If Me.dgWarranties.Rows(i).Cells(0).Value.ToString = mysettings.DefaultWarranty Then
                    Me.dgWarranties.Rows(i).Cells(5).Value = "Yes"
                End If
            Next

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error drawing warranty table.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            AddLogOnLine(ex.Message & " fmWT-180 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Binding and columns are set up only while the grid is empty. Later calls only refresh the
    ''' default warranty and re-sort.
    ''' </summary>
    Sub DrawWarrantyGrid()
        Dim MyCellStyle As New System.Windows.Forms.DataGridViewCellStyle
        Dim MyCostStyle As New System.Windows.Forms.DataGridViewCellStyle
        Dim MyTextStyle As New System.Windows.Forms.DataGridViewCellStyle


        'dates and number formatting for gridview cell styles
        MyCellStyle.BackColor = SystemColors.ButtonFace
        MyCellStyle.SelectionBackColor = Color.Teal
        MyTextStyle.BackColor = SystemColors.ButtonFace
        MyTextStyle.SelectionBackColor = Color.Teal
        MyTextStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        MyCostStyle.BackColor = SystemColors.ButtonFace
        MyCostStyle.SelectionBackColor = Color.Teal
        MyCostStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        MyCostStyle.Format = "C2"

        If Me.dgWarranties.Rows.Count = 0 Then

            ' The grid is bound to WarrantiesSource before Fill, so the rows appear as the table
            ' loads.
            Me.dgWarranties.DataSource = WarrantiesSource
            WarrantiesTableAdapter.Fill(ds.Warranty)

            'formatting the datagridview and/or binding style columns to db data
            Me.DataBindings.Clear()
            ' This binding keeps the label on the current WarrantyType, and the delete handler
            ' depends on it.
            Me.lblWarrantyType.DataBindings.Add("text", WarrantiesSource, "WarrantyType")   ' hidden label, set to same value as the top warranty type, and always the current one

            ' get rid of all unneccessary columns

            Me.dgWarranties.Columns.Clear()
            Me.dgWarranties.DataSource = Nothing

            Me.dgWarranties.Columns.Add("WarrantyType", "Warranty Type")
            Me.dgWarranties.Columns.Item("WarrantyType").DataPropertyName = "WarrantyType"
            Me.dgWarranties.Columns.Item("WarrantyType").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            Me.dgWarranties.Columns.Item("WarrantyType").DefaultCellStyle = MyCellStyle

            Me.dgWarranties.Columns.Add("Company", "Company")
            Me.dgWarranties.Columns.Item("Company").DataPropertyName = "Company"
            Me.dgWarranties.Columns.Item("Company").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            Me.dgWarranties.Columns.Item("Company").DefaultCellStyle = TextStyle

            Me.dgWarranties.Columns.Add("DealerCost", "Cost Price")
            Me.dgWarranties.Columns.Item("DealerCost").DataPropertyName = "DealerCost"
            Me.dgWarranties.Columns.Item("DealerCost").Width = 110
            Me.dgWarranties.Columns.Item("DealerCost").DefaultCellStyle = MyCostStyle

            Me.dgWarranties.Columns.Add("DealerPrice", "Retail Price")
            Me.dgWarranties.Columns.Item("DealerPrice").DataPropertyName = "DealerPrice"
            Me.dgWarranties.Columns.Item("DealerPrice").Width = 110
            Me.dgWarranties.Columns.Item("DealerPrice").DefaultCellStyle = MyCostStyle

            Me.dgWarranties.Columns.Add("VAT", "VAT Applies")
            Me.dgWarranties.Columns.Item("VAT").DataPropertyName = "VAT"
            Me.dgWarranties.Columns.Item("VAT").Width = 100
            Me.dgWarranties.Columns.Item("VAT").DefaultCellStyle = MyTextStyle

            Me.dgWarranties.Columns.Add("DefaultWarranty", "Default Warranty")
            Me.dgWarranties.Columns.Item("DefaultWarranty").DataPropertyName = "DefaultWarranty"
            Me.dgWarranties.Columns.Item("DefaultWarranty").Width = 115
            Me.dgWarranties.Columns.Item("DefaultWarranty").DefaultCellStyle = MyTextStyle
            ' Bound once the columns are set up, so that they get their values (under Mono they otherwise stay empty).
            Me.dgWarranties.AutoGenerateColumns = False : Me.dgWarranties.DataSource = WarrantiesSource

            Me.dgWarranties.Sort(dgWarranties.Columns(0), System.ComponentModel.ListSortDirection.Descending)

        End If

        ' My.Settings decides the default. Whenever mysettings already has a value it is
        ' overwritten from My.Settings, unless that is empty. The fall-back name is used only
        ' when both are Nothing.
        If mysettings.DefaultWarranty Is Nothing Then
            If My.Settings.DefaultWarranty Is Nothing Then
                mysettings.DefaultWarranty = "No warranty implied or given"
            Else
                mysettings.DefaultWarranty = My.Settings.DefaultWarranty
            End If
        ElseIf Not String.IsNullOrEmpty(My.Settings.DefaultWarranty) Then
            mysettings.DefaultWarranty = My.Settings.DefaultWarranty
        End If


        'sort by warranty type 
        Try
            ' This ascending sort is the order the user finally sees.
            Me.dgWarranties.Sort(Me.dgWarranties.Columns("WarrantyType"), System.ComponentModel.ListSortDirection.Ascending)
        Catch ex1 As ConstraintException
            AddLogOnLine(ex1.Message & " fmWT-243 Version:" & My.Application.Info.Version.ToString, ex1.ToString, LogCode.CodeError, 0)
        Catch ex As Exception
            AddLogOnLine(ex.Message & " fmWT-245 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub btnPrint_MouseEnter(sender As Object, e As EventArgs) Handles btnEditWarranty.MouseEnter, btnPrint.MouseEnter, btnAddWarranty.MouseEnter, btnDeleteWarranty.MouseEnter, btnSetDefault.MouseEnter
        'highlight the possible buttons when mouse goes into the relevant button
        ' fmWT-18
        EnterButton(sender)
    End Sub

    Private Sub btnPrint_MouseLeave(sender As Object, e As EventArgs) Handles btnEditWarranty.MouseLeave, btnPrint.MouseLeave, btnAddWarranty.MouseLeave, btnDeleteWarranty.MouseLeave, btnSetDefault.MouseLeave
        LeaveButton(sender)
    End Sub

    Private Sub btnPrint_EnabledChanged(sender As Object, e As EventArgs) Handles btnEditWarranty.EnabledChanged, btnPrint.EnabledChanged, btnAddWarranty.EnabledChanged, btnDeleteWarranty.EnabledChanged
        EnableBorderOnButton(sender)
    End Sub

    Private Sub btnFinished_MouseEnter(sender As Object, e As EventArgs) Handles btnFinished.MouseEnter
        EnterGreenButton(sender)
    End Sub

    Private Sub btnFinished_MouseLeave(sender As Object, e As EventArgs) Handles btnFinished.MouseLeave
        LeaveGreenButton(sender)
    End Sub

    Private Sub btnSetDefault_Click(sender As Object, e As EventArgs) Handles btnSetDefault.Click
        'make the selected warranty in the datagrid, the default warranty
        Dim selectedrows As DataGridViewSelectedRowCollection = Me.dgWarranties.SelectedRows

        If IsNothing(selectedrows) = True Then Exit Sub
        If IsNothing(dgWarranties.SelectedRows(0).Cells(0).Value) = True Then Exit Sub

        'reset the text in 'set as default' on all the rows
        Dim i As Integer

        ' The default marker is cleared on every row so that only the newly chosen row shows
        ' "Yes".
        For i = 0 To dgWarranties.RowCount - 1
            Me.dgWarranties.Rows(i).Cells(5).Value = ""
        Next

        ' The default is kept in two places: mysettings, which is saved to the Settings table, and
        ' My.Settings, which is saved to the user settings file.
        mysettings.DefaultWarranty = dgWarranties.SelectedRows(0).Cells(0).Value.ToString
        My.Settings.DefaultWarranty = dgWarranties.SelectedRows(0).Cells(0).Value.ToString

        Try
            ' The user settings file is saved first, so it keeps the new default even if the
            ' Settings table update fails, which is only logged.
            My.Settings.Save()
            SettingsSource.EndEdit()
            SettingsTableAdapter.Update(ds.Settings)
        Catch ex As Exception
            AddLogOnLine(ex.Message & " Error updating warranty default. fmWT-361 Version:" & My.Application.Info.Version.ToString, "", LogCode.CodeError, 0)
        End Try

        dgWarranties.SelectedRows(0).Cells(5).Value = "Yes"
        SetWarrantyTypesWindowText()

    End Sub
End Class
