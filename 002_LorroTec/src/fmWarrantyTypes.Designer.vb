<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fmWarrantyTypes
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
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fmWarrantyTypes))
        Me.dgWarranties = New System.Windows.Forms.DataGridView()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AddANewWarrantyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditTheSelectedWarrantyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteTheSelectedWarrantyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnDeleteWarranty = New System.Windows.Forms.Button()
        Me.btnEditWarranty = New System.Windows.Forms.Button()
        Me.btnAddWarranty = New System.Windows.Forms.Button()
        Me.btnFinished = New System.Windows.Forms.Button()
        Me.lblWarrantyType = New System.Windows.Forms.Label()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.btnSetDefault = New System.Windows.Forms.Button()
        CType(Me.dgWarranties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgWarranties
        '
        Me.dgWarranties.AllowUserToAddRows = False
        Me.dgWarranties.AllowUserToDeleteRows = False
        Me.dgWarranties.AllowUserToResizeRows = False
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Info
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.Teal
        Me.dgWarranties.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.dgWarranties.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgWarranties.BackgroundColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgWarranties.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.dgWarranties.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgWarranties.ContextMenuStrip = Me.ContextMenuStrip1
        Me.dgWarranties.Location = New System.Drawing.Point(0, 0)
        Me.dgWarranties.MultiSelect = False
        Me.dgWarranties.Name = "dgWarranties"
        Me.dgWarranties.ReadOnly = True
        Me.dgWarranties.RowHeadersVisible = False
        Me.dgWarranties.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgWarranties.Size = New System.Drawing.Size(978, 287)
        Me.dgWarranties.TabIndex = 0
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddANewWarrantyToolStripMenuItem, Me.EditTheSelectedWarrantyToolStripMenuItem, Me.DeleteTheSelectedWarrantyToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(232, 70)
        '
        'AddANewWarrantyToolStripMenuItem
        '
        Me.AddANewWarrantyToolStripMenuItem.Name = "AddANewWarrantyToolStripMenuItem"
        Me.AddANewWarrantyToolStripMenuItem.Size = New System.Drawing.Size(231, 22)
        Me.AddANewWarrantyToolStripMenuItem.Text = "Add a new warranty..."
        '
        'EditTheSelectedWarrantyToolStripMenuItem
        '
        Me.EditTheSelectedWarrantyToolStripMenuItem.Name = "EditTheSelectedWarrantyToolStripMenuItem"
        Me.EditTheSelectedWarrantyToolStripMenuItem.Size = New System.Drawing.Size(231, 22)
        Me.EditTheSelectedWarrantyToolStripMenuItem.Text = "Edit the selected warranty..."
        '
        'DeleteTheSelectedWarrantyToolStripMenuItem
        '
        Me.DeleteTheSelectedWarrantyToolStripMenuItem.Image = CType(resources.GetObject("DeleteTheSelectedWarrantyToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DeleteTheSelectedWarrantyToolStripMenuItem.Name = "DeleteTheSelectedWarrantyToolStripMenuItem"
        Me.DeleteTheSelectedWarrantyToolStripMenuItem.Size = New System.Drawing.Size(231, 22)
        Me.DeleteTheSelectedWarrantyToolStripMenuItem.Text = "Delete the selected warranty..."
        '
        'btnDeleteWarranty
        '
        Me.btnDeleteWarranty.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnDeleteWarranty.BackColor = System.Drawing.Color.Azure
        Me.btnDeleteWarranty.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDeleteWarranty.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnDeleteWarranty.Location = New System.Drawing.Point(498, 302)
        Me.btnDeleteWarranty.Name = "btnDeleteWarranty"
        Me.btnDeleteWarranty.Size = New System.Drawing.Size(136, 23)
        Me.btnDeleteWarranty.TabIndex = 12
        Me.btnDeleteWarranty.Text = "Delete this warranty..."
        Me.btnDeleteWarranty.UseVisualStyleBackColor = False
        '
        'btnEditWarranty
        '
        Me.btnEditWarranty.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnEditWarranty.BackColor = System.Drawing.Color.Azure
        Me.btnEditWarranty.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnEditWarranty.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnEditWarranty.Location = New System.Drawing.Point(345, 302)
        Me.btnEditWarranty.Name = "btnEditWarranty"
        Me.btnEditWarranty.Size = New System.Drawing.Size(136, 23)
        Me.btnEditWarranty.TabIndex = 10
        Me.btnEditWarranty.Text = "Edit this warranty..."
        Me.btnEditWarranty.UseVisualStyleBackColor = False
        '
        'btnAddWarranty
        '
        Me.btnAddWarranty.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnAddWarranty.BackColor = System.Drawing.Color.Azure
        Me.btnAddWarranty.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAddWarranty.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnAddWarranty.Location = New System.Drawing.Point(192, 302)
        Me.btnAddWarranty.Name = "btnAddWarranty"
        Me.btnAddWarranty.Size = New System.Drawing.Size(136, 23)
        Me.btnAddWarranty.TabIndex = 9
        Me.btnAddWarranty.Text = "Add a new warranty..."
        Me.btnAddWarranty.UseVisualStyleBackColor = False
        '
        'btnFinished
        '
        Me.btnFinished.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnFinished.BackColor = System.Drawing.Color.Green
        Me.btnFinished.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFinished.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnFinished.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnFinished.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFinished.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFinished.ForeColor = System.Drawing.Color.White
        Me.btnFinished.Location = New System.Drawing.Point(804, 302)
        Me.btnFinished.Name = "btnFinished"
        Me.btnFinished.Size = New System.Drawing.Size(136, 23)
        Me.btnFinished.TabIndex = 8
        Me.btnFinished.Text = "Finished"
        Me.btnFinished.UseVisualStyleBackColor = False
        '
        'lblWarrantyType
        '
        Me.lblWarrantyType.AutoSize = True
        Me.lblWarrantyType.ForeColor = System.Drawing.SystemColors.Control
        Me.lblWarrantyType.Location = New System.Drawing.Point(315, 161)
        Me.lblWarrantyType.Name = "lblWarrantyType"
        Me.lblWarrantyType.Size = New System.Drawing.Size(39, 13)
        Me.lblWarrantyType.TabIndex = 13
        Me.lblWarrantyType.Text = "Label1"
        '
        'btnPrint
        '
        Me.btnPrint.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnPrint.BackColor = System.Drawing.Color.Azure
        Me.btnPrint.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPrint.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnPrint.Image = CType(resources.GetObject("btnPrint.Image"), System.Drawing.Image)
        Me.btnPrint.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPrint.Location = New System.Drawing.Point(39, 302)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(136, 23)
        Me.btnPrint.TabIndex = 14
        Me.btnPrint.Text = "View/Print Report"
        Me.btnPrint.UseVisualStyleBackColor = False
        '
        'btnSetDefault
        '
        Me.btnSetDefault.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnSetDefault.BackColor = System.Drawing.Color.Azure
        Me.btnSetDefault.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSetDefault.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSetDefault.Location = New System.Drawing.Point(651, 302)
        Me.btnSetDefault.Name = "btnSetDefault"
        Me.btnSetDefault.Size = New System.Drawing.Size(136, 23)
        Me.btnSetDefault.TabIndex = 15
        Me.btnSetDefault.Text = "Set as default warranty"
        Me.btnSetDefault.UseVisualStyleBackColor = True
        '
        'fmWarrantyTypes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(978, 339)
        Me.Controls.Add(Me.btnSetDefault)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.btnDeleteWarranty)
        Me.Controls.Add(Me.btnEditWarranty)
        Me.Controls.Add(Me.btnAddWarranty)
        Me.Controls.Add(Me.btnFinished)
        Me.Controls.Add(Me.dgWarranties)
        Me.Controls.Add(Me.lblWarrantyType)
        Me.DataBindings.Add(New System.Windows.Forms.Binding("Location", Global.LorroTec.My.MySettings.Default, "fmWarrantyTypesLocation", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = Global.LorroTec.My.MySettings.Default.fmWarrantyTypesLocation
        Me.MinimumSize = New System.Drawing.Size(994, 378)
        Me.Name = "fmWarrantyTypes"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Warranty Types."
        CType(Me.dgWarranties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dgWarranties As System.Windows.Forms.DataGridView
    Friend WithEvents btnDeleteWarranty As System.Windows.Forms.Button
    Friend WithEvents btnEditWarranty As System.Windows.Forms.Button
    Friend WithEvents btnAddWarranty As System.Windows.Forms.Button
    Friend WithEvents btnFinished As System.Windows.Forms.Button
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents AddANewWarrantyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditTheSelectedWarrantyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteTheSelectedWarrantyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblWarrantyType As System.Windows.Forms.Label
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnSetDefault As System.Windows.Forms.Button
End Class
