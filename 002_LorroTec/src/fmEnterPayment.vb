''' <summary>
''' A dialog for recording one payment, or a credit note, against a cashbook invoice whose number
''' the caller puts in InvoiceNumber. As the user types an amount, the balance label is recalculated
''' from the invoice. The payment method radio buttons show and hide the cheque, card and direct
''' debit inputs and fill the reference text. The card and direct debit drop-downs are refilled on
''' entry from references already stored on earlier payments. When the Finished button is clicked, a
''' new CashBookPayments row is built from the form, the invoice balance is reduced, and the row is
''' written through CBPaymentsTableAdapter; any other click of that button cancels pending edits and
''' closes the form.
''' </summary>
Public Class fmEnterPayment
    ''' <summary>
    ''' Holds a value of the nested sign enum; nothing in this form reads or writes it.
    ''' </summary>
    Public PaymentSign As sign
    Public IsNewPayment As Boolean = False
    ''' <summary>
    ''' Set to True by btnCreditNote_Click; the save decides credit-note status by whether
    ''' lblCreditNoteNotice is visible, not by this field.
    ''' </summary>
    Public IsCreditNote As Boolean = False
    ''' <summary>
    ''' Key looked up in ds.CBInvoices when saving; if no invoice row has this number, the save
    ''' exits without adding a payment.
    ''' </summary>
    Public InvoiceNumber As Integer
    Public UserInvoice As Boolean = True


#Region "TextBoxes Validation and Assessment"
    ''' <summary>
    ''' Returns False after showing a message and focusing the offending control at the first failed
    ''' rule, so only one problem is reported per call.
    ''' </summary>
    Private Function ValidateEnterPaymentForm() As Boolean
        If tbAmount.Text = "0.00" Then
            MessageBox.Show("The payment amount cannot be zero.", "Invalid payment amount.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            tbAmount.Focus()
            Return False
        End If

        ' A second zero test for zero values the literal "0.00" test misses, such as a
        ' currency-formatted zero left by txtbxAmount_Leave, which IsNumeric still accepts.
        If IsNumeric(tbAmount.Text) And tbAmount.Text <> "" Then
            If CDec(tbAmount.Text) = 0 Then
                MessageBox.Show("The payment amount cannot be zero.", "Invalid payment amount.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                tbAmount.Focus()
                Return False

            End If
        End If

        If tbAmount.Text = String.Empty Then
            MessageBox.Show("The payment amount needs to be entered.", "Payment amount required.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            tbAmount.Focus()
            Return False
        Else
            If IsNumeric(tbAmount.Text) And tbAmount.Text = "" Then
                MessageBox.Show("The payment amount is not recognised.", "Invalid payment amount.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                tbAmount.Focus()
                Return False
            End If
        End If

        ' Compares date parts only, so today's date passes and any later day is refused.
        If dttmpkrDateOfPayment.Value.Date > Today.Date Then
            MessageBox.Show("The payment date cannot be set into the future,", "Invalid payment date.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            dttmpkrDateOfPayment.Focus()
            Return False
        End If

        ' The card and cheque checks apply only to the selected method; CanFocus guards the focus
        ' call in case the control is hidden.
        If radbtnCard.Checked = True And ComboBoxCard.Text = "" Then
            MessageBox.Show("A card number needs to be entered.", "Card number needed.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            If ComboBoxCard.CanFocus Then ComboBoxCard.Focus()
            Return False
        End If

        If radbtnCheque.Checked = True And tbChequeNumber.Text = "" Then
            MessageBox.Show("A cheque number needs to be entered.", "Cheque number needed.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            If tbChequeNumber.CanFocus Then tbChequeNumber.Focus()
            Return False
        End If
        Return True

    End Function

    ''' <summary>
    ''' Takes the contact chosen in the fmContacts dialog and shows its company name, or the
    ''' person's name when there is no company name. The contact number comes from the dialog grid's
    ''' current row. Any exception shows the not-found message instead.
    ''' </summary>
    Private Sub btnContact_Click(sender As Object, e As EventArgs) Handles btnContact.Click
        Try
            If fmContacts.ShowDialog = Windows.Forms.DialogResult.OK Then
                If fmContacts.ContactRow.IsCompanyNameNull Or fmContacts.ContactRow.CompanyName = String.Empty Then
                    tbContact.Text = fmContacts.ContactRow.Name
                Else
                    tbContact.Text = fmContacts.ContactRow.CompanyName
                End If
                lblPaidByID.Text = fmContacts.dgContacts2.CurrentRow.Cells("ContactNumber").Value.ToString
            End If

        Catch ex As Exception
            MessageBox.Show("Contact no found.", "No found.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' On entry the amount is reformatted to two decimals with no grouping or currency symbol, e.g.
    ''' a displayed currency 1,234.5 becomes 1234.50, so it is easy to edit.
    ''' </summary>
    Private Sub txtbxAmount_Enter(sender As Object, e As EventArgs) Handles tbAmount.Enter
        If IsNumeric(tbAmount.Text) And tbAmount.Text <> "" Then
            tbAmount.Text = FormatNumber(tbAmount.Text, 2, TriState.True, TriState.False, TriState.False)
        End If
    End Sub

    ''' <summary>
    ''' On exit the amount is shown as currency and compared with the balance label; a balance label
    ''' that is not numeric leaves balance at 0, so any positive amount is then treated as an
    ''' overpayment and cleared.
    ''' </summary>
    Private Sub txtbxAmount_Leave(sender As Object, e As EventArgs) Handles tbAmount.Leave
        Dim balance As Decimal
        Dim amount As Decimal
        If IsNumeric(tbAmount.Text) And tbAmount.Text <> "" Then
            tbAmount.Text = FormatCurrency(tbAmount.Text, 2, TriState.True, TriState.False, TriState.True)

            If IsNumeric(lblBalance.Text) And lblBalance.Text <> "" Then
                balance = lblBalance.Text
            End If

            If IsNumeric(tbAmount.Text) And tbAmount.Text <> "" Then
                ' The currency-formatted text is converted back to Decimal through the current
                ' culture, which accepts the symbol and grouping that FormatCurrency just added.
                amount = tbAmount.Text
            End If

            ' Refuses zero or negative amounts only when focus is moving to the Save button, and
            ' keeps focus in the amount box.
            If ActiveControl Is btnSave And amount <= 0 Then
                MessageBox.Show("The amount entered needs to be more than zero", "Unable to process a zero or less amount.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ActiveControl = tbAmount
                Exit Sub
            End If

            If amount > balance Then
                MessageBox.Show("It is not allowed to make a payment on this invoice which is greater than the outstanding balance on it.", "Overpayment not possible.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                tbAmount.Clear()
                ActiveControl = tbAmount

            End If
        End If
    End Sub

    ''' <summary>
    ''' Recomputes the balance label on every edit of the amount: the invoice's InvoiceAmount minus
    ''' the typed amount, e.g. 500 - 120 shows 380.00. Empty text counts as 0, and text that is not
    ''' numeric leaves the label unchanged.
    ''' </summary>
    Public Sub txtbxAmount_TextChanged(sender As Object, e As EventArgs) Handles tbAmount.TextChanged
        Dim amount As Decimal
        Dim balance As Decimal
        Dim creditBalance As Decimal
        Dim newBalance As Decimal
        Dim myRows() As DataRow
        Dim Invoice As Integer
        Try
            If tbAmount.Text = "" Then
                amount = 0
            ElseIf IsNumeric(tbAmount.Text) And tbAmount.Text <> "" Then
                amount = CDec(tbAmount.Text)
            Else
                Exit Sub
            End If
            ' Looks up the invoice in ds.CBInvoices using the local Invoice variable; if no row
            ' matches, or its InvoiceAmount is not numeric, the label keeps its previous value.
            myRows = ds.CBInvoices.Select("InvoiceNumber = " & Invoice.ToString)

            If myRows.Length = 0 Then Exit Sub

            If IsNumeric(myRows(0).Item("InvoiceAmount").ToString) And myRows(0).Item("InvoiceAmount").ToString <> "" Then
                balance = myRows(0).Item("InvoiceAmount")
            Else
                Exit Sub
            End If

            Dim newAmount As Decimal
            If IsNumeric(tbAmount.Text) And tbAmount.Text <> "" Then
                newAmount = CDec(tbAmount.Text)
            End If

            newBalance = balance - newAmount

            ' When creditBalance is negative, the amount is added to it instead; e.g. -50 + 80 =
            ' 30, which is above zero, so the message states a maximum of 50 and the amount is
            ' cleared.
            If creditBalance < 0 Then
                newBalance = creditBalance + amount

                If newBalance > 0 Then
                    MessageBox.Show("The payment entered is more than the value of the credit note." & vbNewLine & vbNewLine _
                                   & "The maximum payment allowed now to clear this credit note is " & FormatCurrency(Math.Abs(creditBalance), 2, TriState.True, TriState.False, TriState.True) & ".  If you need to make a larger payment, then you need to enter overpayment amount on a new Cashbook invoice.", "Overpayment of credit notes are not allowed.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    tbAmount.Clear()
                    Exit Sub

                End If
            End If

            ' Setting the label raises lblBalance_TextChanged, which normalises the text, before
            ' fmMargin recolours its grid.
            lblBalance.Text = FormatCurrency(newBalance, 2, TriState.True, TriState.False, TriState.True)
            fmMargin.ColourMarginGrid()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error with Amount value.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            AddLogOnLine(ex.Message & " ep317 Version:" + My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try
    End Sub

    Private Sub txtbxAmount_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tbAmount.KeyPress
        ' Each typed character is replaced by whatever IsAmountOnlyChar returns for it.
        e.KeyChar = IsAmountOnlyChar(e.KeyChar)
    End Sub

    ''' <summary>
    ''' The cheque box and the card combo share one filter, so both take the character returned by
    ''' IsDigitOnlyChar.
    ''' </summary>
    Private Sub tbChequeNumber_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tbChequeNumber.KeyPress,
        ComboBoxCard.KeyPress
        e.KeyChar = IsDigitOnlyChar(e.KeyChar)
    End Sub

    Private Sub tbChequeNumber_Leave(sender As Object, e As EventArgs) Handles tbChequeNumber.Leave
        ' Accepts exactly six characters or nothing; e.g. "1234" shows the message and returns
        ' focus to the box.
        If Len(tbChequeNumber.Text) <> 6 And tbChequeNumber.Text <> String.Empty Then
            MessageBox.Show("Please enter the full cheque number (6 digits).", "Incomplete cheque number.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            If tbChequeNumber.CanFocus Then tbChequeNumber.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Cancelling the popup means tooltip text appears only in the status strip, never as a
    ''' floating tip.
    ''' </summary>
    Private Sub ToolTip1_Popup(sender As Object, e As PopupEventArgs) Handles ToolTip1.Popup
        ToolStripStatusLabel1.Text = ToolTip1.GetToolTip(e.AssociatedControl)
        e.Cancel = True
    End Sub
#End Region

    ''' <summary>
    ''' Keeps the balance label in currency form: numeric text such as 1234.5 becomes 1,234.50 with
    ''' the currency symbol, and anything else becomes CurrencySymbol followed by 0.00. The
    ''' assignment raises this event again with the already-formatted text.
    ''' </summary>
    Private Sub lblBalance_TextChanged(sender As Object, e As EventArgs) Handles lblBalance.TextChanged
        If IsNumeric(lblBalance.Text) And lblBalance.Text <> "" Then
            lblBalance.Text = FormatCurrency(lblBalance.Text, 2, TriState.True, TriState.False, TriState.True)
        Else
            lblBalance.Text = CurrencySymbol & "0.00"
        End If
    End Sub

    ''' <summary>
    ''' One handler for the Other, Cheque, Card and DD buttons. The selected method decides which of
    ''' the cheque, card and direct debit inputs is visible, and clears the hidden ones so stale
    ''' values are not saved. The Cash and Bank Transfer branches are reached only from an event on
    ''' one of these four buttons.
    ''' </summary>
    Private Sub radbtnCheque_CheckedChanged(sender As Object, e As EventArgs) Handles radbtnOther.CheckedChanged,
          radbtnCheque.CheckedChanged, radbtnCard.CheckedChanged, radbtnDD.CheckedChanged
        If radbtnCheque.Checked Then
            lblEnterChequeNumber.Show()
            tbChequeNumber.Show()
            ComboBoxCard.Hide()
            ComboBoxCard.Text = String.Empty
            lblCardNumber.Hide()
            lblEnterDDref.Hide()
            ComboBoxDD.Hide()
            ComboBoxDD.Text = String.Empty
            ' The cheque reference is filled only when the user focused the Cheque button itself.
            ' The other branches set the reference unconditionally.
            If radbtnCheque.Focused Then
                If tbChequeNumber.CanFocus Then tbChequeNumber.Focus()
                tbReference.Text = "Cheque"

            End If
        ElseIf radbtnCard.Checked Then
            ' When the card combo already has focus, its Enter event will not fire again, so the
            ' list is refilled directly.
            If ComboBoxCard.Focused Then ComboBoxCard_Enter(Nothing, Nothing)
            lblEnterChequeNumber.Hide()
            tbChequeNumber.Hide()
            tbChequeNumber.Clear()
            ComboBoxCard.Show()
            ComboBoxDD.Hide()
            ComboBoxDD.Text = String.Empty
            lblEnterDDref.Hide()
            lblCardNumber.Show()
            tbReference.Text = "Card"
        ElseIf radbtnDD.Checked Then
            If ComboBoxDD.Focused Then ComboBoxDD_Enter(Nothing, Nothing)
            lblCardNumber.Hide()
            lblEnterChequeNumber.Hide()
            tbChequeNumber.Hide()
            tbChequeNumber.Clear()
            ComboBoxCard.Hide()
            ComboBoxCard.Text = String.Empty
            ComboBoxDD.Show()
            lblEnterDDref.Show()
            tbReference.Text = "Direct Debit"
        ElseIf radbtnCash.Checked Then
            ComboBoxCard.Hide()
            ComboBoxCard.Text = String.Empty
            ComboBoxDD.Hide()
            ComboBoxDD.Text = String.Empty
            lblEnterDDref.Hide()
            lblCardNumber.Hide()
            lblEnterChequeNumber.Hide()
            tbChequeNumber.Hide()
            tbChequeNumber.Clear()
            tbReference.Text = "Cash"
        ElseIf radbtnBankTransfer.Checked Then
            ComboBoxCard.Hide()
            ComboBoxCard.Text = String.Empty
            ComboBoxDD.Hide()
            ComboBoxDD.Text = String.Empty
            lblEnterDDref.Hide()
            lblCardNumber.Hide()
            lblEnterChequeNumber.Hide()
            tbChequeNumber.Hide()
            tbChequeNumber.Clear()
            tbReference.Text = "Bank Transfer"
        ElseIf radbtnOther.Checked Then
            ComboBoxCard.Hide()
            ComboBoxCard.Text = String.Empty
            ComboBoxDD.Hide()
            ComboBoxDD.Text = String.Empty
            lblEnterDDref.Hide()
            lblCardNumber.Hide()
            lblEnterChequeNumber.Hide()
            tbChequeNumber.Hide()
            tbChequeNumber.Clear()
            tbReference.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' FormClosing runs before FormClosed, so this saves the position already held in settings;
    ''' FormClosed then copies the final position into settings in memory.
    ''' </summary>
    Private Sub fmEnterPayment_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Me.Location = My.MySettings.Default.fmEnterPaymentLocation
        My.MySettings.Default.Save()
    End Sub

    ''' <summary>
    ''' A location of exactly (300,300) or (0,0) is treated as unset; And binds tighter than Or, so
    ''' each pair is tested as a whole. The form is then centred in the working area, e.g. a
    ''' 1920x1040 area and a 600x400 form give (660,320), and that point is stored in settings.
    ''' </summary>
    Private Sub fmEnterPayment_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim point As New Point(300, 300)
        Dim area As New Rectangle
        Dim x As Integer
        Dim y As Integer
        If Me.Location.X = 300 And Me.Location.Y = 300 Or Me.Location.X = 0 And Me.Location.Y = 0 Then
            area = Screen.GetWorkingArea(point)
            x = CInt(area.Width / 2) - CInt(Me.Size.Width / 2)
            y = CInt(area.Height / 2) - CInt(Me.Size.Height / 2)
            point.X = x
            point.Y = y
            Me.Location = point
            My.MySettings.Default.fmEnterPaymentLocation = point
        Else
            Me.Location = My.MySettings.Default.fmEnterPaymentLocation
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the card drop-down from the distinct, non-empty CardNumberString values on all
    ''' undeleted payment rows, skipping deleted rows because their fields cannot be read.
    ''' </summary>
    Private Sub ComboBoxCard_Enter(sender As Object, e As EventArgs) Handles ComboBoxCard.Enter
        Dim cardnumber As String
        Dim ppRow As MTAv3DataSet.CashBookPaymentsRow
        Dim ppEnum As IEnumerator
        ppEnum = ds.CashBookPayments.GetEnumerator
        Try
            ComboBoxCard.Items.Clear()
            While ppEnum.MoveNext
                ppRow = ppEnum.Current
                If ppRow Is Nothing Then
                    Continue While
                ElseIf ppRow.RowState = DataRowState.Deleted Then
                    Continue While
                End If
                If Not ppRow.IsCardNumberStringNull Then
                    ' A stored card number longer than 16 characters stops the fill at once.
                    ' Return leaves the sub, so the auto-fill step below is skipped for that
                    ' entry.
                    If ppRow.CardNumberString.Length > 16 Then
                        MessageBox.Show("The maximum length of the card number cannot exceed 16 characters.", "Card number too long.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        ComboBoxCard.Text = ""
                        If ComboBoxCard.CanFocus Then ComboBoxCard.Focus()
                        Return
                    Else
                        cardnumber = ppRow.CardNumberString
                        If ComboBoxCard.Items.Contains(cardnumber) Then
                            Continue While
                        Else
                            If cardnumber <> String.Empty Then
                                ComboBoxCard.Items.Add(cardnumber)
                            End If
                        End If
                    End If
                End If
            End While
        Catch ex As Exception
            AddLogOnLine(ex.Message & " fmep-757 Version:" + My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try

        Try
            ' Exactly one known card fills the text automatically; with none or several, the user
            ' must type or pick one.
            If ComboBoxCard.Items.Count = 0 Then
                ComboBoxCard.Text = String.Empty
            ElseIf ComboBoxCard.Items.Count = 1 Then
                ComboBoxCard.Text = ComboBoxCard.Items(0).ToString
            Else
                ComboBoxCard.Text = ""
            End If
        Catch ex As Exception
            AddLogOnLine(ex.Message & "fmep=770 Version:" + My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try

    End Sub

    ''' <summary>
    ''' Same rebuild as ComboBoxCard_Enter, but for direct debit references, with no length limit.
    ''' </summary>
    Private Sub ComboBoxDD_Enter(sender As Object, e As EventArgs) Handles ComboBoxDD.Enter
        Dim dd_ref As String
        Dim pprow As MTAv3DataSet.CashBookPaymentsRow
        Dim enum2 As IEnumerator

        enum2 = ds.CashBookPayments.GetEnumerator
        Try
            ComboBoxDD.Items.Clear()

            While enum2.MoveNext
                pprow = enum2.Current
                If pprow Is Nothing Then
                    Continue While
                ElseIf pprow.RowState = DataRowState.Deleted Then
                    Continue While
                End If

                If Not pprow.IsDirectDebitStringNull Then
                    dd_ref = pprow.DirectDebitString
                    If ComboBoxDD.Items.Contains(dd_ref) Then
                        Continue While
                    Else
                        If dd_ref <> String.Empty Then
                            ComboBoxDD.Items.Add(dd_ref)
                        End If
                    End If
                End If
            End While
        Catch ex As Exception
            AddLogOnLine(ex.Message & "fmep=800 Version:" + My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try
        Try
            ' As with cards, a single known reference is filled in and several leave the text
            ' blank.
            If ComboBoxDD.Items.Count = 0 Then
                ComboBoxDD.Text = String.Empty

            ElseIf ComboBoxDD.Items.Count = 1 Then
                ComboBoxDD.Text = ComboBoxDD.Items(0).ToString
            Else
                ComboBoxDD.Text = ""
            End If
        Catch ex As Exception
            AddLogOnLine(ex.Message & "fmep=814 Version:" + My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try

    End Sub

    ''' <summary>
    ''' Acts only on user clicks: it fills "Cash" when the reference is empty and clears the
    ''' reference when Cash is unchecked.
    ''' </summary>
    Private Sub radbtnCash_CheckedChanged(sender As Object, e As EventArgs) Handles radbtnCash.CheckedChanged

        If radbtnCash.Focused Then
            If radbtnCash.Checked Then
                If tbReference.Text = "" Then
                    tbReference.Text = "Cash"
                End If
            Else
                tbReference.Clear()
            End If
        End If
    End Sub

    Private Sub btnContact_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnContact.MouseEnter, btnCreditNote.MouseEnter
        EnterButton(sender)
    End Sub

    Private Sub btnContact_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnContact.MouseLeave, btnCreditNote.MouseLeave
        LeaveButton(sender)
    End Sub

    Private Sub btnContact_EnabledChanged(ByVal sender As Object, ByVal e As EventArgs) Handles btnContact.EnabledChanged
        EnableBorderOnButton(sender)
    End Sub

    Private Sub btnSave_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.MouseEnter
        EnterGreenButton(sender)
    End Sub

    Private Sub btnSave_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.MouseLeave
        LeaveGreenButton(sender)
    End Sub

    Private Sub btnCancel_MouseEnter(sender As Object, e As EventArgs) Handles btnCancel.MouseEnter
        EnterRedButton(sender)
    End Sub

    Private Sub btnCancel_MouseLeave(sender As Object, e As EventArgs) Handles btnCancel.MouseLeave
        LeaveRedButton(sender)
    End Sub

    Private Sub fmEnterPayment_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        My.MySettings.Default.fmEnterPaymentLocation = Me.Location
    End Sub

    Private Sub radbtnBankTransfer_CheckedChanged(sender As Object, e As EventArgs) Handles radbtnBankTransfer.CheckedChanged
        If radbtnBankTransfer.Focused Then
            If radbtnBankTransfer.Checked Then
                tbReference.Text = "Bank Transfer"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Switches the form into credit-note mode by hiding every payment method control. The visible
    ''' lblCreditNoteNotice is what btnSave_Click later tests.
    ''' </summary>
    Private Sub btnCreditNote_Click(sender As Object, e As EventArgs) Handles btnCreditNote.Click
        lblCreditNoteNotice.Show()
        lblPaymentIsBy.Hide()
        radbtnCheque.Hide()
        radbtnDD.Hide()
        radbtnCash.Hide()
        radbtnBankTransfer.Hide()
        radbtnOther.Hide()
        radbtnCard.Hide()
        lblEnterDDref.Hide()
        lblEnterChequeNumber.Hide()
        ComboBoxCard.Hide()
        tbChequeNumber.Hide()
        ComboBoxDD.Hide()
        IsCreditNote = True
        tbReference.Text = "Credit Note."
    End Sub

#Region "Buttons save and close"
    ''' <summary>
    ''' The button's ToString includes its Text, so the save runs only while the button reads
    ''' "Finished". Any other caption cancels pending edits on both binding sources and closes the
    ''' form.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click

        If InStr(sender.ToString, "Finished") > 0 Then
            Dim ivRow As MTAv3DataSet.CBInvoicesRow
            ivRow = ds.CBInvoices.FindByInvoiceNumber(InvoiceNumber)
            If ivRow Is Nothing Then Exit Sub

            Dim ppRow As MTAv3DataSet.CashBookPaymentsRow = Nothing
            ppRow = ds.CashBookPayments.NewRow

            ppRow.InvoiceNumber = ivRow.InvoiceNumber
            ppRow.PaymentDate = dttmpkrDateOfPayment.Value.Date
            If IsNumeric(lblBalance.Text) Then
                If IsNumeric(tbAmount.Text) Then
                    If CDec(tbAmount.Text) = CDec(lblBalance.Text) Then
                        ivRow.Balance = 0
                    Else
                        ivRow.Balance = CDec(lblBalance.Text) - CDec(tbAmount.Text)
                        lblBalance.Text = FormatCurrency(ivRow.Balance, 2, TriState.True, TriState.False, TriState.True)
                    End If
                End If
            Else
                tbAmount.Text = CurrencySymbol & "0.00"
            End If

            If IsNumeric(tbAmount.Text) Then ppRow.Amount = CDec(tbAmount.Text)

            ppRow.PaymentReference = tbReference.Text
            ppRow.PaidBy = tbContact.Text

            ' PaidByID resolution: with no invoice party ID, the ID is looked up from the contact
            ' text. An empty party ID is filled on the invoice row rather than on the payment. A
            ' numeric ID is copied as is. Any other value is looked up by the invoice's party
            ' name.
            If ivRow.IsInvoiceToOrFromIDNull Then
                ppRow.PaidByID = GetContactID(tbContact.Text)
            ElseIf ivRow.InvoiceToOrFromID = "" Then
                ivRow.InvoiceToOrFromID = GetContactID(tbContact.Text)
            ElseIf IsNumeric(ivRow.InvoiceToOrFromID) And ivRow.InvoiceToOrFromID <> "" Then
                ppRow.PaidByID = ivRow.InvoiceToOrFromID
            Else
                ppRow.PaidByID = GetContactID(ivRow.InvoiceToOrFrom)
            End If
            ppRow.ChequeNumberString = tbChequeNumber.Text
            If radbtnCheque.Checked Then
                If ppRow.ChequeNumberString = "" Then
                    ppRow.PaymentMethod = "Cheque"
                Else
                    ppRow.PaymentMethod = "Cheque " & ppRow.ChequeNumberString & "."
                End If
            End If

            ppRow.CardNumberString = ComboBoxCard.Text
            If radbtnCard.Checked Then
                If ppRow.CardNumberString = "" Then
                    ppRow.PaymentMethod = "Card"
                Else
                    ppRow.PaymentMethod = "Card " & ppRow.CardNumberString
                End If
            End If

            ppRow.DirectDebitString = ComboBoxDD.Text
            If radbtnDD.Checked Then
                If ppRow.DirectDebitString = "" Then
                    ppRow.PaymentMethod = "Direct Debit"
                Else
                    ppRow.PaymentMethod = "Direct Debit " + ppRow.DirectDebitString
                End If
            End If


            If radbtnBankTransfer.Checked Then
                ppRow.BankTransfer = True
            Else
                ppRow.BankTransfer = False
            End If

            ppRow.Reconciled = False
            lblReconciled.Hide()

            If radbtnCash.Checked Then
                ppRow.Cash = True
            Else
                ppRow.Cash = False
            End If

            ' This chain sets the final PaymentMethod and replaces whatever the earlier per-method
            ' blocks wrote; e.g. cheque 123456 ends as "Cheque no. 123456". With no method
            ' selected, only a log entry is made.
            If radbtnCheque.Checked Then
                If tbChequeNumber.Text = "" Then
                    ppRow.PaymentMethod = "Cheque"
                Else
                    ppRow.PaymentMethod = "Cheque no. " & tbChequeNumber.Text
                End If

            ElseIf radbtnCard.Checked Then
                If ComboBoxCard.Text = "" Then
                    ppRow.PaymentMethod = "Card"
                Else
                    ppRow.PaymentMethod = "Card no. " & ComboBoxCard.Text
                End If

            ElseIf radbtnDD.Checked Then
                If ComboBoxDD.Text = "" Then
                    ppRow.PaymentMethod = "Direct Debit"
                Else
                    ppRow.PaymentMethod = "D/Debit " & ComboBoxDD.Text
                End If
            ElseIf radbtnCash.Checked Then
                ppRow.PaymentMethod = "Cash"

            ElseIf radbtnBankTransfer.Checked Then
                ppRow.PaymentMethod = "Bank Transfer"

            ElseIf radbtnOther.Checked Then
                ppRow.PaymentMethod = "Other"

            Else
                AddLogOnLine("No payment method on new payment.", "fmInvoice-1318", LogCode.CodeError, 0)
            End If

            ppRow.UserInvoice = ivRow.UserInvoice
            ' Credit-note mode overrides the method chosen above with "Credit Note".
            If lblCreditNoteNotice.Visible Then
                ppRow.IsCreditNote = True
                ppRow.PaymentMethod = "Credit Note"
            Else
                ppRow.IsCreditNote = False
            End If

            Try
                ppRow.InvoiceNumber = ivRow.InvoiceNumber

                ' The row is added to the table before Update, so the adapter sees it as Added and
                ' inserts it.
                ds.CashBookPayments.Rows.Add(ppRow)
                CBPaymentsTableAdapter.Update(ppRow)

            Catch ex As Exception

                ' A failure naming the [amount]>0 rule is ignored without a message.
                If InStr(ex.Message, "[amount]>0") > 0 Then 'Value must be greater than zero 

                ElseIf InStr(ex.Message, "Could not find file '") > 0 Then
                    ' A missing data file shows two messages, closes the open windows and ends the
                    ' process with End.
                    MessageBox.Show("The data file has been moved and needs to be at " & MdbFolder & ".", "Has a recent restore from a backed up datafile moved the data file location?", MessageBoxButtons.OK, MessageBoxIcon.Question)
                    MessageBox.Show("In order to protect your data file, MTA will now close and the location of the data file needs to be changed to the original location within the MTA Settings when MTA restarts", "Contact MTA help desk if you need to.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    CloseApplicationOpenWindows()
                    End

                Else
                    AddLogOnLine(ex.Message & " Error adding payment. fmEnterPayment-669" & " Version:" + My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
                End If

            End Try
            Try
                ' Passes the invoice number of the new payment to NewPaymentInvoiceNumber.
                NewPaymentInvoiceNumber = ivRow.InvoiceNumber

            Catch ex As Exception
                If InStr(ex.Message, "Like operator") > 0 Then
                    MessageBox.Show("The search pattern entered contains an invalid character", "Re-enter and try again with regualar alphanumeric characters")
                    Exit Sub
                End If
                AddLogOnLine(ex.Message & " fmInvoice-1451. Error saving payment. Version:" + My.Application.Info.Version.ToString, "", LogCode.CodeError, 0)
            End Try
        Else
            CBPaymentsSource.CancelEdit()
            CBInvoicesSource.CancelEdit()
            Me.Close()
            Exit Sub
        End If


    End Sub
#End Region

    Private Sub PictureBox6_Click(sender As Object, e As EventArgs) Handles PictureBox6.Click
        Dim fm As New fmHelpAboutCreditNotes
        fm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Values for the PaymentSign field.
    ''' </summary>
    Public Enum sign
        positive
        negative
    End Enum

End Class
