''' <summary>
''' An invoice's details and the payments made on it. The caller (fmInvoice.ViewInvoicePaymentHistory)
''' fills the detail labels and InvoiceRow, and filters CBPaymentsSource to this invoice before
''' ShowDialog; Load lists those payments.
''' </summary>
Public Class fmPaymentHistory
    Public InvoiceNumber As Integer
    ''' <summary>
    ''' When InvoiceRow is Nothing, Load still lists the payments but leaves the amount and balance
    ''' labels as designed.
    ''' </summary>
    Public InvoiceRow As MTAv3DataSet.CBInvoicesRow

    Private Sub fmPaymentHistory_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim Money As New DataGridViewCellStyle With {.Format = "C2", .Alignment = DataGridViewContentAlignment.MiddleRight}
        With dgPayments.Columns
            .Add("PaymentNumber", "Payment No.")
            .Add("PaymentDate", "Date")
            .Add("Amount", "Amount")
            .Add("PaymentMethod", "Method")
            .Add("PaymentReference", "Reference")
            .Add("PaidBy", "Paid by")
        End With
        ' Set after the Add calls, because looking a column up by the name "Amount" needs it to
        ' exist. "C2" shows currency with two decimals in the current culture.
        dgPayments.Columns("Amount").DefaultCellStyle = Money
        dgPayments.Columns("PaymentDate").DefaultCellStyle.Format = "d"
        ' Values are copied into the unbound grid in the source's current order and filter, so
        ' later changes to CBPaymentsSource do not show here.
        For Each view As DataRowView In CBPaymentsSource
            dgPayments.Rows.Add(view("PaymentNumber"), view("PaymentDate"), view("Amount"), view("PaymentMethod"), view("PaymentReference"), view("PaidBy"))
        Next
        If InvoiceRow Is Nothing Then Exit Sub
        ' Each null check comes first because reading a null typed column throws. The
        ' FormatCurrency arguments give two decimals, a leading zero, a minus sign rather than
        ' parentheses, and digit grouping.
        If Not IsDBNull(InvoiceRow("InvoiceAmount")) Then lblInvoiceAmount.Text = FormatCurrency(InvoiceRow.InvoiceAmount, 2, TriState.True, TriState.False, TriState.True)
        If Not InvoiceRow.IsBalanceNull Then lblBalance.Text = FormatCurrency(InvoiceRow.Balance, 2, TriState.True, TriState.False, TriState.True)
    End Sub

    Private Sub btnClose_MouseEnter(sender As Object, e As EventArgs) Handles btnClose.MouseEnter
        EnterGreenButton(sender)
    End Sub

    Private Sub btnClose_MouseLeave(sender As Object, e As EventArgs) Handles btnClose.MouseLeave
        LeaveGreenButton(sender)
    End Sub
End Class
