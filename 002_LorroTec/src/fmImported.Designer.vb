<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fmImported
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fmImported))
        Me.lblDateOfDeparturelbl = New System.Windows.Forms.Label()
        Me.dtpDeparture = New System.Windows.Forms.DateTimePicker()
        Me.dtpArrival = New System.Windows.Forms.DateTimePicker()
        Me.lblDateOfArrivallbl = New System.Windows.Forms.Label()
        Me.ComboBoxMode = New System.Windows.Forms.ComboBox()
        Me.lblModeOfTransportlbl = New System.Windows.Forms.Label()
        Me.lblFromlbl = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblSelectAddress = New System.Windows.Forms.Label()
        Me.tbDeliveryAddress = New System.Windows.Forms.TextBox()
        Me.listbox1 = New System.Windows.Forms.ListBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnGetAddress = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.GBoxDeliveryAddress = New System.Windows.Forms.GroupBox()
        Me.tbPostCode = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.HelpPaymentSchemeSIV = New System.Windows.Forms.PictureBox()
        Me.btnRevaluation = New System.Windows.Forms.Button()
        Me.btnUndo = New System.Windows.Forms.Button()
        Me.ComboBoxFrom = New System.Windows.Forms.ComboBox()
        Me.ComboBoxTo = New System.Windows.Forms.ComboBox()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.btnArrivalDate = New System.Windows.Forms.Button()
        Me.lblClearArrivalDatelbl = New System.Windows.Forms.Label()
        Me.tbDVLARef = New System.Windows.Forms.TextBox()
        Me.lblDVLAReflbl = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.lbl3Months = New System.Windows.Forms.Label()
        Me.lblPurchaseDate = New System.Windows.Forms.Label()
        Me.GBoxDeliveryAddress.SuspendLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HelpPaymentSchemeSIV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblDateOfDeparturelbl
        '
        Me.lblDateOfDeparturelbl.AutoSize = True
        Me.lblDateOfDeparturelbl.Location = New System.Drawing.Point(33, 257)
        Me.lblDateOfDeparturelbl.Name = "lblDateOfDeparturelbl"
        Me.lblDateOfDeparturelbl.Size = New System.Drawing.Size(93, 13)
        Me.lblDateOfDeparturelbl.TabIndex = 0
        Me.lblDateOfDeparturelbl.Text = "Date of departure:"
        '
        'dtpDeparture
        '
        Me.dtpDeparture.Location = New System.Drawing.Point(128, 254)
        Me.dtpDeparture.Name = "dtpDeparture"
        Me.dtpDeparture.Size = New System.Drawing.Size(117, 20)
        Me.dtpDeparture.TabIndex = 3
        Me.dtpDeparture.Value = New Date(2023, 5, 17, 0, 0, 0, 0)
        '
        'dtpArrival
        '
        Me.dtpArrival.Location = New System.Drawing.Point(358, 254)
        Me.dtpArrival.Name = "dtpArrival"
        Me.dtpArrival.Size = New System.Drawing.Size(117, 20)
        Me.dtpArrival.TabIndex = 3
        Me.dtpArrival.Value = New Date(2023, 5, 17, 0, 0, 0, 0)
        '
        'lblDateOfArrivallbl
        '
        Me.lblDateOfArrivallbl.AutoSize = True
        Me.lblDateOfArrivallbl.Location = New System.Drawing.Point(280, 257)
        Me.lblDateOfArrivallbl.Name = "lblDateOfArrivallbl"
        Me.lblDateOfArrivallbl.Size = New System.Drawing.Size(76, 13)
        Me.lblDateOfArrivallbl.TabIndex = 2
        Me.lblDateOfArrivallbl.Text = "Date of arrival:"
        '
        'ComboBoxMode
        '
        Me.ComboBoxMode.FormattingEnabled = True
        Me.ComboBoxMode.Items.AddRange(New Object() {"Air", "Rail", "Sea"})
        Me.ComboBoxMode.Location = New System.Drawing.Point(129, 198)
        Me.ComboBoxMode.Name = "ComboBoxMode"
        Me.ComboBoxMode.Size = New System.Drawing.Size(55, 21)
        Me.ComboBoxMode.TabIndex = 0
        Me.ComboBoxMode.Text = "Sea"
        '
        'lblModeOfTransportlbl
        '
        Me.lblModeOfTransportlbl.AutoSize = True
        Me.lblModeOfTransportlbl.Location = New System.Drawing.Point(33, 201)
        Me.lblModeOfTransportlbl.Name = "lblModeOfTransportlbl"
        Me.lblModeOfTransportlbl.Size = New System.Drawing.Size(93, 13)
        Me.lblModeOfTransportlbl.TabIndex = 5
        Me.lblModeOfTransportlbl.Text = "Mode of transport:"
        '
        'lblFromlbl
        '
        Me.lblFromlbl.AutoSize = True
        Me.lblFromlbl.Location = New System.Drawing.Point(322, 201)
        Me.lblFromlbl.Name = "lblFromlbl"
        Me.lblFromlbl.Size = New System.Drawing.Size(33, 13)
        Me.lblFromlbl.TabIndex = 6
        Me.lblFromlbl.Text = "From:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(493, 203)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(23, 13)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "To:"
        '
        'lblSelectAddress
        '
        Me.lblSelectAddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSelectAddress.ForeColor = System.Drawing.Color.Maroon
        Me.lblSelectAddress.Location = New System.Drawing.Point(119, 183)
        Me.lblSelectAddress.Name = "lblSelectAddress"
        Me.lblSelectAddress.Size = New System.Drawing.Size(242, 22)
        Me.lblSelectAddress.TabIndex = 127
        Me.lblSelectAddress.Text = "Double click on the applicable address."
        Me.lblSelectAddress.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblSelectAddress.Visible = False
        '
        'tbDeliveryAddress
        '
        Me.tbDeliveryAddress.AcceptsReturn = True
        Me.tbDeliveryAddress.AllowDrop = True
        Me.tbDeliveryAddress.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbDeliveryAddress.Location = New System.Drawing.Point(119, 49)
        Me.tbDeliveryAddress.MaxLength = 300
        Me.tbDeliveryAddress.Multiline = True
        Me.tbDeliveryAddress.Name = "tbDeliveryAddress"
        Me.tbDeliveryAddress.Size = New System.Drawing.Size(242, 132)
        Me.tbDeliveryAddress.TabIndex = 128
        Me.tbDeliveryAddress.TabStop = False
        '
        'listbox1
        '
        Me.listbox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.listbox1.FormattingEnabled = True
        Me.listbox1.HorizontalScrollbar = True
        Me.listbox1.Location = New System.Drawing.Point(119, 49)
        Me.listbox1.Name = "listbox1"
        Me.listbox1.Size = New System.Drawing.Size(242, 132)
        Me.listbox1.TabIndex = 3
        Me.listbox1.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(23, 50)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(88, 13)
        Me.Label4.TabIndex = 130
        Me.Label4.Text = "Delivery address:"
        '
        'btnGetAddress
        '
        Me.btnGetAddress.BackColor = System.Drawing.Color.Azure
        Me.btnGetAddress.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnGetAddress.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGetAddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGetAddress.ForeColor = System.Drawing.Color.Black
        Me.btnGetAddress.Location = New System.Drawing.Point(244, 19)
        Me.btnGetAddress.Name = "btnGetAddress"
        Me.btnGetAddress.Size = New System.Drawing.Size(117, 23)
        Me.btnGetAddress.TabIndex = 7
        Me.btnGetAddress.Text = "Look up address"
        Me.ToolTip1.SetToolTip(Me.btnGetAddress, "If the address you are looking for is not contained in the looked up list, you ca" &
        "n edit or replace a selected address.")
        Me.btnGetAddress.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(23, 24)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(82, 13)
        Me.Label5.TabIndex = 132
        Me.Label5.Text = "Enter postcode:"
        '
        'GBoxDeliveryAddress
        '
        Me.GBoxDeliveryAddress.Controls.Add(Me.tbPostCode)
        Me.GBoxDeliveryAddress.Controls.Add(Me.btnGetAddress)
        Me.GBoxDeliveryAddress.Controls.Add(Me.Label5)
        Me.GBoxDeliveryAddress.Controls.Add(Me.lblSelectAddress)
        Me.GBoxDeliveryAddress.Controls.Add(Me.Label4)
        Me.GBoxDeliveryAddress.Controls.Add(Me.listbox1)
        Me.GBoxDeliveryAddress.Controls.Add(Me.tbDeliveryAddress)
        Me.GBoxDeliveryAddress.Location = New System.Drawing.Point(27, 295)
        Me.GBoxDeliveryAddress.Name = "GBoxDeliveryAddress"
        Me.GBoxDeliveryAddress.Size = New System.Drawing.Size(387, 232)
        Me.GBoxDeliveryAddress.TabIndex = 7
        Me.GBoxDeliveryAddress.TabStop = False
        Me.GBoxDeliveryAddress.Text = "Delivery address"
        '
        'tbPostCode
        '
        Me.tbPostCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbPostCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbPostCode.Location = New System.Drawing.Point(118, 22)
        Me.tbPostCode.Name = "tbPostCode"
        Me.tbPostCode.Size = New System.Drawing.Size(77, 20)
        Me.tbPostCode.TabIndex = 133
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Maroon
        Me.Label6.Location = New System.Drawing.Point(33, 21)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(862, 34)
        Me.Label6.TabIndex = 135
        Me.Label6.Text = "You must hold information for each vehicle upon which you make a claim which show" &
    "s it has been moved from Great Britain to Northern Ireland."
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Maroon
        Me.Label7.Location = New System.Drawing.Point(61, 72)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(415, 92)
        Me.Label7.TabIndex = 136
        Me.Label7.Text = resources.GetString("Label7.Text")
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Maroon
        Me.Label8.Location = New System.Drawing.Point(468, 291)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(419, 53)
        Me.Label8.TabIndex = 137
        Me.Label8.Text = "You must keep copies of all documents or other records that you produce or receiv" &
    "e that contains this information including:"
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Maroon
        Me.Label9.Location = New System.Drawing.Point(484, 344)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(286, 22)
        Me.Label9.TabIndex = 138
        Me.Label9.Text = "*  travel tickets"
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Maroon
        Me.Label10.Location = New System.Drawing.Point(498, 366)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(392, 68)
        Me.Label10.TabIndex = 139
        Me.Label10.Text = "name of ferry or shipping company and date of sailing or airway number and airpor" &
    "t, road consignment (CMR) note, courier dispatch paperwork, bill of lading or ai" &
    "rwaybill"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Maroon
        Me.Label11.Location = New System.Drawing.Point(484, 366)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(18, 16)
        Me.Label11.TabIndex = 140
        Me.Label11.Text = "* "
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Maroon
        Me.Label12.Location = New System.Drawing.Point(498, 436)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(392, 68)
        Me.Label12.TabIndex = 141
        Me.Label12.Text = "details of any haulier or other courier who makes the movement on your behalf — i" &
    "ncluding any invoices they have issued and information they have provided that i" &
    "s covered in this guidance"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Maroon
        Me.Label13.Location = New System.Drawing.Point(484, 436)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(18, 16)
        Me.Label13.TabIndex = 142
        Me.Label13.Text = "* "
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
        Me.btnCancel.Location = New System.Drawing.Point(373, 544)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 8
        Me.btnCancel.Text = "Cancel"
        Me.ToolTip1.SetToolTip(Me.btnCancel, "Close window without saving changes.")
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
        Me.btnSave.Location = New System.Drawing.Point(459, 544)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 9
        Me.btnSave.Text = "Save"
        Me.ToolTip1.SetToolTip(Me.btnSave, "Save changes and close window.")
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(291, 272)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(52, 13)
        Me.Label14.TabIndex = 145
        Me.Label14.Text = "(Optional)"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(187, 201)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(120, 13)
        Me.Label15.TabIndex = 146
        Me.Label15.Text = "(Default value is by sea)"
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'ToolTip1
        '
        Me.ToolTip1.AutomaticDelay = 0
        Me.ToolTip1.AutoPopDelay = 5000
        Me.ToolTip1.InitialDelay = 0
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ReshowDelay = 0
        Me.ToolTip1.ShowAlways = True
        '
        'HelpPaymentSchemeSIV
        '
        Me.HelpPaymentSchemeSIV.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.HelpPaymentSchemeSIV.Cursor = System.Windows.Forms.Cursors.Hand
        Me.HelpPaymentSchemeSIV.Image = Global.LorroTec.My.Resources.Resources.images
        Me.HelpPaymentSchemeSIV.Location = New System.Drawing.Point(515, 72)
        Me.HelpPaymentSchemeSIV.Name = "HelpPaymentSchemeSIV"
        Me.HelpPaymentSchemeSIV.Size = New System.Drawing.Size(14, 20)
        Me.HelpPaymentSchemeSIV.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.HelpPaymentSchemeSIV.TabIndex = 149
        Me.HelpPaymentSchemeSIV.TabStop = False
        Me.ToolTip1.SetToolTip(Me.HelpPaymentSchemeSIV, "SIV VAT rules differ slightly for Payment Scheme vehicles.")
        '
        'btnRevaluation
        '
        Me.btnRevaluation.BackColor = System.Drawing.Color.Azure
        Me.btnRevaluation.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRevaluation.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRevaluation.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnRevaluation.Location = New System.Drawing.Point(755, 171)
        Me.btnRevaluation.Name = "btnRevaluation"
        Me.btnRevaluation.Size = New System.Drawing.Size(117, 23)
        Me.btnRevaluation.TabIndex = 157
        Me.btnRevaluation.TabStop = False
        Me.btnRevaluation.Text = "Revalue this vehicle"
        Me.ToolTip1.SetToolTip(Me.btnRevaluation, "After this vehicle has been revalued, an entry will be necessary in the VAT retur" &
        "n.  Use the category ""Northern Ireland revalued SIVs"" to do this.")
        Me.btnRevaluation.UseVisualStyleBackColor = False
        Me.btnRevaluation.Visible = False
        '
        'btnUndo
        '
        Me.btnUndo.BackColor = System.Drawing.Color.Azure
        Me.btnUndo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnUndo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUndo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnUndo.Location = New System.Drawing.Point(755, 226)
        Me.btnUndo.Name = "btnUndo"
        Me.btnUndo.Size = New System.Drawing.Size(117, 23)
        Me.btnUndo.TabIndex = 158
        Me.btnUndo.TabStop = False
        Me.btnUndo.Text = "Undo revaluation."
        Me.ToolTip1.SetToolTip(Me.btnUndo, "The VAT report may need to checked and adjusted. ")
        Me.btnUndo.UseVisualStyleBackColor = False
        Me.btnUndo.Visible = False
        '
        'ComboBoxFrom
        '
        Me.ComboBoxFrom.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ComboBoxFrom.DropDownHeight = 250
        Me.ComboBoxFrom.DropDownWidth = 170
        Me.ComboBoxFrom.FormattingEnabled = True
        Me.ComboBoxFrom.IntegralHeight = False
        Me.ComboBoxFrom.Items.AddRange(New Object() {"Cairnryan", "Dover", "Fishguard", "Harwich", "Heysham", "Holyhead", "Immingham", "Killingholme", "Larne", "Newhaven", "Pembroke", "Port of Hull", "Port of Poole", "Port of Tyne", "Portsmouth International Port", "Stena Line Liverpool Port", "Troon", "Warrenpoint"})
        Me.ComboBoxFrom.Location = New System.Drawing.Point(358, 198)
        Me.ComboBoxFrom.Name = "ComboBoxFrom"
        Me.ComboBoxFrom.Size = New System.Drawing.Size(130, 21)
        Me.ComboBoxFrom.Sorted = True
        Me.ComboBoxFrom.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.ComboBoxFrom, "If port not listed, enter the port manually.")
        '
        'ComboBoxTo
        '
        Me.ComboBoxTo.DropDownHeight = 212
        Me.ComboBoxTo.DropDownWidth = 130
        Me.ComboBoxTo.FormattingEnabled = True
        Me.ComboBoxTo.IntegralHeight = False
        Me.ComboBoxTo.Items.AddRange(New Object() {"Ardglass", "Ballycastle", "Bangor", "Belfast Harbour", "Coleraine Harbour", "Londonderry Port", "Port of Larne", "Portaferry", "Portavogle", "Portstewart", "Strangford", "Warrenpoint Port"})
        Me.ComboBoxTo.Location = New System.Drawing.Point(519, 198)
        Me.ComboBoxTo.Name = "ComboBoxTo"
        Me.ComboBoxTo.Size = New System.Drawing.Size(130, 21)
        Me.ComboBoxTo.Sorted = True
        Me.ComboBoxTo.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.ComboBoxTo, "If port not listed, enter the port manually.")
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 576)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(907, 22)
        Me.StatusStrip1.TabIndex = 148
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(0, 17)
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Maroon
        Me.Label16.Location = New System.Drawing.Point(531, 72)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(350, 34)
        Me.Label16.TabIndex = 150
        Me.Label16.Text = "Special rules apply for calculating the SIV for vehicles dealt with under the Rep" &
    "ayment Scheme."
        '
        'btnArrivalDate
        '
        Me.btnArrivalDate.BackColor = System.Drawing.Color.Azure
        Me.btnArrivalDate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnArrivalDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnArrivalDate.Location = New System.Drawing.Point(358, 254)
        Me.btnArrivalDate.Name = "btnArrivalDate"
        Me.btnArrivalDate.Size = New System.Drawing.Size(117, 23)
        Me.btnArrivalDate.TabIndex = 4
        Me.btnArrivalDate.Text = "Enter date"
        Me.btnArrivalDate.UseVisualStyleBackColor = False
        '
        'lblClearArrivalDatelbl
        '
        Me.lblClearArrivalDatelbl.AutoSize = True
        Me.lblClearArrivalDatelbl.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblClearArrivalDatelbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClearArrivalDatelbl.ForeColor = System.Drawing.Color.Blue
        Me.lblClearArrivalDatelbl.Location = New System.Drawing.Point(482, 257)
        Me.lblClearArrivalDatelbl.Name = "lblClearArrivalDatelbl"
        Me.lblClearArrivalDatelbl.Size = New System.Drawing.Size(86, 13)
        Me.lblClearArrivalDatelbl.TabIndex = 152
        Me.lblClearArrivalDatelbl.Text = "Clear arrival date"
        '
        'tbDVLARef
        '
        Me.tbDVLARef.AutoCompleteCustomSource.AddRange(New String() {"Liverpool", "Heysham", "Cairnryan", "Holyhead", "Fishguard", "Pembroke"})
        Me.tbDVLARef.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.tbDVLARef.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.tbDVLARef.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbDVLARef.Location = New System.Drawing.Point(755, 254)
        Me.tbDVLARef.MaxLength = 20
        Me.tbDVLARef.Name = "tbDVLARef"
        Me.tbDVLARef.Size = New System.Drawing.Size(117, 20)
        Me.tbDVLARef.TabIndex = 5
        '
        'lblDVLAReflbl
        '
        Me.lblDVLAReflbl.AutoSize = True
        Me.lblDVLAReflbl.Location = New System.Drawing.Point(631, 257)
        Me.lblDVLAReflbl.Name = "lblDVLAReflbl"
        Me.lblDVLAReflbl.Size = New System.Drawing.Size(122, 13)
        Me.lblDVLAReflbl.TabIndex = 154
        Me.lblDVLAReflbl.Text = "DVLA Log book ref. no.:"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(653, 203)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(119, 13)
        Me.Label17.TabIndex = 155
        Me.Label17.Text = "Vehicle Purchase Date:"
        '
        'lbl3Months
        '
        Me.lbl3Months.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl3Months.ForeColor = System.Drawing.Color.Maroon
        Me.lbl3Months.Location = New System.Drawing.Point(645, 129)
        Me.lbl3Months.Name = "lbl3Months"
        Me.lbl3Months.Size = New System.Drawing.Size(242, 57)
        Me.lbl3Months.TabIndex = 156
        Me.lbl3Months.Text = "More than 3 months have elapsed since this vehicle was purchased and HMRC will now" &
    " allow a revaluation to be made (optional)."
        Me.lbl3Months.Visible = False
        '
        'lblPurchaseDate
        '
        Me.lblPurchaseDate.AutoSize = True
        Me.lblPurchaseDate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblPurchaseDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPurchaseDate.ForeColor = System.Drawing.Color.Blue
        Me.lblPurchaseDate.Location = New System.Drawing.Point(771, 203)
        Me.lblPurchaseDate.Name = "lblPurchaseDate"
        Me.lblPurchaseDate.Size = New System.Drawing.Size(78, 13)
        Me.lblPurchaseDate.TabIndex = 159
        Me.lblPurchaseDate.Text = "Purchase Date"
        '
        'fmImported
        '
        Me.AcceptButton = Me.btnSave
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(907, 598)
        Me.ControlBox = False
        Me.Controls.Add(Me.ComboBoxTo)
        Me.Controls.Add(Me.ComboBoxFrom)
        Me.Controls.Add(Me.lblPurchaseDate)
        Me.Controls.Add(Me.btnUndo)
        Me.Controls.Add(Me.btnRevaluation)
        Me.Controls.Add(Me.lbl3Months)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.tbDVLARef)
        Me.Controls.Add(Me.lblDVLAReflbl)
        Me.Controls.Add(Me.lblClearArrivalDatelbl)
        Me.Controls.Add(Me.btnArrivalDate)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.HelpPaymentSchemeSIV)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.GBoxDeliveryAddress)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblFromlbl)
        Me.Controls.Add(Me.lblModeOfTransportlbl)
        Me.Controls.Add(Me.ComboBoxMode)
        Me.Controls.Add(Me.dtpArrival)
        Me.Controls.Add(Me.lblDateOfArrivallbl)
        Me.Controls.Add(Me.dtpDeparture)
        Me.Controls.Add(Me.lblDateOfDeparturelbl)
        Me.Controls.Add(Me.Label7)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(923, 637)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(923, 637)
        Me.Name = "fmImported"
        Me.ShowIcon = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Information regarding evidence needed for a vehicle imported from Great Britain " &
    "with intention to sell in Northern Ireland."
        Me.GBoxDeliveryAddress.ResumeLayout(False)
        Me.GBoxDeliveryAddress.PerformLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HelpPaymentSchemeSIV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblDateOfDeparturelbl As Label
    Friend WithEvents dtpDeparture As DateTimePicker
    Friend WithEvents dtpArrival As DateTimePicker
    Friend WithEvents lblDateOfArrivallbl As Label
    Friend WithEvents ComboBoxMode As ComboBox
    Friend WithEvents lblModeOfTransportlbl As Label
    Friend WithEvents lblFromlbl As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents lblSelectAddress As Label
    Friend WithEvents tbDeliveryAddress As TextBox
    Friend WithEvents listbox1 As ListBox
    Friend WithEvents Label4 As Label
    Friend WithEvents btnGetAddress As Button
    Friend WithEvents Label5 As Label
    Friend WithEvents GBoxDeliveryAddress As GroupBox
    Friend WithEvents Label6 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents btnCancel As Button
    Friend WithEvents btnSave As Button
    Friend WithEvents Label14 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents ErrorProvider1 As ErrorProvider
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As ToolStripStatusLabel
    Friend WithEvents Label16 As Label
    Friend WithEvents HelpPaymentSchemeSIV As PictureBox
    Friend WithEvents btnArrivalDate As Button
    Friend WithEvents lblClearArrivalDatelbl As Label
    Friend WithEvents tbDVLARef As TextBox
    Friend WithEvents lblDVLAReflbl As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents lbl3Months As Label
    Friend WithEvents btnRevaluation As Button
    Friend WithEvents btnUndo As Button
    Friend WithEvents lblPurchaseDate As Label
    Friend WithEvents ComboBoxFrom As ComboBox
    Friend WithEvents ComboBoxTo As ComboBox
    Friend WithEvents tbPostCode As TextBox
End Class
