' Edits one finance company record in a dialog backed by ds.FinanceCompanies, the FinanceSource
' binding source and FinanceTableAdapter. Load either leaves the boxes blank for a new company or
' binds them and moves FinanceSource to FinanceNumber. Save first adds a row when
' NewFinanceCompany is set, then finds the row by the number in lblFinanceNumber, writes and
' normalises the address in two update passes, and redraws fm1's finance grid. A postcode lookup
' fills ListBox1, which is shown in front of tbAddress, from a JSON web response, and
' double-clicking a result rebuilds the address box from it. Both public flags are read in Load,
' so callers set them before the form is shown.
Imports System.IO
Imports Newtonsoft.Json
Public Class fmFinanceCompany

    ''' <summary>
    ''' Chooses the form's mode: Load hides the number label and skips SetBindings when True, and
    ''' Save creates a row before the common update path.
    ''' </summary>
    Public NewFinanceCompany As Boolean = False
    ''' <summary>
    ''' Key of the row to edit; only Load reads it, and only when NewFinanceCompany is False.
    ''' </summary>
    Public FinanceNumber As Integer
    ''' <summary>
    ''' Assigned in Save from the number in lblFinanceNumber, then fetched again after the first
    ''' update pass.
    ''' </summary>
    Public ThisFinanceCompany As MTAv3DataSet.FinanceCompaniesRow
    ''' <summary>
    ''' Set from the saved row's CompanyName just before the form closes after a successful save; it
    ''' stays unset if Save exits early or fails.
    ''' </summary>
    Public NewFinanceCompanyName As String

    ''' <summary>
    ''' Every listed box accepts a text drag as a copy, and the drop handlers read it as text.
    ''' </summary>
    Private Sub txtbxName_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles tbAddress.DragEnter, tbName.DragEnter, tbTelephone.DragEnter, tbFinanceCompanyName.DragEnter, txtbxFax.DragEnter, tbURL.DragEnter, tbEmail.DragEnter, txtbxComments.DragEnter
        'Allow the text to be dropped on the box.
        If e.Data.GetDataPresent(DataFormats.Text) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    ''' <summary>
    ''' Each drop handler replaces the box's whole text rather than inserting at the caret; the
    ''' shared DragEnter handler has already checked that text is present.
    ''' </summary>
    Private Sub txtbxName_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles tbName.DragDrop
        tbName.Text = e.Data.GetData(DataFormats.Text).ToString
    End Sub

    Private Sub txtbxTelephone_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles tbTelephone.DragDrop
        tbTelephone.Text = e.Data.GetData(DataFormats.Text).ToString
    End Sub

    Private Sub txtbxFax_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles txtbxFax.DragDrop
        txtbxFax.Text = e.Data.GetData(DataFormats.Text).ToString
    End Sub

    Private Sub txtbxURL_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles tbURL.DragDrop
        tbURL.Text = e.Data.GetData(DataFormats.Text).ToString
    End Sub

    Private Sub txtbxFinanceCompanyName_DragDrop(sender As Object, e As DragEventArgs) Handles tbFinanceCompanyName.DragDrop
        tbFinanceCompanyName.Text = e.Data.GetData(DataFormats.Text).ToString
    End Sub

    Private Sub txtbxComments_DragDrop(sender As Object, e As DragEventArgs) Handles txtbxComments.DragDrop
        txtbxComments.Text = e.Data.GetData(DataFormats.Text).ToString
    End Sub

    ''' <summary>
    ''' The cast holds because only TextBoxes are listed, and the key event is passed on so the
    ''' helper can act on the paste combination.
    ''' </summary>
    Private Sub tbTelephone_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbTelephone.KeyUp, txtbxFax.KeyUp, tbURL.KeyUp, tbEmail.KeyUp
        AllowControlVPaste(CType(sender, TextBox), e)
    End Sub

    Private Sub txtbxEmail_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles tbEmail.DragDrop
        tbEmail.Text = e.Data.GetData(DataFormats.Text).ToString
    End Sub

    Private Sub CheckEnables()
        'Specifically call the email verifying function to detect a valid email address for the company.
        If VerifyEmailAddress(tbEmail.Text) Then
            If Not tbEmail.Text = String.Empty Then
                lblEmail.Enabled = True
            Else
                lblEmail.Enabled = False
            End If
        End If
        If tbURL.Text <> String.Empty And (tbURL.Text.StartsWith("http://www.") Or tbURL.Text.StartsWith("https://www.") Or tbURL.Text.StartsWith("www.")) Then
            lblWebSite.Enabled = True
        Else
            lblWebSite.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The two hover handlers for each link label only swap its colour between red and blue.
    ''' </summary>
    Private Sub lblWebSite_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblWebSite.MouseEnter
        lblWebSite.LinkColor = Drawing.Color.Red
    End Sub

    Private Sub lblWebSite_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblWebSite.MouseLeave
        lblWebSite.LinkColor = Drawing.Color.Blue
    End Sub

    Private Sub lblWebSite_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblWebSite.LinkClicked
        Dim ErrMsg As String
        ' ErrMsg is never assigned, and VB compares Nothing as an empty string. This test
        ' therefore passes for any non-empty URL with one of the listed prefixes.
        If Not ErrMsg = tbURL.Text And (tbURL.Text.StartsWith("www.") Or tbURL.Text.StartsWith("http://www.") Or tbURL.Text.StartsWith("https://www.")) Then
            ' The text goes to the shell, which opens it with whatever program is associated with
            ' it.
            Process.Start(tbURL.Text)
        End If
    End Sub

    Private Sub lblEmail_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblEmail.MouseEnter
        lblEmail.LinkColor = Drawing.Color.Red
    End Sub

    Private Sub lblEmail_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblEmail.MouseLeave
        lblEmail.LinkColor = Drawing.Color.Blue
    End Sub

    ''' <summary>
    ''' Both checks run again at click time because the box may have changed since CheckEnables ran.
    ''' </summary>
    Private Sub lblEmail_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblEmail.LinkClicked
        If Not tbEmail.Text = String.Empty Then
            If VerifyEmailAddress(tbEmail.Text) Then
                ' The "mailto:" prefix makes the shell open the default mail client with the
                ' address filled in.
                Process.Start("mailto:" & tbEmail.Text)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The hover handlers hand styling to shared helpers grouped by colour: green for Save, red for
    ''' Cancel, plain for the lookup button.
    ''' </summary>
    Private Sub btnSave_MouseEnter(sender As Object, e As EventArgs) Handles btnSave.MouseEnter
        EnterGreenButton(sender)
    End Sub

    Private Sub btnSave_MouseLeave(sender As Object, e As EventArgs) Handles btnSave.MouseLeave
        LeaveGreenButton(sender)
    End Sub

    Private Sub btnCancel_MouseEnter(sender As Object, e As EventArgs) Handles btnCancel.MouseEnter
        EnterRedButton(sender)
    End Sub

    Private Sub btnCancel_MouseLeave(sender As Object, e As EventArgs) Handles btnCancel.MouseLeave
        LeaveRedButton(sender)
    End Sub

    Private Sub btnLookUpPostCode_MouseEnter(sender As Object, e As EventArgs) Handles btnLookUpPostCode.MouseEnter
        EnterButton(sender)
    End Sub

    Private Sub btnLookUpPostCode_MouseLeave(sender As Object, e As EventArgs) Handles btnLookUpPostCode.MouseLeave
        LeaveButton(sender)
    End Sub

    Private Sub tbTelephone_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbTelephone.KeyPress, txtbxFax.KeyPress
        ' Whatever character IsTelephoneCharsOnly returns replaces the typed one, so the helper
        ' decides what a telephone or fax box accepts.
        e.KeyChar = IsTelephoneCharsOnly(e.KeyChar)
    End Sub

    Private Sub tbEmail_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbEmail.KeyPress
        ' Backspace (code 8) always passes. Any character in the list, or a double quote (code
        ' 34), is swallowed by setting Handled and explained in a message. This list includes '#'
        ' and the space but not '@', so '@' can be typed.
        If Not Asc(e.KeyChar) = 8 Then
            Dim str As String = "<$+%>!`&*'|{=}:\ #"
            'If this character is in the string.
            If str.Contains(e.KeyChar.ToString.ToLower) Or Asc(e.KeyChar) = 34 Then
                e.Handled = True
                MessageBox.Show(CStr(e.KeyChar) & " is a character that is now allowed in a website address.", "Woops!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Else
                e.Handled = False
            End If
        End If
    End Sub

    Private Sub txtbxURL_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbURL.KeyPress
        'This allows the backspace through as asc(8).
        If Not Asc(e.KeyChar) = 8 Then
            ' Same filter as the email box, except that '@' is blocked here and '#' is allowed.
            Dim str As String = "<$+%>!`&*'|{=}:\ @"
            'If this character is in the string.
            If str.Contains(e.KeyChar.ToString.ToLower) Or Asc(e.KeyChar) = 34 Then
                e.Handled = True
                MessageBox.Show(CStr(e.KeyChar) & " is a character that is now allowed in a website address.", "Woops!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Else
                e.Handled = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Trimming on leave means Save reads values without leading or trailing spaces.
    ''' </summary>
    Private Sub txtbxFinanceCompanyName_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbFinanceCompanyName.Leave
        tbFinanceCompanyName.Text = Trim$(tbFinanceCompanyName.Text)
    End Sub

    Private Sub txtbxTelephone_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbTelephone.Leave
        tbTelephone.Text = Trim$(tbTelephone.Text)
    End Sub

    Private Sub txtbxFax_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtbxFax.Leave
        txtbxFax.Text = Trim$(txtbxFax.Text)
    End Sub

    Private Sub txtbxComments_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtbxComments.Leave
        txtbxComments.Text = Trim$(txtbxComments.Text)
    End Sub

    Private Sub txtbxEmail_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbEmail.Leave
        ' An empty box is always accepted, so clearing it is the way out. Otherwise the text is
        ' trimmed and, if VerifyEmailAddress rejects it, focus is put back on the box so the user
        ' has to correct it.
        If Not tbEmail.Text = "" Then
            tbEmail.Text = Trim$(tbEmail.Text)
            If VerifyEmailAddress(tbEmail.Text) = False Then
                MessageBox.Show("The email address is not of an acceptable format.  Please try again or press Back key to leave this box.", "Invalid email address format", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.ActiveControl = tbEmail
                Exit Sub
            End If
        End If
    End Sub


    Private Sub tbURL_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbURL.Leave
        If Not tbURL.Text = "" Then
            tbURL.Text = Trim$(tbURL.Text)
            If Not Len(tbURL.Text) > 7 Then
                MessageBox.Show("The website address is too short.", "Not a valid email address.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Me.Cursor = Cursors.WaitCursor

        ' For a new company, a row is built from the boxes and added to the table. Its
        ' FinanceNumber is read after the add and put in lblFinanceNumber, so the common path
        ' below finds it like any existing row.
        If NewFinanceCompany Then
            Dim NewFinanceRow As MTAv3DataSet.FinanceCompaniesRow
            Dim tRow As MTAv3DataSet.FinanceCompaniesRow
            NewFinanceRow = ds.FinanceCompanies.NewFinanceCompaniesRow
            ' tRow refers to the same row object as NewFinanceRow, so the With block fills the row
            ' that gets added, and clearing tRow afterwards leaves NewFinanceRow intact.
            tRow = NewFinanceRow
            With tRow
                .Address = ConvertMultiLineToAddressString(tbAddress.Lines)
                .Comments = txtbxComments.Text
                .CompanyName = tbFinanceCompanyName.Text
                .Email = tbEmail.Text
                .Fax = txtbxFax.Text
                .Name = tbName.Text
                .Telephone = tbTelephone.Text
                .URL = tbURL.Text
                .PostCode = tbPostCode.Text
            End With
            tRow = Nothing
            NewFinanceRow.Address = Trim$(ConvertMultiLineToAddressString(tbAddress.Lines))
            ds.FinanceCompanies.AddFinanceCompaniesRow(NewFinanceRow)
            lblFinanceNumber.Text = NewFinanceRow.FinanceNumber.ToString
            ' Moves the binding source onto the new row so that the EndEdit calls below act on it.
            FinanceSource.Position = FinanceSource.Find("FinanceNumber", NewFinanceRow.FinanceNumber)
            fm1.DrawFinanceGrid()
        End If

        ' If the label holds no number, nothing is saved and the form closes.
        If IsNumeric(lblFinanceNumber.Text) And Not lblFinanceNumber.Text = "" Then

            If IsNumeric(lblFinanceNumber.Text) And Not lblFinanceNumber.Text = "" Then
                ThisFinanceCompany = ds.FinanceCompanies.FindByFinanceNumber(CInt(lblFinanceNumber.Text))
            Else
                Exit Sub
            End If
            ' A number with no matching row restores the cursor and leaves the form open.
            If ThisFinanceCompany Is Nothing Then
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
            Try
                ' First pass: the address and name go to the row and the database before the
                ' address is cleaned.
                ThisFinanceCompany.Address = ConvertMultiLineToAddressString(tbAddress.Lines)
                ThisFinanceCompany.CompanyName = tbFinanceCompanyName.Text
                ' The bound hidden boxes follow, so that EndEdit (which under Mono writes every bound box back) keeps the new name and address.
                tbHiddenFinanceCompanyName.Text = tbFinanceCompanyName.Text
                tbHiddenAddress.Text = ThisFinanceCompany.Address
                FinanceSource.EndEdit()
                FinanceTableAdapter.Update(ThisFinanceCompany)
                ' Each Replace is a single left-to-right pass, so runs of spaces shrink in steps.
                ' Four spaces become two in the first step, the longer patterns then find no
                ' match, and the last double-space step leaves one. After that ",," becomes ",",
                ' the text is trimmed, and one trailing "." and then one trailing "," are cut, so
                ' "Town,." ends as "Town".
                ThisFinanceCompany.Address = Replace(ThisFinanceCompany.Address, "  ", " ")
                ThisFinanceCompany.Address = Replace(ThisFinanceCompany.Address, "   ", " ")
                ThisFinanceCompany.Address = Replace(ThisFinanceCompany.Address, "    ", " ")
                ThisFinanceCompany.Address = Replace(ThisFinanceCompany.Address, "     ", " ")
                ThisFinanceCompany.Address = Replace(ThisFinanceCompany.Address, "      ", " ")
                ThisFinanceCompany.Address = Replace(ThisFinanceCompany.Address, "       ", " ")
                ThisFinanceCompany.Address = Replace(ThisFinanceCompany.Address, "        ", " ")
                ThisFinanceCompany.Address = Replace(ThisFinanceCompany.Address, "         ", " ")
                ThisFinanceCompany.Address = Replace(ThisFinanceCompany.Address, "          ", " ")
                ThisFinanceCompany.Address = Replace(ThisFinanceCompany.Address, "           ", " ")
                ThisFinanceCompany.Address = Replace(ThisFinanceCompany.Address, "            ", " ")
                ThisFinanceCompany.Address = Replace(ThisFinanceCompany.Address, "             ", " ")
                ThisFinanceCompany.Address = Replace(ThisFinanceCompany.Address, "              ", " ")
                ThisFinanceCompany.Address = Replace(ThisFinanceCompany.Address, "  ", " ")
                ThisFinanceCompany.Address = Replace(ThisFinanceCompany.Address, ",,", ",")
                ThisFinanceCompany.Address = Trim(ThisFinanceCompany.Address)
                If Microsoft.VisualBasic.Right(ThisFinanceCompany.Address, 1) = "." Then ThisFinanceCompany.Address = Microsoft.VisualBasic.Left(ThisFinanceCompany.Address, Len(ThisFinanceCompany.Address) - 1)
                If Microsoft.VisualBasic.Right(ThisFinanceCompany.Address, 1) = "," Then ThisFinanceCompany.Address = Microsoft.VisualBasic.Left(ThisFinanceCompany.Address, Len(ThisFinanceCompany.Address) - 1)

                ' The box is rebuilt from the bound hidden box when it has text. That is the
                ' address set before normalisation. The normalised row address is used only when
                ' the hidden box is empty.
                If tbHiddenAddress.Text = String.Empty Then
                    tbAddress.Lines = GetAddressForMultiLineBox(ThisFinanceCompany.Address)
                Else
                    tbAddress.Lines = GetAddressForMultiLineBox(tbHiddenAddress.Text)
                End If

                Dim i As Integer
                ' Lines hands back an array, and changing that array alone leaves the box
                ' unchanged, so the trimmed array is assigned back.
                Dim addressLines() As String = tbAddress.Lines
                For i = 0 To addressLines.Length - 1
                    addressLines(i) = Trim(addressLines(i))
                Next
                tbAddress.Lines = addressLines

                ' Second pass: the row is fetched again, the address is rebuilt from the trimmed
                ' lines, and the postcode is written. For an existing company this pass is the
                ' only place the postcode is saved.
                ThisFinanceCompany = ds.FinanceCompanies.FindByFinanceNumber(ThisFinanceCompany.FinanceNumber)
                ThisFinanceCompany.Address = Trim$(ConvertMultiLineToAddressString(tbAddress.Lines))
                ThisFinanceCompany.PostCode = tbPostCode.Text
                FinanceSource.EndEdit()
                FinanceTableAdapter.Update(ThisFinanceCompany)
                fm1.DrawFinanceGrid()
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Error updating Finance Company.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                AddLogOnLine(ex.Message & " fc197" & " Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
                Me.Cursor = Cursors.Default
                Exit Sub
            End Try
            NewFinanceCompanyName = ThisFinanceCompany.CompanyName
        End If

        Me.Close()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Each comma-separated part goes on its own trimmed line, followed by the postcode in upper
    ''' case. Parts that are exactly one space are skipped, but empty parts are not. So "1 High St,
    ''' ,Town" gives two lines before the postcode, while "1 High St,,Town" gives an empty middle
    ''' line.
    ''' </summary>
    Public Sub FillAddressBox(ByVal selectedline As String, ByVal tbaddress As TextBox, ByVal tbPostCode As TextBox)
        tbaddress.Clear()
        Dim results() As String = Split(selectedline, ",")
        For Each r In results
            If Not r = " " Then
                tbaddress.Text = tbaddress.Text & Trim(r) & vbCrLf
            End If
        Next
        tbaddress.Text = tbaddress.Text & UCase(tbPostCode.Text)
        tbaddress.Show()
    End Sub


    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Only discards edits that FinanceSource still holds. Updates already sent through the
        ' table adapter are kept, and this handler does not close the form.
        FinanceSource.CancelEdit()
    End Sub

    ''' <summary>
    ''' Copies the bound hidden address into both the visible box and the row, shows the row's name,
    ''' then saves and redraws. A non-numeric label or a missing row raises an exception, which is
    ''' reported and logged.
    ''' </summary>
    Private Sub UpdateDisplay()
        'Fills the display records with values.
        Dim iNumber As Integer
        Try
            iNumber = CInt(lblFinanceNumber.Text)
            Dim financeRow As MTAv3DataSet.FinanceCompaniesRow = ds.FinanceCompanies.FindByFinanceNumber(iNumber)
            tbAddress.Lines = GetAddressForMultiLineBox(tbHiddenAddress.Text)
            financeRow.Address = tbHiddenAddress.Text
            tbFinanceCompanyName.Text = financeRow.CompanyName
            FinanceSource.EndEdit()
            FinanceTableAdapter.Update(financeRow)
            fm1.DrawFinanceGrid()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error on Finance Companies.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            AddLogOnLine(ex.Message & " fc236" & " Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Each binding is cleared before it is added, because adding a second binding to the same
    ''' property raises an exception. Name and address are bound to hidden boxes, so the visible
    ''' name box and the multi-line address box are filled by code. The postcode box is not bound at
    ''' all.
    ''' </summary>
    Private Sub SetBindings()

        Me.Cursor = Cursors.WaitCursor

        tbHiddenAddress.DataBindings.Clear()
        tbHiddenAddress.DataBindings.Add("text", FinanceSource, "Address", True)

        txtbxComments.DataBindings.Clear()
        txtbxComments.DataBindings.Add("text", FinanceSource, "Comments", True)

        tbHiddenFinanceCompanyName.DataBindings.Clear()
        tbHiddenFinanceCompanyName.DataBindings.Add("text", FinanceSource, "CompanyName", True)

        tbName.DataBindings.Clear()
        tbName.DataBindings.Add("text", FinanceSource, "Name", True)

        tbEmail.DataBindings.Clear()
        tbEmail.DataBindings.Add("text", FinanceSource, "Email", True)

        txtbxFax.DataBindings.Clear()
        txtbxFax.DataBindings.Add("text", FinanceSource, "Fax", True)

        tbTelephone.DataBindings.Clear()
        tbTelephone.DataBindings.Add("text", FinanceSource, "Telephone", True)

        tbURL.DataBindings.Clear()
        tbURL.DataBindings.Add("text", FinanceSource, "URL", True)

        lblFinanceNumber.DataBindings.Clear()
        lblFinanceNumber.DataBindings.Add("text", FinanceSource, "FinanceNumber", True)

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' SetBindings runs before the source is positioned, so the hidden boxes show the found row by
    ''' the time tbAddress is built from tbHiddenAddress. If Find fails, a message is shown and
    ''' loading carries on.
    ''' </summary>
    Private Sub fmFinanceCompany_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Display window
        Me.Text = "Finance Company Record."
        If NewFinanceCompany Then
            lblFinanceNumber.Hide()
            lnlFinanceNoLabel.Hide()
        Else
            lblFinanceNumber.Show()
            lnlFinanceNoLabel.Show()

            SetBindings()
            Dim currentCompany As MTAv3DataSet.FinanceCompaniesRow = ds.FinanceCompanies.FindByFinanceNumber(FinanceNumber)

            Try
                FinanceSource.Position = FinanceSource.Find("FinanceNumber", FinanceNumber)
            Catch ex As Exception
                MessageBox.Show("Finance Company not found.", "No result.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End Try



            tbFinanceCompanyName.Text = currentCompany.CompanyName


            'Postcode and address lookup.
            tbAddress.Lines = GetAddressForMultiLineBox(tbHiddenAddress.Text)
            tbPostCode.Text = currentCompany.PostCode

        End If
        'Call the enables for email and website.
        CheckEnables()
    End Sub

    ''' <summary>
    ''' The tooltip text is shown in the status strip instead, and the popup itself is cancelled.
    ''' </summary>
    Private Sub ToolTip1_Popup(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PopupEventArgs) Handles ToolTip1.Popup
        ToolStripStatusLabel1.Text = ToolTip1.GetToolTip(e.AssociatedControl)
        e.Cancel = True
    End Sub

    ''' <summary>
    ''' Enter goes through the lookup button, so its mandate check runs too.
    ''' </summary>
    Private Sub tbPostCode_KeyDown(sender As Object, e As KeyEventArgs) Handles tbPostCode.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnLookUpPostCode.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Returns True once a response has been read and parsed, even with no results. Every refusal
    ''' and every error returns False after a message. If RecommendedOSUpgrade is set, it is checked
    ''' again after fm1.GetVersion, which may clear it. If it is still set, the address box is
    ''' brought back to the front.
    ''' </summary>
    Public Function LookupPostCode(ByVal postcode As String, ByVal ListBox1 As ListBox) As Boolean

        'LOAD VALUES AND THEN LET USER PRESS FINISHED TO UPDATE RECORD
        'Return values:
        'True = connection to the internet.
        'False = no connection to internet.

        If MyAuthorisationStatus.AllowedLookups = 0 Then
            MessageBox.Show("Postcode lookups are disabled on this account.", "Contact Contoso Support for assistance with this: Tel. 01632 960000", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End If

        Dim URL As String = String.Empty

        If postcode = String.Empty Then
            MessageBox.Show("Please enter a postcode to continue.")
            Return False
        End If

        If RecommendedOSUpgrade Then
            fm1.GetVersion()
            If RecommendedOSUpgrade Then
                tbAddress.BringToFront()
                Return False
            End If
        End If

        Const APIkey_getAddress As String = "YOUR_GETADDRESS_API_KEY"
        Try
            ' TLS 1.2 is set for the whole process before any request. The postcode is placed in
            ' the path exactly as typed.
            Net.ServicePointManager.SecurityProtocol = Net.SecurityProtocolType.Tls12
            URL = "https://api.getAddress.io/v2/uk/" & postcode & "?api-key=" & APIkey_getAddress
        Catch ex As Exception
            MessageBox.Show("Sorry, but the server that provides postcode lookups in temporarily unavailable." & vbCrLf & vbCrLf & "Until the postcode servers resumes normal service, you are able to enter the address manually.", "Apologies for your inconvenience.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End Try

        Try

            Dim theRequest As Net.WebRequest = Net.WebRequest.Create(URL)
            Dim theResponse As Net.WebResponse = theRequest.GetResponse()
            Dim theResponseStream As Stream = theResponse.GetResponseStream()
            theResponseStream = theResponse.GetResponseStream()
            Dim theEncode As System.Text.Encoding = System.Text.Encoding.GetEncoding("utf-8")
            Dim strmReader As StreamReader = New StreamReader(theResponseStream, theEncode)
            ' The response is read in chunks of up to 128 characters until Read returns 0. If a
            ' read fails, the error is logged and parsing goes on with whatever text was gathered.
            Dim buff(128) As Char
            Dim charsRead As Integer = 0
            Dim strTemp As String = ""
            Dim strMsg As String = ""
            Try
                charsRead = strmReader.Read(buff, 0, 128)
                While charsRead > 0
                    strTemp = New String(buff, 0, charsRead)
                    strMsg = strMsg & strTemp
                    charsRead = strmReader.Read(buff, 0, 128)
                End While
            Catch ex As Exception
                AddLogOnLine("fmContact-476" & " Version:" & My.Application.Info.Version.ToString & " " & ex.Message, ex.ToString, LogCode.CodeError, 0)
                MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

            strmReader.Close()
            theResponse.Close()

            Dim sr As StringReader = New StringReader(strMsg)

            Dim jsonReader = New JsonTextReader(sr)
            Dim Ct As Integer = 0
            ' With JsonTextReader, property names as well as string and number values have a
            ' non-null Value, so both are counted. The first five such tokens are skipped. Each
            ' later one is inserted at index 0, so the list shows them in the reverse of response
            ' order.
            Do While jsonReader.Read
                Try
                    If jsonReader.Value Is Nothing Then
                    Else
                        'Add every line read to the top of the listbox.
                        If Ct > 4 Then
                            ListBox1.Items.Insert(0, jsonReader.Value.ToString())
                        End If
                        Ct += 1
                    End If
                Catch ex As Exception
                    AddLogOnLine(ex.Message & " fmContact-509" & " Version:" & My.Application.Info.Version.ToString, "", LogCode.CodeError, 0)
                End Try

            Loop
            'Return values:
            'True = connection to the internet. With or without results.
            Return True

        Catch ex As Exception
            ' webException.NameResolutionFailure = server could not be contacted.
            If ex.Message = "The remote server returned an error: (404) Not Found." Or
                ex.Message = "The remote server returned an error: (400) Bad Request." Then
                'Invalid search criteria.
                MessageBox.Show("Postcode not found.", "Is the postcode correct?", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            ElseIf ex.Message.StartsWith("The remote server returned an error: (500)") Then
                'Internal error.
                MessageBox.Show("Internal error on postcode server.", "Please try again later.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            Else
                AddLogOnLine("fmFinanceCompany-566" & " Version:" & My.Application.Info.Version.ToString & " " & ex.Message, ex.ToString, LogCode.CodeError, 0)
                MessageBox.Show(ex.Message, "Network error. Please retry.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
        End Try

    End Function

    ''' <summary>
    ''' With no item selected, SelectedItem is Nothing and the exception is swallowed, so the list
    ''' stays in front. A selection is passed, with this form's boxes, to fmContact.FillAddressBox.
    ''' </summary>
    Private Sub ListBox1_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles ListBox1.MouseDoubleClick
        Try
            Dim selectedval As String = ListBox1.SelectedItem.ToString
            ListBox1.SendToBack()
            fmContact.FillAddressBox(selectedval, tbAddress, tbPostCode)
            lblSelectAddress.Hide()
            tbAddress.BringToFront()
        Catch ex As Exception
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Handles the same four KeyUp events as tbTelephone_KeyUp, so each key release reaches
    ''' AllowControlVPaste from both handlers.
    ''' </summary>
    Private Sub txtbxTelephone_KeyUp(sender As Object, e As KeyEventArgs) Handles tbTelephone.KeyUp, txtbxFax.KeyUp, tbURL.KeyUp, tbEmail.KeyUp
        AllowControlVPaste(CType(sender, TextBox), e)
    End Sub

    Private Sub txtbxName_Leave(sender As Object, e As EventArgs) Handles tbName.Leave
        tbName.Text = Trim$(tbName.Text)
    End Sub


    ''' <summary>
    ''' Only warns and moves focus back; the brackets stay in the text. The message appears again on
    ''' every change while a bracket remains, and Save does not check for brackets.
    ''' </summary>
    Private Sub tbFinanceCompanyName_TextChanged(sender As Object, e As EventArgs) Handles tbFinanceCompanyName.TextChanged
        'Display a warning regarding the use of certain characters in the company name.
        If InStr(tbFinanceCompanyName.Text, "[") > 0 Or InStr(tbFinanceCompanyName.Text, "]") > 0 Then
            MessageBox.Show("The use of square brackets are not allowed in the Fnance Company Name", "Suggest normal curved brackets instead", MessageBoxButtons.OK, MessageBoxIcon.Information)
            If tbFinanceCompanyName.CanFocus Then
                tbFinanceCompanyName.Focus()
            End If
            Exit Sub
        Else

        End If

    End Sub

    ''' <summary>
    ''' Without the mandate the lookup never runs. Otherwise the list is cleared and brought in
    ''' front of the address box. If the lookup succeeds with nothing listed, the address box
    ''' returns to the front. If it fails, the list stays in front unless the lookup itself brought
    ''' the address box forward.
    ''' </summary>
    Private Sub btnLookUpPostCode_Click(sender As Object, e As EventArgs) Handles btnLookUpPostCode.Click

        If CheckForDisplayOfDDForm(mysettings.Dealer_ID) = False Then
            MessageBox.Show("Royal Mail Lookups are no longer available until a Direct Debit mandate has been setup." & vbCrLf & vbCrLf &
                            "Address details may still be entered manually.", "A Direct Debit mandate has not been arranged.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        tbAddress.SendToBack()
        ListBox1.Items.Clear()
        ListBox1.BringToFront()
        If LookupPostCode(tbPostCode.Text, ListBox1) Then
            If ListBox1.Items.Count = 0 Then
                tbAddress.BringToFront()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Does the same as double-clicking the list, but builds the address with this form's
    ''' FillAddressBox.
    ''' </summary>
    Private Sub lblSelectAddress_DoubleClick(sender As Object, e As EventArgs) Handles lblSelectAddress.DoubleClick
        Try
            Dim selectedval As String = ListBox1.SelectedItem.ToString
            ListBox1.SendToBack()
            FillAddressBox(selectedval, tbAddress, tbPostCode)
            lblSelectAddress.Hide()
            tbAddress.BringToFront()
        Catch ex As Exception
            Exit Sub
        End Try
    End Sub

End Class
