''' <summary>
''' Lists the backup files held in a per-dealer folder on an FTP server and lets the user pick one
''' to restore. GetFiles reads the server's detailed directory listing and passes each line to
''' GetLineComponents, which parses it into a row of ThisRestoreTable. DrawRestoreGrid then binds
''' that table to the grid, and the grid is sorted newest first. A double-click, the Finished button
''' and the context menu item all go through SelectBackUpFile, which asks for confirmation, leaves
''' the chosen name in FileToBackUp and closes the form. The form also saves its position and size,
''' and shows tooltip text in the status bar.
''' </summary>
Public Class fmRestoreFromServer
    ''' <summary>
    ''' Rows build up here across GetLineComponents calls and nothing in the form clears them, so
    ''' each GetFiles call adds to the rows already listed.
    ''' </summary>
    Dim ThisRestoreTable As New dsRestore.TableRestoreDataTable
    ''' <summary>
    ''' Set by SelectBackUpFile; an empty string means no file was chosen.
    ''' </summary>
    Public FileToBackUp As String

    ''' <summary>
    ''' Shows the tooltip text in the status label instead of as a balloon, and cancels the balloon.
    ''' </summary>
    Private Sub ToolTip1_Popup(ByVal sender As Object, ByVal e As PopupEventArgs) Handles ToolTip1.Popup
        ToolStripStatusLabel1.Text = ToolTip1.GetToolTip(e.AssociatedControl)
        e.Cancel = True
    End Sub

    ''' <summary>
    ''' The folder name joins both values, so dealer "North" with ID "7" gives "North ID-7". Returns
    ''' True once the listing is parsed and shown, and False after any error, when a message has
    ''' already been shown.
    ''' </summary>
    Public Function GetFiles(ByVal DealerName As String, DealerID As String) As Boolean
        Dim strDir As String = DealerName & " ID-" & DealerID
        Dim FTPrequest As System.Net.FtpWebRequest
        Dim FTPreader As System.IO.StreamReader = Nothing
        Dim ftpResponse As System.Net.WebResponse = Nothing
        Try
            FTPrequest = DirectCast(System.Net.WebRequest.Create("ftp://ftp.backup-server.example/httpdocs/UserData/" & strDir), System.Net.FtpWebRequest)
            FTPrequest.UseBinary = True
            ' ListDirectoryDetails returns one text line per entry with date, time, size and name,
            ' which is the layout GetLineComponents splits.
            FTPrequest.Method = System.Net.WebRequestMethods.Ftp.ListDirectoryDetails
            FTPrequest.Proxy = Nothing
            FTPrequest.Credentials = New System.Net.NetworkCredential("FTP_USER_PLACEHOLDER", "FTP_PASSWORD_PLACEHOLDER")
            ftpResponse = FTPrequest.GetResponse
            FTPreader = New System.IO.StreamReader(ftpResponse.GetResponseStream)

            Dim line As String
            ' Peek returns -1 only at the end of the stream, so every listing line is parsed.
            Do While FTPreader.Peek <> -1
                line = FTPreader.ReadLine()
                GetLineComponents(line)
            Loop
            DrawRestoreGrid()
            ' Column 0 is the hidden FileDate column, so descending order puts the newest backups
            ' at the top.
            dgRestore.Sort(dgRestore.Columns(0), System.ComponentModel.ListSortDirection.Descending)
            Return (True)
        Catch ex As System.Net.WebException
            MessageBox.Show("No files were found with dealer name of '" & mysettings.CompanyName & "' and Dealer ID of " & mysettings.Dealer_ID.ToString & ".

Has the dealer name changed since files were last backed up to the MTA server?", "Backed up files not found for this account on the MTA server.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return (False)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error obtaining file listing on MTA server.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' The "rfs44" tag marks where this log entry came from.
            AddLogOnLine(ex.Message & " rfs44 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
            Return (False)
        Finally
            ' Each cleanup step has its own Try, so a failure on the reader still lets the
            ' response close.
            Try
                If FTPreader.EndOfStream Then
                    FTPreader.Close()
                End If
            Catch ex As Exception
            End Try
            Try
                ftpResponse.Close()
            Catch ex As Exception
                'If it fails there's no more we can do. Continue.
            End Try
        End Try
    End Function
    Public Sub DrawRestoreGrid()
        ' Columns are built only while the grid has no rows, so later calls do not add them again.
        If dgRestore.Rows.Count = 0 Then
            dgRestore.AutoGenerateColumns = False ' only the three columns below (Mono would add the table's own too, so Cells(2) was not the file name)
            dgRestore.DataSource = ThisRestoreTable
            dgRestore.Columns.Clear()

            ' The order of the Add calls fixes the indexes: FileDate is 0 (sorted on in GetFiles),
            ' FileSize is 1 and FileName is 2 (read by SelectBackUpFile).
            dgRestore.Columns.Add("FileDate", "File Date and Time")
            dgRestore.Columns("FileDate").DataPropertyName = "FileDate"
            dgRestore.Columns("FileDate").DefaultCellStyle = DateStyle
            dgRestore.Columns("FileDate").Visible = False

            dgRestore.Columns.Add("FileSize", "File Size (KiB)")
            dgRestore.Columns("FileSize").DataPropertyName = "FileSize"
            dgRestore.Columns("FileSize").Width = 120
            dgRestore.Columns("FileSize").DefaultCellStyle = IntegerNumberStyle
            dgRestore.Columns("FileSize").AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells

            dgRestore.Columns.Add("FileName", "File Name (Files are decrypted after download)")
            dgRestore.Columns("FileName").DataPropertyName = "FileName"
            dgRestore.Columns("FileName").DefaultCellStyle = TextStyleLeft
            dgRestore.Columns("FileName").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

            ' Binding again after the columns exist maps each column to its DataPropertyName.
            dgRestore.DataSource = ThisRestoreTable
        End If
    End Sub
    ''' <summary>
    ''' Turns one listing line into a table row. For example, "03-25-21  10:15AM   12345 my
    ''' backup.dat" splits into "03-25-21", "10:15AM", "12345" and "my backup.dat". The date becomes
    ''' "25-03-21", so the row holds that date and time, size 12345 and that name.
    ''' </summary>
    Public Sub GetLineComponents(ByVal Line As String)
        Dim PartsOfLine() As String
        Dim FileDate As DateTime
        Dim FileSize As Integer
        Dim FileName As String
        Dim ThisFileDateString As String
        Dim ThisFileTimeString As String
        Dim ThisFileSizeString As String

        'first fix the file name gaps
        Line = Replace(Line, "              ", " ", 1, 1)
        ' Collapses every run of spaces to a single space, including runs inside file names.
        Do While Line.Contains("  ")
            Line = Replace(Line, "  ", " ")
        Loop

        ' A limit of 4 keeps everything after the size, spaces included, as the file name.
        PartsOfLine = Split(Line, " ", 4, CompareMethod.Text)
        ' Lines with fewer than four fields are skipped and add no row.
        If PartsOfLine.Length < 4 Then Exit Sub

        ThisFileDateString = PartsOfLine(0)
        ThisFileDateString = ConvertToUKDate(ThisFileDateString)
        ThisFileTimeString = PartsOfLine(1)
        ThisFileSizeString = PartsOfLine(2)

        Try
            ' If the text is not a date, FileDate keeps its default DateTime value and the row is
            ' still added.
            If IsDate(ThisFileDateString & " " & ThisFileTimeString) Then
                FileDate = CDate(ThisFileDateString & " " & ThisFileTimeString)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error in backup file date.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            AddLogOnLine(ex.Message & " rfs115 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try
        Try
            ' A size that is not numeric leaves FileSize at 0, and the row is still added.
            If IsNumeric(ThisFileSizeString) And ThisFileSizeString <> "" Then
                FileSize = CInt(ThisFileSizeString)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error in backup file size value.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            AddLogOnLine(ex.Message & " rfs124 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try
        FileName = PartsOfLine(3)
        ThisRestoreTable.AddTableRestoreRow(FileDate, FileSize, FileName)
    End Sub
    ''' <summary>
    ''' Swaps the first two dash-separated fields so a month-first date reads day-first, e.g.
    ''' "03-25-21" becomes "25-03-21". Parsing then uses the current culture. The input needs at
    ''' least three fields, and anything after the third is dropped.
    ''' </summary>
    Public Function ConvertToUKDate(DateString As String) As String

        Dim DateParts() As String
        Dim temp As String

        DateParts = Split(DateString, "-", , CompareMethod.Text)
        temp = DateParts(0)
        DateParts(0) = DateParts(1)
        DateParts(1) = temp
        Return DateParts(0) & "-" & DateParts(1) & "-" & DateParts(2)
    End Function

    ''' <summary>
    ''' The four mouse handlers only change the hover colours of the Cancel and Finished buttons.
    ''' </summary>
    Private Sub btnCancel_MouseEnter(sender As Object, e As EventArgs) Handles btnCancel.MouseEnter
        EnterRedButton(DirectCast(sender, Button))
    End Sub
    Private Sub btnCancel_MouseLeave(sender As Object, e As EventArgs) Handles btnCancel.MouseLeave
        LeaveRedButton(DirectCast(sender, Button))
    End Sub
    Private Sub btnFinished_MouseEnter(sender As Object, e As EventArgs) Handles btnFinished.MouseEnter
        EnterGreenButton(DirectCast(sender, Button))
    End Sub
    Private Sub btnFinished_MouseLeave(sender As Object, e As EventArgs) Handles btnFinished.MouseLeave
        LeaveGreenButton(DirectCast(sender, Button))
    End Sub
    Private Sub btnFinished_Click(sender As Object, e As EventArgs) Handles btnFinished.Click
        SelectBackUpFile()
    End Sub
    Private Sub SelectBackUpFile()
        Try

            ' Cells(2) is the FileName column. If no cell is current, the lookup throws, and the
            ' Catch clears FileToBackUp and asks the user to pick a file.
            FileToBackUp = Trim(dgRestore.Rows(dgRestore.CurrentCell.RowIndex).Cells(2).Value.ToString)

            If MessageBox.Show("Do you want to restore data from " & dgRestore.Rows(dgRestore.CurrentCell.RowIndex).Cells(2).Value.ToString & " file now?

The currently loaded data will be overwritten by loading this data file.

Are you sure?", "Consider making a back up of current data first.", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question) = DialogResult.Yes Then
                ' Only a Yes answer keeps the name (untrimmed here) and closes the form. No or
                ' Cancel clears it and leaves the form open.
                FileToBackUp = (dgRestore.Rows(dgRestore.CurrentCell.RowIndex).Cells(2).Value.ToString)
                Me.Close()
            Else
                FileToBackUp = ""
            End If
        Catch ex As Exception
            FileToBackUp = ""
            MessageBox.Show("Please select a backup file to restore.", "No file selected.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' A double-click takes the same confirm-and-close path as the Finished button.
    ''' </summary>
    Private Sub dgRestore_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgRestore.CellDoubleClick
        SelectBackUpFile()
    End Sub

    Private Sub RestoreFromThisDataFileToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RestoreFromThisDataFileToolStripMenuItem.Click
        SelectBackUpFile()
    End Sub

    Private Sub fmRestoreFromServer_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        'save the location and the size.
        My.Settings.fmRestoreFromServerLocation = Me.Location
        My.Settings.fmRestoreFromServerSize = Me.Size
        Dim mysize As System.Drawing.Size
        ' A minimized or maximized size is not useful to reopen at, so the default of 800 by 581
        ' is stored instead.
        If Me.WindowState = FormWindowState.Minimized Or Me.WindowState = FormWindowState.Maximized Then
            'minimized or maximized, so just save the default setting.
            mysize.Height = 581
            mysize.Width = 800
            My.Settings.fmRestoreFromServerSize = mysize
        End If


        My.Settings.Save()
    End Sub

    Private Sub fmRestoreFromServer_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The form never starts minimized; a Minimized state at load is reset to Normal.
        If Me.WindowState = FormWindowState.Minimized Then Me.WindowState = FormWindowState.Normal
    End Sub
End Class
