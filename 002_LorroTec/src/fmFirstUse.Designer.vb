<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fmFirstUse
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fmFirstUse))
        Me.btnContinue = New System.Windows.Forms.Button()
        Me.radbtnNewUser = New System.Windows.Forms.RadioButton()
        Me.radbtnHasData = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.radbtnHasBackup = New System.Windows.Forms.RadioButton()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnContinue
        '
        Me.btnContinue.BackColor = System.Drawing.Color.Green
        Me.btnContinue.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnContinue.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnContinue.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnContinue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnContinue.ForeColor = System.Drawing.Color.White
        Me.btnContinue.Location = New System.Drawing.Point(263, 173)
        Me.btnContinue.Name = "btnContinue"
        Me.btnContinue.Size = New System.Drawing.Size(75, 23)
        Me.btnContinue.TabIndex = 0
        Me.btnContinue.Text = "Continue"
        Me.btnContinue.UseVisualStyleBackColor = False
        '
        'radbtnNewUser
        '
        Me.radbtnNewUser.AutoSize = True
        Me.radbtnNewUser.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.radbtnNewUser.Location = New System.Drawing.Point(29, 13)
        Me.radbtnNewUser.Name = "radbtnNewUser"
        Me.radbtnNewUser.Size = New System.Drawing.Size(149, 17)
        Me.radbtnNewUser.TabIndex = 1
        Me.radbtnNewUser.TabStop = True
        Me.radbtnNewUser.Text = "I am a new (first time) user."
        Me.radbtnNewUser.UseVisualStyleBackColor = True
        '
        'radbtnHasData
        '
        Me.radbtnHasData.AutoSize = True
        Me.radbtnHasData.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.radbtnHasData.Location = New System.Drawing.Point(29, 36)
        Me.radbtnHasData.Name = "radbtnHasData"
        Me.radbtnHasData.Size = New System.Drawing.Size(341, 17)
        Me.radbtnHasData.TabIndex = 2
        Me.radbtnHasData.TabStop = True
        Me.radbtnHasData.Text = "I want to open a currently in use data file (NOT a previous back up)"
        Me.radbtnHasData.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Maroon
        Me.Label1.Location = New System.Drawing.Point(144, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(217, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Please make a selection to continue."
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.radbtnHasBackup)
        Me.Panel1.Controls.Add(Me.radbtnHasData)
        Me.Panel1.Controls.Add(Me.radbtnNewUser)
        Me.Panel1.Location = New System.Drawing.Point(53, 43)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(399, 98)
        Me.Panel1.TabIndex = 4
        '
        'radbtnHasBackup
        '
        Me.radbtnHasBackup.AutoSize = True
        Me.radbtnHasBackup.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.radbtnHasBackup.Location = New System.Drawing.Point(29, 59)
        Me.radbtnHasBackup.Name = "radbtnHasBackup"
        Me.radbtnHasBackup.Size = New System.Drawing.Size(245, 17)
        Me.radbtnHasBackup.TabIndex = 3
        Me.radbtnHasBackup.TabStop = True
        Me.radbtnHasBackup.Text = "I want to open a previously backed up data file"
        Me.radbtnHasBackup.UseVisualStyleBackColor = True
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
        Me.btnCancel.Location = New System.Drawing.Point(167, 173)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'fmFirstUse
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(504, 227)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnContinue)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fmFirstUse"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Welcome to the MTA Motor Trader system.  Version x.0.0.1"
        Me.TopMost = True
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents btnContinue As Button
    Friend WithEvents radbtnNewUser As RadioButton
    Friend WithEvents radbtnHasData As RadioButton
    Friend WithEvents Label1 As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents btnCancel As Button
    Friend WithEvents radbtnHasBackup As RadioButton
End Class
