Imports Crystal = CrystalDecisions.CrystalReports.Engine
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fmCategories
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fmCategories))
        Me.btnDeleteCategory = New System.Windows.Forms.Button()
        Me.dgCategories = New System.Windows.Forms.DataGridView()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AddANewCategoryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditTheSelectedCategoryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteTheSelectedCategoryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnEditCategory = New System.Windows.Forms.Button()
        Me.btnAddCategory = New System.Windows.Forms.Button()
        Me.btnFinished = New System.Windows.Forms.Button()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.lblDefaultVAT = New System.Windows.Forms.Label()
        Me.tbStandardVAT = New System.Windows.Forms.TextBox()
        Me.lblpercent = New System.Windows.Forms.Label()
        Me.reportDocument1 = New CrystalDecisions.CrystalReports.Engine.ReportDocument()
        Me.MtaDataSet1 = New LorroTec.MTAv3DataSet()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblReducedVAT = New System.Windows.Forms.Label()
        Me.tbReducedVAT = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        CType(Me.dgCategories, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.MtaDataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnDeleteCategory
        '
        Me.btnDeleteCategory.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnDeleteCategory.BackColor = System.Drawing.Color.Azure
        Me.btnDeleteCategory.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDeleteCategory.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeleteCategory.Location = New System.Drawing.Point(392, 395)
        Me.btnDeleteCategory.Name = "btnDeleteCategory"
        Me.btnDeleteCategory.Size = New System.Drawing.Size(121, 23)
        Me.btnDeleteCategory.TabIndex = 2
        Me.btnDeleteCategory.Text = "Delete this category..."
        Me.ToolTip1.SetToolTip(Me.btnDeleteCategory, "Click to delete the selected category from the list.")
        Me.btnDeleteCategory.UseVisualStyleBackColor = False
        '
        'dgCategories
        '
        Me.dgCategories.AllowUserToAddRows = False
        Me.dgCategories.AllowUserToDeleteRows = False
        Me.dgCategories.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Info
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.Teal
        Me.dgCategories.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgCategories.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgCategories.BackgroundColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgCategories.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgCategories.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgCategories.ContextMenuStrip = Me.ContextMenuStrip1
        Me.dgCategories.Location = New System.Drawing.Point(0, 0)
        Me.dgCategories.MultiSelect = False
        Me.dgCategories.Name = "dgCategories"
        Me.dgCategories.ReadOnly = True
        Me.dgCategories.RowHeadersVisible = False
        Me.dgCategories.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgCategories.Size = New System.Drawing.Size(606, 385)
        Me.dgCategories.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.dgCategories, "Double click on a category to display or edit it.")
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddANewCategoryToolStripMenuItem, Me.EditTheSelectedCategoryToolStripMenuItem, Me.DeleteTheSelectedCategoryToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(232, 70)
        '
        'AddANewCategoryToolStripMenuItem
        '
        Me.AddANewCategoryToolStripMenuItem.Name = "AddANewCategoryToolStripMenuItem"
        Me.AddANewCategoryToolStripMenuItem.Size = New System.Drawing.Size(231, 22)
        Me.AddANewCategoryToolStripMenuItem.Text = "Add a new category..."
        '
        'EditTheSelectedCategoryToolStripMenuItem
        '
        Me.EditTheSelectedCategoryToolStripMenuItem.Name = "EditTheSelectedCategoryToolStripMenuItem"
        Me.EditTheSelectedCategoryToolStripMenuItem.Size = New System.Drawing.Size(231, 22)
        Me.EditTheSelectedCategoryToolStripMenuItem.Text = "Edit the selected category..."
        '
        'DeleteTheSelectedCategoryToolStripMenuItem
        '
        Me.DeleteTheSelectedCategoryToolStripMenuItem.Name = "DeleteTheSelectedCategoryToolStripMenuItem"
        Me.DeleteTheSelectedCategoryToolStripMenuItem.Size = New System.Drawing.Size(231, 22)
        Me.DeleteTheSelectedCategoryToolStripMenuItem.Text = "Delete the selected category..."
        '
        'btnEditCategory
        '
        Me.btnEditCategory.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnEditCategory.BackColor = System.Drawing.Color.Azure
        Me.btnEditCategory.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnEditCategory.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEditCategory.Location = New System.Drawing.Point(243, 395)
        Me.btnEditCategory.Name = "btnEditCategory"
        Me.btnEditCategory.Size = New System.Drawing.Size(121, 23)
        Me.btnEditCategory.TabIndex = 2
        Me.btnEditCategory.Text = "Edit this category..."
        Me.ToolTip1.SetToolTip(Me.btnEditCategory, "Click to edit the selected category.")
        Me.btnEditCategory.UseVisualStyleBackColor = False
        '
        'btnAddCategory
        '
        Me.btnAddCategory.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnAddCategory.BackColor = System.Drawing.Color.Azure
        Me.btnAddCategory.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAddCategory.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddCategory.Location = New System.Drawing.Point(94, 395)
        Me.btnAddCategory.Name = "btnAddCategory"
        Me.btnAddCategory.Size = New System.Drawing.Size(121, 23)
        Me.btnAddCategory.TabIndex = 0
        Me.btnAddCategory.Text = "Add a category..."
        Me.ToolTip1.SetToolTip(Me.btnAddCategory, "Click to add a new cateogry to the list.")
        Me.btnAddCategory.UseVisualStyleBackColor = False
        '
        'btnFinished
        '
        Me.btnFinished.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnFinished.BackColor = System.Drawing.Color.LightGreen
        Me.btnFinished.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFinished.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnFinished.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnFinished.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFinished.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFinished.ForeColor = System.Drawing.Color.Black
        Me.btnFinished.Location = New System.Drawing.Point(473, 424)
        Me.btnFinished.Name = "btnFinished"
        Me.btnFinished.Size = New System.Drawing.Size(121, 23)
        Me.btnFinished.TabIndex = 5
        Me.btnFinished.Text = "Finished"
        Me.ToolTip1.SetToolTip(Me.btnFinished, "Close this window and save any changes made.")
        Me.btnFinished.UseVisualStyleBackColor = False
        '
        'StatusStrip1
        '
        Me.StatusStrip1.AutoSize = False
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 820)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(606, 22)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 24
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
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
        '
        'btnPrint
        '
        Me.btnPrint.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnPrint.BackColor = System.Drawing.Color.Azure
        Me.btnPrint.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPrint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrint.Image = CType(resources.GetObject("btnPrint.Image"), System.Drawing.Image)
        Me.btnPrint.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPrint.Location = New System.Drawing.Point(12, 424)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(121, 23)
        Me.btnPrint.TabIndex = 3
        Me.btnPrint.Text = "View/Print List"
        Me.ToolTip1.SetToolTip(Me.btnPrint, "Click to view or print out the Categories List.")
        Me.btnPrint.UseVisualStyleBackColor = False
        '
        'lblDefaultVAT
        '
        Me.lblDefaultVAT.AutoSize = True
        Me.lblDefaultVAT.Location = New System.Drawing.Point(139, 429)
        Me.lblDefaultVAT.Name = "lblDefaultVAT"
        Me.lblDefaultVAT.Size = New System.Drawing.Size(103, 13)
        Me.lblDefaultVAT.TabIndex = 27
        Me.lblDefaultVAT.Text = "Standard VAT Rate:"
        Me.ToolTip1.SetToolTip(Me.lblDefaultVAT, "Each VAT category needs to be set.")
        '
        'tbStandardVAT
        '
        Me.tbStandardVAT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbStandardVAT.Location = New System.Drawing.Point(243, 427)
        Me.tbStandardVAT.Name = "tbStandardVAT"
        Me.tbStandardVAT.Size = New System.Drawing.Size(35, 20)
        Me.tbStandardVAT.TabIndex = 29
        Me.tbStandardVAT.Text = "20.00"
        Me.ToolTip1.SetToolTip(Me.tbStandardVAT, "Each VAT category needs to be set.")
        '
        'lblpercent
        '
        Me.lblpercent.AutoSize = True
        Me.lblpercent.Location = New System.Drawing.Point(280, 429)
        Me.lblpercent.Name = "lblpercent"
        Me.lblpercent.Size = New System.Drawing.Size(15, 13)
        Me.lblpercent.TabIndex = 30
        Me.lblpercent.Text = "%"
        Me.ToolTip1.SetToolTip(Me.lblpercent, "Each VAT category needs to be set.")
        '
        'MtaDataSet1
        '
        Me.MtaDataSet1.DataSetName = "MTADataSet"
        Me.MtaDataSet1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'Panel1
        '
        Me.Panel1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel1.ForeColor = System.Drawing.Color.Maroon
        Me.Panel1.Location = New System.Drawing.Point(12, 461)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(583, 205)
        Me.Panel1.TabIndex = 25
        '
        'Label4
        '
        Me.Label4.ForeColor = System.Drawing.Color.Maroon
        Me.Label4.Location = New System.Drawing.Point(220, 37)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(211, 100)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "*  Finance commissions" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "*  Finance settlements" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "*  MOT charges" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "*  Pensio" &
    "n premiums" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "*  Personal drawings" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "*  Road tax" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "*  Wag" &
    "es"
        '
        'Label3
        '
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Maroon
        Me.Label3.Location = New System.Drawing.Point(230, 164)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(280, 18)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "This is not an exaustive list; just a quick guide."
        '
        'Label2
        '
        Me.Label2.ForeColor = System.Drawing.Color.Maroon
        Me.Label2.Location = New System.Drawing.Point(52, 37)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(192, 145)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = resources.GetString("Label2.Text")
        '
        'Label1
        '
        Me.Label1.ForeColor = System.Drawing.Color.Maroon
        Me.Label1.Location = New System.Drawing.Point(16, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(554, 19)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "When setting VAT rates for categories, bear in mind that there is no VAT to recla" & _
    "im on the following categories: -"
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Location = New System.Drawing.Point(12, 681)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(583, 128)
        Me.Panel2.TabIndex = 26
        '
        'Label6
        '
        Me.Label6.ForeColor = System.Drawing.Color.Maroon
        Me.Label6.Location = New System.Drawing.Point(58, 38)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(471, 68)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = resources.GetString("Label6.Text")
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Maroon
        Me.Label5.Location = New System.Drawing.Point(20, 13)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(379, 13)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Which categories should be included on a Profit and Loss report?"
        '
        'lblReducedVAT
        '
        Me.lblReducedVAT.AutoSize = True
        Me.lblReducedVAT.Location = New System.Drawing.Point(307, 429)
        Me.lblReducedVAT.Name = "lblReducedVAT"
        Me.lblReducedVAT.Size = New System.Drawing.Size(104, 13)
        Me.lblReducedVAT.TabIndex = 28
        Me.lblReducedVAT.Text = "Reduced VAT Rate:"
        '
        'tbReducedVAT
        '
        Me.tbReducedVAT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbReducedVAT.Location = New System.Drawing.Point(412, 427)
        Me.tbReducedVAT.Name = "tbReducedVAT"
        Me.tbReducedVAT.Size = New System.Drawing.Size(37, 20)
        Me.tbReducedVAT.TabIndex = 31
        Me.tbReducedVAT.Text = "5.00"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(452, 429)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(15, 13)
        Me.Label7.TabIndex = 32
        Me.Label7.Text = "%"
        '
        'fmCategories
        '
        Me.AcceptButton = Me.btnFinished
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(606, 842)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.tbReducedVAT)
        Me.Controls.Add(Me.lblpercent)
        Me.Controls.Add(Me.tbStandardVAT)
        Me.Controls.Add(Me.lblReducedVAT)
        Me.Controls.Add(Me.lblDefaultVAT)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.btnEditCategory)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.btnDeleteCategory)
        Me.Controls.Add(Me.btnAddCategory)
        Me.Controls.Add(Me.dgCategories)
        Me.Controls.Add(Me.btnFinished)
        Me.DataBindings.Add(New System.Windows.Forms.Binding("Location", My.MySettings.Default, "fmCategoriesLocation", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Location = My.MySettings.Default.fmCategoriesLocation
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(622, 881)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(622, 881)
        Me.Name = "fmCategories"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Cashbook categories list."
        Me.ToolTip1.SetToolTip(Me, " ")
        CType(Me.dgCategories, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.MtaDataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnDeleteCategory As System.Windows.Forms.Button
    Friend WithEvents dgCategories As System.Windows.Forms.DataGridView
    Friend WithEvents btnEditCategory As System.Windows.Forms.Button
    Friend WithEvents btnAddCategory As System.Windows.Forms.Button
    Friend WithEvents btnFinished As System.Windows.Forms.Button
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents AddANewCategoryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditTheSelectedCategoryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteTheSelectedCategoryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents reportDocument1 As Crystal.ReportDocument
    Friend WithEvents MtaDataSet1 As LorroTec.MTAv3DataSet
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Label1 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Label5 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents lblDefaultVAT As Label
    Friend WithEvents lblReducedVAT As Label
    Friend WithEvents tbStandardVAT As TextBox
    Friend WithEvents lblpercent As Label
    Friend WithEvents tbReducedVAT As TextBox
    Friend WithEvents Label7 As Label
End Class
