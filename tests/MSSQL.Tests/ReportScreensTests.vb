Imports Xunit

' The report screens (Cash MIS, Registration Count, Not Selected and Selected Not Joined, Faculty
' Performance, Goal Setting), each from Form1's menu after the login.
Public Class ReportScreensTests

    ''' <summary>
    ''' Returns whatever TestDb.Sql gives back, so asserts can read single values. Every call goes
    ''' to sovereign; the other databases are named through TestDb.Sql directly.
    ''' </summary>
    Private Shared Function Sql(ByVal text As String, ByVal ParamArray values() As Object) As Object
        Return TestDb.Sql("sovereign", text, values)
    End Function

    ' Cash MIS: an adjustment's amount typed with a group separator is saved whole (Val read "1,250" as 1).
    <Fact>
    Public Sub CashMisAdjustmentKeepsAnAmountWithAGroupSeparator()
        ' The adjustments of centre 54 are cleared in solrenor_com, so the single value read at
        ' the end comes from this run.
        TestDb.Sql("solrenor_com", "delete from axisbcash where mappedcentrecode='54'")
        Sql("delete from studycentres where studycentrecode='54'")
        Sql("insert into studycentres (studycentrecode, shortname) values ('54', 'T54')")
        LoginTests.RunUi(Sub()
                             LoginTests.Login("13983", "reg2010")
                             MSSQL.My.MyProject.Forms.Form1.mnuReportsCashMis.PerformClick()
                             Dim s = MSSQL.My.MyProject.Forms.CashMIS
                             ' Items read code:shortname. The centre is both ticked and selected
                             ' before the link is followed.
                             Dim i = s.clstudy.Items.IndexOf("54:T54")
                             s.clstudy.SetItemChecked(i, True)
                             s.clstudy.SelectedIndex = i
                             ' LinkLabel has no PerformClick, so its protected OnLinkClicked is
                             ' invoked by reflection with the first link. This raises LinkClicked
                             ' as a user's click would.
                             GetType(LinkLabel).GetMethod("OnLinkClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(s.LinkLabel3, {New LinkLabelLinkClickedEventArgs(s.LinkLabel3.Links(0))})
                             ' Following the link opens cashMIS1, read here as the My.Forms
                             ' default instance.
                             Dim a = MSSQL.My.MyProject.Forms.cashMIS1
                             a.Ccode.Text = "SOLRENOR"
                             a.tdate.Text = Today.ToString("ddMMyyyy")
                             a.tamount.Text = "1,250"
                             a.trem.Text = "deposit in two slips"
                             a.Button1.PerformClick()
                         End Sub)
        Assert.Equal(1250D, CDec(TestDb.Sql("solrenor_com", "select crtran_amt from axisbcash where mappedcentrecode='54'")))
    End Sub

    ' Registration Count and Registration Count (Centre): Proceed on a range with no test date lists
    ' none, after a range that listed one.
    <Fact>
    Public Sub RegistrationCountsOfARangeWithNoTestDateListNone()
        ' Schedules on the chosen day and the day after are deleted. The first range then holds
        ' only the seeded schedule, and the second holds none.
        Dim td = Today.AddDays(541)
        Sql("delete from schedules where testdate between @p0 and @p1", td, td.AddDays(1))
        Sql("insert into schedules (programcode, testcentrecode, testdate) values ('JE16', 'T54', @p0)", td)
        LoginTests.RunUi(Sub()
                             LoginTests.Login("13983", "reg2010")
                             Dim main = MSSQL.My.MyProject.Forms.Form1
                             main.mnuReportsRegistrationCount1.PerformClick()
                             Dim n = MSSQL.My.MyProject.Forms.Nregcount
                             ' Start and end are the same day, so the range spans one day.
                             n.DateTimePicker1.Value = td : n.DateTimePicker2.Value = td
                             n.Button2.PerformClick()
                             Assert.Equal(1, n.cltestdate.Items.Count)
                             n.DateTimePicker1.Value = td.AddDays(1) : n.DateTimePicker2.Value = td.AddDays(1)
                             n.Button2.PerformClick()
                             ' The second Proceed, on the empty next day, must clear the list
                             ' rather than keep the date from the first.
                             Assert.Equal(0, n.cltestdate.Items.Count)
                             ' The Centre screen runs the same two ranges and must behave the same
                             ' way.
                             main.mnuReportsRegistrationCountCentre.PerformClick()
                             Dim c = MSSQL.My.MyProject.Forms.Nregcount1
                             c.DateTimePicker1.Value = td : c.DateTimePicker2.Value = td
                             c.Button2.PerformClick()
                             Assert.Equal(1, c.cltestdate.Items.Count)
                             c.DateTimePicker1.Value = td.AddDays(1) : c.DateTimePicker2.Value = td.AddDays(1)
                             c.Button2.PerformClick()
                             Assert.Equal(0, c.cltestdate.Items.Count)
                         End Sub)
    End Sub

    ' Not Selected, Not Selected (R), Selected Not Joined and its Aid screen list the test dates of the
    ' range newest first, across months (ordered by the dd/MM/yyyy text they came by day).
    <Fact>
    Public Sub TestDateListsAreNewestFirst()
        ' The two dates are day 20 of one month and day 5 of the next. As dd/MM/yyyy text sorted
        ' descending, the 20 would lead; by date, day 5 of the later month is newer and must come
        ' first.
        Sql("delete from schedules where testdate between '2032-05-01' and '2032-06-30'")
        Sql("insert into schedules (programcode, testcentrecode, testdate) values ('JE16', 'T54', '2032-05-20'), ('JE16', 'T54', '2032-06-05')")
        Dim lists As New List(Of String)
        LoginTests.RunUi(Sub()
                             LoginTests.Login("13983", "reg2010")
                             Dim main = MSSQL.My.MyProject.Forms.Form1
                             ' Each function clicks one menu item and returns the screen it opens,
                             ' so the same picker, Proceed and read steps run on all four.
                             Dim screens As New List(Of Func(Of Form)) From {
                                 Function()
                                     main.mnuAdmissionTestResultNotSelected.PerformClick()
                                     Return MSSQL.My.MyProject.Forms.NotSelected
                                 End Function,
                                 Function()
                                     main.mnuAdmissionTestResultNotSelectedR.PerformClick()
                                     Return MSSQL.My.MyProject.Forms.NotSelectedR
                                 End Function,
                                 Function()
                                     main.mnuAdmissionTestResultSelectedNotJoined.PerformClick()
                                     Return MSSQL.My.MyProject.Forms.snjexport
                                 End Function,
                                 Function()
                                     main.mnuAdmissionTestResultSelectedNotJoinedAid.PerformClick()
                                     Return MSSQL.My.MyProject.Forms.sNJexportR
                                 End Function}
                             For Each open In screens
                                 Dim screen = open()
                                 ' Controls.Find with True searches nested controls too; indexing
                                 ' (0) throws if a screen lacks the named control.
                                 CType(screen.Controls.Find("DateTimePicker1", True)(0), DateTimePicker).Value = #5/1/2032#
                                 CType(screen.Controls.Find("DateTimePicker2", True)(0), DateTimePicker).Value = #6/30/2032#
                                 CType(screen.Controls.Find("Button1", True)(0), Button).PerformClick()
                                 ' Each list is recorded under its screen's Name, so a failing
                                 ' assert shows which screen ordered wrongly.
                                 lists.Add(screen.Name & ": " & String.Join(" ", CType(screen.Controls.Find("ltestdate", True)(0), CheckedListBox).Items.Cast(Of Object)))
                             Next
                         End Sub)
        Assert.Equal({"NotSelected: 05/06/2032 20/05/2032", "NotSelectedR: 05/06/2032 20/05/2032",
                      "snjexport: 05/06/2032 20/05/2032", "sNJexportR: 05/06/2032 20/05/2032"}, lists.ToArray())
    End Sub

    ' Faculty Performance: after a mistyped end date is refused, the corrected one proceeds (the start
    ' box, rewritten as yyyy-MM-dd by the refused click, was refused in its turn).
    <Fact>
    Public Sub FacultyPerformanceProceedsOnceAMistypedEndDateIsCorrected()
        Sql("delete from studycentres where studycentrecode='54'")
        Sql("insert into studycentres (studycentrecode, shortname) values ('54', 'T54')")
        TestDb.Sql("TimeTable", "delete from Attendance where BatchCode='B54'")
        TestDb.Sql("TimeTable", "delete from TimeTable where BatchCode='B54'")
        TestDb.Sql("TimeTable", "delete from batchfaculty where centrecode='54'")
        TestDb.Sql("TimeTable", "insert into batchfaculty (centrecode, batchcode, staffid, staffname, subject) values ('54', 'B54', 'F5401', 'ASHA', 'Physics')")
        ' One uncancelled class is seeded today for batch B54 and faculty F5401.
        TestDb.Sql("TimeTable", "insert into TimeTable (BatchCode, Dates, FacultyID, CentCode, IfCancelled) values ('B54', @p0, 'F5401', '54', 'False')", Today)
        ' The attendance row copies ClassID and Dates from the TimeTable row just inserted, so it
        ' belongs to that class.
        TestDb.Sql("TimeTable", "insert into Attendance (ClassID, EnrollNo, Attendance, BatchCode, Dates) select ClassID, 'E1', 'P', 'B54', Dates from TimeTable where BatchCode='B54'")
        Dim boxes = LoginTests.RunUi(Sub()
                                         LoginTests.Login("13983", "reg2010")
                                         MSSQL.My.MyProject.Forms.Form1.mnuReportsFacultyPerformanceAnalysis.PerformClick()
                                         Dim f = MSSQL.My.MyProject.Forms.facperformance
                                         f.cmbc.SelectedItem = "54 T54"
                                         f.cmbd.SelectedItem = "Physics"
                                         ' OnLostFocus is raised on cmbd so that the faculty list
                                         ' for the picked centre and subject is filled before
                                         ' F5401 is looked up and ticked.
                                         MassRegistrationTests.Raise(f.cmbd, "OnLostFocus")
                                         f.clfac.SetItemChecked(f.clfac.Items.IndexOf("F5401"), True)
                                         ' The start date is yesterday, so today's class falls
                                         ' inside the range.
                                         f.stestdate.Text = Today.AddDays(-1).ToString("ddMMyyyy")
                                         ' "3113" followed by the year reads as day 31 of month
                                         ' 13, which cannot exist, so the first print is refused
                                         ' with "Date Error".
                                         f.TextBox1.Text = "3113" & Today.Year
                                         f.printbutton.PerformClick()
                                         ' The message takes the focus from cmbc, whose LostFocus lists the faculty again: ticked again.
                                         f.clfac.SetItemChecked(f.clfac.Items.IndexOf("F5401"), True)
                                         ' Tomorrow as the end date makes a valid range around
                                         ' today's class.
                                         f.TextBox1.Text = Today.AddDays(1).ToString("ddMMyyyy")
                                         f.printbutton.PerformClick()
                                         Dim row = CType(f.dgdetails1.DataSource, DataTable).Rows(0)
                                         ' The expected row is batch B54 with one class, today's.
                                         Assert.Equal("B54|1", String.Join("|", row("batchcode"), row("classes")))
                                     End Sub)
        ' Exactly one message appears across both prints: the refusal of the first.
        Assert.Equal({"Date Error"}, boxes.ToArray())
    End Sub

    ' Goal Setting: a centre with no open batch, picked after one with a batch, leaves no batch of the
    ' first centre to report on.
    <Fact>
    Public Sub GoalSettingDropsTheBatchesOfTheCentrePickedBefore()
        ' Centre 55 gets no batchassociation row, so picking it must find no batch.
        Sql("delete from studycentres where studycentrecode in ('54', '55')")
        Sql("insert into studycentres (studycentrecode, shortname) values ('54', 'T54'), ('55', 'T55')")
        Sql("delete from batchassociation where cstudy in ('54', '55')")
        Sql("insert into batchassociation (eno, batchcode, cstudy) values ('E5400000000G1', 'B54G', '54')")
        Dim boxes = LoginTests.RunUi(Sub()
                                         LoginTests.Login("13983", "reg2010")
                                         MSSQL.My.MyProject.Forms.Form1.mnuReportsGoalSetting.PerformClick()
                                         Dim g = MSSQL.My.MyProject.Forms.Goals
                                         g.lstudy.SetItemChecked(g.lstudy.Items.IndexOf("54 T54"), True)
                                         ' Leaving the list with 54 ticked must show its one
                                         ' batch, B54G.
                                         MassRegistrationTests.Raise(g.lstudy, "OnLostFocus")
                                         Assert.Equal({"B54G"}, g.CLBATCH.Items.Cast(Of Object).Select(Function(i) i.ToString()).ToArray())
                                         ' After 54 is unticked, 55 ticked and LostFocus raised
                                         ' again, CLBATCH must be empty and disabled instead of
                                         ' still holding B54G.
                                         g.lstudy.SetItemChecked(g.lstudy.Items.IndexOf("54 T54"), False)
                                         g.lstudy.SetItemChecked(g.lstudy.Items.IndexOf("55 T55"), True)
                                         MassRegistrationTests.Raise(g.lstudy, "OnLostFocus")
                                         Assert.Empty(g.CLBATCH.Items)
                                         Assert.False(g.CLBATCH.Enabled)
                                     End Sub)
        ' The only message is the one for the centre with no batch.
        Assert.Equal({"Sorry, No batch details available"}, boxes.ToArray())
    End Sub
End Class
