Partial Class fmSI
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fmSI))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblStockNumber = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.dttmpkrDateOfSale = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.radbtnRetail = New System.Windows.Forms.RadioButton()
        Me.radbtnTrade = New System.Windows.Forms.RadioButton()
        Me.lblSellingPriceHeader = New System.Windows.Forms.Label()
        Me.lblSellingPrice = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.tbDepositPaid = New System.Windows.Forms.TextBox()
        Me.tbSIPXAllowance = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.tbSalesPerson = New System.Windows.Forms.TextBox()
        Me.lblSalesman = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.rtbPrivateComments = New System.Windows.Forms.RichTextBox()
        Me.rtbInvoiceComments = New System.Windows.Forms.RichTextBox()
        Me.CheckBoxVATQualifying = New System.Windows.Forms.CheckBox()
        Me.lblColour = New System.Windows.Forms.Label()
        Me.lblMileage = New System.Windows.Forms.Label()
        Me.btnViewPI = New System.Windows.Forms.Button()
        Me.lblDateOfReg = New System.Windows.Forms.Label()
        Me.lblPlate = New System.Windows.Forms.Label()
        Me.lblChassisNumber = New System.Windows.Forms.Label()
        Me.lblEngineNumber = New System.Windows.Forms.Label()
        Me.lblRegistration = New System.Windows.Forms.Label()
        Me.lblVATQualifying = New System.Windows.Forms.Label()
        Me.lblMake = New System.Windows.Forms.Label()
        Me.lblModel = New System.Windows.Forms.Label()
        Me.lblWarrantyCharge = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.lblMileageOrKm = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.lblVehiclePlate = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.btnViewPX = New System.Windows.Forms.Button()
        Me.DateTimePickerMOT = New System.Windows.Forms.DateTimePicker()
        Me.lblMOTExpiryDate = New System.Windows.Forms.Label()
        Me.chboxMOT = New System.Windows.Forms.CheckBox()
        Me.RichTextBoxPXPrivateComments = New System.Windows.Forms.RichTextBox()
        Me.RichTextBoxPXFetched = New System.Windows.Forms.RichTextBox()
        Me.btnPXFinanceOutstanding = New System.Windows.Forms.Button()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.btnGetDataCheck = New System.Windows.Forms.Button()
        Me.tbPXEngcc = New System.Windows.Forms.TextBox()
        Me.tbPXDrs = New System.Windows.Forms.TextBox()
        Me.tbPXSeats = New System.Windows.Forms.TextBox()
        Me.tbPXFuel = New System.Windows.Forms.TextBox()
        Me.tbPXGears = New System.Windows.Forms.TextBox()
        Me.tbPXModel = New System.Windows.Forms.TextBox()
        Me.tbPXMake = New System.Windows.Forms.TextBox()
        Me.tbPXEngine = New System.Windows.Forms.TextBox()
        Me.radbtnPXNoQualifying = New System.Windows.Forms.RadioButton()
        Me.radbtnPXYesQalifying = New System.Windows.Forms.RadioButton()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.tbPXVIN = New System.Windows.Forms.TextBox()
        Me.tbPXPlate = New System.Windows.Forms.TextBox()
        Me.tbPXMileage = New System.Windows.Forms.TextBox()
        Me.tbPXReg = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.lblPXMilesOrKm = New System.Windows.Forms.Label()
        Me.dttmpkrPXDOR = New System.Windows.Forms.DateTimePicker()
        Me.tbPXDOR = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.lblPurchaserAddress = New System.Windows.Forms.Label()
        Me.lblPurchaserFax = New System.Windows.Forms.Label()
        Me.lblPurchaserWebSite = New System.Windows.Forms.Label()
        Me.lblPurchaser_ID = New System.Windows.Forms.Label()
        Me.btnPurchaser = New System.Windows.Forms.Button()
        Me.lblPurchaserEmail = New System.Windows.Forms.Label()
        Me.lblPurchaserMobile = New System.Windows.Forms.Label()
        Me.lblPurchaserTel = New System.Windows.Forms.Label()
        Me.lblPurchaserCompany = New System.Windows.Forms.Label()
        Me.lblPurchaserName = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.tbAgreementRef = New System.Windows.Forms.TextBox()
        Me.lblLoanAmount = New System.Windows.Forms.Label()
        Me.tbLoanAmount = New System.Windows.Forms.TextBox()
        Me.radbtnFinanceNo = New System.Windows.Forms.RadioButton()
        Me.radbtnFinanceYes = New System.Windows.Forms.RadioButton()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.lblAgreementRef = New System.Windows.Forms.Label()
        Me.btnFinanceCo = New System.Windows.Forms.Button()
        Me.btnLast = New System.Windows.Forms.Button()
        Me.btnFirst = New System.Windows.Forms.Button()
        Me.btnPrevious = New System.Windows.Forms.Button()
        Me.btnNext = New System.Windows.Forms.Button()
        Me.btnEnterPayments = New System.Windows.Forms.Button()
        Me.btnViewSalesInvoice = New System.Windows.Forms.Button()
        Me.btnSalesAnalysis = New System.Windows.Forms.Button()
        Me.lblSalesMargin = New System.Windows.Forms.Label()
        Me.btnEmail = New System.Windows.Forms.Button()
        Me.btnDeleteInvoice = New System.Windows.Forms.Button()
        Me.btnPDI = New System.Windows.Forms.Button()
        Me.CheckBoxRoadTax = New System.Windows.Forms.CheckBox()
        Me.tbRoadTax = New System.Windows.Forms.TextBox()
        Me.lblRoadTaxGray = New System.Windows.Forms.Label()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBoxDeleteInvoice = New System.Windows.Forms.PictureBox()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.PictureBox8 = New System.Windows.Forms.PictureBox()
        Me.PictureBox10 = New System.Windows.Forms.PictureBox()
        Me.PictureBox12 = New System.Windows.Forms.PictureBox()
        Me.PictureBox13 = New System.Windows.Forms.PictureBox()
        Me.CheckBoxExported = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.combobxWarranty = New System.Windows.Forms.ComboBox()
        Me.GroupBoxFinance = New System.Windows.Forms.GroupBox()
        Me.lblFinanceCo = New System.Windows.Forms.Label()
        Me.lblVATQ = New System.Windows.Forms.Label()
        Me.GroupBoxVehicle = New System.Windows.Forms.GroupBox()
        Me.gboxPX = New System.Windows.Forms.GroupBox()
        Me.ComboBoxPXColour = New System.Windows.Forms.ComboBox()
        Me.lblVATRate = New System.Windows.Forms.Label()
        Me.cbVINlookedup = New System.Windows.Forms.CheckBox()
        Me.cbSeatsLookedUp = New System.Windows.Forms.CheckBox()
        Me.cbFuelLookedUp = New System.Windows.Forms.CheckBox()
        Me.cbFirstRegLookedUp = New System.Windows.Forms.CheckBox()
        Me.cbCCLookedUp = New System.Windows.Forms.CheckBox()
        Me.cbEngineNotLookedUp = New System.Windows.Forms.CheckBox()
        Me.cbDoorsLookedUp = New System.Windows.Forms.CheckBox()
        Me.cbForwardGearsCountLookedUp = New System.Windows.Forms.CheckBox()
        Me.cbColourLookedUp = New System.Windows.Forms.CheckBox()
        Me.cbModelLookedUp = New System.Windows.Forms.CheckBox()
        Me.cbMakeLookedUp = New System.Windows.Forms.CheckBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.lblDealer_Fax = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.tbPXColour = New System.Windows.Forms.TextBox()
        Me.gboxPurchaser = New System.Windows.Forms.GroupBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.lblDealer_PostCode = New System.Windows.Forms.Label()
        Me.lblSaleType = New System.Windows.Forms.Label()
        Me.lblWarrantyCompany = New System.Windows.Forms.Label()
        Me.lblPurchaserAddress2 = New System.Windows.Forms.Label()
        Me.lblPurchaserAddress4 = New System.Windows.Forms.Label()
        Me.lblPurchaserAddress5 = New System.Windows.Forms.Label()
        Me.lblPurchaserPostCode = New System.Windows.Forms.Label()
        Me.lblPurchaserAddress3 = New System.Windows.Forms.Label()
        Me.lblPurchaserAddress1 = New System.Windows.Forms.Label()
        Me.lblFinanceID = New System.Windows.Forms.Label()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.lblDealer_Address1 = New System.Windows.Forms.Label()
        Me.lblDealer_CompanyName = New System.Windows.Forms.Label()
        Me.lblDealer_Address2 = New System.Windows.Forms.Label()
        Me.lblDealer_CompanyNumber = New System.Windows.Forms.Label()
        Me.lblDealer_URL = New System.Windows.Forms.Label()
        Me.lblDealer_Address3 = New System.Windows.Forms.Label()
        Me.lblDealer_Email = New System.Windows.Forms.Label()
        Me.lblDealer_VATNumber = New System.Windows.Forms.Label()
        Me.lblDealer_Address4 = New System.Windows.Forms.Label()
        Me.lblDealer_Address5 = New System.Windows.Forms.Label()
        Me.lblDealer_Mobile = New System.Windows.Forms.Label()
        Me.lblDealer_Telephone = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblPREVIOUS_KEEPERS = New System.Windows.Forms.Label()
        Me.lblDriversPosition = New System.Windows.Forms.Label()
        Me.LinkLabelTax = New System.Windows.Forms.LinkLabel()
        Me.lblPXVehicle_StockNumber = New System.Windows.Forms.Label()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxDeleteInvoice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox13, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxFinance.SuspendLayout()
        Me.GroupBoxVehicle.SuspendLayout()
        Me.gboxPX.SuspendLayout()
        Me.gboxPurchaser.SuspendLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolTip1
        '
        Me.ToolTip1.AutomaticDelay = 0
        Me.ToolTip1.AutoPopDelay = 5000
        Me.ToolTip1.InitialDelay = 0
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ReshowDelay = 0
        Me.ToolTip1.ShowAlways = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Maroon
        Me.Label1.Location = New System.Drawing.Point(8, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(68, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Stock No :"
        Me.ToolTip1.SetToolTip(Me.Label1, "Shows the current stock number for this sales invoice.")
        '
        'lblStockNumber
        '
        Me.lblStockNumber.AutoSize = True
        Me.lblStockNumber.ForeColor = System.Drawing.Color.Blue
        Me.lblStockNumber.Location = New System.Drawing.Point(69, 12)
        Me.lblStockNumber.Name = "lblStockNumber"
        Me.lblStockNumber.Size = New System.Drawing.Size(27, 13)
        Me.lblStockNumber.TabIndex = 2
        Me.lblStockNumber.Text = "N/A"
        Me.ToolTip1.SetToolTip(Me.lblStockNumber, "Shows the current stock number for this sales invoice.")
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.Color.Red
        Me.btnCancel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCancel.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.btnCancel.Location = New System.Drawing.Point(378, 591)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 12
        Me.btnCancel.Text = "Cancel"
        Me.ToolTip1.SetToolTip(Me.btnCancel, "Close this window.")
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.Color.LightGreen
        Me.btnSave.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSave.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnSave.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSave.Location = New System.Drawing.Point(467, 591)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 11
        Me.btnSave.Text = "Finished"
        Me.ToolTip1.SetToolTip(Me.btnSave, "Save all changes and close this window.")
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'dttmpkrDateOfSale
        '
        Me.dttmpkrDateOfSale.Location = New System.Drawing.Point(11, 47)
        Me.dttmpkrDateOfSale.Name = "dttmpkrDateOfSale"
        Me.dttmpkrDateOfSale.Size = New System.Drawing.Size(118, 20)
        Me.dttmpkrDateOfSale.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.dttmpkrDateOfSale, "The date of the sale or acquisition.")
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(8, 34)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(66, 13)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "Date of Sale"
        Me.ToolTip1.SetToolTip(Me.Label3, "The date of the sale or acquisition.")
        '
        'radbtnRetail
        '
        Me.radbtnRetail.AutoSize = True
        Me.radbtnRetail.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.radbtnRetail.Location = New System.Drawing.Point(187, 50)
        Me.radbtnRetail.Name = "radbtnRetail"
        Me.radbtnRetail.Size = New System.Drawing.Size(51, 17)
        Me.radbtnRetail.TabIndex = 2
        Me.radbtnRetail.TabStop = True
        Me.radbtnRetail.Text = "&Retail"
        Me.ToolTip1.SetToolTip(Me.radbtnRetail, "Checked if a retail sale.")
        Me.radbtnRetail.UseVisualStyleBackColor = True
        '
        'radbtnTrade
        '
        Me.radbtnTrade.AutoSize = True
        Me.radbtnTrade.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.radbtnTrade.Location = New System.Drawing.Point(134, 50)
        Me.radbtnTrade.Name = "radbtnTrade"
        Me.radbtnTrade.Size = New System.Drawing.Size(52, 17)
        Me.radbtnTrade.TabIndex = 1
        Me.radbtnTrade.TabStop = True
        Me.radbtnTrade.Text = "&Trade"
        Me.ToolTip1.SetToolTip(Me.radbtnTrade, "Checked if a trade sale")
        Me.radbtnTrade.UseVisualStyleBackColor = True
        '
        'lblSellingPriceHeader
        '
        Me.lblSellingPriceHeader.AutoSize = True
        Me.lblSellingPriceHeader.Location = New System.Drawing.Point(253, 34)
        Me.lblSellingPriceHeader.Name = "lblSellingPriceHeader"
        Me.lblSellingPriceHeader.Size = New System.Drawing.Size(65, 13)
        Me.lblSellingPriceHeader.TabIndex = 14
        Me.lblSellingPriceHeader.Text = "Selling Price"
        Me.ToolTip1.SetToolTip(Me.lblSellingPriceHeader, "The price the vehicle sold for.")
        '
        'lblSellingPrice
        '
        Me.lblSellingPrice.ForeColor = System.Drawing.Color.Blue
        Me.lblSellingPrice.Location = New System.Drawing.Point(251, 52)
        Me.lblSellingPrice.Name = "lblSellingPrice"
        Me.lblSellingPrice.Size = New System.Drawing.Size(69, 13)
        Me.lblSellingPrice.TabIndex = 15
        Me.lblSellingPrice.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lblSellingPrice, "The price the vehicle sold for.")
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(321, 34)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(67, 13)
        Me.Label5.TabIndex = 16
        Me.Label5.Text = "Deposit Paid"
        Me.ToolTip1.SetToolTip(Me.Label5, "The deposit amount.")
        '
        'tbDepositPaid
        '
        Me.tbDepositPaid.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbDepositPaid.Location = New System.Drawing.Point(324, 49)
        Me.tbDepositPaid.MaxLength = 12
        Me.tbDepositPaid.Name = "tbDepositPaid"
        Me.tbDepositPaid.Size = New System.Drawing.Size(67, 20)
        Me.tbDepositPaid.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.tbDepositPaid, "The deposit amount.")
        '
        'tbSIPXAllowance
        '
        Me.tbSIPXAllowance.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbSIPXAllowance.Location = New System.Drawing.Point(397, 49)
        Me.tbSIPXAllowance.MaxLength = 12
        Me.tbSIPXAllowance.Name = "tbSIPXAllowance"
        Me.tbSIPXAllowance.Size = New System.Drawing.Size(67, 20)
        Me.tbSIPXAllowance.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.tbSIPXAllowance, "The allowance given for any part exchange.")
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(394, 34)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(73, 13)
        Me.Label6.TabIndex = 19
        Me.Label6.Text = "PX Allowance"
        Me.ToolTip1.SetToolTip(Me.Label6, "The allowance given for any part exchange.")
        '
        'tbSalesPerson
        '
        Me.tbSalesPerson.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.tbSalesPerson.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.tbSalesPerson.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbSalesPerson.Location = New System.Drawing.Point(526, 49)
        Me.tbSalesPerson.MaxLength = 30
        Me.tbSalesPerson.Name = "tbSalesPerson"
        Me.tbSalesPerson.Size = New System.Drawing.Size(124, 20)
        Me.tbSalesPerson.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.tbSalesPerson, "The name of the buyer or vehicle location or other preferred reference for inclus" &
        "ion on reports sales reports.")
        '
        'lblSalesman
        '
        Me.lblSalesman.AutoSize = True
        Me.lblSalesman.Location = New System.Drawing.Point(523, 34)
        Me.lblSalesman.Name = "lblSalesman"
        Me.lblSalesman.Size = New System.Drawing.Size(88, 13)
        Me.lblSalesman.TabIndex = 21
        Me.lblSalesman.Text = "Salesman / Lead"
        Me.ToolTip1.SetToolTip(Me.lblSalesman, "A reference to who made this sale or the lead that caused it.")
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(458, 94)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(95, 13)
        Me.Label16.TabIndex = 30
        Me.Label16.Text = "Private Comments:"
        Me.ToolTip1.SetToolTip(Me.Label16, "Private comments for the sold vehicle.")
        '
        'rtbPrivateComments
        '
        Me.rtbPrivateComments.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.rtbPrivateComments.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.rtbPrivateComments.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbPrivateComments.Location = New System.Drawing.Point(462, 110)
        Me.rtbPrivateComments.Name = "rtbPrivateComments"
        Me.rtbPrivateComments.ReadOnly = True
        Me.rtbPrivateComments.Size = New System.Drawing.Size(448, 32)
        Me.rtbPrivateComments.TabIndex = 29
        Me.rtbPrivateComments.Text = ""
        Me.ToolTip1.SetToolTip(Me.rtbPrivateComments, "These comments are for your use and reference only and not seen by the buyer.")
        '
        'rtbInvoiceComments
        '
        Me.rtbInvoiceComments.BackColor = System.Drawing.SystemColors.Window
        Me.rtbInvoiceComments.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.rtbInvoiceComments.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbInvoiceComments.Location = New System.Drawing.Point(8, 110)
        Me.rtbInvoiceComments.Name = "rtbInvoiceComments"
        Me.rtbInvoiceComments.ReadOnly = True
        Me.rtbInvoiceComments.Size = New System.Drawing.Size(448, 32)
        Me.rtbInvoiceComments.TabIndex = 28
        Me.rtbInvoiceComments.Text = ""
        Me.ToolTip1.SetToolTip(Me.rtbInvoiceComments, "Comments that will appear on the buyer's invoice.  Comments can be about the vehi" &
        "cle or anything else.")
        '
        'CheckBoxVATQualifying
        '
        Me.CheckBoxVATQualifying.AutoSize = True
        Me.CheckBoxVATQualifying.Enabled = False
        Me.CheckBoxVATQualifying.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CheckBoxVATQualifying.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxVATQualifying.ForeColor = System.Drawing.Color.Blue
        Me.CheckBoxVATQualifying.Location = New System.Drawing.Point(448, 20)
        Me.CheckBoxVATQualifying.Name = "CheckBoxVATQualifying"
        Me.CheckBoxVATQualifying.Size = New System.Drawing.Size(12, 11)
        Me.CheckBoxVATQualifying.TabIndex = 26
        Me.CheckBoxVATQualifying.TabStop = False
        Me.ToolTip1.SetToolTip(Me.CheckBoxVATQualifying, "Indicates if this is a VAT qualifying vehicle.")
        Me.CheckBoxVATQualifying.UseVisualStyleBackColor = True
        '
        'lblColour
        '
        Me.lblColour.AutoSize = True
        Me.lblColour.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblColour.ForeColor = System.Drawing.Color.Blue
        Me.lblColour.Location = New System.Drawing.Point(820, 54)
        Me.lblColour.Name = "lblColour"
        Me.lblColour.Size = New System.Drawing.Size(37, 13)
        Me.lblColour.TabIndex = 25
        Me.lblColour.Text = "Colour"
        Me.ToolTip1.SetToolTip(Me.lblColour, "The colour of the sold vehicle.")
        '
        'lblMileage
        '
        Me.lblMileage.AutoSize = True
        Me.lblMileage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMileage.ForeColor = System.Drawing.Color.Blue
        Me.lblMileage.Location = New System.Drawing.Point(820, 19)
        Me.lblMileage.Name = "lblMileage"
        Me.lblMileage.Size = New System.Drawing.Size(44, 13)
        Me.lblMileage.TabIndex = 24
        Me.lblMileage.Text = "Mileage"
        Me.ToolTip1.SetToolTip(Me.lblMileage, "The current mileage or kilometres of the sold vehicle.")
        '
        'btnViewPI
        '
        Me.btnViewPI.BackColor = System.Drawing.Color.Azure
        Me.btnViewPI.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnViewPI.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnViewPI.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnViewPI.ForeColor = System.Drawing.Color.Black
        Me.btnViewPI.Location = New System.Drawing.Point(8, 14)
        Me.btnViewPI.Margin = New System.Windows.Forms.Padding(0)
        Me.btnViewPI.Name = "btnViewPI"
        Me.btnViewPI.Size = New System.Drawing.Size(126, 22)
        Me.btnViewPI.TabIndex = 0
        Me.btnViewPI.TabStop = False
        Me.btnViewPI.Text = "View Purchase Invoice"
        Me.ToolTip1.SetToolTip(Me.btnViewPI, "View the purchase invoice details for the vehicle.")
        Me.btnViewPI.UseVisualStyleBackColor = False
        '
        'lblDateOfReg
        '
        Me.lblDateOfReg.AutoSize = True
        Me.lblDateOfReg.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDateOfReg.ForeColor = System.Drawing.Color.Blue
        Me.lblDateOfReg.Location = New System.Drawing.Point(820, 72)
        Me.lblDateOfReg.Name = "lblDateOfReg"
        Me.lblDateOfReg.Size = New System.Drawing.Size(30, 13)
        Me.lblDateOfReg.TabIndex = 22
        Me.lblDateOfReg.Text = "Date"
        Me.ToolTip1.SetToolTip(Me.lblDateOfReg, "The date of first registration of the sold vehicle.")
        '
        'lblPlate
        '
        Me.lblPlate.AutoSize = True
        Me.lblPlate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPlate.ForeColor = System.Drawing.Color.Blue
        Me.lblPlate.Location = New System.Drawing.Point(820, 36)
        Me.lblPlate.Name = "lblPlate"
        Me.lblPlate.Size = New System.Drawing.Size(31, 13)
        Me.lblPlate.TabIndex = 21
        Me.lblPlate.Text = "Plate"
        Me.ToolTip1.SetToolTip(Me.lblPlate, "The plate of the sold vehicle.")
        '
        'lblChassisNumber
        '
        Me.lblChassisNumber.AutoSize = True
        Me.lblChassisNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChassisNumber.ForeColor = System.Drawing.Color.Blue
        Me.lblChassisNumber.Location = New System.Drawing.Point(459, 72)
        Me.lblChassisNumber.Name = "lblChassisNumber"
        Me.lblChassisNumber.Size = New System.Drawing.Size(83, 13)
        Me.lblChassisNumber.TabIndex = 20
        Me.lblChassisNumber.Text = "Chassis Number"
        Me.ToolTip1.SetToolTip(Me.lblChassisNumber, "The chassis number of the sold vehicle.")
        '
        'lblEngineNumber
        '
        Me.lblEngineNumber.AutoSize = True
        Me.lblEngineNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEngineNumber.ForeColor = System.Drawing.Color.Blue
        Me.lblEngineNumber.Location = New System.Drawing.Point(459, 54)
        Me.lblEngineNumber.Name = "lblEngineNumber"
        Me.lblEngineNumber.Size = New System.Drawing.Size(80, 13)
        Me.lblEngineNumber.TabIndex = 19
        Me.lblEngineNumber.Text = "Engine Number"
        Me.ToolTip1.SetToolTip(Me.lblEngineNumber, "The engine number of the sold vehicle.")
        '
        'lblRegistration
        '
        Me.lblRegistration.AutoSize = True
        Me.lblRegistration.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRegistration.ForeColor = System.Drawing.Color.Blue
        Me.lblRegistration.Location = New System.Drawing.Point(459, 36)
        Me.lblRegistration.Name = "lblRegistration"
        Me.lblRegistration.Size = New System.Drawing.Size(63, 13)
        Me.lblRegistration.TabIndex = 17
        Me.lblRegistration.Text = "Registration"
        Me.ToolTip1.SetToolTip(Me.lblRegistration, "The registration number of the sold vehicle.")
        '
        'lblVATQualifying
        '
        Me.lblVATQualifying.AutoSize = True
        Me.lblVATQualifying.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVATQualifying.ForeColor = System.Drawing.Color.Black
        Me.lblVATQualifying.Location = New System.Drawing.Point(581, 18)
        Me.lblVATQualifying.Name = "lblVATQualifying"
        Me.lblVATQualifying.Size = New System.Drawing.Size(52, 13)
        Me.lblVATQualifying.TabIndex = 16
        Me.lblVATQualifying.Text = "Exported:"
        Me.ToolTip1.SetToolTip(Me.lblVATQualifying, "VAT Zero Rated vehicles include for export and Motability registerd sales.")
        '
        'lblMake
        '
        Me.lblMake.AutoSize = True
        Me.lblMake.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMake.ForeColor = System.Drawing.Color.Blue
        Me.lblMake.Location = New System.Drawing.Point(174, 22)
        Me.lblMake.Name = "lblMake"
        Me.lblMake.Size = New System.Drawing.Size(34, 13)
        Me.lblMake.TabIndex = 15
        Me.lblMake.Text = "Make"
        Me.ToolTip1.SetToolTip(Me.lblMake, "The make of the sold vehicle.")
        '
        'lblModel
        '
        Me.lblModel.AutoSize = True
        Me.lblModel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblModel.ForeColor = System.Drawing.Color.Blue
        Me.lblModel.Location = New System.Drawing.Point(44, 39)
        Me.lblModel.Name = "lblModel"
        Me.lblModel.Size = New System.Drawing.Size(36, 13)
        Me.lblModel.TabIndex = 14
        Me.lblModel.Text = "Model"
        Me.ToolTip1.SetToolTip(Me.lblModel, "The model of the sold vehicle.")
        '
        'lblWarrantyCharge
        '
        Me.lblWarrantyCharge.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWarrantyCharge.ForeColor = System.Drawing.Color.Blue
        Me.lblWarrantyCharge.Location = New System.Drawing.Point(213, 54)
        Me.lblWarrantyCharge.Name = "lblWarrantyCharge"
        Me.lblWarrantyCharge.Size = New System.Drawing.Size(143, 13)
        Me.lblWarrantyCharge.TabIndex = 13
        Me.lblWarrantyCharge.Text = "Warranty Charge"
        Me.lblWarrantyCharge.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblWarrantyCharge, "The dealer price for the warranty supplied with the sold vehicle.")
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Black
        Me.Label21.Location = New System.Drawing.Point(753, 72)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(68, 13)
        Me.Label21.TabIndex = 12
        Me.Label21.Text = "Date of Reg:"
        Me.ToolTip1.SetToolTip(Me.Label21, "The date of first registration of the sold vehicle.")
        '
        'lblMileageOrKm
        '
        Me.lblMileageOrKm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMileageOrKm.ForeColor = System.Drawing.Color.Black
        Me.lblMileageOrKm.Location = New System.Drawing.Point(771, 19)
        Me.lblMileageOrKm.Name = "lblMileageOrKm"
        Me.lblMileageOrKm.Size = New System.Drawing.Size(50, 13)
        Me.lblMileageOrKm.TabIndex = 10
        Me.lblMileageOrKm.Text = "Km:"
        Me.lblMileageOrKm.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.lblMileageOrKm, "The current mileage or kilometres of the sold vehicle.")
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(369, 18)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(80, 13)
        Me.Label18.TabIndex = 9
        Me.Label18.Text = "VAT Qualifying:"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.Label18, "Indicates if this is a VAT qualifying vehicle.")
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(432, 72)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(28, 13)
        Me.Label17.TabIndex = 8
        Me.Label17.Text = "VIN:"
        Me.ToolTip1.SetToolTip(Me.Label17, "The chassis number of the sold vehicle.")
        '
        'lblVehiclePlate
        '
        Me.lblVehiclePlate.AutoSize = True
        Me.lblVehiclePlate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVehiclePlate.ForeColor = System.Drawing.Color.Black
        Me.lblVehiclePlate.Location = New System.Drawing.Point(787, 36)
        Me.lblVehiclePlate.Name = "lblVehiclePlate"
        Me.lblVehiclePlate.Size = New System.Drawing.Size(34, 13)
        Me.lblVehiclePlate.TabIndex = 7
        Me.lblVehiclePlate.Text = "Plate:"
        Me.ToolTip1.SetToolTip(Me.lblVehiclePlate, "The plate of the sold vehicle.")
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(138, 22)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(37, 13)
        Me.Label15.TabIndex = 6
        Me.Label15.Text = "Make:"
        Me.ToolTip1.SetToolTip(Me.Label15, "The make of the sold vehicle.")
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(394, 36)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(66, 13)
        Me.Label14.TabIndex = 5
        Me.Label14.Text = "Registration:"
        Me.ToolTip1.SetToolTip(Me.Label14, "The registration number of the sold vehicle.")
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(377, 54)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(83, 13)
        Me.Label13.TabIndex = 4
        Me.Label13.Text = "Engine Number:"
        Me.ToolTip1.SetToolTip(Me.Label13, "The engine number of the sold vehicle.")
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(6, 54)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(152, 13)
        Me.Label12.TabIndex = 3
        Me.Label12.Text = "Warranty Type (select from list)"
        Me.ToolTip1.SetToolTip(Me.Label12, "The warranty type delivered with the sold vehicle.")
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(6, 94)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(97, 13)
        Me.Label11.TabIndex = 2
        Me.Label11.Text = "Invoice Comments:"
        Me.ToolTip1.SetToolTip(Me.Label11, "Private comments for the sold vehicle.")
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(6, 39)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(39, 13)
        Me.Label10.TabIndex = 1
        Me.Label10.Text = "Model:"
        Me.ToolTip1.SetToolTip(Me.Label10, "The model of the sold vehicle.")
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.Location = New System.Drawing.Point(781, 54)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(40, 13)
        Me.Label20.TabIndex = 11
        Me.Label20.Text = "Colour:"
        Me.ToolTip1.SetToolTip(Me.Label20, "The colour of the sold vehicle.")
        '
        'btnViewPX
        '
        Me.btnViewPX.BackColor = System.Drawing.Color.Azure
        Me.btnViewPX.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnViewPX.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnViewPX.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnViewPX.ForeColor = System.Drawing.Color.Black
        Me.btnViewPX.Location = New System.Drawing.Point(806, 89)
        Me.btnViewPX.Name = "btnViewPX"
        Me.btnViewPX.Size = New System.Drawing.Size(104, 23)
        Me.btnViewPX.TabIndex = 32
        Me.btnViewPX.TabStop = False
        Me.btnViewPX.Text = "View P/X record"
        Me.ToolTip1.SetToolTip(Me.btnViewPX, "View the part exchange vehicle details.")
        Me.btnViewPX.UseVisualStyleBackColor = False
        '
        'DateTimePickerMOT
        '
        Me.DateTimePickerMOT.AccessibleRole = System.Windows.Forms.AccessibleRole.SplitButton
        Me.DateTimePickerMOT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateTimePickerMOT.Location = New System.Drawing.Point(633, 88)
        Me.DateTimePickerMOT.Name = "DateTimePickerMOT"
        Me.DateTimePickerMOT.Size = New System.Drawing.Size(122, 20)
        Me.DateTimePickerMOT.TabIndex = 133
        Me.ToolTip1.SetToolTip(Me.DateTimePickerMOT, "The date that the current MOT expires.")
        Me.DateTimePickerMOT.Visible = False
        '
        'lblMOTExpiryDate
        '
        Me.lblMOTExpiryDate.AutoSize = True
        Me.lblMOTExpiryDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMOTExpiryDate.ForeColor = System.Drawing.Color.Black
        Me.lblMOTExpiryDate.Location = New System.Drawing.Point(544, 91)
        Me.lblMOTExpiryDate.Name = "lblMOTExpiryDate"
        Me.lblMOTExpiryDate.Size = New System.Drawing.Size(89, 13)
        Me.lblMOTExpiryDate.TabIndex = 132
        Me.lblMOTExpiryDate.Text = "MOT Expiry date:"
        Me.lblMOTExpiryDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblMOTExpiryDate, "MOT expiry date for the part=exchanged vehicle.")
        Me.lblMOTExpiryDate.Visible = False
        '
        'chboxMOT
        '
        Me.chboxMOT.AutoSize = True
        Me.chboxMOT.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chboxMOT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chboxMOT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.chboxMOT.Location = New System.Drawing.Point(331, 89)
        Me.chboxMOT.Name = "chboxMOT"
        Me.chboxMOT.Size = New System.Drawing.Size(200, 17)
        Me.chboxMOT.TabIndex = 131
        Me.chboxMOT.Text = "Tick if this vehicle has a current MOT"
        Me.ToolTip1.SetToolTip(Me.chboxMOT, "Indicates whether a part exchange has a current MOT.")
        Me.chboxMOT.UseVisualStyleBackColor = True
        '
        'RichTextBoxPXPrivateComments
        '
        Me.RichTextBoxPXPrivateComments.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.RichTextBoxPXPrivateComments.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RichTextBoxPXPrivateComments.Location = New System.Drawing.Point(8, 129)
        Me.RichTextBoxPXPrivateComments.MaxLength = 0
        Me.RichTextBoxPXPrivateComments.Name = "RichTextBoxPXPrivateComments"
        Me.RichTextBoxPXPrivateComments.Size = New System.Drawing.Size(448, 32)
        Me.RichTextBoxPXPrivateComments.TabIndex = 17
        Me.RichTextBoxPXPrivateComments.Text = ""
        Me.ToolTip1.SetToolTip(Me.RichTextBoxPXPrivateComments, "The part exchange vehicle's private additional comments or reference for your use" &
        " only.")
        '
        'RichTextBoxPXFetched
        '
        Me.RichTextBoxPXFetched.BackColor = System.Drawing.SystemColors.Control
        Me.RichTextBoxPXFetched.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.RichTextBoxPXFetched.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RichTextBoxPXFetched.ForeColor = System.Drawing.SystemColors.GrayText
        Me.RichTextBoxPXFetched.Location = New System.Drawing.Point(462, 129)
        Me.RichTextBoxPXFetched.MaxLength = 0
        Me.RichTextBoxPXFetched.Name = "RichTextBoxPXFetched"
        Me.RichTextBoxPXFetched.ReadOnly = True
        Me.RichTextBoxPXFetched.Size = New System.Drawing.Size(448, 32)
        Me.RichTextBoxPXFetched.TabIndex = 100
        Me.RichTextBoxPXFetched.TabStop = False
        Me.RichTextBoxPXFetched.Text = ""
        Me.ToolTip1.SetToolTip(Me.RichTextBoxPXFetched, "Part exchange's additional information retrieved from the vehicle lookup.")
        '
        'btnPXFinanceOutstanding
        '
        Me.btnPXFinanceOutstanding.BackColor = System.Drawing.Color.Azure
        Me.btnPXFinanceOutstanding.Enabled = False
        Me.btnPXFinanceOutstanding.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPXFinanceOutstanding.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnPXFinanceOutstanding.ForeColor = System.Drawing.Color.Black
        Me.btnPXFinanceOutstanding.Location = New System.Drawing.Point(7, 86)
        Me.btnPXFinanceOutstanding.Name = "btnPXFinanceOutstanding"
        Me.btnPXFinanceOutstanding.Size = New System.Drawing.Size(293, 23)
        Me.btnPXFinanceOutstanding.TabIndex = 18
        Me.btnPXFinanceOutstanding.Text = "Click here if a finance settlement is required on the p/x"
        Me.ToolTip1.SetToolTip(Me.btnPXFinanceOutstanding, "Enter details of the finance outstanding on the part exchange at the time of the " &
        "sale.")
        Me.btnPXFinanceOutstanding.UseVisualStyleBackColor = False
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.ForeColor = System.Drawing.Color.Blue
        Me.Label43.Location = New System.Drawing.Point(458, 112)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(345, 13)
        Me.Label43.TabIndex = 99
        Me.Label43.Text = "Part exchange's additional information retrieved from the vehicle lookup."
        Me.ToolTip1.SetToolTip(Me.Label43, "Part exchange additional information retrieved for the part exchange vehicle.")
        '
        'btnGetDataCheck
        '
        Me.btnGetDataCheck.BackColor = System.Drawing.Color.Azure
        Me.btnGetDataCheck.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnGetDataCheck.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGetDataCheck.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGetDataCheck.ForeColor = System.Drawing.Color.Black
        Me.btnGetDataCheck.Location = New System.Drawing.Point(114, 13)
        Me.btnGetDataCheck.Name = "btnGetDataCheck"
        Me.btnGetDataCheck.Size = New System.Drawing.Size(54, 23)
        Me.btnGetDataCheck.TabIndex = 2
        Me.btnGetDataCheck.Text = "Lookup"
        Me.ToolTip1.SetToolTip(Me.btnGetDataCheck, "Click to retrieve lookup information.")
        Me.btnGetDataCheck.UseVisualStyleBackColor = False
        '
        'tbPXEngcc
        '
        Me.tbPXEngcc.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.tbPXEngcc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbPXEngcc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbPXEngcc.Location = New System.Drawing.Point(141, 38)
        Me.tbPXEngcc.MaxLength = 0
        Me.tbPXEngcc.Name = "tbPXEngcc"
        Me.tbPXEngcc.Size = New System.Drawing.Size(37, 20)
        Me.tbPXEngcc.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.tbPXEngcc, "Engine capacity (if available)")
        '
        'tbPXDrs
        '
        Me.tbPXDrs.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.tbPXDrs.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbPXDrs.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbPXDrs.Location = New System.Drawing.Point(457, 39)
        Me.tbPXDrs.MaxLength = 0
        Me.tbPXDrs.Name = "tbPXDrs"
        Me.tbPXDrs.Size = New System.Drawing.Size(19, 20)
        Me.tbPXDrs.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.tbPXDrs, "Number of doors (if details available)")
        '
        'tbPXSeats
        '
        Me.tbPXSeats.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.tbPXSeats.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbPXSeats.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbPXSeats.Location = New System.Drawing.Point(457, 63)
        Me.tbPXSeats.MaxLength = 0
        Me.tbPXSeats.Name = "tbPXSeats"
        Me.tbPXSeats.Size = New System.Drawing.Size(19, 20)
        Me.tbPXSeats.TabIndex = 14
        Me.ToolTip1.SetToolTip(Me.tbPXSeats, "Number of seats (if details available)")
        '
        'tbPXFuel
        '
        Me.tbPXFuel.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.tbPXFuel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbPXFuel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbPXFuel.Location = New System.Drawing.Point(345, 15)
        Me.tbPXFuel.MaxLength = 0
        Me.tbPXFuel.Name = "tbPXFuel"
        Me.tbPXFuel.Size = New System.Drawing.Size(131, 20)
        Me.tbPXFuel.TabIndex = 15
        Me.ToolTip1.SetToolTip(Me.tbPXFuel, "The part exchange vehicle's fuel type.")
        '
        'tbPXGears
        '
        Me.tbPXGears.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.tbPXGears.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbPXGears.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbPXGears.Location = New System.Drawing.Point(764, 38)
        Me.tbPXGears.MaxLength = 0
        Me.tbPXGears.Name = "tbPXGears"
        Me.tbPXGears.Size = New System.Drawing.Size(146, 20)
        Me.tbPXGears.TabIndex = 11
        Me.ToolTip1.SetToolTip(Me.tbPXGears, "The part exchange vehicle gearbox type.")
        '
        'tbPXModel
        '
        Me.tbPXModel.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.tbPXModel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbPXModel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbPXModel.Location = New System.Drawing.Point(217, 63)
        Me.tbPXModel.Name = "tbPXModel"
        Me.tbPXModel.Size = New System.Drawing.Size(195, 20)
        Me.tbPXModel.TabIndex = 13
        Me.ToolTip1.SetToolTip(Me.tbPXModel, "The part exchange model")
        '
        'tbPXMake
        '
        Me.tbPXMake.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.tbPXMake.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbPXMake.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbPXMake.Location = New System.Drawing.Point(216, 38)
        Me.tbPXMake.Name = "tbPXMake"
        Me.tbPXMake.Size = New System.Drawing.Size(195, 20)
        Me.tbPXMake.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.tbPXMake, "The make of the part exchange vehicle.")
        '
        'tbPXEngine
        '
        Me.tbPXEngine.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.tbPXEngine.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbPXEngine.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbPXEngine.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbPXEngine.Location = New System.Drawing.Point(547, 38)
        Me.tbPXEngine.MaxLength = 50
        Me.tbPXEngine.Name = "tbPXEngine"
        Me.tbPXEngine.Size = New System.Drawing.Size(174, 20)
        Me.tbPXEngine.TabIndex = 10
        Me.ToolTip1.SetToolTip(Me.tbPXEngine, "The part exchange vehicle's engine number.")
        '
        'radbtnPXNoQualifying
        '
        Me.radbtnPXNoQualifying.AutoSize = True
        Me.radbtnPXNoQualifying.Checked = True
        Me.radbtnPXNoQualifying.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.radbtnPXNoQualifying.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radbtnPXNoQualifying.ForeColor = System.Drawing.SystemColors.WindowText
        Me.radbtnPXNoQualifying.Location = New System.Drawing.Point(634, 16)
        Me.radbtnPXNoQualifying.Name = "radbtnPXNoQualifying"
        Me.radbtnPXNoQualifying.Size = New System.Drawing.Size(38, 17)
        Me.radbtnPXNoQualifying.TabIndex = 5
        Me.radbtnPXNoQualifying.TabStop = True
        Me.radbtnPXNoQualifying.Text = "No"
        Me.ToolTip1.SetToolTip(Me.radbtnPXNoQualifying, "[No] checked if the part exchanged vehicle is NOT VAT qualifying.")
        Me.radbtnPXNoQualifying.UseVisualStyleBackColor = True
        '
        'radbtnPXYesQalifying
        '
        Me.radbtnPXYesQalifying.AutoSize = True
        Me.radbtnPXYesQalifying.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.radbtnPXYesQalifying.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radbtnPXYesQalifying.ForeColor = System.Drawing.SystemColors.WindowText
        Me.radbtnPXYesQalifying.Location = New System.Drawing.Point(586, 16)
        Me.radbtnPXYesQalifying.Name = "radbtnPXYesQalifying"
        Me.radbtnPXYesQalifying.Size = New System.Drawing.Size(42, 17)
        Me.radbtnPXYesQalifying.TabIndex = 4
        Me.radbtnPXYesQalifying.Text = "Yes"
        Me.ToolTip1.SetToolTip(Me.radbtnPXYesQalifying, "[Yes] checked if the part exchanged vehicle is VAT qualifying.")
        Me.radbtnPXYesQalifying.UseVisualStyleBackColor = True
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.Blue
        Me.Label33.Location = New System.Drawing.Point(7, 112)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(284, 13)
        Me.Label33.TabIndex = 16
        Me.Label33.Text = "Part exchange additional Comments (as private memo only)"
        Me.ToolTip1.SetToolTip(Me.Label33, "The part exchange vehicle's private additional comments or reference for your use" &
        " only.")
        '
        'tbPXVIN
        '
        Me.tbPXVIN.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.tbPXVIN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbPXVIN.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbPXVIN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbPXVIN.Location = New System.Drawing.Point(547, 63)
        Me.tbPXVIN.MaxLength = 50
        Me.tbPXVIN.Name = "tbPXVIN"
        Me.tbPXVIN.Size = New System.Drawing.Size(174, 20)
        Me.tbPXVIN.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.tbPXVIN, "The VIN of the part exchanged vehicle.")
        '
        'tbPXPlate
        '
        Me.tbPXPlate.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.tbPXPlate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbPXPlate.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbPXPlate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbPXPlate.Location = New System.Drawing.Point(44, 38)
        Me.tbPXPlate.MaxLength = 5
        Me.tbPXPlate.Name = "tbPXPlate"
        Me.tbPXPlate.ReadOnly = True
        Me.tbPXPlate.Size = New System.Drawing.Size(66, 20)
        Me.tbPXPlate.TabIndex = 6
        Me.tbPXPlate.TabStop = False
        Me.ToolTip1.SetToolTip(Me.tbPXPlate, "The plate of the part exchanged vehicle (automatically calculated).")
        '
        'tbPXMileage
        '
        Me.tbPXMileage.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.tbPXMileage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbPXMileage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbPXMileage.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tbPXMileage.Location = New System.Drawing.Point(250, 15)
        Me.tbPXMileage.MaxLength = 13
        Me.tbPXMileage.Name = "tbPXMileage"
        Me.tbPXMileage.Size = New System.Drawing.Size(54, 20)
        Me.tbPXMileage.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.tbPXMileage, "The mileage for the part exchanged vehicle.")
        '
        'tbPXReg
        '
        Me.tbPXReg.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.tbPXReg.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbPXReg.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbPXReg.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbPXReg.Location = New System.Drawing.Point(44, 15)
        Me.tbPXReg.MaxLength = 20
        Me.tbPXReg.Name = "tbPXReg"
        Me.tbPXReg.Size = New System.Drawing.Size(66, 20)
        Me.tbPXReg.TabIndex = 0
        Me.tbPXReg.TabStop = False
        Me.ToolTip1.SetToolTip(Me.tbPXReg, "The registration of the part exhanged vehicle.")
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label32.Location = New System.Drawing.Point(7, 64)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(40, 13)
        Me.Label32.TabIndex = 9
        Me.Label32.Text = "Colour:"
        Me.ToolTip1.SetToolTip(Me.Label32, "The colour of the part exchanged vehicle.")
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label31.Location = New System.Drawing.Point(739, 65)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(52, 13)
        Me.Label31.TabIndex = 8
        Me.Label31.Text = "First Reg:"
        Me.ToolTip1.SetToolTip(Me.Label31, "The date of first registration for the part exchanged vehicle.")
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label30.Location = New System.Drawing.Point(515, 65)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(28, 13)
        Me.Label30.TabIndex = 7
        Me.Label30.Text = "VIN:"
        Me.ToolTip1.SetToolTip(Me.Label30, "The chassis number of the part exchanged vehicle.")
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label29.Location = New System.Drawing.Point(483, 41)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(60, 13)
        Me.Label29.TabIndex = 6
        Me.Label29.Text = "Engine No:"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Label29, "The part exchange vehicle's engine number.")
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label28.Location = New System.Drawing.Point(7, 41)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(34, 13)
        Me.Label28.TabIndex = 5
        Me.Label28.Text = "Plate:"
        Me.ToolTip1.SetToolTip(Me.Label28, "The plage of the part exchanged vehicle.")
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label26.Location = New System.Drawing.Point(7, 18)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(30, 13)
        Me.Label26.TabIndex = 3
        Me.Label26.Text = "Reg:"
        Me.ToolTip1.SetToolTip(Me.Label26, "The registration of the part exhanged vehicle.")
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label25.Location = New System.Drawing.Point(495, 17)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(89, 13)
        Me.Label25.TabIndex = 2
        Me.Label25.Text = "VAT:  Qualifying?"
        Me.ToolTip1.SetToolTip(Me.Label25, "Whether or not the part exchanged vehicle is VAT qualifying.")
        '
        'lblPXMilesOrKm
        '
        Me.lblPXMilesOrKm.AutoSize = True
        Me.lblPXMilesOrKm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPXMilesOrKm.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblPXMilesOrKm.Location = New System.Drawing.Point(214, 18)
        Me.lblPXMilesOrKm.Name = "lblPXMilesOrKm"
        Me.lblPXMilesOrKm.Size = New System.Drawing.Size(34, 13)
        Me.lblPXMilesOrKm.TabIndex = 4
        Me.lblPXMilesOrKm.Text = "Miles:"
        Me.ToolTip1.SetToolTip(Me.lblPXMilesOrKm, "The mileage for the part exchanged vehicle.")
        '
        'dttmpkrPXDOR
        '
        Me.dttmpkrPXDOR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dttmpkrPXDOR.Location = New System.Drawing.Point(793, 64)
        Me.dttmpkrPXDOR.Name = "dttmpkrPXDOR"
        Me.dttmpkrPXDOR.Size = New System.Drawing.Size(117, 20)
        Me.dttmpkrPXDOR.TabIndex = 15
        Me.ToolTip1.SetToolTip(Me.dttmpkrPXDOR, "MOT expiry date for the part=exchanged vehicle.")
        Me.dttmpkrPXDOR.Visible = False
        '
        'tbPXDOR
        '
        Me.tbPXDOR.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.tbPXDOR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbPXDOR.Enabled = False
        Me.tbPXDOR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbPXDOR.Location = New System.Drawing.Point(793, 64)
        Me.tbPXDOR.Name = "tbPXDOR"
        Me.tbPXDOR.Size = New System.Drawing.Size(117, 20)
        Me.tbPXDOR.TabIndex = 16
        Me.tbPXDOR.TabStop = False
        Me.ToolTip1.SetToolTip(Me.tbPXDOR, "The date of first registration of the part exchange vehicle.")
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.Black
        Me.Label36.Location = New System.Drawing.Point(351, 10)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(102, 13)
        Me.Label36.TabIndex = 3
        Me.Label36.Text = "Purchaser Company"
        Me.ToolTip1.SetToolTip(Me.Label36, "The purchaser's company name.")
        '
        'lblPurchaserAddress
        '
        Me.lblPurchaserAddress.BackColor = System.Drawing.SystemColors.Control
        Me.lblPurchaserAddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPurchaserAddress.ForeColor = System.Drawing.Color.Blue
        Me.lblPurchaserAddress.Location = New System.Drawing.Point(589, 26)
        Me.lblPurchaserAddress.Name = "lblPurchaserAddress"
        Me.lblPurchaserAddress.Size = New System.Drawing.Size(317, 29)
        Me.lblPurchaserAddress.TabIndex = 11
        Me.ToolTip1.SetToolTip(Me.lblPurchaserAddress, "The purchaser's address.")
        '
        'lblPurchaserFax
        '
        Me.lblPurchaserFax.BackColor = System.Drawing.SystemColors.Control
        Me.lblPurchaserFax.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPurchaserFax.ForeColor = System.Drawing.Color.Blue
        Me.lblPurchaserFax.Location = New System.Drawing.Point(384, 60)
        Me.lblPurchaserFax.Name = "lblPurchaserFax"
        Me.lblPurchaserFax.Size = New System.Drawing.Size(155, 13)
        Me.lblPurchaserFax.TabIndex = 20
        Me.ToolTip1.SetToolTip(Me.lblPurchaserFax, "The purchaser's fax number.")
        '
        'lblPurchaserWebSite
        '
        Me.lblPurchaserWebSite.BackColor = System.Drawing.SystemColors.Control
        Me.lblPurchaserWebSite.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPurchaserWebSite.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPurchaserWebSite.ForeColor = System.Drawing.Color.Blue
        Me.lblPurchaserWebSite.Location = New System.Drawing.Point(589, 78)
        Me.lblPurchaserWebSite.Name = "lblPurchaserWebSite"
        Me.lblPurchaserWebSite.Size = New System.Drawing.Size(317, 35)
        Me.lblPurchaserWebSite.TabIndex = 16
        Me.ToolTip1.SetToolTip(Me.lblPurchaserWebSite, "The purchaser's web site.")
        '
        'lblPurchaser_ID
        '
        Me.lblPurchaser_ID.AutoSize = True
        Me.lblPurchaser_ID.BackColor = System.Drawing.SystemColors.Control
        Me.lblPurchaser_ID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPurchaser_ID.ForeColor = System.Drawing.SystemColors.Control
        Me.lblPurchaser_ID.Location = New System.Drawing.Point(21, 100)
        Me.lblPurchaser_ID.Name = "lblPurchaser_ID"
        Me.lblPurchaser_ID.Size = New System.Drawing.Size(72, 13)
        Me.lblPurchaser_ID.TabIndex = 19
        Me.lblPurchaser_ID.Text = "Purchaser_ID"
        Me.ToolTip1.SetToolTip(Me.lblPurchaser_ID, "The purchaser's telephone number.")
        '
        'btnPurchaser
        '
        Me.btnPurchaser.BackColor = System.Drawing.Color.Azure
        Me.btnPurchaser.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPurchaser.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPurchaser.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPurchaser.ForeColor = System.Drawing.Color.Black
        Me.btnPurchaser.Location = New System.Drawing.Point(7, 21)
        Me.btnPurchaser.Name = "btnPurchaser"
        Me.btnPurchaser.Size = New System.Drawing.Size(141, 23)
        Me.btnPurchaser.TabIndex = 0
        Me.btnPurchaser.Text = "Select/Add a purchaser..."
        Me.ToolTip1.SetToolTip(Me.btnPurchaser, "Click to select an existing purchaser or to add a new purchaser to the contacts " &
        "list.")
        Me.btnPurchaser.UseVisualStyleBackColor = False
        '
        'lblPurchaserEmail
        '
        Me.lblPurchaserEmail.BackColor = System.Drawing.SystemColors.Control
        Me.lblPurchaserEmail.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPurchaserEmail.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPurchaserEmail.ForeColor = System.Drawing.Color.Blue
        Me.lblPurchaserEmail.Location = New System.Drawing.Point(239, 78)
        Me.lblPurchaserEmail.Name = "lblPurchaserEmail"
        Me.lblPurchaserEmail.Size = New System.Drawing.Size(288, 35)
        Me.lblPurchaserEmail.TabIndex = 15
        Me.ToolTip1.SetToolTip(Me.lblPurchaserEmail, "The purchaser's email address.")
        '
        'lblPurchaserMobile
        '
        Me.lblPurchaserMobile.BackColor = System.Drawing.SystemColors.Control
        Me.lblPurchaserMobile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPurchaserMobile.ForeColor = System.Drawing.Color.Blue
        Me.lblPurchaserMobile.Location = New System.Drawing.Point(589, 60)
        Me.lblPurchaserMobile.Name = "lblPurchaserMobile"
        Me.lblPurchaserMobile.Size = New System.Drawing.Size(317, 13)
        Me.lblPurchaserMobile.TabIndex = 14
        Me.ToolTip1.SetToolTip(Me.lblPurchaserMobile, "The purchaser's mobile phone number.")
        '
        'lblPurchaserTel
        '
        Me.lblPurchaserTel.BackColor = System.Drawing.SystemColors.Control
        Me.lblPurchaserTel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPurchaserTel.ForeColor = System.Drawing.Color.Blue
        Me.lblPurchaserTel.Location = New System.Drawing.Point(188, 60)
        Me.lblPurchaserTel.Name = "lblPurchaserTel"
        Me.lblPurchaserTel.Size = New System.Drawing.Size(156, 13)
        Me.lblPurchaserTel.TabIndex = 12
        Me.ToolTip1.SetToolTip(Me.lblPurchaserTel, "The purchaser's telephone number.")
        '
        'lblPurchaserCompany
        '
        Me.lblPurchaserCompany.BackColor = System.Drawing.SystemColors.Control
        Me.lblPurchaserCompany.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPurchaserCompany.ForeColor = System.Drawing.Color.Blue
        Me.lblPurchaserCompany.Location = New System.Drawing.Point(352, 26)
        Me.lblPurchaserCompany.Name = "lblPurchaserCompany"
        Me.lblPurchaserCompany.Size = New System.Drawing.Size(232, 29)
        Me.lblPurchaserCompany.TabIndex = 10
        Me.ToolTip1.SetToolTip(Me.lblPurchaserCompany, "The purchaser's company name.")
        '
        'lblPurchaserName
        '
        Me.lblPurchaserName.BackColor = System.Drawing.SystemColors.Control
        Me.lblPurchaserName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPurchaserName.ForeColor = System.Drawing.Color.Blue
        Me.lblPurchaserName.Location = New System.Drawing.Point(161, 26)
        Me.lblPurchaserName.Name = "lblPurchaserName"
        Me.lblPurchaserName.Size = New System.Drawing.Size(185, 29)
        Me.lblPurchaserName.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.lblPurchaserName, "The purchaser's contact name.")
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.Black
        Me.Label40.Location = New System.Drawing.Point(542, 60)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(41, 13)
        Me.Label40.TabIndex = 7
        Me.Label40.Text = "Mobile:"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Label40, "The purchaser's mobile phone number.")
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.Color.Black
        Me.Label39.Location = New System.Drawing.Point(350, 60)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(27, 13)
        Me.Label39.TabIndex = 6
        Me.Label39.Text = "Fax:"
        Me.ToolTip1.SetToolTip(Me.Label39, "The purchaser's fax number.")
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.Black
        Me.Label37.Location = New System.Drawing.Point(161, 78)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(79, 13)
        Me.Label37.TabIndex = 4
        Me.Label37.Text = "Email Address :"
        Me.ToolTip1.SetToolTip(Me.Label37, "The purchaser's email address.")
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.Black
        Me.Label35.Location = New System.Drawing.Point(159, 60)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(25, 13)
        Me.Label35.TabIndex = 2
        Me.Label35.Text = "Tel:"
        Me.ToolTip1.SetToolTip(Me.Label35, "The purchaser's telephone number.")
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.Black
        Me.Label34.Location = New System.Drawing.Point(159, 10)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(126, 13)
        Me.Label34.TabIndex = 1
        Me.Label34.Text = "Purchaser Contact Name"
        Me.ToolTip1.SetToolTip(Me.Label34, "The purchaser's contact name.")
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.Black
        Me.Label38.Location = New System.Drawing.Point(589, 10)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(96, 13)
        Me.Label38.TabIndex = 5
        Me.Label38.Text = "Purchaser Address"
        Me.ToolTip1.SetToolTip(Me.Label38, "The purchaser's address.")
        '
        'tbAgreementRef
        '
        Me.tbAgreementRef.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbAgreementRef.Enabled = False
        Me.tbAgreementRef.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbAgreementRef.Location = New System.Drawing.Point(714, 27)
        Me.tbAgreementRef.MaxLength = 50
        Me.tbAgreementRef.Name = "tbAgreementRef"
        Me.tbAgreementRef.Size = New System.Drawing.Size(196, 20)
        Me.tbAgreementRef.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.tbAgreementRef, "The finance agreement reference.")
        '
        'lblLoanAmount
        '
        Me.lblLoanAmount.AutoSize = True
        Me.lblLoanAmount.Enabled = False
        Me.lblLoanAmount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLoanAmount.ForeColor = System.Drawing.Color.Black
        Me.lblLoanAmount.Location = New System.Drawing.Point(630, 11)
        Me.lblLoanAmount.Name = "lblLoanAmount"
        Me.lblLoanAmount.Size = New System.Drawing.Size(70, 13)
        Me.lblLoanAmount.TabIndex = 36
        Me.lblLoanAmount.Text = "Loan Amount"
        Me.ToolTip1.SetToolTip(Me.lblLoanAmount, "The amount on finance.")
        '
        'tbLoanAmount
        '
        Me.tbLoanAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbLoanAmount.Enabled = False
        Me.tbLoanAmount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbLoanAmount.Location = New System.Drawing.Point(632, 27)
        Me.tbLoanAmount.MaxLength = 12
        Me.tbLoanAmount.Name = "tbLoanAmount"
        Me.tbLoanAmount.Size = New System.Drawing.Size(74, 20)
        Me.tbLoanAmount.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.tbLoanAmount, "The amount on finance.")
        '
        'radbtnFinanceNo
        '
        Me.radbtnFinanceNo.AutoSize = True
        Me.radbtnFinanceNo.Checked = True
        Me.radbtnFinanceNo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.radbtnFinanceNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radbtnFinanceNo.ForeColor = System.Drawing.Color.Black
        Me.radbtnFinanceNo.Location = New System.Drawing.Point(62, 27)
        Me.radbtnFinanceNo.Name = "radbtnFinanceNo"
        Me.radbtnFinanceNo.Size = New System.Drawing.Size(38, 17)
        Me.radbtnFinanceNo.TabIndex = 1
        Me.radbtnFinanceNo.TabStop = True
        Me.radbtnFinanceNo.Text = "No"
        Me.ToolTip1.SetToolTip(Me.radbtnFinanceNo, "Check the [No] radio button if finance is not applicable.")
        Me.radbtnFinanceNo.UseVisualStyleBackColor = True
        '
        'radbtnFinanceYes
        '
        Me.radbtnFinanceYes.AutoSize = True
        Me.radbtnFinanceYes.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.radbtnFinanceYes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radbtnFinanceYes.ForeColor = System.Drawing.Color.Black
        Me.radbtnFinanceYes.Location = New System.Drawing.Point(18, 27)
        Me.radbtnFinanceYes.Name = "radbtnFinanceYes"
        Me.radbtnFinanceYes.Size = New System.Drawing.Size(42, 17)
        Me.radbtnFinanceYes.TabIndex = 0
        Me.radbtnFinanceYes.Text = "Yes"
        Me.ToolTip1.SetToolTip(Me.radbtnFinanceYes, "Check the [YES] radio b utton to enable finance details to be entered.")
        Me.radbtnFinanceYes.UseVisualStyleBackColor = True
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.ForeColor = System.Drawing.Color.Black
        Me.Label42.Location = New System.Drawing.Point(6, 14)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(68, 13)
        Me.Label42.TabIndex = 29
        Me.Label42.Text = "On Finance?"
        Me.ToolTip1.SetToolTip(Me.Label42, "Select to enable or disable finance details.")
        '
        'lblAgreementRef
        '
        Me.lblAgreementRef.AutoSize = True
        Me.lblAgreementRef.Enabled = False
        Me.lblAgreementRef.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAgreementRef.ForeColor = System.Drawing.Color.Black
        Me.lblAgreementRef.Location = New System.Drawing.Point(712, 11)
        Me.lblAgreementRef.Name = "lblAgreementRef"
        Me.lblAgreementRef.Size = New System.Drawing.Size(145, 13)
        Me.lblAgreementRef.TabIndex = 37
        Me.lblAgreementRef.Text = "Agreement Reference (if any)"
        Me.ToolTip1.SetToolTip(Me.lblAgreementRef, "The finance agreement reference.")
        '
        'btnFinanceCo
        '
        Me.btnFinanceCo.BackColor = System.Drawing.Color.Azure
        Me.btnFinanceCo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFinanceCo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFinanceCo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFinanceCo.ForeColor = System.Drawing.Color.Black
        Me.btnFinanceCo.Location = New System.Drawing.Point(104, 18)
        Me.btnFinanceCo.Name = "btnFinanceCo"
        Me.btnFinanceCo.Size = New System.Drawing.Size(116, 23)
        Me.btnFinanceCo.TabIndex = 0
        Me.btnFinanceCo.TabStop = False
        Me.btnFinanceCo.Text = "Select a Finance Co. "
        Me.ToolTip1.SetToolTip(Me.btnFinanceCo, "Click to select a Finance Company or to add or edit a Finance Company record in " &
        "the Finance Companies list.")
        Me.btnFinanceCo.UseVisualStyleBackColor = False
        '
        'btnLast
        '
        Me.btnLast.BackColor = System.Drawing.Color.Azure
        Me.btnLast.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnLast.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLast.Location = New System.Drawing.Point(526, 8)
        Me.btnLast.Name = "btnLast"
        Me.btnLast.Size = New System.Drawing.Size(61, 23)
        Me.btnLast.TabIndex = 39
        Me.btnLast.TabStop = False
        Me.btnLast.Text = "Last"
        Me.ToolTip1.SetToolTip(Me.btnLast, "Click 'Last' button to move to the last stock record in the list.   IMPORTANT : " &
        "Any changes made will be saved.")
        Me.btnLast.UseVisualStyleBackColor = False
        '
        'btnFirst
        '
        Me.btnFirst.BackColor = System.Drawing.Color.Azure
        Me.btnFirst.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFirst.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFirst.Location = New System.Drawing.Point(334, 8)
        Me.btnFirst.Name = "btnFirst"
        Me.btnFirst.Size = New System.Drawing.Size(61, 23)
        Me.btnFirst.TabIndex = 38
        Me.btnFirst.TabStop = False
        Me.btnFirst.Text = "First"
        Me.ToolTip1.SetToolTip(Me.btnFirst, "Click 'First' button to move to the first sales invoice  record in the list.   I" &
        "MPORTANT : Any changes made will be saved.")
        Me.btnFirst.UseVisualStyleBackColor = False
        '
        'btnPrevious
        '
        Me.btnPrevious.BackColor = System.Drawing.Color.Azure
        Me.btnPrevious.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPrevious.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrevious.Location = New System.Drawing.Point(398, 8)
        Me.btnPrevious.Name = "btnPrevious"
        Me.btnPrevious.Size = New System.Drawing.Size(61, 23)
        Me.btnPrevious.TabIndex = 37
        Me.btnPrevious.TabStop = False
        Me.btnPrevious.Text = "Previous"
        Me.ToolTip1.SetToolTip(Me.btnPrevious, "Click 'Previous' button to move to the previous sales invoice record in the list." &
        "   IMPORTANT : Any changes made will be saved.")
        Me.btnPrevious.UseVisualStyleBackColor = False
        '
        'btnNext
        '
        Me.btnNext.BackColor = System.Drawing.Color.Azure
        Me.btnNext.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnNext.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNext.Location = New System.Drawing.Point(462, 8)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(61, 23)
        Me.btnNext.TabIndex = 36
        Me.btnNext.TabStop = False
        Me.btnNext.Text = "Next"
        Me.ToolTip1.SetToolTip(Me.btnNext, "Click 'Next' button to move to the next sales invoice  record in the list.   IMP" &
        "ORTANT : Any changes made will be saved.")
        Me.btnNext.UseVisualStyleBackColor = False
        '
        'btnEnterPayments
        '
        Me.btnEnterPayments.BackColor = System.Drawing.Color.Azure
        Me.btnEnterPayments.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnEnterPayments.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEnterPayments.Location = New System.Drawing.Point(717, 591)
        Me.btnEnterPayments.Name = "btnEnterPayments"
        Me.btnEnterPayments.Size = New System.Drawing.Size(196, 23)
        Me.btnEnterPayments.TabIndex = 35
        Me.btnEnterPayments.TabStop = False
        Me.btnEnterPayments.Text = "Enter a transaction for this invoice..."
        Me.ToolTip1.SetToolTip(Me.btnEnterPayments, "Click this button to enter a payment on this invoice.")
        Me.btnEnterPayments.UseVisualStyleBackColor = False
        '
        'btnViewSalesInvoice
        '
        Me.btnViewSalesInvoice.BackColor = System.Drawing.Color.Azure
        Me.btnViewSalesInvoice.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnViewSalesInvoice.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnViewSalesInvoice.Image = CType(resources.GetObject("btnViewSalesInvoice.Image"), System.Drawing.Image)
        Me.btnViewSalesInvoice.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnViewSalesInvoice.Location = New System.Drawing.Point(10, 591)
        Me.btnViewSalesInvoice.Name = "btnViewSalesInvoice"
        Me.btnViewSalesInvoice.Size = New System.Drawing.Size(141, 23)
        Me.btnViewSalesInvoice.TabIndex = 34
        Me.btnViewSalesInvoice.TabStop = False
        Me.btnViewSalesInvoice.Text = "Sales Invoice Report"
        Me.ToolTip1.SetToolTip(Me.btnViewSalesInvoice, "View or print out the sales invoice.")
        Me.btnViewSalesInvoice.UseVisualStyleBackColor = False
        '
        'btnSalesAnalysis
        '
        Me.btnSalesAnalysis.BackColor = System.Drawing.Color.Azure
        Me.btnSalesAnalysis.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSalesAnalysis.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSalesAnalysis.Location = New System.Drawing.Point(610, 591)
        Me.btnSalesAnalysis.Name = "btnSalesAnalysis"
        Me.btnSalesAnalysis.Size = New System.Drawing.Size(99, 23)
        Me.btnSalesAnalysis.TabIndex = 112
        Me.btnSalesAnalysis.TabStop = False
        Me.btnSalesAnalysis.Text = "Sales Analysis"
        Me.ToolTip1.SetToolTip(Me.btnSalesAnalysis, "Click to view or print the sales analysis for this vehicle sale.")
        Me.btnSalesAnalysis.UseVisualStyleBackColor = False
        '
        'lblSalesMargin
        '
        Me.lblSalesMargin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSalesMargin.ForeColor = System.Drawing.Color.Blue
        Me.lblSalesMargin.Location = New System.Drawing.Point(158, 596)
        Me.lblSalesMargin.Name = "lblSalesMargin"
        Me.lblSalesMargin.Size = New System.Drawing.Size(194, 13)
        Me.lblSalesMargin.TabIndex = 113
        Me.lblSalesMargin.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.lblSalesMargin, "The ex-VAT sales margin after Cashbook expenses and warranty margins.")
        Me.lblSalesMargin.Visible = False
        '
        'btnEmail
        '
        Me.btnEmail.BackColor = System.Drawing.Color.Azure
        Me.btnEmail.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnEmail.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEmail.Location = New System.Drawing.Point(824, 8)
        Me.btnEmail.Name = "btnEmail"
        Me.btnEmail.Size = New System.Drawing.Size(88, 23)
        Me.btnEmail.TabIndex = 119
        Me.btnEmail.TabStop = False
        Me.btnEmail.Text = "Email invoice"
        Me.ToolTip1.SetToolTip(Me.btnEmail, "Creates a .pdf file to attach to an email.")
        Me.btnEmail.UseVisualStyleBackColor = False
        '
        'btnDeleteInvoice
        '
        Me.btnDeleteInvoice.BackColor = System.Drawing.Color.Azure
        Me.btnDeleteInvoice.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeleteInvoice.ForeColor = System.Drawing.Color.Red
        Me.btnDeleteInvoice.Location = New System.Drawing.Point(141, 8)
        Me.btnDeleteInvoice.Name = "btnDeleteInvoice"
        Me.btnDeleteInvoice.Size = New System.Drawing.Size(122, 23)
        Me.btnDeleteInvoice.TabIndex = 121
        Me.btnDeleteInvoice.TabStop = False
        Me.btnDeleteInvoice.Text = "Delete this invoice..."
        Me.ToolTip1.SetToolTip(Me.btnDeleteInvoice, "Delete this sales invoice and re-enter in order to make changes.")
        Me.btnDeleteInvoice.UseVisualStyleBackColor = False
        '
        'btnPDI
        '
        Me.btnPDI.BackColor = System.Drawing.Color.Azure
        Me.btnPDI.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPDI.Location = New System.Drawing.Point(687, 8)
        Me.btnPDI.Name = "btnPDI"
        Me.btnPDI.Size = New System.Drawing.Size(103, 23)
        Me.btnPDI.TabIndex = 120
        Me.btnPDI.TabStop = False
        Me.btnPDI.Text = "Produce PDI form"
        Me.ToolTip1.SetToolTip(Me.btnPDI, "View / print a pre-delivery inspection form.")
        Me.btnPDI.UseVisualStyleBackColor = False
        '
        'CheckBoxRoadTax
        '
        Me.CheckBoxRoadTax.AutoSize = True
        Me.CheckBoxRoadTax.Checked = True
        Me.CheckBoxRoadTax.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxRoadTax.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CheckBoxRoadTax.Location = New System.Drawing.Point(704, 50)
        Me.CheckBoxRoadTax.Name = "CheckBoxRoadTax"
        Me.CheckBoxRoadTax.Size = New System.Drawing.Size(85, 17)
        Me.CheckBoxRoadTax.TabIndex = 6
        Me.CheckBoxRoadTax.Text = "Sold untaxed"
        Me.ToolTip1.SetToolTip(Me.CheckBoxRoadTax, "Leave ticked if road tax is not supplied as part of the sale.")
        Me.CheckBoxRoadTax.UseVisualStyleBackColor = True
        '
        'tbRoadTax
        '
        Me.tbRoadTax.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbRoadTax.Enabled = False
        Me.tbRoadTax.Location = New System.Drawing.Point(846, 49)
        Me.tbRoadTax.Name = "tbRoadTax"
        Me.tbRoadTax.Size = New System.Drawing.Size(67, 20)
        Me.tbRoadTax.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.tbRoadTax, "The road tax amount.")
        '
        'lblRoadTaxGray
        '
        Me.lblRoadTaxGray.AutoSize = True
        Me.lblRoadTaxGray.BackColor = System.Drawing.SystemColors.Control
        Me.lblRoadTaxGray.ForeColor = System.Drawing.Color.Black
        Me.lblRoadTaxGray.Location = New System.Drawing.Point(793, 53)
        Me.lblRoadTaxGray.Name = "lblRoadTaxGray"
        Me.lblRoadTaxGray.Size = New System.Drawing.Size(50, 13)
        Me.lblRoadTaxGray.TabIndex = 117
        Me.lblRoadTaxGray.Text = "Road tax"
        Me.ToolTip1.SetToolTip(Me.lblRoadTaxGray, "The road tax amount.")
        '
        'PictureBox3
        '
        Me.PictureBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(467, 49)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(14, 20)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox3.TabIndex = 129
        Me.PictureBox3.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox3, "Advice on entering a part exchange figure.")
        '
        'PictureBoxDeleteInvoice
        '
        Me.PictureBoxDeleteInvoice.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBoxDeleteInvoice.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBoxDeleteInvoice.Image = CType(resources.GetObject("PictureBoxDeleteInvoice.Image"), System.Drawing.Image)
        Me.PictureBoxDeleteInvoice.Location = New System.Drawing.Point(267, 9)
        Me.PictureBoxDeleteInvoice.Name = "PictureBoxDeleteInvoice"
        Me.PictureBoxDeleteInvoice.Size = New System.Drawing.Size(14, 20)
        Me.PictureBoxDeleteInvoice.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBoxDeleteInvoice.TabIndex = 132
        Me.PictureBoxDeleteInvoice.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBoxDeleteInvoice, "Advice re deleting a vehicle sales invoice.")
        '
        'PictureBox5
        '
        Me.PictureBox5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(653, 49)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(14, 20)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox5.TabIndex = 131
        Me.PictureBox5.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox5, "Advice re use of this Salesman/Lead box.")
        '
        'PictureBox4
        '
        Me.PictureBox4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(358, 70)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(14, 20)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox4.TabIndex = 130
        Me.PictureBox4.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox4, "Advice re warranty types.")
        '
        'PictureBox2
        '
        Me.PictureBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(464, 15)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(14, 20)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 128
        Me.PictureBox2.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox2, "Advice re VAT qualifying.")
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(650, 15)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(14, 20)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 127
        Me.PictureBox1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox1, "Advice re sales for export outside the EU and for Motorbility sales.")
        '
        'PictureBox6
        '
        Me.PictureBox6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox6.Image = CType(resources.GetObject("PictureBox6.Image"), System.Drawing.Image)
        Me.PictureBox6.Location = New System.Drawing.Point(792, 9)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(14, 20)
        Me.PictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox6.TabIndex = 131
        Me.PictureBox6.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox6, "Advice concerning the Pre-Delivery Inspection form.")
        '
        'PictureBox8
        '
        Me.PictureBox8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox8.Image = CType(resources.GetObject("PictureBox8.Image"), System.Drawing.Image)
        Me.PictureBox8.Location = New System.Drawing.Point(671, 14)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(14, 20)
        Me.PictureBox8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox8.TabIndex = 134
        Me.PictureBox8.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox8, "Advice re VAT qualifying.")
        '
        'PictureBox10
        '
        Me.PictureBox10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox10.Image = CType(resources.GetObject("PictureBox10.Image"), System.Drawing.Image)
        Me.PictureBox10.Location = New System.Drawing.Point(237, 48)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Size = New System.Drawing.Size(14, 20)
        Me.PictureBox10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox10.TabIndex = 131
        Me.PictureBox10.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox10, "Advice re Trade and Retails sales.")
        '
        'PictureBox12
        '
        Me.PictureBox12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox12.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox12.Image = CType(resources.GetObject("PictureBox12.Image"), System.Drawing.Image)
        Me.PictureBox12.Location = New System.Drawing.Point(358, 593)
        Me.PictureBox12.Name = "PictureBox12"
        Me.PictureBox12.Size = New System.Drawing.Size(14, 20)
        Me.PictureBox12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox12.TabIndex = 133
        Me.PictureBox12.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox12, "Advice re margin figure")
        '
        'PictureBox13
        '
        Me.PictureBox13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox13.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox13.Image = CType(resources.GetObject("PictureBox13.Image"), System.Drawing.Image)
        Me.PictureBox13.Location = New System.Drawing.Point(316, 88)
        Me.PictureBox13.Name = "PictureBox13"
        Me.PictureBox13.Size = New System.Drawing.Size(14, 20)
        Me.PictureBox13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox13.TabIndex = 130
        Me.PictureBox13.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox13, "Advice re MOT expiry date display.")
        '
        'CheckBoxExported
        '
        Me.CheckBoxExported.AutoSize = True
        Me.CheckBoxExported.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CheckBoxExported.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxExported.ForeColor = System.Drawing.Color.Black
        Me.CheckBoxExported.Location = New System.Drawing.Point(635, 20)
        Me.CheckBoxExported.Name = "CheckBoxExported"
        Me.CheckBoxExported.Size = New System.Drawing.Size(12, 11)
        Me.CheckBoxExported.TabIndex = 27
        Me.CheckBoxExported.TabStop = False
        Me.ToolTip1.SetToolTip(Me.CheckBoxExported, "VAT Zero Rated vehicles for Motability registered sales or exports.")
        Me.CheckBoxExported.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label2.Location = New System.Drawing.Point(781, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(57, 13)
        Me.Label2.TabIndex = 135
        Me.Label2.Text = "VAT Rate:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.Label2, "Whether or not the part exchanged vehicle is VAT qualifying.")
        '
        'combobxWarranty
        '
        Me.combobxWarranty.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.combobxWarranty.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.combobxWarranty.DropDownHeight = 200
        Me.combobxWarranty.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.combobxWarranty.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.combobxWarranty.FormattingEnabled = True
        Me.combobxWarranty.IntegralHeight = False
        Me.combobxWarranty.Location = New System.Drawing.Point(7, 69)
        Me.combobxWarranty.MaxLength = 50
        Me.combobxWarranty.Name = "combobxWarranty"
        Me.combobxWarranty.Size = New System.Drawing.Size(348, 21)
        Me.combobxWarranty.TabIndex = 3
        '
        'GroupBoxFinance
        '
        Me.GroupBoxFinance.Controls.Add(Me.lblFinanceCo)
        Me.GroupBoxFinance.Controls.Add(Me.tbAgreementRef)
        Me.GroupBoxFinance.Controls.Add(Me.lblLoanAmount)
        Me.GroupBoxFinance.Controls.Add(Me.tbLoanAmount)
        Me.GroupBoxFinance.Controls.Add(Me.Label42)
        Me.GroupBoxFinance.Controls.Add(Me.radbtnFinanceYes)
        Me.GroupBoxFinance.Controls.Add(Me.lblAgreementRef)
        Me.GroupBoxFinance.Controls.Add(Me.radbtnFinanceNo)
        Me.GroupBoxFinance.Controls.Add(Me.btnFinanceCo)
        Me.GroupBoxFinance.Controls.Add(Me.lblVATQ)
        Me.GroupBoxFinance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxFinance.ForeColor = System.Drawing.Color.Red
        Me.GroupBoxFinance.Location = New System.Drawing.Point(3, 534)
        Me.GroupBoxFinance.Name = "GroupBoxFinance"
        Me.GroupBoxFinance.Size = New System.Drawing.Size(915, 52)
        Me.GroupBoxFinance.TabIndex = 10
        Me.GroupBoxFinance.TabStop = False
        Me.GroupBoxFinance.Text = "Finance (if applicable)"
        '
        'lblFinanceCo
        '
        Me.lblFinanceCo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFinanceCo.ForeColor = System.Drawing.Color.Blue
        Me.lblFinanceCo.Location = New System.Drawing.Point(224, 13)
        Me.lblFinanceCo.Name = "lblFinanceCo"
        Me.lblFinanceCo.Size = New System.Drawing.Size(402, 33)
        Me.lblFinanceCo.TabIndex = 38
        Me.lblFinanceCo.Text = "lblFinanceCo"
        '
        'lblVATQ
        '
        Me.lblVATQ.AutoSize = True
        Me.lblVATQ.ForeColor = System.Drawing.SystemColors.Control
        Me.lblVATQ.Location = New System.Drawing.Point(425, 34)
        Me.lblVATQ.Name = "lblVATQ"
        Me.lblVATQ.Size = New System.Drawing.Size(42, 13)
        Me.lblVATQ.TabIndex = 27
        Me.lblVATQ.Text = "VatQ?"
        '
        'GroupBoxVehicle
        '
        Me.GroupBoxVehicle.Controls.Add(Me.PictureBox4)
        Me.GroupBoxVehicle.Controls.Add(Me.PictureBox2)
        Me.GroupBoxVehicle.Controls.Add(Me.PictureBox1)
        Me.GroupBoxVehicle.Controls.Add(Me.Label16)
        Me.GroupBoxVehicle.Controls.Add(Me.rtbPrivateComments)
        Me.GroupBoxVehicle.Controls.Add(Me.rtbInvoiceComments)
        Me.GroupBoxVehicle.Controls.Add(Me.CheckBoxExported)
        Me.GroupBoxVehicle.Controls.Add(Me.CheckBoxVATQualifying)
        Me.GroupBoxVehicle.Controls.Add(Me.lblColour)
        Me.GroupBoxVehicle.Controls.Add(Me.lblMileage)
        Me.GroupBoxVehicle.Controls.Add(Me.btnViewPI)
        Me.GroupBoxVehicle.Controls.Add(Me.combobxWarranty)
        Me.GroupBoxVehicle.Controls.Add(Me.lblDateOfReg)
        Me.GroupBoxVehicle.Controls.Add(Me.lblPlate)
        Me.GroupBoxVehicle.Controls.Add(Me.lblChassisNumber)
        Me.GroupBoxVehicle.Controls.Add(Me.lblEngineNumber)
        Me.GroupBoxVehicle.Controls.Add(Me.lblRegistration)
        Me.GroupBoxVehicle.Controls.Add(Me.lblVATQualifying)
        Me.GroupBoxVehicle.Controls.Add(Me.lblMake)
        Me.GroupBoxVehicle.Controls.Add(Me.lblModel)
        Me.GroupBoxVehicle.Controls.Add(Me.lblWarrantyCharge)
        Me.GroupBoxVehicle.Controls.Add(Me.Label21)
        Me.GroupBoxVehicle.Controls.Add(Me.lblMileageOrKm)
        Me.GroupBoxVehicle.Controls.Add(Me.Label18)
        Me.GroupBoxVehicle.Controls.Add(Me.Label17)
        Me.GroupBoxVehicle.Controls.Add(Me.lblVehiclePlate)
        Me.GroupBoxVehicle.Controls.Add(Me.Label15)
        Me.GroupBoxVehicle.Controls.Add(Me.Label14)
        Me.GroupBoxVehicle.Controls.Add(Me.Label13)
        Me.GroupBoxVehicle.Controls.Add(Me.Label12)
        Me.GroupBoxVehicle.Controls.Add(Me.Label11)
        Me.GroupBoxVehicle.Controls.Add(Me.Label10)
        Me.GroupBoxVehicle.Controls.Add(Me.Label20)
        Me.GroupBoxVehicle.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBoxVehicle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxVehicle.ForeColor = System.Drawing.Color.Red
        Me.GroupBoxVehicle.Location = New System.Drawing.Point(3, 69)
        Me.GroupBoxVehicle.Name = "GroupBoxVehicle"
        Me.GroupBoxVehicle.Size = New System.Drawing.Size(915, 150)
        Me.GroupBoxVehicle.TabIndex = 7
        Me.GroupBoxVehicle.TabStop = False
        Me.GroupBoxVehicle.Text = "Details of Vehicle Sold"
        '
        'gboxPX
        '
        Me.gboxPX.Controls.Add(Me.ComboBoxPXColour)
        Me.gboxPX.Controls.Add(Me.Label2)
        Me.gboxPX.Controls.Add(Me.PictureBox13)
        Me.gboxPX.Controls.Add(Me.btnViewPX)
        Me.gboxPX.Controls.Add(Me.DateTimePickerMOT)
        Me.gboxPX.Controls.Add(Me.lblMOTExpiryDate)
        Me.gboxPX.Controls.Add(Me.chboxMOT)
        Me.gboxPX.Controls.Add(Me.lblVATRate)
        Me.gboxPX.Controls.Add(Me.RichTextBoxPXPrivateComments)
        Me.gboxPX.Controls.Add(Me.RichTextBoxPXFetched)
        Me.gboxPX.Controls.Add(Me.btnPXFinanceOutstanding)
        Me.gboxPX.Controls.Add(Me.cbVINlookedup)
        Me.gboxPX.Controls.Add(Me.cbSeatsLookedUp)
        Me.gboxPX.Controls.Add(Me.cbFuelLookedUp)
        Me.gboxPX.Controls.Add(Me.cbFirstRegLookedUp)
        Me.gboxPX.Controls.Add(Me.cbCCLookedUp)
        Me.gboxPX.Controls.Add(Me.cbEngineNotLookedUp)
        Me.gboxPX.Controls.Add(Me.cbDoorsLookedUp)
        Me.gboxPX.Controls.Add(Me.cbForwardGearsCountLookedUp)
        Me.gboxPX.Controls.Add(Me.cbColourLookedUp)
        Me.gboxPX.Controls.Add(Me.cbModelLookedUp)
        Me.gboxPX.Controls.Add(Me.cbMakeLookedUp)
        Me.gboxPX.Controls.Add(Me.Label43)
        Me.gboxPX.Controls.Add(Me.btnGetDataCheck)
        Me.gboxPX.Controls.Add(Me.tbPXEngcc)
        Me.gboxPX.Controls.Add(Me.Label24)
        Me.gboxPX.Controls.Add(Me.Label23)
        Me.gboxPX.Controls.Add(Me.tbPXDrs)
        Me.gboxPX.Controls.Add(Me.lblDealer_Fax)
        Me.gboxPX.Controls.Add(Me.PictureBox8)
        Me.gboxPX.Controls.Add(Me.tbPXSeats)
        Me.gboxPX.Controls.Add(Me.Label22)
        Me.gboxPX.Controls.Add(Me.tbPXFuel)
        Me.gboxPX.Controls.Add(Me.Label8)
        Me.gboxPX.Controls.Add(Me.tbPXGears)
        Me.gboxPX.Controls.Add(Me.Label9)
        Me.gboxPX.Controls.Add(Me.tbPXModel)
        Me.gboxPX.Controls.Add(Me.Label7)
        Me.gboxPX.Controls.Add(Me.Label4)
        Me.gboxPX.Controls.Add(Me.tbPXMake)
        Me.gboxPX.Controls.Add(Me.tbPXEngine)
        Me.gboxPX.Controls.Add(Me.radbtnPXNoQualifying)
        Me.gboxPX.Controls.Add(Me.radbtnPXYesQalifying)
        Me.gboxPX.Controls.Add(Me.Label33)
        Me.gboxPX.Controls.Add(Me.tbPXVIN)
        Me.gboxPX.Controls.Add(Me.tbPXPlate)
        Me.gboxPX.Controls.Add(Me.tbPXMileage)
        Me.gboxPX.Controls.Add(Me.tbPXReg)
        Me.gboxPX.Controls.Add(Me.Label31)
        Me.gboxPX.Controls.Add(Me.Label30)
        Me.gboxPX.Controls.Add(Me.Label29)
        Me.gboxPX.Controls.Add(Me.Label28)
        Me.gboxPX.Controls.Add(Me.Label26)
        Me.gboxPX.Controls.Add(Me.Label25)
        Me.gboxPX.Controls.Add(Me.lblPXMilesOrKm)
        Me.gboxPX.Controls.Add(Me.dttmpkrPXDOR)
        Me.gboxPX.Controls.Add(Me.tbPXDOR)
        Me.gboxPX.Controls.Add(Me.Label32)
        Me.gboxPX.Controls.Add(Me.tbPXColour)
        Me.gboxPX.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.gboxPX.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gboxPX.ForeColor = System.Drawing.Color.Red
        Me.gboxPX.Location = New System.Drawing.Point(3, 226)
        Me.gboxPX.Name = "gboxPX"
        Me.gboxPX.Size = New System.Drawing.Size(915, 168)
        Me.gboxPX.TabIndex = 8
        Me.gboxPX.TabStop = False
        Me.gboxPX.Text = "Part Exchange Vehicle Details"
        '
        'ComboBoxPXColour
        '
        Me.ComboBoxPXColour.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ComboBoxPXColour.DropDownHeight = 212
        Me.ComboBoxPXColour.DropDownWidth = 120
        Me.ComboBoxPXColour.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ComboBoxPXColour.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxPXColour.FormattingEnabled = True
        Me.ComboBoxPXColour.IntegralHeight = False
        Me.ComboBoxPXColour.Items.AddRange(New Object() {"Black", "Metallic Black", "Blue", "Metallic Blue", "Brown", "Metallic Brown", "Gold", "Metallic Gold", "Green", "Metallic Green", "Grey", "Metallic Grey", "Maroon", "Metallic Maroon", "Navy ", "Metallic Navy", "Orange", "Metallic Orange", "Pink", "Metallic Pink", "Red", "Metallic Red", "Silver", "Metallic Silver", "White", "Metallic White", "Yellow", "Metallic Yellow"})
        Me.ComboBoxPXColour.Location = New System.Drawing.Point(44, 62)
        Me.ComboBoxPXColour.Name = "ComboBoxPXColour"
        Me.ComboBoxPXColour.Size = New System.Drawing.Size(129, 21)
        Me.ComboBoxPXColour.TabIndex = 12
        '
        'lblVATRate
        '
        Me.lblVATRate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVATRate.ForeColor = System.Drawing.Color.Blue
        Me.lblVATRate.Location = New System.Drawing.Point(838, 18)
        Me.lblVATRate.Margin = New System.Windows.Forms.Padding(0)
        Me.lblVATRate.Name = "lblVATRate"
        Me.lblVATRate.Size = New System.Drawing.Size(61, 13)
        Me.lblVATRate.TabIndex = 130
        Me.lblVATRate.Text = "%"
        '
        'cbVINlookedup
        '
        Me.cbVINlookedup.AutoSize = True
        Me.cbVINlookedup.Location = New System.Drawing.Point(477, 141)
        Me.cbVINlookedup.Name = "cbVINlookedup"
        Me.cbVINlookedup.Size = New System.Drawing.Size(113, 17)
        Me.cbVINlookedup.TabIndex = 127
        Me.cbVINlookedup.Text = "cbVINlookedup"
        Me.cbVINlookedup.UseVisualStyleBackColor = True
        '
        'cbSeatsLookedUp
        '
        Me.cbSeatsLookedUp.AutoSize = True
        Me.cbSeatsLookedUp.Location = New System.Drawing.Point(487, 139)
        Me.cbSeatsLookedUp.Name = "cbSeatsLookedUp"
        Me.cbSeatsLookedUp.Size = New System.Drawing.Size(130, 17)
        Me.cbSeatsLookedUp.TabIndex = 126
        Me.cbSeatsLookedUp.Text = "cbSeatsLookedUp"
        Me.cbSeatsLookedUp.UseVisualStyleBackColor = True
        '
        'cbFuelLookedUp
        '
        Me.cbFuelLookedUp.AutoSize = True
        Me.cbFuelLookedUp.Location = New System.Drawing.Point(472, 139)
        Me.cbFuelLookedUp.Name = "cbFuelLookedUp"
        Me.cbFuelLookedUp.Size = New System.Drawing.Size(122, 17)
        Me.cbFuelLookedUp.TabIndex = 125
        Me.cbFuelLookedUp.Text = "cbFuelLookedUp"
        Me.cbFuelLookedUp.UseVisualStyleBackColor = True
        '
        'cbFirstRegLookedUp
        '
        Me.cbFirstRegLookedUp.AutoSize = True
        Me.cbFirstRegLookedUp.Location = New System.Drawing.Point(552, 141)
        Me.cbFirstRegLookedUp.Name = "cbFirstRegLookedUp"
        Me.cbFirstRegLookedUp.Size = New System.Drawing.Size(145, 17)
        Me.cbFirstRegLookedUp.TabIndex = 124
        Me.cbFirstRegLookedUp.Text = "cbFirstRegLookedUp"
        Me.cbFirstRegLookedUp.UseVisualStyleBackColor = True
        '
        'cbCCLookedUp
        '
        Me.cbCCLookedUp.AutoSize = True
        Me.cbCCLookedUp.Location = New System.Drawing.Point(530, 145)
        Me.cbCCLookedUp.Name = "cbCCLookedUp"
        Me.cbCCLookedUp.Size = New System.Drawing.Size(114, 17)
        Me.cbCCLookedUp.TabIndex = 122
        Me.cbCCLookedUp.Text = "cbCCLookedUp"
        Me.cbCCLookedUp.UseVisualStyleBackColor = True
        '
        'cbEngineNotLookedUp
        '
        Me.cbEngineNotLookedUp.AutoSize = True
        Me.cbEngineNotLookedUp.Location = New System.Drawing.Point(487, 140)
        Me.cbEngineNotLookedUp.Name = "cbEngineNotLookedUp"
        Me.cbEngineNotLookedUp.Size = New System.Drawing.Size(157, 17)
        Me.cbEngineNotLookedUp.TabIndex = 123
        Me.cbEngineNotLookedUp.Text = "cbEngineNotLookedUp"
        Me.cbEngineNotLookedUp.UseVisualStyleBackColor = True
        '
        'cbDoorsLookedUp
        '
        Me.cbDoorsLookedUp.AutoSize = True
        Me.cbDoorsLookedUp.Enabled = False
        Me.cbDoorsLookedUp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbDoorsLookedUp.Location = New System.Drawing.Point(201, 128)
        Me.cbDoorsLookedUp.Name = "cbDoorsLookedUp"
        Me.cbDoorsLookedUp.Size = New System.Drawing.Size(116, 17)
        Me.cbDoorsLookedUp.TabIndex = 111
        Me.cbDoorsLookedUp.Text = "cbDoorsLookedUp"
        Me.cbDoorsLookedUp.UseVisualStyleBackColor = True
        '
        'cbForwardGearsCountLookedUp
        '
        Me.cbForwardGearsCountLookedUp.AutoSize = True
        Me.cbForwardGearsCountLookedUp.Enabled = False
        Me.cbForwardGearsCountLookedUp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbForwardGearsCountLookedUp.Location = New System.Drawing.Point(13, 129)
        Me.cbForwardGearsCountLookedUp.Name = "cbForwardGearsCountLookedUp"
        Me.cbForwardGearsCountLookedUp.Size = New System.Drawing.Size(182, 17)
        Me.cbForwardGearsCountLookedUp.TabIndex = 110
        Me.cbForwardGearsCountLookedUp.Text = "cbForwardGearsCountLookedUp"
        Me.cbForwardGearsCountLookedUp.UseVisualStyleBackColor = True
        '
        'cbColourLookedUp
        '
        Me.cbColourLookedUp.AutoSize = True
        Me.cbColourLookedUp.Enabled = False
        Me.cbColourLookedUp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbColourLookedUp.Location = New System.Drawing.Point(156, 141)
        Me.cbColourLookedUp.Name = "cbColourLookedUp"
        Me.cbColourLookedUp.Size = New System.Drawing.Size(118, 17)
        Me.cbColourLookedUp.TabIndex = 109
        Me.cbColourLookedUp.Text = "cbColourLookedUp"
        Me.cbColourLookedUp.UseVisualStyleBackColor = True
        '
        'cbModelLookedUp
        '
        Me.cbModelLookedUp.AutoSize = True
        Me.cbModelLookedUp.Enabled = False
        Me.cbModelLookedUp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbModelLookedUp.Location = New System.Drawing.Point(143, 141)
        Me.cbModelLookedUp.Name = "cbModelLookedUp"
        Me.cbModelLookedUp.Size = New System.Drawing.Size(117, 17)
        Me.cbModelLookedUp.TabIndex = 108
        Me.cbModelLookedUp.Text = "cbModelLookedUp"
        Me.cbModelLookedUp.UseVisualStyleBackColor = True
        '
        'cbMakeLookedUp
        '
        Me.cbMakeLookedUp.AutoSize = True
        Me.cbMakeLookedUp.Enabled = False
        Me.cbMakeLookedUp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbMakeLookedUp.Location = New System.Drawing.Point(22, 141)
        Me.cbMakeLookedUp.Name = "cbMakeLookedUp"
        Me.cbMakeLookedUp.Size = New System.Drawing.Size(115, 17)
        Me.cbMakeLookedUp.TabIndex = 107
        Me.cbMakeLookedUp.Text = "cbMakeLookedUp"
        Me.cbMakeLookedUp.UseVisualStyleBackColor = True
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label24.Location = New System.Drawing.Point(117, 41)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(22, 13)
        Me.Label24.TabIndex = 96
        Me.Label24.Text = "cc:"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label23.Location = New System.Drawing.Point(414, 42)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(41, 13)
        Me.Label23.TabIndex = 94
        Me.Label23.Text = "Doors :"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDealer_Fax
        '
        Me.lblDealer_Fax.AutoSize = True
        Me.lblDealer_Fax.ForeColor = System.Drawing.SystemColors.Control
        Me.lblDealer_Fax.Location = New System.Drawing.Point(568, 142)
        Me.lblDealer_Fax.Name = "lblDealer_Fax"
        Me.lblDealer_Fax.Size = New System.Drawing.Size(52, 13)
        Me.lblDealer_Fax.TabIndex = 56
        Me.lblDealer_Fax.Text = "Label49"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label22.Location = New System.Drawing.Point(415, 65)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(40, 13)
        Me.Label22.TabIndex = 92
        Me.Label22.Text = "Seats :"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label8.Location = New System.Drawing.Point(313, 18)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(30, 13)
        Me.Label8.TabIndex = 90
        Me.Label8.Text = "Fuel:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label9.Location = New System.Drawing.Point(725, 42)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(38, 13)
        Me.Label9.TabIndex = 87
        Me.Label9.Text = "Gears:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label7.Location = New System.Drawing.Point(177, 67)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(39, 13)
        Me.Label7.TabIndex = 38
        Me.Label7.Text = "Model:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label4.Location = New System.Drawing.Point(179, 41)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(37, 13)
        Me.Label4.TabIndex = 37
        Me.Label4.Text = "Make:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbPXColour
        '
        Me.tbPXColour.BackColor = System.Drawing.Color.LemonChiffon
        Me.tbPXColour.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbPXColour.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbPXColour.Location = New System.Drawing.Point(44, 62)
        Me.tbPXColour.Name = "tbPXColour"
        Me.tbPXColour.Size = New System.Drawing.Size(66, 20)
        Me.tbPXColour.TabIndex = 119
        Me.tbPXColour.Visible = False
        '
        'gboxPurchaser
        '
        Me.gboxPurchaser.BackColor = System.Drawing.SystemColors.Control
        Me.gboxPurchaser.Controls.Add(Me.Label36)
        Me.gboxPurchaser.Controls.Add(Me.lblPurchaserAddress)
        Me.gboxPurchaser.Controls.Add(Me.lblPurchaserFax)
        Me.gboxPurchaser.Controls.Add(Me.lblPurchaserWebSite)
        Me.gboxPurchaser.Controls.Add(Me.lblPurchaser_ID)
        Me.gboxPurchaser.Controls.Add(Me.btnPurchaser)
        Me.gboxPurchaser.Controls.Add(Me.lblPurchaserEmail)
        Me.gboxPurchaser.Controls.Add(Me.lblPurchaserMobile)
        Me.gboxPurchaser.Controls.Add(Me.lblPurchaserTel)
        Me.gboxPurchaser.Controls.Add(Me.lblPurchaserCompany)
        Me.gboxPurchaser.Controls.Add(Me.lblPurchaserName)
        Me.gboxPurchaser.Controls.Add(Me.Label41)
        Me.gboxPurchaser.Controls.Add(Me.Label40)
        Me.gboxPurchaser.Controls.Add(Me.Label39)
        Me.gboxPurchaser.Controls.Add(Me.Label37)
        Me.gboxPurchaser.Controls.Add(Me.Label35)
        Me.gboxPurchaser.Controls.Add(Me.Label34)
        Me.gboxPurchaser.Controls.Add(Me.Label38)
        Me.gboxPurchaser.Controls.Add(Me.lblDealer_PostCode)
        Me.gboxPurchaser.Controls.Add(Me.lblSaleType)
        Me.gboxPurchaser.Cursor = System.Windows.Forms.Cursors.Default
        Me.gboxPurchaser.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gboxPurchaser.ForeColor = System.Drawing.Color.Red
        Me.gboxPurchaser.Location = New System.Drawing.Point(3, 402)
        Me.gboxPurchaser.Name = "gboxPurchaser"
        Me.gboxPurchaser.Size = New System.Drawing.Size(915, 124)
        Me.gboxPurchaser.TabIndex = 9
        Me.gboxPurchaser.TabStop = False
        Me.gboxPurchaser.Text = "Purchaser"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.ForeColor = System.Drawing.Color.Black
        Me.Label41.Location = New System.Drawing.Point(529, 78)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(54, 13)
        Me.Label41.TabIndex = 8
        Me.Label41.Text = "Web Site:"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDealer_PostCode
        '
        Me.lblDealer_PostCode.AutoSize = True
        Me.lblDealer_PostCode.ForeColor = System.Drawing.SystemColors.Control
        Me.lblDealer_PostCode.Location = New System.Drawing.Point(384, 16)
        Me.lblDealer_PostCode.Name = "lblDealer_PostCode"
        Me.lblDealer_PostCode.Size = New System.Drawing.Size(52, 13)
        Me.lblDealer_PostCode.TabIndex = 48
        Me.lblDealer_PostCode.Text = "Label22"
        '
        'lblSaleType
        '
        Me.lblSaleType.AutoSize = True
        Me.lblSaleType.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.lblSaleType.Location = New System.Drawing.Point(371, 35)
        Me.lblSaleType.Name = "lblSaleType"
        Me.lblSaleType.Size = New System.Drawing.Size(45, 13)
        Me.lblSaleType.TabIndex = 13
        Me.lblSaleType.Text = "Label4"
        '
        'lblWarrantyCompany
        '
        Me.lblWarrantyCompany.AutoSize = True
        Me.lblWarrantyCompany.ForeColor = System.Drawing.SystemColors.Control
        Me.lblWarrantyCompany.Location = New System.Drawing.Point(192, 391)
        Me.lblWarrantyCompany.Name = "lblWarrantyCompany"
        Me.lblWarrantyCompany.Size = New System.Drawing.Size(0, 13)
        Me.lblWarrantyCompany.TabIndex = 29
        '
        'lblPurchaserAddress2
        '
        Me.lblPurchaserAddress2.AutoSize = True
        Me.lblPurchaserAddress2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPurchaserAddress2.ForeColor = System.Drawing.SystemColors.Control
        Me.lblPurchaserAddress2.Location = New System.Drawing.Point(11, 400)
        Me.lblPurchaserAddress2.Name = "lblPurchaserAddress2"
        Me.lblPurchaserAddress2.Size = New System.Drawing.Size(0, 13)
        Me.lblPurchaserAddress2.TabIndex = 17
        '
        'lblPurchaserAddress4
        '
        Me.lblPurchaserAddress4.AutoSize = True
        Me.lblPurchaserAddress4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPurchaserAddress4.ForeColor = System.Drawing.SystemColors.Control
        Me.lblPurchaserAddress4.Location = New System.Drawing.Point(79, 405)
        Me.lblPurchaserAddress4.Name = "lblPurchaserAddress4"
        Me.lblPurchaserAddress4.Size = New System.Drawing.Size(0, 13)
        Me.lblPurchaserAddress4.TabIndex = 18
        '
        'lblPurchaserAddress5
        '
        Me.lblPurchaserAddress5.AutoSize = True
        Me.lblPurchaserAddress5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPurchaserAddress5.ForeColor = System.Drawing.SystemColors.Control
        Me.lblPurchaserAddress5.Location = New System.Drawing.Point(24, 416)
        Me.lblPurchaserAddress5.Name = "lblPurchaserAddress5"
        Me.lblPurchaserAddress5.Size = New System.Drawing.Size(0, 13)
        Me.lblPurchaserAddress5.TabIndex = 19
        '
        'lblPurchaserPostCode
        '
        Me.lblPurchaserPostCode.AutoSize = True
        Me.lblPurchaserPostCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPurchaserPostCode.ForeColor = System.Drawing.SystemColors.Control
        Me.lblPurchaserPostCode.Location = New System.Drawing.Point(115, 418)
        Me.lblPurchaserPostCode.Name = "lblPurchaserPostCode"
        Me.lblPurchaserPostCode.Size = New System.Drawing.Size(0, 13)
        Me.lblPurchaserPostCode.TabIndex = 20
        '
        'lblPurchaserAddress3
        '
        Me.lblPurchaserAddress3.AutoSize = True
        Me.lblPurchaserAddress3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPurchaserAddress3.ForeColor = System.Drawing.SystemColors.Control
        Me.lblPurchaserAddress3.Location = New System.Drawing.Point(119, 399)
        Me.lblPurchaserAddress3.Name = "lblPurchaserAddress3"
        Me.lblPurchaserAddress3.Size = New System.Drawing.Size(0, 13)
        Me.lblPurchaserAddress3.TabIndex = 21
        '
        'lblPurchaserAddress1
        '
        Me.lblPurchaserAddress1.AutoSize = True
        Me.lblPurchaserAddress1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPurchaserAddress1.ForeColor = System.Drawing.SystemColors.Control
        Me.lblPurchaserAddress1.Location = New System.Drawing.Point(91, 386)
        Me.lblPurchaserAddress1.Name = "lblPurchaserAddress1"
        Me.lblPurchaserAddress1.Size = New System.Drawing.Size(0, 13)
        Me.lblPurchaserAddress1.TabIndex = 22
        '
        'lblFinanceID
        '
        Me.lblFinanceID.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.lblFinanceID.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.lblFinanceID.Location = New System.Drawing.Point(546, 596)
        Me.lblFinanceID.Name = "lblFinanceID"
        Me.lblFinanceID.Size = New System.Drawing.Size(60, 13)
        Me.lblFinanceID.TabIndex = 33
        Me.lblFinanceID.Text = "lblOnFinance"
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'lblDealer_Address1
        '
        Me.lblDealer_Address1.AutoSize = True
        Me.lblDealer_Address1.ForeColor = System.Drawing.SystemColors.Control
        Me.lblDealer_Address1.Location = New System.Drawing.Point(454, 384)
        Me.lblDealer_Address1.Name = "lblDealer_Address1"
        Me.lblDealer_Address1.Size = New System.Drawing.Size(39, 13)
        Me.lblDealer_Address1.TabIndex = 46
        Me.lblDealer_Address1.Text = "Label7"
        '
        'lblDealer_CompanyName
        '
        Me.lblDealer_CompanyName.AutoSize = True
        Me.lblDealer_CompanyName.ForeColor = System.Drawing.SystemColors.Control
        Me.lblDealer_CompanyName.Location = New System.Drawing.Point(455, 420)
        Me.lblDealer_CompanyName.Name = "lblDealer_CompanyName"
        Me.lblDealer_CompanyName.Size = New System.Drawing.Size(39, 13)
        Me.lblDealer_CompanyName.TabIndex = 47
        Me.lblDealer_CompanyName.Text = "Label8"
        '
        'lblDealer_Address2
        '
        Me.lblDealer_Address2.AutoSize = True
        Me.lblDealer_Address2.ForeColor = System.Drawing.SystemColors.Control
        Me.lblDealer_Address2.Location = New System.Drawing.Point(469, 378)
        Me.lblDealer_Address2.Name = "lblDealer_Address2"
        Me.lblDealer_Address2.Size = New System.Drawing.Size(45, 13)
        Me.lblDealer_Address2.TabIndex = 49
        Me.lblDealer_Address2.Text = "Label23"
        '
        'lblDealer_CompanyNumber
        '
        Me.lblDealer_CompanyNumber.AutoSize = True
        Me.lblDealer_CompanyNumber.ForeColor = System.Drawing.SystemColors.Control
        Me.lblDealer_CompanyNumber.Location = New System.Drawing.Point(462, 386)
        Me.lblDealer_CompanyNumber.Name = "lblDealer_CompanyNumber"
        Me.lblDealer_CompanyNumber.Size = New System.Drawing.Size(45, 13)
        Me.lblDealer_CompanyNumber.TabIndex = 50
        Me.lblDealer_CompanyNumber.Text = "Label24"
        '
        'lblDealer_URL
        '
        Me.lblDealer_URL.AutoSize = True
        Me.lblDealer_URL.ForeColor = System.Drawing.SystemColors.Control
        Me.lblDealer_URL.Location = New System.Drawing.Point(464, 399)
        Me.lblDealer_URL.Name = "lblDealer_URL"
        Me.lblDealer_URL.Size = New System.Drawing.Size(45, 13)
        Me.lblDealer_URL.TabIndex = 51
        Me.lblDealer_URL.Text = "Label43"
        '
        'lblDealer_Address3
        '
        Me.lblDealer_Address3.AutoSize = True
        Me.lblDealer_Address3.ForeColor = System.Drawing.SystemColors.Control
        Me.lblDealer_Address3.Location = New System.Drawing.Point(506, 376)
        Me.lblDealer_Address3.Name = "lblDealer_Address3"
        Me.lblDealer_Address3.Size = New System.Drawing.Size(45, 13)
        Me.lblDealer_Address3.TabIndex = 52
        Me.lblDealer_Address3.Text = "Label44"
        '
        'lblDealer_Email
        '
        Me.lblDealer_Email.AutoSize = True
        Me.lblDealer_Email.ForeColor = System.Drawing.SystemColors.Control
        Me.lblDealer_Email.Location = New System.Drawing.Point(518, 375)
        Me.lblDealer_Email.Name = "lblDealer_Email"
        Me.lblDealer_Email.Size = New System.Drawing.Size(45, 13)
        Me.lblDealer_Email.TabIndex = 53
        Me.lblDealer_Email.Text = "Label46"
        '
        'lblDealer_VATNumber
        '
        Me.lblDealer_VATNumber.AutoSize = True
        Me.lblDealer_VATNumber.ForeColor = System.Drawing.SystemColors.Control
        Me.lblDealer_VATNumber.Location = New System.Drawing.Point(518, 398)
        Me.lblDealer_VATNumber.Name = "lblDealer_VATNumber"
        Me.lblDealer_VATNumber.Size = New System.Drawing.Size(45, 13)
        Me.lblDealer_VATNumber.TabIndex = 54
        Me.lblDealer_VATNumber.Text = "Label47"
        '
        'lblDealer_Address4
        '
        Me.lblDealer_Address4.AutoSize = True
        Me.lblDealer_Address4.ForeColor = System.Drawing.SystemColors.Control
        Me.lblDealer_Address4.Location = New System.Drawing.Point(567, 377)
        Me.lblDealer_Address4.Name = "lblDealer_Address4"
        Me.lblDealer_Address4.Size = New System.Drawing.Size(45, 13)
        Me.lblDealer_Address4.TabIndex = 55
        Me.lblDealer_Address4.Text = "Label48"
        '
        'lblDealer_Address5
        '
        Me.lblDealer_Address5.AutoSize = True
        Me.lblDealer_Address5.ForeColor = System.Drawing.SystemColors.Control
        Me.lblDealer_Address5.Location = New System.Drawing.Point(616, 377)
        Me.lblDealer_Address5.Name = "lblDealer_Address5"
        Me.lblDealer_Address5.Size = New System.Drawing.Size(45, 13)
        Me.lblDealer_Address5.TabIndex = 58
        Me.lblDealer_Address5.Text = "Label51"
        '
        'lblDealer_Mobile
        '
        Me.lblDealer_Mobile.AutoSize = True
        Me.lblDealer_Mobile.ForeColor = System.Drawing.SystemColors.Control
        Me.lblDealer_Mobile.Location = New System.Drawing.Point(621, 377)
        Me.lblDealer_Mobile.Name = "lblDealer_Mobile"
        Me.lblDealer_Mobile.Size = New System.Drawing.Size(45, 13)
        Me.lblDealer_Mobile.TabIndex = 59
        Me.lblDealer_Mobile.Text = "Label52"
        '
        'lblDealer_Telephone
        '
        Me.lblDealer_Telephone.AutoSize = True
        Me.lblDealer_Telephone.ForeColor = System.Drawing.SystemColors.Control
        Me.lblDealer_Telephone.Location = New System.Drawing.Point(623, 405)
        Me.lblDealer_Telephone.Name = "lblDealer_Telephone"
        Me.lblDealer_Telephone.Size = New System.Drawing.Size(45, 13)
        Me.lblDealer_Telephone.TabIndex = 60
        Me.lblDealer_Telephone.Text = "Label52"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.SystemColors.Control
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 615)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(921, 22)
        Me.StatusStrip1.TabIndex = 62
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(10, 17)
        Me.ToolStripStatusLabel1.Text = " "
        '
        'lblPREVIOUS_KEEPERS
        '
        Me.lblPREVIOUS_KEEPERS.AutoSize = True
        Me.lblPREVIOUS_KEEPERS.ForeColor = System.Drawing.SystemColors.Control
        Me.lblPREVIOUS_KEEPERS.Location = New System.Drawing.Point(163, 670)
        Me.lblPREVIOUS_KEEPERS.Name = "lblPREVIOUS_KEEPERS"
        Me.lblPREVIOUS_KEEPERS.Size = New System.Drawing.Size(0, 13)
        Me.lblPREVIOUS_KEEPERS.TabIndex = 110
        '
        'lblDriversPosition
        '
        Me.lblDriversPosition.ForeColor = System.Drawing.SystemColors.Control
        Me.lblDriversPosition.Location = New System.Drawing.Point(571, 656)
        Me.lblDriversPosition.Name = "lblDriversPosition"
        Me.lblDriversPosition.Size = New System.Drawing.Size(53, 17)
        Me.lblDriversPosition.TabIndex = 111
        Me.lblDriversPosition.Text = "Label2"
        '
        'LinkLabelTax
        '
        Me.LinkLabelTax.AutoSize = True
        Me.LinkLabelTax.Location = New System.Drawing.Point(704, 34)
        Me.LinkLabelTax.Name = "LinkLabelTax"
        Me.LinkLabelTax.Size = New System.Drawing.Size(214, 13)
        Me.LinkLabelTax.TabIndex = 118
        Me.LinkLabelTax.TabStop = True
        Me.LinkLabelTax.Text = "Click here to view current Road Tax values."
        '
        'lblPXVehicle_StockNumber
        '
        Me.lblPXVehicle_StockNumber.AutoSize = True
        Me.lblPXVehicle_StockNumber.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.lblPXVehicle_StockNumber.ForeColor = System.Drawing.SystemColors.Control
        Me.lblPXVehicle_StockNumber.Location = New System.Drawing.Point(593, 13)
        Me.lblPXVehicle_StockNumber.Name = "lblPXVehicle_StockNumber"
        Me.lblPXVehicle_StockNumber.Size = New System.Drawing.Size(45, 13)
        Me.lblPXVehicle_StockNumber.TabIndex = 122
        Me.lblPXVehicle_StockNumber.Text = "Label19"
        '
        'fmSI
        '
        Me.AcceptButton = Me.btnSave
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(921, 637)
        Me.ControlBox = False
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.PictureBox12)
        Me.Controls.Add(Me.gboxPX)
        Me.Controls.Add(Me.PictureBox10)
        Me.Controls.Add(Me.PictureBox6)
        Me.Controls.Add(Me.PictureBoxDeleteInvoice)
        Me.Controls.Add(Me.PictureBox5)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.lblPXVehicle_StockNumber)
        Me.Controls.Add(Me.GroupBoxVehicle)
        Me.Controls.Add(Me.lblRoadTaxGray)
        Me.Controls.Add(Me.gboxPurchaser)
        Me.Controls.Add(Me.btnDeleteInvoice)
        Me.Controls.Add(Me.btnPDI)
        Me.Controls.Add(Me.btnEmail)
        Me.Controls.Add(Me.LinkLabelTax)
        Me.Controls.Add(Me.CheckBoxRoadTax)
        Me.Controls.Add(Me.tbRoadTax)
        Me.Controls.Add(Me.GroupBoxFinance)
        Me.Controls.Add(Me.btnSalesAnalysis)
        Me.Controls.Add(Me.lblDriversPosition)
        Me.Controls.Add(Me.lblPREVIOUS_KEEPERS)
        Me.Controls.Add(Me.lblDealer_Telephone)
        Me.Controls.Add(Me.lblDealer_Mobile)
        Me.Controls.Add(Me.lblDealer_Address5)
        Me.Controls.Add(Me.lblDealer_Address4)
        Me.Controls.Add(Me.lblDealer_VATNumber)
        Me.Controls.Add(Me.lblDealer_Email)
        Me.Controls.Add(Me.lblDealer_Address3)
        Me.Controls.Add(Me.lblDealer_URL)
        Me.Controls.Add(Me.lblDealer_CompanyNumber)
        Me.Controls.Add(Me.lblDealer_Address2)
        Me.Controls.Add(Me.lblDealer_CompanyName)
        Me.Controls.Add(Me.lblDealer_Address1)
        Me.Controls.Add(Me.radbtnTrade)
        Me.Controls.Add(Me.radbtnRetail)
        Me.Controls.Add(Me.btnLast)
        Me.Controls.Add(Me.btnFirst)
        Me.Controls.Add(Me.btnPrevious)
        Me.Controls.Add(Me.btnNext)
        Me.Controls.Add(Me.btnViewSalesInvoice)
        Me.Controls.Add(Me.btnEnterPayments)
        Me.Controls.Add(Me.lblPurchaserAddress1)
        Me.Controls.Add(Me.lblPurchaserAddress3)
        Me.Controls.Add(Me.lblPurchaserPostCode)
        Me.Controls.Add(Me.lblPurchaserAddress5)
        Me.Controls.Add(Me.lblWarrantyCompany)
        Me.Controls.Add(Me.lblPurchaserAddress4)
        Me.Controls.Add(Me.lblPurchaserAddress2)
        Me.Controls.Add(Me.lblSalesman)
        Me.Controls.Add(Me.tbSalesPerson)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.tbSIPXAllowance)
        Me.Controls.Add(Me.tbDepositPaid)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lblSellingPrice)
        Me.Controls.Add(Me.lblSellingPriceHeader)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.dttmpkrDateOfSale)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.lblStockNumber)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblSalesMargin)
        Me.Controls.Add(Me.lblFinanceID)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(300, 300)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(937, 653)
        Me.Name = "fmSI"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxDeleteInvoice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox13, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxFinance.ResumeLayout(False)
        Me.GroupBoxFinance.PerformLayout()
        Me.GroupBoxVehicle.ResumeLayout(False)
        Me.GroupBoxVehicle.PerformLayout()
        Me.gboxPX.ResumeLayout(False)
        Me.gboxPX.PerformLayout()
        Me.gboxPurchaser.ResumeLayout(False)
        Me.gboxPurchaser.PerformLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
