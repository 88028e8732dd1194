Partial Class fmPI
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fmPI))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.PictureBoxSIV = New System.Windows.Forms.PictureBox()
        Me.btnTradeMargin = New System.Windows.Forms.Button()
        Me.btnRetailMargin = New System.Windows.Forms.Button()
        Me.tbTradePrice = New System.Windows.Forms.TextBox()
        Me.lblSIV = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.dtpkrDateOfPurchase = New System.Windows.Forms.DateTimePicker()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.tbStaffName = New System.Windows.Forms.TextBox()
        Me.lblRRP = New System.Windows.Forms.Label()
        Me.tbRRP = New System.Windows.Forms.TextBox()
        Me.lblTradePrice = New System.Windows.Forms.Label()
        Me.tbSIV = New System.Windows.Forms.TextBox()
        Me.lblPXStockNo = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblDateOfPurchase = New System.Windows.Forms.Label()
        Me.lblRRPMargin = New System.Windows.Forms.Label()
        Me.lblTradeMargin = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.btnNext = New System.Windows.Forms.Button()
        Me.btnPrevious = New System.Windows.Forms.Button()
        Me.btnFirst = New System.Windows.Forms.Button()
        Me.btnLast = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.lblSupplierCompany = New System.Windows.Forms.Label()
        Me.lblSupplierVATreg = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.lblSupplierID = New System.Windows.Forms.Label()
        Me.lblSupplierURL = New System.Windows.Forms.Label()
        Me.lblSupplierEmailAddress = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.lblSupplierMobile = New System.Windows.Forms.Label()
        Me.lblSupplierFax = New System.Windows.Forms.Label()
        Me.lblSupplierTel = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.lblSupplierAddress = New System.Windows.Forms.Label()
        Me.lblSupplierContact = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.btnSelectSupplier = New System.Windows.Forms.Button()
        Me.lblDriversPosition = New System.Windows.Forms.Label()
        Me.lblSupplierPostCode = New System.Windows.Forms.Label()
        Me.lblSupplierAddress5 = New System.Windows.Forms.Label()
        Me.lblSupplierAddress3 = New System.Windows.Forms.Label()
        Me.lblSupplierAddress2 = New System.Windows.Forms.Label()
        Me.btnViewPurchaseInvoice = New System.Windows.Forms.Button()
        Me.btnRaiseSI = New System.Windows.Forms.Button()
        Me.btnEnterTransaction = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.lblStockNumberlbl = New System.Windows.Forms.Label()
        Me.lblSupplierAddress4 = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.ToolTip2 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnPrintSORAgreement = New System.Windows.Forms.Button()
        Me.btnPrintPDI = New System.Windows.Forms.Button()
        Me.btnAdditionalChecks = New System.Windows.Forms.Button()
        Me.lblTradeMarginLabel = New System.Windows.Forms.Label()
        Me.lblRetailMargin = New System.Windows.Forms.Label()
        Me.PictureBoxStockNumber = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.cboxColour = New System.Windows.Forms.ComboBox()
        Me.dtpkrDateReg = New System.Windows.Forms.DateTimePicker()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.tbRegistration = New System.Windows.Forms.TextBox()
        Me.lblMilesKm = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.tbPlate = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.tbEngineNo = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.tbChassisNo = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.btnGetDataCheck = New System.Windows.Forms.Button()
        Me.tbMake = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.tbModel = New System.Windows.Forms.TextBox()
        Me.lblPIVATRate = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.tbEngcc = New System.Windows.Forms.TextBox()
        Me.tbFuel = New System.Windows.Forms.TextBox()
        Me.lblCommentsTitle = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.tbSeats = New System.Windows.Forms.TextBox()
        Me.tbDrs = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.rtbInvoiceComments = New System.Windows.Forms.RichTextBox()
        Me.rtbPrivateComments = New System.Windows.Forms.RichTextBox()
        Me.LabelAdditionalInformation = New System.Windows.Forms.Label()
        Me.RichTextBoxFetched = New System.Windows.Forms.RichTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.DateTimePickerMOT = New System.Windows.Forms.DateTimePicker()
        Me.chboxMOT = New System.Windows.Forms.CheckBox()
        Me.radbtnYes = New System.Windows.Forms.RadioButton()
        Me.radbtnNo = New System.Windows.Forms.RadioButton()
        Me.lblMOTExpiryDate = New System.Windows.Forms.Label()
        Me.tbGears = New System.Windows.Forms.TextBox()
        Me.PictureBoxVAT = New System.Windows.Forms.PictureBox()
        Me.btnImported = New System.Windows.Forms.Button()
        Me.lblMOTExpiryDatelbl = New System.Windows.Forms.Label()
        Me.lblPREVIOUS_KEEPERS = New System.Windows.Forms.Label()
        Me.lblSold1 = New System.Windows.Forms.Label()
        Me.lblSold2 = New System.Windows.Forms.Label()
        Me.tbStockNumber = New System.Windows.Forms.TextBox()
        Me.lblOverAllowance = New System.Windows.Forms.Label()
        Me.lblOverAllowanceLabel = New System.Windows.Forms.Label()
        Me.tbRegDateCover = New System.Windows.Forms.TextBox()
        Me.cbAutomatic = New System.Windows.Forms.CheckBox()
        Me.btnOptions = New System.Windows.Forms.Button()
        Me.cbVINlookedup = New System.Windows.Forms.CheckBox()
        Me.cbMakeLookedUp = New System.Windows.Forms.CheckBox()
        Me.cbCCLookedUp = New System.Windows.Forms.CheckBox()
        Me.cbDoorsLookedUp = New System.Windows.Forms.CheckBox()
        Me.cbEngineNoLookedUp = New System.Windows.Forms.CheckBox()
        Me.cbForwardGearsCountLookedUp = New System.Windows.Forms.CheckBox()
        Me.cbColourLookedUp = New System.Windows.Forms.CheckBox()
        Me.cbModelLookedUp = New System.Windows.Forms.CheckBox()
        Me.cbFirstRegLookedUp = New System.Windows.Forms.CheckBox()
        Me.cbSeatsLookedUp = New System.Windows.Forms.CheckBox()
        Me.cbFuelLookedUp = New System.Windows.Forms.CheckBox()
        Me.cbDESC = New System.Windows.Forms.CheckBox()
        Me.tbMileage = New System.Windows.Forms.TextBox()
        Me.GroupBoxVehicleDetails = New System.Windows.Forms.GroupBox()
        Me.MTAv3DataSet = New LorroTec.MTAv3DataSet()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxSIV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxStockNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxVAT, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxVehicleDetails.SuspendLayout()
        CType(Me.MTAv3DataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Maroon
        Me.Label1.Location = New System.Drawing.Point(14, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(95, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Stock Number :"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox1
        '
        Me.GroupBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.GroupBox1.Controls.Add(Me.PictureBox3)
        Me.GroupBox1.Controls.Add(Me.PictureBox2)
        Me.GroupBox1.Controls.Add(Me.PictureBox5)
        Me.GroupBox1.Controls.Add(Me.PictureBoxSIV)
        Me.GroupBox1.Controls.Add(Me.btnTradeMargin)
        Me.GroupBox1.Controls.Add(Me.btnRetailMargin)
        Me.GroupBox1.Controls.Add(Me.tbTradePrice)
        Me.GroupBox1.Controls.Add(Me.lblSIV)
        Me.GroupBox1.Controls.Add(Me.Label33)
        Me.GroupBox1.Controls.Add(Me.dtpkrDateOfPurchase)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.tbStaffName)
        Me.GroupBox1.Controls.Add(Me.lblRRP)
        Me.GroupBox1.Controls.Add(Me.tbRRP)
        Me.GroupBox1.Controls.Add(Me.lblTradePrice)
        Me.GroupBox1.Controls.Add(Me.tbSIV)
        Me.GroupBox1.Controls.Add(Me.lblPXStockNo)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.lblDateOfPurchase)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.Red
        Me.GroupBox1.Location = New System.Drawing.Point(4, 29)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(899, 62)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Purchase Details"
        '
        'PictureBox3
        '
        Me.PictureBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox3.Image = My.Resources.Resources.images
        Me.PictureBox3.Location = New System.Drawing.Point(528, 34)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(14, 20)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox3.TabIndex = 133
        Me.PictureBox3.TabStop = False
        Me.ToolTip2.SetToolTip(Me.PictureBox3, "Advice re Trade and Retail sales.")
        '
        'PictureBox2
        '
        Me.PictureBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox2.Image = My.Resources.Resources.images
        Me.PictureBox2.Location = New System.Drawing.Point(315, 34)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(14, 20)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 127
        Me.PictureBox2.TabStop = False
        Me.ToolTip2.SetToolTip(Me.PictureBox2, "Advice re Trade and Retail sales.")
        '
        'PictureBox5
        '
        Me.PictureBox5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox5.Image = My.Resources.Resources.images
        Me.PictureBox5.Location = New System.Drawing.Point(880, 36)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(14, 20)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox5.TabIndex = 132
        Me.PictureBox5.TabStop = False
        Me.ToolTip2.SetToolTip(Me.PictureBox5, "Advice re use of this Buyer/Location box.")
        '
        'PictureBoxSIV
        '
        Me.PictureBoxSIV.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBoxSIV.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBoxSIV.Image = My.Resources.Resources.images
        Me.PictureBoxSIV.Location = New System.Drawing.Point(247, 12)
        Me.PictureBoxSIV.Name = "PictureBoxSIV"
        Me.PictureBoxSIV.Size = New System.Drawing.Size(14, 20)
        Me.PictureBoxSIV.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBoxSIV.TabIndex = 126
        Me.PictureBoxSIV.TabStop = False
        Me.ToolTip2.SetToolTip(Me.PictureBoxSIV, "What SIV stands for and what it means.")
        '
        'btnTradeMargin
        '
        Me.btnTradeMargin.BackColor = System.Drawing.Color.Azure
        Me.btnTradeMargin.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnTradeMargin.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTradeMargin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTradeMargin.ForeColor = System.Drawing.Color.Black
        Me.btnTradeMargin.Location = New System.Drawing.Point(409, 32)
        Me.btnTradeMargin.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.btnTradeMargin.Name = "btnTradeMargin"
        Me.btnTradeMargin.Size = New System.Drawing.Size(103, 23)
        Me.btnTradeMargin.TabIndex = 75
        Me.btnTradeMargin.TabStop = False
        Me.btnTradeMargin.Text = "Trade Margin"
        Me.ToolTip2.SetToolTip(Me.btnTradeMargin, "Click on Trade Margin button to see breakdown of margin calculation.")
        Me.btnTradeMargin.UseVisualStyleBackColor = False
        '
        'btnRetailMargin
        '
        Me.btnRetailMargin.BackColor = System.Drawing.Color.Azure
        Me.btnRetailMargin.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRetailMargin.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRetailMargin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRetailMargin.ForeColor = System.Drawing.Color.Black
        Me.btnRetailMargin.Location = New System.Drawing.Point(621, 32)
        Me.btnRetailMargin.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.btnRetailMargin.Name = "btnRetailMargin"
        Me.btnRetailMargin.Size = New System.Drawing.Size(103, 23)
        Me.btnRetailMargin.TabIndex = 74
        Me.btnRetailMargin.TabStop = False
        Me.btnRetailMargin.Text = "Retail Margin"
        Me.ToolTip2.SetToolTip(Me.btnRetailMargin, "Click on Retail Margin button to see breakdown of margin calculation.")
        Me.btnRetailMargin.UseVisualStyleBackColor = False
        '
        'tbTradePrice
        '
        Me.tbTradePrice.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbTradePrice.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbTradePrice.Location = New System.Drawing.Point(331, 35)
        Me.tbTradePrice.MaxLength = 12
        Me.tbTradePrice.Name = "tbTradePrice"
        Me.tbTradePrice.Size = New System.Drawing.Size(75, 20)
        Me.tbTradePrice.TabIndex = 3
        Me.tbTradePrice.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip2.SetToolTip(Me.tbTradePrice, "The trade price being asked for this vehicle.  Press Return key for instant margin" &
        " indication below.")
        '
        'lblSIV
        '
        Me.lblSIV.AutoSize = True
        Me.lblSIV.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSIV.ForeColor = System.Drawing.Color.Black
        Me.lblSIV.Location = New System.Drawing.Point(222, 18)
        Me.lblSIV.Name = "lblSIV"
        Me.lblSIV.Size = New System.Drawing.Size(24, 13)
        Me.lblSIV.TabIndex = 23
        Me.lblSIV.Text = "SIV"
        Me.ToolTip2.SetToolTip(Me.lblSIV, "The SIV (stock in value) for this vehicle.")
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.Black
        Me.Label33.Location = New System.Drawing.Point(128, 10)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(78, 13)
        Me.Label33.TabIndex = 21
        Me.Label33.Text = "This stock item"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip2.SetToolTip(Me.Label33, "The stock number of the vehicle that this vehicle was taken in part exchange for." &
        "")
        '
        'dtpkrDateOfPurchase
        '
        Me.dtpkrDateOfPurchase.BackColor = System.Drawing.SystemColors.Window
        Me.dtpkrDateOfPurchase.CalendarMonthBackground = System.Drawing.SystemColors.Info
        Me.dtpkrDateOfPurchase.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpkrDateOfPurchase.Location = New System.Drawing.Point(8, 34)
        Me.dtpkrDateOfPurchase.Name = "dtpkrDateOfPurchase"
        Me.dtpkrDateOfPurchase.Size = New System.Drawing.Size(118, 20)
        Me.dtpkrDateOfPurchase.TabIndex = 0
        Me.ToolTip2.SetToolTip(Me.dtpkrDateOfPurchase, "The date of purchase of the vehicle.")
        Me.dtpkrDateOfPurchase.Value = New Date(2006, 12, 30, 0, 0, 0, 0)
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(748, 19)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(80, 13)
        Me.Label12.TabIndex = 20
        Me.Label12.Text = "Buyer/Location"
        Me.ToolTip2.SetToolTip(Me.Label12, "The buyer of this vehicle.")
        '
        'tbStaffName
        '
        Me.tbStaffName.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.tbStaffName.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.tbStaffName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbStaffName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbStaffName.Location = New System.Drawing.Point(751, 36)
        Me.tbStaffName.MaxLength = 30
        Me.tbStaffName.Name = "tbStaffName"
        Me.tbStaffName.Size = New System.Drawing.Size(124, 20)
        Me.tbStaffName.TabIndex = 4
        Me.ToolTip2.SetToolTip(Me.tbStaffName, "The name of the buyer or vehicle location or other preferred reference for inclus" &
        "ion on reports sales reports.")
        '
        'lblRRP
        '
        Me.lblRRP.AutoSize = True
        Me.lblRRP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRRP.ForeColor = System.Drawing.Color.Black
        Me.lblRRP.Location = New System.Drawing.Point(541, 18)
        Me.lblRRP.Name = "lblRRP"
        Me.lblRRP.Size = New System.Drawing.Size(60, 13)
        Me.lblRRP.TabIndex = 14
        Me.lblRRP.Text = "Retail price"
        '
        'tbRRP
        '
        Me.tbRRP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbRRP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbRRP.Location = New System.Drawing.Point(544, 35)
        Me.tbRRP.MaxLength = 12
        Me.tbRRP.MinimumSize = New System.Drawing.Size(75, 20)
        Me.tbRRP.Name = "tbRRP"
        Me.tbRRP.Size = New System.Drawing.Size(75, 20)
        Me.tbRRP.TabIndex = 3
        Me.tbRRP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip2.SetToolTip(Me.tbRRP, "The retail price being asked for this vehicle.  Press Return key for instant marg" &
        "in indication below.")
        '
        'lblTradePrice
        '
        Me.lblTradePrice.AutoSize = True
        Me.lblTradePrice.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTradePrice.ForeColor = System.Drawing.Color.Black
        Me.lblTradePrice.Location = New System.Drawing.Point(328, 18)
        Me.lblTradePrice.Name = "lblTradePrice"
        Me.lblTradePrice.Size = New System.Drawing.Size(62, 13)
        Me.lblTradePrice.TabIndex = 10
        Me.lblTradePrice.Text = "Trade Price"
        Me.ToolTip2.SetToolTip(Me.lblTradePrice, "The trade price being asked for this vehicle (if applicable)")
        '
        'tbSIV
        '
        Me.tbSIV.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbSIV.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbSIV.Location = New System.Drawing.Point(225, 35)
        Me.tbSIV.MaxLength = 12
        Me.tbSIV.Name = "tbSIV"
        Me.tbSIV.Size = New System.Drawing.Size(75, 20)
        Me.tbSIV.TabIndex = 2
        Me.tbSIV.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip2.SetToolTip(Me.tbSIV, "The SIV (stock in value) for this vehicle.")
        '
        'lblPXStockNo
        '
        Me.lblPXStockNo.AutoSize = True
        Me.lblPXStockNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPXStockNo.ForeColor = System.Drawing.Color.Blue
        Me.lblPXStockNo.Location = New System.Drawing.Point(180, 38)
        Me.lblPXStockNo.Name = "lblPXStockNo"
        Me.lblPXStockNo.Size = New System.Drawing.Size(27, 13)
        Me.lblPXStockNo.TabIndex = 4
        Me.lblPXStockNo.Text = "N/A"
        Me.lblPXStockNo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip2.SetToolTip(Me.lblPXStockNo, "The stock number of the vehicle that this vehicle was taken in part exchange for." &
        "  Click to open stock item.")
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(130, 38)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(55, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Stock No."
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip2.SetToolTip(Me.Label4, "The stock number of the vehicle that this vehicle was taken in part exchange for." &
        "")
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(131, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(82, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "taken in P/X for"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip2.SetToolTip(Me.Label3, "The stock number of the vehicle that this vehicle was taken in part exchange for." &
        "")
        '
        'lblDateOfPurchase
        '
        Me.lblDateOfPurchase.AutoSize = True
        Me.lblDateOfPurchase.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDateOfPurchase.ForeColor = System.Drawing.Color.Black
        Me.lblDateOfPurchase.Location = New System.Drawing.Point(6, 18)
        Me.lblDateOfPurchase.Name = "lblDateOfPurchase"
        Me.lblDateOfPurchase.Size = New System.Drawing.Size(90, 13)
        Me.lblDateOfPurchase.TabIndex = 1
        Me.lblDateOfPurchase.Text = "Date of Purchase"
        Me.ToolTip2.SetToolTip(Me.lblDateOfPurchase, "The date of purchase of the vehicle.")
        '
        'lblRRPMargin
        '
        Me.lblRRPMargin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRRPMargin.ForeColor = System.Drawing.Color.Blue
        Me.lblRRPMargin.Location = New System.Drawing.Point(624, 549)
        Me.lblRRPMargin.Name = "lblRRPMargin"
        Me.lblRRPMargin.Size = New System.Drawing.Size(98, 13)
        Me.lblRRPMargin.TabIndex = 15
        Me.lblRRPMargin.Text = "test"
        Me.lblRRPMargin.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip2.SetToolTip(Me.lblRRPMargin, "Click on Retail Margin button to see breakdown of margin calculation.  Figure in " &
        "blue is the excluding VAT margin.")
        '
        'lblTradeMargin
        '
        Me.lblTradeMargin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTradeMargin.ForeColor = System.Drawing.Color.Blue
        Me.lblTradeMargin.Location = New System.Drawing.Point(624, 519)
        Me.lblTradeMargin.Name = "lblTradeMargin"
        Me.lblTradeMargin.Size = New System.Drawing.Size(97, 13)
        Me.lblTradeMargin.TabIndex = 12
        Me.lblTradeMargin.Text = "test"
        Me.lblTradeMargin.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip2.SetToolTip(Me.lblTradeMargin, "Click on Trade Margin button to see breakdown of margin calculation.  Figure in b" &
        "lue is the excluding VAT margin.")
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(286, 18)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(24, 13)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "SIV"
        '
        'btnNext
        '
        Me.btnNext.BackColor = System.Drawing.Color.Azure
        Me.btnNext.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnNext.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNext.ForeColor = System.Drawing.Color.Black
        Me.btnNext.Location = New System.Drawing.Point(455, 4)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(61, 23)
        Me.btnNext.TabIndex = 3
        Me.btnNext.TabStop = False
        Me.btnNext.Text = "Next"
        Me.ToolTip2.SetToolTip(Me.btnNext, "Move to the next vehicle record.")
        Me.btnNext.UseVisualStyleBackColor = False
        '
        'btnPrevious
        '
        Me.btnPrevious.BackColor = System.Drawing.Color.Azure
        Me.btnPrevious.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPrevious.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrevious.ForeColor = System.Drawing.Color.Black
        Me.btnPrevious.Location = New System.Drawing.Point(391, 4)
        Me.btnPrevious.Name = "btnPrevious"
        Me.btnPrevious.Size = New System.Drawing.Size(61, 23)
        Me.btnPrevious.TabIndex = 4
        Me.btnPrevious.TabStop = False
        Me.btnPrevious.Text = "Previous"
        Me.ToolTip2.SetToolTip(Me.btnPrevious, "Move to the previous vehicle record.")
        Me.btnPrevious.UseVisualStyleBackColor = False
        '
        'btnFirst
        '
        Me.btnFirst.BackColor = System.Drawing.Color.Azure
        Me.btnFirst.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFirst.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFirst.ForeColor = System.Drawing.Color.Black
        Me.btnFirst.Location = New System.Drawing.Point(327, 4)
        Me.btnFirst.Name = "btnFirst"
        Me.btnFirst.Size = New System.Drawing.Size(61, 23)
        Me.btnFirst.TabIndex = 5
        Me.btnFirst.TabStop = False
        Me.btnFirst.Text = "First"
        Me.ToolTip2.SetToolTip(Me.btnFirst, "Move to the first vehicle record.")
        Me.btnFirst.UseVisualStyleBackColor = False
        '
        'btnLast
        '
        Me.btnLast.BackColor = System.Drawing.Color.Azure
        Me.btnLast.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnLast.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLast.ForeColor = System.Drawing.Color.Black
        Me.btnLast.Location = New System.Drawing.Point(519, 4)
        Me.btnLast.Name = "btnLast"
        Me.btnLast.Size = New System.Drawing.Size(61, 23)
        Me.btnLast.TabIndex = 6
        Me.btnLast.TabStop = False
        Me.btnLast.Text = "Last"
        Me.ToolTip2.SetToolTip(Me.btnLast, "Move to the last vehicle record.")
        Me.btnLast.UseVisualStyleBackColor = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.lblSupplierCompany)
        Me.GroupBox3.Controls.Add(Me.lblSupplierVATreg)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.Label27)
        Me.GroupBox3.Controls.Add(Me.lblSupplierID)
        Me.GroupBox3.Controls.Add(Me.lblSupplierURL)
        Me.GroupBox3.Controls.Add(Me.lblSupplierEmailAddress)
        Me.GroupBox3.Controls.Add(Me.Label31)
        Me.GroupBox3.Controls.Add(Me.Label30)
        Me.GroupBox3.Controls.Add(Me.lblSupplierMobile)
        Me.GroupBox3.Controls.Add(Me.lblSupplierFax)
        Me.GroupBox3.Controls.Add(Me.lblSupplierTel)
        Me.GroupBox3.Controls.Add(Me.Label29)
        Me.GroupBox3.Controls.Add(Me.Label28)
        Me.GroupBox3.Controls.Add(Me.lblSupplierAddress)
        Me.GroupBox3.Controls.Add(Me.lblSupplierContact)
        Me.GroupBox3.Controls.Add(Me.Label26)
        Me.GroupBox3.Controls.Add(Me.Label25)
        Me.GroupBox3.Controls.Add(Me.Label24)
        Me.GroupBox3.Controls.Add(Me.btnSelectSupplier)
        Me.GroupBox3.Controls.Add(Me.lblDriversPosition)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox3.Location = New System.Drawing.Point(4, 395)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(899, 109)
        Me.GroupBox3.TabIndex = 3
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Supplier Details"
        '
        'lblSupplierCompany
        '
        Me.lblSupplierCompany.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblSupplierCompany.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSupplierCompany.Location = New System.Drawing.Point(330, 24)
        Me.lblSupplierCompany.Name = "lblSupplierCompany"
        Me.lblSupplierCompany.Size = New System.Drawing.Size(228, 27)
        Me.lblSupplierCompany.TabIndex = 5
        Me.ToolTip2.SetToolTip(Me.lblSupplierCompany, "The supplier company")
        Me.lblSupplierCompany.UseMnemonic = False
        '
        'lblSupplierVATreg
        '
        Me.lblSupplierVATreg.AutoSize = True
        Me.lblSupplierVATreg.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblSupplierVATreg.Location = New System.Drawing.Point(251, 90)
        Me.lblSupplierVATreg.Name = "lblSupplierVATreg"
        Me.lblSupplierVATreg.Size = New System.Drawing.Size(0, 13)
        Me.lblSupplierVATreg.TabIndex = 87
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(145, 90)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(107, 13)
        Me.Label5.TabIndex = 86
        Me.Label5.Text = "VAT Registration No:"
        Me.ToolTip2.SetToolTip(Me.Label5, "The supplier's email address.")
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Black
        Me.Label27.Location = New System.Drawing.Point(145, 54)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(25, 13)
        Me.Label27.TabIndex = 7
        Me.Label27.Text = "Tel:"
        Me.ToolTip2.SetToolTip(Me.Label27, "The supplier's telephone number.")
        '
        'lblSupplierID
        '
        Me.lblSupplierID.AutoSize = True
        Me.lblSupplierID.BackColor = System.Drawing.SystemColors.Control
        Me.lblSupplierID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSupplierID.ForeColor = System.Drawing.SystemColors.Control
        Me.lblSupplierID.Location = New System.Drawing.Point(10, 54)
        Me.lblSupplierID.Name = "lblSupplierID"
        Me.lblSupplierID.Size = New System.Drawing.Size(56, 13)
        Me.lblSupplierID.TabIndex = 17
        Me.lblSupplierID.Text = "SupplierID"
        '
        'lblSupplierURL
        '
        Me.lblSupplierURL.BackColor = System.Drawing.SystemColors.Control
        Me.lblSupplierURL.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSupplierURL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSupplierURL.ForeColor = System.Drawing.Color.Blue
        Me.lblSupplierURL.Location = New System.Drawing.Point(616, 71)
        Me.lblSupplierURL.Name = "lblSupplierURL"
        Me.lblSupplierURL.Size = New System.Drawing.Size(275, 35)
        Me.lblSupplierURL.TabIndex = 16
        Me.ToolTip2.SetToolTip(Me.lblSupplierURL, "The supplier's website URL.")
        '
        'lblSupplierEmailAddress
        '
        Me.lblSupplierEmailAddress.AutoSize = True
        Me.lblSupplierEmailAddress.BackColor = System.Drawing.SystemColors.Control
        Me.lblSupplierEmailAddress.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSupplierEmailAddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSupplierEmailAddress.ForeColor = System.Drawing.Color.Blue
        Me.lblSupplierEmailAddress.Location = New System.Drawing.Point(228, 72)
        Me.lblSupplierEmailAddress.Name = "lblSupplierEmailAddress"
        Me.lblSupplierEmailAddress.Size = New System.Drawing.Size(0, 13)
        Me.lblSupplierEmailAddress.TabIndex = 15
        Me.ToolTip2.SetToolTip(Me.lblSupplierEmailAddress, "The supplier's email address.")
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Black
        Me.Label31.Location = New System.Drawing.Point(564, 72)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(52, 13)
        Me.Label31.TabIndex = 14
        Me.Label31.Text = "Web site:"
        Me.ToolTip2.SetToolTip(Me.Label31, "The supplier's website URL.")
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.Black
        Me.Label30.Location = New System.Drawing.Point(145, 72)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(76, 13)
        Me.Label30.TabIndex = 13
        Me.Label30.Text = "Email Address:"
        Me.ToolTip2.SetToolTip(Me.Label30, "The supplier's email address.")
        '
        'lblSupplierMobile
        '
        Me.lblSupplierMobile.BackColor = System.Drawing.SystemColors.Control
        Me.lblSupplierMobile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSupplierMobile.ForeColor = System.Drawing.Color.Blue
        Me.lblSupplierMobile.Location = New System.Drawing.Point(610, 54)
        Me.lblSupplierMobile.Name = "lblSupplierMobile"
        Me.lblSupplierMobile.Size = New System.Drawing.Size(281, 13)
        Me.lblSupplierMobile.TabIndex = 12
        Me.ToolTip2.SetToolTip(Me.lblSupplierMobile, "The supplier's mobile telephone number.")
        '
        'lblSupplierFax
        '
        Me.lblSupplierFax.BackColor = System.Drawing.SystemColors.Control
        Me.lblSupplierFax.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSupplierFax.ForeColor = System.Drawing.Color.Blue
        Me.lblSupplierFax.Location = New System.Drawing.Point(358, 54)
        Me.lblSupplierFax.Name = "lblSupplierFax"
        Me.lblSupplierFax.Size = New System.Drawing.Size(200, 13)
        Me.lblSupplierFax.TabIndex = 11
        Me.ToolTip2.SetToolTip(Me.lblSupplierFax, "The supplier's fax number")
        '
        'lblSupplierTel
        '
        Me.lblSupplierTel.BackColor = System.Drawing.SystemColors.Control
        Me.lblSupplierTel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSupplierTel.ForeColor = System.Drawing.Color.Blue
        Me.lblSupplierTel.Location = New System.Drawing.Point(172, 54)
        Me.lblSupplierTel.Name = "lblSupplierTel"
        Me.lblSupplierTel.Size = New System.Drawing.Size(144, 13)
        Me.lblSupplierTel.TabIndex = 10
        Me.ToolTip2.SetToolTip(Me.lblSupplierTel, "The supplier's telephone number.")
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.Black
        Me.Label29.Location = New System.Drawing.Point(564, 54)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(41, 13)
        Me.Label29.TabIndex = 9
        Me.Label29.Text = "Mobile:"
        Me.ToolTip2.SetToolTip(Me.Label29, "The supplier's mobile telephone number.")
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Black
        Me.Label28.Location = New System.Drawing.Point(330, 54)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(27, 13)
        Me.Label28.TabIndex = 8
        Me.Label28.Text = "Fax:"
        Me.ToolTip2.SetToolTip(Me.Label28, "The supplier's fax number")
        '
        'lblSupplierAddress
        '
        Me.lblSupplierAddress.BackColor = System.Drawing.SystemColors.Control
        Me.lblSupplierAddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSupplierAddress.ForeColor = System.Drawing.Color.Blue
        Me.lblSupplierAddress.Location = New System.Drawing.Point(564, 24)
        Me.lblSupplierAddress.Name = "lblSupplierAddress"
        Me.lblSupplierAddress.Size = New System.Drawing.Size(329, 27)
        Me.lblSupplierAddress.TabIndex = 6
        Me.ToolTip2.SetToolTip(Me.lblSupplierAddress, "The supplier's address")
        '
        'lblSupplierContact
        '
        Me.lblSupplierContact.BackColor = System.Drawing.SystemColors.Control
        Me.lblSupplierContact.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSupplierContact.ForeColor = System.Drawing.Color.Blue
        Me.lblSupplierContact.Location = New System.Drawing.Point(145, 24)
        Me.lblSupplierContact.Name = "lblSupplierContact"
        Me.lblSupplierContact.Size = New System.Drawing.Size(182, 27)
        Me.lblSupplierContact.TabIndex = 4
        Me.ToolTip2.SetToolTip(Me.lblSupplierContact, "The contact name for this supplier.")
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Black
        Me.Label26.Location = New System.Drawing.Point(564, 10)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(86, 13)
        Me.Label26.TabIndex = 3
        Me.Label26.Text = "Supplier Address"
        Me.ToolTip2.SetToolTip(Me.Label26, "The supplier's address")
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Black
        Me.Label25.Location = New System.Drawing.Point(328, 10)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(92, 13)
        Me.Label25.TabIndex = 2
        Me.Label25.Text = "Supplier Company"
        Me.ToolTip2.SetToolTip(Me.Label25, "The supplier's company name.")
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Black
        Me.Label24.Location = New System.Drawing.Point(145, 10)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(85, 13)
        Me.Label24.TabIndex = 1
        Me.Label24.Text = "Supplier Contact"
        Me.ToolTip2.SetToolTip(Me.Label24, "The contact name for this supplier.")
        '
        'btnSelectSupplier
        '
        Me.btnSelectSupplier.BackColor = System.Drawing.Color.Azure
        Me.btnSelectSupplier.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSelectSupplier.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSelectSupplier.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSelectSupplier.ForeColor = System.Drawing.Color.Black
        Me.btnSelectSupplier.Location = New System.Drawing.Point(7, 18)
        Me.btnSelectSupplier.Name = "btnSelectSupplier"
        Me.btnSelectSupplier.Size = New System.Drawing.Size(133, 23)
        Me.btnSelectSupplier.TabIndex = 19
        Me.btnSelectSupplier.Tag = ""
        Me.btnSelectSupplier.Text = "Select/Add a Supplier..."
        Me.ToolTip2.SetToolTip(Me.btnSelectSupplier, "Click to select a supplier from a list of existing contacts.")
        Me.btnSelectSupplier.UseVisualStyleBackColor = False
        '
        'lblDriversPosition
        '
        Me.lblDriversPosition.AutoSize = True
        Me.lblDriversPosition.ForeColor = System.Drawing.SystemColors.Control
        Me.lblDriversPosition.Location = New System.Drawing.Point(315, 82)
        Me.lblDriversPosition.Name = "lblDriversPosition"
        Me.lblDriversPosition.Size = New System.Drawing.Size(0, 13)
        Me.lblDriversPosition.TabIndex = 85
        '
        'lblSupplierPostCode
        '
        Me.lblSupplierPostCode.Location = New System.Drawing.Point(177, 415)
        Me.lblSupplierPostCode.Name = "lblSupplierPostCode"
        Me.lblSupplierPostCode.Size = New System.Drawing.Size(45, 13)
        Me.lblSupplierPostCode.TabIndex = 22
        '
        'lblSupplierAddress5
        '
        Me.lblSupplierAddress5.Location = New System.Drawing.Point(145, 373)
        Me.lblSupplierAddress5.Name = "lblSupplierAddress5"
        Me.lblSupplierAddress5.Size = New System.Drawing.Size(45, 13)
        Me.lblSupplierAddress5.TabIndex = 21
        '
        'lblSupplierAddress3
        '
        Me.lblSupplierAddress3.Location = New System.Drawing.Point(251, 415)
        Me.lblSupplierAddress3.Name = "lblSupplierAddress3"
        Me.lblSupplierAddress3.Size = New System.Drawing.Size(45, 13)
        Me.lblSupplierAddress3.TabIndex = 19
        '
        'lblSupplierAddress2
        '
        Me.lblSupplierAddress2.Location = New System.Drawing.Point(218, 373)
        Me.lblSupplierAddress2.Name = "lblSupplierAddress2"
        Me.lblSupplierAddress2.Size = New System.Drawing.Size(45, 13)
        Me.lblSupplierAddress2.TabIndex = 18
        '
        'btnViewPurchaseInvoice
        '
        Me.btnViewPurchaseInvoice.BackColor = System.Drawing.Color.Azure
        Me.btnViewPurchaseInvoice.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnViewPurchaseInvoice.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnViewPurchaseInvoice.ForeColor = System.Drawing.Color.Black
        Me.btnViewPurchaseInvoice.Image = CType(resources.GetObject("btnViewPurchaseInvoice.Image"), System.Drawing.Image)
        Me.btnViewPurchaseInvoice.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnViewPurchaseInvoice.Location = New System.Drawing.Point(7, 544)
        Me.btnViewPurchaseInvoice.Name = "btnViewPurchaseInvoice"
        Me.btnViewPurchaseInvoice.Size = New System.Drawing.Size(166, 23)
        Me.btnViewPurchaseInvoice.TabIndex = 7
        Me.btnViewPurchaseInvoice.TabStop = False
        Me.btnViewPurchaseInvoice.Text = "Purchase Invoice report"
        Me.ToolTip2.SetToolTip(Me.btnViewPurchaseInvoice, "Click to view the printed purchase invoice.")
        Me.btnViewPurchaseInvoice.UseVisualStyleBackColor = False
        '
        'btnRaiseSI
        '
        Me.btnRaiseSI.BackColor = System.Drawing.Color.Azure
        Me.btnRaiseSI.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRaiseSI.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRaiseSI.ForeColor = System.Drawing.Color.Black
        Me.btnRaiseSI.Location = New System.Drawing.Point(728, 544)
        Me.btnRaiseSI.Name = "btnRaiseSI"
        Me.btnRaiseSI.Size = New System.Drawing.Size(170, 23)
        Me.btnRaiseSI.TabIndex = 8
        Me.btnRaiseSI.TabStop = False
        Me.btnRaiseSI.Text = "Raise Sales Invoice / Dispose..."
        Me.ToolTip2.SetToolTip(Me.btnRaiseSI, "Click to raise a sales invoice which relates to this vehicle.")
        Me.btnRaiseSI.UseVisualStyleBackColor = False
        '
        'btnEnterTransaction
        '
        Me.btnEnterTransaction.BackColor = System.Drawing.Color.Azure
        Me.btnEnterTransaction.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnEnterTransaction.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEnterTransaction.ForeColor = System.Drawing.Color.Black
        Me.btnEnterTransaction.Location = New System.Drawing.Point(198, 515)
        Me.btnEnterTransaction.Name = "btnEnterTransaction"
        Me.btnEnterTransaction.Size = New System.Drawing.Size(165, 23)
        Me.btnEnterTransaction.TabIndex = 4
        Me.btnEnterTransaction.TabStop = False
        Me.btnEnterTransaction.Text = "Enter Invoice for Stk No. 8888"
        Me.ToolTip2.SetToolTip(Me.btnEnterTransaction, "Click to enter a Cashbook transaction for this vehicle.")
        Me.btnEnterTransaction.UseVisualStyleBackColor = False
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.Color.LightGreen
        Me.btnSave.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSave.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSave.Location = New System.Drawing.Point(459, 544)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 10
        Me.btnSave.Text = "Finished"
        Me.ToolTip2.SetToolTip(Me.btnSave, "Save all changes and close this window.")
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.Color.Red
        Me.btnCancel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Abort
        Me.btnCancel.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.btnCancel.Location = New System.Drawing.Point(373, 544)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 9
        Me.btnCancel.Text = "Cancel"
        Me.ToolTip2.SetToolTip(Me.btnCancel, "Close window.")
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'lblStockNumberlbl
        '
        Me.lblStockNumberlbl.AutoSize = True
        Me.lblStockNumberlbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStockNumberlbl.ForeColor = System.Drawing.Color.Maroon
        Me.lblStockNumberlbl.Location = New System.Drawing.Point(10, 9)
        Me.lblStockNumberlbl.Name = "lblStockNumberlbl"
        Me.lblStockNumberlbl.Size = New System.Drawing.Size(95, 13)
        Me.lblStockNumberlbl.TabIndex = 20
        Me.lblStockNumberlbl.Text = "Stock Number :"
        Me.ToolTip2.SetToolTip(Me.lblStockNumberlbl, "The stock number of the vehicle.")
        '
        'lblSupplierAddress4
        '
        Me.lblSupplierAddress4.AutoSize = True
        Me.lblSupplierAddress4.Location = New System.Drawing.Point(124, 399)
        Me.lblSupplierAddress4.Name = "lblSupplierAddress4"
        Me.lblSupplierAddress4.Size = New System.Drawing.Size(0, 13)
        Me.lblSupplierAddress4.TabIndex = 20
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel2})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 599)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(907, 22)
        Me.StatusStrip1.TabIndex = 25
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(13, 17)
        Me.ToolStripStatusLabel2.Text = "  "
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ToolStripStatusLabel1.ForeColor = System.Drawing.Color.Black
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(10, 17)
        Me.ToolStripStatusLabel1.Text = " "
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'ToolTip2
        '
        Me.ToolTip2.AutomaticDelay = 0
        Me.ToolTip2.AutoPopDelay = 5000
        Me.ToolTip2.InitialDelay = 0
        Me.ToolTip2.IsBalloon = True
        Me.ToolTip2.ReshowDelay = 0
        Me.ToolTip2.ShowAlways = True
        '
        'btnPrintSORAgreement
        '
        Me.btnPrintSORAgreement.BackColor = System.Drawing.Color.Azure
        Me.btnPrintSORAgreement.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPrintSORAgreement.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrintSORAgreement.ForeColor = System.Drawing.Color.Black
        Me.btnPrintSORAgreement.Image = CType(resources.GetObject("btnPrintSORAgreement.Image"), System.Drawing.Image)
        Me.btnPrintSORAgreement.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPrintSORAgreement.Location = New System.Drawing.Point(198, 544)
        Me.btnPrintSORAgreement.Name = "btnPrintSORAgreement"
        Me.btnPrintSORAgreement.Size = New System.Drawing.Size(165, 23)
        Me.btnPrintSORAgreement.TabIndex = 80
        Me.btnPrintSORAgreement.TabStop = False
        Me.btnPrintSORAgreement.Text = "Print SOR Agreement"
        Me.ToolTip2.SetToolTip(Me.btnPrintSORAgreement, "Click to view the printed purchase invoice.")
        Me.btnPrintSORAgreement.UseVisualStyleBackColor = False
        '
        'btnPrintPDI
        '
        Me.btnPrintPDI.BackColor = System.Drawing.Color.Azure
        Me.btnPrintPDI.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPrintPDI.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrintPDI.ForeColor = System.Drawing.Color.Black
        Me.btnPrintPDI.Image = CType(resources.GetObject("btnPrintPDI.Image"), System.Drawing.Image)
        Me.btnPrintPDI.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPrintPDI.Location = New System.Drawing.Point(7, 515)
        Me.btnPrintPDI.Name = "btnPrintPDI"
        Me.btnPrintPDI.Size = New System.Drawing.Size(166, 23)
        Me.btnPrintPDI.TabIndex = 81
        Me.btnPrintPDI.TabStop = False
        Me.btnPrintPDI.Text = "Print PDI sheet"
        Me.ToolTip2.SetToolTip(Me.btnPrintPDI, "Click to view the printed purchase invoice.")
        Me.btnPrintPDI.UseVisualStyleBackColor = False
        '
        'btnAdditionalChecks
        '
        Me.btnAdditionalChecks.BackColor = System.Drawing.Color.Azure
        Me.btnAdditionalChecks.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAdditionalChecks.Location = New System.Drawing.Point(728, 514)
        Me.btnAdditionalChecks.Name = "btnAdditionalChecks"
        Me.btnAdditionalChecks.Size = New System.Drawing.Size(170, 23)
        Me.btnAdditionalChecks.TabIndex = 82
        Me.btnAdditionalChecks.Text = "Additional vehicle checks..."
        Me.ToolTip2.SetToolTip(Me.btnAdditionalChecks, "Check on line for MOT, Insurance...")
        Me.btnAdditionalChecks.UseVisualStyleBackColor = False
        '
        'lblTradeMarginLabel
        '
        Me.lblTradeMarginLabel.AutoSize = True
        Me.lblTradeMarginLabel.ForeColor = System.Drawing.Color.Blue
        Me.lblTradeMarginLabel.Location = New System.Drawing.Point(553, 519)
        Me.lblTradeMarginLabel.Name = "lblTradeMarginLabel"
        Me.lblTradeMarginLabel.Size = New System.Drawing.Size(73, 13)
        Me.lblTradeMarginLabel.TabIndex = 85
        Me.lblTradeMarginLabel.Text = "Trade Margin:"
        Me.lblTradeMarginLabel.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip2.SetToolTip(Me.lblTradeMarginLabel, "Click the Trade Margin button above for textual explanation of margin determinati" &
        "on.")
        '
        'lblRetailMargin
        '
        Me.lblRetailMargin.AutoSize = True
        Me.lblRetailMargin.ForeColor = System.Drawing.Color.Blue
        Me.lblRetailMargin.Location = New System.Drawing.Point(554, 549)
        Me.lblRetailMargin.Name = "lblRetailMargin"
        Me.lblRetailMargin.Size = New System.Drawing.Size(72, 13)
        Me.lblRetailMargin.TabIndex = 86
        Me.lblRetailMargin.Text = "Retail Margin:"
        Me.lblRetailMargin.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip2.SetToolTip(Me.lblRetailMargin, "Click the Retail Margin button above for textual explanation of margin.ion.")
        '
        'PictureBoxStockNumber
        '
        Me.PictureBoxStockNumber.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBoxStockNumber.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBoxStockNumber.Image = My.Resources.Resources.images
        Me.PictureBoxStockNumber.Location = New System.Drawing.Point(151, 6)
        Me.PictureBoxStockNumber.Name = "PictureBoxStockNumber"
        Me.PictureBoxStockNumber.Size = New System.Drawing.Size(14, 20)
        Me.PictureBoxStockNumber.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBoxStockNumber.TabIndex = 125
        Me.PictureBoxStockNumber.TabStop = False
        Me.ToolTip2.SetToolTip(Me.PictureBoxStockNumber, "How do stock numbers work?")
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox1.Image = My.Resources.Resources.images
        Me.PictureBox1.Location = New System.Drawing.Point(175, 516)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(14, 20)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 126
        Me.PictureBox1.TabStop = False
        Me.ToolTip2.SetToolTip(Me.PictureBox1, "Advice re using a Pre-Delivery Inspection form.")
        '
        'cboxColour
        '
        Me.cboxColour.DropDownWidth = 80
        Me.cboxColour.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cboxColour.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxColour.FormattingEnabled = True
        Me.cboxColour.Items.AddRange(New Object() {"Black", "Metallic Black", "Blue", "Metallic Blue", "Brown", "Metallic Brown", "Gold", "Metallic Gold", "Green", "Metallic Green", "Grey", "Metallic Grey", "Maroon", "Metallic Maroon", "Navy ", "Metallic Navy", "Orange", "Metallic Orange", "Pink", "Metallic Pink", "Red", "Metallic Red", "Silver", "Metallic Silver", "White", "Metallic White", "Yellow", "Metallic Yellow", "N/A"})
        Me.cboxColour.Location = New System.Drawing.Point(44, 65)
        Me.cboxColour.Name = "cboxColour"
        Me.cboxColour.Size = New System.Drawing.Size(129, 21)
        Me.cboxColour.TabIndex = 11
        Me.ToolTip2.SetToolTip(Me.cboxColour, "The vehicle's colour.  Select from drop down list or enter the another colour.")
        '
        'dtpkrDateReg
        '
        Me.dtpkrDateReg.BackColor = System.Drawing.SystemColors.Info
        Me.dtpkrDateReg.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpkrDateReg.CalendarMonthBackground = System.Drawing.SystemColors.Info
        Me.dtpkrDateReg.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpkrDateReg.Location = New System.Drawing.Point(776, 65)
        Me.dtpkrDateReg.Name = "dtpkrDateReg"
        Me.dtpkrDateReg.Size = New System.Drawing.Size(117, 20)
        Me.dtpkrDateReg.TabIndex = 15
        Me.ToolTip2.SetToolTip(Me.dtpkrDateReg, "The vehicle's date of registration in the UK.")
        Me.dtpkrDateReg.Value = New Date(2008, 12, 31, 0, 0, 0, 0)
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(4, 22)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(30, 13)
        Me.Label17.TabIndex = 4
        Me.Label17.Text = "Reg:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip2.SetToolTip(Me.Label17, "The vehicle's registration number.")
        '
        'tbRegistration
        '
        Me.tbRegistration.AllowDrop = True
        Me.tbRegistration.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbRegistration.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbRegistration.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbRegistration.Location = New System.Drawing.Point(44, 18)
        Me.tbRegistration.MaxLength = 20
        Me.tbRegistration.Name = "tbRegistration"
        Me.tbRegistration.Size = New System.Drawing.Size(66, 20)
        Me.tbRegistration.TabIndex = 0
        Me.ToolTip2.SetToolTip(Me.tbRegistration, "The vehicle's registration number.")
        '
        'lblMilesKm
        '
        Me.lblMilesKm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMilesKm.ForeColor = System.Drawing.Color.Black
        Me.lblMilesKm.Location = New System.Drawing.Point(323, 20)
        Me.lblMilesKm.Name = "lblMilesKm"
        Me.lblMilesKm.Size = New System.Drawing.Size(31, 13)
        Me.lblMilesKm.TabIndex = 6
        Me.lblMilesKm.Text = "Miles"
        Me.lblMilesKm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip2.SetToolTip(Me.lblMilesKm, "The vehicle's mileage or in Km,  Click on the label to toggle between miles and k" &
        "ilometres.")
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(4, 44)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(34, 13)
        Me.Label19.TabIndex = 8
        Me.Label19.Text = "Plate:"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip2.SetToolTip(Me.Label19, "The vehicle's plate (automatically calculated, read only)")
        '
        'tbPlate
        '
        Me.tbPlate.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.tbPlate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbPlate.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbPlate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbPlate.ForeColor = System.Drawing.Color.Black
        Me.tbPlate.Location = New System.Drawing.Point(44, 41)
        Me.tbPlate.MaxLength = 0
        Me.tbPlate.Name = "tbPlate"
        Me.tbPlate.ReadOnly = True
        Me.tbPlate.Size = New System.Drawing.Size(66, 20)
        Me.tbPlate.TabIndex = 5
        Me.tbPlate.TabStop = False
        Me.ToolTip2.SetToolTip(Me.tbPlate, "The vehicle's plate (automatically calculated, read only)")
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.Location = New System.Drawing.Point(472, 44)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(60, 13)
        Me.Label20.TabIndex = 10
        Me.Label20.Text = "Engine No:"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip2.SetToolTip(Me.Label20, "The vehicle's engine number.")
        '
        'tbEngineNo
        '
        Me.tbEngineNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbEngineNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbEngineNo.Location = New System.Drawing.Point(536, 42)
        Me.tbEngineNo.MaxLength = 0
        Me.tbEngineNo.Name = "tbEngineNo"
        Me.tbEngineNo.Size = New System.Drawing.Size(174, 20)
        Me.tbEngineNo.TabIndex = 8
        Me.ToolTip2.SetToolTip(Me.tbEngineNo, "The vehicle's engine number.")
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Black
        Me.Label21.Location = New System.Drawing.Point(472, 69)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(63, 13)
        Me.Label21.TabIndex = 12
        Me.Label21.Text = "Chassis No:"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip2.SetToolTip(Me.Label21, "The vehicle's VIN number.")
        '
        'tbChassisNo
        '
        Me.tbChassisNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbChassisNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbChassisNo.Location = New System.Drawing.Point(536, 65)
        Me.tbChassisNo.MaxLength = 0
        Me.tbChassisNo.Name = "tbChassisNo"
        Me.tbChassisNo.Size = New System.Drawing.Size(174, 20)
        Me.tbChassisNo.TabIndex = 14
        Me.ToolTip2.SetToolTip(Me.tbChassisNo, "The vehicle's VIN number.")
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Black
        Me.Label22.Location = New System.Drawing.Point(722, 67)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(52, 13)
        Me.Label22.TabIndex = 15
        Me.Label22.Text = "First Reg:"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip2.SetToolTip(Me.Label22, "The vehicle's date of registration in the UK.")
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.Location = New System.Drawing.Point(4, 68)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(40, 13)
        Me.Label23.TabIndex = 16
        Me.Label23.Text = "Colour:"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip2.SetToolTip(Me.Label23, "The vehicle's colour.  Select from drop down list or enter the another colour.")
        '
        'btnGetDataCheck
        '
        Me.btnGetDataCheck.BackColor = System.Drawing.Color.Azure
        Me.btnGetDataCheck.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnGetDataCheck.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGetDataCheck.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGetDataCheck.ForeColor = System.Drawing.Color.Black
        Me.btnGetDataCheck.Location = New System.Drawing.Point(133, 17)
        Me.btnGetDataCheck.Name = "btnGetDataCheck"
        Me.btnGetDataCheck.Size = New System.Drawing.Size(186, 23)
        Me.btnGetDataCheck.TabIndex = 1
        Me.btnGetDataCheck.Text = "Get DVLA Lookup for Registration"
        Me.ToolTip2.SetToolTip(Me.btnGetDataCheck, "Click to retrieve lookup information for this vehicle.")
        Me.btnGetDataCheck.UseVisualStyleBackColor = False
        '
        'tbMake
        '
        Me.tbMake.BackColor = System.Drawing.Color.White
        Me.tbMake.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbMake.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbMake.ForeColor = System.Drawing.Color.Black
        Me.tbMake.Location = New System.Drawing.Point(215, 42)
        Me.tbMake.MaxLength = 0
        Me.tbMake.Name = "tbMake"
        Me.tbMake.Size = New System.Drawing.Size(195, 20)
        Me.tbMake.TabIndex = 6
        Me.ToolTip2.SetToolTip(Me.tbMake, "The vehicle's make.")
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(176, 44)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(37, 13)
        Me.Label8.TabIndex = 76
        Me.Label8.Text = "Make:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip2.SetToolTip(Me.Label8, "The vehicle's make.")
        '
        'tbModel
        '
        Me.tbModel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbModel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbModel.Location = New System.Drawing.Point(215, 65)
        Me.tbModel.MaxLength = 0
        Me.tbModel.Name = "tbModel"
        Me.tbModel.Size = New System.Drawing.Size(195, 20)
        Me.tbModel.TabIndex = 12
        Me.ToolTip2.SetToolTip(Me.tbModel, "The vehicle's model information.")
        '
        'lblPIVATRate
        '
        Me.lblPIVATRate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPIVATRate.ForeColor = System.Drawing.Color.Blue
        Me.lblPIVATRate.Location = New System.Drawing.Point(803, 22)
        Me.lblPIVATRate.Margin = New System.Windows.Forms.Padding(0)
        Me.lblPIVATRate.Name = "lblPIVATRate"
        Me.lblPIVATRate.Size = New System.Drawing.Size(94, 13)
        Me.lblPIVATRate.TabIndex = 17
        Me.lblPIVATRate.Text = "VAT rate: 0.00%"
        Me.ToolTip2.SetToolTip(Me.lblPIVATRate, "The VAT rate that applies (0% if non-VAT qualifying).  Default value can be chang" &
        "ed in Settings/Preferences.")
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(175, 69)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(39, 13)
        Me.Label9.TabIndex = 78
        Me.Label9.Text = "Model:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip2.SetToolTip(Me.Label9, "The vehicle's model information.")
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(419, 21)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(30, 13)
        Me.Label13.TabIndex = 82
        Me.Label13.Text = "Fuel:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip2.SetToolTip(Me.Label13, "The vehicle's fuel details")
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(111, 44)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(22, 13)
        Me.Label11.TabIndex = 80
        Me.Label11.Text = "cc:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip2.SetToolTip(Me.Label11, "The vehicle's engine capacity.")
        '
        'tbEngcc
        '
        Me.tbEngcc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbEngcc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbEngcc.Location = New System.Drawing.Point(133, 42)
        Me.tbEngcc.MaxLength = 5
        Me.tbEngcc.Name = "tbEngcc"
        Me.tbEngcc.Size = New System.Drawing.Size(37, 20)
        Me.tbEngcc.TabIndex = 5
        Me.ToolTip2.SetToolTip(Me.tbEngcc, "The vehicle's engine capacity.")
        '
        'tbFuel
        '
        Me.tbFuel.BackColor = System.Drawing.SystemColors.Window
        Me.tbFuel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbFuel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbFuel.Location = New System.Drawing.Point(451, 18)
        Me.tbFuel.MaxLength = 0
        Me.tbFuel.Name = "tbFuel"
        Me.tbFuel.Size = New System.Drawing.Size(131, 20)
        Me.tbFuel.TabIndex = 3
        Me.ToolTip2.SetToolTip(Me.tbFuel, "The vehicle's fuel details")
        '
        'lblCommentsTitle
        '
        Me.lblCommentsTitle.AutoSize = True
        Me.lblCommentsTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCommentsTitle.ForeColor = System.Drawing.Color.Black
        Me.lblCommentsTitle.Location = New System.Drawing.Point(4, 120)
        Me.lblCommentsTitle.Name = "lblCommentsTitle"
        Me.lblCommentsTitle.Size = New System.Drawing.Size(93, 13)
        Me.lblCommentsTitle.TabIndex = 14
        Me.lblCommentsTitle.Text = "Invoice comments"
        Me.ToolTip2.SetToolTip(Me.lblCommentsTitle, "Text display here will be shown on Sales Invoice.")
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(710, 44)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(38, 13)
        Me.Label15.TabIndex = 86
        Me.Label15.Text = "Gears:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip2.SetToolTip(Me.Label15, "The vehicle's gearbox information.")
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.Black
        Me.Label32.Location = New System.Drawing.Point(412, 68)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(37, 13)
        Me.Label32.TabIndex = 88
        Me.Label32.Text = "Seats:"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip2.SetToolTip(Me.Label32, "The number of seats in the vehicle.")
        '
        'tbSeats
        '
        Me.tbSeats.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbSeats.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbSeats.Location = New System.Drawing.Point(451, 65)
        Me.tbSeats.MaxLength = 2
        Me.tbSeats.Name = "tbSeats"
        Me.tbSeats.Size = New System.Drawing.Size(19, 20)
        Me.tbSeats.TabIndex = 13
        Me.ToolTip2.SetToolTip(Me.tbSeats, "The number of seats in the vehicle.")
        '
        'tbDrs
        '
        Me.tbDrs.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbDrs.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbDrs.Location = New System.Drawing.Point(451, 41)
        Me.tbDrs.MaxLength = 2
        Me.tbDrs.Name = "tbDrs"
        Me.tbDrs.Size = New System.Drawing.Size(19, 20)
        Me.tbDrs.TabIndex = 7
        Me.ToolTip2.SetToolTip(Me.tbDrs, "? indicates that the DVLA does not have a record of the number of doors for this " &
        "vehicle.")
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(411, 44)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(38, 13)
        Me.Label14.TabIndex = 90
        Me.Label14.Text = "Doors:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip2.SetToolTip(Me.Label14, "The vehicle's number of doors.")
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.Black
        Me.Label35.Location = New System.Drawing.Point(3, 207)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(91, 13)
        Me.Label35.TabIndex = 104
        Me.Label35.Text = "Private comments"
        Me.ToolTip2.SetToolTip(Me.Label35, "Enter comments here that are for your own private use.")
        '
        'rtbInvoiceComments
        '
        Me.rtbInvoiceComments.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.rtbInvoiceComments.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbInvoiceComments.Location = New System.Drawing.Point(6, 136)
        Me.rtbInvoiceComments.MaxLength = 0
        Me.rtbInvoiceComments.Name = "rtbInvoiceComments"
        Me.rtbInvoiceComments.Size = New System.Drawing.Size(440, 62)
        Me.rtbInvoiceComments.TabIndex = 17
        Me.rtbInvoiceComments.Text = ""
        Me.ToolTip2.SetToolTip(Me.rtbInvoiceComments, "Text display here will be shown on Sales Invoice.")
        '
        'rtbPrivateComments
        '
        Me.rtbPrivateComments.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.rtbPrivateComments.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbPrivateComments.Location = New System.Drawing.Point(6, 223)
        Me.rtbPrivateComments.MaxLength = 0
        Me.rtbPrivateComments.Name = "rtbPrivateComments"
        Me.rtbPrivateComments.Size = New System.Drawing.Size(440, 62)
        Me.rtbPrivateComments.TabIndex = 18
        Me.rtbPrivateComments.Text = ""
        Me.ToolTip2.SetToolTip(Me.rtbPrivateComments, "Enter comments here that are for your own private use.")
        '
        'LabelAdditionalInformation
        '
        Me.LabelAdditionalInformation.AutoSize = True
        Me.LabelAdditionalInformation.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelAdditionalInformation.ForeColor = System.Drawing.Color.Black
        Me.LabelAdditionalInformation.Location = New System.Drawing.Point(450, 120)
        Me.LabelAdditionalInformation.Name = "LabelAdditionalInformation"
        Me.LabelAdditionalInformation.Size = New System.Drawing.Size(170, 13)
        Me.LabelAdditionalInformation.TabIndex = 112
        Me.LabelAdditionalInformation.Text = "Additional Information from Lookup"
        Me.ToolTip2.SetToolTip(Me.LabelAdditionalInformation, "Text display here will be shown on Sales Invoice.")
        '
        'RichTextBoxFetched
        '
        Me.RichTextBoxFetched.BackColor = System.Drawing.SystemColors.Control
        Me.RichTextBoxFetched.EnableAutoDragDrop = True
        Me.RichTextBoxFetched.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RichTextBoxFetched.Location = New System.Drawing.Point(452, 136)
        Me.RichTextBoxFetched.MaxLength = 0
        Me.RichTextBoxFetched.Name = "RichTextBoxFetched"
        Me.RichTextBoxFetched.ReadOnly = True
        Me.RichTextBoxFetched.Size = New System.Drawing.Size(440, 149)
        Me.RichTextBoxFetched.TabIndex = 17
        Me.RichTextBoxFetched.TabStop = False
        Me.RichTextBoxFetched.Text = ""
        Me.ToolTip2.SetToolTip(Me.RichTextBoxFetched, "Details obtained from Lookup information (read only)")
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(600, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(83, 13)
        Me.Label2.TabIndex = 118
        Me.Label2.Text = "VAT Qualifying?"
        Me.ToolTip2.SetToolTip(Me.Label2, "Select whether VAT qualifying or not.")
        '
        'DateTimePickerMOT
        '
        Me.DateTimePickerMOT.AccessibleRole = System.Windows.Forms.AccessibleRole.SplitButton
        Me.DateTimePickerMOT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateTimePickerMOT.Location = New System.Drawing.Point(536, 93)
        Me.DateTimePickerMOT.MaxDate = New Date(3000, 1, 1, 0, 0, 0, 0)
        Me.DateTimePickerMOT.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.DateTimePickerMOT.Name = "DateTimePickerMOT"
        Me.DateTimePickerMOT.Size = New System.Drawing.Size(122, 20)
        Me.DateTimePickerMOT.TabIndex = 6
        Me.ToolTip2.SetToolTip(Me.DateTimePickerMOT, "Set MOT expiry date")
        Me.DateTimePickerMOT.Value = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.DateTimePickerMOT.Visible = False
        '
        'chboxMOT
        '
        Me.chboxMOT.AutoSize = True
        Me.chboxMOT.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chboxMOT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chboxMOT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.chboxMOT.Location = New System.Drawing.Point(215, 95)
        Me.chboxMOT.Name = "chboxMOT"
        Me.chboxMOT.Size = New System.Drawing.Size(200, 17)
        Me.chboxMOT.TabIndex = 16
        Me.chboxMOT.Text = "Tick if this vehicle has a current MOT"
        Me.ToolTip2.SetToolTip(Me.chboxMOT, "Tick if vehicle has a current MOT")
        Me.chboxMOT.UseVisualStyleBackColor = True
        '
        'radbtnYes
        '
        Me.radbtnYes.AutoSize = True
        Me.radbtnYes.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.radbtnYes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radbtnYes.ForeColor = System.Drawing.Color.Black
        Me.radbtnYes.Location = New System.Drawing.Point(683, 20)
        Me.radbtnYes.Name = "radbtnYes"
        Me.radbtnYes.Size = New System.Drawing.Size(42, 17)
        Me.radbtnYes.TabIndex = 4
        Me.radbtnYes.Text = "Yes"
        Me.ToolTip2.SetToolTip(Me.radbtnYes, "Select if VAT qualifying")
        Me.radbtnYes.UseVisualStyleBackColor = True
        '
        'radbtnNo
        '
        Me.radbtnNo.AutoSize = True
        Me.radbtnNo.Checked = True
        Me.radbtnNo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.radbtnNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radbtnNo.ForeColor = System.Drawing.Color.Black
        Me.radbtnNo.Location = New System.Drawing.Point(732, 20)
        Me.radbtnNo.Name = "radbtnNo"
        Me.radbtnNo.Size = New System.Drawing.Size(38, 17)
        Me.radbtnNo.TabIndex = 1
        Me.radbtnNo.TabStop = True
        Me.radbtnNo.Text = "No"
        Me.ToolTip2.SetToolTip(Me.radbtnNo, "Select if VAT margin applies.")
        Me.radbtnNo.UseVisualStyleBackColor = True
        '
        'lblMOTExpiryDate
        '
        Me.lblMOTExpiryDate.AutoSize = True
        Me.lblMOTExpiryDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMOTExpiryDate.ForeColor = System.Drawing.Color.Black
        Me.lblMOTExpiryDate.Location = New System.Drawing.Point(270, 262)
        Me.lblMOTExpiryDate.Name = "lblMOTExpiryDate"
        Me.lblMOTExpiryDate.Size = New System.Drawing.Size(89, 13)
        Me.lblMOTExpiryDate.TabIndex = 122
        Me.lblMOTExpiryDate.Text = "MOT Expiry date:"
        Me.lblMOTExpiryDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip2.SetToolTip(Me.lblMOTExpiryDate, "Set the date that the MOT expires")
        Me.lblMOTExpiryDate.Visible = False
        '
        'tbGears
        '
        Me.tbGears.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbGears.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbGears.Location = New System.Drawing.Point(747, 42)
        Me.tbGears.MaxLength = 0
        Me.tbGears.Name = "tbGears"
        Me.tbGears.Size = New System.Drawing.Size(146, 20)
        Me.tbGears.TabIndex = 9
        Me.ToolTip2.SetToolTip(Me.tbGears, "The vehicle's gearbox information.")
        '
        'PictureBoxVAT
        '
        Me.PictureBoxVAT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBoxVAT.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBoxVAT.Image = My.Resources.Resources.images
        Me.PictureBoxVAT.Location = New System.Drawing.Point(770, 19)
        Me.PictureBoxVAT.Name = "PictureBoxVAT"
        Me.PictureBoxVAT.Size = New System.Drawing.Size(14, 20)
        Me.PictureBoxVAT.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBoxVAT.TabIndex = 125
        Me.PictureBoxVAT.TabStop = False
        Me.ToolTip2.SetToolTip(Me.PictureBoxVAT, "Advice about VAT qualifying or not")
        '
        'btnImported
        '
        Me.btnImported.BackColor = System.Drawing.Color.Azure
        Me.btnImported.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnImported.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnImported.Location = New System.Drawing.Point(167, 5)
        Me.btnImported.Name = "btnImported"
        Me.btnImported.Size = New System.Drawing.Size(104, 23)
        Me.btnImported.TabIndex = 126
        Me.btnImported.Text = "Imported (GB→NI)"
        Me.ToolTip2.SetToolTip(Me.btnImported, "Only click on this button if you are importing a used vehicle from GB and intend " &
        "to sell it in Northern Ireland.  A red button indicates that this vehicle has be" &
        "en imported from GB.")
        Me.btnImported.UseVisualStyleBackColor = False
        '
        'lblMOTExpiryDatelbl
        '
        Me.lblMOTExpiryDatelbl.AutoSize = True
        Me.lblMOTExpiryDatelbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMOTExpiryDatelbl.ForeColor = System.Drawing.Color.Black
        Me.lblMOTExpiryDatelbl.Location = New System.Drawing.Point(441, 97)
        Me.lblMOTExpiryDatelbl.Name = "lblMOTExpiryDatelbl"
        Me.lblMOTExpiryDatelbl.Size = New System.Drawing.Size(91, 13)
        Me.lblMOTExpiryDatelbl.TabIndex = 126
        Me.lblMOTExpiryDatelbl.Text = "MOT Expiry Date:"
        Me.lblMOTExpiryDatelbl.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip2.SetToolTip(Me.lblMOTExpiryDatelbl, "Default date is today (expired)")
        Me.lblMOTExpiryDatelbl.Visible = False
        '
        'lblPREVIOUS_KEEPERS
        '
        Me.lblPREVIOUS_KEEPERS.BackColor = System.Drawing.SystemColors.Control
        Me.lblPREVIOUS_KEEPERS.ForeColor = System.Drawing.SystemColors.Control
        Me.lblPREVIOUS_KEEPERS.Location = New System.Drawing.Point(661, 457)
        Me.lblPREVIOUS_KEEPERS.Name = "lblPREVIOUS_KEEPERS"
        Me.lblPREVIOUS_KEEPERS.Size = New System.Drawing.Size(112, 16)
        Me.lblPREVIOUS_KEEPERS.TabIndex = 69
        '
        'lblSold1
        '
        Me.lblSold1.AutoSize = True
        Me.lblSold1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSold1.ForeColor = System.Drawing.Color.Blue
        Me.lblSold1.Location = New System.Drawing.Point(267, 5)
        Me.lblSold1.Name = "lblSold1"
        Me.lblSold1.Size = New System.Drawing.Size(57, 20)
        Me.lblSold1.TabIndex = 71
        Me.lblSold1.Text = "SOLD"
        Me.lblSold1.Visible = False
        '
        'lblSold2
        '
        Me.lblSold2.AutoSize = True
        Me.lblSold2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSold2.ForeColor = System.Drawing.Color.Blue
        Me.lblSold2.Location = New System.Drawing.Point(583, 5)
        Me.lblSold2.Name = "lblSold2"
        Me.lblSold2.Size = New System.Drawing.Size(57, 20)
        Me.lblSold2.TabIndex = 72
        Me.lblSold2.Text = "SOLD"
        Me.lblSold2.Visible = False
        '
        'tbStockNumber
        '
        Me.tbStockNumber.BackColor = System.Drawing.SystemColors.Window
        Me.tbStockNumber.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbStockNumber.Location = New System.Drawing.Point(106, 6)
        Me.tbStockNumber.Name = "tbStockNumber"
        Me.tbStockNumber.Size = New System.Drawing.Size(42, 20)
        Me.tbStockNumber.TabIndex = 0
        Me.tbStockNumber.TabStop = False
        '
        'lblOverAllowance
        '
        Me.lblOverAllowance.AutoSize = True
        Me.lblOverAllowance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOverAllowance.ForeColor = System.Drawing.Color.Red
        Me.lblOverAllowance.Location = New System.Drawing.Point(831, 10)
        Me.lblOverAllowance.Name = "lblOverAllowance"
        Me.lblOverAllowance.Size = New System.Drawing.Size(37, 13)
        Me.lblOverAllowance.TabIndex = 83
        Me.lblOverAllowance.Text = "None"
        Me.lblOverAllowance.Visible = False
        '
        'lblOverAllowanceLabel
        '
        Me.lblOverAllowanceLabel.AutoSize = True
        Me.lblOverAllowanceLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOverAllowanceLabel.ForeColor = System.Drawing.Color.Red
        Me.lblOverAllowanceLabel.Location = New System.Drawing.Point(710, 10)
        Me.lblOverAllowanceLabel.Name = "lblOverAllowanceLabel"
        Me.lblOverAllowanceLabel.Size = New System.Drawing.Size(123, 13)
        Me.lblOverAllowanceLabel.TabIndex = 84
        Me.lblOverAllowanceLabel.Text = "SIV Over-allowance:"
        Me.lblOverAllowanceLabel.Visible = False
        '
        'tbRegDateCover
        '
        Me.tbRegDateCover.BackColor = System.Drawing.SystemColors.Window
        Me.tbRegDateCover.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbRegDateCover.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbRegDateCover.Location = New System.Drawing.Point(776, 65)
        Me.tbRegDateCover.Name = "tbRegDateCover"
        Me.tbRegDateCover.ReadOnly = True
        Me.tbRegDateCover.Size = New System.Drawing.Size(117, 20)
        Me.tbRegDateCover.TabIndex = 15
        Me.tbRegDateCover.Visible = False
        '
        'cbAutomatic
        '
        Me.cbAutomatic.AutoSize = True
        Me.cbAutomatic.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbAutomatic.ForeColor = System.Drawing.Color.Black
        Me.cbAutomatic.Location = New System.Drawing.Point(350, 148)
        Me.cbAutomatic.Name = "cbAutomatic"
        Me.cbAutomatic.Size = New System.Drawing.Size(85, 17)
        Me.cbAutomatic.TabIndex = 115
        Me.cbAutomatic.Text = "cbAutomatic"
        Me.cbAutomatic.UseVisualStyleBackColor = True
        '
        'btnOptions
        '
        Me.btnOptions.BackColor = System.Drawing.Color.Azure
        Me.btnOptions.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnOptions.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOptions.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOptions.ForeColor = System.Drawing.Color.Black
        Me.btnOptions.Location = New System.Drawing.Point(9, 91)
        Me.btnOptions.Name = "btnOptions"
        Me.btnOptions.Size = New System.Drawing.Size(191, 23)
        Me.btnOptions.TabIndex = 16
        Me.btnOptions.Text = "Select/Update Additional Details..."
        Me.btnOptions.UseVisualStyleBackColor = False
        '
        'cbVINlookedup
        '
        Me.cbVINlookedup.AutoSize = True
        Me.cbVINlookedup.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbVINlookedup.ForeColor = System.Drawing.Color.Black
        Me.cbVINlookedup.Location = New System.Drawing.Point(89, 153)
        Me.cbVINlookedup.Name = "cbVINlookedup"
        Me.cbVINlookedup.Size = New System.Drawing.Size(44, 17)
        Me.cbVINlookedup.TabIndex = 91
        Me.cbVINlookedup.Text = "VIN"
        Me.cbVINlookedup.UseVisualStyleBackColor = True
        '
        'cbMakeLookedUp
        '
        Me.cbMakeLookedUp.AutoSize = True
        Me.cbMakeLookedUp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbMakeLookedUp.ForeColor = System.Drawing.Color.Black
        Me.cbMakeLookedUp.Location = New System.Drawing.Point(146, 261)
        Me.cbMakeLookedUp.Name = "cbMakeLookedUp"
        Me.cbMakeLookedUp.Size = New System.Drawing.Size(53, 17)
        Me.cbMakeLookedUp.TabIndex = 92
        Me.cbMakeLookedUp.Text = "Make"
        Me.cbMakeLookedUp.UseVisualStyleBackColor = True
        '
        'cbCCLookedUp
        '
        Me.cbCCLookedUp.AutoSize = True
        Me.cbCCLookedUp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbCCLookedUp.ForeColor = System.Drawing.Color.Black
        Me.cbCCLookedUp.Location = New System.Drawing.Point(226, 153)
        Me.cbCCLookedUp.Name = "cbCCLookedUp"
        Me.cbCCLookedUp.Size = New System.Drawing.Size(40, 17)
        Me.cbCCLookedUp.TabIndex = 93
        Me.cbCCLookedUp.Text = "CC"
        Me.cbCCLookedUp.UseVisualStyleBackColor = True
        '
        'cbDoorsLookedUp
        '
        Me.cbDoorsLookedUp.AutoSize = True
        Me.cbDoorsLookedUp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbDoorsLookedUp.ForeColor = System.Drawing.Color.Black
        Me.cbDoorsLookedUp.Location = New System.Drawing.Point(17, 235)
        Me.cbDoorsLookedUp.Name = "cbDoorsLookedUp"
        Me.cbDoorsLookedUp.Size = New System.Drawing.Size(54, 17)
        Me.cbDoorsLookedUp.TabIndex = 94
        Me.cbDoorsLookedUp.Text = "Doors"
        Me.cbDoorsLookedUp.UseVisualStyleBackColor = True
        '
        'cbEngineNoLookedUp
        '
        Me.cbEngineNoLookedUp.AutoSize = True
        Me.cbEngineNoLookedUp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbEngineNoLookedUp.ForeColor = System.Drawing.Color.Black
        Me.cbEngineNoLookedUp.Location = New System.Drawing.Point(356, 173)
        Me.cbEngineNoLookedUp.Name = "cbEngineNoLookedUp"
        Me.cbEngineNoLookedUp.Size = New System.Drawing.Size(73, 17)
        Me.cbEngineNoLookedUp.TabIndex = 95
        Me.cbEngineNoLookedUp.Text = "EngineNo"
        Me.cbEngineNoLookedUp.UseVisualStyleBackColor = True
        '
        'cbForwardGearsCountLookedUp
        '
        Me.cbForwardGearsCountLookedUp.AutoSize = True
        Me.cbForwardGearsCountLookedUp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbForwardGearsCountLookedUp.ForeColor = System.Drawing.Color.Black
        Me.cbForwardGearsCountLookedUp.Location = New System.Drawing.Point(146, 241)
        Me.cbForwardGearsCountLookedUp.Name = "cbForwardGearsCountLookedUp"
        Me.cbForwardGearsCountLookedUp.Size = New System.Drawing.Size(120, 17)
        Me.cbForwardGearsCountLookedUp.TabIndex = 96
        Me.cbForwardGearsCountLookedUp.Text = "ForwardGearsCount"
        Me.cbForwardGearsCountLookedUp.UseVisualStyleBackColor = True
        '
        'cbColourLookedUp
        '
        Me.cbColourLookedUp.AutoSize = True
        Me.cbColourLookedUp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbColourLookedUp.ForeColor = System.Drawing.Color.Black
        Me.cbColourLookedUp.Location = New System.Drawing.Point(15, 153)
        Me.cbColourLookedUp.Name = "cbColourLookedUp"
        Me.cbColourLookedUp.Size = New System.Drawing.Size(56, 17)
        Me.cbColourLookedUp.TabIndex = 97
        Me.cbColourLookedUp.Text = "Colour"
        Me.cbColourLookedUp.UseVisualStyleBackColor = True
        '
        'cbModelLookedUp
        '
        Me.cbModelLookedUp.AutoSize = True
        Me.cbModelLookedUp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbModelLookedUp.ForeColor = System.Drawing.Color.Black
        Me.cbModelLookedUp.Location = New System.Drawing.Point(103, 173)
        Me.cbModelLookedUp.Name = "cbModelLookedUp"
        Me.cbModelLookedUp.Size = New System.Drawing.Size(55, 17)
        Me.cbModelLookedUp.TabIndex = 98
        Me.cbModelLookedUp.Text = "Model"
        Me.cbModelLookedUp.UseVisualStyleBackColor = True
        '
        'cbFirstRegLookedUp
        '
        Me.cbFirstRegLookedUp.AutoSize = True
        Me.cbFirstRegLookedUp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbFirstRegLookedUp.ForeColor = System.Drawing.Color.Black
        Me.cbFirstRegLookedUp.Location = New System.Drawing.Point(318, 241)
        Me.cbFirstRegLookedUp.Name = "cbFirstRegLookedUp"
        Me.cbFirstRegLookedUp.Size = New System.Drawing.Size(65, 17)
        Me.cbFirstRegLookedUp.TabIndex = 99
        Me.cbFirstRegLookedUp.Text = "FirstReg"
        Me.cbFirstRegLookedUp.UseVisualStyleBackColor = True
        '
        'cbSeatsLookedUp
        '
        Me.cbSeatsLookedUp.AutoSize = True
        Me.cbSeatsLookedUp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbSeatsLookedUp.ForeColor = System.Drawing.Color.Black
        Me.cbSeatsLookedUp.Location = New System.Drawing.Point(199, 173)
        Me.cbSeatsLookedUp.Name = "cbSeatsLookedUp"
        Me.cbSeatsLookedUp.Size = New System.Drawing.Size(53, 17)
        Me.cbSeatsLookedUp.TabIndex = 100
        Me.cbSeatsLookedUp.Text = "Seats"
        Me.cbSeatsLookedUp.UseVisualStyleBackColor = True
        '
        'cbFuelLookedUp
        '
        Me.cbFuelLookedUp.AutoSize = True
        Me.cbFuelLookedUp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbFuelLookedUp.ForeColor = System.Drawing.Color.Black
        Me.cbFuelLookedUp.Location = New System.Drawing.Point(289, 156)
        Me.cbFuelLookedUp.Name = "cbFuelLookedUp"
        Me.cbFuelLookedUp.Size = New System.Drawing.Size(46, 17)
        Me.cbFuelLookedUp.TabIndex = 101
        Me.cbFuelLookedUp.Text = "Fuel"
        Me.cbFuelLookedUp.UseVisualStyleBackColor = True
        '
        'cbDESC
        '
        Me.cbDESC.AutoSize = True
        Me.cbDESC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbDESC.ForeColor = System.Drawing.Color.Black
        Me.cbDESC.Location = New System.Drawing.Point(55, 258)
        Me.cbDESC.Name = "cbDESC"
        Me.cbDESC.Size = New System.Drawing.Size(55, 17)
        Me.cbDESC.TabIndex = 107
        Me.cbDESC.Text = "DESC"
        Me.cbDESC.UseVisualStyleBackColor = True
        '
        'tbMileage
        '
        Me.tbMileage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbMileage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbMileage.Location = New System.Drawing.Point(356, 18)
        Me.tbMileage.Name = "tbMileage"
        Me.tbMileage.Size = New System.Drawing.Size(54, 20)
        Me.tbMileage.TabIndex = 2
        '
        'GroupBoxVehicleDetails
        '
        Me.GroupBoxVehicleDetails.Controls.Add(Me.lblMOTExpiryDatelbl)
        Me.GroupBoxVehicleDetails.Controls.Add(Me.rtbPrivateComments)
        Me.GroupBoxVehicleDetails.Controls.Add(Me.rtbInvoiceComments)
        Me.GroupBoxVehicleDetails.Controls.Add(Me.PictureBoxVAT)
        Me.GroupBoxVehicleDetails.Controls.Add(Me.tbGears)
        Me.GroupBoxVehicleDetails.Controls.Add(Me.radbtnNo)
        Me.GroupBoxVehicleDetails.Controls.Add(Me.radbtnYes)
        Me.GroupBoxVehicleDetails.Controls.Add(Me.chboxMOT)
        Me.GroupBoxVehicleDetails.Controls.Add(Me.DateTimePickerMOT)
        Me.GroupBoxVehicleDetails.Controls.Add(Me.Label2)
        Me.GroupBoxVehicleDetails.Controls.Add(Me.tbMileage)
        Me.GroupBoxVehicleDetails.Controls.Add(Me.LabelAdditionalInformation)
        Me.GroupBoxVehicleDetails.Controls.Add(Me.cbDESC)
        Me.GroupBoxVehicleDetails.Controls.Add(Me.Label35)
        Me.GroupBoxVehicleDetails.Controls.Add(Me.cbFuelLookedUp)
        Me.GroupBoxVehicleDetails.Controls.Add(Me.cbSeatsLookedUp)
        Me.GroupBoxVehicleDetails.Controls.Add(Me.cbFirstRegLookedUp)
        Me.GroupBoxVehicleDetails.Controls.Add(Me.cbModelLookedUp)
        Me.GroupBoxVehicleDetails.Controls.Add(Me.cbColourLookedUp)
        Me.GroupBoxVehicleDetails.Controls.Add(Me.cbForwardGearsCountLookedUp)
        Me.GroupBoxVehicleDetails.Controls.Add(Me.cbEngineNoLookedUp)
        Me.GroupBoxVehicleDetails.Controls.Add(Me.cbDoorsLookedUp)
        Me.GroupBoxVehicleDetails.Controls.Add(Me.cbCCLookedUp)
        Me.GroupBoxVehicleDetails.Controls.Add(Me.cbMakeLookedUp)
        Me.GroupBoxVehicleDetails.Controls.Add(Me.cbVINlookedup)
        Me.GroupBoxVehicleDetails.Controls.Add(Me.Label14)
        Me.GroupBoxVehicleDetails.Controls.Add(Me.tbDrs)
        Me.GroupBoxVehicleDetails.Controls.Add(Me.tbSeats)
        Me.GroupBoxVehicleDetails.Controls.Add(Me.btnOptions)
        Me.GroupBoxVehicleDetails.Controls.Add(Me.Label32)
        Me.GroupBoxVehicleDetails.Controls.Add(Me.Label15)
        Me.GroupBoxVehicleDetails.Controls.Add(Me.lblCommentsTitle)
        Me.GroupBoxVehicleDetails.Controls.Add(Me.tbFuel)
        Me.GroupBoxVehicleDetails.Controls.Add(Me.tbEngcc)
        Me.GroupBoxVehicleDetails.Controls.Add(Me.Label11)
        Me.GroupBoxVehicleDetails.Controls.Add(Me.Label13)
        Me.GroupBoxVehicleDetails.Controls.Add(Me.Label9)
        Me.GroupBoxVehicleDetails.Controls.Add(Me.lblPIVATRate)
        Me.GroupBoxVehicleDetails.Controls.Add(Me.tbModel)
        Me.GroupBoxVehicleDetails.Controls.Add(Me.Label8)
        Me.GroupBoxVehicleDetails.Controls.Add(Me.tbMake)
        Me.GroupBoxVehicleDetails.Controls.Add(Me.btnGetDataCheck)
        Me.GroupBoxVehicleDetails.Controls.Add(Me.Label23)
        Me.GroupBoxVehicleDetails.Controls.Add(Me.Label22)
        Me.GroupBoxVehicleDetails.Controls.Add(Me.tbChassisNo)
        Me.GroupBoxVehicleDetails.Controls.Add(Me.Label21)
        Me.GroupBoxVehicleDetails.Controls.Add(Me.tbEngineNo)
        Me.GroupBoxVehicleDetails.Controls.Add(Me.Label20)
        Me.GroupBoxVehicleDetails.Controls.Add(Me.tbPlate)
        Me.GroupBoxVehicleDetails.Controls.Add(Me.Label19)
        Me.GroupBoxVehicleDetails.Controls.Add(Me.lblMilesKm)
        Me.GroupBoxVehicleDetails.Controls.Add(Me.tbRegistration)
        Me.GroupBoxVehicleDetails.Controls.Add(Me.Label17)
        Me.GroupBoxVehicleDetails.Controls.Add(Me.cbAutomatic)
        Me.GroupBoxVehicleDetails.Controls.Add(Me.dtpkrDateReg)
        Me.GroupBoxVehicleDetails.Controls.Add(Me.tbRegDateCover)
        Me.GroupBoxVehicleDetails.Controls.Add(Me.cboxColour)
        Me.GroupBoxVehicleDetails.Controls.Add(Me.lblMOTExpiryDate)
        Me.GroupBoxVehicleDetails.Controls.Add(Me.RichTextBoxFetched)
        Me.GroupBoxVehicleDetails.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxVehicleDetails.ForeColor = System.Drawing.Color.Red
        Me.GroupBoxVehicleDetails.Location = New System.Drawing.Point(4, 92)
        Me.GroupBoxVehicleDetails.Name = "GroupBoxVehicleDetails"
        Me.GroupBoxVehicleDetails.Size = New System.Drawing.Size(899, 295)
        Me.GroupBoxVehicleDetails.TabIndex = 2
        Me.GroupBoxVehicleDetails.TabStop = False
        Me.GroupBoxVehicleDetails.Text = "Vehicle Details"
        '
        'MTAv3DataSet
        '
        Me.MTAv3DataSet.DataSetName = "MTAv3DataSet"
        Me.MTAv3DataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'fmPI
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(907, 621)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnImported)
        Me.Controls.Add(Me.PictureBoxStockNumber)
        Me.Controls.Add(Me.lblRetailMargin)
        Me.Controls.Add(Me.lblTradeMarginLabel)
        Me.Controls.Add(Me.lblOverAllowanceLabel)
        Me.Controls.Add(Me.lblOverAllowance)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.btnAdditionalChecks)
        Me.Controls.Add(Me.btnPrintPDI)
        Me.Controls.Add(Me.btnPrintSORAgreement)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.lblRRPMargin)
        Me.Controls.Add(Me.lblTradeMargin)
        Me.Controls.Add(Me.tbStockNumber)
        Me.Controls.Add(Me.GroupBoxVehicleDetails)
        Me.Controls.Add(Me.lblSold2)
        Me.Controls.Add(Me.lblSold1)
        Me.Controls.Add(Me.lblPREVIOUS_KEEPERS)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.lblStockNumberlbl)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnEnterTransaction)
        Me.Controls.Add(Me.btnRaiseSI)
        Me.Controls.Add(Me.btnViewPurchaseInvoice)
        Me.Controls.Add(Me.btnLast)
        Me.Controls.Add(Me.btnFirst)
        Me.Controls.Add(Me.btnPrevious)
        Me.Controls.Add(Me.btnNext)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lblSupplierAddress3)
        Me.Controls.Add(Me.lblSupplierAddress2)
        Me.Controls.Add(Me.lblSupplierAddress4)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblSupplierPostCode)
        Me.Controls.Add(Me.lblSupplierAddress5)
        Me.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(923, 637)
        Me.MinimumSize = New System.Drawing.Size(923, 637)
        Me.Name = "fmPI"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxSIV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxStockNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxVAT, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxVehicleDetails.ResumeLayout(False)
        Me.GroupBoxVehicleDetails.PerformLayout()
        CType(Me.MTAv3DataSet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
