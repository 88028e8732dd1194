' Checks the shared authorisation flags before new records can be added, runs the dialogs for
' adding contacts and for adding or editing cashbook invoices, and colours the cashbook grid.
' CheckAuthorisations tests the MyAuthorisationStatus flags in a fixed priority order. Its first
' two cases end the process, and the later cases show a message and return False, which makes
' AddContact and AddInvoice stop. When a case is chosen, the competing flags are reset and
' HasChanged is set, so the changed status can be acted on by code that reads it. EditInvoice
' reopens a saved invoice through LoadInvoiceState, then reselects and scrolls rows in dgCashbook
' and recolours it with ColourCashGrid. Most failures are written to the log with AddLogOnLine and
' turned into a 0 or False result rather than raised.
Imports LorroTec.m1

Partial Public Class fm1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The first matching flag case decides the outcome. NotAuthorised and InvalidDetails never
    ''' return to the caller. TrialEndedNotPaid and the AllowedLookups cases return False. True
    ''' comes back only when AllowedLookups is non-zero and DDUser or RO is non-zero.
    ''' </summary>
    Public Shared Function CheckAuthorisations(DealerID As Integer) As Boolean
        ' The empty Then branch means "other flags already clear", so in that case they are not
        ' rewritten and HasChanged is not set by this block. The Else branch resets them and marks
        ' the status as changed.
        If MyAuthorisationStatus.NotAuthorised = 1 Then
            If (MyAuthorisationStatus.InvalidDetails = 0 And MyAuthorisationStatus.TrialEndedNotPaid = 0 And
                MyAuthorisationStatus.AllowedLookups = 0 And
                MyAuthorisationStatus.RO = 0 And
                MyAuthorisationStatus.DDUser = 0) Then
            Else
                MyAuthorisationStatus.InvalidDetails = 0
                MyAuthorisationStatus.TrialEndedNotPaid = 0
                MyAuthorisationStatus.AllowedLookups = 0
                MyAuthorisationStatus.RO = 0
                MyAuthorisationStatus.DDUser = 0
                MyAuthorisationStatus.HasChanged = True
            End If
            ' The caption is the dealer's company name from mysettings, with an apology appended.
            MessageBox.Show("Please contact the CYRODOR help desk: 01632 960000 or outside hours on admin@helpdesk.example",
                mysettings.CompanyName & ". We apologise for the inconvenience caused.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' Format with "ddd d-MM-yyyy 'at' h.mm tt" gives the day name, day, month and year,
            ' then a 12-hour time with an AM/PM marker. The quoted 'at' is literal text.
            AddLogOnLine(mysettings.CompanyName & " was notifed on " & Format(Now, "ddd d-MM-yyyy 'at' h.mm tt") & " that CYRODOR is not authorised.", "", LogCode.RefusedAuthorisation, 0)
            ' Open windows are closed before End because End halts the process at once without
            ' running any further Visual Basic code, including form closing handlers.
            CloseApplicationOpenWindows()
            End
        End If

        ' Only reached when NotAuthorised is not 1, because that case ends the process. It follows
        ' the same pattern: reset the other flags if any is set, notify, log, close windows and
        ' terminate.
        If MyAuthorisationStatus.InvalidDetails = 1 Then
            If (MyAuthorisationStatus.NotAuthorised = 0 And MyAuthorisationStatus.TrialEndedNotPaid = 0 And
                MyAuthorisationStatus.AllowedLookups = 0 And
                MyAuthorisationStatus.RO = 0 And
                MyAuthorisationStatus.DDUser = 0) Then
            Else
                MyAuthorisationStatus.NotAuthorised = 0
                MyAuthorisationStatus.TrialEndedNotPaid = 0
                MyAuthorisationStatus.AllowedLookups = 0
                MyAuthorisationStatus.RO = 0
                MyAuthorisationStatus.DDUser = 0
                MyAuthorisationStatus.HasChanged = True
            End If
            MessageBox.Show("The authorisation for this account has been removed because it was not possible to verify that the entity registered is a bona fide motor trader." & vbNewLine & vbNewLine &
                "Please contact the CYRODOR Help Desk on 01632 960000 or by email to admin@helpdesk.example if you want to continue using CYRODOR with valid details.",
                "Authorisation withdrawn.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            AddLogOnLine(mysettings.CompanyName & " notifed of invalid details and authorisation withdrawn.", "", LogCode.InvalidDetails, 0)
            CloseApplicationOpenWindows()
            End
        End If

        ' Unlike the two cases above, this one keeps the application running. It notifies the
        ' user, logs, offers the DD form through CheckForDisplayOfDDForm, and returns False so the
        ' caller abandons adding data.
        If (MyAuthorisationStatus.TrialEndedNotPaid = 1) Then
            If (MyAuthorisationStatus.NotAuthorised = 0 And MyAuthorisationStatus.InvalidDetails = 0 And MyAuthorisationStatus.AllowedLookups = 0 And MyAuthorisationStatus.RO = 0 And MyAuthorisationStatus.DDUser = 0) Then
            Else
                MyAuthorisationStatus.NotAuthorised = 0
                MyAuthorisationStatus.InvalidDetails = 0
                MyAuthorisationStatus.AllowedLookups = 0
                MyAuthorisationStatus.RO = 0
                MyAuthorisationStatus.DDUser = 0
                MyAuthorisationStatus.HasChanged = True
            End If
            MessageBox.Show("This account is no longer authorised because the trial period has ended." & vbNewLine & vbNewLine &
                "Please subscribe if you want to continue to be able to add new data. Data can still be viewed and most reports printed out." & vbNewLine & vbNewLine &
                "Contact CYRODOR support if you require assistance. (Tel: 01632 960000)",
                "Trial period has expired.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            AddLogOnLine("Dealer: " & mysettings.CompanyName & " was notified on " & Format(Now, "ddd d-MM-yyyy 'at' h.mm tt") & " that their authorisation had expired.", "", LogCode.TrialEndedNotPaid, 0)
            ' The dealer passed on is taken from mysettings.
            CheckForDisplayOfDDForm(mysettings.Dealer_ID)
            Return False
        End If

        '***NOTE. We can not add anymore data as payment has not been made
        If MyAuthorisationStatus.AllowedLookups = 0 Then
            ' By this point NotAuthorised and InvalidDetails are not 1 and TrialEndedNotPaid is
            ' not 1, so the reset mainly clears RO and DDUser. Example: AllowedLookups=0 and RO=1
            ' gives RO set to 0, HasChanged set to True, the message shown and False returned.
            If (MyAuthorisationStatus.NotAuthorised = 0 And MyAuthorisationStatus.InvalidDetails = 0 And MyAuthorisationStatus.TrialEndedNotPaid = 0 And MyAuthorisationStatus.RO = 0 And MyAuthorisationStatus.DDUser = 0) Then
            Else
                MyAuthorisationStatus.NotAuthorised = 0
                MyAuthorisationStatus.InvalidDetails = 0
                MyAuthorisationStatus.TrialEndedNotPaid = 0
                MyAuthorisationStatus.RO = 0
                MyAuthorisationStatus.DDUser = 0
                MyAuthorisationStatus.HasChanged = True
            End If
            MessageBox.Show("The functionality of CYRODOR has been reduced due to non-payment.  Existing records may still be viewed and most reports printed." &
                vbNewLine & vbNewLine &
                "IF YOU ARE SURE THAT YOUR SUBSCRIPTION HAS BEEN PAID, PLEASE RESTART CYRODOR IN CASE THERE WAS A SERVER CONNECTION ERROR." & vbNewLine & vbNewLine &
                "Maybe the subscription has expired?" & vbNewLine & vbNewLine &
                "Please call CYRODOR support (01632 960000) if you would like to set immediate authorisation." & vbNewLine & vbNewLine & "OR" & vbNewLine & vbNewLine &
                "You could also click on the CYRODOR opening screen menu and select 'Connect to a Technician' (during office hours).",
                "Unable to add further data.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            AddLogOnLine(mysettings.CompanyName & " was informed of reduced functionality.", "", LogCode.RefusedLookups, 0)
            CheckForDisplayOfDDForm(mysettings.Dealer_ID)
            Return False

        Else
            ' Some functionality removed so allow lookups if available
            If (MyAuthorisationStatus.DDUser = 0 And MyAuthorisationStatus.RO = 0) Then
                ' Entered when AllowedLookups is non-zero and both DDUser and RO are 0. A non-zero
                ' DDUser or RO skips this block and lets the method return True.
                If (MyAuthorisationStatus.NotAuthorised = 0 And MyAuthorisationStatus.InvalidDetails = 0 And
                    MyAuthorisationStatus.AllowedLookups = 1 And
                    MyAuthorisationStatus.TrialEndedNotPaid = 0 And
                    MyAuthorisationStatus.RO = 0) Then
                Else
                    MyAuthorisationStatus.NotAuthorised = 0
                    MyAuthorisationStatus.InvalidDetails = 0
                    MyAuthorisationStatus.AllowedLookups = 1
                    MyAuthorisationStatus.TrialEndedNotPaid = 0
                    MyAuthorisationStatus.RO = 0
                    MyAuthorisationStatus.HasChanged = True
                End If

                ' The unconditional assignments after each comparison force the final state to
                ' AllowedLookups=1 with the other three flags at 0. Any non-zero AllowedLookups,
                ' such as 2, is normalised to 1.
                MyAuthorisationStatus.NotAuthorised = 0

                If (MyAuthorisationStatus.AllowedLookups = 1 And
                    MyAuthorisationStatus.TrialEndedNotPaid = 0 And
                    MyAuthorisationStatus.RO = 0) Then
                Else
                    MyAuthorisationStatus.AllowedLookups = 1
                    MyAuthorisationStatus.TrialEndedNotPaid = 0
                    MyAuthorisationStatus.RO = 0
                    MyAuthorisationStatus.HasChanged = True
                End If
                MyAuthorisationStatus.InvalidDetails = 0
                MyAuthorisationStatus.AllowedLookups = 1
                MyAuthorisationStatus.TrialEndedNotPaid = 0
                MyAuthorisationStatus.RO = 0
                ' HasChanged is set to True here whatever the earlier comparisons found, so on
                ' this path it always ends True.
                MyAuthorisationStatus.HasChanged = True

                MessageBox.Show("Some of the functionality of CYRODOR has been withdrawn due to your free trial period ending." & vbNewLine & vbNewLine &
                    "Please subscribe if you want to continue to be able to add new records. Data can still be viewed and most reports may still be printed out." & vbNewLine & vbNewLine &
                    "Contact CYRODOR support if you require assistance. (Tel: 01632 960000)",
                    "Trial period expired or a subscription payment issue has arisen.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                AddLogOnLine("Dealer: " & mysettings.CompanyName & " was notified on " & Format(Now, "ddd d-MM-yyyy 'at' h.mm tt") & " of reduced funtionality due to non-payment of subscriptions.", "", LogCode.TrialEndedNotPaid, 0)
                CheckForDisplayOfDDForm(mysettings.Dealer_ID)
                Return False
            End If
        End If
        ' Example: all the first three flags 0, AllowedLookups=1 and DDUser=1 gives True, and the
        ' caller may add data.
        Return True

    End Function

    ''' <summary>
    ''' Returns the new contact's ContactNumber on success. It returns 0 when authorisation is
    ''' refused, the dialog is cancelled, or any step fails. Callers can therefore treat 0 as "no
    ''' contact added".
    ''' </summary>
    Public Function AddContact() As Integer
        Try
            Try
                ' An exception inside the check is only logged. The method then carries on, so a
                ' failing check does not block adding a contact.
                If fm1.CheckAuthorisations(mysettings.Dealer_ID) = False Then
                    Return 0
                End If
            Catch ex As Exception
                AddLogOnLine(ex.Message & " Error on CheckAuthorisations fm1-5604 Version:" & My.Application.Info.Version.ToString(), ex.ToString, LogCode.CodeError, 0)
            End Try

            ' Falls back to the first Settings row when mysettings is Nothing. If that fails, for
            ' example because the Settings table has no rows, the error is logged and the method
            ' continues.
            Try
                'NullRef
                If mysettings Is Nothing Then mysettings = ds.Settings.Rows(0)
            Catch ex As Exception
                AddLogOnLine(ex.Message & " Error on AddContact fm1-5629 Version:" & My.Application.Info.Version.ToString(), ex.ToString, LogCode.CodeError, 0)
            End Try


            Try
                Dim savedFilter As String
                Dim NewContactsRow As MTAv3DataSet.ContactsRow
                Dim ContactsEditForm As New fmContact

                ' The filter is kept so it can be put back if the user cancels. On the OK path the
                ' filter stays removed.
                savedFilter = ContactsSource.Filter

                ContactsSource.RemoveFilter()
                ContactsEditForm.NewContact = True
                ' NewRow creates a detached row with the table's defaults. Nothing here assigns
                ' ContactNumber, so the grid and the return value use whatever the row holds at
                ' that point.
                NewContactsRow = ds.Contacts.NewRow

                If ContactsEditForm.ShowDialog() = Windows.Forms.DialogResult.OK Then

                    With NewContactsRow
                        ' Address lines are joined with ", " and ended with a full stop. For
                        ' example, "1 High St" and "Town" on two lines become "1 High St, Town.".
                        ' An empty box yields just ".", which the next line turns back into "".
                        .Address = Replace(ContactsEditForm.tbAddress.Text, vbNewLine, ", ") & "."
                        If .Address = "." Then .Address = ""
                        .Comments = ContactsEditForm.tbComments.Text
                        .CompanyName = ContactsEditForm.tbCompanyName.Text
                        .Email = ContactsEditForm.tbEmail.Text
                        .Fax = ContactsEditForm.tbFax.Text
                        .Mobile = ContactsEditForm.tbMobile.Text
                        .Name = ContactsEditForm.tbContact.Text
                        .SupplierVATReg = ContactsEditForm.tbSupplierVATReg.Text
                        .Telephone = ContactsEditForm.tbTelephone.Text
                        .URL = ContactsEditForm.tbURL.Text
                        ' Address1 to Address5 are left null; the joined text lives only in
                        ' Address. PostCode is set to null and then given the box's text straight
                        ' after.
                        .SetAddress1Null()
                        .SetAddress2Null()
                        .SetAddress3Null()
                        .SetAddress4Null()
                        .SetAddress5Null()
                        .SetPostCodeNull()
                        .PostCode = ContactsEditForm.tbPostCode.Text
                    End With

                    Me.DrawContactGrid(Me.dgContacts)

                    ' The grid row is added before the DataTable row is saved, and is removed
                    ' again if the save below fails.
                    Dim NewGridRowIndex As Integer = Me.dgContacts.Rows.Add(NewContactsRow.ContactNumber, NewContactsRow.Name,
                                         NewContactsRow.CompanyName, NewContactsRow.Address,
                                         NewContactsRow.Telephone, NewContactsRow.Mobile,
                                         NewContactsRow.Email, NewContactsRow.SupplierVATReg)

                    Try
                        ' Order matters here: the row is attached to the table, the binding source
                        ' edit is committed, and then the adapter writes just this row to the
                        ' database. Only after that is ContactNumber returned.
                        ds.Contacts.Rows.Add(NewContactsRow)
                        ContactsSource.EndEdit()
                        ContactsTableAdapter.Update(NewContactsRow)
                        Return NewContactsRow.ContactNumber
                    Catch ex As Exception
                        AddLogOnLine(ex.Message & "Error on adding contact. fm1-5683 Version" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
                        Me.dgContacts.Rows.RemoveAt(NewGridRowIndex)
                        ' A row still Detached never made it into the table, so it is only removed
                        ' when Rows.Add had succeeded.
                        If NewContactsRow.RowState <> DataRowState.Detached Then ds.Contacts.Rows.Remove(NewContactsRow)
                        Return 0
                    End Try

                Else
                    ' In VB a string compared with Nothing is also equal when it is "". An empty
                    ' saved filter is therefore not reassigned, and the filter stays removed.
                    ContactsSource.CancelEdit()
                    If savedFilter = Nothing Then
                    Else
                        ContactsSource.Filter = savedFilter
                    End If

                    Return 0

                End If

            Catch ex As Exception
                AddLogOnLine(ex.Message & "Error on adding contact. fm1-5692 Version" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
                Return 0
            End Try

        Catch ex As Exception
            AddLogOnLine(ex.Message & "Error on adding contact. fm1-5697 Version" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
            Return 0
        End Try

    End Function

    ''' <summary>
    ''' Takes the largest ContactNumber among live rows and adds 1. For example, numbers 3, 7 and 5
    ''' give 8. An empty table gives 1, and rows numbered 0 or below never raise the maximum.
    ''' Deleted rows are skipped because reading their fields throws. A return of 0 means an error
    ''' was logged.
    ''' </summary>
    Public Function GetNextContactNumber() As Integer

        Try
            Dim myRow As MTAv3DataSet.ContactsRow
            Dim ThisContactNumber As Integer
            For Each myRow In ds.Contacts
                If myRow Is Nothing Then Continue For
                If myRow.RowState = DataRowState.Deleted Then Continue For
                If ThisContactNumber < myRow.ContactNumber Then
                    ThisContactNumber = myRow.ContactNumber
                End If
            Next

            Return ThisContactNumber + 1

        Catch ex As Exception
            AddLogOnLine(ex.Message & "Error on GetNextContactNumber. fm1-13519 Version:  " & My.Application.Info.Version.ToString, "", LogCode.CodeError, 0)
            Return 0
        End Try

    End Function

    ''' <summary>
    ''' Shared, so it works on the cashbook grid through fm1 rather than an instance. Each row is
    ''' coloured from its Balance cell: a zero or unreadable balance gives black text, and any other
    ''' value, positive or negative, gives red text with pink when selected.
    ''' </summary>
    Shared Sub ColourCashGrid()
        ' Colour the Cashbook grid

        If fm1.dgCashbook.RowCount = 0 Or fm1.dgCashbook.ColumnCount = 0 Then Exit Sub

        Dim i As Integer
        Dim BalanceAmount As Decimal

        Try
            If fm1.dgCashbook.RowCount = 0 Then Exit Sub

            For i = 0 To fm1.dgCashbook.RowCount - 1

                Try
                    ' A null cell makes Value.ToString throw. The inner Catch logs it and treats
                    ' the balance as 0, so one bad row does not stop the loop. Example: "150.00"
                    ' gives red, while "0" or "abc" gives black.
                    If IsNumeric(fm1.dgCashbook.Rows(i).Cells("Balance").Value.ToString) Then
                        BalanceAmount = CType(fm1.dgCashbook.Rows(i).Cells("Balance").Value, Decimal)
                    Else
                        BalanceAmount = 0
                    End If

                Catch ex As Exception
                    AddLogOnLine(ex.Message & "ColourCashGrid-2273 Version:" & My.Application.Info.Version.ToString(), ex.ToString, LogCode.CodeError, 0)
                    BalanceAmount = 0
                End Try

                If BalanceAmount = 0 Then

                    fm1.dgCashbook.Rows(i).DefaultCellStyle.ForeColor = Color.Black
                    fm1.dgCashbook.Rows(i).DefaultCellStyle.SelectionForeColor = Color.White

                Else

                    ' Make balance change the colour
                    fm1.dgCashbook.Rows(i).DefaultCellStyle.ForeColor = Color.Red
                    fm1.dgCashbook.Rows(i).DefaultCellStyle.SelectionForeColor = Color.Pink
                End If

                ' Make the Stock number clickable. (shows the stock history.)
                fm1.dgCashbook.Rows(i).Cells("StockNumber").Style = LinkStyle

            Next

        Catch ex As Exception
            AddLogOnLine(ex.Message & "fm1-1746 Version:" & My.Application.Info.Version.ToString(), ex.ToString, LogCode.CodeError, 0)
        End Try

    End Sub

    ''' <summary>
    ''' Returns the filter panel to its "all invoices" state. Every criterion checkbox is unticked
    ''' and its matching input is emptied and disabled.
    ''' </summary>
    Private Sub ClearFilterControls()
        ' Clear Filter Box
        cbAllInvoices.Checked = True
        cbDates.Checked = False
        cbStockNumber.Checked = False
        cbContact.Checked = False
        cbCategory.Checked = False
        cbReference.Checked = False

        DtTmPkrFrom.Enabled = False
        DtTmPkrTo.Enabled = False

        tbStockNumber.Clear()
        tbStockNumber.Enabled = False
        tbStockNumber.BackColor = SystemColors.Control

        tbReference.Clear()
        tbReference.Enabled = False

        tbContact.Clear()
        tbContact.Enabled = False

        combCategory.Text = String.Empty
        combCategory.Enabled = False
    End Sub

    ''' <summary>
    ''' True if any live CashBookPayments row refers to the invoice. Deleted rows and rows with a
    ''' null InvoiceNumber are skipped first, because reading those through the typed accessor
    ''' throws. An error is logged and reported as False.
    ''' </summary>
    Public Function PaymentsExist(InvoiceNumber As Integer) As Boolean
        Try
            For Each myRow As MTAv3DataSet.CashBookPaymentsRow In ds.CashBookPayments
                If myRow Is Nothing Then Continue For
                If myRow.RowState = DataRowState.Deleted Then Continue For
                If myRow.IsInvoiceNumberNull Then Continue For
                If CBool(myRow.InvoiceNumber = InvoiceNumber) Then Return True
            Next
            Return False
        Catch ex As Exception
            AddLogOnLine(ex.Message & " fm13564 Version:" & My.Application.Info.Version.ToString(), ex.ToString, LogCode.CodeError, 0)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Opens a blank incoming-invoice dialog and returns when it closes. A False authorisation
    ''' result stops it, but an exception from the check is only logged and the dialog still opens.
    ''' </summary>
    Public Shared Sub AddInvoice(Category As String, StockNumber As Integer, SORRegistration As String)

        Dim fm As fmInvoice
        Dim myStockPurchaseRow As MTAv3DataSet.PurchaseInvoiceRow

        Try
            If fm1.CheckAuthorisations(mysettings.Dealer_ID) = False Then Exit Sub
        Catch ex As Exception
            AddLogOnLine(ex.Message & " Error on CheckAuthorisations fm1-5812 Version:" & My.Application.Info.Version.ToString(), ex.ToString, LogCode.CodeError, 0)
        End Try

        fm = New fmInvoice
        ' FindByStockNumber returns Nothing when no purchase row has this stock number, and in
        ' that case the supplier labels are left as the form sets them.
        myStockPurchaseRow = ds.PurchaseInvoice.FindByStockNumber(StockNumber)

        If StockNumber = 0 Or StockNumber = Nothing Then
            fm.tbStockNumber.Clear()
        End If

        With fm
            .IsNewInvoice = True

            fm.tbStockNumber.Text = StockNumber.ToString


            If myStockPurchaseRow Is Nothing Then
            Else
                ' Only stock still in stock pre-fills the supplier. The company name is used when
                ' present and non-empty, otherwise the person's name, and the supplier ID goes
                ' into lblPaidByID.
                If myStockPurchaseRow.InStock Then

                    ' Previously invoiced from so make them the 'Invoice To' person.

                    If myStockPurchaseRow.IsSupplier_CompanyNameNull OrElse myStockPurchaseRow.Supplier_CompanyName = "" Then
                        .lblSupplier.Text = myStockPurchaseRow.Supplier_Name
                    Else
                        .lblSupplier.Text = myStockPurchaseRow.Supplier_CompanyName
                    End If

                    .lblPaidByID.Text = myStockPurchaseRow.Supplier_ID.ToString
                End If
            End If

            .radbtnIncoming.Checked = True
            .dttmpkrInvoiceDate.Value = Today.Date
            .IsNewInvoice = True
            .tbInvoiceAmount.Clear()

            ' Add the SORRegistration into the Reference field
            If SORRegistration Is Nothing Then
                .tbReference.Clear()
            Else
                .tbReference.Text = SORRegistration
            End If

            .tbDescription.Clear()

            ' The next invoice number is fetched here and shown on the label so the user sees the
            ' number the invoice will get.
            .ThisInvoiceNumber = GetNextInvoiceNumber()

            .lblInvoiceNumber.Text = fm.ThisInvoiceNumber.ToString

            ' FormatCurrency shows a zero balance with two decimals, a leading digit, no
            ' parentheses for negatives, and grouped digits.
            .lblBalance.Text = FormatCurrency(0, 2, TriState.True, TriState.False, TriState.True)
            .radbtnIncoming.Checked = True

            If StockNumber > 0 Then .tbStockNumber.Text = StockNumber.ToString

            ' Remove stock history and print button because it should not already exist.
            .btnViewHistory.Enabled = False
            .btnPrintInvoice.Enabled = False
            .btnEnterPayment.Enabled = False
            .lblPaid.Visible = False
            .lblPaid2.Visible = False
            .lblInvoiceCount.Visible = False
            .lblAuto.Visible = False
            .Category = Category
        End With
        fm.ShowDialog()
    End Sub
    ''' <summary>
    ''' Returns False only when no CBInvoices row has this number. Otherwise it shows the edit
    ''' dialog and returns True whatever the dialog result.
    ''' </summary>
    Public Shared Function EditInvoice(InvoiceNumber As Integer) As Boolean

        Dim myFm As fmInvoice
        Dim myInvoiceRow As MTAv3DataSet.CBInvoicesRow
        Dim StockNumber As Integer
        Dim i As Integer

        myFm = New fmInvoice

        myInvoiceRow = ds.CBInvoices.FindByInvoiceNumber(InvoiceNumber)

        If myInvoiceRow Is Nothing Then Return False


        ' A stock number of 0 or below on the invoice leaves StockNumber at 0 for
        ' LoadInvoiceState.
        If myInvoiceRow.StockNumber > 0 Then
            StockNumber = myInvoiceRow.StockNumber
        End If


        myFm.IsNewInvoice = False

        ' The form is filled from the found row before it is shown. IsNewInvoice is set to False
        ' first, so the form treats the invoice as existing.
        LoadInvoiceState(myFm, myInvoiceRow, StockNumber)

        myFm.Text = "Edit Cashbook Invoice."
        myFm.ShowDialog()

        'Highlight invoice number just edited or new invoice highlighted and brought back into view.

        ' Now highlight edited invoice
        Try
            ' Selects and scrolls to every row whose first cell holds the edited number. A cell
            ' that cannot be cast to Integer, such as a null one, throws, and the empty Catch
            ' abandons the highlighting silently.
            For Each row As DataGridViewRow In fm1.dgCashbook.Rows
                If CType(row.Cells(0).Value, Integer) = InvoiceNumber Then
                    fm1.dgCashbook.Rows(row.Index).Selected = True
                    fm1.dgCashbook.FirstDisplayedScrollingRowIndex = row.Index

                End If
            Next row

        Catch ex As Exception

        End Try

        ' Recolouring follows the dialog, since the edit may have changed balances shown in the
        ' grid.
        ColourCashGrid()

        'Jump to invoice just added...
        If NewPaymentInvoiceNumber > 0 Then
            Try
                For Each row As DataGridViewRow In fm1.dgCashbook.Rows
                    If CType(row.Cells(0).Value, Integer) = NewPaymentInvoiceNumber Then
                        i = CType(row.Cells(0).RowIndex, Integer)
                        fm1.dgCashbook.FirstDisplayedScrollingRowIndex = i
                        Exit For
                    End If
                Next row

                fm1.dgCashbook.Rows.Item(i).Selected = True

            Catch ex As Exception

            End Try


            ColourCashGrid()
        End If

        Return True

    End Function

End Class
