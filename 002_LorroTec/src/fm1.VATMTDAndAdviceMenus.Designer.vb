Partial Class fm1
    Inherits System.Windows.Forms.Form

    Friend WithEvents MenuInStockVehiclesAdvice As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator23 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator24 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator26 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem12 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator33 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator29 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem11 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainMenuCBPayments As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cbExport As System.Windows.Forms.CheckBox
    Friend WithEvents FileMenuMTAAndSecurity As ToolStripMenuItem
    Friend WithEvents DsAuthorisations1 As LorroTec.dsAuthorisations
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SubmitVATReturnToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewVATReturnToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RetrievVATObligationsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem14 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RetrieveVATPaymentsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenFileDialog2 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ChangeStartupPasswordToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiRegisterForMTD As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator35 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator34 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator37 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents WatchTheHelpVideoForMTAWithMTDToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Separator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator45 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HelpWithCreditNotesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutCreditNotesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator36 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator38 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents NeedMultiuserAccountToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TradingNorthernIrelandPostBrexitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportingFromUKToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CorrectVATReturnErrorsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VATPaymentDeadlinesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ErrorProvider1 As ErrorProvider
    Friend WithEvents ViewSearchCashBookPaymentsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintListToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SeachForContactDetailsToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents radbtnVehicleSales As System.Windows.Forms.RadioButton
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents radbtnListStock As System.Windows.Forms.RadioButton

End Class
