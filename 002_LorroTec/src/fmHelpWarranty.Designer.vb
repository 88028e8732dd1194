<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fmHelpWarranty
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
        Me.btnFinished = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'btnFinished
        '
        Me.btnFinished.BackColor = System.Drawing.Color.Green
        Me.btnFinished.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFinished.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnFinished.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnFinished.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFinished.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFinished.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.btnFinished.Location = New System.Drawing.Point(248, 236)
        Me.btnFinished.Name = "btnFinished"
        Me.btnFinished.Size = New System.Drawing.Size(99, 33)
        Me.btnFinished.TabIndex = 3
        Me.btnFinished.Text = "OK - Got it !"
        Me.ToolTip1.SetToolTip(Me.btnFinished, "Closes the window.")
        Me.btnFinished.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Maroon
        Me.Label2.Location = New System.Drawing.Point(6, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(583, 39)
        Me.Label2.TabIndex = 24
        Me.Label2.Text = "Warranties will appear in this drop down list but only if you have created a warr" & _
    "anty in the Settings/Preferences 'Set up Warranty values' button before you get " & _
    "to this point.  "
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Maroon
        Me.Label1.Location = New System.Drawing.Point(6, 61)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(583, 24)
        Me.Label1.TabIndex = 25
        Me.Label1.Text = "Warranty types added to that table will allow you to enter the type of warranty:-"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Maroon
        Me.Label3.Location = New System.Drawing.Point(50, 85)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(377, 16)
        Me.Label3.TabIndex = 26
        Me.Label3.Text = "1      e.g., 3 months bronze warranty;"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Maroon
        Me.Label4.Location = New System.Drawing.Point(50, 103)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(532, 16)
        Me.Label4.TabIndex = 27
        Me.Label4.Text = "2      the warranty company (which may be you if you supply a dealer warranty your" & _
    "self);"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Maroon
        Me.Label5.Location = New System.Drawing.Point(50, 121)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(532, 16)
        Me.Label5.TabIndex = 28
        Me.Label5.Text = "3      the cost price;"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Maroon
        Me.Label6.Location = New System.Drawing.Point(50, 139)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(532, 16)
        Me.Label6.TabIndex = 29
        Me.Label6.Text = "4      retail price and"
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Maroon
        Me.Label7.Location = New System.Drawing.Point(50, 158)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(532, 16)
        Me.Label7.TabIndex = 30
        Me.Label7.Text = "5      whether or not VAT applies (sometimes it does)."
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Maroon
        Me.Label8.Location = New System.Drawing.Point(6, 185)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(583, 39)
        Me.Label8.TabIndex = 31
        Me.Label8.Text = "You can also set the default warranty, which will become the warranty that always" & _
    " appears as the warranty on the sales invoice unless you change it."
        '
        'fmHelpWarranty
        '
        Me.AcceptButton = Me.btnFinished
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(594, 292)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnFinished)
        Me.Name = "fmHelpWarranty"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Advice re warranty entries"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnFinished As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
End Class
