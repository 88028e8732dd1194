''' <summary>
''' A dialog for choosing a from–to number range, used for either stock numbers or cheque numbers
''' depending on MyCounterType, which the caller sets before showing it. On load it restores or
''' centres its position, then sets the upper bound to the highest number found in ds for that type,
''' or 1 when none is found. Both numeric controls share one change handler that keeps From at or
''' below To. Save returns OK only when the range is valid, and the position is saved to settings on
''' close.
''' </summary>
Public Class fmSelectStockNumberRangeWithMakeModel
    ''' <summary>
    ''' Defaults to Cheques, the first member (value 0), if the caller never sets it.
    ''' </summary>
    Public MyCounterType As CounterType
    Public Enum CounterType
        Cheques
        StockNumbers
    End Enum
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        If ValidateNumericValues() Then
            ' On a modal dialog, setting OK closes it and returns OK to the caller.
            DialogResult = Windows.Forms.DialogResult.OK
        Else
            ' No result is set on this path, so the dialog stays open for the range to be corrected.
            DialogResult = Windows.Forms.DialogResult.None
        End If
    End Sub

    Private Function ValidateNumericValues() As Boolean
        ' Equal values pass, so a single-number range such as 5 to 5 is accepted.
        If NumericTo.Value < NumericFrom.Value Then
            MessageBox.Show("The stock number 'to' cannot be less than the stock number 'from'", "Invalid stock number range.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        Else
            Return True
        End If
    End Function

    Private Sub NumericFrom_ValueChanged(sender As Object, e As EventArgs) Handles NumericFrom.ValueChanged, NumericTo.ValueChanged
        ' This clamps From down to To. For example, with From at 10 and To lowered to 7, From
        ' becomes 7; the change event this raises then finds them equal and stops.
        If NumericFrom.Value > NumericTo.Value Then
            NumericFrom.Value = NumericTo.Value
        End If
        ' Values set in code while neither control has focus, such as during Load, raise no
        ' message.
        If NumericFrom.Focused Or NumericTo.Focused Then
            ValidateNumericValues()
        End If
    End Sub

    Private Function GetHighestStockNumber() As Integer
        ' The function name serves as the running maximum and starts at 0. With no usable rows it
        ' returns 0.
        For Each Stock As MTAv3DataSet.PurchaseInvoiceRow In ds.PurchaseInvoice
            ' Deleted rows are skipped because their current values cannot be read.
            If Stock Is Nothing OrElse Stock.RowState = DataRowState.Deleted Then Continue For
            If Stock.StockNumber > GetHighestStockNumber Then GetHighestStockNumber = Stock.StockNumber
        Next
    End Function
    Private Function GetHighestChequeNumber() As Integer
        For Each chq As MTAv3DataSet.CashBookPaymentsRow In ds.CashBookPayments
            If chq Is Nothing OrElse chq.RowState = DataRowState.Deleted Then Continue For
            If chq.IsChequeNumberStringNull Or chq.ChequeNumberString = "" Or Not IsNumeric(chq.ChequeNumberString) Then Continue For
            If CInt(chq.ChequeNumberString) > GetHighestChequeNumber Then GetHighestChequeNumber = CInt(chq.ChequeNumberString)
        Next
    End Function
    Private Sub fmSelectStockNumberRangeWithMakeModel_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        My.Settings.fmSelectStockNumberRangeLocation = Me.Location
        My.Settings.Save()
    End Sub

    Private Sub fmSelectStockNumberRange_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'centre it on the screen if no location is saved.
        Dim Parent As Point = New Point(300, 300)
        ' In VB, And binds tighter than Or, so only exactly 300,300 or 0,0 counts as having no
        ' saved position.
        If Me.Location.X = 300 And Me.Location.Y = 300 Or Me.Location.X = 0 And Me.Location.Y = 0 Then
            Dim Workingrectangle As Rectangle = New Rectangle()
            Workingrectangle = Screen.GetWorkingArea(Parent)
            ' For example, a working area 1920 wide and a form 400 wide give xPos = 960 - 200 =
            ' 760.
            Dim xPos As Integer = CInt(Workingrectangle.Width / 2) - CInt(Me.Size.Width / 2)
            Dim yPos As Integer = CInt(Workingrectangle.Height / 2) - CInt(Me.Size.Height / 2)
            Dim myPoint As Point = New Point(xPos, yPos)
            Me.Location = myPoint
            My.Settings.fmSelectStockNumberRangeLocation = myPoint
        Else
            Me.Location = My.Settings.fmSelectStockNumberRangeLocation
        End If
        Try
            'get the highest stock or cheque number in the database
            Dim numberMax As Integer
            If MyCounterType = CounterType.StockNumbers Then
                numberMax = GetHighestStockNumber()
            ElseIf MyCounterType = CounterType.Cheques Then
                numberMax = GetHighestChequeNumber()
            End If
            ' numberMax stays 0 when nothing is found, and To then becomes 1.
            If numberMax > 0 Then
                NumericTo.Value = numberMax
            Else
                NumericTo.Value = 1
            End If

        Catch ex As Exception
            ' The error is shown and logged, and the form still opens.
            MessageBox.Show(ex.Message, "Error smSSNR-49")
            AddLogOnLine(ex.Message & " ssn104 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try
    End Sub
    ''' <summary>
    ''' These handlers only restyle the buttons on hover.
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
