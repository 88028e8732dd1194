''' <summary>
''' Sends btnFinished's mouse-enter and mouse-leave events to the shared EnterGreenButton and
''' LeaveGreenButton routines, casting the sender to Button first.
''' </summary>
Public Class fmHelpInvoiceBillType

    Private Sub btnFinished_MouseEnter(sender As Object, e As EventArgs) Handles btnFinished.MouseEnter
        EnterGreenButton(CType(sender, Button))
    End Sub

    Private Sub btnFinished_MouseLeave(sender As Object, e As EventArgs) Handles btnFinished.MouseLeave
        LeaveGreenButton(CType(sender, Button))
    End Sub
End Class
