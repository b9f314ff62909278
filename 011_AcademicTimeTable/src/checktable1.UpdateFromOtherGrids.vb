' Lets the user take the value in the focused cell of one of two grids and open, in dgupdate, the
' first related table that contains that value, so the record can be edited. Button20 reads
' dgbatch2 and Button21 reads dgbatch3. The first checked entry of CheckedListBox1 chooses a chain
' of views to try. Each step runs its query through clientsql6 and moves on to the next view when
' the first table of dsClient6 comes back empty. The last query tried and its table label then go
' to editTable5, and the label is kept in the form-level updatetablename. Menu handlers at the end
' open other forms, some after setting a table name and a study-centre flag in shared modules.
Partial Public Class checktable1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Doubles every single quote so the text can sit inside a '...' literal in the SQL strings
    ''' built below; for example St. Mary's becomes St. Mary''s. The argument is turned into text
    ''' with Convert.ToString first, so numeric and other cell values can be passed as they are.
    ''' </summary>
    Private Function SqlValue(ByVal value As Object) As String
        Return Replace(Convert.ToString(value), "'", "''")
    End Function

    ''' <summary>
    ''' Starts from the focused cell of dgbatch2, whichever column it is in, and looks for rows that
    ''' reference its value. Button31 is disabled and both labels are cleared first, so neither
    ''' reflects an earlier lookup while this one runs.
    ''' </summary>
    Private Sub Button20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button20.Click
        Button31.Enabled = False
        lupdate.Text = ""
        Lupdate1.Text = ""
        ' Declared as Object but only ever holds query text; it keeps the last query built, which
        ' is the one editTable5 receives.
        Dim sqlst As Object = ""
        ' Only the first checked item picks the lookup. With nothing checked no lookup runs.
        ' Button31 stays disabled when that item has no case below.
        If CheckedListBox1.CheckedItems.Count = 0 Then Exit Sub
        Select Case CheckedListBox1.CheckedItems(0)
            ' Tries three views in order, each filtered by the current study centre code and the
            ' batch lot. With a lot value B1, any rows in batchdetailsv mean Batchdetails is
            ' edited. If there are none, batchcontrolsv is tried under the label Calendar. If that
            ' is also empty, the batchlotdetailv query goes to editTable5 without a row check of
            ' its own.
            Case "Batchlot"
                remtabs1()
                TabControl1.TabPages.Add(TabPage10)
                Me.Cursor = Cursors.WaitCursor
                ' With an empty grid no query runs and lupdate stays blank, yet Button31 is still
                ' enabled after the If.
                If dgbatch2.RowCount > 0 Then
                    updatetablename = "Batchdetails"
                    ' updatetablename is assigned together with each query, so the label shown in
                    ' lupdate and the table passed to editTable5 always belong to the query that
                    ' was chosen.
                    sqlst = "select * from batchdetailsv where [study centre code]='" + SqlValue(main.sccode.Text) + "' and [batch lot]='" & SqlValue(dgbatch2.CurrentCell.Value) & "'"
                    clientsql6(sqlst, "sa1")
                    ' The row count is read from dsClient6 straight after clientsql6, so this
                    ' fallback relies on clientsql6 replacing dsClient6's contents with the result
                    ' of the query just run.
                    If dsClient6.Tables(0).Rows.Count = 0 Then
                        updatetablename = "Calendar"
                        sqlst = "select * from batchcontrolsv where [study centre code]='" + SqlValue(main.sccode.Text) + "' and [batch lot]='" & SqlValue(dgbatch2.CurrentCell.Value) & "'"
                        clientsql6(sqlst, "sa1")
                        If dsClient6.Tables(0).Rows.Count = 0 Then
                            updatetablename = "Batchlot"
                            sqlst = "select * from batchlotdetailv where [study centre code]='" + SqlValue(main.sccode.Text) + "' and [batch lot]='" & SqlValue(dgbatch2.CurrentCell.Value) & "'"
                        End If
                    End If


                    ' Receives the last query tried, its table label and the target grid dgupdate.
                    editTable5(sqlst, updatetablename, dgupdate)
                    lupdate.Text = "You are editing " & updatetablename & " table"
                End If
                ' Sits outside the RowCount check, so the cursor is restored whether or not a
                ' lookup ran.
                Me.Cursor = Cursors.Default
                Button31.Enabled = True
            ' Two-step chain: faculty-batch associations for this batch code in the current study
            ' centre, then batch details. The second query runs through clientsql6, but its row
            ' count is not checked, so an empty result is still opened for editing.
            Case "Batchcode"
                remtabs1()
                TabControl1.TabPages.Add(TabPage10)
                Me.Cursor = Cursors.WaitCursor
                If dgbatch2.RowCount > 0 Then
                    updatetablename = "Facultybatchassociation"
                    sqlst = "select * from facultybatchassociationv where [study centre code]='" + SqlValue(main.sccode.Text) + "'  and [batch code]='" & SqlValue(dgbatch2.CurrentCell.Value) & "'"
                    clientsql6(sqlst, "sa1")
                    If dsClient6.Tables(0).Rows.Count = 0 Then
                        updatetablename = "Batchdetails"
                        sqlst = "select * from batchdetailsv where [study centre code]='" + SqlValue(main.sccode.Text) + "' and [batch code]='" & SqlValue(dgbatch2.CurrentCell.Value) & "'"
                        clientsql6(sqlst, "sa1")

                    End If
                    editTable5(sqlst, updatetablename, dgupdate)
                    lupdate.Text = "You are editing " & updatetablename & " table"
                End If
                Me.Cursor = Cursors.Default
                Button31.Enabled = True
            ' Phase plan codes, then topics, for the class value; neither view is filtered by
            ' study centre. When both are empty, the Programs table is searched by its eligibility
            ' instead.
            Case "Class"
                remtabs1()
                TabControl1.TabPages.Add(TabPage10)
                Me.Cursor = Cursors.WaitCursor
                If dgbatch2.RowCount > 0 Then
                    updatetablename = "Phaseplancode"
                    sqlst = "select * from Phaseplancodev where class='" & SqlValue(dgbatch2.CurrentCell.Value) & "'"
                    clientsql6(sqlst, "sa1")

                    If dsClient6.Tables(0).Rows.Count = 0 Then
                        updatetablename = "Topics"
                        sqlst = "select * from topicsv where class='" & SqlValue(dgbatch2.CurrentCell.Value) & "'"
                        clientsql6(sqlst, "sa1")

                        If dsClient6.Tables(0).Rows.Count = 0 Then
                            updatetablename = "Programs"
                            ' Eligibility is turned into a number on the server: 'th' is stripped
                            ' and '12 Pass' becomes 13. So '10th' reads as 10 and '12 Pass' as 13,
                            ' which is then compared with the class value. An eligibility or class
                            ' value that does not reduce to a whole number makes the conversion
                            ' fail in SQL Server.
                            sqlst = "select * from programs where convert(int,replace(replace(eligibility,'th',''),'12 Pass','13'))='" & SqlValue(dgbatch2.CurrentCell.Value) & "'"
                            ' Programs rows reached through a class are for viewing only: the grid
                            ' is made read-only and row deletion is turned off.
                            dgupdate.ReadOnly = True

                            dgupdate.AllowUserToDeleteRows = False


                        End If
                    End If

                    editTable5(sqlst, updatetablename, dgupdate)
                    ' The same two settings are applied again after editTable5, so the grid ends
                    ' up read-only whatever editTable5 did to those properties.
                    If updatetablename = "Programs" Then

                        dgupdate.ReadOnly = True

                        dgupdate.AllowUserToDeleteRows = False
                    End If
                    lupdate.Text = "You are editing " & updatetablename & " table"



                End If
                Me.Cursor = Cursors.Default
                Button31.Enabled = True
            ' Phase plan codes that use this phase name are preferred; only when there are none is
            ' the phase names view itself opened.
            Case "Phasename"
                remtabs1()
                TabControl1.TabPages.Add(TabPage10)
                Me.Cursor = Cursors.WaitCursor
                If dgbatch2.RowCount > 0 Then
                    updatetablename = "Phaseplancode"
                    sqlst = "select * from Phaseplancodev where [Phase name]='" & SqlValue(dgbatch2.CurrentCell.Value) & "'"
                    clientsql6(sqlst, "sa1")

                    If dsClient6.Tables(0).Rows.Count = 0 Then
                        updatetablename = "Phasename"
                        sqlst = "select * from phasenamesv where [Phase name]='" & SqlValue(dgbatch2.CurrentCell.Value) & "'"
                        clientsql6(sqlst, "sa1")
                    End If
                    editTable5(sqlst, updatetablename, dgupdate)
                    lupdate.Text = "You are editing " & updatetablename & " table"

                End If
                Me.Cursor = Cursors.Default
                Button31.Enabled = True
            ' Phaseplancodev is searched across all study centres. The fallback, batchlotdetailv,
            ' is limited to the current study centre and labelled Batchlotdetail.
            Case "Phaseplanlot"
                remtabs1()
                TabControl1.TabPages.Add(TabPage10)
                Me.Cursor = Cursors.WaitCursor
                If dgbatch2.RowCount > 0 Then
                    updatetablename = "Phaseplancode"
                    sqlst = "select * from Phaseplancodev where [Phase plan lot]='" & SqlValue(dgbatch2.CurrentCell.Value) & "'"
                    clientsql6(sqlst, "sa1")

                    If dsClient6.Tables(0).Rows.Count = 0 Then
                        updatetablename = "Batchlotdetail"
                        sqlst = "select * from batchlotdetailv where [study centre code]='" + SqlValue(main.sccode.Text) + "' and [phase plan lot]='" & SqlValue(dgbatch2.CurrentCell.Value) & "'"
                        clientsql6(sqlst, "sa1")

                    End If

                    editTable5(sqlst, updatetablename, dgupdate)
                    lupdate.Text = "You are editing " & updatetablename & " table"


                End If
                Me.Cursor = Cursors.Default
                Button31.Enabled = True
            ' Programs is matched by code across all study centres; if no program matches, batch
            ' lot details in the current study centre are opened instead.
            Case "Programcode"
                remtabs1()
                TabControl1.TabPages.Add(TabPage10)
                Me.Cursor = Cursors.WaitCursor
                If dgbatch2.RowCount > 0 Then
                    updatetablename = "Programs"
                    sqlst = "select * from programs where [Programcode]='" & SqlValue(dgbatch2.CurrentCell.Value) & "'"
                    clientsql6(sqlst, "sa1")

                    If dsClient6.Tables(0).Rows.Count = 0 Then
                        updatetablename = "Batchlotdetail"
                        sqlst = "select * from batchlotdetailv where [study centre code]='" + SqlValue(main.sccode.Text) + "' and [program code]='" & SqlValue(dgbatch2.CurrentCell.Value) & "'"
                        clientsql6(sqlst, "sa1")
                    End If
                    editTable5(sqlst, updatetablename, dgupdate)


                    ' The lock is applied after editTable5, and only when Programs itself matched;
                    ' the Batchlotdetail fallback stays editable as editTable5 left it.
                    If updatetablename = "Programs" Then

                        dgupdate.ReadOnly = True

                        dgupdate.AllowUserToDeleteRows = False
                    End If



                    lupdate.Text = "You are editing " & updatetablename & " table"


                End If
                Me.Cursor = Cursors.Default
                Button31.Enabled = True
            ' The label slotlot is paired with the slotsv view; the fallback searches batch lot
            ' details of the current study centre by slot lot.
            Case "Slotlot"
                remtabs1()
                TabControl1.TabPages.Add(TabPage10)
                Me.Cursor = Cursors.WaitCursor
                If dgbatch2.RowCount > 0 Then
                    updatetablename = "slotlot"
                    sqlst = "select * from slotsv where [study centre code]='" + SqlValue(main.sccode.Text) + "' and [slot lot]='" & SqlValue(dgbatch2.CurrentCell.Value) & "'"
                    clientsql6(sqlst, "sa1")

                    If dsClient6.Tables(0).Rows.Count = 0 Then
                        updatetablename = "Batchlotdetail"
                        sqlst = "select * from batchlotdetailv where [study centre code]='" + SqlValue(main.sccode.Text) + "' and [slot lot]='" & SqlValue(dgbatch2.CurrentCell.Value) & "'"
                        clientsql6(sqlst, "sa1")

                    End If
                    editTable5(sqlst, updatetablename, dgupdate)
                    lupdate.Text = "You are editing " & updatetablename & " table"


                End If
                Me.Cursor = Cursors.Default
                Button31.Enabled = True
            ' Three views in order: phase plan codes and topics for the subject code across all
            ' study centres, then faculty-batch associations limited to the current study centre.
            ' The last query is not run before editTable5, so it is opened even if empty.
            Case "Subjectcode"
                remtabs1()
                TabControl1.TabPages.Add(TabPage10)
                Me.Cursor = Cursors.WaitCursor
                If dgbatch2.RowCount > 0 Then
                    updatetablename = "Phaseplancode"
                    sqlst = "select * from Phaseplancodev where [subject code]='" & SqlValue(dgbatch2.CurrentCell.Value) & "'"
                    clientsql6(sqlst, "sa1")

                    If dsClient6.Tables(0).Rows.Count = 0 Then
                        updatetablename = "Topics"
                        sqlst = "select * from topicsv where [subject code]='" & SqlValue(dgbatch2.CurrentCell.Value) & "'"
                        clientsql6(sqlst, "sa1")

                        If dsClient6.Tables(0).Rows.Count = 0 Then
                            updatetablename = "Facultybatchassociation"
                            sqlst = "select * from facultybatchassociationv where [study centre code]='" + SqlValue(main.sccode.Text) + "' and [subject code]='" & SqlValue(dgbatch2.CurrentCell.Value) & "'"
                        End If
                    End If

                    editTable5(sqlst, updatetablename, dgupdate)

                    lupdate.Text = "You are editing " & updatetablename & " table"


                End If
                Me.Cursor = Cursors.Default
                Button31.Enabled = True
            ' Batch details that use this venue are tried first, then the venues view; both are
            ' limited to the current study centre.
            Case "Venue"
                remtabs1()
                TabControl1.TabPages.Add(TabPage10)
                Me.Cursor = Cursors.WaitCursor
                If dgbatch2.RowCount > 0 Then
                    updatetablename = "batchdetails"
                    sqlst = "select * from batchdetailsv where [study centre code]='" + SqlValue(main.sccode.Text) + "' and [venue]='" & SqlValue(dgbatch2.CurrentCell.Value) & "'"
                    clientsql6(sqlst, "sa1")

                    If dsClient6.Tables(0).Rows.Count = 0 Then
                        updatetablename = "venue"
                        sqlst = "select * from venuesv where [study centre code]='" + SqlValue(main.sccode.Text) + "' and [venue]='" & SqlValue(dgbatch2.CurrentCell.Value) & "'"
                        clientsql6(sqlst, "sa1")

                    End If


                    editTable5(sqlst, updatetablename, dgupdate)
                    lupdate.Text = "You are editing " & updatetablename & " table"


                End If
                Me.Cursor = Cursors.Default
                Button31.Enabled = True
        End Select
    End Sub

    ''' <summary>
    ''' Same lookup as Button20, but it reads the focused cell of dgbatch3 and handles only
    ''' Batchlot, Class and Subjectcode. Any other checked item leaves dgupdate untouched and
    ''' Button31 disabled.
    ''' </summary>
    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click
        Button31.Enabled = False

        lupdate.Text = ""
        Lupdate1.Text = ""
        Dim sqlst As Object = ""
        If CheckedListBox1.CheckedItems.Count = 0 Then Exit Sub
        Select Case CheckedListBox1.CheckedItems(0)
            Case "Batchlot"
                remtabs1()
                TabControl1.TabPages.Add(TabPage10)
                Me.Cursor = Cursors.WaitCursor
                ' The Batchlot chain matches Button20's: batch details, then batch controls under
                ' the label Calendar, then batch lot details without a row check.
                If dgbatch3.RowCount > 0 Then
                    updatetablename = "Batchdetails"
                    sqlst = "select * from batchdetailsv where [study centre code]='" + SqlValue(main.sccode.Text) + "' and [batch lot]='" & SqlValue(dgbatch3.CurrentCell.Value) & "'"
                    clientsql6(sqlst, "sa1")
                    If dsClient6.Tables(0).Rows.Count = 0 Then
                        updatetablename = "Calendar"
                        sqlst = "select * from batchcontrolsv where [study centre code]='" + SqlValue(main.sccode.Text) + "' and [batch lot]='" & SqlValue(dgbatch3.CurrentCell.Value) & "'"
                        clientsql6(sqlst, "sa1")
                        If dsClient6.Tables(0).Rows.Count = 0 Then
                            updatetablename = "Batchlot"
                            sqlst = "select * from batchlotdetailv where [study centre code]='" + SqlValue(main.sccode.Text) + "' and [batch lot]='" & SqlValue(dgbatch3.CurrentCell.Value) & "'"
                        End If
                    End If

                    editTable5(sqlst, updatetablename, dgupdate)
                    lupdate.Text = "You are editing " & updatetablename & " table"
                End If
                Me.Cursor = Cursors.Default
                Button31.Enabled = True
            ' The Class chain matches Button20's, including the eligibility-to-number match
            ' against Programs when phase plan codes and topics are empty.
            Case "Class"
                remtabs1()
                TabControl1.TabPages.Add(TabPage10)
                Me.Cursor = Cursors.WaitCursor
                If dgbatch3.RowCount > 0 Then
                    updatetablename = "Phaseplancode"
                    sqlst = "select * from Phaseplancodev where class='" & SqlValue(dgbatch3.CurrentCell.Value) & "'"
                    clientsql6(sqlst, "sa1")

                    If dsClient6.Tables(0).Rows.Count = 0 Then
                        updatetablename = "Topics"
                        sqlst = "select * from topicsv where class='" & SqlValue(dgbatch3.CurrentCell.Value) & "'"
                        clientsql6(sqlst, "sa1")

                        If dsClient6.Tables(0).Rows.Count = 0 Then
                            updatetablename = "Programs"
                            ' '10th' becomes 10 and '12 Pass' becomes 13 before the comparison.
                            ' Values that do not convert to a whole number make the query fail on
                            ' the server.
                            sqlst = "select * from programs where convert(int,replace(replace(eligibility,'th',''),'12 Pass','13'))='" & SqlValue(dgbatch3.CurrentCell.Value) & "'"
                            dgupdate.ReadOnly = True

                            dgupdate.AllowUserToDeleteRows = False


                        End If
                    End If

                    editTable5(sqlst, updatetablename, dgupdate)
                    ' Re-applied after editTable5 so the Programs grid stays read-only and rows
                    ' cannot be deleted.
                    If updatetablename = "Programs" Then

                        dgupdate.ReadOnly = True

                        dgupdate.AllowUserToDeleteRows = False
                    End If
                    lupdate.Text = "You are editing " & updatetablename & " table"


                End If
                Me.Cursor = Cursors.Default

                Button31.Enabled = True

            ' Same three-view order as Button20's Subjectcode case; only the faculty association
            ' step is limited to the study centre.
            Case "Subjectcode"
                remtabs1()
                TabControl1.TabPages.Add(TabPage10)
                Me.Cursor = Cursors.WaitCursor
                If dgbatch3.RowCount > 0 Then
                    updatetablename = "Phaseplancode"
                    sqlst = "select * from Phaseplancodev where [subject code]='" & SqlValue(dgbatch3.CurrentCell.Value) & "'"
                    clientsql6(sqlst, "sa1")

                    If dsClient6.Tables(0).Rows.Count = 0 Then
                        updatetablename = "Topics"
                        sqlst = "select * from topicsv where [subject code]='" & SqlValue(dgbatch3.CurrentCell.Value) & "'"
                        clientsql6(sqlst, "sa1")
                        If dsClient6.Tables(0).Rows.Count = 0 Then
                            updatetablename = "Facultybatchassociation"
                            sqlst = "select * from facultybatchassociationv where [study centre code]='" + SqlValue(main.sccode.Text) + "' and [subject code]='" & SqlValue(dgbatch3.CurrentCell.Value) & "'"
                        End If
                    End If
                    editTable5(sqlst, updatetablename, dgupdate)
                    lupdate.Text = "You are editing " & updatetablename & " table"
                End If
                Me.Cursor = Cursors.Default
                Button31.Enabled = True
        End Select
    End Sub

    Private Sub ControlTablesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ControlTablesToolStripMenuItem.Click

    End Sub

    Private Sub CreateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreateToolStripMenuItem.Click
        Ttwizard1.Show()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Marks Programs as not tied to a study centre and names it in Glob.edittablename before
    ''' controltable1 is shown. Calling Focus after Show brings the form forward and gives it input
    ''' focus even if it was already open.
    ''' </summary>
    Private Sub ProgramsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MainModule.sccodeapplicable = False
        Glob.edittablename = "Programs"

        controltable1.Show()
        controltable1.Focus()
    End Sub

    Private Sub StudyCentresToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The only one of these four handlers that sets sccodeapplicable to True, since study
        ' centres are the table being edited here.
        MainModule.sccodeapplicable = True
        Glob.edittablename = "Studycentres"

        controltable1.Show()
        controltable1.Focus()
    End Sub

    Private Sub SubjectsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Subjects is flagged as not tied to a study centre before controltable1 is shown.
        MainModule.sccodeapplicable = False
        Glob.edittablename = "Subjects"

        controltable1.Show()
        controltable1.Focus()
    End Sub

    Private Sub TopicsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Same pattern for Topics: the study-centre flag is cleared and the table name is set
        ' before the form is shown and focused.
        MainModule.sccodeapplicable = False


        Glob.edittablename = "Topics"
        controltable1.Show()
        controltable1.Focus()
    End Sub
End Class
