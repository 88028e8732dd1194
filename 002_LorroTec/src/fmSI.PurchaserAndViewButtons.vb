Partial Public Class fmSI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens fmContacts at the purchaser shown, where the purchaser is picked or added, and shows the
    ''' chosen contact as the purchaser of this sale.
    ''' </summary>
    Private Sub btnPurchaser_Click(sender As Object, e As EventArgs) Handles btnPurchaser.Click
        Dim Contacts As New fmContacts
        Contacts.tbSearch.Text = If(lblPurchaserName.Text <> "", lblPurchaserName.Text, lblPurchaserCompany.Text)
        If Contacts.ShowDialog() <> DialogResult.OK OrElse Contacts.ContactRow Is Nothing Then Exit Sub
        With Contacts.ContactRow
            lblPurchaser_ID.Text = .ContactNumber.ToString
            lblPurchaserName.Text = .Item("Name").ToString
            lblPurchaserCompany.Text = .Item("CompanyName").ToString
            lblPurchaserAddress.Text = .Item("Address").ToString
            lblPurchaserPostCode.Text = .Item("PostCode").ToString
            lblPurchaserTel.Text = .Item("Telephone").ToString
            lblPurchaserFax.Text = .Item("Fax").ToString
            lblPurchaserMobile.Text = .Item("Mobile").ToString
            lblPurchaserEmail.Text = .Item("Email").ToString
            lblPurchaserWebSite.Text = .Item("URL").ToString
        End With
    End Sub

    ''' <summary>
    ''' The purchase invoice of the vehicle sold, read-only as from the ex-stock list.
    ''' </summary>
    Private Sub btnViewPI_Click(sender As Object, e As EventArgs) Handles btnViewPI.Click
        If IsNumeric(lblStockNumber.Text) Then fm1.EditInStockVehicle(0, False, True, CInt(lblStockNumber.Text), True, False)
    End Sub

    ''' <summary>
    ''' The part exchange's purchase invoice, opened as a part exchange for this sale.
    ''' </summary>
    Private Sub btnViewPX_Click(sender As Object, e As EventArgs) Handles btnViewPX.Click
        If IsNumeric(lblStockNumber.Text) AndAlso IsNumeric(lblPXVehicle_StockNumber.Text) Then
            fm1.EditInStockVehicle(CInt(lblStockNumber.Text), True, False, CInt(lblPXVehicle_StockNumber.Text), True, False)
        End If
    End Sub

End Class
