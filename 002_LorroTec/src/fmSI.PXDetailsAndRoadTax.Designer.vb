Partial Class fmSI
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblDealer_CompanyName As System.Windows.Forms.Label
    Friend WithEvents lblDealer_Address1 As System.Windows.Forms.Label
    Friend WithEvents lblDealer_Telephone As System.Windows.Forms.Label
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents btnViewPI As System.Windows.Forms.Button
    Friend WithEvents tbPXMake As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tbPXModel As System.Windows.Forms.TextBox
    Friend WithEvents tbPXDOR As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents tbPXGears As System.Windows.Forms.TextBox
    Friend WithEvents tbPXFuel As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents tbPXSeats As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents tbPXDrs As System.Windows.Forms.TextBox
    Friend WithEvents tbPXEngcc As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents btnGetDataCheck As System.Windows.Forms.Button
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents RichTextBoxPXFetched As System.Windows.Forms.RichTextBox
    Friend WithEvents RichTextBoxPXPrivateComments As System.Windows.Forms.RichTextBox
    Friend WithEvents cbMakeLookedUp As System.Windows.Forms.CheckBox
    Friend WithEvents cbModelLookedUp As System.Windows.Forms.CheckBox
    Friend WithEvents cbColourLookedUp As System.Windows.Forms.CheckBox
    Friend WithEvents cbForwardGearsCountLookedUp As System.Windows.Forms.CheckBox
    Friend WithEvents cbDoorsLookedUp As System.Windows.Forms.CheckBox
    Friend WithEvents dttmpkrPXDOR As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblPREVIOUS_KEEPERS As System.Windows.Forms.Label
    Friend WithEvents lblSaleType As System.Windows.Forms.Label
    Friend WithEvents lblDriversPosition As System.Windows.Forms.Label
    Friend WithEvents btnSalesAnalysis As System.Windows.Forms.Button
    Friend WithEvents lblMileage As System.Windows.Forms.Label
    Friend WithEvents lblColour As System.Windows.Forms.Label
    Friend WithEvents CheckBoxVATQualifying As System.Windows.Forms.CheckBox
    Friend WithEvents lblSalesMargin As System.Windows.Forms.Label
    Friend WithEvents ComboBoxPXColour As System.Windows.Forms.ComboBox
    Friend WithEvents tbPXColour As System.Windows.Forms.TextBox
    Friend WithEvents tbRoadTax As System.Windows.Forms.TextBox
    Friend WithEvents CheckBoxRoadTax As System.Windows.Forms.CheckBox
    Friend WithEvents lblRoadTaxGray As System.Windows.Forms.Label
    Friend WithEvents LinkLabelTax As System.Windows.Forms.LinkLabel
    Friend WithEvents btnEmail As System.Windows.Forms.Button
    Friend WithEvents lblPurchaserFax As System.Windows.Forms.Label
    Friend WithEvents lblPurchaserAddress As System.Windows.Forms.Label
    Friend WithEvents btnPXFinanceOutstanding As System.Windows.Forms.Button
    Friend WithEvents btnPDI As System.Windows.Forms.Button
    Friend WithEvents rtbInvoiceComments As System.Windows.Forms.RichTextBox

End Class
