Partial Class fm1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Globalization", "CA1303:Do not pass literals as localized parameters", MessageId:="System.Windows.Forms.ToolStripItem.set_Text(System.String)")> <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fm1))
        gpbxContact.Controls.Add(btnPrintMultipleInvoice)
        gpbxContact.ForeColor = System.Drawing.Color.Maroon
        gpbxContact.Location = New System.Drawing.Point(667, 302)
        gpbxContact.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        gpbxContact.Name = "gpbxContact"
        gpbxContact.Size = New System.Drawing.Size(184, 155)
        gpbxContact.TabIndex = 0
        gpbxContact.TabStop = False
        gpbxContact.Text = "By Contact"
        '
        'PictureBox6
        '
        PictureBox6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        PictureBox6.Cursor = System.Windows.Forms.Cursors.Hand
        PictureBox6.Image = CType(resources.GetObject("PictureBox6.Image"), System.Drawing.Image)
        PictureBox6.Location = New System.Drawing.Point(65, 0)
        PictureBox6.Name = "PictureBox6"
        PictureBox6.Size = New System.Drawing.Size(14, 20)
        PictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        PictureBox6.TabIndex = 134
        PictureBox6.TabStop = False
        ToolTip1.SetToolTip(PictureBox6, "Advice and tips when searching by Contact.")
        '
        'tbContact
        '
        tbContact.BackColor = System.Drawing.SystemColors.Control
        tbContact.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        tbContact.Enabled = False
        tbContact.ForeColor = System.Drawing.SystemColors.WindowText
        tbContact.Location = New System.Drawing.Point(9, 29)
        tbContact.MaxLength = 50
        tbContact.Name = "tbContact"
        tbContact.Size = New System.Drawing.Size(167, 20)
        tbContact.TabIndex = 3
        tbContact.TabStop = False
        '
        'lblClearContact
        '
        lblClearContact.AutoSize = True
        lblClearContact.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblClearContact.ForeColor = System.Drawing.Color.Blue
        lblClearContact.Location = New System.Drawing.Point(46, 53)
        lblClearContact.Name = "lblClearContact"
        lblClearContact.Size = New System.Drawing.Size(90, 13)
        lblClearContact.TabIndex = 6
        lblClearContact.Text = "Clear contact box"
        lblClearContact.Visible = False
        '
        'btnHelp
        '
        btnHelp.BackColor = System.Drawing.Color.LightGreen
        btnHelp.Cursor = System.Windows.Forms.Cursors.Hand
        btnHelp.FlatAppearance.BorderColor = System.Drawing.Color.Black
        btnHelp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        btnHelp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        btnHelp.ForeColor = System.Drawing.SystemColors.ControlText
        btnHelp.Location = New System.Drawing.Point(9, 127)
        btnHelp.Name = "btnHelp"
        btnHelp.Size = New System.Drawing.Size(167, 23)
        btnHelp.TabIndex = 5
        btnHelp.Text = "HELP (video)"
        btnHelp.UseVisualStyleBackColor = False
        '
        'btnPrintMultipleInvoice
        '
        btnPrintMultipleInvoice.BackColor = System.Drawing.Color.Azure
        btnPrintMultipleInvoice.Cursor = System.Windows.Forms.Cursors.Hand
        btnPrintMultipleInvoice.FlatAppearance.BorderColor = System.Drawing.Color.Black
        btnPrintMultipleInvoice.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        btnPrintMultipleInvoice.ForeColor = System.Drawing.Color.Black
        btnPrintMultipleInvoice.Location = New System.Drawing.Point(9, 73)
        btnPrintMultipleInvoice.Margin = New System.Windows.Forms.Padding(0)
        btnPrintMultipleInvoice.Name = "btnPrintMultipleInvoice"
        btnPrintMultipleInvoice.Size = New System.Drawing.Size(167, 49)
        btnPrintMultipleInvoice.TabIndex = 4
        btnPrintMultipleInvoice.Text = "Print OUTGOING invoice for contact with several invoices."
        btnPrintMultipleInvoice.UseVisualStyleBackColor = False
        '
        'btnPrintCashbook
        '
        btnPrintCashbook.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        btnPrintCashbook.BackColor = System.Drawing.Color.Azure
        btnPrintCashbook.Cursor = System.Windows.Forms.Cursors.Hand
        btnPrintCashbook.FlatAppearance.BorderColor = System.Drawing.Color.Black
        btnPrintCashbook.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        btnPrintCashbook.Image = CType(resources.GetObject("btnPrintCashbook.Image"), System.Drawing.Image)
        btnPrintCashbook.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        btnPrintCashbook.Location = New System.Drawing.Point(495, 306)
        btnPrintCashbook.Name = "btnPrintCashbook"
        btnPrintCashbook.Size = New System.Drawing.Size(167, 59)
        btnPrintCashbook.TabIndex = 0
        btnPrintCashbook.TabStop = False
        btnPrintCashbook.Text = "      Print Display Report..."
        btnPrintCashbook.UseVisualStyleBackColor = False
        '
        'gpbxInvoice
        '
        gpbxInvoice.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        gpbxInvoice.Controls.Add(PictureBox4)
        gpbxInvoice.Controls.Add(lblClearReference)
        gpbxInvoice.Controls.Add(tbReference)
        gpbxInvoice.ForeColor = System.Drawing.Color.Maroon
        gpbxInvoice.Location = New System.Drawing.Point(322, 370)
        gpbxInvoice.Name = "gpbxInvoice"
        gpbxInvoice.Size = New System.Drawing.Size(167, 87)
        gpbxInvoice.TabIndex = 0
        gpbxInvoice.TabStop = False
        gpbxInvoice.Text = "By Reference"
        '
        'PictureBox4
        '
        PictureBox4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        PictureBox4.Cursor = System.Windows.Forms.Cursors.Hand
        PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        PictureBox4.Location = New System.Drawing.Point(79, 1)
        PictureBox4.Name = "PictureBox4"
        PictureBox4.Size = New System.Drawing.Size(14, 20)
        PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        PictureBox4.TabIndex = 132
        PictureBox4.TabStop = False
        ToolTip1.SetToolTip(PictureBox4, "Advice and tips when searching by reference.")
        '
        'lblClearReference
        '
        lblClearReference.AutoSize = True
        lblClearReference.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblClearReference.ForeColor = System.Drawing.Color.Blue
        lblClearReference.Location = New System.Drawing.Point(34, 58)
        lblClearReference.Name = "lblClearReference"
        lblClearReference.Size = New System.Drawing.Size(99, 13)
        lblClearReference.TabIndex = 7
        lblClearReference.Text = "Clear reference box"
        lblClearReference.Visible = False
        '
        'tbReference
        '
        tbReference.BackColor = System.Drawing.SystemColors.Control
        tbReference.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        tbReference.Enabled = False
        tbReference.Location = New System.Drawing.Point(8, 28)
        tbReference.MaxLength = 50
        tbReference.Name = "tbReference"
        tbReference.Size = New System.Drawing.Size(150, 20)
        tbReference.TabIndex = 1
        tbReference.TabStop = False
        '
        'gpbxStockNumber
        '
        gpbxStockNumber.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        gpbxStockNumber.Controls.Add(PictureBox1)
        gpbxStockNumber.Controls.Add(btnDown)
        gpbxStockNumber.Controls.Add(btnUp)
        gpbxStockNumber.Controls.Add(tbStockNumber)
        gpbxStockNumber.ForeColor = System.Drawing.Color.Maroon
        gpbxStockNumber.Location = New System.Drawing.Point(188, 380)
        gpbxStockNumber.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        gpbxStockNumber.Name = "gpbxStockNumber"
        gpbxStockNumber.Size = New System.Drawing.Size(129, 77)
        gpbxStockNumber.TabIndex = 0
        gpbxStockNumber.TabStop = False
        gpbxStockNumber.Text = "By Stock No."
        '
        'PictureBox1
        '
        PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        PictureBox1.Cursor = System.Windows.Forms.Cursors.Hand
        PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        PictureBox1.Location = New System.Drawing.Point(58, 47)
        PictureBox1.Name = "PictureBox1"
        PictureBox1.Size = New System.Drawing.Size(14, 20)
        PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        PictureBox1.TabIndex = 131
        PictureBox1.TabStop = False
        ToolTip1.SetToolTip(PictureBox1, "Advice re stock number searches.")
        '
        'btnDown
        '
        btnDown.BackColor = System.Drawing.Color.Azure
        btnDown.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        btnDown.Location = New System.Drawing.Point(10, 45)
        btnDown.Name = "btnDown"
        btnDown.Size = New System.Drawing.Size(43, 23)
        btnDown.TabIndex = 5
        btnDown.Text = "<"
        ToolTip1.SetToolTip(btnDown, "Go to the previous stock number.")
        btnDown.UseVisualStyleBackColor = False
        '
        'btnUp
        '
        btnUp.BackColor = System.Drawing.Color.Azure
        btnUp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        btnUp.Location = New System.Drawing.Point(77, 45)
        btnUp.Name = "btnUp"
        btnUp.Size = New System.Drawing.Size(43, 23)
        btnUp.TabIndex = 4
        btnUp.Text = ">"
        ToolTip1.SetToolTip(btnUp, "Go to the next stock number.")
        btnUp.UseVisualStyleBackColor = False
        '
        'tbStockNumber
        '
        tbStockNumber.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        tbStockNumber.Enabled = False
        tbStockNumber.Location = New System.Drawing.Point(10, 16)
        tbStockNumber.Name = "tbStockNumber"
        tbStockNumber.Size = New System.Drawing.Size(110, 20)
        tbStockNumber.TabIndex = 3
        '
        'gpbxDates
        '
        gpbxDates.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        gpbxDates.BackColor = System.Drawing.SystemColors.ButtonFace
        gpbxDates.Controls.Add(PictureBox7)
        gpbxDates.Controls.Add(Label6)
        gpbxDates.Controls.Add(Label5)
        gpbxDates.Controls.Add(DtTmPkrTo)
        gpbxDates.Controls.Add(DtTmPkrFrom)
        gpbxDates.ForeColor = System.Drawing.Color.Maroon
        gpbxDates.Location = New System.Drawing.Point(188, 301)
        gpbxDates.Name = "gpbxDates"
        gpbxDates.Size = New System.Drawing.Size(129, 79)
        gpbxDates.TabIndex = 0
        gpbxDates.TabStop = False
        gpbxDates.Text = "By Dates"
        '
        'PictureBox7
        '
        PictureBox7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        PictureBox7.Cursor = System.Windows.Forms.Cursors.Hand
        PictureBox7.Image = CType(resources.GetObject("PictureBox7.Image"), System.Drawing.Image)
        PictureBox7.Location = New System.Drawing.Point(55, 0)
        PictureBox7.Name = "PictureBox7"
        PictureBox7.Size = New System.Drawing.Size(14, 20)
        PictureBox7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        PictureBox7.TabIndex = 134
        PictureBox7.TabStop = False
        ToolTip1.SetToolTip(PictureBox7, "Advice re Cashbook date range.")
        '
        'Label6
        '
        Label6.AutoSize = True
        Label6.Location = New System.Drawing.Point(13, 52)
        Label6.Name = "Label6"
        Label6.Size = New System.Drawing.Size(23, 13)
        Label6.TabIndex = 3
        Label6.Text = "To:"
        '
        'Label5
        '
        Label5.AutoSize = True
        Label5.Location = New System.Drawing.Point(3, 26)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(33, 13)
        Label5.TabIndex = 2
        Label5.Text = "From:"
        '
        'DtTmPkrTo
        '
        DtTmPkrTo.Enabled = False
        DtTmPkrTo.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        DtTmPkrTo.Location = New System.Drawing.Point(39, 49)
        DtTmPkrTo.Name = "DtTmPkrTo"
        DtTmPkrTo.Size = New System.Drawing.Size(82, 20)
        DtTmPkrTo.TabIndex = 1
        DtTmPkrTo.Value = New Date(2000, 1, 1, 0, 0, 0, 0)
        '
        'DtTmPkrFrom
        '
        DtTmPkrFrom.Enabled = False
        DtTmPkrFrom.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        DtTmPkrFrom.Location = New System.Drawing.Point(39, 23)
        DtTmPkrFrom.Name = "DtTmPkrFrom"
        DtTmPkrFrom.Size = New System.Drawing.Size(82, 20)
        DtTmPkrFrom.TabIndex = 0
        DtTmPkrFrom.Value = New Date(2000, 1, 1, 0, 0, 0, 0)
        '
        'gpbxCriteria
        '
        gpbxCriteria.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        gpbxCriteria.BackColor = System.Drawing.SystemColors.Control
        gpbxCriteria.Controls.Add(cbExport)
        gpbxCriteria.Controls.Add(PictureBox3)
        gpbxCriteria.Controls.Add(cbDescription)
        gpbxCriteria.Controls.Add(btnFetch)
        gpbxCriteria.Controls.Add(cbCategory)
        gpbxCriteria.Controls.Add(cbReference)
        gpbxCriteria.Controls.Add(cbContact)
        gpbxCriteria.Controls.Add(cbStockNumber)
        gpbxCriteria.Controls.Add(cbDates)
        gpbxCriteria.Controls.Add(cbAllInvoices)
        gpbxCriteria.ForeColor = System.Drawing.Color.Maroon
        gpbxCriteria.Location = New System.Drawing.Point(7, 302)
        gpbxCriteria.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        gpbxCriteria.Name = "gpbxCriteria"
        gpbxCriteria.Size = New System.Drawing.Size(175, 155)
        gpbxCriteria.TabIndex = 67
        gpbxCriteria.TabStop = False
        gpbxCriteria.Text = "Select Invoice Filter"
        '
        'cbExport
        '
        cbExport.AutoSize = True
        cbExport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        cbExport.ForeColor = System.Drawing.Color.Black
        cbExport.Location = New System.Drawing.Point(6, 131)
        cbExport.Name = "cbExport"
        cbExport.Size = New System.Drawing.Size(71, 17)
        cbExport.TabIndex = 131
        cbExport.TabStop = False
        cbExport.Text = "For Export"
        ToolTip1.SetToolTip(cbExport, "Filter by EC Member State transactions.")
        cbExport.UseVisualStyleBackColor = True
        '
        'PictureBox3
        '
        PictureBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        PictureBox3.Cursor = System.Windows.Forms.Cursors.Hand
        PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        PictureBox3.Location = New System.Drawing.Point(131, 0)
        PictureBox3.Name = "PictureBox3"
        PictureBox3.Size = New System.Drawing.Size(14, 20)
        PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        PictureBox3.TabIndex = 130
        PictureBox3.TabStop = False
        ToolTip1.SetToolTip(PictureBox3, "Advice re fetching Cashbook records.")
        '
        'cbDescription
        '
        cbDescription.AutoSize = True
        cbDescription.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        cbDescription.ForeColor = System.Drawing.Color.Black
        cbDescription.Location = New System.Drawing.Point(6, 115)
        cbDescription.Name = "cbDescription"
        cbDescription.Size = New System.Drawing.Size(91, 17)
        cbDescription.TabIndex = 8
        cbDescription.TabStop = False
        cbDescription.Text = "By Description"
        cbDescription.UseVisualStyleBackColor = True
        '
        'btnFetch
        '
        btnFetch.BackColor = System.Drawing.Color.Azure
        btnFetch.Cursor = System.Windows.Forms.Cursors.Hand
        btnFetch.FlatAppearance.BorderColor = System.Drawing.Color.Black
        btnFetch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        btnFetch.ForeColor = System.Drawing.Color.Black
        btnFetch.Location = New System.Drawing.Point(115, 23)
        btnFetch.Name = "btnFetch"
        btnFetch.Size = New System.Drawing.Size(49, 122)
        btnFetch.TabIndex = 7
        btnFetch.Text = "Fetch Result"
        btnFetch.UseVisualStyleBackColor = False
        '
        'cbCategory
        '
        cbCategory.AutoSize = True
        cbCategory.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        cbCategory.ForeColor = System.Drawing.Color.Black
        cbCategory.Location = New System.Drawing.Point(6, 99)
        cbCategory.Name = "cbCategory"
        cbCategory.Size = New System.Drawing.Size(80, 17)
        cbCategory.TabIndex = 5
        cbCategory.TabStop = False
        cbCategory.Text = "By Category"
        cbCategory.UseVisualStyleBackColor = True
        '
        'cbReference
        '
        cbReference.AutoSize = True
        cbReference.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        cbReference.ForeColor = System.Drawing.Color.Black
        cbReference.Location = New System.Drawing.Point(6, 83)
        cbReference.Name = "cbReference"
        cbReference.Size = New System.Drawing.Size(88, 17)
        cbReference.TabIndex = 4
        cbReference.TabStop = False
        cbReference.Text = "By Reference"
        cbReference.UseVisualStyleBackColor = True
        '
        'cbContact
        '
        cbContact.AutoSize = True
        cbContact.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        cbContact.ForeColor = System.Drawing.Color.Black
        cbContact.Location = New System.Drawing.Point(6, 67)
        cbContact.Name = "cbContact"
        cbContact.Size = New System.Drawing.Size(75, 17)
        cbContact.TabIndex = 3
        cbContact.TabStop = False
        cbContact.Text = "By Contact"
        cbContact.UseVisualStyleBackColor = True
        '
        'cbStockNumber
        '
        cbStockNumber.AutoSize = True
        cbStockNumber.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        cbStockNumber.ForeColor = System.Drawing.Color.Black
        cbStockNumber.Location = New System.Drawing.Point(6, 51)
        cbStockNumber.Name = "cbStockNumber"
        cbStockNumber.Size = New System.Drawing.Size(106, 17)
        cbStockNumber.TabIndex = 2
        cbStockNumber.TabStop = False
        cbStockNumber.Text = "By Stock Number"
        cbStockNumber.UseVisualStyleBackColor = True
        '
        'cbDates
        '
        cbDates.AutoSize = True
        cbDates.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        cbDates.ForeColor = System.Drawing.Color.Black
        cbDates.Location = New System.Drawing.Point(6, 35)
        cbDates.Name = "cbDates"
        cbDates.Size = New System.Drawing.Size(66, 17)
        cbDates.TabIndex = 1
        cbDates.TabStop = False
        cbDates.Text = "By Dates"
        cbDates.UseVisualStyleBackColor = True
        '
        'cbAllInvoices
        '
        cbAllInvoices.AutoSize = True
        cbAllInvoices.Checked = True
        cbAllInvoices.CheckState = System.Windows.Forms.CheckState.Checked
        cbAllInvoices.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        cbAllInvoices.ForeColor = System.Drawing.Color.Black
        cbAllInvoices.Location = New System.Drawing.Point(6, 20)
        cbAllInvoices.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        cbAllInvoices.Name = "cbAllInvoices"
        cbAllInvoices.Size = New System.Drawing.Size(64, 17)
        cbAllInvoices.TabIndex = 0
        cbAllInvoices.TabStop = False
        cbAllInvoices.Text = "Show All"
        cbAllInvoices.UseVisualStyleBackColor = True
        '
        'lblInvoiceDispayCount
        '
        lblInvoiceDispayCount.Anchor = System.Windows.Forms.AnchorStyles.Top
        lblInvoiceDispayCount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblInvoiceDispayCount.ForeColor = System.Drawing.Color.Maroon
        lblInvoiceDispayCount.Location = New System.Drawing.Point(372, 10)
        lblInvoiceDispayCount.Name = "lblInvoiceDispayCount"
        lblInvoiceDispayCount.Size = New System.Drawing.Size(115, 13)
        lblInvoiceDispayCount.TabIndex = 65
        lblInvoiceDispayCount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        lblInvoiceDispayCount.Visible = False
        '
        'lblInvoiceDisplayedText
        '
        lblInvoiceDisplayedText.Anchor = System.Windows.Forms.AnchorStyles.Top
        lblInvoiceDisplayedText.AutoSize = True
        lblInvoiceDisplayedText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblInvoiceDisplayedText.ForeColor = System.Drawing.Color.Maroon
        lblInvoiceDisplayedText.Location = New System.Drawing.Point(368, 24)
        lblInvoiceDisplayedText.Name = "lblInvoiceDisplayedText"
        lblInvoiceDisplayedText.Size = New System.Drawing.Size(118, 13)
        lblInvoiceDisplayedText.TabIndex = 64
        lblInvoiceDisplayedText.Text = "Invoices Displayed."
        lblInvoiceDisplayedText.TextAlign = System.Drawing.ContentAlignment.TopCenter
        lblInvoiceDisplayedText.Visible = False
        '
        'btnHeaderCashBookPayments
        '
        btnHeaderCashBookPayments.Anchor = System.Windows.Forms.AnchorStyles.Top
        btnHeaderCashBookPayments.BackColor = System.Drawing.SystemColors.Control
        btnHeaderCashBookPayments.Cursor = System.Windows.Forms.Cursors.Hand
        btnHeaderCashBookPayments.FlatAppearance.BorderColor = System.Drawing.Color.Black
        btnHeaderCashBookPayments.FlatAppearance.CheckedBackColor = System.Drawing.Color.Teal
        btnHeaderCashBookPayments.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Teal
        btnHeaderCashBookPayments.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        btnHeaderCashBookPayments.ForeColor = System.Drawing.Color.Maroon
        btnHeaderCashBookPayments.Location = New System.Drawing.Point(258, 2)
        btnHeaderCashBookPayments.Name = "btnHeaderCashBookPayments"
        btnHeaderCashBookPayments.Size = New System.Drawing.Size(85, 40)
        btnHeaderCashBookPayments.TabIndex = 32
        btnHeaderCashBookPayments.Text = "Cashbook Payments  F5"
        btnHeaderCashBookPayments.UseVisualStyleBackColor = False
        '
        'btnHeaderFinance
        '
        btnHeaderFinance.Anchor = System.Windows.Forms.AnchorStyles.Top
        btnHeaderFinance.BackColor = System.Drawing.SystemColors.Control
        btnHeaderFinance.Cursor = System.Windows.Forms.Cursors.Hand
        btnHeaderFinance.FlatAppearance.BorderColor = System.Drawing.Color.Black
        btnHeaderFinance.FlatAppearance.CheckedBackColor = System.Drawing.Color.Teal
        btnHeaderFinance.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Teal
        btnHeaderFinance.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        btnHeaderFinance.ForeColor = System.Drawing.Color.Green
        btnHeaderFinance.Location = New System.Drawing.Point(86, 2)
        btnHeaderFinance.Name = "btnHeaderFinance"
        btnHeaderFinance.Size = New System.Drawing.Size(85, 40)
        btnHeaderFinance.TabIndex = 33
        btnHeaderFinance.Text = "Finance  Companies F3"
        btnHeaderFinance.UseVisualStyleBackColor = False
        '
        'btnHeaderCashbook
        '
        btnHeaderCashbook.Anchor = System.Windows.Forms.AnchorStyles.Top
        btnHeaderCashbook.BackColor = System.Drawing.SystemColors.Control
        btnHeaderCashbook.Cursor = System.Windows.Forms.Cursors.Hand
        btnHeaderCashbook.FlatAppearance.BorderColor = System.Drawing.Color.Black
        btnHeaderCashbook.FlatAppearance.CheckedBackColor = System.Drawing.Color.Teal
        btnHeaderCashbook.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Teal
        btnHeaderCashbook.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        btnHeaderCashbook.ForeColor = System.Drawing.Color.Blue
        btnHeaderCashbook.Location = New System.Drawing.Point(172, 2)
        btnHeaderCashbook.Name = "btnHeaderCashbook"
        btnHeaderCashbook.Size = New System.Drawing.Size(85, 40)
        btnHeaderCashbook.TabIndex = 34
        btnHeaderCashbook.Text = "  Cashbook Invoices   F4"
        btnHeaderCashbook.UseVisualStyleBackColor = False
        '
        'btnHeaderContacts
        '
        btnHeaderContacts.Anchor = System.Windows.Forms.AnchorStyles.Top
        btnHeaderContacts.BackColor = System.Drawing.SystemColors.Control
        btnHeaderContacts.Cursor = System.Windows.Forms.Cursors.Hand
        btnHeaderContacts.FlatAppearance.BorderColor = System.Drawing.Color.Black
        btnHeaderContacts.FlatAppearance.CheckedBackColor = System.Drawing.Color.Teal
        btnHeaderContacts.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Teal
        btnHeaderContacts.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        btnHeaderContacts.ForeColor = System.Drawing.Color.Maroon
        btnHeaderContacts.Location = New System.Drawing.Point(0, 2)
        btnHeaderContacts.Name = "btnHeaderContacts"
        btnHeaderContacts.Size = New System.Drawing.Size(85, 40)
        btnHeaderContacts.TabIndex = 35
        btnHeaderContacts.Text = " Contacts List    F2"
        btnHeaderContacts.UseVisualStyleBackColor = False
        '
        'btnHeaderReports
        '
        btnHeaderReports.Anchor = System.Windows.Forms.AnchorStyles.Top
        btnHeaderReports.BackColor = System.Drawing.SystemColors.Control
        btnHeaderReports.Cursor = System.Windows.Forms.Cursors.Hand
        btnHeaderReports.FlatAppearance.BorderColor = System.Drawing.Color.Black
        btnHeaderReports.FlatAppearance.CheckedBackColor = System.Drawing.Color.Teal
        btnHeaderReports.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Teal
        btnHeaderReports.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        btnHeaderReports.ForeColor = System.Drawing.Color.Green
        btnHeaderReports.Location = New System.Drawing.Point(344, 2)
        btnHeaderReports.Name = "btnHeaderReports"
        btnHeaderReports.Size = New System.Drawing.Size(85, 40)
        btnHeaderReports.TabIndex = 36
        btnHeaderReports.Text = "    Reports     F6"
        btnHeaderReports.UseVisualStyleBackColor = False
        '
        'btnHeaderCategories
        '
        btnHeaderCategories.Anchor = System.Windows.Forms.AnchorStyles.Top
        btnHeaderCategories.BackColor = System.Drawing.SystemColors.Control
        btnHeaderCategories.Cursor = System.Windows.Forms.Cursors.Hand
        btnHeaderCategories.FlatAppearance.BorderColor = System.Drawing.Color.Black
        btnHeaderCategories.FlatAppearance.CheckedBackColor = System.Drawing.Color.Teal
        btnHeaderCategories.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Teal
        btnHeaderCategories.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        btnHeaderCategories.ForeColor = System.Drawing.Color.Maroon
        btnHeaderCategories.Location = New System.Drawing.Point(430, 2)
        btnHeaderCategories.Name = "btnHeaderCategories"
        btnHeaderCategories.Size = New System.Drawing.Size(85, 40)
        btnHeaderCategories.TabIndex = 37
        btnHeaderCategories.Text = "   Categories     F7"
        btnHeaderCategories.UseVisualStyleBackColor = False
        '
        'btnHeaderInStock
        '
        btnHeaderInStock.Anchor = System.Windows.Forms.AnchorStyles.Top
        btnHeaderInStock.BackColor = System.Drawing.SystemColors.Control
        btnHeaderInStock.Cursor = System.Windows.Forms.Cursors.Hand
        btnHeaderInStock.FlatAppearance.BorderColor = System.Drawing.Color.Black
        btnHeaderInStock.FlatAppearance.CheckedBackColor = System.Drawing.Color.Teal
        btnHeaderInStock.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Teal
        btnHeaderInStock.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        btnHeaderInStock.ForeColor = System.Drawing.Color.Teal
        btnHeaderInStock.Location = New System.Drawing.Point(516, 2)
        btnHeaderInStock.Name = "btnHeaderInStock"
        btnHeaderInStock.Size = New System.Drawing.Size(85, 40)
        btnHeaderInStock.TabIndex = 38
        btnHeaderInStock.Text = "  IN Stock List   F8"
        btnHeaderInStock.UseVisualStyleBackColor = False
        '
        'btnHeaderEXStock
        '
        btnHeaderEXStock.Anchor = System.Windows.Forms.AnchorStyles.Top
        btnHeaderEXStock.BackColor = System.Drawing.SystemColors.Control
        btnHeaderEXStock.Cursor = System.Windows.Forms.Cursors.Hand
        btnHeaderEXStock.FlatAppearance.BorderColor = System.Drawing.Color.Black
        btnHeaderEXStock.FlatAppearance.CheckedBackColor = System.Drawing.Color.Teal
        btnHeaderEXStock.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Teal
        btnHeaderEXStock.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        btnHeaderEXStock.ForeColor = System.Drawing.Color.Blue
        btnHeaderEXStock.Location = New System.Drawing.Point(602, 2)
        btnHeaderEXStock.Name = "btnHeaderEXStock"
        btnHeaderEXStock.Size = New System.Drawing.Size(85, 40)
        btnHeaderEXStock.TabIndex = 39
        btnHeaderEXStock.Text = " EX Stock List F9"
        btnHeaderEXStock.UseVisualStyleBackColor = False
        '
        'btnHeaderSorStock
        '
        btnHeaderSorStock.Anchor = System.Windows.Forms.AnchorStyles.Top
        btnHeaderSorStock.BackColor = System.Drawing.SystemColors.Control
        btnHeaderSorStock.Cursor = System.Windows.Forms.Cursors.Hand
        btnHeaderSorStock.FlatAppearance.BorderColor = System.Drawing.Color.Black
        btnHeaderSorStock.FlatAppearance.CheckedBackColor = System.Drawing.Color.Teal
        btnHeaderSorStock.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Teal
        btnHeaderSorStock.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        btnHeaderSorStock.ForeColor = System.Drawing.Color.Maroon
        btnHeaderSorStock.Location = New System.Drawing.Point(688, 2)
        btnHeaderSorStock.Name = "btnHeaderSorStock"
        btnHeaderSorStock.Size = New System.Drawing.Size(85, 40)
        btnHeaderSorStock.TabIndex = 40
        btnHeaderSorStock.Text = "SOR Stock List F10"
        btnHeaderSorStock.UseVisualStyleBackColor = False
        '
        'btnHeaderExit
        '
        btnHeaderExit.Anchor = System.Windows.Forms.AnchorStyles.Top
        btnHeaderExit.BackColor = System.Drawing.SystemColors.Control
        btnHeaderExit.Cursor = System.Windows.Forms.Cursors.Hand
        btnHeaderExit.FlatAppearance.BorderColor = System.Drawing.Color.Black
        btnHeaderExit.FlatAppearance.CheckedBackColor = System.Drawing.Color.Teal
        btnHeaderExit.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Teal
        btnHeaderExit.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        btnHeaderExit.ForeColor = System.Drawing.Color.Red
        btnHeaderExit.Location = New System.Drawing.Point(774, 2)
        btnHeaderExit.Name = "btnHeaderExit"
        btnHeaderExit.Size = New System.Drawing.Size(85, 40)
        btnHeaderExit.TabIndex = 41
        btnHeaderExit.Text = "    Exit MTA      Alt + F4"
        btnHeaderExit.UseVisualStyleBackColor = False
        '
        'btnViewLookupRecords
        '
        btnViewLookupRecords.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        btnViewLookupRecords.BackColor = System.Drawing.Color.Azure
        btnViewLookupRecords.Cursor = System.Windows.Forms.Cursors.Hand
        btnViewLookupRecords.FlatAppearance.BorderColor = System.Drawing.Color.Black
        btnViewLookupRecords.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        btnViewLookupRecords.Location = New System.Drawing.Point(703, 420)
        btnViewLookupRecords.Name = "btnViewLookupRecords"
        btnViewLookupRecords.Size = New System.Drawing.Size(138, 23)
        btnViewLookupRecords.TabIndex = 63
        btnViewLookupRecords.Text = "View lookup record files."
        btnViewLookupRecords.UseVisualStyleBackColor = False
        '
        'tbSearchContacts
        '
        tbSearchContacts.AcceptsReturn = True
        tbSearchContacts.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        tbSearchContacts.Location = New System.Drawing.Point(126, 37)
        tbSearchContacts.MaxLength = 60
        tbSearchContacts.Name = "tbSearchContacts"
        tbSearchContacts.Size = New System.Drawing.Size(168, 20)
        tbSearchContacts.TabIndex = 0
        '
        'btnDeleteContact
        '
        btnDeleteContact.Anchor = System.Windows.Forms.AnchorStyles.None
        btnDeleteContact.BackColor = System.Drawing.Color.Azure
        btnDeleteContact.Cursor = System.Windows.Forms.Cursors.Hand
        btnDeleteContact.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        btnDeleteContact.Location = New System.Drawing.Point(451, 71)
        btnDeleteContact.Name = "btnDeleteContact"
        btnDeleteContact.Size = New System.Drawing.Size(117, 23)
        btnDeleteContact.TabIndex = 12
        btnDeleteContact.Text = "Delete this contact..."
        btnDeleteContact.UseVisualStyleBackColor = False
        '
        'btnEditContact
        '
        btnEditContact.Anchor = System.Windows.Forms.AnchorStyles.None
        btnEditContact.BackColor = System.Drawing.Color.Azure
        btnEditContact.Cursor = System.Windows.Forms.Cursors.Hand
        btnEditContact.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        btnEditContact.Location = New System.Drawing.Point(289, 71)
        btnEditContact.Name = "btnEditContact"
        btnEditContact.Size = New System.Drawing.Size(117, 23)
        btnEditContact.TabIndex = 10
        btnEditContact.Text = "Edit this contact..."
        btnEditContact.UseVisualStyleBackColor = False
        '
        'btnAddContact
        '
        btnAddContact.Anchor = System.Windows.Forms.AnchorStyles.None
        btnAddContact.BackColor = System.Drawing.Color.Azure
        btnAddContact.Cursor = System.Windows.Forms.Cursors.Hand
        btnAddContact.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        btnAddContact.Location = New System.Drawing.Point(127, 71)
        btnAddContact.Name = "btnAddContact"
        btnAddContact.Size = New System.Drawing.Size(117, 23)
        btnAddContact.TabIndex = 9
        btnAddContact.Text = "Add a new contact..."
        btnAddContact.UseVisualStyleBackColor = False
        '
        'gpbxInOut
        '
        gpbxInOut.Anchor = System.Windows.Forms.AnchorStyles.Top
        gpbxInOut.Controls.Add(radbtnIncoming)
        gpbxInOut.Controls.Add(radbtnBothInOut)
        gpbxInOut.Controls.Add(radbtnOutgoing)
        gpbxInOut.ForeColor = System.Drawing.SystemColors.ControlText
        gpbxInOut.Location = New System.Drawing.Point(-4, 4)
        gpbxInOut.Name = "gpbxInOut"
        gpbxInOut.Size = New System.Drawing.Size(201, 39)
        gpbxInOut.TabIndex = 73
        gpbxInOut.TabStop = False
        gpbxInOut.Text = "Invoices to display (Click Fetch)"
        '
        'radbtnIncoming
        '
        radbtnIncoming.AutoSize = True
        radbtnIncoming.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        radbtnIncoming.Location = New System.Drawing.Point(62, 16)
        radbtnIncoming.Name = "radbtnIncoming"
        radbtnIncoming.Size = New System.Drawing.Size(67, 17)
        radbtnIncoming.TabIndex = 1
        radbtnIncoming.Text = "Incoming"
        radbtnIncoming.UseVisualStyleBackColor = True
        '
        'radbtnBothInOut
        '
        radbtnBothInOut.AutoSize = True
        radbtnBothInOut.Checked = True
        radbtnBothInOut.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        radbtnBothInOut.Location = New System.Drawing.Point(9, 16)
        radbtnBothInOut.Name = "radbtnBothInOut"
        radbtnBothInOut.Size = New System.Drawing.Size(46, 17)
        radbtnBothInOut.TabIndex = 0
        radbtnBothInOut.TabStop = True
        radbtnBothInOut.Text = "Both"
        radbtnBothInOut.UseVisualStyleBackColor = True
        '
        'radbtnOutgoing
        '
        radbtnOutgoing.AutoSize = True
        radbtnOutgoing.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        radbtnOutgoing.Location = New System.Drawing.Point(132, 16)
        radbtnOutgoing.Name = "radbtnOutgoing"
        radbtnOutgoing.Size = New System.Drawing.Size(67, 17)
        radbtnOutgoing.TabIndex = 2
        radbtnOutgoing.Text = "Outgoing"
        radbtnOutgoing.UseVisualStyleBackColor = True
        '
        'gpbxPaidUnpaid
        '
        gpbxPaidUnpaid.Anchor = System.Windows.Forms.AnchorStyles.Top
        gpbxPaidUnpaid.Controls.Add(radbtnPaid)
        gpbxPaidUnpaid.Controls.Add(radbtnBothPaidUnpaid)
        gpbxPaidUnpaid.Controls.Add(radbtnUnpaid)
        gpbxPaidUnpaid.ForeColor = System.Drawing.SystemColors.ControlText
        gpbxPaidUnpaid.Location = New System.Drawing.Point(197, 4)
        gpbxPaidUnpaid.Name = "gpbxPaidUnpaid"
        gpbxPaidUnpaid.Size = New System.Drawing.Size(173, 39)
        gpbxPaidUnpaid.TabIndex = 74
        gpbxPaidUnpaid.TabStop = False
        gpbxPaidUnpaid.Text = "Invoices to display (Click Fetch)"
        '
        'radbtnPaid
        '
        radbtnPaid.AutoSize = True
        radbtnPaid.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        radbtnPaid.Location = New System.Drawing.Point(125, 16)
        radbtnPaid.Name = "radbtnPaid"
        radbtnPaid.Size = New System.Drawing.Size(45, 17)
        radbtnPaid.TabIndex = 1
        radbtnPaid.Text = "Paid"
        radbtnPaid.UseVisualStyleBackColor = True
        '
        'radbtnBothPaidUnpaid
        '
        radbtnBothPaidUnpaid.AutoSize = True
        radbtnBothPaidUnpaid.Checked = True
        radbtnBothPaidUnpaid.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        radbtnBothPaidUnpaid.Location = New System.Drawing.Point(9, 16)
        radbtnBothPaidUnpaid.Name = "radbtnBothPaidUnpaid"
        radbtnBothPaidUnpaid.Size = New System.Drawing.Size(46, 17)
        radbtnBothPaidUnpaid.TabIndex = 0
        radbtnBothPaidUnpaid.TabStop = True
        radbtnBothPaidUnpaid.Text = "Both"
        radbtnBothPaidUnpaid.UseVisualStyleBackColor = True
        '
        'radbtnUnpaid
        '
        radbtnUnpaid.AutoSize = True
        radbtnUnpaid.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        radbtnUnpaid.Location = New System.Drawing.Point(62, 16)
        radbtnUnpaid.Name = "radbtnUnpaid"
        radbtnUnpaid.Size = New System.Drawing.Size(58, 17)
        radbtnUnpaid.TabIndex = 2
        radbtnUnpaid.Text = "Unpaid"
        radbtnUnpaid.UseVisualStyleBackColor = True
        '
        'btnViewPrintContactList
        '
        btnViewPrintContactList.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        btnViewPrintContactList.BackColor = System.Drawing.Color.Azure
        btnViewPrintContactList.Cursor = System.Windows.Forms.Cursors.Hand
        btnViewPrintContactList.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        btnViewPrintContactList.Image = CType(resources.GetObject("btnViewPrintContactList.Image"), System.Drawing.Image)
        btnViewPrintContactList.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        btnViewPrintContactList.Location = New System.Drawing.Point(613, 71)
        btnViewPrintContactList.Name = "btnViewPrintContactList"
        btnViewPrintContactList.Size = New System.Drawing.Size(117, 23)
        btnViewPrintContactList.TabIndex = 14
        btnViewPrintContactList.Text = "View/Print List"
        btnViewPrintContactList.UseVisualStyleBackColor = False
        '
        'StatusStrip1
        '
        StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {ToolStripStatusLabel1})
        StatusStrip1.Location = New System.Drawing.Point(0, 525)
        StatusStrip1.Name = "StatusStrip1"
        StatusStrip1.Size = New System.Drawing.Size(859, 22)
        StatusStrip1.TabIndex = 63
        StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        ToolStripStatusLabel1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        ToolStripStatusLabel1.Size = New System.Drawing.Size(10, 17)
        ToolStripStatusLabel1.Text = " "
        '
        'PanelLookUps
        '
        PanelLookUps.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        PanelLookUps.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        PanelLookUps.Controls.Add(btnViewLookupRecords)
        PanelLookUps.Controls.Add(dgLookups)
        PanelLookUps.Location = New System.Drawing.Point(0, 65)
        PanelLookUps.Name = "PanelLookUps"
        PanelLookUps.Size = New System.Drawing.Size(859, 454)
        PanelLookUps.TabIndex = 64
        PanelLookUps.Visible = False
        '
        'PanelCashbook
        '
        PanelCashbook.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        PanelCashbook.Controls.Add(dgCashbook)
        PanelCashbook.Controls.Add(PictureBox8)
        PanelCashbook.Controls.Add(gpbxDescription)
        PanelCashbook.Controls.Add(btnPrintCashbook)
        PanelCashbook.Controls.Add(gpbxCriteria)
        PanelCashbook.Controls.Add(gpbxStockNumber)
        PanelCashbook.Controls.Add(gpbxPaidUnpaid)
        PanelCashbook.Controls.Add(gpbxInOut)
        PanelCashbook.Controls.Add(btnDeleteInvoice)
        PanelCashbook.Controls.Add(btnEditInvoice)
        PanelCashbook.Controls.Add(btnEnterInvoice)
        PanelCashbook.Controls.Add(lblInvoiceDisplayedText)
        PanelCashbook.Controls.Add(lblInvoiceDispayCount)
        PanelCashbook.Controls.Add(gpbxDates)
        PanelCashbook.Controls.Add(gpbxInvoice)
        PanelCashbook.Controls.Add(gpbxContact)
        PanelCashbook.Controls.Add(gpbxCategory)
        PanelCashbook.Cursor = System.Windows.Forms.Cursors.Hand
        PanelCashbook.Location = New System.Drawing.Point(0, 65)
        PanelCashbook.Margin = New System.Windows.Forms.Padding(0)
        PanelCashbook.Name = "PanelCashbook"
        PanelCashbook.Size = New System.Drawing.Size(857, 461)
        PanelCashbook.TabIndex = 63
        ToolTip1.SetToolTip(PanelCashbook, " ")
        '
        'PictureBox8
        '
        PictureBox8.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        PictureBox8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        PictureBox8.Cursor = System.Windows.Forms.Cursors.Hand
        PictureBox8.Image = CType(resources.GetObject("PictureBox8.Image"), System.Drawing.Image)
        PictureBox8.Location = New System.Drawing.Point(571, 301)
        PictureBox8.Name = "PictureBox8"
        PictureBox8.Size = New System.Drawing.Size(14, 20)
        PictureBox8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        PictureBox8.TabIndex = 134
        PictureBox8.TabStop = False
        ToolTip1.SetToolTip(PictureBox8, "About printing out the Cashbook display.")
        '
        'gpbxDescription
        '
        gpbxDescription.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        gpbxDescription.Controls.Add(PictureBox2)
        gpbxDescription.Controls.Add(lblClearDescription)
        gpbxDescription.Controls.Add(tbDescription)
        gpbxDescription.ForeColor = System.Drawing.Color.Maroon
        gpbxDescription.Location = New System.Drawing.Point(495, 369)
        gpbxDescription.Name = "gpbxDescription"
        gpbxDescription.Size = New System.Drawing.Size(167, 87)
        gpbxDescription.TabIndex = 0
        gpbxDescription.TabStop = False
        gpbxDescription.Text = "By Description"
        '
        'PictureBox2
        '
        PictureBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        PictureBox2.Cursor = System.Windows.Forms.Cursors.Hand
        PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        PictureBox2.Location = New System.Drawing.Point(81, 0)
        PictureBox2.Name = "PictureBox2"
        PictureBox2.Size = New System.Drawing.Size(14, 20)
        PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        PictureBox2.TabIndex = 131
        PictureBox2.TabStop = False
        ToolTip1.SetToolTip(PictureBox2, "Advice and tips when searching by Description.")
        '
        'lblClearDescription
        '
        lblClearDescription.AutoSize = True
        lblClearDescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblClearDescription.ForeColor = System.Drawing.Color.Blue
        lblClearDescription.Location = New System.Drawing.Point(31, 58)
        lblClearDescription.Name = "lblClearDescription"
        lblClearDescription.Size = New System.Drawing.Size(105, 13)
        lblClearDescription.TabIndex = 7
        lblClearDescription.Text = "Clear description box"
        lblClearDescription.Visible = False
        '
        'tbDescription
        '
        tbDescription.BackColor = System.Drawing.SystemColors.Control
        tbDescription.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        tbDescription.Enabled = False
        tbDescription.Location = New System.Drawing.Point(8, 28)
        tbDescription.MaxLength = 50
        tbDescription.Name = "tbDescription"
        tbDescription.Size = New System.Drawing.Size(150, 20)
        tbDescription.TabIndex = 0
        '
        'ContextMenuStripColumns
        '
        ContextMenuStripColumns.Items.AddRange(New System.Windows.Forms.ToolStripItem() {tsmiShowRetail, tsmiShowTrade, tmsiShowSIV, ToolStripSeparator40, tmsiShowMakeColum, tmsiShowBuyerLocationToolStripMenuItem, ShowMoTExpiryDatesToolStripMenuItem, ShowDaysInStockToolStripMenuItem, ShowCostsToolStripMenuItem})
        ContextMenuStripColumns.Name = "ContextMenuStripColumns"
        ContextMenuStripColumns.ShowCheckMargin = True
        ContextMenuStripColumns.ShowImageMargin = False
        ContextMenuStripColumns.Size = New System.Drawing.Size(211, 186)
        ContextMenuStripColumns.Text = "Show Retail Price Column"
        '
        'tsmiShowRetail
        '
        tsmiShowRetail.Checked = True
        tsmiShowRetail.CheckOnClick = True
        tsmiShowRetail.CheckState = System.Windows.Forms.CheckState.Checked
        tsmiShowRetail.Name = "tsmiShowRetail"
        tsmiShowRetail.Size = New System.Drawing.Size(210, 22)
        tsmiShowRetail.Text = "Show Retail Price Column"
        '
        'tsmiShowTrade
        '
        tsmiShowTrade.CheckOnClick = True
        tsmiShowTrade.Name = "tsmiShowTrade"
        tsmiShowTrade.Size = New System.Drawing.Size(210, 22)
        tsmiShowTrade.Text = "Show Trade Price Column"
        '
        'tmsiShowSIV
        '
        tmsiShowSIV.CheckOnClick = True
        tmsiShowSIV.Name = "tmsiShowSIV"
        tmsiShowSIV.Size = New System.Drawing.Size(210, 22)
        tmsiShowSIV.Text = "Show SIV Column"
        '
        'ToolStripSeparator40
        '
        ToolStripSeparator40.Name = "ToolStripSeparator40"
        ToolStripSeparator40.Size = New System.Drawing.Size(207, 6)
        '
        'tmsiShowMakeColum
        '
        tmsiShowMakeColum.CheckOnClick = True
        tmsiShowMakeColum.Name = "tmsiShowMakeColum"
        tmsiShowMakeColum.Size = New System.Drawing.Size(210, 22)
        tmsiShowMakeColum.Text = "Show Make Columm"
        '
        'tmsiShowBuyerLocationToolStripMenuItem
        '
        tmsiShowBuyerLocationToolStripMenuItem.CheckOnClick = True
        tmsiShowBuyerLocationToolStripMenuItem.Name = "tmsiShowBuyerLocationToolStripMenuItem"
    End Sub

End Class
