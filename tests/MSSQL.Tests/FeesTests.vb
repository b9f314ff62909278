Imports System.Data.SqlClient
Imports Xunit

' The screens of these tests share Mono's one WinForms driver: the test classes run one after another.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' The enrollment and fee screens of 010, each opened from Form1's menu after the login, on rows the
' test puts in (the databases of services.sh through the SQL Server stand-in).
Public Class FeesTests

    Private Shared Sub Sql(ByVal text As String, ByVal ParamArray values() As Object)
        Using cn As New SqlConnection("Data Source=127.0.0.1;Initial Catalog=sovereign;User ID=sa;Password=sa")
            Dim cmd As New SqlCommand(text, cn)
            For i = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, values(i))
            Next
            cn.Open()
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    <Fact>
    Public Sub EnrollmentScreenShowsTheTestResultAndItsOpenValidities()
        Sql("delete from testresults where regno=@p0", "16T0001")
        Sql("insert into testresults (regno, candidatename, status, remark, validity1, validity2) values (@p0, 'ASHA RAO', 'SELECTED', 'OK', @p1, '1900-01-01')", "16T0001", Today.AddDays(10))
        LoginTests.RunUi(Sub()
                             LoginTests.Login("reg010", "reg2010")
                             MSSQL.My.MyProject.Forms.Form1.mnuEnrollmentEnrollmentScreen.PerformClick()
                             Dim s = MSSQL.My.MyProject.Forms.Enroll
                             s.trno.Text = "16T0001"
                             s.Button4.PerformClick()
                             Assert.Equal("ASHA RAO", s.tname.Text)
                             Assert.Equal("SELECTED", s.tstatus.Text)
                             Assert.True(s.rbvalid1.Enabled)
                             Assert.False(s.rbvalid2.Enabled)
                         End Sub)
    End Sub

    <Fact>
    Public Sub ControlsViewListsTheBatchesOfTheCheckedCentreOnly()
        Sql("delete from studycentres where studycentrecode='16'")
        Sql("delete from adminbatches where eno like '16T%'")
        Sql("insert into studycentres (studycentrecode, shortname) values ('16', 'T16')")
        Sql("insert into adminbatches (eno, cstudy) values ('16T0001', '16'), ('16T0002', '17')")
        LoginTests.RunUi(Sub()
                             LoginTests.Login("reg010", "reg2010")
                             MSSQL.My.MyProject.Forms.Form1.mnuTestSchedulesView.PerformClick()
                             Dim s = MSSQL.My.MyProject.Forms.Controlsview
                             s.lstudy.SetItemChecked(s.lstudy.Items.IndexOf("16 T16"), True)
                             s.Ltables.SelectedItem = "Adminbatches"
                             s.Button5.PerformClick()
                             Dim rows = CType(s.DataGridView1.DataSource, DataTable).Rows
                             Assert.Equal(1, rows.Count)
                             Assert.Equal("16T0001", rows(0)("eno"))
                         End Sub)
    End Sub

    <Fact>
    Public Sub TransferRequestIsRaisedForANewCentreAndFinaliseShowsOnceApproved()
        Sql("delete from eexportqq where enrollmentno=@p0", "16E0001")
        Sql("delete from enrollments where enrollmentno=@p0", "16E0001")
        Sql("delete from ptransfers where enrollmentno=@p0", "16E0001")
        Sql("insert into eexportqq (enrollmentno, feeplancode, cstudycentre, cprogram, admissionbatch, candidatename) values (@p0, 'FP1', '16', 'JE16', 'B1', 'RAVI KUMAR')", "16E0001")
        Sql("insert into enrollments (enrollmentno, feeplancode, cstudycentre, cprogram) values (@p0, 'FP1', '16', 'JE16')", "16E0001")
        Dim boxes = LoginTests.RunUi(Sub()
                                         LoginTests.Login("reg010", "reg2010")
                                         MSSQL.My.MyProject.Forms.Form1.mnuEnrollmentTransfer.PerformClick()
                                         Dim s = MSSQL.My.MyProject.Forms.transmenuc
                                         s.teno.Text = "16E0001"
                                         s.Button4.PerformClick()
                                         Assert.Equal("RAVI KUMAR", s.Label28.Text)
                                         Assert.False(s.Button5.Visible)
                                         s.cmbstudy.Text = "T17 17"
                                         s.cmbprog.Text = "JEE 2Y JE16"
                                         s.Cmbplan.Text = "FP1"
                                         s.cmbbatch.Text = "B1"
                                         s.Button8.PerformClick()
                                         Sql("update ptransfers set valid='3', approvedby='HEAD' where enrollmentno=@p0", "16E0001")
                                         s.Button4.PerformClick()
                                         Assert.Equal("HEAD", s.Label61.Text)
                                         Assert.True(s.Button5.Visible)
                                     End Sub)
        Assert.Contains("Request raised for centre change.", boxes)
    End Sub

    <Fact>
    Public Sub EnrollmentReportsListTheProgrammes()
        Sql("delete from programs where programcode='16RP'")
        Sql("insert into programs (programcode, programname) values ('16RP', 'REPORT PROGRAMME 16')")
        LoginTests.RunUi(Sub()
                             LoginTests.Login("reg010", "reg2010")
                             MSSQL.My.MyProject.Forms.Form1.mnuReportsEnrollmentReports.PerformClick()
                             Dim s = MSSQL.My.MyProject.Forms.reports
                             Assert.Contains("REPORT PROGRAMME 16", s.cmbprog.Items.Cast(Of Object).Select(Function(i) i.ToString()))
                             Assert.Contains("reg010-ADMIN", s.clregby.Items.Cast(Of Object).Select(Function(i) i.ToString()))
                         End Sub)
    End Sub

    <Fact>
    Public Sub AxisApplicationsScreenCountsTheImportedForms()
        Sql("delete from axisbank")
        Sql("insert into axisbank (formnumber, registeredon) values ('F1', @p0), ('F2', null)", Today)
        LoginTests.RunUi(Sub()
                             LoginTests.Login("reg010", "reg2010")
                             MSSQL.My.MyProject.Forms.Form1.mnuReportsAxisBankApplications.PerformClick()
                             Dim s = MSSQL.My.MyProject.Forms.axis
                             Assert.Equal("2", s.abcount.Text)
                             Assert.Equal("1", s.regcount.Text)
                         End Sub)
    End Sub
End Class
