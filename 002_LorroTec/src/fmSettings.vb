Option Explicit On
''' <summary>
''' The dealer details held in the single Settings row (mysettings). On first use there is no row
''' yet: Save adds it, so fm1.InitialiseCYRODOR can go on with ds.Settings.Rows(0).
''' </summary>
Public Class fmSettings

    ''' <summary>
    ''' Each text box and the Settings column it shows and saves.
    ''' </summary>
    Private Function Boxes() As Dictionary(Of String, TextBox)
        Return New Dictionary(Of String, TextBox) From {
            {"CompanyName", tbCompanyName}, {"Address1", tbAddress1}, {"Address2", tbAddress2}, {"Address3", tbAddress3},
            {"Address4", tbAddress4}, {"Address5", tbAddress5}, {"PostCode", tbPostCode}, {"Telephone", tbTelephone},
            {"Mobile", tbMobile}, {"Email", tbEmail}, {"URL", tbURL}, {"Dealer_VATNumber", tbVATNumber},
            {"Dealer_CompanyNumber", tbCompanyNumber}, {"BankName", tbBankName}, {"BankAccountName", tbBankAccountName},
            {"BankAccountNumber", tbBankAccountNumber}, {"BankSortcode1", tbBankSortcode1}, {"BankSortcode2", tbBankSortcode2},
            {"BankSortcode3", tbBankSortcode3}}
    End Function

    Private Sub fmSettings_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If mysettings Is Nothing AndAlso ds.Settings.Count > 0 Then mysettings = ds.Settings.Rows(0)
        ' The registered office is kept in the same row, so it can only be entered once the row exists.
        btnRegisteredAddress.Enabled = mysettings IsNot Nothing
        If mysettings Is Nothing Then
            lblDealerID.Text = "New dealer"
            Exit Sub
        End If
        lblDealerID.Text = "Dealer ID " & mysettings.Dealer_ID.ToString
        For Each item In Boxes()
            If mysettings.IsNull(item.Key) Then item.Value.Text = String.Empty Else item.Value.Text = mysettings(item.Key).ToString
        Next
        ' A tick set by the caller (fm1 ticks it when NI import records exist) is kept.
        If Not mysettings.IsNIDealerNull AndAlso mysettings.NIDealer Then CheckBoxNI.Checked = True
        CheckBoxAcceptCards.Checked = Not mysettings.IsAcceptCardsNull AndAlso mysettings.AcceptCards
        CheckBoxDisplayBankDetails.Checked = Not mysettings.IsDisplayBankDetailsNull AndAlso mysettings.DisplayBankDetails
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        If Trim(tbCompanyName.Text) = String.Empty Then
            MessageBox.Show("The company or trading name is needed on invoices and reports.", "Company name required.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ActiveControl = tbCompanyName
            DialogResult = Windows.Forms.DialogResult.None
            Exit Sub
        End If
        Dim row As MTAv3DataSet.SettingsRow = mysettings
        Dim IsNewRow As Boolean = row Is Nothing
        If IsNewRow Then
            row = CType(ds.Settings.NewRow, MTAv3DataSet.SettingsRow)
            row.IsNewUser = True
            row.InstallDate = Today.Date
            ' What the program reads of a dealer without asking IsNull: the UK's standard and reduced VAT rates, the
            ' lists' optional columns off and no bottom lines on the invoices.
            row.DefaultVATRate = 20 : row.LowerVATrate = 5
            For Each Column In {"ShowMoT", "ShowPIDaysInStock", "ShowDaysInStock", "ShowDaysInEXStock"}
                row(Column) = 0
            Next
            For Each Column In {"PurchaseInvoiceBottomLineOne", "PurchaseInvoiceBottomLineTwo", "SalesInvoiceBottomLineOne", "SalesInvoiceBottomLineTwo"}
                row(Column) = String.Empty
            Next
        End If
        For Each item In Boxes()
            row(item.Key) = Trim(item.Value.Text)
        Next
        row.NIDealer = CheckBoxNI.Checked
        row.AcceptCards = CheckBoxAcceptCards.Checked
        row.DisplayBankDetails = CheckBoxDisplayBankDetails.Checked
        Try
            If IsNewRow Then ds.Settings.Rows.Add(row)
            SettingsSource.EndEdit()
            SettingsTableAdapter.Update(row)
            mysettings = row
            DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Unable to save the dealer details.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            AddLogOnLine(ex.Message & " fmSettings-57 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
            DialogResult = Windows.Forms.DialogResult.None
        End Try
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        SettingsSource.CancelEdit()
    End Sub

    Private Sub btnRegisteredAddress_Click(sender As Object, e As EventArgs) Handles btnRegisteredAddress.Click
        ' fmRegisteredAddress reads the office columns as text, so a dealer without one yet starts from empty text.
        For Each Column In {"RegAddress1", "RegAddress2", "RegPostalTown", "RegCounty", "RegPostCode"}
            If mysettings.IsNull(Column) Then mysettings(Column) = String.Empty
        Next
        Dim fm As New fmRegisteredAddress
        fm.ShowDialog()
    End Sub

    Private Sub tbBankSortcode_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tbBankSortcode1.KeyPress, tbBankSortcode2.KeyPress, tbBankSortcode3.KeyPress, tbBankAccountNumber.KeyPress
        e.KeyChar = IsDigitOnlyChar(e.KeyChar)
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

    Private Sub btnRegisteredAddress_MouseEnter(sender As Object, e As EventArgs) Handles btnRegisteredAddress.MouseEnter
        EnterButton(sender)
    End Sub

    Private Sub btnRegisteredAddress_MouseLeave(sender As Object, e As EventArgs) Handles btnRegisteredAddress.MouseLeave
        LeaveButton(sender)
    End Sub
End Class
