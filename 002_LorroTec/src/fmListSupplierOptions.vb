''' <summary>
''' Gives the Save and Cancel buttons their hover look by calling shared helpers on mouse enter and
''' leave, green for Save and red for Cancel, passing each button as the sender.
''' </summary>
Public Class fmListSupplierOptions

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

End Class
