Option Strict Off
Option Explicit On

Namespace MTAv3DataSetTableAdapters
    
    Partial Public Class SalesInvoiceTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Insert, true)>  _
        Public Overloads Overridable Function Insert(ByVal ExStockNumber As Integer, ByVal VehicleSold_Colour As String, ByVal VehicleSold_Mileage As Global.System.Nullable(Of Integer), ByVal VehicleSold_VATQualifying As Boolean, ByVal VehicleSold_Comment As String, ByVal DateOfSale As Global.System.Nullable(Of Date), ByVal DepositPaid As Global.System.Nullable(Of Decimal), ByVal PXVehicle_StockNumber As Global.System.Nullable(Of Integer), ByVal SIPXAllowance As Global.System.Nullable(Of Decimal), ByVal SaleType As String, ByVal SalesPerson As String, ByVal Purchaser_ID As Integer, ByVal VATRate As Global.System.Nullable(Of Decimal), ByVal Dealer_CompanyName As String, ByVal Dealer_Address1 As String, ByVal Dealer_Address2 As String, ByVal Dealer_Address3 As String, ByVal Dealer_Address4 As String, ByVal Dealer_Address5 As String, ByVal Dealer_PostCode As String, ByVal Dealer_Telephone As String, ByVal Dealer_Fax As String, ByVal Dealer_Mobile As String, ByVal Dealer_Email As String, ByVal Dealer_URL As String, ByVal Dealer_VATNumber As String, ByVal Dealer_CompanyNumber As String, ByVal FinanceID As String, ByVal FinanceCompany_Name As String, ByVal FinanceCompany_Company As String, ByVal FinanceCompany_FullAddress As String, ByVal FinanceCompany_AgreementReference As String, ByVal FinanceCompany_LoanAmount As Global.System.Nullable(Of Decimal), ByVal Purchaser_Name As String, ByVal Purchaser_CompanyName As String, ByVal Purchaser_Address1 As String, ByVal Purchaser_Address2 As String, ByVal Purchaser_Address3 As String, ByVal Purchaser_Address4 As String, ByVal Purchaser_Address5 As String, ByVal Purchaser_PostCode As String, ByVal Purchaser_Telephone As String, ByVal Purchaser_Fax As String, ByVal Purchaser_Mobile As String, ByVal Purchaser_Email As String, ByVal Purchaser_URL As String, ByVal RoadTax_Amount As Global.System.Nullable(Of Decimal), ByVal Warranty_Type As String, ByVal Warranty_Company As String, ByVal Warranty_DealerPrice As Global.System.Nullable(Of Decimal), ByVal SalesInvoiceBottomLineOne As String, ByVal SalesInvoiceBottomLineTwo As String, ByVal PurchaserAddress As String, ByVal MilesOrKm As String, ByVal PXOverAllowance As Global.System.Nullable(Of Double), ByVal ExStockMargin As Global.System.Nullable(Of Decimal), ByVal ecm As Boolean, ByVal ZeroRatedEcm As Boolean, ByVal Warranty_DealerCost As Global.System.Nullable(Of Decimal), ByVal Exported As Global.System.Nullable(Of Double)) As Integer
            Me.Adapter.InsertCommand.Parameters(0).Value = CType(ExStockNumber,Integer)
            If (VehicleSold_Colour Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(1).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(1).Value = CType(VehicleSold_Colour,String)
            End If
            If (VehicleSold_Mileage.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(2).Value = CType(VehicleSold_Mileage.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(2).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.InsertCommand.Parameters(3).Value = CType(VehicleSold_VATQualifying,Boolean)
            If (VehicleSold_Comment Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(4).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(4).Value = CType(VehicleSold_Comment,String)
            End If
            If (DateOfSale.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(5).Value = CType(DateOfSale.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(5).Value = Global.System.DBNull.Value
            End If
            If (DepositPaid.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(6).Value = CType(DepositPaid.Value,Decimal)
            Else
                Me.Adapter.InsertCommand.Parameters(6).Value = Global.System.DBNull.Value
            End If
            If (PXVehicle_StockNumber.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(7).Value = CType(PXVehicle_StockNumber.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(7).Value = Global.System.DBNull.Value
            End If
            If (SIPXAllowance.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(8).Value = CType(SIPXAllowance.Value,Decimal)
            Else
                Me.Adapter.InsertCommand.Parameters(8).Value = Global.System.DBNull.Value
            End If
            If (SaleType Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(9).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(9).Value = CType(SaleType,String)
            End If
            If (SalesPerson Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(10).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(10).Value = CType(SalesPerson,String)
            End If
            Me.Adapter.InsertCommand.Parameters(11).Value = CType(Purchaser_ID,Integer)
            If (VATRate.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(12).Value = CType(VATRate.Value,Decimal)
            Else
                Me.Adapter.InsertCommand.Parameters(12).Value = Global.System.DBNull.Value
            End If
            If (Dealer_CompanyName Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(13).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(13).Value = CType(Dealer_CompanyName,String)
            End If
            If (Dealer_Address1 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(14).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(14).Value = CType(Dealer_Address1,String)
            End If
            If (Dealer_Address2 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(15).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(15).Value = CType(Dealer_Address2,String)
            End If
            If (Dealer_Address3 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(16).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(16).Value = CType(Dealer_Address3,String)
            End If
            If (Dealer_Address4 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(17).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(17).Value = CType(Dealer_Address4,String)
            End If
            If (Dealer_Address5 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(18).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(18).Value = CType(Dealer_Address5,String)
            End If
            If (Dealer_PostCode Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(19).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(19).Value = CType(Dealer_PostCode,String)
            End If
            If (Dealer_Telephone Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(20).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(20).Value = CType(Dealer_Telephone,String)
            End If
            If (Dealer_Fax Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(21).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(21).Value = CType(Dealer_Fax,String)
            End If
            If (Dealer_Mobile Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(22).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(22).Value = CType(Dealer_Mobile,String)
            End If
            If (Dealer_Email Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(23).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(23).Value = CType(Dealer_Email,String)
            End If
            If (Dealer_URL Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(24).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(24).Value = CType(Dealer_URL,String)
            End If
            If (Dealer_VATNumber Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(25).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(25).Value = CType(Dealer_VATNumber,String)
            End If
            If (Dealer_CompanyNumber Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(26).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(26).Value = CType(Dealer_CompanyNumber,String)
            End If
            If (FinanceID Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(27).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(27).Value = CType(FinanceID,String)
            End If
            If (FinanceCompany_Name Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(28).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(28).Value = CType(FinanceCompany_Name,String)
            End If
            If (FinanceCompany_Company Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(29).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(29).Value = CType(FinanceCompany_Company,String)
            End If
            If (FinanceCompany_FullAddress Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(30).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(30).Value = CType(FinanceCompany_FullAddress,String)
            End If
            If (FinanceCompany_AgreementReference Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(31).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(31).Value = CType(FinanceCompany_AgreementReference,String)
            End If
            If (FinanceCompany_LoanAmount.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(32).Value = CType(FinanceCompany_LoanAmount.Value,Decimal)
            Else
                Me.Adapter.InsertCommand.Parameters(32).Value = Global.System.DBNull.Value
            End If
            If (Purchaser_Name Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(33).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(33).Value = CType(Purchaser_Name,String)
            End If
            If (Purchaser_CompanyName Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(34).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(34).Value = CType(Purchaser_CompanyName,String)
            End If
            If (Purchaser_Address1 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(35).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(35).Value = CType(Purchaser_Address1,String)
            End If
            If (Purchaser_Address2 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(36).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(36).Value = CType(Purchaser_Address2,String)
            End If
            If (Purchaser_Address3 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(37).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(37).Value = CType(Purchaser_Address3,String)
            End If
            If (Purchaser_Address4 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(38).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(38).Value = CType(Purchaser_Address4,String)
            End If
            If (Purchaser_Address5 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(39).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(39).Value = CType(Purchaser_Address5,String)
            End If
            If (Purchaser_PostCode Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(40).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(40).Value = CType(Purchaser_PostCode,String)
            End If
            If (Purchaser_Telephone Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(41).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(41).Value = CType(Purchaser_Telephone,String)
            End If
            If (Purchaser_Fax Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(42).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(42).Value = CType(Purchaser_Fax,String)
            End If
            If (Purchaser_Mobile Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(43).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(43).Value = CType(Purchaser_Mobile,String)
            End If
            If (Purchaser_Email Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(44).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(44).Value = CType(Purchaser_Email,String)
            End If
            If (Purchaser_URL Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(45).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(45).Value = CType(Purchaser_URL,String)
            End If
            If (RoadTax_Amount.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(46).Value = CType(RoadTax_Amount.Value,Decimal)
            Else
                Me.Adapter.InsertCommand.Parameters(46).Value = Global.System.DBNull.Value
            End If
            If (Warranty_Type Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(47).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(47).Value = CType(Warranty_Type,String)
            End If
            If (Warranty_Company Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(48).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(48).Value = CType(Warranty_Company,String)
            End If
            If (Warranty_DealerPrice.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(49).Value = CType(Warranty_DealerPrice.Value,Decimal)
            Else
                Me.Adapter.InsertCommand.Parameters(49).Value = Global.System.DBNull.Value
            End If
            If (SalesInvoiceBottomLineOne Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(50).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(50).Value = CType(SalesInvoiceBottomLineOne,String)
            End If
            If (SalesInvoiceBottomLineTwo Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(51).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(51).Value = CType(SalesInvoiceBottomLineTwo,String)
            End If
            If (PurchaserAddress Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(52).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(52).Value = CType(PurchaserAddress,String)
            End If
            If (MilesOrKm Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(53).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(53).Value = CType(MilesOrKm,String)
            End If
            If (PXOverAllowance.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(54).Value = CType(PXOverAllowance.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(54).Value = Global.System.DBNull.Value
            End If
            If (ExStockMargin.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(55).Value = CType(ExStockMargin.Value,Decimal)
            Else
                Me.Adapter.InsertCommand.Parameters(55).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.InsertCommand.Parameters(56).Value = CType(ecm,Boolean)
            Me.Adapter.InsertCommand.Parameters(57).Value = CType(ZeroRatedEcm,Boolean)
            If (Warranty_DealerCost.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(58).Value = CType(Warranty_DealerCost.Value,Decimal)
            Else
                Me.Adapter.InsertCommand.Parameters(58).Value = Global.System.DBNull.Value
            End If
            If (Exported.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(59).Value = CType(Exported.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(59).Value = Global.System.DBNull.Value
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
