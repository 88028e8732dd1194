''' <summary>
''' A Windows Forms dialog for entering a bulk payment. On load it sets the payment date to today.
''' Choosing a payment-method radio button shows only the input that method needs, clears the hidden
''' ones and writes the method name into the reference box. For card and direct debit, the drop-down
''' lists are rebuilt from the distinct non-empty values found in the undeleted rows of
''' ds.CashBookPayments, each time the combo is entered or its radio button is chosen. Tooltip text
''' is sent to the status strip instead of popping up, and the Save and Cancel buttons call
''' EnterGreenButton, LeaveGreenButton, EnterRedButton and LeaveRedButton on hover.
''' </summary>
Public Class fmBulkPayment
    Private Sub fmBulkPayment_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' If the form is minimized when it closes, it is restored first, so its window state ends
        ' as Normal.
        If Me.WindowState = FormWindowState.Minimized Then
            Me.WindowState = FormWindowState.Normal
        End If
    End Sub

    Private Sub fmBulkPayment_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Taking Date of Today keeps the time-of-day part at zero.
        Me.dttmpkrDateOfPayment.Value = DateAndTime.Today.Date
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' One handler serves all six radio buttons, and a switch can raise it for both the cleared and
    ''' the newly checked button. It branches on whichever button is checked now, not on sender, so
    ''' each run applies the same layout.
    ''' </summary>
    Private Sub radbtnCheque_CheckedChanged(sender As Object, e As EventArgs) Handles _
    radbtnDD.CheckedChanged, radbtnOther.CheckedChanged, radbtnCheque.CheckedChanged, radbtnCash.CheckedChanged, radbtnCard.CheckedChanged, radbtnBankTransfer.CheckedChanged

        If Me.radbtnCheque.Checked Then
            lblEnterChequeNumber.Show()
            tbChequeNumber.Show()
            ComboBoxCard.Hide()
            ComboBoxCard.Text = String.Empty
            lblCardNumber.Hide()
            lblEnterDDref.Hide()
            ComboBoxDD.Hide()
            ComboBoxDD.Text = String.Empty
            If tbChequeNumber.CanFocus Then tbChequeNumber.Focus()
            ' The reference box is overwritten with the method name on every switch, which
            ' replaces any reference typed earlier.
            txtbxReference.Text = "Cheque"

        ElseIf radbtnCard.Checked Then
            ' The Enter handler is called directly to fill the list before the combo is shown. It
            ' ignores sender and e, so passing Nothing is harmless. Focusing the combo below can
            ' raise Enter again, which rebuilds the same list.
            ComboBoxCard_Enter(Nothing, Nothing)
            lblEnterChequeNumber.Hide()
            tbChequeNumber.Hide()
            ' Clearing the hidden cheque box keeps a stale cheque number from staying with a card
            ' payment.
            tbChequeNumber.Clear()
            ComboBoxCard.Show()
            ComboBoxDD.Hide()
            ComboBoxDD.Text = String.Empty
            lblEnterDDref.Hide()
            lblCardNumber.Show()
            If ComboBoxCard.CanFocus Then ComboBoxCard.Focus()
            txtbxReference.Text = "Card"

        ElseIf radbtnDD.Checked Then
            ComboBoxDD_Enter(Nothing, Nothing)
            lblCardNumber.Hide()
            lblEnterChequeNumber.Hide()
            tbChequeNumber.Hide()
            tbChequeNumber.Clear()
            ComboBoxCard.Hide()
            ComboBoxCard.Text = String.Empty
            ComboBoxDD.Show()
            lblEnterDDref.Show()
            If ComboBoxDD.CanFocus Then ComboBoxDD.Focus()
            txtbxReference.Text = "Direct Debit"

        ElseIf radbtnCash.Checked Then
            ComboBoxDD.Text = String.Empty
            ComboBoxDD.Hide()
            ComboBoxCard.Text = String.Empty
            ComboBoxCard.Hide()
            tbChequeNumber.Clear()
            tbChequeNumber.Hide()
            lblCardNumber.Hide()
            lblEnterChequeNumber.Hide()
            lblEnterDDref.Hide()
            txtbxReference.Text = "Cash"

        ElseIf radbtnOther.Checked Then
            ComboBoxDD.Text = String.Empty
            ComboBoxDD.Hide()
            ComboBoxCard.Text = String.Empty
            ComboBoxCard.Hide()
            tbChequeNumber.Clear()
            tbChequeNumber.Hide()
            lblCardNumber.Hide()
            lblEnterChequeNumber.Hide()
            lblEnterDDref.Hide()
            txtbxReference.Text = "Other"

        ElseIf radbtnBankTransfer.Checked Then
            ComboBoxDD.Text = String.Empty
            ComboBoxDD.Hide()
            ComboBoxCard.Text = String.Empty
            ComboBoxCard.Hide()
            tbChequeNumber.Clear()
            tbChequeNumber.Hide()
            lblCardNumber.Hide()
            lblEnterChequeNumber.Hide()
            lblEnterDDref.Hide()
            txtbxReference.Text = "Bank Transfer"
        End If
    End Sub

    Private Sub ComboBoxCard_Enter(sender As Object, e As EventArgs) Handles ComboBoxCard.Enter

        ' The list is rebuilt from scratch on each entry, so rows added or deleted since the last
        ' visit are reflected.
        ComboBoxCard.Items.Clear()
        Dim temp As String

        For Each pmrow As MTAv3DataSet.CashBookPaymentsRow In ds.CashBookPayments
            If (pmrow Is Nothing) Then
                Continue For
            Else
                ' Fields of a Deleted DataRow cannot be read without an exception, so deleted rows
                ' are skipped before any field is touched.
                If pmrow.RowState = DataRowState.Deleted Then
                    Continue For
                End If
                If Not pmrow.IsCardNumberStringNull Then
                    temp = pmrow.CardNumberString
                    ' When any stored card number is longer than 16 characters, the method stops
                    ' here. This leaves the list partly filled and skips the default-text step
                    ' below.
                    If pmrow.CardNumberString.Length > 16 Then
                        MessageBox.Show("The maximum length of the card number cannot exceed 16 characters.", "Card number too long.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If
                    ' Contains plus the empty check keep the list distinct. For example, rows
                    ' "1234", "1234" and "" give one item.
                    If ComboBoxCard.Items.Contains(temp) Then
                        Continue For
                    Else
                        If temp <> String.Empty Then ComboBoxCard.Items.Add(temp)
                    End If
                End If
            End If
        Next

        ' With 0 items the text is blank, with 1 item that value is preselected, and with 2 or
        ' more a prompt asks the user to choose.
        If ComboBoxCard.Items.Count = 0 Then
            ComboBoxCard.Text = String.Empty
        ElseIf ComboBoxCard.Items.Count = 1 Then
            'select only item
            ComboBoxCard.Text = ComboBoxCard.Items.Item(0).ToString
        Else
            ComboBoxCard.Text = "Select a card number."
        End If

    End Sub

    Private Sub ComboBoxDD_Enter(sender As Object, e As EventArgs) Handles ComboBoxDD.Enter

        ComboBoxDD.Items.Clear()
        Dim temp As String

        For Each pmrow As MTAv3DataSet.CashBookPaymentsRow In ds.CashBookPayments
            If (pmrow Is Nothing) Then
                Continue For
            Else
                If pmrow.RowState = DataRowState.Deleted Then
                    Continue For
                End If
                ' This follows the card logic, but it has no length limit on direct debit strings.
                If Not pmrow.IsDirectDebitStringNull Then
                    temp = pmrow.DirectDebitString
                    If ComboBoxDD.Items.Contains(temp) Then
                        Continue For
                    Else
                        If temp <> String.Empty Then ComboBoxDD.Items.Add(temp)
                    End If
                End If
            End If
        Next

        If ComboBoxDD.Items.Count = 0 Then
            ComboBoxDD.Text = String.Empty
        ElseIf ComboBoxDD.Items.Count = 1 Then
            'select only item
            ComboBoxDD.Text = ComboBoxDD.Items.Item(0).ToString
        Else
            ' When several direct debit references exist, "DD/SO" is shown as placeholder text
            ' rather than as a chosen item.
            ComboBoxDD.Text = "DD/SO"
        End If

    End Sub



#Region " Tooltip "

    ''' <summary>
    ''' Cancelling the popup suppresses the floating tooltip. Its text still appears in the status
    ''' label.
    ''' </summary>
    Private Sub ToolTip1_Popup(sender As Object, e As Windows.Forms.PopupEventArgs) Handles ToolTip1.Popup
        ' Display the tooltip in the StatusStrip.
        ToolStripStatusLabel1.Text = ToolTip1.GetToolTip(e.AssociatedControl)
        e.Cancel = True
    End Sub

    Private Sub btnSave_MouseEnter(sender As Object, e As EventArgs) Handles btnSave.MouseEnter
        EnterGreenButton(btnSave)
    End Sub

    Private Sub btnSave_MouseLeave(sender As Object, e As EventArgs) Handles btnSave.MouseLeave
        LeaveGreenButton(btnSave)
    End Sub

    Private Sub btnCancel_MouseEnter(sender As Object, e As EventArgs) Handles btnCancel.MouseEnter
        EnterRedButton(btnCancel)
    End Sub


    Private Sub btnCancel_MouseLeave(sender As Object, e As EventArgs) Handles btnCancel.MouseLeave
        LeaveRedButton(btnCancel)
    End Sub

#End Region

End Class
