<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class fmHelpCalculatePaymentRefundScheme
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fmHelpCalculatePaymentRefundScheme))
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
        Me.RichTextBox2 = New System.Windows.Forms.RichTextBox()
        Me.RichTextBox3 = New System.Windows.Forms.RichTextBox()
        Me.RichTextBox4 = New System.Windows.Forms.RichTextBox()
        Me.RichTextBox5 = New System.Windows.Forms.RichTextBox()
        Me.RichTextBox6 = New System.Windows.Forms.RichTextBox()
        Me.RichTextBox7 = New System.Windows.Forms.RichTextBox()
        Me.RichTextBox8 = New System.Windows.Forms.RichTextBox()
        Me.RichTextBox9 = New System.Windows.Forms.RichTextBox()
        Me.RichTextBox10 = New System.Windows.Forms.RichTextBox()
        Me.RichTextBox11 = New System.Windows.Forms.RichTextBox()
        Me.RichTextBox12 = New System.Windows.Forms.RichTextBox()
        Me.RichTextBox13 = New System.Windows.Forms.RichTextBox()
        Me.RichTextBox14 = New System.Windows.Forms.RichTextBox()
        Me.RichTextBox15 = New System.Windows.Forms.RichTextBox()
        Me.RichTextBox16 = New System.Windows.Forms.RichTextBox()
        Me.RichTextBox17 = New System.Windows.Forms.RichTextBox()
        Me.RichTextBox18 = New System.Windows.Forms.RichTextBox()
        Me.RichTextBox20 = New System.Windows.Forms.RichTextBox()
        Me.RichTextBox21 = New System.Windows.Forms.RichTextBox()
        Me.btnFinished = New System.Windows.Forms.Button()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'RichTextBox1
        '
        Me.RichTextBox1.BackColor = System.Drawing.SystemColors.Control
        Me.RichTextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RichTextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RichTextBox1.Location = New System.Drawing.Point(27, 15)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.Size = New System.Drawing.Size(566, 20)
        Me.RichTextBox1.TabIndex = 0
        Me.RichTextBox1.Text = "From 1st May, 2023, vehicles brought into stock may be classified into one of thre" &
    "e VAT types:-"
        '
        'RichTextBox2
        '
        Me.RichTextBox2.BackColor = System.Drawing.SystemColors.Control
        Me.RichTextBox2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RichTextBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RichTextBox2.Location = New System.Drawing.Point(61, 41)
        Me.RichTextBox2.Name = "RichTextBox2"
        Me.RichTextBox2.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.RichTextBox2.Size = New System.Drawing.Size(185, 55)
        Me.RichTextBox2.TabIndex = 1
        Me.RichTextBox2.Text = " ●  VAT Margin" & Global.Microsoft.VisualBasic.ChrW(10) & " ●  VAT Qualifying" & Global.Microsoft.VisualBasic.ChrW(10) & " ●  VAT Payment Scheme" & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'RichTextBox3
        '
        Me.RichTextBox3.BackColor = System.Drawing.SystemColors.Control
        Me.RichTextBox3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RichTextBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RichTextBox3.Location = New System.Drawing.Point(27, 102)
        Me.RichTextBox3.Name = "RichTextBox3"
        Me.RichTextBox3.Size = New System.Drawing.Size(427, 20)
        Me.RichTextBox3.TabIndex = 2
        Me.RichTextBox3.Text = "This help screen is concerned only with the VAT Payment Scheme."
        '
        'RichTextBox4
        '
        Me.RichTextBox4.BackColor = System.Drawing.SystemColors.Control
        Me.RichTextBox4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RichTextBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RichTextBox4.Location = New System.Drawing.Point(447, 102)
        Me.RichTextBox4.Name = "RichTextBox4"
        Me.RichTextBox4.Size = New System.Drawing.Size(343, 17)
        Me.RichTextBox4.TabIndex = 3
        Me.RichTextBox4.Text = "i.e, when a dealer based in Northern Ireland intends to "
        '
        'RichTextBox5
        '
        Me.RichTextBox5.BackColor = System.Drawing.SystemColors.Control
        Me.RichTextBox5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RichTextBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RichTextBox5.Location = New System.Drawing.Point(29, 119)
        Me.RichTextBox5.Name = "RichTextBox5"
        Me.RichTextBox5.Size = New System.Drawing.Size(472, 18)
        Me.RichTextBox5.TabIndex = 4
        Me.RichTextBox5.Text = "import a used vehicle from Great Britain for resale in Northern Ireland or the E." &
    "U."
        '
        'RichTextBox6
        '
        Me.RichTextBox6.BackColor = System.Drawing.SystemColors.Control
        Me.RichTextBox6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RichTextBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RichTextBox6.Location = New System.Drawing.Point(29, 160)
        Me.RichTextBox6.Name = "RichTextBox6"
        Me.RichTextBox6.Size = New System.Drawing.Size(275, 20)
        Me.RichTextBox6.TabIndex = 5
        Me.RichTextBox6.Text = "How to calculate the payment amount"
        '
        'RichTextBox7
        '
        Me.RichTextBox7.BackColor = System.Drawing.SystemColors.Control
        Me.RichTextBox7.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RichTextBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RichTextBox7.Location = New System.Drawing.Point(29, 186)
        Me.RichTextBox7.Name = "RichTextBox7"
        Me.RichTextBox7.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.RichTextBox7.Size = New System.Drawing.Size(739, 86)
        Me.RichTextBox7.TabIndex = 6
        Me.RichTextBox7.Text = resources.GetString("RichTextBox7.Text")
        '
        'RichTextBox8
        '
        Me.RichTextBox8.BackColor = System.Drawing.SystemColors.Control
        Me.RichTextBox8.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RichTextBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RichTextBox8.Location = New System.Drawing.Point(29, 278)
        Me.RichTextBox8.Name = "RichTextBox8"
        Me.RichTextBox8.Size = New System.Drawing.Size(739, 19)
        Me.RichTextBox8.TabIndex = 7
        Me.RichTextBox8.Text = "The purchase price cannot be adjusted to take into account any road fund licence " &
    "refund." & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'RichTextBox9
        '
        Me.RichTextBox9.BackColor = System.Drawing.SystemColors.Control
        Me.RichTextBox9.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RichTextBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RichTextBox9.Location = New System.Drawing.Point(29, 305)
        Me.RichTextBox9.Name = "RichTextBox9"
        Me.RichTextBox9.Size = New System.Drawing.Size(744, 33)
        Me.RichTextBox9.TabIndex = 8
        Me.RichTextBox9.Text = "In most cases, where the vehicle is moved promptly after purchase,  the purchase " &
    "price is the vehicle’s value at the time it is moved to N.I.  " & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'RichTextBox10
        '
        Me.RichTextBox10.BackColor = System.Drawing.SystemColors.Control
        Me.RichTextBox10.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RichTextBox10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RichTextBox10.Location = New System.Drawing.Point(29, 349)
        Me.RichTextBox10.Name = "RichTextBox10"
        Me.RichTextBox10.Size = New System.Drawing.Size(566, 20)
        Me.RichTextBox10.TabIndex = 9
        Me.RichTextBox10.Text = "If the vehicle is "
        '
        'RichTextBox11
        '
        Me.RichTextBox11.BackColor = System.Drawing.SystemColors.Control
        Me.RichTextBox11.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RichTextBox11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RichTextBox11.Location = New System.Drawing.Point(119, 349)
        Me.RichTextBox11.Name = "RichTextBox11"
        Me.RichTextBox11.Size = New System.Drawing.Size(566, 20)
        Me.RichTextBox11.TabIndex = 10
        Me.RichTextBox11.Text = "moved less than 3 months"
        '
        'RichTextBox12
        '
        Me.RichTextBox12.BackColor = System.Drawing.SystemColors.Control
        Me.RichTextBox12.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RichTextBox12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RichTextBox12.Location = New System.Drawing.Point(276, 349)
        Me.RichTextBox12.Name = "RichTextBox12"
        Me.RichTextBox12.Size = New System.Drawing.Size(404, 20)
        Me.RichTextBox12.TabIndex = 11
        Me.RichTextBox12.Text = "after purchase, then normally the purchase price will not be affected."
        '
        'RichTextBox13
        '
        Me.RichTextBox13.BackColor = System.Drawing.SystemColors.Control
        Me.RichTextBox13.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RichTextBox13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RichTextBox13.Location = New System.Drawing.Point(29, 380)
        Me.RichTextBox13.Name = "RichTextBox13"
        Me.RichTextBox13.Size = New System.Drawing.Size(564, 20)
        Me.RichTextBox13.TabIndex = 12
        Me.RichTextBox13.Text = "If the vehicle is "
        '
        'RichTextBox14
        '
        Me.RichTextBox14.BackColor = System.Drawing.SystemColors.Control
        Me.RichTextBox14.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RichTextBox14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RichTextBox14.Location = New System.Drawing.Point(119, 380)
        Me.RichTextBox14.Name = "RichTextBox14"
        Me.RichTextBox14.Size = New System.Drawing.Size(185, 19)
        Me.RichTextBox14.TabIndex = 13
        Me.RichTextBox14.Text = "moved more than 3 months "
        '
        'RichTextBox15
        '
        Me.RichTextBox15.BackColor = System.Drawing.SystemColors.Control
        Me.RichTextBox15.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RichTextBox15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RichTextBox15.Location = New System.Drawing.Point(283, 380)
        Me.RichTextBox15.Name = "RichTextBox15"
        Me.RichTextBox15.Size = New System.Drawing.Size(490, 19)
        Me.RichTextBox15.TabIndex = 14
        Me.RichTextBox15.Text = "after purchase, you will need to work out whether the purchase price still reflec" &
    "ts"
        '
        'RichTextBox16
        '
        Me.RichTextBox16.BackColor = System.Drawing.SystemColors.Control
        Me.RichTextBox16.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RichTextBox16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RichTextBox16.Location = New System.Drawing.Point(29, 395)
        Me.RichTextBox16.Name = "RichTextBox16"
        Me.RichTextBox16.Size = New System.Drawing.Size(737, 19)
        Me.RichTextBox16.TabIndex = 15
        Me.RichTextBox16.Text = resources.GetString("RichTextBox16.Text")
        '
        'RichTextBox17
        '
        Me.RichTextBox17.BackColor = System.Drawing.SystemColors.Control
        Me.RichTextBox17.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RichTextBox17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RichTextBox17.Location = New System.Drawing.Point(29, 410)
        Me.RichTextBox17.Name = "RichTextBox17"
        Me.RichTextBox17.Size = New System.Drawing.Size(739, 36)
        Me.RichTextBox17.TabIndex = 16
        Me.RichTextBox17.Text = "the value decreases, revaluation is based on any arms-length commercial basis or " &
    "trade valuation provided it is fair and reasonable."
        '
        'RichTextBox18
        '
        Me.RichTextBox18.BackColor = System.Drawing.SystemColors.Control
        Me.RichTextBox18.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RichTextBox18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RichTextBox18.Location = New System.Drawing.Point(29, 452)
        Me.RichTextBox18.Name = "RichTextBox18"
        Me.RichTextBox18.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.RichTextBox18.Size = New System.Drawing.Size(739, 56)
        Me.RichTextBox18.TabIndex = 17
        Me.RichTextBox18.Text = resources.GetString("RichTextBox18.Text")
        '
        'RichTextBox20
        '
        Me.RichTextBox20.BackColor = System.Drawing.SystemColors.Control
        Me.RichTextBox20.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RichTextBox20.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RichTextBox20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RichTextBox20.ForeColor = System.Drawing.Color.Blue
        Me.RichTextBox20.Location = New System.Drawing.Point(29, 579)
        Me.RichTextBox20.Name = "RichTextBox20"
        Me.RichTextBox20.Size = New System.Drawing.Size(385, 19)
        Me.RichTextBox20.TabIndex = 19
        Me.RichTextBox20.Text = "Click here for further details and guidance from HMRC"
        '
        'RichTextBox21
        '
        Me.RichTextBox21.BackColor = System.Drawing.SystemColors.Control
        Me.RichTextBox21.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RichTextBox21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RichTextBox21.Location = New System.Drawing.Point(29, 514)
        Me.RichTextBox21.Name = "RichTextBox21"
        Me.RichTextBox21.Size = New System.Drawing.Size(739, 49)
        Me.RichTextBox21.TabIndex = 20
        Me.RichTextBox21.Text = resources.GetString("RichTextBox21.Text")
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
        Me.btnFinished.Location = New System.Drawing.Point(351, 669)
        Me.btnFinished.Name = "btnFinished"
        Me.btnFinished.Size = New System.Drawing.Size(99, 33)
        Me.btnFinished.TabIndex = 21
        Me.btnFinished.Text = "OK - Got it !"
        Me.btnFinished.UseVisualStyleBackColor = False
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Maroon
        Me.Label17.Location = New System.Drawing.Point(26, 610)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(742, 55)
        Me.Label17.TabIndex = 152
        Me.Label17.Text = resources.GetString("Label17.Text")
        '
        'fmHelpCalculatePaymentRefundScheme
        '
        Me.AcceptButton = Me.btnFinished
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 728)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.btnFinished)
        Me.Controls.Add(Me.RichTextBox21)
        Me.Controls.Add(Me.RichTextBox20)
        Me.Controls.Add(Me.RichTextBox18)
        Me.Controls.Add(Me.RichTextBox17)
        Me.Controls.Add(Me.RichTextBox16)
        Me.Controls.Add(Me.RichTextBox15)
        Me.Controls.Add(Me.RichTextBox14)
        Me.Controls.Add(Me.RichTextBox13)
        Me.Controls.Add(Me.RichTextBox12)
        Me.Controls.Add(Me.RichTextBox11)
        Me.Controls.Add(Me.RichTextBox10)
        Me.Controls.Add(Me.RichTextBox9)
        Me.Controls.Add(Me.RichTextBox8)
        Me.Controls.Add(Me.RichTextBox7)
        Me.Controls.Add(Me.RichTextBox6)
        Me.Controls.Add(Me.RichTextBox5)
        Me.Controls.Add(Me.RichTextBox4)
        Me.Controls.Add(Me.RichTextBox3)
        Me.Controls.Add(Me.RichTextBox2)
        Me.Controls.Add(Me.RichTextBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fmHelpCalculatePaymentRefundScheme"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "How to calculate VAT payment amounts."
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents RichTextBox1 As RichTextBox
    Friend WithEvents RichTextBox2 As RichTextBox
    Friend WithEvents RichTextBox3 As RichTextBox
    Friend WithEvents RichTextBox4 As RichTextBox
    Friend WithEvents RichTextBox5 As RichTextBox
    Friend WithEvents RichTextBox6 As RichTextBox
    Friend WithEvents RichTextBox7 As RichTextBox
    Friend WithEvents RichTextBox8 As RichTextBox
    Friend WithEvents RichTextBox9 As RichTextBox
    Friend WithEvents RichTextBox10 As RichTextBox
    Friend WithEvents RichTextBox11 As RichTextBox
    Friend WithEvents RichTextBox12 As RichTextBox
    Friend WithEvents RichTextBox13 As RichTextBox
    Friend WithEvents RichTextBox14 As RichTextBox
    Friend WithEvents RichTextBox15 As RichTextBox
    Friend WithEvents RichTextBox16 As RichTextBox
    Friend WithEvents RichTextBox17 As RichTextBox
    Friend WithEvents RichTextBox18 As RichTextBox
    Friend WithEvents RichTextBox20 As RichTextBox
    Friend WithEvents RichTextBox21 As RichTextBox
    Friend WithEvents btnFinished As Button
    Friend WithEvents Label17 As Label
End Class
