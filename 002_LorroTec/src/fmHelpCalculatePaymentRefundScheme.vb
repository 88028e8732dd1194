''' <summary>
''' Help form where clicking a text box opens a guidance web page through the system's default
''' handler, and the Finished button's hover styling comes from shared green-button helpers.
''' </summary>
Public Class fmHelpCalculatePaymentRefundScheme


    Private Sub RichTextBox20_Click(sender As Object, e As EventArgs) Handles RichTextBox20.Click
        System.Diagnostics.Process.Start("https://www.gov.uk/guidance/how-to-work-out-the-value-of-a-vehicle-for-the-second-hand-motor-vehicle-payment-scheme")
    End Sub

    Private Sub btnFinished_MouseEnter(sender As Object, e As EventArgs) Handles btnFinished.MouseEnter
        ' The sender is passed on so that one helper can restyle whichever button raised the
        ' event.
        EnterGreenButton(sender)
    End Sub
    Private Sub btnFinished_MouseLeave(sender As Object, e As EventArgs) Handles btnFinished.MouseLeave
        LeaveGreenButton(sender)
    End Sub


End Class
