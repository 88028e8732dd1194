' Handles the main form's data-file and stock menu commands: restoring a saved data file, opening
' a data file, jumping to a stock number, and adding, editing, deleting and viewing purchase and
' sales records. A restore passes two confirmations and uploads the current data before calling
' OpenDataFile. OpenDataFile picks a file or takes the one given, loads it, sorts the in-stock
' grid, sets authorisation a week ahead and decides which folder is recorded as the data file
' location. The stock handlers share the binding sources PISource and SISource and the grids
' dgInStock and dgExStock; they read the current row's StockNumber cell and pass it on to the
' edit, delete or navigation routines. Enter in the go-to text boxes is forwarded to the matching
' menu item.
Imports LorroTec.m1
Imports LorroTec.MTAv3DataSetTableAdapters
Partial Public Class fm1
    Inherits System.Windows.Forms.Form

#Region "File Selections and saving"

    Public Sub RestoreDToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OpenDataFileToolStripMenuItem.Click

        ' The first prompt is a warning only; Cancel ends the restore before anything is changed.
        If MessageBox.Show("In the ordinary course of events, it should NEVER be necessary to restore data from a backed up data file." _
             & vbCrLf & vbCrLf _
             & "Restoring from previously backed up files is best done from the Backup Menu and then restoring from data files on the MTA server and not from a locally saved data file.",
                           "Beware of overwriting current data by restoring from a locally backed up data.",
                           MessageBoxButtons.OKCancel,
                           MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Cancel Then Exit Sub

        ' Only OK goes on to save and upload the current data; any other answer leaves the sub, so
        ' a restore never runs without that upload step.
        If MessageBox.Show("Before loading a backed up data file, the current data needs to be backed up to the MTA server in order to protect it." _
                           & vbCrLf & vbCrLf _
                           & "You will then be able to restore your data to it's current state by visiting the Backup menue on the main MTA window and selecting 'View/Restore data files on MTA server...'",
                           "On line backup necessary for safety",
                           MessageBoxButtons.OKCancel,
                           MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then

            ' EndEdit commits pending bound edits to the settings row before the adapter writes
            ' it, so the cleared computer name is stored before the data is saved and uploaded
            ' below.
            Try
                mysettings.CurrentComputerName = String.Empty
                SettingsSource.EndEdit()
                SettingsTableAdapter.Update(CType(mysettings, DataRow))
                UpdateMdbFileStructure() 'run to ensure updated properly
            Catch ex As Exception
                ' A failure here is logged, and the save and upload still run after the Try block.
                AddLogOnLine(ex.Message & " Error setting computer name to nil on load another data file. Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError)
                Exit Try
            End Try
            ' The current data is saved and uploaded before any other file is loaded, giving a
            ' copy on the server that can be restored later.
            Call SaveData(EnumIsProgramClosing.No, IsUpload.Yes)
            Cursor = Cursors.Default
        Else
            Exit Sub
        End If

        ' The user can still back out here, after the upload but before a file dialog is shown.
        If MessageBox.Show("Now please select the data file to be restore from.",
                           "Select an MTA data file.",
                           MessageBoxButtons.OKCancel,
                           MessageBoxIcon.Information) <> Windows.Forms.DialogResult.OK Then Exit Sub

        Try
            Cursor = Cursors.WaitCursor

            ' An empty name makes OpenDataFile show the file dialog. It returns an empty string
            ' when the dialog is cancelled or the open ends early.
            Dim res As String = OpenDataFile(String.Empty, False)

            ' The splash form is created and then closed without ever being shown.
            Dim splash1 As New SplashScreen1
            Cursor = Cursors.Default
            ' The success message appears only when OpenDataFile returned a file name.
            If res <> "" Then
                MessageBox.Show("File successfully restored.",
                                    "Restoration completed.",
                                    MessageBoxButtons.OK,
                                    MessageBoxIcon.Information)
            End If

            splash1.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error restoring data file.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            AddLogOnLine(ex.Message & " Error restoring data file. Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError)
        End Try
        Cursor = Cursors.Default 'set back to normal
    End Sub

    ''' <summary>
    ''' Returns the name of the file that was loaded, or an empty string when the dialog was
    ''' cancelled or authorisation setup failed. FirstOpen is not read in this method.
    ''' </summary>
    Public Function OpenDataFile(ThisFileName As String, FirstOpen As Boolean) As String

        ' The current folder is kept before the dialog can change MdbFolder. It is compared with
        ' the chosen file's folder further down.
        Dim ExistingFolder As String = MdbFolder
        Dim result As Windows.Forms.DialogResult = Windows.Forms.DialogResult.None

        Me.Cursor = Cursors.WaitCursor

        Try
            If ThisFileName = "" Then
                'no file name provided - so find one with the file explorer
                With OpenFileDialog1
                    .CheckFileExists = True
                    ' FilterIndex is 1-based, so the dialog opens on the LorroTec data file filter.
                    OpenFileDialog1.Filter = "LorroTec data files (*.MTA3)|*.MTA3|All files (*.*)|*.*"
                    OpenFileDialog1.FilterIndex = 1
                    .InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
                    .Multiselect = False
                    .Title = "Load MTA data file."
                    .FileName = String.Empty
                    result = .ShowDialog()
                    ' The wait cursor is set again because the dialog can leave it changed.
                    Me.Cursor = Cursors.WaitCursor
                End With

                ' Cancel returns at once and nothing is loaded. A result other than OK or Cancel
                ' leaves ThisFileName empty, and execution carries on with it.
                If result = Windows.Forms.DialogResult.Cancel Then Return String.Empty : Exit Function

                Refresh()

                ' Picking a file moves MdbFolder to that file's folder and saves the folder to the
                ' registry before the file is opened. The new location is therefore in place even
                ' if the user later declines to keep it.
                If result = Windows.Forms.DialogResult.OK Then
                    Dim dirInfo = My.Computer.FileSystem.GetDirectoryInfo(My.Computer.FileSystem.GetParentPath(OpenFileDialog1.FileName))
                    MdbFolder = dirInfo.FullName
                    My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\ObvoNix\LorroTec\mdbFolder", "mdbFolder", MdbFolder, Microsoft.Win32.RegistryValueKind.String)

                    ThisFileName = OpenFileDialog1.FileName
                    ' True is passed when the file came from the dialog. When a name is given by
                    ' the caller, False is passed and MdbFolder is not changed.
                    If OpenMTADataFile(ThisFileName, True) Then
                        Me.Cursor = Cursors.Default 'set back to normal
                    End If
                End If
            Else
                Me.Cursor = Cursors.WaitCursor
                OpenMTADataFile(ThisFileName, False)
                Me.Cursor = Cursors.Default
            End If
        Catch ex As Exception
            ' An error while opening is logged, and execution still goes on to LoadData with
            ' whatever ThisFileName holds.
            AddLogOnLine(ex.Message & " fm1-5618 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError)
            Exit Try
        End Try

        ' The data is always reloaded and marked as loaded at this point, whichever branch ran
        ' above.
        LoadData(True, False, ThisFileName, PasswordRequest.ask)
        DataLoaded = True

        Try
            ' The sort runs only while the grid can take focus. Any error from it is ignored, so a
            ' grid with no columns does not stop the load.
            If dgInStock.CanFocus Then dgInStock.Sort(dgInStock.Columns(0), System.ComponentModel.ListSortDirection.Descending)
        Catch ex As Exception
            Exit Try
        End Try

        ' Both folders are lower-cased so that a difference only in letter case is not treated as
        ' a different location.
        Dim lcaseExistingMdbFolder = LCase(ExistingFolder)
        Dim lcaseSelectedFile = LCase(My.Computer.FileSystem.GetParentPath(ThisFileName))
        Try
            ' Authorisation is set to seven days after today.
            SetAuthorisation(DateAdd(DateInterval.Day, 7, Today))
        Catch ex As Exception
            ' This exact message ends the open quietly with an empty result. Any other error is
            ' shown and logged, and also returns an empty result.
            If ex.Message = "There is no row at position 0." Then
                Return String.Empty : Exit Function
            Else
                MessageBox.Show(ex.Message, "Error opening datafile.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                AddLogOnLine(ex.Message & " fm1-5638 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError)
                Return String.Empty : Exit Function
            End If
        End Try

        GetCurrentButton()

        ' The location question is asked only when a file name is known and its folder differs
        ' from the folder in use before this call.
        If ThisFileName <> "" Then
            If lcaseExistingMdbFolder <> lcaseSelectedFile Then

                'loading from another folder so ask whether to change the registered location
                If MessageBox.Show("The data file (LorroTec.mdb) can be loaded from a different location and the registered location of it can be changed from " _
                                   & vbCrLf & vbCrLf _
                                   & lcaseExistingMdbFolder & vbCrLf & " to " & vbCrLf & lcaseSelectedFile & "." _
                                   & vbCrLf & vbCrLf _
                                   & "While loading this file, do you want to change the registered location of it?" _
                                   & vbCrLf & vbCrLf _
                                   & "You need to be aware if you are sharing data through a synchronised file (e.g., Dropbox), then data will no longer be synchronised with other users.",
                                    "Care required when changing data file location.",
                                    MessageBoxButtons.YesNo,
                                    MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then

                    ' Declining the move copies LorroTec.mdb from the folder now in MdbFolder into
                    ' the earlier folder, overwriting what is there. The registry and MdbFolder
                    ' are then set back to the earlier folder, and the data is reloaded from
                    ' there.
                    MessageBox.Show("Please be aware that the existing data file at this location has now been overwritten." _
                                    & vbCrLf & vbCrLf _
                                    & "The existing data has now been replaced by the data in the selected backup file.", "Data file replaced.", MessageBoxButtons.OK,
                                    MessageBoxIcon.Information)

                    IO.File.Copy(IO.Path.Combine(MdbFolder, "LorroTec.mdb"), IO.Path.Combine(ExistingFolder, "LorroTec.mdb"), True)
                    My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\ObvoNix\LorroTec\mdbFolder", "mdbFolder", ExistingFolder, Microsoft.Win32.RegistryValueKind.String)
                    MdbFolder = ExistingFolder
                    LoadData(True, True, ThisFileName, PasswordRequest.ask)
                Else
                    MessageBox.Show("The data file location has been changed and is now at " & lcaseSelectedFile & "." _
                                     & vbCrLf & vbCrLf _
                                     & "Please be aware that if the old location was on a shared folder, e.g., Dropbox, then other users will not be working from this new location and will not synchronise their data." _
                                     & vbCrLf & vbCrLf _
                                     & "If you want to revert to the original data file location, this can be done easily through the opening window menu; [Settings/Preferences] and click on the [Change] button.", "Data file location changed.",
                                      MessageBoxButtons.OK,
                                      MessageBoxIcon.Information)

                    ' Accepting the move records the selected file's folder both in the registry
                    ' and in MdbFolder.
                    My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\ObvoNix\LorroTec\mdbFolder", "mdbFolder", My.Computer.FileSystem.GetParentPath(ThisFileName), Microsoft.Win32.RegistryValueKind.String)
                    MdbFolder = My.Computer.FileSystem.GetParentPath(ThisFileName)

                End If

                ' After a change of folder, a restore message is sent with the previous folder,
                ' and the compacted flag is cleared and saved. Failures in this step are ignored.
                Try
                    SendRestoreMessage(IsLocal.Local, ThisFileName, lcaseExistingMdbFolder)
                    My.Settings.DataFileCompacted = False
                    My.Settings.Save()
                Catch ex As Exception
                    Exit Try
                End Try
            End If
        End If

        Me.Cursor = Cursors.Default 'set back to normal
        Return ThisFileName
    End Function
#End Region


    ''' <summary>
    ''' Both in-stock go-to boxes share this handler, but the number is always read from
    ''' ToolTxtBxInStockGoto2, whichever box raised the event.
    ''' </summary>
    Private Sub ToolTxtBxInStockGoto_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles ToolTxtBxInStockGoto.KeyDown, ToolTxtBxInStockGoto2.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' An empty in-stock list shows a message instead of trying to navigate. Text that is
            ' empty or not numeric is ignored without a message.
            If PISource.Count > 0 Then
                If IsNumeric(ToolTxtBxInStockGoto2.Text) And ToolTxtBxInStockGoto2.Text <> "" Then
                    GoToStockRecord(ToolTxtBxInStockGoto2.Text)
                End If
            Else
                MessageBox.Show("There are no vehicles currently in stock.", "Unable to continue.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
            ' SuppressKeyPress stops the Enter key from going any further, so no KeyPress event
            ' follows for it.
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub ToolTxtBxExStockGoto_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles ToolTxtBxExStockGoto.KeyDown, ToolTxtBxExStockGoto2.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter reuses the ex-stock menu command. That command reads ToolTxtBxExStockGoto2 and
            ' checks that SISource is not empty.
            tsmiGoToExStockRecord.PerformClick()
            e.SuppressKeyPress = True
        End If
    End Sub
    Private Sub ToolStripTextBox1_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles ToolStripTextBox1.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter clicks ToolStripMenuItem2, which is handled by tsmiGoToInStockRecord_Click and
            ' reads this box's text.
            ToolStripMenuItem2.PerformClick()
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub ToolStripTextBox2_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles ToolStripTextBox2.KeyDown
        If e.KeyCode = Keys.Enter Then
            ToolStripMenuItem4.PerformClick()
            e.SuppressKeyPress = True
        End If
    End Sub

    'drop down sub menus
    Private Sub GoToAStockNumberenterTheNumberToolStripMenuItem_DropDownOpened(sender As Object, e As System.EventArgs) Handles GoToAStockNumberenterTheNumberToolStripMenuItem.DropDownOpened, GoToAStockNumberenterTheNumberToolStripMenuItem2.DropDownOpened
        ' Focus moves into the ex-stock number box as the submenu opens, so the user can type a
        ' number straight away.
        ToolTxtBxExStockGoto2.Focus()
    End Sub

    Private Sub GoToAStockNumberToolStripMenuItem_DropDownOpened(sender As Object, e As System.EventArgs) Handles GoToAStockNumberToolStripMenuItem.DropDownOpened, GoToAStockNumberToolStripMenuItem2.DropDownOpened
        ' Focus moves into the in-stock number box as the submenu opens.
        ToolTxtBxInStockGoto2.Focus()
    End Sub

    ''' <summary>
    ''' Returns False when the date dialog is not confirmed with OK, and changes nothing in that
    ''' case. On OK it stores the chosen date and that day's count, rewrites the window title, and
    ''' recalculates days in stock as at that date.
    ''' </summary>
    Public Function ShowStockOnDate() As Boolean

        Dim StockOnDate As New fmSelectDate
        If StockOnDate.ShowDialog() <> Windows.Forms.DialogResult.OK Then Return False : Exit Function

        StockDate = StockOnDate.DateTimePicker1.Value.Date
        StockCountOnADate = StockOnDate.StockCountOnDay

        ' The title shows all four version parts, the stock count from the dialog, and the SIV
        ' total formatted as currency with two decimals, using a leading zero, no parentheses for
        ' negatives, and digit grouping.
        Text = "Motor Traders' Assistant, Version " & My.Application.Info.Version.Major.ToString & "." & My.Application.Info.Version.Minor.ToString & "." & My.Application.Info.Version.Build.ToString & "." & My.Application.Info.Version.Revision.ToString & ". Vehicles currently in stock : " & StockCountOnADate.ToString & ".  SIV Total : " & FormatCurrency(GetSIVTotal(), 2, TriState.True, TriState.False, TriState.True) & " as at " & FormatDateTime(StockDate, DateFormat.ShortDate) & "."
        Call GetInStockDetailsAndDaysInStock(StockDate)
        Cursor = Cursors.Default
        ' Finishes by selecting the retail stock list option.
        radbtnRetailStockList.Checked = True
        Return True
    End Function

    ''' <summary>
    ''' joins values in purchase details from address then model to be displayed on in stock screen.  Not stored in datafile
    ''' </summary>
    ''' <param name="StockDate">date to be used to set days in stock</param>
    ''' <remarks>Jan 2019 - updated to add days in stock on stock date or on system date</remarks>
    Public Sub GetInStockDetailsAndDaysInStock(StockDate As Date)
        ' These strings are reassigned on each row that has a purchase record, and are joined
        ' below into that row's InStockDetails.
        Dim PurchaseDetails As String = String.Empty
        Dim Reg As String = String.Empty
        Dim Colour As String = String.Empty
        Dim Make As String = String.Empty
        Dim Model As String = String.Empty
        Dim Mileage As String = String.Empty

        Dim r As Integer
        For r = 0 To dgInStock.RowCount - 1

            Dim PurchaseRow As MTAv3DataSet.PurchaseInvoiceRow = Nothing
            Try
                ' A row whose StockNumber is blank or not numeric keeps PurchaseRow as Nothing and
                ' is skipped. A lookup error is shown and logged, and the loop moves on to the
                ' next row.
                If IsNumeric(dgInStock.Rows(r).Cells("StockNumber").Value.ToString()) And dgInStock.Rows(r).Cells("StockNumber").Value.ToString <> "" Then
                    PurchaseRow = ds.PurchaseInvoice.FindByStockNumber(CType(dgInStock.Rows(r).Cells("StockNumber").Value, Integer))
                Else
                End If

            Catch ex As Exception
                MessageBox.Show(ex.Message, "Error fm1-4998", MessageBoxButtons.OK, MessageBoxIcon.Error)
                AddLogOnLine(ex.Message & " fm1-5873 Version:" & My.Application.Info.Version.ToString, "", LogCode.CodeError)
                Exit Try
            End Try

            If PurchaseRow Is Nothing Then Continue For

            ' The grid cell gets the row's InStockDetails value as it stands before it is rebuilt
            ' below.
            dgInStock.Rows(r).Cells("InStockDetails").Value = PurchaseRow("InStockDetails")

            ' The text is built as plate, then reg in brackets, colour, make, model and mileage.
            ' For example, reg AB12 with colour Red, make Ford, model Focus and mileage 12345
            ' gives the plate text followed by " (AB12) Red Ford Focus (12,345 miles)" under a
            ' culture that groups digits with commas.
            PurchaseDetails = GetPlate(PurchaseRow.DOR)
            Reg = " (" & PurchaseRow.Reg & ")"
            Colour = " " & PurchaseRow.Colour & " "
            Make = PurchaseRow("Make").ToString
            ' A null mileage adds nothing. Zero and one have their own wording, and values of two
            ' or more are formatted with no decimals and with digit grouping.
            If PurchaseRow.IsMileageNull Then
                Mileage = String.Empty
            Else
                Select Case PurchaseRow.Mileage
                    Case 0 : Mileage = " (0 miles)"
                    Case 1 : Mileage = " (1 mile)"
                    Case > 0 : Mileage = " (" & FormatNumber(PurchaseRow.Mileage.ToString, 0, TriState.False, TriState.False, TriState.True) & " miles)"
                End Select

            End If
            Model = " " & PurchaseRow.Model
            PurchaseRow.InStockDetails = PurchaseDetails & Reg & Colour & Make & Model & Mileage

            ' Whole days from the purchase date to the given stock date, with times dropped. A
            ' purchase ten days before StockDate gives 10, and a purchase after StockDate gives a
            ' negative count.
            PurchaseRow.DaysInStock = CInt(DateDiff(DateInterval.Day, PurchaseRow.DateOfPurchase.Date, StockDate.Date))

            ' A null price is replaced with zero, because reading a null through the typed Price
            ' property would throw.
            If PurchaseRow.IsPriceNull Then PurchaseRow.Price = 0

        Next
    End Sub

    Private Sub MTAiAbout_Click(sender As Object, e As EventArgs) Handles MTAiAbout.Click, MTAiAbout2.Click
        Cursor = Me.DefaultCursor
        ' Holding Ctrl while choosing About runs RepairExemptError instead of showing the about
        ' screen.
        If My.Computer.Keyboard.CtrlKeyDown = True Then
            Cursor = Cursors.WaitCursor
            RepairExemptError()
            Cursor = Me.DefaultCursor
        Else
            Dim splash1 As New SplashScreen1
            ' The close button is turned on here because the splash form's own load setting is
            ' different.
            splash1.ShowCloseButton = True 'overrides setting on load
            splash1.Cursor = Me.DefaultCursor
            splash1.ShowDialog()
        End If
    End Sub


    'SETTINGS

    Private Sub tsmiPreferences_Click(sender As Object, e As System.EventArgs) Handles tsmiPreferences.Click, tsmiPreferences2.Click

        Dim prefs As New fmPreferences

        prefs.ShowDialog()

        ' Teal marks the header view that is showing. That view's colour is cleared and its
        ' handler rerun so it is rebuilt after the preferences dialog, and the cashbook's
        ' from-date is reset to the stored FilterDate.
        If btnHeaderCashbook.BackColor = Color.Teal Then
            btnHeaderCashbook.BackColor = SystemColors.ButtonFace
            CashBookHeaderButtonClicked(Nothing)
            DtTmPkrFrom.Value = mysettings.FilterDate
        End If

        If btnHeaderEXStock.BackColor = Color.Teal Then
            btnHeaderEXStock.BackColor = SystemColors.ButtonFace
            btnHeaderEXStock.PerformClick()
        End If

        ' The purchase list is set back to in-stock vehicles only and redrawn after every
        ' preferences change.
        PISource.Filter = "InStock = True"
        DrawPIGrid()
    End Sub

    Private Sub tsmiBackupCurrent_Click(sender As Object, e As EventArgs) Handles tsmiBackupCurrent.Click
        If MessageBox.Show("In the ordinary course of events, it should not be necessary to save data to a local file." _
           & vbCrLf & vbCrLf _
           & "Backing up data is best done via the Backup Menu and saving to the MTA server (recommeded automatically when the program closes)",
                           "If connected to the MTA server, online backup is recommended.",
                           MessageBoxButtons.OKCancel,
                           MessageBoxIcon.Information) = Windows.Forms.DialogResult.Cancel Then Exit Sub
        Cursor = Cursors.WaitCursor

        ' IsUpload.No keeps this backup local; nothing is sent to the server.
        BackUpData(EnumIsProgramClosing.No, IsUpload.No)
        Cursor = Cursors.Default
    End Sub

    Private Sub tsmiAddPI_Click(sender As System.Object, e As System.EventArgs) Handles tsmiAddPI.Click, tsmiContextAddPI.Click, tsmiAddPI2.Click 'add new vehicle - this opens a menu where they add the details of the new vehicle

        'can't add a vehicle without fully specifying business details
        Try
            ' Any exception while reading the settings row is logged and reported as incomplete
            ' dealer details, and no vehicle is added.
            If ds.Settings.Count = 0 Then
                mysettings = CType(ds.Settings.Rows(0), MTAv3DataSet.SettingsRow)
            End If
        Catch ex As Exception
            AddLogOnLine(ex.Message & " fm1-8127 + Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError)
            MessageBox.Show("Error with dealer details.", "Dealer details are incomplete.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

        AddVehicleToStock()

    End Sub

    Private Sub tsmiEditPI_Click(sender As System.Object, e As System.EventArgs) Handles tsmiEditPI.Click, MTAiContextEditPI.Click, tsmiEditPI2.Click
        ' An empty purchase list gives a message. If there is no current row, the
        ' NullReferenceException that follows is turned into a prompt to click a row.
        If PISource.Count > 0 Then
            Try
                If IsNumeric(dgInStock.CurrentRow.Cells("StockNumber").Value.ToString()) And dgInStock.CurrentRow.Cells("StockNumber").Value.ToString <> "" Then
                    StockNumber = CInt(dgInStock.CurrentRow.Cells("StockNumber").Value)
                    ' The stock number is stored in the form-level StockNumber before the edit
                    ' routine is called.
                    EditInStockVehicle(0, False, False, StockNumber, True, False) 'edit the PurchaseInvoice details
                End If

            Catch ex As NullReferenceException
                MessageBox.Show("Click on the row to edit.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Try
            Catch ex As Exception
                Cursor = Cursors.Default
                AddLogOnLine(ex.Message & " fm1-7754 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError)
                Exit Try
            End Try
        Else
            MessageBox.Show("There are no vehicle purchase invoices to edit.", "Unable to edit.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub tsmiDeletePI_Click(sender As System.Object, e As System.EventArgs) Handles tsmiDeletePI.Click, MTAiContextDeletePI.Click, tsmiDeletePI2.Click
        Try
            ' Deletion stops when CheckAuthorisations returns False. If the check itself throws,
            ' the error is only logged and deletion goes ahead.
            If Not CheckAuthorisations(mysettings.Dealer_ID) Then Exit Sub
        Catch ex As Exception
            AddLogOnLine(ex.Message & " Error on CheckAuthorisations fm1-8240 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError)
        End Try


        If PISource.Count > 0 Then
            Try
                If IsNumeric(dgInStock.CurrentRow.Cells("StockNumber").Value.ToString()) And dgInStock.CurrentRow.Cells("StockNumber").Value.ToString <> "" Then
                    ' After a deletion, first-use mode is switched off and the title's in-stock
                    ' count is refreshed.
                    DeleteInStockVehicle(dgInStock.CurrentRow.Cells("StockNumber").Value) 'delete selected vehicle
                    CheckFirstUse = IsFirstUse.NotFirstUse 'reset first use
                    SetMainPageText() 'reset count of vehicles in stock
                End If
            Catch ex As NullReferenceException
                MessageBox.Show("Click on the row to be deleted.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Error fm1-2257")
                AddLogOnLine(ex.Message & " Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError)
                Exit Try
            End Try
        Else
            MessageBox.Show("There are no vehicle purchase invoices to delete.", "Unable to delete.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

        DrawPIGrid()
    End Sub

    Private Sub MTAiPrintInStockList_Click(sender As System.Object, e As System.EventArgs) Handles ContextPrintInStockListForDate.Click, MTAiPrintInStockList.Click
        ' This command only selects the retail stock list option.
        radbtnRetailStockList.Checked = True
    End Sub

    Private Sub tsmiGoToInStockRecord_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem2.Click, tsmiGoToInStockRecord2.Click, tsmiGoToInStockRecord.Click
        ' Reads ToolStripTextBox1. Empty or non-numeric text is ignored silently, and an empty
        ' in-stock list shows a message.
        If PISource.Count > 0 Then
            If IsNumeric(ToolStripTextBox1.Text) And ToolStripTextBox1.Text <> "" Then
                GoToStockRecord(ToolStripTextBox1.Text)
            End If
        Else
            MessageBox.Show("There are no vehicles currently in stock.", "Unable to continue.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub tsmiGoToExStockRecord_Click(sender As System.Object, e As System.EventArgs) Handles tsmiGoToExStockRecord.Click, tsmiGoToExStockRecord2.Click
        ' The ex-stock go-to checks SISource, not PISource, before navigating with
        ' ToolTxtBxExStockGoto2's number.
        If SISource.Count > 0 Then
            If IsNumeric(ToolTxtBxExStockGoto2.Text) And ToolTxtBxExStockGoto2.Text <> "" Then
                GoToStockRecord(ToolTxtBxExStockGoto2.Text)
            End If
        Else
            MessageBox.Show("There are no ex-stock vehicles to go to.", "Unable to continue.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' just opens record in PISource form as Datasource will be SISource for this row
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>Corrected unable to edit an ex-stock vehicle.  Dec 2016</remarks>
    Private Sub tsmiEditPIFromSI_Click(sender As System.Object, e As System.EventArgs) Handles tsmiEditPIFromSI.Click
        ' An empty ex-stock grid gives a message before CurrentRow is read.
        If dgExStock.Rows.Count = 0 Then
            MessageBox.Show("There are no ex-stock items.", "Empty list.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Try
            If IsNumeric(dgExStock.CurrentRow.Cells("StockNumber").Value.ToString()) And dgExStock.CurrentRow.Cells("StockNumber").Value.ToString <> "" Then
                Me.Refresh()
                Dim rS As Integer = CInt(dgExStock.CurrentRow.Cells("StockNumber").Value)
                ' PISource is moved to the purchase record with the same stock number, so the
                ' in-stock edit form can work on a sold vehicle. The ex-stock grid is redrawn
                ' afterwards.
                PISource.Position = PISource.Find("StockNumber", rS)
                EditInStockVehicle(0, False, False, rS, True, False)
            End If
            DrawSIGrid(False)
        Catch ex As NullReferenceException
            MessageBox.Show("Click on the row to be edited.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Try
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error fm1-2277")
            AddLogOnLine(ex.Message & " fm1-6111 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError)
            Exit Try
        End Try
    End Sub

    Private Sub tsmiEditSI_Click(sender As System.Object, e As System.EventArgs) Handles ViewSalesInvoiceDetailsToolStripMenuItem.Click, tsmiEditSI.Click, tsmiEditSI2.Click

        ' A highlighted row is required, because the double-click handler is reused and expects a
        ' current row.
        If dgExStock.SelectedRows.Count = 0 Then
            MessageBox.Show("An ex-stock item needs to be selected (highlighted) to contine.", "No row selected.")
            Exit Sub
        End If

        If SISource.Count > 0 Then
            If dgExStock.CurrentRow.Cells("StockNumber").Value.ToString <> String.Empty Then
                If IsNumeric(dgExStock.CurrentRow.Cells("StockNumber").Value.ToString()) And dgExStock.CurrentRow.Cells("StockNumber").Value.ToString <> "" Then
                    ' Calls the grid's double-click handler directly with no sender or event
                    ' arguments, so that menu and double-click open the same sales invoice view.
                    dgExStock_CellDoubleClick(Nothing, Nothing)
                    Cursor = Cursors.Default
                End If
            End If
        Else
            MessageBox.Show("There are no vehicle sales invoices to display yet.", "No ex-stock records found.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

End Class
