' Copies the values entered on a purchase-invoice form, plus the dealer's own details from
' mysettings, into a PurchaseInvoice data row and saves it to the database and the cashbook. Stock
' status comes from whether a sales invoice already exists for the stock number. Each field ending
' in B marks a value confirmed by a lookup, shown on the form by a ticked lookup checkbox or a
' LemonChiffon back colour. The row is written through PISource and PITableAdapter, then
' UpdatePIinCashbook runs, and new rows are then added to ds.PurchaseInvoice, written again and
' posted to the cashbook again. Option Strict Off lets form text be assigned straight into numeric
' and date columns with implicit conversion.
Option Strict Off

Imports Newtonsoft.Json.Linq
Imports Newtonsoft.Json

Imports System.Object
Imports Microsoft.Win32
Imports Microsoft.VisualBasic.ApplicationServices
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Net.Mail
Imports System.Net.Mime.MediaTypeNames
Imports Application = System.Windows.Forms.Application

Partial Public Class fm1
    Inherits System.Windows.Forms.Form

#Region "Partial Declarations"
    ''' <summary>
    ''' PI is the row to fill, PIfm is the form the values are read from, and IsNewPI chooses
    ''' whether the row is added to ds.PurchaseInvoice after the first save or simply written again.
    ''' </summary>
    Public Sub SavePI(PI As MTAv3DataSet.PurchaseInvoiceRow, PIfm As fmPI, IsNewPI As Boolean)
        With PI
            ' When the text is not numeric, StockNumber keeps whatever value the row already had
            ' and the only effect is a log entry, so the sales-invoice lookup below uses that
            ' earlier value.
            If IsNumeric(PIfm.tbStockNumber.Text) And PIfm.tbStockNumber.Text <> "" Then
                .StockNumber = PIfm.tbStockNumber.Text
            Else
                AddLogOnLine("SavePI error, PIfm.tbstocknumber.text is non-numeric. fm1-2508", "Version:" & My.Application.Info.Version.ToString, LogCode.CodeError, 0)
            End If
            ' A vehicle counts as in stock only when no SalesInvoice row has this number as its
            ' ExStockNumber; for example, stock number 1234 with a sales invoice keyed 1234 gives
            ' InStock False.
            Dim mySIrow As MTAv3DataSet.SalesInvoiceRow = ds.SalesInvoice.FindByExStockNumber(.StockNumber)
            If mySIrow Is Nothing Then
                .InStock = True
            Else
                .InStock = False
            End If
            ' Empty or non-numeric text gives SIV 0 with no log entry, while a conversion that
            ' throws also gives 0 but is logged.
            Try
                If IsNumeric(PIfm.tbSIV.Text) And PIfm.tbSIV.Text <> "" Then
                    .SIV = PIfm.tbSIV.Text
                Else
                    .SIV = 0
                End If
            Catch ex As Exception
                .SIV = 0
                AddLogOnLine(ex.Message & "SavePI-2528 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
            End Try
            ' DisposalMethod is cleared first, so the test below always passes and the value is
            ' rebuilt from InStock on every save, as "In stock." or "Sold".
            .DisposalMethod = ""
            If .IsDisposalMethodNull = True Or .DisposalMethod = "" Then
                If .InStock = True Then
                    .DisposalMethod = "In stock."
                Else
                    .DisposalMethod = "Sold"
                End If
            End If
            ' GBtoNI gets a default only when null, so an existing value survives the save.
            If .IsGBtoNINull = True Then .GBtoNI = 0

            .Make = PIfm.tbMake.Text
            .Model = PIfm.tbModel.Text
            .Public_Comments = PIfm.rtbInvoiceComments.Text
            .Private_Comments = PIfm.rtbPrivateComments.Text
            .Details = " "
            .Reg = PIfm.tbRegistration.Text
            ' The supplier is looked up by company name when the form shows one, otherwise by the
            ' contact name.
            If PIfm.lblSupplierCompany.Text = "" Then
                .Supplier_ID = GetContactID(PIfm.lblSupplierContact.Text)
            Else
                .Supplier_ID = GetContactID(PIfm.lblSupplierCompany.Text)
            End If
            .DateOfPurchase = PIfm.dtpkrDateOfPurchase.Value.Date
            .StaffPurchaserName = PIfm.tbStaffName.Text
            If IsNumeric(PIfm.lblPXStockNo.Text) = True Then
                .PXForVehicleStockNumber = PIfm.lblPXStockNo.Text
            Else
                .PXForVehicleStockNumber = 0
            End If
            ' Each optional dealer setting is copied only when it is not null, so a null setting
            ' leaves the row's previous value in place.
            .Dealer_ID = mysettings.Dealer_ID
            If mysettings.IsCompanyNameNull Then
            Else
                .CompanyName = mysettings.CompanyName
            End If
            If mysettings.IsPostCodeNull Then
            Else
                .PostCode = mysettings.PostCode
            End If
            If mysettings.IsTelephoneNull Then
            Else
                .Telephone = mysettings.Telephone
            End If
            If mysettings.IsURLNull Then
            Else
                .URL = mysettings.URL
            End If
            If mysettings.IsEmailNull Then
            Else
                .Email = mysettings.Email
            End If
            If mysettings.IsMobileNull Then
            Else
                .Mobile = mysettings.Mobile
            End If
            If mysettings.IsDealer_VATNumberNull Then
            Else
                .Dealer_VATNumber = mysettings.Dealer_VATNumber
            End If
            If mysettings.IsDealer_CompanyNumberNull Then
            Else
                .Dealer_CompanyNumber = mysettings.Dealer_CompanyNumber
            End If
            .Supplier_Name = PIfm.lblSupplierContact.Text
            .Supplier_CompanyName = PIfm.lblSupplierCompany.Text
            .Supplier_Telephone = PIfm.lblSupplierTel.Text
            .Supplier_Fax = PIfm.lblSupplierFax.Text
            .Supplier_Mobile = PIfm.lblSupplierMobile.Text
            .Supplier_Email = PIfm.lblSupplierEmailAddress.Text
            ' Unlike the dealer fields above, an address line is overwritten with an empty string
            ' when its setting is null.
            If mysettings.IsAddress1Null Then
                .Address1 = ""
            Else
                .Address1 = mysettings.Address1
            End If
            If mysettings.IsAddress2Null Then
                .Address2 = ""
            Else
                .Address2 = mysettings.Address2
            End If
            If mysettings.IsAddress3Null Then
                .Address3 = ""
            Else
                .Address3 = mysettings.Address3
            End If
            If mysettings.IsAddress4Null Then
                .Address4 = ""
            Else
                .Address4 = mysettings.Address4
            End If
            If mysettings.IsAddress5Null Then
                .Address5 = ""
            Else
                .Address5 = mysettings.Address5
            End If
            .Supplier_URL = PIfm.lblSupplierURL.Text
            .SupplierVATReg = PIfm.lblSupplierVATreg.Text
            .Plate = PIfm.tbPlate.Text
            .ChassisNumber = PIfm.tbChassisNo.Text
            ' This flag is worked out again further down together with the VIN lookup checkbox,
            ' and that later result is the one that gets stored.
            If PIfm.tbChassisNo.BackColor = Color.LemonChiffon Then
                .CHASSISNUMBERB = True
            Else
                .CHASSISNUMBERB = False
            End If
            .EngineNumber = PIfm.tbEngineNo.Text
            If PIfm.tbEngineNo.BackColor = Color.LemonChiffon Then
                .ENGINENUMBERB = True
            Else
                .ENGINENUMBERB = False
            End If
            Try
                ' Trade price and retail price follow the same rule as SIV: empty or non-numeric
                ' gives 0, and a conversion that throws gives 0 and is logged.
                If IsNumeric(PIfm.tbTradePrice.Text) And PIfm.tbTradePrice.Text <> "" Then
                    .TradePrice = PIfm.tbTradePrice.Text
                Else
                    .TradePrice = 0
                End If
            Catch ex As Exception
                .TradePrice = 0
                AddLogOnLine(ex.Message & "SavePI-2731 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
            End Try
            Try
                If IsNumeric(PIfm.tbRRP.Text) And PIfm.tbRRP.Text <> "" Then
                    .Price = PIfm.tbRRP.Text
                Else
                    .Price = 0
                End If
            Catch ex As Exception
                .Price = 0
                AddLogOnLine(ex.Message & "SavePI-2742 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
            End Try
            ' The form's VAT label is refreshed to match the stored rate; if
            ' GetVATRateFromCategory returns 20, it reads "VAT rate: 20%". Exceptions here are
            ' swallowed without a log entry, leaving whatever was set before the failure.
            Try
                If PIfm.radbtnYes.Checked = True Then
                    .VATQualifying = True
                    .VATRate = GetVATRateFromCategory("Vehicle Purchases")
                    PIfm.lblPIVATRate.Text = "VAT rate: " & Convert.ToDouble(.VATRate).ToString & "%"
                Else
                    .VATQualifying = False
                    .VATRate = 0.0
                    PIfm.lblPIVATRate.Text = "VAT rate: 0.00%"
                End If
            Catch ex As Exception

            End Try
            ' The registration date picker is made visible before its date is read into DOR.
            PIfm.dtpkrDateReg.Show()
            .DOR = PIfm.dtpkrDateReg.Value.Date

            ' The visible cover box sets DORB and its colour here, but the first-registration
            ' lookup checkbox further down sets both again and decides the final values.
            If PIfm.tbRegDateCover.Visible = True Then
                .DORB = True
                PIfm.tbRegDateCover.BackColor = Color.LemonChiffon
            Else
                .DORB = False
                PIfm.tbRegDateCover.BackColor = Color.White
            End If
            ' Colour is assigned only when the box has text, so an empty box keeps the row's
            ' earlier colour.
            PIfm.cboxColour.Show()
            If PIfm.cboxColour.Text <> "" Then .Colour = PIfm.cboxColour.Text
            ' Any non-numeric mileage, including an empty box, is stored as 0.
            If IsNumeric(PIfm.tbMileage.Text) Then
                .Mileage = PIfm.tbMileage.Text
            Else
                .Mileage = 0
            End If
            ' Engine size, seats, fuel, gears and doors are assigned as entered, without the
            ' IsNumeric guard used for mileage.
            .CC = PIfm.tbEngcc.Text
            If PIfm.tbEngcc.BackColor = Color.LemonChiffon Then
                .CCB = True
            Else
                .CCB = False
            End If
            .SEATS = PIfm.tbSeats.Text
            If PIfm.tbSeats.BackColor = Color.LemonChiffon Then
                .SEATSB = True
            Else
                .SEATSB = False
            End If
            ' DESC is always blanked, while its flag is decided later by the cbDESC checkbox
            ' alone.
            .DESC = "" ' *********** not used in PI screen.
            .DESCB = False
            .FUEL = PIfm.tbFuel.Text
            If PIfm.tbFuel.BackColor = Color.LemonChiffon Then
                .FUELB = True
            Else
                .FUELB = False
            End If
            .FORWARD_GEARS_COUNT = PIfm.tbGears.Text
            If PIfm.tbGears.BackColor = Color.LemonChiffon Then
                .FORWARD_GEARS_COUNTB = True
            Else
                .FORWARD_GEARS_COUNTB = False
            End If
            .DOOR_COUNT = PIfm.tbDrs.Text
            If PIfm.tbDrs.BackColor = Color.LemonChiffon Then
                .DOOR_COUNTB = True
            Else
                .DOOR_COUNTB = False
            End If
            .ADDITIONAL_DETAILS = PIfm.RichTextBoxFetched.Text
            ' These final lookup flags replace the colour-only values set earlier: each is True
            ' when its lookup checkbox is ticked or its box is LemonChiffon, so either signal is
            ' enough.
            If PIfm.cbModelLookedUp.CheckState = CheckState.Checked Or PIfm.tbModel.BackColor = Color.LemonChiffon Then
                .MODELB = True
            Else
                .MODELB = False
            End If
            If PIfm.cbMakeLookedUp.CheckState = CheckState.Checked Or PIfm.tbMake.BackColor = Color.LemonChiffon Then
                .MAKEB = True
            Else
                .MAKEB = False
            End If
            If PIfm.cbVINlookedup.CheckState = CheckState.Checked Or PIfm.tbChassisNo.BackColor = Color.LemonChiffon Then
                .CHASSISNUMBERB = True
            Else
                .CHASSISNUMBERB = False
            End If
            If PIfm.cbEngineNoLookedUp.CheckState = CheckState.Checked Or PIfm.tbEngineNo.BackColor = Color.LemonChiffon Then
                .ENGINENUMBERB = True
            Else
                .ENGINENUMBERB = False
            End If
            ' Only the checkbox decides DORB here, and the cover box colour is kept in step with
            ' it.
            If PIfm.cbFirstRegLookedUp.CheckState = CheckState.Checked Then
                .DORB = True
                PIfm.tbRegDateCover.BackColor = Color.LemonChiffon
            Else
                .DORB = False
                PIfm.tbRegDateCover.BackColor = Color.White
            End If
            If PIfm.cbColourLookedUp.CheckState = CheckState.Checked Or PIfm.cboxColour.BackColor = Color.LemonChiffon Then
                .COLOURB = True
            Else
                .COLOURB = False
            End If
            If PIfm.cbCCLookedUp.CheckState = CheckState.Checked Or PIfm.tbEngcc.BackColor = Color.LemonChiffon Then
                .CCB = True
            Else
                .CCB = False
            End If
            If PIfm.cbSeatsLookedUp.CheckState = CheckState.Checked Or PIfm.tbSeats.BackColor = Color.LemonChiffon Then
                .SEATSB = True
            Else
                .SEATSB = False
            End If
            If PIfm.cbFuelLookedUp.CheckState = CheckState.Checked Or PIfm.tbFuel.BackColor = Color.LemonChiffon Then
                .FUELB = True
            Else
                .FUELB = False
            End If
            If PIfm.cbDoorsLookedUp.CheckState = CheckState.Checked Or PIfm.tbDrs.BackColor = Color.LemonChiffon Then
                .DOOR_COUNTB = True
            Else
                .DOOR_COUNTB = False
            End If
            If PIfm.cbDESC.CheckState = CheckState.Checked Then
                .DESCB = True
            Else
                .DESCB = False
            End If
            .PREVIOUS_KEEPERS = PIfm.lblPREVIOUS_KEEPERS.Text
            ' Automatic is set when its checkbox is ticked or when the gears box is LemonChiffon.
            If PIfm.cbAutomatic.CheckState = CheckState.Checked Or PIfm.tbGears.BackColor = Color.LemonChiffon Then
                .Automatic = True
            Else
                .Automatic = False
            End If
            .DRIVER_POSITION = PIfm.lblDriversPosition.Text
            .PurchaseInvoiceBottomLineOne = mysettings.PurchaseInvoiceBottomLineOne
            .PurchaseInvoiceBottomLineTwo = mysettings.PurchaseInvoiceBottomLineTwo
            .SupplierAddress = PIfm.lblSupplierAddress.Text
            ' Unticked MOT gives a null expiry and HasMOT 0. A ticked MOT with a future date
            ' stores that date and HasMOT 1. A date of today or earlier stores today with HasMOT
            ' 0, so a picker showing yesterday saves today's date and 0.
            If PIfm.chboxMOT.CheckState = CheckState.Unchecked Then
                .SetMOTExpiryDateNull()
                .HasMOT = 0.0
            Else
                If PIfm.DateTimePickerMOT.Value.Date > Today.Date Then
                    .MOTExpiryDate = PIfm.DateTimePickerMOT.Value.Date
                    .HasMOT = 1.0
                Else
                    .MOTExpiryDate = Today.Date
                    .HasMOT = 0.0
                End If
            End If

            ' The miles or kilometres unit is taken from the form's label text.
            .MilesOrKm = PIfm.lblMilesKm.Text
            Try
                ' A non-numeric allowance is stored as 0.0, and a failed conversion is swallowed
                ' and leaves the previous value.
                If IsNumeric(PIfm.lblOverAllowance.Text) Then
                    .OverAllowance = PIfm.lblOverAllowance.Text
                Else
                    .OverAllowance = 0.0
                End If
            Catch ex As Exception

            End Try
            ' These fields are reset on every save, while the two margins are only defaulted when
            ' null.
            .ecm = False
            .Imported = False
            .DaysInStock = 0
            .Costs = 0
            If PI.IsTradeMarginNull Then PI.TradeMargin = 0
            If PI.IsRetailMarginNull Then PI.RetailMargin = 0
            ' EndEdit commits pending binding-source edits before the adapter writes the row. A
            ' failure is shown and logged, but the method carries on.
            Try
                PISource.EndEdit()
                PITableAdapter.Update(PI)
            Catch ex As Exception
                MessageBox.Show(ex.ToString, ex.Message)
                AddLogOnLine(ex.Message & "SavePI error-2647 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
            End Try
        End With
        ' This only logs, and the method carries on to the cashbook update.
        If PI Is Nothing Then
            AddLogOnLine("PI is nothing at SavePI state, fm1-2965", "Error Version:" & My.Application.Info.Version.ToString, LogCode.CodeError, 0)
        End If
        ' An exception about an empty Make is recognised by its message text; the user is prompted
        ' and the save ends there, before a new row is added to the table.
        Try
            UpdatePIinCashbook(PI.StockNumber) ' updates cashbook
        Catch ex As Exception
            If InStr(ex.Message, "'PurchaseInvoice.Make' cannot be a zero-length string.") > 0 Then
                MessageBox.Show("A Make is required, unable to continue.", "Enter the Make please.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            Else
                AddLogOnLine(ex.Message & " UpdatePIInCashbook error. Version: " & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
            End If
        End Try
        ' For a new row, the PI row is added to ds.PurchaseInvoice, written again and posted to
        ' the cashbook again. If adding the row fails, the error is logged and nothing after it
        ' runs.
        If IsNewPI Then
            Try
                ds.PurchaseInvoice.Rows.Add(PI)
            Catch ex As Exception
                AddLogOnLine(ex.Message & "fm1-2982 Error adding PI. Version:" & My.Application.Info.Version.ToString, "", LogCode.CodeError, 0)
                Exit Sub
            End Try
            Try
                ' Failures other than an empty Make are ignored here without a message or log
                ' entry.
                PITableAdapter.Update(PI)
            Catch ex As Exception
                If InStr(ex.Message, "'PurchaseInvoice.Make' cannot be a zero-length string.") > 0 Then
                    MessageBox.Show("A Make is required, unable to continue.", "Enter the Make please.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
            End Try
            Try
                UpdatePIinCashbook(PI.StockNumber) ' updates cashbook
            Catch ex As Exception
                If InStr(ex.Message, "'PurchaseInvoice.Make' cannot be a zero-length string.") > 0 Then
                    MessageBox.Show("A Make is required, unable to continue.", "Enter the Make please.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                Else
                    AddLogOnLine(ex.Message & " UpdatePIInCashbook error. Version: " & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
                End If
            End Try
        Else
            ' For an existing row the binding-source commit and adapter write run a second time,
            ' so edits made to the row during the cashbook step are saved too.
            Try
                PISource.EndEdit()
                PITableAdapter.Update(PI)
            Catch ex As Exception
                MessageBox.Show(ex.ToString, ex.Message)
                AddLogOnLine(ex.Message & " SavePI error.  fm1-2712 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
            End Try
        End If

    End Sub

#End Region

End Class
