' Looks up a part-exchange vehicle by registration through a web service and fills the form's PX
' fields from the JSON reply. It also builds a sales margin analysis for a stock item from its
' purchase invoice and can show it in an fmMargin dialog. In the analysis path,
' btnSalesAnalysis_Click calls ExStockSalesAnalysis, which calls the paragraph functions in order
' and joins their text. Those functions and the totals share form-level fields such as
' SellingPrice, BuyingPriceIncVAT, VATRate, CBMargins, WarrantyMargin, BaseNetMarginWithVAT,
' BaseNetMarginNoVAT and PI, so the order of calls decides which values each total reads.
Imports System.IO
Imports System.Drawing.Printing
Imports System.Text
Imports System.Data.SqlClient
Imports System.Windows
Imports System.Web
Imports LorroTec.fmMargin
Imports System.Web.Services
Imports LorroTec.fm1
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports CrystalDecisions
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.Windows.Forms
Imports LorroTec.MTAv3DataSet

Partial Public Class fmSI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sends an HTTP GET for the registration in tbPXReg and parses the JSON reply. Each PX control
    ''' it fills is tinted LemonChiffon so fetched values stand out. When the "dvla" body is
    ''' "MOTORCYCLE", most fields come from "dvla"/"vehicle"; otherwise they come from "mvris".
    ''' Every failure ends in a message box, and nothing is thrown to the caller.
    ''' </summary>
    Public Sub DoVehicleLookup()
        ' With no registration, no request is sent.
        If tbPXReg.Text = "" Then
            MessageBox.Show("A registration needs to be entered in order to continue with a lookup request.", "Registration required.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Dim DVLAVehicleRegstrationEnquiryServiceURL As String = ""
        'Create the URL for looking up the vehicle from DVLA.
        Try
            ' The registration text goes into the vrm query parameter exactly as typed.
            DVLAVehicleRegstrationEnquiryServiceURL = "https://jarvis.prod.cdlcloud.co.uk/jarvis-webapp/search?vrm=" & tbPXReg.Text & "&api_key=YOUR_API_KEY&secret_key=YOUR_SECRET_KEY&dealerCode=YOUR_DEALER_CODE&dealerName=YOUR_DEALER_NAME&dealerGroup=YOUR_DEALER_GROUP&dealerGroupCode=YOUR_DEALER_GROUP_CODE&dealerGroupType&mileage=&feedName=YOUR_FEED_NAME&versionNumber=1&userName=YOUR_USER_NAME&password=YOUR_PASSWORD"
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error creating URL for vehicle lookup.", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Dim request As Net.HttpWebRequest
        Try
            request = CType(Net.WebRequest.Create(DVLAVehicleRegstrationEnquiryServiceURL), Net.HttpWebRequest)

            Try
                request = CType(Net.WebRequest.Create(DVLAVehicleRegstrationEnquiryServiceURL), Net.HttpWebRequest)
                request.Method = "GET"
                ' 15000 ms is 15 seconds; after that, GetResponse throws and the lookup stops
                ' through the handler below.
                request.Timeout = 15000
            Catch ex As Exception
                MessageBox.Show("Registraton " & tbPXReg.Text & " was not found on the DVLA server.", "May be brand new unregistered or disposed of.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End Try
            Dim resp As Net.HttpWebResponse
            Try
                ' GetResponse throws on network errors and on non-success HTTP status codes, so
                ' both are reported as a registration not found, and the method returns.
                resp = CType(request.GetResponse, Net.HttpWebResponse)
            Catch ex As Exception
                MessageBox.Show("Registraton " & tbPXReg.Text & " was not found on the DVLA server.", "May be brand new unregistered or disposed of.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End Try
            If resp Is Nothing Then
                MessageBox.Show("Nothing found on the Vehicles Registration server.", "Error looking up vehicle details.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            Using Datastream As Stream = resp.GetResponseStream()
                If Datastream Is Nothing Then
                Else
                    Using sr As New StreamReader(Datastream, Encoding.UTF8)
                        Dim responseFromServer As String = sr.ReadToEnd()
                        ' A missing JSON property gives Nothing from the JObject indexer, so the
                        ' .ToString calls below throw NullReferenceException, which the outer
                        ' handler catches.
                        Dim FileJSON = JsonConvert.DeserializeObject(Of JObject)(responseFromServer)
                        Dim IsMotorbike As Boolean = False
                        ' The match is exact and case-sensitive, so only the body text
                        ' "MOTORCYCLE" switches to the motorcycle fields.
                        If FileJSON("result")("dvla")("vehicle")("body").ToString = "MOTORCYCLE" Then
                            IsMotorbike = True
                        Else
                            IsMotorbike = False
                        End If
                        If IsMotorbike Then
                            tbPXMake.Text = FileJSON("result")("dvla")("vehicle")("make").ToString
                        Else
                            tbPXMake.Text = FileJSON("result")("mvris")("make").ToString
                        End If
                        tbPXMake.BackColor = Color.LemonChiffon
                        If IsMotorbike Then
                            tbPXModel.Text = FileJSON("result")("dvla")("vehicle")("model").ToString
                        Else
                            tbPXModel.Text = FileJSON("result")("mvris")("vehicle_desc").ToString
                        End If
                        tbPXModel.BackColor = Color.LemonChiffon
                        If IsMotorbike Then
                            ' Both branches read the colour from the "dvla" vehicle object.
                            ComboBoxPXColour.Text = FileJSON("result")("dvla")("vehicle")("colour").ToString
                        Else
                            ComboBoxPXColour.Text = FileJSON("result")("dvla")("vehicle")("colour").ToString
                        End If
                        ComboBoxPXColour.BackColor = Color.LemonChiffon
                        If IsMotorbike Then
                            tbPXEngcc.Text = FileJSON("result")("dvla")("vehicle")("cc").ToString
                        Else
                            tbPXEngcc.Text = FileJSON("result")("mvris")("cc").ToString
                        End If
                        tbPXEngcc.BackColor = Color.LemonChiffon
                        If IsMotorbike Then
                            tbPXFuel.Text = FileJSON("result")("dvla")("vehicle")("fuel_type").ToString
                        Else
                            tbPXFuel.Text = FileJSON("result")("mvris")("fuel_type").ToString
                        End If
                        tbPXFuel.BackColor = Color.LemonChiffon
                        ' tbPXFuel is set a second time here. A non-motorcycle with fuel_delivery
                        ' "TURBO" and fuel_type "DIESEL" becomes "Turbo Diesel". With TURBO and
                        ' another fuel type, for example PETROL, the text keeps the value set
                        ' above, here "PETROL".
                        If IsMotorbike Then
                            tbPXFuel.Text = FileJSON("result")("dvla")("vehicle")("fuel_type").ToString
                        Else
                            If FileJSON("result")("mvris")("fuel_delivery").ToString = "TURBO" Then
                                If FileJSON("result")("mvris")("fuel_type").ToString = "DIESEL" Then
                                    tbPXFuel.Text = "Turbo Diesel"
                                End If
                            Else
                                tbPXFuel.Text = FileJSON("result")("mvris")("fuel_type").ToString
                            End If
                        End If
                        tbPXFuel.BackColor = Color.LemonChiffon
                        tbPXEngine.Text = FileJSON("result")("dvla")("vehicle")("engine_number").ToString
                        tbPXEngine.BackColor = Color.LemonChiffon
                        tbPXVIN.Text = FileJSON("result")("dvla")("vehicle")("vin").ToString
                        tbPXVIN.BackColor = Color.LemonChiffon
                        If IsMotorbike Then
                            tbPXGears.Text = "Not applicable"
                        Else
                            ' The gear count and transmission are combined, so gears_count 6 with
                            ' "AUTOMATIC" gives "6 AUTOMATIC". Any other transmission value gives
                            ' "6 MANUAL".
                            If FileJSON("result")("mvris")("transmission").ToString = "AUTOMATIC" Then
                                tbPXGears.Text = FileJSON("result")("mvris")("gears_count").ToString & " AUTOMATIC"
                            Else
                                tbPXGears.Text = FileJSON("result")("mvris")("gears_count").ToString & " MANUAL"
                            End If
                        End If
                        tbPXGears.BackColor = Color.LemonChiffon
                        If IsMotorbike Then
                            tbPXSeats.Text = FileJSON("result")("dvla")("vehicle")("seat_count").ToString
                        Else
                            tbPXSeats.Text = FileJSON("result")("mvris")("seat_count").ToString
                        End If
                        tbPXSeats.BackColor = Color.LemonChiffon
                        If IsMotorbike Then
                            ' Motorcycles always get a door count of "0".
                            tbPXDrs.Text = "0"
                        Else
                            tbPXDrs.Text = FileJSON("result")("mvris")("door_count").ToString
                        End If
                        tbPXDrs.BackColor = Color.LemonChiffon
                        ' The registration date is written as a long date string and also loaded
                        ' into dttmpkrPXDOR. The plate line below parses this text back with CDate
                        ' and passes it to m1.GetPlate.
                        tbPXDOR.Text = FormatDateTime(CDate(FileJSON("result")("dvla")("vehicle")("registration_date")), DateFormat.LongDate)
                        tbPXDOR.BackColor = Color.LemonChiffon
                        tbPXDOR.BringToFront()
                        tbPXDOR.Show()
                        'Set the date picker.
                        dttmpkrPXDOR.Value = CDate(FileJSON("result")("dvla")("vehicle")("registration_date")).Date()
                        tbPXPlate.Text = m1.GetPlate(CDate(tbPXDOR.Text))
                        tbPXPlate.BackColor = Color.LemonChiffon
                        Dim PreviousDispose As String, PreviousKeepers As String
                        ' An empty previous_dispose becomes "Not Available.". A previous_keepers
                        ' value of "0" becomes "No previous keepers.", and a count such as "2"
                        ' becomes "2 Previous Keepers.".
                        If FileJSON("result")("dvla")("keeper")("previous_dispose").ToString = "" Then
                            PreviousDispose = "Not Available."
                        Else
                            PreviousDispose = FormatDateTime(CDate(FileJSON("result")("dvla")("keeper")("previous_dispose")), DateFormat.LongDate) & "."
                        End If
                        If FileJSON("result")("dvla")("keeper")("previous_keepers").ToString = "0" Then
                            PreviousKeepers = "No previous keepers." & vbNewLine
                        Else
                            PreviousKeepers = FileJSON("result")("dvla")("keeper")("previous_keepers").ToString & " Previous Keepers." & vbNewLine
                        End If
                        Dim combinedinfo As String = ""
                        ' If any keeper or vehicle field used in this summary is missing, or a
                        ' date does not parse, the whole summary is replaced by "Additional
                        ' details not available.". The lookup does not stop, and the fields filled
                        ' above keep their values.
                        Try
                            combinedinfo = FileJSON("result")("dvla")("vehicle")("body").ToString & "." & vbNewLine
                            combinedinfo = combinedinfo & PreviousKeepers & "Current keeper start date: " & FormatDateTime(CDate(FileJSON("result")("dvla")("keeper")("start_date")), DateFormat.LongDate) & "." & vbNewLine & "Previous keeper disposed date: " & PreviousDispose & vbNewLine & "New vehicle registration certificate (V5c) date: " & FormatDateTime(CDate(FileJSON("result")("dvla")("keeper")("v5c_date")), DateFormat.LongDate) & vbNewLine
                            combinedinfo = combinedinfo & "CO2 Emission: " & FileJSON("result")("dvla")("vehicle")("co2").ToString & "."
                            ' Only a cherished_transfer value of "1" adds the cherished plate
                            ' line.
                            If FileJSON("result")("dvla")("vehicle")("cherished_transfer").ToString = "1" Then
                                combinedinfo = combinedinfo & vbNewLine & "Cherished number plate."
                            End If
                        Catch erri As Exception
                            combinedinfo = "Additional details not available."
                        End Try
                        tbPXReg.BackColor = Color.LemonChiffon
                        Me.RichTextBoxPXFetched.Text = combinedinfo
                        sr.Dispose()
                    End Using
                End If
                Datastream.Dispose()
            End Using
            resp.Dispose()
            ' Plays LookUpDone.wav from the application's startup folder once the fields have been
            ' filled.
            My.Computer.Audio.Play(Application.StartupPath & "\LookUpDone.wav")
        Catch ex As Exception : MessageBox.Show("Error looking up vehicle details.", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            MessageBox.Show(ex.Message & " An error has occurred on the Vehicles Registration server." & vbNewLine & "This maybe due to a network or server error or maybe because this registrion is for a newly issued registration or no longer registered. ", "Error looking up vehicle details.", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


    ''' <summary>
    ''' Runs only when lblStockNumber holds a number, and stores it in the shared StockNumber field.
    ''' The export state comes from CheckBoxExported, the dialog is always requested, and the
    ''' returned margin string is not used.
    ''' </summary>
    Private Sub btnSalesAnalysis_Click(sender As Object, e As EventArgs) Handles btnSalesAnalysis.Click
        If IsNumeric(lblStockNumber.Text) And lblStockNumber.Text <> "" Then
            StockNumber = CInt(lblStockNumber.Text)
        Else
            Exit Sub
        End If
        If CheckBoxExported.CheckState = CheckState.Checked Then
            ExStockSalesAnalysis(ShowMarginForm.DisplayMarginForm, Exported.IsExport, StockNumber)
        Else
            ExStockSalesAnalysis(ShowMarginForm.DisplayMarginForm, Exported.NotExported, StockNumber)
        End If
    End Sub
    ''' <summary>
    ''' Returns the overall margin as a currency string, or "" when it stops early. It first checks
    ''' the password gate, the selling price and the purchase invoice's SIV. It then resets the
    ''' shared margin fields and takes the export or non-export branch. Each branch builds the
    ''' explanation paragraphs in order, draws the margin grid, computes the total, shows the dialog
    ''' when asked, and disposes the form.
    ''' </summary>
    Public Function ExStockSalesAnalysis(ShowMarginForm As ShowMarginForm, IsExported As Exported, StockNumber As Integer) As String
        ' When the active control's text is "View Purchase Invoice", the password check is
        ' skipped. Otherwise, if fm1.CheckCBPasswordIsSet returns True, nothing is analysed. Any
        ' exception here, for example when there is no active control, is swallowed and the
        ' analysis goes on.
        Try
            If ActiveControl.Text = "View Purchase Invoice" Then
            Else
                If fm1.CheckCBPasswordIsSet Then
                    Return ""
                End If
            End If
        Catch ex As Exception
        End Try
        Dim PriceVATParagraphCounter As Integer = 0, CustomerParagraphCounter As Integer = 0, FinanceParagraphCounter As Integer = 0, ComissionParagraphCounter As Integer = 0

        Dim AnalysisString As String = ""

        If IsNumeric(lblSellingPrice.Text) And lblSellingPrice.Text <> "" Then
            SellingPrice = CDec(lblSellingPrice.Text)
        Else
            System.Windows.Forms.MessageBox.Show("A margin cannot be calculated without a selling price being entered.", "Unable to continue.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return ""
        End If
        ' PI is a shared field. It is replaced with the invoice for the label's stock number, and
        ' a missing invoice stops the analysis.
        If IsNumeric(lblStockNumber.Text) And lblStockNumber.Text <> "" Then
            PI = m1.ds.PurchaseInvoice.FindByStockNumber(CInt(lblStockNumber.Text))
            If PI Is Nothing Then
                MessageBox.Show("Purchase Invoice record not found.", "Unable to continue.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return ""
            End If
        End If
        ' SIV is the buying price that every margin below is measured from, so without it no
        ' figure can be produced.
        If PI.IsSIVNull Then
            MessageBox.Show("Margins cannot be set until the SIV price is entered.", "Unable to continue.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return ""
        End If

        ' These fields are reset so that values from an earlier analysis on this form do not carry
        ' into this one.
        BuyingPriceIncVAT = PI.SIV
        CBMargins = 0
        WarrantyMargin = 0
        VATRate = 0

        ' A stock number of 0 falls back to the one shown in lblStockNumber.
        If StockNumber = 0 Then
            If IsNumeric(lblStockNumber.Text) And lblStockNumber.Text <> "" Then
                StockNumber = CInt(lblStockNumber.Text)
            Else
                Return ""
            End If
        End If

        ' The checkbox overrides the IsExported argument, so the checkbox, not the caller, chooses
        ' the branch below.
        If CheckBoxExported.CheckState = CheckState.Checked Then
            IsExported = Exported.IsExport
        Else
            IsExported = Exported.NotExported
        End If

        If IsExported = Exported.IsExport Then
            Dim fmMargin As fmMargin = New fmMargin
            fmMargin.StockNumber = StockNumber
            fmMargin.SIV = BuyingPriceIncVAT
            ' A null trade price or retail price is shown as 0 on the margin form.
            fmMargin.Trade = If(PI.IsTradePriceNull, 0, PI.TradePrice)
            fmMargin.Retail = If(PI.IsPriceNull, 0, PI.Price)
            fmMargin.Text = "Sales analysis for stock number " & StockNumber.ToString & "."

            ' CBMargins takes the value returned by m1.GetInvoiceExVATTotalForStockNumber for this
            ' stock number. The export total below subtracts it.
            CBMargins = m1.GetInvoiceExVATTotalForStockNumber(StockNumber)

            ' The four paragraph texts are joined in this order. The export branch uses a
            ' different first-paragraph function from the non-export branch.
            fmMargin.lblExplanation.Text = CalculateVATQualifyingExemptExStockParagraphOneMargin(Me, StockNumber, BuyingPriceIncVAT, SellingPrice)
            fmMargin.lblExplanation.Text &= CalculateExStockParagraphTwoMargin(Me, StockNumber, Exported.IsExport, BuyingPriceIncVAT, SellingPrice)
            fmMargin.lblExplanation.Text &= CalculateExStockParagraphThreeMargin(Me, StockNumber, Exported.IsExport)
            fmMargin.lblExplanation.Text &= CalculateExStockParagraphFourMargin(Me, StockNumber, Exported.IsExport)

            AnalysisString = fmMargin.lblExplanation.Text
            ' The over-allowance comes from this stock number's invoice and is 0 when the invoice
            ' or the value is missing.
            PI = m1.ds.PurchaseInvoice.FindByStockNumber(StockNumber)
            Dim OverAllowance As Double = 0
            If PI Is Nothing Then
                OverAllowance = 0
            Else
                If PI.IsOverAllowanceNull Then
                    OverAllowance = 0
                Else
                    OverAllowance = PI.OverAllowance
                End If
            End If
            Try
                ' Export total = BaseNetMarginNoVAT + WarrantyMargin − CBMargins − OverAllowance.
                ' For example, 1500 + 100 − 200 − 50 = 1350, formatted with 2 decimals, a leading
                ' digit, a minus sign instead of parentheses for negatives, and digit grouping.
                fmMargin.DrawMarginGrid(StockNumber.ToString, FormatCurrency(BaseNetMarginNoVAT + WarrantyMargin - CBMargins - OverAllowance, 2, TriState.True, TriState.False, TriState.True))
                fmMargin.ColourMarginGrid()
            Catch ex As Exception
                ' A failure to draw or colour the grid is only logged, so the dialog still opens
                ' and a margin is still returned.
                m1.AddLogOnLine("fmMargin-859 Version:" & My.Application.Info.Version.ToString & " " & ex.Message, ex.ToString, m1.LogCode.CodeError, 0)
            End Try
            fmMargin.OverallMarginString = FormatCurrency(BaseNetMarginNoVAT + WarrantyMargin - CBMargins - OverAllowance, 2, TriState.True, TriState.False, TriState.True)

            ' With DisplayMarginForm the dialog is modal and blocks until closed. Otherwise the
            ' margin is computed without any UI and returned.
            If ShowMarginForm = ShowMarginForm.DisplayMarginForm Then
                fmMargin.ShowDialog()
            End If
            Dim OverallMargin As String = fmMargin.OverallMarginString
            fmMargin.Dispose()
            Return OverallMargin
        Else
            Dim fmMargin As fmMargin = New fmMargin
            Dim ExStockNumber As Integer

            fmMargin.StockNumber = StockNumber
            fmMargin.SIV = BuyingPriceIncVAT
            fmMargin.Trade = If(PI.IsTradePriceNull, 0, PI.TradePrice)
            fmMargin.Retail = If(PI.IsPriceNull, 0, PI.Price)
            fmMargin.Text = "Sales analysis for stock number " & StockNumber.ToString & "."

            CBMargins = m1.GetInvoiceExVATTotalForStockNumber(StockNumber)

            fmMargin.lblExplanation.Text = CalculateExStockParagraphOneMargin(Me, StockNumber)
            fmMargin.lblExplanation.Text &= CalculateExStockParagraphTwoMargin(Me, StockNumber, Exported.NotExported, BuyingPriceIncVAT, SellingPrice)
            fmMargin.lblExplanation.Text &= CalculateExStockParagraphThreeMargin(Me, StockNumber, Exported.NotExported)
            fmMargin.lblExplanation.Text &= CalculateExStockParagraphFourMargin(Me, StockNumber, Exported.NotExported)

            ' With no sales invoice for this stock number, the form is disposed and "" is
            ' returned, even though the paragraphs were already built.
            Dim iSI As SalesInvoiceRow = m1.ds.SalesInvoice.FindByExStockNumber(StockNumber)
            If iSI Is Nothing Then
                fmMargin.Dispose()
                Return ""
            Else
                ExStockNumber = iSI.PXVehicle_StockNumber
            End If

            ' In this branch the over-allowance is read from the invoice of the part-exchange
            ' vehicle's stock number taken from the sales invoice, not from this stock item's
            ' invoice.
            PI = m1.ds.PurchaseInvoice.FindByStockNumber(ExStockNumber)
            Dim OverAllowance As Decimal
            If PI Is Nothing Then
                OverAllowance = 0
            Else
                If PI.IsOverAllowanceNull Then
                    OverAllowance = 0
                Else
                    OverAllowance = CDec(PI.OverAllowance)
                End If
            End If

            AnalysisString = FormatCurrency(BaseNetMarginNoVAT + WarrantyMargin - CBMargins - OverAllowance, 2, TriState.True, TriState.False, TriState.True)

            Try
                ' Non-export total = BaseNetMarginWithVAT + CBMargins + m1.FinalWarrantyMargin −
                ' OverAllowance. CBMargins is added here but subtracted in the export branch. For
                ' example, 800 + 200 + 0 − 50 = 950.
                fmMargin.DrawMarginGrid(StockNumber.ToString, FormatCurrency(BaseNetMarginWithVAT + CBMargins + m1.FinalWarrantyMargin - OverAllowance, 2, TriState.True, TriState.False, TriState.True))
                fmMargin.ColourMarginGrid()
            Catch ex As Exception
                m1.AddLogOnLine("fmMargin-859 Version:" & My.Application.Info.Version.ToString & " " & ex.Message, ex.ToString, m1.LogCode.CodeError, 0)
            End Try

            If ShowMarginForm = ShowMarginForm.DisplayMarginForm Then
                ' This runs before the warranty check below.
                CalculateExStockParagraphFourMargin(Me, StockNumber, Exported.NotExported)
            End If
            ' The warranty is found by the text in combobxWarranty. No match sets
            ' FinalWarrantyMargin to 0. A dealer price below the dealer cost sets it to
            ' WarrantyMargin, and otherwise it keeps its earlier value. The grid above was drawn
            ' before this update, while the string below uses the updated value.
            Dim WarrantyRow As WarrantyRow = m1.ds.Warranty.FindByWarrantyType(combobxWarranty.Text)
            If WarrantyRow Is Nothing Then
                m1.FinalWarrantyMargin = 0
            Else
                If WarrantyRow.DealerPrice < WarrantyRow.DealerCost Then
                    m1.FinalWarrantyMargin = WarrantyMargin
                End If
            End If

            fmMargin.OverallMarginString = FormatCurrency(BaseNetMarginWithVAT + CBMargins + m1.FinalWarrantyMargin - OverAllowance, 2, TriState.True, TriState.False, TriState.True)
            If ShowMarginForm = ShowMarginForm.DisplayMarginForm Then
                fmMargin.ShowDialog()
            End If
            Dim OverallMargin As String = fmMargin.OverallMarginString
            fmMargin.Dispose()
            Return OverallMargin
        End If
    End Function
    ''' <summary>
    ''' Builds the first explanation paragraph for a non-exported stock item. It reads the form's
    ''' own labels and checkboxes rather than its SIfm and ExstockNumber parameters. As it runs, it
    ''' sets SellingPrice, PI, BuyingPriceIncVAT, VATRate, IsExported and VATAmount, plus one
    ''' base-margin field. It returns "" when the selling price, the stock number or the invoice is
    ''' missing.
    ''' </summary>
    Public Function CalculateExStockParagraphOneMargin(SIfm As fmSI, ExstockNumber As Integer) As String
        Dim DetailsString As String = ""

        If IsNumeric(lblSellingPrice.Text) And lblSellingPrice.Text <> "" Then
            SellingPrice = CDec(lblSellingPrice.Text)
        Else
            Return ""
        End If
        If IsNumeric(lblStockNumber.Text) And lblStockNumber.Text <> "" Then
            PI = m1.ds.PurchaseInvoice.FindByStockNumber(CInt(lblStockNumber.Text))
        Else
            Return ""
        End If
        If PI Is Nothing Then
            Return ""
        End If
        BuyingPriceIncVAT = PI.SIV

        ' A negative margin skips VAT entirely. For example, a sale at 9000 against an SIV of 9500
        ' gives −500, stored in BaseNetMarginWithVAT.
        If SellingPrice - BuyingPriceIncVAT < 0 Then
            DetailsString = "The base net margin figure for this vehicle is derived from the sale price (" & FormatCurrency(SellingPrice, 2, TriState.True, TriState.False, TriState.True) & ") less the SIV value (" & FormatCurrency(BuyingPriceIncVAT, 2, TriState.True, TriState.False, TriState.True) & ") which gives a negative margin of " & FormatCurrency(SellingPrice - BuyingPriceIncVAT, 2, TriState.True, TriState.False, TriState.True) & " and which therefore is not subject to VAT and so the net base margin is simply " & FormatCurrency(SellingPrice - BuyingPriceIncVAT, 2, TriState.True, TriState.False, TriState.True) & "."
            BaseNetMarginWithVAT = SellingPrice - BuyingPriceIncVAT
            Return DetailsString
        End If


        ' Export sets the VAT rate to 0, which leads to the zero-rated paragraph. Otherwise the
        ' rate is the one m1.GetVATRateFromCategory returns for "Vehicle Payments Outstanding".
        If CheckBoxExported.CheckState = CheckState.Checked Then
            VATRate = 0
            IsExported = Exported.IsExport
        Else
            VATRate = m1.GetVATRateFromCategory("Vehicle Payments Outstanding")
            IsExported = Exported.NotExported
        End If

        If VATRate > 0 Then
            ' The margin is passed as a VAT-inclusive amount. For example, 10000 − 8800 = 1200 is
            ' passed with the rate, and the base margin is 1200 less the VAT amount returned.
            VATAmount = m1.GetVATAmountFromIncVATAmount(SellingPrice - BuyingPriceIncVAT, VATRate)

            ' The qualifying and non-qualifying paths compute the same figure and differ only in
            ' wording. The closing figure uses FormatCurrency with −1 digits, so the number of
            ' decimals follows the regional settings.
            If CheckBoxVATQualifying.CheckState = CheckState.Checked Then
                DetailsString = "The base net margin figure for this VAT qualifying vehicle is derived from the sale price (" & FormatCurrency(SellingPrice, 2, TriState.True, TriState.False, TriState.True) & ") less the SIV value (" & FormatCurrency(BuyingPriceIncVAT, 2, TriState.True, TriState.False, TriState.True) & ") which gives a margin of " & FormatCurrency(SellingPrice - BuyingPriceIncVAT, 2, TriState.True, TriState.False, TriState.True) & " from which VAT at " & FormatNumber(VATRate, 2, TriState.True, TriState.False, TriState.True) & "% (" & FormatCurrency(VATAmount, 2, TriState.True, TriState.False, TriState.True) & ") is deducted to give a net base margin of " & FormatCurrency(SellingPrice - BuyingPriceIncVAT - VATAmount, -1)
                BaseNetMarginWithVAT = SellingPrice - BuyingPriceIncVAT - VATAmount
            Else
                DetailsString = "The base net margin figure for this non-VAT qualifying vehicle is derived from the sale price (" & FormatCurrency(SellingPrice, 2, TriState.True, TriState.False, TriState.True) & ") less the SIV value (" & FormatCurrency(BuyingPriceIncVAT, 2, TriState.True, TriState.False, TriState.True) & ") which gives a margin of " & FormatCurrency(SellingPrice - BuyingPriceIncVAT, 2, TriState.True, TriState.False, TriState.True) & " from which VAT at " & FormatNumber(VATRate, 2, TriState.True, TriState.False, TriState.True) & "% (" & FormatCurrency(VATAmount, 2, TriState.True, TriState.False, TriState.True) & ") is deducted to give a net base margin of " & FormatCurrency(SellingPrice - BuyingPriceIncVAT - VATAmount, -1)
                BaseNetMarginWithVAT = SellingPrice - BuyingPriceIncVAT - VATAmount
            End If
        Else
            ' Only this path writes BaseNetMarginNoVAT; the negative and VAT paths write
            ' BaseNetMarginWithVAT instead.
            DetailsString = "The base net margin figure for this VAT zero rated vehicle is derived from the sale price (" & FormatCurrency(SellingPrice, 2, TriState.True, TriState.False, TriState.True) & ") less the SIV value (" & FormatCurrency(BuyingPriceIncVAT, 2, TriState.True, TriState.False, TriState.True) & ") and because this is a VAT Zero Rated vehicle the base net margin is simply the difference between the buying price and the selling price, i.e., " & FormatCurrency(SellingPrice - BuyingPriceIncVAT, 2, TriState.True, TriState.False, TriState.True)
            BaseNetMarginNoVAT = SellingPrice - BuyingPriceIncVAT
        End If

        Return DetailsString
    End Function
End Class
