<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fmPI
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents cbForwardGearsCountLookedUp As CheckBox
    Friend WithEvents cbEngineNoLookedUp As CheckBox
    Friend WithEvents cbDoorsLookedUp As CheckBox
    Friend WithEvents cbCCLookedUp As CheckBox
    Friend WithEvents cbMakeLookedUp As CheckBox
    Friend WithEvents cbVINlookedup As CheckBox
    Friend WithEvents Label14 As Label
    Friend WithEvents tbDrs As TextBox
    Friend WithEvents tbSeats As TextBox
    Friend WithEvents btnOptions As Button
    Friend WithEvents Label32 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents lblCommentsTitle As Label
    Friend WithEvents tbFuel As TextBox
    Friend WithEvents tbEngcc As TextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents lblPIVATRate As Label
    Friend WithEvents tbModel As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents tbMake As TextBox
    Friend WithEvents btnGetDataCheck As Button
    Friend WithEvents Label23 As Label
    Friend WithEvents Label22 As Label
    Friend WithEvents tbChassisNo As TextBox
    Friend WithEvents Label21 As Label
    Friend WithEvents tbEngineNo As TextBox
    Friend WithEvents Label20 As Label
    Friend WithEvents tbPlate As TextBox
    Friend WithEvents Label19 As Label
    Friend WithEvents lblMilesKm As Label
    Friend WithEvents tbRegistration As TextBox
    Friend WithEvents Label17 As Label
    Friend WithEvents cbAutomatic As CheckBox
    Friend WithEvents dtpkrDateReg As DateTimePicker
    Friend WithEvents tbRegDateCover As TextBox
    Friend WithEvents cboxColour As ComboBox
    Friend WithEvents lblSupplierCompany As Label
    Friend WithEvents btnImported As Button
    Friend WithEvents lblMOTExpiryDatelbl As Label

    Public CanCancel As Boolean             'indicated whether form can be closed without Yes/No confirmation

    Public FromSOR As Boolean               'indicates form was opened from a sale order

    'Margins to be pulled and sets on loading, or selecting a supplier

    Public CBMargins As Decimal             'trade in/ex work purchase invoice sold at where the vehicle was sold - defined in purchasesas table and pulled at time of PI entry, selecting supplier within PI.
    Public WarrantyMargin As Decimal        'intended deduction from CBMargin to account for warranties given - defined in purchasesas table and pulled at time of PI entry, selecting supplier within PI.

    ''' <summary>
    ''' Nothing until a row is assigned. On a typed row, reading a column whose value is DBNull
    ''' throws StrongTypingException, so a nullable column needs its Is...Null check before it is
    ''' read.
    ''' </summary>
    Public PI As MTAv3DataSet.PurchaseInvoiceRow        'purchase invoice data set

    ''' <summary>
    ''' These Decimal fields start at 0 and are separate from the text in tbRRP and tbTradePrice.
    ''' That text has to be parsed to reach a Decimal, and text that is not a number has no Decimal
    ''' form.
    ''' </summary>
    Private RetailPrice As Decimal
    Private TradePrice As Decimal
End Class
