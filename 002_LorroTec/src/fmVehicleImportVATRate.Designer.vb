<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fmVehicleImportVATRate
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
        Me.CheckBoxClaimingBack = New System.Windows.Forms.CheckBox()
        Me.CheckBoxNOTClaimingVAT = New System.Windows.Forms.CheckBox()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.RadioButtonVATMargin = New System.Windows.Forms.RadioButton()
        Me.RadioButtonVATQalifying = New System.Windows.Forms.RadioButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'CheckBoxClaimingBack
        '
        Me.CheckBoxClaimingBack.AutoSize = True
        Me.CheckBoxClaimingBack.Location = New System.Drawing.Point(32, 24)
        Me.CheckBoxClaimingBack.Name = "CheckBoxClaimingBack"
        Me.CheckBoxClaimingBack.Size = New System.Drawing.Size(386, 17)
        Me.CheckBoxClaimingBack.TabIndex = 0
        Me.CheckBoxClaimingBack.Text = "Tick this box if you are claiming back VAT paid in another EC Member State."
        Me.CheckBoxClaimingBack.UseVisualStyleBackColor = True
        '
        'CheckBoxNOTClaimingVAT
        '
        Me.CheckBoxNOTClaimingVAT.AutoSize = True
        Me.CheckBoxNOTClaimingVAT.Location = New System.Drawing.Point(32, 122)
        Me.CheckBoxNOTClaimingVAT.Name = "CheckBoxNOTClaimingVAT"
        Me.CheckBoxNOTClaimingVAT.Size = New System.Drawing.Size(414, 17)
        Me.CheckBoxNOTClaimingVAT.TabIndex = 3
        Me.CheckBoxNOTClaimingVAT.Text = "Tick this box is you are NOT claiming back VAT paid in another EC Member State."
        Me.CheckBoxNOTClaimingVAT.UseVisualStyleBackColor = True
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(112, 209)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(283, 13)
        Me.LinkLabel1.TabIndex = 4
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Advice on how to import a vehicle into the United Kingdom"
        '
        'RadioButtonVATMargin
        '
        Me.RadioButtonVATMargin.AutoSize = True
        Me.RadioButtonVATMargin.Enabled = False
        Me.RadioButtonVATMargin.Location = New System.Drawing.Point(32, 48)
        Me.RadioButtonVATMargin.Name = "RadioButtonVATMargin"
        Me.RadioButtonVATMargin.Size = New System.Drawing.Size(123, 17)
        Me.RadioButtonVATMargin.TabIndex = 5
        Me.RadioButtonVATMargin.TabStop = True
        Me.RadioButtonVATMargin.Text = "VAT Margin Scheme"
        Me.RadioButtonVATMargin.UseVisualStyleBackColor = True
        '
        'RadioButtonVATQalifying
        '
        Me.RadioButtonVATQalifying.AutoSize = True
        Me.RadioButtonVATQalifying.Enabled = False
        Me.RadioButtonVATQalifying.Location = New System.Drawing.Point(192, 48)
        Me.RadioButtonVATQalifying.Name = "RadioButtonVATQalifying"
        Me.RadioButtonVATQalifying.Size = New System.Drawing.Size(95, 17)
        Me.RadioButtonVATQalifying.TabIndex = 6
        Me.RadioButtonVATQalifying.TabStop = True
        Me.RadioButtonVATQalifying.Text = "VAT Qualifying"
        Me.RadioButtonVATQalifying.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Black
        Me.Panel1.Location = New System.Drawing.Point(153, 93)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(200, 1)
        Me.Panel1.TabIndex = 8
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.Color.Red
        Me.btnCancel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Abort
        Me.btnCancel.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.btnCancel.Location = New System.Drawing.Point(166, 161)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 11
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.Color.Green
        Me.btnSave.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSave.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnSave.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.btnSave.Location = New System.Drawing.Point(266, 161)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 12
        Me.btnSave.Text = "Finished"
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'fmVehicleImportVATRate
        '
        Me.AcceptButton = Me.btnSave
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(507, 250)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.RadioButtonVATQalifying)
        Me.Controls.Add(Me.RadioButtonVATMargin)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.CheckBoxNOTClaimingVAT)
        Me.Controls.Add(Me.CheckBoxClaimingBack)
        Me.Name = "fmVehicleImportVATRate"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Import a vehicle from another EC Member State"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents CheckBoxClaimingBack As CheckBox
    Friend WithEvents CheckBoxNOTClaimingVAT As CheckBox
    Friend WithEvents LinkLabel1 As LinkLabel
    Friend WithEvents RadioButtonVATMargin As RadioButton
    Friend WithEvents RadioButtonVATQalifying As RadioButton
    Friend WithEvents Panel1 As Panel
    Friend WithEvents btnCancel As Button
    Friend WithEvents btnSave As Button
End Class
