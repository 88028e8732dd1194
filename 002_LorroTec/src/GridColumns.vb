''' <summary>
''' Under Mono a bound DataGridView fills only the columns it had when its DataSource was set, and makes its
''' generated columns again after the code cleared them. The program's forms set the DataSource, clear the
''' columns and add their own by DataPropertyName, which Windows fills at once: FollowColumns makes every grid
''' on a form bind such a column when it is named, with no generated columns.
''' </summary>
Module GridColumns

    Public Sub FollowColumns(parent As Control)
        For Each c As Control In parent.Controls
            If TypeOf c Is DataGridView Then AddHandler CType(c, DataGridView).ColumnDataPropertyNameChanged, AddressOf BindColumn
            FollowColumns(c)
        Next
    End Sub

    Private Sub BindColumn(sender As Object, e As DataGridViewColumnEventArgs)
        Dim grid = CType(sender, DataGridView)
        If grid.DataSource Is Nothing OrElse e.Column.DataPropertyName = String.Empty Then Exit Sub
        Dim source = grid.DataSource
        grid.AutoGenerateColumns = False
        grid.DataSource = Nothing
        grid.DataSource = source
    End Sub

End Module
