<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fmFinanceCompanies
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fmFinanceCompanies))
        Me.dgFinanceCompanies = New System.Windows.Forms.DataGridView()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AddANewContactToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditTheSelectedContactToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteTheSelectedContactToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnShowAll = New System.Windows.Forms.Button()
        Me.tbSearch = New System.Windows.Forms.TextBox()
        Me.btnDeleteFinanceCompany = New System.Windows.Forms.Button()
        Me.btnSaveFinance = New System.Windows.Forms.Button()
        Me.btnEditFinanceCompany = New System.Windows.Forms.Button()
        Me.btnAddFinanceCompany = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.ToolTip2 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        CType(Me.dgFinanceCompanies,System.ComponentModel.ISupportInitialize).BeginInit
        Me.ContextMenuStrip1.SuspendLayout
        Me.GroupBox1.SuspendLayout
        Me.StatusStrip1.SuspendLayout
        Me.SuspendLayout
        '
        'dgFinanceCompanies
        '
        Me.dgFinanceCompanies.AllowDrop = true
        Me.dgFinanceCompanies.AllowUserToAddRows = false
        Me.dgFinanceCompanies.AllowUserToDeleteRows = false
        Me.dgFinanceCompanies.AllowUserToOrderColumns = true
        Me.dgFinanceCompanies.AllowUserToResizeRows = false
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Info
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.Teal
        Me.dgFinanceCompanies.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgFinanceCompanies.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right,System.Windows.Forms.AnchorStyles)
        Me.dgFinanceCompanies.BackgroundColor = System.Drawing.SystemColors.ButtonFace
        Me.dgFinanceCompanies.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgFinanceCompanies.ContextMenuStrip = Me.ContextMenuStrip1
        Me.dgFinanceCompanies.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgFinanceCompanies.Location = New System.Drawing.Point(0, 0)
        Me.dgFinanceCompanies.MultiSelect = false
        Me.dgFinanceCompanies.Name = "dgFinanceCompanies"
        Me.dgFinanceCompanies.ReadOnly = true
        Me.dgFinanceCompanies.RowHeadersVisible = false
        Me.dgFinanceCompanies.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgFinanceCompanies.Size = New System.Drawing.Size(784, 397)
        Me.dgFinanceCompanies.TabIndex = 1
        Me.dgFinanceCompanies.TabStop = false
        Me.ToolTip1.SetToolTip(Me.dgFinanceCompanies, "Double click on a finance company to select it.")
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddANewContactToolStripMenuItem, Me.EditTheSelectedContactToolStripMenuItem, Me.DeleteTheSelectedContactToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(278, 70)
        '
        'AddANewContactToolStripMenuItem
        '
        Me.AddANewContactToolStripMenuItem.Name = "AddANewContactToolStripMenuItem"
        Me.AddANewContactToolStripMenuItem.Size = New System.Drawing.Size(277, 22)
        Me.AddANewContactToolStripMenuItem.Text = "Add a new finance company"
        '
        'EditTheSelectedContactToolStripMenuItem
        '
        Me.EditTheSelectedContactToolStripMenuItem.Name = "EditTheSelectedContactToolStripMenuItem"
        Me.EditTheSelectedContactToolStripMenuItem.Size = New System.Drawing.Size(277, 22)
        Me.EditTheSelectedContactToolStripMenuItem.Text = "Edit the selected finance company..."
        '
        'DeleteTheSelectedContactToolStripMenuItem
        '
        Me.DeleteTheSelectedContactToolStripMenuItem.Name = "DeleteTheSelectedContactToolStripMenuItem"
        Me.DeleteTheSelectedContactToolStripMenuItem.Size = New System.Drawing.Size(277, 22)
        Me.DeleteTheSelectedContactToolStripMenuItem.Text = "Delete the selected finance company..."
        '
        'ToolTip1
        '
        Me.ToolTip1.AutomaticDelay = 0
        Me.ToolTip1.AutoPopDelay = 5000
        '
        'btnShowAll
        '
        Me.btnShowAll.BackColor = System.Drawing.Color.Azure
        Me.btnShowAll.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnShowAll.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnShowAll.Location = New System.Drawing.Point(300, 25)
        Me.btnShowAll.Name = "btnShowAll"
        Me.btnShowAll.Size = New System.Drawing.Size(100, 23)
        Me.btnShowAll.TabIndex = 2
        Me.btnShowAll.Text = "Clear Search Box"
        Me.ToolTip1.SetToolTip(Me.btnShowAll, "Clear the search box.  (Displays all contact records)")
        Me.btnShowAll.UseVisualStyleBackColor = false
        '
        'tbSearch
        '
        Me.tbSearch.AcceptsReturn = true
        Me.tbSearch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbSearch.Location = New System.Drawing.Point(126, 27)
        Me.tbSearch.MaxLength = 60
        Me.tbSearch.Name = "tbSearch"
        Me.tbSearch.Size = New System.Drawing.Size(168, 20)
        Me.tbSearch.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.tbSearch, "Enter the text to search for in the Contacts Records.  Leave search text box emp"& _ 
        "ty to return ALL records.")
        '
        'btnDeleteFinanceCompany
        '
        Me.btnDeleteFinanceCompany.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnDeleteFinanceCompany.BackColor = System.Drawing.Color.Azure
        Me.btnDeleteFinanceCompany.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDeleteFinanceCompany.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeleteFinanceCompany.Location = New System.Drawing.Point(495, 467)
        Me.btnDeleteFinanceCompany.Name = "btnDeleteFinanceCompany"
        Me.btnDeleteFinanceCompany.Size = New System.Drawing.Size(118, 23)
        Me.btnDeleteFinanceCompany.TabIndex = 14
        Me.btnDeleteFinanceCompany.Text = "Delete finance co."
        Me.ToolTip1.SetToolTip(Me.btnDeleteFinanceCompany, "Delete this contact record.")
        Me.btnDeleteFinanceCompany.UseVisualStyleBackColor = false
        '
        'btnSaveFinance
        '
        Me.btnSaveFinance.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnSaveFinance.BackColor = System.Drawing.Color.LightGreen
        Me.btnSaveFinance.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSaveFinance.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnSaveFinance.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnSaveFinance.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSaveFinance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btnSaveFinance.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSaveFinance.Location = New System.Drawing.Point(658, 467)
        Me.btnSaveFinance.Name = "btnSaveFinance"
        Me.btnSaveFinance.Size = New System.Drawing.Size(115, 23)
        Me.btnSaveFinance.TabIndex = 13
        Me.btnSaveFinance.Text = "Finished / Select contact"
        Me.ToolTip1.SetToolTip(Me.btnSaveFinance, "Select this contact and close window.")
        Me.btnSaveFinance.UseVisualStyleBackColor = false
        '
        'btnEditFinanceCompany
        '
        Me.btnEditFinanceCompany.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnEditFinanceCompany.BackColor = System.Drawing.Color.Azure
        Me.btnEditFinanceCompany.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnEditFinanceCompany.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEditFinanceCompany.Location = New System.Drawing.Point(332, 467)
        Me.btnEditFinanceCompany.Name = "btnEditFinanceCompany"
        Me.btnEditFinanceCompany.Size = New System.Drawing.Size(118, 23)
        Me.btnEditFinanceCompany.TabIndex = 12
        Me.btnEditFinanceCompany.Text = "Edit finance co."
        Me.ToolTip1.SetToolTip(Me.btnEditFinanceCompany, "Edit the details of this contact.")
        Me.btnEditFinanceCompany.UseVisualStyleBackColor = false
        '
        'btnAddFinanceCompany
        '
        Me.btnAddFinanceCompany.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnAddFinanceCompany.BackColor = System.Drawing.Color.Azure
        Me.btnAddFinanceCompany.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAddFinanceCompany.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddFinanceCompany.Location = New System.Drawing.Point(169, 467)
        Me.btnAddFinanceCompany.Name = "btnAddFinanceCompany"
        Me.btnAddFinanceCompany.Size = New System.Drawing.Size(118, 23)
        Me.btnAddFinanceCompany.TabIndex = 11
        Me.btnAddFinanceCompany.Text = "Add a finance co..."
        Me.ToolTip1.SetToolTip(Me.btnAddFinanceCompany, "Add a new contact to the list.")
        Me.btnAddFinanceCompany.UseVisualStyleBackColor = false
        '
        'btnClose
        '
        Me.btnClose.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnClose.BackColor = System.Drawing.Color.Red
        Me.btnClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btnClose.ForeColor = System.Drawing.Color.White
        Me.btnClose.Location = New System.Drawing.Point(9, 467)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(115, 23)
        Me.btnClose.TabIndex = 10
        Me.btnClose.Text = "Cancel / Close window"
        Me.ToolTip1.SetToolTip(Me.btnClose, "Close this window without selecting this contact.")
        Me.btnClose.UseVisualStyleBackColor = false
        '
        'ToolTip2
        '
        Me.ToolTip2.AutomaticDelay = 0
        Me.ToolTip2.AutoPopDelay = 5000
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.btnShowAll)
        Me.GroupBox1.Controls.Add(Me.tbSearch)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 404)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(769, 57)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = false
        Me.GroupBox1.Text = "Search now"
        '
        'Label4
        '
        Me.Label4.ForeColor = System.Drawing.Color.Maroon
        Me.Label4.Location = New System.Drawing.Point(404, 25)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(359, 32)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Any finance companies matching the entered text will be listed. You can search fo"& _ 
        "r any detail, including telephone nos., post codes, town, etc.."
        '
        'Label2
        '
        Me.Label2.ForeColor = System.Drawing.Color.Maroon
        Me.Label2.Location = New System.Drawing.Point(8, 404)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(359, 32)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Any contacts matching the entered text will be listed. You can search for any det"& _ 
        "ail in the contact, including telephone nos., post codes, town, etc.."
        '
        'Label1
        '
        Me.Label1.AutoSize = true
        Me.Label1.Location = New System.Drawing.Point(6, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Enter text to search for :"
        '
        'Label3
        '
        Me.Label3.AutoSize = true
        Me.Label3.ForeColor = System.Drawing.Color.Maroon
        Me.Label3.Location = New System.Drawing.Point(125, 12)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(172, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "(Leave empty to display all records)"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 501)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(784, 22)
        Me.StatusStrip1.TabIndex = 16
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(119, 17)
        Me.ToolStripStatusLabel1.Text = "ToolStripStatusLabel1"
        '
        'fmFinanceCompanies
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 523)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.btnDeleteFinanceCompany)
        Me.Controls.Add(Me.btnSaveFinance)
        Me.Controls.Add(Me.btnEditFinanceCompany)
        Me.Controls.Add(Me.btnAddFinanceCompany)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.dgFinanceCompanies)
        Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(300, 300)
        Me.MinimizeBox = false
        Me.MinimumSize = New System.Drawing.Size(800, 561)
        Me.Name = "fmFinanceCompanies"
        Me.ShowInTaskbar = false
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ToolTip1.SetToolTip(Me, "Select a finance company")
        CType(Me.dgFinanceCompanies,System.ComponentModel.ISupportInitialize).EndInit
        Me.ContextMenuStrip1.ResumeLayout(false)
        Me.GroupBox1.ResumeLayout(false)
        Me.GroupBox1.PerformLayout
        Me.StatusStrip1.ResumeLayout(false)
        Me.StatusStrip1.PerformLayout
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
    Friend WithEvents dgFinanceCompanies As System.Windows.Forms.DataGridView
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents AddANewContactToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditTheSelectedContactToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteTheSelectedContactToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ToolTip2 As System.Windows.Forms.ToolTip
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnShowAll As System.Windows.Forms.Button
    Friend WithEvents tbSearch As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnDeleteFinanceCompany As System.Windows.Forms.Button
    Friend WithEvents btnSaveFinance As System.Windows.Forms.Button
    Friend WithEvents btnEditFinanceCompany As System.Windows.Forms.Button
    Friend WithEvents btnAddFinanceCompany As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
End Class
