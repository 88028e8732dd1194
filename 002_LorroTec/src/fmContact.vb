''' <summary>
''' Adds or edits one contact. The callers fill the boxes before ShowDialog, read them back after
''' an OK and save the row themselves (fm1.AddContact, fm1.EditContact, fmContacts.EditContact).
''' </summary>
Public Class fmContact
    ''' <summary>
    ''' True when the form is opened for a new contact; set before ShowDialog.
    ''' </summary>
    Public NewContact As Boolean = False
    ''' <summary>
    ''' The contact being edited; 0 for a new contact.
    ''' </summary>
    Public ContactNumber As Integer = 0

    Private Sub fmContact_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If NewContact Then
            Text = "Add a new contact."
            lblContactNumber.Text = "New contact"
        Else
            Text = "Edit contact."
            lblContactNumber.Text = "Contact number " & ContactNumber.ToString
            ' The stored address is one line, "1 High St, Town."; it is shown one part a line.
            tbAddress.Text = Replace(tbAddress.Text, ", ", vbCrLf)
        End If
        ActiveControl = tbCompanyName
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        tbCompanyName.Text = Trim(tbCompanyName.Text)
        tbContact.Text = Trim(tbContact.Text)
        ' A contact is found by its company or its name, so one of them is needed.
        If tbCompanyName.Text = String.Empty And tbContact.Text = String.Empty Then
            MessageBox.Show("Enter a company name or a contact name to continue.", "Name required.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ActiveControl = tbCompanyName
            DialogResult = Windows.Forms.DialogResult.None
        Else
            DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

    ''' <summary>
    ''' Puts an address picked from a postcode lookup into an address box: the comma-separated parts
    ''' one a line, then the postcode in capitals. Parts that are a single space are skipped.
    ''' </summary>
    Public Shared Sub FillAddressBox(ByVal selectedline As String, ByVal tbaddress As TextBox, ByVal tbPostCode As TextBox)
        tbaddress.Clear()
        For Each part As String In Split(selectedline, ",")
            If part <> " " Then tbaddress.Text = tbaddress.Text & Trim(part) & vbCrLf
        Next
        tbaddress.Text = tbaddress.Text & UCase(tbPostCode.Text)
        tbaddress.Show()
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
