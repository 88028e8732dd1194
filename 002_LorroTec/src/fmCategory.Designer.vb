<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fmCategory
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
        Me.tbCategory = New System.Windows.Forms.TextBox()
        Me.tbVATRate = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnFinished = New System.Windows.Forms.Button()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.CheckBoxVAT = New System.Windows.Forms.CheckBox()
        Me.CheckBoxPandL = New System.Windows.Forms.CheckBox()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Label3 = New System.Windows.Forms.Label()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'tbCategory
        '
        Me.tbCategory.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbCategory.Location = New System.Drawing.Point(111, 17)
        Me.tbCategory.MaxLength = 50
        Me.tbCategory.Name = "tbCategory"
        Me.tbCategory.Size = New System.Drawing.Size(268, 20)
        Me.tbCategory.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.tbCategory, "The Category name.")
        '
        'tbVATRate
        '
        Me.tbVATRate.AcceptsReturn = True
        Me.tbVATRate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbVATRate.Location = New System.Drawing.Point(111, 50)
        Me.tbVATRate.MaxLength = 5
        Me.tbVATRate.Name = "tbVATRate"
        Me.tbVATRate.Size = New System.Drawing.Size(33, 20)
        Me.tbVATRate.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.tbVATRate, "The VAT rate for this category.")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(54, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(55, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Category :"
        Me.ToolTip1.SetToolTip(Me.Label1, "The Category name.")
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(49, 53)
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
        Me.btnCancel.Location = New System.Drawing.Point(129, 155)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Cancel"
        Me.ToolTip1.SetToolTip(Me.btnCancel, "Close this window and disregard any changes made.")
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'btnFinished
        '
        Me.btnFinished.BackColor = System.Drawing.Color.LightGreen
        Me.btnFinished.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnFinished.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFinished.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFinished.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnFinished.Location = New System.Drawing.Point(233, 155)
        Me.btnFinished.Name = "btnFinished"
        Me.btnFinished.Size = New System.Drawing.Size(75, 23)
        Me.btnFinished.TabIndex = 5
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
        'CheckBoxVAT
        '
        Me.CheckBoxVAT.AutoSize = True
        Me.CheckBoxVAT.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CheckBoxVAT.Location = New System.Drawing.Point(111, 82)
        Me.CheckBoxVAT.Name = "CheckBoxVAT"
        Me.CheckBoxVAT.Size = New System.Drawing.Size(130, 17)
        Me.CheckBoxVAT.TabIndex = 2
        Me.CheckBoxVAT.Text = "Include on VAT report."
        Me.ToolTip1.SetToolTip(Me.CheckBoxVAT, "Tick this box to include this category on the VAT report.")
        Me.CheckBoxVAT.UseVisualStyleBackColor = True
        '
        'CheckBoxPandL
        '
        Me.CheckBoxPandL.AutoSize = True
        Me.CheckBoxPandL.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CheckBoxPandL.Location = New System.Drawing.Point(111, 109)
        Me.CheckBoxPandL.Name = "CheckBoxPandL"
        Me.CheckBoxPandL.Size = New System.Drawing.Size(179, 17)
        Me.CheckBoxPandL.TabIndex = 3
        Me.CheckBoxPandL.Text = "Include on Profit and Loss report."
        Me.ToolTip1.SetToolTip(Me.CheckBoxPandL, "Tick this box to include this category on the Profit and Loss report.")
        Me.CheckBoxPandL.UseVisualStyleBackColor = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 200)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(436, 22)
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
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(147, 52)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(15, 13)
        Me.Label3.TabIndex = 76
        Me.Label3.Text = "%"
        '
        'fmCategory
        '
        Me.AcceptButton = Me.btnFinished
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(436, 222)
        Me.ControlBox = False
        Me.Controls.Add(Me.CheckBoxPandL)
        Me.Controls.Add(Me.CheckBoxVAT)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnFinished)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.tbVATRate)
        Me.Controls.Add(Me.tbCategory)
        Me.DataBindings.Add(New System.Windows.Forms.Binding("Location", My.MySettings.Default, "fmCategoryLocation", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Location = My.MySettings.Default.fmCategoryLocation
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fmCategory"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Category"
        Me.ToolTip1.SetToolTip(Me, " ")
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tbCategory As TextBox
    Friend WithEvents tbVATRate As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents btnCancel As Button
    Friend WithEvents btnFinished As Button
    Friend WithEvents ErrorProvider1 As ErrorProvider
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As ToolStripStatusLabel
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents Label3 As Label
    Friend WithEvents CheckBoxVAT As CheckBox
    Friend WithEvents CheckBoxPandL As CheckBox
End Class
