Partial Public Class fmSI
    Inherits System.Windows.Forms.Form


    Public Function CreateCashbookVehiclePaymentOutstanding(ByVal SINumber As Integer, ByVal InvoiceToOrFrom As String, ByVal AddOns As Decimal, ByVal InvoiceAmount As Decimal) As Decimal
        Dim Submission As Boolean
        ' Form values are read only when the save button has focus. Otherwise every figure comes
        ' from the stored invoice, so the form's SI field must already hold the row for this sale.
        If Me.ActiveControl Is btnSave Then
            Submission = True
        Else
            Submission = False
        End If

        Dim Description As String = String.Empty
        Description = PaymentOutstandingDescription(SINumber)

        'Variables
        '1 VarSellingPrice
        '2 VarPartExchangeValue Allow for PX later in description. Linked to PTC.
        '3 VarRoadTax
        '4 VarWarrantySalesPrice Warranty purchase = what we pay the co. Warranty charge = what we charge the customer.
        '5 VarAdditionalUnpaidInvoicesToCustomer
        '6 VarFinancebalance
        '7 VarLessDeposit
        '8 VarLessFinanceLoanAmount
        '9 VarLessPXAllowance

        'VarSellingPrice
        Dim VarSellingPrice As Decimal
        VarSellingPrice = GetSellingPrice(SINumber)

        'VarPartExchangeValue
        Dim VarPartExchangeValue As Decimal
        If Submission = True Then
            VarPartExchangeValue = GetPartExchangeValue()
        Else
            VarPartExchangeValue = SI.SIPXAllowance
        End If

        'VarFinanceBalance
        'The amount of the finance co. settlement outstanding.
        'So if it is positive the dealership needs to pay the finance co.
        'Not the exact correct name for the item but it works, covering any negative financebalance with a credit note.
        Dim VarFinanceBalance As Decimal
        VarFinanceBalance = CalculateFinanceSettlementDue(SINumber, InvoiceToOrFrom)


        'VarRoadTax
        Dim VarRoadTax As Decimal
        If Submission = True Then
            VarRoadTax = GetRoadTaxAmount()
        Else
            VarRoadTax = SI.RoadTax_Amount
        End If

        'VarWarrantyPurchasePrice
        Dim VarWarrantyPurchasePrice As Decimal
        'Warranty purchase = what we pay the co. Warranty charge = what we charge the customer.
        If Submission = True Then
            VarWarrantyPurchasePrice = GetWarrantyPurchasePrice(IsANewSalesInvoice, SINumber)
        Else
            VarWarrantyPurchasePrice = SI.Warranty_DealerPrice
        End If

        'VarLessFinanceLoanAmount
        Dim VarLessFinanceLoanAmount As Decimal
        If Submission = True Then
            If IsNumeric(tbLoanAmount.Text) And tbLoanAmount.Text <> "" Then
                VarLessFinanceLoanAmount = CDec(tbLoanAmount.Text)
            Else
                VarLessFinanceLoanAmount = 0
            End If
        Else
            If SI.IsFinanceCompany_LoanAmountNull = True OrElse SI.FinanceCompany_LoanAmount = 0 Then
                VarLessFinanceLoanAmount = 0
            Else
                VarLessFinanceLoanAmount = SI.FinanceCompany_LoanAmount
            End If
        End If

        'VarLessDeposit
        Dim VarLessDeposit As Decimal
        If Submission = True Then
            If IsNumeric(tbDepositPaid.Text) And tbDepositPaid.Text <> "" Then
                VarLessDeposit = CDec(tbDepositPaid.Text)
            Else
                VarLessDeposit = 0
            End If
        Else
            VarLessDeposit = SI.DepositPaid
        End If


        Dim VarSalesInvoiceAmount As Decimal
        'Create
        'Line 1 cash records zeroing the credit notes up to the purchaser.
        'Line 2 Credit notes issued to recover the val. The amount deducted as (Addons in cashbook?)
        'Line 3 the customer payment outstanding.

        Dim VarWarrantySalesPrice As Decimal
        If Submission = True Then
            ' This always asks for the existing-invoice path. It reads the stored
            ' Warranty_DealerPrice and never the warranty combo box, even on a new invoice.
            VarWarrantySalesPrice = GetWarrantySalePrice(IsNewSI.ExistingInvoice, SINumber)
        Else
            VarWarrantySalesPrice = SI.Warranty_DealerPrice
        End If

        VarSalesInvoiceAmount = VarSellingPrice + VarRoadTax + VarFinanceBalance + AddOns + VarWarrantySalesPrice

        'Pay any warranty sales by credit notes
        PayWarrantySaleByCreditNote(SINumber)

        ' Deposit, loan, part exchange and AddOns are all taken off, so the AddOns added above
        ' cancel out. Example: price 5000, road tax 150, finance balance 0, add-ons 200 and
        ' warranty 300 make 5650. Less part exchange 1000, loan 2000, deposit 500 and add-ons 200,
        ' that leaves 1950 owed by the purchaser.
        Dim Amount As Decimal = VarSalesInvoiceAmount - (VarPartExchangeValue + VarLessFinanceLoanAmount + VarLessDeposit + AddOns)

        'If amount is negative write it to the purchasers account, take care with the accrual setting and anything else where the amount is negative.

        'Does a PXOK to fund form exist ?
        Dim CBFundRow() As DataRow
        Dim InvoiceNumberForPayment As Boolean = False
        Dim AddOnsUsed As Decimal = 0
        Dim InvoiceAmountUsed As Decimal = 0

        Dim InvoiceToOrFromID As Integer = 0

        'Get any existing or create new CBFund record From PXOk To Fund
        'This bracket after "Category = " needs double apostrophes becuase it is in a double sided quotes.
        CBFundRow = m1.ds.CBInvoices.Select("StockNumber = " & SINumber.ToString() & " and Category = 'Vehicle Payments Outstanding'")

        If CBFundRow.Length = 0 Then
            Dim CBFundRowNew As MTAv3DataSet.CBInvoicesRow
            CBFundRowNew = m1.ds.CBInvoices.NewCBInvoicesRow
            'If Amount is negative then the ammount has to be oppisite sign and put on the seller not the purchaser.

            With CBFundRowNew
                ' A positive Amount is owed by the purchaser and is stored as a user invoice. Zero
                ' or negative means money is due back to the customer, which the Else branch
                ' handles.
                If Amount > 0 Then
                    .Category = "Vehicle Payments Outstanding"
                    .Description = Description
                    .InvoiceAmount = Amount
                    .InvoiceDate = SI.DateOfSale
                    .InvoiceToOrFromID = SI.Purchaser_ID.ToString
                    .InvoiceToOrFrom = GetContactNameFromContactNumber(SI.Purchaser_ID)
                    .Reference = "Paymt. o/s on stk no. " + SINumber.ToString
                    .StockNumber = SINumber
                    .UserInvoice = True
                    .Balance = .InvoiceAmount
                    'Treat as a negative credit on this code
                    If .InvoiceAmount < 0 Then
                        .UserInvoice = False
                        .InvoiceAmount = .InvoiceAmount * -1
                        .Balance = .InvoiceAmount
                    End If

                    'Check if it's export - if so, set VAT to no, because it can't be VAT:
                    If CheckBoxExported.CheckState = CheckState.Checked Then
                        .VAT = False
                        .VATRate = 0
                    Else
                        ' This needs an exact text match on the label. Any other wording,
                        ' including an empty label, means no VAT.
                        If lblVATQualifying.Text = "VAT Qualifying" Then
                            .VAT = True
                            .VATRate = m1.GetVATRateFromCategory("Vehicle Payments Outstanding")
                        Else
                            .VAT = False
                            .VATRate = 0
                        End If
                    End If
                    .VehicleInvoiceNumber = SINumber
                    Try
                        If .InvoiceAmount > 0 Then
                            m1.CBInvoicesSource.EndEdit()
                            m1.ds.CBInvoices.Rows.Add(CBFundRowNew)
                            m1.CBInvoicesTableAdapter.Update(CBFundRowNew)
                        End If
                    Catch ex As System.Exception
                        m1.ErrorDetectedRestartMTA(ex.Message() & " fmSI-3752 + Version:" & My.Application.Info.Version.ToString() & vbNewLine & ex.ToString, forceRestart.restart)
                    Finally
                        ' This runs even when the add or update fails, so a row left at zero is
                        ' removed by its invoice number.
                        fmInvoice.DeleteInvoiceWithZeroAmount(CBFundRowNew.InvoiceNumber)
                    End Try

                Else
                    CBFundRowNew.Category = "Vehicle Payments Outstanding"
                    CBFundRowNew.Description = "Payment due to customer."
                    'Value is negative if its a reduction.
                    CBFundRowNew.InvoiceAmount = Amount * -1
                    CBFundRowNew.InvoiceDate = SI.DateOfSale
                    CBFundRowNew.InvoiceToOrFromID = SI.Purchaser_ID.ToString
                    CBFundRowNew.InvoiceToOrFrom = GetContactNameFromContactNumber(SI.Purchaser_ID)
                    CBFundRowNew.Reference = "Paymt. o/s on stk no. " + SINumber.ToString
                    CBFundRowNew.StockNumber = SINumber
                    CBFundRowNew.UserInvoice = False
                    CBFundRowNew.Balance = CBFundRowNew.InvoiceAmount
                    'Check if it's export - if so, set VAT to no, because it can't be vAT:
                    If CheckBoxExported.CheckState = CheckState.Checked Then
                        CBFundRowNew.VAT = False
                        CBFundRowNew.VATRate = 0
                    Else
                        If lblVATQualifying.Text = "VAT Qualifying" Then
                            CBFundRowNew.VAT = True
                            CBFundRowNew.VATRate = m1.GetVATRateFromCategory("Vehicle Payments Outstanding")
                        Else
                            CBFundRowNew.VAT = False
                            CBFundRowNew.VATRate = 0
                        End If
                    End If

                    CBFundRowNew.VehicleInvoiceNumber = SINumber
                    Try
                        If CBFundRowNew.HasErrors = False Then
                            If CBFundRowNew.InvoiceAmount <> 0 Then
                                m1.CBInvoicesSource.EndEdit()
                                m1.ds.CBInvoices.Rows.Add(CBFundRowNew)
                                m1.CBInvoicesTableAdapter.Update(CBFundRowNew)
                            End If
                        End If
                    Catch ex As System.Exception
                        m1.ErrorDetectedRestartMTA(ex.Message() & " fmSI-3814 + Version:" & My.Application.Info.Version.ToString() & vbNewLine & ex.ToString, forceRestart.restart)
                    End Try
                End If

            End With

        End If
        Return Amount
    End Function
    Public Sub PayWarrantySaleByCreditNote(ByVal SINumber As Integer)


        'Get warranty sales invoice according to stock number
        Dim WarrantyInvoice As MTAv3DataSet.SalesInvoiceRow
        ' Assumes a sales invoice row exists for this stock number; its warranty type is read with
        ' no Nothing check.
        WarrantyInvoice = m1.ds.SalesInvoice.FindByExStockNumber(SINumber)

        If WarrantyInvoice.IsWarranty_TypeNull Then
            Exit Sub
        End If
        Dim Warranty As MTAv3DataSet.WarrantyRow = m1.ds.Warranty.FindByWarrantyType(WarrantyInvoice.Warranty_Type)
        If Warranty Is Nothing Then
            Exit Sub
        End If

        Dim CBWarrantySale() As DataRow

        CBWarrantySale = m1.ds.CBInvoices.Select("Category = 'Warranty Sales' and StockNumber = " & SINumber.ToString)

        'Set VAT rate on Warranty Sale, which is in Cashbook
        If CBWarrantySale.Length = 1 Then

            'Set VAT rate based on Warranty Sales table
            If Warranty.VAT = "Yes" Then
                CBWarrantySale(0)("VATRate") = m1.GetVATRateFromCategory("Warranty Sales")
            Else
                CBWarrantySale(0)("VATRate") = 0
            End If

            'Pay Warranty by credit note
            Dim NewPayment As MTAv3DataSet.CashBookPaymentsRow = CType(m1.ds.CashBookPayments.NewRow(), MTAv3DataSet.CashBookPaymentsRow)
            With NewPayment
                .InvoiceNumber = CBWarrantySale(0)("InvoiceNumber")
                .PaymentDate = CBWarrantySale(0)("InvoiceDate")
                ' The credit note covers the full invoice amount on the invoice date, so the
                ' warranty sale is cleared in one payment.
                .Amount = CBWarrantySale(0)("InvoiceAmount")
                .PaymentReference = "Automatic credit note payment."
                .PaidBy = CBWarrantySale(0)("InvoiceToOrFrom").ToString
                .PaidByID = CBWarrantySale(0)("InvoiceToOrFromID")
                .Reconciled = False
                .Cash = False
                .UserInvoice = True
                .PaymentMethod = "Credit Note"
                .IsCreditNote = True
            End With
            Dim CNPayment() As DataRow
            CNPayment = m1.ds.CashBookPayments.Select("InvoiceNumber = " & CBWarrantySale(0)("InvoiceNumber").ToString)
            ' Any payment already recorded against this invoice number stops a new one, not only a
            ' credit note. This way repeated saves never pay the warranty sale twice.
            If CNPayment.Length = 0 Then
                m1.ds.CashBookPayments.Rows.Add(NewPayment)
                m1.CBPaymentsTableAdapter.Update(NewPayment)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Writes all cashbook entries for a sale from the current form values. The outstanding-payment
    ''' step runs last, after the warranty sale step, because it looks for one 'Warranty Sales'
    ''' cashbook row to pay by credit note.
    ''' </summary>
    Public Sub UpdateCashbook(ByVal SINumber As Integer, ByVal InvoiceToOrFromID As String, ByVal isNewInvoice As IsNewSI)

        'Get whether a PI exists.
        Dim PIExists As Boolean = m1.UpdatePIinCashbook(SINumber)

        Dim AddonName As Decimal
        'Perform updates to cashbook only on save
        'Add/update additional unpaid invoices to the cashbook
        AddonName = AdditionalUnpaidInvoicesToCustomer(SINumber, InvoiceToOrFromID)

        'Create cashbook deposit
        CreateCashbookDeposit(SINumber, InvoiceToOrFromID)

        'Create cashbook finance - works
        CreateCashbookFinance(SINumber, InvoiceToOrFromID)

        'Create cashbook warranty purchase is working.
        '(Warranty purchase is now called out and handled by CreateCashbookvehiclepaymentoutstanding)
        CreateCashbookWarrantyPurchase(SINumber, isNewInvoice)

        CreateCashbookWarrantySale(SINumber, isNewInvoice)


        'Create road tax purchases
        CreateCashbookRoadTaxPurchase(SINumber, "Post Office")

        'Variables
        '1 VarSellingPrice
        '2 VarPartExchangeValue Allow for PX later in description. Linked to PTC.
        '3 VarRoadTax
        '4 VarWarrantySalesPrice Warranty purchase = what we pay the co. Warranty charge = what we charge the customer.
        '5 VarAdditionalUnpaidInvoicesToCustomer
        '6 VarFinancebalance
        '7 VarLessDeposit
        '8 VarLessFinanceLoanAmount
        '9 VarLessPXAllowance


        'VarRoadTax
        Dim VarRoadTax As Decimal
        VarRoadTax = GetRoadTaxAmount()


        'VarFinanceBalance
        'The amount of the finance co. settlement outstanding.
        'So if it is positive the dealership needs to pay the finance co.
        'Not the exact correct name for the item but it works, covering any negative financebalance with a credit note.
        Dim VarFinanceBalance As Decimal
        VarFinanceBalance = CalculateFinanceSettlementDue(SINumber, InvoiceToOrFromID)

        'VarSellingPrice
        Dim VarSellingPrice As Decimal
        VarSellingPrice = GetSellingPrice(SINumber)

        'VarPartExchangeValue
        Dim VarPartExchangeValue As Decimal
        VarPartExchangeValue = GetPartExchangeValue()

        'VarLessFinanceLoanAmount
        Dim VarLessFinanceLoanAmount As Decimal
        ' Blank or non-numeric text counts as zero. CDec parses with the current culture.
        If IsNumeric(tbLoanAmount.Text) And tbLoanAmount.Text <> "" Then
            VarLessFinanceLoanAmount = CDec(tbLoanAmount.Text)
        Else
            VarLessFinanceLoanAmount = 0
        End If

        'VarLessDeposit
        Dim VarLessDeposit As Decimal
        If IsNumeric(tbDepositPaid.Text) And tbDepositPaid.Text <> "" Then
            VarLessDeposit = CDec(tbDepositPaid.Text)
        Else
            VarLessDeposit = 0
        End If

        'Test whether to create this as a bike exchange deal and bypass all other input created deals.

        Dim VarSalesInvoiceAmount As Decimal
        ' This is the bike exchange test: the selling price is exactly covered by part exchange,
        ' loan and deposit. Example: 3000 less 2000 part exchange, 500 loan and 500 deposit is 0.
        ' A road tax sale is then created and road tax joins the amount.
        If 0 = VarSellingPrice - VarPartExchangeValue - VarLessFinanceLoanAmount - VarLessDeposit Then
            CreateCashbookRoadTaxSale(SINumber, InvoiceToOrFromID)
            VarSalesInvoiceAmount = VarSellingPrice + AddonName + VarFinanceBalance + VarRoadTax - VarLessDeposit - VarLessFinanceLoanAmount - VarPartExchangeValue
        Else
            VarSalesInvoiceAmount = VarSellingPrice + AddonName + VarFinanceBalance
        End If

        'Create Vehicle Payments Outstanding
        Dim result = CreateCashbookVehiclePaymentOutstanding(SINumber, InvoiceToOrFromID, AddonName, VarSalesInvoiceAmount)

    End Sub
    ''' <summary>
    ''' Recreates the warranty purchase row only when none exists for the stock number. Nothing is
    ''' created when the sale has no invoice, no warranty type, a type missing from the Warranty
    ''' table, or a zero dealer cost.
    ''' </summary>
    Private Sub RestoreMissingWarrantyPurchase(ByVal SINumber As Integer)
        Dim CBWarrantyPurchase() As DataRow
        CBWarrantyPurchase = m1.ds.CBInvoices.Select("StockNumber = " & SINumber.ToString & " and Category = 'Warranty Purchases'")
        If CBWarrantyPurchase.Length > 0 Then Exit Sub

        Dim SalesInvoice As MTAv3DataSet.SalesInvoiceRow = Nothing
        SalesInvoice = m1.ds.SalesInvoice.FindByExStockNumber(SINumber)
        If SalesInvoice Is Nothing Then Exit Sub
        If SalesInvoice.IsWarranty_TypeNull Then Exit Sub

        Dim Warranty() As DataRow
        ' Single quotes in the warranty type are doubled so the Select filter stays a valid string
        ' literal.
        Warranty = m1.ds.Warranty.Select("WarrantyType = '" & SalesInvoice.Warranty_Type.Replace("'", "''") & "'")
        If Warranty.Length = 0 Then Exit Sub

        Dim WarrantyRecord As MTAv3DataSet.WarrantyRow = Nothing
        WarrantyRecord = m1.ds.Warranty.FindByWarrantyType(SalesInvoice.Warranty_Type)
        If WarrantyRecord Is Nothing Then Exit Sub

        ' Dealer cost is what is paid to the warranty company, so a zero cost leaves no purchase
        ' to record.
        If WarrantyRecord.DealerCost = 0 Then Exit Sub

        'Create this invoice
        Dim WarrantyPurchase As MTAv3DataSet.CBInvoicesRow = Nothing
        WarrantyPurchase = m1.ds.CBInvoices.NewCBInvoicesRow
        With WarrantyPurchase
            .InvoiceAmount = WarrantyRecord.DealerCost
            .VehicleInvoiceNumber = SINumber
            .StockNumber = SINumber
            .UserInvoice = False
            .InvoiceDate = SalesInvoice.DateOfSale.Date
            .Description = "Warranty purch. on stock no. " & SalesInvoice.ExStockNumber.ToString & "."
            .Category = "Warranty Purchases"
            .Reference = "Warranty: Stock no. " & SalesInvoice.ExStockNumber.ToString & "."
            .InvoiceToOrFrom = WarrantyRecord.Company
            ' The supplier is the warranty company by name only, with no contact ID.
            .SetInvoiceToOrFromIDNull()
            If WarrantyRecord.VAT = "Yes" Then
                .VAT = True
            Else
                .VAT = False
            End If

            .VATRate = m1.GetVATRateFromCategory("Warranty Purchases")
            .ShowOnInvoice = False
            .Balance = WarrantyRecord.DealerCost
        End With
        ' Commits any pending edit in the binding source before the new row is added and saved.
        m1.CBInvoicesSource.EndEdit()
        m1.ds.CBInvoices.AddCBInvoicesRow(WarrantyPurchase)
        m1.CBInvoicesTableAdapter.Update(WarrantyPurchase)
    End Sub

    ''' <summary>
    ''' New invoices price the warranty from the Warranty table by the combo box text, while
    ''' existing ones use the stored invoice. A null price or missing row gives 0.
    ''' </summary>
    Private Function GetWarrantySalePrice(ByVal isNewInvoice As IsNewSI, ByVal stockNo As Integer) As Decimal
        If isNewInvoice = IsNewSI.ExistingInvoice Then
            Dim SalesInvoice As MTAv3DataSet.SalesInvoiceRow = m1.ds.SalesInvoice.FindByExStockNumber(stockNo)
            If SalesInvoice Is Nothing Then Return 0
            If SalesInvoice.IsWarranty_DealerPriceNull Then Return 0
            Return SalesInvoice.Warranty_DealerPrice
        Else
            Dim Warranty As MTAv3DataSet.WarrantyRow = Nothing
            Warranty = m1.ds.Warranty.FindByWarrantyType(combobxWarranty.Text)
            If Warranty Is Nothing Then
                MessageBox.Show("Warranty not found in warrantis table.", "Please create a new warranty type in Settings/Preferences/Set up warranty values button.")
                Return 0
            Else
                If Warranty.IsDealerPriceNull Then Return 0
                Return Warranty.DealerPrice
            End If
        End If
    End Function
    ''' <summary>
    ''' This is the same lookup as GetWarrantySalePrice but returns dealer cost. It shows no message
    ''' when the warranty type is missing.
    ''' </summary>
    Private Function GetWarrantyPurchasePrice(isNewInvoice As IsNewSI, ByVal stockNo As Integer) As Decimal
        If isNewInvoice = IsNewSI.ExistingInvoice Then
            Dim SalesInvoice As MTAv3DataSet.SalesInvoiceRow = m1.ds.SalesInvoice.FindByExStockNumber(stockNo)
            If SalesInvoice Is Nothing Then Return 0
            If SalesInvoice.IsWarranty_DealerCostNull Then Return 0
            Return SalesInvoice.Warranty_DealerCost
        Else
            'This brings in the combobx
            Dim Warranty As MTAv3DataSet.WarrantyRow = Nothing
            Warranty = m1.ds.Warranty.FindByWarrantyType(combobxWarranty.Text)

            If Warranty Is Nothing Then
                Return 0
            Else
                If Warranty.IsDealerCostNull Then Return 0
                Return Warranty.DealerCost
            End If
        End If
    End Function
    ''' <summary>
    ''' Removes every 'Road Tax Purchases' row for the stock number through the shared binding
    ''' source.
    ''' </summary>
    Private Sub DeleteRoadTaxPurchaseInCashbook(ByVal SINumber As Integer)
        Dim CBFilter As String
        ' The filter is saved here and put back in Finally, which also runs after the early Exit
        ' Sub. Other users of CBInvoicesSource therefore get their own filter back.
        CBFilter = m1.CBInvoicesSource.Filter
        Try
            m1.CBInvoicesSource.Filter = "Category = 'Road Tax Purchases' and StockNumber = " & SINumber.ToString

            If m1.CBInvoicesSource.Count = 0 Then Exit Sub
            While m1.CBInvoicesSource.Count > 0
                Dim DV As System.Data.DataRowView = m1.CBInvoicesSource.Current
                m1.CBInvoicesSource.RemoveCurrent()
            End While
            ' Updating the whole table also sends any other pending CBInvoices changes, not only
            ' these deletions.
            m1.CBInvoicesTableAdapter.Update(m1.ds.CBInvoices)
        Catch ex As System.Exception
            m1.ErrorDetectedRestartMTA(ex.Message() & " Error in DeleteRoadTaxPurchaseInCashBook. fmSI-4107 Version:" & My.Application.Info.Version.ToString, forceRestart.restart)
        Finally
            'Go back to previous filter
            m1.CBInvoicesSource.Filter = CBFilter
        End Try

    End Sub
    Public Sub fmSI_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Set form to waiting circle.
        Me.Cursor = Cursors.WaitCursor

        FirstRowIndex = fm1.dgExStock.FirstDisplayedScrollingRowIndex

        Dim ThisStockNumber As Integer
        'Correct number for the DR
        If IsNumeric(lblStockNumber.Text) And lblStockNumber.Text <> "" Then
            ThisStockNumber = CInt(lblStockNumber.Text)
        Else
            'Set form to normal cursor.
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ' This local shadows the form's SI field, so loading never sets the field.
        Dim SI As MTAv3DataSet.SalesInvoiceRow
        Dim SIEXStockMargin As Decimal
        Try
            SI = m1.ds.SalesInvoice.FindByExStockNumber(ThisStockNumber)
            If SI Is Nothing Then
                'Set form to normal cursor.
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

            ' A null Exported flag is treated as not exported.
            If SI.IsExportedNull Then SI.Exported = 0

            'If the export value was 1 then do not allow the check box to get the VAT.
            If SI.Exported = 1 Then
                CheckBoxExported.CheckState = CheckState.Checked
            Else
                'Set it to 0 so no VAT on export
                CheckBoxExported.CheckState = CheckState.Unchecked

            End If

            ' The export box follows tbSalesPerson.Enabled, so it can be changed exactly when the
            ' sales fields can.
            CheckBoxExported.Enabled = Me.tbSalesPerson.Enabled

            'Call this if a sales invoice exists. In particular after closure and reopening.
            CheckWarrantyExistInSalesInvoice(ThisStockNumber)


            'Update the purchase invoice:
            Dim pi As MTAv3DataSet.PurchaseInvoiceRow
            pi = m1.ds.PurchaseInvoice.FindByStockNumber(ThisStockNumber)
            ' Without a purchase invoice the load stops here. The warranty charge and margin
            ' labels are then not filled.
            If pi Is Nothing Then
                Me.Cursor = Me.DefaultCursor
                Exit Sub
            End If

            ' While the label still reads "Make", the purchase invoice fields are not overwritten
            ' from the labels.
            If lblMake.Text = "Make" Then
            Else
                pi.Make = lblMake.Text
                If m1.mysettings.IsNIDealerNull Then m1.mysettings.NIDealer = False
                If m1.mysettings.NIDealer = True Then
                    'Set VATQualifying =true for NI dealers
                    If pi.IsGBtoNINull Then pi.GBtoNI = 0
                    ' For NI dealers, GBtoNI = 1 always makes the vehicle VAT qualifying and ticks
                    ' the box. For other dealers the checkbox decides and GBtoNI is reset to 0.
                    If pi.GBtoNI = 1 Then
                        pi.VATQualifying = True
                        CheckBoxVATQualifying.CheckState = CheckState.Checked
                    End If
                Else
                    If CheckBoxVATQualifying.CheckState = CheckState.Checked Then
                        pi.VATQualifying = True
                    Else
                        pi.VATQualifying = False
                    End If
                    pi.GBtoNI = 0
                End If
                If IsNumeric(lblMileage.Text) And lblMileage.Text <> "" Then pi.Mileage = CInt(lblMileage.Text)
                pi.Model = lblModel.Text
                pi.Reg = lblRegistration.Text
                pi.Plate = lblPlate.Text
                pi.EngineNumber = lblEngineNumber.Text
                pi.Colour = lblColour.Text
                pi.ChassisNumber = lblChassisNumber.Text
                If IsDate(lblDateOfReg.Text) Then pi.DOR = CDate(lblDateOfReg.Text)

                ' Only the margin for the selected sale type is refreshed; the other keeps its
                ' stored value.
                If radbtnRetail.Checked Then
                    pi.RetailMargin = m1.GetFullMarginsForPI(pi.StockNumber, False)
                Else
                    pi.TradeMargin = m1.GetFullMarginsForPI(pi.StockNumber, True)
                End If

                rtbPrivateComments.Text = pi.Private_Comments

                ' Days in stock is recounted up to today on every load.
                pi.DaysInStock = DateDiff(DateInterval.Day, pi.DateOfPurchase, Today.Date)
                ' A null MOT expiry is filled with the fixed 1900 date, so the field is never null
                ' after a load.
                If pi.IsMOTExpiryDateNull Then pi.MOTExpiryDate = New Date(1900, 1, 1)
            End If

        Catch ex As System.Exception
            ' Errors in this block are logged and loading carries on; no restart is forced.
            m1.AddLogOnLine(ex.Message & " Error on fmSI_load. fmSI-4116 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try
        Dim WSI As MTAv3DataSet.SalesInvoiceRow
        WSI = m1.ds.SalesInvoice.FindByExStockNumber(ThisStockNumber)

        Try
            If WSI Is Nothing Then
            Else
                If WSI.IsWarranty_DealerPriceNull Then
                    lblWarrantyCharge.Text = "No warranty charge applies."
                Else
                    ' A zero warranty price shows the same text as no warranty.
                    If WSI.Warranty_DealerPrice = 0 Then
                        lblWarrantyCharge.Text = "No warranty charge applies."
                    Else
                        ' Formatted with two decimals, a leading zero, no brackets for negatives,
                        ' and digit grouping.
                        lblWarrantyCharge.Text = "Warranty charge " & FormatCurrency(WSI.Warranty_DealerPrice, 2, TriState.True, TriState.False, TriState.True)
                    End If
                End If
            End If
        Catch ex As System.Exception
            m1.AddLogOnLine(ex.Message & " fmSI-3885 lable warranty charge error. Version:" & My.Application.Info.Version.ToString, "", LogCode.CodeError, 0)
        End Try

        'If this setting is true then display the contents.
        If m1.mysettings.DisplaySIVandMargins = True Then
            lblSalesMargin.Visible = True
        Else
            lblSalesMargin.Visible = False
        End If


        'If you need to display the margin then email in the DR function does not create the pxexcecssmargin correctly.
        If tbSIPXAllowance.Text = "" Or tbSIPXAllowance.Text = "None" Then
            'Send to the PX controls that nothgin exists.
            Me.SetPX(False)
        End If


        If CheckBoxExported.CheckState = CheckState.Checked Then
            SIEXStockMargin = ExStockSalesAnalysis(fmSI.ShowMarginForm.DoNOTDisplayMarginForm, fmSI.Exported.IsExport, CInt(lblStockNumber.Text))
        Else
            SIEXStockMargin = ExStockSalesAnalysis(fmSI.ShowMarginForm.DoNOTDisplayMarginForm, fmSI.Exported.NotExported, CInt(lblStockNumber.Text))
        End If

        lblSalesMargin.Text = "Margin ex-VAT = " & FormatCurrency(SIEXStockMargin, 2, TriState.True, TriState.False, TriState.True)
        If SIEXStockMargin < 0 Then
            lblSalesMargin.ForeColor = Color.Red
        Else
            lblSalesMargin.ForeColor = Color.Blue
        End If

        'Set the bike to export or not for cashbook invoices.
        Try
            ' Writes the checkbox state back to the invoice row so the cashbook entries for this
            ' sale use the same export flag.
            If CheckBoxExported.Checked Then
                WSI.Exported = 1
            Else
                WSI.Exported = 0
            End If
        Catch ex As System.Exception
            m1.ErrorDetectedRestartMTA(ex.Message() & " fmSI-4278 + Version:" & My.Application.Info.Version.ToString() & vbNewLine & ex.ToString, forceRestart.restart)
        End Try

        'Set form to normal cursor.
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' One handler serves both view and email. sender.ToString includes the clicked button's text
    ''' and is passed on to PrintSalesInvoice.
    ''' </summary>
    Private Sub btnViewSalesInvoice_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnViewSalesInvoice.Click, btnEmail.Click '(GROUP 1 sales invoice)
        Try
            'Set form to waiting circle.
            Me.Cursor = Cursors.WaitCursor

            ValidateSI()

            Dim ThisStockNumber As Integer

            If IsNumeric(lblStockNumber.Text) Then
                ThisStockNumber = CInt(lblStockNumber.Text)
            Else
                'Set form to normal cursor.
                Me.Cursor = Cursors.Default
                'Set allow to close to false if there is a problem.
                Me.CanClose = False
                Exit Sub
            End If

            m1.CheckForExistingCBPXSettlement(ThisStockNumber)

            'This restores the coombobox to its original state if not required.
            Try
                Dim Sale As MTAv3DataSet.SalesInvoiceRow
                Sale = m1.ds.SalesInvoice.FindByExStockNumber(ThisStockNumber)
                If Sale Is Nothing Then
                    'Set form to normal cursor.
                    Me.Cursor = Cursors.Default
                    'Set allow to close to false if there is a problem.
                    Me.CanClose = False

                    Exit Sub
                End If

                ' A sale with no warranty type shows the no-warranty text in the combo box. Errors
                ' in this step are ignored.
                If Sale.IsWarranty_TypeNull Then
                    combobxWarranty.Text = "No warranty implied or given"
                End If
            Catch ex As Exception
            End Try

            'Verify and Print invoice
            If ThisStockNumber > 0 Then
                Try
                    If Not PrintSalesInvoice(ThisStockNumber, sender.ToString) Then
                        'Set form to normal cursor.
                        Me.Cursor = Cursors.Default

                        'Set allow to close to false if there is a problem.
                        Me.CanClose = False
                        Exit Sub
                    End If
                Catch ex As Exception
                    'Set form to normal cursor.
                    Me.Cursor = Cursors.Default
                    'Set allow to close to false if there is a problem.
                    Me.CanClose = False
                    Exit Sub
                End Try
            Else
                'Set form to normal cursor.
                Me.Cursor = Cursors.Default
                'Set allow to close to false if there is a problem.
                Me.CanClose = False
                Exit Sub
            End If

            'Set form to normal cursor.
            Me.Cursor = Cursors.Default

        Catch ex As System.Exception
            MessageBox.Show(ex.Message, "Error printing vehicle sales invoice.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            m1.AddLogOnLine(ex.Message & " si4563 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)

        Finally
            'Set form to normal cursor.
            Me.Cursor = Cursors.Default
            ' CanClose always ends False, on success as well as on failure.
            Me.CanClose = False
        End Try
    End Sub
    Private Sub btnFirst_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFirst.MouseEnter, btnLast.MouseEnter, btnNext.MouseEnter, btnPrevious.MouseEnter, btnFinanceCo.MouseEnter, btnPurchaser.MouseEnter, btnEnterPayments.MouseEnter, btnViewPI.MouseEnter, btnViewSalesInvoice.MouseEnter, btnViewPX.MouseEnter, btnPDI.MouseEnter, btnGetDataCheck.MouseEnter, btnSalesAnalysis.MouseEnter, btnPXFinanceOutstanding.MouseEnter, btnEmail.MouseEnter
        EnterButton(sender)
    End Sub
    Private Sub btnFirst_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFirst.MouseLeave, btnLast.MouseLeave, btnNext.MouseLeave, btnPrevious.MouseLeave, btnFinanceCo.MouseLeave, btnPurchaser.MouseLeave, btnEnterPayments.MouseLeave, btnViewPI.MouseLeave, btnViewSalesInvoice.MouseLeave, btnViewPX.MouseLeave, btnPDI.MouseLeave, btnGetDataCheck.MouseLeave, btnSalesAnalysis.MouseLeave, btnPXFinanceOutstanding.MouseLeave, btnEmail.MouseLeave
        LeaveButton(sender)
    End Sub
    Private Sub tbPXReg_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbPXVIN.EnabledChanged, tbPXDrs.EnabledChanged, tbPXFuel.EnabledChanged, tbPXEngcc.EnabledChanged, tbPXEngine.EnabledChanged, tbPXMileage.EnabledChanged, tbPXPlate.EnabledChanged, tbPXDOR.EnabledChanged, tbPXModel.EnabledChanged, tbPXMake.EnabledChanged, tbPXGears.EnabledChanged, tbPXReg.EnabledChanged, tbPXSeats.EnabledChanged
        ChangeBackColorOnDisables(sender)
    End Sub
    Public Sub ChangeBackColorOnDisables(ByVal ThisTextBox As TextBox)
        If ThisTextBox.Enabled Then
            ThisTextBox.BackColor = SystemColors.Window
        Else
            ' Disabled part-exchange fields take the ButtonFace colour so they read as not
            ' editable.
            ThisTextBox.BackColor = SystemColors.ButtonFace
        End If
    End Sub
    Private Sub ComboBoxPXColour_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxPXColour.EnabledChanged
        If ComboBoxPXColour.Enabled Then
            ComboBoxPXColour.BackColor = SystemColors.Window
        Else
            ComboBoxPXColour.BackColor = SystemColors.ButtonFace
        End If
    End Sub
    Private Sub btnFirst_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFirst.EnabledChanged, btnLast.EnabledChanged, btnNext.EnabledChanged, btnPrevious.EnabledChanged, btnFinanceCo.EnabledChanged, btnPurchaser.EnabledChanged, btnEnterPayments.EnabledChanged, btnViewPI.EnabledChanged, btnViewSalesInvoice.EnabledChanged, btnViewPX.EnabledChanged, btnGetDataCheck.EnabledChanged, btnSalesAnalysis.EnabledChanged, btnEmail.EnabledChanged
        EnableBorderOnButton(sender)
    End Sub

End Class
