' Checks MOT currency and refreshes margin labels on the purchase invoice form. The MOT check
' keeps the stored invoice row's expiry date matched to the date picker, saving any change through
' the binding source and table adapter.
Partial Public Class fmPI
    Inherits System.Windows.Forms.Form

    Private Function CheckForCurrentMoT(StockNumber As Integer) As Boolean
        Dim dr As MTAv3DataSet.PurchaseInvoiceRow = Nothing
        dr = ds.PurchaseInvoice.FindByStockNumber(StockNumber)
        If dr Is Nothing Then
            ' Without a stored row, only a picker date after today counts as current.
            If DateTimePickerMOT.Value.Date > Today.Date Then Return True Else Return False
        End If
        ' Filling a null expiry from the picker makes the next comparison match, so no save
        ' happens.
        If dr.IsMOTExpiryDateNull Then dr.MOTExpiryDate = DateTimePickerMOT.Value.Date
        If dr.MOTExpiryDate = DateTimePickerMOT.Value.Date Then

        Else
            dr.MOTExpiryDate = DateTimePickerMOT.Value.Date
            Try
                ' Commits pending bound edits before Update saves the row; a failure is only
                ' logged, and the result still uses the new date.
                PISource.EndEdit()
                PITableAdapter.Update(dr)
            Catch ex As Exception
                AddLogOnLine(ex.Message & " fmpi533 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
            End Try
        End If
        If dr.MOTExpiryDate.Date > Today.Date Then Return True Else Return False
    End Function

    Private Sub MySIVChanged(IsPI As PIorSor)
        If IsPI = PIorSor.PI Then
            Try
                If ThisNewOrThisExists = NewOrExists.RecordExists Then
                    If tbStockNumber.Text <> String.Empty Then
                        ' A non-numeric stock number makes CInt throw, which the Catch below shows
                        ' and logs.
                        lblTradeMargin.Text = FormatCurrency(GetFullMarginsForPI(CInt(tbStockNumber.Text), True), 2, TriState.True, TriState.False, TriState.True)
                        lblRRPMargin.Text = FormatCurrency(GetFullMarginsForPI(CInt(tbStockNumber.Text), False), 2, TriState.True, TriState.False, TriState.True)
                    Else
                        lblTradeMargin.Text = "No margin available."
                    End If

                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Error 600-FmPI", MessageBoxButtons.OK, MessageBoxIcon.Error)
                AddLogOnLine(ex.Message & " pi993 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
                Exit Sub
            End Try

        End If
    End Sub

End Class
