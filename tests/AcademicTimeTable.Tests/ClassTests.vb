Imports System.Data.SqlClient
Imports System.Reflection
Imports Academic_TimeTable
Imports Xunit

' Phase Entry, Class Rearranged, Class Starting Late and Calendar of Activities, opened from
' Mainfrm's menus on rows each test puts in (TimeTable database, through the SQL Server stand-in).
Public Class ClassTests

    Private Shared Function Run(ByVal sql As String) As Object
        Using con As New SqlConnection(Mod1.CN1)
            con.Open()
            Dim cmd As New SqlCommand(sql, con)
            If sql.StartsWith("Select") Then Return cmd.ExecuteScalar()
            Return cmd.ExecuteNonQuery()
        End Using
    End Function

    Private Shared Function OpenMainfrm() As Mainfrm
        Dim main = Academic_TimeTable.My.MyProject.Forms.Mainfrm
        main.txtCC.Text = "SC01,SC02"
        main.txtLogby.Text = "ttadmin"
        main.Show()
        Return main
    End Function

    ' What a user's click or leaving a box raises on a control.
    Private Shared Sub Fire(ByVal c As Control, ByVal evt As String)
        GetType(Control).GetMethod("On" & evt, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    Private Shared Sub ClassOn(ByVal batch As String, ByVal venue As String)
        Run("Delete from TimeTable where BatchCode='" & batch & "'")
        Run("Delete from BatchDetails where BatchCode='" & batch & "'")
        Run("Insert into BatchDetails(BatchCode,CentCode) values('" & batch & "','SC01')")
        Run("Insert into TimeTable(BatchCode,TimeStart,TimeEnd,Dates,FacultyID,Descriptions,Venue,CentCode) values('" & batch & "','09:00','10:00','2031-05-05','F1','Maths','" & venue & "','SC01')")
    End Sub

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
                                         Fire(f.cmbBC, "GotFocus")
                                         f.cmbBC.SelectedItem = "TPB1"
                                         Dim r = CType(f.DataGrid1.DataSource, DataView)(0).Row
                                         r("Phase") = "Phase2" : r.EndEdit()
                                         f.cmdUpdate.PerformClick()
                                     End Sub)
        Assert.Contains("Successfully Updated.", boxes)
        Assert.Equal("Phase2", Run("Select Phase from PhaseTab where Batchcode='TPB1'"))
    End Sub

    <Fact>
    Public Sub ClassRearrangedMovesTheClassAndLogsIt()
        ClassOn("TRB1", "R1")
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
                                         f.cmbRA.Text = "F2"
                                         f.cmdSave.PerformClick()
                                     End Sub)
        Assert.Contains("Success!!!", boxes)
        Assert.Equal("R2", Run("Select Venue from TimeTable where BatchCode='TRB1'"))
        Assert.Equal("F2", Run("Select RearrangedTo from TimeTableReArr where BatchCode='TRB1' and LogBy='ttadmin'"))
    End Sub

    <Fact>
    Public Sub ClassStartingLateRecordsTheMinutesLateAndEarly()
        ClassOn("TLB1", "R1")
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
                                         f.txtATE.Text = "955"
                                         Fire(f.txtATE, "LostFocus")
                                         f.cmdSave.PerformClick()
                                     End Sub)
        Assert.Contains("Successfully Submitted", boxes)
        Assert.Equal("15 Mins late.", Run("Select LateStartBy from ClassStartLate where ClassID=(Select ClassID from TimeTable where BatchCode='TLB1')"))
        Assert.Equal("5 Mins Early.", Run("Select LateEndBy from ClassStartLate where ClassID=(Select ClassID from TimeTable where BatchCode='TLB1')"))
    End Sub

    <Fact>
    Public Sub CalendarOfActivitiesSavesTheCentresEditedGrid()
        Run("Delete from calendaractivity where BatchCode='TCB1'")
        Run("Insert into calendaractivity(BatchCode,Activity,StartDate,EndDate,centcode,remarks) values('TCB1','Test','2031-05-05','2031-05-06','SC01','old')")
        Dim boxes = LoginTests.RunUi(Sub()
                                         OpenMainfrm().AddEditDeleteToolStripMenuItem.PerformClick()
                                         Dim f = Academic_TimeTable.My.MyProject.Forms.CalendarOfActivityInsert
                                         f.cmbCC.Text = "SC01"
                                         f.cmbSubmit.PerformClick()
                                         Dim r = Mod1.dsMaster.Tables(0).Select("BatchCode='TCB1'")(0)
                                         r("remarks") = "new" : r.EndEdit()
                                         f.cmdUpdate.PerformClick()
                                     End Sub)
        Assert.Contains("Successfully Updated.", boxes)
        Assert.Equal("new", Run("Select remarks from calendaractivity where BatchCode='TCB1'"))
    End Sub
End Class
