' Part of the ttblack form that manages seven per-day sections, each made of a slot grid
' (dgslotN), a batch grid (dgbatchN) and a faculty grid (dgfacN). Column sorting is turned off on
' all of them, and clicking a day label expands or collapses that day's panel. When a slot grid's
' context menu opens, the form records that grid and its matching batch and faculty grids in
' shared fields. It then rebuilds the menu from the reusable buttons array. syncscroll keeps a
' grid and two partner grids scrolled to the same row.
Imports System.Data.OleDb
Partial Public Class ttblack
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Context menu shared by the slot grids; its Opening handler rebuilds its items every time it
    ''' is shown.
    ''' </summary>
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip

    ''' <summary>
    ''' Faculty grid paired with the slot grid whose context menu opened most recently; only
    ''' ContextMenuStrip1_Opening sets it.
    ''' </summary>
    Dim dgfname As DataGridView
    ''' <summary>
    ''' Slot grid that opened the context menu most recently.
    ''' </summary>
    Dim dgsname As DataGridView
    ''' <summary>
    ''' Disables header-click sorting so the rows of each slot grid stay in the same order as its
    ''' batch and faculty grids. Only column 0 of the slot grids is affected.
    ''' </summary>
    Private Sub setsortordernull()
        dgslot1.Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable
        dgslot2.Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable
        dgslot3.Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable
        dgslot4.Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable
        dgslot5.Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable
        dgslot6.Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable
        dgslot7.Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable
        ' The loop bound comes from dgbatch1 alone, so every dgbatch2..7 needs at least that many
        ' columns or Item(i) throws. The same applies to dgfac2..7 against dgfac1 in the next
        ' loop.
        For i = 0 To dgbatch1.Columns.Count - 1
            dgbatch1.Columns.Item(i).SortMode = DataGridViewColumnSortMode.NotSortable
            dgbatch2.Columns.Item(i).SortMode = DataGridViewColumnSortMode.NotSortable
            dgbatch3.Columns.Item(i).SortMode = DataGridViewColumnSortMode.NotSortable
            dgbatch4.Columns.Item(i).SortMode = DataGridViewColumnSortMode.NotSortable
            dgbatch5.Columns.Item(i).SortMode = DataGridViewColumnSortMode.NotSortable
            dgbatch6.Columns.Item(i).SortMode = DataGridViewColumnSortMode.NotSortable
            dgbatch7.Columns.Item(i).SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        For i = 0 To dgfac1.Columns.Count - 1
            dgfac1.Columns.Item(i).SortMode = DataGridViewColumnSortMode.NotSortable
            dgfac2.Columns.Item(i).SortMode = DataGridViewColumnSortMode.NotSortable
            dgfac3.Columns.Item(i).SortMode = DataGridViewColumnSortMode.NotSortable
            dgfac4.Columns.Item(i).SortMode = DataGridViewColumnSortMode.NotSortable
            dgfac5.Columns.Item(i).SortMode = DataGridViewColumnSortMode.NotSortable
            dgfac6.Columns.Item(i).SortMode = DataGridViewColumnSortMode.NotSortable
            dgfac7.Columns.Item(i).SortMode = DataGridViewColumnSortMode.NotSortable
        Next
    End Sub
    ' events to expand and contract the right panel
    Private Sub Ld1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ld1.Click
        ' Two-state toggle: any height other than 250, including the starting height, expands to
        ' 250, and 250 collapses to a 25-pixel strip. For example, 25 becomes 250 and the next
        ' click gives 25 again. Ld2 to Ld7 apply the same rule to Panel5 to Panel10.
        If Panel4.Height <> 250 Then
            Panel4.Height = 250
        Else
            Panel4.Height = 25
        End If
    End Sub

    Private Sub Ld2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ld2.Click

        If Panel5.Height <> 250 Then
            Panel5.Height = 250
        Else
            Panel5.Height = 25
        End If
    End Sub

    Private Sub Ld3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ld3.Click
        If Panel6.Height <> 250 Then
            Panel6.Height = 250
        Else
            Panel6.Height = 25
        End If
    End Sub

    Private Sub Ld4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ld4.Click
        If Panel7.Height <> 250 Then
            Panel7.Height = 250
        Else
            Panel7.Height = 25
        End If
    End Sub

    Private Sub Ld5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ld5.Click
        If Panel8.Height <> 250 Then
            Panel8.Height = 250
        Else
            Panel8.Height = 25
        End If
    End Sub

    Private Sub Ld6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ld6.Click
        If Panel9.Height <> 250 Then
            Panel9.Height = 250
        Else
            Panel9.Height = 25
        End If
    End Sub

    Private Sub Ld7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ld7.Click
        If Panel10.Height <> 250 Then
            Panel10.Height = 250
        Else
            Panel10.Height = 25
        End If
    End Sub

    'event handler for setting dynamic content for context ,menu of datagridview
    Private Sub ContextMenuStrip1_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening
        ' SourceControl is the grid that was right-clicked. It is treated as a DataGridView, so
        ' this menu must only be attached to grids.
        Dim srcgrid As DataGridView = ContextMenuStrip1.SourceControl
        Dim temp = ""
        dgsname = srcgrid
        dgname = srcgrid
        ' Maps dgslotN to dgfacN and dgbatchN. For any other grid name, no case matches, so
        ' dgfname and dgbname keep their previous values.
        Select Case dgsname.Name
            Case "dgslot1"
                dgfname = dgfac1
                dgbname = dgbatch1

            Case "dgslot2"
                dgfname = dgfac2
                dgbname = dgbatch2

            Case "dgslot3"
                dgfname = dgfac3
                dgbname = dgbatch3

            Case "dgslot4"
                dgfname = dgfac4
                dgbname = dgbatch4

            Case "dgslot5"
                dgfname = dgfac5
                dgbname = dgbatch5

            Case "dgslot6"
                dgfname = dgfac6
                dgbname = dgbatch6

            Case "dgslot7"
                dgfname = dgfac7
                dgbname = dgbatch7

        End Select
        ' The menu is cleared and refilled from buttons starting at index 0, so items do not pile
        ' up across openings. bcount ends at 2, the number of items added.
        bcount = 0
        ContextMenuStrip1.Items.Clear()
        buttons(bcount).Text = "Add"
        ContextMenuStrip1.Items.Add(buttons(bcount))
        bcount = bcount + 1
        buttons(bcount).Text = "Delete"
        ContextMenuStrip1.Items.Add(buttons(bcount))
        bcount = bcount + 1

    End Sub
    'referral sub for doing synchronized scrolling for dgslot and dgbatch,dgfac
    Private Sub syncscroll(ByVal src, ByVal dest1, ByVal dest2)
        ' Both partner grids take the source's top visible row. For example, if src shows row 12
        ' at the top, dest1 and dest2 scroll to row 12.
        dest1.FirstDisplayedScrollingRowIndex = src.FirstDisplayedScrollingRowIndex
        dest2.FirstDisplayedScrollingRowIndex = src.FirstDisplayedScrollingRowIndex
        ' Setting CurrentCell to each grid's first visible cell moves the selection along with the
        ' scroll in all three grids.
        src.CurrentCell = src.FirstDisplayedCell
        dest1.CurrentCell = dest1.FirstDisplayedCell
        dest2.CurrentCell = dest2.FirstDisplayedCell

    End Sub

    Private Sub dgslot1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgslot1.CellContentClick

    End Sub
End Class
