Imports System.Data.SqlClient
Imports Academic_TimeTable
Imports Xunit

' The shared Mod1 datasets and the forms' default instances allow one screen at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Screens of 011 opened from Mainfrm's menus as a user with the centres SC01 and SC02 would, on rows
' each test puts in (through the SQL Server stand-in, as the program reaches its databases).
Public Class ScreenTests

    ''' <summary>
    ''' Routes by prefix: text starting with "Select" (case-sensitive) returns the first column of
    ''' the first row, or Nothing when no row matches, while anything else returns the affected row
    ''' count. Each call opens its own connection and closes it when the Using block ends, so setup
    ''' and checks never share a connection with the screen.
    ''' </summary>
    Private Shared Function Run(ByVal cn As String, ByVal sql As String) As Object
        Using con As New SqlConnection(cn)
            con.Open()
            Dim cmd As New SqlCommand(sql, con)
            If sql.StartsWith("Select") Then Return cmd.ExecuteScalar()
            Return cmd.ExecuteNonQuery()
        End Using
    End Function

    ''' <summary>
    ''' Every test starts from the main form given by the login tests' helper, so the menus are
    ''' those of the same signed-in user.
    ''' </summary>
    Private Shared Function OpenMainfrm() As Mainfrm
        Return LoginTests.OpenMainfrm()
    End Function

    <Fact>
    Public Sub StaffEntrySavesTheEmployeeInBothDatabases()
        ' Clearing the employee in both databases first lets the test rerun, since the screen
        ' writes one row into each.
        Run(Mod1.CN2, "Delete from StaffDetails where EmpID='T901'")
        Run(Mod1.CN1, "Delete from StaffDetailsView where EmpID='T901'")
        LoginTests.RunUi(Sub()
                             OpenMainfrm().EntryToolStripMenuItem2.PerformClick()
                             ' The menu click opens the project's default instance, so reading it
                             ' from My.MyProject.Forms reaches the same form the click showed.
                             Dim f = Academic_TimeTable.My.MyProject.Forms.StaffDetailsEntry
                             f.txtEID.Text = "T901"
                             f.txtEC.Text = "EC901"
                             f.txtEN.Text = "Asha Rao"
                             f.txtCCentre.Text = "SC01"
                             f.cmdSubmit.PerformClick()
                         End Sub)
        ' The name is read from the CN2 table and the centre from the CN1 view, which proves that
        ' one submit reached both databases.
        Assert.Equal("Asha Rao", Run(Mod1.CN2, "Select EName from StaffDetails where EmpID='T901'"))
        Assert.Equal("SC01", Run(Mod1.CN1, "Select CCentre from StaffDetailsView where EmpID='T901'"))
    End Sub

    <Fact>
    Public Sub StaffEditByIndividualSavesTheChangedName()
        Run(Mod1.CN2, "Delete from StaffDetails where EmpID='T902'")
        Run(Mod1.CN1, "Delete from StaffDetailsView where EmpID='T902'")
        ' The employee is seeded in both databases, so the screen can find the record and change
        ' it in both places.
        Run(Mod1.CN2, "Insert into StaffDetails(EmpID,ECode,EName,CCentre,Gender,ContinueF,Mary) values('T902','EC902','Ravi','SC01','M','Yes','UnMarried')")
        Run(Mod1.CN1, "Insert into StaffDetailsView(EmpID,ECode,EName,CCentre) values('T902','EC902','Ravi','SC01')")
        LoginTests.RunUi(Sub()
                             OpenMainfrm().ByIndividualToolStripMenuItem1.PerformClick()
                             Dim f = Academic_TimeTable.My.MyProject.Forms.StaffDetailsEditInd
                             f.txtECode.Text = "EC902"
                             f.cmdView.PerformClick()
                             Assert.Equal("Ravi", f.txtEN.Text)
                             ' The edit button toggles. The first click unlocks the fields and the
                             ' second saves them and locks them again, as the Enabled checks
                             ' around the name change show.
                             f.cmdEdit.PerformClick()
                             Assert.True(f.txtEN.Enabled)
                             f.txtEN.Text = "Ravi Kumar"
                             f.cmdEdit.PerformClick()
                             Assert.False(f.txtEN.Enabled)
                         End Sub)
        Assert.Equal("Ravi Kumar", Run(Mod1.CN2, "Select EName from StaffDetails where EmpID='T902'"))
        Assert.Equal("Ravi Kumar", Run(Mod1.CN1, "Select EName from StaffDetailsView where EmpID='T902'"))
    End Sub

    <Fact>
    Public Sub StaffEditByNavigatingStepsThroughTheCentresStaff()
        Run(Mod1.CN2, "Delete from StaffDetails where EmpID in ('T903','T904')")
        ' Both rows belong to SC02, the user's second centre, so the screen must list staff beyond
        ' the first centre.
        Run(Mod1.CN2, "Insert into StaffDetails(EmpID,ECode,EName,CCentre) values('T903','EC903','Meena','SC02'),('T904','EC904','Arun','SC02')")
        LoginTests.RunUi(Sub()
                             OpenMainfrm().ByNavigatingToolStripMenuItem1.PerformClick()
                             Dim f = Academic_TimeTable.My.MyProject.Forms.StaffDetailsEdit
                             f.cmdView.PerformClick()
                             ' The assertions expect EC904 as the last loaded record and EC903
                             ' just before it. Next is disabled at the end so the position cannot
                             ' pass the count.
                             f.cmdLast.PerformClick()
                             Assert.Equal("EC904", f.txtEC.Text)
                             Assert.False(f.cmdNext.Enabled)
                             f.cmdPrevious.PerformClick()
                             Assert.Equal("EC903", f.txtEC.Text)
                             ' The position label reads one less than the count over the count
                             ' after stepping back. For example, a count of 5 gives "4/5".
                             Assert.Equal(CInt(f.lblCnt.Text) - 1 & "/" & f.lblCnt.Text, f.lblMove.Text)
                         End Sub)
    End Sub

    <Fact>
    Public Sub StopTimeTableDeletesThePublishedClassesInTheDates()
        Run(Mod1.CN1, "Delete from BatchDetails where BatchCode='TB1'")
        Run(Mod1.CN1, "Delete from TimeTableF where BatchCode='TB1'")
        ' The batch row ties TB1 to SC01, a centre this user holds, so the screen can reach the
        ' batch's published classes.
        Run(Mod1.CN1, "Insert into BatchDetails(BatchCode,CentCode) values('TB1','SC01')")
        ' Only the first of these two dates falls inside the range the calendars set below, which
        ' leaves 1 row after the stop.
        Run(Mod1.CN1, "Insert into TimeTableF(BatchCode,Dates,CentCode) values('TB1','2030-01-10','SC01'),('TB1','2030-02-10','SC01')")
        LoginTests.RunUi(Sub()
                             OpenMainfrm().StopTimeTableOnTheWebToolStripMenuItem1.PerformClick()
                             Dim f = Academic_TimeTable.My.MyProject.Forms.TimeTableStop
                             f.Calendar1.Value = New Date(2030, 1, 1)
                             f.Calendar2.Value = New Date(2030, 1, 31)
                             f.cmdProceed.PerformClick()
                         End Sub)
        ' The remaining row must be the one outside the range, which the next check confirms by
        ' its date.
        Assert.Equal(1L, CLng(Run(Mod1.CN1, "Select count(*) from TimeTableF where BatchCode='TB1'")))
        Assert.Equal(New Date(2030, 2, 10), CDate(Run(Mod1.CN1, "Select Dates from TimeTableF where BatchCode='TB1'")))
    End Sub

    <Fact>
    Public Sub RemovePasswordClearsTheStudentsPasswords()
        Run(Mod1.CN1, "Delete from StudentData where EnrollmentNo='TEN1'")
        Run(Mod1.CN1, "Insert into StudentData(EnrollmentNo,spass,ppass) values('TEN1','s1','p1')")
        ' RunUi's result holds the message texts shown while the screen ran, which the success
        ' check below searches.
        Dim boxes = LoginTests.RunUi(Sub()
                                         OpenMainfrm().ClearToolStripMenuItem.PerformClick()
                                         Dim f = Academic_TimeTable.My.MyProject.Forms.ClearDomainPass
                                         f.txtENo.Text = "TEN1"
                                         f.cmbSubmit.PerformClick()
                                     End Sub)
        Assert.Contains("Successfully Cleared your Student and Parent Passwords.", boxes)
        ' A NULL column in an existing row comes back as DBNull rather than Nothing, so this also
        ' shows that the student row was kept.
        Assert.IsType(Of DBNull)(Run(Mod1.CN1, "Select spass from StudentData where EnrollmentNo='TEN1'"))
    End Sub
    ' Two applications in a row, the same names picked from the lists for each: both keep them.
    <Fact>
    Public Sub LeaveApplicationIsSavedForTheCentre()
        Run(Mod1.CN1, "Delete from LeaveApps where ENo in ('TEN2','TEN3')")
        LoginTests.RunUi(Sub()
                             OpenMainfrm().LeaveApplicationEntryToolStripMenuItem1.PerformClick()
                             Dim f = Academic_TimeTable.My.MyProject.Forms.LeaveApplication
                             ' The centre and the start date are set once before the loop, so both
                             ' applications must pick them up without re-entry.
                             f.cmbCC.Text = "SC02"
                             f.DF.Value = New Date(2030, 3, 4)
                             For Each eno In {"TEN2", "TEN3"}
                                 f.txtENo.Text = eno
                                 f.cmbApplyBy.SelectedItem = "Father"
                                 f.cmbApproveBy.SelectedItem = "Principal"
                                 f.txtGround.Text = "Fever"
                                 f.cmdSubmit.PerformClick()
                             Next
                         End Sub)
        ' The stored date, centre and ground show that the first application kept the values typed
        ' before the loop.
        Assert.Equal("SC02", Run(Mod1.CN1, "Select CentCode from LeaveApps where ENo='TEN2' and DatF='2030-03-04' and OnGrOf='Fever'"))
        Assert.Equal(2, CInt(Run(Mod1.CN1, "Select count(*) from LeaveApps where ENo in ('TEN2','TEN3') and ApplyBy='Father' and ApproveBy='Principal'")))
    End Sub
End Class
