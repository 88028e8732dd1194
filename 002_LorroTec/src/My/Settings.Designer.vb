Namespace My
    
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "15.9.0.0"),  _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()),MySettings)
        
#Region "My.Settings Auto-Save Functionality"
#If _MyType = "WindowsForms" Then
    Private Shared addedHandler As Boolean

    Private Shared addedHandlerLockObject As New Object

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Private Shared Sub AutoSaveSettings(ByVal sender As Global.System.Object, ByVal e As Global.System.EventArgs)
        If My.Application.SaveMySettingsOnExit Then
            My.Settings.Save()
        End If
    End Sub
#End If
#End Region
        
        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                
#If _MyType = "WindowsForms" Then
               If Not addedHandler Then
                    SyncLock addedHandlerLockObject
                        If Not addedHandler Then
                            AddHandler My.Application.Shutdown, AddressOf AutoSaveSettings
                            addedHandler = True
                        End If
                    End SyncLock
                End If
#End If
                Return defaultInstance
            End Get
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("300, 300")>  _
        Public Property fmWarrantyTypesLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("fmWarrantyTypesLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("fmWarrantyTypesLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("300, 300")>  _
        Public Property fmCategoriesLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("fmCategoriesLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("fmCategoriesLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("300, 300")>  _
        Public Property fmCategoryLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("fmCategoryLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("fmCategoryLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("300, 300")>  _
        Public Property fmFinanceCompanyLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("fmFinanceCompanyLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("fmFinanceCompanyLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("300, 300")>  _
        Public Property fmContactsLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("fmContactsLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("fmContactsLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("300, 300")>  _
        Public Property fmInvoiceLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("fmInvoiceLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("fmInvoiceLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("300, 300")>  _
        Public Property fmEnterPaymentLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("fmEnterPaymentLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("fmEnterPaymentLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("300, 300")>  _
        Public Property fmSILocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("fmSILocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("fmSILocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("300, 300")>  _
        Public Property fmSearchLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("fmSearchLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("fmSearchLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("300, 300")>  _
        Public Property fmReportRetailListLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("fmReportRetailListLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("fmReportRetailListLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("300, 300")>  _
        Public Property fmSelectStockNumberRangeLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("fmSelectStockNumberRangeLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("fmSelectStockNumberRangeLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("300, 300")>  _
        Public Property fmOptionsLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("fmOptionsLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("fmOptionsLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("<?xml version=""1.0"" encoding=""utf-16""?>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"<ArrayOfString xmlns:xsi="&Global.Microsoft.VisualBasic.ChrW(34)&"http://"& _ 
            "www.w3.org/2001/XMLSchema-instance"&Global.Microsoft.VisualBasic.ChrW(34)&" xmlns:xsd="&Global.Microsoft.VisualBasic.ChrW(34)&"http://www.w3.org/2001/XMLSchema"&Global.Microsoft.VisualBasic.ChrW(34)&">"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"  <string>ABS Brakes</string>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"  <string>Air C"& _ 
            "onditioning</string>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"  <string>Alarm Fitted</string>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"  <string>Alloy Wheels</string>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"  <string>Appr"& _ 
            "oved</string>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"  <string>Automatic</string>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"  <string>CD Player</string>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"  <string>Cent"& _ 
            "ral Locking</string>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"  <string>Climate Control</string>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"  <string>Cruise Control</string>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"  <"& _ 
            "string>Diesel</string>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"  <string>Drivers Airbag</string>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"  <string>Electric Windows</string>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"  <s"& _ 
            "tring>Four Wheel Drive</string>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"  <string>Heated Seats</string>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"  <string>Immobiliser</string>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"  <string"& _ 
            ">Leather Interior</string>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"  <string>Left Hand Drive</string>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"  <string>Mileage Check</string>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"  <stri"& _ 
            "ng>Mileage Correct</string>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"  <string>Multiple Airbags</string>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"  <string>Power Steering</string>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&" "& _ 
            " <string>Service History</string>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"  <string>Sunroof</string>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"  <string>Title Check</string>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"  <string>T"& _ 
            "owbar</string>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"</ArrayOfString>")>  _
        Public Property Options() As Global.System.Collections.Specialized.StringCollection
            Get
                Return CType(Me("Options"),Global.System.Collections.Specialized.StringCollection)
            End Get
            Set
                Me("Options") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("300, 300")>  _
        Public Property fmAddNewFeatureLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("fmAddNewFeatureLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("fmAddNewFeatureLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("300, 300")>  _
        Public Property fmRemoveFeaturesLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("fmRemoveFeaturesLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("fmRemoveFeaturesLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("300, 300")>  _
        Public Property fmPaymentLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("fmPaymentLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("fmPaymentLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("300, 300")>  _
        Public Property fmSelectDateRangeLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("fmSelectDateRangeLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("fmSelectDateRangeLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("300, 300")>  _
        Public Property fmAskForEngineSizeLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("fmAskForEngineSizeLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("fmAskForEngineSizeLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("300, 300")>  _
        Public Property fmGetInStockReportParamsLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("fmGetInStockReportParamsLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("fmGetInStockReportParamsLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SISellersList() As Global.System.Windows.Forms.AutoCompleteStringCollection
            Get
                Return CType(Me("SISellersList"),Global.System.Windows.Forms.AutoCompleteStringCollection)
            End Get
            Set
                Me("SISellersList") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("807, 582")>  _
        Public Property fm1Size() As Global.System.Drawing.Size
            Get
                Return CType(Me("fm1Size"),Global.System.Drawing.Size)
            End Get
            Set
                Me("fm1Size") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("300, 300")>  _
        Public Property fmChequeLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("fmChequeLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("fmChequeLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PIBuyerList() As Global.System.Windows.Forms.AutoCompleteStringCollection
            Get
                Return CType(Me("PIBuyerList"),Global.System.Windows.Forms.AutoCompleteStringCollection)
            End Get
            Set
                Me("PIBuyerList") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("300, 300")>  _
        Public Property fmFileLocationLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("fmFileLocationLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("fmFileLocationLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property NewUserNotified() As Boolean
            Get
                Return CType(Me("NewUserNotified"),Boolean)
            End Get
            Set
                Me("NewUserNotified") = value
            End Set
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=|DataDirectory|\LorroTec.mdb;Persist Secu"& _ 
            "rity Info=True;Jet OLEDB:Database Password=YOUR_DB_PASSWORD")>  _
        Public ReadOnly Property MTAv3ConnectionString() As String
            Get
                Return CType(Me("MTAv3ConnectionString"),String)
            End Get
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("300, 300")>  _
        Public Property fmNewCategoryLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("fmNewCategoryLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("fmNewCategoryLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("300, 300")>  _
        Public Property fmInvoiceListLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("fmInvoiceListLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("fmInvoiceListLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("300, 300")>  _
        Public Property fmVATHistoryLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("fmVATHistoryLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("fmVATHistoryLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("478, 566")>  _
        Public Property fmCategoriesSize() As Global.System.Drawing.Size
            Get
                Return CType(Me("fmCategoriesSize"),Global.System.Drawing.Size)
            End Get
            Set
                Me("fmCategoriesSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Data Source=203.0.113.10;Initial Catalog=MTASQL;Persist Security Info=True;User"& _ 
            " ID=sqluser;Password=YOUR_PASSWORD")>  _
        Public ReadOnly Property MTASQLConnectionString() As String
            Get
                Return CType(Me("MTASQLConnectionString"),String)
            End Get
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CashBookSortedColumn() As Global.System.Windows.Forms.DataGridViewColumn
            Get
                Return CType(Me("CashBookSortedColumn"),Global.System.Windows.Forms.DataGridViewColumn)
            End Get
            Set
                Me("CashBookSortedColumn") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Descending")>  _
        Public Property CashBookSortedOrder() As Global.System.ComponentModel.ListSortDirection
            Get
                Return CType(Me("CashBookSortedOrder"),Global.System.ComponentModel.ListSortDirection)
            End Get
            Set
                Me("CashBookSortedOrder") = value
            End Set
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Data Source=203.0.113.10;Persist Security Info=True;User ID=dbouser;Password=YOUR"& _ 
            "_PASSWORD")>  _
        Public ReadOnly Property ConnectionString() As String
            Get
                Return CType(Me("ConnectionString"),String)
            End Get
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("800, 562")>  _
        Public Property fmInvoiceListSize() As Global.System.Drawing.Size
            Get
                Return CType(Me("fmInvoiceListSize"),Global.System.Drawing.Size)
            End Get
            Set
                Me("fmInvoiceListSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("791, 377")>  _
        Public Property fmWarrantyTypesSize() As Global.System.Drawing.Size
            Get
                Return CType(Me("fmWarrantyTypesSize"),Global.System.Drawing.Size)
            End Get
            Set
                Me("fmWarrantyTypesSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("300, 300")>  _
        Public Property fmRestoreFromServerLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("fmRestoreFromServerLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("fmRestoreFromServerLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("800, 582")>  _
        Public Property fmRestoreFromServerSize() As Global.System.Drawing.Size
            Get
                Return CType(Me("fmRestoreFromServerSize"),Global.System.Drawing.Size)
            End Get
            Set
                Me("fmRestoreFromServerSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("300, 300")>  _
        Public Property fmStockMarginsLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("fmStockMarginsLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("fmStockMarginsLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("800, 562")>  _
        Public Property fmStockMarginsSize() As Global.System.Drawing.Size
            Get
                Return CType(Me("fmStockMarginsSize"),Global.System.Drawing.Size)
            End Get
            Set
                Me("fmStockMarginsSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("300, 300")>  _
        Public Property fmPXFinanceSettlementLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("fmPXFinanceSettlementLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("fmPXFinanceSettlementLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=|DataDirectory|\LorroTec.mdb;Persist Secu"& _ 
            "rity Info=True;Jet OLEDB:Database Password=YOUR_DB_PASSWORD")>  _
        Public ReadOnly Property MTAv3ConnectionString1() As String
            Get
                Return CType(Me("MTAv3ConnectionString1"),String)
            End Get
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("300, 300")>  _
        Public Property fmCashBookReferencesLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("fmCashBookReferencesLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("fmCashBookReferencesLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("300, 300")>  _
        Public Property fmCreditNoteLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("fmCreditNoteLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("fmCreditNoteLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property BankAuthorityFirstName() As String
            Get
                Return CType(Me("BankAuthorityFirstName"),String)
            End Get
            Set
                Me("BankAuthorityFirstName") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property BankAuthorityLastName() As String
            Get
                Return CType(Me("BankAuthorityLastName"),String)
            End Get
            Set
                Me("BankAuthorityLastName") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property BankAccountName() As String
            Get
                Return CType(Me("BankAccountName"),String)
            End Get
            Set
                Me("BankAccountName") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("No warranty implied o"& _ 
            "r given")>  _
        Public Property DefaultWarranty() As String
            Get
                Return CType(Me("DefaultWarranty"),String)
            End Get
            Set
                Me("DefaultWarranty") = value
            End Set
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=|DataDirectory|\bin\Release\VATReturns"& _ 
            ".mdb;Persist Security Info=True")>  _
        Public ReadOnly Property VATReturnsConnectionString1() As String
            Get
                Return CType(Me("VATReturnsConnectionString1"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Data Source=desktopsql.example;Initial Catalog=MTADesktop;Persist Security I"& _ 
            "nfo=True;User ID=dbadmin;Password=YOUR_PASSWORD")>  _
        Public ReadOnly Property MTADesktopConnectionString() As String
            Get
                Return CType(Me("MTADesktopConnectionString"),String)
            End Get
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property DataFileCompacted() As Boolean
            Get
                Return CType(Me("DataFileCompacted"),Boolean)
            End Get
            Set
                Me("DataFileCompacted") = value
            End Set
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=|DataDirectory|\InStockMargins.mdb")>  _
        Public ReadOnly Property InStockMarginsConnectionString1() As String
            Get
                Return CType(Me("InStockMarginsConnectionString1"),String)
            End Get
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("875, 856")>  _
        Public Property fmReportSize() As Global.System.Drawing.Size
            Get
                Return CType(Me("fmReportSize"),Global.System.Drawing.Size)
            End Get
            Set
                Me("fmReportSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://www.activation"& _ 
            "service.example/mtaactivation/createactivation.asmx")>  _
        Public ReadOnly Property LorroTec_uk_co_motortradersassistant_www_CreateActivation() As String
            Get
                Return CType(Me("LorroTec_uk_co_motortradersassistant_www_CreateActivation"),String)
            End Get
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("300, 300")>  _
        Public Property fmsettingslocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("fmsettingslocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("fmsettingslocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("300, 300")>  _
        Public Property fmRegisteredAddressLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("fmRegisteredAddressLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("fmRegisteredAddressLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Data Source=tcp:mtaserver.example;Initial Catalog=MTADB;Persist Secur"& _ 
            "ity Info=True;User ID=clouduser;Password=YOUR_PASSWORD;Connection Timeout=60")>  _
        Public ReadOnly Property MTADBConnectionString() As String
            Get
                Return CType(Me("MTADBConnectionString"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=|DataDirectory|\bin\LorroTec.mdb;Persist Se"& _ 
            "curity Info=True;Jet OLEDB:Database Password=YOUR_DB_PASSWORD")>  _
        Public ReadOnly Property MTAv3ConnectionStringForSetup() As String
            Get
                Return CType(Me("MTAv3ConnectionStringForSetup"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=|AppDirectory|\LorroTec.mdb;Persist Secur"& _ 
            "ity Info=True;Jet OLEDB:Database Password=YOUR_DB_PASSWORD")>  _
        Public ReadOnly Property ThisConnectioString() As String
            Get
                Return CType(Me("ThisConnectioString"),String)
            End Get
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property NIDealer() As Boolean
            Get
                Return CType(Me("NIDealer"),Boolean)
            End Get
            Set
                Me("NIDealer") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property SetExportedDone() As Boolean
            Get
                Return CType(Me("SetExportedDone"),Boolean)
            End Get
            Set
                Me("SetExportedDone") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FilterDate() As Date
            Get
                Return CType(Me("FilterDate"),Date)
            End Get
            Set
                Me("FilterDate") = value
            End Set
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Data Source=multiuserserver.example;Initial Catalog=MTACloud;Persist S"& _ 
            "ecurity Info=True;User ID=clouduser;Password=YOUR_PASSWORD")>  _
        Public ReadOnly Property MTACloudConnectionString() As String
            Get
                Return CType(Me("MTACloudConnectionString"),String)
            End Get
        End Property
    End Class
End Namespace

Namespace My
    
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Friend Module MySettingsProperty
        
        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>  _
        Friend ReadOnly Property Settings() As Global.LorroTec.My.MySettings
            Get
                Return Global.LorroTec.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
