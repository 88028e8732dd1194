Option Strict Off
Option Explicit On

Namespace MTAv3DataSetTableAdapters
    
    Partial Public Class SalesInvoiceTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, true)>  _
        Public Overridable Overloads Function Update(ByVal ExStockNumber As Integer, ByVal VehicleSold_Colour As String, ByVal VehicleSold_Mileage As Global.System.Nullable(Of Integer), ByVal VehicleSold_VATQualifying As Boolean, ByVal VehicleSold_Comment As String, ByVal DateOfSale As Global.System.Nullable(Of Date), ByVal DepositPaid As Global.System.Nullable(Of Decimal), ByVal PXVehicle_StockNumber As Global.System.Nullable(Of Integer), ByVal SIPXAllowance As Global.System.Nullable(Of Decimal), ByVal SaleType As String, ByVal SalesPerson As String, ByVal Purchaser_ID As Integer, ByVal VATRate As Global.System.Nullable(Of Decimal), ByVal Dealer_CompanyName As String, ByVal Dealer_Address1 As String, ByVal Dealer_Address2 As String, ByVal Dealer_Address3 As String, ByVal Dealer_Address4 As String, ByVal Dealer_Address5 As String, ByVal Dealer_PostCode As String, ByVal Dealer_Telephone As String, ByVal Dealer_Fax As String, ByVal Dealer_Mobile As String, ByVal Dealer_Email As String, ByVal Dealer_URL As String, ByVal Dealer_VATNumber As String, ByVal Dealer_CompanyNumber As String, ByVal FinanceID As String, ByVal FinanceCompany_Name As String, ByVal FinanceCompany_Company As String, ByVal FinanceCompany_FullAddress As String, ByVal FinanceCompany_AgreementReference As String, ByVal FinanceCompany_LoanAmount As Global.System.Nullable(Of Decimal), ByVal Purchaser_Name As String, ByVal Purchaser_CompanyName As String, ByVal Purchaser_Address1 As String, ByVal Purchaser_Address2 As String, ByVal Purchaser_Address3 As String, ByVal Purchaser_Address4 As String, ByVal Purchaser_Address5 As String, ByVal Purchaser_PostCode As String, ByVal Purchaser_Telephone As String, ByVal Purchaser_Fax As String, ByVal Purchaser_Mobile As String, ByVal Purchaser_Email As String, ByVal Purchaser_URL As String, ByVal RoadTax_Amount As Global.System.Nullable(Of Decimal), ByVal Warranty_Type As String, ByVal Warranty_Company As String, ByVal Warranty_DealerPrice As Global.System.Nullable(Of Decimal), ByVal SalesInvoiceBottomLineOne As String, ByVal SalesInvoiceBottomLineTwo As String, ByVal PurchaserAddress As String, ByVal MilesOrKm As String, ByVal PXOverAllowance As Global.System.Nullable(Of Double), ByVal ExStockMargin As Global.System.Nullable(Of Decimal), ByVal ecm As Boolean, ByVal ZeroRatedEcm As Boolean, ByVal Warranty_DealerCost As Global.System.Nullable(Of Decimal), ByVal Exported As Global.System.Nullable(Of Double), ByVal Original_ExStockNumber As Integer, ByVal Original_VehicleSold_Colour As String, ByVal Original_VehicleSold_Mileage As Global.System.Nullable(Of Integer), ByVal Original_VehicleSold_VATQualifying As Boolean, ByVal Original_DateOfSale As Global.System.Nullable(Of Date), ByVal Original_DepositPaid As Global.System.Nullable(Of Decimal), ByVal Original_PXVehicle_StockNumber As Global.System.Nullable(Of Integer), ByVal Original_SIPXAllowance As Global.System.Nullable(Of Decimal), ByVal Original_SaleType As String, ByVal Original_SalesPerson As String, ByVal Original_Purchaser_ID As Integer, ByVal Original_VATRate As Global.System.Nullable(Of Decimal), ByVal Original_Dealer_CompanyName As String, ByVal Original_Dealer_Address1 As String, ByVal Original_Dealer_Address2 As String, ByVal Original_Dealer_Address3 As String, ByVal Original_Dealer_Address4 As String, ByVal Original_Dealer_Address5 As String, ByVal Original_Dealer_PostCode As String, ByVal Original_Dealer_Telephone As String, ByVal Original_Dealer_Fax As String, ByVal Original_Dealer_Mobile As String, ByVal Original_Dealer_Email As String, ByVal Original_Dealer_URL As String, ByVal Original_Dealer_VATNumber As String, ByVal Original_Dealer_CompanyNumber As String, ByVal Original_FinanceID As String, ByVal Original_FinanceCompany_Name As String, ByVal Original_FinanceCompany_Company As String, ByVal Original_FinanceCompany_FullAddress As String, ByVal Original_FinanceCompany_AgreementReference As String, ByVal Original_FinanceCompany_LoanAmount As Global.System.Nullable(Of Decimal), ByVal Original_Purchaser_Name As String, ByVal Original_Purchaser_CompanyName As String, ByVal Original_Purchaser_Address1 As String, ByVal Original_Purchaser_Address2 As String, ByVal Original_Purchaser_Address3 As String, ByVal Original_Purchaser_Address4 As String, ByVal Original_Purchaser_Address5 As String, ByVal Original_Purchaser_PostCode As String, ByVal Original_Purchaser_Telephone As String, ByVal Original_Purchaser_Fax As String, ByVal Original_Purchaser_Mobile As String, ByVal Original_Purchaser_Email As String, ByVal Original_Purchaser_URL As String, ByVal Original_RoadTax_Amount As Global.System.Nullable(Of Decimal), ByVal Original_Warranty_Type As String, ByVal Original_Warranty_Company As String, ByVal Original_Warranty_DealerPrice As Global.System.Nullable(Of Decimal), ByVal Original_SalesInvoiceBottomLineOne As String, ByVal Original_SalesInvoiceBottomLineTwo As String, ByVal Original_PurchaserAddress As String, ByVal Original_MilesOrKm As String, ByVal Original_PXOverAllowance As Global.System.Nullable(Of Double), ByVal Original_ExStockMargin As Global.System.Nullable(Of Decimal), ByVal Original_ecm As Boolean, ByVal Original_ZeroRatedEcm As Boolean, ByVal Original_Warranty_DealerCost As Global.System.Nullable(Of Decimal), ByVal Original_Exported As Global.System.Nullable(Of Double)) As Integer
            Me.Adapter.UpdateCommand.Parameters(0).Value = CType(ExStockNumber,Integer)
            If (VehicleSold_Colour Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(1).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(1).Value = CType(VehicleSold_Colour,String)
            End If
            If (VehicleSold_Mileage.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(2).Value = CType(VehicleSold_Mileage.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(2).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(3).Value = CType(VehicleSold_VATQualifying,Boolean)
            If (VehicleSold_Comment Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(4).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(4).Value = CType(VehicleSold_Comment,String)
            End If
            If (DateOfSale.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(5).Value = CType(DateOfSale.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(5).Value = Global.System.DBNull.Value
            End If
            If (DepositPaid.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(6).Value = CType(DepositPaid.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(6).Value = Global.System.DBNull.Value
            End If
            If (PXVehicle_StockNumber.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(7).Value = CType(PXVehicle_StockNumber.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(7).Value = Global.System.DBNull.Value
            End If
            If (SIPXAllowance.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(8).Value = CType(SIPXAllowance.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(8).Value = Global.System.DBNull.Value
            End If
            If (SaleType Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(9).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(9).Value = CType(SaleType,String)
            End If
            If (SalesPerson Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(10).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(10).Value = CType(SalesPerson,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(11).Value = CType(Purchaser_ID,Integer)
            If (VATRate.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(12).Value = CType(VATRate.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(12).Value = Global.System.DBNull.Value
            End If
            If (Dealer_CompanyName Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(13).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(13).Value = CType(Dealer_CompanyName,String)
            End If
            If (Dealer_Address1 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(14).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(14).Value = CType(Dealer_Address1,String)
            End If
            If (Dealer_Address2 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(15).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(15).Value = CType(Dealer_Address2,String)
            End If
            If (Dealer_Address3 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(16).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(16).Value = CType(Dealer_Address3,String)
            End If
            If (Dealer_Address4 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(17).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(17).Value = CType(Dealer_Address4,String)
            End If
            If (Dealer_Address5 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(18).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(18).Value = CType(Dealer_Address5,String)
            End If
            If (Dealer_PostCode Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(19).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(19).Value = CType(Dealer_PostCode,String)
            End If
            If (Dealer_Telephone Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(20).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(20).Value = CType(Dealer_Telephone,String)
            End If
            If (Dealer_Fax Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(21).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(21).Value = CType(Dealer_Fax,String)
            End If
            If (Dealer_Mobile Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(22).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(22).Value = CType(Dealer_Mobile,String)
            End If
            If (Dealer_Email Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(23).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(23).Value = CType(Dealer_Email,String)
            End If
            If (Dealer_URL Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(24).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(24).Value = CType(Dealer_URL,String)
            End If
            If (Dealer_VATNumber Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(25).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(25).Value = CType(Dealer_VATNumber,String)
            End If
            If (Dealer_CompanyNumber Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(26).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(26).Value = CType(Dealer_CompanyNumber,String)
            End If
            If (FinanceID Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(27).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(27).Value = CType(FinanceID,String)
            End If
            If (FinanceCompany_Name Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(28).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(28).Value = CType(FinanceCompany_Name,String)
            End If
            If (FinanceCompany_Company Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(29).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(29).Value = CType(FinanceCompany_Company,String)
            End If
            If (FinanceCompany_FullAddress Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(30).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(30).Value = CType(FinanceCompany_FullAddress,String)
            End If
            If (FinanceCompany_AgreementReference Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(31).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(31).Value = CType(FinanceCompany_AgreementReference,String)
            End If
            If (FinanceCompany_LoanAmount.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(32).Value = CType(FinanceCompany_LoanAmount.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(32).Value = Global.System.DBNull.Value
            End If
            If (Purchaser_Name Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(33).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(33).Value = CType(Purchaser_Name,String)
            End If
            If (Purchaser_CompanyName Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(34).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(34).Value = CType(Purchaser_CompanyName,String)
            End If
            If (Purchaser_Address1 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(35).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(35).Value = CType(Purchaser_Address1,String)
            End If
            If (Purchaser_Address2 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(36).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(36).Value = CType(Purchaser_Address2,String)
            End If
            If (Purchaser_Address3 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(37).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(37).Value = CType(Purchaser_Address3,String)
            End If
            If (Purchaser_Address4 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(38).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(38).Value = CType(Purchaser_Address4,String)
            End If
            If (Purchaser_Address5 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(39).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(39).Value = CType(Purchaser_Address5,String)
            End If
            If (Purchaser_PostCode Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(40).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(40).Value = CType(Purchaser_PostCode,String)
            End If
            If (Purchaser_Telephone Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(41).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(41).Value = CType(Purchaser_Telephone,String)
            End If
            If (Purchaser_Fax Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(42).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(42).Value = CType(Purchaser_Fax,String)
            End If
            If (Purchaser_Mobile Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(43).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(43).Value = CType(Purchaser_Mobile,String)
            End If
            If (Purchaser_Email Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(44).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(44).Value = CType(Purchaser_Email,String)
            End If
            If (Purchaser_URL Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(45).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(45).Value = CType(Purchaser_URL,String)
            End If
            If (RoadTax_Amount.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(46).Value = CType(RoadTax_Amount.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(46).Value = Global.System.DBNull.Value
            End If
            If (Warranty_Type Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(47).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(47).Value = CType(Warranty_Type,String)
            End If
            If (Warranty_Company Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(48).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(48).Value = CType(Warranty_Company,String)
            End If
            If (Warranty_DealerPrice.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(49).Value = CType(Warranty_DealerPrice.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(49).Value = Global.System.DBNull.Value
            End If
            If (SalesInvoiceBottomLineOne Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(50).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(50).Value = CType(SalesInvoiceBottomLineOne,String)
            End If
            If (SalesInvoiceBottomLineTwo Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(51).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(51).Value = CType(SalesInvoiceBottomLineTwo,String)
            End If
            If (PurchaserAddress Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(52).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(52).Value = CType(PurchaserAddress,String)
            End If
            If (MilesOrKm Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(53).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(53).Value = CType(MilesOrKm,String)
            End If
            If (PXOverAllowance.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(54).Value = CType(PXOverAllowance.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(54).Value = Global.System.DBNull.Value
            End If
            If (ExStockMargin.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(55).Value = CType(ExStockMargin.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(55).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(56).Value = CType(ecm,Boolean)
            Me.Adapter.UpdateCommand.Parameters(57).Value = CType(ZeroRatedEcm,Boolean)
            If (Warranty_DealerCost.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(58).Value = CType(Warranty_DealerCost.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(58).Value = Global.System.DBNull.Value
            End If
            If (Exported.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(59).Value = CType(Exported.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(59).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(60).Value = CType(Original_ExStockNumber,Integer)
            If (Original_VehicleSold_Colour Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(61).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(62).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(61).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(62).Value = CType(Original_VehicleSold_Colour,String)
            End If
            If (Original_VehicleSold_Mileage.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(63).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(64).Value = CType(Original_VehicleSold_Mileage.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(63).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(64).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(65).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(66).Value = CType(Original_VehicleSold_VATQualifying,Boolean)
            If (Original_DateOfSale.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(67).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(68).Value = CType(Original_DateOfSale.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(67).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(68).Value = Global.System.DBNull.Value
            End If
            If (Original_DepositPaid.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(69).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(70).Value = CType(Original_DepositPaid.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(69).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(70).Value = Global.System.DBNull.Value
            End If
            If (Original_PXVehicle_StockNumber.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(71).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(72).Value = CType(Original_PXVehicle_StockNumber.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(71).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(72).Value = Global.System.DBNull.Value
            End If
            If (Original_SIPXAllowance.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(73).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(74).Value = CType(Original_SIPXAllowance.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(73).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(74).Value = Global.System.DBNull.Value
            End If
            If (Original_SaleType Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(75).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(76).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(75).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(76).Value = CType(Original_SaleType,String)
            End If
            If (Original_SalesPerson Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(77).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(78).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(77).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(78).Value = CType(Original_SalesPerson,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(79).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(80).Value = CType(Original_Purchaser_ID,Integer)
            If (Original_VATRate.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(81).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(82).Value = CType(Original_VATRate.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(81).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(82).Value = Global.System.DBNull.Value
            End If
            If (Original_Dealer_CompanyName Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(83).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(84).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(83).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(84).Value = CType(Original_Dealer_CompanyName,String)
            End If
            If (Original_Dealer_Address1 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(85).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(86).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(85).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(86).Value = CType(Original_Dealer_Address1,String)
            End If
            If (Original_Dealer_Address2 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(87).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(88).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(87).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(88).Value = CType(Original_Dealer_Address2,String)
            End If
            If (Original_Dealer_Address3 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(89).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(90).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(89).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(90).Value = CType(Original_Dealer_Address3,String)
            End If
            If (Original_Dealer_Address4 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(91).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(92).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(91).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(92).Value = CType(Original_Dealer_Address4,String)
            End If
            If (Original_Dealer_Address5 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(93).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(94).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(93).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(94).Value = CType(Original_Dealer_Address5,String)
            End If
            If (Original_Dealer_PostCode Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(95).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(96).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(95).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(96).Value = CType(Original_Dealer_PostCode,String)
            End If
            If (Original_Dealer_Telephone Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(97).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(98).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(97).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(98).Value = CType(Original_Dealer_Telephone,String)
            End If
            If (Original_Dealer_Fax Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(99).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(100).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(99).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(100).Value = CType(Original_Dealer_Fax,String)
            End If
            If (Original_Dealer_Mobile Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(101).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(102).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(101).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(102).Value = CType(Original_Dealer_Mobile,String)
            End If
            If (Original_Dealer_Email Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(103).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(104).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(103).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(104).Value = CType(Original_Dealer_Email,String)
            End If
            If (Original_Dealer_URL Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(105).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(106).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(105).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(106).Value = CType(Original_Dealer_URL,String)
            End If
            If (Original_Dealer_VATNumber Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(107).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(108).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(107).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(108).Value = CType(Original_Dealer_VATNumber,String)
            End If
            If (Original_Dealer_CompanyNumber Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(109).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(110).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(109).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(110).Value = CType(Original_Dealer_CompanyNumber,String)
            End If
            If (Original_FinanceID Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(111).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(112).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(111).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(112).Value = CType(Original_FinanceID,String)
            End If
            If (Original_FinanceCompany_Name Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(113).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(114).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(113).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(114).Value = CType(Original_FinanceCompany_Name,String)
            End If
            If (Original_FinanceCompany_Company Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(115).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(116).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(115).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(116).Value = CType(Original_FinanceCompany_Company,String)
            End If
            If (Original_FinanceCompany_FullAddress Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(117).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(118).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(117).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(118).Value = CType(Original_FinanceCompany_FullAddress,String)
            End If
            If (Original_FinanceCompany_AgreementReference Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(119).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(120).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(119).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(120).Value = CType(Original_FinanceCompany_AgreementReference,String)
            End If
            If (Original_FinanceCompany_LoanAmount.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(121).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(122).Value = CType(Original_FinanceCompany_LoanAmount.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(121).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(122).Value = Global.System.DBNull.Value
            End If
            If (Original_Purchaser_Name Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(123).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(124).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(123).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(124).Value = CType(Original_Purchaser_Name,String)
            End If
            If (Original_Purchaser_CompanyName Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(125).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(126).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(125).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(126).Value = CType(Original_Purchaser_CompanyName,String)
            End If
            If (Original_Purchaser_Address1 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(127).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(128).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(127).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(128).Value = CType(Original_Purchaser_Address1,String)
            End If
            If (Original_Purchaser_Address2 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(129).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(130).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(129).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(130).Value = CType(Original_Purchaser_Address2,String)
            End If
            If (Original_Purchaser_Address3 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(131).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(132).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(131).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(132).Value = CType(Original_Purchaser_Address3,String)
            End If
            If (Original_Purchaser_Address4 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(133).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(134).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(133).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(134).Value = CType(Original_Purchaser_Address4,String)
            End If
            If (Original_Purchaser_Address5 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(135).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(136).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(135).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(136).Value = CType(Original_Purchaser_Address5,String)
            End If
            If (Original_Purchaser_PostCode Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(137).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(138).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(137).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(138).Value = CType(Original_Purchaser_PostCode,String)
            End If
            If (Original_Purchaser_Telephone Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(139).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(140).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(139).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(140).Value = CType(Original_Purchaser_Telephone,String)
            End If
            If (Original_Purchaser_Fax Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(141).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(142).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(141).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(142).Value = CType(Original_Purchaser_Fax,String)
            End If
            If (Original_Purchaser_Mobile Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(143).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(144).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(143).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(144).Value = CType(Original_Purchaser_Mobile,String)
            End If
            If (Original_Purchaser_Email Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(145).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(146).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(145).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(146).Value = CType(Original_Purchaser_Email,String)
            End If
            If (Original_Purchaser_URL Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(147).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(148).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(147).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(148).Value = CType(Original_Purchaser_URL,String)
            End If
            If (Original_RoadTax_Amount.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(149).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(150).Value = CType(Original_RoadTax_Amount.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(149).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(150).Value = Global.System.DBNull.Value
            End If
            If (Original_Warranty_Type Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(151).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(152).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(151).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(152).Value = CType(Original_Warranty_Type,String)
            End If
            If (Original_Warranty_Company Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(153).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(154).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(153).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(154).Value = CType(Original_Warranty_Company,String)
            End If
            If (Original_Warranty_DealerPrice.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(155).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(156).Value = CType(Original_Warranty_DealerPrice.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(155).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(156).Value = Global.System.DBNull.Value
            End If
            If (Original_SalesInvoiceBottomLineOne Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(157).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(158).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(157).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(158).Value = CType(Original_SalesInvoiceBottomLineOne,String)
            End If
            If (Original_SalesInvoiceBottomLineTwo Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(159).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(160).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(159).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(160).Value = CType(Original_SalesInvoiceBottomLineTwo,String)
            End If
            If (Original_PurchaserAddress Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(161).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(162).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(161).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(162).Value = CType(Original_PurchaserAddress,String)
            End If
            If (Original_MilesOrKm Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(163).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(164).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(163).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(164).Value = CType(Original_MilesOrKm,String)
            End If
            If (Original_PXOverAllowance.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(165).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(166).Value = CType(Original_PXOverAllowance.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(165).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(166).Value = Global.System.DBNull.Value
            End If
            If (Original_ExStockMargin.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(167).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(168).Value = CType(Original_ExStockMargin.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(167).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(168).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(169).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(170).Value = CType(Original_ecm,Boolean)
            Me.Adapter.UpdateCommand.Parameters(171).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(172).Value = CType(Original_ZeroRatedEcm,Boolean)
            If (Original_Warranty_DealerCost.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(173).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(174).Value = CType(Original_Warranty_DealerCost.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(173).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(174).Value = Global.System.DBNull.Value
            End If
            If (Original_Exported.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(175).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(176).Value = CType(Original_Exported.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(175).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(176).Value = Global.System.DBNull.Value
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
