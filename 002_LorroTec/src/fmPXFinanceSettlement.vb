Option Explicit On
Imports System.Data.OleDb
Imports LorroTec.m1
''' <summary>
''' Stores the settlement amount as a cashbook invoice against StockNumber, adding the "Finance
''' Settlements" category first if it is missing.
''' </summary>
Public Class fmPXFinanceSettlement
    ''' <summary>
    ''' The caller must set StockNumber and InvoiceDate before showing the form, because both are
    ''' copied into the invoice.
    ''' </summary>
    Public StockNumber As Integer
    Public InvoiceDate As Date

    ''' <summary>
    ''' Starts True so the form can close before Finished is pressed.
    ''' </summary>
    Public CanClose As Boolean = True


    Private Sub fmPXFinanceSettlement_Load(sender As Object, e As EventArgs) Handles Me.Load
        'Where's it going to sit on screen?

        Dim FormLocation As New System.Drawing.Point(300, 300)
        'If this is the first time it's been opened form will be defaulted at 300,300 so this screws any previous setting up and makes sure it appears sensibly.
        If (Me.Location.X = 300 And Me.Location.Y = 300) Or (Me.Location.X = 0 And Me.Location.Y = 0) Then
            ' Centres the form on the working area of the screen that holds point 300,300. For
            ' example, a width of 1920 and a form width of 440 give X = 960 - 220 = 740.
            Dim ScreenResolution As Rectangle = New Rectangle
            ScreenResolution = Screen.GetWorkingArea(FormLocation)
            Dim NewX As Integer = (CInt(ScreenResolution.Width / 2) - CInt(Me.Size.Width / 2))
            Dim NewY As Integer = (CInt(ScreenResolution.Height / 2) - CInt(Me.Size.Height / 2))
            FormLocation.X = NewX
            FormLocation.Y = NewY
            ' The designer binding also writes Location back to the setting whenever it changes.
            Me.Location = FormLocation
            'Immediately save this into settings
            My.Settings.fmPXFinanceSettlementLocation = FormLocation
        Else
            'set location of screen to saved settings
            Me.Location = My.Settings.fmPXFinanceSettlementLocation
        End If
    End Sub

    Private Sub btnFinished_Click(sender As Object, e As EventArgs) Handles btnFinished.Click
        'Check that there is a finance company and a settlement figure.
        Dim FinanceCompany As String = tbFinanceCompany.Text
        ' Only an empty box is rejected, so text made only of spaces is accepted.
        If FinanceCompany = "" Then
            MessageBox.Show("A finance company is required to continue.", "Finance company required.", _
                            MessageBoxButtons.OK, MessageBoxIcon.Information)
            If tbFinanceCompany.CanFocus Then tbFinanceCompany.Focus()
            CanClose = False
            Exit Sub
        End If
        Dim Amount As String = tbAmount.Text
        If Amount = "" Then
            MessageBox.Show("An amount is required to continue.", "Settlement figure required.", _
                            MessageBoxButtons.OK, MessageBoxIcon.Information)
            If tbAmount.CanFocus Then tbAmount.Focus()
            CanClose = False
            Exit Sub
        End If
        Dim AmountDec As Decimal = CDec(Amount)
        ' Zero and negative figures are both refused.
        If AmountDec <= 0 Then
            MessageBox.Show("The amount must be greater than zero.", "Invalid settlement amount.", _
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
            If tbAmount.CanFocus Then tbAmount.Focus()
            CanClose = False
            Exit Sub
        End If
        'All good, so insert category if needed and insert invoice then close.
        InsertFinanceSettlementsIntoCategoriesTable()
        Dim LoanSettlementRow As MTAv3DataSet.CBInvoicesRow = ds.CBInvoices.NewCBInvoicesRow
        With LoanSettlementRow
            .InvoiceAmount = AmountDec
            .VehicleInvoiceNumber = StockNumber
            .StockNumber = StockNumber
            .UserInvoice = False
            .InvoiceDate = InvoiceDate
            .Description = "Finance settlement on part exchange."
            .Category = "Finance Settlements"
            ' For example, stock number 1234 gives "P/X settlement on stk no.1234.".
            .Reference = "P/X settlement on stk no." & StockNumber.ToString & "."
            .InvoiceToOrFrom = FinanceCompany        'We could add a FinanceCompanyID field to the invoices table but not for now - unless anyone asks.
            ' The company is linked only by the name text, never by an ID.
            .SetInvoiceToOrFromIDNull()
            .VAT = False
            .VATRate = 0
            .ShowOnInvoice = True
            'Now get the sale price of the vehicle so we can calculate a balance 
            Dim SoldPrice As Decimal = 0
            Dim SalesInvoiceRow As MTAv3DataSet.SalesInvoiceRow = ds.SalesInvoice.FindByExStockNumber(StockNumber)
            ' A missing sale invoice or a null sold price counts as zero.
            If SalesInvoiceRow Is Nothing Then
                'Do nothing - price was zero;
            Else
                If SalesInvoiceRow.IsSoldPriceNull Then
                    'Do nothing -  price was zero;
                Else
                    SoldPrice = SalesInvoiceRow.SoldPrice
                End If
            End If
            ' A positive sale price gives a balance of 0. Otherwise the balance is the amount less
            ' the price, e.g. 1500 - 0 = 1500.
            If SoldPrice > 0 Then
                .Balance = 0
            Else
                .Balance = AmountDec - SoldPrice
            End If
        End With
        Try
            ' The row has to be in the table before Update, and Update(row) sends only this row.
            ds.CBInvoices.AddCBInvoicesRow(LoanSettlementRow)
            CBInvoicesSource.EndEdit()
            CBInvoicesTableAdapter.Update(LoanSettlementRow)
            CanClose = True
        Catch ex As Exception
            AddLogOnLine(ex.Message & " " & "pxfs72" & " " & "Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
            MessageBox.Show(ex.Message, "Error adding invoice for finance settlement.", _
                           MessageBoxButtons.OK, MessageBoxIcon.Error)
            CanClose = True 'Should always close even if error.
        End Try
        DialogResult = DialogResult.OK
    End Sub

    Public Sub InsertFinanceSettlementsIntoCategoriesTable()
        Try
            ' A Proper (i.e not a header cat and a proper cat exists
            Dim CatsFound() = ds.CashBookCategories.Select("Category <> ''")
            ' With no non-empty categories at all, nothing is added.
            If CatsFound.Length = 0 Then Exit Sub
            Dim CatsFoundCol As IEnumerator = CatsFound.GetEnumerator
            Dim CashBookCatsRow As MTAv3DataSet.CashBookCategoriesRow = Nothing
            While CatsFoundCol.MoveNext
                CashBookCatsRow = CatsFoundCol.Current
                If CashBookCatsRow Is Nothing Then Continue While
                If CashBookCatsRow.RowState = DataRowState.Deleted Then Continue While
                ' The match ignores case, so "FINANCE SETTLEMENTS" counts as present.
                If LCase(CashBookCatsRow.Category) = "finance settlements" Then Exit Sub
            End While
            Dim NewCashBookCategoriesRow As MTAv3DataSet.CashBookCategoriesRow = ds.CashBookCategories.NewCashBookCategoriesRow
            With NewCashBookCategoriesRow
                .Category = "Finance Settlements"
                .VATRate = "0"
            End With
            ds.CashBookCategories.AddCashBookCategoriesRow(NewCashBookCategoriesRow)
            CategoriesTableAdapter.Update(NewCashBookCategoriesRow)
        Catch ex As Exception
            AddLogOnLine(ex.Message & " " & "pxfs89" & " " & "Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
            MessageBox.Show(ex.Message, "Error adding category for finance settlements.", _
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


    Private Sub tbAmount_KeyDown(sender As Object, e As KeyEventArgs) Handles tbAmount.KeyDown
        If e.KeyCode = Keys.Enter Then
            sender = SetCurrencyFormat(sender)
            ' Suppressing the key keeps Enter out of the KeyPress filter.
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub tbAmount_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tbAmount.KeyPress
        e.KeyChar = IsAmountOnlyChar(e.KeyChar)
    End Sub

    Private Sub tbAmount_Leave(sender As Object, e As EventArgs) Handles tbAmount.Leave
        tbAmount.Text = SetCurrencyFormat(tbAmount)
    End Sub

    Private Sub tbAmount_TextChanged(sender As Object, e As EventArgs) Handles tbAmount.TextChanged
        ' Only text set while the box is unfocused gets reformatted, which leaves typing alone.
        If tbAmount.Focused = True Then Exit Sub
        If tbAmount.Text = String.Empty Then Exit Sub
        If IsNumeric(tbAmount.Text) = True And tbAmount.Text <> "" Then
            ' 1500 becomes 1,500.00 with the culture's currency symbol, and negatives get a minus
            ' sign rather than brackets.
            tbAmount.Text() = FormatCurrency(CDec(tbAmount.Text), 2, TriState.True, TriState.False, TriState.True)
        End If
    End Sub

    ''' <summary>
    ''' Finished closes the form with OK once its checks pass. A failed check leaves CanClose False,
    ''' which keeps the form open against any close.
    ''' </summary>
    Private Sub fmPXFinanceSettlement_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        'Can't close until invoice is entered successfully
        e.Cancel = Not CanClose
    End Sub
End Class
