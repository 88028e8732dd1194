Option Strict Off
Option Explicit On

'''<summary>
'''The base of the typed tables of MTAv3DataSet, dsAuthorisations and dsRestore. A table is built
'''from its list of columns, "Name Type [flags]" in the order of the data file: Type is the System
'''type's name; a Boolean starts as False, as a Jet Yes/No field does. Flags: key (the primary key),
'''auto (numbered by the database, so not written), inc (numbered in the table and written), memo
'''(long text, left out of the UPDATE's WHERE), local (in the table only, not in the database).
'''Like the tables Visual Studio generates it counts, indexes and enumerates its typed rows.
'''</summary>
Public MustInherit Class TypedTable(Of TRow As DataRow)
    Inherits Global.System.Data.DataTable
    Implements Global.System.Collections.Generic.IEnumerable(Of TRow)

    Protected Sub New(ByVal tableName As String, ByVal columns As String)
        MyBase.New(tableName)
        For Each item As String In columns.Split(","c)
            Dim part() As String = item.Trim().Split(" "c)
            Dim column As DataColumn = Me.Columns.Add(part(0), Type.GetType("System." & part(1)))
            If (column.DataType Is GetType(Boolean)) Then
                column.DefaultValue = False
            End If
            For Each flag As String In part.Skip(2)
                column.ExtendedProperties(flag) = True
            Next
            If column.ExtendedProperties.Contains("key") Then
                Me.PrimaryKey = New DataColumn() {column}
            End If
            If (column.ExtendedProperties.Contains("auto") Or column.ExtendedProperties.Contains("inc")) Then
                column.AutoIncrement = True
                column.AutoIncrementSeed = 1
                column.AutoIncrementStep = 1
            End If
        Next
    End Sub

    Public ReadOnly Property Count() As Integer
        Get
            Return Me.Rows.Count
        End Get
    End Property

    Default Public ReadOnly Property Item(ByVal index As Integer) As TRow
        Get
            Return CType(Me.Rows(index), TRow)
        End Get
    End Property

    Public Function GetEnumerator() As IEnumerator(Of TRow) Implements IEnumerable(Of TRow).GetEnumerator
        Return Me.Rows.Cast(Of TRow)().GetEnumerator()
    End Function

    Private Function GetRowEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
        Return Me.GetEnumerator()
    End Function

    Protected Overrides Function GetRowType() As Type
        Return GetType(TRow)
    End Function

    Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
        Return CType(Activator.CreateInstance(GetType(TRow), Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic, Nothing, New Object() {builder}, Nothing), DataRow)
    End Function
End Class

'''<summary>
'''The base of the typed rows: a typed property reads its column by name and, as Visual Studio's
'''rows do, throws StrongTypingException when the column holds DBNull.
'''</summary>
Public MustInherit Class TypedRow
    Inherits Global.System.Data.DataRow

    Protected Sub New(ByVal rb As DataRowBuilder)
        MyBase.New(rb)
    End Sub

    Protected Function GetValue(Of T)(ByVal column As String) As T
        Dim value As Object = Me(column)
        If (value Is DBNull.Value) Then
            ' A text column with no value reads as "" (the designer's NullValue "(Empty)"), as the callers' tests
            ' "IsXNull Or X = """ and DecryptString(mysettings.CBPassword) expect; other types throw.
            If GetType(T) Is GetType(String) Then Return CType(CObj(String.Empty), T)
            Throw New StrongTypingException("The value for column '" & column & "' in table '" & Me.Table.TableName & "' is DBNull.", New InvalidCastException())
        End If
        Return CType(value, T)
    End Function
End Class
