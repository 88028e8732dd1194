Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Microsoft.Win32
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports Newtonsoft.Json
Imports System.Deployment.Application


Partial Public Class fm1
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Globalization", "CA1303:Do not pass literals as localized parameters", MessageId:="System.Windows.Forms.ToolStripItem.set_Text(System.String)")> _
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fm1))
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        '
        'MTAiDeleteInvoice
        '
        Me.MTAiDeleteInvoice.Name = "MTAiDeleteInvoice"
        Me.MTAiDeleteInvoice.Size = New System.Drawing.Size(313, 22)
        Me.MTAiDeleteInvoice.Text = "Delete highlighted invoice..."
        '
        'MTAiAddInvoice
        '
        Me.MTAiAddInvoice.Name = "MTAiAddInvoice"
        Me.MTAiAddInvoice.Size = New System.Drawing.Size(313, 22)
        Me.MTAiAddInvoice.Text = "Add a new invoice record..."
        '
        'MTAiEditInvoice
        '
        Me.MTAiEditInvoice.Name = "MTAiEditInvoice"
        Me.MTAiEditInvoice.Size = New System.Drawing.Size(313, 22)
        Me.MTAiEditInvoice.Text = "Edit / pay highlighted invoice..."
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(310, 6)
        '
        'MTAiShowPayments
        '
        Me.MTAiShowPayments.Name = "MTAiShowPayments"
        Me.MTAiShowPayments.Size = New System.Drawing.Size(313, 22)
        Me.MTAiShowPayments.Text = "Show payments made on highlighted invoice"
        '
        'tsmiView
        '
        Me.tsmiView.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiFinance, Me.tsmiCashbook, Me.tsmiContacts, Me.tsmiReports, Me.tsmiCategories, Me.tssView1, Me.tsmiInStock, Me.tsmiExStock, Me.tssView2, Me.tsmiViewSor})
        Me.tsmiView.Name = "tsmiView"
        Me.tsmiView.ShortcutKeys = System.Windows.Forms.Keys.None
        Me.tsmiView.Size = New System.Drawing.Size(41, 20)
        Me.tsmiView.Text = "View"
        '
        'tsmiFinance
        '
        Me.tsmiFinance.Name = "tsmiFinance"
        Me.tsmiFinance.ShortcutKeys = System.Windows.Forms.Keys.F3
        Me.tsmiFinance.Size = New System.Drawing.Size(205, 22)
        Me.tsmiFinance.Text = "Finance companies..."
        '
        'tsmiCashbook
        '
        Me.tsmiCashbook.Name = "tsmiCashbook"
        Me.tsmiCashbook.ShortcutKeys = System.Windows.Forms.Keys.F4
        Me.tsmiCashbook.Size = New System.Drawing.Size(205, 22)
        Me.tsmiCashbook.Text = "Cashbook..."
        '
        'tsmiContacts
        '
        Me.tsmiContacts.Name = "tsmiContacts"
        Me.tsmiContacts.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.tsmiContacts.Size = New System.Drawing.Size(205, 22)
        Me.tsmiContacts.Text = "Contacts..."
        '
        'tsmiReports
        '
        Me.tsmiReports.Name = "tsmiReports"
        Me.tsmiReports.ShortcutKeys = System.Windows.Forms.Keys.F6
        Me.tsmiReports.Size = New System.Drawing.Size(205, 22)
        Me.tsmiReports.Text = "Reports..."
        '
        'tsmiCategories
        '
        Me.tsmiCategories.Name = "tsmiCategories"
        Me.tsmiCategories.ShortcutKeys = System.Windows.Forms.Keys.F7
        Me.tsmiCategories.Size = New System.Drawing.Size(205, 22)
        Me.tsmiCategories.Text = "Categories"
        '
        'tssView1
        '
        Me.tssView1.Name = "tssView1"
        Me.tssView1.Size = New System.Drawing.Size(202, 6)
        '
        'tsmiInStock
        '
        Me.tsmiInStock.Name = "tsmiInStock"
        Me.tsmiInStock.ShortcutKeys = System.Windows.Forms.Keys.F8
        Me.tsmiInStock.Size = New System.Drawing.Size(205, 22)
        Me.tsmiInStock.Text = "Vehicles IN stock"
        '
        'tsmiExStock
        '
        Me.tsmiExStock.Name = "tsmiExStock"
        Me.tsmiExStock.ShortcutKeys = System.Windows.Forms.Keys.F9
        Me.tsmiExStock.Size = New System.Drawing.Size(205, 22)
        Me.tsmiExStock.Text = "Vehicles EX stock"
        '
        'tssView2
        '
        Me.tssView2.Name = "tssView2"
        Me.tssView2.Size = New System.Drawing.Size(202, 6)
        '
        'tsmiViewSor
        '
        Me.tsmiViewSor.Name = "tsmiViewSor"
        Me.tsmiViewSor.ShortcutKeys = System.Windows.Forms.Keys.F10
        Me.tsmiViewSor.Size = New System.Drawing.Size(205, 22)
        Me.tsmiViewSor.Text = "Sor Vehicles in stock"
        '
        'dgExStock
        '
        Me.dgExStock.AllowUserToAddRows = False
        Me.dgExStock.AllowUserToDeleteRows = False
        Me.dgExStock.AllowUserToResizeColumns = False
        Me.dgExStock.AllowUserToResizeRows = False
        DataGridViewCellStyle21.BackColor = System.Drawing.SystemColors.Info
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.Color.Teal
        Me.dgExStock.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle21
        Me.dgExStock.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgExStock.BackgroundColor = System.Drawing.SystemColors.ButtonFace
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle22.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle22.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle22.SelectionBackColor = System.Drawing.SystemColors.ButtonFace
        DataGridViewCellStyle22.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle22.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgExStock.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle22
        Me.dgExStock.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgExStock.ContextMenuStrip = Me.MTAiContextMenuExStock
        Me.dgExStock.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgExStock.Location = New System.Drawing.Point(0, 65)
        Me.dgExStock.MultiSelect = False
        Me.dgExStock.Name = "dgExStock"
        Me.dgExStock.ReadOnly = True
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle23.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle23.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle23.SelectionBackColor = System.Drawing.SystemColors.ButtonFace
        DataGridViewCellStyle23.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle23.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgExStock.RowHeadersDefaultCellStyle = DataGridViewCellStyle23
        Me.dgExStock.RowHeadersVisible = False
        Me.dgExStock.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgExStock.Size = New System.Drawing.Size(859, 461)
        Me.dgExStock.TabIndex = 36
        '
        'MTAiContextMenuExStock
        '
        Me.MTAiContextMenuExStock.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem10, Me.ToolStripSeparator26, Me.ViewSalesInvoiceDetailsToolStripMenuItem, Me.ViewToolStripMenuItem1, Me.ToolStripSeparator10, Me.tsmiRaiseCashbookInvoiceForSIVehicle, Me.DeleteThisSalesInvoiceToolStripMenuItem, Me.ToolStripSeparator20, Me.SearchOnAVehicleRegistrationToolStripMenuItem3, Me.ToolStripMenuItem3})
        Me.MTAiContextMenuExStock.Name = "ContextMenuStripExStock"
        Me.MTAiContextMenuExStock.Size = New System.Drawing.Size(362, 176)
        '
        'ToolStripMenuItem10
        '
        Me.ToolStripMenuItem10.Image = My.Resources.Resources.images
        Me.ToolStripMenuItem10.Name = "ToolStripMenuItem10"
        Me.ToolStripMenuItem10.Size = New System.Drawing.Size(361, 22)
        Me.ToolStripMenuItem10.Text = "Advice for the Ex Stock vehicle list."
        '
        'ToolStripSeparator26
        '
        Me.ToolStripSeparator26.Name = "ToolStripSeparator26"
        Me.ToolStripSeparator26.Size = New System.Drawing.Size(358, 6)
        '
        'ViewSalesInvoiceDetailsToolStripMenuItem
        '
        Me.ViewSalesInvoiceDetailsToolStripMenuItem.Name = "ViewSalesInvoiceDetailsToolStripMenuItem"
        Me.ViewSalesInvoiceDetailsToolStripMenuItem.Size = New System.Drawing.Size(361, 22)
        Me.ViewSalesInvoiceDetailsToolStripMenuItem.Text = "Edit sales invoice details for the selected vehicle..."
        '
        'ViewToolStripMenuItem1
        '
        Me.ViewToolStripMenuItem1.Name = "ViewToolStripMenuItem1"
        Me.ViewToolStripMenuItem1.Size = New System.Drawing.Size(361, 22)
        Me.ViewToolStripMenuItem1.Text = "View purchase invoice details for the selected vehicle..."
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(358, 6)
        '
        'tsmiRaiseCashbookInvoiceForSIVehicle
        '
        Me.tsmiRaiseCashbookInvoiceForSIVehicle.Name = "tsmiRaiseCashbookInvoiceForSIVehicle"
        Me.tsmiRaiseCashbookInvoiceForSIVehicle.Size = New System.Drawing.Size(361, 22)
        Me.tsmiRaiseCashbookInvoiceForSIVehicle.Text = "Raise a Cashbook invoice for the selected vehicle..."
        '
        'DeleteThisSalesInvoiceToolStripMenuItem
        '
        Me.DeleteThisSalesInvoiceToolStripMenuItem.Image = CType(resources.GetObject("DeleteThisSalesInvoiceToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DeleteThisSalesInvoiceToolStripMenuItem.Name = "DeleteThisSalesInvoiceToolStripMenuItem"
        Me.DeleteThisSalesInvoiceToolStripMenuItem.Size = New System.Drawing.Size(361, 22)
        Me.DeleteThisSalesInvoiceToolStripMenuItem.Text = "Delete this sales invoice..."
        '
        'ToolStripSeparator20
        '
        Me.ToolStripSeparator20.Name = "ToolStripSeparator20"
        Me.ToolStripSeparator20.Size = New System.Drawing.Size(358, 6)
        '
        'SearchOnAVehicleRegistrationToolStripMenuItem3
        '
        Me.SearchOnAVehicleRegistrationToolStripMenuItem3.Image = CType(resources.GetObject("SearchOnAVehicleRegistrationToolStripMenuItem3.Image"), System.Drawing.Image)
        Me.SearchOnAVehicleRegistrationToolStripMenuItem3.Name = "SearchOnAVehicleRegistrationToolStripMenuItem3"
        Me.SearchOnAVehicleRegistrationToolStripMenuItem3.Size = New System.Drawing.Size(361, 22)
        Me.SearchOnAVehicleRegistrationToolStripMenuItem3.Text = "Search on a vehicle registration..."
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripTextBox2, Me.ToolStripMenuItem4})
        Me.ToolStripMenuItem3.Image = My.Resources.Resources.search
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(361, 22)
        Me.ToolStripMenuItem3.Text = "Go to a stock number...  (enter the number)"
        '
        'ToolStripTextBox2
        '
        Me.ToolStripTextBox2.Name = "ToolStripTextBox2"
        Me.ToolStripTextBox2.Size = New System.Drawing.Size(100, 23)
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(165, 22)
        Me.ToolStripMenuItem4.Text = "Go to this record."
        '
        'dgFinance
        '
        Me.dgFinance.AllowDrop = True
        Me.dgFinance.AllowUserToAddRows = False
        Me.dgFinance.AllowUserToDeleteRows = False
        Me.dgFinance.AllowUserToResizeColumns = False
        Me.dgFinance.AllowUserToResizeRows = False
        DataGridViewCellStyle24.BackColor = System.Drawing.SystemColors.Info
        DataGridViewCellStyle24.SelectionBackColor = System.Drawing.Color.Teal
        Me.dgFinance.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle24
        Me.dgFinance.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgFinance.BackgroundColor = System.Drawing.SystemColors.ButtonFace
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle25.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle25.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle25.SelectionBackColor = System.Drawing.SystemColors.ButtonFace
        DataGridViewCellStyle25.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle25.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgFinance.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle25
        Me.dgFinance.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgFinance.ContextMenuStrip = Me.ContextMenuStripFinance
        Me.dgFinance.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgFinance.Location = New System.Drawing.Point(0, 65)
        Me.dgFinance.MultiSelect = False
        Me.dgFinance.Name = "dgFinance"
        Me.dgFinance.ReadOnly = True
        Me.dgFinance.RowHeadersVisible = False
        Me.dgFinance.RowTemplate.ReadOnly = True
        Me.dgFinance.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgFinance.Size = New System.Drawing.Size(859, 461)
        Me.dgFinance.TabIndex = 37
        Me.dgFinance.TabStop = False
        '
        'ContextMenuStripFinance
        '
        Me.ContextMenuStripFinance.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiContextAddFinance, Me.tsmiContextEditFinance, Me.tsmiContextDeleteFinance, Me.ToolStripSeparator41, Me.SearchFinanceCompaniesToolStripMenuItem})
        Me.ContextMenuStripFinance.Name = "ContextMenuStripFinance"
        Me.ContextMenuStripFinance.Size = New System.Drawing.Size(315, 98)
        '
        'tsmiContextAddFinance
        '
        Me.tsmiContextAddFinance.Name = "tsmiContextAddFinance"
        Me.tsmiContextAddFinance.Size = New System.Drawing.Size(314, 22)
        Me.tsmiContextAddFinance.Text = "Add a new finance company record..."
        '
        'tsmiContextEditFinance
        '
        Me.tsmiContextEditFinance.Name = "tsmiContextEditFinance"
        Me.tsmiContextEditFinance.Size = New System.Drawing.Size(314, 22)
        Me.tsmiContextEditFinance.Text = "Edit the selected finance company record..."
        '
        'tsmiContextDeleteFinance
        '
        Me.tsmiContextDeleteFinance.Image = CType(resources.GetObject("tsmiContextDeleteFinance.Image"), System.Drawing.Image)
        Me.tsmiContextDeleteFinance.Name = "tsmiContextDeleteFinance"
        Me.tsmiContextDeleteFinance.Size = New System.Drawing.Size(314, 22)
        Me.tsmiContextDeleteFinance.Text = "Delete the selected finance company record..."
        '
        'ToolStripSeparator41
        '
        Me.ToolStripSeparator41.Name = "ToolStripSeparator41"
        Me.ToolStripSeparator41.Size = New System.Drawing.Size(311, 6)
        '
        'SearchFinanceCompaniesToolStripMenuItem
        '
        Me.SearchFinanceCompaniesToolStripMenuItem.Image = My.Resources.Resources.search
        Me.SearchFinanceCompaniesToolStripMenuItem.Name = "SearchFinanceCompaniesToolStripMenuItem"
        Me.SearchFinanceCompaniesToolStripMenuItem.Size = New System.Drawing.Size(314, 22)
        Me.SearchFinanceCompaniesToolStripMenuItem.Text = "Search Finance Companies"
        '
        'dgContacts
        '
        Me.dgContacts.AllowUserToAddRows = False
        Me.dgContacts.AllowUserToDeleteRows = False
        Me.dgContacts.AllowUserToResizeColumns = False
        Me.dgContacts.AllowUserToResizeRows = False
        DataGridViewCellStyle26.BackColor = System.Drawing.SystemColors.Info
        DataGridViewCellStyle26.SelectionBackColor = System.Drawing.Color.Teal
        Me.dgContacts.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle26
        Me.dgContacts.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgContacts.BackgroundColor = System.Drawing.SystemColors.ButtonFace
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle27.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle27.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle27.SelectionBackColor = System.Drawing.SystemColors.ButtonFace
        DataGridViewCellStyle27.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle27.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgContacts.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle27
        Me.dgContacts.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgContacts.ContextMenuStrip = Me.ContextMenuStripContacts
        Me.dgContacts.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgContacts.Location = New System.Drawing.Point(0, 1)
        Me.dgContacts.MultiSelect = False
        Me.dgContacts.Name = "dgContacts"
        Me.dgContacts.ReadOnly = True
        Me.dgContacts.RowHeadersVisible = False
        Me.dgContacts.RowTemplate.ReadOnly = True
        Me.dgContacts.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgContacts.Size = New System.Drawing.Size(859, 373)
        Me.dgContacts.TabIndex = 38
        Me.dgContacts.Tag = " "
        '
        'ContextMenuStripContacts
        '
        Me.ContextMenuStripContacts.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddANewCategoryToolStripMenuItem1, Me.EditTheSelectedCategoryToolStripMenuItem1, Me.DeleteTheSelectedCategoryToolStripMenuItem1, Me.ToolStripSeparator5, Me.PrintListToolStripMenuItem1})
        Me.ContextMenuStripContacts.Name = "ContextMenuStripContacts"
        Me.ContextMenuStripContacts.Size = New System.Drawing.Size(226, 98)
        '
        'AddANewCategoryToolStripMenuItem1
        '
        Me.AddANewCategoryToolStripMenuItem1.Name = "AddANewCategoryToolStripMenuItem1"
        Me.AddANewCategoryToolStripMenuItem1.Size = New System.Drawing.Size(225, 22)
        Me.AddANewCategoryToolStripMenuItem1.Text = "Add a new contact..."
        '
        'EditTheSelectedCategoryToolStripMenuItem1
        '
        Me.EditTheSelectedCategoryToolStripMenuItem1.Name = "EditTheSelectedCategoryToolStripMenuItem1"
        Me.EditTheSelectedCategoryToolStripMenuItem1.Size = New System.Drawing.Size(225, 22)
        Me.EditTheSelectedCategoryToolStripMenuItem1.Text = "Edit the selected contact..."
        '
        'DeleteTheSelectedCategoryToolStripMenuItem1
        '
        Me.DeleteTheSelectedCategoryToolStripMenuItem1.Image = CType(resources.GetObject("DeleteTheSelectedCategoryToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.DeleteTheSelectedCategoryToolStripMenuItem1.Name = "DeleteTheSelectedCategoryToolStripMenuItem1"
        Me.DeleteTheSelectedCategoryToolStripMenuItem1.Size = New System.Drawing.Size(225, 22)
        Me.DeleteTheSelectedCategoryToolStripMenuItem1.Text = "Delete the selected contact..."
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(222, 6)
        '
        'PrintListToolStripMenuItem1
        '
        Me.PrintListToolStripMenuItem1.Image = My.Resources.Resources.printer
        Me.PrintListToolStripMenuItem1.Name = "PrintListToolStripMenuItem1"
        Me.PrintListToolStripMenuItem1.Size = New System.Drawing.Size(225, 22)
        Me.PrintListToolStripMenuItem1.Text = "Print List"
        '
        'dgCashbook
        '
        Me.dgCashbook.AllowUserToAddRows = False
        Me.dgCashbook.AllowUserToDeleteRows = False
        Me.dgCashbook.AllowUserToResizeColumns = False
        Me.dgCashbook.AllowUserToResizeRows = False
        DataGridViewCellStyle28.BackColor = System.Drawing.SystemColors.Info
        DataGridViewCellStyle28.SelectionBackColor = System.Drawing.Color.Teal
        Me.dgCashbook.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle28
        Me.dgCashbook.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgCashbook.BackgroundColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle29.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle29.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle29.SelectionBackColor = System.Drawing.SystemColors.ButtonFace
        DataGridViewCellStyle29.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle29.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgCashbook.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle29
        Me.dgCashbook.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgCashbook.ContextMenuStrip = Me.ContextMenuStripCashbookInvoices
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle30.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle30.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle30.SelectionBackColor = System.Drawing.Color.Teal
        DataGridViewCellStyle30.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle30.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgCashbook.DefaultCellStyle = DataGridViewCellStyle30
        Me.dgCashbook.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgCashbook.Location = New System.Drawing.Point(0, 45)
        Me.dgCashbook.Margin = New System.Windows.Forms.Padding(0)
        Me.dgCashbook.MultiSelect = False
        Me.dgCashbook.Name = "dgCashbook"
        Me.dgCashbook.ReadOnly = True
        Me.dgCashbook.RowHeadersVisible = False
        Me.dgCashbook.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgCashbook.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgCashbook.Size = New System.Drawing.Size(859, 247)
        Me.dgCashbook.TabIndex = 45
        Me.dgCashbook.TabStop = False
        '
        'ContextMenuStripCashbookInvoices
        '
        Me.ContextMenuStripCashbookInvoices.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CreateANewInvoiceToolStripMenuItem, Me.EditPayHighlightedInvoiceToolStripMenuItem, Me.DeleteHighlightedInvoiceToolStripMenuItem, Me.ToolStripSeparator7, Me.SearchCashBookPaymentsToolStripMenuItem, Me.ToolStripSeparator45, Me.HelpWithCreditNotesToolStripMenuItem})
        Me.ContextMenuStripCashbookInvoices.Name = "ContextMenuStripCashbook"
        Me.ContextMenuStripCashbookInvoices.Size = New System.Drawing.Size(246, 126)
        '
        'CreateANewInvoiceToolStripMenuItem
        '
        Me.CreateANewInvoiceToolStripMenuItem.Name = "CreateANewInvoiceToolStripMenuItem"
        Me.CreateANewInvoiceToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.Insert
        Me.CreateANewInvoiceToolStripMenuItem.Size = New System.Drawing.Size(245, 22)
        Me.CreateANewInvoiceToolStripMenuItem.Text = "Add a new invoice record..."
        '
        'EditPayHighlightedInvoiceToolStripMenuItem
        '
        Me.EditPayHighlightedInvoiceToolStripMenuItem.Name = "EditPayHighlightedInvoiceToolStripMenuItem"
        Me.EditPayHighlightedInvoiceToolStripMenuItem.Size = New System.Drawing.Size(245, 22)
        Me.EditPayHighlightedInvoiceToolStripMenuItem.Text = "Edit / pay highlighted invoice..."
        '
        'DeleteHighlightedInvoiceToolStripMenuItem
        '
        Me.DeleteHighlightedInvoiceToolStripMenuItem.Image = CType(resources.GetObject("DeleteHighlightedInvoiceToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DeleteHighlightedInvoiceToolStripMenuItem.Name = "DeleteHighlightedInvoiceToolStripMenuItem"
        Me.DeleteHighlightedInvoiceToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.Delete
        Me.DeleteHighlightedInvoiceToolStripMenuItem.Size = New System.Drawing.Size(245, 22)
        Me.DeleteHighlightedInvoiceToolStripMenuItem.Text = "Delete highlighted invoice..."
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(242, 6)
        '
        'SearchCashBookPaymentsToolStripMenuItem
        '
        Me.SearchCashBookPaymentsToolStripMenuItem.Name = "SearchCashBookPaymentsToolStripMenuItem"
        Me.SearchCashBookPaymentsToolStripMenuItem.Size = New System.Drawing.Size(245, 22)
        Me.SearchCashBookPaymentsToolStripMenuItem.Text = "Search Cashbook Payments..."
        '
        'ToolStripSeparator45
        '
        Me.ToolStripSeparator45.Name = "ToolStripSeparator45"
        Me.ToolStripSeparator45.Size = New System.Drawing.Size(242, 6)
        '
        'HelpWithCreditNotesToolStripMenuItem
        '
        Me.HelpWithCreditNotesToolStripMenuItem.Image = My.Resources.Resources.images
        Me.HelpWithCreditNotesToolStripMenuItem.Name = "HelpWithCreditNotesToolStripMenuItem"
        Me.HelpWithCreditNotesToolStripMenuItem.Size = New System.Drawing.Size(245, 22)
        Me.HelpWithCreditNotesToolStripMenuItem.Text = "About Credit Notes."
        '
        'PanelCategories
        '
        Me.PanelCategories.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.PanelCategories.Controls.Add(Me.dgCategories)
        Me.PanelCategories.Controls.Add(Me.btnPrintCategories)
        Me.PanelCategories.Controls.Add(Me.GroupBox3)
        Me.PanelCategories.Controls.Add(Me.GroupBox2)
        Me.PanelCategories.Controls.Add(Me.GroupBox1)
        Me.PanelCategories.Controls.Add(Me.Label1)
        Me.PanelCategories.ForeColor = System.Drawing.Color.Black
        Me.PanelCategories.Location = New System.Drawing.Point(34, 63)
        Me.PanelCategories.Name = "PanelCategories"
        Me.PanelCategories.Size = New System.Drawing.Size(792, 458)
        Me.PanelCategories.TabIndex = 59
        Me.PanelCategories.Visible = False
        '
        'dgCategories
        '
        Me.dgCategories.AllowUserToAddRows = False
        Me.dgCategories.AllowUserToDeleteRows = False
        Me.dgCategories.AllowUserToResizeColumns = False
        Me.dgCategories.AllowUserToResizeRows = False
        DataGridViewCellStyle31.BackColor = System.Drawing.SystemColors.Info
        DataGridViewCellStyle31.SelectionBackColor = System.Drawing.Color.Teal
        Me.dgCategories.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle31
        Me.dgCategories.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.dgCategories.BackgroundColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle32.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle32.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle32.SelectionBackColor = System.Drawing.SystemColors.ButtonFace
        DataGridViewCellStyle32.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle32.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgCategories.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle32
        Me.dgCategories.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgCategories.ContextMenuStrip = Me.ContextMenuStripCategories
        Me.dgCategories.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgCategories.Location = New System.Drawing.Point(24, 40)
        Me.dgCategories.MultiSelect = False
        Me.dgCategories.Name = "dgCategories"
        Me.dgCategories.ReadOnly = True
        Me.dgCategories.RowHeadersVisible = False
        Me.dgCategories.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgCategories.Size = New System.Drawing.Size(389, 330)
        Me.dgCategories.TabIndex = 0
        '
        'ContextMenuStripCategories
        '
        Me.ContextMenuStripCategories.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddANewCategoryToolStripMenuItem, Me.EditTheSelectedCategoryToolStripMenuItem, Me.DeleteTheSelectedCategoryToolStripMenuItem, Me.ToolStripSeparator16, Me.EnterATransactionForTheSelectedCategoryToolStripMenuItem})
        Me.ContextMenuStripCategories.Name = "ContextMenuStripCategories"
        Me.ContextMenuStripCategories.Size = New System.Drawing.Size(315, 98)
        '
        'AddANewCategoryToolStripMenuItem
        '
        Me.AddANewCategoryToolStripMenuItem.Name = "AddANewCategoryToolStripMenuItem"
        Me.AddANewCategoryToolStripMenuItem.Size = New System.Drawing.Size(314, 22)
        Me.AddANewCategoryToolStripMenuItem.Text = "Add a new category..."
        '
        'EditTheSelectedCategoryToolStripMenuItem
        '
        Me.EditTheSelectedCategoryToolStripMenuItem.Name = "EditTheSelectedCategoryToolStripMenuItem"
        Me.EditTheSelectedCategoryToolStripMenuItem.Size = New System.Drawing.Size(314, 22)
        Me.EditTheSelectedCategoryToolStripMenuItem.Text = "Edit the selected category..."
        '
        'DeleteTheSelectedCategoryToolStripMenuItem
        '
        Me.DeleteTheSelectedCategoryToolStripMenuItem.Image = CType(resources.GetObject("DeleteTheSelectedCategoryToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DeleteTheSelectedCategoryToolStripMenuItem.Name = "DeleteTheSelectedCategoryToolStripMenuItem"
        Me.DeleteTheSelectedCategoryToolStripMenuItem.Size = New System.Drawing.Size(314, 22)
        Me.DeleteTheSelectedCategoryToolStripMenuItem.Text = "Delete the selected category..."
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(311, 6)
        '
        'EnterATransactionForTheSelectedCategoryToolStripMenuItem
        '
        Me.EnterATransactionForTheSelectedCategoryToolStripMenuItem.Name = "EnterATransactionForTheSelectedCategoryToolStripMenuItem"
        Me.EnterATransactionForTheSelectedCategoryToolStripMenuItem.Size = New System.Drawing.Size(314, 22)
        Me.EnterATransactionForTheSelectedCategoryToolStripMenuItem.Text = "Enter a transaction for the selected category..."
        '
        'btnPrintCategories
        '
        Me.btnPrintCategories.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnPrintCategories.BackColor = System.Drawing.Color.Azure
        Me.btnPrintCategories.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPrintCategories.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnPrintCategories.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrintCategories.Image = CType(resources.GetObject("btnPrintCategories.Image"), System.Drawing.Image)
        Me.btnPrintCategories.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPrintCategories.Location = New System.Drawing.Point(254, 9)
        Me.btnPrintCategories.Name = "btnPrintCategories"
        Me.btnPrintCategories.Size = New System.Drawing.Size(159, 23)
        Me.btnPrintCategories.TabIndex = 7
        Me.btnPrintCategories.Text = "View/Print Categories..."
        Me.btnPrintCategories.UseVisualStyleBackColor = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.GroupBox3.Controls.Add(Me.Label43)
        Me.GroupBox3.Controls.Add(Me.btnEnterCashbookPayment)
        Me.GroupBox3.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBox3.Location = New System.Drawing.Point(24, 377)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(389, 57)
        Me.GroupBox3.TabIndex = 6
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Make an entry into the Cashbook"
        '
        'Label43
        '
        Me.Label43.ForeColor = System.Drawing.Color.Black
        Me.Label43.Location = New System.Drawing.Point(6, 20)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(217, 30)
        Me.Label43.TabIndex = 1
        Me.Label43.Text = "Click this button to open the Cashbook and create a new invoice (incoming or outg" & _
    "oing)."
        '
        'btnEnterCashbookPayment
        '
        Me.btnEnterCashbookPayment.BackColor = System.Drawing.Color.Azure
        Me.btnEnterCashbookPayment.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnEnterCashbookPayment.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEnterCashbookPayment.ForeColor = System.Drawing.Color.Black
        Me.btnEnterCashbookPayment.Location = New System.Drawing.Point(224, 21)
        Me.btnEnterCashbookPayment.Name = "btnEnterCashbookPayment"
        Me.btnEnterCashbookPayment.Size = New System.Drawing.Size(153, 23)
        Me.btnEnterCashbookPayment.TabIndex = 0
        Me.btnEnterCashbookPayment.Text = "Enter a Cashbook invoice..."
        Me.btnEnterCashbookPayment.UseVisualStyleBackColor = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.GroupBox2.Controls.Add(Me.Panel2)
        Me.GroupBox2.Controls.Add(Me.Label42)
        Me.GroupBox2.Controls.Add(Me.lblALLDifferenceIncVAT)
        Me.GroupBox2.Controls.Add(Me.lblALLDifferenceVAT)
        Me.GroupBox2.Controls.Add(Me.lblALLPaidExVAT)
        Me.GroupBox2.Controls.Add(Me.lblALLReceivedVAT)
        Me.GroupBox2.Controls.Add(Me.lblALLPaidVAT)
        Me.GroupBox2.Controls.Add(Me.lblALLReceivedCatIncVAT)
        Me.GroupBox2.Controls.Add(Me.lblALLPaidCatIncVAT)
        Me.GroupBox2.Controls.Add(Me.lblALLDifferenceExVAT)
        Me.GroupBox2.Controls.Add(Me.lblALLReceivedExVAT)
        Me.GroupBox2.Controls.Add(Me.Label34)
        Me.GroupBox2.Controls.Add(Me.Label35)
        Me.GroupBox2.Controls.Add(Me.Label36)
        Me.GroupBox2.Controls.Add(Me.Label37)
        Me.GroupBox2.Controls.Add(Me.Label38)
        Me.GroupBox2.Controls.Add(Me.Label39)
        Me.GroupBox2.Controls.Add(Me.lblAllTransactionsCount)
        Me.GroupBox2.Controls.Add(Me.Label41)
        Me.GroupBox2.Controls.Add(Me.lblDifferenceIncVAT)
        Me.GroupBox2.Controls.Add(Me.lblDifferenceVAT)
        Me.GroupBox2.Controls.Add(Me.lblPaidExVAT)
        Me.GroupBox2.Controls.Add(Me.lblReceivedVAT)
        Me.GroupBox2.Controls.Add(Me.lblPaidVAT)
        Me.GroupBox2.Controls.Add(Me.lblReceivedCatIncVAT)
        Me.GroupBox2.Controls.Add(Me.lblPaidCatIncVAT)
        Me.GroupBox2.Controls.Add(Me.lblDifferenceExVAT)
        Me.GroupBox2.Controls.Add(Me.lblReceivedExVAT)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.lblCategory)
        Me.GroupBox2.Controls.Add(Me.lblTransactionCounter)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBox2.Location = New System.Drawing.Point(437, 148)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(332, 267)
        Me.GroupBox2.TabIndex = 4
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Transactions during period"
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Location = New System.Drawing.Point(9, 141)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(314, 1)
        Me.Panel2.TabIndex = 37
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.ForeColor = System.Drawing.Color.Blue
        Me.Label42.Location = New System.Drawing.Point(8, 153)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(71, 13)
        Me.Label42.TabIndex = 36
        Me.Label42.Text = "All Categories"
        '
        'lblALLDifferenceIncVAT
        '
        Me.lblALLDifferenceIncVAT.ForeColor = System.Drawing.Color.Blue
        Me.lblALLDifferenceIncVAT.Location = New System.Drawing.Point(252, 242)
        Me.lblALLDifferenceIncVAT.Name = "lblALLDifferenceIncVAT"
        Me.lblALLDifferenceIncVAT.Size = New System.Drawing.Size(76, 13)
        Me.lblALLDifferenceIncVAT.TabIndex = 35
        Me.lblALLDifferenceIncVAT.Text = "£0.00"
        Me.lblALLDifferenceIncVAT.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblALLDifferenceVAT
        '
        Me.lblALLDifferenceVAT.ForeColor = System.Drawing.Color.Blue
        Me.lblALLDifferenceVAT.Location = New System.Drawing.Point(170, 242)
        Me.lblALLDifferenceVAT.Name = "lblALLDifferenceVAT"
        Me.lblALLDifferenceVAT.Size = New System.Drawing.Size(76, 13)
        Me.lblALLDifferenceVAT.TabIndex = 34
        Me.lblALLDifferenceVAT.Text = "£0.00"
        Me.lblALLDifferenceVAT.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblALLPaidExVAT
        '
        Me.lblALLPaidExVAT.ForeColor = System.Drawing.Color.Blue
        Me.lblALLPaidExVAT.Location = New System.Drawing.Point(74, 192)
        Me.lblALLPaidExVAT.Name = "lblALLPaidExVAT"
        Me.lblALLPaidExVAT.Size = New System.Drawing.Size(89, 13)
        Me.lblALLPaidExVAT.TabIndex = 33
        Me.lblALLPaidExVAT.Text = "£0.00"
        Me.lblALLPaidExVAT.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblALLReceivedVAT
        '
        Me.lblALLReceivedVAT.ForeColor = System.Drawing.Color.Blue
        Me.lblALLReceivedVAT.Location = New System.Drawing.Point(170, 213)
        Me.lblALLReceivedVAT.Name = "lblALLReceivedVAT"
        Me.lblALLReceivedVAT.Size = New System.Drawing.Size(76, 13)
        Me.lblALLReceivedVAT.TabIndex = 32
        Me.lblALLReceivedVAT.Text = "£0.00"
        Me.lblALLReceivedVAT.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblALLPaidVAT
        '
        Me.lblALLPaidVAT.ForeColor = System.Drawing.Color.Blue
        Me.lblALLPaidVAT.Location = New System.Drawing.Point(170, 192)
        Me.lblALLPaidVAT.Name = "lblALLPaidVAT"
        Me.lblALLPaidVAT.Size = New System.Drawing.Size(76, 13)
        Me.lblALLPaidVAT.TabIndex = 31
        Me.lblALLPaidVAT.Text = "£0.00"
        Me.lblALLPaidVAT.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblALLReceivedCatIncVAT
        '
        Me.lblALLReceivedCatIncVAT.ForeColor = System.Drawing.Color.Blue
        Me.lblALLReceivedCatIncVAT.Location = New System.Drawing.Point(252, 213)
        Me.lblALLReceivedCatIncVAT.Name = "lblALLReceivedCatIncVAT"
        Me.lblALLReceivedCatIncVAT.Size = New System.Drawing.Size(76, 13)
        Me.lblALLReceivedCatIncVAT.TabIndex = 30
        Me.lblALLReceivedCatIncVAT.Text = "£0.00"
        Me.lblALLReceivedCatIncVAT.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblALLPaidCatIncVAT
        '
        Me.lblALLPaidCatIncVAT.ForeColor = System.Drawing.Color.Blue
        Me.lblALLPaidCatIncVAT.Location = New System.Drawing.Point(252, 192)
        Me.lblALLPaidCatIncVAT.Name = "lblALLPaidCatIncVAT"
        Me.lblALLPaidCatIncVAT.Size = New System.Drawing.Size(76, 13)
        Me.lblALLPaidCatIncVAT.TabIndex = 29
        Me.lblALLPaidCatIncVAT.Text = "£0.00"
        Me.lblALLPaidCatIncVAT.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblALLDifferenceExVAT
        '
        Me.lblALLDifferenceExVAT.ForeColor = System.Drawing.Color.Blue
        Me.lblALLDifferenceExVAT.Location = New System.Drawing.Point(74, 242)
        Me.lblALLDifferenceExVAT.Name = "lblALLDifferenceExVAT"
        Me.lblALLDifferenceExVAT.Size = New System.Drawing.Size(89, 13)
        Me.lblALLDifferenceExVAT.TabIndex = 28
        Me.lblALLDifferenceExVAT.Text = "£0.00"
        Me.lblALLDifferenceExVAT.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblALLReceivedExVAT
        '
        Me.lblALLReceivedExVAT.ForeColor = System.Drawing.Color.Blue
        Me.lblALLReceivedExVAT.Location = New System.Drawing.Point(74, 213)
        Me.lblALLReceivedExVAT.Name = "lblALLReceivedExVAT"
        Me.lblALLReceivedExVAT.Size = New System.Drawing.Size(89, 13)
        Me.lblALLReceivedExVAT.TabIndex = 27
        Me.lblALLReceivedExVAT.Text = "£0.00"
        Me.lblALLReceivedExVAT.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.ForeColor = System.Drawing.Color.Black
        Me.Label34.Location = New System.Drawing.Point(7, 242)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(62, 13)
        Me.Label34.TabIndex = 25
        Me.Label34.Text = "Difference :"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.ForeColor = System.Drawing.Color.Black
        Me.Label35.Location = New System.Drawing.Point(8, 192)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(68, 13)
        Me.Label35.TabIndex = 24
        Me.Label35.Text = "Invoices out:"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.ForeColor = System.Drawing.Color.Black
        Me.Label36.Location = New System.Drawing.Point(8, 213)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(61, 13)
        Me.Label36.TabIndex = 23
        Me.Label36.Text = "Invoices in:"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.ForeColor = System.Drawing.Color.Black
        Me.Label37.Location = New System.Drawing.Point(212, 172)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(28, 13)
        Me.Label37.TabIndex = 22
        Me.Label37.Text = "VAT"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.ForeColor = System.Drawing.Color.Black
        Me.Label38.Location = New System.Drawing.Point(279, 172)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(49, 13)
        Me.Label38.TabIndex = 21
        Me.Label38.Text = "Inc. VAT"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.ForeColor = System.Drawing.Color.Black
        Me.Label39.Location = New System.Drawing.Point(120, 172)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(46, 13)
        Me.Label39.TabIndex = 20
        Me.Label39.Text = "Ex. VAT"
        '
        'lblAllTransactionsCount
        '
        Me.lblAllTransactionsCount.AutoSize = True
        Me.lblAllTransactionsCount.Location = New System.Drawing.Point(8, 172)
        Me.lblAllTransactionsCount.Name = "lblAllTransactionsCount"
        Me.lblAllTransactionsCount.Size = New System.Drawing.Size(100, 13)
        Me.lblAllTransactionsCount.TabIndex = 19
        Me.lblAllTransactionsCount.Text = "99,999 transactions"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.ForeColor = System.Drawing.Color.Black
        Me.Label41.Location = New System.Drawing.Point(64, 228)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(265, 13)
        Me.Label41.TabIndex = 26
        Me.Label41.Text = "--------------------------------------------------------------------------------" & _
    "------"
        '
        'lblDifferenceIncVAT
        '
        Me.lblDifferenceIncVAT.ForeColor = System.Drawing.Color.Blue
        Me.lblDifferenceIncVAT.Location = New System.Drawing.Point(252, 112)
        Me.lblDifferenceIncVAT.Name = "lblDifferenceIncVAT"
        Me.lblDifferenceIncVAT.Size = New System.Drawing.Size(76, 13)
        Me.lblDifferenceIncVAT.TabIndex = 18
        Me.lblDifferenceIncVAT.Text = "£0.00"
        Me.lblDifferenceIncVAT.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblDifferenceVAT
        '
        Me.lblDifferenceVAT.ForeColor = System.Drawing.Color.Blue
        Me.lblDifferenceVAT.Location = New System.Drawing.Point(170, 112)
        Me.lblDifferenceVAT.Name = "lblDifferenceVAT"
        Me.lblDifferenceVAT.Size = New System.Drawing.Size(76, 13)
        Me.lblDifferenceVAT.TabIndex = 17
        Me.lblDifferenceVAT.Text = "£0.00"
        Me.lblDifferenceVAT.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblPaidExVAT
        '
        Me.lblPaidExVAT.ForeColor = System.Drawing.Color.Blue
        Me.lblPaidExVAT.Location = New System.Drawing.Point(74, 62)
        Me.lblPaidExVAT.Name = "lblPaidExVAT"
        Me.lblPaidExVAT.Size = New System.Drawing.Size(89, 13)
        Me.lblPaidExVAT.TabIndex = 16
        Me.lblPaidExVAT.Text = "£0.00"
        Me.lblPaidExVAT.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblReceivedVAT
        '
        Me.lblReceivedVAT.ForeColor = System.Drawing.Color.Blue
        Me.lblReceivedVAT.Location = New System.Drawing.Point(170, 83)
        Me.lblReceivedVAT.Name = "lblReceivedVAT"
        Me.lblReceivedVAT.Size = New System.Drawing.Size(76, 13)
        Me.lblReceivedVAT.TabIndex = 15
        Me.lblReceivedVAT.Text = "£0.00"
        Me.lblReceivedVAT.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblPaidVAT
        '
        Me.lblPaidVAT.ForeColor = System.Drawing.Color.Blue
        Me.lblPaidVAT.Location = New System.Drawing.Point(170, 62)
        Me.lblPaidVAT.Name = "lblPaidVAT"
        Me.lblPaidVAT.Size = New System.Drawing.Size(76, 13)
        Me.lblPaidVAT.TabIndex = 14
        Me.lblPaidVAT.Text = "£0.00"
        Me.lblPaidVAT.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblReceivedCatIncVAT
        '
        Me.lblReceivedCatIncVAT.ForeColor = System.Drawing.Color.Blue
        Me.lblReceivedCatIncVAT.Location = New System.Drawing.Point(251, 83)
        Me.lblReceivedCatIncVAT.Name = "lblReceivedCatIncVAT"
        Me.lblReceivedCatIncVAT.Size = New System.Drawing.Size(76, 13)
        Me.lblReceivedCatIncVAT.TabIndex = 13
        Me.lblReceivedCatIncVAT.Text = "£0.00"
        Me.lblReceivedCatIncVAT.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblPaidCatIncVAT
        '
        Me.lblPaidCatIncVAT.ForeColor = System.Drawing.Color.Blue
        Me.lblPaidCatIncVAT.Location = New System.Drawing.Point(251, 62)
        Me.lblPaidCatIncVAT.Name = "lblPaidCatIncVAT"
        Me.lblPaidCatIncVAT.Size = New System.Drawing.Size(76, 13)
        Me.lblPaidCatIncVAT.TabIndex = 12
        Me.lblPaidCatIncVAT.Text = "£0.00"
        Me.lblPaidCatIncVAT.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblDifferenceExVAT
        '
        Me.lblDifferenceExVAT.ForeColor = System.Drawing.Color.Blue
        Me.lblDifferenceExVAT.Location = New System.Drawing.Point(74, 112)
        Me.lblDifferenceExVAT.Name = "lblDifferenceExVAT"
        Me.lblDifferenceExVAT.Size = New System.Drawing.Size(89, 13)
        Me.lblDifferenceExVAT.TabIndex = 11
        Me.lblDifferenceExVAT.Text = "£0.00"
        Me.lblDifferenceExVAT.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblReceivedExVAT
        '
        Me.lblReceivedExVAT.ForeColor = System.Drawing.Color.Blue
        Me.lblReceivedExVAT.Location = New System.Drawing.Point(74, 83)
        Me.lblReceivedExVAT.Name = "lblReceivedExVAT"
        Me.lblReceivedExVAT.Size = New System.Drawing.Size(89, 13)
        Me.lblReceivedExVAT.TabIndex = 10
        Me.lblReceivedExVAT.Text = "£0.00"
        Me.lblReceivedExVAT.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(6, 112)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(62, 13)
        Me.Label14.TabIndex = 8
        Me.Label14.Text = "Difference :"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(7, 62)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(68, 13)
        Me.Label13.TabIndex = 7
        Me.Label13.Text = "Invoices out:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(7, 83)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(61, 13)
        Me.Label12.TabIndex = 6
        Me.Label12.Text = "Invoices in:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(211, 41)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(28, 13)
        Me.Label11.TabIndex = 5
        Me.Label11.Text = "VAT"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(278, 41)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(49, 13)
        Me.Label10.TabIndex = 4
        Me.Label10.Text = "Inc. VAT"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(119, 41)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(46, 13)
        Me.Label9.TabIndex = 3
        Me.Label9.Text = "Ex. VAT"
        '
        'lblCategory
        '
        Me.lblCategory.AutoSize = True
        Me.lblCategory.ForeColor = System.Drawing.Color.Blue
        Me.lblCategory.Location = New System.Drawing.Point(61, 20)
        Me.lblCategory.Name = "lblCategory"
        Me.lblCategory.Size = New System.Drawing.Size(49, 13)
        Me.lblCategory.TabIndex = 2
        Me.lblCategory.Text = "Category"
        '
        'lblTransactionCounter
        '
        Me.lblTransactionCounter.AutoSize = True
        Me.lblTransactionCounter.Location = New System.Drawing.Point(7, 41)
        Me.lblTransactionCounter.Name = "lblTransactionCounter"
        Me.lblTransactionCounter.Size = New System.Drawing.Size(100, 13)
        Me.lblTransactionCounter.TabIndex = 1
        Me.lblTransactionCounter.Text = "99,999 transactions"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(7, 20)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(55, 13)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Category :"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(63, 98)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(265, 13)
        Me.Label15.TabIndex = 9
        Me.Label15.Text = "--------------------------------------------------------------------------------" & _
    "------"
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.dttmpkrCategoryFrom)
        Me.GroupBox1.Controls.Add(Me.dttmpkrCategoryTo)
        Me.GroupBox1.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBox1.Location = New System.Drawing.Point(437, 33)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(332, 99)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Select Cashbook transaction reporting period"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(49, 64)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(105, 13)
        Me.Label7.TabIndex = 3
        Me.Label7.Text = "Up to (and including)"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(52, 34)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(102, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "From (and including)"
        '
        'dttmpkrCategoryFrom
        '
        Me.dttmpkrCategoryFrom.Location = New System.Drawing.Point(171, 30)
        Me.dttmpkrCategoryFrom.Name = "dttmpkrCategoryFrom"
        Me.dttmpkrCategoryFrom.Size = New System.Drawing.Size(120, 20)
        Me.dttmpkrCategoryFrom.TabIndex = 0
        '
        'dttmpkrCategoryTo
        '
        Me.dttmpkrCategoryTo.Location = New System.Drawing.Point(171, 60)
        Me.dttmpkrCategoryTo.Name = "dttmpkrCategoryTo"
        Me.dttmpkrCategoryTo.Size = New System.Drawing.Size(120, 20)
        Me.dttmpkrCategoryTo.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Maroon
        Me.Label1.Location = New System.Drawing.Point(21, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(228, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Double click in this table to enter a transaction."
        '
        'dgSorStock
        '
        Me.dgSorStock.AllowUserToAddRows = False
        Me.dgSorStock.AllowUserToDeleteRows = False
        Me.dgSorStock.AllowUserToResizeColumns = False
        Me.dgSorStock.AllowUserToResizeRows = False
        DataGridViewCellStyle33.BackColor = System.Drawing.SystemColors.Info
        DataGridViewCellStyle33.SelectionBackColor = System.Drawing.Color.Teal
        Me.dgSorStock.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle33
        Me.dgSorStock.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgSorStock.BackgroundColor = System.Drawing.SystemColors.ButtonFace
        DataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle34.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle34.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle34.SelectionBackColor = System.Drawing.SystemColors.ButtonFace
        DataGridViewCellStyle34.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle34.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgSorStock.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle34
        Me.dgSorStock.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgSorStock.ContextMenuStrip = Me.ContextMenuStripSor
        Me.dgSorStock.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgSorStock.Location = New System.Drawing.Point(0, 65)
        Me.dgSorStock.MultiSelect = False
        Me.dgSorStock.Name = "dgSorStock"
        Me.dgSorStock.ReadOnly = True
        Me.dgSorStock.RowHeadersVisible = False
        Me.dgSorStock.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgSorStock.Size = New System.Drawing.Size(859, 461)
        Me.dgSorStock.TabIndex = 60
        '
        'ContextMenuStripSor
        '
        Me.ContextMenuStripSor.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem12, Me.ToolStripSeparator33, Me.AddAVehicleToSorStockToolStripMenuItem1, Me.EditTheSelectedVehiclesDetailsToolStripMenuItem1, Me.RemoveSelectedVehicleFromSorStockdisposedOfNotSoldToolStripMenuItem, Me.ToolStripSeparator9, Me.SearchOnAVehicleRegistrationToolStripMenuItem1})
        Me.ContextMenuStripSor.Name = "ContextMenuStripSor"
        Me.ContextMenuStripSor.Size = New System.Drawing.Size(419, 126)
        '
        'ToolStripMenuItem12
        '
        Me.ToolStripMenuItem12.Image = My.Resources.Resources.images
        Me.ToolStripMenuItem12.Name = "ToolStripMenuItem12"
        Me.ToolStripMenuItem12.Size = New System.Drawing.Size(418, 22)
        Me.ToolStripMenuItem12.Text = "Advice for the Sale Or Return vehicle list."
        '
        'ToolStripSeparator33
        '
        Me.ToolStripSeparator33.Name = "ToolStripSeparator33"
        Me.ToolStripSeparator33.Size = New System.Drawing.Size(415, 6)
        '
        'AddAVehicleToSorStockToolStripMenuItem1
        '
        Me.AddAVehicleToSorStockToolStripMenuItem1.Name = "AddAVehicleToSorStockToolStripMenuItem1"
        Me.AddAVehicleToSorStockToolStripMenuItem1.ShortcutKeys = System.Windows.Forms.Keys.Insert
        Me.AddAVehicleToSorStockToolStripMenuItem1.Size = New System.Drawing.Size(418, 22)
        Me.AddAVehicleToSorStockToolStripMenuItem1.Text = "Add a vehicle to SOR stock..."
        '
        'EditTheSelectedVehiclesDetailsToolStripMenuItem1
        '
        Me.EditTheSelectedVehiclesDetailsToolStripMenuItem1.Name = "EditTheSelectedVehiclesDetailsToolStripMenuItem1"
        Me.EditTheSelectedVehiclesDetailsToolStripMenuItem1.Size = New System.Drawing.Size(418, 22)
        Me.EditTheSelectedVehiclesDetailsToolStripMenuItem1.Text = "Edit the selected vehicle's details..."
        '
        'RemoveSelectedVehicleFromSorStockdisposedOfNotSoldToolStripMenuItem
        '
        Me.RemoveSelectedVehicleFromSorStockdisposedOfNotSoldToolStripMenuItem.Name = "RemoveSelectedVehicleFromSorStockdisposedOfNotSoldToolStripMenuItem"
        Me.RemoveSelectedVehicleFromSorStockdisposedOfNotSoldToolStripMenuItem.Size = New System.Drawing.Size(418, 22)
        Me.RemoveSelectedVehicleFromSorStockdisposedOfNotSoldToolStripMenuItem.Text = "Remove selected vehicle from SOR stock (disposed of, not sold)..."
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(415, 6)
        '
        'SearchOnAVehicleRegistrationToolStripMenuItem1
        '
        Me.SearchOnAVehicleRegistrationToolStripMenuItem1.Image = My.Resources.Resources.search
        Me.SearchOnAVehicleRegistrationToolStripMenuItem1.Name = "SearchOnAVehicleRegistrationToolStripMenuItem1"
        Me.SearchOnAVehicleRegistrationToolStripMenuItem1.Size = New System.Drawing.Size(418, 22)
        Me.SearchOnAVehicleRegistrationToolStripMenuItem1.Text = "Search on a vehicle registration..."
        '
        'PanelReports
        '
        Me.PanelReports.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.PanelReports.Controls.Add(Me.GroupBox8)
        Me.PanelReports.Controls.Add(Me.GroupBox5)
        Me.PanelReports.Controls.Add(Me.GroupBox7)
        Me.PanelReports.Controls.Add(Me.GroupBox6)
        Me.PanelReports.Controls.Add(Me.GroupBox10)
        Me.PanelReports.Controls.Add(Me.Label16)
        Me.PanelReports.Location = New System.Drawing.Point(34, 63)
        Me.PanelReports.Name = "PanelReports"
        Me.PanelReports.Size = New System.Drawing.Size(792, 458)
        Me.PanelReports.TabIndex = 61
        '
        'GroupBox8
        '
        Me.GroupBox8.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.GroupBox8.Controls.Add(Me.radbtnCheques)
        Me.GroupBox8.Controls.Add(Me.radbtnDD)
        Me.GroupBox8.Controls.Add(Me.radbtnCards)
        Me.GroupBox8.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBox8.Location = New System.Drawing.Point(36, 283)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(716, 52)
        Me.GroupBox8.TabIndex = 4
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Payment methods"
        '
        'radbtnCheques
        '
        Me.radbtnCheques.AutoSize = True
        Me.radbtnCheques.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.radbtnCheques.ForeColor = System.Drawing.Color.Black
        Me.radbtnCheques.Location = New System.Drawing.Point(73, 21)
        Me.radbtnCheques.Name = "radbtnCheques"
        Me.radbtnCheques.Size = New System.Drawing.Size(66, 17)
        Me.radbtnCheques.TabIndex = 3
        Me.radbtnCheques.TabStop = True
        Me.radbtnCheques.Text = "Cheques"
        Me.radbtnCheques.UseVisualStyleBackColor = True
        '
        'radbtnDD
        '
        Me.radbtnDD.AutoSize = True
        Me.radbtnDD.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.radbtnDD.ForeColor = System.Drawing.Color.Black
        Me.radbtnDD.Location = New System.Drawing.Point(447, 21)
        Me.radbtnDD.Name = "radbtnDD"
        Me.radbtnDD.Size = New System.Drawing.Size(102, 17)
        Me.radbtnDD.TabIndex = 5
        Me.radbtnDD.TabStop = True
        Me.radbtnDD.Text = "Direc Debit/SOs"
        Me.radbtnDD.UseVisualStyleBackColor = True
        '
        'radbtnCards
        '
        Me.radbtnCards.AutoSize = True
        Me.radbtnCards.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.radbtnCards.ForeColor = System.Drawing.Color.Black
        Me.radbtnCards.Location = New System.Drawing.Point(256, 21)
        Me.radbtnCards.Name = "radbtnCards"
        Me.radbtnCards.Size = New System.Drawing.Size(110, 17)
        Me.radbtnCards.TabIndex = 4
        Me.radbtnCards.TabStop = True
        Me.radbtnCards.Text = "Credit/Debit cards"
        Me.radbtnCards.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.GroupBox5.Controls.Add(Me.Label3)
        Me.GroupBox5.Controls.Add(Me.radbtnHMRCStockBook)
        Me.GroupBox5.Controls.Add(Me.radbtnVehicleSalesData)
        Me.GroupBox5.Controls.Add(Me.radbtnContacts)
        Me.GroupBox5.Controls.Add(Me.radbtnFinance)
    End Sub
End Class
