<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fmWarranty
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
        Me.btnFinished = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblCompany = New System.Windows.Forms.Label()
        Me.lblRetail = New System.Windows.Forms.Label()
        Me.lblCost = New System.Windows.Forms.Label()
        Me.tbWarrantyType = New System.Windows.Forms.TextBox()
        Me.tbRetail = New System.Windows.Forms.TextBox()
        Me.tbCost = New System.Windows.Forms.TextBox()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.combCompany = New System.Windows.Forms.ComboBox()
        Me.chbxVAT = New System.Windows.Forms.CheckBox()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolTip2 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnFinished
        '
        Me.btnFinished.BackColor = System.Drawing.Color.LightGreen
        Me.btnFinished.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFinished.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnFinished.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFinished.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFinished.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnFinished.Location = New System.Drawing.Point(263, 193)
        Me.btnFinished.Name = "btnFinished"
        Me.btnFinished.Size = New System.Drawing.Size(75, 23)
        Me.btnFinished.TabIndex = 4
        Me.btnFinished.Text = "Finished"
        Me.ToolTip1.SetToolTip(Me.btnFinished, "Save changes made and close window.")
        Me.ToolTip2.SetToolTip(Me.btnFinished, "Save changes made and close window.")
        Me.btnFinished.UseVisualStyleBackColor = False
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
        Me.btnCancel.Location = New System.Drawing.Point(107, 193)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Cancel"
        Me.ToolTip1.SetToolTip(Me.btnCancel, "Cancel changes made and close window.")
        Me.ToolTip2.SetToolTip(Me.btnCancel, "Cancel changes made and close window.")
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(22, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(83, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Warranty Type :"
        Me.ToolTip1.SetToolTip(Me.Label1, "Description of the warranty type.")
        '
        'lblCompany
        '
        Me.lblCompany.AutoSize = True
        Me.lblCompany.Location = New System.Drawing.Point(48, 58)
        Me.lblCompany.Name = "lblCompany"
        Me.lblCompany.Size = New System.Drawing.Size(57, 13)
        Me.lblCompany.TabIndex = 3
        Me.lblCompany.Text = "Company :"
        Me.ToolTip1.SetToolTip(Me.lblCompany, "The company supplying the warranty.")
        '
        'lblRetail
        '
        Me.lblRetail.AutoSize = True
        Me.lblRetail.Location = New System.Drawing.Point(38, 94)
        Me.lblRetail.Name = "lblRetail"
        Me.lblRetail.Size = New System.Drawing.Size(67, 13)
        Me.lblRetail.TabIndex = 4
        Me.lblRetail.Text = "Retail Price :"
        Me.ToolTip1.SetToolTip(Me.lblRetail, "The price charged for the warranty (including VAT)")
        '
        'lblCost
        '
        Me.lblCost.AutoSize = True
        Me.lblCost.Location = New System.Drawing.Point(44, 126)
        Me.lblCost.Name = "lblCost"
        Me.lblCost.Size = New System.Drawing.Size(61, 13)
        Me.lblCost.TabIndex = 5
        Me.lblCost.Text = "Cost Price :"
        Me.ToolTip1.SetToolTip(Me.lblCost, "The cost to the dealer for the warranty (including VAT).")
        '
        'tbWarrantyType
        '
        Me.tbWarrantyType.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbWarrantyType.Location = New System.Drawing.Point(107, 20)
        Me.tbWarrantyType.MaxLength = 50
        Me.tbWarrantyType.Name = "tbWarrantyType"
        Me.tbWarrantyType.Size = New System.Drawing.Size(274, 20)
        Me.tbWarrantyType.TabIndex = 0
        Me.ToolTip2.SetToolTip(Me.tbWarrantyType, "The description as it will appear on the sales invoice.")
        Me.ToolTip1.SetToolTip(Me.tbWarrantyType, "Description of the warranty type.")
        '
        'tbRetail
        '
        Me.tbRetail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbRetail.Location = New System.Drawing.Point(107, 91)
        Me.tbRetail.MaxLength = 12
        Me.tbRetail.Name = "tbRetail"
        Me.tbRetail.Size = New System.Drawing.Size(75, 20)
        Me.tbRetail.TabIndex = 2
        Me.tbRetail.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip2.SetToolTip(Me.tbRetail, "The price charged for the warranty (including VAT)")
        Me.ToolTip1.SetToolTip(Me.tbRetail, "The price charged for the warranty (including VAT)")
        '
        'tbCost
        '
        Me.tbCost.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbCost.Location = New System.Drawing.Point(107, 123)
        Me.tbCost.MaxLength = 12
        Me.tbCost.Name = "tbCost"
        Me.tbCost.Size = New System.Drawing.Size(75, 20)
        Me.tbCost.TabIndex = 3
        Me.tbCost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip2.SetToolTip(Me.tbCost, "The cost to the dealer for the warranty (including VAT).")
        Me.ToolTip1.SetToolTip(Me.tbCost, "The cost to the dealer for the warranty (including VAT).")
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'ToolTip1
        '
        Me.ToolTip1.AutomaticDelay = 0
        Me.ToolTip1.AutoPopDelay = 5000
        Me.ToolTip1.InitialDelay = 0
        Me.ToolTip1.ReshowDelay = 0
        '
        'combCompany
        '
        Me.combCompany.DropDownHeight = 800
        Me.combCompany.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.combCompany.FormattingEnabled = True
        Me.combCompany.IntegralHeight = False
        Me.combCompany.Location = New System.Drawing.Point(107, 55)
        Me.combCompany.MaxLength = 50
        Me.combCompany.Name = "combCompany"
        Me.combCompany.Size = New System.Drawing.Size(274, 21)
        Me.combCompany.Sorted = True
        Me.combCompany.TabIndex = 1
        Me.ToolTip2.SetToolTip(Me.combCompany, "Select the company from the drop down list or if it is a new one, just type it in" & _
        ".")
        Me.ToolTip1.SetToolTip(Me.combCompany, "Select the company from the drop down list or if it is a new one, just type it in" & _
        ".")
        '
        'chbxVAT
        '
        Me.chbxVAT.AutoSize = True
        Me.chbxVAT.Location = New System.Drawing.Point(107, 159)
        Me.chbxVAT.Name = "chbxVAT"
        Me.chbxVAT.Size = New System.Drawing.Size(251, 17)
        Me.chbxVAT.TabIndex = 77
        Me.chbxVAT.Text = "Tick this box if the Warranty Price includes VAT"
        Me.ToolTip1.SetToolTip(Me.chbxVAT, "Tick this box only when VAT applies to this warranty type.")
        Me.ToolTip2.SetToolTip(Me.chbxVAT, "Tick this box only when VAT applies to this warranty type.")
        Me.chbxVAT.UseVisualStyleBackColor = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 269)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(445, 22)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 11
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(10, 17)
        Me.ToolStripStatusLabel1.Text = " "
        '
        'fmWarranty
        '
        Me.AcceptButton = Me.btnFinished
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(445, 291)
        Me.ControlBox = False
        Me.Controls.Add(Me.chbxVAT)
        Me.Controls.Add(Me.combCompany)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.tbCost)
        Me.Controls.Add(Me.tbRetail)
        Me.Controls.Add(Me.tbWarrantyType)
        Me.Controls.Add(Me.lblCost)
        Me.Controls.Add(Me.lblRetail)
        Me.Controls.Add(Me.lblCompany)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnFinished)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(451, 297)
        Me.Name = "fmWarranty"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Warranty Form"
        Me.ToolTip1.SetToolTip(Me, " ")
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnFinished As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblCompany As System.Windows.Forms.Label
    Friend WithEvents lblRetail As System.Windows.Forms.Label
    Friend WithEvents lblCost As System.Windows.Forms.Label
    Friend WithEvents tbWarrantyType As System.Windows.Forms.TextBox
    Friend WithEvents tbRetail As System.Windows.Forms.TextBox
    Friend WithEvents tbCost As System.Windows.Forms.TextBox
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents combCompany As System.Windows.Forms.ComboBox
    Friend WithEvents chbxVAT As System.Windows.Forms.CheckBox
    Friend WithEvents ToolTip2 As System.Windows.Forms.ToolTip
End Class
