Option Strict Off
Option Explicit On

'''<summary>
'''The typed DataSet of the data file LorroTec.mdb (UserPasswords is kept on the SQL Server). Each
'''table's columns are listed in its constructor in the order of the file; see TypedTable.
'''</summary>
Partial Public Class MTAv3DataSet
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "MTAv3DataSet"
        Me.Tables.Add(New PurchaseInvoiceDataTable())
        Me.Tables.Add(New SalesInvoiceDataTable())
        Me.Tables.Add(New SORVehiclesDataTable())
        Me.Tables.Add(New SettingsDataTable())
        Me.Tables.Add(New CBInvoicesDataTable())
        Me.Tables.Add(New CashBookCategoriesDataTable())
        Me.Tables.Add(New CashBookPaymentsDataTable())
        Me.Tables.Add(New CashBookPayments1DataTable())
        Me.Tables.Add(New ContactsDataTable())
        Me.Tables.Add(New FinanceCompaniesDataTable())
        Me.Tables.Add(New NIDealerDataTable())
        Me.Tables.Add(New UserPasswordsDataTable())
        Me.Tables.Add(New WarrantyDataTable())
    End Sub

    Public ReadOnly Property PurchaseInvoice() As PurchaseInvoiceDataTable
        Get
            Return CType(Me.Tables("PurchaseInvoice"), PurchaseInvoiceDataTable)
        End Get
    End Property

    Public ReadOnly Property SalesInvoice() As SalesInvoiceDataTable
        Get
            Return CType(Me.Tables("SalesInvoice"), SalesInvoiceDataTable)
        End Get
    End Property

    Public ReadOnly Property SORVehicles() As SORVehiclesDataTable
        Get
            Return CType(Me.Tables("SORVehicles"), SORVehiclesDataTable)
        End Get
    End Property

    Public ReadOnly Property Settings() As SettingsDataTable
        Get
            Return CType(Me.Tables("Settings"), SettingsDataTable)
        End Get
    End Property

    Public ReadOnly Property CBInvoices() As CBInvoicesDataTable
        Get
            Return CType(Me.Tables("CBInvoices"), CBInvoicesDataTable)
        End Get
    End Property

    Public ReadOnly Property CashBookCategories() As CashBookCategoriesDataTable
        Get
            Return CType(Me.Tables("CashBookCategories"), CashBookCategoriesDataTable)
        End Get
    End Property

    Public ReadOnly Property CashBookPayments() As CashBookPaymentsDataTable
        Get
            Return CType(Me.Tables("CashBookPayments"), CashBookPaymentsDataTable)
        End Get
    End Property

    Public ReadOnly Property CashBookPayments1() As CashBookPayments1DataTable
        Get
            Return CType(Me.Tables("CashBookPayments1"), CashBookPayments1DataTable)
        End Get
    End Property

    Public ReadOnly Property Contacts() As ContactsDataTable
        Get
            Return CType(Me.Tables("Contacts"), ContactsDataTable)
        End Get
    End Property

    Public ReadOnly Property FinanceCompanies() As FinanceCompaniesDataTable
        Get
            Return CType(Me.Tables("FinanceCompanies"), FinanceCompaniesDataTable)
        End Get
    End Property

    Public ReadOnly Property NIDealer() As NIDealerDataTable
        Get
            Return CType(Me.Tables("NIDealer"), NIDealerDataTable)
        End Get
    End Property

    Public ReadOnly Property UserPasswords() As UserPasswordsDataTable
        Get
            Return CType(Me.Tables("UserPasswords"), UserPasswordsDataTable)
        End Get
    End Property

    Public ReadOnly Property Warranty() As WarrantyDataTable
        Get
            Return CType(Me.Tables("Warranty"), WarrantyDataTable)
        End Get
    End Property

    '''<summary>
    '''The stock bought: one row per vehicle, keyed by its stock number.
    '''</summary>
    Partial Public Class PurchaseInvoiceDataTable
        Inherits TypedTable(Of PurchaseInvoiceRow)

        Public Sub New()
            MyBase.New("PurchaseInvoice",
                "StockNumber Int32 key, InStock Boolean, SIV Decimal, Make String, Model String, Details String, " &
                "Reg String, Supplier_ID Int32, DateOfPurchase DateTime, StaffPurchaserName String, " &
                "PXForVehicleStockNumber Int32, Dealer_ID Int32, CompanyName String, PostCode String, " &
                "Telephone String, Fax String, URL String, Email String, Mobile String, Dealer_VATNumber String, " &
                "Dealer_CompanyNumber String, Supplier_Name String, Supplier_CompanyName String, " &
                "Supplier_Telephone String, Supplier_Fax String, Supplier_Mobile String, Supplier_Email String, " &
                "Address1 String, Address2 String, Address3 String, Address4 String, Address5 String, " &
                "Supplier_URL String, Plate String, ChassisNumber String, EngineNumber String, " &
                "TradePrice Decimal, Price Decimal, VATQualifying Boolean, VATRate Decimal, " &
                "Public_Comments String memo, DOR DateTime, Colour String, Mileage Int32, " &
                "Private_Comments String memo, CC String, SEATS String, DESC String, FUEL String, " &
                "FORWARD_GEARS_COUNT String, DOOR_COUNT String, ADDITIONAL_DETAILS String memo, MODELB Boolean, " &
                "MAKEB Boolean, CHASSISNUMBERB Boolean, ENGINENUMBERB Boolean, DORB Boolean, COLOURB Boolean, " &
                "CCB Boolean, SEATSB Boolean, FUELB Boolean, DOOR_COUNTB Boolean, FORWARD_GEARS_COUNTB Boolean, " &
                "DESCB Boolean, PREVIOUS_KEEPERS String, Automatic Boolean, DRIVER_POSITION String, " &
                "PurchaseInvoiceBottomLineOne String, PurchaseInvoiceBottomLineTwo String, " &
                "SupplierAddress String, MOTExpiryDate DateTime, HasMOT Double, MilesOrKm String, " &
                "OverAllowance Double, TradeMargin Decimal, RetailMargin Decimal, SupplierVATReg String, " &
                "ecm Boolean, Supplier_Address1 String, Supplier_Address2 String, Supplier_Address3 String, " &
                "Supplier_Address4 String, Supplier_Address5 String, Supplier_PostCode String, Imported Boolean, " &
                "Costs Decimal, GBtoNI Int32, DisposalMethod String, InStockDetails String, DaysInStock Int32, " &
                "DateSold DateTime local")
        End Sub

        Public Function FindByStockNumber(ByVal StockNumber As Integer) As PurchaseInvoiceRow
            Return CType(Me.Rows.Find(New Object() {StockNumber}), PurchaseInvoiceRow)
        End Function

        Public Function NewPurchaseInvoiceRow() As PurchaseInvoiceRow
            Return CType(Me.NewRow(), PurchaseInvoiceRow)
        End Function

        Public Sub AddPurchaseInvoiceRow(ByVal row As PurchaseInvoiceRow)
            Me.Rows.Add(row)
        End Sub
    End Class

    Partial Public Class PurchaseInvoiceRow
        Inherits TypedRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property StockNumber() As Integer
            Get
                Return Me.GetValue(Of Integer)("StockNumber")
            End Get
            Set
                Me("StockNumber") = value
            End Set
        End Property

        Public Property InStock() As Boolean
            Get
                Return Me.GetValue(Of Boolean)("InStock")
            End Get
            Set
                Me("InStock") = value
            End Set
        End Property

        Public Property SIV() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("SIV")
            End Get
            Set
                Me("SIV") = value
            End Set
        End Property

        Public Property Make() As String
            Get
                Return Me.GetValue(Of String)("Make")
            End Get
            Set
                Me("Make") = value
            End Set
        End Property

        Public Property Model() As String
            Get
                Return Me.GetValue(Of String)("Model")
            End Get
            Set
                Me("Model") = value
            End Set
        End Property

        Public Property Details() As String
            Get
                Return Me.GetValue(Of String)("Details")
            End Get
            Set
                Me("Details") = value
            End Set
        End Property

        Public Property Reg() As String
            Get
                Return Me.GetValue(Of String)("Reg")
            End Get
            Set
                Me("Reg") = value
            End Set
        End Property

        Public Property Supplier_ID() As Integer
            Get
                Return Me.GetValue(Of Integer)("Supplier_ID")
            End Get
            Set
                Me("Supplier_ID") = value
            End Set
        End Property

        Public Property DateOfPurchase() As Date
            Get
                Return Me.GetValue(Of Date)("DateOfPurchase")
            End Get
            Set
                Me("DateOfPurchase") = value
            End Set
        End Property

        Public Property StaffPurchaserName() As String
            Get
                Return Me.GetValue(Of String)("StaffPurchaserName")
            End Get
            Set
                Me("StaffPurchaserName") = value
            End Set
        End Property

        Public Property PXForVehicleStockNumber() As Integer
            Get
                Return Me.GetValue(Of Integer)("PXForVehicleStockNumber")
            End Get
            Set
                Me("PXForVehicleStockNumber") = value
            End Set
        End Property

        Public Property Dealer_ID() As Integer
            Get
                Return Me.GetValue(Of Integer)("Dealer_ID")
            End Get
            Set
                Me("Dealer_ID") = value
            End Set
        End Property

        Public Property CompanyName() As String
            Get
                Return Me.GetValue(Of String)("CompanyName")
            End Get
            Set
                Me("CompanyName") = value
            End Set
        End Property

        Public Property PostCode() As String
            Get
                Return Me.GetValue(Of String)("PostCode")
            End Get
            Set
                Me("PostCode") = value
            End Set
        End Property

        Public Property Telephone() As String
            Get
                Return Me.GetValue(Of String)("Telephone")
            End Get
            Set
                Me("Telephone") = value
            End Set
        End Property

        Public Property URL() As String
            Get
                Return Me.GetValue(Of String)("URL")
            End Get
            Set
                Me("URL") = value
            End Set
        End Property

        Public Property Email() As String
            Get
                Return Me.GetValue(Of String)("Email")
            End Get
            Set
                Me("Email") = value
            End Set
        End Property

        Public Property Mobile() As String
            Get
                Return Me.GetValue(Of String)("Mobile")
            End Get
            Set
                Me("Mobile") = value
            End Set
        End Property

        Public Property Dealer_VATNumber() As String
            Get
                Return Me.GetValue(Of String)("Dealer_VATNumber")
            End Get
            Set
                Me("Dealer_VATNumber") = value
            End Set
        End Property

        Public Property Dealer_CompanyNumber() As String
            Get
                Return Me.GetValue(Of String)("Dealer_CompanyNumber")
            End Get
            Set
                Me("Dealer_CompanyNumber") = value
            End Set
        End Property

        Public Property Supplier_Name() As String
            Get
                Return Me.GetValue(Of String)("Supplier_Name")
            End Get
            Set
                Me("Supplier_Name") = value
            End Set
        End Property

        Public Property Supplier_CompanyName() As String
            Get
                Return Me.GetValue(Of String)("Supplier_CompanyName")
            End Get
            Set
                Me("Supplier_CompanyName") = value
            End Set
        End Property

        Public Property Supplier_Telephone() As String
            Get
                Return Me.GetValue(Of String)("Supplier_Telephone")
            End Get
            Set
                Me("Supplier_Telephone") = value
            End Set
        End Property

        Public Property Supplier_Fax() As String
            Get
                Return Me.GetValue(Of String)("Supplier_Fax")
            End Get
            Set
                Me("Supplier_Fax") = value
            End Set
        End Property

        Public Property Supplier_Mobile() As String
            Get
                Return Me.GetValue(Of String)("Supplier_Mobile")
            End Get
            Set
                Me("Supplier_Mobile") = value
            End Set
        End Property

        Public Property Supplier_Email() As String
            Get
                Return Me.GetValue(Of String)("Supplier_Email")
            End Get
            Set
                Me("Supplier_Email") = value
            End Set
        End Property

        Public Property Address1() As String
            Get
                Return Me.GetValue(Of String)("Address1")
            End Get
            Set
                Me("Address1") = value
            End Set
        End Property

        Public Property Address2() As String
            Get
                Return Me.GetValue(Of String)("Address2")
            End Get
            Set
                Me("Address2") = value
            End Set
        End Property

        Public Property Address3() As String
            Get
                Return Me.GetValue(Of String)("Address3")
            End Get
            Set
                Me("Address3") = value
            End Set
        End Property

        Public Property Address4() As String
            Get
                Return Me.GetValue(Of String)("Address4")
            End Get
            Set
                Me("Address4") = value
            End Set
        End Property

        Public Property Address5() As String
            Get
                Return Me.GetValue(Of String)("Address5")
            End Get
            Set
                Me("Address5") = value
            End Set
        End Property

        Public Property Supplier_URL() As String
            Get
                Return Me.GetValue(Of String)("Supplier_URL")
            End Get
            Set
                Me("Supplier_URL") = value
            End Set
        End Property

        Public Property Plate() As String
            Get
                Return Me.GetValue(Of String)("Plate")
            End Get
            Set
                Me("Plate") = value
            End Set
        End Property

        Public Property ChassisNumber() As String
            Get
                Return Me.GetValue(Of String)("ChassisNumber")
            End Get
            Set
                Me("ChassisNumber") = value
            End Set
        End Property

        Public Property EngineNumber() As String
            Get
                Return Me.GetValue(Of String)("EngineNumber")
            End Get
            Set
                Me("EngineNumber") = value
            End Set
        End Property

        Public Property TradePrice() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("TradePrice")
            End Get
            Set
                Me("TradePrice") = value
            End Set
        End Property

        Public Property Price() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Price")
            End Get
            Set
                Me("Price") = value
            End Set
        End Property

        Public Property VATQualifying() As Boolean
            Get
                Return Me.GetValue(Of Boolean)("VATQualifying")
            End Get
            Set
                Me("VATQualifying") = value
            End Set
        End Property

        Public Property VATRate() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("VATRate")
            End Get
            Set
                Me("VATRate") = value
            End Set
        End Property

        Public Property Public_Comments() As String
            Get
                Return Me.GetValue(Of String)("Public_Comments")
            End Get
            Set
                Me("Public_Comments") = value
            End Set
        End Property

        Public Property DOR() As Date
            Get
                Return Me.GetValue(Of Date)("DOR")
            End Get
            Set
                Me("DOR") = value
            End Set
        End Property

        Public Property Colour() As String
            Get
                Return Me.GetValue(Of String)("Colour")
            End Get
            Set
                Me("Colour") = value
            End Set
        End Property

        Public Property Mileage() As Integer
            Get
                Return Me.GetValue(Of Integer)("Mileage")
            End Get
            Set
                Me("Mileage") = value
            End Set
        End Property

        Public Property Private_Comments() As String
            Get
                Return Me.GetValue(Of String)("Private_Comments")
            End Get
            Set
                Me("Private_Comments") = value
            End Set
        End Property

        Public Property CC() As String
            Get
                Return Me.GetValue(Of String)("CC")
            End Get
            Set
                Me("CC") = value
            End Set
        End Property

        Public Property SEATS() As String
            Get
                Return Me.GetValue(Of String)("SEATS")
            End Get
            Set
                Me("SEATS") = value
            End Set
        End Property

        Public Property DESC() As String
            Get
                Return Me.GetValue(Of String)("DESC")
            End Get
            Set
                Me("DESC") = value
            End Set
        End Property

        Public Property FUEL() As String
            Get
                Return Me.GetValue(Of String)("FUEL")
            End Get
            Set
                Me("FUEL") = value
            End Set
        End Property

        Public Property FORWARD_GEARS_COUNT() As String
            Get
                Return Me.GetValue(Of String)("FORWARD_GEARS_COUNT")
            End Get
            Set
                Me("FORWARD_GEARS_COUNT") = value
            End Set
        End Property

        Public Property DOOR_COUNT() As String
            Get
                Return Me.GetValue(Of String)("DOOR_COUNT")
            End Get
            Set
                Me("DOOR_COUNT") = value
            End Set
        End Property

        Public Property ADDITIONAL_DETAILS() As String
            Get
                Return Me.GetValue(Of String)("ADDITIONAL_DETAILS")
            End Get
            Set
                Me("ADDITIONAL_DETAILS") = value
            End Set
        End Property

        Public Property MODELB() As Boolean
            Get
                Return Me.GetValue(Of Boolean)("MODELB")
            End Get
            Set
                Me("MODELB") = value
            End Set
        End Property

        Public Property MAKEB() As Boolean
            Get
                Return Me.GetValue(Of Boolean)("MAKEB")
            End Get
            Set
                Me("MAKEB") = value
            End Set
        End Property

        Public Property CHASSISNUMBERB() As Boolean
            Get
                Return Me.GetValue(Of Boolean)("CHASSISNUMBERB")
            End Get
            Set
                Me("CHASSISNUMBERB") = value
            End Set
        End Property

        Public Property ENGINENUMBERB() As Boolean
            Get
                Return Me.GetValue(Of Boolean)("ENGINENUMBERB")
            End Get
            Set
                Me("ENGINENUMBERB") = value
            End Set
        End Property

        Public Property DORB() As Boolean
            Get
                Return Me.GetValue(Of Boolean)("DORB")
            End Get
            Set
                Me("DORB") = value
            End Set
        End Property

        Public Property COLOURB() As Boolean
            Get
                Return Me.GetValue(Of Boolean)("COLOURB")
            End Get
            Set
                Me("COLOURB") = value
            End Set
        End Property

        Public Property CCB() As Boolean
            Get
                Return Me.GetValue(Of Boolean)("CCB")
            End Get
            Set
                Me("CCB") = value
            End Set
        End Property

        Public Property SEATSB() As Boolean
            Get
                Return Me.GetValue(Of Boolean)("SEATSB")
            End Get
            Set
                Me("SEATSB") = value
            End Set
        End Property

        Public Property FUELB() As Boolean
            Get
                Return Me.GetValue(Of Boolean)("FUELB")
            End Get
            Set
                Me("FUELB") = value
            End Set
        End Property

        Public Property DOOR_COUNTB() As Boolean
            Get
                Return Me.GetValue(Of Boolean)("DOOR_COUNTB")
            End Get
            Set
                Me("DOOR_COUNTB") = value
            End Set
        End Property

        Public Property FORWARD_GEARS_COUNTB() As Boolean
            Get
                Return Me.GetValue(Of Boolean)("FORWARD_GEARS_COUNTB")
            End Get
            Set
                Me("FORWARD_GEARS_COUNTB") = value
            End Set
        End Property

        Public Property DESCB() As Boolean
            Get
                Return Me.GetValue(Of Boolean)("DESCB")
            End Get
            Set
                Me("DESCB") = value
            End Set
        End Property

        Public Property PREVIOUS_KEEPERS() As String
            Get
                Return Me.GetValue(Of String)("PREVIOUS_KEEPERS")
            End Get
            Set
                Me("PREVIOUS_KEEPERS") = value
            End Set
        End Property

        Public Property Automatic() As Boolean
            Get
                Return Me.GetValue(Of Boolean)("Automatic")
            End Get
            Set
                Me("Automatic") = value
            End Set
        End Property

        Public Property DRIVER_POSITION() As String
            Get
                Return Me.GetValue(Of String)("DRIVER_POSITION")
            End Get
            Set
                Me("DRIVER_POSITION") = value
            End Set
        End Property

        Public Property PurchaseInvoiceBottomLineOne() As String
            Get
                Return Me.GetValue(Of String)("PurchaseInvoiceBottomLineOne")
            End Get
            Set
                Me("PurchaseInvoiceBottomLineOne") = value
            End Set
        End Property

        Public Property PurchaseInvoiceBottomLineTwo() As String
            Get
                Return Me.GetValue(Of String)("PurchaseInvoiceBottomLineTwo")
            End Get
            Set
                Me("PurchaseInvoiceBottomLineTwo") = value
            End Set
        End Property

        Public Property SupplierAddress() As String
            Get
                Return Me.GetValue(Of String)("SupplierAddress")
            End Get
            Set
                Me("SupplierAddress") = value
            End Set
        End Property

        Public Property MOTExpiryDate() As Date
            Get
                Return Me.GetValue(Of Date)("MOTExpiryDate")
            End Get
            Set
                Me("MOTExpiryDate") = value
            End Set
        End Property

        Public Property HasMOT() As Double
            Get
                Return Me.GetValue(Of Double)("HasMOT")
            End Get
            Set
                Me("HasMOT") = value
            End Set
        End Property

        Public Property MilesOrKm() As String
            Get
                Return Me.GetValue(Of String)("MilesOrKm")
            End Get
            Set
                Me("MilesOrKm") = value
            End Set
        End Property

        Public Property OverAllowance() As Double
            Get
                Return Me.GetValue(Of Double)("OverAllowance")
            End Get
            Set
                Me("OverAllowance") = value
            End Set
        End Property

        Public Property TradeMargin() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("TradeMargin")
            End Get
            Set
                Me("TradeMargin") = value
            End Set
        End Property

        Public Property RetailMargin() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("RetailMargin")
            End Get
            Set
                Me("RetailMargin") = value
            End Set
        End Property

        Public Property SupplierVATReg() As String
            Get
                Return Me.GetValue(Of String)("SupplierVATReg")
            End Get
            Set
                Me("SupplierVATReg") = value
            End Set
        End Property

        Public Property ecm() As Boolean
            Get
                Return Me.GetValue(Of Boolean)("ecm")
            End Get
            Set
                Me("ecm") = value
            End Set
        End Property

        Public Property Imported() As Boolean
            Get
                Return Me.GetValue(Of Boolean)("Imported")
            End Get
            Set
                Me("Imported") = value
            End Set
        End Property

        Public Property Costs() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Costs")
            End Get
            Set
                Me("Costs") = value
            End Set
        End Property

        Public Property GBtoNI() As Integer
            Get
                Return Me.GetValue(Of Integer)("GBtoNI")
            End Get
            Set
                Me("GBtoNI") = value
            End Set
        End Property

        Public Property DisposalMethod() As String
            Get
                Return Me.GetValue(Of String)("DisposalMethod")
            End Get
            Set
                Me("DisposalMethod") = value
            End Set
        End Property

        Public Property InStockDetails() As String
            Get
                Return Me.GetValue(Of String)("InStockDetails")
            End Get
            Set
                Me("InStockDetails") = value
            End Set
        End Property

        Public Property DaysInStock() As Integer
            Get
                Return Me.GetValue(Of Integer)("DaysInStock")
            End Get
            Set
                Me("DaysInStock") = value
            End Set
        End Property

        Public Function IsSIVNull() As Boolean
            Return Me.IsNull("SIV")
        End Function

        Public Function IsMakeNull() As Boolean
            Return Me.IsNull("Make")
        End Function

        Public Function IsModelNull() As Boolean
            Return Me.IsNull("Model")
        End Function

        Public Function IsDetailsNull() As Boolean
            Return Me.IsNull("Details")
        End Function

        Public Function IsRegNull() As Boolean
            Return Me.IsNull("Reg")
        End Function

        Public Function IsDateOfPurchaseNull() As Boolean
            Return Me.IsNull("DateOfPurchase")
        End Function

        Public Function IsStaffPurchaserNameNull() As Boolean
            Return Me.IsNull("StaffPurchaserName")
        End Function

        Public Function IsPXForVehicleStockNumberNull() As Boolean
            Return Me.IsNull("PXForVehicleStockNumber")
        End Function

        Public Function IsSupplier_NameNull() As Boolean
            Return Me.IsNull("Supplier_Name")
        End Function

        Public Function IsSupplier_CompanyNameNull() As Boolean
            Return Me.IsNull("Supplier_CompanyName")
        End Function

        Public Function IsSupplier_TelephoneNull() As Boolean
            Return Me.IsNull("Supplier_Telephone")
        End Function

        Public Function IsSupplier_FaxNull() As Boolean
            Return Me.IsNull("Supplier_Fax")
        End Function

        Public Function IsSupplier_MobileNull() As Boolean
            Return Me.IsNull("Supplier_Mobile")
        End Function

        Public Function IsSupplier_EmailNull() As Boolean
            Return Me.IsNull("Supplier_Email")
        End Function

        Public Function IsSupplier_URLNull() As Boolean
            Return Me.IsNull("Supplier_URL")
        End Function

        Public Function IsPlateNull() As Boolean
            Return Me.IsNull("Plate")
        End Function

        Public Function IsChassisNumberNull() As Boolean
            Return Me.IsNull("ChassisNumber")
        End Function

        Public Function IsEngineNumberNull() As Boolean
            Return Me.IsNull("EngineNumber")
        End Function

        Public Function IsTradePriceNull() As Boolean
            Return Me.IsNull("TradePrice")
        End Function

        Public Function IsPriceNull() As Boolean
            Return Me.IsNull("Price")
        End Function

        Public Function IsVATQualifyingNull() As Boolean
            Return Me.IsNull("VATQualifying")
        End Function

        Public Function IsVATRateNull() As Boolean
            Return Me.IsNull("VATRate")
        End Function

        Public Function IsPublic_CommentsNull() As Boolean
            Return Me.IsNull("Public_Comments")
        End Function

        Public Function IsDORNull() As Boolean
            Return Me.IsNull("DOR")
        End Function

        Public Function IsColourNull() As Boolean
            Return Me.IsNull("Colour")
        End Function

        Public Function IsMileageNull() As Boolean
            Return Me.IsNull("Mileage")
        End Function

        Public Sub SetMileageNull()
            Me("Mileage") = Global.System.Convert.DBNull
        End Sub

        Public Function IsPrivate_CommentsNull() As Boolean
            Return Me.IsNull("Private_Comments")
        End Function

        Public Function IsCCNull() As Boolean
            Return Me.IsNull("CC")
        End Function

        Public Function IsSEATSNull() As Boolean
            Return Me.IsNull("SEATS")
        End Function

        Public Function IsFUELNull() As Boolean
            Return Me.IsNull("FUEL")
        End Function

        Public Function IsFORWARD_GEARS_COUNTNull() As Boolean
            Return Me.IsNull("FORWARD_GEARS_COUNT")
        End Function

        Public Function IsDOOR_COUNTNull() As Boolean
            Return Me.IsNull("DOOR_COUNT")
        End Function

        Public Function IsADDITIONAL_DETAILSNull() As Boolean
            Return Me.IsNull("ADDITIONAL_DETAILS")
        End Function

        Public Function IsMODELBNull() As Boolean
            Return Me.IsNull("MODELB")
        End Function

        Public Function IsMAKEBNull() As Boolean
            Return Me.IsNull("MAKEB")
        End Function

        Public Function IsCHASSISNUMBERBNull() As Boolean
            Return Me.IsNull("CHASSISNUMBERB")
        End Function

        Public Function IsENGINENUMBERBNull() As Boolean
            Return Me.IsNull("ENGINENUMBERB")
        End Function

        Public Function IsDORBNull() As Boolean
            Return Me.IsNull("DORB")
        End Function

        Public Function IsCOLOURBNull() As Boolean
            Return Me.IsNull("COLOURB")
        End Function

        Public Function IsCCBNull() As Boolean
            Return Me.IsNull("CCB")
        End Function

        Public Function IsSupplierAddressNull() As Boolean
            Return Me.IsNull("SupplierAddress")
        End Function

        Public Function IsMOTExpiryDateNull() As Boolean
            Return Me.IsNull("MOTExpiryDate")
        End Function

        Public Sub SetMOTExpiryDateNull()
            Me("MOTExpiryDate") = Global.System.Convert.DBNull
        End Sub

        Public Function IsMilesOrKmNull() As Boolean
            Return Me.IsNull("MilesOrKm")
        End Function

        Public Function IsOverAllowanceNull() As Boolean
            Return Me.IsNull("OverAllowance")
        End Function

        Public Function IsTradeMarginNull() As Boolean
            Return Me.IsNull("TradeMargin")
        End Function

        Public Function IsRetailMarginNull() As Boolean
            Return Me.IsNull("RetailMargin")
        End Function

        Public Function IsSupplierVATRegNull() As Boolean
            Return Me.IsNull("SupplierVATReg")
        End Function

        Public Function IsImportedNull() As Boolean
            Return Me.IsNull("Imported")
        End Function

        Public Function IsCostsNull() As Boolean
            Return Me.IsNull("Costs")
        End Function

        Public Function IsGBtoNINull() As Boolean
            Return Me.IsNull("GBtoNI")
        End Function

        Public Function IsDisposalMethodNull() As Boolean
            Return Me.IsNull("DisposalMethod")
        End Function
    End Class

    '''<summary>
    '''The vehicles sold, keyed by the stock number they had (ExStockNumber).
    '''</summary>
    Partial Public Class SalesInvoiceDataTable
        Inherits TypedTable(Of SalesInvoiceRow)

        Public Sub New()
            MyBase.New("SalesInvoice",
                "ExStockNumber Int32 key, VehicleSold_Colour String, VehicleSold_Mileage Int32, " &
                "VehicleSold_VATQualifying Boolean, VehicleSold_Comment String memo, DateOfSale DateTime, " &
                "DepositPaid Decimal, PXVehicle_StockNumber Int32, SIPXAllowance Decimal, SaleType String, " &
                "SalesPerson String, Purchaser_ID Int32, VATRate Decimal, Dealer_CompanyName String, " &
                "Dealer_Address1 String, Dealer_Address2 String, Dealer_Address3 String, Dealer_Address4 String, " &
                "Dealer_Address5 String, Dealer_PostCode String, Dealer_Telephone String, Dealer_Fax String, " &
                "Dealer_Mobile String, Dealer_Email String, Dealer_URL String, Dealer_VATNumber String, " &
                "Dealer_CompanyNumber String, FinanceID String, FinanceCompany_Name String, " &
                "FinanceCompany_Company String, FinanceCompany_FullAddress String, " &
                "FinanceCompany_AgreementReference String, FinanceCompany_LoanAmount Decimal, " &
                "Purchaser_Name String, Purchaser_CompanyName String, Purchaser_Address1 String, " &
                "Purchaser_Address2 String, Purchaser_Address3 String, Purchaser_Address4 String, " &
                "Purchaser_Address5 String, Purchaser_PostCode String, Purchaser_Telephone String, " &
                "Purchaser_Fax String, Purchaser_Mobile String, Purchaser_Email String, Purchaser_URL String, " &
                "RoadTax_Amount Decimal, Warranty_Type String, Warranty_Company String, " &
                "Warranty_DealerPrice Decimal, SalesInvoiceBottomLineOne String, " &
                "SalesInvoiceBottomLineTwo String, PurchaserAddress String, MilesOrKm String, " &
                "PXOverAllowance Double, ExStockMargin Decimal, ecm Boolean, ZeroRatedEcm Boolean, " &
                "Warranty_DealerCost Decimal, Exported Double, SoldPrice Decimal local, " &
                "ExStockDetails String local, Make String local, DaysExStock Int32 local")
        End Sub

        Public Function FindByExStockNumber(ByVal ExStockNumber As Integer) As SalesInvoiceRow
            Return CType(Me.Rows.Find(New Object() {ExStockNumber}), SalesInvoiceRow)
        End Function
    End Class

    Partial Public Class SalesInvoiceRow
        Inherits TypedRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property ExStockNumber() As Integer
            Get
                Return Me.GetValue(Of Integer)("ExStockNumber")
            End Get
            Set
                Me("ExStockNumber") = value
            End Set
        End Property

        Public Property VehicleSold_Colour() As String
            Get
                Return Me.GetValue(Of String)("VehicleSold_Colour")
            End Get
            Set
                Me("VehicleSold_Colour") = value
            End Set
        End Property

        Public Property VehicleSold_Mileage() As Integer
            Get
                Return Me.GetValue(Of Integer)("VehicleSold_Mileage")
            End Get
            Set
                Me("VehicleSold_Mileage") = value
            End Set
        End Property

        Public Property VehicleSold_VATQualifying() As Boolean
            Get
                Return Me.GetValue(Of Boolean)("VehicleSold_VATQualifying")
            End Get
            Set
                Me("VehicleSold_VATQualifying") = value
            End Set
        End Property

        Public Property VehicleSold_Comment() As String
            Get
                Return Me.GetValue(Of String)("VehicleSold_Comment")
            End Get
            Set
                Me("VehicleSold_Comment") = value
            End Set
        End Property

        Public Property DateOfSale() As Date
            Get
                Return Me.GetValue(Of Date)("DateOfSale")
            End Get
            Set
                Me("DateOfSale") = value
            End Set
        End Property

        Public Property DepositPaid() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("DepositPaid")
            End Get
            Set
                Me("DepositPaid") = value
            End Set
        End Property

        Public Property PXVehicle_StockNumber() As Integer
            Get
                Return Me.GetValue(Of Integer)("PXVehicle_StockNumber")
            End Get
            Set
                Me("PXVehicle_StockNumber") = value
            End Set
        End Property

        Public Property SIPXAllowance() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("SIPXAllowance")
            End Get
            Set
                Me("SIPXAllowance") = value
            End Set
        End Property

        Public Property SaleType() As String
            Get
                Return Me.GetValue(Of String)("SaleType")
            End Get
            Set
                Me("SaleType") = value
            End Set
        End Property

        Public Property SalesPerson() As String
            Get
                Return Me.GetValue(Of String)("SalesPerson")
            End Get
            Set
                Me("SalesPerson") = value
            End Set
        End Property

        Public Property Purchaser_ID() As Integer
            Get
                Return Me.GetValue(Of Integer)("Purchaser_ID")
            End Get
            Set
                Me("Purchaser_ID") = value
            End Set
        End Property

        Public Property VATRate() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("VATRate")
            End Get
            Set
                Me("VATRate") = value
            End Set
        End Property

        Public Property Dealer_CompanyName() As String
            Get
                Return Me.GetValue(Of String)("Dealer_CompanyName")
            End Get
            Set
                Me("Dealer_CompanyName") = value
            End Set
        End Property

        Public Property Dealer_Address1() As String
            Get
                Return Me.GetValue(Of String)("Dealer_Address1")
            End Get
            Set
                Me("Dealer_Address1") = value
            End Set
        End Property

        Public Property Dealer_Address2() As String
            Get
                Return Me.GetValue(Of String)("Dealer_Address2")
            End Get
            Set
                Me("Dealer_Address2") = value
            End Set
        End Property

        Public Property Dealer_Address3() As String
            Get
                Return Me.GetValue(Of String)("Dealer_Address3")
            End Get
            Set
                Me("Dealer_Address3") = value
            End Set
        End Property

        Public Property Dealer_Address4() As String
            Get
                Return Me.GetValue(Of String)("Dealer_Address4")
            End Get
            Set
                Me("Dealer_Address4") = value
            End Set
        End Property

        Public Property Dealer_Address5() As String
            Get
                Return Me.GetValue(Of String)("Dealer_Address5")
            End Get
            Set
                Me("Dealer_Address5") = value
            End Set
        End Property

        Public Property Dealer_PostCode() As String
            Get
                Return Me.GetValue(Of String)("Dealer_PostCode")
            End Get
            Set
                Me("Dealer_PostCode") = value
            End Set
        End Property

        Public Property Dealer_Telephone() As String
            Get
                Return Me.GetValue(Of String)("Dealer_Telephone")
            End Get
            Set
                Me("Dealer_Telephone") = value
            End Set
        End Property

        Public Property Dealer_Mobile() As String
            Get
                Return Me.GetValue(Of String)("Dealer_Mobile")
            End Get
            Set
                Me("Dealer_Mobile") = value
            End Set
        End Property

        Public Property Dealer_Email() As String
            Get
                Return Me.GetValue(Of String)("Dealer_Email")
            End Get
            Set
                Me("Dealer_Email") = value
            End Set
        End Property

        Public Property Dealer_URL() As String
            Get
                Return Me.GetValue(Of String)("Dealer_URL")
            End Get
            Set
                Me("Dealer_URL") = value
            End Set
        End Property

        Public Property Dealer_VATNumber() As String
            Get
                Return Me.GetValue(Of String)("Dealer_VATNumber")
            End Get
            Set
                Me("Dealer_VATNumber") = value
            End Set
        End Property

        Public Property Dealer_CompanyNumber() As String
            Get
                Return Me.GetValue(Of String)("Dealer_CompanyNumber")
            End Get
            Set
                Me("Dealer_CompanyNumber") = value
            End Set
        End Property

        Public Property FinanceID() As String
            Get
                Return Me.GetValue(Of String)("FinanceID")
            End Get
            Set
                Me("FinanceID") = value
            End Set
        End Property

        Public Property FinanceCompany_Name() As String
            Get
                Return Me.GetValue(Of String)("FinanceCompany_Name")
            End Get
            Set
                Me("FinanceCompany_Name") = value
            End Set
        End Property

        Public Property FinanceCompany_Company() As String
            Get
                Return Me.GetValue(Of String)("FinanceCompany_Company")
            End Get
            Set
                Me("FinanceCompany_Company") = value
            End Set
        End Property

        Public Property FinanceCompany_FullAddress() As String
            Get
                Return Me.GetValue(Of String)("FinanceCompany_FullAddress")
            End Get
            Set
                Me("FinanceCompany_FullAddress") = value
            End Set
        End Property

        Public Property FinanceCompany_AgreementReference() As String
            Get
                Return Me.GetValue(Of String)("FinanceCompany_AgreementReference")
            End Get
            Set
                Me("FinanceCompany_AgreementReference") = value
            End Set
        End Property

        Public Property FinanceCompany_LoanAmount() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("FinanceCompany_LoanAmount")
            End Get
            Set
                Me("FinanceCompany_LoanAmount") = value
            End Set
        End Property

        Public Property Purchaser_Name() As String
            Get
                Return Me.GetValue(Of String)("Purchaser_Name")
            End Get
            Set
                Me("Purchaser_Name") = value
            End Set
        End Property

        Public Property Purchaser_CompanyName() As String
            Get
                Return Me.GetValue(Of String)("Purchaser_CompanyName")
            End Get
            Set
                Me("Purchaser_CompanyName") = value
            End Set
        End Property

        Public Property Purchaser_Telephone() As String
            Get
                Return Me.GetValue(Of String)("Purchaser_Telephone")
            End Get
            Set
                Me("Purchaser_Telephone") = value
            End Set
        End Property

        Public Property Purchaser_Fax() As String
            Get
                Return Me.GetValue(Of String)("Purchaser_Fax")
            End Get
            Set
                Me("Purchaser_Fax") = value
            End Set
        End Property

        Public Property Purchaser_Mobile() As String
            Get
                Return Me.GetValue(Of String)("Purchaser_Mobile")
            End Get
            Set
                Me("Purchaser_Mobile") = value
            End Set
        End Property

        Public Property Purchaser_Email() As String
            Get
                Return Me.GetValue(Of String)("Purchaser_Email")
            End Get
            Set
                Me("Purchaser_Email") = value
            End Set
        End Property

        Public Property Purchaser_URL() As String
            Get
                Return Me.GetValue(Of String)("Purchaser_URL")
            End Get
            Set
                Me("Purchaser_URL") = value
            End Set
        End Property

        Public Property RoadTax_Amount() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("RoadTax_Amount")
            End Get
            Set
                Me("RoadTax_Amount") = value
            End Set
        End Property

        Public Property Warranty_Type() As String
            Get
                Return Me.GetValue(Of String)("Warranty_Type")
            End Get
            Set
                Me("Warranty_Type") = value
            End Set
        End Property

        Public Property Warranty_Company() As String
            Get
                Return Me.GetValue(Of String)("Warranty_Company")
            End Get
            Set
                Me("Warranty_Company") = value
            End Set
        End Property

        Public Property Warranty_DealerPrice() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Warranty_DealerPrice")
            End Get
            Set
                Me("Warranty_DealerPrice") = value
            End Set
        End Property

        Public Property SalesInvoiceBottomLineOne() As String
            Get
                Return Me.GetValue(Of String)("SalesInvoiceBottomLineOne")
            End Get
            Set
                Me("SalesInvoiceBottomLineOne") = value
            End Set
        End Property

        Public Property SalesInvoiceBottomLineTwo() As String
            Get
                Return Me.GetValue(Of String)("SalesInvoiceBottomLineTwo")
            End Get
            Set
                Me("SalesInvoiceBottomLineTwo") = value
            End Set
        End Property

        Public Property PurchaserAddress() As String
            Get
                Return Me.GetValue(Of String)("PurchaserAddress")
            End Get
            Set
                Me("PurchaserAddress") = value
            End Set
        End Property

        Public Property MilesOrKm() As String
            Get
                Return Me.GetValue(Of String)("MilesOrKm")
            End Get
            Set
                Me("MilesOrKm") = value
            End Set
        End Property

        Public Property PXOverAllowance() As Double
            Get
                Return Me.GetValue(Of Double)("PXOverAllowance")
            End Get
            Set
                Me("PXOverAllowance") = value
            End Set
        End Property

        Public Property ExStockMargin() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("ExStockMargin")
            End Get
            Set
                Me("ExStockMargin") = value
            End Set
        End Property

        Public Property ecm() As Boolean
            Get
                Return Me.GetValue(Of Boolean)("ecm")
            End Get
            Set
                Me("ecm") = value
            End Set
        End Property

        Public Property ZeroRatedEcm() As Boolean
            Get
                Return Me.GetValue(Of Boolean)("ZeroRatedEcm")
            End Get
            Set
                Me("ZeroRatedEcm") = value
            End Set
        End Property

        Public Property Warranty_DealerCost() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Warranty_DealerCost")
            End Get
            Set
                Me("Warranty_DealerCost") = value
            End Set
        End Property

        Public Property Exported() As Double
            Get
                Return Me.GetValue(Of Double)("Exported")
            End Get
            Set
                Me("Exported") = value
            End Set
        End Property

        Public Property SoldPrice() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("SoldPrice")
            End Get
            Set
                Me("SoldPrice") = value
            End Set
        End Property

        Public Property ExStockDetails() As String
            Get
                Return Me.GetValue(Of String)("ExStockDetails")
            End Get
            Set
                Me("ExStockDetails") = value
            End Set
        End Property

        Public Property Make() As String
            Get
                Return Me.GetValue(Of String)("Make")
            End Get
            Set
                Me("Make") = value
            End Set
        End Property

        Public Property DaysExStock() As Integer
            Get
                Return Me.GetValue(Of Integer)("DaysExStock")
            End Get
            Set
                Me("DaysExStock") = value
            End Set
        End Property

        Public Function IsVehicleSold_ColourNull() As Boolean
            Return Me.IsNull("VehicleSold_Colour")
        End Function

        Public Function IsVehicleSold_MileageNull() As Boolean
            Return Me.IsNull("VehicleSold_Mileage")
        End Function

        Public Function IsVehicleSold_CommentNull() As Boolean
            Return Me.IsNull("VehicleSold_Comment")
        End Function

        Public Function IsDateOfSaleNull() As Boolean
            Return Me.IsNull("DateOfSale")
        End Function

        Public Function IsDepositPaidNull() As Boolean
            Return Me.IsNull("DepositPaid")
        End Function

        Public Function IsPXVehicle_StockNumberNull() As Boolean
            Return Me.IsNull("PXVehicle_StockNumber")
        End Function

        Public Function IsSIPXAllowanceNull() As Boolean
            Return Me.IsNull("SIPXAllowance")
        End Function

        Public Function IsSaleTypeNull() As Boolean
            Return Me.IsNull("SaleType")
        End Function

        Public Function IsSalesPersonNull() As Boolean
            Return Me.IsNull("SalesPerson")
        End Function

        Public Sub SetSalesPersonNull()
            Me("SalesPerson") = Global.System.Convert.DBNull
        End Sub

        Public Function IsPurchaser_IDNull() As Boolean
            Return Me.IsNull("Purchaser_ID")
        End Function

        Public Function IsVATRateNull() As Boolean
            Return Me.IsNull("VATRate")
        End Function

        Public Function IsFinanceIDNull() As Boolean
            Return Me.IsNull("FinanceID")
        End Function

        Public Function IsFinanceCompany_NameNull() As Boolean
            Return Me.IsNull("FinanceCompany_Name")
        End Function

        Public Function IsFinanceCompany_CompanyNull() As Boolean
            Return Me.IsNull("FinanceCompany_Company")
        End Function

        Public Function IsFinanceCompany_AgreementReferenceNull() As Boolean
            Return Me.IsNull("FinanceCompany_AgreementReference")
        End Function

        Public Function IsFinanceCompany_LoanAmountNull() As Boolean
            Return Me.IsNull("FinanceCompany_LoanAmount")
        End Function

        Public Function IsPurchaser_NameNull() As Boolean
            Return Me.IsNull("Purchaser_Name")
        End Function

        Public Function IsPurchaser_CompanyNameNull() As Boolean
            Return Me.IsNull("Purchaser_CompanyName")
        End Function

        Public Function IsPurchaser_TelephoneNull() As Boolean
            Return Me.IsNull("Purchaser_Telephone")
        End Function

        Public Function IsPurchaser_FaxNull() As Boolean
            Return Me.IsNull("Purchaser_Fax")
        End Function

        Public Function IsPurchaser_MobileNull() As Boolean
            Return Me.IsNull("Purchaser_Mobile")
        End Function

        Public Function IsPurchaser_EmailNull() As Boolean
            Return Me.IsNull("Purchaser_Email")
        End Function

        Public Function IsPurchaser_URLNull() As Boolean
            Return Me.IsNull("Purchaser_URL")
        End Function

        Public Function IsRoadTax_AmountNull() As Boolean
            Return Me.IsNull("RoadTax_Amount")
        End Function

        Public Function IsWarranty_TypeNull() As Boolean
            Return Me.IsNull("Warranty_Type")
        End Function

        Public Sub SetWarranty_TypeNull()
            Me("Warranty_Type") = Global.System.Convert.DBNull
        End Sub

        Public Sub SetWarranty_CompanyNull()
            Me("Warranty_Company") = Global.System.Convert.DBNull
        End Sub

        Public Function IsWarranty_DealerPriceNull() As Boolean
            Return Me.IsNull("Warranty_DealerPrice")
        End Function

        Public Function IsPurchaserAddressNull() As Boolean
            Return Me.IsNull("PurchaserAddress")
        End Function

        Public Function IsMilesOrKmNull() As Boolean
            Return Me.IsNull("MilesOrKm")
        End Function

        Public Function IsPXOverAllowanceNull() As Boolean
            Return Me.IsNull("PXOverAllowance")
        End Function

        Public Function IsWarranty_DealerCostNull() As Boolean
            Return Me.IsNull("Warranty_DealerCost")
        End Function

        Public Function IsExportedNull() As Boolean
            Return Me.IsNull("Exported")
        End Function

        Public Function IsSoldPriceNull() As Boolean
            Return Me.IsNull("SoldPrice")
        End Function
    End Class

    '''<summary>
    '''The vehicles held on sale or return, keyed by registration.
    '''</summary>
    Partial Public Class SORVehiclesDataTable
        Inherits TypedTable(Of SORVehiclesRow)

        Public Sub New()
            MyBase.New("SORVehicles",
                "Reg String key, DateOfAcquisition DateTime, StaffNameAcquiring String, " &
                "Private_Comments String memo, Supplier_ID Int32, Supplier_Name String, " &
                "Supplier_CompanyName String, Supplier_Telephone String, Supplier_Fax String, " &
                "Supplier_Mobile String, Supplier_Email String, Supplier_URL String, Make String, Model String, " &
                "Details String, Plate String, ChassisNumber String, EngineNumber String, Colour String, " &
                "DOR DateTime, Mileage Int32, SIV Decimal, TradePrice Decimal, Price Decimal, InStock Boolean, " &
                "Public_Comments String memo, CC String, DESC String, FUEL String, FORWARD_GEARS_COUNT String, " &
                "ADDITIONAL_DETAILS String memo, MODELB Boolean, DORB Boolean, ENGINENUMBERB Boolean, " &
                "CHASSISNUMBERB Boolean, COLOURB Boolean, CCB Boolean, SEATSB Boolean, FUELB Boolean, " &
                "DOOR_COUNTB Boolean, FORWARD_GEARS_COUNTB Boolean, PREVIOUS_KEEPERS String, Automatic Boolean, " &
                "DRIVER_POSITION String, Doors String, Diesel Boolean, DESCB Boolean, MakeB Boolean, " &
                "DOOR_COUNT String, SEATS String, Supplier_Address1 String, Supplier_Address2 String, " &
                "Supplier_Address3 String, Supplier_Address4 String, Supplier_Address5 String, " &
                "Supplier_PostCode String, SupplierAddress String, MOTExpiryDate DateTime, HasMOT Double, " &
                "MilesOrKm String, DaysInStock Int32 local, Supplier String local")
        End Sub

        Public Function FindByReg(ByVal Reg As String) As SORVehiclesRow
            Return CType(Me.Rows.Find(New Object() {Reg}), SORVehiclesRow)
        End Function
    End Class

    Partial Public Class SORVehiclesRow
        Inherits TypedRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property Reg() As String
            Get
                Return Me.GetValue(Of String)("Reg")
            End Get
            Set
                Me("Reg") = value
            End Set
        End Property

        Public Property DateOfAcquisition() As Date
            Get
                Return Me.GetValue(Of Date)("DateOfAcquisition")
            End Get
            Set
                Me("DateOfAcquisition") = value
            End Set
        End Property

        Public Property StaffNameAcquiring() As String
            Get
                Return Me.GetValue(Of String)("StaffNameAcquiring")
            End Get
            Set
                Me("StaffNameAcquiring") = value
            End Set
        End Property

        Public Property Private_Comments() As String
            Get
                Return Me.GetValue(Of String)("Private_Comments")
            End Get
            Set
                Me("Private_Comments") = value
            End Set
        End Property

        Public Property Supplier_ID() As Integer
            Get
                Return Me.GetValue(Of Integer)("Supplier_ID")
            End Get
            Set
                Me("Supplier_ID") = value
            End Set
        End Property

        Public Property Supplier_Name() As String
            Get
                Return Me.GetValue(Of String)("Supplier_Name")
            End Get
            Set
                Me("Supplier_Name") = value
            End Set
        End Property

        Public Property Supplier_CompanyName() As String
            Get
                Return Me.GetValue(Of String)("Supplier_CompanyName")
            End Get
            Set
                Me("Supplier_CompanyName") = value
            End Set
        End Property

        Public Property Supplier_Telephone() As String
            Get
                Return Me.GetValue(Of String)("Supplier_Telephone")
            End Get
            Set
                Me("Supplier_Telephone") = value
            End Set
        End Property

        Public Property Supplier_Fax() As String
            Get
                Return Me.GetValue(Of String)("Supplier_Fax")
            End Get
            Set
                Me("Supplier_Fax") = value
            End Set
        End Property

        Public Property Supplier_Mobile() As String
            Get
                Return Me.GetValue(Of String)("Supplier_Mobile")
            End Get
            Set
                Me("Supplier_Mobile") = value
            End Set
        End Property

        Public Property Supplier_Email() As String
            Get
                Return Me.GetValue(Of String)("Supplier_Email")
            End Get
            Set
                Me("Supplier_Email") = value
            End Set
        End Property

        Public Property Supplier_URL() As String
            Get
                Return Me.GetValue(Of String)("Supplier_URL")
            End Get
            Set
                Me("Supplier_URL") = value
            End Set
        End Property

        Public Property Make() As String
            Get
                Return Me.GetValue(Of String)("Make")
            End Get
            Set
                Me("Make") = value
            End Set
        End Property

        Public Property Model() As String
            Get
                Return Me.GetValue(Of String)("Model")
            End Get
            Set
                Me("Model") = value
            End Set
        End Property

        Public Property Details() As String
            Get
                Return Me.GetValue(Of String)("Details")
            End Get
            Set
                Me("Details") = value
            End Set
        End Property

        Public Property Plate() As String
            Get
                Return Me.GetValue(Of String)("Plate")
            End Get
            Set
                Me("Plate") = value
            End Set
        End Property

        Public Property ChassisNumber() As String
            Get
                Return Me.GetValue(Of String)("ChassisNumber")
            End Get
            Set
                Me("ChassisNumber") = value
            End Set
        End Property

        Public Property EngineNumber() As String
            Get
                Return Me.GetValue(Of String)("EngineNumber")
            End Get
            Set
                Me("EngineNumber") = value
            End Set
        End Property

        Public Property Colour() As String
            Get
                Return Me.GetValue(Of String)("Colour")
            End Get
            Set
                Me("Colour") = value
            End Set
        End Property

        Public Property DOR() As Date
            Get
                Return Me.GetValue(Of Date)("DOR")
            End Get
            Set
                Me("DOR") = value
            End Set
        End Property

        Public Property Mileage() As Integer
            Get
                Return Me.GetValue(Of Integer)("Mileage")
            End Get
            Set
                Me("Mileage") = value
            End Set
        End Property

        Public Property SIV() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("SIV")
            End Get
            Set
                Me("SIV") = value
            End Set
        End Property

        Public Property TradePrice() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("TradePrice")
            End Get
            Set
                Me("TradePrice") = value
            End Set
        End Property

        Public Property Price() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Price")
            End Get
            Set
                Me("Price") = value
            End Set
        End Property

        Public Property InStock() As Boolean
            Get
                Return Me.GetValue(Of Boolean)("InStock")
            End Get
            Set
                Me("InStock") = value
            End Set
        End Property

        Public Property Public_Comments() As String
            Get
                Return Me.GetValue(Of String)("Public_Comments")
            End Get
            Set
                Me("Public_Comments") = value
            End Set
        End Property

        Public Property CC() As String
            Get
                Return Me.GetValue(Of String)("CC")
            End Get
            Set
                Me("CC") = value
            End Set
        End Property

        Public Property DESC() As String
            Get
                Return Me.GetValue(Of String)("DESC")
            End Get
            Set
                Me("DESC") = value
            End Set
        End Property

        Public Property FUEL() As String
            Get
                Return Me.GetValue(Of String)("FUEL")
            End Get
            Set
                Me("FUEL") = value
            End Set
        End Property

        Public Property FORWARD_GEARS_COUNT() As String
            Get
                Return Me.GetValue(Of String)("FORWARD_GEARS_COUNT")
            End Get
            Set
                Me("FORWARD_GEARS_COUNT") = value
            End Set
        End Property

        Public Property ADDITIONAL_DETAILS() As String
            Get
                Return Me.GetValue(Of String)("ADDITIONAL_DETAILS")
            End Get
            Set
                Me("ADDITIONAL_DETAILS") = value
            End Set
        End Property

        Public Property MODELB() As Boolean
            Get
                Return Me.GetValue(Of Boolean)("MODELB")
            End Get
            Set
                Me("MODELB") = value
            End Set
        End Property

        Public Property DORB() As Boolean
            Get
                Return Me.GetValue(Of Boolean)("DORB")
            End Get
            Set
                Me("DORB") = value
            End Set
        End Property

        Public Property ENGINENUMBERB() As Boolean
            Get
                Return Me.GetValue(Of Boolean)("ENGINENUMBERB")
            End Get
            Set
                Me("ENGINENUMBERB") = value
            End Set
        End Property

        Public Property CHASSISNUMBERB() As Boolean
            Get
                Return Me.GetValue(Of Boolean)("CHASSISNUMBERB")
            End Get
            Set
                Me("CHASSISNUMBERB") = value
            End Set
        End Property

        Public Property COLOURB() As Boolean
            Get
                Return Me.GetValue(Of Boolean)("COLOURB")
            End Get
            Set
                Me("COLOURB") = value
            End Set
        End Property

        Public Property CCB() As Boolean
            Get
                Return Me.GetValue(Of Boolean)("CCB")
            End Get
            Set
                Me("CCB") = value
            End Set
        End Property

        Public Property SEATSB() As Boolean
            Get
                Return Me.GetValue(Of Boolean)("SEATSB")
            End Get
            Set
                Me("SEATSB") = value
            End Set
        End Property

        Public Property FUELB() As Boolean
            Get
                Return Me.GetValue(Of Boolean)("FUELB")
            End Get
            Set
                Me("FUELB") = value
            End Set
        End Property

        Public Property DOOR_COUNTB() As Boolean
            Get
                Return Me.GetValue(Of Boolean)("DOOR_COUNTB")
            End Get
            Set
                Me("DOOR_COUNTB") = value
            End Set
        End Property

        Public Property FORWARD_GEARS_COUNTB() As Boolean
            Get
                Return Me.GetValue(Of Boolean)("FORWARD_GEARS_COUNTB")
            End Get
            Set
                Me("FORWARD_GEARS_COUNTB") = value
            End Set
        End Property

        Public Property PREVIOUS_KEEPERS() As String
            Get
                Return Me.GetValue(Of String)("PREVIOUS_KEEPERS")
            End Get
            Set
                Me("PREVIOUS_KEEPERS") = value
            End Set
        End Property

        Public Property Automatic() As Boolean
            Get
                Return Me.GetValue(Of Boolean)("Automatic")
            End Get
            Set
                Me("Automatic") = value
            End Set
        End Property

        Public Property DRIVER_POSITION() As String
            Get
                Return Me.GetValue(Of String)("DRIVER_POSITION")
            End Get
            Set
                Me("DRIVER_POSITION") = value
            End Set
        End Property

        Public Property Doors() As String
            Get
                Return Me.GetValue(Of String)("Doors")
            End Get
            Set
                Me("Doors") = value
            End Set
        End Property

        Public Property Diesel() As Boolean
            Get
                Return Me.GetValue(Of Boolean)("Diesel")
            End Get
            Set
                Me("Diesel") = value
            End Set
        End Property

        Public Property DESCB() As Boolean
            Get
                Return Me.GetValue(Of Boolean)("DESCB")
            End Get
            Set
                Me("DESCB") = value
            End Set
        End Property

        Public Property MakeB() As Boolean
            Get
                Return Me.GetValue(Of Boolean)("MakeB")
            End Get
            Set
                Me("MakeB") = value
            End Set
        End Property

        Public Property DOOR_COUNT() As String
            Get
                Return Me.GetValue(Of String)("DOOR_COUNT")
            End Get
            Set
                Me("DOOR_COUNT") = value
            End Set
        End Property

        Public Property SEATS() As String
            Get
                Return Me.GetValue(Of String)("SEATS")
            End Get
            Set
                Me("SEATS") = value
            End Set
        End Property

        Public Property Supplier_Address1() As String
            Get
                Return Me.GetValue(Of String)("Supplier_Address1")
            End Get
            Set
                Me("Supplier_Address1") = value
            End Set
        End Property

        Public Property Supplier_Address2() As String
            Get
                Return Me.GetValue(Of String)("Supplier_Address2")
            End Get
            Set
                Me("Supplier_Address2") = value
            End Set
        End Property

        Public Property Supplier_Address3() As String
            Get
                Return Me.GetValue(Of String)("Supplier_Address3")
            End Get
            Set
                Me("Supplier_Address3") = value
            End Set
        End Property

        Public Property Supplier_Address4() As String
            Get
                Return Me.GetValue(Of String)("Supplier_Address4")
            End Get
            Set
                Me("Supplier_Address4") = value
            End Set
        End Property

        Public Property Supplier_Address5() As String
            Get
                Return Me.GetValue(Of String)("Supplier_Address5")
            End Get
            Set
                Me("Supplier_Address5") = value
            End Set
        End Property

        Public Property Supplier_PostCode() As String
            Get
                Return Me.GetValue(Of String)("Supplier_PostCode")
            End Get
            Set
                Me("Supplier_PostCode") = value
            End Set
        End Property

        Public Property SupplierAddress() As String
            Get
                Return Me.GetValue(Of String)("SupplierAddress")
            End Get
            Set
                Me("SupplierAddress") = value
            End Set
        End Property

        Public Property MOTExpiryDate() As Date
            Get
                Return Me.GetValue(Of Date)("MOTExpiryDate")
            End Get
            Set
                Me("MOTExpiryDate") = value
            End Set
        End Property

        Public Property HasMOT() As Double
            Get
                Return Me.GetValue(Of Double)("HasMOT")
            End Get
            Set
                Me("HasMOT") = value
            End Set
        End Property

        Public Property MilesOrKm() As String
            Get
                Return Me.GetValue(Of String)("MilesOrKm")
            End Get
            Set
                Me("MilesOrKm") = value
            End Set
        End Property

        Public Property DaysInStock() As Integer
            Get
                Return Me.GetValue(Of Integer)("DaysInStock")
            End Get
            Set
                Me("DaysInStock") = value
            End Set
        End Property

        Public Property Supplier() As String
            Get
                Return Me.GetValue(Of String)("Supplier")
            End Get
            Set
                Me("Supplier") = value
            End Set
        End Property

        Public Function IsPrivate_CommentsNull() As Boolean
            Return Me.IsNull("Private_Comments")
        End Function

        Public Function IsSupplier_IDNull() As Boolean
            Return Me.IsNull("Supplier_ID")
        End Function

        Public Function IsSupplier_NameNull() As Boolean
            Return Me.IsNull("Supplier_Name")
        End Function

        Public Function IsSupplier_CompanyNameNull() As Boolean
            Return Me.IsNull("Supplier_CompanyName")
        End Function

        Public Function IsSupplier_TelephoneNull() As Boolean
            Return Me.IsNull("Supplier_Telephone")
        End Function

        Public Function IsSupplier_FaxNull() As Boolean
            Return Me.IsNull("Supplier_Fax")
        End Function

        Public Function IsSupplier_MobileNull() As Boolean
            Return Me.IsNull("Supplier_Mobile")
        End Function

        Public Function IsSupplier_EmailNull() As Boolean
            Return Me.IsNull("Supplier_Email")
        End Function

        Public Function IsSupplier_URLNull() As Boolean
            Return Me.IsNull("Supplier_URL")
        End Function

        Public Function IsMakeNull() As Boolean
            Return Me.IsNull("Make")
        End Function

        Public Function IsModelNull() As Boolean
            Return Me.IsNull("Model")
        End Function

        Public Function IsDetailsNull() As Boolean
            Return Me.IsNull("Details")
        End Function

        Public Function IsPlateNull() As Boolean
            Return Me.IsNull("Plate")
        End Function

        Public Function IsChassisNumberNull() As Boolean
            Return Me.IsNull("ChassisNumber")
        End Function

        Public Function IsEngineNumberNull() As Boolean
            Return Me.IsNull("EngineNumber")
        End Function

        Public Function IsColourNull() As Boolean
            Return Me.IsNull("Colour")
        End Function

        Public Function IsDORNull() As Boolean
            Return Me.IsNull("DOR")
        End Function

        Public Function IsMileageNull() As Boolean
            Return Me.IsNull("Mileage")
        End Function

        Public Function IsTradePriceNull() As Boolean
            Return Me.IsNull("TradePrice")
        End Function

        Public Function IsPriceNull() As Boolean
            Return Me.IsNull("Price")
        End Function

        Public Function IsPublic_CommentsNull() As Boolean
            Return Me.IsNull("Public_Comments")
        End Function

        Public Function IsCCNull() As Boolean
            Return Me.IsNull("CC")
        End Function

        Public Function IsDESCNull() As Boolean
            Return Me.IsNull("DESC")
        End Function

        Public Function IsFUELNull() As Boolean
            Return Me.IsNull("FUEL")
        End Function

        Public Function IsFORWARD_GEARS_COUNTNull() As Boolean
            Return Me.IsNull("FORWARD_GEARS_COUNT")
        End Function

        Public Function IsADDITIONAL_DETAILSNull() As Boolean
            Return Me.IsNull("ADDITIONAL_DETAILS")
        End Function

        Public Function IsMODELBNull() As Boolean
            Return Me.IsNull("MODELB")
        End Function

        Public Function IsDORBNull() As Boolean
            Return Me.IsNull("DORB")
        End Function

        Public Function IsENGINENUMBERBNull() As Boolean
            Return Me.IsNull("ENGINENUMBERB")
        End Function

        Public Function IsCHASSISNUMBERBNull() As Boolean
            Return Me.IsNull("CHASSISNUMBERB")
        End Function

        Public Function IsCOLOURBNull() As Boolean
            Return Me.IsNull("COLOURB")
        End Function

        Public Function IsCCBNull() As Boolean
            Return Me.IsNull("CCB")
        End Function

        Public Function IsSEATSBNull() As Boolean
            Return Me.IsNull("SEATSB")
        End Function

        Public Function IsFUELBNull() As Boolean
            Return Me.IsNull("FUELB")
        End Function

        Public Function IsDOOR_COUNTBNull() As Boolean
            Return Me.IsNull("DOOR_COUNTB")
        End Function

        Public Function IsFORWARD_GEARS_COUNTBNull() As Boolean
            Return Me.IsNull("FORWARD_GEARS_COUNTB")
        End Function

        Public Function IsPREVIOUS_KEEPERSNull() As Boolean
            Return Me.IsNull("PREVIOUS_KEEPERS")
        End Function

        Public Function IsAutomaticNull() As Boolean
            Return Me.IsNull("Automatic")
        End Function

        Public Function IsDRIVER_POSITIONNull() As Boolean
            Return Me.IsNull("DRIVER_POSITION")
        End Function

        Public Function IsMakeBNull() As Boolean
            Return Me.IsNull("MakeB")
        End Function

        Public Function IsDOOR_COUNTNull() As Boolean
            Return Me.IsNull("DOOR_COUNT")
        End Function

        Public Function IsSEATSNull() As Boolean
            Return Me.IsNull("SEATS")
        End Function

        Public Function IsMOTExpiryDateNull() As Boolean
            Return Me.IsNull("MOTExpiryDate")
        End Function

        Public Sub SetMOTExpiryDateNull()
            Me("MOTExpiryDate") = Global.System.Convert.DBNull
        End Sub

        Public Function IsHasMOTNull() As Boolean
            Return Me.IsNull("HasMOT")
        End Function
    End Class

    '''<summary>
    '''The dealer's settings: one row (m1.mysettings). FilterDate and MyPassword are kept in the table only.
    '''</summary>
    Partial Public Class SettingsDataTable
        Inherits TypedTable(Of SettingsRow)

        Public Sub New()
            MyBase.New("Settings",
                "Dealer_ID Int32 key auto, CompanyName String, Address1 String, Address2 String, " &
                "Address3 String, Address4 String, Address5 String, PostCode String, Telephone String, " &
                "URL String, Email String, Mobile String, Dealer_VATNumber String, Dealer_CompanyNumber String, " &
                "RegAddress1 String, RegAddress2 String, RegPostalTown String, RegCounty String, " &
                "RegPostCode String, BankName String, BankAccountNumber String, BankSortcode1 String, " &
                "BankSortcode2 String, BankSortcode3 String, BankAccountName String, AcceptCards Boolean, " &
                "DisplayBankDetails Boolean, LookUpRegCount Int32, ShowSalesInvoiceBottomLineOne String, " &
                "LastBackupDate DateTime, IncludeColour Boolean, IncludeSeats Boolean, IncludeOwners Boolean, " &
                "IncludeInsGroup Boolean, IncludeDoors Boolean, CBPassword String, " &
                "ShowPurchaseInvoiceBottomLineOne String, ShowPurchaseInvoiceBottomLineTwo String, " &
                "ShowSalesInvoiceBottomLineTwo String, ShowSIVOnPIList Boolean, ShowSIV Boolean, " &
                "InStockListShowRetailValues Boolean, LastBackUpFileName String, " &
                "InStockListShowTradeValues Boolean, InStockListShowSIVValues Boolean, AutoUploadBackup Boolean, " &
                "InStockListShowPurchaseDates Boolean, InStockListShowRegistrationNumbers Boolean, " &
                "InStockListShowStockNumbers Boolean, InStockListShowRetailTotals Boolean, " &
                "InStockListShowTradeTotals Boolean, InStockListShowSIVTotals Boolean, " &
                "InStockListShowSOR Boolean, DefaultVATRate Double, ShowTradePriceOnPIList Boolean, " &
                "ShowRetailPriceOnPIList Boolean, ShowMakeOnPIList Boolean, ShowMakeOnSIList Boolean, " &
                "VATRatesChecked Boolean, SalesInvoiceBottomLineOne String, SalesInvoiceBottomLineTwo String, " &
                "PurchaseInvoiceBottomLineOne String, PurchaseInvoiceBottomLineTwo String, " &
                "ShowReportHeadings Boolean, DisplaySIVandMargins Boolean, InstallDate DateTime, " &
                "LastLogOnDate DateTime, ActivationCode String, BlockedUser Boolean, AllowedLookups Int16, " &
                "LowerVATrate Int32, InStockListShowExVAT Boolean, DD Boolean, " &
                "InStockListShowSalesmanLead Double, ShowDaysInEXStock Double, ShowMoT Double, " &
                "ShowMakeOnSORList Double, ShowDaysInStock Double, ShowDaysInSORStock Double, ShowSORMOT Double, " &
                "ShowPIDaysInStock Double, ShowCosts Double, MilesOrKm String, " &
                "InStockListShowShowDaysInStock Boolean, IsNewUser Boolean, CurrentComputerName String, " &
                "TimeOutSetting Double, DefaultWarranty String, AllowedPostCodeLookups Byte, " &
                "HMRCPassword String, LastVATSubmission DateTime, RO Boolean, DDUser Boolean, NIDealer Boolean, " &
                "SetExportedDone Boolean, GlobalFilter Boolean, FilterDate DateTime local, " &
                "MyPassword String local")
        End Sub
    End Class

    Partial Public Class SettingsRow
        Inherits TypedRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property Dealer_ID() As Integer
            Get
                Return Me.GetValue(Of Integer)("Dealer_ID")
            End Get
            Set
                Me("Dealer_ID") = value
            End Set
        End Property

        Public Property CompanyName() As String
            Get
                Return Me.GetValue(Of String)("CompanyName")
            End Get
            Set
                Me("CompanyName") = value
            End Set
        End Property

        Public Property Address1() As String
            Get
                Return Me.GetValue(Of String)("Address1")
            End Get
            Set
                Me("Address1") = value
            End Set
        End Property

        Public Property Address2() As String
            Get
                Return Me.GetValue(Of String)("Address2")
            End Get
            Set
                Me("Address2") = value
            End Set
        End Property

        Public Property Address3() As String
            Get
                Return Me.GetValue(Of String)("Address3")
            End Get
            Set
                Me("Address3") = value
            End Set
        End Property

        Public Property Address4() As String
            Get
                Return Me.GetValue(Of String)("Address4")
            End Get
            Set
                Me("Address4") = value
            End Set
        End Property

        Public Property Address5() As String
            Get
                Return Me.GetValue(Of String)("Address5")
            End Get
            Set
                Me("Address5") = value
            End Set
        End Property

        Public Property PostCode() As String
            Get
                Return Me.GetValue(Of String)("PostCode")
            End Get
            Set
                Me("PostCode") = value
            End Set
        End Property

        Public Property Telephone() As String
            Get
                Return Me.GetValue(Of String)("Telephone")
            End Get
            Set
                Me("Telephone") = value
            End Set
        End Property

        Public Property URL() As String
            Get
                Return Me.GetValue(Of String)("URL")
            End Get
            Set
                Me("URL") = value
            End Set
        End Property

        Public Property Email() As String
            Get
                Return Me.GetValue(Of String)("Email")
            End Get
            Set
                Me("Email") = value
            End Set
        End Property

        Public Property Mobile() As String
            Get
                Return Me.GetValue(Of String)("Mobile")
            End Get
            Set
                Me("Mobile") = value
            End Set
        End Property

        Public Property Dealer_VATNumber() As String
            Get
                Return Me.GetValue(Of String)("Dealer_VATNumber")
            End Get
            Set
                Me("Dealer_VATNumber") = value
            End Set
        End Property

        Public Property Dealer_CompanyNumber() As String
            Get
                Return Me.GetValue(Of String)("Dealer_CompanyNumber")
            End Get
            Set
                Me("Dealer_CompanyNumber") = value
            End Set
        End Property

        Public Property RegAddress1() As String
            Get
                Return Me.GetValue(Of String)("RegAddress1")
            End Get
            Set
                Me("RegAddress1") = value
            End Set
        End Property

        Public Property RegAddress2() As String
            Get
                Return Me.GetValue(Of String)("RegAddress2")
            End Get
            Set
                Me("RegAddress2") = value
            End Set
        End Property

        Public Property RegPostalTown() As String
            Get
                Return Me.GetValue(Of String)("RegPostalTown")
            End Get
            Set
                Me("RegPostalTown") = value
            End Set
        End Property

        Public Property RegCounty() As String
            Get
                Return Me.GetValue(Of String)("RegCounty")
            End Get
            Set
                Me("RegCounty") = value
            End Set
        End Property

        Public Property RegPostCode() As String
            Get
                Return Me.GetValue(Of String)("RegPostCode")
            End Get
            Set
                Me("RegPostCode") = value
            End Set
        End Property

        Public Property BankName() As String
            Get
                Return Me.GetValue(Of String)("BankName")
            End Get
            Set
                Me("BankName") = value
            End Set
        End Property

        Public Property BankAccountNumber() As String
            Get
                Return Me.GetValue(Of String)("BankAccountNumber")
            End Get
            Set
                Me("BankAccountNumber") = value
            End Set
        End Property

        Public Property BankSortcode1() As String
            Get
                Return Me.GetValue(Of String)("BankSortcode1")
            End Get
            Set
                Me("BankSortcode1") = value
            End Set
        End Property

        Public Property BankSortcode2() As String
            Get
                Return Me.GetValue(Of String)("BankSortcode2")
            End Get
            Set
                Me("BankSortcode2") = value
            End Set
        End Property

        Public Property BankSortcode3() As String
            Get
                Return Me.GetValue(Of String)("BankSortcode3")
            End Get
            Set
                Me("BankSortcode3") = value
            End Set
        End Property

        Public Property BankAccountName() As String
            Get
                Return Me.GetValue(Of String)("BankAccountName")
            End Get
            Set
                Me("BankAccountName") = value
            End Set
        End Property

        Public Property AcceptCards() As Boolean
            Get
                Return Me.GetValue(Of Boolean)("AcceptCards")
            End Get
            Set
                Me("AcceptCards") = value
            End Set
        End Property

        Public Property DisplayBankDetails() As Boolean
            Get
                Return Me.GetValue(Of Boolean)("DisplayBankDetails")
            End Get
            Set
                Me("DisplayBankDetails") = value
            End Set
        End Property

        Public Property ShowSalesInvoiceBottomLineOne() As String
            Get
                Return Me.GetValue(Of String)("ShowSalesInvoiceBottomLineOne")
            End Get
            Set
                Me("ShowSalesInvoiceBottomLineOne") = value
            End Set
        End Property

        Public Property LastBackupDate() As Date
            Get
                Return Me.GetValue(Of Date)("LastBackupDate")
            End Get
            Set
                Me("LastBackupDate") = value
            End Set
        End Property

        Public Property CBPassword() As String
            Get
                Return Me.GetValue(Of String)("CBPassword")
            End Get
            Set
                Me("CBPassword") = value
            End Set
        End Property

        Public Property ShowPurchaseInvoiceBottomLineOne() As String
            Get
                Return Me.GetValue(Of String)("ShowPurchaseInvoiceBottomLineOne")
            End Get
            Set
                Me("ShowPurchaseInvoiceBottomLineOne") = value
            End Set
        End Property

        Public Property ShowPurchaseInvoiceBottomLineTwo() As String
            Get
                Return Me.GetValue(Of String)("ShowPurchaseInvoiceBottomLineTwo")
            End Get
            Set
                Me("ShowPurchaseInvoiceBottomLineTwo") = value
            End Set
        End Property

        Public Property ShowSalesInvoiceBottomLineTwo() As String
            Get
                Return Me.GetValue(Of String)("ShowSalesInvoiceBottomLineTwo")
            End Get
            Set
                Me("ShowSalesInvoiceBottomLineTwo") = value
            End Set
        End Property

        Public Property ShowSIVOnPIList() As Boolean
            Get
                Return Me.GetValue(Of Boolean)("ShowSIVOnPIList")
            End Get
            Set
                Me("ShowSIVOnPIList") = value
            End Set
        End Property

        Public Property AutoUploadBackup() As Boolean
            Get
                Return Me.GetValue(Of Boolean)("AutoUploadBackup")
            End Get
            Set
                Me("AutoUploadBackup") = value
            End Set
        End Property

        Public Property DefaultVATRate() As Double
            Get
                Return Me.GetValue(Of Double)("DefaultVATRate")
            End Get
            Set
                Me("DefaultVATRate") = value
            End Set
        End Property

        Public Property ShowTradePriceOnPIList() As Boolean
            Get
                Return Me.GetValue(Of Boolean)("ShowTradePriceOnPIList")
            End Get
            Set
                Me("ShowTradePriceOnPIList") = value
            End Set
        End Property

        Public Property ShowRetailPriceOnPIList() As Boolean
            Get
                Return Me.GetValue(Of Boolean)("ShowRetailPriceOnPIList")
            End Get
            Set
                Me("ShowRetailPriceOnPIList") = value
            End Set
        End Property

        Public Property ShowMakeOnPIList() As Boolean
            Get
                Return Me.GetValue(Of Boolean)("ShowMakeOnPIList")
            End Get
            Set
                Me("ShowMakeOnPIList") = value
            End Set
        End Property

        Public Property ShowMakeOnSIList() As Boolean
            Get
                Return Me.GetValue(Of Boolean)("ShowMakeOnSIList")
            End Get
            Set
                Me("ShowMakeOnSIList") = value
            End Set
        End Property

        Public Property SalesInvoiceBottomLineOne() As String
            Get
                Return Me.GetValue(Of String)("SalesInvoiceBottomLineOne")
            End Get
            Set
                Me("SalesInvoiceBottomLineOne") = value
            End Set
        End Property

        Public Property SalesInvoiceBottomLineTwo() As String
            Get
                Return Me.GetValue(Of String)("SalesInvoiceBottomLineTwo")
            End Get
            Set
                Me("SalesInvoiceBottomLineTwo") = value
            End Set
        End Property

        Public Property PurchaseInvoiceBottomLineOne() As String
            Get
                Return Me.GetValue(Of String)("PurchaseInvoiceBottomLineOne")
            End Get
            Set
                Me("PurchaseInvoiceBottomLineOne") = value
            End Set
        End Property

        Public Property PurchaseInvoiceBottomLineTwo() As String
            Get
                Return Me.GetValue(Of String)("PurchaseInvoiceBottomLineTwo")
            End Get
            Set
                Me("PurchaseInvoiceBottomLineTwo") = value
            End Set
        End Property

        Public Property ShowReportHeadings() As Boolean
            Get
                Return Me.GetValue(Of Boolean)("ShowReportHeadings")
            End Get
            Set
                Me("ShowReportHeadings") = value
            End Set
        End Property

        Public Property DisplaySIVandMargins() As Boolean
            Get
                Return Me.GetValue(Of Boolean)("DisplaySIVandMargins")
            End Get
            Set
                Me("DisplaySIVandMargins") = value
            End Set
        End Property

        Public Property InstallDate() As Date
            Get
                Return Me.GetValue(Of Date)("InstallDate")
            End Get
            Set
                Me("InstallDate") = value
            End Set
        End Property

        Public Property LastLogOnDate() As Date
            Get
                Return Me.GetValue(Of Date)("LastLogOnDate")
            End Get
            Set
                Me("LastLogOnDate") = value
            End Set
        End Property

        Public Property AllowedLookups() As Short
            Get
                Return Me.GetValue(Of Short)("AllowedLookups")
            End Get
            Set
                Me("AllowedLookups") = value
            End Set
        End Property

        Public Property LowerVATrate() As Integer
            Get
                Return Me.GetValue(Of Integer)("LowerVATrate")
            End Get
            Set
                Me("LowerVATrate") = value
            End Set
        End Property

        Public Property DD() As Boolean
            Get
                Return Me.GetValue(Of Boolean)("DD")
            End Get
            Set
                Me("DD") = value
            End Set
        End Property

        Public Property InStockListShowSalesmanLead() As Double
            Get
                Return Me.GetValue(Of Double)("InStockListShowSalesmanLead")
            End Get
            Set
                Me("InStockListShowSalesmanLead") = value
            End Set
        End Property

        Public Property ShowDaysInEXStock() As Double
            Get
                Return Me.GetValue(Of Double)("ShowDaysInEXStock")
            End Get
            Set
                Me("ShowDaysInEXStock") = value
            End Set
        End Property

        Public Property ShowMoT() As Double
            Get
                Return Me.GetValue(Of Double)("ShowMoT")
            End Get
            Set
                Me("ShowMoT") = value
            End Set
        End Property

        Public Property ShowMakeOnSORList() As Double
            Get
                Return Me.GetValue(Of Double)("ShowMakeOnSORList")
            End Get
            Set
                Me("ShowMakeOnSORList") = value
            End Set
        End Property

        Public Property ShowDaysInStock() As Double
            Get
                Return Me.GetValue(Of Double)("ShowDaysInStock")
            End Get
            Set
                Me("ShowDaysInStock") = value
            End Set
        End Property

        Public Property ShowDaysInSORStock() As Double
            Get
                Return Me.GetValue(Of Double)("ShowDaysInSORStock")
            End Get
            Set
                Me("ShowDaysInSORStock") = value
            End Set
        End Property

        Public Property ShowSORMOT() As Double
            Get
                Return Me.GetValue(Of Double)("ShowSORMOT")
            End Get
            Set
                Me("ShowSORMOT") = value
            End Set
        End Property

        Public Property ShowPIDaysInStock() As Double
            Get
                Return Me.GetValue(Of Double)("ShowPIDaysInStock")
            End Get
            Set
                Me("ShowPIDaysInStock") = value
            End Set
        End Property

        Public Property ShowCosts() As Double
            Get
                Return Me.GetValue(Of Double)("ShowCosts")
            End Get
            Set
                Me("ShowCosts") = value
            End Set
        End Property

        Public Property MilesOrKm() As String
            Get
                Return Me.GetValue(Of String)("MilesOrKm")
            End Get
            Set
                Me("MilesOrKm") = value
            End Set
        End Property

        Public Property IsNewUser() As Boolean
            Get
                Return Me.GetValue(Of Boolean)("IsNewUser")
            End Get
            Set
                Me("IsNewUser") = value
            End Set
        End Property

        Public Property CurrentComputerName() As String
            Get
                Return Me.GetValue(Of String)("CurrentComputerName")
            End Get
            Set
                Me("CurrentComputerName") = value
            End Set
        End Property

        Public Property TimeOutSetting() As Double
            Get
                Return Me.GetValue(Of Double)("TimeOutSetting")
            End Get
            Set
                Me("TimeOutSetting") = value
            End Set
        End Property

        Public Property DefaultWarranty() As String
            Get
                ' A null default warranty reads as Nothing (fmWarrantyTypes tests for Nothing).
                If Me.IsNull("DefaultWarranty") Then Return Nothing
                Return Me.GetValue(Of String)("DefaultWarranty")
            End Get
            Set
                Me("DefaultWarranty") = value
            End Set
        End Property

        Public Property HMRCPassword() As String
            Get
                Return Me.GetValue(Of String)("HMRCPassword")
            End Get
            Set
                Me("HMRCPassword") = value
            End Set
        End Property

        Public Property LastVATSubmission() As Date
            Get
                Return Me.GetValue(Of Date)("LastVATSubmission")
            End Get
            Set
                Me("LastVATSubmission") = value
            End Set
        End Property

        Public Property DDUser() As Boolean
            Get
                Return Me.GetValue(Of Boolean)("DDUser")
            End Get
            Set
                Me("DDUser") = value
            End Set
        End Property

        Public Property NIDealer() As Boolean
            Get
                Return Me.GetValue(Of Boolean)("NIDealer")
            End Get
            Set
                Me("NIDealer") = value
            End Set
        End Property

        Public Property GlobalFilter() As Boolean
            Get
                Return Me.GetValue(Of Boolean)("GlobalFilter")
            End Get
            Set
                Me("GlobalFilter") = value
            End Set
        End Property

        Public Property FilterDate() As Date
            Get
                Return Me.GetValue(Of Date)("FilterDate")
            End Get
            Set
                Me("FilterDate") = value
            End Set
        End Property

        Public Property MyPassword() As String
            Get
                Return Me.GetValue(Of String)("MyPassword")
            End Get
            Set
                Me("MyPassword") = value
            End Set
        End Property

        Public Function IsCompanyNameNull() As Boolean
            Return Me.IsNull("CompanyName")
        End Function

        Public Function IsAddress1Null() As Boolean
            Return Me.IsNull("Address1")
        End Function

        Public Function IsAddress2Null() As Boolean
            Return Me.IsNull("Address2")
        End Function

        Public Function IsAddress3Null() As Boolean
            Return Me.IsNull("Address3")
        End Function

        Public Function IsAddress4Null() As Boolean
            Return Me.IsNull("Address4")
        End Function

        Public Function IsAddress5Null() As Boolean
            Return Me.IsNull("Address5")
        End Function

        Public Function IsPostCodeNull() As Boolean
            Return Me.IsNull("PostCode")
        End Function

        Public Function IsTelephoneNull() As Boolean
            Return Me.IsNull("Telephone")
        End Function

        Public Function IsURLNull() As Boolean
            Return Me.IsNull("URL")
        End Function

        Public Function IsEmailNull() As Boolean
            Return Me.IsNull("Email")
        End Function

        Public Function IsMobileNull() As Boolean
            Return Me.IsNull("Mobile")
        End Function

        Public Function IsDealer_VATNumberNull() As Boolean
            Return Me.IsNull("Dealer_VATNumber")
        End Function

        Public Function IsDealer_CompanyNumberNull() As Boolean
            Return Me.IsNull("Dealer_CompanyNumber")
        End Function

        Public Function IsBankNameNull() As Boolean
            Return Me.IsNull("BankName")
        End Function

        Public Function IsBankAccountNumberNull() As Boolean
            Return Me.IsNull("BankAccountNumber")
        End Function

        Public Function IsBankSortcode1Null() As Boolean
            Return Me.IsNull("BankSortcode1")
        End Function

        Public Function IsBankSortcode2Null() As Boolean
            Return Me.IsNull("BankSortcode2")
        End Function

        Public Function IsBankSortcode3Null() As Boolean
            Return Me.IsNull("BankSortcode3")
        End Function

        Public Function IsBankAccountNameNull() As Boolean
            Return Me.IsNull("BankAccountName")
        End Function

        Public Function IsAcceptCardsNull() As Boolean
            Return Me.IsNull("AcceptCards")
        End Function

        Public Function IsDisplayBankDetailsNull() As Boolean
            Return Me.IsNull("DisplayBankDetails")
        End Function

        Public Function IsLastBackupDateNull() As Boolean
            Return Me.IsNull("LastBackupDate")
        End Function

        Public Function IsCBPasswordNull() As Boolean
            Return Me.IsNull("CBPassword")
        End Function

        Public Function IsShowSIVOnPIListNull() As Boolean
            Return Me.IsNull("ShowSIVOnPIList")
        End Function

        Public Function IsDefaultVATRateNull() As Boolean
            Return Me.IsNull("DefaultVATRate")
        End Function

        Public Function IsShowTradePriceOnPIListNull() As Boolean
            Return Me.IsNull("ShowTradePriceOnPIList")
        End Function

        Public Function IsShowRetailPriceOnPIListNull() As Boolean
            Return Me.IsNull("ShowRetailPriceOnPIList")
        End Function

        Public Function IsShowMakeOnPIListNull() As Boolean
            Return Me.IsNull("ShowMakeOnPIList")
        End Function

        Public Function IsShowMakeOnSIListNull() As Boolean
            Return Me.IsNull("ShowMakeOnSIList")
        End Function

        Public Function IsSalesInvoiceBottomLineOneNull() As Boolean
            Return Me.IsNull("SalesInvoiceBottomLineOne")
        End Function

        Public Function IsSalesInvoiceBottomLineTwoNull() As Boolean
            Return Me.IsNull("SalesInvoiceBottomLineTwo")
        End Function

        Public Function IsPurchaseInvoiceBottomLineOneNull() As Boolean
            Return Me.IsNull("PurchaseInvoiceBottomLineOne")
        End Function

        Public Function IsPurchaseInvoiceBottomLineTwoNull() As Boolean
            Return Me.IsNull("PurchaseInvoiceBottomLineTwo")
        End Function

        Public Function IsShowReportHeadingsNull() As Boolean
            Return Me.IsNull("ShowReportHeadings")
        End Function

        Public Function IsDisplaySIVandMarginsNull() As Boolean
            Return Me.IsNull("DisplaySIVandMargins")
        End Function

        Public Function IsInstallDateNull() As Boolean
            Return Me.IsNull("InstallDate")
        End Function

        Public Function IsLastLogOnDateNull() As Boolean
            Return Me.IsNull("LastLogOnDate")
        End Function

        Public Function IsAllowedLookupsNull() As Boolean
            Return Me.IsNull("AllowedLookups")
        End Function

        Public Function IsInStockListShowSalesmanLeadNull() As Boolean
            Return Me.IsNull("InStockListShowSalesmanLead")
        End Function

        Public Function IsShowDaysInEXStockNull() As Boolean
            Return Me.IsNull("ShowDaysInEXStock")
        End Function

        Public Function IsShowMoTNull() As Boolean
            Return Me.IsNull("ShowMoT")
        End Function

        Public Function IsShowMakeOnSORListNull() As Boolean
            Return Me.IsNull("ShowMakeOnSORList")
        End Function

        Public Function IsShowDaysInStockNull() As Boolean
            Return Me.IsNull("ShowDaysInStock")
        End Function

        Public Function IsShowDaysInSORStockNull() As Boolean
            Return Me.IsNull("ShowDaysInSORStock")
        End Function

        Public Function IsShowSORMOTNull() As Boolean
            Return Me.IsNull("ShowSORMOT")
        End Function

        Public Function IsShowPIDaysInStockNull() As Boolean
            Return Me.IsNull("ShowPIDaysInStock")
        End Function

        Public Function IsShowCostsNull() As Boolean
            Return Me.IsNull("ShowCosts")
        End Function

        Public Function IsMilesOrKmNull() As Boolean
            Return Me.IsNull("MilesOrKm")
        End Function

        Public Function IsTimeOutSettingNull() As Boolean
            Return Me.IsNull("TimeOutSetting")
        End Function

        Public Function IsHMRCPasswordNull() As Boolean
            Return Me.IsNull("HMRCPassword")
        End Function

        Public Function IsNIDealerNull() As Boolean
            Return Me.IsNull("NIDealer")
        End Function

        Public Function IsGlobalFilterNull() As Boolean
            Return Me.IsNull("GlobalFilter")
        End Function

        Public Function IsFilterDateNull() As Boolean
            Return Me.IsNull("FilterDate")
        End Function

        Public Function IsMyPasswordNull() As Boolean
            Return Me.IsNull("MyPassword")
        End Function
    End Class

    '''<summary>
    '''The cash book: invoices in and out, keyed by invoice number.
    '''</summary>
    Partial Public Class CBInvoicesDataTable
        Inherits TypedTable(Of CBInvoicesRow)

        Public Sub New()
            MyBase.New("CBInvoices",
                "InvoiceNumber Int32 key inc, InvoiceDate DateTime, Description String, Category String, " &
                "InvoiceAmount Decimal, Balance Decimal, InvoiceToOrFrom String, InvoiceToOrFromID String, " &
                "Reference String, StockNumber Int32, UserInvoice Boolean, ShowOnInvoice Boolean, VAT Boolean, " &
                "VATRate Decimal, VehicleInvoiceNumber Int32, ECM Boolean, AmountFrom Decimal, AmountTo Decimal, " &
                "VATAmount Decimal, exVAT Decimal, InvoiceFrom String local, InvoiceTo String local")
            ' The list's "Incoming Inv. From" and "Outgoing Inv. To": the contact on the invoice's side.
            Me.Columns("InvoiceFrom").Expression = "IIF(UserInvoice, '', InvoiceToOrFrom)"
            Me.Columns("InvoiceTo").Expression = "IIF(UserInvoice, InvoiceToOrFrom, '')"
        End Sub

        ' Every invoice's VAT amount and ex-VAT amount follow its amount, VAT flag and rate (fmMargin lists them).
        Private Sub CBInvoicesDataTable_ColumnChanged(ByVal sender As Object, ByVal e As DataColumnChangeEventArgs) Handles Me.ColumnChanged
            If Not {"InvoiceAmount", "VAT", "VATRate"}.Contains(e.Column.ColumnName) OrElse e.Row.IsNull("InvoiceAmount") Then Exit Sub
            e.Row("VATAmount") = If(e.Row("VAT") AndAlso Not e.Row.IsNull("VATRate"), GetVATAmountFromIncVATAmount(e.Row("InvoiceAmount"), e.Row("VATRate")), 0D)
            e.Row("exVAT") = e.Row("InvoiceAmount") - e.Row("VATAmount")
        End Sub

        Public Function FindByInvoiceNumber(ByVal InvoiceNumber As Integer) As CBInvoicesRow
            Return CType(Me.Rows.Find(New Object() {InvoiceNumber}), CBInvoicesRow)
        End Function

        Public Function NewCBInvoicesRow() As CBInvoicesRow
            Return CType(Me.NewRow(), CBInvoicesRow)
        End Function

        Public Sub AddCBInvoicesRow(ByVal row As CBInvoicesRow)
            Me.Rows.Add(row)
        End Sub
    End Class

    Partial Public Class CBInvoicesRow
        Inherits TypedRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property InvoiceNumber() As Integer
            Get
                Return Me.GetValue(Of Integer)("InvoiceNumber")
            End Get
            Set
                Me("InvoiceNumber") = value
            End Set
        End Property

        Public Property InvoiceDate() As Date
            Get
                Return Me.GetValue(Of Date)("InvoiceDate")
            End Get
            Set
                Me("InvoiceDate") = value
            End Set
        End Property

        Public Property Description() As String
            Get
                Return Me.GetValue(Of String)("Description")
            End Get
            Set
                Me("Description") = value
            End Set
        End Property

        Public Property Category() As String
            Get
                Return Me.GetValue(Of String)("Category")
            End Get
            Set
                Me("Category") = value
            End Set
        End Property

        Public Property InvoiceAmount() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("InvoiceAmount")
            End Get
            Set
                Me("InvoiceAmount") = value
            End Set
        End Property

        Public Property Balance() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Balance")
            End Get
            Set
                Me("Balance") = value
            End Set
        End Property

        Public Property InvoiceToOrFrom() As String
            Get
                Return Me.GetValue(Of String)("InvoiceToOrFrom")
            End Get
            Set
                Me("InvoiceToOrFrom") = value
            End Set
        End Property

        Public Property InvoiceToOrFromID() As String
            Get
                Return Me.GetValue(Of String)("InvoiceToOrFromID")
            End Get
            Set
                Me("InvoiceToOrFromID") = value
            End Set
        End Property

        Public Property Reference() As String
            Get
                Return Me.GetValue(Of String)("Reference")
            End Get
            Set
                Me("Reference") = value
            End Set
        End Property

        Public Property StockNumber() As Integer
            Get
                Return Me.GetValue(Of Integer)("StockNumber")
            End Get
            Set
                Me("StockNumber") = value
            End Set
        End Property

        Public Property UserInvoice() As Boolean
            Get
                Return Me.GetValue(Of Boolean)("UserInvoice")
            End Get
            Set
                Me("UserInvoice") = value
            End Set
        End Property

        Public Property ShowOnInvoice() As Boolean
            Get
                Return Me.GetValue(Of Boolean)("ShowOnInvoice")
            End Get
            Set
                Me("ShowOnInvoice") = value
            End Set
        End Property

        Public Property VAT() As Boolean
            Get
                Return Me.GetValue(Of Boolean)("VAT")
            End Get
            Set
                Me("VAT") = value
            End Set
        End Property

        Public Property VATRate() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("VATRate")
            End Get
            Set
                Me("VATRate") = value
            End Set
        End Property

        Public Property VehicleInvoiceNumber() As Integer
            Get
                Return Me.GetValue(Of Integer)("VehicleInvoiceNumber")
            End Get
            Set
                Me("VehicleInvoiceNumber") = value
            End Set
        End Property

        Public Property ECM() As Boolean
            Get
                Return Me.GetValue(Of Boolean)("ECM")
            End Get
            Set
                Me("ECM") = value
            End Set
        End Property

        Public Property AmountFrom() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("AmountFrom")
            End Get
            Set
                Me("AmountFrom") = value
            End Set
        End Property

        Public Property AmountTo() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("AmountTo")
            End Get
            Set
                Me("AmountTo") = value
            End Set
        End Property

        Public Property VATAmount() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("VATAmount")
            End Get
            Set
                Me("VATAmount") = value
            End Set
        End Property

        Public Property exVAT() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("exVAT")
            End Get
            Set
                Me("exVAT") = value
            End Set
        End Property

        Public Function IsInvoiceDateNull() As Boolean
            Return Me.IsNull("InvoiceDate")
        End Function

        Public Function IsDescriptionNull() As Boolean
            Return Me.IsNull("Description")
        End Function

        Public Function IsCategoryNull() As Boolean
            Return Me.IsNull("Category")
        End Function

        Public Function IsBalanceNull() As Boolean
            Return Me.IsNull("Balance")
        End Function

        Public Function IsInvoiceToOrFromNull() As Boolean
            Return Me.IsNull("InvoiceToOrFrom")
        End Function

        Public Function IsInvoiceToOrFromIDNull() As Boolean
            Return Me.IsNull("InvoiceToOrFromID")
        End Function

        Public Sub SetInvoiceToOrFromIDNull()
            Me("InvoiceToOrFromID") = Global.System.Convert.DBNull
        End Sub

        Public Function IsReferenceNull() As Boolean
            Return Me.IsNull("Reference")
        End Function

        Public Function IsStockNumberNull() As Boolean
            Return Me.IsNull("StockNumber")
        End Function

        Public Function IsUserInvoiceNull() As Boolean
            Return Me.IsNull("UserInvoice")
        End Function

        Public Function IsShowOnInvoiceNull() As Boolean
            Return Me.IsNull("ShowOnInvoice")
        End Function

        Public Function IsVATNull() As Boolean
            Return Me.IsNull("VAT")
        End Function

        Public Function IsVATRateNull() As Boolean
            Return Me.IsNull("VATRate")
        End Function

        Public Function IsVehicleInvoiceNumberNull() As Boolean
            Return Me.IsNull("VehicleInvoiceNumber")
        End Function
    End Class

    '''<summary>
    '''The cash-book categories (the code adds rows by position: Category, VATRate, IncludeOnVATReport, IncludeOnProfitAndLoss).
    '''</summary>
    Partial Public Class CashBookCategoriesDataTable
        Inherits TypedTable(Of CashBookCategoriesRow)

        Public Sub New()
            MyBase.New("CashBookCategories",
                "Category String key, VATRate String, IncludeOnVATReport Boolean, " &
                "IncludeOnProfitAndLoss Boolean")
        End Sub

        Public Function FindByCategory(ByVal Category As String) As CashBookCategoriesRow
            Return CType(Me.Rows.Find(New Object() {Category}), CashBookCategoriesRow)
        End Function

        Public Function NewCashBookCategoriesRow() As CashBookCategoriesRow
            Return CType(Me.NewRow(), CashBookCategoriesRow)
        End Function

        Public Sub AddCashBookCategoriesRow(ByVal row As CashBookCategoriesRow)
            Me.Rows.Add(row)
        End Sub
    End Class

    Partial Public Class CashBookCategoriesRow
        Inherits TypedRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property Category() As String
            Get
                Return Me.GetValue(Of String)("Category")
            End Get
            Set
                Me("Category") = value
            End Set
        End Property

        Public Property VATRate() As String
            Get
                Return Me.GetValue(Of String)("VATRate")
            End Get
            Set
                Me("VATRate") = value
            End Set
        End Property

        Public Property IncludeOnVATReport() As Boolean
            Get
                Return Me.GetValue(Of Boolean)("IncludeOnVATReport")
            End Get
            Set
                Me("IncludeOnVATReport") = value
            End Set
        End Property

        Public Property IncludeOnProfitAndLoss() As Boolean
            Get
                Return Me.GetValue(Of Boolean)("IncludeOnProfitAndLoss")
            End Get
            Set
                Me("IncludeOnProfitAndLoss") = value
            End Set
        End Property
    End Class

    '''<summary>
    '''The payments against cash-book invoices, keyed by payment number.
    '''</summary>
    Partial Public Class CashBookPaymentsDataTable
        Inherits TypedTable(Of CashBookPaymentsRow)

        Public Sub New()
            MyBase.New("CashBookPayments",
                "PaymentNumber Int32 key inc, InvoiceNumber Int32, PaymentDate DateTime, Amount Decimal, " &
                "PaymentReference String, PaidBy String, PaidByID String, ChequeNumberString String, " &
                "CardNumberString String, DirectDebitString String, BankTransfer Boolean, Reconciled Boolean, " &
                "PaymentMethod String, Cash Boolean, UserInvoice Boolean, IsCreditNote Boolean")
        End Sub

        Public Function FindByPaymentNumber(ByVal PaymentNumber As Integer) As CashBookPaymentsRow
            Return CType(Me.Rows.Find(New Object() {PaymentNumber}), CashBookPaymentsRow)
        End Function
    End Class

    Partial Public Class CashBookPaymentsRow
        Inherits TypedRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property PaymentNumber() As Integer
            Get
                Return Me.GetValue(Of Integer)("PaymentNumber")
            End Get
            Set
                Me("PaymentNumber") = value
            End Set
        End Property

        Public Property InvoiceNumber() As Integer
            Get
                Return Me.GetValue(Of Integer)("InvoiceNumber")
            End Get
            Set
                Me("InvoiceNumber") = value
            End Set
        End Property

        Public Property PaymentDate() As Date
            Get
                Return Me.GetValue(Of Date)("PaymentDate")
            End Get
            Set
                Me("PaymentDate") = value
            End Set
        End Property

        Public Property Amount() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("Amount")
            End Get
            Set
                Me("Amount") = value
            End Set
        End Property

        Public Property PaymentReference() As String
            Get
                Return Me.GetValue(Of String)("PaymentReference")
            End Get
            Set
                Me("PaymentReference") = value
            End Set
        End Property

        Public Property PaidBy() As String
            Get
                Return Me.GetValue(Of String)("PaidBy")
            End Get
            Set
                Me("PaidBy") = value
            End Set
        End Property

        Public Property PaidByID() As String
            Get
                Return Me.GetValue(Of String)("PaidByID")
            End Get
            Set
                Me("PaidByID") = value
            End Set
        End Property

        Public Property ChequeNumberString() As String
            Get
                Return Me.GetValue(Of String)("ChequeNumberString")
            End Get
            Set
                Me("ChequeNumberString") = value
            End Set
        End Property

        Public Property CardNumberString() As String
            Get
                Return Me.GetValue(Of String)("CardNumberString")
            End Get
            Set
                Me("CardNumberString") = value
            End Set
        End Property

        Public Property DirectDebitString() As String
            Get
                Return Me.GetValue(Of String)("DirectDebitString")
            End Get
            Set
                Me("DirectDebitString") = value
            End Set
        End Property

        Public Property BankTransfer() As Boolean
            Get
                Return Me.GetValue(Of Boolean)("BankTransfer")
            End Get
            Set
                Me("BankTransfer") = value
            End Set
        End Property

        Public Property Reconciled() As Boolean
            Get
                Return Me.GetValue(Of Boolean)("Reconciled")
            End Get
            Set
                Me("Reconciled") = value
            End Set
        End Property

        Public Property PaymentMethod() As String
            Get
                Return Me.GetValue(Of String)("PaymentMethod")
            End Get
            Set
                Me("PaymentMethod") = value
            End Set
        End Property

        Public Property Cash() As Boolean
            Get
                Return Me.GetValue(Of Boolean)("Cash")
            End Get
            Set
                Me("Cash") = value
            End Set
        End Property

        Public Property UserInvoice() As Boolean
            Get
                Return Me.GetValue(Of Boolean)("UserInvoice")
            End Get
            Set
                Me("UserInvoice") = value
            End Set
        End Property

        Public Property IsCreditNote() As Boolean
            Get
                Return Me.GetValue(Of Boolean)("IsCreditNote")
            End Get
            Set
                Me("IsCreditNote") = value
            End Set
        End Property

        Public Function IsInvoiceNumberNull() As Boolean
            Return Me.IsNull("InvoiceNumber")
        End Function

        Public Function IsChequeNumberStringNull() As Boolean
            Return Me.IsNull("ChequeNumberString")
        End Function

        Public Function IsCardNumberStringNull() As Boolean
            Return Me.IsNull("CardNumberString")
        End Function

        Public Function IsDirectDebitStringNull() As Boolean
            Return Me.IsNull("DirectDebitString")
        End Function
    End Class

    '''<summary>
    '''A second copy of the CashBookPayments table for the payments report (filled by position from it).
    '''</summary>
    Partial Public Class CashBookPayments1DataTable
        Inherits TypedTable(Of CashBookPayments1Row)

        Public Sub New()
            MyBase.New("CashBookPayments1",
                "PaymentNumber Int32 key inc, InvoiceNumber Int32, PaymentDate DateTime, Amount Decimal, " &
                "PaymentReference String, PaidBy String, PaidByID String, ChequeNumberString String, " &
                "CardNumberString String, DirectDebitString String, BankTransfer Boolean, Reconciled Boolean, " &
                "PaymentMethod String, Cash Boolean, UserInvoice Boolean, IsCreditNote Boolean")
        End Sub
    End Class

    Partial Public Class CashBookPayments1Row
        Inherits TypedRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class

    '''<summary>
    '''The contacts (customers and suppliers), keyed by contact number.
    '''</summary>
    Partial Public Class ContactsDataTable
        Inherits TypedTable(Of ContactsRow)

        Public Sub New()
            MyBase.New("Contacts",
                "ContactNumber Int32 key inc, Name String, CompanyName String, Address String, Address1 String, " &
                "Address2 String, Address3 String, Address4 String, Address5 String, PostCode String, " &
                "Telephone String, Mobile String, Fax String, Email String, URL String, Comments String, " &
                "SupplierVATReg String")
        End Sub

        Public Function FindByContactNumber(ByVal ContactNumber As Integer) As ContactsRow
            Return CType(Me.Rows.Find(New Object() {ContactNumber}), ContactsRow)
        End Function

        Public Sub RemoveContactsRow(ByVal row As ContactsRow)
            Me.Rows.Remove(row)
        End Sub
    End Class

    Partial Public Class ContactsRow
        Inherits TypedRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property ContactNumber() As Integer
            Get
                Return Me.GetValue(Of Integer)("ContactNumber")
            End Get
            Set
                Me("ContactNumber") = value
            End Set
        End Property

        Public Property Name() As String
            Get
                Return Me.GetValue(Of String)("Name")
            End Get
            Set
                Me("Name") = value
            End Set
        End Property

        Public Property CompanyName() As String
            Get
                Return Me.GetValue(Of String)("CompanyName")
            End Get
            Set
                Me("CompanyName") = value
            End Set
        End Property

        Public Property Address() As String
            Get
                Return Me.GetValue(Of String)("Address")
            End Get
            Set
                Me("Address") = value
            End Set
        End Property

        Public Property PostCode() As String
            Get
                Return Me.GetValue(Of String)("PostCode")
            End Get
            Set
                Me("PostCode") = value
            End Set
        End Property

        Public Property Telephone() As String
            Get
                Return Me.GetValue(Of String)("Telephone")
            End Get
            Set
                Me("Telephone") = value
            End Set
        End Property

        Public Property Mobile() As String
            Get
                Return Me.GetValue(Of String)("Mobile")
            End Get
            Set
                Me("Mobile") = value
            End Set
        End Property

        Public Property Fax() As String
            Get
                Return Me.GetValue(Of String)("Fax")
            End Get
            Set
                Me("Fax") = value
            End Set
        End Property

        Public Property Email() As String
            Get
                Return Me.GetValue(Of String)("Email")
            End Get
            Set
                Me("Email") = value
            End Set
        End Property

        Public Property URL() As String
            Get
                Return Me.GetValue(Of String)("URL")
            End Get
            Set
                Me("URL") = value
            End Set
        End Property

        Public Property Comments() As String
            Get
                Return Me.GetValue(Of String)("Comments")
            End Get
            Set
                Me("Comments") = value
            End Set
        End Property

        Public Property SupplierVATReg() As String
            Get
                Return Me.GetValue(Of String)("SupplierVATReg")
            End Get
            Set
                Me("SupplierVATReg") = value
            End Set
        End Property

        Public Function IsNameNull() As Boolean
            Return Me.IsNull("Name")
        End Function

        Public Function IsCompanyNameNull() As Boolean
            Return Me.IsNull("CompanyName")
        End Function

        Public Function IsAddressNull() As Boolean
            Return Me.IsNull("Address")
        End Function

        Public Sub SetAddress1Null()
            Me("Address1") = Global.System.Convert.DBNull
        End Sub

        Public Sub SetAddress2Null()
            Me("Address2") = Global.System.Convert.DBNull
        End Sub

        Public Sub SetAddress3Null()
            Me("Address3") = Global.System.Convert.DBNull
        End Sub

        Public Sub SetAddress4Null()
            Me("Address4") = Global.System.Convert.DBNull
        End Sub

        Public Sub SetAddress5Null()
            Me("Address5") = Global.System.Convert.DBNull
        End Sub

        Public Sub SetPostCodeNull()
            Me("PostCode") = Global.System.Convert.DBNull
        End Sub

        Public Function IsTelephoneNull() As Boolean
            Return Me.IsNull("Telephone")
        End Function

        Public Function IsMobileNull() As Boolean
            Return Me.IsNull("Mobile")
        End Function

        Public Function IsFaxNull() As Boolean
            Return Me.IsNull("Fax")
        End Function

        Public Function IsEmailNull() As Boolean
            Return Me.IsNull("Email")
        End Function

        Public Function IsURLNull() As Boolean
            Return Me.IsNull("URL")
        End Function

        Public Function IsCommentsNull() As Boolean
            Return Me.IsNull("Comments")
        End Function

        Public Function IsSupplierVATRegNull() As Boolean
            Return Me.IsNull("SupplierVATReg")
        End Function
    End Class

    '''<summary>
    '''The finance companies, keyed by finance number.
    '''</summary>
    Partial Public Class FinanceCompaniesDataTable
        Inherits TypedTable(Of FinanceCompaniesRow)

        Public Sub New()
            MyBase.New("FinanceCompanies",
                "FinanceNumber Int32 key inc, CompanyName String, Name String, Address String, PostCode String, " &
                "Telephone String, Fax String, Email String, URL String, Comments String")
        End Sub

        Public Function FindByFinanceNumber(ByVal FinanceNumber As Integer) As FinanceCompaniesRow
            Return CType(Me.Rows.Find(New Object() {FinanceNumber}), FinanceCompaniesRow)
        End Function

        Public Function NewFinanceCompaniesRow() As FinanceCompaniesRow
            Return CType(Me.NewRow(), FinanceCompaniesRow)
        End Function

        Public Sub AddFinanceCompaniesRow(ByVal row As FinanceCompaniesRow)
            Me.Rows.Add(row)
        End Sub
    End Class

    Partial Public Class FinanceCompaniesRow
        Inherits TypedRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property FinanceNumber() As Integer
            Get
                Return Me.GetValue(Of Integer)("FinanceNumber")
            End Get
            Set
                Me("FinanceNumber") = value
            End Set
        End Property

        Public Property CompanyName() As String
            Get
                Return Me.GetValue(Of String)("CompanyName")
            End Get
            Set
                Me("CompanyName") = value
            End Set
        End Property

        Public Property Name() As String
            Get
                Return Me.GetValue(Of String)("Name")
            End Get
            Set
                Me("Name") = value
            End Set
        End Property

        Public Property Address() As String
            Get
                Return Me.GetValue(Of String)("Address")
            End Get
            Set
                Me("Address") = value
            End Set
        End Property

        Public Property PostCode() As String
            Get
                Return Me.GetValue(Of String)("PostCode")
            End Get
            Set
                Me("PostCode") = value
            End Set
        End Property

        Public Property Telephone() As String
            Get
                Return Me.GetValue(Of String)("Telephone")
            End Get
            Set
                Me("Telephone") = value
            End Set
        End Property

        Public Property Fax() As String
            Get
                Return Me.GetValue(Of String)("Fax")
            End Get
            Set
                Me("Fax") = value
            End Set
        End Property

        Public Property Email() As String
            Get
                Return Me.GetValue(Of String)("Email")
            End Get
            Set
                Me("Email") = value
            End Set
        End Property

        Public Property URL() As String
            Get
                Return Me.GetValue(Of String)("URL")
            End Get
            Set
                Me("URL") = value
            End Set
        End Property

        Public Property Comments() As String
            Get
                Return Me.GetValue(Of String)("Comments")
            End Get
            Set
                Me("Comments") = value
            End Set
        End Property

        Public Function IsCompanyNameNull() As Boolean
            Return Me.IsNull("CompanyName")
        End Function

        Public Function IsNameNull() As Boolean
            Return Me.IsNull("Name")
        End Function

        Public Function IsAddressNull() As Boolean
            Return Me.IsNull("Address")
        End Function

        Public Function IsTelephoneNull() As Boolean
            Return Me.IsNull("Telephone")
        End Function

        Public Function IsFaxNull() As Boolean
            Return Me.IsNull("Fax")
        End Function

        Public Function IsEmailNull() As Boolean
            Return Me.IsNull("Email")
        End Function

        Public Function IsURLNull() As Boolean
            Return Me.IsNull("URL")
        End Function

        Public Function IsCommentsNull() As Boolean
            Return Me.IsNull("Comments")
        End Function
    End Class

    '''<summary>
    '''Northern Ireland import details per stock vehicle, keyed by stock number.
    '''</summary>
    Partial Public Class NIDealerDataTable
        Inherits TypedTable(Of NIDealerRow)

        Public Sub New()
            MyBase.New("NIDealer",
                "StockNumber Int32 key, FromPort String, ToPort String, DepartureDate DateTime, " &
                "ArrivalDate DateTime, DeliveryAddress String, DeliveryAddressPostCode String, " &
                "ModeOfTransport String, DVLALogBookRefNo String, RevaluationFigure Decimal, " &
                "RevaluationDate DateTime, RevaluationReason String")
        End Sub

        Public Function FindByStockNumber(ByVal StockNumber As Integer) As NIDealerRow
            Return CType(Me.Rows.Find(New Object() {StockNumber}), NIDealerRow)
        End Function
    End Class

    Partial Public Class NIDealerRow
        Inherits TypedRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property StockNumber() As Integer
            Get
                Return Me.GetValue(Of Integer)("StockNumber")
            End Get
            Set
                Me("StockNumber") = value
            End Set
        End Property

        Public Property FromPort() As String
            Get
                Return Me.GetValue(Of String)("FromPort")
            End Get
            Set
                Me("FromPort") = value
            End Set
        End Property

        Public Property ToPort() As String
            Get
                Return Me.GetValue(Of String)("ToPort")
            End Get
            Set
                Me("ToPort") = value
            End Set
        End Property

        Public Property DepartureDate() As Date
            Get
                Return Me.GetValue(Of Date)("DepartureDate")
            End Get
            Set
                Me("DepartureDate") = value
            End Set
        End Property

        Public Property ArrivalDate() As Date
            Get
                Return Me.GetValue(Of Date)("ArrivalDate")
            End Get
            Set
                Me("ArrivalDate") = value
            End Set
        End Property

        Public Property DeliveryAddress() As String
            Get
                Return Me.GetValue(Of String)("DeliveryAddress")
            End Get
            Set
                Me("DeliveryAddress") = value
            End Set
        End Property

        Public Property DeliveryAddressPostCode() As String
            Get
                Return Me.GetValue(Of String)("DeliveryAddressPostCode")
            End Get
            Set
                Me("DeliveryAddressPostCode") = value
            End Set
        End Property

        Public Property ModeOfTransport() As String
            Get
                Return Me.GetValue(Of String)("ModeOfTransport")
            End Get
            Set
                Me("ModeOfTransport") = value
            End Set
        End Property

        Public Property DVLALogBookRefNo() As String
            Get
                Return Me.GetValue(Of String)("DVLALogBookRefNo")
            End Get
            Set
                Me("DVLALogBookRefNo") = value
            End Set
        End Property

        Public Property RevaluationFigure() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("RevaluationFigure")
            End Get
            Set
                Me("RevaluationFigure") = value
            End Set
        End Property

        Public Property RevaluationDate() As Date
            Get
                Return Me.GetValue(Of Date)("RevaluationDate")
            End Get
            Set
                Me("RevaluationDate") = value
            End Set
        End Property

        Public Property RevaluationReason() As String
            Get
                Return Me.GetValue(Of String)("RevaluationReason")
            End Get
            Set
                Me("RevaluationReason") = value
            End Set
        End Property

        Public Function IsRevaluationFigureNull() As Boolean
            Return Me.IsNull("RevaluationFigure")
        End Function
    End Class

    '''<summary>
    '''The dealers' passwords, kept on the SQL Server (MTADB), keyed by id.
    '''</summary>
    Partial Public Class UserPasswordsDataTable
        Inherits TypedTable(Of UserPasswordsRow)

        Public Sub New()
            MyBase.New("UserPasswords",
                "id Int32 key auto, DealerId Int32, CompanyName String, CreatedOn DateTime, EmailAddress String, " &
                "Password String, CashBookPassword String, VRN String")
        End Sub

        Public Function FindByid(ByVal id As Integer) As UserPasswordsRow
            Return CType(Me.Rows.Find(New Object() {id}), UserPasswordsRow)
        End Function
    End Class

    Partial Public Class UserPasswordsRow
        Inherits TypedRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property DealerId() As Integer
            Get
                Return Me.GetValue(Of Integer)("DealerId")
            End Get
            Set
                Me("DealerId") = value
            End Set
        End Property

        Public Property CompanyName() As String
            Get
                Return Me.GetValue(Of String)("CompanyName")
            End Get
            Set
                Me("CompanyName") = value
            End Set
        End Property

        Public Property CreatedOn() As Date
            Get
                Return Me.GetValue(Of Date)("CreatedOn")
            End Get
            Set
                Me("CreatedOn") = value
            End Set
        End Property

        Public Property EmailAddress() As String
            Get
                Return Me.GetValue(Of String)("EmailAddress")
            End Get
            Set
                Me("EmailAddress") = value
            End Set
        End Property

        Public Property Password() As String
            Get
                Return Me.GetValue(Of String)("Password")
            End Get
            Set
                Me("Password") = value
            End Set
        End Property

        Public Property VRN() As String
            Get
                Return Me.GetValue(Of String)("VRN")
            End Get
            Set
                Me("VRN") = value
            End Set
        End Property

        Public Sub SetCashBookPasswordNull()
            Me("CashBookPassword") = Global.System.Convert.DBNull
        End Sub
    End Class

    '''<summary>
    '''The warranty types, keyed by name.
    '''</summary>
    Partial Public Class WarrantyDataTable
        Inherits TypedTable(Of WarrantyRow)

        Public Sub New()
            MyBase.New("Warranty",
                "WarrantyType String key, Company String, DealerCost Decimal, DealerPrice Decimal, VAT String")
        End Sub

        Public Function FindByWarrantyType(ByVal WarrantyType As String) As WarrantyRow
            Return CType(Me.Rows.Find(New Object() {WarrantyType}), WarrantyRow)
        End Function
    End Class

    Partial Public Class WarrantyRow
        Inherits TypedRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property WarrantyType() As String
            Get
                Return Me.GetValue(Of String)("WarrantyType")
            End Get
            Set
                Me("WarrantyType") = value
            End Set
        End Property

        Public Property Company() As String
            Get
                Return Me.GetValue(Of String)("Company")
            End Get
            Set
                Me("Company") = value
            End Set
        End Property

        Public Property DealerCost() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("DealerCost")
            End Get
            Set
                Me("DealerCost") = value
            End Set
        End Property

        Public Property DealerPrice() As Decimal
            Get
                Return Me.GetValue(Of Decimal)("DealerPrice")
            End Get
            Set
                Me("DealerPrice") = value
            End Set
        End Property

        Public Property VAT() As String
            Get
                Return Me.GetValue(Of String)("VAT")
            End Get
            Set
                Me("VAT") = value
            End Set
        End Property

        Public Function IsDealerCostNull() As Boolean
            Return Me.IsNull("DealerCost")
        End Function

        Public Function IsDealerPriceNull() As Boolean
            Return Me.IsNull("DealerPrice")
        End Function
    End Class
End Class
