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

    ' Enter Correct Answers: the screen's statements, in its order, on fmodule.CN3.
    <Fact>
    Public Sub AnswerKeyIsCreatedPerQuestionAndFilledBySection()
        Exec("eexaminations", "DELETE FROM templates WHERE templatecode = 'T05KEY'")
        Exec("eexaminations", "INSERT INTO templates VALUES ('T05KEY', 1, 'Maths', 'A', 'MCQ', 1, 3), ('T05KEY', 2, 'Maths', 'B', 'MCQ', 4, 5)")
        Exec("eexaminations", "DELETE FROM papercodes WHERE qpcode = '05KEY1.1'")
        Exec("eexaminations", "INSERT INTO papercodes VALUES ('P05KEY', '05KEY1.1', 'T05KEY')")
        Exec("eexaminations", "DELETE FROM correctanswers WHERE qpcode = '05KEY1.1'")
        Using conn As New SqlConnection(fmodule.CN3)
            Dim sections As New DataTable
            Dim a As New SqlDataAdapter("SELECT * FROM fn_correctview1(@qpcode)", conn)
            a.SelectCommand.Parameters.Add("@qpcode", SqlDbType.VarChar).Value = "05KEY1.1"
            a.Fill(sections)
            Assert.Equal(2, sections.Rows.Count)
            conn.Open()
            Dim ins As New SqlCommand("insert_correctanswer", conn) With {.CommandType = CommandType.StoredProcedure}
            ins.Parameters.Add("@qpcode", SqlDbType.VarChar).Value = "05KEY1.1"
            ins.ExecuteNonQuery()
            Dim upd As New SqlCommand("update_correctanswer", conn) With {.CommandType = CommandType.StoredProcedure}
            upd.Parameters.Add("@qpcode", SqlDbType.VarChar).Value = "05KEY1.1"
            upd.Parameters.Add("@qno", SqlDbType.Int).Value = 4
            upd.Parameters.Add("@val", SqlDbType.VarChar).Value = "C"
            upd.ExecuteNonQuery()
            Dim second As New DataTable
            a = New SqlDataAdapter("SELECT Qpcode,Qno,cans FROM fn_correctview (@qpcode,'" & Val(sections.Rows(1)("fromqn").ToString) & "','" & Val(sections.Rows(1)("toqn").ToString) & "')order by qno", conn)
            a.SelectCommand.Parameters.Add("@qpcode", SqlDbType.VarChar).Value = "05KEY1.1"
            a.Fill(second)
            Assert.Equal({"4:C", "5:"}, second.AsEnumerable().Select(Function(r) r("Qno").ToString & ":" & r("cans").ToString).ToArray())
        End Using
    End Sub
End Class
