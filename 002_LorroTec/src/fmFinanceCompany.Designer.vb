<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class fmFinanceCompany
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Label9 As System.Windows.Forms.Label
        Dim Label7 As System.Windows.Forms.Label
        Dim Label4 As System.Windows.Forms.Label
        Dim Label5 As System.Windows.Forms.Label
        Dim Label6 As System.Windows.Forms.Label
        Dim Address1Label As System.Windows.Forms.Label
        Dim CompanyNameLabel As System.Windows.Forms.Label
        Dim Label1 As System.Windows.Forms.Label
        Me.lblFinanceNumber = New System.Windows.Forms.Label()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtbxComments = New System.Windows.Forms.TextBox()
        Me.tbURL = New System.Windows.Forms.TextBox()
        Me.tbEmail = New System.Windows.Forms.TextBox()
        Me.txtbxFax = New System.Windows.Forms.TextBox()
        Me.tbTelephone = New System.Windows.Forms.TextBox()
        Me.tbName = New System.Windows.Forms.TextBox()
        Me.tbAddress = New System.Windows.Forms.TextBox()
        Me.tbFinanceCompanyName = New System.Windows.Forms.TextBox()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblEmail = New System.Windows.Forms.LinkLabel()
        Me.lblWebSite = New System.Windows.Forms.LinkLabel()
        Me.btnLookUpPostCode = New System.Windows.Forms.Button()
        Me.tbPostCode = New System.Windows.Forms.TextBox()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.tbHiddenAddress = New System.Windows.Forms.TextBox()
        Me.tbHiddenFinanceCompanyName = New System.Windows.Forms.TextBox()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolTip2 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblSelectAddress = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lnlFinanceNoLabel = New System.Windows.Forms.Label()
        Label9 = New System.Windows.Forms.Label()
        Label7 = New System.Windows.Forms.Label()
        Label4 = New System.Windows.Forms.Label()
        Label5 = New System.Windows.Forms.Label()
        Label6 = New System.Windows.Forms.Label()
        Address1Label = New System.Windows.Forms.Label()
        CompanyNameLabel = New System.Windows.Forms.Label()
        Label1 = New System.Windows.Forms.Label()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label9
        '
        Label9.AutoSize = True
        Label9.Location = New System.Drawing.Point(355, 195)
        Label9.Name = "Label9"
        Label9.Size = New System.Drawing.Size(54, 13)
        Label9.TabIndex = 58
        Label9.Text = "Web Site:"
        Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Label9, "The finance company web site URL (in lower case).")
        '
        'Label7
        '
        Label7.AutoSize = True
        Label7.Location = New System.Drawing.Point(382, 143)
        Label7.Name = "Label7"
        Label7.Size = New System.Drawing.Size(27, 13)
        Label7.TabIndex = 55
        Label7.Text = "Fax:"
        Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Label7, "The finance company fax number.")
        '
        'Label4
        '
        Label4.AutoSize = True
        Label4.Location = New System.Drawing.Point(333, 169)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(76, 13)
        Label4.TabIndex = 54
        Label4.Text = "Email Address:"
        Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Label4, "A finance company email address (in lower case)")
        '
        'Label5
        '
        Label5.AutoSize = True
        Label5.Location = New System.Drawing.Point(348, 117)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(61, 13)
        Label5.TabIndex = 49
        Label5.Text = "Telephone:"
        Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Label5, "The finance company telephone number.")
        '
        'Label6
        '
        Label6.AutoSize = True
        Label6.Location = New System.Drawing.Point(362, 92)
        Label6.Name = "Label6"
        Label6.Size = New System.Drawing.Size(47, 13)
        Label6.TabIndex = 47
        Label6.Text = "Contact:"
        Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Label6, "A finance company contact name.")
        '
        'Address1Label
        '
        Address1Label.AutoSize = True
        Address1Label.Location = New System.Drawing.Point(34, 143)
        Address1Label.Name = "Address1Label"
        Address1Label.Size = New System.Drawing.Size(48, 13)
        Address1Label.TabIndex = 37
        Address1Label.Text = "Address:"
        Address1Label.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Address1Label, "The finance company address.")
        '
        'CompanyNameLabel
        '
        CompanyNameLabel.AutoSize = True
        CompanyNameLabel.Location = New System.Drawing.Point(18, 92)
        CompanyNameLabel.Name = "CompanyNameLabel"
        CompanyNameLabel.Size = New System.Drawing.Size(64, 13)
        CompanyNameLabel.TabIndex = 35
        CompanyNameLabel.Text = "Finance Co:"
        CompanyNameLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(CompanyNameLabel, "The finance company name.")
        '
        'Label1
        '
        Label1.AutoSize = True
        Label1.Location = New System.Drawing.Point(23, 117)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(59, 13)
        Label1.TabIndex = 81
        Label1.Text = "Post Code:"
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Label1, "The company address.")
        '
        'lblFinanceNumber
        '
        Me.lblFinanceNumber.AutoSize = True
        Me.lblFinanceNumber.BackColor = System.Drawing.SystemColors.Control
        Me.lblFinanceNumber.ForeColor = System.Drawing.Color.Blue
        Me.lblFinanceNumber.Location = New System.Drawing.Point(87, 68)
        Me.lblFinanceNumber.Name = "lblFinanceNumber"
        Me.lblFinanceNumber.Size = New System.Drawing.Size(25, 13)
        Me.lblFinanceNumber.TabIndex = 68
        Me.lblFinanceNumber.Text = "999"
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.Color.LightGreen
        Me.btnSave.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSave.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSave.Location = New System.Drawing.Point(380, 398)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 12
        Me.btnSave.Text = "Finished"
        Me.ToolTip1.SetToolTip(Me.btnSave, "Save all changes and close window.")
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
        Me.btnCancel.Location = New System.Drawing.Point(275, 398)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 11
        Me.btnCancel.Text = "Cancel"
        Me.ToolTip1.SetToolTip(Me.btnCancel, "Cancel all changes and close this window.")
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(84, 288)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(56, 13)
        Me.Label10.TabIndex = 60
        Me.Label10.Text = "Comments"
        Me.ToolTip1.SetToolTip(Me.Label10, "Comments (e.g., business hours, special rates, other phone numbers, contacts, et" &
        "c..)")
        '
        'txtbxComments
        '
        Me.txtbxComments.AcceptsReturn = True
        Me.txtbxComments.AllowDrop = True
        Me.txtbxComments.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtbxComments.Location = New System.Drawing.Point(87, 305)
        Me.txtbxComments.MaxLength = 255
        Me.txtbxComments.Multiline = True
        Me.txtbxComments.Name = "txtbxComments"
        Me.txtbxComments.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtbxComments.Size = New System.Drawing.Size(579, 70)
        Me.txtbxComments.TabIndex = 10
        Me.ToolTip1.SetToolTip(Me.txtbxComments, "Comments (e.g., business hours, special rates, other phone numbers, contacts, et" &
        "c..)")
        '
        'tbURL
        '
        Me.tbURL.AllowDrop = True
        Me.tbURL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbURL.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.tbURL.Location = New System.Drawing.Point(412, 193)
        Me.tbURL.MaxLength = 60
        Me.tbURL.Name = "tbURL"
        Me.tbURL.Size = New System.Drawing.Size(242, 20)
        Me.tbURL.TabIndex = 9
        Me.ToolTip2.SetToolTip(Me.tbURL, "Website addresses are in lower case.")
        Me.ToolTip1.SetToolTip(Me.tbURL, "The finance company web site URL (in lower case).")
        '
        'tbEmail
        '
        Me.tbEmail.AllowDrop = True
        Me.tbEmail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbEmail.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.tbEmail.Location = New System.Drawing.Point(412, 167)
        Me.tbEmail.MaxLength = 60
        Me.tbEmail.Name = "tbEmail"
        Me.tbEmail.Size = New System.Drawing.Size(242, 20)
        Me.tbEmail.TabIndex = 8
        Me.ToolTip2.SetToolTip(Me.tbEmail, "Email addresses are in lower case.")
        Me.ToolTip1.SetToolTip(Me.tbEmail, "A finance company email address (in lower case)")
        '
        'txtbxFax
        '
        Me.txtbxFax.AllowDrop = True
        Me.txtbxFax.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtbxFax.Location = New System.Drawing.Point(412, 141)
        Me.txtbxFax.MaxLength = 50
        Me.txtbxFax.Name = "txtbxFax"
        Me.txtbxFax.Size = New System.Drawing.Size(242, 20)
        Me.txtbxFax.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.txtbxFax, "The finance company fax number.")
        '
        'tbTelephone
        '
        Me.tbTelephone.AllowDrop = True
        Me.tbTelephone.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbTelephone.Location = New System.Drawing.Point(412, 115)
        Me.tbTelephone.MaxLength = 50
        Me.tbTelephone.Name = "tbTelephone"
        Me.tbTelephone.Size = New System.Drawing.Size(242, 20)
        Me.tbTelephone.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.tbTelephone, "The finance company telephone number.")
        '
        'tbName
        '
        Me.tbName.AllowDrop = True
        Me.tbName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbName.Location = New System.Drawing.Point(412, 89)
        Me.tbName.MaxLength = 50
        Me.tbName.Name = "tbName"
        Me.tbName.Size = New System.Drawing.Size(242, 20)
        Me.tbName.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.tbName, "A finance company contact name.")
        '
        'tbAddress
        '
        Me.tbAddress.AllowDrop = True
        Me.tbAddress.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbAddress.Location = New System.Drawing.Point(87, 141)
        Me.tbAddress.MaxLength = 0
        Me.tbAddress.Multiline = True
        Me.tbAddress.Name = "tbAddress"
        Me.tbAddress.Size = New System.Drawing.Size(242, 119)
        Me.tbAddress.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.tbAddress, "The Finance Company address.")
        '
        'tbFinanceCompanyName
        '
        Me.tbFinanceCompanyName.AllowDrop = True
        Me.tbFinanceCompanyName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbFinanceCompanyName.Location = New System.Drawing.Point(87, 89)
        Me.tbFinanceCompanyName.MaxLength = 50
        Me.tbFinanceCompanyName.Name = "tbFinanceCompanyName"
        Me.tbFinanceCompanyName.Size = New System.Drawing.Size(242, 20)
        Me.tbFinanceCompanyName.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.tbFinanceCompanyName, "The finance company name.")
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
        Me.ToolTip1.ReshowDelay = 0
        Me.ToolTip1.ShowAlways = True
        '
        'lblEmail
        '
        Me.lblEmail.ActiveLinkColor = System.Drawing.Color.Maroon
        Me.lblEmail.AutoSize = True
        Me.lblEmail.Enabled = False
        Me.lblEmail.Location = New System.Drawing.Point(585, 222)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Size = New System.Drawing.Size(68, 13)
        Me.lblEmail.TabIndex = 73
        Me.lblEmail.TabStop = True
        Me.lblEmail.Text = "Send email..."
        Me.ToolTip1.SetToolTip(Me.lblEmail, "Opens and email and addresses it to the contact's email address.")
        '
        'lblWebSite
        '
        Me.lblWebSite.ActiveLinkColor = System.Drawing.Color.Maroon
        Me.lblWebSite.AutoSize = True
        Me.lblWebSite.Enabled = False
        Me.lblWebSite.Location = New System.Drawing.Point(409, 222)
        Me.lblWebSite.Name = "lblWebSite"
        Me.lblWebSite.Size = New System.Drawing.Size(77, 13)
        Me.lblWebSite.TabIndex = 72
        Me.lblWebSite.TabStop = True
        Me.lblWebSite.Text = "Visit web site..."
        Me.ToolTip1.SetToolTip(Me.lblWebSite, "Opens the default browser and connects to the contact's web site.")
        '
        'btnLookUpPostCode
        '
        Me.btnLookUpPostCode.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLookUpPostCode.Location = New System.Drawing.Point(162, 113)
        Me.btnLookUpPostCode.Name = "btnLookUpPostCode"
        Me.btnLookUpPostCode.Size = New System.Drawing.Size(167, 23)
        Me.btnLookUpPostCode.TabIndex = 3
        Me.btnLookUpPostCode.Text = "Lookup PostCode"
        Me.ToolTip1.SetToolTip(Me.btnLookUpPostCode, "Click to look up an entered post code.")
        Me.btnLookUpPostCode.UseVisualStyleBackColor = True
        '
        'tbPostCode
        '
        Me.tbPostCode.AllowDrop = True
        Me.tbPostCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbPostCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbPostCode.Location = New System.Drawing.Point(87, 115)
        Me.tbPostCode.MaxLength = 50
        Me.tbPostCode.Name = "tbPostCode"
        Me.tbPostCode.Size = New System.Drawing.Size(69, 20)
        Me.tbPostCode.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.tbPostCode, "Enter a post code for an address lookup.")
        '
        'ListBox1
        '
        Me.ListBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Location = New System.Drawing.Point(87, 141)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(242, 119)
        Me.ListBox1.TabIndex = 82
        Me.ToolTip1.SetToolTip(Me.ListBox1, "Double click on a line to select an address.")
        '
        'tbHiddenAddress
        '
        Me.tbHiddenAddress.Location = New System.Drawing.Point(97, 335)
        Me.tbHiddenAddress.Name = "tbHiddenAddress"
        Me.tbHiddenAddress.Size = New System.Drawing.Size(527, 20)
        Me.tbHiddenAddress.TabIndex = 75
        '
        'tbHiddenFinanceCompanyName
        '
        Me.tbHiddenFinanceCompanyName.Location = New System.Drawing.Point(141, 89)
        Me.tbHiddenFinanceCompanyName.Name = "tbHiddenFinanceCompanyName"
        Me.tbHiddenFinanceCompanyName.Size = New System.Drawing.Size(159, 20)
        Me.tbHiddenFinanceCompanyName.TabIndex = 77
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 450)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(730, 22)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 78
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(10, 17)
        Me.ToolStripStatusLabel1.Text = " "
        '
        'ToolTip2
        '
        Me.ToolTip2.AutomaticDelay = 0
        Me.ToolTip2.AutoPopDelay = 5000
        Me.ToolTip2.InitialDelay = 0
        Me.ToolTip2.IsBalloon = True
        Me.ToolTip2.ReshowDelay = 0
        Me.ToolTip2.ShowAlways = True
        '
        'lblSelectAddress
        '
        Me.lblSelectAddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSelectAddress.ForeColor = System.Drawing.Color.Maroon
        Me.lblSelectAddress.Location = New System.Drawing.Point(87, 263)
        Me.lblSelectAddress.Name = "lblSelectAddress"
        Me.lblSelectAddress.Size = New System.Drawing.Size(242, 16)
        Me.lblSelectAddress.TabIndex = 83
        Me.lblSelectAddress.Text = "Double click on the applicable address."
        Me.lblSelectAddress.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblSelectAddress.Visible = False
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Maroon
        Me.Label2.Location = New System.Drawing.Point(0, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(730, 22)
        Me.Label2.TabIndex = 84
        Me.Label2.Text = "The Finance Company Name is necessary."
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Maroon
        Me.Label3.Location = New System.Drawing.Point(0, 31)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(730, 22)
        Me.Label3.TabIndex = 85
        Me.Label3.Text = "All other fields are optional although some Finance Companies do require their ad" &
        "dress to be on their invoices."
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lnlFinanceNoLabel
        '
        Me.lnlFinanceNoLabel.AutoSize = True
        Me.lnlFinanceNoLabel.Location = New System.Drawing.Point(17, 68)
        Me.lnlFinanceNoLabel.Name = "lnlFinanceNoLabel"
        Me.lnlFinanceNoLabel.Size = New System.Drawing.Size(65, 13)
        Me.lnlFinanceNoLabel.TabIndex = 86
        Me.lnlFinanceNoLabel.Text = "Finance No:"
        '
        'fmFinanceCompany
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(730, 472)
        Me.ControlBox = False
        Me.Controls.Add(Me.lnlFinanceNoLabel)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblSelectAddress)
        Me.Controls.Add(Me.btnLookUpPostCode)
        Me.Controls.Add(Label1)
        Me.Controls.Add(Me.tbPostCode)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.lblEmail)
        Me.Controls.Add(Me.lblWebSite)
        Me.Controls.Add(Me.lblFinanceNumber)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtbxComments)
        Me.Controls.Add(Label9)
        Me.Controls.Add(Me.tbURL)
        Me.Controls.Add(Label7)
        Me.Controls.Add(Label4)
        Me.Controls.Add(Me.tbEmail)
        Me.Controls.Add(Me.txtbxFax)
        Me.Controls.Add(Label5)
        Me.Controls.Add(Me.tbTelephone)
        Me.Controls.Add(Label6)
        Me.Controls.Add(Me.tbName)
        Me.Controls.Add(Address1Label)
        Me.Controls.Add(CompanyNameLabel)
        Me.Controls.Add(Me.tbFinanceCompanyName)
        Me.Controls.Add(Me.tbHiddenAddress)
        Me.Controls.Add(Me.tbHiddenFinanceCompanyName)
        Me.Controls.Add(Me.tbAddress)
        Me.Controls.Add(Me.ListBox1)
        Me.DataBindings.Add(New System.Windows.Forms.Binding("Location", My.MySettings.Default, "fmFinanceCompanyLocation", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = My.MySettings.Default.fmFinanceCompanyLocation
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fmFinanceCompany"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Finance Company Record"
        Me.ToolTip1.SetToolTip(Me, " Finance Company details.")
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblFinanceNumber As System.Windows.Forms.Label
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtbxComments As System.Windows.Forms.TextBox
    Friend WithEvents tbURL As System.Windows.Forms.TextBox
    Friend WithEvents tbEmail As System.Windows.Forms.TextBox
    Friend WithEvents txtbxFax As System.Windows.Forms.TextBox
    Friend WithEvents tbTelephone As System.Windows.Forms.TextBox
    Friend WithEvents tbName As System.Windows.Forms.TextBox
    Friend WithEvents tbAddress As System.Windows.Forms.TextBox
    Friend WithEvents tbFinanceCompanyName As System.Windows.Forms.TextBox
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents lblEmail As System.Windows.Forms.LinkLabel
    Friend WithEvents lblWebSite As System.Windows.Forms.LinkLabel
    Friend WithEvents tbHiddenAddress As System.Windows.Forms.TextBox
    Friend WithEvents tbHiddenFinanceCompanyName As System.Windows.Forms.TextBox
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolTip2 As System.Windows.Forms.ToolTip
    Friend WithEvents btnLookUpPostCode As Button
    Friend WithEvents tbPostCode As TextBox
    Friend WithEvents ListBox1 As ListBox
    Friend WithEvents lblSelectAddress As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents lnlFinanceNoLabel As Label
End Class
