Imports LorroTec
Imports LorroTec.m1

' 002_LorroTec, in-stock vehicles with their purchase invoices, and sale-or-return vehicles, run from fm1's
' menus and buttons into fmPI and its dialogs on a dealer made by NewDealer.
Public Class StockTests
    Implements IDisposable

    Private ReadOnly dir As String = NewDealer("stock")

    Public Sub New()
        MyAuthorisationStatus = New AuthorisationStatus With {.AllowedLookups = 1, .DDUser = 1}
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        EndDealer(dir)
    End Sub

    ' The main window of the UI thread the program's code runs on (My.Forms is per thread); the pointer is moved
    ' off the dialogs.
    Private Shared Function Main() As fm1
        Cursor.Position = Point.Empty
        Return LorroTec.My.MyProject.Forms.fm1
    End Function

    ' One step of a user's answers: the window (type name, or part of a message box's text) and what is done in it.
    Private Shared Function [Do](name As String, act As Action(Of Form)) As Tuple(Of String, Action(Of Form))
        Return Tuple.Create(name, act)
    End Function

    ' Answers the windows in turn: when the newest window is the next step's, its action runs after this tick (so
    ' a dialog it opens is answered too); a window a later step names stays open; others get AnswerWindow.
    Private Shared Function Steps(ParamArray acts As Tuple(Of String, Action(Of Form))()) As Func(Of Form, String)
        Dim todo As New Queue(Of Tuple(Of String, Action(Of Form)))(acts)
        Return Function(w)
                   If w.Owner IsNot Nothing Then w.Owner = Nothing ' so that Mono's finalizer of an undisposed dialog does not lay out its owner
                   Dim text = MessageText(w)
                   Dim Matches = Function(s As Tuple(Of String, Action(Of Form))) If(text Is Nothing, w.GetType().Name = s.Item1, text.Contains(s.Item1))
                   Dim newest = Application.OpenForms.Cast(Of Form)().Last(Function(f) f.Visible)
                   If todo.Count > 0 AndAlso Matches(todo.Peek()) Then
                       If w IsNot newest Then Return Nothing
                       Dim act = todo.Dequeue().Item2
                       w.BeginInvoke(Sub() act(w))
                       Return w.GetType().Name & ": " & If(text, w.Text)
                   End If
                   If text Is Nothing AndAlso todo.Any(Matches) Then Return Nothing
                   Return AnswerWindow(w)
               End Function
    End Function

    ' A user's steps in fmPI for a new vehicle: the details, then the supplier added in fmContacts; Finished.
    Private Shared Function NewVehicle(Reg As String, SIV As String) As Tuple(Of String, Action(Of Form))()
        Return {[Do]("fmPI", Sub(w)
                                 Dim PI = CType(w, fmPI)
                                 PI.tbRegistration.Text = Reg : PI.tbMake.Text = "Ford" : PI.tbModel.Text = "Focus"
                                 PI.tbSIV.Text = SIV : PI.tbRRP.Text = "6000" : PI.dtpkrDateReg.Value = #3/1/2020#
                                 PI.tbMileage.Text = "52000"
                                 PI.btnSelectSupplier.PerformClick()
                             End Sub),
            [Do]("fmContacts", Sub(w) CType(w, fmContacts).btnAddContact.PerformClick()),
            [Do]("fmContact", Sub(w)
                                  CType(w, fmContact).tbCompanyName.Text = "Trade Cars Ltd"
                                  CType(w, fmContact).btnSave.PerformClick()
                              End Sub),
            [Do]("fmContacts", Sub(w) CType(w, fmContacts).btnSelectContact.PerformClick()),
            [Do]("fmPI", Sub(w) CType(w, fmPI).btnSave.PerformClick())}
    End Function

    ' Clicks a control as the user does, also on the main window that a test does not show (PerformClick needs it shown).
    Private Shared Sub Click(control As Control)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(control, {EventArgs.Empty})
    End Sub

    ' In Stock > Add a vehicle, the pointer resting on a field with a tip; the supplier added in
    ' fmContacts; Finished saves the PI and its cash-book invoice; Cancel saves nothing; the list shows the vehicle,
    ' with the make column once chosen.
    <Fact>
    Public Sub AddVehicleWithANewSupplier()
        Dim fm As fm1 = Nothing, details As String = Nothing
        Dim shown = Answering(Sub()
                                  fm = Main()
                                  Click(fm.btnHeaderInStock)
                                  fm.tsmiAddPI2.PerformClick()
                                  fm.tsmiAddPI2.PerformClick()
                                  fm.tmsiShowMakeColum.PerformClick()
                                  details = fm.dgInStock.Rows(0).Cells("InStockDetails").Value & " " & fm.dgInStock.Rows(0).Cells("Make").Value
                              End Sub, Steps({[Do]("fmPI", Sub(w) Cursor.Position = CType(w, fmPI).tbTradePrice.PointToScreen(New Point(5, 5)))}.Concat(NewVehicle("AB12 CDE", "5000")).Concat({[Do]("fmPI", Sub(w) CType(w, fmPI).btnCancel.PerformClick())}).ToArray()))
        Assert.Equal(1, fm.dgInStock.Rows.Count)
        Assert.Equal("20 (AB12 CDE) N/A Ford Focus (52,000 miles) Ford", details)
        Reload()
        Dim PI = ds.PurchaseInvoice.Single()
        Assert.Equal("Trade Cars Ltd", PI.Supplier_CompanyName)
        Assert.Equal(5000D, PI.SIV)
        Assert.Equal(5000D, ds.CBInvoices.Single(Function(i) i.StockNumber = PI.StockNumber).InvoiceAmount)
        Assert.True(mysettings.ShowMakeOnPIList)
    End Sub

    ' Double-click a vehicle in the list, step to the other one in fmPI, change its SIV and, once
    ' Select/Update Additional Details lets them be edited, its additional details; delete the first.
    <Fact>
    Public Sub EditStepThroughAndDeleteVehicles()
        Dim fm As fm1 = Nothing, editable As Boolean
        Dim shown = Answering(Sub()
                                  fm = Main()
                                  Click(fm.btnHeaderInStock)
                                  fm.tsmiAddPI2.PerformClick()
                                  fm.tsmiAddPI2.PerformClick()
                                  fm.dgInStock.CurrentCell = fm.dgInStock.Rows(0).Cells("StockNumber")
                                  fm.dgInStock_CellDoubleClick(fm.dgInStock, New DataGridViewCellEventArgs(0, 0))
                                  fm.dgInStock.CurrentCell = fm.dgInStock.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells("StockNumber").Value = 1).Cells(0)
                                  fm.tsmiDeletePI2.PerformClick()
                              End Sub, Steps(NewVehicle("AB12 CDE", "5000").Concat(NewVehicle("XY34 ZZZ", "7000")).Concat({
            [Do]("fmPI", Sub(w) CType(w, fmPI).btnPrevious.PerformClick()),
            [Do]("fmPI", Sub(w)
                             Dim Form = CType(w, fmPI)
                             Form.tbSIV.Text = "4500"
                             editable = Form.RichTextBoxFetched.ReadOnly
                             Form.btnOptions.PerformClick()
                             editable = editable And Not Form.RichTextBoxFetched.ReadOnly
                             Form.RichTextBoxFetched.Text = "Full service history"
                             Form.btnSave.PerformClick()
                         End Sub)}).ToArray()))
        Assert.Contains(shown, Function(t) t.Contains("You are about to delete a Purchase Invoice"))
        Assert.True(editable)
        Reload()
        Dim PI = ds.PurchaseInvoice.Single()
        Assert.Equal(4500D, PI.SIV)
        Assert.Equal("Full service history", PI.ADDITIONAL_DETAILS)
        Assert.Equal(4500D, ds.CBInvoices.Single().InvoiceAmount)
    End Sub
    ' SOR > Add a vehicle to SOR stock; the list; double-click it, print its agreement at a 10%
    ' commission and change its price; remove it.
    <Fact>
    Public Sub AddEditPrintAndRemoveASaleOrReturnVehicle()
        Dim fm As fm1 = Nothing, listed As String = Nothing, saved As String = Nothing
        Dim shown = Answering(Sub()
                                  fm = Main()
                                  Click(fm.btnHeaderSorStock)
                                  fm.MTAiAddSor2.PerformClick()
                                  fm.dgSorStock.CurrentCell = fm.dgSorStock.Rows(0).Cells("Reg")
                                  listed = fm.dgSorStock.Rows(0).Cells("Reg").Value & " " & fm.dgSorStock.Rows(0).Cells("Details").Value
                                  fm.dgSorStock.CurrentCell = fm.dgSorStock.Rows(0).Cells("Reg")
                                  Click(fm.dgSorStock)
                                  fm.GetType().GetMethod("dgSorStock_CellDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(fm, {fm.dgSorStock, New DataGridViewCellEventArgs(0, 0)})
                                  Dim r = ds.SORVehicles.Single()
                                  saved = r.Price & " " & r.Mileage
                                  fm.MTAiDeleteSor2.PerformClick()
                              End Sub, Steps(NewVehicle("SR51 ABC", "4000").Concat({
            [Do]("fmPI", Sub(w)
                             CType(w, fmPI).tbRRP.Text = "6500"
                             CType(w, fmPI).btnPrintSORAgreement.PerformClick()
                         End Sub),
            [Do]("fmSORCommission", Sub(w)
                                        CType(w, fmSORCommission).radbtnRate.Checked = True
                                        CType(w, fmSORCommission).tbRate.Text = "10"
                                        CType(w, fmSORCommission).btnFinished.PerformClick()
                                    End Sub),
            [Do]("fmPI", Sub(w) CType(w, fmPI).btnSave.PerformClick())}).ToArray()))
        Assert.Equal("SR51 ABC 20  Ford Focus (52,000 miles)", listed)
        Assert.Equal("6500.00 52000", saved)
        Assert.Contains(shown, Function(t) t.Contains("SORAgreement.rpt") AndAlso t.Contains("CommissionRate = 10"))
        Assert.Contains(shown, Function(t) t.Contains("registration SR51 ABC is about to be permanently deleted"))
        Reload()
        Assert.Empty(ds.SORVehicles)
    End Sub
    ' In a vehicle's fmPI, the retail margin analysis and its print (with the vehicle's SIV and
    ' retail price), the PDI sheet, the purchase-invoice report and the further-checks window; then the in-stock list
    ' printed as displayed.
    <Fact>
    Public Sub PrintMarginPDIPurchaseInvoiceAndTheInStockList()
        Dim shown = Answering(Sub()
                                  Dim fm = Main()
                                  Click(fm.btnHeaderInStock)
                                  fm.tsmiAddPI2.PerformClick()
                                  fm.dgInStock_CellDoubleClick(fm.dgInStock, New DataGridViewCellEventArgs(0, 0))
                                  fm.ToolStripMenuItem6.PerformClick()
                              End Sub, Steps(NewVehicle("AB12 CDE", "5000").Concat({
            [Do]("fmPI", Sub(w) CType(w, fmPI).btnRetailMargin.PerformClick()),
            [Do]("fmMargin", Sub(w) CType(w, fmMargin).btnViewMarginsReport.PerformClick()),
            [Do]("fmMargin", Sub(w) w.Close()),
            [Do]("fmPI", Sub(w) CType(w, fmPI).btnPrintPDI.PerformClick()),
            [Do]("fmPI", Sub(w) CType(w, fmPI).btnViewPurchaseInvoice.PerformClick()),
            [Do]("fmPI", Sub(w) CType(w, fmPI).btnAdditionalChecks.PerformClick()),
            [Do]("fmPI", Sub(w) CType(w, fmPI).btnSave.PerformClick())}).ToArray()))
        For Each report In {"SIV = 5000", "Retail = 6000", "OverallMarginExVAT = 833.33", "PDI.rpt", "PurchaseInvoice.rpt", "fmAdditionalDetails"}
            Assert.Contains(shown, Function(t) t.Contains(report))
        Next
        Assert.Contains("StockList.rpt", shown.Last())
        Assert.Contains("20 (AB12 CDE) N/A Ford Focus (52,000 miles)", shown.Last())
    End Sub
    ' Search by registration in fmSearch and open the vehicle found; go to a stock number from the
    ' In Stock menu; Enter Invoice for the stock number goes to the cash book's new invoice.
    <Fact>
    Public Sub SearchGoToAndEnterAnInvoiceForAVehicle()
        Dim fm As fm1 = Nothing, found As String = Nothing, current As Object = Nothing
        Dim shown = Answering(Sub()
                                  fm = Main()
                                  Click(fm.btnHeaderInStock)
                                  fm.tsmiAddPI2.PerformClick()
                                  fm.tsmiAddPI2.PerformClick()
                                  fm.ToolTxtBxInStockGoto2.Text = "1"
                                  fm.GetType().GetMethod("ToolTxtBxInStockGoto_KeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(fm, {fm.ToolTxtBxInStockGoto2, New KeyEventArgs(Keys.Enter)})
                                  current = fm.dgInStock.CurrentRow.Cells("StockNumber").Value
                                  fm.tsmiSearch2.PerformClick()
                              End Sub, Steps(NewVehicle("AB12 CDE", "5000").Concat(NewVehicle("XY34 ZZZ", "7000")).Concat({
            [Do]("fmSearch", Sub(w)
                                 CType(w, fmSearch).tbReg.Text = "xy34"
                                 CType(w, fmSearch).btnSearch.PerformClick()
                                 found = CType(w, fmSearch).lblResult.Text
                                 w.GetType().GetMethod("dgResults_CellDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(w, {Nothing, New DataGridViewCellEventArgs(0, 0)})
                             End Sub),
            [Do]("fmPI", Sub(w) CType(w, fmPI).btnEnterTransaction.PerformClick()),
            [Do]("fmSearch", Sub(w) w.Close())}).ToArray()))
        Assert.Equal(1, current)
        Assert.Contains("fmInvoice: Edit invoice or Credit Note", shown)
        Assert.Equal("1 vehicle(s) found.", found)
    End Sub

    ' A sold SOR vehicle taken into stock from its fmPI: its PI is raised, its purchase saved in the cash book and
    ' the SOR record goes.
    <Fact>
    Public Sub TakeASoldSaleOrReturnVehicleIntoStock()
        Dim shown = Answering(Sub()
                                  Dim fm = Main()
                                  Click(fm.btnHeaderSorStock)
                                  fm.MTAiAddSor2.PerformClick()
                                  fm.dgSorStock.CurrentCell = fm.dgSorStock.Rows(0).Cells("Reg")
                                  fm.GetType().GetMethod("dgSorStock_CellDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(fm, {fm.dgSorStock, New DataGridViewCellEventArgs(0, 0)})
                              End Sub, Steps(NewVehicle("SR51 ABC", "4000").Concat({
            [Do]("fmPI", Sub(w) CType(w, fmPI).btnRaiseSI.PerformClick())}).ToArray()))
        Reload()
        Assert.Empty(ds.SORVehicles)
        Assert.Equal("SR51 ABC", ds.PurchaseInvoice.Single().Reg)
        Assert.Equal(4000D, ds.CBInvoices.Single(Function(i) i.Category = "Vehicle Purchases").InvoiceAmount)
    End Sub

    ' A vehicle in stock as SavePI leaves one (stock number n, bought on the day given, its purchase booked in the
    ' cash book), taken in part exchange for PXFor when that is not 0.
    Private Shared Sub Vehicle(n As Integer, Bought As Date, Optional PXFor As Integer = 0)
        Dim PI = ds.PurchaseInvoice.NewPurchaseInvoiceRow()
        PI.StockNumber = n : PI.InStock = True : PI.SIV = 1000D * n : PI.Make = "Ford" : PI.Model = "Ka" : PI.Reg = "AB" & n & " CDE"
        PI.Supplier_ID = -1 : PI.Supplier_Name = "A Seller" : PI.DateOfPurchase = Bought : PI.VATQualifying = False : PI.DOR = #3/1/2015#
        PI.Plate = "15" : PI.Colour = "Red" : PI.Mileage = 60000 : PI.Private_Comments = "" : PI.Public_Comments = "" : PI.PXForVehicleStockNumber = PXFor
        ds.PurchaseInvoice.AddPurchaseInvoiceRow(PI) : PITableAdapter.Update(PI)
        UpdatePIinCashbook(n)
    End Sub

    ' A valeting invoice of amount (inc. VAT at 20 %) on stock number n, entered in the cash book's fmInvoice for that
    ' stock number and saved, no payment taken; its number.
    Private Shared Function Invoice(n As Integer, Amount As Decimal) As Integer
        Dim Number = GetNextInvoiceNumber()
        Answering(Sub() fm1.AddInvoice("Valeting", n, Nothing), Steps(
            [Do]("fmInvoice", Sub(w)
                                  CType(w, fmInvoice).tbDescription.Text = "Valet"
                                  CType(w, fmInvoice).tbInvoiceToOrFrom.Text = "Shine Ltd"
                                  CType(w, fmInvoice).tbInvoiceAmount.Text = Amount.ToString()
                                  CType(w, fmInvoice).btnSave.PerformClick()
                              End Sub),
            [Do]("enter a payment on this new invoice", Sub(w) Press(w, "No"))))
        Return Number
    End Function

    ' Whether a control of the main window is set to show (Visible also asks its parent, and the tests do not show fm1).
    Private Shared Function SetToShow(c As Control) As Boolean
        Return GetType(Control).GetField("is_visible", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(c)
    End Function

    ' Opens the in-stock vehicle of stock number n in fmPI, as a double-click on its row in the list does.
    Private Shared Sub Open(fm As fm1, n As Integer)
        fm.dgInStock.CurrentCell = fm.dgInStock.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells("StockNumber").Value = n).Cells("StockNumber")
        fm.dgInStock_CellDoubleClick(fm.dgInStock, New DataGridViewCellEventArgs(0, fm.dgInStock.CurrentRow.Index))
    End Sub

    ' In a new vehicle's fmPI, Get DVLA Lookup fills its details from the look-up server; an unknown
    ' registration is reported not found.
    <Fact>
    Public Sub LookUpARegistration()
        Dim filled As String = Nothing
        Dim shown = Answering(Sub()
                                  Dim fm = Main()
                                  Click(fm.btnHeaderInStock)
                                  fm.tsmiAddPI2.PerformClick()
                              End Sub, Steps([Do]("fmPI", Sub(w)
                                                              Dim PI = CType(w, fmPI)
                                                              PI.tbRegistration.Text = "AB12 CDE"
                                                              PI.btnGetDataCheck.PerformClick()
                                                              filled = String.Join("|", PI.tbMake.Text, PI.tbModel.Text, PI.cboxColour.Text, PI.tbEngcc.Text, PI.tbGears.Text, PI.tbPlate.Text, PI.dtpkrDateReg.Value.ToString("yyyy-MM-dd"))
                                                              PI.tbRegistration.Text = "ZZ99 ZZZ"
                                                              PI.btnGetDataCheck.PerformClick()
                                                          End Sub),
                                             [Do]("fmPI", Sub(w) CType(w, fmPI).btnCancel.PerformClick())))
        Assert.Equal("FORD|FIESTA ZETEC 1.6|Blue|1596|5 GEARS MANUAL|12|2012-03-01", filled)
        Assert.Equal(1, shown.Where(Function(t) t.Contains("Registraton ZZ99 ZZZ was not found")).Count())
        Assert.DoesNotContain(shown, Function(t) t.Contains("Error looking up vehicle details"))
        Reload()
        Assert.Empty(ds.PurchaseInvoice)
    End Sub

    ' A registration looked up (fmInvoiceLookup writes the month's look-up log); View > Lookup records, then
    ' "View lookup record files." lists that log; a click on its row opens the vehicle of that registration.
    <Fact>
    Public Sub ListTheLookupRecordsAndOpenAVehicleFromThem()
        Dim listed As String = Nothing, opened As String = Nothing
        Dim shown = Answering(Sub()
                                  Dim fm = Main()
                                  Click(fm.btnHeaderInStock)
                                  fm.tsmiAddPI2.PerformClick()
                                  Using lookup As New fmInvoiceLookup()
                                      lookup.tbRegistration.Text = "AB12 CDE"
                                      Click(lookup.btnLookup)
                                  End Using
                                  fm.tsmiLookups2.PerformClick()
                                  Click(fm.btnViewLookupRecords)
                                  listed = SetToShow(fm.PanelLookUps) & " " & SetToShow(fm.dgInStock) & " " & fm.dgLookups.Rows(0).Cells(1).Value
                                  fm.GetType().GetMethod("dgLookups_CellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(fm, {fm.dgLookups, New DataGridViewCellEventArgs(1, 0)})
                              End Sub, Steps(NewVehicle("AB12 CDE", "5000").Concat({
            [Do]("DialogForm", Sub(w) DataFileTests.Answer(w, Directory.GetFiles(dir, "*.csv").Single())),
            [Do]("fmPI", Sub(w)
                             opened = CType(w, fmPI).tbRegistration.Text & " " & CType(w, fmPI).tbSIV.Text
                             CType(w, fmPI).btnCancel.PerformClick()
                         End Sub)}).ToArray()))
        Assert.Equal("True False AB12 CDE", listed)
        Assert.Matches("^AB12 CDE .5,000.00$", opened)
    End Sub

    ' A sold vehicle's missing selling price asked for (fmEnterSellingPrice); its part exchange opened
    ' from the list, and its sale from there; the part exchange deleted, with the sale it came in on and its
    ' purchase's cash-book invoice and payment.
    <Fact>
    Public Sub DeleteAPartExchangeWithItsSale()
        Vehicle(1, Today) : Vehicle(2, Today, PXFor:=1)
        Dim Sold = ds.PurchaseInvoice.FindByStockNumber(1)
        Sold.InStock = False : PITableAdapter.Update(Sold)
        Dim SI = CType(ds.SalesInvoice.NewRow(), MTAv3DataSet.SalesInvoiceRow)
        SI.ExStockNumber = 1 : SI.PXVehicle_StockNumber = 2 : SI.SaleType = "Retail" : SI.Purchaser_Name = "A Buyer" : SI("DateOfSale") = Today : SI.SIPXAllowance = 2000D
        For Each c As DataColumn In ds.SalesInvoice.Columns ' the other figures and dates as a sale through fmSI leaves them
            If SI.IsNull(c) AndAlso c.DataType IsNot GetType(String) Then SI(c) = If(c.DataType Is GetType(Date), CObj(Today), Convert.ChangeType(0, c.DataType))
        Next
        ds.SalesInvoice.Rows.Add(SI) : SITableAdapter.Update(SI)
        Dim Paid = CType(ds.CashBookPayments.NewRow(), MTAv3DataSet.CashBookPaymentsRow)
        Paid.InvoiceNumber = FindExistingCashbookInvoiceNumber(2, "Vehicle Purchases") : Paid.Amount = 400D : Paid.PaymentDate = Today
        ds.CashBookPayments.Rows.Add(Paid) : CBPaymentsTableAdapter.Update(Paid)
        Dim sale As String = Nothing
        Dim shown = Answering(Sub()
                                  Dim fm = Main()
                                  CheckSellingPriceForZeroError()
                                  Click(fm.btnHeaderInStock)
                                  Open(fm, 2)
                                  Open(fm, 2)
                                  fm.tsmiDeletePI2.PerformClick()
                              End Sub, Steps(
            [Do]("fmEnterSellingPrice", Sub(w)
                                            CType(w, fmEnterSellingPrice).tbSellingPrice.Text = "3000"
                                            CType(w, fmEnterSellingPrice).radbtnTrade.Checked = True
                                            CType(w, fmEnterSellingPrice).btnSave.PerformClick()
                                        End Sub),
            [Do]("fmPI", Sub(w) Click(CType(w, fmPI).lblPXStockNo)),
            [Do]("fmSI", Sub(w)
                             sale = CType(w, fmSI).lblStockNumber.Text & " " & CType(w, fmSI).tbSIPXAllowance.Text
                             CType(w, fmSI).btnCancel.PerformClick()
                         End Sub),
            [Do]("fmPI", Sub(w) CType(w, fmPI).btnCancel.PerformClick())))
        Assert.Equal("1 " & FormatCurrency(2000), sale)
        Assert.Contains(shown, Function(t) t.Contains("this stock number 2 was taken in part exchange for 1"))
        Reload()
        Assert.Equal(3000D, ds.PurchaseInvoice.FindByStockNumber(1).TradePrice)
        Assert.Equal(1, ds.PurchaseInvoice.Single().StockNumber)
        Assert.True(ds.PurchaseInvoice.Single().InStock)
        Assert.Empty(ds.SalesInvoice)
        Assert.Equal(1, ds.CBInvoices.Single().StockNumber)
        Assert.Empty(ds.CashBookPayments)
    End Sub

    ' In a vehicle's margin analysis (fmMargin) its cash-book invoices show ex VAT and VAT, one is edited
    ' and another deleted; then In Stock > Print a list for a particular date.
    <Fact>
    Public Sub EditAndDeleteInvoicesInTheMarginAnalysisThenPrintStockOnADate()
        Vehicle(1, Today)
        Dim Valeting = ds.CashBookCategories.NewCashBookCategoriesRow()
        Valeting.Category = "Valeting" : Valeting.VATRate = 20 : Valeting.IncludeOnVATReport = True : Valeting.IncludeOnProfitAndLoss = True
        ds.CashBookCategories.AddCashBookCategoriesRow(Valeting) : CategoriesTableAdapter.Update(Valeting)
        Dim Costs As String = Nothing
        Dim Edited = Invoice(1, 120D), Deleted = Invoice(1, 80D)
        Dim shown = Answering(Sub()
                                  Dim fm = Main()
                                  Click(fm.btnHeaderInStock)
                                  Open(fm, 1)
                                  fm.MTAiPrintInStockList.PerformClick()
                              End Sub, Steps(
            [Do]("fmPI", Sub(w)
                             CType(w, fmPI).tbRRP.Text = "2000"
                             CType(w, fmPI).btnRetailMargin.PerformClick()
                         End Sub),
            [Do]("fmMargin", Sub(w)
                                 Costs = CType(w, fmMargin).dgMargin.Rows(0).Cells("ExVAT").Value & " " & CType(w, fmMargin).dgMargin.Rows(0).Cells("VAT").Value
                                 CType(w, fmMargin).dgMargin.CurrentCell = CType(w, fmMargin).dgMargin.Rows(0).Cells("Description")
                                 CType(w, fmMargin).EditTheHighlightedInvoiceToolStripMenuItem.PerformClick()
                             End Sub),
            [Do]("fmInvoice", Sub(w)
                                  CType(w, fmInvoice).tbDescription.Text = "Valet and polish"
                                  CType(w, fmInvoice).btnSave.PerformClick()
                              End Sub),
            [Do]("fmMargin", Sub(w)
                                 CType(w, fmMargin).dgMargin.CurrentCell = CType(w, fmMargin).dgMargin.Rows(1).Cells("Description")
                                 CType(w, fmMargin).DeleteTheHighlightedInvoiceToolStripMenuItem.PerformClick()
                             End Sub),
            [Do]("fmPI", Sub(w) CType(w, fmPI).btnCancel.PerformClick()),
            [Do]("fmSelectDate", Sub(w) CType(w, fmSelectDate).btnSave.PerformClick()),
            [Do]("fmGetInStockReportParams", Sub(w)
                                                 CType(w, fmGetInStockReportParams).chkbxRetailValues.Checked = True
                                                 CType(w, fmGetInStockReportParams).btnPrintReport.PerformClick()
                                             End Sub)))
        Assert.Equal("100.00 20.00", Costs)
        Assert.Contains(shown, Function(t) t.Contains("Row successfully deleted."))
        Assert.Contains(shown, Function(t) t.Contains("TitleText = Vehicle Stock Held on " & FormatDateTime(Today, DateFormat.LongDate) & " (1 vehicles)"))
        Reload()
        Assert.Equal("Valet and polish", ds.CBInvoices.FindByInvoiceNumber(Edited).Description)
        Assert.Null(ds.CBInvoices.FindByInvoiceNumber(Deleted))
    End Sub

    ' Vehicle 1's fmPI opened from the list and "Imported (GB->NI)" pressed, then the steps; what is left open is closed.
    Private Shared Function ImportOpened(ParamArray acts As Tuple(Of String, Action(Of Form))()) As List(Of String)
        Return Answering(Sub()
                             Dim fm = Main()
                             Click(fm.btnHeaderInStock)
                             Open(fm, 1)
                         End Sub, Steps({[Do]("fmPI", Sub(w) CType(w, fmPI).btnImported.PerformClick())}.Concat(acts).ToArray()))
    End Function

    ' An NI dealer's vehicle bought six months ago: "Imported (GB->NI)" records its import, the delivery address
    ' found by the postcode look-up; opened again, it is revalued (fmRevalue); opened once more, the revaluation undone.
    <Fact>
    Public Sub RecordRevalueAndUndoAnImportToNorthernIreland()
        mysettings.NIDealer = True : SettingsTableAdapter.Update(mysettings)
        Vehicle(1, Today.AddMonths(-6))
        Dim shown As New List(Of String)
        shown.AddRange(ImportOpened([Do]("fmImported", Sub(w)
                                      Dim f = CType(w, fmImported)
                                      f.tbPostCode.Text = "BT1 1AA"
                                      f.btnGetAddress.PerformClick()
                                      f.listbox1.SelectedIndex = 0
                                      GetType(Control).GetMethod("OnMouseDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.listbox1, {New MouseEventArgs(MouseButtons.Left, 2, 1, 1, 0)})
                                      f.ComboBoxFrom.Text = "Cairnryan" : f.ComboBoxTo.Text = "Belfast" : f.tbDVLARef.Text = "V5C 123"
                                      f.btnSave.PerformClick()
                                  End Sub)))
        shown.AddRange(ImportOpened([Do]("fmImported", Sub(w) CType(w, fmImported).btnRevaluation.PerformClick()),
               [Do]("fmRevalue", Sub(w)
                                     CType(w, fmRevalue).radbtnDepreciation.Checked = True
                                     CType(w, fmRevalue).tbAmount.Text = "800"
                                     CType(w, fmRevalue).btnSave.PerformClick()
                                 End Sub)))
        Reload()
        Dim revalued = ds.NIDealer.Single().RevaluationFigure & " " & ds.NIDealer.Single().RevaluationReason
        shown.AddRange(ImportOpened([Do]("fmImported", Sub(w) CType(w, fmImported).btnUndo.PerformClick())))
        Assert.Contains(shown, Function(t) t.Contains("Import record created successfuly."))
        Assert.Contains(shown, Function(t) t.Contains("Revaluation cancelled successfully."))
        Assert.Equal("800 Depreciation", revalued)
        Reload()
        Assert.Equal(1, ds.PurchaseInvoice.Single().GBtoNI)
        Dim NI = ds.NIDealer.Single()
        Assert.Equal({"Cairnryan", "Belfast", "V5C 123", "BT1 1AA", "0"}, {NI.FromPort, NI.ToPort, NI.DVLALogBookRefNo, NI.DeliveryAddressPostCode, NI.RevaluationFigure.ToString("0")})
        Assert.Contains("Belfast", NI.DeliveryAddress)
    End Sub
End Class
