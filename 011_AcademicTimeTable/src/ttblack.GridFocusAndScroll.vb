' Keeps seven numbered groups of DataGridView controls on the form in step, each group being a
' slot grid, a batch grid and a faculty grid (dgslotN, dgbatchN, dgfacN). Scrolling any grid
' passes it and its two same-numbered partners to syncscroll, and batch and faculty grids also
' pass themselves to syncvscroll or syncvscroll1, which for faculty grids shares the leftmost
' column across all seven. Giving focus to a slot grid stores its group in the shared fields dgs,
' dgb and dgf, and losing focus calls checkslot. Clicking or entering a batch or faculty grid
' reads the current column's header into batchname and ccindex or empid for stat1 or stat2, and
' leaving dgbatch2 to dgbatch7 or dgfac2 blanks a fixed set of labels.
Imports Microsoft.Office.Interop
Imports System.Data.OleDb
Imports System.Windows.Forms
Imports System.Math
Partial Public Class ttblack
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies the source faculty grid's leftmost scrolled column index to the other six dgfac
    ''' grids, so all seven show the same column first. src is untyped and late-bound, so it is
    ''' matched only by its Name; a name outside dgfac1 to dgfac7 matches no branch and nothing
    ''' changes. Example: if dgfac3 is scrolled so column 4 is leftmost, dgfac1, 2, 4, 5, 6 and 7
    ''' are each set to 4.
    ''' </summary>
    Private Sub syncvscroll1(ByVal src)
        If src.name = "dgfac1" Then
            ' The DataGridView setter throws for an index outside the target grid's columns, so
            ' this works only while every faculty grid has at least as many columns as the one
            ' being scrolled.
            dgfac2.FirstDisplayedScrollingColumnIndex = src.FirstDisplayedScrollingColumnIndex
            dgfac3.FirstDisplayedScrollingColumnIndex = src.FirstDisplayedScrollingColumnIndex
            dgfac4.FirstDisplayedScrollingColumnIndex = src.FirstDisplayedScrollingColumnIndex
            dgfac5.FirstDisplayedScrollingColumnIndex = src.FirstDisplayedScrollingColumnIndex
            dgfac6.FirstDisplayedScrollingColumnIndex = src.FirstDisplayedScrollingColumnIndex
            dgfac7.FirstDisplayedScrollingColumnIndex = src.FirstDisplayedScrollingColumnIndex
        ElseIf src.name = "dgfac2" Then
            ' Each later branch repeats the same six assignments for a different source, skipping
            ' only the source itself; their order does not matter because every target reads only
            ' from src.
            dgfac1.FirstDisplayedScrollingColumnIndex = src.FirstDisplayedScrollingColumnIndex
            dgfac3.FirstDisplayedScrollingColumnIndex = src.FirstDisplayedScrollingColumnIndex
            dgfac4.FirstDisplayedScrollingColumnIndex = src.FirstDisplayedScrollingColumnIndex
            dgfac5.FirstDisplayedScrollingColumnIndex = src.FirstDisplayedScrollingColumnIndex
            dgfac6.FirstDisplayedScrollingColumnIndex = src.FirstDisplayedScrollingColumnIndex
            dgfac7.FirstDisplayedScrollingColumnIndex = src.FirstDisplayedScrollingColumnIndex
        ElseIf src.name = "dgfac3" Then
            dgfac2.FirstDisplayedScrollingColumnIndex = src.FirstDisplayedScrollingColumnIndex
            dgfac1.FirstDisplayedScrollingColumnIndex = src.FirstDisplayedScrollingColumnIndex
            dgfac4.FirstDisplayedScrollingColumnIndex = src.FirstDisplayedScrollingColumnIndex
            dgfac5.FirstDisplayedScrollingColumnIndex = src.FirstDisplayedScrollingColumnIndex
            dgfac6.FirstDisplayedScrollingColumnIndex = src.FirstDisplayedScrollingColumnIndex
            dgfac7.FirstDisplayedScrollingColumnIndex = src.FirstDisplayedScrollingColumnIndex
        ElseIf src.name = "dgfac4" Then
            dgfac2.FirstDisplayedScrollingColumnIndex = src.FirstDisplayedScrollingColumnIndex
            dgfac3.FirstDisplayedScrollingColumnIndex = src.FirstDisplayedScrollingColumnIndex
            dgfac1.FirstDisplayedScrollingColumnIndex = src.FirstDisplayedScrollingColumnIndex
            dgfac5.FirstDisplayedScrollingColumnIndex = src.FirstDisplayedScrollingColumnIndex
            dgfac6.FirstDisplayedScrollingColumnIndex = src.FirstDisplayedScrollingColumnIndex
            dgfac7.FirstDisplayedScrollingColumnIndex = src.FirstDisplayedScrollingColumnIndex
        ElseIf src.name = "dgfac5" Then
            dgfac2.FirstDisplayedScrollingColumnIndex = src.FirstDisplayedScrollingColumnIndex
            dgfac3.FirstDisplayedScrollingColumnIndex = src.FirstDisplayedScrollingColumnIndex
            dgfac4.FirstDisplayedScrollingColumnIndex = src.FirstDisplayedScrollingColumnIndex
            dgfac1.FirstDisplayedScrollingColumnIndex = src.FirstDisplayedScrollingColumnIndex
            dgfac6.FirstDisplayedScrollingColumnIndex = src.FirstDisplayedScrollingColumnIndex
            dgfac7.FirstDisplayedScrollingColumnIndex = src.FirstDisplayedScrollingColumnIndex
        ElseIf src.name = "dgfac6" Then
            dgfac2.FirstDisplayedScrollingColumnIndex = src.FirstDisplayedScrollingColumnIndex
            dgfac3.FirstDisplayedScrollingColumnIndex = src.FirstDisplayedScrollingColumnIndex
            dgfac4.FirstDisplayedScrollingColumnIndex = src.FirstDisplayedScrollingColumnIndex
            dgfac5.FirstDisplayedScrollingColumnIndex = src.FirstDisplayedScrollingColumnIndex
            dgfac1.FirstDisplayedScrollingColumnIndex = src.FirstDisplayedScrollingColumnIndex
            dgfac7.FirstDisplayedScrollingColumnIndex = src.FirstDisplayedScrollingColumnIndex
        ElseIf src.name = "dgfac7" Then
            dgfac2.FirstDisplayedScrollingColumnIndex = src.FirstDisplayedScrollingColumnIndex
            dgfac3.FirstDisplayedScrollingColumnIndex = src.FirstDisplayedScrollingColumnIndex
            dgfac4.FirstDisplayedScrollingColumnIndex = src.FirstDisplayedScrollingColumnIndex
            dgfac5.FirstDisplayedScrollingColumnIndex = src.FirstDisplayedScrollingColumnIndex
            dgfac6.FirstDisplayedScrollingColumnIndex = src.FirstDisplayedScrollingColumnIndex
            dgfac1.FirstDisplayedScrollingColumnIndex = src.FirstDisplayedScrollingColumnIndex
        End If
    End Sub

    ''' <summary>
    ''' Aligns dest1 with src by pixel offset rather than by column index, so a partly scrolled
    ''' column lines up exactly. Example: src scrolled 120 pixels to the right puts dest1 at 120
    ''' pixels as well.
    ''' </summary>
    Private Sub synchscroll(ByVal src, ByVal dest1)
        dest1.HorizontalScrollingOffset = src.HorizontalScrollingOffset
        ' Moving the current cell to the first displayed cell in both grids keeps the selection
        ' inside what each grid now shows after the offset change.
        src.CurrentCell = src.FirstDisplayedCell
        dest1.CurrentCell = dest1.FirstDisplayedCell
    End Sub
    ''' <summary>
    ''' dgs, dgb and dgf are shared form fields. Each of the seven GotFocus handlers overwrites all
    ''' three with the slot, batch and faculty grids carrying its own number, so after any slot grid
    ''' gains focus the three fields always refer to the same group.
    ''' </summary>
    Private Sub dgslot1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgslot1.GotFocus
        dgs = dgslot1
        dgb = dgbatch1
        dgf = dgfac1
    End Sub

    ''' <summary>
    ''' checkslot is called with no argument, so within this code the only record of which slot grid
    ''' was active is the dgs, dgb and dgf fields set in GotFocus.
    ''' </summary>
    Private Sub dgslot1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgslot1.LostFocus
        checkslot()
    End Sub

    ''' <summary>
    ''' Scrolling a slot grid hands it to syncscroll as the source, with its same-numbered batch and
    ''' faculty grids as partners. Slot grids never call syncvscroll or syncvscroll1.
    ''' </summary>
    Private Sub dgslot1_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles dgslot1.Scroll
        syncscroll(dgslot1, dgbatch1, dgfac1)
    End Sub

    ''' <summary>
    ''' Group 2 repeats the dgslot1 handlers. The seven GotFocus, LostFocus and Scroll blocks differ
    ''' only in the number, so adding a group needs all three.
    ''' </summary>
    Private Sub dgslot2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgslot2.GotFocus
        dgs = dgslot2
        dgb = dgbatch2
        dgf = dgfac2
    End Sub
    Private Sub dgslot2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgslot2.LostFocus
        checkslot()
    End Sub

    Private Sub dgslot2_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles dgslot2.Scroll
        syncscroll(dgslot2, dgbatch2, dgfac2)
    End Sub
    ''' <summary>
    ''' Group 3: focus stores dgslot3, dgbatch3 and dgfac3 together.
    ''' </summary>
    Private Sub dgslot3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgslot3.GotFocus
        dgs = dgslot3
        dgb = dgbatch3
        dgf = dgfac3
    End Sub
    Private Sub dgslot3_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgslot3.LostFocus
        checkslot()
    End Sub

    Private Sub dgslot3_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles dgslot3.Scroll
        syncscroll(dgslot3, dgbatch3, dgfac3)
    End Sub
    ''' <summary>
    ''' Group 4: same focus bookkeeping as the other slot grids.
    ''' </summary>
    Private Sub dgslot4_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgslot4.GotFocus
        dgs = dgslot4
        dgb = dgbatch4
        dgf = dgfac4
    End Sub
    Private Sub dgslot4_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgslot4.LostFocus
        checkslot()
    End Sub
    Private Sub dgslot4_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles dgslot4.Scroll
        syncscroll(dgslot4, dgbatch4, dgfac4)
    End Sub
    ''' <summary>
    ''' Group 5: the slot, batch and faculty grids must keep matching numbers here, or checkslot
    ''' would see a mixed group.
    ''' </summary>
    Private Sub dgslot5_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgslot5.GotFocus
        dgs = dgslot5
        dgb = dgbatch5
        dgf = dgfac5
    End Sub
    Private Sub dgslot5_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgslot5.LostFocus
        checkslot()
    End Sub
    Private Sub dgslot5_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles dgslot5.Scroll
        syncscroll(dgslot5, dgbatch5, dgfac5)

    End Sub
    ''' <summary>
    ''' Group 6: same pattern; the three fields are assigned together so they never mix numbers.
    ''' </summary>
    Private Sub dgslot6_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgslot6.GotFocus
        dgs = dgslot6
        dgb = dgbatch6
        dgf = dgfac6
    End Sub
    Private Sub dgslot6_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgslot6.LostFocus
        checkslot()
    End Sub
    Private Sub dgslot6_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles dgslot6.Scroll
        syncscroll(dgslot6, dgbatch6, dgfac6)

    End Sub
    ''' <summary>
    ''' Group 7 is the last slot group handled.
    ''' </summary>
    Private Sub dgslot7_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgslot7.GotFocus
        dgs = dgslot7
        dgb = dgbatch7
        dgf = dgfac7
    End Sub
    Private Sub dgslot7_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgslot7.LostFocus
        checkslot()
    End Sub
    Private Sub dgslot7_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles dgslot7.Scroll
        syncscroll(dgslot7, dgbatch7, dgfac7)

    End Sub
    Private Sub dgbatch1_CellContextMenuStripChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgbatch1.CellContextMenuStripChanged

    End Sub

    ''' <summary>
    ''' Batch grid scrolling runs two steps: syncvscroll gets the batch grid alone, then syncscroll
    ''' gets it with its slot and faculty partners.
    ''' </summary>
    Private Sub dgbatch1_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles dgbatch1.Scroll
        syncvscroll(dgbatch1)
        syncscroll(dgbatch1, dgslot1, dgfac1)
    End Sub

    ''' <summary>
    ''' Clicking a cell makes its column the current batch. The column header text becomes
    ''' batchname, the column index is kept in ccindex, and stat1 receives the name. The
    ''' SelectedCells check skips the update when nothing is selected.
    ''' </summary>
    Private Sub dgbatch2_CellMouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgbatch2.CellMouseClick
        If dgbatch2.SelectedCells.Count > 0 Then
            ' Reads CurrentCell rather than e.ColumnIndex. A click on a column header (row index
            ' -1) does not move the current cell, so it reports the previously current column.
            ' Example: with the current cell in column 2, batchname becomes column 2's header text
            ' and ccindex becomes 2.
            batchname = dgbatch2.Columns(dgbatch2.CurrentCell.ColumnIndex).HeaderText
            ccindex = dgbatch2.CurrentCell.ColumnIndex
            stat1(batchname)
        End If
    End Sub


    ''' <summary>
    ''' Entering the grid with the pointer repeats the click logic, so stat1 runs for the current
    ''' column as soon as the mouse is over the grid, before any click.
    ''' </summary>
    Private Sub dgbatch2_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgbatch2.MouseEnter
        If dgbatch2.SelectedCells.Count > 0 Then
            batchname = dgbatch2.Columns(dgbatch2.CurrentCell.ColumnIndex).HeaderText
            ccindex = dgbatch2.CurrentCell.ColumnIndex
            stat1(batchname)
        End If
    End Sub

    Private Sub dgbatch2_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgbatch2.MouseHover

    End Sub

    ''' <summary>
    ''' Leaving the grid blanks Label8, 9, 10, 17, 36 and 38. Every batch grid's MouseLeave clears
    ''' this same set, so moving from one batch grid to another clears them before the next grid's
    ''' MouseEnter calls stat1 again.
    ''' </summary>
    Private Sub dgbatch2_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgbatch2.MouseLeave
        Label8.Text = ""
        Label9.Text = ""
        Label10.Text = ""
        Label17.Text = ""
        Label36.Text = ""
        Label38.Text = ""
    End Sub

    ''' <summary>
    ''' Group 2 scroll keeps the same order as dgbatch1: syncvscroll first, then syncscroll.
    ''' </summary>
    Private Sub dgbatch2_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles dgbatch2.Scroll
        syncvscroll(dgbatch2)
        syncscroll(dgbatch2, dgslot2, dgfac2)
    End Sub

    ''' <summary>
    ''' Same column-to-batchname logic as dgbatch2, reading dgbatch3's own current cell.
    ''' </summary>
    Private Sub dgbatch3_CellMouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgbatch3.CellMouseClick
        If dgbatch3.SelectedCells.Count > 0 Then
            batchname = dgbatch3.Columns(dgbatch3.CurrentCell.ColumnIndex).HeaderText
            ccindex = dgbatch3.CurrentCell.ColumnIndex
            stat1(batchname)
        End If
    End Sub


    ''' <summary>
    ''' Pointer entry on dgbatch3 updates batchname and ccindex just as a click does.
    ''' </summary>
    Private Sub dgbatch3_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgbatch3.MouseEnter
        If dgbatch3.SelectedCells.Count > 0 Then
            batchname = dgbatch3.Columns(dgbatch3.CurrentCell.ColumnIndex).HeaderText
            ccindex = dgbatch3.CurrentCell.ColumnIndex
            stat1(batchname)
        End If
    End Sub

    Private Sub dgbatch3_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgbatch3.MouseHover

    End Sub

    ''' <summary>
    ''' Clears the same six labels as the other batch grids.
    ''' </summary>
    Private Sub dgbatch3_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgbatch3.MouseLeave
        Label8.Text = ""
        Label9.Text = ""
        Label10.Text = ""
        Label17.Text = ""
        Label36.Text = ""
        Label38.Text = ""
    End Sub

    ''' <summary>
    ''' Unlike the other batch grids, syncscroll runs here before syncvscroll.
    ''' </summary>
    Private Sub dgbatch3_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles dgbatch3.Scroll
        syncscroll(dgbatch3, dgslot3, dgfac3)
        syncvscroll(dgbatch3)

    End Sub
    ''' <summary>
    ''' Group 4 click: batchname and ccindex are overwritten from dgbatch4, replacing any value left
    ''' by another batch grid.
    ''' </summary>
    Private Sub dgbatch4_CellMouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgbatch4.CellMouseClick
        If dgbatch4.SelectedCells.Count > 0 Then
            batchname = dgbatch4.Columns(dgbatch4.CurrentCell.ColumnIndex).HeaderText
            ccindex = dgbatch4.CurrentCell.ColumnIndex
            stat1(batchname)
        End If
    End Sub


    ''' <summary>
    ''' Runs only when dgbatch4 has a selection, so entering an unselected grid leaves batchname and
    ''' ccindex as they were.
    ''' </summary>
    Private Sub dgbatch4_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgbatch4.MouseEnter
        If dgbatch4.SelectedCells.Count > 0 Then
            batchname = dgbatch4.Columns(dgbatch4.CurrentCell.ColumnIndex).HeaderText
            ccindex = dgbatch4.CurrentCell.ColumnIndex
            stat1(batchname)
        End If
    End Sub

    Private Sub dgbatch4_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgbatch4.MouseHover

    End Sub

    ''' <summary>
    ''' Clears the same six labels on leaving dgbatch4.
    ''' </summary>
    Private Sub dgbatch4_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgbatch4.MouseLeave
        Label8.Text = ""
        Label9.Text = ""
        Label10.Text = ""
        Label17.Text = ""
        Label36.Text = ""
        Label38.Text = ""
    End Sub

    ''' <summary>
    ''' syncvscroll first, then syncscroll with dgslot4 and dgfac4.
    ''' </summary>
    Private Sub dgbatch4_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles dgbatch4.Scroll
        syncvscroll(dgbatch4)

        syncscroll(dgbatch4, dgslot4, dgfac4)
    End Sub
    ''' <summary>
    ''' Group 5 click follows the same steps: header text, column index, then stat1.
    ''' </summary>
    Private Sub dgbatch5_CellMouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgbatch5.CellMouseClick
        If dgbatch5.SelectedCells.Count > 0 Then
            batchname = dgbatch5.Columns(dgbatch5.CurrentCell.ColumnIndex).HeaderText
            ccindex = dgbatch5.CurrentCell.ColumnIndex
            stat1(batchname)
        End If
    End Sub


    ''' <summary>
    ''' Pointer entry on dgbatch5 calls stat1 without a click.
    ''' </summary>
    Private Sub dgbatch5_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgbatch5.MouseEnter
        If dgbatch5.SelectedCells.Count > 0 Then
            batchname = dgbatch5.Columns(dgbatch5.CurrentCell.ColumnIndex).HeaderText
            ccindex = dgbatch5.CurrentCell.ColumnIndex
            stat1(batchname)
        End If
    End Sub

    Private Sub dgbatch5_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgbatch5.MouseHover

    End Sub

    ''' <summary>
    ''' Leaving dgbatch5 blanks the same six labels.
    ''' </summary>
    Private Sub dgbatch5_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgbatch5.MouseLeave
        Label8.Text = ""
        Label9.Text = ""
        Label10.Text = ""
        Label17.Text = ""
        Label36.Text = ""
        Label38.Text = ""
    End Sub

    ''' <summary>
    ''' Group 5 scroll uses the usual order: syncvscroll, then syncscroll.
    ''' </summary>
    Private Sub dgbatch5_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles dgbatch5.Scroll
        syncvscroll(dgbatch5)
        syncscroll(dgbatch5, dgslot5, dgfac5)

    End Sub
    ''' <summary>
    ''' Group 6 click: ccindex is the column position in dgbatch6, not across all batch grids.
    ''' </summary>
    Private Sub dgbatch6_CellMouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgbatch6.CellMouseClick
        If dgbatch6.SelectedCells.Count > 0 Then
            batchname = dgbatch6.Columns(dgbatch6.CurrentCell.ColumnIndex).HeaderText
            ccindex = dgbatch6.CurrentCell.ColumnIndex
            stat1(batchname)
        End If
    End Sub


    ''' <summary>
    ''' Pointer entry on dgbatch6 mirrors the click handler.
    ''' </summary>
    Private Sub dgbatch6_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgbatch6.MouseEnter
        If dgbatch6.SelectedCells.Count > 0 Then
            batchname = dgbatch6.Columns(dgbatch6.CurrentCell.ColumnIndex).HeaderText
            ccindex = dgbatch6.CurrentCell.ColumnIndex
            stat1(batchname)
        End If
    End Sub

    Private Sub dgbatch6_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgbatch6.MouseHover

    End Sub

    ''' <summary>
    ''' Leaving dgbatch6 blanks the same six labels.
    ''' </summary>
    Private Sub dgbatch6_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgbatch6.MouseLeave
        Label8.Text = ""
        Label9.Text = ""
        Label10.Text = ""
        Label17.Text = ""
        Label36.Text = ""
        Label38.Text = ""
    End Sub

    ''' <summary>
    ''' Group 6 scroll: syncvscroll, then syncscroll.
    ''' </summary>
    Private Sub dgbatch6_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles dgbatch6.Scroll
        syncvscroll(dgbatch6)
        syncscroll(dgbatch6, dgslot6, dgfac6)
    End Sub
    ''' <summary>
    ''' Group 7 click handler, the last of the batch grids.
    ''' </summary>
    Private Sub dgbatch7_CellMouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgbatch7.CellMouseClick
        If dgbatch7.SelectedCells.Count > 0 Then
            batchname = dgbatch7.Columns(dgbatch7.CurrentCell.ColumnIndex).HeaderText
            ccindex = dgbatch7.CurrentCell.ColumnIndex
            stat1(batchname)
        End If
    End Sub


    ''' <summary>
    ''' Pointer entry on dgbatch7 mirrors its click handler.
    ''' </summary>
    Private Sub dgbatch7_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgbatch7.MouseEnter
        If dgbatch7.SelectedCells.Count > 0 Then
            batchname = dgbatch7.Columns(dgbatch7.CurrentCell.ColumnIndex).HeaderText
            ccindex = dgbatch7.CurrentCell.ColumnIndex
            stat1(batchname)
        End If
    End Sub

    Private Sub dgbatch7_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgbatch7.MouseHover

    End Sub

    ''' <summary>
    ''' Leaving dgbatch7 clears the same six labels.
    ''' </summary>
    Private Sub dgbatch7_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgbatch7.MouseLeave
        Label8.Text = ""
        Label9.Text = ""
        Label10.Text = ""
        Label17.Text = ""
        Label36.Text = ""
        Label38.Text = ""
    End Sub

    ''' <summary>
    ''' Group 7 scroll: syncvscroll, then syncscroll.
    ''' </summary>
    Private Sub dgbatch7_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles dgbatch7.Scroll
        syncvscroll(dgbatch7)
        syncscroll(dgbatch7, dgslot7, dgfac7)
    End Sub


    ''' <summary>
    ''' Clicking a faculty grid takes the current column's header as empid and passes it to stat2.
    ''' Unlike the batch grids, no column index is stored.
    ''' </summary>
    Private Sub dgfac1_CellMouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgfac1.CellMouseClick
        If dgfac1.SelectedCells.Count > 0 Then
            empid = dgfac1.Columns(dgfac1.CurrentCell.ColumnIndex).HeaderText
            stat2(empid)
        End If
    End Sub

    Private Sub dgfac1_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgfac1.MouseHover

    End Sub

    ''' <summary>
    ''' Faculty scrolling first shares this grid's leftmost column index with all other faculty
    ''' grids through syncvscroll1, then passes dgslot1 and dgbatch1 to syncscroll.
    ''' </summary>
    Private Sub dgfac1_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles dgfac1.Scroll
        syncvscroll1(dgfac1)
        syncscroll(dgfac1, dgslot1, dgbatch1)
    End Sub

    ''' <summary>
    ''' dgfac2 listens to CellContentClick, which fires only when a cell's content is clicked.
    ''' dgfac1 uses CellMouseClick, which fires for a click anywhere in a cell.
    ''' </summary>
    Private Sub dgfac2_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgfac2.CellContentClick
        If dgfac2.SelectedCells.Count > 0 Then
            empid = dgfac2.Columns(dgfac2.CurrentCell.ColumnIndex).HeaderText
            stat2(empid)
        End If
    End Sub

    ''' <summary>
    ''' Pointer entry on dgfac2 sets empid and calls stat2 without a click, provided a cell is
    ''' selected.
    ''' </summary>
    Private Sub dgfac2_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgfac2.MouseEnter
        If dgfac2.SelectedCells.Count > 0 Then
            empid = dgfac2.Columns(dgfac2.CurrentCell.ColumnIndex).HeaderText
            stat2(empid)
        End If
    End Sub

    ''' <summary>
    ''' Clears only Label11, 12 and 13, a different set from the batch grids' labels, so leaving
    ''' this faculty grid leaves the batch labels untouched.
    ''' </summary>
    Private Sub dgfac2_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgfac2.MouseLeave
        Label11.Text = ""
        Label12.Text = ""
        Label13.Text = ""
    End Sub

    ''' <summary>
    ''' Same two steps as dgfac1. Scrolling dgfac2 makes dgfac1 and dgfac3 to dgfac7 follow through
    ''' the dgfac2 branch of syncvscroll1.
    ''' </summary>
    Private Sub dgfac2_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles dgfac2.Scroll
        syncvscroll1(dgfac2)
        syncscroll(dgfac2, dgslot2, dgbatch2)
    End Sub

End Class
