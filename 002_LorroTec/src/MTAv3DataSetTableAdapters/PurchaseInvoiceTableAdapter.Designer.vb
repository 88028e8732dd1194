Option Strict Off
Option Explicit On

Namespace MTAv3DataSetTableAdapters
    
    Partial Public Class PurchaseInvoiceTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Insert, true)>  _
        Public Overloads Overridable Function Insert(ByVal StockNumber As Integer, ByVal InStock As Boolean, ByVal SIV As Decimal, ByVal Make As String, ByVal Model As String, ByVal Details As String, ByVal Reg As String, ByVal Supplier_ID As Integer, ByVal DateOfPurchase As Global.System.Nullable(Of Date), ByVal StaffPurchaserName As String, ByVal PXForVehicleStockNumber As Global.System.Nullable(Of Integer), ByVal Dealer_ID As Global.System.Nullable(Of Integer), ByVal CompanyName As String, ByVal PostCode As String, ByVal Telephone As String, ByVal Fax As String, ByVal URL As String, ByVal Email As String, ByVal Mobile As String, ByVal Dealer_VATNumber As String, ByVal Dealer_CompanyNumber As String, ByVal Supplier_Name As String, ByVal Supplier_CompanyName As String, ByVal Supplier_Telephone As String, ByVal Supplier_Fax As String, ByVal Supplier_Mobile As String, ByVal Supplier_Email As String, ByVal Address1 As String, ByVal Address2 As String, ByVal Address3 As String, ByVal Address4 As String, ByVal Address5 As String, ByVal Supplier_URL As String, ByVal Plate As String, ByVal ChassisNumber As String, ByVal EngineNumber As String, ByVal TradePrice As Global.System.Nullable(Of Decimal), ByVal Price As Global.System.Nullable(Of Decimal), ByVal VATQualifying As Boolean, ByVal VATRate As Global.System.Nullable(Of Decimal), ByVal Public_Comments As String, ByVal DOR As Global.System.Nullable(Of Date), ByVal Colour As String, ByVal Mileage As Global.System.Nullable(Of Integer), ByVal Private_Comments As String, ByVal CC As String, ByVal SEATS As String, ByVal DESC As String, ByVal FUEL As String, ByVal FORWARD_GEARS_COUNT As String, ByVal DOOR_COUNT As String, ByVal ADDITIONAL_DETAILS As String, ByVal MODELB As Boolean, ByVal MAKEB As Boolean, ByVal CHASSISNUMBERB As Boolean, ByVal ENGINENUMBERB As Boolean, ByVal DORB As Boolean, ByVal COLOURB As Boolean, ByVal CCB As Boolean, ByVal SEATSB As Boolean, ByVal FUELB As Boolean, ByVal DOOR_COUNTB As Boolean, ByVal FORWARD_GEARS_COUNTB As Boolean, ByVal DESCB As Boolean, ByVal PREVIOUS_KEEPERS As String, ByVal Automatic As Boolean, ByVal DRIVER_POSITION As String, ByVal PurchaseInvoiceBottomLineOne As String, ByVal PurchaseInvoiceBottomLineTwo As String, ByVal SupplierAddress As String, ByVal MOTExpiryDate As Global.System.Nullable(Of Date), ByVal HasMOT As Global.System.Nullable(Of Double), ByVal MilesOrKm As String, ByVal OverAllowance As Global.System.Nullable(Of Double), ByVal TradeMargin As Global.System.Nullable(Of Decimal), ByVal RetailMargin As Global.System.Nullable(Of Decimal), ByVal SupplierVATReg As String, ByVal ecm As Boolean, ByVal Supplier_Address1 As String, ByVal Supplier_Address2 As String, ByVal Supplier_Address3 As String, ByVal Supplier_Address4 As String, ByVal Supplier_Address5 As String, ByVal Supplier_PostCode As String, ByVal Imported As Boolean, ByVal Costs As Global.System.Nullable(Of Decimal), ByVal GBtoNI As Global.System.Nullable(Of Integer), ByVal DisposalMethod As String, ByVal InStockDetails As String, ByVal DaysInStock As Global.System.Nullable(Of Integer)) As Integer
            Me.Adapter.InsertCommand.Parameters(0).Value = CType(StockNumber,Integer)
            Me.Adapter.InsertCommand.Parameters(1).Value = CType(InStock,Boolean)
            Me.Adapter.InsertCommand.Parameters(2).Value = CType(SIV,Decimal)
            If (Make Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Make")
            Else
                Me.Adapter.InsertCommand.Parameters(3).Value = CType(Make,String)
            End If
            If (Model Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(4).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(4).Value = CType(Model,String)
            End If
            If (Details Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(5).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(5).Value = CType(Details,String)
            End If
            If (Reg Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Reg")
            Else
                Me.Adapter.InsertCommand.Parameters(6).Value = CType(Reg,String)
            End If
            Me.Adapter.InsertCommand.Parameters(7).Value = CType(Supplier_ID,Integer)
            If (DateOfPurchase.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(8).Value = CType(DateOfPurchase.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(8).Value = Global.System.DBNull.Value
            End If
            If (StaffPurchaserName Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(9).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(9).Value = CType(StaffPurchaserName,String)
            End If
            If (PXForVehicleStockNumber.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(10).Value = CType(PXForVehicleStockNumber.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(10).Value = Global.System.DBNull.Value
            End If
            If (Dealer_ID.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(11).Value = CType(Dealer_ID.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(11).Value = Global.System.DBNull.Value
            End If
            If (CompanyName Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(12).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(12).Value = CType(CompanyName,String)
            End If
            If (PostCode Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(13).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(13).Value = CType(PostCode,String)
            End If
            If (Telephone Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(14).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(14).Value = CType(Telephone,String)
            End If
            If (Fax Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(15).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(15).Value = CType(Fax,String)
            End If
            If (URL Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(16).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(16).Value = CType(URL,String)
            End If
            If (Email Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(17).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(17).Value = CType(Email,String)
            End If
            If (Mobile Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(18).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(18).Value = CType(Mobile,String)
            End If
            If (Dealer_VATNumber Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(19).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(19).Value = CType(Dealer_VATNumber,String)
            End If
            If (Dealer_CompanyNumber Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(20).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(20).Value = CType(Dealer_CompanyNumber,String)
            End If
            If (Supplier_Name Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(21).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(21).Value = CType(Supplier_Name,String)
            End If
            If (Supplier_CompanyName Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(22).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(22).Value = CType(Supplier_CompanyName,String)
            End If
            If (Supplier_Telephone Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(23).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(23).Value = CType(Supplier_Telephone,String)
            End If
            If (Supplier_Fax Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(24).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(24).Value = CType(Supplier_Fax,String)
            End If
            If (Supplier_Mobile Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(25).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(25).Value = CType(Supplier_Mobile,String)
            End If
            If (Supplier_Email Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(26).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(26).Value = CType(Supplier_Email,String)
            End If
            If (Address1 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(27).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(27).Value = CType(Address1,String)
            End If
            If (Address2 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(28).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(28).Value = CType(Address2,String)
            End If
            If (Address3 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(29).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(29).Value = CType(Address3,String)
            End If
            If (Address4 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(30).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(30).Value = CType(Address4,String)
            End If
            If (Address5 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(31).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(31).Value = CType(Address5,String)
            End If
            If (Supplier_URL Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(32).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(32).Value = CType(Supplier_URL,String)
            End If
            If (Plate Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(33).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(33).Value = CType(Plate,String)
            End If
            If (ChassisNumber Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(34).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(34).Value = CType(ChassisNumber,String)
            End If
            If (EngineNumber Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(35).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(35).Value = CType(EngineNumber,String)
            End If
            If (TradePrice.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(36).Value = CType(TradePrice.Value,Decimal)
            Else
                Me.Adapter.InsertCommand.Parameters(36).Value = Global.System.DBNull.Value
            End If
            If (Price.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(37).Value = CType(Price.Value,Decimal)
            Else
                Me.Adapter.InsertCommand.Parameters(37).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.InsertCommand.Parameters(38).Value = CType(VATQualifying,Boolean)
            If (VATRate.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(39).Value = CType(VATRate.Value,Decimal)
            Else
                Me.Adapter.InsertCommand.Parameters(39).Value = Global.System.DBNull.Value
            End If
            If (Public_Comments Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(40).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(40).Value = CType(Public_Comments,String)
            End If
            If (DOR.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(41).Value = CType(DOR.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(41).Value = Global.System.DBNull.Value
            End If
            If (Colour Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(42).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(42).Value = CType(Colour,String)
            End If
            If (Mileage.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(43).Value = CType(Mileage.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(43).Value = Global.System.DBNull.Value
            End If
            If (Private_Comments Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(44).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(44).Value = CType(Private_Comments,String)
            End If
            If (CC Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(45).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(45).Value = CType(CC,String)
            End If
            If (SEATS Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(46).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(46).Value = CType(SEATS,String)
            End If
            If (DESC Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(47).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(47).Value = CType(DESC,String)
            End If
            If (FUEL Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(48).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(48).Value = CType(FUEL,String)
            End If
            If (FORWARD_GEARS_COUNT Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(49).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(49).Value = CType(FORWARD_GEARS_COUNT,String)
            End If
            If (DOOR_COUNT Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(50).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(50).Value = CType(DOOR_COUNT,String)
            End If
            If (ADDITIONAL_DETAILS Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(51).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(51).Value = CType(ADDITIONAL_DETAILS,String)
            End If
            Me.Adapter.InsertCommand.Parameters(52).Value = CType(MODELB,Boolean)
            Me.Adapter.InsertCommand.Parameters(53).Value = CType(MAKEB,Boolean)
            Me.Adapter.InsertCommand.Parameters(54).Value = CType(CHASSISNUMBERB,Boolean)
            Me.Adapter.InsertCommand.Parameters(55).Value = CType(ENGINENUMBERB,Boolean)
            Me.Adapter.InsertCommand.Parameters(56).Value = CType(DORB,Boolean)
            Me.Adapter.InsertCommand.Parameters(57).Value = CType(COLOURB,Boolean)
            Me.Adapter.InsertCommand.Parameters(58).Value = CType(CCB,Boolean)
            Me.Adapter.InsertCommand.Parameters(59).Value = CType(SEATSB,Boolean)
            Me.Adapter.InsertCommand.Parameters(60).Value = CType(FUELB,Boolean)
            Me.Adapter.InsertCommand.Parameters(61).Value = CType(DOOR_COUNTB,Boolean)
            Me.Adapter.InsertCommand.Parameters(62).Value = CType(FORWARD_GEARS_COUNTB,Boolean)
            Me.Adapter.InsertCommand.Parameters(63).Value = CType(DESCB,Boolean)
            If (PREVIOUS_KEEPERS Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(64).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(64).Value = CType(PREVIOUS_KEEPERS,String)
            End If
            Me.Adapter.InsertCommand.Parameters(65).Value = CType(Automatic,Boolean)
            If (DRIVER_POSITION Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(66).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(66).Value = CType(DRIVER_POSITION,String)
            End If
            If (PurchaseInvoiceBottomLineOne Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(67).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(67).Value = CType(PurchaseInvoiceBottomLineOne,String)
            End If
            If (PurchaseInvoiceBottomLineTwo Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(68).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(68).Value = CType(PurchaseInvoiceBottomLineTwo,String)
            End If
            If (SupplierAddress Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(69).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(69).Value = CType(SupplierAddress,String)
            End If
            If (MOTExpiryDate.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(70).Value = CType(MOTExpiryDate.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(70).Value = Global.System.DBNull.Value
            End If
            If (HasMOT.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(71).Value = CType(HasMOT.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(71).Value = Global.System.DBNull.Value
            End If
            If (MilesOrKm Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(72).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(72).Value = CType(MilesOrKm,String)
            End If
            If (OverAllowance.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(73).Value = CType(OverAllowance.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(73).Value = Global.System.DBNull.Value
            End If
            If (TradeMargin.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(74).Value = CType(TradeMargin.Value,Decimal)
            Else
                Me.Adapter.InsertCommand.Parameters(74).Value = Global.System.DBNull.Value
            End If
            If (RetailMargin.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(75).Value = CType(RetailMargin.Value,Decimal)
            Else
                Me.Adapter.InsertCommand.Parameters(75).Value = Global.System.DBNull.Value
            End If
            If (SupplierVATReg Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(76).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(76).Value = CType(SupplierVATReg,String)
            End If
            Me.Adapter.InsertCommand.Parameters(77).Value = CType(ecm,Boolean)
            If (Supplier_Address1 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(78).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(78).Value = CType(Supplier_Address1,String)
            End If
            If (Supplier_Address2 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(79).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(79).Value = CType(Supplier_Address2,String)
            End If
            If (Supplier_Address3 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(80).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(80).Value = CType(Supplier_Address3,String)
            End If
            If (Supplier_Address4 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(81).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(81).Value = CType(Supplier_Address4,String)
            End If
            If (Supplier_Address5 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(82).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(82).Value = CType(Supplier_Address5,String)
            End If
            If (Supplier_PostCode Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(83).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(83).Value = CType(Supplier_PostCode,String)
            End If
            Me.Adapter.InsertCommand.Parameters(84).Value = CType(Imported,Boolean)
            If (Costs.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(85).Value = CType(Costs.Value,Decimal)
            Else
                Me.Adapter.InsertCommand.Parameters(85).Value = Global.System.DBNull.Value
            End If
            If (GBtoNI.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(86).Value = CType(GBtoNI.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(86).Value = Global.System.DBNull.Value
            End If
            If (DisposalMethod Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(87).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(87).Value = CType(DisposalMethod,String)
            End If
            If (InStockDetails Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(88).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(88).Value = CType(InStockDetails,String)
            End If
            If (DaysInStock.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(89).Value = CType(DaysInStock.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(89).Value = Global.System.DBNull.Value
            End If
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.InsertCommand.Connection.State
            If ((Me.Adapter.InsertCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.InsertCommand.Connection.Open
            End If
            Try 
                Dim returnValue As Integer = Me.Adapter.InsertCommand.ExecuteNonQuery
                Return returnValue
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.InsertCommand.Connection.Close
                End If
            End Try
        End Function
        
    End Class
    
End Namespace
