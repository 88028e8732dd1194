Option Strict Off
Option Explicit On

Namespace MTAv3DataSetTableAdapters
    
    Partial Public Class SettingsTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        <Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        <Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Insert, true)>  _
        Public Overloads Overridable Function Insert(ByVal CompanyName As String, ByVal Address1 As String, ByVal Address2 As String, ByVal Address3 As String, ByVal Address4 As String, ByVal Address5 As String, ByVal PostCode As String, ByVal Telephone As String, ByVal URL As String, ByVal Email As String, ByVal Mobile As String, ByVal Dealer_VATNumber As String, ByVal Dealer_CompanyNumber As String, ByVal RegAddress1 As String, ByVal RegAddress2 As String, ByVal RegPostalTown As String, ByVal RegCounty As String, ByVal RegPostCode As String, ByVal BankName As String, ByVal BankAccountNumber As String, ByVal BankSortcode1 As String, ByVal BankSortcode2 As String, ByVal BankSortcode3 As String, ByVal BankAccountName As String, ByVal AcceptCards As Boolean, ByVal DisplayBankDetails As Boolean, ByVal LookUpRegCount As Global.System.Nullable(Of Integer), ByVal ShowSalesInvoiceBottomLineOne As String, ByVal LastBackupDate As Global.System.Nullable(Of Date), ByVal IncludeColour As Boolean, ByVal IncludeSeats As Boolean, ByVal IncludeOwners As Boolean, ByVal IncludeInsGroup As Boolean, ByVal IncludeDoors As Boolean, ByVal CBPassword As String, ByVal ShowPurchaseInvoiceBottomLineOne As String, ByVal ShowPurchaseInvoiceBottomLineTwo As String, ByVal ShowSalesInvoiceBottomLineTwo As String, ByVal ShowSIVOnPIList As Boolean, ByVal ShowSIV As Boolean, ByVal InStockListShowRetailValues As Boolean, ByVal LastBackUpFileName As String, ByVal InStockListShowTradeValues As Boolean, ByVal InStockListShowSIVValues As Boolean, ByVal AutoUploadBackup As Boolean, ByVal InStockListShowPurchaseDates As Boolean, ByVal InStockListShowRegistrationNumbers As Boolean, ByVal InStockListShowStockNumbers As Boolean, ByVal InStockListShowRetailTotals As Boolean, ByVal InStockListShowTradeTotals As Boolean, ByVal InStockListShowSIVTotals As Boolean, ByVal InStockListShowSOR As Boolean, ByVal DefaultVATRate As Global.System.Nullable(Of Double), ByVal ShowTradePriceOnPIList As Boolean, ByVal ShowRetailPriceOnPIList As Boolean, ByVal ShowMakeOnPIList As Boolean, ByVal ShowMakeOnSIList As Boolean, ByVal VATRatesChecked As Boolean, ByVal SalesInvoiceBottomLineOne As String, ByVal SalesInvoiceBottomLineTwo As String, ByVal PurchaseInvoiceBottomLineOne As String, ByVal PurchaseInvoiceBottomLineTwo As String, ByVal ShowReportHeadings As Boolean, ByVal DisplaySIVandMargins As Boolean, ByVal InstallDate As Global.System.Nullable(Of Date), ByVal LastLogOnDate As Global.System.Nullable(Of Date), ByVal ActivationCode As String, ByVal BlockedUser As Boolean, ByVal AllowedLookups As Global.System.Nullable(Of Short), ByVal LowerVATrate As Global.System.Nullable(Of Integer), ByVal InStockListShowExVAT As Boolean, ByVal DD As Boolean, ByVal InStockListShowSalesmanLead As Global.System.Nullable(Of Double), ByVal ShowDaysInEXStock As Global.System.Nullable(Of Double), ByVal ShowMoT As Global.System.Nullable(Of Double), ByVal ShowMakeOnSORList As Global.System.Nullable(Of Double), ByVal ShowDaysInStock As Global.System.Nullable(Of Double), ByVal ShowDaysInSORStock As Global.System.Nullable(Of Double), ByVal ShowSORMOT As Global.System.Nullable(Of Double), ByVal ShowPIDaysInStock As Global.System.Nullable(Of Double), ByVal ShowCosts As Global.System.Nullable(Of Double), ByVal MilesOrKm As String, ByVal InStockListShowShowDaysInStock As Boolean, ByVal IsNewUser As Boolean, ByVal CurrentComputerName As String, ByVal TimeOutSetting As Global.System.Nullable(Of Double), ByVal DefaultWarranty As String, ByVal AllowedPostCodeLookups As Global.System.Nullable(Of Byte), ByVal HMRCPassword As String, ByVal LastVATSubmission As Global.System.Nullable(Of Date), ByVal RO As Boolean, ByVal DDUser As Boolean, ByVal NIDealer As Boolean, ByVal SetExportedDone As Boolean, ByVal GlobalFilter As Boolean) As Integer
            If (CompanyName Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(0).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(0).Value = CType(CompanyName,String)
            End If
            If (Address1 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(1).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(1).Value = CType(Address1,String)
            End If
            If (Address2 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(2).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(2).Value = CType(Address2,String)
            End If
            If (Address3 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(3).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(3).Value = CType(Address3,String)
            End If
            If (Address4 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(4).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(4).Value = CType(Address4,String)
            End If
            If (Address5 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(5).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(5).Value = CType(Address5,String)
            End If
            If (PostCode Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(6).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(6).Value = CType(PostCode,String)
            End If
            If (Telephone Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(7).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(7).Value = CType(Telephone,String)
            End If
            If (URL Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(8).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(8).Value = CType(URL,String)
            End If
            If (Email Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(9).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(9).Value = CType(Email,String)
            End If
            If (Mobile Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(10).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(10).Value = CType(Mobile,String)
            End If
            If (Dealer_VATNumber Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(11).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(11).Value = CType(Dealer_VATNumber,String)
            End If
            If (Dealer_CompanyNumber Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(12).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(12).Value = CType(Dealer_CompanyNumber,String)
            End If
            If (RegAddress1 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(13).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(13).Value = CType(RegAddress1,String)
            End If
            If (RegAddress2 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(14).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(14).Value = CType(RegAddress2,String)
            End If
            If (RegPostalTown Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(15).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(15).Value = CType(RegPostalTown,String)
            End If
            If (RegCounty Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(16).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(16).Value = CType(RegCounty,String)
            End If
            If (RegPostCode Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(17).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(17).Value = CType(RegPostCode,String)
            End If
            If (BankName Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(18).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(18).Value = CType(BankName,String)
            End If
            If (BankAccountNumber Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(19).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(19).Value = CType(BankAccountNumber,String)
            End If
            If (BankSortcode1 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(20).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(20).Value = CType(BankSortcode1,String)
            End If
            If (BankSortcode2 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(21).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(21).Value = CType(BankSortcode2,String)
            End If
            If (BankSortcode3 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(22).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(22).Value = CType(BankSortcode3,String)
            End If
            If (BankAccountName Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(23).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(23).Value = CType(BankAccountName,String)
            End If
            Me.Adapter.InsertCommand.Parameters(24).Value = CType(AcceptCards,Boolean)
            Me.Adapter.InsertCommand.Parameters(25).Value = CType(DisplayBankDetails,Boolean)
            If (LookUpRegCount.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(26).Value = CType(LookUpRegCount.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(26).Value = Global.System.DBNull.Value
            End If
            If (ShowSalesInvoiceBottomLineOne Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(27).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(27).Value = CType(ShowSalesInvoiceBottomLineOne,String)
            End If
            If (LastBackupDate.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(28).Value = CType(LastBackupDate.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(28).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.InsertCommand.Parameters(29).Value = CType(IncludeColour,Boolean)
            Me.Adapter.InsertCommand.Parameters(30).Value = CType(IncludeSeats,Boolean)
            Me.Adapter.InsertCommand.Parameters(31).Value = CType(IncludeOwners,Boolean)
            Me.Adapter.InsertCommand.Parameters(32).Value = CType(IncludeInsGroup,Boolean)
            Me.Adapter.InsertCommand.Parameters(33).Value = CType(IncludeDoors,Boolean)
            If (CBPassword Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(34).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(34).Value = CType(CBPassword,String)
            End If
            If (ShowPurchaseInvoiceBottomLineOne Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(35).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(35).Value = CType(ShowPurchaseInvoiceBottomLineOne,String)
            End If
            If (ShowPurchaseInvoiceBottomLineTwo Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(36).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(36).Value = CType(ShowPurchaseInvoiceBottomLineTwo,String)
            End If
            If (ShowSalesInvoiceBottomLineTwo Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(37).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(37).Value = CType(ShowSalesInvoiceBottomLineTwo,String)
            End If
            Me.Adapter.InsertCommand.Parameters(38).Value = CType(ShowSIVOnPIList,Boolean)
            Me.Adapter.InsertCommand.Parameters(39).Value = CType(ShowSIV,Boolean)
            Me.Adapter.InsertCommand.Parameters(40).Value = CType(InStockListShowRetailValues,Boolean)
            If (LastBackUpFileName Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(41).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(41).Value = CType(LastBackUpFileName,String)
            End If
            Me.Adapter.InsertCommand.Parameters(42).Value = CType(InStockListShowTradeValues,Boolean)
            Me.Adapter.InsertCommand.Parameters(43).Value = CType(InStockListShowSIVValues,Boolean)
            Me.Adapter.InsertCommand.Parameters(44).Value = CType(AutoUploadBackup,Boolean)
            Me.Adapter.InsertCommand.Parameters(45).Value = CType(InStockListShowPurchaseDates,Boolean)
            Me.Adapter.InsertCommand.Parameters(46).Value = CType(InStockListShowRegistrationNumbers,Boolean)
            Me.Adapter.InsertCommand.Parameters(47).Value = CType(InStockListShowStockNumbers,Boolean)
            Me.Adapter.InsertCommand.Parameters(48).Value = CType(InStockListShowRetailTotals,Boolean)
            Me.Adapter.InsertCommand.Parameters(49).Value = CType(InStockListShowTradeTotals,Boolean)
            Me.Adapter.InsertCommand.Parameters(50).Value = CType(InStockListShowSIVTotals,Boolean)
            Me.Adapter.InsertCommand.Parameters(51).Value = CType(InStockListShowSOR,Boolean)
            If (DefaultVATRate.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(52).Value = CType(DefaultVATRate.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(52).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.InsertCommand.Parameters(53).Value = CType(ShowTradePriceOnPIList,Boolean)
            Me.Adapter.InsertCommand.Parameters(54).Value = CType(ShowRetailPriceOnPIList,Boolean)
            Me.Adapter.InsertCommand.Parameters(55).Value = CType(ShowMakeOnPIList,Boolean)
            Me.Adapter.InsertCommand.Parameters(56).Value = CType(ShowMakeOnSIList,Boolean)
            Me.Adapter.InsertCommand.Parameters(57).Value = CType(VATRatesChecked,Boolean)
            If (SalesInvoiceBottomLineOne Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(58).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(58).Value = CType(SalesInvoiceBottomLineOne,String)
            End If
            If (SalesInvoiceBottomLineTwo Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(59).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(59).Value = CType(SalesInvoiceBottomLineTwo,String)
            End If
            If (PurchaseInvoiceBottomLineOne Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(60).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(60).Value = CType(PurchaseInvoiceBottomLineOne,String)
            End If
            If (PurchaseInvoiceBottomLineTwo Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(61).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(61).Value = CType(PurchaseInvoiceBottomLineTwo,String)
            End If
            Me.Adapter.InsertCommand.Parameters(62).Value = CType(ShowReportHeadings,Boolean)
            Me.Adapter.InsertCommand.Parameters(63).Value = CType(DisplaySIVandMargins,Boolean)
            If (InstallDate.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(64).Value = CType(InstallDate.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(64).Value = Global.System.DBNull.Value
            End If
            If (LastLogOnDate.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(65).Value = CType(LastLogOnDate.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(65).Value = Global.System.DBNull.Value
            End If
            If (ActivationCode Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(66).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(66).Value = CType(ActivationCode,String)
            End If
            Me.Adapter.InsertCommand.Parameters(67).Value = CType(BlockedUser,Boolean)
            If (AllowedLookups.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(68).Value = CType(AllowedLookups.Value,Short)
            Else
                Me.Adapter.InsertCommand.Parameters(68).Value = Global.System.DBNull.Value
            End If
            If (LowerVATrate.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(69).Value = CType(LowerVATrate.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(69).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.InsertCommand.Parameters(70).Value = CType(InStockListShowExVAT,Boolean)
            Me.Adapter.InsertCommand.Parameters(71).Value = CType(DD,Boolean)
            If (InStockListShowSalesmanLead.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(72).Value = CType(InStockListShowSalesmanLead.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(72).Value = Global.System.DBNull.Value
            End If
            If (ShowDaysInEXStock.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(73).Value = CType(ShowDaysInEXStock.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(73).Value = Global.System.DBNull.Value
            End If
            If (ShowMoT.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(74).Value = CType(ShowMoT.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(74).Value = Global.System.DBNull.Value
            End If
            If (ShowMakeOnSORList.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(75).Value = CType(ShowMakeOnSORList.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(75).Value = Global.System.DBNull.Value
            End If
            If (ShowDaysInStock.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(76).Value = CType(ShowDaysInStock.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(76).Value = Global.System.DBNull.Value
            End If
            If (ShowDaysInSORStock.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(77).Value = CType(ShowDaysInSORStock.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(77).Value = Global.System.DBNull.Value
            End If
            If (ShowSORMOT.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(78).Value = CType(ShowSORMOT.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(78).Value = Global.System.DBNull.Value
            End If
            If (ShowPIDaysInStock.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(79).Value = CType(ShowPIDaysInStock.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(79).Value = Global.System.DBNull.Value
            End If
            If (ShowCosts.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(80).Value = CType(ShowCosts.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(80).Value = Global.System.DBNull.Value
            End If
            If (MilesOrKm Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(81).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(81).Value = CType(MilesOrKm,String)
            End If
            Me.Adapter.InsertCommand.Parameters(82).Value = CType(InStockListShowShowDaysInStock,Boolean)
            Me.Adapter.InsertCommand.Parameters(83).Value = CType(IsNewUser,Boolean)
            If (CurrentComputerName Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(84).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(84).Value = CType(CurrentComputerName,String)
            End If
            If (TimeOutSetting.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(85).Value = CType(TimeOutSetting.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(85).Value = Global.System.DBNull.Value
            End If
            If (DefaultWarranty Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(86).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(86).Value = CType(DefaultWarranty,String)
            End If
            If (AllowedPostCodeLookups.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(87).Value = CType(AllowedPostCodeLookups.Value,Byte)
            Else
                Me.Adapter.InsertCommand.Parameters(87).Value = Global.System.DBNull.Value
            End If
            If (HMRCPassword Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(88).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(88).Value = CType(HMRCPassword,String)
            End If
            If (LastVATSubmission.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(89).Value = CType(LastVATSubmission.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(89).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.InsertCommand.Parameters(90).Value = CType(RO,Boolean)
            Me.Adapter.InsertCommand.Parameters(91).Value = CType(DDUser,Boolean)
            Me.Adapter.InsertCommand.Parameters(92).Value = CType(NIDealer,Boolean)
            Me.Adapter.InsertCommand.Parameters(93).Value = CType(SetExportedDone,Boolean)
            Me.Adapter.InsertCommand.Parameters(94).Value = CType(GlobalFilter,Boolean)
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
