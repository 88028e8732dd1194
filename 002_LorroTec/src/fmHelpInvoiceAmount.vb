''' <summary>
''' Passes mouse-enter and mouse-leave on btnFinished to EnterGreenButton and LeaveGreenButton,
''' casting the sender to Button so the helpers receive that control.
''' </summary>
Public Class fmHelpInvoiceAmount

  Private Sub btnFinished_MouseEnter(sender As Object, e As EventArgs) Handles btnFinished.MouseEnter
    EnterGreenButton(CType(sender, Button))
  End Sub

  Private Sub btnFinished_MouseLeave(sender As Object, e As EventArgs) Handles btnFinished.MouseLeave
    LeaveGreenButton(CType(sender, Button))
  End Sub

End Class
