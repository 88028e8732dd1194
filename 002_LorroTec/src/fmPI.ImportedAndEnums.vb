' Handles the Imported button on the purchase invoice form, which records that a vehicle was moved
' from Great Britain to Northern Ireland. ExistingImportRecord chooses the path: a new NIDealer
' row is built from the fmImported dialog, or the existing row is loaded into the dialog and saved
' back. A new record also sets GBtoNI on the matching PurchaseInvoice row, and IsNIDealer reads
' that flag to colour the button. CanClose is set before every Me.Close, and fm1.DrawPIGrid runs
' after each successful save.
Imports LorroTec.m1
Imports System.Data.SqlClient

Partial Public Class fmPI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The dialog is created in a Using block, so it is disposed on every exit from this handler,
    ''' including the early Exit Sub.
    ''' </summary>
    Private Sub btnImported_Click(sender As Object, e As EventArgs) Handles btnImported.Click

        Dim CheckForAddingToNI As Boolean

        Dim localRecord As MTAv3DataSet.PurchaseInvoiceRow
        Using fmImportedData As New fmImported

        Dim NewRecord As MTAv3DataSet.NIDealerRow


        ' False means no import record exists yet for this stock number, so this branch creates
        ' one; the Else branch edits the existing row.
        If ExistingImportRecord(tbStockNumber.Text) = False Then
            CheckForAddingToNI = True
            ' When ConfirmVATQualifying returns False, the form closes without creating anything.
            If ConfirmVATQualifying(tbStockNumber.Text, CheckForAddingToNI) = False Then
                CanClose = True
                Me.Close()
            Else
                ' A new import accepts one selling price only. If both boxes hold numbers, both
                ' are cleared and nothing is saved until the user supplies one.
                If IsNumeric(tbRRP.Text) = True AndAlso IsNumeric(tbTradePrice.Text) = True Then
                    MessageBox.Show("For GB to NI imports, only one value for the selling price can be supplied.  Supply either the trade price or the retail price in order to continue.", "Only one price allowed for GB to NI imports", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    tbTradePrice.Clear()
                    tbRRP.Clear()
                Else
                    ' The dialog is reset to defaults for a new record: mode Sea, empty ports and
                    ' address, and today's date for departure and arrival.
                    With fmImportedData
                        .StockNumber = tbStockNumber.Text
                        .ComboBoxMode.Text = "Sea"
                        .ComboBoxFrom.Text = ""
                        .ComboBoxTo.Text = ""
                        .lblPurchaseDate.Text = FormatDateTime(dtpkrDateOfPurchase.Value, DateFormat.ShortDate)
                        .dtpDeparture.Value = DateAndTime.Today.Date
                        .dtpArrival.Value = DateAndTime.Today.Date
                        .tbDVLARef.Text = ""
                        .tbPostCode.Text = ""
                        .tbDeliveryAddress.Text = ""
                        .listbox1.Items.Clear()
                        .Text = "About evidence that you have moved the vehicle from Great Britain to Northern Ireland for stock number " & tbStockNumber.Text & "."

                    End With

                    ' The invoice row is looked up before the dialog opens so it can be flagged
                    ' once the NIDealer row has been saved.
                    localRecord = ds.PurchaseInvoice.FindByStockNumber(tbStockNumber.Text)

                    ' Cancel discards pending edits on NIDealerSource and saves nothing.
                    If fmImportedData.ShowDialog() = DialogResult.Cancel Then
                        NIDealerSource.CancelEdit()
                        fmImportedData.CanClose = True
                        fmImportedData.Close()

                    Else

                        fmImportedData.CanClose = True

                        ' NewRow returns a detached row, which joins the table only at Rows.Add
                        ' below.
                        NewRecord = ds.NIDealer.NewRow()

                        With NewRecord

                            .StockNumber = tbStockNumber.Text
                            .FromPort = fmImportedData.ComboBoxFrom.Text
                            .ToPort = fmImportedData.ComboBoxTo.Text
                            .DepartureDate = fmImportedData.dtpDeparture.Value.Date
                            .ArrivalDate = fmImportedData.dtpArrival.Value.Date
                            .DeliveryAddress = fmImportedData.tbDeliveryAddress.Text
                            .DeliveryAddressPostCode = fmImportedData.tbPostCode.Text
                            .ModeOfTransport = fmImportedData.ComboBoxMode.Text
                            .DVLALogBookRefNo = fmImportedData.tbDVLARef.Text
                            .RevaluationFigure = 0

                        End With

                        ' Validation runs after the row is filled but before it is added. On
                        ' failure the row is never added, and CanClose stays False so this form
                        ' remains open.
                        If fmImportedData.ValidateImport = False Then
                            CanClose = False
                            Exit Sub
                        End If

                        ' The NIDealer row is saved before the invoice flag is changed. Any
                        ' exception in these steps is logged and the form stays open.
                        Try
                            ds.NIDealer.Rows.Add(NewRecord)
                            NIDealerTableAdapter.Update(NewRecord)
                            ' A null GBtoNI is first set to 0. The next line then sets it to 1 in
                            ' every case.
                            If localRecord.IsGBtoNINull = True Then localRecord.GBtoNI = 0
                            localRecord.GBtoNI = 1
                            PISource.EndEdit()
                            PITableAdapter.Update(localRecord)
                            MessageBox.Show("Import record created successfuly.")

                            CanClose = True
                            Me.Close()
                            ' The invoice grid on fm1 is redrawn after this form closes, so it
                            ' shows the new flag.
                            fm1.DrawPIGrid()
                        Catch ex As Exception
                            AddLogOnLine(ex.Message & " " & "Error adding New NI." & "  " & "Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
                        End Try

                    End If


                End If

            End If

        Else

            ' Edit path: the existing NIDealer row for this stock number supplies the dialog's
            ' values.
            CheckForAddingToNI = False
            Dim localRow As MTAv3DataSet.NIDealerRow
            localRow = ds.NIDealer.FindByStockNumber(tbStockNumber.Text)
            With fmImportedData
                .StockNumber = tbStockNumber.Text
                .ComboBoxMode.Text = localRow.ModeOfTransport
                .ComboBoxFrom.Text = localRow.FromPort
                .ComboBoxTo.Text = localRow.ToPort
                .lblPurchaseDate.Text = FormatDateTime(dtpkrDateOfPurchase.Value.Date, DateFormat.ShortDate)
                .dtpDeparture.Value = localRow.DepartureDate.Date

                ' An ArrivalDate equal to Date.MinValue means no arrival has been recorded. The
                ' picker shows today and btnArrivalDate is made visible.
                If localRow.ArrivalDate = Date.MinValue Then
                    .dtpArrival.Value = DateAndTime.Today.Date

                    .btnArrivalDate.Show()

                Else
                    .btnArrivalDate.Hide()

                    .dtpArrival.Value = localRow.ArrivalDate.Date
                End If
                .tbDVLARef.Text = localRow.DVLALogBookRefNo
                .tbPostCode.Text = localRow.DeliveryAddressPostCode
                .tbDeliveryAddress.Text = localRow.DeliveryAddress


            End With
            fmImportedData.tbDeliveryAddress.BringToFront()
            ' Only OK writes the edits back. Any other result cancels.
            If fmImportedData.ShowDialog() = DialogResult.OK Then
                fmImportedData.tbDeliveryAddress.BringToFront()


                With localRow

                    .ModeOfTransport = fmImportedData.ComboBoxMode.Text
                    .FromPort = fmImportedData.ComboBoxFrom.Text
                    .ToPort = fmImportedData.ComboBoxTo.Text

                    fmImportedData.lblPurchaseDate.Text = FormatDateTime(dtpkrDateOfPurchase.Value.Date, DateFormat.ShortDate)

                    .DepartureDate = fmImportedData.dtpDeparture.Value.Date
                    .ArrivalDate = fmImportedData.dtpArrival.Value.Date
                    .DVLALogBookRefNo = fmImportedData.tbDVLARef.Text
                    .DeliveryAddressPostCode = fmImportedData.tbPostCode.Text
                    fmImportedData.tbDeliveryAddress.BringToFront()
                    .DeliveryAddress = fmImportedData.tbDeliveryAddress.Text
                    ' Saving an edit clears the revaluation. For example, RevaluationFigure
                    ' becomes 0, RevaluationDate becomes 1 January 1900 (day and month are both
                    ' 01, so the parse gives that date either way), and RevaluationReason becomes
                    ' empty.
                    .RevaluationFigure = 0
                    .RevaluationDate = DateValue("01/01/1900")
                    .RevaluationReason = ""


                End With

                Try
                    NIDealerSource.EndEdit()
                    NIDealerTableAdapter.Update(localRow)

                    MessageBox.Show("Import report edit successful")
                    fm1.DrawPIGrid()
                    CanClose = True
                    Close()
                Catch ex As Exception
                    AddLogOnLine(ex.Message & " " & "Error saving import data." & "  " & "3725" & " " & "Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
                End Try


            Else
                ' Any dialog result other than OK cancels pending edits and closes the form.
                NIDealerSource.CancelEdit()
                CanClose = True
                Me.Close()
            End If
        End If

        End Using

    End Sub


    ''' <summary>
    ''' On hover, a vehicle flagged as GB to NI shows red on azure. Any other vehicle shows white on
    ''' teal.
    ''' </summary>
    Private Sub btnImported_MouseEnter(sender As Object, e As EventArgs) Handles btnImported.MouseEnter
        If IsNIDealer(tbStockNumber.Text) = True Then
            btnImported.ForeColor = Color.Red
            btnImported.BackColor = Color.Azure

        Else
            btnImported.ForeColor = Color.White
            btnImported.BackColor = Color.Teal

        End If
    End Sub

    ''' <summary>
    ''' On leave, a flagged vehicle keeps red on azure, so its highlight never changes. Any other
    ''' vehicle returns to control text on azure.
    ''' </summary>
    Private Sub btnImported_MouseLeave(sender As Object, e As EventArgs) Handles btnImported.MouseLeave
        If IsNIDealer(tbStockNumber.Text) = True Then
            btnImported.ForeColor = Color.Red
            btnImported.BackColor = Color.Azure

        Else
            btnImported.ForeColor = SystemColors.ControlText
            btnImported.BackColor = Color.Azure

        End If
    End Sub


    ''' <summary>
    ''' The callers pass tbStockNumber.Text, which is converted implicitly to Integer, so the text
    ''' must be numeric. Returns False when GBtoNI is null or 0 and True for any other value.
    ''' </summary>
    Public Function IsNIDealer(StockNumber As Integer) As Boolean
        Dim localRecord As MTAv3DataSet.PurchaseInvoiceRow
        localRecord = ds.PurchaseInvoice.FindByStockNumber(StockNumber)
        If localRecord.IsGBtoNINull = True OrElse localRecord.GBtoNI = 0 Then Return False
        Return True

    End Function

    ''' <summary>
    ''' The members have explicit values, 1, 2 and 4, which stay fixed if the members are reordered.
    ''' </summary>
    Public Enum PIorSor
        PI = 1
        Sor = 2
        Unknown = 4
    End Enum

    ''' <summary>
    ''' The members have implicit values: Trade is 0 and Retail is 1.
    ''' </summary>
    Public Enum MarginType
        Trade
        Retail
    End Enum

End Class
