Partial Class fm1
	Inherits System.Windows.Forms.Form

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	<Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Globalization", "CA1303:Do not pass literals as localized parameters", MessageId:="System.Windows.Forms.ToolStripItem.set_Text(System.String)")> _
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim Resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fm1))
        Me.dgInStock = New System.Windows.Forms.DataGridView()
        Me.ContextMenuINStock = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator23 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiContextAddPI = New System.Windows.Forms.ToolStripMenuItem()
        Me.MTAiContextEditPI = New System.Windows.Forms.ToolStripMenuItem()
        Me.MTAiContextDeletePI = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ContextPrintDisplayedStockList = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextPrintInStockListForDate = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiContextSearchReg = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripTextBox1 = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.MTAiOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.MTAiAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiBackup = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiBackupCurrent = New System.Windows.Forms.ToolStripMenuItem()
        Me.tssBackup = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiSendData = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiSettings = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiDealerDetails = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiPreferences = New System.Windows.Forms.ToolStripMenuItem()
        Me.MTAiSetPassword = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiInStockVehicles = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiAddPI = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiEditPI = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiDeletePI = New System.Windows.Forms.ToolStripMenuItem()
        Me.tssVehicles1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiViewPI = New System.Windows.Forms.ToolStripMenuItem()
        Me.tssVehicles2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiRaiseSI = New System.Windows.Forms.ToolStripMenuItem()
        Me.tssVehicles3 = New System.Windows.Forms.ToolStripSeparator()
        Me.PrintThisInstockListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiSearch = New System.Windows.Forms.ToolStripMenuItem()
        Me.GoToAStockNumberToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolTxtBxInStockGoto = New System.Windows.Forms.ToolStripTextBox()
        Me.tsmiGoToInStockRecord = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiExStockVehicles = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiEditPIFromSI = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiEditSI = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.MTAiViewPurchaseInvoice = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewSalesInvoiceToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiDeleteSI = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.GenerateAReportForThisExstockListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SearchOnAVehicleRegistrationToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.GoToAStockNumberenterTheNumberToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolTxtBxExStockGoto = New System.Windows.Forms.ToolStripTextBox()
        Me.tsmiGoToExStockRecord = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiSor = New System.Windows.Forms.ToolStripMenuItem()
        Me.MTAiAddSor = New System.Windows.Forms.ToolStripMenuItem()
        Me.MTAiEditSor = New System.Windows.Forms.ToolStripMenuItem()
        Me.MTAiRaisePIforSorStock = New System.Windows.Forms.ToolStripMenuItem()
        Me.MTAiDeleteSor = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.SearchOnAVehicleRegistrationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MTAiFinance = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiAddFinance = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiEditFinance = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiDeleteFinance = New System.Windows.Forms.ToolStripMenuItem()
        Me.MTAiCategories = New System.Windows.Forms.ToolStripMenuItem()
        Me.MTAiAddCategory = New System.Windows.Forms.ToolStripMenuItem()
        Me.MTAiEditCategory = New System.Windows.Forms.ToolStripMenuItem()
        Me.MTAiDeleteCategory = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator()
        Me.MTAiEnterTransactionForCategory = New System.Windows.Forms.ToolStripMenuItem()
        Me.MTAiContacts = New System.Windows.Forms.ToolStripMenuItem()
        Me.MTAiAddContact = New System.Windows.Forms.ToolStripMenuItem()
        Me.MTAiEditContact = New System.Windows.Forms.ToolStripMenuItem()
        Me.MTAiDeleteContact = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.MTAiSearchContact = New System.Windows.Forms.ToolStripMenuItem()
        Me.MTAiCashbook = New System.Windows.Forms.ToolStripMenuItem()
        Me.MTAiDeleteInvoice = New System.Windows.Forms.ToolStripMenuItem()
        Me.MTAiAddInvoice = New System.Windows.Forms.ToolStripMenuItem()
        Me.MTAiEditInvoice = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.MTAiShowPayments = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiView = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiFinance = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiCashbook = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiContacts = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiReports = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiCategories = New System.Windows.Forms.ToolStripMenuItem()
        Me.tssView1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiInStock = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiExStock = New System.Windows.Forms.ToolStripMenuItem()
        Me.tssView2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiViewSor = New System.Windows.Forms.ToolStripMenuItem()
        Me.dgExStock = New System.Windows.Forms.DataGridView()
        Me.MTAiContextMenuExStock = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator26 = New System.Windows.Forms.ToolStripSeparator()
        Me.ViewSalesInvoiceDetailsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiRaiseCashbookInvoiceForSIVehicle = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteThisSalesInvoiceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator20 = New System.Windows.Forms.ToolStripSeparator()
        Me.SearchOnAVehicleRegistrationToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripTextBox2 = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.dgFinance = New System.Windows.Forms.DataGridView()
        Me.ContextMenuStripFinance = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiContextAddFinance = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiContextEditFinance = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiContextDeleteFinance = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator41 = New System.Windows.Forms.ToolStripSeparator()
        Me.SearchFinanceCompaniesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.dgContacts = New System.Windows.Forms.DataGridView()
        Me.ContextMenuStripContacts = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AddANewCategoryToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditTheSelectedCategoryToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteTheSelectedCategoryToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.PrintListToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.dgCashbook = New System.Windows.Forms.DataGridView()
        Me.ContextMenuStripCashbookInvoices = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CreateANewInvoiceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditPayHighlightedInvoiceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteHighlightedInvoiceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.SearchCashBookPaymentsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator45 = New System.Windows.Forms.ToolStripSeparator()
        Me.HelpWithCreditNotesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PanelCategories = New System.Windows.Forms.Panel()
        Me.dgCategories = New System.Windows.Forms.DataGridView()
        Me.ContextMenuStripCategories = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AddANewCategoryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditTheSelectedCategoryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteTheSelectedCategoryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.EnterATransactionForTheSelectedCategoryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnPrintCategories = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.btnEnterCashbookPayment = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.lblALLDifferenceIncVAT = New System.Windows.Forms.Label()
        Me.lblALLDifferenceVAT = New System.Windows.Forms.Label()
        Me.lblALLPaidExVAT = New System.Windows.Forms.Label()
        Me.lblALLReceivedVAT = New System.Windows.Forms.Label()
        Me.lblALLPaidVAT = New System.Windows.Forms.Label()
        Me.lblALLReceivedCatIncVAT = New System.Windows.Forms.Label()
        Me.lblALLPaidCatIncVAT = New System.Windows.Forms.Label()
        Me.lblALLDifferenceExVAT = New System.Windows.Forms.Label()
        Me.lblALLReceivedExVAT = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.lblAllTransactionsCount = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.lblDifferenceIncVAT = New System.Windows.Forms.Label()
        Me.lblDifferenceVAT = New System.Windows.Forms.Label()
        Me.lblPaidExVAT = New System.Windows.Forms.Label()
        Me.lblReceivedVAT = New System.Windows.Forms.Label()
        Me.lblPaidVAT = New System.Windows.Forms.Label()
        Me.lblReceivedCatIncVAT = New System.Windows.Forms.Label()
        Me.lblPaidCatIncVAT = New System.Windows.Forms.Label()
        Me.lblDifferenceExVAT = New System.Windows.Forms.Label()
        Me.lblReceivedExVAT = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblCategory = New System.Windows.Forms.Label()
        Me.lblTransactionCounter = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dttmpkrCategoryFrom = New System.Windows.Forms.DateTimePicker()
        Me.dttmpkrCategoryTo = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dgSorStock = New System.Windows.Forms.DataGridView()
        Me.ContextMenuStripSor = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem12 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator33 = New System.Windows.Forms.ToolStripSeparator()
        Me.AddAVehicleToSorStockToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditTheSelectedVehiclesDetailsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.RemoveSelectedVehicleFromSorStockdisposedOfNotSoldToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.SearchOnAVehicleRegistrationToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PanelReports = New System.Windows.Forms.Panel()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.radbtnCheques = New System.Windows.Forms.RadioButton()
        Me.radbtnDD = New System.Windows.Forms.RadioButton()
        Me.radbtnCards = New System.Windows.Forms.RadioButton()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.radbtnHMRCStockBook = New System.Windows.Forms.RadioButton()
        Me.radbtnVehicleSalesData = New System.Windows.Forms.RadioButton()
        Me.radbtnContacts = New System.Windows.Forms.RadioButton()
        Me.radbtnFinance = New System.Windows.Forms.RadioButton()
        Me.radbtnWarranties = New System.Windows.Forms.RadioButton()
        Me.radbtnCategories = New System.Windows.Forms.RadioButton()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.radbtnVehicleSales = New System.Windows.Forms.RadioButton()
        Me.radbtnCashBookInvoices = New System.Windows.Forms.RadioButton()
        Me.radbtnInStockMargins = New System.Windows.Forms.RadioButton()
        Me.radbtnExStockMargins = New System.Windows.Forms.RadioButton()
        Me.radbtnDebtors = New System.Windows.Forms.RadioButton()
        Me.radbtnCreditors = New System.Windows.Forms.RadioButton()
        Me.radbtnPandL = New System.Windows.Forms.RadioButton()
        Me.radbtnVAT = New System.Windows.Forms.RadioButton()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.radbtnListStock = New System.Windows.Forms.RadioButton()
        Me.radbtnStockBook = New System.Windows.Forms.RadioButton()
        Me.radbtnRetailStockList = New System.Windows.Forms.RadioButton()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.radbtnTransactions = New System.Windows.Forms.RadioButton()
        Me.radbtnPurchaseStaff = New System.Windows.Forms.RadioButton()
        Me.radbtnSalesStaff = New System.Windows.Forms.RadioButton()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.MainMenu = New System.Windows.Forms.MenuStrip()
        Me.MainMenuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuDataFileToAccountant = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenDataFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator42 = New System.Windows.Forms.ToolStripSeparator()
        Me.MTAiAbout2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.FileMenuMTAAndSecurity = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator39 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuCheckUpdates = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator19 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiExit2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiRegisterForMTD = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator37 = New System.Windows.Forms.ToolStripSeparator()
        Me.SubmitVATReturnToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewVATReturnToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator34 = New System.Windows.Forms.ToolStripSeparator()
        Me.RetrievVATObligationsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem14 = New System.Windows.Forms.ToolStripMenuItem()
        Me.RetrieveVATPaymentsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator35 = New System.Windows.Forms.ToolStripSeparator()
        Me.WatchTheHelpVideoForMTAWithMTDToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainMenuBackup = New System.Windows.Forms.ToolStripMenuItem()
        Me.tmsiRestoreDataFromMTAServer = New System.Windows.Forms.ToolStripMenuItem()
        Me.tmsiBackupCurrentDataToMTAServer = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainMenuSettings = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiDealerDetails2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiPreferences2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator36 = New System.Windows.Forms.ToolStripSeparator()
        Me.ChangeStartupPasswordToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiCashbookPassword = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator38 = New System.Windows.Forms.ToolStripSeparator()
        Me.NeedMultiuserAccountToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainMenuInStockVehicles = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuInStockVehiclesAdvice = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiAddPI2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiEditPI2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiDeletePI2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator21 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MTAiPrintInStockList = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator22 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiSearch2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.GoToAStockNumberToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolTxtBxInStockGoto2 = New System.Windows.Forms.ToolStripTextBox()
        Me.tsmiGoToInStockRecord2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainMenuExStockVehicles = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator24 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiEditSI2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewPurchaseInvoiceDetailsForTheSelectedVehicleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator25 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiRaiseCBInvoice = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiDeleteSI2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.SearchOnAVehicleRegistrationToolStripMenuItem22 = New System.Windows.Forms.ToolStripMenuItem()
        Me.GoToAStockNumberenterTheNumberToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolTxtBxExStockGoto2 = New System.Windows.Forms.ToolStripTextBox()
        Me.tsmiGoToExStockRecord2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainMenuSORVehicles = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator29 = New System.Windows.Forms.ToolStripSeparator()
        Me.MTAiAddSor2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MTAiEditSor2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MTAiDeleteSor2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator27 = New System.Windows.Forms.ToolStripSeparator()
        Me.SearchOnAVehicleRegistrationToolStripMenuItem222 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainMenuDemoVideo = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainMenuFinanceCompanies = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiAddFinance2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiEditFinance2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiDeleteFinance2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainMenuCategories = New System.Windows.Forms.ToolStripMenuItem()
        Me.MTAiAddCategory2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MTAiEditCategory2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MTAiDeleteCategory2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator28 = New System.Windows.Forms.ToolStripSeparator()
        Me.MTAiEnterTransactionForCategory2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainMenuContacts = New System.Windows.Forms.ToolStripMenuItem()
        Me.MTAiAddContact2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MTAiEditContact2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MTAiDeleteContact2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.SeachForContactDetailsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainMenuCBInvoices = New System.Windows.Forms.ToolStripMenuItem()
        Me.MTAiAddInvoice2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MTAiEditInvoice2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MTAiDeleteInvoice2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator30 = New System.Windows.Forms.ToolStripSeparator()
        Me.ViewCashBookInvoicesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Separator = New System.Windows.Forms.ToolStripSeparator()
        Me.AboutCreditNotesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainMenuCBPayments = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewSearchCashBookPaymentsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainMenuView = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiContacts2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiFinance2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiCashbook2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem11 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiReports2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiCategories2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator31 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiInStock2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiExStock2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator32 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiViewSor2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiLookups2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConnectToTechnicianToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainMenuDealerVATGuides = New System.Windows.Forms.ToolStripMenuItem()
        Me.VATAdvice = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewToMarginScheme = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemVATExports = New System.Windows.Forms.ToolStripMenuItem()
        Me.TradingNorthernIrelandPostBrexitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportingFromUKToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CorrectVATReturnErrorsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VATPaymentDeadlinesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CheckWhichRecordsToKeep = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainMenuQuickStartGuide = New System.Windows.Forms.ToolStripMenuItem()
        Me.DownloadToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.dgLookups = New System.Windows.Forms.DataGridView()
        Me.btnDeleteInvoice = New System.Windows.Forms.Button()
        Me.btnEditInvoice = New System.Windows.Forms.Button()
        Me.btnEnterInvoice = New System.Windows.Forms.Button()
        Me.gpbxCategory = New System.Windows.Forms.GroupBox()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.combCategory = New System.Windows.Forms.ComboBox()
        Me.gpbxContact = New System.Windows.Forms.GroupBox()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.tbContact = New System.Windows.Forms.TextBox()
        Me.lblClearContact = New System.Windows.Forms.Label()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.btnPrintMultipleInvoice = New System.Windows.Forms.Button()
        Me.btnPrintCashbook = New System.Windows.Forms.Button()
        Me.gpbxInvoice = New System.Windows.Forms.GroupBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.lblClearReference = New System.Windows.Forms.Label()
        Me.tbReference = New System.Windows.Forms.TextBox()
        Me.gpbxStockNumber = New System.Windows.Forms.GroupBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.btnDown = New System.Windows.Forms.Button()
        Me.btnUp = New System.Windows.Forms.Button()
        Me.tbStockNumber = New System.Windows.Forms.TextBox()
        Me.gpbxDates = New System.Windows.Forms.GroupBox()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.DtTmPkrTo = New System.Windows.Forms.DateTimePicker()
        Me.DtTmPkrFrom = New System.Windows.Forms.DateTimePicker()
        Me.gpbxCriteria = New System.Windows.Forms.GroupBox()
        Me.cbExport = New System.Windows.Forms.CheckBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.cbDescription = New System.Windows.Forms.CheckBox()
        Me.btnFetch = New System.Windows.Forms.Button()
        Me.cbCategory = New System.Windows.Forms.CheckBox()
        Me.cbReference = New System.Windows.Forms.CheckBox()
        Me.cbContact = New System.Windows.Forms.CheckBox()
        Me.cbStockNumber = New System.Windows.Forms.CheckBox()
        Me.cbDates = New System.Windows.Forms.CheckBox()
        Me.cbAllInvoices = New System.Windows.Forms.CheckBox()
        Me.lblInvoiceDispayCount = New System.Windows.Forms.Label()
        Me.lblInvoiceDisplayedText = New System.Windows.Forms.Label()
        Me.btnHeaderCashBookPayments = New System.Windows.Forms.Button()
        Me.btnHeaderFinance = New System.Windows.Forms.Button()
        Me.btnHeaderCashbook = New System.Windows.Forms.Button()
        Me.btnHeaderContacts = New System.Windows.Forms.Button()
        Me.btnHeaderReports = New System.Windows.Forms.Button()
        Me.btnHeaderCategories = New System.Windows.Forms.Button()
        Me.btnHeaderInStock = New System.Windows.Forms.Button()
        Me.btnHeaderEXStock = New System.Windows.Forms.Button()
        Me.btnHeaderSorStock = New System.Windows.Forms.Button()
        Me.btnHeaderExit = New System.Windows.Forms.Button()
        Me.btnViewLookupRecords = New System.Windows.Forms.Button()
        Me.tbSearchContacts = New System.Windows.Forms.TextBox()
        Me.btnDeleteContact = New System.Windows.Forms.Button()
        Me.btnEditContact = New System.Windows.Forms.Button()
        Me.btnAddContact = New System.Windows.Forms.Button()
        Me.gpbxInOut = New System.Windows.Forms.GroupBox()
        Me.radbtnIncoming = New System.Windows.Forms.RadioButton()
        Me.radbtnBothInOut = New System.Windows.Forms.RadioButton()
        Me.radbtnOutgoing = New System.Windows.Forms.RadioButton()
        Me.gpbxPaidUnpaid = New System.Windows.Forms.GroupBox()
        Me.radbtnPaid = New System.Windows.Forms.RadioButton()
        Me.radbtnBothPaidUnpaid = New System.Windows.Forms.RadioButton()
        Me.radbtnUnpaid = New System.Windows.Forms.RadioButton()
        Me.btnViewPrintContactList = New System.Windows.Forms.Button()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.PanelLookUps = New System.Windows.Forms.Panel()
        Me.PanelCashbook = New System.Windows.Forms.Panel()
        Me.PictureBox8 = New System.Windows.Forms.PictureBox()
        Me.gpbxDescription = New System.Windows.Forms.GroupBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.lblClearDescription = New System.Windows.Forms.Label()
        Me.tbDescription = New System.Windows.Forms.TextBox()
        Me.ContextMenuStripColumns = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiShowRetail = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiShowTrade = New System.Windows.Forms.ToolStripMenuItem()
        Me.tmsiShowSIV = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator40 = New System.Windows.Forms.ToolStripSeparator()
        Me.tmsiShowMakeColum = New System.Windows.Forms.ToolStripMenuItem()
        Me.tmsiShowBuyerLocationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShowMoTExpiryDatesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShowDaysInStockToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShowCostsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PanelButtons = New System.Windows.Forms.Panel()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.ContextMenuSORStockColumns = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tmsiShowSORMake = New System.Windows.Forms.ToolStripMenuItem()
        Me.tmsiShowSORDaysInStock = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShowMoTSORExpiryDatesToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.CrystalOpenFileDialog1 = New CrystalDecisions.Shared.Interop.CrystalOpenFileDialog()
        Me.OpenFileDiagLookUpLog222 = New System.Windows.Forms.OpenFileDialog()
        Me.ContextMenuExStockHeader = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ShowMakeColumnToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShowSIDaysInStockToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PanelContacts = New System.Windows.Forms.Panel()
        Me.GroupBoxContacts = New System.Windows.Forms.GroupBox()
        Me.btnClearContactSearchBox = New System.Windows.Forms.Button()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.OpenFileDialog2 = New System.Windows.Forms.OpenFileDialog()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.IdleTimer = New System.Windows.Forms.Timer(Me.components)
        Me.DsAuthorisations1 = New LorroTec.dsAuthorisations()
        CType(Me.dgInStock, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuINStock.SuspendLayout()
        CType(Me.dgExStock, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MTAiContextMenuExStock.SuspendLayout()
        CType(Me.dgFinance, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStripFinance.SuspendLayout()
        CType(Me.dgContacts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStripContacts.SuspendLayout()
        CType(Me.dgCashbook, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStripCashbookInvoices.SuspendLayout()
        Me.PanelCategories.SuspendLayout()
        CType(Me.dgCategories, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStripCategories.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.dgSorStock, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStripSor.SuspendLayout()
        Me.PanelReports.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.MainMenu.SuspendLayout()
        CType(Me.dgLookups, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gpbxCategory.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gpbxContact.SuspendLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gpbxInvoice.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gpbxStockNumber.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gpbxDates.SuspendLayout()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gpbxCriteria.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gpbxInOut.SuspendLayout()
        Me.gpbxPaidUnpaid.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.PanelLookUps.SuspendLayout()
        Me.PanelCashbook.SuspendLayout()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gpbxDescription.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStripColumns.SuspendLayout()
        Me.PanelButtons.SuspendLayout()
        Me.ContextMenuSORStockColumns.SuspendLayout()
        Me.ContextMenuExStockHeader.SuspendLayout()
        Me.PanelContacts.SuspendLayout()
        Me.GroupBoxContacts.SuspendLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsAuthorisations1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgInStock
        '
        Me.dgInStock.AllowUserToAddRows = False
        Me.dgInStock.AllowUserToDeleteRows = False
        Me.dgInStock.AllowUserToResizeColumns = False
        Me.dgInStock.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Info
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.Teal
        Me.dgInStock.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgInStock.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgInStock.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgInStock.BackgroundColor = System.Drawing.SystemColors.ButtonFace
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.ButtonFace
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgInStock.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgInStock.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgInStock.ContextMenuStrip = Me.ContextMenuINStock
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Info
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgInStock.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgInStock.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgInStock.Location = New System.Drawing.Point(0, 65)
        Me.dgInStock.MultiSelect = False
        Me.dgInStock.Name = "dgInStock"
        Me.dgInStock.ReadOnly = True
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.ButtonFace
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgInStock.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dgInStock.RowHeadersVisible = False
        Me.dgInStock.RowTemplate.ReadOnly = True
        Me.dgInStock.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgInStock.Size = New System.Drawing.Size(859, 461)
        Me.dgInStock.TabIndex = 32
        Me.ToolTip1.SetToolTip(Me.dgInStock, "Double click on a list item to view in-stock record.")
        '
        'ContextMenuINStock
        '
        Me.ContextMenuINStock.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem7, Me.ToolStripSeparator23, Me.tsmiContextAddPI, Me.MTAiContextEditPI, Me.MTAiContextDeletePI, Me.ToolStripSeparator1, Me.ContextPrintDisplayedStockList, Me.ContextPrintInStockListForDate, Me.ToolStripSeparator2, Me.tsmiContextSearchReg, Me.ToolStripMenuItem1})
        Me.ContextMenuINStock.Name = "ContextMenuStrip1"
        Me.ContextMenuINStock.Size = New System.Drawing.Size(357, 198)
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Image = My.Resources.Resources.images
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(356, 22)
        Me.ToolStripMenuItem7.Text = "Advice for the In Stock vehicle list."
        '
        'ToolStripSeparator23
        '
        Me.ToolStripSeparator23.Name = "ToolStripSeparator23"
        Me.ToolStripSeparator23.Size = New System.Drawing.Size(353, 6)
        '
        'tsmiContextAddPI
        '
        Me.tsmiContextAddPI.Name = "tsmiContextAddPI"
        Me.tsmiContextAddPI.ShortcutKeys = System.Windows.Forms.Keys.Insert
        Me.tsmiContextAddPI.Size = New System.Drawing.Size(356, 22)
        Me.tsmiContextAddPI.Text = "Add a vehicle to stock..."
        '
        'MTAiContextEditPI
        '
        Me.MTAiContextEditPI.Name = "MTAiContextEditPI"
        Me.MTAiContextEditPI.Size = New System.Drawing.Size(356, 22)
        Me.MTAiContextEditPI.Text = "Edit purchase invoice details for the selected vehicle..."
        '
        'MTAiContextDeletePI
        '
        Me.MTAiContextDeletePI.Image = CType(Resources.GetObject("MTAiContextDeletePI.Image"), System.Drawing.Image)
        Me.MTAiContextDeletePI.Name = "MTAiContextDeletePI"
        Me.MTAiContextDeletePI.ShortcutKeys = System.Windows.Forms.Keys.Delete
        Me.MTAiContextDeletePI.Size = New System.Drawing.Size(356, 22)
        Me.MTAiContextDeletePI.Text = "Delete the selected purchase invoice..."
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(353, 6)
        '
        'ContextPrintDisplayedStockList
        '
        Me.ContextPrintDisplayedStockList.Image = My.Resources.Resources.printer
        Me.ContextPrintDisplayedStockList.Name = "ContextPrintDisplayedStockList"
        Me.ContextPrintDisplayedStockList.Size = New System.Drawing.Size(356, 22)
        Me.ContextPrintDisplayedStockList.Text = "Print the displayed in-stock list..."
        '
        'ContextPrintInStockListForDate
        '
        Me.ContextPrintInStockListForDate.Image = CType(Resources.GetObject("ContextPrintInStockListForDate.Image"), System.Drawing.Image)
        Me.ContextPrintInStockListForDate.Name = "ContextPrintInStockListForDate"
        Me.ContextPrintInStockListForDate.Size = New System.Drawing.Size(356, 22)
        Me.ContextPrintInStockListForDate.Text = "Print a list of in-stock vehicles for a particular date..."
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(353, 6)
        '
        'tsmiContextSearchReg
        '
        Me.tsmiContextSearchReg.Image = CType(Resources.GetObject("tsmiContextSearchReg.Image"), System.Drawing.Image)
        Me.tsmiContextSearchReg.Name = "tsmiContextSearchReg"
        Me.tsmiContextSearchReg.Size = New System.Drawing.Size(356, 22)
        Me.tsmiContextSearchReg.Text = "Search for a vehicle registration..."
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripTextBox1, Me.ToolStripMenuItem2})
        Me.ToolStripMenuItem1.Image = My.Resources.Resources.search
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(356, 22)
        Me.ToolStripMenuItem1.Text = "Go to a stock number...  (enter the number)"
        '
        'ToolStripTextBox1
        '
        Me.ToolStripTextBox1.AcceptsReturn = True
        Me.ToolStripTextBox1.Name = "ToolStripTextBox1"
        Me.ToolStripTextBox1.Size = New System.Drawing.Size(100, 23)
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(165, 22)
        Me.ToolStripMenuItem2.Text = "Go to this record."
        '
        'tsmiFile
        '
        Me.tsmiFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MTAiOpen, Me.MTAiAbout, Me.ToolStripSeparator18, Me.tsmiExit})
        Me.tsmiFile.Name = "tsmiFile"
        Me.tsmiFile.Size = New System.Drawing.Size(35, 20)
        Me.tsmiFile.Text = "File"
        '
        'MTAiOpen
        '
        Me.MTAiOpen.Name = "MTAiOpen"
        Me.MTAiOpen.Size = New System.Drawing.Size(185, 22)
        Me.MTAiOpen.Text = "Open MTA data file..."
        '
        'MTAiAbout
        '
        Me.MTAiAbout.Name = "MTAiAbout"
        Me.MTAiAbout.Size = New System.Drawing.Size(185, 22)
        Me.MTAiAbout.Text = "About MTA..."
        '
        'ToolStripSeparator18
        '
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        Me.ToolStripSeparator18.Size = New System.Drawing.Size(182, 6)
        '
        'tsmiExit
        '
        Me.tsmiExit.Name = "tsmiExit"
        Me.tsmiExit.Size = New System.Drawing.Size(185, 22)
        Me.tsmiExit.Text = "Exit"
        '
        'tsmiBackup
        '
        Me.tsmiBackup.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiBackupCurrent, Me.tssBackup, Me.tsmiSendData})
        Me.tsmiBackup.Name = "tsmiBackup"
        Me.tsmiBackup.Size = New System.Drawing.Size(53, 20)
        Me.tsmiBackup.Text = "Backup"
        '
        'tsmiBackupCurrent
        '
        Me.tsmiBackupCurrent.Name = "tsmiBackupCurrent"
        Me.tsmiBackupCurrent.Size = New System.Drawing.Size(365, 22)
        Me.tsmiBackupCurrent.Text = "Backup current data to a file..."
        '
        'tssBackup
        '
        Me.tssBackup.Name = "tssBackup"
        Me.tssBackup.Size = New System.Drawing.Size(362, 6)
        '
        'tsmiSendData
        '
        Me.tsmiSendData.Name = "tsmiSendData"
        Me.tsmiSendData.Size = New System.Drawing.Size(365, 22)
        Me.tsmiSendData.Text = "Send encrypted back up data to MTA for safe keeping..."
        '
        'tsmiSettings
        '
        Me.tsmiSettings.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiDealerDetails, Me.tsmiPreferences, Me.MTAiSetPassword})
        Me.tsmiSettings.Name = "tsmiSettings"
        Me.tsmiSettings.Size = New System.Drawing.Size(58, 20)
        Me.tsmiSettings.Text = "Settings"
        '
        'tsmiDealerDetails
        '
        Me.tsmiDealerDetails.Name = "tsmiDealerDetails"
        Me.tsmiDealerDetails.Size = New System.Drawing.Size(192, 22)
        Me.tsmiDealerDetails.Text = "Set dealer details..."
        '
        'tsmiPreferences
        '
        Me.tsmiPreferences.Name = "tsmiPreferences"
        Me.tsmiPreferences.Size = New System.Drawing.Size(192, 22)
        Me.tsmiPreferences.Text = "Set preferences..."
        '
        'MTAiSetPassword
        '
        Me.MTAiSetPassword.Name = "MTAiSetPassword"
        Me.MTAiSetPassword.Size = New System.Drawing.Size(192, 22)
        Me.MTAiSetPassword.Text = "Set startup password..."
        '
        'tsmiInStockVehicles
        '
        Me.tsmiInStockVehicles.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiAddPI, Me.tsmiEditPI, Me.tsmiDeletePI, Me.tssVehicles1, Me.tsmiViewPI, Me.tssVehicles2, Me.tsmiRaiseSI, Me.tssVehicles3, Me.PrintThisInstockListToolStripMenuItem, Me.tsmiSearch, Me.GoToAStockNumberToolStripMenuItem})
        Me.tsmiInStockVehicles.Name = "tsmiInStockVehicles"
        Me.tsmiInStockVehicles.Size = New System.Drawing.Size(99, 20)
        Me.tsmiInStockVehicles.Text = "In Stock Vehicles"
        '
        'tsmiAddPI
        '
        Me.tsmiAddPI.Name = "tsmiAddPI"
        Me.tsmiAddPI.Size = New System.Drawing.Size(356, 22)
        Me.tsmiAddPI.Text = "Add a vehicle to stock..."
        '
        'tsmiEditPI
        '
        Me.tsmiEditPI.Name = "tsmiEditPI"
        Me.tsmiEditPI.Size = New System.Drawing.Size(356, 22)
        Me.tsmiEditPI.Text = "Edit purchase invoice details for the selected vehicle..."
        '
        'tsmiDeletePI
        '
        Me.tsmiDeletePI.Name = "tsmiDeletePI"
        Me.tsmiDeletePI.Size = New System.Drawing.Size(356, 22)
        Me.tsmiDeletePI.Text = "Delete the selected purchase invoice..."
        '
        'tssVehicles1
        '
        Me.tssVehicles1.Name = "tssVehicles1"
        Me.tssVehicles1.Size = New System.Drawing.Size(353, 6)
        '
        'tsmiViewPI
        '
        Me.tsmiViewPI.Image = CType(Resources.GetObject("tsmiViewPI.Image"), System.Drawing.Image)
        Me.tsmiViewPI.Name = "tsmiViewPI"
        Me.tsmiViewPI.Size = New System.Drawing.Size(356, 22)
        Me.tsmiViewPI.Text = "View the selected purchase invoice report..."
        '
        'tssVehicles2
        '
        Me.tssVehicles2.Name = "tssVehicles2"
        Me.tssVehicles2.Size = New System.Drawing.Size(353, 6)
        '
        'tsmiRaiseSI
        '
        Me.tsmiRaiseSI.Name = "tsmiRaiseSI"
        Me.tsmiRaiseSI.Size = New System.Drawing.Size(356, 22)
        Me.tsmiRaiseSI.Text = "Raise a sales invoice for selected vehicle..."
        '
        'tssVehicles3
        '
        Me.tssVehicles3.Name = "tssVehicles3"
        Me.tssVehicles3.Size = New System.Drawing.Size(353, 6)
        '
        'PrintThisInstockListToolStripMenuItem
        '
        Me.PrintThisInstockListToolStripMenuItem.Image = CType(Resources.GetObject("PrintThisInstockListToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PrintThisInstockListToolStripMenuItem.Name = "PrintThisInstockListToolStripMenuItem"
        Me.PrintThisInstockListToolStripMenuItem.Size = New System.Drawing.Size(356, 22)
        Me.PrintThisInstockListToolStripMenuItem.Text = "Generate a report for this In-stock list"
        '
        'tsmiSearch
        '
        Me.tsmiSearch.Name = "tsmiSearch"
        Me.tsmiSearch.Size = New System.Drawing.Size(356, 22)
        Me.tsmiSearch.Text = "Search on a vehicle registration..."
        '
        'GoToAStockNumberToolStripMenuItem
        '
        Me.GoToAStockNumberToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolTxtBxInStockGoto, Me.tsmiGoToInStockRecord})
        Me.GoToAStockNumberToolStripMenuItem.Name = "GoToAStockNumberToolStripMenuItem"
        Me.GoToAStockNumberToolStripMenuItem.Size = New System.Drawing.Size(356, 22)
        Me.GoToAStockNumberToolStripMenuItem.Text = "Go to a stock number...  (enter the number)"
        '
        'ToolTxtBxInStockGoto
        '
        Me.ToolTxtBxInStockGoto.AcceptsReturn = True
        Me.ToolTxtBxInStockGoto.Name = "ToolTxtBxInStockGoto"
        Me.ToolTxtBxInStockGoto.Size = New System.Drawing.Size(100, 23)
        '
        'tsmiGoToInStockRecord
        '
        Me.tsmiGoToInStockRecord.Name = "tsmiGoToInStockRecord"
        Me.tsmiGoToInStockRecord.Size = New System.Drawing.Size(165, 22)
        Me.tsmiGoToInStockRecord.Text = "Go to this record."
        '
        'tsmiExStockVehicles
        '
        Me.tsmiExStockVehicles.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiEditPIFromSI, Me.tsmiEditSI, Me.ToolStripSeparator12, Me.MTAiViewPurchaseInvoice, Me.ViewSalesInvoiceToolStripMenuItem1, Me.ToolStripSeparator13, Me.tsmiDeleteSI, Me.ToolStripSeparator14, Me.GenerateAReportForThisExstockListToolStripMenuItem, Me.SearchOnAVehicleRegistrationToolStripMenuItem2, Me.GoToAStockNumberenterTheNumberToolStripMenuItem})
        Me.tsmiExStockVehicles.Name = "tsmiExStockVehicles"
        Me.tsmiExStockVehicles.Size = New System.Drawing.Size(101, 20)
        Me.tsmiExStockVehicles.Text = "Ex Stock Vehicles"
        '
        'tsmiEditPIFromSI
        '
        Me.tsmiEditPIFromSI.Name = "tsmiEditPIFromSI"
        Me.tsmiEditPIFromSI.Size = New System.Drawing.Size(347, 22)
        Me.tsmiEditPIFromSI.Text = "Edit purchase invoice details for the selected vehicle"
        '
        'tsmiEditSI
        '
        Me.tsmiEditSI.Name = "tsmiEditSI"
        Me.tsmiEditSI.Size = New System.Drawing.Size(347, 22)
        Me.tsmiEditSI.Text = "Edit sales invoice details for the selected vehicle"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(344, 6)
        '
        'MTAiViewPurchaseInvoice
        '
        Me.MTAiViewPurchaseInvoice.Name = "MTAiViewPurchaseInvoice"
        Me.MTAiViewPurchaseInvoice.Size = New System.Drawing.Size(347, 22)
        Me.MTAiViewPurchaseInvoice.Text = "View purchase invoice printout..."
        '
        'ViewSalesInvoiceToolStripMenuItem1
        '
        Me.ViewSalesInvoiceToolStripMenuItem1.Image = CType(Resources.GetObject("ViewSalesInvoiceToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.ViewSalesInvoiceToolStripMenuItem1.Name = "ViewSalesInvoiceToolStripMenuItem1"
        Me.ViewSalesInvoiceToolStripMenuItem1.Size = New System.Drawing.Size(347, 22)
        Me.ViewSalesInvoiceToolStripMenuItem1.Text = "View the selected sales invoice report..."
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(344, 6)
        '
        'tsmiDeleteSI
        '
        Me.tsmiDeleteSI.Name = "tsmiDeleteSI"
        Me.tsmiDeleteSI.Size = New System.Drawing.Size(347, 22)
        Me.tsmiDeleteSI.Text = "Delete this sales invoice..."
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(344, 6)
        '
        'GenerateAReportForThisExstockListToolStripMenuItem
        '
        Me.GenerateAReportForThisExstockListToolStripMenuItem.Image = CType(Resources.GetObject("GenerateAReportForThisExstockListToolStripMenuItem.Image"), System.Drawing.Image)
        Me.GenerateAReportForThisExstockListToolStripMenuItem.Name = "GenerateAReportForThisExstockListToolStripMenuItem"
        Me.GenerateAReportForThisExstockListToolStripMenuItem.Size = New System.Drawing.Size(347, 22)
        Me.GenerateAReportForThisExstockListToolStripMenuItem.Text = "Generate a report for this ex-stock list..."
        '
        'SearchOnAVehicleRegistrationToolStripMenuItem2
        '
        Me.SearchOnAVehicleRegistrationToolStripMenuItem2.Name = "SearchOnAVehicleRegistrationToolStripMenuItem2"
        Me.SearchOnAVehicleRegistrationToolStripMenuItem2.Size = New System.Drawing.Size(347, 22)
        Me.SearchOnAVehicleRegistrationToolStripMenuItem2.Text = "Search on a vehicle registration..."
        '
        'GoToAStockNumberenterTheNumberToolStripMenuItem
        '
        Me.GoToAStockNumberenterTheNumberToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolTxtBxExStockGoto, Me.tsmiGoToExStockRecord})
        Me.GoToAStockNumberenterTheNumberToolStripMenuItem.Name = "GoToAStockNumberenterTheNumberToolStripMenuItem"
        Me.GoToAStockNumberenterTheNumberToolStripMenuItem.Size = New System.Drawing.Size(347, 22)
        Me.GoToAStockNumberenterTheNumberToolStripMenuItem.Text = "Go to a stock number...  (enter the number)"
        '
        'ToolTxtBxExStockGoto
        '
        Me.ToolTxtBxExStockGoto.Name = "ToolTxtBxExStockGoto"
        Me.ToolTxtBxExStockGoto.Size = New System.Drawing.Size(100, 23)
        '
        'tsmiGoToExStockRecord
        '
        Me.tsmiGoToExStockRecord.Name = "tsmiGoToExStockRecord"
        Me.tsmiGoToExStockRecord.Size = New System.Drawing.Size(165, 22)
        Me.tsmiGoToExStockRecord.Text = "Go to this record."
        '
        'tsmiSor
        '
        Me.tsmiSor.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MTAiAddSor, Me.MTAiEditSor, Me.MTAiRaisePIforSorStock, Me.MTAiDeleteSor, Me.ToolStripSeparator8, Me.SearchOnAVehicleRegistrationToolStripMenuItem})
        Me.tsmiSor.Name = "tsmiSor"
        Me.tsmiSor.Size = New System.Drawing.Size(81, 20)
        Me.tsmiSor.Text = "Sor Vehicles"
        '
        'MTAiAddSor
        '
        Me.MTAiAddSor.Name = "MTAiAddSor"
        Me.MTAiAddSor.Size = New System.Drawing.Size(416, 22)
        Me.MTAiAddSor.Text = "Add a vehicle to Sor stock..."
        '
        'MTAiEditSor
        '
        Me.MTAiEditSor.Name = "MTAiEditSor"
        Me.MTAiEditSor.Size = New System.Drawing.Size(416, 22)
        Me.MTAiEditSor.Text = "Edit the selected vehicle's details..."
        '
        'MTAiRaisePIforSorStock
        '
        Me.MTAiRaisePIforSorStock.Name = "MTAiRaisePIforSorStock"
        Me.MTAiRaisePIforSorStock.Size = New System.Drawing.Size(416, 22)
        Me.MTAiRaisePIforSorStock.Text = "Raise purchase invoice for the selected vehicle..."
        '
        'MTAiDeleteSor
        '
        Me.MTAiDeleteSor.Name = "MTAiDeleteSor"
        Me.MTAiDeleteSor.Size = New System.Drawing.Size(416, 22)
        Me.MTAiDeleteSor.Text = "Remove selected vehicle from Sor stock (disposed of, not sold) ..."
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(413, 6)
        '
        'SearchOnAVehicleRegistrationToolStripMenuItem
        '
        Me.SearchOnAVehicleRegistrationToolStripMenuItem.Name = "SearchOnAVehicleRegistrationToolStripMenuItem"
        Me.SearchOnAVehicleRegistrationToolStripMenuItem.Size = New System.Drawing.Size(416, 22)
        Me.SearchOnAVehicleRegistrationToolStripMenuItem.Text = "Search on a vehicle registration..."
        '
        'MTAiFinance
        '
        Me.MTAiFinance.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiAddFinance, Me.tsmiEditFinance, Me.tsmiDeleteFinance})
        Me.MTAiFinance.Name = "MTAiFinance"
        Me.MTAiFinance.Size = New System.Drawing.Size(109, 20)
        Me.MTAiFinance.Text = "Finance companies"
        '
        'tsmiAddFinance
        '
        Me.tsmiAddFinance.Name = "tsmiAddFinance"
        Me.tsmiAddFinance.Size = New System.Drawing.Size(314, 22)
        Me.tsmiAddFinance.Text = "Add a new finance company record..."
        '
        'tsmiEditFinance
        '
        Me.tsmiEditFinance.Name = "tsmiEditFinance"
        Me.tsmiEditFinance.Size = New System.Drawing.Size(314, 22)
        Me.tsmiEditFinance.Text = "Edit the selected finance company record..."
        '
        'tsmiDeleteFinance
        '
        Me.tsmiDeleteFinance.Name = "tsmiDeleteFinance"
        Me.tsmiDeleteFinance.Size = New System.Drawing.Size(314, 22)
        Me.tsmiDeleteFinance.Text = "Delete the selected finance company record..."
        '
        'MTAiCategories
        '
        Me.MTAiCategories.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MTAiAddCategory, Me.MTAiEditCategory, Me.MTAiDeleteCategory, Me.ToolStripSeparator17, Me.MTAiEnterTransactionForCategory})
        Me.MTAiCategories.Name = "MTAiCategories"
        Me.MTAiCategories.Size = New System.Drawing.Size(71, 20)
        Me.MTAiCategories.Text = "Categories"
        '
        'MTAiAddCategory
        '
        Me.MTAiAddCategory.Name = "MTAiAddCategory"
        Me.MTAiAddCategory.Size = New System.Drawing.Size(314, 22)
        Me.MTAiAddCategory.Text = "Add a new category..."
        '
        'MTAiEditCategory
        '
        Me.MTAiEditCategory.Name = "MTAiEditCategory"
        Me.MTAiEditCategory.Size = New System.Drawing.Size(314, 22)
        Me.MTAiEditCategory.Text = "Edit the selected category..."
        '
        'MTAiDeleteCategory
        '
        Me.MTAiDeleteCategory.Name = "MTAiDeleteCategory"
        Me.MTAiDeleteCategory.Size = New System.Drawing.Size(314, 22)
        Me.MTAiDeleteCategory.Text = "Delete the selected category..."
        '
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        Me.ToolStripSeparator17.Size = New System.Drawing.Size(311, 6)
        '
        'MTAiEnterTransactionForCategory
        '
        Me.MTAiEnterTransactionForCategory.Name = "MTAiEnterTransactionForCategory"
        Me.MTAiEnterTransactionForCategory.Size = New System.Drawing.Size(314, 22)
        Me.MTAiEnterTransactionForCategory.Text = "Enter a transaction for the selected category..."
        '
        'MTAiContacts
        '
        Me.MTAiContacts.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MTAiAddContact, Me.MTAiEditContact, Me.MTAiDeleteContact, Me.ToolStripSeparator4, Me.MTAiSearchContact})
        Me.MTAiContacts.Name = "MTAiContacts"
        Me.MTAiContacts.Size = New System.Drawing.Size(62, 20)
        Me.MTAiContacts.Text = "Contacts"
        '
        'MTAiAddContact
        '
        Me.MTAiAddContact.Name = "MTAiAddContact"
        Me.MTAiAddContact.Size = New System.Drawing.Size(225, 22)
        Me.MTAiAddContact.Text = "Add a new contact..."
        '
        'MTAiEditContact
        '
        Me.MTAiEditContact.Name = "MTAiEditContact"
        Me.MTAiEditContact.Size = New System.Drawing.Size(225, 22)
        Me.MTAiEditContact.Text = "Edit the selected contact..."
        '
        'MTAiDeleteContact
        '
        Me.MTAiDeleteContact.Name = "MTAiDeleteContact"
        Me.MTAiDeleteContact.Size = New System.Drawing.Size(225, 22)
        Me.MTAiDeleteContact.Text = "Delete the selected contact..."
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(222, 6)
        '
        'MTAiSearchContact
        '
        Me.MTAiSearchContact.Name = "MTAiSearchContact"
        Me.MTAiSearchContact.Size = New System.Drawing.Size(225, 22)
        Me.MTAiSearchContact.Text = "Seach for contact details..."
        '
        'MTAiCashbook
        '
        Me.MTAiCashbook.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MTAiDeleteInvoice, Me.MTAiAddInvoice, Me.MTAiEditInvoice, Me.ToolStripSeparator6, Me.MTAiShowPayments})
        Me.MTAiCashbook.Name = "MTAiCashbook"
        Me.MTAiCashbook.Size = New System.Drawing.Size(66, 20)
        Me.MTAiCashbook.Text = "Cashbook"
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()

    End Sub

End Class
