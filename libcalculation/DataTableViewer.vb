Public Class DataTableViewer

    Private Sub DataTableViewer_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub
    ''' <summary>
    ''' Sizes the grid to the array's bounds, copies each element into the matching cell, then shows
    ''' the window without blocking the caller.
    ''' </summary>
    Public Sub ShowDataTable(ByVal values As Double(,))

        Me.DataGridView1.RowCount = values.GetUpperBound(0) + 1
        Me.DataGridView1.ColumnCount = values.GetUpperBound(1) + 1
        For i = 0 To values.GetUpperBound(0)
            For j = 0 To values.GetUpperBound(1)
                Me.DataGridView1.Rows(i).Cells(j).Value = values(i, j)

            Next
        Next
        Me.Show()
    End Sub

    Public Sub ShowDataTable(ByVal datatable As DataTable)
        Dim tablecolumn0 As String
        Dim tablecolumn1 As String
        Dim tablecolumn2 As String

        ' Sets one row more than the table holds. Only the first three columns are copied, so the
        ' table needs at least three columns, and any further grid columns stay empty.
        Me.DataGridView1.RowCount = datatable.Rows.Count + 1
        Me.DataGridView1.ColumnCount = datatable.Columns.Count
        tablecolumn0 = datatable.Columns(0).ColumnName
        tablecolumn1 = datatable.Columns(1).ColumnName
        tablecolumn2 = datatable.Columns(2).ColumnName

        For i = 0 To datatable.Rows.Count - 1
            Me.DataGridView1.Rows(i).Cells(0).Value = datatable.Rows(i)(tablecolumn0)
            Me.DataGridView1.Rows(i).Cells(1).Value = datatable.Rows(i)(tablecolumn1)
            Me.DataGridView1.Rows(i).Cells(2).Value = datatable.Rows(i)(tablecolumn2)

        Next

        Me.Show()
    End Sub

    Private Sub DataGridView1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub
End Class
