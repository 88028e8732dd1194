Partial Public Class fm1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The cash-book password gate of m1, which the other forms call as fm1.CheckCBPasswordIsSet.
    ''' </summary>
    Public Shared Function CheckCBPasswordIsSet() As Boolean
        Return m1.CheckCBPasswordIsSet()
    End Function

End Class
