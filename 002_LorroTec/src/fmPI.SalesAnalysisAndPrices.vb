' Works out and explains the sale margin of a stock vehicle on the purchase-invoice form, and
' keeps its SIV, RRP and trade-price boxes formatted. InStockSalesAnalysis reads the SIV box and
' takes VAT off the sale-minus-SIV margin. It then asks Paragraph_2InStockSalesAnalysis for the
' cashbook paragraph, which also loads the shared CBMargins total, subtracts any over-allowance
' and hands the result to an fmMargin dialog. The Enter handlers strip currency formatting through
' CurrencyTextBoxEnter, and the Leave and TextChanged handlers put it back or show the "Not
' entered   " placeholder. On an existing record, the first SIV or RRP edit raises MySIVChanged
' once through the shared SIVChanged flag.
Imports System.Drawing.Printing
Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports LorroTec.m1
Imports Newtonsoft.Json

Partial Public Class fmPI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the margin explanation on a new fmMargin, fills its grid and either shows it or just
    ''' returns the margin text. The sale amount is the trade price when TradeOrRetail contains
    ''' "Trade" anywhere, and the RRP otherwise. Later tests compare TradeOrRetail against "Trade"
    ''' exactly.
    ''' </summary>
    Public Function InStockSalesAnalysis(ShowMarginForm As Boolean, TradeOrRetail As String, StockNumber As Integer, RRP As Decimal, TradePrice As Decimal) As String
        Dim HowOftenLooked1 As Integer = 0
        Dim HowOftenLooked2 As Integer = 0
        Dim HowOftenLooked3 As Integer = 0
        Dim HowOftenLooked4 As Integer = 0
        Dim MarginString As String = ""

        Dim TradeOrRetailAmount As Decimal
        Dim SIV As Decimal = 0
        Dim EnoughData As Boolean = False
        Dim MarginForm As New fmMargin
        Dim VATOnMargin As Decimal = 0
        Dim MarginAfterCashbook As Decimal = 0
        Dim MarginAfterOverAllowance As Decimal = 0
        Dim MarginBeforeCashbook As Decimal = 0
        Dim BaseMargin As Decimal = 0

        Dim TradeMargin As String = ""
        Dim RetailMargin As String = ""

        If InStr(TradeOrRetail, "Trade") > 0 Then
            TradeOrRetailAmount = TradePrice
        Else
            TradeOrRetailAmount = RRP
        End If

        ' An empty or non-numeric SIV returns "" before any dialog is built or shown.
        If IsNumeric(tbSIV.Text) And tbSIV.Text <> "" Then
            SIV = CDec(tbSIV.Text)
        Else
            Return ""
        End If

        ' VATRate is a shared field, not a local, so this assignment is also seen by other code
        ' reading it.
        VATRate = GetVATRateFromCategory("Vehicle Purchases")
        VATOnMargin = GetVATAmountFromIncVATAmount(TradeOrRetailAmount - SIV, VATRate)
        If EnoughData Then
            MarginForm.lblExplanation.Text = "The trade sale margin figure is derived from the sale price of the vehicle (" & FormatCurrency(TradeOrRetailAmount, 2, TriState.True, TriState.False, TriState.True) & ") less the SIV (" & FormatCurrency(SIV, 2, TriState.True, TriState.False, TriState.True) & ") which provides a margin before VAT of " & FormatCurrency(TradeOrRetailAmount - SIV, 2, TriState.True, TriState.False, TriState.True) & " from which VAT at " & FormatNumber(VATRate, 2, TriState.True, TriState.False, TriState.True) & "% (" & FormatCurrency(VATOnMargin, 2, TriState.True, TriState.False, TriState.True) & ") must be deducted to leave a base net margin of " & FormatCurrency(TradeOrRetailAmount - SIV - VATOnMargin, 2, TriState.True, TriState.False, TriState.True) & "."

            BaseMargin = TradeOrRetailAmount - SIV - VATOnMargin

            MarginForm.lblExplanation.Text = MarginForm.lblExplanation.Text & Paragraph_2InStockSalesAnalysis(StockNumber, VATRate, "Trade", BaseMargin)

            MarginString = FormatCurrency(TradeOrRetailAmount - SIV - VATOnMargin + CBMargins, 2, TriState.True, TriState.False, TriState.True)

            If TradeOrRetail = "Trade" Then
                TradeMargin = MarginString
            End If

            'Overallowance
            If IsNumeric(lblOverAllowance.Text) And lblOverAllowance.Text <> "" Then
                If CInt(lblOverAllowance.Text) <> 0 Then
                    MarginForm.lblExplanation.Text = MarginForm.lblExplanation.Text & vbCrLf & vbCrLf & "However, bear in mind that an over-allowance was given for the SIV of this part exchanged vehicle of " & FormatCurrency(CDec(lblOverAllowance.Text), 2, TriState.True, TriState.False, TriState.True) & " which leaves an effective margin of " & FormatCurrency(BaseMargin - CInt(lblOverAllowance.Text), 2, TriState.True, TriState.False, TriState.True) & ", i.e., the base net margin of " & FormatCurrency(MarginBeforeCashbook) & " -  the Cashbook items total of " & FormatCurrency(GetInvoiceExVATTotalForStockNumber(StockNumber), 2, TriState.True, TriState.False, TriState.True) & " - the over-allowance of " & FormatCurrency(CDec(lblOverAllowance.Text), 2, TriState.True, TriState.False, TriState.True) & " = " & FormatCurrency(BaseMargin + CInt(lblOverAllowance.Text), 2, TriState.True, TriState.False, TriState.True) & "."

                    MarginString = FormatCurrency(BaseMargin + CBMargins + CInt(lblOverAllowance.Text), 2, TriState.True, TriState.False, TriState.True)
                    If TradeOrRetail = "Trade" Then
                        TradeMargin = MarginString
                    End If
                End If
            End If
        Else
            ' The retail explanation shows three figures. If the sale amount is 10000 and the SIV
            ' is 8000, the margin before VAT is 2000. If VATOnMargin comes back as 333.33, the
            ' base net margin is 1666.67.
            MarginForm.lblExplanation.Text = "The retail sale margin figure is derived from the sale price of the vehicle (" & FormatCurrency(TradeOrRetailAmount, 2, TriState.True, TriState.False, TriState.True) & ") less the SIV (" & FormatCurrency(SIV, 2, TriState.True, TriState.False, TriState.True) & ") which provides a margin before VAT of " & FormatCurrency(TradeOrRetailAmount - SIV, 2, TriState.True, TriState.False, TriState.True) & " from which VAT at " & FormatNumber(VATRate, 2, TriState.True, TriState.False, TriState.True) & "% (" & FormatCurrency(VATOnMargin, 2, TriState.True, TriState.False, TriState.True) & ") must be deducted to leave a base net margin of " & FormatCurrency(TradeOrRetailAmount - SIV - VATOnMargin, 2, TriState.True, TriState.False, TriState.True) & "."

            MarginBeforeCashbook = TradeOrRetailAmount - SIV - VATOnMargin

            ' A zero stock number means there is no stock row to attach cashbook items to. The
            ' dialog is then shown modally with the grid, its label and the report button hidden,
            ' and the method returns Nothing instead of a margin string.
            If StockNumber <> 0 Then 'Only add in the cashbook items if the corresponding stock item exists
                With MarginForm
                    .Label1.Show()
                    .dgMargin.Show()
                    .btnViewMarginsReport.Show()
                End With
            Else
                With MarginForm
                    .Text = "SOR margin."
                    .Label1.Hide()
                    .dgMargin.Hide()
                    .btnViewMarginsReport.Hide()
                    .ShowDialog()
                End With

                Return Nothing
            End If

            ' This call must come before the MarginString line, because it sets CBMargins, which
            ' that line subtracts.
            MarginForm.lblExplanation.Text = MarginForm.lblExplanation.Text & Paragraph_2InStockSalesAnalysis(StockNumber, VATRate, "Retail", MarginBeforeCashbook)

            ' Cashbook items reduce the retail margin. A base margin of 1666.67 with 200.00 of
            ' cashbook items gives 1466.67.
            MarginString = FormatCurrency(MarginBeforeCashbook - CBMargins, 2, TriState.True, TriState.False, TriState.True)

            If TradeOrRetail <> "Trade" Then
                RetailMargin = MarginString
            End If

            'Overallowance
            If IsNumeric(lblOverAllowance.Text) And lblOverAllowance.Text <> "" Then
                ' The over-allowance keeps its pence, so any non-zero amount adds a paragraph
                ' and is subtracted as entered.
                If CDec(lblOverAllowance.Text) <> 0 Then
                    ' The closing sum in this paragraph matches MarginString below. For example,
                    ' 1666.67 - 200.00 - 100.00 = 1366.67.
                    MarginForm.lblExplanation.Text = MarginForm.lblExplanation.Text & vbCrLf & vbCrLf & "However, bear in mind that an over-allowance was given for the SIV of this part exchanged vehicle of " & FormatCurrency(CDec(lblOverAllowance.Text), 2, TriState.True, TriState.False, TriState.True) & " which leaves an effective margin of " & FormatCurrency(MarginBeforeCashbook - CDec(lblOverAllowance.Text), 2, TriState.True, TriState.False, TriState.True) & ", i.e., the base net margin of " & FormatCurrency(MarginBeforeCashbook) & " -  the Cashbook items total of " & FormatCurrency(CBMargins, 2, TriState.True, TriState.False, TriState.True) & " - the over-allowance of " & FormatCurrency(CDec(lblOverAllowance.Text), 2, TriState.True, TriState.False, TriState.True) & " = " & FormatCurrency(MarginBeforeCashbook - CDec(lblOverAllowance.Text) - CBMargins, 2, TriState.True, TriState.False, TriState.True) & "."

                    MarginString = FormatCurrency(MarginBeforeCashbook - CBMargins - CDec(lblOverAllowance.Text), 2, TriState.True, TriState.False, TriState.True)
                    If TradeOrRetail <> "Trade" Then
                        RetailMargin = MarginString
                    End If
                End If
            End If
        End If

        ' Any exception while passing values to fmMargin or drawing and colouring its grid is
        ' logged, and the method then carries on to show or return the margin.
        Try
            MarginForm.OverallMarginString = MarginString
            MarginForm.StockNumber = StockNumber
            MarginForm.SIV = SIV
            MarginForm.Trade = TradePrice
            MarginForm.Retail = RRP
            MarginForm.DrawMarginGrid(StockNumber.ToString, MarginString)
            MarginForm.ColourMarginGrid()
        Catch ex As Exception
            m1.AddLogOnLine("fmMargin-859 Version:" & My.Application.Info.Version.ToString & " " & ex.Message, ex.ToString, m1.LogCode.CodeError, 0)
        End Try

        ' With ShowMarginForm, the dialog is shown modally and the last MarginString is returned.
        ' Otherwise only the margin recorded for the requested mode is returned, and that is "" if
        ' nothing set it.
        If ShowMarginForm Then
            If IsNumeric(tbStockNumber.Text) And tbStockNumber.Text <> "" Then
                MarginForm.Text = "Sales analysis for stock number " & StockNumber.ToString & " (before sale)."
            Else
                MarginForm.Text = "Sales analysis for sale or return vehicle, registration " & tbRegistration.Text & "."
            End If

            MarginForm.ShowDialog()

            Return MarginString

        Else
            If TradeOrRetail = "Trade" Then
                Return TradeMargin
            Else
                Return RetailMargin
            End If
        End If

    End Function


    ''' <summary>
    ''' Loads the cashbook ex-VAT total for the stock number into the shared CBMargins, and returns
    ''' an explanation paragraph only when that total is non-zero. Callers rely on the CBMargins
    ''' side effect even when the returned text is empty.
    ''' </summary>
    Public Function Paragraph_2InStockSalesAnalysis(StockNumber As Integer, VATRate As Decimal, TradeOrRetail As String, BaseMargin As Decimal) As String
        CBMargins = GetInvoiceExVATTotalForStockNumber(StockNumber)

        ' The zero and non-zero VAT-rate branches return identical text, so only CBMargins decides
        ' whether a paragraph is produced.
        If VATRate = 0 Then
            If CBMargins <> 0 Then
                Return vbCrLf & vbCrLf & "Then any associated Cashbook items relating to stock number " & StockNumber.ToString & " which are listed below and total " & FormatCurrency(CBMargins, 2, TriState.True, TriState.False, TriState.True) & " (ex VAT) are combined with the base net margin of " & FormatCurrency(BaseMargin, 2, TriState.True, TriState.False, TriState.True) & " to give a net margin after Cashbook items and VAT payments of " & FormatCurrency(BaseMargin - CBMargins, 2, TriState.True, TriState.False, TriState.True)
            Else
                Return ""
            End If
        Else
            If CBMargins <> 0 Then
                Return vbCrLf & vbCrLf & "Then any associated Cashbook items relating to stock number " & StockNumber.ToString & " which are listed below and total " & FormatCurrency(CBMargins, 2, TriState.True, TriState.False, TriState.True) & " (ex VAT) are combined with the base net margin of " & FormatCurrency(BaseMargin, 2, TriState.True, TriState.False, TriState.True) & " to give a net margin after Cashbook items and VAT payments of " & FormatCurrency(BaseMargin - CBMargins, 2, TriState.True, TriState.False, TriState.True)
            Else
                Return ""
            End If

        End If

    End Function


    ''' <summary>
    ''' Mirrors the doors box colour into the looked-up checkbox: white means unchecked, and any
    ''' other colour checks it.
    ''' </summary>
    Private Sub tbDrs_BackColorChanged(sender As Object, e As EventArgs) Handles tbDrs.BackColorChanged
        If tbDrs.BackColor = Color.White Then
            cbDoorsLookedUp.Checked = False
        Else
            cbDoorsLookedUp.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Validates the SIV when the box loses focus, formats it, and writes it to the dataset's
    ''' purchase-invoice row for the stock number if one exists.
    ''' </summary>
    Private Sub txtbxSIV_Leave(sender As Object, e As EventArgs) Handles tbSIV.Leave

        If tbSIV.Text = String.Empty Then
            ' If focus has moved to Cancel, the empty value is not reported and the cancel handler
            ' runs instead, so the user can always leave the form.
            If btnCancel.Focused Then
                btnCancel_Click(sender, e)
                Exit Sub
            Else
                MessageBox.Show("A value needs to be entered for the SIV", "SIV figure required.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                If tbSIV.CanFocus Then tbSIV.Focus()
                Exit Sub
            End If
        End If

        If IsNumeric(tbSIV.Text) And tbSIV.Text <> "" Then
            Dim checkedSIV As Decimal = CDec(tbSIV.Text)
            ' A zero SIV is rejected the same way as an empty one. Negative values pass this
            ' check.
            If checkedSIV = 0 Then
                If btnCancel.Focused Then
                    btnCancel_Click(sender, e)
                    Exit Sub
                Else
                    MessageBox.Show("The SIV figure must be greater than zero", "SIV amount cannot be zero.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    If tbSIV.CanFocus Then tbSIV.Focus()
                End If
                Exit Sub
            End If
        End If

        tbSIV.Text = SetCurrencyFormat(tbSIV)

        Dim StockNumber As Integer

        If IsNumeric(tbStockNumber.Text) And tbStockNumber.Text <> "" Then
            StockNumber = CInt(tbStockNumber.Text)
        Else
            ' Without a numeric stock number there is no purchase-invoice row to update, so the
            ' dialog-free formatting above is all that happens.
            Exit Sub
        End If

        'update cashbook item if required with selected value
        PI = ds.PurchaseInvoice.FindByStockNumber(CInt(tbStockNumber.Text))

        ' If no purchase-invoice row exists, only the box text is reformatted. If a row exists,
        ' its SIV is updated and fm1.LoadPIState reloads the form from that row.
        If PI Is Nothing Then
            If IsNumeric(tbSIV.Text) And tbSIV.Text <> "" Then
                tbSIV.Text = FormatCurrency(tbSIV.Text, 2, TriState.True, TriState.False, TriState.True)
            End If
        Else
            PI.SIV = CDec(tbSIV.Text)
            fm1.LoadPIState(PI, Me, False)
        End If

        tbMileage.Text = SetMileageFormat(tbMileage.Text)

        ' The Cashbook warning is shown only when the sold label is visible and the user is not
        ' leaving through Cancel.
        If lblSold1.Visible And Not btnCancel.Focused Then
            MessageBox.Show("Please note that if you have changed the SIV, then the Cashbook payment may need to be also changed if the purchase invoice has already been paid." & vbCrLf & vbCrLf & "You are advised to check the Cashbook payment for the purchase of this vehicle to ensure that if it has been paid, the correct amount has been entered for it.", "Update for this Cashbook payment may need to be checked.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    ''' <summary>
    ''' Swaps the currency text for a plain two-decimal number while the user edits the SIV.
    ''' </summary>
    Private Sub txtbxSIV_Enter(sender As Object, e As EventArgs) Handles tbSIV.Enter
        tbSIV.Text = CurrencyTextBoxEnter(tbSIV)
    End Sub

    ''' <summary>
    ''' On an existing record, the first SIV edit calls MySIVChanged for the current PI or SOR mode.
    ''' SIVChanged then stays True, so later edits do not repeat the call.
    ''' </summary>
    Private Sub txtbxSIV_TextChanged(sender As Object, e As EventArgs) Handles tbSIV.TextChanged
        If ThisNewOrThisExists = NewOrExists.RecordExists Then
            If Not SIVChanged Then
                If IsPIorSor = PIorSor.PI Then
                    MySIVChanged(PIorSor.PI)
                Else
                    MySIVChanged(PIorSor.Sor)
                End If
                SIVChanged = True
            End If
        End If

        ' The reformatting runs only when the text is set while the box lacks focus, such as when
        ' a record loads, so typing in the box is not disturbed.
        If tbSIV.Focused = False Then
            If tbSIV.Text = String.Empty Then
                Exit Sub
            End If
            If IsNumeric(tbSIV.Text) And tbSIV.Text <> "" Then
                Dim formatedSIV As String = FormatCurrency(CDec(tbSIV.Text), 2, TriState.True, TriState.False, TriState.True)
                If IsNumeric(formatedSIV) And formatedSIV <> "" Then
                    tbSIV.Text = formatedSIV
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Normalises the RRP box and recomputes the price margin label.
    ''' </summary>
    Public Sub txtbxRRP_Leave(sender As Object, e As EventArgs) Handles tbRRP.Leave

        ' Not binds before And, so this branch runs only for a non-empty stock number that is not
        ' numeric. It uses the SOR margin calculation instead.
        If Not IsNumeric(tbStockNumber.Text) And tbStockNumber.Text <> "" Then
            CalculateSORMargin()
            btnRetailMargin.Enabled = True
            Exit Sub
        End If

        If tbRRP.Text <> "" Then
            If IsNumeric(tbRRP.Text) And tbRRP.Text <> "" Then
                tbRRP.Text = FormatCurrency(tbRRP.Text, 2, TriState.True, TriState.False, TriState.True)
            Else
                ' The placeholder keeps its three trailing spaces. CurrencyTextBoxEnter and the
                ' test below compare against this exact string.
                tbRRP.Text = "Not entered   "
            End If
        Else
            tbRRP.Text = "Not entered   "
        End If

        ' New records, or a missing RRP, get no margin figure.
        If IsNewPI Or IsNewSOR Or tbRRP.Text = "Not entered   " Then
            lblRRPMargin.Text = "No margin available."
            Exit Sub
        End If

        If IsNumeric(tbStockNumber.Text) And tbStockNumber.Text <> "" Then
            lblRRPMargin.Text = FormatCurrency(GetFullMarginsForPI(CInt(tbStockNumber.Text), True), 2, TriState.True, TriState.False, TriState.True)
        End If

        Dim StockNumber As Integer
        ' An empty stock number leaves StockNumber at 0, and the cashbook total is then requested
        ' for stock number 0.
        If IsNumeric(tbStockNumber.Text) And tbStockNumber.Text <> "" Then
            StockNumber = CInt(tbStockNumber.Text)
        End If
        Dim CashbookTotal As Decimal = m1.GetInvoiceExVATTotalForStockNumber(StockNumber)


        Dim OverAllowance As Decimal
        If IsNumeric(lblOverAllowance.Text) And lblOverAllowance.Text <> "" Then
            OverAllowance = CDec(lblOverAllowance.Text)
        End If

        Dim RRP As Decimal
        If IsNumeric(tbRRP.Text) And tbRRP.Text <> "" Then
            RRP = CDec(tbRRP.Text)
        End If
        Dim SIV As Decimal
        If IsNumeric(tbSIV.Text) And tbSIV.Text <> "" Then
            SIV = CDec(tbSIV.Text)
        End If
        ' VAT is taken off only a positive margin, rounded to pence. If RRP 12000 minus SIV 10000
        ' gives 2000 and the ex-VAT call returns 1666.67, then with 150.00 of cashbook items and
        ' no over-allowance the price margin is 1516.67. A zero or negative margin is used as it
        ' stands.
        Dim MarginBeforeVAT As Decimal = RRP - SIV

        If MarginBeforeVAT > 0 Then
            MarginBeforeVAT = Math.Round(GetExVATAmountFromIncVATAmount(MarginBeforeVAT, GetVATRateFromCategory("Vehicle Payments Outstanding")), 2)
        End If

        ' The result is stored on MyInStockMargins as well as shown, so other code can read
        ' PriceMargin.
        MyInStockMargins.PriceMargin = MarginBeforeVAT - CashbookTotal - OverAllowance

        lblRRPMargin.Text = FormatCurrency(MyInStockMargins.PriceMargin, 2, TriState.True, TriState.False, TriState.True)

    End Sub

    Private Sub txtbxRRP_Enter(sender As Object, e As EventArgs) Handles tbRRP.Enter
        tbRRP.Text = CurrencyTextBoxEnter(tbRRP)
    End Sub

    ''' <summary>
    ''' Prepares a currency box for editing. The placeholder is cleared from the box itself, which
    ''' is passed ByRef. A numeric value comes back as a two-decimal number with digit grouping and
    ''' no currency symbol. Anything else, or a failed conversion, gives an empty string for the
    ''' caller to assign.
    ''' </summary>
    Public Function CurrencyTextBoxEnter(ByRef tb As TextBox) As String
        If tb.Text = "Not entered   " Then
            tb.Clear()
        End If

        If tb.Text <> String.Empty Then
            Try
                If IsNumeric(tb.Text) And tb.Text <> "" Then
                    Return FormatNumber(CDbl(tb.Text), 2, TriState.True, TriState.False, TriState.True).ToString
                Else
                    Return String.Empty
                End If
            Catch ex As Exception
                Return String.Empty
            End Try
        Else
            Return String.Empty
        End If
    End Function

    ''' <summary>
    ''' Shares the SIVChanged flag with the SIV box, so the first edit of either box raises
    ''' MySIVChanged and the other's first edit then does not.
    ''' </summary>
    Private Sub tbRRP_TextChanged(sender As Object, e As EventArgs) Handles tbRRP.TextChanged
        If ThisNewOrThisExists = NewOrExists.RecordExists Then
            If Not SIVChanged Then
                If IsPIorSor = PIorSor.PI Then
                    MySIVChanged(PIorSor.PI)
                Else
                    MySIVChanged(PIorSor.Sor)
                End If
                SIVChanged = True
            End If
        End If


        ' When the text is set without focus, an empty or non-numeric RRP becomes the placeholder
        ' and a numeric one is shown as currency.
        If tbRRP.Focused = False Then
            If tbRRP.Text = String.Empty Then
                tbRRP.Text = "Not entered   "
                Exit Sub
            End If
            If IsNumeric(tbRRP.Text) And tbRRP.Text <> "" Then
                tbRRP.Text = FormatCurrency(tbRRP.Text, 2, TriState.True, TriState.False, TriState.True)
            Else
                tbRRP.Text = "Not entered   "
            End If
        End If
    End Sub

    ''' <summary>
    ''' Trade price gets the same plain-number editing as SIV and RRP through CurrencyTextBoxEnter.
    ''' </summary>
    Private Sub tbTradePrice_Enter(sender As Object, e As EventArgs) Handles tbTradePrice.Enter
        tbTradePrice.Text = CurrencyTextBoxEnter(tbTradePrice)
    End Sub

End Class
