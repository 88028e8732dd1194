''' <summary>
''' Gives the form's buttons hover styling and opens web pages in the default browser, with the
''' privacy-policy and addendum buttons sharing one pair of enter and leave handlers and the
''' continue button using the green pair.
''' </summary>
Public Class fmGDPR

    ''' <summary>
    ''' Passing sender lets this one handler serve both buttons, since it acts on whichever control
    ''' raised the event.
    ''' </summary>
    Private Sub btnPrivacyPolicy_MouseEnter(sender As Object, e As EventArgs) Handles _
        btnPrivacyPolicy.MouseEnter, btnViewAddendum.MouseEnter
        Call EnterButton(sender)
    End Sub

    Private Sub btnPrivacyPolicy_MouseLeave(sender As Object, e As EventArgs) Handles _
        btnPrivacyPolicy.MouseLeave, btnViewAddendum.MouseLeave
        Call LeaveButton(sender)
    End Sub

    Private Sub btnSaveContacts_MouseEnter(sender As Object, e As EventArgs) Handles btnContinue.MouseEnter
        Call EnterGreenButton(sender)
    End Sub

    Private Sub btnSaveContacts_MouseLeave(sender As Object, e As EventArgs) Handles btnContinue.MouseLeave
        Call LeaveGreenButton(sender)
    End Sub

    Private Sub btnPrivacyPolicy_Click(sender As Object, e As EventArgs) Handles btnPrivacyPolicy.Click
        ' Starting a process with a web address hands it to the shell, which opens it in the
        ' default browser.
        System.Diagnostics.Process.Start("http://productsite.example/PrivacyPolicy.htm")
    End Sub

    Private Sub btnPrintContactList_Click(sender As Object, e As EventArgs) Handles btnViewAddendum.Click
        System.Diagnostics.Process.Start("http://productsite.example/ProcessingAddendumToTermsAndConditions.htm")
    End Sub

End Class
