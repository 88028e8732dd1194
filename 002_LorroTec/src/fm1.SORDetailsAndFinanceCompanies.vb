' Builds the display text and days-in-stock figures for sale-or-return (SOR) vehicles. It also
' turns one SOR vehicle into a purchase invoice with a matching cashbook entry before deleting the
' SOR record, and it adds, edits or deletes finance company records after an authorisation check.
' Every routine works on the shared dataset ds through its binding sources and table adapters.
' Each saved change is pushed to the database by calling the adapter's Update on the single
' affected row. RaisePIforSor must run in this order: create the invoice, then the cashbook entry,
' then delete the SOR row, because the later steps read from the SOR row before it is removed.
Imports LorroTec.MTAv3DataSet
Imports LorroTec.MTAv3DataSetTableAdapters
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports Newtonsoft
Imports CrystalDecisions.Shared

Partial Public Class fm1
    Inherits System.Windows.Forms.Form

#Region "Public variables"
#End Region

#Region "Subs"
    ''' <summary>
    ''' Rewrites the Details text and DaysInStock of SOR rows and copies the results into the
    ''' dgSorStock grid. The SorTable argument is only used for its row count; the rows themselves
    ''' are read from ds.SORVehicles. The first pass updates every non-deleted row in the dataset.
    ''' After that, a count of one refreshes grid row 0 from dataset row 0, while any other count
    ''' refreshes each grid row by looking up its registration.
    ''' </summary>
    Private Sub FillSorStockDetails(ByVal SorTable As SORVehiclesDataTable)
        ' These working strings are declared once and reused from row to row, so a part that a
        ' branch does not set keeps its value from the previous row.
        Dim MPlate As String = String.Empty
        Dim MColour As String = String.Empty
        Dim MMake As String = String.Empty
        Dim MModel As String = String.Empty
        Dim MDetails As String = String.Empty
        Dim MMileage As String = String.Empty
        Dim MSORDetails As String = String.Empty
        'Lookup to see if there are any records in the table
        If ds.SORVehicles.Count = 0 Then
            Exit Sub
        End If
        'Make sure details are filled in correctly
        Dim enumer As IEnumerator = ds.SORVehicles.GetEnumerator
        Dim row As SORVehiclesRow = Nothing
        While enumer.MoveNext
            row = enumer.Current
            If row Is Nothing Then Continue While
            ' Deleted rows are skipped because reading their fields would throw.
            If row.RowState = DataRowState.Deleted Then Continue While
            With row

                If .IsPlateNull Then
                    MPlate = String.Empty
                Else
                    MPlate = .Plate
                End If
                If .IsColourNull Then
                    MColour = String.Empty
                Else
                    ' Every part after the plate carries a leading space, so absent (null) parts
                    ' drop out of the joined text without leaving double spaces.
                    MColour = " " & .Colour
                End If

                If .IsMakeNull Then
                    MMake = String.Empty
                Else
                    MMake = " " & .Make
                End If

                If .IsModelNull Then
                    MModel = String.Empty
                Else
                    MModel = " " & .Model
                End If

                If .IsDetailsNull Then
                    MDetails = String.Empty
                Else
                    MDetails = " " & .Details
                End If

                If .IsMileageNull Then
                    MMileage = String.Empty
                Else
                    ' The unit word is lower-cased. For example, 45000 with unit "Miles" becomes "
                    ' (45,000 miles)": FormatNumber uses no decimals and groups the digits.
                    Select Case .Mileage
                        Case 0
                            MMileage = " (0 " & LCase(row.MilesOrKm) & ")"
                        Case 1
                            MMileage = " (1 " & LCase(row.MilesOrKm) & ")"
                        Case Is > 0
                            MMileage = " (" & FormatNumber(.Mileage, 0, False, False, True) & " " & LCase(row.MilesOrKm) & ")"
                    End Select
                End If

                ' A row whose Details is non-empty is rebuilt without the old details, so repeated
                ' runs do not keep appending text. Only when Details is empty is MDetails added,
                ' and in that case MDetails is also empty or a single space.
                If Not .Details = "" Then
                    MSORDetails = MPlate & MColour & MMake & MModel & MMileage
                Else
                    MSORDetails = MPlate & MColour & MMake & MModel & MDetails & MMileage
                End If

                ' The 255-character limit is met by dropping Model and Details and keeping plate,
                ' colour, make and mileage.
                If Len(MSORDetails) > 255 Then
                    MSORDetails = MPlate & MColour & MMake & MMileage
                End If
                ' For example, plate AB12CDE, colour Red, make Ford, model Focus and mileage 45000
                ' Miles give "AB12CDE Red Ford Focus (45,000 miles)".
                .Details = MSORDetails

                ' Whole days from the acquisition date to today: a vehicle acquired ten days ago
                ' gets 10.
                .DaysInStock = DateDiff(DateInterval.Day, .DateOfAcquisition.Date, Today.Date)
            End With
        End While


        If SorTable.Count = 0 Then
            Exit Sub
        End If

        ' With a single record, dataset row 0 is assumed to be the row shown in grid row 0.
        If SorTable.Count = 1 Then
            'Destailing only one record
            Dim firstRow As SORVehiclesRow = ds.SORVehicles.Rows(0)
            If firstRow Is Nothing Then
                Exit Sub
            End If
            If firstRow.RowState = DataRowState.Deleted Then
                Exit Sub
            End If


            With firstRow
                'Make sure details are filled in correctly
                If .IsPlateNull Then
                    MPlate = String.Empty
                Else
                    MPlate = .Plate
                End If
                If .IsColourNull Then
                    MColour = String.Empty
                Else
                    MColour = " " & .Colour
                End If

                If .IsMakeNull Then
                    MMake = String.Empty
                Else
                    MMake = " " & .Make
                End If

                If .IsModelNull Then
                    MModel = String.Empty
                Else
                    MModel = " " & .Model
                End If

                If .IsDetailsNull Then
                    MDetails = String.Empty
                Else
                    MDetails = " " & .Details
                End If

                If .IsMileageNull Then
                    MMileage = String.Empty
                Else
                    Select Case .Mileage
                        Case 0
                            MMileage = " (0 " & LCase(firstRow.MilesOrKm) & ")"
                        Case 1
                            MMileage = " (1 " & LCase(firstRow.MilesOrKm) & ")"
                        Case Is > 0
                            MMileage = " (" & FormatNumber(.Mileage, 0, False, False, True) & " " & LCase(firstRow.MilesOrKm) & ")"
                    End Select
                End If

                If Not .Details = "" Then
                    MSORDetails = MPlate & MColour & MMake & MModel & MMileage
                Else
                    MSORDetails = MPlate & MColour & MMake & MModel & MDetails & MMileage
                End If

                If Len(MSORDetails) > 255 Then
                    MSORDetails = MPlate & MColour & MMake & MMileage
                End If
                .Details = MSORDetails


                .DaysInStock = DateDiff(DateInterval.Day, .DateOfAcquisition.Date, Today.Date)
                dgSorStock.Rows(0).Cells("Details").Value = .Details
                ' The grid shows the supplier's company name when there is one, and the personal
                ' name otherwise.
                If .IsSupplier_CompanyNameNull Or .Supplier_CompanyName = String.Empty Then
                    firstRow.Supplier = .Supplier_Name
                Else
                    firstRow.Supplier = .Supplier_CompanyName
                End If

                ' A failure writing the DaysInStock cell is ignored, so the single-row refresh
                ' still completes.
                Try
                    dgSorStock.Rows(0).Cells("DaysInStock").Value = .DaysInStock.ToString
                Catch ex As Exception
                End Try

            End With
        Else 'Destailing all records
            Dim rowSor As SORVehiclesRow
            'Make sure details are filled in correctly
            For RowNumber As Integer = 0 To dgSorStock.Rows.Count - 1
                ' Column 0 of each grid row holds the registration, which is the key FindByReg
                ' searches on. Grid rows with no matching live dataset row are skipped.
                rowSor = ds.SORVehicles.FindByReg(dgSorStock.Rows(RowNumber).Cells(0).Value.ToString)
                If rowSor Is Nothing Then Continue For
                If rowSor.RowState = DataRowState.Deleted Then Continue For

                Try

                    'Make sure details are filled in correctly
                    If rowSor.IsPlateNull Then
                        MPlate = String.Empty
                    Else
                        MPlate = rowSor.Plate
                    End If
                    If rowSor.IsColourNull Then
                        MColour = String.Empty
                    Else
                        MColour = " " & rowSor.Colour
                    End If

                    If rowSor.IsMakeNull Then
                        MMake = String.Empty
                    Else
                        MMake = " " & rowSor.Make
                    End If

                    If rowSor.IsModelNull Then
                        MModel = String.Empty
                    Else
                        MModel = " " & rowSor.Model
                    End If

                    If rowSor.IsMileageNull Then
                        MMileage = String.Empty
                    Else
                        Select Case rowSor.Mileage
                            Case 0
                                MMileage = " (0 " & rowSor.MilesOrKm & ")"
                            Case 1
                                MMileage = " (1 " & rowSor.MilesOrKm & ")"
                            Case Is > 0
                                ' If reading the unit throws, for example because it is null in
                                ' the typed row, the text falls back to "miles".
                                Try
                                MMileage = " (" & FormatNumber(rowSor.Mileage, 0, False, False, True) & " " & rowSor.MilesOrKm & ")"
                                Catch ex As Exception
                                    MMileage = " (" & FormatNumber(rowSor.Mileage, 0, False, False, True) & " miles)"
                                End Try
                        End Select
                    End If

                    If Not rowSor.Details = "" Then
                        MSORDetails = MPlate & MColour & MMake & MModel & MMileage
                    Else
                        MSORDetails = MPlate & MColour & MMake & MModel & MDetails & MMileage
                    End If

                    If Len(MSORDetails) > 255 Then
                        MSORDetails = MPlate & MColour & MMake & MMileage
                    End If
                    ' Failures while writing the days or details cells are ignored silently, so
                    ' the row still gets its supplier cell.
                    Try
                        Dim MDaysInStock As Integer
                        MDaysInStock = DateDiff(DateInterval.Day, rowSor.DateOfAcquisition.Date, Today.Date)
                        rowSor.DaysInStock = MDaysInStock
                        dgSorStock.Rows(RowNumber).Cells("Details").Value = MSORDetails
                        dgSorStock.Rows(RowNumber).Cells("DaysInStock").Value = MDaysInStock
                    Catch ex As Exception
                    End Try

                    ' Supplier cell failures are logged but not shown to the user.
                    Try
                        If rowSor.Supplier_CompanyName Is Nothing Or rowSor.Supplier_CompanyName = String.Empty Then
                            dgSorStock.Rows(RowNumber).Cells("Supplier_Name").Value = rowSor.Supplier_Name
                        Else
                            dgSorStock.Rows(RowNumber).Cells("Supplier_Name").Value = rowSor.Supplier_CompanyName
                        End If
                    Catch ex As Exception
                        AddLogOnLine(ex.Message & " fm1-2755 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
                    End Try

                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Error editing SOR record.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    AddLogOnLine(ex.Message & " fm1-2728 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
                End Try
            Next

        End If
    End Sub

    ''' <summary>
    ''' Creates a purchase invoice from the SOR vehicle with the given registration, records a
    ''' cashbook purchase entry for it, then deletes the SOR row. Returns the new stock number, or 0
    ''' (Nothing as an Integer) when no SOR row has that registration.
    ''' </summary>
    Public Function RaisePIforSor(ByVal Reg As String) As Integer
        ' Dealer details come from the first Settings row, so that row must exist.
        Dim Settings As SettingsRow = ds.Settings.Rows(0)
        ' Closes the default fmPI instance before building a fresh form, whose registration-date
        ' box is coloured further down.
        fmPI.Close()
        Dim fmPurchaseInvoice As New fmPI

        Me.Cursor = Cursors.WaitCursor

        Dim row As SORVehiclesRow = ds.SORVehicles.FindByReg(Reg)
        If row Is Nothing Then
            Me.Cursor = Cursors.Default
            Me.Refresh()
            Return Nothing
        End If

        ' NewRow only creates a detached row; it joins the table only when AddPurchaseInvoiceRow
        ' is called below.
        Dim MPI As PurchaseInvoiceRow = ds.PurchaseInvoice.NewRow

        With MPI
            ' In the dealer header fields a null setting becomes an empty string, so the invoice
            ' row never holds nulls for them.
            If Settings.IsAddress1Null Then
                .Address1 = String.Empty
            Else
                .Address1 = Settings.Address1
            End If
            If Settings.IsAddress2Null Then
                .Address2 = String.Empty
            Else
                .Address2 = Settings.Address2
            End If
            If Settings.IsAddress3Null Then
                .Address3 = String.Empty
            Else
                .Address3 = Settings.Address3
            End If
            If Settings.IsAddress4Null Then
                .Address4 = String.Empty
            Else
                .Address4 = Settings.Address4
            End If
            If Settings.IsAddress5Null Then
                .Address5 = String.Empty
            Else
                .Address5 = Settings.Address5
            End If
            If Settings.IsTelephoneNull Then
                .Telephone = String.Empty
            Else
                .Telephone = Settings.Telephone
            End If

            If Settings.IsPostCodeNull Then
                .PostCode = String.Empty
            Else
                .PostCode = Settings.PostCode
            End If

            If Settings.IsURLNull Then
                .URL = String.Empty
            Else
                .URL = Settings.URL
            End If
            If Settings.IsEmailNull Then
                .Email = String.Empty
            Else
                .Email = Settings.Email
            End If
            If Settings.IsMobileNull Then
                .Mobile = String.Empty
            Else
                .Mobile = Settings.Mobile
            End If
            If Settings.IsDealer_VATNumberNull Then
                .Dealer_VATNumber = String.Empty
            Else
                .Dealer_VATNumber = Settings.Dealer_VATNumber
            End If
            If Settings.IsDealer_CompanyNumberNull Then
                .Dealer_CompanyNumber = String.Empty
            Else
                .Dealer_CompanyNumber = Settings.Dealer_CompanyNumber
            End If

            If row.IsColourNull Then
                .Colour = String.Empty
            Else
                .Colour = row.Colour
            End If

            If Settings.IsCompanyNameNull Then
                .CompanyName = String.Empty
            Else
                .CompanyName = Settings.CompanyName
            End If
            .DateOfPurchase = Today
            .Dealer_ID = Settings.Dealer_ID
            .Details = row.Details
            .DOR = row.DOR
            If row.IsEngineNumberNull Then
                .EngineNumber = String.Empty
            Else
                .EngineNumber = row.EngineNumber
            End If
            ' Copies the vehicle straight into stock as a non-VAT-qualifying purchase with a VAT
            ' rate of zero.
            .InStock = True
            .Make = row.Make
            If row.IsMileageNull Then
                .SetMileageNull()
            Else
                .Mileage = row.Mileage
            End If

            .Model = row.Model
            .Plate = row.Plate
            If row.IsPriceNull Then
                .Price = 0D
            Else
                .Price = row.Price
            End If

            If row.IsPrivate_CommentsNull Then
                .Private_Comments = String.Empty
            Else
                .Private_Comments = row.Private_Comments
            End If
            If row.IsPublic_CommentsNull Then
                .Public_Comments = String.Empty
            Else
                .Public_Comments = row.Public_Comments
            End If

            ' A value of 0 marks the invoice as not linked to a part-exchange.
            .PXForVehicleStockNumber = 0
            .Reg = row.Reg
            .SIV = row.SIV

            ' StaffNameAcquiring may throw when it is null, so an empty name is used instead.
            Try
                .StaffPurchaserName = row.StaffNameAcquiring
            Catch ex As Exception
                .StaffPurchaserName = String.Empty
            End Try

            ' The stock number is taken before the row is saved and becomes this function's return
            ' value.
            .StockNumber = GetNextStockNumber()

            If row.IsSupplier_CompanyNameNull Then
                .Supplier_CompanyName = String.Empty
            Else
                .Supplier_CompanyName = row.Supplier_CompanyName
            End If

            If row.IsSupplier_EmailNull Then
                .Supplier_Email = String.Empty
            Else
                .Supplier_Email = row.Supplier_Email
            End If

            If row.IsSupplier_FaxNull Then
                .Supplier_Fax = String.Empty
            Else
                .Supplier_Fax = row.Supplier_Fax
            End If

            ' Supplier_ID is copied only when its text is numeric. Otherwise the invoice keeps the
            ' column's default.
            If IsNumeric(row.Supplier_ID.ToString) And Not row.Supplier_ID.ToString = "" Then
                .Supplier_ID = row.Supplier_ID
            End If

            If row.IsSupplier_MobileNull Then
                .Supplier_Mobile = String.Empty
            Else
                .Supplier_Mobile = row.Supplier_Mobile
            End If

            If row.IsSupplier_NameNull Then
                .Supplier_Name = String.Empty
            Else
                .Supplier_Name = row.Supplier_Name
            End If

            If row.IsSupplier_TelephoneNull Then
                .Supplier_Telephone = String.Empty
            Else
                .Supplier_Telephone = row.Supplier_Telephone
            End If

            If row.IsSupplier_URLNull Then
                .Supplier_URL = String.Empty
            Else
                .Supplier_URL = row.Supplier_URL
            End If

            .SupplierAddress = row.SupplierAddress

            If row.IsTradePriceNull Then
                .TradePrice = 0
            Else
                .TradePrice = row.TradePrice
            End If

            .VATQualifying = False
            .VATRate = 0D
            ' The in-stock description starts out as a copy of the SOR details text.
            .InStockDetails = .Details

            If row.IsCCNull Then
                .CC = String.Empty
            Else
                .CC = row.CC
            End If

            If row.IsADDITIONAL_DETAILSNull Then
                .ADDITIONAL_DETAILS = String.Empty
            Else
                .ADDITIONAL_DETAILS = row.ADDITIONAL_DETAILS
            End If


            If row.IsChassisNumberNull Then
                .ChassisNumber = String.Empty
            Else
                .ChassisNumber = row.ChassisNumber
            End If


            If row.IsSEATSNull Then
                .SEATS = String.Empty
            Else
                .SEATS = row.SEATS
            End If

            If row.IsDESCNull Then
                .DESC = String.Empty
            Else
                .DESC = row.DESC
            End If

            If row.IsFUELNull Then
                .FUEL = String.Empty
            Else
                .FUEL = row.FUEL
            End If

            If row.IsFORWARD_GEARS_COUNTNull Then
                .FORWARD_GEARS_COUNT = String.Empty
            Else
                .FORWARD_GEARS_COUNT = row.FORWARD_GEARS_COUNT
            End If

            If row.IsDOOR_COUNTNull Then
                .DOOR_COUNT = String.Empty
            Else
                .DOOR_COUNT = row.DOOR_COUNT
            End If

            ' The flag columns ending in B default to False when null.
            If row.IsMODELBNull Then
                .MODELB = False
            Else
                .MODELB = row.MODELB
            End If

            If row.IsMakeBNull Then
                .MAKEB = False
            Else
                .MAKEB = row.MakeB
            End If


            If row.IsCHASSISNUMBERBNull Then
                .CHASSISNUMBERB = False
            Else
                .CHASSISNUMBERB = row.CHASSISNUMBERB
            End If

            If row.IsENGINENUMBERBNull Then
                .ENGINENUMBERB = False
            Else
                .ENGINENUMBERB = row.ENGINENUMBERB
            End If

            ' The registration-date box on the new invoice form is highlighted whenever DORB has a
            ' value, whether True or False, and is left white when it is null.
            If row.IsDORBNull Then
                .DORB = False
                fmPurchaseInvoice.tbRegDateCover.BackColor = Color.White
            Else
                .DORB = row.DORB
                fmPurchaseInvoice.tbRegDateCover.BackColor = Color.LemonChiffon
            End If

            If row.IsCOLOURBNull Then
                .COLOURB = False
            Else
                .COLOURB = row.COLOURB
            End If

            If row.IsCCBNull Then
                .CCB = False
            Else
                .CCB = row.CCB
            End If

            If row.IsSEATSBNull Then
                .SEATSB = False
            Else
                .SEATSB = row.SEATSB
            End If

            If row.IsFUELBNull Then
                .FUELB = False
            Else
                .FUELB = row.FUELB
            End If

            If row.IsDOOR_COUNTBNull Then
                .DOOR_COUNTB = False
            Else
                .DOOR_COUNTB = row.DOOR_COUNTB
            End If

            If row.IsFORWARD_GEARS_COUNTBNull Then
                .FORWARD_GEARS_COUNTB = False
            Else
                .FORWARD_GEARS_COUNTB = row.FORWARD_GEARS_COUNTB
            End If

            If row.IsPREVIOUS_KEEPERSNull Then
                .PREVIOUS_KEEPERS = String.Empty
            Else
                .PREVIOUS_KEEPERS = row.PREVIOUS_KEEPERS
            End If

            If row.IsAutomaticNull Then
                .Automatic = False
            Else
                .Automatic = row.Automatic
            End If

            If row.IsDRIVER_POSITIONNull Then
                .DRIVER_POSITION = String.Empty
            Else
                .DRIVER_POSITION = row.DRIVER_POSITION
            End If
        End With

        ' The return value is set before saving, so the stock number is still returned if the save
        ' below fails. In that case the error is only shown and logged.
        RaisePIforSor = MPI.StockNumber
        ds.PurchaseInvoice.AddPurchaseInvoiceRow(MPI)
        Try
            PISource.EndEdit()
            PITableAdapter.Update(MPI)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error creating Purchase Invoice record. Error fm1-2435")
            Me.Cursor = Cursors.Default
            AddLogOnLine(ex.Message & " fm1-3076 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
            Me.Refresh()
        End Try

        ' Switches the main view to in-stock and moves to the first invoice, after the new invoice
        ' has been saved.
        btnHeaderInStock.PerformClick()
        PISource.MoveFirst()
        Dim MSupplier As String
        ' The cashbook counterparty uses the same rule as the grid: company name if there is one,
        ' otherwise the supplier's name.
        If row.Supplier_CompanyName Is Nothing Or row.Supplier_CompanyName = String.Empty Then
            MSupplier = row.Supplier_Name
        Else
            MSupplier = row.Supplier_CompanyName
        End If
        'Add to CashBook
        Dim MCashBookRow As CBInvoicesRow = ds.CBInvoices.NewCBInvoicesRow
        ' The cashbook entry records the purchase at the vehicle's SIV: the invoice amount,
        ' balance, amount to and ex-VAT amount all equal SIV, with no VAT charged.
        With MCashBookRow
            .InvoiceAmount = row.SIV
            .Balance = row.SIV
            .Category = "Vehicle Purchases"
            ' For example, a Red Ford with registration AB12CDE gives "Purch. of Red Ford Reg.
            ' AB12CDE.".
            .Description = "Purch. of " & row.Colour & " " & row.Make & " Reg. " & row.Reg & "."
            .InvoiceDate = Today.Date
            .InvoiceToOrFrom = MSupplier
            If row.IsSupplier_IDNull Then
                .InvoiceToOrFromID = ""
            Else
                .InvoiceToOrFromID = row.Supplier_ID.ToString
            End If

            .Reference = "Purch. : stk no. " & MPI.StockNumber & " Reg: " & MPI.Reg
            .StockNumber = MPI.StockNumber
            .UserInvoice = False
            .AmountFrom = 0D
            .AmountTo = row.SIV
            .ShowOnInvoice = False
            .VATAmount = 0D
            .VehicleInvoiceNumber = 0
            .exVAT = row.SIV
            .VAT = False
            .VATRate = mysettings.DefaultVATRate
            .StockNumber = MPI.StockNumber
            ' The entry is added to ds.CBInvoices and saved. A row with errors is reported and not
            ' added.
            If Not .HasErrors Then
                ds.CBInvoices.Rows.Add(MCashBookRow)
                CBInvoicesTableAdapter.Update(MCashBookRow)
            Else
                MessageBox.Show("Error adding a Cashbook entry for the purchase of Sor vehicle, registration " & row.Reg & ".", "Cashbook item NOT created for this Sor purchase.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End With
        'get and delete row
        Try
            ' The SOR row is looked up again by registration rather than reusing row, and it is
            ' then deleted and saved.
            Dim SORToDeleteRow As SORVehiclesRow = ds.SORVehicles.FindByReg(Reg)
            If SORToDeleteRow Is Nothing Then
                Exit Try
            Else
                SORToDeleteRow.Delete()
                ' A row that was added and never saved is removed outright by Delete, so its state
                ' is not Deleted. AcceptChanges is called on it before the Update.
                If Not SORToDeleteRow.RowState = DataRowState.Deleted Then
                    SORToDeleteRow.AcceptChanges()
                End If
                SorSource.EndEdit()
                SorTableAdapter.Update(SORToDeleteRow)
            End If
        Catch ex As DBConcurrencyException
            AddLogOnLine(ex.Message & " Sort to delete on SOR error. Version: " & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try
        Me.Cursor = Cursors.Default
        Me.Refresh()
    End Function

#Region "Finance Companies"
    ''' <summary>
    ''' Opens the finance company dialog in new-record mode once the dealer's authorisation check
    ''' passes. If the check throws, the error is only logged and the dialog still opens.
    ''' </summary>
    Public Sub AddFinanceCompany()
        Dim fmFinanceCompanyNew As fmFinanceCompany
        Try
            If Not CheckAuthorisations(mysettings.Dealer_ID) = True Then
                Exit Sub
            End If
        Catch ex As Exception
            AddLogOnLine(ex.Message & " Error on CheckAuthorisations fm1-5350 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try
        ' Loads the settings row when mysettings has not yet been set.
        If mysettings Is Nothing Then mysettings = ds.Settings.Rows(0)
        fmFinanceCompanyNew = New fmFinanceCompany
        With fmFinanceCompanyNew
            .NewFinanceCompany = True
            .ShowDialog()
        End With
    End Sub

    ''' <summary>
    ''' Opens the dialog for the given finance number, then redraws the finance grid after the modal
    ''' dialog closes so that edits appear. Errors from the dialog or the redraw are ignored.
    ''' </summary>
    Public Sub EditFinanceCompany(ByVal FinanceNumber As Integer)
        Try
            If Not CheckAuthorisations(mysettings.Dealer_ID) = True Then
                Exit Sub
            End If
        Catch ex As Exception
            AddLogOnLine(ex.Message & " Error on CheckAuthorisations fm1-5376 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try
        Try
            Dim fmFinanceCompanyEdit As New fmFinanceCompany
            fmFinanceCompanyEdit.FinanceNumber = FinanceNumber
            fmFinanceCompanyEdit.ShowDialog()
            DrawFinanceGrid()
            Exit Sub
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Deletes one finance company record permanently after an authorisation check and a Yes/No
    ''' confirmation, then saves the deletion. An unknown finance number does nothing.
    ''' </summary>
    Public Sub DeleteFinanceCompany(ByVal FinanceNumber As Integer)
        Try
            If Not CheckAuthorisations(mysettings.Dealer_ID) = True Then
                Exit Sub
            End If
        Catch ex As Exception
            AddLogOnLine(ex.Message & " Error on CheckAuthorisations fm1-5395 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim FinanceRowToDelete As FinanceCompaniesRow
            Dim MNameToDelete As String = String.Empty
            FinanceRowToDelete = ds.FinanceCompanies.FindByFinanceNumber(FinanceNumber)
            If FinanceRowToDelete Is Nothing Then
                Exit Try
            Else
                'delete a FinanceCompany
                If Not FinanceRowToDelete.Name = String.Empty Then
                    MNameToDelete = FinanceRowToDelete.Name
                Else
                    MNameToDelete = FinanceRowToDelete.CompanyName
                End If
                If MessageBox.Show("Are you sure that you want to PERMANENTLY delete the contact record for " & MNameToDelete & "?", "Confirmation of permanent deletion required.", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
                    Exit Sub
                Else
                    FinanceRowToDelete.Delete()
                    ' The same rule as for SOR rows: a row that was never saved is removed by
                    ' Delete, and AcceptChanges is called on it before the adapter Update.
                    If Not FinanceRowToDelete.RowState = DataRowState.Deleted Then
                        FinanceRowToDelete.AcceptChanges()
                    End If
                    FinanceSource.EndEdit()
                    FinanceTableAdapter.Update(FinanceRowToDelete)
                End If
            End If
        Catch ex As DBConcurrencyException
            AddLogOnLine(ex.Message & " Delete Finance contact error. Version: " & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try
    End Sub
#End Region

#End Region

End Class
