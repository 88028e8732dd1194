' Deletes a vehicle sale together with its linked records, and saves sale-or-return vehicle
' records entered on the purchase form. DeleteExStockVehicle drives the deletion. After an
' authorisation check and a confirmation dialog, it removes any part-exchange vehicle, puts the
' sold vehicle back into stock, deletes the sales invoice row and then clears unpaid cashbook
' invoices category by category. It ends by sending the user to the cashbook if costs are still
' booked to the part-exchange stock number. Each step changes rows in the shared dataset ds and
' writes them through its table adapter at once, so a failure in a later step leaves earlier steps
' saved. SaveSOR copies form controls into a row and then either inserts it or updates it.
Partial Public Class fm1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only after the user confirms and the deletion sequence has run. It returns
    ''' False for a failed authorisation, a zero stock number, a missing sales invoice, an error
    ''' during lookup, or the user answering No. Failures inside the deletion steps are logged by
    ''' those steps and do not change the result.
    ''' </summary>
    Public Function DeleteExStockVehicle(StockNumber As Integer) As Boolean

        ' This could be a sold car or a stockholding car...

        Try
            ' If CheckAuthorisations throws instead of returning False, the exception is logged
            ' and the deletion goes on.
            If CheckAuthorisations(mysettings.Dealer_ID) = False Then
                Return False
            End If
        Catch ex As Exception
            AddLogOnLine(ex.Message & " Error on CheckAuthorisations fm1-3678 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try

        If StockNumber = 0 Then
            Return False
        End If

        Cursor = Cursors.WaitCursor
        ' The part-exchange stock number is read now because the sales invoice row is deleted
        ' later in the sequence, and the final cashbook check still needs this number.
        Dim PXStocknumber As Integer

        Try
            ' Locate the sales invoice
            Dim FoundSalesExStocknumber As MTAv3DataSet.SalesInvoiceRow = ds.SalesInvoice.FindByExStockNumber(StockNumber)
            ' Every early return resets the cursor itself, because the wait cursor was set above.
            If FoundSalesExStocknumber Is Nothing Then 'If this is device purchase only, not stock holding, then there is no sales invoice.
                Cursor = Cursors.Default
                Return False
            End If

            ' locate the PX vehicle stock number if there was one
            If FoundSalesExStocknumber.IsPXVehicle_StockNumberNull = True Then
                ' Zero means no part exchange, so the final cashbook check is skipped.
                PXStocknumber = 0
            Else
                PXStocknumber = FoundSalesExStocknumber.PXVehicle_StockNumber     'Note that PX record could be null and is not necessarily filled in
            End If
        Catch ex As Exception
            AddLogOnLine(ex.Message & " fm1-2015 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
            Cursor = Cursors.Default
            Return False
        End Try

        ' The part exchange is removed first while the sales invoice still exists, because
        ' DeletePartExchangeOnExStockVehicle finds the part-exchange stock number through that
        ' invoice. If the invoice were deleted first, that method would exit without doing
        ' anything.
        If MessageBox.Show("The sales invoice for stock number " & (StockNumber).ToString & " is about to be permanently deleted?" & vbCrLf & vbCrLf & "After deletion, the vehicle will be returned to stock." & vbCrLf & vbCrLf & "All Cashbook entries associated with the sale will be deleted as well apart from invoices related to additional items on this sales invoice." & vbCrLf & vbCrLf & "You may want to delete the additional item as well, do this through the cash book" & vbCrLf & vbCrLf & "If the sale involved a part exchanged vehicle, this record and it's associated Cashbook entries will be deleted too." & vbCrLf & vbCrLf & "Continue with deleting this sales invoice?", "For your information...", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.Yes Then
            DeletePartExchangeOnExStockVehicle(StockNumber)
            PutVehicleBackIntoStock(StockNumber)
            DeleteSalesInvoiceRecord(StockNumber)
            ' Each call removes at most the one invoice that FindExistingCashbookInvoiceNumber
            ' returns for the category. A category listed twice can therefore clear up to two
            ' invoices, and Warranty Sales up to four. Any invoices beyond those counts remain.
            DeleteVehiclePaymentsOutstandingOnCategory(StockNumber, "Vehicle Deposits")
            DeleteVehiclePaymentsOutstandingOnCategory(StockNumber, "Vehicle Deposits")
            DeleteVehiclePaymentsOutstandingOnCategory(StockNumber, "Vehicle Payments Outstanding")
            DeleteVehiclePaymentsOutstandingOnCategory(StockNumber, "Vehicle Payments Outstanding")
            DeleteVehiclePaymentsOutstandingOnCategory(StockNumber, "Vehicle Finance")
            DeleteVehiclePaymentsOutstandingOnCategory(StockNumber, "Vehicle Finance")
            DeleteVehiclePaymentsOutstandingOnCategory(StockNumber, "Warranty Sales")
            DeleteVehiclePaymentsOutstandingOnCategory(StockNumber, "Warranty Sales")
            DeleteVehiclePaymentsOutstandingOnCategory(StockNumber, "Warranty Sales")
            DeleteVehiclePaymentsOutstandingOnCategory(StockNumber, "Warranty Sales")
            DeleteVehiclePaymentsOutstandingOnCategory(StockNumber, "Warranty Purchases")
            DeleteVehiclePaymentsOutstandingOnCategory(StockNumber, "Warranty Purchases")
            DeleteVehiclePaymentsOutstandingOnCategory(StockNumber, "Road Tax Supplies")
            DeleteVehiclePaymentsOutstandingOnCategory(StockNumber, "Road Tax Supplies")
            DeleteVehiclePaymentsOutstandingOnCategory(StockNumber, "Road Tax Purchases")
            DeleteVehiclePaymentsOutstandingOnCategory(StockNumber, "Road Tax Purchases")
            ' This runs after all deletions, so only cashbook invoices still booked to the
            ' part-exchange number trigger the re-allocation prompt.
            If PXStocknumber > 0 Then
                CheckForCashBookInvoicesOnDeletedPartExchange(PXStocknumber)
            End If
            StockNumber = 0
            Cursor = Cursors.Default
            Return True
        Else
            Cursor = Cursors.Default
            Return False
        End If

    End Function
    ''' <summary>
    ''' If no purchase row exists, FindByStockNumber returns Nothing and setting InStock raises
    ''' NullReferenceException. That exception is caught and ignored, so nothing changes.
    ''' </summary>
    Public Sub PutVehicleBackIntoStock(Stocknumber As Integer)
        'This returns a vehicle into stock, if a sold vehicle is deleted.
        Dim SoldVehicle As MTAv3DataSet.PurchaseInvoiceRow
        Try
            SoldVehicle = ds.PurchaseInvoice.FindByStockNumber(Stocknumber)
            SoldVehicle.InStock = True
            SoldVehicle.ecm = False
            PISource.EndEdit()
            PITableAdapter.Update(SoldVehicle)
        Catch ex As NullReferenceException

        Catch ex As Exception
            ' A table adapter update that "affected 0 of the expected" rows means the database row
            ' no longer matches the in-memory row. In that case the program warns the user, closes
            ' its windows and terminates with End. All other errors are only logged.
            If InStr(ex.Message, "affected 0 of the expected") > 0 Then
                MessageBox.Show("MTA has detected a data error.", "The program will need to restart in order to protect your data.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                CloseApplicationOpenWindows()
                End
            End If
            AddLogOnLine(ex.Message & " fm1-2101 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try

    End Sub
    ''' <summary>
    ''' A missing sales invoice shows a message and deletes nothing. Delete marks the row as
    ''' Deleted, and Update then sends the delete to the database.
    ''' </summary>
    Public Sub DeleteSalesInvoiceRecord(stocknumber As Integer)
        Dim fs = ds.SalesInvoice.FindByExStockNumber(stocknumber)
        If fs Is Nothing Then
            MessageBox.Show("Stock number " & stocknumber.ToString & " not found.", "Nothing deleted.")
            Exit Sub
        End If
        Try

            fs.Delete()
            SISource.EndEdit()
            SITableAdapter.Update(fs)

        Catch ex As Exception

            AddLogOnLine(ex.Message & " Error on delete sales invoice.  fm1-4739 Version: " & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
            Exit Sub
        End Try

    End Sub
    ''' <summary>
    ''' Repeatedly asks for a Vehicle Deposits invoice on this stock number and deletes its payments
    ''' and then the invoice. The loop stops when the finder returns 0, or when the found invoice's
    ''' Reference is non-empty and lacks the deposit marker. Stock numbers of zero or below do
    ''' nothing.
    ''' </summary>
    Public Sub DeleteVehicleDeposit(stocknumber As Integer)
        'Deletes a Vehicle Deposit Cashbook record on this stock number, it can be a stock purchase or sale.
        Dim InvoiceToDelete As Integer = 0
        Dim FoundInvoice As MTAv3DataSet.CBInvoicesRow = Nothing
        Try
            If stocknumber > 0 Then
                Do
                    InvoiceToDelete = FindExistingCashbookInvoiceNumber(stocknumber, "Vehicle Deposits")
                    If InvoiceToDelete = 0 Then Exit Do
                    FoundInvoice = ds.CBInvoices.FindByInvoiceNumber(InvoiceToDelete)
                    'Check this is a deposit and not a deposit applied toward a sale.
                    If InStr(FoundInvoice.Reference, "Deposit  Stock no.") <> 0 Or FoundInvoice.Reference = "" Then
                        DeletePaymentsOnInvoice(InvoiceToDelete)
                        If FoundInvoice Is Nothing Then
                            Exit Sub
                        End If

                        FoundInvoice.Delete()
                        ' Delete puts an unchanged or modified row into the Deleted state, which
                        ' Update turns into a database delete. The AcceptChanges branch only
                        ' applies to a row that ends up in any other state.
                        If Not (FoundInvoice.RowState = DataRowState.Deleted) Then
                            FoundInvoice.AcceptChanges()
                        End If
                        CBInvoicesSource.EndEdit()
                        CBInvoicesTableAdapter.Update(FoundInvoice)
                    Else
                        Exit Do
                    End If
                Loop
            End If
        Catch ex As Exception
            AddLogOnLine(ex.Message & "fm1-3902 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try

    End Sub
    ''' <summary>
    ''' Finance Settlements invoices are never removed through this method. For other categories,
    ''' one invoice is located, its payments are deleted, and DeleteCBInvoice is called on it. The
    ''' row is then looked up again and deleted here only if it is still present in the table.
    ''' </summary>
    Public Sub DeleteVehiclePaymentsOutstandingOnCategory(stocknumber As Integer, Category As String)
        'deletes unpaid cashbook invoices for a particular vehicle and category
        If Category = "Finance Settlements" Then Exit Sub
        Dim InvoiceToDelete As Integer
        Dim FoundInvoice As MTAv3DataSet.CBInvoicesRow = Nothing

        Try
            If stocknumber > 0 Then

                ' A result of 0 means no matching invoice, so nothing is deleted.
                InvoiceToDelete = FindExistingCashbookInvoiceNumber(stocknumber, Category)

                If InvoiceToDelete > 0 Then
                    DeletePaymentsOnInvoice(InvoiceToDelete)
                    DeleteCBInvoice(InvoiceToDelete)
                    FoundInvoice = ds.CBInvoices.FindByInvoiceNumber(InvoiceToDelete)
                    If FoundInvoice Is Nothing Then
                        Exit Sub
                    End If

                    FoundInvoice.Delete()
                    If Not (FoundInvoice.RowState = DataRowState.Deleted) Then
                        FoundInvoice.AcceptChanges()
                    End If
                    CBInvoicesSource.EndEdit()
                    CBInvoicesTableAdapter.Update(FoundInvoice)
                End If
            End If

        Catch ex As Exception
            AddLogOnLine(ex.Message & "fm1-2211 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try
    End Sub
    ''' <summary>
    ''' Relies on the sales invoice still existing, because the part-exchange stock number is read
    ''' from it. Whether or not the part-exchange purchase row is found, DeletePXInStockVehicle and
    ''' DeleteVehiclePurchase are both called for that stock number.
    ''' </summary>
    Public Sub DeletePartExchangeOnExStockVehicle(stocknumber As Integer)
        'deletes part exchange on sales invoice.  Finds it's stock number from the sales invoice, the top one by exstocknumber
        'then deletes the partexchange record and the cashbook record for actual cost
        'Then finds the purchase invoice number and the pxforvehiclecash cashbook record for it and deletes that.
        Dim PartXStockNumber As Integer
        Try
            ' When called from DeleteExStockVehicle, the authorisation check runs a second time.
            ' An exception here is also only logged, and the method continues.
            If CheckAuthorisations(mysettings.Dealer_ID) = False Then
                Exit Sub
            End If
        Catch ex As Exception
            AddLogOnLine(ex.Message & " Error on CheckAuthorisations fm1-3912 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try
        Dim SoldVehicle As MTAv3DataSet.SalesInvoiceRow
        Dim StockVehiclePurchase As MTAv3DataSet.PurchaseInvoiceRow
        SoldVehicle = ds.SalesInvoice.FindByExStockNumber(stocknumber)  'finds the sales invoice for this exstock vehicle.
        If SoldVehicle Is Nothing Then Exit Sub
        If SoldVehicle.IsPXVehicle_StockNumberNull = True Then
            Exit Sub
        End If
        ' A zero or negative part-exchange number means no part exchange was recorded.
        If SoldVehicle.PXVehicle_StockNumber <= 0 Then Exit Sub
        PartXStockNumber = SoldVehicle.PXVehicle_StockNumber 'Note that PX record could be null and is not necessarily filled in
        StockVehiclePurchase = ds.PurchaseInvoice.FindByStockNumber(PartXStockNumber)
        If StockVehiclePurchase Is Nothing Then

        Else
            If StockVehiclePurchase.IsPXForVehicleStockNumberNull Then

            Else
                ' Handles a part-exchange vehicle that has since been sold on. For example, car
                ' 120 was sold taking car 130 in part exchange, and car 130 was later sold as
                ' well. Deleting the sale of 120 first deletes the sale of 130 through
                ' DeleteExStockVehicle, including its own confirmation dialog, which returns 130
                ' to stock before it is removed.
                If StockVehiclePurchase.PXForVehicleStockNumber > 0 Then
                    If StockVehiclePurchase.InStock = False Then
                        DeleteExStockVehicle(StockVehiclePurchase.StockNumber)
                    End If

                End If
            End If

        End If
        DeletePXInStockVehicle(PartXStockNumber)
        DeleteVehiclePurchase(PartXStockNumber)

    End Sub
    ''' <summary>
    ''' Scans every cashbook invoice and stops at the first one booked to this stock number. Rows in
    ''' the Deleted state are skipped because reading their fields raises an exception.
    ''' </summary>
    Public Sub CheckForCashBookInvoicesOnDeletedPartExchange(stocknumber As Integer)
        Dim PartX As Boolean = False
        Dim CBInvRow As MTAv3DataSet.CBInvoicesRow
        Dim EnumCBInvoices As System.Collections.IEnumerator = ds.CBInvoices.GetEnumerator
        Do While EnumCBInvoices.MoveNext
            CBInvRow = EnumCBInvoices.Current
            If CBInvRow Is Nothing Then
            Else
                If CBInvRow.RowState = DataRowState.Deleted Then
                Else
                    If CBInvRow.StockNumber = stocknumber Then PartX = True : Exit Do
                End If
            End If
        Loop
        ' The scan runs even for a zero stock number, but nothing is shown unless the number is
        ' positive.
        If stocknumber > 0 Then
            If PartX = True Then
                MessageBox.Show("There are Cashbook items for the part exchange record, stock number " & (stocknumber).ToString & vbCrLf & vbCrLf & "You will need to edit these Cashbook items and change the stock number allocated to them." & vbCrLf & vbCrLf & "The Cashbook will now open and display these items.", "Costs need to be re-allocated.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Opens the cashbook view, turns on the stock-number filter and fills it in, so
                ' the grid lists only this vehicle's invoices.
                btnHeaderCashbook.PerformClick()
                cbStockNumber.CheckState = CheckState.Checked
                tbStockNumber.Enabled = True
                tbStockNumber.BackColor = SystemColors.Window
                tbStockNumber.Text = stocknumber.ToString
                ' The other filter controls are passed as they currently stand, so the date range,
                ' category and other filters still narrow what is listed.
                DrawCBGrid(DtTmPkrFrom.Value.Date, DtTmPkrTo.Value.Date, tbStockNumber.Text, combCategory.Text, tbReference.Text, tbDescription.Text, tbContact.Text, radbtnPaid.Checked, radbtnIncoming.Checked, radbtnBothInOut.Checked, radbtnBothPaidUnpaid.Checked, cbExport.Checked, mysettings.GlobalFilter)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Removes the payments and then the single Vehicle Purchases cashbook invoice booked to this
    ''' stock number. If no such invoice is found, nothing happens.
    ''' </summary>
    Public Sub DeleteVehiclePurchase(stocknumber As Integer)
        'removes the PX cost element record on the purchase invoice
        Dim BookingNumber As Integer
        Dim CBF As MTAv3DataSet.CBInvoicesRow
        Try
            If CheckAuthorisations(mysettings.Dealer_ID) = False Then
                Exit Sub
            End If
        Catch ex As Exception
            AddLogOnLine(ex.Message & " Error on CheckAuthorisations fm1-4003 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try

        Try
            BookingNumber = FindExistingCashbookInvoiceNumber(stocknumber, "Vehicle Purchases")
            If BookingNumber > 0 Then

                DeletePaymentsOnInvoice(BookingNumber)
                CBF = ds.CBInvoices.FindByInvoiceNumber(BookingNumber)
                If CBF Is Nothing Then

                Else
                    CBF.Delete()
                    If Not (CBF.RowState = DataRowState.Deleted) Then
                        CBF.AcceptChanges()
                    End If
                    CBInvoicesTableAdapter.Update(CBF)
                End If
            End If

        Catch ex As NullReferenceException

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error deleting Vehicle Purchase invoice. Error fm1-1930", MessageBoxButtons.OK, MessageBoxIcon.Error)
            AddLogOnLine(ex.Message & " fm1-2401 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try

    End Sub
    ''' <summary>
    ''' The caller supplies the row. It must be a new detached row when IsNewSOR is True, or a row
    ''' already in ds.SORVehicles when IsNewSOR is False. The method also changes the MOT controls
    ''' on PIfm.
    ''' </summary>
    Public Sub SaveSOR(ByVal SOR As MTAv3DataSet.SORVehiclesRow, PIfm As fmPI, ByVal IsNewSOR As Boolean)

        SOR.Reg = PIfm.tbRegistration.Text
        SOR.DateOfAcquisition = PIfm.dtpkrDateOfPurchase.Value.Date
        SOR.StaffNameAcquiring = PIfm.tbStaffName.Text
        SOR.Private_Comments = PIfm.rtbPrivateComments.Text
        SOR.Supplier_Name = PIfm.lblSupplierContact.Text
        SOR.Supplier_CompanyName = PIfm.lblSupplierCompany.Text
        ' The supplier ID is looked up from the company name when one is shown, otherwise from the
        ' contact name.
        If PIfm.lblSupplierCompany.Text <> "" Then
            SOR.Supplier_ID = GetContactID(PIfm.lblSupplierCompany.Text)
        Else
            SOR.Supplier_ID = GetContactID(PIfm.lblSupplierContact.Text)
        End If
        SOR.Supplier_Telephone = PIfm.lblSupplierTel.Text
        SOR.Supplier_Fax = PIfm.lblSupplierFax.Text
        SOR.Supplier_Mobile = PIfm.lblSupplierMobile.Text
        SOR.Supplier_Email = PIfm.lblSupplierEmailAddress.Text
        SOR.Supplier_URL = PIfm.lblSupplierURL.Text
        SOR.Make = PIfm.tbMake.Text
        SOR.Model = PIfm.tbModel.Text
        SOR.Plate = PIfm.tbPlate.Text
        SOR.ChassisNumber = PIfm.tbChassisNo.Text
        SOR.EngineNumber = PIfm.tbEngineNo.Text
        SOR.Colour = PIfm.cboxColour.Text
        SOR.DOR = PIfm.dtpkrDateReg.Value.Date
        ' IsNumeric accepts decimals, and CInt rounds them to even, so "12.6" is stored as 13 and
        ' "12.5" as 12.
        If IsNumeric(PIfm.tbMileage.Text) Then
            SOR.Mileage = CInt(PIfm.tbMileage.Text)
        Else
            SOR.Mileage = 0
        End If
        Try
            ' Each price conversion has its own Try. A failure such as a value too large for
            ' Decimal stores 0 for that price only and is logged, and the save goes on.
            If IsNumeric(PIfm.tbSIV.Text) Then
                SOR.SIV = CDec(PIfm.tbSIV.Text)
            Else
                SOR.SIV = 0
            End If
        Catch ex As Exception
            SOR.SIV = 0
            AddLogOnLine(ex.Message & "SaveSOR-4252 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try

        Try
            If IsNumeric(PIfm.tbTradePrice.Text) Then
                SOR.TradePrice = CDec(PIfm.tbTradePrice.Text)
            Else
                SOR.TradePrice = 0
            End If
        Catch ex As Exception
            SOR.TradePrice = 0                               'TradePrice is being replaced by SIV
            AddLogOnLine(ex.Message & "SaveSOR-4264 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try

        Try
            If IsNumeric(PIfm.tbRRP.Text) Then
                SOR.Price = CDec(PIfm.tbRRP.Text)
            Else
                SOR.Price = 0
            End If
        Catch ex As Exception
            SOR.Price = 0
            AddLogOnLine(ex.Message & "SaveSOR-4274 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try
        ' Sale-or-return vehicles are always saved as not in stock.
        SOR.InStock = False
        SOR.Public_Comments = PIfm.rtbInvoiceComments.Text
        SOR.CC = PIfm.tbEngcc.Text
        SOR.FUEL = PIfm.tbFuel.Text
        SOR.FORWARD_GEARS_COUNT = PIfm.tbGears.Text
        SOR.ADDITIONAL_DETAILS = PIfm.RichTextBoxFetched.Text ' nb, this is being used to log the car details used when fetching details for autotrader, if this turns out to be true detailing how the added details can be converted into the full MTA specification.
        ' Each looked-up flag follows its check box. Indeterminate counts as not looked up.
        If PIfm.cbModelLookedUp.CheckState = CheckState.Checked Then
            SOR.MODELB = True
        Else
            SOR.MODELB = False
        End If
        If PIfm.cbFirstRegLookedUp.CheckState = CheckState.Checked Then
            SOR.DORB = True
        Else
            SOR.DORB = False
        End If
        If PIfm.cbEngineNoLookedUp.CheckState = CheckState.Checked Then
            SOR.ENGINENUMBERB = True
        Else
            SOR.ENGINENUMBERB = False
        End If
        If PIfm.cbVINlookedup.CheckState = CheckState.Checked Then
            SOR.CHASSISNUMBERB = True
        Else
            SOR.CHASSISNUMBERB = False
        End If
        If PIfm.cbColourLookedUp.CheckState = CheckState.Checked Then
            SOR.COLOURB = True
        Else
            SOR.COLOURB = False
        End If
        If PIfm.cbCCLookedUp.CheckState = CheckState.Checked Then
            SOR.CCB = True
        Else
            SOR.CCB = False
        End If
        If PIfm.cbSeatsLookedUp.CheckState = CheckState.Checked Then
            SOR.SEATSB = True
        Else
            SOR.SEATSB = False
        End If
        If PIfm.cbFuelLookedUp.CheckState = CheckState.Checked Then
            SOR.FUELB = True
        Else
            SOR.FUELB = False
        End If
        If PIfm.cbDoorsLookedUp.CheckState = CheckState.Checked Then
            SOR.DOOR_COUNTB = True
        Else
            SOR.DOOR_COUNTB = False
        End If
        ' The gears flag is taken from the text box's LemonChiffon background rather than from a
        ' check box.
        If PIfm.tbGears.BackColor = Color.LemonChiffon Then
            SOR.FORWARD_GEARS_COUNTB = True
        Else
            SOR.FORWARD_GEARS_COUNTB = False
        End If
        SOR.PREVIOUS_KEEPERS = PIfm.lblPREVIOUS_KEEPERS.Text
        If PIfm.cbAutomatic.CheckState = CheckState.Checked Then
            SOR.Automatic = True
        Else
            SOR.Automatic = False
        End If
        SOR.DRIVER_POSITION = PIfm.lblDriversPosition.Text
        ' Diesel and DESCB are always saved as False, whatever the form shows.
        SOR.Diesel = False
        SOR.DESCB = False
        If PIfm.cbMakeLookedUp.CheckState = CheckState.Checked Then
            SOR.MakeB = True
        Else
            SOR.MakeB = False
        End If
        ' The same door text is stored in both DOOR_COUNT and Doors.
        SOR.DOOR_COUNT = PIfm.tbDrs.Text
        SOR.Doors = PIfm.tbDrs.Text
        SOR.SEATS = PIfm.tbSeats.Text

        ' The separate address fields are blanked, and the whole supplier address is kept as one
        ' text in SupplierAddress.
        SOR.Supplier_Address1 = ""
        SOR.Supplier_Address2 = ""
        SOR.Supplier_Address3 = ""
        SOR.Supplier_Address4 = ""
        SOR.Supplier_Address5 = ""
        SOR.Supplier_PostCode = ""
        SOR.SupplierAddress = PIfm.lblSupplierAddress.Text

        'MOT
        If PIfm.chboxMOT.CheckState = CheckState.Unchecked Then
            PIfm.lblMOTExpiryDate.Hide()
            PIfm.DateTimePickerMOT.Hide()
            SOR.SetMOTExpiryDateNull()
            SOR.HasMOT = 0

        ElseIf PIfm.chboxMOT.CheckState = CheckState.Checked Then
            If PIfm.DateTimePickerMOT.Value.Date > Today.Date Then
                PIfm.chboxMOT.CheckState = CheckState.Checked
                SOR.MOTExpiryDate = PIfm.DateTimePickerMOT.Value.Date
                SOR.HasMOT = 1
            Else
                PIfm.DateTimePickerMOT.Value = Today.Date
                PIfm.lblMOTExpiryDate.Hide()
                PIfm.DateTimePickerMOT.Hide()
                SOR.MOTExpiryDate = Today.Date
                SOR.HasMOT = 0
            End If
        End If

        SOR.MilesOrKm = PIfm.lblMilesKm.Text

        If IsNewSOR Then

            Try
                ' The row is added to the table first so that the adapter sees it as Added and
                ' inserts it. A unique-constraint failure from Rows.Add carries the "is already
                ' present." text. It is reported to the user and the method exits without logging.
                ds.SORVehicles.Rows.Add(SOR)
                SorSource.EndEdit()
                SorTableAdapter.Update(SOR) 'Note a Primary Key error is thrown by adding a duplicate registration number
                ' Moves the binding source to the saved registration so the bound view shows this
                ' record.
                SorSource.Position = SorSource.Find("Reg", SOR.Reg)
            Catch ex As Exception
                If InStr(ex.Message, "is already present.") > 0 Then
                    MessageBox.Show(SOR.Reg & " is already present.", "Cannot add this registration.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                Else

                End If
                AddLogOnLine(ex.Message & " Error adding SOR record. fm1-3878 Version:" & My.Application.Info.Version.ToString, "", LogCode.CodeError, 0)
            End Try
        Else
            Try
                ' An existing row is already in the table, so ending the edit and calling Update
                ' writes its changes.
                SorSource.EndEdit()
                SorTableAdapter.Update(SOR)
                SorSource.Position = SorSource.Find("Reg", SOR.Reg)
            Catch ex As Exception
                AddLogOnLine(ex.Message & " Error editing SOR record. fm1-3881 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
            End Try
        End If
    End Sub

End Class
