' Handles the help icons and several smaller controls on the sales invoice form, and holds enums
' and a warranty lookup used elsewhere in the class. Each picture-box click handler opens a help
' dialog modally and returns when it closes. The two MOT checkbox handlers work as a pair:
' CheckedChanged shows or hides the expiry label and date picker, and Leave clears the tick
' whenever the picker has ended up hidden. The finance-company button stores the chosen company
' number in FinanceNumber and the shared ThisFinanceRow, then fills the finance labels from that
' dataset row.
Partial Public Class fmSI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Finance company number last chosen through btnFinanceCo. It keeps its previous value when
    ''' the company dialog is cancelled, so the lookup that follows reuses the earlier choice.
    ''' </summary>
    Public FinanceNumber%

    Public Enum IsNewSI
        NewInvoice = 1
        ExistingInvoice = 2
    End Enum

    Public Enum ShowMarginForm
        DisplayMarginForm
        DoNOTDisplayMarginForm
    End Enum

    ''' <summary>
    ''' Finds the warranty row by its type key and returns its dealer cost or dealer price, with the
    ''' selector matched against the exact strings "Cost" and "Price". An unknown warranty type or
    ''' any other selector returns 0, so a caller cannot tell a missing row from a zero amount.
    ''' </summary>
    Private Function GetSIWarrantyDealerPriceOrCost(WarrantyType As String, PriceOrCost As String) As Decimal
        Dim war As MTAv3DataSet.WarrantyRow = ds.Warranty.FindByWarrantyType(WarrantyType)
        If war Is Nothing Then
            Return 0
        Else
            If PriceOrCost = "Cost" Then
                Return war.DealerCost
            ElseIf PriceOrCost = "Price" Then
                Return war.DealerPrice
            Else
                Return 0
            End If
        End If
    End Function

    Private Sub chboxMOT_CheckedChanged(sender As Object, e As EventArgs) Handles chboxMOT.CheckedChanged
        '-- control the MOT expiry paramters

        If Me.ActiveControl Is chboxMOT Then
            ' MOT entry is allowed only while the part-exchange finance button is enabled;
            ' otherwise the checkbox is disabled and the date controls are left as they were.
            If btnPXFinanceOutstanding.Enabled Then
                chboxMOT.Enabled = True
                If chboxMOT.CheckState = CheckState.Checked Then
                    lblMOTExpiryDate.Show()
                    DateTimePickerMOT.Show()
                Else
                    lblMOTExpiryDate.Hide()
                    DateTimePickerMOT.Hide()
                End If
            Else
                chboxMOT.Enabled = False
            End If
        End If
    End Sub


    Private Sub btnEnterPayments_Click(sender As Object, e As EventArgs) Handles btnEnterPayments.Click
        Dim pid%
        ' The purchaser ID comes from the label when it is numeric. Otherwise it is looked up by
        ' company name, or by the person's name when no company is shown.
        If IsNumeric(lblPurchaser_ID.Text) Then
            pid = CInt(lblPurchaser_ID.Text)
        Else
            If lblPurchaserCompany.Text = "" Then
                pid = GetContactID(lblPurchaserName.Text)
            Else
                pid = GetContactID(lblPurchaserCompany.Text)
            End If
        End If
        Dim stocknum%
        ' Without a numeric stock number no invoice can be raised, so the click does nothing.
        If IsNumeric(lblStockNumber.Text) Then
            stocknum = CInt(lblStockNumber.Text)
        Else
            Exit Sub
        End If
        fm1.AddInvoice("Vehicle Preparation", stocknum, Nothing)

    End Sub


    Private Sub PictureBoxDeleteInvoice_Click(sender As Object, e As EventArgs) Handles PictureBoxDeleteInvoice.Click
        Dim fm As New fmHelpDeleteSI
        fm.ShowDialog()
    End Sub

    Private Sub PictureBox3_Click(sender As Object, e As EventArgs) Handles PictureBox3.Click
        Dim fm As New fmHelpPartEx
        fm.ShowDialog()
    End Sub

    Private Sub PictureBox5_Click(sender As Object, e As EventArgs) Handles PictureBox5.Click
        Dim fm As New fmHelpSalesmanLead
        fm.ShowDialog()
    End Sub

    Private Sub PictureBox6_Click(sender As Object, e As EventArgs) Handles PictureBox6.Click
        Dim fm As New fmHelpPDI
        fm.ShowDialog()
    End Sub

    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click, PictureBox8.Click
        Dim fm As New fmHelpVAT
        fm.ShowDialog()
    End Sub

    Private Sub PictureBox4_Click(sender As Object, e As EventArgs) Handles PictureBox4.Click
        Dim fm As New fmHelpWarranty
        fm.ShowDialog()
    End Sub

    Private Sub PictureBox7_Click(sender As Object, e As EventArgs)
        Dim fm As New fmHelpFinance
        fm.ShowDialog()
    End Sub

    Private Sub PictureBox10_Click(sender As Object, e As EventArgs) Handles PictureBox10.Click
        Dim fm As New fmHelpTradeOrRetail
        fm.ShowDialog()
    End Sub

    Private Sub PictureBox12_Click(sender As Object, e As EventArgs) Handles PictureBox12.Click
        Dim fm As New fmHelpSalesAnalysis
        fm.ShowDialog()
    End Sub

    Private Sub PictureBox13_Click(sender As Object, e As EventArgs) Handles PictureBox13.Click
        Dim fm As New fmHelpMOT
        fm.ShowDialog()
    End Sub

    Private Sub chboxMOT_Leave(sender As Object, e As EventArgs) Handles chboxMOT.Leave
        '-- if the user ticks the MOT box but the expiry date picker is not shown, clear the tick again
        If DateTimePickerMOT.Visible = False Then
            chboxMOT.CheckState = CheckState.Unchecked
        End If
    End Sub

    Private Sub btnFinanceCo_Click(sender As Object, e As EventArgs) Handles btnFinanceCo.Click

        Try
            Dim FinanceCompanies = New fmFinanceCompanies
            ' Only an OK result updates FinanceNumber. If no grid row is selected, a message is
            ' shown and the handler stops before touching the labels.
            If FinanceCompanies.ShowDialog = DialogResult.OK Then
                If FinanceCompanies.dgFinanceCompanies.SelectedRows.Count = 0 Then
                    MessageBox.Show("A Finance Company needs to be selected to continue.")
                    FinanceCompanies.CanClose = False
                    FinanceCompanies.Close()
                    Exit Sub
                End If

                FinanceNumber = CInt(FinanceCompanies.dgFinanceCompanies.SelectedRows(0).Cells(0).Value)
            End If

            ' ThisFinanceRow is form-level state. It becomes Nothing when the number has no
            ' matching company, and in that case only the ID label changes.
            ThisFinanceRow = ds.FinanceCompanies.FindByFinanceNumber(FinanceNumber)
            lblFinanceID.Text = FinanceNumber.ToString
            If Not ThisFinanceRow Is Nothing Then
                If ThisFinanceRow.IsCompanyNameNull OrElse ThisFinanceRow.CompanyName = "" Then
                    MessageBox.Show("Finance company name not found.")
                    Exit Sub
                End If
                ' The company name and address are stacked on two lines in one label.
                lblFinanceCo.Text = ThisFinanceRow.CompanyName & vbNewLine & ThisFinanceRow.Address
            End If
        Catch ex As Exception
            AddLogOnLine(ex.Message & " Erro on btnFinanceCoClick on SI  fmSI-5369 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try


    End Sub

    Private Sub btnGetDataCheck_Click(sender As Object, e As EventArgs) Handles btnGetDataCheck.Click
        ' A lookup needs both a network connection and dealer authorisation. An exception during
        ' the authorisation check is logged and treated the same as being refused.
        If My.Computer.Network.IsAvailable Then
            '-- check if we are authorised to do VRM checks
            Try
                If Not fm1.CheckAuthorisations(mysettings.Dealer_ID) Then Exit Sub
            Catch ex As Exception
                AddLogOnLine(ex.Message & " Error on CheckAuthorisations fmSI-5377 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
                Exit Sub
            End Try

            DoVehicleLookup()
        Else
            MessageBox.Show("No Internet connection, unable to perform lookups.", "OFF LINE!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            MessageBox.Show("You can still enter vehicle details manually", "Advice...", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub tbSalesPerson_EnabledChanged(sender As Object, e As EventArgs) Handles tbSalesPerson.EnabledChanged
        ' Keeps the export checkbox enabled in step with the salesperson box.
        If tbSalesPerson.Enabled = True Then
            CheckBoxExported.Enabled = True
        Else
            CheckBoxExported.Enabled = False
        End If
    End Sub

    Public Enum Exported
        IsExport
        NotExported
    End Enum

    Private Sub PictureBox7_Click_1(sender As Object, e As EventArgs)
        fmHelpExportsAndVAT.ShowDialog()
    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        fmHelpVATExemptExport.ShowDialog()
    End Sub

    Private Sub radbtnPXYesQalifying_CheckedChanged(sender As Object, e As EventArgs) Handles radbtnPXYesQalifying.CheckedChanged
        If radbtnPXYesQalifying.Checked Then
            ' A qualifying part exchange shows the VAT rate from the "Vehicle Purchases" category
            ' to two decimals, so a rate of 20 is shown as "20.00%". A non-qualifying one shows
            ' zero.
            lblVATRate.Text = FormatNumber(GetVATRateFromCategory("Vehicle Purchases"), 2, TriState.True, TriState.False, TriState.True) & "%"
        Else
            lblVATRate.Text = "0.00%"
        End If
    End Sub
End Class
