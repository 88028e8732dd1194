''' <summary>
''' Launches a remote-support session from the Connect button. If the session shortcut already
''' exists on the public desktop, the button opens it. Otherwise it explains the first-use download
''' and opens the installer address. Any failure is shown to the user and logged with the
''' application version. The mouse handlers restyle both buttons through shared helpers.
''' </summary>
Public Class fmRescue
    Private Sub btnConnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConnect.Click
        Try
            ' initiate shortcut
            If My.Computer.FileSystem.FileExists("C:\Users\Public\Desktop\MTA Rescue Support (allow 3 minutes to reply).lnk") Then
                Process.Start("C:\Users\Public\Desktop\MTA Rescue Support (allow 3 minutes to reply).lnk")
            Else

                MessageBox.Show("For the first use only, a small application will download.  Select RUN and accept default options.", "Download required for first use of this utility.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Each click re-checks the shortcut, so this download path repeats until that
                ' shortcut file exists.
                Process.Start("www.vendor-site.example/LorroTec/Downloads/LogMeInRescueCallingCard.msi")

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error fmRescue-13", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' Logs the short message tagged with the version, plus the full exception text.
            m1.AddLogOnLine(ex.Message & " res14 Version:" & My.Application.Info.Version.ToString, ex.ToString, m1.LogCode.CodeError)
        End Try

    End Sub

    Private Sub btnConnect_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConnect.MouseEnter
        EnterGreenButton(sender)
    End Sub

    Private Sub btnConnect_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConnect.MouseLeave
        LeaveGreenButton(sender)
    End Sub

    Private Sub btnClose_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.MouseEnter
        EnterRedButton(sender)
    End Sub

    Private Sub btnClose_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.MouseLeave
        LeaveRedButton(sender)
    End Sub
End Class
