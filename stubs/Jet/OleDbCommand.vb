' Stand-in for the Jet OLE DB provider (System.Data.OleDb) over SQLite: the command and its data reader.
' The Jet SQL with "?" placeholders is run by SQLite (Mono.Data.Sqlite), the parameters bound in order.
Imports System.Data.Common
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public NotInheritable Class OleDbCommand
        Inherits DbCommand

        Private _connection As OleDbConnection
        Private _transaction As OleDbTransaction
        Private ReadOnly _parameters As New OleDbParameterCollection()

        Public Sub New()
        End Sub

        Public Sub New(cmdText As String)
            CommandText = cmdText
        End Sub

        Public Sub New(cmdText As String, connection As OleDbConnection)
            CommandText = cmdText
            _connection = connection
        End Sub

        Public Sub New(cmdText As String, connection As OleDbConnection, transaction As OleDbTransaction)
            Me.New(cmdText, connection)
            _transaction = transaction
        End Sub

        Public Overrides Property CommandText As String = ""
        ''' <summary>
        ''' The timeout is kept but never handed to SQLite, so a long command here is not stopped
        ''' after CommandTimeout seconds as it is by the real OleDbCommand.
        ''' </summary>
        Public Overrides Property CommandTimeout As Integer = 30
        ''' <summary>
        ''' CommandType is kept but not read, so the text always runs as SQL, whereas the real
        ''' OleDbCommand treats the text as a table name to select from when CommandType is
        ''' TableDirect.
        ''' </summary>
        Public Overrides Property CommandType As CommandType = CommandType.Text
        Public Overrides Property DesignTimeVisible As Boolean = True
        Public Overrides Property UpdatedRowSource As UpdateRowSource = UpdateRowSource.None

        Public Shadows Property Connection As OleDbConnection
            Get
                Return _connection
            End Get
            Set(value As OleDbConnection)
                _connection = value
            End Set
        End Property

        Protected Overrides Property DbConnection As DbConnection
            Get
                Return _connection
            End Get
            Set(value As DbConnection)
                _connection = CType(value, OleDbConnection)
            End Set
        End Property

        Public Shadows Property Transaction As OleDbTransaction
            Get
                Return _transaction
            End Get
            Set(value As OleDbTransaction)
                _transaction = value
            End Set
        End Property

        Protected Overrides Property DbTransaction As DbTransaction
            Get
                Return _transaction
            End Get
            Set(value As DbTransaction)
                _transaction = CType(value, OleDbTransaction)
            End Set
        End Property

        Public Shadows ReadOnly Property Parameters As OleDbParameterCollection
            Get
                Return _parameters
            End Get
        End Property

        Protected Overrides ReadOnly Property DbParameterCollection As DbParameterCollection
            Get
                Return _parameters
            End Get
        End Property

        Public Overrides Function ExecuteNonQuery() As Integer
            Using command As SqliteCommand = ToSqlite()
                Try
                    Return command.ExecuteNonQuery()
                Catch ex As SqliteException
                    Throw OleDbException.FromSqlite(ex)
                End Try
            End Using
        End Function

        Public Overrides Function ExecuteScalar() As Object
            Using command As SqliteCommand = ToSqlite()
                Try
                    Return command.ExecuteScalar()
                Catch ex As SqliteException
                    Throw OleDbException.FromSqlite(ex)
                End Try
            End Using
        End Function

        Public Shadows Function ExecuteReader() As OleDbDataReader
            Return ExecuteReader(CommandBehavior.Default)
        End Function

        Public Shadows Function ExecuteReader(behavior As CommandBehavior) As OleDbDataReader
            Dim command As SqliteCommand = ToSqlite()
            Try
                Return New OleDbDataReader(command.ExecuteReader(behavior), command)
            Catch ex As SqliteException
                command.Dispose()
                Throw OleDbException.FromSqlite(ex)
            End Try
        End Function

        Protected Overrides Function ExecuteDbDataReader(behavior As CommandBehavior) As DbDataReader
            Return ExecuteReader(behavior)
        End Function

        ' The SQLite command for this one: the same SQL, the parameters in order ("?" binds by position).
        ' A Decimal goes as the Double of its 15 significant digits, so that what is read back compares equal
        ' in an adapter's WHERE clause.
        Private Function ToSqlite() As SqliteCommand
            If _connection Is Nothing OrElse _connection.State <> ConnectionState.Open Then
                Throw New InvalidOperationException("The command requires an open and available Connection. The connection's current state is closed.")
            End If
            Dim command As SqliteCommand = _connection.Inner.CreateCommand()
            command.CommandText = CommandText
            ' With no Transaction set, the command still runs inside any transaction open on the
            ' SQLite connection; the real OleDbCommand throws InvalidOperationException when its
            ' connection has a pending local transaction that the command was not given.
            If _transaction IsNot Nothing Then command.Transaction = _transaction.Inner
            ' Every parameter is bound as an input parameter: Direction is not read, and output or
            ' return values are never written back, unlike the real class for providers that
            ' supply them.
            For Each p As OleDbParameter In _parameters
                Dim value As Object = p.Value
                If TypeOf value Is Decimal Then value = CDbl(Convert.ToDecimal(CDbl(value)))
                command.Parameters.Add(New SqliteParameter() With {.Value = If(value, DBNull.Value)})
            Next
            Return command
        End Function

        ''' <summary>
        ''' This does nothing here; the real OleDbCommand asks the provider to stop the running
        ''' command.
        ''' </summary>
        Public Overrides Sub Cancel()
        End Sub

        ''' <summary>
        ''' This does nothing here, not even the open-connection check that the real OleDbCommand
        ''' makes before preparing the statement on the provider.
        ''' </summary>
        Public Overrides Sub Prepare()
        End Sub

        Protected Overrides Function CreateDbParameter() As DbParameter
            Return New OleDbParameter()
        End Function
    End Class

    ' The rows SQLite returns, as Jet's reader.
    Public NotInheritable Class OleDbDataReader
        Inherits DbDataReader

        Private ReadOnly _inner As DbDataReader
        Private ReadOnly _command As SqliteCommand

        Friend Sub New(inner As DbDataReader, command As SqliteCommand)
            _inner = inner
            _command = command
        End Sub

        Public Overrides ReadOnly Property Depth As Integer
            Get
                Return _inner.Depth
            End Get
        End Property
        Public Overrides ReadOnly Property FieldCount As Integer
            Get
                Return _inner.FieldCount
            End Get
        End Property
        Public Overrides ReadOnly Property HasRows As Boolean
            Get
                Return _inner.HasRows
            End Get
        End Property
        Public Overrides ReadOnly Property IsClosed As Boolean
            Get
                Return _inner.IsClosed
            End Get
        End Property
        Public Overrides ReadOnly Property RecordsAffected As Integer
            Get
                Return _inner.RecordsAffected
            End Get
        End Property
        Default Public Overrides ReadOnly Property Item(ordinal As Integer) As Object
            Get
                Return _inner(ordinal)
            End Get
        End Property
        Default Public Overrides ReadOnly Property Item(name As String) As Object
            Get
                Return _inner(name)
            End Get
        End Property

        Public Overrides Sub Close()
            _inner.Close()
            _command.Dispose()
        End Sub
        Public Overrides Function Read() As Boolean
            Return _inner.Read()
        End Function
        Public Overrides Function NextResult() As Boolean
            Return _inner.NextResult()
        End Function
        Public Overrides Function GetSchemaTable() As DataTable
            Return _inner.GetSchemaTable()
        End Function
        Public Overrides Function GetEnumerator() As IEnumerator
            Return New DbEnumerator(Me)
        End Function
        Public Overrides Function GetName(ordinal As Integer) As String
            Return _inner.GetName(ordinal)
        End Function
        Public Overrides Function GetOrdinal(name As String) As Integer
            Return _inner.GetOrdinal(name)
        End Function
        Public Overrides Function GetDataTypeName(ordinal As Integer) As String
            Return _inner.GetDataTypeName(ordinal)
        End Function
        Public Overrides Function GetFieldType(ordinal As Integer) As Type
            Return _inner.GetFieldType(ordinal)
        End Function
        Public Overrides Function GetValue(ordinal As Integer) As Object
            Return _inner.GetValue(ordinal)
        End Function
        Public Overrides Function GetValues(values() As Object) As Integer
            Return _inner.GetValues(values)
        End Function
        Public Overrides Function IsDBNull(ordinal As Integer) As Boolean
            Return _inner.IsDBNull(ordinal)
        End Function
        Public Overrides Function GetBoolean(ordinal As Integer) As Boolean
            Return _inner.GetBoolean(ordinal)
        End Function
        Public Overrides Function GetByte(ordinal As Integer) As Byte
            Return _inner.GetByte(ordinal)
        End Function
        Public Overrides Function GetBytes(ordinal As Integer, dataOffset As Long, buffer() As Byte, bufferOffset As Integer, length As Integer) As Long
            Return _inner.GetBytes(ordinal, dataOffset, buffer, bufferOffset, length)
        End Function
        Public Overrides Function GetChar(ordinal As Integer) As Char
            Return _inner.GetChar(ordinal)
        End Function
        Public Overrides Function GetChars(ordinal As Integer, dataOffset As Long, buffer() As Char, bufferOffset As Integer, length As Integer) As Long
            Return _inner.GetChars(ordinal, dataOffset, buffer, bufferOffset, length)
        End Function
        Public Overrides Function GetDateTime(ordinal As Integer) As Date
            Return _inner.GetDateTime(ordinal)
        End Function
        Public Overrides Function GetDecimal(ordinal As Integer) As Decimal
            Return _inner.GetDecimal(ordinal)
        End Function
        Public Overrides Function GetDouble(ordinal As Integer) As Double
            Return _inner.GetDouble(ordinal)
        End Function
        Public Overrides Function GetFloat(ordinal As Integer) As Single
            Return _inner.GetFloat(ordinal)
        End Function
        Public Overrides Function GetGuid(ordinal As Integer) As Guid
            Return _inner.GetGuid(ordinal)
        End Function
        Public Overrides Function GetInt16(ordinal As Integer) As Short
            Return _inner.GetInt16(ordinal)
        End Function
        Public Overrides Function GetInt32(ordinal As Integer) As Integer
            Return _inner.GetInt32(ordinal)
        End Function
        Public Overrides Function GetInt64(ordinal As Integer) As Long
            Return _inner.GetInt64(ordinal)
        End Function
        Public Overrides Function GetString(ordinal As Integer) As String
            Return _inner.GetString(ordinal)
        End Function
    End Class

End Namespace
