' Checks the invoice editor's inputs, sets the visibility of the paid labels, and opens a payment
' history dialog for one invoice. Validation reports each problem through ErrorProvider1 and
' returns a single pass or fail result. The history routine filters the shared m1.CBPaymentsSource
' to one invoice, fills fmPaymentHistory from the matching CBInvoices row, and shows it modally.
' After the dialog closes, it copies this form's current field values into that row and saves it
' through the table adapter. The payments filter in use beforehand is put back before the routine
' ends.
Partial Public Class fmInvoice
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every check runs and sets or clears its own error icon, so the user sees all problems at
    ''' once rather than only the first.
    ''' </summary>
    Public Function ValidateInvoiceForm() As Boolean
        ErrorProvider1.Clear()
        Dim bCategory As Boolean = False
        Dim bAmount As Boolean = False
        Dim bContact As Boolean = False
        Dim bDescription As Boolean = False
        Dim bIncomeOrOutgoing As Boolean = False
        Dim bNotZero As Boolean = False
        ' The error for a missing direction is shown beside the Incoming button only, even though
        ' either button satisfies the check.
        If (radbtnOutgoing.Checked = False And radbtnIncoming.Checked = False) Then
            ErrorProvider1.SetError(radbtnIncoming, "The invoice needs to be set as either incoming or outgoing.")
        Else
            ErrorProvider1.SetError(radbtnIncoming, String.Empty)
            bIncomeOrOutgoing = True
        End If
        ' Only an empty category is rejected; any typed text passes, whether or not it appears in
        ' the list.
        If combxCategory.Text = String.Empty Then
            ErrorProvider1.SetError(lblCategory, "A category is required to continue.")
        Else
            ErrorProvider1.SetError(lblCategory, String.Empty)
            bCategory = True
        End If
        ' Any non-empty text sets bAmount here, including "abc" or "0", so bNotZero is what
        ' actually requires a numeric, non-zero amount.
        If tbInvoiceAmount.Text = String.Empty Then
            ErrorProvider1.SetError(tbInvoiceAmount, "An invoice amount is required to continue.")
        Else
            ErrorProvider1.SetError(tbInvoiceAmount, String.Empty)
            bAmount = True
        End If
        ' CDbl is reached only after IsNumeric succeeds, and any conversion error is swallowed,
        ' which leaves bNotZero False and the form invalid.
        If IsNumeric(tbInvoiceAmount.Text) Then
            If tbInvoiceAmount.Text <> String.Empty Then
                Try
                    If CDbl(tbInvoiceAmount.Text) = 0 Then
                        ErrorProvider1.SetError(tbInvoiceAmount, "An invoice amount cannot be zero.")
                    Else
                        ErrorProvider1.SetError(tbInvoiceAmount, String.Empty)
                        bNotZero = True
                    End If
                Catch ex As Exception

                End Try
            End If
        End If
        ' Runs after the zero check and sets the final message on the amount box, so for "0" the
        ' user sees "required" rather than "cannot be zero"; both branches set the same control.
        If IsNumeric((tbInvoiceAmount.Text)) And tbInvoiceAmount.Text <> "" Then
            If CDbl(tbInvoiceAmount.Text) = 0 Then
                ErrorProvider1.SetError(tbInvoiceAmount, "An invoice amount is required to continue.")
            Else
                ErrorProvider1.SetError(tbInvoiceAmount, String.Empty)
                bAmount = True
            End If
        Else
            ErrorProvider1.SetError(tbInvoiceAmount, "An invoice amount is required to continue.")
        End If
        If tbDescription.Text = String.Empty Then
            ErrorProvider1.SetError(lblDescription, "A description is required to continue.")
        Else
            ErrorProvider1.SetError(lblDescription, String.Empty)
            bDescription = True
        End If
        If tbInvoiceToOrFrom.Text = String.Empty Then
            ErrorProvider1.SetError(tbInvoiceToOrFrom, "A contact name is required to continue.")
        Else
            ErrorProvider1.SetError(tbInvoiceToOrFrom, String.Empty)
            bContact = True

        End If
        ' VB's And evaluates every flag, and all six must be True. For example, amount "12.50"
        ' with every other field filled returns True.
        Return bCategory And bAmount And bContact And bDescription And bIncomeOrOutgoing And bNotZero
    End Function
    ''' <summary>
    ''' With a zero balance, the paid labels show only if fm1 reports payments for the invoice. With
    ''' a non-zero balance, lblInvoiceCount keeps whatever visibility it already had.
    ''' </summary>
    Public Sub SetPaidLabelsDisplay(ByVal Balance As Decimal, ByVal InvoiceNumber As Integer)

        If Balance = 0 Then
            If Not fm1.PaymentsExist(InvoiceNumber) Then
                lblPaid.Visible = False
                lblPaid2.Visible = False
                lblInvoiceCount.Visible = False

            Else
                lblPaid.Visible = True
                lblPaid2.Visible = True
                lblInvoiceCount.Visible = True


            End If
        Else
            ' Only the two paid labels are hidden here.
            lblPaid.Visible = False
            lblPaid2.Visible = False

        End If
    End Sub
    ''' <summary>
    ''' The filter string is built from the number, so invoice 42 gives "InvoiceNumber = 42", and
    ''' Count then reflects only that invoice's payments.
    ''' </summary>
    Public Sub ViewInvoicePaymentHistory(ByVal InvoiceNumber As Integer)
        ' Saved so that the shared binding source, which other forms may also be showing, can be
        ' put back on every exit path, including the early Return.
        Dim originalFilter As String = m1.CBPaymentsSource.Filter
        'This is where to filter the payments for this information.

        m1.CBPaymentsSource.Filter = "InvoiceNumber = " + InvoiceNumber.ToString()
        If m1.CBPaymentsSource.Count = 0 Then
            MessageBox.Show("No payments on this invoice have been made yet.", "No payments to display", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            ' The Using block disposes the dialog after ShowDialog returns and the row has been
            ' saved.
            Using iPaymentHistory As New fmPaymentHistory
            iPaymentHistory.InvoiceNumber = InvoiceNumber
            With iPaymentHistory
                .Text = "Invoice details and payment history for invoice number " + InvoiceNumber.ToString()

                Dim row As MTAv3DataSet.CBInvoicesRow = Nothing
                ' Looked up by primary key in the shared dataset; with no match the filter is
                ' restored and nothing is shown or saved.
                row = m1.ds.CBInvoices.FindByInvoiceNumber(InvoiceNumber)
                If row Is Nothing Then
                    m1.CBPaymentsSource.Filter = originalFilter
                    Return
                Else

                    .InvoiceRow = row

                End If
                ' Each nullable column is tested before it is read, because the typed row's
                ' property would throw on a null value; null values display as empty text.
                If .InvoiceRow.IsCategoryNull Then
                    .lblCategory.Text = String.Empty
                Else
                    .lblCategory.Text = row.Category
                End If
                If .InvoiceRow.IsDescriptionNull Then
                    .lblDescription.Text = String.Empty
                Else
                    .lblDescription.Text = row.Description
                End If
                .lblInvoiceDate.Text = FormatDateTime(row.InvoiceDate, DateFormat.ShortDate)
                If .InvoiceRow.IsReferenceNull Then
                    .lblReference.Text = String.Empty
                Else
                    .lblReference.Text = row.Reference
                End If
                If .InvoiceRow.IsStockNumberNull Then
                    .lblStockNo.Text = String.Empty
                Else
                    .lblStockNo.Text = row.StockNumber.ToString
                End If

                Try
                    ' UserInvoice True means the company issued the invoice, so the contact goes
                    ' in "To" and the company name in "From"; otherwise the two are swapped. A
                    ' null contact is replaced with "" in the row itself.
                    If row.UserInvoice = True Then
                        If row.IsInvoiceToOrFromNull Then
                            row.InvoiceToOrFrom = ""
                        End If
                        .lblInvoiceTo.Text = row.InvoiceToOrFrom
                        .lblInvoiceFrom.Text = mysettings.CompanyName
                    Else
                        If .InvoiceRow.IsInvoiceToOrFromNull Then
                            row.InvoiceToOrFrom = ""
                        End If
                        .lblInvoiceFrom.Text = row.InvoiceToOrFrom
                        .lblInvoiceTo.Text = mysettings.CompanyName
                    End If
                Catch ex As Exception
                    Exit Try
                End Try

                ' Blocks until the user closes the history dialog; the row is updated only after
                ' that.
                .ShowDialog()


                ' Fields copied from the editor overwrite the row, while numeric fields are
                ' written only when their text parses, so blank or invalid entries keep the stored
                ' value.
                With row
                    If IsNumeric(tbInvoiceAmount.Text) And tbInvoiceAmount.Text <> "" Then .InvoiceAmount = CDec(tbInvoiceAmount.Text)

                    If IsNumeric(tbStockNumber.Text) And tbStockNumber.Text <> "" Then .StockNumber = CInt(tbStockNumber.Text)

                    If Not .IsStockNumberNull Then .VehicleInvoiceNumber = .StockNumber
                    ' Incoming is stored as UserInvoice False, which matches the To/From mapping
                    ' used above.
                    If radbtnIncoming.Checked = True Then
                        .UserInvoice = False
                    Else
                        .UserInvoice = True
                    End If
                    .InvoiceDate = dttmpkrInvoiceDate.Value.Date
                    .Description = tbDescription.Text
                    .Category = combxCategory.Text
                    .Reference = tbReference.Text
                    .InvoiceToOrFrom = tbInvoiceToOrFrom.Text
                    ' A numeric ID label is used directly; otherwise m1.GetContactID resolves the
                    ' ID from the contact name just assigned.
                    If IsNumeric(lblPaidByID.Text) And lblPaidByID.Text <> "" Then
                        .InvoiceToOrFromID = lblPaidByID.Text
                    Else
                        .InvoiceToOrFromID = m1.GetContactID(.InvoiceToOrFrom)
                    End If

                    If chkbxVAT.Checked = True Then
                        .VAT = True
                    Else
                        .VAT = False
                    End If
                    ' The label text includes a percent sign, so "20%" becomes "20" and is stored
                    ' as VATRate 20.
                    Dim vatRate As String = lblVATRate.Text
                    vatRate = Replace(vatRate, "%", "")
                    If IsNumeric(vatRate) And vatRate <> "" Then .VATRate = CDec(vatRate)
                    If ChbxShowSI.CheckState = CheckState.Checked Then
                        .ShowOnInvoice = True
                    Else
                        .ShowOnInvoice = False
                    End If
                    ' Balance comes from the label text, so whatever the label last showed is what
                    ' is saved.
                    If IsNumeric(lblBalance.Text) And lblBalance.Text <> "" Then .Balance = CDec(lblBalance.Text)
                End With

                ' EndEdit commits pending edits on the invoices binding source before Update
                ' writes the single row; a failure is logged with the exception message instead of
                ' being shown to the user.
                Try

                    m1.CBInvoicesSource.EndEdit()
                    m1.CBInvoicesTableAdapter.Update(row)
                Catch ex As Exception
                    m1.AddLogOnLine(ex.Message + " fmInvoice-267 Version:" & My.Application.Info.Version.ToString, "", LogCode.CodeError, 0)
                End Try

            End With
            End Using
            m1.CBPaymentsSource.Filter = originalFilter
        End If

        m1.CBPaymentsSource.Filter = originalFilter


    End Sub


    ''' <summary>
    ''' Returns False only when the invoice number label is not numeric; every other path returns
    ''' True, sometimes after refreshing the stored and displayed balance.
    ''' </summary>
    Private Function CheckOverPayment() As Boolean
        Dim invoiceNumber As Integer
        Dim row As MTAv3DataSet.CBInvoicesRow
        Dim balance As Decimal

        If IsNumeric(lblInvoiceNumber.Text) And lblInvoiceNumber.Text <> "" Then
            invoiceNumber = CInt(lblInvoiceNumber.Text)
        Else
            'Else a wierd number has appeared.  Must wait for it to be saved before
            'we can validate.
            Return False
        End If
        ' A new invoice has no saved payments, so it passes without any balance calculation.
        If IsNewInvoice = False Then
            balance = CalculateCBInvoiceBalance(invoiceNumber)
        Else
            'Invoice is unsaved, new, so there are no payments against it in the db.
            'this will be calculated once it is saved.
            Return True
        End If

        row = m1.ds.CBInvoices.FindByInvoiceNumber(invoiceNumber)
        If IsNumeric(lblInvoiceNumber.Text) And lblInvoiceNumber.Text <> "" Then
            invoiceNumber = CInt(lblInvoiceNumber.Text)
            ' When the calculated balance equals the invoice amount, nothing is changed; otherwise
            ' the row's Balance is recalculated.
            If balance = row.InvoiceAmount Then
                Return True
            Else
                row.Balance = CalculateCBInvoiceBalance(invoiceNumber)
                ' The label shows the balance calculated earlier, with two decimals, a leading
                ' zero, grouped digits and a minus sign rather than parentheses for negatives, for
                ' example 1,234.50 with the current culture's currency symbol.
                lblBalance.Text = FormatCurrency(balance, 2, TriState.True, TriState.False, TriState.True)
                Return True
            End If
        Else
            Return True
        End If
    End Function


End Class
