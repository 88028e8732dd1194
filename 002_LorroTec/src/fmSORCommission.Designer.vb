<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fmSORCommission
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
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnFinished = New System.Windows.Forms.Button()
        Me.lblEnterCommission = New System.Windows.Forms.Label()
        Me.tbRate = New System.Windows.Forms.TextBox()
        Me.lblPerCent = New System.Windows.Forms.Label()
        Me.radbtnFixedFee = New System.Windows.Forms.RadioButton()
        Me.radbtnRate = New System.Windows.Forms.RadioButton()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblFixedFeeAmount = New System.Windows.Forms.Label()
        Me.tbFeeAmount = New System.Windows.Forms.TextBox()
        Me.radbtnFixedPrice = New System.Windows.Forms.RadioButton()
        Me.tbPrice = New System.Windows.Forms.TextBox()
        Me.lblFixedPrice = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.Color.Red
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.ForeColor = System.Drawing.Color.White
        Me.btnCancel.Location = New System.Drawing.Point(187, 230)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.TabStop = False
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'btnFinished
        '
        Me.btnFinished.BackColor = System.Drawing.Color.Green
        Me.btnFinished.Enabled = False
        Me.btnFinished.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnFinished.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFinished.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFinished.ForeColor = System.Drawing.Color.White
        Me.btnFinished.Location = New System.Drawing.Point(310, 230)
        Me.btnFinished.Name = "btnFinished"
        Me.btnFinished.Size = New System.Drawing.Size(75, 23)
        Me.btnFinished.TabIndex = 1
        Me.btnFinished.TabStop = False
        Me.btnFinished.Text = "Done"
        Me.btnFinished.UseVisualStyleBackColor = False
        '
        'lblEnterCommission
        '
        Me.lblEnterCommission.Enabled = False
        Me.lblEnterCommission.Location = New System.Drawing.Point(43, 152)
        Me.lblEnterCommission.Name = "lblEnterCommission"
        Me.lblEnterCommission.Size = New System.Drawing.Size(401, 23)
        Me.lblEnterCommission.TabIndex = 6
        Me.lblEnterCommission.Text = "Enter the commission rate agreed with the supplier."
        Me.lblEnterCommission.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbRate
        '
        Me.tbRate.Enabled = False
        Me.tbRate.Location = New System.Drawing.Point(378, 154)
        Me.tbRate.MaxLength = 2
        Me.tbRate.Name = "tbRate"
        Me.tbRate.Size = New System.Drawing.Size(21, 20)
        Me.tbRate.TabIndex = 0
        Me.tbRate.TabStop = False
        '
        'lblPerCent
        '
        Me.lblPerCent.AutoSize = True
        Me.lblPerCent.Enabled = False
        Me.lblPerCent.Location = New System.Drawing.Point(400, 157)
        Me.lblPerCent.Name = "lblPerCent"
        Me.lblPerCent.Size = New System.Drawing.Size(15, 13)
        Me.lblPerCent.TabIndex = 8
        Me.lblPerCent.Text = "%"
        '
        'radbtnFixedFee
        '
        Me.radbtnFixedFee.AutoSize = True
        Me.radbtnFixedFee.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.radbtnFixedFee.Location = New System.Drawing.Point(207, 99)
        Me.radbtnFixedFee.Name = "radbtnFixedFee"
        Me.radbtnFixedFee.Size = New System.Drawing.Size(68, 17)
        Me.radbtnFixedFee.TabIndex = 11
        Me.radbtnFixedFee.Text = "Fixed fee"
        Me.radbtnFixedFee.UseVisualStyleBackColor = True
        '
        'radbtnRate
        '
        Me.radbtnRate.AutoSize = True
        Me.radbtnRate.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.radbtnRate.Location = New System.Drawing.Point(330, 99)
        Me.radbtnRate.Name = "radbtnRate"
        Me.radbtnRate.Size = New System.Drawing.Size(48, 17)
        Me.radbtnRate.TabIndex = 12
        Me.radbtnRate.Text = "Rate"
        Me.radbtnRate.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(29, 101)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(150, 13)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "Select the option that applies:-"
        '
        'lblFixedFeeAmount
        '
        Me.lblFixedFeeAmount.AutoSize = True
        Me.lblFixedFeeAmount.Enabled = False
        Me.lblFixedFeeAmount.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFixedFeeAmount.Location = New System.Drawing.Point(120, 128)
        Me.lblFixedFeeAmount.Name = "lblFixedFeeAmount"
        Me.lblFixedFeeAmount.Size = New System.Drawing.Size(91, 13)
        Me.lblFixedFeeAmount.TabIndex = 14
        Me.lblFixedFeeAmount.Text = "Fixed fee amount:"
        '
        'tbFeeAmount
        '
        Me.tbFeeAmount.Enabled = False
        Me.tbFeeAmount.Location = New System.Drawing.Point(253, 125)
        Me.tbFeeAmount.Name = "tbFeeAmount"
        Me.tbFeeAmount.Size = New System.Drawing.Size(65, 20)
        Me.tbFeeAmount.TabIndex = 15
        Me.tbFeeAmount.TabStop = False
        '
        'radbtnFixedPrice
        '
        Me.radbtnFixedPrice.AutoSize = True
        Me.radbtnFixedPrice.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.radbtnFixedPrice.Location = New System.Drawing.Point(451, 99)
        Me.radbtnFixedPrice.Name = "radbtnFixedPrice"
        Me.radbtnFixedPrice.Size = New System.Drawing.Size(76, 17)
        Me.radbtnFixedPrice.TabIndex = 16
        Me.radbtnFixedPrice.Text = "Fixed price"
        Me.radbtnFixedPrice.UseVisualStyleBackColor = True
        '
        'tbPrice
        '
        Me.tbPrice.Enabled = False
        Me.tbPrice.Location = New System.Drawing.Point(253, 185)
        Me.tbPrice.Name = "tbPrice"
        Me.tbPrice.Size = New System.Drawing.Size(65, 20)
        Me.tbPrice.TabIndex = 18
        Me.tbPrice.TabStop = False
        '
        'lblFixedPrice
        '
        Me.lblFixedPrice.AutoSize = True
        Me.lblFixedPrice.Enabled = False
        Me.lblFixedPrice.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFixedPrice.Location = New System.Drawing.Point(120, 188)
        Me.lblFixedPrice.Name = "lblFixedPrice"
        Me.lblFixedPrice.Size = New System.Drawing.Size(99, 13)
        Me.lblFixedPrice.TabIndex = 17
        Me.lblFixedPrice.Text = "Fixed price amount:"
        '
        'Label2
        '
        Me.Label2.ForeColor = System.Drawing.Color.Maroon
        Me.Label2.Location = New System.Drawing.Point(29, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(423, 17)
        Me.Label2.TabIndex = 19
        Me.Label2.Text = "There are three options for this sale or return agreement."
        '
        'Label3
        '
        Me.Label3.ForeColor = System.Drawing.Color.Maroon
        Me.Label3.Location = New System.Drawing.Point(29, 33)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(423, 17)
        Me.Label3.TabIndex = 20
        Me.Label3.Text = "Option 1: The seller agrees to pay the dealer a fixed fee for selling the car for " &
    "them."
        '
        'Label4
        '
        Me.Label4.ForeColor = System.Drawing.Color.Maroon
        Me.Label4.Location = New System.Drawing.Point(29, 50)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(446, 17)
        Me.Label4.TabIndex = 21
        Me.Label4.Text = "Option 2: The seller agrees to pay a percentage of the selling price of the car t" &
    "o the dealer."
        '
        'Label6
        '
        Me.Label6.ForeColor = System.Drawing.Color.Maroon
        Me.Label6.Location = New System.Drawing.Point(29, 67)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(529, 17)
        Me.Label6.TabIndex = 22
        Me.Label6.Text = "Option 3: The dealer agrees to pay the supplier a fixed amount, irrespective of th" &
    "e selling price of the vehicle."
        '
        'fmSORCommission
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(573, 273)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.tbPrice)
        Me.Controls.Add(Me.lblFixedPrice)
        Me.Controls.Add(Me.radbtnFixedPrice)
        Me.Controls.Add(Me.tbFeeAmount)
        Me.Controls.Add(Me.lblFixedFeeAmount)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.radbtnRate)
        Me.Controls.Add(Me.radbtnFixedFee)
        Me.Controls.Add(Me.tbRate)
        Me.Controls.Add(Me.lblPerCent)
        Me.Controls.Add(Me.lblEnterCommission)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnFinished)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "fmSORCommission"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Set the terms of the Sale or Return Agreement."
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnCancel As Button
    Friend WithEvents btnFinished As Button
    Friend WithEvents lblEnterCommission As Label
    Friend WithEvents tbRate As TextBox
    Friend WithEvents lblPerCent As Label
    Friend WithEvents radbtnFixedFee As RadioButton
    Friend WithEvents radbtnRate As RadioButton
    Friend WithEvents Label5 As Label
    Friend WithEvents lblFixedFeeAmount As Label
    Friend WithEvents tbFeeAmount As TextBox
    Friend WithEvents radbtnFixedPrice As RadioButton
    Friend WithEvents tbPrice As TextBox
    Friend WithEvents lblFixedPrice As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label6 As Label
End Class
