' Form logic for a tab that browses and edits database views, plus several cascading combo-box
' lookups. Entering TabPage7 fills ListBox14 with display names. Picking one loads its column
' names into ListBox13. The LostFocus handlers then build phasequery, a query fragment naming the
' view and, optionally, a LIKE filter on one column. TextBox7 typing counts matches, Button28
' shows rows and Button27 opens them for editing, both through phasequery. phasequery, DG and
' edittablename are shared between handlers, so the focus-loss handlers must run before the count,
' view or edit actions use phasequery.
Partial Public Class ttc1
    Inherits System.Windows.Forms.Form

    Private Sub Button29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button29.Click
        GroupBox43.Visible = True
        ' mastersql1 is read back through dsMaster1. Single quotes in the study centre code are
        ' doubled so the text stays inside the SQL string literal.
        mastersql1("Select distinct [Batch Lot] from batchlotdetailv where [Study Centre Code]='" & Replace(Trim(sccode.Text), "'", "''") & "'", "a1")
        ' Items are cleared before the result is checked, so an empty result leaves an empty list.
        cblot.Items.Clear()
        If dsMaster1.Tables(0).Rows.Count > 0 Then
            For i As Object = 0 To dsMaster1.Tables(0).Rows.Count - 1
                cblot.Items.Add(dsMaster1.Tables(0).Rows(i)(0).ToString)
            Next
        End If
    End Sub

    Private Sub cblot_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cblot.LostFocus
        ' Each entry reads "code-activity". Unlike Button29, the list is cleared only when rows
        ' come back, so an empty result leaves the earlier entries in place.
        mastersql1("Select distinct [Activity Code]+'-'+[Activity] from activitiesv where [Study Centre Code]='" & Replace(Trim(sccode.Text), "'", "''") & "'", "a1")
        If dsMaster1.Tables(0).Rows.Count > 0 Then
            actname.Items.Clear()
            For i As Object = 0 To dsMaster1.Tables(0).Rows.Count - 1
                actname.Items.Add(dsMaster1.Tables(0).Rows(i)(0).ToString)
            Next
        End If
    End Sub

    Private Sub cblot_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cblot.SelectedIndexChanged
    End Sub

    Private Sub TabPage7_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage7.Enter
        ' phasequery is reset so a filter from an earlier visit cannot leak into the next count or
        ' view. DG points at DataGridView7 so that datetimeadj formats this grid.
        phasequery = ""
        DG = DataGridView7
        ' Each entry becomes a view name once spaces are removed and "v" is appended, e.g. "Batch
        ' Controls" becomes "BatchControlsv".
        ListBox14.Items.Clear()
        ListBox14.Items.Add("Calendars")
        ListBox14.Items.Add("Batch Controls")
        ListBox14.Items.Add("Batch Details")
        ListBox14.Items.Add("Faculty Batch Association")
        ListBox14.Items.Add("Slots")
    End Sub

    Private Sub ListBox14_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox14.LostFocus
        If Trim(ListBox14.Text) <> "" Then
            edittablename = ListBox14.SelectedItem.ToString
            ' The Calendars view can be viewed but not opened for editing.
            If edittablename = "Calendars" Then
                Button27.Enabled = False
            Else
                Button27.Enabled = True
            End If
            DataGridView7.Refresh()

            ' Whole-view form of phasequery, with no filter, e.g. "Faculty Batch Association"
            ' gives "FacultyBatchAssociationv".
            phasequery = Replace(Trim(ListBox14.Text), " ", "") & "v"
        End If

    End Sub

    Private Sub ListBox14_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox14.SelectedIndexChanged

        If Trim(ListBox14.Text) <> "" Then
            Button21.Enabled = False
            edittablename = ListBox14.SelectedItem.ToString


            Me.Cursor = Cursors.WaitCursor
            Try
                ListBox13.Items.Clear()

                ' Only the column names of the result are used, to fill ListBox13. Any query error
                ' restores the cursor, shows the message and leaves ListBox13 empty.
                mastersql("Select * from " & Replace(Trim(ListBox14.Text), " ", "") & "v", "List13")
                With dsMaster.Tables(0)
                    Dim i As Integer = 0
                    Dim i1 As Integer = 0
                    For Each Col As DataColumn In .Columns
                        i = i + 1

                        ListBox13.Items.Add(Col.ColumnName)

                    Next

                End With
            Catch ex As Exception
                Me.Cursor = Cursors.Default
                MsgBox(ex.Message)
                Exit Sub
            End Try

            Me.Cursor = Cursors.Default

        End If

    End Sub

    Private Sub ListBox13_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox13.LostFocus

        If Trim(ListBox13.Text) <> "" Then
            edittablename = ListBox14.SelectedItem.ToString

            DataGridView7.Refresh()
            ' Example: view Slots with column "Start At" gives "Slotsv  where [Start At] like '%".
            ' A "]" in the column name is doubled. The typed text and the closing "%'" are
            ' appended later by the TextBox7, Button28 and Button27 handlers.
            phasequery = Replace(Trim(ListBox14.Text), " ", "") & "v  where [" & Replace(Trim(ListBox13.Text), "]", "]]") & "] like '%"
        Else
            ' Clearing TextBox7 raises its TextChanged handler, which resets the count label.
            TextBox7.Text = ""
        End If
    End Sub

    Private Sub ListBox13_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox13.SelectedIndexChanged

    End Sub

    Private Sub TextBox7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox7.TextChanged
        If Trim(TextBox7.Text) <> "" AndAlso ListBox14.SelectedItem IsNot Nothing Then
            edittablename = ListBox14.SelectedItem.ToString

            Me.DataGridView7.Refresh()

            Me.Cursor = Cursors.WaitCursor
            ' The presence of "like" tells whether phasequery ends in an open LIKE pattern that
            ' still needs the typed text and the closing "%'".
            If InStr(phasequery, "like") > 0 Then
                mastersql("Select count(*) from " & phasequery & Replace(Trim(TextBox7.Text), "'", "''") & "%'", "List14")
                ' count(*) returns a single row with a single column.
                Label29.Text = dsMaster.Tables(0).Rows(0)(0).ToString & " record(s) found."
            Else
                Me.Cursor = Cursors.WaitCursor
                mastersql("Select count(*) from " & phasequery, "List14")
                Label29.Text = dsMaster.Tables(0).Rows(0)(0).ToString & " record(s) found."
            End If

            Me.Cursor = Cursors.Default
        Else
            Label29.Text = " 0 record(s) found."
        End If


    End Sub

    Private Sub Button28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button28.Click
        ' Viewing disables Button25. Only Button27 enables it again.
        Button25.Enabled = False
        If ListBox14.SelectedItems.Count = 1 Then
            Me.Cursor = Cursors.WaitCursor
            ' The branch follows ListBox13's selection count, while the text of phasequery comes
            ' from whichever LostFocus handler ran last.
            If ListBox13.SelectedItems.Count = 0 Then

                edittablename = ListBox14.SelectedItem.ToString

                DataGridView7.Refresh()
                viewTable("Select * from " & phasequery, edittablename, DataGridView7)

            ElseIf ListBox13.SelectedItems.Count = 1 Then

                edittablename = ListBox14.SelectedItem.ToString

                DataGridView7.Refresh()
                viewTable("Select * from " & phasequery & Replace(Trim(TextBox7.Text), "'", "''") & "%'", edittablename, DataGridView7)


            End If
            Me.Cursor = Cursors.Default
            ' Formats are applied after viewTable so that the grid's columns already exist.
            datetimeadj()


        Else
            MsgBox("Please select one tablename to edit.")
        End If

    End Sub


    Private Sub DataGridView7_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView7.CellContentClick

    End Sub
    Private Sub datetimeadj()
        ' Start At and End At get time-only formatting. Any header containing "Start Date", "End
        ' Date" or "On" as a substring gets a day-month-year format, e.g. "Created On". A header
        ' matching both tests ends with the date format, because that check runs second.
        For i As Object = 0 To DG.ColumnCount - 1
            If DG.Columns(i).headertext = "Start At" Or DG.Columns(i).headertext = "End At" Then
                DG.Columns(i).DefaultCellStyle.Format = "HH:mm"
            End If
            If InStr(DG.Columns(i).headertext, "Start Date") > 0 Or InStr(DG.Columns(i).headertext, "End Date") > 0 Or InStr(DG.Columns(i).headertext, "On") > 0 Then
                DG.Columns(i).DefaultCellStyle.Format = "dd-MMM-yyyy"

            End If
        Next
    End Sub

    Private Sub Button27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button27.Click
        If ListBox14.SelectedItems.Count = 1 Then
            ' Views whose name contains either text are refused before any grid loads.
            If InStr(edittablename, "Study Centres") > 0 Or InStr(edittablename, "Programs") > 0 Then
                MsgBox("sorry, to edit this table Please contact Ixretor.")

                Exit Sub
            End If
            ' addflag is set False before the grid is loaded through editTable.
            addflag = False
            Button25.Enabled = True
            Me.Cursor = Cursors.WaitCursor
            If ListBox13.SelectedItems.Count = 0 Then

                edittablename = ListBox14.SelectedItem.ToString

                DataGridView7.Refresh()
                editTable("Select * from " & phasequery, edittablename, DataGridView7)
                datetimeadj()
                Button25.Enabled = True
            ElseIf ListBox13.SelectedItems.Count = 1 Then

                edittablename = ListBox14.SelectedItem.ToString

                DataGridView7.Refresh()
                editTable("Select * from " & phasequery & Replace(Trim(TextBox7.Text), "'", "''") & "%'", edittablename, DataGridView7)
                datetimeadj()
                Button25.Enabled = True

            End If
            Me.Cursor = Cursors.Default
        Else
            MsgBox("Please select one tablename to edit.")
        End If
    End Sub

    ''' <summary>
    ''' The End statement stops the whole application at once, without raising the form closing
    ''' events.
    ''' </summary>
    Private Sub Button26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button26.Click
        End

    End Sub

    Private Sub Button52_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button52.Click
        Ttwizard1.Show()
    End Sub


    Private Sub Button25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button25.Click

    End Sub

    Private Sub Label51_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label51.Click

    End Sub

    Private Sub cpc_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cpc.LostFocus
        ' The phase name list is loaded whenever cpc has a non-empty selection. The query does not
        ' use cpc's value.
        If cpc.SelectedItem IsNot Nothing AndAlso cpc.SelectedItem.ToString <> "" Then
            mastersql("Select distinct [phase name] from phasenamesv", "cl2")
            cpn.Items.Clear()
            ' Raw cell values are added, not strings, unlike the cblot and actname lists.
            For i As Object = 0 To dsMaster.Tables(0).Rows.Count - 1
                cpn.Items.Add(dsMaster.Tables(0).Rows(i)(0))
            Next
        End If
    End Sub

    Private Sub cpc_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cpc.SelectedIndexChanged
    End Sub

    Private Sub cpn_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cpn.LostFocus
        Try
            If cpn.SelectedItem IsNot Nothing AndAlso cpn.SelectedItem.ToString <> "" Then
                Dim tl As Object = 0
                ctl.Items.Clear()
                ' Topic lots come back sorted. The query ignores cpn's value, which only has to be
                ' non-empty.
                mastersql("Select distinct [Topic Lot] from Topicsv order by [Topic Lot]", "cl3")
                For i As Object = 0 To dsMaster.Tables(0).Rows.Count - 1
                    ctl.Items.Add(dsMaster.Tables(0).Rows(i)(0))
                Next
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub cpn_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cpn.SelectedIndexChanged
    End Sub


    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub

    Private Sub ttc1_Paint(sender As Object, e As PaintEventArgs) Handles MyBase.Paint
        formback(Me, e)
    End Sub
End Class
