''' <summary>
''' Collects a direct debit holder's bank account name, first and last names, sort code and account
''' number, and checks that each is filled in. Key presses in the sort code and account number boxes
''' pass through IsDigitOnlyChar. VerifyForm marks each failing box through ErrorProvider1 and
''' returns the combined result. FormClosing calls VerifyForm and keeps the form open when it fails,
''' unless the cancel button has focus or CheckBox1 is checked. Changing CheckBox1 closes the form
''' with a DialogResult of No.
''' </summary>
Public Class fmDDRequired

    Private Sub tbSortCode_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tbAccountNo.KeyPress, tbSortCode.KeyPress
        ' Both boxes share this handler, and the character returned here replaces the one typed,
        ' so it decides what reaches the box.
        e.KeyChar = IsDigitOnlyChar(e.KeyChar)
    End Sub

    Public Function VerifyForm() As Boolean

        'first clear errorprovider
        ErrorProvider1.Clear()

        ' Each field has its own flag and every check runs, so all the errors show at once instead
        ' of stopping at the first.
        Dim bankAccountNameOK As Boolean = False
        Dim sortCodeOK As Boolean = False
        Dim accountNumberOK As Boolean = False
        Dim firstNameOK As Boolean = False
        Dim lastNameOK As Boolean = False

        'check bank account name

        Try
            If tbBankAccountName.Text = String.Empty Then
                ErrorProvider1.SetError(tbBankAccountName, "A bank account name is required to continue.")
            Else
                ErrorProvider1.SetError(tbBankAccountName, String.Empty)
                bankAccountNameOK = True
            End If

        Catch ex As Exception

        End Try

        If tbFirstName.Text = String.Empty Then
            ErrorProvider1.SetError(tbFirstName, "A first name is required to continue.")
        Else
            ErrorProvider1.SetError(tbFirstName, String.Empty)
            firstNameOK = True
        End If

        If tbLastName.Text = String.Empty Then
            ErrorProvider1.SetError(tbLastName, "A last name is required to continue.")
        Else
            ErrorProvider1.SetError(tbLastName, String.Empty)
            lastNameOK = True
        End If

        If tbSortCode.Text = String.Empty Then
            ErrorProvider1.SetError(tbSortCode, "A sort code is required to continue.")
        ElseIf Not Len(tbSortCode.Text) = 6 Then
            ErrorProvider1.SetError(tbSortCode, "The sort code needs to be 6 digits.")
        Else
            ErrorProvider1.SetError(tbSortCode, String.Empty)
            sortCodeOK = True
        End If

        If tbAccountNo.Text = String.Empty Then
            ErrorProvider1.SetError(tbAccountNo, "An account number is required to continue.")
        ElseIf Not Len(tbAccountNo.Text) = 8 Then
            ErrorProvider1.SetError(tbAccountNo, "The account number needs to be 8 digits.")
        Else
            ErrorProvider1.SetError(tbAccountNo, String.Empty)
            accountNumberOK = True
        End If

        ' And, not AndAlso, joins flags that are already computed, and any single false flag makes
        ' the whole form invalid.
        Return bankAccountNameOK And sortCodeOK And accountNumberOK And firstNameOK And lastNameOK

    End Function

    Private Sub fmDDRequired_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' If the cancel button holds focus when closing starts, the form closes with no checks at
        ' all.
        If btnCancel.Focused Then
        Else
            If CheckBox1.CheckState = CheckState.Checked Then

            Else
                ' Cancelling the close keeps the form open with the error icons that VerifyForm
                ' has just set still showing.
                If VerifyForm() = False Then
                    e.Cancel = True
                    Exit Sub
                End If
                e.Cancel = False
            End If

        End If
    End Sub

    Private Sub btnSave_MouseEnter(sender As Object, e As EventArgs) Handles btnSave.MouseEnter
        EnterGreenButton(sender)
    End Sub

    Private Sub btnSave_MouseLeave(sender As Object, e As EventArgs) Handles btnSave.MouseLeave
        LeaveGreenButton(sender)
    End Sub

    Private Sub btnCancel_MouseEnter(sender As Object, e As EventArgs) Handles btnCancel.MouseEnter
        EnterRedButton(sender)
    End Sub

    Private Sub btnCancel_MouseLeave(sender As Object, e As EventArgs) Handles btnCancel.MouseLeave
        LeaveRedButton(sender)
    End Sub

    ''' <summary>
    ''' This runs on any change of check state, whether the box is being checked or unchecked.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        DialogResult = DialogResult.No
        Close()
    End Sub

    ''' <summary>
    ''' The End statement stops the whole program at once, without going through this form's closing
    ''' checks.
    ''' </summary>
    Private Sub CloseMTA_Click(sender As Object, e As EventArgs) Handles CloseMTA.Click
        End
    End Sub
End Class
