' Validates the purchase invoice form, prints the invoice through Crystal Reports and steps
' between records, either in the purchase invoice list bound to PISource or in the SOR vehicle
' list bound to SorSource. Each navigation click picks its path from the stock number box,
' validates with ValidatePIForm, saves the current record through fm1, moves the binding source
' and reloads the form. EnableNavButtons then enables the buttons from the new position. The red
' fore colour of btnImported serves as a shared flag: NavigatePI sets it from the row's GBtoNI
' value, and ValidatePIForm and NavigatePI read it to decide whether a selling price is needed and
' whether to clear the radio buttons.
Imports CrystalDecisions.CrystalReports.Engine
Imports System.IO
Imports System.Net.Mail
Imports System.Windows
Imports Newtonsoft.Json
Imports ZipForge

Partial Public Class fmPI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs only when the stock number box shows "N/A", which is the same text the click handlers
    ''' treat as the SOR path. If the vehicle found by registration has an empty Model but a
    ''' non-empty DESC, DESC is copied into Model. Any exception is logged with AddLogOnLine and not
    ''' rethrown, so the caller carries on either way.
    ''' </summary>
    Public Sub SetSorModelData(ByVal Registration As String)
        Try
            If tbStockNumber.Text = "N/A" Then
                Dim VehicleRow As MTAv3DataSet.SORVehiclesRow = ds.SORVehicles.FindByReg(Registration)
                If VehicleRow Is Nothing = False Then
                    If VehicleRow.Model = String.Empty Then
                        If VehicleRow.DESC <> String.Empty Then
                            VehicleRow.Model = VehicleRow.DESC

                            ' EndEdit commits pending edits on SorSource before the table adapter
                            ' writes the row, so the copied Model is part of that update.
                            SorSource.EndEdit()
                            SorTableAdapter.Update(VehicleRow)

                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            AddLogOnLine(ex.Message & " fmPI 109. Version: " & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the caption from the stock number, for example 1234 gives "Purchase Invoice Details
    ''' for Stock Number 1234".
    ''' </summary>
    Public Function SetPIBarText(ByVal StockNumber As Integer) As String

        SetPIBarText = "Purchase Invoice Details for Stock Number " & StockNumber.ToString

    End Function

    ''' <summary>
    ''' Checks the required fields and the date and price prompts, and returns True only when every
    ''' field flag is set. Each field gets an ErrorProvider1 message or has it cleared, so all
    ''' failing fields are marked at once. A date or price prompt answered against continuing
    ''' returns False straight away, with focus moved to the control concerned. ForNewSI adds the
    ''' selling price check for vehicles whose btnImported text is red.
    ''' </summary>
    Public Function ValidatePIForm(ByVal ForNewSI As Boolean) As Boolean
        ErrorProvider1.Clear()

        Dim MakeIsValid As Boolean = False
        Dim ModelIsValid As Boolean = False
        Dim RegistrationIsValid As Boolean = False
        Dim SupplierIsValid As Boolean = False
        Dim SIVOK As Boolean = False
        Dim RRPOK As Boolean = False

        ' The placeholder text "Not entered" counts as empty here.
        If tbSIV.Text = String.Empty Or tbSIV.Text = "Not entered" Then
            ErrorProvider1.SetError(tbSIV, "An SIV value is required.")
        Else
            ErrorProvider1.SetError(tbSIV, String.Empty)
            SIVOK = True
        End If

        'Cannot have a zero SIV value
        If IsNumeric(tbSIV.Text) And tbSIV.Text <> "" Then
            If CDec(tbSIV.Text) = 0 Then
                ErrorProvider1.SetError(tbSIV, "The SIV value cannot be zero.")
                SIVOK = False
            Else
                ErrorProvider1.SetError(tbSIV, String.Empty)
                SIVOK = True
            End If
        End If

        If tbRRP.Text = String.Empty Then
            ErrorProvider1.SetError(tbRRP, "An price is required.")
        Else
            ErrorProvider1.SetError(tbRRP, String.Empty)
            RRPOK = True
        End If

        If tbMake.Text = String.Empty Then
            ErrorProvider1.SetError(tbMake, "A Make is required to continue.")
        Else
            ErrorProvider1.SetError(tbMake, String.Empty)
            MakeIsValid = True
        End If

        If tbModel.Text = String.Empty Then
            ErrorProvider1.SetError(tbModel, "A Model is required to continue.")
        Else
            ErrorProvider1.SetError(tbModel, String.Empty)
            ModelIsValid = True
        End If

        If tbRegistration.Text = String.Empty Then
            ErrorProvider1.SetError(tbRegistration, "A vehicle registration is required to continue.")
        Else
            ErrorProvider1.SetError(tbRegistration, String.Empty)
            RegistrationIsValid = True
        End If

        ' The supplier counts as chosen when either the contact label or the company label has
        ' text; only both being blank fails.
        If lblSupplierContact.Text = String.Empty And lblSupplierCompany.Text = String.Empty Then
            ErrorProvider1.SetError(btnSelectSupplier, "Supplier details are required to continue.")
        Else
            ErrorProvider1.SetError(btnSelectSupplier, String.Empty)
            SupplierIsValid = True
        End If

        ' The cover text is refreshed from the picker and parsed back with CDate, so the
        ' comparison uses the date part only. A registration date of today therefore triggers the
        ' prompt whatever the picker's time is.
        tbRegDateCover.Text = FormatDateTime(dtpkrDateReg.Value, DateFormat.LongDate)
        If CDate(tbRegDateCover.Text) = Today.Date Then
            If MessageBox.Show("The date of first registration is set to today.  Is this correct?", "Confirmation required.", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
                Me.ActiveControl = Me.dtpkrDateReg
                Return False
            End If
        End If

        If dtpkrDateOfPurchase.Value > Today.Date Then
            If MessageBox.Show("The date of purchase is set into the future. Is this correct?", "Confirmation required.", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
                Me.ActiveControl = Me.dtpkrDateOfPurchase
                Return False
            End If
        End If

        ' The future registration date prompt only appears while btnSave has focus, so it does not
        ' stop navigation saves.
        If btnSave.Focused And Me.dtpkrDateReg.Value.Date > Today.Date Then
            If MessageBox.Show("The date of first registration is set into the future." & vbCrLf & vbCrLf & "Is this correct?", "Confirmation required.", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.Yes Then
            Else
                Me.dtpkrDateReg.Focus()
                Return False
            End If
        End If

        If ForNewSI Then
            ' A red btnImported marks a GBtoNI vehicle. Such a vehicle needs a trade or retail
            ' price whichever button is pressed in the prompt; OK only moves focus to tbRRP before
            ' returning False.
            If btnImported.ForeColor = Color.Red Then
                If tbTradePrice.Text = "" And tbRRP.Text = "" Then
                    If MessageBox.Show("Either a retail or trade price needs to be entered to continue.", "A selling price has not been supplied.", MessageBoxButtons.OKCancel) = DialogResult.OK Then
                        Me.ActiveControl = Me.tbRRP

                    End If

                    Return False
                End If

                ' This catches text that is present but not numeric in both price boxes. Text in
                ' only one box passes, as long as the other box holds a number.
                If Not IsNumeric(tbTradePrice.Text) And Not IsNumeric(tbRRP.Text) Then
                    If MessageBox.Show("Either a retail or trade price needs to be entered to continue.", "A selling price has not been supplied.", MessageBoxButtons.OKCancel) = DialogResult.OK Then
                        Me.ActiveControl = Me.tbRRP

                    End If

                    Return False
                End If

            End If 'could be an SOR vehicle, in which case don't need price!

        End If

        Return MakeIsValid And ModelIsValid And RegistrationIsValid And SupplierIsValid And SIVOK And RRPOK

    End Function

    ''' <summary>
    ''' Disables the nine header buttons on fm1 and then re-enables the button passed in. The result
    ''' is that only that header button stays usable, if it is one of the nine.
    ''' </summary>
    Public Sub DisableHeaderButtons(ByVal HeaderButton As Button)
        fm1.btnHeaderCashBookPayments.Enabled = False
        fm1.btnHeaderFinance.Enabled = False
        fm1.btnHeaderCashbook.Enabled = False
        fm1.btnHeaderContacts.Enabled = False
        fm1.btnHeaderReports.Enabled = False
        fm1.btnHeaderCategories.Enabled = False
        fm1.btnHeaderInStock.Enabled = False
        fm1.btnHeaderEXStock.Enabled = False
        fm1.btnHeaderSorStock.Enabled = False

        HeaderButton.Enabled = True

    End Sub

    ''' <summary>
    ''' Loads the purchase invoice report for the stock number, fills its parameters from the
    ''' invoice row and mysettings, and shows it modally in an fmReport window. Nothing happens when
    ''' no invoice row exists for the stock number. Both the report and the window are disposed in
    ''' the Finally block whatever the outcome.
    ''' </summary>
    Public Sub PrintPurchaseInvoice(ByVal StockNumber As Integer)
        Dim r As New fmReport
        Dim report As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim PIRow As MTAv3DataSet.PurchaseInvoiceRow = Nothing
        PIRow = ds.PurchaseInvoice.FindByStockNumber(StockNumber)

        If PIRow Is Nothing Then
            Exit Sub
        End If


        Try
            If mysettings.NIDealer Then
                DownloadReportNI("PurchaseInvoicea.rpt")
                report.FileName = "rassdk://" & My.Application.Info.DirectoryPath & "\ReportsNI\PurchaseInvoicea.rpt"
            Else
                report.FileName = "rassdk://" & My.Application.Info.DirectoryPath & "\Reports\PurchaseInvoice.rpt"
            End If
            report.SetDataSource(ds)
        Catch ex As Exception
            MessageBox.Show(ex.Message & "fmPI - 257")

        End Try

        Try
            With r
                .Text = "Purchase Invoice."
                report.Refresh()
                report.SetParameterValue("StockNumber", StockNumber)
                ' A null GBtoNI is stored as 0 on the row before the report reads it.
                If PIRow.IsGBtoNINull Then PIRow.GBtoNI = 0
                If mysettings.NIDealer Then
                    report.SetParameterValue("NIStockNumber", StockNumber)
                    ' The NIDealer table is refilled from the database on each print, so the
                    ' shipping details come from current data. With no matching row, both dates
                    ' default to today and the text parameters to empty strings.
                    NIDealerTableAdapter.Fill(ds.NIDealer)
                    Dim NIRow As MTAv3DataSet.NIDealerRow = ds.NIDealer.FindByStockNumber(StockNumber)
                    If NIRow Is Nothing Then
                        report.SetParameterValue("NIDepartureDate", Today)
                        report.SetParameterValue("NIArrivalDate", Today)
                        report.SetParameterValue("NIFromPort", "")
                        report.SetParameterValue("NIToPort", "")
                        report.SetParameterValue("NIModeOfTransport", "")
                        report.SetParameterValue("NIDeliveryAddress", "")
                    Else
                        report.SetParameterValue("NIDepartureDate", NIRow.DepartureDate.Date)
                        report.SetParameterValue("NIArrivalDate", NIRow.ArrivalDate.Date)
                        report.SetParameterValue("NIFromPort", NIRow.FromPort)
                        report.SetParameterValue("NIToPort", NIRow.ToPort)
                        report.SetParameterValue("NIModeOfTransport", NIRow.ModeOfTransport)
                        report.SetParameterValue("NIDeliveryAddress", NIRow.DeliveryAddress)
                    End If
                End If
                If mysettings Is Nothing Then
                    Exit Sub
                End If
                ' Settings that are null fall back to defaults: headings are shown, the VAT number
                ' becomes a single space and the bottom lines become empty.
                If mysettings.IsShowReportHeadingsNull Then mysettings.ShowReportHeadings = True
                ' The two footer lines are copied onto the invoice row, because the report takes
                ' them from the data source and not from parameters.
                If mysettings.IsPurchaseInvoiceBottomLineOneNull Then
                    PIRow.PurchaseInvoiceBottomLineOne = String.Empty
                Else
                    PIRow.PurchaseInvoiceBottomLineOne = mysettings.PurchaseInvoiceBottomLineOne
                End If
                If mysettings.IsPurchaseInvoiceBottomLineTwoNull Then
                    PIRow.PurchaseInvoiceBottomLineTwo = String.Empty
                Else
                    PIRow.PurchaseInvoiceBottomLineTwo = mysettings.PurchaseInvoiceBottomLineTwo
                End If

                If mysettings.IsDealer_VATNumberNull Then
                    report.SetParameterValue("VATRegistrationNumber", " ")
                Else
                    report.SetParameterValue("VATRegistrationNumber", mysettings.Dealer_VATNumber)

                End If
                If mysettings.IsShowReportHeadingsNull Then
                    report.SetParameterValue("ShowReportHeadings", True)
                Else
                    report.SetParameterValue("ShowReportHeadings", mysettings.ShowReportHeadings)
                End If
                If PIRow.IsSupplierVATRegNull Then
                    report.SetParameterValue("SuppliersVATNumber", "")
                Else
                    report.SetParameterValue("SuppliersVATNumber", PIRow.SupplierVATReg)
                End If

                .CrystalReportViewer1.ReportSource = report
                .CrystalReportViewer1.Zoom(2)
                Try
                    .ShowDialog()
                    report.Dispose()
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Error printing PI report.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    AddLogOnLine(ex.Message & " pi1335 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
                End Try
            End With
        Catch ex As Exception
            ' A failure to load the Crystal Reports engine assembly is reported through
            ' NotifyCrystalReportsNotInstalled. Every other error is shown and logged.
            If InStr(ex.Message, "Could not load file or assembly 'CrystalDecisions.CrystalReports.Engine", CompareMethod.Binary) > 0 Then
                NotifyCrystalReportsNotInstalled(ex.Message, "")
            Else
                MessageBox.Show(ex.Message, "Error fmPI-475", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                AddLogOnLine(ex.Message & " pi1344 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
            End If
        Finally
            report.Dispose()
            r.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' When the first registration date was looked up, the picker is hidden behind a text box
    ''' showing the date in long format, so it can't be edited. Otherwise the picker is shown and
    ''' the cover is cleared.
    ''' </summary>
    Private Sub SetDateBox()

        If cbFirstRegLookedUp.Checked = True Then
            tbRegDateCover.Text = FormatDateTime(dtpkrDateReg.Value, DateFormat.LongDate)
            tbRegDateCover.Visible = True
            dtpkrDateReg.Visible = False
        Else
            tbRegDateCover.Text = String.Empty
            tbRegDateCover.Visible = False
            dtpkrDateReg.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Colours each of the nine looked-up fields LemonChiffon when its matching "looked up" check
    ''' box is ticked and White when it is not.
    ''' </summary>
    Private Sub SetAllFetchedColours()
        SetFetchColours(cbCCLookedUp, tbEngcc)
        SetFetchColours(cbDoorsLookedUp, tbDrs)
        SetFetchColours(cbEngineNoLookedUp, tbEngineNo)
        SetFetchColours(cbFuelLookedUp, tbFuel)
        SetFetchColours(cbForwardGearsCountLookedUp, tbGears)
        SetFetchColours(cbMakeLookedUp, tbMake)
        SetFetchColours(cbModelLookedUp, tbModel)
        SetFetchColours(cbSeatsLookedUp, tbSeats)
        SetFetchColours(cbVINlookedup, tbChassisNo)

    End Sub

    ''' <summary>
    ''' Returns the mileage with thousands grouping and no decimals, or an empty string for zero,
    ''' blank or non-numeric input. For example, "12345" gives "12,345". CInt rounds fractions to
    ''' the nearest even number, so "12345.5" gives "12,346". A value beyond the Integer range makes
    ''' CInt throw, and this method does not catch it.
    ''' </summary>
    Private Function SetMileageFormat(ByVal MileageString As String) As String
        Dim Mileage As Integer

        If IsNumeric(MileageString) And MileageString <> "" Then
            Mileage = CInt(MileageString)
        End If
        If Mileage = 0 Then
            Return String.Empty
        Else
            Return FormatNumber(Mileage, 0, TriState.False, TriState.False, TriState.True)
        End If
    End Function

    Private Sub btnFirst_Click(sender As Object, e As EventArgs) Handles btnFirst.Click

        ' A numeric stock number selects purchase invoice navigation; anything else, such as
        ' "N/A", selects SOR navigation. The other three buttons use the same test.
        If IsNumeric(tbStockNumber.Text) And tbStockNumber.Text <> "" Then
            NavigatePI(btnFirst)
        Else
            NavigateSOR(btnFirst)
        End If

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub btnLast_Click(sender As Object, e As EventArgs) Handles btnLast.Click

        If IsNumeric(tbStockNumber.Text) And tbStockNumber.Text <> "" Then
            NavigatePI(btnLast)
        Else
            NavigateSOR(btnLast)
        End If

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub btnPrevious_Click(sender As Object, e As EventArgs) Handles btnPrevious.Click
        If IsNumeric(tbStockNumber.Text) And tbStockNumber.Text <> "" Then
            NavigatePI(btnPrevious)
        Else
            NavigateSOR(btnPrevious)
        End If

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnNext_Click(sender As Object, e As EventArgs) Handles btnNext.Click
        If IsNumeric(tbStockNumber.Text) And tbStockNumber.Text <> "" Then
            NavigatePI(btnNext)
        Else
            NavigateSOR(btnNext)
        End If

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Leaves without saving or moving when the registration box is empty, when no SOR vehicle
    ''' matches it, or when validation fails. Otherwise it saves through fm1.SaveSOR, moves
    ''' SorSource and reloads the form through fm1.LoadSORState.
    ''' </summary>
    Private Sub NavigateSOR(ByVal NavButton As Button)
        Dim VehicleRow As MTAv3DataSet.SORVehiclesRow
        If tbRegistration.Text <> "" Then
            VehicleRow = ds.SORVehicles.FindByReg(tbRegistration.Text)
            If VehicleRow Is Nothing = True Then
                Exit Sub
            End If
        Else
            Exit Sub
        End If

        If ValidatePIForm(False) = False Then
            Exit Sub
        End If

        fm1.SaveSOR(VehicleRow, Me, False)

        ' The buttons move the opposite way along the binding source: btnNext goes towards
        ' position 0 and btnFirst to the last position. EnableNavButtons follows the same mapping.
        If NavButton.Name = "btnNext" Then
            SorSource.MovePrevious()
        ElseIf NavButton.Name = "btnPrevious" Then
            SorSource.MoveNext()
        ElseIf NavButton.Name = "btnFirst" Then
            SorSource.MoveLast()
        ElseIf NavButton.Name = "btnLast" Then
            SorSource.MoveFirst()
        End If

        EnableNavButtons(False)
        fm1.LoadSORState(Me, tbRegistration.Text, False)
        If DateTimePickerMOT.Visible = True Then
            CheckMOTDate(DateTimePickerMOT)
        End If

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' The current row takes the visible MOT expiry date before validation and the save, so the
    ''' date is stored even if the user never left the picker. If validation fails, nothing is saved
    ''' or moved.
    ''' </summary>
    Private Sub NavigatePI(ByVal NavButton As Button)
        Dim PIRow As MTAv3DataSet.PurchaseInvoiceRow = CType(CType(PISource.Current, DataRowView).Row, MTAv3DataSet.PurchaseInvoiceRow)
        If DateTimePickerMOT.Visible = True Then
            PIRow.MOTExpiryDate = DateTimePickerMOT.Value.Date
        End If


        If ValidatePIForm(False) = False Then
            Exit Sub
        End If

        fm1.SavePI(PIRow, Me, False)

        If NavButton.Name = "btnNext" Then
            PISource.MovePrevious()
        ElseIf NavButton.Name = "btnPrevious" Then
            PISource.MoveNext()
        ElseIf NavButton.Name = "btnFirst" Then
            PISource.MoveLast()
        ElseIf NavButton.Name = "btnLast" Then
            PISource.MoveFirst()
        End If

        EnableNavButtons(True)

        ' The row is read again from PISource after the move, because the earlier reference still
        ' points at the record that was just saved.
        PIRow = CType(CType(PISource.Current, DataRowView).Row, MTAv3DataSet.PurchaseInvoiceRow)
        fm1.LoadPIState(PIRow, Me, False)
        ' The row is looked up by the stock number now showing in the form, and its GBtoNI value
        ' sets btnImported red (value 1) or normal. A null GBtoNI is first stored as 0.
        Dim TestRow As MTAv3DataSet.PurchaseInvoiceRow = ds.PurchaseInvoice.FindByStockNumber(CInt(tbStockNumber.Text))
        If TestRow.IsGBtoNINull Then
            TestRow.GBtoNI = 0
        End If
        If TestRow.GBtoNI = 1 Then
            ChangeButtonFontToRed(btnImported, CInt(tbStockNumber.Text))
        Else
            ChangeButtonFontToNormal(btnImported, CInt(tbStockNumber.Text))
        End If
        ' A numeric part-exchange stock number is shown underlined with a hand cursor; any other
        ' text is shown plain.
        If IsNumeric(lblPXStockNo.Text) And lblPXStockNo.Text <> "" Then
            lblPXStockNo.Font = New Font(FontFamily.GenericSansSerif, 8.25F, FontStyle.Underline)
            lblPXStockNo.Cursor = Cursors.Hand
        Else
            lblPXStockNo.Font = New Font(FontFamily.GenericSansSerif, 8.25F, FontStyle.Regular)
            lblPXStockNo.Cursor = Cursors.Default
        End If

        If DateTimePickerMOT.Visible = True Then
            CheckMOTDate(DateTimePickerMOT)
        End If

        ' Both radio buttons are cleared for a red btnImported vehicle, so neither answer shows as
        ' selected.
        If btnImported.ForeColor = Color.Red Then
            radbtnNo.Checked = False
            radbtnYes.Checked = False
        End If

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Commits pending edits on PISource and writes the invoice row for the given stock number
    ''' through PITableAdapter. Errors are logged without the stack trace and are not rethrown.
    ''' </summary>
    Private Sub SaveNavPI(ByVal PIStockNumber As Integer)
        Try
            Dim PIRow As MTAv3DataSet.PurchaseInvoiceRow = Nothing
            PIRow = ds.PurchaseInvoice.FindByStockNumber(PIStockNumber)
            PISource.EndEdit()
            PITableAdapter.Update(PIRow)
        Catch ex As Exception
            AddLogOnLine(ex.Message & " Error on SaveNavPI. fmPI-3627 Version:" & My.Application.Info.Version.ToString, "", LogCode.CodeError, 0)

        End Try
    End Sub

    ''' <summary>
    ''' Sets the four buttons from the position in PISource when IsPI is True, otherwise from
    ''' SorSource. This follows the reversed move mapping: at position 0 Next and Last are disabled,
    ''' and at the last position First and Previous are disabled. For example, with Count 5 and
    ''' Position 4, only Next and Last are enabled. A list of one record matches the position 0
    ''' branch first.
    ''' </summary>
    Public Sub EnableNavButtons(ByVal IsPI As Boolean)
        If IsPI Then
            If PISource.Position = 0 Then
                btnFirst.Enabled = True
                btnPrevious.Enabled = True
                btnNext.Enabled = False
                btnLast.Enabled = False
            ElseIf PISource.Position = PISource.Count - 1 Then
                btnFirst.Enabled = False
                btnPrevious.Enabled = False
                btnNext.Enabled = True
                btnLast.Enabled = True
            Else
                btnFirst.Enabled = True
                btnPrevious.Enabled = True
                btnNext.Enabled = True
                btnLast.Enabled = True
            End If
        Else
            If SorSource.Position = 0 Then
                btnFirst.Enabled = True
                btnPrevious.Enabled = True
                btnNext.Enabled = False
                btnLast.Enabled = False
            ElseIf SorSource.Position = SorSource.Count - 1 Then
                btnFirst.Enabled = False
                btnPrevious.Enabled = False
                btnNext.Enabled = True
                btnLast.Enabled = True
            Else
                btnFirst.Enabled = True
                btnPrevious.Enabled = True
                btnNext.Enabled = True
                btnLast.Enabled = True
            End If
        End If
    End Sub

    Private Sub SetFetchColours(ByVal cb As CheckBox, ByVal txtbx As TextBox)
        If cb.Checked = True Then
            txtbx.BackColor = System.Drawing.Color.LemonChiffon
        Else
            txtbx.BackColor = System.Drawing.Color.White
        End If

    End Sub

    ''' <summary>
    ''' Opens supplier selection, prefilled with the contact name if there is one, otherwise the
    ''' company name, otherwise an empty string. The form is refreshed after the wait cursor is set,
    ''' so the form repaints before SelectSupplier runs.
    ''' </summary>
    Public Sub btnSelectSupplier_Click(sender As Object, e As EventArgs) Handles btnSelectSupplier.Click

        Cursor = Cursors.WaitCursor

        If lblSupplierContact.Text <> String.Empty Then

            Refresh()
            SelectSupplier(lblSupplierContact.Text)
        Else
            Refresh()

            If lblSupplierCompany.Text <> String.Empty Then
                SelectSupplier(lblSupplierCompany.Text)
            Else
                SelectSupplier(String.Empty)
            End If
        End If

        Cursor = Cursors.Default

    End Sub

End Class
