' Adds, loads and deletes sale-or-return (SOR) vehicle records in the SORVehicles table of the
' dataset, using the fmPI purchase-invoice dialog as the editor. AddSorToStock sets up a fresh
' fmPI for SOR entry and shows it modally. It then copies the dialog's controls into a new row and
' writes that one row through SorTableAdapter. LoadSORState fills an fmPI passed in by the caller
' from the row with a matching registration, so what AddSorToStock saves is what LoadSORState
' later shows, including lookup flags that round-trip as checkboxes or LemonChiffon highlights.
' DeleteSor confirms against the grid's current row, removes the row by registration and pushes
' the deletion; adding and deleting both rebuild the window title with stock counts.
Imports System.Data.OleDb
Imports System.IO
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class fm1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Creates one SOR record from the fmPI dialog. The new row stays detached from ds.SORVehicles
    ''' until the dialog has closed, so backing out needs no row removal.
    ''' </summary>
    Private Sub AddSorToStock()
        ' This should kick of the PI code, with a couple of changes since this is a SOR...

        Try
            ' A False result from CheckAuthorisations stops the add, but an exception thrown
            ' inside the check is only logged and the add carries on.
            If CheckAuthorisations(mysettings.Dealer_ID) = False Then Exit Sub
        Catch ex As Exception
            AddLogOnLine(ex.Message & " Error on CheckAuthorisations fm1-4231 Version:" & My.Application.Info.Version.ToString, ex.ToString, m1.LogCode.CodeError, 0)
        End Try

        'Set up a new blank row on the table adapter.
        Dim NewRow As MTAv3DataSet.SORVehiclesRow = ds.SORVehicles.NewRow
        Dim fmNew As New fmPI
        Dim UserResult As New DialogResult
        ' Remembered so the SorSource position can be put back if the dialog is aborted.
        Dim CurrentPosition As Integer = SorSource.Position


        ' Turns the purchase-invoice dialog into a SOR entry form. Stock number and trade price
        ' show N/A and are locked, because SOR records are found by registration; invoice, PDI,
        ' margin and navigation controls are disabled. Where a control is set twice in this block,
        ' such as btnRaiseSI, the later Enabled = False is the one that holds.
        With fmNew
            .IsNewSOR = True
            m1.ThisNewOrThisExists = m1.NewOrExists.NewRecord
            .btnPrintPDI.Enabled = False
            .lblDateOfPurchase.Text = "Date of acquisition"
            .GroupBox1.Text = "Supply Details"
            .Label33.Enabled = False
            .Label3.Enabled = False
            .Label4.Enabled = False
            .rtbInvoiceComments.Enabled = True
            .lblPXStockNo.Enabled = False
            .btnEnterTransaction.Text = "Enter invoice this SOR"
            .btnEnterTransaction.Enabled = False
            .lblTradeMarginLabel.Hide()
            .btnFirst.Enabled = False
            .btnLast.Enabled = False
            .btnPrevious.Enabled = False
            .btnNext.Enabled = False
            .btnEnterTransaction.Enabled = False
            .tbSIV.Text = ""
            .tbStockNumber.Text = "N/A"
            .tbStockNumber.Enabled = False
            .tbStockNumber.BackColor = SystemColors.Control
            .tbTradePrice.Text = "N/A"
            .tbTradePrice.Enabled = False
            .lblTradePrice.Enabled = False
            .IsPIorSor = fmPI.PIorSor.Sor
            .btnPrintSORAgreement.Show()
            .btnPrintSORAgreement.Enabled = False
            .btnRaiseSI.Text = "Create a purchase invoice..."
            .btnRaiseSI.Enabled = True
            .btnViewPurchaseInvoice.Enabled = False
            .btnTradeMargin.Enabled = False
            .btnRetailMargin.Enabled = False
            .btnRaiseSI.Enabled = False
            ' Both date pickers start at today; whatever the registration picker holds when the
            ' dialog closes is stored as DOR.
            .dtpkrDateReg.Value = Today.Date
            .dtpkrDateOfPurchase.Value = Today.Date
            .Label2.Enabled = False
            .radbtnYes.Enabled = False
            .radbtnNo.Enabled = False
            .lblPIVATRate.Enabled = False

            .Text = "Add a new sale or return vehicle record."
            .lblCommentsTitle.Enabled = False
        End With


        ' Modal call: the dialog's controls stay readable after it closes, which the copying below
        ' depends on.
        UserResult = fmNew.ShowDialog

        ' Only Abort counts as backing out. Any other result, including the Cancel that WinForms
        ' returns when a modal form is closed from its title bar, goes on to build and save the
        ' row.
        If UserResult = DialogResult.Abort Then
            'User clciked the cancel button, so should back out of any changes made.
            m1.SorSource.CancelEdit()
            m1.SorSource.Position = CurrentPosition       ' Twirl around to the current position, so we're not left looking at no pointer.
            Exit Sub
        Else

            With NewRow
                .Reg = fmNew.tbRegistration.Text
                .DateOfAcquisition = fmNew.dtpkrDateOfPurchase.Value.Date
                .StaffNameAcquiring = fmNew.tbStaffName.Text

                .Private_Comments = fmNew.rtbPrivateComments.Text

                ' Supplier_ID is only written when the label holds a number; otherwise the column
                ' stays as the new row had it.
                If (IsNumeric(fmNew.lblSupplierID.Text)) Then
                    .Supplier_ID = CInt(fmNew.lblSupplierID.Text)
                End If

                .Supplier_Name = fmNew.lblSupplierContact.Text
                .Supplier_CompanyName = fmNew.lblSupplierCompany.Text
                .Supplier_Telephone = fmNew.lblSupplierTel.Text
                .Supplier_Fax = fmNew.lblSupplierFax.Text
                .Supplier_Mobile = fmNew.lblSupplierMobile.Text
                .Supplier_Email = fmNew.lblSupplierEmailAddress.Text
                .Supplier_URL = fmNew.lblSupplierURL.Text
                .Make = fmNew.tbMake.Text
                .Model = fmNew.tbModel.Text

                ' Plate, Colour and Details are read from the row here, before the dialog's values
                ' are copied into those columns further down, while Make and Model were set just
                ' above. Each non-empty part except Plate gets a leading space.
                Dim Plate As String = Nothing
                If .IsPlateNull() Then
                    Plate = String.Empty
                Else
                    Plate = .Plate
                End If

                Dim COLOUR As String = Nothing
                If .IsColourNull() Then
                    COLOUR = String.Empty
                Else
                    COLOUR = " " & .Colour
                End If

                Dim Make As String = Nothing
                If .IsMakeNull() Then
                    Make = String.Empty
                Else
                    Make = " " & .Make
                End If

                Dim Model As String = Nothing
                If .IsModelNull() Then
                    Model = String.Empty
                Else
                    Model = " " & .Model
                End If

                Dim Details As String = Nothing
                If .IsDetailsNull() Then
                    Details = String.Empty
                Else
                    Details = " " & .Details
                End If


                ' Mileage has to be in the row before strMileage is formatted from it.
                If IsNumeric(fmNew.tbMileage.Text) Then
                    .Mileage = CInt(fmNew.tbMileage.Text)
                End If

                Dim strMileage As String

                ' A value of -1 decimal places means the regional default, with digit grouping, so
                ' 25800 gives 25,800.00 on a two-decimal locale.
                strMileage = FormatNumber(.Mileage, -1, TriState.True, TriState.False, TriState.True)


                ' Inefficient, and complex,.
                ' Existing records with HPi data, and with 3 words in the model will produce a "Family" description of 3 words
                ' , with model 0 and details of 3 words and a mileage ending in 000, thsi being appended to the family. E.g.
                ' " succex ex red 25800.00", for e.g.

                ' Consider the contruction of the field in the front end, or (preferable)just leave it out !

                Dim MakeModelAndDetails As String

                If Details <> "" Then
                    MakeModelAndDetails = Plate + COLOUR + Make + Model + strMileage
                Else
                    MakeModelAndDetails = Plate + COLOUR + Make + Model + Details + strMileage
                End If

                ' Worked example: Plate empty, Colour " Red", Make " Ford", Model " Focus" and
                ' 25800 miles give " Red Ford Focus25,800.00", with the mileage appended with no
                ' space. Once the joined text passes 255 characters it is rebuilt without Model.
                If Len(MakeModelAndDetails) > 255 Then
                    MakeModelAndDetails = Plate + COLOUR + Make + strMileage
                End If
                .Details = MakeModelAndDetails

                ' The dialog's plate, chassis and engine numbers, colour and registration date now
                ' overwrite the row, after Details has already been built.
                .Plate = fmNew.tbPlate.Text
                .ChassisNumber = fmNew.tbChassisNo.Text
                .EngineNumber = fmNew.tbEngineNo.Text
                .Colour = fmNew.cboxColour.Text
                .DOR = fmNew.dtpkrDateReg.Value.Date

                If IsNumeric(fmNew.tbMileage.Text) Then
                    .Mileage = CInt(fmNew.tbMileage.Text)
                End If

                If IsNumeric(fmNew.tbSIV.Text) Then
                    .SIV = CDec(fmNew.tbSIV.Text)
                End If

                If IsNumeric(fmNew.tbTradePrice.Text) Then
                    .TradePrice = CDec(fmNew.tbTradePrice.Text)
                End If

                If IsNumeric(fmNew.tbRRP.Text) Then
                    .Price = CDec(fmNew.tbRRP.Text)
                End If

                ' Every record added through this path starts in stock.
                .InStock = True
                .Public_Comments = fmNew.rtbInvoiceComments.Text
                .CC = fmNew.tbEngcc.Text
                ' DESC is a single space, and Diesel and DESCB are set False further down,
                ' whatever the dialog shows.
                .DESC = " "
                .FUEL = fmNew.tbFuel.Text
                .FORWARD_GEARS_COUNT = fmNew.tbGears.Text
                .ADDITIONAL_DETAILS = fmNew.RichTextBoxFetched.Text

                ' The lookup flags (the ...B columns) come from the dialog in two ways: some from
                ' a "looked up" checkbox, others from a LemonChiffon background that marks a
                ' looked-up field. LoadSORState turns them back into checkboxes or highlights.
                .MODELB = fmNew.cbModelLookedUp.Checked

                fmNew.dtpkrDateReg.Show()
                .DOR = fmNew.dtpkrDateReg.Value.Date
                'When the DORB field is populated, alter the background colour of this SOR record.. 
                If fmNew.tbRegDateCover.Visible Then
                    ' DORB records whether the dialog showed the registration date as a covering
                    ' text box in place of the picker; LoadSORState uses DORB to show that cover
                    ' again.
                    .DORB = True
                    fmNew.tbRegDateCover.BackColor = System.Drawing.Color.LemonChiffon
                Else
                    .DORB = False
                    fmNew.tbRegDateCover.BackColor = System.Drawing.Color.White
                End If

                .ENGINENUMBERB = fmNew.cbEngineNoLookedUp.Checked
                .CHASSISNUMBERB = fmNew.cbVINlookedup.Checked
                ' Colour counts as looked up if its checkbox is ticked or the colour box carries
                ' the LemonChiffon highlight, and LoadSORState restores COLOURB as a highlight
                ' only.
                If fmNew.cbColourLookedUp.CheckState = CheckState.Checked Or fmNew.cboxColour.BackColor = System.Drawing.Color.LemonChiffon Then
                    .COLOURB = True
                Else
                    .COLOURB = False
                End If

                ' CCB, SEATSB and FORWARD_GEARS_COUNTB come from the LemonChiffon highlight on
                ' their text boxes, not from checkboxes.
                If fmNew.tbEngcc.BackColor = System.Drawing.Color.LemonChiffon Then
                    .CCB = True
                Else
                    .CCB = False
                End If

                If fmNew.tbSeats.BackColor = System.Drawing.Color.LemonChiffon Then
                    .SEATSB = True
                Else
                    .SEATSB = False
                End If

                If fmNew.cbFuelLookedUp.CheckState = CheckState.Checked Then
                    .FUELB = True
                Else
                    .FUELB = False
                End If
                If fmNew.cbDoorsLookedUp.CheckState = CheckState.Checked Then
                    .DOOR_COUNTB = True
                Else
                    .DOOR_COUNTB = False
                End If
                If fmNew.tbGears.BackColor = System.Drawing.Color.LemonChiffon Then
                    .FORWARD_GEARS_COUNTB = True
                Else
                    .FORWARD_GEARS_COUNTB = False
                End If


                .PREVIOUS_KEEPERS = fmNew.lblPREVIOUS_KEEPERS.Text
                If fmNew.cbAutomatic.CheckState = CheckState.Checked Then
                    .Automatic = True
                Else
                    .Automatic = False
                End If
                .DRIVER_POSITION = fmNew.lblDriversPosition.Text

                .Diesel = False
                .DESCB = False

                If fmNew.cbMakeLookedUp.CheckState = CheckState.Checked Then
                    .MakeB = True
                Else
                    .MakeB = False
                End If


                ' The doors text box feeds both DOOR_COUNT and Doors.
                .DOOR_COUNT = fmNew.tbDrs.Text

                .Doors = fmNew.tbDrs.Text
                .SEATS = fmNew.tbSeats.Text

                ' The five address-line columns and the post code are blanked; the whole address
                ' is kept in SupplierAddress, which LoadSORState reads back.
                .Supplier_Address1 = ""
                .Supplier_Address2 = ""
                .Supplier_Address3 = ""
                .Supplier_Address4 = ""
                .Supplier_Address5 = ""
                .Supplier_PostCode = ""

                .SupplierAddress = fmNew.lblSupplierAddress.Text

                ' MOT rules: unticked stores a null expiry and HasMOT 0; ticked with a date after
                ' today stores that date and HasMOT 1. Ticked with today or an earlier date stores
                ' today and HasMOT 0, so an expiry of today counts as no MOT. An indeterminate
                ' checkbox matches neither branch and leaves both columns untouched.
                If fmNew.chboxMOT.CheckState = CheckState.Unchecked Then
                    fmNew.lblMOTExpiryDate.Hide()
                    fmNew.DateTimePickerMOT.Hide()
                    .SetMOTExpiryDateNull()
                    .HasMOT = 0
                ElseIf fmNew.chboxMOT.CheckState = CheckState.Checked Then
                    If fmNew.DateTimePickerMOT.Value.Date > Date.Today Then
                        fmNew.chboxMOT.CheckState = CheckState.Checked
                        .MOTExpiryDate = fmNew.DateTimePickerMOT.Value.Date
                        .HasMOT = 1
                    Else
                        fmNew.DateTimePickerMOT.Value = Date.Today
                        fmNew.lblMOTExpiryDate.Hide()
                        fmNew.DateTimePickerMOT.Hide()
                        .MOTExpiryDate = Date.Today
                        .HasMOT = 0
                    End If
                End If

                .MilesOrKm = fmNew.lblMilesKm.Text


                fmNew.btnViewPurchaseInvoice.Enabled = True
            End With

            ' The row joins the table only now, so it is in the Added state when Update runs and
            ' SorTableAdapter inserts just this row, not every pending change in the table.
            ds.SORVehicles.Rows.Add(NewRow)


            SorTableAdapter.Update(NewRow)
            ' Redrawn before the title is rebuilt, since the SOR count in the title is read from
            ' dgSorStock's rows.
            DrawSorGrid()

            Me.Text = "Motor Traders' Assistant, version " & My.Application.Info.Version.ToString & ". Vehicles in stock: " & FormatNumber(PISource.Count, 0, TriState.False, TriState.False, TriState.True) & ". SIV Total (ex-VAT): " & FormatCurrency(Me.SIVTotal, 2, TriState.True, TriState.False, TriState.True) & ".  SOR Vehicles currently in stock: " & FormatNumber(dgSorStock.Rows.Count, 0, TriState.False, TriState.False, TriState.True) & "."

        End If

    End Sub

    ''' <summary>
    ''' Fills an fmPI passed in by the caller from the SORVehicles row whose registration matches
    ''' Reg. IsNewSOR selects a reduced layout; otherwise comments, SOR agreement printing and
    ''' invoice raising are enabled and the stored trade price is shown. A null mileage, trade
    ''' price, registration date, MOT date or MOT flag gets a default written back into the row
    ''' itself. So loading can leave the row changed in the dataset even though nothing is saved
    ''' here.
    ''' </summary>
    Public Sub LoadSORState(ByVal PIfm As fmPI, ByVal Reg As String, ByVal IsNewSOR As Boolean)
        ' ********************************************************
        ' Significant hacking and slashing from the original... (8th March 2023) ... 
        ' Now simply loads the content of the selected record, and flags this should be handled as an SOR.
        ' the fmPi.vb code and display looks after the rest.
        ' *******************************************************
        Dim CurrentRow As MTAv3DataSet.SORVehiclesRow = Nothing
        ' Find the record in the data set identifeid by the registration field.
        CurrentRow = ds.SORVehicles.FindByReg(Reg)
        ' FindByReg returns Nothing for an unknown registration; the form is then left just as the
        ' caller set it up.
        If CurrentRow Is Nothing Then Exit Sub  ' Silently fail... perhaps do something more drastic here...

        PIfm.Text = "Sale or return record for " & CurrentRow.Make & " " & CurrentRow.Model & ", " & Reg & "."

        With PIfm ' that's MPI
            ' Use the Stock Number label to contain some text.. in this case a reminder of which PI window we are now dealing with here.
            .lblStockNumberlbl.Text = "Registration :   "
            ' The stock number box is reused to show the registration, with its caption changed to
            ' match.
            .tbStockNumber.Text = CurrentRow.Reg
            .tbStockNumber.Enabled = False
            .tbStockNumber.BackColor = SystemColors.Control

            .dtpkrDateOfPurchase.Value = CurrentRow.DateOfAcquisition
            .tbSIV.Text = FormatCurrency(CurrentRow.SIV, 2, TriState.True, TriState.False, TriState.True)
            .rtbInvoiceComments.Enabled = True ' just make SURE fields in this form are enabled by default. See IsNewPI clauses and enbanled or not states.

            .Label33.Enabled = False
            .Label3.Enabled = False
            .Label4.Enabled = False
            .lblPXStockNo.Enabled = False
            .Label2.Enabled = False

            ' New and existing SOR loads both enable invoice entry, with the registration in the
            ' button caption.
            .btnEnterTransaction.Enabled = True

            .btnEnterTransaction.Text = "Enter invoice for " & Reg & "."

            .radbtnYes.Enabled = False
            .radbtnNo.Enabled = False
            .lblPIVATRate.Enabled = False
            ' Trade price starts as N/A; only the existing-record branch below replaces it with
            ' the stored value.
            .tbTradePrice.Text = "N/A"
            .tbTradePrice.TextAlign = HorizontalAlignment.Center
            .tbTradePrice.Enabled = False
            .lblTradePrice.Enabled = False
            .btnTradeMargin.Enabled = False
            ' New SOR: comments, agreement printing, invoice raising and the four navigation
            ' buttons are all disabled.
            If IsNewSOR Then
                .rtbInvoiceComments.Enabled = False
                .lblCommentsTitle.Enabled = False

                .btnPrintSORAgreement.Enabled = False
                .btnRaiseSI.Enabled = False
                .btnFirst.Enabled = False
                .btnNext.Enabled = False
                .btnPrevious.Enabled = False
                .btnLast.Enabled = False
            Else
                ' Existing SOR: navigation is switched off through EnableNavButtons(False), not
                ' button by button.
                .EnableNavButtons(False)   ' Note sure if this is allowable... anyway, disabling the nav buttons to stop this form's stock form navigation system operating.
                .rtbInvoiceComments.Enabled = True

                .btnRaiseSI.Enabled = True
                .rtbInvoiceComments.Text = CurrentRow.Public_Comments
                .lblCommentsTitle.Enabled = True
                .btnPrintSORAgreement.Enabled = True
                ' If MTA legacy software stuff is null or undefined, set it to a magnitude not confused with nulls.
                If CurrentRow.IsTradePriceNull Then
                    ' A null trade price is written back as 0 so FormatCurrency always gets a
                    ' number.
                    CurrentRow.TradePrice = 0
                End If

                .tbTradePrice.Text = FormatCurrency(CurrentRow.TradePrice, 2, TriState.True, TriState.False, TriState.True)

            End If
            .btnViewPurchaseInvoice.Enabled = False

            .lblDateOfPurchase.Text = "Date of acquisition"
            .GroupBox1.Text = "Supply Details"

            .tbRRP.Text = FormatCurrency(CurrentRow.Price, 2, TriState.True, TriState.False, TriState.True)
            .tbStaffName.Text = CurrentRow.StaffNameAcquiring

            .tbRegistration.Text = CurrentRow.Reg
            ' Set default values for core fields that really ought to have a value
            If CurrentRow.IsMileageNull() Then
                ' A null mileage becomes 0 in the row; mileage is shown without decimals, e.g.
                ' 25800 as 25,800.
                CurrentRow.Mileage = 0
            End If

            .tbMileage.Text = FormatNumber(CurrentRow.Mileage, 0, TriState.False, TriState.False, TriState.True)
            .tbFuel.Text = CurrentRow.FUEL
            .tbEngcc.Text = CurrentRow.CC
            .tbMake.Text = CurrentRow.Make
            .tbDrs.Text = CurrentRow.Doors
            .tbEngineNo.Text = CurrentRow.EngineNumber
            .tbGears.Text = CurrentRow.FORWARD_GEARS_COUNT
            .cboxColour.Text = CurrentRow.Colour
            .tbModel.Text = CurrentRow.Model
            .tbSeats.Text = CurrentRow.SEATS
            .tbChassisNo.Text = CurrentRow.ChassisNumber

            ' Defaulting the Date Of Registration to Today's Date atm... 
            ' The date time picker object should store the value from the db for DOR here. In the event it's null or has a value of 1st January, 1900
            ' it should have a value of date of delivery set... presumably...
            ' we've not got the rest of the fields for edit purposes. Leave the rest of the input phase, it's not an issue.. it seems to be um
            ' Presentation issue .... sigh
            ' Dates are horrid for setting up throw away values, and generally.

            If CurrentRow.IsDORNull Then
                ' A null DOR is replaced in the row by today's date, so the picker always gets a
                ' value.
                CurrentRow.DOR = Date.Today.Date

            End If
            .dtpkrDateReg.Value = CurrentRow.DOR.Date

            If CurrentRow.IsMOTExpiryDateNull() = True Then
                ' A null MOT expiry is set to today; the <= Today test below then clears HasMOT,
                ' so such records always load with MOT unticked.
                CurrentRow.MOTExpiryDate = Date.Today.Date
            End If

            .DateTimePickerMOT.Value = CurrentRow.MOTExpiryDate

            ' Expired or same-day MOT dates force HasMOT to 0 in the row, in line with the save
            ' rule in AddSorToStock that only a future date counts.
            If CurrentRow.MOTExpiryDate <= Today Then
                CurrentRow.HasMOT = 0
                .DateTimePickerMOT.Hide()
                .lblMOTExpiryDate.Hide()
            End If

            ' A null HasMOT becomes 0 and hides the MOT controls.
            If CurrentRow.IsHasMOTNull() Then
                CurrentRow.HasMOT = 0
                .DateTimePickerMOT.Hide()
                .lblMOTExpiryDate.Hide()
            End If

            ' Only HasMOT = 1 ticks the box and shows the picker; any other value hides it and
            ' resets the picker to today.
            If (CurrentRow.HasMOT = 1) Then
                .chboxMOT.CheckState = CheckState.Checked
                .DateTimePickerMOT.Enabled = True
                .DateTimePickerMOT.Show()
                .lblMOTExpiryDate.Show()
            Else
                .DateTimePickerMOT.Value = Date.Today.Date
                .chboxMOT.CheckState = CheckState.Unchecked
                .DateTimePickerMOT.Hide()
                .lblMOTExpiryDate.Hide()
            End If

            .rtbPrivateComments.Text = CurrentRow.Private_Comments

            .RichTextBoxFetched.Text = CurrentRow.ADDITIONAL_DETAILS

            '*********************************************************************************************************************************************************************************************
            '* This block puts the current row's Supplier details into the text labels in the window.
            '*********************************************************************
            .lblSupplierContact.Text = CurrentRow.Supplier_Name
            ' Supplier details go into labels, which AddSorToStock reads back when saving.
            .lblSupplierCompany.Text = CurrentRow.Supplier_CompanyName
            .lblSupplierAddress.Text = CurrentRow.SupplierAddress
            .lblSupplierTel.Text = CurrentRow.Supplier_Telephone
            .lblSupplierFax.Text = CurrentRow.Supplier_Fax
            .lblSupplierMobile.Text = CurrentRow.Supplier_Mobile
            .lblSupplierEmailAddress.Text = CurrentRow.Supplier_Email
            .lblSupplierURL.Text = CurrentRow.Supplier_URL

            '*********************************************************************
            '* Now check the DVLA/HPi lookup boxes.
            '*************************************


            ' the code in this file, in the AddAnother button in particular will need to be brought into line with the checkboxes approach
            ' as will the SOR code.
            ' But as an interim measure, just convert from textboxes to checkboxes withprogramme code hacks here.

            ' THIS way.
            If CurrentRow.MODELB Then
                .cbModelLookedUp.CheckState = CheckState.Checked
            Else
                .cbModelLookedUp.CheckState = CheckState.Unchecked
            End If

            ' When DORB is true, the registration date is shown as short-date text in
            ' tbRegDateCover with the LemonChiffon highlight, and the picker is hidden.
            ' AddSorToStock treats a visible cover as DORB = True, so the flag survives a save.
            If CurrentRow.DORB Then
                .cbFirstRegLookedUp.CheckState = CheckState.Checked
                .tbRegDateCover.Text = FormatDateTime(CurrentRow.DOR, DateFormat.ShortDate)
                .tbRegDateCover.Show()
                .tbRegDateCover.BackColor = System.Drawing.Color.LemonChiffon
                .dtpkrDateReg.Hide()

            Else
                .cbFirstRegLookedUp.CheckState = CheckState.Unchecked
                .tbRegDateCover.Hide()

                .tbRegDateCover.BackColor = System.Drawing.Color.White
                .dtpkrDateReg.Show()
            End If


            If CurrentRow.ENGINENUMBERB Then
                .cbEngineNoLookedUp.CheckState = CheckState.Checked
            Else
                .cbEngineNoLookedUp.CheckState = CheckState.Unchecked
            End If

            If CurrentRow.CHASSISNUMBERB Then
                .cbVINlookedup.CheckState = CheckState.Checked
            Else
                .cbVINlookedup.CheckState = CheckState.Unchecked
            End If

            ' COLOURB has no checkbox here; it shows as the LemonChiffon highlight on the colour
            ' box, which AddSorToStock also accepts as COLOURB.
            If CurrentRow.COLOURB Then
                .cboxColour.BackColor = System.Drawing.Color.LemonChiffon
            Else
                .cboxColour.BackColor = System.Drawing.SystemColors.Window
            End If

            ' CCB and SEATSB are restored as ticked checkboxes, whereas AddSorToStock reads them
            ' from the tbEngcc and tbSeats highlights.
            If CurrentRow.CCB Then
                .cbCCLookedUp.CheckState = CheckState.Checked
            Else
                .cbCCLookedUp.CheckState = CheckState.Unchecked
            End If

            If CurrentRow.SEATSB Then
                .cbSeatsLookedUp.CheckState = CheckState.Checked
            Else
                .cbSeatsLookedUp.CheckState = CheckState.Unchecked
            End If

            If CurrentRow.FUELB Then
                .cbFuelLookedUp.CheckState = CheckState.Checked
            Else
                .cbFuelLookedUp.CheckState = CheckState.Unchecked
            End If

            If CurrentRow.DOOR_COUNTB Then
                .cbDoorsLookedUp.CheckState = CheckState.Checked
            Else
                .cbDoorsLookedUp.CheckState = CheckState.Unchecked
            End If

            If CurrentRow.FORWARD_GEARS_COUNTB Then
                .cbForwardGearsCountLookedUp.CheckState = CheckState.Checked
            Else
                .cbForwardGearsCountLookedUp.CheckState = CheckState.Unchecked
            End If

            ' AddSorToStock always saves DESCB as False, so rows added that way load with this box
            ' unticked.
            If CurrentRow.DESCB Then
                .cbDESC.CheckState = CheckState.Checked
            Else
                .cbDESC.CheckState = CheckState.Unchecked
            End If

            If CurrentRow.MakeB Then
                .cbMakeLookedUp.CheckState = CheckState.Checked
            Else
                .cbMakeLookedUp.CheckState = CheckState.Unchecked
            End If

            ' Set last and in every case, so btnRaiseSI ends enabled with this caption even when
            ' the IsNewSOR branch disabled it.
            PIfm.btnRaiseSI.Text = "Raise Purchase Invoice."
            PIfm.btnRaiseSI.Enabled = True

        End With

    End Sub
    ''' <summary>
    ''' Deletes the SOR record for Reg after confirmation, writing the deletion straight to the
    ''' database. The prompt text comes from the grid's current row while the deletion goes by Reg,
    ''' so the caller needs to pass that row's registration.
    ''' </summary>
    Public Sub DeleteSor(ByVal Reg As String)
        Dim details As String

        ' An empty grid ends here with a notice, since the Details cell read below needs a current
        ' row.
        If dgSorStock.Rows.Count = 0 Then
            System.Windows.Forms.MessageBox.Show("There are no SOR vehicles in the list to remove.", "Empty list", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        Else
            details = dgSorStock.CurrentRow.Cells("Details").Value.ToString
        End If

        ' Answering No skips the delete but still falls through to the grid redraw and title
        ' update.
        If System.Windows.Forms.MessageBox.Show("The record " & details & ", registration " & Reg & " is about to be permanently deleted.  Are you sure?", "Take care when deleting vehicle records.", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

            Try
                ' An unknown Reg leaves CurrentRow as Nothing, so the Delete call throws and
                ' control passes to the Catch.
                Dim CurrentRow As MTAv3DataSet.SORVehiclesRow = Nothing
                ' Find the record in the data set identifeid by the registration field.
                CurrentRow = ds.SORVehicles.FindByReg(Reg)
                'Deletes the row
                CurrentRow.Delete()
                ' Delete marks a saved row as Deleted for Update to remove from the database; a
                ' row that was only added and never saved is detached instead, and this test
                ' separates that case out.
                If CurrentRow.RowState <> DataRowState.Deleted Then
                    CurrentRow.AcceptChanges()
                End If

                ' Ends any pending edit on SorSource before the adapter writes the row.
                m1.SorSource.EndEdit()

                ' Sends just this row's deletion through the table adapter.
                SorTableAdapter.Update(CurrentRow)

            Catch ex As Exception
                ' Failures are shown to the user and logged, and the grid is still redrawn
                ' afterwards.
                MessageBox.Show(ex.Message, "Error deleting SOR record.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                m1.AddLogOnLine(ex.Message & " fm1-2493 Version:" & My.Application.Info.Version.ToString, ex.ToString, m1.LogCode.CodeError, 0)
            End Try

        End If

        ' The grid is only redrawn while visible, so the count in the title can be out of date
        ' when it is hidden.
        If dgSorStock.Visible = True Then DrawSorGrid()


        ' The title shows the full four-part version and the SOR count taken from the grid's rows.
        Me.Text = "Motor Traders' Assistant, Version " & My.Application.Info.Version.Major.ToString & "." & My.Application.Info.Version.Minor.ToString & "." & My.Application.Info.Version.Build.ToString & "." & My.Application.Info.Version.Revision.ToString & ". Sale or Return Vehicles currently in stock : " & dgSorStock.Rows.Count.ToString

    End Sub


End Class
