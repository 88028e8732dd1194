''' <summary>
''' VAT help form whose two link labels each open a fixed web page in the system's default handler,
''' and whose Finished button is passed to m1 on mouse enter and leave.
''' </summary>
Public Class fmHelpVAT
    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' Process.Start hands the web address to the operating system rather than opening it
        ' inside the form.
        System.Diagnostics.Process.Start("http://customs.hmrc.gov.uk/channelsPortalWebApp/channelsPortalWebApp.portal?_nfpb=true&_pageLabel=pageVAT_ShowContent&id=HMCE_CL_000145&propertyType=document")
    End Sub

    Private Sub btnFinished_MouseEnter(sender As Object, e As EventArgs) Handles btnFinished.MouseEnter
        ' The cast is valid because this handler is wired only to btnFinished.
        m1.EnterGreenButton(CType(sender, Button))
    End Sub

    Private Sub btnFinished_MouseLeave(sender As Object, e As EventArgs) Handles btnFinished.MouseLeave
        ' Paired with the MouseEnter call.
        m1.LeaveGreenButton(CType(sender, Button))
    End Sub

    Private Sub LinkLabel2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        System.Diagnostics.Process.Start("https://www.gov.uk/guidance/trading-and-moving-goods-in-and-out-of-northern-ireland")
    End Sub
End Class
