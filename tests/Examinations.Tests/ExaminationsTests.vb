Imports System.Data.SqlClient
Imports Examinations
Imports Xunit

Public Class ExaminationsTests
    Private Shared Function Exec(db As String, sql As String) As Integer
        Using cn As New SqlConnection("Data Source=127.0.0.1;Initial Catalog=" & db & ";User ID=sa;Password=sa")
            cn.Open()
            Return New SqlCommand(sql, cn).ExecuteNonQuery()
        End Using
    End Function

    ' Login.logine2012's calls, in its order, through fmodule as the window makes them.
    <Fact>
    Public Sub LoginFindsTheUserTheCentresAndTheRelease()
        Dim s As New SqlCommand
        s.Parameters.Add(New SqlParameter("@user", "14031"))
        s.Parameters.Add(New SqlParameter("@pass", "exam2012"))
        Assert.Equal("Exam Admin", fmodule.getsdatap("spLogin", s).Rows(0)(0))
        s = New SqlCommand
        s.Parameters.Add(New SqlParameter("@user", "14031"))
        s.Parameters.Add(New SqlParameter("@pass", "wrong"))
        Assert.Equal(0, fmodule.getsdatap("spLogin", s).Rows.Count)
        s = New SqlCommand
        s.Parameters.Add(New SqlParameter("@user", "14031"))
        Assert.Equal("*", fmodule.getsdatap("spexam_centres", s).Rows(0)(0))
        s = New SqlCommand
        s.Parameters.Add(New SqlParameter("@sc", "08"))
        Assert.Equal("Corporate", fmodule.getsdatap("sp_scentre", s).Rows(0)(0))
        Assert.Equal("290717", fmodule.getsdata("sp_checkrelease").Rows(0)(0))
    End Sub

    ' fmodule.getcentres: every centre for '*', else the user's centres.
    <Fact>
    Public Sub CentreListFollowsTheApplicableCentres()
        fmodule.applicablecentres = "*"
        Dim all = fmodule.getcentres().AsEnumerable().Select(Function(r) CStr(r("applicablecentre"))).ToList()
        Assert.Contains("08 - Corporate", all)
        Assert.Contains("11 - Centre 11", all)
        fmodule.applicablecentres = "11"
        Assert.Equal({"11 - Centre 11"}, fmodule.getcentres().AsEnumerable().Select(Function(r) CStr(r(0))).ToArray())
    End Sub

    ' Template: the template list, then the sections of the picked one (DBClass.Sovereign).
    <Fact>
    Public Sub TemplateListsTemplatesAndTheirSections()
        Exec("eexaminations", "DELETE FROM templates WHERE templatecode = 'T05TEST'")
        Exec("eexaminations", "INSERT INTO templates VALUES ('T05TEST', 1, 'Physics', 'A', 'MCQ', 1, 20), ('T05TEST', 2, 'Physics', 'B', 'NUM', 21, 25)")
        Dim db As New DBClass.Sovereign
        Assert.Contains("T05TEST", db.getExamData("EE_gettemplate").AsEnumerable().Select(Function(r) CStr(r(0))))
        Dim p() As SqlParameter = {New SqlParameter("@templatecode", "T05TEST")}
        Dim sections = db.getExamDataP("EE_gettemplate1", p)
        Assert.Equal(2, sections.Rows.Count)
        Assert.Equal(21, CInt(sections.Rows(1)("fromqn")))
    End Sub

    ' faculty: centre -> its batches (exam15) -> the faculty of a batch (timetable).
    <Fact>
    Public Sub FacultyOfABatchOfTheCentre()
        Exec("exam15", "DELETE FROM batches WHERE batchcode = 'B05TEST'")
        Exec("exam15", "INSERT INTO batches VALUES ('11', 'XI', 'B05TEST')")
        Exec("timetable", "DELETE FROM batchfaculty WHERE batchcode = 'B05TEST'")
        Exec("timetable", "INSERT INTO batchfaculty VALUES ('11', 'B05TEST', 'S1', 'A Teacher', 'Physics')")
        Dim db As New DBClass.Sovereign
        Dim centres = db.getSovereignEDataP("ES_getcentres", {New SqlParameter("@centres", "11")})
        Assert.Equal("11 - Centre 11", centres.Rows(0)(0))
        Dim batches = db.getSovereignEDataP("ES_getbatches", {New SqlParameter("@centres", centres.Rows(0)(0))})
        Assert.Contains("B05TEST", batches.AsEnumerable().Select(Function(r) CStr(r(0))))
        Dim staff = db.getTimeTDataP("ET_getbatch", {New SqlParameter("@centre", "11 "), New SqlParameter("@batch", "B05TEST")})
        Assert.Equal("A Teacher", staff.Rows(0)("staffname"))
    End Sub
End Class
