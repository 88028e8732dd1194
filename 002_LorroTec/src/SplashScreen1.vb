''' <summary>
''' Shown while the program starts (fm1.splashfm2, whose progbar the start-up moves on) and, with
''' ShowCloseButton set, as the About box.
''' </summary>
Public NotInheritable Class SplashScreen1
    ''' <summary>
    ''' Set before showing: True for the About box, which the user closes; False while starting.
    ''' </summary>
    Public ShowCloseButton As Boolean = False

    Private Sub SplashScreen1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lblTitle.Text = My.Application.Info.Title
        lblVersion.Text = "Version " & My.Application.Info.Version.ToString
        lblCopyright.Text = My.Application.Info.Copyright
        btnClose.Visible = ShowCloseButton
        progbar.Visible = Not ShowCloseButton
    End Sub

    Private Sub btnClose_MouseEnter(sender As Object, e As EventArgs) Handles btnClose.MouseEnter
        EnterGreenButton(sender)
    End Sub

    Private Sub btnClose_MouseLeave(sender As Object, e As EventArgs) Handles btnClose.MouseLeave
        LeaveGreenButton(sender)
    End Sub
End Class
