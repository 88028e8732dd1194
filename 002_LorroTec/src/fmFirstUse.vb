''' <summary>
''' A first-run window that stays open until the user picks one of three radio options and presses
''' Continue, or quits the program through Cancel; the CanClose flag, set only in the Continue
''' handler, decides in FormClosing whether a close request goes through.
''' </summary>
Public Class fmFirstUse
    ''' <summary>
    ''' Starts False, so closing from the title bar or with Alt+F4 is refused until a valid
    ''' Continue.
    ''' </summary>
    Dim CanClose As Boolean = False
    Private Sub fmFirstUse_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = "Welcome to the MTA Motor Trader system.  Version " & My.Application.Info.Version.ToString
    End Sub


    Private Sub btnContinue_MouseEnter(sender As Object, e As EventArgs) Handles btnContinue.MouseEnter
        m1.EnterGreenButton(sender)
    End Sub

    Private Sub btnContinue_MouseLeave(sender As Object, e As EventArgs) Handles btnContinue.MouseLeave
        m1.LeaveGreenButton(sender)
    End Sub

    Private Sub btnCancel_MouseEnter(sender As Object, e As EventArgs) Handles btnCancel.MouseEnter
        m1.EnterRedButton(sender)
    End Sub

    Private Sub btnCancel_MouseLeave(sender As Object, e As EventArgs) Handles btnCancel.MouseLeave
        m1.LeaveRedButton(sender)
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        MessageBox.Show("The program will now close.", "Cancel selected.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        ' End then halts the process directly, so the CanClose check in FormClosing never applies.
        CloseApplicationOpenWindows()
        End
    End Sub

    Private Sub btnContinue_Click(sender As Object, e As EventArgs) Handles btnContinue.Click
        If radbtnNewUser.Checked = False And radbtnHasData.Checked = False And radbtnHasBackup.Checked = False Then
            CanClose = False
            MessageBox.Show("Make a selection to continue or click on Cancel to exit.", "One selection is required to continue.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            ' Set before Close, because Close raises FormClosing, which reads this flag.
            CanClose = True
            Me.Close()
        End If
    End Sub

    Private Sub fmFirstUse_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Cancels every close attempt unless Continue has just set CanClose to True.
        e.Cancel = Not CanClose
    End Sub
End Class
