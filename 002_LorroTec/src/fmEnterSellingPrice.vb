''' <summary>
''' Dialog that takes a StockNumber from the caller and, on load, finds the matching
''' purchase-invoice row and sets SellingPrice from its retail Price or TradePrice, depending on
''' which radio button is checked. The caller sets StockNumber before showing the form and reads
''' SellingPrice afterwards. FormClosing cancels the close while CancelClose is True. Any load error
''' is shown, logged and closes the form.
''' </summary>
Public Class fmEnterSellingPrice

    Public StockNumber As Integer
    Public SellingPrice As Decimal = 0
    Dim mypi As MTAv3DataSet.PurchaseInvoiceRow
    Dim CancelClose As Boolean = False

    Private Sub fmEnterSellingPrice_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            mypi = m1.ds.PurchaseInvoice.FindByStockNumber(StockNumber)

            If IsNothing(mypi) Then

            Else
                ' Null prices are set to 0 on the shared dataset row itself, so the comparison
                ' below never meets a null.
                If mypi.IsPriceNull Then mypi.Price = 0
                If mypi.IsTradePriceNull Then mypi.TradePrice = 0
                If (mypi.Price > 0 Or mypi.TradePrice > 0) Then
                    ' Example: Price 0 and TradePrice 12.50 gives 12.50 with trade selected and 0
                    ' with retail selected.
                    If radbtnRetail.Checked Then SellingPrice = mypi.Price Else SellingPrice = mypi.TradePrice
                Else SellingPrice = 0
                End If

            End If

            Label2.Text = m1.CurrencySymbol
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error entering selling price.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            m1.AddLogOnLine(ex.Message & " esp33 Version:" & My.Application.Info.Version.ToString, ex.ToString, m1.LogCode.CodeError, 0)
            Me.Close()
        End Try
    End Sub

    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tbSellingPrice.KeyPress
        ' Each typed character is replaced by whatever m1.IsAmountOnlyChar returns for it.
        e.KeyChar = m1.IsAmountOnlyChar(e.KeyChar)
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click

    End Sub

    Private Sub fmEnterSellingPrice_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        e.Cancel = CancelClose
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
        ' The flag is cleared first, so FormClosing does not cancel this close.
        CancelClose = False
        Me.Close()
    End Sub

    Private Sub btnSave_MouseEnter(sender As Object, e As EventArgs) Handles btnSave.MouseEnter
        m1.EnterGreenButton(sender)
    End Sub

    Private Sub btnSave_MouseLeave(sender As Object, e As EventArgs) Handles btnSave.MouseLeave
        m1.LeaveGreenButton(sender)
    End Sub

    Private Sub btnCancel_MouseEnter(sender As Object, e As EventArgs) Handles btnCancel.MouseEnter
        m1.EnterRedButton(sender)
    End Sub

    Private Sub btnCancel_MouseLeave(sender As Object, e As EventArgs) Handles btnCancel.MouseLeave
        m1.LeaveRedButton(sender)
    End Sub

    Private Sub TextBox1_Leave(sender As Object, e As EventArgs) Handles tbSellingPrice.Leave
        If IsNumeric(tbSellingPrice.Text) And tbSellingPrice.Text <> "" Then
            ' Formats to two decimals with a leading zero, no parentheses and digit grouping, so
            ' "1234.5" becomes "1,234.50" under the current culture.
            tbSellingPrice.Text = FormatNumber(tbSellingPrice.Text, 2, TriState.True, TriState.False, TriState.True)
        End If
    End Sub


End Class
