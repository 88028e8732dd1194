' Saves the invoice form into the CBInvoices table of the shared dataset ds and offers two helpers
' for invoices tied to a stock number. btnSave_Click runs its steps in order: authorisation and
' input checks, then building a new row or amending the existing one, writing it through
' CBInvoicesTableAdapter, and finally refreshing fm1 and closing the form. A new row must be added
' to ds.CBInvoices before the adapter can write it, and on a failed write the row is removed or
' rolled back so the dataset matches the database. DeleteInvoiceWithZeroAmount and
' IsSalesInvoiceAllPaid read the same table: the first removes an invoice whose amount column for
' its side is zero, and the second checks the balances of vehicle-related invoices for a stock
' number.
Option Explicit On

Partial Public Class fmInvoice
    Inherits System.Windows.Forms.Form

#Region " Controls "

#End Region

    ''' <summary>
    ''' A failed input check or a failed write sets DialogResult to None so the form stays open. A
    ''' successful save can still leave the form open if the grid colouring or the payment prompt
    ''' throws.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        ' Read now, from the control a click on Finished made active: under Mono the form gets no
        ' keyboard focus back after a dialog, so Focused stays False; a dialog below takes it too.
        Dim ClosesWhenDone As Boolean = ActiveControl Is btnSave Or ActiveControl Is btnCancel
        ' An exception from the authorisation check is only logged and the save goes on as if it
        ' were authorised. Only a False return stops the save, and it does so before the cursor
        ' changes.
        Try
            If Not fm1.CheckAuthorisations(mysettings.Dealer_ID) Then
                Exit Sub
            End If
        Catch ex As Exception
            AddLogOnLine(ex.Message & " Error on CheckAuthorisations fmInvoice-282 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try
        ' From here on, every Exit Sub restores the cursor before it leaves.
        Me.Cursor = Cursors.WaitCursor
        Dim stocknum As Integer
        Dim invoicenumber As Integer
        ' An overpayment failure exits without touching DialogResult, while a ValidateInvoiceForm
        ' failure below clears it to None.
        If CheckOverPayment() = False Then
            Me.Cursor = Me.DefaultCursor
            Exit Sub
        End If
        If ValidateInvoiceForm() = False Then
            Me.DialogResult = Windows.Forms.DialogResult.None
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        ' A blank or non-numeric stock number becomes 0 instead of stopping the save, e.g. ""
        ' gives 0 and "123" gives 123.
        If IsNumeric(tbStockNumber.Text) And tbStockNumber.Text <> "" Then
            stocknum = CInt(tbStockNumber.Text)
        Else
            stocknum = 0
        End If

        ' The invoice number label must hold a positive whole number. "0", "-5" or text end the
        ' save with no message to the user.
        If IsNumeric(lblInvoiceNumber.Text) And lblInvoiceNumber.Text <> "" Then
            invoicenumber = CInt(lblInvoiceNumber.Text)
            If invoicenumber < 1 Then
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
        Else
            Me.Cursor = Me.DefaultCursor
            Exit Sub
        End If

        ' IsNewInvoice chooses between creating a row and amending the row already stored under
        ' the same invoice number.
        If IsNewInvoice = True Then
            Dim newInvoicerow As MTAv3DataSet.CBInvoicesRow
            ' NewRow returns a detached row with the table's schema. It does not join
            ' ds.CBInvoices until Rows.Add in the save step below.
            newInvoicerow = ds.CBInvoices.NewRow
            If newInvoicerow Is Nothing Then
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
            ' When the amount box is blank or non-numeric, dcmPaymentamount stays 0 and
            ' InvoiceAmount is left unset. That 0 still feeds Balance, AmountFrom and AmountTo
            ' further down.
            Dim dcmPaymentamount As Decimal

            newInvoicerow.InvoiceNumber = invoicenumber

            Try
                If tbInvoiceAmount.Text <> String.Empty Then
                    If IsNumeric(tbInvoiceAmount.Text) And tbInvoiceAmount.Text <> "" Then
                        dcmPaymentamount = CDec(tbInvoiceAmount.Text)
                        newInvoicerow.InvoiceAmount = dcmPaymentamount
                    End If
                End If
            Catch ex As Exception
                Me.Cursor = Cursors.Default
                AddLogOnLine(ex.Message & " fminv-530=Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
                Exit Sub
            End Try
            Dim VehInvoceNumber As Integer
            Try
                ' VehicleInvoiceNumber copies the stock number only when it is positive. For
                ' example, "-3" gives VehicleInvoiceNumber 0 while StockNumber is set to -3.
                If IsNumeric(tbStockNumber.Text) And tbStockNumber.Text <> "" Then
                    VehInvoceNumber = CInt(tbStockNumber.Text)
                    If VehInvoceNumber > 0 Then
                        newInvoicerow.VehicleInvoiceNumber = VehInvoceNumber
                    Else
                        newInvoicerow.VehicleInvoiceNumber = 0
                    End If
                Else
                    newInvoicerow.VehicleInvoiceNumber = 0

                End If
            Catch ex As Exception
                AddLogOnLine(ex.Message & " fmInvoice-547 Version:" & My.Application.Info.Version.ToString, "", LogCode.CodeError, 0)
                Me.Cursor = Cursors.Default
                Exit Sub
            End Try
            Try
                newInvoicerow.StockNumber = stocknum
            Catch ex As Exception
                AddLogOnLine(ex.Message & " fminv-361 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
                newInvoicerow.StockNumber = 0
            End Try

            Try
                ' Only the Incoming button gives UserInvoice False. Outgoing, or neither button
                ' checked, gives True.
                If radbtnIncoming.Checked = True Then
                    newInvoicerow.UserInvoice = False
                Else
                    newInvoicerow.UserInvoice = True
                End If
            Catch ex As Exception
                AddLogOnLine(ex.Message & " fminv-569 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
            End Try
            ' Only the date part of the picker is stored, so the time of day is dropped.
            newInvoicerow.InvoiceDate = dttmpkrInvoiceDate.Value.Date
            newInvoicerow.Description = tbDescription.Text
            newInvoicerow.Category = combxCategory.Text
            newInvoicerow.Reference = tbReference.Text

            newInvoicerow.InvoiceToOrFrom = tbInvoiceToOrFrom.Text
            Try
                ' A positive paid-by ID is stored as shown. Zero or a negative value falls back to
                ' a lookup by the name in tbInvoiceToOrFrom, and a blank or non-numeric label
                ' leaves the field unset.
                If IsNumeric(lblPaidByID.Text) And lblPaidByID.Text <> "" Then

                    If CInt(lblPaidByID.Text) > 0 Then
                        newInvoicerow.InvoiceToOrFromID = lblPaidByID.Text
                    Else
                        newInvoicerow.InvoiceToOrFromID = GetContactID(tbInvoiceToOrFrom.Text)
                    End If
                End If
            Catch ex As Exception
                AddLogOnLine(ex.Message & " fmInvoice-398 Version:" & My.Application.Info.Version.ToString, "", LogCode.CodeError, 0)
            End Try

            ' On this path only the form's export box is unticked. ECM on the new row is not set,
            ' while the existing-invoice path copies cbExport into ECM.
            cbExport.CheckState = CheckState.Unchecked
            If chkbxVAT.Checked = True Then
                newInvoicerow.VAT = True
            Else
                newInvoicerow.VAT = False
            End If
            ' The rate label is parsed without its "%" sign. For example, "20%" gives VATRate 20
            ' and VAT True, while "0%" or an unparseable label gives 0 and False. Every branch
            ' sets VAT again, so VAT ends up following the rate rather than chkbxVAT.
            Dim VatRate As String
            Dim dcmVATRate As Decimal
            VatRate = lblVATRate.Text
            VatRate = Replace(VatRate, "%", "")
            If IsNumeric(VatRate) And VatRate <> "" Then
                dcmVATRate = CDec(VatRate)
                If dcmVATRate = 0 Then
                    newInvoicerow.VATRate = 0.0
                    newInvoicerow.VAT = False
                Else
                    newInvoicerow.VATRate = dcmVATRate
                    newInvoicerow.VAT = True
                End If
            Else
                newInvoicerow.VATRate = 0.0
                newInvoicerow.VAT = False
            End If
            If ChbxShowSI.CheckState = CheckState.Checked Then
                newInvoicerow.ShowOnInvoice = True
            Else
                newInvoicerow.ShowOnInvoice = False
            End If
            ' The advisory appears only when the box is both ticked and enabled. It is
            ' informational and does not stop the save.
            If ChbxShowSI.Checked And ChbxShowSI.Enabled Then
                MessageBox.Show("Please bare in mind that you may need a Cashbook incoming invoice to balance this outgoing invoice." & vbCrLf & vbCrLf & "Also, as where there is a cost involved, it needs to be entered against this stock number in order to calculate the correct vehicle sales margin.", "Advisary message...", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
            ' A new invoice has no payments yet, so its balance starts at the full amount, e.g.
            ' 250 gives Balance 250.
            newInvoicerow.Balance = dcmPaymentamount
            ' The list shows the amount in the column of the invoice's side (incoming from, outgoing to).
            newInvoicerow.AmountFrom = If(newInvoicerow.UserInvoice, 0D, dcmPaymentamount)
            newInvoicerow.AmountTo = If(newInvoicerow.UserInvoice, dcmPaymentamount, 0D)
            Try
                ' The row must be in the table before the adapter can insert it. A duplicate
                ' invoice number stops the save with a message. Any other error is logged and
                ' also stops the save with a message.
                ds.CBInvoices.Rows.Add(newInvoicerow)
                CBInvoicesTableAdapter.Update(newInvoicerow)
            Catch ex As Exception
                ' The row is Detached only if Rows.Add itself failed. Otherwise it was added but
                ' not written, and it is removed so the table holds no unsaved invoice.
                If newInvoicerow.RowState <> DataRowState.Detached Then
                    ds.CBInvoices.Rows.Remove(newInvoicerow)
                End If
                Me.Cursor = Cursors.Default
                Me.DialogResult = Windows.Forms.DialogResult.None
                ' A duplicate is recognised only by this phrase inside the provider's exception
                ' message. Any other wording takes the general error branch.
                If InStr(ex.Message, "not successful because they would create duplicate values") > 0 Then
                    MessageBox.Show("The value you entered was already present", "No changes made.")
                    Exit Sub
                Else
                    AddLogOnLine(ex.Message & " Error adding new invoice row.  fmInvoice-452 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
                    MessageBox.Show("The invoice could not be saved.", "No changes made.")
                    Exit Sub
                End If
            End Try
            ' Moving the binding source to the saved row makes the bound list select the new
            ' invoice.
            CBInvoicesSource.Position = CBInvoicesSource.Find("InvoiceNumber", newInvoicerow.InvoiceNumber)

            ' The count is refreshed here and again after both branches, so a new invoice
            ' refreshes it twice.
            fm1.SetInvoiceCountLabel()

            ' A colouring failure exits after the invoice is already saved. It skips the payment
            ' prompt and the closing step, so the form stays open.
            Try
                fm1.ColourCashGrid()
            Catch ex As Exception
                AddLogOnLine(ex.Message & " fmInvoice-674 Version:" & My.Application.Info.Version.ToString, "", LogCode.CodeError, 0)
                Me.Cursor = Cursors.Default
                Exit Sub
            End Try

            Dim Rslt As MsgBoxResult

            Try
                ' The payment dialog is filled from this form. tbAmount ends as the invoice amount
                ' because the second assignment replaces the balance value. An incoming invoice
                ' labels the contact "Payment to:" and an outgoing one "Payment from:".
                Rslt = MessageBox.Show("Do you want to enter a payment on this new invoice now?", "A new invoice has been created.", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If Rslt = MsgBoxResult.Yes Then
                    Dim MyForm = New fmEnterPayment
                    With MyForm
                        .Text = "Payments due on Cashbook Invoice number " & lblInvoiceNumber.Text
                        .dttmpkrDateOfPayment.Value = dttmpkrInvoiceDate.Value
                        .tbAmount.Text = lblBalance.Text
                        .tbContact.Text = tbInvoiceToOrFrom.Text
                        .lblBalance.Text = tbInvoiceAmount.Text
                        .tbAmount.Text = tbInvoiceAmount.Text
                        .InvoiceNumber = CInt(lblInvoiceNumber.Text)
                        If radbtnIncoming.Checked = True Then
                            .lblReceivedFrom.Text = "Payment to:"
                        Else
                            .lblReceivedFrom.Text = "Payment from:"
                        End If

                        ' The dialog is modal. The grid is recoloured after it closes so that any
                        ' payment entered shows at once.
                        .ShowDialog()
                        fm1.ColourCashGrid()

                    End With
                End If
            Catch ex As Exception
                AddLogOnLine(ex.Message & " fmInv-663 Version:" & My.Application.Info.Version.ToString, "", LogCode.CodeError, 0)
                Me.Cursor = Cursors.Default
                Exit Sub
            End Try
        Else  'EXISTING INVOICE
            Dim InvoiceToAmend As MTAv3DataSet.CBInvoicesRow = Nothing
            ' The label text is converted implicitly. The checks above have already required it to
            ' be a positive whole number.
            Dim ExistingInvoiceNumber As Integer = lblInvoiceNumber.Text
            Try
                ' The lookup is by the table's key. If no row is found, the save ends with a log
                ' entry and no message.
                InvoiceToAmend = ds.CBInvoices.FindByInvoiceNumber(ExistingInvoiceNumber)
                If InvoiceToAmend Is Nothing Then
                    AddLogOnLine("Existing invoice not found. fmInvoice-676 Version:" & My.Application.Info.Version.ToString, "", LogCode.CodeError, 0)
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If
            Catch ex As Exception
                AddLogOnLine(ex.Message & " fmInvoice-681 Version:" & My.Application.Info.Version.ToString, "", LogCode.CodeError, 0)
                Me.Cursor = Cursors.Default
                Exit Sub
            End Try
            Dim PaymentAmount As Decimal
            Try
                ' A blank or non-numeric amount leaves the stored InvoiceAmount as it was.
                If IsNumeric(tbInvoiceAmount.Text) And tbInvoiceAmount.Text <> "" Then
                    PaymentAmount = CDec(tbInvoiceAmount.Text)
                    InvoiceToAmend.InvoiceAmount = PaymentAmount
                End If
            Catch ex As Exception
                AddLogOnLine(ex.Message & " fmInvoice-491 V43ersion:" & My.Application.Info.Version.ToString, "", LogCode.CodeError, 0)
                Me.Cursor = Cursors.Default
                Exit Sub
            End Try
            Dim VehStockNumber As Integer
            ' A conversion failure here is only logged and VehStockNumber stays 0, which the next
            ' step uses.
            Try
                If IsNumeric(tbStockNumber.Text) And tbStockNumber.Text <> "" Then
                    VehStockNumber = CInt(tbStockNumber.Text)
                Else
                    VehStockNumber = 0
                End If

                InvoiceToAmend.StockNumber = VehStockNumber
            Catch ex As Exception
                AddLogOnLine(ex.Message & " fmInvoice-540 V43ersion:" & My.Application.Info.Version.ToString, "", LogCode.CodeError, 0)
            End Try

            Try

                ' A null VehicleInvoiceNumber is filled with 0. Otherwise the field follows the
                ' stock number, e.g. stored 0 with stock "57" becomes 57.
                If InvoiceToAmend.IsVehicleInvoiceNumberNull Then
                    InvoiceToAmend.VehicleInvoiceNumber = 0
                Else
                    InvoiceToAmend.VehicleInvoiceNumber = VehStockNumber
                End If
            Catch ex As Exception
                AddLogOnLine(ex.Message & " fmInvoice-548 V43ersion:" & My.Application.Info.Version.ToString, "", LogCode.CodeError, 0)
            End Try

            Try
                ' If neither button is checked, UserInvoice keeps its stored value. Clearing the
                ' other button keeps the pair exclusive on screen.
                If radbtnIncoming.Checked = True Then
                    InvoiceToAmend.UserInvoice = False
                    radbtnOutgoing.Checked = False
                Else
                    If radbtnOutgoing.Checked = True Then
                        InvoiceToAmend.UserInvoice = True
                        radbtnIncoming.Checked = False
                    End If
                End If
            Catch ex As Exception
                AddLogOnLine(ex.Message & " fmInvoice-564 V43ersion:" & My.Application.Info.Version.ToString, "", LogCode.CodeError, 0)
            End Try
            ' Each field is copied in its own Try, so one failing assignment is logged and the
            ' rest are still copied.
            Try
                InvoiceToAmend.InvoiceDate = dttmpkrInvoiceDate.Value.Date

            Catch ex As Exception
                AddLogOnLine(ex.Message & " fmInvoice-571 V43ersion:" & My.Application.Info.Version.ToString, "", LogCode.CodeError, 0)
            End Try
            Try
                InvoiceToAmend.Description = tbDescription.Text
            Catch ex As Exception
                AddLogOnLine(ex.Message & " fmInvoice-580 V43ersion:" & My.Application.Info.Version.ToString, "", LogCode.CodeError, 0)
            End Try
            Try
                InvoiceToAmend.Category = combxCategory.Text
            Catch ex As Exception
                AddLogOnLine(ex.Message & " fmInvoice-587a V43ersion:" & My.Application.Info.Version.ToString, "", LogCode.CodeError, 0)
            End Try

            Try
                InvoiceToAmend.Reference = tbReference.Text
            Catch ex As Exception
                AddLogOnLine(ex.Message & " fmInvoice-595 V43ersion:" & My.Application.Info.Version.ToString, "", LogCode.CodeError, 0)
            End Try

            Try
                InvoiceToAmend.InvoiceToOrFrom = tbInvoiceToOrFrom.Text

            Catch ex As Exception
                AddLogOnLine(ex.Message & " fmInvoice-604 V43ersion:" & My.Application.Info.Version.ToString, "", LogCode.CodeError, 0)
            End Try
            Try
                ' Unlike the new-invoice path, any numeric ID, including 0, is stored as is. Only
                ' a blank or non-numeric label triggers the lookup by name, and the result is
                ' stored as text.
                If IsNumeric(lblPaidByID.Text) And lblPaidByID.Text <> "" Then
                    InvoiceToAmend.InvoiceToOrFromID = lblPaidByID.Text
                Else
                    InvoiceToAmend.InvoiceToOrFromID = GetContactID(InvoiceToAmend.InvoiceToOrFrom).ToString
                End If
            Catch ex As Exception
                AddLogOnLine(ex.Message & " fmInvoice-616 V43ersion:" & My.Application.Info.Version.ToString, "", LogCode.CodeError, 0)
            End Try
            Try
                ' For an existing invoice, ECM follows the export box.
                If cbExport.CheckState = System.Windows.Forms.CheckState.Checked Then
                    InvoiceToAmend.ECM = True
                Else
                    InvoiceToAmend.ECM = False
                End If
            Catch ex As Exception
                AddLogOnLine(ex.Message & " fmInvoice-628 V43ersion:" & My.Application.Info.Version.ToString, "", LogCode.CodeError, 0)

            End Try

            Try
                If chkbxVAT.CheckState = CheckState.Checked Then
                    InvoiceToAmend.VAT = True
                Else
                    InvoiceToAmend.VAT = False
                End If
            Catch ex As Exception
                AddLogOnLine(ex.Message & " fmInvoice-640 V43ersion:" & My.Application.Info.Version.ToString, "", LogCode.CodeError, 0)

            End Try
            ' The rate rule matches the new-invoice path, e.g. "17.5%" gives VATRate 17.5 and VAT
            ' True. It replaces the VAT value set from chkbxVAT just above.
            Try
                Dim VatRate As String
                Dim dcmVATRate As Decimal
                VatRate = lblVATRate.Text
                VatRate = Replace(VatRate, "%", "")
                If IsNumeric(VatRate) Then

                    If IsNumeric(VatRate) Then
                        dcmVATRate = CDec(VatRate)
                    Else
                        dcmVATRate = 0
                    End If
                    If dcmVATRate = 0 Then
                        InvoiceToAmend.VATRate = 0.0
                        InvoiceToAmend.VAT = False
                    Else
                        InvoiceToAmend.VATRate = dcmVATRate
                        InvoiceToAmend.VAT = True
                    End If
                Else
                    InvoiceToAmend.VATRate = 0
                    InvoiceToAmend.VAT = False
                End If


            Catch ex As Exception
                AddLogOnLine(ex.Message & " Error setting VAT rate on existing invoice.  fmInvice-666 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)

            End Try
            Try
                If ChbxShowSI.CheckState = CheckState.Checked Then
                    InvoiceToAmend.ShowOnInvoice = True
                Else
                    InvoiceToAmend.ShowOnInvoice = False

                End If

            Catch ex As Exception
                AddLogOnLine(ex.Message & " Error setting VAT rate on existing invoice.  fmInvice-678 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)

            End Try
            Try
                ' The balance is recalculated from the invoice number instead of being reset to
                ' the amount, because payments may already exist. AmountFrom and AmountTo use the
                ' stored InvoiceAmount, so a blank amount box keeps the old figures.
                InvoiceToAmend.Balance = CalculateCBInvoiceBalance(invoicenumber)
                InvoiceToAmend.AmountFrom = If(InvoiceToAmend.UserInvoice, 0D, InvoiceToAmend.InvoiceAmount)
                InvoiceToAmend.AmountTo = If(InvoiceToAmend.UserInvoice, InvoiceToAmend.InvoiceAmount, 0D)
            Catch ex As Exception
                AddLogOnLine(ex.Message & " fmInvoice-686 V43ersion:" & My.Application.Info.Version.ToString, "", LogCode.CodeError, 0)
            End Try
            Try
                ' CheckForOnSIInvoice runs after every field is copied and before the row is
                ' written.
                Me.CheckForOnSIInvoice()
            Catch ex As Exception
                AddLogOnLine(ex.Message & " error on check for on SI invoice on existing invoice.  fminvoice-693 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
            End Try
            Try
                ' EndEdit commits any pending edit in the bound source before the adapter writes.
                ' On failure, RejectChanges returns the row to its last accepted values so the
                ' list does not show changes that were never saved.
                CBInvoicesSource.EndEdit()
                CBInvoicesTableAdapter.Update(InvoiceToAmend)
            Catch ex As Exception
                AddLogOnLine(ex.Message & " fmInvoice-587b Version:" & My.Application.Info.Version.ToString, "", LogCode.CodeError, 0)
                InvoiceToAmend.RejectChanges()
                Me.Cursor = Cursors.Default
                Me.DialogResult = Windows.Forms.DialogResult.None
                MessageBox.Show("The invoice changes could not be saved.", "No changes made.")
                Exit Sub
            End Try

        End If
        Try
            ' This refresh runs for both the new and the existing path, and a failure here is only
            ' logged.
            fm1.SetInvoiceCountLabel()
        Catch ex As Exception
            AddLogOnLine(ex.Message & " fmInvoice-712 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try

        Me.Cursor = Cursors.Default
        Try
            ' Closes only when save or cancel was the active control as Finished was clicked, and
            ' then closes every open form named fmInvoice.
            If ClosesWhenDone Then
                ' Forms are matched by Name, so every open form named fmInvoice closes, not just
                ' this one.
                For Each MyForm As Form In My.Application.OpenForms
                    If MyForm.Name = "fmInvoice" Then
                        MyForm.Close()
                    End If
                Next
            End If
        Catch ex As Exception
            AddLogOnLine(ex.Message & " fmInvoice-725 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try

    End Sub

    ''' <summary>
    ''' An invoice is deleted only when the amount column for its side is zero: AmountTo for
    ''' UserInvoice rows and AmountFrom for the others. It returns True only after both Delete and
    ''' the adapter Update succeed. It returns False when the row is missing, when that column is
    ''' nonzero, or on error. For example, an incoming invoice with AmountFrom 120 returns False.
    ''' </summary>
    Public Function DeleteInvoiceWithZeroAmount(ByVal InvoiceNumber As Integer) As Boolean
        Dim invoicerow As MTAv3DataSet.CBInvoicesRow = ds.CBInvoices.FindByInvoiceNumber(InvoiceNumber)
        If invoicerow IsNot Nothing Then

            Try
                If invoicerow.UserInvoice = True Then 'my invoice
                    If invoicerow.AmountTo = 0 Then 'no payments made on invoice so we can delete it.'
                        ' Delete only marks the row as Deleted. The adapter Update then sends the
                        ' delete to the database and the row leaves the table.
                        invoicerow.Delete()
                        CBInvoicesTableAdapter.Update(invoicerow)
                        Return True
                    Else
                        Return False
                    End If

                Else  'payment invoice (ie my company bought something)'
                    If invoicerow.AmountFrom = 0 Then 'no payments made on invoice so we can delete it.'
                        invoicerow.Delete()
                        CBInvoicesTableAdapter.Update(invoicerow)
                        Return True
                    Else
                        Return False
                    End If


                End If

            Catch ex As Exception
                AddLogOnLine(ex.Message & " Error on DeleteInvoiceWithZeroAmount fmInvoice-651 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
                Return False
            End Try
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' The result is True unless one of three category flags ends up False. A stock number with no
    ''' rows, or only rows of other categories, gives True. For example, a "Vehicle Deposits" row
    ''' with Balance 50 gives False.
    ''' </summary>
    Public Function IsSalesInvoiceAllPaid(ByVal StockNumber As Integer) As Boolean
        Dim result As Boolean = True
        Dim VehFinanceResult As Boolean = True
        Dim VehDepResult As Boolean = True
        Dim VehOutstandingResult As Boolean = True

        ' The filter is built by joining the integer onto the text, e.g. "StockNumber = 42".
        Dim stockInvoices As DataRow() = ds.CBInvoices.Select("StockNumber = " & StockNumber)
        If stockInvoices.Length > 0 Then
            For J As Integer = 0 To stockInvoices.Length - 1
                ' Categories are compared as exact strings, so any other spelling is ignored by
                ' all three checks.
                If stockInvoices(J).Item("Category").ToString = "Vehicle Finance" Then
                    ' For finance and outstanding-payment rows, the last matching row in Select
                    ' order decides the flag. Any "Vehicle Deposits" row with a balance leaves the
                    ' deposit flag False.
                    If CDec(stockInvoices(J).Item("Balance")) = 0 Then
                        VehFinanceResult = True
                    Else
                        VehFinanceResult = False
                    End If
                End If
                If stockInvoices(J).Item("Category").ToString = "Vehicle Deposits" Then
                    If CDec(stockInvoices(J).Item("Balance")) <> 0 Then
                        VehDepResult = False
                    End If
                End If
                If stockInvoices(J).Item("Category").ToString = "Vehicle Payments Outstanding" Then
                    If CDec(stockInvoices(J).Item("Balance")) = 0 Then
                        VehOutstandingResult = True
                    Else
                        VehOutstandingResult = False
                    End If
                End If
            Next
        End If
        ' All three flags must be True. For example, finance paid and deposits clear but an
        ' outstanding-payments row with Balance 10 gives False.
        result = VehFinanceResult And VehDepResult And VehOutstandingResult
        Return result

    End Function
End Class
