<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fmPreferences
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fmPreferences))
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnFinished = New System.Windows.Forms.Button()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TabPagePrintOptions = New System.Windows.Forms.TabPage()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.tbSalesInvoiceBottomLineTwo = New System.Windows.Forms.TextBox()
        Me.btnSI2Default = New System.Windows.Forms.Button()
        Me.rdbtnSINoCondition = New System.Windows.Forms.RadioButton()
        Me.rdbtnSIYesCondition = New System.Windows.Forms.RadioButton()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.btnSI1Default = New System.Windows.Forms.Button()
        Me.tbSalesInvoiceBottomLineOne = New System.Windows.Forms.TextBox()
        Me.rdbtnSINoTD = New System.Windows.Forms.RadioButton()
        Me.rdbtnSIYesTD = New System.Windows.Forms.RadioButton()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.btnPI2Default = New System.Windows.Forms.Button()
        Me.tbPurchaseInvoiceBottomLineTwo = New System.Windows.Forms.TextBox()
        Me.rdbtnPINoCondition = New System.Windows.Forms.RadioButton()
        Me.rdbtnPIYesCondition = New System.Windows.Forms.RadioButton()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.gpbxPurchaseInvoices = New System.Windows.Forms.GroupBox()
        Me.btnPI1Default = New System.Windows.Forms.Button()
        Me.tbPurchaseInvoiceBottomLineOne = New System.Windows.Forms.TextBox()
        Me.rdbtnPINoTD = New System.Windows.Forms.RadioButton()
        Me.rdbtnPIYesTD = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TabPageSettings = New System.Windows.Forms.TabPage()
        Me.radbtnKm = New System.Windows.Forms.RadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.radbtnMiles = New System.Windows.Forms.RadioButton()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.radbtnShowSIVNo = New System.Windows.Forms.RadioButton()
        Me.radbtnShowSIVYes = New System.Windows.Forms.RadioButton()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.lblLastOnLineBackupTime = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblmdbFileLocation = New System.Windows.Forms.Label()
        Me.btnChangeDataFile = New System.Windows.Forms.Button()
        Me.GBoxClearLists = New System.Windows.Forms.GroupBox()
        Me.btnClearSellers = New System.Windows.Forms.Button()
        Me.btnClearBuyers = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.radbtnAutoNo = New System.Windows.Forms.RadioButton()
        Me.radbtnAutoYes = New System.Windows.Forms.RadioButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rbtnBlank = New System.Windows.Forms.RadioButton()
        Me.rbtnDetails = New System.Windows.Forms.RadioButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.btnVATRates = New System.Windows.Forms.Button()
        Me.btnWarranties = New System.Windows.Forms.Button()
        Me.Preferences = New System.Windows.Forms.TabControl()
        Me.TabPageTimeOut = New System.Windows.Forms.TabPage()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.tbTimeOut = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.FilterData = New System.Windows.Forms.TabPage()
        Me.btnSetDefaultFilterDate = New System.Windows.Forms.Button()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.DateTimePickerFilter = New System.Windows.Forms.DateTimePicker()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.CheckBoxFilter = New System.Windows.Forms.CheckBox()
        Me.lblDealer_ID = New System.Windows.Forms.Label()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.TabPagePrintOptions.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.gpbxPurchaseInvoices.SuspendLayout()
        Me.TabPageSettings.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GBoxClearLists.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Preferences.SuspendLayout()
        Me.TabPageTimeOut.SuspendLayout()
        Me.FilterData.SuspendLayout()
        Me.SuspendLayout()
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
        Me.btnCancel.Location = New System.Drawing.Point(304, 428)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Cancel"
        Me.ToolTip1.SetToolTip(Me.btnCancel, "Cancel changes made and close this window.")
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'btnFinished
        '
        Me.btnFinished.BackColor = System.Drawing.Color.LightGreen
        Me.btnFinished.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFinished.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnFinished.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnFinished.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFinished.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFinished.ForeColor = System.Drawing.Color.Black
        Me.btnFinished.Location = New System.Drawing.Point(406, 428)
        Me.btnFinished.Name = "btnFinished"
        Me.btnFinished.Size = New System.Drawing.Size(75, 23)
        Me.btnFinished.TabIndex = 3
        Me.btnFinished.Text = "Finished"
        Me.ToolTip1.SetToolTip(Me.btnFinished, "Save changes made and close window.  (Archiving is not affected by this button)." & _
        "")
        Me.btnFinished.UseVisualStyleBackColor = False
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 470)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(785, 22)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 6
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripStatusLabel1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(10, 17)
        Me.ToolStripStatusLabel1.Text = " "
        '
        'ToolTip1
        '
        Me.ToolTip1.AutomaticDelay = 0
        Me.ToolTip1.AutoPopDelay = 5000
        Me.ToolTip1.InitialDelay = 0
        Me.ToolTip1.ReshowDelay = 0
        Me.ToolTip1.ShowAlways = True
        '
        'TabPagePrintOptions
        '
        Me.TabPagePrintOptions.Controls.Add(Me.Label12)
        Me.TabPagePrintOptions.Controls.Add(Me.GroupBox6)
        Me.TabPagePrintOptions.Controls.Add(Me.GroupBox7)
        Me.TabPagePrintOptions.Controls.Add(Me.Label11)
        Me.TabPagePrintOptions.Controls.Add(Me.GroupBox5)
        Me.TabPagePrintOptions.Controls.Add(Me.gpbxPurchaseInvoices)
        Me.TabPagePrintOptions.Location = New System.Drawing.Point(4, 22)
        Me.TabPagePrintOptions.Name = "TabPagePrintOptions"
        Me.TabPagePrintOptions.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPagePrintOptions.Size = New System.Drawing.Size(777, 380)
        Me.TabPagePrintOptions.TabIndex = 1
        Me.TabPagePrintOptions.Text = "Printed invoices options"
        Me.ToolTip1.SetToolTip(Me.TabPagePrintOptions, " Set preferences for vehicle purchase and sales invoices.")
        Me.TabPagePrintOptions.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Blue
        Me.Label12.Location = New System.Drawing.Point(108, 198)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(560, 13)
        Me.Label12.TabIndex = 26
        Me.Label12.Text = "Vehicle SALES Invoices (The text entered is suggested, you may edit it to your ow" & _
    "n preferences)."
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.tbSalesInvoiceBottomLineTwo)
        Me.GroupBox6.Controls.Add(Me.btnSI2Default)
        Me.GroupBox6.Controls.Add(Me.rdbtnSINoCondition)
        Me.GroupBox6.Controls.Add(Me.rdbtnSIYesCondition)
        Me.GroupBox6.Controls.Add(Me.Label14)
        Me.GroupBox6.ForeColor = System.Drawing.Color.Black
        Me.GroupBox6.Location = New System.Drawing.Point(11, 302)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(755, 71)
        Me.GroupBox6.TabIndex = 25
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Sales Invoices"
        Me.ToolTip1.SetToolTip(Me.GroupBox6, "   Add a line of text to Sales Invoices.")
        '
        'tbSalesInvoiceBottomLineTwo
        '
        Me.tbSalesInvoiceBottomLineTwo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbSalesInvoiceBottomLineTwo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tbSalesInvoiceBottomLineTwo.Location = New System.Drawing.Point(6, 45)
        Me.tbSalesInvoiceBottomLineTwo.MaxLength = 254
        Me.tbSalesInvoiceBottomLineTwo.Name = "tbSalesInvoiceBottomLineTwo"
        Me.tbSalesInvoiceBottomLineTwo.Size = New System.Drawing.Size(744, 20)
        Me.tbSalesInvoiceBottomLineTwo.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.tbSalesInvoiceBottomLineTwo, "Edit this line of text.")
        '
        'btnSI2Default
        '
        Me.btnSI2Default.BackColor = System.Drawing.Color.Azure
        Me.btnSI2Default.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSI2Default.ForeColor = System.Drawing.Color.Black
        Me.btnSI2Default.Location = New System.Drawing.Point(630, 16)
        Me.btnSI2Default.Name = "btnSI2Default"
        Me.btnSI2Default.Size = New System.Drawing.Size(119, 23)
        Me.btnSI2Default.TabIndex = 6
        Me.btnSI2Default.Text = "Set line to default."
        Me.ToolTip1.SetToolTip(Me.btnSI2Default, "Restore line of text to original setting")
        Me.btnSI2Default.UseVisualStyleBackColor = False
        '
        'rdbtnSINoCondition
        '
        Me.rdbtnSINoCondition.AutoSize = True
        Me.rdbtnSINoCondition.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rdbtnSINoCondition.Location = New System.Drawing.Point(463, 19)
        Me.rdbtnSINoCondition.Name = "rdbtnSINoCondition"
        Me.rdbtnSINoCondition.Size = New System.Drawing.Size(38, 17)
        Me.rdbtnSINoCondition.TabIndex = 3
        Me.rdbtnSINoCondition.Text = "No"
        Me.ToolTip1.SetToolTip(Me.rdbtnSINoCondition, "Select [No] NOT to add the line of text below to vehicle sales invoices.")
        Me.rdbtnSINoCondition.UseVisualStyleBackColor = True
        '
        'rdbtnSIYesCondition
        '
        Me.rdbtnSIYesCondition.AutoSize = True
        Me.rdbtnSIYesCondition.Checked = True
        Me.rdbtnSIYesCondition.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rdbtnSIYesCondition.Location = New System.Drawing.Point(300, 19)
        Me.rdbtnSIYesCondition.Name = "rdbtnSIYesCondition"
        Me.rdbtnSIYesCondition.Size = New System.Drawing.Size(42, 17)
        Me.rdbtnSIYesCondition.TabIndex = 2
        Me.rdbtnSIYesCondition.TabStop = True
        Me.rdbtnSIYesCondition.Text = "Yes"
        Me.ToolTip1.SetToolTip(Me.rdbtnSIYesCondition, "Select [Yes] to add line of text below to vehicle sales invoices.")
        Me.rdbtnSIYesCondition.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(6, 21)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(244, 13)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "Do you want to add this text to the sales invoices?"
        Me.ToolTip1.SetToolTip(Me.Label14, " ")
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.btnSI1Default)
        Me.GroupBox7.Controls.Add(Me.tbSalesInvoiceBottomLineOne)
        Me.GroupBox7.Controls.Add(Me.rdbtnSINoTD)
        Me.GroupBox7.Controls.Add(Me.rdbtnSIYesTD)
        Me.GroupBox7.Controls.Add(Me.Label16)
        Me.GroupBox7.ForeColor = System.Drawing.Color.Black
        Me.GroupBox7.Location = New System.Drawing.Point(11, 214)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(755, 71)
        Me.GroupBox7.TabIndex = 24
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Sales Invoices"
        Me.ToolTip1.SetToolTip(Me.GroupBox7, "  Add a line of text to Sales Invoices.")
        '
        'btnSI1Default
        '
        Me.btnSI1Default.BackColor = System.Drawing.Color.Azure
        Me.btnSI1Default.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSI1Default.ForeColor = System.Drawing.Color.Black
        Me.btnSI1Default.Location = New System.Drawing.Point(630, 16)
        Me.btnSI1Default.Name = "btnSI1Default"
        Me.btnSI1Default.Size = New System.Drawing.Size(119, 23)
        Me.btnSI1Default.TabIndex = 6
        Me.btnSI1Default.Text = "Set line to default."
        Me.ToolTip1.SetToolTip(Me.btnSI1Default, "Restore line of text to original setting")
        Me.btnSI1Default.UseVisualStyleBackColor = False
        '
        'tbSalesInvoiceBottomLineOne
        '
        Me.tbSalesInvoiceBottomLineOne.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbSalesInvoiceBottomLineOne.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tbSalesInvoiceBottomLineOne.Location = New System.Drawing.Point(6, 45)
        Me.tbSalesInvoiceBottomLineOne.MaxLength = 254
        Me.tbSalesInvoiceBottomLineOne.Name = "tbSalesInvoiceBottomLineOne"
        Me.tbSalesInvoiceBottomLineOne.Size = New System.Drawing.Size(744, 20)
        Me.tbSalesInvoiceBottomLineOne.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.tbSalesInvoiceBottomLineOne, "Edit this line of text.")
        '
        'rdbtnSINoTD
        '
        Me.rdbtnSINoTD.AutoSize = True
        Me.rdbtnSINoTD.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rdbtnSINoTD.Location = New System.Drawing.Point(463, 19)
        Me.rdbtnSINoTD.Name = "rdbtnSINoTD"
        Me.rdbtnSINoTD.Size = New System.Drawing.Size(38, 17)
        Me.rdbtnSINoTD.TabIndex = 3
        Me.rdbtnSINoTD.Text = "No"
        Me.ToolTip1.SetToolTip(Me.rdbtnSINoTD, "Select [No] NOT to add the line of text below to vehicle sales invoices.")
        Me.rdbtnSINoTD.UseVisualStyleBackColor = True
        '
        'rdbtnSIYesTD
        '
        Me.rdbtnSIYesTD.AutoSize = True
        Me.rdbtnSIYesTD.Checked = True
        Me.rdbtnSIYesTD.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rdbtnSIYesTD.Location = New System.Drawing.Point(300, 19)
        Me.rdbtnSIYesTD.Name = "rdbtnSIYesTD"
        Me.rdbtnSIYesTD.Size = New System.Drawing.Size(42, 17)
        Me.rdbtnSIYesTD.TabIndex = 2
        Me.rdbtnSIYesTD.TabStop = True
        Me.rdbtnSIYesTD.Text = "Yes"
        Me.ToolTip1.SetToolTip(Me.rdbtnSIYesTD, "Select [Yes] to add line of text below to vehicle sales invoices.")
        Me.rdbtnSIYesTD.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(6, 21)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(244, 13)
        Me.Label16.TabIndex = 0
        Me.Label16.Text = "Do you want to add this text to the sales invoices?"
        Me.ToolTip1.SetToolTip(Me.Label16, " ")
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Blue
        Me.Label11.Location = New System.Drawing.Point(94, 11)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(588, 13)
        Me.Label11.TabIndex = 23
        Me.Label11.Text = "Vehicle PURCHASE Invoices (The text entered is suggested, you may edit it to your" & _
    " own preferences)."
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.btnPI2Default)
        Me.GroupBox5.Controls.Add(Me.tbPurchaseInvoiceBottomLineTwo)
        Me.GroupBox5.Controls.Add(Me.rdbtnPINoCondition)
        Me.GroupBox5.Controls.Add(Me.rdbtnPIYesCondition)
        Me.GroupBox5.Controls.Add(Me.Label10)
        Me.GroupBox5.ForeColor = System.Drawing.Color.Black
        Me.GroupBox5.Location = New System.Drawing.Point(11, 108)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(755, 71)
        Me.GroupBox5.TabIndex = 22
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Purchase Invoices"
        Me.ToolTip1.SetToolTip(Me.GroupBox5, "  Add a line of text to Purchase Invoices.")
        '
        'btnPI2Default
        '
        Me.btnPI2Default.BackColor = System.Drawing.Color.Azure
        Me.btnPI2Default.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPI2Default.ForeColor = System.Drawing.Color.Black
        Me.btnPI2Default.Location = New System.Drawing.Point(630, 16)
        Me.btnPI2Default.Name = "btnPI2Default"
        Me.btnPI2Default.Size = New System.Drawing.Size(119, 23)
        Me.btnPI2Default.TabIndex = 6
        Me.btnPI2Default.Text = "Set line to default."
        Me.ToolTip1.SetToolTip(Me.btnPI2Default, "Restore line of text to original setting")
        Me.btnPI2Default.UseVisualStyleBackColor = False
        '
        'tbPurchaseInvoiceBottomLineTwo
        '
        Me.tbPurchaseInvoiceBottomLineTwo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbPurchaseInvoiceBottomLineTwo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tbPurchaseInvoiceBottomLineTwo.Location = New System.Drawing.Point(6, 45)
        Me.tbPurchaseInvoiceBottomLineTwo.MaxLength = 254
        Me.tbPurchaseInvoiceBottomLineTwo.Name = "tbPurchaseInvoiceBottomLineTwo"
        Me.tbPurchaseInvoiceBottomLineTwo.Size = New System.Drawing.Size(744, 20)
        Me.tbPurchaseInvoiceBottomLineTwo.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.tbPurchaseInvoiceBottomLineTwo, "Edit this line of text.")
        '
        'rdbtnPINoCondition
        '
        Me.rdbtnPINoCondition.AutoSize = True
        Me.rdbtnPINoCondition.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rdbtnPINoCondition.Location = New System.Drawing.Point(463, 19)
        Me.rdbtnPINoCondition.Name = "rdbtnPINoCondition"
        Me.rdbtnPINoCondition.Size = New System.Drawing.Size(38, 17)
        Me.rdbtnPINoCondition.TabIndex = 3
        Me.rdbtnPINoCondition.Text = "No"
        Me.ToolTip1.SetToolTip(Me.rdbtnPINoCondition, "Select [No] NOT to add the line of text below to vehicle purchase invoices.")
        Me.rdbtnPINoCondition.UseVisualStyleBackColor = True
        '
        'rdbtnPIYesCondition
        '
        Me.rdbtnPIYesCondition.AutoSize = True
        Me.rdbtnPIYesCondition.Checked = True
        Me.rdbtnPIYesCondition.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rdbtnPIYesCondition.Location = New System.Drawing.Point(300, 19)
        Me.rdbtnPIYesCondition.Name = "rdbtnPIYesCondition"
        Me.rdbtnPIYesCondition.Size = New System.Drawing.Size(42, 17)
        Me.rdbtnPIYesCondition.TabIndex = 2
        Me.rdbtnPIYesCondition.TabStop = True
        Me.rdbtnPIYesCondition.Text = "Yes"
        Me.ToolTip1.SetToolTip(Me.rdbtnPIYesCondition, "Select [Yes] to add line of text below to vehicle purchase invoices.")
        Me.rdbtnPIYesCondition.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(6, 21)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(264, 13)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Do you want to add this text to the purchase invoices?"
        Me.ToolTip1.SetToolTip(Me.Label10, " ")
        '
        'gpbxPurchaseInvoices
        '
        Me.gpbxPurchaseInvoices.Controls.Add(Me.btnPI1Default)
        Me.gpbxPurchaseInvoices.Controls.Add(Me.tbPurchaseInvoiceBottomLineOne)
        Me.gpbxPurchaseInvoices.Controls.Add(Me.rdbtnPINoTD)
        Me.gpbxPurchaseInvoices.Controls.Add(Me.rdbtnPIYesTD)
        Me.gpbxPurchaseInvoices.Controls.Add(Me.Label1)
        Me.gpbxPurchaseInvoices.ForeColor = System.Drawing.Color.Black
        Me.gpbxPurchaseInvoices.Location = New System.Drawing.Point(11, 27)
        Me.gpbxPurchaseInvoices.Name = "gpbxPurchaseInvoices"
        Me.gpbxPurchaseInvoices.Size = New System.Drawing.Size(755, 71)
        Me.gpbxPurchaseInvoices.TabIndex = 21
        Me.gpbxPurchaseInvoices.TabStop = False
        Me.gpbxPurchaseInvoices.Text = "Purchase Invoices"
        Me.ToolTip1.SetToolTip(Me.gpbxPurchaseInvoices, " Add a line of text to Purchase Invoices.")
        '
        'btnPI1Default
        '
        Me.btnPI1Default.BackColor = System.Drawing.Color.Azure
        Me.btnPI1Default.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPI1Default.ForeColor = System.Drawing.Color.Black
        Me.btnPI1Default.Location = New System.Drawing.Point(630, 16)
        Me.btnPI1Default.Name = "btnPI1Default"
        Me.btnPI1Default.Size = New System.Drawing.Size(119, 23)
        Me.btnPI1Default.TabIndex = 5
        Me.btnPI1Default.Text = "Set line to default."
        Me.ToolTip1.SetToolTip(Me.btnPI1Default, "Restore line of text to original setting")
        Me.btnPI1Default.UseVisualStyleBackColor = False
        '
        'tbPurchaseInvoiceBottomLineOne
        '
        Me.tbPurchaseInvoiceBottomLineOne.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbPurchaseInvoiceBottomLineOne.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tbPurchaseInvoiceBottomLineOne.Location = New System.Drawing.Point(6, 45)
        Me.tbPurchaseInvoiceBottomLineOne.MaxLength = 254
        Me.tbPurchaseInvoiceBottomLineOne.Name = "tbPurchaseInvoiceBottomLineOne"
        Me.tbPurchaseInvoiceBottomLineOne.Size = New System.Drawing.Size(743, 20)
        Me.tbPurchaseInvoiceBottomLineOne.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.tbPurchaseInvoiceBottomLineOne, "Edit this line of text.")
        '
        'rdbtnPINoTD
        '
        Me.rdbtnPINoTD.AutoSize = True
        Me.rdbtnPINoTD.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rdbtnPINoTD.Location = New System.Drawing.Point(463, 19)
        Me.rdbtnPINoTD.Name = "rdbtnPINoTD"
        Me.rdbtnPINoTD.Size = New System.Drawing.Size(38, 17)
        Me.rdbtnPINoTD.TabIndex = 3
        Me.rdbtnPINoTD.Text = "No"
        Me.ToolTip1.SetToolTip(Me.rdbtnPINoTD, "Select [No] NOT to add the line of text below to vehicle purchase invoices.")
        Me.rdbtnPINoTD.UseVisualStyleBackColor = True
        '
        'rdbtnPIYesTD
        '
        Me.rdbtnPIYesTD.AutoSize = True
        Me.rdbtnPIYesTD.Checked = True
        Me.rdbtnPIYesTD.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rdbtnPIYesTD.Location = New System.Drawing.Point(300, 19)
        Me.rdbtnPIYesTD.Name = "rdbtnPIYesTD"
        Me.rdbtnPIYesTD.Size = New System.Drawing.Size(42, 17)
        Me.rdbtnPIYesTD.TabIndex = 2
        Me.rdbtnPIYesTD.TabStop = True
        Me.rdbtnPIYesTD.Text = "Yes"
        Me.ToolTip1.SetToolTip(Me.rdbtnPIYesTD, "Select [Yes] to add line of text below to vehicle purchase invoices.")
        Me.rdbtnPIYesTD.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(264, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Do you want to add this text to the purchase invoices?"
        Me.ToolTip1.SetToolTip(Me.Label1, " ")
        '
        'TabPageSettings
        '
        Me.TabPageSettings.BackColor = System.Drawing.Color.Transparent
        Me.TabPageSettings.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TabPageSettings.Controls.Add(Me.radbtnKm)
        Me.TabPageSettings.Controls.Add(Me.Label2)
        Me.TabPageSettings.Controls.Add(Me.radbtnMiles)
        Me.TabPageSettings.Controls.Add(Me.GroupBox9)
        Me.TabPageSettings.Controls.Add(Me.GroupBox4)
        Me.TabPageSettings.Controls.Add(Me.GBoxClearLists)
        Me.TabPageSettings.Controls.Add(Me.GroupBox3)
        Me.TabPageSettings.Controls.Add(Me.GroupBox1)
        Me.TabPageSettings.Controls.Add(Me.GroupBox2)
        Me.TabPageSettings.Location = New System.Drawing.Point(4, 22)
        Me.TabPageSettings.Name = "TabPageSettings"
        Me.TabPageSettings.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageSettings.Size = New System.Drawing.Size(777, 380)
        Me.TabPageSettings.TabIndex = 0
        Me.TabPageSettings.Text = "Settings  "
        Me.ToolTip1.SetToolTip(Me.TabPageSettings, "  ")
        Me.TabPageSettings.ToolTipText = " General settings tab"
        Me.TabPageSettings.UseVisualStyleBackColor = True
        '
        'radbtnKm
        '
        Me.radbtnKm.AutoSize = True
        Me.radbtnKm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.radbtnKm.Location = New System.Drawing.Point(558, 345)
        Me.radbtnKm.Name = "radbtnKm"
        Me.radbtnKm.Size = New System.Drawing.Size(154, 17)
        Me.radbtnKm.TabIndex = 22
        Me.radbtnKm.Text = "Show ""Km"" on new entries."
        Me.radbtnKm.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(16, 347)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(354, 13)
        Me.Label2.TabIndex = 21
        Me.Label2.Text = "Select whether to show new stock vehicles in either in miles or kilometres:"
        '
        'radbtnMiles
        '
        Me.radbtnMiles.AutoSize = True
        Me.radbtnMiles.Checked = True
        Me.radbtnMiles.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.radbtnMiles.Location = New System.Drawing.Point(383, 345)
        Me.radbtnMiles.Name = "radbtnMiles"
        Me.radbtnMiles.Size = New System.Drawing.Size(163, 17)
        Me.radbtnMiles.TabIndex = 20
        Me.radbtnMiles.TabStop = True
        Me.radbtnMiles.Text = "Show ""Miles"" on new entries."
        Me.radbtnMiles.UseVisualStyleBackColor = True
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.radbtnShowSIVNo)
        Me.GroupBox9.Controls.Add(Me.radbtnShowSIVYes)
        Me.GroupBox9.Location = New System.Drawing.Point(396, 13)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(362, 51)
        Me.GroupBox9.TabIndex = 19
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Display SIV's and Margins in windows and days in stock?"
        Me.ToolTip1.SetToolTip(Me.GroupBox9, "This option is useful for when customers can view the screen and the dealer wishes" & _
        " to keep the figures private.")
        '
        'radbtnShowSIVNo
        '
        Me.radbtnShowSIVNo.AutoSize = True
        Me.radbtnShowSIVNo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.radbtnShowSIVNo.Location = New System.Drawing.Point(199, 20)
        Me.radbtnShowSIVNo.Name = "radbtnShowSIVNo"
        Me.radbtnShowSIVNo.Size = New System.Drawing.Size(38, 17)
        Me.radbtnShowSIVNo.TabIndex = 1
        Me.radbtnShowSIVNo.Text = "No"
        Me.ToolTip1.SetToolTip(Me.radbtnShowSIVNo, "Hides the SIV and margins in windows (shown by default)")
        Me.radbtnShowSIVNo.UseVisualStyleBackColor = True
        '
        'radbtnShowSIVYes
        '
        Me.radbtnShowSIVYes.AutoSize = True
        Me.radbtnShowSIVYes.Checked = True
        Me.radbtnShowSIVYes.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.radbtnShowSIVYes.Location = New System.Drawing.Point(86, 20)
        Me.radbtnShowSIVYes.Name = "radbtnShowSIVYes"
        Me.radbtnShowSIVYes.Size = New System.Drawing.Size(42, 17)
        Me.radbtnShowSIVYes.TabIndex = 0
        Me.radbtnShowSIVYes.TabStop = True
        Me.radbtnShowSIVYes.Text = "Yes"
        Me.ToolTip1.SetToolTip(Me.radbtnShowSIVYes, "Displays the SIV and margins in windows (shown by default)")
        Me.radbtnShowSIVYes.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.lblLastOnLineBackupTime)
        Me.GroupBox4.Controls.Add(Me.Label4)
        Me.GroupBox4.Controls.Add(Me.lblmdbFileLocation)
        Me.GroupBox4.Controls.Add(Me.btnChangeDataFile)
        Me.GroupBox4.ForeColor = System.Drawing.Color.Black
        Me.GroupBox4.Location = New System.Drawing.Point(11, 265)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(747, 68)
        Me.GroupBox4.TabIndex = 18
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Data file"
        Me.ToolTip1.SetToolTip(Me.GroupBox4, " The location of the data file.")
        '
        'lblLastOnLineBackupTime
        '
        Me.lblLastOnLineBackupTime.ForeColor = System.Drawing.Color.Blue
        Me.lblLastOnLineBackupTime.Location = New System.Drawing.Point(71, 46)
        Me.lblLastOnLineBackupTime.Name = "lblLastOnLineBackupTime"
        Me.lblLastOnLineBackupTime.Size = New System.Drawing.Size(575, 18)
        Me.lblLastOnLineBackupTime.TabIndex = 10
        Me.lblLastOnLineBackupTime.Text = "None made yet."
        '
        'Label4
        '
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(5, 46)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(160, 14)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Last backup: "
        '
        'lblmdbFileLocation
        '
        Me.lblmdbFileLocation.ForeColor = System.Drawing.Color.Blue
        Me.lblmdbFileLocation.Location = New System.Drawing.Point(84, 23)
        Me.lblmdbFileLocation.Name = "lblmdbFileLocation"
        Me.lblmdbFileLocation.Size = New System.Drawing.Size(657, 17)
        Me.lblmdbFileLocation.TabIndex = 6
        '
        'btnChangeDataFile
        '
        Me.btnChangeDataFile.BackColor = System.Drawing.Color.Azure
        Me.btnChangeDataFile.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnChangeDataFile.Location = New System.Drawing.Point(8, 18)
        Me.btnChangeDataFile.Name = "btnChangeDataFile"
        Me.btnChangeDataFile.Size = New System.Drawing.Size(70, 23)
        Me.btnChangeDataFile.TabIndex = 5
        Me.btnChangeDataFile.Text = "Change..."
        Me.ToolTip1.SetToolTip(Me.btnChangeDataFile, "Click to change the data file location")
        Me.btnChangeDataFile.UseVisualStyleBackColor = False
        '
        'GBoxClearLists
        '
        Me.GBoxClearLists.Controls.Add(Me.btnClearSellers)
        Me.GBoxClearLists.Controls.Add(Me.btnClearBuyers)
        Me.GBoxClearLists.Location = New System.Drawing.Point(14, 139)
        Me.GBoxClearLists.Name = "GBoxClearLists"
        Me.GBoxClearLists.Size = New System.Drawing.Size(362, 113)
        Me.GBoxClearLists.TabIndex = 17
        Me.GBoxClearLists.TabStop = False
        Me.GBoxClearLists.Text = "Clear buyers/sellers suggestions."
        Me.ToolTip1.SetToolTip(Me.GBoxClearLists, "Select button to clear autofill list on buyers and seller boxes.")
        '
        'btnClearSellers
        '
        Me.btnClearSellers.BackColor = System.Drawing.Color.Azure
        Me.btnClearSellers.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClearSellers.Location = New System.Drawing.Point(86, 67)
        Me.btnClearSellers.Name = "btnClearSellers"
        Me.btnClearSellers.Size = New System.Drawing.Size(190, 23)
        Me.btnClearSellers.TabIndex = 1
        Me.btnClearSellers.Text = "Clear sellers suggestion list."
        Me.ToolTip1.SetToolTip(Me.btnClearSellers, "Clears the autofill record for seller's name on Sales Invoice window")
        Me.btnClearSellers.UseVisualStyleBackColor = False
        '
        'btnClearBuyers
        '
        Me.btnClearBuyers.BackColor = System.Drawing.Color.Azure
        Me.btnClearBuyers.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClearBuyers.Location = New System.Drawing.Point(86, 28)
        Me.btnClearBuyers.Name = "btnClearBuyers"
        Me.btnClearBuyers.Size = New System.Drawing.Size(190, 23)
        Me.btnClearBuyers.TabIndex = 0
        Me.btnClearBuyers.Text = "Clear buyers suggestion list."
        Me.ToolTip1.SetToolTip(Me.btnClearBuyers, "Clears the autofill record for buyer's name on Purchase Invoice window")
        Me.btnClearBuyers.UseVisualStyleBackColor = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.radbtnAutoNo)
        Me.GroupBox3.Controls.Add(Me.radbtnAutoYes)
        Me.GroupBox3.Location = New System.Drawing.Point(396, 74)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(362, 52)
        Me.GroupBox3.TabIndex = 15
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Automatic backup uploads to MTA server when program closes?"
        Me.ToolTip1.SetToolTip(Me.GroupBox3, "If [Yes] selected, the program data will be automatically uploaded to the MTA serv" & _
        "er when the program closes.")
        '
        'radbtnAutoNo
        '
        Me.radbtnAutoNo.AutoSize = True
        Me.radbtnAutoNo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.radbtnAutoNo.Location = New System.Drawing.Point(199, 21)
        Me.radbtnAutoNo.Name = "radbtnAutoNo"
        Me.radbtnAutoNo.Size = New System.Drawing.Size(38, 17)
        Me.radbtnAutoNo.TabIndex = 1
        Me.radbtnAutoNo.Text = "No"
        Me.ToolTip1.SetToolTip(Me.radbtnAutoNo, "If [Yes] selected, the program data will be automatically uploaded to the MTA serv" & _
        "er when the program closes.")
        Me.radbtnAutoNo.UseVisualStyleBackColor = True
        '
        'radbtnAutoYes
        '
        Me.radbtnAutoYes.AutoSize = True
        Me.radbtnAutoYes.Checked = True
        Me.radbtnAutoYes.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.radbtnAutoYes.Location = New System.Drawing.Point(86, 21)
        Me.radbtnAutoYes.Name = "radbtnAutoYes"
        Me.radbtnAutoYes.Size = New System.Drawing.Size(42, 17)
        Me.radbtnAutoYes.TabIndex = 0
        Me.radbtnAutoYes.TabStop = True
        Me.radbtnAutoYes.Text = "Yes"
        Me.ToolTip1.SetToolTip(Me.radbtnAutoYes, "If [Yes] selected, the program data will be automatically uploaded to the MTA serv" & _
        "er when the program closes.")
        Me.radbtnAutoYes.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rbtnBlank)
        Me.GroupBox1.Controls.Add(Me.rbtnDetails)
        Me.GroupBox1.ForeColor = System.Drawing.Color.Black
        Me.GroupBox1.Location = New System.Drawing.Point(396, 139)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(362, 113)
        Me.GroupBox1.TabIndex = 14
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "How do you want to display the headers on your invoices?"
        Me.ToolTip1.SetToolTip(Me.GroupBox1, " ")
        '
        'rbtnBlank
        '
        Me.rbtnBlank.AutoSize = True
        Me.rbtnBlank.BackColor = System.Drawing.Color.Transparent
        Me.rbtnBlank.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbtnBlank.Location = New System.Drawing.Point(33, 70)
        Me.rbtnBlank.Name = "rbtnBlank"
        Me.rbtnBlank.Size = New System.Drawing.Size(300, 17)
        Me.rbtnBlank.TabIndex = 2
        Me.rbtnBlank.Text = "Leave headers blank (for use with letterheaded stationery)."
        Me.ToolTip1.SetToolTip(Me.rbtnBlank, "No dealer details or graphic is printed (left blank for letter headed paper)")
        Me.rbtnBlank.UseVisualStyleBackColor = False
        '
        'rbtnDetails
        '
        Me.rbtnDetails.AutoSize = True
        Me.rbtnDetails.BackColor = System.Drawing.Color.Transparent
        Me.rbtnDetails.Checked = True
        Me.rbtnDetails.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbtnDetails.Location = New System.Drawing.Point(33, 31)
        Me.rbtnDetails.Name = "rbtnDetails"
        Me.rbtnDetails.Size = New System.Drawing.Size(242, 17)
        Me.rbtnDetails.TabIndex = 1
        Me.rbtnDetails.TabStop = True
        Me.rbtnDetails.Text = "Print the dealer's details on the report headers."
        Me.ToolTip1.SetToolTip(Me.rbtnDetails, "Dealer details are printed at the top of reports. (No graphic displayed)")
        Me.rbtnDetails.UseVisualStyleBackColor = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btnVATRates)
        Me.GroupBox2.Controls.Add(Me.btnWarranties)
        Me.GroupBox2.ForeColor = System.Drawing.Color.Black
        Me.GroupBox2.Location = New System.Drawing.Point(14, 13)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(362, 113)
        Me.GroupBox2.TabIndex = 4
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Warrantes  and Categories"
        Me.ToolTip1.SetToolTip(Me.GroupBox2, " ")
        '
        'btnVATRates
        '
        Me.btnVATRates.BackColor = System.Drawing.Color.Azure
        Me.btnVATRates.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnVATRates.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnVATRates.Location = New System.Drawing.Point(86, 67)
        Me.btnVATRates.Name = "btnVATRates"
        Me.btnVATRates.Size = New System.Drawing.Size(190, 23)
        Me.btnVATRates.TabIndex = 9
        Me.btnVATRates.Text = "Set Categories and VAT Rates..."
        Me.ToolTip1.SetToolTip(Me.btnVATRates, "Set VAT Rates for each category")
        Me.btnVATRates.UseVisualStyleBackColor = False
        '
        'btnWarranties
        '
        Me.btnWarranties.BackColor = System.Drawing.Color.Azure
        Me.btnWarranties.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnWarranties.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnWarranties.Location = New System.Drawing.Point(86, 28)
        Me.btnWarranties.Name = "btnWarranties"
        Me.btnWarranties.Size = New System.Drawing.Size(190, 23)
        Me.btnWarranties.TabIndex = 6
        Me.btnWarranties.Text = "Set up Warranty values..."
        Me.ToolTip1.SetToolTip(Me.btnWarranties, "Set warranty prices.")
        Me.btnWarranties.UseVisualStyleBackColor = False
        '
        'Preferences
        '
        Me.Preferences.Controls.Add(Me.TabPageSettings)
        Me.Preferences.Controls.Add(Me.TabPagePrintOptions)
        Me.Preferences.Controls.Add(Me.TabPageTimeOut)
        Me.Preferences.Controls.Add(Me.FilterData)
        Me.Preferences.Dock = System.Windows.Forms.DockStyle.Top
        Me.Preferences.Location = New System.Drawing.Point(0, 0)
        Me.Preferences.Name = "Preferences"
        Me.Preferences.SelectedIndex = 0
        Me.Preferences.Size = New System.Drawing.Size(785, 406)
        Me.Preferences.TabIndex = 14
        Me.ToolTip1.SetToolTip(Me.Preferences, "Set preferences")
        '
        'TabPageTimeOut
        '
        Me.TabPageTimeOut.Controls.Add(Me.Label15)
        Me.TabPageTimeOut.Controls.Add(Me.Label13)
        Me.TabPageTimeOut.Controls.Add(Me.Label9)
        Me.TabPageTimeOut.Controls.Add(Me.Label7)
        Me.TabPageTimeOut.Controls.Add(Me.Label8)
        Me.TabPageTimeOut.Controls.Add(Me.tbTimeOut)
        Me.TabPageTimeOut.Controls.Add(Me.Label6)
        Me.TabPageTimeOut.Controls.Add(Me.Label5)
        Me.TabPageTimeOut.Controls.Add(Me.Label3)
        Me.TabPageTimeOut.Location = New System.Drawing.Point(4, 22)
        Me.TabPageTimeOut.Name = "TabPageTimeOut"
        Me.TabPageTimeOut.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageTimeOut.Size = New System.Drawing.Size(777, 380)
        Me.TabPageTimeOut.TabIndex = 4
        Me.TabPageTimeOut.Text = "Set Time Out Period"
        Me.ToolTip1.SetToolTip(Me.TabPageTimeOut, "Maximum time out is 60 minutes.  Timeout will always operate to prevent a user lo" & _
        "cking out other users on the same account.")
        Me.TabPageTimeOut.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.ForeColor = System.Drawing.Color.Maroon
        Me.Label15.Location = New System.Drawing.Point(49, 277)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(660, 32)
        Me.Label15.TabIndex = 12
        Me.Label15.Text = "When automatic time out does occur, the data file is automatically uploaded to th" & _
    "e server before the program closes down.  This will prevent any data being lost" & _
    "."
        Me.ToolTip1.SetToolTip(Me.Label15, "Maximum time out is 60 minutes.  Timeout will always operate to prevent a user lo" & _
        "cking out other users on the same account.")
        '
        'Label13
        '
        Me.Label13.ForeColor = System.Drawing.Color.Maroon
        Me.Label13.Location = New System.Drawing.Point(49, 237)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(660, 32)
        Me.Label13.TabIndex = 11
        Me.Label13.Text = "The time of use of MTA is monitored.  If the time out period elapses and during t" & _
    "hat period no mouse, touch or keyboard action has been detected, then automatic " & _
    "time out is activated."
        Me.ToolTip1.SetToolTip(Me.Label13, "Maximum time out is 60 minutes.  Timeout will always operate to prevent a user lo" & _
        "cking out other users on the same account.")
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Maroon
        Me.Label9.Location = New System.Drawing.Point(49, 209)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(92, 13)
        Me.Label9.TabIndex = 10
        Me.Label9.Text = "How it works..."
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(210, 126)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(249, 13)
        Me.Label7.TabIndex = 9
        Me.Label7.Text = "The maximum timeout period is 60 minutes."
        Me.ToolTip1.SetToolTip(Me.Label7, "Maximum time out is 60 minutes.  Timeout will always operate to prevent a user lo" & _
        "cking out other users on the same account.")
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(169, 147)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(44, 24)
        Me.Label8.TabIndex = 8
        Me.Label8.Text = "minutes"
        Me.ToolTip1.SetToolTip(Me.Label8, "Maximum time out is 60 minutes.  Timeout will always operate to prevent a user lo" & _
        "cking out other users on the same account.")
        '
        'tbTimeOut
        '
        Me.tbTimeOut.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbTimeOut.Location = New System.Drawing.Point(172, 123)
        Me.tbTimeOut.MaxLength = 4
        Me.tbTimeOut.Name = "tbTimeOut"
        Me.tbTimeOut.Size = New System.Drawing.Size(32, 20)
        Me.tbTimeOut.TabIndex = 7
        Me.tbTimeOut.Text = "60"
        Me.ToolTip1.SetToolTip(Me.tbTimeOut, "Maximum time out is 60 minutes.  Timeout will always operate to prevent a user lo" & _
        "cking out other users on the same account.")
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(49, 126)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(121, 23)
        Me.Label6.TabIndex = 3
        Me.Label6.Text = "Set the time-out period:"
        Me.ToolTip1.SetToolTip(Me.Label6, "Maximum time out is 60 minutes.  Timeout will always operate to prevent a user lo" & _
        "cking out other users on the same account.")
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(49, 71)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(677, 42)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "It is recommended that the default time out setting is NOT changed unless you are" & _
    " expected to work for periods of time without entering data on the system, e.g. " & _
    "printing out a report that takes a long time."
        Me.ToolTip1.SetToolTip(Me.Label5, "Maximum time out is 60 minutes.  Timeout will always operate to prevent a user lo" & _
        "cking out other users on the same account.")
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(49, 32)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(637, 23)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "MTA has a timed out setting and is necessary for data security."
        Me.ToolTip1.SetToolTip(Me.Label3, "Maximum time out is 60 minutes.  Timeout will always operate to prevent a user lo" & _
        "cking out other users on the same account.")
        '
        'FilterData
        '
        Me.FilterData.Controls.Add(Me.btnSetDefaultFilterDate)
        Me.FilterData.Controls.Add(Me.Label19)
        Me.FilterData.Controls.Add(Me.DateTimePickerFilter)
        Me.FilterData.Controls.Add(Me.Label17)
        Me.FilterData.Controls.Add(Me.Label18)
        Me.FilterData.Controls.Add(Me.CheckBoxFilter)
        Me.FilterData.Location = New System.Drawing.Point(4, 22)
        Me.FilterData.Name = "FilterData"
        Me.FilterData.Padding = New System.Windows.Forms.Padding(3)
        Me.FilterData.Size = New System.Drawing.Size(777, 380)
        Me.FilterData.TabIndex = 5
        Me.FilterData.Text = "Filter out invoice dates and ex-stock sold dates by date."
        Me.FilterData.UseVisualStyleBackColor = True
        '
        'btnSetDefaultFilterDate
        '
        Me.btnSetDefaultFilterDate.BackColor = System.Drawing.Color.Azure
        Me.btnSetDefaultFilterDate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSetDefaultFilterDate.ForeColor = System.Drawing.Color.Black
        Me.btnSetDefaultFilterDate.Location = New System.Drawing.Point(451, 55)
        Me.btnSetDefaultFilterDate.Name = "btnSetDefaultFilterDate"
        Me.btnSetDefaultFilterDate.Size = New System.Drawing.Size(141, 23)
        Me.btnSetDefaultFilterDate.TabIndex = 6
        Me.btnSetDefaultFilterDate.Text = "Set to default filter date."
        Me.ToolTip1.SetToolTip(Me.btnSetDefaultFilterDate, "Restore line of text to original setting")
        Me.btnSetDefaultFilterDate.UseVisualStyleBackColor = False
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(139, 115)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(502, 13)
        Me.Label19.TabIndex = 5
        Me.Label19.Text = "If you want to, you can select any date you like or untick the above box to remov" & _
    "e a date filter altogether." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'DateTimePickerFilter
        '
        Me.DateTimePickerFilter.Location = New System.Drawing.Point(313, 57)
        Me.DateTimePickerFilter.Name = "DateTimePickerFilter"
        Me.DateTimePickerFilter.Size = New System.Drawing.Size(119, 20)
        Me.DateTimePickerFilter.TabIndex = 4
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(184, 60)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(125, 13)
        Me.Label17.TabIndex = 3
        Me.Label17.Text = "Set the date to filter from:"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(174, 98)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(428, 13)
        Me.Label18.TabIndex = 2
        Me.Label18.Text = "Initially, the filter date is set for the first day of January occurring before 6" & _
    " years from today."
        '
        'CheckBoxFilter
        '
        Me.CheckBoxFilter.AutoSize = True
        Me.CheckBoxFilter.Checked = True
        Me.CheckBoxFilter.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxFilter.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CheckBoxFilter.Location = New System.Drawing.Point(21, 21)
        Me.CheckBoxFilter.Name = "CheckBoxFilter"
        Me.CheckBoxFilter.Size = New System.Drawing.Size(734, 17)
        Me.CheckBoxFilter.TabIndex = 0
        Me.CheckBoxFilter.Text = "A tick in this box will allow MTA to be more responsive by filtering out cash book" & _
    " invoices by invoice date and also ex-stock vehicle sales by date sold.  "
        Me.CheckBoxFilter.UseVisualStyleBackColor = True
        '
        'lblDealer_ID
        '
        Me.lblDealer_ID.ForeColor = System.Drawing.SystemColors.ControlLight
        Me.lblDealer_ID.Location = New System.Drawing.Point(31, 409)
        Me.lblDealer_ID.Name = "lblDealer_ID"
        Me.lblDealer_ID.Size = New System.Drawing.Size(100, 38)
        Me.lblDealer_ID.TabIndex = 7
        Me.lblDealer_ID.Text = "Label10"
        '
        'fmPreferences
        '
        Me.AcceptButton = Me.btnFinished
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlLight
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(785, 492)
        Me.ControlBox = False
        Me.Controls.Add(Me.Preferences)
        Me.Controls.Add(Me.lblDealer_ID)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.btnFinished)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = New System.Drawing.Point(300, 300)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fmPreferences"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Set Preferences"
        Me.ToolTip1.SetToolTip(Me, "  ")
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.TabPagePrintOptions.ResumeLayout(False)
        Me.TabPagePrintOptions.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.gpbxPurchaseInvoices.ResumeLayout(False)
        Me.gpbxPurchaseInvoices.PerformLayout()
        Me.TabPageSettings.ResumeLayout(False)
        Me.TabPageSettings.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GBoxClearLists.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.Preferences.ResumeLayout(False)
        Me.TabPageTimeOut.ResumeLayout(False)
        Me.TabPageTimeOut.PerformLayout()
        Me.FilterData.ResumeLayout(False)
        Me.FilterData.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnFinished As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblDealer_ID As System.Windows.Forms.Label
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents Preferences As System.Windows.Forms.TabControl
    Friend WithEvents TabPageSettings As System.Windows.Forms.TabPage
    Friend WithEvents radbtnKm As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents radbtnMiles As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents radbtnShowSIVNo As System.Windows.Forms.RadioButton
    Friend WithEvents radbtnShowSIVYes As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents lblLastOnLineBackupTime As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblmdbFileLocation As System.Windows.Forms.Label
    Friend WithEvents btnChangeDataFile As System.Windows.Forms.Button
    Friend WithEvents GBoxClearLists As System.Windows.Forms.GroupBox
    Friend WithEvents btnClearSellers As System.Windows.Forms.Button
    Friend WithEvents btnClearBuyers As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents radbtnAutoNo As System.Windows.Forms.RadioButton
    Friend WithEvents radbtnAutoYes As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rbtnBlank As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnDetails As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btnVATRates As System.Windows.Forms.Button
    Friend WithEvents btnWarranties As System.Windows.Forms.Button
    Friend WithEvents TabPagePrintOptions As System.Windows.Forms.TabPage
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents btnSI2Default As System.Windows.Forms.Button
    Friend WithEvents tbSalesInvoiceBottomLineTwo As System.Windows.Forms.TextBox
    Friend WithEvents rdbtnSINoCondition As System.Windows.Forms.RadioButton
    Friend WithEvents rdbtnSIYesCondition As System.Windows.Forms.RadioButton
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents btnSI1Default As System.Windows.Forms.Button
    Friend WithEvents tbSalesInvoiceBottomLineOne As System.Windows.Forms.TextBox
    Friend WithEvents rdbtnSINoTD As System.Windows.Forms.RadioButton
    Friend WithEvents rdbtnSIYesTD As System.Windows.Forms.RadioButton
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents btnPI2Default As System.Windows.Forms.Button
    Friend WithEvents tbPurchaseInvoiceBottomLineTwo As System.Windows.Forms.TextBox
    Friend WithEvents rdbtnPINoCondition As System.Windows.Forms.RadioButton
    Friend WithEvents rdbtnPIYesCondition As System.Windows.Forms.RadioButton
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents gpbxPurchaseInvoices As System.Windows.Forms.GroupBox
    Friend WithEvents btnPI1Default As System.Windows.Forms.Button
    Friend WithEvents tbPurchaseInvoiceBottomLineOne As System.Windows.Forms.TextBox
    Friend WithEvents rdbtnPINoTD As System.Windows.Forms.RadioButton
    Friend WithEvents rdbtnPIYesTD As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TabPageTimeOut As System.Windows.Forms.TabPage
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents tbTimeOut As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents FilterData As System.Windows.Forms.TabPage
    Friend WithEvents CheckBoxFilter As System.Windows.Forms.CheckBox
    Friend WithEvents DateTimePickerFilter As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents btnSetDefaultFilterDate As System.Windows.Forms.Button
End Class
