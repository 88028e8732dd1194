''' <summary>
''' A dialog that takes a new, lower valuation and a reason for the stock item whose number the
''' caller places in StockNumber before showing it. The amount box accepts only amount characters,
''' is reformatted as focus moves, and on leaving is checked against the item's SIV from
''' ds.PurchaseInvoice. Save runs ValdidateForm and only on success sets CanClose, DialogResult OK
''' and closes. FormClosing cancels every close while CanClose is False, so both buttons must set it
''' before a close can take effect.
''' </summary>
Public Class fmRevalue

    Public StockNumber As Integer
    ''' <summary>
    ''' Read by FormClosing; Save sets it True only after validation passes, Cancel sets it True
    ''' unconditionally.
    ''' </summary>
    Public CanClose As Boolean

    Public RevaluationFigure As Decimal
    Public RevaluationDate As Date
    Public RevaluationReason As String


#Region "Form control"

    Private Sub btnCancel_MouseEnter(sender As Object, e As EventArgs) Handles btnCancel.MouseEnter
        EnterRedButton(sender)
    End Sub

    Private Sub btnCancel_MouseLeave(sender As Object, e As EventArgs) Handles btnCancel.MouseLeave
        LeaveRedButton(sender)
    End Sub
    Private Sub btnSave_MouseEnter(sender As Object, e As EventArgs) Handles btnSave.MouseEnter
        EnterGreenButton(sender)
    End Sub
    Private Sub btnSave_MouseLeave(sender As Object, e As EventArgs) Handles btnSave.MouseLeave
        LeaveGreenButton(sender)
    End Sub
    Private Sub tbAmount_Enter(sender As Object, e As EventArgs) Handles tbAmount.Enter
        ' Empty text is skipped; otherwise the value is shown as a plain two-decimal grouped
        ' number for editing, e.g. 1234.5 becomes 1,234.50.
        If tbAmount.Text = Nothing Then
            Exit Sub
        End If
        tbAmount.Text = FormatNumber(tbAmount.Text, 2, TriState.True, TriState.False, TriState.True)
    End Sub
    Private Sub tbAmount_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tbAmount.KeyPress
        ' Each typed character is replaced by whatever IsAmountOnlyChar returns for it.
        e.KeyChar = IsAmountOnlyChar(e.KeyChar)
    End Sub
    Private Sub tbAmount_Leave(sender As Object, e As EventArgs) Handles tbAmount.Leave
        'check revaluation is less than original value
        If Not (ActiveControl Is btnCancel) Then

            ' Skipped when focus has moved to Cancel so leaving the dialog is not blocked by the
            ' amount check.
            tbAmount.Text = SetCurrencyFormat(tbAmount)
            ' A zero amount is cleared so ValdidateForm treats it as missing.
            If tbAmount.Text = CurrencySymbol + "0.00" Then
                tbAmount.Clear()
            End If

            Dim dr As MTAv3DataSet.PurchaseInvoiceRow = ds.PurchaseInvoice.FindByStockNumber(StockNumber)

            If IsNumeric(tbAmount.Text) Then

                ' The new value must be strictly below SIV: with an SIV of 5000, 5000 is rejected
                ' and cleared, 4999.99 is kept.
                If CDec(tbAmount.Text) >= dr.SIV Then

                    MessageBox.Show("The revaluation cannot equal or exceed the original purchase price (the SIV)",
                        "HMRC does not allow increases in valuation after SIV has been set.",
                                     MessageBoxButtons.OK, MessageBoxIcon.Information)
                    tbAmount.Clear()
                    ' Focus goes back to the box so the user must re-enter an amount.
                    ActiveControl = tbAmount
                    Exit Sub
                Else

                End If
            Else

            End If
        Else

        End If

    End Sub
    Private Sub tbAmount_TextChanged(sender As Object, e As EventArgs) Handles tbAmount.TextChanged
        ' Formatting only happens while the box is unfocused, so typing is never rewritten
        ' mid-entry.
        If tbAmount.Focused = False Then
            If tbAmount.Text = String.Empty Then Exit Sub
            If IsNumeric(tbAmount.Text) And Not tbAmount.Text = Nothing Then
                Dim NewText As String = FormatCurrency(CDec(tbAmount.Text), 2, TriState.True, TriState.False, TriState.True)
                If IsNumeric(NewText) And Not NewText = Nothing Then
                    tbAmount.Text = NewText
                End If
            End If
        End If
    End Sub

    Private Sub radbtnOther_CheckedChanged(sender As Object, e As EventArgs) Handles radbtnOther.CheckedChanged
        ' Choosing Other shows the reason box and focuses it; its visibility decides whether
        ' ValdidateForm checks the reason.
        If radbtnOther.Checked = True Then
            tbReason.Show()
            ActiveControl = tbReason
        Else
            tbReason.Hide()
        End If


    End Sub

#End Region

    'This handler stops the form from closing without passing validation
    Private Sub fmRevalue_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' While CanClose is False every close attempt is cancelled.
        e.Cancel = (Not CanClose)
    End Sub

    ''' <summary>
    ''' Each flag starts False and is set only when its check passes; failures are shown on the
    ''' relevant control through ErrorProvider1, which is cleared first.
    ''' </summary>
    Public Function ValdidateForm() As Boolean

        ErrorProvider1.Clear()

        Dim test1, test2, test3, testall As Boolean

        If tbAmount.Text = String.Empty Then
            ErrorProvider1.SetError(tbAmount, "A new valuation needs to be entered.")
        Else
            ErrorProvider1.SetError(tbAmount, String.Empty)
            test1 = True
        End If

        If radbtnDepreciation.Checked = False And radbtnOther.Checked = False Then
            ErrorProvider1.SetError(radbtnDepreciation, "One of the radio buttons must be selected to continue.")
        Else
            ErrorProvider1.SetError(radbtnDepreciation, String.Empty)
            test2 = True
        End If

        If tbReason.Visible Then
            If tbReason.Text = String.Empty Then
                ErrorProvider1.SetError(tbReason, "If 'Other' is selected, a reason needs to be entered.")
            Else
                ErrorProvider1.SetError(tbReason, "")
                test3 = True
            End If
        End If

        If radbtnDepreciation.Checked = False Then
            ErrorProvider1.SetError(radbtnDepreciation, "One of the radio buttons must be selected to continue.")
        Else
            ErrorProvider1.SetError(radbtnDepreciation, "")
            test3 = True
        End If

        ' The form is valid only when all three flags are True.
        testall = test1 And test2 And test3

        Return testall

    End Function

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click


        If Me.ValdidateForm Then
            ' CanClose must be set before Close, because Close raises FormClosing, which would
            ' otherwise cancel it.
            Me.CanClose = True
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Else
            Me.CanClose = False
        End If


    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click

        ' Allows the close that follows to pass FormClosing without running any validation.
        Me.CanClose = True

    End Sub

End Class
