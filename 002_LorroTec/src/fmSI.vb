' A Windows Forms form, split across partial class files and marked as designer-generated, that
' holds its child controls and a set of public fields. The control fields are declared WithEvents,
' so event handlers in other parts of the class can attach to them with Handles clauses. The
' public price, VAT and dataset-row fields can be read or set by code outside the form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class fmSI
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are WithEvents, assigning a different control instance to one of them
    ''' moves its Handles-bound handlers to the new control automatically.
    ''' </summary>
    Friend WithEvents btnDeleteInvoice As Button
    Friend WithEvents cbCCLookedUp As CheckBox
    Friend WithEvents cbEngineNotLookedUp As CheckBox
    Friend WithEvents cbFirstRegLookedUp As CheckBox
    Friend WithEvents cbFuelLookedUp As CheckBox
    Friend WithEvents cbSeatsLookedUp As CheckBox
    Friend WithEvents cbVINlookedup As CheckBox
    Friend WithEvents Label16 As Label
    Friend WithEvents rtbPrivateComments As RichTextBox
    Friend WithEvents lblVATRate As Label
    Friend WithEvents chboxMOT As CheckBox
    Friend WithEvents lblMOTExpiryDate As System.Windows.Forms.Label
    Friend WithEvents DateTimePickerMOT As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnViewPX As System.Windows.Forms.Button
    Friend WithEvents lblPXVehicle_StockNumber As System.Windows.Forms.Label
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxDeleteInvoice As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox10 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox12 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox13 As System.Windows.Forms.PictureBox
    Friend WithEvents lblFinanceCo As Label
    Friend WithEvents CheckBoxExported As CheckBox
    Friend WithEvents Label2 As Label

    Public StockNumber As Integer        'public so that it can be set by the instantiating form

    ''' <summary>
    ''' SI is Private while PI is Public, so other classes can reach the purchase invoice row, but
    ''' the sales invoice row is reachable only from within fmSI.
    ''' </summary>
    Private SI As MTAv3DataSet.SalesInvoiceRow
    Public PI As MTAv3DataSet.PurchaseInvoiceRow
    ''' <summary>
    ''' Decimal stores amounts in base ten, so currency values such as 0.10 are held exactly rather
    ''' than rounded as a Double would be.
    ''' </summary>
    Public TradePrice As Decimal
    Public RetailPrice As Decimal
    Public CBMargins As Decimal
    Public WarrantyMargin As Decimal
    Public VATRate As Decimal
    Public BaseNetMarginWithVAT As Decimal
    Public BaseNetMarginNoVAT As Decimal
    ''' <summary>
    ''' Row fields start as Nothing until they are assigned, so any code that reads them before
    ''' assignment must allow for Nothing.
    ''' </summary>
    Public ThisFinanceRow As MTAv3DataSet.FinanceCompaniesRow
    Public SellingPrice As Decimal
    Public BuyingPriceIncVAT As Decimal
    Public VATAmount As Decimal
    Public VATPaidOnPurchase As Decimal
    Public SIVExVAT As Decimal
    Public ThisVATMargin As Decimal
    ''' <summary>
    ''' Both flags default to False, and the numeric fields default to zero, until code sets them.
    ''' </summary>
    Public ZeroRatedEcm As Boolean
    Public ecm As Boolean
    Public FirstRowIndex As Integer
    Public FinanceCompany_CompanyName As String
    Public FinanceID As String
    Public IsANewSalesInvoice As IsNewSI

End Class
