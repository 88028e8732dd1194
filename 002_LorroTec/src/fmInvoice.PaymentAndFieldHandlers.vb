' Handles payment entry, printing, category selection and field validation for a cashbook invoice
' form, working on the shared dataset ds and the invoice number held in lblInvoiceNumber. Choosing
' a category sets the VAT rate and then either locks the form, for automatically generated
' categories on existing invoices, or enables the fields and fills the to/from name from sales or
' purchase invoice data found by stock number. Amount and balance fields are reformatted as
' currency when they change or lose focus, and the paid-up labels are refreshed through
' SetPaidLabelsDisplay. Closing the form saves its location, re-enables any fields the category
' handler locked and resets the paid labels from the stored balance. SetLocation restores the
' saved position.
Option Explicit On
Option Infer Off

Imports System.ComponentModel
Imports LorroTec.MTAv3DataSet
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports ZipForge

Partial Public Class fmInvoice
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Checks authorisation, recomputes the balance and stores it on the dataset row, refuses
    ''' payment when it is zero, and otherwise opens fmEnterPayment as a modal dialog prefilled from
    ''' the invoice.
    ''' </summary>
    Private Sub btnEnterPayment_Click(sender As Object, e As EventArgs) Handles btnEnterPayment.Click

        Try
            ' An exception from the authorisation check is only logged, and the method carries on
            ' as if authorised; only an explicit False stops it.
            If fm1.CheckAuthorisations(mysettings.Dealer_ID) = False Then Return
        Catch ex As Exception
            AddLogOnLine(ex.Message + " Error on CheckAuthorisations fmInvoice-696 Version:" + My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try

        ' The invoice number label must hold an integer that matches a CBInvoices row.
        Dim CbInvoice As CBInvoicesRow = ds.CBInvoices.FindByInvoiceNumber(CInt(lblInvoiceNumber.Text))
        'Open the enter payment form, passing the invoice amount

        CbInvoice.Balance = CalculateCBInvoiceBalance(CbInvoice.InvoiceNumber)
        ' The paid labels show only when the recomputed balance is exactly zero.
        If CbInvoice.IsBalanceNull Then
            lblPaid.Hide()
            lblPaid2.Hide()
        Else
            If CbInvoice.Balance = 0 Then
                lblPaid.Show()
                lblPaid2.Show()
            Else
                lblPaid.Hide()
                lblPaid2.Hide()
            End If
        End If

        ' For example, a 100.00 invoice with 100.00 already paid gives a balance of 0, so the
        ' method returns here before the payment dialog opens.
        If CbInvoice.Balance = 0 Then
            MessageBox.Show("This invoice is fully paid up.  No further payments are allowed.", "Paid up invoice.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return
        End If

        'Check for lblPaid / paidUp status
        If lblPaid.Visible = True Then
            MessageBox.Show("This invoice is already paid in full.", "No further payments are allowed.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return
        End If

        Dim FormEnterPayment As New fmEnterPayment
        Dim CbPaymentRow As CashBookPaymentsRow = Nothing

        With FormEnterPayment
            .InvoiceNumber = CInt(lblInvoiceNumber.Text)
            .UserInvoice = radbtnOutgoing.Checked
            .IsNewPayment = True
            ' The amount defaults to the full outstanding balance, formatted as currency with two
            ' decimals, and the payment date defaults to the invoice date.
            .lblBalance.Text = FormatCurrency(CbInvoice.Balance, 2, True, False, True)
            .dttmpkrDateOfPayment.Value = CbInvoice.InvoiceDate
            .tbAmount.Text = .lblBalance.Text
            ' The null is replaced on the row itself, because reading a null typed column throws.
            If CbInvoice.IsInvoiceToOrFromNull Then
                CbInvoice.InvoiceToOrFrom = ""
            End If
            .tbContact.Text = CbInvoice.InvoiceToOrFrom

            'Change fields for out/in
            If CbInvoice.UserInvoice = True Then
                ' When UserInvoice is True the label reads "Payment from:" and the supplier
                ' reference is hidden. When it is False the label reads "Payment to:" and the
                ' reference is shown.
                .lblReceivedFrom.Text = "Payment from:"
                .lblSupplierRef.Visible = False
            Else
                .lblReceivedFrom.Text = "Payment to:"
                .lblSupplierRef.Visible = True
            End If

            'Set the title of the form and show dialog
            FormEnterPayment.Text = "Enter a payment for Invoice number " & CbInvoice.InvoiceNumber.ToString & "."
            ' ShowDialog blocks until the payment form closes. The paid labels are then refreshed
            ' from the balance held on this row, before the dialog is disposed.
            FormEnterPayment.ShowDialog()

            SetPaidLabelsDisplay(CbInvoice.Balance, CbInvoice.InvoiceNumber)
            FormEnterPayment.Dispose()

        End With

    End Sub

    ''' <summary>
    ''' Cashbook will be updated and Invoice PRINTED
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub btnPrintInvoice_Click(sender As Object, e As EventArgs) Handles btnPrintInvoice.Click
        'First check and validate fields.
        'If a field is invalid, set focus and exit sub.

        If ValidateInvoiceForm() = False Then
            ' Setting DialogResult to None keeps the form open so the user can correct the field
            ' that failed validation.
            DialogResult = System.Windows.Forms.DialogResult.None
            Me.Cursor = Cursors.Default
            Return
        End If

        Try
            ' The invoice is saved before printing so the report reads the stored row. Any
            ' exception from either step is shown to the user and logged.
            btnSave.PerformClick()
            ' The invoice number and the to/from name are handed to the report.
            PrintCBInvoice(CInt(lblInvoiceNumber.Text), tbInvoiceToOrFrom.Text)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "The invoice could not be saved or printed.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            AddLogOnLine(ex.Message & " Error on saving or printing the invoice. Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try

    End Sub

    ''' <summary>
    ''' Opens fmCategory in new mode and, after it closes, copies its category text into the combo
    ''' box whatever the dialog result was. Finally disposes the dialog even after an error.
    ''' </summary>
    Private Sub BtnAddCategory_Click(sender As Object, e As EventArgs) Handles BtnAddCategory.Click
        Dim categoryForm As New fmCategory

        Try
            'Enter a new category in the category table
            categoryForm.IsNew = True
            ' tbCategory can still be read after ShowDialog because the form is not disposed until
            ' the Finally block.
            categoryForm.ShowDialog()

            'Add the category to the combobox
            combxCategory.Text = categoryForm.tbCategory.Text
        Catch ex As Exception
            AddLogOnLine(ex.Message & " Error on adding a category.  fmCategories-131. Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        Finally
            categoryForm.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' String.Trim removes both leading and trailing white space.
    ''' </summary>
    Private Sub txtbxReference_Leave(sender As Object, e As EventArgs) Handles tbReference.Leave
        'Trim any spaces from end of string
        tbReference.Text = tbReference.Text.Trim
    End Sub

    Private Sub txtbxDescription_Leave(sender As Object, e As EventArgs) Handles tbDescription.Leave
        'Trim any spaces from end of string
        tbDescription.Text = tbDescription.Text.Trim
    End Sub

    ''' <summary>
    ''' The typed key is replaced with whatever IsDigitOnlyChar returns.
    ''' </summary>
    Private Sub txtbxStockNumber_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tbStockNumber.KeyPress
        'Validate the number.  Return only digits.
        e.KeyChar = IsDigitOnlyChar(e.KeyChar)
    End Sub

    ''' <summary>
    ''' CInt is used here only as a range test. For example, "3000000000" raises OverflowException,
    ''' so the user is told and focus returns to the box.
    ''' </summary>
    Private Sub txtbxStockNumber_Leave(sender As Object, e As EventArgs) Handles tbStockNumber.Leave
        Try
            If IsNumeric(tbStockNumber.Text) And tbStockNumber.Text <> "" Then
                Dim sn As New Integer
                sn = CInt(tbStockNumber.Text)
            Else
                Return
            End If
        Catch ex As OverflowException
            MessageBox.Show("The stock number is not within an acceptable range.", "Stock numbers cannot exceed 2,147,483,647", MessageBoxButtons.OK, MessageBoxIcon.Information)
            tbStockNumber.Focus()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error fmInvoice-1284", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            AddLogOnLine(ex.Message & " inv1270 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try
    End Sub

    Public Sub TextChangedInStockNumberBox() Handles tbStockNumber.TextChanged, combxCategory.TextChanged
        ' AndAlso keeps CLng from running on non-numeric text. This method only ever disables
        ' ChbxShowSI and never enables it. Its category list differs from the locked list in
        ' combxCategory_SelectedIndexChanged.
        If IsNumeric(tbStockNumber.Text) AndAlso CLng(tbStockNumber.Text) <> 0 And tbStockNumber.Text <> "" Then
            ' For the listed vehicle, warranty and road tax categories the checkbox is left as it
            ' is. Every other category disables it.
            If combxCategory.Text = "Vehicle Purchases" Or combxCategory.Text = "Vehicle Payments Outstanding" Or combxCategory.Text = "Vehicle Finance" Or
                    combxCategory.Text = "Warranty Sales" Or combxCategory.Text = "Warranty Purchases" Or combxCategory.Text = "Vehicle Deposits" Or
                    combxCategory.Text = "Road Tax Purchases" Then

            Else
                ChbxShowSI.Enabled = False
            End If
        Else
            ChbxShowSI.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Reformats the amount once validation passes. Text that FormatCurrency cannot convert, such
    ''' as "abc", becomes zero in currency format.
    ''' </summary>
    Private Sub txtbxInvoiceAmount_Validated(sender As Object, e As EventArgs) Handles tbInvoiceAmount.Validated
        Try
            tbInvoiceAmount.Text = FormatCurrency(tbInvoiceAmount.Text, 2, True, False, True)
        Catch ex As Exception
            tbInvoiceAmount.Text = FormatCurrency("0", 2, True, False, True)
        End Try
    End Sub

    Private Sub txtbxInvoiceAmount_TextChanged(sender As Object, e As EventArgs) Handles tbInvoiceAmount.TextChanged
        ' While the user is typing, the text is left alone, so only changes made from code are
        ' reformatted.
        If tbInvoiceAmount.Focused Then Return
        If IsNumeric(tbInvoiceAmount.Text) And tbInvoiceAmount.Text <> "" Then
            tbInvoiceAmount.Text = FormatCurrency(tbInvoiceAmount.Text, 2, True, False, True)
        Else
            ' Empty or non-numeric text becomes the currency symbol followed by 0.00.
            tbInvoiceAmount.Text = CurrencySymbol & "0.00"
        End If
    End Sub

    Private Sub txtbxInvoiceAmount_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tbInvoiceAmount.KeyPress
        'Validate the number.  Allow only digits, a decimal point, backspace & minus sign.
        e.KeyChar = IsAmountOnlyChar(e.KeyChar)

    End Sub

    ''' <summary>
    ''' Leaving toward the cancel button skips all checks, so cancelling raises no messages.
    ''' </summary>
    Private Sub txtbxInvoiceAmount_Leave(sender As Object, e As EventArgs) Handles tbInvoiceAmount.Leave
        If btnCancel.Focused Then Return

        Try
            'Get invoice amount, formatted correctly
            If IsNewInvoice = False Then
                ' This check applies only to existing invoices. A value of zero also takes the
                ' message branch, because only amounts greater than zero pass.
                If IsNumeric(tbInvoiceAmount.Text) And tbInvoiceAmount.Text <> "" Then
                    If CDec(tbInvoiceAmount.Text) > 0 Then
                    Else
                        MessageBox.Show("Amounts less than zero are not allowed.", "Maybe you could consider a credit note against this invoice?", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Return
                    End If
                End If
            End If

            'Get balance, formatted correctly
            If IsNumeric(tbInvoiceAmount.Text) And tbInvoiceAmount.Text <> "" Then
                Dim tempInvoiceAmount As Decimal = CDec(tbInvoiceAmount.Text)
                If IsNewInvoice = True Then
                    lblBalance.Text = FormatCurrency("0", 2, True, False, True)
                Else
                    ' For an existing invoice the balance is recomputed from stored data, not from
                    ' the amount just typed.
                    lblBalance.Text = FormatCurrency(CalculateCBInvoiceBalance(ThisInvoiceNumber), 2, True, False, True)
                End If
            End If

            Dim tempBalance As Decimal
            ' The formatted balance text is parsed back to a decimal. If it cannot be parsed, 0 is
            ' passed on to SetPaidLabelsDisplay.
            If IsNumeric(lblBalance.Text) And lblBalance.Text <> "" Then
                tempBalance = CDec(lblBalance.Text)
            Else
                tempBalance = 0.0
            End If

            'Set paid-up status
            If IsNewInvoice Then
                lblPaid.Visible = False
                lblPaid2.Visible = False

            Else
                SetPaidLabelsDisplay(tempBalance, ThisInvoiceNumber)

            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error fmInv-692", MessageBoxButtons.OK, MessageBoxIcon.Error)
            AddLogOnLine(ex.Message & " inv1378 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try

    End Sub

    ''' <summary>
    ''' Refreshes the paid labels only when lblPaidUp holds text, then formats the balance as
    ''' currency.
    ''' </summary>
    Private Sub lblBalance_TextChanged(sender As Object, e As EventArgs) Handles lblBalance.TextChanged
        'Format as currency

        If IsNumeric(lblBalance.Text) And lblBalance.Text <> "" Then
            'Set paid-up status
            If lblPaidUp.Text <> "" Then
                Dim pu As Boolean

                Try
                    ' Text that CBool cannot convert falls back to False.
                    pu = CBool(lblPaidUp.Text)
                Catch ex As Exception
                    pu = False
                End Try

                If IsNumeric(lblBalance.Text) And lblBalance.Text <> "" Then
                    SetPaidLabelsDisplay(CDec(lblBalance.Text), CInt(lblInvoiceNumber.Text))
                End If
            End If

            ' Assigning Text here raises this handler again, this time with the already formatted
            ' value.
            lblBalance.Text = FormatCurrency(lblBalance.Text, 2, True, False, True)
        End If
    End Sub

    ''' <summary>
    ''' Closing through the cancel button skips everything below, including saving the form
    ''' location.
    ''' </summary>
    Private Sub fmInvoice_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If Me.ActiveControl Is btnCancel Then Return

        ' Saves the position that SetLocation restores next time the form opens.
        My.Settings.fmInvoiceLocation = Me.Location
        My.Settings.Save()

        'Re-enable controls on the form
        tbInvoiceAmount.Enabled = True
        combxCategory.Enabled = True
        ChbxShowSI.Enabled = True
        tbStockNumber.Enabled = True
        tbStockNumber.BackColor = SystemColors.Window
        chkbxVAT.Enabled = True
        tbInvoiceToOrFrom.Enabled = True
        dttmpkrInvoiceDate.Enabled = True
        tbDescription.Enabled = True
        tbReference.Enabled = True
        BtnAddCategory.Enabled = True

        Dim Oinvoice As CBInvoicesRow = Nothing
        Dim thisinvoice As Integer
        ' If the label is not numeric, thisinvoice stays 0 and the lookup uses 0.
        If IsNumeric(lblInvoiceNumber.Text) And lblInvoiceNumber.Text <> "" Then
            thisinvoice = CInt(lblInvoiceNumber.Text)
        End If

        'Check if invoice was changed, and if yes then set is paidup
        Oinvoice = Nothing
        Oinvoice = ds.CBInvoices.FindByInvoiceNumber(thisinvoice)

        If Oinvoice Is Nothing Then
            Return
        End If

        ' The labels show only when the stored Balance is exactly zero.
        If Oinvoice.Balance <> 0 Then
            lblPaid2.Hide()
            lblPaid.Hide()
        Else
            lblPaid2.Show()
            lblPaid.Show()
        End If


    End Sub

    Private Sub fmInvoice_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Escape is routed through the cancel button. SuppressKeyPress stops the key from
        ' travelling any further.
        If e.KeyCode = Keys.Escape Then
            btnCancel.PerformClick()
            e.SuppressKeyPress = True
        End If
    End Sub

    ''' <summary>
    ''' Fills the to/from name from the stock number, but only when that number is non-zero and the
    ''' box is empty. A sales invoice found by ExStockNumber wins; otherwise a purchase invoice
    ''' found by StockNumber is used. Company names take priority over personal names.
    ''' </summary>
    Private Sub FilltxtbxInvoiceToOrFrom(ByVal CBInvoiceNumber As Integer)
        Dim sn As Integer

        If IsNumeric(tbStockNumber.Text) And tbStockNumber.Text <> "" Then
            sn = CInt(tbStockNumber.Text)
        End If

        ' An empty or non-numeric stock number leaves sn at 0 and stops here.
        If sn = 0 Then Return

        'Continue only if tbInvoiceToOrFrom is empty and blank
        If tbInvoiceToOrFrom.Text <> String.Empty Then Return

        Dim drWorkingSalesInvoice As SalesInvoiceRow = Nothing

        drWorkingSalesInvoice = ds.SalesInvoice.FindByExStockNumber(sn)

        'Check if a sales invoice exists for this stock number
        If drWorkingSalesInvoice Is Nothing Then
            Dim drWorkingPurchaseInvoice As PurchaseInvoiceRow = Nothing

            drWorkingPurchaseInvoice = ds.PurchaseInvoice.FindByStockNumber(sn)

            'Check if the supplier / customer (name at this address) exists
            If drWorkingPurchaseInvoice Is Nothing Then

                MessageBox.Show("This stock number does not exist.", "Stock number not found.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Clearing the box raises TextChanged, which disables ChbxShowSI through
                ' TextChangedInStockNumberBox.
                tbStockNumber.Clear()
                Return
            Else
                ' An empty or null supplier company name falls back to the supplier name.
                If drWorkingPurchaseInvoice.IsSupplier_CompanyNameNull OrElse drWorkingPurchaseInvoice.Supplier_CompanyName = String.Empty Then

                    If drWorkingPurchaseInvoice.IsSupplier_NameNull OrElse drWorkingPurchaseInvoice.Supplier_Name = String.Empty Then
                        ' When both supplier names are missing, the user is told and the to/from
                        ' box is left empty.
                        MessageBox.Show("A supplier needs to be selected for this Cashbook invoice.", "Supplier not found and Cashbook not updated.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Return
                    Else
                        tbInvoiceToOrFrom.Text = drWorkingPurchaseInvoice.Supplier_Name
                        Return
                    End If
                Else
                    tbInvoiceToOrFrom.Text = drWorkingPurchaseInvoice.Supplier_CompanyName
                    Return
                End If
            End If
        Else
            'This is a sales invoice 
            If drWorkingSalesInvoice.IsPurchaser_CompanyNameNull OrElse drWorkingSalesInvoice.Purchaser_CompanyName = "" Then
                tbInvoiceToOrFrom.Text = drWorkingSalesInvoice.Purchaser_Name
                Return
            Else
                tbInvoiceToOrFrom.Text = drWorkingSalesInvoice.Purchaser_CompanyName
                Return
            End If
        End If

    End Sub

    ''' <summary>
    ''' Runs two rules in order: first set the VAT rate for the category, then either lock the form
    ''' or enable the fields and fill the to/from name.
    ''' </summary>
    Private Sub combxCategory_SelectedIndexChanged(sender As Object, e As EventArgs) Handles combxCategory.SelectedIndexChanged
        Dim vatRate As Double

        'Return if combobox is empty
        If combxCategory.Text = String.Empty Then
            Return
        End If


        '################  Steps to perform at certain times  ####################
        'Rule 1 - Set the VAT Rate
        'rule 2 - set the Invoice TO or FROM

        'Rule 1
        'Get and set the VAT rate for this period for the selected category
        Try
            ' A positive rate ticks the VAT box; zero or less unticks it. For example, 20 shows
            ' "20.00%" and ticks the box. chkbxVAT_CheckedChanged ignores this change because the
            ' checkbox does not have focus.
            vatRate = CDbl(SetVATRateForCategoryAndDate(combxCategory.Text, False))
            lblVATRate.Text = FormatNumber(vatRate, 2, True, False, True) & "%"

            If vatRate > 0 Then
                chkbxVAT.Checked = True
            Else
                chkbxVAT.Checked = False
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error fmInvoice-859", MessageBoxButtons.OK, MessageBoxIcon.Error)
            AddLogOnLine(ex.Message & " inv1543 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try


        ' The comparison is case-insensitive through LCase. Because these categories are generated
        ' automatically, a new invoice is refused with a message and left editable, while an
        ' existing one has every editable field disabled until FormClosing restores them.
        If LCase(combxCategory.Text) = "vehicle deposits" Or LCase(combxCategory.Text) = "vehicle purchases" Or LCase(combxCategory.Text) = "vehicle payments outstanding" Or
            LCase(combxCategory.Text) = "warranty sales" Or LCase(combxCategory.Text) = "vat exempt" Or LCase(combxCategory.Text) = "vat zero rated" Or LCase(combxCategory.Text) = "road tax purchases" Or
            LCase(combxCategory.Text) = "road tax supplies" Then

            If IsNewInvoice = True Then
                MessageBox.Show("Cashbook entries for " & combxCategory.Text & " are automatically generated and cannot be created or edited." & vbNewLine & vbNewLine & "Use another category if you need to enter this new invoice.", "Automatic Cashbook categories may not be entered or edited.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                If combxCategory.CanFocus Then combxCategory.Focus()
                Return
            Else
                tbInvoiceAmount.Enabled = False
                combxCategory.Enabled = False
                ChbxShowSI.Enabled = False
                tbStockNumber.Enabled = False
                tbStockNumber.BackColor = SystemColors.Control
                chkbxVAT.Enabled = False
                tbInvoiceToOrFrom.Enabled = False
                dttmpkrInvoiceDate.Enabled = False
                tbDescription.Enabled = False
                tbReference.Enabled = False
                BtnAddCategory.Enabled = False
                Return
            End If

        End If

        'Rule 2 - Set the correct invoice To or From record
        Dim OthisInvoice As CBInvoicesRow = Nothing
        Dim thisinvoice As Integer
        ' A non-numeric label gives -1, which is passed to FilltxtbxInvoiceToOrFrom.
        If IsNumeric(lblInvoiceNumber.Text) And lblInvoiceNumber.Text <> "" Then
            thisinvoice = CInt(lblInvoiceNumber.Text)
        Else
            thisinvoice = -1
        End If

        tbInvoiceAmount.Enabled = True
        combxCategory.Enabled = True
        ' For outgoing invoices ChbxShowSI is enabled and the to/from name is filled; for incoming
        ' invoices it is disabled. Any exception from the fill is discarded, so the enabling steps
        ' below still run.
        If radbtnOutgoing.Checked = True Then
            If tbStockNumber.Text <> "" Or tbStockNumber.Text = String.Empty Then

                ChbxShowSI.Enabled = True

                Try
                    FilltxtbxInvoiceToOrFrom(thisinvoice)
                Catch ex As Exception

                End Try


            Else
                ChbxShowSI.Enabled = False
            End If
        Else
            ChbxShowSI.Enabled = False
        End If


        ' Restores every field the locked branch disables, except ChbxShowSI, whose state was
        ' decided above.
        tbStockNumber.Enabled = True
        chkbxVAT.Enabled = True
        tbInvoiceToOrFrom.Enabled = True
        tbStockNumber.Enabled = True
        tbStockNumber.BackColor = SystemColors.Window
        dttmpkrInvoiceDate.Enabled = True
        tbDescription.Enabled = True
        tbReference.Enabled = True
        BtnAddCategory.Enabled = True


    End Sub

    Private Sub dttmpkrInvoiceDate_Leave(sender As Object, e As EventArgs) Handles dttmpkrInvoiceDate.Leave
        ' Only the date parts are compared, so today's date raises no question.
        If dttmpkrInvoiceDate.Value.Date > Today.Date Then
            Dim result As Windows.Forms.DialogResult

            result = MessageBox.Show("The invoice date is in the future.  Is this correct?", "Query on invoice date.", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

            ' vbNo and DialogResult.No share the value 7, so this comparison works. Answering No
            ' returns focus to the date picker, while Yes keeps the future date.
            If result = vbNo Then
                dttmpkrInvoiceDate.Focus()
            End If
        End If
    End Sub

    Private Sub lblVATRate_TextChanged(sender As Object, e As EventArgs) Handles lblVATRate.TextChanged
        ' The label must have focus, so text set from code is left as it is.
        If IsNumeric(lblVATRate.Text) And lblVATRate.Text <> "" And lblVATRate.Focused Then
            If lblVATRate.Text <> String.Empty Then
                lblVATRate.Text = FormatNumber(lblVATRate.Text, 2, True, False, True) & "%"
            End If
        End If
    End Sub

    Private Sub chkbxVAT_CheckedChanged(sender As Object, e As EventArgs) Handles chkbxVAT.CheckedChanged
        ' Only clicks made while the checkbox has focus are handled, so changes set from code are
        ' ignored.
        If chkbxVAT.Focused = False Then Return

        If chkbxVAT.Checked = True Then
            ' Ticking is refused only when both the displayed rate and the category's own rate are
            ' zero.
            If lblVATRate.Text = "0.00%" AndAlso GetVATRateFromCategory(combxCategory.Text) = 0 Then
                MessageBox.Show("You cannot tick the VAT box when the VAT rate is set to zero percent." & vbNewLine &
                                "If you need to change this VAT rate, either select another appropriate cateogry or edit your category settings.", "VAT does not apply when the rate is zero.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Unticking here raises this handler again while the box still has focus, and the
                ' Else branch sets "0.00%".
                chkbxVAT.Checked = False
            Else
                If GetVATRateFromCategory(combxCategory.Text) <> 0 Then
                    ' When the category has a non-zero rate, the label is reset to that rate, for
                    ' example "20.00%".
                    lblVATRate.Text = FormatNumber(GetVATRateFromCategory(combxCategory.Text), 2, True, False, True) & "%"
                End If
            End If
        Else
            lblVATRate.Text = "0.00%"
        End If

    End Sub

#Region "   Functions   "

    ''' <summary>
    ''' Refills the combo box from CashBookCategories, skipping null rows, deleted rows, blank names
    ''' and the built-in names. These names are compared case-sensitively, unlike the LCase check in
    ''' combxCategory_SelectedIndexChanged.
    ''' </summary>
    Private Sub PopulateCategoriesComboBox()

        Dim catEnumerator As IEnumerator
        catEnumerator = ds.CashBookCategories.GetEnumerator()

        Dim oCategoryRow As CashBookCategoriesRow

        combxCategory.Items.Clear()
        While catEnumerator.MoveNext()
            oCategoryRow = CType(catEnumerator.Current, CashBookCategoriesRow)
            If oCategoryRow Is Nothing Then Continue While

            ' Deleted rows must be skipped before Category is read, because reading a field of a
            ' deleted DataRow throws.
            If oCategoryRow.RowState = DataRowState.Deleted Then Continue While

            'Add only categories that are not defaults
            If oCategoryRow.Category = "" Or oCategoryRow.Category = "Vehicle Deposits" Or oCategoryRow.Category = "Vehicle Purchases" Or
           oCategoryRow.Category = "Vehicle Payments Outstanding" Or oCategoryRow.Category = "Road Tax Purchases" Or
           oCategoryRow.Category = "Road Tax Supplies" Or oCategoryRow.Category = "Vehicle Sales" Or oCategoryRow.Category = "Warranty Purchases" Or
           oCategoryRow.Category = "Warranty Sales" Or oCategoryRow.Category = "VAT Exempt" Or oCategoryRow.Category = "VAT Zero Rated" Or
           oCategoryRow.Category = "Vehicle Finance" Then
                Continue While
            End If

            combxCategory.Items.Add(oCategoryRow.Category)
        End While
    End Sub

    ''' <summary>
    ''' A form sitting at 300,300 or 0,0 is centred on the working area of the screen containing
    ''' point 300,300, and that position is saved; otherwise the saved position is restored.
    ''' </summary>
    Private Sub SetLocation()
        Dim setPoint As New Point(300, 300)

        If (Me.Location.X = 300 And Me.Location.Y = 300) Or (Me.Location.X = 0 And Me.Location.Y = 0) Then

            Dim Rec1 As New Rectangle
            Rec1 = Screen.GetWorkingArea(setPoint)

            Dim middleWidth As Integer
            Dim middleHeight As Integer

            ' For example, a 1920 by 1040 working area and an 800 by 600 form give 960 - 400 = 560
            ' and 520 - 300 = 220. CInt rounds halves to even, so 801 / 2 becomes 400.
            middleWidth = CInt(Rec1.Width / 2) - CInt(Me.Size.Width / 2)
            middleHeight = CInt(Rec1.Height / 2) - CInt(Me.Size.Height / 2)

            setPoint.X = middleWidth
            setPoint.Y = middleHeight

            Me.Location = setPoint
            My.Settings.fmInvoiceLocation = setPoint
        Else
            Me.Location = My.Settings.fmInvoiceLocation
        End If
    End Sub

#End Region

End Class
