''' <summary>
''' Help window about VAT-exempt exports. The Finished button gets hover styling from shared helper
''' routines, and each of the three link labels opens one guidance page on exports, Northern Ireland
''' trade or second-hand vehicle records.
''' </summary>
Public Class fmHelpVATExemptExport

    Private Sub btnFinished_MouseEnter(sender As Object, e As EventArgs) Handles btnFinished.MouseEnter
        ' This handler is wired only to btnFinished, so the cast to Button holds. It pairs with
        ' the MouseLeave handler below.
        Call EnterGreenButton(CType(sender, Button))
    End Sub

    Private Sub btnFinished_MouseLeave(sender As Object, e As EventArgs) Handles btnFinished.MouseLeave
        Call LeaveGreenButton(CType(sender, Button))
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' Process.Start is given a web address rather than a program, so the system's default
        ' handler opens the page.
        System.Diagnostics.Process.Start("https://www.gov.uk/guidance/vat-on-goods-exported-from-the-uk-notice-703")
    End Sub

    Private Sub LinkLabel2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        System.Diagnostics.Process.Start("https://www.gov.uk/guidance/trading-and-moving-goods-in-and-out-of-northern-ireland")
    End Sub

    Private Sub LinkLabel3_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        System.Diagnostics.Process.Start("https://www.gov.uk/guidance/check-which-records-to-keep-for-second-hand-vehicles-you-move-to-northern-ireland-for-resale")
    End Sub
End Class
