' A Windows Forms invoice window whose controls are declared here and built by InitializeComponent
' in the constructor, with Dispose releasing the designer's component container before the base
' form. Its public fields carry invoice state for other code to set on the instance.
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports System.Security.AccessControl
Imports ZipForge


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class fmInvoice
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents PictureBox9 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox10 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents lblPaidUp As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lblAt0 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label8 As Label
    Friend WithEvents cbExport As CheckBox

    Public IsNewInvoice As Boolean = False
    Public IsNewPayment As Boolean = False
    ''' <summary>
    ''' Starts as Nothing, and ThisInvoiceNumber starts at zero, until other code assigns them.
    ''' </summary>
    Public CurrentInvoiceRow As DataRowView
    Public ContactIDString As String
    Public Category As String
    Private TempPurchaser As String
    Public ThisInvoiceNumber As Integer

    ''' <summary>
    ''' InitializeComponent must run first, because the WithEvents control fields stay Nothing until
    ''' it creates them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is released only on an explicit Dispose, and only when it exists.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs on every call, so the form's own resources are released even when the container was
        ' Nothing.
        MyBase.Dispose(disposing)
    End Sub

End Class
