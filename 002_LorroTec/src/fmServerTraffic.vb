Public Class fmServerTraffic

    ''' <summary>
    ''' Moves the form up by twice its height; a Height of 100 lifts it 200 pixels.
    ''' </summary>
    Private Sub fmServerTraffic_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' parent form is mdimain, reducing its height to a third of screen 
            ' means that I need to position this form in accordance with that
            Me.Location = New Point(Me.Location.X, Me.Location.Y - (Me.Height * 2))
            Me.BringToFront()
            Me.Refresh()
        Catch ex As Exception

        End Try

    End Sub
End Class
