' Fills the vehicle section of the fmPI form from a remote registration lookup, and works out an
' in-stock margin for a stock number. DoVehicleLookup sends the registration typed in
' tbRegistration as a GET query and parses the JSON reply with Newtonsoft. It copies each field
' into a form control, preferring the result.mvris value and falling back to result.dvla.vehicle
' when the mvris key is absent. Each field is filled in its own Try block, so a missing or
' unparsable value leaves that control as it was and the lookup goes on. GetInStockMargin reads a
' PurchaseInvoice row from the ds dataset and takes SIV, VAT, over-allowance and invoiced purchase
' costs off the retail or trade price.
Imports System.Windows.Forms
Imports System.IO
Imports System.Drawing.Printing
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports System.Net
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Text


Partial Public Class fmPI
    Inherits System.Windows.Forms.Form

    Public Sub DoVehicleLookup()
        ' Looks up vehicle using DVLA full vehicle information

        If tbRegistration.Text = "" Then
            MessageBox.Show("A registration needs to be entered in order to continue with a lookup request.", "Registration required.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return
        End If

        Dim url As String = ""
        Try
            ' The typed registration is appended unchanged as the vrm query value; every other
            ' query parameter is fixed in the string.
            url = "https://jarvis.prod.cdlcloud.co.uk/jarvis-webapp/search?vrm=" & tbRegistration.Text & "&api_key=API_KEY_PLACEHOLDER&secret_key=SECRET_KEY_PLACEHOLDER&dealerCode=DEALER_CODE_PLACEHOLDER&dealerName=DEALER_NAME_PLACEHOLDER&dealerGroup=DEALER_GROUP_PLACEHOLDER&dealerGroupCode=DEALER_GROUP_CODE_PLACEHOLDER&dealerGroupType&mileage=&feedName=FEED_NAME_PLACEHOLDER&versionNumber=1&userName=USER_NAME_PLACEHOLDER&password=PASSWORD_PLACEHOLDER"

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error creating URL for vehicle lookup.", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Try
            Dim request As HttpWebRequest = WebRequest.Create(url)
            Dim response As HttpWebResponse
            Try
                request = WebRequest.Create(url)
                request.Method = "GET"
                ' Timeout is in milliseconds, so the request gives up after 15 seconds, and the
                ' timeout surfaces as an exception from GetResponse below.
                request.Timeout = 15000
            Catch ex As Exception
                MessageBox.Show("Registraton " & tbRegistration.Text & " was not found on the DVLA server.", "May be brand new unregistered or disposed of.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return
            End Try

            Try
                ' GetResponse throws a WebException for HTTP error status codes as well as for
                ' timeouts and network failures, so all of these show the same not-found message
                ' and end the lookup.
                response = request.GetResponse
            Catch ex As Exception
                MessageBox.Show("Registraton " & tbRegistration.Text & " was not found on the DVLA server.", "May be brand new unregistered or disposed of.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return
            End Try


            If response Is Nothing Then
                MessageBox.Show("Nothing found on the Vehicles Registration server.", "Error looking up vehicle details.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

            Using dataStream As Stream = response.GetResponseStream()
                If Not dataStream Is Nothing Then
                    Using reader As New StreamReader(dataStream, Encoding.UTF8)
                        Dim responseFromServer As String = reader.ReadToEnd()

                        ' A reply that is not a JSON object makes this throw, which goes to the
                        ' outer Catch with no control changed.
                        Dim jsonFull As JObject = JsonConvert.DeserializeObject(Of JObject)(responseFromServer)

                        ' This read is outside any inner Try: if result, dvla, vehicle or body is
                        ' missing, the indexer chain throws and the outer Catch ends the lookup
                        ' before any control is filled.
                        Dim bodyText As String = jsonFull("result")("dvla")("vehicle")("body").ToString

                        Dim tcText As String
                        Dim prevDispDate As String
                        Dim prevKeepers As String

                        ' Each field follows the same pattern. A JObject returns Nothing for an
                        ' absent key, so IsNothing tests only the last key in the chain. If
                        ' result.mvris itself is absent, the next indexer throws, the empty Catch
                        ' swallows it, and the control keeps its old text without trying the dvla
                        ' fallback.
                        Try
                            If IsNothing(jsonFull("result")("mvris")("make")) Then
                                tbMake.Text = jsonFull("result")("dvla")("vehicle")("make").ToString
                            Else
                                tbMake.Text = jsonFull("result")("mvris")("make").ToString
                            End If
                        Catch ex As Exception
                        End Try
                        ' The highlight marks the field as touched by the lookup and is set even
                        ' when the Try above left the box unchanged.
                        tbMake.BackColor = Color.LemonChiffon

                        Try
                            If IsNothing(jsonFull("result")("mvris")("vehicle_desc")) Then
                                tbModel.Text = jsonFull("result")("dvla")("vehicle")("model").ToString
                            Else
                                tbModel.Text = jsonFull("result")("mvris")("vehicle_desc").ToString
                            End If
                        Catch ex As Exception
                        End Try
                        tbModel.BackColor = Color.LemonChiffon

                        Try
                            If IsNothing(jsonFull("result")("mvris")("colour")) Then
                                cboxColour.Text = jsonFull("result")("dvla")("vehicle")("colour").ToString
                            Else
                                cboxColour.Text = jsonFull("result")("mvris")("colour").ToString
                            End If
                        Catch ex As Exception
                        End Try
                        cboxColour.BackColor = Color.LemonChiffon

                        Try
                            If IsNothing(jsonFull("result")("mvris")("cc")) Then
                                tbEngcc.Text = jsonFull("result")("dvla")("vehicle")("cc").ToString
                            Else
                                tbEngcc.Text = jsonFull("result")("mvris")("cc").ToString
                            End If
                        Catch ex As Exception
                        End Try
                        tbEngcc.BackColor = Color.LemonChiffon

                        ' With mvris data, fuel_delivery "TURBO" and fuel_type "DIESEL" give
                        ' "Turbo Diesel", "TURBO" with any other fuel type takes the dvla value,
                        ' and any other delivery keeps the mvris fuel type. If mvris has fuel_type
                        ' but no fuel_delivery, ToString on Nothing throws and tbFuel is left
                        ' unchanged.
                        Try
                            If IsNothing(jsonFull("result")("mvris")("fuel_type")) Then
                                tbFuel.Text = jsonFull("result")("dvla")("vehicle")("fuel_type").ToString
                            Else
                                ' For Audi A4 TDI it comes back in mvris all wrong so reject and get from dvla.
                                If jsonFull("result")("mvris")("fuel_delivery").ToString = "TURBO" Then
                                    If jsonFull("result")("mvris")("fuel_type").ToString = "DIESEL" Then
                                        tbFuel.Text = "Turbo Diesel"
                                    Else
                                        tbFuel.Text = jsonFull("result")("dvla")("vehicle")("fuel_type").ToString
                                    End If
                                Else
                                    tbFuel.Text = jsonFull("result")("mvris")("fuel_type").ToString
                                End If
                            End If
                        Catch ex As Exception
                        End Try
                        tbFuel.BackColor = Color.LemonChiffon

                        Try
                            If IsNothing(jsonFull("result")("mvris")("engine_number")) Then
                                tbEngineNo.Text = jsonFull("result")("dvla")("vehicle")("engine_number").ToString
                            Else
                                tbEngineNo.Text = jsonFull("result")("mvris")("engine_number").ToString
                            End If
                        Catch ex As Exception
                        End Try
                        tbEngineNo.BackColor = Color.LemonChiffon

                        Try
                            If IsNothing(jsonFull("result")("mvris")("vin")) Then
                                tbChassisNo.Text = jsonFull("result")("dvla")("vehicle")("vin").ToString
                            Else
                                tbChassisNo.Text = jsonFull("result")("mvris")("vin").ToString
                            End If
                        Catch ex As Exception
                        End Try
                        tbChassisNo.BackColor = Color.LemonChiffon

                        ' Gears come only from mvris: a gears_count of "6" with transmission
                        ' "AUTOMATIC" gives "6 GEARS AUTOMATIC", any other transmission value
                        ' gives "6 GEARS MANUAL", and no gears_count gives "N/A".
                        Try
                            If IsNothing(jsonFull("result")("mvris")("gears_count")) Then
                                tbGears.Text = "N/A"
                            Else
                                If jsonFull("result")("mvris")("transmission").ToString = "AUTOMATIC" Then
                                    tbGears.Text = jsonFull("result")("mvris")("gears_count").ToString & " GEARS AUTOMATIC"
                                Else
                                    tbGears.Text = jsonFull("result")("mvris")("gears_count").ToString & " GEARS MANUAL"
                                End If
                            End If
                        Catch ex As Exception
                        End Try
                        tbGears.BackColor = Color.LemonChiffon

                        Try
                            If IsNothing(jsonFull("result")("mvris")("seat_count")) Then
                                ' The dvla fallback treats a seat count of "0" as unknown and
                                ' shows "N/A"; an mvris count is shown as it comes, including "0".
                                If jsonFull("result")("dvla")("vehicle")("seat_count").ToString = "0" Then
                                    tbSeats.Text = "N/A"
                                Else
                                    tbSeats.Text = jsonFull("result")("dvla")("vehicle")("seat_count").ToString
                                End If
                            Else
                                tbSeats.Text = jsonFull("result")("mvris")("seat_count").ToString
                            End If
                        Catch ex As Exception
                        End Try
                        tbSeats.BackColor = Color.LemonChiffon

                        Try
                            If IsNothing(jsonFull("result")("mvris")("door_count")) Then
                                ' Doors have no dvla fallback; without an mvris door_count the box
                                ' gets "0".
                                tbDrs.Text = "0"
                            Else
                                tbDrs.Text = jsonFull("result")("mvris")("door_count").ToString
                            End If
                        Catch ex As Exception
                        End Try
                        tbDrs.BackColor = Color.LemonChiffon

                        Try
                            If IsNothing(jsonFull("result")("mvris")("registration_date")) Then
                                ' CDate converts the JSON value using the current culture, and
                                ' FormatDateTime with LongDate renders it in the system's long
                                ' date format.
                                tbRegDateCover.Text = FormatDateTime(CDate(jsonFull("result")("dvla")("vehicle")("registration_date")), DateFormat.LongDate)
                            Else
                                tbRegDateCover.Text = FormatDateTime(CDate(jsonFull("result")("mvris")("registration_date")), DateFormat.LongDate)
                            End If
                        Catch ex As Exception
                        End Try
                        tbRegDateCover.BackColor = Color.LemonChiffon
                        ' The cover textbox is brought to the front and shown, so its formatted
                        ' date is drawn on top of any overlapping control.
                        tbRegDateCover.BringToFront()
                        tbRegDateCover.Show()

                        Try
                            If IsNothing(jsonFull("result")("mvris")("registration_date")) Then
                                dtpkrDateReg.Value = CDate(jsonFull("result")("dvla")("vehicle")("registration_date")).Date
                            Else
                                dtpkrDateReg.Value = CDate(jsonFull("result")("mvris")("registration_date")).Date
                            End If
                            ' GetPlate is given the date parsed back from the cover textbox's
                            ' long-date text, not the picker value, so it relies on the block
                            ' above having set that text; if this parse fails, tbPlate keeps its
                            ' old value.
                            tbPlate.Text = GetPlate(CDate(tbRegDateCover.Text))
                        Catch ex As Exception
                        End Try
                        tbPlate.BackColor = Color.LemonChiffon

                        prevDispDate = ""

                        Try
                            ' An empty previous_dispose string becomes "Not Available."; if the
                            ' key is missing, ToString throws and prevDispDate stays "", so that
                            ' summary line ends right after the colon.
                            If jsonFull("result")("dvla")("keeper")("previous_dispose").ToString = "" Then
                                prevDispDate = "Not Available."
                            Else
                                prevDispDate = FormatDateTime(CDate(jsonFull("result")("dvla")("keeper")("previous_dispose")), DateFormat.LongDate) & "."
                            End If
                        Catch ex As Exception
                        End Try

                        prevKeepers = ""
                        tcText = ""

                        Try
                            ' A count of "0" reads "No previous keepers." and "3" reads "3
                            ' Previous Keepers."; if the key is missing, prevKeepers stays "" and
                            ' that line drops out of the summary.
                            If jsonFull("result")("dvla")("keeper")("previous_keepers").ToString = "0" Then
                                prevKeepers = "No previous keepers." & vbCrLf
                            Else
                                prevKeepers = jsonFull("result")("dvla")("keeper")("previous_keepers").ToString & " Previous Keepers." & vbCrLf
                            End If

                        Catch ex As Exception
                        End Try

                        ' The summary puts body, keepers, current keeper start date, disposal
                        ' date, V5c date and CO2 on separate lines. A missing or unparsable body,
                        ' start_date, v5c_date, co2 or cherished_transfer value throws inside this
                        ' Try, so the whole text becomes the fallback sentence, even if it was
                        ' already built.
                        Try
                            tcText = jsonFull("result")("dvla")("vehicle")("body").ToString & "." & vbCrLf _
                                & prevKeepers _
                                & "Current keeper start date: " & FormatDateTime(CDate(jsonFull("result")("dvla")("keeper")("start_date")), DateFormat.LongDate) & "." & vbCrLf _
                                & "Previous keeper disposed date: " & prevDispDate & vbCrLf _
                                & "New vehicle registration certificate (V5c) date: " & FormatDateTime(CDate(jsonFull("result")("dvla")("keeper")("v5c_date")), DateFormat.LongDate) & vbCrLf _
                                & "CO2 Emission: " & jsonFull("result")("dvla")("vehicle")("co2").ToString & "."
                            ' "1" adds a final "Cherished number plate." line; any other value
                            ' adds nothing.
                            If jsonFull("result")("dvla")("vehicle")("cherished_transfer").ToString = "1" Then
                                tcText = tcText & vbCrLf & "Cherished number plate."
                            End If

                        Catch ex As Exception
                            tcText = "Additional details not available."
                        End Try
                        tbRegistration.BackColor = Color.LemonChiffon
                        RichTextBoxFetched.BackColor = Color.LemonChiffon
                        ' This replaces the rich text box's content instead of appending to it.
                        RichTextBoxFetched.Text = tcText

                        reader.Dispose()
                    End Using
                End If
                dataStream.Dispose()
            End Using
            response.Dispose()
            ' The sound plays only when the lookup gets this far, and it runs inside the outer
            ' Try, so an exception here is reported by the same Catch as a lookup failure.
            My.Computer.Audio.Play(Application.StartupPath & "\LookUpDone.wav")
        Catch ex As Exception
            ' Any exception not handled by an inner block, such as unparsable JSON or a missing
            ' body value, ends here; the first box shows a generic notice and the second adds the
            ' exception message.
            MessageBox.Show("Error looking up vehicle details.", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            MessageBox.Show(ex.Message & " An error has occurred on the Vehicles Registration server." & vbCrLf & "This maybe due to a network or server error or maybe because this registrion is for a newly issued registration or no longer registered. ", "Error looking up vehicle details.", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnVATQualifyingHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Process.Start hands the address to the shell, which opens it with the system's default
        ' handler.
        System.Diagnostics.Process.Start("www.dealer-help.example/VAT.htm")
    End Sub

    ''' <summary>
    ''' Returns 0 when no PurchaseInvoice row matches StockNumber. Otherwise it returns the price
    ''' less SIV, less VAT on (price minus SIV), less over-allowance, less the ex-VAT invoice total;
    ''' null columns count as 0.
    ''' </summary>
    Public Function GetInStockMargin(ByVal StockNumber As Integer, ByVal IsRetail As Boolean) As Decimal
        Dim zrow As MTAv3DataSet.PurchaseInvoiceRow = ds.PurchaseInvoice.FindByStockNumber(StockNumber)
        Dim currentSIV As Decimal
        Dim currentTradeVAT As Decimal
        Dim currentPrice As Decimal
        ' OverAllowance is held as Double and converted with CDec only at the final subtraction.
        Dim currentOverAllowance As Double
        Dim currentPurchaseCosts As Decimal

        If zrow Is Nothing Then Return 0

        If zrow.IsSIVNull Then
            currentSIV = 0
        Else
            currentSIV = zrow.SIV
        End If

        ' True takes the retail Price column; False takes TradePrice.
        If IsRetail = True Then
            If zrow.IsPriceNull Then
                currentPrice = 0
            Else
                currentPrice = zrow.Price
            End If
        Else
            If zrow.IsTradePriceNull Then
                currentPrice = 0
            Else
                currentPrice = zrow.TradePrice
            End If
        End If

        If zrow.IsOverAllowanceNull Then
            currentOverAllowance = 0
        Else
            currentOverAllowance = zrow.OverAllowance
        End If

        ' This assigns the VATRate variable declared outside this method, so code that reads it
        ' later sees the rate for this category.
        VATRate = CDbl(GetVATRateFromCategory("Vehicle Payments Outstanding"))

        ' VAT is taken only on the gap between selling price and SIV, passed as a VAT-inclusive
        ' amount; a price below SIV passes a negative gap as it is.
        currentTradeVAT = GetVATAmountFromIncVATAmount(currentPrice - currentSIV, VATRate)

        currentPurchaseCosts = GetInvoiceExVATTotalForStockNumber(StockNumber)
        ' Example: with price 10000 and SIV 7000, the helper gets 3000. If it returns 500, and the
        ' over-allowance is 200 and invoice costs are 300, the margin is 10000 - 7000 - 500 - 200
        ' - 300 = 2000.
        Return currentPrice - currentSIV - currentTradeVAT - CDec(currentOverAllowance) - currentPurchaseCosts

    End Function


End Class
