' Handles drop-down menu clicks and row building for a timetable form that keeps seven days of
' parallel slot, batch and faculty grids. OnButton2_Click either prefixes the selected cell of
' dgbname with a "To" item's text, or lists the faculty of a clicked department in the matching
' drop-down, or adds the clicked batch code as a column to every batch grid. It relies on the
' shared fields dgbname, dgname, relatedfaculty, buttons, drops1 and bcount being set before any
' click arrives. slotset and slotret add one row to each of a slot, batch and faculty grid
' together, so a row index means the same time slot in all three.
Partial Public Class ttblack
    Inherits System.Windows.Forms.Form

    Friend WithEvents dgbatch6 As System.Windows.Forms.DataGridView
    Friend WithEvents dgslot6 As System.Windows.Forms.DataGridView
    Friend WithEvents dgfac7 As System.Windows.Forms.DataGridView
    Friend WithEvents dgbatch7 As System.Windows.Forms.DataGridView
    Friend WithEvents dgslot7 As System.Windows.Forms.DataGridView

    ''' <summary>
    ''' relatedfaculty is pasted straight after "not in" in the faculty query, so it must hold a
    ''' parenthesised SQL list. hrsweek adds up slot minutes in slotset.
    ''' </summary>
    Dim relatedfaculty, hrsweek As Object
    Dim dgbname, dgname As DataGridView

    ''' <summary>
    ''' bcount is the index of the next unused entry in buttons. It grows by one per listed faculty
    ''' member and is not reset here, so buttons must be large enough for every addition.
    ''' </summary>
    Dim bcount As Object
    Dim buttons() As ToolStripButton
    ''' <summary>
    ''' drops1 is indexed by Val(item.Name), so a clicked department item's Name must be its numeric
    ''' position in this array.
    ''' </summary>
    Dim drops1() As ToolStripDropDownButton
    Private Sub OnButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs)


    End Sub
    Dim dgs, dgb, dgf As DataGridView
    Private Sub OnButton2_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim item As ToolStripItem
        ' DirectCast throws InvalidCastException if the sender is not a ToolStripDropDownItem.
        item = DirectCast(sender, ToolStripDropDownItem)
        Dim d1, d2 As Object
        Dim i, j, r As Object
        ' Only the first selected cell is used. With no selection, SelectedCells(0) throws.
        d2 = dgbname.SelectedCells(0).RowIndex
        d1 = dgbname.SelectedCells(0).ColumnIndex
        ' Substring(0, 2) throws if the item text has fewer than two characters. A "To" item puts
        ' its text and "~" in front of the cell's value. For example, "X" becomes "ToA~X", and an
        ' empty cell becomes "ToA~".
        If item.Text.ToString.Substring(0, 2) = "To" Then
            If dgbname.Item(d1, d2).value <> "" Then
                dgbname.Item(d1, d2).value = item.Text + "~" & dgbname.Item(d1, d2).value
            Else
                dgbname.Item(d1, d2).value = item.Text + "~"
            End If
        Else
            ' Finds FACULTY staff for the current centre whose department contains the item text,
            ' skipping those in relatedfaculty. Single quotes in the inputs are doubled.
            Call ttc1.mastersql3("select [Employee id] from staffdetailsv where [Classes Taken At] like '%" & Replace(Main.sccode.Text, "'", "''") & "%' and [Employee category]='FACULTY' and [Department Belongs To] like '%" + Replace(item.ToString, "'", "''") + "%'  and [Employee id] not in " & relatedfaculty & " order by [employee id]", "tr")

            If ttc1.dsMaster3.Tables(0).Rows.Count > 0 Then
                ' The drop-down is cleared before refilling, so earlier lists do not pile up.
                drops1(Val(item.Name)).DropDown.Items.Clear()
                For i = 0 To ttc1.dsMaster3.Tables(0).Rows.Count - 1
                    r = 0
                    j = 0
                    ' Each button starts white. It turns HotPink if its employee id equals any
                    ' cell in dgname's current row, which marks faculty already placed in that
                    ' row.
                    buttons(bcount).BackColor = Color.White
                    For j = 0 To dgname.Columns.Count - 1
                        Dim name1 As DataGridView = dgname
                        Dim li As Object = name1.Item(j, dgname.CurrentCell.RowIndex).value
                        If li = ttc1.dsMaster3.Tables(0).Rows(i).Item(0) Then
                            buttons(bcount).BackColor = Color.HotPink
                        End If
                    Next
                    buttons(bcount).Text = ttc1.dsMaster3.Tables(0).Rows(i).Item(0)
                    drops1(Val(item.Name)).DropDown.Items.Add(buttons(bcount))
                    bcount = bcount + 1
                Next
            Else
                ' If no faculty matched, the item text is tried as a batch code with an open
                ' association (endedon is null) at this centre.
                Call ttc1.mastersql3("Select DISTINCT  Batchcode from facultybatchassociationt where centrecode='" & Replace(Main.sccode.Text, "'", "''") & "' and endedon is null and batchcode='" & Replace(item.ToString(), "'", "''") & "'", "tre1")

                If ttc1.dsMaster3.Tables(0).Rows.Count > 0 Then
                    ' The column is added to all seven batch grids so that every day has the same
                    ' batch columns.
                    dgbatch1.Columns.Add(item.ToString, item.ToString)
                    dgbatch2.Columns.Add(item.ToString, item.ToString)
                    dgbatch3.Columns.Add(item.ToString, item.ToString)
                    dgbatch4.Columns.Add(item.ToString, item.ToString)
                    dgbatch5.Columns.Add(item.ToString, item.ToString)
                    dgbatch6.Columns.Add(item.ToString, item.ToString)
                    dgbatch7.Columns.Add(item.ToString, item.ToString)
                Else
                    MsgBox("No Details available.")
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Builds the label from columns 2 and 3 of row k in dsMaster1. Start 09:00 and end 10:30 give
    ''' "09:00-10:30" and add 90 minutes to hrsweek. The empty batch and faculty rows keep all three
    ''' grids aligned.
    ''' </summary>
    Private Sub slotset(ByVal dgs As Object, ByVal k As Object, ByVal dgb As Object, ByVal dgf As Object)
        Dim srow As New DataGridViewRow()
        Dim scell As DataGridViewCell
        scell = New DataGridViewTextBoxCell()
        scell.Value = Convert.ToDateTime(ttc1.dsMaster1.Tables(0).Rows(k).Item(2)).ToString("HH:mm") + "-" + Convert.ToDateTime(ttc1.dsMaster1.Tables(0).Rows(k).Item(3)).ToString("HH:mm")
        hrsweek = hrsweek + (DateDiff(DateInterval.Minute, ttc1.dsMaster1.Tables(0).Rows(k).Item(2), ttc1.dsMaster1.Tables(0).Rows(k).Item(3)))
        srow.Cells.Add(scell)
        dgs.Rows.Add(srow)
        Dim brow As DataGridViewRow
        brow = New DataGridViewRow()
        Dim bcell As DataGridViewCell
        bcell = New DataGridViewTextBoxCell()
        brow.Cells.Add(bcell)
        dgb.Rows.Add(brow)
        Dim frow As DataGridViewRow
        frow = New DataGridViewRow()
        Dim fcell As DataGridViewCell
        fcell = New DataGridViewTextBoxCell()
        frow.Cells.Add(fcell)
        dgf.Rows.Add(frow)
    End Sub
    ''' <summary>
    ''' Works like slotset, but the label is k itself and hrsweek is not changed.
    ''' </summary>
    Private Sub slotret(ByVal dgs As Object, ByVal k As Object, ByVal dgb As Object, ByVal dgf As Object)

        Dim srow As New DataGridViewRow()
        Dim scell As DataGridViewCell
        scell = New DataGridViewTextBoxCell()
        scell.Value = k
        srow.Cells.Add(scell)
        dgs.Rows.Add(srow)
        Dim brow As DataGridViewRow
        brow = New DataGridViewRow()
        Dim bcell As DataGridViewCell
        bcell = New DataGridViewTextBoxCell()
        brow.Cells.Add(bcell)
        dgb.Rows.Add(brow)
        Dim frow As DataGridViewRow
        frow = New DataGridViewRow()
        Dim fcell As DataGridViewCell
        fcell = New DataGridViewTextBoxCell()
        frow.Cells.Add(fcell)
        dgf.Rows.Add(frow)
    End Sub

    ''' <summary>
    ''' Locks the batch grids of all seven days. disableslot and disablefac do the same for the slot
    ''' and faculty grids.
    ''' </summary>
    Private Sub disablebatch()
        dgbatch1.Enabled = False
        dgbatch2.Enabled = False
        dgbatch3.Enabled = False
        dgbatch4.Enabled = False
        dgbatch5.Enabled = False
        dgbatch6.Enabled = False
        dgbatch7.Enabled = False
    End Sub
    Private Sub disableslot()
        dgslot1.Enabled = False
        dgslot2.Enabled = False
        dgslot3.Enabled = False
        dgslot4.Enabled = False
        dgslot5.Enabled = False
        dgslot6.Enabled = False
        dgslot7.Enabled = False
    End Sub
    Private Sub disablefac()
        dgfac1.Enabled = False
        dgfac2.Enabled = False
        dgfac3.Enabled = False
        dgfac4.Enabled = False
        dgfac5.Enabled = False
        dgfac6.Enabled = False
        dgfac7.Enabled = False
    End Sub
    ''' <summary>
    ''' Shows a maximised, half-transparent window with no control box. Show is non-modal, so the
    ''' caller keeps running while it is displayed.
    ''' </summary>
    Private Sub busy()
        Dim BusyForm = New Form
        With BusyForm
            .Size = New System.Drawing.Size(500, 500)
            .Location = New System.Drawing.Point(600, 100)
            .Name = "Waiting"
            .Text = "Please wait ......... Loading the Screen "
            .StartPosition = FormStartPosition.CenterScreen
            .WindowState = FormWindowState.Maximized
            .ControlBox = False
        End With
        Dim busyLabel = New Label
        With busyLabel
            .AutoSize = False
            .Location = New System.Drawing.Point(500, 400)
            .Size = New System.Drawing.Size(500, 100)
            Dim fonts1 As String
            Dim fontsize1 As Integer
            fonts1 = "Microsoft Sans Serif"
            fontsize1 = 14
            Dim fonts As System.Drawing.Font = New System.Drawing.Font(fonts1, fontsize1, System.Drawing.FontStyle.Bold)
            .Font = fonts
        End With
        BusyForm.Controls.Add(busyLabel)

        BusyForm.Opacity = 0.5
        BusyForm.Show()

    End Sub
End Class
