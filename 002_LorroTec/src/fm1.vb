Imports CrystalDecisions.CrystalReports.Engine
Imports System.Security.Cryptography
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class fm1
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' A DataGridView column object can sit in only one grid's Columns collection at a time. Adding
    ''' a column that already belongs to a grid throws InvalidOperationException.
    ''' </summary>
    Friend WithEvents DisplayMTADataGridViewCheckBoxColumn As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ToolStripSeparator41 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SearchFinanceCompaniesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' This is a Windows Forms timer, so Tick runs on the UI thread and handlers may touch controls
    ''' directly. It cannot fire while the UI thread is busy, so a long-running handler delays the
    ''' next tick rather than overlapping it. Interval is in milliseconds and must be greater than
    ''' zero, and its resolution is coarse (tens of milliseconds).
    ''' </summary>
    Friend WithEvents IdleTimer As System.Windows.Forms.Timer
    Friend WithEvents CheckWhichRecordsToKeep As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents radbtnVehicleSalesData As System.Windows.Forms.RadioButton
    Friend WithEvents radbtnHMRCStockBook As System.Windows.Forms.RadioButton
    Friend WithEvents Label3 As System.Windows.Forms.Label

    ''' <summary>
    ''' Win32 GetLastInputInfo fills the structure passed ByRef with the tick count of the last
    ''' keyboard or mouse input in this session. The structure's cbSize must be set to its
    ''' marshalled size before the call, or the call returns False and leaves dwTime unset. dwTime
    ''' is a 32-bit millisecond tick that wraps after about 49.7 days. Idle time is the current tick
    ''' minus dwTime, for example 120000 - 90000 = 30000 ms, or 30 seconds. VB checks Integer
    ''' overflow by default, so that subtraction throws OverflowException across the wrap unless it
    ''' is done in Long and masked back to 32 bits.
    ''' </summary>
    Private Declare Function GetLastInputInfo Lib "user32.dll" (ByRef plii As LASTINPUTINFO) As Boolean
    ''' <summary>
    ''' These Public fields can be read and written by any code holding this form instance. A value
    ''' seen here may have been changed by another form since it was last set on this form.
    ''' </summary>
    Public CheckFirstUse As fm1.IsFirstUse
    Public dgContactsGridIndexfm1 As Integer
    Public TypeOfContact As fm1.ContactType
    Public ButtonState As fm1.ToolButtonState
    'Declare variables which will store information used throughout the project
    ''' <summary>
    ''' These Integer fields start at 0 until assigned. A 0 read before any assignment is the
    ''' default value, not a chosen record.
    ''' </summary>
    Public StockCountOnADate As Integer
    Public StockNumber As Integer
    Public ExStockNumber As Integer
    ''' <summary>
    ''' Dates kept as String are only as portable as the culture used to write and read them. A
    ''' day/month string parses to a different date under en-GB than under en-US, so format and
    ''' parse these with the same culture.
    ''' </summary>
    Public StartDateString As String
    Public EndDateString As String
    ''' <summary>
    ''' A DataGridViewColumn object belongs to one grid. A stored column therefore only describes
    ''' the sort of the grid it came from, and is Nothing until first assigned.
    ''' </summary>
    Public ThisSortedColumn As DataGridViewColumn
    ''' <summary>
    ''' SortOrder.None means unsorted. DataGridView.Sort takes a ListSortDirection, so a stored None
    ''' has no direction to reapply.
    ''' </summary>
    Public ThisSortOrder As SortOrder
    Public ContactNumber As Integer
    ''' <summary>
    ''' Because this is Shared, one value is held for the whole process and is reachable as
    ''' fm1.NewPaymentInvoiceNumber without an instance. It starts at 0, and every fm1 instance
    ''' reads and writes the same value.
    ''' </summary>
    Public Shared NewPaymentInvoiceNumber As Integer
End Class
