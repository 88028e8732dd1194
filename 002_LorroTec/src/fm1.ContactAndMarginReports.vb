' Handlers on the main form produce the contact, margin, sales and stock views. Most of them open
' a Crystal Reports document in a modal fmReport viewer: they choose the report file from the
' NIDealer setting, bind ds, set the report parameters, show the viewer and then dispose the
' report. The in-stock margins handler instead builds the columns of an fmStockMargins grid. The
' radio buttons act as one-shot triggers: most paths set Checked back to False, which fires the
' handler again, and the opening guard then ignores that call. The sales and stock handlers share
' the CheckCBPasswordIsSet gate, and the sales report narrows the SISource and PISource filters
' and restores them afterwards.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class fm1
    Inherits System.Windows.Forms.Form

#Region "Declarations"
#End Region

    ''' <summary>
    ''' Opens the contacts report only when the button becomes checked. Both the success path and
    ''' Finally uncheck the button, and that re-entry is ignored because the guard below sees
    ''' Checked as False.
    ''' </summary>
    Private Sub radbtnContacts_CheckedChanged_1(sender As Object, e As EventArgs) Handles radbtnContacts.CheckedChanged
        Try
            If radbtnContacts.Checked Then
                Cursor = Cursors.WaitCursor
                ' fmR and rpt are created before the inner Try, so a failure here goes to the
                ' outer handler rather than the inner one.
                Dim fmR As New fmReport
                Dim rpt As New ReportDocument
                Dim searchPhrase As String = tbSearchContacts.Text
                Try
                    Me.Cursor = Cursors.WaitCursor
                    With fmR
                        ' The NI variant is fetched with DownloadReportNI before its path is
                        ' assigned. The GB file is used from the local Reports folder with no
                        ' download step.
                        If mysettings.NIDealer = True Then
                            DownloadReportNI("Contactsa.rpt")
                            rpt.FileName = "rassdk://" & My.Application.Info.DirectoryPath & "\ReportsNI\Contactsa.rpt"
                        Else
                            rpt.FileName = "rassdk://" & My.Application.Info.DirectoryPath & "\Reports\Contacts.rpt"
                        End If
                        rpt.SetDataSource(ds)
                        ' This count is the unfiltered row count of ds.Contacts, written as plain
                        ' digits (1234 becomes "1234"). The print handler below counts grid rows
                        ' instead.
                        rpt.SetParameterValue("ContactCount", ds.Contacts.Rows.Count.ToString)
                        rpt.SetParameterValue("searchPhrase", searchPhrase)
                        .CrystalReportViewer1.ReportSource = rpt
                        .CrystalReportViewer1.Zoom(2)
                        .Text = "Contacts List."

                        .Height = 745
                        .Width = 938

                        ' ShowDialog blocks until the viewer closes, so rpt is disposed only after
                        ' the user has finished with the report.
                        .ShowDialog()
                        rpt.Dispose()
                    End With 'fmR  
                    radbtnContacts.Checked = False
                Catch ex As Exception
                    ' The exception text is matched to pick out a missing Crystal engine assembly,
                    ' which has its own notice. Other errors are shown and then logged with a tag
                    ' that identifies this handler.
                    If InStr(ex.Message, "Could not load file or assembly 'CrystalDecisions.CrystalReports.Engine") > 0 Then
                        m1.NotifyCrystalReportsNotInstalled(ex.Message, "")
                    Else
                        MessageBox.Show(ex.Message, "Error fm1-6012", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        m1.AddLogOnLine(ex.Message & " fm1-7123 " & "Version:" & My.Application.Info.Version.ToString, ex.ToString, m1.LogCode.CodeError, 0)
                    End If
                Finally
                    radbtnContacts.Checked = False
                    Me.Cursor = Cursors.Default
                End Try
            End If
        Catch ex As Exception
            ' The outer handler catches anything thrown outside the inner Try. It uses the same
            ' split as the inner one but with different tags, so the log shows which block failed.
            If InStr(ex.Message, "Could not load file or assembly 'CrystalDecisions.CrystalReports.Engine") > 0 Then
                m1.NotifyCrystalReportsNotInstalled(ex.Message, "")
            Else
                MessageBox.Show(ex.Message, "Error fm1-6727", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                m1.AddLogOnLine(ex.Message & " fm1-7135 " & "Version:" & My.Application.Info.Version.ToString, ex.ToString, m1.LogCode.CodeError, 0)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' This handler is shared by the button and two menu items, and it prints the contacts in the
    ''' grid's current order. When no column is sorted, the line above sorts by the first displayed
    ''' column in ascending order, so SortedColumn is never Nothing in the sorting block.
    ''' </summary>
    Private Sub btnViewPrintContactList_Click(sender As Object, e As EventArgs) Handles btnViewPrintContactList.Click, PrintListToolStripMenuItem1.Click, PrintListToolStripMenuItem.Click
        'REQ
        Me.Cursor = Cursors.WaitCursor
        'Printing the contacts datagrid not just the table.
        If dgContacts.SortedColumn Is Nothing Then dgContacts.Sort(dgContacts.Columns.GetFirstColumn(DataGridViewElementStates.Displayed), System.ComponentModel.ListSortDirection.Ascending)
        Try

            Dim fmR As New fmReport
            Dim rpt As New ReportDocument
            fmR.Cursor = Cursors.WaitCursor
            Try
                With fmR
                    If mysettings.NIDealer = True Then
                        DownloadReportNI("contacts804a.rpt")
                        rpt.FileName = My.Application.Info.DirectoryPath & "/ReportsNI/contacts804a.rpt"
                    Else
                        rpt.FileName = My.Application.Info.DirectoryPath & "/reports/contacts804.rpt"
                    End If
                    rpt.SetDataSource(ds)
                    ' The grid row count is formatted with no decimals and with digit grouping, so
                    ' 1234 rows become "1,234" under a comma-grouping culture.
                    rpt.SetParameterValue("ContactCount", FormatNumber(dgContacts.Rows.Count, 0, TriState.True, TriState.False, TriState.True))
                    rpt.SetParameterValue("searchPhrase", tbSearchContacts.Text)
                    .CrystalReportViewer1.ReportSource = rpt
                    .CrystalReportViewer1.Zoom(2)
                    .Text = "Contacts List"

                    'Sorting
                    Try
                        ' The grid column's Name must match a field name in the report's first
                        ' table, or Fields(...) throws. The report must also already define at
                        ' least one sort field, because SortFields(0) is replaced rather than
                        ' added.
                        Dim myField As FieldDefinition = rpt.Database.Tables(0).Fields(dgContacts.SortedColumn.Name)
                        rpt.SetParameterValue("SortName", dgContacts.SortedColumn.Name)
                        rpt.DataDefinition.SortFields(0).Field = myField
                        ' Because a sort is forced above, SortOrder is normally Ascending or
                        ' Descending. The last branch covers SortOrder.None. The SortOrder
                        ' parameter receives the enum name as text, such as "AscendingOrder".
                        If dgContacts.SortOrder = SortOrder.Ascending Then
                            rpt.DataDefinition.SortFields(0).SortDirection = SortDirection.AscendingOrder
                            rpt.SetParameterValue("SortOrder", SortDirection.AscendingOrder.ToString)
                        ElseIf dgContacts.SortOrder = SortOrder.Descending Then
                            rpt.DataDefinition.SortFields(0).SortDirection = SortDirection.DescendingOrder
                            rpt.SetParameterValue("SortOrder", SortDirection.DescendingOrder.ToString)
                        Else
                            rpt.DataDefinition.SortFields(0).SortDirection = SortDirection.NoSortOrder
                            rpt.SetParameterValue("SortOrder", SortDirection.NoSortOrder.ToString)
                        End If
                    Catch ex As Exception
                        MessageBox.Show("The column and sort order need to be selected." & vbNewLine & vbNewLine & _
                                        "The column to sort and the order can be selected by clicking on the column header on the contacts table.", _
                                        "Column and sort order need to be selected.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        ' Returning from inside the Try still runs the Finally below, which resets
                        ' both cursors and disposes rpt.
                        Return
                    End Try
                    .Width = 938
                    .Height = 745
                    ' The main form's cursor is restored before the modal viewer opens, so it does
                    ' not stay as a wait cursor while the report is open.
                    Me.Cursor = Cursors.Default
                    .ShowDialog()
                    rpt.Dispose()
                End With 'fmR  

            Catch ex As Exception
                If InStr(ex.Message, "Could not load file or assembly 'CrystalDecisions.CrystalReports.Engine") > 0 Then
                    m1.NotifyCrystalReportsNotInstalled(ex.Message, "")
                Else
                    m1.AddLogOnLine(ex.Message & "Print report failed. fmContacts-614. " & "Version:" & My.Application.Info.Version.ToString, ex.ToString, m1.LogCode.CodeError, 0)
                End If
            Finally
                fmR.Cursor = Cursors.Default
                ' Finally disposes rpt on every path, including the early return and any
                ' exception.
                rpt.Dispose()
                Me.Cursor = Cursors.Default
            End Try
        Catch ex As Exception
            ' This catches failures outside the inner Try, such as constructing fmR or rpt. Unlike
            ' the radio-button handler, it only logs non-Crystal errors and shows no message box.
            If InStr(ex.Message, "Could not load file or assembly 'CrystalDecisions.CrystalReports.Engine") > 0 Then
                m1.NotifyCrystalReportsNotInstalled(ex.Message, "")
            Else
                m1.AddLogOnLine(ex.Message & " Error printing contacts list. m1-2870 " & "Version:" & My.Application.Info.Version.ToString, ex.ToString, m1.LogCode.CodeError, 0)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Any change of the header button colour to something other than Teal clears the contacts
    ''' search text. A change to Teal leaves the search text untouched.
    ''' </summary>
    Private Sub btnHeaderContacts_BackColorChanged(sender As Object, e As EventArgs) Handles btnHeaderContacts.BackColorChanged
        If btnHeaderContacts.BackColor <> Color.Teal Then tbSearchContacts.Clear()

    End Sub

    ''' <summary>
    ''' Defines the nine columns of the fmStockMargins grid and shows that form modally. No rows are
    ''' added in this method. Unchecking the button re-enters the handler, and the first guard then
    ''' stops it.
    ''' </summary>
    Private Sub radbtnInStockMargins_CheckedChanged(sender As Object, e As EventArgs) Handles radbtnInStockMargins.CheckedChanged
        'REQ
        If radbtnInStockMargins.Checked = False Then Exit Sub

        ' When PISource is empty, a message is shown and the button is reset. Nothing else runs in
        ' that case.
        If PISource.Count = 0 Then
            MessageBox.Show("There are currently no items in stock.", "No margins to display", MessageBoxButtons.OK, MessageBoxIcon.Information)
            radbtnInStockMargins.Checked = False
            Exit Sub
        End If
        ' When CheckCBPasswordIsSet returns True, the margins are not shown and the button is
        ' reset.
        If CheckCBPasswordIsSet() Then
            radbtnInStockMargins.Checked = False
            Exit Sub
        End If
        'Mar-2013
        Dim filter As String = PISource.Filter
        'This is because we have a filter string on by stock and do not currently have a clear filter button on the form so any in stock will actual be reflecting any filter string that the user has selected not just the showing of the in stock items (records)
        Dim fmIstk As New fmStockMargins
        ' These five styles are shared across columns. MoneyStyle alone serves all five money
        ' columns (indexes 4 to 8), so a change to it affects every one of them.
        Dim MoneyStyle As New DataGridViewCellStyle
        Dim PurchasePriceStyle As New DataGridViewCellStyle
        Dim StockNoStyle As New DataGridViewCellStyle
        Dim SuppliersStyle As New DataGridViewCellStyle

        Dim MMStyle As New DataGridViewCellStyle
        ' This underlined 11-pixel font is applied only to the stock number column, through
        ' StockNoStyle.
        Dim undline As New Font("Microsoft Sans Serif", 11, FontStyle.Underline, GraphicsUnit.Pixel)
        With StockNoStyle
            .Alignment = DataGridViewContentAlignment.MiddleCenter
            .BackColor = SystemColors.ButtonFace

            .SelectionBackColor = Color.GreenYellow
            .SelectionForeColor = Color.Blue
            .ForeColor = Color.Blue
            .Format = "#0" 'points to the number without a thousand separator
            .Font = undline
        End With

        With MMStyle
            .Alignment = DataGridViewContentAlignment.MiddleLeft
            .BackColor = SystemColors.ButtonFace
            .SelectionBackColor = SystemColors.ButtonFace
        End With
        With SuppliersStyle
            .BackColor = SystemColors.ButtonFace
            .SelectionBackColor = SystemColors.ButtonFace

            .Alignment = DataGridViewContentAlignment.MiddleCenter
        End With
        ' BackColor is assigned twice, and the later value, ButtonFace, is the one that stays.
        ' "C2" is currency with two decimals in the current culture, so 1234.5 shows as 1,234.50
        ' with the local currency symbol.
        With MoneyStyle
            .BackColor = SystemColors.Info
            .SelectionBackColor = SystemColors.ButtonFace
            .Alignment = DataGridViewContentAlignment.MiddleRight
            .ForeColor = SystemColors.WindowText
            .BackColor = SystemColors.ButtonFace
            .Format = "C2"
        End With
        With PurchasePriceStyle
            .BackColor = SystemColors.ButtonFace
            .SelectionBackColor = SystemColors.ButtonFace
            ' "d" is the culture's short date pattern. This style is applied to the Purchase Date
            ' column.
            .Format = "d"
            .Alignment = DataGridViewContentAlignment.MiddleCenter
        End With
        'Display the margins of the in stock items
        With fmIstk.dgMargins 'name of the datagridview
            ' Clearing the grid first makes the indexes 0 to 8 used below line up with the order
            ' of the Add calls. Inserting a column anywhere would shift every later index.
            .Columns.Clear()
            .Columns.Add("StockNumber", "Stock No.")
            .Columns(0).DefaultCellStyle = StockNoStyle
            .Columns(0).HeaderCell.Style.WrapMode = DataGridViewTriState.False
            .Columns(0).AutoSizeMode = DataGridViewAutoSizeColumnMode.ColumnHeader
            .Columns(0).HeaderText = "Stock No."

            .Columns.Add("PurchaseDate", "Purchase Date")
            .Columns(1).DefaultCellStyle = PurchasePriceStyle
            .Columns(1).HeaderCell.Style.WrapMode = DataGridViewTriState.False
            .Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.ColumnHeader
            .Columns(1).HeaderText = "Purchase Date"

            .Columns.Add("Reg", "Purchaser")
            .Columns(2).DefaultCellStyle = SuppliersStyle
            .Columns(2).HeaderCell.Style.WrapMode = DataGridViewTriState.False
            .Columns(2).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            .Columns(2).HeaderText = "Purchaser"

            .Columns.Add("MakeAndModel", "Make and Model")
            .Columns(3).DefaultCellStyle = MMStyle
            .Columns(3).HeaderCell.Style.WrapMode = DataGridViewTriState.False
            ' Make and Model takes whatever width is left over. The other columns size to their
            ' header or to the displayed cells.
            .Columns(3).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            .Columns(3).HeaderText = "Make and Model"

            .Columns.Add("SIV", "SIV")
            .Columns(4).DefaultCellStyle = MoneyStyle
            .Columns(4).HeaderCell.Style.WrapMode = DataGridViewTriState.False
            .Columns(4).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            .Columns(4).HeaderText = "SIV"

            .Columns.Add("TradePrice", "Trade Price")
            .Columns(5).DefaultCellStyle = MoneyStyle
            .Columns(5).HeaderCell.Style.WrapMode = DataGridViewTriState.False
            .Columns(5).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            .Columns(5).HeaderText = "Trade Price"

            .Columns.Add("TradeMargin", "Trade Margin")
            .Columns(6).DefaultCellStyle = MoneyStyle
            .Columns(6).HeaderCell.Style.WrapMode = DataGridViewTriState.False
            .Columns(6).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            .Columns(6).HeaderText = "Trade Margin"

            .Columns.Add("RetailPrice", "Retail Price")
            .Columns(7).DefaultCellStyle = MoneyStyle
            .Columns(7).HeaderCell.Style.WrapMode = DataGridViewTriState.False
            .Columns(7).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            .Columns(7).HeaderText = "Reetail Price"

            .Columns.Add("RetailMargin", "Retail Margin")
            .Columns(8).DefaultCellStyle = MoneyStyle
            .Columns(8).HeaderCell.Style.WrapMode = DataGridViewTriState.False
            .Columns(8).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            .Columns(8).HeaderText = "Retail Margin"
        End With

        StatusStrip1.Items(0).ForeColor = SystemColors.ControlText
        StatusStrip1.Items(0).Text = "View in stock margins."

        ' The flag is set before ShowDialog, so it is already in place when the dialog opens.
        fmIstk.InStockMargin = True
        Try
            ' An exception from the dialog is only logged. Execution then continues, so the button
            ' reset and the filter restore below still run.
            fmIstk.ShowDialog()
        Catch ex As Exception
            m1.AddLogOnLine(ex.Message & " Error printing Ex-Stock Margins report.  fm1-13627 " & "Version:" & My.Application.Info.Version.ToString, ex.ToString, m1.LogCode.CodeError, 0)
        End Try
        radbtnInStockMargins.Checked = False
        ' This puts back the PISource filter saved before the dialog opened, undoing any change to
        ' it made while the margins were shown.
        PISource.Filter = filter
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub dgContacts_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgContacts.CellDoubleClick
        ' Nothing is passed for both sender and e, so btnEditContact_Click must not rely on either
        ' argument.
        btnEditContact_Click(Nothing, Nothing)
    End Sub

    Private Sub btnViewPrintContactList_MouseEnter(sender As Object, e As EventArgs) Handles btnViewPrintContactList.MouseEnter
        EnterButton(sender)
    End Sub

    Private Sub btnViewPrintContactList_MouseLeave(sender As Object, e As EventArgs) Handles btnViewPrintContactList.MouseLeave
        LeaveButton(sender)
    End Sub
    Private Sub ViewSearchCashBookPaymentsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ViewSearchCashBookPaymentsToolStripMenuItem.Click
        ' The current header button is passed through, so the cash book search works on whichever
        ' section header is active.
        Dim btn As Button = GetCurrentHeaderButton()
        SeachForCashBookPaymentReferences(btn)
    End Sub
    Private Sub SeachForContactDetailsToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles SeachForContactDetailsToolStripMenuItem1.Click
        MessageBox.Show("To search for a contact in this list, enter the test to search for in the search box below", "Search as  you type (case sensitive)", MessageBoxButtons.OK)
        ' After the prompt, focus moves to the search box so the user can start typing straight
        ' away.
        Me.ActiveControl = tbSearchContacts
    End Sub

    ''' <summary>
    ''' When no cash book password is stored (null or empty), this goes straight to
    ''' ChangeCBPassword. Otherwise it shows fmEditCBpassword at 313 by 227 to confirm the current
    ''' password: OK continues to ChangeCBPassword, while Cancel or any other result leaves the
    ''' passwords unchanged.
    ''' </summary>
    Sub ConfirmCBPassword()
        Dim fmeCBpwd As fmEditCBpassword
        Dim fmeCBpwdSize As Size
        'Get the current security setting. This details any password for the programme to use.
        'If there is a password then this must be entered to access the Cashbook features
        'else the pass word will be created.
        If mysettings.IsCBPasswordNull = True OrElse (mysettings.CBPassword = "") Then
            DialogResult = Windows.Forms.DialogResult.OK
            ChangeCBPassword()

        Else
            fmeCBpwd = New fmEditCBpassword
            fmeCBpwdSize.Width = 313
            fmeCBpwdSize.Height = 227
            With fmeCBpwd
                .Text = "Enter the current cash book password."
                .Label1.Text = "It is necessary to confirm the existing password before it can be changed."
            End With
            fmeCBpwd.Size = fmeCBpwdSize
            ' ShowDialog blocks here. Only an OK result leads on to changing the password.
            Select Case fmeCBpwd.ShowDialog
                Case Windows.Forms.DialogResult.OK
                    'go on and update the new one.
                    ChangeCBPassword()
                    Exit Sub
                Case Windows.Forms.DialogResult.Cancel
                    'Do nothing leave the passwords as They Were
                    Exit Sub
            End Select
        End If

    End Sub
    Private Sub tsmiCashbookPassword_Click(sender As Object, e As EventArgs) Handles tsmiCashbookPassword.Click
        ConfirmCBPassword()

    End Sub

    ''' <summary>
    ''' Shows the vehicle sales report for a chosen period. Before the date dialog it checks that
    ''' SISource has records and that CheckCBPasswordIsSet returns False. The period is applied as
    ''' temporary filters on SISource and PISource.
    ''' </summary>
    Private Sub radbtnVehicleSales_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles radbtnVehicleSales.CheckedChanged
        'REQ Print vehicle Sales
        If radbtnVehicleSales.Checked = False Then Exit Sub
        If SISource.Count = 0 Then
            MessageBox.Show("There are currently no ex-stock vehicle records.", "No margins to display", MessageBoxButtons.OK, MessageBoxIcon.Information)
            radbtnVehicleSales.Checked = False
            Exit Sub
        End If

        If CheckCBPasswordIsSet() Then
            radbtnVehicleSales.Checked = False
            Exit Sub
        End If
        Dim frmDR As New fmSelectDateRange
        frmDR.Text = "Select period for vehicle sales to view."
        frmDR.dtTo.Value = Today.Date
        ' The default range is the twelve months up to today: dtTo is today, and dtFrom is the
        ' same day twelve months earlier.
        frmDR.dtFrom.Value = DateAdd(DateInterval.Month, -12, frmDR.dtTo.Value)

        ' The Case Is <> OK branch is listed first, so Cancel or any other result exits. Only an
        ' OK result goes on to set the dates.
        Select Case frmDR.ShowDialog
            Case Is <> Windows.Forms.DialogResult.OK
                Cursor = Cursors.Default
                radbtnVehicleSales.Checked = False

                Exit Sub
            Case Windows.Forms.DialogResult.OK
                'set the dates here
                'INTERNATIONAL DATE PROBLEMS
                StartDate = frmDR.dtFrom.Value.Date
                EndDate = frmDR.dtTo.Value.Date
                'this uses the regional format settings
                Dim DayNum As Integer = Microsoft.VisualBasic.DateAndTime.Day(frmDR.dtFrom.Value)
                Dim MonthNum As Integer = Microsoft.VisualBasic.DateAndTime.Month(frmDR.dtFrom.Value)
                Dim YearNum As Integer = Microsoft.VisualBasic.DateAndTime.Year(frmDR.dtFrom.Value)

                StartDateString = "#" + MonthNum.ToString + "/" + DayNum.ToString + "/" + YearNum.ToString + "#"

                DayNum = Microsoft.VisualBasic.DateAndTime.Day(frmDR.dtTo.Value)
                MonthNum = Microsoft.VisualBasic.DateAndTime.Month(frmDR.dtTo.Value)
                YearNum = Microsoft.VisualBasic.DateAndTime.Year(frmDR.dtTo.Value)

                EndDateString = "#" + MonthNum.ToString + "/" + DayNum.ToString + "/" + YearNum.ToString + "#"

        End Select

        ' Both filters are saved here and restored in the Finally below, so the grids return to
        ' their earlier filtering even if the report fails.
        Dim keepSIVFilter As String = SISource.Filter
        Dim keepPIVFilter As String = PISource.Filter
        ' The bounds are inclusive at both ends. SISource is filtered by sale date and PISource by
        ' purchase date over the same period.
        SISource.Filter = "DateOfSale >= " & StartDateString & " and DateOfSale <= " & EndDateString
        PISource.Filter = "DateOfPurchase >= " & StartDateString & " and DateOfPurchase <= " & EndDateString
        Cursor = Cursors.WaitCursor
        Dim fmR As New fmReport
        Dim rpt As New ReportDocument
        Try
            Me.Cursor = Cursors.WaitCursor
            With fmR
                If mysettings.NIDealer = True Then
                    DownloadReportNI("VehicleSalesa.rpt")
                    rpt.FileName = "rassdk://" & My.Application.Info.DirectoryPath & "\ReportsNI\VehicleSalesa.rpt"
                Else
                    ' Unlike the other reports, the GB variant is also downloaded before its path
                    ' is set.
                    DownloadReportGB("VehicleSales.rpt")
                    rpt.FileName = "rassdk://" & My.Application.Info.DirectoryPath & "\Reports\VehicleSales.rpt"
                End If
                rpt.SetDataSource(ds)
                ' The report receives the date-only values from the picker, not the string
                ' literals used in the filters.
                rpt.SetParameterValue("FromDate", frmDR.dtFrom.Value.Date)
                rpt.SetParameterValue("ToDate", frmDR.dtTo.Value.Date)
                .CrystalReportViewer1.ReportSource = rpt
                .CrystalReportViewer1.Zoom(2)
                .Text = "Vehicle Sales Report"
                .Height = 745
                .Width = 938
                .ShowDialog()
                Cursor = Cursors.Default
                rpt.Dispose()
            End With 'fmR
            radbtnVehicleSales.Checked = False

        Catch ex As Exception
            If InStr(ex.Message, "Could not load file or assembly 'CrystalDecisions.CrystalReports.Engine") > 0 Then
                m1.NotifyCrystalReportsNotInstalled(ex.Message, "")
            Else
                ' Only a missing Crystal assembly or a "Load report failed." message gets user
                ' feedback here.
                If InStr(ex.Message, "Load report failed.") > 0 Then MessageBox.Show("A file has been repaired automatically.  Please try the report again.", "Temporary error.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Finally
            ' Finally runs on every path, restoring both filters, the cursor and the radio button.
            rpt.Dispose()
            SISource.Filter = keepSIVFilter
            PISource.Filter = keepPIVFilter
            Me.Cursor = Cursors.Default
            radbtnVehicleSales.Checked = False

        End Try
    End Sub

    Private Sub EditTheSelectedCategoryToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditTheSelectedCategoryToolStripMenuItem1.Click
        ' PerformClick raises the edit button's Click, so this menu item follows the same path as
        ' pressing the button.
        btnEditContact.PerformClick()
    End Sub

    ''' <summary>
    ''' Clamps the timeout setting into the range 1 to 60: a null value, 0, a negative value or
    ''' anything above 60 becomes 60. For example, 90 becomes 60 and 45 is kept. EndEdit commits
    ''' pending edits on SettingsSource before the table adapter writes mysettings back.
    ''' </summary>
    Public Sub RestrictTimeoutRange()
        Try
            If mysettings.IsTimeOutSettingNull Then mysettings.TimeOutSetting = 60
            If mysettings.TimeOutSetting > 60 Or mysettings.TimeOutSetting <= 0 Then
                mysettings.TimeOutSetting = 60
            End If
            SettingsSource.EndEdit()
            SettingsTableAdapter.Update(mysettings)
        Catch ex As Exception
            AddLogOnLine(ex.Message & "Restriction on timeout range error. fm1-14077. " & "Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try

    End Sub
    ''' <summary>
    ''' The guard runs this only when the button is checked and is also the active control, so a
    ''' programmatic check while focus is elsewhere does nothing. The date range, the options dialog
    ''' and the report parameters all come together before the viewer opens.
    ''' </summary>
    Private Sub radbtnListStock_CheckedChanged(sender As Object, e As EventArgs) Handles radbtnListStock.CheckedChanged
        'REQ
        If Not (radbtnListStock.Checked And Me.ActiveControl Is radbtnListStock) Then Exit Sub
        If CheckCBPasswordIsSet() Then
            Cursor = Cursors.Default
            Exit Sub
        End If

        Dim frmDR As New fmSelectDateRange
        frmDR.Text = "Select period for vehicle purchases to view."
        frmDR.dtTo.Value = Today.Date
        frmDR.dtFrom.Value = DateAdd(DateInterval.Month, -12, frmDR.dtTo.Value)

        Select Case frmDR.ShowDialog
            Case Is <> Windows.Forms.DialogResult.OK
                Cursor = Cursors.Default
                radbtnListStock.Checked = False


                Exit Sub
            ' The OK branch is empty, so execution simply continues to the report code below.
            Case Windows.Forms.DialogResult.OK
        End Select

        Try
            If radbtnListStock.Checked Then
                Cursor = Cursors.WaitCursor
                ' The CB gate is checked a second time after the date dialog. This early exit is
                ' in the outer Try, which has no Finally.
                If CheckCBPasswordIsSet() Then
                    radbtnRetailStockList.Checked = False
                    Exit Sub
                End If
                Try
                    Dim fmR As New fmReport
                    Dim rpt As New ReportDocument
                    If mysettings.NIDealer = True Then
                        DownloadReportNI("StockSupplierLista.rpt")
                        rpt.FileName = My.Application.Info.DirectoryPath & "\ReportsNI\StockSupplierLista.rpt"
                    Else
                        rpt.FileName = My.Application.Info.DirectoryPath & "\Reports\StockSupplierList.rpt"
                    End If
                    rpt.SetDataSource(ds)
                    rpt.SetParameterValue("FromDate", frmDR.dtFrom.Value.Date)
                    rpt.SetParameterValue("ToDate", frmDR.dtTo.Value.Date)

                    ' The options dialog opens only after the report file is loaded and the dates
                    ' are set. Cancelling it therefore discards work already done on rpt.
                    Dim fmsO As New fmListSupplierOptions  'Allows the user to choose with or without part exchanges and current stock only.


                    If fmsO.ShowDialog = Windows.Forms.DialogResult.Cancel Then
                        radbtnListStock.Checked = False
                        Me.Cursor = Cursors.Default
                        ' Exiting inside the Try still runs the Finally, which resets the cursor
                        ' and the button again.
                        Exit Sub
                    End If
                    ' The two check boxes map directly to the report's Boolean parameters
                    ' IncludePXs and OnlyShowCurrentStock.
                    If fmsO.cbPartEx.Checked = True Then
                        rpt.SetParameterValue("IncludePXs", True)
                    Else
                        rpt.SetParameterValue("IncludePXs", False)
                    End If
                    If fmsO.cbShowInStock.Checked = True Then
                        rpt.SetParameterValue("OnlyShowCurrentStock", True)
                    Else
                        rpt.SetParameterValue("OnlyShowCurrentStock", False)
                    End If


                    With fmR
                        .CrystalReportViewer1.ReportSource = rpt
                        .Text = "List of Stock Suppliers"

                        .Width = 938
                        .Height = 745
                        .ShowDialog()
                        rpt.Dispose()
                    End With 'fmR  
                    ' frmDR is closed only after the viewer has been dismissed, once its date
                    ' values are no longer needed.
                    frmDR.Close()
                Catch ex As Exception
                    ' A load failure gets an explanatory message. Any other error is logged with
                    ' the fm1-9128 tag and not shown to the user.
                    If InStr(ex.Message, "Load report failed") > 0 Then
                        MessageBox.Show("The report failed to load and a replacement downloaded from the MTA server." & vbNewLine & vbNewLine & _
                                                "Please close MTA and then try again to print this report.  Sorry for your inconvenience.", "Automatic repair attempted.", _
                                                MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else
                        AddLogOnLine(ex.Message & "Print report failed. fm1-9128. " & "Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
                    End If
                Finally
                    Cursor = Cursors.Default
                    radbtnListStock.Checked = False
                End Try
            End If
        Catch ex As Exception
            ' Errors thrown outside the inner Try come here and are shown and logged with the
            ' fm1-14144 tag, unless they are a missing Crystal engine assembly.
            If InStr(ex.Message, "Could not load file or assembly 'CrystalDecisions.CrystalReports.Engine") > 0 Then
                m1.NotifyCrystalReportsNotInstalled(ex.Message, "")
            Else
                MessageBox.Show(ex.Message, "Error fm1-14144", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                m1.AddLogOnLine(ex.Message & " fm1-14144 " & "Version:" & My.Application.Info.Version.ToString, ex.ToString, m1.LogCode.CodeError, 0)
            End If

        End Try
    End Sub
End Class
