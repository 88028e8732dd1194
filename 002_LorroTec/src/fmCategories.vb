''' <summary>
''' Maintains the cash book category list shown in the dgCategories grid, which is bound to
''' CategoriesSource, and saves changes through CategoriesTableAdapter. Load restores the window,
''' builds the grid's four columns and sorts them by name. The edit and delete handlers rely on that
''' column order. Add, edit and delete each run from a button and a menu item, and Enter, Escape and
''' double-click route to the same handlers. Delete refuses twelve fixed system category names and
''' any category found on a CBInvoices row. Edit still opens for a category in use, but marks the
''' dialog read-only for existing values. Closing the form saves its location to My.Settings.
''' </summary>
Public Class fmCategories
    Public IsCancelled As Boolean = False


    ''' <summary>
    ''' Returns the new category name, or an empty string when the dialog is cancelled or the name
    ''' is a duplicate. The new row is written to the database on its own through the table adapter
    ''' rather than saving the whole table.
    ''' </summary>
    Public Function AddCategory() As String
        Dim FM As New fmCategory
        With FM
            .IsNew = True
            If .ShowDialog = Windows.Forms.DialogResult.Cancel Then Return ""
            ' Only a fully Checked state counts as True, so an Indeterminate checkbox is stored as
            ' False.
            Dim CBVAT As Boolean
            If .CheckBoxVAT.CheckState = CheckState.Checked Then
                CBVAT = True
            Else
                CBVAT = False
            End If
            Dim CBPAndL As Boolean
            If .CheckBoxPandL.CheckState = CheckState.Checked Then
                CBPAndL = True
            Else
                CBPAndL = False
            End If
            Try
                ' Rows.Add takes its values by position, so the order here must follow the
                ' CashBookCategories column order. The VAT rate goes in as the raw text box text.
                Dim A = ds.CashBookCategories.Rows.Add(.tbCategory.Text, .tbVATRate.Text, CBVAT, CBPAndL)
                CategoriesSource.EndEdit()
                CategoriesTableAdapter.Update(CType(A, MTAv3DataSet.CashBookCategoriesRow))
            Catch ex As Exception
                ' Duplicates are recognised only by this text in the exception message, so a
                ' differently worded failure falls through to the log below.
                If InStr(ex.Message, "constrained to be unique") > 0 Then
                    MessageBox.Show("Category '" & .tbCategory.Text & "' already exists.", "Duplicate categories not allowed.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Return ""
                End If
                ' After logging, execution continues to the return below, so a failure that is not
                ' a duplicate still gives the caller the entered name.
                AddLogOnLine(ex.Message & " Error saving category.  fmCategories-38  Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
            End Try
            Return .tbCategory.Text
        End With
    End Function

    ''' <summary>
    ''' Returns True only when the row was found, marked deleted and sent to the database. Every
    ''' refusal or failure returns False, and the caller does not check the result.
    ''' </summary>
    Public Function DeleteCategory(Category As String) As Boolean
        Try
            ' This exception is caught by the enclosing Catch, so a Nothing argument is logged and
            ' gives False rather than reaching the caller.
            If (Category Is Nothing) Then
                Throw New ArgumentNullException("Category")
            End If
            'Can't delete Vehicle Deposits as Vehicle Deposit Returned invoices are automatically generated.
            If Category = "Vehicle Deposits" Or Category = "VAT Exempt" Or Category = "VAT Zero Rated" Or Category = "Vehicle Payments Outstanding" Or Category = "Credit Note" Or Category = "Vehicle Purchases" Or Category = "Road Tax Supplies" Or Category = "Road Tax Purchases" Or Category = "Director's Loan" Or Category = "Warranty Purchases" Or Category = "Warranty Sales" Or Category = "Vehicle Preparation" Then
                ' The name must match one of the twelve protected names exactly, so a differently
                ' spelled variant is not protected.
                MessageBox.Show("The category '" & Category & "' is required by the system for automatic generation of Cashbook invoices and cannot be deleted.", "Deletion of category '" & Category & "' is not allowed.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If
            ' Deletion is blocked while any CBInvoices row uses the name. If the scan itself fails
            ' it returns False, and the delete goes ahead.
            If CategoryInUseWarning(Category) Then
                MessageBox.Show("This category: '" & Category & "' is used in the Cashbook." & vbNewLine & vbNewLine & "It is not possible to delete a category that is already in use." & vbNewLine & vbNewLine & "The only way to delete this category is to find each Cashbook invoice that uses this category and then to change the category.", "Protecting VAT and Profit & Loss Reports.", MessageBoxButtons.OK, MessageBoxIcon.Warning)

                Return False
            End If
        Catch ex As Exception
            AddLogOnLine(ex.Message & " Error deleting Category. fmCategories-80 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
            Return False
        End Try
        Dim Datarow As MTAv3DataSet.CashBookCategoriesRow
        Try
            ' The lookup is by the table key, so a name with no row quietly returns False with no
            ' message.
            Datarow = ds.CashBookCategories.FindByCategory(Category)
            If Datarow Is Nothing Then
                Return False
            End If
            ' Delete only marks the row; the Update call that follows sends that deletion to the
            ' database for this single row.
            Datarow.Delete()
            CategoriesTableAdapter.Update(Datarow)
            Return True

        Catch ex As Exception
            'We get here when Datarow has already been Deleted.
            ErrorDetectedRestartMTA(ex.Message & " fmCategories-72 + Version:" & My.Application.Info.Version.ToString & vbNewLine & ex.ToString, forceRestart.restart)
            ' After the restart request, control jumps to the shared False return.
            GoTo r
        End Try
r:
        Return False
    End Function

    ''' <summary>
    ''' Despite its name this shows no message; it only reports whether any CBInvoices row uses the
    ''' category, stopping at the first match. Any exception while reading rows is logged and
    ''' reported as not in use, which lets edit and delete continue.
    ''' </summary>
    Public Function CategoryInUseWarning(Category As String) As Boolean
        Try
            For Each row As MTAv3DataSet.CBInvoicesRow In ds.CBInvoices
                If row.Category = Category Then
                    Return True
                End If
            Next
            Return False
        Catch ex As Exception
            AddLogOnLine(ex.Message & " Error fmCategories-138 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' The authorisation check stops the add only when it returns False. If it throws, the error is
    ''' logged and the add carries on.
    ''' </summary>
    Public Sub btnAddCategory_Click(sender As Object, e As EventArgs) Handles btnAddCategory.Click, AddANewCategoryToolStripMenuItem.Click
        Try
            If Not fm1.CheckAuthorisations(mysettings.Dealer_ID) Then
                Exit Sub
            End If
        Catch ex As Exception
            AddLogOnLine(ex.Message & " Error on CheckAuthorisations fmCategories-106 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try
        Dim fm As New fmCategory
        With fm
            Try
                .IsNew = True
                If .ShowDialog = Windows.Forms.DialogResult.Cancel Then
                    Exit Sub
                End If
            Catch ex As Exception
                ' Only a uniqueness failure is reported. Any other exception from the dialog is
                ' ignored, and the grid is still redrawn below.
                If InStr(ex.Message, "is constrained to be unique") > 0 Then
                    MessageBox.Show("This category already exists.", "No changes made to Categories table.")
                    Exit Sub
                Else 'eat exception

                End If
            End Try
        End With
        Try
            ' Redrawing rebinds the grid, then the row with the entered name is selected and
            ' scrolled into view. If no row matches, FindValue returns Nothing, and the resulting
            ' exception is logged.
            DrawGrid()
            Dim dr As DataGridViewRow = FindValue(fm.tbCategory.Text)
            dr.Selected = True
            Me.dgCategories.FirstDisplayedScrollingRowIndex = Me.dgCategories.SelectedRows(0).Index
        Catch ex As Exception
            AddLogOnLine(ex.Message & " Error on adding a category.  fmCategories-159. Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try
    End Sub
    ''' <summary>
    ''' Scans grid rows in display order and returns the first whose Category cell text equals the
    ''' name exactly. A cell whose Value is Nothing throws on ToString, and that is logged and gives
    ''' Nothing.
    ''' </summary>
    Public Function FindValue(Category As String) As DataGridViewRow
        Try
            For Each dr As DataGridViewRow In dgCategories.Rows
                If dr.Cells("Category").Value.ToString = Category Then
                    Return dr
                End If
            Next
            Return Nothing
        Catch ex As Exception
            AddLogOnLine(ex.Message & " Error on search for category. fmCategories-145.  Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Reads the selected row by column position: 0 name, 1 VAT rate, 2 VAT report flag, 3 profit
    ''' and loss flag, as DrawGrid builds them.
    ''' </summary>
    Private Sub btnEditCategory_Click(sender As Object, e As EventArgs) Handles btnEditCategory.Click, EditTheSelectedCategoryToolStripMenuItem.Click
        If dgCategories.SelectedRows.Count = 0 Then
            MessageBox.Show("Highlight the row to be edited.", "No row selected", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        'Store active cell details in variables
        Dim VATPresent As Boolean
        Dim vatText As String = dgCategories.SelectedRows(0).Cells(2).Value.ToString
        ' The flag cell must read exactly "True" or "False". Anything else, such as an empty
        ' value, ends the edit without a message.
        Select Case vatText
            Case "True"
                VATPresent = True
            Case "False"
                VATPresent = False
            Case Else
                Exit Sub
        End Select
        Dim PandL As Boolean
        Dim pAndLText As String = dgCategories.SelectedRows(0).Cells(3).Value.ToString
        Select Case pAndLText
            Case "True"
                PandL = True
            Case "False"
                PandL = False
            Case Else
                Exit Sub
        End Select
        ' The rate cell is passed as an Object and converted implicitly to Double; an empty or
        ' non-numeric rate is passed as 0.
        EditCategory(dgCategories.SelectedRows(0).Cells(0).Value.ToString, If(IsNumeric(dgCategories.SelectedRows(0).Cells(1).Value), dgCategories.SelectedRows(0).Cells(1).Value, 0), VATPresent, PandL)
    End Sub

    Private Sub btnDeleteCategory_Click(sender As Object, e As EventArgs) Handles btnDeleteCategory.Click, DeleteTheSelectedCategoryToolStripMenuItem.Click
        Try
            ' Same pattern as adding: a thrown authorisation error is logged and does not block
            ' the delete.
            If Not fm1.CheckAuthorisations(mysettings.Dealer_ID) Then
                Exit Sub
            End If
        Catch ex As Exception
            AddLogOnLine(ex.Message & " Error on CheckAuthorisations fmCategories-175 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try
        If dgCategories.SelectedRows.Count = 0 Then
            MessageBox.Show("Highlight the row to be deleted.", "No row selected", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' The name comes from column 0 of the first selected row, and DeleteCategory's result is
        ' not used here.
        Dim CategoryToDelete As String = dgCategories.SelectedRows(0).Cells(0).Value.ToString
        DeleteCategory(CategoryToDelete)

    End Sub
    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        ' Setting Checked raises CheckedChanged only when the value actually changes, so the
        ' handler is also called directly to cover a button that was already checked.
        fm1.radbtnCategories.Checked = True
        fm1.radbtnCategories_CheckedChanged(Nothing, Nothing)
    End Sub
    Private Sub fmCategories_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' The location must be written before Settings.Save for it to persist. The window is then
        ' taken out of the minimised state.
        SetLocation()
        My.Settings.Save()
        SetNormalState()
    End Sub

    Public Sub SetLocation()
        My.Settings.fmCategoriesLocation = Me.Location
    End Sub

    Private Sub fmCategories_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' SuppressKeyPress keeps Escape and Enter from reaching the focused control, so Enter
        ' opens the edit instead of moving the grid to the next row.
        If e.KeyCode = Keys.Escape Then
            btnFinished.PerformClick()
            e.SuppressKeyPress = True
        End If


        If e.KeyCode = Keys.Enter Then
            ' This menu item is handled by btnEditCategory_Click, so Enter follows the same path
            ' as the edit button.
            EditTheSelectedCategoryToolStripMenuItem.PerformClick()
            e.SuppressKeyPress = True
        End If
    End Sub

    ''' <summary>
    ''' An in-use warning is shown first but does not stop the edit; it only sets a flag that makes
    ''' the dialog read-only for existing values. Names blocked by fmCategory exit silently, even
    ''' after the warning. Names that allow only a rate change go to the rate-only dialog.
    ''' </summary>
    Public Sub EditCategory(ThisCategory As String, VATRate As Double, VATChecked As Boolean, PandLChecked As Boolean)
        Dim CategoryInUse As Boolean = False
        If CategoryInUseWarning(ThisCategory) Then
            MessageBox.Show("This category: '" & ThisCategory & "' is used in the Cashbook." & vbNewLine & vbNewLine & "It is not possible to edit a category name or VAT Rate that is already in use." & vbNewLine & vbNewLine & "The only way to edit the category name or VAT rate is to find each Cashbook Invoice that uses this category and then to change the category to another one." & vbNewLine & vbNewLine & "You can change which reports this category may be displayed in.", "Protecting VAT and Profit & Loss Reports.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            CategoryInUse = True
        End If
        If fmCategory.TheCategoryNameCannotBeChanged(ThisCategory) = True Then Exit Sub
        If fmCategory.TheCategoryVATRateOnlyCanBeChanged(ThisCategory) Then
            EditCategoryRateOnly(ThisCategory)
            Exit Sub
        End If

        With New fmCategory
            .Category = ThisCategory
            .VATRate = VATRate
            ' FormatNumber with 2 decimals, a leading zero and digit grouping turns 20 into
            ' "20.00" and 0.5 into "0.50".
            .tbVATRate.Text = (FormatNumber(.VATRate, 2, TriState.True, TriState.False, TriState.True))
            If VATChecked = True Then ' lends itself to a third not allocated option
                .CheckBoxVAT.Checked = True
            Else
                .CheckBoxVAT.Checked = False
            End If
            If PandLChecked = True Then ' lends itself to a third not allocated option
                .CheckBoxPandL.Checked = True
            Else
                .CheckBoxPandL.Checked = False
            End If

            .ReadOnlyForExisting = CategoryInUse
            .Text = "Edit Category"
            .ShowDialog()
        End With
    End Sub

    ''' <summary>
    ''' Opens the dialog for a category whose VAT rate alone may change. Before showing it, any
    ''' pending changes to the whole CashBookCategories table are saved. "Vehicle Payments
    ''' Outstanding" takes its starting rate from the default VAT setting instead of its stored row.
    ''' </summary>
    Private Sub EditCategoryRateOnly(ThisCategory As String)
        Dim fm As New fmCategory

        Dim Category As MTAv3DataSet.CashBookCategoriesRow = Nothing
        If ThisCategory = "Vehicle Payments Outstanding" Then
            fm.VATRate = mysettings.DefaultVATRate
        Else
            Category = ds.CashBookCategories.FindByCategory(ThisCategory)
            ' A missing row is logged and ends the edit without any dialog.
            If Category Is Nothing Then
                AddLogOnLine("Category is nothing on EditCategoryRateOnly Version:" & My.Application.Info.Version.ToString, "fmCategories-238", LogCode.CodeError, 0)
                Return
            End If
            fm.Category = ThisCategory
            ' The VAT box is ticked and the name locked only when the stored rate text is numeric.
            ' For example, "20" becomes 20D, while empty or non-numeric text leaves the dialog's
            ' defaults.
            If IsNumeric(Category.VATRate) And Category.VATRate <> "" Then
                fm.VATRate = CDec(Category.VATRate)
                fm.CheckBoxVAT.CheckState = CheckState.Checked
                fm.tbCategory.ReadOnly = True
            End If
        End If

        Try
            CategoriesSource.EndEdit()
            ' A failure here is logged without the exception text, and the dialog still opens
            ' afterwards.
            CategoriesTableAdapter.Update(ds.CashBookCategories)
        Catch ex As Exception
            AddLogOnLine("Category not saved. Version:" & My.Application.Info.Version.ToString, "fmCategories-251", LogCode.CodeError, 0)
        End Try

        With fm
            .ActiveControl = fm.tbVATRate
            .IsNew = False
            .Category = ThisCategory
            Dim PAndLRow As MTAv3DataSet.CashBookCategoriesRow = ds.CashBookCategories.FindByCategory(ThisCategory)
            ' The dialog gets the stored rate text, while both report flags are forced to True
            ' whatever the row holds.
            .VATRateString = PAndLRow.VATRate
            .PandLChecked = True
            .VATChecked = True
            .ShowDialog()
        End With
    End Sub


    Private Sub dgCategories_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs) Handles dgCategories.CellMouseDown
        CellMouseDown(dgCategories, e.RowIndex, e.ColumnIndex)
    End Sub

    Private Sub ToolTip1_Popup(sender As Object, e As PopupEventArgs) Handles ToolTip1.Popup
        ' The tooltip text is shown in the status strip instead, and cancelling the popup keeps
        ' the tooltip itself from appearing.
        ToolStripStatusLabel1.Text = ToolTip1.GetToolTip(e.AssociatedControl)
        e.Cancel = True
    End Sub


    ''' <summary>
    ''' Rebuilds the grid columns by hand and binds each to a data column by DataPropertyName. Their
    ''' order 0 to 3 is what the edit and delete handlers read by index. Col2stype is shared by the
    ''' VAT rate and VAT report columns.
    ''' </summary>
    Public Sub DrawGrid()
        dgCategories.DataSource = CategoriesSource
        dgCategories.AutoGenerateColumns = False ' Mono makes the columns again when one is added after Clear
        dgCategories.Columns.Clear()

        ' this must go after the above statement
        Dim Col1stype As New DataGridViewCellStyle() With {
            .BackColor = SystemColors.ButtonFace,
            .SelectionBackColor = Color.Teal
        }
        Dim Col2stype As New DataGridViewCellStyle() With {
            .BackColor = SystemColors.ButtonFace,
            .SelectionBackColor = Color.Teal,
            .Alignment = DataGridViewContentAlignment.MiddleCenter,
            .Format = "0.00"
        }
        Dim Col3stype As New DataGridViewCellStyle() With {
            .BackColor = SystemColors.ButtonFace,
            .SelectionBackColor = Color.Teal,
            .Alignment = DataGridViewContentAlignment.MiddleCenter
        }
        dgCategories.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        ' The column name "Category" is what FindValue and SortCategories use to look the column
        ' up, so it must stay unchanged.
        dgCategories.Columns.Add("Category", "Categories")
        dgCategories.Columns("Category").DataPropertyName = "Category"
        dgCategories.Columns("Category").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        dgCategories.Columns("Category").DefaultCellStyle = Col1stype

        dgCategories.Columns.Add("VATRate", "VAT Rate (%)")
        dgCategories.Columns("VATRate").DataPropertyName = "VATRate"
        dgCategories.Columns("VATRate").Width = 110
        dgCategories.Columns("VATRate").DefaultCellStyle = Col2stype

        dgCategories.Columns.Add("IncludeOnVATReport", "Include on VAT Report")
        dgCategories.Columns("IncludeOnVATReport").DataPropertyName = "IncludeOnVATReport"
        dgCategories.Columns("IncludeOnVATReport").Width = 110
        dgCategories.Columns("IncludeOnVATReport").DefaultCellStyle = Col2stype

        dgCategories.Columns.Add("IncludeOnProfitAndLoss", "Include on Profit and Loss Report")
        dgCategories.Columns("IncludeOnProfitAndLoss").DataPropertyName = "IncludeOnProfitAndLoss"
        dgCategories.Columns("IncludeOnProfitAndLoss").Width = 110
        dgCategories.Columns("IncludeOnProfitAndLoss").DefaultCellStyle = Col3stype
        dgCategories.DataSource = Nothing ' Mono fills columns added to a bound grid only when it is bound again
        dgCategories.DataSource = CategoriesSource
    End Sub

    Public Sub SetNormalState()
        If WindowState = FormWindowState.Minimized Then
            WindowState = FormWindowState.Normal
        End If
    End Sub

    Public Sub SortCategories()
        Try
            ' On a bound grid the sort goes through the binding source. If the source cannot sort,
            ' the exception is logged and the grid keeps its order.
            dgCategories.Sort(dgCategories.Columns("Category"), System.ComponentModel.ListSortDirection.Ascending)
        Catch ex As Exception
            AddLogOnLine(ex.Message & " cat-357 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try
    End Sub

    Private Sub fmCategories_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' DrawGrid must run before SortCategories, because the sort looks up the "Category" column
        ' that DrawGrid creates.
        SetNormalState()
        DrawGrid()
        SortCategories()
    End Sub

    Private Sub btnAddCategory_MouseEnter(sender As Object, e As EventArgs) Handles btnAddCategory.MouseEnter, btnDeleteCategory.MouseEnter, btnEditCategory.MouseEnter, btnPrint.MouseEnter
        ' These shared handlers give all four action buttons the same hover and enabled styling,
        ' while the Finished button uses the green variants.
        EnterButton(sender)
    End Sub

    Private Sub btnAddCategory_MouseLeave(sender As Object, e As EventArgs) Handles btnAddCategory.MouseLeave, btnDeleteCategory.MouseLeave, btnEditCategory.MouseLeave, btnPrint.MouseLeave
        LeaveButton(sender)
    End Sub
    Private Sub btnAddCategory_EnabledChanged(sender As Object, e As EventArgs) Handles btnAddCategory.EnabledChanged, btnDeleteCategory.EnabledChanged, btnEditCategory.EnabledChanged, btnPrint.EnabledChanged
        EnableBorderOnButton(sender)
    End Sub

    Private Sub btnFinished_MouseEnter(sender As Object, e As EventArgs) Handles btnFinished.MouseEnter
        EnterGreenButton(btnFinished)
    End Sub

    Private Sub btnFinished_MouseLeave(sender As Object, e As EventArgs) Handles btnFinished.MouseLeave
        LeaveGreenButton(btnFinished)
    End Sub

    Private Sub dgCategories_CellMouseDoubleClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles dgCategories.CellMouseDoubleClick
        btnEditCategory.PerformClick()
    End Sub

    Private Sub tbStandardVAT_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tbStandardVAT.KeyPress, tbReducedVAT.KeyPress
        ' The character returned by IsAmountOnlyChar replaces the typed one, so both VAT text
        ' boxes share the same keystroke filter.
        e.KeyChar = IsAmountOnlyChar(e.KeyChar)
    End Sub

    ''' <summary>
    ''' Copies the standard and reduced VAT text boxes into mysettings. Escape reaches this handler
    ''' too, through PerformClick.
    ''' </summary>
    Private Sub btnFinished_Click(sender As Object, e As EventArgs) Handles btnFinished.Click
        'set the various rates of VAT to whatever the changes are.
        mysettings.DefaultVATRate = tbStandardVAT.Text
        mysettings.LowerVATrate = tbReducedVAT.Text

    End Sub
End Class
