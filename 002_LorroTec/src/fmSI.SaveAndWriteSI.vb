' Saves a vehicle sale from the form's controls into a SalesInvoiceRow. For a new sale with a
' positive part-exchange allowance, it also opens a prefilled purchase invoice form so the
' traded-in vehicle can be entered into stock. SaveSI validates, calls WriteSI to build and store
' the row, updates the cashbook, runs the part-exchange steps, then marks the sold vehicle's
' purchase row as out of stock and closes the form. WriteSI expects a purchase row with the same
' stock number, because it reads that row's comments and purchase date. The last three functions
' map contact and finance company numbers to names and back.
Imports LorroTec.m1
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports ZipForge

Partial Public Class fmSI
    Inherits Form

    ''' <summary>
    ''' Gate for saving: a failed ValidateSI clears CanClose and returns before any row, cashbook
    ''' entry or stock flag is touched.
    ''' </summary>
    Public Sub SaveSI(ByVal invoiceState As IsNewSI, ByVal Stocknumber As Integer, ByVal IsExport As Boolean)

        Dim SI As MTAv3DataSet.SalesInvoiceRow = Nothing
        Dim PI As MTAv3DataSet.PurchaseInvoiceRow = Nothing
        Dim picopy As New fmPI
        Dim picopyresult As DialogResult = Nothing
        Dim vatrate As Decimal = 0.0
        Dim pirow As MTAv3DataSet.PurchaseInvoiceRow = Nothing

        SI = ds.SalesInvoice.FindByExStockNumber(Stocknumber)

        If ValidateSI() = False Then
            Me.CanClose = False
            Exit Sub
        End If

        ' The IsExport argument is replaced here by the Exported checkbox, so the checkbox alone
        ' decides the zero VAT rate in WriteSI.
        If CheckBoxExported.CheckState = CheckState.Checked Then
            IsExport = True
        Else
            IsExport = False
        End If

        ' Both branches write the row first and then pass its ExStockNumber to UpdateCashbook with
        ' the matching invoice state, so the cashbook always sees the row as WriteSI left it.
        If invoiceState = IsNewSI.NewInvoice Then
            SI = WriteSI(SI, IsNewSI.NewInvoice, Stocknumber, IsExport)
            UpdateCashbook(SI.ExStockNumber, Nothing, IsNewSI.NewInvoice)
        Else
            SI = WriteSI(SI, IsNewSI.ExistingInvoice, Stocknumber, IsExport)
            UpdateCashbook(SI.ExStockNumber, Nothing, IsNewSI.ExistingInvoice)
        End If

        ' The part-exchange, form closing and printing steps run only for a new invoice; an
        ' existing invoice skips straight to the out-of-stock update.
        If invoiceState = IsNewSI.NewInvoice Then
            If IsNumeric(tbSIPXAllowance.Text) And tbSIPXAllowance.Text <> "" Then
                If IsNumeric(tbSIPXAllowance.Text) Then
                    ' If the allowance text passes IsNumeric but CDbl still fails, the save stops
                    ' with a message; by then the invoice and cashbook are already written.
                    Try
                        If CDbl(tbSIPXAllowance.Text) > 0 Then
                        End If
                    Catch ex4 As Exception
                        MessageBox.Show("The P/X allowance is not the correct format.", "Correct the P/X allowance to continue.", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                        Exit Sub
                    End Try
                End If

                If tbSIPXAllowance.Text <> "" Then
                    ' Only a positive allowance opens the purchase form; for example "0" or "-50"
                    ' skips to closing the forms and printing.
                    If CDbl(tbSIPXAllowance.Text) > 0 Then
                        With picopy
                            ' The traded-in vehicle gets the next free stock number, which is
                            ' shown on the purchase form and stored on the sale row as
                            ' PXVehicle_StockNumber, replacing the number WriteSI assigned.
                            .tbStockNumber.Text = GetNextStockNumber.ToString
                            Try
                                If IsNumeric(.tbStockNumber.Text) And .tbStockNumber.Text <> "" Then
                                    SI.PXVehicle_StockNumber = CInt(.tbStockNumber.Text)
                                End If
                            Catch ex As Exception
                                ' A database field-size error gets its own message; any other
                                ' error shows its text; both end the save.
                                If InStr(ex.Message, "The field is too small to accept the amount of data you attempted to add") > 0 Then
                                    MessageBox.Show("Unable to enter the amount of data you entered into the stock number text box", "Please try again and not use cut and paste.", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                                    Exit Sub
                                Else
                                    MessageBox.Show(ex.Message, "Error adding P/X number to sales invoice.", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                                End If
                                Exit Sub
                            End Try

                            ' Record navigation is disabled so the purchase form stays on the
                            ' record being prefilled.
                            .btnFirst.Enabled = False
                            .btnLast.Enabled = False
                            .btnPrevious.Enabled = False
                            .btnNext.Enabled = False

                            .cboxColour.Show()
                            .dtpkrDateReg.Show()
                            .tbRegDateCover.Hide()
                            .btnPrintSORAgreement.Enabled = False

                            ' The purchase date is the sale date, and tbSIV shows the allowance
                            ' with two decimals and digit grouping; for example 1500 becomes
                            ' 1,500.00 with the current culture's currency symbol.
                            .dtpkrDateOfPurchase.Value = SI.DateOfSale.Date
                            .tbSIV.Text = FormatCurrency(SI.SIPXAllowance, 2, TriState.True, TriState.False, TriState.True)

                            ' Trade price and RRP get placeholder text and their margin buttons
                            ' are disabled, leaving them to be filled in later.
                            .tbTradePrice.Text = "Not entered   "
                            .btnTradeMargin.Enabled = False
                            .tbRRP.Text = "Not entered   "
                            .btnRetailMargin.Enabled = False
                            .tbStaffName.Text = tbSalesPerson.Text
                            .tbRegistration.Text = tbPXReg.Text
                            ' The VAT label starts at 0.00% and is replaced further down only when
                            ' the part-exchange vehicle is marked as qualifying.
                            .lblPIVATRate.Text = "VAT rate: " & "0.00%"
                            If IsNumeric(tbPXMileage.Text) = True Then
                                .tbMileage.Text = tbPXMileage.Text
                            Else
                                .tbMileage.Text = "N/A"
                            End If

                            .tbChassisNo.Text = tbPXVIN.Text
                            If radbtnPXYesQalifying.Checked = True Then
                                .radbtnYes.Checked = True
                            Else
                                .radbtnNo.Checked = True
                                .radbtnYes.Checked = False
                            End If
                            .radbtnYes.Checked = radbtnPXYesQalifying.Checked
                            .radbtnNo.Checked = radbtnPXNoQualifying.Checked

                            .tbPlate.Text = tbPXPlate.Text
                            .tbMake.Text = tbPXMake.Text
                            .tbEngcc.Text = tbPXEngcc.Text
                            .tbDrs.Text = tbPXDrs.Text
                            .tbEngineNo.Text = tbPXEngine.Text
                            .tbGears.Text = tbPXGears.Text
                            .cboxColour.Text = ComboBoxPXColour.Text
                            .tbModel.Text = tbPXModel.Text
                            .tbSeats.Text = tbPXSeats.Text
                            .tbFuel.Text = tbPXFuel.Text

                            .dtpkrDateReg.Show()
                            .dtpkrDateReg.Value = dttmpkrPXDOR.Value
                            If radbtnPXYesQalifying.Checked = True Then
                                ' The rate comes from the category "Vehicle Payments Outstanding"
                                ' and is shown to two decimals; for example 20 displays as "VAT
                                ' rate: 20.00%".
                                vatrate = GetVATRateFromCategory("Vehicle Payments Outstanding")
                                .lblPIVATRate.Text = "VAT rate: " & FormatNumber(vatrate, 2, TriState.True, TriState.False, TriState.True) & "%"
                            End If

                            .tbPlate.Enabled = True
                            .tbPlate.BackColor = SystemColors.ButtonFace
                            .rtbPrivateComments.Lines = RichTextBoxPXPrivateComments.Lines
                            .RichTextBoxFetched.Lines = RichTextBoxPXFetched.Lines

                            ' MOT details are copied only when this form's MOT checkbox is
                            ' enabled; when it is unchecked, the date label and picker are hidden
                            ' and the date resets to today.
                            If chboxMOT.Enabled = True Then
                                If chboxMOT.CheckState = CheckState.Checked Then
                                    .chboxMOT.CheckState = CheckState.Checked
                                    .lblMOTExpiryDatelbl.Enabled = True
                                    .lblMOTExpiryDatelbl.Show()
                                    .lblMOTExpiryDatelbl.Text = lblMOTExpiryDate.Text
                                    .DateTimePickerMOT.Enabled = True
                                    .DateTimePickerMOT.Show()
                                    .DateTimePickerMOT.Value = DateTimePickerMOT.Value
                                Else
                                    .chboxMOT.CheckState = CheckState.Checked
                                    .lblMOTExpiryDatelbl.Enabled = False
                                    .lblMOTExpiryDatelbl.Hide()
                                    .lblMOTExpiryDatelbl.Text = lblMOTExpiryDate.Text
                                    .DateTimePickerMOT.Enabled = False
                                    .DateTimePickerMOT.Hide()
                                    .DateTimePickerMOT.Value = Today.Date
                                End If
                            End If

                            ' The buyer of the sold vehicle becomes the supplier of the
                            ' part-exchange vehicle.
                            .lblSupplierContact.Text = lblPurchaserName.Text
                            .lblSupplierCompany.Text = lblPurchaserCompany.Text
                            .lblSupplierAddress.Text = lblPurchaserAddress.Text
                            .lblSupplierTel.Text = lblPurchaserTel.Text
                            .lblSupplierFax.Text = lblPurchaserFax.Text
                            .lblSupplierMobile.Text = lblPurchaserMobile.Text
                            .lblSupplierEmailAddress.Text = lblPurchaserEmail.Text
                            .lblSupplierURL.Text = lblPurchaserWebSite.Text

                            ' The background colours are copied so the purchase form's fields keep
                            ' any highlighting the part-exchange fields had.
                            .tbMake.BackColor = tbPXMake.BackColor
                            .tbRegistration.BackColor = tbPXReg.BackColor
                            .tbChassisNo.BackColor = tbPXVIN.BackColor
                            .tbPlate.BackColor = tbPXPlate.BackColor
                            .tbMake.BackColor = tbPXMake.BackColor
                            .tbEngcc.BackColor = tbPXEngcc.BackColor
                            .tbPlate.BackColor = tbPXPlate.BackColor
                            .tbDrs.BackColor = tbPXDrs.BackColor
                            .tbEngineNo.BackColor = tbPXEngine.BackColor
                            .tbGears.BackColor = tbPXGears.BackColor
                            .tbModel.BackColor = tbPXModel.BackColor
                            .tbSeats.BackColor = tbPXSeats.BackColor
                            .tbFuel.BackColor = tbPXFuel.BackColor

                            ' The cover box gets the registration date as short-date text but
                            ' stays hidden, because the date picker is shown instead.
                            .tbRegDateCover.Text = FormatDateTime(.dtpkrDateReg.Value, DateFormat.ShortDate)
                            .dtpkrDateReg.Show()
                            .tbRegDateCover.Hide()
                            .cboxColour.Show()
                            .btnViewPurchaseInvoice.Enabled = False
                            .btnRaiseSI.Enabled = False
                            .btnEnterTransaction.Enabled = False
                            .IsPIorSor = fmPI.PIorSor.PI
                            .Text = "Add a part exchanged vehicle to current stock (Stock Number " & .tbStockNumber.Text & ")."
                        End With
                        MessageBox.Show("The part exchanged vehicle will now display and will be added to the in-stock list", "This in-stock record can be edited now or later.", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                        ' The over-allowance dialog is modal; its Difference goes onto the
                        ' in-memory sale row and onto the purchase form's label before that form
                        ' is shown.
                        If MessageBox.Show("Is there an over-allowance on this part exchange?", "Enter over-allowance, if any, now.", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

                            Dim ofmOverAllowance As New fmOverAllowance

                            With ofmOverAllowance
                                .lblActualSIV.Text = FormatCurrency(picopy.tbSIV.Text, 2, TriState.True, TriState.False, TriState.True)
                                .SoldStockNumber = CInt(lblStockNumber.Text)
                                ' PartExStockNumber is set only when the new stock number text is
                                ' numeric and not empty.
                                If IsNumeric(picopy.tbStockNumber.Text) = True And picopy.tbStockNumber.Text <> "" Then
                                    .PartExStockNumber = CInt(picopy.tbStockNumber.Text)
                                End If

                                picopy.btnRaiseSI.Enabled = False
                                .ShowDialog()
                                picopy.lblOverAllowance.Text = FormatCurrency(ofmOverAllowance.Difference)
                                SI.PXOverAllowance = ofmOverAllowance.Difference
                                picopy.lblOverAllowance.Show()
                                picopy.lblOverAllowanceLabel.Show()
                                ' A Yes answer runs the part-exchange finance button's click
                                ' handler, still before the purchase form opens.
                                If MessageBox.Show("Is there any finance outstanding on this vehicle?", "HP check done?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                                    btnPXFinanceOutstanding.PerformClick()
                                End If
                            End With
                        End If
                        ' The sold vehicle's stock number is placed on the purchase form to link
                        ' the part-exchange back to its sale.
                        picopy.lblPXStockNo.Text = Stocknumber.ToString

                        ' With Raise SI and Cancel disabled, the modal purchase form's result
                        ' decides the next branch: Abort discards pending binding edits, and
                        ' anything else saves a new purchase row.
                        picopy.btnRaiseSI.Enabled = False
                        picopy.btnCancel.Enabled = False

                        picopyresult = picopy.ShowDialog()

                        If picopyresult = DialogResult.Abort Then
                            PISource.CancelEdit()
                        Else

                            ' The new purchase row records the sold vehicle's stock number in
                            ' PXForVehicleStockNumber, and SavePI fills it from picopy's controls.
                            PI = ds.PurchaseInvoice.NewPurchaseInvoiceRow
                            PI.PXForVehicleStockNumber = SI.ExStockNumber
                            fm1.SavePI(PI, picopy, True)
                            ' The purchase binding moves back to its first row before the grid is
                            ' redrawn.
                            If IsNumeric(picopy.tbStockNumber.Text) = True Or picopy.tbStockNumber.Text = String.Empty Then
                                PISource.Position = 0
                            End If
                            fm1.DrawPIGrid()
                        End If
                    End If
                End If

            End If

            ' CanClose is set before closing, and the open forms are first copied with ToList.
            ' Closing a form removes it from OpenForms, which would break a loop over the live
            ' collection. Every fmPI and fmSI closes, including this one.
            Me.CanClose = True


            For Each fm As Form In My.Application.OpenForms.Cast(Of Form).ToList()
                If fm.Name = "fmPI" Or fm.Name = "fmSI" Then
                    fm.Close()
                End If
            Next

            ' The new invoice is printed with the "Email invoice" option once the forms are
            ' closed.
            PrintSalesInvoice(Stocknumber, "Email invoice")

        Else
            ' For an existing invoice the row is fetched again; none of the part-exchange steps
            ' run.
            SI = ds.SalesInvoice.FindByExStockNumber(Stocknumber)
        End If

        ' The sold vehicle's purchase row is marked out of stock. If there is no such row, the
        ' code logs fmSI-4200 and goes on instead of stopping.
        pirow = ds.PurchaseInvoice.FindByStockNumber(Stocknumber)

        If pirow Is Nothing Then
            AddLogOnLine("PI not put out of stock", "fmSI-4200", LogCode.CodeError, 0)
        Else
            Try
                pirow.InStock = False
                ' EndEdit commits any pending binding edit before the adapter writes the row; an
                ' adapter error is shown with the code fmSI-5935.
                PISource.EndEdit()
                PITableAdapter.Update(pirow)
            Catch ex As Exception
                MessageBox.Show(ex.Message + "fmSI-5935")
            End Try
        End If

        fm1.btnHeaderEXStock.PerformClick()

        ' The sales binding moves to the sold stock number, and the form closes with CanClose set
        ' so the close is allowed.
        SISource.Position = SISource.Find("ExStockNumber", Stocknumber)
        Me.CanClose = True
        Me.Close()

    End Sub

    ''' <summary>
    ''' Fills a new or existing sales row from the form controls and dealer settings, and returns
    ''' Nothing if the selling price is not numeric or not above zero. A new row is added to the
    ''' table and written through SITableAdapter; an existing row is only changed in memory here.
    ''' Stocknumber must have a purchase row, whose comments and purchase date are read.
    ''' </summary>
    Public Function WriteSI(ByVal SI As MTAv3DataSet.SalesInvoiceRow, ByVal IfNewSI As IsNewSI, ByVal Stocknumber As Integer, ByVal IsExport As Boolean) As MTAv3DataSet.SalesInvoiceRow

        Dim PI As MTAv3DataSet.PurchaseInvoiceRow = ds.PurchaseInvoice.FindByStockNumber(Stocknumber)
        Dim WarrantyTypeRow As MTAv3DataSet.WarrantyRow
        If PI Is Nothing Then
        End If
        If IfNewSI = IsNewSI.NewInvoice Then
            ' A new row stays detached until Rows.Add near the end, so an early Return Nothing
            ' leaves nothing in the SalesInvoice table.
            SI = ds.SalesInvoice.NewRow
        Else
            SI = ds.SalesInvoice.FindByExStockNumber(Stocknumber)
        End If
        With SI
            .ExStockNumber = Stocknumber
            .VehicleSold_Colour = lblColour.Text
            ' Non-numeric mileage, such as "N/A", is stored as 0.
            If IsNumeric(lblMileage.Text) = True Then
                .VehicleSold_Mileage = CInt(lblMileage.Text)
            Else
                .VehicleSold_Mileage = 0
            End If

            ' VAT qualifying is set here only when an NIDealer row exists and the NIDealer setting
            ' is on. The export check below sets it again for every non-export sale, so this value
            ' is kept only for exports.
            Dim NIDealerRow As MTAv3DataSet.NIDealerRow = ds.NIDealer.FindByStockNumber(Stocknumber)
            If NIDealerRow Is Nothing Then
            Else
                If mysettings.NIDealer = True Then
                    If CheckBoxVATQualifying.CheckState = CheckState.Checked Then
                        SI.VehicleSold_VATQualifying = True
                    Else
                        SI.VehicleSold_VATQualifying = False
                    End If
                End If
            End If

            ' Invoice comments are written to both the purchase row and the sale row. Private
            ' comments go the other way, from the purchase row into this form's box.
            PI.Public_Comments = rtbInvoiceComments.Text
            SI.VehicleSold_Comment = rtbInvoiceComments.Text

            rtbPrivateComments.Text = PI.Private_Comments

            SI.DateOfSale = dttmpkrDateOfSale.Value.Date
            If IsNumeric(tbDepositPaid.Text) = True Then
                SI.DepositPaid = CDec(tbDepositPaid.Text)
            Else
                SI.DepositPaid = 0
            End If

            ' This uses the form's IsANewSalesInvoice field, not the IfNewSI parameter, to decide
            ' whether a part-exchange stock number is reserved.
            If IsANewSalesInvoice = IsNewSI.NewInvoice Then
                If IsNumeric(tbSIPXAllowance.Text) And tbSIPXAllowance.Text <> "" Then
                    SI.PXVehicle_StockNumber = GetNextStockNumber
                Else
                    SI.PXVehicle_StockNumber = 0
                End If
            End If

            ' Exported is stored as 1 or 0 rather than as a Boolean.
            If CheckBoxExported.CheckState = CheckState.Checked Then
                SI.Exported = 1    'True
            Else
                SI.Exported = 0    'False
            End If

            If IsNumeric(tbSIPXAllowance.Text) And tbSIPXAllowance.Text <> "" Then
                SI.SIPXAllowance = CDec(tbSIPXAllowance.Text)
            Else
                SI.SIPXAllowance = 0
            End If

            If radbtnTrade.Checked = True Then
                SI.SaleType = "Trade"
            Else
                SI.SaleType = "Retail"
            End If

            ' The price must be numeric and above zero. "0" logs fmSI-4220 and "abc" logs
            ' fmSI-4223, and both return Nothing. On an existing row, the fields assigned before
            ' this point stay changed.
            If IsNumeric(lblSellingPrice.Text) = True Then
                If CDec(lblSellingPrice.Text) > 0 Then
                    SI.SoldPrice = CDec(lblSellingPrice.Text)
                Else
                    AddLogOnLine("Selling price is zero.", "fmSI-4220 Version:" & My.Application.Info.Version.ToString, LogCode.CodeError, 0)
                    Return Nothing
                End If
            Else
                AddLogOnLine("Selling price is non-numeric.", "fmSI-4223 Version:" & My.Application.Info.Version.ToString, LogCode.CodeError, 0)
                Return Nothing
            End If

            If tbSalesPerson.Text = "" Then
                SI.SetSalesPersonNull()
            Else
                SI.SalesPerson = tbSalesPerson.Text
            End If

            ' This Purchaser_ID is assigned again further down, and the final value comes from
            ' lblPurchaser_ID, whose text must be numeric for CInt.
            If lblPurchaserName.Text <> "" Then
                SI.Purchaser_ID = GetContactID(lblPurchaserName.Text)
            Else
                SI.Purchaser_ID = GetContactID(lblPurchaserCompany.Text)
            End If

            ' An export always gets a zero VAT rate. Otherwise a qualifying vehicle takes
            ' DefaultVATRate (for example 20) and a non-qualifying vehicle takes 0.
            If IsExport = True Then
                SI.VATRate = 0
            Else
                If CheckBoxVATQualifying.CheckState = CheckState.Checked Then
                    SI.VehicleSold_VATQualifying = True
                    SI.VATRate = mysettings.DefaultVATRate
                Else
                    SI.VehicleSold_VATQualifying = False
                    SI.VATRate = 0
                End If
            End If

            ' Null dealer settings become empty strings, so these dealer fields on the invoice are
            ' never null.
            If mysettings.IsCompanyNameNull = True Then SI.Dealer_CompanyName = "" Else SI.Dealer_CompanyName = mysettings.CompanyName
            If mysettings.IsAddress1Null = True Then SI.Dealer_Address1 = "" Else SI.Dealer_Address1 = mysettings.Address1
            If mysettings.IsAddress2Null = True Then SI.Dealer_Address2 = "" Else SI.Dealer_Address2 = mysettings.Address2
            If mysettings.IsAddress3Null = True Then SI.Dealer_Address3 = "" Else SI.Dealer_Address3 = mysettings.Address3
            If mysettings.IsAddress4Null = True Then SI.Dealer_Address4 = "" Else SI.Dealer_Address4 = mysettings.Address4
            If mysettings.IsAddress5Null = True Then SI.Dealer_Address5 = "" Else SI.Dealer_Address5 = mysettings.Address5
            If mysettings.IsPostCodeNull = True Then SI.Dealer_PostCode = "" Else SI.Dealer_PostCode = mysettings.PostCode
            If mysettings.IsTelephoneNull = True Then SI.Dealer_Telephone = "" Else SI.Dealer_Telephone = mysettings.Telephone
            If mysettings.IsMobileNull = True Then SI.Dealer_Mobile = "" Else SI.Dealer_Mobile = mysettings.Mobile
            If mysettings.IsEmailNull = True Then SI.Dealer_Email = "" Else SI.Dealer_Email = mysettings.Email
            If mysettings.IsURLNull = True Then SI.Dealer_URL = "" Else SI.Dealer_URL = mysettings.URL
            If mysettings.IsDealer_VATNumberNull = True Then SI.Dealer_VATNumber = "" Else SI.Dealer_VATNumber = mysettings.Dealer_VATNumber
            If mysettings.IsDealer_CompanyNumberNull = True Then SI.Dealer_CompanyNumber = "" Else SI.Dealer_CompanyNumber = mysettings.Dealer_CompanyNumber

            ' FinanceID starts from the current FinanceNumber and is replaced only if the finance
            ' company lookup below succeeds.
            SI.FinanceID = FinanceNumber.ToString

            ' A blank loan amount stores 0 and leaves the other finance fields as they were. A
            ' positive amount fills them from the finance company row. Zero or a negative amount
            ' clears them. Non-numeric text changes none of them.
            If tbLoanAmount.Text = "" Then
                SI.FinanceCompany_LoanAmount = 0
            Else
                If IsNumeric(tbLoanAmount.Text) = True Then
                    If CDec(tbLoanAmount.Text) > 0 Then
                        ' With no FinanceNumber yet, the company name already on the row is
                        ' matched against every finance company, and the last match wins.
                        If FinanceNumber = 0 Then
                            For Each FinanceRow As MTAv3DataSet.FinanceCompaniesRow In ds.FinanceCompanies.Rows
                                If FinanceRow.CompanyName = SI.FinanceCompany_Company Then
                                    FinanceNumber = FinanceRow.FinanceNumber
                                End If
                            Next
                        End If

                        ' FinanceNumber and ThisFinanceRow are form members, so the number found
                        ' here is still set on later calls.
                        ThisFinanceRow = ds.FinanceCompanies.FindByFinanceNumber(FinanceNumber)
                        If ThisFinanceRow Is Nothing Then
                            MessageBox.Show("Finance Company has no ID number.")
                        End If
                        If Not ThisFinanceRow Is Nothing Then
                            .FinanceCompany_Company = ThisFinanceRow.CompanyName
                            .FinanceCompany_FullAddress = ThisFinanceRow.Address
                            .FinanceCompany_LoanAmount = CDec(tbLoanAmount.Text)
                            .FinanceCompany_AgreementReference = tbAgreementRef.Text
                            SI.FinanceID = FinanceNumber.ToString
                        End If
                    Else
                        .FinanceCompany_Company = ""
                        .FinanceCompany_FullAddress = ""
                        .FinanceCompany_LoanAmount = 0
                        .FinanceCompany_AgreementReference = ""
                    End If
                End If
            End If

            .Purchaser_Name = lblPurchaserName.Text
            .Purchaser_CompanyName = lblPurchaserCompany.Text
            .PurchaserAddress = lblPurchaserAddress.Text
            .Purchaser_Telephone = lblPurchaserTel.Text
            .Purchaser_Fax = lblPurchaserFax.Text
            .Purchaser_Mobile = lblPurchaserMobile.Text
            .Purchaser_Email = lblPurchaserEmail.Text
            .Purchaser_URL = lblPurchaserWebSite.Text

            If .Purchaser_Name <> "" Then
                .Purchaser_ID = GetContactID(.Purchaser_CompanyName)
            Else
                .Purchaser_ID = GetContactID(.Purchaser_Name)
            End If

            .Purchaser_ID = CInt(lblPurchaser_ID.Text)
            If IsNumeric(tbRoadTax.Text) = True Then
                .RoadTax_Amount = CDec(tbRoadTax.Text)
            Else
                .RoadTax_Amount = 0
            End If

            ' Any warranty text that contains the no-warranty phrase is reduced to exactly that
            ' phrase, so the Warranty lookup can match it.
            If InStr(combobxWarranty.Text, "No warranty implied or given") > 0 Then
                .Warranty_Type = "No warranty implied or given"
            Else
                .Warranty_Type = combobxWarranty.Text
            End If

            ' An unknown warranty type nulls the type and company and sets price and cost to 0. An
            ' exception is logged as fmSI-4906 and the save continues.
            Try
                WarrantyTypeRow = ds.Warranty.FindByWarrantyType(.Warranty_Type)

                If WarrantyTypeRow Is Nothing Then
                    .SetWarranty_TypeNull()
                    .SetWarranty_CompanyNull()
                    .Warranty_DealerPrice = 0
                    .Warranty_DealerCost = 0
                Else
                    .Warranty_Company = WarrantyTypeRow.Company
                    .Warranty_DealerPrice = GetSIWarrantyDealerPriceOrCost(.Warranty_Type, "Price")
                    .Warranty_DealerCost = GetSIWarrantyDealerPriceOrCost(.Warranty_Type, "Cost")
                End If

            Catch ex As Exception
                AddLogOnLine(ex.Message & " fmSI-4906 Version:" & My.Application.Info.Version.ToString, "Error saving SI with warranty", LogCode.CodeError, 0)
            End Try

            If mysettings.IsSalesInvoiceBottomLineOneNull = True Then
                .SalesInvoiceBottomLineOne = ""
            Else
                .SalesInvoiceBottomLineOne = mysettings.SalesInvoiceBottomLineOne
            End If
            If mysettings.IsSalesInvoiceBottomLineTwoNull = True Then
                .SalesInvoiceBottomLineTwo = ""
            Else
                .SalesInvoiceBottomLineTwo = mysettings.SalesInvoiceBottomLineTwo
            End If
            ' MilesOrKm defaults to "Miles" when the setting is null.
            If mysettings.IsMilesOrKmNull = True Then .MilesOrKm = "Miles" Else .MilesOrKm = mysettings.MilesOrKm
            ' DateDiff with "d" counts calendar days between the purchase and sale dates; for
            ' example, 1 March to 15 March gives 14.
            .DaysExStock = DateDiff("d", PI.DateOfPurchase.Date, SI.DateOfSale.Date)

            .ExStockMargin = 0

            ' With no part-exchange stock number, any over-allowance is reset to 0.
            If .PXVehicle_StockNumber = 0 Then
                .PXOverAllowance = 0
            End If

            .ZeroRatedEcm = ZeroRatedEcm
            .ecm = ecm
        End With

        ' Only new rows are added and written here; a duplicate-key failure shows a restart
        ' warning. Any other exception is not reported, and the row is returned either way.
        If IfNewSI = IsNewSI.NewInvoice Then
            Try
                ds.SalesInvoice.Rows.Add(SI)
                SITableAdapter.Update(SI)
            Catch ex As Exception
                If InStr(ex.Message, "duplicate values in the index") > 0 Then
                    MessageBox.Show("This sales invoice already exists.  Duplicated data is an indication that you need to close down MTA and restart it in order to protect your data's integrity.")
                End If
            End Try
        Else ' The case when the SI already exists and is opened for possible amendment.
        End If
        Return SI
    End Function


    ''' <summary>
    ''' Returns the contact's company name, or the personal name when the company name is empty or
    ''' null. A lookup that throws, including an unknown contact number, returns Nothing.
    ''' </summary>
    Public Function GetContactNameFromContactNumber(ContactNumber As Integer) As String

        Dim CNRow As MTAv3DataSet.ContactsRow = ds.Contacts.FindByContactNumber(ContactNumber)

        Try
            If CNRow.CompanyName = "" Or CNRow.IsCompanyNameNull = True Then
                Return CNRow.Name
            End If
            Return CNRow.CompanyName

        Catch ex As Exception
            Return Nothing

        End Try

    End Function

    ''' <summary>
    ''' Expects FinanceID to exist in FinanceCompanies, because the found row is used directly.
    ''' </summary>
    Public Function GetFinanceCompanyNameFromFinanceID(FinanceID As Integer) As String
        Dim FinanceCompanyRow As MTAv3DataSet.FinanceCompaniesRow = ds.FinanceCompanies.FindByFinanceNumber(FinanceID)

        Return FinanceCompanyRow.CompanyName

    End Function
    Public Function GetFinanceIDFromFinanceCompanyName(FinanceCompanyName As String) As String
        Dim FinanceRow() As DataRow

        ' The filter is built from lblFinanceCo.Text, with single quotes doubled so they stay
        ' inside the filter literal; for example "Dealer's Credit" becomes 'Dealer''s Credit'.
        FinanceRow = ds.FinanceCompanies.Select("CompanyName = '" & lblFinanceCo.Text.Replace("'", "''") & "'")

        ' No match returns an empty string; otherwise the first match's FinanceNumber is returned
        ' as text.
        If FinanceRow.Length = 0 Then Return ""

        Return FinanceRow(0)("FinanceNumber").ToString

    End Function

End Class
