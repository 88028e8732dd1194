<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fmNewCategory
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
        Me.components = New System.ComponentModel.Container
        Dim lblAdvice As System.Windows.Forms.Label
        Dim Label3 As System.Windows.Forms.Label
        Dim Label4 As System.Windows.Forms.Label
        Dim Label5 As System.Windows.Forms.Label
        Me.txtbxCategory = New System.Windows.Forms.TextBox
        Me.txtbxVATRate = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnFinished = New System.Windows.Forms.Button
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.lblVATRateGhost = New System.Windows.Forms.Label
        lblAdvice = New System.Windows.Forms.Label
        Label5 = New System.Windows.Forms.Label
        Label4 = New System.Windows.Forms.Label
        Label3 = New System.Windows.Forms.Label
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblAdvice
        '
        lblAdvice.ForeColor = System.Drawing.Color.Maroon
        lblAdvice.Location = New System.Drawing.Point(114, 42)
        lblAdvice.Name = "lblAdvice"
        lblAdvice.Size = New System.Drawing.Size(288, 28)
        lblAdvice.TabIndex = 75
        lblAdvice.Text = "TIP : text will automatically capitalise unless the [Ctrl] button is held down on" & _
            " leaving the category box."
        Me.ToolTip1.SetToolTip(lblAdvice, " ")
        '
        'Label5
        '
        Label5.ForeColor = System.Drawing.Color.Maroon
        Label5.Location = New System.Drawing.Point(139, 112)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(341, 14)
        Label5.TabIndex = 82
        Label5.Text = "Enter 0 (zero) for 0% VAT"
        Me.ToolTip1.SetToolTip(Label5, " ")
        '
        'Label4
        '
        Label4.ForeColor = System.Drawing.Color.Maroon
        Label4.Location = New System.Drawing.Point(139, 99)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(341, 14)
        Label4.TabIndex = 81
        Label4.Text = "Enter L for Lower rate of VAT (e.g., domestic gas/electricity)"
        Me.ToolTip1.SetToolTip(Label4, " ")
        '
        'Label3
        '
        Label3.ForeColor = System.Drawing.Color.Maroon
        Label3.Location = New System.Drawing.Point(139, 86)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(341, 14)
        Label3.TabIndex = 80
        Label3.Text = "Enter S for Standard rate of VAT."
        Me.ToolTip1.SetToolTip(Label3, " ")
        '
        'txtbxCategory
        '
        Me.txtbxCategory.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtbxCategory.Location = New System.Drawing.Point(117, 19)
        Me.txtbxCategory.MaxLength = 50
        Me.txtbxCategory.Name = "txtbxCategory"
        Me.txtbxCategory.Size = New System.Drawing.Size(262, 20)
        Me.txtbxCategory.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.txtbxCategory, "The Category name.")
        '
        'txtbxVATRate
        '
        Me.txtbxVATRate.AcceptsReturn = True
        Me.txtbxVATRate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtbxVATRate.Location = New System.Drawing.Point(117, 83)
        Me.txtbxVATRate.MaxLength = 5
        Me.txtbxVATRate.Name = "txtbxVATRate"
        Me.txtbxVATRate.Size = New System.Drawing.Size(16, 20)
        Me.txtbxVATRate.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.txtbxVATRate, "The VAT rate for this category.")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(60, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(55, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Category :"
        Me.ToolTip1.SetToolTip(Me.Label1, "The Category name.")
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(55, 86)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "VAT Rate :"
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.Color.Red
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.ForeColor = System.Drawing.Color.White
        Me.btnCancel.Location = New System.Drawing.Point(170, 138)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Cancel"
        Me.ToolTip1.SetToolTip(Me.btnCancel, "Close this window and disregard any changes made.")
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'btnFinished
        '
        Me.btnFinished.BackColor = System.Drawing.Color.Green
        Me.btnFinished.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnFinished.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFinished.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFinished.ForeColor = System.Drawing.Color.White
        Me.btnFinished.Location = New System.Drawing.Point(251, 138)
        Me.btnFinished.Name = "btnFinished"
        Me.btnFinished.Size = New System.Drawing.Size(75, 23)
        Me.btnFinished.TabIndex = 3
        Me.btnFinished.Text = "Finished"
        Me.ToolTip1.SetToolTip(Me.btnFinished, "Close this window and save any changes made.")
        Me.btnFinished.UseVisualStyleBackColor = False
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'ToolTip1
        '
        Me.ToolTip1.AutomaticDelay = 0
        Me.ToolTip1.AutoPopDelay = 5000
        Me.ToolTip1.ShowAlways = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 177)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(496, 22)
        Me.StatusStrip1.TabIndex = 56
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(10, 17)
        Me.ToolStripStatusLabel1.Text = " "
        '
        'lblVATRateGhost
        '
        Me.lblVATRateGhost.AutoSize = True
        Me.lblVATRateGhost.ForeColor = System.Drawing.SystemColors.Control
        Me.lblVATRateGhost.Location = New System.Drawing.Point(12, 42)
        Me.lblVATRateGhost.Name = "lblVATRateGhost"
        Me.lblVATRateGhost.Size = New System.Drawing.Size(39, 13)
        Me.lblVATRateGhost.TabIndex = 76
        Me.lblVATRateGhost.Text = "Label3"
        '
        'fmNewCategory
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(496, 199)
        Me.ControlBox = False
        Me.Controls.Add(Label5)
        Me.Controls.Add(Label4)
        Me.Controls.Add(Label3)
        Me.Controls.Add(Me.lblVATRateGhost)
        Me.Controls.Add(lblAdvice)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnFinished)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtbxVATRate)
        Me.Controls.Add(Me.txtbxCategory)
        Me.DataBindings.Add(New System.Windows.Forms.Binding("Location", My.MySettings.Default, "fmNewCategoryLocation", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Location = My.MySettings.Default.fmNewCategoryLocation
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fmNewCategory"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Add a new category"
        Me.ToolTip1.SetToolTip(Me, " ")
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtbxCategory As System.Windows.Forms.TextBox
    Friend WithEvents txtbxVATRate As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnFinished As System.Windows.Forms.Button
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents lblVATRateGhost As System.Windows.Forms.Label
End Class
