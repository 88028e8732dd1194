' Sets up and runs the vehicle record screen for either a purchase invoice (numeric stock number)
' or a sale-or-return vehicle (any other stock number text). On load it decides the mode, shows or
' hides the SIV and margins, and enables navigation only for existing unsold records. It also sets
' the imported button and VAT choice for Northern Ireland dealers. Purchase invoice rows are found
' by stock number and SOR rows by registration; each edit is committed with the binding source's
' EndEdit and then written to the database with the table adapter's Update, in that order. The
' remaining handlers filter key input, save the MOT date and distance unit at once, style buttons,
' and print the SOR agreement through Crystal Reports after saving mileage and price and asking
' for commission terms.
Imports LorroTec.MTAv3DataSet
Imports System.Data.SqlClient
Imports System.Reflection
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports Newtonsoft.Json

Partial Public Class fmPI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A numeric stock number keeps whatever IsPIorSor mode was set before the form loaded. Any
    ''' other text, including an empty box, forces SOR mode, and every later step in this handler
    ''' depends on that choice.
    ''' </summary>
    Public Sub FmPI_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Line 2)
        If IsNumeric(tbStockNumber.Text) Then
            Dim StockNumber As Integer = tbStockNumber.Text
        Else
            IsPIorSor = PIorSor.Sor
        End If

        'Line 3)
        'Replace the address line feeds with commas.
        lblSupplierAddress.Text = Replace(lblSupplierAddress.Text, vbCrLf, ", ")

        'Line 4)
        'Set the colour of the SIV and margins or hide them.
        If Not mysettings.DisplaySIVandMargins Then

            ' Hiding the SIV paints its text in the box's background colour, so the value stays in
            ' the box and can still be typed into. tbSIV_KeyUp uses this to offer to switch the
            ' setting back on.
            tbSIV.ForeColor = SystemColors.Window
            lblRRPMargin.Visible = False
            lblTradeMargin.Visible = False
            lblTradeMarginLabel.Visible = False
            lblRetailMargin.Visible = False

        Else

            tbSIV.ForeColor = SystemColors.WindowText
            lblRRPMargin.Visible = True
            lblTradeMargin.Visible = True
            ' In SOR mode the trade margin label stays hidden even when margins are shown,
            ' although the trade margin value itself is made visible.
            If IsPIorSor = PIorSor.Sor Then
                lblTradeMarginLabel.Visible = False
            Else
                lblTradeMarginLabel.Visible = True
            End If

            lblRetailMargin.Visible = True

        End If

        'Line 6)
        'Establish if record sold or not and disable nav buttons if new PI or sold record.
        If IsNumeric(tbStockNumber.Text) Then
            ' The record counts as sold when the SalesInvoice table has a row whose ExStockNumber
            ' key equals this stock number. With a non-numeric stock number, ViewSoldPI keeps its
            ' earlier value.
            Dim drSoldPI As SalesInvoiceRow
            drSoldPI = ds.SalesInvoice.FindByExStockNumber(tbStockNumber.Text)
            If drSoldPI Is Nothing Then
                ViewSoldPI = False
            Else
                ViewSoldPI = True
            End If

        End If

        ' Navigation is locked for new purchase invoices, new SOR records and sold records, so the
        ' user cannot move off a record that is being created or is already sold.
        If IsNewPI Or IsNewSOR Or ViewSoldPI Then
            btnNext.Enabled = False
            btnFirst.Enabled = False
            btnLast.Enabled = False
            btnPrevious.Enabled = False
        Else
            ' On this path IsNewSOR is already False, so navigation and Raise SI are enabled
            ' together.
            If IsNewSOR = False Then
                EnableNavButtons(True)
                btnRaiseSI.Enabled = True
            Else
                btnRaiseSI.Enabled = False
            End If
        End If

        'Line 7)
        If Not IsNumeric(tbStockNumber.Text) Or tbStockNumber.Text = "" Then
            ' The SOR margin is worked out only in SOR mode, that is, when the stock number is
            ' blank or not a number.
            CalculateSORMargin() 'Calculate the current margin gained.
        End If

        'Line 8)
        If IsPIorSor = PIorSor.Sor Then
            btnImported.Visible = True
        End If

        ' This runs after the SOR check, so the final visibility of btnImported follows the
        ' NIDealer setting alone.
        If mysettings.NIDealer Then
            btnImported.Visible = True

        Else
            btnImported.Visible = False
        End If

        ' The VAT and import steps below run for every SOR record, and for a purchase invoice only
        ' when the dealer is a Northern Ireland dealer.
        If IsPIorSor = PIorSor.Sor Then
        Else
            If Not mysettings.NIDealer Then
                Exit Sub
            End If
        End If

        'Line 9)
        If IsPIorSor = PIorSor.Sor Then
            Dim rowsor As MTAv3DataSet.SORVehiclesRow = m1.ds.SORVehicles.FindByReg(tbRegistration.Text)
        Else
            ' A stock number that finds no purchase invoice row ends the load, leaving the
            ' imported button in its default colours.
            Dim rowsor As MTAv3DataSet.PurchaseInvoiceRow = m1.ds.PurchaseInvoice.FindByStockNumber(tbStockNumber.Text)
            If rowsor Is Nothing Then
                Exit Sub
            End If

            'Check if VAT qualifying is set and tick accordingly.
            If rowsor.IsGBtoNINull Then
                rowsor.GBtoNI = 0
            End If
            ' GBtoNI = 1 with a matching NIDealer record marks the vehicle as imported: the button
            ' turns red, both VAT radio buttons are cleared and Raise SI is allowed.
            If rowsor.GBtoNI = 1 Then
                If NIDealerRecordExists(tbStockNumber.Text) Then
                    btnImported.ForeColor = Color.Red
                    radbtnNo.Checked = False
                    radbtnYes.Checked = False
                    btnRaiseSI.Enabled = True
                Else
                    ' GBtoNI = 1 with no NIDealer record is treated as not imported. The flag is
                    ' reset to 0, the VAT Yes choice is restored from VATQualifying, and the row
                    ' is saved at once.
                    btnImported.ForeColor = SystemColors.ControlText
                    btnImported.BackColor = Color.Azure
                    rowsor.GBtoNI = 0
                    If rowsor.VATQualifying Then
                        radbtnYes.Checked = True
                    Else
                        radbtnYes.Checked = False
                    End If
                    m1.PISource.EndEdit()
                    m1.PITableAdapter.Update(rowsor)
                End If
            Else
                btnImported.ForeColor = SystemColors.ControlText
                btnImported.BackColor = Color.Azure
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns True only when m1.ds.NIDealer holds a row keyed by this stock number. Callers pass
    ''' the stock number box text, which VB converts to Integer, so it must be numeric first.
    ''' </summary>
    Public Function NIDealerRecordExists(StockNumber As Integer) As Boolean
        Dim drNIDealer As NIDealerRow
        drNIDealer = m1.ds.NIDealer.FindByStockNumber(StockNumber)
        If drNIDealer Is Nothing Then
            'CONTINUE AS NORMAL
            Return False
        Else
            Return True
        End If
    End Function
    ''' <summary>
    ''' Blank or non-numeric RRP or SIV count as 0. For example, RRP 12000 with a blank SIV gives a
    ''' margin of 12000 before VAT is taken off. The difference is treated as a VAT-inclusive amount
    ''' and reduced to ex-VAT using the rate held for the category named below.
    ''' </summary>
    Private Sub CalculateSORMargin()
        Dim RRP As Decimal
        If IsNumeric(tbRRP.Text) And tbRRP.Text <> "" Then
            RRP = tbRRP.Text
        End If
        Dim SIV As Decimal
        If IsNumeric(tbSIV.Text) And tbSIV.Text <> "" Then
            SIV = tbSIV.Text
        End If
        Dim SORMargin As Decimal = RRP - SIV
        'remove the VAT
        SORMargin = GetExVATAmountFromIncVATAmount(SORMargin, GetVATRateFromCategory("Vehicle Payments Outstanding"))
        ' Shown to 2 decimal places with a leading zero and digit grouping; negative margins show
        ' a minus sign rather than parentheses.
        lblRRPMargin.Text = FormatCurrency(SORMargin, 2, TriState.True, TriState.False, TriState.True)
    End Sub

    ''' <summary>
    ''' While the SIV is hidden, every key released in the box asks whether to show it. Answering
    ''' Yes changes the setting in mysettings and shows the SIV, the RRP margin and the trade
    ''' margin; the retail margin and the trade margin label stay as they were.
    ''' </summary>
    Private Sub tbSIV_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbSIV.KeyUp
        ' Returns early when no settings object has been loaded yet.
        If mysettings Is Nothing Then
            Exit Sub
        End If
        If mysettings.DisplaySIVandMargins = False Then

            Dim HideWarning As DialogResult
            HideWarning = MessageBox.Show("SIV and Margins are set to be hidden." + vbCrLf + vbCrLf + "Do you want to change the setting to show SIV and Margins?", "Text box characters are hidden.", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If HideWarning = System.Windows.Forms.DialogResult.Yes Then
                mysettings.DisplaySIVandMargins = True
                e.SuppressKeyPress = True
                tbSIV.ForeColor = SystemColors.WindowText
                lblRRPMargin.Visible = True
                lblTradeMargin.Visible = True
            End If

        End If

    End Sub

    'On entering or leaving changes the button colour slightly.
    Private Sub btnTradeMargin_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) _
                                          Handles btnPrevious.MouseEnter, btnSelectSupplier.MouseEnter, btnViewPurchaseInvoice.MouseEnter, btnEnterTransaction.MouseEnter, btnTradeMargin.MouseEnter, btnGetDataCheck.MouseEnter, btnRaiseSI.MouseEnter, btnPrintSORAgreement.MouseEnter, btnPrintPDI.MouseEnter, btnOptions.MouseEnter, btnNext.MouseEnter, btnLast.MouseEnter, btnFirst.MouseEnter, btnRetailMargin.MouseEnter, btnAdditionalChecks.MouseEnter
        ' One shared hover handler serves all the listed buttons; the sender is the button under
        ' the mouse.
        EnterButton(sender)
    End Sub

    Private Sub btnTradeMargin_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles btnPrevious.MouseLeave, btnSelectSupplier.MouseLeave, btnViewPurchaseInvoice.MouseLeave, btnEnterTransaction.MouseLeave, btnTradeMargin.MouseLeave, btnGetDataCheck.MouseLeave, btnRaiseSI.MouseLeave, btnPrintSORAgreement.MouseLeave, btnPrintPDI.MouseLeave, btnOptions.MouseLeave, btnNext.MouseLeave, btnLast.MouseLeave, btnFirst.MouseLeave, btnRetailMargin.MouseLeave, btnAdditionalChecks.MouseLeave
        LeaveButton(sender)
    End Sub

    Private Sub btnFirst_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles btnNext.EnabledChanged, btnPrevious.EnabledChanged, btnFirst.EnabledChanged, btnLast.EnabledChanged
        ' The border style is refreshed whenever any of the four navigation buttons is enabled or
        ' disabled, for example by FmPI_Load.
        EnableBorderOnButton(sender)
    End Sub
#Region "HANDLE INPUTS TO CONTROLS"
    Private Sub tbMileage_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbMileage.KeyPress
        ' The typed key is replaced by whatever IsDigitOnlyChar returns, so that helper decides
        ' which keys reach the mileage box.
        e.KeyChar = IsDigitOnlyChar(e.KeyChar)
    End Sub

    Private Sub btnSave_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.MouseEnter
        EnterGreenButton(sender)
    End Sub

    Private Sub btnSave_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.MouseLeave
        LeaveGreenButton(sender)
    End Sub

    Private Sub btnCancel_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.MouseEnter
        EnterRedButton(sender)
    End Sub

    Private Sub btnCancel_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.MouseLeave
        LeaveRedButton(sender)
    End Sub

    ''' <summary>
    ''' The stock number is checked for being taken before the Cancel check, so a taken number is
    ''' always replaced with the next free number from GetNextStockNumber, and focus is set back on
    ''' the box.
    ''' </summary>
    Private Sub tbStockNumber_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbStockNumber.Leave
        If CheckIsStockNumberTaken(tbStockNumber.Text) Then
            MessageBox.Show("Stock number " + tbStockNumber.Text + " is already in use.", "Select another stock number.", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            Me.ActiveControl = tbStockNumber
            tbStockNumber.Text = GetNextStockNumber()
            Exit Sub
        End If
        ' When leaving toward Cancel, the empty and non-numeric prompts are skipped so the user
        ' can abandon the record.
        If btnCancel.Focused = True Then
            Exit Sub
        End If

        If tbStockNumber.Text = String.Empty Then
            MessageBox.Show("A stock number is required to continue.  Enter a number or cancel." + vbCrLf + vbCrLf + "Please note that whatever number is entered now, all future invoice numbers will be incremented by one but you may always enter a stock number that is not already taken (e.g. after deletion of a stock record.)", "Enter a stock number or cancel.", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            If tbStockNumber.CanFocus Then tbStockNumber.Focus()
            Exit Sub
        End If

        If Not IsNumeric(tbStockNumber.Text) Then
            MessageBox.Show("The Stock number " + tbStockNumber.Text + " is not allowed, it needs to be a number.", "Select a numeric stock number.", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            Me.ActiveControl = tbStockNumber
            Exit Sub
        End If

        'If we got here then the stock number is valid as it is not already taken.

    End Sub

    ''' <summary>
    ''' Opens the stock number help page through the operating system's default handler for the
    ''' address.
    ''' </summary>
    Private Sub btnStockNumberHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Process.Start("www.vendorhelp.example/StockNumberHelp.htm")
    End Sub

    ''' <summary>
    ''' Only a tick does any work here. Data-bound changes while the form fills are ignored by the
    ''' active-control test, so only a click on the checkbox or a navigation button saves anything.
    ''' </summary>
    Private Sub chboxMOT_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chboxMOT.CheckedChanged
        'The sender is the MOT checkbox
        If chboxMOT.CheckState = CheckState.Checked Then

            'Do nothing more unless one of the four nav buttons or the MOT checkbox has been clicked.
            If Me.ActiveControl Is chboxMOT Or
                 Me.ActiveControl Is btnFirst Or
                 Me.ActiveControl Is btnNext Or
                 Me.ActiveControl Is btnPrevious Or
                 Me.ActiveControl Is btnLast Then

                Try
                    If Me.ActiveControl Is chboxMOT Then
                        If chboxMOT.CheckState = CheckState.Checked Then
                            ' A tick by the user starts the expiry date at today and shows the MOT
                            ' date controls.
                            DateTimePickerMOT.Value = Today.Date
                            ShowMOTControls(True)
                        Else
                            ShowMOTControls(False)
                        End If

                    End If
                    Dim rowPI As MTAv3DataSet.PurchaseInvoiceRow = Nothing
                    ' The MOT date is stored only on purchase invoices; with a non-numeric stock
                    ' number nothing is saved.
                    If IsNumeric(tbStockNumber.Text) And tbStockNumber.Text <> "" Then
                        rowPI = ds.PurchaseInvoice.FindByStockNumber(tbStockNumber.Text)
                        If rowPI Is Nothing Then
                            Exit Sub
                        End If
                        ' No stored expiry date: today is stored, and HasMOT is left at 0.
                        If rowPI.IsMOTExpiryDateNull Then
                            'There is no date entered in the PI.
                            rowPI.MOTExpiryDate = Today.Date
                            rowPI.HasMOT = 0
                        Else
                            Try
                                'Just check the user has not entered ^ (which is IsNull) in the text box.
                                If rowPI.MOTExpiryDate = Nothing Or rowPI.MOTExpiryDate = #1/1/1900# Then
                                    DateTimePickerMOT.Value = Today.Date
                                End If
                                rowPI.MOTExpiryDate = DateTimePickerMOT.Value.Date
                                rowPI.HasMOT = 1
                            Catch ex As Exception
                                ' A value that cannot be read as a date is replaced with the 1
                                ' January 1900 value, which the check above treats as no date.
                                If InStr(ex.Message, "is not valid for") > 0 Then 'e.g. is not valid for type DateTime.
                                    rowPI.MOTExpiryDate = #1/1/1900#
                                End If
                            End Try
                        End If
                        ' EndEdit commits the bound edit before Update writes the row, so the
                        ' database receives the new MOT values.
                        m1.PISource.EndEdit()
                        m1.PITableAdapter.Update(rowPI)
                        Exit Sub
                    Else
                        Exit Sub
                    End If

                Catch ex As Exception
                    ' Any other failure is only logged; the checkbox stays ticked.
                    AddLogOnLine(ex.Message + " Error changing MOT expiry date. fmPI-4142. Version:" + My.Application.Info.Version.ToString, "", LogCode.CodeError, 0)
                End Try
            Else
                'One of the four nav buttons or MOT checkbox has not been clicked.
                If chboxMOT.Checked Then
                    ' For changes that were not made by a click, the picker is shown without
                    ' saving anything.
                    DateTimePickerMOT.Show()
                End If
            End If
        Else
            ' Unticking resets and hides the picker and its label; nothing is written to the row
            ' here.
            DateTimePickerMOT.Value = Today.Date 'Reset date.
            DateTimePickerMOT.Visible = False
            lblMOTExpiryDatelbl.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Toggles between "Miles" and "Km" and saves at once; any other label text becomes "Miles".
    ''' Purchase invoices are found by stock number and sale-or-return vehicles by registration.
    ''' Errors are logged and the label restored.
    ''' </summary>
    Private Sub lblMilesKm_MouseClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles lblMilesKm.MouseClick
        If IsPIorSor = PIorSor.PI Then
            Dim OldUnits As String = lblMilesKm.Text
            Try
                Dim rowPI As MTAv3DataSet.PurchaseInvoiceRow = Nothing
                ' A blank or non-numeric stock number leaves the label unchanged.
                If IsNumeric(tbStockNumber.Text) And tbStockNumber.Text <> "" Then
                    rowPI = ds.PurchaseInvoice.FindByStockNumber(tbStockNumber.Text)
                    If rowPI Is Nothing Then
                        Exit Sub
                    End If
                    If lblMilesKm.Text = "Miles" Then
                        lblMilesKm.Text = "Km"
                        rowPI.MilesOrKm = "Km"
                    Else
                        lblMilesKm.Text = "Miles"
                        rowPI.MilesOrKm = "Miles"
                    End If

                    m1.PISource.EndEdit()
                    m1.PITableAdapter.Update(rowPI)

                Else
                    Exit Sub
                End If
                Exit Sub
            Catch ex As Exception
                lblMilesKm.Text = OldUnits
                AddLogOnLine(ex.Message + " Error changing miles or km on PI. Version:" + My.Application.Info.Version.ToString, "", LogCode.CodeError, 0)
                Return
            End Try
        Else
            Dim OldUnits As String = lblMilesKm.Text
            Try
                ' When no SOR row matches the registration, setting MilesOrKm throws, and the
                ' handler restores the old label text and logs the error.
                Dim rowSOR As MTAv3DataSet.SORVehiclesRow = ds.SORVehicles.FindByReg(tbRegistration.Text)
                If lblMilesKm.Text = "Miles" Then
                    lblMilesKm.Text = "Km"
                    rowSOR.MilesOrKm = "Km"
                Else
                    lblMilesKm.Text = "Miles"
                    rowSOR.MilesOrKm = "Miles"
                End If

                m1.SorSource.EndEdit()
                m1.SorTableAdapter.Update(rowSOR)


            Catch ex As Exception
                lblMilesKm.Text = OldUnits
                AddLogOnLine(ex.Message + " Error changing miles or km on SOR. Version:" + My.Application.Info.Version.ToString, "", LogCode.CodeError, 0)
                Exit Sub
            End Try
        End If
    End Sub

    Private Sub tbSIV_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbSIV.KeyPress
        ' IsAmountOnlyChar decides which keys reach the SIV box, in the same way the mileage box
        ' is filtered.
        e.KeyChar = IsAmountOnlyChar(e.KeyChar)
    End Sub

#End Region

    ''' <summary>
    ''' Checks run in order: a PDI request, the registration, the mileage, then the retail price.
    ''' Mileage and price are saved to the SOR row before the report is built. The Finally block
    ''' disposes the report and its form and resets the cursor on every exit.
    ''' </summary>
    Private Sub btnPrintSORAgreement_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrintSORAgreement.Click
        'This button shows both print sheet report and printed SOR agreements.
        'Hence in this sub SOR = "Sale or Return" is the agreement printed but could be "Print the SOR" vehicles sheet.

        Dim rowSOR As SORVehiclesRow = Nothing


        Dim report As New fmReport
        Dim crystReport As New ReportDocument
        Me.Cursor = Cursors.WaitCursor
        Try

        ' A button's ToString includes its text, so this branch is taken when the clicked
        ' control's text contains that phrase. With a numeric stock number it prints the PDI and
        ' returns; otherwise it falls through to the agreement.
        If InStr(sender.ToString, "Print PDI sheet") > 0 Then
            If IsNumeric(tbStockNumber.Text) And tbStockNumber.Text <> "" Then
                Dim StockNumber As Integer = tbStockNumber.Text
                PrintPDI(StockNumber, " ")
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
        End If


        ' A blank registration ends without a message.
        Dim RegNumber As String = tbRegistration.Text
        If RegNumber = "" Then
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        Dim FixedFee As Double
        Dim Mileage As Integer
        ' A mileage of 0, blank or non-numeric stops printing and moves focus to the mileage box.
        If IsNumeric(tbMileage.Text) And tbMileage.Text <> "" Then
            Mileage = tbMileage.Text
            If Mileage = 0 Then
                MessageBox.Show("A mileage is required before an agreement can be printed.", "Mileage missing.", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                If tbMileage.CanFocus Then tbMileage.Focus()
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
            rowSOR = ds.SORVehicles.FindByReg(tbRegistration.Text)
            ' No SOR row for this registration ends the print without a message.
            If rowSOR Is Nothing Then Exit Sub
            rowSOR.Mileage = Mileage
            Try
                m1.SorSource.EndEdit()
                ' A failed save is logged and printing carries on with the values on screen.
                m1.SorTableAdapter.Update(rowSOR)
            Catch ex As Exception
                AddLogOnLine(ex.Message + " Error adding mileage to SOR. FmPI-3822 Version:" + My.Application.Info.Version.ToString, "", LogCode.CodeError, 0)
            End Try
        Else
            MessageBox.Show("A mileage is required before an agreement can be printed.", "Mileage missing.", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            If tbMileage.CanFocus Then tbMileage.Focus()
            Me.Cursor = Cursors.Default
            Exit Sub
        End If


        ' Price follows the same rule as mileage: it must be numeric and not 0. It is saved to the
        ' row found again by registration.
        Dim Price As Decimal
        If IsNumeric(tbRRP.Text) And tbRRP.Text <> "" Then
            Price = tbRRP.Text
            If Price = 0 Then
                MessageBox.Show("A retail price is required before an agreement can be printed.", "Sale price missing.", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                If tbRRP.CanFocus Then tbRRP.Focus()
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
            rowSOR = ds.SORVehicles.FindByReg(tbRegistration.Text)
            rowSOR.Price = Price
            Try
                m1.SorSource.EndEdit()
                m1.SorTableAdapter.Update(rowSOR)
            Catch ex As Exception
                AddLogOnLine(ex.Message + " Error adding retail price to SOR. FmPI-3852 Version:" + My.Application.Info.Version.ToString, "", LogCode.CodeError, 0)
            End Try
        Else
            MessageBox.Show("A retail price is required before an agreement can be printed.", "Sale price missing.", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            If tbRRP.CanFocus Then tbRRP.Focus()
            Me.Cursor = Cursors.Default
            Exit Sub
        End If


        ' repSORAg refers to the same form as report, so the Finally block disposes the viewer
        ' form shown here.
        Dim repSORAg As fmReport = report

        repSORAg.Text = "Sale or Return Agreement."
        Try

            ' Northern Ireland dealers use a differently named report in their own folder. Each
            ' report is downloaded before its path is set, and the whole dataset becomes its data
            ' source.
            If mysettings.NIDealer = True Then
                DownloadReportNI("SORAgreementa.rpt")
                crystReport.FileName = "rassdk://" + My.Application.Info.DirectoryPath + "\ReportsNI\SORAgreementa.rpt"
            Else
                DownloadReportGB("SORAgreement.rpt")
                crystReport.FileName = "rassdk://" + My.Application.Info.DirectoryPath + "\Reports\SORAgreement.rpt"
            End If
            crystReport.SetDataSource(ds)

        Catch ex As Exception
            ' A failed report load is logged and nothing is printed; the Finally block still
            ' tidies up.
            AddLogOnLine(ex.Message + "Print report failed. fmPI-2565. Version:" + My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
            Exit Sub
        End Try

        Dim fmCommission As New fmSORCommission

        ' Cancelling the commission form prints nothing. Each choice sets one of CommissionRate,
        ' FixedFee or FixedPrice to the entered value and the other two to 0. For any of the
        ' three, a blank or non-numeric entry ends without printing.
        If fmCommission.ShowDialog = Windows.Forms.DialogResult.OK Then
            If fmCommission.radbtnRate.Checked Then
                If IsNumeric(fmCommission.tbRate.Text) And fmCommission.tbRate.Text <> "" Then
                    ' The rate is converted to Integer with VB rounding, so an entry of 7.5
                    ' becomes 8. It is passed as text, while the other two parameters are passed
                    ' as numbers.
                    Dim CommissionRate As Integer = fmCommission.tbRate.Text
                    crystReport.SetParameterValue("CommissionRate", CommissionRate.ToString)
                    crystReport.SetParameterValue("FixedFee", 0)
                    crystReport.SetParameterValue("FixedPrice", 0)
                Else
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If
            ElseIf fmCommission.radbtnFixedFee.Checked Then
                If IsNumeric(fmCommission.tbFeeAmount.Text) And fmCommission.tbFeeAmount.Text <> "" Then
                    Try
                        ' The fee is converted from the text box to Double, and a value of 0 is
                        ' rejected.
                        FixedFee = fmCommission.tbFeeAmount.Text
                        If FixedFee = 0 Then
                            MessageBox.Show("The fixed fee must be more than zero.", "Invalid fixed fee.", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                            Me.Cursor = Cursors.Default
                            Exit Sub
                        End If
                    Catch ex As Exception
                        ' A conversion failure shows a format message and nothing is printed.
                        MessageBox.Show("A fixed fee needs to be entered in the correct format.", "The fixed fee box is ticked.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Me.Cursor = Cursors.Default
                        Exit Sub
                    End Try
                    crystReport.SetParameterValue("FixedFee", FixedFee)
                    crystReport.SetParameterValue("CommissionRate", 0)
                    crystReport.SetParameterValue("FixedPrice", 0)
                Else
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If
            ElseIf fmCommission.radbtnFixedPrice.Checked Then
                If IsNumeric(fmCommission.tbPrice.Text) And fmCommission.tbPrice.Text <> "" Then
                    Dim FixedPrice As Double
                    Try
                        FixedPrice = fmCommission.tbPrice.Text
                        If FixedPrice = 0 Then
                            MessageBox.Show("The fixed price must be more than zero.", "Invalid fixed price.", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                            Me.Cursor = Cursors.Default
                            Exit Sub
                        End If
                    Catch ex As Exception

                    End Try
                    crystReport.SetParameterValue("FixedFee", 0)
                    crystReport.SetParameterValue("CommissionRate", 0)
                    crystReport.SetParameterValue("FixedPrice", FixedPrice)
                Else
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If
            Else
                ' The dialog returned OK with none of the three agreement types chosen.
                MessageBox.Show("Type of Agreement not supplied.", "Unable to continue.", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
        Else
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        ' The report also receives the registration and the heading setting, whichever commission
        ' type was chosen.
        crystReport.SetParameterValue("Reg", RegNumber)
        crystReport.SetParameterValue("ShowReportHeadings", mysettings.ShowReportHeadings)

        repSORAg.CrystalReportViewer1.ReportSource = crystReport
        ' Zoom level 2 selects the viewer's whole-page view; the size is fixed at 745 by 938.
        repSORAg.CrystalReportViewer1.Zoom(2)
        repSORAg.CrystalReportViewer1.Height = 938
        repSORAg.CrystalReportViewer1.Width = 745


        ' The viewer is shown modally, so the report is disposed only after the user closes it.
        repSORAg.ShowDialog()
        crystReport.Dispose()
        Me.Cursor = Cursors.Default

        repSORAg = Nothing

        Me.Cursor = Cursors.Default
        Finally
            crystReport.Dispose()
            report.Dispose()
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' In purchase invoice mode the PDI is printed by stock number with an empty registration, and
    ''' a non-numeric stock number prints nothing. In SOR mode stock number 0 is passed with the
    ''' registration.
    ''' </summary>
    Private Sub btnPrintPDI_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrintPDI.Click
        Me.Cursor = Cursors.WaitCursor
        If IsPIorSor = PIorSor.PI Then
            If IsNumeric(tbStockNumber.Text) And tbStockNumber.Text <> "" Then
                Dim StockNumber As Integer = tbStockNumber.Text
                PrintPDI(StockNumber, "")
            End If
            Me.Cursor = Cursors.Default
        Else
            PrintPDI(0, tbRegistration.Text)
        End If

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' The additional details form is shown modally and its result is not used.
    ''' </summary>
    Private Sub btnAdditionalChecks_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAdditionalChecks.Click
        Dim MyAdditionalDetailsForm As New fmAdditionalDetails
        MyAdditionalDetailsForm.ShowDialog()

    End Sub

    ''' <summary>
    ''' A positive amount is rewritten as currency and shown in red. Zero, negative, blank or
    ''' non-numeric values are painted in the control colour so they disappear, and blank or
    ''' non-numeric text is first replaced with a zero currency amount.
    ''' </summary>
    Private Sub lblOverAllowance_TextChanged(sender As Object, e As EventArgs) Handles lblOverAllowance.TextChanged
        'If over allowance then show in red.
        Dim Amount As Double
        If IsNumeric(lblOverAllowance.Text) And lblOverAllowance.Text <> "" Then
            Try
                Amount = lblOverAllowance.Text
            Catch ex As Exception
            End Try
            If Amount > 0.0 Then
                lblOverAllowance.Text = FormatCurrency(Amount, 2, TriState.True, TriState.False, TriState.True)
                lblOverAllowance.ForeColor = Color.Red
                lblOverAllowanceLabel.ForeColor = Color.Red
            Else
                lblOverAllowance.ForeColor = SystemColors.Control
                lblOverAllowanceLabel.ForeColor = SystemColors.Control
            End If
        Else
            lblOverAllowance.Text = FormatCurrency(0, 2, TriState.True, TriState.False, TriState.True)
            lblOverAllowance.ForeColor = SystemColors.Control
            lblOverAllowanceLabel.ForeColor = SystemColors.Control
        End If
    End Sub
End Class
