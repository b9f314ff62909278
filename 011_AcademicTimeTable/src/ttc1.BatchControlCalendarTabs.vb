Option Strict Off
Option Explicit On
Imports System.Data.SqlClient
Partial Public Class ttc1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Loads the chosen table read-only into DataGridView5 through viewTable, with the query taken
    ''' from phasequery as the last ListBox10 or ListBox9 focus loss left it. With no column chosen,
    ''' phasequery is the bare view name, e.g. "BatchControlsv". With one column chosen it ends in
    ''' an open "like '%", so the trimmed TextBox5 text and "%'" close it. Example: column X and
    ''' text "A'1" give "... where [X] like '%A''1%'". Button17 is disabled first, so a view-only
    ''' load cannot be saved.
    ''' </summary>
    Private Sub Button20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button20.Click
        Button17.Enabled = False
        If ListBox10.SelectedItems.Count = 1 Then
            Me.Cursor = Cursors.WaitCursor
            If ListBox9.SelectedItems.Count = 0 Then
                edittablename = ListBox10.SelectedItem.ToString
                DataGridView5.Refresh()
                viewTable("Select * from " & phasequery, edittablename, DataGridView5)
            ElseIf ListBox9.SelectedItems.Count = 1 Then
                edittablename = ListBox10.SelectedItem.ToString
                DataGridView5.Refresh()
                ' Doubling single quotes keeps the typed text inside the SQL string literal.
                viewTable("Select * from " & phasequery & Replace(Trim(TextBox5.Text), "'", "''") & "%'", edittablename, DataGridView5)
            End If
            Me.Cursor = Cursors.Default
        Else
            MsgBox("Please select one tablename to edit.")
        End If
    End Sub


    ''' <summary>
    ''' Opens the chosen table for editing in DataGridView5 through editTable, then enables Button17
    ''' so the loaded rows can be saved. The refusal reads edittablename, which holds whatever table
    ''' a handler on any tab set last, and it returns before the cursor or grid is touched.
    ''' </summary>
    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click
        If ListBox10.SelectedItems.Count = 1 Then
            If InStr(edittablename, "Study Centres") > 0 Or InStr(edittablename, "Programs") > 0 Then
                MsgBox("sorry, to edit this table Please contact Brightline Software.")
                Exit Sub
            End If
            addflag = False
            Button17.Enabled = True
            Me.Cursor = Cursors.WaitCursor
            If ListBox9.SelectedItems.Count = 0 Then
                edittablename = ListBox10.SelectedItem.ToString
                DataGridView5.Refresh()
                editTable("Select * from " & phasequery, edittablename, DataGridView5)
                Button17.Enabled = True
            ElseIf ListBox9.SelectedItems.Count = 1 Then
                edittablename = ListBox10.SelectedItem.ToString
                DataGridView5.Refresh()
                editTable("Select * from " & phasequery & Replace(Trim(TextBox5.Text), "'", "''") & "%'", edittablename, DataGridView5)
                Button17.Enabled = True
            End If
            Me.Cursor = Cursors.Default
        Else
            MsgBox("Please select one tablename to edit.")
        End If
    End Sub

    ''' <summary>
    ''' Writes the changes in dsedit's first table back through daedit under the name editTable gave
    ''' it. daedit and dsedit are shared by every tab, so this saves the table last opened for
    ''' editing anywhere. On an exception the message goes to errormessages and the grid is not
    ''' refreshed.
    ''' </summary>
    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        Try
            daedit.Update(dsedit, dsedit.Tables(0).TableName)
            MsgBox("Successfully saved")
            DataGridView5.Refresh()
        Catch ex As Exception
            errormessages(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Entering the tab points DG at DataGridView6, turns off the Button21 save and clears
    ''' phasequery. It then reloads ListBox12 with its six fixed entries, so no query or selection
    ''' from another tab carries over.
    ''' </summary>
    Private Sub TabPage6_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPage6.Enter
        DG = DataGridView6
        Button21.Enabled = False
        phasequery = ""
        ListBox12.Items.Clear()
        ListBox12.Items.Add("Calendars")
        ListBox12.Items.Add("Study Centres")
        ListBox12.Items.Add("Activities")

        ListBox12.Items.Add("Batch Lot Detail")
        ListBox12.Items.Add("Batch Details")
        ListBox12.Items.Add("Batch Controls")
    End Sub

    ''' <summary>
    ''' Sets the unfiltered query from the list text with spaces removed plus "v", e.g. "Batch Lot
    ''' Detail" gives "BatchLotDetailv". Button23 is disabled only for "Calendars", by an exact,
    ''' case-sensitive comparison.
    ''' </summary>
    Private Sub ListBox12_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox12.LostFocus
        If Trim(ListBox12.Text) <> "" Then
            edittablename = ListBox12.SelectedItem.ToString
            If edittablename = "Calendars" Then
                Button23.Enabled = False
            Else
                Button23.Enabled = True
            End If
            DataGridView6.Refresh()
            phasequery = Replace(Trim(ListBox12.Text), " ", "") & "v"
        End If
    End Sub

    ''' <summary>
    ''' Fills ListBox11 with the selected view's column names, so a column can be picked for
    ''' filtering. Button21 is turned off because any earlier edit load no longer matches the
    ''' selection.
    ''' </summary>
    Private Sub ListBox12_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox12.SelectedIndexChanged
        If Trim(ListBox12.Text) <> "" Then
            Button21.Enabled = False
            edittablename = ListBox12.SelectedItem.ToString
            Me.Cursor = Cursors.WaitCursor
            Try
                ListBox11.Items.Clear()
                ' One row is enough, since only the result's columns are read. If the query fails,
                ' ListBox11 stays empty because it was cleared first.
                mastersql("Select top 1 * from " & Replace(Trim(ListBox12.Text), " ", "") & "v", "List11")
                ' dsMaster is shared, so its first table must be read before any other mastersql
                ' call replaces it.
                Dim dt As DataTable = dsMaster.Tables(0)
                Dim i As Integer = 0
                Dim j As Integer = 0
                Dim col As DataColumn
                For Each col In dt.Columns
                    i = i + 1
                    ListBox11.Items.Add(col.ColumnName)
                Next
            Catch ex As Exception
                Me.Cursor = Cursors.Default
                MsgBox(ex.Message)
                Exit Sub
            End Try
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Switches phasequery to the filtered form, e.g. "BatchLotDetailv  where [X] like '%", with
    ''' the literal left open for the search text. A blank column choice instead empties TextBox6,
    ''' which raises TextBox6_TextChanged and resets the count label if the box held text.
    ''' </summary>
    Private Sub ListBox11_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox11.LostFocus
        If Not Trim(ListBox11.Text) = "" Then
            edittablename = ListBox12.SelectedItem.ToString
            DataGridView6.Refresh()
            phasequery = Replace(Trim(ListBox12.Text), " ", "") & "v  where [" & Trim(ListBox11.Text) & "] like '%"
        Else
            TextBox6.Text = ""
        End If
    End Sub

    Private Sub ListBox11_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox11.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' Shows a live match count on every keystroke. A blank box or no table selected shows zero
    ''' without querying.
    ''' </summary>
    Private Sub TextBox6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox6.TextChanged
        If Trim(TextBox6.Text) <> "" AndAlso ListBox12.SelectedItem IsNot Nothing Then
            edittablename = ListBox12.SelectedItem.ToString
            DataGridView6.Refresh()
            Me.Cursor = Cursors.WaitCursor
            ' Example: phasequery "Activitiesv  where [X] like '%" and text "B1" run "Select
            ' count(*) from Activitiesv  where [X] like '%B1%'".
            If InStr(phasequery, "like") > 0 Then
                mastersql("Select count(*) from " & phasequery & Replace(Trim(TextBox6.Text), "'", "''") & "%'", "List12")
                ' count(*) returns a single row with a single column, so cell (0)(0) is the
                ' number.
                Label25.Text = dsMaster.Tables(0).Rows(0).Item(0).ToString & " record(s) found."
            Else
                Me.Cursor = Cursors.WaitCursor
                mastersql("Select count(*) from " & phasequery, "List12")
                Label25.Text = dsMaster.Tables(0).Rows(0).Item(0).ToString & " record(s) found."
            End If
            Me.Cursor = Cursors.Default
        Else
            Label25.Text = " 0 record(s) found."
        End If
    End Sub


    Private Sub Button24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button24.Click
        Button21.Enabled = False
        If ListBox12.SelectedItems.Count = 1 Then
            Me.Cursor = Cursors.WaitCursor
            If ListBox11.SelectedItems.Count = 0 Then
                edittablename = ListBox12.SelectedItem.ToString
                DataGridView6.Refresh()
                ' Only the unfiltered Calendars load is sorted, by batch code and then start
                ' date(p). Filtered loads keep the view's own order.
                If edittablename = "Calendars" Then
                    viewTable("Select * from " & phasequery & " order by [batch code],[start date(p)]", edittablename, DataGridView6)
                Else
                    viewTable("Select * from " & phasequery, edittablename, DataGridView6)
                End If
            ElseIf ListBox11.SelectedItems.Count = 1 Then
                edittablename = ListBox12.SelectedItem.ToString
                DataGridView6.Refresh()
                viewTable("Select * from " & phasequery & Replace(Trim(TextBox6.Text), "'", "''") & "%'", edittablename, DataGridView6)
            End If
            Me.Cursor = Cursors.Default
        Else
            MsgBox("Please select one tablename to edit.")
        End If
    End Sub

    ''' <summary>
    ''' This is the edit path for TabPage6. It refuses the same two tables as Button19, loads
    ''' through editTable into DataGridView6 and enables the Button21 save.
    ''' </summary>
    Private Sub Button23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button23.Click
        If ListBox12.SelectedItems.Count = 1 Then
            If InStr(edittablename, "Study Centres") > 0 Or InStr(edittablename, "Programs") > 0 Then
                MsgBox("sorry, to edit this table Please contact Brightline Software.")
                Exit Sub
            End If
            addflag = False
            Button21.Enabled = True
            Me.Cursor = Cursors.WaitCursor
            If ListBox11.SelectedItems.Count = 0 Then
                edittablename = ListBox12.SelectedItem.ToString
                DataGridView6.Refresh()
                editTable("Select * from " & phasequery, edittablename, DataGridView6)
                Button21.Enabled = True
            ElseIf ListBox11.SelectedItems.Count = 1 Then
                edittablename = ListBox12.SelectedItem.ToString
                DataGridView6.Refresh()
                editTable("Select * from " & phasequery & Replace(Trim(TextBox6.Text), "'", "''") & "%'", edittablename, DataGridView6)
                Button21.Enabled = True
            End If
            Me.Cursor = Cursors.Default
        Else
            MsgBox("Please select one tablename to edit.")
        End If

    End Sub

    ''' <summary>
    ''' End stops the whole application at once, and the form's closing events are not raised.
    ''' </summary>
    Private Sub Button22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button22.Click
        End
    End Sub

    ''' <summary>
    ''' Uses the same shared daedit and dsedit as the other save buttons, so it writes the table
    ''' last loaded for editing on any tab.
    ''' </summary>
    Private Sub Button21_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button21.Click
        Try
            daedit.Update(dsedit, dsedit.Tables(0).TableName)
            MsgBox("Successfully saved")
            DataGridView6.Refresh()
        Catch ex As Exception
            errormessages(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the filtered query from ListBox4's table and ListBox3's column, in the same form as
    ''' the other tabs. A blank column choice empties TextBox1 instead.
    ''' </summary>
    Private Sub ListBox3_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox3.LostFocus
        If Not Trim(ListBox3.Text) = "" Then
            edittablename = ListBox4.SelectedItem.ToString
            DataGridView2.Refresh()
            phasequery = Replace(Trim(ListBox4.Text), " ", "") & "v  where [" & Trim(ListBox3.Text) & "] like '%"
        Else
            TextBox1.Text = ""
        End If
    End Sub

    Private Sub ListBox3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox3.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' Shows GroupBox45 and fills cblot1 with the distinct batchlot values in batchdetails0 for the
    ''' centre code typed in sccode, with quotes doubled. cblot1 is cleared first, so a centre with
    ''' no rows leaves it empty.
    ''' </summary>
    Private Sub Button35_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button35.Click
        GroupBox45.Visible = True

        mastersql("Select distinct batchlot from " + "batchdetails0" + " where centrecode='" & Replace(Trim(sccode.Text), "'", "''") & "'", "works1")
        cblot1.Items.Clear()
        If dsMaster.Tables(0).Rows.Count > 0 Then
            Dim i
            For i = 0 To dsMaster.Tables(0).Rows.Count - 1
                cblot1.Items.Add(dsMaster.Tables(0).Rows(i).Item(0).ToString)
            Next
        End If


    End Sub

    ''' <summary>
    ''' A blank cblot1 shows a prompt and stops the handler.
    ''' </summary>
    Private Sub Button33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button33.Click
        If Trim(cblot1.Text) = "" Then
            MsgBox("Please select the Batch Lot for computation.")
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Hides GroupBox45, clears S3 and unbinds DataGridView9, so the panel opens empty the next
    ''' time.
    ''' </summary>
    Private Sub Button34_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button34.Click
        GroupBox45.Visible = False
        S3.Text = ""
        DataGridView9.DataSource = Nothing
        DataGridView9.Refresh()
    End Sub

    Private Sub GroupBox17_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox17.Enter

    End Sub

    Private Sub GroupBox18_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox18.Enter

    End Sub

    Private Sub GroupBox23_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub GroupBox24_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub GroupBox29_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox29.Enter

    End Sub

    Private Sub GroupBox30_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox30.Enter

    End Sub

    Private Sub GroupBox41_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox41.Enter

    End Sub

    Private Sub GroupBox42_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox42.Enter

    End Sub
End Class
