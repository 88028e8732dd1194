Partial Public Class fmPI
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Public IsPIorSor As PIorSor = PIorSor.Unknown
    Public SIVChanged As Boolean = False
    Public CanClose As Boolean = True
    Public VATExempt As Boolean = False
    ''' <summary>
    ''' Starts at -1 rather than 0, so an unset rate stays distinguishable from a genuine zero rate.
    ''' </summary>
    Public VATRate As Double = -1
    Public IsNewPI As Boolean = False
    Public IsNewSOR As Boolean = False
    Public ViewSoldPI As Boolean = True

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components may still be Nothing here, so check before disposing it.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
