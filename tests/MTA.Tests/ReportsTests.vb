Imports System.Reflection
Imports LorroTec
Imports LorroTec.m1

' 002_LorroTec, the Reports panel and VAT / Making Tax Digital: each report run as a user runs it,
' by checking its radio button on fm1, its dialogs answered, and what fmReport's viewer shows (report file,
' parameters and rows the program handed over) read back, for a dealer on a copy of the shipped data file.
Public Class ReportsTests
    Implements IDisposable

    Private ReadOnly dir As String = NewDealer("reports")
    Private ReadOnly From As Date = #1/1/2026#, [To] As Date = #3/31/2026#
    Private ReadOnly Answered As New HashSet(Of Form)
    Private Submit As Boolean, Proposed As Date()

    Public Sub New()
        MyAuthorisationStatus = New AuthorisationStatus With {.AllowedLookups = 1, .DDUser = 1}
        mysettings.ShowCosts = 0 : mysettings.ShowMoT = 0
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        EndDealer(dir)
    End Sub

    <Fact>
    Public Sub Contacts()
        Dim c = ds.Contacts.NewRow() : c("Name") = "J Smith" : ds.Contacts.Rows.Add(c)
        Dim shown = Run(Function(f) f.radbtnContacts)
        Assert.StartsWith("Contacts List. | Report: rassdk://", shown.Single)
        Assert.Contains("\Reports\Contacts.rpt" & vbCrLf & "ContactCount = 1", shown(0))
        Assert.Contains("J Smith", shown(0))
    End Sub

    <Fact>
    Public Sub FinanceCompanies()
        For Each name In {"Blue Finance", "Red Finance"}
            Dim c = ds.FinanceCompanies.NewRow() : c("CompanyName") = name : c("Address") = "1 High St" : ds.FinanceCompanies.Rows.Add(c)
        Next
        Dim shown = Run(Function(f) f.radbtnFinance)
        Assert.Contains("\Reports\FinanceCompanies.rpt", shown.Single)
        Assert.Contains("FinanceCompanies (2 rows)", shown(0))
        Assert.Contains("Red Finance", shown(0))
    End Sub

    <Fact>
    Public Sub WarrantiesAndCategories()
        Dim w = ds.Warranty.NewRow() : w("WarrantyType") = "Gold 12 months" : ds.Warranty.Rows.Add(w)
        ds.CashBookCategories.FindByCategory("Warranty Sales").VATRate = 5
        Dim shown = Run(Function(f) f.radbtnWarranties)
        Assert.Contains("\Reports\Warranties.rpt" & vbCrLf & "WarrantySalesVATRate = 5" & vbCrLf & "CurrencySymbol = " & CurrencySymbol, shown.Single)
        Assert.Contains("Gold 12 months", shown(0))
        shown = Run(Function(f) f.radbtnCategories)
        Assert.Contains("Current Categories | Report: rassdk://", shown.Single)
        Assert.Contains("Warranty Sales | 5", shown(0))
    End Sub

    <Fact>
    Public Sub HMRCStockBook()
        Dim shown = Run(Function(f) f.radbtnHMRCStockBook)
        Assert.Equal("fmSelectDateRange", shown(0))
        Assert.Contains("\Reports\StockBookHMRC.rpt" & vbCrLf & "StartDate = " & From.ToString & vbCrLf & "EndDate = " & [To].ToString, shown(1))
        Assert.Contains("Connection: " & MdbFolder & "\LorroTec.mdb", shown(1))
    End Sub

    <Fact>
    Public Sub VehicleSalesDataAndVehicleSales()
        Vehicle(21, #1/2/2026#, #2/3/2026#)
        For Each report In {"VehicleSalesData", "VehicleSales"}
            Dim shown = Run(Function(f) If(report = "VehicleSales", f.radbtnVehicleSales, f.radbtnVehicleSalesData))
            Assert.Equal("fmSelectDateRange", shown(0))
            Assert.Contains("\Reports\" & report & ".rpt" & vbCrLf & "FromDate = " & From.ToString & vbCrLf & "ToDate = " & [To].ToString, shown(1))
            Assert.Contains("Buyer 21", shown(1))
        Next
    End Sub

    ' The stock held on a date: a vehicle sold after it still counts, one bought after it does not.
    <Fact>
    Public Sub CurrentStockOnADate()
        Vehicle(31, #1/2/2026#)
        Vehicle(32, #1/2/2026#, #4/3/2026#)
        Vehicle(33, #4/2/2026#)
        Dim shown = Run(Function(f) f.radbtnRetailStockList)
        Assert.Equal({"fmSelectDate", "fmGetInStockReportParams"}, shown.Take(2))
        Assert.Contains("ShowRetail = True", shown(2))
        Assert.Contains("StockDate = " & [To].ToString, shown(2))
        Assert.Contains("TitleText = Vehicle Stock Held on " & FormatDateTime([To], DateFormat.LongDate) & " (2 vehicles)", shown(2))
    End Sub

    <Fact>
    Public Sub StockBook()
        Vehicle(41, #1/2/2026#)
        Dim shown = Run(Function(f) f.radbtnStockBook)
        Assert.Equal("fmSelectStockNumberRangeWithMakeModel", shown(0))
        Assert.Contains("\Reports\StockBook.rpt" & vbCrLf & "LowestStockNumber = 1" & vbCrLf & "HighestStockNumber = 41", shown(1))
    End Sub

    <Fact>
    Public Sub StockSuppliers()
        Vehicle(51, #1/2/2026#)
        Dim shown = Run(Function(f) f.radbtnListStock)
        Assert.Equal({"fmSelectDateRange", "fmListSupplierOptions"}, shown.Take(2))
        Assert.Contains("\Reports\StockSupplierList.rpt" & vbCrLf & "FromDate = " & From.ToString, shown(2))
        Assert.Contains("IncludePXs = False" & vbCrLf & "OnlyShowCurrentStock = False", shown(2))
    End Sub

    ' The margins grids: ex-stock lists the sales of the date range only, in-stock the vehicles held.
    <Fact>
    Public Sub StockMargins()
        Vehicle(71, #1/2/2026#, #2/3/2026#)
        Vehicle(72, #1/2/2026#, #5/3/2026#)
        Vehicle(73, #1/2/2026#)
        Dim shown = Run(Function(f) f.radbtnExStockMargins)
        Assert.Equal("fmSelectDateRange", shown(0))
        Assert.StartsWith("Ex-stock margins from " & FormatDateTime(From, DateFormat.ShortDate), shown(1))
        Assert.Contains(" | 71 | ", shown(1))
        Assert.DoesNotContain(" | 72 | ", shown(1))
        shown = Run(Function(f) f.radbtnInStockMargins)
        Assert.StartsWith("In-stock margins. | 73 | ", shown.Single)
    End Sub

    <Fact>
    Public Sub Cheques()
        Dim shown = Run(Function(f) f.radbtnCheques)
        Assert.Equal("fmSelectStockNumberRange", shown(0))
        Assert.Contains("\Reports\Cheques.rpt" & vbCrLf & "LowestChequeNumber = ", shown(1))
        Assert.Contains("Connection: " & MdbFolder & "\LorroTec.mdb", shown(1))
    End Sub

    ' Debtors and creditors (the twelve months to today proposed) show each invoice's balance as at the range's
    ' end: later payments do not count.
    <Fact>
    Public Sub DebtorsAndCreditors()
        Dim cb = CType(ds.CBInvoices.NewRow(), MTAv3DataSet.CBInvoicesRow)
        cb.InvoiceNumber = 81 : cb.InvoiceDate = #2/1/2026# : cb.InvoiceAmount = 1000 : cb.Description = "Bodywork"
        ds.CBInvoices.Rows.Add(cb)
        Payment(1, 81, #3/15/2026#, 400)
        Payment(2, 81, #4/10/2026#, 100)
        Dim shown = Run(Function(f) f.radbtnDebtors)
        Assert.Equal({DateAdd(DateInterval.Month, -12, Today), Today}, Proposed)
        Assert.StartsWith("Debtors Report. | ", shown(1))
        Assert.Contains("\Reports\Debtors.rpt" & vbCrLf & "Type = True", shown(1))
        Assert.Contains("81 | " & #2/1/2026#.ToString & " | Bodywork |  | 1000 | 600 |", shown(1))
        shown = Run(Function(f) f.radbtnCreditors)
        Assert.Contains("Type = False" & vbCrLf & "CurrencySymbol = " & CurrencySymbol & "" & vbCrLf & "FromDate = " & From.ToString, shown(1))
    End Sub

    ' Profit and loss, cards, direct debits and the staff reports take the range; payments lists those in it.
    <Fact>
    Public Sub DateRangeReports()
        Vehicle(91, #1/2/2026#)
        Dim reports = {"ProfitAndLoss", "Cards", "DirectDebits", "SalesStaff", "PurchaseStaff"}
        Dim radios As Func(Of fm1, RadioButton)() = {Function(f) f.radbtnPandL, Function(f) f.radbtnCards, Function(f) f.radbtnDD, Function(f) f.radbtnSalesStaff, Function(f) f.radbtnPurchaseStaff}
        For i = 0 To 4
            Dim shown = Run(radios(i))
            Assert.Contains("\Reports\" & reports(i) & ".rpt" & vbCrLf & "FromDate = " & From.ToString & vbCrLf & "ToDate = " & [To].ToString, shown(1))
        Next
        For Each day In {From.AddDays(-1), From, [To], [To].AddDays(1)}
            Payment(day.DayOfYear, 0, day, 10)
        Next
        Dim payments = Run(Function(f) f.radbtnTransactions)(1)
        Assert.Contains("\Reports\Payments.rpt", payments)
        Assert.Contains("CashBookPayments1 (2 rows)", payments)
    End Sub

    ' The VAT report proposes the three months to today; the range chosen is kept for the return.
    <Fact>
    Public Sub VATReportGB()
        Dim shown = Run(Function(f) f.radbtnVAT)
        Assert.Equal({"fmSelectDateRange", "IMPORTANT NOTICE!"}, {shown(0), shown(2)})
        Assert.Contains("\Reports\VAT.rpt" & vbCrLf & "FromDate = " & From.ToString & vbCrLf & "ToDate = " & [To].ToString, shown(1))
        Assert.Equal({From, [To]}, {VATFromDate, VATToDate})
        Assert.Equal({DateAdd(DateInterval.Month, -3, Today), Today}, Proposed)
    End Sub

    ' The VAT report of a dealer in Northern Ireland is NI's, fetched from the update server into ReportsNI.
    <Fact>
    Public Sub VATReportNIDealerTakesTheNIFile()
        mysettings.NIDealer = True
        Dim ni = Path.Combine(AppContext.BaseDirectory, "ReportsNI", "NIDealerVATa.rpt")
        File.Delete(ni)
        Dim shown = Run(Function(f) f.radbtnVAT)
        Assert.Contains("\ReportsNI\NIDealerVATa.rpt" & vbCrLf & "FromDate = ", shown(1))
        Assert.True(File.Exists(ni))
    End Sub

    ' Submitting: the XML and PDF exports, then the box figures, which come from VAT.rpt's formulas (the stand-in
    ' computes none), so each box is a read error and box 6 fails to convert; no backup is named as submitted.
    <Fact>
    Public Sub SubmittingTheReturnStopsAtTheBoxFigures()
        mysettings.Dealer_VATNumber = "GB 123 4567 89"
        Submit = True
        Dim before = Directory.GetFiles(AppContext.BaseDirectory)
        Dim shown = Run(Function(f) f.radbtnVAT)
        Dim made = Directory.GetFiles(AppContext.BaseDirectory).Except(before).ToList
        Try
            Assert.Equal(6, shown.Where(Function(s) s = "Read error. | Error reading box value").Count)
            Assert.Equal("VAT return not submitted. | Conversion from string ""Error"" to type 'Integer' is not valid.", shown.Last)
            Assert.Contains("\Reports\VAT.rpt", File.ReadAllText(made.Single(Function(m) m.EndsWith(".pdf"))))
            Assert.DoesNotContain(made, Function(m) Path.GetFileName(m).StartsWith("VAT data file submitted on "))
        Finally
            made.ForEach(AddressOf File.Delete)
        End Try
    End Sub

    ' The JSON of a VAT return is built from the box figures of the report's XML export (commas dropped, boxes 6-9
    ' whole pounds) and uploaded; the submission is registered on the server.
    <Fact>
    Public Sub VATJsonFromTheBoxFigures()
        mysettings.Dealer_VATNumber = "GB123"
        VATFromDate = From : VATToDate = [To]
        Dim xml = Path.Combine(dir, "VAT.txt")
        Dim figures = {"1,234.50", "0.00", "1,234.50", "300.25", "934.25", "6,172.60", "1,501.40", "0.00", "0.00"}
        Dim fields = {"SalesVATTotal2", "VehiclePurchaseTotalsECM2", "Box31", "OverallVATInput2", "Box51", "SalesTotal2", "PurchasesTotal2", "Box81", "Box91"}
        File.WriteAllText(xml, String.Concat(fields.Select(Function(n, i) $"<Field Name=""{n}"" FieldName=""{{@Box{i + 1}}}""><FormattedValue>£{figures(i)}</FormattedValue></Field>")))
        Dim json = Path.Combine(AppContext.BaseDirectory, "GB123 VATReturn.json")
        Dim uploaded = Path.Combine(ServerRoot, "ftp", "httpdocs", "hmrc", "assets", "GB123 VATReturn.json")
        Dim registered As dsAuthorisations.VATSubmissionsRow = Nothing
        Answering(Sub()
                      Dim f = LorroTec.My.MyProject.Forms.fm1
                      GetType(fm1).GetMethod("SubmitMTDVATReturn", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {xml})
                      f.RegisterVATSubmissionOnServer(1, "Test Motors", "dealer@test.example", Today, Now, "GB123")
                      VATSubmissionsTableAdapter.Fill(f.DsAuthorisations1.VATSubmissions)
                      registered = f.DsAuthorisations1.VATSubmissions.FindByDealerID(mysettings.Dealer_ID)
                  End Sub)
        Try
            Dim sent = File.ReadAllText(json)
            Assert.Contains("""VRN"":""GB123""," & vbCrLf & """start"":""2026-01-01""," & vbCrLf & """end"":""2026-03-31""", sent)
            Assert.Contains("""VatDueSales"":""1234.50""", sent)
            Assert.Contains("""NetVatDue"":""934.25""," & vbCrLf & """TotalValueSalesExVAT"":""6173""," & vbCrLf & """TotalValuePurchasesExVAT"":""1501""", sent)
            Assert.Equal(sent, File.ReadAllText(uploaded))
            Assert.Equal("GB123", registered.VRN)
        Finally
            File.Delete(json)
            File.Delete(uploaded)
        End Try
    End Sub

    ' The MTD menu's "Submit VAT return" points to the VAT report; "Register as MTD user" opens the
    ' registration window (its links, the portal links and the VAT guides hand a web address to the browser).
    <Fact>
    Public Sub MTDMenu()
        Dim shown = Answering(Sub()
                                  Dim f = LorroTec.My.MyProject.Forms.fm1
                                  f.SubmitVATReturnToolStripMenuItem.PerformClick()
                                  f.tsmiRegisterForMTD.PerformClick()
                              End Sub)
        Assert.StartsWith("Generate a VAT report first. | Please go to Reports and select VAT Return", shown(0))
        Assert.Equal("fmMTDRegister: About Registration for Make Tax Digital", shown(1))
    End Sub

    ' A vehicle bought on a date, and sold on another when one is given, as the stock and sales forms leave it in ds.
    Private Sub Vehicle(stock As Integer, bought As Date, Optional sold As Date? = Nothing)
        Dim pi = ds.PurchaseInvoice.NewPurchaseInvoiceRow()
        pi.StockNumber = stock : pi.InStock = sold Is Nothing : pi.SIV = 5000 : pi.TradePrice = 5500 : pi.Price = 6000
        pi.Make = "Ford" : pi.Model = "Focus" : pi.Reg = "AB" & stock & " CDE" : pi.Supplier_ID = -1 : pi.DateOfPurchase = bought : pi.DOR = #3/1/2020# : pi.Colour = "Blue"
        ds.PurchaseInvoice.AddPurchaseInvoiceRow(pi)
        If sold Is Nothing Then Return
        Dim si = CType(ds.SalesInvoice.NewRow(), MTAv3DataSet.SalesInvoiceRow)
        si.ExStockNumber = stock : si.DateOfSale = sold.Value : si.SaleType = "Retail" : si("Purchaser_Name") = "Buyer " & stock
        ds.SalesInvoice.Rows.Add(si)
    End Sub

    Private Sub Payment(number As Integer, invoice As Integer, day As Date, amount As Decimal)
        Dim p = ds.CashBookPayments.NewRow()
        p("PaymentNumber") = number : p("InvoiceNumber") = invoice : p("PaymentDate") = day : p("Amount") = amount
        ds.CashBookPayments.Rows.Add(p)
    End Sub

    ' Clicks a radio button of the Reports panel (the focus checks it, as a click does) on fm1 as its Load leaves the
    ' in-stock grid (drawn, with a handle so that its rows bind), on a UI thread, and answers every window.
    Private Function Run(pick As Func(Of fm1, RadioButton)) As List(Of String)
        Return Answering(Sub()
                             Cursor.Position = Point.Empty
                             Dim f = LorroTec.My.MyProject.Forms.fm1
                             f.DrawPIGrid()
                             Dim h = f.dgInStock.Handle
                             f.ActiveControl = pick(f)
                             f.Dispose()
                         End Sub, AddressOf Answer)
    End Function

    ' Each window once: the report dialogs are answered (dates From..To, retail values) and confirmed; the margins
    ' grid gives its rows; the MTD question is answered Yes only when Submit; the rest as AnswerWindow.
    Private Function Answer(window As Form) As String
        If Not Answered.Add(window) Then Return Nothing
        If TypeOf window Is fmSelectDateRange Then
            Proposed = {CType(window, fmSelectDateRange).dtFrom.Value.Date, CType(window, fmSelectDateRange).dtTo.Value.Date}
            CType(window, fmSelectDateRange).dtFrom.Value = From
            CType(window, fmSelectDateRange).dtTo.Value = [To]
        ElseIf TypeOf window Is fmSelectDate Then
            CType(window, fmSelectDate).DateTimePicker1.Value = [To]
        ElseIf TypeOf window Is fmGetInStockReportParams Then
            CType(window, fmGetInStockReportParams).chkbxRetailValues.Checked = True
        ElseIf TypeOf window Is fmStockMargins Then
            window.Close()
            Return window.Text & " | " & String.Join(vbCrLf, CType(window, fmStockMargins).dgMargins.Rows.Cast(Of DataGridViewRow).Select(Function(r) String.Join(" | ", r.Cells.Cast(Of DataGridViewCell).Select(Function(c) c.Value))))
        ElseIf window.Text = "IMPORTANT NOTICE!" AndAlso Not Submit Then
            Press(window, "No")
            Return window.Text
        End If
        If TypeOf window Is fmSelectDateRange OrElse TypeOf window Is fmSelectDate OrElse TypeOf window Is fmGetInStockReportParams OrElse
           TypeOf window Is fmListSupplierOptions OrElse window.GetType.Name.StartsWith("fmSelectStockNumberRange") Then
            window.Controls.Find(If(TypeOf window Is fmGetInStockReportParams, "btnPrintReport", "btnSave"), True).OfType(Of Button).Single.PerformClick()
            Return window.GetType.Name
        End If
        Return AnswerWindow(window)
    End Function
End Class
