''' <summary>
''' Asks for a range of stock or cheque numbers (NumericFrom to NumericTo). Set MyCounterType, and
''' lblHeader and Text if wanted, before ShowDialog; "to" starts at the highest number in use.
''' </summary>
Public Class fmSelectStockNumberRange
    ''' <summary>
    ''' Left unset, this is Cheques, the enum's zero value. GetHighestNumber reads it only at Load,
    ''' so changing it after the form has loaded has no effect.
    ''' </summary>
    Public MyCounterType As CounterType
    Public Enum CounterType
        Cheques
        StockNumbers
    End Enum

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' OK only for a valid range; otherwise the dialog stays open for it to be corrected.
        If ValidateNumericValues() Then DialogResult = Windows.Forms.DialogResult.OK Else DialogResult = Windows.Forms.DialogResult.None
    End Sub

    ''' <summary>
    ''' Equal numbers pass, so a range such as 5 to 5 selects one number.
    ''' </summary>
    Private Function ValidateNumericValues() As Boolean
        If NumericTo.Value < NumericFrom.Value Then
            MessageBox.Show("The number 'to' cannot be less than the number 'from'", "Invalid number range.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Runs for both boxes, so "from" can never pass "to": with From at 35, lowering To from 40 to
    ''' 30 pulls From down to 30. Setting From raises this event again, but the condition is then
    ''' false, so it does not loop.
    ''' </summary>
    Private Sub NumericFrom_ValueChanged(sender As Object, e As EventArgs) Handles NumericFrom.ValueChanged, NumericTo.ValueChanged
        If NumericFrom.Value > NumericTo.Value Then NumericFrom.Value = NumericTo.Value
    End Sub

    ''' <summary>
    ''' The function's own name is the running maximum. It starts at 0, so no rows gives 0. Deleted
    ''' rows are skipped. Cheque numbers are stored as text: blank or non-numeric ones are ignored,
    ''' and "001234" counts as 1234.
    ''' </summary>
    Private Function GetHighestNumber() As Integer
        If MyCounterType = CounterType.StockNumbers Then
            For Each Stock As MTAv3DataSet.PurchaseInvoiceRow In ds.PurchaseInvoice
                If Stock.RowState = DataRowState.Deleted Then Continue For
                If Stock.StockNumber > GetHighestNumber Then GetHighestNumber = Stock.StockNumber
            Next
        Else
            For Each chq As MTAv3DataSet.CashBookPaymentsRow In ds.CashBookPayments
                If chq.RowState = DataRowState.Deleted OrElse chq.IsChequeNumberStringNull OrElse Not IsNumeric(chq.ChequeNumberString) Then Continue For
                If CInt(chq.ChequeNumberString) > GetHighestNumber Then GetHighestNumber = CInt(chq.ChequeNumberString)
            Next
        End If
    End Function

    ''' <summary>
    ''' On an error, the message is shown and logged, and To keeps its designer value.
    ''' </summary>
    Private Sub fmSelectStockNumberRange_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Minimum is 1, so no numbers in use gives 1; above 1,000,000 the setter throws.
            NumericTo.Value = Math.Max(GetHighestNumber(), 1)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error smSSNR-49")
            AddLogOnLine(ex.Message & " ssn49 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try
    End Sub

    ''' <summary>
    ''' The position is saved on every close, Cancel included.
    ''' </summary>
    Private Sub fmSelectStockNumberRange_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        My.Settings.fmSelectStockNumberRangeLocation = Me.Location
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Save turns light green under the mouse and Cancel red, using the shared colour helpers in
    ''' m1.
    ''' </summary>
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
