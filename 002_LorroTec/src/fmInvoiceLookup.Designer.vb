<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fmInvoiceLookup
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
        Me.tbRegistration = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.tbMileage = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnLookup = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.tbFuel = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.tbEngineNo = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.tbVIN = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.tbcc = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.cboxColour = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.tbModel = New System.Windows.Forms.TextBox
        Me.tbMake = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.btnDone = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.Label10 = New System.Windows.Forms.Label
        Me.tbDescription = New System.Windows.Forms.TextBox
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'tbRegistration
        '
        Me.tbRegistration.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbRegistration.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbRegistration.Location = New System.Drawing.Point(157, 28)
        Me.tbRegistration.Name = "tbRegistration"
        Me.tbRegistration.Size = New System.Drawing.Size(66, 20)
        Me.tbRegistration.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(90, 31)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(66, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Registration:"
        '
        'tbMileage
        '
        Me.tbMileage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbMileage.Location = New System.Drawing.Point(292, 28)
        Me.tbMileage.Name = "tbMileage"
        Me.tbMileage.Size = New System.Drawing.Size(66, 20)
        Me.tbMileage.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(243, 31)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(47, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Mileage:"
        '
        'btnLookup
        '
        Me.btnLookup.BackColor = System.Drawing.Color.Azure
        Me.btnLookup.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnLookup.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLookup.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLookup.ForeColor = System.Drawing.Color.Black
        Me.btnLookup.Location = New System.Drawing.Point(408, 26)
        Me.btnLookup.Name = "btnLookup"
        Me.btnLookup.Size = New System.Drawing.Size(66, 23)
        Me.btnLookup.TabIndex = 3
        Me.btnLookup.Text = "Lookup"
        Me.btnLookup.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.tbFuel)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.tbEngineNo)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.tbVIN)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.tbcc)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.cboxColour)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.tbModel)
        Me.GroupBox1.Controls.Add(Me.tbMake)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(27, 66)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(517, 100)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(338, 71)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(30, 13)
        Me.Label9.TabIndex = 21
        Me.Label9.Text = "Fuel:"
        '
        'tbFuel
        '
        Me.tbFuel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbFuel.Location = New System.Drawing.Point(369, 67)
        Me.tbFuel.Name = "tbFuel"
        Me.tbFuel.Size = New System.Drawing.Size(128, 20)
        Me.tbFuel.TabIndex = 6
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(308, 44)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(60, 13)
        Me.Label8.TabIndex = 19
        Me.Label8.Text = "Engine No:"
        '
        'tbEngineNo
        '
        Me.tbEngineNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbEngineNo.Location = New System.Drawing.Point(369, 41)
        Me.tbEngineNo.Name = "tbEngineNo"
        Me.tbEngineNo.Size = New System.Drawing.Size(128, 20)
        Me.tbEngineNo.TabIndex = 5
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(340, 18)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(28, 13)
        Me.Label7.TabIndex = 17
        Me.Label7.Text = "VIN:"
        '
        'tbVIN
        '
        Me.tbVIN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbVIN.Location = New System.Drawing.Point(369, 15)
        Me.tbVIN.Name = "tbVIN"
        Me.tbVIN.Size = New System.Drawing.Size(128, 20)
        Me.tbVIN.TabIndex = 4
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(172, 71)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(22, 13)
        Me.Label6.TabIndex = 15
        Me.Label6.Text = "cc:"
        '
        'tbcc
        '
        Me.tbcc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbcc.Location = New System.Drawing.Point(197, 67)
        Me.tbcc.Name = "tbcc"
        Me.tbcc.Size = New System.Drawing.Size(37, 20)
        Me.tbcc.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(15, 71)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(40, 13)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "Colour:"
        '
        'cboxColour
        '
        Me.cboxColour.DropDownWidth = 80
        Me.cboxColour.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cboxColour.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxColour.FormattingEnabled = True
        Me.cboxColour.Items.AddRange(New Object() {"Black", "Metallic Black", "Blue", "Metallic Blue", "Brown", "Metallic Brown", "Gold", "Metallic Gold", "Green", "Metallic Green", "Grey", "Metallic Grey", "Maroon", "Metallic Maroon", "Navy ", "Metallic Navy", "Orange", "Metallic Orange", "Pink", "Metallic Pink", "Red", "Metallic Red", "Silver", "Metallic Silver", "White", "Metallic White", "Yellow", "Metallic Yellow"})
        Me.cboxColour.Location = New System.Drawing.Point(58, 68)
        Me.cboxColour.Name = "cboxColour"
        Me.cboxColour.Size = New System.Drawing.Size(96, 21)
        Me.cboxColour.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(18, 44)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(39, 13)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Model:"
        '
        'tbModel
        '
        Me.tbModel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbModel.Location = New System.Drawing.Point(58, 41)
        Me.tbModel.Name = "tbModel"
        Me.tbModel.Size = New System.Drawing.Size(176, 20)
        Me.tbModel.TabIndex = 1
        '
        'tbMake
        '
        Me.tbMake.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbMake.Location = New System.Drawing.Point(58, 15)
        Me.tbMake.Name = "tbMake"
        Me.tbMake.Size = New System.Drawing.Size(176, 20)
        Me.tbMake.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(20, 18)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(37, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Make:"
        '
        'btnDone
        '
        Me.btnDone.BackColor = System.Drawing.Color.Green
        Me.btnDone.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDone.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnDone.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnDone.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDone.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDone.ForeColor = System.Drawing.Color.White
        Me.btnDone.Location = New System.Drawing.Point(310, 305)
        Me.btnDone.Name = "btnDone"
        Me.btnDone.Size = New System.Drawing.Size(75, 23)
        Me.btnDone.TabIndex = 0
        Me.btnDone.Text = "Done"
        Me.btnDone.UseVisualStyleBackColor = False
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
        Me.btnCancel.Location = New System.Drawing.Point(190, 305)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(24, 185)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(212, 13)
        Me.Label10.TabIndex = 6
        Me.Label10.Text = "Description on invoice (amend if necessary)"
        '
        'tbDescription
        '
        Me.tbDescription.Location = New System.Drawing.Point(27, 202)
        Me.tbDescription.Multiline = True
        Me.tbDescription.Name = "tbDescription"
        Me.tbDescription.Size = New System.Drawing.Size(517, 81)
        Me.tbDescription.TabIndex = 7
        Me.tbDescription.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'fmInvoiceLookup
        '
        Me.AcceptButton = Me.btnDone
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(573, 351)
        Me.ControlBox = False
        Me.Controls.Add(Me.tbDescription)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.btnDone)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnLookup)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.tbMileage)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.tbRegistration)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "fmInvoiceLookup"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Vehicle Details"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tbRegistration As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tbMileage As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnLookup As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents tbMake As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tbModel As System.Windows.Forms.TextBox
    Friend WithEvents cboxColour As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tbcc As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents tbVIN As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents tbEngineNo As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents tbFuel As System.Windows.Forms.TextBox
    Friend WithEvents btnDone As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents tbDescription As System.Windows.Forms.TextBox
End Class
