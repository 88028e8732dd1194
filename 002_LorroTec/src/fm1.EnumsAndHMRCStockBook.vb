' Part of the main form class. It declares Integer-backed enumerations that carry modes between
' the form's code, and a structure shaped for idle-time input data. The rest is event handlers.
' The cash-book export checkbox redraws the grid with an export flag, and menu items open dialogs,
' start a browser or check for upgrades. The stock book radio button runs a gated sequence: an
' authorisation check, a cash-book password check, a date range dialog, then a Crystal report
' bound to the shared dataset and repointed at the local database. On close, the computer name is
' cleared from the settings row and saved.
Option Explicit On
Imports LorroTec.MTAv3DataSet
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices
Imports System.Data.SqlClient
Imports System.Net.NetworkInformation
Imports System.Web.Services.Description
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.Runtime.Remoting
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class fm1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Numbering starts at 1 with no zero member, so a variable of this type left at its default
    ''' holds 0 and matches none of the names.
    ''' </summary>
    Public Enum ContactType As Integer
        Other = 1
        Supplier = 2
        Customer = 3
    End Enum
    ''' <summary>
    ''' The value 3 means no filter on paid state: both paid and unpaid invoices are included.
    ''' </summary>
    Public Enum InvoicePaidStatus As Integer
        Paid = 1
        Unpaid = 2
        BothPaidAndUnpaid = 3
    End Enum
    Public Enum InvoiceIncomingStatus As Integer
        Incoming = 1
        Outgoing = 2
        BothInAndOut = 3
    End Enum
    ''' <summary>
    ''' Mixes two kinds of value, which password is meant (0, 1) and whether one exists (2, 3), in
    ''' one Integer range.
    ''' </summary>
    Public Enum ChangePasswordParams As Integer
        HMRCPassword = 0
        CBPassword = 1
        Exists = 2
        DoesNotExist = 3
    End Enum
    Public Enum TypeOfPassword As Integer
        Startup = 0
        CashBook = 1
    End Enum
    ''' <summary>
    ''' FirstUse is 0, so an uninitialised variable of this type already reads as FirstUse.
    ''' </summary>
    Public Enum IsFirstUse As Integer
        FirstUse = 0
        NotFirstUse = 1
    End Enum
    ''' <summary>
    ''' Yes is 0, the reverse of the usual False=0, so the default value of this type means Yes.
    ''' </summary>
    Public Enum IsPasswordChange As Integer
        Yes = 0
        No = 1
    End Enum

    Public Enum ReportType As Integer
        Debtors = 0
        Creditors = 1
    End Enum
    ''' <summary>
    ''' Local is 0 and is therefore the default.
    ''' </summary>
    Public Enum IsLocal As Integer
        Local = 0
        Remote = 1
    End Enum

    ''' <summary>
    ''' Field order and UInteger widths match the Win32 LASTINPUTINFO layout: cbSize must hold the
    ''' structure size (8 bytes) and dwTime receives a tick count.
    ''' </summary>
    Private Structure LASTINPUTINFO
        Public cbSize As UInteger
        Public dwTime As UInteger
    End Structure

    ''' <summary>
    ''' Values start at 2, and the two exit members share 11, so once stored as an Integer they
    ''' cannot be told apart.
    ''' </summary>
    Public Enum ToolButtonState As Integer
        Lookups = 2
        Finance = 3
        Cashbook = 4
        Contacts = 5
        Reports = 6
        Categories = 7
        InStock = 8
        ExStock = 9
        SorStock = 10
        ExitCYRODOR = 11
        ExitMTA = 11
    End Enum

    Private Sub cbExport_CheckedChanged(sender As Object, e As EventArgs) Handles cbExport.CheckedChanged
        ' Export mode and All Invoices are exclusive, so checking export clears All Invoices and
        ' redraws with the export argument True.
        If cbExport.CheckState = CheckState.Checked Then
            cbAllInvoices.CheckState = CheckState.Unchecked
            DrawCBGrid(DtTmPkrFrom.Value.Date, DtTmPkrTo.Value.Date, tbStockNumber.Text, combCategory.Text, tbReference.Text, tbDescription.Text, tbContact.Text, radbtnPaid.Checked, radbtnIncoming.Checked, radbtnBothInOut.Checked, radbtnBothPaidUnpaid.Checked, True, mysettings.GlobalFilter)
        Else
            ' cbExport is already unchecked here, so the test reduces to the other five filters:
            ' when none is checked, All Invoices is switched back on.
            If cbStockNumber.CheckState = CheckState.Unchecked And cbContact.CheckState = CheckState.Unchecked And cbDates.CheckState = CheckState.Unchecked And cbDescription.CheckState = CheckState.Unchecked And cbExport.CheckState = CheckState.Unchecked And cbCategory.CheckState = CheckState.Unchecked Then cbAllInvoices.CheckState = CheckState.Checked
            DrawCBGrid(DtTmPkrFrom.Value.Date, DtTmPkrTo.Value.Date, tbStockNumber.Text, combCategory.Text, tbReference.Text, tbDescription.Text, tbContact.Text, radbtnPaid.Checked, radbtnIncoming.Checked, radbtnBothInOut.Checked, radbtnBothPaidUnpaid.Checked, False, mysettings.GlobalFilter)
        End If
        ' Returns keyboard focus to the grid so arrow-key navigation works straight after
        ' toggling.
        If dgCashbook.CanFocus Then dgCashbook.Focus()
    End Sub

    Private Sub tbSearchContacts_KeyDown_1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbSearchContacts.KeyDown
        ' Enter goes through PerformClick, so the key and the button share the button's Click
        ' handler.
        If e.KeyCode = Keys.Enter Then btnClearContactSearchBox.PerformClick()
    End Sub
    Private Sub SearchFinanceCompaniesToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SearchFinanceCompaniesToolStripMenuItem.Click
        Try
            Dim fmFinanceCompanies As New fmFinanceCompanies
            fmFinanceCompanies.ShowDialog()


        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' The logged text carries the application version so reports can be matched to a
            ' build.
            AddLogOnLine(ex.Message & " Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try
    End Sub
    ''' <summary>
    ''' Bound to two menu items. The category form is created but not shown, and its handler is
    ''' called with Nothing for both arguments, so that handler must not use sender or e.
    ''' </summary>
    Private Sub AddANewCategoryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddANewCategoryToolStripMenuItem.Click, MTAiAddCategory2.Click

        Dim categoriesForm As New fmCategories
        categoriesForm.btnAddCategory_Click(Nothing, Nothing)

    End Sub

    Private Sub CheckWhichRecordsToKeep_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckWhichRecordsToKeep.Click
        Try
            ' Process.Start on a web address opens it in the default browser. A failure is shown
            ' to the user but not logged.
            Process.Start("https://www.gov.uk/guidance/check-which-records-to-keep-for-second-hand-vehicles-you-move-to-northern-ireland-for-resale")

        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try


    End Sub

    Private Sub dgInStock_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles dgInStock.CellFormatting
        ' Runs for every formatted cell. Only dealers with NIDealer set get the tooltip, and only
        ' on the stock-number column (index 0).
        If mysettings.NIDealer Then
            If e.ColumnIndex = 0 Then
                dgInStock.Rows(e.RowIndex).Cells(e.ColumnIndex).ToolTipText = "Red stock numbers indicate a vehicle using the VAT Payment Scheme."
            End If
            Exit Sub
        End If
    End Sub
    Private Sub MenuCheckUpdates_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuCheckUpdates.Click

        Cursor = Cursors.WaitCursor
        ' Holding Ctrl while choosing the menu item changes the second argument to True.
        If My.Computer.Keyboard.CtrlKeyDown Then
            CheckForUpgrade(True, True, True) 'force download
        Else
            CheckForUpgrade(True, False, True)
        End If
        Cursor = Cursors.Default

    End Sub

    Private Sub dgExStock_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgExStock.ColumnHeaderMouseClick
        ' Re-applies the import colouring each time a column header is clicked.
        ColourImportsOnExStock()
    End Sub


    Private Sub radbtnVehicleSalesData_CheckedChanged(sender As Object, e As EventArgs) Handles radbtnVehicleSalesData.CheckedChanged

        ' CheckedChanged fires on both check and uncheck, so this call runs in both cases.
        PrintVehicleSalesData()

    End Sub
    Private Sub DtTmPkrFrom_Leave(sender As Object, e As EventArgs) Handles DtTmPkrFrom.Leave
        ' Gives the settings row a date when the field is still null, so later reads of FilterDate
        ' have a value.
        If mysettings.IsFilterDateNull() Then mysettings.FilterDate = Today.Date

    End Sub
    Private Sub radbtnHMRCStockBook_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radbtnHMRCStockBook.CheckedChanged

        ' Name built from today's long date; the Finally block deletes a file of this name if one
        ' exists.
        Dim TmpFile As String = My.Computer.FileSystem.SpecialDirectories.Temp & "\" & "HMRC Stock Book " & FormatDateTime(Today, DateFormat.LongDate) & ".txt"

        Try

            ' Setting Checked to False below raises this event again. This guard makes that
            ' re-entry do nothing.
            If radbtnHMRCStockBook.Checked = True Then
                Try

                    ' A False result leaves without unchecking the button. Only an exception from
                    ' the check resets it.
                    If CheckAuthorisations(mysettings.Dealer_ID) = False Then Exit Sub
                Catch ex As Exception
                    AddLogOnLine(ex.Message & " Error on CheckAuthorisations fm1-9785 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
                    radbtnHMRCStockBook.Checked = False
                    Exit Sub
                End Try

                ' A True result aborts the report and unchecks the button.
                If CheckCBPasswordIsSet() = True Then
                    radbtnHMRCStockBook.Checked = False
                    Exit Sub
                End If

                Dim dtrange As New fmSelectDateRange
                dtrange.Text = "Select the date range to view."
                dtrange.dtTo.Value = Today.Date
                ' Subtracts three months from the picker's current value, not from Today. DateAdd
                ' clamps to month end, so starting on the 31st of a month can land on the 30th or
                ' earlier.
                dtrange.dtFrom.Value = DateAdd(DateInterval.Month, -3, dtrange.dtFrom.Value).Date
                dtrange.ToolStripStatusLabel1.Text = "A 3 month period selected by default."
                ' Cancelling skips straight to the Else branch, which only unchecks the button.
                If dtrange.ShowDialog() = DialogResult.OK Then

                    Cursor = Cursors.WaitCursor

                    UpdateSIPXAllowances()

                    Dim MyReport As New ReportDocument
                    Dim HMRCReport As New fmReport
                    Try
                        Cursor = Cursors.WaitCursor
                        With HMRCReport
                            .Cursor = Cursors.WaitCursor
                            .Text = "HMRC Stock Book Report."

                            ' NI dealers get a differently named report from the ReportsNI folder.
                            ' The download runs before FileName is set so the file is present when
                            ' Crystal opens it.
                            If mysettings.NIDealer Then
                                DownloadReportNI("StockBookHMRCa.rpt")
                                MyReport.FileName = "rassdk://" & My.Application.Info.DirectoryPath & "\ReportsNI\" & "StockBookHMRCa.rpt"
                            Else
                                DownloadReportGB("StockBookHMRC.rpt")
                                MyReport.FileName = "rassdk://" & My.Application.Info.DirectoryPath & "\Reports\" & "StockBookHMRC.rpt"
                            End If

                            ' The dataset is bound first. The parameter names must match those
                            ' defined in the .rpt, or Crystal throws and the Catch below logs the
                            ' failure.
                            MyReport.SetDataSource(ds)
                            MyReport.SetParameterValue("StartDate", dtrange.dtFrom.Value)
                            MyReport.SetParameterValue("EndDate", dtrange.dtTo.Value)

                            ' we reconfigure the datasource for the report
                            Dim myTables As DataSourceConnections = MyReport.DataSourceConnections
                            ' Only the first connection is redirected to the local LorroTec.mdb,
                            ' with the same path given as both server and database; the report is
                            ' assumed to have one connection.
                            Dim myTable As IConnectionInfo = myTables(0)
                            myTable.SetConnection(MdbFolder & "\LorroTec.mdb", _
                                                MdbFolder & "\LorroTec.mdb", "", "YOUR_DB_PASSWORD")

                            ' The viewer runs at 100% zoom with the side panel hidden, in a fixed
                            ' 938x745 window.
                            .CrystalReportViewer1.ReportSource = MyReport

                            .CrystalReportViewer1.Zoom(100)
                            .CrystalReportViewer1.ToolPanelView = CrystalDecisions.Windows.Forms.ToolPanelViewType.None
                            .Width = 938
                            .Height = 745
                            ' The wait cursor is restored before the modal ShowDialog, so it does
                            ' not stay on while the user reads the report.
                            Cursor = Cursors.Default
                            .ShowDialog()

                            MyReport.Dispose()
                            HMRCReport.Dispose()
                            HMRCReport = Nothing
                            ' Unchecking lets the same radio button start another report later.
                            radbtnHMRCStockBook.Checked = False
                        End With
                    Catch ex As Exception
                        ' This failure is logged only; the user sees no message from this Catch.
                        AddLogOnLine(ex.Message & "Print report failed. fm1-9334. Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
                    Finally
                        ' Runs after success, failure or a logged error, so the cursor, report
                        ' objects and button state are reset on every path past the date dialog.
                        Cursor = Cursors.Default
                        MyReport.Dispose()
                        If HMRCReport IsNot Nothing Then HMRCReport.Dispose()
                        radbtnHMRCStockBook.Checked = False
                        Try
                            If My.Computer.FileSystem.FileExists(TmpFile) Then My.Computer.FileSystem.DeleteFile(TmpFile)
                        Catch ex As Exception
                            ' A failed delete is swallowed; a message box appears only on a fixed
                            ' list of machine names.
                            If My.Computer.Name = "CYRODOR_LAPTOP" Or My.Computer.Name = "DEV-LAPTOP-1" Or My.Computer.Name = "DEV-LAPTOP-2" Or My.Computer.Name = "DEV-LAPTOP-3" Or My.Computer.Name = "DEV-DESKTOP-1" Then MessageBox.Show(ex.ToString, "For CYRODOR use only")
                        End Try
                    End Try
                Else
                    radbtnHMRCStockBook.Checked = False
                End If

            End If
        Catch ex As Exception
            ' Catches anything outside the inner blocks and both shows and logs it, with separate
            ' codes for the message and the log.
            MessageBox.Show(ex.Message, "Error fm1-6278", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            AddLogOnLine(ex.Message & " fm1-7281 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try


    End Sub

    Private Sub fm1_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Try
            ' If settings were never loaded, the table is filled and the first row is taken. An
            ' empty table throws, and the Catch below hides that.
            If mysettings Is Nothing Then
                FillSettingsTable(ConnectionString)
                mysettings = ds.Settings.Rows(0)
            End If
            ' Clearing the name before saving marks the settings row as no longer held by this
            ' computer.
            mysettings.CurrentComputerName = ""
            ' EndEdit commits pending edits from the binding source so that Update writes them
            ' along with the cleared name.
            SettingsSource.EndEdit()
            ' Any failure here is swallowed, so closing the form never raises an error to the
            ' user.
            SettingsTableAdapter.Update(mysettings)
        Catch ex As Exception
        End Try
    End Sub


End Class
