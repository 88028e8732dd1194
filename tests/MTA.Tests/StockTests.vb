Imports LorroTec
Imports LorroTec.m1

' 002_LorroTec, jobs B (in-stock vehicles, purchase invoices) and D (sale-or-return vehicles), run from fm1's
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
    ' off the dialogs, as hovering a control whose ToolTip has AutomaticDelay 0 throws under Mono.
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

    ' B1, B2, B3, B8: In Stock > Add a vehicle; the supplier added in fmContacts; Finished saves the PI and its
    ' cash-book invoice; Cancel saves nothing; the list shows the vehicle, with the make column once chosen.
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
                              End Sub, Steps(NewVehicle("AB12 CDE", "5000").Concat({[Do]("fmPI", Sub(w) CType(w, fmPI).btnCancel.PerformClick())}).ToArray()))
        Assert.Equal(1, fm.dgInStock.Rows.Count)
        Assert.Equal("20 (AB12 CDE) N/A Ford Focus (52,000 miles) Ford", details)
        Reload()
        Dim PI = ds.PurchaseInvoice.Single()
        Assert.Equal("Trade Cars Ltd", PI.Supplier_CompanyName)
        Assert.Equal(5000D, PI.SIV)
        Assert.Equal(5000D, ds.CBInvoices.Single(Function(i) i.StockNumber = PI.StockNumber).InvoiceAmount)
        Assert.True(mysettings.ShowMakeOnPIList)
    End Sub

    ' B4, B5, B6: double-click a vehicle in the list, step to the other one in fmPI and change its SIV; delete it.
    <Fact>
    Public Sub EditStepThroughAndDeleteVehicles()
        Dim fm As fm1 = Nothing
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
                             CType(w, fmPI).tbSIV.Text = "4500"
                             CType(w, fmPI).btnSave.PerformClick()
                         End Sub)}).ToArray()))
        Assert.Contains(shown, Function(t) t.Contains("You are about to delete a Purchase Invoice"))
        Reload()
        Dim PI = ds.PurchaseInvoice.Single()
        Assert.Equal(4500D, PI.SIV)
        Assert.Equal(4500D, ds.CBInvoices.Single().InvoiceAmount)
    End Sub
    ' D1-D5, D7: SOR > Add a vehicle to SOR stock; the list; double-click it, print its agreement at a 10%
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
    ' B9, B10, B11, B17, B21: in a vehicle's fmPI, the retail margin analysis and its print, the PDI sheet, the
    ' purchase-invoice report and the further-checks window; then the in-stock list printed as displayed.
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
        For Each report In {"OverallMarginExVAT = 833.33", "PDI.rpt", "PurchaseInvoice.rpt", "fmAdditionalDetails"}
            Assert.Contains(shown, Function(t) t.Contains(report))
        Next
        Assert.Contains("StockList.rpt", shown.Last())
        Assert.Contains("20 (AB12 CDE) N/A Ford Focus (52,000 miles)", shown.Last())
    End Sub
    ' B15, B16, B13: search by registration in fmSearch and open the vehicle found; go to a stock number from the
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

    ' D6: a sold SOR vehicle taken into stock from its fmPI: its PI is raised and the SOR record goes.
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
    End Sub
End Class

