Imports System.Data.SqlClient
Imports Microsoft.Office.Interop

Partial Public Class ttblack
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes the week shown on the form to the timestemp table, one grid cell at a time. The outer
    ''' loop runs over the seven days, the next over the slot rows and the inner one over the batch
    ''' columns. Faculty rows for a slot are written before the batch row, and each insert is sent
    ''' at once through daClient2.Update.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' The button stays disabled and the wait cursor stays on until every day has been
        ' processed.
        Button5.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        ' These variables are declared without types, so they are Object and every member call on
        ' them is late-bound. The grid variables point to one day's set of controls on each pass.
        Dim l1, cl1, m, cl3, batchGrid, slotGrid, facGrid, dayLabel, d1, i, j, k, o, cltime, dttime, q, r

        ' Day numbers 1 to 7 select the matching grids dgbatchN, dgslotN and dgfacN and the label
        ' LdN.
        For d1 = 1 To 7
            Select Case d1
                Case 1
                    batchGrid = dgbatch1
                    slotGrid = dgslot1
                    facGrid = dgfac1
                    dayLabel = Ld1
                    ' Only day 1 sets cltime and dttime. So column 13 of every row written in this
                    ' run holds the first day's date, not the date of the row's own day.
                    cltime = dayLabel.text.ToString.Substring(dayLabel.text.ToString.Length - 9)
                    dttime = Convert.ToDateTime(cltime).ToString("yyyy-MM-dd")
                Case 2
                    batchGrid = dgbatch2
                    slotGrid = dgslot2
                    facGrid = dgfac2
                    dayLabel = Ld2
                Case 3
                    batchGrid = dgbatch3
                    slotGrid = dgslot3
                    facGrid = dgfac3
                    dayLabel = Ld3
                Case 4
                    batchGrid = dgbatch4
                    slotGrid = dgslot4
                    facGrid = dgfac4
                    dayLabel = Ld4
                Case 5
                    batchGrid = dgbatch5
                    slotGrid = dgslot5
                    facGrid = dgfac5
                    dayLabel = Ld5
                Case 6
                    batchGrid = dgbatch6
                    slotGrid = dgslot6
                    facGrid = dgfac6
                    dayLabel = Ld6
                Case 7
                    batchGrid = dgbatch7
                    slotGrid = dgslot7
                    facGrid = dgfac7
                    dayLabel = Ld7
            End Select
            ' The last nine characters of the label hold the date, e.g. "05-May-31" from "Monday
            ' 05-May-31". Convert.ToDateTime parses it with the current culture, and it is written
            ' as yyyy-MM-dd.
            l1 = dayLabel.text.ToString.Substring(dayLabel.text.ToString.Length - 9)
            ' Row i of the slot grid, the batch grid and the faculty grid all stand for the same
            ' slot.
            For i = 0 To (slotGrid.rowcount - 1)
                ' Each batch column's header text is the batch code used in the queries and in
                ' column 1 of the batch row.
                For k = 0 To (batchGrid.Columns.Count - 1)
                    ' Looks up the calview venue and activity for this centre and batch where the
                    ' day falls between [start date(p)] and [End date (p)]. Quotes are doubled to
                    ' keep the literals intact. Only row 0 of the result is read, and no ORDER BY
                    ' picks it when several pairs match.
                    clientsql1("Select Distinct [venue],activity from calview where [study centre code]='" & Replace(Main.sccode.Text, "'", "''") & "' " & " and [Batch Code]='" & Replace(CStr(batchGrid.columns(k).headertext), "'", "''") & "' and ([start date(p)]<='" & Convert.ToDateTime(l1).ToString("yyyy-MM-dd") & "' and [End date (p)]>='" & Convert.ToDateTime(l1).ToString("yyyy-MM-dd") & "')", "f2")
                    cl3 = ""
                    m = ""
                    ' With no match, or with NULL values, the venue (cl3) and the activity (m)
                    ' stay empty strings.
                    If dsClient1.Tables("f2").Rows.Count > 0 Then
                        If IsDBNull(dsClient1.Tables("f2").Rows(0).Item(0)) = False Then
                            cl3 = dsClient1.Tables("f2").Rows(0).Item(0)
                        Else
                            cl3 = ""
                        End If
                        If IsDBNull(dsClient1.Tables("f2").Rows(0).Item(1)) = False Then
                            m = dsClient1.Tables("f2").Rows(0).Item(1)
                        Else
                            m = ""
                        End If
                    End If

                    ' The slot text must be "start-end". InStr is 1-based, so for "09:00-10:00" j
                    ' is 6, Substring(0, 5) gives "09:00" and Substring(6) gives "10:00". A slot
                    ' without a hyphen gives j = 0, and Substring(0, -1) then throws.
                    j = InStr(slotGrid(0, i).value, "-")

                    ' Removes the rows for this slot and date that have no batch or this batch.
                    ' The four values fill @p0 to @p3 in order.
                    clientsql2("Delete from timestemp  where (batchcode is null or batchcode=@p0) and  timestart=@p1 and timeend=@p2 and dates=@p3", "f1", batchGrid.columns(k).headertext, slotGrid(0, i).value.ToString.Substring(0, j - 1), slotGrid(0, i).value.ToString.Substring(j), Convert.ToDateTime(l1).ToString("yyyy-MM-dd"))

                    clientsql2("Select * from timestemp  where batchcode=@p0 and  timestart=@p1 and timeend=@p2 and dates=@p3", "f1", batchGrid.columns(k).headertext, slotGrid(0, i).value.ToString.Substring(0, j - 1), slotGrid(0, i).value.ToString.Substring(j), Convert.ToDateTime(l1).ToString("yyyy-MM-dd"))


                    ' If a row for this batch, slot and date is still present, the whole cell is
                    ' skipped, including its faculty rows, through A1.
                    If dsClient2.Tables(0).Rows.Count > 0 Then
                        GoTo A1
                    End If

                    ' cl1 collects a status code for the batch row. I, P and X come from the
                    ' faculty cells of this slot. D or E, then F, R and S or V come from the batch
                    ' cell. Because cl1 is reset for each batch column, the faculty loop runs
                    ' again and writes again for every k.
                    cl1 = ""
                    For o = 0 To (facGrid.columns.count - 1)
                        ' The comparisons are trimmed and case-insensitive. The exact words
                        ' INVIGILATION, LEAVE and PERM are tested before any cell containing "$".
                        If UCase(Trim(facGrid.item(o, i).value)) = "INVIGILATION" Then
                            cl1 = cl1 & "I"
                            ' Before inserting, this removes the faculty member's batchless rows
                            ' for this slot and date. It uses clientsql1, so the f1 table of
                            ' dsClient2 is not refilled.
                            clientsql1("Delete from timestemp  where facultyid=@p0 and batchcode is null and  timestart=@p1 and timeend=@p2 and dates=@p3", "f1", facGrid.columns(o).Headertext, slotGrid(0, i).value.ToString.Substring(0, j - 1), slotGrid(0, i).value.ToString.Substring(j), Convert.ToDateTime(l1).ToString("yyyy-MM-dd"))

                            ' The SqlCommandBuilder on daClient2 generates the INSERT that Update
                            ' runs for the new row.
                            cbc2 = New SqlCommandBuilder(daClient2)
                            dsrClient2 = dsClient2.Tables("f1").NewRow
                            dsrClient2.Item(2) = slotGrid(0, i).value.ToString.Substring(0, j - 1)
                            dsrClient2.Item(3) = slotGrid(0, i).value.ToString.Substring(j)
                            dsrClient2.Item(4) = Convert.ToDateTime(l1).ToString("yyyy-MM-dd")
                            dsrClient2.Item(5) = facGrid.columns(o).Headertext
                            dsrClient2.Item(6) = "Invigilation"
                            dsrClient2.Item(8) = "I"
                            dsrClient2.Item(10) = ""
                            dsrClient2.Item(11) = m
                            dsrClient2.Item(12) = Main.sccode.Text
                            dsrClient2.Item(13) = dttime
                            dsClient2.Tables("f1").Rows.Add(dsrClient2)
                            ' Each faculty row is written straight away, not batched.
                            daClient2.Update(dsClient2, "f1")

                        ElseIf UCase(Trim(facGrid.item(o, i).value)) = "LEAVE" Then
                            ' Unlike the Invigilation and "$" branches, Leave deletes no earlier
                            ' faculty row and adds no letter to cl1.
                            cbc2 = New SqlCommandBuilder(daClient2)
                            dsrClient2 = dsClient2.Tables("f1").NewRow

                            dsrClient2.Item(2) = slotGrid(0, i).value.ToString.Substring(0, j - 1)
                            dsrClient2.Item(3) = slotGrid(0, i).value.ToString.Substring(j)
                            dsrClient2.Item(4) = Convert.ToDateTime(l1).ToString("yyyy-MM-dd")
                            dsrClient2.Item(5) = facGrid.columns(o).Headertext
                            dsrClient2.Item(6) = "Leave"
                            dsrClient2.Item(8) = "L"
                            dsrClient2.Item(10) = ""
                            dsrClient2.Item(11) = m
                            dsrClient2.Item(12) = Main.sccode.Text
                            dsrClient2.Item(13) = dttime
                            dsClient2.Tables("f1").Rows.Add(dsrClient2)
                            daClient2.Update(dsClient2, "f1")

                        ElseIf UCase(Trim(facGrid.item(o, i).value)) = "PERM" Then
                            cbc2 = New SqlCommandBuilder(daClient2)
                            dsrClient2 = dsClient2.Tables("f1").NewRow
                            dsrClient2.Item(2) = slotGrid(0, i).value.ToString.Substring(0, j - 1)
                            dsrClient2.Item(3) = slotGrid(0, i).value.ToString.Substring(j)
                            dsrClient2.Item(4) = Convert.ToDateTime(l1).ToString("yyyy-MM-dd")
                            dsrClient2.Item(5) = facGrid.columns(o).Headertext
                            dsrClient2.Item(6) = "Permission"
                            dsrClient2.Item(8) = "P"
                            cl1 = cl1 & "P"
                            dsrClient2.Item(10) = ""
                            dsrClient2.Item(11) = m
                            dsrClient2.Item(12) = Main.sccode.Text
                            dsrClient2.Item(13) = dttime
                            dsClient2.Tables("f1").Rows.Add(dsrClient2)
                            daClient2.Update(dsClient2, "f1")

                        ElseIf InStr(UCase(Trim(facGrid.item(o, i).value)), "$") > 0 Then
                            cl1 = cl1 & "X"
                            clientsql1("Delete from timestemp  where facultyid=@p0 and batchcode is null and  timestart=@p1 and timeend=@p2 and dates=@p3", "f1", facGrid.columns(o).Headertext, slotGrid(0, i).value.ToString.Substring(0, j - 1), slotGrid(0, i).value.ToString.Substring(j), Convert.ToDateTime(l1).ToString("yyyy-MM-dd"))

                            cbc2 = New SqlCommandBuilder(daClient2)
                            dsrClient2 = dsClient2.Tables(0).NewRow
                            dsrClient2.Item(2) = slotGrid(0, i).value.ToString.Substring(0, j - 1)
                            dsrClient2.Item(3) = slotGrid(0, i).value.ToString.Substring(j)
                            dsrClient2.Item(4) = Convert.ToDateTime(l1).ToString("yyyy-MM-dd")
                            dsrClient2.Item(5) = facGrid.columns(o).Headertext
                            dsrClient2.Item(6) = Trim(facGrid.item(o, i).value).Substring(1)
                            dsrClient2.Item(8) = "X"
                            dsrClient2.Item(10) = ""
                            dsrClient2.Item(11) = m
                            dsrClient2.Item(12) = Main.sccode.Text
                            dsrClient2.Item(13) = dttime
                            dsClient2.Tables(0).Rows.Add(dsrClient2)
                            daClient2.Update(dsClient2, "f1")

                        Else
                        End If
                    Next
                    ' The batch row starts with the batch code, the slot times, the date and the
                    ' calview venue. The cell text parsed below may then overwrite these.
                    cbc2 = New SqlCommandBuilder(daClient2)
                    dsrClient2 = dsClient2.Tables(0).NewRow
                    dsrClient2.Item(1) = batchGrid.columns(k).headertext
                    dsrClient2.Item(2) = slotGrid(0, i).value.ToString.Substring(0, j - 1)
                    dsrClient2.Item(3) = slotGrid(0, i).value.ToString.Substring(j)
                    dsrClient2.Item(4) = Convert.ToDateTime(l1).ToString("yyyy-MM-dd")
                    dsrClient2.Item(7) = cl3

                    ' In VB an empty cell (Nothing) equals "", so such a cell takes the Else
                    ' branch and stores NULL in columns 5 and 6.
                    If batchGrid.Item(k, i).value <> "" Then
                        q = batchGrid.Item(k, i).value
                        r = ""
                        ' For "E7#10:00-11:00-Physics", r is "E7", so column 5 gets "$E7" and q
                        ' becomes "10:00-11:00-Physics". Then column 2 gets "10:00", column 3 gets
                        ' "11:00" and q becomes "Physics". The branch below then replaces column 5
                        ' with "Physics". Replace removes every occurrence of the matched text,
                        ' not just the first.
                        If InStr(CStr(q), "#") > 0 Then
                            r = q.ToString.Substring(0, (InStr(CStr(q), "#") - 1))
                            dsrClient2.Item(5) = "$" & r.ToString
                            q = Replace(CStr(q), r & "#", "")
                            If InStr(CStr(q), "-") > 0 Then
                                r = q.ToString.Substring(0, (InStr(CStr(q), "-") - 1))
                                dsrClient2.Item(2) = r.ToString
                                q = Replace(CStr(q), r & "-", "")
                                r = q.ToString.Substring(0, (InStr(CStr(q), "-") - 1))
                                dsrClient2.Item(3) = r.ToString
                                q = Replace(CStr(q), r & "-", "")
                                dsrClient2.Item(7) = "Slot changed"
                            End If
                        End If
                        ' Plain text with no "~" and no "$" goes whole into column 5.
                        If InStr(CStr(q), "~") = 0 And InStr(CStr(q), "$") = 0 Then
                            If q.ToString <> "" Then
                                dsrClient2.Item(5) = q.ToString
                                dsrClient2.Item(6) = Nothing
                                q = ""
                            End If
                        ElseIf InStr(CStr(q), "~") > 0 And InStr(CStr(q), "$") = 0 Then
                            r = q.ToString.Substring(0, (InStr(CStr(q), "~") - 1))
                            If r <> "" Then
                                dsrClient2.Item(5) = r.ToString
                                dsrClient2.Item(6) = Nothing
                                q = Replace(CStr(q), r & "~", "")
                                dsrClient2.Item(7) = q.ToString
                                dsrClient2.Item(8) = 0
                            Else
                                dsrClient2.Item(5) = Nothing
                                dsrClient2.Item(6) = Nothing
                                q = Replace(CStr(q), "~", "")
                                dsrClient2.Item(7) = q.ToString
                                dsrClient2.Item(8) = 0
                            End If
                        ElseIf InStr(CStr(q), "$") > 0 And InStr(CStr(q), "~") = 0 Then
                            r = q.ToString.Substring(0, (InStr(CStr(q), "$") - 1))
                            If r <> "" Then
                                dsrClient2.Item(5) = r.ToString
                                q = Replace(CStr(q), r & "$", "")
                                dsrClient2.Item(6) = q.ToString
                                dsrClient2.Item(8) = 0
                            Else
                                dsrClient2.Item(5) = Nothing
                                q = Replace(CStr(q), "$", "")
                                dsrClient2.Item(6) = q.ToString
                                dsrClient2.Item(8) = 0
                            End If
                        Else
                            ' With both markers, the cell is read as "a~b$c". For "F01~Lab2$Chem",
                            ' column 5 gets "F01", column 7 gets "Lab2" and column 6 gets "Chem".
                            ' A part that is empty leaves the earlier value of its column in
                            ' place.
                            r = q.ToString.Substring(0, (InStr(CStr(q), "~") - 1))
                            If r <> "" Then
                                dsrClient2.Item(5) = r.ToString
                            End If
                            q = Replace(CStr(q), r & "~", "")
                            r = q.ToString.Substring(0, (InStr(CStr(q), "$") - 1))
                            If r <> "" Then
                                dsrClient2.Item(7) = r.ToString
                            End If
                            q = Replace(CStr(q), r & "$", "")
                            If q <> "" Then
                                dsrClient2.Item(6) = q.ToString
                            End If
                        End If
                    Else
                        dsrClient2.Item(5) = Nothing
                        dsrClient2.Item(6) = Nothing
                    End If
                    ' A gray cell adds D and any other color adds E. A black cell therefore yields
                    ' "EF".
                    If CType(batchGrid.Item(k, i).Style.BackColor, Color) = Color.Gray Then
                        cl1 = cl1 & "D"
                    Else
                        cl1 = cl1 & "E"
                    End If
                    If CType(batchGrid.Item(k, i).Style.BackColor, Color) = Color.Black Then
                        cl1 = cl1 & "F"
                    End If
                    ' These letters test the raw cell value, not the parsed q. For example, a gray
                    ' cell "F01~Lab2$Chem" after an Invigilation duty gives cl1 = "IDRV".
                    If InStr(batchGrid.Item(k, i).value, "$") > 0 Then cl1 = cl1 & "R"
                    If InStr(batchGrid.Item(k, i).value, "#") > 0 Then
                        cl1 = cl1 & "S"
                    ElseIf InStr(batchGrid.Item(k, i).value, "~") > 0 Then
                        cl1 = cl1 & "V"
                    End If
                    ' Column 8 always ends up holding cl1, whatever the parsing branches wrote
                    ' there earlier.
                    dsrClient2.Item(8) = cl1
                    dsrClient2.Item(10) = ""

                    dsrClient2.Item(11) = m
                    dsrClient2.Item(12) = Main.sccode.Text
                    dsrClient2.Item(13) = dttime
                    dsClient2.Tables(0).Rows.Add(dsrClient2)
                    daClient2.Update(dsClient2, "f1")


' A1 sits at the end of the batch-column body, so a skipped cell moves on to the next column.
A1:
                Next
            Next
        Next

        ' The button and the cursor are restored only after all seven days have been written.
        MsgBox("Completed,")
        Button5.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub
End Class
