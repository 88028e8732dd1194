' Manages the purchase invoice form's MOT expiry, vehicle detail placeholders, VAT qualifying
' choice, margin lookup and the raising of a sales invoice. MOT dates are checked by CheckMOTDate
' when the MOT check box or the date picker loses focus. Showing or hiding the picker raises
' DateTimePickerMOT_VisibleChanged, which loads or clears the date on the PurchaseInvoice row
' found by stock number. Saves go through PISource.EndEdit and then PITableAdapter.Update on that
' single row. The handlers share the dataset ds, the binding source PISource and the CanClose
' flag. Most CheckedChanged and TextChanged handlers act only when their own control is the form's
' ActiveControl, so changes made from code do not save anything.
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Xml.Serialization
Imports System.Web.Services
Imports System.Web.Services.Protocols
Partial Public Class fmPI
    Inherits System.Windows.Forms.Form

    'Enumeration for PIorSor - later tests to check which user message boxes to show.
    'Does the form validation to allow the DialogResult to close or not.
    'Tests if a new record is being created or it is an existing SOR vehicle.

    Public Function CheckMOTDate(ByVal MOTPicker As DateTimePicker) As Boolean
        'This tests for validity. Also, if no MOT date is entered it allows to proceed.

        If chboxMOT.CheckState = CheckState.Checked And MOTPicker.Visible Then

            'can this set MOT date more than 13 months after today
            If DateDiff(DateInterval.Month, Today.Date, MOTPicker.Value.Date) > 13 Then
                ' DateDiff by month counts calendar month boundaries and ignores the day. Any day
                ' in the 13th calendar month after today gives 13 and passes, while any day in the
                ' 14th month gives 14 and is refused.
                MessageBox.Show("The MOT is issued annually and cannot be dated more than 13 months from today.", "MOT is not applicable.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' The box is unchecked before the picker is hidden. The VisibleChanged handler
                ' then sees Unchecked and nulls the in-memory date on a stock-numbered row.
                chboxMOT.CheckState = CheckState.Unchecked
                MOTPicker.Hide()
                lblMOTExpiryDate.Hide()
                Return False
                'Can this be set MOT with date in the past?
            ElseIf IsNumeric(tbStockNumber.Text) And tbStockNumber.Text <> "" Then
                ' The test is not strictly later than today, so a date equal to today counts as
                ' expired.
                If Not MOTPicker.Value.Date > Today.Date Then
                    If MessageBox.Show("The MOT for stock number " & tbStockNumber.Text & " has now expired." & vbCrLf & vbCrLf & "Do you want to set the MOT to expired now?", "The MOT has now expired.", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.Yes Then
                        'update the table with null to remove from the flag to show expired MOT.
                        Try
                            Dim myDate As String = PISource.Filter
                            Dim tmpSIRow As MTAv3DataSet.PurchaseInvoiceRow
                            PISource.RemoveFilter()
                            tmpSIRow = ds.PurchaseInvoice.FindByStockNumber(tbStockNumber.Text)
                            ' If no row has this stock number, nothing is written to the database,
                            ' but the picker is still hidden below.
                            If tmpSIRow Is Nothing Then
                            Else
                                tmpSIRow.SetMOTExpiryDateNull()
                                PISource.EndEdit()
                                ' Update is given only this row, so only its pending change is
                                ' sent.
                                PITableAdapter.Update(tmpSIRow)
                            End If
                            PISource.Filter = myDate
                        Catch ex As Exception
                            ' Failures are only logged. The user is not told, and the MOT box is
                            ' still unchecked below.
                            AddLogOnLine(ex.Message & " Error updating expired MOT. fmPI=2814 Version:" & My.Application.Info.Version.ToString, "", LogCode.CodeError, 0)
                        End Try
                    End If
                    ' This runs for both answers. On No the stored date stays in the database, but
                    ' hiding the picker still nulls it on the row in memory.
                    chboxMOT.CheckState = CheckState.Unchecked
                    ' Hiding the picker raises DateTimePickerMOT_VisibleChanged. That handler
                    ' sets the row's MOTExpiryDate to null in memory, since the MOT box is now
                    ' unchecked.
                    MOTPicker.Hide()
                    lblMOTExpiryDate.Hide()
                    Return False
                End If
            Else
                ' This branch covers text that is not a numeric stock number, such as a
                ' sale-or-return vehicle known only by registration. It only informs the user and
                ' writes nothing to a table.
                If Not MOTPicker.Value.Date > Today.Date Then
                    MessageBox.Show("The MOT for registration " & tbRegistration.Text & " expired on " & FormatDateTime(MOTPicker.Value, DateFormat.LongDate), "The MOT has now expired.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    chboxMOT.CheckState = CheckState.Unchecked
                    MOTPicker.Hide()
                    lblMOTExpiryDate.Hide()
                    Return False
                End If
            End If
        End If
        ' True is returned when the MOT box is unchecked, the picker is hidden, or the date is
        ' after today and within 13 calendar months.
        Return True
    End Function

    ''' <summary>
    ''' The date is validated first and then saved. If CheckMOTDate refuses it, the picker is
    ''' already hidden, and the save below still depends on the ActiveControl test.
    ''' </summary>
    Private Sub DateTimePickerMOT_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateTimePickerMOT.Leave
        If DateTimePickerMOT.Visible Then
            CheckMOTDate(DateTimePickerMOT)
        End If


        Try
            Dim tmpSIRow As MTAv3DataSet.PurchaseInvoiceRow = Nothing
            If IsNumeric(tbStockNumber.Text) And tbStockNumber.Text <> "" Then
                tmpSIRow = ds.PurchaseInvoice.FindByStockNumber(tbStockNumber.Text)
            Else
                ' A non-numeric stock number, such as for a sale-or-return vehicle, means this
                ' handler saves nothing.
                Exit Sub
            End If

            ' The date is written and sent to the database only while the form still reports the
            ' picker as its active control. The date part alone is stored.
            If Me.ActiveControl Is DateTimePickerMOT Then

                tmpSIRow.MOTExpiryDate = DateTimePickerMOT.Value.Date

                PISource.EndEdit()
                PITableAdapter.Update(tmpSIRow)

            End If
        Catch ex As Exception
            ' Errors here are logged, and the row may keep the new date in memory without it being
            ' saved.
            AddLogOnLine(ex.Message & "fmPI-4399. Error updating MOT expiry date. Version:" & My.Application.Info.Version.ToString, "", LogCode.CodeError, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Entering the field clears the N/A placeholder so typing does not append to it. It also shows
    ''' the number without digit grouping, so "12,345" becomes "12345" for editing.
    ''' </summary>
    Private Sub tbMileage_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbMileage.Enter
        If tbMileage.Text = "N/A" Then
            tbMileage.Clear()
        ElseIf IsNumeric(tbMileage.Text) And tbMileage.Text <> "" Then
            tbMileage.Text = FormatNumber(tbMileage.Text, 0, False, False, False)
        End If
    End Sub

    ''' <summary>
    ''' Doors and seats use "?" as their placeholder, while the other detail boxes use "N/A". Each
    ''' Enter handler clears only its exact placeholder text.
    ''' </summary>
    Private Sub tbDrs_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDrs.Enter
        If tbDrs.Text = "?" Then
            tbDrs.Clear()
        End If
    End Sub

    Private Sub tbChassisNo_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbChassisNo.Enter
        If tbChassisNo.Text = "N/A" Then
            tbChassisNo.Clear()
        End If
    End Sub

    Private Sub tbEngcc_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbEngcc.Enter
        If tbEngcc.Text = "N/A" Then
            tbEngcc.Clear()
        End If
    End Sub

    Private Sub tbEngineNo_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbEngineNo.Enter
        If tbEngineNo.Text = "N/A" Then
            tbEngineNo.Clear()
        End If
    End Sub

    Private Sub tbGears_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbGears.Enter
        If tbGears.Text = "N/A" Then
            tbGears.Clear()
        End If
    End Sub

    ''' <summary>
    ''' This is a combo box, so its Text is emptied rather than calling Clear.
    ''' </summary>
    Private Sub cboxColour_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxColour.Enter
        If cboxColour.Text = "N/A" Then
            cboxColour.Text = ""
        End If
    End Sub

    Private Sub tbModel_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbModel.Enter
        If tbModel.Text = "N/A" Then
            tbModel.Clear()
        End If
    End Sub

    Private Sub tbSeats_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSeats.Enter
        If tbSeats.Text = "?" Then
            tbSeats.Clear()
        End If
    End Sub

    Private Sub tbFuel_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbFuel.Enter
        If tbFuel.Text = "N/A" Then
            tbFuel.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Leaving the field puts digit grouping back (last FormatNumber argument True), for example
    ''' "12345" becomes "12,345". Text that is not numeric is left as typed.
    ''' </summary>
    Private Sub tbMileage_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbMileage.Leave
        If IsNumeric(tbMileage.Text) And tbMileage.Text <> "" Then
            tbMileage.Text = FormatNumber(tbMileage.Text, 0, False, False, True)
        End If
    End Sub

    Private Sub radbtnNo_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radbtnNo.CheckedChanged
        If Me.ActiveControl IsNot radbtnNo Then
            Exit Sub
        End If
        ' A sale-or-return vehicle has no numeric stock number, so nothing is looked up or saved.
        If Not IsNumeric(tbStockNumber.Text) Then
            Exit Sub
        End If
        Dim tmpSIRow As MTAv3DataSet.PurchaseInvoiceRow = ds.PurchaseInvoice.FindByStockNumber(tbStockNumber.Text)
        If radbtnNo.Checked Then

            ''Added 20/7/18 to check if it is an imported record for VAT payment and has been validated.
            If mysettings.NIDealer = True Then
                ' A red fore colour on btnImported is the marker this form uses for a vehicle in
                ' the VAT payment scheme.
                If btnImported.ForeColor = Color.Red Then
                    MessageBox.Show("A vehicle using the VAT Payment Scheme cannot be set to the VAT Margin Scheme.", "HMRC do not allow VAT Margin vehicles to be used in the VAT Payment Scheme.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ' Both buttons end up unchecked, so neither scheme is selected after the
                    ' refusal.
                    radbtnYes.Checked = False
                    ' radbtnNo is still the active control, so this handler is detached while its
                    ' Checked is set to False, and nothing is saved for the refused choice.
                    RemoveHandler radbtnNo.CheckedChanged, AddressOf radbtnNo_CheckedChanged
                    radbtnNo.Checked = False
                    AddHandler radbtnNo.CheckedChanged, AddressOf radbtnNo_CheckedChanged
                    btnRaiseSI.Enabled = True
                    Exit Sub
                End If
            End If
            ' If no row exists, the VAT flag is not saved, but the rate label below is still
            ' updated.
            If tmpSIRow Is Nothing Then
                'No idea what to do here
            Else
                'If declared no VAT is to be reclaimed untick VATQualifying if it is. 
                tmpSIRow.VATQualifying = False
                'update tmpSIRow
                PISource.EndEdit()
                PITableAdapter.Update(tmpSIRow)
            End If

        End If
        ' This runs whether or not the save above happened. No gives a fixed 0.00% label, and an
        ' unchecked state takes the rate for the "Vehicle Purchases" category.
        If radbtnNo.Checked Then
            lblPIVATRate.Text = "VAT rate: 0.00%"
        Else
            'new functionality referring to VATRATES status, 28/9/2017
            Dim tmpDefaultVATRate As Decimal = GetVATRateFromCategory("Vehicle Purchases")
            If tmpDefaultVATRate = 0 Then
                lblPIVATRate.Text = "VAT rate: 0.00%"
            End If

            Try
                ' CDbl(...).ToString uses no fixed decimals, so a rate of 20 shows "VAT rate: 20%"
                ' and 17.5 shows "17.5%". Any conversion failure falls back to 0.00%.
                lblPIVATRate.Text = "VAT rate: " & CDbl(tmpDefaultVATRate).ToString & "%"
            Catch
                lblPIVATRate.Text = "VAT rate: 0.00%"
            End Try
            If tmpSIRow Is Nothing Then
                'No idea what to do here
            Else
                ' If this branch runs, VATQualifying is saved as True on the row.
                tmpSIRow.VATQualifying = True
                'update tmpSIRow
                PISource.EndEdit()
                PITableAdapter.Update(tmpSIRow)
            End If

        End If
    End Sub

    Private Sub radbtnYes_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radbtnYes.CheckedChanged
        If Me.ActiveControl IsNot radbtnYes Then
            Exit Sub
        End If
        If radbtnYes.Checked Then
            If mysettings.NIDealer = True Then
                'Added 20/7/18 to check if it is an imported record for VAT payment and has been validated.
                If btnImported.ForeColor = Color.Red Then
                    MessageBox.Show("A vehicle using the VAT Payment Scheme cannot be set to VAT qualifying", "HMRC do not allow VAT Qualifying vehicles to be used in the VAT Payment Scheme.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ' Setting radbtnNo.Checked here raises radbtnNo_CheckedChanged. That handler
                    ' exits because radbtnNo is not the active control, so nothing is saved as not
                    ' qualifying.
                    radbtnYes.Checked = False
                    radbtnNo.Checked = True
                    btnRaiseSI.Enabled = True
                Else
                    ' The rate here comes from settings, not from the category lookup used by
                    ' radbtnNo. FormatNumber with 2 decimals turns 20 into "20.00%".
                    lblPIVATRate.Text = "VAT rate: " & FormatNumber(mysettings.DefaultVATRate, 2, True, False, True) & "%"
                End If
            Else
                lblPIVATRate.Text = "VAT rate: " & FormatNumber(mysettings.DefaultVATRate, 2, True, False, True) & "%"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only typing by the user clears the looked-up flag and restores the default background. Text
    ''' set from code, such as a lookup result, keeps them.
    ''' </summary>
    Private Sub cboxColour_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxColour.TextChanged
        If Me.ActiveControl IsNot cboxColour Then
            Exit Sub
        End If
        cboxColour.BackColor = SystemColors.Window
        cbColourLookedUp.Checked = False

    End Sub

    ''' <summary>
    ''' One handler serves both buttons. A Button's ToString includes its caption, so "Trade" or
    ''' "Retail" in the caption decides which price must be present.
    ''' </summary>
    Private Sub btnTradeMargin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRetailMargin.Click, btnTradeMargin.Click
        ' Nothing is done when CheckCBPasswordIsSet returns True.
        If fm1.CheckCBPasswordIsSet() Then Exit Sub
        If Not IsNumeric(tbTradePrice.Text) Then
            If InStr(sender.ToString, "Trade") > 0 Then
                MessageBox.Show("No trade margin is available while a trade price is not entered.", "No margin", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
        End If
        If Not IsNumeric(tbRRP.Text) Then
            If InStr(sender.ToString, "Retail") > 0 Then
                MessageBox.Show("No retail margin is available while a retail price is not entered.", "No margin", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
        End If
        ' A missing value becomes 0 before the analysis call. For example, retail "8995" with
        ' trade blank passes retail 8995 and trade 0.
        Dim tmpStockNumber As Integer
        If IsNumeric(tbStockNumber.Text) And tbStockNumber.Text <> "" Then
            tmpStockNumber = tbStockNumber.Text
        Else
            tmpStockNumber = 0
        End If

        Dim tmpRetailPrice As Decimal
        If IsNumeric(tbRRP.Text) And tbRRP.Text <> "" Then
            tmpRetailPrice = tbRRP.Text
        Else
            tmpRetailPrice = 0
        End If

        Dim tmpTradePrice As Decimal
        If IsNumeric(tbTradePrice.Text) And tbTradePrice.Text <> "" Then
            tmpTradePrice = tbTradePrice.Text
        Else
            tmpTradePrice = 0
        End If

        ' True and the clicked button's text are passed along with the three values. The margin
        ' grid on fmMargin is recoloured afterwards.
        InStockSalesAnalysis(True, sender.ToString, tmpStockNumber, tmpRetailPrice, tmpTradePrice)

        fmMargin.ColourMarginGrid()
    End Sub

    ''' <summary>
    ''' If focus moves into the picker, validation waits for the picker's own Leave. Otherwise the
    ''' date is checked now.
    ''' </summary>
    Private Sub chboxMOT_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles chboxMOT.Leave
        If chboxMOT.CheckState = CheckState.Checked Then
            If Not Me.ActiveControl Is DateTimePickerMOT Then
                CheckMOTDate(DateTimePickerMOT)
            End If
        End If
    End Sub

    Private Sub tbTradePrice_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbTradePrice.KeyPress
        ' Any key that is not allowed is replaced by Chr(0). Enter runs the price Leave logic at
        ' once and is marked handled so the box does not process it.
        e.KeyChar = IsAmountOnlyCharOrCr(e.KeyChar)
        If e.KeyChar = Chr(13) Then
            tbTradePrice_Leave(Nothing, Nothing)
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' The allowed keys are digits, backspace, '.', '-' and carriage return. For example '£' or ','
    ''' gives Chr(0). Several dots or minus signs still get through, so later code tests the whole
    ''' text with IsNumeric.
    ''' </summary>
    Public Function IsAmountOnlyCharOrCr(ByVal InputChar As Char) As Char
        Select Case InputChar
            Case "0"c To "9"c, Chr(Keys.Back), "."c, "-"c, Chr(13)
                Return InputChar
            Case Else : Return Chr(0)
        End Select
    End Function

    Private Sub tbRRP_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbRRP.KeyPress
        e.KeyChar = IsAmountOnlyCharOrCr(e.KeyChar)
        ' Enter here runs txtbxRRP_Leave directly, in the same way as the trade price box.
        If e.KeyChar = Chr(13) Then
            txtbxRRP_Leave(Nothing, Nothing)
            e.Handled = True
        End If
    End Sub

    Private Sub cbAutomatic_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbAutomatic.CheckStateChanged
        If cbAutomatic.CheckState = CheckState.Checked Then
            ' The gears box is highlighted while the automatic box is checked and returns to white
            ' otherwise.
            tbGears.BackColor = Color.LemonChiffon
        Else
            tbGears.BackColor = Color.White
        End If
    End Sub

    Private Sub cboxColour_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboxColour.KeyDown
        ' Unlike TextChanged, this has no ActiveControl check, so any key pressed in the box
        ' clears the looked-up flag.
        cbColourLookedUp.Checked = False
        cboxColour.BackColor = Color.White
    End Sub

    Private Sub tbStockNumber_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbStockNumber.KeyPress
        ' Each key is passed through IsDigitOnlyChar before the box receives it.
        e.KeyChar = IsDigitOnlyChar(e.KeyChar)

    End Sub

    ''' <summary>
    ''' On show, the picker takes the stored MOT date, or today if none is stored. A numeric stock
    ''' number selects the PurchaseInvoice row, and otherwise the SORVehicles row is found by
    ''' registration.
    ''' </summary>
    Private Sub DateTimePickerMOT_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateTimePickerMOT.VisibleChanged
        Dim tmpSIRow As MTAv3DataSet.PurchaseInvoiceRow
        Dim tmpSORRow As MTAv3DataSet.SORVehiclesRow
        If IsNumeric(tbStockNumber.Text) And tbStockNumber.Text <> "" Then
            tmpSIRow = ds.PurchaseInvoice.FindByStockNumber(tbStockNumber.Text)
            If tmpSIRow Is Nothing Then Exit Sub
            If DateTimePickerMOT.Visible Then
                If tmpSIRow.IsMOTExpiryDateNull Then
                    DateTimePickerMOT.Value = Today.Date
                Else
                    DateTimePickerMOT.Value = tmpSIRow.MOTExpiryDate.Date
                End If
            Else
                ' Hiding the picker with the MOT box unchecked clears the date in the row in
                ' memory only. No adapter Update runs here, so the value reaches the database
                ' only if a later Update on this row sends it.
                If chboxMOT.CheckState = CheckState.Unchecked Then
                    ' This is reached from CheckMOTDate after it unchecks the box, and when the
                    ' user unchecks it. The null reaches the database only if a later Update on
                    ' this row sends it.
                    tmpSIRow.SetMOTExpiryDateNull()
                End If
            End If
        Else

            ' For a sale-or-return row, hiding the picker changes nothing on the row.
            tmpSORRow = ds.SORVehicles.FindByReg(tbRegistration.Text)
            If tmpSORRow Is Nothing Then Exit Sub
            If DateTimePickerMOT.Visible Then
                If tmpSORRow.IsMOTExpiryDateNull Then
                    DateTimePickerMOT.Value = Today.Date
                Else
                    DateTimePickerMOT.Value = tmpSORRow.MOTExpiryDate.Date
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Each help icon opens its own help form modally. PictureBox2 and PictureBox3 share the trade
    ''' or retail help.
    ''' </summary>
    Private Sub PictureBoxStockNumber_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBoxStockNumber.Click
        Dim FrmHelp As New fmHelpStockNumbers
        FrmHelp.ShowDialog()
    End Sub

    Private Sub PictureBoxVAT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBoxVAT.Click
        Dim FrmHelp As New fmHelpVAT
        FrmHelp.ShowDialog()
    End Sub

    Private Sub PictureBoxSIV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBoxSIV.Click
        Dim FrmHelp As New fmHelpSIV
        FrmHelp.ShowDialog()
    End Sub

    Private Sub PictureBox5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
        Dim FrmHelp As New fmHelpSalesmanLead
        FrmHelp.ShowDialog()
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        Dim FrmHelp As New fmHelpPDI
        FrmHelp.ShowDialog()
    End Sub

    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click, PictureBox2.Click
        Dim FrmHelp As New fmHelpTradeOrRetail
        FrmHelp.ShowDialog()
    End Sub

    Private Sub lblPXStockNo_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblPXStockNo.MouseHover
        ' The hand cursor appears only when the label holds a numeric stock number, for example
        ' not when it reads "N/A".
        If IsNumeric(lblPXStockNo.Text) And lblPXStockNo.Text <> "" Then
            lblPXStockNo.Cursor = Cursors.Hand
        Else
            lblPXStockNo.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub tbRegistration_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles tbRegistration.Enter
        ' A sale-or-return vehicle that is not new, with the stock number box disabled, has its
        ' registration locked. Focus moves to Cancel so the user cannot stay in the field.
        If tbStockNumber.Enabled = False And IsPIorSor = PIorSor.Sor And IsNewSOR = False Then
            Dim msgboxText As String = "You cannot change the vehicle registration number while the vehicle is in SOR stock." & vbCrLf & vbCrLf & "If you need to change the registration number, do so after a purchase invoice has been raised."
            Dim msgTitle As String = "Vehicle record identifier cannot be edited here."
            MessageBox.Show(msgboxText, msgTitle, MessageBoxButtons.OK, MessageBoxIcon.Information)
            tbRegistration.Enabled = False
            'change focus to cancel button
            ActiveControl = btnCancel
        Else
            ' In every other case the registration box is enabled again, which undoes an earlier
            ' lock.
            tbRegistration.Enabled = True
        End If
    End Sub

    Private Sub lblPXStockNo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblPXStockNo.TextChanged
        If lblPXStockNo.Text = "N/A" Then
            ' The early exits avoid building a new Font when the style already matches. The new
            ' Font has only the given style, so other styles such as bold are dropped.
            If Not lblPXStockNo.Font.Underline Then Exit Sub
            lblPXStockNo.Font = New Font(lblPXStockNo.Font, FontStyle.Regular)
        Else
            If lblPXStockNo.Font.Underline Then Exit Sub
            lblPXStockNo.Font = New Font(lblPXStockNo.Font, FontStyle.Underline)
        End If
    End Sub

    Private Sub btnGetDataCheck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGetDataCheck.Click
        ' The lookup runs only after CheckAuthorisations passes for the dealer in settings. When
        ' RecommendedOSUpgrade is set, the version check runs instead of the lookup.
        If fm1.CheckAuthorisations(mysettings.Dealer_ID) = False Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        If RecommendedOSUpgrade Then
            fm1.GetVersion()
        Else
            DoVehicleLookup()
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Each price text is turned into a Decimal, and blank or non-numeric text becomes 0. Only both
    ''' being zero fails. For example, retail "0" with trade "abc" fails, clears both boxes, puts
    ''' focus on the retail box and sets CanClose to False.
    ''' </summary>
    Private Function IsGoodSalePrice(ByVal RetailText As String, ByVal TradeText As String) As Boolean
        Dim dblRetail As Decimal
        If RetailText = "" Then
            dblRetail = 0
        Else
            If IsNumeric(RetailText) Then
                dblRetail = RetailText
            Else
                dblRetail = 0
            End If
        End If
        Dim dblTrade As Decimal
        If TradeText = "" Then
            dblTrade = 0
        Else
            If IsNumeric(TradeText) Then
                dblTrade = TradeText
            Else
                dblTrade = 0
            End If
        End If
        If dblRetail = 0 And dblTrade = 0 Then
            'we are trying to convert an SOR to stock on hand and we do not have a valid selling price.
            MessageBox.Show("Either a trade price or a retail price need to be entered to continue.", "Unable to raise sales invoice without a selling price.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tbRRP.Clear()
            tbTradePrice.Clear()
            ActiveControl = tbRRP
            CanClose = False
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' The vehicle record must already be saved. Then the form and prices are validated, a
    ''' sale-or-return row is saved or a sales invoice is raised, RaisePIforSor is called and the
    ''' form closes.
    ''' </summary>
    Public Sub btnRaiseSI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRaiseSI.Click

        Dim SorP As Boolean 'Passes the true or false to Sub PIforSor
        Dim intSorP As Integer 'Passes the int StockNumber to Sub PIforSor


        ' A form title containing "Sale or return" selects the sale-or-return path, where the
        ' vehicle is keyed by registration.
        If InStr(Me.Text, "Sale or return") > 0 Then
            SorP = True
            Dim tmpSORRow As MTAv3DataSet.SORVehiclesRow
            'attempt to change registration from Splash details to SOR Table

            tmpSORRow = ds.SORVehicles.FindByReg(tbRegistration.Text)

            ' If no SORVehicles row is found, the details were not saved yet. The button is
            ' disabled and closing is blocked.
            If tmpSORRow Is Nothing Then
                btnRaiseSI.Enabled = False
                MessageBox.Show("You need to save the new Sale or return vehicle details before you are able to raise a Purchase invoice.", "Select Finished first.")
                Me.CanClose = False
                Exit Sub
            Else
                btnRaiseSI.Enabled = True
                Me.CanClose = True

            End If
        Else
            SorP = False
            Dim tmpSIRow As MTAv3DataSet.PurchaseInvoiceRow

            'attempt to change registration from Splash details to SIV Table

            tmpSIRow = ds.PurchaseInvoice.FindByStockNumber(tbStockNumber.Text)
            If tmpSIRow Is Nothing Then
                btnRaiseSI.Enabled = False
                MessageBox.Show("You need to save the new vehicles details before you are able to raise a sales invoice.", "Select Finished first.")
                Me.CanClose = False
                Exit Sub
            Else
                ' Only the Yes state is written here. An unchecked Yes leaves VATQualifying as it
                ' already is on the row.
                If radbtnYes.Checked = True Then
                    tmpSIRow.VATQualifying = True
                End If
                'update tmpSIRow
                Try
                    PISource.EndEdit()
                    PITableAdapter.Update(tmpSIRow)
                Catch ex As Exception
                    ' Any save error is shown to the user and stops the invoice, with the form
                    ' kept open.
                    MessageBox.Show(ex.Message, "debug")
                    Me.CanClose = False
                    Exit Sub
                End Try
                'check the user has saved the record before proceeding to raise SI

                btnRaiseSI.Enabled = True
                Me.CanClose = True

                'only imported vehicles on the DVLA Senior User page can change registration number

                If tbRegistration.Enabled = False Then
                    btnRaiseSI.Enabled = False
                    Exit Sub
                End If
            End If
        End If

        Try
            ' Errors from the authorisation check are logged and the process goes on. Only a False
            ' result stops it.
            If fm1.CheckAuthorisations(mysettings.Dealer_ID) = False Then Exit Sub
        Catch ex As Exception
            AddLogOnLine(ex.Message & " Error on CheckAuthorisations fmPI-3237 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try
        If ValidatePIForm(False) = False Then
            ' DialogResult None keeps the form open when validation or the price check fails.
            Me.DialogResult = DialogResult.None
            Exit Sub
        End If
        If Not IsGoodSalePrice(tbRRP.Text, tbTradePrice.Text) Then
            Me.DialogResult = DialogResult.None
            Exit Sub
        End If


        ' The label text must match exactly, with its trailing spaces, to mark sale-or-return
        ' mode. Null Details become empty and are copied into DESC before SaveSOR.
        If lblStockNumberlbl.Text = "Registration :   " Then
            Dim tmpSORRow As MTAv3DataSet.SORVehiclesRow = Nothing

            tmpSORRow = ds.SORVehicles.FindByReg(tbRegistration.Text)
            If tmpSORRow Is Nothing Then Exit Sub
            If tmpSORRow.IsDetailsNull Then tmpSORRow.Details = ""
            tmpSORRow.DESC = tmpSORRow.Details
            fm1.SaveSOR(tmpSORRow, Me, False)
        End If

        ' Any label text without "Registration" means stock-number mode. The form is validated
        ' again with True before RaiseSalesInvoice is given the stock number text.
        If InStr(lblStockNumberlbl.Text, "Registration") = 0 Then
            If ValidatePIForm(True) Then
                'save revised purchase invoice in order to raise sales invoice
                RaiseSalesInvoice(tbStockNumber.Text)
                fmSI.CanClose = True

            Else
                Exit Sub
            End If
        End If

        'this returns the new stock number
        intSorP = fm1.RaisePIforSor(tbRegistration.Text)
        ' RaisePIforSor runs in both modes with the registration. A result of 0 closes without a
        ' message. Otherwise the new number is shown without grouping, for example 1234 as "1234".
        If intSorP = 0 Then
            'Don't need a message and fmPI was closed in the RaisePIforSor procedure if stock number is zero
            Close()
        Else
            MessageBox.Show("SOR for " & tbRegistration.Text & " is now in-stock number " & FormatNumber(intSorP, 0, False, False, False) & ".")
            Close()
        End If

    End Sub

    Private Function ConfirmVATQualifying(ByVal StockNumber As Integer, ByVal IsNewNI As Boolean) As Boolean
        'Can this vehicle import as Tick VAT Qualifying?

        Dim NewImportStartDate As Date = #5/1/2023#
        Dim NewImportEndDate As Date = #10/31/2023#

        ' A vehicle marked VAT qualifying is refused for the payment scheme.
        ' HideMOTColValueOnEditedRow is called before returning False.
        If radbtnYes.Checked = True Then
            'The invoice must be changed in the invoice process at the purchase invoice stage.
            MessageBox.Show("This vehicle is set as VAT Qualifying and so the VAT Payment Scheme cannot be applied.", "The vehicle can still be imported but as VAT Qualifying.", MessageBoxButtons.OK)
            fm1.HideMOTColValueOnEditedRow()
            Return False

        Else
            ' Only a purchase date strictly earlier than the fixed start date is refused, so a
            ' purchase on the start date itself passes.
            If dtpkrDateOfPurchase.Value.Date < NewImportStartDate Then

                MessageBox.Show("This vehicle is NOT eligible for the VAT Payment scheme because eligible vehicles must be imported into Northern Ireland to Great Britain AFTER 30th April, 2023." & vbCrLf & vbCrLf & "Vehicles purchased before 1st May, 2023, are still allowed to use the VAT Margin scheme provided they are sold by 31st October, 2023 after which normal export tax rules will apply.", "Import AFTER 30th April, 2023, to qualify for VAT Payment Scheme.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            Else
                Return True
            End If
        End If

    End Function

    'Return whether the database is being changed to an existing NI import record not the New NI import.
    Public Function ExistingImportRecord(ByVal StockNumber As Integer) As Boolean
        ' The lookup uses the form's stock number text, not the StockNumber argument. True means a
        ' row for it exists in the NIDealer table.
        Dim SelectedNIRow As MTAv3DataSet.NIDealerRow
        'test the PI number is in the NIDealer table - is it an Import into VAT Payment Scheme
        SelectedNIRow = ds.NIDealer.FindByStockNumber(tbStockNumber.Text)
        If SelectedNIRow Is Nothing Then
            'This is an ordinary stock number
            Return False
        Else
            Return True
        End If
    End Function

End Class
