' Lets a user browse and edit database views on several tabs of the ttc1 form. On each tab,
' entering it fills a list of view names, and choosing a name loads that view's column names into
' a second list. Leaving the column list builds a partial like clause in the shared phasequery
' string, typing in the search box counts matching rows, and the view or edit buttons load rows
' into the tab's grid. The shared fields phasequery, edittablename and DG hold the current tab's
' choices, so the list selections must come before the count, view or edit steps. Saving writes
' dsedit back through daedit.
Partial Public Class ttc1
    Inherits System.Windows.Forms.Form


    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            ' Writes back the rows that the last edit load placed in dsedit, using that table's
            ' own name rather than any current list choice.
            daedit.Update(dsedit, dsedit.Tables(0).TableName)
            MsgBox("Successfully saved")
            DataGridView1.Refresh()
            ' The minus one leaves out the blank new-row line the grid shows when adding rows is
            ' allowed, so ten data rows are reported as "Displaying 10 record(s)".
            S4.Text = "Displaying " & DataGridView1.Rows.Count - 1 & " record(s)"
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            ' The cursor is reset in both paths because an exception skips the reset on the
            ' success path.
            errormessages(ex)
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub DataGridView1_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError
        ' e.Context is a flags value whose text names every context involved, such as "Commit" or
        ' "Formatting, Display". Only commit failures get a message; because a handler is
        ' attached, other data errors are ignored instead of showing the grid's default error
        ' dialog.
        If InStr(LCase(e.Context.ToString), "commit") > 0 Then
            MessageBox.Show("Invalid Entry Please check.")
        End If
    End Sub


    Private Sub DataGridView2_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridView2.DataError
        If InStr(LCase(e.Context.ToString), "commit") > 0 Then
            MessageBox.Show("Invalid Entry Please check.")
        End If
    End Sub

    Private Sub DataGridView3_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridView3.DataError
        If InStr(LCase(e.Context.ToString), "commit") > 0 Then
            MessageBox.Show("Invalid Entry Please check.")
        End If
    End Sub

    Private Sub DataGridView4_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs)
        If InStr(LCase(e.Context.ToString), "commit") > 0 Then
            MessageBox.Show("Invalid Entry Please check.")
        End If
    End Sub

    Private Sub DataGridView5_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridView5.DataError
        If InStr(LCase(e.Context.ToString), "commit") > 0 Then
            MessageBox.Show("Invalid Entry Please check.")
        End If
    End Sub

    Private Sub GroupBox9_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox9.Enter

    End Sub

    Private Sub GroupBox10_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox10.Enter

    End Sub

    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        ' Shows the title of the newly selected tab in the status label.
        S5.Text = TabControl1.SelectedTab.Text

    End Sub


    Private Sub TabPage2_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage2.Enter
        ' DG now points to this tab's grid. phasequery is cleared so a filter built on another tab
        ' is not reused here.
        DG = DataGridView2
        Button5.Enabled = False
        S4.Text = ""
        phasequery = ""
        ' The list is cleared before it is refilled, so entering the tab again does not add
        ' duplicate names.
        ListBox4.Items.Clear()
        ListBox4.Items.Add("Batch Lot Detail")
        ListBox4.Items.Add("Study Centres")
        ListBox4.Items.Add("Programs")
        ListBox4.Items.Add("Phase Plan Code")
        ListBox4.Items.Add("Slots")
    End Sub

    Private Sub ListBox4_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox4.LostFocus
        If Trim(ListBox4.Text) <> "" Then
            edittablename = ListBox4.SelectedItem.ToString
            ' The comparison trims and lowercases the name, so only the "Phase Plan Code" entry
            ' shows Button30.
            If LCase(Trim(edittablename)) = "phase plan code" Then
                Button30.Visible = True
            Else
                Button30.Visible = False

            End If
            DataGridView2.Refresh()
            ' The view name is the list text with spaces removed plus a trailing "v", so "Batch
            ' Lot Detail" becomes "BatchLotDetailv".
            phasequery = Replace(Trim(ListBox4.Text), " ", "") & "v"
        End If
    End Sub

    Private Sub ListBox4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox4.SelectedIndexChanged
        If Trim(ListBox4.Text) <> "" Then
            edittablename = ListBox4.SelectedItem.ToString
            If LCase(Trim(edittablename)) = "phase plan code" Then
                Button30.Visible = True
            Else
                Button30.Visible = False

            End If
            DataGridView2.Refresh()

            Me.Cursor = Cursors.WaitCursor
            Dim cc As Integer
            Dim cr As Integer
            Try
                ListBox3.Items.Clear()

                ' "top 1" fetches at most one row, and the column names are then read from
                ' dsMaster.Tables(0) to fill ListBox3.
                mastersql("Select top 1 * from " & Replace(Trim(ListBox4.Text), " ", "") & "v", "List1")

                Dim dt As DataTable = dsMaster.Tables(0)
                Dim dc As DataColumn
                cc = 0
                cr = 0
                For Each dc In dt.Columns
                    cc = cc + 1
                    ListBox3.Items.Add(dc.ColumnName)
                Next

            Catch ex As Exception
                ' Exit Sub skips the cursor reset after the Try block, so the cursor is restored
                ' here before returning.
                Me.Cursor = Cursors.Default
                MsgBox(ex.Message)
                Exit Sub
            End Try
            Me.Cursor = Cursors.Default
        End If

    End Sub

    Private Sub ListBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox2.SelectedIndexChanged

    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        ' A count is run only when there is search text and a table is selected; otherwise the
        ' label shows zero without a query.
        If Trim(TextBox2.Text) <> "" AndAlso ListBox4.SelectedItem IsNot Nothing Then
            edittablename = ListBox4.SelectedItem.ToString
            DataGridView2.Refresh()
            Me.Cursor = Cursors.WaitCursor
            ' When phasequery ends in an open "like '%" clause, the typed text with quotes doubled
            ' and a closing "%'" completes it. Typing O'Ne gives like '%O''Ne%', a contains match.
            ' Without "like", the whole view is counted.
            If InStr(phasequery, "like") > 0 Then
                mastersql("Select count(*) from " & phasequery & Replace(Trim(TextBox2.Text), "'", "''") & "%'", "List2")
            Else
                Me.Cursor = Cursors.WaitCursor
                mastersql("Select count(*) from " & phasequery, "List2")
            End If

            ' The count query returns one row with one column, so the first cell holds the number.
            Label3.Text = dsMaster.Tables(0).Rows(0)(0).ToString & " record(s) found."
            Me.Cursor = Cursors.Default
        Else
            Label3.Text = " 0 record(s) found."
        End If
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        End
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        If ListBox4.SelectedItems.Count = 1 Then
            Me.Cursor = Cursors.WaitCursor
            ' With no column chosen the whole view is shown; with one column chosen, the search
            ' text is appended to phasequery. That step expects phasequery to end in an open like
            ' clause.
            If ListBox3.SelectedItems.Count = 0 Then
                edittablename = ListBox4.SelectedItem.ToString
                DataGridView2.Refresh()
                viewTable("Select * from " & phasequery, edittablename, DataGridView2)
                ' Viewing does not enable the save button; only an edit load does.
                Button5.Enabled = False

            ElseIf ListBox3.SelectedItems.Count = 1 Then
                edittablename = ListBox4.SelectedItem.ToString
                DataGridView2.Refresh()
                viewTable("Select * from " & phasequery & Replace(Trim(TextBox2.Text), "'", "''") & "%'", edittablename, DataGridView2)
                Button5.Enabled = False

            End If
            Me.Cursor = Cursors.Default
        Else
            MsgBox("Please select one tablename to edit.")
        End If
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        ' Both flags are cleared before any check, so they are reset even when the edit is
        ' refused.
        rowaddflag = False
        addflag = False
        If ListBox4.SelectedItems.Count = 1 Then
            ' InStr does a substring match on the list text, so any entry containing "Programs" or
            ' "Study Centres" cannot be edited from this tab.
            If InStr(ListBox4.Text, "Programs") > 0 Or InStr(ListBox4.Text, "Study Centres") > 0 Then
                MsgBox("sorry, to edit this table Please contact Ixretor.")
                Exit Sub
            End If
            Me.Cursor = Cursors.WaitCursor
            If ListBox3.SelectedItems.Count = 0 Then
                edittablename = ListBox4.SelectedItem.ToString
                DataGridView2.Refresh()
                editTable("Select * from " & phasequery, edittablename, DataGridView2)
                ' Save is enabled only after editTable has loaded rows, so Button5 cannot run
                ' before there is something to write back.
                Button5.Enabled = True

            ElseIf ListBox3.SelectedItems.Count = 1 Then
                edittablename = ListBox4.SelectedItem.ToString
                DataGridView3.Refresh()
                editTable("Select * from " & phasequery & Replace(Trim(TextBox2.Text), "'", "''") & "%'", edittablename, DataGridView2)
                Button5.Enabled = True

            End If
            Me.Cursor = Cursors.Default
        Else
            MsgBox("Please select one tablename to edit.")
        End If
    End Sub

    ''' <summary>
    ''' The Update call names the table that the last edit loaded into dsedit, so choosing another
    ''' entry in the list after loading does not change what is saved.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            ' Any exception from the update, such as a constraint violation, goes to
            ' errormessages, and the cursor is reset in both paths.
            daedit.Update(dsedit, dsedit.Tables(0).TableName)
            MsgBox("Successfully saved")
            DataGridView2.Refresh()
            ' Counts are taken after the refresh so they reflect the grid as saved.
            S4.Text = "Displaying " & DataGridView2.Rows.Count - 1 & " record(s)"
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            errormessages(ex)
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub TabPage3_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage3.Enter
        DG = DataGridView3
        ' Button9, the save button for this tab, stays disabled until an edit load enables it.
        Button9.Enabled = False
        S4.Text = ""
        phasequery = ""
        ListBox6.Items.Clear()
        ListBox6.Items.Add("Batch Details")
        ListBox6.Items.Add("Study Centres")
        ListBox6.Items.Add("Venues")
        ListBox6.Items.Add("BatchLot Detail")
    End Sub

    Private Sub ListBox6_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox6.LostFocus
        If Trim(ListBox6.Text) <> "" Then
            edittablename = ListBox6.SelectedItem.ToString
            DataGridView3.Refresh()
            ' The view name is built the same way as on the other tabs: "Batch Details" becomes
            ' "BatchDetailsv".
            phasequery = Replace(Trim(ListBox6.Text), " ", "") & "v"
        End If

    End Sub

    Private Sub ListBox6_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox6.SelectedIndexChanged
        If Trim(ListBox6.Text) <> "" Then
            ' A new table choice disables saving, because dsedit may still hold rows from the
            ' previous table.
            Button9.Enabled = False
            edittablename = ListBox6.SelectedItem.ToString
            Me.Cursor = Cursors.WaitCursor
            Dim cc As Integer
            Dim cr As Integer
            Try
                ListBox5.Items.Clear()
                ' This query has no "top" limit, and only the column names of the result are used
                ' to fill ListBox5.
                mastersql("Select * from " & Replace(Trim(ListBox6.Text), " ", "") & "v", "List5")
                Dim dt As DataTable = dsMaster.Tables(0)
                Dim dc As DataColumn
                cc = 0
                cr = 0
                For Each dc In dt.Columns
                    cc = cc + 1
                    ListBox5.Items.Add(dc.ColumnName)
                Next

            Catch ex As Exception
                Me.Cursor = Cursors.Default
                MsgBox(ex.Message)
                Exit Sub
            End Try
            Me.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub ListBox5_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox5.LostFocus
        If Trim(ListBox5.Text) <> "" Then
            edittablename = ListBox6.SelectedItem.ToString
            DataGridView3.Refresh()
            ' The clause is left open after '%, so a later step must append the search text and
            ' "%'". Column "Name" on "Batch Details" gives "BatchDetailsv  where [Name] like '%".
            ' The brackets allow column names that contain spaces.
            phasequery = Replace(Trim(ListBox6.Text), " ", "") & "v " & " where [" & Trim(ListBox5.Text) & "] like '%"

        Else
            ' When no column is chosen the search box is emptied, which also resets the count
            ' label to zero through its TextChanged handler.
            TextBox3.Text = ""
        End If
    End Sub

    Private Sub ListBox5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox5.SelectedIndexChanged

    End Sub

    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged
        ' Same counting rule as on the batch lot tab, but it reads this tab's list, search box and
        ' label.
        If Trim(TextBox3.Text) <> "" AndAlso ListBox6.SelectedItem IsNot Nothing Then
            edittablename = ListBox6.SelectedItem.ToString
            DataGridView3.Refresh()
            Me.Cursor = Cursors.WaitCursor
            If InStr(phasequery, "like") > 0 Then
                mastersql("Select count(*) from " & phasequery & Replace(Trim(TextBox3.Text), "'", "''") & "%'", "List7")
            Else
                Me.Cursor = Cursors.WaitCursor
                mastersql("Select count(*) from " & phasequery, "List7")
            End If

            Label13.Text = dsMaster.Tables(0).Rows(0)(0).ToString & " record(s) found."
            Me.Cursor = Cursors.Default
        Else
            Label13.Text = " 0 record(s) found."
        End If
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        End
    End Sub

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        ' Viewing always leaves saving disabled on this tab.
        Button9.Enabled = False
        If ListBox6.SelectedItems.Count = 1 Then
            Me.Cursor = Cursors.WaitCursor
            If ListBox5.SelectedItems.Count = 0 Then
                edittablename = ListBox6.SelectedItem.ToString
                DataGridView3.Refresh()
                viewTable("Select * from " & phasequery, edittablename, DataGridView3)

            ElseIf ListBox5.SelectedItems.Count = 1 Then
                edittablename = ListBox6.SelectedItem.ToString
                DataGridView3.Refresh()
                viewTable("Select * from " & phasequery & Replace(Trim(TextBox3.Text), "'", "''") & "%'", edittablename, DataGridView3)

            End If
            Me.Cursor = Cursors.Default
        Else
            MsgBox("Please select one tablename to edit.")
        End If
    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click

        If ListBox6.SelectedItems.Count = 1 Then
            ' The check uses edittablename, which holds the most recently selected entry from any
            ' list on the form, not necessarily ListBox6.
            If InStr(edittablename, "Study Centres") > 0 Or InStr(edittablename, "Programs") > 0 Then
                MsgBox("sorry, to edit this table Please contact Ixretor.")
                Exit Sub
            End If
            addflag = False
            ' addflag is cleared and save is enabled before the rows are loaded.
            Button9.Enabled = True
            Me.Cursor = Cursors.WaitCursor
            If ListBox5.SelectedItems.Count = 0 Then
                edittablename = ListBox6.SelectedItem.ToString
                DataGridView3.Refresh()
                editTable("Select * from " & phasequery, edittablename, DataGridView3)
                Button9.Enabled = True

            ElseIf ListBox5.SelectedItems.Count = 1 Then
                edittablename = ListBox6.SelectedItem.ToString
                DataGridView3.Refresh()
                editTable("Select * from " & phasequery & Replace(Trim(TextBox3.Text), "'", "''") & "%'", edittablename, DataGridView3)
                Button9.Enabled = True

            End If
            Me.Cursor = Cursors.Default
        Else
            MsgBox("Please select one tablename to edit.")
        End If
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Try
            ' Unlike the other save handlers, this one does not change the cursor or update the
            ' record count.
            daedit.Update(dsedit, dsedit.Tables(0).TableName)
            MsgBox("Successfully saved")
            DataGridView3.Refresh()
        Catch ex As Exception
            errormessages(ex)
        End Try
    End Sub

    Private Sub TabPage5_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage5.Enter
        ' DG is set to DataGridView5 for this tab; the column filter and count below also refresh
        ' that grid.
        DG = DataGridView5
        Button17.Enabled = False
        phasequery = ""
        ListBox10.Items.Clear()
        ListBox10.Items.Add("Batch Controls")
        ListBox10.Items.Add("Activities")
        ListBox10.Items.Add("Batch Lot Detail")
        ListBox10.Items.Add("Batch Details")

    End Sub

    Private Sub ListBox10_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox10.LostFocus
        If Trim(ListBox10.Text) <> "" Then
            edittablename = ListBox10.SelectedItem.ToString
            ' The exact, case-sensitive match disables Button19 only for "Batch Controls"; every
            ' other entry enables it.
            If edittablename = "Batch Controls" Then
                Button19.Enabled = False
            Else
                Button19.Enabled = True

            End If
            DataGridView4.Refresh()
            phasequery = Replace(Trim(ListBox10.Text), " ", "") & "v"
        End If
    End Sub

    Private Sub ListBox10_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox10.SelectedIndexChanged
        If Trim(ListBox10.Text) <> "" Then
            Button17.Enabled = False
            edittablename = ListBox10.SelectedItem.ToString
            Me.Cursor = Cursors.WaitCursor
            Dim cc As Integer
            Dim cr As Integer
            Try
                ListBox9.Items.Clear()
                ' As on the batch lot tab, one row is enough to list the view's columns in
                ' ListBox9.
                mastersql("Select top 1 * from " & Replace(Trim(ListBox10.Text), " ", "") & "v", "List9")
                Dim dt As DataTable = dsMaster.Tables(0)
                Dim dc As DataColumn
                cc = 0
                cr = 0
                For Each dc In dt.Columns
                    cc = cc + 1
                    ListBox9.Items.Add(dc.ColumnName)
                Next

            Catch ex As Exception
                Me.Cursor = Cursors.Default
                MsgBox(ex.Message)
                Exit Sub
            End Try
            Me.Cursor = Cursors.Default
        End If

    End Sub

    Private Sub ListBox9_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox9.LostFocus
        If Trim(ListBox9.Text) <> "" Then
            edittablename = ListBox10.SelectedItem.ToString
            DataGridView5.Refresh()
            ' Builds the same kind of open like clause as ListBox5 does, but from ListBox10 and
            ' ListBox9.
            phasequery = Replace(Trim(ListBox10.Text), " ", "") & "v " & " where [" & Trim(ListBox9.Text) & "] like '%"
        Else
            ' Emptying the search box resets the count label to zero through its TextChanged
            ' handler.
            TextBox5.Text = ""
        End If
    End Sub

    Private Sub ListBox9_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox9.SelectedIndexChanged

    End Sub

    Private Sub TextBox5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox5.TextChanged
        If Trim(TextBox5.Text) <> "" AndAlso ListBox10.SelectedItem IsNot Nothing Then
            edittablename = ListBox10.SelectedItem.ToString
            DataGridView5.Refresh()
            Me.Cursor = Cursors.WaitCursor
            ' The count runs the same way as on the other tabs and writes its result to Label21.
            If InStr(phasequery, "like") > 0 Then
                mastersql("Select count(*) from " & phasequery & Replace(Trim(TextBox5.Text), "'", "''") & "%'", "List10")
            Else
                Me.Cursor = Cursors.WaitCursor
                mastersql("Select count(*) from " & phasequery, "List10")

            End If

            Label21.Text = dsMaster.Tables(0).Rows(0)(0).ToString & " record(s) found."
            Me.Cursor = Cursors.Default
        Else
            Label21.Text = " 0 record(s) found."
        End If
    End Sub

    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click
        End
    End Sub

End Class
