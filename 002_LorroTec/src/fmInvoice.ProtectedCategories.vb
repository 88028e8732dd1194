Partial Public Class fmInvoice
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Invoices in the categories the program raises itself (vehicle purchases, deposits, warranty
    ''' sales, road tax ...) are locked: every input is disabled, as combxCategory_SelectedIndexChanged
    ''' does for an existing invoice. Other categories leave the inputs as they are.
    ''' </summary>
    Public Sub SetEnablesForProtectedCategories(ByVal Category As String)
        Select Case LCase(Category)
            Case "vehicle deposits", "vehicle purchases", "vehicle payments outstanding", "warranty sales",
                 "vat exempt", "vat zero rated", "road tax purchases", "road tax supplies"
                For Each Input As Control In New Control() {tbInvoiceAmount, combxCategory, ChbxShowSI, tbStockNumber, chkbxVAT,
                                                             tbInvoiceToOrFrom, dttmpkrInvoiceDate, tbDescription, tbReference, BtnAddCategory}
                    Input.Enabled = False
                Next
                tbStockNumber.BackColor = SystemColors.Control
        End Select
    End Sub

    ''' <summary>
    ''' "Show on Sales Invoice" applies only to an outgoing invoice for a stock number: otherwise it
    ''' is unticked and disabled.
    ''' </summary>
    Public Sub CheckForOnSIInvoice()
        If radbtnOutgoing.Checked AndAlso IsNumeric(tbStockNumber.Text) AndAlso CInt(tbStockNumber.Text) <> 0 Then
            ChbxShowSI.Enabled = True
        Else
            ChbxShowSI.Checked = False
            ChbxShowSI.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The read-only To/From box is filled by picking a contact in fmContacts; the contact number
    ''' goes into lblPaidByID. Also called with Nothing, Nothing from a click on the box.
    ''' </summary>
    Private Sub txtbxInvoiceToOrFrom_Enter(sender As Object, e As EventArgs) Handles tbInvoiceToOrFrom.Enter
        Dim Contacts As New fmContacts
        If Contacts.ShowDialog() <> DialogResult.OK OrElse Contacts.ContactRow Is Nothing Then Exit Sub
        With Contacts.ContactRow
            If .IsCompanyNameNull OrElse .CompanyName = String.Empty Then
                tbInvoiceToOrFrom.Text = .Item("Name").ToString
            Else
                tbInvoiceToOrFrom.Text = .CompanyName
            End If
            lblPaidByID.Text = .ContactNumber.ToString
        End With
    End Sub

    ' Under Mono the box takes the mouse capture after its Enter opened fmContacts on a mouse-down, so the next
    ' click anywhere on the form would be the box's and open fmContacts again.
    Private Sub tbInvoiceToOrFrom_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles tbInvoiceToOrFrom.MouseDown
        tbInvoiceToOrFrom.Capture = False
    End Sub

End Class
