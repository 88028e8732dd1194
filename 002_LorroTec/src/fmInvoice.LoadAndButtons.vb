Partial Public Class fmInvoice
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the category list, places the form where it was last closed (centred the first time)
    ''' and selects the category the caller gave, as AddInvoice does for a category's transaction.
    ''' </summary>
    Private Sub fmInvoice_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        PopulateCategoriesComboBox()
        SetLocation()
        If Category <> "" Then combxCategory.Text = Category
        ' Several unpaid outgoing invoices to this contact may be paid in one go (btnMultiplePayments).
        If Not IsNewInvoice AndAlso radbtnOutgoing.Checked Then
            Dim Unpaid As Integer = CountUnpaidInvoicesForContact(tbInvoiceToOrFrom.Text)
            lblInvoiceCount.Text = Unpaid & " unpaid invoices"
            btnMultiplePayments.Visible = Unpaid > 1
        End If
    End Sub

    Private Sub ToolTip1_Popup(sender As Object, e As PopupEventArgs) Handles ToolTip1.Popup
        ToolStripStatusLabel1.Text = ToolTip1.GetToolTip(e.AssociatedControl)
        e.Cancel = True
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnViewHistory_Click(sender As Object, e As EventArgs) Handles btnViewHistory.Click
        If IsNumeric(lblInvoiceNumber.Text) Then ViewInvoicePaymentHistory(CInt(lblInvoiceNumber.Text))
    End Sub

    ''' <summary>
    ''' Opens fmBulkPayment for several payments to this invoice's payee.
    ''' </summary>
    Private Sub btnMultiplePayments_Click(sender As Object, e As EventArgs) Handles btnMultiplePayments.Click
        Dim BulkPayment As New fmBulkPayment
        BulkPayment.lblInvoiceNumber.Text = lblInvoiceNumber.Text
        BulkPayment.lblPaidByID.Text = lblPaidByID.Text
        Dim Origin As MTAv3DataSet.CBInvoicesRow = ds.CBInvoices.FindByInvoiceNumber(CInt(Val(lblInvoiceNumber.Text)))
        If Origin IsNot Nothing Then BulkPayment.lblBalance.Text = FormatCurrency(fmBulkPayment.UnpaidInvoices(Origin).Sum(Function(i) CalculateCBInvoiceBalance(i.InvoiceNumber)))
        BulkPayment.ShowDialog()
    End Sub

    ''' <summary>
    ''' A user's tick or untick is checked as the In/Out buttons are: Show on Sales Invoice needs an
    ''' outgoing invoice with a stock number.
    ''' </summary>
    Private Sub ChbxShowSI_CheckedChanged(sender As Object, e As EventArgs) Handles ChbxShowSI.CheckedChanged
        If Me.ActiveControl Is ChbxShowSI Then CheckForOnSIInvoice()
    End Sub

    ''' <summary>
    ''' The description is disabled only for an automatically generated invoice, which lblAuto
    ''' explains.
    ''' </summary>
    Private Sub tbDescription_EnabledChanged(sender As Object, e As EventArgs) Handles tbDescription.EnabledChanged
        lblAuto.Visible = Not tbDescription.Enabled
    End Sub

    ''' <summary>
    ''' Shows the amount without its currency formatting for editing, e.g. "£1,234.50" as "1234.50".
    ''' </summary>
    Private Sub tbInvoiceAmount_Enter(sender As Object, e As EventArgs) Handles tbInvoiceAmount.Enter
        If IsNumeric(tbInvoiceAmount.Text) Then tbInvoiceAmount.Text = FormatNumber(tbInvoiceAmount.Text, 2, TriState.True, TriState.False, TriState.False)
    End Sub

    Private Sub BtnAddCategory_EnabledChanged(sender As Object, e As EventArgs) Handles BtnAddCategory.EnabledChanged, btnEnterPayment.EnabledChanged, btnPrintInvoice.EnabledChanged, btnViewHistory.EnabledChanged
        EnableBorderOnButton(sender)
    End Sub

    Private Sub BtnAddCategory_MouseEnter(sender As Object, e As EventArgs) Handles BtnAddCategory.MouseEnter, btnEnterPayment.MouseEnter, btnPrintInvoice.MouseEnter, btnViewHistory.MouseEnter, btnMultiplePayments.MouseEnter
        EnterButton(sender)
    End Sub

    Private Sub BtnAddCategory_MouseLeave(sender As Object, e As EventArgs) Handles BtnAddCategory.MouseLeave, btnEnterPayment.MouseLeave, btnPrintInvoice.MouseLeave, btnViewHistory.MouseLeave, btnMultiplePayments.MouseLeave
        LeaveButton(sender)
    End Sub

    Private Sub btnSave_MouseEnter(sender As Object, e As EventArgs) Handles btnSave.MouseEnter
        EnterGreenButton(sender)
    End Sub

    Private Sub btnSave_MouseLeave(sender As Object, e As EventArgs) Handles btnSave.MouseLeave
        LeaveGreenButton(sender)
    End Sub

    Private Sub btnCancel_MouseEnter(sender As Object, e As EventArgs) Handles btnCancel.MouseEnter
        EnterRedButton(sender)
    End Sub

    Private Sub btnCancel_MouseLeave(sender As Object, e As EventArgs) Handles btnCancel.MouseLeave
        LeaveRedButton(sender)
    End Sub

End Class
