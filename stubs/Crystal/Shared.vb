' Stand-in for the Crystal Reports shared types (CrystalDecisions.Shared, .Shared.Interop, .ReportSource),
' not the real library: only the enums, interfaces and classes the program's report code names.

Namespace CrystalDecisions.[Shared]

    ' The names matter: the contacts reports pass SortDirection.X.ToString as their "SortOrder" parameter.
    Public Enum SortDirection
        AscendingOrder
        DescendingOrder
        NoSortOrder
    End Enum

    Public Enum PaperOrientation
        Portrait
        Landscape
    End Enum

    ' Xml is written as XML of the parameters and rows; every other format as the viewer's plain text.
    Public Enum ExportFormatType
        PortableDocFormat
        Xml
    End Enum

    Public Interface IParameterField
        ReadOnly Property Name As String
    End Interface

    Public Interface IConnectionInfo
        Sub SetConnection(server As String, database As String, user As String, password As String)
    End Interface

    ''' <summary>The report's data connections: one, which SetConnection points at a database file.</summary>
    Public Class DataSourceConnections
        Inherits List(Of IConnectionInfo)
    End Class

    ''' <summary>Keeps where the report was pointed (the password is not kept); the report shows it.</summary>
    Friend Class ConnectionInfo
        Implements IConnectionInfo
        Friend Server, Database As String

        Public Sub SetConnection(server As String, database As String, user As String, password As String) Implements IConnectionInfo.SetConnection
            Me.Server = server
            Me.Database = database
        End Sub
    End Class

    ''' <summary>Passed to ICachedReport.GetCustomizedCacheKey; carries nothing here.</summary>
    Public Class RequestContext
    End Class

    ''' <summary>Named only in the cached report classes' ToolboxBitmap attribute.</summary>
    Public Class ExportOptions
    End Class

End Namespace

Namespace CrystalDecisions.[Shared].Interop

    ''' <summary>A file dialog the main form declares and names; it is never shown.</summary>
    Public Class CrystalOpenFileDialog
        Public Property FileName As String
    End Class

End Namespace

Namespace CrystalDecisions.ReportSource

    Public Interface ICachedReport
        Property IsCacheable As Boolean
        Property ShareDBLogonInfo As Boolean
        Property CacheTimeOut As TimeSpan
        Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument
        Function GetCustomizedCacheKey(request As CrystalDecisions.Shared.RequestContext) As String
    End Interface

    Public NotInheritable Class CachedReportConstants
        Public Shared ReadOnly DEFAULT_TIMEOUT As TimeSpan = TimeSpan.FromHours(1)
    End Class

End Namespace
