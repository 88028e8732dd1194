Partial Public Class fmBulkPayment

    ''' <summary>
    ''' The invoices one payment covers: those to or from the same contact, in the same direction, as the invoice the
    ''' form is opened from (lblInvoiceNumber), with something still to pay.
    ''' </summary>
    Public Shared Function UnpaidInvoices(ByVal Origin As MTAv3DataSet.CBInvoicesRow) As List(Of MTAv3DataSet.CBInvoicesRow)
        Return ds.CBInvoices.Where(Function(i) i.RowState <> DataRowState.Deleted AndAlso i("InvoiceToOrFrom").ToString = Origin("InvoiceToOrFrom").ToString _
            AndAlso i.UserInvoice = Origin.UserInvoice AndAlso CalculateCBInvoiceBalance(i.InvoiceNumber) <> 0).ToList()
    End Function

    ''' <summary>
    ''' Finished: each invoice of UnpaidInvoices is paid its balance on the date and by the method chosen, and saved.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Dim Origin As MTAv3DataSet.CBInvoicesRow = ds.CBInvoices.FindByInvoiceNumber(CInt(Val(lblInvoiceNumber.Text)))
        If Origin Is Nothing Then Exit Sub
        For Each Invoice As MTAv3DataSet.CBInvoicesRow In UnpaidInvoices(Origin)
            Dim Payment As MTAv3DataSet.CashBookPaymentsRow = ds.CashBookPayments.NewRow
            Payment.InvoiceNumber = Invoice.InvoiceNumber
            Payment.PaymentDate = dttmpkrDateOfPayment.Value.Date
            Payment.Amount = CalculateCBInvoiceBalance(Invoice.InvoiceNumber)
            Payment.PaymentReference = txtbxReference.Text
            Payment.PaidBy = Invoice("InvoiceToOrFrom").ToString
            Payment.PaidByID = lblPaidByID.Text
            Payment.ChequeNumberString = tbChequeNumber.Text
            Payment.CardNumberString = ComboBoxCard.Text
            Payment.DirectDebitString = ComboBoxDD.Text
            Payment.PaymentMethod = Trim(txtbxReference.Text & " " & tbChequeNumber.Text & ComboBoxCard.Text & ComboBoxDD.Text)
            Payment.BankTransfer = radbtnBankTransfer.Checked
            Payment.Cash = radbtnCash.Checked
            Payment.UserInvoice = Invoice.UserInvoice
            ds.CashBookPayments.Rows.Add(Payment)
            CBPaymentsTableAdapter.Update(Payment)
            Invoice.Balance = 0
            CBInvoicesTableAdapter.Update(Invoice)
        Next
        NewPaymentInvoiceNumber = Origin.InvoiceNumber
    End Sub

End Class
