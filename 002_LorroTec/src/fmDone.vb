''' <summary>
''' Shows briefly and then closes itself: loading repaints the form and starts Timer1, and the first
''' tick of Timer1 calls Close.
''' </summary>
Public Class fmDone
    Inherits System.Windows.Forms.Form

    Private ClickCounter As Integer = 0
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Me.Close()
    End Sub


    Private Sub fmDone_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Refresh()

        Timer1.Enabled = True
        Timer1.Start()
    End Sub

    Private Sub fmDone_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

    End Sub
End Class
