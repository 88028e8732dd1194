' Keeps the invoice form's controls in step with each other and opens its help dialogs. Leaving
' the category box throws away any text that is not one of its listed items. The invoice direction
' radio buttons and the to/from text box together decide what lblSupplier shows and whether
' ChbxShowSI can be used. Each direction handler calls CheckForOnSIInvoice only when that radio
' button holds focus, so the check runs after a user click but not after a change made in code.
Imports System.ComponentModel


Imports System.Data.SqlClient

Imports System.Drawing.Printing



Partial Public Class fmInvoice
    Inherits System.Windows.Forms.Form

    Private Sub combxCategory_Leave(sender As Object, e As System.EventArgs) Handles combxCategory.Leave
        ' Text that exactly matches a listed item, or an empty box, is accepted without a message.
        If combxCategory.Items.Contains(combxCategory.Text) Or combxCategory.Text = "" Then
            Exit Sub
        End If
        MessageBox.Show("Please select a category from the drop-down list or click on the [Add Category] button.",
                        "Direct entry to category box is not allowed (to protect your data)", MessageBoxButtons.OK, MessageBoxIcon.Information)
        ' Clearing the text means an unlisted category never stays in the box, and focus is sent
        ' back so the user picks again.
        combxCategory.Text = ""
        If combxCategory.CanFocus Then combxCategory.Focus()
    End Sub

    Private Sub btnMultiplePayments_EnabledChanged(sender As Object, e As EventArgs) Handles btnMultiplePayments.EnabledChanged

        EnableBorderOnButton(sender)

    End Sub

    Private Sub btnMultiplePayments_VisibleChanged(sender As Object, e As EventArgs) Handles btnMultiplePayments.VisibleChanged

        ' The invoice count label is shown and hidden together with the multiple payments button.
        If btnMultiplePayments.Visible = False Then
            lblInvoiceCount.Hide()
        Else
            lblInvoiceCount.Show()
        End If

    End Sub

    Private Sub tbInvoiceToOrFrom_TextChanged(sender As Object, e As EventArgs) Handles tbInvoiceToOrFrom.TextChanged

        ' For incoming invoices the label shows the typed counterparty, but an empty box leaves
        ' the previous label text in place. Otherwise the label always shows the company name from
        ' settings.
        If radbtnIncoming.Checked = True Then

            If tbInvoiceToOrFrom.Text <> "" Then lblSupplier.Text = tbInvoiceToOrFrom.Text

        Else

            lblSupplier.Text = mysettings.CompanyName
            lblSupplier.Show()

        End If

    End Sub

    Private Sub tbInvoiceToOrFrom_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles tbInvoiceToOrFrom.MouseClick
        ' Runs the Enter handler with no sender or event args, so a click in the box does the same
        ' work as entering it.
        txtbxInvoiceToOrFrom_Enter(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Each help icon opens its own help form modally, and ShowDialog blocks the invoice form until
    ''' that form closes.
    ''' </summary>
    Private Sub PictureBox10_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox10.Click
        Dim fmInvBillType As New fmHelpInvoiceBillType()
        fmInvBillType.ShowDialog()
    End Sub

    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click
        Dim fmInvhelpVATAdvice As New fmHelpInvoiceVATAdvice()
        fmInvhelpVATAdvice.ShowDialog()
    End Sub

    Private Sub PictureBox9_Click(sender As Object, e As EventArgs) Handles PictureBox9.Click
        Dim fmInvHelpStockNumber As New fmHelpInvoiceStockNumber()
        fmInvHelpStockNumber.ShowDialog()
    End Sub

    Private Sub PictureBox3_Click(sender As Object, e As EventArgs) Handles PictureBox3.Click
        Dim fmInvoicehelpAmount As New fmHelpInvoiceAmount
        fmInvoicehelpAmount.ShowDialog()
    End Sub

    Private Sub PictureBox4_Click(sender As Object, e As EventArgs) Handles PictureBox4.Click
        Dim fmInvoicesHelpSI As New fmHelpInvoicesShowOnSalesInvoice()
        fmInvoicesHelpSI.ShowDialog()
    End Sub

    Private Sub PictureBox7_Click(sender As Object, e As EventArgs) Handles PictureBox7.Click
        Dim fmInvoicehelpInvPayment As New fmHelpInvoiceEnterAPayment()
        fmInvoicehelpInvPayment.ShowDialog()
    End Sub

    Private Sub PictureBox8_Click(sender As Object, e As EventArgs) Handles PictureBox8.Click
        Dim fmInvoicehelpViewInv As New fmHelpInvoiceViewPrintInvoice()
        fmInvoicehelpViewInv.ShowDialog()
    End Sub

    Private Sub PictureBox6_Click(sender As Object, e As EventArgs) Handles PictureBox6.Click
        Dim fmInvoicehelpViewPayHist As New fmHelpInvoiceViewPaymentHistory()
        fmInvoicehelpViewPayHist.ShowDialog()
    End Sub

    Private Sub lblPaid_VisibleChanged(sender As Object, e As EventArgs) Handles lblPaid.VisibleChanged
        ' While the paid label is visible the payment button stays disabled.
        btnEnterPayment.Enabled = Not lblPaid.Visible
    End Sub

    Private Sub Label11_MouseClick(sender As Object, e As MouseEventArgs) Handles Label11.MouseClick
        Dim fmhelpCredNote As New fmHelpCreditNotes()
        fmhelpCredNote.ShowDialog()
    End Sub

    Private Sub radbtnIncoming_CheckedChanged(sender As Object, e As EventArgs) Handles radbtnIncoming.CheckedChanged

        If radbtnIncoming.Checked Then
            ChbxShowSI.Checked = False

            ' The label becomes "Supplier's" only while it still shows the company name, so a
            ' supplier name already taken from the text box is kept.
            If lblSupplier.Text = mysettings.CompanyName Then
                lblSupplier.Text = "Supplier's"
            End If
        End If

        If Me.ActiveControl Is radbtnIncoming Then
            CheckForOnSIInvoice()
        End If

    End Sub

    Private Sub radbtnOutgoing_CheckedChanged(sender As Object, e As EventArgs) Handles radbtnOutgoing.CheckedChanged

        If radbtnOutgoing.Checked Then
            lblSupplier.Text = mysettings.CompanyName

            ' The checkbox is enabled only for outgoing invoices with a real stock number. For
            ' example, "" or "0" leaves it disabled, while "12" enables it.
            If tbStockNumber.Text <> "" And tbStockNumber.Text <> "0" Then
                ChbxShowSI.Enabled = True

            Else
                ChbxShowSI.Enabled = False

            End If

        Else
            ChbxShowSI.Enabled = False

            ' When the direction changes away from outgoing, the label takes the typed
            ' counterparty name if there is one.
            If tbInvoiceToOrFrom.Text <> "" Then
                lblSupplier.Text = tbInvoiceToOrFrom.Text
            End If

        End If

        If Me.ActiveControl Is radbtnOutgoing Then
            CheckForOnSIInvoice()
        End If

    End Sub

End Class
