Partial Class fm1
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Globalization", "CA1303:Do not pass literals as localized parameters", MessageId:="System.Windows.Forms.ToolStripItem.set_Text(System.String)")> _
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fm1))
        Me.tmsiShowBuyerLocationToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.tmsiShowBuyerLocationToolStripMenuItem.Text = "Show Buyer/Location"
        Me.ShowMoTExpiryDatesToolStripMenuItem.CheckOnClick = True
        Me.ShowMoTExpiryDatesToolStripMenuItem.Name = "ShowMoTExpiryDatesToolStripMenuItem"
        Me.ShowMoTExpiryDatesToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.ShowMoTExpiryDatesToolStripMenuItem.Text = "Show MoT Expiry Dates"
        Me.ShowDaysInStockToolStripMenuItem.CheckOnClick = True
        Me.ShowDaysInStockToolStripMenuItem.Name = "ShowDaysInStockToolStripMenuItem"
        Me.ShowDaysInStockToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.ShowDaysInStockToolStripMenuItem.Text = "Show Days In Stock"
        Me.ShowCostsToolStripMenuItem.CheckOnClick = True
        Me.ShowCostsToolStripMenuItem.Name = "ShowCostsToolStripMenuItem"
        Me.ShowCostsToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.ShowCostsToolStripMenuItem.Text = "Show Costs"
        '
        'PanelButtons
        '
        Me.PanelButtons.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.PanelButtons.BackColor = System.Drawing.SystemColors.Control
        Me.PanelButtons.Controls.Add(Me.btnHeaderCashBookPayments)
        Me.PanelButtons.Controls.Add(Me.btnHeaderSorStock)
        Me.PanelButtons.Controls.Add(Me.btnHeaderEXStock)
        Me.PanelButtons.Controls.Add(Me.btnHeaderInStock)
        Me.PanelButtons.Controls.Add(Me.btnHeaderCategories)
        Me.PanelButtons.Controls.Add(Me.btnHeaderReports)
        Me.PanelButtons.Controls.Add(Me.btnHeaderContacts)
        Me.PanelButtons.Controls.Add(Me.btnHeaderCashbook)
        Me.PanelButtons.Controls.Add(Me.btnHeaderFinance)
        Me.PanelButtons.Controls.Add(Me.btnHeaderExit)
        Me.PanelButtons.Location = New System.Drawing.Point(0, 22)
        Me.PanelButtons.Name = "PanelButtons"
        Me.PanelButtons.Size = New System.Drawing.Size(859, 41)
        Me.PanelButtons.TabIndex = 33
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Location = New System.Drawing.Point(0, 0)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(680, 316)
        Me.ListBox1.TabIndex = 79
        '
        'ContextMenuSORStockColumns
        '
        Me.ContextMenuSORStockColumns.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tmsiShowSORMake, Me.tmsiShowSORDaysInStock, Me.ShowMoTSORExpiryDatesToolStripMenuItem1})
        Me.ContextMenuSORStockColumns.Name = "ContextMenuExStockColumns"
        Me.ContextMenuSORStockColumns.ShowCheckMargin = True
        Me.ContextMenuSORStockColumns.ShowImageMargin = False
        Me.ContextMenuSORStockColumns.Size = New System.Drawing.Size(198, 70)
        '
        'tmsiShowSORMake
        '
        Me.tmsiShowSORMake.CheckOnClick = True
        Me.tmsiShowSORMake.Name = "tmsiShowSORMake"
        Me.tmsiShowSORMake.Size = New System.Drawing.Size(197, 22)
        Me.tmsiShowSORMake.Text = "Show Make Column"
        '
        'tmsiShowSORDaysInStock
        '
        Me.tmsiShowSORDaysInStock.CheckOnClick = True
        Me.tmsiShowSORDaysInStock.Name = "tmsiShowSORDaysInStock"
        Me.tmsiShowSORDaysInStock.Size = New System.Drawing.Size(197, 22)
        Me.tmsiShowSORDaysInStock.Text = "Show Days In Stock"
        '
        'ShowMoTSORExpiryDatesToolStripMenuItem1
        '
        Me.ShowMoTSORExpiryDatesToolStripMenuItem1.CheckOnClick = True
        Me.ShowMoTSORExpiryDatesToolStripMenuItem1.Name = "ShowMoTSORExpiryDatesToolStripMenuItem1"
        Me.ShowMoTSORExpiryDatesToolStripMenuItem1.Size = New System.Drawing.Size(197, 22)
        Me.ShowMoTSORExpiryDatesToolStripMenuItem1.Text = "Show MoT Expiry Dates"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Title = "Open MTA data file"
        '
        'CrystalOpenFileDialog1
        '
        Me.CrystalOpenFileDialog1.FileName = "CrystalOpenFileDialog1"
        '
        'OpenFileDiagLookUpLog222
        '
        Me.OpenFileDiagLookUpLog222.DefaultExt = "*.csv"
        Me.OpenFileDiagLookUpLog222.FileName = "OpenFileDialog2"
        Me.OpenFileDiagLookUpLog222.ReadOnlyChecked = True
        Me.OpenFileDiagLookUpLog222.ShowReadOnly = True
        Me.OpenFileDiagLookUpLog222.Title = "View Lookup log files"
        '
        'ContextMenuExStockHeader
        '
        Me.ContextMenuExStockHeader.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ShowMakeColumnToolStripMenuItem, Me.ShowSIDaysInStockToolStripMenuItem1})
        Me.ContextMenuExStockHeader.Name = "ContextMenuExStockHeader"
        Me.ContextMenuExStockHeader.ShowCheckMargin = True
        Me.ContextMenuExStockHeader.ShowImageMargin = False
        Me.ContextMenuExStockHeader.Size = New System.Drawing.Size(182, 48)
        '
        'ShowMakeColumnToolStripMenuItem
        '
        Me.ShowMakeColumnToolStripMenuItem.CheckOnClick = True
        Me.ShowMakeColumnToolStripMenuItem.Name = "ShowMakeColumnToolStripMenuItem"
        Me.ShowMakeColumnToolStripMenuItem.Size = New System.Drawing.Size(181, 22)
        Me.ShowMakeColumnToolStripMenuItem.Text = "Show Make Column"
        '
        'ShowSIDaysInStockToolStripMenuItem1
        '
        Me.ShowSIDaysInStockToolStripMenuItem1.CheckOnClick = True
        Me.ShowSIDaysInStockToolStripMenuItem1.Name = "ShowSIDaysInStockToolStripMenuItem1"
        Me.ShowSIDaysInStockToolStripMenuItem1.Size = New System.Drawing.Size(181, 22)
        Me.ShowSIDaysInStockToolStripMenuItem1.Text = "Show Days In Stock"
        '
        'PanelContacts
        '
        Me.PanelContacts.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.PanelContacts.Controls.Add(Me.dgContacts)
        Me.PanelContacts.Controls.Add(Me.ListBox1)
        Me.PanelContacts.Controls.Add(Me.GroupBoxContacts)
        Me.PanelContacts.Location = New System.Drawing.Point(0, 65)
        Me.PanelContacts.Name = "PanelContacts"
        Me.PanelContacts.Size = New System.Drawing.Size(859, 461)
        Me.PanelContacts.TabIndex = 76
        Me.PanelContacts.Visible = False
        '
        'GroupBoxContacts
        '
        Me.GroupBoxContacts.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.GroupBoxContacts.Controls.Add(Me.btnViewPrintContactList)
        Me.GroupBoxContacts.Controls.Add(Me.btnClearContactSearchBox)
        Me.GroupBoxContacts.Controls.Add(Me.btnDeleteContact)
        Me.GroupBoxContacts.Controls.Add(Me.btnEditContact)
        Me.GroupBoxContacts.Controls.Add(Me.btnAddContact)
        Me.GroupBoxContacts.Controls.Add(Me.Label17)
        Me.GroupBoxContacts.Controls.Add(Me.tbSearchContacts)
        Me.GroupBoxContacts.Controls.Add(Me.Label18)
        Me.GroupBoxContacts.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.GroupBoxContacts.Location = New System.Drawing.Point(0, 351)
        Me.GroupBoxContacts.Name = "GroupBoxContacts"
        Me.GroupBoxContacts.Size = New System.Drawing.Size(859, 107)
        Me.GroupBoxContacts.TabIndex = 39
        Me.GroupBoxContacts.TabStop = False
        '
        'btnClearContactSearchBox
        '
        Me.btnClearContactSearchBox.BackColor = System.Drawing.Color.Azure
        Me.btnClearContactSearchBox.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClearContactSearchBox.Location = New System.Drawing.Point(302, 35)
        Me.btnClearContactSearchBox.Name = "btnClearContactSearchBox"
        Me.btnClearContactSearchBox.Size = New System.Drawing.Size(102, 23)
        Me.btnClearContactSearchBox.TabIndex = 13
        Me.btnClearContactSearchBox.Text = "Show all contacts"
        Me.btnClearContactSearchBox.UseVisualStyleBackColor = False
        '
        'Label17
        '
        Me.Label17.ForeColor = System.Drawing.Color.Maroon
        Me.Label17.Location = New System.Drawing.Point(410, 33)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(443, 32)
        Me.Label17.TabIndex = 4
        Me.Label17.Text = "Any contacts matching the entered text will be listed. You can search for any det" & _
    "ail in the contact, including telephone nos., post codes, town, etc.. "
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(6, 40)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(117, 13)
        Me.Label18.TabIndex = 0
        Me.Label18.Text = "Enter text to search for:"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ShowAlways = True
        '
        'OpenFileDialog2
        '
        Me.OpenFileDialog2.DefaultExt = "mdb"
        Me.OpenFileDialog2.FileName = "OpenFileDialog2"
        Me.OpenFileDialog2.Title = "Select file LorroTec.mdb in order to continue."
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.BalloonTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "MTA is running."
        Me.NotifyIcon1.Visible = True
        '
        'DsAuthorisations1
        '
        Me.DsAuthorisations1.DataSetName = "dsAuthorisations"
        Me.DsAuthorisations1.Namespace = "http://tempuri.org/dsAuthorisations.xsd"
        Me.DsAuthorisations1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'fm1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(859, 547)
        Me.Controls.Add(Me.PanelReports)
        Me.Controls.Add(Me.PanelContacts)
        Me.Controls.Add(Me.PanelCategories)
        Me.Controls.Add(Me.dgExStock)
        Me.Controls.Add(Me.dgInStock)
        Me.Controls.Add(Me.PanelCashbook)
        Me.Controls.Add(Me.dgSorStock)
        Me.Controls.Add(Me.PanelLookUps)
        Me.Controls.Add(Me.MainMenu)
        Me.Controls.Add(Me.dgFinance)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.PanelButtons)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(300, 300)
        Me.MinimumSize = New System.Drawing.Size(875, 586)
        Me.Name = "fm1"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.[Show]
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Motor Traders' Assistant."
        CType(Me.dgInStock, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuINStock.ResumeLayout(False)
        CType(Me.dgExStock, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MTAiContextMenuExStock.ResumeLayout(False)
        CType(Me.dgFinance, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStripFinance.ResumeLayout(False)
        CType(Me.dgContacts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStripContacts.ResumeLayout(False)
        CType(Me.dgCashbook, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStripCashbookInvoices.ResumeLayout(False)
        Me.PanelCategories.ResumeLayout(False)
        Me.PanelCategories.PerformLayout()
        CType(Me.dgCategories, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStripCategories.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.dgSorStock, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStripSor.ResumeLayout(False)
        Me.PanelReports.ResumeLayout(False)
        Me.PanelReports.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.MainMenu.ResumeLayout(False)
        Me.MainMenu.PerformLayout()
        CType(Me.dgLookups, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gpbxCategory.ResumeLayout(False)
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gpbxContact.ResumeLayout(False)
        Me.gpbxContact.PerformLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gpbxInvoice.ResumeLayout(False)
        Me.gpbxInvoice.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gpbxStockNumber.ResumeLayout(False)
        Me.gpbxStockNumber.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gpbxDates.ResumeLayout(False)
        Me.gpbxDates.PerformLayout()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gpbxCriteria.ResumeLayout(False)
        Me.gpbxCriteria.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gpbxInOut.ResumeLayout(False)
        Me.gpbxInOut.PerformLayout()
        Me.gpbxPaidUnpaid.ResumeLayout(False)
        Me.gpbxPaidUnpaid.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.PanelLookUps.ResumeLayout(False)
        Me.PanelCashbook.ResumeLayout(False)
        Me.PanelCashbook.PerformLayout()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gpbxDescription.ResumeLayout(False)
        Me.gpbxDescription.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStripColumns.ResumeLayout(False)
        Me.PanelButtons.ResumeLayout(False)
        Me.ContextMenuSORStockColumns.ResumeLayout(False)
        Me.ContextMenuExStockHeader.ResumeLayout(False)
        Me.PanelContacts.ResumeLayout(False)
        Me.GroupBoxContacts.ResumeLayout(False)
        Me.GroupBoxContacts.PerformLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsAuthorisations1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
