Imports System.IO
Imports Xunit

' The jobs that run on the stored procedures db/ ships, each from Form1's menu after
' the login, on rows the test puts in: the registration counts, Faculty Performance's Proceed, Control
' Tables' tables, the seating plan, Registration's school look-ups and SMS Credit Mgmt.'s cancel.
Public Class ProcedureTests

    Private Shared Function Sql(ByVal text As String, ByVal ParamArray values() As Object) As Object
        Return TestDb.Sql("sovereign", text, values)
    End Function

    ' Ticks the first item that starts with the text.
    Private Shared Sub Tick(ByVal list As CheckedListBox, ByVal start As String)
        ' FindIndex gives -1 when no item matches, and the assert then lists every item.
        ' StartsWith is case-sensitive, so callers pass the prefix in the case the items hold, for
        ' example lowercased dates and codes.
        Dim i = list.Items.Cast(Of Object).ToList().FindIndex(Function(x) x.ToString().StartsWith(start))
        Assert.True(i >= 0, start & " not in " & String.Join(", ", list.Items.Cast(Of Object)))
        ' Only the first match is ticked, even if later items share the prefix.
        list.SetItemChecked(i, True)
    End Sub

    ' Registration Count: the test date lists its control centre, test centre and programme; the
    ' count and the details are the live registrations made in the registration dates chosen.
    <Fact>
    Public Sub RegistrationCountCountsTheLiveRegistrationsOfTheChecked()
        ' Each test here uses its own far-off date (383 to 387 days ahead), so its rows don't mix
        ' with another test's.
        Dim td = Today.AddDays(383)
        Sql("delete from registration where regno like '38N%'")
        Sql("delete from schedules where testcentrecode='T38'")
        Sql("delete from testcentres where testcentrecode='T38'")
        Sql("insert into testcentres (testcentrecode, testcentrename, controlcentre) values ('T38', 'Test Centre 38', '38')")
        Sql("insert into schedules (programcode, testcentrecode, testdate) values ('JE16', 'T38', @p0)", td)
        ' Three registrations: 38N0001 is live and registered today, 38N0002 is not live, and
        ' 38N0003 is live but registered 30 days ago. With today as the registration range, only
        ' 38N0001 counts.
        Sql("insert into registration (regno, testcentre, testdate, preference1, dateregd, live) values " &
            "('38N0001', 'T38', @p0, 'JE16', @p1, 1), ('38N0002', 'T38', @p0, 'JE16', @p1, 0), ('38N0003', 'T38', @p0, 'JE16', @p2, 1)",
            td, Today, Today.AddDays(-30))
        LoginTests.RunUi(Sub()
                             LoginTests.Login("13983", "reg2010")
                             MSSQL.My.MyProject.Forms.Form1.mnuReportsRegistrationCount1.PerformClick()
                             Dim n = MSSQL.My.MyProject.Forms.Nregcount
                             ' Both pickers are set to the test date, so Button2 lists only that
                             ' date.
                             n.DateTimePicker1.Value = td : n.DateTimePicker2.Value = td
                             n.Button2.PerformClick()
                             ' Date items begin with the date as dd MMM yyyy in lower case,
                             ' followed by a dash.
                             Tick(n.cltestdate, td.ToString("dd MMM yyyy").ToLowerInvariant() & "-")
                             ' Each list is ticked only after the previous one's LostFocus has
                             ' been raised, in the order date, control centre, test centre,
                             ' programme; the test relies on that order to fill the next list.
                             MassRegistrationTests.Raise(n.cltestdate, "OnLostFocus")
                             Tick(n.clcontrolcentres, "38")
                             MassRegistrationTests.Raise(n.clcontrolcentres, "OnLostFocus")
                             Tick(n.cltestcentre, "t38 test centre 38")
                             MassRegistrationTests.Raise(n.cltestcentre, "OnLostFocus")
                             Tick(n.clprogram, "je16")
                             ' The registration date range is today only, which leaves out
                             ' 38N0003.
                             n.DateTimePicker3.Value = Today : n.DateTimePicker4.Value = Today
                             n.Button3.PerformClick()
                             Assert.Equal("Total count is 1", n.Label4.Text)
                             ' Button4 lists the details; one row is expected, matching the count.
                             n.Button4.PerformClick()
                             Dim rows = CType(n.dgdetails.DataSource, DataTable).Rows
                             Assert.Equal(1, rows.Count)
                             Assert.Equal("38N0001", rows(0)("regno"))
                         End Sub)
    End Sub

    ' Registration Count (Centre): the installation's centre ticked counts its own live registrations.
    <Fact>
    Public Sub RegistrationCountCentreCountsTheInstallationsRegistrations()
        ' Its own test date, one day after the previous test's.
        Dim td = Today.AddDays(384)
        Sql("delete from registration where regno like '38M%'")
        Sql("delete from schedules where testcentrecode='T39'")
        Sql("insert into schedules (programcode, testcentrecode, testdate) values ('JE16', 'T39', @p0)", td)
        ' One row is live with regcentre 11, one is live with 12, and one is not live with 11; the
        ' expected count of 1 is a single live row of one centre.
        Sql("insert into registration (regno, testcentre, testdate, regcentre, dateregd, live) values " &
            "('38M0001', 'T39', @p0, '11', @p1, 1), ('38M0002', 'T39', @p0, '12', @p1, 1), ('38M0003', 'T39', @p0, '11', @p1, 0)", td, Today)
        LoginTests.RunUi(Sub()
                             LoginTests.Login("13983", "reg2010")
                             MSSQL.My.MyProject.Forms.Form1.mnuReportsRegistrationCountCentre.PerformClick()
                             Dim n = MSSQL.My.MyProject.Forms.Nregcount1
                             n.DateTimePicker1.Value = td : n.DateTimePicker2.Value = td
                             n.Button2.PerformClick()
                             Tick(n.cltestdate, td.ToString("dd MMM yyyy").ToLowerInvariant() & "-")
                             MassRegistrationTests.Raise(n.cltestdate, "OnLostFocus")
                             Tick(n.clcontrolcentres, "New Delhi Registration Centre")
                             n.DateTimePicker3.Value = Today : n.DateTimePicker4.Value = Today
                             n.Button3.PerformClick()
                             Assert.Equal("Total count is 1", n.Label4.Text)
                         End Sub)
    End Sub

    ' Faculty Performance Analysis: Proceed lists the faculty's batch of the subject with the classes
    ' held in the dates (a cancelled one left out) and their attendance.
    <Fact>
    Public Sub FacultyPerformanceProceedListsTheClassesHeldAndAttendance()
        ' The combo item is the centre code, a space and the short name, giving "39 T39" below.
        Sql("delete from studycentres where studycentrecode='39'")
        Sql("insert into studycentres (studycentrecode, shortname) values ('39', 'T39')")
        TestDb.Sql("TimeTable", "delete from Attendance where BatchCode='B39'")
        TestDb.Sql("TimeTable", "delete from TimeTable where BatchCode='B39'")
        TestDb.Sql("TimeTable", "delete from batchfaculty where centrecode='39'")
        TestDb.Sql("TimeTable", "insert into batchfaculty (centrecode, batchcode, staffid, staffname, subject) values ('39', 'B39', 'F3901', 'ANIL', 'Physics')")
        ' Two classes on the same day: the first has IfCancelled 'False', the second '1'.
        TestDb.Sql("TimeTable", "insert into TimeTable (BatchCode, Dates, FacultyID, CentCode, IfCancelled) values ('B39', @p0, 'F3901', '39', 'False'), ('B39', @p0, 'F3901', '39', '1')", Today)
        ' For each class, E1 is marked present and E2 absent, which gives four attendance rows.
        TestDb.Sql("TimeTable", "insert into Attendance (ClassID, EnrollNo, Attendance, BatchCode, Dates) select ClassID, 'E1', 'P', 'B39', Dates from TimeTable where BatchCode='B39' " &
                   "union all select ClassID, 'E2', 'A', 'B39', Dates from TimeTable where BatchCode='B39'")
        LoginTests.RunUi(Sub()
                             LoginTests.Login("13983", "reg2010")
                             MSSQL.My.MyProject.Forms.Form1.mnuReportsFacultyPerformanceAnalysis.PerformClick()
                             Dim f = MSSQL.My.MyProject.Forms.facperformance
                             f.cmbc.SelectedItem = "39 T39"
                             f.cmbd.SelectedItem = "Physics"
                             ' The subject's LostFocus is raised by hand before the faculty is
                             ' ticked.
                             MassRegistrationTests.Raise(f.cmbd, "OnLostFocus")
                             f.clfac.SetItemChecked(f.clfac.Items.IndexOf("F3901"), True)
                             ' Dates are typed as ddMMyyyy; yesterday to tomorrow takes in today's
                             ' classes.
                             f.stestdate.Text = Today.AddDays(-1).ToString("ddMMyyyy")
                             f.TextBox1.Text = Today.AddDays(1).ToString("ddMMyyyy")
                             f.printbutton.PerformClick()
                             Dim row = CType(f.dgdetails1.DataSource, DataTable).Rows(0)
                             ' Leaving out the cancelled class leaves one class with one present
                             ' and one absent: "B39|1|1|1".
                             Assert.Equal("B39|1|1|1", String.Join("|", row("batchcode"), row("classes"), row("present"), row("absent")))
                         End Sub)
    End Sub

    ' Fee Details: each item opens Control Tables on its own table (fee heads, exam schedules).
    <Fact>
    Public Sub FeeDetailsItemsOpenControlTablesOnTheirTables()
        LoginTests.RunUi(Sub()
                             LoginTests.Login("13983", "reg2010")
                             Dim main = MSSQL.My.MyProject.Forms.Form1
                             main.mnuFeeDetailsFeeHeads.PerformClick()
                             Dim c = MSSQL.My.MyProject.Forms.controltables
                             ' The TF fee head is not inserted here, so it must already exist in
                             ' the database.
                             Assert.Contains("TF", CType(c.dgboard.DataSource, DataTable).Rows.Cast(Of DataRow).Select(Function(r) CStr(r("feeheadcode"))))
                             main.mnuFeeDetailsExamSchedules.PerformClick()
                             ' The form is read again from My.Forms, which gives a new default
                             ' instance if the earlier one was closed.
                             c = MSSQL.My.MyProject.Forms.controltables
                             c.pcode.Text = "JE16"
                             c.Button2.PerformClick()
                             ' The JE16 year is not inserted here either.
                             Assert.Equal("2018", CType(c.dgboard.DataSource, DataTable).Rows(0)("years"))
                         End Sub)
    End Sub

    ' Fee Plans: Upload loads the sheet's rows into feedetails; Show lists the plan of the test date.
    <Fact>
    Public Sub FeePlanUploadedFromASheetIsShown()
        Dim td = Today.AddDays(386)
        Sql("delete from feedetails where feeplancode='FP38'")
        ' The temporary folder is created if needed, and any old workbook is deleted before a new
        ' one is written.
        Dim xlsx = Path.Combine(Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "feeplan38")).FullName, "feeplan38.xlsx")
        File.Delete(xlsx)
        ' A header row and two plan rows; the amounts 40000 and 5000 should sum to 45000.00 after
        ' the upload.
        SelectionObjectsTests.Workbook(xlsx,
            {"centres", "testdate", "feeplancode", "validity", "programcode", "feehead", "amount", "strate", "insdate", "mode",
             "feecategory", "company", "chequefavour", "payableat", "donotshow", "refundable", "tobecollected"},
            {"38", td.ToString("yyyy-MM-dd"), "FP38", "2031-03-31", "JE16", "TF", "40000", "18", td.ToString("yyyy-MM-dd"), "CHQ", "Tuition", "FF", "Foundation 38", "Delhi", Nothing, "N", "Y"},
            {"38", td.ToString("yyyy-MM-dd"), "FP38", "2031-03-31", "JE16", "BS", "5000", "18", td.ToString("yyyy-MM-dd"), "CHQ", "Tuition", "FF", "Foundation 38", "Delhi", Nothing, "N", "Y"})
        Dim boxes = LoginTests.RunUi(Sub()
                                         LoginTests.Login("13983", "reg2010")
                                         MSSQL.My.MyProject.Forms.Form1.mnuFeeDetailsFeePlans.PerformClick()
                                         Dim c = MSSQL.My.MyProject.Forms.controltables
                                         ' OpenFile is given the workbook path and the Button5
                                         ' click to run.
                                         SelectionObjectsTests.OpenFile(xlsx, Sub() c.Button5.PerformClick())
                                         ' The test date goes in as dd-MMM-yyyy.
                                         c.ccode.Text = "38" : c.pcode.Text = "JE16" : c.ctdate.Text = td.ToString("dd-MMM-yyyy")
                                         c.Button2.PerformClick()
                                         ' The two rows shown are the two rows of the sheet.
                                         Assert.Equal(2, CType(c.dgboard.DataSource, DataTable).Rows.Count)
                                     End Sub)
        Assert.Contains("Sucessfully Loaded", boxes)
        ' The sum is read as text with two decimals: 40000 + 5000 gives "45000.00".
        Assert.Equal("45000.00", CStr(Sql("select sum(amount) from feedetails where feeplancode='FP38'")))
    End Sub

    ' Fee Plans: Edit opens the plan's validity and donotshow; Save writes the change to feedetails.
    <Fact>
    Public Sub FeePlanEditIsSaved()
        Dim td = Today.AddDays(387)
        Sql("delete from feedetails where feeplancode='FP39'")
        Sql("insert into feedetails (centres, testdate, feeplancode, validity, programcode, feehead, amount) values ('39', @p0, 'FP39', '2031-03-31', 'JE16', 'TF', 1000)", td)
        Dim boxes = LoginTests.RunUi(Sub()
                                         LoginTests.Login("13983", "reg2010")
                                         MSSQL.My.MyProject.Forms.Form1.mnuFeeDetailsFeePlans.PerformClick()
                                         Dim c = MSSQL.My.MyProject.Forms.controltables
                                         c.ccode.Text = "39" : c.pcode.Text = "JE16" : c.ctdate.Text = td.ToString("dd-MMM-yyyy")
                                         ' Button3 opens the plan for editing, which must show the
                                         ' save button, Button4.
                                         c.Button3.PerformClick()
                                         Assert.True(c.Button4.Visible)
                                         ' Column 14 of the grid is the one whose change is read
                                         ' back from donotshow at the end.
                                         c.dgboard.Rows(0).Cells(14).Value = "Y"
                                         ' EndEdit commits the pending cell value into the bound
                                         ' DataTable row before the save reads it.
                                         CType(c.dgboard.Rows(0).DataBoundItem, DataRowView).EndEdit()
                                         c.Button4.PerformClick()
                                     End Sub)
        Assert.Contains("Saved Successfully.", boxes)
        Assert.Equal("Y", CStr(Sql("select donotshow from feedetails where feeplancode='FP39'")))
    End Sub

    ' Seating Plan: the centre's candidates by class, a plan of two rooms saved and finalised (each
    ' candidate a room and seat, the cancelled one none), then shown again.
    <Fact>
    Public Sub SeatingPlanIsSavedFinalisedAndShown()
        ' Its own test date; the test centre row is put into the registration database.
        Dim td = Today.AddDays(385)
        TestDb.Sql("registration", "delete from testcentres where testcentrecode='T38'")
        TestDb.Sql("registration", "insert into testcentres (testcentrecode, testcentrename, shortname, controlcentre) values ('T38', 'Test Centre 38', 'S38', '11')")
        Sql("delete from registration where regno like '38P%'")
        Sql("delete from seatingplan where testcentre='T38'")
        ' Four candidates: 38P0001 (class 08, live 1), 38P0002 (class 08, live NULL), 38P0003
        ' (class 09, live 1) and 38P0004 (class 09, live 0). The expected seats give 38P0004, with
        ' live 0, no room.
        Sql("insert into registration (regno, testcentre, testdate, class, live) values ('38P0001', 'T38', @p0, '08', 1), ('38P0002', 'T38', @p0, '08', NULL), " &
            "('38P0003', 'T38', @p0, '09', 1), ('38P0004', 'T38', @p0, '09', 0)", td)
        Dim boxes = LoginTests.RunUi(Sub()
                                         LoginTests.Login("13983", "reg2010")
                                         MSSQL.My.MyProject.Forms.Form1.mnuTestSchedulesSeatingPlan.PerformClick()
                                         Dim s = MSSQL.My.MyProject.Forms.schedules1
                                         s.cmbtdate.SelectedItem = s.cmbtdate.Items.Cast(Of Object).First(Function(d) CDate(d) = td)
                                         s.cmbtest.SelectedItem = "T38:S38"
                                         s.btnp.PerformClick()
                                         ' The first status row's columns 4 and 5 must read 2 and
                                         ' 1.
                                         Assert.Equal("2|1", s.dgstatus(4, 0).Value.ToString & "|" & s.dgstatus(5, 0).Value.ToString)
                                         ' One session and two rooms; Button1 then lays out one
                                         ' board row per room.
                                         s.sessions.Text = "1" : s.availroom.Text = "2"
                                         s.Button1.PerformClick()
                                         ' The values typed into the two board rows put 38P0001
                                         ' and 38P0003 in Room A and 38P0002 in Room B, as checked
                                         ' at the end.
                                         s.board(1, 0).Value = "2" : s.board(2, 0).Value = "Room A" : s.board(6, 0).Value = "1" : s.board(7, 0).Value = "1"
                                         s.board(1, 1).Value = "2" : s.board(2, 1).Value = "Room B" : s.board(6, 1).Value = "1"
                                         ' Save, finalise, then clear the board before Button3, so
                                         ' the rooms read next come from the retrieval and not
                                         ' from what was typed.
                                         s.btnsave.PerformClick()
                                         s.Button4.PerformClick()
                                         s.board.Rows.Clear()
                                         s.Button3.PerformClick()
                                         Assert.Equal("Room A|Room B", s.board(2, 0).Value.ToString & "|" & s.board(2, 1).Value.ToString)
                                     End Sub)
        Assert.Equal({"Saved.", "Finalised.", "Retrieved."}, boxes.ToArray())
        ' ifnull turns a missing room or seat into '-', so each candidate becomes one
        ' regno:room:seat text.
        Dim seats = String.Join(" ", {"38P0001", "38P0002", "38P0003", "38P0004"}.Select(Function(r) CStr(Sql("select concat(regno, ':', ifnull(roomno, '-'), ':', ifnull(seatno, '-')) from registration where regno=@p0", r))))
        Assert.Equal("38P0001:Room A:1 38P0002:Room B:1 38P0003:Room A:2 38P0004:-:-", seats)
    End Sub

    ' Registration: the city box suggests the school register's cities, the school-name box its schools.
    <Fact>
    Public Sub RegistrationSuggestsTheRegistersCitiesAndSchools()
        ' The school and its city go into the schoolregister database, the source the test expects
        ' the boxes to draw on.
        TestDb.Sql("schoolregister", "delete from clean_schools where id=3801")
        TestDb.Sql("schoolregister", "insert into clean_schools (id, schoolname, schoolcity) values (3801, 'School 38', 'City 38')")
        LoginTests.RunUi(Sub()
                             LoginTests.Login("13983", "reg2010")
                             MSSQL.My.MyProject.Forms.Form1.mnuRegistrationRegistration.PerformClick()
                             Dim r = MSSQL.My.MyProject.Forms.reg16
                             Assert.Contains("City 38", r.FTSch.AutoCompleteCustomSource.Cast(Of String))
                             Assert.Contains("School 38", r.FTSchN.AutoCompleteCustomSource.Cast(Of String))
                         End Sub)
    End Sub

    ' SMS Credit Mgmt.: Cancel Registration cancels it in sovereign's table and in Agent's.
    <Fact>
    Public Sub CancelRegistrationCancelsItInBothTables()
        ' The same live registration is put into both sovereign and Agent, so the cancel has a row
        ' in each.
        Sql("delete from registration where regno='38C0002'")
        TestDb.Sql("Agent", "delete from registration where regno='38C0002'")
        Sql("insert into registration (regno, live) values ('38C0002', 1)")
        TestDb.Sql("Agent", "insert into registration (regno, live) values ('38C0002', 1)")
        Dim boxes = LoginTests.RunUi(Sub()
                                         LoginTests.Login("13983", "reg2010")
                                         MSSQL.My.MyProject.Forms.Form1.mnuEScheduleSmsCreditMgmt.PerformClick()
                                         Dim s = MSSQL.My.MyProject.Forms.sms
                                         s.TextBox1.Text = "38C0002"
                                         s.Button1.PerformClick()
                                     End Sub)
        ' Two messages are expected, old table first, then new.
        Assert.Equal({"Registration Cancelled in old table.", "Registration Cancelled in new table."}, boxes.ToArray())
        ' Only Agent's row is read back; it must have live set to 0.
        Assert.Equal("0", CStr(TestDb.Sql("Agent", "select live from registration where regno='38C0002'")))
    End Sub
End Class
