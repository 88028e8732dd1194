Imports LorroTec
Imports LorroTec.m1

' 002_LorroTec, sales invoices, part exchange, finance companies and warranties: each job run as
' from fm1 into fmSI, fmFinanceCompany, fmFinanceCompanies and fmWarrantyTypes, its dialogs answered, for a dealer
' on a copy of the shipped (empty) data file.
Public Class SalesTests
    Implements IDisposable

    Private ReadOnly dir As String = NewDealer("sales")

    Public Sub New()
        MyAuthorisationStatus = New AuthorisationStatus With {.AllowedLookups = 1, .DDUser = 1}
        ' The invoices' bottom lines as the preferences keep them.
        For Each column In {"PurchaseInvoiceBottomLineOne", "PurchaseInvoiceBottomLineTwo", "SalesInvoiceBottomLineOne", "SalesInvoiceBottomLineTwo"}
            mysettings(column) = "Deposits are non-refundable."
        Next
        SettingsTableAdapter.Update(mysettings)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The lists' filters the jobs leave on the shared sources are not carried into the next test.
        CBInvoicesSource.RemoveFilter() : SISource.RemoveFilter() : PISource.RemoveFilter()
        EndDealer(dir)
    End Sub

    ' fm1 as the program's code on this thread sees it.
    Private Shared ReadOnly Property Main As fm1
        Get
            Return LorroTec.My.MyProject.Forms.fm1
        End Get
    End Property

    ' A vehicle in stock as SavePI leaves one, and a buyer among the contacts.
    Private Sub AddVehicle(StockNumber As Integer)
        Dim PI = ds.PurchaseInvoice.NewPurchaseInvoiceRow()
        PI.StockNumber = StockNumber : PI.InStock = True : PI.SIV = 5000D : PI.Price = 6000D : PI.TradePrice = 5500D
        PI.Make = "Ford" : PI.Model = "Focus" : PI.Reg = "AB" & StockNumber & " CDE" : PI.Supplier_ID = -1 : PI.Supplier_Name = "A Seller"
        PI.DateOfPurchase = Today.AddDays(-10) : PI.VATQualifying = False : PI.DOR = #3/1/2020#
        PI.Private_Comments = "" : PI.Public_Comments = "" : PI.Plate = "20" : PI.Colour = "Blue" : PI.Mileage = 40000
        ds.PurchaseInvoice.AddPurchaseInvoiceRow(PI)
        PITableAdapter.Update(PI)
        UpdatePIinCashbook(StockNumber)
        If ds.Contacts.Count = 0 Then
            Dim C = CType(ds.Contacts.NewRow(), MTAv3DataSet.ContactsRow)
            C.Name = "A Buyer" : C.CompanyName = "" : C.Address = "1 High St"
            ds.Contacts.Rows.Add(C)
            ContactsTableAdapter.Update(C)
        End If
    End Sub

    ' Answering, with the pointer off the windows.
    Private Shared Function Run(code As Action, Optional answer As Func(Of Form, String) = Nothing) As List(Of String)
        Return Answering(Sub()
                             Cursor.Position = Point.Empty
                             code()
                         End Sub, answer)
    End Function

    ' Whether the window is the last one opened that is still shown, the one the user answers.
    Private Shared Function OnTop(window As Form) As Boolean
        ' A dialog keeps no owner, so that Mono's finalizer of the undisposed dialog does not lay out its owner.
        If window.Owner IsNot Nothing Then window.Owner = Nothing
        Return Application.OpenForms.Cast(Of Form)().Last(Function(f) f.Visible) Is window
    End Function

    ' Clicks a button or menu item once the answer has returned, so the dialog it opens is answered too.
    Private Shared Sub Later(window As Form, item As Object)
        window.BeginInvoke(New Action(Sub()
                                          Try
                                              CallByName(item, "PerformClick", CallType.Method)
                                          Catch ex As Exception
                                              Console.WriteLine(ex)
                                          End Try
                                      End Sub))
    End Sub

    ' Answers the windows on top with sale (for fmSI, once), then as AnswerWindow; fmPI and fmSI are left open.
    Private Shared Function Answer(sale As Action(Of fmSI), Optional other As Func(Of Form, Boolean) = Nothing) As Func(Of Form, String)
        Dim done = False
        Return Function(w)
                   If Not OnTop(w) OrElse (other IsNot Nothing AndAlso other(w)) Then Return Nothing
                   If TypeOf w Is fmSI Then
                       If Not done Then done = True : sale(CType(w, fmSI))
                       Return Nothing
                   End If
                   If TypeOf w Is fmPI Then Return Nothing
                   If TypeOf w Is fmViewSIQuestion Then Press(w, "No") : Return Nothing
                   Return AnswerWindow(w)
               End Function
    End Function

    ' From the vehicle's purchase invoice "Raise Sales Invoice / Dispose...", sold, the purchaser picked
    ' (btnPurchaser), then what sale does to the new invoice before Finished.
    Private Function Sell(StockNumber As Integer, sale As Action(Of fmSI), Optional other As Func(Of Form, Boolean) = Nothing) As List(Of String)
        AddVehicle(StockNumber)
        Dim raised = False, picked = False
        Return Run(Sub() Main.EditInStockVehicle(0, False, False, StockNumber, True, False),
            Answer(Sub(f)
                       f.Tag = "picking"
                       Later(f, f.btnPurchaser)
                   End Sub,
                   Function(w)
                       If TypeOf w Is fmPI AndAlso Not raised Then raised = True : Later(w, CType(w, fmPI).btnRaiseSI) : Return True
                       If TypeOf w Is fmDisposalMethod Then CType(w, fmDisposalMethod).radbtnSold.Checked = True : Press(w, "Done") : Return True
                       If TypeOf w Is fmContacts Then Press(w, "Finished / Select contact") : picked = True : Return True
                       If TypeOf w Is fmSI AndAlso picked Then picked = False : sale(CType(w, fmSI)) : Return True
                       Return other IsNot Nothing AndAlso other(w)
                   End Function))
    End Function

    ' The ex-stock list as fm1 draws it: the title, then one line a row.
    Private Shared Function ExStockList() As List(Of String)
        Main.btnEXStock_Click(Nothing, Nothing)
        Dim list As New List(Of String) From {Main.Text}
        For Each row As DataGridViewRow In Main.dgExStock.Rows
            list.Add(String.Join(" | ", row.Cells.Cast(Of DataGridViewCell).Select(Function(c) c.FormattedValue)))
        Next
        Return list
    End Function

    ' Opens the sold vehicle's invoice from the ex-stock list's "Edit sales invoice...".
    Private Shared Sub OpenSI(StockNumber As Integer)
        ExStockList()
        Dim row = Main.dgExStock.Rows.Cast(Of DataGridViewRow).First(Function(r) CInt(r.Cells(0).Value) = StockNumber)
        Main.dgExStock.CurrentCell = row.Cells(0)
        row.Selected = True
        Main.tsmiEditSI.PerformClick()
    End Sub

    ' The sale is saved with its dealer and purchaser details, the vehicle leaves stock, the sale is
    ' booked in the cash book, and the ex-stock list shows it with its price and details, then (from the list's
    ' header menu) with its make and days in stock too. A second sale's, with a warranty (no VAT on it), opened
    ' from the list shows a margin with the warranty's, then with the warranty's dealer price never entered.
    <Fact>
    Public Sub RaisedSalesInvoiceIsSavedAndListedExStock()
        Dim list As List(Of String) = Nothing
        Dim shown = Sell(1, Sub(f) Later(f, f.btnSave))
        Run(Sub()
                      list = ExStockList()
                      Main.ShowMakeColumnToolStripMenuItem.PerformClick()
                      Main.ShowSIDaysInStockToolStripMenuItem1.PerformClick()
                      list.AddRange(ExStockList().Skip(1))
                  End Sub)
        Assert.Contains("Sales invoice for email. | The sales invoice has been saved as", String.Join(vbLf, shown))
        ' My.Application.Info.Version is the entry assembly's: the runner's here
        Assert.Equal("GB Test Motors, MTAv" & If(Reflection.Assembly.GetEntryAssembly(), GetType(fm1).Assembly).GetName().Version.ToString() & ". Ex-stock count: 1. Average days in stock: 10.", list(0))
        Assert.Equal("1 | " & Today.ToString("dd/MM/yyyy") & " | " & FormatCurrency(6000) & " | 20 (AB1 CDE) Blue Ford Focus (40,000 miles)", list(1))
        Reload()
        Dim SI = ds.SalesInvoice.FindByExStockNumber(1)
        Assert.Equal({"Retail", "A Buyer", "Test Motors"}, {SI.SaleType, SI.Purchaser_Name, SI.Dealer_CompanyName})
        Assert.False(ds.PurchaseInvoice.FindByStockNumber(1).InStock)
        Assert.Contains(ds.CBInvoices, Function(i) i.StockNumber = 1 AndAlso i.InvoiceAmount = 6000D)
        Dim Gold = CType(ds.Warranty.NewRow(), MTAv3DataSet.WarrantyRow)
        Gold.WarrantyType = "Gold 12 months" : Gold.Company = "Cover Ltd" : Gold.DealerPrice = 250 : Gold.DealerCost = 100 : Gold.VAT = "No"
        ds.Warranty.Rows.Add(Gold) : WarrantiesTableAdapter.Update(Gold)
        Sell(2, Sub(f)
                    f.combobxWarranty.Items.Add("Gold 12 months") : f.combobxWarranty.SelectedIndex = 0
                    Later(f, f.btnSave)
                End Sub)
        Dim margins As New List(Of String)
        For Each Price In {CObj(250D), DBNull.Value}
            ds.SalesInvoice.FindByExStockNumber(2)("Warranty_DealerPrice") = Price
            Run(Sub() OpenSI(2), Function(w)
                                     If Not OnTop(w) Then Return Nothing
                                     If TypeOf w Is fmSI Then margins.Add(CType(w, fmSI).lblSalesMargin.Text) : Later(w, CType(w, fmSI).btnCancel) : Return Nothing
                                     Return AnswerWindow(w)
                                 End Function)
        Next
        Assert.Equal({"Margin ex-VAT = " & FormatCurrency(983.33), "Margin ex-VAT = " & FormatCurrency(733.33)}, margins)
    End Sub

    ' Settings > Preferences > "Set up Warranty values...": a warranty type added, edited, made the default
    ' and listed in the warranties report.
    <Fact>
    Public Sub WarrantyTypeIsAddedEditedMadeDefaultAndReported()
        Dim stage = 0
        Dim names As New List(Of String)
        Dim shown = Run(Sub() Main.tsmiPreferences.PerformClick(),
            Function(w)
                If Not OnTop(w) Then Return Nothing
                Select Case True
                    Case TypeOf w Is fmPreferences
                        If stage = 0 Then stage = 1 : Later(w, CType(w, fmPreferences).btnWarranties) Else Return AnswerWindow(w)
                    Case TypeOf w Is fmWarranty
                        Dim f = CType(w, fmWarranty)
                        f.tbWarrantyType.Text = "Gold 12 months" : f.combCompany.Text = "Cover Ltd"
                        f.tbCost.Text = "100" : f.tbRetail.Text = If(stage = 3, "300", "250")
                        Later(w, f.btnFinished)
                    Case TypeOf w Is fmWarrantyTypes
                        Dim f = CType(w, fmWarrantyTypes)
                        If stage = 1 Then names.Add(w.Text)
                        Dim row = f.dgWarranties.Rows.Cast(Of DataGridViewRow).FirstOrDefault(Function(r) CStr(r.Cells(0).Value) = "Gold 12 months")
                        If row IsNot Nothing Then f.dgWarranties.CurrentCell = row.Cells(0) : row.Selected = True
                        stage += 1
                        Select Case stage
                            Case 2 : Later(w, f.btnAddWarranty)
                            Case 3 : Later(w, f.btnEditWarranty)
                            Case 4 : f.btnSetDefault.PerformClick() : Later(w, f.btnPrint)
                            Case Else : Later(w, f.btnFinished)
                        End Select
                    Case Else : Return AnswerWindow(w)
                End Select
                Return Nothing
            End Function)
        Reload()
        Dim Gold = ds.Warranty.FindByWarrantyType("Gold 12 months")
        Assert.Equal({"Cover Ltd", "300.00", "100.00"}, {Gold.Company, Gold.DealerPrice.ToString("0.00"), Gold.DealerCost.ToString("0.00")})
        Assert.Equal("Gold 12 months", mysettings.DefaultWarranty)
        Assert.Equal("Warranty Table (Default Warranty is '')", names(0))
        Assert.Contains(shown, Function(t) t.StartsWith("Current Warranty Types | ") AndAlso t.Contains("Gold 12 months"))
    End Sub

    ' The part exchange's registration looked up from the sale ("Lookup") fills the P/X vehicle's details; the
    ' look-up's sound (LookUpDone.wav beside the runner) is played.
    <Fact>
    Public Sub PartExchangeRegistrationLookUpFillsItsDetails()
        Dim found As String = Nothing
        Dim shown = Sell(1, Sub(s)
                                s.tbPXReg.Text = "AB12 CDE"
                                Later(s, s.btnGetDataCheck)
                            End Sub,
            Function(w)
                If TypeOf w IsNot fmSI OrElse CType(w, fmSI).tbPXMake.Text = "" Then Return False
                Dim f = CType(w, fmSI)
                found = String.Join(" | ", f.tbPXMake.Text, f.tbPXModel.Text, f.ComboBoxPXColour.Text, f.tbPXFuel.Text, f.tbPXPlate.Text, f.tbPXVIN.Text)
                Later(w, f.btnCancel)
                Return True
            End Function)
        Assert.Equal("FORD | FIESTA ZETEC 1.6 | Blue | PETROL | 12 | WF0DXXGAKDCA12345", found)
        Assert.Empty(shown)
    End Sub

    ' Of the warranty types, the one picked in the list is deleted (AUTH) and only it goes.
    <Fact>
    Public Sub PickedWarrantyTypeIsDeleted()
        For Each name In {"Bronze", "Gold", "Silver"}
            Dim W = CType(ds.Warranty.NewRow(), MTAv3DataSet.WarrantyRow)
            W.WarrantyType = name : W.Company = "Cover Ltd" : W.DealerPrice = 250 : W.DealerCost = 100 : W.VAT = "No"
            ds.Warranty.Rows.Add(W) : WarrantiesTableAdapter.Update(W)
        Next
        Dim stage = 0
        Dim shown = Run(Sub() Main.tsmiPreferences.PerformClick(),
            Function(w)
                If Not OnTop(w) Then Return Nothing
                stage += 1
                If TypeOf w Is fmWarrantyTypes Then
                    Dim f = CType(w, fmWarrantyTypes)
                    If stage > 2 Then Later(w, f.btnFinished) : Return Nothing
                    Dim row = f.dgWarranties.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(0).Value) = "Gold")
                    f.dgWarranties.CurrentCell = row.Cells(0) : row.Selected = True
                    Later(w, f.btnDeleteWarranty)
                ElseIf stage = 1 Then
                    Later(w, CType(w, fmPreferences).btnWarranties)
                Else
                    Return AnswerWindow(w)
                End If
                Return Nothing
            End Function)
        Reload()
        Assert.Contains(shown, Function(t) t.EndsWith("PERMANENTLY delete the warranty type Gold?"))
        Assert.Equal({"Bronze", "No warranty implied or given", "Silver"}, ds.Warranty.Select(Function(r) r.WarrantyType).OrderBy(Function(n) n))
    End Sub

    ' A warranty type added with no type: Finished leaves the window open and nothing saved; the type given, saved.
    ' Another added and cancelled adds nothing.
    <Fact>
    Public Sub WarrantyWithoutATypeStaysOpen()
        Dim typed As New Queue(Of String)({"", "Gold 12 months", "Silver 6 months"})
        Dim unsaved As String() = Nothing
        Dim stage = 0
        Dim shown = Run(Sub() Main.tsmiPreferences.PerformClick(),
            Function(w)
                If Not OnTop(w) Then Return Nothing
                If TypeOf w Is fmWarranty Then
                    Dim f = CType(w, fmWarranty)
                    If typed.Count = 2 Then unsaved = ds.Warranty.Select(Function(r) r.WarrantyType).ToArray()
                    f.tbWarrantyType.Text = typed.Dequeue() : f.combCompany.Text = "Cover Ltd" : f.tbCost.Text = "100" : f.tbRetail.Text = "250"
                    Later(w, If(typed.Count = 0, f.btnCancel, f.btnFinished))
                    Return "fmWarranty"
                End If
                stage += 1
                If stage = 1 Then Later(w, CType(w, fmPreferences).btnWarranties) : Return Nothing
                If TypeOf w Is fmWarrantyTypes Then Later(w, If(stage <= 3, CType(w, fmWarrantyTypes).btnAddWarranty, CType(w, fmWarrantyTypes).btnFinished)) : Return Nothing
                Return AnswerWindow(w)
            End Function)
        Assert.Equal({"fmWarranty", "fmWarranty", "fmWarranty", "fmPreferences: Set Preferences"}, shown)
        Assert.Equal({"No warranty implied or given"}, unsaved)
        Reload()
        Assert.Equal({"Gold 12 months", "No warranty implied or given"}, ds.Warranty.Select(Function(r) r.WarrantyType).OrderBy(Function(n) n))
    End Sub

    ' A finance company added from the Finance menu with its address found by the postcode
    ' look-up, listed, edited, found by the search, deleted.
    <Fact>
    Public Sub FinanceCompanyIsAddedListedEditedSearchedAndDeleted()
        Dim names As New List(Of String), addresses As New List(Of String)
        Dim shown = Run(Sub()
                                  Main.tsmiAddFinance.PerformClick()
                                  Main.tsmiFinance.PerformClick()
                                  names.Add(CStr(Main.dgFinance.Rows(0).Cells("CompanyName").Value))
                                  Main.dgFinance.CurrentCell = Main.dgFinance.Rows(0).Cells(0)
                                  Main.tsmiEditFinance.PerformClick()
                                  names.Add(ds.FinanceCompanies(0).CompanyName)
                                  addresses.Add(ds.FinanceCompanies(0).Address & " " & ds.FinanceCompanies(0).PostCode)
                                  Main.SearchFinanceCompaniesToolStripMenuItem.PerformClick()
                                  Main.dgFinance.CurrentCell = Main.dgFinance.Rows(0).Cells(0)
                                  Main.tsmiDeleteFinance.PerformClick()
                              End Sub,
            Function(w)
                If Not OnTop(w) Then Return Nothing
                If TypeOf w Is fmFinanceCompany Then
                    Dim f = CType(w, fmFinanceCompany)
                    If f.tbFinanceCompanyName.Text = "" Then
                        f.tbFinanceCompanyName.Text = "Car Loans Ltd" : f.tbName.Text = "Ann Lender" : f.tbPostCode.Text = "LS1 4AP" : f.tbTelephone.Text = "0113 496 0000"
                        Later(w, f.btnLookUpPostCode)
                        Return Nothing
                    ElseIf f.NewFinanceCompany Then
                        If f.ListBox1.Items.Count = 0 OrElse f.tbAddress.Text <> "" Then Return Nothing
                        f.ListBox1.SelectedIndex = 0
                        GetType(Control).GetMethod("OnMouseDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.ListBox1, {New MouseEventArgs(MouseButtons.Left, 2, 1, 1, 0)})
                    Else
                        f.tbFinanceCompanyName.Text = "Car Loans plc"
                    End If
                    Later(w, f.btnSave)
                    Return Nothing
                ElseIf TypeOf w Is fmFinanceCompanies Then
                    Dim f = CType(w, fmFinanceCompanies)
                    f.tbSearch.Text = "plc"
                    Dim said = "fmFinanceCompanies: " & String.Join(",", f.dgFinanceCompanies.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("CompanyName").Value))
                    Later(w, f.btnClose)
                    Return said
                End If
                Return AnswerWindow(w)
            End Function)
        Assert.Equal({"Car Loans Ltd", "Car Loans plc"}, names)
        Assert.Contains("fmFinanceCompanies: Car Loans plc", shown)
        Assert.StartsWith("Unit 4, Sample Yard, Park Row, Leeds", addresses(0))
        Assert.EndsWith(" LS1 4AP", addresses(0))
        Reload()
        Assert.Equal(0, ds.FinanceCompanies.Count)
    End Sub

    ' A finance company opened from the list, its address changed and saved: the new address is kept.
    <Fact>
    Public Sub FinanceCompanysNewAddressIsKept()
        Dim Lender = CType(ds.FinanceCompanies.NewRow(), MTAv3DataSet.FinanceCompaniesRow)
        Lender.CompanyName = "Car Loans Ltd" : Lender.Address = "2 Bank St, Leeds"
        ds.FinanceCompanies.Rows.Add(Lender) : FinanceTableAdapter.Update(Lender)
        Dim edited = False
        Run(Sub()
                Main.tsmiFinance.PerformClick()
                Main.dgFinance.CurrentCell = Main.dgFinance.Rows(0).Cells(0)
                Main.tsmiEditFinance.PerformClick()
            End Sub,
            Function(w)
                If Not OnTop(w) OrElse edited Then Return Nothing
                edited = True
                CType(w, fmFinanceCompany).tbAddress.Lines = {"7 New Road", "York"}
                Later(w, CType(w, fmFinanceCompany).btnSave)
                Return Nothing
            End Function)
        Reload()
        Assert.Equal("7 New Road, York", ds.FinanceCompanies.Single().Address)
    End Sub

    ' A sale on finance (the company picked in fmFinanceCompanies), with a warranty, road tax and a
    ' deposit, exported VAT-exempt (no VAT on the sale).
    <Fact>
    Public Sub ExportSaleOnFinanceWithWarrantyAndRoadTaxIsSaved()
        Dim Lender = CType(ds.FinanceCompanies.NewRow(), MTAv3DataSet.FinanceCompaniesRow)
        Lender.CompanyName = "Car Loans Ltd" : Lender.Address = "2 Bank St, Leeds"
        ds.FinanceCompanies.Rows.Add(Lender) : FinanceTableAdapter.Update(Lender)
        Dim Gold = CType(ds.Warranty.NewRow(), MTAv3DataSet.WarrantyRow)
        Gold.WarrantyType = "Gold 12 months" : Gold.Company = "Cover Ltd" : Gold.DealerPrice = 250 : Gold.DealerCost = 100 : Gold.VAT = "No"
        ds.Warranty.Rows.Add(Gold) : WarrantiesTableAdapter.Update(Gold)
        Dim picked = False
        Dim shown = Sell(1, Sub(s)
                                s.radbtnFinanceYes.Checked = True
                                s.tbLoanAmount.Text = "4000" : s.tbAgreementRef.Text = "AGR-1" : s.tbDepositPaid.Text = "500"
                                s.combobxWarranty.Items.Add("Gold 12 months") : s.combobxWarranty.SelectedIndex = 0
                                s.CheckBoxRoadTax.Checked = False : s.tbRoadTax.Text = "150"
                                s.CheckBoxExported.Checked = True
                                Later(s, s.btnFinanceCo)
                            End Sub,
            Function(w)
                If TypeOf w Is fmFinanceCompanies Then
                    Dim f = CType(w, fmFinanceCompanies)
                    f.dgFinanceCompanies.CurrentCell = f.dgFinanceCompanies.Rows(0).Cells(0) : f.dgFinanceCompanies.Rows(0).Selected = True
                    Later(w, f.btnSaveFinance)
                    picked = True
                    Return True
                End If
                If TypeOf w Is fmSI AndAlso picked Then picked = False : Later(w, CType(w, fmSI).btnSave) : Return True
                Return False
            End Function)
        Reload()
        Dim SI = ds.SalesInvoice.FindByExStockNumber(1)
        Assert.Equal({"Car Loans Ltd", "4000.00", "AGR-1", "500.00"}, {SI.FinanceCompany_Company, SI.FinanceCompany_LoanAmount.ToString("0.00"), SI.FinanceCompany_AgreementReference, SI.DepositPaid.ToString("0.00")})
        Assert.Equal({"Gold 12 months", "250.00", "150.00", "1", "0"}, {SI.Warranty_Type, SI.Warranty_DealerPrice.ToString("0.00"), SI.RoadTax_Amount.ToString("0.00"), SI.Exported.ToString, SI.VATRate.ToString})
    End Sub

    ' Disposal: from the vehicle's purchase invoice "Raise Sales Invoice / Dispose...", repossessed; "view it
    ' now?" Yes opens its record.
    <Fact>
    Public Sub RepossessedVehicleIsRecordedAndItsRecordOpens()
        AddVehicle(1)
        Dim raised = False, viewed As String = Nothing
        Run(Sub() Main.EditInStockVehicle(0, False, False, 1, True, False),
            Function(w)
                If Not OnTop(w) Then Return Nothing
                If TypeOf w Is fmPI AndAlso Not raised Then raised = True : Later(w, CType(w, fmPI).btnRaiseSI) : Return Nothing
                If TypeOf w Is fmDisposalMethod Then CType(w, fmDisposalMethod).radbtnRepossessed.Checked = True : Press(w, "Done") : Return Nothing
                If TypeOf w Is fmViewSIQuestion Then Press(w, "Yes") : Return Nothing
                If TypeOf w Is fmSI Then viewed = CType(w, fmSI).lblStockNumber.Text : Later(w, CType(w, fmSI).btnCancel) : Return Nothing
                Return AnswerWindow(w)
            End Function)
        Assert.Equal("1", viewed)
        Reload()
        Assert.Equal({"Repossessed", "False"}, {ds.PurchaseInvoice.FindByStockNumber(1).DisposalMethod, ds.PurchaseInvoice.FindByStockNumber(1).InStock.ToString})
    End Sub

    ' The part exchange taken into stock at its allowance with its over-allowance (fmOverAllowance) and
    ' the finance still owed on it settled (fmPXFinanceSettlement), all from the sale's Finished; then its record
    ' viewed from the sale ("View P/X record"). Its allowance is cleared (no part exchange) and typed again first:
    ' its private comments box opens again.
    <Fact>
    Public Sub PartExchangeGoesIntoStockWithOverAllowanceAndSettlement()
        Dim overAllowance As String = Nothing
        Dim commentsOpen = False
        Dim shown = Sell(1, Sub(s)
                                s.ActiveControl = s.tbSIPXAllowance : Application.DoEvents()
                                s.tbSIPXAllowance.Text = "" : s.ActiveControl = s.tbPXMake : Application.DoEvents()
                                s.ActiveControl = s.tbSIPXAllowance : Application.DoEvents()
                                s.tbSIPXAllowance.Text = "1000" : s.tbPXReg.Text = "PX1 ABC" : s.tbPXMake.Text = "Vauxhall" : s.tbPXModel.Text = "Astra"
                                s.ActiveControl = s.tbPXMake : Application.DoEvents()
                                commentsOpen = s.RichTextBoxPXPrivateComments.Enabled
                                s.RichTextBoxPXPrivateComments.Text = "Needs tyres"
                                s.dttmpkrPXDOR.Value = #6/1/2015#
                                Later(s, s.btnSave)
                            End Sub,
            Function(w)
                If TypeOf w Is fmOverAllowance Then
                    Dim f = CType(w, fmOverAllowance)
                    f.tbActualValue.Text = "800" : f.btnCheck.PerformClick() : Later(w, f.btnDone)
                    Return True
                ElseIf TypeOf w Is fmPXFinanceSettlement Then
                    Dim f = CType(w, fmPXFinanceSettlement)
                    f.tbFinanceCompany.Text = "Car Loans Ltd" : f.tbAmount.Text = "300" : Later(w, f.btnFinished)
                    Return True
                ElseIf TypeOf w Is fmPI AndAlso w.Text.StartsWith("Add a part exchanged vehicle") Then
                    overAllowance = CType(w, fmPI).lblOverAllowance.Text
                    Later(w, CType(w, fmPI).btnSave)
                    Return True
                End If
                Return False
            End Function)
        Assert.True(commentsOpen)
        Assert.Equal("£200.00", overAllowance)
        Assert.Equal(200.0, ds.SalesInvoice.FindByExStockNumber(1).PXOverAllowance)
        Reload()
        Dim PX = ds.PurchaseInvoice.FindByStockNumber(2)
        Assert.Equal({"PX1 ABC", "Vauxhall", "1000.00", "1", "True", "Needs tyres"}, {PX.Reg, PX.Make, PX.SIV.ToString("0.00"), PX.PXForVehicleStockNumber.ToString, PX.InStock.ToString, PX.Private_Comments})
        Dim SI = ds.SalesInvoice.FindByExStockNumber(1)
        Assert.Equal({"2", "1000.00"}, {SI.PXVehicle_StockNumber.ToString, SI.SIPXAllowance.ToString("0.00")})
        Assert.Equal(200D, CDec(ds.PurchaseInvoice.FindByStockNumber(1).OverAllowance))
        Assert.Contains(ds.CBInvoices, Function(i) i.Category = "Finance Settlements" AndAlso i.StockNumber = 1 AndAlso i.InvoiceAmount = 300D)
        Dim viewed = False
        shown = Run(Sub() OpenSI(1),
            Function(w)
                If Not OnTop(w) Then Return Nothing
                If TypeOf w Is fmSI Then Later(w, If(viewed, CType(w, fmSI).btnCancel, CType(w, fmSI).btnViewPX)) : viewed = True : Return Nothing
                Return AnswerWindow(w)
            End Function)
        Assert.Contains(shown, Function(t) t.StartsWith("fmPI: ") AndAlso t.Contains("2"))
    End Sub

    ' A sold vehicle's invoice (a VAT-qualifying export) opened from the ex-stock list, stepped to the other
    ' sale, printed, analysed (its margin is its own), its purchase invoice viewed, a cash-book invoice started for it;
    ' then that sale deleted from the list, so its vehicle is back in stock.
    <Fact>
    Public Sub SalesInvoiceIsViewedSteppedPrintedAnalysedThenDeleted()
        Dim Export As Action(Of fmSI) = Sub(s)
                                            s.CheckBoxExported.Checked = True
                                            Later(s, s.btnSave)
                                        End Sub
        Sell(1, Export)
        Dim Qualifying = ds.PurchaseInvoice.FindByStockNumber(1)
        Qualifying.VATQualifying = True : PITableAdapter.Update(Qualifying)
        Sell(2, Export)
        Dim stage = 0
        Dim numbers As New List(Of String)
        Dim analysis As String = Nothing
        Dim shown = Run(Sub()
                                  OpenSI(1)
                                  Main.tsmiDeleteSI.PerformClick()
                              End Sub,
            Function(w)
                If Not OnTop(w) Then Return Nothing
                If TypeOf w Is fmMargin Then analysis = CType(w, fmMargin).lblExplanation.Text
                If TypeOf w Is fmSI Then
                    Dim f = CType(w, fmSI)
                    numbers.Add(f.lblStockNumber.Text)
                    stage += 1
                    Later(w, Choose(stage, f.btnPrevious, f.btnViewSalesInvoice, f.btnSalesAnalysis, f.btnViewPI, f.btnEnterPayments, f.btnCancel))
                    Return Nothing
                End If
                Return AnswerWindow(w)
            End Function)
        Assert.Equal({"1", "2", "2", "2", "2", "2"}, numbers)
        Assert.Equal({"fmReport", "fmMargin", "fmPI", "fmInvoice"}, shown.Take(4).Select(Function(t) t.Split(":"c, "|"c)(0).Trim().Replace("Sales Invoice.", "fmReport")))
        Assert.Contains("StockNumber = 2", shown(0))
        Assert.Contains("Sales analysis for stock number 2", shown(1))
        Assert.Contains("So the overall margin is the margin of the sale of the vehicle of " & FormatCurrency(1000) & " plus", analysis)
        Assert.StartsWith("fmPI: READ ONLY", shown(2))
        Assert.StartsWith("For your information... | The sales invoice for stock number 2 is about to be permanently deleted?", shown(4))
        Reload()
        Assert.Null(ds.SalesInvoice.FindByExStockNumber(2))
        Assert.True(ds.PurchaseInvoice.FindByStockNumber(2).InStock)
        Assert.NotNull(ds.SalesInvoice.FindByExStockNumber(1))
    End Sub
End Class
