Partial Class fm1
    Inherits System.Windows.Forms.Form

    Friend WithEvents MenuCheckUpdates As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DownloadToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenDataFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator42 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiRaiseCBInvoice As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents GroupBox8 As GroupBox
    Friend WithEvents GroupBox6 As GroupBox
    Friend WithEvents radbtnExStockMargins As RadioButton
    Friend WithEvents radbtnInStockMargins As RadioButton
    Friend WithEvents GroupBox9 As GroupBox
    Friend WithEvents radbtnTransactions As RadioButton
    Friend WithEvents MainMenuDealerVATGuides As ToolStripMenuItem
    Friend WithEvents VATAdvice As ToolStripMenuItem
    Friend WithEvents GroupBox10 As GroupBox
    Friend WithEvents radbtnPurchaseStaff As RadioButton
    Friend WithEvents radbtnSalesStaff As RadioButton
    Friend WithEvents btnPrintMultipleInvoice As Button
    Friend WithEvents btnHelp As Button
    Friend WithEvents MainMenuDemoVideo As ToolStripMenuItem
    Friend WithEvents ConnectToTechnicianToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents tmsiShowSORDaysInStock As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator11 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator20 As ToolStripSeparator
    Friend WithEvents ViewToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ViewPurchaseInvoiceDetailsForTheSelectedVehicleToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ViewToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents CrystalOpenFileDialog1 As CrystalDecisions.Shared.Interop.CrystalOpenFileDialog
    Friend WithEvents btnViewLookupRecords As Button
    Friend WithEvents OpenFileDiagLookUpLog222 As OpenFileDialog
    Friend WithEvents tmsiShowBuyerLocationToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ShowMoTExpiryDatesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ShowMoTSORExpiryDatesToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents ShowDaysInStockToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ContextMenuExStockHeader As ContextMenuStrip
    Friend WithEvents ShowMakeColumnToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ShowSIDaysInStockToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents DtTmPkrFrom As DateTimePicker
    Friend WithEvents lblClearContact As Label
    Friend WithEvents ShowCostsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents btnDown As Button
    Friend WithEvents btnUp As Button
    Friend WithEvents tbStockNumber As TextBox
End Class
