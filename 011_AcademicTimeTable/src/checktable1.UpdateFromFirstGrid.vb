' Lets a user pick an item type in CheckedListBox1 and find which related view holds rows for the
' value in the current cell of dgbatch1. It then loads that data into dgupdate for editing and
' saves it back. Button19_Click tries views in a fixed order with clientsql6 and reads the row
' count from dsClient6. It stores the chosen table in the shared field updatetablename before
' passing the last query to editTable5. Button31_Click writes changes through daedit5 and dsedit5
' under that same table name, so it is only enabled after a load has run. SqlText escapes each
' value placed into the query strings.
Imports Microsoft.Office.Interop
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Partial Public Class checktable1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a quoted SQL literal; for example St.
    ''' John's becomes St. John''s.
    ''' </summary>
    Private Function SqlText(ByVal value As Object) As String
        ' Nothing or DBNull gives an empty string, so the query compares against an empty literal
        ' instead of failing in CStr.
        If value Is Nothing OrElse IsDBNull(value) Then Return ""
        Return CStr(value).Replace("'", "''")
    End Function

    ''' <summary>
    ''' Each case follows one pattern: query a view, and when clientsql6 returns no rows, fall back
    ''' to the next view. The first view with rows, or the final fallback, is the one loaded for
    ''' editing.
    ''' </summary>
    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click
        ' Saving is disabled and both labels cleared first, so if nothing is checked or the item
        ' matches no case, the save button stays disabled.
        Button31.Enabled = False
        lupdate.Text = ""
        Lupdate1.Text = ""
        Dim sqlstring As Object = ""
        If CheckedListBox1.CheckedItems.Count = 0 Then Exit Sub
        ' Only the first checked item is used, even when several are checked.
        Select Case CheckedListBox1.CheckedItems(0)

            Case "Batchlot"
                remtabs1()
                TabControl1.TabPages.Add(TabPage10)
                Me.Cursor = Cursors.WaitCursor
                ' With an empty grid nothing is queried, but the tab is still shown and the save
                ' button is still re-enabled below.
                If dgbatch1.RowCount > 0 Then
                    updatetablename = "Batchdetails"
                    ' Lookups combine the study centre code from Main.sccode with the selected
                    ' cell value.
                    sqlstring = "select * from batchdetailsv where [study centre code]='" & SqlText(Main.sccode.Text) & "' and [batch lot]='" & SqlText(dgbatch1.CurrentCell.Value) & "'"
                    clientsql6(sqlstring, "sa1")
                    ' The row count of table 0 in dsClient6, refilled by clientsql6, decides
                    ' whether to fall back.
                    If dsClient6.Tables(0).Rows.Count = 0 Then
                        updatetablename = "Calendar"
                        sqlstring = "select * from batchcontrolsv where [study centre code]='" & SqlText(Main.sccode.Text) & "' and [batch lot]='" & SqlText(dgbatch1.CurrentCell.Value) & "'"
                        clientsql6(sqlstring, "sa1")
                        If dsClient6.Tables(0).Rows.Count = 0 Then
                            updatetablename = "Batchlot"
                            ' This last fallback query is not run here; editTable5 loads it
                            ' whatever its row count, so this table is the default when both
                            ' earlier views are empty.
                            sqlstring = "select * from batchlotdetailv where [study centre code]='" & SqlText(Main.sccode.Text) & "' and [batch lot]='" & SqlText(dgbatch1.CurrentCell.Value) & "'"
                        End If
                    End If

                    ' editTable5 receives the table name that Button31_Click later uses for the
                    ' update, so the two must stay in step.
                    editTable5(sqlstring, updatetablename, dgupdate)
                    lupdate.Text = "You are editing " & updatetablename & " table"
                End If
                Me.Cursor = Cursors.Default
                ' Re-enabled at the end of each case so the save applies to the data just loaded.
                Button31.Enabled = True
            Case "Batchcode"
                remtabs1()
                TabControl1.TabPages.Add(TabPage10)
                Me.Cursor = Cursors.WaitCursor
                If dgbatch1.RowCount > 0 Then

                    ' For a batch code, faculty batch association is checked before batch details.
                    updatetablename = "Facultybatchassociation"
                    sqlstring = "select * from facultybatchassociationv where [study centre code]='" & SqlText(Main.sccode.Text) & "'  and [batch code]='" & SqlText(dgbatch1.CurrentCell.Value) & "'"
                    clientsql6(sqlstring, "sa1")
                    If dsClient6.Tables(0).Rows.Count = 0 Then
                        updatetablename = "Batchdetails"
                        sqlstring = "select * from batchdetailsv where [study centre code]='" & SqlText(Main.sccode.Text) & "' and [batch code]='" & SqlText(dgbatch1.CurrentCell.Value) & "'"
                        ' This second result is not checked; editTable5 loads the batch details
                        ' query even when it returns no rows.
                        clientsql6(sqlstring, "sa1")
                    End If


                    editTable5(sqlstring, updatetablename, dgupdate)
                    lupdate.Text = "You are editing " & updatetablename & " table"
                End If
                Me.Cursor = Cursors.Default
                Button31.Enabled = True
            Case "Class"
                remtabs1()
                TabControl1.TabPages.Add(TabPage10)
                Me.Cursor = Cursors.WaitCursor
                If dgbatch1.RowCount > 0 Then
                    updatetablename = "Phaseplancode"
                    ' The class value is matched as text against the class column of each view.
                    sqlstring = "select * from Phaseplancodev where class='" & SqlText(dgbatch1.CurrentCell.Value) & "'"
                    clientsql6(sqlstring, "sa1")
                    If dsClient6.Tables(0).Rows.Count = 0 Then
                        updatetablename = "Topics"
                        sqlstring = "select * from topicsv where class='" & SqlText(dgbatch1.CurrentCell.Value) & "'"
                        clientsql6(sqlstring, "sa1")
                        If dsClient6.Tables(0).Rows.Count = 0 Then
                            updatetablename = "Programs"
                            ' Eligibility text is turned into a number before comparing: "10th"
                            ' loses "th" and becomes 10, and "12 Pass" becomes 13. The int result
                            ' is compared to the quoted class text, so SQL Server converts that
                            ' text to int.
                            sqlstring = "select * from programs where convert(int,replace(replace(eligibility,'th',''),'12 Pass','13'))='" & SqlText(dgbatch1.CurrentCell.Value) & "'"
                        End If
                    End If

                    editTable5(sqlstring, updatetablename, dgupdate)
                    ' Program rows are shown read-only with deletion blocked, so this path only
                    ' displays them.
                    If updatetablename = "Programs" Then
                        dgupdate.ReadOnly = True
                        dgupdate.AllowUserToDeleteRows = False
                    End If
                    lupdate.Text = "You are editing " & updatetablename & " table"
                End If
                Me.Cursor = Cursors.Default
                Button31.Enabled = True
            Case "Phasename"
                remtabs1()
                TabControl1.TabPages.Add(TabPage10)
                Me.Cursor = Cursors.WaitCursor
                If dgbatch1.RowCount > 0 Then

                    updatetablename = "Phaseplancode"
                    ' Phase names are matched first in phase plan codes, then in the phase names
                    ' view.
                    sqlstring = "select * from Phaseplancodev where [Phase name]='" & SqlText(dgbatch1.CurrentCell.Value) & "'"
                    clientsql6(sqlstring, "sa1")
                    If dsClient6.Tables(0).Rows.Count = 0 Then
                        updatetablename = "Phasename"
                        sqlstring = "select * from phasenamesv where [Phase name]='" & SqlText(dgbatch1.CurrentCell.Value) & "'"
                        clientsql6(sqlstring, "sa1")
                    End If
                    ' When neither view has rows, the phase names query is still the one loaded.
                    editTable5(sqlstring, updatetablename, dgupdate)
                    lupdate.Text = "You are editing " & updatetablename & " table"
                End If
                Me.Cursor = Cursors.Default
                Button31.Enabled = True
            Case "Phaseplanlot"
                remtabs1()
                TabControl1.TabPages.Add(TabPage10)
                Me.Cursor = Cursors.WaitCursor
                If dgbatch1.RowCount > 0 Then

                    updatetablename = "Phaseplancode"
                    ' A phase plan lot is looked up without the study centre filter, while the
                    ' batch lot detail fallback is limited to the current centre.
                    sqlstring = "select * from Phaseplancodev where [Phase plan lot]='" & SqlText(dgbatch1.CurrentCell.Value) & "'"
                    clientsql6(sqlstring, "sa1")
                    If dsClient6.Tables(0).Rows.Count = 0 Then
                        updatetablename = "Batchlotdetail"
                        sqlstring = "select * from batchlotdetailv where [study centre code]='" & SqlText(Main.sccode.Text) & "' and [phase plan lot]='" & SqlText(dgbatch1.CurrentCell.Value) & "'"
                        clientsql6(sqlstring, "sa1")

                    End If
                    editTable5(sqlstring, updatetablename, dgupdate)
                    lupdate.Text = "You are editing " & updatetablename & " table"
                End If
                Me.Cursor = Cursors.Default
                Button31.Enabled = True
            Case "Programcode"
                remtabs1()
                TabControl1.TabPages.Add(TabPage10)
                Me.Cursor = Cursors.WaitCursor
                If dgbatch1.RowCount > 0 Then
                    updatetablename = "Programs"
                    ' A program code first looks in programs, then in batch lot details for the
                    ' current centre.
                    sqlstring = "select * from programs where [Programcode]='" & SqlText(dgbatch1.CurrentCell.Value) & "'"
                    clientsql6(sqlstring, "sa1")
                    If dsClient6.Tables(0).Rows.Count = 0 Then
                        updatetablename = "Batchlotdetail"
                        sqlstring = "select * from batchlotdetailv where [study centre code]='" & SqlText(Main.sccode.Text) & "' and [program code]='" & SqlText(dgbatch1.CurrentCell.Value) & "'"
                        clientsql6(sqlstring, "sa1")

                    End If
                    editTable5(sqlstring, updatetablename, dgupdate)
                    ' As in the class case, program rows are loaded read-only with deletion
                    ' blocked.
                    If updatetablename = "Programs" Then
                        dgupdate.ReadOnly = True
                        dgupdate.AllowUserToDeleteRows = False
                    End If
                    lupdate.Text = "You are editing " & updatetablename & " table"
                End If
                Me.Cursor = Cursors.Default
                Button31.Enabled = True
            Case "Slotlot"
                remtabs1()
                TabControl1.TabPages.Add(TabPage10)
                Me.Cursor = Cursors.WaitCursor
                If dgbatch1.RowCount > 0 Then
                    updatetablename = "slotlot"
                    ' Both slot lot lookups filter by the current study centre.
                    sqlstring = "select * from slotsv where [study centre code]='" & SqlText(Main.sccode.Text) & "' and [slot lot]='" & SqlText(dgbatch1.CurrentCell.Value) & "'"
                    clientsql6(sqlstring, "sa1")
                    If dsClient6.Tables(0).Rows.Count = 0 Then
                        updatetablename = "Batchlotdetail"
                        sqlstring = "select * from batchlotdetailv where [study centre code]='" & SqlText(Main.sccode.Text) & "' and [slot lot]='" & SqlText(dgbatch1.CurrentCell.Value) & "'"
                        clientsql6(sqlstring, "sa1")

                    End If
                    editTable5(sqlstring, updatetablename, dgupdate)
                    lupdate.Text = "You are editing " & updatetablename & " table"
                End If
                Me.Cursor = Cursors.Default
                Button31.Enabled = True
            Case "Subjectcode"
                remtabs1()
                TabControl1.TabPages.Add(TabPage10)
                Me.Cursor = Cursors.WaitCursor
                If dgbatch1.RowCount > 0 Then
                    updatetablename = "Phaseplancode"
                    ' A subject code is tried in three views. Only the last, faculty batch
                    ' association, is limited to the current study centre.
                    sqlstring = "select * from Phaseplancodev where [subject code]='" & SqlText(dgbatch1.CurrentCell.Value) & "'"
                    clientsql6(sqlstring, "sa1")
                    If dsClient6.Tables(0).Rows.Count = 0 Then
                        updatetablename = "Topics"
                        sqlstring = "select * from topicsv where [subject code]='" & SqlText(dgbatch1.CurrentCell.Value) & "'"
                        clientsql6(sqlstring, "sa1")
                        If dsClient6.Tables(0).Rows.Count = 0 Then
                            updatetablename = "Facultybatchassociation"
                            ' This final query is not run before loading, so it is used even when
                            ' it matches nothing.
                            sqlstring = "select * from facultybatchassociationv where [study centre code]='" & SqlText(Main.sccode.Text) & "' and [subject code]='" & SqlText(dgbatch1.CurrentCell.Value) & "'"
                        End If
                    End If

                    editTable5(sqlstring, updatetablename, dgupdate)
                    lupdate.Text = "You are editing " & updatetablename & " table"
                End If
                Me.Cursor = Cursors.Default
                Button31.Enabled = True
            Case "Venue"
                remtabs1()
                TabControl1.TabPages.Add(TabPage10)
                Me.Cursor = Cursors.WaitCursor
                If dgbatch1.RowCount > 0 Then
                    updatetablename = "batchdetail"
                    ' Venues in use by batch details are edited there; otherwise the venue record
                    ' itself is loaded.
                    sqlstring = "select * from batchdetailsv where [study centre code]='" & SqlText(Main.sccode.Text) & "' and [venue]='" & SqlText(dgbatch1.CurrentCell.Value) & "'"
                    clientsql6(sqlstring, "sa1")
                    If dsClient6.Tables(0).Rows.Count = 0 Then
                        updatetablename = "venue"
                        sqlstring = "select * from venuesv where [study centre code]='" & SqlText(Main.sccode.Text) & "' and [venue]='" & SqlText(dgbatch1.CurrentCell.Value) & "'"
                        clientsql6(sqlstring, "sa1")
                    End If

                    editTable5(sqlstring, updatetablename, dgupdate)
                    lupdate.Text = "You are editing " & updatetablename & " table"
                End If
                Me.Cursor = Cursors.Default
                Button31.Enabled = True

        End Select
    End Sub

    ''' <summary>
    ''' Writes the grid edits back through daedit5 for the table in dsedit5 named by
    ''' updatetablename, as set by Button19_Click.
    ''' </summary>
    Private Sub Button31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button31.Click
        ' Separates a failed update from an error raised afterwards by the refresh or fillroutine,
        ' so the message only says "Not Saved" when the update itself threw.
        Dim saved As Boolean = False
        Try
            Me.Cursor = Cursors.WaitCursor
            daedit5.Update(dsedit5, updatetablename)
            saved = True
            MsgBox("Successfully saved")
            dgupdate.Refresh()
            ' One is subtracted from the row count, treating the last grid row as the blank
            ' new-entry row.
            Lupdate1.Text = "Displaying " & dgupdate.Rows.Count - 1 & " record(s)"

            ' fillroutine runs only after a successful update and success message; an exception
            ' here is reported without "Not Saved".
            fillroutine()
        Catch ex As Exception
            If saved Then
                MsgBox(ex.Message)
            Else
                MsgBox("Not Saved. " & ex.Message)
            End If
        End Try
        ' Reset outside the Try so the cursor returns to normal after both success and failure.
        Me.Cursor = Cursors.Default
    End Sub
End Class
