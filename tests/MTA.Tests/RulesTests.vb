Imports System.IO
Imports LorroTec
Imports LorroTec.m1

' 002_LorroTec, module m1 part 2: the dealer's rules that the stock, sales, cash-book and VAT jobs rest on,
' worked on a copy of the shipped (empty) data file with a dealer at a 20% default VAT rate.
Public Class RulesTests
    Implements IDisposable

    ''' <summary>
    ''' A fresh temporary folder for each test instance, so every test works on its own copy of the
    ''' data file and none sees another's rows.
    ''' </summary>
    Private ReadOnly dir As String = Path.Combine(Path.GetTempPath(), "rules-" & Guid.NewGuid().ToString("N"))

    Public Sub New()
        ' The shipped data file is copied, and the module's MdbFolder and ConnectionString point
        ' at the copy before Reload, because each Fill call reads through ConnectionString.
        Directory.CreateDirectory(dir)
        File.Copy(Path.Combine(AppContext.BaseDirectory, "LorroTec.mdb"), Path.Combine(dir, "LorroTec.mdb"))
        MdbFolder = dir
        ConnectionString = "Provider = Microsoft.Jet.OLEDB.4.0;Data Source=" & dir & "\LorroTec.mdb"
        Reload()
        ' A settings row is created after Reload because the empty shipped file has none, and it
        ' is saved so that a later Reload finds it and rebinds mysettings to it.
        mysettings = CType(ds.Settings.NewRow(), MTAv3DataSet.SettingsRow)
        mysettings.CompanyName = "Test Motors"
        mysettings.DefaultVATRate = 20
        ds.Settings.Rows.Add(mysettings)
        SettingsTableAdapter.Update(mysettings)
        ' The category-based tests need the vital cash-book categories, such as "Vehicle Payments
        ' Outstanding", to be present.
        Assert.True(CheckVitalCategoriesExist())
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The module-level ds, mysettings and path globals are reset so the next test does not
        ' read this dealer's state; the folder is deleted last, once nothing points at it.
        ds.Clear()
        mysettings = Nothing
        MdbFolder = Nothing
        ConnectionString = Nothing
        Directory.Delete(dir, True)
    End Sub

    ' Reads every table back from the data file, so only what the rules saved is seen.
    Private Sub Reload()
        ds.Clear()
        FillSettingsTable(ConnectionString)
        FillPITable(ConnectionString)
        FillSITable(ConnectionString)
        FillCategoriesTable(ConnectionString)
        FillCBInvoicesTable(ConnectionString)
        FillCashbookPaymentsTable(ConnectionString)
        FillWarrantyTable(ConnectionString)
        FillContactsTable(ConnectionString)
        FillSorTable(ConnectionString)
        FillNIDealerTable(ConnectionString)
        ' The settings row held in mysettings was cleared with ds, so the variable is rebound to
        ' the row just read back.
        If ds.Settings.Count > 0 Then mysettings = ds.Settings(0)
    End Sub

    ' A vehicle bought into stock as SavePI saves one: the purchase invoice, then its cash-book invoice.
    Private Sub AddVehicle(StockNumber As Integer, Optional SIV As Decimal = 5000D)
        Dim PI = ds.PurchaseInvoice.NewPurchaseInvoiceRow()
        PI.StockNumber = StockNumber : PI.InStock = True : PI.SIV = SIV : PI.Price = SIV + 1000D
        PI.Make = "Ford" : PI.Model = "Focus" : PI.Reg = "AB" & StockNumber & " CDE" : PI.Supplier_ID = -1
        PI.DateOfPurchase = #1/5/2026#
        ds.PurchaseInvoice.AddPurchaseInvoiceRow(PI)
        ' The purchase invoice is saved first, and only then is its cash-book invoice created; the
        ' test fails unless UpdatePIinCashbook returns True.
        PITableAdapter.Update(PI)
        Assert.True(UpdatePIinCashbook(StockNumber))
    End Sub

    Private Sub AddPayment(InvoiceNumber As Integer, Amount As Decimal, PaymentDate As Date, IsCreditNote As Boolean)
        Dim P = CType(ds.CashBookPayments.NewRow(), MTAv3DataSet.CashBookPaymentsRow)
        P.InvoiceNumber = InvoiceNumber : P.Amount = Amount : P.PaymentDate = PaymentDate : P.IsCreditNote = IsCreditNote
        ds.CashBookPayments.Rows.Add(P)
        ' Each payment is written straight to the file, so a later Reload still sees it.
        CBPaymentsTableAdapter.Update(P)
    End Sub

    <Fact>
    Public Sub VATIsSplitFromAnInclusiveAmountAtTheCategorysRate()
        Reload()
        Dim Rate = GetVATRateFromCategory("Vehicle Payments Outstanding")
        Assert.Equal(20D, Rate)
        ' 1000 inclusive at 20%: VAT = 1000 × 20 / 120 = 166.666…, rounded to 166.67, which leaves
        ' 833.33 ex-VAT.
        Assert.Equal(166.67D, GetVATAmountFromIncVATAmount(1000D, Rate))
        Assert.Equal(833.33D, GetExVATAmountFromIncVATAmount(1000D, Rate))
        Assert.Equal(0D, GetVATRateFromCategory("Road Tax Purchases"))
    End Sub

    <Fact>
    Public Sub NextStockAndInvoiceNumbersFollowTheHighestAfterDeletions()
        For n = 1 To 3 : AddVehicle(n) : Next
        Dim Second = ds.PurchaseInvoice.FindByStockNumber(2)
        ' The next stock number must be 4 both while the deleted row is only marked in ds and
        ' after the deletion is saved. In each case it follows the highest remaining number, 3.
        Second.Delete()
        Assert.Equal(4, GetNextStockNumber())
        PITableAdapter.Update(Second)
        Assert.Equal(4, GetNextStockNumber())
        AddPayment(3, 50D, #1/6/2026#, False)
        ' An invoice that has a payment can still be deleted, and the next invoice number stays 4.
        Assert.True(DeleteCBInvoice(3))
        Assert.Equal(4, GetNextInvoiceNumber())
    End Sub

    <Fact>
    Public Sub InvoiceBalanceFallsWithPartPaymentsAndACreditNote()
        AddVehicle(1, 5000D)
        AddPayment(1, 1500D, #1/10/2026#, False)
        AddPayment(1, 1000D, #1/20/2026#, False)
        AddPayment(1, 500D, #1/25/2026#, True)
        ' Part payments and the credit note all reduce the balance: 5000 − 1500 − 1000 − 500 =
        ' 2000. As at 15 January only the 1500 counts, which leaves 3500.
        Assert.Equal(2000D, CalculateCBInvoiceBalance(1))
        Assert.Equal(3500D, CalculateCBInvoiceBalance(1, #1/15/2026#))
        ' This call stores each balance in the CBInvoices row's Balance column rather than
        ' returning it.
        CalculatedAllCBInvoiceBalances(Today)
        Assert.Equal(2000D, ds.CBInvoices.FindByInvoiceNumber(1).Balance)
    End Sub

    <Fact>
    Public Sub DeletingAPurchaseInvoicesCashBookItemsRemovesThemAndTheirPayments()
        AddVehicle(7)
        AddVehicle(8)
        AddPayment(1, 100D, #1/6/2026#, False)
        AddPayment(2, 100D, #1/6/2026#, False)
        ' Only vehicle 7's cash-book invoice (number 1) and its payment should go. Reload shows
        ' that the deletion reached the file.
        DeleteInvoicesOnPI(7)
        Reload()
        Assert.Empty(ds.CBInvoices.Select("StockNumber = 7"))
        Assert.Empty(ds.CashBookPayments.Select("InvoiceNumber = 1"))
        Assert.Single(ds.CBInvoices.Select("StockNumber = 8"))
        Assert.Single(ds.CashBookPayments.Select("InvoiceNumber = 2"))
    End Sub

    <Fact>
    Public Sub RaisingASalesInvoiceTakesTheVehicleOutOfStock()
        AddVehicle(5)
        ' RaiseSalesInvoice blocks on modal dialogs, so a UI timer answers them. Every 200 ms it
        ' scans the open forms, picks "Stolen" as the disposal method and cancels the question
        ' about viewing the invoice.
        Dim Answer As New Timer With {.Interval = 200}
        AddHandler Answer.Tick, Sub()
                                    For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                        If TypeOf f Is fmDisposalMethod Then
                                            CType(f, fmDisposalMethod).radbtnStolen.Checked = True
                                            CType(f, fmDisposalMethod).btnSave.PerformClick()
                                        ElseIf TypeOf f Is fmViewSIQuestion Then
                                            CType(f, fmViewSIQuestion).btnCancel.PerformClick()
                                        End If
                                    Next
                                End Sub
        Answer.Start()
        RaiseSalesInvoice(5)
        ' The timer is stopped so it cannot answer windows opened by later tests.
        Answer.Stop()
        Reload()
        Assert.False(ds.PurchaseInvoice.FindByStockNumber(5).InStock)
        Assert.Equal(Today, ds.SalesInvoice.FindByExStockNumber(5).DateOfSale)
    End Sub

    <Fact>
    Public Sub MarginOfASoldVehicleTakesItsWarrantyExVAT()
        AddVehicle(9)
        For Each w In {New Object() {"Gold", "Yes"}, New Object() {"Basic", "No"}}
            Dim W1 = CType(ds.Warranty.NewRow(), MTAv3DataSet.WarrantyRow)
            W1.WarrantyType = w(0) : W1.VAT = w(1) : W1.DealerPrice = 600D : W1.DealerCost = 240D
            ds.Warranty.Rows.Add(W1)
        Next
        Dim SI = CType(ds.SalesInvoice.NewRow(), MTAv3DataSet.SalesInvoiceRow)
        SI.ExStockNumber = 9 : SI.DateOfSale = #2/1/2026#
        SI.Warranty_Type = "Gold" : SI.Warranty_DealerPrice = 600D : SI.Warranty_DealerCost = 240D
        ds.SalesInvoice.Rows.Add(SI)
        ' Gold carries VAT ("Yes"), so its margin of 600 − 240 = 360 is taken ex-VAT at 20%: 360 /
        ' 1.2 = 300. Basic ("No") keeps the full 360. The type is looked up from the sales
        ' invoice's Warranty_Type.
        Assert.Equal(300D, FindWarrantyMargin(9))
        SI.Warranty_Type = "Basic"
        Assert.Equal(360D, FindWarrantyMargin(9))
    End Sub
End Class
