Partial Public Class ttblack
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared without a type, so it is an Object. One field serves every dgfac grid and keeps the
    ''' last header text read, because MouseLeave clears only the labels.
    ''' </summary>
    Dim empid
    ''' <summary>
    ''' The three labels are the only controls the MouseLeave handlers touch, and each of those
    ''' handlers blanks all three together, so no label keeps text from an earlier column.
    ''' </summary>
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label

    Private Sub dgfac3_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgfac3.CellMouseClick
        ' With no selected cell the handler does nothing, and empid keeps whatever header text an
        ' earlier event stored.
        If dgfac3.SelectedCells.Count > 0 Then
            ' The id is the header text of the current cell's column, not of the column given in
            ' e, and it is passed to stat2 as the teacher id.
            empid = dgfac3.Columns(dgfac3.CurrentCell.ColumnIndex).HeaderText
            stat2(empid)

        End If
    End Sub
    Private Sub dgfac3_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgfac3.MouseEnter
        If dgfac3.SelectedCells.Count > 0 Then
            ' Re-showing the current column's details on entry restores what MouseLeave cleared,
            ' so moving back over the grid needs no new click.
            empid = dgfac3.Columns(dgfac3.CurrentCell.ColumnIndex).HeaderText
            stat2(empid)

        End If

    End Sub

    ''' <summary>
    ''' Every dgfac grid shares Label11 to Label13, so leaving any grid blanks details that another
    ''' grid showed.
    ''' </summary>
    Private Sub dgfac3_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgfac3.MouseLeave
        Label11.Text = ""
        Label12.Text = ""
        Label13.Text = ""
    End Sub
    Private Sub dgfac3_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles dgfac3.Scroll
        ' The grid's own vertical sync runs first, and its batch and slot grids are brought in
        ' line after it.
        syncvscroll1(dgfac3)
        ' The slot and batch grids passed are those with the same day number as this faculty grid,
        ' the numbering that checkslot and Button3_Click use for days 1 to 7.
        syncscroll(dgfac3, dgslot3, dgbatch3)
    End Sub
    ''' <summary>
    ''' Like dgfac3, the id is the header text of the current cell's column, so the column header of
    ''' the faculty grid must hold the teacher id that stat2 expects.
    ''' </summary>
    Private Sub dgfac4_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgfac4.CellMouseClick
        If dgfac4.SelectedCells.Count > 0 Then
            ' A click on a header cell also raises CellMouseClick, and then the id comes from
            ' whichever cell was already current rather than the clicked one.
            empid = dgfac4.Columns(dgfac4.CurrentCell.ColumnIndex).HeaderText
            stat2(empid)

        End If
    End Sub
    Private Sub dgfac4_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgfac4.MouseEnter
        If dgfac4.SelectedCells.Count > 0 Then
            ' Since empid is one shared field, entering this grid replaces an id read earlier from
            ' another day's grid.
            empid = dgfac4.Columns(dgfac4.CurrentCell.ColumnIndex).HeaderText
            stat2(empid)

        End If

    End Sub

    ''' <summary>
    ''' Leaving clears the labels but not empid, so the last id stays stored until the next click or
    ''' entry.
    ''' </summary>
    Private Sub dgfac4_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgfac4.MouseLeave
        Label11.Text = ""
        Label12.Text = ""
        Label13.Text = ""
    End Sub
    Private Sub dgfac4_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles dgfac4.Scroll
        syncvscroll1(dgfac4)
        ' Scrolling dgfac4 moves only dgslot4 and dgbatch4, never the grids of another day.
        syncscroll(dgfac4, dgslot4, dgbatch4)
    End Sub
    Private Sub dgfac5_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgfac5.CellContentClick

    End Sub

    Private Sub dgfac5_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgfac5.CellMouseClick
        If dgfac5.SelectedCells.Count > 0 Then
            ' For example, if the current cell sits in a column headed "T01", "T01" becomes empid
            ' and is passed to stat2.
            empid = dgfac5.Columns(dgfac5.CurrentCell.ColumnIndex).HeaderText
            stat2(empid)

        End If
    End Sub
    Private Sub dgfac5_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgfac5.MouseEnter
        If dgfac5.SelectedCells.Count > 0 Then
            empid = dgfac5.Columns(dgfac5.CurrentCell.ColumnIndex).HeaderText
            stat2(empid)

        End If

    End Sub

    Private Sub dgfac5_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgfac5.MouseLeave
        Label11.Text = ""
        Label12.Text = ""
        Label13.Text = ""
    End Sub
    Private Sub dgfac5_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles dgfac5.Scroll
        syncvscroll1(dgfac5)
        ' The order holds here as for the other days: the grid's own vertical sync runs before its
        ' day-5 slot and batch grids are aligned.
        syncscroll(dgfac5, dgslot5, dgbatch5)
    End Sub
    Private Sub dgfac6_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgfac6.CellContentClick

    End Sub

    Private Sub dgfac6_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgfac6.CellMouseClick
        If dgfac6.SelectedCells.Count > 0 Then
            ' The guard on SelectedCells keeps CurrentCell from being read when nothing in the
            ' grid is selected.
            empid = dgfac6.Columns(dgfac6.CurrentCell.ColumnIndex).HeaderText
            stat2(empid)

        End If
    End Sub
    Private Sub dgfac6_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgfac6.MouseEnter
        If dgfac6.SelectedCells.Count > 0 Then
            empid = dgfac6.Columns(dgfac6.CurrentCell.ColumnIndex).HeaderText
            stat2(empid)

        End If

    End Sub

    Private Sub dgfac6_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgfac6.MouseLeave
        Label11.Text = ""
        Label12.Text = ""
        Label13.Text = ""
    End Sub
    Private Sub dgfac6_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles dgfac6.Scroll
        syncvscroll1(dgfac6)
        ' The day-6 slot and batch grids follow this faculty grid, so their rows line up with the
        ' teacher rows shown.
        syncscroll(dgfac6, dgslot6, dgbatch6)
    End Sub
    Private Sub dgfac7_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgfac7.CellMouseClick
        If dgfac7.SelectedCells.Count > 0 Then
            ' Same pattern as days 3 to 6: the header of the current column is taken as the id.
            empid = dgfac7.Columns(dgfac7.CurrentCell.ColumnIndex).HeaderText
            stat2(empid)

        End If
    End Sub
    Private Sub dgfac7_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgfac7.MouseEnter
        If dgfac7.SelectedCells.Count > 0 Then
            empid = dgfac7.Columns(dgfac7.CurrentCell.ColumnIndex).HeaderText
            stat2(empid)

        End If

    End Sub

    ''' <summary>
    ''' These three labels are shared by every dgfac grid, so leaving day 7 also blanks text another
    ''' day's grid put there.
    ''' </summary>
    Private Sub dgfac7_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgfac7.MouseLeave
        Label11.Text = ""
        Label12.Text = ""
        Label13.Text = ""
    End Sub

    Private Sub dgfac7_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles dgfac7.Scroll
        syncvscroll1(dgfac7)
        ' The last day pairs dgfac7 with dgslot7 and dgbatch7, the same grids that checkslot and
        ' Button3_Click read for day 7.
        syncscroll(dgfac7, dgslot7, dgbatch7)

    End Sub
End Class
