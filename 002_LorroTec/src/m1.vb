Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports LorroTec.MTAv3DataSetTableAdapters

' The program's shared module: state, data loading, rules, the data file's life and what reaches outside.
Module m1

#Region "Part 1: shared state, loading, logging, styles and input checks"
#Region "Shared state"
    ''' <summary>
    ''' The data file's tables (LorroTec.mdb through Jet, and UserPasswords from the SQL Server),
    ''' the one Settings row of the dealer, and the server's dataset of authorisations and VAT
    ''' submissions. mysettings stays Nothing until a data file with a Settings row is loaded.
    ''' </summary>
    Public ds As New MTAv3DataSet
    Public mysettings As MTAv3DataSet.SettingsRow
    Public dsAuthorisations As New dsAuthorisations

    ' Each BindingSource is bound to its table of ds, so Filter, Find and Position act on that table.
    Public PISource As New BindingSource(ds, "PurchaseInvoice")
    Public SISource As New BindingSource(ds, "SalesInvoice")
    Public SorSource As New BindingSource(ds, "SORVehicles")
    Public CBInvoicesSource As New BindingSource(ds, "CBInvoices")
    Public CBPaymentsSource As New BindingSource(ds, "CashBookPayments")
    Public CategoriesSource As New BindingSource(ds, "CashBookCategories")
    Public ContactsSource As New BindingSource(ds, "Contacts")
    Public FinanceSource As New BindingSource(ds, "FinanceCompanies")
    Public WarrantiesSource As New BindingSource(ds, "Warranty")
    Public NIDealerSource As New BindingSource(ds, "NIDealer")
    Public SettingsSource As New BindingSource(ds, "Settings")
    Public UserPasswordsSource As New BindingSource(ds, "UserPasswords")
    Public VATSubmissionsSource As New BindingSource(dsAuthorisations, "VATSubmissions")

    Public PITableAdapter As New PurchaseInvoiceTableAdapter
    Public SITableAdapter As New SalesInvoiceTableAdapter
    Public SorTableAdapter As New SORVehiclesTableAdapter
    Public CBInvoicesTableAdapter As New CBInvoicesTableAdapter
    Public CBPaymentsTableAdapter As New CashBookPaymentsTableAdapter
    Public CBPayments1TableAdapter As New CashBookPayments1TableAdapter
    Public CategoriesTableAdapter As New CashBookCategoriesTableAdapter
    Public WarrantiesTableAdapter As New WarrantyTableAdapter
    Public FinanceTableAdapter As New FinanceCompaniesTableAdapter
    Public ContactsTableAdapter As New ContactsTableAdapter
    Public NIDealerTableAdapter As New NIDealerTableAdapter
    Public SettingsTableAdapter As New SettingsTableAdapter
    Public UserPasswordsTableAdapter As New UserPasswordsTableAdapter
    Public VATSubmissionsTableAdapter As New dsAuthorisationsTableAdapters.VATSubmissionsTableAdapter
    Public AuthorisationsTableAdapter As New dsAuthorisationsTableAdapters.AuthorisationsTableAdapter

    ''' <summary>The Jet connection string of LorroTec.mdb in MdbFolder, the folder of the data file in use.</summary>
    Public ConnectionString As String
    Public MdbFolder As String
    ''' <summary>The culture's currency symbol, the one FormatCurrency writes.</summary>
    Public ReadOnly Property CurrencySymbol As String
        Get
            Return Globalization.NumberFormatInfo.CurrentInfo.CurrencySymbol
        End Get
    End Property
    Public DataLoaded As Boolean
    Public JustInstalled As Boolean
    Public UserStatus As IsNewUser
    Public RestoredFile As Boolean
    Public SwitchLocalDataFileActive As Boolean
    Public ShowMissingCats As Boolean
    Public GlobalLookupCount As Integer
    Public MyInStockMargins As StockMargins
    Public ServerTime As Date
    Public LocalTime As Date
    Public CompTime As Integer
    Public VATFromDate As Date
    Public VATToDate As Date
    Public VAT_Return_String As String
    Public CurrentExStockNumber As Integer
    Public TypeOfMargin As MarginType
    ' fmPI edits an existing record unless its opener says it is a new one (fm1.AddLoadDeleteSOR.vb).
    Public ThisNewOrThisExists As NewOrExists = NewOrExists.RecordExists
    Public TimingOut As Boolean
    Public AutoTimeOut As Boolean
    ' The date range chosen for the margins lists (fm1, fmStockMargins), the cash book's scroll
    ' position kept over a redraw, and the dealer details of a look-ups limit message.
    Public StartDate As Date
    Public EndDate As Date
    Public FirstRowIndex As Integer
    Public BodyString As String

    ''' <summary>
    ''' The dealer's licence flags as the licence server last gave them (1 = set, 0 = not set).
    ''' Until they are read every flag is 0, which CheckAuthorisations treats as the state after a
    ''' failed server connection: reduced functionality, nothing may be added.
    ''' </summary>
    Public MyAuthorisationStatus As AuthorisationStatus

    Public Structure AuthorisationStatus
        Public NotAuthorised As Integer
        Public InvalidDetails As Integer
        Public TrialEndedNotPaid As Integer
        Public AllowedLookups As Integer
        Public RO As Integer
        Public DDUser As Integer
        Public HasChanged As Boolean
    End Structure

    Public Structure StockMargins
        Public TradeMargin As Decimal
        Public PriceMargin As Decimal
    End Structure

    Public Enum LogCode
        CodeError
        Other
        Restore
        RefusedAuthorisation
        RefusedLookups
        InvalidDetails
        TrialEndedNotPaid
        AllowedPostCodes
    End Enum
    Public Enum PasswordRequest
        ask
    End Enum
    ' Zero is a new user; fm1.StartupAndRepairs.vb checks whether the data file is in use elsewhere only for an existing user.
    Public Enum IsNewUser
        newuser
        existinguser
    End Enum
    Public Enum EnumIsProgramClosing
        No
        Yes
    End Enum
    Public Enum IsUpload
        No
        Yes
    End Enum
    Public Enum ShowDoneWindow
        No
        Yes
    End Enum
    Public Enum NewOrExists
        NewRecord
        RecordExists
    End Enum
    Public Enum MarginType
        Retail
        Trade
        Sold
    End Enum
    Public Enum forceRestart
        restart
        norestart
    End Enum
#End Region

#Region "Loading"
    Private Const MdbFolderKey As String = "HKEY_CURRENT_USER\Software\ObvoNix\LorroTec\mdbFolder"

    ''' <summary>
    ''' Loads every table of LorroTec.mdb in MdbFolder into ds and sets mysettings to its Settings
    ''' row (Nothing when the file has none, as a new user's file). MdbFolder is the folder already
    ''' in use (callers that open another file set it first), otherwise the one kept in the
    ''' registry (written here once a dealer's file is loaded), otherwise the program's own folder,
    ''' which holds the empty data file of a new user. The flags and FileName are as the callers
    ''' pass them at the start (False) or after opening the file FileName (True); the load is the
    ''' same. A file that cannot be read is reported and leaves mysettings Nothing.
    ''' </summary>
    Public Sub LoadData(Reload As Boolean, Restored As Boolean, FileName As String, Password As PasswordRequest)
        If MdbFolder = "" Then MdbFolder = CStr(My.Computer.Registry.GetValue(MdbFolderKey, "mdbFolder", Nothing))
        If MdbFolder = "" Then MdbFolder = My.Application.Info.DirectoryPath
        ConnectionString = "Provider = Microsoft.Jet.OLEDB.4.0;Data Source=" & MdbFolder & "\LorroTec.mdb;Persist Security Info=True;Jet OLEDB:Database Password =YOUR_DB_PASSWORD"
        mysettings = Nothing
        Try
            FillUserPasswordsTable(My.Settings.MTADBConnectionString)
            FillSettingsTable(ConnectionString)
            FillPITable(ConnectionString)
            FillSITable(ConnectionString)
            FillCategoriesTable(ConnectionString)
            FillCBInvoicesTable(ConnectionString)
            FillCashbookPaymentsTable(ConnectionString)
            FillCashbookPayments1Table(ConnectionString)
            FillWarrantyTable(ConnectionString)
            FillContactsTable(ConnectionString)
            FillSorTable(ConnectionString)
            FillFinanceCompaniesTable(ConnectionString)
            FillNIDealerTable(ConnectionString)
            If ds.Settings.Count > 0 Then mysettings = ds.Settings(0)
            ' The start-up password of the Settings row (MyPassword, a column of the DataSet only) is asked for first;
            ' fmEnterPassword ends MTA after three wrong ones.
            If Password = PasswordRequest.ask AndAlso mysettings IsNot Nothing AndAlso Not mysettings.IsMyPasswordNull Then Call New fmEnterPassword().ShowDialog()
            ' A dealer's data file: its folder is the one to load from at the next start.
            If mysettings IsNot Nothing Then My.Computer.Registry.SetValue(MdbFolderKey, "mdbFolder", MdbFolder)
            DataLoaded = True
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error loading the data file.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            AddLogOnLine(ex.Message & " LoadData Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError)
        End Try
    End Sub

    ''' <summary>The dealers' passwords live on the SQL Server; with the server out of reach the table stays empty and the error is only logged.</summary>
    Public Sub FillUserPasswordsTable(cs As String)
        Try
            UserPasswordsTableAdapter.Connection = New SqlConnection(cs)
            UserPasswordsTableAdapter.Fill(ds.UserPasswords)
        Catch ex As Exception
            AddLogOnLine(ex.Message & " FillUserPasswordsTable Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError)
        End Try
    End Sub

    Public Sub FillSettingsTable(cs As String)
        SettingsTableAdapter.Connection = New OleDbConnection(cs)
        SettingsTableAdapter.Fill(ds.Settings)
    End Sub

    Public Sub FillPITable(cs As String)
        PITableAdapter.Connection = New OleDbConnection(cs)
        PITableAdapter.Fill(ds.PurchaseInvoice)
    End Sub

    Public Sub FillSITable(cs As String)
        SITableAdapter.Connection = New OleDbConnection(cs)
        SITableAdapter.Fill(ds.SalesInvoice)
    End Sub

    Public Sub FillCategoriesTable(cs As String)
        CategoriesTableAdapter.Connection = New OleDbConnection(cs)
        CategoriesTableAdapter.Fill(ds.CashBookCategories)
    End Sub

    Public Sub FillCBInvoicesTable(cs As String)
        CBInvoicesTableAdapter.Connection = New OleDbConnection(cs)
        CBInvoicesTableAdapter.Fill(ds.CBInvoices)
    End Sub

    Public Sub FillCashbookPaymentsTable(cs As String)
        CBPaymentsTableAdapter.Connection = New OleDbConnection(cs)
        CBPaymentsTableAdapter.Fill(ds.CashBookPayments)
    End Sub

    Public Sub FillCashbookPayments1Table(cs As String)
        CBPayments1TableAdapter.Connection = New OleDbConnection(cs)
        CBPayments1TableAdapter.Fill(ds.CashBookPayments1)
    End Sub

    Public Sub FillWarrantyTable(cs As String)
        WarrantiesTableAdapter.Connection = New OleDbConnection(cs)
        WarrantiesTableAdapter.Fill(ds.Warranty)
    End Sub

    Public Sub FillContactsTable(cs As String)
        ContactsTableAdapter.Connection = New OleDbConnection(cs)
        ContactsTableAdapter.Fill(ds.Contacts)
    End Sub

    Public Sub FillSorTable(cs As String)
        SorTableAdapter.Connection = New OleDbConnection(cs)
        SorTableAdapter.Fill(ds.SORVehicles)
    End Sub

    Public Sub FillFinanceCompaniesTable(cs As String)
        FinanceTableAdapter.Connection = New OleDbConnection(cs)
        FinanceTableAdapter.Fill(ds.FinanceCompanies)
    End Sub

    Public Sub FillNIDealerTable(cs As String)
        NIDealerTableAdapter.Connection = New OleDbConnection(cs)
        NIDealerTableAdapter.Fill(ds.NIDealer)
    End Sub

    ''' <summary>Runs one SQL statement against the data file.</summary>
    Public Sub CreateOleDbCommand(queryString As String, cs As String)
        Using connection As New OleDbConnection(cs)
            connection.Open()
            Using command As New OleDbCommand(queryString, connection)
                command.ExecuteNonQuery()
            End Using
        End Using
    End Sub
#End Region

#Region "Logging"
    ''' <summary>
    ''' Adds a row to the online log (table MTAlog on the SQL Server of My.Settings.MTADBConnectionString).
    ''' It never throws: without the server the entry is lost and the program goes on. SqlClient
    ''' keeps retrying an unreachable server for the whole connect timeout, so the log waits 5
    ''' seconds at most.
    ''' </summary>
    Public Sub AddLogOnLine(Message As String, MoreInfo As String, Code As LogCode, Optional UserID As Integer = 0)
        Try
            Using connection As New SqlConnection(New SqlConnectionStringBuilder(My.Settings.MTADBConnectionString) With {.ConnectTimeout = 5}.ConnectionString)
                connection.Open()
                Using command As New SqlCommand("INSERT INTO MTAlog (Message, MoreInfo, Code, UserID) VALUES (@Message, @MoreInfo, @Code, @UserID)", connection)
                    command.Parameters.AddWithValue("@Message", If(Message, ""))
                    command.Parameters.AddWithValue("@MoreInfo", If(MoreInfo, ""))
                    command.Parameters.AddWithValue("@Code", CInt(Code))
                    command.Parameters.AddWithValue("@UserID", UserID)
                    command.ExecuteNonQuery()
                End Using
            End Using
        Catch ex As Exception
            Debug.WriteLine("AddLogOnLine: " & ex.Message)
        End Try
    End Sub
#End Region

#Region "Look and feel"
    ' Buttons are flat with a black border: the mouse over one thickens its border.
    Public Sub EnterButton(btn As Button)
        btn.FlatAppearance.BorderSize = 2
    End Sub

    Public Sub LeaveButton(btn As Button)
        btn.FlatAppearance.BorderSize = 1
    End Sub

    ' A disabled button's border is greyed with it.
    Public Sub EnableBorderOnButton(btn As Button)
        btn.FlatAppearance.BorderColor = If(btn.Enabled, Color.Black, Color.LightGray)
    End Sub

    Public Sub EnterGreenButton(btn As Button)
        btn.BackColor = Color.LightGreen
        btn.ForeColor = Color.Black
    End Sub

    Public Sub LeaveGreenButton(btn As Button)
        btn.BackColor = Color.Green
        btn.ForeColor = Color.White
    End Sub

    Public Sub EnterRedButton(btn As Button)
        btn.BackColor = Color.Red
        btn.ForeColor = Color.White
    End Sub

    Public Sub LeaveRedButton(btn As Button)
        btn.BackColor = Color.LightPink
        btn.ForeColor = Color.Black
    End Sub

    Public Sub HelpButtonEnter(btn As Button)
        btn.BackColor = Color.Green
        btn.ForeColor = Color.White
    End Sub

    Public Sub HelpButtonLeave(btn As Button)
        btn.BackColor = Color.LightGreen
        btn.ForeColor = SystemColors.ControlText
    End Sub

    ' The grids' cell styles: grey cells, teal selection, as the grids' own styles.
    Public TextStyle As DataGridViewCellStyle = NewCellStyle(DataGridViewContentAlignment.MiddleLeft, "")
    Public TextStyleLeft As DataGridViewCellStyle = NewCellStyle(DataGridViewContentAlignment.MiddleLeft, "")
    Public TextStyleCenter As DataGridViewCellStyle = NewCellStyle(DataGridViewContentAlignment.MiddleCenter, "")
    Public CurrencyStyle As DataGridViewCellStyle = NewCellStyle(DataGridViewContentAlignment.MiddleRight, "C2")
    Public DecimalStyle As DataGridViewCellStyle = NewCellStyle(DataGridViewContentAlignment.MiddleRight, "N2")
    Public DateStyle As DataGridViewCellStyle = NewCellStyle(DataGridViewContentAlignment.MiddleCenter, "d")
    Public IntegerNumberStyle As DataGridViewCellStyle = NewCellStyle(DataGridViewContentAlignment.MiddleRight, "N0")
    Public CheckBoxStyle As DataGridViewCellStyle = NewCellStyle(DataGridViewContentAlignment.MiddleCenter, "")
    Public LinkStyle As DataGridViewCellStyle = NewCellStyle(DataGridViewContentAlignment.MiddleCenter, "", Color.Blue, True)
    Public LUNumberStyleUnderlined As DataGridViewCellStyle = NewCellStyle(DataGridViewContentAlignment.MiddleCenter, "#0", Color.Blue, True)
    ' Days in stock: under 30 green, 30 to 59 yellow, 60 or more red (fm1.InStockCosts.vb).
    Public DaysInStockStyleGreen As DataGridViewCellStyle = NewCellStyle(DataGridViewContentAlignment.MiddleCenter, "#0", Color.Green)
    Public DaysInStockStyleYellow As DataGridViewCellStyle = NewCellStyle(DataGridViewContentAlignment.MiddleCenter, "#0", Color.DarkOrange)
    Public DaysInStockStyleRed As DataGridViewCellStyle = NewCellStyle(DataGridViewContentAlignment.MiddleCenter, "#0", Color.Red)

    Private Function NewCellStyle(Alignment As DataGridViewContentAlignment, Format As String, Optional ForeColor As Color = Nothing, Optional Underlined As Boolean = False) As DataGridViewCellStyle
        Dim style As New DataGridViewCellStyle With {.Alignment = Alignment, .Format = Format, .BackColor = SystemColors.ButtonFace, .SelectionBackColor = Color.Teal}
        If Not ForeColor.IsEmpty Then style.ForeColor = ForeColor
        If Underlined Then style.Font = New Font(Control.DefaultFont, FontStyle.Underline)
        Return style
    End Function

    ''' <summary>
    ''' Shows the box's amount as currency with two decimals (the culture's symbol, digit grouping,
    ''' a minus sign) and returns that text; text that is no amount shows as a zero amount.
    ''' </summary>
    Public Function SetCurrencyFormat(tb As TextBox) As String
        Dim amount As String = Replace(tb.Text, CurrencySymbol, "")
        tb.Text = FormatCurrency(If(IsNumeric(amount), CDec(amount), 0D), 2, TriState.True, TriState.False, TriState.True)
        Return tb.Text
    End Function

    ''' <summary>Shows one of fm1's lists or panels and hides the others.</summary>
    Public Sub SetVisibilities(ShowThis As Control)
        With CType(ShowThis.Parent, fm1)
            For Each c As Control In New Control() {.dgInStock, .dgExStock, .dgSorStock, .dgFinance, .PanelCashbook, .PanelContacts, .PanelReports, .PanelCategories, .PanelLookUps}
                c.Visible = c Is ShowThis
            Next
        End With
    End Sub

    ''' <summary>The main window opens on the in-stock list, with its header button and menu.</summary>
    Public Sub Fm1SetButtonsAndMenu()
        fm1.tsmiInStock2.PerformClick()
    End Sub

    ''' <summary>
    ''' Shows again the view whose header button is highlighted, so that it shows the data just
    ''' loaded; with none highlighted the in-stock list is shown.
    ''' </summary>
    Public Sub GetCurrentButton()
        For Each b As Button In fm1.PanelButtons.Controls.OfType(Of Button)()
            If b.BackColor = Color.Teal AndAlso b IsNot fm1.btnHeaderExit Then
                b.BackColor = Color.WhiteSmoke ' the header's Click does nothing while it is highlighted
                b.PerformClick()
                Exit Sub
            End If
        Next
        Fm1SetButtonsAndMenu()
    End Sub

    ''' <summary>Makes the clicked cell the current one, so the row menu acts on the row under the mouse. Header clicks are ignored.</summary>
    Public Sub CellMouseDown(dg As DataGridView, RowIndex As Integer, ColumnIndex As Integer)
        If RowIndex < 0 Or ColumnIndex < 0 Then Exit Sub
        dg.CurrentCell = dg.Rows(RowIndex).Cells(ColumnIndex)
    End Sub

    ''' <summary>Closes every open window, raising their closing events, before the program ends.</summary>
    Public Sub CloseApplicationOpenWindows()
        For Each f As Form In My.Application.OpenForms.Cast(Of Form)().Reverse().ToList()
            Try
                f.Close()
            Catch ex As Exception
            End Try
        Next
    End Sub
#End Region

#Region "Input checks and text helpers"
    ' The KeyPress filters return the typed character when it is allowed and NullChar (no
    ' character) when it is not. Control characters (Backspace, Ctrl+C/V/X) always pass.
    Public Function IsDigitOnlyChar(c As Char) As Char
        Return If(Char.IsDigit(c) OrElse Char.IsControl(c), c, ControlChars.NullChar)
    End Function

    ' An amount: digits and one decimal point.
    Public Function IsAmountOnlyChar(c As Char) As Char
        Return If(c = "."c, c, IsDigitOnlyChar(c))
    End Function

    Public Function IsPositiveAmountOnlyChar(c As Char) As Char
        Return IsAmountOnlyChar(c)
    End Function

    Public Function IsPositiveOrNegativeAmountOnlyChar(c As Char) As Char
        Return If(c = "-"c, c, IsAmountOnlyChar(c))
    End Function

    ' Letters, digits and spaces (a post code).
    Public Function IsAlphaNumericOnly(c As Char) As Char
        Return If(Char.IsLetter(c) OrElse c = " "c, c, IsDigitOnlyChar(c))
    End Function

    ' A registration: letters (made capitals), digits and spaces.
    Public Function IsRegistrationCharOnly(c As Char) As Char
        Return Char.ToUpper(IsAlphaNumericOnly(c))
    End Function

    ' A telephone number: digits, spaces, + ( ) and -.
    Public Function IsTelephoneCharsOnly(c As Char) As Char
        Return If("+()- ".Contains(c), c, IsDigitOnlyChar(c))
    End Function

    ''' <summary>Ctrl+V pastes the clipboard's text into the box when the typing filter kept it out.</summary>
    Public Sub AllowControlVPaste(tb As TextBox, e As KeyEventArgs)
        If e.Control AndAlso e.KeyCode = Keys.V AndAlso Clipboard.ContainsText() AndAlso Not tb.Text.Contains(Clipboard.GetText()) Then tb.Paste()
    End Sub

    ''' <summary>Trims the box's text and makes its first letter a capital.</summary>
    Public Sub CapitaliseAndTrimTextBox(tb As TextBox)
        Dim s As String = Trim(tb.Text)
        tb.Text = If(s = "", s, Char.ToUpper(s(0)) & s.Substring(1))
    End Sub

    Public Function CheckDecimalPrecisionIsTwo(Value As Double) As Double
        Return Math.Round(Value, 2, MidpointRounding.AwayFromZero)
    End Function

    Public Function VerifyEmailAddress(Email As String) As Boolean
        Return Text.RegularExpressions.Regex.IsMatch(If(Email, ""), "^[^@\s]+@[^@\s]+\.[^@\s]+$")
    End Function

    ''' <summary>A UK post code, e.g. "SW1A 1AA" or "M1 1AE" (the space may be left out).</summary>
    Public Function ValidatePostCode(PostCode As String) As Boolean
        Return Text.RegularExpressions.Regex.IsMatch(If(PostCode, ""), "^([A-Z]{1,2}[0-9][0-9A-Z]? ?[0-9][A-Z]{2}|GIR ?0AA)$", Text.RegularExpressions.RegexOptions.IgnoreCase)
    End Function

    ''' <summary>False when the from date is later than the to date.</summary>
    Public Function ValidateToFromDates(FromDate As Date, ToDate As Date) As Boolean
        Return FromDate <= ToDate
    End Function

    ''' <summary>An address kept as "line, line, ..." as the lines of a multi-line box.</summary>
    Public Function GetAddressForMultiLineBox(Address As String) As String()
        Return (From s In Split(If(Address, ""), ",") Where Trim(s) <> "" Select Trim(s)).ToArray()
    End Function

    ''' <summary>The lines of a multi-line address box as one "line, line, ..." text.</summary>
    Public Function ConvertMultiLineToAddressString(Lines As String()) As String
        Return String.Join(", ", From s In Lines Where Trim(s) <> "" Select Trim(s))
    End Function

    ''' <summary>This month's name, e.g. "March".</summary>
    Public Function GetMonthName() As String
        Return MonthName(Today.Month)
    End Function

    Public Function GetFirstJanSixYearsAgo() As Date
        Return New Date(Today.Year - 6, 1, 1)
    End Function

    ''' <summary>
    ''' The UK plate of a first registration date: from September 2001 the two digits of the age
    ''' identifier ("51" Sep 2001 - Feb 2002, "02" Mar - Aug 2002, "52" Sep 2002 ...), before it the
    ''' year letter (prefix from August 1983, suffix from 1963); "" before 1963.
    ''' </summary>
    Public Function GetPlate(DOR As Date) As String
        Const Letters As String = "ABCDEFGHJKLMNPRSTVWXY"
        If DOR >= #9/1/2001# Then
            If DOR.Month >= 9 Then Return Format((DOR.Year Mod 100) + 50, "00")
            If DOR.Month < 3 Then Return Format(((DOR.Year - 1) Mod 100) + 50, "00")
            Return Format(DOR.Year Mod 100, "00")
        ElseIf DOR >= #3/1/1999# Then
            Return Letters(16 + ((DOR.Year - 1999) * 12 + DOR.Month - 3) \ 6)
        ElseIf DOR >= #8/1/1983# Then
            Return Letters(DOR.Year - 1983 - If(DOR.Month < 8, 1, 0))
        ElseIf DOR >= #1/1/1963# Then
            Return Letters(DOR.Year - 1963 + If(DOR.Year >= 1967 AndAlso DOR.Month >= 8, 1, 0))
        End If
        Return ""
    End Function

    ' Passwords kept in Settings are encrypted with AES under this key; the stored text is
    ' Base64 of the random IV followed by the cipher text.
    Private ReadOnly CipherKey As Byte() = Security.Cryptography.SHA256.Create().ComputeHash(Text.Encoding.UTF8.GetBytes("LorroTec settings passwords"))

    Public Function EncryptString(PlainText As String) As String
        Using aes = Security.Cryptography.Aes.Create()
            aes.Key = CipherKey
            Dim data As Byte() = Text.Encoding.UTF8.GetBytes(If(PlainText, ""))
            Return Convert.ToBase64String(aes.IV.Concat(aes.CreateEncryptor().TransformFinalBlock(data, 0, data.Length)).ToArray())
        End Using
    End Function

    Public Function DecryptString(CipherText As String) As String
        If CipherText = "" Then Return ""
        Dim data As Byte() = Convert.FromBase64String(CipherText)
        Using aes = Security.Cryptography.Aes.Create()
            aes.Key = CipherKey
            aes.IV = data.Take(16).ToArray()
            Return Text.Encoding.UTF8.GetString(aes.CreateDecryptor().TransformFinalBlock(data, 16, data.Length - 16))
        End Using
    End Function

    ''' <summary>A new random password of eight letters and digits, with a capital, a small letter and a digit.</summary>
    Public Function generatePassword() As String
        Const Chars As String = "ABCDEFGHJKLMNPQRSTUVWXYZabcdefghijkmnpqrstuvwxyz23456789"
        Dim bytes(7) As Byte
        Using rng = Security.Cryptography.RandomNumberGenerator.Create()
            Do
                rng.GetBytes(bytes)
                Dim p As New String(bytes.Select(Function(b) Chars(b Mod Chars.Length)).ToArray())
                If p.Any(AddressOf Char.IsUpper) AndAlso p.Any(AddressOf Char.IsLower) AndAlso p.Any(AddressOf Char.IsDigit) Then Return p
            Loop
        End Using
    End Function
#End Region
#End Region

#Region "Part 2: business rules"
    ' Set by the sales invoice's margin paragraphs for the margin dialog and its report.
    Public OverallMargin As String
    Public FinalWarrantyMargin As Decimal
    ' True once the cash-book password has been given in this session.
    Private CBPasswordGiven As Boolean
    ' The categories the program books a vehicle's own purchase, sale, finance, warranty and road
    ' tax to; a stock number's other cash-book invoices are its costs (as fmMargin lists them).
    Private ReadOnly VehicleCategories() As String = {"Vehicle Purchases", "Vehicle Payments Outstanding", "Vehicle Deposits", "Vehicle Sales", "Vehicle Finance", "Warranty Sales", "Warranty Purchases", "Road Tax Purchases", "Finance Settlements", "GB to NI Imports", "Road Tax Supplies"}

    ''' <summary>
    ''' The VAT rate (a percentage) of a cash-book category, whose rate is held as text. 0 for an
    ''' unknown category or a rate that is not a number.
    ''' </summary>
    Public Function GetVATRateFromCategory(ByVal Category As String) As Decimal
        If String.IsNullOrEmpty(Category) Then Return 0
        Dim row As MTAv3DataSet.CashBookCategoriesRow = ds.CashBookCategories.FindByCategory(Category)
        If row Is Nothing OrElse Not IsNumeric(row("VATRate").ToString) Then Return 0
        Return CDec(row("VATRate").ToString)
    End Function

    ''' <summary>
    ''' The VAT inside a VAT-inclusive amount at Rate percent, to the penny: 120.00 at 20 gives 20.00.
    ''' </summary>
    Public Function GetVATAmountFromIncVATAmount(ByVal Amount As Decimal, ByVal Rate As Decimal) As Decimal
        Return Math.Round(Amount * Rate / (100 + Rate), 2, MidpointRounding.AwayFromZero)
    End Function

    ''' <summary>
    ''' A VAT-inclusive amount less its VAT, so the two parts always add up to the amount.
    ''' </summary>
    Public Function GetExVATAmountFromIncVATAmount(ByVal Amount As Decimal, ByVal Rate As Decimal) As Decimal
        Return Amount - GetVATAmountFromIncVATAmount(Amount, Rate)
    End Function

    ''' <summary>
    ''' The rate to charge now on a category: 0 for an export, otherwise the category's rate.
    ''' </summary>
    Public Function SetVATRateForCategoryAndDate(ByVal Category As String, ByVal Exported As Boolean) As Decimal
        If Exported Then Return 0
        Return GetVATRateFromCategory(Category)
    End Function

    ''' <summary>
    ''' Writes every category's rate as text with two decimals ("20" becomes "20.00", a blank or
    ''' non-numeric rate "0.00") and saves the categories that changed.
    ''' </summary>
    Public Sub CheckVATRatePrecisions()
        Try
            For Each row As MTAv3DataSet.CashBookCategoriesRow In ds.CashBookCategories
                If row.RowState = DataRowState.Deleted Then Continue For
                Dim Rate As Decimal = 0
                If IsNumeric(row("VATRate").ToString) Then Rate = CDec(row("VATRate").ToString)
                Dim Text As String = FormatNumber(Rate, 2, TriState.True, TriState.False, TriState.True)
                If row("VATRate").ToString <> Text Then row("VATRate") = Text
            Next
            CategoriesSource.EndEdit()
            CategoriesTableAdapter.Update(ds.CashBookCategories)
        Catch ex As Exception
            AddLogOnLine(ex.Message & " Error on CheckVATRatePrecisions. m1-2101 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try
    End Sub

    ''' <summary>
    ''' A vehicle counts as imported from GB to NI only with its NIDealer record: a purchase invoice
    ''' with a blank flag, or a flag but no record, gets GBtoNI 0. The changed rows are saved.
    ''' </summary>
    Public Sub SetGNtoNIasZero()
        Try
            For Each row As MTAv3DataSet.PurchaseInvoiceRow In ds.PurchaseInvoice
                If row.RowState = DataRowState.Deleted Then Continue For
                If row.IsGBtoNINull OrElse (row.GBtoNI <> 0 AndAlso ds.NIDealer.FindByStockNumber(row.StockNumber) Is Nothing) Then row.GBtoNI = 0
            Next
            PISource.EndEdit()
            PITableAdapter.Update(ds.PurchaseInvoice)
        Catch ex As Exception
            AddLogOnLine(ex.Message & " Error on SetGNtoNIasZero. m1-2102 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try
    End Sub

    ''' <summary>
    ''' One more than the highest stock number held, sold vehicles included. A number freed below
    ''' the highest by a deletion is not handed out again (the user may still type it).
    ''' </summary>
    Public Function GetNextStockNumber() As Integer
        Dim Highest As Integer = 0
        For Each row As MTAv3DataSet.PurchaseInvoiceRow In ds.PurchaseInvoice
            If row.RowState <> DataRowState.Deleted AndAlso row.StockNumber > Highest Then Highest = row.StockNumber
        Next
        For Each row As MTAv3DataSet.SalesInvoiceRow In ds.SalesInvoice
            If row.RowState <> DataRowState.Deleted AndAlso row.ExStockNumber > Highest Then Highest = row.ExStockNumber
        Next
        Return Highest + 1
    End Function

    ''' <summary>
    ''' True when a purchase invoice already holds this stock number; False for text that is not a number.
    ''' </summary>
    Public Function CheckIsStockNumberTaken(ByVal StockNumber As String) As Boolean
        If Not IsNumeric(StockNumber) Then Return False
        Return ds.PurchaseInvoice.FindByStockNumber(CInt(StockNumber)) IsNot Nothing
    End Function

    ''' <summary>
    ''' "" when no vehicle in stock or on sale or return has this registration (spaces and case
    ''' ignored); otherwise the message saying where it is.
    ''' </summary>
    Public Function CheckForDuplicateRegistration(ByVal Reg As String) As String
        Dim Key As String = UCase(Replace(Reg, " ", ""))
        If Key = "" Then Return ""
        For Each row As MTAv3DataSet.PurchaseInvoiceRow In ds.PurchaseInvoice
            If row.RowState <> DataRowState.Deleted AndAlso row.InStock AndAlso UCase(Replace(row("Reg").ToString, " ", "")) = Key Then
                Return "Registration " & Reg & " is already in stock as stock number " & row.StockNumber.ToString & "."
            End If
        Next
        For Each row As MTAv3DataSet.SORVehiclesRow In ds.SORVehicles
            If row.RowState <> DataRowState.Deleted AndAlso UCase(Replace(row("Reg").ToString, " ", "")) = Key Then
                Return "Registration " & Reg & " is already in the sale or return stock."
            End If
        Next
        Return ""
    End Function

    ''' <summary>
    ''' Moves SorSource to the sale-or-return vehicle with this registration when it lies at or
    ''' after StartRow; returns the registration, or "Not found".
    ''' </summary>
    Public Function FindReg(ByVal Reg As String, ByVal StartRow As Integer) As String
        Dim Position As Integer = SorSource.Find("Reg", Reg)
        If Position < 0 OrElse Position < StartRow Then Return "Not found"
        SorSource.Position = Position
        Return Reg
    End Function

    ''' <summary>
    ''' Sets each sold vehicle's DaysExStock (days from purchase to sale) and returns their sum.
    ''' Setting it leaves an unchanged row unchanged, as the column is not in the data file.
    ''' </summary>
    Public Function GetTotalDaysInStock() As Integer
        Dim Total As Integer = 0
        For Each SI As MTAv3DataSet.SalesInvoiceRow In ds.SalesInvoice
            If SI.RowState = DataRowState.Deleted OrElse SI.IsNull("DateOfSale") Then Continue For
            Dim PI As MTAv3DataSet.PurchaseInvoiceRow = ds.PurchaseInvoice.FindByStockNumber(SI.ExStockNumber)
            If PI Is Nothing OrElse PI.IsNull("DateOfPurchase") Then Continue For
            Dim WasUnchanged As Boolean = SI.RowState = DataRowState.Unchanged
            SI.DaysExStock = CInt(DateDiff(DateInterval.Day, PI.DateOfPurchase.Date, SI.DateOfSale.Date))
            If WasUnchanged Then SI.AcceptChanges()
            Total += SI.DaysExStock
        Next
        Return Total
    End Function

    ''' <summary>
    ''' The main window's title for the ex-stock list: company, version, number of vehicles sold and
    ''' their average days in stock from TotalDaysInStock.
    ''' </summary>
    Public Function SetExStockTitle(ByVal TotalDaysInStock As Integer) As String
        Dim Sold As Integer = 0
        For Each SI As MTAv3DataSet.SalesInvoiceRow In ds.SalesInvoice
            If SI.RowState <> DataRowState.Deleted Then Sold += 1
        Next
        Dim Title As String = mysettings("CompanyName").ToString & ", MTAv" & My.Application.Info.Version.ToString & ". Ex-stock count: " & FormatNumber(Sold, 0, TriState.False, TriState.False, TriState.True) & "."
        If Sold > 0 Then Title &= " Average days in stock: " & FormatNumber(TotalDaysInStock / Sold, 0, TriState.False, TriState.False, TriState.True) & "."
        Return Title
    End Function

    ''' <summary>
    ''' The SIV of the vehicles in stock ex VAT: a VAT-qualifying vehicle's SIV less the VAT at its
    ''' own rate, any other's SIV as it is.
    ''' </summary>
    Public Function GetSIVTotal() As Decimal
        Dim Total As Decimal = 0
        For Each PI As MTAv3DataSet.PurchaseInvoiceRow In ds.PurchaseInvoice
            If PI.RowState = DataRowState.Deleted OrElse Not PI.InStock OrElse PI.IsNull("SIV") Then Continue For
            If Not PI.IsNull("VATQualifying") AndAlso PI.VATQualifying AndAlso Not PI.IsNull("VATRate") Then
                Total += GetExVATAmountFromIncVATAmount(PI.SIV, PI.VATRate)
            Else
                Total += PI.SIV
            End If
        Next
        Return Total
    End Function

    ''' <summary>
    ''' Gives each sales invoice without a purchaser's post code the post code its purchaser has in
    ''' Contacts, and saves the invoices that changed.
    ''' </summary>
    Public Sub GetAllPurchasersPostCode()
        If ds Is Nothing Then Exit Sub
        Try
            For Each SI As MTAv3DataSet.SalesInvoiceRow In ds.SalesInvoice
                If SI.RowState = DataRowState.Deleted OrElse SI.IsNull("Purchaser_ID") OrElse SI("Purchaser_PostCode").ToString <> "" Then Continue For
                Dim Purchaser As MTAv3DataSet.ContactsRow = ds.Contacts.FindByContactNumber(SI.Purchaser_ID)
                If Purchaser Is Nothing OrElse Purchaser("PostCode").ToString = "" Then Continue For
                SI("Purchaser_PostCode") = Purchaser("PostCode")
                SITableAdapter.Update(SI)
            Next
        Catch ex As Exception
            AddLogOnLine(ex.Message & " Error on GetAllPurchasersPostCode. m1-2103 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try
    End Sub

    ''' <summary>
    ''' For each sold vehicle whose purchase invoice holds neither a retail nor a trade price, asks
    ''' for the price and type of sale in fmEnterSellingPrice and saves both invoices.
    ''' </summary>
    Public Sub CheckSellingPriceForZeroError()
        For Each SI As MTAv3DataSet.SalesInvoiceRow In ds.SalesInvoice.ToArray()
            If SI.RowState = DataRowState.Deleted Then Continue For
            Dim PI As MTAv3DataSet.PurchaseInvoiceRow = ds.PurchaseInvoice.FindByStockNumber(SI.ExStockNumber)
            If PI Is Nothing OrElse (Not PI.IsPriceNull AndAlso PI.Price > 0) OrElse (Not PI.IsTradePriceNull AndAlso PI.TradePrice > 0) Then Continue For
            Dim Ask As New fmEnterSellingPrice
            Ask.StockNumber = SI.ExStockNumber
            Ask.Text &= " (stock number " & SI.ExStockNumber.ToString & ")."
            If Ask.ShowDialog() <> DialogResult.OK OrElse Not IsNumeric(Ask.tbSellingPrice.Text) Then Continue For
            Dim Price As Decimal = CDec(Ask.tbSellingPrice.Text)
            If Ask.radbtnTrade.Checked Then
                PI.TradePrice = Price
                SI.SaleType = "Trade"
            Else
                PI.Price = Price
                SI.SaleType = "Retail"
            End If
            SI.SoldPrice = Price
            Try
                PISource.EndEdit()
                PITableAdapter.Update(PI)
                SISource.EndEdit()
                SITableAdapter.Update(SI)
            Catch ex As Exception
                AddLogOnLine(ex.Message & " Error saving selling price. m1-2104 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
            End Try
        Next
    End Sub

    ''' <summary>
    ''' One more than the highest invoice number held by an invoice or named by a payment, so a
    ''' payment left behind never lands on a new invoice.
    ''' </summary>
    Public Function GetNextInvoiceNumber() As Integer
        Dim Highest As Integer = 0
        For Each row As MTAv3DataSet.CBInvoicesRow In ds.CBInvoices
            If row.RowState <> DataRowState.Deleted AndAlso row.InvoiceNumber > Highest Then Highest = row.InvoiceNumber
        Next
        For Each row As MTAv3DataSet.CashBookPaymentsRow In ds.CashBookPayments
            If row.RowState <> DataRowState.Deleted AndAlso Not row.IsNull("InvoiceNumber") AndAlso row.InvoiceNumber > Highest Then Highest = row.InvoiceNumber
        Next
        Return Highest + 1
    End Function

    ''' <summary>
    ''' The invoice a payment was last entered on, for the cash-book list to go to; kept in fm1.
    ''' </summary>
    Public Property NewPaymentInvoiceNumber As Integer
        Get
            Return fm1.NewPaymentInvoiceNumber
        End Get
        Set(ByVal value As Integer)
            fm1.NewPaymentInvoiceNumber = value
        End Set
    End Property

    ''' <summary>
    ''' What is still owed on a cash-book invoice: its amount less the payments and credit notes
    ''' made against it up to OnDate. A negative amount (a credit owed) is brought back towards zero
    ''' by them instead. 0 for an unknown invoice.
    ''' </summary>
    Public Function CalculateCBInvoiceBalance(ByVal InvoiceNumber As Integer, Optional ByVal OnDate As Date = #12/31/9999#) As Decimal
        Dim Invoice As MTAv3DataSet.CBInvoicesRow = ds.CBInvoices.FindByInvoiceNumber(InvoiceNumber)
        If Invoice Is Nothing Then Return 0
        Dim Paid As Decimal = 0
        For Each Payment As DataRow In ds.CashBookPayments.Select("InvoiceNumber = " & InvoiceNumber.ToString)
            If Not Payment.IsNull("Amount") AndAlso (Payment.IsNull("PaymentDate") OrElse CDate(Payment("PaymentDate")).Date <= OnDate.Date) Then Paid += CDec(Payment("Amount"))
        Next
        Return BalanceOf(Invoice, Paid)
    End Function

    Private Function BalanceOf(ByVal Invoice As MTAv3DataSet.CBInvoicesRow, ByVal Paid As Decimal) As Decimal
        Dim Amount As Decimal = If(Invoice.IsNull("InvoiceAmount"), 0D, Invoice.InvoiceAmount)
        If Amount < 0 Then Return Amount + Paid
        Return Amount - Paid
    End Function

    ''' <summary>
    ''' Works out every cash-book invoice's balance as at OnDate into ds, as the cash-book list shows it.
    ''' </summary>
    Public Sub CalculatedAllCBInvoiceBalances(ByVal OnDate As Date)
        Dim Paid As New Dictionary(Of Integer, Decimal)
        For Each Payment As MTAv3DataSet.CashBookPaymentsRow In ds.CashBookPayments
            If Payment.RowState = DataRowState.Deleted OrElse Payment.IsNull("InvoiceNumber") OrElse Payment.IsNull("Amount") Then Continue For
            If Not Payment.IsNull("PaymentDate") AndAlso Payment.PaymentDate.Date > OnDate.Date Then Continue For
            Dim Sum As Decimal = 0
            Paid.TryGetValue(Payment.InvoiceNumber, Sum)
            Paid(Payment.InvoiceNumber) = Sum + Payment.Amount
        Next
        For Each Invoice As MTAv3DataSet.CBInvoicesRow In ds.CBInvoices
            If Invoice.RowState = DataRowState.Deleted Then Continue For
            Dim Sum As Decimal = 0
            Paid.TryGetValue(Invoice.InvoiceNumber, Sum)
            Dim Balance As Decimal = BalanceOf(Invoice, Sum)
            If Invoice.IsNull("Balance") OrElse Invoice.Balance <> Balance Then Invoice.Balance = Balance
        Next
    End Sub

    ''' <summary>
    ''' Deletes a cash-book invoice from ds and the data file. False when there is none or it failed.
    ''' </summary>
    Public Function DeleteCBInvoice(ByVal InvoiceNumber As Integer) As Boolean
        Dim Invoice As MTAv3DataSet.CBInvoicesRow = ds.CBInvoices.FindByInvoiceNumber(InvoiceNumber)
        If Invoice Is Nothing Then Return False
        Try
            Invoice.Delete()
            CBInvoicesSource.EndEdit()
            ' A row never saved is gone at once; only a saved one has a delete to send.
            If Invoice.RowState = DataRowState.Deleted Then CBInvoicesTableAdapter.Update(Invoice)
            Return True
        Catch ex As Exception
            AddLogOnLine(ex.Message & " Error on DeleteCBInvoice. m1-2105 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Deletes every payment and credit note made against an invoice number from ds and the data
    ''' file. False when that failed.
    ''' </summary>
    Public Function DeletePaymentsOnInvoice(ByVal InvoiceNumber As Integer) As Boolean
        Try
            For Each Payment As DataRow In ds.CashBookPayments.Select("InvoiceNumber = " & InvoiceNumber.ToString)
                Payment.Delete()
                If Payment.RowState = DataRowState.Deleted Then CBPaymentsTableAdapter.Update(Payment)
            Next
            CBPaymentsSource.EndEdit()
            Return True
        Catch ex As Exception
            AddLogOnLine(ex.Message & " Error on DeletePaymentsOnInvoice. m1-2106 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Deletes every cash-book invoice on a vehicle's stock number, with the payments made against
    ''' each, before the purchase invoice itself goes.
    ''' </summary>
    Public Sub DeleteInvoicesOnPI(ByVal StockNumber As Integer)
        If StockNumber <= 0 Then Exit Sub
        For Each Invoice As DataRow In ds.CBInvoices.Select("StockNumber = " & StockNumber.ToString)
            Dim Number As Integer = CInt(Invoice("InvoiceNumber"))
            DeletePaymentsOnInvoice(Number)
            DeleteCBInvoice(Number)
        Next
    End Sub

    ''' <summary>
    ''' The lowest number of the cash-book invoices of a category on a stock number, or 0.
    ''' </summary>
    Public Function FindExistingCashbookInvoiceNumber(ByVal StockNumber As Integer, ByVal Category As String) As Integer
        Dim Found() As DataRow = ds.CBInvoices.Select("StockNumber = " & StockNumber.ToString & " and Category = '" & Replace(Category, "'", "''") & "'", "InvoiceNumber")
        If Found.Length = 0 Then Return 0
        Return CInt(Found(0)("InvoiceNumber"))
    End Function

    ''' <summary>
    ''' Keeps a purchase invoice's "Vehicle Purchases" cash-book invoice in step with it, making it
    ''' when missing: the SIV from the supplier on the date of purchase (VAT at the vehicle's rate
    ''' when it is VAT qualifying), its balance less the payments made. False without the purchase
    ''' invoice.
    ''' </summary>
    Public Function UpdatePIinCashbook(ByVal StockNumber As Integer) As Boolean
        Dim PI As MTAv3DataSet.PurchaseInvoiceRow = ds.PurchaseInvoice.FindByStockNumber(StockNumber)
        If PI Is Nothing Then Return False
        Dim Number As Integer = FindExistingCashbookInvoiceNumber(StockNumber, "Vehicle Purchases")
        Dim Invoice As MTAv3DataSet.CBInvoicesRow
        If Number = 0 Then
            Invoice = ds.CBInvoices.NewCBInvoicesRow
            Invoice.InvoiceNumber = GetNextInvoiceNumber()
            Invoice.Category = "Vehicle Purchases"
            Invoice.StockNumber = StockNumber
            Invoice.UserInvoice = False
            Invoice.ShowOnInvoice = False
            Invoice.VehicleInvoiceNumber = 0
            Invoice.AmountFrom = 0
        Else
            Invoice = ds.CBInvoices.FindByInvoiceNumber(Number)
        End If
        Dim SIV As Decimal = If(PI.IsSIVNull, 0D, PI.SIV)
        Dim Rate As Decimal = 0
        If Not PI.IsNull("VATQualifying") AndAlso PI.VATQualifying AndAlso Not PI.IsNull("VATRate") Then Rate = PI.VATRate
        Dim Supplier As String = PI("Supplier_CompanyName").ToString
        If Supplier = "" Then Supplier = PI("Supplier_Name").ToString
        With Invoice
            .InvoiceDate = If(PI.IsNull("DateOfPurchase"), Today, PI.DateOfPurchase.Date)
            .Description = "Purch. of " & PI("Colour").ToString & " " & PI("Make").ToString & " Reg. " & PI("Reg").ToString & "."
            .Reference = "Purch. : stk no. " & StockNumber.ToString & " Reg: " & PI("Reg").ToString
            .InvoiceToOrFrom = Supplier
            .InvoiceToOrFromID = PI("Supplier_ID").ToString
            .InvoiceAmount = SIV
            .AmountTo = SIV
            .VAT = Rate > 0
            .VATRate = Rate
        End With
        Try
            If Number = 0 Then ds.CBInvoices.AddCBInvoicesRow(Invoice)
            Invoice.Balance = CalculateCBInvoiceBalance(Invoice.InvoiceNumber)
            CBInvoicesSource.EndEdit()
            CBInvoicesTableAdapter.Update(Invoice)
        Catch ex As Exception
            AddLogOnLine(ex.Message & " Error on UpdatePIinCashbook. m1-2107 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try
        Return True
    End Function

    ''' <summary>
    ''' A cash-book invoice's amount without VAT (its amount when it carries none).
    ''' </summary>
    Private Function CBInvoiceExVAT(ByVal Invoice As MTAv3DataSet.CBInvoicesRow) As Decimal
        If Invoice.IsNull("InvoiceAmount") Then Return 0
        If Not Invoice.IsNull("VAT") AndAlso Invoice.VAT AndAlso Not Invoice.IsNull("VATRate") Then Return GetExVATAmountFromIncVATAmount(Invoice.InvoiceAmount, Invoice.VATRate)
        Return Invoice.InvoiceAmount
    End Function

    ''' <summary>
    ''' The ex-VAT total of a stock number's cash-book costs (the invoices outside the vehicle's own
    ''' categories): bills received add to it, invoices raised take off. 0 for no stock number.
    ''' </summary>
    Public Function GetInvoiceExVATTotalForStockNumber(ByVal StockNumber As Integer) As Decimal
        Dim Total As Decimal = 0
        If StockNumber <= 0 Then Return 0
        For Each Invoice As MTAv3DataSet.CBInvoicesRow In ds.CBInvoices
            If Invoice.RowState = DataRowState.Deleted OrElse Invoice.IsNull("StockNumber") OrElse Invoice.StockNumber <> StockNumber Then Continue For
            If Array.IndexOf(VehicleCategories, Invoice("Category").ToString) >= 0 Then Continue For
            If Not Invoice.IsNull("UserInvoice") AndAlso Invoice.UserInvoice Then
                Total -= CBInvoiceExVAT(Invoice)
            Else
                Total += CBInvoiceExVAT(Invoice)
            End If
        Next
        Return Total
    End Function

    ''' <summary>
    ''' True when a finance settlement on a part exchange has been invoiced for this stock number.
    ''' </summary>
    Public Function CheckForExistingCBPXSettlement(ByVal StockNumber As Integer) As Boolean
        Return StockNumber > 0 AndAlso FindExistingCashbookInvoiceNumber(StockNumber, "Finance Settlements") > 0
    End Function

    ' The invoices raised to a contact (outgoing) that still have a balance, lowest number first.
    Private Function UnpaidInvoicesTo(ByVal Contact As String) As List(Of MTAv3DataSet.CBInvoicesRow)
        Dim Found As New List(Of MTAv3DataSet.CBInvoicesRow)
        For Each Invoice As DataRow In ds.CBInvoices.Select("UserInvoice = True and InvoiceToOrFrom = '" & Replace(Contact, "'", "''") & "'", "InvoiceNumber")
            If CalculateCBInvoiceBalance(CInt(Invoice("InvoiceNumber"))) <> 0 Then Found.Add(CType(Invoice, MTAv3DataSet.CBInvoicesRow))
        Next
        Return Found
    End Function

    ''' <summary>
    ''' How many invoices raised to the contact are still unpaid.
    ''' </summary>
    Public Function CountUnpaidInvoicesForContact(ByVal Contact As String) As Integer
        Return UnpaidInvoicesTo(Contact).Count
    End Function

    ''' <summary>
    ''' True when the contact's unpaid invoices are for more than one stock number.
    ''' </summary>
    Public Function IsMultipleStockNumbers(ByVal Contact As String) As Boolean
        Return UnpaidInvoicesTo(Contact).Select(Function(Invoice) Invoice("StockNumber").ToString).Distinct().Count() > 1
    End Function

    ''' <summary>
    ''' The number printed on one invoice covering all the contact's unpaid invoices: their own
    ''' numbers joined with "/", for example "12/15/18".
    ''' </summary>
    Public Function GenerateReportInvoiceNumberforMultipleInvoice(ByVal Contact As String) As String
        Return String.Join("/", UnpaidInvoicesTo(Contact).Select(Function(Invoice) Invoice.InvoiceNumber.ToString))
    End Function

    ''' <summary>
    ''' Adds any category the program books to itself that the data file lacks: the purchase, sale
    ''' and warranty ones at the default VAT rate, the others at 0. False when saving failed.
    ''' </summary>
    Public Function CheckVitalCategoriesExist() As Boolean
        Dim Rated() As String = {"Vehicle Purchases", "Vehicle Sales", "Vehicle Payments Outstanding", "Warranty Sales", "Warranty Purchases"}
        Try
            For Each Category As String In {"Vehicle Purchases", "Vehicle Sales", "Vehicle Payments Outstanding", "Warranty Sales", "Warranty Purchases", "Vehicle Deposits", "Vehicle Finance", "Road Tax Purchases", "Road Tax Supplies", "VAT Exempt", "VAT Zero Rated", "Finance Settlements"}
                If ds.CashBookCategories.FindByCategory(Category) IsNot Nothing Then Continue For
                Dim Rate As Decimal = 0
                If Array.IndexOf(Rated, Category) >= 0 AndAlso mysettings IsNot Nothing AndAlso Not mysettings.IsDefaultVATRateNull Then Rate = CDec(mysettings.DefaultVATRate)
                Dim row As MTAv3DataSet.CashBookCategoriesRow = ds.CashBookCategories.NewCashBookCategoriesRow
                row.Category = Category
                row.VATRate = FormatNumber(Rate, 2, TriState.True, TriState.False, TriState.True)
                row.IncludeOnVATReport = Rate > 0
                row.IncludeOnProfitAndLoss = True
                ds.CashBookCategories.AddCashBookCategoriesRow(row)
                CategoriesTableAdapter.Update(row)
            Next
            Return True
        Catch ex As Exception
            AddLogOnLine(ex.Message & " Error on CheckVitalCategoriesExist. m1-2108 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Fills the categories panel's totals for the period of its date pickers: invoices in (bills
    ''' received) and out (invoices raised) ex VAT, VAT and inc VAT, and out less in, for the
    ''' category selected in the grid and for all categories.
    ''' </summary>
    Public Sub SetTransactionLabels()
        With fm1
            Dim Category As String = ""
            If .dgCategories.CurrentRow IsNot Nothing Then Category = Convert.ToString(.dgCategories.CurrentRow.Cells("Category").Value)
            Dim Cat(8), All(8) As Decimal
            Dim CatCount, AllCount As Integer
            For Each Invoice As MTAv3DataSet.CBInvoicesRow In ds.CBInvoices
                If Invoice.RowState = DataRowState.Deleted OrElse Invoice.IsNull("InvoiceDate") Then Continue For
                If Invoice.InvoiceDate.Date < .dttmpkrCategoryFrom.Value.Date OrElse Invoice.InvoiceDate.Date > .dttmpkrCategoryTo.Value.Date Then Continue For
                Dim Inc As Decimal = If(Invoice.IsNull("InvoiceAmount"), 0D, Invoice.InvoiceAmount)
                Dim ExVAT As Decimal = CBInvoiceExVAT(Invoice)
                Dim Out As Boolean = Not Invoice.IsNull("UserInvoice") AndAlso Invoice.UserInvoice
                For Each Totals() As Decimal In If(Invoice("Category").ToString = Category, {All, Cat}, {All})
                    Dim i As Integer = If(Out, 3, 0)
                    Totals(i) += ExVAT : Totals(i + 1) += Inc - ExVAT : Totals(i + 2) += Inc
                    For j As Integer = 0 To 2 : Totals(6 + j) = Totals(3 + j) - Totals(j) : Next
                Next
                AllCount += 1
                If Invoice("Category").ToString = Category Then CatCount += 1
            Next
            .lblCategory.Text = Category
            .lblTransactionCounter.Text = FormatNumber(CatCount, 0, TriState.False, TriState.False, TriState.True) & " transactions"
            .lblAllTransactionsCount.Text = FormatNumber(AllCount, 0, TriState.False, TriState.False, TriState.True) & " transactions"
            ShowAmounts(Cat, .lblReceivedExVAT, .lblReceivedVAT, .lblReceivedCatIncVAT, .lblPaidExVAT, .lblPaidVAT, .lblPaidCatIncVAT, .lblDifferenceExVAT, .lblDifferenceVAT, .lblDifferenceIncVAT)
            ShowAmounts(All, .lblALLReceivedExVAT, .lblALLReceivedVAT, .lblALLReceivedCatIncVAT, .lblALLPaidExVAT, .lblALLPaidVAT, .lblALLPaidCatIncVAT, .lblALLDifferenceExVAT, .lblALLDifferenceVAT, .lblALLDifferenceIncVAT)
        End With
    End Sub

    Private Sub ShowAmounts(ByVal Totals() As Decimal, ByVal ParamArray Labels() As Label)
        For i As Integer = 0 To Labels.Length - 1
            Labels(i).Text = FormatCurrency(Totals(i), 2, TriState.True, TriState.False, TriState.True)
        Next
    End Sub

    ''' <summary>
    ''' Takes a vehicle in stock out of it. fmDisposalMethod asks how: a sale opens a new sales
    ''' invoice on it (its Finished button saves the sale and takes the vehicle out of stock); a
    ''' repossession, write-off or theft takes it out of stock at once, with a sales invoice at no
    ''' price recording the date and the method. fmViewSIQuestion then offers to open the invoice.
    ''' </summary>
    Public Sub RaiseSalesInvoice(ByVal StockNumber As Integer)
        Dim PI As MTAv3DataSet.PurchaseInvoiceRow = ds.PurchaseInvoice.FindByStockNumber(StockNumber)
        If PI Is Nothing OrElse Not PI.InStock Then Exit Sub
        If ds.SalesInvoice.FindByExStockNumber(StockNumber) IsNot Nothing Then
            MessageBox.Show("Stock number " & StockNumber.ToString & " already has a sales invoice.", "Sales invoice exists.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Dim Disposal As New fmDisposalMethod
        If Disposal.ShowDialog() <> DialogResult.OK Then Exit Sub
        If Disposal.radbtnSold.Checked Then
            Dim Trade As Boolean = PI.IsPriceNull OrElse PI.Price = 0
            Dim SIfm As New fmSI
            With SIfm
                .IsANewSalesInvoice = fmSI.IsNewSI.NewInvoice
                .StockNumber = StockNumber
                .lblStockNumber.Text = StockNumber.ToString
                .dttmpkrDateOfSale.Value = Today
                .radbtnTrade.Checked = Trade
                .radbtnRetail.Checked = Not Trade
                .lblSaleType.Text = If(Trade, "Trade", "Retail")
                .lblSellingPrice.Text = FormatCurrency(If(Trade, PI("TradePrice"), PI("Price")), 2, TriState.True, TriState.False, TriState.True)
                .lblMake.Text = PI("Make").ToString
                .lblModel.Text = PI("Model").ToString
                .lblRegistration.Text = PI("Reg").ToString
                .lblPlate.Text = PI("Plate").ToString
                .lblColour.Text = PI("Colour").ToString
                .lblMileage.Text = If(PI.IsNull("Mileage"), "Unknown", FormatNumber(PI("Mileage"), 0, TriState.True, TriState.False, TriState.True))
                .lblEngineNumber.Text = PI("EngineNumber").ToString
                .lblChassisNumber.Text = PI("ChassisNumber").ToString
                .lblDateOfReg.Text = If(PI.IsNull("DOR"), "Unknown", FormatDateTime(CDate(PI("DOR")), DateFormat.LongDate))
                .rtbInvoiceComments.Text = PI("Public_Comments").ToString
                .CheckBoxVATQualifying.Checked = Not PI.IsNull("VATQualifying") AndAlso PI.VATQualifying
                .Text = "Raise a sales invoice for stock number " & StockNumber.ToString & "."
                .ShowDialog()
            End With
        Else
            Dim Method As String = If(Disposal.radbtnRepossessed.Checked, "Repossessed", If(Disposal.radbtnDestroyed.Checked, "Destroyed", "Stolen"))
            Dim SI As MTAv3DataSet.SalesInvoiceRow = CType(ds.SalesInvoice.NewRow(), MTAv3DataSet.SalesInvoiceRow)
            With SI
                .ExStockNumber = StockNumber
                .Purchaser_ID = -1 ' no purchaser, as GetContactID gives for none
                .DateOfSale = Today
                .SaleType = "Retail"
                .SoldPrice = 0
                .VehicleSold_Comment = "Vehicle " & LCase(Method) & "."
                .VehicleSold_VATQualifying = Not PI.IsNull("VATQualifying") AndAlso PI.VATQualifying
                .VATRate = 0
                .DepositPaid = 0
                .SIPXAllowance = 0
                .PXVehicle_StockNumber = 0
                .Exported = 0
                .Warranty_Type = "No warranty implied or given"
                .Warranty_DealerPrice = 0
                .Warranty_DealerCost = 0
            End With
            PI.InStock = False
            PI.DisposalMethod = Method
            Try
                ds.SalesInvoice.Rows.Add(SI)
                SISource.EndEdit()
                SITableAdapter.Update(SI)
                PISource.EndEdit()
                PITableAdapter.Update(PI)
            Catch ex As Exception
                AddLogOnLine(ex.Message & " Error recording a disposal. m1-2109 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
            End Try
        End If
        If ds.SalesInvoice.FindByExStockNumber(StockNumber) Is Nothing Then Exit Sub
        If New fmViewSIQuestion().ShowDialog() = DialogResult.Yes Then fm1.LoadSI(StockNumber, True)
    End Sub

    ''' <summary>
    ''' Deletes the sales invoice of a stock number from ds and the data file.
    ''' </summary>
    Public Sub DeleteSI(ByVal ExStockNumber As Integer)
        Dim SI As MTAv3DataSet.SalesInvoiceRow = ds.SalesInvoice.FindByExStockNumber(ExStockNumber)
        If SI Is Nothing Then Exit Sub
        SI.Delete()
        SISource.EndEdit()
        If SI.RowState = DataRowState.Deleted Then SITableAdapter.Update(SI)
    End Sub

    ''' <summary>
    ''' The in-stock margin of a vehicle at its trade (IsTrade) or retail price, as fmPI shows it:
    ''' the price less the SIV, taken ex VAT at the "Vehicle Payments Outstanding" rate when it is
    ''' positive, less the vehicle's cash-book costs ex VAT and any over-allowance on it.
    ''' </summary>
    Public Function GetFullMarginsForPI(ByVal StockNumber As Integer, ByVal IsTrade As Boolean) As Decimal
        Dim PI As MTAv3DataSet.PurchaseInvoiceRow = ds.PurchaseInvoice.FindByStockNumber(StockNumber)
        If PI Is Nothing Then Return 0
        Dim Price As Object = If(IsTrade, PI("TradePrice"), PI("Price"))
        Dim Margin As Decimal = If(IsDBNull(Price), 0D, CDec(Price)) - If(PI.IsSIVNull, 0D, PI.SIV)
        If Margin > 0 Then Margin = GetExVATAmountFromIncVATAmount(Margin, GetVATRateFromCategory("Vehicle Payments Outstanding"))
        Margin -= GetInvoiceExVATTotalForStockNumber(StockNumber)
        If Not PI.IsOverAllowanceNull Then Margin -= CDec(PI.OverAllowance)
        Return Margin
    End Function

    ''' <summary>
    ''' The dealer's margin on the warranty sold with a vehicle: its price less its cost, both taken
    ''' ex VAT at the "Warranty Sales" rate when the warranty type carries VAT. 0 without a warranty.
    ''' </summary>
    Public Function FindWarrantyMargin(ByVal StockNumber As Integer) As Decimal
        Dim SI As MTAv3DataSet.SalesInvoiceRow = ds.SalesInvoice.FindByExStockNumber(StockNumber)
        If SI Is Nothing OrElse SI.IsWarranty_TypeNull Then Return 0
        Dim Warranty As MTAv3DataSet.WarrantyRow = ds.Warranty.FindByWarrantyType(SI.Warranty_Type)
        If Warranty Is Nothing Then Return 0
        Dim Price As Decimal = If(SI.IsWarranty_DealerPriceNull, 0D, SI.Warranty_DealerPrice)
        Dim Cost As Decimal = If(SI.IsWarranty_DealerCostNull, 0D, SI.Warranty_DealerCost)
        If Warranty("VAT").ToString <> "Yes" Then Return Price - Cost
        Dim Rate As Decimal = GetVATRateFromCategory("Warranty Sales")
        Return GetExVATAmountFromIncVATAmount(Price, Rate) - GetExVATAmountFromIncVATAmount(Cost, Rate)
    End Function

    ''' <summary>
    ''' The number of the first contact whose name or company name is Name (case and outer spaces
    ''' ignored), or -1.
    ''' </summary>
    Public Function GetContactID(ByVal Name As String) As Integer
        Dim Key As String = Trim(Name)
        If Key = "" Then Return -1
        For Each Contact As MTAv3DataSet.ContactsRow In ds.Contacts
            If Contact.RowState = DataRowState.Deleted Then Continue For
            If String.Equals(Trim(Contact("Name").ToString), Key, StringComparison.OrdinalIgnoreCase) OrElse String.Equals(Trim(Contact("CompanyName").ToString), Key, StringComparison.OrdinalIgnoreCase) Then Return Contact.ContactNumber
        Next
        Return -1
    End Function

    ''' <summary>
    ''' The number of the finance company with this company (or contact) name, or 0.
    ''' </summary>
    Public Function GetFinanceID(ByVal CompanyName As String) As Integer
        Dim Key As String = Trim(CompanyName)
        If Key = "" Then Return 0
        For Each Company As MTAv3DataSet.FinanceCompaniesRow In ds.FinanceCompanies
            If Company.RowState = DataRowState.Deleted Then Continue For
            If String.Equals(Trim(Company("CompanyName").ToString), Key, StringComparison.OrdinalIgnoreCase) OrElse String.Equals(Trim(Company("Name").ToString), Key, StringComparison.OrdinalIgnoreCase) Then Return Company.FinanceNumber
        Next
        Return 0
    End Function

    ''' <summary>
    ''' The gate of the cash book and reports: True (stop) unless no cash-book password is set or it
    ''' has been given in this session. fmEnterCBPassword asks for it and a wrong one is refused.
    ''' </summary>
    Public Function CheckCBPasswordIsSet() As Boolean
        If CBPasswordGiven OrElse mysettings Is Nothing OrElse mysettings.IsCBPasswordNull OrElse mysettings.CBPassword = "" Then Return False
        Dim Ask As New fmEnterCBPassword
        If Ask.ShowDialog() <> DialogResult.OK Then Return True
        If Ask.TextBox1.Text <> DecryptString(mysettings.CBPassword) Then
            MessageBox.Show("The password entered was incorrect.", "Wrong password.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return True
        End If
        CBPasswordGiven = True
        Return False
    End Function

    ''' <summary>
    ''' Resets the start-up password to a new one sent to the dealer's e-mail address; MTA then
    ''' closes so the user logs on with it.
    ''' </summary>
    Public Sub ForgotPassword()
        SendNewPassword(False)
    End Sub

    ''' <summary>
    ''' Resets the cash-book password to a new one sent to the dealer's e-mail address.
    ''' </summary>
    Public Sub ForgotCBPassword()
        SendNewPassword(True)
    End Sub

    Private Sub SendNewPassword(ByVal CashBook As Boolean)
        Dim Which As String = If(CashBook, "cash book", "start up")
        If InternetConnected() = False Then
            MessageBox.Show("It is not possible to reset the " & Which & " password unless the computer is online.", "Not on line, unable to continue.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        If MessageBox.Show("The current " & Which & " password will be reset and a new one sent to the email address in the Dealer Settings (" & mysettings.Email & ")." & vbCrLf & vbCrLf & "Do you want to continue?", "Password Reset", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
            ' The start-up password guards the program itself: without it MTA cannot go on.
            If CashBook Then Exit Sub
            CloseApplicationOpenWindows()
            End
        End If
        Dim NewPassword As String = generatePassword()
        Try
            If CashBook Then mysettings.CBPassword = EncryptString(NewPassword) Else mysettings.HMRCPassword = EncryptString(NewPassword)
            SettingsSource.EndEdit()
            SettingsTableAdapter.Update(mysettings)
            CBPasswordGiven = False
            SendEmailFromDoNotReply("New password notification.", "You asked for your " & Which & " password for Motor Traders Assistant to be reset." & vbCrLf & vbCrLf & "Your new password is: -" & vbCrLf & vbCrLf & NewPassword & vbCrLf & vbCrLf & "FOR YOUR SECURITY" & vbCrLf & "If you did not ask for this, please contact the MTA support desk. We recommend that you change it to one of your own choosing in the Settings menu.")
            MessageBox.Show("An email with the new password has been sent to the email address in your dealer settings (" & mysettings.Email & ")." & vbCrLf & vbCrLf & "If you do not seem to have received it, please check your spam or junk mail folders.", "Password reset successful.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            AddLogOnLine(ex.Message & " Error resetting the " & Which & " password. m1-2110 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
            Exit Sub
        End Try
        If Not CashBook Then
            MessageBox.Show("MTA will now close. Use the password sent to " & mysettings.Email & " to log on next time you open MTA.", "Check email for new password.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            CloseApplicationOpenWindows()
            End
        End If
    End Sub
#End Region

#Region "Part 3: the data file's life"
    ' The dealers' backups live on the backup server in one folder per dealer, the folder fmRestoreFromServer lists.
    Private Const BackupServerFolder As String = "ftp://ftp.backup-server.example/httpdocs/UserData/"
    Private Const BackupServerUser As String = "FTP_USER_PLACEHOLDER"
    Private Const BackupServerPassword As String = "FTP_PASSWORD_PLACEHOLDER"

    ''' <summary>
    ''' First use (no dealer details in the data file): fmFirstUse asks whether this is a new user,
    ''' a user with a data file in use or one with a backup, and the answer is "NewUser", "HasData"
    ''' or "HasBackup" (a new user works on the empty data file just loaded).
    ''' </summary>
    Public Function AskUserForData() As String
        Dim Ask As New fmFirstUse
        Ask.ShowDialog()
        If Ask.radbtnHasData.Checked Then Return "HasData"
        If Ask.radbtnHasBackup.Checked Then Return "HasBackup"
        Return "NewUser"
    End Function

    ''' <summary>
    ''' Takes the chosen LorroTec.mdb, a data file in use, as the program's data file: its folder
    ''' becomes MdbFolder (registered when Register is set, so later starts open it) and its
    ''' structure is brought up to date. A file that is not a data file throws.
    ''' </summary>
    Public Sub OpenCYRODORDataFile(FileName As String, Register As Boolean)
        MdbFolder = IO.Path.GetDirectoryName(FileName)
        ConnectionString = "Provider = Microsoft.Jet.OLEDB.4.0;Data Source=" & MdbFolder & "\LorroTec.mdb;Persist Security Info=True;Jet OLEDB:Database Password =YOUR_DB_PASSWORD"
        UpdateMdbFileStructure()
        If Register Then My.Computer.Registry.SetValue(MdbFolderKey, "mdbFolder", MdbFolder)
    End Sub

    ''' <summary>
    ''' Puts the data of FileName, a .mta3 backup (an archive holding LorroTec.mdb) or a
    ''' LorroTec.mdb, into the data file in MdbFolder, replacing it, and brings its structure up to
    ''' date; the caller then loads it. False when the file could not be used; the error is shown
    ''' when ShowMessages is set, and always logged.
    ''' </summary>
    Public Function OpenMTADataFile(FileName As String, ShowMessages As Boolean) As Boolean
        Dim Target As String = IO.Path.Combine(MdbFolder, "LorroTec.mdb")
        Try
            If LCase(IO.Path.GetExtension(FileName)) = ".mdb" Then
                If Not String.Equals(IO.Path.GetFullPath(FileName), IO.Path.GetFullPath(Target), StringComparison.OrdinalIgnoreCase) Then IO.File.Copy(FileName, Target, True)
            Else
                Using Archive As IO.Compression.ZipArchive = IO.Compression.ZipFile.OpenRead(FileName)
                    Dim Entry As IO.Compression.ZipArchiveEntry = Archive.Entries.FirstOrDefault(Function(e) String.Equals(e.Name, "LorroTec.mdb", StringComparison.OrdinalIgnoreCase))
                    If Entry Is Nothing Then Throw New IO.InvalidDataException("'" & FileName & "' does not hold an MTA data file.")
                    IO.Compression.ZipFileExtensions.ExtractToFile(Entry, Target, True)
                End Using
            End If
            ConnectionString = "Provider = Microsoft.Jet.OLEDB.4.0;Data Source=" & MdbFolder & "\LorroTec.mdb;Persist Security Info=True;Jet OLEDB:Database Password =YOUR_DB_PASSWORD"
            UpdateMdbFileStructure()
            RestoredFile = True
            AddLogOnLine("Data file restored from " & FileName & " to " & MdbFolder & ". Version:" & My.Application.Info.Version.ToString, "", LogCode.Restore)
            Return True
        Catch ex As Exception
            If ShowMessages Then MessageBox.Show(ex.Message, "Unable to open the data file.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            AddLogOnLine(ex.Message & " OpenMTADataFile Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Adds to the data file in use every column the program's tables have and an older file
    ''' lacks (ALTER TABLE ... ADD COLUMN, in Jet's types; a new Yes/No column is No in every row).
    ''' Errors, such as a file that is not a data file, go to the caller.
    ''' </summary>
    Public Sub UpdateMdbFileStructure()
        Using Connection As New OleDbConnection(ConnectionString)
            Connection.Open()
            For Each Table As DataTable In ds.Tables
                If Table Is ds.UserPasswords OrElse Table Is ds.CashBookPayments1 Then Continue For ' on the SQL Server; a second view of CashBookPayments
                Dim InFile As New List(Of String)
                Using Reader As OleDbDataReader = New OleDbCommand("SELECT * FROM `" & Table.TableName & "` WHERE 1 = 0", Connection).ExecuteReader()
                    For i As Integer = 0 To Reader.FieldCount - 1
                        InFile.Add(LCase(Reader.GetName(i)))
                    Next
                End Using
                For Each Column As DataColumn In Table.Columns
                    If Column.ExtendedProperties.Contains("local") OrElse InFile.Contains(LCase(Column.ColumnName)) Then Continue For
                    Dim JetType As String
                    Select Case Type.GetTypeCode(Column.DataType)
                        Case TypeCode.Int32 : JetType = "INT"
                        Case TypeCode.Int16 : JetType = "SMALLINT"
                        Case TypeCode.Byte : JetType = "TINYINT"
                        Case TypeCode.Double : JetType = "DOUBLE"
                        Case TypeCode.Decimal : JetType = "CURRENCY"
                        Case TypeCode.DateTime : JetType = "DATETIME"
                        Case TypeCode.Boolean : JetType = "BIT DEFAULT 0"
                        Case Else : JetType = If(Column.ExtendedProperties.Contains("memo"), "MEMO", "TEXT")
                    End Select
                    Using Command As New OleDbCommand("ALTER TABLE `" & Table.TableName & "` ADD COLUMN `" & Column.ColumnName & "` " & JetType, Connection)
                        Command.ExecuteNonQuery()
                    End Using
                    AddLogOnLine("Column " & Table.TableName & "." & Column.ColumnName & " added to the data file. Version:" & My.Application.Info.Version.ToString, MdbFolder, LogCode.Other)
                Next
            Next
        End Using
    End Sub

    ''' <summary>
    ''' One computer at a time works on a data file: the Settings row names the computer using it
    ''' (cleared when MTA closes) and the marker file "MTA Currently In Use.txt" in the data folder
    ''' says so too. When another computer is named the user is warned and may close; otherwise
    ''' this computer takes the file.
    ''' </summary>
    Public Sub CheckForAlreadyUsing()
        If mysettings Is Nothing Then Exit Sub
        Dim OtherComputer As String = If(mysettings.IsNull("CurrentComputerName"), "", mysettings.CurrentComputerName)
        If OtherComputer <> "" AndAlso OtherComputer <> My.Computer.Name Then
            If MessageBox.Show("The data file at " & MdbFolder & " is being used by MTA on the computer " & OtherComputer & "." & vbCrLf & vbCrLf & "Using one data file on two computers at the same time loses data. Continue only if MTA is closed on " & OtherComputer & "." & vbCrLf & vbCrLf & "Continue on this computer?", "The data file is already in use.", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = DialogResult.No Then
                CloseApplicationOpenWindows()
                End
            End If
        End If
        Try
            mysettings.CurrentComputerName = My.Computer.Name
            SettingsSource.EndEdit()
            SettingsTableAdapter.Update(mysettings)
            IO.File.WriteAllText(IO.Path.Combine(MdbFolder, "MTA Currently In Use.txt"), My.Computer.Name & " since " & Format(Now, "dd/MM/yyyy HH:mm"))
        Catch ex As Exception
            AddLogOnLine(ex.Message & " CheckForAlreadyUsing Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError)
        End Try
    End Sub

    ''' <summary>Frees the data file for other computers: clears the computer named in Settings and removes the in-use marker.</summary>
    Public Sub ResetCurrentComputer()
        If mysettings IsNot Nothing Then
            mysettings.CurrentComputerName = String.Empty
            SettingsSource.EndEdit()
            SettingsTableAdapter.Update(mysettings)
        End If
        IO.File.Delete(IO.Path.Combine(MdbFolder, "MTA Currently In Use.txt"))
    End Sub

    ''' <summary>
    ''' An error that may have left ds and the data file apart: it is logged and the user told.
    ''' With forceRestart.restart MTA frees the data file and starts again, reloading it.
    ''' </summary>
    Public Sub ErrorDetectedRestartMTA(Message As String, Restart As forceRestart)
        AddLogOnLine(Message, "ErrorDetectedRestartMTA " & Restart.ToString, LogCode.CodeError)
        Dim FirstLine As String = Split(Message, vbLf)(0).Trim
        If Restart = forceRestart.restart Then
            MessageBox.Show(FirstLine & vbCrLf & vbCrLf & "The error has been reported. MTA will now restart to reload the data file.", "An error has been detected.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Try
                ResetCurrentComputer()
            Catch ex As Exception
            End Try
            Application.Restart()
            End
        Else
            MessageBox.Show(FirstLine & vbCrLf & vbCrLf & "The error has been reported.", "An error has been detected.", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    ''' <summary>
    ''' Writes a .mta3 backup: an archive holding the data file, after recording the backup in
    ''' Settings. With IsUpload.No FileName is the archive's full path; with IsUpload.Yes it is the
    ''' archive's name on the backup server, in the dealer's folder ("company ID-dealer id"), sent
    ''' by FTP while fmServerTraffic shows (when ShowServerTraffic). fmDone confirms it (modal when
    ''' the program is closing); with ShowMessages the user is told where a local backup went and
    ''' of any failure. False when no backup was made.
    ''' </summary>
    Public Function CreateBackUp(IsClosing As EnumIsProgramClosing, Upload As IsUpload, FileName As String, ShowServerTraffic As Boolean, DoneWindow As ShowDoneWindow, ShowMessages As Boolean) As Boolean
        Dim Archive As String = If(Upload = IsUpload.Yes, IO.Path.Combine(IO.Path.GetTempPath, IO.Path.GetFileName(FileName)), FileName)
        Dim Traffic As fmServerTraffic = Nothing
        Try
            If mysettings IsNot Nothing Then
                mysettings.LastBackupDate = Now
                mysettings("LastBackUpFileName") = IO.Path.GetFileName(FileName)
                SettingsSource.EndEdit()
                SettingsTableAdapter.Update(mysettings)
            End If
            IO.File.Delete(Archive)
            Using Zip As IO.Compression.ZipArchive = IO.Compression.ZipFile.Open(Archive, IO.Compression.ZipArchiveMode.Create)
                IO.Compression.ZipFileExtensions.CreateEntryFromFile(Zip, IO.Path.Combine(MdbFolder, "LorroTec.mdb"), "LorroTec.mdb")
            End Using
            If Upload = IsUpload.Yes Then
                If ShowServerTraffic Then
                    Traffic = New fmServerTraffic
                    Traffic.Show()
                    Traffic.Refresh()
                End If
                Dim Folder As String = BackupServerFolder & mysettings.CompanyName & " ID-" & mysettings.Dealer_ID.ToString
                Try ' the dealer's folder is made by the first backup
                    BackupServerRequest(Folder, Net.WebRequestMethods.Ftp.MakeDirectory).GetResponse().Close()
                Catch ex As Net.WebException
                End Try
                Dim Request As Net.FtpWebRequest = BackupServerRequest(Folder & "/" & IO.Path.GetFileName(Archive), Net.WebRequestMethods.Ftp.UploadFile)
                Using Source As IO.Stream = IO.File.OpenRead(Archive), Sent As IO.Stream = Request.GetRequestStream()
                    Source.CopyTo(Sent)
                End Using
                Request.GetResponse().Close()
                IO.File.Delete(Archive)
            ElseIf ShowMessages Then
                MessageBox.Show("The MTA data file has been saved as " & Archive & ".", "Data file saved.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
            If DoneWindow = ShowDoneWindow.Yes Then
                If IsClosing = EnumIsProgramClosing.Yes Then
                    Call New fmDone().ShowDialog()
                Else
                    Call New fmDone().Show()
                End If
            End If
            Return True
        Catch ex As Exception
            If ShowMessages Then MessageBox.Show(ex.Message, If(Upload = IsUpload.Yes, "The backup could not be sent to the MTA server.", "The data file could not be saved."), MessageBoxButtons.OK, MessageBoxIcon.Error)
            AddLogOnLine(ex.Message & " CreateBackUp Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError)
            Return False
        Finally
            If Traffic IsNot Nothing Then Traffic.Close()
        End Try
    End Function

    Private Function BackupServerRequest(Address As String, Method As String) As Net.FtpWebRequest
        Dim Request As Net.FtpWebRequest = DirectCast(Net.WebRequest.Create(Address), Net.FtpWebRequest)
        Request.Method = Method
        Request.UseBinary = True
        Request.Proxy = Nothing
        Request.Credentials = New Net.NetworkCredential(BackupServerUser, BackupServerPassword)
        Return Request
    End Function

    ''' <summary>
    ''' Backs up the data file as "company ID-dealer id weekday d-MM-yyyy at h.mm tt.mta3": to the
    ''' MTA server (IsUpload.Yes), or into a folder the user picks.
    ''' </summary>
    Public Function BackUpData(IsClosing As EnumIsProgramClosing, Upload As IsUpload) As Boolean
        Dim Name As String = mysettings.CompanyName & " ID-" & mysettings.Dealer_ID.ToString & " " & Format(Now, "ddd d-MM-yyyy 'at' h.mm tt") & ".mta3"
        If Upload = IsUpload.Yes Then Return CreateBackUp(IsClosing, IsUpload.Yes, Name, True, ShowDoneWindow.Yes, True)
        Dim Folder As String = SetBackupFolder("Select a folder to save the backed up MTA data file to.")
        If Folder = "" Then Return False
        Return CreateBackUp(IsClosing, IsUpload.No, IO.Path.Combine(Folder, String.Join("_", Name.Split(IO.Path.GetInvalidFileNameChars().Concat("\:").ToArray()))), False, ShowDoneWindow.Yes, True)
    End Function

    ''' <summary>Writes every change still pending in ds to the data file, then backs it up (see BackUpData).</summary>
    Public Function SaveData(IsClosing As EnumIsProgramClosing, Upload As IsUpload) As Boolean
        For Each Table As DataTable In ds.Tables
            Try
                SaveTable(Table)
            Catch ex As Exception
                AddLogOnLine(ex.Message & " SaveData " & Table.TableName & " Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError)
            End Try
        Next
        Return BackUpData(IsClosing, Upload)
    End Function

    ' Writes a table's pending changes through its TableAdapter.
    Private Sub SaveTable(Table As DataTable)
        Select Case Table.TableName
            Case "PurchaseInvoice" : PISource.EndEdit() : PITableAdapter.Update(ds.PurchaseInvoice)
            Case "SalesInvoice" : SISource.EndEdit() : SITableAdapter.Update(ds.SalesInvoice)
            Case "SORVehicles" : SorSource.EndEdit() : SorTableAdapter.Update(ds.SORVehicles)
            Case "Settings" : SettingsSource.EndEdit() : SettingsTableAdapter.Update(ds.Settings)
            Case "CBInvoices" : CBInvoicesSource.EndEdit() : CBInvoicesTableAdapter.Update(ds.CBInvoices)
            Case "CashBookCategories" : CategoriesSource.EndEdit() : CategoriesTableAdapter.Update(ds.CashBookCategories)
            Case "CashBookPayments" : CBPaymentsSource.EndEdit() : CBPaymentsTableAdapter.Update(ds.CashBookPayments)
            Case "Contacts" : ContactsSource.EndEdit() : ContactsTableAdapter.Update(ds.Contacts)
            Case "FinanceCompanies" : FinanceSource.EndEdit() : FinanceTableAdapter.Update(ds.FinanceCompanies)
            Case "NIDealer" : NIDealerSource.EndEdit() : NIDealerTableAdapter.Update(ds.NIDealer)
            Case "Warranty" : WarrantiesSource.EndEdit() : WarrantiesTableAdapter.Update(ds.Warranty)
        End Select
    End Sub

    ''' <summary>Asks for a folder, showing Prompt and starting at the data file's folder; "" when the user cancels.</summary>
    Public Function SetBackupFolder(Prompt As String) As String
        Using Picker As New FolderBrowserDialog
            Picker.Description = Prompt
            Picker.ShowNewFolderButton = True
            Picker.SelectedPath = MdbFolder
            If Picker.ShowDialog() = DialogResult.OK Then Return Picker.SelectedPath
        End Using
        Return ""
    End Function

    ''' <summary>
    ''' Names once saved with doubled ampersands ("Smith && Sons", as a label needs them to show
    ''' one) get their single ampersand back, in every name column of the data file.
    ''' </summary>
    Public Sub FixAmpersandBug()
        For Each Table As DataTable In ds.Tables
            If Table Is ds.UserPasswords OrElse Table Is ds.CashBookPayments1 Then Continue For
            Dim Changed As Boolean = False
            For Each Row As DataRow In Table.Rows
                For Each Column As DataColumn In Table.Columns
                    If Column.DataType IsNot GetType(String) OrElse Not (Column.ColumnName Like "*Name" OrElse Column.ColumnName Like "InvoiceToOrFrom") Then Continue For
                    If Row.RowState = DataRowState.Deleted OrElse Row.IsNull(Column) OrElse InStr(CStr(Row(Column)), "&&") = 0 Then Continue For
                    Row(Column) = Replace(CStr(Row(Column)), "&&", "&")
                    Changed = True
                Next
            Next
            Try
                If Changed Then SaveTable(Table)
            Catch ex As Exception
                AddLogOnLine(ex.Message & " FixAmpersandBug " & Table.TableName & " Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError)
            End Try
        Next
    End Sub

    ''' <summary>
    ''' DateSold (kept in ds only) is the sale date of a sold vehicle, taken from its sales invoice,
    ''' and empty for a vehicle in stock, so the stock-at-a-date reports see it.
    ''' </summary>
    Public Sub FixDateSoldBug()
        For Each PI As MTAv3DataSet.PurchaseInvoiceRow In ds.PurchaseInvoice
            Dim WasUnchanged As Boolean = PI.RowState = DataRowState.Unchanged
            Dim SI As MTAv3DataSet.SalesInvoiceRow = ds.SalesInvoice.FindByExStockNumber(PI.StockNumber)
            If PI.InStock OrElse SI Is Nothing OrElse SI.IsDateOfSaleNull Then
                PI("DateSold") = DBNull.Value
            Else
                PI("DateSold") = SI.DateOfSale
            End If
            If WasUnchanged Then PI.AcceptChanges()
        Next
    End Sub

    ''' <summary>
    ''' A vehicle bought or sold outside VAT (not VAT qualifying) carries a VAT rate of 0, as the PI
    ''' and SI forms save it; older records with a rate are put right.
    ''' </summary>
    Public Sub FixVATRateNotZeroBug()
        Try
            Dim Changed As Boolean = False
            For Each PI As MTAv3DataSet.PurchaseInvoiceRow In ds.PurchaseInvoice
                If PI.VATQualifying = False AndAlso Not PI.IsNull("VATRate") AndAlso PI.VATRate <> 0 Then PI.VATRate = 0 : Changed = True
            Next
            If Changed Then SaveTable(ds.PurchaseInvoice)
            Changed = False
            For Each SI As MTAv3DataSet.SalesInvoiceRow In ds.SalesInvoice
                If SI.VehicleSold_VATQualifying = False AndAlso Not SI.IsNull("VATRate") AndAlso SI.VATRate <> 0 Then SI.VATRate = 0 : Changed = True
            Next
            If Changed Then SaveTable(ds.SalesInvoice)
        Catch ex As Exception
            AddLogOnLine(ex.Message & " FixVATRateNotZeroBug Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError)
        End Try
    End Sub

    ''' <summary>
    ''' Support's repair (Ctrl+About): cash-book invoices in the category "VAT Exempt" carry no VAT,
    ''' so their VAT flag, rate and amount are cleared and the ex-VAT amount is the whole amount;
    ''' the category's own rate is 0. The number of invoices put right is shown.
    ''' </summary>
    Public Sub RepairExemptError()
        Dim Count As Integer = 0
        Try
            Dim Category As MTAv3DataSet.CashBookCategoriesRow = ds.CashBookCategories.FindByCategory("VAT Exempt")
            If Category IsNot Nothing AndAlso Val(Category("VATRate").ToString) <> 0 Then
                Category.VATRate = "0.00"
                SaveTable(ds.CashBookCategories)
            End If
            For Each Invoice As MTAv3DataSet.CBInvoicesRow In ds.CBInvoices
                If Invoice.RowState = DataRowState.Deleted OrElse Invoice.IsNull("Category") OrElse Invoice.Category <> "VAT Exempt" Then Continue For
                Dim Amount As Decimal = If(Invoice.IsNull("InvoiceAmount"), 0D, Invoice.InvoiceAmount)
                If Invoice.VAT = False AndAlso Val(Invoice("VATRate").ToString) = 0 AndAlso Val(Invoice("VATAmount").ToString) = 0 AndAlso Not Invoice.IsNull("exVAT") AndAlso Invoice.exVAT = Amount Then Continue For
                Invoice.VAT = False
                Invoice.VATRate = 0
                Invoice.VATAmount = 0
                Invoice.exVAT = Amount
                Count += 1
            Next
            If Count > 0 Then SaveTable(ds.CBInvoices)
            MessageBox.Show(Count.ToString & " VAT exempt invoice(s) corrected.", "VAT exempt repair done.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "VAT exempt repair failed.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            AddLogOnLine(ex.Message & " RepairExemptError Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError)
        End Try
    End Sub
#End Region

#Region "Part 4: licence status, mail, updates, look-ups and report printing"
#Region "Licence status"
    ''' <summary>
    ''' Reads the dealer's licence flags from the authorisations table on the licence server into
    ''' MyAuthorisationStatus. Every flag is cleared first, so a server that cannot be reached, refuses
    ''' or has no row for the dealer leaves the state CheckAuthorisations describes for a failed server
    ''' connection: reduced functionality, nothing may be added. Nothing here ever authorises.
    ''' </summary>
    Public Sub DownloadAuthorisationStatus(DealerID As Integer)
        MyAuthorisationStatus = New AuthorisationStatus
        Try
            AuthorisationsTableAdapter.Fill(dsAuthorisations.authorisations)
            Dim row As DataRow = dsAuthorisations.authorisations.FindByDealerID(DealerID)
            If row Is Nothing Then
                AddLogOnLine("DealerID " & DealerID & " has no authorisation row. m1-4010 Version:" & My.Application.Info.Version.ToString, "", LogCode.RefusedAuthorisation, DealerID)
                Exit Sub
            End If
            With MyAuthorisationStatus
                .NotAuthorised = AuthorisationFlag(row, "NotAuthorised")
                .InvalidDetails = AuthorisationFlag(row, "InvalidDetails")
                .TrialEndedNotPaid = AuthorisationFlag(row, "TrialEndedNotPaid")
                .AllowedLookups = AuthorisationFlag(row, "AllowedLookups")
                .RO = AuthorisationFlag(row, "RO")
                .DDUser = AuthorisationFlag(row, "DDUser")
            End With
        Catch ex As Exception
            AddLogOnLine(ex.Message & " Unable to read the authorisation status. m1-4020 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, DealerID)
        End Try
    End Sub

    ' A bit column of the authorisations table as the 1/0 the status holds; a null is not set.
    Private Function AuthorisationFlag(row As DataRow, column As String) As Integer
        Return If(Not IsDBNull(row(column)) AndAlso CBool(row(column)), 1, 0)
    End Function

    ''' <summary>
    ''' Resets the last access kept in the Settings row to the date given (the callers give a week
    ''' from today). Without a Settings row it throws "There is no row at position 0.", which a caller
    ''' checks for.
    ''' </summary>
    Public Sub SetAuthorisation(AuthorisationDate As Date)
        ds.Settings(0).LastLogOnDate = AuthorisationDate
        SettingsSource.EndEdit()
        SettingsTableAdapter.Update(ds.Settings(0))
    End Sub

    ''' <summary>
    ''' True when the dealer pays by direct debit (DDUser). Otherwise the dealer is asked for a Direct
    ''' Debit mandate (fmDDRequired) or, from there, an annual invoice (fmAnnualInvoiceRequest; its
    ''' Cancel goes back to the mandate form); a mandate already sent and not yet set up only gets the
    ''' notice fmNoDD. The request goes to the online log, where CYRODOR sets it up; the answer is False
    ''' until the server's flags say otherwise.
    ''' </summary>
    Public Function CheckForDisplayOfDDForm(DealerID As Integer) As Boolean
        If MyAuthorisationStatus.DDUser = 1 Then Return True
        If My.Settings.BankAccountName <> "" Then
            Using Notice As New fmNoDD
                Notice.ShowDialog()
            End Using
            Return False
        End If
        Do
            Using Mandate As New fmDDRequired
                Select Case Mandate.ShowDialog()
                    Case DialogResult.OK
                        My.Settings.BankAuthorityFirstName = Mandate.tbFirstName.Text
                        My.Settings.BankAuthorityLastName = Mandate.tbLastName.Text
                        My.Settings.BankAccountName = Mandate.tbBankAccountName.Text
                        My.Settings.Save()
                        AddLogOnLine("Direct Debit mandate requested by " & mysettings.CompanyName & " on " & Format(Now, "ddd d-MM-yyyy 'at' h.mm tt") & ".",
                                     "Authorised by " & Mandate.tbFirstName.Text & " " & Mandate.tbLastName.Text & vbCrLf & "Account name: " & Mandate.tbBankAccountName.Text &
                                     vbCrLf & "Sort code: " & Mandate.tbSortCode.Text & vbCrLf & "Account number: " & Mandate.tbAccountNo.Text, LogCode.Other, DealerID)
                        Return False
                    Case DialogResult.No
                        Using Annual As New fmAnnualInvoiceRequest
                            If Annual.ShowDialog() = DialogResult.OK Then
                                AddLogOnLine("Annual subscription invoice requested by " & mysettings.CompanyName & " on " & Format(Now, "ddd d-MM-yyyy 'at' h.mm tt") & ".", "Email: " & mysettings.Email, LogCode.Other, DealerID)
                                Return False
                            End If
                        End Using
                    Case Else
                        Return False
                End Select
            End Using
        Loop
    End Function

    ''' <summary>
    ''' Tells CYRODOR once of a new user (or one not paying by direct debit) through the online log;
    ''' My.Settings.NewUserNotified remembers it was done.
    ''' </summary>
    Public Sub NotifyCYRODOROfNewUser()
        If My.Settings.NewUserNotified Then Exit Sub
        AddLogOnLine("New user: " & mysettings.CompanyName & ", DealerID " & mysettings.Dealer_ID & ".",
                     "Email: " & If(mysettings.IsEmailNull, "", mysettings.Email) & vbCrLf & "Computer name = " & My.Computer.Name & vbCrLf & "Version = " & My.Application.Info.Version.ToString, LogCode.Other, mysettings.Dealer_ID)
        My.Settings.NewUserNotified = True
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Asks the activation service for this computer's activation code when the data file has none
    ''' or was restored, and keeps it in the Settings row. The code is only a record: the licence check
    ''' reads MyAuthorisationStatus, never this. A refusal or no connection is logged and changes nothing.
    ''' </summary>
    Public Sub GetNewActivation(Restored As Boolean)
        If mysettings Is Nothing Then Exit Sub
        If Not Restored AndAlso Not IsDBNull(mysettings("ActivationCode")) AndAlso CStr(mysettings("ActivationCode")) <> "" Then Exit Sub
        Try
            Dim Service As New uk.co.motortradersassistant.www.CreateMTAActivation
            mysettings("ActivationCode") = Service.CreateActivation(mysettings.Dealer_ID, My.Computer.Name)
            SettingsSource.EndEdit()
            SettingsTableAdapter.Update(mysettings)
        Catch ex As Exception
            AddLogOnLine(ex.Message & " Unable to get a new activation. m1-4030 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, mysettings.Dealer_ID)
        End Try
    End Sub

    ''' <summary>Set by fm1.GetVersion: True when this Windows is too old for the online look-ups.</summary>
    Public RecommendedOSUpgrade As Boolean
#End Region

#Region "Mail and connection"
    ''' <summary>True when CYRODOR's web server answers within five seconds.</summary>
    Public Function InternetConnected() As Boolean
        Try
            Using Client As New Net.Sockets.TcpClient
                Return Client.ConnectAsync("www.dealer-software.example", 80).Wait(5000) AndAlso Client.Connected
            End Using
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Sends a plain-text mail from the do-not-reply address to the e-mail address in the dealer
    ''' settings. A failure throws to the caller.
    ''' </summary>
    Public Sub SendEmailFromDoNotReply(Subject As String, Body As String)
        Using Mail As New Net.Mail.MailMessage(New Net.Mail.MailAddress("donotreply@mail.example", "MTA"), New Net.Mail.MailAddress(mysettings.Email))
            Mail.Subject = Subject
            Mail.Body = Body
            Using Smtp As New Net.Mail.SmtpClient("smtp.gmail.com", 587)
                Smtp.Credentials = New Net.NetworkCredential("donotreply@mail.example", "SMTP_PASSWORD")
                Smtp.EnableSsl = True
                Smtp.Send(Mail)
            End Using
        End Using
    End Sub

    ''' <summary>Tells the user that the Crystal Reports runtime is missing and logs the error.</summary>
    Public Sub NotifyCrystalReportsNotInstalled(Message As String, Detail As String)
        MessageBox.Show("The Crystal Reports runtime that MTA needs to view and print reports is not installed on this computer." & vbCrLf & vbCrLf &
                        "Please contact the MTA help desk (01632 960000) to have it installed.", "Reports are not available.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        AddLogOnLine(Message & " Crystal Reports not installed. Version:" & My.Application.Info.Version.ToString, Detail, LogCode.CodeError, 0)
    End Sub
#End Region

#Region "Updates"
    Private Const UpdatesFtpUser As String = "updateuser"
    Private Const UpdatesFtpPassword As String = "FTP_PASSWORD_PLACEHOLDER"
    Private Const UpdatesReportsAddress As String = "ftp://ftp.updates.example/httpdocs/lorrotec/buildupdates/Reports/"

    ''' <summary>
    ''' Compares this version with the one on the update server (Version.txt) and, when the server's is
    ''' newer or ForceDownload is set, starts the update: with UseVersionChecker the version checker
    ''' (which reads this program's folder from %TEMP%\MTAv3ApplicationLocation.txt and installs the
    ''' whole update), otherwise MTAv3Updater (the program file only). Both close MTA and restart it.
    ''' AskUser asks first; with the version checker it also says when there is nothing to install or
    ''' the server cannot be reached. Errors are logged, never thrown.
    ''' </summary>
    Public Sub CheckForUpgrade(AskUser As Boolean, ForceDownload As Boolean, UseVersionChecker As Boolean)
        Dim Latest As Version = Nothing
        Try
            Version.TryParse(Text.Encoding.UTF8.GetString(FtpFetch("ftp://ftp.updates.example/updates/Version.txt")).Trim, Latest)
        Catch ex As Exception
            AddLogOnLine(ex.Message & " Error checking for updates. m1-4040 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
            If Not ForceDownload Then
                If AskUser AndAlso UseVersionChecker Then MessageBox.Show("The update server could not be reached. Please try again later.", "Unable to check for updates.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
        End Try
        If Not ForceDownload AndAlso (Latest Is Nothing OrElse Latest <= My.Application.Info.Version) Then
            If AskUser AndAlso UseVersionChecker Then MessageBox.Show("This is the latest version of MTA (" & My.Application.Info.Version.ToString & ").", "No update available.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        If AskUser AndAlso MessageBox.Show("A new version of MTA is available." & vbCrLf & vbCrLf & "MTA will close, update and start again. Update now?", "Update available.", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then Exit Sub
        Try
            If UseVersionChecker Then
                My.Computer.FileSystem.WriteAllText(My.Computer.FileSystem.SpecialDirectories.Temp & "\MTAv3ApplicationLocation.txt", My.Application.Info.DirectoryPath, False, Text.Encoding.UTF8)
                Process.Start(IO.Path.Combine(My.Application.Info.DirectoryPath, "MTAVersionChecker.exe"))
            Else
                Process.Start(IO.Path.Combine(My.Application.Info.DirectoryPath, "MTAv3Updater.exe"))
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Unable to upgrade MTA.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            AddLogOnLine(ex.Message & " Error starting the update. m1-4050 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try
    End Sub

    ''' <summary>True when MTAv3Updater.exe in the program's folder is missing or older than version 2.0.0.1.</summary>
    Public Function CheckForUpdaterVersionLessThan2001() As Boolean
        Dim Updater As String = My.Application.Info.DirectoryPath & "\MTAv3Updater.exe"
        If Not My.Computer.FileSystem.FileExists(Updater) Then Return True
        With FileVersionInfo.GetVersionInfo(Updater)
            Return New Version(.FileMajorPart, .FileMinorPart, .FileBuildPart, .FilePrivatePart) < New Version(2, 0, 0, 1)
        End With
    End Function

    ' The whole file at an address on the update server.
    Private Function FtpFetch(Address As String) As Byte()
        Dim Request As Net.FtpWebRequest = Net.WebRequest.Create(Address)
        Request.Credentials = New Net.NetworkCredential(UpdatesFtpUser, UpdatesFtpPassword)
        Request.Timeout = 10000
        Using Response = Request.GetResponse(), Data = Response.GetResponseStream(), Memory As New IO.MemoryStream
            Data.CopyTo(Memory)
            Return Memory.ToArray
        End Using
    End Function

    ''' <summary>Fetches the GB report template FileName from the update server into the program's Reports folder.</summary>
    Public Sub DownloadReportGB(FileName As String)
        DownloadReport(FileName, "\Reports")
    End Sub

    ''' <summary>Fetches the NI report template FileName from the update server into the program's ReportsNI folder.</summary>
    Public Sub DownloadReportNI(FileName As String)
        DownloadReport(FileName, "\ReportsNI")
    End Sub

    ' A template that cannot be fetched is logged; the copy already in the folder, if any, stays.
    Private Sub DownloadReport(FileName As String, Folder As String)
        Try
            Dim Template As Byte() = FtpFetch(UpdatesReportsAddress & FileName)
            My.Computer.FileSystem.CreateDirectory(My.Application.Info.DirectoryPath & Folder)
            My.Computer.FileSystem.WriteAllBytes(My.Application.Info.DirectoryPath & Folder & "\" & FileName, Template, False)
        Catch ex As Exception
            AddLogOnLine(ex.Message & " Error downloading report " & FileName & ". m1-4060 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try
    End Sub
#End Region

#Region "Look-ups"
    ''' <summary>
    ''' Looks the registration in tbReg up on the vehicle look-up service, as fmPI does, and fills the
    ''' other boxes and Colour from the reply (MVRIS data where there is some, DVLA data otherwise).
    ''' Each look-up is a line in the monthly look-up file that GetLookupCount counts. Refused when the
    ''' account has no look-ups.
    ''' </summary>
    Public Sub FetchInvoiceLookUp(tbReg As TextBox, tbMake As TextBox, tbModel As TextBox, ByRef Colour As String, tbFuel As TextBox, tbcc As TextBox, tbEngineNo As TextBox, tbVIN As TextBox)
        If MyAuthorisationStatus.AllowedLookups = 0 Then
            MessageBox.Show("Vehicle lookups are disabled on this account.", "Contact CYRODOR Support for assistance with this: Tel. 01632 960000", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        If tbReg.Text = "" Then
            MessageBox.Show("A registration needs to be entered in order to continue with a lookup request.", "Registration required.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Dim Reply As String
        Try
            Dim Request As Net.HttpWebRequest = Net.WebRequest.Create("https://jarvis.prod.cdlcloud.co.uk/jarvis-webapp/search?vrm=" & tbReg.Text & "&api_key=API_KEY_PLACEHOLDER&secret_key=SECRET_KEY_PLACEHOLDER&dealerCode=DEALER_CODE_PLACEHOLDER&dealerName=DEALER_NAME_PLACEHOLDER&dealerGroup=DEALER_GROUP_PLACEHOLDER&dealerGroupCode=DEALER_GROUP_CODE_PLACEHOLDER&dealerGroupType&mileage=&feedName=FEED_NAME_PLACEHOLDER&versionNumber=1&userName=USER_NAME_PLACEHOLDER&password=PASSWORD_PLACEHOLDER")
            Request.Timeout = 15000
            Using Response = Request.GetResponse(), Reader As New IO.StreamReader(Response.GetResponseStream(), Text.Encoding.UTF8)
                Reply = Reader.ReadToEnd()
            End Using
        Catch ex As Exception
            MessageBox.Show("Registraton " & tbReg.Text & " was not found on the DVLA server.", "May be brand new unregistered or disposed of.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End Try
        Dim Vehicle As Newtonsoft.Json.Linq.JObject = Newtonsoft.Json.JsonConvert.DeserializeObject(Of Newtonsoft.Json.Linq.JObject)(Reply)
        tbMake.Text = LookupValue(Vehicle, "make", "make")
        tbModel.Text = LookupValue(Vehicle, "vehicle_desc", "model")
        Colour = LookupValue(Vehicle, "colour", "colour")
        tbFuel.Text = LookupValue(Vehicle, "fuel_type", "fuel_type")
        tbcc.Text = LookupValue(Vehicle, "cc", "cc")
        tbEngineNo.Text = LookupValue(Vehicle, "engine_number", "engine_number")
        tbVIN.Text = LookupValue(Vehicle, "vin", "vin")
        My.Computer.FileSystem.WriteAllText(LookupLogFile(), Format(Now, "dd/MM/yyyy HH:mm") & "," & tbReg.Text & vbCrLf, True)
        GetLookupCount()
    End Sub

    ' A field of the look-up reply: the MVRIS one when there is one, else the DVLA vehicle's.
    Private Function LookupValue(Vehicle As Newtonsoft.Json.Linq.JObject, MvrisField As String, DvlaField As String) As String
        Dim Value = If(Vehicle.SelectToken("result.mvris." & MvrisField), Vehicle.SelectToken("result.dvla.vehicle." & DvlaField))
        Return If(Value Is Nothing, "", Value.ToString)
    End Function

    ' The month's look-up file in the data folder, as fmInvoiceLookup names it.
    Private Function LookupLogFile() As String
        Return MdbFolder & "\" & mysettings.CompanyName & " - " & mysettings.Dealer_ID.ToString & " " & GetMonthName() & " " & Today.Year.ToString & ".csv"
    End Function

    ''' <summary>The number of look-ups made this month (lines of the month's look-up file), also kept in GlobalLookupCount.</summary>
    Public Function GetLookupCount() As Integer
        If mysettings Is Nothing Then Return 0
        Dim LogFile As String = LookupLogFile()
        GlobalLookupCount = If(My.Computer.FileSystem.FileExists(LogFile), IO.File.ReadAllLines(LogFile).Count(Function(Line) Line.Trim <> ""), 0)
        Return GlobalLookupCount
    End Function
#End Region

#Region "Report printing"
    ''' <summary>
    ''' The PDI sheet of a vehicle in stock (StockNumber) or, with StockNumber 0, of a sale-or-return
    ''' vehicle (Registration), in the report viewer.
    ''' </summary>
    Public Sub PrintPDI(StockNumber As Integer, Registration As String)
        Dim Vehicle As DataRow = If(StockNumber > 0, CType(ds.PurchaseInvoice.FindByStockNumber(StockNumber), DataRow), ds.SORVehicles.FindByReg(Registration))
        If Vehicle Is Nothing Then Exit Sub
        Try
            Dim Report = LoadReportTemplate("PDI")
            Report.SetDataSource(OneRowTable(Vehicle))
            Report.SetParameterValue("DealerName", mysettings.CompanyName)
            Report.SetParameterValue("StockNumber", StockNumber)
            Report.SetParameterValue("Registration", Vehicle("Reg").ToString)
            Report.SetParameterValue("Make", Vehicle("Make").ToString)
            Report.SetParameterValue("Model", Vehicle("Model").ToString)
            Report.SetParameterValue("DOR", If(IsDBNull(Vehicle("DOR")), "", Format(Vehicle("DOR"), "dd/MM/yyyy")))
            Report.SetParameterValue("ChassisNumber", Vehicle("ChassisNumber").ToString)
            Report.SetParameterValue("EngineNumber", Vehicle("EngineNumber").ToString)
            ShowReportWindow(Report, "PDI Sheet.")
        Catch ex As Exception
            ReportFailed(ex, "m1-4110")
        End Try
    End Sub

    ''' <summary>
    ''' The sales invoice of a sold vehicle in the report viewer or, when Sender holds "Email invoice",
    ''' as a PDF in the program's folder to attach to an e-mail. False when there is no such invoice
    ''' or it could not be made.
    ''' </summary>
    Public Function PrintSalesInvoice(StockNumber As Integer, Sender As String) As Boolean
        Dim SI As MTAv3DataSet.SalesInvoiceRow = ds.SalesInvoice.FindByExStockNumber(StockNumber)
        If SI Is Nothing Then Return False
        Try
            Dim Report = LoadReportTemplate("SalesInvoice")
            Dim Invoice As New DataSet
            Invoice.Tables.Add(OneRowTable(SI))
            Dim PI As DataRow = ds.PurchaseInvoice.FindByStockNumber(StockNumber)
            If PI IsNot Nothing Then Invoice.Tables.Add(OneRowTable(PI))
            Report.SetDataSource(Invoice)
            SetInvoiceParameters(Report)
            Report.SetParameterValue("StockNumber", StockNumber)
            If InStr(Sender, "Email invoice") > 0 Then
                Dim PdfFile As String = My.Application.Info.DirectoryPath & "\Sales Invoice " & StockNumber & ".pdf"
                Report.ExportToDisk(CrystalDecisions.Shared.ExportFormatType.PortableDocFormat, PdfFile)
                Report.Dispose()
                MessageBox.Show("The sales invoice has been saved as " & PdfFile & " ready to attach to an email.", "Sales invoice for email.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                ShowReportWindow(Report, "Sales Invoice.")
            End If
            Return True
        Catch ex As Exception
            ReportFailed(ex, "m1-4120")
            Return False
        End Try
    End Function

    ''' <summary>One cash-book invoice (as saved) in the report viewer, addressed to InvoiceTo.</summary>
    Public Sub PrintCBInvoice(InvoiceNumber As Integer, InvoiceTo As String)
        Dim Invoice As MTAv3DataSet.CBInvoicesRow = ds.CBInvoices.FindByInvoiceNumber(InvoiceNumber)
        If Invoice Is Nothing Then Exit Sub
        Try
            Dim Report = LoadReportTemplate("CBInvoice")
            Report.SetDataSource(OneRowTable(Invoice))
            SetInvoiceParameters(Report)
            Report.SetParameterValue("InvoiceNumber", InvoiceNumber)
            Report.SetParameterValue("InvoiceTo", InvoiceTo)
            ShowReportWindow(Report, "Cashbook Invoice.")
        Catch ex As Exception
            ReportFailed(ex, "m1-4130")
        End Try
    End Sub

    ''' <summary>The list of cash-book invoices in the report viewer (CashBookInvoices.rpt, one template for GB and NI dealers).</summary>
    Public Sub PrintCashBookInvoices()
        Try
            DownloadReportGB("CashBookInvoices.rpt")
            Dim Report As New CrystalDecisions.CrystalReports.Engine.ReportDocument
            Report.FileName = "rassdk://" & My.Application.Info.DirectoryPath & "\Reports\CashBookInvoices.rpt"
            Report.SetDataSource(CType(ds.CBInvoices, DataTable))
            Report.SetParameterValue("CurrencySymbol", CurrencySymbol)
            ShowReportWindow(Report, "Cashbook Invoices")
        Catch ex As Exception
            ReportFailed(ex, "m1-4140")
        End Try
    End Sub

    ' The template Name.rpt from Reports, or for an NI dealer Namea.rpt fetched into ReportsNI.
    Private Function LoadReportTemplate(Name As String) As CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim Report As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        If mysettings.NIDealer Then
            DownloadReportNI(Name & "a.rpt")
            Report.FileName = "rassdk://" & My.Application.Info.DirectoryPath & "\ReportsNI\" & Name & "a.rpt"
        Else
            Report.FileName = "rassdk://" & My.Application.Info.DirectoryPath & "\Reports\" & Name & ".rpt"
        End If
        Return Report
    End Function

    ' A copy of the row's table holding that row only, so that the report shows that one record.
    Private Function OneRowTable(Row As DataRow) As DataTable
        Dim Copy As DataTable = Row.Table.Clone()
        Copy.ImportRow(Row)
        Return Copy
    End Function

    ' The dealer's details an invoice carries.
    Private Sub SetInvoiceParameters(Report As CrystalDecisions.CrystalReports.Engine.ReportDocument)
        Report.SetParameterValue("DealerName", mysettings.CompanyName)
        Report.SetParameterValue("CurrencySymbol", CurrencySymbol)
        Report.SetParameterValue("VATRegistrationNumber", If(mysettings.IsDealer_VATNumberNull, " ", mysettings.Dealer_VATNumber))
        Report.SetParameterValue("ShowReportHeadings", mysettings.IsShowReportHeadingsNull OrElse mysettings.ShowReportHeadings)
    End Sub

    ' Shows the report in the viewer window and disposes of both once it is closed.
    Private Sub ShowReportWindow(Report As CrystalDecisions.CrystalReports.Engine.ReportDocument, Caption As String)
        Using Viewer As New fmReport
            Viewer.Text = Caption
            Viewer.CrystalReportViewer1.ReportSource = Report
            Viewer.CrystalReportViewer1.Zoom(2)
            Viewer.Height = 745
            Viewer.Width = 938
            Viewer.ShowDialog()
        End Using
        Report.Dispose()
    End Sub

    ' A missing Crystal Reports runtime gets its own notice; any other error is shown and logged.
    Private Sub ReportFailed(ex As Exception, Reference As String)
        If InStr(ex.Message, "Could not load file or assembly 'CrystalDecisions.CrystalReports.Engine") > 0 Then
            NotifyCrystalReportsNotInstalled(ex.Message, "")
        Else
            MessageBox.Show(ex.Message, "Error printing report " & Reference, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            AddLogOnLine(ex.Message & " " & Reference & " Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End If
    End Sub
#End Region
#End Region

End Module
