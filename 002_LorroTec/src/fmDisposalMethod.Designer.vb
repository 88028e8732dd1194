<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fmDisposalMethod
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
        Me.btnSave = New System.Windows.Forms.Button()
        Me.radbtnSold = New System.Windows.Forms.RadioButton()
        Me.radbtnRepossessed = New System.Windows.Forms.RadioButton()
        Me.radbtnDestroyed = New System.Windows.Forms.RadioButton()
        Me.radbtnStolen = New System.Windows.Forms.RadioButton()
        Me.SuspendLayout()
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
        Me.btnSave.Location = New System.Drawing.Point(183, 81)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 11
        Me.btnSave.Text = "Done"
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'radbtnSold
        '
        Me.radbtnSold.AutoSize = True
        Me.radbtnSold.Checked = True
        Me.radbtnSold.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.radbtnSold.Location = New System.Drawing.Point(38, 33)
        Me.radbtnSold.Name = "radbtnSold"
        Me.radbtnSold.Size = New System.Drawing.Size(45, 17)
        Me.radbtnSold.TabIndex = 12
        Me.radbtnSold.Text = "Sold"
        Me.radbtnSold.UseVisualStyleBackColor = True
        '
        'radbtnRepossessed
        '
        Me.radbtnRepossessed.AutoSize = True
        Me.radbtnRepossessed.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.radbtnRepossessed.Location = New System.Drawing.Point(302, 33)
        Me.radbtnRepossessed.Name = "radbtnRepossessed"
        Me.radbtnRepossessed.Size = New System.Drawing.Size(88, 17)
        Me.radbtnRepossessed.TabIndex = 13
        Me.radbtnRepossessed.Text = "Repossessed"
        Me.radbtnRepossessed.UseVisualStyleBackColor = True
        '
        'radbtnDestroyed
        '
        Me.radbtnDestroyed.AutoSize = True
        Me.radbtnDestroyed.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.radbtnDestroyed.Location = New System.Drawing.Point(199, 33)
        Me.radbtnDestroyed.Name = "radbtnDestroyed"
        Me.radbtnDestroyed.Size = New System.Drawing.Size(72, 17)
        Me.radbtnDestroyed.TabIndex = 14
        Me.radbtnDestroyed.Text = "Destroyed"
        Me.radbtnDestroyed.UseVisualStyleBackColor = True
        '
        'radbtnStolen
        '
        Me.radbtnStolen.AutoSize = True
        Me.radbtnStolen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.radbtnStolen.Location = New System.Drawing.Point(114, 33)
        Me.radbtnStolen.Name = "radbtnStolen"
        Me.radbtnStolen.Size = New System.Drawing.Size(54, 17)
        Me.radbtnStolen.TabIndex = 15
        Me.radbtnStolen.Text = "Stolen"
        Me.radbtnStolen.UseVisualStyleBackColor = True
        '
        'fmDisposalMethod
        '
        Me.AcceptButton = Me.btnSave
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(440, 151)
        Me.ControlBox = False
        Me.Controls.Add(Me.radbtnStolen)
        Me.Controls.Add(Me.radbtnDestroyed)
        Me.Controls.Add(Me.radbtnRepossessed)
        Me.Controls.Add(Me.radbtnSold)
        Me.Controls.Add(Me.btnSave)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "fmDisposalMethod"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Indicate method of disposal"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents btnSave As Button
    Friend WithEvents radbtnSold As RadioButton
    Friend WithEvents radbtnRepossessed As RadioButton
    Friend WithEvents radbtnDestroyed As RadioButton
    Friend WithEvents radbtnStolen As RadioButton
End Class
