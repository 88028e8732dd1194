<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fmHelpPartEx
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fmHelpPartEx))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnFinished = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'ToolTip1
        '
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip1.ToolTipTitle = " "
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
        Me.btnFinished.Location = New System.Drawing.Point(256, 472)
        Me.btnFinished.Name = "btnFinished"
        Me.btnFinished.Size = New System.Drawing.Size(99, 33)
        Me.btnFinished.TabIndex = 2
        Me.btnFinished.Text = "OK - Got it !"
        Me.ToolTip1.SetToolTip(Me.btnFinished, "Close this window.")
        Me.btnFinished.UseVisualStyleBackColor = False
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(45, 15)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(530, 36)
        Me.Label7.TabIndex = 21
        Me.Label7.Text = "The part exchange allowance section of this window is greyed out (not enabled) unt" & _
    "il the PX Allowance box is entered and a value put into it."
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(45, 65)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(530, 36)
        Me.Label1.TabIndex = 22
        Me.Label1.Text = "Bear in mind that the part exchange allowance is effectively the cost of acquirin" & _
    "g the vehicle and becomes the SIV of the newly added in-stock vehicle."
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(28, 117)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(512, 17)
        Me.Label2.TabIndex = 23
        Me.Label2.Text = "What to do if there is more than one part exchange on a vehicle sale."
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(45, 147)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(526, 38)
        Me.Label3.TabIndex = 24
        Me.Label3.Text = "In that case, do not enter a value into the part exchange box. Instead, create pu" & _
    "rchase invoice for each part exchanged vehicle."
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(45, 199)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(526, 38)
        Me.Label4.TabIndex = 25
        Me.Label4.Text = "The customer then receives a purchase invoice for each of the vehicles they sold t" & _
    "o you and also sales invoice for the vehicle they bought."
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(45, 255)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(526, 73)
        Me.Label5.TabIndex = 26
        Me.Label5.Text = resources.GetString("Label5.Text")
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(45, 346)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(526, 111)
        Me.Label6.TabIndex = 27
        Me.Label6.Text = resources.GetString("Label6.Text")
        '
        'fmHelpPartEx
        '
        Me.AcceptButton = Me.btnFinished
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(610, 536)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.btnFinished)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "fmHelpPartEx"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Advice on entering part exchange figure."
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnFinished As System.Windows.Forms.Button
    Friend WithEvents Label7 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label6 As Label
End Class
