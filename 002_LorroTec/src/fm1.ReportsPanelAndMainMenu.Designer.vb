Partial Class fm1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Globalization", "CA1303:Do not pass literals as localized parameters", MessageId:="System.Windows.Forms.ToolStripItem.set_Text(System.String)")> _
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fm1))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.GroupBox5.Controls.Add(Me.radbtnWarranties)
        Me.GroupBox5.Controls.Add(Me.radbtnCategories)
        Me.GroupBox5.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBox5.Location = New System.Drawing.Point(36, 129)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(388, 134)
        Me.GroupBox5.TabIndex = 0
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Lists"
        Me.ToolTip1.SetToolTip(Me.GroupBox5, " ")
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(289, 102)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(96, 27)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "For use with a wide spreadsheet."
        '
        'radbtnHMRCStockBook
        '
        Me.radbtnHMRCStockBook.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.radbtnHMRCStockBook.AutoSize = True
        Me.radbtnHMRCStockBook.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.radbtnHMRCStockBook.ForeColor = System.Drawing.Color.Black
        Me.radbtnHMRCStockBook.Location = New System.Drawing.Point(292, 86)
        Me.radbtnHMRCStockBook.Name = "radbtnHMRCStockBook"
        Me.radbtnHMRCStockBook.Size = New System.Drawing.Size(88, 17)
        Me.radbtnHMRCStockBook.TabIndex = 10
        Me.radbtnHMRCStockBook.TabStop = True
        Me.radbtnHMRCStockBook.Text = "HMRC stk bk"
        Me.ToolTip1.SetToolTip(Me.radbtnHMRCStockBook, "For use by HMRC inspectors to integrate with their own software.")
        Me.radbtnHMRCStockBook.UseVisualStyleBackColor = True
        '
        'radbtnVehicleSalesData
        '
        Me.radbtnVehicleSalesData.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.radbtnVehicleSalesData.AutoSize = True
        Me.radbtnVehicleSalesData.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.radbtnVehicleSalesData.ForeColor = System.Drawing.Color.Black
        Me.radbtnVehicleSalesData.Location = New System.Drawing.Point(154, 86)
        Me.radbtnVehicleSalesData.Name = "radbtnVehicleSalesData"
        Me.radbtnVehicleSalesData.Size = New System.Drawing.Size(114, 17)
        Me.radbtnVehicleSalesData.TabIndex = 8
        Me.radbtnVehicleSalesData.TabStop = True
        Me.radbtnVehicleSalesData.Text = "Vehicle Sales Data"
        Me.radbtnVehicleSalesData.UseVisualStyleBackColor = True
        '
        'radbtnContacts
        '
        Me.radbtnContacts.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.radbtnContacts.AutoSize = True
        Me.radbtnContacts.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.radbtnContacts.ForeColor = System.Drawing.Color.Black
        Me.radbtnContacts.Location = New System.Drawing.Point(32, 86)
        Me.radbtnContacts.Name = "radbtnContacts"
        Me.radbtnContacts.Size = New System.Drawing.Size(66, 17)
        Me.radbtnContacts.TabIndex = 7
        Me.radbtnContacts.TabStop = True
        Me.radbtnContacts.Text = "Contacts"
        Me.radbtnContacts.UseVisualStyleBackColor = True
        '
        'radbtnFinance
        '
        Me.radbtnFinance.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.radbtnFinance.AutoSize = True
        Me.radbtnFinance.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.radbtnFinance.ForeColor = System.Drawing.Color.Black
        Me.radbtnFinance.Location = New System.Drawing.Point(154, 33)
        Me.radbtnFinance.Name = "radbtnFinance"
        Me.radbtnFinance.Size = New System.Drawing.Size(117, 17)
        Me.radbtnFinance.TabIndex = 5
        Me.radbtnFinance.TabStop = True
        Me.radbtnFinance.Text = "Finance Companies"
        Me.radbtnFinance.UseVisualStyleBackColor = True
        '
        'radbtnWarranties
        '
        Me.radbtnWarranties.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.radbtnWarranties.AutoSize = True
        Me.radbtnWarranties.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.radbtnWarranties.ForeColor = System.Drawing.Color.Black
        Me.radbtnWarranties.Location = New System.Drawing.Point(32, 33)
        Me.radbtnWarranties.Name = "radbtnWarranties"
        Me.radbtnWarranties.Size = New System.Drawing.Size(75, 17)
        Me.radbtnWarranties.TabIndex = 2
        Me.radbtnWarranties.TabStop = True
        Me.radbtnWarranties.Text = "Warranties"
        Me.radbtnWarranties.UseVisualStyleBackColor = True
        '
        'radbtnCategories
        '
        Me.radbtnCategories.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.radbtnCategories.AutoSize = True
        Me.radbtnCategories.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.radbtnCategories.ForeColor = System.Drawing.Color.Black
        Me.radbtnCategories.Location = New System.Drawing.Point(293, 33)
        Me.radbtnCategories.Name = "radbtnCategories"
        Me.radbtnCategories.Size = New System.Drawing.Size(74, 17)
        Me.radbtnCategories.TabIndex = 1
        Me.radbtnCategories.TabStop = True
        Me.radbtnCategories.Text = "Categories"
        Me.radbtnCategories.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.GroupBox7.Controls.Add(Me.radbtnVehicleSales)
        Me.GroupBox7.Controls.Add(Me.radbtnCashBookInvoices)
        Me.GroupBox7.Controls.Add(Me.radbtnInStockMargins)
        Me.GroupBox7.Controls.Add(Me.radbtnExStockMargins)
        Me.GroupBox7.Controls.Add(Me.radbtnDebtors)
        Me.GroupBox7.Controls.Add(Me.radbtnCreditors)
        Me.GroupBox7.Controls.Add(Me.radbtnPandL)
        Me.GroupBox7.Controls.Add(Me.radbtnVAT)
        Me.GroupBox7.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBox7.Location = New System.Drawing.Point(450, 39)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(302, 226)
        Me.GroupBox7.TabIndex = 2
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Finance"
        '
        'radbtnVehicleSales
        '
        Me.radbtnVehicleSales.AutoSize = True
        Me.radbtnVehicleSales.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.radbtnVehicleSales.ForeColor = System.Drawing.Color.Black
        Me.radbtnVehicleSales.Location = New System.Drawing.Point(166, 176)
        Me.radbtnVehicleSales.Name = "radbtnVehicleSales"
        Me.radbtnVehicleSales.Size = New System.Drawing.Size(85, 17)
        Me.radbtnVehicleSales.TabIndex = 7
        Me.radbtnVehicleSales.TabStop = True
        Me.radbtnVehicleSales.Text = "VehicleSales"
        Me.radbtnVehicleSales.UseVisualStyleBackColor = True
        '
        'radbtnCashBookInvoices
        '
        Me.radbtnCashBookInvoices.AutoSize = True
        Me.radbtnCashBookInvoices.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.radbtnCashBookInvoices.ForeColor = System.Drawing.Color.Black
        Me.radbtnCashBookInvoices.Location = New System.Drawing.Point(32, 176)
        Me.radbtnCashBookInvoices.Name = "radbtnCashBookInvoices"
        Me.radbtnCashBookInvoices.Size = New System.Drawing.Size(115, 17)
        Me.radbtnCashBookInvoices.TabIndex = 6
        Me.radbtnCashBookInvoices.TabStop = True
        Me.radbtnCashBookInvoices.Text = "Cashbook Invoices"
        Me.radbtnCashBookInvoices.UseVisualStyleBackColor = True
        '
        'radbtnInStockMargins
        '
        Me.radbtnInStockMargins.AutoSize = True
        Me.radbtnInStockMargins.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.radbtnInStockMargins.ForeColor = System.Drawing.Color.Black
        Me.radbtnInStockMargins.Location = New System.Drawing.Point(166, 82)
        Me.radbtnInStockMargins.Name = "radbtnInStockMargins"
        Me.radbtnInStockMargins.Size = New System.Drawing.Size(104, 17)
        Me.radbtnInStockMargins.TabIndex = 5
        Me.radbtnInStockMargins.TabStop = True
        Me.radbtnInStockMargins.Text = "In-Stock Margins"
        Me.radbtnInStockMargins.UseVisualStyleBackColor = True
        '
        'radbtnExStockMargins
        '
        Me.radbtnExStockMargins.AutoSize = True
        Me.radbtnExStockMargins.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.radbtnExStockMargins.ForeColor = System.Drawing.Color.Black
        Me.radbtnExStockMargins.Location = New System.Drawing.Point(33, 82)
        Me.radbtnExStockMargins.Name = "radbtnExStockMargins"
        Me.radbtnExStockMargins.Size = New System.Drawing.Size(105, 17)
        Me.radbtnExStockMargins.TabIndex = 3
        Me.radbtnExStockMargins.TabStop = True
        Me.radbtnExStockMargins.Text = "Ex-stock Margins"
        Me.radbtnExStockMargins.UseVisualStyleBackColor = True
        '
        'radbtnDebtors
        '
        Me.radbtnDebtors.AutoSize = True
        Me.radbtnDebtors.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.radbtnDebtors.ForeColor = System.Drawing.Color.Black
        Me.radbtnDebtors.Location = New System.Drawing.Point(166, 129)
        Me.radbtnDebtors.Name = "radbtnDebtors"
        Me.radbtnDebtors.Size = New System.Drawing.Size(61, 17)
        Me.radbtnDebtors.TabIndex = 1
        Me.radbtnDebtors.TabStop = True
        Me.radbtnDebtors.Text = "Debtors"
        Me.radbtnDebtors.UseVisualStyleBackColor = True
        '
        'radbtnCreditors
        '
        Me.radbtnCreditors.AutoSize = True
        Me.radbtnCreditors.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.radbtnCreditors.ForeColor = System.Drawing.Color.Black
        Me.radbtnCreditors.Location = New System.Drawing.Point(33, 129)
        Me.radbtnCreditors.Name = "radbtnCreditors"
        Me.radbtnCreditors.Size = New System.Drawing.Size(65, 17)
        Me.radbtnCreditors.TabIndex = 0
        Me.radbtnCreditors.TabStop = True
        Me.radbtnCreditors.Text = "Creditors"
        Me.radbtnCreditors.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.radbtnCreditors.UseVisualStyleBackColor = True
        '
        'radbtnPandL
        '
        Me.radbtnPandL.AutoSize = True
        Me.radbtnPandL.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.radbtnPandL.ForeColor = System.Drawing.Color.Black
        Me.radbtnPandL.Location = New System.Drawing.Point(166, 35)
        Me.radbtnPandL.Name = "radbtnPandL"
        Me.radbtnPandL.Size = New System.Drawing.Size(94, 17)
        Me.radbtnPandL.TabIndex = 2
        Me.radbtnPandL.TabStop = True
        Me.radbtnPandL.Text = "Profit and Loss"
        Me.radbtnPandL.UseVisualStyleBackColor = True
        '
        'radbtnVAT
        '
        Me.radbtnVAT.AutoSize = True
        Me.radbtnVAT.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.radbtnVAT.ForeColor = System.Drawing.Color.Black
        Me.radbtnVAT.Location = New System.Drawing.Point(33, 35)
        Me.radbtnVAT.Name = "radbtnVAT"
        Me.radbtnVAT.Size = New System.Drawing.Size(80, 17)
        Me.radbtnVAT.TabIndex = 1
        Me.radbtnVAT.TabStop = True
        Me.radbtnVAT.Text = "VAT Report"
        Me.radbtnVAT.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.GroupBox6.Controls.Add(Me.radbtnListStock)
        Me.GroupBox6.Controls.Add(Me.radbtnStockBook)
        Me.GroupBox6.Controls.Add(Me.radbtnRetailStockList)
        Me.GroupBox6.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBox6.Location = New System.Drawing.Point(36, 39)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(388, 72)
        Me.GroupBox6.TabIndex = 3
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Stock"
        '
        'radbtnListStock
        '
        Me.radbtnListStock.AutoSize = True
        Me.radbtnListStock.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.radbtnListStock.ForeColor = System.Drawing.Color.Black
        Me.radbtnListStock.Location = New System.Drawing.Point(154, 35)
        Me.radbtnListStock.Name = "radbtnListStock"
        Me.radbtnListStock.Size = New System.Drawing.Size(117, 17)
        Me.radbtnListStock.TabIndex = 1
        Me.radbtnListStock.TabStop = True
        Me.radbtnListStock.Text = "List Stock Suppliers"
        Me.radbtnListStock.UseVisualStyleBackColor = True
        '
        'radbtnStockBook
        '
        Me.radbtnStockBook.AutoSize = True
        Me.radbtnStockBook.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.radbtnStockBook.ForeColor = System.Drawing.Color.Black
        Me.radbtnStockBook.Location = New System.Drawing.Point(292, 35)
        Me.radbtnStockBook.Name = "radbtnStockBook"
        Me.radbtnStockBook.Size = New System.Drawing.Size(80, 17)
        Me.radbtnStockBook.TabIndex = 0
        Me.radbtnStockBook.TabStop = True
        Me.radbtnStockBook.Text = "Stock Book"
        Me.radbtnStockBook.UseVisualStyleBackColor = True
        '
        'radbtnRetailStockList
        '
        Me.radbtnRetailStockList.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.radbtnRetailStockList.AutoSize = True
        Me.radbtnRetailStockList.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.radbtnRetailStockList.ForeColor = System.Drawing.Color.Black
        Me.radbtnRetailStockList.Location = New System.Drawing.Point(32, 35)
        Me.radbtnRetailStockList.Name = "radbtnRetailStockList"
        Me.radbtnRetailStockList.Size = New System.Drawing.Size(89, 17)
        Me.radbtnRetailStockList.TabIndex = 0
        Me.radbtnRetailStockList.TabStop = True
        Me.radbtnRetailStockList.Text = "Current Stock"
        Me.radbtnRetailStockList.UseVisualStyleBackColor = True
        '
        'GroupBox10
        '
        Me.GroupBox10.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.GroupBox10.Controls.Add(Me.GroupBox9)
        Me.GroupBox10.Controls.Add(Me.radbtnPurchaseStaff)
        Me.GroupBox10.Controls.Add(Me.radbtnSalesStaff)
        Me.GroupBox10.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBox10.Location = New System.Drawing.Point(36, 353)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(716, 72)
        Me.GroupBox10.TabIndex = 7
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Sales staff and Purchase staff reports"
        '
        'GroupBox9
        '
        Me.GroupBox9.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.GroupBox9.Controls.Add(Me.radbtnTransactions)
        Me.GroupBox9.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBox9.Location = New System.Drawing.Point(427, 14)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(283, 52)
        Me.GroupBox9.TabIndex = 6
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Payment Records"
        '
        'radbtnTransactions
        '
        Me.radbtnTransactions.AutoSize = True
        Me.radbtnTransactions.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.radbtnTransactions.ForeColor = System.Drawing.Color.Black
        Me.radbtnTransactions.Location = New System.Drawing.Point(99, 23)
        Me.radbtnTransactions.Name = "radbtnTransactions"
        Me.radbtnTransactions.Size = New System.Drawing.Size(70, 17)
        Me.radbtnTransactions.TabIndex = 0
        Me.radbtnTransactions.TabStop = True
        Me.radbtnTransactions.Text = "Payments"
        Me.ToolTip1.SetToolTip(Me.radbtnTransactions, "Click on Cashbook Payments or press Function Key F5 in order to better view cash " &
        "book payments.")
        Me.radbtnTransactions.UseVisualStyleBackColor = True
        '
        'radbtnPurchaseStaff
        '
        Me.radbtnPurchaseStaff.AutoSize = True
        Me.radbtnPurchaseStaff.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.radbtnPurchaseStaff.ForeColor = System.Drawing.Color.Black
        Me.radbtnPurchaseStaff.Location = New System.Drawing.Point(256, 34)
        Me.radbtnPurchaseStaff.Name = "radbtnPurchaseStaff"
        Me.radbtnPurchaseStaff.Size = New System.Drawing.Size(102, 17)
        Me.radbtnPurchaseStaff.TabIndex = 1
        Me.radbtnPurchaseStaff.TabStop = True
        Me.radbtnPurchaseStaff.Text = "Purchasing Staff"
        Me.radbtnPurchaseStaff.UseVisualStyleBackColor = True
        '
        'radbtnSalesStaff
        '
        Me.radbtnSalesStaff.AutoSize = True
        Me.radbtnSalesStaff.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.radbtnSalesStaff.ForeColor = System.Drawing.Color.Black
        Me.radbtnSalesStaff.Location = New System.Drawing.Point(73, 34)
        Me.radbtnSalesStaff.Name = "radbtnSalesStaff"
        Me.radbtnSalesStaff.Size = New System.Drawing.Size(75, 17)
        Me.radbtnSalesStaff.TabIndex = 0
        Me.radbtnSalesStaff.TabStop = True
        Me.radbtnSalesStaff.Text = "Sales Staff"
        Me.radbtnSalesStaff.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label16.Location = New System.Drawing.Point(289, 9)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(202, 13)
        Me.Label16.TabIndex = 1
        Me.Label16.Text = "Select a report to view or print out"
        '
        'MainMenu
        '
        Me.MainMenu.BackColor = System.Drawing.SystemColors.MenuBar
        Me.MainMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MainMenuFile, Me.ToolStripMenuItem5, Me.MainMenuBackup, Me.MainMenuSettings, Me.MainMenuInStockVehicles, Me.MainMenuExStockVehicles, Me.MainMenuSORVehicles, Me.MainMenuDemoVideo, Me.MainMenuFinanceCompanies, Me.MainMenuCategories, Me.MainMenuContacts, Me.MainMenuCBInvoices, Me.MainMenuCBPayments, Me.MainMenuView, Me.ConnectToTechnicianToolStripMenuItem, Me.MainMenuDealerVATGuides, Me.MainMenuQuickStartGuide})
        Me.MainMenu.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu.Name = "MainMenu"
        Me.MainMenu.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.MainMenu.Size = New System.Drawing.Size(859, 24)
        Me.MainMenu.TabIndex = 62
        Me.MainMenu.Text = "MenuStrip1"
        '
        'MainMenuFile
        '
        Me.MainMenuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuDataFileToAccountant, Me.OpenDataFileToolStripMenuItem, Me.ToolStripSeparator42, Me.MTAiAbout2, Me.FileMenuMTAAndSecurity, Me.ToolStripSeparator39, Me.MenuCheckUpdates, Me.ToolStripSeparator19, Me.tsmiExit2})
        Me.MainMenuFile.Name = "MainMenuFile"
        Me.MainMenuFile.Size = New System.Drawing.Size(37, 20)
        Me.MainMenuFile.Text = "File"
        '
        'MenuDataFileToAccountant
        '
        Me.MenuDataFileToAccountant.Image = CType(resources.GetObject("MenuDataFileToAccountant.Image"), System.Drawing.Image)
        Me.MenuDataFileToAccountant.Name = "MenuDataFileToAccountant"
        Me.MenuDataFileToAccountant.Size = New System.Drawing.Size(290, 22)
        Me.MenuDataFileToAccountant.Text = "Create a data file to send to accountant..."
        '
        'OpenDataFileToolStripMenuItem
        '
        Me.OpenDataFileToolStripMenuItem.Image = CType(resources.GetObject("OpenDataFileToolStripMenuItem.Image"), System.Drawing.Image)
        Me.OpenDataFileToolStripMenuItem.Name = "OpenDataFileToolStripMenuItem"
        Me.OpenDataFileToolStripMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.OpenDataFileToolStripMenuItem.Text = "Load a local data file..."
        '
        'ToolStripSeparator42
        '
        Me.ToolStripSeparator42.Name = "ToolStripSeparator42"
        Me.ToolStripSeparator42.Size = New System.Drawing.Size(287, 6)
        '
        'MTAiAbout2
        '
        Me.MTAiAbout2.Name = "MTAiAbout2"
        Me.MTAiAbout2.Size = New System.Drawing.Size(290, 22)
        Me.MTAiAbout2.Text = "About MTA..."
        '
        'FileMenuMTAAndSecurity
        '
        Me.FileMenuMTAAndSecurity.Image = My.Resources.Resources.images
        Me.FileMenuMTAAndSecurity.Name = "FileMenuMTAAndSecurity"
        Me.FileMenuMTAAndSecurity.Size = New System.Drawing.Size(290, 22)
        Me.FileMenuMTAAndSecurity.Text = "MTA Policies and Security"
        '
        'ToolStripSeparator39
        '
        Me.ToolStripSeparator39.Name = "ToolStripSeparator39"
        Me.ToolStripSeparator39.Size = New System.Drawing.Size(287, 6)
        '
        'MenuCheckUpdates
        '
        Me.MenuCheckUpdates.Image = CType(resources.GetObject("MenuCheckUpdates.Image"), System.Drawing.Image)
        Me.MenuCheckUpdates.Name = "MenuCheckUpdates"
        Me.MenuCheckUpdates.Size = New System.Drawing.Size(290, 22)
        Me.MenuCheckUpdates.Text = "Check for updates..."
        '
        'ToolStripSeparator19
        '
        Me.ToolStripSeparator19.Name = "ToolStripSeparator19"
        Me.ToolStripSeparator19.Size = New System.Drawing.Size(287, 6)
        '
        'tsmiExit2
        '
        Me.tsmiExit2.Name = "tsmiExit2"
        Me.tsmiExit2.Size = New System.Drawing.Size(290, 22)
        Me.tsmiExit2.Text = "Exit"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiRegisterForMTD, Me.ToolStripSeparator37, Me.SubmitVATReturnToolStripMenuItem, Me.ViewVATReturnToolStripMenuItem, Me.ToolStripSeparator34, Me.RetrievVATObligationsToolStripMenuItem, Me.ToolStripMenuItem14, Me.RetrieveVATPaymentsToolStripMenuItem, Me.ToolStripSeparator35, Me.WatchTheHelpVideoForMTAWithMTDToolStripMenuItem})
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(105, 20)
        Me.ToolStripMenuItem5.Text = "Make Tax Digital"
        '
        'tsmiRegisterForMTD
        '
        Me.tsmiRegisterForMTD.Image = My.Resources.Resources.images
        Me.tsmiRegisterForMTD.Name = "tsmiRegisterForMTD"
        Me.tsmiRegisterForMTD.Size = New System.Drawing.Size(288, 22)
        Me.tsmiRegisterForMTD.Text = "Register as MTD user"
        '
        'ToolStripSeparator37
        '
        Me.ToolStripSeparator37.Name = "ToolStripSeparator37"
        Me.ToolStripSeparator37.Size = New System.Drawing.Size(285, 6)
        '
        'SubmitVATReturnToolStripMenuItem
        '
        Me.SubmitVATReturnToolStripMenuItem.Name = "SubmitVATReturnToolStripMenuItem"
        Me.SubmitVATReturnToolStripMenuItem.Size = New System.Drawing.Size(288, 22)
        Me.SubmitVATReturnToolStripMenuItem.Text = "Submit VAT return"
        '
        'ViewVATReturnToolStripMenuItem
        '
        Me.ViewVATReturnToolStripMenuItem.Name = "ViewVATReturnToolStripMenuItem"
        Me.ViewVATReturnToolStripMenuItem.Size = New System.Drawing.Size(288, 22)
        Me.ViewVATReturnToolStripMenuItem.Text = "View VAT return with key"
        '
        'ToolStripSeparator34
        '
        Me.ToolStripSeparator34.Name = "ToolStripSeparator34"
        Me.ToolStripSeparator34.Size = New System.Drawing.Size(285, 6)
        '
        'RetrievVATObligationsToolStripMenuItem
        '
        Me.RetrievVATObligationsToolStripMenuItem.Name = "RetrievVATObligationsToolStripMenuItem"
        Me.RetrievVATObligationsToolStripMenuItem.Size = New System.Drawing.Size(288, 22)
        Me.RetrievVATObligationsToolStripMenuItem.Text = "Retrieve VAT obligations"
        '
        'ToolStripMenuItem14
        '
        Me.ToolStripMenuItem14.Name = "ToolStripMenuItem14"
        Me.ToolStripMenuItem14.Size = New System.Drawing.Size(288, 22)
        Me.ToolStripMenuItem14.Text = "Retrieve VAT liabilities"
        '
        'RetrieveVATPaymentsToolStripMenuItem
        '
        Me.RetrieveVATPaymentsToolStripMenuItem.Name = "RetrieveVATPaymentsToolStripMenuItem"
        Me.RetrieveVATPaymentsToolStripMenuItem.Size = New System.Drawing.Size(288, 22)
        Me.RetrieveVATPaymentsToolStripMenuItem.Text = "Retrieve VAT payments"
        '
        'ToolStripSeparator35
        '
        Me.ToolStripSeparator35.Name = "ToolStripSeparator35"
        Me.ToolStripSeparator35.Size = New System.Drawing.Size(285, 6)
        '
        'WatchTheHelpVideoForMTAWithMTDToolStripMenuItem
        '
        Me.WatchTheHelpVideoForMTAWithMTDToolStripMenuItem.Image = My.Resources.Resources.images
        Me.WatchTheHelpVideoForMTAWithMTDToolStripMenuItem.Name = "WatchTheHelpVideoForMTAWithMTDToolStripMenuItem"
        Me.WatchTheHelpVideoForMTAWithMTDToolStripMenuItem.Size = New System.Drawing.Size(288, 22)
        Me.WatchTheHelpVideoForMTAWithMTDToolStripMenuItem.Text = "Watch the help Video for MTA with MTD"
        '
        'MainMenuBackup
        '
        Me.MainMenuBackup.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tmsiRestoreDataFromMTAServer, Me.tmsiBackupCurrentDataToMTAServer})
        Me.MainMenuBackup.Name = "MainMenuBackup"
        Me.MainMenuBackup.ShowShortcutKeys = False
        Me.MainMenuBackup.Size = New System.Drawing.Size(58, 20)
        Me.MainMenuBackup.Text = "Backup"
        '
        'tmsiRestoreDataFromMTAServer
        '
        Me.tmsiRestoreDataFromMTAServer.Image = CType(resources.GetObject("tmsiRestoreDataFromMTAServer.Image"), System.Drawing.Image)
        Me.tmsiRestoreDataFromMTAServer.Name = "tmsiRestoreDataFromMTAServer"
        Me.tmsiRestoreDataFromMTAServer.Size = New System.Drawing.Size(281, 22)
        Me.tmsiRestoreDataFromMTAServer.Text = "View/Restore data files on MTA server..."
        '
        'tmsiBackupCurrentDataToMTAServer
        '
        Me.tmsiBackupCurrentDataToMTAServer.Image = CType(resources.GetObject("tmsiBackupCurrentDataToMTAServer.Image"), System.Drawing.Image)
        Me.tmsiBackupCurrentDataToMTAServer.Name = "tmsiBackupCurrentDataToMTAServer"
        Me.tmsiBackupCurrentDataToMTAServer.Size = New System.Drawing.Size(281, 22)
        Me.tmsiBackupCurrentDataToMTAServer.Text = "Backup current data to MTA server..."
        '
        'MainMenuSettings
        '
        Me.MainMenuSettings.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiDealerDetails2, Me.tsmiPreferences2, Me.ToolStripSeparator36, Me.ChangeStartupPasswordToolStripMenuItem, Me.tsmiCashbookPassword, Me.ToolStripSeparator38, Me.NeedMultiuserAccountToolStripMenuItem})
        Me.MainMenuSettings.Name = "MainMenuSettings"
        Me.MainMenuSettings.Size = New System.Drawing.Size(61, 20)
        Me.MainMenuSettings.Text = "Settings"
        '
        'tsmiDealerDetails2
        '
        Me.tsmiDealerDetails2.Name = "tsmiDealerDetails2"
        Me.tsmiDealerDetails2.Size = New System.Drawing.Size(224, 22)
        Me.tsmiDealerDetails2.Text = "Dealer details..."
        '
        'tsmiPreferences2
        '
        Me.tsmiPreferences2.Name = "tsmiPreferences2"
        Me.tsmiPreferences2.Size = New System.Drawing.Size(224, 22)
        Me.tsmiPreferences2.Text = "Preferences..."
        '
        'ToolStripSeparator36
        '
        Me.ToolStripSeparator36.Name = "ToolStripSeparator36"
        Me.ToolStripSeparator36.Size = New System.Drawing.Size(221, 6)
        '
        'ChangeStartupPasswordToolStripMenuItem
        '
        Me.ChangeStartupPasswordToolStripMenuItem.Image = CType(resources.GetObject("ChangeStartupPasswordToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ChangeStartupPasswordToolStripMenuItem.Name = "ChangeStartupPasswordToolStripMenuItem"
        Me.ChangeStartupPasswordToolStripMenuItem.Size = New System.Drawing.Size(224, 22)
        Me.ChangeStartupPasswordToolStripMenuItem.Text = "Change startup password"
        '
        'tsmiCashbookPassword
        '
        Me.tsmiCashbookPassword.Image = CType(resources.GetObject("tsmiCashbookPassword.Image"), System.Drawing.Image)
        Me.tsmiCashbookPassword.Name = "tsmiCashbookPassword"
        Me.tsmiCashbookPassword.Size = New System.Drawing.Size(224, 22)
        Me.tsmiCashbookPassword.Text = "Manage cashbook password"
        '
        'ToolStripSeparator38
        '
        Me.ToolStripSeparator38.Name = "ToolStripSeparator38"
        Me.ToolStripSeparator38.Size = New System.Drawing.Size(221, 6)
        Me.ToolStripSeparator38.Visible = False
        '
        'NeedMultiuserAccountToolStripMenuItem
        '
        Me.NeedMultiuserAccountToolStripMenuItem.Image = My.Resources.Resources.images
        Me.NeedMultiuserAccountToolStripMenuItem.Name = "NeedMultiuserAccountToolStripMenuItem"
        Me.NeedMultiuserAccountToolStripMenuItem.Size = New System.Drawing.Size(224, 22)
        Me.NeedMultiuserAccountToolStripMenuItem.Text = "Need multi-user account?"
        Me.NeedMultiuserAccountToolStripMenuItem.Visible = False
        '
        'MainMenuInStockVehicles
        '
        Me.MainMenuInStockVehicles.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuInStockVehiclesAdvice, Me.ToolStripSeparator3, Me.tsmiAddPI2, Me.tsmiEditPI2, Me.tsmiDeletePI2, Me.ToolStripSeparator21, Me.ToolStripMenuItem6, Me.MTAiPrintInStockList, Me.ToolStripSeparator22, Me.tsmiSearch2, Me.GoToAStockNumberToolStripMenuItem2})
        Me.MainMenuInStockVehicles.Name = "MainMenuInStockVehicles"
        Me.MainMenuInStockVehicles.Size = New System.Drawing.Size(106, 20)
        Me.MainMenuInStockVehicles.Text = "In Stock Vehicles"
        '
        'MenuInStockVehiclesAdvice
        '
        Me.MenuInStockVehiclesAdvice.Image = My.Resources.Resources.images
        Me.MenuInStockVehiclesAdvice.Name = "MenuInStockVehiclesAdvice"
        Me.MenuInStockVehiclesAdvice.Size = New System.Drawing.Size(356, 22)
        Me.MenuInStockVehiclesAdvice.Text = "Advice for the In Stock vehicle list."
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(353, 6)
        '
        'tsmiAddPI2
        '
        Me.tsmiAddPI2.Name = "tsmiAddPI2"
        Me.tsmiAddPI2.ShortcutKeys = System.Windows.Forms.Keys.Insert
        Me.tsmiAddPI2.Size = New System.Drawing.Size(356, 22)
        Me.tsmiAddPI2.Text = "Add a vehicle to stock..."
        '
        'tsmiEditPI2
        '
        Me.tsmiEditPI2.Name = "tsmiEditPI2"
        Me.tsmiEditPI2.Size = New System.Drawing.Size(356, 22)
        Me.tsmiEditPI2.Text = "Edit purchase invoice details for the selected vehicle..."
        '
        'tsmiDeletePI2
        '
        Me.tsmiDeletePI2.Image = CType(resources.GetObject("tsmiDeletePI2.Image"), System.Drawing.Image)
        Me.tsmiDeletePI2.Name = "tsmiDeletePI2"
        Me.tsmiDeletePI2.ShortcutKeys = System.Windows.Forms.Keys.Delete
        Me.tsmiDeletePI2.Size = New System.Drawing.Size(356, 22)
        Me.tsmiDeletePI2.Text = "Delete the selected purchase invoice..."
        '
        'ToolStripSeparator21
        '
        Me.ToolStripSeparator21.Name = "ToolStripSeparator21"
        Me.ToolStripSeparator21.Size = New System.Drawing.Size(353, 6)
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Image = My.Resources.Resources.printer
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(356, 22)
        Me.ToolStripMenuItem6.Text = "Print the displayed in-stock list..."
        '
        'MTAiPrintInStockList
        '
        Me.MTAiPrintInStockList.Image = CType(resources.GetObject("MTAiPrintInStockList.Image"), System.Drawing.Image)
        Me.MTAiPrintInStockList.Name = "MTAiPrintInStockList"
        Me.MTAiPrintInStockList.Size = New System.Drawing.Size(356, 22)
        Me.MTAiPrintInStockList.Text = "Print a list of in-stock vehicles for a particular date..."
        '
        'ToolStripSeparator22
        '
        Me.ToolStripSeparator22.Name = "ToolStripSeparator22"
        Me.ToolStripSeparator22.Size = New System.Drawing.Size(353, 6)
        '
        'tsmiSearch2
        '
        Me.tsmiSearch2.Image = CType(resources.GetObject("tsmiSearch2.Image"), System.Drawing.Image)
        Me.tsmiSearch2.Name = "tsmiSearch2"
        Me.tsmiSearch2.Size = New System.Drawing.Size(356, 22)
        Me.tsmiSearch2.Text = "Search on a vehicle registration..."
        '
        'GoToAStockNumberToolStripMenuItem2
        '
        Me.GoToAStockNumberToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolTxtBxInStockGoto2, Me.tsmiGoToInStockRecord2})
        Me.GoToAStockNumberToolStripMenuItem2.Image = My.Resources.Resources.search
        Me.GoToAStockNumberToolStripMenuItem2.Name = "GoToAStockNumberToolStripMenuItem2"
        Me.GoToAStockNumberToolStripMenuItem2.Size = New System.Drawing.Size(356, 22)
        Me.GoToAStockNumberToolStripMenuItem2.Text = "Go to a stock number...  (enter the number)"
        '
        'ToolTxtBxInStockGoto2
        '
        Me.ToolTxtBxInStockGoto2.AcceptsReturn = True
        Me.ToolTxtBxInStockGoto2.Name = "ToolTxtBxInStockGoto2"
        Me.ToolTxtBxInStockGoto2.Size = New System.Drawing.Size(100, 23)
        '
        'tsmiGoToInStockRecord2
        '
        Me.tsmiGoToInStockRecord2.Name = "tsmiGoToInStockRecord2"
        Me.tsmiGoToInStockRecord2.Size = New System.Drawing.Size(165, 22)
        Me.tsmiGoToInStockRecord2.Text = "Go to this record."
        '
        'MainMenuExStockVehicles
        '
        Me.MainMenuExStockVehicles.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem8, Me.ToolStripSeparator24, Me.tsmiEditSI2, Me.ViewPurchaseInvoiceDetailsForTheSelectedVehicleToolStripMenuItem, Me.ToolStripSeparator25, Me.tsmiRaiseCBInvoice, Me.tsmiDeleteSI2, Me.ToolStripSeparator11, Me.SearchOnAVehicleRegistrationToolStripMenuItem22, Me.GoToAStockNumberenterTheNumberToolStripMenuItem2})
        Me.MainMenuExStockVehicles.Name = "MainMenuExStockVehicles"
        Me.MainMenuExStockVehicles.Size = New System.Drawing.Size(107, 20)
        Me.MainMenuExStockVehicles.Text = "Ex Stock Vehicles"
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Image = My.Resources.Resources.images
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(361, 22)
        Me.ToolStripMenuItem8.Text = "Advice for the Ex Stock vehicle list."
        '
        'ToolStripSeparator24
        '
        Me.ToolStripSeparator24.Name = "ToolStripSeparator24"
        Me.ToolStripSeparator24.Size = New System.Drawing.Size(358, 6)
        '
        'tsmiEditSI2
        '
        Me.tsmiEditSI2.Name = "tsmiEditSI2"
        Me.tsmiEditSI2.Size = New System.Drawing.Size(361, 22)
        Me.tsmiEditSI2.Text = "Edit sales invoice details for the selected vehicle..."
        '
        'ViewPurchaseInvoiceDetailsForTheSelectedVehicleToolStripMenuItem
        '
        Me.ViewPurchaseInvoiceDetailsForTheSelectedVehicleToolStripMenuItem.Name = "ViewPurchaseInvoiceDetailsForTheSelectedVehicleToolStripMenuItem"
        Me.ViewPurchaseInvoiceDetailsForTheSelectedVehicleToolStripMenuItem.Size = New System.Drawing.Size(361, 22)
        Me.ViewPurchaseInvoiceDetailsForTheSelectedVehicleToolStripMenuItem.Text = "View purchase invoice details for the selected vehicle..."
        '
        'ToolStripSeparator25
        '
        Me.ToolStripSeparator25.Name = "ToolStripSeparator25"
        Me.ToolStripSeparator25.Size = New System.Drawing.Size(358, 6)
        '
        'tsmiRaiseCBInvoice
        '
        Me.tsmiRaiseCBInvoice.Name = "tsmiRaiseCBInvoice"
        Me.tsmiRaiseCBInvoice.Size = New System.Drawing.Size(361, 22)
        Me.tsmiRaiseCBInvoice.Text = "Raise a Cashbook invoice for the selected vehicle..."
        '
        'tsmiDeleteSI2
        '
        Me.tsmiDeleteSI2.Image = CType(resources.GetObject("tsmiDeleteSI2.Image"), System.Drawing.Image)
        Me.tsmiDeleteSI2.Name = "tsmiDeleteSI2"
        Me.tsmiDeleteSI2.Size = New System.Drawing.Size(361, 22)
        Me.tsmiDeleteSI2.Text = "Delete this sales invoice..."
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(358, 6)
        '
        'SearchOnAVehicleRegistrationToolStripMenuItem22
        '
        Me.SearchOnAVehicleRegistrationToolStripMenuItem22.Image = CType(resources.GetObject("SearchOnAVehicleRegistrationToolStripMenuItem22.Image"), System.Drawing.Image)
        Me.SearchOnAVehicleRegistrationToolStripMenuItem22.Name = "SearchOnAVehicleRegistrationToolStripMenuItem22"
        Me.SearchOnAVehicleRegistrationToolStripMenuItem22.Size = New System.Drawing.Size(361, 22)
        Me.SearchOnAVehicleRegistrationToolStripMenuItem22.Text = "Search on a vehicle registration..."
        '
        'GoToAStockNumberenterTheNumberToolStripMenuItem2
        '
        Me.GoToAStockNumberenterTheNumberToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolTxtBxExStockGoto2, Me.tsmiGoToExStockRecord2})
        Me.GoToAStockNumberenterTheNumberToolStripMenuItem2.Image = My.Resources.Resources.search
        Me.GoToAStockNumberenterTheNumberToolStripMenuItem2.Name = "GoToAStockNumberenterTheNumberToolStripMenuItem2"
        Me.GoToAStockNumberenterTheNumberToolStripMenuItem2.Size = New System.Drawing.Size(361, 22)
        Me.GoToAStockNumberenterTheNumberToolStripMenuItem2.Text = "Go to a stock number...  (enter the number)"
        '
        'ToolTxtBxExStockGoto2
        '
        Me.ToolTxtBxExStockGoto2.Name = "ToolTxtBxExStockGoto2"
        Me.ToolTxtBxExStockGoto2.Size = New System.Drawing.Size(100, 23)
        '
        'tsmiGoToExStockRecord2
        '
        Me.tsmiGoToExStockRecord2.Name = "tsmiGoToExStockRecord2"
        Me.tsmiGoToExStockRecord2.Size = New System.Drawing.Size(165, 22)
        Me.tsmiGoToExStockRecord2.Text = "Go to this record."
        '
        'MainMenuSORVehicles
        '
        Me.MainMenuSORVehicles.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem9, Me.ToolStripSeparator29, Me.MTAiAddSor2, Me.MTAiEditSor2, Me.MTAiDeleteSor2, Me.ToolStripSeparator27, Me.SearchOnAVehicleRegistrationToolStripMenuItem222})
        Me.MainMenuSORVehicles.Name = "MainMenuSORVehicles"
        Me.MainMenuSORVehicles.Size = New System.Drawing.Size(86, 20)
        Me.MainMenuSORVehicles.Text = "SOR Vehicles"
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.Image = My.Resources.Resources.images
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(421, 22)
        Me.ToolStripMenuItem9.Text = "Advice for the Sale or Return list."
        '
        'ToolStripSeparator29
        '
        Me.ToolStripSeparator29.Name = "ToolStripSeparator29"
        Me.ToolStripSeparator29.Size = New System.Drawing.Size(418, 6)
        '
        'MTAiAddSor2
        '
        Me.MTAiAddSor2.Name = "MTAiAddSor2"
        Me.MTAiAddSor2.ShortcutKeys = System.Windows.Forms.Keys.Insert
        Me.MTAiAddSor2.Size = New System.Drawing.Size(421, 22)
        Me.MTAiAddSor2.Text = "Add a vehicle to Sale Or Return stock..."
        '
        'MTAiEditSor2
        '
        Me.MTAiEditSor2.Name = "MTAiEditSor2"
        Me.MTAiEditSor2.Size = New System.Drawing.Size(421, 22)
        Me.MTAiEditSor2.Text = "Edit the selected vehicle's details..."
        '
        'MTAiDeleteSor2
        '
        Me.MTAiDeleteSor2.Name = "MTAiDeleteSor2"
        Me.MTAiDeleteSor2.Size = New System.Drawing.Size(421, 22)
        Me.MTAiDeleteSor2.Text = "Remove selected vehicle from SOR stock (disposed of, not sold) ..."
        '
        'ToolStripSeparator27
        '
        Me.ToolStripSeparator27.Name = "ToolStripSeparator27"
        Me.ToolStripSeparator27.Size = New System.Drawing.Size(418, 6)
        '
        'SearchOnAVehicleRegistrationToolStripMenuItem222
        '
        Me.SearchOnAVehicleRegistrationToolStripMenuItem222.Image = CType(resources.GetObject("SearchOnAVehicleRegistrationToolStripMenuItem222.Image"), System.Drawing.Image)
        Me.SearchOnAVehicleRegistrationToolStripMenuItem222.Name = "SearchOnAVehicleRegistrationToolStripMenuItem222"
        Me.SearchOnAVehicleRegistrationToolStripMenuItem222.Size = New System.Drawing.Size(421, 22)
        Me.SearchOnAVehicleRegistrationToolStripMenuItem222.Text = "Search on a vehicle registration..."
        '
        'MainMenuDemoVideo
        '
        Me.MainMenuDemoVideo.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ViewToolStripMenuItem})
        Me.MainMenuDemoVideo.Name = "MainMenuDemoVideo"
        Me.MainMenuDemoVideo.Size = New System.Drawing.Size(84, 20)
        Me.MainMenuDemoVideo.Text = "Demo Video"
        '
        'ViewToolStripMenuItem
        '
        Me.ViewToolStripMenuItem.Image = My.Resources.Resources.images
        Me.ViewToolStripMenuItem.Name = "ViewToolStripMenuItem"
        Me.ViewToolStripMenuItem.Size = New System.Drawing.Size(108, 22)
        Me.ViewToolStripMenuItem.Text = "View..."
        '
        'MainMenuFinanceCompanies
        '
        Me.MainMenuFinanceCompanies.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiAddFinance2, Me.tsmiEditFinance2, Me.tsmiDeleteFinance2})
        Me.MainMenuFinanceCompanies.Name = "MainMenuFinanceCompanies"
        Me.MainMenuFinanceCompanies.Size = New System.Drawing.Size(121, 20)
        Me.MainMenuFinanceCompanies.Text = "Finance companies"
        '
        'tsmiAddFinance2
        '
        Me.tsmiAddFinance2.Name = "tsmiAddFinance2"
        Me.tsmiAddFinance2.Size = New System.Drawing.Size(314, 22)
        Me.tsmiAddFinance2.Text = "Add a new finance company record..."
        '
        'tsmiEditFinance2
        '
        Me.tsmiEditFinance2.Name = "tsmiEditFinance2"
        Me.tsmiEditFinance2.Size = New System.Drawing.Size(314, 22)
        Me.tsmiEditFinance2.Text = "Edit the selected finance company record..."
        '
        'tsmiDeleteFinance2
        '
        Me.tsmiDeleteFinance2.Image = CType(resources.GetObject("tsmiDeleteFinance2.Image"), System.Drawing.Image)
        Me.tsmiDeleteFinance2.Name = "tsmiDeleteFinance2"
        Me.tsmiDeleteFinance2.Size = New System.Drawing.Size(314, 22)
        Me.tsmiDeleteFinance2.Text = "Delete the selected finance company record..."
        '
        'MainMenuCategories
        '
        Me.MainMenuCategories.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MTAiAddCategory2, Me.MTAiEditCategory2, Me.MTAiDeleteCategory2, Me.ToolStripSeparator28, Me.MTAiEnterTransactionForCategory2})
        Me.MainMenuCategories.Name = "MainMenuCategories"
        Me.MainMenuCategories.ShortcutKeys = System.Windows.Forms.Keys.F7
        Me.MainMenuCategories.Size = New System.Drawing.Size(75, 20)
        Me.MainMenuCategories.Text = "Categories"
        '
        'MTAiAddCategory2
        '
        Me.MTAiAddCategory2.Name = "MTAiAddCategory2"
        Me.MTAiAddCategory2.Size = New System.Drawing.Size(314, 22)
        Me.MTAiAddCategory2.Text = "Add a new category..."
        '
        'MTAiEditCategory2
        '
        Me.MTAiEditCategory2.Name = "MTAiEditCategory2"
        Me.MTAiEditCategory2.Size = New System.Drawing.Size(314, 22)
        Me.MTAiEditCategory2.Text = "Edit the selected category..."
        '
        'MTAiDeleteCategory2
        '
        Me.MTAiDeleteCategory2.Image = CType(resources.GetObject("MTAiDeleteCategory2.Image"), System.Drawing.Image)
        Me.MTAiDeleteCategory2.Name = "MTAiDeleteCategory2"
        Me.MTAiDeleteCategory2.Size = New System.Drawing.Size(314, 22)
        Me.MTAiDeleteCategory2.Text = "Delete the selected category..."
        '
        'ToolStripSeparator28
        '
        Me.ToolStripSeparator28.Name = "ToolStripSeparator28"
        Me.ToolStripSeparator28.Size = New System.Drawing.Size(311, 6)
        '
        'MTAiEnterTransactionForCategory2
        '
        Me.MTAiEnterTransactionForCategory2.Name = "MTAiEnterTransactionForCategory2"
        Me.MTAiEnterTransactionForCategory2.Size = New System.Drawing.Size(314, 22)
        Me.MTAiEnterTransactionForCategory2.Text = "Enter a transaction for the selected category..."
        '
        'MainMenuContacts
        '
        Me.MainMenuContacts.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MTAiAddContact2, Me.MTAiEditContact2, Me.MTAiDeleteContact2, Me.ToolStripSeparator15, Me.SeachForContactDetailsToolStripMenuItem1, Me.PrintListToolStripMenuItem})
        Me.MainMenuContacts.Name = "MainMenuContacts"
        Me.MainMenuContacts.ShortcutKeys = System.Windows.Forms.Keys.F2
        Me.MainMenuContacts.Size = New System.Drawing.Size(66, 20)
        Me.MainMenuContacts.Text = "Contacts"
        '
        'MTAiAddContact2
        '
        Me.MTAiAddContact2.Name = "MTAiAddContact2"
        Me.MTAiAddContact2.Size = New System.Drawing.Size(225, 22)
        Me.MTAiAddContact2.Text = "Add a new contact..."
        '
        'MTAiEditContact2
        '
        Me.MTAiEditContact2.Name = "MTAiEditContact2"
        Me.MTAiEditContact2.Size = New System.Drawing.Size(225, 22)
        Me.MTAiEditContact2.Text = "Edit the selected contact..."
        '
        'MTAiDeleteContact2
        '
        Me.MTAiDeleteContact2.Image = CType(resources.GetObject("MTAiDeleteContact2.Image"), System.Drawing.Image)
        Me.MTAiDeleteContact2.Name = "MTAiDeleteContact2"
        Me.MTAiDeleteContact2.Size = New System.Drawing.Size(225, 22)
        Me.MTAiDeleteContact2.Text = "Delete the selected contact..."
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(222, 6)
        '
        'SeachForContactDetailsToolStripMenuItem1
        '
        Me.SeachForContactDetailsToolStripMenuItem1.Image = My.Resources.Resources.search
        Me.SeachForContactDetailsToolStripMenuItem1.Name = "SeachForContactDetailsToolStripMenuItem1"
        Me.SeachForContactDetailsToolStripMenuItem1.Size = New System.Drawing.Size(225, 22)
        Me.SeachForContactDetailsToolStripMenuItem1.Text = "Seach for contact details..."
        '
        'PrintListToolStripMenuItem
        '
        Me.PrintListToolStripMenuItem.Image = My.Resources.Resources.printer
        Me.PrintListToolStripMenuItem.Name = "PrintListToolStripMenuItem"
        Me.PrintListToolStripMenuItem.Size = New System.Drawing.Size(225, 22)
        Me.PrintListToolStripMenuItem.Text = "Print list..."
        '
        'MainMenuCBInvoices
        '
        Me.MainMenuCBInvoices.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MTAiAddInvoice2, Me.MTAiEditInvoice2, Me.MTAiDeleteInvoice2, Me.ToolStripSeparator30, Me.ViewCashBookInvoicesToolStripMenuItem, Me.Separator, Me.AboutCreditNotesToolStripMenuItem})
        Me.MainMenuCBInvoices.Name = "MainMenuCBInvoices"
        Me.MainMenuCBInvoices.Size = New System.Drawing.Size(80, 20)
        Me.MainMenuCBInvoices.Text = "CB Invoices"
        '
        'MTAiAddInvoice2
        '
        Me.MTAiAddInvoice2.Name = "MTAiAddInvoice2"
        Me.MTAiAddInvoice2.ShortcutKeys = System.Windows.Forms.Keys.Insert
        Me.MTAiAddInvoice2.Size = New System.Drawing.Size(245, 22)
        Me.MTAiAddInvoice2.Text = "Add a new invoice..."
        '
        'MTAiEditInvoice2
        '
        Me.MTAiEditInvoice2.Name = "MTAiEditInvoice2"
        Me.MTAiEditInvoice2.Size = New System.Drawing.Size(245, 22)
        Me.MTAiEditInvoice2.Text = "Edit / pay highlighted invoice..."
        '
        'MTAiDeleteInvoice2
        '
        Me.MTAiDeleteInvoice2.Image = CType(resources.GetObject("MTAiDeleteInvoice2.Image"), System.Drawing.Image)
        Me.MTAiDeleteInvoice2.Name = "MTAiDeleteInvoice2"
        Me.MTAiDeleteInvoice2.ShortcutKeys = System.Windows.Forms.Keys.Delete
        Me.MTAiDeleteInvoice2.Size = New System.Drawing.Size(245, 22)
        Me.MTAiDeleteInvoice2.Text = "Delete highlighted invoice..."
        '
        'ToolStripSeparator30
        '
        Me.ToolStripSeparator30.Name = "ToolStripSeparator30"
        Me.ToolStripSeparator30.Size = New System.Drawing.Size(242, 6)
        '
        'ViewCashBookInvoicesToolStripMenuItem
        '
        Me.ViewCashBookInvoicesToolStripMenuItem.Name = "ViewCashBookInvoicesToolStripMenuItem"
        Me.ViewCashBookInvoicesToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F4
        Me.ViewCashBookInvoicesToolStripMenuItem.Size = New System.Drawing.Size(245, 22)
        Me.ViewCashBookInvoicesToolStripMenuItem.Text = "View Cashbook invoices..."
        '
        'Separator
        '
        Me.Separator.Name = "Separator"
        Me.Separator.Size = New System.Drawing.Size(242, 6)
        '
        'AboutCreditNotesToolStripMenuItem
        '
        Me.AboutCreditNotesToolStripMenuItem.Image = My.Resources.Resources.images
        Me.AboutCreditNotesToolStripMenuItem.Name = "AboutCreditNotesToolStripMenuItem"
        Me.AboutCreditNotesToolStripMenuItem.Size = New System.Drawing.Size(245, 22)
        Me.AboutCreditNotesToolStripMenuItem.Text = "About Credit Notes"
        '
        'MainMenuCBPayments
        '
        Me.MainMenuCBPayments.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ViewSearchCashBookPaymentsToolStripMenuItem})
        Me.MainMenuCBPayments.Name = "MainMenuCBPayments"
        Me.MainMenuCBPayments.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.MainMenuCBPayments.Size = New System.Drawing.Size(89, 20)
        Me.MainMenuCBPayments.Text = "CB Payments"
        '
        'ViewSearchCashBookPaymentsToolStripMenuItem
        '
        Me.ViewSearchCashBookPaymentsToolStripMenuItem.Image = My.Resources.Resources.search
        Me.ViewSearchCashBookPaymentsToolStripMenuItem.Name = "ViewSearchCashBookPaymentsToolStripMenuItem"
        Me.ViewSearchCashBookPaymentsToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.ViewSearchCashBookPaymentsToolStripMenuItem.Size = New System.Drawing.Size(283, 22)
        Me.ViewSearchCashBookPaymentsToolStripMenuItem.Text = "View / search Cashbook payments..."
        '
        'MainMenuView
        '
        Me.MainMenuView.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiContacts2, Me.tsmiFinance2, Me.tsmiCashbook2, Me.ToolStripMenuItem11, Me.tsmiReports2, Me.tsmiCategories2, Me.ToolStripSeparator31, Me.tsmiInStock2, Me.tsmiExStock2, Me.ToolStripSeparator32, Me.tsmiViewSor2, Me.tsmiLookups2})
        Me.MainMenuView.Name = "MainMenuView"
        Me.MainMenuView.ShortcutKeys = System.Windows.Forms.Keys.None
        Me.MainMenuView.Size = New System.Drawing.Size(44, 20)
        Me.MainMenuView.Text = "View"
        '
        'tsmiContacts2
        '
        Me.tsmiContacts2.Name = "tsmiContacts2"
        Me.tsmiContacts2.ShortcutKeys = System.Windows.Forms.Keys.F2
        Me.tsmiContacts2.Size = New System.Drawing.Size(210, 22)
        Me.tsmiContacts2.Text = "Contacts..."
        '
        'tsmiFinance2
        '
        Me.tsmiFinance2.Name = "tsmiFinance2"
        Me.tsmiFinance2.ShortcutKeys = System.Windows.Forms.Keys.F3
        Me.tsmiFinance2.Size = New System.Drawing.Size(210, 22)
        Me.tsmiFinance2.Text = "Finance companies..."
        '
        'tsmiCashbook2
        '
        Me.tsmiCashbook2.Name = "tsmiCashbook2"
        Me.tsmiCashbook2.ShortcutKeys = System.Windows.Forms.Keys.F4
        Me.tsmiCashbook2.Size = New System.Drawing.Size(210, 22)
        Me.tsmiCashbook2.Text = "Cashbook Invoices..."
        '
        'ToolStripMenuItem11
        '
        Me.ToolStripMenuItem11.Name = "ToolStripMenuItem11"
        Me.ToolStripMenuItem11.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.ToolStripMenuItem11.Size = New System.Drawing.Size(210, 22)
        Me.ToolStripMenuItem11.Text = "Cashbook Payments..."
        '
        'tsmiReports2
        '
        Me.tsmiReports2.Name = "tsmiReports2"
        Me.tsmiReports2.ShortcutKeys = System.Windows.Forms.Keys.F6
        Me.tsmiReports2.Size = New System.Drawing.Size(210, 22)
        Me.tsmiReports2.Text = "Reports..."
        '
        'tsmiCategories2
        '
        Me.tsmiCategories2.Name = "tsmiCategories2"
        Me.tsmiCategories2.ShortcutKeys = System.Windows.Forms.Keys.F7
        Me.tsmiCategories2.Size = New System.Drawing.Size(210, 22)
        Me.tsmiCategories2.Text = "Categories"
        '
        'ToolStripSeparator31
        '
        Me.ToolStripSeparator31.Name = "ToolStripSeparator31"
        Me.ToolStripSeparator31.Size = New System.Drawing.Size(207, 6)
        '
        'tsmiInStock2
        '
        Me.tsmiInStock2.Name = "tsmiInStock2"
        Me.tsmiInStock2.ShortcutKeys = System.Windows.Forms.Keys.F8
        Me.tsmiInStock2.Size = New System.Drawing.Size(210, 22)
        Me.tsmiInStock2.Text = "Vehicles IN stock"
        '
        'tsmiExStock2
        '
        Me.tsmiExStock2.Name = "tsmiExStock2"
        Me.tsmiExStock2.ShortcutKeys = System.Windows.Forms.Keys.F9
        Me.tsmiExStock2.Size = New System.Drawing.Size(210, 22)
        Me.tsmiExStock2.Text = "Vehicles EX stock"
        '
        'ToolStripSeparator32
        '
        Me.ToolStripSeparator32.Name = "ToolStripSeparator32"
        Me.ToolStripSeparator32.Size = New System.Drawing.Size(207, 6)
        '
        'tsmiViewSor2
        '
        Me.tsmiViewSor2.Name = "tsmiViewSor2"
        Me.tsmiViewSor2.ShortcutKeys = System.Windows.Forms.Keys.F10
        Me.tsmiViewSor2.Size = New System.Drawing.Size(210, 22)
        Me.tsmiViewSor2.Text = "SOR Vehicles in stock"
        '
        'tsmiLookups2
        '
        Me.tsmiLookups2.Name = "tsmiLookups2"
        Me.tsmiLookups2.Size = New System.Drawing.Size(210, 22)
        Me.tsmiLookups2.Text = "Lookup records"
        '
        'ConnectToTechnicianToolStripMenuItem
        '
        Me.ConnectToTechnicianToolStripMenuItem.Image = My.Resources.Resources.dealer
        Me.ConnectToTechnicianToolStripMenuItem.Name = "ConnectToTechnicianToolStripMenuItem"
        Me.ConnectToTechnicianToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.ConnectToTechnicianToolStripMenuItem.Size = New System.Drawing.Size(154, 20)
        Me.ConnectToTechnicianToolStripMenuItem.Text = "Connect to Technician"
        '
        'MainMenuDealerVATGuides
        '
        Me.MainMenuDealerVATGuides.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VATAdvice, Me.NewToMarginScheme, Me.ToolStripMenuItemVATExports, Me.TradingNorthernIrelandPostBrexitToolStripMenuItem, Me.ExportingFromUKToolStripMenuItem, Me.CorrectVATReturnErrorsToolStripMenuItem, Me.VATPaymentDeadlinesToolStripMenuItem, Me.CheckWhichRecordsToKeep})
        Me.MainMenuDealerVATGuides.Name = "MainMenuDealerVATGuides"
        Me.MainMenuDealerVATGuides.Size = New System.Drawing.Size(181, 20)
        Me.MainMenuDealerVATGuides.Text = "Dealer VAT Guides (Inc.BREXIT)"
        '
        'VATAdvice
        '
        Me.VATAdvice.Image = My.Resources.Resources.images
        Me.VATAdvice.Name = "VATAdvice"
        Me.VATAdvice.Size = New System.Drawing.Size(573, 22)
        Me.VATAdvice.Text = "VAT Detailed HMRC Information"
        '
        'NewToMarginScheme
        '
        Me.NewToMarginScheme.Image = My.Resources.Resources.images
        Me.NewToMarginScheme.Name = "NewToMarginScheme"
        Me.NewToMarginScheme.Size = New System.Drawing.Size(573, 22)
        Me.NewToMarginScheme.Text = "New to the Margin Scheme?"
        '
        'ToolStripMenuItemVATExports
        '
        Me.ToolStripMenuItemVATExports.Image = My.Resources.Resources.images
        Me.ToolStripMenuItemVATExports.Name = "ToolStripMenuItemVATExports"
        Me.ToolStripMenuItemVATExports.Size = New System.Drawing.Size(573, 22)
        Me.ToolStripMenuItemVATExports.Text = "VAT Exports: HMRC Guidance"
        '
        'TradingNorthernIrelandPostBrexitToolStripMenuItem
        '
        Me.TradingNorthernIrelandPostBrexitToolStripMenuItem.Image = My.Resources.Resources.images
        Me.TradingNorthernIrelandPostBrexitToolStripMenuItem.Name = "TradingNorthernIrelandPostBrexitToolStripMenuItem"
        Me.TradingNorthernIrelandPostBrexitToolStripMenuItem.Size = New System.Drawing.Size(573, 22)
        Me.TradingNorthernIrelandPostBrexitToolStripMenuItem.Text = "Trading Northern Ireland post Brexit"
        '
        'ExportingFromUKToolStripMenuItem
        '
        Me.ExportingFromUKToolStripMenuItem.Image = My.Resources.Resources.images
        Me.ExportingFromUKToolStripMenuItem.Name = "ExportingFromUKToolStripMenuItem"
        Me.ExportingFromUKToolStripMenuItem.Size = New System.Drawing.Size(573, 22)
        Me.ExportingFromUKToolStripMenuItem.Text = "Exporting from UK"
        '
        'CorrectVATReturnErrorsToolStripMenuItem
        '
        Me.CorrectVATReturnErrorsToolStripMenuItem.Image = My.Resources.Resources.images
        Me.CorrectVATReturnErrorsToolStripMenuItem.Name = "CorrectVATReturnErrorsToolStripMenuItem"
        Me.CorrectVATReturnErrorsToolStripMenuItem.Size = New System.Drawing.Size(573, 22)
        Me.CorrectVATReturnErrorsToolStripMenuItem.Text = "Correct errors on VAT Return errors"
        '
        'VATPaymentDeadlinesToolStripMenuItem
        '
        Me.VATPaymentDeadlinesToolStripMenuItem.Image = My.Resources.Resources.images
        Me.VATPaymentDeadlinesToolStripMenuItem.Name = "VATPaymentDeadlinesToolStripMenuItem"
        Me.VATPaymentDeadlinesToolStripMenuItem.Size = New System.Drawing.Size(573, 22)
        Me.VATPaymentDeadlinesToolStripMenuItem.Text = "VAT payment deadline calculator"
        '
        'CheckWhichRecordsToKeep
        '
        Me.CheckWhichRecordsToKeep.Image = My.Resources.Resources.images
        Me.CheckWhichRecordsToKeep.Name = "CheckWhichRecordsToKeep"
        Me.CheckWhichRecordsToKeep.Size = New System.Drawing.Size(573, 22)
        Me.CheckWhichRecordsToKeep.Text = "Check which records to keep for second-hand vehicles you move to Northern Ireland " &
    "for resale"
        '
        'MainMenuQuickStartGuide
        '
        Me.MainMenuQuickStartGuide.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DownloadToolStripMenuItem})
        Me.MainMenuQuickStartGuide.Image = My.Resources.Resources.images
        Me.MainMenuQuickStartGuide.Name = "MainMenuQuickStartGuide"
        Me.MainMenuQuickStartGuide.Size = New System.Drawing.Size(127, 20)
        Me.MainMenuQuickStartGuide.Text = "Quick Start Guide"
        '
        'DownloadToolStripMenuItem
        '
        Me.DownloadToolStripMenuItem.Image = My.Resources.Resources.DOWNLOAD_00
        Me.DownloadToolStripMenuItem.Name = "DownloadToolStripMenuItem"
        Me.DownloadToolStripMenuItem.Size = New System.Drawing.Size(164, 22)
        Me.DownloadToolStripMenuItem.Text = "Download guide."
        '
        'dgLookups
        '
        Me.dgLookups.AllowUserToAddRows = False
        Me.dgLookups.AllowUserToDeleteRows = False
        Me.dgLookups.AllowUserToResizeColumns = False
        Me.dgLookups.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.Teal
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.White
        Me.dgLookups.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgLookups.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgLookups.BackgroundColor = System.Drawing.SystemColors.ButtonFace
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.ButtonFace
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgLookups.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgLookups.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Info
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Info
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgLookups.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgLookups.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgLookups.Location = New System.Drawing.Point(0, 0)
        Me.dgLookups.MultiSelect = False
        Me.dgLookups.Name = "dgLookups"
        Me.dgLookups.ReadOnly = True
        Me.dgLookups.RowHeadersVisible = False
        Me.dgLookups.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgLookups.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgLookups.Size = New System.Drawing.Size(856, 411)
        Me.dgLookups.TabIndex = 59
        '
        'btnDeleteInvoice
        '
        Me.btnDeleteInvoice.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnDeleteInvoice.BackColor = System.Drawing.Color.Azure
        Me.btnDeleteInvoice.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDeleteInvoice.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeleteInvoice.Location = New System.Drawing.Point(735, 10)
        Me.btnDeleteInvoice.Margin = New System.Windows.Forms.Padding(0)
        Me.btnDeleteInvoice.Name = "btnDeleteInvoice"
        Me.btnDeleteInvoice.Size = New System.Drawing.Size(122, 26)
        Me.btnDeleteInvoice.TabIndex = 43
        Me.btnDeleteInvoice.TabStop = False
        Me.btnDeleteInvoice.Text = "Delete Invoice"
        Me.btnDeleteInvoice.UseVisualStyleBackColor = False
        '
        'btnEditInvoice
        '
        Me.btnEditInvoice.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnEditInvoice.BackColor = System.Drawing.Color.Azure
        Me.btnEditInvoice.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnEditInvoice.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnEditInvoice.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEditInvoice.Location = New System.Drawing.Point(611, 10)
        Me.btnEditInvoice.Name = "btnEditInvoice"
        Me.btnEditInvoice.Size = New System.Drawing.Size(122, 26)
        Me.btnEditInvoice.TabIndex = 42
        Me.btnEditInvoice.TabStop = False
        Me.btnEditInvoice.Text = "Edit Invoice"
        Me.btnEditInvoice.UseVisualStyleBackColor = False
        '
        'btnEnterInvoice
        '
        Me.btnEnterInvoice.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnEnterInvoice.BackColor = System.Drawing.Color.Azure
        Me.btnEnterInvoice.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnEnterInvoice.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnEnterInvoice.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEnterInvoice.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEnterInvoice.Location = New System.Drawing.Point(487, 10)
        Me.btnEnterInvoice.Name = "btnEnterInvoice"
        Me.btnEnterInvoice.Size = New System.Drawing.Size(122, 26)
        Me.btnEnterInvoice.TabIndex = 41
        Me.btnEnterInvoice.TabStop = False
        Me.btnEnterInvoice.Text = "Add Invoice"
        Me.btnEnterInvoice.UseVisualStyleBackColor = False
        '
        'gpbxCategory
        '
        Me.gpbxCategory.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.gpbxCategory.Controls.Add(Me.PictureBox5)
        Me.gpbxCategory.Controls.Add(Me.combCategory)
        Me.gpbxCategory.ForeColor = System.Drawing.Color.Maroon
        Me.gpbxCategory.Location = New System.Drawing.Point(322, 301)
        Me.gpbxCategory.Name = "gpbxCategory"
        Me.gpbxCategory.Size = New System.Drawing.Size(167, 64)
        Me.gpbxCategory.TabIndex = 0
        Me.gpbxCategory.TabStop = False
        Me.gpbxCategory.Text = "By Category"
        '
        'PictureBox5
        '
        Me.PictureBox5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(71, 0)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(14, 20)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox5.TabIndex = 133
        Me.PictureBox5.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox5, "Advice re seaching by category.")
        '
        'combCategory
        '
        Me.combCategory.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.combCategory.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.combCategory.DropDownHeight = 480
        Me.combCategory.DropDownWidth = 200
        Me.combCategory.Enabled = False
        Me.combCategory.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.combCategory.FormattingEnabled = True
        Me.combCategory.IntegralHeight = False
        Me.combCategory.Location = New System.Drawing.Point(8, 26)
        Me.combCategory.MaxLength = 50
        Me.combCategory.Name = "combCategory"
        Me.combCategory.Size = New System.Drawing.Size(150, 21)
        Me.combCategory.Sorted = True
        Me.combCategory.TabIndex = 0
        Me.combCategory.TabStop = False
        '
        'gpbxContact
        '
        Me.gpbxContact.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.gpbxContact.Controls.Add(Me.PictureBox6)
        Me.gpbxContact.Controls.Add(Me.tbContact)
        Me.gpbxContact.Controls.Add(Me.lblClearContact)
        Me.gpbxContact.Controls.Add(Me.btnHelp)
    End Sub

End Class
