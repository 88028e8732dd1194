''' <summary>
''' Asks for a start-up password, compares the entry with the decrypted stored password, and closes
''' the form on a match. An entry built from "MTA" plus the stored telephone number clears the
''' password instead. Wrong entries are counted in trys, and the third one ends the process.
''' Choosing Cancel on the retry prompt calls ResetCurrentComputer, then closes all windows and
''' ends. Mouse enter and leave only restyle the button through shared helpers.
''' </summary>
Public Class fmEnterPassword

    ''' <summary>
    ''' Counts the wrong entries already retried. It starts at 0, and a wrong entry made while it is
    ''' 2 ends the program.
    ''' </summary>
    Dim trys As Integer = 0

    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter goes through the same path as clicking Done. The handler never reads sender or
            ' e, so passing Nothing is harmless.
            btnDone_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub btnDone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDone.Click
        Dim remove_mock As String
        Dim passw As String = String.Empty
        ' With no stored password, Done does nothing and the form stays open.
        If mysettings.IsMyPasswordNull Then
            Exit Sub
        Else
            passw = mysettings.MyPassword
        End If
        passw = DecryptString(passw)
        Dim tele As String
        If mysettings.IsTelephoneNull Then
            tele = String.Empty
        Else
            tele = mysettings.Telephone
        End If
        ' Spaces are stripped and case is ignored, so a telephone value of "555 1234" gives
        ' "mta5551234", and an entry of "MTA 555 1234" matches it.
        remove_mock = LCase(Trim(Replace("MTA" & tele, " ", String.Empty))) ' password to clear the password.

        If LCase(Trim(Replace(TextBox1.Text, " ", String.Empty))) = remove_mock Then
            mysettings.MyPassword = remove_mock
            MessageBox.Show("The password has been cleared.", "Start-up password removed.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Close()
            Exit Sub
        End If

        ' This check is exact: it is case-sensitive and does not trim, unlike the clearing phrase
        ' above.
        If Not TextBox1.Text = passw Then
            ' Wrong entries at trys 0 and 1 each raise it by one, so this branch handles the third
            ' wrong entry.
            If trys = 2 Then
                Me.Hide()
                MessageBox.Show("Unable to continue after three attempts." & vbCrLf & vbCrLf & "Contact MTA Support for assistance if you have forgotten your password.", "This program will now close.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Refresh()
                Try
                    CloseApplicationOpenWindows()
                Catch ex As Exception

                Finally
                    End
                End Try
            ElseIf trys < 2 Then

                ' Retry clears the box for another attempt. Cancel falls through to the
                ' reset-and-exit path.
                If MessageBox.Show("Incorrect password.", "Try again.", MessageBoxButtons.RetryCancel, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Retry Then
                    trys = trys + 1
                    TextBox1.Clear()
                    TextBox1.Focus()
                Else
                    Try
                        ' A failed reset is only logged, so the windows are still closed and the
                        ' process still ends.
                        ResetCurrentComputer()
                    Catch ex As Exception
                        AddLogOnLine(ex.Message & " fmEnterPassword 54 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError)
                    End Try
                    Try
                        CloseApplicationOpenWindows()
                    Catch ex As Exception

                    Finally
                        End
                    End Try
                End If

            ElseIf trys = 2 Then
                If MessageBox.Show("Incorrect password.", "Try again.", MessageBoxButtons.OK, MessageBoxIcon.Information) = Windows.Forms.DialogResult.OK Then
                    trys = trys + 1
                    TextBox1.Clear()
                    TextBox1.Focus()
                Else
                    Try
                        ResetCurrentComputer()
                    Catch ex As Exception
                        AddLogOnLine(ex.Message & " fmEnterPassword 81 Version:" & My.Application.Info.Version.ToString, ex.ToString, LogCode.CodeError)
                    End Try
                    Try
                        CloseApplicationOpenWindows()
                    Catch ex As Exception

                    Finally
                        End
                    End Try
                End If
            End If

        Else
            ' A correct password simply closes this form.
            Me.Close()
        End If
    End Sub

    Private Sub btnDone_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDone.MouseEnter
        EnterGreenButton(sender)
    End Sub
    Private Sub btnDone_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDone.MouseLeave
        LeaveGreenButton(sender)
    End Sub

End Class
