''' <summary>
''' Lets the user pick a date, then counts the stock held at the end of that day and totals its SIV.
''' On Save, a future date is rejected. Otherwise FillDateSoldCol copies each sold item's sale date
''' from m1.SISource into m1.PISource and filters PISource to the items held on that day. It stores
''' the row count in StockCountOnDay and calls GetSIVTotal, which sums SIV over the same filter into
''' SIVTotal. The caller reads both public fields once the dialog returns OK.
''' </summary>
Public Class fmSelectDate

    Public SIVTotal As Decimal
    Public StockCountOnDay As Integer

    ''' <summary>
    ''' Shows the tooltip text in the status bar, and cancelling the popup stops the tooltip itself
    ''' from being drawn.
    ''' </summary>
    Private Sub ToolTip1_Popup(ByVal sender As Object, ByVal e As System.Windows.Forms.PopupEventArgs) Handles ToolTip1.Popup
        ToolStripStatusLabel1.Text = ToolTip1.GetToolTip(e.AssociatedControl)
        e.Cancel = True
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        If DateTimePicker1.Value.Date > Today.Date Then
            MessageBox.Show("The date cannot be set into the future.", "Invalid date, unable to continue.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            DateTimePicker1.Focus()
            ' No result is set on this path, so the dialog stays open after a rejected date.
            Me.DialogResult = Windows.Forms.DialogResult.None
            Exit Sub
        End If

        FillDateSoldCol()

    End Sub

    Private Sub FillDateSoldCol()

        Me.Cursor = Cursors.WaitCursor
        PB.Visible = True
        lblSifting.Visible = True
        Refresh()

        ' Clears any filter so that both the loop below and the progress bar maximum cover every
        ' purchase row.
        m1.PISource.RemoveFilter()

        Dim i As Integer
        Dim SirowView As DataRowView
        Dim PirowView As DataRowView


        Dim selDay As Integer = Microsoft.VisualBasic.Day(DateTimePicker1.Value.Date)
        Dim selMonth As Integer = Microsoft.VisualBasic.Month(DateTimePicker1.Value.Date)
        Dim selYear As Integer = Microsoft.VisualBasic.Year(DateTimePicker1.Value.Date)

        PB.Minimum = 0
        PB.Maximum = m1.PISource.Count
        PB.Step = 1
        PB.Value = 0

        For Each PirowView In m1.PISource

            PB.Value += 1

            If CBool(PirowView("InStock")) = False Then

                ' A sold item is matched to its sale row by StockNumber against ExStockNumber, and
                ' Find returns -1 when there is no such row.
                i = m1.SISource.Find("ExStockNumber", CInt(PirowView("StockNumber")))
                m1.SISource.Position = i
                SirowView = CType(m1.SISource.Current, DataRowView)

                ' DateSold is written only when a sale row was found; otherwise the row keeps the
                ' DateSold it already had.
                If i > -1 Then

                    Try
                        PirowView("DateSold") = CDate(SirowView("DateOfSale"))

                    Catch ex As Exception

                        ' A failed copy, such as a DateOfSale that cannot convert to a date, shows
                        ' the error and the loop goes on with the next row.
                        MessageBox.Show(ex.ToString, ex.Message)

                    End Try

                End If

            End If

        Next


        ' Dates go inside # marks in month/day/year order, the form filter expressions read. For 5
        ' March 2024 the literal is #3/5/2024#. An item bought 1 March and sold 5 March is left
        ' out because DateSold must be later than the day. One sold 6 March, or still in stock, is
        ' counted.
        m1.PISource.Filter = "(InStock = False and DateOfPurchase <= #" & selMonth & _
                             "/" & selDay & _
                             "/" & selYear & "# and DateSold > #" & _
                             selMonth & _
                             "/" & selDay & _
                             "/" & selYear & "#) or " & _
                             "(InStock = True and DateofPurchase <= #" & _
                             selMonth & _
                             "/" & selDay & _
                             "/" & selYear & "#)"


        StockCountOnDay = m1.PISource.Count

        GetSIVTotal(DateTimePicker1.Value.Date)

        ' Setting OK closes the dialog as accepted, so this comes only after both results are
        ' stored.
        Me.DialogResult = Windows.Forms.DialogResult.OK

        Me.Cursor = Cursors.Default

    End Sub


    ''' <summary>
    ''' Applies the held-on-day filter for atDate, totals SIV into SIVTotal, then restores the
    ''' filter it found, so the caller's view is unchanged.
    ''' </summary>
    Public Sub GetSIVTotal(ByVal atDate As Date)

        Dim rowView As DataRowView

        Dim selDay As Integer = Microsoft.VisualBasic.Day(atDate)
        Dim selMonth As Integer = Microsoft.VisualBasic.Month(atDate)
        Dim selYear As Integer = Microsoft.VisualBasic.Year(atDate)


        Dim tFilter As String

        tFilter = m1.PISource.Filter


        m1.PISource.Filter = "(InStock = False and DateOfPurchase <= #" & selMonth &
                        "/" & selDay &
                        "/" & selYear & "# and DateSold > #" & selMonth &
                        "/" & selDay &
                        "/" & selYear & "#) or " &
                        "(InStock = True and DateofPurchase <= #" &
                        selMonth &
                        "/" & selDay &
                        "/" & selYear & "#)"

        SIVTotal = 0

        For Each rowView In m1.PISource
            ' Flagged rows pass their SIV and their own VATRate through
            ' m1.GetExVATAmountFromIncVATAmount before being added. Other rows add SIV unchanged.
            If CBool(rowView("VATQualifying")) = True Then
                Dim grosstotal As Decimal = CDec(rowView("SIV"))
                Dim VATrate As Double = CDbl(rowView("VATRate"))

                SIVTotal += m1.GetExVATAmountFromIncVATAmount(grosstotal, VATrate)
            Else
                SIVTotal += CDec(rowView("SIV"))
            End If
        Next

        m1.PISource.Filter = tFilter

    End Sub

    ''' <summary>
    ''' Each button hands itself to a paired m1 call on mouse enter and leave, the green pair for
    ''' Save and the red pair for Cancel.
    ''' </summary>
    Private Sub btnSave_MouseEnter(sender As Object, e As System.EventArgs) Handles btnSave.MouseEnter
        m1.EnterGreenButton(CType(sender, Button))
    End Sub

    Private Sub btnSave_MouseLeave(sender As Object, e As System.EventArgs) Handles btnSave.MouseLeave
        m1.LeaveGreenButton(CType(sender, Button))
    End Sub

    Private Sub btnCancel_MouseEnter(sender As Object, e As System.EventArgs) Handles btnCancel.MouseEnter
        m1.EnterRedButton(CType(sender, Button))
    End Sub

    Private Sub btnCancel_MouseLeave(sender As Object, e As System.EventArgs) Handles btnCancel.MouseLeave
        m1.LeaveRedButton(CType(sender, Button))
    End Sub


End Class
