' Manages the sale form's PX, deposit, finance, sales person, date and purchaser fields, and
' writes the stock and cashbook side effects of a sale. Money and mileage boxes show formatted
' text while they lack focus and plain numbers while they are being edited, and their KeyPress
' handlers filter what can be typed. Lookup checkboxes recolour the PX boxes they cover. Purchaser
' labels are filled from the SalesInvoice row, prices come from the PurchaseInvoice row into the
' RetailPrice and TradePrice fields, and the sellers list is kept in My.Settings.
' CreateCashbookDeposit asks CheckForExistingCBDepositInvoice first, so a stock number gets at
' most one "Vehicle Deposits" row from it.
Imports LorroTec.MTAv3DataSet
Imports System.Data

Partial Public Class fmSI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The text is reformatted only while the box lacks focus, so a value loaded from code shows as
    ''' currency and typing is left alone. For example, 1500 becomes 1,500.00 with the culture's
    ''' currency symbol; a negative shows a minus sign rather than parentheses. Rewriting Text
    ''' raises this event again, and that second pass sees the already formatted text.
    ''' </summary>
    Private Sub txtbxDepositPaid_TextChanged(sender As Object, e As EventArgs) Handles tbDepositPaid.TextChanged
        If tbDepositPaid.Focused = False Then
            If tbDepositPaid.Text = String.Empty Then
                Exit Sub
            End If
            If IsNumeric(tbDepositPaid.Text) And tbDepositPaid.Text <> "" Then tbDepositPaid.Text = FormatCurrency(CDec(tbDepositPaid.Text), 2, TriState.True, TriState.False, TriState.True)
        End If
    End Sub

    ''' <summary>
    ''' One handler serves all four amount boxes; the character returned by IsAmountOnlyChar
    ''' replaces the typed one.
    ''' </summary>
    Private Sub txtbxDepositPaid_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tbDepositPaid.KeyPress, tbSIPXAllowance.KeyPress, tbLoanAmount.KeyPress, tbRoadTax.KeyPress
        e.KeyChar = IsAmountOnlyChar(e.KeyChar)
    End Sub

    ''' <summary>
    ''' SetPX is called before the text is reformatted, with True for a numeric allowance and False
    ''' when the box is left as "None".
    ''' </summary>
    Private Sub tbPXAllowance_Leave(sender As Object, e As EventArgs) Handles tbSIPXAllowance.Leave
        If IsNumeric(tbSIPXAllowance.Text) And tbSIPXAllowance.Text <> "" Then
            SetPX(True)
            tbSIPXAllowance.Text = FormatCurrency(tbSIPXAllowance.Text, 2, TriState.True, TriState.False, TriState.True)
        Else
            tbSIPXAllowance.Text = "None"
            SetPX(False)
        End If
    End Sub

    ''' <summary>
    ''' Text that is not numeric, such as "None" written on Leave, is cleared so the user starts
    ''' from an empty box.
    ''' </summary>
    Private Sub txtbxPXAllowance_Enter(sender As Object, e As EventArgs) Handles tbSIPXAllowance.Enter
        Dim Allowance As Decimal
        If Not IsNumeric(tbSIPXAllowance.Text) Then
            tbSIPXAllowance.Clear()
            SetPX(True)
        Else

            ' The allowance stays 0 when the text cannot be read, and values of 0 or -1 leave the
            ' text untouched.
            If IsNumeric(tbSIPXAllowance.Text) And tbSIPXAllowance.Text <> "" Then Allowance = CDec(tbSIPXAllowance.Text)
            ' Digit grouping is turned off for editing, so 1250 shows as 1250.00.
            If Allowance <> 0 And Allowance <> -1 Then tbSIPXAllowance.Text = FormatNumber(tbSIPXAllowance.Text, 2, TriState.True, TriState.False, TriState.False)
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the deposit box: formatting happens only when the text is set while the box is
    ''' unfocused.
    ''' </summary>
    Private Sub tbSIPXAllowance_TextChanged(sender As Object, e As EventArgs) Handles tbSIPXAllowance.TextChanged
        If tbSIPXAllowance.Focused = False Then
            If tbSIPXAllowance.Text = String.Empty Then
                Exit Sub
            End If
            If IsNumeric(tbSIPXAllowance.Text) And tbSIPXAllowance.Text <> "" Then tbSIPXAllowance.Text = FormatCurrency(CDec(tbSIPXAllowance.Text), 2, TriState.True, TriState.False, TriState.True)
        End If
    End Sub

    ''' <summary>
    ''' Every change to the registration, whether typed or set from code, calls SetPX(True).
    ''' </summary>
    Private Sub tbPXReg_TextChanged(sender As Object, e As EventArgs) Handles tbPXReg.TextChanged
        SetPX(True)
    End Sub

    Private Sub txtbxMileage_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tbPXMileage.KeyPress
        e.KeyChar = IsDigitOnlyChar(e.KeyChar)
    End Sub

    ''' <summary>
    ''' The trimmed name is added to the autocomplete list only if it is new. The list is then
    ''' stored and saved in My.Settings, so it carries across runs.
    ''' </summary>
    Private Sub txtbxSalesPerson_Leave(sender As Object, e As EventArgs) Handles tbSalesPerson.Leave
        If tbSalesPerson.Text <> String.Empty Then
            tbSalesPerson.Text = Trim(tbSalesPerson.Text)
            If Not tbSalesPerson.AutoCompleteCustomSource.Contains(tbSalesPerson.Text) Then tbSalesPerson.AutoCompleteCustomSource.Add(tbSalesPerson.Text)
            My.Settings.SISellersList = tbSalesPerson.AutoCompleteCustomSource
            My.Settings.Save()
        End If
    End Sub

    Private Sub tbSalesPerson_Enter(sender As Object, e As EventArgs) Handles tbSalesPerson.Enter
        ' The list is reloaded from settings each time the box is entered, so it picks up names
        ' saved earlier.
        tbSalesPerson.AutoCompleteCustomSource = My.Settings.SISellersList
    End Sub

    Private Sub tbSalesPerson_KeyDown(sender As Object, e As KeyEventArgs) Handles tbSalesPerson.KeyDown
        ' On Tab, focus is sent straight to CheckBoxRoadTax instead of the next control in tab
        ' order.
        If e.KeyCode = Keys.Tab Then
            'do tab stuff
            CheckBoxRoadTax.Focus()
        End If
    End Sub

    Private Sub txtbxPXReg_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tbPXReg.KeyPress
        e.KeyChar = IsRegistrationCharOnly(e.KeyChar)
    End Sub


    ''' <summary>
    ''' The registration is trimmed before its length is measured, so surrounding spaces do not
    ''' count towards the 20-character limit.
    ''' </summary>
    Private Sub txtbxPXReg_Leave(sender As Object, e As EventArgs) Handles tbPXReg.Leave
        tbPXReg.Text = Trim(tbPXReg.Text)
        If Len(tbPXReg.Text) > 20 Then
            MessageBox.Show("The part exchange registration cannot be longer than 20 characters",
                                "Invalid Registration", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' When the length check fails, focus is put back and the duplicate check is skipped.
            Me.ActiveControl = tbPXReg
            Exit Sub
        End If
        ' An empty string from CheckForDuplicateRegistration means no duplicate was found. A
        ' duplicate only warns: focus returns, but the rest of the method still runs.
        Dim PotentialDuplicateRegMsg As String = CheckForDuplicateRegistration(tbPXReg.Text)
        If PotentialDuplicateRegMsg <> String.Empty Then
            MessageBox.Show(PotentialDuplicateRegMsg, "Duplicate registration In stock.", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            tbPXReg.Focus()
        End If
        ' Only an empty registration enables btnGetDataCheck; a filled one leaves it as it was.
        If tbPXReg.Text = String.Empty Then btnGetDataCheck.Enabled = True
    End Sub

    Private Sub txtbxPXMileage_TextChanged(sender As Object, e As EventArgs) Handles tbPXMileage.TextChanged
        ' A text of "-1" is shown as an empty box. Clearing it raises this event again with empty
        ' text, which then does nothing.
        If tbPXMileage.Text = "-1" Then
            tbPXMileage.Text = String.Empty
            Exit Sub
        End If

        ' Formatting applies only to text set while unfocused, for example 45000 becomes 45,000.
        ' Text that cannot be read as a number is cleared.
        If tbPXMileage.Focused = False And tbPXMileage.Text <> String.Empty Then
            If IsNumeric(tbPXMileage.Text) And tbPXMileage.Text <> "" Then
                tbPXMileage.Text = FormatNumber(CInt(tbPXMileage.Text), 0, TriState.False, TriState.False, TriState.True)
            Else
                tbPXMileage.Clear()
            End If
        End If
    End Sub

    Private Sub txtbxPXMileage_Enter(sender As Object, e As EventArgs) Handles tbPXMileage.Enter
        ' Grouping is removed for editing, so 45,000 shows as 45000.
        If IsNumeric(tbPXMileage.Text) And tbPXMileage.Text <> "" Then tbPXMileage.Text = FormatNumber(tbPXMileage.Text, 0, TriState.True, TriState.False, TriState.False)
    End Sub

    ''' <summary>
    ''' CInt throws OverflowException for values outside the Integer range. The user is told, and
    ''' focus is returned without reformatting. Any other read error is shown and logged.
    ''' </summary>
    Private Sub txtbxPXMileage_Leave(sender As Object, e As EventArgs) Handles tbPXMileage.Leave
        Dim CheckMileage As Integer
        Try
            If tbPXMileage.Text = String.Empty Then
                Exit Sub
            Else
                If IsNumeric(tbPXMileage.Text) And tbPXMileage.Text <> "" Then
                    CheckMileage = CInt(tbPXMileage.Text)

                Else
                    Exit Sub
                End If
            End If
        Catch ex As OverflowException
            MessageBox.Show("The part exchange vehicle mileage Is Not within an acceptable range.",
                                "Mileage cannot exceed 2,147,483,647", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            tbPXMileage.Focus()
            Exit Sub
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Unable To read mileage", MessageBoxButtons.OK, MessageBoxIcon.Error)
            AddLogOnLine(ex.Message & " si2519 Version" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try


        ' Grouping is put back after the value has been read, for example 45000 becomes 45,000.
        If tbPXMileage.Text <> String.Empty Then tbPXMileage.Text = FormatNumber(CheckMileage, 0, TriState.True, TriState.False, TriState.True)
    End Sub

    ''' <summary>
    ''' Only changes made while the box is unfocused, such as values filled from code, act here. A
    ''' make enables gboxPX and no make disables it; either way btnGetDataCheck is disabled.
    ''' </summary>
    Private Sub tbPXMake_TextChanged(sender As Object, e As EventArgs) Handles tbPXMake.TextChanged
        If tbPXMake.Focused = True Then
            Exit Sub
        End If
        If tbPXMake.Text <> String.Empty Then
            gboxPX.Enabled = True
        Else
            gboxPX.Enabled = False
        End If
        btnGetDataCheck.Enabled = False
    End Sub

    Private Sub tbRoadTax_Leave(sender As Object, e As EventArgs) Handles tbRoadTax.Leave
        ' SetCurrencyFormat receives the control itself, and its return value replaces the text.
        tbRoadTax.Text = SetCurrencyFormat(tbRoadTax)
    End Sub

    ''' <summary>
    ''' Both radio buttons share this handler, and switching raises it twice, once for the button
    ''' that clears and once for the one that sets. Each call reloads the same prices.
    ''' </summary>
    Private Sub radbtnTrade_CheckedChanged(sender As Object, e As EventArgs) Handles radbtnTrade.CheckedChanged, radbtnRetail.CheckedChanged
        Dim CurrentRow As PurchaseInvoiceRow = Nothing
        ' The stock number comes from the label; if it is not numeric or has no PurchaseInvoice
        ' row, nothing changes.
        If IsNumeric(lblStockNumber.Text) And lblStockNumber.Text <> "" Then CurrentRow = ds.PurchaseInvoice.FindByStockNumber(CInt(lblStockNumber.Text))
        If CurrentRow Is Nothing Then
            Exit Sub
        Else
            ' A null Price or TradePrice is stored as 0 in the RetailPrice and TradePrice fields.
            If Not CurrentRow.IsPriceNull() Then
                RetailPrice = CurrentRow.Price
            Else
                RetailPrice = 0
            End If
            If Not CurrentRow.IsTradePriceNull() Then
                TradePrice = CurrentRow.TradePrice
            Else
                TradePrice = 0
            End If
        End If
        ' Labels and the error mark change only when the user is on one of the buttons. Checks set
        ' from code refresh the stored prices but leave the displayed price alone.
        If radbtnTrade.Focused = True Or radbtnRetail.Focused = True Then
            If radbtnTrade.Checked = True Then
                lblSaleType.Text = "Trade"
                If IsNumeric(TradePrice) Then lblSellingPrice.Text = FormatCurrency(TradePrice, 2, TriState.True, TriState.False, TriState.True)
            Else
                lblSaleType.Text = "Retail"
                If IsNumeric(RetailPrice) Then lblSellingPrice.Text = FormatCurrency(RetailPrice, 2, TriState.True, TriState.False, TriState.True)
            End If
            ErrorProvider1.SetError(radbtnTrade, String.Empty)
        End If
    End Sub

    ''' <summary>
    ''' This handler is bound only to the Yes button, but checking No clears Yes and raises it too,
    ''' which is how the No branch runs.
    ''' </summary>
    Private Sub radbtnFinanceYes_CheckedChanged(sender As Object, e As EventArgs) Handles radbtnFinanceYes.CheckedChanged
        ' Changes made from code, where neither button is active, leave the finance controls
        ' untouched.
        If Me.ActiveControl Is radbtnFinanceYes Or Me.ActiveControl Is radbtnFinanceNo Then
            If radbtnFinanceYes.Checked = True Then
                btnFinanceCo.Enabled = True
                tbLoanAmount.Enabled = True
                tbAgreementRef.Enabled = True
                lblLoanAmount.Enabled = True
                lblAgreementRef.Enabled = True
                ' Choosing Yes at once clicks btnFinanceCo.
                btnFinanceCo.PerformClick()
            Else
                ' Choosing No clears the loan amount, the agreement reference and the finance
                ' company label, so no stale values remain.
                btnFinanceCo.Enabled = False
                tbLoanAmount.Clear()
                tbLoanAmount.Enabled = False
                tbAgreementRef.Clear()
                tbAgreementRef.Enabled = False
                lblLoanAmount.Enabled = False
                lblAgreementRef.Enabled = False
                lblFinanceCo.Text = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each lookup checkbox below follows the same rule: when checked its box turns LemonChiffon,
    ''' and when cleared it goes back to ButtonFace.
    ''' </summary>
    Private Sub cbVIN_CheckedChanged(sender As Object, e As EventArgs) Handles cbVINlookedup.CheckedChanged
        If cbVINlookedup.Checked = True Then
            tbPXVIN.BackColor = Color.LemonChiffon
        Else
            tbPXVIN.BackColor = SystemColors.ButtonFace
        End If
    End Sub

    Private Sub cbMake_CheckedChanged(sender As Object, e As EventArgs) Handles cbMakeLookedUp.CheckedChanged
        If cbMakeLookedUp.Checked = True Then
            tbPXMake.BackColor = Color.LemonChiffon
        Else
            tbPXMake.BackColor = SystemColors.ButtonFace
        End If
    End Sub

    Private Sub cbCC_CheckedChanged(sender As Object, e As EventArgs) Handles cbCCLookedUp.CheckedChanged
        If cbCCLookedUp.Checked = True Then
            tbPXEngcc.BackColor = Color.LemonChiffon
        Else
            tbPXEngcc.BackColor = SystemColors.ButtonFace
        End If
    End Sub

    Private Sub cbDoors_CheckedChanged(sender As Object, e As EventArgs) Handles cbDoorsLookedUp.CheckedChanged
        If cbDoorsLookedUp.Checked = True Then
            tbPXDrs.BackColor = Color.LemonChiffon
        Else
            tbPXDrs.BackColor = SystemColors.ButtonFace
        End If
    End Sub

    Private Sub cbEngineNo_CheckedChanged(sender As Object, e As EventArgs) Handles cbEngineNotLookedUp.CheckedChanged
        If cbEngineNotLookedUp.Checked = True Then
            tbPXEngine.BackColor = Color.LemonChiffon
        Else
            tbPXEngine.BackColor = SystemColors.ButtonFace
        End If
    End Sub

    Private Sub cbGears_CheckedChanged(sender As Object, e As EventArgs) Handles cbForwardGearsCountLookedUp.CheckedChanged
        If cbForwardGearsCountLookedUp.Checked = True Then
            tbPXGears.BackColor = Color.LemonChiffon
        Else
            tbPXGears.BackColor = SystemColors.ButtonFace
        End If
    End Sub

    Private Sub cbColour_CheckedChanged(sender As Object, e As EventArgs) Handles cbColourLookedUp.CheckedChanged
        ' Colour differs from the other lookups: a checked box swaps the combo box for a disabled
        ' text box, and clearing it swaps back.
        If cbColourLookedUp.Checked = True Then
            ComboBoxPXColour.Hide()
            tbPXColour.Show()
            tbPXColour.Enabled = False
        Else
            ComboBoxPXColour.Show()
            tbPXColour.Hide()
            tbPXColour.Enabled = True
        End If
    End Sub

    Private Sub cbModel_CheckedChanged(sender As Object, e As EventArgs) Handles cbModelLookedUp.CheckedChanged
        If cbModelLookedUp.Checked = True Then
            tbPXModel.BackColor = Color.LemonChiffon
        Else
            tbPXModel.BackColor = SystemColors.ButtonFace
        End If
    End Sub

    Private Sub cbSeats_CheckedChanged(sender As Object, e As EventArgs) Handles cbSeatsLookedUp.CheckedChanged
        If cbSeatsLookedUp.Checked = True Then
            tbPXSeats.BackColor = Color.LemonChiffon
        Else
            tbPXSeats.BackColor = SystemColors.ButtonFace
        End If
    End Sub

    Private Sub cbFuel_CheckedChanged(sender As Object, e As EventArgs) Handles cbFuelLookedUp.CheckedChanged
        If cbFuelLookedUp.Checked = True Then
            tbPXFuel.BackColor = Color.LemonChiffon
        Else
            tbPXFuel.BackColor = SystemColors.ButtonFace
        End If
    End Sub

    Private Sub cbFirstReg_CheckedChanged(sender As Object, e As EventArgs) Handles cbFirstRegLookedUp.CheckedChanged
        ' The first-registration lookup colours three boxes together: registration, plate and date
        ' of registration.
        If cbFirstRegLookedUp.Checked = True Then
            tbPXReg.BackColor = Color.LemonChiffon
            tbPXPlate.BackColor = Color.LemonChiffon
            tbPXDOR.BackColor = Color.LemonChiffon
            tbPXPlate.BackColor = Color.LemonChiffon
        Else
            tbPXReg.BackColor = SystemColors.ButtonFace
            tbPXPlate.BackColor = SystemColors.ButtonFace
            tbPXDOR.BackColor = SystemColors.ButtonFace
            tbPXPlate.BackColor = SystemColors.ButtonFace
        End If
    End Sub

    Private Sub cbPXColour_TextChanged(sender As Object, e As EventArgs)
        ' The colour lookup is cleared only when the focused combo box is LemonChiffon; every
        ' other case sets it. Either way, cbColour_CheckedChanged then swaps the controls.
        If ComboBoxPXColour.Focused = True And ComboBoxPXColour.BackColor = Color.LemonChiffon Then
            cbColourLookedUp.Checked = False
        Else
            cbColourLookedUp.Checked = True
        End If
    End Sub

    Private Sub dttmpkrDateOfSale_Leave(sender As Object, e As EventArgs) Handles dttmpkrDateOfSale.Leave
        ' Formatting to a short date and parsing it back drops the time part, so only calendar
        ' days are compared with today.
        Dim DateOfSale As Date = DateValue(FormatDateTime(dttmpkrDateOfSale.Value, DateFormat.ShortDate)).Date

        If DateOfSale > Today.Date Then
            ' A future date is allowed if the user confirms. Answering No resets it to today and
            ' returns focus.
            If MessageBox.Show("The Date Of sale Is Set into the future.  Is this correct?" & vbNewLine _
                & vbNewLine & "Bookkeeping records are Not usually made In advance Of the current Date.", _
                "Date Of Sale maybe incorrect.", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                dttmpkrDateOfSale.Value = Today
                dttmpkrDateOfSale.Focus()
            End If
        End If
    End Sub

    Private Sub dttmpkrPXDOR_ValueChanged_1(sender As Object, e As EventArgs) Handles dttmpkrPXDOR.ValueChanged
        ' The plate text is recalculated by GetPlate on every change of the first-registration
        ' date.
        tbPXPlate.Text = GetPlate(dttmpkrPXDOR.Value)
    End Sub

    Private Sub dttmpkrPXDOR_Leave(sender As Object, e As EventArgs) Handles dttmpkrPXDOR.Leave
        ' Unlike the sale date, a future registration date cannot be confirmed. The user is warned
        ' and focus returns, but the value itself is not changed.
        Dim DORTest As Date = dttmpkrPXDOR.Value.Date
        If DORTest > Today.Date Then
            MessageBox.Show("The Date Of first registration For the part exchange cannot be Set into the future.",
                                "Invalid Date Of first registration For the part exchange vehicle.", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            dttmpkrPXDOR.Focus()
        End If
    End Sub

    Private Sub ToolTip1_Popup(sender As Object, e As PopupEventArgs) Handles ToolTip1.Popup
        ' Each tooltip's text is mirrored to the status strip.
        ToolStripStatusLabel1.Text = ToolTip1.GetToolTip(e.AssociatedControl)
        ' An empty tooltip sets Active to False, which stops ToolTip1 showing any tip until Active
        ' is set True again.
        If ToolStripStatusLabel1.Text = "" Then ToolTip1.Active = False
    End Sub

    ''' <summary>
    ''' Fills the eight purchaser labels from the SalesInvoice row with this ExStockNumber. With no
    ''' row, all eight are blanked; otherwise each null column blanks only its own label.
    ''' </summary>
    Public Sub SetPurchaserLabels(ExStockNumber As Integer)
        Dim CurrentRow As MTAv3DataSet.SalesInvoiceRow = ds.SalesInvoice.FindByExStockNumber(ExStockNumber)
        If CurrentRow Is Nothing Then
            lblPurchaserEmail.Text = ""
            lblPurchaserFax.Text = ""
            lblPurchaserMobile.Text = ""
            lblPurchaserName.Text = ""
            lblPurchaserTel.Text = ""
            lblPurchaserWebSite.Text = ""
            lblPurchaserCompany.Text = ""
            lblPurchaserAddress.Text = ""
        Else
            If CurrentRow.IsPurchaser_EmailNull Then
                lblPurchaserEmail.Text = ""
            Else
                lblPurchaserEmail.Text = CurrentRow.Purchaser_Email
            End If

            If CurrentRow.IsPurchaser_FaxNull Then
                lblPurchaserFax.Text = ""
            Else
                lblPurchaserFax.Text = CurrentRow.Purchaser_Fax
            End If

            If CurrentRow.IsPurchaser_MobileNull Then
                lblPurchaserMobile.Text = ""
            Else
                lblPurchaserMobile.Text = CurrentRow.Purchaser_Mobile
            End If

            If CurrentRow.IsPurchaser_NameNull Then
                lblPurchaserName.Text = ""
            Else
                lblPurchaserName.Text = CurrentRow.Purchaser_Name
            End If

            If CurrentRow.IsPurchaser_TelephoneNull Then
                lblPurchaserTel.Text = ""
            Else
                lblPurchaserTel.Text = CurrentRow.Purchaser_Telephone
            End If

            If CurrentRow.IsPurchaser_URLNull Then
                lblPurchaserWebSite.Text = ""
            Else
                lblPurchaserWebSite.Text = CurrentRow.Purchaser_URL
            End If

            If CurrentRow.IsPurchaser_CompanyNameNull Then
                lblPurchaserCompany.Text = ""

            Else
                lblPurchaserCompany.Text = CurrentRow.Purchaser_CompanyName

            End If
            If CurrentRow.IsPurchaserAddressNull Then
                lblPurchaserAddress.Text = ""
            Else
                lblPurchaserAddress.Text = CurrentRow.PurchaserAddress

            End If
        End If

    End Sub
    Private Sub fmSI_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Escape does whatever btnCancel does.
        If e.KeyCode = Keys.Escape Then btnCancel.PerformClick()
    End Sub

    Private Sub fmSI_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' CanClose decides whether the form may close; settings are saved only when it does.
        If CanClose = False Then
            e.Cancel = True
            Exit Sub
        Else
            e.Cancel = False
            My.Settings.Save()
        End If
    End Sub

    ''' <summary>
    ''' Marks the PurchaseInvoice row for this stock number as out of stock and writes only that row
    ''' back. A missing row returns quietly, and errors are logged but not shown.
    ''' </summary>
    Private Sub PutPIOutOfStock(PINumber As Integer)
        Dim CurrentRow As MTAv3DataSet.PurchaseInvoiceRow = Nothing
        Try
            CurrentRow = ds.PurchaseInvoice.FindByStockNumber(PINumber)
            If CurrentRow Is Nothing Then
                Exit Sub
            End If
            ' Null trade price and price become 0 and a null MOT expiry gets a fixed date, so
            ' these columns hold values when the row is written.
            If CurrentRow.IsTradePriceNull Then CurrentRow.TradePrice = 0
            If CurrentRow.IsPriceNull Then CurrentRow.Price = 0
            CurrentRow.InStock = False
            If CurrentRow.IsMOTExpiryDateNull Then CurrentRow.MOTExpiryDate = #1/1/2000#
            ' Pending edits in PISource are committed before the single row is passed to
            ' PITableAdapter.Update.
            PISource.EndEdit()
            PITableAdapter.Update(CurrentRow)
        Catch ex As Exception
            AddLogOnLine(ex.Message & " SI-3061 Version" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try

    End Sub

    ''' <summary>
    ''' True if a Deposit invoice already exists for this sale.
    ''' </summary>
    Public Function CheckForExistingCBDepositInvoice(StockNumber As Integer) As Boolean
        Try
            ' A row matches only when its StockNumber equals the argument and its Category is
            ' exactly "Vehicle Deposits"; rows with null stock number or category are passed over.
            For Each InvoiceRow As CBInvoicesRow In ds.CBInvoices
                If InvoiceRow Is Nothing Then Continue For
                If InvoiceRow.RowState = DataRowState.Deleted Then
                    ' A deleted row is skipped here so that it is never matched as an existing
                    ' deposit.
                    Continue For
                End If
                If InvoiceRow.IsStockNumberNull Then Continue For
                If InvoiceRow.StockNumber = StockNumber Then
                    If InvoiceRow.IsCategoryNull Then
                        Continue For
                    End If

                    If InvoiceRow.Category = "Vehicle Deposits" Then Return True

                End If
            Next
            Return False
        Catch ex As Exception
            ' Any exception is logged and counted as a deposit found, so CreateCashbookDeposit does
            ' not add a second one.
            AddLogOnLine(ex.Message & " CheckForExistingCBDepositInvoice Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
            Return True
        End Try
    End Function
    ''' <summary>
    ''' Returns the deposit amount written to the cashbook. It returns 0 when a deposit row already
    ''' exists, when DepositPaid is null or zero, or when saving fails.
    ''' </summary>
    Private Function CreateCashbookDeposit(SINumber As Integer, InvoiceToOrFromID As String) As Decimal
        If CheckForExistingCBDepositInvoice(SINumber) Then Return 0

        Dim DepositValue As Decimal
        Dim PIrow As MTAv3DataSet.PurchaseInvoiceRow
        Dim CBrow As CBInvoicesRow
        Dim CurrentRow As MTAv3DataSet.SalesInvoiceRow
        ' The same number is used as the sales row's ExStockNumber and the purchase row's
        ' StockNumber.
        CurrentRow = ds.SalesInvoice.FindByExStockNumber(SINumber)
        PIrow = ds.PurchaseInvoice.FindByStockNumber(SINumber)
        CBrow = ds.CBInvoices.NewCBInvoicesRow()
        ' The new cashbook row is created before this check but is never added when there is no
        ' deposit.
        If CurrentRow.IsDepositPaidNull OrElse (CurrentRow.DepositPaid = 0) Then
            DepositValue = 0
            Return 0
        Else
            DepositValue = CurrentRow.DepositPaid
        End If
        Dim Description As String
        ' Colour is included only when present: colour Blue, make M and reg R give "Dep. on Blue M
        ' Reg. R." and without colour "Dep. on M Reg. R.".
        If CurrentRow.IsVehicleSold_ColourNull OrElse CurrentRow.VehicleSold_Colour = "" Then
            Description = "Dep. on " & PIrow.Make & " Reg. " & PIrow.Reg & "."
        Else
            Description = "Dep. on " & CurrentRow.VehicleSold_Colour & " " & PIrow.Make & " Reg. " & PIrow.Reg & "."
        End If
        With CBrow
            .InvoiceAmount = DepositValue
            .VehicleInvoiceNumber = SINumber
            ' Setting StockNumber together with Category "Vehicle Deposits" is what lets
            ' CheckForExistingCBDepositInvoice find this row on a later call and prevent a second
            ' deposit.
            .StockNumber = SINumber
            .UserInvoice = True
            .InvoiceDate = CurrentRow.DateOfSale
            .Description = Description
            .Category = "Vehicle Deposits"
            .Reference = "Deposit  Stock no. " & SINumber.ToString & " (Reg. " & PIrow.Reg & ")."
            ' A non-empty company name is preferred over the purchaser's own name as the party on
            ' the entry.
            If CurrentRow.IsPurchaser_CompanyNameNull OrElse (CurrentRow.Purchaser_CompanyName = "") Then
                .InvoiceToOrFrom = CurrentRow.Purchaser_Name
            Else
                .InvoiceToOrFrom = CurrentRow.Purchaser_CompanyName
            End If
            .InvoiceToOrFromID = InvoiceToOrFromID
            .VAT = False
            .VATRate = 0
            .ShowOnInvoice = False
            ' The balance starts equal to the full deposit, with VAT off and a rate of 0.
            .Balance = DepositValue
        End With
        ' A failure to add or save the row is reported, and 0 is returned.
        Try
            ' The row is added to the table before the adapter update, so it reaches Update as a
            ' new row to be inserted.
            ds.CBInvoices.Rows.Add(CBrow)
            CBInvoicesTableAdapter.Update(CBrow)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "The deposit could not be saved to the cashbook.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            AddLogOnLine(ex.Message & " CreateCashbookDeposit Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
            Return 0
        End Try
        Return DepositValue
    End Function

    ''' <summary>
    ''' True only when a SalesInvoice row exists, tbLoanAmount reads as a positive amount, and no
    ''' non-deleted cashbook row for this stock number has Category "Vehicle Finance". Any exception
    ''' yields False.
    ''' </summary>
    Public Function CheckTrueIfFinanceInvoiceNeededExistsforStockNumber(StockNumber As Integer) As Boolean
        Dim CurrentRow As MTAv3DataSet.SalesInvoiceRow
        Try
            CurrentRow = ds.SalesInvoice.FindByExStockNumber(StockNumber)
            If CurrentRow Is Nothing Then Return False

            Dim LoanamountSI As Decimal
            ' The loan amount is read from the form text rather than from the row; unreadable text
            ' counts as 0, so 5000 with no finance row gives True, while 0 or a negative amount
            ' gives False.
            If IsNumeric(tbLoanAmount.Text) Then
                LoanamountSI = CDec(tbLoanAmount.Text)
            Else
                LoanamountSI = 0
            End If

            If LoanamountSI = 0 Then Return False

            If LoanamountSI > 0 Then
                For Each CBrow In ds.CBInvoices
                    If CBrow.RowState = DataRowState.Deleted Then Continue For
                    If CBrow.IsStockNumberNull Then Continue For

                    If CBrow.StockNumber = StockNumber Then
                        If CBrow.Category = "Vehicle Finance" Then Return False
                    End If
                Next
            Else
                Return False
            End If
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function


End Class
