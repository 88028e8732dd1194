''' <summary>
''' Gives the save and cancel buttons hover feedback through shared helpers, green for save and red
''' for cancel; each Enter helper is paired with its Leave counterpart so the button regains its
''' normal look.
''' </summary>
Public Class fmAnnualInvoiceRequest
    Private Sub BtnCancel_MouseEnter(sender As Object, e As EventArgs) Handles btnCancel.MouseEnter
        EnterRedButton(sender)
    End Sub
    Private Sub BtnCancel_MouseLeave(sender As Object, e As EventArgs) Handles btnCancel.MouseLeave
        LeaveRedButton(sender)
    End Sub
    Private Sub BtnSave_MouseEnter(sender As Object, e As EventArgs) Handles btnSave.MouseEnter
        EnterGreenButton(sender)
    End Sub
    Private Sub BtnSave_MouseLeave(sender As Object, e As EventArgs) Handles btnSave.MouseLeave
        LeaveGreenButton(sender)
    End Sub
    Private Sub BtnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click

    End Sub
End Class
