' Event handlers for the vehicle, supplier and margin fields of the purchase/SOR form. They format
' and check typed values, derive the plate from the registration date, recompute the trade margin,
' open supplier mail and web links, and gate closing. Each vehicle field has a "looked up"
' checkbox paired with a LemonChiffon back colour. A CheckedChanged handler sets the colour, for
' seats and colour a BackColorChanged handler sets the box back, and any keystroke clears both.
' State comes from the rest of the form: IsNewPI, IsNewSOR, IsPIorSor, the dataset ds and the PI
' and SOR binding sources.
Partial Public Class fmPI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' On leaving, the text becomes a currency string or the "Not entered" marker, and the trade
    ''' margin is then recomputed for existing records only.
    ''' </summary>
    Private Sub tbTradePrice_Leave(sender As Object, e As EventArgs) Handles tbTradePrice.Leave
        Dim TradePriceBeforeVAT, ExistingCost, CurrentVATRate As Decimal
        Dim StockNumber As Integer
        Dim ThisSIV, ThisTradePrice As Decimal
        ' Blank and non-numeric entries both end up as the same marker text, so later code only
        ' has to test for one value.
        If tbTradePrice.Text <> "" Then
            If IsNumeric(tbTradePrice.Text) And tbTradePrice.Text <> "" Then
                tbTradePrice.Text = FormatCurrency(tbTradePrice.Text, 2, TriState.True, TriState.False, TriState.True)
            Else
                tbTradePrice.Text = "Not entered   "
            End If
        Else
            tbTradePrice.Text = "Not entered   "
        End If
        ' This comparison must match the marker text exactly, including its three trailing spaces,
        ' or a missing price would fall through into the margin calculation.
        If IsNewPI Or IsNewSOR Or tbTradePrice.Text = "Not entered   " Then
            lblTradeMargin.Text = "No margin available."
        Else
            If IsNumeric(tbStockNumber.Text) And tbStockNumber.Text <> "" Then lblTradeMargin.Text = FormatCurrency(GetFullMarginsForPI(CInt(tbStockNumber.Text), True), 2, TriState.True, TriState.False, TriState.True)
            ' If the stock number is not numeric, StockNumber stays 0 and the invoice total below
            ' is looked up for stock number 0.
            If IsNumeric(tbStockNumber.Text) And tbStockNumber.Text <> "" Then StockNumber = CInt(tbStockNumber.Text)
            ExistingCost = GetInvoiceExVATTotalForStockNumber(StockNumber)
            ' The over-allowance label is read as the pre-VAT trade price and stays 0 when the
            ' label is not numeric.
            If IsNumeric(lblOverAllowance.Text) And lblOverAllowance.Text <> "" Then TradePriceBeforeVAT = CDec(lblOverAllowance.Text)
            CurrentVATRate = SetVATRateForCategoryAndDate("Vehicle Purchases", False)
            ' The text was currency-formatted above, so the parse relies on IsNumeric and CDec
            ' accepting the current culture's currency symbol and grouping.
            If IsNumeric(tbTradePrice.Text) And tbTradePrice.Text <> "" Then ThisTradePrice = CDec(tbTradePrice.Text)
            If IsNumeric(tbSIV.Text) And tbSIV.Text <> "" Then ThisSIV = CDec(tbSIV.Text)

            Dim PXOutstanding As Decimal
            ' Part-exchange outstanding is the trade price less the SIV, e.g. 12,000 - 9,000 =
            ' 3,000; either missing value counts as 0.
            PXOutstanding = ThisTradePrice - ThisSIV
            ' Only a positive difference has VAT removed; zero or negative differences go into the
            ' margin unchanged.
            If PXOutstanding > 0 Then
                'Trade price includes VAT, so VAT must be removed to determine cost
                PXOutstanding = Math.Round(GetExVATAmountFromIncVATAmount(PXOutstanding, CDbl(GetVATRateFromCategory("Vehicle Payments Outstanding"))), 2)
            End If
            ' Margin = ex-VAT outstanding - existing invoice cost - over allowance; e.g. 2,500 -
            ' 1,000 - 500 = 1,000. Setting the label then fires lblTradeMargin_TextChanged, which
            ' colours it.
            MyInStockMargins.TradeMargin = PXOutstanding - ExistingCost - TradePriceBeforeVAT
            lblTradeMargin.Text = FormatCurrency(MyInStockMargins.TradeMargin, 2, TriState.True, TriState.False, TriState.True)
        End If

    End Sub

    ''' <summary>
    ''' Registration characters are filtered only once a numeric stock number exists;
    ''' IsRegistrationCharOnly returns the character to use in place of the typed one.
    ''' </summary>
    Private Sub txtbxRegistration_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tbRegistration.KeyPress
        Dim thisreg As String
        thisreg = tbRegistration.Text
        If IsNumeric(tbStockNumber.Text) And tbStockNumber.Text <> "" Then
            e.KeyChar = IsRegistrationCharOnly(e.KeyChar)
        End If

    End Sub

    ''' <summary>
    ''' Validates a registration for new records: length, then a duplicate check that differs for
    ''' SOR and PI.
    ''' </summary>
    Private Sub txtbxRegistration_Leave(sender As Object, e As EventArgs) Handles tbRegistration.Leave
        Dim ThisReg, qs As String
        ' Leaving this box by clicking Cancel skips all checks, so the form can be cancelled
        ' without duplicate prompts.
        If btnCancel.Focused Then Exit Sub

        ' Existing records are never re-checked here.
        If ThisNewOrThisExists = NewOrExists.NewRecord Then
            ' A PI with an empty binding source has no row to check against, so validation stops.
            If IsPIorSor = PIorSor.PI And PISource.Count = 0 Then
                Exit Sub
            End If
            ThisReg = Trim(tbRegistration.Text)
            ' Over 20 characters only shows a message; focus is not returned and the text is left
            ' as typed.
            If Len(ThisReg) > 20 Then
                MessageBox.Show("The registration cannot be longer than 20 characters.", "Invalid Registration", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                ' Validation runs only while the record of the matching kind is still new.
                If Not IsNewPI And IsPIorSor = PIorSor.PI Then
                    Exit Sub
                End If

                If Not IsNewSOR And IsPIorSor = PIorSor.Sor Then
                    Exit Sub
                End If
                If IsPIorSor = PIorSor.Sor Then
                    ' CheckForDuplicateRegistration returns an empty string when there is no
                    ' clash, or else the text to show.
                    qs = CheckForDuplicateRegistration(ThisReg)
                    If qs <> String.Empty Then
                        MessageBox.Show(qs, "Already in SOR stock.", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                        ' On a duplicate, focus returns to the registration box so it can be
                        ' corrected.
                        If tbRegistration.CanFocus Then tbRegistration.Focus()
                        Cursor = Cursors.Default
                    Else
                        ' The trimmed registration is written back only when no duplicate is
                        ' found.
                        tbRegistration.Text = ThisReg
                    End If
                ElseIf IsPIorSor = PIorSor.PI Then
                    ' A PI needs its stock number before the duplicate check can run.
                    If tbStockNumber.Text = String.Empty Then
                        MessageBox.Show("A stock number is required to continue.", "Error code fmPI-2919", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        If tbStockNumber.CanFocus Then tbStockNumber.Focus()
                    Else
                        If IsNumeric(tbStockNumber.Text) And tbStockNumber.Text <> "" Then
                            ' Same duplicate check as for SOR, but focus is not moved back after
                            ' the message.
                            qs = CheckForDuplicateRegistration(ThisReg)
                            If qs <> String.Empty Then
                                MessageBox.Show(qs, "Already in stock.", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                                Cursor = Cursors.Default
                                Exit Sub
                            Else
                                tbRegistration.Text = ThisReg
                            End If
                        Else
                            MessageBox.Show("Error, unable to search for duplicated registrations on stock number " & tbStockNumber.Text, "Error fmPI-830", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Cursor = Cursors.Default
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Typing into any looked-up field marks it as manually edited. Clearing the checkbox raises
    ''' its CheckedChanged handler, which also sets the colour to white, so every handler of this
    ''' kind leaves both in the same state.
    ''' </summary>
    Private Sub txtbxChassisNo_KeyDown(sender As Object, e As KeyEventArgs) Handles tbChassisNo.KeyDown
        cbVINlookedup.Checked = False
        tbChassisNo.BackColor = Color.White
    End Sub

    Private Sub txtbxMake_KeyDown(sender As Object, e As KeyEventArgs) Handles tbMake.KeyDown
        cbMakeLookedUp.Checked = False
        tbMake.BackColor = Color.White
    End Sub

    Private Sub txtbxEngcc_KeyDown(sender As Object, e As KeyEventArgs) Handles tbEngcc.KeyDown
        cbCCLookedUp.Checked = False
        tbEngcc.BackColor = Color.White
    End Sub

    Private Sub txtbxDrs_KeyDown(sender As Object, e As KeyEventArgs) Handles tbDrs.KeyDown
        cbDoorsLookedUp.Checked = False
        tbDrs.BackColor = Color.White
    End Sub

    Private Sub txtbxEngineNo_KeyDown(sender As Object, e As KeyEventArgs) Handles tbEngineNo.KeyDown
        cbEngineNoLookedUp.Checked = False
        tbEngineNo.BackColor = Color.White
    End Sub

    Private Sub txtbxGears_KeyDown(sender As Object, e As KeyEventArgs) Handles tbGears.KeyDown
        cbForwardGearsCountLookedUp.Checked = False
        tbGears.BackColor = Color.White
    End Sub

    Private Sub txtbxModel_KeyDown(sender As Object, e As KeyEventArgs) Handles tbModel.KeyDown
        cbModelLookedUp.Checked = False
        tbModel.BackColor = Color.White
    End Sub

    Private Sub txtbxSeats_KeyDown(sender As Object, e As KeyEventArgs) Handles tbSeats.KeyDown
        cbSeatsLookedUp.Checked = False
        tbSeats.BackColor = Color.White
    End Sub

    Private Sub txtbxFuel_KeyDown(sender As Object, e As KeyEventArgs) Handles tbFuel.KeyDown
        cbFuelLookedUp.Checked = False
        tbFuel.BackColor = Color.White
    End Sub

    ''' <summary>
    ''' Clicking the read-only date cover swaps it for the editable picker. Clearing the text first
    ''' means TextChanged skips the plate lookup, and clearing the checkbox runs
    ''' cbFirstReg_CheckedChanged, which agrees with these visibility settings.
    ''' </summary>
    Private Sub txtbxRegDateCover_Click(sender As Object, e As EventArgs) Handles tbRegDateCover.Click
        tbRegDateCover.Text = String.Empty
        tbRegDateCover.Visible = False
        dtpkrDateReg.Visible = True
        cbFirstRegLookedUp.Checked = False
        tbRegDateCover.BackColor = Color.White
        dtpkrDateReg.Focus()
    End Sub

    ''' <summary>
    ''' Any key on the cover switches to the picker; the key is suppressed so it is not typed into
    ''' the hidden cover.
    ''' </summary>
    Private Sub txtbxRegDateCover_KeyDown(sender As Object, e As KeyEventArgs) Handles tbRegDateCover.KeyDown
        tbRegDateCover.Visible = False
        dtpkrDateReg.Visible = True
        dtpkrDateReg.Focus()
        cbFirstRegLookedUp.Checked = False
        e.SuppressKeyPress = True
    End Sub

    ''' <summary>
    ''' The plate is derived from the cover's date text whenever that text is set.
    ''' </summary>
    Private Sub txtbxRegDateCover_TextChanged(sender As Object, e As EventArgs) Handles tbRegDateCover.TextChanged
        Try
            If tbRegDateCover.Text <> String.Empty Then
                ' CDate throws on text that is not a date; that and any GetPlate failure are shown
                ' and logged, and the plate is left as it was.
                tbPlate.Text = GetPlate(CDate(tbRegDateCover.Text))
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error getting plate, FmPI-3152", MessageBoxButtons.OK, MessageBoxIcon.Error)

            Call AddLogOnLine(ex.Message & " pi3518 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try
    End Sub

    Private Sub tbStaffName_Enter(sender As Object, e As EventArgs) Handles tbStaffName.Enter
        ' Each time the box is entered, the buyer suggestions are loaded from user settings, so
        ' names added by earlier leaves appear.
        tbStaffName.AutoCompleteCustomSource = My.Settings.PIBuyerList
    End Sub

    Private Sub tbStaffName_Leave(sender As Object, e As EventArgs) Handles tbStaffName.Leave
        Dim ThisBuyer As String
        tbStaffName.Text = Trim(tbStaffName.Text)
        ThisBuyer = tbStaffName.Text
        ' A new, non-blank trimmed name is added and settings are saved at once, not only on close.
        If ThisBuyer <> "" AndAlso Not tbStaffName.AutoCompleteCustomSource.Contains(ThisBuyer) Then
            tbStaffName.AutoCompleteCustomSource.Add(ThisBuyer)
            My.Settings.PIBuyerList = tbStaffName.AutoCompleteCustomSource
            My.Settings.Save()
        End If

        ' Focus moves to the registration box next; the trimmed name is then written back to the
        ' staff box.
        tbRegistration.Focus()
        tbStaffName.Text = ThisBuyer

    End Sub

    ''' <summary>
    ''' Keeps the seats checkbox in step with its colour. The round trip with cbSeats_CheckedChanged
    ''' ends because WinForms raises each of these events only when the value actually changes.
    ''' </summary>
    Private Sub tbSeats_BackColorChanged(sender As Object, e As EventArgs) Handles tbSeats.BackColorChanged
        If tbSeats.BackColor = Color.LemonChiffon Then
            cbSeatsLookedUp.Checked = True
        Else
            cbSeatsLookedUp.Checked = False
        End If

    End Sub


    ''' <summary>
    ''' One handler for doors, seats and engine cc; IsDigitOnlyChar returns the character to use in
    ''' place of the typed one.
    ''' </summary>
    Private Sub tbDrs_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tbDrs.KeyPress, tbSeats.KeyPress, tbEngcc.KeyPress
        e.KeyChar = IsDigitOnlyChar(e.KeyChar)
    End Sub

    ''' <summary>
    ''' Every CheckedChanged handler of this kind shows a looked-up field in LemonChiffon and an
    ''' edited one in white.
    ''' </summary>
    Private Sub cbVIN_CheckedChanged(sender As Object, e As EventArgs) Handles cbVINlookedup.CheckedChanged
        If cbVINlookedup.Checked Then
            tbChassisNo.BackColor = Color.LemonChiffon
        Else
            tbChassisNo.BackColor = Color.White
        End If
    End Sub

    Private Sub cbMake_CheckedChanged(sender As Object, e As EventArgs) Handles cbMakeLookedUp.CheckedChanged
        If cbMakeLookedUp.Checked Then
            tbMake.BackColor = Color.LemonChiffon
        Else
            tbMake.BackColor = Color.White
        End If
    End Sub

    Private Sub cbCC_CheckedChanged(sender As Object, e As EventArgs) Handles cbCCLookedUp.CheckedChanged
        If cbCCLookedUp.Checked Then
            tbEngcc.BackColor = Color.LemonChiffon
        Else
            tbEngcc.BackColor = Color.White
        End If
    End Sub

    Private Sub cbDoors_CheckedChanged(sender As Object, e As EventArgs) Handles cbDoorsLookedUp.CheckedChanged
        If cbDoorsLookedUp.Checked Then
            tbDrs.BackColor = Color.LemonChiffon
        Else
            tbDrs.BackColor = Color.White
        End If
    End Sub

    Private Sub cbEngineNo_CheckedChanged(sender As Object, e As EventArgs) Handles cbEngineNoLookedUp.CheckedChanged
        If cbEngineNoLookedUp.Checked Then
            tbEngineNo.BackColor = Color.LemonChiffon
        Else
            tbEngineNo.BackColor = Color.White
        End If
    End Sub

    Private Sub cbGears_CheckedChanged(sender As Object, e As EventArgs) Handles cbForwardGearsCountLookedUp.CheckedChanged
        If cbForwardGearsCountLookedUp.Checked Then
            tbGears.BackColor = Color.LemonChiffon
        Else
            tbGears.BackColor = Color.White
        End If
    End Sub

    Private Sub cbColour_CheckedChanged(sender As Object, e As EventArgs) Handles cbColourLookedUp.CheckedChanged
        If cbColourLookedUp.Checked Then
            cboxColour.BackColor = Color.LemonChiffon
        Else
            ' The colour combo resets to the system window colour, not white, and
            ' cboxColour_BackColorChanged compares only against LemonChiffon, so either reset
            ' colour clears the box.
            cboxColour.BackColor = SystemColors.Window
        End If
    End Sub

    Private Sub cbModel_CheckedChanged(sender As Object, e As EventArgs) Handles cbModelLookedUp.CheckedChanged
        If cbModelLookedUp.Checked Then
            tbModel.BackColor = Color.LemonChiffon
        Else
            tbModel.BackColor = Color.White
        End If
    End Sub

    Private Sub cbSeats_CheckedChanged(sender As Object, e As EventArgs) Handles cbSeatsLookedUp.CheckedChanged
        If cbSeatsLookedUp.Checked Then
            tbSeats.BackColor = Color.LemonChiffon
        Else
            tbSeats.BackColor = Color.White
        End If
    End Sub

    Private Sub cbFuel_CheckedChanged(sender As Object, e As EventArgs) Handles cbFuelLookedUp.CheckedChanged
        If cbFuelLookedUp.Checked Then
            tbFuel.BackColor = Color.LemonChiffon
        Else
            tbFuel.BackColor = Color.White
        End If
    End Sub

    ''' <summary>
    ''' A looked-up first-registration date is shown in the read-only cover box in place of the
    ''' picker; unchecking swaps them back.
    ''' </summary>
    Private Sub cbFirstReg_CheckedChanged(sender As Object, e As EventArgs) Handles cbFirstRegLookedUp.CheckedChanged
        If cbFirstRegLookedUp.Checked Then
            tbRegDateCover.Visible = True
            tbRegDateCover.BackColor = Color.LemonChiffon
            dtpkrDateReg.Visible = False
        Else
            tbRegDateCover.Visible = False
            tbRegDateCover.BackColor = Color.White
            dtpkrDateReg.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' Acts only while the combo has focus, so text set by code keeps its looked-up state and only
    ''' user edits clear it.
    ''' </summary>
    Private Sub cbColour_TextChanged(sender As Object, e As EventArgs)
        If cboxColour.Focused Then
            cboxColour.BackColor = SystemColors.Window
            cbColourLookedUp.Checked = False
        End If

    End Sub

    ''' <summary>
    ''' After trimming, the colour must exactly match one of the list items; otherwise the user is
    ''' told and focus is held on the combo.
    ''' </summary>
    Private Sub cbColour_Leave(sender As Object, e As EventArgs) Handles cboxColour.Leave
        cboxColour.Text = Trim(cboxColour.Text)
        If Not cboxColour.Items.Contains(cboxColour.Text) Then
            MessageBox.Show("Only use values available from the drop down list, e.g., N/A or Black", "Colour needs to be selected from a list.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ActiveControl = cboxColour
        End If


    End Sub

    Private Sub cboxColour_BackColorChanged(sender As Object, e As EventArgs) Handles cboxColour.BackColorChanged
        If cboxColour.BackColor = Color.LemonChiffon Then
            cbColourLookedUp.Checked = True
        Else
            cbColourLookedUp.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Numeric text is reformatted to two places with a leading digit, grouping and a minus sign
    ''' for negatives, e.g. 1234.5 becomes 1,234.50 with the culture's currency symbol.
    ''' </summary>
    Private Sub lblRRPMargin_TextChanged(sender As Object, e As EventArgs) Handles lblRRPMargin.TextChanged
        If IsNumeric(lblRRPMargin.Text) And lblRRPMargin.Text <> "" Then
            ' Setting Text raises this handler again; the second pass formats the same string, so
            ' Text does not change and no third event follows.
            lblRRPMargin.Text = FormatCurrency(lblRRPMargin.Text, 2, TriState.True, TriState.False, TriState.True)
            Try
                If IsNumeric(lblRRPMargin.Text) Then
                    ' Negative margins are red and others blue; a failed conversion is ignored and
                    ' leaves the colour unchanged.
                    If CDbl(lblRRPMargin.Text) < 0 Then
                        lblRRPMargin.ForeColor = Color.Red
                    Else
                        lblRRPMargin.ForeColor = Color.Blue
                    End If
                End If
            Catch ex As Exception

            End Try
        Else
            ' Non-numeric text, such as a message, is always shown in blue.
            lblRRPMargin.ForeColor = Color.Blue
        End If
    End Sub

    ''' <summary>
    ''' Same formatting and colouring as the RRP margin, applied to the trade margin written by
    ''' tbTradePrice_Leave.
    ''' </summary>
    Private Sub lblTradeMargin_TextChanged(sender As Object, e As EventArgs) Handles lblTradeMargin.TextChanged
        If IsNumeric(lblTradeMargin.Text) And lblTradeMargin.Text <> "" Then
            lblTradeMargin.Text = FormatCurrency(lblTradeMargin.Text, 2, TriState.True, TriState.False, TriState.True)
            Try
                If CDbl(lblTradeMargin.Text) < 0 Then
                    lblTradeMargin.ForeColor = Color.Red
                Else
                    lblTradeMargin.ForeColor = Color.Blue
                End If
            Catch ex As Exception

            End Try

        Else
            lblTradeMargin.ForeColor = Color.Blue
        End If
    End Sub

    ''' <summary>
    ''' Hover styling that looks like a link appears only when there is an address to open.
    ''' </summary>
    Private Sub lblSupplierEmailAddress_MouseHover(sender As Object, e As EventArgs) Handles lblSupplierEmailAddress.MouseHover
        If lblSupplierEmailAddress.Text <> String.Empty Then
            lblSupplierEmailAddress.Font = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Underline, GraphicsUnit.Point, CType(0, Byte))
            lblSupplierEmailAddress.ForeColor = Color.Red
            lblSupplierEmailAddress.Cursor = Cursors.Hand
        End If
    End Sub

    ''' <summary>
    ''' Leaving always restores the normal style, even when hover styling was never applied.
    ''' </summary>
    Private Sub lblSupplierEmailAddress_MouseLeave(sender As Object, e As EventArgs) Handles lblSupplierEmailAddress.MouseLeave
        lblSupplierEmailAddress.Font = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        lblSupplierEmailAddress.ForeColor = Color.Blue
        lblSupplierEmailAddress.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' A mail message is started only for text that passes VerifyEmailAddress; failures to launch a
    ''' mail client are ignored.
    ''' </summary>
    Private Sub lblSupplierEmailAddress_Click(sender As Object, e As EventArgs) Handles lblSupplierEmailAddress.Click
        Try
            If lblSupplierEmailAddress.Text <> String.Empty Then
                If VerifyEmailAddress(lblSupplierEmailAddress.Text) Then
                    Process.Start("mailto:" & lblSupplierEmailAddress.Text)
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lblSupplierURL_Click(sender As Object, e As EventArgs) Handles lblSupplierURL.Click
        If lblSupplierURL.Text <> String.Empty And (lblSupplierURL.Text.StartsWith("www.") Or lblSupplierURL.Text.StartsWith("http://www.") Or lblSupplierURL.Text.StartsWith("https://www.")) Then
            Process.Start(lblSupplierURL.Text)
        End If
    End Sub

    Private Sub lblSupplierURL_MouseHover(sender As Object, e As EventArgs) Handles lblSupplierURL.MouseHover
        If lblSupplierURL.Text <> String.Empty Then
            lblSupplierURL.Font = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Underline, GraphicsUnit.Point, CType(0, Byte))
            lblSupplierURL.ForeColor = Color.Red
            lblSupplierURL.Cursor = Cursors.Hand
        End If
    End Sub

    Private Sub lblSupplierURL_MouseLeave(sender As Object, e As EventArgs) Handles lblSupplierURL.MouseLeave
        lblSupplierURL.Font = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        lblSupplierURL.ForeColor = Color.Blue
        lblSupplierURL.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Only a positive whole stock number is followed, and any error while loading the sale is
    ''' shown and logged.
    ''' </summary>
    Private Sub lblPXStockNo_Click(sender As Object, e As EventArgs) Handles lblPXStockNo.Click
        Try
            ' Empty, non-numeric or non-positive values are ignored without a message.
            If IsNumeric(lblPXStockNo.Text) And lblPXStockNo.Text <> "" Then
                Dim PXstockNumber As Integer
                PXstockNumber = CInt(lblPXStockNo.Text)
                If PXstockNumber > 0 Then
                    Dim NewSale As MTAv3DataSet.SalesInvoiceRow
                    ' Looks up the sales invoice whose ex stock number is this part-exchange stock
                    ' number; with no match nothing happens.
                    NewSale = ds.SalesInvoice.FindByExStockNumber(PXstockNumber)
                    If NewSale Is Nothing Then
                        Exit Sub
                    Else
                        ' A sale form instance is given the stock number and the purchaser details
                        ' from the sales row.
                        Dim ThisForm As New fmSI
                        ThisForm.StockNumber = PXstockNumber
                        ThisForm.lblPurchaserEmail.Text = NewSale.Purchaser_Email
                        ThisForm.lblPurchaserFax.Text = NewSale.Purchaser_Fax
                        ThisForm.lblPurchaserMobile.Text = NewSale.Purchaser_Mobile
                        ThisForm.lblPurchaserName.Text = NewSale.Purchaser_Name
                        ThisForm.lblPurchaserTel.Text = NewSale.Purchaser_Telephone
                        ThisForm.lblPurchaserWebSite.Text = NewSale.Purchaser_URL
                        ThisForm.lblPurchaserCompany.Text = NewSale.Purchaser_CompanyName
                        ThisForm.lblPurchaserAddress.Text = NewSale.PurchaserAddress
                        ' The main form then loads that sale and redraws its purchase grid.
                        My.Forms.fm1.LoadSI(PXstockNumber, False)
                        My.Forms.fm1.DrawPIGrid()
                    End If
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error opening part-exchange sale, fmPI", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Call AddLogOnLine(ex.Message & " Error opening part-exchange sale. fmPI Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try

    End Sub

    ''' <summary>
    ''' Pointing at or typing in the date picker greys the plate box, showing that the plate will be
    ''' recalculated.
    ''' </summary>
    Private Sub dtpkrDateReg_MouseEnter(sender As Object, e As EventArgs) Handles dtpkrDateReg.MouseEnter
        tbPlate.BackColor = SystemColors.ButtonFace

    End Sub

    Private Sub dtpkrDateReg_KeyDown(sender As Object, e As KeyEventArgs) Handles dtpkrDateReg.KeyDown
        tbPlate.BackColor = SystemColors.ButtonFace

    End Sub

    ''' <summary>
    ''' Recomputes the plate from the picked date. When the user changed it, it also clears the
    ''' stored looked-up flag on the matching record.
    ''' </summary>
    Private Sub dtpkrDateReg_ValueChanged_1(sender As Object, e As EventArgs) Handles dtpkrDateReg.ValueChanged
        Try
            tbPlate.Text = GetPlate(dtpkrDateReg.Value.Date)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error getting plate, FmPI-xx", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Call AddLogOnLine(ex.Message & " pi3797 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try
        ' Only changes made while the cover or picker is active are saved, so values set by code
        ' during loading are not written back.
        If Me.ActiveControl Is tbRegDateCover Or Me.ActiveControl Is dtpkrDateReg Then
            ' A numeric stock number selects the PI row; otherwise the SOR row is found by
            ' registration. A missing row leaves the data untouched.
            If IsNumeric(tbStockNumber.Text) And tbStockNumber.Text <> "" Then
                Dim PI As MTAv3DataSet.PurchaseInvoiceRow = Nothing
                PI = ds.PurchaseInvoice.FindByStockNumber(CInt(tbStockNumber.Text))
                If PI Is Nothing Then
                Else
                    PI.DORB = False
                    tbRegDateCover.BackColor = Color.White
                    Try
                        ' Pending binding edits are committed before the single row is sent to the
                        ' database; a failed update is logged but not shown.
                        PISource.EndEdit()
                        PITableAdapter.Update(PI)
                    Catch ex As Exception
                        Call AddLogOnLine(ex.Message & " Error changing look up status on PI DOR. FmPI-3484 Version:" & My.Application.Info.Version.ToString, "", LogCode.CodeError, 0)
                    End Try
                End If
            Else
                Dim PI As MTAv3DataSet.SORVehiclesRow = Nothing
                PI = ds.SORVehicles.FindByReg(tbRegistration.Text)
                If PI Is Nothing Then
                Else
                    PI.DORB = False
                    tbRegDateCover.BackColor = Color.White
                    Try
                        SorSource.EndEdit()
                        SorTableAdapter.Update(PI)
                    Catch ex As Exception
                        Call AddLogOnLine(ex.Message & " Error changing look up status on SOR DOR. FmPI-3499 Version:" & My.Application.Info.Version.ToString, "", LogCode.CodeError, 0)
                    End Try
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each tooltip's text is copied to the status bar; a control with no tip turns the tooltip off
    ''' so blank tips stop appearing.
    ''' </summary>
    Private Sub ToolTip2_Popup(sender As Object, e As PopupEventArgs) Handles ToolTip2.Popup
        ToolStripStatusLabel2.Text = ToolTip2.GetToolTip(e.AssociatedControl)
        If ToolStripStatusLabel2.Text = "" Then
            ToolTip2.Active = False
        End If
    End Sub


    Private Sub fmPI_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Closing is refused while CanClose is false, and settings are not saved.
        If CanClose Then
        Else
            e.Cancel = True
            Exit Sub
        End If
        Try
            My.Settings.Save()
            ' A dialog result of Ignore keeps the form open after settings have been saved.
            If Me.DialogResult = DialogResult.Ignore Then e.Cancel = True
        Catch ex As Exception
            Call AddLogOnLine(ex.Message & " Error on fmPI closing. fmPI-2123 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try
    End Sub

    Private Sub fmPI_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' The form sees Escape only when KeyPreview is on; pressing it runs the same path as
        ' clicking Cancel.
        If e.KeyCode = Keys.Escape Then
            Me.btnCancel.PerformClick()
            e.SuppressKeyPress = True
        End If
    End Sub

    Public Sub ChangeButtonFontToRed(ThisButton As Windows.Forms.Button, ThisStockNumber As Integer)
        ' Red text is used only for the NIDealer setting; otherwise the button keeps normal
        ' control text.
        If m1.mysettings.NIDealer Then
            ThisButton.ForeColor = Color.Red
        Else
            ThisButton.ForeColor = SystemColors.ControlText
        End If

    End Sub

    Public Sub ChangeButtonFontToNormal(ThisButton As Windows.Forms.Button, ThisStockNumber As Integer)
        ' The normal colour is Azure unless the NIDealer setting is on, in which case control text
        ' is used.
        If Not m1.mysettings.NIDealer Then
            ThisButton.ForeColor = Color.Azure
        Else
            ThisButton.ForeColor = SystemColors.ControlText
        End If

    End Sub

End Class
