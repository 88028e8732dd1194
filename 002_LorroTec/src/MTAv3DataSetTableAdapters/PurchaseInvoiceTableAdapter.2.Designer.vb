Namespace MTAv3DataSetTableAdapters
    
    Partial Public Class PurchaseInvoiceTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, true)>  _
        Public Overloads Overridable Function Update(ByVal StockNumber As Integer, ByVal InStock As Boolean, ByVal SIV As Decimal, ByVal Make As String, ByVal Model As String, ByVal Details As String, ByVal Reg As String, ByVal Supplier_ID As Integer, ByVal DateOfPurchase As Global.System.Nullable(Of Date), ByVal StaffPurchaserName As String, ByVal PXForVehicleStockNumber As Global.System.Nullable(Of Integer), ByVal Dealer_ID As Global.System.Nullable(Of Integer), ByVal CompanyName As String, ByVal PostCode As String, ByVal Telephone As String, ByVal Fax As String, ByVal URL As String, ByVal Email As String, ByVal Mobile As String, ByVal Dealer_VATNumber As String, ByVal Dealer_CompanyNumber As String, ByVal Supplier_Name As String, ByVal Supplier_CompanyName As String, ByVal Supplier_Telephone As String, ByVal Supplier_Fax As String, ByVal Supplier_Mobile As String, ByVal Supplier_Email As String, ByVal Address1 As String, ByVal Address2 As String, ByVal Address3 As String, ByVal Address4 As String, ByVal Address5 As String, ByVal Supplier_URL As String, ByVal Plate As String, ByVal ChassisNumber As String, ByVal EngineNumber As String, ByVal TradePrice As Global.System.Nullable(Of Decimal), ByVal Price As Global.System.Nullable(Of Decimal), ByVal VATQualifying As Boolean, ByVal VATRate As Global.System.Nullable(Of Decimal), ByVal Public_Comments As String, ByVal DOR As Global.System.Nullable(Of Date), ByVal Colour As String, ByVal Mileage As Global.System.Nullable(Of Integer), ByVal Private_Comments As String, ByVal CC As String, ByVal SEATS As String, ByVal DESC As String, ByVal FUEL As String, ByVal FORWARD_GEARS_COUNT As String, ByVal DOOR_COUNT As String, ByVal ADDITIONAL_DETAILS As String, ByVal MODELB As Boolean, ByVal MAKEB As Boolean, ByVal CHASSISNUMBERB As Boolean, ByVal ENGINENUMBERB As Boolean, ByVal DORB As Boolean, ByVal COLOURB As Boolean, ByVal CCB As Boolean, ByVal SEATSB As Boolean, ByVal FUELB As Boolean, ByVal DOOR_COUNTB As Boolean, ByVal FORWARD_GEARS_COUNTB As Boolean, ByVal DESCB As Boolean, ByVal PREVIOUS_KEEPERS As String, ByVal Automatic As Boolean, ByVal DRIVER_POSITION As String, ByVal PurchaseInvoiceBottomLineOne As String, ByVal PurchaseInvoiceBottomLineTwo As String, ByVal SupplierAddress As String, ByVal MOTExpiryDate As Global.System.Nullable(Of Date), ByVal HasMOT As Global.System.Nullable(Of Double), ByVal MilesOrKm As String, ByVal OverAllowance As Global.System.Nullable(Of Double), ByVal TradeMargin As Global.System.Nullable(Of Decimal), ByVal RetailMargin As Global.System.Nullable(Of Decimal), ByVal SupplierVATReg As String, ByVal ecm As Boolean, ByVal Supplier_Address1 As String, ByVal Supplier_Address2 As String, ByVal Supplier_Address3 As String, ByVal Supplier_Address4 As String, ByVal Supplier_Address5 As String, ByVal Supplier_PostCode As String, ByVal Imported As Boolean, ByVal Costs As Global.System.Nullable(Of Decimal), ByVal GBtoNI As Global.System.Nullable(Of Integer), ByVal DisposalMethod As String, ByVal InStockDetails As String, ByVal DaysInStock As Global.System.Nullable(Of Integer), ByVal Original_StockNumber As Integer, ByVal Original_InStock As Boolean, ByVal Original_SIV As Decimal, ByVal Original_Make As String, ByVal Original_Model As String, ByVal Original_Details As String, ByVal Original_Reg As String, ByVal Original_Supplier_ID As Integer, ByVal Original_DateOfPurchase As Global.System.Nullable(Of Date), ByVal Original_StaffPurchaserName As String, ByVal Original_PXForVehicleStockNumber As Global.System.Nullable(Of Integer), ByVal Original_Dealer_ID As Global.System.Nullable(Of Integer), ByVal Original_CompanyName As String, ByVal Original_PostCode As String, ByVal Original_Telephone As String, ByVal Original_Fax As String, ByVal Original_URL As String, ByVal Original_Email As String, ByVal Original_Mobile As String, ByVal Original_Dealer_VATNumber As String, ByVal Original_Dealer_CompanyNumber As String, ByVal Original_Supplier_Name As String, ByVal Original_Supplier_CompanyName As String, ByVal Original_Supplier_Telephone As String, ByVal Original_Supplier_Fax As String, ByVal Original_Supplier_Mobile As String, ByVal Original_Supplier_Email As String, ByVal Original_Address1 As String, ByVal Original_Address2 As String, ByVal Original_Address3 As String, ByVal Original_Address4 As String, ByVal Original_Address5 As String, ByVal Original_Supplier_URL As String, ByVal Original_Plate As String, ByVal Original_ChassisNumber As String, ByVal Original_EngineNumber As String, ByVal Original_TradePrice As Global.System.Nullable(Of Decimal), ByVal Original_Price As Global.System.Nullable(Of Decimal), ByVal Original_VATQualifying As Boolean, ByVal Original_VATRate As Global.System.Nullable(Of Decimal), ByVal Original_DOR As Global.System.Nullable(Of Date), ByVal Original_Colour As String, ByVal Original_Mileage As Global.System.Nullable(Of Integer), ByVal Original_CC As String, ByVal Original_SEATS As String, ByVal Original_DESC As String, ByVal Original_FUEL As String, ByVal Original_FORWARD_GEARS_COUNT As String, ByVal Original_DOOR_COUNT As String, ByVal Original_MODELB As Boolean, ByVal Original_MAKEB As Boolean, ByVal Original_CHASSISNUMBERB As Boolean, ByVal Original_ENGINENUMBERB As Boolean, ByVal Original_DORB As Boolean, ByVal Original_COLOURB As Boolean, ByVal Original_CCB As Boolean, ByVal Original_SEATSB As Boolean, ByVal Original_FUELB As Boolean, ByVal Original_DOOR_COUNTB As Boolean, ByVal Original_FORWARD_GEARS_COUNTB As Boolean, ByVal Original_DESCB As Boolean, ByVal Original_PREVIOUS_KEEPERS As String, ByVal Original_Automatic As Boolean, ByVal Original_DRIVER_POSITION As String, ByVal Original_PurchaseInvoiceBottomLineOne As String, ByVal Original_PurchaseInvoiceBottomLineTwo As String, ByVal Original_SupplierAddress As String, ByVal Original_MOTExpiryDate As Global.System.Nullable(Of Date), ByVal Original_HasMOT As Global.System.Nullable(Of Double), ByVal Original_MilesOrKm As String, ByVal Original_OverAllowance As Global.System.Nullable(Of Double), ByVal Original_TradeMargin As Global.System.Nullable(Of Decimal), ByVal Original_RetailMargin As Global.System.Nullable(Of Decimal), ByVal Original_SupplierVATReg As String, ByVal Original_ecm As Boolean, ByVal Original_Supplier_Address1 As String, ByVal Original_Supplier_Address2 As String, ByVal Original_Supplier_Address3 As String, ByVal Original_Supplier_Address4 As String, ByVal Original_Supplier_Address5 As String, ByVal Original_Supplier_PostCode As String, ByVal Original_Imported As Boolean, ByVal Original_Costs As Global.System.Nullable(Of Decimal), ByVal Original_GBtoNI As Global.System.Nullable(Of Integer), ByVal Original_DisposalMethod As String, ByVal Original_InStockDetails As String, ByVal Original_DaysInStock As Global.System.Nullable(Of Integer)) As Integer
            Me.Adapter.UpdateCommand.Parameters(0).Value = CType(StockNumber,Integer)
            Me.Adapter.UpdateCommand.Parameters(1).Value = CType(InStock,Boolean)
            Me.Adapter.UpdateCommand.Parameters(2).Value = CType(SIV,Decimal)
            If (Make Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Make")
            Else
                Me.Adapter.UpdateCommand.Parameters(3).Value = CType(Make,String)
            End If
            If (Model Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(4).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(4).Value = CType(Model,String)
            End If
            If (Details Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(5).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(5).Value = CType(Details,String)
            End If
            If (Reg Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Reg")
            Else
                Me.Adapter.UpdateCommand.Parameters(6).Value = CType(Reg,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(7).Value = CType(Supplier_ID,Integer)
            If (DateOfPurchase.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(8).Value = CType(DateOfPurchase.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(8).Value = Global.System.DBNull.Value
            End If
            If (StaffPurchaserName Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(9).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(9).Value = CType(StaffPurchaserName,String)
            End If
            If (PXForVehicleStockNumber.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(10).Value = CType(PXForVehicleStockNumber.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(10).Value = Global.System.DBNull.Value
            End If
            If (Dealer_ID.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(11).Value = CType(Dealer_ID.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(11).Value = Global.System.DBNull.Value
            End If
            If (CompanyName Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(12).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(12).Value = CType(CompanyName,String)
            End If
            If (PostCode Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(13).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(13).Value = CType(PostCode,String)
            End If
            If (Telephone Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(14).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(14).Value = CType(Telephone,String)
            End If
            If (Fax Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(15).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(15).Value = CType(Fax,String)
            End If
            If (URL Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(16).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(16).Value = CType(URL,String)
            End If
            If (Email Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(17).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(17).Value = CType(Email,String)
            End If
            If (Mobile Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(18).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(18).Value = CType(Mobile,String)
            End If
            If (Dealer_VATNumber Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(19).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(19).Value = CType(Dealer_VATNumber,String)
            End If
            If (Dealer_CompanyNumber Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(20).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(20).Value = CType(Dealer_CompanyNumber,String)
            End If
            If (Supplier_Name Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(21).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(21).Value = CType(Supplier_Name,String)
            End If
            If (Supplier_CompanyName Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(22).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(22).Value = CType(Supplier_CompanyName,String)
            End If
            If (Supplier_Telephone Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(23).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(23).Value = CType(Supplier_Telephone,String)
            End If
            If (Supplier_Fax Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(24).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(24).Value = CType(Supplier_Fax,String)
            End If
            If (Supplier_Mobile Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(25).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(25).Value = CType(Supplier_Mobile,String)
            End If
            If (Supplier_Email Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(26).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(26).Value = CType(Supplier_Email,String)
            End If
            If (Address1 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(27).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(27).Value = CType(Address1,String)
            End If
            If (Address2 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(28).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(28).Value = CType(Address2,String)
            End If
            If (Address3 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(29).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(29).Value = CType(Address3,String)
            End If
            If (Address4 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(30).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(30).Value = CType(Address4,String)
            End If
            If (Address5 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(31).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(31).Value = CType(Address5,String)
            End If
            If (Supplier_URL Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(32).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(32).Value = CType(Supplier_URL,String)
            End If
            If (Plate Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(33).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(33).Value = CType(Plate,String)
            End If
            If (ChassisNumber Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(34).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(34).Value = CType(ChassisNumber,String)
            End If
            If (EngineNumber Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(35).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(35).Value = CType(EngineNumber,String)
            End If
            If (TradePrice.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(36).Value = CType(TradePrice.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(36).Value = Global.System.DBNull.Value
            End If
            If (Price.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(37).Value = CType(Price.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(37).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(38).Value = CType(VATQualifying,Boolean)
            If (VATRate.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(39).Value = CType(VATRate.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(39).Value = Global.System.DBNull.Value
            End If
            If (Public_Comments Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(40).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(40).Value = CType(Public_Comments,String)
            End If
            If (DOR.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(41).Value = CType(DOR.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(41).Value = Global.System.DBNull.Value
            End If
            If (Colour Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(42).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(42).Value = CType(Colour,String)
            End If
            If (Mileage.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(43).Value = CType(Mileage.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(43).Value = Global.System.DBNull.Value
            End If
            If (Private_Comments Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(44).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(44).Value = CType(Private_Comments,String)
            End If
            If (CC Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(45).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(45).Value = CType(CC,String)
            End If
            If (SEATS Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(46).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(46).Value = CType(SEATS,String)
            End If
            If (DESC Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(47).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(47).Value = CType(DESC,String)
            End If
            If (FUEL Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(48).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(48).Value = CType(FUEL,String)
            End If
            If (FORWARD_GEARS_COUNT Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(49).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(49).Value = CType(FORWARD_GEARS_COUNT,String)
            End If
            If (DOOR_COUNT Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(50).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(50).Value = CType(DOOR_COUNT,String)
            End If
            If (ADDITIONAL_DETAILS Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(51).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(51).Value = CType(ADDITIONAL_DETAILS,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(52).Value = CType(MODELB,Boolean)
            Me.Adapter.UpdateCommand.Parameters(53).Value = CType(MAKEB,Boolean)
            Me.Adapter.UpdateCommand.Parameters(54).Value = CType(CHASSISNUMBERB,Boolean)
            Me.Adapter.UpdateCommand.Parameters(55).Value = CType(ENGINENUMBERB,Boolean)
            Me.Adapter.UpdateCommand.Parameters(56).Value = CType(DORB,Boolean)
            Me.Adapter.UpdateCommand.Parameters(57).Value = CType(COLOURB,Boolean)
            Me.Adapter.UpdateCommand.Parameters(58).Value = CType(CCB,Boolean)
            Me.Adapter.UpdateCommand.Parameters(59).Value = CType(SEATSB,Boolean)
            Me.Adapter.UpdateCommand.Parameters(60).Value = CType(FUELB,Boolean)
            Me.Adapter.UpdateCommand.Parameters(61).Value = CType(DOOR_COUNTB,Boolean)
            Me.Adapter.UpdateCommand.Parameters(62).Value = CType(FORWARD_GEARS_COUNTB,Boolean)
            Me.Adapter.UpdateCommand.Parameters(63).Value = CType(DESCB,Boolean)
            If (PREVIOUS_KEEPERS Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(64).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(64).Value = CType(PREVIOUS_KEEPERS,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(65).Value = CType(Automatic,Boolean)
            If (DRIVER_POSITION Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(66).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(66).Value = CType(DRIVER_POSITION,String)
            End If
            If (PurchaseInvoiceBottomLineOne Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(67).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(67).Value = CType(PurchaseInvoiceBottomLineOne,String)
            End If
            If (PurchaseInvoiceBottomLineTwo Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(68).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(68).Value = CType(PurchaseInvoiceBottomLineTwo,String)
            End If
            If (SupplierAddress Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(69).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(69).Value = CType(SupplierAddress,String)
            End If
            If (MOTExpiryDate.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(70).Value = CType(MOTExpiryDate.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(70).Value = Global.System.DBNull.Value
            End If
            If (HasMOT.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(71).Value = CType(HasMOT.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(71).Value = Global.System.DBNull.Value
            End If
            If (MilesOrKm Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(72).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(72).Value = CType(MilesOrKm,String)
            End If
            If (OverAllowance.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(73).Value = CType(OverAllowance.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(73).Value = Global.System.DBNull.Value
            End If
            If (TradeMargin.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(74).Value = CType(TradeMargin.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(74).Value = Global.System.DBNull.Value
            End If
            If (RetailMargin.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(75).Value = CType(RetailMargin.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(75).Value = Global.System.DBNull.Value
            End If
            If (SupplierVATReg Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(76).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(76).Value = CType(SupplierVATReg,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(77).Value = CType(ecm,Boolean)
            If (Supplier_Address1 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(78).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(78).Value = CType(Supplier_Address1,String)
            End If
            If (Supplier_Address2 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(79).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(79).Value = CType(Supplier_Address2,String)
            End If
            If (Supplier_Address3 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(80).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(80).Value = CType(Supplier_Address3,String)
            End If
            If (Supplier_Address4 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(81).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(81).Value = CType(Supplier_Address4,String)
            End If
            If (Supplier_Address5 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(82).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(82).Value = CType(Supplier_Address5,String)
            End If
            If (Supplier_PostCode Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(83).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(83).Value = CType(Supplier_PostCode,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(84).Value = CType(Imported,Boolean)
            If (Costs.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(85).Value = CType(Costs.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(85).Value = Global.System.DBNull.Value
            End If
            If (GBtoNI.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(86).Value = CType(GBtoNI.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(86).Value = Global.System.DBNull.Value
            End If
            If (DisposalMethod Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(87).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(87).Value = CType(DisposalMethod,String)
            End If
            If (InStockDetails Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(88).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(88).Value = CType(InStockDetails,String)
            End If
            If (DaysInStock.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(89).Value = CType(DaysInStock.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(89).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(90).Value = CType(Original_StockNumber,Integer)
            Me.Adapter.UpdateCommand.Parameters(91).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(92).Value = CType(Original_InStock,Boolean)
            Me.Adapter.UpdateCommand.Parameters(93).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(94).Value = CType(Original_SIV,Decimal)
            If (Original_Make Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Make")
            Else
                Me.Adapter.UpdateCommand.Parameters(95).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(96).Value = CType(Original_Make,String)
            End If
            If (Original_Model Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(97).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(98).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(97).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(98).Value = CType(Original_Model,String)
            End If
            If (Original_Details Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(99).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(100).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(99).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(100).Value = CType(Original_Details,String)
            End If
            If (Original_Reg Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Reg")
            Else
                Me.Adapter.UpdateCommand.Parameters(101).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(102).Value = CType(Original_Reg,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(103).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(104).Value = CType(Original_Supplier_ID,Integer)
            If (Original_DateOfPurchase.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(105).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(106).Value = CType(Original_DateOfPurchase.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(105).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(106).Value = Global.System.DBNull.Value
            End If
            If (Original_StaffPurchaserName Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(107).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(108).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(107).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(108).Value = CType(Original_StaffPurchaserName,String)
            End If
            If (Original_PXForVehicleStockNumber.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(109).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(110).Value = CType(Original_PXForVehicleStockNumber.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(109).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(110).Value = Global.System.DBNull.Value
            End If
            If (Original_Dealer_ID.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(111).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(112).Value = CType(Original_Dealer_ID.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(111).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(112).Value = Global.System.DBNull.Value
            End If
            If (Original_CompanyName Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(113).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(114).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(113).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(114).Value = CType(Original_CompanyName,String)
            End If
            If (Original_PostCode Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(115).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(116).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(115).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(116).Value = CType(Original_PostCode,String)
            End If
            If (Original_Telephone Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(117).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(118).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(117).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(118).Value = CType(Original_Telephone,String)
            End If
            If (Original_Fax Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(119).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(120).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(119).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(120).Value = CType(Original_Fax,String)
            End If
            If (Original_URL Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(121).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(122).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(121).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(122).Value = CType(Original_URL,String)
            End If
            If (Original_Email Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(123).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(124).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(123).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(124).Value = CType(Original_Email,String)
            End If
            If (Original_Mobile Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(125).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(126).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(125).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(126).Value = CType(Original_Mobile,String)
            End If
            If (Original_Dealer_VATNumber Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(127).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(128).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(127).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(128).Value = CType(Original_Dealer_VATNumber,String)
            End If
            If (Original_Dealer_CompanyNumber Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(129).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(130).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(129).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(130).Value = CType(Original_Dealer_CompanyNumber,String)
            End If
            If (Original_Supplier_Name Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(131).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(132).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(131).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(132).Value = CType(Original_Supplier_Name,String)
            End If
            If (Original_Supplier_CompanyName Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(133).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(134).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(133).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(134).Value = CType(Original_Supplier_CompanyName,String)
            End If
            If (Original_Supplier_Telephone Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(135).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(136).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(135).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(136).Value = CType(Original_Supplier_Telephone,String)
            End If
            If (Original_Supplier_Fax Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(137).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(138).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(137).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(138).Value = CType(Original_Supplier_Fax,String)
            End If
            If (Original_Supplier_Mobile Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(139).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(140).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(139).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(140).Value = CType(Original_Supplier_Mobile,String)
            End If
            If (Original_Supplier_Email Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(141).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(142).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(141).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(142).Value = CType(Original_Supplier_Email,String)
            End If
            If (Original_Address1 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(143).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(144).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(143).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(144).Value = CType(Original_Address1,String)
            End If
            If (Original_Address2 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(145).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(146).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(145).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(146).Value = CType(Original_Address2,String)
            End If
            If (Original_Address3 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(147).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(148).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(147).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(148).Value = CType(Original_Address3,String)
            End If
            If (Original_Address4 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(149).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(150).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(149).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(150).Value = CType(Original_Address4,String)
            End If
            If (Original_Address5 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(151).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(152).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(151).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(152).Value = CType(Original_Address5,String)
            End If
            If (Original_Supplier_URL Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(153).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(154).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(153).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(154).Value = CType(Original_Supplier_URL,String)
            End If
            If (Original_Plate Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(155).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(156).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(155).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(156).Value = CType(Original_Plate,String)
            End If
            If (Original_ChassisNumber Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(157).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(158).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(157).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(158).Value = CType(Original_ChassisNumber,String)
            End If
            If (Original_EngineNumber Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(159).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(160).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(159).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(160).Value = CType(Original_EngineNumber,String)
            End If
            If (Original_TradePrice.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(161).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(162).Value = CType(Original_TradePrice.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(161).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(162).Value = Global.System.DBNull.Value
            End If
            If (Original_Price.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(163).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(164).Value = CType(Original_Price.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(163).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(164).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(165).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(166).Value = CType(Original_VATQualifying,Boolean)
            If (Original_VATRate.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(167).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(168).Value = CType(Original_VATRate.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(167).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(168).Value = Global.System.DBNull.Value
            End If
            If (Original_DOR.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(169).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(170).Value = CType(Original_DOR.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(169).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(170).Value = Global.System.DBNull.Value
            End If
            If (Original_Colour Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(171).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(172).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(171).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(172).Value = CType(Original_Colour,String)
            End If
            If (Original_Mileage.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(173).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(174).Value = CType(Original_Mileage.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(173).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(174).Value = Global.System.DBNull.Value
            End If
            If (Original_CC Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(175).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(176).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(175).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(176).Value = CType(Original_CC,String)
            End If
            If (Original_SEATS Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(177).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(178).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(177).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(178).Value = CType(Original_SEATS,String)
            End If
            If (Original_DESC Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(179).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(180).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(179).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(180).Value = CType(Original_DESC,String)
            End If
            If (Original_FUEL Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(181).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(182).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(181).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(182).Value = CType(Original_FUEL,String)
            End If
            If (Original_FORWARD_GEARS_COUNT Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(183).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(184).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(183).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(184).Value = CType(Original_FORWARD_GEARS_COUNT,String)
            End If
            If (Original_DOOR_COUNT Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(185).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(186).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(185).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(186).Value = CType(Original_DOOR_COUNT,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(187).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(188).Value = CType(Original_MODELB,Boolean)
            Me.Adapter.UpdateCommand.Parameters(189).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(190).Value = CType(Original_MAKEB,Boolean)
            Me.Adapter.UpdateCommand.Parameters(191).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(192).Value = CType(Original_CHASSISNUMBERB,Boolean)
            Me.Adapter.UpdateCommand.Parameters(193).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(194).Value = CType(Original_ENGINENUMBERB,Boolean)
            Me.Adapter.UpdateCommand.Parameters(195).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(196).Value = CType(Original_DORB,Boolean)
            Me.Adapter.UpdateCommand.Parameters(197).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(198).Value = CType(Original_COLOURB,Boolean)
            Me.Adapter.UpdateCommand.Parameters(199).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(200).Value = CType(Original_CCB,Boolean)
            Me.Adapter.UpdateCommand.Parameters(201).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(202).Value = CType(Original_SEATSB,Boolean)
            Me.Adapter.UpdateCommand.Parameters(203).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(204).Value = CType(Original_FUELB,Boolean)
            Me.Adapter.UpdateCommand.Parameters(205).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(206).Value = CType(Original_DOOR_COUNTB,Boolean)
            Me.Adapter.UpdateCommand.Parameters(207).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(208).Value = CType(Original_FORWARD_GEARS_COUNTB,Boolean)
            Me.Adapter.UpdateCommand.Parameters(209).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(210).Value = CType(Original_DESCB,Boolean)
            If (Original_PREVIOUS_KEEPERS Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(211).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(212).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(211).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(212).Value = CType(Original_PREVIOUS_KEEPERS,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(213).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(214).Value = CType(Original_Automatic,Boolean)
            If (Original_DRIVER_POSITION Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(215).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(216).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(215).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(216).Value = CType(Original_DRIVER_POSITION,String)
            End If
            If (Original_PurchaseInvoiceBottomLineOne Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(217).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(218).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(217).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(218).Value = CType(Original_PurchaseInvoiceBottomLineOne,String)
            End If
            If (Original_PurchaseInvoiceBottomLineTwo Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(219).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(220).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(219).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(220).Value = CType(Original_PurchaseInvoiceBottomLineTwo,String)
            End If
            If (Original_SupplierAddress Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(221).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(222).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(221).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(222).Value = CType(Original_SupplierAddress,String)
            End If
            If (Original_MOTExpiryDate.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(223).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(224).Value = CType(Original_MOTExpiryDate.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(223).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(224).Value = Global.System.DBNull.Value
            End If
            If (Original_HasMOT.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(225).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(226).Value = CType(Original_HasMOT.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(225).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(226).Value = Global.System.DBNull.Value
            End If
            If (Original_MilesOrKm Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(227).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(228).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(227).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(228).Value = CType(Original_MilesOrKm,String)
            End If
            If (Original_OverAllowance.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(229).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(230).Value = CType(Original_OverAllowance.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(229).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(230).Value = Global.System.DBNull.Value
            End If
            If (Original_TradeMargin.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(231).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(232).Value = CType(Original_TradeMargin.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(231).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(232).Value = Global.System.DBNull.Value
            End If
            If (Original_RetailMargin.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(233).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(234).Value = CType(Original_RetailMargin.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(233).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(234).Value = Global.System.DBNull.Value
            End If
            If (Original_SupplierVATReg Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(235).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(236).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(235).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(236).Value = CType(Original_SupplierVATReg,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(237).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(238).Value = CType(Original_ecm,Boolean)
            If (Original_Supplier_Address1 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(239).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(240).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(239).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(240).Value = CType(Original_Supplier_Address1,String)
            End If
            If (Original_Supplier_Address2 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(241).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(242).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(241).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(242).Value = CType(Original_Supplier_Address2,String)
            End If
            If (Original_Supplier_Address3 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(243).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(244).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(243).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(244).Value = CType(Original_Supplier_Address3,String)
            End If
            If (Original_Supplier_Address4 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(245).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(246).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(245).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(246).Value = CType(Original_Supplier_Address4,String)
            End If
            If (Original_Supplier_Address5 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(247).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(248).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(247).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(248).Value = CType(Original_Supplier_Address5,String)
            End If
            If (Original_Supplier_PostCode Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(249).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(250).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(249).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(250).Value = CType(Original_Supplier_PostCode,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(251).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(252).Value = CType(Original_Imported,Boolean)
            If (Original_Costs.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(253).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(254).Value = CType(Original_Costs.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(253).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(254).Value = Global.System.DBNull.Value
            End If
            If (Original_GBtoNI.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(255).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(256).Value = CType(Original_GBtoNI.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(255).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(256).Value = Global.System.DBNull.Value
            End If
            If (Original_DisposalMethod Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(257).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(258).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(257).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(258).Value = CType(Original_DisposalMethod,String)
            End If
            If (Original_InStockDetails Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(259).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(260).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(259).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(260).Value = CType(Original_InStockDetails,String)
            End If
            If (Original_DaysInStock.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(261).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(262).Value = CType(Original_DaysInStock.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(261).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(262).Value = Global.System.DBNull.Value
            End If
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.UpdateCommand.Connection.State
            If ((Me.Adapter.UpdateCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.UpdateCommand.Connection.Open
            End If
            Try 
                Dim returnValue As Integer = Me.Adapter.UpdateCommand.ExecuteNonQuery
                Return returnValue
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.UpdateCommand.Connection.Close
                End If
            End Try
        End Function
        
    End Class
    
End Namespace
