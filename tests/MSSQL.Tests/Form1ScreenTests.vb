Imports System.Data.SqlClient
Imports Xunit

' Form1's menu as a user meets it (issue 25): a screen that refuses the user leaves Form1 running,
' each report item shows its own report, and the database objects the screens read.
Public Class Form1ScreenTests

    Private Shared Function Sql(ByVal text As String, ByVal ParamArray values() As Object) As Object
        Using cn As New SqlConnection("Data Source=127.0.0.1;Initial Catalog=sovereign;User ID=sa;Password=sa")
            Dim cmd As New SqlCommand(text, cn)
            For i = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, values(i))
            Next
            cn.Open()
            Return cmd.ExecuteScalar()
        End Using
    End Function

    Private Shared Function Items(ByVal list As IEnumerable) As List(Of String)
        Return list.Cast(Of Object).Select(Function(i) i.ToString()).ToList()
    End Function

    ' Batch Association opens on the user's BAX right; without it the screen closes itself in its
    ' Load, and Form1 stays.
    <Fact>
    Public Sub RefusedScreenLeavesForm1Running()
        Dim boxes = LoginTests.RunUi(Sub()
                                         LoginTests.Login("reg010", "reg2010")
                                         Dim main = MSSQL.My.MyProject.Forms.Form1
                                         main.mnuEnrollmentBatchAssociation.PerformClick()
                                         Assert.True(MSSQL.My.MyProject.Forms.batchassociate3.lstudy.Items.Count > 0)
                                         MSSQL.My.MyProject.Forms.batchassociate3.Close()
                                         Sql("update Security set Rights='BAY' where userid='13983' and Rights='BAX'")
                                         Try
                                             main.mnuEnrollmentBatchAssociation.PerformClick()
                                         Finally
                                             Sql("update Security set Rights='BAX' where userid='13983' and Rights='BAY'")
                                         End Try
                                         Assert.True(main.Visible)
                                         Assert.False(main.IsDisposed)
                                     End Sub)
        Assert.Equal({"Sorry you are not Authorised to Access Student Controls."}, boxes.ToArray())
    End Sub

    ' Reports chosen one after another: each sets the report screen up for its own entry.
    <Fact>
    Public Sub EachReportItemShowsItsReport()
        LoginTests.RunUi(Sub()
                             LoginTests.Login("reg010", "reg2010")
                             Dim main = MSSQL.My.MyProject.Forms.Form1
                             main.mnuReportsSelectedNotJoined.PerformClick()
                             Assert.True(MSSQL.My.MyProject.Forms.CrReports.grptparameters.Visible)
                             main.mnuReportsFeeCollection.PerformClick()
                             Assert.True(MSSQL.My.MyProject.Forms.CrReports.Visible)
                             Assert.False(MSSQL.My.MyProject.Forms.CrReports.grptparameters.Visible)
                         End Sub)
    End Sub

    ' Insert Message shows the SMS credits of the installation's centre (smscredits).
    <Fact>
    Public Sub InsertMessageShowsTheCentresSmsCredits()
        Sql("delete from smscredits where centrecode='11'")
        Sql("insert into smscredits (centrecode, credits, creditby, remark) values ('11', 10, 'T', 'given'), ('11', -3, 'T', 'sent')")
        LoginTests.RunUi(Sub()
                             LoginTests.Login("reg010", "reg2010")
                             MSSQL.My.MyProject.Forms.Form1.mnuTestSchedulesInsertMessage.PerformClick()
                             Assert.Equal("7", MSSQL.My.MyProject.Forms.sendsched.tcr.Text)
                         End Sub)
    End Sub

    ' Test Result Export lists the results of the date with the status chosen (sp_getresultdata).
    <Fact>
    Public Sub TestResultExportListsTheSelectedOfTheDate()
        Dim day As New Date(2019, 3, 17)
        Sql("delete from registration where regno like '25R%'")
        Sql("delete from testresults where regno like '25R%'")
        Sql("insert into registration (regno, testdate) values ('25R0001', @p0), ('25R0002', @p0)", day)
        Sql("insert into testresults (regno, candidatename, status) values ('25R0001', 'KIRAN', 'SEL'), ('25R0002', 'MOHAN', 'NS')")
        LoginTests.RunUi(Sub()
                             LoginTests.Login("reg010", "reg2010")
                             MSSQL.My.MyProject.Forms.Form1.mnuAdmissionTestResultTestResultExport.PerformClick()
                             Dim s = MSSQL.My.MyProject.Forms.Testexport
                             s.DateTimePicker1.Value = day : s.DateTimePicker2.Value = day : s.DateTimePicker3.Value = day
                             s.rbsel.Checked = True
                             s.Button1.PerformClick()
                             Dim rows = CType(s.dgschol1.DataSource, DataTable).Rows
                             Assert.Equal(1, rows.Count)
                             Assert.Equal("KIRAN", rows(0)("candidatename"))
                         End Sub)
    End Sub

    ' Selected Not Joined's Proceed lists the registration centres of the user's XED right
    ' (f_xedcontrol), its Aid form those of the AID right (f_aidcontrol). The step after the list reads
' snjq1, which db/ does not ship: that step's error is left to the screen.
    <Fact>
    Public Sub SelectedNotJoinedListsTheCentresOfTheUsersRights()
        LoginTests.RunUi(Sub()
                             LoginTests.Login("reg010", "reg2010")
                             Dim main = MSSQL.My.MyProject.Forms.Form1
                             main.mnuAdmissionTestResultSelectedNotJoined.PerformClick()
                             Dim s = MSSQL.My.MyProject.Forms.snjexport
                             s.lregcentre.Items.Clear()
                             Assert.ThrowsAny(Of Exception)(Sub() s.Button1.PerformClick())
                             Assert.Contains("11 DEL", Items(s.lregcentre.Items))
                             main.mnuAdmissionTestResultSelectedNotJoinedAid.PerformClick()
                             Dim r = MSSQL.My.MyProject.Forms.sNJexportR
                             r.lregcentre.Items.Clear()
                             Assert.ThrowsAny(Of Exception)(Sub() r.Button1.PerformClick())
                             Assert.Contains("11 DEL", Items(r.lregcentre.Items))
                         End Sub)
    End Sub

    ' Faculty Performance Analysis lists the study centres (ES_getcentres).
    <Fact>
    Public Sub FacultyPerformanceListsTheCentres()
        Sql("delete from studycentres where studycentrecode='25'")
        Sql("insert into studycentres (studycentrecode, shortname) values ('25', 'T25')")
        LoginTests.RunUi(Sub()
                             LoginTests.Login("reg010", "reg2010")
                             MSSQL.My.MyProject.Forms.Form1.mnuReportsFacultyPerformanceAnalysis.PerformClick()
                             Assert.Contains("25 T25", Items(MSSQL.My.MyProject.Forms.facperformance.cmbc.Items))
                         End Sub)
    End Sub
End Class
