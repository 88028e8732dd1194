' Searches and lists cash book payments by building a row filter from the form's check boxes and
' text fields and applying it to m1.CBPaymentsSource, which is bound to the dgCashBookSearch grid.
' Most inputs lead to GoFind, directly or through btnGoFind.PerformClick. GoFind checks that each
' ticked criterion has a value and then calls DrawPaymentGrid. DrawPaymentGrid refills the
' payments table, works out the payment direction from the radio buttons, calls
' SetCBPaymentsFilter, rebuilds the grid columns and refreshes the total and count labels. The
' last expression is kept in FilterString, and PrintCashReport reuses it, so the report lists the
' same rows as the grid. Clicks on the grid either open the row's invoice or toggle its reconciled
' flag and write the change back.
Imports System.Windows.Forms
Imports CrystalDecisions.CrystalReports.Engine

Public Class fmCashBookReferences

    ''' <summary>
    ''' Set to True in tbInvoiceToOrFrom_Enter, and only when the contact picked from fmContacts
    ''' changes the text in tbInvoiceToOrFrom.
    ''' </summary>
    Public Updated As Boolean = False
    ''' <summary>
    ''' Holds the ContactNumber, as text, of the last contact picked in tbInvoiceToOrFrom_Enter.
    ''' </summary>
    Public ContactIDString As String

    ''' <summary>
    ''' Last expression built by SetCBPaymentsFilter. PrintCashReport passes it to DataTable.Select,
    ''' so a draw must come before printing for the report to match the grid.
    ''' </summary>
    Private FilterString As String
    ''' <summary>
    ''' A literal of the form #M/D/YYYY#, as the filter expression syntax expects for dates. It is
    ''' rewritten only while the date search is ticked; otherwise it keeps its previous value.
    ''' </summary>
    Public StartDateString As String
    Public EndDateString As String
    ''' <summary>
    ''' Payment direction used both to filter on UserInvoice and to choose the heading of the PaidBy
    ''' column. DrawPaymentGrid picks Both when neither radio button is checked.
    ''' </summary>
    Public Enum InOrOutType
        PaymentIn = 1
        PaymentOut = 2
        Both = 3
    End Enum
    ''' <summary>
    ''' Assigning Nothing to an Enum gives 0, which matches no member, so no direction clause or
    ''' PaidBy column applies until DrawPaymentGrid sets a real value.
    ''' </summary>
    Public InOrOut As InOrOutType = Nothing

    ''' <summary>
    ''' One hover handler serves three buttons and hands the sender to m1.EnterButton; the
    ''' MouseLeave handler below does the same with m1.LeaveButton.
    ''' </summary>
    Private Sub btnGoFind_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.MouseEnter, btnPrintInvoice.MouseEnter, btnFetch.MouseEnter
        m1.EnterButton(sender)

    End Sub
    Private Sub btnClear_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.MouseLeave, btnFetch.MouseLeave, btnPrintInvoice.MouseLeave
        m1.LeaveButton(sender)
    End Sub

    Private Sub btnCloseWindow_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs)
        m1.LeaveGreenButton(sender)
    End Sub

    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbAmount.KeyPress
        ' The character that reaches the amount box is replaced by whatever
        ' m1.IsPositiveAmountOnlyChar returns for the key pressed.
        e.KeyChar = m1.IsPositiveAmountOnlyChar(e.KeyChar)
    End Sub

    Private Sub tbAmount_Validated(sender As Object, e As EventArgs) Handles tbAmount.Validated
        Try
            ' The arguments give two decimals, a leading zero, a minus sign instead of parentheses
            ' for negatives, and digit grouping. For example, 1234.5 is shown as 1,234.50 with the
            ' culture's currency symbol.
            tbAmount.Text = FormatCurrency(tbAmount.Text, 2, TriState.True, TriState.False, TriState.True)
        Catch ex As Exception
            ' Text that FormatCurrency cannot convert throws, so the box falls back to a formatted
            ' zero. SetCBPaymentsFilter then treats that zero as no amount filter.
            tbAmount.Text = FormatCurrency("0", 2, TriState.True, TriState.False, TriState.True)
        End Try
    End Sub

    ''' <summary>
    ''' Clears the amount box, sets the default date window, draws the grid and then sorts it so the
    ''' highest value in the first column is at the top.
    ''' </summary>
    Private Sub fmCashBookReferences_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        tbAmount.Clear()
        ' Setting the value raises DateTimePickerFrom_ValueChanged. When To also shows today, that
        ' handler calls GoFind, which returns at once unless one of the listed search boxes is
        ' ticked.
        DateTimePickerFrom.Value = (DateAdd(DateInterval.Year, -1, Today.Date))
        lblPaymentsDisplayed.Visible = True
        DrawPaymentGrid()
        ' Column 0 is PaymentNumber, because DrawPaymentGrid always adds it first. A descending
        ' sort therefore puts the newest payment numbers at the top.
        dgCashBookSearch.Sort(dgCashBookSearch.Columns(0), System.ComponentModel.ListSortDirection.Descending)
        Try
            ' Setting the scroll index throws when the grid has no rows, so the error is caught
            ' and ignored.
            dgCashBookSearch.FirstDisplayedScrollingRowIndex = 0
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Builds the filter by appending clauses that each begin with " and ", so all criteria must
    ''' hold together. The opening PaymentNumber &gt; 0 clause gives the later clauses something to
    ''' join to. Quotes in user text are doubled so they stay inside the string literals. The
    ''' amount, contact, reference and payment method clauses depend only on their text, because the
    ''' matching check box handlers clear that text when unticked.
    ''' </summary>
    Private Sub SetCBPaymentsFilter()
        FilterString = "PaymentNumber > 0"

        Dim StringValue As String = tbAmount.Text
        ' The currency symbol added by tbAmount_Validated is removed so the rest can pass
        ' IsNumeric. For example, a formatted 12.50 becomes "12.50".
        StringValue = Replace(tbAmount.Text, m1.CurrencySymbol, "")
        ' Replace returns Nothing for an empty input string, so the value is turned back into ""
        ' before the comparisons below.
        If StringValue Is Nothing Then StringValue = ""

        Try
            ' An empty box or the formatted zero means no amount criterion at all, rather than a
            ' search for zero.
            If StringValue = "" Or StringValue = "0.00" Then
            Else

                If IsNumeric(StringValue) And StringValue <> "" Then
                    ' The value is converted to a Double and joined back as text, so "12.50" adds
                    ' " and Amount = 12.5". IsNumeric also accepts grouped input such as
                    ' "1,234.00", which becomes 1234.
                    FilterString += " and Amount = " & CDbl(StringValue)
                Else
                End If
            End If
        Catch ex As Exception
        End Try

        ' The contact name must match PaidBy exactly, whereas the reference clause below matches
        ' any part of the text through the like '*text*' wildcards.
        If tbInvoiceToOrFrom.Text <> "" Then FilterString += " and PaidBy = '" & Replace(tbInvoiceToOrFrom.Text, "'", "''") & "'"

        If tbReference.Text <> "" Then FilterString += " and PaymentReference like '*" & Replace(tbReference.Text, "'", "''") & "*'"
        Dim SDay As Integer
        Dim SMonth As Integer
        Dim SYear As Integer
        Dim EDay As Integer
        Dim EMonth As Integer
        Dim EYear As Integer
        ' Both ends of the date range are inclusive. The day, month and year are taken apart so
        ' the literal can be written month first.
        If CBSearchByDate.CheckState = CheckState.Checked Then
            SDay = DateAndTime.Day(DateTimePickerFrom.Value)
            SMonth = DateAndTime.Month(DateTimePickerFrom.Value)
            SYear = DateAndTime.Year(DateTimePickerFrom.Value)

            StartDateString = "#" & SMonth.ToString & "/" & SDay.ToString & "/" & SYear.ToString & "#"

            EDay = DateAndTime.Day(DateTimePickerTo.Value)
            EMonth = DateAndTime.Month(DateTimePickerTo.Value)
            EYear = DateAndTime.Year(DateTimePickerTo.Value)

            EndDateString = "#" & EMonth.ToString & "/" & EDay.ToString & "/" & EYear.ToString & "#"

            If CBSearchByDate.CheckState = CheckState.Checked Then
                FilterString += " and PaymentDate >= " & StartDateString & " and PaymentDate <= " & EndDateString
            Else

                FilterString += " and PaymentDate >= " & StartDateString & " and PaymentDate <= " & EndDateString

            End If
        End If

        ' The cheque, card and direct debit clauses apply only when their box is ticked and a
        ' value has been chosen from the drop down. The DropDown handlers fill those lists from
        ' the stored values.
        If cbChequeNumber.CheckState = CheckState.Checked Then
            If ComboBoxCheque.Text <> "" Then
                FilterString += " and ChequeNumberString = '" & Replace(ComboBoxCheque.Text, "'", "''") & "'"
            Else
            End If
        End If

        If cbCardNumber.CheckState = CheckState.Checked Then
            If ComboBoxCard.Text <> "" Then
                FilterString += " and CardNumberString = '" & Replace(ComboBoxCard.Text, "'", "''") & "'"
            Else
            End If
        End If

        If cbDirectDebit.CheckState = CheckState.Checked Then
            If ComboBoxDirectDebit.Text <> "" Then
                FilterString += " and DirectDebitString = '" & Replace(ComboBoxDirectDebit.Text, "'", "''") & "'"
            Else
            End If
        End If

        If CBSearchByPaymentNumber.CheckState = CheckState.Checked Then
            If tbPaymentNumber.Text <> "" Then
                ' The payment number box takes keys only through m1.IsDigitOnlyChar. The number is
                ' written as a quoted literal and compared with the PaymentNumber column.
                FilterString += " and PaymentNumber = '" & tbPaymentNumber.Text & "'"
            Else
            End If
        End If

        ' When unticked, no clause is added, so bank transfers and other payments are both listed.
        If cbShowBankTransfer.CheckState = CheckState.Checked Then
            FilterString += " and BankTransfer = True"
        End If

        If cbInvoiceNo.CheckState = CheckState.Checked Then
            FilterString += " and InvoiceNumber = '" & tbInvoiceNo.Text & "'"
        End If

        ' Selects rows whose Cash column holds any non-zero value.
        If cbCash.CheckState = CheckState.Checked Then
            FilterString += " and Cash <> 0"
        End If

        ' The reconciled and unreconciled boxes untick each other in their CheckedChanged
        ' handlers, so at most one of these two clauses is added.
        If cbReconciled.CheckState = CheckState.Checked Then
            FilterString += " and Reconciled = True"
        End If

        If cbUnreconciled.CheckState = CheckState.Checked Then
            FilterString += " and Reconciled = False"
        End If
        ' Paid In selects UserInvoice True and Paid Out selects UserInvoice False. Both, as in
        ' payment-number mode, which unticks both radio buttons, lists either.
        If InOrOut = InOrOutType.PaymentIn Then
            FilterString += " and UserInvoice = True"
        ElseIf InOrOut = InOrOutType.PaymentOut Then
            FilterString += " and UserInvoice = False"
        End If
        ' Payment method matches any part of the text, like the reference clause.
        If tbPaymentMethod.Text <> "" Then
            FilterString += " and PaymentMethod like '*" & Replace(tbPaymentMethod.Text, "'", "''") & "*'"
        End If
        ' Credit notes are always left out, whatever else is ticked.
        FilterString += " and IsCreditNote = False"

        Try
            ' An error from assigning the expression is caught and not shown to the user.
            m1.CBPaymentsSource.Filter = FilterString

        Catch ex As Exception

        End Try

        ' In payment-number mode neither radio button is checked, so the label keeps whatever text
        ' it had before.
        If radbtnIN.Checked Then
            lblPaymentsDisplayed.Text = "INCOMING Payments Displayed"
        ElseIf radBtnOut.Checked Then
            lblPaymentsDisplayed.Text = "OUTGOING Payments Displayed"
        End If


    End Sub
    ''' <summary>
    ''' Refills the payments table, chooses the direction, applies the filter, then clears and
    ''' re-adds every column so the PaidBy heading matches the direction. The column order sets the
    ''' indexes the cell handlers use: PaymentNumber 0, PaymentDate 1, PaidBy 2, Amount 3,
    ''' InvoiceNumber 4, PaymentReference 5, PaymentMethod 6 and Reconciled 7.
    ''' </summary>
    Public Sub DrawPaymentGrid()

        m1.CBPaymentsSource.DataSource = m1.ds.CashBookPayments
        ' The table is refilled on every draw, so the grid shows the stored rows, including
        ' changes saved from other forms.
        m1.CBPaymentsTableAdapter.Fill(m1.ds.CashBookPayments)

        dgCashBookSearch.DataSource = m1.CBPaymentsSource

        Try
            ' Only one branch can apply, so InOrOut always has a real member after this block.
            ' Both covers payment-number mode, where the two radio buttons are unchecked.
            If radbtnIN.Checked Then
                InOrOut = InOrOutType.PaymentIn
            ElseIf radBtnOut.Checked Then
                InOrOut = InOrOutType.PaymentOut
            Else
                InOrOut = InOrOutType.Both
            End If
        Catch ex As Exception
            m1.AddLogOnLine(ex.Message & "fmCBRef-199 Version:" & My.Application.Info.Version.ToString, "", m1.LogCode.CodeError)
        End Try

        ' The filter is set before the columns are rebuilt, so the totals computed later read the
        ' filtered rows.
        SetCBPaymentsFilter()

        Try
            dgCashBookSearch.AutoGenerateColumns = False ' Mono makes the columns again when one is added after Clear
            dgCashBookSearch.Columns.Clear()
        Catch ex As Exception
            m1.AddLogOnLine(ex.Message & " Cash book clear for search error. Version: " & My.Application.Info.Version.ToString, ex.ToString, m1.LogCode.CodeError)
        End Try
        ' The date order check runs after the columns have been cleared. A From date later than To
        ' shows the message and returns before any column is added.
        If CBSearchByDate.CheckState = CheckState.Checked Then
            If Date.Compare(DateTimePickerFrom.Value.Date, DateTimePickerTo.Value.Date) > 0 Then
                Dim Message As String = "The date from is greater than the date to."
                Dim Title As String = "Date orders are incorrect."
                MessageBox.Show(Message, Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
        End If

        ' PaymentNumber must stay first: the Load sort uses Columns(0), and CellClick reads the
        ' PaymentNumber cell by name.
        dgCashBookSearch.Columns.Add("PaymentNumber", "Payment No.")
        dgCashBookSearch.Columns("PaymentNumber").DataPropertyName = "PaymentNumber"
        dgCashBookSearch.Columns("PaymentNumber").Visible = True
        dgCashBookSearch.Columns("PaymentNumber").AutoSizeMode = DataGridViewAutoSizeColumnMode.ColumnHeader
        dgCashBookSearch.Columns("PaymentNumber").DefaultCellStyle = m1.TextStyleCenter
        m1.TextStyleCenter.ForeColor = Color.Black

        dgCashBookSearch.Columns.Add("PaymentDate", "Date")
        dgCashBookSearch.Columns("PaymentDate").DataPropertyName = "PaymentDate"
        dgCashBookSearch.Columns("PaymentDate").AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
        dgCashBookSearch.Columns("PaymentDate").DefaultCellStyle = m1.DateStyle

        ' All three headings bind to the same PaidBy property; only the heading text follows the
        ' direction.
        If InOrOut = InOrOutType.PaymentIn Then
            dgCashBookSearch.Columns.Add("PaidBy", "Payment Received From")
            dgCashBookSearch.Columns("PaidBy").FillWeight = 40
            dgCashBookSearch.Columns("PaidBy").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            dgCashBookSearch.Columns("PaidBy").DefaultCellStyle = m1.TextStyleLeft
            dgCashBookSearch.Columns("PaidBy").DataPropertyName = "PaidBy"
        ElseIf InOrOut = InOrOutType.PaymentOut Then
            dgCashBookSearch.Columns.Add("PaidBy", "Paid Made To")
            dgCashBookSearch.Columns("PaidBy").FillWeight = 40
            dgCashBookSearch.Columns("PaidBy").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            dgCashBookSearch.Columns("PaidBy").DefaultCellStyle = m1.TextStyleLeft
            dgCashBookSearch.Columns("PaidBy").DataPropertyName = "PaidBy"
        ElseIf InOrOut = InOrOutType.Both Then
            dgCashBookSearch.Columns.Add("PaidBy", "Contact")
            dgCashBookSearch.Columns("PaidBy").FillWeight = 40
            dgCashBookSearch.Columns("PaidBy").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            dgCashBookSearch.Columns("PaidBy").DefaultCellStyle = m1.TextStyleLeft
            dgCashBookSearch.Columns("PaidBy").DataPropertyName = "PaidBy"
        End If
        dgCashBookSearch.Columns.Add("Amount", "Amount")
        dgCashBookSearch.Columns("Amount").AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
        dgCashBookSearch.Columns("Amount").DefaultCellStyle = m1.CurrencyStyle
        dgCashBookSearch.Columns("Amount").DataPropertyName = "Amount"


        ' InvoiceNumber must stay at index 4, because dgCashBookSearch_CellClick and
        ' dgCashBookSearch_CellMouseEnter test for column 4 to open an invoice and to show the
        ' hand cursor.
        dgCashBookSearch.Columns.Add("InvoiceNumber", "Invoice No.")
        dgCashBookSearch.Columns("InvoiceNumber").DataPropertyName = "InvoiceNumber"
        dgCashBookSearch.Columns("InvoiceNumber").Visible = True
        dgCashBookSearch.Columns("InvoiceNumber").AutoSizeMode = DataGridViewAutoSizeColumnMode.ColumnHeader
        dgCashBookSearch.Columns("InvoiceNumber").DefaultCellStyle = m1.LUNumberStyleUnderlined
        m1.TextStyleCenter.ForeColor = Color.Black

        dgCashBookSearch.Columns.Add("PaymentReference", "Payment Reference")
        dgCashBookSearch.Columns("PaymentReference").DataPropertyName = "PaymentReference"
        dgCashBookSearch.Columns("PaymentReference").AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
        dgCashBookSearch.Columns("PaymentReference").DefaultCellStyle = m1.TextStyleLeft

        ' The shared check box style is set up before it is assigned to the Reconciled column
        ' below.
        m1.CheckBoxStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        m1.CheckBoxStyle.SelectionBackColor = Color.Teal
        m1.CheckBoxStyle.BackColor = SystemColors.ButtonFace

        dgCashBookSearch.Columns.Add("PaymentMethod", "Payment Method")
        dgCashBookSearch.Columns("PaymentMethod").DataPropertyName = "PaymentMethod"
        dgCashBookSearch.Columns("PaymentMethod").AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
        dgCashBookSearch.Columns("PaymentMethod").DefaultCellStyle = m1.TextStyleLeft

        ' A check box column draws the Boolean Reconciled value as a tick. Index 7 is the column
        ' that dgCashBookSearch_CellClick toggles.
        Dim colReconciled As New DataGridViewCheckBoxColumn

        dgCashBookSearch.Columns.Add(colReconciled)
        colReconciled.DefaultCellStyle = m1.CheckBoxStyle

        colReconciled.Name = "Reconciled"
        colReconciled.DataPropertyName = "Reconciled"

        colReconciled.AutoSizeMode = DataGridViewAutoSizeColumnMode.ColumnHeader
        dgCashBookSearch.DataSource = Nothing ' Mono fills columns added to a bound grid only when it is bound again
        dgCashBookSearch.DataSource = m1.CBPaymentsSource

        ' The count comes from the grid's rows after the rebind.
        SetTotalLabel()
        SetCountLabel(dgCashBookSearch.Rows.Count)
        ToolTip2.SetToolTip(dgCashBookSearch, "Double click on the underlined invoice number to view the related Cashbook invoice.")
    End Sub
    ''' <summary>
    ''' Formats the count with no decimals and with digit grouping, so 1234 is shown as "1,234
    ''' records listed." with the culture's separator.
    ''' </summary>
    Private Sub SetCountLabel(Count As Integer)
        lblRecordCount.Text = FormatNumber(Count, 0, TriState.True, TriState.False, TriState.True) & " records listed."
    End Sub
    ''' <summary>
    ''' Walks the rows the filtered binding source exposes and adds each Amount to TotalIn when
    ''' UserInvoice is True, or to TotalOut when it is False. The label shows the total that matches
    ''' the checked radio button. For example, with rows of 10 and 15 and Paid In chosen, the filter
    ''' keeps only UserInvoice rows, so the label reads 25.
    ''' </summary>
    Private Sub SetTotalLabel()
        Dim CBTotal As Decimal = 0
        Dim Total As Decimal = 0

        Dim TotalIn As Decimal = 0
        Dim TotalOut As Decimal = 0


        Dim CBInvoice As MTAv3DataSet.CBInvoicesRow = Nothing
        Dim CBPaymentEnum As IEnumerator = m1.CBPaymentsSource.GetEnumerator
        Dim CBPaymentsRowView As DataRowView = Nothing

        While CBPaymentEnum.MoveNext
            CBPaymentsRowView = CBPaymentEnum.Current
            ' A null InvoiceNumber gives "" from ToString and fails this test, so such a row is
            ' logged and its amount is left out of both totals.
            If IsNumeric(CBPaymentsRowView("InvoiceNumber").ToString) And CBPaymentsRowView("InvoiceNumber").ToString <> "" Then
                If CBPaymentsRowView("UserInvoice") Then
                    TotalIn += CDec(CBPaymentsRowView("Amount"))
                Else
                    TotalOut += CDec(CBPaymentsRowView("Amount"))
                End If
            Else
                m1.AddLogOnLine("fmcbref-296 InvoiceNumber not numeric. Version:" & My.Application.Info.Version.ToString, "", m1.LogCode.CodeError)
            End If
        End While
        ' With neither radio button checked, Total stays 0 and the label text is not changed.
        ' Payment-number mode clears that label itself.
        If radbtnIN.Checked Then
            Total = TotalIn
        End If
        If radBtnOut.Checked Then
            Total = TotalOut
        End If
        If radbtnIN.Checked Then
            lblTotal.Text = "Total Incoming Payments: " & FormatCurrency(Total, 2, TriState.True, TriState.False, TriState.True)
        ElseIf radBtnOut.Checked Then
            lblTotal.Text = "Total Outoing Payments: " & FormatCurrency(Total, 2, TriState.True, TriState.False, TriState.True)
        End If
        ' A negative total, for instance from refunds entered as negative amounts, is shown in
        ' red; zero and positive totals are shown in blue.
        If Total < 0 Then
            lblTotal.ForeColor = Color.Red
        Else
            lblTotal.ForeColor = Color.Blue
        End If

    End Sub
    ''' <summary>
    ''' Entering the box clears it and ticks the amount search. Ticking raises
    ''' CBSearchByAmountPaid_CheckedChanged, which enables the box and makes it the active control.
    ''' </summary>
    Private Sub tbAmount_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbAmount.Enter
        tbAmount.Clear()
        CBSearchByAmountPaid.CheckState = CheckState.Checked
    End Sub

    ''' <summary>
    ''' Opens fmContacts as a modal dialog each time the contact box gains focus. It copies the
    ''' chosen contact's company name, or the person's name when there is no company, into the box.
    ''' The branch below tests fmCFromResult, which keeps its default value None here, so a picked
    ''' contact is detected by ContactRow not being Nothing.
    ''' </summary>
    Private Sub tbInvoiceToOrFrom_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbInvoiceToOrFrom.Enter
        Try

            Dim fmCFromResult As System.Windows.Forms.DialogResult

            Dim fmC As New fmContacts
            fmC.ShowDialog()
            If fmCFromResult = DialogResult.None Then
                If fmC.ContactRow Is Nothing Then Exit Sub
                ' The company name is preferred. The person's name is used when CompanyName is
                ' null or empty.
                If fmC.ContactRow.IsCompanyNameNull _
                    OrElse fmC.ContactRow.CompanyName = "" Then
                    If tbInvoiceToOrFrom.Text = fmC.ContactRow.Name Then
                    Else
                        tbInvoiceToOrFrom.Text = fmC.ContactRow.Name
                        Updated = True
                    End If

                Else
                    If tbInvoiceToOrFrom.Text = fmC.ContactRow.CompanyName Then
                    Else
                        tbInvoiceToOrFrom.Text = fmC.ContactRow.CompanyName
                        Updated = True
                    End If
                End If
                ' Kept as text in ContactIDString. The filter itself matches on the displayed name
                ' through PaidBy.
                ContactIDString = fmC.ContactRow.ContactNumber.ToString

            ElseIf fmCFromResult = DialogResult.Cancel Then
                If tbInvoiceToOrFrom.CanFocus Then tbInvoiceToOrFrom.Focus()
            End If
            ' This box is normally already ticked at this point, so setting it again raises no
            ' CheckedChanged, and the text just written is not cleared.
            CBSearchByContact.CheckState = CheckState.Checked
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Checks that every ticked criterion has a value and stops at the first that has none, then
    ''' redraws the grid and scrolls back to the top. Each check only returns early; drawing happens
    ''' once, at the end.
    ''' </summary>
    Private Sub GoFind()

        ' Only the boxes listed in CheckBoxesTicked count here. Ticking just reconciled or
        ' unreconciled does not pass this check.
        If CheckBoxesTicked() = False Then Exit Sub
        ' The message box is shown after focus moves, so the user is returned to the empty field.
        If CBSearchByAmountPaid.CheckState = CheckState.Checked And tbAmount.Text = "" Then
            If tbAmount.CanFocus Then tbAmount.Focus()
            Dim Message As String = "Enter an amount to search for to continue."
            Dim Title As String = "No amount entered."

            MessageBox.Show(Message, Title, MessageBoxButtons.OK, MessageBoxIcon.Information)

            Exit Sub
        End If
        ' An empty contact box silently unticks the contact search. The CheckedChanged handler
        ' then clears and disables the box, and no search runs this time.
        If CBSearchByContact.CheckState = CheckState.Checked And tbInvoiceToOrFrom.Text = "" Then
            CBSearchByContact.CheckState = CheckState.Unchecked
            Exit Sub
        End If
        If CBSearchByRef.CheckState = CheckState.Checked And tbReference.Text = "" Then
            If tbReference.CanFocus Then tbReference.Focus()
            Dim Message As String = "Enter a reference to search for to continue."
            Dim Title As String = "No reference entered."

            MessageBox.Show(Message, Title, MessageBoxButtons.OK, MessageBoxIcon.Information)

            Exit Sub
        End If
        If cbSearchByPaymentMethod.CheckState = CheckState.Checked And tbPaymentMethod.Text = "" Then
            If tbPaymentMethod.CanFocus Then tbPaymentMethod.Focus()
            Dim Message As String = "Enter a payment method to search for to continue."
            Dim Title As String = "No payment method entered."

            MessageBox.Show(Message, Title, MessageBoxButtons.OK, MessageBoxIcon.Information)

            Exit Sub
        End If
        If cbChequeNumber.CheckState = CheckState.Checked And ComboBoxCheque.Text = "" Then
            If ComboBoxCheque.CanFocus Then ComboBoxCheque.Focus()
            Dim Message As String = "Enter a cheque number from the drop down list to continue."
            Dim Title As String = "No cheque number."

            MessageBox.Show(Message, Title, MessageBoxButtons.OK, MessageBoxIcon.Information)

            Exit Sub
        End If
        If cbCardNumber.CheckState = CheckState.Checked And ComboBoxCard.Text = "" Then
            If ComboBoxCard.CanFocus Then ComboBoxCard.Focus()
            Dim Message As String = "Enter a card number from the drop down list to continue."
            Dim Title As String = "No card number."

            MessageBox.Show(Message, Title, MessageBoxButtons.OK, MessageBoxIcon.Information)

            Exit Sub
        End If
        If cbDirectDebit.CheckState = CheckState.Checked And ComboBoxDirectDebit.Text = "" Then
            If ComboBoxDirectDebit.CanFocus Then ComboBoxDirectDebit.Focus()
            Dim Message As String = "Enter a direct debit reference from the drop down list to continue."
            Dim Title As String = "No direct debit reference."

            MessageBox.Show(Message, Title, MessageBoxButtons.OK, MessageBoxIcon.Information)

            Exit Sub
        End If
        ' An empty payment number only moves focus and shows no message.
        If CBSearchByPaymentNumber.CheckState = CheckState.Checked And tbPaymentNumber.Text = "" Then
            If tbPaymentNumber.CanFocus Then tbPaymentNumber.Focus()

            Exit Sub
        End If
        If cbInvoiceNo.CheckState = CheckState.Checked And tbInvoiceNo.Text = "" Then
            If tbInvoiceNo.CanFocus Then tbInvoiceNo.Focus()
            Dim Message As String = "Enter an invoice number to continue."
            Dim Title As String = "No payment reference."

            MessageBox.Show(Message, Title, MessageBoxButtons.OK, MessageBoxIcon.Information)

            Exit Sub
        End If


        ' All checks passed, so the grid is rebuilt with the filter taken from the current inputs.
        DrawPaymentGrid()

        Try
            dgCashBookSearch.FirstDisplayedScrollingRowIndex = 0
        Catch ex As Exception

        End Try
    End Sub
    Private Sub btnGoFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGoFind.Click

        GoFind()
    End Sub

    ''' <summary>
    ''' True when at least one listed search box is ticked. The reconciled boxes are not in the
    ''' list.
    ''' </summary>
    Private Function CheckBoxesTicked() As Boolean
        ' Only Unchecked is tested, so a box in the indeterminate state counts as ticked. And
        ' evaluates every operand, which has no side effects here.
        If CBSearchByAmountPaid.CheckState = CheckState.Unchecked _
            And CBSearchByContact.CheckState = CheckState.Unchecked _
            And CBSearchByDate.CheckState = CheckState.Unchecked _
            And cbCardNumber.CheckState = CheckState.Unchecked _
            And cbChequeNumber.CheckState = CheckState.Unchecked _
            And CBSearchByPaymentNumber.CheckState = CheckState.Unchecked _
            And cbShowBankTransfer.CheckState = CheckState.Unchecked _
            And cbInvoiceNo.CheckState = CheckState.Unchecked _
            And cbSearchByPaymentMethod.CheckState = CheckState.Unchecked _
            And cbCash.CheckState = CheckState.Unchecked _
            And cbDirectDebit.CheckState = CheckState.Unchecked _
            And CBSearchByRef.CheckState = CheckState.Unchecked Then
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Returns the form to its default search. Unticking each box raises its CheckedChanged
    ''' handler, which clears and disables the related input. The boxes that payment-number mode
    ''' disables are then enabled again, and the direction is set to Paid Out before a final redraw.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click

        CBSearchByContact.CheckState = CheckState.Unchecked
        CBSearchByAmountPaid.CheckState = CheckState.Unchecked
        CBSearchByDate.CheckState = CheckState.Unchecked
        CBSearchByRef.CheckState = CheckState.Unchecked
        cbChequeNumber.CheckState = CheckState.Unchecked
        cbDirectDebit.CheckState = CheckState.Unchecked
        cbCardNumber.CheckState = CheckState.Unchecked
        cbReconciled.CheckState = CheckState.Unchecked
        cbUnreconciled.CheckState = CheckState.Unchecked
        ' If payment-number mode was on, unticking it here runs that handler's else branch, which
        ' calls btnClear.PerformClick. The whole clear therefore runs once nested inside this one
        ' before the rest of this method continues.
        CBSearchByPaymentNumber.CheckState = CheckState.Unchecked
        cbShowBankTransfer.CheckState = CheckState.Unchecked
        cbInvoiceNo.CheckState = CheckState.Unchecked
        cbCash.CheckState = CheckState.Unchecked

        cbCardNumber.Enabled = True
        ComboBoxCard.Enabled = False
        cbChequeNumber.Enabled = True
        ComboBoxCheque.Enabled = False
        cbDirectDebit.Enabled = True
        ComboBoxDirectDebit.Enabled = False
        CBSearchByAmountPaid.Enabled = True
        CBSearchByPaymentNumber.Enabled = True
        tbAmount.Enabled = False
        CBSearchByContact.Enabled = True
        tbInvoiceToOrFrom.Enabled = False
        CBSearchByDate.Enabled = True
        DateTimePickerFrom.Enabled = False
        DateTimePickerTo.Enabled = False
        CBSearchByRef.Enabled = True
        tbReference.Enabled = False
        tbPaymentMethod.Enabled = False
        cbSearchByPaymentMethod.Enabled = True
        CBSearchByPaymentNumber.Enabled = True
        cbShowBankTransfer.Enabled = True
        cbInvoiceNo.Enabled = True
        tbInvoiceNo.Enabled = False
        cbReconciled.Enabled = True
        cbUnreconciled.Enabled = True
        cbCash.Enabled = True

        tbAmount.Clear()
        tbInvoiceToOrFrom.Clear()
        tbReference.Clear()
        tbPaymentNumber.Clear()
        tbPaymentMethod.Clear()
        tbInvoiceNo.Clear()
        ComboBoxCard.Text = ""
        ComboBoxCheque.Text = ""
        ComboBoxDirectDebit.Text = ""
        ' Setting the pickers raises their ValueChanged handler. Setting From while To still holds
        ' a changed date ticks the date search, so it is unticked again once both are reset.
        DateTimePickerFrom.Value = (DateAdd(DateInterval.Year, -1, Today.Date))
        DateTimePickerTo.Value = Today.Date
        CBSearchByDate.CheckState = CheckState.Unchecked
        ' Changing radBtnOut raises radBtnOut_CheckedChanged, which redraws once. The explicit
        ' DrawPaymentGrid that follows redraws again with the final settings.
        radbtnIN.Checked = False
        radBtnOut.Checked = True
        DrawPaymentGrid()

        Try
            dgCashBookSearch.FirstDisplayedScrollingRowIndex = 0
            ' Clears the selection as well, so no row is highlighted after a reset.
            dgCashBookSearch.ClearSelection()
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Shows the message and then empties the given combo box, so typed text cannot stay in the
    ''' box.
    ''' </summary>
    Public Sub ComboBoxDoNotTypeIn(MyComboBox As ComboBox)

        Dim message As String = "Select entry from drop down list"
        Dim Title As String = "Do not type directly into drop down box"

        MessageBox.Show(message, Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
        MyComboBox.Text = ""

    End Sub
    ''' <summary>
    ''' KeyDown runs before the key reaches the box. While the text is empty, any key, Enter
    ''' included, first brings up the message. Enter then runs the search, and suppressing it stops
    ''' the key from being processed further.
    ''' </summary>
    Private Sub ComboBoxCard_KeyDown(sender As Object, e As KeyEventArgs) Handles ComboBoxCard.KeyDown
        If ComboBoxCard.Text = "" Then
            ComboBoxDoNotTypeIn(ComboBoxCard)
        End If

        If e.KeyCode = Keys.Enter Then
            btnGoFind.PerformClick()
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub ComboBoxCheque_KeyDown(sender As Object, e As KeyEventArgs) Handles ComboBoxCheque.KeyDown
        If ComboBoxCheque.Text = "" Then
            ComboBoxDoNotTypeIn(ComboBoxCheque)
        End If

        If e.KeyCode = Keys.Enter Then
            btnGoFind.PerformClick()
            e.SuppressKeyPress = True
        End If
    End Sub

    ''' <summary>
    ''' The same key handling as the card and cheque boxes, with any error caught and ignored.
    ''' </summary>
    Private Sub ComboBoxDirectDebit_KeyDown(sender As Object, e As KeyEventArgs) Handles ComboBoxDirectDebit.KeyDown
        Try
            If ComboBoxDirectDebit.Text = "" Then
                ComboBoxDoNotTypeIn(ComboBoxDirectDebit)
            End If

            If e.KeyCode = Keys.Enter Then
                btnGoFind.PerformClick()
                e.SuppressKeyPress = True
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Fills the drop down with each distinct non-empty card number from every loaded payment, not
    ''' only those in the current view. The filter is saved and removed so that Count equals the
    ''' number of table rows indexed below, then restored. For example, stored values "A", "", "A"
    ''' and "B" give the items A and B.
    ''' </summary>
    Private Sub ComboBoxCard_DropDown(sender As Object, e As EventArgs) Handles ComboBoxCard.DropDown
        Dim Filter As String = m1.CBPaymentsSource.Filter

        m1.CBPaymentsSource.RemoveFilter()
        ComboBoxCard.Items.Clear()
        Dim Count As Integer
        For Count = 0 To m1.CBPaymentsSource.Count - 1
            If m1.ds.CashBookPayments.Rows(Count).Item("CardNumberString").ToString = "" Then
            Else
                If ComboBoxCard.Items.Contains(m1.ds.CashBookPayments.Rows(Count).Item("CardNumberString").ToString) Then

                Else
                    ComboBoxCard.Items.Add(m1.ds.CashBookPayments.Rows(Count).Item("CardNumberString").ToString)

                End If
            End If
        Next Count

        m1.CBPaymentsSource.Filter = Filter
    End Sub


    ''' <summary>
    ''' Same routine as ComboBoxCard_DropDown for direct debit references, with any error caught and
    ''' ignored.
    ''' </summary>
    Private Sub ComboBoxDirectDebit_DropDown(sender As Object, e As EventArgs) Handles ComboBoxDirectDebit.DropDown

        Try
            Dim Filter As String = m1.CBPaymentsSource.Filter

            m1.CBPaymentsSource.RemoveFilter()
            ComboBoxDirectDebit.Items.Clear()
            Dim Count As Integer
            For Count = 0 To m1.CBPaymentsSource.Count - 1
                If m1.ds.CashBookPayments.Rows(Count).Item("DirectDebitString").ToString = "" Then
                Else
                    If ComboBoxDirectDebit.Items.Contains(m1.ds.CashBookPayments.Rows(Count).Item("DirectDebitString").ToString) Then

                    Else
                        ComboBoxDirectDebit.Items.Add(m1.ds.CashBookPayments.Rows(Count).Item("DirectDebitString").ToString)
                    End If
                End If
            Next Count

            m1.CBPaymentsSource.Filter = Filter
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same routine as ComboBoxCard_DropDown for cheque numbers.
    ''' </summary>
    Private Sub ComboBoxCheque_DropDown(sender As Object, e As EventArgs) Handles ComboBoxCheque.DropDown
        Dim Filter As String = m1.CBPaymentsSource.Filter

        m1.CBPaymentsSource.RemoveFilter()
        ComboBoxCheque.Items.Clear()
        Dim Count As Integer
        For Count = 0 To m1.CBPaymentsSource.Count - 1
            If m1.ds.CashBookPayments.Rows(Count).Item("ChequeNumberString").ToString = "" Then
            Else
                If ComboBoxCheque.Items.Contains(m1.ds.CashBookPayments.Rows(Count).Item("ChequeNumberString").ToString) Then

                Else
                    ComboBoxCheque.Items.Add(m1.ds.CashBookPayments.Rows(Count).Item("ChequeNumberString").ToString)
                End If
            End If
        Next Count

        m1.CBPaymentsSource.Filter = Filter
    End Sub

    ''' <summary>
    ''' Runs on both checking and unchecking of radBtnOut, so any direction change that alters
    ''' radBtnOut leads to one redraw.
    ''' </summary>
    Private Sub radBtnOut_CheckedChanged(sender As Object, e As EventArgs) Handles radBtnOut.CheckedChanged
        DrawPaymentGrid()

    End Sub
    ''' <summary>
    ''' Ticking clears the box, focuses it and queues an Enter key. Focusing raises
    ''' tbInvoiceToOrFrom_Enter, which opens the contact picker. The queued Enter then reaches
    ''' tbAmount_KeyDown, which clicks btnGoFind, and GoFind unticks the box again if no contact was
    ''' picked.
    ''' </summary>
    Private Sub CBSearchByContact_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBSearchByContact.CheckedChanged

        tbInvoiceToOrFrom.Clear()
        Try
            If CBSearchByContact.CheckState = CheckState.Checked Then
                tbInvoiceToOrFrom.Enabled = True

                Me.ActiveControl = tbInvoiceToOrFrom
                SendKeys.Send("{ENTER}")
            Else
                tbInvoiceToOrFrom.Enabled = False
            End If
        Catch ex As Exception
            m1.AddLogOnLine(ex.Message & " fmCBRef-858 Version:" & My.Application.Info.Version.ToString, "", m1.LogCode.CodeError)
        End Try

    End Sub

    ''' <summary>
    ''' The text is cleared on every change of state. tbReference_TextChanged ticks the box again
    ''' once anything is typed.
    ''' </summary>
    Private Sub CBSearhByRef_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBSearchByRef.CheckedChanged

        tbReference.Clear()

        If CBSearchByRef.CheckState = CheckState.Unchecked Then
            tbReference.Enabled = False
        Else
            tbReference.Enabled = True
            Me.ActiveControl = tbReference
        End If

    End Sub
    ''' <summary>
    ''' Unticking empties and disables the combo box, so the filter's cheque clause cannot apply.
    ''' Ticking enables it and moves focus to it. The card and direct debit handlers below follow
    ''' the same pattern.
    ''' </summary>
    Private Sub cbChequeNumber_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbChequeNumber.CheckedChanged

        If cbChequeNumber.CheckState = CheckState.Unchecked Then
            ComboBoxCheque.Text = ""
            ComboBoxCheque.Enabled = False
        Else
            ComboBoxCheque.Enabled = True
            Me.ActiveControl = ComboBoxCheque
        End If

    End Sub
    Private Sub cbCardNumber_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbCardNumber.CheckedChanged

        If cbCardNumber.CheckState = CheckState.Unchecked Then
            ComboBoxCard.Text = ""
            ComboBoxCard.Enabled = False
        Else
            ComboBoxCard.Enabled = True
            Me.ActiveControl = ComboBoxCard
        End If

    End Sub
    Private Sub cbDirectDebit_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbDirectDebit.CheckedChanged

        If cbDirectDebit.CheckState = CheckState.Unchecked Then
            ComboBoxDirectDebit.Text = ""
            ComboBoxDirectDebit.Enabled = False
        Else
            ComboBoxDirectDebit.Enabled = True
            Me.ActiveControl = ComboBoxDirectDebit
        End If

    End Sub
    ''' <summary>
    ''' Choosing from a list ticks its search box, as do the card and direct debit handlers that
    ''' follow.
    ''' </summary>
    Private Sub ComboBoxCheque_DropDownClosed(sender As Object, e As EventArgs) Handles ComboBoxCheque.DropDownClosed
        cbChequeNumber.CheckState = CheckState.Checked
    End Sub

    Private Sub ComboBoxCard_DropDownClosed(sender As Object, e As EventArgs) Handles ComboBoxCard.DropDownClosed
        cbCardNumber.CheckState = CheckState.Checked
    End Sub

    Private Sub ComboBoxDirectDebit_DropDownClosed(sender As Object, e As EventArgs) Handles ComboBoxDirectDebit.DropDownClosed
        cbDirectDebit.CheckState = CheckState.Checked
    End Sub

    Private Sub tbReference_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbReference.TextChanged
        If tbReference.Text <> "" Then
            CBSearchByRef.CheckState = CheckState.Checked
        End If
    End Sub

    ''' <summary>
    ''' Handles both pickers. Date.Compare returns 0 for equal dates, and Nothing converts to 0, so
    ''' the test holds only when From is exactly one year back and To is today. That default pair
    ''' runs a search. Any other date ticks the date search, which enables the pickers and moves
    ''' focus to From.
    ''' </summary>
    Private Sub DateTimePickerFrom_ValueChanged(sender As Object, e As EventArgs) Handles DateTimePickerFrom.ValueChanged, DateTimePickerTo.ValueChanged

        If Date.Compare(DateTimePickerFrom.Value.Date, DateAdd(DateInterval.Year, -1, Today.Date)) = Nothing And Date.Compare(DateTimePickerTo.Value.Date, Today.Date) = Nothing Then
            GoFind()
        Else
            CBSearchByDate.CheckState = CheckState.Checked
        End If
    End Sub

    ''' <summary>
    ''' Cancelling the popup stops the balloon from appearing; the tooltip text goes to the status
    ''' bar instead.
    ''' </summary>
    Private Sub ToolTip1_Popup(sender As Object, e As PopupEventArgs) Handles ToolTip1.Popup
        ToolStripStatusLabel1.Text = ToolTip1.GetToolTip(e.AssociatedControl)
        e.Cancel = True
    End Sub

    ''' <summary>
    ''' Reacts to clicks on two columns, found by index from the order set in DrawPaymentGrid.
    ''' Column 4 passes the invoice number to fm1.EditInvoice. Column 7 flips the row's Reconciled
    ''' flag and saves it. Header clicks, with a negative index, and rows without a numeric payment
    ''' number are ignored.
    ''' </summary>
    Private Sub dgCashBookSearch_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgCashBookSearch.CellClick
        Dim CBPRow As MTAv3DataSet.CashBookPaymentsRow = Nothing


        If e Is Nothing Then Exit Sub
        If e.RowIndex < 0 Then Exit Sub
        If e.ColumnIndex < 0 Then Exit Sub

        Dim PaymentNumber As Integer

        If IsNumeric(dgCashBookSearch.CurrentRow.Cells("PaymentNumber").Value.ToString) And dgCashBookSearch.CurrentRow.Cells("PaymentNumber").Value.ToString <> "" Then
            PaymentNumber = dgCashBookSearch.CurrentRow.Cells("PaymentNumber").Value
        Else
            Exit Sub
        End If
        If e.ColumnIndex = 4 Then
            ToolTip2.Show("Double click on the underlined invoice number to view the related Cashbook invoice.", dgCashBookSearch)
            If IsNumeric(dgCashBookSearch.CurrentRow.Cells(4).Value.ToString) And dgCashBookSearch.CurrentRow.Cells(4).Value.ToString <> "" Then
                ' The message treats a False result as a missing invoice and offers to remove the
                ' payments recorded against that invoice number.
                If fm1.EditInvoice(dgCashBookSearch.CurrentRow.Cells(4).Value) = False Then

                    Dim message As String = "The invoice for this payment no longer exists." _
                        & vbCrLf & vbCrLf _
                        & "Click OK to delete the payment (recommended action)."

                    Dim title As String = "A correction is needed."
                    If MessageBox.Show(message, title, MessageBoxButtons.OKCancel, MessageBoxIcon.Information) = DialogResult.Cancel Then
                        Exit Sub
                    Else
                        If m1.DeletePaymentsOnInvoice(dgCashBookSearch.CurrentRow.Cells(4).Value) Then
                            message = "A correction has been successfully applied."
                            title = "Success."
                            MessageBox.Show(message, title, MessageBoxButtons.OK, MessageBoxIcon.Information)
                            ' Unticking payment-number mode runs its handler's else branch, which
                            ' clears every search box and redraws the grid.
                            CBSearchByPaymentNumber.Checked = False
                        Else
                            m1.AddLogOnLine("Error on DeletePaymentsOnInvoice(). fmCashBookReference-1014 Version:" & My.Application.Info.Version.ToString, " Correction to payment on non-existant invoice failed.", m1.LogCode.CodeError)
                        End If
                    End If
                    Exit Sub
                End If
            End If
        Else
            ToolTip2.Hide(dgCashBookSearch)
        End If

        ' The row is found through the table's primary key lookup by payment number rather than
        ' through the grid row, so the change goes to the stored DataRow.
        If e.ColumnIndex = 7 Then

            dgCashBookSearch.EditMode = DataGridViewEditMode.EditOnEnter

            CBPRow = m1.ds.CashBookPayments.FindByPaymentNumber(PaymentNumber)
            If CBPRow Is Nothing Then
                Exit Sub
            End If

            ' The new value is the opposite of the cell's current value, so a cell showing False
            ' sets Reconciled to True.
            CBPRow.Reconciled = Not CBool(dgCashBookSearch.CurrentRow.Cells(7).Value)

            Try
                Dim SavePosition As Integer = m1.CBPaymentsSource.Position

                ' The pending edit is committed, then only this row is sent to the database. The
                ' redraw refills the table and rebinds the grid.
                m1.CBPaymentsSource.EndEdit()
                m1.CBPaymentsTableAdapter.Update(CBPRow)
                DrawPaymentGrid()
                ' Position is restored by index. When Reconciled or Unreconciled is ticked, the
                ' toggled row drops out of the list, so the same index lands on the next row.
                m1.CBPaymentsSource.Position = SavePosition
            Catch ex As Exception
                m1.AddLogOnLine(ex.Message & " fmcbr-1504 Version:" & My.Application.Info.Version.ToString, "", m1.LogCode.CodeError)
            End Try
        Else
            dgCashBookSearch.EditMode = DataGridViewEditMode.EditOnEnter
        End If
    End Sub

    ''' <summary>
    ''' Ticking one reconciliation box unticks the other and redraws. Unticking only changes the box
    ''' and leaves the grid as it is until the next search.
    ''' </summary>
    Private Sub cbUnreconciled_CheckedChanged(sender As Object, e As EventArgs) Handles cbUnreconciled.CheckedChanged
        If cbUnreconciled.CheckState = CheckState.Checked Then
            cbReconciled.CheckState = CheckState.Unchecked
            DrawPaymentGrid()
            Try
                dgCashBookSearch.FirstDisplayedScrollingRowIndex = 0
            Catch ex As Exception

            End Try
        End If
    End Sub

    Private Sub cbReconciled_CheckedChanged(sender As Object, e As EventArgs) Handles cbReconciled.CheckedChanged
        If cbReconciled.CheckState = CheckState.Checked Then
            cbUnreconciled.CheckState = CheckState.Unchecked
            DrawPaymentGrid()
        End If
    End Sub

    ''' <summary>
    ''' Unticking empties the amount box, which also removes the amount clause from the filter.
    ''' </summary>
    Private Sub CBSearchByAmountPaid_CheckedChanged(sender As Object, e As EventArgs) Handles CBSearchByAmountPaid.CheckedChanged
        If CBSearchByAmountPaid.CheckState = CheckState.Checked Then
            tbAmount.Enabled = True
            Me.ActiveControl = tbAmount

        Else
            tbAmount.Clear()
            tbAmount.Enabled = False

        End If
    End Sub

    ''' <summary>
    ''' The pickers are usable only while the date search is ticked. Unticking leaves their values
    ''' in place.
    ''' </summary>
    Private Sub CBSearchByDate_CheckedChanged(sender As Object, e As EventArgs) Handles CBSearchByDate.CheckedChanged
        If CBSearchByDate.CheckState = CheckState.Checked Then
            DateTimePickerFrom.Enabled = True
            DateTimePickerTo.Enabled = True

            Me.ActiveControl = DateTimePickerFrom
        Else
            DateTimePickerFrom.Enabled = False
            DateTimePickerTo.Enabled = False

        End If
    End Sub

    ''' <summary>
    ''' Ticking switches the form into a search by payment number alone. Every other box is
    ''' unticked, each running its own clearing handler, and every other control is disabled, the
    ''' radio buttons included. Unchecking both radio buttons raises radBtnOut_CheckedChanged, which
    ''' redraws with the direction set to Both. Unticking runs the full clear through btnClear.
    ''' </summary>
    Private Sub CBSearchByPaymentNumber_CheckedChanged(sender As Object, e As EventArgs) Handles CBSearchByPaymentNumber.CheckedChanged
        If CBSearchByPaymentNumber.CheckState = CheckState.Checked Then
            tbPaymentNumber.Enabled = True
            Me.ActiveControl = tbPaymentNumber

            CBSearchByContact.CheckState = CheckState.Unchecked
            CBSearchByAmountPaid.CheckState = CheckState.Unchecked
            CBSearchByDate.CheckState = CheckState.Unchecked
            cbSearchByPaymentMethod.CheckState = CheckState.Unchecked
            CBSearchByRef.CheckState = CheckState.Unchecked
            cbChequeNumber.CheckState = CheckState.Unchecked
            cbDirectDebit.CheckState = CheckState.Unchecked
            cbCardNumber.CheckState = CheckState.Unchecked
            cbReconciled.CheckState = CheckState.Unchecked
            cbUnreconciled.CheckState = CheckState.Unchecked
            cbShowBankTransfer.CheckState = CheckState.Unchecked
            cbInvoiceNo.CheckState = CheckState.Unchecked
            cbCash.CheckState = CheckState.Unchecked

            cbCardNumber.Enabled = False
            ComboBoxCard.Enabled = False
            cbChequeNumber.Enabled = False
            ComboBoxCheque.Enabled = False
            cbDirectDebit.Enabled = False
            ComboBoxDirectDebit.Enabled = False
            CBSearchByAmountPaid.Enabled = False
            tbAmount.Enabled = False
            CBSearchByContact.Enabled = False
            tbInvoiceToOrFrom.Enabled = False
            CBSearchByDate.Enabled = False
            DateTimePickerFrom.Enabled = False
            DateTimePickerTo.Enabled = False
            CBSearchByRef.Enabled = False
            tbReference.Enabled = False
            tbPaymentMethod.Enabled = False
            cbShowBankTransfer.Enabled = False
            cbInvoiceNo.Enabled = False
            tbInvoiceNo.Enabled = False
            cbReconciled.Enabled = False
            cbUnreconciled.Enabled = False
            cbCash.Enabled = False
            cbSearchByPaymentMethod.Enabled = False
            radbtnIN.Enabled = False
            radBtnOut.Enabled = False
            lblRecordCount.Text = ""
            lblTotal.Text = ""
            tbAmount.Clear()
            tbInvoiceToOrFrom.Clear()
            tbReference.Clear()
            tbPaymentNumber.Clear()
            tbInvoiceNo.Clear()
            tbPaymentMethod.Clear()
            ComboBoxCard.Text = ""
            ComboBoxCheque.Text = ""
            ComboBoxDirectDebit.Text = ""
            ' Resetting the pickers can tick the date search through their ValueChanged handler,
            ' so it is unticked again on the next line.
            DateTimePickerFrom.Value = (DateAdd(DateInterval.Year, -1, Today.Date))
            DateTimePickerTo.Value = Today.Date
            CBSearchByDate.CheckState = CheckState.Unchecked
            radbtnIN.Checked = False
            radBtnOut.Checked = False

            dgCashBookSearch.ClearSelection()
        Else
            tbPaymentNumber.Enabled = False
            tbPaymentNumber.Clear()
            radbtnIN.Enabled = True
            radBtnOut.Enabled = True

            ' Clearing re-enables the controls disabled above and sets the direction back to Paid
            ' Out.
            btnClear.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Ticking shows bank transfers at once. Unticking waits for the next search.
    ''' </summary>
    Private Sub cbShowBankTransfer_CheckedChanged(sender As Object, e As EventArgs) Handles cbShowBankTransfer.CheckedChanged
        If cbShowBankTransfer.CheckState = CheckState.Checked Then btnGoFind.PerformClick()
    End Sub

    Private Sub btnCancel_MouseEnter(sender As Object, e As EventArgs) Handles btnCancel.MouseEnter
        m1.EnterGreenButton(sender)
    End Sub

    Private Sub btnCancel_MouseLeave(sender As Object, e As EventArgs) Handles btnCancel.MouseLeave
        m1.LeaveGreenButton(sender)
    End Sub

    ''' <summary>
    ''' A value that IsNumeric accepts and that converts to zero is cleared before searching. If the
    ''' amount search is ticked, GoFind then asks for an amount and returns focus here.
    ''' </summary>
    Private Sub tbAmount_Leave(sender As Object, e As EventArgs) Handles tbAmount.Leave
        If tbAmount.Text = "" Then Exit Sub

        If IsNumeric(tbAmount.Text) And tbAmount.Text <> "" Then
            If CDec(tbAmount.Text) = 0 Then tbAmount.Clear()
        End If
        GoFind()

    End Sub

    Private Sub tbPaymentNumber_Enter(sender As Object, e As EventArgs) Handles tbPaymentNumber.Enter
        CBSearchByPaymentNumber.CheckState = CheckState.Checked
    End Sub

    ''' <summary>
    ''' Clears the selection and runs the search straight away when ticked.
    ''' </summary>
    Private Sub cbCash_CheckedChanged(sender As Object, e As EventArgs) Handles cbCash.CheckedChanged
        If cbCash.CheckState = CheckState.Checked Then
            dgCashBookSearch.ClearSelection()
            btnGoFind.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Shared by the payment number and invoice number boxes; each key passes through
    ''' m1.IsDigitOnlyChar.
    ''' </summary>
    Private Sub tbPaymentNumber_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tbPaymentNumber.KeyPress, tbInvoiceNo.KeyPress
        e.KeyChar = m1.IsDigitOnlyChar(e.KeyChar)
    End Sub

    ''' <summary>
    ''' Unticking clears the invoice number so the invoice clause no longer applies.
    ''' </summary>
    Private Sub cbInvoiceNo_CheckedChanged(sender As Object, e As EventArgs) Handles cbInvoiceNo.CheckedChanged
        If cbInvoiceNo.CheckState = CheckState.Checked Then
            tbInvoiceNo.Enabled = True
            Me.ActiveControl = tbInvoiceNo
        Else
            tbInvoiceNo.Enabled = False
            tbInvoiceNo.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Choosing an item sets the text and raises this event, so picking from the list runs the
    ''' search. The card and cheque handlers below do the same.
    ''' </summary>
    Private Sub ComboBoxDirectDebit_TextChanged(sender As Object, e As EventArgs) Handles ComboBoxDirectDebit.TextChanged
        Try
            If ComboBoxDirectDebit.Text <> "" Then btnGoFind.PerformClick()
        Catch ex As Exception

        End Try

    End Sub

    Private Sub ComboBoxCard_TextChanged(sender As Object, e As EventArgs) Handles ComboBoxCard.TextChanged
        If ComboBoxCard.Text <> "" Then btnGoFind.PerformClick()
    End Sub

    Private Sub ComboBoxCheque_TextChanged(sender As Object, e As EventArgs) Handles ComboBoxCheque.TextChanged
        If ComboBoxCheque.Text <> "" Then btnGoFind.PerformClick()
    End Sub

    ''' <summary>
    ''' Enter in any of these boxes runs the search. Suppressing the key stops it from being handled
    ''' further by the control.
    ''' </summary>
    Private Sub tbAmount_KeyDown(sender As Object, e As KeyEventArgs) Handles tbInvoiceToOrFrom.KeyDown _
        , DateTimePickerFrom.KeyDown, tbReference.KeyDown, DateTimePickerTo.KeyDown, tbPaymentNumber.KeyDown, tbInvoiceNo.KeyDown _
        , tbAmount.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnGoFind.PerformClick()
            e.SuppressKeyPress = True
        End If
    End Sub

    ''' <summary>
    ''' Builds a report from the rows that match FilterString and shows it in a modal viewer.
    ''' Matching rows are copied into CashBookPayments1, the whole data set is handed to the report,
    ''' and the grid's current sort is applied as the report's first sort field. The report file and
    ''' its folder depend on m1.mysettings.NIDealer.
    ''' </summary>
    Public Sub PrintCashReport()
        ' The crystal report is shown using the report file name rather than class name
        Dim Viewer As fmReport = New fmReport
        Dim MyReport As New ReportDocument
        Dim MyFieldDefinition As FieldDefinition

        Me.Cursor = Cursors.WaitCursor
        Viewer.Text = "Payments Report."
        If m1.mysettings.NIDealer Then
            m1.DownloadReportNI("Paymentsa.rpt")
            MyReport.FileName = "rassdk://" & My.Application.Info.DirectoryPath & "\ReportsNI\Paymentsa.rpt"
        Else
            m1.DownloadReportGB("Payments.rpt")
            MyReport.FileName = "rassdk://" & My.Application.Info.DirectoryPath & "\Reports\Payments.rpt"
        End If

        Viewer.CrystalReportViewer1.ReportSource = MyReport
        Viewer.CrystalReportViewer1.Zoom(2)

        Dim CBPRows() As DataRow = Nothing
        ' Uses the grid's last filter expression, so the report's rows match what DrawPaymentGrid
        ' showed.
        CBPRows = m1.ds.CashBookPayments.Select(FilterString)

        ' The print table is emptied first, so rows from an earlier print are not carried over.
        m1.ds.CashBookPayments1.Clear()
        Dim columnHeader As DataGridViewColumn
        Dim GridSortOrder As SortOrder
        With Viewer
            Me.UseWaitCursor = True

            For Each r As DataRow In CBPRows

                ' Copies fields by position 0 to 14, so the first fifteen columns of both tables
                ' must be in the same order.
                m1.ds.CashBookPayments1.Rows.Add(New Object() {r(0), _
                r(1), _
                r(2), _
                r(3), _
                r(4), _
                r(5), _
                r(6), _
                r(7), _
                r(8), _
                r(9), _
                r(10), _
                r(11), _
                r(12), _
                r(13), _
                r(14)})

                ' Scrolls the grid back to its first cell; this is repeated for each copied row.
                Me.dgCashBookSearch.FirstDisplayedCell = Me.dgCashBookSearch.Rows(0).Cells(0)


            Next
            Me.UseWaitCursor = False
        End With
        ' The data set goes to the report once CashBookPayments1 holds the rows to print.
        MyReport.SetDataSource(m1.ds)
        ' SortedColumn is Nothing when the grid is unsorted, and reading its Name then throws. The
        ' Catch below sets the field to Nothing in that case, and also when the report has no
        ' field of that name.
        columnHeader = dgCashBookSearch.SortedColumn
        GridSortOrder = dgCashBookSearch.SortOrder

        Try
            MyFieldDefinition = MyReport.Database.Tables(0).Fields.Item(columnHeader.Name)
        Catch ex As Exception
            MyFieldDefinition = Nothing

        End Try
        Try
            ' Errors from assigning the sort field are caught and ignored, and the report keeps
            ' its own sort.
            MyReport.DataDefinition.SortFields(0).Field = MyFieldDefinition
        Catch ex As Exception

        End Try
        ' Any order other than Ascending, None included, gives a descending report sort.
        If GridSortOrder = SortOrder.Ascending Then

            MyReport.DataDefinition.SortFields(0).SortDirection = CrystalDecisions.Shared.SortDirection.AscendingOrder
        Else
            MyReport.DataDefinition.SortFields(0).SortDirection = CrystalDecisions.Shared.SortDirection.DescendingOrder
        End If
        Viewer.Height = 864
        Viewer.Width = 1046
        Me.Cursor = Cursors.Default
        Viewer.ShowDialog()

        ' The report is closed and disposed only after the modal viewer has been closed.
        MyReport.Close()
        MyReport.Dispose()
        Me.Cursor = Cursors.Default


    End Sub
    ''' <summary>
    ''' Scroll bars are hidden while the report is built and restored as vertical only afterwards.
    ''' </summary>
    Private Sub btnPrintInvoice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintInvoice.Click
        dgCashBookSearch.ScrollBars = ScrollBars.None

        PrintCashReport()
        dgCashBookSearch.ScrollBars = ScrollBars.Vertical
    End Sub
    ''' <summary>
    ''' Refills the payments table and returns the InvoiceNumber, not the payment number, of the
    ''' first payment whose invoice number has no row in CBInvoices. It returns 0 when every payment
    ''' has an invoice or when an error is logged.
    ''' </summary>
    Private Function PaymentOrphanCheck() As Integer
        ' Missing delete on invoice.
        Dim OrphanPaymentNumber As Integer = 0
        Dim CBInvoice As MTAv3DataSet.CBInvoicesRow = Nothing
        Dim PaymentNumber As Integer

        Try
            m1.FillCashbookPaymentsTable(m1.ConnectionString)

            For Each CBPayment As MTAv3DataSet.CashBookPaymentsRow In m1.ds.CashBookPayments
                PaymentNumber = CBPayment.PaymentNumber
                CBInvoice = m1.ds.CBInvoices.FindByInvoiceNumber(CBPayment.InvoiceNumber)
                If CBInvoice Is Nothing Then
                    Return (CBPayment.InvoiceNumber)
                End If
            Next
        Catch ex As Exception
            m1.AddLogOnLine(ex.Message & " Error in automatic cb payment orphan fix. fmCashBookReferences-1393. Version:" & My.Application.Info.Version.ToString, ex.ToString, m1.LogCode.CodeError)
        Finally

        End Try
        Return 0
    End Function
    ''' <summary>
    ''' With Ctrl and Shift held on one of a fixed set of computer names, runs a maintenance pass
    ''' over payments whose invoice number matches no invoice. Otherwise it opens the invoice typed
    ''' in the invoice number box and redraws the grid.
    ''' </summary>
    Private Sub btnFetch_Click(sender As Object, e As EventArgs) Handles btnFetch.Click
        Dim CBInvoice As MTAv3DataSet.CBInvoicesRow = Nothing
        Dim PaymentNumber As Integer
        Dim OrphansFixed As Integer
        Dim CashBookAns As DialogResult
        If My.Computer.Name = "host-one.example" _
            Or My.Computer.Name = "host-two.example" _
            Or My.Computer.Name = "host-three.example" _
            Or My.Computer.Name = "host-four.example" _
            Or My.Computer.Name = "host-five.example" Then
            If My.Computer.Keyboard.CtrlKeyDown = True And My.Computer.Keyboard.ShiftKeyDown = True Then
                OrphansFixed = 0
                Me.Cursor = Cursors.WaitCursor
                Try
                    m1.FillCashbookPaymentsTable(m1.ConnectionString)
                    ' Cancel leaves through Exit Sub inside the Try, and the Finally block still
                    ' restores the cursor.
                    If MessageBox.Show("There are " & GetOrphanCount.ToString & " orphaned payments.", "FYI", MessageBoxButtons.OKCancel, MessageBoxIcon.Information) = DialogResult.Cancel Then Exit Sub

                    ' Yes switches to payment-number mode and stops at that payment. No counts it
                    ' and moves on to the next. Cancel ends the whole pass.
                    For Each CBPayment As MTAv3DataSet.CashBookPaymentsRow In m1.ds.CashBookPayments
                        PaymentNumber = CBPayment.PaymentNumber
                        CBInvoice = m1.ds.CBInvoices.FindByInvoiceNumber(CBPayment.InvoiceNumber)
                        If CBInvoice Is Nothing Then
                            CashBookAns = MessageBox.Show("Payment number " & CBPayment.PaymentNumber.ToString & " has no invoice." _
                                                          & vbCrLf & vbCrLf _
                                                          & "Fix now?", "CYRODOR maintenance utility", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Information)
                            If CashBookAns = DialogResult.Yes Then
                                Try
                                    CBSearchByPaymentNumber.Checked = True
                                Catch ex As Exception
                                    ' Errors whose message contains this text are ignored; any
                                    ' other error is logged.
                                    If InStr(ex.Message, "This row has been removed from a table and does not have any data") > 0 Then
                                        'Ignore, invoice correction error
                                    Else
                                        m1.AddLogOnLine(ex.Message & " Error on Cashbook payments Fetch button.  fmCashBookPreferences-1218 Version:" & My.Application.Info.Version.ToString, ex.ToString, m1.LogCode.CodeError)

                                    End If
                                End Try
                                Exit For
                            ElseIf CashBookAns = DialogResult.No Then
                                OrphansFixed += 1
                            ElseIf CashBookAns = DialogResult.Cancel Then
                                Exit Sub
                            End If
                        End If
                        If CashBookAns = DialogResult.Yes Then
                            tbPaymentNumber.Text = CBPayment.PaymentNumber.ToString
                        End If

                    Next

                    ' After a Yes, PaymentNumber still holds the number of the chosen payment. It
                    ' is put in the box and the handler runs again, and that second run repeats
                    ' the maintenance pass only if Ctrl and Shift are still held.
                    If CashBookAns = DialogResult.Yes Then
                        tbPaymentNumber.Text = PaymentNumber.ToString
                        btnFetch_Click(sender, e)
                        Exit Sub
                    End If
                    ' OrphansFixed counts the payments answered No, so this reports how many were
                    ' skipped.
                    If CashBookAns = DialogResult.No Then
                        MessageBox.Show(OrphansFixed.ToString & " orphaned payments found.", "Repair required.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                Catch ex As Exception
                    If InStr(ex.Message, "This row has been removed from a table and does not have any data") > 0 Then
                        'Ignore, invoice correction error
                    Else
                        m1.AddLogOnLine(ex.Message & " Error on cash payments Fetch button.  fmCashBookPreferences-1246 Version:" & My.Application.Info.Version.ToString, ex.ToString, m1.LogCode.CodeError)
                    End If
                Finally
                    Me.Cursor = Cursors.Default
                End Try
                Exit Sub
            End If
        End If

        If tbInvoiceNo.Text <> "" Then
            ' A numeric invoice number is passed to fm1.EditInvoice before the grid is redrawn.
            If IsNumeric(tbInvoiceNo.Text) Then fm1.EditInvoice(CInt(tbInvoiceNo.Text))
        End If

        DrawPaymentGrid()

        Try
            dgCashBookSearch.FirstDisplayedScrollingRowIndex = 0
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Counts payments in the table as currently loaded whose invoice number finds no row in
    ''' CBInvoices. It does not refill the table, so callers fill it first, as btnFetch_Click does.
    ''' </summary>
    Private Function GetOrphanCount() As Integer
        Dim CBInvoice As MTAv3DataSet.CBInvoicesRow = Nothing
        Dim OrphanCount As Integer

        For Each CBPayment As MTAv3DataSet.CashBookPaymentsRow In m1.ds.CashBookPayments
            CBInvoice = m1.ds.CBInvoices.FindByInvoiceNumber(CBPayment.InvoiceNumber)
            If CBInvoice Is Nothing Then
                OrphanCount += 1
            End If
        Next
        Return OrphanCount
    End Function

    ''' <summary>
    ''' Leaving the reference check box runs a search when a reference has been typed.
    ''' </summary>
    Private Sub CBSearchByRef_Leave(sender As Object, e As EventArgs) Handles CBSearchByRef.Leave
        If tbReference.Text <> "" Then
            GoFind()
        End If
    End Sub

    Private Sub tbPaymentMethod_KeyDown(sender As Object, e As KeyEventArgs) Handles tbPaymentMethod.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnGoFind.PerformClick()
            e.SuppressKeyPress = True
        End If
    End Sub

    ''' <summary>
    ''' Leaving a non-empty payment method box runs a search.
    ''' </summary>
    Private Sub tbPaymentMethod_Leave(sender As Object, e As EventArgs) Handles tbPaymentMethod.Leave
        If tbPaymentMethod.Text <> "" Then GoFind()
    End Sub

    ''' <summary>
    ''' The text is cleared on every change of state. Ticking enables the box and focuses it.
    ''' </summary>
    Private Sub cbSearchByPaymentMethod_CheckedChanged(sender As Object, e As EventArgs) Handles cbSearchByPaymentMethod.CheckedChanged
        tbPaymentMethod.Clear()

        If cbSearchByPaymentMethod.CheckState = CheckState.Unchecked Then
            tbPaymentMethod.Enabled = False
        Else
            tbPaymentMethod.Enabled = True
            Me.ActiveControl = tbPaymentMethod
        End If
    End Sub

    ''' <summary>
    ''' The hand cursor and cell tooltips appear only over column 4, the InvoiceNumber column,
    ''' including its header.
    ''' </summary>
    Private Sub dgCashBookSearch_CellMouseEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgCashBookSearch.CellMouseEnter
        If e.ColumnIndex = 4 Then
            Me.Cursor = Cursors.Hand
            dgCashBookSearch.ShowCellToolTips = True
        Else
            Me.Cursor = Cursors.Default

            dgCashBookSearch.ShowCellToolTips = False
        End If
    End Sub

    Private Sub ToolTip2_Popup(ByVal sender As Object, ByVal e As PopupEventArgs) Handles ToolTip2.Popup
        ' The status bar text is taken from ToolTip1 for the same control, and the popup is not
        ' cancelled, so ToolTip2's balloon still appears.
        ToolStripStatusLabel1.Text = ToolTip1.GetToolTip(e.AssociatedControl)
    End Sub
End Class
