''' <summary>
''' Edits one warranty record held in WarrantiesSource and lets the dialog close with OK only after
''' ValidateWarranty passes. Finished first forces fixed values for the "No warranty implied or
''' given" type, then validates and sets CanClose, which FormClosing reads to keep the form open.
''' Cancel drops the pending edit and always allows closing. Retail and cost boxes show a plain
''' two-decimal number while focused and a currency string otherwise. The company list is filled on
''' load from the distinct non-empty Company values of the Warranty table.
''' </summary>
Public Class fmWarranty

    Public IsNewWarranty As Boolean = False
    ''' <summary>
    ''' Read by FormClosing on every close; it stays True unless a Finished click fails validation.
    ''' </summary>
    Public CanClose As Boolean = True
    Public DealerPrice As Decimal = (-1.00)
    Private Sub SetVATCheckBox(ByVal VAT As Boolean)
        ' Tick the VAT check box according to the value passed in
        If VAT = True Then
            chbxVAT.CheckState = CheckState.Checked
        Else
            chbxVAT.CheckState = CheckState.Unchecked
        End If
    End Sub
    ''' <summary>
    ''' Each check either sets or clears its own error, so the error icons always match the current
    ''' inputs. Example: empty type and empty cost show two icons and return False.
    ''' </summary>
    Public Function ValidateWarranty() As Boolean

        ' Validate the data input into the controls on the form

        Dim valid1 As Boolean = False
        Dim valid2 As Boolean = False
        Dim valid3 As Boolean = False
        Dim valid4 As Boolean = False
        ' Warranty type validation check
        If tbWarrantyType.Text = String.Empty Then
            Me.ErrorProvider1.SetError(Me.tbWarrantyType, "A warranty type is required to continue.")
        Else
            Me.ErrorProvider1.SetError(Me.tbWarrantyType, String.Empty)
            valid1 = True
        End If
        ' Warranty company name validation check
        If combCompany.Text = String.Empty AndAlso tbWarrantyType.Text <> "No warranty implied or given" Then

            Me.ErrorProvider1.SetError(Me.combCompany, "A Company name is required to continue.")
        Else
            ' This description needs no company, so it is accepted with or without a name.
            If tbWarrantyType.Text <> "No warranty implied or given" Then
                Me.ErrorProvider1.SetError(Me.combCompany, String.Empty)
                valid2 = True

            Else
                Me.ErrorProvider1.SetError(Me.combCompany, String.Empty)
                valid2 = True

            End If

        End If
        ' Only emptiness is checked here, so any non-empty text passes, numeric or not.
        If tbRetail.Text = String.Empty Then
            If tbRetail.Text = "" Then
                Me.ErrorProvider1.SetError(Me.tbRetail, "The warranty retail price is required to continue.")
            Else
                Me.ErrorProvider1.SetError(Me.tbRetail, String.Empty)
                valid3 = True
            End If
        Else
            Me.ErrorProvider1.SetError(Me.tbRetail, String.Empty)
            valid3 = True
        End If

        If tbCost.Text = String.Empty Then
            If tbCost.Text = "" Then
                Me.ErrorProvider1.SetError(Me.tbCost, "The warranty cost price is required to continue.")
            Else

                Me.ErrorProvider1.SetError(Me.tbCost, String.Empty)
                valid4 = True
            End If
        Else
            Me.ErrorProvider1.SetError(Me.tbCost, String.Empty)
            valid4 = True
        End If

        ' And, not AndAlso, but all four flags are already computed above, so every field has had
        ' its error set or cleared by now.
        Return valid1 And valid2 And valid3 And valid4

    End Function
    ''' <summary>
    ''' Reads the VAT column of the row keyed by WarrantyType in the shared ds; "Yes" ticks the
    ''' passed box and any other value leaves it unticked.
    ''' </summary>
    Public Sub SetVAT(ByVal WarrantyType As String, ByVal VAT As CheckBox)

        ' Tick the VAT check box according to the value read from the Warranty table
        Dim NewWarrantyRow As MTAv3DataSet.WarrantyRow = Nothing

        NewWarrantyRow = ds.Warranty.FindByWarrantyType(WarrantyType)

        If NewWarrantyRow.VAT = "Yes" Then
            VAT.CheckState = CheckState.Checked
        ElseIf NewWarrantyRow.VAT = "No" Then
            VAT.CheckState = CheckState.Unchecked
        Else
            VAT.CheckState = CheckState.Unchecked
        End If

    End Sub
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click

        ErrorProvider1.Clear()
        ' Discards the uncommitted changes to the current item so the bound record keeps its
        ' earlier values.
        WarrantiesSource.CancelEdit()
        Me.CanClose = True
        Me.Close()

    End Sub

    ''' <summary>
    ''' Shared by both price boxes; replacing KeyChar lets IsAmountOnlyChar change or swap each
    ''' typed character before the box receives it.
    ''' </summary>
    Private Sub txtbxRetail_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tbCost.KeyPress,
                                                                                       tbRetail.KeyPress
        e.KeyChar = IsAmountOnlyChar(e.KeyChar)
    End Sub

    Private Sub txtbxRetail_Enter(sender As Object, e As EventArgs) Handles tbRetail.Enter

        If (IsNumeric(tbRetail.Text) = True) And (tbRetail.Text <> "") Then
            ' On entry the text becomes a plain number with two decimals and no grouping, so the
            ' user edits digits only. Example: a currency value of 1,234.5 becomes 1234.50.
            Me.tbRetail.Text = FormatNumber(Me.tbRetail.Text, 2, TriState.True, TriState.False, TriState.False)
        End If

    End Sub
    Private Sub txtbxCost_Enter(sender As Object, e As EventArgs) Handles tbCost.Enter

        If (IsNumeric(tbCost.Text) = True) And (tbCost.Text <> "") Then
            Me.tbCost.Text = FormatNumber(Me.tbCost.Text, 2, TriState.True, TriState.False, TriState.False)
        End If

    End Sub

    Private Sub txtbxRetail_Leave(sender As Object, e As EventArgs) Handles tbRetail.Leave

        If (IsNumeric(tbRetail.Text) = True) And (tbRetail.Text <> "") Then
            ' On leaving, the value is shown as currency with grouping and two decimals, e.g.
            ' 1234.5 becomes 1,234.50 with the culture's currency symbol.
            Me.tbRetail.Text = FormatCurrency(Me.tbRetail.Text, 2, TriState.True, TriState.False, TriState.True)
        End If

    End Sub
    Private Sub txtbxCost_Leave(sender As Object, e As EventArgs) Handles tbCost.Leave

        If (IsNumeric(tbCost.Text) = True) And (tbCost.Text <> "") Then
            Me.tbCost.Text = FormatCurrency(Me.tbCost.Text, 2, TriState.True, TriState.False, TriState.True)
        End If

    End Sub

    Private Sub txtbxRetail_TextChanged(sender As Object, e As EventArgs) Handles tbRetail.TextChanged

        ' Formats only when the text changes without focus, such as a value loaded by binding or
        ' set by Finished, so typing is never rewritten mid-keystroke. Setting Text here fires
        ' this handler again, but reformatting formatted text gives the same string.
        If tbRetail.Focused = False Then

            If (IsNumeric(tbRetail.Text) = True) And (tbRetail.Text <> "") Then
                Me.tbRetail.Text = FormatCurrency(Me.tbRetail.Text, 2, TriState.True, TriState.False, TriState.True)
            End If
        Else

        End If

    End Sub

    Private Sub txtbxCost_TextChanged(sender As Object, e As EventArgs) Handles tbCost.TextChanged

        If tbCost.Focused = False Then

            If (IsNumeric(tbCost.Text) = True) And (tbCost.Text <> "") Then
                Me.tbCost.Text = FormatCurrency(Me.tbCost.Text, 2, TriState.True, TriState.False, TriState.True)
            End If
        Else

        End If

    End Sub

    Private Sub combobxCompany_Leave(sender As Object, e As EventArgs) Handles combCompany.Leave
        ' Leading and trailing spaces are removed before validation or saving sees the company
        ' name.
        combCompany.Text = Trim(combCompany.Text)
    End Sub

    Private Sub ToolTip1_Popup(sender As Object, e As PopupEventArgs) Handles ToolTip1.Popup
        ' The hint is copied to the status strip and the popup is cancelled, so tooltips appear
        ' only there.
        ToolStripStatusLabel1.Text = ToolTip1.GetToolTip(e.AssociatedControl)
        e.Cancel = True
    End Sub
    Private Sub fmWarranty_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If Me.IsNewWarranty = True Then

        End If
        PopulateWarrantyCompanyComboBox()
    End Sub
    Private Sub PopulateWarrantyCompanyComboBox()

        combCompany.Items.Clear()

        Try

            Dim iii As Integer

            ' Adds each Company value once and skips blanks. Example: A, blank, A, B gives A and
            ' B. The empty Catch keeps whatever was added before an exception.
            For iii = 0 To WarrantiesSource.Count - 1

                If combCompany.Items.Contains(ds.Warranty.Rows(iii)("Company").ToString) = False Then
                    If ds.Warranty.Rows(iii)("Company").ToString <> String.Empty Then
                        combCompany.Items.Add(ds.Warranty.Rows(iii)("Company").ToString)
                    End If
                End If

            Next

        Catch ex As Exception

        End Try
    End Sub
    Private Sub btnFinished_MouseEnter(sender As Object, e As EventArgs) Handles btnFinished.MouseEnter
        EnterGreenButton(sender)
    End Sub
    Private Sub btnFinished_MouseLeave(sender As Object, e As EventArgs) Handles btnFinished.MouseLeave
        LeaveGreenButton(sender)
    End Sub
    Private Sub btnCancel_MouseEnter(sender As Object, e As EventArgs) Handles btnCancel.MouseEnter
        EnterRedButton(sender)
    End Sub
    Private Sub btnCancel_MouseLeave(sender As Object, e As EventArgs) Handles btnCancel.MouseLeave
        LeaveRedButton(sender)
    End Sub
    Private Sub combCompany_DropDown(sender As Object, e As EventArgs) Handles combCompany.DropDown
        ' With no companies in the list the list height is set to 1. Nothing here restores it.
        If combCompany.Items.Count > 0 Then
            Exit Sub
        Else
            ' Makes the empty drop-down open as a sliver instead of a blank box.
            combCompany.DropDownHeight = 1
        End If
    End Sub
    Private Sub btnFinished_Click(sender As Object, e As EventArgs) Handles btnFinished.Click
        ' For this type the inputs are overwritten so validation passes whatever the user typed:
        ' no company, zero prices, and VAT set to indeterminate rather than yes or no.
        If tbWarrantyType.Text = "No warranty implied or given" Then
            combCompany.Text = ""
            tbCost.Text = CurrencySymbol & "0.00"
            tbRetail.Text = CurrencySymbol & "0.00"
            chbxVAT.CheckState = CheckState.Indeterminate
        End If
        If ValidateWarranty() = True Then
            ErrorProvider1.Clear()
            Me.CanClose = True
            ' Setting DialogResult on a modal form closes it, and FormClosing then sees CanClose
            ' True.
            Me.DialogResult = DialogResult.OK
        Else
            Me.CanClose = False
            Exit Sub
        End If
    End Sub
    Private Sub fmWarranty_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' Runs on every close. After a failed Finished, CanClose = False keeps the form open until
        ' Cancel or a valid Finished.
        e.Cancel = Not CanClose
    End Sub
End Class
