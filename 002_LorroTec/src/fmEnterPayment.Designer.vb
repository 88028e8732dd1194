<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fmEnterPayment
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
        Me.components = New System.ComponentModel.Container()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dttmpkrDateOfPayment = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblBalance = New System.Windows.Forms.Label()
        Me.tbReference = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblReceivedFrom = New System.Windows.Forms.Label()
        Me.tbContact = New System.Windows.Forms.TextBox()
        Me.btnContact = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.tbAmount = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblPaidByID = New System.Windows.Forms.Label()
        Me.tbChequeNumber = New System.Windows.Forms.TextBox()
        Me.lblSupplierRef = New System.Windows.Forms.Label()
        Me.lblEnterChequeNumber = New System.Windows.Forms.Label()
        Me.lblPaymentIsBy = New System.Windows.Forms.Label()
        Me.lblCardNumber = New System.Windows.Forms.Label()
        Me.ComboBoxCard = New System.Windows.Forms.ComboBox()
        Me.lblEnterDDref = New System.Windows.Forms.Label()
        Me.ComboBoxDD = New System.Windows.Forms.ComboBox()
        Me.radbtnCheque = New System.Windows.Forms.RadioButton()
        Me.radbtnCard = New System.Windows.Forms.RadioButton()
        Me.radbtnOther = New System.Windows.Forms.RadioButton()
        Me.radbtnDD = New System.Windows.Forms.RadioButton()
        Me.radbtnCash = New System.Windows.Forms.RadioButton()
        Me.radbtnBankTransfer = New System.Windows.Forms.RadioButton()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.btnCreditNote = New System.Windows.Forms.Button()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.ToolTip2 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblReconciled = New System.Windows.Forms.Label()
        Me.lblCreditNoteNotice = New System.Windows.Forms.Label()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(33, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(89, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Date of Payment:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Label1, "The date that this payment was made or received.")
        '
        'dttmpkrDateOfPayment
        '
        Me.dttmpkrDateOfPayment.Location = New System.Drawing.Point(127, 20)
        Me.dttmpkrDateOfPayment.Name = "dttmpkrDateOfPayment"
        Me.dttmpkrDateOfPayment.Size = New System.Drawing.Size(118, 20)
        Me.dttmpkrDateOfPayment.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.dttmpkrDateOfPayment, "The date that this payment was made or received.")
        Me.dttmpkrDateOfPayment.Value = New Date(2006, 12, 24, 10, 28, 0, 0)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(15, 55)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(107, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Balance outstanding:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Label2, "The balance currently outstanding on this invoice.")
        '
        'lblBalance
        '
        Me.lblBalance.AutoSize = True
        Me.lblBalance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblBalance.Location = New System.Drawing.Point(124, 55)
        Me.lblBalance.Name = "lblBalance"
        Me.lblBalance.Size = New System.Drawing.Size(34, 13)
        Me.lblBalance.TabIndex = 3
        Me.lblBalance.Text = "£0.00"
        Me.ToolTip1.SetToolTip(Me.lblBalance, "The balance currently outstanding on this invoice.")
        '
        'tbReference
        '
        Me.tbReference.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbReference.Location = New System.Drawing.Point(127, 83)
        Me.tbReference.MaxLength = 50
        Me.tbReference.Name = "tbReference"
        Me.tbReference.Size = New System.Drawing.Size(211, 20)
        Me.tbReference.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.tbReference, "A reference to identify this payment.")
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(23, 86)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(99, 13)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Payment reference:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Label4, "A reference to identify this payment.")
        '
        'lblReceivedFrom
        '
        Me.lblReceivedFrom.Location = New System.Drawing.Point(40, 213)
        Me.lblReceivedFrom.Name = "lblReceivedFrom"
        Me.lblReceivedFrom.Size = New System.Drawing.Size(82, 13)
        Me.lblReceivedFrom.TabIndex = 6
        Me.lblReceivedFrom.Text = "Paid to:"
        Me.lblReceivedFrom.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.lblReceivedFrom, "Hold [Ctrl] button down to avoid automatic capitalisation on exiting box.")
        '
        'tbContact
        '
        Me.tbContact.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbContact.Location = New System.Drawing.Point(127, 211)
        Me.tbContact.MaxLength = 50
        Me.tbContact.Name = "tbContact"
        Me.tbContact.Size = New System.Drawing.Size(266, 20)
        Me.tbContact.TabIndex = 3
        '
        'btnContact
        '
        Me.btnContact.BackColor = System.Drawing.Color.Azure
        Me.btnContact.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnContact.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnContact.Location = New System.Drawing.Point(414, 209)
        Me.btnContact.Name = "btnContact"
        Me.btnContact.Size = New System.Drawing.Size(108, 23)
        Me.btnContact.TabIndex = 8
        Me.btnContact.TabStop = False
        Me.btnContact.Text = "Select contact..."
        Me.ToolTip1.SetToolTip(Me.btnContact, "Click to show list of contacts to select from.")
        Me.btnContact.UseVisualStyleBackColor = False
        '
        'ToolTip1
        '
        Me.ToolTip1.AutomaticDelay = 0
        Me.ToolTip1.AutoPopDelay = 5000
        Me.ToolTip1.InitialDelay = 0
        Me.ToolTip1.ReshowDelay = 0
        Me.ToolTip1.ShowAlways = True
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.Color.LightGreen
        Me.btnSave.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSave.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnSave.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSave.Location = New System.Drawing.Point(332, 274)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 5
        Me.btnSave.Text = "Finished"
        Me.ToolTip1.SetToolTip(Me.btnSave, "Save changes made and close this window.")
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
        Me.btnCancel.Location = New System.Drawing.Point(227, 274)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Cancel"
        Me.ToolTip1.SetToolTip(Me.btnCancel, "Close this window without saving changes.")
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'tbAmount
        '
        Me.tbAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbAmount.Location = New System.Drawing.Point(127, 174)
        Me.tbAmount.MaxLength = 12
        Me.tbAmount.Name = "tbAmount"
        Me.tbAmount.Size = New System.Drawing.Size(106, 20)
        Me.tbAmount.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.tbAmount, "The payment amount - INCLUDING VAT if any.")
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(33, 176)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(89, 13)
        Me.Label3.TabIndex = 33
        Me.Label3.Text = "Payment amount:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Label3, "The payment amount - INCLUDING VAT if any.")
        '
        'lblPaidByID
        '
        Me.lblPaidByID.AutoSize = True
        Me.lblPaidByID.ForeColor = System.Drawing.Color.Black
        Me.lblPaidByID.Location = New System.Drawing.Point(272, 181)
        Me.lblPaidByID.Name = "lblPaidByID"
        Me.lblPaidByID.Size = New System.Drawing.Size(61, 13)
        Me.lblPaidByID.TabIndex = 55
        Me.lblPaidByID.Text = "lblPaidByID"
        Me.ToolTip1.SetToolTip(Me.lblPaidByID, " ")
        Me.lblPaidByID.Visible = False
        '
        'tbChequeNumber
        '
        Me.tbChequeNumber.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbChequeNumber.Location = New System.Drawing.Point(339, 143)
        Me.tbChequeNumber.MaxLength = 6
        Me.tbChequeNumber.Name = "tbChequeNumber"
        Me.tbChequeNumber.Size = New System.Drawing.Size(42, 20)
        Me.tbChequeNumber.TabIndex = 81
        Me.ToolTip2.SetToolTip(Me.tbChequeNumber, "All zeros will be entered if left blank and the cheque " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "will not show up on the Payment me" & _
                "thods/cheques report.")
        Me.ToolTip1.SetToolTip(Me.tbChequeNumber, "Enter dealer cheque book number.")
        Me.tbChequeNumber.Visible = False
        '
        'lblSupplierRef
        '
        Me.lblSupplierRef.AutoSize = True
        Me.lblSupplierRef.ForeColor = System.Drawing.Color.Maroon
        Me.lblSupplierRef.Location = New System.Drawing.Point(340, 86)
        Me.lblSupplierRef.Name = "lblSupplierRef"
        Me.lblSupplierRef.Size = New System.Drawing.Size(132, 13)
        Me.lblSupplierRef.TabIndex = 83
        Me.lblSupplierRef.Text = "(Enter supplier's reference)"
        Me.ToolTip1.SetToolTip(Me.lblSupplierRef, " ")
        Me.lblSupplierRef.Visible = False
        '
        'lblEnterChequeNumber
        '
        Me.lblEnterChequeNumber.AutoSize = True
        Me.lblEnterChequeNumber.ForeColor = System.Drawing.Color.Maroon
        Me.lblEnterChequeNumber.Location = New System.Drawing.Point(124, 146)
        Me.lblEnterChequeNumber.Name = "lblEnterChequeNumber"
        Me.lblEnterChequeNumber.Size = New System.Drawing.Size(209, 13)
        Me.lblEnterChequeNumber.TabIndex = 84
        Me.lblEnterChequeNumber.Text = "Enter the full cheque number, e.g., 000002"
        Me.ToolTip1.SetToolTip(Me.lblEnterChequeNumber, "Enter dealer cheque book number.")
        '
        'lblPaymentIsBy
        '
        Me.lblPaymentIsBy.AutoSize = True
        Me.lblPaymentIsBy.Location = New System.Drawing.Point(47, 117)
        Me.lblPaymentIsBy.Name = "lblPaymentIsBy"
        Me.lblPaymentIsBy.Size = New System.Drawing.Size(75, 13)
        Me.lblPaymentIsBy.TabIndex = 85
        Me.lblPaymentIsBy.Text = "Payment is by:"
        Me.lblPaymentIsBy.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblPaymentIsBy, "A reference to identify this payment.")
        '
        'lblCardNumber
        '
        Me.lblCardNumber.AutoSize = True
        Me.lblCardNumber.ForeColor = System.Drawing.Color.Maroon
        Me.lblCardNumber.Location = New System.Drawing.Point(44, 146)
        Me.lblCardNumber.Name = "lblCardNumber"
        Me.lblCardNumber.Size = New System.Drawing.Size(219, 13)
        Me.lblCardNumber.TabIndex = 89
        Me.lblCardNumber.Text = "Enter or select a credit or debit card number :"
        Me.ToolTip1.SetToolTip(Me.lblCardNumber, "Enter credit or debit card number.")
        Me.lblCardNumber.Visible = False
        '
        'ComboBoxCard
        '
        Me.ComboBoxCard.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ComboBoxCard.FormattingEnabled = True
        Me.ComboBoxCard.Location = New System.Drawing.Point(264, 143)
        Me.ComboBoxCard.MaxLength = 16
        Me.ComboBoxCard.Name = "ComboBoxCard"
        Me.ComboBoxCard.Size = New System.Drawing.Size(129, 21)
        Me.ComboBoxCard.TabIndex = 90
        Me.ToolTip1.SetToolTip(Me.ComboBoxCard, "Enter credit or debit card number.")
        '
        'lblEnterDDref
        '
        Me.lblEnterDDref.AutoSize = True
        Me.lblEnterDDref.ForeColor = System.Drawing.Color.Maroon
        Me.lblEnterDDref.Location = New System.Drawing.Point(45, 146)
        Me.lblEnterDDref.Name = "lblEnterDDref"
        Me.lblEnterDDref.Size = New System.Drawing.Size(232, 13)
        Me.lblEnterDDref.TabIndex = 92
        Me.lblEnterDDref.Text = "Enter a direct debit or standing order reference :"
        Me.ToolTip1.SetToolTip(Me.lblEnterDDref, "Enter a direct debit or standing order reference.")
        Me.lblEnterDDref.Visible = False
        '
        'ComboBoxDD
        '
        Me.ComboBoxDD.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ComboBoxDD.FormattingEnabled = True
        Me.ComboBoxDD.Location = New System.Drawing.Point(279, 143)
        Me.ComboBoxDD.Name = "ComboBoxDD"
        Me.ComboBoxDD.Size = New System.Drawing.Size(181, 21)
        Me.ComboBoxDD.TabIndex = 93
        Me.ToolTip1.SetToolTip(Me.ComboBoxDD, "Enter a direct debit or standing order reference.")
        '
        'radbtnCheque
        '
        Me.radbtnCheque.AutoSize = True
        Me.radbtnCheque.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.radbtnCheque.Location = New System.Drawing.Point(127, 115)
        Me.radbtnCheque.Name = "radbtnCheque"
        Me.radbtnCheque.Size = New System.Drawing.Size(61, 17)
        Me.radbtnCheque.TabIndex = 86
        Me.radbtnCheque.Text = "Cheque"
        Me.ToolTip1.SetToolTip(Me.radbtnCheque, "Enter dealer cheque book number.")
        Me.radbtnCheque.UseVisualStyleBackColor = True
        '
        'radbtnCard
        '
        Me.radbtnCard.AutoSize = True
        Me.radbtnCard.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.radbtnCard.Location = New System.Drawing.Point(203, 115)
        Me.radbtnCard.Name = "radbtnCard"
        Me.radbtnCard.Size = New System.Drawing.Size(46, 17)
        Me.radbtnCard.TabIndex = 87
        Me.radbtnCard.Text = "Card"
        Me.ToolTip1.SetToolTip(Me.radbtnCard, "Enter credit or debit card number.")
        Me.radbtnCard.UseVisualStyleBackColor = True
        '
        'radbtnOther
        '
        Me.radbtnOther.AutoSize = True
        Me.radbtnOther.Checked = True
        Me.radbtnOther.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.radbtnOther.Location = New System.Drawing.Point(519, 115)
        Me.radbtnOther.Name = "radbtnOther"
        Me.radbtnOther.Size = New System.Drawing.Size(50, 17)
        Me.radbtnOther.TabIndex = 88
        Me.radbtnOther.TabStop = True
        Me.radbtnOther.Text = "Other"
        Me.ToolTip1.SetToolTip(Me.radbtnOther, "All other payment methods.")
        Me.radbtnOther.UseVisualStyleBackColor = True
        '
        'radbtnDD
        '
        Me.radbtnDD.AutoSize = True
        Me.radbtnDD.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.radbtnDD.Location = New System.Drawing.Point(264, 115)
        Me.radbtnDD.Name = "radbtnDD"
        Me.radbtnDD.Size = New System.Drawing.Size(80, 17)
        Me.radbtnDD.TabIndex = 91
        Me.radbtnDD.Text = "Direct Debit"
        Me.ToolTip1.SetToolTip(Me.radbtnDD, "Enter a direct debit or standing order reference.")
        Me.radbtnDD.UseVisualStyleBackColor = True
        '
        'radbtnCash
        '
        Me.radbtnCash.AutoSize = True
        Me.radbtnCash.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.radbtnCash.Location = New System.Drawing.Point(359, 115)
        Me.radbtnCash.Name = "radbtnCash"
        Me.radbtnCash.Size = New System.Drawing.Size(48, 17)
        Me.radbtnCash.TabIndex = 94
        Me.radbtnCash.Text = "Cash"
        Me.ToolTip1.SetToolTip(Me.radbtnCash, "For payment by cash.")
        Me.radbtnCash.UseVisualStyleBackColor = True
        '
        'radbtnBankTransfer
        '
        Me.radbtnBankTransfer.AutoSize = True
        Me.radbtnBankTransfer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.radbtnBankTransfer.Location = New System.Drawing.Point(420, 115)
        Me.radbtnBankTransfer.Name = "radbtnBankTransfer"
        Me.radbtnBankTransfer.Size = New System.Drawing.Size(91, 17)
        Me.radbtnBankTransfer.TabIndex = 95
        Me.radbtnBankTransfer.TabStop = True
        Me.radbtnBankTransfer.Text = "Bank Transfer"
        Me.ToolTip1.SetToolTip(Me.radbtnBankTransfer, "For payment by cash.")
        Me.radbtnBankTransfer.UseVisualStyleBackColor = True
        '
        'PictureBox6
        '
        Me.PictureBox6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox6.Image = My.Resources.Resources.images
        Me.PictureBox6.Location = New System.Drawing.Point(382, 20)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(14, 20)
        Me.PictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox6.TabIndex = 135
        Me.PictureBox6.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox6, "Advice on dealing with Credit Notes.")
        '
        'btnCreditNote
        '
        Me.btnCreditNote.BackColor = System.Drawing.Color.Azure
        Me.btnCreditNote.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCreditNote.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCreditNote.Location = New System.Drawing.Point(401, 19)
        Me.btnCreditNote.Name = "btnCreditNote"
        Me.btnCreditNote.Size = New System.Drawing.Size(121, 23)
        Me.btnCreditNote.TabIndex = 97
        Me.btnCreditNote.TabStop = False
        Me.btnCreditNote.Text = "This is a Credit Note"
        Me.btnCreditNote.UseVisualStyleBackColor = False
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 325)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(634, 22)
        Me.StatusStrip1.TabIndex = 10
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(10, 17)
        Me.ToolStripStatusLabel1.Text = " "
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'ToolTip2
        '
        Me.ToolTip2.IsBalloon = True
        Me.ToolTip2.ToolTipTitle = "TIP:-"
        '
        'lblReconciled
        '
        Me.lblReconciled.AutoSize = True
        Me.lblReconciled.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReconciled.ForeColor = System.Drawing.SystemColors.ButtonFace
        Me.lblReconciled.Location = New System.Drawing.Point(5, 5)
        Me.lblReconciled.Name = "lblReconciled"
        Me.lblReconciled.Size = New System.Drawing.Size(104, 16)
        Me.lblReconciled.TabIndex = 96
        Me.lblReconciled.Text = "lblReconciled"
        '
        'lblCreditNoteNotice
        '
        Me.lblCreditNoteNotice.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCreditNoteNotice.ForeColor = System.Drawing.Color.Blue
        Me.lblCreditNoteNotice.Location = New System.Drawing.Point(0, 127)
        Me.lblCreditNoteNotice.Name = "lblCreditNoteNotice"
        Me.lblCreditNoteNotice.Size = New System.Drawing.Size(634, 23)
        Me.lblCreditNoteNotice.TabIndex = 98
        Me.lblCreditNoteNotice.Text = "This is a CREDIT NOTE transaction, no payment will appear in payments list."
        Me.lblCreditNoteNotice.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblCreditNoteNotice.Visible = False
        '
        'fmEnterPayment
        '
        Me.AcceptButton = Me.btnSave
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(634, 347)
        Me.ControlBox = False
        Me.Controls.Add(Me.PictureBox6)
        Me.Controls.Add(Me.lblCreditNoteNotice)
        Me.Controls.Add(Me.btnCreditNote)
        Me.Controls.Add(Me.lblReconciled)
        Me.Controls.Add(Me.radbtnBankTransfer)
        Me.Controls.Add(Me.radbtnCash)
        Me.Controls.Add(Me.tbChequeNumber)
        Me.Controls.Add(Me.ComboBoxCard)
        Me.Controls.Add(Me.radbtnDD)
        Me.Controls.Add(Me.radbtnOther)
        Me.Controls.Add(Me.radbtnCard)
        Me.Controls.Add(Me.radbtnCheque)
        Me.Controls.Add(Me.lblPaymentIsBy)
        Me.Controls.Add(Me.lblEnterChequeNumber)
        Me.Controls.Add(Me.lblSupplierRef)
        Me.Controls.Add(Me.lblPaidByID)
        Me.Controls.Add(Me.tbAmount)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.btnContact)
        Me.Controls.Add(Me.tbContact)
        Me.Controls.Add(Me.lblReceivedFrom)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.tbReference)
        Me.Controls.Add(Me.lblBalance)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.dttmpkrDateOfPayment)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblEnterDDref)
        Me.Controls.Add(Me.ComboBoxDD)
        Me.Controls.Add(Me.lblCardNumber)
        Me.DataBindings.Add(New System.Windows.Forms.Binding("Location", My.MySettings.Default, "fmEnterPaymentLocation", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = My.MySettings.Default.fmEnterPaymentLocation
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fmEnterPayment"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "7"
        Me.ToolTip1.SetToolTip(Me, " ")
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dttmpkrDateOfPayment As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblBalance As System.Windows.Forms.Label
    Friend WithEvents tbReference As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblReceivedFrom As System.Windows.Forms.Label
    Friend WithEvents tbContact As System.Windows.Forms.TextBox
    Friend WithEvents btnContact As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents tbAmount As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblPaidByID As System.Windows.Forms.Label
    Friend WithEvents tbChequeNumber As System.Windows.Forms.TextBox
    Friend WithEvents lblSupplierRef As System.Windows.Forms.Label
    Friend WithEvents lblEnterChequeNumber As System.Windows.Forms.Label
    Friend WithEvents radbtnOther As System.Windows.Forms.RadioButton
    Friend WithEvents radbtnCard As System.Windows.Forms.RadioButton
    Friend WithEvents radbtnCheque As System.Windows.Forms.RadioButton
    Friend WithEvents lblPaymentIsBy As System.Windows.Forms.Label
    Friend WithEvents lblCardNumber As System.Windows.Forms.Label
    Friend WithEvents ComboBoxCard As System.Windows.Forms.ComboBox
    Friend WithEvents radbtnDD As System.Windows.Forms.RadioButton
    Friend WithEvents lblEnterDDref As System.Windows.Forms.Label
    Friend WithEvents ComboBoxDD As System.Windows.Forms.ComboBox
    Friend WithEvents radbtnCash As System.Windows.Forms.RadioButton
    Friend WithEvents ToolTip2 As System.Windows.Forms.ToolTip
    Friend WithEvents radbtnBankTransfer As System.Windows.Forms.RadioButton
    Friend WithEvents lblReconciled As System.Windows.Forms.Label
    Friend WithEvents lblCreditNoteNotice As System.Windows.Forms.Label
    Friend WithEvents btnCreditNote As System.Windows.Forms.Button
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
End Class
