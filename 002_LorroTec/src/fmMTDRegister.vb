Public Class fmMTDRegister
    ''' <summary>
    ''' Hover handlers come in enter/leave pairs, so whatever the enter helper changes is undone
    ''' when the pointer leaves. Cancel uses the red pair and Save the green pair.
    ''' </summary>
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

    ''' <summary>
    ''' Hands the HMRC online services sign-in page to Process.Start, leaving this form open behind
    ''' it.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        System.Diagnostics.Process.Start("https://www.gov.uk/log-in-register-hmrc-online-services")
    End Sub

    ''' <summary>
    ''' Like the first link, but points at HMRC's sign-up for keeping VAT records through software.
    ''' </summary>
    Private Sub LinkLabel2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        System.Diagnostics.Process.Start("https://www.tax.service.gov.uk/vat-through-software/sign-up/have-software")
    End Sub
End Class
