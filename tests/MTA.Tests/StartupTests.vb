Imports System.Net
Imports LorroTec
Imports LorroTec.m1

' 002_LorroTec's start (fm1's Load: the data file, the clock check, the log-in), its exit and its idle time-out. fm1 is
' the form My.Application starts (My.Forms.fm1). A path that ends the program (End) runs in a process of its own: the
' test console on that one test, HOME (Mono's registry) in a new folder.
Public Class StartupTests
    Const Password = "Secret123"

    ' The start in the folder MdbFolder names, as the registry gives it; each window fm1 opens is answered (after, then
    ' fm1 is closed). Returns the windows answered, in order.
    Private Shared Function Start(answer As Func(Of Form, String), Optional after As Action(Of fm1) = Nothing) As List(Of String)
        ds.Clear() : mysettings = Nothing : DataLoaded = False
        Return Answering(Sub()
                             Dim main = LorroTec.My.MyProject.Forms.fm1
                             main.Show()
                             Assert.True(main.Visible)
                             after?.Invoke(main)
                             main.Close()
                         End Sub, answer)
    End Function

    ' The log-in with the right start-up password; the licence server's refusal (a message and the direct debit form,
    ' carried on with the trial) and other windows as the shared tests answer them. fm1 and its splash stay.
    Private Shared Function LogIn(window As Form) As String
        If TypeOf window Is fm1 OrElse TypeOf window Is SplashScreen1 OrElse TypeOf window Is fmServerTraffic Then Return Nothing
        If TypeOf window Is fmHMRCPassword Then
            With CType(window, fmHMRCPassword)
                .tbPassword.Text = Password
                .tbConfirm.Text = Password
                .BeginInvoke(New Action(AddressOf .btnFinished.PerformClick))
            End With
        ElseIf TypeOf window Is fmDDRequired Then
            CType(window, fmDDRequired).btnCancel.Select()
            CType(window, fmDDRequired).btnCancel.PerformClick()
        Else
            Return AnswerWindow(window)
        End If
        Return window.GetType().Name
    End Function

    ' A dealer's data file as the program leaves it: the start-up password set, the in-stock list's columns chosen
    ' and one car in stock.
    Private Shared Function DealerWithACar(name As String) As String
        Dim dir = NewDealer(name)
        mysettings.HMRCPassword = EncryptString(Password)
        mysettings.URL = "" ' as the dealer details form saves an empty box
        For Each column In {"ShowMoT", "ShowCosts", "ShowPIDaysInStock", "ShowDaysInStock", "ShowDaysInEXStock", "ShowMakeOnSORList", "ShowDaysInSORStock", "ShowSORMOT", "InStockListShowSalesmanLead"}
            mysettings(column) = 0
        Next
        SettingsTableAdapter.Update(mysettings)
        Dim car = ds.PurchaseInvoice.NewRow()
        For Each value In New Dictionary(Of String, Object) From {{"StockNumber", 1}, {"InStock", True}, {"Make", "Ford"}, {"Model", "Focus"}, {"Reg", "AB12CDE"},
                {"Plate", "AB12CDE"}, {"DateOfPurchase", Today.AddDays(-10)}, {"DOR", #1/1/2020#}, {"MOTExpiryDate", Today.AddYears(1)}, {"HasMOT", 1},
                {"Mileage", 50000}, {"Colour", "Blue"}, {"Price", 5000D}, {"TradePrice", 4000D}, {"SIV", 3500D}, {"VATRate", 0D}, {"Supplier_ID", 0},
                {"OverAllowance", 0}, {"TradeMargin", 0D}, {"RetailMargin", 0D}, {"Dealer_ID", mysettings.Dealer_ID}}
            car(value.Key) = value.Value
        Next
        ds.PurchaseInvoice.Rows.Add(car)
        PITableAdapter.Update(ds.PurchaseInvoice)
        Return dir
    End Function

    ' Runs test in a process of its own (see above): there the data is prepared (in the folder given, HOME; by default
    ' a dealer with a car), fm1 starts as in Start, and the program must end. Returns the windows answered there
    ' (answer's results as they happen) and the folder.
    Private Shared Function Ending(test As String, answer As Func(Of Form, String), Optional after As Action(Of fm1) = Nothing, Optional prepare As Action(Of String) = Nothing) As (Answered As String(), Home As String)
        Dim log = Environment.GetEnvironmentVariable("STARTUP_TEST_LOG")
        If log IsNot Nothing Then
            If prepare Is Nothing Then DealerWithACar(test) Else prepare(Path.GetDirectoryName(log))
            Start(Function(w)
                      Dim said = answer(w)
                      If said IsNot Nothing Then File.AppendAllText(log, said.Replace(vbLf, " ").Replace(vbCr, "") & vbLf)
                      Return said
                  End Function, after)
            Throw New Exception("The program did not end.")
        End If
        log = Path.Combine(NewFolder("home"), "answered.txt")
        File.WriteAllText(log, "")
        Dim info As New ProcessStartInfo("mono", $"""{Environment.GetCommandLineArgs()(0)}"" ""{GetType(StartupTests).Assembly.Location}"" -noshadow -method MTA.Tests.StartupTests.{test}") With {.UseShellExecute = False}
        info.EnvironmentVariables("STARTUP_TEST_LOG") = log
        info.EnvironmentVariables("HOME") = Path.GetDirectoryName(log)
        Using p = Process.Start(info)
            Assert.True(p.WaitForExit(150000))
            Assert.Equal(0, p.ExitCode)
        End Using
        Return (File.ReadAllLines(log), Path.GetDirectoryName(log))
    End Function

    <Fact>
    Public Sub StartsOnTheDealersDataFileAfterTheStartUpPasswordWithTheInStockList()
        Dim dir = DealerWithACar("a1")
        Dim stock As New List(Of String)
        Dim splashShownAndClosed = False
        Dim answered = Start(AddressOf LogIn, Sub(main)
                                                  splashShownAndClosed = main.splashfm2.IsDisposed
                                                  stock.AddRange(main.dgInStock.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(CType(r.DataBoundItem, DataRowView)("Reg"))))
                                              End Sub)
        Assert.True(splashShownAndClosed)
        Assert.DoesNotContain(answered, Function(a) a.Contains("rror"))
        Assert.Equal({"fmHMRCPassword"}, answered.Where(Function(a) Not a.Contains("|") AndAlso a <> "fmDDRequired"))
        Assert.Equal({"AB12CDE"}, stock)
        EndDealer(dir)
    End Sub

    ' In the started program, a right click with the pointer on the column header of the in-stock, ex-stock
    ' and sale-or-return lists opens each list's column menu.
    <Fact>
    Public Sub ARightClickOnAListsColumnHeaderOpensItsColumnMenu()
        Dim dir = DealerWithACar("b2")
        Dim columnMenus As New List(Of Boolean)
        Start(AddressOf LogIn, Sub(main)
                                   For Each list In {(main.btnHeaderInStock, main.dgInStock, main.ContextMenuStripColumns),
                                                     (main.btnHeaderEXStock, main.dgExStock, main.ContextMenuExStockHeader),
                                                     (main.btnHeaderSorStock, main.dgSorStock, main.ContextMenuSORStockColumns)}
                                       list.Item1.PerformClick()
                                       Application.DoEvents()
                                       Dim first = list.Item2.GetCellDisplayRectangle(list.Item2.FirstDisplayedScrollingColumnIndex, -1, True)
                                       Dim header = list.Item2.PointToScreen(New Point(first.X + first.Width \ 2, first.Y + first.Height \ 2))
                                       Process.Start("xdotool", $"mousemove {header.X} {header.Y} click 3").Dispose()
                                       Dim until = Now.AddSeconds(10)
                                       While Not list.Item2.ContextMenuStrip.Visible AndAlso Now < until
                                           Application.DoEvents()
                                           Threading.Thread.Sleep(20)
                                       End While
                                       columnMenus.Add(list.Item2.ContextMenuStrip Is list.Item3)
                                       list.Item2.ContextMenuStrip.Close()
                                   Next
                                   Cursor.Position = New Point(1279, 1023)
                               End Sub)
        Assert.Equal({True, True, True}, columnMenus)
        EndDealer(dir)
    End Sub

    ' The shipped empty data file: fmFirstUse (a new user), fmSettings, the start-up password set, the main window; then
    ' Exit, declining the online backups.
    <Fact>
    Public Sub FirstStartOfANewUserTakesTheDealerDetailsAndAStartUpPassword()
        Dim run = Ending(NameOf(FirstStartOfANewUserTakesTheDealerDetailsAndAStartUpPassword),
                         Function(w)
                             If TypeOf w Is fmFirstUse Then
                                 CType(w, fmFirstUse).radbtnNewUser.Checked = True
                                 CType(w, fmFirstUse).btnContinue.PerformClick()
                             ElseIf TypeOf w Is fmSettings Then
                                 CType(w, fmSettings).tbCompanyName.Text = "New Motors"
                                 CType(w, fmSettings).btnSave.PerformClick()
                             ElseIf TypeOf w Is fmRecommendOnlineBackup Then
                                 CType(w, fmRecommendOnlineBackup).btnCancel.PerformClick()
                             Else
                                 Return LogIn(w)
                             End If
                             Return w.GetType().Name
                         End Function, Sub(main) main.tsmiExit.PerformClick(),
                         Sub(home)
                             File.Copy(Path.Combine(AppContext.BaseDirectory, "LorroTec.mdb"), Path.Combine(home, "LorroTec.mdb"))
                             MdbFolder = home
                         End Sub)
        Assert.Equal({"fmFirstUse", "fmSettings", "fmHMRCPassword", "fmRecommendOnlineBackup"}, run.Answered.Where(Function(a) Not a.Contains("|") AndAlso Not a.Contains(":") AndAlso a <> "fmDDRequired"))
        Assert.DoesNotContain(run.Answered, Function(a) a.Contains("rror"))
        ConnectionString = "Provider = Microsoft.Jet.OLEDB.4.0;Data Source=" & run.Home & "\LorroTec.mdb"
        Reload()
        Assert.Equal("New Motors", mysettings.CompanyName)
        Assert.Equal(Password, DecryptString(mysettings.HMRCPassword))
        ds.Clear()
        mysettings = Nothing
    End Sub

    <Fact>
    Public Sub AWrongStartUpPasswordTwiceClosesTheProgram()
        Dim answered = Ending(NameOf(AWrongStartUpPasswordTwiceClosesTheProgram),
                              Function(w)
                                  If TypeOf w Is fmHMRCPassword Then
                                      CType(w, fmHMRCPassword).tbPassword.Text = "Wrong1234"
                                      w.BeginInvoke(New Action(AddressOf CType(w, fmHMRCPassword).btnFinished.PerformClick))
                                  ElseIf TypeOf w Is fmEnterCBPassword Then
                                      CType(w, fmEnterCBPassword).TextBox1.Text = "Wrong5678"
                                      CType(w, fmEnterCBPassword).btnSave.PerformClick()
                                  Else
                                      Return LogIn(w)
                                  End If
                                  Return w.GetType().Name
                              End Function).Answered
        Assert.Equal({"fmHMRCPassword", "Unable to log in. | Incorrect password. Do you want to try again?", "fmEnterCBPassword", "MTA will now close | Password is still incorrect."},
                     answered.SkipWhile(Function(a) a <> "fmHMRCPassword"))
    End Sub

    ' The time service (here one of the test's own, on 127.0.0.1) is two days ahead of this computer's clock.
    <Fact>
    Public Sub AClockSetBackAgainstTheTimeServiceClosesTheProgram()
        Dim answered = Ending(NameOf(AClockSetBackAgainstTheTimeServiceClosesTheProgram),
                              Function(w)
                                  If Not TypeOf w Is fmClosingOnClockReset Then Return LogIn(w)
                                  w.BeginInvoke(New Action(AddressOf CType(w, fmClosingOnClockReset).Button1.PerformClick))
                                  Return w.Text
                              End Function, prepare:=Sub(home)
                                                         DealerWithACar("a5")
                                                         TimeServiceAhead()
                                                     End Sub).Answered
        Assert.Equal({"Local time is incorrect."}, answered)
    End Sub

    Private Shared Sub TimeServiceAhead()
        Dim free As New Sockets.TcpListener(IPAddress.Loopback, 0)
        free.Start()
        Dim url = $"http://127.0.0.1:{CType(free.LocalEndpoint, IPEndPoint).Port}/"
        free.Stop()
        Dim server As New HttpListener
        server.Prefixes.Add(url)
        server.Start()
        Dim reply = Text.Encoding.UTF8.GetBytes("<soap:Envelope xmlns:soap=""http://schemas.xmlsoap.org/soap/envelope/""><soap:Body><GetServerTimeResponse xmlns=""http://tempuri.org/""><GetServerTimeResult>" &
                                              Xml.XmlConvert.ToString(Now.AddDays(2), Xml.XmlDateTimeSerializationMode.Local) & "</GetServerTimeResult></GetServerTimeResponse></soap:Body></soap:Envelope>")
        Call New Threading.Thread(Sub()
                                      Do
                                          Dim c = server.GetContext()
                                          c.Response.ContentType = "text/xml; charset=utf-8"
                                          c.Response.OutputStream.Write(reply, 0, reply.Length)
                                          c.Response.Close()
                                      Loop
                                  End Sub) With {.IsBackground = True}.Start()
        LorroTec.My.MySettings.Default("LorroTec_uk_co_motortradersassistant_www_CreateActivation") = url
    End Sub

    ' File > Exit presses the header's Exit button: with automatic online backups off they are recommended (and here
    ' turned on), the data file is backed up to the backup server and the program ends.
    <Fact>
    Public Sub ExitRecommendsAndMakesTheOnlineBackupThenEnds()
        Dim answered = Ending(NameOf(ExitRecommendsAndMakesTheOnlineBackupThenEnds),
                              Function(w)
                                  If Not TypeOf w Is fmRecommendOnlineBackup Then Return LogIn(w)
                                  CType(w, fmRecommendOnlineBackup).btnSave.PerformClick()
                                  Return w.GetType().Name
                              End Function, Sub(main) main.tsmiExit.PerformClick()).Answered
        Assert.Equal({"fmRecommendOnlineBackup", "fmDone"}, answered.SkipWhile(Function(a) a <> "fmRecommendOnlineBackup").Select(Function(a) a.Split(":"c)(0)))
    End Sub

    ' With no input for TimeOutSetting minutes (here 1.2 seconds) fmTimeOut counts down 30 seconds and ends the program.
    <Fact>
    Public Sub NoInputForTheTimeOutOpensFmTimeOutWhichEndsTheProgram()
        Dim answered = Ending(NameOf(NoInputForTheTimeOutOpensFmTimeOutWhichEndsTheProgram),
                              Function(w) If(TypeOf w Is fmTimeOut, "fmTimeOut", LogIn(w)),
                              after:=Sub(main)
                                         mysettings.TimeOutSetting = 0.02
                                         Dim until = Now.AddSeconds(60)
                                         While Now < until
                                             Application.DoEvents()
                                             Threading.Thread.Sleep(20)
                                         End While
                                     End Sub).Answered
        Assert.Equal({"fmTimeOut"}, answered.SkipWhile(Function(a) a <> "fmTimeOut").Distinct())
    End Sub
End Class
