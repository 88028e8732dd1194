Option Strict Off
Option Explicit On

'''<summary>
'''The typed DataSet of the tables on the SQL Server (MTADB) that the licence check and the VAT
'''returns use.
'''</summary>
Partial Public Class dsAuthorisations
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "dsAuthorisations"
        Me.Tables.Add(New authorisationsDataTable())
        Me.Tables.Add(New VATSubmissionsDataTable())
    End Sub

    Public ReadOnly Property authorisations() As authorisationsDataTable
        Get
            Return CType(Me.Tables("authorisations"), authorisationsDataTable)
        End Get
    End Property

    Public ReadOnly Property VATSubmissions() As VATSubmissionsDataTable
        Get
            Return CType(Me.Tables("VATSubmissions"), VATSubmissionsDataTable)
        End Get
    End Property

    '''<summary>
    '''The dealers' licence flags on the SQL Server (MTADB), read by the licence check.
    '''</summary>
    Partial Public Class authorisationsDataTable
        Inherits TypedTable(Of authorisationsRow)

        Public Sub New()
            MyBase.New("authorisations",
                "DealerID Int32 key, DealerName String, NotAuthorised Boolean, AllowedLookups Boolean, " &
                "AllowedPostCodes Boolean, InvalidDetails Boolean, TrialEndedNotPaid Boolean, RO Boolean, " &
                "DDUser Boolean, CloudBased Boolean")
        End Sub

        Public Function FindByDealerID(ByVal DealerID As Integer) As authorisationsRow
            Return CType(Me.Rows.Find(New Object() {DealerID}), authorisationsRow)
        End Function
    End Class

    Partial Public Class authorisationsRow
        Inherits TypedRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class

    '''<summary>
    '''The VAT returns sent to HMRC, one row per dealer, on the SQL Server (MTADB).
    '''</summary>
    Partial Public Class VATSubmissionsDataTable
        Inherits TypedTable(Of VATSubmissionsRow)

        Public Sub New()
            MyBase.New("VATSubmissions",
                "DealerID Int32 key, CompanyName String, EmailAddress String, CreationDate DateTime, " &
                "LastVATSubmission DateTime, VRN String")
        End Sub

        Public Function FindByDealerID(ByVal DealerID As Integer) As VATSubmissionsRow
            Return CType(Me.Rows.Find(New Object() {DealerID}), VATSubmissionsRow)
        End Function

        Public Function NewVATSubmissionsRow() As VATSubmissionsRow
            Return CType(Me.NewRow(), VATSubmissionsRow)
        End Function
    End Class

    Partial Public Class VATSubmissionsRow
        Inherits TypedRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property DealerID() As Integer
            Get
                Return Me.GetValue(Of Integer)("DealerID")
            End Get
            Set
                Me("DealerID") = value
            End Set
        End Property

        Public Property CompanyName() As String
            Get
                Return Me.GetValue(Of String)("CompanyName")
            End Get
            Set
                Me("CompanyName") = value
            End Set
        End Property

        Public Property EmailAddress() As String
            Get
                Return Me.GetValue(Of String)("EmailAddress")
            End Get
            Set
                Me("EmailAddress") = value
            End Set
        End Property

        Public Property CreationDate() As Date
            Get
                Return Me.GetValue(Of Date)("CreationDate")
            End Get
            Set
                Me("CreationDate") = value
            End Set
        End Property

        Public Property LastVATSubmission() As Date
            Get
                Return Me.GetValue(Of Date)("LastVATSubmission")
            End Get
            Set
                Me("LastVATSubmission") = value
            End Set
        End Property

        Public Property VRN() As String
            Get
                Return Me.GetValue(Of String)("VRN")
            End Get
            Set
                Me("VRN") = value
            End Set
        End Property

        Public Function IsCreationDateNull() As Boolean
            Return Me.IsNull("CreationDate")
        End Function
    End Class
End Class
