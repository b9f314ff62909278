Imports System.Data.SqlClient
Imports Examinations
Imports Xunit

''' <summary>
''' Tests in this part share fmodule's fields with the connection-failure part.
''' CentreListFollowsTheApplicableCentres leaves fmodule.applicablecentres at "11", so a later test
''' here that reads it sees "11", not "*".
''' </summary>
Public Class ExaminationsTests
    ''' <summary>
    ''' Runs one setup statement on its own connection to the named database on the local server and
    ''' returns ExecuteNonQuery's count. It does not go through fmodule, so arranging rows does not
    ''' depend on the connection strings the tests change.
    ''' </summary>
    Private Shared Function Exec(db As String, sql As String) As Integer
        Using cn As New SqlConnection("Data Source=127.0.0.1;Initial Catalog=" & db & ";User ID=sa;Password=sa")
            cn.Open()
            Return New SqlCommand(sql, cn).ExecuteNonQuery()
        End Using
    End Function

    ' Login.logine2012's calls, in its order, through fmodule as the window makes them.
    <Fact>
    Public Sub LoginFindsTheUserTheCentresAndTheRelease()
        ' Each call gets a fresh command so that parameters left from one call are not sent with
        ' the next procedure.
        Dim s As New SqlCommand
        s.Parameters.Add(New SqlParameter("@user", "14031"))
        s.Parameters.Add(New SqlParameter("@pass", "exam2012"))
        Assert.Equal("Exam Admin", fmodule.getsdatap("spLogin", s).Rows(0)(0))
        s = New SqlCommand
        s.Parameters.Add(New SqlParameter("@user", "14031"))
        s.Parameters.Add(New SqlParameter("@pass", "wrong"))
        ' Wrong credentials raise no error. The failure shows only as an empty table, so
        ' Rows.Count is what tells the two cases apart.
        Assert.Equal(0, fmodule.getsdatap("spLogin", s).Rows.Count)
        s = New SqlCommand
        s.Parameters.Add(New SqlParameter("@user", "14031"))
        Assert.Equal("*", fmodule.getsdatap("spexam_centres", s).Rows(0)(0))
        s = New SqlCommand
        s.Parameters.Add(New SqlParameter("@sc", "08"))
        Assert.Equal("Corporate", fmodule.getsdatap("sp_scentre", s).Rows(0)(0))
        ' Assert.Equal compares the cell as an Object, so the release must come back as the string
        ' "290717". The same digits in an integer column would not be equal.
        Assert.Equal("290717", fmodule.getsdata("sp_checkrelease").Rows(0)(0))
    End Sub

    ' fmodule.getcentres: every centre for '*', else the user's centres.
    <Fact>
    Public Sub CentreListFollowsTheApplicableCentres()
        ' getcentres reads applicablecentres, so the field is set before each call. The second
        ' setting is not put back.
        fmodule.applicablecentres = "*"
        Dim all = fmodule.getcentres().AsEnumerable().Select(Function(r) CStr(r("applicablecentre"))).ToList()
        Assert.Contains("08 - Corporate", all)
        Assert.Contains("11 - Centre 11", all)
        fmodule.applicablecentres = "11"
        ' Comparing whole arrays also requires exactly one row: a second centre returned for "11"
        ' would fail here.
        Assert.Equal({"11 - Centre 11"}, fmodule.getcentres().AsEnumerable().Select(Function(r) CStr(r(0))).ToArray())
    End Sub

    ' Template: the template list, then the sections of the picked one (DBClass.Sovereign).
    <Fact>
    Public Sub TemplateListsTemplatesAndTheirSections()
        Exec("eexaminations", "DELETE FROM templates WHERE templatecode = 'T05TEST'")
        ' The values are positional, so they follow the table's column order. The sixth column is
        ' fromqn, which is 21 for the second section, and the last assertion reads it back.
        Exec("eexaminations", "INSERT INTO templates VALUES ('T05TEST', 1, 'Physics', 'A', 'MCQ', 1, 20), ('T05TEST', 2, 'Physics', 'B', 'NUM', 21, 25)")
        Dim db As New DBClass.Sovereign
        Assert.Contains("T05TEST", db.getExamData("EE_gettemplate").AsEnumerable().Select(Function(r) CStr(r(0))))
        Dim p() As SqlParameter = {New SqlParameter("@templatecode", "T05TEST")}
        Dim sections = db.getExamDataP("EE_gettemplate1", p)
        Assert.Equal(2, sections.Rows.Count)
        ' Rows(1) relies on the procedure returning the sections in section order. CInt lets the
        ' check pass whatever numeric type fromqn comes back as.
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
        ' The batches procedure is given the display text from the first call, "11 - Centre 11",
        ' not the bare code.
        Dim batches = db.getSovereignEDataP("ES_getbatches", {New SqlParameter("@centres", centres.Rows(0)(0))})
        Assert.Contains("B05TEST", batches.AsEnumerable().Select(Function(r) CStr(r(0))))
        Dim staff = db.getTimeTDataP("ET_getbatch", {New SqlParameter("@centre", "11 "), New SqlParameter("@batch", "B05TEST")})
        Assert.Equal("A Teacher", staff.Rows(0)("staffname"))
    End Sub

    ' Enter Correct Answers: the screen's statements, in its order, on fmodule.CN3; the sections are
    ' the set's marking scheme ranges (Create Marking Scheme's insert_marking).
    <Fact>
    Public Sub AnswerKeyIsCreatedPerQuestionAndFilledBySection()
        Exec("eexaminations", "DELETE FROM markingscheme WHERE qpcode = '05KEY1.1'")
        Exec("eexaminations", "DELETE FROM correctanswers WHERE qpcode = '05KEY1.1'")
        Using conn As New SqlConnection(fmodule.CN3)
            conn.Open()
            ' Each array is {fromqn, toqn, group1}: questions 1–3 form one section and 4–5 the
            ' next.
            For Each r In {({"1", "3", "Maths-A:1::MCQ"}), ({"4", "5", "Maths-B:1::MCQ"})}
                Proc(conn, "insert_marking", "@qpcode", "05KEY1.1", "@correctmarks", "4", "@wrongmarks", "-1", "@group1", r(2),
                     "@markingcreator", "14031 - Exam Admin", "@markingcreatedon", "2024-01-01 10:00", "@fromqn", r(0), "@toqn", r(1))
            Next
            Dim sections As New DataTable
            ' The connection is already open, so Fill uses it and leaves it open for the calls
            ' that follow.
            Dim a As New SqlDataAdapter("SELECT * FROM fn_correctview1(@qpcode)", conn)
            a.SelectCommand.Parameters.Add("@qpcode", SqlDbType.VarChar).Value = "05KEY1.1"
            a.Fill(sections)
            Assert.Equal(2, sections.Rows.Count)
            ' insert_correctanswer gets only the paper code. The rows it creates for questions 4
            ' and 5 are what update_correctanswer and the range query act on.
            Proc(conn, "insert_correctanswer", "@qpcode", "05KEY1.1")
            Proc(conn, "update_correctanswer", "@qpcode", "05KEY1.1", "@qno", 4, "@val", "C")
            Dim second As New DataTable
            a = New SqlDataAdapter("SELECT Qpcode,Qno,cans FROM fn_correctview (@qpcode,@fromqn,@toqn)order by qno", conn)
            a.SelectCommand.Parameters.Add("@qpcode", SqlDbType.VarChar).Value = "05KEY1.1"
            ' Val parses the cell's text to a Double, so AddWithValue sends 4 and 5 as float
            ' parameters.
            a.SelectCommand.Parameters.AddWithValue("@fromqn", Val(sections.Rows(1)("fromqn").ToString))
            a.SelectCommand.Parameters.AddWithValue("@toqn", Val(sections.Rows(1)("toqn").ToString))
            a.Fill(second)
            ' Trace: question 4 was set to C and question 5 was never updated. A DBNull or empty
            ' answer prints as "", which gives "4:C" and "5:".
            Assert.Equal({"4:C", "5:"}, second.AsEnumerable().Select(Function(r) r("Qno").ToString & ":" & r("cans").ToString).ToArray())
        End Using
    End Sub

    ''' <summary>
    ''' Runs a stored procedure on an already open connection. args alternate parameter name and
    ''' value, and an odd count throws at args(i + 1). The result is ExecuteScalar's: the first
    ''' column of the first row, or Nothing when there is no row.
    ''' </summary>
    Private Shared Function Proc(conn As SqlConnection, name As String, ParamArray args() As Object) As Object
        Dim cmd As New SqlCommand(name, conn) With {.CommandType = CommandType.StoredProcedure}
        For i = 0 To args.Length - 1 Step 2
            cmd.Parameters.AddWithValue(CStr(args(i)), args(i + 1))
        Next
        Return cmd.ExecuteScalar()
    End Function

    ' Create Schedule: the wizard's four procedures in order give a paper the centre's schedule and
    ' copy it to another centre; Copy Schedule's qpcode_status then finds it.
    <Fact>
    Public Sub ScheduleIsCreatedAndCopiedToAnotherCentre()
        Exec("eexaminations", "DELETE FROM testschedules WHERE centrecode IN ('77', '78')")
        Exec("eexaminations", "DELETE FROM examtable WHERE centrecode = '77'")
        Using conn As New SqlConnection(fmodule.CN3)
            conn.Open()
            ' The first procedure returns the new paper's qpcode and examid in one row, so it is
            ' read with a reader. These two values tie every later call to the same exam.
            Dim cmd As New SqlCommand("spexam_createqp", conn) With {.CommandType = CommandType.StoredProcedure}
            cmd.Parameters.AddWithValue("@centrecode", "77")
            cmd.Parameters.AddWithValue("@examcreator", "14031 - Exam Admin")
            Dim qpcode As Object = Nothing, examid As Object = Nothing
            ' The reader is closed before the next call, because a connection without multiple
            ' active result sets can hold only one open reader.
            Using dr = cmd.ExecuteReader()
                dr.Read() : qpcode = dr.GetValue(0) : examid = dr.GetValue(1)
            End Using
            ' With centre 77's exam rows deleted first, this is the code expected for the centre's
            ' first paper.
            Assert.Equal("770001", qpcode)
            Proc(conn, "spexam_createpaperid", "@class", "XI", "@testtype", "UNIT TEST", "@papertype", "Objective", "@originallot", "L1",
                 "@phase", "1", "@shared", "78", "@maxmarks", "20", "@remarkp", "", "@templatecode", "T05KEY", "@subject1", "Maths",
                 "@subject2", "", "@subject3", "", "@subject4", "", "@subject5", "", "@subject6", "", "@paper_creator", "14031", "@qpcode", qpcode, "@examid", examid)
            Proc(conn, "spexam_createscheduleid", "@testdate", "2024-02-01", "@teststart", "10:00", "@testend", "11:00", "@batchlot", "L1",
                 "@venue", "Hall", "@examincharge", "X", "@remarkt", "", "@schedule_creator", "14031", "@examid", examid, "@qpcode", qpcode)
            ' Copies the exam to centre 78, the same centre given as shared when the paper was
            ' made.
            Proc(conn, "spexam_copyid", "@centrecode", "78", "@examid", examid)
            ' The status comes back as the string "0" for the shared centre, not as a number.
            Assert.Equal("0", Proc(conn, "qpcode_status", "@userid", "14031", "@shared", "78", "@qpcode", "770001"))
        End Using
    End Sub

    ' Evaluation (spevaluationuser, as export1 runs it after the import): a right answer scores the
    ' correct marks, a wrong one the wrong marks, a blank nothing; Finalise makes the result final.
    <Fact>
    Public Sub ResponsesAreEvaluatedAgainstTheKeyAndFinalised()
        Exec("eexaminations", "DELETE FROM markingscheme WHERE qpcode = '05EVA1.1'")
        Exec("eexaminations", "DELETE FROM correctanswers WHERE qpcode = '05EVA1.1'")
        Exec("eexaminations", "DELETE FROM response WHERE qpcode = '05EVA1.1'")
        Exec("eexaminations", "DELETE FROM performancetab61 WHERE qplink = '05EVA1.1'")
        ' One range of three questions, scoring 4 for a right answer and -1 for a wrong one.
        Exec("eexaminations", "INSERT INTO markingscheme (qpcode, fromqn, toqn, correctmarks, wrongmarks, group1) VALUES ('05EVA1.1', 1, 3, '4', '-1', 'Physics-A:1::MCQ')")
        Exec("eexaminations", "INSERT INTO correctanswers VALUES ('05EVA1.1', 1, 'A'), ('05EVA1.1', 2, 'B'), ('05EVA1.1', 3, 'C')")
        ' ans1 matches key A, ans2 is C against key B, and ans3 is left empty. response_creator is
        ' the user the evaluation below runs for.
        Exec("eexaminations", "INSERT INTO response (studentid, qpcode, ans1, ans2, centrecode, response_creator) VALUES ('E05EVA', '05EVA1.1', 'A', 'C', '11', 'evaluser')")
        Using conn As New SqlConnection(fmodule.CN3)
            conn.Open()
            Proc(conn, "spevaluationuser", "@userid", "evaluser")
            ' Trace: 4 for question 1, -1 for question 2 and 0 for question 3, for a total of 3.
            Assert.Equal(3D, CDec(New SqlCommand("SELECT marks FROM performancetab61 WHERE qplink = '05EVA1.1' AND studentid = 'E05EVA'", conn).ExecuteScalar()))
            ' Finalise takes the paper code without the ".1" suffix, yet it flags the response
            ' rows of "05EVA1.1".
            Proc(conn, "finaliseQP1", "@creator", "14031", "@qpcode", "05EVA1")
            Assert.Equal("Y", New SqlCommand("SELECT final_flag FROM response WHERE qpcode = '05EVA1.1'", conn).ExecuteScalar())
        End Using
    End Sub
End Class
