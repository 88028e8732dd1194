<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fmGetInStockReportParams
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.chkbxDaysInStock = New System.Windows.Forms.CheckBox()
        Me.chkbxSIVValues = New System.Windows.Forms.CheckBox()
        Me.chkbxTradeValues = New System.Windows.Forms.CheckBox()
        Me.chkbxRetailValues = New System.Windows.Forms.CheckBox()
        Me.chkbxExVAT = New System.Windows.Forms.CheckBox()
        Me.chkbxStockNumber = New System.Windows.Forms.CheckBox()
        Me.chkbxRegistrationNumber = New System.Windows.Forms.CheckBox()
        Me.chkbxPurchaseDates = New System.Windows.Forms.CheckBox()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.btnPrintReport = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.GroupBoxSor = New System.Windows.Forms.GroupBox()
        Me.CheckBoxSor = New System.Windows.Forms.CheckBox()
        Me.GroupBox1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBoxSor.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkbxDaysInStock)
        Me.GroupBox1.Controls.Add(Me.chkbxSIVValues)
        Me.GroupBox1.Controls.Add(Me.chkbxTradeValues)
        Me.GroupBox1.Controls.Add(Me.chkbxRetailValues)
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox1.Location = New System.Drawing.Point(46, 54)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(255, 125)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Select value columns to include."
        Me.ToolTip1.SetToolTip(Me.GroupBox1, " ")
        '
        'chkbxDaysInStock
        '
        Me.chkbxDaysInStock.AutoSize = True
        Me.chkbxDaysInStock.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkbxDaysInStock.Location = New System.Drawing.Point(47, 95)
        Me.chkbxDaysInStock.Name = "chkbxDaysInStock"
        Me.chkbxDaysInStock.Size = New System.Drawing.Size(87, 17)
        Me.chkbxDaysInStock.TabIndex = 9
        Me.chkbxDaysInStock.Text = "Days in stock"
        Me.chkbxDaysInStock.UseVisualStyleBackColor = True
        '
        'chkbxSIVValues
        '
        Me.chkbxSIVValues.AutoSize = True
        Me.chkbxSIVValues.Checked = True
        Me.chkbxSIVValues.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkbxSIVValues.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkbxSIVValues.Location = New System.Drawing.Point(47, 72)
        Me.chkbxSIVValues.Name = "chkbxSIVValues"
        Me.chkbxSIVValues.Size = New System.Drawing.Size(75, 17)
        Me.chkbxSIVValues.TabIndex = 6
        Me.chkbxSIVValues.Text = "SIV Values"
        Me.chkbxSIVValues.UseVisualStyleBackColor = True
        '
        'chkbxTradeValues
        '
        Me.chkbxTradeValues.AutoSize = True
        Me.chkbxTradeValues.Checked = True
        Me.chkbxTradeValues.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkbxTradeValues.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkbxTradeValues.Location = New System.Drawing.Point(47, 49)
        Me.chkbxTradeValues.Name = "chkbxTradeValues"
        Me.chkbxTradeValues.Size = New System.Drawing.Size(86, 17)
        Me.chkbxTradeValues.TabIndex = 5
        Me.chkbxTradeValues.Text = "Trade Values"
        Me.chkbxTradeValues.UseVisualStyleBackColor = True
        '
        'chkbxRetailValues
        '
        Me.chkbxRetailValues.AutoSize = True
        Me.chkbxRetailValues.Checked = True
        Me.chkbxRetailValues.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkbxRetailValues.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkbxRetailValues.Location = New System.Drawing.Point(47, 26)
        Me.chkbxRetailValues.Name = "chkbxRetailValues"
        Me.chkbxRetailValues.Size = New System.Drawing.Size(85, 17)
        Me.chkbxRetailValues.TabIndex = 4
        Me.chkbxRetailValues.Text = "Retail Values"
        Me.chkbxRetailValues.UseVisualStyleBackColor = True
        '
        'chkbxExVAT
        '
        Me.chkbxExVAT.AutoSize = True
        Me.chkbxExVAT.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkbxExVAT.Location = New System.Drawing.Point(93, 22)
        Me.chkbxExVAT.Name = "chkbxExVAT"
        Me.chkbxExVAT.Size = New System.Drawing.Size(130, 17)
        Me.chkbxExVAT.TabIndex = 7
        Me.chkbxExVAT.Text = "Display Ex-VAT values"
        Me.ToolTip1.SetToolTip(Me.chkbxExVAT, "Tick this box to show Ex-VAT values")
        Me.chkbxExVAT.UseVisualStyleBackColor = True
        '
        'chkbxStockNumber
        '
        Me.chkbxStockNumber.AutoSize = True
        Me.chkbxStockNumber.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkbxStockNumber.Location = New System.Drawing.Point(47, 28)
        Me.chkbxStockNumber.Name = "chkbxStockNumber"
        Me.chkbxStockNumber.Size = New System.Drawing.Size(94, 17)
        Me.chkbxStockNumber.TabIndex = 9
        Me.chkbxStockNumber.Text = "Stock numbers"
        Me.chkbxStockNumber.UseVisualStyleBackColor = True
        '
        'chkbxRegistrationNumber
        '
        Me.chkbxRegistrationNumber.AutoSize = True
        Me.chkbxRegistrationNumber.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkbxRegistrationNumber.Location = New System.Drawing.Point(47, 74)
        Me.chkbxRegistrationNumber.Name = "chkbxRegistrationNumber"
        Me.chkbxRegistrationNumber.Size = New System.Drawing.Size(117, 17)
        Me.chkbxRegistrationNumber.TabIndex = 8
        Me.chkbxRegistrationNumber.Text = "Registration number"
        Me.chkbxRegistrationNumber.UseVisualStyleBackColor = True
        '
        'chkbxPurchaseDates
        '
        Me.chkbxPurchaseDates.AutoSize = True
        Me.chkbxPurchaseDates.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkbxPurchaseDates.Location = New System.Drawing.Point(47, 51)
        Me.chkbxPurchaseDates.Name = "chkbxPurchaseDates"
        Me.chkbxPurchaseDates.Size = New System.Drawing.Size(97, 17)
        Me.chkbxPurchaseDates.TabIndex = 7
        Me.chkbxPurchaseDates.Text = "Purchase dates"
        Me.chkbxPurchaseDates.UseVisualStyleBackColor = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 453)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(346, 22)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 2
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(10, 17)
        Me.ToolStripStatusLabel1.Text = " "
        '
        'btnPrintReport
        '
        Me.btnPrintReport.BackColor = System.Drawing.Color.Green
        Me.btnPrintReport.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPrintReport.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnPrintReport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrintReport.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrintReport.ForeColor = System.Drawing.Color.White
        Me.btnPrintReport.Location = New System.Drawing.Point(203, 401)
        Me.btnPrintReport.Name = "btnPrintReport"
        Me.btnPrintReport.Size = New System.Drawing.Size(98, 23)
        Me.btnPrintReport.TabIndex = 0
        Me.btnPrintReport.Text = "Print Report"
        Me.ToolTip1.SetToolTip(Me.btnPrintReport, "Closes window and displays in-stock list.")
        Me.btnPrintReport.UseVisualStyleBackColor = False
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
        Me.btnCancel.Location = New System.Drawing.Point(46, 401)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(98, 23)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        Me.ToolTip1.SetToolTip(Me.btnCancel, "Cancel printing report and close window.")
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'ToolTip1
        '
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.chkbxRegistrationNumber)
        Me.GroupBox3.Controls.Add(Me.chkbxStockNumber)
        Me.GroupBox3.Controls.Add(Me.chkbxPurchaseDates)
        Me.GroupBox3.Location = New System.Drawing.Point(46, 199)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(255, 101)
        Me.GroupBox3.TabIndex = 5
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Select additional details to include."
        '
        'GroupBoxSor
        '
        Me.GroupBoxSor.Controls.Add(Me.CheckBoxSor)
        Me.GroupBoxSor.Location = New System.Drawing.Point(46, 320)
        Me.GroupBoxSor.Name = "GroupBoxSor"
        Me.GroupBoxSor.Size = New System.Drawing.Size(255, 59)
        Me.GroupBoxSor.TabIndex = 6
        Me.GroupBoxSor.TabStop = False
        Me.GroupBoxSor.Text = "Show Sor vehicles"
        '
        'CheckBoxSor
        '
        Me.CheckBoxSor.AutoSize = True
        Me.CheckBoxSor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CheckBoxSor.Location = New System.Drawing.Point(47, 25)
        Me.CheckBoxSor.Name = "CheckBoxSor"
        Me.CheckBoxSor.Size = New System.Drawing.Size(84, 17)
        Me.CheckBoxSor.TabIndex = 0
        Me.CheckBoxSor.Text = "Include SOR"
        Me.CheckBoxSor.UseVisualStyleBackColor = True
        '
        'fmGetInStockReportParams
        '
        Me.AcceptButton = Me.btnPrintReport
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(346, 475)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBoxSor)
        Me.Controls.Add(Me.chkbxExVAT)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.btnPrintReport)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.GroupBox1)
        Me.DataBindings.Add(New System.Windows.Forms.Binding("Location", My.MySettings.Default, "fmGetInStockReportParamsLocation", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = My.MySettings.Default.fmGetInStockReportParamsLocation
        Me.Name = "fmGetInStockReportParams"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Select details to include on In-Stock Report."
        Me.ToolTip1.SetToolTip(Me, " Set up the items to display.")
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBoxSor.ResumeLayout(False)
        Me.GroupBoxSor.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As ToolStripStatusLabel
    Friend WithEvents btnPrintReport As Button
    Friend WithEvents btnCancel As Button
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents chkbxRetailValues As CheckBox
    Friend WithEvents chkbxTradeValues As CheckBox
    Friend WithEvents chkbxSIVValues As CheckBox
    Friend WithEvents chkbxStockNumber As CheckBox
    Friend WithEvents chkbxRegistrationNumber As CheckBox
    Friend WithEvents chkbxPurchaseDates As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents GroupBoxSor As GroupBox
    Friend WithEvents CheckBoxSor As CheckBox
    Friend WithEvents chkbxExVAT As CheckBox
    Friend WithEvents chkbxDaysInStock As CheckBox
End Class
