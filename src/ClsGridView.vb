''' <summary>
''' The grid the Lead History and MIS screens create for their DataGridView fields. Those screens bind a
''' grid to a DataTable first and fill the table's columns afterwards; the grid takes up columns added
''' to its bound table later by binding the table again (Mono's DataGridView does not do it itself).
''' </summary>
Friend Class ClsGridView
    Inherits DataGridView

    Private wo_Table As DataTable

    Protected Overrides Sub OnDataSourceChanged(ByVal e As EventArgs)
        If wo_Table IsNot Nothing Then RemoveHandler wo_Table.Columns.CollectionChanged, AddressOf wp_ColumnsChanged
        wo_Table = TryCast(DataSource, DataTable)
        If wo_Table IsNot Nothing Then AddHandler wo_Table.Columns.CollectionChanged, AddressOf wp_ColumnsChanged
        MyBase.OnDataSourceChanged(e)
    End Sub

    Private Sub wp_ColumnsChanged(ByVal sender As Object, ByVal e As System.ComponentModel.CollectionChangeEventArgs)
        Dim lo_Table As DataTable = wo_Table
        DataSource = Nothing
        DataSource = lo_Table
    End Sub

End Class
