<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fmCashBookReferences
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fmCashBookReferences))
        Me.dgCashBookSearch = New System.Windows.Forms.DataGridView()
        Me.CBSearchByDate = New System.Windows.Forms.CheckBox()
        Me.CBSearchByRef = New System.Windows.Forms.CheckBox()
        Me.CBSearchByContact = New System.Windows.Forms.CheckBox()
        Me.CBSearchByAmountPaid = New System.Windows.Forms.CheckBox()
        Me.tbAmount = New System.Windows.Forms.TextBox()
        Me.tbInvoiceToOrFrom = New System.Windows.Forms.TextBox()
        Me.DateTimePickerFrom = New System.Windows.Forms.DateTimePicker()
        Me.tbReference = New System.Windows.Forms.TextBox()
        Me.btnGoFind = New System.Windows.Forms.Button()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblFrom = New System.Windows.Forms.Label()
        Me.DateTimePickerTo = New System.Windows.Forms.DateTimePicker()
        Me.lblTo = New System.Windows.Forms.Label()
        Me.btnPrintInvoice = New System.Windows.Forms.Button()
        Me.cbChequeNumber = New System.Windows.Forms.CheckBox()
        Me.cbCardNumber = New System.Windows.Forms.CheckBox()
        Me.cbDirectDebit = New System.Windows.Forms.CheckBox()
        Me.ComboBoxCheque = New System.Windows.Forms.ComboBox()
        Me.ComboBoxCard = New System.Windows.Forms.ComboBox()
        Me.ComboBoxDirectDebit = New System.Windows.Forms.ComboBox()
        Me.radbtnIN = New System.Windows.Forms.RadioButton()
        Me.radBtnOut = New System.Windows.Forms.RadioButton()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cbUnreconciled = New System.Windows.Forms.CheckBox()
        Me.cbReconciled = New System.Windows.Forms.CheckBox()
        Me.tbPaymentNumber = New System.Windows.Forms.TextBox()
        Me.CBSearchByPaymentNumber = New System.Windows.Forms.CheckBox()
        Me.cbShowBankTransfer = New System.Windows.Forms.CheckBox()
        Me.lblPaymentsDisplayed = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.lblRecordCount = New System.Windows.Forms.Label()
        Me.cbCash = New System.Windows.Forms.CheckBox()
        Me.cbInvoiceNumber = New System.Windows.Forms.CheckBox()
        Me.cbInvoiceNo = New System.Windows.Forms.CheckBox()
        Me.tbInvoiceNo = New System.Windows.Forms.TextBox()
        Me.cbSearchByPaymentMethod = New System.Windows.Forms.CheckBox()
        Me.tbPaymentMethod = New System.Windows.Forms.TextBox()
        Me.ToolTip2 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnFetch = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblTotal = New System.Windows.Forms.Label()
        CType(Me.dgCashBookSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgCashBookSearch
        '
        Me.dgCashBookSearch.AllowUserToAddRows = False
        Me.dgCashBookSearch.AllowUserToDeleteRows = False
        Me.dgCashBookSearch.AllowUserToOrderColumns = True
        Me.dgCashBookSearch.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Info
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.Teal
        Me.dgCashBookSearch.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgCashBookSearch.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgCashBookSearch.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgCashBookSearch.BackgroundColor = System.Drawing.SystemColors.ButtonFace
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.ButtonFace
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgCashBookSearch.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgCashBookSearch.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.Teal
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgCashBookSearch.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgCashBookSearch.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgCashBookSearch.Location = New System.Drawing.Point(0, 240)
        Me.dgCashBookSearch.MultiSelect = False
        Me.dgCashBookSearch.Name = "dgCashBookSearch"
        Me.dgCashBookSearch.ReadOnly = True
        Me.dgCashBookSearch.RowHeadersVisible = False
        Me.dgCashBookSearch.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgCashBookSearch.Size = New System.Drawing.Size(907, 283)
        Me.dgCashBookSearch.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.dgCashBookSearch, "Click on the underlined invoice number to view the related invoice.")
        Me.ToolTip2.SetToolTip(Me.dgCashBookSearch, "Click the Reconciled column to mark a payment as reconciled.")
        '
        'CBSearchByDate
        '
        Me.CBSearchByDate.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.CBSearchByDate.AutoSize = True
        Me.CBSearchByDate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CBSearchByDate.Location = New System.Drawing.Point(18, 140)
        Me.CBSearchByDate.Name = "CBSearchByDate"
        Me.CBSearchByDate.Size = New System.Drawing.Size(138, 17)
        Me.CBSearchByDate.TabIndex = 1
        Me.CBSearchByDate.Text = "Search by payment date"
        Me.ToolTip1.SetToolTip(Me.CBSearchByDate, " Show all payments for a particular date range.")
        Me.CBSearchByDate.UseVisualStyleBackColor = True
        '
        'CBSearchByRef
        '
        Me.CBSearchByRef.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.CBSearchByRef.AutoSize = True
        Me.CBSearchByRef.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CBSearchByRef.Location = New System.Drawing.Point(18, 94)
        Me.CBSearchByRef.Name = "CBSearchByRef"
        Me.CBSearchByRef.Size = New System.Drawing.Size(162, 17)
        Me.CBSearchByRef.TabIndex = 2
        Me.CBSearchByRef.Text = "Search by payment reference"
        Me.ToolTip1.SetToolTip(Me.CBSearchByRef, " Show all payments that contain a particular reference.")
        Me.CBSearchByRef.UseVisualStyleBackColor = True
        '
        'CBSearchByContact
        '
        Me.CBSearchByContact.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.CBSearchByContact.AutoSize = True
        Me.CBSearchByContact.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CBSearchByContact.Location = New System.Drawing.Point(18, 70)
        Me.CBSearchByContact.Name = "CBSearchByContact"
        Me.CBSearchByContact.Size = New System.Drawing.Size(110, 17)
        Me.CBSearchByContact.TabIndex = 3
        Me.CBSearchByContact.Text = "Search by contact"
        Me.ToolTip1.SetToolTip(Me.CBSearchByContact, " Show all payments for one contact.")
        Me.CBSearchByContact.UseVisualStyleBackColor = True
        '
        'CBSearchByAmountPaid
        '
        Me.CBSearchByAmountPaid.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.CBSearchByAmountPaid.AutoSize = True
        Me.CBSearchByAmountPaid.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CBSearchByAmountPaid.Location = New System.Drawing.Point(18, 46)
        Me.CBSearchByAmountPaid.Name = "CBSearchByAmountPaid"
        Me.CBSearchByAmountPaid.Size = New System.Drawing.Size(132, 17)
        Me.CBSearchByAmountPaid.TabIndex = 4
        Me.CBSearchByAmountPaid.Text = "Search by amount paid"
        Me.ToolTip1.SetToolTip(Me.CBSearchByAmountPaid, " Show all payments for a particular amount.")
        Me.CBSearchByAmountPaid.UseVisualStyleBackColor = True
        '
        'tbAmount
        '
        Me.tbAmount.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.tbAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbAmount.Enabled = False
        Me.tbAmount.Location = New System.Drawing.Point(203, 46)
        Me.tbAmount.Name = "tbAmount"
        Me.tbAmount.Size = New System.Drawing.Size(71, 20)
        Me.tbAmount.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.tbAmount, " Show all payments for a particular amount.")
        Me.tbAmount.WordWrap = False
        '
        'tbInvoiceToOrFrom
        '
        Me.tbInvoiceToOrFrom.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.tbInvoiceToOrFrom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbInvoiceToOrFrom.Enabled = False
        Me.tbInvoiceToOrFrom.Location = New System.Drawing.Point(203, 69)
        Me.tbInvoiceToOrFrom.Name = "tbInvoiceToOrFrom"
        Me.tbInvoiceToOrFrom.Size = New System.Drawing.Size(215, 20)
        Me.tbInvoiceToOrFrom.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.tbInvoiceToOrFrom, " Show all payments for one contact.")
        Me.tbInvoiceToOrFrom.WordWrap = False
        '
        'DateTimePickerFrom
        '
        Me.DateTimePickerFrom.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.DateTimePickerFrom.Enabled = False
        Me.DateTimePickerFrom.Location = New System.Drawing.Point(203, 140)
        Me.DateTimePickerFrom.Name = "DateTimePickerFrom"
        Me.DateTimePickerFrom.Size = New System.Drawing.Size(121, 20)
        Me.DateTimePickerFrom.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.DateTimePickerFrom, " Show all payments for a particular date range.")
        '
        'tbReference
        '
        Me.tbReference.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.tbReference.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbReference.Enabled = False
        Me.tbReference.Location = New System.Drawing.Point(203, 92)
        Me.tbReference.Name = "tbReference"
        Me.tbReference.Size = New System.Drawing.Size(215, 20)
        Me.tbReference.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.tbReference, " Show all payments that contain a particular reference.")
        Me.tbReference.WordWrap = False
        '
        'btnGoFind
        '
        Me.btnGoFind.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnGoFind.BackColor = System.Drawing.Color.Azure
        Me.btnGoFind.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnGoFind.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGoFind.ForeColor = System.Drawing.Color.Black
        Me.btnGoFind.Location = New System.Drawing.Point(356, 285)
        Me.btnGoFind.Name = "btnGoFind"
        Me.btnGoFind.Size = New System.Drawing.Size(75, 23)
        Me.btnGoFind.TabIndex = 9
        Me.btnGoFind.Text = "Go Find"
        Me.ToolTip1.SetToolTip(Me.btnGoFind, " Show payment listing according to selected box")
        Me.btnGoFind.UseVisualStyleBackColor = False
        '
        'btnClear
        '
        Me.btnClear.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnClear.BackColor = System.Drawing.Color.Azure
        Me.btnClear.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnClear.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClear.ForeColor = System.Drawing.Color.Black
        Me.btnClear.Location = New System.Drawing.Point(319, 530)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(269, 23)
        Me.btnClear.TabIndex = 10
        Me.btnClear.Text = "CLEAR   selection boxes for another search"
        Me.ToolTip1.SetToolTip(Me.btnClear, " Reset all boxes to empty")
        Me.btnClear.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Maroon
        Me.Label1.Location = New System.Drawing.Point(2, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(902, 19)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "Make a selection and then press the return key to view."
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.Label1, "Tick boxes that select which payments to display and then press Enter/Return key" &
        ".")
        '
        'lblFrom
        '
        Me.lblFrom.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblFrom.AutoSize = True
        Me.lblFrom.Location = New System.Drawing.Point(168, 144)
        Me.lblFrom.Name = "lblFrom"
        Me.lblFrom.Size = New System.Drawing.Size(33, 13)
        Me.lblFrom.TabIndex = 13
        Me.lblFrom.Text = "From:"
        Me.ToolTip1.SetToolTip(Me.lblFrom, " Show all payments for a particular date range.")
        '
        'DateTimePickerTo
        '
        Me.DateTimePickerTo.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.DateTimePickerTo.Enabled = False
        Me.DateTimePickerTo.Location = New System.Drawing.Point(203, 166)
        Me.DateTimePickerTo.Name = "DateTimePickerTo"
        Me.DateTimePickerTo.Size = New System.Drawing.Size(121, 20)
        Me.DateTimePickerTo.TabIndex = 14
        Me.ToolTip1.SetToolTip(Me.DateTimePickerTo, " Show all payments for a particular date range.")
        '
        'lblTo
        '
        Me.lblTo.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblTo.AutoSize = True
        Me.lblTo.Location = New System.Drawing.Point(177, 169)
        Me.lblTo.Name = "lblTo"
        Me.lblTo.Size = New System.Drawing.Size(23, 13)
        Me.lblTo.TabIndex = 15
        Me.lblTo.Text = "To:"
        Me.ToolTip1.SetToolTip(Me.lblTo, " Show all payments for a particular date range.")
        '
        'btnPrintInvoice
        '
        Me.btnPrintInvoice.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPrintInvoice.BackColor = System.Drawing.Color.Azure
        Me.btnPrintInvoice.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPrintInvoice.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrintInvoice.ForeColor = System.Drawing.Color.Black
        Me.btnPrintInvoice.Image = CType(resources.GetObject("btnPrintInvoice.Image"), System.Drawing.Image)
        Me.btnPrintInvoice.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPrintInvoice.Location = New System.Drawing.Point(721, 530)
        Me.btnPrintInvoice.Name = "btnPrintInvoice"
        Me.btnPrintInvoice.Size = New System.Drawing.Size(179, 23)
        Me.btnPrintInvoice.TabIndex = 16
        Me.btnPrintInvoice.TabStop = False
        Me.btnPrintInvoice.Text = "View / Print report..."
        Me.ToolTip1.SetToolTip(Me.btnPrintInvoice, "Click to view a report for printing out...")
        Me.btnPrintInvoice.UseVisualStyleBackColor = False
        '
        'cbChequeNumber
        '
        Me.cbChequeNumber.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.cbChequeNumber.AutoSize = True
        Me.cbChequeNumber.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbChequeNumber.Location = New System.Drawing.Point(467, 46)
        Me.cbChequeNumber.Name = "cbChequeNumber"
        Me.cbChequeNumber.Size = New System.Drawing.Size(148, 17)
        Me.cbChequeNumber.TabIndex = 18
        Me.cbChequeNumber.Text = "Search by cheque number"
        Me.ToolTip1.SetToolTip(Me.cbChequeNumber, "Show all payments that were paid using a particular cheque number.")
        Me.cbChequeNumber.UseVisualStyleBackColor = True
        '
        'cbCardNumber
        '
        Me.cbCardNumber.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.cbCardNumber.AutoSize = True
        Me.cbCardNumber.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbCardNumber.Location = New System.Drawing.Point(467, 67)
        Me.cbCardNumber.Name = "cbCardNumber"
        Me.cbCardNumber.Size = New System.Drawing.Size(133, 17)
        Me.cbCardNumber.TabIndex = 19
        Me.cbCardNumber.Text = "Search by card number"
        Me.ToolTip1.SetToolTip(Me.cbCardNumber, " Show all payments using a particular card number.")
        Me.cbCardNumber.UseVisualStyleBackColor = True
        '
        'cbDirectDebit
        '
        Me.cbDirectDebit.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.cbDirectDebit.AutoSize = True
        Me.cbDirectDebit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbDirectDebit.Location = New System.Drawing.Point(467, 88)
        Me.cbDirectDebit.Name = "cbDirectDebit"
        Me.cbDirectDebit.Size = New System.Drawing.Size(174, 17)
        Me.cbDirectDebit.TabIndex = 20
        Me.cbDirectDebit.Text = "Search by direct debit reference"
        Me.ToolTip1.SetToolTip(Me.cbDirectDebit, " Show all payments for a particular direct debit reference.")
        Me.cbDirectDebit.UseVisualStyleBackColor = True
        '
        'ComboBoxCheque
        '
        Me.ComboBoxCheque.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.ComboBoxCheque.Enabled = False
        Me.ComboBoxCheque.FormattingEnabled = True
        Me.ComboBoxCheque.Location = New System.Drawing.Point(671, 46)
        Me.ComboBoxCheque.Name = "ComboBoxCheque"
        Me.ComboBoxCheque.Size = New System.Drawing.Size(215, 21)
        Me.ComboBoxCheque.Sorted = True
        Me.ComboBoxCheque.TabIndex = 21
        Me.ToolTip1.SetToolTip(Me.ComboBoxCheque, "Show all payments that were paid using a particular cheque number.")
        '
        'ComboBoxCard
        '
        Me.ComboBoxCard.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.ComboBoxCard.Enabled = False
        Me.ComboBoxCard.FormattingEnabled = True
        Me.ComboBoxCard.Location = New System.Drawing.Point(671, 69)
        Me.ComboBoxCard.Name = "ComboBoxCard"
        Me.ComboBoxCard.Size = New System.Drawing.Size(215, 21)
        Me.ComboBoxCard.Sorted = True
        Me.ComboBoxCard.TabIndex = 22
        Me.ToolTip1.SetToolTip(Me.ComboBoxCard, " Show all payments using a particular card number.")
        '
        'ComboBoxDirectDebit
        '
        Me.ComboBoxDirectDebit.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.ComboBoxDirectDebit.Enabled = False
        Me.ComboBoxDirectDebit.FormattingEnabled = True
        Me.ComboBoxDirectDebit.Location = New System.Drawing.Point(671, 93)
        Me.ComboBoxDirectDebit.Name = "ComboBoxDirectDebit"
        Me.ComboBoxDirectDebit.Size = New System.Drawing.Size(215, 21)
        Me.ComboBoxDirectDebit.Sorted = True
        Me.ComboBoxDirectDebit.TabIndex = 23
        Me.ToolTip1.SetToolTip(Me.ComboBoxDirectDebit, " Show all payments for a particular direct debit reference.")
        '
        'radbtnIN
        '
        Me.radbtnIN.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.radbtnIN.AutoSize = True
        Me.radbtnIN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.radbtnIN.Location = New System.Drawing.Point(203, 194)
        Me.radbtnIN.Name = "radbtnIN"
        Me.radbtnIN.Size = New System.Drawing.Size(57, 17)
        Me.radbtnIN.TabIndex = 24
        Me.radbtnIN.Text = "Paid In"
        Me.ToolTip1.SetToolTip(Me.radbtnIN, " Show total value of payments paid in for selected payments.")
        Me.radbtnIN.UseVisualStyleBackColor = True
        '
        'radBtnOut
        '
        Me.radBtnOut.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.radBtnOut.AutoSize = True
        Me.radBtnOut.Checked = True
        Me.radBtnOut.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.radBtnOut.Location = New System.Drawing.Point(278, 194)
        Me.radBtnOut.Name = "radBtnOut"
        Me.radBtnOut.Size = New System.Drawing.Size(65, 17)
        Me.radBtnOut.TabIndex = 25
        Me.radBtnOut.TabStop = True
        Me.radBtnOut.Text = "Paid Out"
        Me.ToolTip1.SetToolTip(Me.radBtnOut, "  Show total value of payments paid out for selected payments.")
        Me.radBtnOut.UseVisualStyleBackColor = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 561)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(907, 22)
        Me.StatusStrip1.TabIndex = 29
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(0, 17)
        '
        'ToolTip1
        '
        Me.ToolTip1.ShowAlways = True
        '
        'cbUnreconciled
        '
        Me.cbUnreconciled.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.cbUnreconciled.AutoSize = True
        Me.cbUnreconciled.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbUnreconciled.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbUnreconciled.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbUnreconciled.Location = New System.Drawing.Point(703, 190)
        Me.cbUnreconciled.Name = "cbUnreconciled"
        Me.cbUnreconciled.Size = New System.Drawing.Size(117, 17)
        Me.cbUnreconciled.TabIndex = 30
        Me.cbUnreconciled.Text = "Show un-reconciled"
        Me.ToolTip1.SetToolTip(Me.cbUnreconciled, " Show all un-reconciled payments.")
        Me.cbUnreconciled.UseVisualStyleBackColor = True
        '
        'cbReconciled
        '
        Me.cbReconciled.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.cbReconciled.AutoSize = True
        Me.cbReconciled.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbReconciled.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbReconciled.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbReconciled.Location = New System.Drawing.Point(703, 211)
        Me.cbReconciled.Name = "cbReconciled"
        Me.cbReconciled.Size = New System.Drawing.Size(102, 17)
        Me.cbReconciled.TabIndex = 31
        Me.cbReconciled.Text = "Show reconciled"
        Me.ToolTip1.SetToolTip(Me.cbReconciled, " Show all reconciled payments")
        Me.cbReconciled.UseVisualStyleBackColor = True
        '
        'tbPaymentNumber
        '
        Me.tbPaymentNumber.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.tbPaymentNumber.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbPaymentNumber.Enabled = False
        Me.tbPaymentNumber.Location = New System.Drawing.Point(596, 150)
        Me.tbPaymentNumber.Name = "tbPaymentNumber"
        Me.tbPaymentNumber.Size = New System.Drawing.Size(45, 20)
        Me.tbPaymentNumber.TabIndex = 33
        Me.ToolTip1.SetToolTip(Me.tbPaymentNumber, " Show a single payment with a particular payment number.")
        Me.tbPaymentNumber.WordWrap = False
        '
        'CBSearchByPaymentNumber
        '
        Me.CBSearchByPaymentNumber.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.CBSearchByPaymentNumber.AutoSize = True
        Me.CBSearchByPaymentNumber.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CBSearchByPaymentNumber.Location = New System.Drawing.Point(467, 151)
        Me.CBSearchByPaymentNumber.Name = "CBSearchByPaymentNumber"
        Me.CBSearchByPaymentNumber.Size = New System.Drawing.Size(132, 17)
        Me.CBSearchByPaymentNumber.TabIndex = 32
        Me.CBSearchByPaymentNumber.Text = "Search by payment no."
        Me.ToolTip1.SetToolTip(Me.CBSearchByPaymentNumber, " Show a single payment with a particular payment number.")
        Me.CBSearchByPaymentNumber.UseVisualStyleBackColor = True
        '
        'cbShowBankTransfer
        '
        Me.cbShowBankTransfer.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.cbShowBankTransfer.AutoSize = True
        Me.cbShowBankTransfer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbShowBankTransfer.Location = New System.Drawing.Point(467, 109)
        Me.cbShowBankTransfer.Name = "cbShowBankTransfer"
        Me.cbShowBankTransfer.Size = New System.Drawing.Size(163, 17)
        Me.cbShowBankTransfer.TabIndex = 34
        Me.cbShowBankTransfer.Text = "Show bank transfer payments"
        Me.ToolTip1.SetToolTip(Me.cbShowBankTransfer, " Show all payments made by bank transfer")
        Me.cbShowBankTransfer.UseVisualStyleBackColor = True
        '
        'lblPaymentsDisplayed
        '
        Me.lblPaymentsDisplayed.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblPaymentsDisplayed.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPaymentsDisplayed.ForeColor = System.Drawing.Color.Maroon
        Me.lblPaymentsDisplayed.Location = New System.Drawing.Point(2, 211)
        Me.lblPaymentsDisplayed.Name = "lblPaymentsDisplayed"
        Me.lblPaymentsDisplayed.Size = New System.Drawing.Size(905, 26)
        Me.lblPaymentsDisplayed.TabIndex = 35
        Me.lblPaymentsDisplayed.Text = "Payments displaying"
        Me.lblPaymentsDisplayed.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lblPaymentsDisplayed, " ")
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.BackColor = System.Drawing.Color.Green
        Me.btnCancel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.ForeColor = System.Drawing.Color.White
        Me.btnCancel.Location = New System.Drawing.Point(9, 530)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(102, 23)
        Me.btnCancel.TabIndex = 36
        Me.btnCancel.Text = "Close window"
        Me.ToolTip1.SetToolTip(Me.btnCancel, "Close window.  Any changes to reconciles will be saved.")
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'lblRecordCount
        '
        Me.lblRecordCount.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblRecordCount.ForeColor = System.Drawing.Color.Blue
        Me.lblRecordCount.Location = New System.Drawing.Point(143, 535)
        Me.lblRecordCount.Name = "lblRecordCount"
        Me.lblRecordCount.Size = New System.Drawing.Size(148, 13)
        Me.lblRecordCount.TabIndex = 37
        Me.lblRecordCount.Text = "88888 payments listed."
        Me.lblRecordCount.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.lblRecordCount, "The number of payments in the list.")
        '
        'cbCash
        '
        Me.cbCash.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.cbCash.AutoSize = True
        Me.cbCash.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbCash.Location = New System.Drawing.Point(467, 130)
        Me.cbCash.Name = "cbCash"
        Me.cbCash.Size = New System.Drawing.Size(124, 17)
        Me.cbCash.TabIndex = 40
        Me.cbCash.Text = "Show cash payments"
        Me.ToolTip1.SetToolTip(Me.cbCash, " Show all payments made by bank transfer")
        Me.cbCash.UseVisualStyleBackColor = True
        '
        'cbInvoiceNumber
        '
        Me.cbInvoiceNumber.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.cbInvoiceNumber.AutoSize = True
        Me.cbInvoiceNumber.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbInvoiceNumber.Location = New System.Drawing.Point(467, 192)
        Me.cbInvoiceNumber.Name = "cbInvoiceNumber"
        Me.cbInvoiceNumber.Size = New System.Drawing.Size(140, 17)
        Me.cbInvoiceNumber.TabIndex = 41
        Me.cbInvoiceNumber.Text = "Search Invoice Numbers"
        Me.ToolTip1.SetToolTip(Me.cbInvoiceNumber, " Show all payments made on an invoice")
        Me.cbInvoiceNumber.UseVisualStyleBackColor = True
        '
        'cbInvoiceNo
        '
        Me.cbInvoiceNo.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.cbInvoiceNo.AutoSize = True
        Me.cbInvoiceNo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbInvoiceNo.Location = New System.Drawing.Point(467, 172)
        Me.cbInvoiceNo.Name = "cbInvoiceNo"
        Me.cbInvoiceNo.Size = New System.Drawing.Size(127, 17)
        Me.cbInvoiceNo.TabIndex = 41
        Me.cbInvoiceNo.Text = "Search for invoice no."
        Me.ToolTip1.SetToolTip(Me.cbInvoiceNo, " Show all payments relating to an invoice number.")
        Me.cbInvoiceNo.UseVisualStyleBackColor = True
        '
        'tbInvoiceNo
        '
        Me.tbInvoiceNo.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.tbInvoiceNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbInvoiceNo.Enabled = False
        Me.tbInvoiceNo.Location = New System.Drawing.Point(596, 173)
        Me.tbInvoiceNo.Name = "tbInvoiceNo"
        Me.tbInvoiceNo.Size = New System.Drawing.Size(45, 20)
        Me.tbInvoiceNo.TabIndex = 42
        Me.ToolTip1.SetToolTip(Me.tbInvoiceNo, " Show all payments relating to an invoice number.")
        Me.tbInvoiceNo.WordWrap = False
        '
        'cbSearchByPaymentMethod
        '
        Me.cbSearchByPaymentMethod.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.cbSearchByPaymentMethod.AutoSize = True
        Me.cbSearchByPaymentMethod.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbSearchByPaymentMethod.Location = New System.Drawing.Point(18, 117)
        Me.cbSearchByPaymentMethod.Name = "cbSearchByPaymentMethod"
        Me.cbSearchByPaymentMethod.Size = New System.Drawing.Size(152, 17)
        Me.cbSearchByPaymentMethod.TabIndex = 49
        Me.cbSearchByPaymentMethod.Text = "Search by payment method"
        Me.ToolTip1.SetToolTip(Me.cbSearchByPaymentMethod, " Show all payments containing a particular payment method." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.cbSearchByPaymentMethod.UseVisualStyleBackColor = True
        '
        'tbPaymentMethod
        '
        Me.tbPaymentMethod.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.tbPaymentMethod.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbPaymentMethod.Enabled = False
        Me.tbPaymentMethod.Location = New System.Drawing.Point(203, 116)
        Me.tbPaymentMethod.Name = "tbPaymentMethod"
        Me.tbPaymentMethod.Size = New System.Drawing.Size(215, 20)
        Me.tbPaymentMethod.TabIndex = 48
        Me.ToolTip1.SetToolTip(Me.tbPaymentMethod, "Show all  payments that have a particluar payment method.")
        '
        'ToolTip2
        '
        Me.ToolTip2.IsBalloon = True
        Me.ToolTip2.ShowAlways = True
        Me.ToolTip2.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip2.ToolTipTitle = "TIP:-"
        '
        'btnFetch
        '
        Me.btnFetch.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnFetch.BackColor = System.Drawing.Color.Azure
        Me.btnFetch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFetch.Location = New System.Drawing.Point(330, 140)
        Me.btnFetch.Name = "btnFetch"
        Me.btnFetch.Size = New System.Drawing.Size(88, 46)
        Me.btnFetch.TabIndex = 45
        Me.btnFetch.Text = "Display Search Result"
        Me.btnFetch.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label2.ForeColor = System.Drawing.Color.Maroon
        Me.Label2.Location = New System.Drawing.Point(835, 181)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(70, 57)
        Me.Label2.TabIndex = 46
        Me.Label2.Text = "Tick boxes to indicate a reconciled payment."
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(31, 196)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(124, 13)
        Me.Label3.TabIndex = 50
        Me.Label3.Text = "Search by payment type:"
        '
        'lblTotal
        '
        Me.lblTotal.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotal.ForeColor = System.Drawing.Color.Blue
        Me.lblTotal.Location = New System.Drawing.Point(15, 211)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(328, 26)
        Me.lblTotal.TabIndex = 51
        Me.lblTotal.Text = "Label4"
        Me.lblTotal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'fmCashBookReferences
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(907, 583)
        Me.Controls.Add(Me.dgCashBookSearch)
        Me.Controls.Add(Me.lblTotal)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cbSearchByPaymentMethod)
        Me.Controls.Add(Me.radbtnIN)
        Me.Controls.Add(Me.radBtnOut)
        Me.Controls.Add(Me.tbPaymentMethod)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnFetch)
        Me.Controls.Add(Me.tbInvoiceNo)
        Me.Controls.Add(Me.cbInvoiceNo)
        Me.Controls.Add(Me.cbCash)
        Me.Controls.Add(Me.lblRecordCount)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.cbShowBankTransfer)
        Me.Controls.Add(Me.tbPaymentNumber)
        Me.Controls.Add(Me.CBSearchByPaymentNumber)
        Me.Controls.Add(Me.cbReconciled)
        Me.Controls.Add(Me.cbUnreconciled)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ComboBoxDirectDebit)
        Me.Controls.Add(Me.ComboBoxCard)
        Me.Controls.Add(Me.ComboBoxCheque)
        Me.Controls.Add(Me.cbDirectDebit)
        Me.Controls.Add(Me.cbCardNumber)
        Me.Controls.Add(Me.cbChequeNumber)
        Me.Controls.Add(Me.btnPrintInvoice)
        Me.Controls.Add(Me.lblTo)
        Me.Controls.Add(Me.DateTimePickerTo)
        Me.Controls.Add(Me.lblFrom)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnClear)
        Me.Controls.Add(Me.tbReference)
        Me.Controls.Add(Me.DateTimePickerFrom)
        Me.Controls.Add(Me.tbInvoiceToOrFrom)
        Me.Controls.Add(Me.tbAmount)
        Me.Controls.Add(Me.CBSearchByAmountPaid)
        Me.Controls.Add(Me.CBSearchByContact)
        Me.Controls.Add(Me.CBSearchByRef)
        Me.Controls.Add(Me.CBSearchByDate)
        Me.Controls.Add(Me.btnGoFind)
        Me.Controls.Add(Me.lblPaymentsDisplayed)
        Me.DataBindings.Add(New System.Windows.Forms.Binding("Location", My.MySettings.Default, "fmCashBookReferencesLocation", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Location = My.MySettings.Default.fmCashBookReferencesLocation
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(923, 622)
        Me.Name = "fmCashBookReferences"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "View or Search for Cashbook Payments."
        Me.ToolTip1.SetToolTip(Me, "   ")
        CType(Me.dgCashBookSearch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dgCashBookSearch As System.Windows.Forms.DataGridView
    Friend WithEvents CBSearchByDate As System.Windows.Forms.CheckBox
    Friend WithEvents CBSearchByRef As System.Windows.Forms.CheckBox
    Friend WithEvents CBSearchByContact As System.Windows.Forms.CheckBox
    Friend WithEvents CBSearchByAmountPaid As System.Windows.Forms.CheckBox
    Friend WithEvents tbAmount As System.Windows.Forms.TextBox
    Friend WithEvents tbInvoiceToOrFrom As System.Windows.Forms.TextBox
    Friend WithEvents DateTimePickerFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents tbReference As System.Windows.Forms.TextBox
    Friend WithEvents btnGoFind As System.Windows.Forms.Button
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblFrom As System.Windows.Forms.Label
    Friend WithEvents DateTimePickerTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblTo As System.Windows.Forms.Label
    Friend WithEvents btnPrintInvoice As System.Windows.Forms.Button
    Friend WithEvents cbChequeNumber As System.Windows.Forms.CheckBox
    Friend WithEvents cbCardNumber As System.Windows.Forms.CheckBox
    Friend WithEvents cbDirectDebit As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBoxCheque As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxCard As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxDirectDebit As System.Windows.Forms.ComboBox
    Friend WithEvents radbtnIN As System.Windows.Forms.RadioButton
    Friend WithEvents radBtnOut As System.Windows.Forms.RadioButton
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents MTAv3DataSet As MTAv3DataSet
    Friend WithEvents CashBookPaymentsTableAdapter As MTAv3DataSetTableAdapters.CashBookPaymentsTableAdapter
    Friend WithEvents cbUnreconciled As System.Windows.Forms.CheckBox
    Friend WithEvents cbReconciled As System.Windows.Forms.CheckBox
    Friend WithEvents tbPaymentNumber As System.Windows.Forms.TextBox
    Friend WithEvents CBSearchByPaymentNumber As System.Windows.Forms.CheckBox
    Friend WithEvents cbShowBankTransfer As System.Windows.Forms.CheckBox
    Friend WithEvents lblPaymentsDisplayed As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lblRecordCount As System.Windows.Forms.Label
    Friend WithEvents PaymentNumberDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents InvoiceNumberDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PaymentDateDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AmountDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PaymentReferenceDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PaidByDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ChequeNumberStringDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CardNumberStringDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DirectDebitStringDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BankTransferDataGridViewCheckBoxColumn As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ReconciledDataGridViewCheckBoxColumn As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents cbCash As CheckBox
    Friend WithEvents cbInvoiceNumber As CheckBox
    Friend WithEvents cbInvoiceNo As CheckBox
    Friend WithEvents tbInvoiceNo As TextBox
    Friend WithEvents ToolTip2 As ToolTip
    Friend WithEvents DataGridViewTextBoxColumn1 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As DataGridViewTextBoxColumn
    Friend WithEvents PaidByIDDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn1 As DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn2 As DataGridViewCheckBoxColumn
    Friend WithEvents btnFetch As Button
    Friend WithEvents Label2 As Label
    Friend WithEvents tbPaymentMethod As TextBox
    Friend WithEvents cbSearchByPaymentMethod As CheckBox
    Friend WithEvents Label3 As Label
    Friend WithEvents lblTotal As Label
End Class
