Namespace MTAv3DataSetTableAdapters
    
    Partial Public Class SettingsTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, true)>  _
        Public Overloads Overridable Function Update(ByVal CompanyName As String, ByVal Address1 As String, ByVal Address2 As String, ByVal Address3 As String, ByVal Address4 As String, ByVal Address5 As String, ByVal PostCode As String, ByVal Telephone As String, ByVal URL As String, ByVal Email As String, ByVal Mobile As String, ByVal Dealer_VATNumber As String, ByVal Dealer_CompanyNumber As String, ByVal RegAddress1 As String, ByVal RegAddress2 As String, ByVal RegPostalTown As String, ByVal RegCounty As String, ByVal RegPostCode As String, ByVal BankName As String, ByVal BankAccountNumber As String, ByVal BankSortcode1 As String, ByVal BankSortcode2 As String, ByVal BankSortcode3 As String, ByVal BankAccountName As String, ByVal AcceptCards As Boolean, ByVal DisplayBankDetails As Boolean, ByVal LookUpRegCount As Global.System.Nullable(Of Integer), ByVal ShowSalesInvoiceBottomLineOne As String, ByVal LastBackupDate As Global.System.Nullable(Of Date), ByVal IncludeColour As Boolean, ByVal IncludeSeats As Boolean, ByVal IncludeOwners As Boolean, ByVal IncludeInsGroup As Boolean, ByVal IncludeDoors As Boolean, ByVal CBPassword As String, ByVal ShowPurchaseInvoiceBottomLineOne As String, ByVal ShowPurchaseInvoiceBottomLineTwo As String, ByVal ShowSalesInvoiceBottomLineTwo As String, ByVal ShowSIVOnPIList As Boolean, ByVal ShowSIV As Boolean, ByVal InStockListShowRetailValues As Boolean, ByVal LastBackUpFileName As String, ByVal InStockListShowTradeValues As Boolean, ByVal InStockListShowSIVValues As Boolean, ByVal AutoUploadBackup As Boolean, ByVal InStockListShowPurchaseDates As Boolean, ByVal InStockListShowRegistrationNumbers As Boolean, ByVal InStockListShowStockNumbers As Boolean, ByVal InStockListShowRetailTotals As Boolean, ByVal InStockListShowTradeTotals As Boolean, ByVal InStockListShowSIVTotals As Boolean, ByVal InStockListShowSOR As Boolean, ByVal DefaultVATRate As Global.System.Nullable(Of Double), ByVal ShowTradePriceOnPIList As Boolean, ByVal ShowRetailPriceOnPIList As Boolean, ByVal ShowMakeOnPIList As Boolean, ByVal ShowMakeOnSIList As Boolean, ByVal VATRatesChecked As Boolean, ByVal SalesInvoiceBottomLineOne As String, ByVal SalesInvoiceBottomLineTwo As String, ByVal PurchaseInvoiceBottomLineOne As String, ByVal PurchaseInvoiceBottomLineTwo As String, ByVal ShowReportHeadings As Boolean, ByVal DisplaySIVandMargins As Boolean, ByVal InstallDate As Global.System.Nullable(Of Date), ByVal LastLogOnDate As Global.System.Nullable(Of Date), ByVal ActivationCode As String, ByVal BlockedUser As Boolean, ByVal AllowedLookups As Global.System.Nullable(Of Short), ByVal LowerVATrate As Global.System.Nullable(Of Integer), ByVal InStockListShowExVAT As Boolean, ByVal DD As Boolean, ByVal InStockListShowSalesmanLead As Global.System.Nullable(Of Double), ByVal ShowDaysInEXStock As Global.System.Nullable(Of Double), ByVal ShowMoT As Global.System.Nullable(Of Double), ByVal ShowMakeOnSORList As Global.System.Nullable(Of Double), ByVal ShowDaysInStock As Global.System.Nullable(Of Double), ByVal ShowDaysInSORStock As Global.System.Nullable(Of Double), ByVal ShowSORMOT As Global.System.Nullable(Of Double), ByVal ShowPIDaysInStock As Global.System.Nullable(Of Double), ByVal ShowCosts As Global.System.Nullable(Of Double), ByVal MilesOrKm As String, ByVal InStockListShowShowDaysInStock As Boolean, ByVal IsNewUser As Boolean, ByVal CurrentComputerName As String, ByVal TimeOutSetting As Global.System.Nullable(Of Double), ByVal DefaultWarranty As String, ByVal AllowedPostCodeLookups As Global.System.Nullable(Of Byte), ByVal HMRCPassword As String, ByVal LastVATSubmission As Global.System.Nullable(Of Date), ByVal RO As Boolean, ByVal DDUser As Boolean, ByVal NIDealer As Boolean, ByVal SetExportedDone As Boolean, ByVal GlobalFilter As Boolean, ByVal Original_Dealer_ID As Integer, ByVal Original_CompanyName As String, ByVal Original_Address1 As String, ByVal Original_Address2 As String, ByVal Original_Address3 As String, ByVal Original_Address4 As String, ByVal Original_Address5 As String, ByVal Original_PostCode As String, ByVal Original_Telephone As String, ByVal Original_URL As String, ByVal Original_Email As String, ByVal Original_Mobile As String, ByVal Original_Dealer_VATNumber As String, ByVal Original_Dealer_CompanyNumber As String, ByVal Original_RegAddress1 As String, ByVal Original_RegAddress2 As String, ByVal Original_RegPostalTown As String, ByVal Original_RegCounty As String, ByVal Original_RegPostCode As String, ByVal Original_BankName As String, ByVal Original_BankAccountNumber As String, ByVal Original_BankSortcode1 As String, ByVal Original_BankSortcode2 As String, ByVal Original_BankSortcode3 As String, ByVal Original_BankAccountName As String, ByVal Original_AcceptCards As Boolean, ByVal Original_DisplayBankDetails As Boolean, ByVal Original_LookUpRegCount As Global.System.Nullable(Of Integer), ByVal Original_ShowSalesInvoiceBottomLineOne As String, ByVal Original_LastBackupDate As Global.System.Nullable(Of Date), ByVal Original_IncludeColour As Boolean, ByVal Original_IncludeSeats As Boolean, ByVal Original_IncludeOwners As Boolean, ByVal Original_IncludeInsGroup As Boolean, ByVal Original_IncludeDoors As Boolean, ByVal Original_CBPassword As String, ByVal Original_ShowPurchaseInvoiceBottomLineOne As String, ByVal Original_ShowPurchaseInvoiceBottomLineTwo As String, ByVal Original_ShowSalesInvoiceBottomLineTwo As String, ByVal Original_ShowSIVOnPIList As Boolean, ByVal Original_ShowSIV As Boolean, ByVal Original_InStockListShowRetailValues As Boolean, ByVal Original_LastBackUpFileName As String, ByVal Original_InStockListShowTradeValues As Boolean, ByVal Original_InStockListShowSIVValues As Boolean, ByVal Original_AutoUploadBackup As Boolean, ByVal Original_InStockListShowPurchaseDates As Boolean, ByVal Original_InStockListShowRegistrationNumbers As Boolean, ByVal Original_InStockListShowStockNumbers As Boolean, ByVal Original_InStockListShowRetailTotals As Boolean, ByVal Original_InStockListShowTradeTotals As Boolean, ByVal Original_InStockListShowSIVTotals As Boolean, ByVal Original_InStockListShowSOR As Boolean, ByVal Original_DefaultVATRate As Global.System.Nullable(Of Double), ByVal Original_ShowTradePriceOnPIList As Boolean, ByVal Original_ShowRetailPriceOnPIList As Boolean, ByVal Original_ShowMakeOnPIList As Boolean, ByVal Original_ShowMakeOnSIList As Boolean, ByVal Original_VATRatesChecked As Boolean, ByVal Original_SalesInvoiceBottomLineOne As String, ByVal Original_SalesInvoiceBottomLineTwo As String, ByVal Original_PurchaseInvoiceBottomLineOne As String, ByVal Original_PurchaseInvoiceBottomLineTwo As String, ByVal Original_ShowReportHeadings As Boolean, ByVal Original_DisplaySIVandMargins As Boolean, ByVal Original_InstallDate As Global.System.Nullable(Of Date), ByVal Original_LastLogOnDate As Global.System.Nullable(Of Date), ByVal Original_ActivationCode As String, ByVal Original_BlockedUser As Boolean, ByVal Original_AllowedLookups As Global.System.Nullable(Of Short), ByVal Original_LowerVATrate As Global.System.Nullable(Of Integer), ByVal Original_InStockListShowExVAT As Boolean, ByVal Original_DD As Boolean, ByVal Original_InStockListShowSalesmanLead As Global.System.Nullable(Of Double), ByVal Original_ShowDaysInEXStock As Global.System.Nullable(Of Double), ByVal Original_ShowMoT As Global.System.Nullable(Of Double), ByVal Original_ShowMakeOnSORList As Global.System.Nullable(Of Double), ByVal Original_ShowDaysInStock As Global.System.Nullable(Of Double), ByVal Original_ShowDaysInSORStock As Global.System.Nullable(Of Double), ByVal Original_ShowSORMOT As Global.System.Nullable(Of Double), ByVal Original_ShowPIDaysInStock As Global.System.Nullable(Of Double), ByVal Original_ShowCosts As Global.System.Nullable(Of Double), ByVal Original_MilesOrKm As String, ByVal Original_InStockListShowShowDaysInStock As Boolean, ByVal Original_IsNewUser As Boolean, ByVal Original_CurrentComputerName As String, ByVal Original_TimeOutSetting As Global.System.Nullable(Of Double), ByVal Original_DefaultWarranty As String, ByVal Original_AllowedPostCodeLookups As Global.System.Nullable(Of Byte), ByVal Original_HMRCPassword As String, ByVal Original_LastVATSubmission As Global.System.Nullable(Of Date), ByVal Original_RO As Boolean, ByVal Original_DDUser As Boolean, ByVal Original_NIDealer As Boolean, ByVal Original_SetExportedDone As Boolean, ByVal Original_GlobalFilter As Boolean) As Integer
            If (CompanyName Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(0).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(0).Value = CType(CompanyName,String)
            End If
            If (Address1 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(1).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(1).Value = CType(Address1,String)
            End If
            If (Address2 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(2).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(2).Value = CType(Address2,String)
            End If
            If (Address3 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(3).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(3).Value = CType(Address3,String)
            End If
            If (Address4 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(4).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(4).Value = CType(Address4,String)
            End If
            If (Address5 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(5).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(5).Value = CType(Address5,String)
            End If
            If (PostCode Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(6).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(6).Value = CType(PostCode,String)
            End If
            If (Telephone Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(7).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(7).Value = CType(Telephone,String)
            End If
            If (URL Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(8).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(8).Value = CType(URL,String)
            End If
            If (Email Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(9).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(9).Value = CType(Email,String)
            End If
            If (Mobile Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(10).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(10).Value = CType(Mobile,String)
            End If
            If (Dealer_VATNumber Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(11).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(11).Value = CType(Dealer_VATNumber,String)
            End If
            If (Dealer_CompanyNumber Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(12).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(12).Value = CType(Dealer_CompanyNumber,String)
            End If
            If (RegAddress1 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(13).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(13).Value = CType(RegAddress1,String)
            End If
            If (RegAddress2 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(14).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(14).Value = CType(RegAddress2,String)
            End If
            If (RegPostalTown Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(15).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(15).Value = CType(RegPostalTown,String)
            End If
            If (RegCounty Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(16).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(16).Value = CType(RegCounty,String)
            End If
            If (RegPostCode Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(17).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(17).Value = CType(RegPostCode,String)
            End If
            If (BankName Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(18).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(18).Value = CType(BankName,String)
            End If
            If (BankAccountNumber Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(19).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(19).Value = CType(BankAccountNumber,String)
            End If
            If (BankSortcode1 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(20).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(20).Value = CType(BankSortcode1,String)
            End If
            If (BankSortcode2 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(21).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(21).Value = CType(BankSortcode2,String)
            End If
            If (BankSortcode3 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(22).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(22).Value = CType(BankSortcode3,String)
            End If
            If (BankAccountName Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(23).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(23).Value = CType(BankAccountName,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(24).Value = CType(AcceptCards,Boolean)
            Me.Adapter.UpdateCommand.Parameters(25).Value = CType(DisplayBankDetails,Boolean)
            If (LookUpRegCount.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(26).Value = CType(LookUpRegCount.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(26).Value = Global.System.DBNull.Value
            End If
            If (ShowSalesInvoiceBottomLineOne Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(27).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(27).Value = CType(ShowSalesInvoiceBottomLineOne,String)
            End If
            If (LastBackupDate.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(28).Value = CType(LastBackupDate.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(28).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(29).Value = CType(IncludeColour,Boolean)
            Me.Adapter.UpdateCommand.Parameters(30).Value = CType(IncludeSeats,Boolean)
            Me.Adapter.UpdateCommand.Parameters(31).Value = CType(IncludeOwners,Boolean)
            Me.Adapter.UpdateCommand.Parameters(32).Value = CType(IncludeInsGroup,Boolean)
            Me.Adapter.UpdateCommand.Parameters(33).Value = CType(IncludeDoors,Boolean)
            If (CBPassword Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(34).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(34).Value = CType(CBPassword,String)
            End If
            If (ShowPurchaseInvoiceBottomLineOne Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(35).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(35).Value = CType(ShowPurchaseInvoiceBottomLineOne,String)
            End If
            If (ShowPurchaseInvoiceBottomLineTwo Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(36).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(36).Value = CType(ShowPurchaseInvoiceBottomLineTwo,String)
            End If
            If (ShowSalesInvoiceBottomLineTwo Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(37).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(37).Value = CType(ShowSalesInvoiceBottomLineTwo,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(38).Value = CType(ShowSIVOnPIList,Boolean)
            Me.Adapter.UpdateCommand.Parameters(39).Value = CType(ShowSIV,Boolean)
            Me.Adapter.UpdateCommand.Parameters(40).Value = CType(InStockListShowRetailValues,Boolean)
            If (LastBackUpFileName Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(41).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(41).Value = CType(LastBackUpFileName,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(42).Value = CType(InStockListShowTradeValues,Boolean)
            Me.Adapter.UpdateCommand.Parameters(43).Value = CType(InStockListShowSIVValues,Boolean)
            Me.Adapter.UpdateCommand.Parameters(44).Value = CType(AutoUploadBackup,Boolean)
            Me.Adapter.UpdateCommand.Parameters(45).Value = CType(InStockListShowPurchaseDates,Boolean)
            Me.Adapter.UpdateCommand.Parameters(46).Value = CType(InStockListShowRegistrationNumbers,Boolean)
            Me.Adapter.UpdateCommand.Parameters(47).Value = CType(InStockListShowStockNumbers,Boolean)
            Me.Adapter.UpdateCommand.Parameters(48).Value = CType(InStockListShowRetailTotals,Boolean)
            Me.Adapter.UpdateCommand.Parameters(49).Value = CType(InStockListShowTradeTotals,Boolean)
            Me.Adapter.UpdateCommand.Parameters(50).Value = CType(InStockListShowSIVTotals,Boolean)
            Me.Adapter.UpdateCommand.Parameters(51).Value = CType(InStockListShowSOR,Boolean)
            If (DefaultVATRate.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(52).Value = CType(DefaultVATRate.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(52).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(53).Value = CType(ShowTradePriceOnPIList,Boolean)
            Me.Adapter.UpdateCommand.Parameters(54).Value = CType(ShowRetailPriceOnPIList,Boolean)
            Me.Adapter.UpdateCommand.Parameters(55).Value = CType(ShowMakeOnPIList,Boolean)
            Me.Adapter.UpdateCommand.Parameters(56).Value = CType(ShowMakeOnSIList,Boolean)
            Me.Adapter.UpdateCommand.Parameters(57).Value = CType(VATRatesChecked,Boolean)
            If (SalesInvoiceBottomLineOne Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(58).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(58).Value = CType(SalesInvoiceBottomLineOne,String)
            End If
            If (SalesInvoiceBottomLineTwo Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(59).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(59).Value = CType(SalesInvoiceBottomLineTwo,String)
            End If
            If (PurchaseInvoiceBottomLineOne Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(60).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(60).Value = CType(PurchaseInvoiceBottomLineOne,String)
            End If
            If (PurchaseInvoiceBottomLineTwo Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(61).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(61).Value = CType(PurchaseInvoiceBottomLineTwo,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(62).Value = CType(ShowReportHeadings,Boolean)
            Me.Adapter.UpdateCommand.Parameters(63).Value = CType(DisplaySIVandMargins,Boolean)
            If (InstallDate.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(64).Value = CType(InstallDate.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(64).Value = Global.System.DBNull.Value
            End If
            If (LastLogOnDate.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(65).Value = CType(LastLogOnDate.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(65).Value = Global.System.DBNull.Value
            End If
            If (ActivationCode Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(66).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(66).Value = CType(ActivationCode,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(67).Value = CType(BlockedUser,Boolean)
            If (AllowedLookups.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(68).Value = CType(AllowedLookups.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(68).Value = Global.System.DBNull.Value
            End If
            If (LowerVATrate.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(69).Value = CType(LowerVATrate.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(69).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(70).Value = CType(InStockListShowExVAT,Boolean)
            Me.Adapter.UpdateCommand.Parameters(71).Value = CType(DD,Boolean)
            If (InStockListShowSalesmanLead.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(72).Value = CType(InStockListShowSalesmanLead.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(72).Value = Global.System.DBNull.Value
            End If
            If (ShowDaysInEXStock.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(73).Value = CType(ShowDaysInEXStock.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(73).Value = Global.System.DBNull.Value
            End If
            If (ShowMoT.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(74).Value = CType(ShowMoT.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(74).Value = Global.System.DBNull.Value
            End If
            If (ShowMakeOnSORList.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(75).Value = CType(ShowMakeOnSORList.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(75).Value = Global.System.DBNull.Value
            End If
            If (ShowDaysInStock.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(76).Value = CType(ShowDaysInStock.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(76).Value = Global.System.DBNull.Value
            End If
            If (ShowDaysInSORStock.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(77).Value = CType(ShowDaysInSORStock.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(77).Value = Global.System.DBNull.Value
            End If
            If (ShowSORMOT.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(78).Value = CType(ShowSORMOT.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(78).Value = Global.System.DBNull.Value
            End If
            If (ShowPIDaysInStock.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(79).Value = CType(ShowPIDaysInStock.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(79).Value = Global.System.DBNull.Value
            End If
            If (ShowCosts.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(80).Value = CType(ShowCosts.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(80).Value = Global.System.DBNull.Value
            End If
            If (MilesOrKm Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(81).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(81).Value = CType(MilesOrKm,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(82).Value = CType(InStockListShowShowDaysInStock,Boolean)
            Me.Adapter.UpdateCommand.Parameters(83).Value = CType(IsNewUser,Boolean)
            If (CurrentComputerName Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(84).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(84).Value = CType(CurrentComputerName,String)
            End If
            If (TimeOutSetting.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(85).Value = CType(TimeOutSetting.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(85).Value = Global.System.DBNull.Value
            End If
            If (DefaultWarranty Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(86).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(86).Value = CType(DefaultWarranty,String)
            End If
            If (AllowedPostCodeLookups.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(87).Value = CType(AllowedPostCodeLookups.Value,Byte)
            Else
                Me.Adapter.UpdateCommand.Parameters(87).Value = Global.System.DBNull.Value
            End If
            If (HMRCPassword Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(88).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(88).Value = CType(HMRCPassword,String)
            End If
            If (LastVATSubmission.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(89).Value = CType(LastVATSubmission.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(89).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(90).Value = CType(RO,Boolean)
            Me.Adapter.UpdateCommand.Parameters(91).Value = CType(DDUser,Boolean)
            Me.Adapter.UpdateCommand.Parameters(92).Value = CType(NIDealer,Boolean)
            Me.Adapter.UpdateCommand.Parameters(93).Value = CType(SetExportedDone,Boolean)
            Me.Adapter.UpdateCommand.Parameters(94).Value = CType(GlobalFilter,Boolean)
            Me.Adapter.UpdateCommand.Parameters(95).Value = CType(Original_Dealer_ID,Integer)
            If (Original_CompanyName Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(96).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(97).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(96).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(97).Value = CType(Original_CompanyName,String)
            End If
            If (Original_Address1 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(98).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(99).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(98).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(99).Value = CType(Original_Address1,String)
            End If
            If (Original_Address2 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(100).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(101).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(100).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(101).Value = CType(Original_Address2,String)
            End If
            If (Original_Address3 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(102).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(103).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(102).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(103).Value = CType(Original_Address3,String)
            End If
            If (Original_Address4 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(104).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(105).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(104).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(105).Value = CType(Original_Address4,String)
            End If
            If (Original_Address5 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(106).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(107).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(106).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(107).Value = CType(Original_Address5,String)
            End If
            If (Original_PostCode Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(108).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(109).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(108).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(109).Value = CType(Original_PostCode,String)
            End If
            If (Original_Telephone Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(110).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(111).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(110).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(111).Value = CType(Original_Telephone,String)
            End If
            If (Original_URL Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(112).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(113).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(112).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(113).Value = CType(Original_URL,String)
            End If
            If (Original_Email Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(114).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(115).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(114).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(115).Value = CType(Original_Email,String)
            End If
            If (Original_Mobile Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(116).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(117).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(116).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(117).Value = CType(Original_Mobile,String)
            End If
            If (Original_Dealer_VATNumber Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(118).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(119).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(118).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(119).Value = CType(Original_Dealer_VATNumber,String)
            End If
            If (Original_Dealer_CompanyNumber Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(120).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(121).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(120).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(121).Value = CType(Original_Dealer_CompanyNumber,String)
            End If
            If (Original_RegAddress1 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(122).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(123).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(122).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(123).Value = CType(Original_RegAddress1,String)
            End If
            If (Original_RegAddress2 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(124).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(125).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(124).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(125).Value = CType(Original_RegAddress2,String)
            End If
            If (Original_RegPostalTown Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(126).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(127).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(126).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(127).Value = CType(Original_RegPostalTown,String)
            End If
            If (Original_RegCounty Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(128).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(129).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(128).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(129).Value = CType(Original_RegCounty,String)
            End If
            If (Original_RegPostCode Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(130).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(131).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(130).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(131).Value = CType(Original_RegPostCode,String)
            End If
            If (Original_BankName Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(132).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(133).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(132).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(133).Value = CType(Original_BankName,String)
            End If
            If (Original_BankAccountNumber Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(134).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(135).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(134).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(135).Value = CType(Original_BankAccountNumber,String)
            End If
            If (Original_BankSortcode1 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(136).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(137).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(136).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(137).Value = CType(Original_BankSortcode1,String)
            End If
            If (Original_BankSortcode2 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(138).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(139).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(138).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(139).Value = CType(Original_BankSortcode2,String)
            End If
            If (Original_BankSortcode3 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(140).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(141).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(140).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(141).Value = CType(Original_BankSortcode3,String)
            End If
            If (Original_BankAccountName Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(142).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(143).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(142).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(143).Value = CType(Original_BankAccountName,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(144).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(145).Value = CType(Original_AcceptCards,Boolean)
            Me.Adapter.UpdateCommand.Parameters(146).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(147).Value = CType(Original_DisplayBankDetails,Boolean)
            If (Original_LookUpRegCount.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(148).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(149).Value = CType(Original_LookUpRegCount.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(148).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(149).Value = Global.System.DBNull.Value
            End If
            If (Original_ShowSalesInvoiceBottomLineOne Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(150).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(151).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(150).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(151).Value = CType(Original_ShowSalesInvoiceBottomLineOne,String)
            End If
            If (Original_LastBackupDate.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(152).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(153).Value = CType(Original_LastBackupDate.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(152).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(153).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(154).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(155).Value = CType(Original_IncludeColour,Boolean)
            Me.Adapter.UpdateCommand.Parameters(156).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(157).Value = CType(Original_IncludeSeats,Boolean)
            Me.Adapter.UpdateCommand.Parameters(158).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(159).Value = CType(Original_IncludeOwners,Boolean)
            Me.Adapter.UpdateCommand.Parameters(160).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(161).Value = CType(Original_IncludeInsGroup,Boolean)
            Me.Adapter.UpdateCommand.Parameters(162).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(163).Value = CType(Original_IncludeDoors,Boolean)
            If (Original_CBPassword Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(164).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(165).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(164).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(165).Value = CType(Original_CBPassword,String)
            End If
            If (Original_ShowPurchaseInvoiceBottomLineOne Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(166).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(167).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(166).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(167).Value = CType(Original_ShowPurchaseInvoiceBottomLineOne,String)
            End If
            If (Original_ShowPurchaseInvoiceBottomLineTwo Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(168).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(169).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(168).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(169).Value = CType(Original_ShowPurchaseInvoiceBottomLineTwo,String)
            End If
            If (Original_ShowSalesInvoiceBottomLineTwo Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(170).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(171).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(170).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(171).Value = CType(Original_ShowSalesInvoiceBottomLineTwo,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(172).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(173).Value = CType(Original_ShowSIVOnPIList,Boolean)
            Me.Adapter.UpdateCommand.Parameters(174).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(175).Value = CType(Original_ShowSIV,Boolean)
            Me.Adapter.UpdateCommand.Parameters(176).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(177).Value = CType(Original_InStockListShowRetailValues,Boolean)
            If (Original_LastBackUpFileName Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(178).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(179).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(178).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(179).Value = CType(Original_LastBackUpFileName,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(180).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(181).Value = CType(Original_InStockListShowTradeValues,Boolean)
            Me.Adapter.UpdateCommand.Parameters(182).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(183).Value = CType(Original_InStockListShowSIVValues,Boolean)
            Me.Adapter.UpdateCommand.Parameters(184).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(185).Value = CType(Original_AutoUploadBackup,Boolean)
            Me.Adapter.UpdateCommand.Parameters(186).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(187).Value = CType(Original_InStockListShowPurchaseDates,Boolean)
            Me.Adapter.UpdateCommand.Parameters(188).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(189).Value = CType(Original_InStockListShowRegistrationNumbers,Boolean)
            Me.Adapter.UpdateCommand.Parameters(190).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(191).Value = CType(Original_InStockListShowStockNumbers,Boolean)
            Me.Adapter.UpdateCommand.Parameters(192).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(193).Value = CType(Original_InStockListShowRetailTotals,Boolean)
            Me.Adapter.UpdateCommand.Parameters(194).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(195).Value = CType(Original_InStockListShowTradeTotals,Boolean)
            Me.Adapter.UpdateCommand.Parameters(196).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(197).Value = CType(Original_InStockListShowSIVTotals,Boolean)
            Me.Adapter.UpdateCommand.Parameters(198).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(199).Value = CType(Original_InStockListShowSOR,Boolean)
            If (Original_DefaultVATRate.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(200).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(201).Value = CType(Original_DefaultVATRate.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(200).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(201).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(202).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(203).Value = CType(Original_ShowTradePriceOnPIList,Boolean)
            Me.Adapter.UpdateCommand.Parameters(204).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(205).Value = CType(Original_ShowRetailPriceOnPIList,Boolean)
            Me.Adapter.UpdateCommand.Parameters(206).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(207).Value = CType(Original_ShowMakeOnPIList,Boolean)
            Me.Adapter.UpdateCommand.Parameters(208).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(209).Value = CType(Original_ShowMakeOnSIList,Boolean)
            Me.Adapter.UpdateCommand.Parameters(210).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(211).Value = CType(Original_VATRatesChecked,Boolean)
            If (Original_SalesInvoiceBottomLineOne Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(212).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(213).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(212).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(213).Value = CType(Original_SalesInvoiceBottomLineOne,String)
            End If
            If (Original_SalesInvoiceBottomLineTwo Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(214).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(215).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(214).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(215).Value = CType(Original_SalesInvoiceBottomLineTwo,String)
            End If
            If (Original_PurchaseInvoiceBottomLineOne Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(216).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(217).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(216).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(217).Value = CType(Original_PurchaseInvoiceBottomLineOne,String)
            End If
            If (Original_PurchaseInvoiceBottomLineTwo Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(218).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(219).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(218).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(219).Value = CType(Original_PurchaseInvoiceBottomLineTwo,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(220).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(221).Value = CType(Original_ShowReportHeadings,Boolean)
            Me.Adapter.UpdateCommand.Parameters(222).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(223).Value = CType(Original_DisplaySIVandMargins,Boolean)
            If (Original_InstallDate.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(224).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(225).Value = CType(Original_InstallDate.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(224).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(225).Value = Global.System.DBNull.Value
            End If
            If (Original_LastLogOnDate.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(226).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(227).Value = CType(Original_LastLogOnDate.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(226).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(227).Value = Global.System.DBNull.Value
            End If
            If (Original_ActivationCode Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(228).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(229).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(228).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(229).Value = CType(Original_ActivationCode,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(230).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(231).Value = CType(Original_BlockedUser,Boolean)
            If (Original_AllowedLookups.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(232).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(233).Value = CType(Original_AllowedLookups.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(232).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(233).Value = Global.System.DBNull.Value
            End If
            If (Original_LowerVATrate.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(234).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(235).Value = CType(Original_LowerVATrate.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(234).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(235).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(236).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(237).Value = CType(Original_InStockListShowExVAT,Boolean)
            Me.Adapter.UpdateCommand.Parameters(238).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(239).Value = CType(Original_DD,Boolean)
            If (Original_InStockListShowSalesmanLead.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(240).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(241).Value = CType(Original_InStockListShowSalesmanLead.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(240).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(241).Value = Global.System.DBNull.Value
            End If
            If (Original_ShowDaysInEXStock.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(242).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(243).Value = CType(Original_ShowDaysInEXStock.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(242).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(243).Value = Global.System.DBNull.Value
            End If
            If (Original_ShowMoT.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(244).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(245).Value = CType(Original_ShowMoT.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(244).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(245).Value = Global.System.DBNull.Value
            End If
            If (Original_ShowMakeOnSORList.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(246).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(247).Value = CType(Original_ShowMakeOnSORList.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(246).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(247).Value = Global.System.DBNull.Value
            End If
            If (Original_ShowDaysInStock.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(248).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(249).Value = CType(Original_ShowDaysInStock.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(248).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(249).Value = Global.System.DBNull.Value
            End If
            If (Original_ShowDaysInSORStock.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(250).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(251).Value = CType(Original_ShowDaysInSORStock.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(250).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(251).Value = Global.System.DBNull.Value
            End If
            If (Original_ShowSORMOT.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(252).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(253).Value = CType(Original_ShowSORMOT.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(252).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(253).Value = Global.System.DBNull.Value
            End If
            If (Original_ShowPIDaysInStock.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(254).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(255).Value = CType(Original_ShowPIDaysInStock.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(254).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(255).Value = Global.System.DBNull.Value
            End If
            If (Original_ShowCosts.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(256).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(257).Value = CType(Original_ShowCosts.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(256).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(257).Value = Global.System.DBNull.Value
            End If
            If (Original_MilesOrKm Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(258).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(259).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(258).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(259).Value = CType(Original_MilesOrKm,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(260).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(261).Value = CType(Original_InStockListShowShowDaysInStock,Boolean)
            Me.Adapter.UpdateCommand.Parameters(262).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(263).Value = CType(Original_IsNewUser,Boolean)
            If (Original_CurrentComputerName Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(264).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(265).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(264).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(265).Value = CType(Original_CurrentComputerName,String)
            End If
            If (Original_TimeOutSetting.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(266).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(267).Value = CType(Original_TimeOutSetting.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(266).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(267).Value = Global.System.DBNull.Value
            End If
            If (Original_DefaultWarranty Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(268).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(269).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(268).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(269).Value = CType(Original_DefaultWarranty,String)
            End If
            If (Original_AllowedPostCodeLookups.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(270).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(271).Value = CType(Original_AllowedPostCodeLookups.Value,Byte)
            Else
                Me.Adapter.UpdateCommand.Parameters(270).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(271).Value = Global.System.DBNull.Value
            End If
            If (Original_HMRCPassword Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(272).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(273).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(272).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(273).Value = CType(Original_HMRCPassword,String)
            End If
            If (Original_LastVATSubmission.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(274).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(275).Value = CType(Original_LastVATSubmission.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(274).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(275).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(276).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(277).Value = CType(Original_RO,Boolean)
            Me.Adapter.UpdateCommand.Parameters(278).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(279).Value = CType(Original_DDUser,Boolean)
            Me.Adapter.UpdateCommand.Parameters(280).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(281).Value = CType(Original_NIDealer,Boolean)
            Me.Adapter.UpdateCommand.Parameters(282).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(283).Value = CType(Original_SetExportedDone,Boolean)
            Me.Adapter.UpdateCommand.Parameters(284).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(285).Value = CType(Original_GlobalFilter,Boolean)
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
