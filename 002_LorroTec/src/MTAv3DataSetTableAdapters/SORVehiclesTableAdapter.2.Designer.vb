Option Strict Off
Option Explicit On

Namespace MTAv3DataSetTableAdapters
    
    Partial Public Class SORVehiclesTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, true)>  _
        Public Overridable Overloads Function Update( _
                    ByVal Reg As String,  _
                    ByVal DateOfAcquisition As Global.System.Nullable(Of Date),  _
                    ByVal StaffNameAcquiring As String,  _
                    ByVal Private_Comments As String,  _
                    ByVal Supplier_ID As Global.System.Nullable(Of Integer),  _
                    ByVal Supplier_Name As String,  _
                    ByVal Supplier_CompanyName As String,  _
                    ByVal Supplier_Telephone As String,  _
                    ByVal Supplier_Fax As String,  _
                    ByVal Supplier_Mobile As String,  _
                    ByVal Supplier_Email As String,  _
                    ByVal Supplier_URL As String,  _
                    ByVal Make As String,  _
                    ByVal Model As String,  _
                    ByVal Details As String,  _
                    ByVal Plate As String,  _
                    ByVal ChassisNumber As String,  _
                    ByVal EngineNumber As String,  _
                    ByVal Colour As String,  _
                    ByVal DOR As Global.System.Nullable(Of Date),  _
                    ByVal Mileage As Global.System.Nullable(Of Integer),  _
                    ByVal SIV As Global.System.Nullable(Of Decimal),  _
                    ByVal TradePrice As Global.System.Nullable(Of Decimal),  _
                    ByVal Price As Global.System.Nullable(Of Decimal),  _
                    ByVal InStock As Boolean,  _
                    ByVal Public_Comments As String,  _
                    ByVal CC As String,  _
                    ByVal DESC As String,  _
                    ByVal FUEL As String,  _
                    ByVal FORWARD_GEARS_COUNT As String,  _
                    ByVal ADDITIONAL_DETAILS As String,  _
                    ByVal MODELB As Boolean,  _
                    ByVal DORB As Boolean,  _
                    ByVal ENGINENUMBERB As Boolean,  _
                    ByVal CHASSISNUMBERB As Boolean,  _
                    ByVal COLOURB As Boolean,  _
                    ByVal CCB As Boolean,  _
                    ByVal SEATSB As Boolean,  _
                    ByVal FUELB As Boolean,  _
                    ByVal DOOR_COUNTB As Boolean,  _
                    ByVal FORWARD_GEARS_COUNTB As Boolean,  _
                    ByVal PREVIOUS_KEEPERS As String,  _
                    ByVal Automatic As Boolean,  _
                    ByVal DRIVER_POSITION As String,  _
                    ByVal Doors As String,  _
                    ByVal Diesel As Boolean,  _
                    ByVal DESCB As Boolean,  _
                    ByVal MakeB As Boolean,  _
                    ByVal DOOR_COUNT As String,  _
                    ByVal SEATS As String,  _
                    ByVal Supplier_Address1 As String,  _
                    ByVal Supplier_Address2 As String,  _
                    ByVal Supplier_Address3 As String,  _
                    ByVal Supplier_Address4 As String,  _
                    ByVal Supplier_Address5 As String,  _
                    ByVal Supplier_PostCode As String,  _
                    ByVal SupplierAddress As String,  _
                    ByVal MOTExpiryDate As Global.System.Nullable(Of Date),  _
                    ByVal HasMOT As Global.System.Nullable(Of Double),  _
                    ByVal MilesOrKm As String,  _
                    ByVal Original_Reg As String,  _
                    ByVal Original_DateOfAcquisition As Global.System.Nullable(Of Date),  _
                    ByVal Original_StaffNameAcquiring As String,  _
                    ByVal Original_Supplier_ID As Global.System.Nullable(Of Integer),  _
                    ByVal Original_Supplier_Name As String,  _
                    ByVal Original_Supplier_CompanyName As String,  _
                    ByVal Original_Supplier_Telephone As String,  _
                    ByVal Original_Supplier_Fax As String,  _
                    ByVal Original_Supplier_Mobile As String,  _
                    ByVal Original_Supplier_Email As String,  _
                    ByVal Original_Supplier_URL As String,  _
                    ByVal Original_Make As String,  _
                    ByVal Original_Model As String,  _
                    ByVal Original_Details As String,  _
                    ByVal Original_Plate As String,  _
                    ByVal Original_ChassisNumber As String,  _
                    ByVal Original_EngineNumber As String,  _
                    ByVal Original_Colour As String,  _
                    ByVal Original_DOR As Global.System.Nullable(Of Date),  _
                    ByVal Original_Mileage As Global.System.Nullable(Of Integer),  _
                    ByVal Original_SIV As Global.System.Nullable(Of Decimal),  _
                    ByVal Original_TradePrice As Global.System.Nullable(Of Decimal),  _
                    ByVal Original_Price As Global.System.Nullable(Of Decimal),  _
                    ByVal Original_InStock As Boolean,  _
                    ByVal Original_CC As String,  _
                    ByVal Original_DESC As String,  _
                    ByVal Original_FUEL As String,  _
                    ByVal Original_FORWARD_GEARS_COUNT As String,  _
                    ByVal Original_MODELB As Boolean,  _
                    ByVal Original_DORB As Boolean,  _
                    ByVal Original_ENGINENUMBERB As Boolean,  _
                    ByVal Original_CHASSISNUMBERB As Boolean,  _
                    ByVal Original_COLOURB As Boolean,  _
                    ByVal Original_CCB As Boolean,  _
                    ByVal Original_SEATSB As Boolean,  _
                    ByVal Original_FUELB As Boolean,  _
                    ByVal Original_DOOR_COUNTB As Boolean,  _
                    ByVal Original_FORWARD_GEARS_COUNTB As Boolean,  _
                    ByVal Original_PREVIOUS_KEEPERS As String,  _
                    ByVal Original_Automatic As Boolean,  _
                    ByVal Original_DRIVER_POSITION As String,  _
                    ByVal Original_Doors As String,  _
                    ByVal Original_Diesel As Boolean,  _
                    ByVal Original_DESCB As Boolean,  _
                    ByVal Original_MakeB As Boolean,  _
                    ByVal Original_DOOR_COUNT As String,  _
                    ByVal Original_SEATS As String,  _
                    ByVal Original_Supplier_Address1 As String,  _
                    ByVal Original_Supplier_Address2 As String,  _
                    ByVal Original_Supplier_Address3 As String,  _
                    ByVal Original_Supplier_Address4 As String,  _
                    ByVal Original_Supplier_Address5 As String,  _
                    ByVal Original_Supplier_PostCode As String,  _
                    ByVal Original_SupplierAddress As String,  _
                    ByVal Original_MOTExpiryDate As Global.System.Nullable(Of Date),  _
                    ByVal Original_HasMOT As Global.System.Nullable(Of Double),  _
                    ByVal Original_MilesOrKm As String) As Integer
            If (Reg Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(0).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(0).Value = CType(Reg, String)
            End If
            If (DateOfAcquisition.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(1).Value = CType(DateOfAcquisition.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(1).Value = Global.System.DBNull.Value
            End If
            If (StaffNameAcquiring Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(2).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(2).Value = CType(StaffNameAcquiring, String)
            End If
            If (Private_Comments Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(3).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(3).Value = CType(Private_Comments, String)
            End If
            If (Supplier_ID.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(4).Value = CType(Supplier_ID.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(4).Value = Global.System.DBNull.Value
            End If
            If (Supplier_Name Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(5).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(5).Value = CType(Supplier_Name, String)
            End If
            If (Supplier_CompanyName Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(6).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(6).Value = CType(Supplier_CompanyName, String)
            End If
            If (Supplier_Telephone Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(7).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(7).Value = CType(Supplier_Telephone, String)
            End If
            If (Supplier_Fax Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(8).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(8).Value = CType(Supplier_Fax, String)
            End If
            If (Supplier_Mobile Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(9).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(9).Value = CType(Supplier_Mobile, String)
            End If
            If (Supplier_Email Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(10).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(10).Value = CType(Supplier_Email, String)
            End If
            If (Supplier_URL Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(11).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(11).Value = CType(Supplier_URL, String)
            End If
            If (Make Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(12).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(12).Value = CType(Make, String)
            End If
            If (Model Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(13).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(13).Value = CType(Model, String)
            End If
            If (Details Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(14).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(14).Value = CType(Details, String)
            End If
            If (Plate Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(15).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(15).Value = CType(Plate, String)
            End If
            If (ChassisNumber Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(16).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(16).Value = CType(ChassisNumber, String)
            End If
            If (EngineNumber Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(17).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(17).Value = CType(EngineNumber, String)
            End If
            If (Colour Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(18).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(18).Value = CType(Colour, String)
            End If
            If (DOR.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(19).Value = CType(DOR.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(19).Value = Global.System.DBNull.Value
            End If
            If (Mileage.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(20).Value = CType(Mileage.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(20).Value = Global.System.DBNull.Value
            End If
            If (SIV.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(21).Value = CType(SIV.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(21).Value = Global.System.DBNull.Value
            End If
            If (TradePrice.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(22).Value = CType(TradePrice.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(22).Value = Global.System.DBNull.Value
            End If
            If (Price.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(23).Value = CType(Price.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(23).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(24).Value = CType(InStock,Boolean)
            If (Public_Comments Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(25).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(25).Value = CType(Public_Comments, String)
            End If
            If (CC Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(26).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(26).Value = CType(CC, String)
            End If
            If (DESC Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(27).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(27).Value = CType(DESC, String)
            End If
            If (FUEL Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(28).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(28).Value = CType(FUEL, String)
            End If
            If (FORWARD_GEARS_COUNT Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(29).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(29).Value = CType(FORWARD_GEARS_COUNT, String)
            End If
            If (ADDITIONAL_DETAILS Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(30).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(30).Value = CType(ADDITIONAL_DETAILS, String)
            End If
            Me.Adapter.UpdateCommand.Parameters(31).Value = CType(MODELB,Boolean)
            Me.Adapter.UpdateCommand.Parameters(32).Value = CType(DORB,Boolean)
            Me.Adapter.UpdateCommand.Parameters(33).Value = CType(ENGINENUMBERB,Boolean)
            Me.Adapter.UpdateCommand.Parameters(34).Value = CType(CHASSISNUMBERB,Boolean)
            Me.Adapter.UpdateCommand.Parameters(35).Value = CType(COLOURB,Boolean)
            Me.Adapter.UpdateCommand.Parameters(36).Value = CType(CCB,Boolean)
            Me.Adapter.UpdateCommand.Parameters(37).Value = CType(SEATSB,Boolean)
            Me.Adapter.UpdateCommand.Parameters(38).Value = CType(FUELB,Boolean)
            Me.Adapter.UpdateCommand.Parameters(39).Value = CType(DOOR_COUNTB,Boolean)
            Me.Adapter.UpdateCommand.Parameters(40).Value = CType(FORWARD_GEARS_COUNTB,Boolean)
            If (PREVIOUS_KEEPERS Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(41).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(41).Value = CType(PREVIOUS_KEEPERS, String)
            End If
            Me.Adapter.UpdateCommand.Parameters(42).Value = CType(Automatic,Boolean)
            If (DRIVER_POSITION Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(43).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(43).Value = CType(DRIVER_POSITION, String)
            End If
            If (Doors Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(44).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(44).Value = CType(Doors, String)
            End If
            Me.Adapter.UpdateCommand.Parameters(45).Value = CType(Diesel,Boolean)
            Me.Adapter.UpdateCommand.Parameters(46).Value = CType(DESCB,Boolean)
            Me.Adapter.UpdateCommand.Parameters(47).Value = CType(MakeB,Boolean)
            If (DOOR_COUNT Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(48).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(48).Value = CType(DOOR_COUNT, String)
            End If
            If (SEATS Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(49).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(49).Value = CType(SEATS, String)
            End If
            If (Supplier_Address1 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(50).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(50).Value = CType(Supplier_Address1, String)
            End If
            If (Supplier_Address2 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(51).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(51).Value = CType(Supplier_Address2, String)
            End If
            If (Supplier_Address3 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(52).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(52).Value = CType(Supplier_Address3, String)
            End If
            If (Supplier_Address4 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(53).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(53).Value = CType(Supplier_Address4, String)
            End If
            If (Supplier_Address5 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(54).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(54).Value = CType(Supplier_Address5, String)
            End If
            If (Supplier_PostCode Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(55).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(55).Value = CType(Supplier_PostCode, String)
            End If
            If (SupplierAddress Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(56).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(56).Value = CType(SupplierAddress, String)
            End If
            If (MOTExpiryDate.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(57).Value = CType(MOTExpiryDate.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(57).Value = Global.System.DBNull.Value
            End If
            If (HasMOT.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(58).Value = CType(HasMOT.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(58).Value = Global.System.DBNull.Value
            End If
            If (MilesOrKm Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(59).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(59).Value = CType(MilesOrKm, String)
            End If
            If (Original_Reg Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(60).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(60).Value = CType(Original_Reg, String)
            End If
            If (Original_DateOfAcquisition.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(61).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(62).Value = CType(Original_DateOfAcquisition.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(61).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(62).Value = Global.System.DBNull.Value
            End If
            If (Original_StaffNameAcquiring Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(63).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(64).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(63).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(64).Value = CType(Original_StaffNameAcquiring, String)
            End If
            If (Original_Supplier_ID.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(65).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(66).Value = CType(Original_Supplier_ID.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(65).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(66).Value = Global.System.DBNull.Value
            End If
            If (Original_Supplier_Name Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(67).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(68).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(67).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(68).Value = CType(Original_Supplier_Name, String)
            End If
            If (Original_Supplier_CompanyName Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(69).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(70).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(69).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(70).Value = CType(Original_Supplier_CompanyName, String)
            End If
            If (Original_Supplier_Telephone Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(71).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(72).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(71).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(72).Value = CType(Original_Supplier_Telephone, String)
            End If
            If (Original_Supplier_Fax Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(73).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(74).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(73).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(74).Value = CType(Original_Supplier_Fax, String)
            End If
            If (Original_Supplier_Mobile Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(75).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(76).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(75).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(76).Value = CType(Original_Supplier_Mobile, String)
            End If
            If (Original_Supplier_Email Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(77).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(78).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(77).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(78).Value = CType(Original_Supplier_Email, String)
            End If
            If (Original_Supplier_URL Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(79).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(80).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(79).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(80).Value = CType(Original_Supplier_URL, String)
            End If
            If (Original_Make Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(81).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(82).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(81).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(82).Value = CType(Original_Make, String)
            End If
            If (Original_Model Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(83).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(84).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(83).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(84).Value = CType(Original_Model, String)
            End If
            If (Original_Details Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(85).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(86).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(85).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(86).Value = CType(Original_Details, String)
            End If
            If (Original_Plate Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(87).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(88).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(87).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(88).Value = CType(Original_Plate, String)
            End If
            If (Original_ChassisNumber Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(89).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(90).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(89).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(90).Value = CType(Original_ChassisNumber, String)
            End If
            If (Original_EngineNumber Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(91).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(92).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(91).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(92).Value = CType(Original_EngineNumber, String)
            End If
            If (Original_Colour Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(93).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(94).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(93).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(94).Value = CType(Original_Colour, String)
            End If
            If (Original_DOR.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(95).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(96).Value = CType(Original_DOR.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(95).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(96).Value = Global.System.DBNull.Value
            End If
            If (Original_Mileage.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(97).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(98).Value = CType(Original_Mileage.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(97).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(98).Value = Global.System.DBNull.Value
            End If
            If (Original_SIV.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(99).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(100).Value = CType(Original_SIV.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(99).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(100).Value = Global.System.DBNull.Value
            End If
            If (Original_TradePrice.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(101).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(102).Value = CType(Original_TradePrice.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(101).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(102).Value = Global.System.DBNull.Value
            End If
            If (Original_Price.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(103).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(104).Value = CType(Original_Price.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(103).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(104).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(105).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(106).Value = CType(Original_InStock,Boolean)
            If (Original_CC Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(107).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(108).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(107).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(108).Value = CType(Original_CC, String)
            End If
            If (Original_DESC Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(109).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(110).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(109).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(110).Value = CType(Original_DESC, String)
            End If
            If (Original_FUEL Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(111).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(112).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(111).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(112).Value = CType(Original_FUEL, String)
            End If
            If (Original_FORWARD_GEARS_COUNT Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(113).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(114).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(113).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(114).Value = CType(Original_FORWARD_GEARS_COUNT, String)
            End If
            Me.Adapter.UpdateCommand.Parameters(115).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(116).Value = CType(Original_MODELB,Boolean)
            Me.Adapter.UpdateCommand.Parameters(117).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(118).Value = CType(Original_DORB,Boolean)
            Me.Adapter.UpdateCommand.Parameters(119).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(120).Value = CType(Original_ENGINENUMBERB,Boolean)
            Me.Adapter.UpdateCommand.Parameters(121).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(122).Value = CType(Original_CHASSISNUMBERB,Boolean)
            Me.Adapter.UpdateCommand.Parameters(123).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(124).Value = CType(Original_COLOURB,Boolean)
            Me.Adapter.UpdateCommand.Parameters(125).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(126).Value = CType(Original_CCB,Boolean)
            Me.Adapter.UpdateCommand.Parameters(127).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(128).Value = CType(Original_SEATSB,Boolean)
            Me.Adapter.UpdateCommand.Parameters(129).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(130).Value = CType(Original_FUELB,Boolean)
            Me.Adapter.UpdateCommand.Parameters(131).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(132).Value = CType(Original_DOOR_COUNTB,Boolean)
            Me.Adapter.UpdateCommand.Parameters(133).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(134).Value = CType(Original_FORWARD_GEARS_COUNTB,Boolean)
            If (Original_PREVIOUS_KEEPERS Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(135).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(136).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(135).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(136).Value = CType(Original_PREVIOUS_KEEPERS, String)
            End If
            Me.Adapter.UpdateCommand.Parameters(137).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(138).Value = CType(Original_Automatic,Boolean)
            If (Original_DRIVER_POSITION Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(139).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(140).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(139).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(140).Value = CType(Original_DRIVER_POSITION, String)
            End If
            If (Original_Doors Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(141).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(142).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(141).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(142).Value = CType(Original_Doors, String)
            End If
            Me.Adapter.UpdateCommand.Parameters(143).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(144).Value = CType(Original_Diesel,Boolean)
            Me.Adapter.UpdateCommand.Parameters(145).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(146).Value = CType(Original_DESCB,Boolean)
            Me.Adapter.UpdateCommand.Parameters(147).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(148).Value = CType(Original_MakeB,Boolean)
            If (Original_DOOR_COUNT Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(149).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(150).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(149).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(150).Value = CType(Original_DOOR_COUNT, String)
            End If
            If (Original_SEATS Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(151).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(152).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(151).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(152).Value = CType(Original_SEATS, String)
            End If
            If (Original_Supplier_Address1 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(153).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(154).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(153).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(154).Value = CType(Original_Supplier_Address1, String)
            End If
            If (Original_Supplier_Address2 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(155).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(156).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(155).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(156).Value = CType(Original_Supplier_Address2, String)
            End If
            If (Original_Supplier_Address3 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(157).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(158).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(157).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(158).Value = CType(Original_Supplier_Address3, String)
            End If
            If (Original_Supplier_Address4 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(159).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(160).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(159).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(160).Value = CType(Original_Supplier_Address4, String)
            End If
            If (Original_Supplier_Address5 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(161).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(162).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(161).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(162).Value = CType(Original_Supplier_Address5, String)
            End If
            If (Original_Supplier_PostCode Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(163).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(164).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(163).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(164).Value = CType(Original_Supplier_PostCode, String)
            End If
            If (Original_SupplierAddress Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(165).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(166).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(165).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(166).Value = CType(Original_SupplierAddress, String)
            End If
            If (Original_MOTExpiryDate.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(167).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(168).Value = CType(Original_MOTExpiryDate.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(167).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(168).Value = Global.System.DBNull.Value
            End If
            If (Original_HasMOT.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(169).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(170).Value = CType(Original_HasMOT.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(169).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(170).Value = Global.System.DBNull.Value
            End If
            If (Original_MilesOrKm Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(171).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(172).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(171).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(172).Value = CType(Original_MilesOrKm, String)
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
