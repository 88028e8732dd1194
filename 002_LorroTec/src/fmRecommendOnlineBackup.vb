' Gives the form's two buttons hover feedback by passing each button to a shared helper from
' LorroTec.m1 when the pointer enters or leaves it, using the green helpers for Save and the red
' helpers for Cancel.
Option Explicit On
Imports LorroTec.m1

Public Class fmRecommendOnlineBackup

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
