<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fmBulkPayment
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
        Me.radbtnCash = New System.Windows.Forms.RadioButton()
        Me.tbChequeNumber = New System.Windows.Forms.TextBox()
        Me.ComboBoxCard = New System.Windows.Forms.ComboBox()
        Me.radbtnDD = New System.Windows.Forms.RadioButton()
        Me.radbtnOther = New System.Windows.Forms.RadioButton()
        Me.radbtnCard = New System.Windows.Forms.RadioButton()
        Me.radbtnCheque = New System.Windows.Forms.RadioButton()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblEnterChequeNumber = New System.Windows.Forms.Label()
        Me.lblPaidByID = New System.Windows.Forms.Label()
        Me.lblInvoiceNumber = New System.Windows.Forms.Label()
        Me.lblPaymentNumber = New System.Windows.Forms.Label()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtbxReference = New System.Windows.Forms.TextBox()
        Me.lblBalance = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dttmpkrDateOfPayment = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblEnterDDref = New System.Windows.Forms.Label()
        Me.ComboBoxDD = New System.Windows.Forms.ComboBox()
        Me.lblCardNumber = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.radbtnBankTransfer = New System.Windows.Forms.RadioButton()
        Me.ToolTip2 = New System.Windows.Forms.ToolTip(Me.components)
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'radbtnCash
        '
        Me.radbtnCash.AutoSize = True
        Me.radbtnCash.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.radbtnCash.Location = New System.Drawing.Point(357, 113)
        Me.radbtnCash.Name = "radbtnCash"
        Me.radbtnCash.Size = New System.Drawing.Size(48, 17)
        Me.radbtnCash.TabIndex = 124
        Me.radbtnCash.TabStop = True
        Me.radbtnCash.Text = "Cash"
        Me.ToolTip1.SetToolTip(Me.radbtnCash, "Payments are made in cash.")
        Me.radbtnCash.UseVisualStyleBackColor = True
        '
        'tbChequeNumber
        '
        Me.tbChequeNumber.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbChequeNumber.Location = New System.Drawing.Point(337, 141)
        Me.tbChequeNumber.MaxLength = 6
        Me.tbChequeNumber.Name = "tbChequeNumber"
        Me.tbChequeNumber.Size = New System.Drawing.Size(42, 20)
        Me.tbChequeNumber.TabIndex = 112
        Me.ToolTip2.SetToolTip(Me.tbChequeNumber, "All zeros will be entered if left blank and the cheque " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "will not show up on" & _
        " the Payment methods/cheques report.")
        Me.ToolTip1.SetToolTip(Me.tbChequeNumber, "Enter the cheque number used to pay off all these invoices.")
        Me.tbChequeNumber.Visible = False
        '
        'ComboBoxCard
        '
        Me.ComboBoxCard.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ComboBoxCard.FormattingEnabled = True
        Me.ComboBoxCard.Location = New System.Drawing.Point(262, 141)
        Me.ComboBoxCard.MaxLength = 16
        Me.ComboBoxCard.Name = "ComboBoxCard"
        Me.ComboBoxCard.Size = New System.Drawing.Size(129, 21)
        Me.ComboBoxCard.TabIndex = 120
        Me.ToolTip1.SetToolTip(Me.ComboBoxCard, "Enter the credit or debit card number used to pay off these invoices.")
        '
        'radbtnDD
        '
        Me.radbtnDD.AutoSize = True
        Me.radbtnDD.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.radbtnDD.Location = New System.Drawing.Point(262, 113)
        Me.radbtnDD.Name = "radbtnDD"
        Me.radbtnDD.Size = New System.Drawing.Size(80, 17)
        Me.radbtnDD.TabIndex = 121
        Me.radbtnDD.TabStop = True
        Me.radbtnDD.Text = "Direct Debit"
        Me.ToolTip1.SetToolTip(Me.radbtnDD, "Enter the Direct Debit reference used to pay off all of these supplier invoices.")
        Me.radbtnDD.UseVisualStyleBackColor = True
        '
        'radbtnOther
        '
        Me.radbtnOther.AutoSize = True
        Me.radbtnOther.Checked = True
        Me.radbtnOther.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.radbtnOther.Location = New System.Drawing.Point(538, 113)
        Me.radbtnOther.Name = "radbtnOther"
        Me.radbtnOther.Size = New System.Drawing.Size(50, 17)
        Me.radbtnOther.TabIndex = 118
        Me.radbtnOther.TabStop = True
        Me.radbtnOther.Text = "Other"
        Me.ToolTip1.SetToolTip(Me.radbtnOther, "Click here to select any other payment method (suggest entering something in the " & _
        "payment reference box.)")
        Me.radbtnOther.UseVisualStyleBackColor = True
        '
        'radbtnCard
        '
        Me.radbtnCard.AutoSize = True
        Me.radbtnCard.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.radbtnCard.Location = New System.Drawing.Point(201, 113)
        Me.radbtnCard.Name = "radbtnCard"
        Me.radbtnCard.Size = New System.Drawing.Size(46, 17)
        Me.radbtnCard.TabIndex = 117
        Me.radbtnCard.TabStop = True
        Me.radbtnCard.Text = "Card"
        Me.ToolTip1.SetToolTip(Me.radbtnCard, "Enter the credit or debit card number used to pay off these invoices.")
        Me.radbtnCard.UseVisualStyleBackColor = True
        '
        'radbtnCheque
        '
        Me.radbtnCheque.AutoSize = True
        Me.radbtnCheque.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.radbtnCheque.Location = New System.Drawing.Point(125, 113)
        Me.radbtnCheque.Name = "radbtnCheque"
        Me.radbtnCheque.Size = New System.Drawing.Size(61, 17)
        Me.radbtnCheque.TabIndex = 116
        Me.radbtnCheque.TabStop = True
        Me.radbtnCheque.Text = "Cheque"
        Me.ToolTip1.SetToolTip(Me.radbtnCheque, "Enter the cheque number used to pay off all these invoices.")
        Me.radbtnCheque.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(42, 115)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(81, 13)
        Me.Label5.TabIndex = 115
        Me.Label5.Text = "Payment is by : "
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Label5, "  ")
        '
        'lblEnterChequeNumber
        '
        Me.lblEnterChequeNumber.AutoSize = True
        Me.lblEnterChequeNumber.ForeColor = System.Drawing.Color.Maroon
        Me.lblEnterChequeNumber.Location = New System.Drawing.Point(122, 144)
        Me.lblEnterChequeNumber.Name = "lblEnterChequeNumber"
        Me.lblEnterChequeNumber.Size = New System.Drawing.Size(209, 13)
        Me.lblEnterChequeNumber.TabIndex = 114
        Me.lblEnterChequeNumber.Text = "Enter the full cheque number, e.g., 000002"
        Me.ToolTip1.SetToolTip(Me.lblEnterChequeNumber, "Enter the cheque number used to pay off all these invoices.")
        '
        'lblPaidByID
        '
        Me.lblPaidByID.AutoSize = True
        Me.lblPaidByID.ForeColor = System.Drawing.SystemColors.Control
        Me.lblPaidByID.Location = New System.Drawing.Point(250, 115)
        Me.lblPaidByID.Name = "lblPaidByID"
        Me.lblPaidByID.Size = New System.Drawing.Size(0, 13)
        Me.lblPaidByID.TabIndex = 110
        '
        'lblInvoiceNumber
        '
        Me.lblInvoiceNumber.AutoSize = True
        Me.lblInvoiceNumber.ForeColor = System.Drawing.SystemColors.Control
        Me.lblInvoiceNumber.Location = New System.Drawing.Point(250, 54)
        Me.lblInvoiceNumber.Name = "lblInvoiceNumber"
        Me.lblInvoiceNumber.Size = New System.Drawing.Size(89, 13)
        Me.lblInvoiceNumber.TabIndex = 109
        Me.lblInvoiceNumber.Text = "lblInvoiceNumber"
        '
        'lblPaymentNumber
        '
        Me.lblPaymentNumber.AutoSize = True
        Me.lblPaymentNumber.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblPaymentNumber.Location = New System.Drawing.Point(24, 183)
        Me.lblPaymentNumber.Name = "lblPaymentNumber"
        Me.lblPaymentNumber.Size = New System.Drawing.Size(0, 13)
        Me.lblPaymentNumber.TabIndex = 108
        Me.lblPaymentNumber.Visible = False
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.Color.Green
        Me.btnSave.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSave.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnSave.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.ForeColor = System.Drawing.Color.White
        Me.btnSave.Location = New System.Drawing.Point(332, 185)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 103
        Me.btnSave.Text = "Finished"
        Me.ToolTip1.SetToolTip(Me.btnSave, "Payments will be made and the invoices listed will be settled.")
        Me.btnSave.UseVisualStyleBackColor = False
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
        Me.btnCancel.Location = New System.Drawing.Point(227, 185)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 102
        Me.btnCancel.Text = "Cancel"
        Me.ToolTip1.SetToolTip(Me.btnCancel, "Close window without making any payments.")
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(21, 84)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(102, 13)
        Me.Label4.TabIndex = 104
        Me.Label4.Text = "Payment reference :"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Label4, "Enter a bulk payment reference (if any)")
        '
        'txtbxReference
        '
        Me.txtbxReference.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtbxReference.Location = New System.Drawing.Point(125, 81)
        Me.txtbxReference.MaxLength = 255
        Me.txtbxReference.Name = "txtbxReference"
        Me.txtbxReference.Size = New System.Drawing.Size(463, 20)
        Me.txtbxReference.TabIndex = 97
        Me.ToolTip1.SetToolTip(Me.txtbxReference, "Enter a bulk payment reference (if any)")
        '
        'lblBalance
        '
        Me.lblBalance.AutoSize = True
        Me.lblBalance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblBalance.Location = New System.Drawing.Point(122, 53)
        Me.lblBalance.Name = "lblBalance"
        Me.lblBalance.Size = New System.Drawing.Size(34, 13)
        Me.lblBalance.TabIndex = 101
        Me.lblBalance.Text = "£0.00"
        Me.ToolTip1.SetToolTip(Me.lblBalance, "The total amount being paid to this supplier.")
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(39, 53)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(84, 13)
        Me.Label2.TabIndex = 98
        Me.Label2.Text = "Amount to pay : "
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Label2, "The total amount being paid to this supplier.")
        '
        'dttmpkrDateOfPayment
        '
        Me.dttmpkrDateOfPayment.Location = New System.Drawing.Point(125, 18)
        Me.dttmpkrDateOfPayment.Name = "dttmpkrDateOfPayment"
        Me.dttmpkrDateOfPayment.Size = New System.Drawing.Size(118, 20)
        Me.dttmpkrDateOfPayment.TabIndex = 96
        Me.ToolTip1.SetToolTip(Me.dttmpkrDateOfPayment, "Enter date of payment of these invoices.")
        Me.dttmpkrDateOfPayment.Value = New Date(2006, 12, 24, 10, 28, 0, 0)
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(31, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(92, 13)
        Me.Label1.TabIndex = 95
        Me.Label1.Text = "Date of Payment :"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Label1, "Enter date of payment of these invoices.")
        '
        'lblEnterDDref
        '
        Me.lblEnterDDref.AutoSize = True
        Me.lblEnterDDref.ForeColor = System.Drawing.Color.Maroon
        Me.lblEnterDDref.Location = New System.Drawing.Point(43, 144)
        Me.lblEnterDDref.Name = "lblEnterDDref"
        Me.lblEnterDDref.Size = New System.Drawing.Size(232, 13)
        Me.lblEnterDDref.TabIndex = 122
        Me.lblEnterDDref.Text = "Enter a direct debit or standing order reference :"
        Me.ToolTip1.SetToolTip(Me.lblEnterDDref, "Enter the Direct Debit reference used to pay off all of these supplier invoices.")
        Me.lblEnterDDref.Visible = False
        '
        'ComboBoxDD
        '
        Me.ComboBoxDD.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ComboBoxDD.FormattingEnabled = True
        Me.ComboBoxDD.Location = New System.Drawing.Point(277, 141)
        Me.ComboBoxDD.Name = "ComboBoxDD"
        Me.ComboBoxDD.Size = New System.Drawing.Size(181, 21)
        Me.ComboBoxDD.TabIndex = 123
        Me.ToolTip1.SetToolTip(Me.ComboBoxDD, "Enter the Direct Debit reference used to pay off all of these supplier invoices.")
        '
        'lblCardNumber
        '
        Me.lblCardNumber.AutoSize = True
        Me.lblCardNumber.ForeColor = System.Drawing.Color.Maroon
        Me.lblCardNumber.Location = New System.Drawing.Point(42, 144)
        Me.lblCardNumber.Name = "lblCardNumber"
        Me.lblCardNumber.Size = New System.Drawing.Size(219, 13)
        Me.lblCardNumber.TabIndex = 119
        Me.lblCardNumber.Text = "Enter or select a credit or debit card number :"
        Me.ToolTip1.SetToolTip(Me.lblCardNumber, "Enter the credit or debit card number used to pay off these invoices.")
        Me.lblCardNumber.Visible = False
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 217)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(627, 22)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 125
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(13, 17)
        Me.ToolStripStatusLabel1.Text = "  "
        '
        'ToolTip1
        '
        Me.ToolTip1.AutomaticDelay = 0
        Me.ToolTip1.AutoPopDelay = 5000
        Me.ToolTip1.InitialDelay = 0
        Me.ToolTip1.ReshowDelay = 0
        Me.ToolTip1.ShowAlways = True
        '
        'radbtnBankTransfer
        '
        Me.radbtnBankTransfer.AutoSize = True
        Me.radbtnBankTransfer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.radbtnBankTransfer.Location = New System.Drawing.Point(428, 113)
        Me.radbtnBankTransfer.Name = "radbtnBankTransfer"
        Me.radbtnBankTransfer.Size = New System.Drawing.Size(91, 17)
        Me.radbtnBankTransfer.TabIndex = 129
        Me.radbtnBankTransfer.TabStop = True
        Me.radbtnBankTransfer.Text = "Bank Transfer"
        Me.ToolTip1.SetToolTip(Me.radbtnBankTransfer, "For payment by cash.")
        Me.radbtnBankTransfer.UseVisualStyleBackColor = True
        '
        'ToolTip2
        '
        Me.ToolTip2.IsBalloon = True
        Me.ToolTip2.ToolTipTitle = "TIP:"
        '
        'fmBulkPayment
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(627, 239)
        Me.ControlBox = False
        Me.Controls.Add(Me.radbtnBankTransfer)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.radbtnCash)
        Me.Controls.Add(Me.tbChequeNumber)
        Me.Controls.Add(Me.ComboBoxCard)
        Me.Controls.Add(Me.radbtnDD)
        Me.Controls.Add(Me.radbtnOther)
        Me.Controls.Add(Me.radbtnCard)
        Me.Controls.Add(Me.radbtnCheque)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lblPaidByID)
        Me.Controls.Add(Me.lblInvoiceNumber)
        Me.Controls.Add(Me.lblPaymentNumber)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtbxReference)
        Me.Controls.Add(Me.lblBalance)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.dttmpkrDateOfPayment)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ComboBoxDD)
        Me.Controls.Add(Me.lblCardNumber)
        Me.Controls.Add(Me.lblEnterChequeNumber)
        Me.Controls.Add(Me.lblEnterDDref)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "fmBulkPayment"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Multiple invoice payments"
        Me.ToolTip1.SetToolTip(Me, "  ")
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents radbtnCash As System.Windows.Forms.RadioButton
    Friend WithEvents tbChequeNumber As System.Windows.Forms.TextBox
    Friend WithEvents ComboBoxCard As System.Windows.Forms.ComboBox
    Friend WithEvents radbtnDD As System.Windows.Forms.RadioButton
    Friend WithEvents radbtnOther As System.Windows.Forms.RadioButton
    Friend WithEvents radbtnCard As System.Windows.Forms.RadioButton
    Friend WithEvents radbtnCheque As System.Windows.Forms.RadioButton
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblEnterChequeNumber As System.Windows.Forms.Label
    Friend WithEvents lblPaidByID As System.Windows.Forms.Label
    Friend WithEvents lblInvoiceNumber As System.Windows.Forms.Label
    Friend WithEvents lblPaymentNumber As System.Windows.Forms.Label
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtbxReference As System.Windows.Forms.TextBox
    Friend WithEvents lblBalance As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dttmpkrDateOfPayment As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblEnterDDref As System.Windows.Forms.Label
    Friend WithEvents ComboBoxDD As System.Windows.Forms.ComboBox
    Friend WithEvents lblCardNumber As System.Windows.Forms.Label
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ToolTip2 As System.Windows.Forms.ToolTip
    Friend WithEvents radbtnBankTransfer As System.Windows.Forms.RadioButton
End Class
