' Builds and updates cashbook invoice rows tied to a vehicle stock number: warranty sales and
' purchases, road tax purchases and supplies, and finance on a sale. Each creator looks up the
' sales or purchase invoice row keyed by the stock number. It then checks the cashbook table for a
' row of the same category with a Select filter, and either edits that row or builds a new one.
' The row is written back through m1.CBInvoicesTableAdapter, and the amount recorded is returned,
' or 0. Amounts and dates come from form controls (tbRoadTax, combobxWarranty, dttmpkrDateOfSale,
' lblPurchaserName) or from warranty and invoice rows, so the form must be filled in before these
' run. Summing helpers scan every cashbook row for a stock number, and small helpers parse text
' boxes and build description text.
Partial Public Class fmSI
    Inherits Form

#Region "Cashbook"

#Region "Cashbook finance settlement"

#Region "Yet unused code for cashbook finance settlement"

    ''' <summary>
    ''' Returns 0 when no finance invoice is needed for the stock number or the loan amount is null.
    ''' Otherwise it resolves the finance company, fills one new cashbook row for the loan amount,
    ''' saves it and returns that amount. The row is added and saved only when a finance company row
    ''' is found; with none found the new row stays detached and 0 is returned.
    ''' </summary>
    Private Function CreateCashbookFinance(SINumber As Integer, InvoiceToOrFromID As String) As Decimal

        ' add cashbook invoice finance invoice from company
        Dim FCRow As MTAv3DataSet.FinanceCompaniesRow = Nothing

        ' Guard on the stock number: nothing is built unless the check reports a finance invoice
        ' is needed.
        If CheckTrueIfFinanceInvoiceNeededExistsforStockNumber(SINumber) = False Then

            Return 0

        End If

        Dim SIp As MTAv3DataSet.SalesInvoiceRow

        ' The sales and purchase invoice rows are both looked up by the same stock number, which
        ' serves as their key.
        SIp = m1.ds.SalesInvoice.FindByExStockNumber(SINumber)

        Dim PIp As MTAv3DataSet.PurchaseInvoiceRow

        PIp = m1.ds.PurchaseInvoice.FindByStockNumber(SINumber)

        Dim CBIp As MTAv3DataSet.CBInvoicesRow

        Dim FinanceAmount As Decimal

        Try

            ' The label holds the finance ID derived from the sales invoice's company name; it is
            ' the fallback key when the invoice's own FinanceID matches no finance company row.
            ' Any exception in this block is logged and execution carries on, with FCRow possibly
            ' still Nothing.
            lblFinanceID.Text = GetFinanceID(SIp.FinanceCompany_Company).ToString

            FCRow = m1.ds.FinanceCompanies.FindByFinanceNumber(CInt(SIp.FinanceID))

            If FCRow Is Nothing Then

                If IsNumeric(lblFinanceID.Text) Then
                    FCRow = m1.ds.FinanceCompanies.FindByFinanceNumber(CInt(lblFinanceID.Text))
                Else

                    If IsNumeric(lblFinanceID.Text) Then
                        FCRow = m1.ds.FinanceCompanies.FindByFinanceNumber(CInt(lblFinanceID.Text))
                    End If

                End If

            End If

        Catch ex As Exception

            AddLogOnLine(ex.Message + " Error in creating Cashbook finance.  fmSI-2958 Version" + My.Application.Info.Version.ToString,
                            ex.ToString, LogCode.CodeError, 0)

        End Try

        ' NewCBInvoicesRow creates a detached row with the table's schema; it joins the table only
        ' when Rows.Add runs further down.
        CBIp = m1.ds.CBInvoices.NewCBInvoicesRow


        If SIp.IsFinanceCompany_LoanAmountNull Then

            Return 0

        End If

        FinanceAmount = SIp.FinanceCompany_LoanAmount

        With CBIp
            ' The finance company side is identified by the sales invoice's FinanceID rather than
            ' a customer ID.
            .InvoiceToOrFromID = SIp.FinanceID
            ' the amount to be paid when invoice creates a negative amount (money to be paid out by MTA)
            .InvoiceAmount = FinanceAmount
            .VehicleInvoiceNumber = SINumber
            .StockNumber = SINumber
            .UserInvoice = True
            .InvoiceDate = SIp.DateOfSale
            ' With no colour recorded, only the make is used, e.g. "Finance on Ford."; with a
            ' colour of "Red" the text becomes "Finance on Red Ford.", taking the make from the
            ' purchase invoice.
            If SIp.IsVehicleSold_ColourNull Then
                .Description = "Finance on " + SIp.Make + "."
            Else
                .Description = "Finance on " + SIp.VehicleSold_Colour + " " + PIp.Make + "."
            End If
            .Category = "Vehicle Finance"
            .Reference = "Finance  Stock no. " + SIp.ExStockNumber.ToString

            ' No finance company found: nothing is saved and control falls through to Return 0
            ' after the With block.
            If FCRow Is Nothing Then

            Else
                .InvoiceToOrFrom = FCRow.CompanyName
                .VAT = False
                .VATRate = 0
                .ShowOnInvoice = False
                ' Balance starts equal to the full amount, since nothing has been settled yet.
                .Balance = FinanceAmount
                .ECM = SIp.ecm

                Try

                    ' The row must be in the table before Update, so the adapter sees it as an
                    ' added row and issues an insert for it alone.
                    m1.ds.CBInvoices.Rows.Add(CBIp)
                    m1.CBInvoicesSource.EndEdit()
                    m1.CBInvoicesTableAdapter.Update(CBIp)

                Catch ex As Exception

                    ' A failed save is passed to m1.ErrorDetectedRestartMTA with the restart flag
                    ' instead of being handled here.
                    m1.ErrorDetectedRestartMTA(ex.Message + " fmSI-3079 + Version" + My.Application.Info.Version.ToString + vbNewLine + ex.ToString, forceRestart.restart)

                End Try

                Return FinanceAmount

            End If

        End With

        Return 0

    End Function

    ''' <summary>
    ''' Scans every finance company and keeps the largest FinanceNumber, starting from 1. Numbers 3,
    ''' 7 and 5 give 7, and an empty table gives 1. The value returned is the current maximum
    ''' itself.
    ''' </summary>
    Private Function GetNewFinanceId() As Integer

        Dim maxNumber As Integer = 1


        For Each FCRow As MTAv3DataSet.FinanceCompaniesRow In m1.ds.FinanceCompanies

            If FCRow.FinanceNumber >= maxNumber Then

                maxNumber = FCRow.FinanceNumber

            End If

        Next

        Return maxNumber

    End Function

#End Region

#End Region


#Region "Cashbook Warranty"

    ''' <summary>
    ''' Reloads the cashbook table from the database first, so the Select below sees stored rows,
    ''' then updates the existing "Warranty Sales" row for the stock number or creates one. The
    ''' update path prices from the warranty chosen in combobxWarranty. The new-row path prices from
    ''' the sales invoice's Warranty_DealerPrice and takes VAT from the warranty type stored on the
    ''' invoice. Returns the dealer price saved, or 0 when there is no warranty, no price, or an
    ''' error.
    ''' </summary>
    Private Function CreateCashbookWarrantySale(SINumber As Integer, isANewSalesInvoice As IsNewSI) As Decimal

        ''add warranty sold invoice
        m1.CBInvoicesTableAdapter.Fill(m1.ds.CBInvoices)

        Dim CBInvoicesRow() As DataRow

        ' The stock number is an integer, so it goes into the filter unquoted; only the first
        ' matching row is ever used below.
        CBInvoicesRow = m1.ds.CBInvoices.Select("StockNumber = " + SINumber.ToString + " And Category = 'Warranty Sales'")

        ' The shared SI field is set here and read by the rest of the method. A missing sales
        ' invoice is logged and shown to the user, but the method does not return at this point.
        SI = m1.ds.SalesInvoice.FindByExStockNumber(SINumber)

        If SI Is Nothing Then

            AddLogOnLine("Error creating warranty sales invoice.  fmSI-3154", "Version:" + My.Application.Info.Version.ToString,
                   LogCode.CodeError, 0)

            MessageBox.Show("Error creating warranty sales invoice.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End If

        Try

            If CBInvoicesRow.Length <> 0 Then

                Dim CBIp As MTAv3DataSet.CBInvoicesRow

                ' The typed row is fetched by invoice number so typed properties can be set.
                ' Balance and InvoiceToOrFromID are written through the untyped DataRow, which is
                ' the same row object from the same table.
                CBIp = m1.ds.CBInvoices.FindByInvoiceNumber(CInt(CBInvoicesRow(0)("InvoiceNumber")))


                Dim WARRp As MTAv3DataSet.WarrantyRow = Nothing

                WARRp = m1.ds.Warranty.FindByWarrantyType(Me.combobxWarranty.Text)

                If WARRp Is Nothing Then

                    Return 0

                Else

                    If WARRp.IsDealerPriceNull = True Then

                        Return 0

                    Else
                        ' Only a positive dealer price changes the row; zero or a negative price
                        ' leaves it as it was and returns 0.
                        If WARRp.DealerPrice > 0 Then

                            With CBInvoicesRow(0)
                                If WARRp.IsDealerPriceNull Then
                                    .Item("Balance") = 0
                                Else
                                    .Item("Balance") = WARRp.DealerPrice
                                End If
                            End With
                            CBIp.Category = "Warranty Sales"
                            CBIp.Description = "Warranty sale on stock no. " + SINumber.ToString + "."
                            CBIp.InvoiceAmount = WARRp.DealerPrice
                            CBIp.InvoiceDate = Me.dttmpkrDateOfSale.Value.Date

                            ' The purchaser's company name is used when present and non-empty;
                            ' otherwise the purchaser's personal name is used.
                            If SI.IsPurchaser_CompanyNameNull Or SI.Purchaser_CompanyName = "" Then
                                CBIp.InvoiceToOrFrom = SI.Purchaser_Name
                            Else
                                CBIp.InvoiceToOrFrom = SI.Purchaser_CompanyName
                            End If

                            With CBInvoicesRow(0)
                                If SI.IsPurchaser_IDNull Then
                                    ' On this update path a null purchaser ID is stored as an
                                    ' empty string, whereas the new-row path below stores a
                                    ' database null.
                                    .Item("InvoiceToOrFromID") = ""
                                Else
                                    .Item("InvoiceToOrFromID") = SI.Purchaser_ID.ToString
                                End If
                            End With

                            CBIp.Reference = "Warranty: Stock no. " + SINumber.ToString
                            CBIp.StockNumber = SINumber
                            CBIp.UserInvoice = True
                            ' The warranty's VAT flag is text, and only the exact value "Yes"
                            ' counts; the rate is then looked up for the "Warranty Sales"
                            ' category.
                            If WARRp.VAT = "Yes" Then
                                CBIp.VAT = True
                                CBIp.VATRate = GetVATRateFromCategory("Warranty Sales")
                            Else
                                CBIp.VAT = False
                                CBIp.VATRate = 0
                            End If
                            CBIp.VehicleInvoiceNumber = SINumber
                            ' EndEdit commits pending binding-source edits before the adapter
                            ' writes this one modified row.
                            m1.CBInvoicesSource.EndEdit()
                            m1.CBInvoicesTableAdapter.Update(CBIp)

                            Return WARRp.DealerPrice

                        Else
                            Return 0
                        End If

                    End If

                End If

            Else

                Dim CBIp As MTAv3DataSet.CBInvoicesRow

                CBIp = m1.ds.CBInvoices.NewCBInvoicesRow

                Dim SIp As MTAv3DataSet.SalesInvoiceRow

                SIp = SI

                ' A zero price on the invoice ends the method with 0, and the new row is never
                ' added to the table.
                If SI.Warranty_DealerPrice = 0 Then

                    CBIp.Balance = 0

                    Return 0

                Else

                    If SI.Warranty_DealerPrice = Nothing Then

                        Return 0
                    Else

                        CBIp.Balance = SI.Warranty_DealerPrice
                    End If

                End If

                CBIp.Category = "Warranty Sales"
                CBIp.Description = "Warranty sale on stock no. " + SINumber.ToString + "."
                CBIp.InvoiceAmount = SI.Warranty_DealerPrice
                CBIp.InvoiceDate = Me.dttmpkrDateOfSale.Value.Date
                If SI.IsPurchaser_CompanyNameNull Or SI.Purchaser_CompanyName = "" Then
                    CBIp.InvoiceToOrFrom = SI.Purchaser_Name
                Else
                    CBIp.InvoiceToOrFrom = SI.Purchaser_CompanyName
                End If
                If SI.IsPurchaser_IDNull() Then
                    CBIp.SetInvoiceToOrFromIDNull()
                Else
                    CBIp.InvoiceToOrFromID = SI.Purchaser_ID.ToString
                End If

                CBIp.Reference = "Warranty: Stock no. " + SINumber.ToString
                CBIp.StockNumber = SINumber
                CBIp.UserInvoice = True

                Dim WARRp As MTAv3DataSet.WarrantyRow

                ' VAT comes from the warranty type recorded on the sales invoice, not from the
                ' combo box used on the update path.
                WARRp = m1.ds.Warranty.FindByWarrantyType(SI.Warranty_Type)
                If WARRp.VAT = "Yes" Then
                    CBIp.VAT = True
                    CBIp.VATRate = GetVATRateFromCategory("Warranty Sales")
                Else
                    CBIp.VAT = False
                    CBIp.VATRate = 0
                End If
                CBIp.VehicleInvoiceNumber = SINumber
                ' The row is added to the table and then inserted by Update. The value returned
                ' comes from the warranty table row, not from the invoice's Warranty_DealerPrice
                ' written above.
                m1.ds.CBInvoices.Rows.Add(CBIp)
                m1.CBInvoicesTableAdapter.Update(CBIp)

                Return WARRp.DealerPrice

            End If

        Catch ex As Exception

            ' Any exception is shown to the user and logged, and 0 is returned; a save that
            ' already went through is not undone.
            MessageBox.Show("Error creating warranty sale in Cashbook.", "Warranty sold invoice failed.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            AddLogOnLine(ex.Message + " si-3171 Version:" + My.Application.Info.Version.ToString,
                    ex.ToString, LogCode.CodeError, 0)

            Return 0

        End Try

    End Function

    ''' <summary>
    ''' Records a warranty bought from a warranty company against the stock number, without
    ''' reloading the table first, so the Select sees only rows already in memory. An existing
    ''' "Warranty Purchases" row is overwritten with the DealerCost of the warranty in
    ''' combobxWarranty. Otherwise a new row is built from the sales invoice's Warranty_DealerCost.
    ''' Both paths return 0 unless the combo box names a warranty with a positive DealerCost.
    ''' </summary>
    Private Function CreateCashbookWarrantyPurchase(SINumber As Integer, isANewSalesInvoice As IsNewSI) As Decimal

        'add cashbook warranty purchase invoice

        Dim CBInvoicesRows As DataRow()

        CBInvoicesRows = m1.ds.CBInvoices.Select("StockNumber = " + SINumber.ToString + " and Category = 'Warranty Purchases'")

        Try

            If CBInvoicesRows.Length <> 0 Then

                Dim WARRp As MTAv3DataSet.WarrantyRow = Nothing

                WARRp = m1.ds.Warranty.FindByWarrantyType(Me.combobxWarranty.Text)

                If WARRp Is Nothing Then

                    Return 0

                Else
                    ' Zero or negative cost means no purchase is recorded and 0 is returned.
                    If WARRp.DealerCost > 0 Then

                        If WARRp Is Nothing Then

                            Return 0

                        Else

                            With CBInvoicesRows(0)

                                If WARRp.IsDealerCostNull Then
                                    .Item("Balance") = 0
                                Else
                                    .Item("Balance") = WARRp.DealerCost
                                End If

                                ' Fields on this path are set by column name through DataRow.Item,
                                ' so a misspelt column name only fails at run time, where the
                                ' Catch below turns it into a message and 0.
                                .Item("Category") = "Warranty Purchases"
                                .Item("Description") = "Warranty purch. on stock no. " + SINumber.ToString + "."
                                .Item("InvoiceAmount") = WARRp.DealerCost
                                .Item("InvoiceDate") = Me.dttmpkrDateOfSale.Value.Date

                                ' SI is refreshed here. A missing sales invoice is logged and
                                ' reported, and the update still continues, because no field set
                                ' below reads SI.
                                SI = m1.ds.SalesInvoice.FindByExStockNumber(SINumber)

                                If SI Is Nothing Then
                                    AddLogOnLine("Error creating warranty purchase invoice.  fmSI-3359", "Version:" + My.Application.Info.Version.ToString,
                                                 LogCode.CodeError, 0)
                                    MessageBox.Show("Error creating warranty purchase invoice.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                End If

                                .Item("InvoiceToOrFrom") = WARRp.Company
                                .Item("InvoiceToOrFromID") = Nothing
                                .Item("Reference") = "Warranty: Stock no. " + SINumber.ToString
                                .Item("StockNumber") = SINumber
                                ' UserInvoice False marks the row as system-generated, unlike the
                                ' warranty sale rows; FinanceSettlementOnPX and
                                ' CalculateFinanceSettlementDue filter on this flag.
                                .Item("UserInvoice") = False
                                If WARRp.VAT = "Yes" Then
                                    .Item("VAT") = True
                                    ' On this path the rate is looked up for the "Vehicle Payments
                                    ' Outstanding" category, while the new-row path uses "Warranty
                                    ' Sales".
                                    .Item("VATRate") = GetVATRateFromCategory("Vehicle Payments Outstanding")
                                Else
                                    .Item("VAT") = False
                                    .Item("VATRate") = 0D
                                End If
                                .Item("VehicleInvoiceNumber") = SINumber
                                m1.CBInvoicesSource.EndEdit()
                                m1.CBInvoicesTableAdapter.Update(CBInvoicesRows(0))

                                Return WARRp.DealerPrice

                            End With

                        End If
                    Else
                        Return 0
                    End If

                End If

            Else

                Dim WARRp As MTAv3DataSet.WarrantyRow = Nothing

                ' Even on the new-row path, the combo box warranty must exist and have a positive
                ' DealerCost, although the amount itself comes from the invoice.
                WARRp = m1.ds.Warranty.FindByWarrantyType(Me.combobxWarranty.Text)

                If WARRp Is Nothing Then

                    Return 0

                Else
                    If WARRp.DealerCost > 0 Then

                        If WARRp Is Nothing Then

                            Return 0

                        Else

                            Dim CBIp As MTAv3DataSet.CBInvoicesRow

                            CBIp = m1.ds.CBInvoices.NewCBInvoicesRow

                            SI = m1.ds.SalesInvoice.FindByExStockNumber(SINumber)

                            If SI Is Nothing Then

                                AddLogOnLine("Error creating warranty purchase invoice.  fmSI-3310", "Verion: " + My.Application.Info.Version.ToString,
                                  LogCode.CodeError, 0)

                                ' Without a sales invoice, 0 is returned and the new row stays
                                ' detached.
                                Return 0

                            Else

                                With SI

                                    ' A zero cost on the invoice still creates a row, with a
                                    ' Balance and InvoiceAmount of 0.
                                    If .Warranty_DealerCost = 0 Then
                                        CBIp.Balance = 0
                                    Else
                                        CBIp.Balance = SI.Warranty_DealerCost
                                    End If

                                    CBIp.Category = "Warranty Purchases"
                                    CBIp.Description = "Warranty purch. on stock no. " + SINumber.ToString + "."
                                    CBIp.InvoiceAmount = SI.Warranty_DealerCost
                                    CBIp.InvoiceDate = Me.dttmpkrDateOfSale.Value.Date

                                    ' The payee is the warranty company from the combo box
                                    ' warranty; it has no ID, so the ID column is set to null.
                                    CBIp.InvoiceToOrFrom = WARRp.Company
                                    CBIp.SetInvoiceToOrFromIDNull()
                                    CBIp.Reference = "Warranty: Stock no. " + SINumber.ToString
                                    CBIp.StockNumber = SINumber
                                    CBIp.UserInvoice = False
                                    Dim WARRp2 As MTAv3DataSet.WarrantyRow

                                    ' VAT and the return value come from the warranty type stored
                                    ' on the sales invoice, which can differ from the combo box
                                    ' selection checked above.
                                    WARRp2 = m1.ds.Warranty.FindByWarrantyType(SI.Warranty_Type)
                                    If WARRp2.VAT = "Yes" Then
                                        CBIp.VAT = True
                                        CBIp.VATRate = GetVATRateFromCategory("Warranty Sales")
                                    Else
                                        CBIp.VAT = False
                                        CBIp.VATRate = 0
                                    End If
                                    CBIp.VehicleInvoiceNumber = SINumber
                                    ' EndEdit runs first, then the row is added and inserted
                                    ' through the adapter.
                                    m1.CBInvoicesSource.EndEdit()
                                    m1.ds.CBInvoices.AddCBInvoicesRow(CBIp)
                                    m1.CBInvoicesTableAdapter.Update(CBIp)

                                    Return WARRp2.DealerPrice

                                End With

                            End If

                        End If
                    Else
                        Return 0
                    End If

                End If

            End If

        Catch ex As Exception

            MessageBox.Show("Error creating warranty purchase in Cashbook.", "Warranty purchase invoice failed.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            AddLogOnLine(ex.Message + " si-3387 Version:" + My.Application.Info.Version.ToString,
                                ex.ToString, LogCode.CodeError, 0)

            Return 0

        End Try

    End Function

#End Region


#Region "Cashbook Road Tax"

    ''' <summary>
    ''' Parses tbRoadTax; blank or non-numeric text gives 0, and then nothing is written. With a
    ''' positive amount and a purchase invoice present, it adds a "Road Tax Purchases" row only if
    ''' none exists yet for the stock number; an existing row is left unchanged. Returns the parsed
    ''' amount whether or not a row was added, except 0 when the purchase invoice is missing. For
    ''' example, "165" creates a row and returns 165, and a second call returns 165 without adding
    ''' another row.
    ''' </summary>
    Private Function CreateCashbookRoadTaxPurchase(SINumber As Integer, InvoiceToOrFrom As String) As Decimal 'purchases (paid for, added to Purchases Ordinary)

        ' ' add cashbook road tax pufchase invoice

        Dim RoadTaxAmount As Decimal

        ' The IsNumeric check guards CDec, which would throw on text such as "abc".
        If IsNumeric(Me.tbRoadTax.Text) = True And Me.tbRoadTax.Text <> "" Then

            RoadTaxAmount = CDec(Me.tbRoadTax.Text)

        Else

            RoadTaxAmount = 0

        End If


        If RoadTaxAmount > 0 Then

            Dim PIp As MTAv3DataSet.PurchaseInvoiceRow = Nothing
            PIp = m1.ds.PurchaseInvoice.FindByStockNumber(SINumber)
            ' The purchase invoice supplies the registration used in the description and
            ' reference, so without it nothing is built.
            If PIp Is Nothing Then

                Return 0

            End If


            Dim CBInvoicesRows() As DataRow

            CBInvoicesRows = m1.ds.CBInvoices.Select("StockNumber = " + SINumber.ToString + " and Category = 'Road Tax Purchases'")


            If CBInvoicesRows.Length = 0 Then

                Dim CBIp As MTAv3DataSet.CBInvoicesRow

                CBIp = m1.ds.CBInvoices.NewCBInvoicesRow()

                With CBIp

                    .Balance = RoadTaxAmount
                    .Category = "Road Tax Purchases"
                    .Description = "Road tax purchased for stock no. " + SINumber.ToString + " Reg:" + PIp.Reg + "."
                    .InvoiceAmount = RoadTaxAmount
                    .InvoiceDate = Me.dttmpkrDateOfSale.Value.Date
                    .InvoiceToOrFrom = InvoiceToOrFrom
                    ' The road tax supplier has no cashbook ID, so the ID column is set to null.
                    .SetInvoiceToOrFromIDNull()
                    .Reference = "RFL purchased: Stock no. " + SINumber.ToString + " Reg " + PIp.Reg + "."
                    .StockNumber = SINumber
                    .UserInvoice = False
                    .VAT = False
                    .VATRate = 0
                    .VehicleInvoiceNumber = SINumber

                    Try

                        ' The row is added and saved only when no column errors are set on it;
                        ' otherwise nothing is stored, but the amount is still returned.
                        If .HasErrors = False Then
                            m1.CBInvoicesSource.EndEdit()
                            m1.ds.CBInvoices.Rows.Add(CBIp)
                            m1.CBInvoicesTableAdapter.Update(CBIp)
                        End If


                    Catch ex As Exception

                        m1.ErrorDetectedRestartMTA(ex.Message + " fmSI-3361 + Version:" + My.Application.Info.Version.ToString + vbNewLine + ex.ToString, forceRestart.restart)

                    End Try


                End With

            End If

        End If

        Return RoadTaxAmount

    End Function

    ''' <summary>
    ''' The customer-side counterpart of CreateCashbookRoadTaxPurchase. It writes a "Road Tax
    ''' Supplies" row charged to the name in lblPurchaserName, with the ID taken from the sales
    ''' invoice's Purchaser_ID. It is created once per stock number, and returns the parsed amount,
    ''' or 0 if the purchase invoice is missing.
    ''' </summary>
    Private Function CreateCashbookRoadTaxSale(SINumber As Integer, InvoiceToOrFromID As String) As Decimal 'debtors owing (amount we will receive from customer for road tax, added to Sales/Debtors)

        ' add cashbook road tax sale invoice
        Dim RoadTaxAmount As Decimal
        ' CustomerID keeps its default of 0 when there is no sales invoice or the purchaser ID is
        ' null, so the row is then stored with the ID "0".
        Dim CustomerID As Integer

        If IsNumeric(Me.tbRoadTax.Text) = True And Me.tbRoadTax.Text <> "" Then
            RoadTaxAmount = CDec(Me.tbRoadTax.Text)
        Else
            RoadTaxAmount = 0
        End If

        If RoadTaxAmount > 0 Then

            Dim SIp As MTAv3DataSet.SalesInvoiceRow = Nothing
            SIp = m1.ds.SalesInvoice.FindByExStockNumber(SINumber)
            If SIp Is Nothing Then
            Else
                If SIp.IsPurchaser_IDNull Then
                Else
                    CustomerID = SIp.Purchaser_ID
                End If
            End If

            Dim PIp As MTAv3DataSet.PurchaseInvoiceRow
            PIp = m1.ds.PurchaseInvoice.FindByStockNumber(SINumber)

            ' Even with a positive amount, a missing purchase invoice means no row and a result of
            ' 0.
            If PIp Is Nothing Then
                Return 0
            End If

            Dim SalesInvoicesRows() As DataRow

            SalesInvoicesRows = m1.ds.CBInvoices.Select("StockNumber = " + SINumber.ToString + " and Category = 'Road Tax Supplies'")


            ' An existing supply row for the stock number is left as it is, and the amount is
            ' still returned.
            If SalesInvoicesRows.Length = 0 Then

                Dim CBIp As MTAv3DataSet.CBInvoicesRow = Nothing

                CBIp = m1.ds.CBInvoices.NewCBInvoicesRow()


                With CBIp

                    .Balance = RoadTaxAmount
                    .Category = "Road Tax Supplies"
                    .Description = "Road tax supplied for stock no. " + SINumber.ToString + " Reg:" + PIp.Reg + "."
                    .InvoiceAmount = RoadTaxAmount
                    .InvoiceDate = Me.dttmpkrDateOfSale.Value.Date
                    .InvoiceToOrFrom = lblPurchaserName.Text
                    .InvoiceToOrFromID = CustomerID.ToString
                    .Reference = "RFL supplied: Stock no. " + SINumber.ToString + " Reg " + PIp.Reg + "."
                    .StockNumber = SINumber
                    .UserInvoice = True
                    .VAT = False
                    .VATRate = 0
                    .VehicleInvoiceNumber = SINumber

                    Try

                        m1.CBInvoicesSource.EndEdit()
                        m1.ds.CBInvoices.Rows.Add(CBIp)
                        m1.CBInvoicesTableAdapter.Update(CBIp)

                    Catch ex As Exception

                        m1.ErrorDetectedRestartMTA(ex.Message + " fmSI-3425 + Version:" + My.Application.Info.Version.ToString + vbNewLine + ex.ToString, forceRestart.restart)

                    End Try

                End With


            End If

            Return RoadTaxAmount

        Else

            Return RoadTaxAmount

        End If


    End Function

#End Region

    ''' <summary>
    ''' Sums InvoiceAmount over every cashbook row whose stock number matches, whose
    ''' InvoiceToOrFromID string equals the given ID exactly, and whose ShowOnInvoice flag is set.
    ''' For example, two such rows of 100 and 50 give 150. Rows with a null stock number are
    ''' skipped. Any exception returns 0 rather than a partial sum.
    ''' </summary>
    Public Function AdditionalUnpaidInvoicesToCustomer(SINumber As Integer, InvoiceToOrFromID As String) As Decimal

        ' Adds all outstanding invoices from this customer to this stock number

        Dim CBInvoiceEnum As System.Collections.IEnumerator
        Dim CBIp As MTAv3DataSet.CBInvoicesRow = Nothing
        Dim InvoiceAmount As Decimal = 0

        CBInvoiceEnum = m1.ds.CBInvoices.GetEnumerator


        Try

            While CBInvoiceEnum.MoveNext

                CBIp = CType(CBInvoiceEnum.Current, MTAv3DataSet.CBInvoicesRow)

                If CBIp Is Nothing Then Continue While
                ' Deleted rows cannot have their current values read, so they are passed over
                ' before any field is touched.
                If CBIp.RowState = DataRowState.Deleted Then

                    CBIp.AcceptChanges()
                    Continue While

                End If
                If CBIp.IsStockNumberNull Then Continue While
                If CBIp.StockNumber = SINumber Then

                    If CBIp.InvoiceToOrFromID = InvoiceToOrFromID Then

                        If CBIp.ShowOnInvoice = True Then

                            InvoiceAmount = InvoiceAmount + CBIp.InvoiceAmount

                        End If

                    End If

                End If

            End While

            Return InvoiceAmount

        Catch ex As Exception

            Return 0

        End Try

    End Function

#Region "Cashbook Finance settlements"

    ''' <summary>
    ''' Nets the system-generated "Finance Settlements" rows for the given stock number and returns
    ''' the absolute value. Each amount is subtracted, so amounts of 300 and 200 give -500 and
    ''' return 500, while 300 and -100 give -200 and return 200. An exception returns 0.
    ''' </summary>
    Public Function FinanceSettlementOnPX(RelatedStockNumber As Integer, Customer As String) As Decimal
        Dim CBInvoiceEnum As System.Collections.IEnumerator
        Dim CBIp As MTAv3DataSet.CBInvoicesRow = Nothing
        Dim InvoiceAmount As Decimal = 0

        CBInvoiceEnum = m1.ds.CBInvoices.GetEnumerator

        Try

            While CBInvoiceEnum.MoveNext

                CBIp = CType(CBInvoiceEnum.Current, MTAv3DataSet.CBInvoicesRow)

                If CBIp Is Nothing Then Continue While
                If CBIp.IsStockNumberNull Then Continue While
                ' A deleted row is passed over before StockNumber is compared, because its current
                ' values cannot be read.
                If CBIp.RowState = DataRowState.Deleted Then

                    CBIp.AcceptChanges()
                    Continue While

                End If

                If CBIp.StockNumber = RelatedStockNumber Then
                    If CBIp.UserInvoice = False Then

                        If CBIp.Category = "Finance Settlements" Then

                            InvoiceAmount = InvoiceAmount - CBIp.InvoiceAmount ' to be a credit our customer owes MTA

                        End If
                    End If
                End If

            End While

            Return Math.Abs(InvoiceAmount)

        Catch ex As Exception

            Return 0

        End Try

    End Function
#End Region

#Region "Calculations"
    ''' <summary>
    ''' Same parse as the road tax creators: "12.50" gives 12.5, and blank or non-numeric text gives
    ''' 0.
    ''' </summary>
    Private Function GetRoadTaxAmount() As Decimal

        Dim thisRoadTax As Decimal

        If IsNumeric(Me.tbRoadTax.Text) = True And Me.tbRoadTax.Text <> "" Then
            thisRoadTax = CDec(Me.tbRoadTax.Text)
        Else
            thisRoadTax = 0
        End If

        Return thisRoadTax

    End Function

    ''' <summary>
    ''' Part-exchange allowance from tbSIPXAllowance; blank or non-numeric text gives 0.
    ''' </summary>
    Private Function GetPartExchangeValue() As Decimal

        If IsNumeric(Me.tbSIPXAllowance.Text) = True And Me.tbSIPXAllowance.Text <> "" Then

            Return CDec(Me.tbSIPXAllowance.Text)

        Else

            Return 0
        End If

    End Function

    ''' <summary>
    ''' Chooses the purchase invoice's TradePrice when the sale type is "Trade" and its Price for
    ''' any other value, such as "Retail". A null SaleType is first written back to the sales
    ''' invoice row as "Trade", which changes the dataset in memory.
    ''' </summary>
    Public Function GetSellingPrice(StockNumber As Integer) As Decimal
        Dim SIp As MTAv3DataSet.SalesInvoiceRow
        Dim PIp As MTAv3DataSet.PurchaseInvoiceRow

        SIp = m1.ds.SalesInvoice.FindByExStockNumber(StockNumber)
        PIp = m1.ds.PurchaseInvoice.FindByStockNumber(StockNumber)

        If SIp.IsSaleTypeNull Then

            SIp.SaleType = "Trade"

        End If

        If SIp.SaleType = "Trade" Then

            Return PIp.TradePrice

        Else

            Return PIp.Price

        End If
    End Function

    ''' <summary>
    ''' Builds the cashbook description for an outstanding purchase payment, shortening it to keep
    ''' it within 50 characters. It returns an empty string when either the purchase or the sales
    ''' invoice is missing; the sales invoice is only checked for existence. Null make, colour or
    ''' registration become empty text.
    ''' </summary>
    Public Function PaymentOutstandingDescription(StockNumber As Integer) As String

        ' Returns description text for payment outstanding invoice in cashbook


        Dim Description As String = ""
        Dim Make As String = ""
        Dim Colour As String = ""
        Dim Reg As String = ""

        Dim PIp As MTAv3DataSet.PurchaseInvoiceRow = Nothing

        PIp = m1.ds.PurchaseInvoice.FindByStockNumber(StockNumber)
        If PIp Is Nothing Then Return ""
        If PIp.IsMakeNull Then
            Make = String.Empty
        Else
            Make = PIp.Make
        End If
        If PIp.IsColourNull Then
            Colour = String.Empty
        Else
            If PIp.Colour = "" Then
                Colour = ""
            Else
                Colour = PIp.Colour
            End If
        End If
        If PIp.IsRegNull Then
            Reg = String.Empty
        Else
            Reg = PIp.Reg
        End If
        Dim SIp As MTAv3DataSet.SalesInvoiceRow = Nothing
        SIp = m1.ds.SalesInvoice.FindByExStockNumber(StockNumber)

        If SIp Is Nothing Then Return ""

        ' A colour of "N/A" is treated the same as no colour.
        If Colour = String.Empty Or Colour = "N/A" Then
            Description = "O/s on purch. of " + Make + " Reg. " + Reg + "."
        Else
            Description = "O/s on purch. of " + Colour + " " + Make + " Reg. " + Reg + "."
        End If
        ' The prefix "O/s on purch. of " is 17 characters, so a colour and make totalling 40
        ' characters already exceed 50 once " Reg. ", the registration and the final "." are
        ' added; the colour is then dropped.
        If Len(Description) > 50 Then
            Description = "O/s on purch. of " + Make + " Reg. " + Reg + "."
            If Len(Description) > 50 Then
                ' Last fallback: the stock number replaces the make. A long registration can still
                ' leave the text over 50 characters.
                Description = "O/s on purch. of " + StockNumber.ToString + " Reg. " + Reg + "."
            End If
        End If

        Return Description

    End Function

    ''' <summary>
    ''' Returns the InvoiceAmount of the first system-generated "Finance Settlements" row for the
    ''' stock number and sets its ShowOnInvoice flag, so AdditionalUnpaidInvoicesToCustomer can then
    ''' count it for a matching ID. The return happens inside the loop, so the EndEdit and Update at
    ''' the end run only when no such row is found. Exceptions inside the loop are shown in message
    ''' boxes, and the loop moves on to the next row.
    ''' </summary>
    Public Function CalculateFinanceSettlementDue(RelatedStockNumber As Integer, Customer As String) As Decimal

        Dim FinanceSettlementFound As Boolean = False

        ' add all finance settlement invoices to this sold invoice
        For Each CBIp As MTAv3DataSet.CBInvoicesRow In m1.ds.CBInvoices

            Try

                If CBIp.IsStockNumberNull Then

                Else
                    Try

                        If CBIp.IsStockNumberNull Then
                            CBIp.StockNumber = 0
                        End If
                        If CBIp.StockNumber = RelatedStockNumber Then 'matches this stock number

                            Try

                                If CBIp.UserInvoice = False Then ' is not a user entered invoice

                                    If CBIp.Category = "Finance Settlements" Then  ' is a finance settlement

                                        CBIp.ShowOnInvoice = True
                                        FinanceSettlementFound = True

                                        Return CBIp.InvoiceAmount

                                    End If

                                End If

                            Catch ex As Exception

                                MessageBox.Show(ex.Message, "debug2")

                            End Try

                        End If

                    Catch ex As Exception

                        MessageBox.Show(ex.Message, "debug")

                    End Try

                End If

            Catch ex As Exception

                MessageBox.Show(ex.Message, "debug3")

            End Try

        Next

        m1.CBInvoicesSource.EndEdit()
        ' Update on the whole table writes every pending change in the cashbook table, not only
        ' rows touched by this method.
        m1.CBInvoicesTableAdapter.Update(m1.ds.CBInvoices)

        Return 0

    End Function

#End Region


#End Region

End Class
