Partial Public Class fmPI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens fmContacts at the contacts matching Name, where the supplier is picked or added, and
    ''' shows the chosen contact as the supplier of this vehicle.
    ''' </summary>
    Public Sub SelectSupplier(ByVal Name As String)
        Dim Contacts As New fmContacts
        Contacts.tbSearch.Text = Name
        If Contacts.ShowDialog() <> DialogResult.OK OrElse Contacts.ContactRow Is Nothing Then Exit Sub
        With Contacts.ContactRow
            lblSupplierID.Text = .ContactNumber.ToString
            lblSupplierContact.Text = .Item("Name").ToString
            lblSupplierCompany.Text = .Item("CompanyName").ToString
            lblSupplierAddress.Text = .Item("Address").ToString
            lblSupplierPostCode.Text = .Item("PostCode").ToString
            lblSupplierTel.Text = .Item("Telephone").ToString
            lblSupplierFax.Text = .Item("Fax").ToString
            lblSupplierMobile.Text = .Item("Mobile").ToString
            lblSupplierEmailAddress.Text = .Item("Email").ToString
            lblSupplierURL.Text = .Item("URL").ToString
            lblSupplierVATreg.Text = .Item("SupplierVATReg").ToString
        End With
    End Sub

End Class
