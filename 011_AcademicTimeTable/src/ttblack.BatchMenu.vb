' Each time the right-click menu opens over one of the seven day grids, this handler rebuilds the
' menu for the selected cell. The menu lists the batch's current faculty, coloured by whether each
' one already sits in that row or is on holiday, leave or weekly off that day. After them come Add
' Faculty, Add Batch, Change Venue, Add Remark, Change Slot, an optional Merge with list, Block
' and Unblock. Items are reused from the pooled arrays buttons, drops and drops1, and the counters
' bcount, dcount and dcount1 restart at each opening. The handler leaves dgname, dgbname, dgfname
' and relatedfaculty set for the code that acts on the chosen item.
Partial Public Class ttblack
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Index of the next pooled drops button; reset at each opening and used for indices 0 through
    ''' 3.
    ''' </summary>
    Dim dcount
    ''' <summary>
    ''' Index into drops1, shared by the subject and batch submenus so their item names never repeat
    ''' within one opening.
    ''' </summary>
    Dim dcount1
    Dim drops() As ToolStripDropDownButton
    Friend WithEvents ContextMenuStrip2 As System.Windows.Forms.ContextMenuStrip

    Private Sub ContextMenuStrip2_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip2.Opening
        relatedfaculty = "("
        Dim rsstring, dr, i, j, k, a
        ' The cast means the menu must be attached to DataGridView controls; the grid's name then
        ' selects the day.
        Dim currsource As DataGridView = ContextMenuStrip2.SourceControl
        Dim d, edate As Object
        edate = ""
        dgname = currsource
        dgbname = currsource
        ' Grid dgbatchN pairs with dgfacN and the date ttfrom plus N-1 days, so if ttfrom is a
        ' Monday, dgbatch3 gives Wednesday; yyyy-MM-dd matches the dates column queried below.
        Select Case dgname.Name
            Case "dgbatch1"
                dgfname = dgfac1
                edate = Convert.ToDateTime(ttfrom).ToString("yyyy-MM-dd")

            Case "dgbatch2"
                dgfname = dgfac2
                edate = Convert.ToDateTime(DateAdd(DateInterval.Day, 1, ttfrom)).ToString("yyyy-MM-dd")
            Case "dgbatch3"
                dgfname = dgfac3
                edate = Convert.ToDateTime(DateAdd(DateInterval.Day, 2, ttfrom)).ToString("yyyy-MM-dd")
            Case "dgbatch4"
                dgfname = dgfac4
                edate = Convert.ToDateTime(DateAdd(DateInterval.Day, 3, ttfrom)).ToString("yyyy-MM-dd")
            Case "dgbatch5"
                dgfname = dgfac5
                edate = Convert.ToDateTime(DateAdd(DateInterval.Day, 4, ttfrom)).ToString("yyyy-MM-dd")
            Case "dgbatch6"
                dgfname = dgfac6
                edate = Convert.ToDateTime(DateAdd(DateInterval.Day, 5, ttfrom)).ToString("yyyy-MM-dd")
            Case "dgbatch7"
                dgfname = dgfac7
                edate = Convert.ToDateTime(DateAdd(DateInterval.Day, 6, ttfrom)).ToString("yyyy-MM-dd")
        End Select
        ' This return comes before CurrentCell is read. The menu is emptied and not shown.
        If dgname.RowCount = 0 Then
            ContextMenuStrip2.Items().Clear()
            e.Cancel = True
            Return
        End If

        ' A gray cell marks a special session; answering No empties the menu and leaves the
        ' handler.
        If dgname.CurrentCell.Style.BackColor = Color.Gray Then
            If MsgBox("You are trying to allocate a SPECIAL SESSION. Do you want to continue?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Else
                ContextMenuStrip2.Items().Clear()
                Exit Sub
            End If

        End If
        ' Counters restart so the pooled items are reused from index zero on every opening.
        bcount = 0
        dcount = 0
        dcount1 = 0
        ContextMenuStrip2.Items().Clear()
        ' The header of the first selected column is the batch code; the query lists faculty still
        ' assigned (Ended On is null) to that batch at centres whose list contains the current
        ' centre code.
        ttc1.mastersql("select distinct [Employee Code]  from facultybatchassociationv where [Classes Taken At] like '%" & Replace(Main.sccode.Text, "'", "''") & "%' and [Ended On] is null and  [Batch Code]='" & Replace(currsource.Columns(currsource.SelectedCells(0).ColumnIndex).HeaderText, "'", "''") & "' and [employee code] is not null", "c21")
        If ttc1.dsMaster.Tables(0).Rows.Count > 0 Then
            Dim bfound As Boolean = False
            For j = 0 To ttc1.dsMaster.Tables(0).Rows.Count - 1

                ' Each faculty code is also added to relatedfaculty, so codes F1 and F2 end as
                ' ('F1','F2') after the trimming below.
                buttons(bcount).Text = ttc1.dsMaster.Tables(0).Rows(j).Item(0)
                relatedfaculty = relatedfaculty & "'" & ttc1.dsMaster.Tables(0).Rows(j).Item(0) & "',"
                dr = 0
                i = 0
                ' Every cell of the current row is compared; a match gives hot pink on red and
                ' stops, otherwise the button ends white on green.
                For i = 0 To dgname.Columns.Count - 1
                    rsstring = dgname.Item(i, dgname.CurrentCell.RowIndex).value()
                    If rsstring = ttc1.dsMaster.Tables(0).Rows(j).Item(0) Then
                        buttons(bcount).BackColor = Color.HotPink
                        buttons(bcount).ForeColor = Color.Red
                        Exit For
                    Else
                        buttons(bcount).BackColor = Color.White
                        buttons(bcount).ForeColor = Color.Green
                    End If
                Next
                ' The leave query for the same date is rerun for each faculty member.
                ttc1.mastersql4("Select * from staffwhleave where centcode='" & Replace(Main.sccode.Text, "'", "''") & "' and category = 'FACULTY' and dates='" & edate & "'", "str")
                If ttc1.dsMaster4.Tables(0).Rows.Count > 0 Then
                    k = 0
                    For k = 0 To ttc1.dsMaster4.Tables(0).Rows.Count - 1
                        ' Only rows whose sixth column is YES count; for the matching faculty,
                        ' HOLI, LEAVE and WEEKLY in the third column give black, brown or sandy
                        ' brown, overriding any earlier background, while the text colour stays.
                        If UCase(Trim(ttc1.dsMaster4.Tables(0).Rows(k).Item(5))) = "YES" Then
                            If InStr(UCase(ttc1.dsMaster4.Tables(0).Rows(k).Item(2)), "HOLI") > 0 Then
                                If ttc1.dsMaster.Tables(0).Rows(j).Item(0) = ttc1.dsMaster4.Tables(0).Rows(k).Item(1) Then
                                    buttons(bcount).BackColor = Color.Black
                                End If
                            ElseIf InStr(UCase(ttc1.dsMaster4.Tables(0).Rows(k).Item(2)), "LEAVE") > 0 Then
                                If ttc1.dsMaster.Tables(0).Rows(j).Item(0) = ttc1.dsMaster4.Tables(0).Rows(k).Item(1) Then
                                    buttons(bcount).BackColor = Color.Brown
                                End If
                            ElseIf InStr(UCase(ttc1.dsMaster4.Tables(0).Rows(k).Item(2)), "WEEKLY") > 0 Then
                                If ttc1.dsMaster.Tables(0).Rows(j).Item(0) = ttc1.dsMaster4.Tables(0).Rows(k).Item(1) Then
                                    buttons(bcount).BackColor = Color.SandyBrown
                                End If
                            Else

                            End If
                        End If

                    Next
                End If

                ContextMenuStrip2.Items().Add(buttons(bcount))
                bcount = bcount + 1
            Next
        End If
        ' With no faculty found, the list becomes "()".
        relatedfaculty = relatedfaculty.ToString.TrimEnd(",")

        relatedfaculty = relatedfaculty & ")"


        ' Add Faculty offers every subject code, each item named by its drops1 index.
        drops(dcount).Text = "Add Faculty"
        drops(dcount).Name = "AddFac"
        ContextMenuStrip2.Items().Add(drops(dcount))
        d = dcount
        ttc1.mastersql("Select * from subjectsv order by [subject code]", "tre")
        For a = 0 To ttc1.dsMaster.Tables(0).Rows.Count - 1
            drops1(dcount1).Text = ttc1.dsMaster.Tables(0).Rows(a).Item(0)
            drops1(dcount1).Name = dcount1
            drops1(dcount1).BackColor = Color.White
            drops(dcount).DropDown.Items.Add(drops1(dcount1))
            dcount1 = dcount1 + 1
        Next

        dcount = dcount + 1

        ' Add Batch offers the distinct batches still open at the current centre.
        drops(dcount).Text = "Add Batch"
        drops(dcount).Name = "AddBat"
        ContextMenuStrip2.Items().Add(drops(dcount))
        d = dcount
        ttc1.mastersql("Select DISTINCT  Batchcode from facultybatchassociationt where centrecode='" & Replace(Main.sccode.Text, "'", "''") & "' and endedon is null", "tre")
        For a = 0 To ttc1.dsMaster.Tables("tre").Rows.Count - 1
            drops1(dcount1).Text = ttc1.dsMaster.Tables(0).Rows(a).Item(0)
            drops1(dcount1).Name = dcount1
            drops1(dcount1).BackColor = Color.White
            drops(dcount).DropDown.Items.Add(drops1(dcount1))
            dcount1 = dcount1 + 1
        Next
        dcount = dcount + 1

        drops(dcount).Text = "Change Venue"
        drops(dcount).Name = "changev"
        ContextMenuStrip2.Items().Add(drops(dcount))
        ' Venue entries come from buttons, continuing bcount, with " To " before each venue name.
        drops(dcount).DropDown.Items().Clear()
        ttc1.mastersql("Select venue from venuesv where [study centre code]='" & Replace(Main.sccode.Text, "'", "''") & "'", "tre")
        For a = 0 To ttc1.dsMaster.Tables(0).Rows.Count - 1
            buttons(bcount).Text = " To " & ttc1.dsMaster.Tables(0).Rows(a).Item(0)
            buttons(bcount).BackColor = Color.White
            drops(dcount).DropDown.Items.Add(buttons(bcount))
            bcount = bcount + 1
        Next


        ' Advancing here lets Merge with, if shown, take the next drop button.
        dcount = dcount + 1
        buttons(bcount).Text = "Add Remark"
        buttons(bcount).BackColor = Color.White
        ContextMenuStrip2.Items().Add(buttons(bcount))
        bcount = bcount + 1

        buttons(bcount).Text = "Change Slot"
        buttons(bcount).BackColor = Color.White
        ContextMenuStrip2.Items().Add(buttons(bcount))
        bcount = bcount + 1

        ' Merge with appears only for an empty cell; the batch list is cut from the wizard's SQL
        ' fragment, so "[Batch Code] in ('B1','B2')" becomes B1 and B2, and the current column's
        ' batch is left out.
        If dgname.CurrentCell.Value = "" Then

            drops(dcount).Text = "Merge with"
            drops(dcount).Name = "Mergew"
            ContextMenuStrip2.Items().Add(drops(dcount))
            d = dcount
            drops(dcount).DropDown.Items().Clear()
            Dim batches As Object, arraybats() As String
            batches = ""

            batches = Ttwizard1.sbatch
            batches = Replace(batches, "[Batch Code] in ", "")
            batches = Replace(batches, "(", "")
            batches = Replace(batches, ")", "")
            batches = Replace(batches, "'", "")
            arraybats = batches.Split(",")
            For a = 0 To arraybats.Length - 1
                If dgname.Columns(dgname.CurrentCell.ColumnIndex).HeaderText <> arraybats(a) Then
                    buttons(bcount).Text = arraybats(a)
                    buttons(bcount).BackColor = Color.White
                    drops(dcount).DropDown.Items.Add(buttons(bcount))
                    bcount = bcount + 1
                End If
            Next
            bcount = bcount + 1
        End If

        ' Block and Unblock always close the menu, whether or not Merge with was added.
        buttons(bcount).Text = "Block"
        buttons(bcount).BackColor = Color.White
        ContextMenuStrip2.Items().Add(buttons(bcount))
        bcount = bcount + 1

        buttons(bcount).Text = "Unblock"
        buttons(bcount).BackColor = Color.White
        ContextMenuStrip2.Items().Add(buttons(bcount))
        bcount = bcount + 1
    End Sub


    ''' <summary>
    ''' Handles content clicks for the first three day grids only; the body is empty.
    ''' </summary>
    Private Sub dgbatch1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgbatch1.CellContentClick, dgbatch2.CellContentClick, dgbatch3.CellContentClick

    End Sub


End Class
