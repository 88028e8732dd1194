''' <summary>
''' A form whose four policy buttons each open one web page through Process.Start, while its hover
''' handlers pass the button under the pointer to the shared EnterButton/LeaveButton routines, or to
''' EnterGreenButton/LeaveGreenButton for the continue button.
''' </summary>
Public Class fmPoliciesAndSecurity

    ''' <summary>
    ''' One handler serves all four policy buttons, so sender is what tells EnterButton which button
    ''' was entered; a new policy button must be added to this Handles list and to the MouseLeave
    ''' one.
    ''' </summary>
    Private Sub btnTermsAndConditions_MouseEnter(sender As Object, e As EventArgs) Handles btnViewAddendum.MouseEnter, btnPrivacyPolicy.MouseEnter, btnPrivacyNotice.MouseEnter, btnTermsAndConditions.MouseEnter
        EnterButton(sender)
    End Sub

    Private Sub btnTermsAndConditions_MouseLeave(sender As Object, e As EventArgs) Handles btnViewAddendum.MouseLeave, btnPrivacyPolicy.MouseLeave, btnPrivacyNotice.MouseLeave, btnTermsAndConditions.MouseLeave
        LeaveButton(sender)
    End Sub

    ''' <summary>
    ''' The continue button has its own handler pair, routed to the green routines rather than the
    ''' shared ones.
    ''' </summary>
    Private Sub btnContinue_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnContinue.MouseEnter
        EnterGreenButton(sender)
    End Sub

    Private Sub btnContinue_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnContinue.MouseLeave
        LeaveGreenButton(sender)
    End Sub

    Private Sub btnTermsAndConditions_Click(sender As Object, e As EventArgs) Handles btnTermsAndConditions.Click
        ' Each click hands a fixed page address to Process.Start, and nothing here catches an
        ' exception it raises.
        Process.Start("www.dealer-software.example/terms.html")
    End Sub

    Private Sub btnPrivacyNotice_Click(sender As Object, e As EventArgs) Handles btnPrivacyNotice.Click
        Process.Start("www.dealer-software.example/PrivacyNotice.htm")
    End Sub

    Private Sub btnPrivacyPolicy_Click(sender As Object, e As EventArgs) Handles btnPrivacyPolicy.Click
        Process.Start("www.dealer-software.example/PrivacyPolicy.htm")
    End Sub

    Private Sub btnViewAddendum_Click(sender As Object, e As EventArgs) Handles btnViewAddendum.Click
        Process.Start("www.dealer-software.example/ProcessingAddendumToTermsAndConditions.htm")
    End Sub
End Class
