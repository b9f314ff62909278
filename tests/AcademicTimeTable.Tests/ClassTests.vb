Imports System.Data.SqlClient
Imports System.Reflection
Imports Academic_TimeTable
Imports Xunit

' Phase Entry, Class Rearranged, Class Starting Late and Calendar of Activities, opened from
' Mainfrm's menus on rows each test puts in (TimeTable database, through the SQL Server stand-in).
Public Class ClassTests

    ''' <summary>
    ''' Runs each statement on Mod1.CN1 over a new connection. "Select" text returns a scalar, and
    ''' other text returns the affected row count.
    ''' </summary>
    Private Shared Function Run(ByVal sql As String) As Object
        Using con As New SqlConnection(Mod1.CN1)
            con.Open()
            Dim cmd As New SqlCommand(sql, con)
            If sql.StartsWith("Select") Then Return cmd.ExecuteScalar()
            Return cmd.ExecuteNonQuery()
        End Using
    End Function

    ''' <summary>
    ''' Opens the main window through LoginTests without changing its centre list.
    ''' </summary>
    Private Shared Function OpenMainfrm() As Mainfrm
        Return LoginTests.OpenMainfrm()
    End Function

    ' What a user's click or leaving a box raises on a control.
    Private Shared Sub Fire(ByVal c As Control, ByVal evt As String)
        ' The method is found by name among Control's protected members; for example, "GotFocus"
        ' calls OnGotFocus.
        GetType(Control).GetMethod("On" & evt, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    ' The Tab key pressed in a grid's cell.
    Private Shared Sub Tab(ByVal g As DataGridView)
        ' ProcessDataGridViewKey is the grid's own key handling. Invoked with Keys.Tab, it commits
        ' the edit and moves the current cell as a Tab keystroke would, without keyboard input.
        GetType(DataGridView).GetMethod("ProcessDataGridViewKey", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(g, {New KeyEventArgs(Keys.Tab)})
    End Sub

    ''' <summary>
    ''' Resets one batch of SC01 to a single class, 09:00 to 10:00 on 2031-05-05, with F1 and the
    ''' given venue. The callers' subqueries rely on this being the batch's only TimeTable row.
    ''' </summary>
    Private Shared Sub ClassOn(ByVal batch As String, ByVal venue As String)
        Run("Delete from TimeTable where BatchCode='" & batch & "'")
        Run("Delete from BatchDetails where BatchCode='" & batch & "'")
        Run("Insert into BatchDetails(BatchCode,CentCode) values('" & batch & "','SC01')")
        Run("Insert into TimeTable(BatchCode,TimeStart,TimeEnd,Dates,FacultyID,Descriptions,Venue,CentCode) values('" & batch & "','09:00','10:00','2031-05-05','F1','Maths','" & venue & "','SC01')")
    End Sub

    ''' <summary>
    ''' Phase1 of TPB1 is changed to Phase2 in the grid's data and saved with Update.
    ''' </summary>
    <Fact>
    Public Sub PhaseEntrySavesTheEditedPhaseOfABatch()
        Run("Delete from PhaseTab where Batchcode='TPB1'")
        Run("Delete from BatchDetails where BatchCode='TPB1'")
        Run("Insert into BatchDetails(BatchCode,CentCode) values('TPB1','SC01')")
        Run("Insert into PhaseTab(Phase,Batchcode,CentCode) values('Phase1','TPB1','SC01')")
        Dim boxes = LoginTests.RunUi(Sub()
                                         OpenMainfrm().PhaseEntryToolStripMenuItem1.PerformClick()
                                         Dim f = Academic_TimeTable.My.MyProject.Forms.PhaseEntryForm
                                         f.cmbCC.SelectedItem = "SC01"
                                         ' GotFocus is raised before the batch is picked, as a
                                         ' user entering the box would raise it.
                                         Fire(f.cmbBC, "GotFocus")
                                         f.cmbBC.SelectedItem = "TPB1"
                                         ' The edit goes to the DataRow behind the grid's
                                         ' DataView. EndEdit commits it, so Update sees a modified
                                         ' row.
                                         Dim r = CType(f.DataGrid1.DataSource, DataView)(0).Row
                                         r("Phase") = "Phase2" : r.EndEdit()
                                         f.cmdUpdate.PerformClick()
                                     End Sub)
        Assert.Contains("Successfully Updated.", boxes)
        ' TPB1 has one phase row, so the scalar reads the edited one.
        Assert.Equal("Phase2", Run("Select Phase from PhaseTab where Batchcode='TPB1'"))
    End Sub

    ' Two phases typed into the grid's new row, one after the other with Tab out of each row's last
    ' cell, as a user enters them: exactly those two rows are added, with the batch and centre (Mono
    ' once added a blank row as well, and its Tab went into the hidden SNo, losing the next row).
    <Fact>
    Public Sub PhaseEntrySavesTheRowsTypedIntoTheNewRow()
        ' Rows with a NULL phase are removed too, because the count below includes them.
        Run("Delete from PhaseTab where Batchcode='TPB2' or Phase is null")
        Run("Delete from BatchDetails where BatchCode='TPB2'")
        Run("Insert into BatchDetails(BatchCode,CentCode) values('TPB2','SC01')")
        Run("Insert into PhaseTab(Phase,Batchcode,CentCode) values('Phase1','TPB2','SC01')")
        Dim boxes = LoginTests.RunUi(Sub()
                                         OpenMainfrm().PhaseEntryToolStripMenuItem1.PerformClick()
                                         Dim f = Academic_TimeTable.My.MyProject.Forms.PhaseEntryForm
                                         f.cmbCC.SelectedItem = "SC01"
                                         Fire(f.cmbBC, "GotFocus")
                                         f.cmbBC.SelectedItem = "TPB2"
                                         Dim g = f.DataGrid1
                                         g.Focus()
                                         ' Editing starts in the first cell of the grid's new row.
                                         g.CurrentCell = g.Rows(g.NewRowIndex).Cells(0)
                                         For Each phase In {"Phase2", "Phase3"}
                                             ' BeginEdit opens the cell's editor, and its text is
                                             ' set as if typed.
                                             g.BeginEdit(True) : g.EditingControl.Text = phase
                                             ' Three Tabs cross the row and leave its last cell.
                                             ' This commits the row and moves to a fresh new row
                                             ' for the next phase.
                                             Tab(g) : Tab(g) : Tab(g)
                                         Next
                                         f.cmdUpdate.PerformClick()
                                     End Sub)
        Assert.Contains("Successfully Updated.", boxes)
        ' 3 = Phase1 + Phase2 + Phase3. A blank row with a NULL phase would make it 4.
        Assert.Equal(3, CInt(Run("Select count(*) from PhaseTab where Batchcode='TPB2' or Phase is null")))
        ' Only the phase was typed, so the batch and centre must come from the form's selections.
        Assert.Equal(2, CInt(Run("Select count(*) from PhaseTab where Batchcode='TPB2' and CentCode='SC01' and Phase in ('Phase2','Phase3')")))
    End Sub

    ''' <summary>
    ''' The class is moved from R1 to R2 and given to F2, and the move is logged.
    ''' </summary>
    <Fact>
    Public Sub ClassRearrangedMovesTheClassAndLogsIt()
        ClassOn("TRB1", "R1")
        ' Earlier runs' log rows are cleared, so the scalar below reads this run's row.
        Run("Delete from TimeTableReArr where BatchCode='TRB1'")
        Dim boxes = LoginTests.RunUi(Sub()
                                         OpenMainfrm().ClassRearrangedToolStripMenuItem1.PerformClick()
                                         Dim f = Academic_TimeTable.My.MyProject.Forms.ClassRearranged
                                         f.cmbCC.SelectedItem = "SC01"
                                         f.cmbBC.SelectedItem = "TRB1"
                                         f.Calendar1.Value = New Date(2031, 5, 5)
                                         f.cmdProceed.PerformClick()
                                         f.DataGrid1.Rows(0).Selected = True
                                         Fire(f.DataGrid1, "Click")
                                         f.cmdConfirm.PerformClick()
                                         f.cmbVenue.Text = "R2"
                                         ' cmbRA holds the faculty the class goes to, as the
                                         ' RearrangedTo assertion shows.
                                         f.cmbRA.Text = "F2"
                                         f.cmdSave.PerformClick()
                                     End Sub)
        Assert.Contains("Success!!!", boxes)
        Assert.Equal("R2", Run("Select Venue from TimeTable where BatchCode='TRB1'"))
        ' The log row must carry F2 and the user ttadmin.
        Assert.Equal("F2", Run("Select RearrangedTo from TimeTableReArr where BatchCode='TRB1' and LogBy='ttadmin'"))
    End Sub

    ''' <summary>
    ''' Trace: the class runs 09:00 to 10:00. "0915" starts 15 minutes late, and "955", read as
    ''' 9:55, ends 5 minutes early.
    ''' </summary>
    <Fact>
    Public Sub ClassStartingLateRecordsTheMinutesLateAndEarly()
        ClassOn("TLB1", "R1")
        ' The = subquery needs a single TimeTable row for TLB1, which ClassOn leaves.
        Run("Delete from ClassStartLate where ClassID=(Select ClassID from TimeTable where BatchCode='TLB1')")
        Dim boxes = LoginTests.RunUi(Sub()
                                         OpenMainfrm().ClassStartingLateToolStripMenuItem.PerformClick()
                                         Dim f = Academic_TimeTable.My.MyProject.Forms.ClassStartLate
                                         f.cmbCC.SelectedItem = "SC01"
                                         f.cmbBC.SelectedItem = "TLB1"
                                         f.Calendar1.Value = New Date(2031, 5, 5)
                                         f.cmdProceed.PerformClick()
                                         f.DataGrid1.Rows(0).Selected = True
                                         Fire(f.DataGrid1, "Click")
                                         f.cmdConfirm.PerformClick()
                                         f.txtATS.Text = "0915"
                                         Fire(f.txtATS, "LostFocus")
                                         ' Three digits with no leading zero must still be taken
                                         ' as 9:55.
                                         f.txtATE.Text = "955"
                                         Fire(f.txtATE, "LostFocus")
                                         f.cmdSave.PerformClick()
                                     End Sub)
        Assert.Contains("Successfully Submitted", boxes)
        ' The text must match exactly, including the capitals of "late." and "Early.".
        Assert.Equal("15 Mins late.", Run("Select LateStartBy from ClassStartLate where ClassID=(Select ClassID from TimeTable where BatchCode='TLB1')"))
        Assert.Equal("5 Mins Early.", Run("Select LateEndBy from ClassStartLate where ClassID=(Select ClassID from TimeTable where BatchCode='TLB1')"))
    End Sub

    ' An edited row saved, then two rows typed into the grid's new row after that save, with Tab across
    ' each row and out of its end, and saved too: each is saved once and whole (Mono once lost them or
    ' split them, the grid left without the focus, and its Tab went into the hidden sno).
    <Fact>
    Public Sub CalendarOfActivitiesSavesTheCentresEditedGrid()
        ' Rows with a NULL BatchCode are removed too, because the count below includes them.
        Run("Delete from calendaractivity where BatchCode in ('TCB1','TCB2','TCB3') or BatchCode is null")
        Run("Insert into calendaractivity(BatchCode,Activity,StartDate,EndDate,centcode,remarks) values('TCB1','Test','2031-05-05','2031-05-06','SC01','old')")
        Dim boxes = LoginTests.RunUi(Sub()
                                         OpenMainfrm().AddEditDeleteToolStripMenuItem.PerformClick()
                                         Dim f = Academic_TimeTable.My.MyProject.Forms.CalendarOfActivityInsert
                                         f.cmbCC.Text = "SC01"
                                         ' cmbSubmit loads SC01's activities. The row is then
                                         ' edited in Mod1.dsMaster's first table, which Update
                                         ' saves, as the remarks check shows.
                                         f.cmbSubmit.PerformClick()
                                         Dim r = Mod1.dsMaster.Tables(0).Select("BatchCode='TCB1'")(0)
                                         r("remarks") = "new" : r.EndEdit()
                                         ' The first save covers only the edited row; the new rows
                                         ' are typed after it.
                                         f.cmdUpdate.PerformClick()
                                         Dim g = f.DataGrid1
                                         g.CurrentCell = g.Rows(g.NewRowIndex).Cells(0)
                                         ' Each row takes six entries: batch, activity, start and
                                         ' end as day-month-year, an empty entry that only tabs
                                         ' past the fifth column, and remarks. "07-05-2031" must
                                         ' be saved as 2031-05-07.
                                         For Each v In {"TCB2", "Talk", "07-05-2031", "08-05-2031", "", "new2", "TCB3", "Quiz", "09-05-2031", "10-05-2031", "", "new3"}
                                             ' An empty entry opens no editor and only moves on.
                                             If v <> "" Then g.BeginEdit(True) : g.EditingControl.Text = v
                                             ' The Tab after a row's last entry leaves the row,
                                             ' committing it and opening a new one.
                                             Tab(g)
                                         Next
                                         f.cmdUpdate.PerformClick()
                                     End Sub)
        ' One success message for each of the two saves, and nothing else.
        Assert.Equal({"Successfully Updated.", "Successfully Updated."}, boxes.ToArray())
        Assert.Equal("new", Run("Select remarks from calendaractivity where BatchCode='TCB1'"))
        ' Exactly the two typed rows, with no blank NULL-batch row.
        Assert.Equal(2, CInt(Run("Select count(*) from calendaractivity where BatchCode in ('TCB2','TCB3') or BatchCode is null")))
        ' centcode SC01 was not typed; it must come from the form's centre.
        Assert.Equal(1, CInt(Run("Select count(*) from calendaractivity where BatchCode='TCB2' and Activity='Talk' and StartDate='2031-05-07' and EndDate='2031-05-08' and centcode='SC01' and remarks='new2'")))
        Assert.Equal(1, CInt(Run("Select count(*) from calendaractivity where BatchCode='TCB3' and Activity='Quiz' and StartDate='2031-05-09' and EndDate='2031-05-10' and centcode='SC01' and remarks='new3'")))
    End Sub
    ''' <summary>
    ''' Runs one statement on MainModule.CON1 and discards the result.
    ''' </summary>
    Private Shared Sub Local(ByVal sql As String)
        Using con As New SqlConnection(MainModule.CON1)
            con.Open()
            Dim cmd As New SqlCommand(sql, con)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ' Creation Module: the wizard's week and batch open ttblack; a faculty member is put into the
    ' batch's Monday slot through its menu, Save writes the week and Excel exports it.
    <Fact>
    Public Sub CreationModuleMakesTheWeekSavesAndExportsIt()
        ' Clears the creation tables the test fills, so leftovers cannot add slots, links or lots.
        Local("Delete from timestemp where BatchCode='TTW1'")
        Local("Delete from batchdetails0 where batchcode='TTW1'")
        Local("Delete from slott where slotcode='TS9'")
        Local("Delete from facultybatchassociationt where batchcode='TTW1'")
        Local("Delete from batchcontrolst where batchlot='TTL9'")
        ' Batch TTW1 of lot TTL9 has venue R9, the venue the saved class must get.
        Local("Insert into batchdetails0(centrecode,batchlot,batchcode,venue) values('SC01','TTL9','TTW1','R9')")
        Local("Insert into slott(studycentrecode,daycode,starttime,endtime,slotcode) values('SC01','Mon','09:00','10:00','TS9')")
        ' E9 is the only faculty linked to TTW1, so the grid's menu offers it.
        Local("Insert into facultybatchassociationt(centrecode,batchcode,subjectcode,employeecode,classestakenat) values('SC01','TTW1','S9','E9','SC01')")
        ' Lot TTL9 plans the activity Class from 2026-05-01 to 2026-05-31, which covers the chosen
        ' week and is the Phase the saved class must carry.
        Local("Insert into batchcontrolst(studycentrecode,batchlot,activity,startdateplanned,enddateplanned,phaseplanlot) values('SC01','TTL9','Class','2026-05-01','2026-05-31','P1')")
        ' A folder of its own: Mono's save dialog reads the folder it shows, and a FIFO in the
        ' temporary folder (a .NET process's debug pipe) would hold it.
        Dim xls = IO.Path.Combine(IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), "ttw1")).FullName, "ttw1.xls")
        ' Removes a sheet from an earlier run so the checks read this run's.
        IO.File.Delete(xls)
        Dim boxes = LoginTests.RunUi(Sub()
                                         OpenMainfrm().CreationModuleToolStripMenuItem.PerformClick()
                                         Dim w = Academic_TimeTable.My.MyProject.Forms.Ttwizard1
                                         ' 2026-05-04 is a Monday, so the Mon slot falls on that
                                         ' date.
                                         w.dtfrom.Value = New Date(2026, 5, 4)
                                         w.clbatch.SetItemChecked(w.clbatch.Items.IndexOf("TTW1"), True)
                                         w.Button1.PerformClick()
                                         Dim f = Academic_TimeTable.My.MyProject.Forms.ttblack
                                         ' The slot grid shows the start and end times joined by a
                                         ' hyphen.
                                         Assert.Equal("09:00-10:00", f.dgslot1(0, 0).Value)
                                         f.dgbatch1.CurrentCell = f.dgbatch1(0, 0)
                                         ' A right click on the grid: the menu's source control, then Opening.
                                         GetType(ContextMenuStrip).GetField("source_control", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(f.ContextMenuStrip2, f.dgbatch1)
                                         ' Show raises Opening, whose handler builds the menu's
                                         ' faculty items for the current cell of the source
                                         ' control set above.
                                         f.ContextMenuStrip2.Show(f.dgbatch1, New Point(5, 5))
                                         ' First throws unless an item for E9 was built.
                                         f.ContextMenuStrip2.Items.Cast(Of ToolStripItem).First(Function(i) i.Text = "E9").PerformClick()
                                         f.ContextMenuStrip2.Close()
                                         Assert.Equal("E9", f.dgbatch1(0, 0).Value)
                                         ' Button5 saves the week; its message is the "Completed,"
                                         ' asserted below.
                                         f.Button5.PerformClick()
                                         f.SaveFileDialog1.FileName = xls
                                         Dim t As New Timer With {.Interval = 300}
                                         AddHandler t.Tick, Sub()
                                                                ' Besides the field lookup, the tick acts only while
                                                                ' the dialog exists and a form is open.
                                                                If f.SaveFileDialog1 IsNot Nothing AndAlso Application.OpenForms.Count > 0 Then
                                                                    Dim b = GetType(FileDialog).GetField("openSaveButton", BindingFlags.NonPublic Or BindingFlags.Instance)
                                                                    If b IsNot Nothing Then CType(b.GetValue(f.SaveFileDialog1), Button).PerformClick()
                                                                End If
                                                            End Sub
                                         t.Start()
                                         ' Button6 shows the save dialog modally, and the timer's
                                         ' tick accepts the name set above.
                                         f.Button6.PerformClick()
                                         t.Stop()
                                     End Sub)
        Assert.Contains("Completed,", boxes)
        Using con As New SqlConnection(MainModule.CON1)
            con.Open()
            Dim r = New SqlCommand("Select FacultyID,Venue,Phase,Dates from timestemp where BatchCode='TTW1' and TimeStart='09:00'", con).ExecuteReader()
            Assert.True(r.Read())
            ' Faculty E9 comes from the menu, venue R9 from batchdetails0, and phase Class from
            ' batchcontrolst.
            Assert.Equal({"E9", "R9", "Class"}, {r(0), r(1), r(2)})
            ' Dates holds the Monday picked in the wizard.
            Assert.Equal(New Date(2026, 5, 4), r(3))
        End Using
        ' The sheet: headers, the date's row, then the slot's row with the batch's faculty.
        Dim sheet = New Microsoft.Office.Interop.Excel.Application().Workbooks.Open(xls).Worksheets(1)
        ' Row 1, column 4 is the batch header. Row 3 is the slot's row, with its time in column 2
        ' and the batch's faculty in column 4.
        Assert.Equal({"TTW1", "09:00-10:00", "E9"}, {CStr(sheet.Cells(1, 4).Value), CStr(sheet.Cells(3, 2).Value), CStr(sheet.Cells(3, 4).Value)})
    End Sub
End Class
