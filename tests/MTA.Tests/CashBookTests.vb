Imports System.Reflection
Imports LorroTec
Imports LorroTec.m1

' 002_LorroTec, the cash-book jobs as a user runs them from fm1's cash-book and categories views, on a
' dealer with a copy of the shipped data file; each window the program shows is answered as a user would.
Public Class CashBookTests
    Implements IDisposable

    Private ReadOnly dir As String = NewDealer("cashbook")
    Private ReadOnly Main As fm1 = LorroTec.My.MyProject.Forms.fm1
    Private ReadOnly Steps As New Dictionary(Of Form, Integer)
    ' What a user types into each kind of window, returning the button then pressed (Nothing: the window is left).
    Private ReadOnly Fill As New Dictionary(Of Type, Func(Of Form, Integer, Button))
    Private ReadOnly Log As New List(Of String)
    ' Message boxes answered otherwise than Yes/OK: a part of their text, and the button pressed.
    Private ReadOnly Replies As New Dictionary(Of String, String)

    Public Sub New()
        MyAuthorisationStatus = New AuthorisationStatus With {.AllowedLookups = 1, .DDUser = 1}
        mysettings.FilterDate = GetFirstJanSixYearsAgo() ' as the start-up sets it (fm1.StartupAndRepairs.vb)
        mysettings.PostCode = "AB1 2CD" : mysettings.Telephone = "01632 960001"
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        GetType(m1).GetField("CBPasswordGiven", BindingFlags.NonPublic Or BindingFlags.Static).SetValue(Nothing, False)
        LorroTec.My.MyProject.Forms.fm1 = Nothing
        EndDealer(dir)
        GC.Collect() : GC.WaitForPendingFinalizers() ' the program's dialogs are finalized now, not as the runner unloads
    End Sub

    ' Only the window on top is answered: message boxes and the report viewer as AnswerWindow answers them; a window
    ' in Fill is given its next step (0, 1, ...): what a user types, then the button pressed once this answer returns.
    Private Function Answer(window As Form) As String
        If window IsNot Application.OpenForms.Cast(Of Form)().Last(Function(f) f.Visible) Then Return Nothing
        Dim said As String = Nothing
        Dim Reply = Replies.FirstOrDefault(Function(r) If(MessageText(window), "").Contains(r.Key))
        If Reply.Key IsNot Nothing Then
            Press(window, Reply.Value)
            said = window.Text & " | " & MessageText(window)
        ElseIf MessageText(window) IsNot Nothing OrElse TypeOf window Is fmReport Then
            said = AnswerWindow(window)
        ElseIf Fill.ContainsKey(window.GetType()) Then
            Dim Stepped As Integer
            Steps.TryGetValue(window, Stepped)
            Dim button = Fill(window.GetType())(window, Stepped)
            If button Is Nothing Then Return Nothing
            Steps(window) = Stepped + 1
            window.BeginInvoke(Sub()
                                   button.Focus() ' as the mouse gives it
                                   button.PerformClick()
                               End Sub)
            said = window.GetType().Name & ": " & window.Text
        End If
        If said IsNot Nothing Then Log.Add(said)
        Return said
    End Function

    Private Sub Run(code As Action)
        Log.Clear()
        Answering(code, AddressOf Answer)
    End Sub

    ' An fm1 handler as its button or menu item calls it (fm1 itself is not shown, so its buttons cannot be pressed).
    Private Sub Click(handler As String)
        Main.GetType().GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).Invoke(Main, {Nothing, EventArgs.Empty})
    End Sub

    Private Sub SelectInvoice(InvoiceNumber As Integer)
        Dim Row = Main.dgCashbook.Rows.Cast(Of DataGridViewRow)().First(Function(r) CInt(r.Cells("InvoiceNumber").Value) = InvoiceNumber)
        Main.dgCashbook.CurrentCell = Row.Cells("InvoiceNumber")
        Row.Selected = True
    End Sub

    ' The cash-book password set through Settings, then the cash-book view opened with it.
    Private Sub OpenCashBook()
        Fill(GetType(fmPassword)) = Function(f, n)
                                        Dim p = CType(f, fmPassword)
                                        p.txtbxPassword.Text = "Garage2024x" : p.txtbxConfirm.Text = "Garage2024x"
                                        Return If(n = 0, p.btnSave, Nothing)
                                    End Function
        Fill(GetType(fmEnterCBPassword)) = Function(f, n)
                                               CType(f, fmEnterCBPassword).TextBox1.Text = "Garage2024x"
                                               Return If(n = 0, CType(f, fmEnterCBPassword).btnSave, Nothing)
                                           End Function
        Run(Sub()
                Main.tsmiCashbookPassword.PerformClick()
                Main.MainMenuCBInvoices.PerformClick()
            End Sub)
    End Sub

    ' A new invoice typed into fmInvoice; a new category is added inline first when NewCategory is given.
    Private Sub Invoice(Amount As String, Category As String, Optional Outgoing As Boolean = False, Optional NewCategory As Boolean = False, Optional Contact As String = "Shine Ltd")
        Fill(GetType(fmCategory)) = Function(c, n)
                                        CType(c, fmCategory).tbCategory.Text = Category
                                        CType(c, fmCategory).tbVATRate.Text = "20"
                                        Return If(n = 0, CType(c, fmCategory).btnFinished, Nothing)
                                    End Function
        Fill(GetType(fmInvoice)) = Function(f, n)
                                       Dim i = CType(f, fmInvoice)
                                       If NewCategory Then n -= 1
                                       If n = -1 Then Return i.BtnAddCategory
                                       If n = 1 Then Return i.btnCancel ' closed if it stays open after saving
                                       If n > 1 Then Return Nothing
                                       i.combxCategory.Text = Category
                                       i.radbtnOutgoing.Checked = Outgoing
                                       i.tbInvoiceAmount.Text = Amount
                                       i.tbDescription.Text = Category
                                       i.tbReference.Text = "REF1"
                                       i.tbInvoiceToOrFrom.Text = Contact
                                       Return i.btnSave
                                   End Function
    End Sub

    ' Invoices added from the cash-book view, no payment taken.
    Private Sub AddInvoices(Outgoing As Boolean, ParamArray Amounts As String())
        Replies("enter a payment on this new invoice") = "No"
        For Each Amount In Amounts
            Invoice(Amount, "Vehicle Sales", Outgoing)
            Run(Sub() Main.MTAiAddInvoice.PerformClick())
        Next
    End Sub

    ' The cash book opens behind its password; an incoming invoice is added with a new category typed in
    ' on the way, and part paid at once; the list shows its date and balance as a UK user reads them.
    <Fact>
    Public Sub InvoiceAddedWithANewCategoryAndPartPaidShowsItsBalance()
        OpenCashBook()
        Invoice("600", "Valeting", NewCategory:=True)
        Fill(GetType(fmEnterPayment)) = Function(f, n)
                                            CType(f, fmEnterPayment).tbAmount.Text = "250"
                                            Return If(n = 0, CType(f, fmEnterPayment).btnSave, Nothing)
                                        End Function
        Run(Sub() Main.MTAiAddInvoice.PerformClick())
        Assert.Equal(2, Log.Where(Function(l) l.StartsWith("fmInvoice")).Count()) ' Add Category, then Finished: closed after the payment
        Assert.Equal({Format(Today, "dd/MM/yyyy"), "£350.00"}, {Main.dgCashbook.Rows(0).Cells("InvoiceDate").FormattedValue, Main.dgCashbook.Rows(0).Cells("Balance").FormattedValue})
        Reload()
        Assert.Equal("Garage2024x", DecryptString(mysettings.CBPassword))
        Assert.Equal(20D, GetVATRateFromCategory("Valeting"))
        Assert.Equal(600D, ds.CBInvoices.Single().InvoiceAmount)
        Assert.Equal(250D, ds.CashBookPayments.Single().Amount)
    End Sub

    ' A new invoice as a user enters it with the mouse: a click in the To/From box opens fmContacts (its Enter) and
    ' a contact is picked, a new category is added by a click on Add Category, then a click on Finished and No to the
    ' payment question: fmContacts opens once, the window closes (Cancel is never needed) and the invoice is saved once.
    <Fact>
    Public Sub NewInvoiceEnteredWithTheMouseClosesAfterFinished()
        OpenCashBook()
        Dim Contact = CType(ds.Contacts.NewRow(), MTAv3DataSet.ContactsRow)
        Contact.Name = "" : Contact.CompanyName = "Belfast Motor Ltd" : Contact.Address = "1 Quay St"
        ds.Contacts.Rows.Add(Contact)
        ContactsTableAdapter.Update(Contact)
        Replies("enter a payment on this new invoice") = "No"
        Invoice("84", "Valeting", NewCategory:=True) ' for fmCategory's answer
        Fill(GetType(fmContacts)) = Function(f, n) If(n = 0, CType(f, fmContacts).btnSelectContact, Nothing)
        Dim Clicks = 0, Clicked = Date.MinValue
        Fill(GetType(fmInvoice)) = Function(f, n)
                                       Dim i = CType(f, fmInvoice)
                                       If Now < Clicked.AddSeconds(2) Then Return Nothing ' the click's windows come first
                                       If Clicks = 3 Then Return i.btnCancel ' closed if it stays open after saving
                                       If Clicks = 2 Then
                                           i.combxCategory.Text = "Valeting" : i.tbInvoiceAmount.Text = "84"
                                           i.tbDescription.Text = "Valet" : i.tbReference.Text = "NI-202"
                                       End If
                                       Dim Target As Control = {i.tbInvoiceToOrFrom, i.BtnAddCategory, i.btnSave}(Clicks)
                                       Dim Centre = Target.PointToScreen(New Point(Target.Width \ 2, Target.Height \ 2))
                                       Process.Start("xdotool", $"mousemove {Centre.X} {Centre.Y} click 1").Dispose()
                                       Clicks += 1 : Clicked = Now
                                       Return Nothing
                                   End Function
        Run(Sub() Main.MTAiAddInvoice.PerformClick())
        Assert.Single(Log, Function(l) l.StartsWith("fmContacts"))
        Assert.DoesNotContain(Log, Function(l) l.StartsWith("fmInvoice"))
        Reload()
        Assert.Equal(84D, ds.CBInvoices.Single().InvoiceAmount)
        Assert.Equal("Belfast Motor Ltd", ds.CBInvoices.Single().InvoiceToOrFrom)
    End Sub

    ' The contact and paid/unpaid filters, then Fetch.
    <Fact>
    Public Sub FiltersNarrowTheListOnFetch()
        OpenCashBook()
        AddInvoices(False, "100")
        Invoice("50", "Vehicle Sales", Contact:="Other Garage")
        Run(Sub() Main.MTAiAddInvoice.PerformClick())
        Click("btnFetch_Click")
        Assert.Equal(2, Main.dgCashbook.Rows.Count)
        Main.cbContact.Checked = True
        Main.tbContact.Text = "shine"
        Click("btnFetch_Click")
        Assert.Equal("Shine Ltd", Main.dgCashbook.Rows.Cast(Of DataGridViewRow)().Single().Cells("InvoiceFrom").Value)
        Main.radbtnPaid.Checked = True
        Click("btnFetch_Click")
        Assert.Equal(0, Main.dgCashbook.Rows.Count)
    End Sub

    ' An outgoing invoice opened from the list is part credited (a credit note), its history viewed, the rest of it
    ' and of the contact's other invoice paid in one go, and its description changed.
    <Fact>
    Public Sub InvoiceEditedPaidHistoryAndPaidWithTheOthersInOneGo()
        OpenCashBook()
        AddInvoices(True, "300", "200")
        Dim History As Integer = -1, ToPay As String = ""
        Fill(GetType(fmEnterPayment)) = Function(f, n)
                                            If n = 0 Then CType(f, fmEnterPayment).tbAmount.Text = "100"
                                            Return {CType(f, fmEnterPayment).btnCreditNote, CType(f, fmEnterPayment).btnSave, Nothing}(Math.Min(n, 2))
                                        End Function
        Fill(GetType(fmPaymentHistory)) = Function(f, n)
                                              History = CType(f, fmPaymentHistory).dgPayments.Rows.Count
                                              Return If(n = 0, CType(f, fmPaymentHistory).btnClose, Nothing)
                                          End Function
        Fill(GetType(fmBulkPayment)) = Function(f, n)
                                           ToPay = CType(f, fmBulkPayment).lblBalance.Text
                                           Return If(n = 0, CType(f, fmBulkPayment).btnSave, Nothing)
                                       End Function
        Fill(GetType(fmInvoice)) = Function(f, n)
                                       Dim i = CType(f, fmInvoice)
                                       If n = 3 Then i.tbDescription.Text = "Bodywork"
                                       Return {i.btnEnterPayment, i.btnViewHistory, i.btnMultiplePayments, i.btnSave, i.btnCancel, Nothing}(Math.Min(n, 5))
                                   End Function
        SelectInvoice(1)
        Run(Sub() Main.MTAiEditInvoice.PerformClick())
        Assert.Equal(1, History)
        Assert.Equal(FormatCurrency(400), ToPay)
        Reload()
        Assert.Equal("Bodywork", ds.CBInvoices.FindByInvoiceNumber(1).Description)
        Assert.Equal(0D, CalculateCBInvoiceBalance(1))
        Assert.Equal(0D, CalculateCBInvoiceBalance(2))
        Assert.Equal({100D, 200D, 200D}, ds.CashBookPayments.Select(Function(p) p.Amount).OrderBy(Function(a) a))
        Assert.True(ds.CashBookPayments.Single(Function(p) p.Amount = 100D).IsCreditNote)
    End Sub

    ' An invoice and its payment deleted from the list.
    <Fact>
    Public Sub DeletingAnInvoiceDeletesItsPayments()
        OpenCashBook()
        Invoice("80", "Vehicle Sales")
        Fill(GetType(fmEnterPayment)) = Function(f, n) If(n = 0, CType(f, fmEnterPayment).btnSave, Nothing)
        Run(Sub() Main.MTAiAddInvoice.PerformClick())
        AddInvoices(False, "90")
        SelectInvoice(1)
        Run(Sub() Main.MTAiDeleteInvoice.PerformClick())
        Reload()
        Assert.Equal(2, ds.CBInvoices.Single().InvoiceNumber)
        Assert.Empty(ds.CashBookPayments)
    End Sub

    ' One invoice printed from its window, the list as shown, and one outgoing invoice over a contact's
    ' unpaid invoices.
    <Fact>
    Public Sub InvoiceListAndCombinedInvoicePrint()
        OpenCashBook()
        AddInvoices(True, "300", "200")
        Fill(GetType(fmInvoice)) = Function(f, n) If(n = 0, CType(f, fmInvoice).btnPrintInvoice, If(n = 1, CType(f, fmInvoice).btnCancel, Nothing))
        SelectInvoice(2)
        Run(Sub() Main.MTAiEditInvoice.PerformClick())
        Assert.Contains(Log, Function(l) l.Contains("CBInvoice"))
        Run(Sub() Click("btnPrint_Click"))
        Assert.Contains(Log, Function(l) l.Contains("Cashbook.rpt"))
        Fill(GetType(fmPrintCBMultiInvoice)) = Function(f, n)
                                                   CType(f, fmPrintCBMultiInvoice).TextBox1.Text = "Thank you"
                                                   Return If(n = 0, CType(f, fmPrintCBMultiInvoice).btnPrint, Nothing)
                                               End Function
        Main.cbContact.Checked = True
        Main.tbContact.Text = "Shine Ltd"
        ds.CBInvoices.FindByInvoiceNumber(2)("StockNumber") = DBNull.Value ' an invoice for no vehicle, as older data files hold
        mysettings("DisplayBankDetails") = DBNull.Value ' never set in Settings
        Dim Shine = CType(ds.Contacts.NewRow(), MTAv3DataSet.ContactsRow)
        Shine.Name = "Jo Bloggs" : Shine.CompanyName = "Shine Ltd" : Shine.Address = "2 Mill Lane" ' invoiced by its company name
        ds.Contacts.Rows.Add(Shine)
        SelectInvoice(2)
        Run(Sub() Click("btnPrintMultipleInvoice_Click"))
        Assert.Contains(Log, Function(l) l.Contains("CashBookMultipleInvoice.rpt") AndAlso l.Contains("Thank you") AndAlso l.Contains("InvoiceToAddress = 2 Mill Lane"))
    End Sub

    ' Payments searched by amount from the CB Payments menu, an invoice opened from the list, the report printed.
    <Fact>
    Public Sub PaymentsSearchedOpenedAndReported()
        OpenCashBook()
        Invoice("70", "Vehicle Sales")
        Fill(GetType(fmEnterPayment)) = Function(f, n) If(n = 0, CType(f, fmEnterPayment).btnSave, Nothing)
        Run(Sub() Main.MTAiAddInvoice.PerformClick())
        Dim Found As Integer = -1, Opened As Boolean
        Fill(GetType(fmInvoice)) = Function(f, n) If(n = 0, CType(f, fmInvoice).btnCancel, Nothing)
        Fill(GetType(fmCashBookReferences)) = Function(f, n)
                                                  Dim r = CType(f, fmCashBookReferences)
                                                  If n = 0 Then r.CBSearchByAmountPaid.Checked = True : r.tbAmount.Text = "70"
                                                  If n = 1 AndAlso Not Opened Then ' the invoice number clicked
                                                      Found = r.dgCashBookSearch.Rows.Count
                                                      r.dgCashBookSearch.CurrentCell = r.dgCashBookSearch.Rows(0).Cells(4)
                                                      Opened = True
                                                      r.BeginInvoke(Sub() GetType(fmCashBookReferences).GetMethod("dgCashBookSearch_CellClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(r, {r.dgCashBookSearch, New DataGridViewCellEventArgs(4, 0)}))
                                                      Return Nothing
                                                  End If
                                                  Return {r.btnGoFind, r.btnPrintInvoice, r.btnCancel, Nothing}(Math.Min(n, 3))
                                              End Function
        Run(Sub() Main.ViewSearchCashBookPaymentsToolStripMenuItem.PerformClick())
        Assert.Equal(1, Found)
        Assert.Contains(Log, Function(l) l.StartsWith("fmInvoice"))
        Assert.Contains(Log, Function(l) l.Contains("Payments.rpt") AndAlso l.Contains("70"))
    End Sub

    ' Payments searched by payment method alone: Go Find lists the card payment, not the cash one.
    <Fact>
    Public Sub PaymentsSearchedByPaymentMethod()
        OpenCashBook()
        For Each Card In {True, False}
            Invoice("70", "Vehicle Sales")
            Fill(GetType(fmEnterPayment)) = Function(f, n)
                                                CType(f, fmEnterPayment).radbtnCard.Checked = Card
                                                Return If(n = 0, CType(f, fmEnterPayment).btnSave, Nothing)
                                            End Function
            Run(Sub() Main.MTAiAddInvoice.PerformClick())
        Next
        Dim Found As String = Nothing
        Fill(GetType(fmCashBookReferences)) = Function(f, n)
                                                  Dim r = CType(f, fmCashBookReferences)
                                                  If n = 0 Then r.cbSearchByPaymentMethod.Checked = True : r.tbPaymentMethod.Text = "Card"
                                                  If n = 1 Then Found = String.Join(",", r.dgCashBookSearch.Rows.Cast(Of DataGridViewRow).Select(Function(row) row.Cells("PaymentMethod").Value))
                                                  Return {r.btnGoFind, r.btnCancel, Nothing}(Math.Min(n, 2))
                                              End Function
        Run(Sub() Main.ViewSearchCashBookPaymentsToolStripMenuItem.PerformClick())
        Assert.Equal("Card", Found)
    End Sub

    ' Clear after both dates were changed leaves the date search off; a payment in is found by its number.
    <Fact>
    Public Sub PaymentsClearedThenSearchedByNumber()
        OpenCashBook()
        Invoice("70", "Vehicle Sales", Outgoing:=True)
        Fill(GetType(fmEnterPayment)) = Function(f, n) If(n = 0, CType(f, fmEnterPayment).btnSave, Nothing)
        Run(Sub() Main.MTAiAddInvoice.PerformClick())
        Dim Number = ds.CashBookPayments.Single().PaymentNumber.ToString()
        Dim DateSearch = True, Found = -1
        Fill(GetType(fmCashBookReferences)) = Function(f, n)
                                                  Dim r = CType(f, fmCashBookReferences)
                                                  If n = 0 Then r.DateTimePickerFrom.Value = Today.AddDays(-7) : r.DateTimePickerTo.Value = Today.AddDays(-1)
                                                  If n = 1 Then DateSearch = r.CBSearchByDate.Checked : r.CBSearchByPaymentNumber.Checked = True : r.tbPaymentNumber.Text = Number
                                                  If n = 2 Then Found = r.dgCashBookSearch.Rows.Count
                                                  Return {r.btnClear, r.btnGoFind, r.btnCancel, Nothing}(Math.Min(n, 3))
                                              End Function
        Run(Sub() Main.ViewSearchCashBookPaymentsToolStripMenuItem.PerformClick())
        Assert.False(DateSearch)
        Assert.Equal(1, Found)
    End Sub

    ' The categories view with a period's totals; a category added, another, the first again (refused as a
    ' duplicate); one edited, used for a transaction, printed, and the other deleted.
    <Fact>
    Public Sub CategoriesAddedEditedUsedPrintedAndDeleted()
        OpenCashBook()
        Fill(GetType(fmCategory)) = Function(c, n)
                                        Dim cat = CType(c, fmCategory)
                                        If cat.IsNew Then cat.tbCategory.Text = {"Valeting", "Parking", "Valeting"}(Log.Where(Function(l) l.StartsWith("fmCategory")).Count())
                                        cat.tbVATRate.Text = If(cat.IsNew, "20", "5")
                                        Return If(n = 0, cat.btnFinished, Nothing)
                                    End Function
        Run(Sub()
                Main.MainMenuCategories.PerformClick()
                Main.AddANewCategoryToolStripMenuItem.PerformClick()
                Main.AddANewCategoryToolStripMenuItem.PerformClick()
                Main.AddANewCategoryToolStripMenuItem.PerformClick()
            End Sub)
        Assert.Contains("Duplicate categories not allowed. | The category Valeting is already present in the categories list.", Log)
        Dim Row = Function(Name As String) Main.dgCategories.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells("Category").Value) = Name)
        ds.CashBookCategories.FindByCategory("Valeting")("VATRate") = DBNull.Value ' blank, as a data file restored after the start-up's repairs may hold
        Main.dgCategories.CurrentCell = Row("Valeting").Cells(0)
        Run(Sub() Main.MTAiEditCategory.PerformClick())
        Invoice("120", "Valeting")
        Replies("enter a payment on this new invoice") = "No"
        Main.dgCategories.CurrentCell = Row("Valeting").Cells(0)
        Run(Sub() Main.EnterATransactionForTheSelectedCategoryToolStripMenuItem.PerformClick())
        Main.dgCategories.CurrentCell = Row("Parking").Cells(0)
        Run(Sub() Main.MTAiDeleteCategory.PerformClick())
        Run(Sub() Click("btnPrintCategories_Click"))
        Assert.Contains(Log, Function(l) l.Contains("Categories.rpt") AndAlso l.Contains("Valeting"))
        Reload()
        Assert.Equal(5D, GetVATRateFromCategory("Valeting"))
        Assert.Null(ds.CashBookCategories.FindByCategory("Parking"))
        Dim Sale = ds.CBInvoices.Single()
        Assert.Equal("Valeting", Sale.Category)
        Main.dttmpkrCategoryFrom.Value = Today.AddDays(-1)
        Main.dgCategories.CurrentCell = Row("Valeting").Cells(0)
        SetTransactionLabels()
        Assert.Equal("1 transactions", Main.lblTransactionCounter.Text)
        Assert.Equal(FormatCurrency(120), Main.lblReceivedCatIncVAT.Text)
        Assert.Equal(FormatCurrency(5.71), Main.lblReceivedVAT.Text)
    End Sub
End Class
