Imports System.IO
Imports System.Reflection
Imports Xunit

' The jobs of issue 30, each from Form1's menu: Goal Setting's bench report, Batch Association's
' duplicates, Not Selected's live export and Selected Not Joined's export of last night.
Public Class SelectionObjectsTests

    Private Shared Function Sql(ByVal text As String, ByVal ParamArray values() As Object) As Object
        Return TestDb.Sql("sovereign", text, values)
    End Function

    ' Answers the export's save dialog with the file given (in a folder of its own: Mono's dialog
    ' lists the folder it opens), as the user would.
    Private Shared Sub SaveAs(ByVal target As String, ByVal export As Action)
        Dim dialog = MSSQL.My.MyProject.Forms.exportmailid.SaveFileDialog1
        dialog.FileName = target
        Dim t As New Timer With {.Interval = 300}
        AddHandler t.Tick, Sub()
                               Dim b = GetType(FileDialog).GetField("openSaveButton", BindingFlags.NonPublic Or BindingFlags.Instance)
                               If b IsNot Nothing Then CType(b.GetValue(dialog), Button).PerformClick()
                           End Sub
        t.Start()
        export()
        t.Stop()
    End Sub

    <Fact>
    Public Sub GoalSettingShowsTheBenchOfTheEnrolment()
        Sql("delete from enrollments where enrollmentno='E3000000000G1'")
        Sql("delete from testresults where regno='30GR1'")
        Sql("delete from batchassociation where eno='E3000000000G1'")
        Sql("insert into enrollments (enrollmentno, regno, candidatename, cstudycentre) values ('E3000000000G1', '30GR1', 'Goal One', '30')")
        Sql("insert into testresults (regno, candidatename, theory, rpi) values ('30GR1', 'Goal One', 'PHY,CHE', '87')")
        Sql("insert into batchassociation (eno, batchcode, cstudy) values ('E3000000000G1', 'B30G', '30')")
        LoginTests.RunUi(Sub()
                             LoginTests.Login("13983", "reg2010")
                             MSSQL.My.MyProject.Forms.Form1.mnuReportsGoalSetting.PerformClick()
                             Dim g = MSSQL.My.MyProject.Forms.Goals
                             g.peno.Text = "E3000000000G1"
                             g.Button1.PerformClick()
                             Dim rows = CType(g.CrystalReportViewer1.Controls.OfType(Of DataGridView)().First().DataSource, DataTable).Rows
                             Assert.Equal(1, rows.Count)
                             Assert.Equal({"Goal One", "B30G", "PHY,CHE", "87"}, {rows(0)("candidatename"), rows(0)("batchcode"), rows(0)("subjects"), rows(0)("bench")})
                         End Sub)
    End Sub

    <Fact>
    Public Sub BatchAssociationListsAndDeletesTheDuplicates()
        Sql("delete from studycentres where studycentrecode='30'")
        Sql("insert into studycentres (studycentrecode, shortname) values ('30', 'T30')")
        Sql("delete from batchassociation where eno like 'E3000000000D%'")
        Sql("insert into batchassociation (eno, batchcode, cstudy) values ('E3000000000D1', 'B1', '30'), ('E3000000000D1', 'B2', '30'), ('E3000000000D1', 'B3', '30'), ('E3000000000D2', 'B1', '30')")
        Dim boxes = LoginTests.RunUi(Sub()
                                         LoginTests.Login("13983", "reg2010")
                                         MSSQL.My.MyProject.Forms.Form1.mnuEnrollmentBatchAssociation.PerformClick()
                                         Dim b = MSSQL.My.MyProject.Forms.batchassociate3
                                         b.lstudy.SetItemChecked(b.lstudy.Items.IndexOf("30 T30"), True)
                                         b.Button4.PerformClick()
                                         Assert.Equal(3, b.DataGridView1.Rows.Cast(Of DataGridViewRow).Count(Function(r) "E3000000000D1".Equals(r.Cells(0).Value)))
                                         b.Button1.PerformClick()
                                     End Sub)
        Assert.Contains("Completed.", boxes)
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
        Sql("insert into testresults (regno, candidatename, status) values ('30NS1', 'Not Picked', 'NS'), ('30NS2', 'Picked', 'SEL')")
        Dim xls = Path.Combine(Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "export30")).FullName, "notselected30.xls")
        File.Delete(xls)
        LoginTests.RunUi(Sub()
                             LoginTests.Login("13983", "reg2010")
                             MSSQL.My.MyProject.Forms.Form1.mnuAdmissionTestResultNotSelected.PerformClick()
                             Dim n = MSSQL.My.MyProject.Forms.NotSelected
                             n.Button1.PerformClick()
                             n.fieldlist.SetItemChecked(n.fieldlist.Items.IndexOf("regnos"), True)
                             n.fieldlist.SetItemChecked(n.fieldlist.Items.IndexOf("candidatename"), True)
                             SaveAs(xls, Sub() n.Export.PerformClick())
                         End Sub)
        Dim names = Sheet(xls)
        Assert.Contains("Not Picked", names)
        Assert.DoesNotContain("Picked", names)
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

    ' The cells of the first sheet's column A below its header, without the export's leading quote.
    Private Shared Function Sheet(ByVal xls As String) As List(Of String)
        Dim ws = New Microsoft.Office.Interop.Excel.Application().Workbooks.Open(xls).Worksheets(1)
        Dim cells As New List(Of String)
        Dim col = If(CStr(ws.Cells(1, 1).Value) = "candidatename", 1, 2)
        For r = 2 To 10000
            Dim v = CStr(ws.Cells(r, col).Value)
            If String.IsNullOrEmpty(v) Then Exit For
            cells.Add(v.TrimStart("'"c))
        Next
        Return cells
    End Function
End Class
