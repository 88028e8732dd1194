<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fmAdditionalDetails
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.radbtnInsurance = New System.Windows.Forms.RadioButton()
        Me.radbtnCheckMOTHistory = New System.Windows.Forms.RadioButton()
        Me.radbtnCheckMOTStatus = New System.Windows.Forms.RadioButton()
        Me.btnCloseWindow = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.radbtnInsurance)
        Me.GroupBox1.Controls.Add(Me.radbtnCheckMOTHistory)
        Me.GroupBox1.Controls.Add(Me.radbtnCheckMOTStatus)
        Me.GroupBox1.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox1.Location = New System.Drawing.Point(25, 21)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(284, 109)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Selet an option to continue."
        '
        'radbtnInsurance
        '
        Me.radbtnInsurance.AutoSize = True
        Me.radbtnInsurance.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.radbtnInsurance.ForeColor = System.Drawing.SystemColors.ControlText
        Me.radbtnInsurance.Location = New System.Drawing.Point(36, 76)
        Me.radbtnInsurance.Name = "radbtnInsurance"
        Me.radbtnInsurance.Size = New System.Drawing.Size(204, 17)
        Me.radbtnInsurance.TabIndex = 3
        Me.radbtnInsurance.Text = "Check for Current Vehicle Insurance..."
        Me.radbtnInsurance.UseVisualStyleBackColor = True
        '
        'radbtnCheckMOTHistory
        '
        Me.radbtnCheckMOTHistory.AutoSize = True
        Me.radbtnCheckMOTHistory.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.radbtnCheckMOTHistory.ForeColor = System.Drawing.SystemColors.ControlText
        Me.radbtnCheckMOTHistory.Location = New System.Drawing.Point(36, 53)
        Me.radbtnCheckMOTHistory.Name = "radbtnCheckMOTHistory"
        Me.radbtnCheckMOTHistory.Size = New System.Drawing.Size(126, 17)
        Me.radbtnCheckMOTHistory.TabIndex = 1
        Me.radbtnCheckMOTHistory.TabStop = True
        Me.radbtnCheckMOTHistory.Text = "Check MOT History..."
        Me.radbtnCheckMOTHistory.UseVisualStyleBackColor = True
        '
        'radbtnCheckMOTStatus
        '
        Me.radbtnCheckMOTStatus.AutoSize = True
        Me.radbtnCheckMOTStatus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.radbtnCheckMOTStatus.ForeColor = System.Drawing.SystemColors.ControlText
        Me.radbtnCheckMOTStatus.Location = New System.Drawing.Point(36, 30)
        Me.radbtnCheckMOTStatus.Name = "radbtnCheckMOTStatus"
        Me.radbtnCheckMOTStatus.Size = New System.Drawing.Size(151, 17)
        Me.radbtnCheckMOTStatus.TabIndex = 0
        Me.radbtnCheckMOTStatus.Text = "Check if a vehicle is taxed."
        Me.radbtnCheckMOTStatus.UseVisualStyleBackColor = True
        '
        'btnCloseWindow
        '
        Me.btnCloseWindow.BackColor = System.Drawing.Color.Red
        Me.btnCloseWindow.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCloseWindow.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCloseWindow.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnCloseWindow.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCloseWindow.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCloseWindow.ForeColor = System.Drawing.Color.White
        Me.btnCloseWindow.Location = New System.Drawing.Point(114, 148)
        Me.btnCloseWindow.Name = "btnCloseWindow"
        Me.btnCloseWindow.Size = New System.Drawing.Size(107, 23)
        Me.btnCloseWindow.TabIndex = 0
        Me.btnCloseWindow.Text = "Close Window"
        Me.btnCloseWindow.UseVisualStyleBackColor = False
        '
        'fmAdditionalDetails
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCloseWindow
        Me.ClientSize = New System.Drawing.Size(334, 188)
        Me.Controls.Add(Me.btnCloseWindow)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fmAdditionalDetails"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Additional Details."
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupBox1 As Windows.Forms.GroupBox
    Friend WithEvents radbtnInsurance As Windows.Forms.RadioButton
    Friend WithEvents radbtnCheckMOTHistory As Windows.Forms.RadioButton
    Friend WithEvents radbtnCheckMOTStatus As Windows.Forms.RadioButton
    Friend WithEvents btnCloseWindow As Windows.Forms.Button
End Class
