Partial Public Class fm1
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Public SIVTotal As Double = 0
    ''' <summary>
    ''' Set once when the form is built, so it keeps that day's date until other code changes it.
    ''' </summary>
    Public StockDate As DateTime = Today.Date
    Public RememberedStockNumber As Integer = 0
    Public splashfm2 As SplashScreen1 = New SplashScreen1()

    Public Sub New()
        InitializeComponent()
        FollowColumns(Me)
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components stays Nothing when the designer adds no components.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
