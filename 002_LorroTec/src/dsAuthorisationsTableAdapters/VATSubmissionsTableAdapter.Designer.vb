Option Strict Off
Option Explicit On

Namespace dsAuthorisationsTableAdapters

    '''<summary>
    '''Reads and saves the dealers' VAT submissions on the SQL Server (MTADB).
    '''</summary>
    Public Class VATSubmissionsTableAdapter
        Inherits SqlTableAdapter(Of dsAuthorisations.VATSubmissionsDataTable)

        Public Overridable Function Insert(ByVal DealerID As Integer, ByVal CompanyName As String, ByVal EmailAddress As String, ByVal CreationDate As Global.System.Nullable(Of Date), ByVal LastVATSubmission As Global.System.Nullable(Of Date), ByVal VRN As String) As Integer
            Dim values() As Object = {DealerID, CompanyName, EmailAddress, CreationDate, LastVATSubmission, VRN}
            For i As Integer = 0 To values.Length - 1
                Me.Adapter.InsertCommand.Parameters(i).Value = If(values(i), Global.System.DBNull.Value)
            Next
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.InsertCommand.Connection.State
            If ((Me.Adapter.InsertCommand.Connection.State And Global.System.Data.ConnectionState.Open) _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.InsertCommand.Connection.Open()
            End If
            Try
                Return Me.Adapter.InsertCommand.ExecuteNonQuery()
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.InsertCommand.Connection.Close()
                End If
            End Try
        End Function
    End Class

End Namespace
