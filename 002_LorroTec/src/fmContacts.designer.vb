<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fmContacts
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
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fmContacts))
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.dgContacts2 = New System.Windows.Forms.DataGridView()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AddANewContactToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditTheSelectedContactToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteTheSelectedContactToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnShowAll = New System.Windows.Forms.Button()
        Me.tbSearch = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnPrintContactList = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnAddContact = New System.Windows.Forms.Button()
        Me.btnEditContact = New System.Windows.Forms.Button()
        Me.btnSelectContact = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnDeleteContact = New System.Windows.Forms.Button()
        Me.ToolTip2 = New System.Windows.Forms.ToolTip(Me.components)
        Me.StatusStrip1.SuspendLayout()
        CType(Me.dgContacts2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 501)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(784, 22)
        Me.StatusStrip1.TabIndex = 0
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(10, 17)
        Me.ToolStripStatusLabel1.Text = " "
        '
        'dgContacts2
        '
        Me.dgContacts2.AllowUserToAddRows = False
        Me.dgContacts2.AllowUserToDeleteRows = False
        Me.dgContacts2.AllowUserToOrderColumns = True
        Me.dgContacts2.AllowUserToResizeRows = False
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Info
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.Teal
        Me.dgContacts2.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle3
        Me.dgContacts2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.dgContacts2.BackgroundColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.ButtonFace
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgContacts2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dgContacts2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgContacts2.ContextMenuStrip = Me.ContextMenuStrip1
        Me.dgContacts2.Location = New System.Drawing.Point(0, 0)
        Me.dgContacts2.MultiSelect = False
        Me.dgContacts2.Name = "dgContacts2"
        Me.dgContacts2.ReadOnly = True
        Me.dgContacts2.RowHeadersVisible = False
        Me.dgContacts2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgContacts2.Size = New System.Drawing.Size(784, 397)
        Me.dgContacts2.TabIndex = 1
        Me.dgContacts2.TabStop = False
        Me.ToolTip1.SetToolTip(Me.dgContacts2, "Double click on a contact to select it.")
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddANewContactToolStripMenuItem, Me.EditTheSelectedContactToolStripMenuItem, Me.DeleteTheSelectedContactToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(226, 70)
        '
        'AddANewContactToolStripMenuItem
        '
        Me.AddANewContactToolStripMenuItem.Name = "AddANewContactToolStripMenuItem"
        Me.AddANewContactToolStripMenuItem.Size = New System.Drawing.Size(225, 22)
        Me.AddANewContactToolStripMenuItem.Text = "Add a new contact..."
        '
        'EditTheSelectedContactToolStripMenuItem
        '
        Me.EditTheSelectedContactToolStripMenuItem.Name = "EditTheSelectedContactToolStripMenuItem"
        Me.EditTheSelectedContactToolStripMenuItem.Size = New System.Drawing.Size(225, 22)
        Me.EditTheSelectedContactToolStripMenuItem.Text = "Edit the selected contact..."
        '
        'DeleteTheSelectedContactToolStripMenuItem
        '
        Me.DeleteTheSelectedContactToolStripMenuItem.Name = "DeleteTheSelectedContactToolStripMenuItem"
        Me.DeleteTheSelectedContactToolStripMenuItem.Size = New System.Drawing.Size(225, 22)
        Me.DeleteTheSelectedContactToolStripMenuItem.Text = "Delete the selected contact..."
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.btnShowAll)
        Me.GroupBox1.Controls.Add(Me.tbSearch)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 404)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(769, 57)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Search now"
        '
        'Label2
        '
        Me.Label2.ForeColor = System.Drawing.Color.Maroon
        Me.Label2.Location = New System.Drawing.Point(408, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(359, 32)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Any contacts matching the entered text will be listed. You can search for any det" & _
    "ail in the contact, including telephone nos., post codes, town, etc.."
        '
        'btnShowAll
        '
        Me.btnShowAll.BackColor = System.Drawing.Color.Azure
        Me.btnShowAll.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnShowAll.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnShowAll.Location = New System.Drawing.Point(302, 25)
        Me.btnShowAll.Name = "btnShowAll"
        Me.btnShowAll.Size = New System.Drawing.Size(102, 23)
        Me.btnShowAll.TabIndex = 2
        Me.btnShowAll.Text = "Show all contacts"
        Me.ToolTip1.SetToolTip(Me.btnShowAll, "Clear the search box.  (Displays all contact records)")
        Me.btnShowAll.UseVisualStyleBackColor = False
        '
        'tbSearch
        '
        Me.tbSearch.AcceptsReturn = True
        Me.tbSearch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbSearch.Location = New System.Drawing.Point(126, 27)
        Me.tbSearch.MaxLength = 60
        Me.tbSearch.Name = "tbSearch"
        Me.tbSearch.Size = New System.Drawing.Size(168, 20)
        Me.tbSearch.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.tbSearch, "Enter the text to search for in the Contacts Records.  Leave search text box empt" & _
        "y to return ALL records.")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 29)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Enter text to search for :"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Maroon
        Me.Label3.Location = New System.Drawing.Point(125, 12)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(172, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "(Leave empty to display all records)"
        '
        'btnPrintContactList
        '
        Me.btnPrintContactList.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnPrintContactList.BackColor = System.Drawing.Color.Azure
        Me.btnPrintContactList.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPrintContactList.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrintContactList.Image = CType(resources.GetObject("btnPrintContactList.Image"), System.Drawing.Image)
        Me.btnPrintContactList.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPrintContactList.Location = New System.Drawing.Point(525, 471)
        Me.btnPrintContactList.Name = "btnPrintContactList"
        Me.btnPrintContactList.Size = New System.Drawing.Size(121, 23)
        Me.btnPrintContactList.TabIndex = 9
        Me.btnPrintContactList.Text = "View/Print List"
        Me.ToolTip1.SetToolTip(Me.btnPrintContactList, "Click to view or print out the Contacts List.")
        Me.btnPrintContactList.UseVisualStyleBackColor = False
        '
        'btnClose
        '
        Me.btnClose.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnClose.BackColor = System.Drawing.Color.Red
        Me.btnClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.ForeColor = System.Drawing.Color.White
        Me.btnClose.Location = New System.Drawing.Point(8, 471)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(115, 23)
        Me.btnClose.TabIndex = 3
        Me.btnClose.Text = "Cancel / Close window"
        Me.ToolTip1.SetToolTip(Me.btnClose, "Close this window without selecting this contact.")
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'btnAddContact
        '
        Me.btnAddContact.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnAddContact.BackColor = System.Drawing.Color.Azure
        Me.btnAddContact.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAddContact.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddContact.Location = New System.Drawing.Point(138, 471)
        Me.btnAddContact.Name = "btnAddContact"
        Me.btnAddContact.Size = New System.Drawing.Size(118, 23)
        Me.btnAddContact.TabIndex = 4
        Me.btnAddContact.Text = "Add a new contact..."
        Me.ToolTip1.SetToolTip(Me.btnAddContact, "Add a new contact to the list.")
        Me.btnAddContact.UseVisualStyleBackColor = False
        '
        'btnEditContact
        '
        Me.btnEditContact.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnEditContact.BackColor = System.Drawing.Color.Azure
        Me.btnEditContact.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnEditContact.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEditContact.Location = New System.Drawing.Point(267, 471)
        Me.btnEditContact.Name = "btnEditContact"
        Me.btnEditContact.Size = New System.Drawing.Size(118, 23)
        Me.btnEditContact.TabIndex = 5
        Me.btnEditContact.Text = "Edit this contact..."
        Me.ToolTip1.SetToolTip(Me.btnEditContact, "Edit the details of this contact.")
        Me.btnEditContact.UseVisualStyleBackColor = False
        '
        'btnSelectContact
        '
        Me.btnSelectContact.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnSelectContact.BackColor = System.Drawing.Color.LightGreen
        Me.btnSelectContact.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSelectContact.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnSelectContact.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnSelectContact.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSelectContact.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSelectContact.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSelectContact.Location = New System.Drawing.Point(660, 471)
        Me.btnSelectContact.Name = "btnSelectContact"
        Me.btnSelectContact.Size = New System.Drawing.Size(115, 23)
        Me.btnSelectContact.TabIndex = 6
        Me.btnSelectContact.Text = "Finished / Select contact"
        Me.ToolTip1.SetToolTip(Me.btnSelectContact, "Select this contact and close window.")
        Me.btnSelectContact.UseVisualStyleBackColor = False
        '
        'ToolTip1
        '
        Me.ToolTip1.AutomaticDelay = 0
        Me.ToolTip1.AutoPopDelay = 5000
        '
        'btnDeleteContact
        '
        Me.btnDeleteContact.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnDeleteContact.BackColor = System.Drawing.Color.Azure
        Me.btnDeleteContact.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDeleteContact.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeleteContact.Location = New System.Drawing.Point(396, 471)
        Me.btnDeleteContact.Name = "btnDeleteContact"
        Me.btnDeleteContact.Size = New System.Drawing.Size(118, 23)
        Me.btnDeleteContact.TabIndex = 7
        Me.btnDeleteContact.Text = "Delete this contact..."
        Me.ToolTip1.SetToolTip(Me.btnDeleteContact, "Delete this contact record.")
        Me.btnDeleteContact.UseVisualStyleBackColor = False
        '
        'ToolTip2
        '
        Me.ToolTip2.AutomaticDelay = 0
        Me.ToolTip2.AutoPopDelay = 5000
        '
        'fmContacts
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(784, 523)
        Me.Controls.Add(Me.btnPrintContactList)
        Me.Controls.Add(Me.btnDeleteContact)
        Me.Controls.Add(Me.btnSelectContact)
        Me.Controls.Add(Me.btnEditContact)
        Me.Controls.Add(Me.btnAddContact)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.dgContacts2)
        Me.Controls.Add(Me.StatusStrip1)
        Me.DataBindings.Add(New System.Windows.Forms.Binding("Location", My.MySettings.Default, "fmContactsLocation", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = My.MySettings.Default.fmContactsLocation
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(800, 561)
        Me.Name = "fmContacts"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ToolTip1.SetToolTip(Me, " Select a contact.")
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.dgContacts2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents dgContacts2 As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnShowAll As System.Windows.Forms.Button
    Friend WithEvents tbSearch As System.Windows.Forms.TextBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnAddContact As System.Windows.Forms.Button
    Friend WithEvents btnEditContact As System.Windows.Forms.Button
    Friend WithEvents btnSelectContact As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents btnDeleteContact As System.Windows.Forms.Button
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents AddANewContactToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditTheSelectedContactToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteTheSelectedContactToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ContactsTableAdapter As LorroTec.MTAv3DataSetTableAdapters.ContactsTableAdapter
    Friend WithEvents btnPrintContactList As System.Windows.Forms.Button
    Friend WithEvents ToolTip2 As System.Windows.Forms.ToolTip
End Class
