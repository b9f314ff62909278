Imports System.Data.SqlClient
Imports Academic_TimeTable
Imports Xunit

' Cases of the staff and leave screens of 011, each opened from Mainfrm's menu as a
' user with the centres SC01 and MW would, on rows each test puts in.
Public Class StaffAndLeaveTests
    ''' <summary>
    ''' Gives the program's default form instances, the same objects the menu items open, so a test
    ''' can reach a screen's controls right after clicking its menu item.
    ''' </summary>
    Private Shared ReadOnly Property Screens As Academic_TimeTable.My.MyProject.MyForms
        Get
            Return Academic_TimeTable.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>
    ''' Opens a new connection for each statement. Text that starts with "Select" (case-sensitive,
    ''' with no leading blank) returns the first cell through ExecuteScalar. Any other text returns
    ''' the affected-row count, so a lowercase "select" would run as a non-query and give no value.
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
    ''' Fills the login fields and sets Mod1's two update values. It then runs Login's private
    ''' login2012 directly. Only after that does it put the given comma-separated centres into
    ''' Mainfrm's txtCC, before any menu item is clicked.
    ''' </summary>
    Private Shared Function OpenMainfrm(ByVal centres As String) As Mainfrm
        Dim login = Screens.Login
        login.txtLogin.Text = "ttadmin"
        login.txtPass.Text = "tt2012"
        Mod1.CritUpdt = "3"
        Mod1.NoncritUpdt = "7"
        ' The binding flags match only a non-public instance method. If login2012 is renamed or
        ' made Public, GetMethod returns Nothing and Invoke throws NullReferenceException.
        GetType(Login).GetMethod("login2012", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(login, Nothing)
        Screens.Mainfrm.txtCC.Text = centres
        Return Screens.Mainfrm
    End Function

    ' MW's staff are the one of MW and the one of SC01 and MW; the one of MW2 is another centre's.
    <Fact>
    Public Sub WeeklyOffsAreMadeForTheCentresOwnStaffOnly()
        ' Cleared at the start as well as the end, so rows left by an earlier run that failed
        ' before its closing deletes can't add duplicates or extra week-off rows.
        Run(Mod1.CN2, "Delete from StaffDetails where EmpID in ('W4','W5','W6')")
        Run(Mod1.CN1, "Delete from StaffWHLeave where CentCode='MW'")
        ' W5's centre MW2 contains the text MW, and W6's list "SC01, MW" has a blank after the
        ' comma. The expected result of W4 and W6 means MW must match as a list entry, not as a
        ' substring or the whole value.
        Run(Mod1.CN2, "Insert into StaffDetails(EmpID,ECode,EName,CCentre,Cat,WeekOff,ContinueF) values" &
            "('W4','EW4','Devi','MW','FACULTY','TUESDAY','Yes'),('W5','EW5','Gopal','MW2','FACULTY','TUESDAY','Yes'),('W6','EW6','Hari','SC01, MW','ADMIN','TUESDAY','Yes')")
        LoginTests.RunUi(Sub()
                             OpenMainfrm("SC01,MW").WeeklyOffEntryToolStripMenuItem1.PerformClick()
                             Dim f = Screens.StaffWkOffEntry
                             f.cmbCC.Text = "MW"
                             f.cmbYr.Text = "2030"
                             f.cmbMon.Text = "MARCH"
                             f.cmbDat.Text = "04-Mar-2030"
                             f.cmbSubmit.PerformClick()
                         End Sub)
        Dim empIds As New List(Of String)
        Using con As New SqlConnection(Mod1.CN1)
            con.Open()
            ' Ordered by EmpID so the array comparison below does not depend on the order in which
            ' the screen inserted rows.
            Using r = New SqlCommand("Select EmpID from StaffWHLeave where CentCode='MW' order by EmpID", con).ExecuteReader()
                While r.Read()
                    empIds.Add(r.GetString(0))
                End While
            End Using
        End Using
        Assert.Equal({"W4", "W6"}, empIds.ToArray())
        Run(Mod1.CN2, "Delete from StaffDetails where EmpID in ('W4','W5','W6')")
        Run(Mod1.CN1, "Delete from StaffWHLeave where CentCode='MW'")
    End Sub

    <Fact>
    Public Sub LeaveReportOfAPeriodWithoutLeavesSaysSo()
        Run(Mod1.CN1, "Delete from LeaveApps where CentCode='MW'")
        ' The one leave falls in early June and the report asks for August. MW therefore has a row
        ' but none in the period, so the empty result comes from the date filter, not from a
        ' missing centre.
        Run(Mod1.CN1, "Insert into LeaveApps(ENo,DatF,DatT,OnGrOf,CentCode) values('E8','2030-06-02','2030-06-03','Fever','MW')")
        Dim boxes = LoginTests.RunUi(Sub()
                                         OpenMainfrm("SC01,MW").LeaveApplicationReportToolStripMenuItem1.PerformClick()
                                         Dim l = Screens.LeaveApplicationRep
                                         l.cmbCC.Text = "MW"
                                         l.DF.Value = New Date(2030, 8, 1)
                                         l.DT.Value = New Date(2030, 8, 31)
                                         l.cmdDisplay.PerformClick()
                                         Assert.False(l.CRViewer91.Visible)
                                     End Sub)
        Assert.Contains("Sorry, No Leave Applications is available for the above parameters", boxes)
        Run(Mod1.CN1, "Delete from LeaveApps where CentCode='MW'")
    End Sub

    ' The second employee's joining date was never entered (null).
    <Fact>
    Public Sub EditByIndividualClearsTheDateOfAnEmployeeWithoutOne()
        Run(Mod1.CN2, "Delete from StaffDetails where EmpID in ('D1','D2')")
        ' D1 has a stored joining date and D2 has NULL. Viewing D2 right after D1 checks that
        ' txtDoJC is cleared rather than still showing D1's date.
        Run(Mod1.CN2, "Insert into StaffDetails(EmpID,ECode,EName,CCentre,dojC) values('D1','ED1','Meena','MW','05/06/2020'),('D2','ED2','Naren','MW',NULL)")
        LoginTests.RunUi(Sub()
                             OpenMainfrm("SC01,MW").ByIndividualToolStripMenuItem1.PerformClick()
                             Dim f = Screens.StaffDetailsEditInd
                             f.txtECode.Text = "ED1"
                             f.cmdView.PerformClick()
                             Assert.Equal("05/06/2020", f.txtDoJC.Text)
                             f.txtECode.Text = "ED2"
                             f.cmdView.PerformClick()
                             ' The name proves D2 was really loaded, so the empty date below isn't
                             ' just a failed lookup.
                             Assert.Equal("Naren", f.txtEN.Text)
                             Assert.Equal("", f.txtDoJC.Text)
                         End Sub)
        Run(Mod1.CN2, "Delete from StaffDetails where EmpID in ('D1','D2')")
    End Sub

    ' A centre that has no staff yet: nothing to move to, edit or delete.
    <Fact>
    Public Sub EditByNavigatingACentreWithoutStaffLeavesTheButtonsOff()
        ' The like pattern removes any row whose centre list contains NS9, wherever it appears in
        ' the list. Nothing is inserted, so no cleanup follows.
        Run(Mod1.CN2, "Delete from StaffDetails where CCentre like '%NS9%'")
        LoginTests.RunUi(Sub()
                             OpenMainfrm("NS9").ByNavigatingToolStripMenuItem1.PerformClick()
                             Dim f = Screens.StaffDetailsEdit
                             f.cmdView.PerformClick()
                             Assert.Equal("0", f.lblCnt.Text)
                             Assert.False(f.cmdNext.Enabled)
                             Assert.False(f.cmdLast.Enabled)
                             Assert.False(f.cmdEdit.Enabled)
                             Assert.False(f.cmdDelete.Enabled)
                         End Sub)
    End Sub
End Class
