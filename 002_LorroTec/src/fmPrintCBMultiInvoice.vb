''' <summary>
''' Asks for the date and the bottom message of a combined invoice for one contact. The caller
''' (fm1 btnPrintMultipleInvoice) reads DateTimePicker1, TextBox1 and TextBox1's colour after OK.
''' </summary>
Public Class fmPrintCBMultiInvoice

    Private Sub CheckBoxRed_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxRed.CheckedChanged
        If CheckBoxRed.Checked Then TextBox1.ForeColor = Color.Red Else TextBox1.ForeColor = Color.Black
    End Sub

    Private Sub btnPrint_MouseEnter(sender As Object, e As EventArgs) Handles btnPrint.MouseEnter
        EnterGreenButton(sender)
    End Sub

    Private Sub btnPrint_MouseLeave(sender As Object, e As EventArgs) Handles btnPrint.MouseLeave
        LeaveGreenButton(sender)
    End Sub

    Private Sub btnCancel_MouseEnter(sender As Object, e As EventArgs) Handles btnCancel.MouseEnter
        EnterRedButton(sender)
    End Sub

    Private Sub btnCancel_MouseLeave(sender As Object, e As EventArgs) Handles btnCancel.MouseLeave
        LeaveRedButton(sender)
    End Sub
End Class
