<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fmHMRCPassword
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fmHMRCPassword))
        Me.lblUserName = New System.Windows.Forms.Label()
        Me.tbUserName = New System.Windows.Forms.TextBox()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnFinished = New System.Windows.Forms.Button()
        Me.tbPassword = New System.Windows.Forms.TextBox()
        Me.lblPassword = New System.Windows.Forms.Label()
        Me.lblConfirm = New System.Windows.Forms.Label()
        Me.tbConfirm = New System.Windows.Forms.TextBox()
        Me.lblHeading = New System.Windows.Forms.Label()
        Me.lblPasswordCriterion = New System.Windows.Forms.Label()
        Me.btnForgotPassword = New System.Windows.Forms.Button()
        Me.lblDealerID = New System.Windows.Forms.Label()
        Me.LinkLabelConfirm = New System.Windows.Forms.LinkLabel()
        Me.LinkLabelPassword = New System.Windows.Forms.LinkLabel()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'lblUserName
        '
        Me.lblUserName.AutoSize = True
        Me.lblUserName.Location = New System.Drawing.Point(57, 73)
        Me.lblUserName.Name = "lblUserName"
        Me.lblUserName.Size = New System.Drawing.Size(61, 13)
        Me.lblUserName.TabIndex = 0
        Me.lblUserName.Text = "User name:"
        '
        'tbUserName
        '
        Me.tbUserName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbUserName.Location = New System.Drawing.Point(124, 70)
        Me.tbUserName.Name = "tbUserName"
        Me.tbUserName.ReadOnly = True
        Me.tbUserName.Size = New System.Drawing.Size(112, 20)
        Me.tbUserName.TabIndex = 1
        Me.tbUserName.TabStop = False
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
        Me.btnCancel.Location = New System.Drawing.Point(82, 229)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 13
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'btnFinished
        '
        Me.btnFinished.BackColor = System.Drawing.Color.LightGreen
        Me.btnFinished.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFinished.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnFinished.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnFinished.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFinished.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFinished.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnFinished.Location = New System.Drawing.Point(194, 229)
        Me.btnFinished.Name = "btnFinished"
        Me.btnFinished.Size = New System.Drawing.Size(75, 23)
        Me.btnFinished.TabIndex = 14
        Me.btnFinished.Text = "Login"
        Me.btnFinished.UseVisualStyleBackColor = False
        '
        'tbPassword
        '
        Me.tbPassword.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbPassword.Location = New System.Drawing.Point(124, 115)
        Me.tbPassword.MaxLength = 20
        Me.tbPassword.Name = "tbPassword"
        Me.tbPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.tbPassword.Size = New System.Drawing.Size(112, 20)
        Me.tbPassword.TabIndex = 0
        '
        'lblPassword
        '
        Me.lblPassword.AutoSize = True
        Me.lblPassword.Location = New System.Drawing.Point(62, 117)
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.Size = New System.Drawing.Size(56, 13)
        Me.lblPassword.TabIndex = 16
        Me.lblPassword.Text = "Password:"
        '
        'lblConfirm
        '
        Me.lblConfirm.AutoSize = True
        Me.lblConfirm.Location = New System.Drawing.Point(24, 186)
        Me.lblConfirm.Name = "lblConfirm"
        Me.lblConfirm.Size = New System.Drawing.Size(94, 13)
        Me.lblConfirm.TabIndex = 18
        Me.lblConfirm.Text = "Confirm Password:"
        Me.lblConfirm.Visible = False
        '
        'tbConfirm
        '
        Me.tbConfirm.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbConfirm.Location = New System.Drawing.Point(124, 184)
        Me.tbConfirm.MaxLength = 20
        Me.tbConfirm.Name = "tbConfirm"
        Me.tbConfirm.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.tbConfirm.Size = New System.Drawing.Size(112, 20)
        Me.tbConfirm.TabIndex = 1
        Me.tbConfirm.Visible = False
        '
        'lblHeading
        '
        Me.lblHeading.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeading.ForeColor = System.Drawing.Color.Black
        Me.lblHeading.Location = New System.Drawing.Point(19, 16)
        Me.lblHeading.Name = "lblHeading"
        Me.lblHeading.Size = New System.Drawing.Size(311, 34)
        Me.lblHeading.TabIndex = 19
        Me.lblHeading.Text = "temp text"
        '
        'lblPasswordCriterion
        '
        Me.lblPasswordCriterion.ForeColor = System.Drawing.Color.Maroon
        Me.lblPasswordCriterion.Location = New System.Drawing.Point(12, 139)
        Me.lblPasswordCriterion.Name = "lblPasswordCriterion"
        Me.lblPasswordCriterion.Size = New System.Drawing.Size(326, 42)
        Me.lblPasswordCriterion.TabIndex = 20
        Me.lblPasswordCriterion.Text = "The password must be between 8 amd 20 alphanumeric characters long and include an" &
    " upper case letter, a lower case letter and a digit and with no special characte" &
    "rs allowed. e.g., Mypassword123 "
        Me.lblPasswordCriterion.Visible = False
        '
        'btnForgotPassword
        '
        Me.btnForgotPassword.BackColor = System.Drawing.Color.Azure
        Me.btnForgotPassword.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnForgotPassword.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnForgotPassword.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnForgotPassword.Location = New System.Drawing.Point(124, 160)
        Me.btnForgotPassword.Name = "btnForgotPassword"
        Me.btnForgotPassword.Size = New System.Drawing.Size(112, 23)
        Me.btnForgotPassword.TabIndex = 21
        Me.btnForgotPassword.Text = "Forgot password?"
        Me.btnForgotPassword.UseCompatibleTextRendering = True
        Me.btnForgotPassword.UseVisualStyleBackColor = False
        Me.btnForgotPassword.Visible = False
        '
        'lblDealerID
        '
        Me.lblDealerID.AutoSize = True
        Me.lblDealerID.ForeColor = System.Drawing.Color.Maroon
        Me.lblDealerID.Location = New System.Drawing.Point(242, 73)
        Me.lblDealerID.Name = "lblDealerID"
        Me.lblDealerID.Size = New System.Drawing.Size(80, 13)
        Me.lblDealerID.TabIndex = 22
        Me.lblDealerID.Text = "(Your DealerID)"
        '
        'LinkLabelConfirm
        '
        Me.LinkLabelConfirm.AutoSize = True
        Me.LinkLabelConfirm.Location = New System.Drawing.Point(242, 186)
        Me.LinkLabelConfirm.Name = "LinkLabelConfirm"
        Me.LinkLabelConfirm.Size = New System.Drawing.Size(82, 13)
        Me.LinkLabelConfirm.TabIndex = 23
        Me.LinkLabelConfirm.TabStop = True
        Me.LinkLabelConfirm.Text = "Show password"
        '
        'LinkLabelPassword
        '
        Me.LinkLabelPassword.AutoSize = True
        Me.LinkLabelPassword.Location = New System.Drawing.Point(242, 117)
        Me.LinkLabelPassword.Name = "LinkLabelPassword"
        Me.LinkLabelPassword.Size = New System.Drawing.Size(82, 13)
        Me.LinkLabelPassword.TabIndex = 24
        Me.LinkLabelPassword.TabStop = True
        Me.LinkLabelPassword.Text = "Show password"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 60000
        '
        'fmHMRCPassword
        '
        Me.AcceptButton = Me.btnFinished
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(350, 272)
        Me.ControlBox = False
        Me.Controls.Add(Me.LinkLabelPassword)
        Me.Controls.Add(Me.LinkLabelConfirm)
        Me.Controls.Add(Me.lblDealerID)
        Me.Controls.Add(Me.btnForgotPassword)
        Me.Controls.Add(Me.lblPasswordCriterion)
        Me.Controls.Add(Me.lblHeading)
        Me.Controls.Add(Me.lblConfirm)
        Me.Controls.Add(Me.tbConfirm)
        Me.Controls.Add(Me.lblPassword)
        Me.Controls.Add(Me.tbPassword)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnFinished)
        Me.Controls.Add(Me.tbUserName)
        Me.Controls.Add(Me.lblUserName)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximumSize = New System.Drawing.Size(366, 311)
        Me.MinimumSize = New System.Drawing.Size(366, 311)
        Me.Name = "fmHMRCPassword"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Set password for HMRC connections and to start MTA."
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblUserName As Label
    Friend WithEvents tbUserName As TextBox
    Friend WithEvents btnCancel As Button
    Friend WithEvents btnFinished As Button
    Friend WithEvents tbPassword As TextBox
    Friend WithEvents lblPassword As Label
    Friend WithEvents lblConfirm As Label
    Friend WithEvents tbConfirm As TextBox
    Friend WithEvents lblHeading As Label
    Friend WithEvents lblPasswordCriterion As Label
    Friend WithEvents btnForgotPassword As Button
    Friend WithEvents lblDealerID As Label
    Friend WithEvents LinkLabelConfirm As LinkLabel
    Friend WithEvents LinkLabelPassword As LinkLabel
    Friend WithEvents Timer1 As Timer
End Class
