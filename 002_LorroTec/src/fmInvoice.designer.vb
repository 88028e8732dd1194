Partial Class fmInvoice
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fmInvoice))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cbExport = New System.Windows.Forms.CheckBox()
        Me.lblAt0 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.PictureBox9 = New System.Windows.Forms.PictureBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.lblPaidUp = New System.Windows.Forms.Label()
        Me.tbDescription = New System.Windows.Forms.TextBox()
        Me.ChbxShowSI = New System.Windows.Forms.CheckBox()
        Me.lblVATRate = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.BtnAddCategory = New System.Windows.Forms.Button()
        Me.tbInvoiceAmount = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.gpbxContact = New System.Windows.Forms.GroupBox()
        Me.tbInvoiceToOrFrom = New System.Windows.Forms.TextBox()
        Me.lblBalance = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.tbStockNumber = New System.Windows.Forms.TextBox()
        Me.lblDescription = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.chkbxVAT = New System.Windows.Forms.CheckBox()
        Me.combxCategory = New System.Windows.Forms.ComboBox()
        Me.lblCategory = New System.Windows.Forms.Label()
        Me.dttmpkrInvoiceDate = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblInvoiceNumber = New System.Windows.Forms.Label()
        Me.gpboxInOut = New System.Windows.Forms.GroupBox()
        Me.PictureBox10 = New System.Windows.Forms.PictureBox()
        Me.radbtnOutgoing = New System.Windows.Forms.RadioButton()
        Me.radbtnIncoming = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tbReference = New System.Windows.Forms.TextBox()
        Me.lblSupplier = New System.Windows.Forms.Label()
        Me.btnEnterPayment = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnViewHistory = New System.Windows.Forms.Button()
        Me.btnPrintInvoice = New System.Windows.Forms.Button()
        Me.lblPaid2 = New System.Windows.Forms.Label()
        Me.btnMultiplePayments = New System.Windows.Forms.Button()
        Me.lblInvoiceCount = New System.Windows.Forms.Label()
        Me.lblPaid = New System.Windows.Forms.Label()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.PictureBox8 = New System.Windows.Forms.PictureBox()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblPaidByID = New System.Windows.Forms.Label()
        Me.lblAuto = New System.Windows.Forms.Label()
        Me.ToolTip2 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gpbxContact.SuspendLayout()
        Me.gpboxInOut.SuspendLayout()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.cbExport)
        Me.GroupBox1.Controls.Add(Me.lblAt0)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.PictureBox9)
        Me.GroupBox1.Controls.Add(Me.PictureBox4)
        Me.GroupBox1.Controls.Add(Me.PictureBox3)
        Me.GroupBox1.Controls.Add(Me.PictureBox2)
        Me.GroupBox1.Controls.Add(Me.lblPaidUp)
        Me.GroupBox1.Controls.Add(Me.tbDescription)
        Me.GroupBox1.Controls.Add(Me.ChbxShowSI)
        Me.GroupBox1.Controls.Add(Me.lblVATRate)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.BtnAddCategory)
        Me.GroupBox1.Controls.Add(Me.tbInvoiceAmount)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.gpbxContact)
        Me.GroupBox1.Controls.Add(Me.lblBalance)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.tbStockNumber)
        Me.GroupBox1.Controls.Add(Me.lblDescription)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.chkbxVAT)
        Me.GroupBox1.Controls.Add(Me.combxCategory)
        Me.GroupBox1.Controls.Add(Me.lblCategory)
        Me.GroupBox1.Controls.Add(Me.dttmpkrInvoiceDate)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.lblInvoiceNumber)
        Me.GroupBox1.Controls.Add(Me.gpboxInOut)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.tbReference)
        Me.GroupBox1.Controls.Add(Me.lblSupplier)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(887, 281)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.GroupBox1, " Advice on how to make this invoice show on a Sales Invoice.")
        '
        'Label13
        '
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(7, 149)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(82, 13)
        Me.Label13.TabIndex = 158
        Me.Label13.Text = "Item if for export"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.Label13, "VAT is calculated automatically if this box is ticked.")
        '
        'Label8
        '
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(7, 136)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(82, 13)
        Me.Label8.TabIndex = 157
        Me.Label8.Text = "Tick box if"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.Label8, "VAT is calculated automatically if this box is ticked.")
        '
        'cbExport
        '
        Me.cbExport.AutoSize = True
        Me.cbExport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbExport.Location = New System.Drawing.Point(41, 165)
        Me.cbExport.Name = "cbExport"
        Me.cbExport.Size = New System.Drawing.Size(12, 11)
        Me.cbExport.TabIndex = 156
        Me.ToolTip1.SetToolTip(Me.cbExport, "Tick this box when the invoice is for an export.")
        Me.ToolTip2.SetToolTip(Me.cbExport, "Tick for exports")
        Me.cbExport.UseVisualStyleBackColor = True
        '
        'lblAt0
        '
        Me.lblAt0.ForeColor = System.Drawing.Color.Maroon
        Me.lblAt0.Location = New System.Drawing.Point(99, 152)
        Me.lblAt0.Name = "lblAt0"
        Me.lblAt0.Size = New System.Drawing.Size(143, 13)
        Me.lblAt0.TabIndex = 155
        Me.lblAt0.Text = "(At 0 if not applicable)"
        Me.lblAt0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lblAt0, "The stock number that this invoice relates to.")
        Me.ToolTip2.SetToolTip(Me.lblAt0, "If there is a stock number and the invoice is outgoing, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "tick the 'Show o" &
        "n Sales Invoice' box if  you want to " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "display this invoice item " &
        "on the vehicle sales invoice." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(706, 170)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(154, 13)
        Me.Label11.TabIndex = 144
        Me.Label11.Text = "Click here for Credit Note facts."
        '
        'PictureBox9
        '
        Me.PictureBox9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox9.Image = CType(resources.GetObject("PictureBox9.Image"), System.Drawing.Image)
        Me.PictureBox9.Location = New System.Drawing.Point(206, 167)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(14, 20)
        Me.PictureBox9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox9.TabIndex = 139
        Me.PictureBox9.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox9, "Why enter a stock number?")
        '
        'PictureBox4
        '
        Me.PictureBox4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(698, 239)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(14, 20)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox4.TabIndex = 138
        Me.PictureBox4.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox4, "Why tick this box?")
        '
        'PictureBox3
        '
        Me.PictureBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(858, 74)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(14, 20)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox3.TabIndex = 137
        Me.PictureBox3.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox3, "Advice on entering a Credit Note amount.")
        '
        'PictureBox2
        '
        Me.PictureBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(59, 97)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(14, 20)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 136
        Me.PictureBox2.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox2, "This box ticks automatically but can be overridden.")
        '
        'lblPaidUp
        '
        Me.lblPaidUp.AutoSize = True
        Me.lblPaidUp.Location = New System.Drawing.Point(35, 179)
        Me.lblPaidUp.Name = "lblPaidUp"
        Me.lblPaidUp.Size = New System.Drawing.Size(0, 13)
        Me.lblPaidUp.TabIndex = 56
        Me.lblPaidUp.Visible = False
        '
        'tbDescription
        '
        Me.tbDescription.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbDescription.Location = New System.Drawing.Point(324, 97)
        Me.tbDescription.MaxLength = 255
        Me.tbDescription.Multiline = True
        Me.tbDescription.Name = "tbDescription"
        Me.tbDescription.Size = New System.Drawing.Size(376, 90)
        Me.tbDescription.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.tbDescription, "A description for this invoice.")
        '
        'ChbxShowSI
        '
        Me.ChbxShowSI.AutoSize = True
        Me.ChbxShowSI.Enabled = False
        Me.ChbxShowSI.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ChbxShowSI.Location = New System.Drawing.Point(565, 239)
        Me.ChbxShowSI.Name = "ChbxShowSI"
        Me.ChbxShowSI.Size = New System.Drawing.Size(132, 17)
        Me.ChbxShowSI.TabIndex = 55
        Me.ChbxShowSI.Text = "Show on Sales Invoice"
        Me.ToolTip1.SetToolTip(Me.ChbxShowSI, "Tick box to show as an item on the sales invoice.")
        Me.ToolTip2.SetToolTip(Me.ChbxShowSI, "If there is a stock number and the invoice is outgoing, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "tick the 'Show o" &
        "n Sales Invoice' box if  you want to " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "display this invoice item " &
        "on the vehicle sales invoice." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.ChbxShowSI.UseVisualStyleBackColor = True
        '
        'lblVATRate
        '
        Me.lblVATRate.ForeColor = System.Drawing.Color.Blue
        Me.lblVATRate.Location = New System.Drawing.Point(82, 99)
        Me.lblVATRate.Name = "lblVATRate"
        Me.lblVATRate.Size = New System.Drawing.Size(49, 16)
        Me.lblVATRate.TabIndex = 54
        Me.lblVATRate.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.lblVATRate, "The VAT rate is taken from the Category settings.")
        Me.ToolTip2.SetToolTip(Me.lblVATRate, "The VAT rate is set automatically according " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "to the category that is " &
        "selected.  If, for example," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "the supplier is not VAT registere" &
        "d, untick the" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "box to reset the VAT rate to zero.")
        '
        'Label4
        '
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(78, 81)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(61, 13)
        Me.Label4.TabIndex = 52
        Me.Label4.Text = "VAT rate"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.Label4, "VAT is calculated automatically if this box is ticked.")
        '
        'BtnAddCategory
        '
        Me.BtnAddCategory.BackColor = System.Drawing.Color.Azure
        Me.BtnAddCategory.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnAddCategory.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnAddCategory.ForeColor = System.Drawing.Color.Black
        Me.BtnAddCategory.Location = New System.Drawing.Point(711, 35)
        Me.BtnAddCategory.Margin = New System.Windows.Forms.Padding(1, 3, 1, 3)
        Me.BtnAddCategory.Name = "BtnAddCategory"
        Me.BtnAddCategory.Size = New System.Drawing.Size(154, 23)
        Me.BtnAddCategory.TabIndex = 50
        Me.BtnAddCategory.TabStop = False
        Me.BtnAddCategory.Text = "Add a new category..."
        Me.ToolTip1.SetToolTip(Me.BtnAddCategory, "Add a new category.")
        Me.BtnAddCategory.UseVisualStyleBackColor = False
        '
        'tbInvoiceAmount
        '
        Me.tbInvoiceAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbInvoiceAmount.Location = New System.Drawing.Point(708, 97)
        Me.tbInvoiceAmount.Name = "tbInvoiceAmount"
        Me.tbInvoiceAmount.Size = New System.Drawing.Size(78, 20)
        Me.tbInvoiceAmount.TabIndex = 6
        Me.ToolTip2.SetToolTip(Me.tbInvoiceAmount, "Credit notes have an amount less than zero.")
        Me.ToolTip1.SetToolTip(Me.tbInvoiceAmount, "Invoice amount disabled for automatic entries.")
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(717, 127)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(65, 13)
        Me.Label2.TabIndex = 43
        Me.Label2.Text = "Balance o/s"
        Me.ToolTip1.SetToolTip(Me.Label2, "The balance outstanding on this invoice.")
        '
        'gpbxContact
        '
        Me.gpbxContact.Controls.Add(Me.tbInvoiceToOrFrom)
        Me.gpbxContact.ForeColor = System.Drawing.Color.Black
        Me.gpbxContact.Location = New System.Drawing.Point(122, 216)
        Me.gpbxContact.Name = "gpbxContact"
        Me.gpbxContact.Size = New System.Drawing.Size(411, 58)
        Me.gpbxContact.TabIndex = 8
        Me.gpbxContact.TabStop = False
        Me.gpbxContact.Text = "Invoice TO (Select a contact)"
        Me.ToolTip1.SetToolTip(Me.gpbxContact, " ")
        '
        'tbInvoiceToOrFrom
        '
        Me.tbInvoiceToOrFrom.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.tbInvoiceToOrFrom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbInvoiceToOrFrom.Location = New System.Drawing.Point(22, 23)
        Me.tbInvoiceToOrFrom.Name = "tbInvoiceToOrFrom"
        Me.tbInvoiceToOrFrom.ReadOnly = True
        Me.tbInvoiceToOrFrom.Size = New System.Drawing.Size(366, 20)
        Me.tbInvoiceToOrFrom.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.tbInvoiceToOrFrom, "The name of the person or company that relates to this invoice")
        '
        'lblBalance
        '
        Me.lblBalance.ForeColor = System.Drawing.Color.Blue
        Me.lblBalance.Location = New System.Drawing.Point(705, 146)
        Me.lblBalance.Name = "lblBalance"
        Me.lblBalance.Size = New System.Drawing.Size(80, 13)
        Me.lblBalance.TabIndex = 42
        Me.lblBalance.Text = "0"
        Me.lblBalance.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lblBalance, "The balance outstanding on this invoice.")
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(142, 137)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(55, 13)
        Me.Label12.TabIndex = 19
        Me.Label12.Text = "Stock No."
        Me.ToolTip1.SetToolTip(Me.Label12, "The stock number that this invoice relates to.")
        Me.ToolTip2.SetToolTip(Me.Label12, "If there is a stock number and the invoice is outgoing, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "tick the 'Show o" &
        "n Sales Invoice' box if  you want to " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "display this invoice item " &
        "on the vehicle sales invoice." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(705, 81)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(149, 13)
        Me.Label10.TabIndex = 17
        Me.Label10.Text = "Invoice or Credit Note Amount"
        Me.ToolTip1.SetToolTip(Me.Label10, "Invoice amount disabled for automatic entries.")
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(790, 100)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(75, 13)
        Me.Label9.TabIndex = 16
        Me.Label9.Text = "(Inc. any VAT)"
        Me.ToolTip1.SetToolTip(Me.Label9, "Invoice amount disabled for automatic entries.")
        '
        'tbStockNumber
        '
        Me.tbStockNumber.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbStockNumber.Location = New System.Drawing.Point(144, 168)
        Me.tbStockNumber.MaxLength = 13
        Me.tbStockNumber.Name = "tbStockNumber"
        Me.tbStockNumber.Size = New System.Drawing.Size(53, 20)
        Me.tbStockNumber.TabIndex = 7
        Me.ToolTip2.SetToolTip(Me.tbStockNumber, "If there is a stock number and the invoice is outgoing, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "tick the 'Show o" &
        "n Sales Invoice' box if  you want to " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "display this invoice item " &
        "on the vehicle sales invoice.")
        Me.ToolTip1.SetToolTip(Me.tbStockNumber, "The stock number that this invoice relates to.")
        '
        'lblDescription
        '
        Me.lblDescription.AutoSize = True
        Me.lblDescription.ForeColor = System.Drawing.Color.Black
        Me.lblDescription.Location = New System.Drawing.Point(321, 81)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(129, 13)
        Me.lblDescription.TabIndex = 13
        Me.lblDescription.Text = "Description (required field)"
        Me.ToolTip1.SetToolTip(Me.lblDescription, "A description for this invoice.")
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(141, 81)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(95, 13)
        Me.Label7.TabIndex = 10
        Me.Label7.Text = "Invoice Reference"
        Me.ToolTip1.SetToolTip(Me.Label7, "Either a company reference or an incoming invoice reference.")
        '
        'Label6
        '
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(6, 68)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(82, 13)
        Me.Label6.TabIndex = 9
        Me.Label6.Text = "Tick box if"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.Label6, "VAT is calculated automatically if this box is ticked.")
        '
        'Label5
        '
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(6, 81)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(82, 13)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "VAT applies"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.Label5, "VAT is calculated automatically if this box is ticked.")
        '
        'chkbxVAT
        '
        Me.chkbxVAT.AutoSize = True
        Me.chkbxVAT.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkbxVAT.Location = New System.Drawing.Point(41, 102)
        Me.chkbxVAT.Name = "chkbxVAT"
        Me.chkbxVAT.Size = New System.Drawing.Size(12, 11)
        Me.chkbxVAT.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.chkbxVAT, "VAT is calculated automatically if this box is ticked.")
        Me.ToolTip2.SetToolTip(Me.chkbxVAT, "The VAT rate is set automatically according " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "to the category that is " &
        "selected.  If, for example," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "the supplier is not VAT registere" &
        "d, untick the" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "box to reset the VAT rate to zero.")
        Me.chkbxVAT.UseVisualStyleBackColor = True
        '
        'combxCategory
        '
        Me.combxCategory.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.combxCategory.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.combxCategory.DropDownHeight = 200
        Me.combxCategory.DropDownWidth = 220
        Me.combxCategory.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.combxCategory.FormattingEnabled = True
        Me.combxCategory.IntegralHeight = False
        Me.combxCategory.Items.AddRange(New Object() {"Select category from list."})
        Me.combxCategory.Location = New System.Drawing.Point(464, 36)
        Me.combxCategory.MaxLength = 50
        Me.combxCategory.Name = "combxCategory"
        Me.combxCategory.Size = New System.Drawing.Size(227, 21)
        Me.combxCategory.Sorted = True
        Me.combxCategory.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.combxCategory, "The category to which this invoice applies to")
        '
        'lblCategory
        '
        Me.lblCategory.AutoSize = True
        Me.lblCategory.ForeColor = System.Drawing.Color.Black
        Me.lblCategory.Location = New System.Drawing.Point(461, 19)
        Me.lblCategory.Name = "lblCategory"
        Me.lblCategory.Size = New System.Drawing.Size(49, 13)
        Me.lblCategory.TabIndex = 5
        Me.lblCategory.Text = "Category"
        Me.ToolTip1.SetToolTip(Me.lblCategory, "The category to which this invoice applies to")
        '
        'dttmpkrInvoiceDate
        '
        Me.dttmpkrInvoiceDate.Location = New System.Drawing.Point(325, 36)
        Me.dttmpkrInvoiceDate.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dttmpkrInvoiceDate.Name = "dttmpkrInvoiceDate"
        Me.dttmpkrInvoiceDate.Size = New System.Drawing.Size(121, 20)
        Me.dttmpkrInvoiceDate.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.dttmpkrInvoiceDate, "The tax date of the current invoice.")
        Me.dttmpkrInvoiceDate.Value = New Date(2006, 12, 19, 21, 32, 0, 0)
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(322, 18)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(68, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Invoice Date"
        Me.ToolTip1.SetToolTip(Me.Label3, "The tax date of the current invoice.")
        '
        'lblInvoiceNumber
        '
        Me.lblInvoiceNumber.ForeColor = System.Drawing.Color.Blue
        Me.lblInvoiceNumber.Location = New System.Drawing.Point(7, 37)
        Me.lblInvoiceNumber.Name = "lblInvoiceNumber"
        Me.lblInvoiceNumber.Size = New System.Drawing.Size(82, 18)
        Me.lblInvoiceNumber.TabIndex = 2
        Me.lblInvoiceNumber.Text = "0"
        Me.lblInvoiceNumber.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lblInvoiceNumber, "The invoice number (automatically generated)")
        '
        'gpboxInOut
        '
        Me.gpboxInOut.Controls.Add(Me.PictureBox10)
        Me.gpboxInOut.Controls.Add(Me.radbtnOutgoing)
        Me.gpboxInOut.Controls.Add(Me.radbtnIncoming)
        Me.gpboxInOut.ForeColor = System.Drawing.Color.Maroon
        Me.gpboxInOut.Location = New System.Drawing.Point(95, 19)
        Me.gpboxInOut.Name = "gpboxInOut"
        Me.gpboxInOut.Size = New System.Drawing.Size(211, 45)
        Me.gpboxInOut.TabIndex = 0
        Me.gpboxInOut.TabStop = False
        Me.gpboxInOut.Text = "Invoice Type (bills are incoming)"
        Me.ToolTip1.SetToolTip(Me.gpboxInOut, "The invoice type (incoming or outgoing)")
        '
        'PictureBox10
        '
        Me.PictureBox10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox10.Image = CType(resources.GetObject("PictureBox10.Image"), System.Drawing.Image)
        Me.PictureBox10.Location = New System.Drawing.Point(165, 0)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Size = New System.Drawing.Size(14, 20)
        Me.PictureBox10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox10.TabIndex = 140
        Me.PictureBox10.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox10, "Advice on whether INCOMING or OUTGOING.")
        '
        'radbtnOutgoing
        '
        Me.radbtnOutgoing.AutoSize = True
        Me.radbtnOutgoing.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.radbtnOutgoing.ForeColor = System.Drawing.Color.Black
        Me.radbtnOutgoing.Location = New System.Drawing.Point(121, 19)
        Me.radbtnOutgoing.Name = "radbtnOutgoing"
        Me.radbtnOutgoing.Size = New System.Drawing.Size(67, 17)
        Me.radbtnOutgoing.TabIndex = 1
        Me.radbtnOutgoing.Text = "Outgoing"
        Me.ToolTip1.SetToolTip(Me.radbtnOutgoing, "Outgoing invoices are invoices that you send out to customers, etc..")
        Me.ToolTip2.SetToolTip(Me.radbtnOutgoing, "If there is a stock number and the invoice is outgoing, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "tick the 'Show o" &
        "n Sales Invoice' box if  you want to " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "display this invoice item " &
        "on the vehicle sales invoice." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.radbtnOutgoing.UseVisualStyleBackColor = True
        '
        'radbtnIncoming
        '
        Me.radbtnIncoming.AutoSize = True
        Me.radbtnIncoming.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.radbtnIncoming.ForeColor = System.Drawing.Color.Black
        Me.radbtnIncoming.Location = New System.Drawing.Point(33, 18)
        Me.radbtnIncoming.Name = "radbtnIncoming"
        Me.radbtnIncoming.Size = New System.Drawing.Size(67, 17)
        Me.radbtnIncoming.TabIndex = 0
        Me.radbtnIncoming.Text = "Incoming"
        Me.ToolTip1.SetToolTip(Me.radbtnIncoming, "Incoming invoices are invoices that you receive from suppliers, etc..")
        Me.radbtnIncoming.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(6, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(82, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Invoice Number"
        Me.ToolTip1.SetToolTip(Me.Label1, "The invoice number (automatically generated)")
        '
        'tbReference
        '
        Me.tbReference.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbReference.Location = New System.Drawing.Point(144, 97)
        Me.tbReference.MaxLength = 50
        Me.tbReference.Name = "tbReference"
        Me.tbReference.Size = New System.Drawing.Size(172, 20)
        Me.tbReference.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.tbReference, "Either a company reference or an incoming invoice reference.")
        '
        'lblSupplier
        '
        Me.lblSupplier.AutoSize = True
        Me.lblSupplier.ForeColor = System.Drawing.Color.Black
        Me.lblSupplier.Location = New System.Drawing.Point(141, 67)
        Me.lblSupplier.Name = "lblSupplier"
        Me.lblSupplier.Size = New System.Drawing.Size(52, 13)
        Me.lblSupplier.TabIndex = 5
        Me.lblSupplier.Text = "Supplier's"
        Me.ToolTip1.SetToolTip(Me.lblSupplier, "Either a company reference or an incoming invoice reference.")
        '
        'btnEnterPayment
        '
        Me.btnEnterPayment.BackColor = System.Drawing.Color.Azure
        Me.btnEnterPayment.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnEnterPayment.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEnterPayment.ForeColor = System.Drawing.Color.Black
        Me.btnEnterPayment.Location = New System.Drawing.Point(669, 295)
        Me.btnEnterPayment.Name = "btnEnterPayment"
        Me.btnEnterPayment.Size = New System.Drawing.Size(180, 23)
        Me.btnEnterPayment.TabIndex = 2
        Me.btnEnterPayment.TabStop = False
        Me.btnEnterPayment.Text = "Enter a new payment or credit..."
        Me.ToolTip1.SetToolTip(Me.btnEnterPayment, "Enter a payment on this invoice.")
        Me.btnEnterPayment.UseVisualStyleBackColor = False
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.Color.LightGreen
        Me.btnSave.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSave.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSave.Location = New System.Drawing.Point(450, 331)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(132, 23)
        Me.btnSave.TabIndex = 10
        Me.btnSave.Text = "Finished"
        Me.ToolTip1.SetToolTip(Me.btnSave, "Save any changes made and close this window.")
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.Color.Red
        Me.btnCancel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.ForeColor = System.Drawing.Color.White
        Me.btnCancel.Location = New System.Drawing.Point(304, 331)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(132, 23)
        Me.btnCancel.TabIndex = 9
        Me.btnCancel.TabStop = False
        Me.btnCancel.Text = "Cancel"
        Me.ToolTip1.SetToolTip(Me.btnCancel, "Cancel changes and close this window.")
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'ToolTip1
        '
        Me.ToolTip1.AutomaticDelay = 0
        Me.ToolTip1.AutoPopDelay = 5000
        '
        'btnViewHistory
        '
        Me.btnViewHistory.BackColor = System.Drawing.Color.Azure
        Me.btnViewHistory.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnViewHistory.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnViewHistory.ForeColor = System.Drawing.Color.Black
        Me.btnViewHistory.Location = New System.Drawing.Point(41, 295)
        Me.btnViewHistory.Name = "btnViewHistory"
        Me.btnViewHistory.Size = New System.Drawing.Size(179, 23)
        Me.btnViewHistory.TabIndex = 0
        Me.btnViewHistory.TabStop = False
        Me.btnViewHistory.Text = "View payment history..."
        Me.ToolTip1.SetToolTip(Me.btnViewHistory, "View the payment history for this invoice.")
        Me.btnViewHistory.UseVisualStyleBackColor = False
        '
        'btnPrintInvoice
        '
        Me.btnPrintInvoice.BackColor = System.Drawing.Color.Azure
        Me.btnPrintInvoice.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPrintInvoice.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrintInvoice.ForeColor = System.Drawing.Color.Black
        Me.btnPrintInvoice.Image = CType(resources.GetObject("btnPrintInvoice.Image"), System.Drawing.Image)
        Me.btnPrintInvoice.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPrintInvoice.Location = New System.Drawing.Point(353, 295)
        Me.btnPrintInvoice.Name = "btnPrintInvoice"
        Me.btnPrintInvoice.Size = New System.Drawing.Size(180, 23)
        Me.btnPrintInvoice.TabIndex = 1
        Me.btnPrintInvoice.TabStop = False
        Me.btnPrintInvoice.Text = "View / Print this invoice..."
        Me.ToolTip1.SetToolTip(Me.btnPrintInvoice, "View or print the invoice.")
        Me.btnPrintInvoice.UseVisualStyleBackColor = False
        '
        'lblPaid2
        '
        Me.lblPaid2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPaid2.ForeColor = System.Drawing.Color.ForestGreen
        Me.lblPaid2.Location = New System.Drawing.Point(40, 331)
        Me.lblPaid2.Name = "lblPaid2"
        Me.lblPaid2.Size = New System.Drawing.Size(179, 23)
        Me.lblPaid2.TabIndex = 37
        Me.lblPaid2.Text = "This invoice is PAID"
        Me.lblPaid2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.lblPaid2, " ")
        Me.lblPaid2.Visible = False
        '
        'btnMultiplePayments
        '
        Me.btnMultiplePayments.BackColor = System.Drawing.Color.Azure
        Me.btnMultiplePayments.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnMultiplePayments.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMultiplePayments.ForeColor = System.Drawing.Color.Black
        Me.btnMultiplePayments.Location = New System.Drawing.Point(669, 331)
        Me.btnMultiplePayments.Name = "btnMultiplePayments"
        Me.btnMultiplePayments.Size = New System.Drawing.Size(180, 23)
        Me.btnMultiplePayments.TabIndex = 55
        Me.btnMultiplePayments.TabStop = False
        Me.btnMultiplePayments.Text = "Make multiple payments"
        Me.ToolTip1.SetToolTip(Me.btnMultiplePayments, "Click here to make multiple payments to the same payee.")
        Me.btnMultiplePayments.UseVisualStyleBackColor = False
        Me.btnMultiplePayments.Visible = False
        '
        'lblInvoiceCount
        '
        Me.lblInvoiceCount.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblInvoiceCount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInvoiceCount.ForeColor = System.Drawing.Color.Blue
        Me.lblInvoiceCount.Location = New System.Drawing.Point(670, 361)
        Me.lblInvoiceCount.Name = "lblInvoiceCount"
        Me.lblInvoiceCount.Size = New System.Drawing.Size(179, 16)
        Me.lblInvoiceCount.TabIndex = 65
        Me.lblInvoiceCount.Text = "8888 invoices"
        Me.lblInvoiceCount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lblInvoiceCount, " The number of invoices currently displayed.")
        Me.lblInvoiceCount.Visible = False
        '
        'lblPaid
        '
        Me.lblPaid.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPaid.ForeColor = System.Drawing.Color.ForestGreen
        Me.lblPaid.Location = New System.Drawing.Point(669, 331)
        Me.lblPaid.Name = "lblPaid"
        Me.lblPaid.Size = New System.Drawing.Size(180, 23)
        Me.lblPaid.TabIndex = 68
        Me.lblPaid.Text = "This invoice is PAID"
        Me.lblPaid.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.lblPaid, " ")
        Me.lblPaid.Visible = False
        '
        'PictureBox6
        '
        Me.PictureBox6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox6.Image = CType(resources.GetObject("PictureBox6.Image"), System.Drawing.Image)
        Me.PictureBox6.Location = New System.Drawing.Point(226, 296)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(14, 20)
        Me.PictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox6.TabIndex = 139
        Me.PictureBox6.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox6, "Advice on viewing payment history.")
        '
        'PictureBox7
        '
        Me.PictureBox7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox7.Image = CType(resources.GetObject("PictureBox7.Image"), System.Drawing.Image)
        Me.PictureBox7.Location = New System.Drawing.Point(854, 295)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(14, 20)
        Me.PictureBox7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox7.TabIndex = 139
        Me.PictureBox7.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox7, "Advice on entering a payment or credit note")
        '
        'PictureBox8
        '
        Me.PictureBox8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox8.Image = CType(resources.GetObject("PictureBox8.Image"), System.Drawing.Image)
        Me.PictureBox8.Location = New System.Drawing.Point(539, 295)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(14, 20)
        Me.PictureBox8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox8.TabIndex = 140
        Me.PictureBox8.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox8, "Uses for printing this invoice.")
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 401)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(887, 22)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 53
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ToolStripStatusLabel1.ForeColor = System.Drawing.Color.Black
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(10, 17)
        Me.ToolStripStatusLabel1.Text = " "
        '
        'lblPaidByID
        '
        Me.lblPaidByID.AutoSize = True
        Me.lblPaidByID.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.lblPaidByID.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.lblPaidByID.Location = New System.Drawing.Point(788, 10)
        Me.lblPaidByID.Name = "lblPaidByID"
        Me.lblPaidByID.Size = New System.Drawing.Size(61, 13)
        Me.lblPaidByID.TabIndex = 66
        Me.lblPaidByID.Text = "lblPaidByID"
        '
        'lblAuto
        '
        Me.lblAuto.ForeColor = System.Drawing.Color.Blue
        Me.lblAuto.Location = New System.Drawing.Point(278, 365)
        Me.lblAuto.Name = "lblAuto"
        Me.lblAuto.Size = New System.Drawing.Size(334, 27)
        Me.lblAuto.TabIndex = 67
        Me.lblAuto.Text = "Automatically generated invoice (editing not allowed) but it is easy to delete an" &
    "d re-enter the associated vehicle sales invoice."
        Me.lblAuto.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblAuto.Visible = False
        '
        'ToolTip2
        '
        Me.ToolTip2.AutomaticDelay = 0
        Me.ToolTip2.AutoPopDelay = 5000
        Me.ToolTip2.InitialDelay = 0
        Me.ToolTip2.IsBalloon = True
        Me.ToolTip2.ReshowDelay = 0
        Me.ToolTip2.ShowAlways = True
        Me.ToolTip2.ToolTipTitle = "TIP:-"
        '
        'fmInvoice
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(887, 423)
        Me.ControlBox = False
        Me.Controls.Add(Me.PictureBox7)
        Me.Controls.Add(Me.PictureBox8)
        Me.Controls.Add(Me.PictureBox6)
        Me.Controls.Add(Me.lblAuto)
        Me.Controls.Add(Me.lblPaidByID)
        Me.Controls.Add(Me.lblInvoiceCount)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.btnEnterPayment)
        Me.Controls.Add(Me.lblPaid2)
        Me.Controls.Add(Me.btnPrintInvoice)
        Me.Controls.Add(Me.btnViewHistory)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.lblPaid)
        Me.Controls.Add(Me.btnMultiplePayments)
        Me.DataBindings.Add(New System.Windows.Forms.Binding("Location", My.MySettings.Default, "fmInvoiceLocation", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ForeColor = System.Drawing.Color.Maroon
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Location = My.MySettings.Default.fmInvoiceLocation
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fmInvoice"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Edit invoice or Credit Note"
        Me.ToolTip1.SetToolTip(Me, " ")
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gpbxContact.ResumeLayout(False)
        Me.gpbxContact.PerformLayout()
        Me.gpboxInOut.ResumeLayout(False)
        Me.gpboxInOut.PerformLayout()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
