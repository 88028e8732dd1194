<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fmSettings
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
        Me.lblDealerID = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tbCompanyName = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tbAddress1 = New System.Windows.Forms.TextBox()
        Me.tbAddress2 = New System.Windows.Forms.TextBox()
        Me.tbAddress3 = New System.Windows.Forms.TextBox()
        Me.tbAddress4 = New System.Windows.Forms.TextBox()
        Me.tbAddress5 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tbPostCode = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.tbTelephone = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.tbMobile = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.tbEmail = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.tbURL = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.tbVATNumber = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.tbCompanyNumber = New System.Windows.Forms.TextBox()
        Me.CheckBoxNI = New System.Windows.Forms.CheckBox()
        Me.btnRegisteredAddress = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.tbBankName = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.tbBankAccountName = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.tbBankAccountNumber = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.tbBankSortcode1 = New System.Windows.Forms.TextBox()
        Me.tbBankSortcode2 = New System.Windows.Forms.TextBox()
        Me.tbBankSortcode3 = New System.Windows.Forms.TextBox()
        Me.CheckBoxAcceptCards = New System.Windows.Forms.CheckBox()
        Me.CheckBoxDisplayBankDetails = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblDealerID
        '
        Me.lblDealerID.ForeColor = System.Drawing.Color.Blue
        Me.lblDealerID.Location = New System.Drawing.Point(130, 14)
        Me.lblDealerID.Name = "lblDealerID"
        Me.lblDealerID.Size = New System.Drawing.Size(200, 13)
        Me.lblDealerID.TabIndex = 60
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 43)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(112, 13)
        Me.Label1.TabIndex = 41
        Me.Label1.Text = "Company name :"
        '
        'tbCompanyName
        '
        Me.tbCompanyName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbCompanyName.Location = New System.Drawing.Point(130, 40)
        Me.tbCompanyName.Name = "tbCompanyName"
        Me.tbCompanyName.Size = New System.Drawing.Size(260, 20)
        Me.tbCompanyName.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 69)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(112, 13)
        Me.Label2.TabIndex = 42
        Me.Label2.Text = "Address :"
        '
        'tbAddress1
        '
        Me.tbAddress1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbAddress1.Location = New System.Drawing.Point(130, 66)
        Me.tbAddress1.Name = "tbAddress1"
        Me.tbAddress1.Size = New System.Drawing.Size(260, 20)
        Me.tbAddress1.TabIndex = 1
        '
        'tbAddress2
        '
        Me.tbAddress2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbAddress2.Location = New System.Drawing.Point(130, 92)
        Me.tbAddress2.Name = "tbAddress2"
        Me.tbAddress2.Size = New System.Drawing.Size(260, 20)
        Me.tbAddress2.TabIndex = 2
        '
        'tbAddress3
        '
        Me.tbAddress3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbAddress3.Location = New System.Drawing.Point(130, 118)
        Me.tbAddress3.Name = "tbAddress3"
        Me.tbAddress3.Size = New System.Drawing.Size(260, 20)
        Me.tbAddress3.TabIndex = 3
        '
        'tbAddress4
        '
        Me.tbAddress4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbAddress4.Location = New System.Drawing.Point(130, 144)
        Me.tbAddress4.Name = "tbAddress4"
        Me.tbAddress4.Size = New System.Drawing.Size(260, 20)
        Me.tbAddress4.TabIndex = 4
        '
        'tbAddress5
        '
        Me.tbAddress5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbAddress5.Location = New System.Drawing.Point(130, 170)
        Me.tbAddress5.Name = "tbAddress5"
        Me.tbAddress5.Size = New System.Drawing.Size(260, 20)
        Me.tbAddress5.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(12, 199)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(112, 13)
        Me.Label3.TabIndex = 43
        Me.Label3.Text = "Post code :"
        '
        'tbPostCode
        '
        Me.tbPostCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbPostCode.Location = New System.Drawing.Point(130, 196)
        Me.tbPostCode.Name = "tbPostCode"
        Me.tbPostCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbPostCode.Size = New System.Drawing.Size(100, 20)
        Me.tbPostCode.TabIndex = 6
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(12, 225)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(112, 13)
        Me.Label4.TabIndex = 44
        Me.Label4.Text = "Telephone :"
        '
        'tbTelephone
        '
        Me.tbTelephone.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbTelephone.Location = New System.Drawing.Point(130, 222)
        Me.tbTelephone.Name = "tbTelephone"
        Me.tbTelephone.Size = New System.Drawing.Size(150, 20)
        Me.tbTelephone.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(12, 251)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(112, 13)
        Me.Label5.TabIndex = 45
        Me.Label5.Text = "Mobile :"
        '
        'tbMobile
        '
        Me.tbMobile.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbMobile.Location = New System.Drawing.Point(130, 248)
        Me.tbMobile.Name = "tbMobile"
        Me.tbMobile.Size = New System.Drawing.Size(150, 20)
        Me.tbMobile.TabIndex = 8
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(12, 277)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(112, 13)
        Me.Label6.TabIndex = 46
        Me.Label6.Text = "Email :"
        '
        'tbEmail
        '
        Me.tbEmail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbEmail.Location = New System.Drawing.Point(130, 274)
        Me.tbEmail.Name = "tbEmail"
        Me.tbEmail.Size = New System.Drawing.Size(260, 20)
        Me.tbEmail.TabIndex = 9
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(12, 303)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(112, 13)
        Me.Label7.TabIndex = 47
        Me.Label7.Text = "Web site :"
        '
        'tbURL
        '
        Me.tbURL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbURL.Location = New System.Drawing.Point(130, 300)
        Me.tbURL.Name = "tbURL"
        Me.tbURL.Size = New System.Drawing.Size(260, 20)
        Me.tbURL.TabIndex = 10
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(12, 329)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(112, 13)
        Me.Label8.TabIndex = 48
        Me.Label8.Text = "VAT number :"
        '
        'tbVATNumber
        '
        Me.tbVATNumber.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbVATNumber.Location = New System.Drawing.Point(130, 326)
        Me.tbVATNumber.Name = "tbVATNumber"
        Me.tbVATNumber.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbVATNumber.Size = New System.Drawing.Size(150, 20)
        Me.tbVATNumber.TabIndex = 11
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(12, 355)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(112, 13)
        Me.Label9.TabIndex = 49
        Me.Label9.Text = "Company number :"
        '
        'tbCompanyNumber
        '
        Me.tbCompanyNumber.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbCompanyNumber.Location = New System.Drawing.Point(130, 352)
        Me.tbCompanyNumber.Name = "tbCompanyNumber"
        Me.tbCompanyNumber.Size = New System.Drawing.Size(150, 20)
        Me.tbCompanyNumber.TabIndex = 12
        '
        'CheckBoxNI
        '
        Me.CheckBoxNI.AutoSize = True
        Me.CheckBoxNI.Location = New System.Drawing.Point(130, 380)
        Me.CheckBoxNI.Name = "CheckBoxNI"
        Me.CheckBoxNI.Size = New System.Drawing.Size(250, 17)
        Me.CheckBoxNI.TabIndex = 13
        Me.CheckBoxNI.Text = "Northern Ireland dealer (imports from GB to NI)"
        Me.CheckBoxNI.UseVisualStyleBackColor = True
        '
        'btnRegisteredAddress
        '
        Me.btnRegisteredAddress.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRegisteredAddress.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btnRegisteredAddress.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnRegisteredAddress.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRegisteredAddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRegisteredAddress.ForeColor = System.Drawing.Color.Blue
        Me.btnRegisteredAddress.Location = New System.Drawing.Point(130, 406)
        Me.btnRegisteredAddress.Name = "btnRegisteredAddress"
        Me.btnRegisteredAddress.Size = New System.Drawing.Size(180, 23)
        Me.btnRegisteredAddress.TabIndex = 14
        Me.btnRegisteredAddress.Text = "Registered office address..."
        Me.btnRegisteredAddress.UseVisualStyleBackColor = False
        Me.ToolTip1.SetToolTip(Me.btnRegisteredAddress, "The registered office of a limited company, printed on invoices.")
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(8, 27)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(96, 13)
        Me.Label10.TabIndex = 50
        Me.Label10.Text = "Bank name :"
        '
        'tbBankName
        '
        Me.tbBankName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbBankName.Location = New System.Drawing.Point(106, 24)
        Me.tbBankName.Name = "tbBankName"
        Me.tbBankName.Size = New System.Drawing.Size(130, 20)
        Me.tbBankName.TabIndex = 15
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(8, 53)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(96, 13)
        Me.Label11.TabIndex = 51
        Me.Label11.Text = "Account name :"
        '
        'tbBankAccountName
        '
        Me.tbBankAccountName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbBankAccountName.Location = New System.Drawing.Point(106, 50)
        Me.tbBankAccountName.Name = "tbBankAccountName"
        Me.tbBankAccountName.Size = New System.Drawing.Size(130, 20)
        Me.tbBankAccountName.TabIndex = 16
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(8, 79)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(96, 13)
        Me.Label12.TabIndex = 52
        Me.Label12.Text = "Account number :"
        '
        'tbBankAccountNumber
        '
        Me.tbBankAccountNumber.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbBankAccountNumber.Location = New System.Drawing.Point(106, 76)
        Me.tbBankAccountNumber.Name = "tbBankAccountNumber"
        Me.tbBankAccountNumber.Size = New System.Drawing.Size(100, 20)
        Me.tbBankAccountNumber.TabIndex = 17
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(8, 105)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(96, 13)
        Me.Label13.TabIndex = 53
        Me.Label13.Text = "Sort code :"
        '
        'tbBankSortcode1
        '
        Me.tbBankSortcode1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbBankSortcode1.Location = New System.Drawing.Point(106, 102)
        Me.tbBankSortcode1.Name = "tbBankSortcode1"
        Me.tbBankSortcode1.MaxLength = 2
        Me.tbBankSortcode1.Size = New System.Drawing.Size(30, 20)
        Me.tbBankSortcode1.TabIndex = 18
        '
        'tbBankSortcode2
        '
        Me.tbBankSortcode2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbBankSortcode2.Location = New System.Drawing.Point(146, 102)
        Me.tbBankSortcode2.Name = "tbBankSortcode2"
        Me.tbBankSortcode2.MaxLength = 2
        Me.tbBankSortcode2.Size = New System.Drawing.Size(30, 20)
        Me.tbBankSortcode2.TabIndex = 19
        '
        'tbBankSortcode3
        '
        Me.tbBankSortcode3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbBankSortcode3.Location = New System.Drawing.Point(186, 102)
        Me.tbBankSortcode3.Name = "tbBankSortcode3"
        Me.tbBankSortcode3.MaxLength = 2
        Me.tbBankSortcode3.Size = New System.Drawing.Size(30, 20)
        Me.tbBankSortcode3.TabIndex = 20
        '
        'CheckBoxAcceptCards
        '
        Me.CheckBoxAcceptCards.AutoSize = True
        Me.CheckBoxAcceptCards.Location = New System.Drawing.Point(10, 132)
        Me.CheckBoxAcceptCards.Name = "CheckBoxAcceptCards"
        Me.CheckBoxAcceptCards.Size = New System.Drawing.Size(200, 17)
        Me.CheckBoxAcceptCards.TabIndex = 21
        Me.CheckBoxAcceptCards.Text = "Cards are accepted"
        Me.CheckBoxAcceptCards.UseVisualStyleBackColor = True
        '
        'CheckBoxDisplayBankDetails
        '
        Me.CheckBoxDisplayBankDetails.AutoSize = True
        Me.CheckBoxDisplayBankDetails.Location = New System.Drawing.Point(10, 156)
        Me.CheckBoxDisplayBankDetails.Name = "CheckBoxDisplayBankDetails"
        Me.CheckBoxDisplayBankDetails.Size = New System.Drawing.Size(200, 17)
        Me.CheckBoxDisplayBankDetails.TabIndex = 22
        Me.CheckBoxDisplayBankDetails.Text = "Show bank details on sales invoices"
        Me.CheckBoxDisplayBankDetails.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.tbBankName)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.tbBankAccountName)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.tbBankAccountNumber)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.tbBankSortcode1)
        Me.GroupBox1.Controls.Add(Me.tbBankSortcode2)
        Me.GroupBox1.Controls.Add(Me.tbBankSortcode3)
        Me.GroupBox1.Controls.Add(Me.CheckBoxAcceptCards)
        Me.GroupBox1.Controls.Add(Me.CheckBoxDisplayBankDetails)
        Me.GroupBox1.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox1.Location = New System.Drawing.Point(410, 34)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(250, 190)
        Me.GroupBox1.TabIndex = 23
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Bank details for sales invoices"
        '
        'btnCancel
        '
        Me.btnCancel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCancel.BackColor = System.Drawing.Color.Red
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.ForeColor = System.Drawing.Color.White
        Me.btnCancel.Location = New System.Drawing.Point(504, 446)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 25
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'btnSave
        '
        Me.btnSave.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSave.BackColor = System.Drawing.Color.LightGreen
        Me.btnSave.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSave.Location = New System.Drawing.Point(585, 446)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 24
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'ToolTip1
        '
        '
        'fmSettings
        '
        Me.AcceptButton = Me.btnSave
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(674, 486)
        Me.ControlBox = False
        Me.DataBindings.Add(New System.Windows.Forms.Binding("Location", My.MySettings.Default, "fmsettingslocation", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = My.MySettings.Default.fmsettingslocation
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Dealer details."
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnRegisteredAddress)
        Me.Controls.Add(Me.CheckBoxNI)
        Me.Controls.Add(Me.tbCompanyNumber)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.tbVATNumber)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.tbURL)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.tbEmail)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.tbMobile)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.tbTelephone)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.tbPostCode)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.tbAddress5)
        Me.Controls.Add(Me.tbAddress4)
        Me.Controls.Add(Me.tbAddress3)
        Me.Controls.Add(Me.tbAddress2)
        Me.Controls.Add(Me.tbAddress1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.tbCompanyName)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblDealerID)
        Me.Name = "fmSettings"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblDealerID As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents tbCompanyName As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents tbAddress1 As TextBox
    Friend WithEvents tbAddress2 As TextBox
    Friend WithEvents tbAddress3 As TextBox
    Friend WithEvents tbAddress4 As TextBox
    Friend WithEvents tbAddress5 As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents tbPostCode As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents tbTelephone As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents tbMobile As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents tbEmail As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents tbURL As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents tbVATNumber As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents tbCompanyNumber As TextBox
    Friend WithEvents CheckBoxNI As CheckBox
    Friend WithEvents btnRegisteredAddress As Button
    Friend WithEvents Label10 As Label
    Friend WithEvents tbBankName As TextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents tbBankAccountName As TextBox
    Friend WithEvents Label12 As Label
    Friend WithEvents tbBankAccountNumber As TextBox
    Friend WithEvents Label13 As Label
    Friend WithEvents tbBankSortcode1 As TextBox
    Friend WithEvents tbBankSortcode2 As TextBox
    Friend WithEvents tbBankSortcode3 As TextBox
    Friend WithEvents CheckBoxAcceptCards As CheckBox
    Friend WithEvents CheckBoxDisplayBankDetails As CheckBox
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents btnCancel As Button
    Friend WithEvents btnSave As Button
    Friend WithEvents ToolTip1 As ToolTip
End Class
