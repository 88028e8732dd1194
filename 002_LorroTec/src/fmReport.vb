''' <summary>
''' The report viewer window. Callers load a ReportDocument, hand it to CrystalReportViewer1 (which fills
''' the window), set the caption and size and show the window modally; the report is disposed after it closes.
''' </summary>
Public Class fmReport

End Class
