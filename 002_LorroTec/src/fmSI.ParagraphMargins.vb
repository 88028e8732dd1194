Imports LorroTec.MTAv3DataSet


Partial Public Class fmSI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Paragraph one also stores BaseNetMarginNoVAT or BaseNetMarginWithVAT, and paragraph two
    ''' reads them, so this must run first for the same stock number. The SellingPrice parameter
    ''' hides the field of the same name, so the field is not updated here.
    ''' </summary>
    Public Function CalculateVATQualifyingExemptExStockParagraphOneMargin(ByVal SIfm As fmSI, ByVal ExstockNumber As Integer, ByVal BuyingPrice As Decimal, ByVal SellingPrice As Decimal) As String
        SI = m1.ds.SalesInvoice.FindByExStockNumber(ExstockNumber) 'This holds a single record from the filled SI table

        'the variables we want to set-up after we've got a valid (populated) SI record...
        '--------------------------------------------------------------------------------
        If SI Is Nothing Then
            Return ""
        Else
            ' Writing 0 into a null column changes the DataSet row itself, and an Unchanged row
            ' becomes Modified.
            If SI.IsVATRateNull = True Then
                SI.VATRate = 0
            End If
            PI = m1.ds.PurchaseInvoice.FindByStockNumber(ExstockNumber)
            If PI.IsVATRateNull = True Then
                PI.VATRate = 0
            End If

            Dim ParagraphText As String
            ' The branch is chosen from the two checkboxes, not from the stored row. A checkbox
            ' left Indeterminate matches none of the four tests and falls through to "Error".
            If CheckBoxVATQualifying.CheckState = CheckState.Checked And CheckBoxExported.CheckState = CheckState.Checked Then
                'VAT qualifies but it's sold as a VAT exclusions to VAT zero...................CheckBoxVATQualifying.Checked = True, CheckBoxExported.Checked = True
                If PI.VATQualifying = True Then
                    ' When PI.VATQualifying is False, VATPaidOnPurchase is not assigned here and
                    ' keeps whatever value the field already holds from an earlier call.
                    VATPaidOnPurchase = Math.Round(m1.GetVATAmountFromIncVATAmount(BuyingPrice, LorroTec.m1.GetVATRateFromCategory("Vehicle Purchases")), 2) 'This is the 1/6th of the buying price which has been paid in VAT as we are now claiming it back
                End If
                ' Worked example: BuyingPrice 6000.00 with VATPaidOnPurchase 1000.00 gives
                ' SIVExVAT 5000.00, and a SellingPrice of 7000.00 then gives ThisVATMargin
                ' 2000.00.
                SIVExVAT = Math.Round(BuyingPrice - VATPaidOnPurchase, 2) 'This then turns into a VAT Exempt price - which we label SIV price excluding VAT
                ThisVATMargin = Math.Round(SellingPrice - SIVExVAT, 2) 'This is then the margin we have identified
                'Where the margin is positive, the Seller gets it, where it is negative, the buyer pays it - it always remains negative for a seller
                ParagraphText = ("The base net margin figure for this VAT Qualifying vehicle is derived from the sale price of (" & FormatCurrency(SellingPrice, 2, TriState.True, TriState.False, TriState.True) & ") and the SIV value of (" & FormatCurrency(BuyingPrice, 2, TriState.True, TriState.False, TriState.True) & ").  Because this vehicle was purchased as a VAT qualifying vehicle, the VAT (" & GetVATRateFromCategory("Vehicle Purchases").ToString & "%) paid on the purchase (" & FormatCurrency(VATPaidOnPurchase, 2, TriState.True, TriState.False, TriState.True) & ") is claimed back, so the SIV, excluding VAT then becomes " & FormatCurrency(SIVExVAT, 2, TriState.True, TriState.False, TriState.True) & ".  Thus the margin on this VAT qualifying vehicle which is sold as VAT Zero Rated due to being exported, then becomes " & FormatCurrency(ThisVATMargin, 2, TriState.True, TriState.False, TriState.True) & " i.e., " & FormatCurrency(SellingPrice, 2, TriState.True, TriState.False, TriState.True) & " less " & FormatCurrency(SIVExVAT, 2, TriState.True, TriState.False, TriState.True) & " = " & FormatCurrency(SellingPrice - SIVExVAT, 2, TriState.True, TriState.False, TriState.True) & ".")
                BaseNetMarginNoVAT = SellingPrice - SIVExVAT
            ElseIf CheckBoxVATQualifying.CheckState = CheckState.Unchecked And CheckBoxExported.CheckState = CheckState.Checked Then
                'Not VAT qualifying but it's sold as a VAT exclusions to VAT zero...................CheckBoxVATQualifying.Checked = False, CheckBoxExported.Checked = True
                VATPaidOnPurchase = 0 'This is zero as we are NOT claiming the VAT paid on the purchase invoice back
                ' Math.Round with no digit count rounds to whole units using banker's rounding, so
                ' 1234.50 becomes 1234. The paragraph text below shows the unrounded SellingPrice
                ' - BuyingPrice instead.
                ThisVATMargin = Math.Round(SellingPrice - BuyingPrice) 'This is then the margin we have identified
                'Where the margin is positive, the Seller gets it, where it is negative, the buyer pays it - it always remains negative for a seller
                ParagraphText = ("The base net margin figure for this non-VAT qualifying vehicle is derived from the sale price (" & FormatCurrency(SellingPrice, 2, TriState.True, TriState.False, TriState.True) & ") less the SIV value (" & FormatCurrency(BuyingPrice, 2, TriState.True, TriState.False, TriState.True) & ") and because this is an exported VAT Margin vehicle, the base net margin is simply the difference between the buying price and the selling price (excluding VAT), i.e., " & FormatCurrency(SellingPrice - BuyingPrice, 2, TriState.True, TriState.False, TriState.True))
                BaseNetMarginNoVAT = SellingPrice - BuyingPrice
            ElseIf CheckBoxVATQualifying.CheckState = CheckState.Checked And CheckBoxExported.CheckState = CheckState.Unchecked Then
                'VAT qualifying but NOT sold as a VAT exclusions to VAT zero...................CheckBoxVATQualifying.Checked = True, CheckBoxExported.Checked = False
                VATPaidOnPurchase = Math.Round(m1.GetVATAmountFromIncVATAmount(BuyingPrice, VATRate), 2) 'This is the 1/6th of the buying price which has been paid in VAT as we are now claiming it back
                SIVExVAT = Math.Round(BuyingPrice - VATPaidOnPurchase, 2) 'This then turns into a VAT Exempt price - which we label SIV price excluding VAT
                ThisVATMargin = Math.Round(SellingPrice - SIVExVAT, 2) 'This is then the margin we have identified
                'Where the margin is positive, the Seller gets it, where it is negative, the buyer pays it - it always remains negative for a seller
                ParagraphText = ("The base net margin figure for this VAT qualifying vehicle is derived from the sale price (" & FormatCurrency(SellingPrice, 2, TriState.True, TriState.False, TriState.True) & ") and the SIV value (" & FormatCurrency(BuyingPrice, 2, TriState.True, TriState.False, TriState.True) & ").  Because this vehicle was purchased as a VAT qualifying vehicle, the VAT paid on the purchase (" & FormatCurrency(VATPaidOnPurchase, 2, TriState.True, TriState.False, TriState.True) & ") is claimed back, so the SIV, excluding VAT then becomes " & FormatCurrency(SIVExVAT, 2, TriState.True, TriState.False, TriState.True) & ".  Thus the margin on this VAT qualifying vehicle")
                BaseNetMarginWithVAT = SellingPrice - SIVExVAT
            ElseIf CheckBoxVATQualifying.CheckState = CheckState.Unchecked And CheckBoxExported.CheckState = CheckState.Unchecked Then
                'Not VAT qualifying and NOT sold as a VAT exclusions to VAT zero...................CheckBoxVATQualifying.Checked = False, CheckBoxExported.Checked = False
                VATPaidOnPurchase = 0 'This is the 1/6th of the buying price which we are NOT claiming back
                ' With VATPaidOnPurchase at zero, SIVExVAT equals BuyingPrice, so ThisVATMargin
                ' is the VAT within SellingPrice - BuyingPrice.
                SIVExVAT = Math.Round(BuyingPrice - VATPaidOnPurchase, 2) 'This then turns into a VAT Exempt price - which we label SIV price excluding VAT
                ThisVATMargin = Math.Round(m1.GetVATAmountFromIncVATAmount(SellingPrice - SIVExVAT, VATRate), 2) 'This is then the VAT on the margin we have identified
                'Where the margin is positive, the Seller gets it, where it is negative, the buyer pays it - it always remains negative for a seller
                ParagraphText = ("The base net margin figure for this VAT margin vehicle is derived from the sale price (" & FormatCurrency(SellingPrice, 2, TriState.True, TriState.False, TriState.True) & ") and the SIV value (" & FormatCurrency(BuyingPrice, 2, TriState.True, TriState.False, TriState.True) & ").  Because this is a VAT margin vehicle, the VAT on the margin (" & FormatCurrency(ThisVATMargin, 2, TriState.True, TriState.False, TriState.True) & ") reduces the margin by this amount.  Thus the margin on this VAT margin vehicle is " & FormatCurrency((SellingPrice - BuyingPrice - ThisVATMargin), 2, TriState.True, TriState.False, TriState.True) & ".")
                BaseNetMarginWithVAT = SellingPrice - BuyingPrice - ThisVATMargin
            Else
                'Houston, we have a problem
                ParagraphText = ("Error")
            End If
            Return ParagraphText
        End If

    End Function
    Public Function CalculateExStockParagraphTwoMargin(ByVal SIfm As fmSI, ByVal ExstockNumber As Integer, ByVal IsExported As Exported, ByVal BuyingPrice As Decimal, ByVal SellingPrice As Decimal) As String
        ' CBMargins is negated before it is added, so a positive cashbook total lowers the margin.
        ' For example, a base margin of 2000.00 with CBMargins 300.00 gives 1700.00.
        CBMargins = GetInvoiceExVATTotalForStockNumber(ExstockNumber)

        ' Exports report against BaseNetMarginNoVAT and all other sales against
        ' BaseNetMarginWithVAT, whichever paragraph one last assigned.
        If IsExported = Exported.IsExport Then
            If CBMargins > 0 Then
                Return (vbCrLf & vbCrLf & "Then any associated Cashbook items relating to stock number " & ExstockNumber.ToString & " which are listed below and total " & FormatCurrency(CBMargins, 2, TriState.True, TriState.False, TriState.True) & " (ex VAT) need to be taken into account and so the margin then becomes " & FormatCurrency(BaseNetMarginNoVAT, 2, TriState.True, TriState.False, TriState.True) & " plus the Cashbook items (listed below) which total " & FormatCurrency(CBMargins * -1, 2, TriState.True, TriState.False, TriState.True) & " to give a margin now, of " & FormatCurrency(BaseNetMarginNoVAT + (CBMargins * -1), 2, TriState.True, TriState.False, TriState.True) & ".")
            End If
            If CBMargins = 0 Then
                Return (vbCrLf & vbCrLf & "There are no associated Cashbook items relating to stock number " & ExstockNumber.ToString & ".")
            End If
            If CBMargins < 0 Then
                Return (vbCrLf & vbCrLf & "Then any associated Cashbook items relating to stock number " & ExstockNumber.ToString & " which are listed below And total " & FormatCurrency(CBMargins, 2, TriState.True, TriState.False, TriState.True) & " (ex VAT) need to be taken into account and so the margin then becomes " & FormatCurrency(BaseNetMarginNoVAT, 2, TriState.True, TriState.False, TriState.True) & " plus the Cashbook items (listed below) which total " & FormatCurrency(CBMargins * -1, 2, TriState.True, TriState.False, TriState.True) & " to give a margin now, of " & FormatCurrency(BaseNetMarginNoVAT + (CBMargins * -1), 2, TriState.True, TriState.False, TriState.True) & ".")
            End If
        Else

            If CBMargins > 0 Then
                Return (vbCrLf & vbCrLf & "Then any associated Cashbook items relating to stock number " & ExstockNumber.ToString & " which are listed below and total " & FormatCurrency(CBMargins, 2, TriState.True, TriState.False, TriState.True) & " (ex VAT) need to be taken into account and so the margin then becomes " & FormatCurrency(BaseNetMarginWithVAT, 2, TriState.True, TriState.False, TriState.True) & " plus the Cashbook items (listed below) which total " & FormatCurrency(CBMargins * -1, 2, TriState.True, TriState.False, TriState.True) & " to give a margin now, of " & FormatCurrency(BaseNetMarginWithVAT + (CBMargins * -1), 2, TriState.True, TriState.False, TriState.True) & ".")
            End If
            If CBMargins = 0 Then
                Return (vbCrLf & vbCrLf & "There are no associated Cashbook items relating to stock number " & ExstockNumber.ToString & ".")
            End If
            If CBMargins < 0 Then
                Return (vbCrLf & vbCrLf & "Then any associated Cashbook items relating to stock number " & ExstockNumber.ToString & " which are listed below And total " & FormatCurrency(CBMargins, 2, TriState.True, TriState.False, TriState.True) & " (ex VAT) need to be taken into account and so the margin then becomes " & FormatCurrency(BaseNetMarginWithVAT, 2, TriState.True, TriState.False, TriState.True) & " plus the Cashbook items (listed below) which total " & FormatCurrency(CBMargins * -1, 2, TriState.True, TriState.False, TriState.True) & " to give a margin now, of " & FormatCurrency(BaseNetMarginWithVAT + (CBMargins * -1), 2, TriState.True, TriState.False, TriState.True) & ".")
            End If
        End If
        ' A Decimal is always greater than, equal to or less than zero, so one of the three
        ' returns above is always taken in each branch.
        Return "Error"
    End Function
    Public Function CalculateExStockParagraphThreeMargin(ByVal SIfm As fmSI, ByVal Stocknumber As Integer, ByVal IsExported As Exported) As String
        Dim ThisSI As MTAv3DataSet.SalesInvoiceRow = m1.ds.SalesInvoice.FindByExStockNumber(Stocknumber)
        If ThisSI Is Nothing Then
            Return ""
        Else
            ' The warranty row is looked up by the type text stored on the sales invoice. A type
            ' with no matching row is reported as no warranty.
            Dim ThisWarranty As MTAv3DataSet.WarrantyRow = m1.ds.Warranty.FindByWarrantyType(ThisSI.Warranty_Type)
            Dim WarrantyMarginParagraphText As String
            If ThisWarranty Is Nothing Then
                WarrantyMarginParagraphText = vbCrLf & vbCrLf & "There is no warranty provided in this transaction."
                Return WarrantyMarginParagraphText
            End If

            Dim WarrantyBaseNetMarginWithoutVAT As Decimal

            If ThisSI.IsWarranty_TypeNull = True Then
                WarrantyMarginParagraphText = vbCrLf & vbCrLf & "There is no warranty provided in this transaction."
                Return WarrantyMarginParagraphText
            Else

                ' This is an exact, case-sensitive comparison with the stored type text.
                If ThisSI.Warranty_Type = "No warranty implied or given" Then
                    WarrantyMarginParagraphText = vbCrLf & vbCrLf & "There is no warranty provided in this transaction."
                    Return WarrantyMarginParagraphText
                End If

                If ThisSI.IsWarranty_DealerCostNull = True Then
                    WarrantyMarginParagraphText = vbCrLf & vbCrLf & "There is no warranty provided in this transaction."
                    Return WarrantyMarginParagraphText
                End If

            End If

            ' A dealer price never entered counts as 0, as CalculateExStockParagraphFourMargin takes it.
            If ThisSI.IsWarranty_DealerPriceNull Then ThisSI.Warranty_DealerPrice = 0
            WarrantyBaseNetMarginWithoutVAT = m1.GetExVATAmountFromIncVATAmount(ThisSI.Warranty_DealerPrice - ThisSI.Warranty_DealerCost, VATRate)

            If ThisWarranty.VAT = "Yes" Then

                ' These figures use a fixed 1/6 and 1.2 rather than VATRate, so they only match a
                ' 20% rate. Example: a cost of 600.00 gives 100.00 reclaimable and 500.00 net (600
                ' / 1.2 is also 500.00), and a price of 1200.00 gives 1000.00 net.
                WarrantyMarginParagraphText = vbCrLf & vbCrLf & "There is a warranty sale (" & ThisSI.Warranty_Type & ") which has a dealer cost including VAT of " _
                    & FormatCurrency(ThisSI.Warranty_DealerCost, 2, TriState.True, TriState.False, TriState.True) & " of which " _
                    & FormatCurrency(ThisSI.Warranty_DealerCost / 6, 2, TriState.True, TriState.False, TriState.True) & " may be reclaimed, giving a net Warranty dealer cost of " _
                    & FormatCurrency(ThisSI.Warranty_DealerCost - (ThisSI.Warranty_DealerCost / 6), 2, TriState.True, TriState.False, TriState.True) & vbCrLf & vbCrLf _
                    & "When the warranty is then sold for " & FormatCurrency(ThisSI.Warranty_DealerPrice, 2, TriState.True, TriState.False, TriState.True) _
                    & " including VAT, the net warranty price for the dealer is " _
                    & FormatCurrency(ThisSI.Warranty_DealerPrice / 1.2, 2, TriState.True, TriState.False, TriState.True) _
                    & ". So the overall warranty margin is net dealer warranty price (" _
                    & FormatCurrency(ThisSI.Warranty_DealerPrice / 1.2, 2, TriState.True, TriState.False, TriState.True) _
                    & ") less the net warranty dealer cost (" _
                    & FormatCurrency(ThisSI.Warranty_DealerCost / 1.2, 2, TriState.True, TriState.False, TriState.True) _
                    & ") which gives an overall profit margin for this warranty of " _
                    & FormatCurrency((ThisSI.Warranty_DealerPrice / 1.2) - (ThisSI.Warranty_DealerCost / 1.2), 2, TriState.True, TriState.False, TriState.True) & "."

                ' 1.2 is a Double literal, so the division is done in Double and converted back to
                ' Decimal on assignment. The example above gives a margin of 500.00.
                WarrantyMargin = ((ThisSI.Warranty_DealerPrice) / 1.2) - ((ThisSI.Warranty_DealerCost) / 1.2)
                ' Both branches copy the margin to m1.FinalWarrantyMargin. The no-warranty returns
                ' leave it unchanged.
                LorroTec.m1.FinalWarrantyMargin = WarrantyMargin
                Return WarrantyMarginParagraphText

            Else

                WarrantyMarginParagraphText = vbCrLf & vbCrLf & "There is a warranty sale with (" & ThisSI.Warranty_Type & ") which has a dealer cost of " _
                    & FormatCurrency(ThisSI.Warranty_DealerCost, 2, TriState.True, TriState.False, TriState.True) _
                    & " and a dealer selling price of " & FormatCurrency(ThisSI.Warranty_DealerPrice, 2, TriState.True, TriState.False, TriState.True) _
                    & ".  So the warranty margin (with no VAT on this warranty is " _
                    & FormatCurrency(ThisSI.Warranty_DealerPrice, 2, TriState.True, TriState.False, TriState.True) _
                    & " less " & FormatCurrency(ThisSI.Warranty_DealerCost, 2, TriState.True, TriState.False, TriState.True) _
                    & " = " & FormatCurrency(ThisSI.Warranty_DealerPrice - ThisSI.Warranty_DealerCost, 2, TriState.True, TriState.False, TriState.True) & "."

                ' For a warranty without VAT, the margin is the plain difference. For example, a
                ' price of 900.00 and a cost of 400.00 give 500.00.
                WarrantyMargin = ThisSI.Warranty_DealerPrice - ThisSI.Warranty_DealerCost
                LorroTec.m1.FinalWarrantyMargin = WarrantyMargin
                Return WarrantyMarginParagraphText

            End If

        End If

    End Function
End Class
