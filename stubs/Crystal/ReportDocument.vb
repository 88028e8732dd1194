' Stand-in for the Crystal Reports engine (CrystalDecisions.CrystalReports.Engine), not the real renderer:
' only the members the program's report code uses. A report template (.rpt) here is a placeholder text
' file; a line "Tables: A, B" in it names the tables of a DataSet the report shows (without one, every
' table). The report computes no formulas: it shows its file name, every parameter with its value, and the
' rows of its data (read when shown, so later changes count) as plain text in the viewer, and ExportToDisk
' writes that same text - as XML of the parameters and rows for ExportFormatType.Xml, and as the plain
' text itself for every other format, PDF included.
Imports System.ComponentModel
Imports System.IO
Imports System.Text
Imports CrystalDecisions.Shared

Namespace CrystalDecisions.CrystalReports.Engine

    Public Class ReportDocument
        Inherits Component

        Private _fileName As String
        Private _tableNames As String()
        Private _source As Object
        Private ReadOnly _parameters As New Dictionary(Of String, Object)

        Public Sub New()
            DataDefinition = New DataDefinition(_parameters)
            DataSourceConnections = New DataSourceConnections From {New ConnectionInfo}
        End Sub

        Public ReadOnly Property DataDefinition As DataDefinition
        Public ReadOnly Property DataSourceConnections As DataSourceConnections
        Public ReadOnly Property ReportDefinition As New ReportDefinition
        Public ReadOnly Property PrintOptions As New PrintOptions

        ''' <summary>Loads the template: "rassdk://" is dropped and the path is found with either slash and in any case.
        ''' Reads back exactly as set.</summary>
        Public Property FileName As String
            Get
                Return _fileName
            End Get
            Set(value As String)
                Dim template = FindTemplate(value)
                If template Is Nothing Then Throw New FileNotFoundException("Load report failed. No report template at " & value, value)
                _tableNames = (From line In File.ReadAllLines(template) Where line.StartsWith("Tables:", StringComparison.OrdinalIgnoreCase)
                               From name In line.Substring(7).Split(","c) Where name.Trim <> "" Select name.Trim).ToArray
                _fileName = value
            End Set
        End Property

        Private Shared Function FindTemplate(name As String) As String
            If name Is Nothing Then Return Nothing
            If name.StartsWith("rassdk://", StringComparison.OrdinalIgnoreCase) Then name = name.Substring(9)
            If File.Exists(name) Then Return name
            name = name.Replace("\"c, "/"c)
            Dim found = If(name.StartsWith("/"), "/", Directory.GetCurrentDirectory())
            For Each part In name.Split({"/"c}, StringSplitOptions.RemoveEmptyEntries)
                Dim candidate = Path.Combine(found, part)
                If Not File.Exists(candidate) AndAlso Not Directory.Exists(candidate) Then
                    If Not Directory.Exists(found) Then Return Nothing
                    candidate = Directory.EnumerateFileSystemEntries(found).FirstOrDefault(Function(e) String.Equals(Path.GetFileName(e), part, StringComparison.OrdinalIgnoreCase))
                    If candidate Is Nothing Then Return Nothing
                End If
                found = candidate
            Next
            Return If(File.Exists(found), found, Nothing)
        End Function

        Private Sub CheckLoaded()
            If _fileName Is Nothing Then Throw New InvalidOperationException("No report template is loaded.")
        End Sub

        ' The data is kept, not copied: the report reads it when shown or exported.
        Public Sub SetDataSource(dataSet As DataSet)
            SetSource(dataSet)
        End Sub

        Public Sub SetDataSource(dataTable As DataTable)
            SetSource(dataTable)
        End Sub

        Public Sub SetDataSource(enumerable As IEnumerable)
            SetSource(enumerable)
        End Sub

        Private Sub SetSource(source As Object)
            CheckLoaded()
            _source = source
        End Sub

        Public Sub SetParameterValue(name As String, value As Object)
            CheckLoaded()
            _parameters(name) = value
        End Sub

        ''' <summary>Nothing to reload: the data is read afresh whenever the report is shown.</summary>
        Public Sub Refresh()
            CheckLoaded()
        End Sub

        Public Sub Close()
            _fileName = Nothing
            _source = Nothing
            _parameters.Clear()
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then Close()
            MyBase.Dispose(disposing)
        End Sub

        ''' <summary>The data source's tables (for a DataSet, those the template names), or the list handed over.</summary>
        Public ReadOnly Property Database As Database
            Get
                Dim tables As New List(Of Table)
                If TypeOf _source Is DataSet Then
                    Dim ds As DataSet = _source
                    For Each t As DataTable In ds.Tables
                        If _tableNames.Length = 0 OrElse _tableNames.Contains(t.TableName, StringComparer.OrdinalIgnoreCase) Then tables.Add(New Table(t.TableName, t, t.Rows))
                    Next
                ElseIf TypeOf _source Is DataTable Then
                    Dim t As DataTable = _source
                    tables.Add(New Table(t.TableName, t, t.Rows))
                ElseIf TypeOf _source Is DataView Then
                    Dim v As DataView = _source
                    tables.Add(New Table(v.Table.TableName, v.Table, v))
                ElseIf _source IsNot Nothing Then
                    tables.Add(New Table("List", Nothing, _source))
                End If
                Return New Database(tables)
            End Get
        End Property

        Public Sub ExportToDisk(formatType As ExportFormatType, fileName As String)
            CheckLoaded()
            If formatType = ExportFormatType.Xml Then
                ReportXml().Save(fileName)
            Else
                File.WriteAllText(fileName, ReportText())
            End If
        End Sub

        ''' <summary>What the viewer shows: file name, parameters, connection and the rows of each table.</summary>
        Friend Function ReportText() As String
            If _fileName Is Nothing Then Return ""
            Dim sb As New StringBuilder("Report: " & _fileName & vbCrLf)
            For Each p In _parameters
                sb.Append(p.Key & " = " & Convert.ToString(p.Value) & vbCrLf)
            Next
            Dim connection As ConnectionInfo = DataSourceConnections(0)
            If connection.Server IsNot Nothing Then sb.Append("Connection: " & connection.Server & ", " & connection.Database & vbCrLf)
            For Each t In Database.Tables
                Dim rows = t.Rows(DataDefinition.SortFields(0))
                sb.Append(vbCrLf & t.Name & " (" & rows.Count & " rows)" & vbCrLf)
                If t.Columns.Length > 0 Then sb.Append(String.Join(" | ", t.Columns) & vbCrLf)
                For Each r In rows
                    sb.Append(String.Join(" | ", r.Select(Function(v) Convert.ToString(v))) & vbCrLf)
                Next
            Next
            Return sb.ToString
        End Function

        Friend Function ReportXml() As XElement
            Dim report = <Report FileName=<%= _fileName %>/>
            For Each p In _parameters
                report.Add(<Parameter Name=<%= p.Key %>><%= Convert.ToString(p.Value) %></Parameter>)
            Next
            Dim connection As ConnectionInfo = DataSourceConnections(0)
            If connection.Server IsNot Nothing Then report.Add(<Connection Server=<%= connection.Server %> Database=<%= connection.Database %>/>)
            For Each t In Database.Tables
                Dim table = <Table Name=<%= t.Name %>/>
                For Each r In t.Rows(DataDefinition.SortFields(0))
                    Dim row = <Row/>
                    For i = 0 To r.Length - 1
                        row.Add(<Field Name=<%= If(t.Columns.Length > 0, t.Columns(i), "Item") %>><%= Convert.ToString(r(i)) %></Field>)
                    Next
                    table.Add(row)
                Next
                report.Add(table)
            Next
            Return report
        End Function
    End Class

    ''' <summary>Base of the typed report classes, which override these three.</summary>
    Public Class ReportClass
        Inherits ReportDocument
        Public Overridable Property ResourceName As String
        Public Overridable Property NewGenerator As Boolean
        Public Overridable Property FullResourceName As String
    End Class

    Public Class Database
        Friend Sub New(tables As List(Of Table))
            Me.Tables = tables
        End Sub

        Public ReadOnly Property Tables As List(Of Table)
    End Class

    ''' <summary>One table of the data handed over; Fields(name) throws for a name it does not have.</summary>
    Public Class Table
        Friend ReadOnly Name As String
        Private ReadOnly _data As DataTable
        Private ReadOnly _items As IEnumerable

        Friend Sub New(name As String, data As DataTable, items As IEnumerable)
            Me.Name = name
            _data = data
            _items = items
        End Sub

        Public ReadOnly Property Fields As Dictionary(Of String, FieldDefinition)
            Get
                Return Columns.ToDictionary(Function(c) c, Function(c) New FieldDefinition(Name, c), StringComparer.OrdinalIgnoreCase)
            End Get
        End Property

        Friend ReadOnly Property Columns As String()
            Get
                If _data Is Nothing Then Return {}
                Return _data.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName).ToArray
            End Get
        End Property

        ''' <summary>The rows' values now (deleted rows left out), ordered by the sort field when it is one of this table's.</summary>
        Friend Function Rows(sort As SortField) As List(Of Object())
            Dim list As New List(Of Object())
            For Each item In _items
                Dim row = If(TypeOf item Is DataRowView, DirectCast(item, DataRowView).Row, TryCast(item, DataRow))
                If row Is Nothing Then
                    list.Add({item})
                ElseIf row.RowState <> DataRowState.Deleted Then
                    list.Add(row.ItemArray)
                End If
            Next
            If sort.Field Is Nothing OrElse _data Is Nothing OrElse sort.Field.TableName <> Name Then Return list
            Dim column = _data.Columns.IndexOf(sort.Field.Name)
            If column < 0 Then Return list
            Dim key = Function(r As Object()) If(IsDBNull(r(column)), Nothing, r(column))
            If sort.SortDirection = SortDirection.AscendingOrder Then Return list.OrderBy(key, Comparer(Of Object).Default).ToList
            If sort.SortDirection = SortDirection.DescendingOrder Then Return list.OrderByDescending(key, Comparer(Of Object).Default).ToList
            Return list
        End Function
    End Class

    Public Class FieldDefinition
        Friend ReadOnly TableName As String

        Friend Sub New(tableName As String, name As String)
            Me.TableName = tableName
            Me.Name = name
        End Sub

        Public ReadOnly Property Name As String
    End Class

    ''' <summary>The report's sort field and its parameters (those set so far, in order).</summary>
    Public Class DataDefinition
        Private ReadOnly _parameters As Dictionary(Of String, Object)

        Friend Sub New(parameters As Dictionary(Of String, Object))
            _parameters = parameters
        End Sub

        Public ReadOnly Property SortFields As New List(Of SortField) From {New SortField}

        Public ReadOnly Property ParameterFields As List(Of IParameterField)
            Get
                Return _parameters.Keys.Select(Function(k) CType(New ParameterField With {.Name = k}, IParameterField)).ToList
            End Get
        End Property
    End Class

    Friend Class ParameterField
        Implements IParameterField
        Public Property Name As String Implements IParameterField.Name
    End Class

    Public Class SortField
        Public Property Field As FieldDefinition
        Public Property SortDirection As CrystalDecisions.Shared.SortDirection = CrystalDecisions.Shared.SortDirection.AscendingOrder
    End Class

    ''' <summary>The placeholder template defines no sections.</summary>
    Public Class ReportDefinition
        Public ReadOnly Property Sections As New List(Of Section)
    End Class

    Public Class Section
    End Class

    Public Class PrintOptions
        Public Property PaperOrientation As PaperOrientation
    End Class

End Namespace
