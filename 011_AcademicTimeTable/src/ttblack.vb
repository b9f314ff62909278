' Handles clicks from toolbar buttons that edit a timetable held in two linked DataGridViews,
' dgbname and dgfname, whose rows share the same index, so row ind in one matches row ind in the
' other. The grid named by dgname decides the branch: for a dgfac grid the button text is placed
' in the dgfname cell and the matching dgbname column is updated; for a dgbatch grid the button
' text goes into dgbname and the dgfname column headed by that text gets this column's header.
' After the Select, the sender's string form triggers row add or delete, slot block or unblock,
' and leave, permission or clear marks. Any exception in the first part is caught, and the handler
' then continues to those later checks.
Partial Public Class ttblack
    Inherits System.Windows.Forms.Form

    Private Sub OnButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim a As Object = 0

        Dim Sbut As System.Windows.Forms.ToolStripButton
        Dim ind
        Dim v
        Dim Btchstr() As String 'For storing the Batch IDs in an array
        Sbut = CType(sender, System.Windows.Forms.ToolStripButton)
        Try

            ' The last character of the grid name is stripped before matching, so "dgfac3" selects
            ' the "dgfac" branch and "dgbatch2" selects "dgbatch".
            Select Case Me.dgname.Name.ToString.Substring(0, Me.dgname.Name.ToString.Length - 1)
                Case "dgfac"
                    ind = dgfname.SelectedCells(0).RowIndex
                    v = dgfname.SelectedCells(0).ColumnIndex
                    ' An empty or cancelled Extra Duty remark does not exit here, so the handler
                    ' carries on into the assignment steps below with "Extra Duty" as the button
                    ' text.
                    If Sbut.Text = "Extra Duty" Then
                        Dim dutr
                        dutr = ""
                        dutr = Trim(InputBox("Please enter the remark.", "Input Extra Duty Remark"))
                        If dutr <> "" Then
                            ' The remark is appended after a "$" separator, so a cell holding "X"
                            ' becomes "X$remark".
                            dgfname.Item(v, ind).value = dgfname.Item(v, ind).value & "$" & dutr

                            Exit Sub
                        End If
                    ElseIf Sbut.Text = "Invigilation" Then
                        dgfname.Item(v, ind).value = "Invigilation"
                        Exit Sub
                    End If
                    For a = 0 To dgfname.Columns.Count - 1 ' For Loop for border cell between batch and faculty.
                        If dgfname.Item(a, ind).Value = Sbut.Text Then
                        End If
                    Next
                    ' Any dgbname cell in this row that still holds the button text is cleared
                    ' first, so the same entry is not left in two columns.
                    For d = 0 To dgbname.Columns.Count - 1 ' For Loop for border cell between batch and faculty - faculty to remove if the batch has no class.
                        If dgbname.Item(d, ind).Value = Sbut.Text Then
                            dgbname.Item(d, ind).value = Nothing
                        End If
                    Next
                    ' The dgbname column whose header equals the button text receives this dgfname
                    ' column's header. A gray cell refuses the entry, and an occupied cell gets
                    ' the new header appended after "~" and is marked red, so "F1" becomes
                    ' "F1~F2".
                    For a = 0 To dgbname.Columns.Count - 1
                        If dgbname.Columns.Item(a).headertext = Sbut.Text Then
                            If dgbname.Item(a, ind).value = Nothing Then
                                If CType(dgbname.Item(a, ind).style.backcolor, Color) = Color.Gray Then
                                    MsgBox("Sorry No class for the batch at this slot")
                                    Exit Sub
                                End If
                                dgbname.Item(a, ind).Value = dgfname.Columns.Item(dgfname.SelectedCells(0).ColumnIndex).HeaderText
                                Exit For
                            Else
                                dgbname.Item(a, ind).Value = dgbname.Item(a, ind).Value & "~" & dgfname.Columns.Item(dgfname.SelectedCells(0).ColumnIndex).HeaderText
                                dgbname.Item(a, ind).style.backcolor = Color.Red
                            End If
                        End If
                    Next
                    dgfname.SelectedCells(0).Value = Sbut.Text
                    dgfname.FirstDisplayedCell = dgfname.SelectedCells(0)
                    ' a holds the matched column only when Exit For was taken; otherwise it has
                    ' run past the last column index.
                    dgbname.CurrentCell = dgbname.Item(a, ind)
                    dgbname.FirstDisplayedCell = dgbname.CurrentCell
                Case "dgbatch"
                    ind = dgbname.SelectedCells(0).RowIndex 'batch name
                    v = dgbname.SelectedCells(0).ColumnIndex 'slot

                    Dim S1 As Object = ""
                    ' The sbatch string is reduced to a plain comma list, so "[Batch Code] in
                    ' ('B1','B2')" becomes "B1,B2" and splits into {"B1","B2"}.
                    S1 = Ttwizard1.sbatch ' Remove the elements from Batch code array
                    S1 = Replace(S1, "[Batch Code] in ", "")
                    S1 = Replace(S1, "[BatchCode] in ", "")
                    S1 = Replace(S1, "(", "")
                    S1 = Replace(S1, ")", "")
                    S1 = Replace(S1, "'", "")
                    Btchstr = S1.Split(",")
                    ' When the button is a known batch code, that batch's entry in this row is
                    ' copied into slot cell v, both cells turn lime, and the batch code is added
                    ' to the dgfname cell of the column whose trimmed header equals the copied
                    ' value. That target is set directly when empty, or else extended after a
                    ' comma, giving "B1,B2".
                    For u = 0 To Btchstr.Length - 1
                        If Sbut.Text = Btchstr(u) Then 'SELECT BATCH NAME FROM SBUTTON
                            For w = 0 To dgbname.Columns.Count - 1
                                If dgbname.Columns.Item(w).HeaderText = Sbut.Text Then
                                    ' Under VB late-bound string comparison a Nothing cell counts
                                    ' as equal to "", so both empty and never-set cells lead to
                                    ' the message.
                                    If dgbname.Item(w, ind).value <> "" Then
                                        dgbname.Item(v, ind).Value = dgbname.Item(w, ind).value
                                        dgbname.Item(v, ind).style.backcolor = Color.Lime

                                        dgbname.Item(w, ind).style.backcolor = Color.Lime
                                        For p = 0 To dgfname.Columns.Count - 1
                                            If Trim(dgfname.Columns.Item(p).headertext) = dgbname.Item(w, ind).value Then
                                                If dgfname.Item(p, ind).value = Nothing Then
                                                    dgfname.Item(p, ind).value = Trim(Sbut.Text)
                                                Else
                                                    dgfname.Item(p, ind).Value = dgfname.Item(p, ind).Value & "," & Trim(Sbut.Text)
                                                End If
                                            End If
                                        Next
                                        Exit Sub
                                    Else
                                        MsgBox("Sorry, Faculty not allocated for the selected batch.")
                                        Exit Sub
                                    End If
                                End If
                            Next
                        End If
                    Next
                    dgbname.SelectedCells(0).Style.BackColor = Sbut.BackColor
                    ' Commands of five or more characters are handled here and exit before any
                    ' assignment. A text starting with " To " stores the name after it before a
                    ' "~", so " To X" on a cell holding "Y" gives "X~Y".
                    If Sbut.Text.ToString.Length > 4 Then
                        If Sbut.Text.ToString.Substring(0, 4) = " To " Then
                            If dgbname.Item(v, ind).value <> "" Then
                                dgbname.Item(v, ind).value = Replace(Sbut.Text, " To ", "") & "~" & dgbname.Item(v, ind).value
                            Else
                                dgbname.Item(v, ind).value = Replace(Sbut.Text, " To ", "") & "~"
                            End If
                            Exit Sub
                        ElseIf Sbut.Text = "Block" Then
                            For b = 0 To dgbname.SelectedCells.Count - 1
                                dgbname.SelectedCells(b).Value = "No Class"
                                dgbname.SelectedCells(b).Style.BackColor = Color.Black
                                dgbname.SelectedCells(b).ReadOnly = True
                            Next
                            Exit Sub
                        ElseIf Sbut.Text = "Add Remark" Then
                            Dim eve As Object = ""
                            eve = Trim(InputBox("Please enter the remark.", "Input Remark"))
                            If eve <> "" Then
                                For b = 0 To dgbname.SelectedCells.Count - 1
                                    dgbname.SelectedCells(b).Value = dgbname.SelectedCells(b).Value & "$" & eve
                                Next
                                Exit Sub
                            End If
                            Exit Sub
                        ElseIf Sbut.Text = "Change Slot" Then
                            If dgbname.Item(v, ind).value <> "" Then
                                Dim fgname As Object = ""
                                ' The slot time is appended between "#" and a trailing "-" to
                                ' every selected cell, and only when the anchor cell v already has
                                ' content.
                                fgname = Trim(InputBox("Please enter the new Slot time (HH:MM-HH:MM)", "Input Slot"))
                                If fgname <> "" Then
                                    For b = 0 To dgbname.SelectedCells.Count - 1

                                        dgbname.SelectedCells(b).Value = dgbname.SelectedCells(b).Value & "#" & fgname & "-"
                                    Next
                                End If
                                Exit Sub
                            Else
                                MsgBox("You can not change slot timing without assigning faculty or remark")
                                Exit Sub
                            End If
                        End If
                    End If
                    ' Before the new assignment, this row loses any other dgbname cell holding the
                    ' same text, and any dgfname cell pointing back to this column's header is
                    ' cleared.
                    For b = 0 To dgbname.Columns.Count - 1
                        If Sbut.Text = dgbname.Item(b, ind).Value Then
                            dgbname.Item(b, ind).Value = Nothing
                        End If
                    Next
                    For fcol = 0 To dgfname.Columns.Count - 1
                        If dgfname.Item(fcol, ind).Value = dgbname.Columns.Item(v).headertext Then
                            dgfname.Item(fcol, ind).Value = Nothing
                        End If
                    Next

                    Dim z As Object = 0
                    Dim k
                    Dim fk As Integer = 0
                    ' The loop searches for the dgfname column headed by the button text. fk keeps
                    ' its index, and z = 1 records that it was found. A Leave or Perm value,
                    ' compared without regard to case, blocks the assignment through the flag a =
                    ' 2. Otherwise the dgbname column named by the old value is cleared before the
                    ' value is overwritten.
                    For k = 0 To dgfname.Columns.Count - 1
                        If dgfname.Columns.Item(k).headertext = Sbut.Text Then
                            fk = k
                            If dgfname.Item(k, ind).value = Nothing Then
                                dgfname.Item(k, ind).value = dgbname.Columns.Item(dgbname.SelectedCells(0).ColumnIndex).HeaderText
                                z = 1
                            Else
                                If UCase(Trim(dgfname.Item(k, ind).value)) = "LEAVE" Or UCase(Trim(dgfname.Item(k, ind).value)) = "PERM" Then
                                    MsgBox("Sorry! The faculty is on leave / Permission.")
                                    a = 2

                                    z = 1
                                Else
                                    For bcol = 0 To dgbname.ColumnCount - 1
                                        If dgbname.Columns.Item(bcol).Name = dgfname.Item(k, ind).value Then
                                            dgbname.Item(bcol, ind).Value = Nothing
                                            z = 1
                                        End If
                                    Next
                                    dgfname.Item(k, ind).Value = dgbname.Columns.Item(dgbname.SelectedCells(0).ColumnIndex).HeaderText
                                    z = 1

                                End If
                            End If
                        End If
                    Next

                    ' When no column matched, a column for the button text is added to all seven
                    ' dgfac grids. k still equals the old column count after the loop, which is
                    ' the index of the new column, so it fits the CurrentCell set below.
                    If z = 0 Then

                        dgfac1.Columns.Add(Sbut.Text, Sbut.Text)
                        dgfac2.Columns.Add(Sbut.Text, Sbut.Text)
                        dgfac3.Columns.Add(Sbut.Text, Sbut.Text)
                        dgfac4.Columns.Add(Sbut.Text, Sbut.Text)
                        dgfac5.Columns.Add(Sbut.Text, Sbut.Text)
                        dgfac6.Columns.Add(Sbut.Text, Sbut.Text)
                        dgfac7.Columns.Add(Sbut.Text, Sbut.Text)
                        dgfname.Item(dgfname.Columns.Count - 1, ind).Value = dgbname.Columns.Item(dgbname.SelectedCells(0).ColumnIndex).HeaderText
                    Else
                        ' After a completed For loop, k equals the column count, so it is reset to
                        ' the found index before it is used as a column index.
                        k = fk
                        z = 0
                    End If
                    ' The a = 2 flag from the leave check skips writing the button text into the
                    ' batch cell and is reset for the next click.
                    If a = 2 Then
                        a = 0
                    Else
                        dgbname.SelectedCells(0).Value = Sbut.Text
                        dgbname.FirstDisplayedCell = dgbname.Item(v, ind)
                        dgfname.CurrentCell = dgfname.Item(k, ind)
                        dgfname.FirstDisplayedCell = dgfname.CurrentCell
                    End If

                    ' The dgfname grid is scrolled to the column whose trimmed header equals the
                    ' value now in cell v, and it is kept on the same first row as dgbname.
                    For y As Integer = 0 To dgfname.Columns.Count - 1
                        If Trim(dgfname.Columns.Item(y).headertext) = dgbname.Item(v, ind).value Then
                            dgfname.FirstDisplayedScrollingRowIndex = dgbname.FirstDisplayedScrollingRowIndex
                            dgfname.FirstDisplayedScrollingColumnIndex = y
                        End If
                    Next

                Case Else

            End Select
        Catch ex As Exception

        End Try

        ' A blank row is inserted at the current dgsname row index in dgsname, dgbname and dgfname
        ' together, which keeps the shared row index aligned across the three grids.
        If sender.ToString = "Add" Then ' Add the row in all DataGridView(s)

            Dim nrow As New DataGridViewRow()

            Dim cel As New DataGridViewTextBoxCell
            cel.Value = ""
            nrow.Cells.Add(cel)
            Dim rix As Integer = dgsname.CurrentCell.RowIndex
            dgsname.Rows.Insert(rix, nrow)

            Dim nrowb As New DataGridViewRow()
            Dim celb As New DataGridViewTextBoxCell
            nrowb.Cells.Add(celb)
            dgbname.Rows.Insert(rix, nrowb)

            Dim nrowf As New DataGridViewRow()
            Dim celf As New DataGridViewTextBoxCell
            nrowf.Cells.Add(celf)
            dgfname.Rows.Insert(rix, nrowf)

        ElseIf sender.ToString = "Delete" Then ' Delete the staff from staff List.

            ' Each pass removes the row of the first selected cell from dgs, dgb and dgf at the
            ' same index, so the three grids stay row-aligned.
            For b = 0 To dgs.SelectedCells.Count - 1
                Dim rdx As Integer = dgs.SelectedCells(0).RowIndex
                dgs.Rows.RemoveAt(rdx)
                dgb.Rows.RemoveAt(rdx)
                dgf.Rows.RemoveAt(rdx)

            Next

        End If

        ' Blocked slots hold "No Class" in black and are read-only until Unblock restores white,
        ' makes them editable and clears the value.
        If sender.ToString = "Block" Then ' Block the slot and highlight in black color.

            For b = 0 To dgbname.SelectedCells.Count - 1
                dgbname.SelectedCells(b).Value = "No Class"
                dgbname.SelectedCells(b).Style.BackColor = Color.Black
                dgbname.SelectedCells(b).ReadOnly = True
            Next
        ElseIf sender.ToString = "Unblock" Then ' Unblock the slot and Clear the Black Color.
            For c = 0 To dgbname.SelectedCells.Count - 1
                dgbname.SelectedCells(c).Style.BackColor = Color.White
                dgbname.SelectedCells(c).ReadOnly = False
                dgbname.SelectedCells(c).Value = Nothing
            Next
        End If

        ' The "Leave" and "Perm" values written here are the ones the dgbatch branch tests to
        ' refuse an assignment. Read-only keeps them from being typed over until Clear resets
        ' them.
        If sender.ToString = "Leave" Then ' Mark as leave of staff
            For d = 0 To dgfname.SelectedCells.Count - 1
                dgfname.SelectedCells(d).Value = "Leave"
                dgfname.SelectedCells(d).Style.BackColor = Color.Tan
                dgfname.SelectedCells(d).ReadOnly = True
            Next
        ElseIf sender.ToString = "Permission" Then ' Mark permission for staff.
            For d = 0 To dgfname.SelectedCells.Count - 1
                dgfname.SelectedCells(d).Style.BackColor = Color.Teal
                dgfname.SelectedCells(d).ReadOnly = True
                dgfname.SelectedCells(d).Value = "Perm"
            Next
        ElseIf sender.ToString = "Clear" Then ' Mark Clear for staff.
            For d = 0 To dgfname.SelectedCells.Count - 1
                dgfname.SelectedCells(d).Style.BackColor = Color.White
                dgfname.SelectedCells(d).ReadOnly = False
                dgfname.SelectedCells(d).Value = Nothing
            Next
        End If
    End Sub

End Class
