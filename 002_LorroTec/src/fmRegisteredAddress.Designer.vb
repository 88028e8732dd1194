<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fmRegisteredAddress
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
        Me.txtbxAddressLine1 = New System.Windows.Forms.TextBox()
        Me.txtbxAddressLine2 = New System.Windows.Forms.TextBox()
        Me.txtbxPostalTown = New System.Windows.Forms.TextBox()
        Me.txtbxCounty = New System.Windows.Forms.TextBox()
        Me.txtbxPostCode = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblHeader = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnFinished = New System.Windows.Forms.Button()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.btnClearAll = New System.Windows.Forms.Button()
        Me.lblDealer_ID = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtbxAddressLine1
        '
        Me.txtbxAddressLine1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtbxAddressLine1.Location = New System.Drawing.Point(147, 43)
        Me.txtbxAddressLine1.MaxLength = 50
        Me.txtbxAddressLine1.Name = "txtbxAddressLine1"
        Me.txtbxAddressLine1.Size = New System.Drawing.Size(199, 20)
        Me.txtbxAddressLine1.TabIndex = 0
        '
        'txtbxAddressLine2
        '
        Me.txtbxAddressLine2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtbxAddressLine2.Location = New System.Drawing.Point(147, 69)
        Me.txtbxAddressLine2.MaxLength = 50
        Me.txtbxAddressLine2.Name = "txtbxAddressLine2"
        Me.txtbxAddressLine2.Size = New System.Drawing.Size(199, 20)
        Me.txtbxAddressLine2.TabIndex = 1
        '
        'txtbxPostalTown
        '
        Me.txtbxPostalTown.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtbxPostalTown.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtbxPostalTown.Location = New System.Drawing.Point(147, 95)
        Me.txtbxPostalTown.MaxLength = 50
        Me.txtbxPostalTown.Name = "txtbxPostalTown"
        Me.txtbxPostalTown.Size = New System.Drawing.Size(199, 20)
        Me.txtbxPostalTown.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.txtbxPostalTown, "Converted to upper case automatically.")
        '
        'txtbxCounty
        '
        Me.txtbxCounty.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtbxCounty.Location = New System.Drawing.Point(147, 121)
        Me.txtbxCounty.MaxLength = 50
        Me.txtbxCounty.Name = "txtbxCounty"
        Me.txtbxCounty.Size = New System.Drawing.Size(199, 20)
        Me.txtbxCounty.TabIndex = 3
        '
        'txtbxPostCode
        '
        Me.txtbxPostCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtbxPostCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtbxPostCode.Location = New System.Drawing.Point(147, 147)
        Me.txtbxPostCode.MaxLength = 10
        Me.txtbxPostCode.Name = "txtbxPostCode"
        Me.txtbxPostCode.Size = New System.Drawing.Size(77, 20)
        Me.txtbxPostCode.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.txtbxPostCode, " Converted to upper case automatically.")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(37, 46)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(108, 13)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Registered  Address :"
        Me.ToolTip1.SetToolTip(Me.Label1, "Hold down [Ctrl] key on leaving box to avoid automatic capitalisation.")
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(73, 98)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Postal Town :"
        Me.ToolTip1.SetToolTip(Me.Label2, "Converted to upper case automatically.")
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(99, 124)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(46, 13)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "County :"
        Me.ToolTip1.SetToolTip(Me.Label3, "Hold down [Ctrl] key on leaving box to avoid automatic capitalisation.")
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(83, 150)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(62, 13)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Post Code :"
        Me.ToolTip1.SetToolTip(Me.Label4, " Converted to upper case automatically.")
        '
        'lblHeader
        '
        Me.lblHeader.AutoSize = True
        Me.lblHeader.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeader.ForeColor = System.Drawing.Color.Maroon
        Me.lblHeader.Location = New System.Drawing.Point(133, 12)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(155, 13)
        Me.lblHeader.TabIndex = 9
        Me.lblHeader.Text = "Registered Office Address"
        Me.ToolTip1.SetToolTip(Me.lblHeader, "Registered office address details for printed reports.")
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
        Me.btnCancel.Location = New System.Drawing.Point(74, 185)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Cancel"
        Me.ToolTip1.SetToolTip(Me.btnCancel, "Close window with saving any changes made.")
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'btnFinished
        '
        Me.btnFinished.BackColor = System.Drawing.Color.Green
        Me.btnFinished.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFinished.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnFinished.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFinished.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFinished.ForeColor = System.Drawing.Color.White
        Me.btnFinished.Location = New System.Drawing.Point(173, 185)
        Me.btnFinished.Name = "btnFinished"
        Me.btnFinished.Size = New System.Drawing.Size(75, 23)
        Me.btnFinished.TabIndex = 6
        Me.btnFinished.Text = "Finished"
        Me.ToolTip1.SetToolTip(Me.btnFinished, "Close window and save any changes made.")
        Me.btnFinished.UseVisualStyleBackColor = False
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'btnClearAll
        '
        Me.btnClearAll.BackColor = System.Drawing.Color.Azure
        Me.btnClearAll.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnClearAll.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClearAll.Location = New System.Drawing.Point(272, 185)
        Me.btnClearAll.Name = "btnClearAll"
        Me.btnClearAll.Size = New System.Drawing.Size(75, 23)
        Me.btnClearAll.TabIndex = 10
        Me.btnClearAll.Text = "Clear All"
        Me.ToolTip1.SetToolTip(Me.btnClearAll, "Clear all text boxes.")
        Me.btnClearAll.UseVisualStyleBackColor = False
        '
        'lblDealer_ID
        '
        Me.lblDealer_ID.AutoSize = True
        Me.lblDealer_ID.ForeColor = System.Drawing.SystemColors.Control
        Me.lblDealer_ID.Location = New System.Drawing.Point(134, 213)
        Me.lblDealer_ID.Name = "lblDealer_ID"
        Me.lblDealer_ID.Size = New System.Drawing.Size(39, 13)
        Me.lblDealer_ID.TabIndex = 11
        Me.lblDealer_ID.Text = "Label6"
        '
        'ToolTip1
        '
        Me.ToolTip1.AutomaticDelay = 0
        Me.ToolTip1.AutoPopDelay = 5000
        Me.ToolTip1.InitialDelay = 0
        Me.ToolTip1.ReshowDelay = 0
        Me.ToolTip1.ShowAlways = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 218)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(410, 22)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 12
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(10, 17)
        Me.ToolStripStatusLabel1.Text = " "
        '
        'fmRegisteredAddress
        '
        Me.AcceptButton = Me.btnFinished
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(410, 240)
        Me.ControlBox = False
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.lblDealer_ID)
        Me.Controls.Add(Me.btnClearAll)
        Me.Controls.Add(Me.btnFinished)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.lblHeader)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtbxPostCode)
        Me.Controls.Add(Me.txtbxCounty)
        Me.Controls.Add(Me.txtbxPostalTown)
        Me.Controls.Add(Me.txtbxAddressLine2)
        Me.Controls.Add(Me.txtbxAddressLine1)
        Me.DataBindings.Add(New System.Windows.Forms.Binding("Location", My.MySettings.Default, "fmRegisteredAddressLocation", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = My.MySettings.Default.fmRegisteredAddressLocation
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(426, 279)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(426, 279)
        Me.Name = "fmRegisteredAddress"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Registered Address details (for use on invoices)."
        Me.ToolTip1.SetToolTip(Me, " ")
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents txtbxAddressLine1 As System.Windows.Forms.TextBox
    Friend WithEvents txtbxAddressLine2 As System.Windows.Forms.TextBox
    Friend WithEvents txtbxPostalTown As System.Windows.Forms.TextBox
    Friend WithEvents txtbxCounty As System.Windows.Forms.TextBox
    Friend WithEvents txtbxPostCode As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblHeader As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnFinished As System.Windows.Forms.Button
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents btnClearAll As System.Windows.Forms.Button
    Friend WithEvents lblDealer_ID As System.Windows.Forms.Label
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
