Imports System.Reflection
Imports LorroTec
Imports LorroTec.m1

' 002_LorroTec, module m1 part 4: what reaches outside (licence server, mail, updates) and the report printing, run in
' this process against the stand-in servers, the SQL Server stand-in and the Crystal Reports stand-in, for a dealer
' on a copy of the shipped (empty) data file.
Public Class OutsideTests
    Implements IDisposable

    Private ReadOnly dir As String = NewFolder("outside")
    Private ReadOnly app As String = AppContext.BaseDirectory

    Public Sub New()
        File.Copy(Path.Combine(app, "LorroTec.mdb"), Path.Combine(dir, "LorroTec.mdb"))
        MdbFolder = dir
        LoadData(False, False, "", PasswordRequest.ask)
        Dim row = CType(ds.Settings.NewRow(), MTAv3DataSet.SettingsRow)
        row.CompanyName = "Test Motors"
        row.Email = "dealer@test.example"
        ds.Settings.Rows.Add(row)
        SettingsTableAdapter.Update(row)
        FillSettingsTable(ConnectionString)
        mysettings = ds.Settings(0)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ds.Clear()
        mysettings = Nothing
        MdbFolder = Nothing
        MyAuthorisationStatus = Nothing
        Directory.Delete(dir, True)
    End Sub

    ' The licence server refuses, so a dealer authorised before is told functionality is reduced (the notice
    ' for a failed server connection) and may add nothing; the trial form then offers a mandate or an invoice.
    <Fact>
    Public Sub LicenceServerRefusesSoNothingMayBeAdded()
        MyAuthorisationStatus = New AuthorisationStatus With {.AllowedLookups = 1, .DDUser = 1}
        Dim allowed As Boolean = True
        Dim shown = Answering(Sub()
                                  DownloadAuthorisationStatus(mysettings.Dealer_ID)
                                  allowed = fm1.CheckAuthorisations(mysettings.Dealer_ID)
                              End Sub)
        Assert.False(allowed)
        Assert.StartsWith("Unable to add further data. | The functionality of CYRODOR has been reduced", shown(0))
        Assert.Equal({"fmDDRequired", "fmAnnualInvoiceRequest"}, shown.Skip(1).Select(Function(s) s.Split(":"c)(0)))
        Assert.Equal(New AuthorisationStatus, MyAuthorisationStatus)
    End Sub

    ' "Check for updates" with a newer version on the server starts the version checker of the program's
    ' folder, which finds that folder in %TEMP%\MTAv3ApplicationLocation.txt; the Cashbook Payments header's check
    ' starts the updater there (here each is one that only leaves a mark, and needs C1.C1Zip.dll beside it).
    <Theory>
    <InlineData("MTAVersionChecker.exe", True)>
    <InlineData("MTAv3Updater.exe", False)>
    Public Sub NewerVersionStartsTheVersionCheckerOrTheUpdater(program As String, UseVersionChecker As Boolean)
        Dim checker = Path.Combine(app, program)
        Dim version = Path.Combine(ServerRoot, "ftp", "updates", "Version.txt")
        Dim location = Path.Combine(Path.GetTempPath(), "MTAv3ApplicationLocation.txt")
        Dim marker = Path.Combine(dir, "started.txt")
        File.Move(checker, checker & ".kept")
        Try
            MakeLorroTec(checker, marker)
            Directory.CreateDirectory(Path.GetDirectoryName(version))
            File.WriteAllText(version, "99.0.0.0")
            Dim shown = Answering(Sub() CheckForUpgrade(True, False, UseVersionChecker))
            Assert.Equal({"Update available."}, shown.Select(Function(s) s.Split("|"c)(0).Trim))
            Assert.True(WaitFor(Function() File.Exists(marker)))
            If UseVersionChecker Then Assert.Equal(app.TrimEnd("/"c), File.ReadAllText(location))
        Finally
            File.Delete(checker)
            File.Move(checker & ".kept", checker)
            File.Delete(version)
            File.Delete(location)
        End Try
    End Sub

    ' A forgotten cash-book password is replaced by a new one, mailed to the dealer's address.
    <Fact>
    Public Sub ForgottenPasswordIsMailedToTheDealer()
        Dim mail = Path.Combine(ServerRoot, "mail")
        Dim before = If(Directory.Exists(mail), Directory.GetFiles(mail).Length, 0)
        Answering(AddressOf ForgotCBPassword)
        Dim sent = Directory.GetFiles(mail).OrderBy(Function(f) f).Skip(before).Select(Function(f) File.ReadAllText(f)).ToList()
        Assert.Single(sent)
        Assert.Contains("To: dealer@test.example", sent(0))
        Assert.Contains("Your new password is: -" & vbCrLf & vbCrLf & DecryptString(mysettings.CBPassword), sent(0))
    End Sub

    ' The PDI sheet of a vehicle in stock.
    <Fact>
    Public Sub PDISheetOfAVehicleInStock()
        AddVehicle(12)
        Dim shown = Answering(Sub() PrintPDI(12, ""))
        Assert.Contains("\Reports\PDI.rpt", shown.Single)
        Assert.Contains("Registration = AB12CDE", shown(0))
        Assert.Contains("ChassisNumber = VIN123", shown(0))
    End Sub

    ' The sales invoice made as a PDF to e-mail, holding that sale only.
    <Fact>
    Public Sub SalesInvoiceAsPdfForEmail()
        For Each stock In {13, 14}
            AddVehicle(stock)
            Dim sale = CType(ds.SalesInvoice.NewRow(), MTAv3DataSet.SalesInvoiceRow)
            sale.ExStockNumber = stock
            sale("Purchaser_Name") = "Buyer " & stock
            ds.SalesInvoice.Rows.Add(sale)
        Next
        Dim pdf = Path.Combine(app, "Sales Invoice 13.pdf")
        File.Delete(pdf)
        Dim made As Boolean
        Dim shown = Answering(Sub() made = PrintSalesInvoice(13, "System.Windows.Forms.Button, Text: Email invoice"))
        Assert.True(made)
        Assert.StartsWith("Sales invoice for email.", shown.Single)
        Assert.Contains("Buyer 13", File.ReadAllText(pdf))
        Assert.DoesNotContain("Buyer 14", File.ReadAllText(pdf))
    End Sub

    ' One cash-book invoice in the viewer.
    <Fact>
    Public Sub CashBookInvoiceInTheViewer()
        AddInvoice(41, "Parts supplied")
        AddInvoice(42, "Valeting")
        Dim shown = Answering(Sub() PrintCBInvoice(41, "J Smith"))
        Assert.Contains("InvoiceTo = J Smith", shown.Single)
        Assert.Contains("Parts supplied", shown(0))
        Assert.DoesNotContain("Valeting", shown(0))
    End Sub

    ' The list of cash-book invoices.
    <Fact>
    Public Sub CashBookInvoicesList()
        AddInvoice(51, "Parts supplied")
        AddInvoice(52, "Valeting")
        Dim shown = Answering(AddressOf PrintCashBookInvoices)
        Assert.Contains("\Reports\CashBookInvoices.rpt", shown.Single)
        Assert.Contains("CBInvoices (2 rows)", shown(0))
    End Sub

    Private Sub AddVehicle(stock As Integer)
        Dim row = ds.PurchaseInvoice.NewRow()
        row("StockNumber") = stock
        row("Reg") = "AB12CDE"
        row("ChassisNumber") = "VIN123"
        ds.PurchaseInvoice.Rows.Add(row)
    End Sub

    Private Sub AddInvoice(number As Integer, description As String)
        Dim row = ds.CBInvoices.NewRow()
        row("InvoiceNumber") = number
        row("Description") = description
        ds.CBInvoices.Rows.Add(row)
    End Sub

    ' Runs the program's code with its windows answered as Dealer.AnswerWindow does, but the trial form asks for an
    ' annual invoice, which is then requested.
    Private Function Answering(code As Action) As List(Of String)
        Return Dealer.Answering(code, AddressOf Answer)
    End Function

    Private Function Answer(window As Form) As String
        If TypeOf window Is fmDDRequired Then
            CType(window, fmDDRequired).CheckBox1.Checked = True
        ElseIf TypeOf window Is fmAnnualInvoiceRequest Then
            CType(window, fmAnnualInvoiceRequest).btnSave.PerformClick()
        Else
            Return AnswerWindow(window)
        End If
        Return window.GetType().Name & ": " & window.Text
    End Function
End Class
