<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fmRevalue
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fmRevalue))
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tbAmount = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblCurrentSIV = New System.Windows.Forms.Label()
        Me.radbtnDepreciation = New System.Windows.Forms.RadioButton()
        Me.radbtnOther = New System.Windows.Forms.RadioButton()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.tbReason = New System.Windows.Forms.TextBox()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.Color.Red
        Me.btnCancel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.btnCancel.Location = New System.Drawing.Point(191, 230)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 10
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
        Me.btnSave.Location = New System.Drawing.Point(295, 230)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 11
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Maroon
        Me.Label1.Location = New System.Drawing.Point(22, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(526, 72)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = resources.GetString("Label1.Text")
        '
        'tbAmount
        '
        Me.tbAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbAmount.Location = New System.Drawing.Point(192, 114)
        Me.tbAmount.MaxLength = 12
        Me.tbAmount.Name = "tbAmount"
        Me.tbAmount.Size = New System.Drawing.Size(106, 20)
        Me.tbAmount.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(109, 116)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(78, 13)
        Me.Label3.TabIndex = 35
        Me.Label3.Text = "New valuation:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(70, 139)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(117, 13)
        Me.Label2.TabIndex = 36
        Me.Label2.Text = "Reason for revaluation:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(95, 89)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(92, 17)
        Me.Label4.TabIndex = 37
        Me.Label4.Text = "Current SIV:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCurrentSIV
        '
        Me.lblCurrentSIV.AutoSize = True
        Me.lblCurrentSIV.Location = New System.Drawing.Point(189, 91)
        Me.lblCurrentSIV.Name = "lblCurrentSIV"
        Me.lblCurrentSIV.Size = New System.Drawing.Size(13, 13)
        Me.lblCurrentSIV.TabIndex = 38
        Me.lblCurrentSIV.Text = "0"
        '
        'radbtnDepreciation
        '
        Me.radbtnDepreciation.AutoSize = True
        Me.radbtnDepreciation.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.radbtnDepreciation.Location = New System.Drawing.Point(192, 137)
        Me.radbtnDepreciation.Name = "radbtnDepreciation"
        Me.radbtnDepreciation.Size = New System.Drawing.Size(84, 17)
        Me.radbtnDepreciation.TabIndex = 1
        Me.radbtnDepreciation.TabStop = True
        Me.radbtnDepreciation.Text = "Depreciation"
        Me.radbtnDepreciation.UseVisualStyleBackColor = True
        '
        'radbtnOther
        '
        Me.radbtnOther.AutoSize = True
        Me.radbtnOther.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.radbtnOther.Location = New System.Drawing.Point(192, 160)
        Me.radbtnOther.Name = "radbtnOther"
        Me.radbtnOther.Size = New System.Drawing.Size(50, 17)
        Me.radbtnOther.TabIndex = 2
        Me.radbtnOther.TabStop = True
        Me.radbtnOther.Text = "Other"
        Me.radbtnOther.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(275, 139)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(215, 13)
        Me.Label5.TabIndex = 41
        Me.Label5.Text = "(e.g., more than 3 months since last valued.)"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(242, 162)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(177, 13)
        Me.Label6.TabIndex = 42
        Me.Label6.Text = "(e.g., damaged since last valuation.)"
        '
        'tbReason
        '
        Me.tbReason.AcceptsReturn = True
        Me.tbReason.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbReason.Location = New System.Drawing.Point(192, 183)
        Me.tbReason.Name = "tbReason"
        Me.tbReason.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tbReason.Size = New System.Drawing.Size(309, 20)
        Me.tbReason.TabIndex = 3
        Me.tbReason.Visible = False
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'fmRevalue
        '
        Me.AcceptButton = Me.btnSave
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(560, 284)
        Me.ControlBox = False
        Me.Controls.Add(Me.tbReason)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.radbtnOther)
        Me.Controls.Add(Me.radbtnDepreciation)
        Me.Controls.Add(Me.lblCurrentSIV)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.tbAmount)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.Name = "fmRevalue"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "fmRevalue"
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnCancel As Button
    Friend WithEvents btnSave As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents tbAmount As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents lblCurrentSIV As Label
    Friend WithEvents radbtnDepreciation As RadioButton
    Friend WithEvents radbtnOther As RadioButton
    Friend WithEvents Label5 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents tbReason As TextBox
    Friend WithEvents ErrorProvider1 As ErrorProvider
End Class
