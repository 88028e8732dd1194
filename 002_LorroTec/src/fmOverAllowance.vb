' Lets the user enter the actual value of a part-exchanged vehicle and compares it with the value
' shown in lblActualSIV when Check is clicked. If that shown value is larger, the difference is
' displayed, written to the OverAllowance of the purchase invoice row for SoldStockNumber, and
' saved through the table adapter. Done is enabled only after such a positive result. A zero or
' negative result resets the labels and explains why.
Option Explicit On
Option Strict Off

Public Class fmOverAllowance
    ''' <summary>
    ''' Key used to look up the purchase invoice row that receives the over-allowance; it should be
    ''' set before Check is clicked.
    ''' </summary>
    Public SoldStockNumber As Integer
    Public PartExStockNumber As Integer
    ''' <summary>
    ''' SIV minus the entered value, updated on each successful check even when it is not positive.
    ''' </summary>
    Public Difference As Double

    Private Sub tbActualValue_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbActualValue.KeyPress
        ' Each typed character is replaced by whatever IsAmountOnlyChar returns, so the filtering
        ' rules live there.
        e.KeyChar = IsAmountOnlyChar(e.KeyChar)
    End Sub

    Private Sub tbActualValue_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbActualValue.Leave
        tbActualValue.Text = SetCurrencyFormat(tbActualValue)
    End Sub

    Private Sub tbActualValue_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbActualValue.Enter
        ' Clearing on entry means the user always types a fresh amount instead of editing the
        ' formatted text.
        tbActualValue.Clear()
    End Sub

    Private Sub CalculateDifference()
        Dim ActualVal As Decimal
        Dim SIV As Decimal

        Try
            'Will return a comma in the currency format. 
            ActualVal = CDec(tbActualValue.Text)

            SIV = CDec(lblActualSIV.Text)

            ' For example, 5,000 shown and 4,200 entered gives 800, which takes the positive
            ' branch; entering 5,000 gives 0, which is refused.
            Difference = CDbl(SIV - ActualVal)

            If Difference > 0 Then
                lblDifference.Text = "The difference is " & FormatCurrency(Difference, 2, TriState.True, TriState.False, TriState.True)

                lblDifference.Show()
                btnDone.Enabled = True

                Dim rwPurchInvoice As MTAv3DataSet.PurchaseInvoiceRow = Nothing

                rwPurchInvoice = ds.PurchaseInvoice.FindByStockNumber(SoldStockNumber)

                If Not rwPurchInvoice Is Nothing Then
                    lblInfo.Text = "The margin on the sale of stock number " & rwPurchInvoice.StockNumber.ToString() & " (" & rwPurchInvoice.Make & " " _
                            & rwPurchInvoice.Model & ") will now take into account the over-allowance."

                    lblInfo.Show()

                    Dim rwPurchInvoiceSold As MTAv3DataSet.PurchaseInvoiceRow

                    rwPurchInvoiceSold = ds.PurchaseInvoice.FindByStockNumber(SoldStockNumber)

                    If Not rwPurchInvoiceSold Is Nothing Then
                        rwPurchInvoiceSold.OverAllowance = Difference

                        Try
                            ' Commits pending bound edits before Update writes the row.
                            PISource.EndEdit()
                            PITableAdapter.Update(rwPurchInvoiceSold)

                        Catch ex As Exception
                            ' On a save failure Done stays enabled, so the form can still be
                            ' closed.
                            AddLogOnLine(ex.Message & " fmOverAllowance-34 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
                            MessageBox.Show("The over-allowance could not be saved. Please try again.", "Over-allowance not saved", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End Try
                    End If
                End If
            Else
                lblDifference.Hide()
                lblDifference.Text = String.Empty
                btnDone.Enabled = False
                lblInfo.Hide()

                MessageBox.Show("The part-exchange amount should be greater than the actual value of the vehicle.", "Over-allowance is not applicable for this amount.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Catch ex As Exception
            AddLogOnLine(ex.Message & " fmOverAllowance-34 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError, 0)
        End Try
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCheck.Click
        ' Every click recalculates and saves again, overwriting any earlier OverAllowance.
        CalculateDifference()
    End Sub

    Private Sub btnDone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDone.Click
        Me.Close()
    End Sub
End Class
