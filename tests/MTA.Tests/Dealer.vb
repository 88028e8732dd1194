Imports System.Reflection
Imports LorroTec
Imports LorroTec.m1

' Shared by the tests of 002_LorroTec: a dealer on a copy of the shipped (empty) data file, and the program's own code
' run on a UI thread of its own with the windows it opens answered.
Module Dealer

    ' Points the program at a copy of the shipped data file in a new folder, with one dealer (the Settings row that
    ' fmSettings saves for a new dealer) and the cash-book categories the program books to; returns the folder.
    Function NewDealer(name As String) As String
        Dim dir = NewFolder(name)
        Cursor.Position = New Point(1279, 1023) ' parked off the windows the tests open (Mono's hover tracking of closed windows)
        File.Copy(Path.Combine(AppContext.BaseDirectory, "LorroTec.mdb"), Path.Combine(dir, "LorroTec.mdb"))
        MdbFolder = dir
        LoadData(False, False, "", PasswordRequest.ask)
        mysettings = Nothing
        Using details As New fmSettings()
            details.tbCompanyName.Text = "Test Motors"
            details.tbEmail.Text = "dealer@test.example"
            details.GetType().GetMethod("btnSave_Click", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(details, {Nothing, EventArgs.Empty})
        End Using
        Reload()
        CheckVitalCategoriesExist()
        Return dir
    End Function

    ' Reads every table back from the data file, so only what the program saved is seen.
    Sub Reload()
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
        FillFinanceCompaniesTable(ConnectionString)
        FillNIDealerTable(ConnectionString)
        mysettings = If(ds.Settings.Count > 0, ds.Settings(0), Nothing)
    End Sub

    Sub EndDealer(dir As String)
        ' What one test left behind (open windows, a list's filter or order) is not seen by the next.
        For Each window In Application.OpenForms.Cast(Of Form)().Where(Function(f) TypeOf f IsNot fm1).ToList()
            window.Close()
        Next
        For Each source In {PISource, SISource, SorSource, CBInvoicesSource, CBPaymentsSource, CategoriesSource, ContactsSource, FinanceSource, WarrantiesSource, NIDealerSource, SettingsSource}
            source.RemoveFilter()
            source.RemoveSort()
        Next
        ds.Clear()
        mysettings = Nothing
        MdbFolder = Nothing
        MyAuthorisationStatus = Nothing
        ' The dialogs the program left undisposed are finalised now, not while the runner unloads (Mono's GDI+ fails then).
        GC.Collect()
        GC.WaitForPendingFinalizers()
        Directory.Delete(dir, True)
    End Sub

    ' Runs the program's code on a UI thread of its own; each window it shows is answered by answer (by default
    ' AnswerWindow). Returns what each answer returned, in order.
    Function Answering(code As Action, Optional answer As Func(Of Form, String) = Nothing) As List(Of String)
        If answer Is Nothing Then answer = AddressOf AnswerWindow
        Dim shown As New List(Of String)
        Dim failure As Exception = Nothing
        Dim ui As New Threading.Thread(
            Sub()
                Dim ticker As New Timer With {.Interval = 200, .Enabled = True}
                AddHandler ticker.Tick, Sub()
                                            ticker.Stop()
                                            Try
                                                For Each window In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Visible).ToList()
                                                    Dim said = answer(window)
                                                    If said IsNot Nothing Then shown.Add(said)
                                                Next
                                            Catch ex As Exception
                                                failure = ex
                                            End Try
                                            ticker.Start()
                                        End Sub
                Try
                    code()
                Catch ex As Exception
                    If failure Is Nothing Then failure = ex
                End Try
                ticker.Dispose()
                ' Windows the code left open (e.g. fmDone, shown without waiting) are closed with their thread, so that
                ' the next test sees only its own; fm1 stays (closing it is the program's shut-down).
                For Each window In Application.OpenForms.Cast(Of Form)().Where(Function(f) TypeOf f IsNot fm1).ToList()
                    window.Close()
                Next
            End Sub)
        ui.SetApartmentState(Threading.ApartmentState.STA)
        ui.Start()
        Assert.True(ui.Join(60000))
        If failure IsNot Nothing Then Throw failure
        Return shown
    End Function

    ' The text of a message box (under Mono a form), or Nothing for any other window.
    Function MessageText(window As Form) As String
        Dim message = window.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        Return If(message Is Nothing, Nothing, CStr(message.GetValue(window)))
    End Function

    ' Presses the first of the named buttons that the window has.
    Sub Press(window As Form, ParamArray names As String())
        Dim buttons = window.Controls.OfType(Of Button)()
        For Each name In names
            Dim button = buttons.FirstOrDefault(Function(b) b.Text.Replace("&", "") = name)
            If button IsNot Nothing Then button.PerformClick() : Return
        Next
    End Sub

    ' A message box is answered Yes or OK ("caption | text"); the report viewer is closed ("caption | report text");
    ' any other window is closed ("type: caption").
    Function AnswerWindow(window As Form) As String
        Dim text = MessageText(window)
        If text IsNot Nothing Then
            Press(window, "Yes", "OK")
            Return window.Text & " | " & text
        ElseIf TypeOf window Is fmReport Then
            window.Close()
            Return window.Text & " | " & CType(window, fmReport).CrystalReportViewer1.Text
        End If
        window.Close()
        Return window.GetType().Name & ": " & window.Text
    End Function
End Module
