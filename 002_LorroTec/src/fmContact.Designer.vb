<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fmContact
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
        Me.lblContactNumber = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tbCompanyName = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tbContact = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tbAddress = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.tbPostCode = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.tbTelephone = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.tbMobile = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.tbFax = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.tbEmail = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.tbURL = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.tbSupplierVATReg = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.tbComments = New System.Windows.Forms.TextBox()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblContactNumber
        '
        Me.lblContactNumber.ForeColor = System.Drawing.Color.Blue
        Me.lblContactNumber.Location = New System.Drawing.Point(110, 14)
        Me.lblContactNumber.Name = "lblContactNumber"
        Me.lblContactNumber.Size = New System.Drawing.Size(200, 13)
        Me.lblContactNumber.TabIndex = 30
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 43)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(92, 13)
        Me.Label1.TabIndex = 31
        Me.Label1.Text = "Company name :"
        '
        'tbCompanyName
        '
        Me.tbCompanyName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbCompanyName.Location = New System.Drawing.Point(110, 40)
        Me.tbCompanyName.Name = "tbCompanyName"
        Me.tbCompanyName.Size = New System.Drawing.Size(310, 20)
        Me.tbCompanyName.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 69)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(92, 13)
        Me.Label2.TabIndex = 32
        Me.Label2.Text = "Contact name :"
        '
        'tbContact
        '
        Me.tbContact.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbContact.Location = New System.Drawing.Point(110, 66)
        Me.tbContact.Name = "tbContact"
        Me.tbContact.Size = New System.Drawing.Size(310, 20)
        Me.tbContact.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(12, 95)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(92, 13)
        Me.Label3.TabIndex = 33
        Me.Label3.Text = "Address :"
        '
        'tbAddress
        '
        Me.tbAddress.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbAddress.Location = New System.Drawing.Point(110, 92)
        Me.tbAddress.Name = "tbAddress"
        Me.tbAddress.Multiline = True
        Me.tbAddress.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tbAddress.Size = New System.Drawing.Size(310, 72)
        Me.tbAddress.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(12, 173)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(92, 13)
        Me.Label4.TabIndex = 34
        Me.Label4.Text = "Post code :"
        '
        'tbPostCode
        '
        Me.tbPostCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbPostCode.Location = New System.Drawing.Point(110, 170)
        Me.tbPostCode.Name = "tbPostCode"
        Me.tbPostCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbPostCode.Size = New System.Drawing.Size(100, 20)
        Me.tbPostCode.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(12, 199)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(92, 13)
        Me.Label5.TabIndex = 35
        Me.Label5.Text = "Telephone :"
        '
        'tbTelephone
        '
        Me.tbTelephone.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbTelephone.Location = New System.Drawing.Point(110, 196)
        Me.tbTelephone.Name = "tbTelephone"
        Me.tbTelephone.Size = New System.Drawing.Size(150, 20)
        Me.tbTelephone.TabIndex = 4
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(12, 225)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(92, 13)
        Me.Label6.TabIndex = 36
        Me.Label6.Text = "Mobile :"
        '
        'tbMobile
        '
        Me.tbMobile.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbMobile.Location = New System.Drawing.Point(110, 222)
        Me.tbMobile.Name = "tbMobile"
        Me.tbMobile.Size = New System.Drawing.Size(150, 20)
        Me.tbMobile.TabIndex = 5
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(12, 251)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(92, 13)
        Me.Label7.TabIndex = 37
        Me.Label7.Text = "Fax :"
        '
        'tbFax
        '
        Me.tbFax.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbFax.Location = New System.Drawing.Point(110, 248)
        Me.tbFax.Name = "tbFax"
        Me.tbFax.Size = New System.Drawing.Size(150, 20)
        Me.tbFax.TabIndex = 6
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(12, 277)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(92, 13)
        Me.Label8.TabIndex = 38
        Me.Label8.Text = "Email :"
        '
        'tbEmail
        '
        Me.tbEmail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbEmail.Location = New System.Drawing.Point(110, 274)
        Me.tbEmail.Name = "tbEmail"
        Me.tbEmail.Size = New System.Drawing.Size(310, 20)
        Me.tbEmail.TabIndex = 7
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(12, 303)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(92, 13)
        Me.Label9.TabIndex = 39
        Me.Label9.Text = "Web site :"
        '
        'tbURL
        '
        Me.tbURL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbURL.Location = New System.Drawing.Point(110, 300)
        Me.tbURL.Name = "tbURL"
        Me.tbURL.Size = New System.Drawing.Size(310, 20)
        Me.tbURL.TabIndex = 8
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(12, 329)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(92, 13)
        Me.Label10.TabIndex = 40
        Me.Label10.Text = "VAT reg. no. :"
        '
        'tbSupplierVATReg
        '
        Me.tbSupplierVATReg.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbSupplierVATReg.Location = New System.Drawing.Point(110, 326)
        Me.tbSupplierVATReg.Name = "tbSupplierVATReg"
        Me.tbSupplierVATReg.Size = New System.Drawing.Size(150, 20)
        Me.tbSupplierVATReg.TabIndex = 9
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(12, 355)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(92, 13)
        Me.Label11.TabIndex = 41
        Me.Label11.Text = "Comments :"
        '
        'tbComments
        '
        Me.tbComments.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbComments.Location = New System.Drawing.Point(110, 352)
        Me.tbComments.Name = "tbComments"
        Me.tbComments.Multiline = True
        Me.tbComments.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tbComments.Size = New System.Drawing.Size(310, 50)
        Me.tbComments.TabIndex = 10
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
        Me.btnCancel.Location = New System.Drawing.Point(264, 416)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 12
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
        Me.btnSave.Location = New System.Drawing.Point(345, 416)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 11
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'fmContact
        '
        Me.AcceptButton = Me.btnSave
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(440, 453)
        Me.ControlBox = False
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Contact"
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.tbComments)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.tbSupplierVATReg)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.tbURL)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.tbEmail)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.tbFax)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.tbMobile)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.tbTelephone)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.tbPostCode)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.tbAddress)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.tbContact)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.tbCompanyName)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblContactNumber)
        Me.Name = "fmContact"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblContactNumber As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents tbCompanyName As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents tbContact As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents tbAddress As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents tbPostCode As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents tbTelephone As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents tbMobile As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents tbFax As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents tbEmail As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents tbURL As TextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents tbSupplierVATReg As TextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents tbComments As TextBox
    Friend WithEvents btnCancel As Button
    Friend WithEvents btnSave As Button
End Class
