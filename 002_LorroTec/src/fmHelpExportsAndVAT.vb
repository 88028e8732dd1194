''' <summary>
''' Help form whose finish button is restyled on hover by shared green-button helpers, with one link
''' opening a web page and another showing fmEOE modally.
''' </summary>
Public Class fmHelpExportsAndVAT

    Private Sub btnFinished_MouseEnter(sender As Object, e As EventArgs) Handles btnFinished.MouseEnter

        Call EnterGreenButton(sender)

    End Sub

    Private Sub btnFinished_MouseLeave(sender As Object, e As EventArgs) Handles btnFinished.MouseLeave

        Call LeaveGreenButton(sender)

    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' Process.Start hands the web address to the shell, which opens the default browser
        ' without this form waiting.
        System.Diagnostics.Process.Start("http://ec.europa.eu/taxation_customs/vies/vatRequest.html")

    End Sub

    Private Sub LinkLabel3_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        ' ShowDialog blocks this form until fmEOE closes.
        fmEOE.ShowDialog()
    End Sub

End Class
