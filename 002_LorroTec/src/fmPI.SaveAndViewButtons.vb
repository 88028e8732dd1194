Partial Public Class fmPI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Finished (OK) and Enter Invoice (Yes) close the form for the caller to save the record, so
    ''' both first check it: an invalid form stays open with its errors marked.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click, btnEnterTransaction.Click
        CanClose = ValidatePIForm(False)
        If CanClose Then DialogResult = If(sender Is btnEnterTransaction, DialogResult.Yes, DialogResult.OK) Else DialogResult = DialogResult.None
    End Sub

    ''' <summary>
    ''' The additional details (saved as ADDITIONAL_DETAILS) are read-only until the user asks to
    ''' update them.
    ''' </summary>
    Private Sub btnOptions_Click(sender As Object, e As EventArgs) Handles btnOptions.Click
        RichTextBoxFetched.ReadOnly = False
        RichTextBoxFetched.Focus()
    End Sub

    Private Sub btnViewPurchaseInvoice_Click(sender As Object, e As EventArgs) Handles btnViewPurchaseInvoice.Click
        If IsNumeric(tbStockNumber.Text) Then PrintPurchaseInvoice(CInt(tbStockNumber.Text))
    End Sub

End Class
