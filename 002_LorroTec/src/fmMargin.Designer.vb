<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fmMargin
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
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fmMargin))
        Me.dgMargin = New System.Windows.Forms.DataGridView()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.EditTheHighlightedInvoiceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteTheHighlightedInvoiceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblExplanation = New System.Windows.Forms.Label()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnViewMarginsReport = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.MTAv3DataSet = New LorroTec.MTAv3DataSet()
        CType(Me.dgMargin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.MTAv3DataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgMargin
        '
        Me.dgMargin.AllowUserToAddRows = False
        Me.dgMargin.AllowUserToDeleteRows = False
        Me.dgMargin.AllowUserToResizeColumns = False
        Me.dgMargin.AllowUserToResizeRows = False
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Info
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.Color.Teal
        Me.dgMargin.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle13
        Me.dgMargin.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgMargin.BackgroundColor = System.Drawing.SystemColors.Control
        Me.dgMargin.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgMargin.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle14
        Me.dgMargin.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgMargin.ContextMenuStrip = Me.ContextMenuStrip1
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.Color.Teal
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgMargin.DefaultCellStyle = DataGridViewCellStyle15
        Me.dgMargin.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgMargin.Location = New System.Drawing.Point(0, 232)
        Me.dgMargin.MultiSelect = False
        Me.dgMargin.Name = "dgMargin"
        Me.dgMargin.ReadOnly = True
        Me.dgMargin.RowHeadersVisible = False
        Me.dgMargin.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgMargin.Size = New System.Drawing.Size(782, 269)
        Me.dgMargin.TabIndex = 3
        Me.dgMargin.TabStop = False
        Me.ToolTip1.SetToolTip(Me.dgMargin, "Double click on row to edit or view the highlighted invoice.  Right click for opt" &
        "ions.")
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EditTheHighlightedInvoiceToolStripMenuItem, Me.DeleteTheHighlightedInvoiceToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(242, 48)
        '
        'EditTheHighlightedInvoiceToolStripMenuItem
        '
        Me.EditTheHighlightedInvoiceToolStripMenuItem.Name = "EditTheHighlightedInvoiceToolStripMenuItem"
        Me.EditTheHighlightedInvoiceToolStripMenuItem.Size = New System.Drawing.Size(241, 22)
        Me.EditTheHighlightedInvoiceToolStripMenuItem.Text = "Edit the highlighted invoice..."
        '
        'DeleteTheHighlightedInvoiceToolStripMenuItem
        '
        Me.DeleteTheHighlightedInvoiceToolStripMenuItem.Name = "DeleteTheHighlightedInvoiceToolStripMenuItem"
        Me.DeleteTheHighlightedInvoiceToolStripMenuItem.Size = New System.Drawing.Size(241, 22)
        Me.DeleteTheHighlightedInvoiceToolStripMenuItem.Text = "Delete the highlighted invoice..."
        '
        'lblExplanation
        '
        Me.lblExplanation.ForeColor = System.Drawing.Color.Maroon
        Me.lblExplanation.Location = New System.Drawing.Point(0, 12)
        Me.lblExplanation.Name = "lblExplanation"
        Me.lblExplanation.Size = New System.Drawing.Size(782, 197)
        Me.lblExplanation.TabIndex = 4
        Me.lblExplanation.Text = "The trade margin figure is calculated from the difference between the SIV and the" &
    " Trade Price LESS any Cashbook items relating to stock number xx under the categ" &
    "ory of Vehicle Preparation."
        Me.ToolTip1.SetToolTip(Me.lblExplanation, " ")
        '
        'btnSave
        '
        Me.btnSave.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnSave.BackColor = System.Drawing.Color.Green
        Me.btnSave.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSave.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnSave.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.ForeColor = System.Drawing.Color.White
        Me.btnSave.Location = New System.Drawing.Point(355, 525)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 6
        Me.btnSave.Text = "Finished"
        Me.ToolTip1.SetToolTip(Me.btnSave, "Close this window.")
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'btnViewMarginsReport
        '
        Me.btnViewMarginsReport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnViewMarginsReport.BackColor = System.Drawing.Color.Azure
        Me.btnViewMarginsReport.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnViewMarginsReport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnViewMarginsReport.ForeColor = System.Drawing.Color.Black
        Me.btnViewMarginsReport.Image = CType(resources.GetObject("btnViewMarginsReport.Image"), System.Drawing.Image)
        Me.btnViewMarginsReport.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnViewMarginsReport.Location = New System.Drawing.Point(597, 525)
        Me.btnViewMarginsReport.Name = "btnViewMarginsReport"
        Me.btnViewMarginsReport.Size = New System.Drawing.Size(155, 23)
        Me.btnViewMarginsReport.TabIndex = 7
        Me.btnViewMarginsReport.TabStop = False
        Me.btnViewMarginsReport.Text = "Print Margin Details..."
        Me.ToolTip1.SetToolTip(Me.btnViewMarginsReport, "Click the Print Margin Details to produce a report of this vehicles margin.")
        Me.btnViewMarginsReport.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(0, 211)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(782, 21)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Additional Cashbook items related to this stock number (not including entries rela" &
    "ting to road tax)."
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.Label1, " ")
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 569)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(784, 22)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 8
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(10, 17)
        Me.ToolStripStatusLabel1.Text = " "
        '
        'MTAv3DataSet
        '
        Me.MTAv3DataSet.DataSetName = "MTAv3DataSet"
        Me.MTAv3DataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'fmMargin
        '
        Me.AcceptButton = Me.btnSave
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnSave
        Me.ClientSize = New System.Drawing.Size(784, 591)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.btnViewMarginsReport)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.lblExplanation)
        Me.Controls.Add(Me.dgMargin)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fmMargin"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "fmMargin"
        Me.ToolTip1.SetToolTip(Me, " View explanation of margin calculations.")
        CType(Me.dgMargin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.MTAv3DataSet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents dgMargin As DataGridView
    Friend WithEvents lblExplanation As Label
    Friend WithEvents btnSave As Button
    Friend WithEvents btnViewMarginsReport As Button
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As ToolStripStatusLabel
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents EditTheHighlightedInvoiceToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DeleteTheHighlightedInvoiceToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Label1 As Label
    Friend WithEvents MTAv3DataSet As MTAv3DataSet
End Class
