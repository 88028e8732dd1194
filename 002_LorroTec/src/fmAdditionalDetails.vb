''' <summary>
''' Lets the user open one of three public vehicle-check web pages in the default browser by
''' selecting a radio button, with red hover styling on the close button from shared helpers. Load
''' clears every selection first.
''' </summary>
Public Class fmAdditionalDetails
    Private Sub fmAdditionalDetails_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Setting False can still raise CheckedChanged, but each handler's Checked test stops any
        ' page from opening.
        radbtnCheckMOTHistory.Checked = False
        radbtnCheckMOTStatus.Checked = False
        radbtnInsurance.Checked = False
    End Sub
    Private Sub btnCancel_MouseLeave(sender As Object, e As EventArgs) Handles btnCloseWindow.MouseLeave
        LeaveRedButton(sender)
    End Sub
    Private Sub btnCancel_MouseEnter(sender As Object, e As EventArgs) Handles btnCloseWindow.MouseEnter
        EnterRedButton(sender)
    End Sub
    Private Sub radbtnCheckMOTStatus_CheckedChanged(sender As Object, e As EventArgs) Handles radbtnCheckMOTStatus.CheckedChanged
        ' The handler also fires on uncheck, hence the test; clicking an already-checked button
        ' raises no event, so the page reopens only after another choice.
        If radbtnCheckMOTStatus.Checked Then
            Diagnostics.Process.Start("https://www.gov.uk/check-vehicle-tax/")
        End If

    End Sub

    Private Sub radbtnCheckMOTHistory_CheckedChanged(sender As Object, e As EventArgs) Handles radbtnCheckMOTHistory.CheckedChanged
        If radbtnCheckMOTHistory.Checked Then
            Diagnostics.Process.Start("https://www.gov.uk/check-mot-history/")
        End If

    End Sub

    Private Sub radbtnInsurance_CheckedChanged(sender As Object, e As EventArgs) Handles radbtnInsurance.CheckedChanged
        If radbtnInsurance.Checked Then
            Diagnostics.Process.Start("http://ownvehicle.askmid.com/")
        End If
    End Sub
End Class
