' Fills a purchase-invoice detail form from a typed PurchaseInvoice row, and removes stock
' vehicles together with their linked records. LoadPIState copies each column into fmPI, shows
' placeholders for nulls and locks the editable controls once the row is no longer in stock, then
' asks m1.GetFullMarginsForPI for the trade and RRP margins. When they are not stopped early,
' DeleteInStockVehicle and DeletePXInStockVehicle both finish by calling DeleteInvoicesOnPI and
' then DeletePIRecord, and DeletePIRecord ends with DeleteNIRow. The deletion methods share the ds
' dataset, the PISource binding source and the table adapters.
Imports LorroTec.m1
Imports System.Data.OleDb
Imports System.Security
Imports Newtonsoft.Json

Partial Public Class fm1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes into PIfm rather than returning a value, and also writes back to PI in a few places:
    ''' a null GBtoNI or PXForVehicleStockNumber becomes 0, a null Imported becomes False, and a
    ''' future MOT date is stored as its date part. ViewSoldPIState can only enable btnRaiseSI;
    ''' passing False leaves that button as the form already had it.
    ''' </summary>
    Public Sub LoadPIState(PI As MTAv3DataSet.PurchaseInvoiceRow, PIfm As fmPI, ViewSoldPIState As Boolean)

        ' InStockBln is True when PI.InStock is False, that is, when the vehicle has left stock;
        ' each "If InStockBln" below then disables the matching control, so the form becomes read
        ' only. An in-stock row (InStock True) gives False, and those same controls are enabled.
        Dim InStockBln As Boolean
        If PI.InStock = False Then
            InStockBln = True
        Else
            InStockBln = False
        End If

        PIfm.Text = "Purchase Invoice Details : Stock number " & PI.StockNumber.ToString

        With PIfm

            ' btnGetDataCheck, btnOptions and the two sold labels follow the same flag: for a row
            ' with InStock False the buttons are disabled and lblSold1 and lblSold2 are shown.
            If InStockBln Then .btnGetDataCheck.Enabled = False Else .btnGetDataCheck.Enabled = True

            If InStockBln Then
                .btnOptions.Enabled = False
                .lblSold1.Show()
                .lblSold2.Show()
            Else
                .btnOptions.Enabled = True
                .lblSold1.Hide()
                .lblSold2.Hide()
            End If

            ' The imported-button colouring only runs for NI dealers. A null GBtoNI is first
            ' written back as 0 so the comparison never reads a null column, and only the value 1
            ' turns the button font red.
            If mysettings.NIDealer = True Then
                If PI.IsGBtoNINull Then PI.GBtoNI = 0
                If PI.GBtoNI = 1 Then
                    .ChangeButtonFontToRed(.btnImported, PI.StockNumber)
                Else : .ChangeButtonFontToNormal(.btnImported, PI.StockNumber)
                End If
            End If

            ' tbStockNumber.Text is what the margin calls at the end of this method pass to
            ' GetFullMarginsForPI, so it is filled before them and is never editable, whatever the
            ' stock state.
            .tbStockNumber.Text = PI.StockNumber.ToString
            .tbStockNumber.Enabled = False
            .tbStockNumber.BackColor = System.Drawing.SystemColors.Control

            ' A null or non-positive over-allowance keeps both labels hidden, and only a value
            ' above zero shows them. The value is shown with two decimals, grouped digits and no
            ' parentheses for negatives, so 1250 becomes 1,250.00 with the culture's currency
            ' symbol.
            If PI.IsOverAllowanceNull Then
                .lblOverAllowance.Text = FormatCurrency(0, 2, TriState.True, TriState.False, TriState.True)
                .lblOverAllowance.Hide()
                .lblOverAllowanceLabel.Hide()
            Else
                .lblOverAllowance.Text = FormatCurrency(PI.OverAllowance, 2, TriState.True, TriState.False, TriState.True)
                If PI.OverAllowance > 0 Then
                    .lblOverAllowance.Show()
                    .lblOverAllowanceLabel.Show()
                Else
                    .lblOverAllowance.Hide()
                    .lblOverAllowanceLabel.Hide()
                End If
            End If

            ' A null purchase date falls back to today, so the picker always holds a valid value.
            If PI.IsDateOfPurchaseNull Then
                .dtpkrDateOfPurchase.Value = Today.Date
            Else
                .dtpkrDateOfPurchase.Value = PI.DateOfPurchase.Date
            End If
            If InStockBln Then .dtpkrDateOfPurchase.Enabled = False Else .dtpkrDateOfPurchase.Enabled = True

            ' A value of 0 means no part-exchange link. DeleteInStockVehicle and
            ' DeletePXInStockVehicle only act on a link when this column is above 0.
            If PI.IsPXForVehicleStockNumberNull Then PI.PXForVehicleStockNumber = 0
            If PI.PXForVehicleStockNumber = 0 Then .lblPXStockNo.Text = "N/A" Else .lblPXStockNo.Text = PI.PXForVehicleStockNumber.ToString 'Changed on 19 Jan 2022 to null set to zero

            ' The registration-date cover box starts hidden and is shown again only in the DOR
            ' block below, when a first-registration date exists.
            .tbRegDateCover.Hide()

            If PI.IsSIVNull Then
                .tbSIV.Text = "Not entered   "
            Else : .tbSIV.Text = FormatCurrency(PI.SIV, 2, TriState.True, TriState.False, TriState.True)
            End If
            If InStockBln Then .tbSIV.Enabled = False Else .tbSIV.Enabled = True

            ' Trade price and RRP treat null and 0 alike and show "Not entered", with the trailing
            ' spaces as part of the text. That text is not numeric, so the margin code at the end
            ' shows "No margin available." instead of calling GetFullMarginsForPI.
            If PI.IsTradePriceNull Then
                .tbTradePrice.Text = "Not entered   "
            Else
                If PI.TradePrice = 0 Then
                    .tbTradePrice.Text = "Not entered   "
                Else
                    .tbTradePrice.Text = FormatCurrency(PI.TradePrice, 2, TriState.True, TriState.False, TriState.True)
                End If
            End If
            If InStockBln Then .tbTradePrice.Enabled = False Else .tbTradePrice.Enabled = True

            If PI.IsPriceNull Then
                .tbRRP.Text = "Not entered   "
            Else
                If PI.Price = 0 Then
                    .tbRRP.Text = "Not entered   "
                Else
                    .tbRRP.Text = FormatCurrency(PI.Price, 2, TriState.True, TriState.False, TriState.True)
                End If
            End If
            If InStockBln Then .tbRRP.Enabled = False Else .tbRRP.Enabled = True

            If PI.IsStaffPurchaserNameNull Then
                .tbStaffName.Clear()
            Else : .tbStaffName.Text = PI.StaffPurchaserName
            End If
            If InStockBln Then .tbStaffName.Enabled = False Else .tbStaffName.Enabled = True

            If PI.IsRegNull Then .tbRegistration.Clear() Else .tbRegistration.Text = PI.Reg
            If InStockBln Then .tbRegistration.Enabled = False Else .tbRegistration.Enabled = True

            ' Mileage has three cases: null leaves the box empty, 0 shows "N/A", and any other
            ' value is grouped with no decimals, so 45210 becomes 45,210 under a comma-grouping
            ' culture.
            If PI.IsMileageNull Then
                .tbMileage.Clear()
            ElseIf PI.Mileage = 0 Then
                .tbMileage.Text = "N/A"
            Else
                .tbMileage.Text = FormatNumber(PI.Mileage, 0, TriState.True, TriState.False, TriState.True)
            End If
            If InStockBln Then .tbMileage.Enabled = False Else .tbMileage.Enabled = True

            ' Each vehicle-detail field from here on pairs a text control with a "looked up"
            ' checkbox driven by the matching ...B boolean column. A null chassis number shows
            ' "N/A" and unchecks cbVINlookedup.
            If PI.IsChassisNumberNull Then
                .tbChassisNo.Text = "N/A"
                .cbVINlookedup.CheckState = CheckState.Unchecked
            Else
                .tbChassisNo.Text = PI.ChassisNumber
                If PI.IsCHASSISNUMBERBNull Then
                    .cbVINlookedup.CheckState = CheckState.Unchecked
                Else
                    If PI.CHASSISNUMBERB = True Then
                        .cbVINlookedup.CheckState = CheckState.Checked
                    Else : .cbVINlookedup.CheckState = CheckState.Unchecked
                    End If
                End If
            End If
            If InStockBln Then
                .tbChassisNo.Enabled = False
                .cbVINlookedup.Enabled = False
            Else
                .tbChassisNo.Enabled = True
                .cbVINlookedup.Enabled = True
            End If

            ' The two radio buttons are both set explicitly each time, and a null VATQualifying is
            ' treated the same as False, with No selected.
            If PI.IsVATQualifyingNull Then
                .radbtnNo.Checked = True
                .radbtnYes.Checked = False
            Else
                If PI.VATQualifying = True Then
                    .radbtnNo.Checked = False
                    .radbtnYes.Checked = True
                Else
                    .radbtnNo.Checked = True
                    .radbtnYes.Checked = False
                End If
            End If
            If InStockBln Then
                .radbtnNo.Enabled = False
                .radbtnYes.Enabled = False
            Else
                .radbtnNo.Enabled = True
                .radbtnYes.Enabled = True
            End If

            ' The VAT rate label is display only and is not locked with the other controls; a rate
            ' of 20 gives "VAT rate: 20.00%".
            If PI.IsVATRateNull Then
                .lblPIVATRate.Text = "VAT rate: 0.00%"
            Else
                .lblPIVATRate.Text = "VAT rate: " & FormatNumber(PI.VATRate, 2, TriState.True, TriState.False, TriState.True) & "%"
            End If


            ' Make is the only field here whose look-up flag also recolours its text box:
            ' LemonChiffon when MAKEB is True, white when MAKEB is False or null.
            If PI.IsMakeNull Then .tbMake.Text = "" Else .tbMake.Text = PI.Make
            If PI.IsMAKEBNull Then
                .cbMakeLookedUp.CheckState = CheckState.Unchecked
                .tbMake.BackColor = Color.White
            Else
                If PI.MAKEB = True Then
                    .cbMakeLookedUp.CheckState = CheckState.Checked
                    .tbMake.BackColor = Color.LemonChiffon
                Else
                    .cbMakeLookedUp.CheckState = CheckState.Unchecked
                    .tbMake.BackColor = Color.White
                End If
            End If
            If InStockBln Then
                .tbMake.Enabled = False
                .cbMakeLookedUp.Enabled = False
            Else
                .tbMake.Enabled = True
                .cbMakeLookedUp.Enabled = True
            End If

            ' Engine size, doors, engine number, gears, colour, seats and fuel follow the same
            ' pattern. A placeholder such as "N/A" or "?" stands in for a null value, and each
            ' checkbox reflects its ...B column.
            If PI.IsCCNull Then
                .tbEngcc.Text = "N/A"
                .cbCCLookedUp.CheckState = CheckState.Unchecked
            Else
                .tbEngcc.Text = PI.CC
                If PI.CCB = True Then
                    .cbCCLookedUp.CheckState = CheckState.Checked
                Else : .cbCCLookedUp.CheckState = CheckState.Unchecked
                End If
            End If
            If InStockBln Then
                .tbEngcc.Enabled = False
                .cbCCLookedUp.Enabled = False
            Else
                .tbEngcc.Enabled = True
                .cbCCLookedUp.Enabled = True
            End If

            If PI.IsDOOR_COUNTNull Then
                .tbDrs.Text = "?"
                .cbDoorsLookedUp.CheckState = CheckState.Unchecked
            Else
                .tbDrs.Text = PI.DOOR_COUNT
                If PI.DOOR_COUNTB = True Then
                    .cbDoorsLookedUp.CheckState = CheckState.Checked
                Else : .cbDoorsLookedUp.CheckState = CheckState.Unchecked
                End If
            End If
            If InStockBln Then
                .tbDrs.Enabled = False
                .cbDoorsLookedUp.Enabled = False
            Else
                .tbDrs.Enabled = True
                .cbDoorsLookedUp.Enabled = True
            End If

            If PI.IsEngineNumberNull Then
                .tbEngineNo.Text = "N/A"
            Else
                .tbEngineNo.Text = PI.EngineNumber
                If PI.ENGINENUMBERB = True Then
                    .cbEngineNoLookedUp.CheckState = CheckState.Checked
                Else : .cbEngineNoLookedUp.CheckState = CheckState.Unchecked
                End If
            End If
            If InStockBln Then
                .tbEngineNo.Enabled = False
                .cbEngineNoLookedUp.Enabled = False
            Else
                .tbEngineNo.Enabled = True
                .cbEngineNoLookedUp.Enabled = True
            End If

            If PI.IsFORWARD_GEARS_COUNTNull Then
                .tbGears.Text = "N/A"
                .cbForwardGearsCountLookedUp.CheckState = CheckState.Unchecked
            Else
                .tbGears.Text = PI.FORWARD_GEARS_COUNT
                If PI.FORWARD_GEARS_COUNTB = True Then
                    .cbForwardGearsCountLookedUp.CheckState = CheckState.Checked
                Else : .cbForwardGearsCountLookedUp.CheckState = CheckState.Unchecked
                End If
            End If
            If InStockBln Then
                .tbGears.Enabled = False
                .cbForwardGearsCountLookedUp.Enabled = False
            Else
                .tbGears.Enabled = True
                .cbForwardGearsCountLookedUp.Enabled = True
            End If

            If PI.IsColourNull Then
                .cboxColour.Text = "N/A"
                .cbColourLookedUp.CheckState = CheckState.Unchecked
            Else
                .cboxColour.Text = PI.Colour
                If PI.COLOURB = True Then
                    .cbColourLookedUp.CheckState = CheckState.Checked
                Else
                    .cbColourLookedUp.CheckState = CheckState.Unchecked
                End If
            End If
            If InStockBln Then
                .cboxColour.Enabled = False
                .cbColourLookedUp.Enabled = False
            Else
                .cboxColour.Enabled = True
                .cbColourLookedUp.Enabled = True
            End If


            If PI.IsModelNull Then .tbModel.Text = "" Else .tbModel.Text = PI.Model
            If PI.IsMODELBNull Then
                .tbModel.Text = "N/A"
                .cbModelLookedUp.CheckState = CheckState.Unchecked
            Else
                .tbModel.Text = PI.Model
                If PI.MODELB = True Then
                    .cbModelLookedUp.CheckState = CheckState.Checked
                Else : .cbModelLookedUp.CheckState = CheckState.Unchecked
                End If
            End If
            If InStockBln Then
                .tbModel.Enabled = False
                .cbModelLookedUp.Enabled = False
            Else
                .tbModel.Enabled = True
                .cbModelLookedUp.Enabled = True
            End If


            If PI.IsSEATSNull Then
                .tbSeats.Text = "?"
                .cbSeatsLookedUp.CheckState = CheckState.Unchecked
            Else
                .tbSeats.Text = PI.SEATS
                If PI.SEATSB = True Then
                    .cbSeatsLookedUp.CheckState = CheckState.Checked
                Else : .cbSeatsLookedUp.CheckState = CheckState.Unchecked
                End If
            End If
            If InStockBln Then
                .tbSeats.Enabled = False
                .cbSeatsLookedUp.Enabled = False
            Else
                .tbSeats.Enabled = True
                .cbSeatsLookedUp.Enabled = True
            End If

            If PI.IsFUELNull Then
                .tbFuel.Text = "N/A"
                .cbFuelLookedUp.CheckState = CheckState.Unchecked
            Else
                .tbFuel.Text = PI.FUEL
                If PI.FUELB = True Then
                    .cbFuelLookedUp.CheckState = CheckState.Checked
                Else : .cbFuelLookedUp.CheckState = CheckState.Unchecked
                End If
            End If
            If InStockBln Then
                .tbFuel.Enabled = False
                .cbFuelLookedUp.Enabled = False
            Else
                .tbFuel.Enabled = True
                .cbFuelLookedUp.Enabled = True
            End If

            ' With no first-registration date, the editable picker is shown and set to today. With
            ' a date, the picker is hidden and the cover box shows that date in long format
            ' instead.
            If PI.IsDORNull Then
                .dtpkrDateReg.Value = Today.Date
                .dtpkrDateReg.Show()
                .tbRegDateCover.Text = ""
                .tbRegDateCover.Hide()
            Else
                .dtpkrDateReg.Value = PI.DOR.Date
                .tbRegDateCover.Text = FormatDateTime(PI.DOR, DateFormat.LongDate)
                .dtpkrDateReg.Format = DateTimePickerFormat.Long
                .dtpkrDateReg.Hide()
                If .cbFirstRegLookedUp.Checked Then
                    .tbRegDateCover.BackColor = Color.LemonChiffon
                Else : .tbRegDateCover.BackColor = Color.White
                End If
                .tbRegDateCover.Show()
            End If
            ' This block runs after both branches above, so DORB decides the final cover-box
            ' colour and the look-up checkbox, whatever the branch set.
            If PI.DORB = True Then
                .cbFirstRegLookedUp.CheckState = CheckState.Checked
                .tbRegDateCover.BackColor = Color.LemonChiffon
            Else
                .cbFirstRegLookedUp.CheckState = CheckState.Unchecked
                .tbRegDateCover.BackColor = Color.White
            End If
            ' Both the picker and its cover box are locked or unlocked together, because either
            ' one can be the visible control.
            If InStockBln Then
                .dtpkrDateReg.Enabled = False
                .tbRegDateCover.Enabled = False
            Else
                .dtpkrDateReg.Enabled = True
                .tbRegDateCover.Enabled = True
            End If

            If PI.IsPublic_CommentsNull Then
                .rtbInvoiceComments.Clear()
            Else : .rtbInvoiceComments.Text = PI.Public_Comments
            End If
            If InStockBln Then
                .rtbInvoiceComments.Enabled = False
            Else : .rtbInvoiceComments.Enabled = True
            End If

            If PI.IsPrivate_CommentsNull Then
                .rtbPrivateComments.Clear()
            Else
                .rtbPrivateComments.Text = PI.Private_Comments
            End If
            If InStockBln Then
                .rtbPrivateComments.Enabled = False
            Else
                .rtbPrivateComments.Enabled = True
            End If


            ' The fetched-details box turns LemonChiffon only when ADDITIONAL_DETAILS holds text;
            ' a null or empty value gives the neutral ButtonFace colour. tbPlate is recoloured
            ' only when the column is not null.
            If PI.IsADDITIONAL_DETAILSNull Then
                .RichTextBoxFetched.Clear()
                .RichTextBoxFetched.BackColor = SystemColors.ButtonFace
            Else
                .RichTextBoxFetched.Text = PI.ADDITIONAL_DETAILS
                If PI.ADDITIONAL_DETAILS = "" Then
                    PIfm.RichTextBoxFetched.BackColor = SystemColors.ButtonFace
                    PIfm.tbPlate.BackColor = SystemColors.ButtonFace
                Else
                    PIfm.RichTextBoxFetched.BackColor = Color.LemonChiffon
                    PIfm.tbPlate.BackColor = Color.LemonChiffon
                End If
            End If
            If InStockBln Then
                .RichTextBoxFetched.Enabled = False
            Else : .RichTextBoxFetched.Enabled = True
            End If

            ' Supplier details are plain labels: each null becomes an empty string, and none of
            ' them depends on the stock state.
            If PI.IsSupplier_NameNull Then
                .lblSupplierContact.Text = ""
            Else
                .lblSupplierContact.Text = PI.Supplier_Name
            End If

            If PI.IsSupplier_CompanyNameNull Then
                .lblSupplierCompany.Text = ""
            Else
                PIfm.lblSupplierCompany.Text = PI.Supplier_CompanyName
            End If

            If PI.IsSupplierAddressNull Then
                .lblSupplierAddress.Text = ""
            Else
                .lblSupplierAddress.Text = PI.SupplierAddress
            End If

            If PI.IsSupplier_TelephoneNull Then
                .lblSupplierTel.Text = ""
            Else
                .lblSupplierTel.Text = PI.Supplier_Telephone
            End If


            If PI.IsSupplier_FaxNull Then
                .lblSupplierFax.Text = ""
            Else
                .lblSupplierFax.Text = PI.Supplier_Fax
            End If


            If PI.IsSupplier_MobileNull Then
                .lblSupplierMobile.Text = ""
            Else
                .lblSupplierMobile.Text = PI.Supplier_Mobile
            End If

            If PI.IsSupplier_EmailNull Then
                .lblSupplierEmailAddress.Text = ""
            Else
                .lblSupplierEmailAddress.Text = PI.Supplier_Email
            End If

            If PI.IsSupplier_URLNull Then
                .lblSupplierURL.Text = ""
            Else
                .lblSupplierURL.Text = PI.Supplier_URL
            End If

            If PI.IsSupplierVATRegNull Then
                .lblSupplierVATreg.Text = ""
            Else
                .lblSupplierVATreg.Text = PI.SupplierVATReg
            End If

            ' The button caption carries the stock number, so stock number 1234 gives "Enter
            ' Invoice for Stk No. 1234".
            .btnEnterTransaction.Text = "Enter Invoice for Stk No. " & PI.StockNumber.ToString


            ' Only an MOT expiry strictly after today shows the MOT controls and ticks chboxMOT.
            ' An expiry of today or earlier is handled like a missing one, except that the picker
            ' is reset to today.
            If PI.IsMOTExpiryDateNull Then
                .ShowMOTControls(False)
                .chboxMOT.CheckState = CheckState.Unchecked
            Else

                Dim motdate As Date = PI.MOTExpiryDate

                If motdate > Today.Date Then
                    .ShowMOTControls(True)
                    .chboxMOT.CheckState = CheckState.Checked
                    .DateTimePickerMOT.Value = motdate.Date
                    ' Writes the date part back to the row, which drops any time component from
                    ' the stored value.
                    PI.MOTExpiryDate = motdate.Date
                Else : .DateTimePickerMOT.Value = Today.Date
                    .ShowMOTControls(False)
                    .chboxMOT.CheckState = CheckState.Unchecked
                End If

            End If
            If InStockBln Then
                .DateTimePickerMOT.Enabled = False
                .chboxMOT.Enabled = False
            Else : .DateTimePickerMOT.Enabled = True
                .chboxMOT.Enabled = True
            End If

            ' The read-only prefix is added to the caption only for rows that have left stock;
            ' in-stock rows keep the caption set at the start of this method.
            If InStockBln Then
                .Text = "READ ONLY (delete sales invoice to make changes to purchase invoice) : " & Me.Text
            Else

            End If

            'MARGIN

            'added this margin calculation 5/12/2022, as before this point, margins only appear after entering data into the fields.

            Try
                ' A margin is requested only when the displayed trade-price text parses as a
                ' number. The "Not entered" text skips the call and shows "No margin available."
                ' instead.
                If IsNumeric(PIfm.tbTradePrice.Text) Then


                    If CDec(PIfm.tbTradePrice.Text) = 0 Then
                        PIfm.lblTradeMargin.Text = "No margin available."
                    End If


                    ' Passing True fills the trade margin label, and the same call with False below
                    ' fills the RRP margin. Errors are only logged, which leaves the label as it
                    ' was.
                    Dim tradeMargin As Decimal = m1.GetFullMarginsForPI(PIfm.tbStockNumber.Text, True)
                    ' The margin is formatted like the prices above, with two decimals and grouped
                    ' digits.
                    PIfm.lblTradeMargin.Text = FormatCurrency(tradeMargin, 2, TriState.True, TriState.False, TriState.True)
                Else
                    PIfm.lblTradeMargin.Text = "No margin available."
                    Exit Try
                End If
            Catch ex As Exception
                ' Any exception in this block, including one from GetFullMarginsForPI, is logged
                ' and leaves lblTradeMargin with the text it already held. The method then goes on
                ' to the RRP margin.
                m1.AddLogOnLine(ex.Message & "LoadPIState-3667 Version:" & My.Application.Info.Version.ToString, ex.ToString, m1.LogCode.CodeError, 0)
            End Try

            ' The RRP margin follows the same flow, but the Try only guards the zero test. The
            ' GetFullMarginsForPI call below runs outside it, so an exception from that call
            ' leaves LoadPIState.
            If IsNumeric(PIfm.tbRRP.Text) Then
                Try
                    If CDec(PIfm.tbRRP.Text) = 0 Then PIfm.lblRRPMargin.Text = "No margin available."
                Catch ex As Exception
                    PIfm.lblRRPMargin.Text = "No margin available."
                    m1.AddLogOnLine(ex.Message & "LoadPIState-3677 Version:" & My.Application.Info.Version.ToString, ex.ToString, m1.LogCode.CodeError, 0)
                End Try
                Dim rrpMargin As Decimal = m1.GetFullMarginsForPI(PIfm.tbStockNumber.Text, False)
                PIfm.lblRRPMargin.Text = FormatCurrency(rrpMargin, 2, TriState.True, TriState.False, TriState.True)
            Else
                PIfm.lblRRPMargin.Text = "No margin available."
            End If
            ' A null Imported column is written back as False on the row itself.
            If PI.IsImportedNull Then
                PI.Imported = False
            End If


            If ViewSoldPIState = True Then
                PIfm.btnRaiseSI.Enabled = True
            End If


            ' btnPrintSORAgreement is disabled and hidden on every call, whatever the row holds.
            .btnPrintSORAgreement.Enabled = False
            .btnPrintSORAgreement.Hide()

        End With

    End Sub

    ''' <summary>
    ''' Deletes a purchase invoice with its NI dealer row and linked invoices after the user
    ''' confirms. It returns at once unless btnHeaderInStock has a Teal back colour. It also returns
    ''' when tbStockNumber, either date picker, combCategory, tbContact or tbReference has focus.
    ''' </summary>
    Public Sub DeleteInStockVehicle(StockNumber As Integer) '10th December 2021
        'Changed 10 Jan 2022 to include all tranaction types

        If btnHeaderInStock.BackColor <> Color.Teal Then
            Exit Sub
        End If


        If tbStockNumber.Focused = True Or DtTmPkrFrom.Focused = True Or DtTmPkrTo.Focused = True Or combCategory.Focused = True Or tbContact.Focused = True Or tbReference.Focused = True Then
            Exit Sub
        End If

        ' Answering No ends the method before any record is touched.
        If MessageBox.Show("You are about to delete a Purchase Invoice, together with associated Cashbook items." & vbCrLf & vbCrLf & "Do you want to continue and delete this record?", "Confirmation required to continue.", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
            Exit Sub
        End If

        'On November 9, 2022 I reversed this order and moved the next lines to be before "delete purchase invoice"
        Dim niRow As MTAv3DataSet.NIDealerRow = ds.NIDealer.FindByStockNumber(StockNumber)
        ' The NI dealer row is removed before any invoice. A stock number with no NI row skips
        ' this step, and any exception raised while deleting or saving it is discarded, so the
        ' rest of the deletion still runs.
        If niRow Is Nothing Then
        Else
            Try
                niRow.Delete()
                NIDealerTableAdapter.Update(niRow)
            Catch ex As Exception
            End Try
        End If


        Dim purchaseRow As MTAv3DataSet.PurchaseInvoiceRow = Nothing
        Try

            ' FindByStockNumber looks the row up by the table's primary key. If there is no row,
            ' the method returns and the invoices are not touched.
            purchaseRow = ds.PurchaseInvoice.FindByStockNumber(StockNumber)

            If purchaseRow Is Nothing Then Exit Sub

            If purchaseRow.IsPXForVehicleStockNumberNull Then
            Else
                ' A positive PXForVehicleStockNumber links this vehicle to another stock number,
                ' and the user gets a second Yes/No. No ends the method there, but the NI dealer
                ' row removed above stays removed.
                If purchaseRow.PXForVehicleStockNumber > 0 Then


                    If MessageBox.Show("For your information, this stock number " & StockNumber.ToString & " was taken in part exchange for " & purchaseRow.PXForVehicleStockNumber.ToString & "." & vbCrLf & vbCrLf & "Continuing to delete stock number " & StockNumber.ToString & " will result in stock number " & purchaseRow.PXForVehicleStockNumber.ToString & " being deleted as well." & vbCrLf & vbCrLf & "OK to go ahead and delete these records?", "For your information...", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.No Then
                        Exit Sub
                    Else
                        Try
                            ' The linked stock number is passed to DeleteExStockVehicle. If that
                            ' fails, the error goes to ErrorDetectedRestartMTA with norestart, and
                            ' this stock number is still deleted afterwards.
                            DeleteExStockVehicle(purchaseRow.PXForVehicleStockNumber)
                        Catch ex As Exception
                            ErrorDetectedRestartMTA(ex.Message & " fm1-3796 + Version:" & My.Application.Info.Version.ToString & vbCrLf & ex.ToString, m1.forceRestart.norestart)
                        End Try

                    End If

                End If
            End If
        Catch ex As Exception

            ' An error in the lookup or the prompt is shown and logged. Execution then falls
            ' through to the deletion calls below.
            MessageBox.Show(ex.Message, "Error fm1-1415", MessageBoxButtons.OK, MessageBoxIcon.Error)
            AddLogOnLine(ex.Message & " fm1-1937 Version:" & My.Application.Info.Version.ToString, ex.ToString, m1.LogCode.CodeError, 0)
        End Try

        ' Invoices linked to the stock number are removed before the purchase-invoice row itself.
        Me.Cursor = Cursors.WaitCursor
        DeleteInvoicesOnPI(StockNumber)
        DeletePIRecord(StockNumber)

    End Sub

    ''' <summary>
    ''' Runs the same removal sequence as DeleteInStockVehicle, but without the btnHeaderInStock
    ''' test or any Yes/No prompt. Once it is called, only the focus guard or a missing row can stop
    ''' it.
    ''' </summary>
    Private Sub DeletePXInStockVehicle(StockNumber As Integer)
        'CHANGE 7 Jan 2022 to remove form not message

        If tbStockNumber.Focused = True Or DtTmPkrFrom.Focused = True Or DtTmPkrTo.Focused = True Or combCategory.Focused = True Or tbContact.Focused = True Or tbReference.Focused = True Then
            Exit Sub
        End If


        Dim purchaseRow As MTAv3DataSet.PurchaseInvoiceRow = Nothing
        Try

            ' A stock number that is not in the table ends the method before anything is deleted.
            purchaseRow = ds.PurchaseInvoice.FindByStockNumber(StockNumber)

            If purchaseRow Is Nothing Then Exit Sub

            If purchaseRow.IsPXForVehicleStockNumberNull Then
            Else
                If purchaseRow.PXForVehicleStockNumber > 0 Then


                    ' This message only informs the user; the method does not itself delete the
                    ' linked stock number.
                    MessageBox.Show("For your information, stock number " & StockNumber.ToString & " was taken in part exchange for stock number " & purchaseRow.PXForVehicleStockNumber.ToString & " and will also be deleted.", "Part exchange deleted.", MessageBoxButtons.OK, MessageBoxIcon.Information)


                End If
            End If
        Catch ex As Exception

            MessageBox.Show(ex.Message, "Error fm1-1415", MessageBoxButtons.OK, MessageBoxIcon.Error)
            AddLogOnLine(ex.Message & " fm1-1937 Version:" & My.Application.Info.Version.ToString, ex.ToString, m1.LogCode.CodeError, 0)
        End Try

        ' Unlike DeleteInStockVehicle, this method puts the cursor back to Default after the two
        ' deletion calls.
        Me.Cursor = Cursors.WaitCursor
        DeleteInvoicesOnPI(StockNumber)
        DeletePIRecord(StockNumber)
        Me.Cursor = Cursors.Default

    End Sub


    'this uses Purchase Invoice Supplier as part of the added purchase records delete eg a description if mileage changed without accounts.  It should delete the one item in PI based on stocknumber.
    Public Sub DeletePIRecord(StockNumber As Integer)

        ' current and oldfilter capture the binding source's view before the filter is narrowed to
        ' one stock number, so the Finally block can restore it.
        Dim current As Integer
        Dim oldfilter As String = PISource.Filter

        Try
            current = PISource.Position
            ' For stock number 1234 the filter becomes "StockNumber = 1234", so PISource.Count
            ' counts only rows for that stock number.
            PISource.Filter = "StockNumber = " & StockNumber.ToString

            ' Exit Sub inside the Try still runs the Finally, so the filter and position are
            ' restored even when there is nothing to delete. DeleteNIRow is then not called.
            If PISource.Count = 0 Then
                Exit Sub
            End If

            ' Each pass removes the current row of the filtered view, which lowers the count, so
            ' the loop ends once no row for the stock number remains.
            While PISource.Count > 0
                Dim sourceDRV As DataRowView = PISource.Current
                ' purchaseRow is fetched before RemoveCurrent marks the row deleted. That same row
                ' is then passed to PITableAdapter.Update, which sends the deletion to the
                ' database.
                Dim purchaseRow As MTAv3DataSet.PurchaseInvoiceRow = ds.PurchaseInvoice.FindByStockNumber(StockNumber)
                PISource.RemoveCurrent()


                ' Update runs once per row, so each removal is saved straight away rather than in
                ' one batch at the end.
                PITableAdapter.Update(purchaseRow)
            End While

            ' The NI dealer row is removed only if every purchase-invoice update above finished
            ' without an exception. An exception skips this call and is only logged.
            DeleteNIRow(StockNumber)

        Catch ex As Exception
            AddLogOnLine(ex.Message & " Delete PI record error. Version: " & My.Application.Info.Version.ToString, ex.ToString, m1.LogCode.CodeError, 0)


        Finally
            ' The saved filter and position are restored in all cases. After a deletion, the old
            ' position index can point at a different row, because the removed row no longer
            ' occupies it.
            PISource.Filter = oldfilter
            PISource.Position = current

        End Try

    End Sub

    ''' <summary>
    ''' Removes the NI dealer row for a stock number if one exists; DeletePIRecord calls it as its
    ''' last step.
    ''' </summary>
    Public Sub DeleteNIRow(StockNumber As Integer)

        Dim niRow As MTAv3DataSet.NIDealerRow = ds.NIDealer.FindByStockNumber(StockNumber)

        If niRow Is Nothing Then Exit Sub     ' not all rows exist in this table
        niRow.Delete()
        niRow.AcceptChanges()
        NIDealerTableAdapter.Update(niRow)

    End Sub
End Class
