' Drives the side panels of the weekly time-table form, which has seven days, each with a batch
' grid, a slot grid and a faculty grid. Opening ContextMenuStrip3 on a faculty grid lists that
' faculty's active batches, coloured by whether the faculty already appears in that day's batch
' grid, followed by five fixed entries. Selecting or entering a column of dgbatch1 loads that
' batch's details and totals its slot minutes over all seven days into labels, and leaving the
' grid clears them. clientsql1 and clientsql2 each replace their own DataSet on every call, so
' callers must read a result before calling the same helper again.
Imports Microsoft.VisualBasic
Imports System.Data.SqlClient
Partial Public Class ttblack
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Column index of the batch column last clicked or entered in dgbatch1. stat1 reads this same
    ''' index in all seven day grids.
    ''' </summary>
    Dim ccindex
    ''' <summary>
    ''' Header text of that column, used as the batch code in stat1's queries.
    ''' </summary>
    Dim batchname
    ''' <summary>
    ''' Next free slot in labels. insertstat increments it once per subject it adds.
    ''' </summary>
    Dim lcount
    Dim labels() As Label
    ''' <summary>
    ''' Holds only the result of the latest clientsql1 call, because each call replaces it.
    ''' </summary>
    Public dsClient1 As DataSet
    ''' <summary>
    ''' Holds only the result of the latest clientsql2 call.
    ''' </summary>
    Public dsClient2 As DataSet

    Friend WithEvents ContextMenuStrip3 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents cbatch As System.Windows.Forms.ComboBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label

    Private Sub ContextMenuStrip3_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip3.Opening
        Dim ss As DataGridView
        ' The menu is expected to open only over a faculty grid. dgname and dgfname both point to
        ' that grid for the checks below.
        ss = ContextMenuStrip3.SourceControl
        dgname = ss
        dgfname = ss
        Dim i, j, p As Object
        ' Pairs the faculty grid with the batch grid of the same day. A grid name outside dgfac1
        ' to dgfac7 leaves dgbname at its previous value.
        Select Case dgname.Name.ToString
            Case Is = "dgfac1"
                dgbname = dgbatch1
            Case Is = "dgfac2"
                dgbname = dgbatch2
            Case Is = "dgfac3"
                dgbname = dgbatch3
            Case Is = "dgfac4"
                dgbname = dgbatch4
            Case Is = "dgfac5"
                dgbname = dgbatch5
            Case Is = "dgfac6"
                dgbname = dgbatch6
            Case Is = "dgfac7"
                dgbname = dgbatch7
        End Select
        ' Resets the count so the menu items reuse the buttons array from index 0 on every
        ' opening.
        bcount = 0
        ContextMenuStrip3.Items.Clear()
        ' The faculty code is the header of the column of the first selected cell, so at least one
        ' cell must be selected. The wizard's batch filter is rewritten to use this view's column
        ' name. Only associations with no end date are listed.
        ttc1.mastersql(" select distinct [Batch Code]  from facultybatchassociationv where [Study Centre Code]='" & Replace(Main.sccode.Text, "'", "''") & "' and [Ended On] is null and  [Employee Code]='" & Replace(ss.Columns(ss.SelectedCells.Item(0).ColumnIndex).HeaderText, "'", "''") & "' and " & Replace(Ttwizard1.sbatch, "[BatchCode]", "[batch code]"), "c21")
        If ttc1.dsMaster.Tables(0).Rows.Count > 0 Then
            Dim test As Object = False
            For i = 0 To ttc1.dsMaster.Tables(0).Rows.Count - 1
                buttons(bcount).Text = ttc1.dsMaster.Tables(0).Rows(i)(0)
                For j = 0 To dgbname.Columns.Count - 1
                    For p = 0 To dgbname.RowCount - 1
                        ' A batch turns red when the selected faculty column's header text appears
                        ' in that batch's column of the paired batch grid. Otherwise it is green.
                        If dgbname.Columns(j).HeaderText = ttc1.dsMaster.Tables(0).Rows(i)(0) AndAlso dgbname.Item(j, p).value = dgfname.Columns(dgfname.CurrentCell.ColumnIndex).HeaderText Then
                            buttons(bcount).ForeColor = Color.Red
                            test = True
                        End If
                    Next
                Next
                ' test is reset after a red batch so that the next batch starts uncoloured.
                If test = False Then
                    buttons(bcount).ForeColor = Color.Green
                Else
                    test = False
                End If
                ContextMenuStrip3.Items.Add(buttons(bcount))
                bcount = bcount + 1
            Next
        End If
        ' The five fixed entries always come after the batches. With no batch rows they take
        ' buttons 0 to 4.
        buttons(bcount).Text = "Leave"
        ContextMenuStrip3.Items.Add(buttons(bcount))
        bcount = bcount + 1
        buttons(bcount).Text = "Permission"
        ContextMenuStrip3.Items.Add(buttons(bcount))
        bcount = bcount + 1
        buttons(bcount).Text = "Extra Duty"
        ContextMenuStrip3.Items.Add(buttons(bcount))
        bcount = bcount + 1
        buttons(bcount).Text = "Invigilation"
        ContextMenuStrip3.Items.Add(buttons(bcount))
        bcount = bcount + 1
        buttons(bcount).Text = "Clear"
        ContextMenuStrip3.Items.Add(buttons(bcount))
        bcount = bcount + 1
    End Sub

    Private Sub dgfac1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgfac1.CellContentClick

    End Sub

    Private Sub dgbatch1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgbatch1.MouseEnter
        ' Refreshes the statistics only when dgbatch1 has a selection, since CurrentCell supplies
        ' the column.
        If dgbatch1.SelectedCells.Count > 0 Then
            batchname = dgbatch1.Columns(dgbatch1.CurrentCell.ColumnIndex).HeaderText
            ccindex = dgbatch1.CurrentCell.ColumnIndex
            stat1(batchname)
        End If
    End Sub
    Private Sub stat1(ByVal batchname)
        ' Looks up the active record of the batch for the current study centre. Items 4, 3 and 2
        ' of its first row fill Label8, Label9 and Label10, and a null value clears the label.
        clientsql1("Select * from batchdetailsv where [study centre code]='" & Replace(Main.sccode.Text, "'", "''") & "' and [ended on] is null and [Batch Code]='" & Replace(batchname, "'", "''") & "'", "st1")

        If dsClient1.Tables(0).Rows.Count > 0 Then
            If Not IsDBNull(dsClient1.Tables(0).Rows(0).Item(4)) Then
                Label8.Text = Convert.ToDateTime(dsClient1.Tables(0).Rows(0).Item(4)).ToString("dd-MMM-yyyy")
            Else
                Label8.Text = ""
            End If

            If Not IsDBNull(dsClient1.Tables(0).Rows(0).Item(3)) Then
                Label9.Text = dsClient1.Tables(0).Rows(0).Item(3)
            Else
                Label9.Text = ""
            End If
            If Not IsDBNull(dsClient1.Tables(0).Rows(0).Item(2)) Then
                Label10.Text = dsClient1.Tables(0).Rows(0).Item(2)
            Else
                Label10.Text = ""
            End If
            ' tothrs1 totals the minutes of every white slot in the batch column. tothrs totals
            ' only the slots whose cell holds a value.
            Dim j, i, a
            Dim newfrom
            Dim newto
            Dim diff
            Dim tothrs As Object
            Dim tothrs1 As Object
            tothrs = 0
            tothrs1 = 0
            ' Sums minutes across all seven days. ccindex is the column of the batch grid last
            ' clicked or entered, so each day's batch grid must have the same column layout.
            For j = 1 To 7
                Select Case j
                    Case Is = 1
                        dgname = dgbatch1
                        dgsname = dgslot1
                        dgfname = dgfac1
                    Case Is = 2
                        dgname = dgbatch2
                        dgsname = dgslot2
                        dgfname = dgfac2
                    Case Is = 3
                        dgname = dgbatch3
                        dgsname = dgslot3
                        dgfname = dgfac3
                    Case Is = 4
                        dgname = dgbatch4
                        dgsname = dgslot4
                        dgfname = dgfac4
                    Case Is = 5
                        dgname = dgbatch5
                        dgsname = dgslot5
                        dgfname = dgfac5
                    Case Is = 6
                        dgname = dgbatch6
                        dgsname = dgslot6
                        dgfname = dgfac6
                    Case Is = 7
                        dgname = dgbatch7
                        dgsname = dgslot7
                        dgfname = dgfac7
                End Select
                For i = 0 To dgname.RowCount - 1
                    ' Only cells with a white background are counted. A row of any other colour
                    ' adds nothing to either total.
                    If dgname.Item(ccindex, i).Style.BackColor = Color.White Then
                        ' The slot text is split at its first dash. For "09:00-10:30", a is 6,
                        ' newfrom is "09:00" and newto is "10:30". Slot text without a dash is
                        ' skipped.
                        a = InStr(dgsname.Item(0, i).Value, "-")
                        If a > 0 Then
                            newfrom = dgsname.Item(0, i).Value.ToString.Substring(0, a - 1)

                            newto = dgsname.Item(0, i).Value.ToString.Substring(a)

                            ' The example above gives 90 minutes. The times are parsed as dates,
                            ' so both halves must be readable as times.
                            diff = DateDiff(DateInterval.Minute, newfrom, newto)

                            tothrs1 = tothrs1 + diff

                            If dgname.Item(ccindex, i).value <> "" Then
                                tothrs = tothrs + diff
                            End If

                        End If
                    Else
                    End If
                Next
            Next
            Label17.Text = tothrs1 & " Min."
            Label36.Text = tothrs & " Min."
            ' Finds the calendar period of the batch that contains Glob.ttfrom, with the date sent
            ' as yyyy-MM-dd. This call replaces dsClient1, so the batch details above are read
            ' before it.
            clientsql1("Select * from calview where [study centre code]='" & Replace(Main.sccode.Text, "'", "''") & "' and [Batch Code]='" & Replace(Trim(batchname), "'", "''") & "'  and ( [start date(p)]<='" & Convert.ToDateTime(Glob.ttfrom).ToString("yyyy-MM-dd") & "' and [end date (p)]>='" & Convert.ToDateTime(Glob.ttfrom).ToString("yyyy-MM-dd") & "')", "st2")
            If dsClient1.Tables(0).Rows.Count > 0 Then
                If Not IsDBNull(dsClient1.Tables(0).Rows(0).Item(4)) Then
                    ' Label38 changes only when a period is found with a value. Otherwise it keeps
                    ' its previous text.
                    Label38.Text = (dsClient1.Tables(0).Rows(0).Item(4))
                End If

            End If
        Else
            Label8.Text = ""
            Label9.Text = ""
            Label10.Text = ""
            Label17.Text = ""
            Label36.Text = ""
            Label38.Text = ""
        End If
    End Sub

    Private Sub dgbatch1_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgbatch1.MouseHover


    End Sub

    ''' <summary>
    ''' Clears every statistics label filled by stat1 once the pointer leaves the grid.
    ''' </summary>
    Private Sub dgbatch1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgbatch1.MouseLeave
        Label8.Text = ""
        Label9.Text = ""
        Label10.Text = ""
        Label17.Text = ""
        Label36.Text = ""
        Label38.Text = ""

    End Sub

    Private Sub stat2(ByVal empid)
        ' Lists the employee's open batch associations. Each row appends " : " and its batch,
        ' allotment month and change count to Label11, Label12 and Label13.
        clientsql1("Select [Batch Code],[Allotted On],[No of Changes] from facultybatchassociationv where [study centre code]='" & Replace(Main.sccode.Text, "'", "''") & "' and [Employee Code]='" & Replace(empid, "'", "''") & "' and [Ended On] is null ", "st2")
        If dsClient1.Tables(0).Rows.Count > 0 Then
            Label11.Text = ""
            Label12.Text = ""
            Label13.Text = ""
            Label41.Text = ""
            ' a counts rows within a line. After every third row, all three labels get a line
            ' break, so rows are grouped three per line.
            Dim a, i
            a = 0
            For i = 0 To dsClient1.Tables(0).Rows.Count - 1
                ' Label41 is set only when at least one association exists.
                Label41.Text = empid
                If Not IsDBNull(dsClient1.Tables(0).Rows(i).Item(1)) Then
                    Label12.Text = Label12.Text & " : " & Convert.ToDateTime(dsClient1.Tables(0).Rows(i).Item(1)).ToString("MMM-yy")
                End If

                If Not IsDBNull(dsClient1.Tables(0).Rows(i).Item(0)) Then

                    Label11.Text = Label11.Text & " : " & dsClient1.Tables(0).Rows(i).Item(0)
                End If

                If Not IsDBNull(dsClient1.Tables(0).Rows(i).Item(2)) Then

                    Label13.Text = Label13.Text & " : " & dsClient1.Tables(0).Rows(i).Item(2)
                End If
                If a = 2 Then
                    Label11.Text = Label11.Text & Environment.NewLine
                    Label12.Text = Label12.Text & Environment.NewLine
                    Label13.Text = Label13.Text & Environment.NewLine
                    a = 0
                Else
                    a = a + 1
                End If
            Next
        Else
            Label11.Text = ""
            Label12.Text = ""
            Label13.Text = ""
            Label41.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Clears only the three association labels. Label41 keeps the last employee code.
    ''' </summary>
    Private Sub dgfac1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgfac1.MouseLeave

        Label11.Text = ""
        Label12.Text = ""
        Label13.Text = ""


    End Sub

    Private Sub dgbatch1_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgbatch1.CellMouseClick
        If dgbatch1.SelectedCells.Count > 0 Then
            batchname = dgbatch1.Columns(dgbatch1.CurrentCell.ColumnIndex).HeaderText
            ccindex = dgbatch1.CurrentCell.ColumnIndex
            stat1(batchname)
        End If
    End Sub

    Private Sub dgfac1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgfac1.MouseEnter

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Reports.Show()
        ' The report loads for the current study centre and the trimmed batch chosen in cbatch.
        Reports.loadreport(Main.sccode.Text, Trim(cbatch.Text))
    End Sub


    Private Sub cbatch_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' Lists batches with no end date or an end date that has not yet passed. The list is
        ' rebuilt only when rows come back, so an empty result leaves the old items in place.
        clientsql2("Select [batch code] from batchdetailsv where ([ended on] is  null or [ended on]>=getdate()) and [study centre code]='" & Replace(Main.sccode.Text, "'", "''") & "'", "st3")
        If dsClient2.Tables(0).Rows.Count > 0 Then
            cbatch.Items.Clear()
            Dim i
            For i = 0 To dsClient2.Tables(0).Rows.Count - 1
                If Not IsDBNull(dsClient2.Tables(0).Rows(i).Item(0)) Then
                    cbatch.Items.Add(dsClient2.Tables(0).Rows(i).Item(0))
                End If
            Next
        End If
    End Sub

    Private Sub cbatch_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    ''' <summary>
    ''' Adds one subject to Panel12 as a label with a progress bar. Both are docked to the top, and
    ''' the bar is added before its label.
    ''' </summary>
    Private Sub insertstat(ByVal sc)
        labels(lcount) = New Label
        Dim pbar As Object = New ProgressBar
        ' Sums the required hours of the subject for the batch in cbatch over calendar periods
        ' ending on or after Glob.ttto. SUM always returns one row, so Rows(0) exists whenever the
        ' query succeeds.
        clientsql2("Select sum([Hrs Required]) from calendarv1 where [study centre code]='" & Replace(Main.sccode.Text, "'", "''") & "' and [Batch Code]='" & Replace(Trim(cbatch.Text), "'", "''") & "' and [end date(p)]>='" & Convert.ToDateTime(Glob.ttto).ToString("yyyy-MM-dd") & "' and  [Subject Code]='" & Replace(sc, "'", "''") & "'", "st5")
        ' A null sum, when no periods match, leaves the bar at its default value.
        If Not IsDBNull(dsClient2.Tables(0).Rows(0).Item(0)) Then
            pbar.Minimum = 0
            pbar.Maximum = 100
            ' The value is 10 divided by the required hours, as a percentage. For example, 40
            ' hours gives 25. The value is kept within 0 to 100, so a sum below 10, including
            ' zero, fills the bar.
            pbar.Value = CInt(Math.Max(0, Math.Min(100, (10 / Convert.ToDouble(dsClient2.Tables(0).Rows(0).Item(0))) * 100)))
        End If
        pbar.visible = True
        labels(lcount).Text = sc
        Panel12.Controls.Add(pbar)
        pbar.dock = DockStyle.Top
        Panel12.Controls.Add(labels(lcount))
        labels(lcount).Dock = DockStyle.Top
        lcount = lcount + 1
    End Sub


    Private conClient1 As SqlClient.SqlConnection
    Private daClient1 As SqlClient.SqlDataAdapter
    Private conClient2 As SqlClient.SqlConnection
    Private daClient2 As SqlClient.SqlDataAdapter
    Private cbc2 As SqlClient.SqlCommandBuilder
    Private dsrClient2 As DataRow
    ''' <summary>
    ''' Fills dsClient1 with sqlst (values p in @p0, @p1...) as table tn through daClient1, on the time-table views (CON1).
    ''' </summary>
    Sub clientsql1(ByVal sqlst As Object, ByVal tn As Object, ByVal ParamArray p() As Object)
        ' Errors are shown in a message box and are not raised to the caller. The caller then
        ' reads whatever dsClient1 holds.
        Try
            conClient1 = New SqlClient.SqlConnection(CStr(CON1))
            daClient1 = New SqlClient.SqlDataAdapter(CStr(sqlst), conClient1)
            ' With no extra arguments, p is empty, UBound returns -1 and no parameters are added.
            For i As Integer = 0 To UBound(p)
                daClient1.SelectCommand.Parameters.AddWithValue("@p" & i, p(i))
            Next
            ' A new DataSet is made on each call, so tables from earlier calls are dropped rather
            ' than merged.
            dsClient1 = New DataSet
            daClient1.Fill(dsClient1, tn)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Fills dsClient2 with sqlst (values p in @p0, @p1...) as table tn through daClient2, on the time-table views (CON1).
    ''' </summary>
    Sub clientsql2(ByVal sqlst As Object, ByVal tn As Object, ByVal ParamArray p() As Object)
        Try
            conClient2 = New SqlClient.SqlConnection(CStr(CON1))
            daClient2 = New SqlClient.SqlDataAdapter(CStr(sqlst), conClient2)
            ' Parameters are named @p0, @p1 and so on, in argument order, to match the
            ' placeholders in sqlst.
            For i As Integer = 0 To UBound(p)
                daClient2.SelectCommand.Parameters.AddWithValue("@p" & i, p(i))
            Next
            dsClient2 = New DataSet
            daClient2.Fill(dsClient2, tn)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Shows the same first batch column in the seven day grids as in src.
    ''' </summary>
    Private Sub syncvscroll(ByVal src)
        ' Aligns the other six day grids with src. src is skipped itself, as is any grid with too
        ' few columns or a source with no displayed column, where the index is negative.
        For Each g As DataGridView In New DataGridView() {dgbatch1, dgbatch2, dgbatch3, dgbatch4, dgbatch5, dgbatch6, dgbatch7}
            If g IsNot src AndAlso g.ColumnCount > src.FirstDisplayedScrollingColumnIndex AndAlso src.FirstDisplayedScrollingColumnIndex >= 0 Then
                g.FirstDisplayedScrollingColumnIndex = src.FirstDisplayedScrollingColumnIndex
            End If
        Next
    End Sub
End Class
