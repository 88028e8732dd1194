Imports System.Reflection
Imports LorroTec
Imports LorroTec.m1

' The typed DataSet MTAv3DataSet over a copy of the shipped LorroTec.mdb (the Jet stand-in): every column a row is
' given is read back from the file after it is reopened (Reload fills each table through its TableAdapter).
Public Class DataSetTests

    ' A value of the type, other for each position and round; strings carry the column's name.
    Private Shared Function Value(type As Type, name As String, position As Integer, round As Integer) As Object
        Dim n = position * 2 + round
        Select Case Type.GetTypeCode(If(Nullable.GetUnderlyingType(type), type))
            Case TypeCode.String : Return name & round
            Case TypeCode.Boolean : Return n Mod 2 = 0
            Case TypeCode.Decimal : Return n + 0.25D
            Case TypeCode.Double : Return n + 0.5
            Case TypeCode.DateTime : Return New Date(2020, 1, 1).AddDays(n)
            Case Else : Return Convert.ChangeType(n, If(Nullable.GetUnderlyingType(type), type))
        End Select
    End Function

    Private Shared Function Keys(table As DataTable) As List(Of Object)
        Return table.Rows.Cast(Of DataRow).Select(Function(r) r(table.PrimaryKey(0))).ToList()
    End Function

    ' The one row that was not in the table before.
    Private Shared Function Added(table As DataTable, before As List(Of Object)) As DataRow
        Return table.Rows.Cast(Of DataRow).Single(Function(r) Not before.Contains(r(table.PrimaryKey(0))))
    End Function

    ' The adapters' own Insert and Update methods (by position into the commands' parameters): each value lands in
    ' the column of its name, and each Update finds the row by the Original_ values read back.
    <Fact>
    Public Sub InsertAndUpdateOfPurchaseSalesSaleOrReturnAndSettingsWriteEachColumn()
        Dim dir = NewDealer("dataset")
        Try
            FillCashbookPayments1Table(ConnectionString) ' the one table of the data file that Reload leaves
            For Each pair In {(CObj(PITableAdapter), "PurchaseInvoice"), (SITableAdapter, "SalesInvoice"), (SorTableAdapter, "SORVehicles"), (SettingsTableAdapter, "Settings")}
                Dim adapter = pair.Item1
                Dim before = Keys(ds.Tables(pair.Item2))
                Dim written = adapter.GetType().GetMethod("Insert").GetParameters()
                Dim values = written.Select(Function(p, i) Value(p.ParameterType, p.Name, i, 1)).ToArray()
                Assert.Equal(1, adapter.GetType().GetMethod("Insert").Invoke(adapter, values))
                Dim round = 1
                For Each update In adapter.GetType().GetMethods().Where(Function(m) m.Name = "Update" AndAlso m.GetParameters().Length > 2).Concat({Nothing})
                    Reload()
                    Dim table = ds.Tables(pair.Item2)
                    Dim row = Added(table, before)
                    For i = 0 To written.Length - 1
                        Assert.True(Equals(Convert.ChangeType(values(i), table.Columns(written(i).Name).DataType), row(written(i).Name)), pair.Item2 & "." & written(i).Name & " " & round)
                    Next
                    If update Is Nothing Then Exit For
                    round += 1
                    Dim parameters = update.GetParameters()
                    Dim given = parameters.Select(Function(p, i) If(Not p.Name.StartsWith("Original_"), Value(p.ParameterType, p.Name, i, round),
                                                                   If(IsDBNull(row(p.Name.Substring(9))), Nothing, row(p.Name.Substring(9))))).ToArray()
                    Assert.Equal(1, update.Invoke(adapter, given))
                    written = parameters.Where(Function(p) Not p.Name.StartsWith("Original_")).ToArray()
                    values = given.Take(written.Length).ToArray()
                Next
            Next
        Finally
            EndDealer(dir)
        End Try
    End Sub

    ' A row added, changed and deleted in ds and saved through the program's adapters, as its forms do.
    <Fact>
    Public Sub PurchaseSalesAndCashBookInvoicesAreAddedChangedAndDeletedInTheDataFile()
        Dim dir = NewDealer("rows")
        Try
            For Each pair In {(CObj(PITableAdapter), "PurchaseInvoice"), (SITableAdapter, "SalesInvoice"), (CBInvoicesTableAdapter, "CBInvoices")}
                Dim adapter = pair.Item1
                Dim table = ds.Tables(pair.Item2)
                Dim before = Keys(table)
                Dim row = table.NewRow()
                Dim columns = table.Columns.Cast(Of DataColumn).Where(Function(c) Not c.ExtendedProperties.Contains("local") AndAlso Not c.AutoIncrement).ToList()
                For Each column In columns
                    row(column) = Value(column.DataType, column.ColumnName, column.Ordinal, 1)
                Next
                table.Rows.Add(row)
                adapter.Update(row)
                For Each round In {1, 2}
                    Reload()
                    table = ds.Tables(pair.Item2)
                    row = Added(table, before)
                    For Each column In columns
                        Assert.Equal(Value(column.DataType, column.ColumnName, column.Ordinal, If(column.ExtendedProperties.Contains("key"), 1, round)), row(column.ColumnName))
                    Next
                    For Each column In columns.Where(Function(c) Not c.ExtendedProperties.Contains("key"))
                        row(column.ColumnName) = Value(column.DataType, column.ColumnName, column.Ordinal, 2)
                    Next
                    adapter.Update(row)
                Next
                row.Delete()
                adapter.Update(row)
                Reload()
                Assert.Equal(before, Keys(ds.Tables(pair.Item2)))
            Next
        Finally
            EndDealer(dir)
        End Try
    End Sub
End Class
