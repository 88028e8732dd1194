Option Strict Off
Option Explicit On

Imports System.Data.SqlClient

'''<summary>
'''Builds a TableAdapter's data adapter from the columns of its typed table (see TypedTable): the
'''SELECT, INSERT, UPDATE and DELETE commands with their parameters in the order Visual Studio gives
'''them, which the adapters' own Insert and Update methods index by position.
'''</summary>
Friend Module TableAdapterCommands

    ''' <summary>
    ''' Keeps every column of the table but those flagged "local" by TypedTable; these are the
    ''' columns the SELECT reads and the WHERE may compare.
    ''' </summary>
    Private Function Stored(ByVal table As DataTable) As List(Of DataColumn)
        Return table.Columns.Cast(Of DataColumn)().Where(Function(c) Not c.ExtendedProperties.Contains("local")).ToList()
    End Function

    ''' <summary>
    ''' Drops the "auto" columns, which the database numbers itself; "inc" columns stay, so their
    ''' in-table numbers are written.
    ''' </summary>
    Private Function Written(ByVal table As DataTable) As List(Of DataColumn)
        Return Stored(table).Where(Function(c) Not c.ExtendedProperties.Contains("auto")).ToList()
    End Function

    '''<summary>
    '''A table of LorroTec.mdb: Jet SQL with "?" parameters. INSERT and SET take the written columns;
    '''the WHERE of UPDATE and DELETE takes the key's original value and, when checkAll is set, a pair
    '''(IsNull_X, Original_X) for every other column but the memo ones.
    '''</summary>
    Friend Function NewJetAdapter(ByVal table As DataTable, ByVal connection As OleDbConnection, ByVal checkAll As Boolean, Optional ByVal fileTable As String = Nothing) As OleDbDataAdapter
        ' The table must have a key: PrimaryKey is an empty array when none was flagged, and index
        ' 0 then throws.
        Dim key As DataColumn = table.PrimaryKey(0)
        Dim columns As List(Of DataColumn) = Stored(table)
        Dim values As List(Of DataColumn) = Written(table)
        ' Empty when checkAll is False, so the WHERE then holds only the key test; the key and
        ' memo columns are never compared here.
        Dim checked As List(Of DataColumn) = columns.Where(Function(c) checkAll And c IsNot key And Not c.ExtendedProperties.Contains("memo")).ToList()
        ' A Nothing fileTable falls back to the typed table's name; back-quotes let Jet take names
        ' with spaces.
        Dim name As String = "`" & If(fileTable, table.TableName) & "`"
        ' For key ID and one checked column Price this gives " WHERE ((`ID` = ?) AND ((? = 1 AND
        ' `Price` IS NULL) OR (`Price` = ?)))", three placeholders in that order.
        Dim where As String = " WHERE ((`" & key.ColumnName & "` = ?)" & String.Concat(checked.Select(Function(c) " AND ((? = 1 AND `" & c.ColumnName & "` IS NULL) OR (`" & c.ColumnName & "` = ?))")) & ")"
        Dim adapter As New OleDbDataAdapter()
        ' Fill names its result "Table"; the mapping sends it to the typed table's own name
        ' instead.
        adapter.TableMappings.Add("Table", table.TableName)
        ' Reads every stored column, auto ones included, so Fill brings in the numbers the
        ' database gave.
        adapter.SelectCommand = New OleDbCommand("SELECT " & String.Join(", ", columns.Select(Function(c) "`" & c.ColumnName & "`")) & " FROM " & name, connection)
        adapter.InsertCommand = New OleDbCommand("INSERT INTO " & name & " (" & String.Join(", ", values.Select(Function(c) "`" & c.ColumnName & "`")) & ") VALUES (" & String.Join(", ", values.Select(Function(c) "?")) & ")", connection)
        adapter.UpdateCommand = New OleDbCommand("UPDATE " & name & " SET " & String.Join(", ", values.Select(Function(c) "`" & c.ColumnName & "` = ?")) & where, connection)
        adapter.DeleteCommand = New OleDbCommand("DELETE FROM " & name & where, connection)
        ' Jet binds "?" by position, so parameters go in the order the placeholders appear: first
        ' the written columns, for the VALUES of INSERT and the SET of UPDATE.
        For Each column As DataColumn In values
            AddJetParameter(adapter.InsertCommand, column.ColumnName, column, DataRowVersion.Current, False)
            AddJetParameter(adapter.UpdateCommand, column.ColumnName, column, DataRowVersion.Current, False)
        Next
        ' Then the WHERE's parameters, after SET's in UPDATE and alone in DELETE: the key, then
        ' one pair per checked column, as the where string names them.
        For Each command As OleDbCommand In New OleDbCommand() {adapter.UpdateCommand, adapter.DeleteCommand}
            ' Original version, so a row whose key was edited is still found by its old key, and a
            ' deleted row, which keeps only its Original values, can be read.
            AddJetParameter(command, "Original_" & key.ColumnName, key, DataRowVersion.Original, False)
            For Each column As DataColumn In checked
                ' With null mapping the adapter sends 1 when the original value is DBNull and 0
                ' otherwise, which the "? = 1" test reads.
                AddJetParameter(command, "IsNull_" & column.ColumnName, column, DataRowVersion.Original, True)
                AddJetParameter(command, "Original_" & column.ColumnName, column, DataRowVersion.Original, False)
            Next
        Next
        ' Jet returns no rows after a change, so the adapter only runs the commands.
        For Each command As OleDbCommand In New OleDbCommand() {adapter.InsertCommand, adapter.UpdateCommand, adapter.DeleteCommand}
            command.UpdatedRowSource = UpdateRowSource.None
        Next
        Return adapter
    End Function

    ''' <summary>
    ''' Size 0 and the column's name as SourceColumn: the adapter fills the parameter from that
    ''' column of each row, at the given version.
    ''' </summary>
    Private Sub AddJetParameter(ByVal command As OleDbCommand, ByVal name As String, ByVal column As DataColumn, ByVal version As DataRowVersion, ByVal nullMapping As Boolean)
        Dim dbType As OleDbType
        Select Case Type.GetTypeCode(column.DataType)
            Case TypeCode.Int32 : dbType = OleDbType.Integer
            Case TypeCode.Int16 : dbType = OleDbType.SmallInt
            Case TypeCode.Byte : dbType = OleDbType.UnsignedTinyInt
            Case TypeCode.Boolean : dbType = OleDbType.Boolean
            Case TypeCode.Decimal : dbType = OleDbType.Currency
            Case TypeCode.Double : dbType = OleDbType.Double
            Case TypeCode.DateTime : dbType = OleDbType.Date
            ' Any other type code, String among them, is sent as text; a memo column as long text.
            Case Else : dbType = If(column.ExtendedProperties.Contains("memo"), OleDbType.LongVarWChar, OleDbType.WChar)
        End Select
        ' A null-mapping parameter carries only 1 or 0, so it is Integer whatever the column's
        ' type.
        Dim parameter As New OleDbParameter(name, If(nullMapping, OleDbType.Integer, dbType), 0, column.ColumnName)
        parameter.SourceVersion = version
        parameter.SourceColumnNullMapping = nullMapping
        command.Parameters.Add(parameter)
    End Sub

    '''<summary>
    '''A table on the SQL Server (MTADB): T-SQL with @parameters; UPDATE and DELETE find the row by
    '''its key. A key the server numbers is read back after the INSERT.
    '''</summary>
    Friend Function NewSqlAdapter(ByVal table As DataTable, ByVal connection As SqlConnection) As SqlDataAdapter
        Dim key As DataColumn = table.PrimaryKey(0)
        Dim values As List(Of DataColumn) = Written(table)
        ' One column list serves both the SELECT and the read-back after an INSERT.
        Dim columns As String = String.Join(", ", Stored(table).Select(Function(c) "[" & c.ColumnName & "]"))
        ' Only the key is compared, so UPDATE and DELETE take the row whatever its other columns
        ' now hold.
        Dim where As String = " WHERE ([" & key.ColumnName & "] = @Original_" & key.ColumnName & ")"
        Dim adapter As New SqlDataAdapter()
        adapter.TableMappings.Add("Table", table.TableName)
        adapter.SelectCommand = New SqlCommand("SELECT " & columns & " FROM [" & table.TableName & "]", connection)
        adapter.InsertCommand = New SqlCommand("INSERT INTO [" & table.TableName & "] (" & String.Join(", ", values.Select(Function(c) "[" & c.ColumnName & "]")) & ") VALUES (" & String.Join(", ", values.Select(Function(c) "@" & c.ColumnName)) & ")", connection)
        ' A SqlCommand's UpdatedRowSource defaults to Both, so the row this added SELECT returns
        ' is copied into the DataRow, giving it the server's number.
        If key.ExtendedProperties.Contains("auto") Then
            adapter.InsertCommand.CommandText &= ";" & vbCrLf & "SELECT " & columns & " FROM [" & table.TableName & "] WHERE ([" & key.ColumnName & "] = SCOPE_IDENTITY())"
        End If
        ' SqlClient binds @names by name, so here the order of parameters does not have to follow
        ' the text.
        adapter.UpdateCommand = New SqlCommand("UPDATE [" & table.TableName & "] SET " & String.Join(", ", values.Select(Function(c) "[" & c.ColumnName & "] = @" & c.ColumnName)) & where, connection)
        adapter.DeleteCommand = New SqlCommand("DELETE FROM [" & table.TableName & "]" & where, connection)
        For Each column As DataColumn In values
            AddSqlParameter(adapter.InsertCommand, column.ColumnName, column, DataRowVersion.Current)
            AddSqlParameter(adapter.UpdateCommand, column.ColumnName, column, DataRowVersion.Current)
        Next
        AddSqlParameter(adapter.UpdateCommand, "Original_" & key.ColumnName, key, DataRowVersion.Original)
        AddSqlParameter(adapter.DeleteCommand, "Original_" & key.ColumnName, key, DataRowVersion.Original)
        Return adapter
    End Function

    Private Sub AddSqlParameter(ByVal command As SqlCommand, ByVal name As String, ByVal column As DataColumn, ByVal version As DataRowVersion)
        Dim dbType As SqlDbType
        ' Only Int32, DateTime and Boolean get their own type; every other type code is sent as
        ' NVarChar.
        Select Case Type.GetTypeCode(column.DataType)
            Case TypeCode.Int32 : dbType = SqlDbType.Int
            Case TypeCode.DateTime : dbType = SqlDbType.DateTime
            Case TypeCode.Boolean : dbType = SqlDbType.Bit
            Case Else : dbType = SqlDbType.NVarChar
        End Select
        Dim parameter As New SqlParameter("@" & name, dbType, 0, column.ColumnName)
        parameter.SourceVersion = version
        command.Parameters.Add(parameter)
    End Sub
End Module

'''<summary>
'''A TableAdapter of a LorroTec.mdb table (Jet through System.Data.OleDb): Fill and Update, as
'''Visual Studio generates them. The connection is LorroTec.mdb's; m1 sets it to the data file in use.
'''</summary>
Public Class JetTableAdapter(Of TTable As {DataTable, New})
    Inherits Global.System.ComponentModel.Component

    ''' <summary>
    ''' Built on first use and dropped whenever Connection is set.
    ''' </summary>
    Private _adapter As OleDbDataAdapter
    Private _connection As OleDbConnection
    Private ReadOnly _fileTable As String

    Public Sub New()
        ' Nothing means the data file's table has the typed table's name.
        Me.New(Nothing)
    End Sub

    '''<param name="fileTable">the table of the data file, when it is not the typed table's name</param>
    Protected Sub New(ByVal fileTable As String)
        MyBase.New()
        Me._fileTable = fileTable
    End Sub

    Protected Friend ReadOnly Property Adapter() As OleDbDataAdapter
        Get
            If (Me._adapter Is Nothing) Then
                ' A new TTable is made only to read its columns and key; checkAll False makes
                ' Jet's UPDATE and DELETE match on the key alone.
                Me._adapter = TableAdapterCommands.NewJetAdapter(New TTable(), Me.Connection, False, Me._fileTable)
            End If
            Return Me._adapter
        End Get
    End Property

    Friend Property Connection() As OleDbConnection
        Get
            If (Me._connection Is Nothing) Then
                ' Used until m1 sets the connection of the data file in use.
                Me._connection = New OleDbConnection(My.MySettings.Default.MTAv3ConnectionString)
            End If
            Return Me._connection
        End Get
        Set
            Me._connection = value
            ' The commands were made on the old connection, so the adapter is rebuilt on the next
            ' call.
            Me._adapter = Nothing
        End Set
    End Property

    Public Overridable Function Fill(ByVal dataTable As TTable) As Integer
        ' Cleared first, so the table ends with just the rows read instead of merging them into
        ' rows it already held by key.
        dataTable.Clear()
        Return Me.Adapter.Fill(dataTable)
    End Function

    Public Overridable Overloads Function Update(ByVal dataTable As TTable) As Integer
        Return Me.Adapter.Update(dataTable)
    End Function

    Public Overridable Overloads Function Update(ByVal dataRow As DataRow) As Integer
        ' The row's RowState picks the command; an Unchanged row runs none and gives 0.
        Return Me.Adapter.Update(New DataRow() {dataRow})
    End Function
End Class

'''<summary>
'''A TableAdapter of a table on the SQL Server (MTADB, through System.Data.SqlClient and
'''My.Settings.MTADBConnectionString): Fill and Update, as Visual Studio generates them.
'''</summary>
Public Class SqlTableAdapter(Of TTable As {DataTable, New})
    Inherits Global.System.ComponentModel.Component

    Private _adapter As SqlDataAdapter
    Private _connection As SqlConnection

    Protected Friend ReadOnly Property Adapter() As SqlDataAdapter
        Get
            If (Me._adapter Is Nothing) Then
                ' No file table name here: the server table always has the typed table's name.
                Me._adapter = TableAdapterCommands.NewSqlAdapter(New TTable(), Me.Connection)
            End If
            Return Me._adapter
        End Get
    End Property

    Friend Property Connection() As SqlConnection
        Get
            If (Me._connection Is Nothing) Then
                Me._connection = New SqlConnection(My.MySettings.Default.MTADBConnectionString)
            End If
            Return Me._connection
        End Get
        Set
            Me._connection = value
            ' As in the Jet adapter, commands hold the old connection, so the adapter is rebuilt
            ' on next use.
            Me._adapter = Nothing
        End Set
    End Property

    Public Overridable Function Fill(ByVal dataTable As TTable) As Integer
        dataTable.Clear()
        ' Cleared first for the same reason as the Jet Fill; the result is the number of rows
        ' read.
        Return Me.Adapter.Fill(dataTable)
    End Function

    Public Overridable Overloads Function Update(ByVal dataTable As TTable) As Integer
        Return Me.Adapter.Update(dataTable)
    End Function

    Public Overridable Overloads Function Update(ByVal dataRow As DataRow) As Integer
        Return Me.Adapter.Update(New DataRow() {dataRow})
    End Function

    ''' <summary>
    ''' Runs the command each row's RowState calls for, across just the rows given, and returns how
    ''' many rows changed.
    ''' </summary>
    Public Overridable Overloads Function Update(ByVal dataRows() As DataRow) As Integer
        Return Me.Adapter.Update(dataRows)
    End Function
End Class
