Imports System.Data.SqlClient

Partial Public Class fmSI
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Public CanClose As Boolean = False
    ''' <summary>
    ''' Sized once at form creation: two rows by FinanceSource.Count columns, not resized if that
    ''' count later changes.
    ''' </summary>
    Public FinanceCompanies As Array = Array.CreateInstance(GetType([String]), 2, m1.FinanceSource.Count)
    Public IsExported As Exported = Exported.NotExported

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Skipped during finalization, when managed components must not be touched.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
End Class
