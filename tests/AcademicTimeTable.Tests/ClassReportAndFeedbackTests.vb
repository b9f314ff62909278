Imports System.Data.SqlClient
Imports System.Reflection
Imports Academic_TimeTable
Imports Xunit

' Cases of the class, report and feedback screens of 011, each run from Mainfrm's menu
' on rows the test puts in.
Public Class ClassReportAndFeedbackTests
    ''' <summary>
    ''' Gives the default form instances that the menu clicks open.
    ''' </summary>
    Private Shared ReadOnly Property Screens As Academic_TimeTable.My.MyProject.MyForms
        Get
            Return Academic_TimeTable.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>
    ''' Works on the Mod1.CN1 database; only text starting with "Select" runs as a scalar query.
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
    ''' The main window's txtCC is set to three centres before any menu click, so MD can be chosen
    ''' in the follow-up report test.
    ''' </summary>
    Private Shared Function OpenMainfrm() As Mainfrm
        Dim main = LoginTests.OpenMainfrm()
        main.txtCC.Text = "SC01,SC02,MD"
        Return main
    End Function

    ''' <summary>
    ''' Invokes the protected On&lt;evt&gt; method named by evt; for example, "LostFocus" calls
    ''' OnLostFocus. A name with no such method leaves GetMethod with Nothing, and Invoke then
    ''' throws.
    ''' </summary>
    Private Shared Sub Fire(ByVal c As Control, ByVal evt As String)
        GetType(Control).GetMethod("On" & evt, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    ' "2575" is no time of day: the late-by stays empty and Save refuses, as for an empty box.
    <Fact>
    Public Sub ClassStartingLateSavesNoLatenessForAnActualStartThatIsNoTime()
        ' Late-start rows go first, found through the batch's ClassIDs. After the TimeTable delete
        ' the subquery would find none.
        Run("Delete from ClassStartLate where ClassID in (Select ClassID from TimeTable where BatchCode='CSLB')")
        Run("Delete from TimeTable where BatchCode='CSLB'")
        Run("Delete from BatchDetails where BatchCode='CSLB'")
        Run("Insert into BatchDetails(BatchCode,CentCode) values('CSLB','SC01')")
        ' One class, 09:00 to 10:00 on 2031-05-05, the date picked below.
        Run("Insert into TimeTable(BatchCode,TimeStart,TimeEnd,Dates,FacultyID,Descriptions,Venue,CentCode) values('CSLB','09:00','10:00','2031-05-05','F1','Maths','R1','SC01')")
        Dim boxes = LoginTests.RunUi(Sub()
                                         OpenMainfrm().ClassStartingLateToolStripMenuItem.PerformClick()
                                         Dim f = Screens.ClassStartLate
                                         f.cmbCC.SelectedItem = "SC01"
                                         f.cmbBC.SelectedItem = "CSLB"
                                         f.Calendar1.Value = New Date(2031, 5, 5)
                                         f.cmdProceed.PerformClick()
                                         ' The row is selected and Click is raised, so the handler
                                         ' reads the chosen class before Confirm.
                                         f.DataGrid1.Rows(0).Selected = True
                                         Fire(f.DataGrid1, "Click")
                                         f.cmdConfirm.PerformClick()
                                         ' Read as hhmm, 25 hours and 75 minutes is no valid time,
                                         ' so no lateness can be worked out.
                                         f.txtATS.Text = "2575"
                                         Fire(f.txtATS, "LostFocus")
                                         ' 0955 is valid, five minutes before the 10:00 end, so
                                         ' only the start is bad.
                                         f.txtATE.Text = "0955"
                                         Fire(f.txtATE, "LostFocus")
                                         f.cmdSave.PerformClick()
                                     End Sub)
        Assert.Contains("Enter the Actual Time Start and Actual Time End", boxes)
        ' Save wrote no row for the class.
        Assert.Equal(0, CInt(Run("Select count(*) from ClassStartLate where ClassID in (Select ClassID from TimeTable where BatchCode='CSLB')")))
    End Sub

    ' A blank entry beside the date's class is no class; a student without StudentData has no name.
    <Fact>
    Public Sub AttendancePercentileCountsOnlyClassesWithAStartTime()
        Run("Delete from TimeTable where BatchCode='APCB'")
        Run("Delete from Attendance where BatchCode='APCB'")
        Run("Delete from BatchAssociation where batchcode='APCB'")
        Run("Delete from BatchDetails where BatchCode='APCB'")
        Run("Delete from StudentData where EnrollmentNo in ('APCS0','APCS1')")
        Run("Insert into BatchDetails(BatchCode,CentCode) values('APCB','SC01')")
        ' Two students are in the batch, but only APCS0 gets a StudentData row below.
        Run("Insert into BatchAssociation(eno,batchcode) values('APCS0','APCB'),('APCS1','APCB')")
        Run("Insert into StudentData(EnrollmentNo,CandidateName,cstudycentre) values('APCS0','Anu','SC01')")
        ' ClassIDs are given so the attendance rows can point at 9961. Class 9962 has empty start
        ' and end times.
        Run("Insert into TimeTable(ClassID,BatchCode,TimeStart,TimeEnd,Dates,CentCode) values(9961,'APCB','09:00','10:00','2030-06-03','SC01'),(9962,'APCB','','','2030-06-03','SC01')")
        ' Trace: APCS1 is present at 9961 only. Counting just classes with a start time gives 1 of
        ' 1, which is 100; counting 9962 too would give 1 of 2, which is 50.
        Run("Insert into Attendance(ClassID,EnrollNo,Attendance,BatchCode,Dates) values(9961,'APCS0','P','APCB','2030-06-03'),(9961,'APCS1','P','APCB','2030-06-03')")
        LoginTests.RunUi(Sub()
                             OpenMainfrm().AttendancePercentileToolStripMenuItem1.PerformClick()
                             Dim f = Screens.BatchwiseAttRep
                             ' Each box gets focus before its text is set, centre before batch, as
                             ' a user fills them in.
                             f.cmbCC.Focus()
                             f.cmbCC.Text = "SC01"
                             f.cmbBC.Focus()
                             f.cmbBC.Text = "APCB"
                             ' June 2030 covers the classes of 2030-06-03.
                             f.Calendar1.Value = New Date(2030, 6, 1)
                             f.Calendar2.Value = New Date(2030, 6, 30)
                             f.cmbSubmit.PerformClick()
                         End Sub)
        Assert.Equal(100D, CDec(Run("Select AttPer from BatchwiseRep where eno='APCS1'")))
        ' APCS1 has no StudentData, so its name must be an empty string, not NULL.
        Assert.Equal("", Run("Select sname from BatchwiseRep where eno='APCS1'"))
    End Sub

    ' UFE followed up a student of MD and one of SC on the same day: the MD report counts one.
    <Fact>
    Public Sub FollowUpEntrywiseCountsOnlyTheCentresStudents()
        ' Clears every attendance row followed up by UFE.
        Run("Delete from Attendance where FollowedBy='UFE'")
        ' Both absences are on 2030-03-15 and followed up on 2030-03-16. The rows have no centre
        ' column and differ only in enrolment number and batch code.
        Run("Insert into Attendance(ClassID,EnrollNo,Attendance,BatchCode,Dates,FollowUp,FollowedBy,FollowedOn) values" &
            "(9971,'2030MDFE','A','MDRFE','2030-03-15','Sick','UFE','2030-03-16'),(9972,'2030SCFE','A','SCRFE','2030-03-15','Away','UFE','2030-03-16')")
        LoginTests.RunUi(Sub()
                             OpenMainfrm().EntrywiseToolStripMenuItem.PerformClick()
                             Dim p = Screens.FollowupRep2
                             p.cmbCC.Text = "MD"
                             ' The range is the follow-up day, not the class day.
                             p.Calendar1.Value = New Date(2030, 3, 16)
                             p.Calendar2.Value = New Date(2030, 3, 16)
                             p.cmdProceed.PerformClick()
                         End Sub)
        ' concat joins the two counts with a space, so "1 1" means one follow-up over one
        ' enrolment number.
        Assert.Equal("1 1", Run("Select concat(TotFollowup,' ',TotEnos) from FollowUpRep2 where FollowedBy='UFE'"))
    End Sub

    ' Next then Previous comes back to the first feedback; the action is saved on the feedback shown
    ' though the centre box was changed after Proceed.
    <Fact>
    Public Sub FeedbackActionIsSavedOnTheFeedbackShown()
        ' Only the two feedbacks below exist for SC02, and Asha's is dated before Bala's.
        Run("Delete from SFeedBack where centcode='SC02'")
        Run("Insert into SFeedBack(eno,sname,batchcode,centcode,subject,dates,email,fbmsg,ToNationalAO) values" &
            "('FBAC1','Asha','RB1','SC02','Classes','2030-03-04 10:15:00','asha@students.test','More tests','0')," &
            "('FBAC2','Bala','RB1','SC02','Library','2030-03-05 11:00:00','bala@students.test','Longer hours','0')")
        LoginTests.RunUi(Sub()
                             OpenMainfrm().ToCentreToolStripMenuItem.PerformClick()
                             Dim f = Screens.StudentFeedBack
                             f.cmbCC.Text = "SC02"
                             f.cmdProceed.PerformClick()
                             ' Next moves to Bala's feedback and Previous comes back to Asha's.
                             f.cmdNext.PerformClick()
                             f.cmdPrevious.PerformClick()
                             Assert.Equal("Asha", f.txtName.Text)
                             ' The centre box changes after Proceed, but the action must still go
                             ' to the feedback shown, FBAC1.
                             f.cmbCC.Text = "SC01"
                             f.txtActMsg.Text = "Called the parent"
                             f.cmdSub.PerformClick()
                         End Sub)
        Assert.Equal("Called the parent", Run("Select actionMsg from SFeedBack where eno='FBAC1'"))
    End Sub
End Class
