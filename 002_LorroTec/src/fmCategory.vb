Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.ComponentModel
''' <summary>
''' This dialog adds or edits one cashbook category. Before showing it, the caller sets IsNew,
''' Category and ReadOnlyForExisting. Afterwards it reads Category back; after an add it is the
''' saved name, or empty when nothing was added.
''' </summary>
Public Class fmCategory

    ''' <summary>
    ''' True if the category is new and therefore should be added into the database. This variable should be set before this 
    ''' form is created to add a new category or cleared before this form is created when editing an existing category.
    ''' Upon exit however, it should then be checked to get the details of the editted category.
    ''' </summary>
    Public IsNew As Boolean = False

    ''' <summary>
    ''' This is the input and output variable for the category name. On input it contains the name of the category being 
    ''' editted (or matchined value when the category is new) and upon exit it contains the value of the category name.
    ''' </summary>
    Public Category As String

    ''' <summary>
    ''' This is the input and output variable for the VAT rate associated with the outputted Category. It can be read as a formatted
    ''' string where it is a percentage with two decimal places and % sybol. It is outputted therefore as a formatted string
    ''' with percentage sysmbol % appended.
    ''' </summary>
    Public VATRateString As String

    ''' <summary>
    ''' This variable will hold the VAT rate obtained as a percent value as a Double data type. So for 20% VAT this variable will
    ''' contain the value 20 and not 0.2 as fractions might imply.
    ''' </summary>
    Public VATRate As Double

    ''' <summary>
    ''' On input this variable is a match for the checked state of the PandL checkbox. On output the orgiginal or changed value
    ''' is returned.
    ''' </summary>
    Public PandLChecked As Boolean = False

    ''' <summary>
    ''' On input this variable is a match for the checked state of the VAT checkbox. On output the orgiginal or changed value
    ''' is returned.
    ''' </summary>
    Public VATChecked As Boolean = False

    ''' <summary>
    ''' On input this variable will be set True when some categories are to be read only on this form. This can be set when required 
    ''' but must be set False when no category is read only.
    ''' </summary>
    Public ReadOnlyForExisting As Boolean = False

    ''' <summary>
    ''' Should be run before category named Category can be changed. Certain pre-defined categories are reserved for 
    ''' automatic processing of invoices in the system and so they cannot be changed. If the category referred to by Category
    ''' canot be changed, this function will return True and a MessageBox will display the reason why it cannot be changed.
    ''' The caller to this function should then ignore the edit action.
    ''' </summary>
    ''' <param name="Category">Category being checked for editing.</param>
    ''' <returns>True if the Category cannot be edited (changed) for its category name.</returns>
    Public Function TheCategoryNameCannotBeChanged(ByVal Category As String) As Boolean

        Try

            ' A Nothing category is thrown, logged by the catch below and reported as changeable
            ' (False).
            If IsNothing(Category) Then Throw New ArgumentNullException("Category")

            ' Only these exact names are protected. Any other name, including a slightly different
            ' spelling, is reported as changeable.
            If Category = "Vehicle Deposits" Or Category = "VAT Exempt" Or Category = "VAT Zero Rated" Or Category = "Vehicle Payments Outstanding" Or
               Category = "Credit Note" Or Category = "Vehicle Purchases" Or Category = "Road Tax Supplies" Or Category = "Road Tax Purchases" Or
                Category = "Director's Loan" Or Category = "Vehicle Preparation" Then
                MessageBox.Show("The category '" & Category & "' is required by the system for automatic generation of Cashbook invoices and cannot be changed.",
                                "Editing of category '" & Category & "' is not allowed.",
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Information)
                ' True tells the caller to ignore the edit. The explanation has already been
                ' shown, so the caller needs no message of its own.
                Return True

            End If

            Return False

        Catch ex As Exception

            AddLogOnLine(ex.Message & " Error editing Category. fmCategory-34 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
            Return False

        End Try

    End Function

    ''' <summary>
    ''' Should be run before category named Category can have its VAT rate changed. Certain pre-defined categories are reserved for 
    ''' automatic processing of invoices in the system and so their VAT rate cannot be changed. Additionally, the name of the 
    ''' category cannot be changed but the VAT rate and the inclusion tick boxes for VAT and Profit & Loss can be changed.
    ''' </summary>
    ''' <param name="Category">Category being checked for editing of VAT rate.</param>
    ''' <returns>True if the Category's VAT rate cannot be edited (changed).</returns>
    Public Function TheCategoryVATRateOnlyCanBeChanged(ByVal Category As String) As Boolean

        Try

            ' As in TheCategoryNameCannotBeChanged, a Nothing category is logged and treated as
            ' changeable (False).
            If IsNothing(Category) Then Throw New ArgumentNullException("Category")

            ' For these two names the name itself is locked, but the VAT rate and both ticks may
            ' still be changed by the caller.
            If Category = "Warranty Sales" Or Category = "Warranty Purchases" Then
                MessageBox.Show("The category '" & Category & "' is required by the system for automatic generation of Cashbook invoices and cannot be changed but the VAT rate and tick boxes can be.",
                                "Editing of category name '" & Category & "' is not allowed.",
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Information)
                Return True

            End If

            Return False

        Catch ex As Exception

            AddLogOnLine(ex.Message & " Error editing Category. fmCategory-55 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
            Return False

        End Try

    End Function

    Private Function ValidateCategory() As Boolean

        '*******************************************************************************************
        ' This procedure validates all the entries in the fields and highlights any errors. Where 
        ' all entries are valid then a true status is returned otherwise false.
        '*******************************************************************************************

        'First the category
        Dim BlanksOK As Boolean = False
        If tbCategory.Text = String.Empty Then
            ErrorProvider1.SetError(tbCategory, "A category is required to continue.")
        Else
            ErrorProvider1.SetError(tbCategory, String.Empty)
            BlanksOK = True
        End If

        'Now the VAT rate
        Dim VATOK As Boolean = False
        If tbVATRate.Text = String.Empty Then
            ErrorProvider1.SetError(tbVATRate, "An VAT rate is required to continue.")
        Else
            ErrorProvider1.SetError(tbVATRate, String.Empty)
            VATOK = True
        End If
        If tbVATRate.Text <> String.Empty Then
            ErrorProvider1.SetError(tbVATRate, String.Empty)
            VATOK = True
        End If

        ' Both flags must be true. The VAT rate is only checked for being present because
        ' btnFinished_Click runs tbVATRate_Leave first, which clears a non-numeric or negative
        ' entry. Such an entry therefore shows up here as a missing rate.
        Return BlanksOK And VATOK

    End Function

    Private Sub txtbxVATRate_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles tbVATRate.Enter

        '*******************************************************************************************
        ' This procedure strips a percent sign character from the string contained in the tbVATRate
        ' if present so that only the number remains to be edited.
        '*******************************************************************************************

        If tbVATRate.Text = String.Empty Then Exit Sub
        ' This strips a trailing "%" so that "20.00%" is edited as "20.00". Like the save path, it
        ' drops the last character.
        If InStr(tbVATRate.Text, "%", CompareMethod.Text) > 0 Then
            tbVATRate.Text = Microsoft.VisualBasic.Left(tbVATRate.Text, Len(tbVATRate.Text) - 1)
        End If

    End Sub
    ''' <summary>
    ''' This rolls back any pending edit on CategoriesSource. The designer gives the button
    ''' DialogResult.Cancel, so the form closes as well.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click

        '*******************************************************************************************
        ' This procedure cancels any edits made
        '*******************************************************************************************

        CategoriesSource.CancelEdit()

        Return

    End Sub
    Private Function SaveNewCategory() As String

        '************************************************************************************************************
        ' This procedure inserts the values entered on this form into a new record and adds it to the database.
        ' It returns the category name, or an empty string when the category could not be added.
        '************************************************************************************************************

        'Create a new row to receive the data entered on this form
        Dim myNewRecord As MTAv3DataSet.CashBookCategoriesRow
        ' The new row is detached from the table until AddCashBookCategoriesRow below puts it in.
        myNewRecord = ds.CashBookCategories.NewCashBookCategoriesRow

        'Start adding data in all columns.
        myNewRecord.Category = tbCategory.Text

        ' When the text is not numeric, VATRate keeps the value btnFinished_Click gave it.
        If IsNumeric(tbVATRate.Text) And tbVATRate.Text <> "" Then

            VATRate = tbVATRate.Text

            VATRate = CheckDecimalPrecisionIsTwo(VATRate)

        End If

        ' The rate is stored as text with two decimals and no % sign. For example, 20 becomes
        ' "20.00" and 0.5 becomes "0.50".
        myNewRecord.VATRate = FormatNumber(VATRate, 2, TriState.True, TriState.False, TriState.True).ToString

        Select Case CheckBoxVAT.CheckState

            Case Windows.Forms.CheckState.Checked

                myNewRecord.IncludeOnVATReport = True

            Case Windows.Forms.CheckState.Unchecked

                myNewRecord.IncludeOnVATReport = False

            ' The designer leaves ThreeState off, so a click cannot produce this state. If it were
            ' set in code, the column would keep the new row's default.
            Case Windows.Forms.CheckState.Indeterminate

                'Not expected to happen

        End Select

        Select Case CheckBoxPandL.CheckState

            Case Windows.Forms.CheckState.Checked

                myNewRecord.IncludeOnProfitAndLoss = True

            Case Windows.Forms.CheckState.Unchecked

                myNewRecord.IncludeOnProfitAndLoss = False

            Case Windows.Forms.CheckState.Indeterminate

                'Not expected to happen

        End Select

        ' The row is added to the DataSet table before the adapter update, because the adapter
        ' only writes rows that belong to the table.
        Try

            'Add the new entry to the dataset
            ds.CashBookCategories.AddCashBookCategoriesRow(myNewRecord)

            'Add the row to the database
            CategoriesTableAdapter.Update(myNewRecord)

        Catch ex As DBConcurrencyException

            ' A concurrency failure goes to the restart routine instead of a message.
            ErrorDetectedRestartMTA(ex.Message & " fmCategories-151 + Version:" & My.Application.Info.Version.ToString & vbNewLine & ex.ToString, forceRestart.restart)

        Catch ex As ConstraintException

            If InStr(ex.Message, "Column 'Category' is constrained to be unique.", CompareMethod.Binary) = 0 Then

                'Allow the row to be added to the table.
                ds.CashBookCategories.AddCashBookCategoriesRow(myNewRecord)

            Else

                MessageBox.Show("The category " & myNewRecord.Category & " is already present in the categories list.",
                                "Duplicate categories not allowed.",
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Information)

                CategoriesSource.CancelEdit()

                ' An empty string tells btnFinished_Click that nothing was added, and Category is
                ' set to empty.
                Return ("")

            End If

        Catch ex As Exception

            If InStr(ex.Message, "This row already belongs to this table.", CompareMethod.Binary) > 0 Then

                'Remove the row again from the database
                myNewRecord.Delete()
                myNewRecord.AcceptChanges()
                CategoriesTableAdapter.Update(myNewRecord)

                MessageBox.Show("This category already exists in the table.",
                                "No changes made.",
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Information)

                Return ("")

            End If

            MessageBox.Show(ex.Message, "Error adding category.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            AddLogOnLine(ex.Message & " Error adding Category. fmCategory-299 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
            Return ("")

        End Try

        ' On success the name as typed is returned to become Category.
        Return (tbCategory.Text)

    End Function
    Private Sub SaveExistingCategory()

        '************************************************************************************************************
        ' This procedure writes any changed values on this form back to the current category row and updates
        ' the database, then closes the form.
        '************************************************************************************************************

        Try

            ' This edits whichever row CategoriesSource is positioned on, so the caller must
            ' position it on the category being edited before showing the form.
            Dim CurrentRow As DataRowView = CategoriesSource.Current

            CurrentRow("Category") = tbCategory.Text

            ' NumberEntered is the position of "%", or 0 when there is none.
            Dim NumberEntered As Integer = InStr(tbVATRate.Text, "%", CompareMethod.Binary)

            If NumberEntered > 0 Then
                ' Only the last character is removed, so "20.00%" is saved as "20.00". This
                ' assumes "%" is at the end.
                CurrentRow("VATRate") = Microsoft.VisualBasic.Left(tbVATRate.Text, Len(tbVATRate.Text) - 1)
            Else
                CurrentRow("VATRate") = tbVATRate.Text
            End If

            ' Indeterminate leaves the stored IncludeOnVATReport value unchanged.
            Select Case CheckBoxVAT.CheckState

                Case Windows.Forms.CheckState.Checked

                    CurrentRow("IncludeOnVATReport") = True

                Case Windows.Forms.CheckState.Unchecked

                    CurrentRow("IncludeOnVATReport") = False
            End Select


            ' Indeterminate leaves the stored IncludeOnProfitAndLoss value unchanged.
            Select Case CheckBoxPandL.CheckState

                Case Windows.Forms.CheckState.Checked

                    CurrentRow("IncludeOnProfitAndLoss") = True

                Case Windows.Forms.CheckState.Unchecked

                    CurrentRow("IncludeOnProfitAndLoss") = False
            End Select

            'Force a save by updating the source.
            CategoriesSource.EndEdit()

            'Update the row in the database database
            CategoriesTableAdapter.Update(ds.CashBookCategories)

            'Assume the update works and end.
            Me.Close()

        Catch ex As ConstraintException

            ' This catch is reached when the changed name clashes with another row's Category.
            ' CancelEdit puts the row back to its earlier values.
            MessageBox.Show("The entry '" & tbCategory.Text & "' is aleady in the list.",
                       "Duplicate entries are not allowed.",
                       MessageBoxButtons.OK,
                       MessageBoxIcon.Information)

            CategoriesSource.CancelEdit()

        Catch ex As Exception

            ' Any other save failure goes to the restart routine.
            ErrorDetectedRestartMTA(ex.Message & " fmCategories-72 + Version:" & My.Application.Info.Version.ToString & vbNewLine & ex.ToString, forceRestart.restart)

        End Try

    End Sub

    ''' <summary>
    ''' This procedure will check if the entries in the column are valid and if so, if a new column it will add the column.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>
    ''' The form closes with DialogResult.OK only once the entries have validated and been saved, so an entry that fails to
    ''' validate keeps the form open.
    ''' </remarks>
    Private Sub btnFinished_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnFinished.Click

        'Ensure only a true numeric value is checked and selected to prevent negative amount return errors which would otherwise
        'issue an error as too many negative signs are entered
        tbVATRate_Leave(Nothing, Nothing)

        'Before going any further lets validate the entries.
        If Not ValidateCategory() Then

            'Signal that this form should remain open to allow user entry to be completed.
            Me.DialogResult = Windows.Forms.DialogResult.None

        Else
            'The inputs have validated so we can try adding the record to the database.

            'A category with a VAT rate other than zero must be included on the VAT report,
            'so tell the user and tick the VAT box.
            If IsNumeric(tbVATRate.Text) And tbVATRate.Text IsNot "" Then

                ' By this point the text has been formatted by tbVATRate_Leave, for example
                ' "20.00", so it converts to the number 20.
                VATRate = tbVATRate.Text

                ' Invalid is true only when the rate is not zero and the VAT box is unticked. For
                ' example, 20 with the box unticked gets ticked here before saving. A rate of 0
                ' leaves the user's choice as it is.
                Dim Invalid As Boolean = VATRate <> 0 AndAlso CheckBoxVAT.CheckState = CheckState.Unchecked

                If Invalid Then
                    MessageBox.Show("When a VAT rate is not zero it must be included in the VAT report",
                                    "The VAT rate on the VAT return has been set to show.",
                                     MessageBoxButtons.OK,
                                     MessageBoxIcon.Information)
                    CheckBoxVAT.CheckState = CheckState.Checked

                End If

            End If

            ' IsNew picks an insert or an update. Only the insert path writes Category back.
            If IsNew Then

                Category = SaveNewCategory()

            Else

                SaveExistingCategory()

            End If

            Me.DialogResult = Windows.Forms.DialogResult.OK

        End If

    End Sub

    ''' <summary>
    ''' AutomaticDelay is 0 and ShowAlways is set in the designer, so this fires as soon as the
    ''' pointer rests on a control. The form itself has the tooltip " ", so resting on blank form
    ''' space sets the status bar to a blank.
    ''' </summary>
    Private Sub ToolTip1_Popup(ByVal sender As Object, ByVal e As PopupEventArgs) Handles ToolTip1.Popup

        '*******************************************************************************************
        ' This procedure displays the text of any associated help notes on the bottom status bar 
        ' and suppresses the popup by setting e.cancel=true. This virtual popup method is called once
        ' the tool tip is to be displayed - in this case it is displayed in detail on the status bar.
        '*******************************************************************************************

        ToolStripStatusLabel1.Text = ToolTip1.GetToolTip(e.AssociatedControl)

        'This next line is the line used to suppress popup.
        e.Cancel = True

    End Sub

    Private Sub fmCategory_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' For a new category every field starts blank and both reports start unticked.
        If IsNew Then
            Me.Text = "Add a new category."
            tbCategory.Clear()
            tbVATRate.Clear()
            CheckBoxVAT.CheckState = CheckState.Unchecked
            CheckBoxPandL.CheckState = CheckState.Unchecked
        Else
            ' ReadOnlyForExisting locks the name and the rate together. The two report tick boxes
            ' stay editable either way.
            tbCategory.ReadOnly = ReadOnlyForExisting
            tbVATRate.ReadOnly = ReadOnlyForExisting
            ' Only the name is filled from the caller's fields here.
            tbCategory.Text = Category
        End If

    End Sub

    Private Sub btnFirst_MouseEnter(ByVal sender As Object, ByVal e As EventArgs)

        '********************************************************************************************
        ' Calls EnterButton which paints a dark border round the selected button whilst the mouse is 
        ' over the button.
        '********************************************************************************************
        EnterButton(sender)

        Return

    End Sub
    Private Sub btnFirst_MouseLeave(ByVal sender As Object, ByVal e As EventArgs)

        '********************************************************************************************
        ' Calls LeaveButton which removes the dark border round the selected button when the mouse 
        ' moves off the button.
        '********************************************************************************************
        LeaveButton(sender)

        Return

    End Sub
    Private Sub btnFirst_EnabledChanged(ByVal sender As Object, ByVal e As EventArgs)

        EnableBorderOnButton(sender)

        Return

    End Sub
    Private Sub btnFinished_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles btnFinished.MouseEnter

        '********************************************************************************************
        ' Calls EnterGreenButton which changes the color of the button whilst the mouse is 
        ' over the button.
        '********************************************************************************************
        EnterGreenButton(sender)

        Return

    End Sub
    Private Sub btnFinished_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles btnFinished.MouseLeave

        '********************************************************************************************
        ' Calls LeaveGreenButton which restores the color of the button when the mouse 
        ' moves off the button.
        '********************************************************************************************
        LeaveGreenButton(sender)

        Return

    End Sub
    Private Sub btnCancel_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.MouseEnter

        '********************************************************************************************
        ' Calls EnterRedButton which changes the color of the button to red whilst the mouse is 
        ' over the button.
        '********************************************************************************************
        EnterRedButton(sender)

        Return

    End Sub
    Private Sub btnCancel_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.MouseLeave

        '********************************************************************************************
        ' Calls LeaveRedButton which changes the color of the button to LightPink when the mouse 
        ' moves off the button.
        '********************************************************************************************
        LeaveRedButton(sender)

        Return

    End Sub


    ''' <summary>
    ''' This procedure Checks if the tbVATRate.Text value is actually an numeric value. It does not matter if it is not, it simply 
    ''' needs to identify this so it can then perform formatting on the value if it is numeric. 
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>If negative values not allowed, issue warning message</remarks>
    Private Sub tbVATRate_Leave(sender As Object, e As EventArgs) Handles tbVATRate.Leave

        Try

            ' A non-numeric entry such as "abc" is cleared, and so is a negative one such as "-5",
            ' after a message. A valid entry is reformatted, so "17.5" becomes "17.50".
            If IsNumeric(tbVATRate.Text) And tbVATRate.Text <> "" Then
                If CDbl(tbVATRate.Text) < 0 Then

                    MessageBox.Show("The VAT rate cannot be a negative amount.", "Negative amounts not allowed.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    tbVATRate.Clear()

                Else

                    ' FormatNumber is given two decimals, a leading zero and digit grouping. For
                    ' example, 0.5 becomes "0.50".
                    tbVATRate.Text = FormatNumber(CDbl(tbVATRate.Text), 2, TriState.True, TriState.False, TriState.True)

                End If
            Else
                tbVATRate.Clear()

            End If

        Catch ex As Exception


        End Try

    End Sub

    Private Sub tbVATRate_MouseEnter(sender As Object, e As EventArgs) Handles tbVATRate.MouseEnter

        ' Selecting all on hover and click means typing replaces the whole rate instead of
        ' inserting into it.
        tbVATRate.SelectAll()

    End Sub

    Private Sub tbVATRate_MouseClick(sender As Object, e As MouseEventArgs) Handles tbVATRate.MouseClick

        tbVATRate.SelectAll()

    End Sub

End Class
