' Compares timetable tables for the current study centre and reports values that appear in one
' table but are missing from another. Button3_Click clears the shared query fields and then acts
' on Error_Number. With 1, it checks each checked batch for slots, a batch lot and batch lot
' details, and opens controltable1 on the first table that needs data. With 999 and exactly one
' item checked, it calls fillroutine. fillroutine shows one tab, builds up to three "missing from"
' queries and passes each to an editTable helper together with its grid. sqlstring1–6, keyfield1
' and sccodepresent are form fields, so the queries and key column built by one click stay
' available to other members of the form.
Partial Public Class checktable1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Doubles every single quote so the value can sit inside a '...' SQL literal. For example, St.
    ''' Mary's becomes St. Mary''s, which the server reads back as St. Mary's. Every query here that
    ''' embeds form or list text passes that text through this function.
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Resets all six query strings and the key column first, because fillroutine sets only the
        ' ones its case needs. For example, Batchcode sets only sqlstring1 and sqlstring2, so
        ' without this reset a sqlstring3 left over from an earlier Batchlot run would survive.
        sqlstring1 = ""
        sqlstring2 = ""
        sqlstring3 = ""
        sqlstring4 = ""
        sqlstring5 = ""
        sqlstring6 = ""
        keyfield1 = ""
        sccodepresent = False
        ' Copies the current study centre code into the label.
        lstudy4.Text = Main.sccode.Text
        Dim initial = "( '"
        ' With nothing checked the loop body never runs, so a click only leaves the fields reset.
        ' The loop variable is an Object used as an index into CheckedItems.
        For i As Object = 0 To CheckedListBox1.CheckedItems.Count - 1
            ' Error_Number selects the mode. A value of 1 validates the checked batches and 999
            ' runs one table comparison; any other value does nothing.
            Select Case Error_Number
                Case 1
                    ' Counts the centre's slots. This query sits inside the loop, so it repeats
                    ' for each checked batch with the same result. A count of zero stops the whole
                    ' check before any batch is looked at.
                    ttc1.mastersql("Select count(*) from slotsv where [Study Centre Code]='" & SqlText(Main.sccode.Text) & "'", "E1")
                    If Val(ttc1.dsMaster.Tables(0).Rows(0)(0)) > 0 Then
                    Else
                        MsgBox("There are no slots defined, to rectify this please enter them now.")
                        ' The target table is named in shared fields alongside showing
                        ' controltable1. Exit For then ends the loop, so at most one fix is
                        ' requested per click and later batches go unchecked.
                        sccodeapplicable = True
                        edittablename = "Slots"
                        controltable1.Show()
                        Exit For
                    End If
                    ' Reads the batch lot of the checked batch code. The first row is read without
                    ' a row count check, so the batch code is expected to exist in batchdetailsv
                    ' for this centre.
                    ttc1.mastersql("Select [batch lot] from batchdetailsv where [Study Centre Code]='" & SqlText(Main.sccode.Text) & "' and [batch code] ='" & SqlText(CheckedListBox1.CheckedItems(i).ToString) & "'", "E2")
                    ' A null lot means the batch is not yet assigned to any lot, so the batch
                    ' details editor is opened instead of the lot check.
                    If Not IsDBNull(ttc1.dsMaster.Tables(0).Rows(0)(0)) Then
                        ' The lot is kept here for the message. After the next mastersql call, the
                        ' code reads ttc1.dsMaster.Tables(0) as the batchlotdetailv result, so the
                        ' lot can no longer be read from there.
                        Dim Initials1 = ttc1.dsMaster.Tables(0).Rows(0)(0).ToString
                        ttc1.mastersql("Select * from batchlotdetailv where [Study Centre Code]='" & SqlText(Main.sccode.Text) & "' and [batch lot] ='" & SqlText(ttc1.dsMaster.Tables(0).Rows(0)(0).ToString) & "'", "E3")
                        If ttc1.dsMaster.Tables(0).Rows.Count > 0 Then
                        Else
                            MsgBox("Slot Lot detail not available for the batchlot " & Initials1 & ", to rectify this please enter them now.")
                            sccodeapplicable = True
                            edittablename = "Batchlotdetail"
                            controltable1.Show()
                            ' Passes the missing lot to controltable1's Lerror label after the
                            ' form is shown.
                            controltable1.Lerror.Text = Initials1
                            Exit For
                        End If
                    Else
                        MsgBox("BatchLot detail not available for the batch " & CheckedListBox1.CheckedItems(i).ToString & ", to rectify this please enter them now.")
                        sccodeapplicable = True
                        edittablename = "Batchdetails"
                        controltable1.Show()
                        Exit For
                    End If
                Case 999
                    ' The comparison mode needs exactly one checked table. With a count of 1 the
                    ' loop runs once, so fillroutine is called once per click. With two or more
                    ' checked, only the message appears and no queries are built.
                    If CheckedListBox1.CheckedItems.Count <> 1 Then
                        MsgBox("Please select only one table.")
                        Exit For
                    Else
                        fillroutine()
                    End If
            End Select
        Next
    End Sub
    Private Sub fillroutine()
        ' Matches the checked item's text against fixed names. Text that matches no case leaves
        ' the form unchanged apart from the reset done by the click.
        Select Case CheckedListBox1.CheckedItems.Item(0)
            Case "Batchlot"
                ' Each case follows the same order: remtabs1, then add its own tab page, enable
                ' buttons and group boxes, set sccodepresent and keyfield1, and build and pass the
                ' queries.
                remtabs1()
                TabControl1.TabPages.Add(TabPage1)
                Button19.Enabled = True
                Button20.Enabled = True
                Button21.Enabled = True
                GroupBox1.Visible = True
                GroupBox2.Visible = True
                GroupBox3.Visible = True
                Button1.Enabled = True
                Button2.Enabled = True
                Button4.Enabled = True
                ' sccodepresent is True only in the cases whose queries are limited to
                ' Main.sccode. Class, Phasename, Phaseplanlot, Programcode and Subjectcode set it
                ' False.
                sccodepresent = True
                keyfield1 = "[Batch Lot]"
                ' Lists lots present in batchdetailsv but absent from batchlotdetailv for this
                ' centre. In SQL, a NOT IN list that contains a NULL makes every comparison
                ' unknown and returns no rows, so the is not null filter in each subquery is what
                ' lets any mismatch show.
                sqlstring1 = "select distinct batchdetailsv.[batch lot] from batchdetailsv where  batchdetailsv.[study centre code]='" & SqlText(Main.sccode.Text) & "' and  batchdetailsv.[batch lot] not in   ( select distinct [batch lot] from batchlotdetailv where [study centre code]='" & SqlText(Main.sccode.Text) & "' and [batch lot] is not null)"
                ' UNION without ALL drops duplicates across branches. A lot that is in both
                ' batchdetailsv and batchcontrolsv but missing from batchlotdetailv therefore
                ' appears once in the first grid.
                sqlstring1 = sqlstring1 & " UNION "
                ' Each branch reads only its own table. DISTINCT
                ' returns one row per lot.
                sqlstring1 = sqlstring1 & "select distinct batchcontrolsv.[batch lot] from batchcontrolsv where batchcontrolsv.[study centre code]='" & SqlText(Main.sccode.Text) & "' and  batchcontrolsv.[batch lot] not in   ( select distinct [batch lot] from batchlotdetailv where [study centre code]='" & SqlText(Main.sccode.Text) & "' and [batch lot] is not null)"
                ' editTable, editTable1 and editTable2 each take one query, a name and a grid.
                ' Here dgbatch1–3 pair with GroupBox1–3, whose captions name the table the values
                ' are missing from.
                editTable(sqlstring1, "edit1", dgbatch1)
                GroupBox1.Text = "Not in Batch  Lot -table"
                ' This direction lists lots found in batchlotdetailv or batchcontrolsv that are
                ' absent from batchdetailsv.
                sqlstring2 = "select distinct batchlotdetailv.[batch lot] from batchlotdetailv where  batchlotdetailv.[study centre code]='" & SqlText(Main.sccode.Text) & "' and  batchlotdetailv.[batch lot] not in   ( select distinct [batch lot] from batchdetailsv where [study centre code]='" & SqlText(Main.sccode.Text) & "' and [batch lot] is not null)"
                sqlstring2 = sqlstring2 & " UNION "
                sqlstring2 = sqlstring2 & "select distinct batchcontrolsv.[batch lot] from batchcontrolsv where batchcontrolsv.[study centre code]='" & SqlText(Main.sccode.Text) & "' and  batchcontrolsv.[batch lot] not in   ( select distinct [batch lot] from batchdetailsv where [study centre code]='" & SqlText(Main.sccode.Text) & "' and [batch lot] is not null)"
                editTable1(sqlstring2, "edit2", dgbatch2)
                GroupBox2.Text = "Not in Batch  Details -table"
                ' This direction lists lots found in batchlotdetailv or batchdetailsv that are
                ' absent from batchcontrolsv, the table captioned as Calendar.
                sqlstring3 = "select distinct batchlotdetailv.[batch lot] from batchlotdetailv where  batchlotdetailv.[study centre code]='" & SqlText(Main.sccode.Text) & "' and  batchlotdetailv.[batch lot] not in   ( select distinct [batch lot] from batchcontrolsv where [study centre code]='" & SqlText(Main.sccode.Text) & "' and [batch lot] is not null)"
                sqlstring3 = sqlstring3 & " UNION "
                sqlstring3 = sqlstring3 & "select distinct batchdetailsv.[batch lot] from batchdetailsv where batchdetailsv.[study centre code]='" & SqlText(Main.sccode.Text) & "' and  batchdetailsv.[batch lot] not in   ( select distinct [batch lot] from batchcontrolsv where [study centre code]='" & SqlText(Main.sccode.Text) & "' and [batch lot] is not null)"
                editTable2(sqlstring3, "edit3", dgbatch3)
                GroupBox3.Text = "Not in Calendar -table"

                ' These three full-table selects for the centre are only stored here and are not
                ' run. Only the Batchlot case sets sqlstring4–6, and it is also the only case that
                ' enables Button1, Button2 and Button4.
                sqlstring4 = "select * from batchlotdetailv where [study centre code]='" & SqlText(Main.sccode.Text) & "'"
                sqlstring5 = "select  * from batchdetailsv where [study centre code]='" & SqlText(Main.sccode.Text) & "'"
                sqlstring6 = "select  * from batchcontrolsv where [study centre code]='" & SqlText(Main.sccode.Text) & "'"
            Case "Batchcode"

                remtabs1()
                TabControl1.TabPages.Add(TabPage2)
                Button19.Enabled = True
                Button20.Enabled = True
                GroupBox1.Visible = True
                GroupBox2.Visible = True
                sccodepresent = True
                ' Compares batch codes both ways between batchdetailsv and
                ' facultybatchassociationv for this centre. With only two grids, this case does
                ' not touch Button21 or GroupBox3.
                keyfield1 = "[Batch code]"
                sqlstring1 = "select distinct [batch code] from batchdetailsv where [study centre code]='" & SqlText(Main.sccode.Text) & "' and [batch code] not in  (select [batch code] from facultybatchassociationv where [study centre code]='" & SqlText(Main.sccode.Text) & "' and [batch code] is not null)"
                editTable(sqlstring1, "edit4", dgbatch1)
                GroupBox1.Text = "Not in Faculty batch association -table"
                sqlstring2 = "select distinct  [batch code] from facultybatchassociationv where [study centre code]='" & SqlText(Main.sccode.Text) & "' and [batch code] not in  (select [batch code] from batchdetailsv where [study centre code]='" & SqlText(Main.sccode.Text) & "' and [batch code] is not null)"
                editTable1(sqlstring2, "edit5", dgbatch2)
                GroupBox2.Text = "Not in batch details -table"

            Case "Class"
                remtabs1()
                TabControl1.TabPages.Add(TabPage3)
                Button19.Enabled = True
                Button20.Enabled = True
                Button21.Enabled = True
                GroupBox1.Visible = True
                GroupBox2.Visible = True
                GroupBox3.Visible = True
                ' Classes are not tied to a study centre, so none of these queries filter by
                ' Main.sccode.
                sccodepresent = False
                keyfield1 = "[Class]"
                sqlstring1 = "select distinct [class] from topicsv  where class not in (select distinct class from phaseplancodev where class is not null)"
                sqlstring1 = sqlstring1 & " union "
                ' Turns programs.eligibility into a class number on SQL Server. "10th" loses its
                ' "th" and becomes 10, while "12 Pass" is replaced by "13". Any eligibility that
                ' is not all digits after both replacements makes convert(int, ...) fail and the
                ' query errors. Programs in category Test are left out.
                sqlstring1 = sqlstring1 & "select distinct convert(int,replace(replace(eligibility,'th',''),'12 Pass','13')) from programs  where category<>'Test' and convert(int,replace(replace(eligibility,'th',''),'12 Pass','13')) not in  (select distinct class from phaseplancodev where class is not null)"
                editTable(sqlstring1, "edit6", dgbatch1)
                GroupBox1.Text = "Not in Phase plan code -table"
                sqlstring2 = "select distinct class from phaseplancodev where class not in (select distinct class from topicsv where class is not null)"
                sqlstring2 = sqlstring2 & " union "
                sqlstring2 = sqlstring2 & "select distinct convert(int,replace(replace(eligibility,'th',''),'12 Pass','13')) from programs  where  category<>'Test' and  convert(int,replace(replace(eligibility,'th',''),'12 Pass','13')) not in (select distinct class from topicsv where class is not null)"
                editTable1(sqlstring2, "edit7", dgbatch2)
                GroupBox2.Text = "Not in Topics -table"
                ' This direction compares against programsv with only a null filter and no
                ' category filter. A class that only Test programs carry therefore still counts as
                ' present here.
                sqlstring3 = "select distinct class from phaseplancodev where class not in  (select distinct  convert(int,replace(replace(eligibility,'th',''),'12 Pass','13')) from programsv where eligibility is not null)"
                sqlstring3 = sqlstring3 & " union "
                sqlstring3 = sqlstring3 & "select distinct class from topicsv where class not in  (select distinct  convert(int,replace(replace(eligibility,'th',''),'12 Pass','13')) from programsv where eligibility is not null)"
                editTable2(sqlstring3, "edit8", dgbatch3)
                GroupBox3.Text = "Not in Programs -table"
            Case "Phasename"
                remtabs1()
                TabControl1.TabPages.Add(TabPage4)
                Button19.Enabled = True
                Button20.Enabled = True
                Button21.Enabled = True
                GroupBox1.Visible = True
                GroupBox2.Visible = True
                Button19.Enabled = True
                sccodepresent = False
                keyfield1 = "[Phase Name]"
                ' Phase names are compared both ways between phasenamesv and phaseplancodev across
                ' all centres.
                sqlstring1 = "select distinct [phase name] from phasenamesv where [phase name] not in (Select distinct [phase name] from phaseplancodev where [phase name] is not null)"
                editTable(sqlstring1, "edit9", dgbatch1)
                GroupBox1.Text = "Not in Phase Plan Code -table"
                sqlstring2 = "select distinct [phase name] from phaseplancodev where [phase name] not in (Select distinct [phase name] from phasenamesv where [phase name] is not null)"
                editTable1(sqlstring2, "edit10", dgbatch2)
                GroupBox2.Text = "Not in Phase Name -table"
            Case "Phaseplanlot"
                remtabs1()
                TabControl1.TabPages.Add(TabPage5)
                Button19.Enabled = True
                Button20.Enabled = True
                Button21.Enabled = True
                GroupBox1.Visible = True
                GroupBox2.Visible = True
                sccodepresent = False
                keyfield1 = "[Phase Plan Lot]"
                ' Phase plan lots are compared across all centres, and the result is sorted for
                ' display.
                sqlstring1 = "select distinct [phase plan lot] from batchlotdetailv where [phase plan lot] not in (Select distinct [phase plan lot] from phaseplancodev where [phase plan lot] is not null) order by [phase plan lot]"
                editTable(sqlstring1, "edit11", dgbatch1)
                GroupBox1.Text = "Not in Phase Plan Code -table"
                sqlstring2 = "select distinct [phase plan lot] from phaseplancodev where [phase plan lot] not in (Select distinct [phase plan lot] from batchlotdetailv where [phase plan lot] is not null) order by [phase plan lot]"
                editTable1(sqlstring2, "edit12", dgbatch2)
                GroupBox2.Text = "Not in Batchlot detail -table"
            Case "Programcode"
                remtabs1()
                TabControl1.TabPages.Add(TabPage6)
                Button19.Enabled = True
                Button20.Enabled = True
                Button21.Enabled = True
                GroupBox1.Visible = True
                GroupBox2.Visible = True
                sccodepresent = False
                keyfield1 = "[Program Code]"
                ' The programs table names the column [programcode], while batchlotdetailv uses
                ' [program code]. Test programs are excluded on both sides, so a Test program's
                ' code used in batchlotdetailv shows up as not in Programs.
                sqlstring1 = "select distinct [programcode] from programs where [category]<>'Test' and [programcode] not in (Select distinct [program code] from batchlotdetailv where [program code] is not null) order by [programcode]"
                editTable(sqlstring1, "edit13", dgbatch1)
                GroupBox1.Text = "Not in Batchlot detail -table"
                sqlstring2 = "select distinct [program code] from batchlotdetailv where [program code] not in (Select distinct [programcode] from programs where [programcode] is not null and category<>'Test') order by [program code]"
                editTable1(sqlstring2, "edit14", dgbatch2)
                GroupBox2.Text = "Not in Programs -table"
            Case "Slotlot"
                remtabs1()
                TabControl1.TabPages.Add(TabPage7)
                Button19.Enabled = True
                Button20.Enabled = True
                Button21.Enabled = True
                GroupBox1.Visible = True
                GroupBox2.Visible = True
                ' The Slotlot case filters both the outer query and the subquery by centre. A slot
                ' lot used only at another centre is therefore still reported as missing.
                sccodepresent = True
                keyfield1 = "[slot lot]"
                sqlstring1 = "select distinct [slot lot] from slotsv where [study centre code]='" & SqlText(Main.sccode.Text) & "' and [slot lot] not in ( select distinct [slot lot] from batchlotdetailv where [slot lot] is not null and [study centre code]='" & SqlText(Main.sccode.Text) & "') order by [slot lot]"
                editTable(sqlstring1, "edit15", dgbatch1)
                GroupBox1.Text = "Not in Batchlot detail -table"
                sqlstring2 = "select distinct [slot lot] from batchlotdetailv where [study centre code]='" & SqlText(Main.sccode.Text) & "' and [slot lot] not in ( select distinct [slot lot] from slotsv where [slot lot] is not null and [study centre code]='" & SqlText(Main.sccode.Text) & "') order by [slot lot]"
                editTable1(sqlstring2, "edit16", dgbatch2)
                GroupBox2.Text = "Not in slotlot -table"
            Case "Subjectcode"
                remtabs1()
                TabControl1.TabPages.Add(TabPage8)
                Button19.Enabled = True
                Button20.Enabled = True
                Button21.Enabled = True
                GroupBox1.Visible = True
                GroupBox2.Visible = True
                GroupBox3.Visible = True
                ' sccodepresent is False here, although the facultybatchassociationv parts are
                ' filtered by centre. subjectsv, topicsv and phaseplancodev are read across all
                ' centres.
                sccodepresent = False
                keyfield1 = "[Subject code]"
                sqlstring1 = "select  distinct [subject code] from subjectsv  where [subject code] not in ( select distinct [subject code] from phaseplancodev  where [subject code] is not null)"
                sqlstring1 = sqlstring1 & " union "
                sqlstring1 = sqlstring1 & "select  distinct [subject code] from topicsv   where [subject code] not in (  select distinct [subject code] from phaseplancodev where [subject code] is not null)"
                sqlstring1 = sqlstring1 & " union "
                ' Each grid in this case unions three source tables against one target table.
                ' UNION lists a subject code once, even if several sources lack it in the target.
                sqlstring1 = sqlstring1 & "select  distinct [subject code] from facultybatchassociationv  where   [study centre code]='" & SqlText(Main.sccode.Text) & "' and  [subject code] not in (select distinct [subject code] from phaseplancodev  where [subject code] is not null)"
                editTable(sqlstring1, "edit17", dgbatch1)
                GroupBox1.Text = "Not in Phase plan code -table"
                sqlstring2 = "select  distinct [subject code] from subjectsv   where [subject code] not in ( select distinct [subject code] from topicsv where [subject code] is not null)"
                sqlstring2 = sqlstring2 & " union "
                sqlstring2 = sqlstring2 & "select  distinct [subject code] from phaseplancodev  where [subject code] not in ( select distinct [subject code] from topicsv where [subject code] is not null)"
                sqlstring2 = sqlstring2 & " union "
                sqlstring2 = sqlstring2 & "select  distinct [subject code] from facultybatchassociationv  where  [study centre code]='" & SqlText(Main.sccode.Text) & "' and [subject code] not in ( select distinct [subject code] from topicsv where [subject code] is not null)"
                editTable1(sqlstring2, "edit18", dgbatch2)
                GroupBox2.Text = "Not in Topics -table"
                sqlstring3 = "select  distinct [subject code] from subjectsv where [subject code] not in ( select distinct [subject code] from facultybatchassociationv where [study centre code]='" & SqlText(Main.sccode.Text) & "' and [subject code] is not null)"
                sqlstring3 = sqlstring3 & " union "
                sqlstring3 = sqlstring3 & "select  distinct [subject code] from topicsv  where  [subject code] not in (  select distinct [subject code] from facultybatchassociationv where [study centre code]='" & SqlText(Main.sccode.Text) & "' and [subject code] is not null)"
                sqlstring3 = sqlstring3 & " union "
                sqlstring3 = sqlstring3 & "select  distinct [subject code] from phaseplancodev  where   [subject code] not in (  select distinct [subject code] from facultybatchassociationv where [study centre code]='" & SqlText(Main.sccode.Text) & "' and [subject code] is not null)"
                editTable2(sqlstring3, "edit19", dgbatch3)
                GroupBox3.Text = "Not in Faculty batch association -table"
                ' Shows the wait cursor while the full subjects list loads into DataGridView1.
                ' Only this case loads that grid and enables GroupBox28.
                Me.Cursor = Cursors.WaitCursor
                DataGridView1.Refresh()
                ttc1.editTable("Select * from subjectsv", "subjects", DataGridView1)
                Me.Cursor = Cursors.Default
                GroupBox28.Enabled = True
            Case "Venue"
                remtabs1()
                TabControl1.TabPages.Add(TabPage9)
                Button19.Enabled = True
                Button20.Enabled = True
                Button21.Enabled = True
                GroupBox1.Visible = True
                GroupBox2.Visible = True
                ' Venues are compared both ways between batchdetailsv and venuesv for the current
                ' centre only.
                sccodepresent = True
                keyfield1 = "[venue]"
                ' As with the other items, these NOT IN subqueries have an "is not null" filter.
                sqlstring1 = "select distinct venue from batchdetailsv where [study centre code]='" & SqlText(Main.sccode.Text) & "' and [venue] not in ( select distinct venue from venuesv where [study centre code]='" & SqlText(Main.sccode.Text) & "' and venue is not null)"
                editTable(sqlstring1, "edit20", dgbatch1)
                GroupBox1.Text = "Not in Venue -table"
                sqlstring2 = "select distinct venue from venuesv where [study centre code]='" & SqlText(Main.sccode.Text) & "' and [venue] not in ( select distinct venue from batchdetailsv where [study centre code]='" & SqlText(Main.sccode.Text) & "' and venue is not null)"
                editTable1(sqlstring2, "edit21", dgbatch2)
                GroupBox2.Text = "Not in Batchdetails -table"

        End Select
    End Sub

End Class
