Partial Public Class fmSI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Enables the navigation buttons from SISource's position. NavigateSI moves the opposite way to
    ''' the button names (btnFirst goes to the last row, btnNext to the previous), so at the last
    ''' row First and Previous are off and at the first row Last and Next are off.
    ''' </summary>
    Public Sub SetNavButtonEnables()
        Dim AtLastRow As Boolean = SISource.Position >= SISource.Count - 1
        Dim AtFirstRow As Boolean = SISource.Position <= 0
        btnFirst.Enabled = Not AtLastRow
        btnPrevious.Enabled = Not AtLastRow
        btnLast.Enabled = Not AtFirstRow
        btnNext.Enabled = Not AtFirstRow
    End Sub

End Class
