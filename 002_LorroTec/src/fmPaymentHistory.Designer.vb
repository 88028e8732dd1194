<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fmPaymentHistory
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblInvoiceFrom = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblInvoiceTo = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblInvoiceDate = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblCategory = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblDescription = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblReference = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblStockNo = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblInvoiceAmount = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblBalance = New System.Windows.Forms.Label()
        Me.dgPayments = New System.Windows.Forms.DataGridView()
        Me.btnClose = New System.Windows.Forms.Button()
        CType(Me.dgPayments, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(90, 13)
        Me.Label1.TabIndex = 20
        Me.Label1.Text = "Invoice from :"
        '
        'lblInvoiceFrom
        '
        Me.lblInvoiceFrom.ForeColor = System.Drawing.Color.Blue
        Me.lblInvoiceFrom.Location = New System.Drawing.Point(110, 12)
        Me.lblInvoiceFrom.Name = "lblInvoiceFrom"
        Me.lblInvoiceFrom.Size = New System.Drawing.Size(480, 13)
        Me.lblInvoiceFrom.TabIndex = 30
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(90, 13)
        Me.Label2.TabIndex = 21
        Me.Label2.Text = "Invoice to :"
        '
        'lblInvoiceTo
        '
        Me.lblInvoiceTo.ForeColor = System.Drawing.Color.Blue
        Me.lblInvoiceTo.Location = New System.Drawing.Point(110, 32)
        Me.lblInvoiceTo.Name = "lblInvoiceTo"
        Me.lblInvoiceTo.Size = New System.Drawing.Size(480, 13)
        Me.lblInvoiceTo.TabIndex = 31
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(12, 52)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(90, 13)
        Me.Label3.TabIndex = 22
        Me.Label3.Text = "Invoice date :"
        '
        'lblInvoiceDate
        '
        Me.lblInvoiceDate.ForeColor = System.Drawing.Color.Blue
        Me.lblInvoiceDate.Location = New System.Drawing.Point(110, 52)
        Me.lblInvoiceDate.Name = "lblInvoiceDate"
        Me.lblInvoiceDate.Size = New System.Drawing.Size(480, 13)
        Me.lblInvoiceDate.TabIndex = 32
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(12, 72)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(90, 13)
        Me.Label4.TabIndex = 23
        Me.Label4.Text = "Category :"
        '
        'lblCategory
        '
        Me.lblCategory.ForeColor = System.Drawing.Color.Blue
        Me.lblCategory.Location = New System.Drawing.Point(110, 72)
        Me.lblCategory.Name = "lblCategory"
        Me.lblCategory.Size = New System.Drawing.Size(480, 13)
        Me.lblCategory.TabIndex = 33
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(12, 92)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(90, 13)
        Me.Label5.TabIndex = 24
        Me.Label5.Text = "Description :"
        '
        'lblDescription
        '
        Me.lblDescription.ForeColor = System.Drawing.Color.Blue
        Me.lblDescription.Location = New System.Drawing.Point(110, 92)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(480, 13)
        Me.lblDescription.TabIndex = 34
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(12, 112)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(90, 13)
        Me.Label6.TabIndex = 25
        Me.Label6.Text = "Reference :"
        '
        'lblReference
        '
        Me.lblReference.ForeColor = System.Drawing.Color.Blue
        Me.lblReference.Location = New System.Drawing.Point(110, 112)
        Me.lblReference.Name = "lblReference"
        Me.lblReference.Size = New System.Drawing.Size(480, 13)
        Me.lblReference.TabIndex = 35
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(12, 132)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(90, 13)
        Me.Label7.TabIndex = 26
        Me.Label7.Text = "Stock no. :"
        '
        'lblStockNo
        '
        Me.lblStockNo.ForeColor = System.Drawing.Color.Blue
        Me.lblStockNo.Location = New System.Drawing.Point(110, 132)
        Me.lblStockNo.Name = "lblStockNo"
        Me.lblStockNo.Size = New System.Drawing.Size(480, 13)
        Me.lblStockNo.TabIndex = 36
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(12, 152)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(90, 13)
        Me.Label8.TabIndex = 27
        Me.Label8.Text = "Amount :"
        '
        'lblInvoiceAmount
        '
        Me.lblInvoiceAmount.ForeColor = System.Drawing.Color.Blue
        Me.lblInvoiceAmount.Location = New System.Drawing.Point(110, 152)
        Me.lblInvoiceAmount.Name = "lblInvoiceAmount"
        Me.lblInvoiceAmount.Size = New System.Drawing.Size(480, 13)
        Me.lblInvoiceAmount.TabIndex = 37
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(12, 172)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(90, 13)
        Me.Label9.TabIndex = 28
        Me.Label9.Text = "Balance :"
        '
        'lblBalance
        '
        Me.lblBalance.ForeColor = System.Drawing.Color.Blue
        Me.lblBalance.Location = New System.Drawing.Point(110, 172)
        Me.lblBalance.Name = "lblBalance"
        Me.lblBalance.Size = New System.Drawing.Size(480, 13)
        Me.lblBalance.TabIndex = 38
        '
        'dgPayments
        '
        Me.dgPayments.AllowUserToAddRows = False
        Me.dgPayments.AllowUserToDeleteRows = False
        Me.dgPayments.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgPayments.BackgroundColor = System.Drawing.SystemColors.ButtonFace
        Me.dgPayments.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgPayments.Location = New System.Drawing.Point(12, 198)
        Me.dgPayments.Name = "dgPayments"
        Me.dgPayments.ReadOnly = True
        Me.dgPayments.RowHeadersVisible = False
        Me.dgPayments.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgPayments.Size = New System.Drawing.Size(600, 200)
        Me.dgPayments.TabIndex = 1
        '
        'btnClose
        '
        Me.btnClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnClose.BackColor = System.Drawing.Color.LightGreen
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnClose.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnClose.Location = New System.Drawing.Point(537, 408)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 0
        Me.btnClose.Text = "OK"
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'fmPaymentHistory
        '
        Me.AcceptButton = Me.btnClose
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(624, 442)
        Me.ControlBox = False
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Payment history."
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.dgPayments)
        Me.Controls.Add(Me.lblBalance)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.lblInvoiceAmount)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.lblStockNo)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.lblReference)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.lblDescription)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lblCategory)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblInvoiceDate)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblInvoiceTo)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblInvoiceFrom)
        Me.Controls.Add(Me.Label1)
        Me.Name = "fmPaymentHistory"
        CType(Me.dgPayments, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents lblInvoiceFrom As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents lblInvoiceTo As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents lblInvoiceDate As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents lblCategory As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents lblDescription As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents lblReference As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents lblStockNo As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents lblInvoiceAmount As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents lblBalance As Label
    Friend WithEvents dgPayments As DataGridView
    Friend WithEvents btnClose As Button
End Class
