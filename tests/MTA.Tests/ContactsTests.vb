Imports System.Reflection
Imports LorroTec
Imports LorroTec.m1

' 002_LorroTec, contacts, settings and passwords, About, policies, technician
' and help, run through fm1's menus and buttons on a dealer on a copy of the shipped data file.
Public Class ContactsTests
    Implements IDisposable

    ''' <summary>
    ''' Built once per test instance, before the constructor body runs; Dispose later hands this
    ''' same folder to EndDealer.
    ''' </summary>
    Private ReadOnly dir As String = NewDealer("contacts")

    Public Sub New()
        ' A new AuthorisationStatus is put in the program's shared field each time, so every test
        ' starts from the same two values, whatever an earlier test left there.
        MyAuthorisationStatus = New AuthorisationStatus With {.AllowedLookups = 1, .DDUser = 1}
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' CBPasswordGiven is private and Shared in m1, so it is reached through reflection. It
        ' outlives this test instance, so it is set back to False before the dealer is ended, and
        ' the next test cannot start with a cash-book password already given.
        GetType(m1).GetField("CBPasswordGiven", BindingFlags.NonPublic Or BindingFlags.Static).SetValue(Nothing, False)
        EndDealer(dir)
    End Sub

    ' fmContact filled with a company and saved.
    Private Function SaveContact(company As String) As Func(Of Form, String)
        ' Returns an answerer for Answering. Any window that is not fmContact goes to
        ' AnswerWindow. An fmContact gets the company and a two-line address, is saved, and is
        ' reported by its caption.
        Return Function(w)
                   If Not TypeOf w Is fmContact Then Return AnswerWindow(w)
                   Dim c = CType(w, fmContact)
                   c.tbCompanyName.Text = company
                   ' The address is given as two lines. The save stores it as "1 High St, Town",
                   ' as the check after Reload in AddSearchEditDeleteContacts shows.
                   c.tbAddress.Text = "1 High St" & vbCrLf & "Town"
                   c.btnSave.PerformClick()
                   ' The caption is read after Save, and it tells Add from Edit: "Add a new
                   ' contact." or "Edit contact.".
                   Return "fmContact: " & c.Text
               End Function
    End Function

    ' fm1 as the program's code on this thread sees it (My.Forms keeps one a thread).
    Private Shared Function Main() As fm1
        ' Each test reads fm1 through this call rather than keeping its own reference, so it
        ' reaches the instance the program's own code gets on the test's thread.
        Return LorroTec.My.MyProject.Forms.fm1
    End Function

    Private Shared Sub Pick(company As String)
        ' First throws if no row holds exactly this company, so the test fails instead of acting
        ' on another row.
        Dim row = Main.dgContacts.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("CompanyName").Value) = company)
        row.Selected = True
        ' Selecting the row alone leaves the grid's current cell where it was, so CurrentCell is
        ' also moved to a cell of the picked row. A DataGridView only takes a visible cell here,
        ' so column 1 must be shown.
        Main.dgContacts.CurrentCell = row.Cells(1)
    End Sub

    ' Contacts list and its search hint; Add twice; search as you type; Edit the one found; Show all; Delete another.
    <Fact>
    Public Sub AddSearchEditDeleteContacts()
        ' Each fmContact takes the next name. The two Adds create "Acme Cars" and "Bodgit Motors",
        ' and the Edit renames Acme Cars to "Acme Car Sales". After Bodgit Motors is deleted, that
        ' one row is all that is left.
        Dim companies As New Queue(Of String)({"Acme Cars", "Bodgit Motors", "Acme Car Sales"})
        ' Filled inside the action, right after the search text changes, so it holds the filtered
        ' grid. "acme" in lower case matches "Acme Cars" only, because the rename to "Acme Car
        ' Sales" happens later.
        Dim found As String() = Nothing
        ' Answering runs the action, and each window that appears goes to the answerer. What the
        ' answerer returns is collected in order, as the asserted list shows.
        Dim shown = Answering(Sub()
                                  Main.MainMenuContacts.PerformClick()
                                  ' This menu item shows the search hint message, which is the
                                  ' first entry expected in shown.
                                  Main.SeachForContactDetailsToolStripMenuItem1.PerformClick()
                                  Main.MTAiAddContact.PerformClick()
                                  Main.MTAiAddContact2.PerformClick()
                                  Main.tbSearchContacts.Text = "acme"
                                  found = Main.dgContacts.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("CompanyName").Value)).ToArray()
                                  Pick("Acme Cars")
                                  Main.MTAiEditContact2.PerformClick()
                                  ' The clear-search control is clicked through the helper that
                                  ' raises its click handlers by reflection. This brings every
                                  ' contact back into the grid, so Bodgit Motors can be picked.
                                  Click(Main, "btnClearContactSearchBox")
                                  Pick("Bodgit Motors")
                                  ' The delete confirmation goes to AnswerWindow. Its answer lets
                                  ' the delete go ahead, because Bodgit Motors is gone after
                                  ' Reload.
                                  Main.MTAiDeleteContact.PerformClick()
                              End Sub, Function(w) If(TypeOf w Is fmContact, SaveContact(companies.Dequeue())(w), AnswerWindow(w)))
        Assert.Equal({"Acme Cars"}, found)
        Assert.Equal({"Search as  you type (case sensitive) | To search for a contact in this list, enter the test to search for in the search box below",
                      "fmContact: Add a new contact.", "fmContact: Add a new contact.", "fmContact: Edit contact.",
                     "Confirmation of permanent deletion required. | Are you sure that you want to PERMANENTLY delete the contact record for Bodgit Motors?"}, shown)
        Reload()
        Assert.Equal("Acme Car Sales", ds.Contacts.Single().CompanyName)
        Assert.Equal("1 High St, Town", ds.Contacts(0).Address)
    End Sub
    ' Contacts > Print list: the grid's count, search and sort go to the contacts report with the contacts.
    <Fact>
    Public Sub PrintContactList()
        ' The two rows are written straight to the table and the data file before the contacts
        ' window opens, so the grid starts with both.
        AddContacts("Acme Cars", "Bodgit Motors")
        Dim shown = Answering(Sub()
                                  Main.MainMenuContacts.PerformClick()
                                  ' "motors" leaves only Bodgit Motors in view. The report
                                  ' therefore gets ContactCount = 1 and that search phrase, while
                                  ' its data still lists both rows of the table ("Contacts (2
                                  ' rows)").
                                  Main.tbSearchContacts.Text = "motors"
                                  Main.PrintListToolStripMenuItem.PerformClick()
                              End Sub)
        ' Single requires exactly one window, the report. Carriage returns are dropped so its
        ' lines can be matched with vbLf alone.
        Dim report = shown.Single().Replace(vbCr, "")
        ' The report path is the test's base folder with any trailing slash removed, followed by
        ' "/reports/contacts804.rpt", as the next check shows.
        Assert.StartsWith("Contacts List | Report: " & AppContext.BaseDirectory.TrimEnd("/"c), report)
        Assert.Contains("/reports/contacts804.rpt" & vbLf & "ContactCount = 1" & vbLf & "searchPhrase = motors" & vbLf & "SortName = Name" & vbLf & "SortOrder = AscendingOrder", report)
        Assert.Contains("Contacts (2 rows)", report)
    End Sub

    ' The contact picker (as the cash book's To/From box opens it): add, edit, print, search, delete, an edit
    ' cancelled, pick.
    <Fact>
    Public Sub ContactPicker()
        ' The four entries serve the two Adds, the first Edit and then the second Edit. The
        ' Nothing marks the second Edit, whose changes are cancelled. The first Edit turns the
        ' current row into "Bodgit Car Sales".
        Dim companies As New Queue(Of String)({"Acme Cars", "Bodgit Motors", "Bodgit Car Sales", Nothing})
        ' Each time the modal picker reaches the answerer while no step is running, one step is
        ' taken from the queue. In order, the steps are: add, add, edit, print, show all, search
        ' "acme", delete, show all, edit, and select.
        Dim steps As New Queue(Of Action(Of fmContacts))(New Action(Of fmContacts)() {
            Sub(p) p.btnAddContact.PerformClick(),
            Sub(p) p.btnAddContact.PerformClick(),
            Sub(p) p.btnEditContact.PerformClick(),
            Sub(p) p.btnPrintContactList.PerformClick(),
            Sub(p) p.btnShowAll.PerformClick(),
            Sub(p) p.tbSearch.Text = "acme",
            Sub(p) p.btnDeleteContact.PerformClick(),
            Sub(p) p.btnShowAll.PerformClick(),
            Sub(p) p.btnEditContact.PerformClick(),
            Sub(p) p.btnSelectContact.PerformClick()})
        ' True from the moment a step is posted until it has returned. A step returns only after
        ' any window it opened has closed, so the next step waits until then.
        Dim busy = False
        Dim picked As String = Nothing
        Dim shown = Answering(Sub()
                                  Dim picker As New fmContacts
                                  ' ShowDialog blocks until a step closes the picker. Only an OK
                                  ' result, from the select step, records the picked row's
                                  ' company.
                                  If picker.ShowDialog() = DialogResult.OK Then picked = picker.ContactRow.CompanyName
                              End Sub,
                              Function(w)
                                  ' The cancelled edit renames the contact to "Changed Motors" and
                                  ' then presses Cancel. The final check, a single "Bodgit Car
                                  ' Sales", shows the rename was not saved.
                                  If TypeOf w Is fmContact AndAlso companies.Peek() Is Nothing Then
                                      companies.Dequeue()
                                      CType(w, fmContact).tbCompanyName.Text = "Changed Motors"
                                      CType(w, fmContact).btnCancel.PerformClick()
                                      Return "fmContact cancelled"
                                  End If
                                  If TypeOf w Is fmContact Then Return SaveContact(companies.Dequeue())(w)
                                  If Not TypeOf w Is fmContacts Then Return AnswerWindow(w)
                                  ' Returning Nothing adds nothing to shown, because the expected
                                  ' lists leave these calls out. After the last step, the picker
                                  ' is simply left to close.
                                  If busy OrElse steps.Count = 0 Then Return Nothing
                                  busy = True
                                  Dim [step] = steps.Dequeue()
                                  ' The step is posted to the picker's message loop and runs after
                                  ' the answerer has returned. Any window it opens then reaches
                                  ' the answerer as a separate call, rather than nesting inside
                                  ' this one.
                                  w.BeginInvoke(Sub()
                                                    [step](CType(w, fmContacts))
                                                    busy = False
                                                End Sub)
                                  Return Nothing
                              End Function)
        Assert.Equal({"fmContact: Add a new contact.", "fmContact: Add a new contact.", "fmContact: Edit contact."}, shown.Take(3))
        Assert.StartsWith("Contacts List | Report: ", shown(3))
        ' The search for "acme" left Acme Cars as the current row, so the delete confirmation
        ' names it.
        Assert.Equal("Confirmation of permanent deletion required. | Are you sure that you want to PERMANENTLY delete the contact record for Acme Cars?", shown(4))
        Assert.Equal("Bodgit Car Sales", picked)
        Reload()
        Assert.Equal("Bodgit Car Sales", ds.Contacts.Single().CompanyName)
    End Sub

    ' Settings > Dealer details: fmSettings edited, the registered office entered there, saved.
    <Fact>
    Public Sub DealerDetailsWithRegisteredOffice()
        ' The first time fmSettings is met, the flag is False: the fields are filled and the
        ' registered office window is opened. Later meetings, once that window has closed, press
        ' Save and return Nothing.
        Dim office As Boolean
        Dim shown = Answering(Sub() Main.tsmiDealerDetails2.PerformClick(),
                              Function(w)
                                  If TypeOf w Is fmSettings Then
                                      Dim f = CType(w, fmSettings)
                                      If Not office Then
                                          f.tbVATNumber.Text = "GB123456789"
                                          f.tbCompanyName.Text = "Test Motors Ltd"
                                          office = True
                                          ' Posted, so fmRegisteredAddress opens from fmSettings's
                                          ' own loop after this answer returns, and is then
                                          ' answered by the branch below.
                                          f.BeginInvoke(Sub() f.btnRegisteredAddress.PerformClick())
                                          ' The dealer ID label reads "Dealer ID 1" for the copied
                                          ' data file.
                                          Return "fmSettings: " & f.lblDealerID.Text
                                      End If
                                      f.btnSave.PerformClick()
                                      Return Nothing
                                  ElseIf TypeOf w Is fmRegisteredAddress Then
                                      Dim r = CType(w, fmRegisteredAddress)
                                      r.txtbxAddressLine1.Text = "2 Office Park"
                                      r.txtbxPostalTown.Text = "Leeds"
                                      r.txtbxPostCode.Text = "LS1 4AP"
                                      r.btnFinished.PerformClick()
                                      Return "fmRegisteredAddress: " & r.lblHeader.Text
                                  End If
                                  Return AnswerWindow(w)
                              End Function)
        Assert.Equal({"fmSettings: Dealer ID 1", "fmRegisteredAddress: Registered Office Details"}, shown)
        Reload()
        Assert.Equal("Test Motors Ltd", mysettings.CompanyName)
        Assert.Equal("GB123456789", mysettings.Dealer_VATNumber)
        Assert.Equal("LS1 4AP", mysettings.RegPostCode)
    End Sub

    ' Dealer details saved with no company name: its message, the window still open and nothing saved; the name
    ' given, saved.
    <Fact>
    Public Sub DealerDetailsWithoutACompanyNameStayOpen()
        ' The empty name makes Save show "Company name required." and keeps fmSettings open. The
        ' answerer meets the form again and gives it the second name.
        Dim names As New Queue(Of String)({"", "Test Motors Ltd"})
        Dim busy = False
        Dim unsaved As String = Nothing
        Dim shown = Answering(Sub() Main.tsmiDealerDetails2.PerformClick(),
                              Function(w)
                                  If Not TypeOf w Is fmSettings Then Return AnswerWindow(w)
                                  If busy OrElse names.Count = 0 Then Return Nothing
                                  busy = True
                                  Dim f = CType(w, fmSettings)
                                  ' In a single-line If, both statements after the colon belong to
                                  ' the Then. With one name left, the saved values are re-read
                                  ' before the second save: "Test Motors|" shows that neither the
                                  ' empty name nor the VAT number was written.
                                  If names.Count = 1 Then Reload() : unsaved = mysettings.CompanyName & "|" & mysettings.Dealer_VATNumber
                                  f.tbCompanyName.Text = names.Dequeue()
                                  f.tbVATNumber.Text = "GB123456789"
                                  ' Posted, so Save's message box is raised from fmSettings's
                                  ' loop, where the answerer can close it. Busy stays True until
                                  ' the click returns, so the form is not filled twice meanwhile.
                                  f.BeginInvoke(Sub()
                                                    f.btnSave.PerformClick()
                                                    busy = False
                                                End Sub)
                                  Return "fmSettings"
                              End Function)
        Assert.Equal({"fmSettings", "Company name required. | The company or trading name is needed on invoices and reports.", "fmSettings"}, shown)
        Assert.Equal("Test Motors|", unsaved)
        Reload()
        Assert.Equal("Test Motors Ltd|GB123456789", mysettings.CompanyName & "|" & mysettings.Dealer_VATNumber)
    End Sub

    ' Settings > Preferences: its VAT rates window (no lower rate yet; Delete with no row highlighted asks for one);
    ' default PI text, km, time-out and blank report headers saved and shown again on reopening.
    <Fact>
    Public Sub Preferences()
        For Each column In {"ShowMoT", "ShowPIDaysInStock", "ShowDaysInEXStock", "ShowDaysInStock"}
            mysettings(column) = 0 ' as the first start leaves them
        Next
        ' Tracks the run through the Preferences window. It goes from Nothing, to "" once VAT
        ' rates has been asked for, to "deleting" after Delete is tried, to "saved" after
        ' Finished. It ends as the values read on reopening, "Sold as seen.|True|30|True".
        Dim reopened As String = Nothing
        Dim shown = Answering(Sub()
                                  Main.tsmiPreferences2.PerformClick()
                                  Main.tsmiPreferences2.PerformClick()
                              End Sub,
                              Function(w)
                                  ' With no row highlighted, Delete shows "No row selected", which
                                  ' is the first entry in shown.
                                  If TypeOf w Is fmCategories AndAlso reopened = "" Then
                                      reopened = "deleting"
                                      Dim c = CType(w, fmCategories)
                                      c.dgCategories.ClearSelection()
                                      c.BeginInvoke(Sub() c.btnDeleteCategory.PerformClick())
                                      Return Nothing
                                  End If
                                  ' After that first meeting, fmCategories is answered only once
                                  ' it is the last visible open form, that is, once the message
                                  ' over it has closed. It then falls through to AnswerWindow,
                                  ' which gives the second expected entry.
                                  If TypeOf w Is fmCategories AndAlso Application.OpenForms.Cast(Of Form)().Last(Function(f) f.Visible) IsNot w Then Return Nothing
                                  If Not TypeOf w Is fmPreferences Then Return AnswerWindow(w)
                                  Dim p = CType(w, fmPreferences)
                                  If reopened Is Nothing Then
                                      reopened = ""
                                      p.BeginInvoke(Sub() p.btnVATRates.PerformClick())
                                      Return Nothing
                                  ElseIf Application.OpenForms.OfType(Of fmCategories).Any() Then
                                      Return Nothing
                                  ElseIf reopened = "deleting" Then
                                      p.tbPurchaseInvoiceBottomLineOne.Text = "Sold as seen."
                                      p.radbtnKm.Checked = True
                                      p.tbTimeOut.Text = "30"
                                      p.rbtnBlank.Checked = True
                                      ' Set before Finished is clicked, so the reopened window,
                                      ' met later, takes the branch below.
                                      reopened = "saved"
                                      p.btnFinished.PerformClick()
                                  Else
                                      ' The second opening records what the form shows and then
                                      ' cancels, so only the values from the first opening are
                                      ' saved.
                                      reopened = String.Join("|", p.tbPurchaseInvoiceBottomLineOne.Text, p.radbtnKm.Checked, p.tbTimeOut.Text, p.rbtnBlank.Checked)
                                      p.btnCancel.PerformClick()
                                  End If
                                  Return "fmPreferences"
                              End Function)
        Assert.Equal({"No row selected | Highlight the row to be deleted.", "fmCategories: Cashbook categories list.", "fmPreferences", "fmPreferences"}, shown)
        Reload()
        ' Choosing blank headers saves ShowReportHeadings as False, while the same radio button
        ' reads True when the form is reopened.
        Assert.Equal({"Sold as seen.", "Km", "30", "False"}, {mysettings.PurchaseInvoiceBottomLineOne, mysettings.MilesOrKm, mysettings.TimeOutSetting.ToString, mysettings.ShowReportHeadings.ToString})
        Assert.Equal("Sold as seen.|True|30|True", reopened)
    End Sub

    ' The cash-book password set in Settings guards the cash book: a wrong one is refused, the right one lets in.
    <Fact>
    Public Sub CashBookPasswordGate()
        ' One password for each time the cash book is opened: first a wrong one, then the one set
        ' through fmPassword.
        Dim given As New Queue(Of String)({"Wrong2024x", "Garage2024x"})
        Dim opened As New List(Of Boolean)
        Dim shown = Answering(Sub()
                                  Main.tsmiCashbookPassword.PerformClick()
                                  For i = 1 To 2
                                      Main.MainMenuCBInvoices.PerformClick()
                                      ' A teal header is taken to mean the cash book opened. The
                                      ' results are False after the wrong password and True after
                                      ' the right one.
                                      opened.Add(Main.btnHeaderCashbook.BackColor = Color.Teal)
                                  Next
                              End Sub,
                              Function(w)
                                  If TypeOf w Is fmPassword Then
                                      Dim p = CType(w, fmPassword)
                                      p.txtbxPassword.Text = "Garage2024x" : p.txtbxConfirm.Text = "Garage2024x"
                                      p.BeginInvoke(Sub() p.btnSave.PerformClick())
                                  ElseIf TypeOf w Is fmEnterCBPassword Then
                                      Dim p = CType(w, fmEnterCBPassword)
                                      p.TextBox1.Text = given.Dequeue()
                                      p.BeginInvoke(Sub() p.btnSave.PerformClick())
                                  Else
                                      Return AnswerWindow(w)
                                  End If
                                  Return w.GetType().Name
                              End Function)
        Assert.Equal("fmPassword", shown.First()) ' (then the message saying what was set)
        ' The search starts at the first fmEnterCBPassword, so the message shown after the
        ' password was set is skipped.
        Assert.Equal({"fmEnterCBPassword", "Wrong password. | The password entered was incorrect.", "fmEnterCBPassword"}, shown.Skip(shown.IndexOf("fmEnterCBPassword")))
        Assert.Equal({False, True}, opened)
        Reload()
        ' The setting is stored encrypted, and DecryptString turns it back into the password that
        ' was entered.
        Assert.Equal("Garage2024x", DecryptString(mysettings.CBPassword))
    End Sub

    ' Clicks a control of a form that is not shown, through the events its handlers are joined to.
    Private Shared Sub Click(form As Form, name As String)
        ' WithEvents controls in VB are properties, so they are looked up by name, non-public ones
        ' included. An unknown name makes GetProperty return Nothing, and GetValue then throws.
        Dim item = form.GetType().GetProperty(name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).GetValue(form)
        ' A ToolStripItem's PerformClick raises its Click even when its form is hidden.
        If TypeOf item Is ToolStripItem Then CType(item, ToolStripItem).PerformClick() : Return
        ' OnClick and OnMouseClick are protected members of Control, so they can only be invoked
        ' through reflection.
        Dim raise = Function(e As String) GetType(Control).GetMethod(e, BindingFlags.NonPublic Or BindingFlags.Instance)
        If TypeOf item Is Label AndAlso Not TypeOf item Is LinkLabel Then
            ' A plain Label is raised through OnMouseClick: a left click, counted once, at 0,0.
            raise("OnMouseClick").Invoke(item, {New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)})
        Else
            ' Every other control, a LinkLabel included, is raised through OnClick.
            ' Button.PerformClick would do nothing on a form that has never been shown, because
            ' the button cannot be selected.
            raise("OnClick").Invoke(item, {EventArgs.Empty})
        End If
    End Sub

    ' A browser link: this machine has none, so Mono's shell refuses the address (a user's desktop opens it).
    Private Shared Sub Browse(form As Form, name As String)
        ' A failure to open the address comes wrapped in TargetInvocationException when the helper
        ' invokes OnClick, and bare when a ToolStripItem's PerformClick throws it. Both are
        ' ignored, and any other exception still fails the test.
        Try
            Click(form, name)
        Catch ex As TargetInvocationException When TypeOf ex.InnerException Is ComponentModel.Win32Exception
        Catch ex As ComponentModel.Win32Exception
        End Try
    End Sub

    ' About (the splash with its close button), policies and security with its document links,
    ' connect to a technician, the demo and help videos and the quick-start guide.
    <Fact>
    Public Sub AboutPoliciesTechnicianVideosAndGuide()
        Dim about As String = Nothing
        Dim shown = Answering(Sub()
                                  Main.MTAiAbout2.PerformClick()
                                  Main.FileMenuMTAAndSecurity.PerformClick()
                                  Browse(Main, "ConnectToTechnicianToolStripMenuItem")
                                  For Each link In {"ViewToolStripMenuItem", "btnHelp", "DownloadToolStripMenuItem"}
                                      Browse(Main, link)
                                  Next
                              End Sub,
                              Function(w)
                                  If TypeOf w Is SplashScreen1 Then
                                      Dim a = CType(w, SplashScreen1)
                                      ' Records the version text together with whether the close
                                      ' button and the progress bar are visible. The check expects
                                      ' "True" and "False".
                                      about = a.lblVersion.Text & "|" & a.btnClose.Visible & "|" & a.progbar.Visible
                                      a.btnClose.PerformClick()
                                  ElseIf TypeOf w Is fmPoliciesAndSecurity Then
                                      ' Each document link is tried with failures ignored, and
                                      ' then Continue closes the window.
                                      For Each link In {"btnTermsAndConditions", "btnPrivacyNotice", "btnPrivacyPolicy", "btnViewAddendum"}
                                          Browse(w, link)
                                      Next
                                      CType(w, fmPoliciesAndSecurity).btnContinue.PerformClick()
                                  Else
                                      Dim said = AnswerWindow(w)
                                      ' Only the first 60 characters of a message are kept, so the
                                      ' third expected entry stops partway through the help desk's
                                      ' text.
                                      Return said.Substring(0, Math.Min(said.Length, 60))
                                  End If
                                  Return w.GetType().Name
                              End Function)
        ' My.Application.Info.Version is the entry assembly's: the runner's here
        Assert.Equal("Version " & If(Reflection.Assembly.GetEntryAssembly(), GetType(fm1).Assembly).GetName().Version.ToString() & "|True|False", about)
        Assert.Equal({"SplashScreen1", "fmPoliciesAndSecurity", "Let us help you... | Please contact the MTA Help Desk on 016"}, shown.Take(3))
    End Sub

    ' Every help page from each of its openers in the main window, the purchase and sales invoices, the
    ' cash-book invoice and payment and the NI import record; each is closed with its "OK - Got it !".
    <Fact>
    Public Sub HelpPages()
        ' Each factory gives the form whose controls are clicked, in the order listed. Only fm1
        ' already exists. The other forms are created new and never shown, which is why Click
        ' raises the handlers directly.
        Dim openers As New Dictionary(Of Func(Of Form), String()) From {
            {Function() Main(), {"PictureBox7", "PictureBox5", "PictureBox8", "PictureBox4", "PictureBox2", "PictureBox6", "MenuInStockVehiclesAdvice",
                                 "ToolStripMenuItem7", "ToolStripMenuItem8", "ToolStripMenuItem10", "ToolStripMenuItem9", "ToolStripMenuItem12", "PictureBox1",
                                 "PictureBox3", "HelpWithCreditNotesToolStripMenuItem", "AboutCreditNotesToolStripMenuItem"}},
            {Function() New fmPI, {"PictureBoxStockNumber", "PictureBoxVAT", "PictureBoxSIV", "PictureBox5", "PictureBox1", "PictureBox3", "PictureBox2"}},
            {Function() New fmSI, {"PictureBoxDeleteInvoice", "PictureBox3", "PictureBox5", "PictureBox6", "PictureBox2", "PictureBox8", "PictureBox4",
                                   "PictureBox10", "PictureBox12", "PictureBox13", "PictureBox1"}},
            {Function() New fmInvoice, {"PictureBox10", "PictureBox2", "PictureBox9", "PictureBox3", "PictureBox4", "PictureBox7", "PictureBox8", "PictureBox6", "Label11"}},
            {Function() New fmImported, {"HelpPaymentSchemeSIV"}},
            {Function() New fmEnterPayment, {"PictureBox6"}}}
        Dim shown = Answering(Sub()
                                  For Each opener In openers
                                      Dim form = opener.Key.Invoke()
                                      For Each name In opener.Value
                                          Click(form, name)
                                      Next
                                  Next
                              End Sub,
                              Function(w)
                                  ' A window with a Button named btnFinished anywhere inside it
                                  ' counts as a help page. Every other window goes to
                                  ' AnswerWindow.
                                  Dim finished = w.Controls.Find("btnFinished", True).OfType(Of Button).FirstOrDefault()
                                  If finished Is Nothing Then Return AnswerWindow(w)
                                  finished.PerformClick()
                                  Return w.GetType().Name
                              End Function)
        ' 16 main-window openers + 7 + 11 + 9 + 1 + 1 make 45 clicks, and the list holds 45 help
        ' pages: one for each click, in order, with no other window in between.
        Assert.Equal(("fmHelpCBDateRange,fmHelpCBCategory,fmHelpCBPrintReport,fmHelpCBReference,fmHelpCBDescription,fmHelpCBContactfm," &
            "fmHelpInStock,fmHelpInStock,fmHelpExStock,fmHelpExStock,fmHelpSOR,fmHelpSOR,fmHelpCBStockNumbers,fmHelpCBFetchResult," &
            "fmHelpAboutCreditNotes,fmHelpAboutCreditNotes,fmHelpStockNumbers,fmHelpVAT,fmHelpSIV,fmHelpSalesmanLead,fmHelpPDI," &
            "fmHelpTradeOrRetail,fmHelpTradeOrRetail,fmHelpDeleteSI,fmHelpPartEx,fmHelpSalesmanLead,fmHelpPDI,fmHelpVAT,fmHelpVAT," &
            "fmHelpWarranty,fmHelpTradeOrRetail,fmHelpSalesAnalysis,fmHelpMOT,fmHelpVATExemptExport,fmHelpInvoiceBillType," &
            "fmHelpInvoiceVATAdvice,fmHelpInvoiceStockNumber,fmHelpInvoiceAmount,fmHelpInvoicesShowOnSalesInvoice," &
            "fmHelpInvoiceEnterAPayment,fmHelpInvoiceViewPrintInvoice,fmHelpInvoiceViewPaymentHistory,fmHelpCreditNotes," &
            "fmHelpCalculatePaymentRefundScheme,fmHelpAboutCreditNotes").Split(","c), shown)
    End Sub

    ' fmEnterPassword: a Settings row with a start-up password (MyPassword, which the DataSet keeps but the data file does
    ' not, so here given as the column's default) asks for it as the data loads: a wrong one is tried again, the right
    ' one loads the data.
    <Fact>
    Public Sub LoadDataAsksForTheStartUpPassword()
        Dim given As New Queue(Of String)({"Guess1", "Secret123"})
        Dim busy = False
        ' Settings rows created from now on take this encrypted password. The Finally block
        ' restores DBNull, so later tests that share ds do not get a start-up password.
        ds.Settings.Columns("MyPassword").DefaultValue = EncryptString("Secret123")
        Try
            ' LoadData is run with PasswordRequest.ask, so the loading asks for the start-up
            ' password.
            Dim shown = Answering(Sub() LoadData(False, False, "", PasswordRequest.ask),
                                  Function(w)
                                      If TypeOf w Is fmEnterPassword Then
                                          ' Busy stays True from the moment the password is typed
                                          ' until Done has returned. While Done is still being
                                          ' handled, the same window may come back to the
                                          ' answerer, and is left alone.
                                          If busy Then Return Nothing
                                          busy = True
                                          CType(w, fmEnterPassword).TextBox1.Text = given.Dequeue()
                                          w.BeginInvoke(Sub()
                                                            CType(w, fmEnterPassword).btnDone.PerformClick()
                                                            busy = False
                                                        End Sub)
                                          Return "fmEnterPassword"
                                      End If
                                      ' Any other window is the wrong-password message. Its text
                                      ' is read before Retry is pressed, because pressing Retry
                                      ' closes it. The answerer then meets fmEnterPassword again
                                      ' with the second password.
                                      Dim said = MessageText(w) : Press(w, "Retry")
                                      Return w.Text & " | " & said
                                  End Function)
            Assert.Equal({"fmEnterPassword", "Try again. | Incorrect password.", "fmEnterPassword"}, shown)
            ' The company name read after the right password shows that the data did load.
            Assert.Equal("Test Motors", mysettings.CompanyName)
        Finally
            ds.Settings.Columns("MyPassword").DefaultValue = DBNull.Value
        End Try
    End Sub

    Private Shared Sub AddContacts(ParamArray companies As String())
        For Each company In companies
            ' Each row gets a company, an empty Name and an address. It is added to the table and
            ' written to the data file at once, so windows opened afterwards see it.
            Dim c = CType(ds.Contacts.NewRow(), MTAv3DataSet.ContactsRow)
            c.CompanyName = company : c.Name = "" : c.Address = "1 High St"
            ds.Contacts.Rows.Add(c)
            ContactsTableAdapter.Update(c)
        Next
    End Sub
End Class
