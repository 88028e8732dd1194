Partial Class fm1
    Inherits System.Windows.Forms.Form

    Friend WithEvents tsmiGoToInStockRecord As ToolStripMenuItem
    Friend WithEvents GoToAStockNumberenterTheNumberToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolTxtBxExStockGoto As ToolStripTextBox
    Friend WithEvents tsmiGoToExStockRecord As ToolStripMenuItem
    Friend WithEvents radbtnWarranties As RadioButton
    Friend WithEvents radbtnCategories As RadioButton
    Friend WithEvents radbtnFinance As RadioButton
    Friend WithEvents radbtnContacts As RadioButton
    Friend WithEvents PrintThisInstockListToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ContextPrintInStockListForDate As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents ToolStripTextBox1 As ToolStripTextBox
    Friend WithEvents ToolStripMenuItem2 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As ToolStripMenuItem
    Friend WithEvents ToolStripTextBox2 As ToolStripTextBox
    Friend WithEvents ToolStripMenuItem4 As ToolStripMenuItem
    Friend WithEvents GenerateAReportForThisExstockListToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MainMenu As MenuStrip
    Friend WithEvents MainMenuFile As ToolStripMenuItem
    Friend WithEvents MTAiAbout2 As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator19 As ToolStripSeparator
    Friend WithEvents tsmiExit2 As ToolStripMenuItem
    Friend WithEvents MainMenuBackup As ToolStripMenuItem
    Friend WithEvents MainMenuSettings As ToolStripMenuItem
    Friend WithEvents tsmiDealerDetails2 As ToolStripMenuItem
    Friend WithEvents tsmiPreferences2 As ToolStripMenuItem
    Friend WithEvents MainMenuInStockVehicles As ToolStripMenuItem
    Friend WithEvents tsmiAddPI2 As ToolStripMenuItem
    Friend WithEvents tsmiEditPI2 As ToolStripMenuItem
    Friend WithEvents tsmiDeletePI2 As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator21 As ToolStripSeparator
    Friend WithEvents MTAiPrintInStockList As ToolStripMenuItem
    Friend WithEvents tsmiSearch2 As ToolStripMenuItem
    Friend WithEvents GoToAStockNumberToolStripMenuItem2 As ToolStripMenuItem
    Friend WithEvents ToolTxtBxInStockGoto2 As ToolStripTextBox
    Friend WithEvents tsmiGoToInStockRecord2 As ToolStripMenuItem
    Friend WithEvents MainMenuExStockVehicles As ToolStripMenuItem
    Friend WithEvents tsmiEditSI2 As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator25 As ToolStripSeparator
    Friend WithEvents tsmiDeleteSI2 As ToolStripMenuItem
    Friend WithEvents SearchOnAVehicleRegistrationToolStripMenuItem22 As ToolStripMenuItem
    Friend WithEvents GoToAStockNumberenterTheNumberToolStripMenuItem2 As ToolStripMenuItem
    Friend WithEvents ToolTxtBxExStockGoto2 As ToolStripTextBox
    Friend WithEvents tsmiGoToExStockRecord2 As ToolStripMenuItem
End Class
