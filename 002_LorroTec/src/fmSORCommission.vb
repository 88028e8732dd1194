' Lets the user choose one of three commission modes (fixed fee, percentage rate, fixed price) and
' enter the single value for that mode. Every radio button change goes through one shared handler,
' which rebuilds the whole control state from whichever button is checked. Key and Leave handlers
' filter typed characters and reformat the two currency boxes. The Finish button runs validation,
' which sets DialogResult to OK only when the selected mode's box holds a value.
Option Explicit On

Public Class fmSORCommission
    ''' <summary>
    ''' Each typed character is replaced by whatever IsDigitOnlyChar returns for it.
    ''' </summary>
    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tbRate.KeyPress
        e.KeyChar = IsDigitOnlyChar(e.KeyChar)

    End Sub

    ''' <summary>
    ''' This handler also serves the other two radio buttons. It reads only the current Checked
    ''' states, never sender or e, so calling it with Nothing is enough.
    ''' </summary>
    Private Sub radbtnFixedFee_CheckedChanged(sender As Object, e As EventArgs) Handles radbtnFixedFee.CheckedChanged

        ' Each branch enables and focuses its own input and enables Finish. It clears and disables
        ' the other inputs, so only the chosen mode's box can still hold a value when validation
        ' runs.
        If radbtnFixedFee.Checked = True Then
            lblFixedFeeAmount.Enabled = True
            tbFeeAmount.Enabled = True
            tbFeeAmount.Focus()
            btnFinished.Enabled = True

            lblEnterCommission.Enabled = False
            tbRate.Clear()
            tbRate.Enabled = False
            lblPerCent.Enabled = False

            lblEnterCommission.Enabled = False
            lblPerCent.Enabled = False

            lblFixedPrice.Enabled = False
            tbPrice.Clear()
            tbPrice.Enabled = False
        Else
            If radbtnRate.Checked = True Then
                lblEnterCommission.Enabled = True
                tbRate.Enabled = True
                lblPerCent.Enabled = True
                tbRate.Focus()
                btnFinished.Enabled = True

                lblFixedPrice.Enabled = False
                tbFeeAmount.Clear()
                tbFeeAmount.Enabled = False
                lblFixedFeeAmount.Enabled = False

                tbPrice.Clear()
                tbPrice.Enabled = False
            Else
                If radbtnFixedPrice.Checked = True Then
                    lblFixedPrice.Enabled = True
                    tbPrice.Enabled = True
                    tbPrice.Focus()
                    btnFinished.Enabled = True

                    lblFixedFeeAmount.Enabled = False
                    tbFeeAmount.Clear()
                    tbFeeAmount.Enabled = False

                    lblEnterCommission.Enabled = False
                    tbRate.Clear()
                    tbRate.Enabled = False
                    lblPerCent.Enabled = False
                Else
                    ' Reached only when no button in the group is checked at the time of the call.
                    MessageBox.Show("At lease one option needs to be checked.", "Unable to continue without a selection.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If

        End If

    End Sub

    Private Sub tbFeeAmount_Enter(sender As Object, e As EventArgs) Handles tbFeeAmount.Enter
        tbFeeAmount.Text = fmPI.CurrencyTextBoxEnter(tbFeeAmount)
    End Sub
    Private Sub tbFeeAmount_KeyDown(sender As Object, e As KeyEventArgs) Handles tbFeeAmount.KeyDown, tbPrice.KeyDown

        If e.KeyCode = Keys.Enter Then
            sender = SetCurrencyFormat(sender)
            ' Stops the Enter key from reaching the box as a keystroke after the value has been
            ' formatted.
            e.SuppressKeyPress = True
        End If

    End Sub
    Private Sub tbFeeAmount_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tbFeeAmount.KeyPress, tbPrice.KeyPress

        e.KeyChar = IsAmountOnlyChar(e.KeyChar)

    End Sub
    Private Sub tbFeeAmount_Leave(sender As Object, e As EventArgs) Handles tbFeeAmount.Leave

        ' Skipping empty text keeps a blank box blank instead of formatting it into a zero amount.
        If tbFeeAmount.Text <> String.Empty Then
            tbFeeAmount.Text = SetCurrencyFormat(tbFeeAmount)
        End If
        ' A value such as 0 formats to the currency symbol followed by 0.00 and is cleared here. A
        ' zero fee then fails the empty check in ValidateSORForm.
        If tbFeeAmount.Text = CurrencySymbol & "0.00" Then
            tbFeeAmount.Clear()
        End If

    End Sub
    Private Sub radbtnRate_CheckedChanged(sender As Object, e As EventArgs) Handles radbtnRate.CheckedChanged

        ' Passes Nothing because the shared handler ignores its arguments.
        radbtnFixedFee_CheckedChanged(Nothing, Nothing)

    End Sub

    Private Sub btnFinished_Click(sender As Object, e As EventArgs) Handles btnFinished.Click
        ' The Boolean result is not used here. Closing the form depends only on DialogResult being
        ' set inside the validation.
        ValidateSORForm()

    End Sub
    ''' <summary>
    ''' Checks only the box that belongs to the checked mode. If that box is empty, it shows a
    ''' message, refocuses the box and returns False, and the form stays open. Otherwise it sets
    ''' DialogResult to OK, which closes a form shown with ShowDialog. With no mode checked, it
    ''' returns True without setting DialogResult.
    ''' </summary>
    Private Function ValidateSORForm() As Boolean

        If radbtnFixedFee.Checked = True Then
            If tbFeeAmount.Text = "" Then
                MessageBox.Show("A fixed fee amount needs to be entered.", "Fixed fee selected.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                tbFeeAmount.Focus()
                Return False
            Else
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Return True
            End If
        Else
            If radbtnRate.Checked = True Then
                If tbRate.Text = "" Then
                    MessageBox.Show("A percentage rate needs to be entered.", "Rate selected.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    tbRate.Focus()
                    Return False
                Else
                    Me.DialogResult = Windows.Forms.DialogResult.OK
                    Return True
                End If
            Else
                If radbtnFixedPrice.Checked = True Then
                    If tbPrice.Text = "" Then
                        MessageBox.Show("A fixed price amount needs to be entered.", "Fixed price selected.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        tbPrice.Focus()
                        Return False
                    Else
                        Me.DialogResult = Windows.Forms.DialogResult.OK
                        Return True
                    End If
                Else
                    Return True
                End If

            End If
        End If


    End Function
    Private Sub radbtnFixedPrice_CheckedChanged(sender As Object, e As EventArgs) Handles radbtnFixedPrice.CheckedChanged

        radbtnFixedFee_CheckedChanged(Nothing, Nothing)

    End Sub

    ''' <summary>
    ''' Same formatting and zero-clearing rule as the fee box, so a zero price also counts as not
    ''' entered.
    ''' </summary>
    Private Sub tbPrice_Leave(sender As Object, e As EventArgs) Handles tbPrice.Leave
        If tbPrice.Text <> String.Empty Then
            tbPrice.Text = SetCurrencyFormat(tbPrice)
        End If
        If tbPrice.Text = CurrencySymbol & "0.00" Then
            tbPrice.Clear()
        End If
    End Sub
End Class
