' Drives the sales-invoice form's secondary controls: the export and road-tax checkboxes, the
' miles/km label, currency formatting on Enter, the part-exchange finance settlement, PDI
' printing, record navigation, the read-only part-exchange panel, deletion and saving. Almost
' every handler keys off lblStockNumber, parses it to find the current SalesInvoice row by
' ExStockNumber or a PurchaseInvoice row by StockNumber in the shared dataset ds, and writes
' changes back through SISource/PISource and their table adapters. Several checkbox handlers test
' Me.ActiveControl so that a user's click and a change made from code behave differently.
' Navigation moves SISource, reloads the form through fm1.ReadSI, then recomputes the margin and
' runs ValidateSI. Saving passes fm1.CheckAuthorisations before SaveSI is called.
Partial Public Class fmSI
    Inherits System.Windows.Forms.Form

    Private Sub CheckBoxExempt_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxExported.CheckedChanged
        If Me.ActiveControl Is CheckBoxExported Then
            If CheckBoxExported.CheckState = CheckState.Checked Then
                IsExported = Exported.IsExport
                ExStockSalesAnalysis(ShowMarginForm.DoNOTDisplayMarginForm, IsExported, StockNumber)
            Else
                IsExported = Exported.NotExported
                ExStockSalesAnalysis(ShowMarginForm.DoNOTDisplayMarginForm, IsExported, StockNumber)
            End If
        End If

        Dim ExStockSIRecord As MTAv3DataSet.SalesInvoiceRow = Nothing
        ' The rest of the handler runs on every change, whether from the user or from code, and
        ' works on the sales invoice whose ex-stock number is shown on the form.
        ExStockSIRecord = ds.SalesInvoice.FindByExStockNumber(CInt(Me.lblStockNumber.Text))

        If ExStockSIRecord Is Nothing Then

        Else
            If CheckBoxExported.CheckState = CheckState.Checked Then
                ' An exported sale carries no VAT, so the stored rate is forced to zero.
                ExStockSIRecord.VATRate = 0D
            Else
                ' Not exported: the rate comes back from the "Vehicle Purchases" category lookup,
                ' and the selling price label is refreshed from the purchase record.
                ExStockSIRecord.VATRate =
                    SetVATRateForCategoryAndDate("Vehicle Purchases", False)
                Dim PIRecord As MTAv3DataSet.PurchaseInvoiceRow = Nothing
                PIRecord = ds.PurchaseInvoice.FindByStockNumber(ExStockSIRecord.ExStockNumber)
                If PIRecord Is Nothing Then
                    Me.lblSellingPrice.Text = String.Empty
                ElseIf (PIRecord.IsPriceNull OrElse PIRecord.Price = 0) And
                    Not PIRecord.IsTradePriceNull Then
                    Me.lblSellingPrice.Text = FormatCurrency(PIRecord.TradePrice, 2, TriState.True, TriState.False, TriState.True)
                ElseIf Not PIRecord.IsPriceNull AndAlso
                        (PIRecord.IsTradePriceNull OrElse
                        PIRecord.TradePrice = 0) Then
                    Me.lblSellingPrice.Text = FormatCurrency(PIRecord.Price, 2, TriState.True, TriState.False, TriState.True)

                End If
            End If
            If Me.lblStockNumber.Text = String.Empty Then Exit Sub
            Try
                ' Makes the checkbox match the stored Exported flag, where 1 means checked and any
                ' other value means unchecked; a failure here is logged with the si4658 tag
                ' instead of being raised.
                If ExStockSIRecord.Exported = 1 Then
                    CheckBoxExported.Checked = True
                Else
                    CheckBoxExported.Checked = False
                End If

            Catch ex As Exception
                AddLogOnLine(Message:=(ex.Message & " si4658 Version:" & My.Application.Info.Version.ToString), MoreInfo:=ex.ToString, Code:=LogCode.CodeError, UserID:=0)

            End Try
        End If
        Exit Sub
    End Sub
    Private Sub btnSave_MouseEnter(sender As Object, e As EventArgs) Handles btnSave.MouseEnter
        ' Hover styling only: Save uses the green enter/leave pair and Cancel the red pair.
        Call EnterGreenButton(sender)
    End Sub
    Private Sub btnSave_MouseLeave(sender As Object, e As EventArgs) Handles btnSave.MouseLeave
        Call LeaveGreenButton(sender)
    End Sub

    Private Sub btnCancel_MouseEnter(sender As Object, e As EventArgs) Handles btnCancel.MouseEnter
        Call EnterRedButton(sender)
    End Sub

    Private Sub btnCancel_MouseLeave(sender As Object, e As EventArgs) Handles btnCancel.MouseLeave
        Call LeaveRedButton(sender)
    End Sub
    Private Sub CheckBoxRoadTax_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxRoadTax.CheckedChanged
        ' When the change came from code, only the "None" placeholder is applied on check; the
        ' text box's Enabled state is left as it is.
        If Me.ActiveControl IsNot CheckBoxRoadTax Then
            If CheckBoxRoadTax.CheckState = CheckState.Checked Then
                tbRoadTax.Text = "None"
            End If
            Exit Sub
        End If
        ' User unchecked: the box becomes editable, the "None" placeholder is removed but any real
        ' value is kept, and focus moves there if possible.
        If CheckBoxRoadTax.CheckState = CheckState.Unchecked Then
            tbRoadTax.Enabled = True
            If tbRoadTax.Text = "None" Then tbRoadTax.Clear()
            If tbRoadTax.CanFocus Then tbRoadTax.Focus()
        ElseIf CheckBoxRoadTax.CheckState = CheckState.Checked Then
            tbRoadTax.Text = "None"
            tbRoadTax.Enabled = False
        End If
    End Sub

    Private Sub lblPXMilesOrKm_MouseClick(sender As Object, e As MouseEventArgs) Handles lblPXMilesOrKm.MouseClick
        Dim PIRecord As MTAv3DataSet.PurchaseInvoiceRow = Nothing
        Dim SIRecord As MTAv3DataSet.SalesInvoiceRow = Nothing
        Dim lStockNumber As Integer = 0
        ' A non-numeric or zero stock number means there is no saved invoice to update, so nothing
        ' changes.
        If IsNumeric(Me.lblStockNumber.Text) Then
            lStockNumber = CInt(Me.lblStockNumber.Text)
            If lStockNumber = 0 Then Exit Sub
        Else
            Exit Sub
        End If
        SIRecord = ds.SalesInvoice.FindByExStockNumber(lStockNumber)
        If SIRecord Is Nothing Then
        Else
            Try
                ' Only acts when the sale has a part-exchange stock number above zero and that
                ' purchase record exists; otherwise the label is left untouched.
                If Not SIRecord.IsPXVehicle_StockNumberNull Then
                    If SIRecord.PXVehicle_StockNumber > 0 Then
                        PIRecord = ds.PurchaseInvoice.FindByStockNumber(SIRecord.PXVehicle_StockNumber)
                        If PIRecord Is Nothing Then Exit Sub
                        ' Toggles between the two units: "Miles" becomes "Km", and any other text,
                        ' including "Km", becomes "Miles"; the unit is stored on the sales invoice
                        ' row.
                        If lblPXMilesOrKm.Text = "Miles" Then
                            lblPXMilesOrKm.Text = "Km"
                            SIRecord.MilesOrKm = "Km"
                        Else
                            lblPXMilesOrKm.Text = "Miles"
                            SIRecord.MilesOrKm = "Miles"
                        End If
                        ' EndEdit commits pending bound edits before each Update writes the row to
                        ' the database; any exception in this block is discarded silently.
                        SISource.EndEdit()
                        SITableAdapter.Update(SIRecord)
                        PISource.EndEdit()
                        PITableAdapter.Update(PIRecord)
                    End If
                End If
            Catch ex As Exception

            End Try
        End If
    End Sub

    Private Sub lblPXMilesOrKm_Click(sender As Object, e As EventArgs) Handles lblPXMilesOrKm.Click
        Try
            Dim SIRecord As MTAv3DataSet.SalesInvoiceRow = Nothing
            Dim PIRecord As MTAv3DataSet.PurchaseInvoiceRow = Nothing
            Dim StockNumber As Integer
            Try
                ' If the label is empty or not numeric, StockNumber stays 0 and the lookup below
                ' still runs with that value.
                If IsNumeric(Me.lblStockNumber.Text) And lblStockNumber.Text <> "" Then
                    StockNumber = CInt(Me.lblStockNumber.Text)
                    If StockNumber <= 0 Then Exit Sub
                End If
            Catch ex As Exception

            End Try
            ' Unlike the MouseClick handler, this one looks up the purchase record by the form's
            ' own stock number, not the part-exchange stock number.
            PIRecord = ds.PurchaseInvoice.FindByStockNumber(StockNumber)
            ' The label flips before the record check, so it changes on screen even when no
            ' purchase record is found and nothing is saved.
            If lblPXMilesOrKm.Text = "Miles" Then
                lblPXMilesOrKm.Text = "Km"
            Else
                lblPXMilesOrKm.Text = "Miles"
            End If
            If PIRecord Is Nothing Then Exit Sub
            ' The new unit is stored on the purchase row and written straight to the database.
            PIRecord.MilesOrKm = Me.lblPXMilesOrKm.Text
            PISource.EndEdit()
            PITableAdapter.Update(PIRecord)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' One handler is shared by the deposit, part-exchange allowance, loan amount and road tax
    ''' boxes.
    ''' </summary>
    Private Sub tbDepositPaid_KeyDown(sender As Object, e As KeyEventArgs) Handles tbDepositPaid.KeyDown, tbSIPXAllowance.KeyDown, tbLoanAmount.KeyDown, tbRoadTax.KeyDown
        If e.KeyCode = Keys.Enter Then
            sender = SetCurrencyFormat(sender)
            ' Enter reformats the box as currency; SuppressKeyPress stops the key from reaching
            ' the control itself.
            e.SuppressKeyPress = True
        End If

    End Sub

    Private Sub btnPXFinanceOutstanding_Click(sender As Object, e As EventArgs) Handles btnPXFinanceOutstanding.Click
        btnPXFinanceOutstanding.Enabled = True
        Dim lStockNumber As Integer
        ' With a blank or non-numeric label the stock number stays 0, and the dialog gets no stock
        ' number at all.
        If IsNumeric(lblStockNumber.Text) And lblStockNumber.Text <> "" Then
            lStockNumber = CInt(lblStockNumber.Text)
        End If
        ' Allows only one settlement per stock number: if one already exists, the user is told and
        ' no dialog opens.
        If CheckForExistingCBPXSettlement(lStockNumber) = True Then
            MessageBox.Show(Text:="This button has already been pressed and a finance settlement invoice generated.",
                            caption:="Click the Finished button when form completed to continue.",
                            buttons:=MessageBoxButtons.OK,
                            icon:=MessageBoxIcon.Information)

        Else
            Dim PXFinanceForm As New fmPXFinanceSettlement
            If lStockNumber > 0 Then
                PXFinanceForm.StockNumber = lStockNumber
            End If
            ' Only the date part of the sale date is passed, so the settlement invoice carries no
            ' time of day.
            Dim inv As DateTime = dttmpkrDateOfSale.Value.Date
            PXFinanceForm.InvoiceDate = inv
            If PXFinanceForm.ShowDialog = DialogResult.OK Then
                MessageBox.Show(Text:="The finance settlement will appear on the vehicle sales invoice and also in the Cashbook.",
                            caption:="Successfully invoiced.",
                            buttons:=MessageBoxButtons.OK,
                            icon:=MessageBoxIcon.Information)
            End If

        End If

    End Sub

    Private Sub btnPDI_Click(sender As Object, e As EventArgs) Handles btnPDI.Click
        ' A PDI needs at least one sales invoice row in the binding source and a positive stock
        ' number on the form.
        If SISource.Count = 0 Then
            MessageBox.Show("An ex-stock vehicle record needs to be completed before a PDI report can be made.",
                            caption:="Unable to continue",
                            buttons:=MessageBoxButtons.OK,
                              icon:=MessageBoxIcon.Information)
        Else
            If IsNumeric(lblStockNumber.Text) And lblStockNumber.Text <> "" Then
                Dim ExStockNumber As Integer = CInt(lblStockNumber.Text)
                If ExStockNumber > 0 Then
                    ' The second argument is always passed as an empty string from here.
                    PrintPDI(ExStockNumber, "")
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Moves SISource in response to a navigation button, reloads the form for the new row and
    ''' recomputes its sales margin.
    ''' </summary>
    Private Sub NavigateSI(NavButton As Button)

        ' Button names map to the opposite move: Next goes to the previous position, Previous to
        ' the next, Last to the first row and First to the last row.
        If NavButton.Name = "btnNext" Then
            SISource.MovePrevious()
        ElseIf NavButton.Name = "btnPrevious" Then
            SISource.MoveNext()
        ElseIf NavButton.Name = "btnLast" Then
            SISource.MoveFirst()
        ElseIf NavButton.Name = "btnFirst" Then
            SISource.MoveLast()
        End If
        Dim SIRecord As MTAv3DataSet.SalesInvoiceRow =
                CType(CType(SISource.Current, DataRowView).Row, MTAv3DataSet.SalesInvoiceRow)
        If SIRecord Is Nothing Then Exit Sub
        ' ReadSI runs before the checkbox and stock label are read below, so the margin uses the
        ' state the form shows once ReadSI returns.
        fm1.ReadSI(SIRecord.ExStockNumber, Me)
        Dim myValue As Decimal
        If CheckBoxExported.CheckState = CheckState.Checked Then
            myValue = CDec(ExStockSalesAnalysis(ShowMarginForm.DoNOTDisplayMarginForm, Exported.IsExport, CInt(Me.lblStockNumber.Text)))
        Else
            myValue = CDec(ExStockSalesAnalysis(ShowMarginForm.DoNOTDisplayMarginForm, Exported.NotExported, CInt(Me.lblStockNumber.Text)))
        End If
        ' E.g. a result of -250 shows as "Margin ex-VAT = " followed by 250.00 in currency with a
        ' minus sign (no brackets), and the text turns red; zero or a positive value is shown in
        ' blue.
        Me.lblSalesMargin.Text = "Margin ex-VAT = " & FormatCurrency(myValue, 2, TriState.True, TriState.False, TriState.True)

        If myValue < 0 Then
            Me.lblSalesMargin.ForeColor = Color.Red
        Else
            Me.lblSalesMargin.ForeColor = Color.Blue
        End If
        ValidateSI()
    End Sub
    ''' <summary>
    ''' Fills the part-exchange panel from the purchase record with the given stock number, or
    ''' empties it when there is no such record.
    ''' </summary>
    Public Sub GetPXDetails(StockNumber As Integer)
        Dim PIRecord As MTAv3DataSet.PurchaseInvoiceRow = Nothing
        PIRecord = ds.PurchaseInvoice.FindByStockNumber(StockNumber)
        ' No part exchange: fields are cleared and the date, colour and MOT controls hidden.
        ' Controls are not re-enabled here, and lblPXVehicle_StockNumber keeps whatever it held
        ' before.
        If PIRecord Is Nothing Then
            gboxPX.Text = "Part Exchange Vehicle Details.    (No P/X for this sales invoice)"
            tbPXReg.Clear()
            tbPXMileage.Clear()
            tbPXVIN.Clear()
            radbtnPXYesQalifying.Checked = False
            radbtnPXNoQualifying.Checked = False
            tbPXPlate.Clear()
            tbPXMake.Clear()
            tbPXEngcc.Clear()
            tbPXDrs.Clear()
            tbPXEngine.Clear()
            tbPXGears.Clear()
            ComboBoxPXColour.Hide()
            tbPXColour.Clear()
            tbPXModel.Clear()
            tbPXSeats.Clear()
            tbPXFuel.Clear()
            tbPXDOR.Clear()
            dttmpkrPXDOR.Hide()
            lblMOTExpiryDate.Hide()
            DateTimePickerMOT.Hide()
            RichTextBoxPXPrivateComments.Clear()
            RichTextBoxPXFetched.Clear()
            RichTextBoxPXPrivateComments.ReadOnly = True
        Else
            ' A part exchange exists, so each field is filled and then disabled; the panel is
            ' display-only. Null columns show "Unknown" or "?".
            gboxPX.Text = "Part Exchange Vehicle Details (Stock number " & PIRecord.StockNumber.ToString & ")"
            lblPXVehicle_StockNumber.Text = PIRecord.StockNumber.ToString
            tbPXReg.Text = PIRecord.Reg
            tbPXReg.Enabled = False
            If PIRecord.IsMileageNull Then
                tbPXMileage.Text = "Unknown"
            Else
                ' Whole-number mileage with digit grouping, e.g. 45678 shows as "45,678".
                tbPXMileage.Text = FormatNumber(PIRecord.Mileage, 0, TriState.False, TriState.False, TriState.True)
            End If
            tbPXMileage.Enabled = False
            If PIRecord.IsChassisNumberNull Then
                tbPXVIN.Text = "Unknown"
            Else
                tbPXVIN.Text = PIRecord.ChassisNumber
            End If
            tbPXVIN.Enabled = False
            If PIRecord.VATQualifying Then
                radbtnPXYesQalifying.Checked = True
                radbtnPXNoQualifying.Checked = False
            Else
                radbtnPXYesQalifying.Checked = False
                radbtnPXNoQualifying.Checked = True
            End If
            radbtnPXYesQalifying.Enabled = False
            radbtnPXNoQualifying.Enabled = False

            btnViewPX.Enabled = True
            tbPXPlate.Text = PIRecord.Plate
            tbPXPlate.Enabled = False
            tbPXMake.Text = PIRecord.Make
            tbPXMake.Enabled = False
            If PIRecord.IsCCNull Then
                tbPXEngcc.Text = "?"
            Else
                tbPXEngcc.Text = PIRecord.CC
            End If
            tbPXEngcc.Enabled = False
            If PIRecord.IsDOOR_COUNTNull Then
                tbPXDrs.Text = "?"
            ElseIf InStr(PIRecord.DOOR_COUNT, "?") > 0 Then
                tbPXDrs.Text = "?"
            Else
                tbPXDrs.Text = PIRecord.DOOR_COUNT
            End If
            tbPXDrs.Enabled = False
            If PIRecord.IsEngineNumberNull Then
                tbPXEngine.Text = "Unknown"
            Else
                tbPXEngine.Text = PIRecord.EngineNumber
            End If
            tbPXEngine.Enabled = False
            If PIRecord.IsFORWARD_GEARS_COUNTNull Then
                tbPXGears.Text = "Unknown"
            Else
                tbPXGears.Text = PIRecord.FORWARD_GEARS_COUNT
            End If
            tbPXGears.Enabled = False
            ' Colour appears either in the text box ("Unknown" when null) or in the combo box,
            ' never both; the other control is hidden.
            If PIRecord.IsColourNull Then
                tbPXColour.Text = "Unknown"
                ComboBoxPXColour.Hide()
            Else
                ComboBoxPXColour.Show()
                ComboBoxPXColour.Text = PIRecord.Colour
                tbPXColour.Hide()
            End If
            tbPXColour.Enabled = False
            ComboBoxPXColour.Enabled = False
            tbPXModel.Text = PIRecord.Model
            tbPXModel.Enabled = False
            If PIRecord.IsSEATSNull Then
                tbPXSeats.Text = "?"
            Else
                tbPXSeats.Text = PIRecord.SEATS
            End If
            tbPXSeats.Enabled = False
            If PIRecord.IsFUELNull Then
                tbPXFuel.Text = "Unknown"
            Else
                tbPXFuel.Text = PIRecord.FUEL
            End If
            tbPXFuel.Enabled = False
            ' The date of registration switches the same way, between the date picker and the
            ' "Unknown" text box.
            If PIRecord.IsDORNull Then
                dttmpkrPXDOR.Hide()
                tbPXDOR.Show()
                tbPXDOR.Text = "Unknown"
            Else
                dttmpkrPXDOR.Show()
                dttmpkrPXDOR.Value = PIRecord.DOR.Date
                tbPXDOR.Hide()
            End If
            dttmpkrPXDOR.Enabled = False
            tbPXDOR.Enabled = False
            RichTextBoxPXPrivateComments.ReadOnly = False
            If PIRecord.IsPrivate_CommentsNull Then
                RichTextBoxPXPrivateComments.Clear()
            Else
                RichTextBoxPXPrivateComments.Text = PIRecord.Private_Comments
            End If
            RichTextBoxPXPrivateComments.Enabled = False
            If PIRecord.IsADDITIONAL_DETAILSNull Then
                RichTextBoxPXFetched.Clear()
            Else
                RichTextBoxPXFetched.Text = PIRecord.ADDITIONAL_DETAILS
            End If
            RichTextBoxPXFetched.Enabled = False
            ' Finance settlement and MOT controls are disabled once a part exchange is loaded.
            btnPXFinanceOutstanding.Enabled = False
            lblMOTExpiryDate.Enabled = False
            DateTimePickerMOT.Enabled = False
            chboxMOT.Enabled = False

        End If
    End Sub

    Private Sub btnFirst_Click(sender As Object, e As EventArgs) Handles btnFirst.Click
        NavigateSI(btnFirst)
    End Sub

    Private Sub btnNext_Click(sender As Object, e As EventArgs) Handles btnNext.Click
        NavigateSI(btnNext)
    End Sub

    Private Sub btnPrevious_Click(sender As Object, e As EventArgs) Handles btnPrevious.Click
        NavigateSI(btnPrevious)
    End Sub

    Private Sub btnLast_Click(sender As Object, e As EventArgs) Handles btnLast.Click
        NavigateSI(btnLast)
    End Sub

    Private Sub btnDeleteInvoice_Click(sender As Object, e As EventArgs) Handles btnDeleteInvoice.Click
        If IsNumeric(Me.lblStockNumber.Text) And Me.lblStockNumber.Text <> "" Then
            ' The form closes only when the delete succeeds; CanClose is set first so that closing
            ' is allowed.
            If fm1.DeleteExStockVehicle(CInt(Me.lblStockNumber.Text)) Then
                Me.CanClose = True
                Me.Close()
            End If
            ' Runs whether or not the delete succeeded: fm1's in-stock view is refreshed and
            ' PISource moves to the row with this stock number.
            fm1.btnHeaderInStock.PerformClick()
            PISource.Position = PISource.Find("StockNumber", CInt(Me.lblStockNumber.Text))
        End If

    End Sub
    Private Sub combobxWarranty_KeyPress(sender As Object, e As KeyPressEventArgs) Handles combobxWarranty.KeyPress
        ' Every typed character is swallowed, so the warranty can only be chosen from the list.
        e.Handled = True
    End Sub
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Try
            ' An authorisation failure, or an exception during the check, stops the save; the
            ' exception is logged with its tag.
            If Not fm1.CheckAuthorisations(mysettings.Dealer_ID) Then Exit Sub
        Catch ex As Exception
            AddLogOnLine(Message:=(ex.Message & " Error on CheckAuthorisations fmSI-4709 Version:" & My.Application.Info.Version.ToString), MoreInfo:=ex.ToString, Code:=LogCode.CodeError, UserID:=0)
            Exit Sub
        End Try
        Dim IsExport As Boolean
        If CheckBoxExported.CheckState = CheckState.Checked Then
            IsExport = True
        Else
            IsExport = False
        End If
        Me.Cursor = Cursors.WaitCursor
        ' Saves the invoice as new or existing according to IsANewSalesInvoice, with the export
        ' flag taken from the checkbox; afterwards CanClose is reset to False.
        SaveSI(IsANewSalesInvoice, CInt(Me.lblStockNumber.Text), IsExport)
        Me.CanClose = False
        Me.Cursor = Cursors.Default

    End Sub

End Class
