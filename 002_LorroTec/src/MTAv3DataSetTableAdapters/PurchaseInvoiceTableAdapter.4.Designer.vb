Option Strict Off
Option Explicit On

Namespace MTAv3DataSetTableAdapters

    '''<summary>
    '''The PurchaseInvoice table of LorroTec.mdb (Jet through System.Data.OleDb): the adapter whose commands the
    '''Insert and Update methods of this class fill in, Fill, and Update of changed rows.
    '''</summary>
    Partial Public Class PurchaseInvoiceTableAdapter

        Private _adapter As OleDbDataAdapter

        Private _connection As OleDbConnection

        Protected Friend ReadOnly Property Adapter() As OleDbDataAdapter
            Get
                If (Me._adapter Is Nothing) Then
                    Me.InitAdapter()
                End If
                Return Me._adapter
            End Get
        End Property

        Friend Property Connection() As OleDbConnection
            Get
                If (Me._connection Is Nothing) Then
                    Me._connection = New OleDbConnection(My.MySettings.Default.MTAv3ConnectionString)
                End If
                Return Me._connection
            End Get
            Set
                Me._connection = value
                Me._adapter = Nothing
            End Set
        End Property

        Private Sub InitAdapter()
            Me._adapter = TableAdapterCommands.NewJetAdapter(New MTAv3DataSet.PurchaseInvoiceDataTable(), Me.Connection, True)
        End Sub

        Public Overridable Function Fill(ByVal dataTable As MTAv3DataSet.PurchaseInvoiceDataTable) As Integer
            dataTable.Clear()
            Return Me.Adapter.Fill(dataTable)
        End Function

        Public Overridable Overloads Function Update(ByVal dataTable As MTAv3DataSet.PurchaseInvoiceDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function

        Public Overridable Overloads Function Update(ByVal dataRow As Global.System.Data.DataRow) As Integer
            Return Me.Adapter.Update(New Global.System.Data.DataRow() {dataRow})
        End Function
    End Class

End Namespace
