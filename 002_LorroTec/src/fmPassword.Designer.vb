<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fmPassword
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
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnSave = New System.Windows.Forms.Button()
        Me.lblTIP = New System.Windows.Forms.Label()
        Me.txtbxPassword = New System.Windows.Forms.TextBox()
        Me.txtbxConfirm = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnRemovePassword = New System.Windows.Forms.Button()
        Me.lblPasswordCriterion = New System.Windows.Forms.Label()
        Me.lblNoCBpasswordSet = New System.Windows.Forms.Label()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 305)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(589, 22)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 1
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(10, 17)
        Me.ToolStripStatusLabel1.Text = " "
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
        Me.btnSave.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSave.Location = New System.Drawing.Point(314, 203)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(138, 23)
        Me.btnSave.TabIndex = 2
        Me.btnSave.Text = "Set new password"
        Me.ToolTip1.SetToolTip(Me.btnSave, "Save the new password.")
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'lblTIP
        '
        Me.lblTIP.AutoSize = True
        Me.lblTIP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTIP.ForeColor = System.Drawing.Color.Maroon
        Me.lblTIP.Location = New System.Drawing.Point(26, 24)
        Me.lblTIP.Name = "lblTIP"
        Me.lblTIP.Size = New System.Drawing.Size(533, 13)
        Me.lblTIP.TabIndex = 9
        Me.lblTIP.Text = "TIP: It is not a good idea to have the Cashbook password the same as the startup " &
    "password."
        Me.ToolTip1.SetToolTip(Me.lblTIP, " ")
        '
        'txtbxPassword
        '
        Me.txtbxPassword.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtbxPassword.Location = New System.Drawing.Point(230, 100)
        Me.txtbxPassword.MaxLength = 20
        Me.txtbxPassword.Name = "txtbxPassword"
        Me.txtbxPassword.Size = New System.Drawing.Size(151, 20)
        Me.txtbxPassword.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.txtbxPassword, "Enter password.")
        Me.txtbxPassword.UseSystemPasswordChar = True
        '
        'txtbxConfirm
        '
        Me.txtbxConfirm.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtbxConfirm.Location = New System.Drawing.Point(230, 139)
        Me.txtbxConfirm.MaxLength = 20
        Me.txtbxConfirm.Name = "txtbxConfirm"
        Me.txtbxConfirm.Size = New System.Drawing.Size(151, 20)
        Me.txtbxConfirm.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.txtbxConfirm, "Re-enter the password.")
        Me.txtbxConfirm.UseSystemPasswordChar = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(145, 103)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(86, 13)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Enter password :"
        Me.ToolTip1.SetToolTip(Me.Label3, "Enter password.")
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(135, 141)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(96, 13)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "Confirm password :"
        Me.ToolTip1.SetToolTip(Me.Label4, "Re-enter the password.")
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.Color.Red
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.ForeColor = System.Drawing.Color.White
        Me.btnCancel.Location = New System.Drawing.Point(136, 203)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(138, 23)
        Me.btnCancel.TabIndex = 13
        Me.btnCancel.Text = "Cancel"
        Me.ToolTip1.SetToolTip(Me.btnCancel, "Close window, no changes made.")
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'btnRemovePassword
        '
        Me.btnRemovePassword.BackColor = System.Drawing.Color.Azure
        Me.btnRemovePassword.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRemovePassword.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRemovePassword.Location = New System.Drawing.Point(202, 262)
        Me.btnRemovePassword.Name = "btnRemovePassword"
        Me.btnRemovePassword.Size = New System.Drawing.Size(184, 23)
        Me.btnRemovePassword.TabIndex = 22
        Me.btnRemovePassword.Text = "Remove Cashbook password"
        Me.ToolTip1.SetToolTip(Me.btnRemovePassword, "Click to remove the Cashbook password.")
        Me.btnRemovePassword.UseVisualStyleBackColor = False
        '
        'lblPasswordCriterion
        '
        Me.lblPasswordCriterion.ForeColor = System.Drawing.Color.Maroon
        Me.lblPasswordCriterion.Location = New System.Drawing.Point(26, 53)
        Me.lblPasswordCriterion.Name = "lblPasswordCriterion"
        Me.lblPasswordCriterion.Size = New System.Drawing.Size(536, 29)
        Me.lblPasswordCriterion.TabIndex = 21
        Me.lblPasswordCriterion.Text = "The password must be at least 8 alphanumeric characters long and include an upper" &
    " case letter, a lower case letter and a digit.  e.g., Mypassword123  No special " &
    "characters allowed."
        '
        'lblNoCBpasswordSet
        '
        Me.lblNoCBpasswordSet.AutoSize = True
        Me.lblNoCBpasswordSet.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNoCBpasswordSet.ForeColor = System.Drawing.Color.Maroon
        Me.lblNoCBpasswordSet.Location = New System.Drawing.Point(155, 171)
        Me.lblNoCBpasswordSet.Name = "lblNoCBpasswordSet"
        Me.lblNoCBpasswordSet.Size = New System.Drawing.Size(287, 16)
        Me.lblNoCBpasswordSet.TabIndex = 23
        Me.lblNoCBpasswordSet.Text = "(There is no Cashbook password currently set.)"
        '
        'fmPassword
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(589, 327)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblNoCBpasswordSet)
        Me.Controls.Add(Me.btnRemovePassword)
        Me.Controls.Add(Me.lblPasswordCriterion)
        Me.Controls.Add(Me.txtbxPassword)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.txtbxConfirm)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblTIP)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Cursor = System.Windows.Forms.Cursors.Hand
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "fmPassword"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Manage the Cashbook password."
        Me.ToolTip1.SetToolTip(Me, "Between 8 and 20 alphanumeric characters.")
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As ToolStripStatusLabel
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents btnSave As Button
    Friend WithEvents lblTIP As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents txtbxPassword As TextBox
    Friend WithEvents txtbxConfirm As TextBox
    Friend WithEvents btnCancel As Button
    Friend WithEvents lblPasswordCriterion As Label
    Friend WithEvents btnRemovePassword As Button
    Friend WithEvents lblNoCBpasswordSet As Label
End Class
