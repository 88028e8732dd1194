Partial Class fm1
    Inherits System.Windows.Forms.Form

    Friend WithEvents MTAiEditSor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MTAiRaisePIforSorStock As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MTAiDeleteSor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SearchOnAVehicleRegistrationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStripSor As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents AddAVehicleToSorStockToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditTheSelectedVehiclesDetailsToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RemoveSelectedVehicleFromSorStockdisposedOfNotSoldToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SearchOnAVehicleRegistrationToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MTAiContextMenuExStock As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ViewSalesInvoiceDetailsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DeleteThisSalesInvoiceToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiExStockVehicles As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiEditPIFromSI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiEditSI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MTAiViewPurchaseInvoice As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewSalesInvoiceToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiDeleteSI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SearchOnAVehicleRegistrationToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SearchOnAVehicleRegistrationToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MTAiSetPassword As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MTAiAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PanelReports As System.Windows.Forms.Panel
    Friend WithEvents radbtnDebtors As System.Windows.Forms.RadioButton
    Friend WithEvents radbtnCreditors As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents radbtnRetailStockList As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents radbtnPandL As System.Windows.Forms.RadioButton
    Friend WithEvents radbtnVAT As System.Windows.Forms.RadioButton
    Friend WithEvents radbtnStockBook As System.Windows.Forms.RadioButton
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents ContextMenuStripCategories As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents AddANewCategoryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditTheSelectedCategoryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteTheSelectedCategoryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator16 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EnterATransactionForTheSelectedCategoryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator17 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MTAiEnterTransactionForCategory As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator18 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GoToAStockNumberToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolTxtBxInStockGoto As ToolStripTextBox

End Class
