' Stand-in for the Jet OLE DB provider (System.Data.OleDb) over SQLite: the connection. The Data Source of the
' Jet connection string names the data file, an SQLite file (Mono.Data.Sqlite); a missing file fails as Jet does.
' Compiled into LorroTec as source so that these types win over System.Data's (stubs/README.md).
Imports System.Data.Common
Imports System.IO
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public NotInheritable Class OleDbConnection
        Inherits DbConnection

        Private _connectionString As String = ""
        Friend Inner As SqliteConnection

        Public Sub New()
        End Sub

        Public Sub New(connectionString As String)
            _connectionString = connectionString
        End Sub

        Public Overrides Property ConnectionString As String
            Get
                Return _connectionString
            End Get
            Set(value As String)
                _connectionString = value
            End Set
        End Property

        ' The file the Jet string names: "Data Source=" with |DataDirectory| expanded and backslashes made '/'.
        Public Overrides ReadOnly Property DataSource As String
            Get
                For Each part As String In _connectionString.Split(";"c)
                    Dim i As Integer = part.IndexOf("="c)
                    If i > 0 AndAlso String.Equals(part.Substring(0, i).Trim(), "Data Source", StringComparison.OrdinalIgnoreCase) Then
                        Dim dataDirectory As String = If(TryCast(AppDomain.CurrentDomain.GetData("DataDirectory"), String), AppDomain.CurrentDomain.BaseDirectory)
                        Dim file As String = part.Substring(i + 1).Trim().Replace("|DataDirectory|", dataDirectory.TrimEnd("\"c, "/"c) & "/")
                        Return file.Replace("\"c, "/"c).Replace("//", "/")
                    End If
                Next
                Return ""
            End Get
        End Property

        Public Overrides ReadOnly Property Database As String
            Get
                Return ""
            End Get
        End Property

        Public Overrides ReadOnly Property ServerVersion As String
            Get
                ' This is a fixed text, given even when the connection is closed; the real
                ' OleDbConnection asks the provider for its version and throws
                ' InvalidOperationException on a closed connection.
                Return "04.00.0000"
            End Get
        End Property

        Public Overrides ReadOnly Property State As ConnectionState
            Get
                Return If(Inner Is Nothing, ConnectionState.Closed, ConnectionState.Open)
            End Get
        End Property

        Public Overrides Sub Open()
            If Inner IsNot Nothing Then Throw New InvalidOperationException("The connection was not closed. The connection's current state is open.")
            ' Only the Data Source is read. The real OleDbConnection needs a Provider keyword and
            ' fails without one, and it hands the user, password and other options to the
            ' provider; all of these are ignored here.
            Dim file As String = DataSource
            If Not IO.File.Exists(file) Then
                ' Windows file names ignore case; so does Jet.
                Dim folder As String = Path.GetDirectoryName(file)
                If Directory.Exists(folder) Then
                    For Each candidate As String In Directory.GetFiles(folder)
                        If String.Equals(Path.GetFileName(candidate), Path.GetFileName(file), StringComparison.OrdinalIgnoreCase) Then file = candidate
                    Next
                End If
                If Not IO.File.Exists(file) Then Throw New OleDbException("Could not find file '" & file & "'.", Nothing)
            End If
            Inner = New SqliteConnection("Data Source=" & file)
            Inner.Open()
        End Sub

        Public Overrides Sub Close()
            If Inner Is Nothing Then Return
            Inner.Dispose()
            Inner = Nothing
        End Sub

        Public Overrides Sub ChangeDatabase(databaseName As String)
            ' This always throws here, while the real OleDbConnection asks the provider to switch
            ' database.
            Throw New NotSupportedException()
        End Sub

        Protected Overrides Function BeginDbTransaction(isolationLevel As IsolationLevel) As DbTransaction
            ' The isolation level is not passed on. On a closed connection this fails because
            ' Inner is Nothing, rather than with the InvalidOperationException the real class
            ' throws.
            Return New OleDbTransaction(Me, Inner.BeginTransaction())
        End Function

        Protected Overrides Function CreateDbCommand() As DbCommand
            Return New OleDbCommand("", Me)
        End Function

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then Close()
            MyBase.Dispose(disposing)
        End Sub
    End Class

    Public NotInheritable Class OleDbTransaction
        Inherits DbTransaction

        Private ReadOnly _connection As OleDbConnection
        Friend ReadOnly Inner As SqliteTransaction

        Friend Sub New(connection As OleDbConnection, inner As SqliteTransaction)
            _connection = connection
            Me.Inner = inner
        End Sub

        Public Shadows ReadOnly Property Connection As OleDbConnection
            Get
                Return _connection
            End Get
        End Property

        Protected Overrides ReadOnly Property DbConnection As DbConnection
            Get
                Return _connection
            End Get
        End Property

        Public Overrides ReadOnly Property IsolationLevel As IsolationLevel
            Get
                Return Inner.IsolationLevel
            End Get
        End Property

        Public Overrides Sub Commit()
            Inner.Commit()
        End Sub

        Public Overrides Sub Rollback()
            Inner.Rollback()
        End Sub
    End Class

    ' The error Jet reports; SQLite's constraint errors are given Jet's texts, which the program tests for.
    Public NotInheritable Class OleDbException
        Inherits DbException

        Friend Sub New(message As String, inner As Exception)
            MyBase.New(message, inner)
        End Sub

        Friend Shared Function FromSqlite(ex As SqliteException) As OleDbException
            Dim message As String = ex.Message
            Dim check As Integer = message.IndexOf("CHECK constraint failed: ", StringComparison.Ordinal)
            If message.Contains("UNIQUE constraint failed") Then
                message = "The changes you requested to the table were not successful because they would create duplicate values in the index, primary key, or relationship. Change the data in the field or fields that contain duplicate data, remove the index, or redefine the index to permit duplicate entries and try again."
            ElseIf check >= 0 Then
                message = "One or more values are prohibited by the validation rule '" & message.Substring(check + 25).Trim() & "'. Enter a value that the expression for this field can accept."
            End If
            Return New OleDbException(message, ex)
        End Function
    End Class

End Namespace
