Option Strict Off
Option Explicit On

Namespace MTAv3DataSetTableAdapters

    '''<summary>
    '''Reads and saves the cash-book invoices in LorroTec.mdb.
    '''</summary>
    Public Class CBInvoicesTableAdapter
        Inherits JetTableAdapter(Of MTAv3DataSet.CBInvoicesDataTable)
    End Class

    '''<summary>
    '''Reads and saves the cash-book categories in LorroTec.mdb.
    '''</summary>
    Public Class CashBookCategoriesTableAdapter
        Inherits JetTableAdapter(Of MTAv3DataSet.CashBookCategoriesDataTable)
    End Class

    '''<summary>
    '''Reads and saves the payments against cash-book invoices in LorroTec.mdb.
    '''</summary>
    Public Class CashBookPaymentsTableAdapter
        Inherits JetTableAdapter(Of MTAv3DataSet.CashBookPaymentsDataTable)
    End Class

    '''<summary>
    '''Reads the payments of LorroTec.mdb into their second table, for the payments report.
    '''</summary>
    Public Class CashBookPayments1TableAdapter
        Inherits JetTableAdapter(Of MTAv3DataSet.CashBookPayments1DataTable)

        Public Sub New()
            MyBase.New("CashBookPayments")
        End Sub
    End Class

    '''<summary>
    '''Reads and saves the contacts in LorroTec.mdb.
    '''</summary>
    Public Class ContactsTableAdapter
        Inherits JetTableAdapter(Of MTAv3DataSet.ContactsDataTable)
    End Class

    '''<summary>
    '''Reads and saves the finance companies in LorroTec.mdb.
    '''</summary>
    Public Class FinanceCompaniesTableAdapter
        Inherits JetTableAdapter(Of MTAv3DataSet.FinanceCompaniesDataTable)
    End Class

    '''<summary>
    '''Reads and saves the Northern Ireland import details in LorroTec.mdb.
    '''</summary>
    Public Class NIDealerTableAdapter
        Inherits JetTableAdapter(Of MTAv3DataSet.NIDealerDataTable)
    End Class

    '''<summary>
    '''Reads and saves the warranty types in LorroTec.mdb.
    '''</summary>
    Public Class WarrantyTableAdapter
        Inherits JetTableAdapter(Of MTAv3DataSet.WarrantyDataTable)
    End Class

    '''<summary>
    '''Reads and saves the dealers' passwords on the SQL Server (MTADB).
    '''</summary>
    Public Class UserPasswordsTableAdapter
        Inherits SqlTableAdapter(Of MTAv3DataSet.UserPasswordsDataTable)
    End Class

End Namespace
