Imports System.Data.SqlClient
Imports Academic_TimeTable
Imports CrystalDecisions.Windows.Forms
Imports Xunit

' The report, attendance, follow-up, staff in/out, PTM, feedback and circular screens of 011, each
' opened from Mainfrm's menu as a user with the centres SC01, SC02 and MD would, on rows each test
' puts in. Reports show through the Crystal stand-in: the rows of the formula's tables.
Public Class ReportTests
    ' The default instances of the forms (one set per thread: the UI thread's).
    Private Shared ReadOnly Property Screens As Academic_TimeTable.My.MyProject.MyForms
        Get
            Return Academic_TimeTable.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>
    ''' A fresh connection is opened per statement. Text starting with "Select" (case-sensitive)
    ''' goes to ExecuteScalar; anything else goes to ExecuteNonQuery and returns its affected count.
    ''' </summary>
    Private Shared Function Run(ByVal cn As String, ByVal sql As String) As Object
        Using con As New SqlConnection(cn)
            con.Open()
            Dim cmd As New SqlCommand(sql, con)
            If sql.StartsWith("Select") Then Return cmd.ExecuteScalar()
            Return cmd.ExecuteNonQuery()
        End Using
    End Function

    ' Login as its launcher starts it (the seeded user with every right), then the user's centres.
    Private Shared Function OpenMainfrm() As Mainfrm
        Dim login = Screens.Login
        login.txtLogin.Text = "ttadmin"
        login.txtPass.Text = "tt2012"
        ' These are the seeded versions 3 and 7, so login2012 goes straight to Mainfrm without the
        ' updater that a mismatch brings up.
        Mod1.CritUpdt = "3"
        Mod1.NoncritUpdt = "7"
        GetType(Login).GetMethod("login2012", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(login, Nothing)
        ' MD is added to SC01 and SC02 so the follow-up and weekly-off screens below can pick the
        ' MD centre.
        Screens.Mainfrm.txtCC.Text = "SC01,SC02,MD"
        Screens.Mainfrm.Show()
        Return Screens.Mainfrm
    End Function

    ' The rows a report viewer shows (its grid), or the error line the stand-in shows instead.
    Private Shared Function Shown(ByVal viewer As CrystalReportViewer) As DataTable
        ' The first DataGridView inside the viewer holds the report's rows. Without one, the
        ' viewer's labels carry the error, and joining them into the exception puts that text in
        ' the test failure.
        Dim grid = viewer.Controls.OfType(Of DataGridView)().FirstOrDefault()
        If grid Is Nothing Then Throw New Exception(String.Join(" | ", viewer.Controls.OfType(Of Label)().Select(Function(l) l.Text)))
        ' CType throws if the grid is bound to anything other than a DataTable.
        Return CType(grid.DataSource, DataTable)
    End Function

    Private Shared Function Column(ByVal t As DataTable, ByVal name As String) As List(Of String)
        ' Each value becomes a string (a DBNull gives an empty one) and the list is sorted, so
        ' assertions do not depend on the report's row order. For example, 9902 and 9901 come back
        ' as 9901, 9902.
        Return t.Rows.Cast(Of DataRow)().Select(Function(r) Convert.ToString(r(name))).OrderBy(Function(s) s).ToList()
    End Function

    ' Two classes of SC01 in January 2030 (R1 with attendance: E1 present, E2 absent; R2 without),
    ' one of SC02; the batch RB1 with the students E1 and E2.
    Private Shared Sub Classes()
        ' The like 'RB%' deletes clear every RB batch left by earlier runs, including the
        ' percentile test's RB3, before fresh rows go in.
        Run(Mod1.CN1, "Delete from TimeTable where BatchCode like 'RB%'")
        Run(Mod1.CN1, "Delete from Attendance where BatchCode like 'RB%'")
        Run(Mod1.CN1, "Delete from BatchDetails where BatchCode like 'RB%'")
        Run(Mod1.CN1, "Delete from BatchAssociation where batchcode like 'RB%'")
        Run(Mod1.CN1, "Delete from StudentData where EnrollmentNo in ('E1','E2')")
        ' 9901 and 9902 are RB1's two SC01 classes on the same day, taught by F1 and F2. 9903 is
        ' the single SC02 class, of RB2.
        Run(Mod1.CN1, "Insert into TimeTable(ClassID,BatchCode,TimeStart,TimeEnd,Dates,FacultyID,Descriptions,Venue,IfCancelled,CentCode) values" &
            "(9901,'RB1','09:00','10:00','2030-01-10','F1','Physics','V1','','SC01'),(9902,'RB1','10:00','11:00','2030-01-10','F2','Maths','V2','','SC01')," &
            "(9903,'RB2','09:00','10:00','2030-01-10','F1','Physics','V1','','SC02')")
        ' Only class 9901 gets attendance, leaving 9902 as the one SC01 class without it.
        Run(Mod1.CN1, "Insert into Attendance(ClassID,EnrollNo,Attendance,BatchCode,Dates) values(9901,'E1','P','RB1','2030-01-10'),(9901,'E2','A','RB1','2030-01-10')")
        Run(Mod1.CN1, "Insert into BatchDetails(BatchCode,CentCode) values('RB1','SC01'),('RB2','SC02')")
        Run(Mod1.CN1, "Insert into BatchAssociation(eno,batchcode) values('E1','RB1'),('E2','RB1')")
        Run(Mod1.CN1, "Insert into StudentData(EnrollmentNo,CandidateName,cstudycentre) values('E1','Anu','SC01'),('E2','Babu','SC01')")
    End Sub

    <Fact>
    Public Sub AttendanceNotEnteredReportShowsTheClassesWithoutAttendance()
        Classes()
        LoginTests.RunUi(Sub()
                             OpenMainfrm().AttendanceNotEnteredReportToolStripMenuItem.PerformClick()
                             Dim f = Screens.AttNotEntRep
                             f.cmbCC.Text = "SC01"
                             f.Calendar1.Value = New Date(2030, 1, 1)
                             f.Calendar2.Value = New Date(2030, 1, 31)
                             f.cmdProceed.PerformClick()
                             ' 9901 has attendance and 9903 belongs to SC02, which leaves 9902
                             ' alone.
                             Assert.Equal({"9902"}, Column(Shown(f.CRViewer91), "ClassID"))
                         End Sub)
    End Sub

    <Fact>
    Public Sub AbsenteeReportsShowTheAbsentStudentsOfTheCentreBatchOrStudent()
        Classes()
        LoginTests.RunUi(Sub()
                             Dim main = OpenMainfrm()
                             main.DatewiseToolStripMenuItem1.PerformClick()
                             Dim d = Screens.AbsenteeRepDatewise
                             d.cmbCC.Text = "SC01"
                             d.Calendar1.Value = New Date(2030, 1, 1)
                             d.Calendar2.Value = New Date(2030, 1, 31)
                             d.cmdProceed.PerformClick()
                             ' E2 is the only student marked absent, in class 9901.
                             Assert.Equal({"E2"}, Column(Shown(d.CRViewer91), "EnrollNo"))
                             main.StudentwiseToolStripMenuItem1.PerformClick()
                             Dim s = Screens.AbsenteeRepStudentwise
                             s.txtBC.Text = "E2"
                             s.Calendar1.Value = New Date(2030, 1, 1)
                             s.Calendar2.Value = New Date(2030, 1, 31)
                             s.cmdProceed.PerformClick()
                             ' E2's only absence is in class 9901, whose faculty is F1.
                             Assert.Equal({"F1"}, Column(Shown(s.CRViewer91), "FacID"))
                             main.StudentwiseForPTMToolStripMenuItem1.PerformClick()
                             Dim p = Screens.AbsenteeRepPTM
                             p.txtBC.Text = "RB1"
                             p.Calendar1.Value = New Date(2030, 1, 1)
                             p.Calendar2.Value = New Date(2030, 1, 31)
                             p.cmdProceed.PerformClick()
                             ' This report takes the batch code, and E2 is RB1's only absentee.
                             Assert.Equal({"E2"}, Column(Shown(p.CRViewer91), "EnrollNo"))
                         End Sub)
    End Sub

    <Fact>
    Public Sub TimeTableReportsShowTheCentresClassesInTheDates()
        Classes()
        Run(Mod1.CN1, "Delete from StaffDetailsView where EmpID='F1'")
        ' F1 gets a staff row in SC01 so the centre head's report has staff to join.
        Run(Mod1.CN1, "Insert into StaffDetailsView(EmpID,ECode,EName,CCentre,CDept) values('F1','EC1','Kala','SC01','Physics')")
        LoginTests.RunUi(Sub()
                             Dim main = OpenMainfrm()
                             main.ClassStartLateEarlyReportToolStripMenuItem.PerformClick()
                             Dim l = Screens.ClassStartLateRep
                             l.cmbCC.Text = "SC01"
                             l.DF.Value = New Date(2030, 1, 1)
                             l.DT.Value = New Date(2030, 1, 31)
                             l.cmdDisplay.PerformClick()
                             ' Both SC01 classes are listed, and the SC02 class is not.
                             Assert.Equal({"9901", "9902"}, Column(Shown(l.CRViewer91), "ClassID"))
                             ' All four report forms are opened first, then filled one by one
                             ' through Controls.Find.
                             For Each item In {main.ClassroomLoadReportToolStripMenuItem, main.ClassroomControllerToolStripMenuItem, main.NoticeBoardToolStripMenuItem, main.CentreHeadToolStripMenuItem}
                                 item.PerformClick()
                             Next
                             Dim viewers As New List(Of CrystalReportViewer)
                             ' The array's order fixes the indexes in viewers: 0 to 2 are the
                             ' classroom load, controller and notice board reports, and 3 is the
                             ' centre head's.
                             For Each f As Form In New Form() {Screens.ClassRoomLoadRep, Screens.ClassRoomControllerRep, Screens.NoticeBoardRep, Screens.CentreHeadRep}
                                 ' Find with True searches nested containers; indexing with (0)
                                 ' throws when a form lacks the named control.
                                 f.Controls.Find("cmbCC", True)(0).Text = "SC02"
                                 CType(f.Controls.Find("Calendar1", True)(0), DateTimePicker).Value = New Date(2030, 1, 1)
                                 CType(f.Controls.Find("Calendar2", True)(0), DateTimePicker).Value = New Date(2030, 1, 31)
                                 CType(f.Controls.Find("cmdProceed", True)(0), Button).PerformClick()
                                 viewers.Add(CType(f.Controls.Find("CRViewer91", True)(0), CrystalReportViewer))
                             Next
                             ' For SC02, each of the first three reports shows only class 9903.
                             For i = 0 To 2
                                 Assert.Equal({"9903"}, Column(Shown(viewers(i)), "ClassID"))
                             Next
                             ' The centre head's report joins the centre's staff.
                             Screens.CentreHeadRep.cmbCC.Text = "SC01"
                             ' The centre head's report is run again for SC01, where F1 has a
                             ' staff row.
                             Screens.CentreHeadRep.cmdProceed.PerformClick()
                             Assert.Contains("Kala", Column(Shown(viewers(3)), "EName"))
                             ' Distinct is applied because joining staff can repeat a class; the
                             ' sorted list then reads 9901, 9902.
                             Assert.Equal({"9901", "9902"}, Column(Shown(viewers(3)), "ClassID").Distinct())
                         End Sub)
    End Sub

    <Fact>
    Public Sub BatchwiseCrossTabShowsTheCentresClassesOfTheChosenDepartment()
        Classes()
        Run(Mod1.CN1, "Delete from StaffDetailsView where EmpID in ('F1','F2')")
        ' F1 and F2, the faculty of the two SC01 classes, get the departments Physics and Maths.
        Run(Mod1.CN1, "Insert into StaffDetailsView(EmpID,ECode,EName,CCentre,CDept) values('F1','EC1','Kala','SC01','Physics'),('F2','EC2','Mani','SC01','Maths')")
        LoginTests.RunUi(Sub()
                             OpenMainfrm().BatchwiseCrossTabToolStripMenuItem.PerformClick()
                             Dim f = Screens.BatchwiseCrossTabRep
                             f.cmbCC.Text = "SC01"
                             f.Calendar1.Value = New Date(2030, 1, 1)
                             f.Calendar2.Value = New Date(2030, 1, 31)
                             f.cmdProceed.PerformClick()
                             ' The first Proceed fills DataGrid1, bound to a DataView, with the
                             ' departments found; here they sort to Maths, Physics.
                             Assert.Equal({"Maths", "Physics"}, Column(CType(f.DataGrid1.DataSource, DataView).Table, "CDept"))
                             f.txtDept.Text = "Maths"
                             ' Two private fields are set by reflection before Submit: Temp
                             ' becomes a one-element array holding the department typed into
                             ' txtDept, and n1 becomes 1, that array's length.
                             GetType(BatchwiseCrossTabRep).GetField("Temp", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(f, New String() {"Maths"})
                             GetType(BatchwiseCrossTabRep).GetField("n1", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(f, 1)
                             f.cmdSubmit.PerformClick()
                             ' FDV joins faculty, department and venue. Class 9902's values give
                             ' F2 / Maths / V2, and the Physics class does not appear.
                             Assert.Equal({"F2 / Maths / V2"}, Column(Shown(f.CRViewer91), "FDV"))
                         End Sub)
    End Sub

    <Fact>
    Public Sub AttendancePercentilePutsEachStudentInHisBand()
        ' Five classes of RB3: E3 attends all (100%), E4 two (40%), E5 one (20%).
        Run(Mod1.CN1, "Delete from TimeTable where BatchCode='RB3'")
        Run(Mod1.CN1, "Delete from Attendance where BatchCode='RB3'")
        Run(Mod1.CN1, "Delete from BatchAssociation where batchcode='RB3'")
        Run(Mod1.CN1, "Delete from BatchDetails where BatchCode='RB3'")
        Run(Mod1.CN1, "Insert into BatchDetails(BatchCode,CentCode) values('RB3','SC01')")
        Run(Mod1.CN1, "Insert into BatchAssociation(eno,batchcode) values('E3','RB3'),('E4','RB3'),('E5','RB3')")
        For c = 1 To 5
            ' c runs from 1 to 5, giving ClassIDs 9911 to 9915 on days 1 to 5 of the month. The
            ' single-digit c fills the '0{1}' and '1{1}' patterns; for example, c = 3 gives 03:00
            ' to 13:00.
            Run(Mod1.CN1, String.Format("Insert into TimeTable(ClassID,BatchCode,TimeStart,TimeEnd,Dates,CentCode) values({0},'RB3','0{1}:00','1{1}:00','2030-02-0{1}','SC01')", 9910 + c, c))
            For Each en In {"E3", "E4", "E5"}
                ' E3 is present at all five classes, E4 at the first two (2 of 5 = 40%), and E5
                ' only at the first (1 of 5 = 20%).
                Dim present = en = "E3" OrElse (en = "E4" AndAlso c <= 2) OrElse (en = "E5" AndAlso c = 1)
                Run(Mod1.CN1, String.Format("Insert into Attendance(ClassID,EnrollNo,Attendance,BatchCode,Dates) values({0},'{1}','{2}','RB3','2030-02-0{3}')", 9910 + c, en, If(present, "P", "A"), c))
            Next
        Next
        LoginTests.RunUi(Sub()
                             OpenMainfrm().AttendancePercentileToolStripMenuItem1.PerformClick()
                             Dim f = Screens.BatchwiseAttRep
                             ' Each combo is focused before its Text is set, so its focus handlers
                             ' run as they would for a user. The PTM test below shows such a focus
                             ' filling a dependent list.
                             f.cmbCC.Focus()
                             f.cmbCC.Text = "SC01"
                             f.cmbBC.Focus()
                             f.cmbBC.Text = "RB3"
                             f.Calendar1.Value = New Date(2030, 2, 1)
                             f.Calendar2.Value = New Date(2030, 2, 28)
                             f.cmbSubmit.PerformClick()
                             ' The three viewers hold different bands: the 20% student in the
                             ' first, the 40% student in the second, and the 100% student in the
                             ' third.
                             Assert.Equal({"E5"}, Column(Shown(f.CRViewer91), "eno"))
                             Assert.Equal({"E4"}, Column(Shown(f.CRViewer92), "eno"))
                             Assert.Equal({"E3"}, Column(Shown(f.CRViewer93), "eno"))
                         End Sub)
        ' The percentage is also stored in the table: 2 present out of 5 classes gives 40 for E4.
        Assert.Equal(40D, CDec(Run(Mod1.CN1, "Select AttPer from BatchwiseRepIrr where eno='E4'")))
    End Sub

    <Fact>
    Public Sub FollowUpReportsCountTheFollowUpsPerPersonAndPerCentre()
        ' On 2030-03-05 in the MD batches: two present, one absent followed up by U1, one absent pending, one on leave.
        Run(Mod1.CN1, "Delete from Attendance where BatchCode like 'MDR%'")
        ' Follow-ups by U2 are cleared so the per-person count below holds only this test's two.
        Run(Mod1.CN2, "Delete from GeneralFollowup where FollowedBy='U2'")
        Run(Mod1.CN1, "Insert into Attendance(ClassID,EnrollNo,Attendance,BatchCode,Dates,FollowUp,FollowedBy,FollowedOn) values" &
            "(9921,'2030MD01','P','MDR1','2030-03-05',NULL,NULL,NULL),(9921,'2030MD02','P','MDR1','2030-03-05',NULL,NULL,NULL)," &
            "(9921,'2030MD03','A','MDR1','2030-03-05','Sick','U1','2030-03-06'),(9922,'2030MD04','A','MDR2','2030-03-05',NULL,NULL,NULL)," &
            "(9922,'2030MD05','L','MDR2','2030-03-05',NULL,NULL,NULL)")
        ' U2 follows up the same student twice on one day, so the report counts 2 follow-ups but 1
        ' student.
        Run(Mod1.CN2, "Insert into GeneralFollowup(DatOfFollow,FollowedBy,eno) values('2030-03-06','U2','2030MD01'),('2030-03-06','U2','2030MD01')")
        LoginTests.RunUi(Sub()
                             Dim main = OpenMainfrm()
                             main.StudyCentrewiseToolStripMenuItem.PerformClick()
                             Dim c = Screens.FollowupRep3
                             c.Calendar1.Value = New Date(2030, 3, 5)
                             c.Calendar2.Value = New Date(2030, 3, 5)
                             c.cmdProceed.PerformClick()
                             Dim row = Shown(c.CRViewer91).Rows(0)
                             ' Of the 5 students, 2 are present and 2 absent (03 and 04). One
                             ' absence is followed up (03), one is pending (04), and 1 student is
                             ' on leave (05).
                             Assert.Equal("MVM 5 2 2 1 1 1", String.Join(" ", {"Batches", "TotStud", "TotP", "TotA", "FolComp", "FolPen", "TotL"}.Select(Function(n) row(n))))
                             main.EntrywiseToolStripMenuItem.PerformClick()
                             Dim p = Screens.FollowupRep2
                             ' This per-person report is read for the follow-up day, not the class
                             ' day.
                             p.cmbCC.Text = "MD"
                             p.Calendar1.Value = New Date(2030, 3, 6)
                             p.Calendar2.Value = New Date(2030, 3, 6)
                             p.cmdProceed.PerformClick()
                             Dim t = Shown(p.CRViewer91)
                             ' U1's single follow-up comes from Attendance. U2's two come from
                             ' GeneralFollowup and show (G) after the name; each person's
                             ' follow-ups cover one distinct student.
                             Assert.Equal({"U1 1 1", "U2(G) 2 1"}, t.Rows.Cast(Of DataRow)().Select(Function(r) r("FollowedBy") & " " & r("TotFollowup") & " " & r("TotEnos")).OrderBy(Function(x) x))
                         End Sub)
    End Sub

    <Fact>
    Public Sub PtmPublishedForABatchShowsInTheScheduleReport()
        Classes()
        Run(Mod1.CN1, "Delete from SPTM where FacID='F9'")
        ' Setting RB1's CPFID to F9 makes F9 the faculty offered for that batch.
        Run(Mod1.CN1, "Update BatchDetails set CPFID='F9' where BatchCode='RB1'")
        LoginTests.RunUi(Sub()
                             Dim main = OpenMainfrm()
                             main.PublishStudentDataToolStripMenuItem.PerformClick()
                             Dim s = Screens.StudentPTM
                             s.cmbCC.Focus()
                             s.cmbCC.Text = "SC01"
                             s.cmbBC.Focus()
                             s.cmbBC.Text = "RB1"
                             s.cmbFID.Focus()
                             ' Focusing the faculty combo fills its list, which must hold F9
                             ' alone.
                             Assert.Equal({"F9"}, s.cmbFID.Items.Cast(Of Object)().Select(Function(o) CStr(o)))
                             s.cmbFID.Text = "F9"
                             s.Calendar1.Value = New Date(2030, 4, 2)
                             s.Calendar2.Value = New Date(2030, 4, 3)
                             ' Submit publishes the PTM for RB1's students with F9; the month's
                             ' schedule report then lists both students.
                             s.cmbSubmit.PerformClick()
                             main.ReportToolStripMenuItem.PerformClick()
                             Dim r = Screens.PTMScheduleRep
                             r.cmbCC.Text = "SC01"
                             r.Calendar1.Value = New Date(2030, 4, 1)
                             r.Calendar2.Value = New Date(2030, 4, 30)
                             r.cmdProceed.PerformClick()
                             Assert.Equal({"E1", "E2"}, Column(Shown(r.CRViewer91), "ENo"))
                         End Sub)
    End Sub

    <Fact>
    Public Sub WeeklyOffsAreGeneratedOnEachStaffsDayOfTheWeek()
        Run(Mod1.CN2, "Delete from StaffDetails where EmpID in ('W1','W2','W3')")
        Run(Mod1.CN1, "Delete from StaffWHLeave where CentCode='MD'")
        ' W1 and W2 continue, with weekly offs on Monday and Wednesday. W3 has ContinueF 'No'.
        Run(Mod1.CN2, "Insert into StaffDetails(EmpID,ECode,EName,CCentre,Cat,WeekOff,ContinueF) values" &
            "('W1','EW1','Uma','MD','FACULTY','MONDAY','Yes'),('W2','EW2','Ravi','MD','ADMIN','WEDNESDAY','Yes'),('W3','EW3','Old','MD','FACULTY','FRIDAY','No')")
        LoginTests.RunUi(Sub()
                             OpenMainfrm().WeeklyOffEntryToolStripMenuItem1.PerformClick()
                             Dim f = Screens.StaffWkOffEntry
                             f.cmbCC.Text = "MD"
                             f.cmbYr.Text = "2030"
                             f.cmbMon.Text = "MARCH"
                             ' The date list is filled from the centre, year and month chosen
                             ' above. Its first item, a Monday, is the one chosen.
                             Assert.Equal("04-Mar-2030", f.cmbDat.Items(0))
                             f.cmbDat.Text = "04-Mar-2030"
                             f.cmbSubmit.PerformClick()
                             ' Only W1 and W2 get rows; W3, which does not continue, is left out.
                             Assert.Equal(2, f.DataGrid1.Rows.Cast(Of DataGridViewRow)().Count(Function(r) Not r.IsNewRow))
                             ' The edit goes through the bound DataRowView, and EndEdit commits it
                             ' to the table so that Update finds a changed row.
                             Dim edited = CType(f.DataGrid1.Rows(0).DataBoundItem, DataRowView)
                             edited("Reason") = "Shift"
                             edited.EndEdit()
                             f.cmdUpdate.PerformClick()
                         End Sub)
        ' Each off falls on its staff member's weekday in the chosen week: Monday the 4th for W1
        ' and Wednesday the 6th for W2.
        Assert.Equal(New Date(2030, 3, 4), CDate(Run(Mod1.CN1, "Select Dates from StaffWHLeave where EmpID='W1'")))
        Assert.Equal(New Date(2030, 3, 6), CDate(Run(Mod1.CN1, "Select Dates from StaffWHLeave where EmpID='W2'")))
        ' The Reason typed into the first grid row was saved to W1's off, so that row belonged to
        ' W1.
        Assert.Equal("Shift", Run(Mod1.CN1, "Select Reason from StaffWHLeave where EmpID='W1'"))
    End Sub

    <Fact>
    Public Sub FacultyMovementIsProcessedIntoInAndOutAndReported()
        Classes()
        Run(Mod1.CN2, "Delete from StaffDetails where EmpID='F1'")
        ' F1 gets rows in both StaffDetails (CN2) and StaffDetailsView (CN1).
        Run(Mod1.CN2, "Insert into StaffDetails(EmpID,ECode,EName,CCentre) values('F1','EC1','Kala','SC01')")
        Run(Mod1.CN1, "Delete from StaffDetailsView where EmpID='F1'")
        Run(Mod1.CN1, "Insert into StaffDetailsView(EmpID,ECode,EName,CCentre) values('F1','EC1','Kala','SC01')")
        Run(Mod1.CN1, "Delete from ClassStartLate where ClassID=9901")
        ' Actual start and end times are recorded for class 9901.
        Run(Mod1.CN1, "Insert into ClassStartLate(ClassID,ActualTS,ActualTE) values(9901,'09:10','10:05')")
        LoginTests.RunUi(Sub()
                             Dim main = OpenMainfrm()
                             main.ProcessFacultyMovementToolStripMenuItem.PerformClick()
                             Dim p = Screens.DatewiseClassData
                             p.cmbCC.Text = "SC01"
                             p.Calendar1.Value = New Date(2030, 1, 1)
                             p.Calendar2.Value = New Date(2030, 1, 31)
                             ' Processing writes the in and out rows that InAndOutView then lists.
                             p.cmbSubmit.PerformClick()
                             main.InAndOutViewToolStripMenuItem1.PerformClick()
                             Dim v = Screens.InAndOutView
                             v.cmbCC.Text = "SC01"
                             v.Calendar1.Value = New Date(2030, 1, 1)
                             v.Calendar2.Value = New Date(2030, 1, 31)
                             v.cmbSubmit.PerformClick()
                             Assert.Equal(1, v.DataGrid1.Rows.Cast(Of DataGridViewRow)().Count(Function(x) Not x.IsNewRow)) ' F2 has no staff row: its class is not written
                             main.StaffInAndOutReportToolStripMenuItem.PerformClick()
                             Dim r = Screens.StaffIORep
                             r.cmbCC.Text = "SC01"
                             r.Calendar1.Value = New Date(2030, 1, 1)
                             r.Calendar2.Value = New Date(2030, 1, 31)
                             r.cmdProceed.PerformClick()
                             ' The report's TimeIn shows 9901's recorded actual start, not its
                             ' scheduled 09:00.
                             Assert.Contains("09:10", Column(Shown(r.CRViewer91), "TimeIn"))
                         End Sub)
    End Sub

    ' Published in the afternoon (the test's clock is put in a zone where it is 14 o'clock): logged at 14.
    <Fact>
    Public Sub WebMeetingIsPublishedAndEdited()
        Run(Mod1.CN1, "Delete from WebConTT where Class='XT'")
        ' The current TZ value is kept so it can be restored after the run.
        Dim tz = Environment.GetEnvironmentVariable("TZ")
        ' Etc/GMT names carry the opposite sign of the offset, so the local hour becomes 14. At 09
        ' UTC the zone is Etc/GMT-5, which is UTC+5, where it is 14; at 20 UTC it is Etc/GMT+6,
        ' which is UTC-6, also 14. ClearCachedData makes .NET read the new zone.
        Environment.SetEnvironmentVariable("TZ", "Etc/GMT" & (Date.UtcNow.Hour - 14).ToString("+0;-0")) : TimeZoneInfo.ClearCachedData()
        LoginTests.RunUi(Sub()
                             Dim main = OpenMainfrm()
                             main.PublishScheduleToolStripMenuItem.PerformClick()
                             Dim p = Screens.ScheduleOLWMeet
                             p.Calendar1.Value = New Date(2030, 5, 6)
                             p.txtTS.Text = "10:30"
                             p.txtClass.Text = "XT"
                             p.txtDurHr.Text = "2"
                             p.cmbMeetType.Text = "Web Meeting"
                             p.txtDet.Text = "Physics doubts"
                             p.cmdSubmit.PerformClick()
                             main.EditToolStripMenuItem1.PerformClick()
                             Dim ed = Screens.ScheduleOLWMeetEdit
                             ' The row is found by its Class value, because the grid also lists
                             ' other meetings.
                             Dim row = ed.DataGrid1.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells("Class").Value) = "XT")
                             Dim edited = CType(row.DataBoundItem, DataRowView)
                             ' The change goes through the bound DataRowView so that Update finds
                             ' a changed row.
                             edited("DurHr") = "3"
                             edited.EndEdit()
                             ed.cmdUpdate.PerformClick()
                         End Sub)
        Environment.SetEnvironmentVariable("TZ", tz) : TimeZoneInfo.ClearCachedData()
        Assert.Equal("3", Run(Mod1.CN1, "Select DurHr from WebConTT where Class='XT' and SchedDat='2030-05-06'"))
        ' DatOfLog, set when the meeting was published, must fall at hour 14 local time.
        Assert.Equal(14, CDate(Run(Mod1.CN1, "Select DatOfLog from WebConTT where Class='XT'")).Hour)
    End Sub

    <Fact>
    Public Sub StudentCircularWithAFileIsUploadedAndSaved()
        Run(Mod1.CN1, "Delete from Circular where BatchCode='RB9'")
        ' The file is written relative to the working directory, which is where the relative path
        ' in txtFile below points.
        IO.Directory.CreateDirectory("circtest")
        IO.File.WriteAllText("circtest/c9.pdf", "%PDF-1.4 circular")
        Try
            ' Creates the Circular_Files directory on the configured FTP server. A WebException,
            ' such as when the directory already exists, is ignored.
            Dim mk = CType(Net.WebRequest.Create(Academic_TimeTable.My.Settings.CircularFtpServer & "/Circular_Files"), Net.FtpWebRequest)
            mk.Method = Net.WebRequestMethods.Ftp.MakeDirectory
            mk.GetResponse().Close()
        Catch ex As Net.WebException
        End Try
        Dim boxes = LoginTests.RunUi(Sub()
                                         OpenMainfrm().StudentCircularToolStripMenuItem1.PerformClick()
                                         Dim f = Screens.StudentCircular
                                         f.optY.PerformClick()
                                         f.txtFile.Text = "circtest\c9.pdf"
                                         f.cmdProceed.PerformClick()
                                         f.txtCC.Text = "SC01"
                                         f.txtBC.Text = "RB9"
                                         f.cmbSubject.Text = "Holiday"
                                         f.cmdSave.PerformClick()
                                     End Sub)
        Assert.Contains("Circular has successfully been sent to the students.", boxes)
        ' The stored link ends in /Circular/c9.pdf, while the upload itself is read from
        ' Circular_Files below.
        Assert.EndsWith("/Circular/c9.pdf", CStr(Run(Mod1.CN1, "Select Circular from Circular where BatchCode='RB9'")))
        Using w As New Net.WebClient()
            ' The uploaded file is downloaded and must hold exactly the text written above.
            Assert.Equal("%PDF-1.4 circular", w.DownloadString(Academic_TimeTable.My.Settings.CircularFtpServer & "/Circular_Files/c9.pdf"))
        End Using
    End Sub

    <Fact>
    Public Sub LeaveRearrangedAndStudentListReportsShowTheirRows()
        Classes()
        Run(Mod1.CN1, "Delete from LeaveApps where CentCode='SC02'")
        ' SC02 gets one leave application that falls inside the range the report reads below.
        Run(Mod1.CN1, "Insert into LeaveApps(ENo,DatF,DatT,OnGrOf,CentCode) values('E7','2030-06-02','2030-06-03','Fever','SC02')")
        Run(Mod1.CN1, "Delete from TimeTableReArr where CentCode='SC02'")
        ' Class 9903 from Classes is recorded as rearranged for SC02 with a reason.
        Run(Mod1.CN1, "Insert into TimeTableReArr(ClassID,BatchCode,Dates,Reason,CentCode) values(9903,'RB2','2030-01-10','Faculty ill','SC02')")
        LoginTests.RunUi(Sub()
                             Dim main = OpenMainfrm()
                             main.LeaveApplicationReportToolStripMenuItem1.PerformClick()
                             Dim l = Screens.LeaveApplicationRep
                             l.cmbCC.Text = "SC02"
                             l.DF.Value = New Date(2030, 6, 1)
                             l.DT.Value = New Date(2030, 6, 30)
                             l.cmdDisplay.PerformClick()
                             Assert.Equal({"E7"}, Column(Shown(l.CRViewer91), "ENo"))
                             main.ClassRearrangedReportToolStripMenuItem.PerformClick()
                             Dim c = Screens.ClassRearrangedRep
                             c.cmbCC.Text = "SC02"
                             c.DF.Value = New Date(2030, 1, 1)
                             c.DT.Value = New Date(2030, 1, 31)
                             c.cmdDisplay.PerformClick()
                             Assert.Equal({"Faculty ill"}, Column(Shown(c.CRViewer91), "Reason"))
                             main.StudentListToolStripMenuItem1.PerformClick()
                             Dim s = Screens.StudentListRep
                             s.cmbCC.Focus()
                             s.cmbCC.Text = "SC01"
                             s.cmbBC.Focus()
                             s.cmbBC.Text = "RB1"
                             s.cmdSubmit.PerformClick()
                             ' The list shows the two RB1 students inserted by Classes, sorted by
                             ' name.
                             Assert.Equal({"Anu", "Babu"}, Column(Shown(s.CRViewer91), "CandidateName"))
                         End Sub)
    End Sub
End Class
