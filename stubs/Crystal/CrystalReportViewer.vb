' Stand-in for the Crystal Reports viewer control (CrystalDecisions.Windows.Forms), not the real one:
' it shows the report handed to it as plain text (file name, parameters, data rows; no formulas, no pages)
' in a read-only multi-line text box filling the control. Text returns that text.

Namespace CrystalDecisions.Windows.Forms

    Public Enum ToolPanelViewType
        None
    End Enum

    Public Class CrystalReportViewer
        Inherits Global.System.Windows.Forms.Control

        Private ReadOnly _box As New Global.System.Windows.Forms.TextBox With {
            .Multiline = True, .ReadOnly = True, .WordWrap = False, .MaxLength = Integer.MaxValue,
            .ScrollBars = Global.System.Windows.Forms.ScrollBars.Both, .Dock = Global.System.Windows.Forms.DockStyle.Fill,
            .Font = New Drawing.Font(Drawing.FontFamily.GenericMonospace, 9)}
        Private _reportSource As Object

        Public Sub New()
            Controls.Add(_box)
        End Sub

        Public Property ShowZoomButton As Boolean = True
        Public Property ToolPanelView As ToolPanelViewType

        ''' <summary>The report to show (a ReportDocument). It is shown again when the viewer becomes visible,
        ''' since callers set parameters and data after handing it over.</summary>
        Public Property ReportSource As Object
            Get
                Return _reportSource
            End Get
            Set(value As Object)
                _reportSource = value
                ShowReport()
            End Set
        End Property

        ''' <summary>The plain text has no pages to fit, so the zoom factor changes nothing.</summary>
        Public Sub Zoom(zoomFactor As Integer)
        End Sub

        ''' <summary>The text the viewer shows.</summary>
        Public Shadows ReadOnly Property Text As String
            Get
                Return _box.Text
            End Get
        End Property

        Protected Overrides Sub OnVisibleChanged(e As EventArgs)
            MyBase.OnVisibleChanged(e)
            If Visible Then ShowReport()
        End Sub

        Private Sub ShowReport()
            Dim report = TryCast(_reportSource, CrystalDecisions.CrystalReports.Engine.ReportDocument)
            _box.Text = If(report Is Nothing, "", report.ReportText())
        End Sub
    End Class

End Namespace
