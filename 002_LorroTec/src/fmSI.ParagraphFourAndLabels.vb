' Builds the text for the sales invoice's margin paragraph and handles the display events for this
' form's labels, links, warranty combo box and money text boxes. The margin function reads the
' SalesInvoice, PurchaseInvoice and Warranty tables of the shared ds dataset and writes defaults
' into null columns of those rows as it goes. It then combines form-level figures
' (BaseNetMarginNoVAT, BaseNetMarginWithVAT, CBMargins and the warranty margins) into sentences
' and also leaves the formatted total in OverallMargin. The warranty combo box shows "type
' (price)" entries while its list is open and plain type names after it closes, and both lists are
' read from ds.Warranty by row index. The loan and deposit boxes show a bare number while being
' edited and a currency string or "None" otherwise.
Imports System.Data.SqlClient
Partial Class fmSI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns "" when the stock was not the ex stock of any sale, when no purchase invoice exists
    ''' for the form's stock number, or when the warranty VAT column is neither "Yes" nor "No".
    ''' Otherwise it returns the margin sentences and sets OverallMargin as a side effect.
    ''' </summary>
    Public Function CalculateExStockParagraphFourMargin(ByVal SIfm As fmSI, ByVal Stocknumber As Integer, ByVal IsExported As Exported) As String
        ''Get Part Exchange overallowance amount
        ''May need to confirm Ex stock is the oldest stock.
        Dim ExStockParagraph As String = ""
        Dim PXOverAllowance As Decimal = 0.0
        Dim OverAllowance As Decimal = fmMargin.GetOverAllowance(Stocknumber)
        ' Finds the sale in which this stock number was the ex (outgoing) stock. If there is none,
        ' the function returns before CBMargins is touched.
        Dim siRow As MTAv3DataSet.SalesInvoiceRow = ds.SalesInvoice.FindByExStockNumber(Stocknumber)
        If siRow Is Nothing Then
            Return ""
        End If
        ' CBMargins is a form-level field, so every call that gets past the lookup flips its sign,
        ' and two calls restore it. Every sentence and total below uses the flipped value, so the
        ' number of calls and their order matter.
        CBMargins = CBMargins * -1
        ' The 0 is written into the dataset row itself, so the lookup below searches for stock
        ' number 0 rather than failing on a null.
        If siRow.IsPXVehicle_StockNumberNull Then
            siRow.PXVehicle_StockNumber = 0
        End If
        ' This is the purchase invoice of the part-exchanged vehicle. Its OverAllowance, or 0 if
        ' the row or the value is missing, is the amount quoted in the over-allowance sentences.
        Dim piRow As MTAv3DataSet.PurchaseInvoiceRow = ds.PurchaseInvoice.FindByStockNumber(siRow.PXVehicle_StockNumber)
        If piRow Is Nothing Then

            OverAllowance = 0.0

        Else
            If piRow.IsOverAllowanceNull Then

                OverAllowance = 0.0

            Else

                OverAllowance = piRow.OverAllowance

            End If
        End If
        ' These defaults are stored in the SalesInvoice row, not just in local values, so later
        ' readers of the row see them too.
        If siRow.IsWarranty_DealerPriceNull Then siRow.Warranty_DealerPrice = 0
        If siRow.IsWarranty_DealerCostNull Then siRow.Warranty_DealerCost = 0
        If siRow.IsWarranty_TypeNull Then siRow.Warranty_Type = "No warranty implied or given"

        ' Ex-VAT warranty margin: both the dealer price and the dealer cost are converted with the
        ' same "Warranty Sales" VAT rate before the cost is subtracted.
        Dim ExWarrantyMargin As Decimal = GetExVATAmountFromIncVATAmount(siRow.Warranty_DealerPrice, GetVATRateFromCategory("Warranty Sales")) - GetExVATAmountFromIncVATAmount(siRow.Warranty_DealerCost, GetVATRateFromCategory("Warranty Sales"))
        ' Plain difference with no VAT adjustment; for example, a price of 500 and a cost of 300
        ' give 200.
        Dim ExWarrantyMarginNoVAT As Decimal = siRow.Warranty_DealerPrice - siRow.Warranty_DealerCost
        ' The VAT column of this warranty row chooses between the "Yes" and "No" branches for
        ' non-exported sales.
        Dim pxwarrantyRow As MTAv3DataSet.WarrantyRow = ds.Warranty.FindByWarrantyType(siRow.Warranty_Type)

        ' piRow is reused for the stock shown on the form. CInt throws if lblStockNumber does not
        ' hold integer text.
        piRow = ds.PurchaseInvoice.FindByStockNumber(CInt(lblStockNumber.Text))
        If siRow.IsPXVehicle_StockNumberNull Then
            ''No Trade In
            Return ""
        End If
        If piRow Is Nothing Then
            ''No Trade In
            Return ""
        End If
        If piRow.IsOverAllowanceNull Then
            piRow.OverAllowance = 0
        End If
        ' The branch is chosen by the over-allowance on the form's own stock purchase invoice,
        ' while the amount printed in the sentences comes from the part-exchange invoice read
        ' earlier.
        If piRow.OverAllowance = 0 Then
            If IsExported = Exported.IsExport Then
                ' The total adds ExWarrantyMarginNoVAT, CBMargins and BaseNetMarginNoVAT, rounded
                ' to 2 places. For example, 200 + (-50) + 1000 gives £1,150.00. The FormatCurrency
                ' flags keep a leading zero, show negatives with a minus sign rather than
                ' brackets, and group thousands.
                CalculateExStockParagraphFourMargin = ExStockParagraph & vbCrLf & vbCrLf & "So the overall margin is the margin of the sale of the vehicle of " & FormatCurrency(BaseNetMarginNoVAT, 2, TriState.True, TriState.False, TriState.True) & " plus Cashbook items of " & FormatCurrency(CBMargins, 2, TriState.True, TriState.False, TriState.True) & " with a warranty margin of " & FormatCurrency(WarrantyMargin, 2, TriState.True, TriState.False, TriState.True) & " to give an overall margin of " & FormatCurrency(Math.Round(ExWarrantyMarginNoVAT + CBMargins + BaseNetMarginNoVAT, 2), 2, TriState.True, TriState.False, TriState.True) & "."
                ' OverallMargin keeps the same total as a currency string for use outside this
                ' function.
                OverallMargin = FormatCurrency(Math.Round(ExWarrantyMarginNoVAT + CBMargins + BaseNetMarginNoVAT, 2), 2, TriState.True, TriState.False, TriState.True)
                Return CalculateExStockParagraphFourMargin

            ElseIf IsExported = Exported.NotExported And pxwarrantyRow.VAT = "Yes" Then

                ' The warranty figure shown here is WarrantyMargin with default formatting, and
                ' the total in this sentence adds WarrantyMargin to the VAT-inclusive base margin.
                CalculateExStockParagraphFourMargin = ExStockParagraph & vbCrLf & vbCrLf & "So the overall margin is the margin of the sale of the vehicle of " & FormatCurrency(BaseNetMarginWithVAT, 2, TriState.True, TriState.False, TriState.True) & " plus Cashbook items of " & FormatCurrency(CBMargins, 2, TriState.True, TriState.False, TriState.True) & " with a warranty margin of " & FormatCurrency(WarrantyMargin, -1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault) & " to give an overall margin of " & FormatCurrency(Math.Round(WarrantyMargin + CBMargins + BaseNetMarginWithVAT, 2), 2, TriState.True, TriState.False, TriState.True) & "."
                ' OverallMargin is computed from FinalWarrantyMargin rather than the
                ' WarrantyMargin in the sentence, and it has a full stop appended.
                OverallMargin = FormatCurrency(Math.Round(FinalWarrantyMargin + CBMargins + BaseNetMarginWithVAT, 2), 2, TriState.True, TriState.False, TriState.True) & "."
                Return CalculateExStockParagraphFourMargin

            ElseIf IsExported = Exported.NotExported And pxwarrantyRow.VAT = "No" Then

                ' Warranties marked "No" for VAT use the ex-VAT warranty margin from the
                ' conversion above, together with the VAT-inclusive base margin.
                CalculateExStockParagraphFourMargin = ExStockParagraph & vbCrLf & vbCrLf & "So the overall margin is the margin of the sale of the vehicle of " & FormatCurrency(BaseNetMarginWithVAT, 2, TriState.True, TriState.False, TriState.True) & " plus Cashbook items of " & FormatCurrency(CBMargins, 2, TriState.True, TriState.False, TriState.True) & " with a warranty margin of " & FormatCurrency(ExWarrantyMargin, 2, TriState.True, TriState.False, TriState.True) & " to give an overall margin of " & FormatCurrency(Math.Round(ExWarrantyMargin + CBMargins + BaseNetMarginWithVAT, 2), 2, TriState.True, TriState.False, TriState.True) & "."
                OverallMargin = FormatCurrency(Math.Round(ExWarrantyMargin + CBMargins + BaseNetMarginWithVAT, 2), 2, TriState.True, TriState.False, TriState.True)
                Return CalculateExStockParagraphFourMargin

            End If

        Else

            If IsExported = Exported.IsExport Then

                ' The first total uses BaseNetMarginNoVAT, while the effective margin on the next
                ' line starts from BaseNetMarginWithVAT.
                CalculateExStockParagraphFourMargin = ExStockParagraph & vbCrLf & vbCrLf & "So the overall margin is the margin of the sale of the vehicle of " & FormatCurrency(BaseNetMarginNoVAT, 2, TriState.True, TriState.False, TriState.True) & " plus Cashbook items of " & FormatCurrency(CBMargins, 2, TriState.True, TriState.False, TriState.True) & " with a warranty margin of " & FormatCurrency(ExWarrantyMarginNoVAT, 2, TriState.True, TriState.False, TriState.True) & " to give an overall margin of " & FormatCurrency(Math.Round(ExWarrantyMarginNoVAT + CBMargins + BaseNetMarginNoVAT, 2), 2, TriState.True, TriState.False, TriState.True) & "."
                ' Effective margin is the warranty margin plus CBMargins plus base margin, minus
                ' the part-exchange over-allowance. For example, 200 + (-50) + 1000 - 150 gives
                ' £1,000.00.
                CalculateExStockParagraphFourMargin &= vbCrLf & vbCrLf & "However, there is an over-allowance on the part-exchanged vehicle of " & FormatCurrency(OverAllowance, 2, TriState.True, TriState.False, TriState.True) & " which leaves an effective margin of " & FormatCurrency(Math.Round(ExWarrantyMarginNoVAT + CBMargins + BaseNetMarginWithVAT - OverAllowance, 2), 2, TriState.True, TriState.False, TriState.True) & "."

                OverallMargin = FormatCurrency(Math.Round(ExWarrantyMarginNoVAT + CBMargins + BaseNetMarginWithVAT - OverAllowance, 2), 2, TriState.True, TriState.False, TriState.True)
                Return CalculateExStockParagraphFourMargin

            ElseIf IsExported = Exported.NotExported And pxwarrantyRow.VAT = "Yes" Then

                CalculateExStockParagraphFourMargin = ExStockParagraph & vbCrLf & vbCrLf & "So the overall margin is the margin of the sale of the vehicle of " & FormatCurrency(BaseNetMarginWithVAT, 2, TriState.True, TriState.False, TriState.True) & " plus Cashbook items of " & FormatCurrency(CBMargins, 2, TriState.True, TriState.False, TriState.True) & " with a warranty margin of " & FormatCurrency(ExWarrantyMargin, 2, TriState.True, TriState.False, TriState.True) & " to give an overall margin of " & FormatCurrency(Math.Round(ExWarrantyMargin + CBMargins + BaseNetMarginWithVAT, 2), 2, TriState.True, TriState.False, TriState.True) & "."
                ' OverAllowance can still be 0 here because the branch was chosen from a different
                ' invoice. In that case no over-allowance sentence is added and OverallMargin
                ' keeps whatever value it had before.
                If OverAllowance <> 0 Then
                    CalculateExStockParagraphFourMargin &= vbCrLf & vbCrLf & "However, there is an over-allowance on the part-exchanged vehicle of " & FormatCurrency(OverAllowance, 2, TriState.True, TriState.False, TriState.True) & " which leaves an effective margin of " & FormatCurrency(Math.Round(ExWarrantyMargin + CBMargins + BaseNetMarginWithVAT - OverAllowance, 2), 2, TriState.True, TriState.False, TriState.True) & "."

                    OverallMargin = FormatCurrency(Math.Round(ExWarrantyMargin + CBMargins + BaseNetMarginWithVAT - OverAllowance, 2), 2, TriState.True, TriState.False, TriState.True)
                End If

                Return CalculateExStockParagraphFourMargin

            ElseIf IsExported = Exported.NotExported And pxwarrantyRow.VAT = "No" Then

                CalculateExStockParagraphFourMargin = ExStockParagraph & vbCrLf & vbCrLf & "So the overall margin is the margin of the sale of the vehicle of " & FormatCurrency(BaseNetMarginWithVAT, 2, TriState.True, TriState.False, TriState.True) & " plus Cashbook items of " & FormatCurrency(CBMargins, 2, TriState.True, TriState.False, TriState.True) & " with a warranty margin of " & FormatCurrency(ExWarrantyMargin, 2, TriState.True, TriState.False, TriState.True) & " to give an overall margin of " & FormatCurrency(Math.Round(ExWarrantyMargin + CBMargins + BaseNetMarginWithVAT, 2), 2, TriState.True, TriState.False, TriState.True) & "."
                CalculateExStockParagraphFourMargin &= vbCrLf & vbCrLf & "However, there is an over-allowance on the part-exchanged vehicle of " & FormatCurrency(OverAllowance, 2, TriState.True, TriState.False, TriState.True) & " which leaves an effective margin of " & FormatCurrency(Math.Round(ExWarrantyMargin + CBMargins + BaseNetMarginWithVAT - OverAllowance, 2), 2, TriState.True, TriState.False, TriState.True) & "."

                OverallMargin = FormatCurrency(Math.Round(ExWarrantyMargin + CBMargins + BaseNetMarginWithVAT - OverAllowance, 2), 2, TriState.True, TriState.False, TriState.True)
                Return CalculateExStockParagraphFourMargin

            End If
            ' Reached when the warranty VAT column holds something other than "Yes" or "No".
            Return ""
        End If
        Return ""
    End Function

    ''' <summary>
    ''' CanClose is set before Close so that it is already True when Close raises the form's closing
    ''' events.
    ''' </summary>
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        CanClose = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' Mirrors the hidden sale type text onto the radio buttons; any text other than "Trade" or
    ''' "Retail" leaves them unchanged.
    ''' </summary>
    Private Sub lblSaleType_TextChanged(sender As Object, e As EventArgs) Handles lblSaleType.TextChanged
        If lblSaleType.Text = "Trade" Then
            radbtnTrade.Checked = True
            radbtnRetail.Checked = False
        ElseIf lblSaleType.Text = "Retail" Then
            radbtnTrade.Checked = False
            radbtnRetail.Checked = True
        End If
    End Sub


    Private Sub lblSellingPrice_TextChanged(sender As Object, e As EventArgs) Handles lblSellingPrice.TextChanged
        ' Reformats numeric text as currency with 2 decimals; for example, "1234.5" becomes a
        ' grouped two-decimal amount. Non-numeric text is left as it is.
        If IsNumeric(lblSellingPrice.Text) And lblSellingPrice.Text <> "" Then lblSellingPrice.Text = FormatCurrency(lblSellingPrice.Text, 2, TriState.True, TriState.False, TriState.True)
    End Sub

    Private Sub lblVATQ_TextChanged(sender As Object, e As EventArgs) Handles lblVATQ.TextChanged
        ' The label holds Boolean text; only "True" and "False" change the caption shown to the
        ' user.
        If lblVATQ.Text = "True" Then
            lblVATQualifying.Text = "VAT Qualifying"
        ElseIf lblVATQ.Text = "False" Then
            lblVATQualifying.Text = "Sale Is zero rated For VAT"
        End If
    End Sub

    ''' <summary>
    ''' The group caption includes the stock number only when the label holds a number. Whatever the
    ''' text, every part-exchange input listed below is disabled, so those fields are display-only
    ''' here.
    ''' </summary>
    Private Sub lblPXVehicle_StockNumber_TextChanged(sender As Object, e As EventArgs)
        If IsNumeric(lblPXVehicle_StockNumber.Text) And lblPXVehicle_StockNumber.Text <> "" Then
            gboxPX.Text = "Part Exchange Vehicle Details For Stock Number " & lblPXVehicle_StockNumber.Text
        Else
            gboxPX.Text = "Part Exchange Vehicle Details (If applicable)"
        End If
        radbtnPXYesQalifying.Enabled = False
        radbtnPXNoQualifying.Enabled = False
        tbPXEngine.Enabled = False
        tbPXVIN.Enabled = False
        tbPXMake.Enabled = False
        tbPXModel.Enabled = False
        tbPXReg.Enabled = False
        tbPXMileage.Enabled = False
        tbPXPlate.Enabled = False
        ComboBoxPXColour.Enabled = False
        RichTextBoxPXPrivateComments.Enabled = False
        tbPXGears.Enabled = False
        tbPXFuel.Enabled = False
        tbPXDOR.Enabled = False
        tbPXSeats.Enabled = False
        tbPXDrs.Enabled = False
        tbPXEngcc.Enabled = False
    End Sub


    Private Sub lblPurchaserEmail_Click(sender As Object, e As EventArgs) Handles lblPurchaserEmail.Click
        Try
            If lblPurchaserEmail.Text <> String.Empty Then
                ' Opens the default mail client through the shell only after VerifyEmailAddress
                ' accepts the text; any failure to start it is swallowed by the empty Catch.
                If VerifyEmailAddress(lblPurchaserEmail.Text) Then Process.Start("mailto:" & lblPurchaserEmail.Text)
            End If
        Catch ex As Exception
            ''the process fails if the email does not exist.
        End Try
    End Sub

    ''' <summary>
    ''' Underline, red text and a hand cursor mark the label as clickable, but only when there is an
    ''' address.
    ''' </summary>
    Private Sub lblPurchaserEmail_MouseHover(sender As Object, e As EventArgs) Handles lblPurchaserEmail.MouseHover
        If lblPurchaserEmail.Text <> String.Empty Then

            lblPurchaserEmail.Font = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Underline, GraphicsUnit.Point, CType(0, Byte))
            lblPurchaserEmail.ForeColor = Color.Red
            lblPurchaserEmail.Cursor = Cursors.Hand
        End If
    End Sub

    Private Sub lblPurchaserEmail_MouseLeave(sender As Object, e As EventArgs) Handles lblPurchaserEmail.MouseLeave
        ' Restores the normal look unconditionally, even if the hover styling was never applied.
        lblPurchaserEmail.Font = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        lblPurchaserEmail.ForeColor = Color.Blue
        lblPurchaserEmail.Cursor = Cursors.Default
    End Sub


    Private Sub lblPurchaserWebSite_Click(sender As Object, e As EventArgs) Handles lblPurchaserWebSite.Click

        If lblPurchaserWebSite.Text <> String.Empty And (lblPurchaserWebSite.Text.StartsWith("www.") Or lblPurchaserWebSite.Text.StartsWith("http://www.") Or lblPurchaserWebSite.Text.StartsWith("https://www.")) Then
            Process.Start(lblPurchaserWebSite.Text)
        End If


    End Sub

    Private Sub lblPurchaserWebSite_MouseHover(sender As Object, e As EventArgs) Handles lblPurchaserWebSite.MouseHover
        If lblPurchaserWebSite.Text <> String.Empty Then
            lblPurchaserWebSite.Font = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Underline, GraphicsUnit.Point, CType(0, Byte))
            lblPurchaserWebSite.ForeColor = Color.Red
            lblPurchaserWebSite.Cursor = Cursors.Hand
        End If
    End Sub

    Private Sub lblPurchaserWebSite_MouseLeave(sender As Object, e As EventArgs) Handles lblPurchaserWebSite.MouseLeave
        lblPurchaserWebSite.Font = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        lblPurchaserWebSite.ForeColor = Color.Blue
        lblPurchaserWebSite.Cursor = Cursors.Default
    End Sub

    Private Sub lblDateOfReg_TextChanged(sender As Object, e As EventArgs) Handles lblDateOfReg.TextChanged
        Try
            Dim d As Date
            ' Text that is not a date is ignored, so the plate label keeps its previous value.
            If IsDate(lblDateOfReg.Text) Then
                d = CDate(lblDateOfReg.Text)
            Else
                Exit Sub
            End If

            lblPlate.Text = GetPlate(d)

        Catch ex As Exception
            ' The exception message is passed as the caption argument, so it appears in the box's
            ' title bar, and the error is logged as well.
            MessageBox.Show("", ex.Message, MessageBoxButtons.OK, MessageBoxIcon.Error)
            AddLogOnLine(ex.Message & "si2138 Version" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try
    End Sub

    Private Sub LinkLabelTax_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabelTax.LinkClicked
        Process.Start("https://www.gov.uk/calculate-vehicle-tax-rates")
    End Sub

    ''' <summary>
    ''' Replaces the priced entries shown while the list was open with plain type names, then
    ''' reselects the same index. If nothing was selected, the handler exits and the priced entries
    ''' stay in the list.
    ''' </summary>
    Private Sub combobxWarranty_DropDownClosed(sender As Object, e As EventArgs) Handles combobxWarranty.DropDownClosed
        Dim selectedindex As Integer = combobxWarranty.SelectedIndex
        If selectedindex < 0 Then Exit Sub
        combobxWarranty.Items.Clear()
        Dim i As Integer
        ' Counts come from WarrantiesSource while the text is read from ds.Warranty by position,
        ' so both must hold the same rows in the same order.
        For i = 0 To WarrantiesSource.Count - 1
            combobxWarranty.Items.Add(ds.Warranty.Rows(i).Item("WarrantyType").ToString)
        Next
        combobxWarranty.SelectedIndex = selectedindex
    End Sub

    ''' <summary>
    ''' Rebuilds the list as "type (dealer price)" and widens the drop-down so the longest entry
    ''' fits.
    ''' </summary>
    Private Sub combobxWarranty_DropDown(sender As Object, e As EventArgs) Handles combobxWarranty.DropDown
        ''used for long names to display entire name in combobox.
        combobxWarranty.Items.Clear()
        Dim i As Integer
        For i = 0 To WarrantiesSource.Count - 1
            combobxWarranty.Items.Add(ds.Warranty.Rows(i).Item("WarrantyType").ToString & " (" & FormatCurrency(ds.Warranty.Rows(i).Item("DealerPrice").ToString, 2, TriState.True, TriState.False, TriState.True) & ")")
        Next
        Dim maxWidth As Integer = combobxWarranty.DropDownWidth
        Dim g As Graphics = combobxWarranty.CreateGraphics()
        Dim itemFont As Font = combobxWarranty.Font
        ' Room for the scroll bar is added only when there are more items than MaxDropDownItems
        ' can show at once.
        Dim vertScrollBarWidth As Integer = If(combobxWarranty.Items.Count > combobxWarranty.MaxDropDownItems, _
            SystemInformation.VerticalScrollBarWidth, 0)

        Dim newWidth As Integer
        For Each s As String In combobxWarranty.Items
            newWidth = CInt(g.MeasureString(s, itemFont).Width) + vertScrollBarWidth
            ' The width only ever grows. For example, a current width of 120 and a widest entry
            ' measuring 180 with a 17-pixel scroll bar give 197.
            If maxWidth < newWidth Then
                maxWidth = newWidth
            End If
        Next
        combobxWarranty.DropDownWidth = maxWidth
        g.Dispose()
    End Sub

    Public Sub combobxWarranty_SelectedValueChanged(sender As Object, e As EventArgs) Handles combobxWarranty.SelectedValueChanged
        ' The no-warranty text is matched exactly as written here, including its capitalisation.
        If combobxWarranty.Text = String.Empty Then Exit Sub
        If combobxWarranty.Text = "No warranty implied Or given" Then
            lblWarrantyCharge.Text = "No warranty charge applies."
        Else

            Try
                Dim pxwarrantyRow As MTAv3DataSet.WarrantyRow = ds.Warranty.FindByWarrantyType(combobxWarranty.Text)
                If pxwarrantyRow Is Nothing Then
                    Exit Sub
                End If
                ' The charge label is updated only when the dealer price converts to numeric text.
                If IsNumeric(pxwarrantyRow.DealerPrice.ToString) And pxwarrantyRow.DealerPrice.ToString <> "" Then lblWarrantyCharge.Text = "Warranty charge  " & FormatCurrency(pxwarrantyRow.DealerPrice, 2, TriState.True, TriState.False, TriState.True)
                Dim i As Integer
                For i = 0 To WarrantiesSource.Count - 1
                    ' Compares the current text with each "type (price)" label built the same way
                    ' as in the DropDown handler, and on a match replaces it with the plain type
                    ' name.
                    If combobxWarranty.Text = ds.Warranty.Rows(i).Item("WarrantyType").ToString & " (" & FormatCurrency(ds.Warranty.Rows(i).Item("DealerPrice").ToString, 2, TriState.True, TriState.False, TriState.True) & ")" Then

                        combobxWarranty.Text = ds.Warranty.Rows(i).Item("WarrantyType").ToString
                        Exit For
                    End If
                Next
            Catch ex As Exception
                Exit Sub
            End Try

        End If

    End Sub

    Private Sub ComboBoxPXColour_Leave(sender As Object, e As EventArgs) Handles ComboBoxPXColour.Leave
        ' Strips leading and trailing spaces from the colour when the box loses focus.
        ComboBoxPXColour.Text = Trim(ComboBoxPXColour.Text)
    End Sub


    Private Sub txtbxLoanAmount_Leave(sender As Object, e As EventArgs) Handles tbLoanAmount.Leave
        tbLoanAmount.Text = SetCurrencyFormat(tbLoanAmount)
        ' After SetCurrencyFormat, a zero amount is shown as "None".
        If IsNumeric(tbLoanAmount.Text) And tbLoanAmount.Text <> "" Then
            If CDec(tbLoanAmount.Text) = 0 Then tbLoanAmount.Text = "None"
        End If
    End Sub

    Private Sub txtbxLoanAmount_Enter(sender As Object, e As EventArgs) Handles tbLoanAmount.Enter
        ' Shows an ungrouped two-decimal number for editing, so "1,250.5" becomes "1250.50".
        ' Non-numeric text such as "None" clears the box.
        If tbLoanAmount.Text <> String.Empty AndAlso IsNumeric(tbLoanAmount.Text) Then
            tbLoanAmount.Text = FormatNumber(tbLoanAmount.Text, 2, TriState.True, TriState.False, TriState.False)
        Else
            tbLoanAmount.Clear()
        End If
    End Sub

    Private Sub txtbxLoanAmount_TextChanged(sender As Object, e As EventArgs) Handles tbLoanAmount.TextChanged
        ' While the user is typing the text is left alone, so formatting happens only on
        ' programmatic changes or after the Leave handler runs.
        If Me.tbLoanAmount.Focused Then
            Return
        End If
        Try
            ' A zero currency amount, an empty box and "None" all display as "None".
            If tbLoanAmount.Text = CurrencySymbol & "0.00" Or tbLoanAmount.Text = "" Or tbLoanAmount.Text = "None" Then
                tbLoanAmount.Text = "None"
            Else
                ' CDec throws on text it cannot convert, which falls into the Catch below to show
                ' a message and log the error.
                tbLoanAmount.Text = FormatCurrency(CDec(tbLoanAmount.Text), 2, Microsoft.VisualBasic.TriState.True, Microsoft.VisualBasic.TriState.False, Microsoft.VisualBasic.TriState.True)
            End If

        Catch ex As Exception
            MessageBox.Show("There Is a problem with the figure entered for the loan amount.", "Please check loan amount Is correct.", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
            AddLogOnLine(ex.Message & " fmSI-1996 Version" & My.Application.Info.Version.ToString(), ex.ToString, LogCode.CodeError, 0)
        End Try
    End Sub

    Private Sub txtbxDepositPaid_Leave(sender As Object, e As EventArgs) Handles tbDepositPaid.Leave
        ' Same rule as the loan box: a zero amount is shown as "None".
        tbDepositPaid.Text = SetCurrencyFormat(tbDepositPaid)
        If IsNumeric(tbDepositPaid.Text) And tbDepositPaid.Text <> "" Then
            If CDec(tbDepositPaid.Text) = 0 Then tbDepositPaid.Text = "None"
        End If
    End Sub

    ''' <summary>
    ''' "None" is cleared for typing, an empty box gets "None", numeric text is ungrouped to two
    ''' decimals, and anything else becomes "None".
    ''' </summary>
    Private Sub txtbxDepositPaid_Enter(sender As Object, e As EventArgs) Handles tbDepositPaid.Enter
        If tbDepositPaid.Text = "None" Then
            Me.tbDepositPaid.Clear()
        ElseIf tbDepositPaid.Text = String.Empty Then
            tbDepositPaid.Text = "None"
        Else
            If IsNumeric(tbDepositPaid.Text) And tbDepositPaid.Text <> "" Then
                tbDepositPaid.Text = FormatNumber(tbDepositPaid.Text, 2, TriState.True, TriState.False, TriState.False)
            Else
                tbDepositPaid.Text = "None"
            End If
        End If
    End Sub

End Class
