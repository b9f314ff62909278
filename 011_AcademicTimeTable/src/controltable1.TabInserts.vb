' Windows Forms handlers that add single rows to SQL Server views and fill drop-down lists from
' them. Clicking a combo box fills its list through Loadcontrol, using a query filtered by the
' boxes before it, so choices cascade (class, then subject code, then topic lot, then phase name,
' then phase plan lot). Each Button*_Click handler loads a view through clientsql3 into dsClient3,
' fills a new row from the form's fields in column order and writes it back with daClient3.Update.
' The menu handlers set the shared edittablename and phasequery fields, hide every tab, list the
' chosen view's columns and then show the one tab that edits it.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine


Partial Public Class controltable1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Doubles each single quote so the value can be placed between quotes in a SQL literal, e.g.
    ''' O'Neil becomes O''Neil; every handler that builds a filter from user text passes the text
    ''' through this first.
    ''' </summary>
    Private Function EscapeSqlValue(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function

    ''' <summary>
    ''' The button is disabled while the insert runs so a second click cannot queue a duplicate
    ''' insert; it is enabled again whether the insert succeeds or fails.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Button8.Enabled = False
        Try
            ' The rows this query returns are never read; the view is loaded only so that table 0
            ' has the view's columns for the new row and the adapter has a select command to build
            ' an INSERT from.
            clientsql3("Select * from topicsv where [concept code]='1234'", "f1")
            ' The command builder must exist before Update, because it creates the INSERT command
            ' from the adapter's select command when Update runs.
            cbc3 = New SqlClient.SqlCommandBuilder(daClient3)
            dsrClient3 = dsClient3.Tables(0).NewRow
            ' Values go in by column position, so they must follow the column order of topicsv;
            ' reordering that view's columns would put each text into the wrong field.
            dsrClient3.Item(0) = Trim(cclass.Text)
            dsrClient3.Item(1) = Trim(clevel.Text)
            dsrClient3.Item(2) = Trim(csccode.Text)
            dsrClient3.Item(3) = Trim(cplot.Text)
            dsrClient3.Item(4) = Trim(ctpdesc.Text)
            dsrClient3.Item(5) = Trim(cconceptcode.Text)
            dsrClient3.Item(6) = Trim(clinkprev.Text)

            dsClient3.Tables(0).Rows.Add(dsrClient3)

            ' Update sends an INSERT only for the row just added, since that is the only row in
            ' the table with Added state.
            daClient3.Update(dsClient3, "f1")

            MsgBox("Inserted.")
        Catch ex As Exception
            ' On failure the whole exception text is shown, which includes the SQL Server message,
            ' e.g. a key or constraint violation.
            MsgBox(ex.ToString)
            Button8.Enabled = True
        End Try
        Button8.Enabled = True
    End Sub

    Private Sub cclass1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cclass1.Click
        ' The class values are converted to int in the query so they sort by number (2 before 10)
        ' rather than as text (10 before 2).
        Loadcontrol("Select distinct convert(int,[class]) from phaseplancodev  order by convert(int,[class])", "l3", cclass1)

    End Sub

    Private Sub cclass1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cclass1.SelectedIndexChanged

    End Sub

    Private Sub csccode1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles csccode1.Click
        ' Only the box just before this one is checked; the class is also the first filter for
        ' every box further down the chain.
        If Trim(cclass1.Text) <> "" Then
            Loadcontrol("select distinct [subject code] from  phaseplancodev where class='" & EscapeSqlValue(Trim(cclass1.Text)) & "'", "l4", csccode1)
        Else
            MsgBox("Please selet the class first.")
        End If
    End Sub

    Private Sub csccode1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles csccode1.SelectedIndexChanged
    End Sub

    Private Sub cplot1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cplot1.Click
        If Trim(csccode1.Text) <> "" Then
            ' Each further box in the chain adds one more equality filter, so the list shows only
            ' values that fit every choice already made.
            Loadcontrol("select distinct [topic lot] from  phaseplancodev where class='" & EscapeSqlValue(Trim(cclass1.Text)) & "' and  [subject code]='" & EscapeSqlValue(Trim(csccode1.Text)) & "'", "l4", cplot1)
        Else
            MsgBox("Please fill in the above details first.")
        End If
    End Sub

    Private Sub cplot1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cplot1.SelectedIndexChanged

    End Sub

    Private Sub cpname_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cpname.Click
        If Trim(cplot1.Text) <> "" Then
            Loadcontrol("select distinct [phase name] from  phaseplancodev where class='" & EscapeSqlValue(Trim(cclass1.Text)) & "' and  [subject code]='" & EscapeSqlValue(Trim(csccode1.Text)) & "' and [topic lot]='" & EscapeSqlValue(Trim(cplot1.Text)) & "'", "l4", cpname)
        Else
            MsgBox("Please fill in the above details first.")
        End If
    End Sub

    Private Sub cpname_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cpname.SelectedIndexChanged

    End Sub

    Private Sub cpplot1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cpplot1.Click
        If Trim(cpname.Text) <> "" Then
            ' The last link of the chain filters on all four earlier choices; changing any earlier
            ' box does not clear this list until it is clicked again.
            Loadcontrol("select distinct [phase plan lot] from  phaseplancodev where class='" & EscapeSqlValue(Trim(cclass1.Text)) & "' and  [subject code]='" & EscapeSqlValue(Trim(csccode1.Text)) & "' and [topic lot]='" & EscapeSqlValue(Trim(cplot1.Text)) & "' and [phase name]='" & EscapeSqlValue(Trim(cpname.Text)) & "'", "l4", cpplot1)
        Else
            MsgBox("Please fill in the above details first.")
        End If
    End Sub

    Private Sub cpplot1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cpplot1.SelectedIndexChanged

    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        Button10.Enabled = False
        Try
            ' As in Button8_Click, the query only supplies the column layout of phaseplancodev;
            ' the new row's six values follow that view's column order.
            clientsql3("Select * from phaseplancodev where [phase plan lot]='123456'", "f1")
            cbc3 = New SqlClient.SqlCommandBuilder(daClient3)
            dsrClient3 = dsClient3.Tables(0).NewRow
            dsrClient3.Item(0) = Trim(cclass1.Text)
            dsrClient3.Item(1) = Trim(cpname.Text)
            dsrClient3.Item(2) = Trim(cplot1.Text)
            dsrClient3.Item(3) = Trim(cpplot1.Text)
            dsrClient3.Item(4) = Trim(csccode1.Text)
            dsrClient3.Item(5) = Trim(tnoh.Text)

            dsClient3.Tables(0).Rows.Add(dsrClient3)

            daClient3.Update(dsClient3, "f1")

            MsgBox("Inserted.")
        Catch ex As Exception
            MsgBox(ex.ToString)
            Button10.Enabled = True
        End Try
        Button10.Enabled = True
    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        Button11.Enabled = False
        ' The visible group box decides which view gets the row: with GroupBox21 shown a slot is
        ' added to slotv, otherwise a slot lot is added to slotlotv.
        If GroupBox21.Visible = True Then
            Try
                ' The rows matching this centre and slot code are loaded into the table but not
                ' checked, so an existing slot with the same code does not stop the insert here.
                clientsql3("Select * from slotv where [study centre code]='" & EscapeSqlValue(lstudy3.Text) & "' and [slot code]='" & EscapeSqlValue(Trim(cslotcode3.Text)) & "'", "f1")
                cbc3 = New SqlClient.SqlCommandBuilder(daClient3)
                dsrClient3 = dsClient3.Tables(0).NewRow
                ' The study centre text is stored as it is, while the other fields are trimmed.
                dsrClient3.Item(0) = lstudy3.Text
                dsrClient3.Item(1) = Trim(cdaycode.Text)
                If dtp8.Text <> "" Then
                    ' The picker text is parsed and stored as 24-hour hours and minutes, so a time
                    ' shown as 2:30 PM is saved as 14:30; an empty picker leaves the column at the
                    ' new row's default.
                    dsrClient3.Item(2) = Convert.ToDateTime(dtp8.Text).ToString("HH:mm")
                End If
                If dtp9.Text <> "" Then
                    dsrClient3.Item(3) = Convert.ToDateTime(dtp9.Text).ToString("HH:mm")
                End If

                dsrClient3.Item(4) = Trim(cslotcode3.Text)

                dsClient3.Tables(0).Rows.Add(dsrClient3)

                daClient3.Update(dsClient3, "f1")

                MsgBox("Inserted.")
            Catch ex As Exception
                MsgBox(ex.ToString)
                Button11.Enabled = True
            End Try

        Else
            Try
                ' This branch stores three columns: centre, slot lot and the ComboBox1 text, in
                ' slotlotv column order.
                clientsql3("Select * from slotlotv where [study centre code]='" & EscapeSqlValue(Label74.Text) & "' and [slot lot]='" & EscapeSqlValue(Trim(cslotlot3.Text)) & "'", "f1")
                cbc3 = New SqlClient.SqlCommandBuilder(daClient3)
                dsrClient3 = dsClient3.Tables(0).NewRow
                dsrClient3.Item(0) = Label74.Text
                dsrClient3.Item(1) = Trim(cslotlot3.Text)
                dsrClient3.Item(2) = Trim(ComboBox1.Text)
                dsClient3.Tables(0).Rows.Add(dsrClient3)

                daClient3.Update(dsClient3, "f1")

                MsgBox("Inserted.")
            Catch ex As Exception
                MsgBox(ex.ToString)
                Button11.Enabled = True
            End Try
        End If
        Button11.Enabled = True

    End Sub

    Private Sub cdaycode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cdaycode.Click
        Loadcontrol("Select distinct [day code] from slotv  order by [day code]", "l3", cdaycode)
    End Sub

    Private Sub cdaycode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cdaycode.SelectedIndexChanged

    End Sub

    Private Sub cslotlot3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cslotlot3.Click

    End Sub

    Private Sub cslotlot3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cslotlot3.SelectedIndexChanged

    End Sub

    Private Sub cslotcode3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cslotcode3.Click

    End Sub

    Private Sub cslotcode3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cslotcode3.SelectedIndexChanged

    End Sub

    Private Sub cvenue1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cvenue1.Click
        Loadcontrol("Select distinct [venue] from venuesv  order by [venue]", "l3", cvenue1)
    End Sub

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        Button12.Enabled = False
        Try
            ' Loading the venues of one centre only sets the table shape; the new venue is stored
            ' under the centre shown in lstudy4.
            clientsql3("Select * from venuesv where [study centre code]='" & EscapeSqlValue(lstudy4.Text) & "'", "f1")
            cbc3 = New SqlClient.SqlCommandBuilder(daClient3)
            dsrClient3 = dsClient3.Tables(0).NewRow
            dsrClient3.Item(0) = lstudy4.Text
            dsrClient3.Item(1) = Trim(cvenue1.Text)

            dsClient3.Tables(0).Rows.Add(dsrClient3)

            daClient3.Update(dsClient3, "f1")

            MsgBox("Inserted.")
        Catch ex As Exception
            MsgBox(ex.ToString)
            Button12.Enabled = True
        End Try
        Button12.Enabled = True
    End Sub

    Private Sub csname_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles csname.Click
        Loadcontrol("Select distinct [name of the subject] from subjectsv  order by [name of the subject]", "l3", csname)
    End Sub

    Private Sub csname_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles csname.SelectedIndexChanged

    End Sub

    Private Sub csccode2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles csccode2.Click
        If Trim(csname.Text) <> "" Then
            Loadcontrol("select distinct [subject code] from  subjectsv where [name of the subject]='" & EscapeSqlValue(Trim(csname.Text)) & "'", "l4", csccode2)
        Else
            MsgBox("Please selet the previous items first.")
        End If
    End Sub

    Private Sub csccode2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles csccode2.SelectedIndexChanged

    End Sub

    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        Button13.Enabled = False
        Try
            ' Without a filter this loads the whole subjects view just to get its columns, so the
            ' cost grows with the view's size.
            clientsql3("Select * from subjectsv ", "f1")
            cbc3 = New SqlClient.SqlCommandBuilder(daClient3)
            dsrClient3 = dsClient3.Tables(0).NewRow
            dsrClient3.Item(0) = Trim(csname.Text)
            dsrClient3.Item(1) = Trim(csccode2.Text)
            dsClient3.Tables(0).Rows.Add(dsrClient3)

            daClient3.Update(dsClient3, "f1")

            MsgBox("Inserted.")
        Catch ex As Exception
            MsgBox(ex.ToString)
            Button13.Enabled = True
        End Try
        Button13.Enabled = True
    End Sub

    Private Sub cpname1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cpname1.Click
        Loadcontrol("Select distinct [phase name] from phasenamesv  order by [phase name]", "l3", cpname1)
    End Sub

    Private Sub cpname1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cpname1.SelectedIndexChanged

    End Sub

    Private Sub cseq_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cseq.Click
        If Trim(cpname1.Text) <> "" Then
            ' The sequence list shows only the sequences already stored for the chosen phase name.
            Loadcontrol("select distinct [Phase sequence] from  phasenamesv where [phase name]='" & EscapeSqlValue(Trim(cpname1.Text)) & "'", "l4", cseq)
        Else
            MsgBox("Please selet the previous item first.")
        End If
    End Sub

    Private Sub cseq_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cseq.SelectedIndexChanged

    End Sub

    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        Button14.Enabled = False
        Try
            ' Like Button13_Click, this loads the whole view and uses only its column layout for
            ' the two-column row.
            clientsql3("Select * from phasenamesv ", "f1")
            cbc3 = New SqlClient.SqlCommandBuilder(daClient3)
            dsrClient3 = dsClient3.Tables(0).NewRow
            dsrClient3.Item(0) = Trim(cpname1.Text)
            dsrClient3.Item(1) = Trim(cseq.Text)
            dsClient3.Tables(0).Rows.Add(dsrClient3)

            daClient3.Update(dsClient3, "f1")

            MsgBox("Inserted.")
        Catch ex As Exception
            MsgBox(ex.ToString)
            Button14.Enabled = True
        End Try
        Button14.Enabled = True
    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles teid.TextChanged

    End Sub

    Private Sub cecat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cecat.Click
        ' The category list comes from values already present in staff records, so a category
        ' appears only after a staff row uses it.
        Loadcontrol("select distinct [Employee Category] from  staffdetailsv", "l4", cecat)
    End Sub

    Private Sub cecat_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cecat.SelectedIndexChanged

    End Sub

    Private Sub cerep_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cerep.Click
        Loadcontrol("select distinct [Study centre code] from  studycentresv", "l4", cerep)
    End Sub

    Private Sub cerep_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cerep.SelectedIndexChanged

    End Sub

    Private Sub cdbelong_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cdbelong.Click
        Loadcontrol("select distinct [Department belongs to] from  staffdetailsv", "l4", cdbelong)
    End Sub

    Private Sub cdbelong_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cdbelong.SelectedIndexChanged

    End Sub

    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        Button15.Enabled = False
        Try
            ' The query is filtered by the employee id being added, but its rows are not checked,
            ' so a duplicate id is rejected only if the database itself forbids it.
            clientsql3("Select * from staffdetailsv where [employee id]='" & EscapeSqlValue(Trim(teid.Text)) & "'", "f1")
            cbc3 = New SqlClient.SqlCommandBuilder(daClient3)
            dsrClient3 = dsClient3.Tables(0).NewRow
            ' The seven values follow the column order of staffdetailsv, starting with the
            ' employee code and then the employee id.
            dsrClient3.Item(0) = Trim(tecode.Text)
            dsrClient3.Item(1) = Trim(teid.Text)
            dsrClient3.Item(2) = Trim(tename.Text)
            dsrClient3.Item(3) = Trim(cecat.Text)
            dsrClient3.Item(4) = Trim(cerep.Text)
            dsrClient3.Item(5) = Trim(cdbelong.Text)
            dsrClient3.Item(6) = Trim(tclasses.Text)

            dsClient3.Tables(0).Rows.Add(dsrClient3)

            daClient3.Update(dsClient3, "f1")

            MsgBox("Inserted.")
        Catch ex As Exception
            MsgBox(ex.ToString)
            Button15.Enabled = True
        End Try
        Button15.Enabled = True
    End Sub

    Private Sub tecode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tecode.TextChanged

    End Sub

    Private Sub Label58_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label58.Click

    End Sub

    Private Sub GroupBox15_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox15.Enter

    End Sub

    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged

    End Sub

    Private Sub dtp11_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtp11.ValueChanged
        ' Once a date is picked the picker shows the long date format; Button16_Click later parses
        ' this displayed text with Convert.ToDateTime, which reads it by the current culture.
        dtp11.Format = DateTimePickerFormat.Long
    End Sub

    Private Sub cbcode2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbcode2.Click
        ' Batches are limited to the study centre shown in lstudy5, the same centre the faculty
        ' row is stored under.
        Loadcontrol("Select distinct [batch code] from batchdetailsv where [study centre code]='" & EscapeSqlValue(lstudy5.Text) & "' order by [batch code]", "l3", cbcode2)
    End Sub

    Private Sub cbcode2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbcode2.SelectedIndexChanged

    End Sub

    Private Sub csub2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles csub2.Click
        Loadcontrol("Select distinct [subject code] from subjectsv  order by [subject code]", "l3", csub2)
    End Sub

    Private Sub csub2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles csub2.SelectedIndexChanged

    End Sub

    Private Sub ceid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ceid.Click
        ' Employees are limited to staff whose reporting centre is the centre in lstudy5.
        Loadcontrol("Select distinct [Employee id] from staffdetailsv where [reporting centre]='" & EscapeSqlValue(lstudy5.Text) & "' order by [employee id]", "l3", ceid)
    End Sub

    Private Sub ceid_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ceid.SelectedIndexChanged

    End Sub

    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        Button16.Enabled = False
        Try
            clientsql3("Select * from facultybatchassociationv where [employee code]='" & EscapeSqlValue(Trim(ceid.Text)) & "'", "f1")
            cbc3 = New SqlClient.SqlCommandBuilder(daClient3)
            dsrClient3 = dsClient3.Tables(0).NewRow
            ' Column 0 is not assigned, so it keeps the value a new row gets by default; the rest
            ' follow facultybatchassociationv column order from column 1.
            dsrClient3.Item(1) = Trim(lstudy5.Text)
            dsrClient3.Item(2) = Trim(cbcode2.Text)
            dsrClient3.Item(3) = Trim(csub2.Text)
            dsrClient3.Item(4) = Trim(ceid.Text)

            If Trim(dtp10.Text) <> "" Then
                ' Dates are stored as text with a four-digit year, then two-digit month and day,
                ' so they sort in date order; an empty picker leaves the column at its default.
                dsrClient3.Item(5) = Convert.ToDateTime(dtp10.Text).ToString("yyyy-MM-dd")
            End If
            If Trim(dtp11.Text) <> "" Then
                dsrClient3.Item(6) = Convert.ToDateTime(dtp11.Text).ToString("yyyy-MM-dd")
            End If

            dsrClient3.Item(7) = Trim(tchange.Text)
            dsrClient3.Item(8) = Trim(tclasses1.Text)

            dsClient3.Tables(0).Rows.Add(dsrClient3)

            daClient3.Update(dsClient3, "f1")

            MsgBox("Inserted.")
        Catch ex As Exception
            MsgBox(ex.ToString)
            Button16.Enabled = True
        End Try
        Button16.Enabled = True
    End Sub

    Private Sub cacode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cacode.Click

        ' Activity codes and names are both listed per study centre from the same view, so the two
        ' boxes show values only from that centre.
        Loadcontrol("Select distinct [Activity code] from activitiesv  where [study centre code]='" & EscapeSqlValue(lstudy6.Text) & "' order by [activity code]", "l3", cacode)
    End Sub

    Private Sub cacode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cacode.SelectedIndexChanged

    End Sub

    Private Sub caname_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles caname.Click

        Loadcontrol("Select distinct [Activity] from activitiesv  where [study centre code]='" & EscapeSqlValue(lstudy6.Text) & "' order by [activity]", "l3", caname)
    End Sub



    Private Sub caname_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles caname.SelectedIndexChanged

    End Sub

    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        Button17.Enabled = False
        Try
            ' Loaded rows for this centre and activity code are not read; the new row takes the
            ' centre, code and activity name in column order.
            clientsql3("Select * from activitiesv where [study centre code]='" & EscapeSqlValue(lstudy6.Text) & "' and [activity code]='" & EscapeSqlValue(Trim(cacode.Text)) & "'", "f1")
            cbc3 = New SqlClient.SqlCommandBuilder(daClient3)
            dsrClient3 = dsClient3.Tables(0).NewRow
            dsrClient3.Item(0) = lstudy6.Text
            dsrClient3.Item(1) = Trim(cacode.Text)
            dsrClient3.Item(2) = Trim(caname.Text)

            dsClient3.Tables(0).Rows.Add(dsrClient3)

            daClient3.Update(dsClient3, "f1")

            MsgBox("Inserted.")
        Catch ex As Exception
            MsgBox(ex.ToString)
            Button17.Enabled = True
        End Try
        Button17.Enabled = True
    End Sub
    Private Sub removetabs()
        ' Every edit tab is taken off the control; each menu handler calls this first and then
        ' adds back only the tab for the chosen table.
        TabControl1.TabPages.Remove(TabPage1)
        TabControl1.TabPages.Remove(TabPage2)
        TabControl1.TabPages.Remove(TabPage3)
        TabControl1.TabPages.Remove(TabPage4)
        TabControl1.TabPages.Remove(TabPage5)
        TabControl1.TabPages.Remove(TabPage6)
        TabControl1.TabPages.Remove(TabPage7)
        TabControl1.TabPages.Remove(TabPage8)
        TabControl1.TabPages.Remove(TabPage9)
        TabControl1.TabPages.Remove(TabPage10)
        TabControl1.TabPages.Remove(TabPage11)
        TabControl1.TabPages.Remove(TabPage12)
    End Sub
    ''' <summary>
    ''' Reads the shared edittablename, so callers must set it first; it lists the chosen view's
    ''' column names in ListBox2.
    ''' </summary>
    Private Sub changetable()

        Dim col As DataColumn
        Dim dt As DataTable
        S5.Text = edittablename
        paintedtable = edittablename
        DataGridView1.Refresh()
        Dim colCount As Integer
        Me.Cursor = Cursors.WaitCursor
        Try
            ListBox2.Items.Clear()
            ' The view name is the table name with spaces removed plus "v", e.g. "Phase Names"
            ' becomes PhaseNamesv; top 1 keeps the query small, since only the column names are
            ' needed.
            ttc1.mastersql("Select top 1 * from " & Replace(Trim(edittablename), " ", "") & "v ", "List1")
            dt = ttc1.dsMaster.Tables(0)

            colCount = 0
            Dim count As Integer = 0
            ' Column names are added in the view's column order, the same order the insert
            ' handlers rely on when they fill rows by position.
            For Each col In dt.Columns
                colCount += 1
                ListBox2.Items.Add(col.ColumnName)
            Next
        Catch e As Exception
            ' The cursor is reset before the message box so the wait cursor does not stay on while
            ' the error is shown, and the method stops without touching the list further.
            Me.Cursor = Cursors.Default
            MsgBox(e.Message)
            Exit Sub
        End Try
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub StudyCentresToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StudyCentresToolStripMenuItem.Click
        ' Study centres is the only choice here that sets sccodeapplicable to True; the others set
        ' it False.
        sccodeapplicable = True
        edittablename = "Studycentres"
        ' phasequery is built by the same rule as the view name in changetable, and keeps a
        ' trailing space so more query text can be joined after it.
        phasequery = Replace(Trim(edittablename), " ", "") & "v "
        ' No tab is added back after this, so for study centres the tab control is left empty and
        ' only the column list is filled.
        removetabs()
        changetable()


    End Sub


    Private Sub SubjectsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SubjectsToolStripMenuItem.Click
        sccodeapplicable = False
        edittablename = "Subjects"
        phasequery = Replace(Trim(edittablename), " ", "") & "v "
        removetabs()
        changetable()
        ' Tabs are shown again only after changetable succeeds or returns; the subjects tab is
        ' added at the end of the now empty tab collection.
        TabControl1.TabPages.Add(TabPage11)
    End Sub

    Private Sub PhaseNamesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PhaseNamesToolStripMenuItem.Click
        sccodeapplicable = False
        edittablename = "Phase Names"
        phasequery = Replace(Trim(edittablename), " ", "") & "v "
        removetabs()
        changetable()
        ' The phase names tab is added back so its combo boxes and Button14 can insert into
        ' phasenamesv.
        TabControl1.TabPages.Add(TabPage1)
    End Sub
End Class
