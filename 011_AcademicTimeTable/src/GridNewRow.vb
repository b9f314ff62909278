''' <summary>
''' The grid's new row under Mono, for the editable grids bound to a DataTable (Phase Entry, Calendar
''' of Activities, Control Tables' Edit). Mono enters the new row before it adds the row to the data
''' (.NET adds it first), and left to itself adds it twice and then shows a committed new row twice.
''' </summary>
Module GridNewRow

    ''' <summary>
    ''' Called from CellEnter: True when the row entered has no data (the grid's new row, or a row being
    ''' taken out). When the user enters the new row (the grid has the focus) the row is put into t
    ''' here, the grid's new row after it.
    ''' </summary>
    Public Function NewRowEntered(ByVal dg As DataGridView, ByVal t As DataTable, ByVal e As DataGridViewCellEventArgs) As Boolean
        If dg.Rows(e.RowIndex).DataBoundItem IsNot Nothing Then Return False
        If dg.ContainsFocus AndAlso dg.Rows(e.RowIndex).IsNewRow Then
            dg.AllowUserToAddRows = False
            t.Rows.Add()
            dg.AllowUserToAddRows = True
            dg.CurrentCell = dg.Rows(e.RowIndex).Cells(e.ColumnIndex)
        End If
        Return True
    End Function

    ''' <summary>
    ''' Before the save: a new row the user typed nothing into (in the columns named, or in any column
    ''' when none is named) is not saved, as on .NET. The grid's new row is off meanwhile, so that the
    ''' grid, moving off the rows taken out, does not enter it.
    ''' </summary>
    Public Sub DropUntouchedNewRows(ByVal dg As DataGridView, ByVal t As DataTable, ByVal ParamArray cols() As String)
        dg.CurrentCell = Nothing
        dg.AllowUserToAddRows = False
        If cols.Length = 0 Then cols = (From c As DataColumn In t.Columns Select c.ColumnName).ToArray()
        For Each r As DataRow In t.Select("", "", DataViewRowState.Added)
            If cols.All(Function(c) r(c).ToString() = "") Then r.Delete()
        Next
        dg.AllowUserToAddRows = True
    End Sub
End Module
