''' <summary>
''' Shows a closing notice and ends the whole process with End, either when Button1 is clicked or on
''' the first Timer2 tick after the form loads, whichever comes first; mouse enter and leave only
''' restyle Button1 through shared helpers.
''' </summary>
Public Class fmClosingOnClockReset

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        End
    End Sub

    Private Sub fmClosingOnClockReset_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Timer2.Start()
    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        End
    End Sub

    Private Sub Button1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.MouseEnter
        EnterButton(sender)
    End Sub
    Private Sub Button1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.MouseLeave
        LeaveButton(sender)
    End Sub
End Class
