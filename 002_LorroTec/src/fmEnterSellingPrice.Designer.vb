<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fmEnterSellingPrice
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fmEnterSellingPrice))
        Me.tbSellingPrice = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.radbtnTrade = New System.Windows.Forms.RadioButton()
        Me.radbtnRetail = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'tbSellingPrice
        '
        Me.tbSellingPrice.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbSellingPrice.Location = New System.Drawing.Point(246, 40)
        Me.tbSellingPrice.Name = "tbSellingPrice"
        Me.tbSellingPrice.Size = New System.Drawing.Size(100, 20)
        Me.tbSellingPrice.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(231, 43)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(13, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "$"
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
        Me.btnCancel.Location = New System.Drawing.Point(162, 108)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 14
        Me.btnCancel.TabStop = False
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
        Me.btnSave.Location = New System.Drawing.Point(257, 108)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 3
        Me.btnSave.Text = "Finished"
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'radbtnTrade
        '
        Me.radbtnTrade.AutoSize = True
        Me.radbtnTrade.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.radbtnTrade.Location = New System.Drawing.Point(174, 75)
        Me.radbtnTrade.Name = "radbtnTrade"
        Me.radbtnTrade.Size = New System.Drawing.Size(52, 17)
        Me.radbtnTrade.TabIndex = 1
        Me.radbtnTrade.TabStop = True
        Me.radbtnTrade.Text = "Trade"
        Me.radbtnTrade.UseVisualStyleBackColor = True
        '
        'radbtnRetail
        '
        Me.radbtnRetail.AutoSize = True
        Me.radbtnRetail.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.radbtnRetail.Location = New System.Drawing.Point(269, 75)
        Me.radbtnRetail.Name = "radbtnRetail"
        Me.radbtnRetail.Size = New System.Drawing.Size(51, 17)
        Me.radbtnRetail.TabIndex = 2
        Me.radbtnRetail.TabStop = True
        Me.radbtnRetail.Text = "Retail"
        Me.radbtnRetail.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(23, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(448, 13)
        Me.Label1.TabIndex = 17
        Me.Label1.Text = "A selling price and type of sale is required to continue (Not found on purchase i" &
    "nvoice record)."
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(121, 43)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(105, 13)
        Me.Label3.TabIndex = 18
        Me.Label3.Text = "Enter a selling price :"
        '
        'fmEnterSellingPrice
        '
        Me.AcceptButton = Me.btnSave
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(495, 156)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.radbtnRetail)
        Me.Controls.Add(Me.radbtnTrade)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.tbSellingPrice)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "fmEnterSellingPrice"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Enter the Selling Price"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tbSellingPrice As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents radbtnTrade As System.Windows.Forms.RadioButton
    Friend WithEvents radbtnRetail As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As Label
    Friend WithEvents Label3 As Label
End Class
