Option Strict Off
Option Explicit On

'''<summary>
'''An in-memory typed DataSet: the list of back-up files on the server.
'''</summary>
Partial Public Class dsRestore
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsRestore"
        Me.Tables.Add(New TableRestoreDataTable())
    End Sub

    Public ReadOnly Property TableRestore() As TableRestoreDataTable
        Get
            Return CType(Me.Tables("TableRestore"), TableRestoreDataTable)
        End Get
    End Property

    '''<summary>
    '''The back-up files offered for a restore, shown in a grid.
    '''</summary>
    Partial Public Class TableRestoreDataTable
        Inherits TypedTable(Of TableRestoreRow)

        Public Sub New()
            MyBase.New("TableRestore",
                "FileDate DateTime, FileSize Int32, FileName String")
        End Sub

        Public Function AddTableRestoreRow(ByVal FileDate As Date, ByVal FileSize As Integer, ByVal FileName As String) As TableRestoreRow
            Return CType(Me.Rows.Add(FileDate, FileSize, FileName), TableRestoreRow)
        End Function
    End Class

    Partial Public Class TableRestoreRow
        Inherits TypedRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class
End Class
