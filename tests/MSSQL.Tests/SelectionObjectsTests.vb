' Each test seeds rows (mostly in sovereign, some in eexaminations and coachingdb), opens a
' selection or enrolment screen from Form1's menu inside LoginTests.RunUi, and asserts on the
' message boxes and on the tables afterwards. The screens block on modal file dialogs, so SaveAs
' and OpenFile start a UI timer before the click and answer the dialog from its Tick while the
' click waits. Workbook writes the sheets that the imports read through Excel interop. Sheet reads
' an export back as a list of names, and Pick drives the date, centre and programme lists that the
' R and Aid screens need before they export.
Imports System.IO
Imports System.Reflection
Imports Xunit

' The selection jobs, each from Form1's menu: Goal Setting's bench report, Batch Association's
' duplicates, Not Selected's live export and Selected Not Joined's export of last night.
Public Class SelectionObjectsTests

    ''' <summary>
    ''' Binds the sovereign database; tests that touch eexaminations or coachingdb call TestDb.Sql
    ''' directly.
    ''' </summary>
    Private Shared Function Sql(ByVal text As String, ByVal ParamArray values() As Object) As Object
        Return TestDb.Sql("sovereign", text, values)
    End Function

    ' Answers the export's save dialog with the file given (in a folder of its own: Mono's dialog
    ' lists the folder it opens), as the user would.
    Friend Shared Sub SaveAs(ByVal target As String, ByVal export As Action)
        ' Only this dialog's FileName is primed and only its button is pressed, so the export
        ' being driven must show exportmailid's SaveFileDialog1.
        Dim dialog = MSSQL.My.MyProject.Forms.exportmailid.SaveFileDialog1
        dialog.FileName = target
        ' The timer ticks on the UI thread's message loop, which the modal dialog keeps pumping,
        ' so Tick runs while export() is still blocked in the dialog.
        Dim t As New Timer With {.Interval = 300}
        AddHandler t.Tick, Sub()
                               ' The save button is reached through the private field
                               ' openSaveButton; if the field is not found, nothing is pressed and
                               ' the dialog stays open.
                               Dim b = GetType(FileDialog).GetField("openSaveButton", BindingFlags.NonPublic Or BindingFlags.Instance)
                               If b IsNot Nothing Then CType(b.GetValue(dialog), Button).PerformClick()
                           End Sub
        t.Start()
        export()
        ' Stopping after export returns keeps the timer from pressing a later dialog of the next
        ' test.
        t.Stop()
    End Sub

    <Fact>
    Public Sub GoalSettingShowsTheBenchOfTheEnrolment()
        Sql("delete from enrollments where enrollmentno='E3000000000G1'")
        Sql("delete from testresults where regno='30GR1'")
        Sql("delete from batchassociation where eno='E3000000000G1'")
        ' The enrolment, test result and batch association are linked by regno and eno, so the
        ' report's single row combines all three.
        Sql("insert into enrollments (enrollmentno, regno, candidatename, cstudycentre) values ('E3000000000G1', '30GR1', 'Goal One', '30')")
        Sql("insert into testresults (regno, candidatename, theory, rpi) values ('30GR1', 'Goal One', 'PHY,CHE', '87')")
        Sql("insert into batchassociation (eno, batchcode, cstudy) values ('E3000000000G1', 'B30G', '30')")
        LoginTests.RunUi(Sub()
                             LoginTests.Login("13983", "reg2010")
                             MSSQL.My.MyProject.Forms.Form1.mnuReportsGoalSetting.PerformClick()
                             Dim g = MSSQL.My.MyProject.Forms.Goals
                             g.peno.Text = "E3000000000G1"
                             g.Button1.PerformClick()
                             ' The viewer's first DataGridView carries the report's DataTable;
                             ' First throws if the viewer holds none.
                             Dim rows = CType(g.CrystalReportViewer1.Controls.OfType(Of DataGridView)().First().DataSource, DataTable).Rows
                             Assert.Equal(1, rows.Count)
                             ' The report's subjects come from testresults.theory and its bench
                             ' from rpi, as the seeded values show.
                             Assert.Equal({"Goal One", "B30G", "PHY,CHE", "87"}, {rows(0)("candidatename"), rows(0)("batchcode"), rows(0)("subjects"), rows(0)("bench")})
                         End Sub)
    End Sub

    <Fact>
    Public Sub BatchAssociationListsAndDeletesTheDuplicates()
        Sql("delete from studycentres where studycentrecode='30'")
        Sql("insert into studycentres (studycentrecode, shortname) values ('30', 'T30')")
        Sql("delete from batchassociation where eno like 'E3000000000D%'")
        ' E3000000000D1 has three batches (B1, B2, B3) and E3000000000D2 has one, so only D1
        ' counts as a duplicate.
        Sql("insert into batchassociation (eno, batchcode, cstudy) values ('E3000000000D1', 'B1', '30'), ('E3000000000D1', 'B2', '30'), ('E3000000000D1', 'B3', '30'), ('E3000000000D2', 'B1', '30')")
        Dim boxes = LoginTests.RunUi(Sub()
                                         LoginTests.Login("13983", "reg2010")
                                         MSSQL.My.MyProject.Forms.Form1.mnuEnrollmentBatchAssociation.PerformClick()
                                         Dim b = MSSQL.My.MyProject.Forms.batchassociate3
                                         ' Study centres are listed as code and short name joined
                                         ' by a space.
                                         b.lstudy.SetItemChecked(b.lstudy.Items.IndexOf("30 T30"), True)
                                         b.Button4.PerformClick()
                                         ' Comparing with the string's Equals tolerates a null
                                         ' cell, such as the grid's blank new row.
                                         Assert.Equal(3, b.DataGridView1.Rows.Cast(Of DataGridViewRow).Count(Function(r) "E3000000000D1".Equals(r.Cells(0).Value)))
                                         b.Button1.PerformClick()
                                     End Sub)
        Assert.Contains("Completed.", boxes)
        ' group_concat gives just "B1" only if exactly one D1 row remains, so deleting the
        ' duplicates keeps the first batch.
        Assert.Equal("B1", CStr(Sql("select group_concat(batchcode) from batchassociation where eno='E3000000000D1'")))
        Assert.Equal(1, CInt(Sql("select count(*) from batchassociation where eno='E3000000000D2'")))
    End Sub

    ' Not Selected: Proceed lists nsq's columns; Export Live Data writes the not selected (nsqp) to
    ' the workbook chosen and logs the export.
    <Fact>
    Public Sub NotSelectedExportWritesTheNotSelectedAndLogsIt()
        Sql("delete from registration where regno like '30NS%'")
        Sql("delete from testresults where regno like '30NS%'")
        Sql("delete from exportlog where userid='13983-ADMIN'")
        Sql("insert into registration (regno, regcentre, testcentre, testdate, preference1) values ('30NS1', '11', '101', '2031-06-01', '7001'), ('30NS2', '11', '101', '2031-06-01', '7001')")
        ' 30NS1 is not selected (NS) and 30NS2 is selected (SEL), so only "Not Picked" belongs in
        ' the export.
        Sql("insert into testresults (regno, candidatename, status) values ('30NS1', 'Not Picked', 'NS'), ('30NS2', 'Picked', 'SEL')")
        ' CreateDirectory returns the folder even if it exists; each test writes its own file name
        ' there, and the file is deleted first so a file left by an earlier run cannot pass the
        ' test.
        Dim xls = Path.Combine(Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "export30")).FullName, "notselected30.xls")
        File.Delete(xls)
        LoginTests.RunUi(Sub()
                             LoginTests.Login("13983", "reg2010")
                             MSSQL.My.MyProject.Forms.Form1.mnuAdmissionTestResultNotSelected.PerformClick()
                             Dim n = MSSQL.My.MyProject.Forms.NotSelected
                             n.Button1.PerformClick()
                             n.fieldlist.SetItemChecked(n.fieldlist.Items.IndexOf("regnos"), True)
                             n.fieldlist.SetItemChecked(n.fieldlist.Items.IndexOf("candidatename"), True)
                             ' The save dialog is answered while Export's click waits on it.
                             SaveAs(xls, Sub() n.Export.PerformClick())
                         End Sub)
        Dim names = Sheet(xls)
        Assert.Contains("Not Picked", names)
        ' Assert.DoesNotContain checks whole cells, so "Not Picked" does not count as a match for
        ' "Picked".
        Assert.DoesNotContain("Picked", names)
        ' The logged command begins with the ticked columns, comma-joined in the order they were
        ' ticked.
        Assert.StartsWith("select regnos,candidatename from snjq", CStr(Sql("select sqlcommand from exportlog where userid='13983-ADMIN'")))
    End Sub

    ' Selected Not Joined: Export Data (Updated Last Night) writes the selected not enrolled (snjqp1).
    <Fact>
    Public Sub SelectedNotJoinedExportWritesTheSelectedNotEnrolled()
        Sql("delete from registration where regno like '30SJ%'")
        Sql("delete from testresults where regno like '30SJ%'")
        Sql("delete from enrollments where regno like '30SJ%'")
        Sql("insert into registration (regno, regcentre, testcentre, testdate, preference1) values ('30SJ1', '11', '101', '2031-06-02', '7001'), ('30SJ2', '11', '101', '2031-06-02', '7001')")
        Sql("insert into testresults (regno, candidatename, status) values ('30SJ1', 'Not Joined', 'SEL'), ('30SJ2', 'Joined', 'SEL')")
        ' The enrolment marks 30SJ2 as joined, which leaves only 30SJ1 for the export.
        Sql("insert into enrollments (enrollmentno, regno) values ('E30000000SJ2', '30SJ2')")
        Dim xls = Path.Combine(Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "export30")).FullName, "snj30.xls")
        File.Delete(xls)
        LoginTests.RunUi(Sub()
                             LoginTests.Login("13983", "reg2010")
                             MSSQL.My.MyProject.Forms.Form1.mnuAdmissionTestResultSelectedNotJoined.PerformClick()
                             Dim s = MSSQL.My.MyProject.Forms.snjexport
                             s.Button1.PerformClick()
                             s.fieldlist.SetItemChecked(s.fieldlist.Items.IndexOf("candidatename"), True)
                             SaveAs(xls, Sub() s.Button2.PerformClick())
                         End Sub)
        Dim names = Sheet(xls)
        Assert.Contains("Not Joined", names)
        Assert.DoesNotContain("Joined", names)
    End Sub

    ' A test date's schedule of test centre 101 (short name DELHI) and programme 7001 (class P7001).
    Private Shared Sub ScheduleOf(ByVal td As String)
        Sql("delete from programs where programcode='7001'")
        ' pcl is what the programme list shows after the code, giving "7001 P7001".
        Sql("insert into programs (programcode, programname, pcl) values ('7001', 'PROGRAMME 7001', 'P7001')")
        ' Clearing every schedule of the date leaves centre 101 as the only centre listed for it.
        Sql("delete from schedules where testdate=@p0", td)
        Sql("insert into schedules (programcode, testcentrecode, testdate) values ('7001', '101', @p0)", td)
    End Sub

    ' Picks the test date of the dates Proceed listed and the control centre, then Tab to the test
    ' centres and to the programmes each lists, as the user does on Not Selected (R) and Selected Not
    ' Joined (Aid) (the focus events raised as Tab raises them: no focus moves under Xvfb).
    Private Shared Sub Pick(ByVal screen As Form, ByVal td As Date)
        ' Controls.Find searches nested containers; indexing (0) throws if no control of that name
        ' exists.
        Dim list = Function(n As String) CType(screen.Controls.Find(n, True)(0), CheckedListBox)
        ' Lost focus is raised on the list being left before got focus on the list being entered,
        ' the order that a Tab raises them.
        Dim tab = Sub(from As String, [to] As String)
                      GetType(Control).GetMethod("OnLostFocus", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(list(from), {EventArgs.Empty})
                      GetType(Control).GetMethod("OnGotFocus", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(list([to]), {EventArgs.Empty})
                  End Sub
        ' A window of one day on each side of td makes Proceed (Button1) list td among the test
        ' dates.
        CType(screen.Controls.Find("DateTimePicker1", True)(0), DateTimePicker).Value = td.AddDays(-1)
        CType(screen.Controls.Find("DateTimePicker2", True)(0), DateTimePicker).Value = td.AddDays(1)
        CType(screen.Controls.Find("Button1", True)(0), Button).PerformClick()
        ' The test dates are listed as dd/MM/yyyy text, so the item is found by that exact format.
        list("ltestdate").SetItemChecked(list("ltestdate").Items.IndexOf(td.ToString("dd/MM/yyyy")), True)
        ' The control centre "11 DEL" matches the seeded registrations' regcentre '11'.
        list("lregcentre").SetItemChecked(list("lregcentre").Items.IndexOf("11 DEL"), True)
        tab("lregcentre", "ltestcentre")
        ' Entering the centre list fills it from the date and control centre just checked, so the
        ' schedule seeded by ScheduleOf must exist.
        Assert.Equal({"101 DELHI"}, list("ltestcentre").Items.Cast(Of Object).Select(Function(i) i.ToString()).ToArray())
        list("ltestcentre").SetItemChecked(0, True)
        tab("ltestcentre", "lprogram")
        Assert.Equal({"7001 P7001"}, list("lprogram").Items.Cast(Of Object).Select(Function(i) i.ToString()).ToArray())
        list("lprogram").SetItemChecked(0, True)
    End Sub

    ' Not Selected (R): the test centres and programmes of the date picked, then Export Data (Updated
    ' last Night) writes their not selected of last night (nsqp1).
    <Fact>
    Public Sub NotSelectedRExportWritesLastNightsNotSelected()
        Sql("delete from registration where regno like '30NR%'")
        Sql("delete from testresults where regno like '30NR%'")
        Sql("insert into registration (regno, regcentre, testcentre, testdate, preference1) values ('30NR1', '11', '101', '2031-06-03', '7001'), ('30NR2', '11', '101', '2031-06-03', '7001')")
        ' As in the live export, only the NS candidate "Not Taken" belongs in last night's sheet.
        Sql("insert into testresults (regno, candidatename, status) values ('30NR1', 'Not Taken', 'NS'), ('30NR2', 'Taken', 'SEL')")
        ScheduleOf("2031-06-03")
        Dim xls = Path.Combine(Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "export30")).FullName, "notselectedr30.xls")
        File.Delete(xls)
        LoginTests.RunUi(Sub()
                             LoginTests.Login("13983", "reg2010")
                             MSSQL.My.MyProject.Forms.Form1.mnuAdmissionTestResultNotSelectedR.PerformClick()
                             Dim n = MSSQL.My.MyProject.Forms.NotSelectedR
                             ' The date literal is month/day/year, so it is 3 June 2031, the date
                             ' seeded above.
                             Pick(n, #6/3/2031#)
                             n.fieldlist.SetItemChecked(n.fieldlist.Items.IndexOf("candidatename"), True)
                             SaveAs(xls, Sub() n.Button2.PerformClick())
                         End Sub)
        Dim names = Sheet(xls)
        Assert.Contains("Not Taken", names)
        Assert.DoesNotContain("Taken", names)
    End Sub

    ' Selected Not Joined (Aid): the test centres and programmes of the date picked, then its Export
    ' Data (Updated Last Night) writes their selected not enrolled (snjqp1).
    <Fact>
    Public Sub SelectedNotJoinedAidExportWritesTheSelectedNotEnrolled()
        Sql("delete from registration where regno like '30SA%'")
        Sql("delete from testresults where regno like '30SA%'")
        Sql("delete from enrollments where regno like '30SA%'")
        Sql("insert into registration (regno, regcentre, testcentre, testdate, preference1) values ('30SA1', '11', '101', '2031-06-04', '7001'), ('30SA2', '11', '101', '2031-06-04', '7001')")
        Sql("insert into testresults (regno, candidatename, status) values ('30SA1', 'Aid Waiting', 'SEL'), ('30SA2', 'Aid Enrolled', 'SEL')")
        ' 30SA2's enrolment marks it as joined, leaving "Aid Waiting" as the only name for the
        ' export.
        Sql("insert into enrollments (enrollmentno, regno) values ('E30000000SA2', '30SA2')")
        ScheduleOf("2031-06-04")
        Dim xls = Path.Combine(Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "export30")).FullName, "snjaid30.xls")
        File.Delete(xls)
        LoginTests.RunUi(Sub()
                             LoginTests.Login("13983", "reg2010")
                             MSSQL.My.MyProject.Forms.Form1.mnuAdmissionTestResultSelectedNotJoinedAid.PerformClick()
                             Dim s = MSSQL.My.MyProject.Forms.sNJexportR
                             Pick(s, #6/4/2031#)
                             s.fieldlist.SetItemChecked(s.fieldlist.Items.IndexOf("candidatename"), True)
                             SaveAs(xls, Sub() s.Button2.PerformClick())
                         End Sub)
        Dim names = Sheet(xls)
        Assert.Contains("Aid Waiting", names)
        Assert.DoesNotContain("Aid Enrolled", names)
    End Sub

    ' Import Data: a sheet row without an end date associates the enrolment with its batch and copies
    ' the student's details to the exam server; a row with one ends the association there; a row
    ' without its batch code is refused.
    <Fact>
    Public Sub ImportDataAssociatesAndEndsBatchesOnTheExamServer()
        Sql("delete from studycentres where studycentrecode='30'")
        Sql("insert into studycentres (studycentrecode, shortname) values ('30', 'T30')")
        ' The three enrolments I1, I2 and I3 at centre 30 match the sheet's three rows; the import
        ' is run for that study centre.
        Sql("delete from studentdata where enrollmentno like 'E3000000000I%'")
        Sql("insert into studentdata (enrollmentno, cstudycentre) values ('E3000000000I1', '30'), ('E3000000000I2', '30'), ('E3000000000I3', '30')")
        Sql("delete from enrollments where enrollmentno='E3000000000I1'")
        ' I1's enrolment and student id supply the name "Import One" that the import copies to the
        ' exam server.
        Sql("insert into enrollments (enrollmentno, sid, regno) values ('E3000000000I1', '30I1', '30IR1')")
        Sql("delete from studentid where studid='30I1'")
        Sql("insert into studentid (studid, candidatename) values ('30I1', 'Import One')")
        Sql("delete from batchassociation where eno like 'E3000000000I%'")
        TestDb.Sql("eexaminations", "delete from batchassociation where eno like 'E3000000000I%'")
        TestDb.Sql("eexaminations", "delete from studentdetailst where enrollmentno like 'E3000000000I%'")
        ' I2 already has an association and student details on the exam server, which its row with
        ' an end date removes.
        TestDb.Sql("eexaminations", "insert into batchassociation (eno, batchcode, cstudy) values ('E3000000000I2', 'B30I', '30')")
        TestDb.Sql("eexaminations", "insert into studentdetailst (enrollmentno, batchcode, cstudy) values ('E3000000000I2', 'B30I', '30')")
        Dim xls = Path.Combine(Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "import30")).FullName, "batches30.xls")
        ' Rows after the header are numbered from 1, so I3, which lacks a batch code, is "record
        ' number 3" in the refusal.
        Workbook(xls, {"ENO", "BATCHCODE", "ENDDATE", "REASON", "SNO", "CSTUDY"},
                 {"E3000000000I1", "B30I", Nothing, Nothing, Nothing, "30"},
                 {"E3000000000I2", "B30I", "2031-03-31", "Left", Nothing, "30"},
                 {"E3000000000I3", Nothing, Nothing, Nothing, Nothing, "30"})
        Dim boxes = LoginTests.RunUi(Sub()
                                         LoginTests.Login("13983", "reg2010")
                                         MSSQL.My.MyProject.Forms.Form1.mnuEnrollmentImportData.PerformClick()
                                         Dim i = MSSQL.My.MyProject.Forms.Importscr
                                         i.lstudy.SetItemChecked(i.lstudy.Items.IndexOf("30 T30"), True)
                                         ' Button7's open dialog is answered with the sheet while
                                         ' the click waits.
                                         OpenFile(xls, Sub() i.Button7.PerformClick())
                                     End Sub, answerYes:=True)
        Assert.Contains("Completed", boxes)
        Assert.Contains("Sorry, Enrollmentno, Batchcode, Studycentre are mandatory fields for the record number 3", boxes)
        ' Locally both I1 and I2 keep an association row, while on the exam server only I1's
        ' remains and I2's details are gone.
        Assert.Equal(2, CInt(Sql("select count(*) from batchassociation where eno like 'E3000000000I%'")))
        Assert.Equal("Import One", TestDb.Sql("eexaminations", "select candidatename from studentdetailst where enrollmentno='E3000000000I1'"))
        Assert.Equal("E3000000000I1", TestDb.Sql("eexaminations", "select group_concat(eno) from batchassociation where eno like 'E3000000000I%'"))
        Assert.Equal(0, CInt(TestDb.Sql("eexaminations", "select count(*) from studentdetailst where enrollmentno='E3000000000I2'")))
    End Sub

    ' Online Update Requests (Review): Update with the batch ticked keeps the open association in
    ' batchmodified and gives it the requested batch; the queue is then empty.
    <Fact>
    Public Sub OnlineUpdateReviewUpdateChangesTheBatch()
        Sql("delete from studentid where studid='30102'")
        Sql("insert into studentid (studid, candidatename, dateofbirth) values ('30102', 'Ravi Batch', '2008-02-03')")
        Sql("delete from studentdata where enrollmentno='E301020000001'")
        Sql("insert into studentdata (studid, enrollmentno, candidatename) values ('30102', 'E301020000001', 'Ravi Batch')")
        Sql("delete from batchassociation where eno='E301020000001'")
        Sql("delete from batchmodified where eno='E301020000001'")
        Sql("insert into batchassociation (eno, batchcode, cstudy) values ('E301020000001', 'B30OLD', '11')")
        ' Removing every pending request (status null) leaves this request as the only one in the
        ' review queue.
        TestDb.Sql("coachingdb", "delete from fiitonlinetab where status is null")
        TestDb.Sql("coachingdb", "insert into fiitonlinetab (rno, candidatename, centrecode, rownum1, batchcode) values ('E301020000001', 'Ravi Batch', '11', 1, 'B30NEW')")
        Dim boxes = LoginTests.RunUi(Sub()
                                         LoginTests.Login("13983", "reg2010")
                                         MSSQL.My.MyProject.Forms.Form1.mnuEnrollmentOnlineUpdateRequestsReview.PerformClick()
                                         Dim w = MSSQL.My.MyProject.Forms.webedit1
                                         w.Button2.PerformClick()
                                         ' Loading the request (Button2) ticks the batch box by
                                         ' itself, since the request carries a batch code.
                                         Assert.True(w.CheckBox20.Checked)
                                         w.Button7.PerformClick()
                                     End Sub)
        Assert.Contains("Updated Successfully.", boxes)
        ' The user's modifier is stored as the login id with "-ADMIN" appended, and batchmodified
        ' keeps the batch held before the update.
        Assert.Equal("B30OLD", Sql("select batchcode from batchmodified where eno='E301020000001' and modifier='13983-ADMIN'"))
        Assert.Equal("B30NEW", Sql("select batchcode from batchassociation where eno='E301020000001'"))
    End Sub

    ' Test Schedules > Edit: Import (Button7) seats the candidates as the centre's sheet
    ' c:\schedule<centre>.xls gives them (under Mono c:/schedule<centre>.xls in the working folder)
    ' and lists the rooms.
    <Fact>
    Public Sub ScheduleImportSeatsTheCandidatesOfTheSheet()
        Sql("delete from registration where testcentre='101' and testdate='2031-05-12'")
        Sql("insert into registration (regno, testcentre, testdate, class, live) values ('SI0401', '101', '2031-05-12', '04', 1), ('SI0402', '101', '2031-05-12', '04', 1)")
        ' A folder literally named "c:" under the working directory stands where the screen looks
        ' for schedule101.xls under Mono.
        Dim xls = Path.Combine(Directory.CreateDirectory(Path.Combine(Environment.CurrentDirectory, "c:")).FullName, "schedule101.xls")
        File.Delete(xls)
        ' Blank cells are left empty, so omrno1 and omrno2 are imported without values.
        Workbook(xls, {"regno", "roomno", "seatno", "omrno", "omrno1", "omrno2"},
                 {"SI0401", "R7", "1", "8001", Nothing, Nothing},
                 {"SI0402", "R8", "1", "8002", Nothing, Nothing})
        Dim boxes = LoginTests.RunUi(Sub()
                                         LoginTests.Login("13983", "reg2010")
                                         MSSQL.My.MyProject.Forms.Form1.mnuTestSchedulesEdit.PerformClick()
                                         Dim s = MSSQL.My.MyProject.Forms.Schedule
                                         s.cmbtest.Text = "New Delhi Test Centre"
                                         s.cmbtdate.Text = "2031-05-12"
                                         s.Button7.PerformClick()
                                         ' Column 1 of the board holds the room of each imported
                                         ' candidate, in the sheet's row order.
                                         Assert.Equal({"R7", "R8"}, {s.board.Item(1, 0).Value, s.board.Item(1, 1).Value})
                                     End Sub)
        Assert.Contains("Seating Arrangement Imported.", boxes)
        Assert.Equal("R7 1 8001", Sql("select concat(roomno, ' ', seatno, ' ', omrno) from registration where regno='SI0401'"))
    End Sub

    ' Writes a workbook (sheet Sheet1) of the rows given, as the user prepares it for an import.
    Friend Shared Sub Workbook(ByVal file As String, ByVal ParamArray rows As String()())
        ' Each call starts its own Excel instance and saves in the default workbook format to the
        ' path given.
        Dim wb = New Microsoft.Office.Interop.Excel.Application().Workbooks.Add()
        Dim ws As Microsoft.Office.Interop.Excel.Worksheet = wb.Worksheets(1)
        For r = 0 To rows.Length - 1
            For c = 0 To rows(r).Length - 1
                ' Rows and columns are 0-based here and 1-based in the sheet, so rows(0), the
                ' header, lands on row 1; Nothing entries are skipped and leave the cell empty.
                If rows(r)(c) IsNot Nothing Then ws.Cells(r + 1, c + 1) = rows(r)(c)
            Next
        Next
        wb.SaveAs(file)
    End Sub

    ' Answers an open dialog (Mono's, made by the code itself) with the file given, as the user would.
    Friend Shared Sub OpenFile(ByVal file As String, ByVal action As Action)
        Dim t As New Timer With {.Interval = 300}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                   ' A form counts as an open dialog if it is visible and has a
                                   ' button reading "Open" once the mnemonic ampersand is removed.
                                   Dim open = f.Controls.OfType(Of Button).FirstOrDefault(Function(b) b.Text.Replace("&", "") = "Open")
                                   If open Is Nothing OrElse Not f.Visible Then Continue For
                                   ' The timer stops before the click so the dialog is answered
                                   ' only once.
                                   t.Stop()
                                   ' Only controls of exactly type ComboBox qualify, not
                                   ' subclasses; the topmost one is taken as the file-name box.
                                   f.Controls.OfType(Of ComboBox).Where(Function(c) c.GetType() Is GetType(ComboBox)).OrderBy(Function(c) c.Top).First().Text = file
                                   open.PerformClick()
                               Next
                           End Sub
        t.Start()
        action()
        t.Stop()
    End Sub

    ' The cells of the first sheet's column A below its header, without the export's leading quote.
    Private Shared Function Sheet(ByVal xls As String) As List(Of String)
        Dim ws = New Microsoft.Office.Interop.Excel.Application().Workbooks.Open(xls).Worksheets(1)
        Dim cells As New List(Of String)
        ' When the export puts regnos before candidatename, the names sit in column 2; otherwise
        ' column 1 holds them.
        Dim col = If(CStr(ws.Cells(1, 1).Value) = "candidatename", 1, 2)
        ' Reading stops at the first empty cell or after row 10000.
        For r = 2 To 10000
            Dim v = CStr(ws.Cells(r, col).Value)
            If String.IsNullOrEmpty(v) Then Exit For
            ' A leading apostrophe is removed, so a cell written as 'Not Picked compares as Not
            ' Picked.
            cells.Add(v.TrimStart("'"c))
        Next
        Return cells
    End Function
End Class
