Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class fm1
    Inherits System.Windows.Forms.Form

    Private Sub radbtnVAT_CheckedChanged(sender As Object, e As EventArgs) Handles radbtnVAT.CheckedChanged
        Dim VATReturnFileName As String



        ' need to make filename variable as date is the only thing that changes
        VATReturnFileName = My.Computer.FileSystem.SpecialDirectories.Temp & "\" & "VAT_Return " & FormatDateTime(Today, DateFormat.LongDate) & ".txt"

        ' The unchecking done at the end of this handler raises the event again. This exit stops
        ' that second call from opening the dialog again.
        If radbtnVAT.Checked = False Then Exit Sub
        Try
            ' If authorisation fails, the handler leaves without clearing the button. An exception
            ' from the check is only logged, and the flow goes on to the password check.
            If CheckAuthorisations(mysettings.Dealer_ID) = False Then Exit Sub
        Catch ex As Exception
            AddLogOnLine(ex.Message & " Error on CheckAuthorisations fm1-9524 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try
        ' When the password check returns True, the button is cleared and no report is shown.
        If CheckCBPasswordIsSet() = True Then
            radbtnVAT.Checked = False
            Exit Sub
        End If

        Dim SelectDateRange As New fmSelectDateRange

        SelectDateRange.dtTo.Value = Today.Date
        ' dtFrom is moved three months back from its own current value, not from dtTo. The default
        ' range therefore ends today and starts three calendar months before whatever the picker
        ' held when the form was created.
        SelectDateRange.dtFrom.Value = DateAdd(DateInterval.Month, -3, SelectDateRange.dtFrom.Value).Date

        SelectDateRange.ToolStripStatusLabel1.Text = "A 3 month period selected by default."
        If SelectDateRange.ShowDialog = DialogResult.OK Then
            Me.Cursor = Cursors.WaitCursor
            ' For NI dealers SetGNtoNIasZero runs before the report is loaded, so the report reads
            ' ds after that call.
            If mysettings.NIDealer Then
                SetGNtoNIasZero()
            End If

            Me.Refresh()
            Dim VATCryRpt As New ReportDocument
            Dim VATt As New fmReport
            Try
                With VATt
                    .Cursor = Cursors.WaitCursor
                    .Text = "VAT Report."
                    ' A null NIDealer flag is turned into False so the branch below can read it.
                    If mysettings.IsNIDealerNull Then
                        mysettings.NIDealer = False
                    End If
                    If mysettings.NIDealer Then
                        DownloadReportNI("NIDealerVATa.rpt")
                        VATCryRpt.FileName = "rassdk://" & My.Application.Info.DirectoryPath & "\ReportsNI\NIDealerVATa.rpt"
                    Else
                        DownloadReportGB("VAT.rpt")
                        VATCryRpt.FileName = "rassdk://" & My.Application.Info.DirectoryPath & "\Reports\VAT.rpt"
                    End If

                    VATCryRpt.SetDataSource(ds)
                    VATCryRpt.SetParameterValue("FromDate", SelectDateRange.dtFrom.Value.Date)
                    ' VATFromDate and VATToDate are form-level fields. SubmitMTDVATReturn writes
                    ' them into the JSON start and end fields, so they must be set here before any
                    ' submission.
                    VATFromDate = SelectDateRange.dtFrom.Value.Date
                    VATCryRpt.SetParameterValue("ToDate", SelectDateRange.dtTo.Value.Date)
                    VATToDate = SelectDateRange.dtTo.Value.Date
                    VATCryRpt.SetParameterValue("CurrencySymbol", CurrencySymbol)
                    .CrystalReportViewer1.ReportSource = VATCryRpt
                    .CrystalReportViewer1.ShowZoomButton = True
                    .CrystalReportViewer1.Zoom(2)
                    .Height = 745
                    .Width = 938
                    Try
                        ' An "Out of memory" failure while showing the viewer is logged and then
                        ' ends the whole application with End. Any other failure here is swallowed
                        ' after the report is disposed, and the code still goes on to the
                        ' submission prompt.
                        .ShowDialog()
                    Catch exShowDialog As Exception
                        VATCryRpt.Dispose()
                        If InStr(exShowDialog.Message, "Out of memory") > 0 Then
                            AddLogOnLine(exShowDialog.Message & " Out of memory when printing VAT Report", exShowDialog.ToString, LogCode.CodeError, 0)
                            End
                        End If
                    End Try


                    .Cursor = Cursors.Default
                    radbtnStockBook.Checked = False

                    ' check if user wants to submit this VAT return
                    If MessageBox.Show("Do you want to submit this VAT data to HMRC ('Make Tax Digital')?" & vbCrLf & vbCrLf & "PLEASE BE ADVISED: " & vbCrLf & vbCrLf & "You need to be registered as a user of the MTD service and will need a confirmation email from HMRC (takes at least 72 hours) before you can use this HMRC service." & vbCrLf & vbCrLf & "When you submit this VAT information you are making a legal declaration that the information Is true and complete. " & vbCrLf & vbCrLf & "A false declaration can result in prosecution." & vbCrLf & vbCrLf & "If you have successfully registered with HMRC as an MTD user and are certain that the figures to be submitted are correct, then click YES.", "IMPORTANT NOTICE!", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = DialogResult.Yes Then
                        Dim ImportBackupFileTo As String
                        ' A missing or empty VAT number stops the submission before any file is
                        ' exported. The Exit Sub below still passes through the outer Finally.
                        If mysettings.IsDealer_VATNumberNull OrElse mysettings.Dealer_VATNumber = "" Then
                            MessageBox.Show("You need to enter your VAT number into Dealer Settings before you can submit a return", "No VAT number!", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Me.Cursor = Cursors.Default

                            Try
                                If My.Computer.FileSystem.FileExists(VATReturnFileName) Then
                                    My.Computer.FileSystem.DeleteFile(VATReturnFileName)
                                End If
                            Catch exDeleteVAT As Exception

                                ' A deletion error is shown only on a fixed set of machine names
                                ' and is otherwise ignored.
                                If My.Computer.Name = "MTA_LAPTOP" Or My.Computer.Name = "Dev-Laptop" Or My.Computer.Name = "DEVDELLLAPTOP1" Or My.Computer.Name = "DEVDELLLAPTOP2" Or My.Computer.Name = "2023DELL" Then MessageBox.Show(exDeleteVAT.ToString, "For MTA use only")
                            Finally
                                VATCryRpt.Dispose()
                                radbtnVAT.Checked = False
                            End Try
                            Exit Sub
                        End If

                        ' SubmitMTDVATReturn reads this XML export as plain text. It finds each
                        ' box figure by searching for the Field and FormattedValue markup that
                        ' this export contains.
                        VATCryRpt.ExportToDisk(ExportFormatType.Xml, VATReturnFileName)
                        ' save report to a pdf for dealer record in case of discrepancy
                        VATCryRpt.ExportToDisk(ExportFormatType.PortableDocFormat, My.Application.Info.DirectoryPath & "\VAT Return for " & Format(Now, "ddd d-MM-yyyy 'at' h.mm tt") & ".pdf")

                        Try
                            ' Any exception from the submission is shown to the user and ends the
                            ' handler with no backup. This includes the one thrown when a box
                            ' figure cannot be read.
                            SubmitMTDVATReturn(VATReturnFileName)
                        Catch exMTDReturn As Exception
                            MessageBox.Show(exMTDReturn.Message, "VAT return not submitted.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Sub
                        End Try
                        VATCryRpt.Dispose()

                        Try
                            ' The temp XML is removed straight after submission. The outer Finally
                            ' tries again if this attempt fails.
                            If My.Computer.FileSystem.FileExists(VATReturnFileName) Then
                                My.Computer.FileSystem.DeleteFile(VATReturnFileName)
                            End If
                        Catch exDelete As Exception
                            If My.Computer.Name = "MTA_LAPTOP" Or My.Computer.Name = "Dev-Laptop" Or My.Computer.Name = "DEVDELLLAPTOP1" Or My.Computer.Name = "DEVDELLLAPTOP2" Or My.Computer.Name = "2023DELL" Then MessageBox.Show(exDelete.ToString, "For MTA use only")
                        End Try

                        ' The backup name uses the same minute-level timestamp pattern as the PDF,
                        ' marking the data as it stood when the return was submitted.
                        ImportBackupFileTo = My.Application.Info.DirectoryPath & "\VAT data file submitted on " & Format(Now, "ddd d-MM-yyyy 'at' h.mm tt") & ".mta3"
                        CreateBackUp(EnumIsProgramClosing.No, IsUpload.No, ImportBackupFileTo, False, ShowDoneWindow.No, False)
                        Me.Cursor = Cursors.Default
                    End If
                End With
            Catch exCR As Exception
                ' Every failure in this block is logged here first. A missing Crystal Reports
                ' engine assembly then gets a user notice, and any other failure gets a second log
                ' entry with the report reference.
                AddLogOnLine(exCR.Message & " Missing Crystal Reports error. Version: " & My.Application.Info.Version.ToString, exCR.ToString, LogCode.CodeError, 0)
                If InStr(exCR.Message, "Could not load file or assembly 'CrystalDecisions.CrystalReports.Engine") > 0 Then
                    NotifyCrystalReportsNotInstalled(exCR.Message, "")
                Else
                    AddLogOnLine(exCR.Message & "Print report failed. fm1-9482. Version:" & My.Application.Info.Version.ToString, exCR.ToString, LogCode.CodeError, 0)

                End If
            Finally
                ' This runs on every path out of the Try, including the Exit Sub calls above. On
                ' each of them it removes the temp XML, releases both report objects and resets
                ' the button.
                Me.Cursor = Cursors.Default
                Try
                    If My.Computer.FileSystem.FileExists(VATReturnFileName) Then
                        My.Computer.FileSystem.DeleteFile(VATReturnFileName)
                    End If
                Catch exDelete As Exception
                    If My.Computer.Name = "MTA_LAPTOP" Or My.Computer.Name = "Dev-Laptop" Or My.Computer.Name = "DEVDELLLAPTOP1" Or My.Computer.Name = "DEVDELLLAPTOP2" Or My.Computer.Name = "2023DELL" Then MessageBox.Show(exDelete.ToString, "For MTA use only")
                End Try
                VATCryRpt.Dispose()
                VATt.Dispose()
                radbtnVAT.Checked = False
            End Try
        Else
            ' Cancelling the date dialog only clears the button.
            radbtnVAT.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Reads the exported XML into the shared VAT_Return_String and extracts nine box figures. It
    ''' builds a one-element JSON array from them, the VAT number and the date range stored by the
    ''' VAT handler, writes it beside the program, uploads it by FTP and then opens the submission
    ''' web page.
    ''' </summary>
    Private Sub SubmitMTDVATReturn(VAT_Return As String)
        ' VAT Submission
        Dim InternetConnect As Boolean
        ' Connectivity is checked first, but the file is read either way. With no connection the
        ' user is told, and nothing is written or uploaded.
        InternetConnect = InternetConnected()
        VAT_Return_String = My.Computer.FileSystem.ReadAllText(VAT_Return, System.Text.Encoding.UTF8)
        If InternetConnect Then
            Dim VB1, VB2, VB3, VB4, VB5, VB6, VB7, VB8, VB9 As String
            VB1 = GetBoxFigure(VAT_Return_String, "<Field Name=""SalesVATTotal2"" FieldName=""{@Box1}""><FormattedValue>£")
            VB2 = GetBoxFigure(VAT_Return_String, "<Field Name=""VehiclePurchaseTotalsECM2"" FieldName=""{@Box2}""><FormattedValue>£")

            'VB3  =  VB1 + VB2
            VB3 = GetBoxFigure(VAT_Return_String, "<Field Name=""Box31"" FieldName=""{@Box3}""><FormattedValue>£")

            'VB4 = Input VAT for month in Business Settings
            VB4 = GetBoxFigure(VAT_Return_String, "<Field Name=""OverallVATInput2"" FieldName=""{@Box4}""><FormattedValue>£")
            'VB5 =  VB3 - VB4  this must be 0.00 if negative by  taking it from positive
            VB5 = GetBoxFigure(VAT_Return_String, "<Field Name=""Box51"" FieldName=""{@Box5}""><FormattedValue>£")

            'VB6 = Total for Sales (Sales less VAT = profit)
            VB6 = GetBoxFigure(VAT_Return_String, "<Field Name=""SalesTotal2"" FieldName=""{@Box6}""><FormattedValue>£")
            ' Boxes 6 to 9 are sent as whole numbers. CInt rounds to the nearest integer and sends
            ' halves to the even value, so "1234.50" becomes "1234" and "1235.50" becomes "1236".
            VB6 = CInt(VB6).ToString
            'VB7 = Total for Purchase (purchases less VAT)
            VB7 = GetBoxFigure(VAT_Return_String, "<Field Name=""PurchasesTotal2"" FieldName=""{@Box7}""><FormattedValue>£")
            VB7 = CInt(VB7).ToString

            'VB8 = Total goods supplied
            VB8 = GetBoxFigure(VAT_Return_String, "<Field Name=""Box81"" FieldName=""{@Box8}""><FormattedValue>£")
            VB8 = CInt(VB8).ToString
            'VB9 = total goods acquired
            VB9 = GetBoxFigure(VAT_Return_String, "<Field Name=""Box91"" FieldName=""{@Box9}""><FormattedValue>£")
            VB9 = CInt(VB9).ToString
            ' Only boxes 1 to 5 are tested for the "Error" marker from GetBoxFigure. The exception
            ' reaches the caller, which shows the message and skips the backup.
            If VB1 = "Error" OrElse VB2 = "Error" OrElse VB3 = "Error" OrElse VB4 = "Error" OrElse VB5 = "Error" Then
                Throw New Exception("A VAT box figure could not be read. The return was not submitted.")
            End If

            Dim VRN As String

            VRN = mysettings.Dealer_VATNumber
            ' Replace with start 1 and count 8 removes at most the first eight spaces, so "GB 123
            ' 4567 89" becomes "GB123456789".
            VRN = Replace(VRN, " ", "", 1, 8, CompareMethod.Text) ' trim any spaces from dealer number

            Dim JsonData As String

            ' build json string
            JsonData = "[" & vbCrLf

            ' The JSON is joined by hand. Each figure goes in as a quoted string exactly as
            ' extracted, with any minus sign. PeriodKey is left empty, and Finalised is sent as
            ' the text "false".
            JsonData &= "{""VRN"":""" & VRN & """," & vbCrLf
            JsonData &= """start"":""" & Format(VATFromDate, "yyyy-MM-dd") & """," & vbCrLf
            JsonData &= """end"":""" & Format(VATToDate, "yyyy-MM-dd") & """," & vbCrLf
            JsonData &= """received"":""" & Format(Today, "yyyy-MM-dd") & """," & vbCrLf
            JsonData &= """PeriodKey"":""""," & vbCrLf
            JsonData &= """VatDueSales"":""" & VB1 & """," & vbCrLf
            JsonData &= """VatDueAcquisitions"":""" & VB2 & """," & vbCrLf
            JsonData &= """TotalVatDue"":""" & VB3 & """," & vbCrLf
            JsonData &= """VatReclaimedCurrPeriod"":""" & VB4 & """," & vbCrLf
            JsonData &= """NetVatDue"":""" & VB5 & """," & vbCrLf
            JsonData &= """TotalValueSalesExVAT"":""" & VB6 & """," & vbCrLf
            JsonData &= """TotalValuePurchasesExVAT"":""" & VB7 & """," & vbCrLf
            JsonData &= """TotalValueGoodsSuppliedExVAT"":""" & VB8 & """," & vbCrLf
            JsonData &= """TotalAcquisitionsExVAT"":""" & VB9 & """," & vbCrLf
            JsonData &= """Finalised"":""false""}" & vbCrLf & "]"
            JsonData &= vbCrLf & vbCrLf

            Try

                ' The local file is named after the VAT number as stored, spaces kept, and is
                ' overwritten each time. The upload target below uses the space-stripped VRN
                ' instead.
                My.Computer.FileSystem.WriteAllText(My.Application.Info.DirectoryPath & "\" & mysettings.Dealer_VATNumber & " VATReturn.json", JsonData, False)

            Catch exWriteFile As Exception
                MessageBox.Show(exWriteFile.Message, "Error writing VAT file.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                AddLogOnLine(exWriteFile.Message & " fm1-9478 Error writing VAT file reported to user", exWriteFile.ToString, LogCode.AllowedPostCodes, 0)
                Exit Sub
            End Try
            Try
                ' The upload runs with no progress dialog and a 5000 ms timeout. If it fails, the
                ' browser, the settings update and the server registration are all skipped, and
                ' the catch below reports the error.
                My.Computer.Network.UploadFile(My.Application.Info.DirectoryPath & "\" & mysettings.Dealer_VATNumber & " VATReturn.json", "ftp://ftp.vendor.example/httpdocs/hmrc/assets/" & VRN & " VATReturn.json", "<ftp user>", "<ftp password>", False, 5000)


                ' Opens the service page in the default browser only after the upload has
                ' returned.
                Process.Start("https://www.vendor.example/hmrc")



                Try
                    ' The submission time is saved to settings before registering, and that stored
                    ' value is then passed on. A failure while saving is only logged.
                    mysettings.LastVATSubmission = Now
                    SettingsSource.EndEdit()
                    SettingsTableAdapter.Update(mysettings)
                Catch exSettingsUpdate As Exception
                    AddLogOnLine(exSettingsUpdate.Message & " Updating settings for last VAT submission error. Version: " & My.Application.Info.Version.ToString, exSettingsUpdate.ToString, LogCode.CodeError, 0)
                End Try

                ' register submission on server

                RegisterVATSubmissionOnServer(mysettings.Dealer_ID, mysettings.CompanyName, mysettings.Email, Today.Date, mysettings.LastVATSubmission, mysettings.Dealer_VATNumber)


            Catch exUpload As Exception
                MessageBox.Show(exUpload.Message, "Error uploading VAT file.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                AddLogOnLine(exUpload.Message & " fm1-9839 Error uploading VAT file reported to user", exUpload.ToString, LogCode.AllowedPostCodes, 0)
            End Try

        Else

            MessageBox.Show("Unable To upload MTD VAT file. Network Is Not available.", "Connection To Internet required.", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    ''' <summary>
    ''' Records the dealer's latest submission in the VATSubmissions table. It reloads the table,
    ''' edits the dealer's existing row if there is one, tries an Insert, and falls back to Update
    ''' when the Insert hits the primary key. The values written come from mysettings and Now rather
    ''' than from the parameters.
    ''' </summary>
    Sub RegisterVATSubmissionOnServer(ByVal DealerID As Integer, CompanyName As String, EmailAddress As String, CreationDate As Date, LastVATSubmission As Date, VRN As String)
        Try

            ' The table is filled first so that FindByDealerID can see a row already stored for
            ' this dealer.
            VATSubmissionsTableAdapter.Fill(DsAuthorisations1.VATSubmissions)
            Dim VatReturnSubmissionsRow As dsAuthorisations.VATSubmissionsRow


            VatReturnSubmissionsRow = DsAuthorisations1.VATSubmissions.FindByDealerID(mysettings.Dealer_ID)


            If VatReturnSubmissionsRow Is Nothing Then
                ' A typed NewRow call only builds the row and does not add it to the table. For a
                ' dealer with no stored row, the Insert below is what stores the record.
                VatReturnSubmissionsRow = DsAuthorisations1.VATSubmissions.NewVATSubmissionsRow
            Else

            End If

            With VatReturnSubmissionsRow
                .DealerID = mysettings.Dealer_ID
                .CompanyName = mysettings.CompanyName
                .EmailAddress = mysettings.Email
                ' An existing creation date is kept; it is set to now only when absent.
                If .IsCreationDateNull = True Then .CreationDate = Now Else

                .LastVATSubmission = Now
                .VRN = mysettings.Dealer_VATNumber
            End With

            Try ' try original save method and then by update if error says primary key duplicate
                VATSubmissionsSource.EndEdit()
                ' Insert writes the dealer's values directly, with Now as both the creation and
                ' last-submission dates. For a dealer already on record it fails on the primary
                ' key.
                VATSubmissionsTableAdapter.Insert(mysettings.Dealer_ID, mysettings.CompanyName, mysettings.Email, Now, Now, mysettings.Dealer_VATNumber)


            Catch exUpdate As Exception


                Try
                    ' The duplicate is recognised only by the text of the exception message.
                    ' Update then writes the row edited above, which now holds the new details.
                    ' Any other failure is logged.
                    If InStr(exUpdate.Message, "Violation of PRIMARY KEY constraint") > 0 Then
                        VATSubmissionsTableAdapter.Update(DsAuthorisations1.VATSubmissions)
                    Else
                        AddLogOnLine(exUpdate.Message & " Register VAT Submission error fm1-9524 Version:" & My.Application.Info.Version.ToString, exUpdate.ToString, LogCode.CodeError, 0)
                    End If
                Catch ex As Exception
                    AddLogOnLine(exUpdate.Message & " Register VAT Submission error fm1-9524 Version:" & My.Application.Info.Version.ToString, exUpdate.ToString, LogCode.CodeError, 0)
                End Try


            End Try


        Catch ex As Exception
            ' Failures anywhere in this method are logged and never reach the caller, so a failed
            ' registration does not undo the upload.
            AddLogOnLine(ex.Message & " Error on RegisterVATSubmissionOnServer fm1-9532 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try

    End Sub

    ''' <summary>
    ''' Shows each address of this host in its own message box. None of the addresses is returned.
    ''' </summary>
    Function GetIPAddress() As String
        'Shows the IP addresses of this machine
        Dim hostName As String

        ' getting the hostname is simple
        hostName = System.Net.Dns.GetHostName()

        ' get all IPs
        Dim ips() As System.Net.IPAddress
        ips = System.Net.Dns.GetHostAddresses(hostName)

        ' see what comes out
        For i As Integer = 0 To (ips.Length - 1)
            MessageBox.Show(ips(i).ToString)
        Next

        Return ""

    End Function
    ''' <summary>
    ''' Finds SplitString in the exported XML, takes the text after it up to the next
    ''' &lt;/FormattedValue&gt;, strips commas and returns the result. For example,
    ''' "...£1,234.56&lt;/FormattedValue&gt;" gives "1234.56". If the marker is missing or the text
    ''' is not numeric, it shows a message, logs it and returns "Error".
    ''' </summary>
    Function GetBoxFigure(ByVal VAT_Return_String As String, ByVal SplitString As String) As String
        GetBoxFigure = ""
        Dim ExtractFigure As String
        Dim VATtotal As String
        Dim Values() As String
        ' The limit of two pieces means only the first match counts. Text comparison makes the
        ' match ignore case.
        Values = Split(VAT_Return_String, SplitString, 2, CompareMethod.Text)
        ' A length of two means the marker was found.
        If Not Values.Length <> 2 Then
            ExtractFigure = Values(1)
            Dim FormatMyValue As String()
            FormatMyValue = Split(ExtractFigure, "</FormattedValue>", 2, CompareMethod.Binary)
            FormatMyValue(0) = Replace(FormatMyValue(0), ",", "") ' remove commas to avoid integer parse error
            ' The IsNumeric and non-empty tests guard the Decimal conversion below.
            If IsNumeric(FormatMyValue(0)) And (FormatMyValue(0) <> "") Then
                VATtotal = FormatMyValue(0)
                Dim VATTotalValue As Decimal
                VATTotalValue = VATtotal
                ' A negative figure raises the credit notice with the absolute amount, so
                ' "-250.00" shows a credit of 250.00. The returned string keeps its minus sign.
                If VATTotalValue < 0 Then
                    VATTotalValue = VATTotalValue * -1
                    ClaimVATBack(VATTotalValue)
                End If
                GetBoxFigure = FormatMyValue(0)
            Else
                MessageBox.Show("Error reading box value", "Non-numeric value", MessageBoxButtons.OK, MessageBoxIcon.Error)
                AddLogOnLine("Error reading box value fm1-9524 Error uploading VAT file reported to user", "Non-numeric value", LogCode.AllowedPostCodes, 0)
                GetBoxFigure = "Error"
            End If

        Else

            MessageBox.Show("Error reading box value", "Read error.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            AddLogOnLine("Error reading box value fm1-9529 Error uploading VAT file reported to user", "Read error.", LogCode.AllowedPostCodes, 0)
            GetBoxFigure = "Error"
        End If

    End Function

    ''' <summary>
    ''' Only informs the user; nothing is stored or sent here. The amount is shown with two
    ''' decimals, a leading digit and digit grouping, so 1234.5 appears as 1,234.50 in the local
    ''' currency format.
    ''' </summary>
    Sub ClaimVATBack(ByVal Amount As Decimal)
        MessageBox.Show("VAT account is in credit by " & FormatCurrency(Amount, 2, TriState.True, TriState.False, TriState.True) & "." & vbCrLf & vbCrLf & "This amount will be automatically applied as a credit after your next successful VAT return.", "VAT is due back.", MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub


    ''' <summary>
    ''' Shows the cheque report for a chosen range of cheque numbers. As in the VAT handler, each
    ''' path clears the button, and the unchecked event this raises returns at once.
    ''' </summary>
    Private Sub radbtnCheques_CheckedChanged(sender As Object, e As EventArgs) Handles radbtnCheques.CheckedChanged
        ' This flag is never set to True in this handler, so the outer catch always shows and logs
        ' the error.
        Dim NoExceptionMessage As Boolean = False

        Try


            If radbtnCheques.Checked = False Then Exit Sub

            If CheckCBPasswordIsSet() = True Then
                radbtnCheques.Checked = False
                Exit Sub
            End If

            Dim ChequeRpt As New ReportDocument
            Dim Chequet As New fmReport
            Dim SelectChequeNoRpt As New fmSelectStockNumberRange


            With SelectChequeNoRpt
                .lblHeader.Text = "Select a range Of cheque numbers To display :  -"
                .Text = "Select Cheques."
                ' The counter type switches the shared range dialog to cheque numbers.
                .MyCounterType = fmSelectStockNumberRange.CounterType.Cheques
            End With


            If SelectChequeNoRpt.ShowDialog = DialogResult.OK Then

                Try
                    Me.Cursor = Cursors.WaitCursor


                    With Chequet
                        .Text = "Cheque Numbers Report."


                        If mysettings.NIDealer Then
                            DownloadReportNI("Chequesa.rpt")
                            ChequeRpt.FileName = "rassdk://" & My.Application.Info.DirectoryPath & "\ReportsNI\Chequesa.rpt"
                        Else
                            ' For GB dealers the report is opened from the Reports folder with no
                            ' download step.
                            ChequeRpt.FileName = "rassdk://" & My.Application.Info.DirectoryPath & "\Reports\Cheques.rpt"
                        End If

                        ChequeRpt.SetParameterValue("LowestChequeNumber", SelectChequeNoRpt.NumericFrom.Value)
                        ChequeRpt.SetParameterValue("HighestChequeNumber", SelectChequeNoRpt.NumericTo.Value)
                        ChequeRpt.SetParameterValue("CurrencySymbol", CurrencySymbol)
                        Dim ConnectionInfo As CrystalDecisions.Shared.DataSourceConnections = ChequeRpt.DataSourceConnections
                        ' The report is pointed at LorroTec.mdb in MdbFolder through its first
                        ' data source connection, not given ds as the other reports are. It
                        ' therefore needs at least one connection defined.
                        Dim logInfo1 As CrystalDecisions.Shared.IConnectionInfo = ConnectionInfo(0)
                        logInfo1.SetConnection(MdbFolder & "\LorroTec.mdb", MdbFolder & "\LorroTec.mdb", "", "<database password>")
                        .CrystalReportViewer1.ReportSource = ChequeRpt
                        .CrystalReportViewer1.Height = 745
                        .CrystalReportViewer1.Width = 938
                        .CrystalReportViewer1.Zoom(2)


                        .ShowDialog()
                        ' The report is disposed again in the Finally, so it is released on every
                        ' path.
                        ChequeRpt.Dispose()
                        radbtnCheques.Checked = False
                    End With
                Catch exReport As Exception
                    ' Report failures are only logged, with no message to the user. Errors before
                    ' the dialog reaches this block go to the outer catch, which does show one.
                    AddLogOnLine(exReport.Message & "Print report failed. fm1-9758. Version:" & My.Application.Info.Version.ToString, exReport.ToString, LogCode.CodeError, 0)
                Finally
                    Me.Cursor = Cursors.Default
                    ChequeRpt.Dispose()
                    radbtnCheques.Checked = False
                End Try

            Else
                radbtnCheques.Checked = False
            End If

        Catch ex As Exception
            If NoExceptionMessage = False Then
                MessageBox.Show(ex.Message, "Error fm1-6341", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                AddLogOnLine(ex.Message & " fm1-7411 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)

            End If

        End Try
    End Sub

    ''' <summary>
    ''' Counts purchase invoices that were in stock on InStockDate: bought on or before that date,
    ''' and either sold after it or still marked in stock.
    ''' </summary>
    Private Function GetStockTotalForDate(ByVal InStockDate As Date) As Integer
        'This function returns the number of vehicles in stock for a date
        Dim StockRows() As DataRow
        Dim UsedToday As Integer
        Dim TodayDay As Integer = InStockDate.Day
        Dim TodayMonth As Integer = InStockDate.Month
        Dim TodayYear As Integer = InStockDate.Year


        ' The filter builds #month/day/year# literals, the form DataTable.Select expects, so day 5
        ' of month 3 becomes #3/5/year#. A vehicle sold on the given date is not counted, because
        ' DateSold must be later.
        StockRows = ds.PurchaseInvoice.Select("(InStock = False and DateOfPurchase <=#" & TodayMonth & "/" & TodayDay & "/" & TodayYear & "# and DateSold > #" & TodayMonth & "/" & TodayDay & "/" & TodayYear & "#) or (InStock = True and DateofPurchase <=#" & TodayMonth & "/" & TodayDay & "/" & TodayYear & "#)")

        ' GetLength(0) of the one-dimensional result array is the number of matching rows.
        UsedToday = StockRows.GetLength(0)

        Return UsedToday
    End Function
End Class
