' Edits the Northern Ireland import details of one stock vehicle: transport mode, ports, departure
' and arrival dates, DVLA log book reference, and a delivery address whose postcode must begin
' with "BT". On load it finds the NIDealer and PurchaseInvoice rows for StockNumber and fills the
' controls from them. A delivery address can be looked up from a remote postcode web API; matches
' go into listbox1, and a double-click copies one into tbDeliveryAddress. Save runs ValidateImport
' and sets CanClose, which FormClosing reads to allow or cancel the close. Revaluing or
' un-revaluing the vehicle writes through NIDealerTableAdapter and then closes the form.
Imports System.IO
Imports System.Net
Imports System.Text
Imports Newtonsoft.Json
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports LorroTec.MTAv3DataSet
Public Class fmImported

    ''' <summary>
    ''' Only postcodes beginning "BT" start a lookup. Any other postcode shows a Retry/Cancel box,
    ''' and no lookup runs whichever button is chosen, because nothing follows that branch.
    ''' </summary>
    Private Sub btnGetAddress_Click(sender As Object, e As EventArgs) Handles btnGetAddress.Click
        If tbPostCode.Text = "" Then
            MessageBox.Show("A postcode needs to be entered in order to continue.")
            Exit Sub
        End If

        'check postcode to determine if delivery address is in NI
        Dim Start As String
        ' Postcodes shorter than two characters are compared whole. For example, "BT7 1AA" gives
        ' "BT" and is looked up, while "B" gives "B" and is refused.
        If tbPostCode.Text.Length < 2 Then
            Start = tbPostCode.Text
        Else
            Start = tbPostCode.Text.Substring(0, 2)
        End If
        If Start <> "BT" Then
            Dim result As Integer = MessageBox.Show("The delivery address postcode supplied does not belong to a Northern Ireland address." & vbNewLine & vbNewLine & "The VAT Payment Scheme only applies to imports to N.I.", "Delivery address query.", MessageBoxButtons.RetryCancel, MessageBoxIcon.Error)
            If result = DialogResult.Cancel Then
                Exit Sub
            End If
        Else
            tbDeliveryAddress.Clear()
            Try
                ' LookupPostCode returns True only when at least one entry was added to listbox1.
                ' By then it has already started the flashing of lblSelectAddress through
                ' FlashLabel.
                Dim success As Boolean = LookupPostCode(tbPostCode.Text, listbox1)
                If success = True Then
                    lblSelectAddress.Show()
                Else
                    Exit Sub
                End If

            Catch ex As Exception
                MessageBox.Show(ex.Message)
                ' Logs the message together with the full exception text, including the stack
                ' trace, under the error log code.
                AddLogOnLine(ex.Message & " Error looking up address in NI user. + version:" & My.Application.Info.Version.ToString, ex.ToString, m1.LogCode.CodeError, 0)
                Exit Sub
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Clears the list and the address box, then fetches the lookup reply as text and walks its
    ''' JSON tokens, adding values to listbox1. Returns False on an empty postcode, on a reply that
    ''' yields no entries, or on any failure, after showing a message chosen from the exception
    ''' text. Returns True once at least one entry is listed.
    ''' </summary>
    Private Function LookupPostCode(postcode As String, listbox1 As ListBox) As Boolean
        listbox1.Items.Clear()
        tbDeliveryAddress.Clear()

        ' This check reads tbPostCode directly rather than the parameter. The only caller shown
        ' passes tbPostCode.Text, so the two hold the same value.
        If tbPostCode.Text = String.Empty Then
            MessageBox.Show("A postcode needs to be entered.")
            Me.ActiveControl = tbPostCode
            Return False
        Else
            Dim URL As String
            Try
                ' The postcode is inserted into the request path exactly as it was typed.
                URL = "https://api.getAddress.io/v2/uk/" & postcode & "?api-key=YOUR_GETADDRESS_API_KEY"
            Catch ex As Exception
                MessageBox.Show(ex.Message)
                MessageBox.Show("Sorry, but the server that provides postcode lookups in temporarily unavailable." & vbNewLine & vbNewLine &
                                "Until the postcode servers resumes normal service, you are able to enter the address manually.", "Apologies for your inconvenience.",
                                MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End Try

            Try
                ' GetResponse throws a WebException when the server replies with an error status
                ' such as 404 or 500. The outer Catch handles it by looking at the message text.
                Dim request As WebRequest = WebRequest.Create(URL)
                Dim response As WebResponse = request.GetResponse()
                Dim dataStream As IO.Stream
                dataStream = response.GetResponseStream()
                dataStream = response.GetResponseStream()
                Dim encode As Encoding = System.Text.Encoding.GetEncoding("utf-8")
                Dim Responsereader As New IO.StreamReader(dataStream, encode)
                ''NOTE: raise BufferLength iff necessary
                Dim BufferLength As Integer = 12
                Dim Buffer(BufferLength) As Char
                ' Each Read call fills at most BufferLength characters of Buffer and returns how
                ' many it actually read. It returns 0 at the end of the stream.
                Dim BytesRead As Integer = Responsereader.Read(Buffer, 0, BufferLength)
                Dim lastChunk As String = ""
                Dim Body As String = ""
                Try
                    ' Each pass appends the previous chunk to Body before testing the next count.
                    ' For example, a 30-character reply is read as 12, 12 and 6 characters, then 0
                    ' ends the loop.
                    Do While BytesRead > 0
                        lastChunk = New String(Buffer, 0, BytesRead)
                        BytesRead = Responsereader.Read(Buffer, 0, BufferLength)
                        Body += lastChunk
                    Loop

                Catch ex As Exception
                    ' If reading fails partway, Body keeps whatever was read so far and parsing
                    ' still runs on it. The Finally block closes the reader and the response
                    ' either way.
                    AddLogOnLine(ex.Message & " fmContact-476 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
                    MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    Responsereader.Close()
                    response.Close()
                End Try

                ListBox1.BringToFront()
                Dim stringReader As New StringReader(Body)
                Dim reader = New JsonTextReader(stringReader)
                ' numb counts the tokens that carry a value. JsonTextReader reports property names
                ' as values, so names are counted too. The first five such values (numb 0 to 4)
                ' are skipped.
                Dim numb As Integer = 0
                While reader.Read()
                    Try
                        If reader.Value Is Nothing Then
                        Else
                            If numb > 4 Then
                                ' Every later value is inserted at the top of the list. The list
                                ' therefore ends up in reverse order: remaining values A, B, C
                                ' show as C, B, A.
                                ListBox1.Items.Insert(0, reader.Value.ToString)
                            End If
                            numb += 1
                        End If
                    Catch ex As Exception
                        AddLogOnLine(ex.Message & " fmContact-509 Version:" & My.Application.Info.Version.ToString, "", LogCode.CodeError, 0)
                    End Try

                End While

                If ListBox1.Items.Count = 0 Then
                    MessageBox.Show("No address found on Royal Mail database that matches the one supplied.", "Maybe an incorrect postcode or a new location.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Return False
                End If

                FlashLabel()
                Return True

            Catch ex As Exception
                ' A 404 or 400 reply is treated as an unknown postcode. The postcode box is
                ' cleared so the address can be typed in by hand.
                If ex.Message = "The remote server returned an error: (404) Not Found." Or
                ex.Message = "The remote server returned an error: (400) Bad Request." Then
                    MessageBox.Show("Postcode not found on the Royal Mail Postcode address database." & vbNewLine & vbNewLine &
                                        "Maybe a new address or an incorrect postcode entered." & vbNewLine & vbNewLine &
                                        "An address can be manually typed in if necessary.", "Postcode not found.", MessageBoxButtons.OK, MessageBoxIcon.Information)

                    'Blank the address lbx for entry of a delivery address manually
                    tbDeliveryAddress.Clear()
                    tbPostCode.Clear()
                    Return False
                End If

                If InStr(ex.Message, "The remote name could not be resolved") > 0 Then
                    MessageBox.Show("Unable to reach the postcode server." & vbNewLine & vbNewLine &
                                    "Please check your Internet connection and try again.", "Network error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return False
                End If

                If InStr(ex.Message, "The underlying connection was closed") > 0 Then
                    MessageBox.Show("The Internet connection was closed down by your computer." & vbNewLine & vbNewLine &
                                    "It may be that your Firewall has been set to block this connection." & vbNewLine & vbNewLine &
                                    "You are welcome to contact Northwind Support on 01632 960123 and we will look into it for you.", "Network error",
                                    MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return False
                End If

                ' Timeouts and 500 replies share one message. Any other exception shows no message
                ' here and simply returns False.
                If InStr(ex.Message, "The operation has timed out") > 0 Or InStr(ex.Message, "The remote server returned an error: (500)") > 0 Then
                    MessageBox.Show("The connection timed out or a server error occurred." & vbNewLine & vbNewLine &
                                    "Please check for a slow Internet connection and try again.", "Network error",
                                    MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If

                Return False
            End Try

        End If

    End Function

    ''' <summary>
    ''' When the text contains ", ", it is replaced with the lines from GetAddressForMultiLineBox.
    ''' Setting Lines changes Text and raises this event again; that nested call does nothing only
    ''' if the new text no longer contains ", ".
    ''' </summary>
    Private Sub tbAddress_TextChanged(sender As Object, e As EventArgs) Handles tbDeliveryAddress.TextChanged
        If InStr(tbDeliveryAddress.Text, ", ") > 0 Then
            'change the address to a multiline address and place in the land address textbox
            tbDeliveryAddress.Lines = GetAddressForMultiLineBox(tbDeliveryAddress.Text)
        End If
    End Sub

    ''' <summary>
    ''' Splits the selected line at commas and writes each trimmed part on its own line, then
    ''' appends the postcode in upper case. It works on the text boxes passed in, not the form's own
    ''' fields.
    ''' </summary>
    Sub FillAddressBox(ByVal selectedline As String, ByVal tbaddress As TextBox, ByVal tbPostCode As TextBox)
        tbaddress.Clear()
        'Remove specific commonly wrongly placed spaces from a returned full address
        Dim tempAddress As String()

        tempAddress = Split(selectedline, ",")
        For Each Line As String In tempAddress
            ' A part that is exactly one space is skipped. An empty part would add a blank line,
            ' but Replace collapses the doubled line break. For example, "1 Main St,,Town" becomes
            ' the lines "1 Main St", "Town", then the postcode.
            If Line <> " " Then
                tbaddress.Text = Replace(tbaddress.Text & Trim(Line) & vbCrLf, vbCrLf & vbCrLf, vbCrLf)
            End If
        Next
        tbaddress.Text = tbaddress.Text & UCase(tbPostCode.Text)

        tbaddress.Show()

    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        ' Lets FormClosing accept the next close instead of cancelling it.
        CanClose = True
    End Sub
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        If ValidateImport() = False Then
            CanClose = False
        Else
            CanClose = True
            DialogResult = DialogResult.OK
        End If
        ' Close is always called. When validation fails, CanClose is False, so FormClosing cancels
        ' the close and the form stays open with its error icons. On success, the caller sees
        ' DialogResult.OK.
        Me.Close()
    End Sub
    ''' <summary>
    ''' Each required field sets its own flag and ErrorProvider icon. The result is True only when
    ''' every flag is True. The departure-date questions and the arrival-date check can return False
    ''' early, before the remaining checks run.
    ''' </summary>
    Function ValidateImport() As Boolean

        ErrorProvider1.Clear()
        Dim IsValidMode As Boolean = False
        Dim IsValidFrom As Boolean = False
        Dim IsValidTo As Boolean = False
        Dim IsValidPorts As Boolean = False
        Dim IsValidDelAddress As Boolean = False
        Dim IsPostcodeValid As Boolean = False
        Dim IsDVLAValid As Boolean = False

        ' Validate mode of transport entry
        If ComboBoxMode.Text = String.Empty Then
            ErrorProvider1.SetError(Me.ComboBoxMode, "A mode of transport needs to be entered.")
        Else
            ErrorProvider1.SetError(Me.ComboBoxMode, String.Empty)
            IsValidMode = True
        End If

        ' Validate FROM entry
        If ComboBoxFrom.Text = String.Empty Then
            ErrorProvider1.SetError(Me.ComboBoxFrom, "A departure (From) port needs to be specified.")
        Else
            ErrorProvider1.SetError(Me.ComboBoxFrom, String.Empty)
            IsValidFrom = True
        End If

        ' Validate TO entry
        If ComboBoxTo.Text = String.Empty Then
            ErrorProvider1.SetError(Me.ComboBoxTo, "An arrival (To) port needs to be specified.")
        Else
            ErrorProvider1.SetError(Me.ComboBoxTo, String.Empty)
            IsValidTo = True
        End If

        'Validate DVLA log book ref num entry
        If tbDVLARef.Text = String.Empty Or tbDVLARef.Text = "Awaits" Then
            ErrorProvider1.SetError(Me.tbDVLARef, "A DVLA log book reference number is required.")
        Else
            ErrorProvider1.SetError(Me.tbDVLARef, String.Empty)
            IsDVLAValid = True
        End If

        ' Validate delivery address
        If tbDeliveryAddress.Text = String.Empty Then
            ErrorProvider1.SetError(Me.tbDeliveryAddress, "A delivery address needs to be entered.")
        Else
            ErrorProvider1.SetError(Me.tbDeliveryAddress, String.Empty)
            IsValidDelAddress = True
        End If

        'check postcode to determine if delivery address is in NI
        If tbPostCode.Text.Length >= 2 Then
            Dim Start As String
            Start = tbPostCode.Text.Substring(0, 2)
            If Start <> "BT" Then
                Dim result As Integer = MessageBox.Show("The delivery address postcode supplied does not belong to a Northern Ireland address." & vbNewLine & vbNewLine & "The VAT Payment Scheme only applies to imports to N.I.", "Delivery address query.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                If result = DialogResult.OK Then
                    ErrorProvider1.SetError(Me.tbDeliveryAddress, "Not a valid NI Postcode")
                End If
            Else
                ErrorProvider1.SetError(Me.tbDeliveryAddress, String.Empty)
                IsPostcodeValid = True
            End If
        End If

        'Vehicle cannot be brought into NI exactly on the day it is bought / sold - most likely a date error if so
        If dtpDeparture.Value = Today.Date And IsValidated = False Then
            Dim result As Integer = MessageBox.Show("The date of departure is set to today.  Is this correct?", "Confirmation required.", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If result = DialogResult.No Then
                Me.ActiveControl = dtpDeparture
                ErrorProvider1.SetError(Me.dtpDeparture, "The date of departure is set to today.")
                CanClose = False
                Return False
            End If
            ErrorProvider1.SetError(Me.dtpDeparture, String.Empty)
            IsValidPorts = True
            IsValidated = True
        End If

        ' btnSave holds focus only when validation came from clicking Save. The future-date
        ' question is asked on every such save, and any answer other than Yes ends validation.
        If btnSave.Focused And dtpDeparture.Value.Date > Today.Date Then
            Dim result As Integer = MessageBox.Show("The date of port departure is set into the future." & vbNewLine & vbNewLine & "Is this correct?", "Confirmation required.", MessageBoxButtons.YesNo, MessageBoxIcon.Information)
            If result = DialogResult.Yes Then
            Else
                dtpDeparture.Focus()
                Return False
            End If
        End If
        'port details are not compulsory in the database (TO-FROM-DATES AND DATE OF ARRIVAL) - so a complete set MAY be entered
        IsValidPorts = True
        ' Validate date of arrival is not before date of departure

        If dtpArrival.Value.Date < dtpDeparture.Value.Date And dtpArrival.Value.Date <> DateValue("01/01/1900") Then
            MessageBox.Show("The arrival date cannot be earlier than the departure date.", "Correction needed.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.ActiveControl = dtpDeparture
            Return False
        End If

        ' Finally, return True if everything is OK
        Return IsValidMode And IsValidFrom And IsValidTo And IsValidPorts And IsValidDelAddress And IsPostcodeValid And IsDVLAValid

    End Function

    Private Sub fmImported_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' Every close, including from the title bar, is cancelled while CanClose is False. The
        ' address-label timer is stopped only when the close goes ahead.
        e.Cancel = Not CanClose
        If Not e.Cancel Then labelTimer.Stop()
    End Sub

    ''' <summary>
    ''' The three buttons share one hover style through EnterButton and LeaveButton.
    ''' </summary>
    Private Sub btnGetAddress_MouseEnter(sender As Object, e As EventArgs) Handles btnGetAddress.MouseEnter, btnRevaluation.MouseEnter, btnUndo.MouseEnter
        EnterButton(sender)
    End Sub

    Private Sub btnGetAddress_MouseLeave(sender As Object, e As EventArgs) Handles btnGetAddress.MouseLeave, btnRevaluation.MouseLeave, btnUndo.MouseLeave
        LeaveButton(sender)
    End Sub
    Private Sub btnCancel_MouseEnter(sender As Object, e As EventArgs) Handles btnCancel.MouseEnter

        EnterRedButton(sender)
    End Sub
    Private Sub btnCancel_MouseLeave(sender As Object, e As EventArgs) Handles btnCancel.MouseLeave


        LeaveRedButton(sender)
    End Sub
    Private Sub btnSave_MouseEnter(sender As Object, e As EventArgs) Handles btnSave.MouseEnter
        EnterGreenButton(sender)
    End Sub
    Private Sub btnSave_MouseLeave(sender As Object, e As EventArgs) Handles btnSave.MouseLeave
        LeaveGreenButton(sender)
    End Sub
    Private Sub ToolTip1_Popup(ByVal sender As Object, ByVal e As PopupEventArgs) Handles ToolTip1.Popup
        'Trap if there is no tooltip.
        ToolStripStatusLabel1.Text = ToolTip1.GetToolTip(e.AssociatedControl)
        ' The status strip shows the current tooltip text. A tooltip whose text is a single space
        ' turns the whole ToolTip1 component off.
        If ToolStripStatusLabel1.Text = " " Then
            ToolTip1.Active = False
        End If
    End Sub

    ''' <summary>
    ''' Returns True only when today is strictly later than the date three months on. DateAdd clamps
    ''' to the end of a shorter month, so day 30 plus three months can land on day 28. On that
    ''' boundary day itself the result is still False.
    ''' </summary>
    Public Function ThreeMonthCheck(ThisDate As Date) As Boolean
        Dim ThreeMonth As Date = DateAdd(DateInterval.Month, 3, ThisDate.Date)
        If Today.Date > ThreeMonth Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Toggles lbl3Months every 65 ms. Counter counts the ticks.
    ''' </summary>
    Public Sub Flash3MonthLabel()
        labelTimer3months.Interval = 65
        AddHandler labelTimer3months.Tick, AddressOf labelTimer3months_Tick
        labelTimer3months.Start()
    End Sub
    Public labelTimer3months As Timer = New Timer()
    Private Sub labelTimer3months_Tick(ByVal sender As Object, ByVal e As EventArgs)
        Counter += 1
        lbl3Months.Visible = Not lbl3Months.Visible
        ' After 30 toggles (about two seconds), the timer stops and the label is left visible.
        ' While it flashes, lbl3Months_VisibleChanged blinks the revaluation button text in step.
        If Counter = 30 Then
            labelTimer3months.Stop()
            lbl3Months.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' listbox1 and tbDeliveryAddress share space on the form, and z-order decides which one shows.
    ''' A double-click with no selection just brings the address box back to the front. Any
    ''' exception in this handler is ignored.
    ''' </summary>
    Private Sub listbox1_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles listbox1.MouseDoubleClick
        Try
            If listbox1.SelectedItems.Count = 0 Then
                listbox1.SendToBack()
                tbDeliveryAddress.BringToFront()
            Else
                Dim selectedLine As String = listbox1.SelectedItem.ToString()
                listbox1.SendToBack()
                FillAddressBox(selectedLine, tbDeliveryAddress, tbPostCode)

                tbDeliveryAddress.BringToFront()
                ' Stops the flashing started by FlashLabel.
                labelTimer.Stop()
                lblSelectAddress.Hide()
            End If
        Catch ex As Exception

        End Try

    End Sub
    Public labelTimer As Timer = New Timer()
    Private Sub FlashLabel()
        ' 650 ms per toggle. It runs until an address is double-clicked or the form closes.
        labelTimer.Interval = 650
        ' Removing the handler before adding it keeps exactly one handler attached, so repeated
        ' lookups do not make the label toggle faster.
        RemoveHandler labelTimer.Tick, AddressOf labelTimer_Tick
        AddHandler labelTimer.Tick, AddressOf labelTimer_Tick
        labelTimer.Start()
    End Sub
    Private Sub labelTimer_Tick(ByVal sender As Object, ByVal e As EventArgs)
        lblSelectAddress.Visible = Not lblSelectAddress.Visible
    End Sub
    ''' <summary>
    ''' Set by ValidateImport once the user confirms a departure date of today.
    ''' </summary>
    Public IsValidated As Boolean
    ''' <summary>
    ''' Tick count for the three-month label flash. It is never reset, so a second Flash3MonthLabel
    ''' run would miss the count of 30.
    ''' </summary>
    Public Counter As Integer = 0
    Public IsNewNIDealer As Boolean = False
    Private Sub HelpPaymentSchemeSIV_Click(sender As Object, e As EventArgs) Handles HelpPaymentSchemeSIV.Click
        Dim f As New fmHelpCalculatePaymentRefundScheme
        f.ShowDialog()
    End Sub

    Private Sub btnArrivalDate_MouseEnter(sender As Object, e As EventArgs) Handles btnArrivalDate.MouseEnter
        EnterButton(sender)

    End Sub
    Private Sub btnArrivalDate_MouseLeave(sender As Object, e As EventArgs) Handles btnArrivalDate.MouseLeave
        LeaveButton(sender)

    End Sub

    Private Sub btnArrivalDate_MouseClick(sender As Object, e As MouseEventArgs) Handles btnArrivalDate.MouseClick
        ' Sets the arrival date to today and swaps the set button for the clear label.
        btnArrivalDate.Hide()
        dtpArrival.Value = Today.Date
        lblClearArrivalDatelbl.Show()

    End Sub

    Private Sub lblClearArrivalDatelbl_Click(sender As Object, e As EventArgs) Handles lblClearArrivalDatelbl.Click
        lblClearArrivalDatelbl.Hide()
        btnArrivalDate.Show()
        ' Restores the placeholder date that ValidateImport treats as "no arrival date".
        dtpArrival.Value = DateValue("01/01/1900")

    End Sub

    Private Sub btnArrivalDate_VisibleChanged(sender As Object, e As EventArgs) Handles btnArrivalDate.VisibleChanged
        ' Keeps the set button and the clear label from showing at the same time.
        If btnArrivalDate.Visible = True Then
            lblClearArrivalDatelbl.Hide()
        End If
    End Sub
    ''' <summary>
    ''' Must be set before the form loads, since Load and the revaluation handlers look up rows by
    ''' it.
    ''' </summary>
    Public StockNumber As Integer
    ''' <summary>
    ''' FormClosing cancels any close while this is False. Save, Cancel, revaluation and undo set
    ''' it.
    ''' </summary>
    Public CanClose As Boolean = False
    Public Class Revaluation
        Public Property Figure As Decimal
        Public Property RevalueDate As Date
        Public Property Reason As String
    End Class

    ''' <summary>
    ''' When there is no NIDealer row, the controls keep their designer values and no revaluation
    ''' state is shown.
    ''' </summary>
    Private Sub fmImported_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim purchaseRow As PurchaseInvoiceRow = ds.PurchaseInvoice.FindByStockNumber(StockNumber)

        Dim ni As NIDealerRow = ds.NIDealer.FindByStockNumber(StockNumber)

        If ni Is Nothing Then Exit Sub
        ComboBoxFrom.Text = ni.FromPort
        ComboBoxTo.Text = ni.ToPort
        dtpDeparture.Value = ni.DepartureDate.Date
        ' An ArrivalDate equal to Date.MinValue leaves the picker at its current value.
        If ni.ArrivalDate <> Date.MinValue Then dtpArrival.Value = ni.ArrivalDate.Date
        tbDeliveryAddress.BringToFront()
        tbDeliveryAddress.Text = ni.DeliveryAddress
        tbPostCode.Text = ni.DeliveryAddressPostCode
        ComboBoxMode.Text = ni.ModeOfTransport
        tbDVLARef.Text = ni.DVLALogBookRefNo


        Dim PurchaseDate As Date

        ' A null or zero figure means "not revalued". In that case the revaluation button is
        ' offered only once three months have passed since purchase, with the flashing prompt.
        If ni.IsRevaluationFigureNull OrElse ni.RevaluationFigure = 0 Then
            btnUndo.Visible = False
            PurchaseDate = purchaseRow.DateOfPurchase
            If ThreeMonthCheck(purchaseRow.DateOfPurchase.Date) Then
                btnRevaluation.Show()
                Flash3MonthLabel()
            Else
                btnRevaluation.Hide()
            End If
        Else
            Dim Reason As String
            ' The summary shows only the first word of the reason. For example, "Market price
            ' fell" becomes "Market...". The hover tooltip shows the full text.
            Dim index As Integer = ni.RevaluationReason.IndexOf(" ")
            If index <> -1 Then
                Reason = ni.RevaluationReason.Substring(0, index) & "..."
            Else
                Reason = ni.RevaluationReason
            End If
            PurchaseDate = ni.RevaluationDate
            lbl3Months.Text = "This vehicle was revalued on " & FormatDateTime(ni.RevaluationDate, DateFormat.LongDate) & " from " & FormatCurrency(purchaseRow.SIV, 2, True, False, True) & " to " & FormatCurrency(ni.RevaluationFigure, 2, True, False, True) & "." & vbNewLine & vbNewLine & "Reason for revaluation: " & Reason
            lbl3Months.Show()
            btnUndo.Visible = True

        End If

    End Sub

    Private Sub btnRevaluation_Click(sender As Object, e As EventArgs) Handles btnRevaluation.Click

        Dim f As New fmRevalue
        Dim ni As NIDealerRow = ds.NIDealer.FindByStockNumber(StockNumber)

        If ni Is Nothing Then Exit Sub
        Dim purchaseRow As PurchaseInvoiceRow = ds.PurchaseInvoice.FindByStockNumber(StockNumber)

        f.StockNumber = ni.StockNumber

        f.Text = "Revaluation for Stock number " & StockNumber.ToString & "."
        f.lblCurrentSIV.Text = FormatCurrency(purchaseRow.SIV, 2, True, False, True)
        If Not ni.IsRevaluationFigureNull Then f.tbAmount.Text = FormatCurrency(ni.RevaluationFigure, 2, True, False, True)


        ' On OK, the figure, reason and today's date are written to the row and saved. The form
        ' closes whichever button was pressed, unless the save fails.
        If f.ShowDialog = DialogResult.OK Then
            ' The amount text is converted with CDec, and an exception there is not caught here.
            ' The reason is "Depreciation" or the free text, depending on which radio button is
            ' checked.
            ni.RevaluationFigure = CDec(f.tbAmount.Text)
            If f.radbtnDepreciation.Checked Then
                ni.RevaluationReason = "Depreciation"
                f.tbReason.Visible = False
            End If
            If f.radbtnOther.Checked Then
                f.tbReason.Visible = True
                ni.RevaluationReason = f.tbReason.Text
            End If
            ni.RevaluationDate = Today.Date
            Try
                ' EndEdit commits pending edits on the binding source before the adapter writes
                ' the row to the database. A failed write shows the error and leaves both forms
                ' open.
                NIDealerSource.EndEdit()
                NIDealerTableAdapter.Update(ni)
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End Try
        End If
        ' Reached whether the dialog returned OK or not, so the form closes either way unless the
        ' save failed.
        CanClose = True
        f.Close()
        Me.Close()
    End Sub

    Private Sub btnUndo_Click(sender As Object, e As EventArgs) Handles btnUndo.Click
        Dim ni As NIDealerRow = ds.NIDealer.FindByStockNumber(StockNumber)

        ' A zero figure makes Load treat the vehicle as not revalued on the next open. The date is
        ' set to a placeholder and the reason is emptied.
        ni.RevaluationFigure = 0
        ni.RevaluationDate = #1/1/1900#
        ni.RevaluationReason = ""
        NIDealerSource.EndEdit()
        NIDealerTableAdapter.Update(ni)
        CanClose = True
        ' The form closes first, and the confirmation box appears after that.
        Me.Close()

        MessageBox.Show("Revaluation cancelled successfully.")
    End Sub

    Private Sub lbl3Months_VisibleChanged(sender As Object, e As EventArgs) Handles lbl3Months.VisibleChanged
        ' The revaluation button text follows the label's visibility, so during the flash the text
        ' blinks with it.
        If lbl3Months.Visible = True Then
            btnRevaluation.Text = "Revalue this vehicle."
        Else
            btnRevaluation.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Holds the most recent hover tooltip. It is disposed before a new one is built on each hover,
    ''' so tooltips do not pile up.
    ''' </summary>
    Private hoverToolTip As ToolTip
    Private Sub lbl3Months_MouseHover(sender As Object, e As EventArgs) Handles lbl3Months.MouseHover
        Dim ni As NIDealerRow = ds.NIDealer.FindByStockNumber(StockNumber)
        If ni.IsRevaluationFigureNull Then
        Else
            ' Only a positive figure gets a tooltip. A null or zero figure shows none.
            If ni.RevaluationFigure > 0 Then
                If hoverToolTip IsNot Nothing Then hoverToolTip.Dispose()
                Dim toolTip1 As New ToolTip()
                hoverToolTip = toolTip1
                toolTip1.ToolTipTitle = "Revaluation reason: -"
                toolTip1.UseFading = True
                toolTip1.UseAnimation = True
                toolTip1.IsBalloon = True
                toolTip1.ShowAlways = True

                'force toolTip text to be displayed whether Or Not control is active.
                toolTip1.AutoPopDelay = 5000
                toolTip1.InitialDelay = 0
                toolTip1.ReshowDelay = 0

                'Set up the tooltip text for the object.
                toolTip1.SetToolTip(lbl3Months, ni.RevaluationReason)
            End If
        End If

    End Sub

    Private Sub tbDVLARef_Enter(sender As Object, e As EventArgs) Handles tbDVLARef.Enter
        ' Clears the "Awaits" placeholder when the box gains focus, so the user types into an
        ' empty box.
        If tbDVLARef.Text = "Awaits" Then
            tbDVLARef.Clear()
        End If
    End Sub
End Class
