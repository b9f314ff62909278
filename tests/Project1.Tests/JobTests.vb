Imports Xunit
Imports Project1

' The jobs of the exam evaluation program from its start (login as the seeded user epadmin, Form1
' behind the central security check), through Form1's menu items. Needs the services of services.sh
' and the SQL Server stand-in.
Public Class JobTests
    Const Qp As String = "T901.1"

    Shared Sub New()
        Sql("DELETE FROM final WHERE Qpcode LIKE 'T901%'")
        Sql("DELETE FROM marks WHERE QPCode LIKE 'T901%'")
        Sql("DELETE FROM correctanswers WHERE Qpcode LIKE 'T901%'")
        Sql("DELETE FROM markingscheme WHERE qpcode LIKE 'T901%'")
        Sql("DELETE FROM performance WHERE qpcode LIKE 'T901%'")
        Sql("DELETE FROM testschedules WHERE qpcode LIKE 'T901%'")
        Sql("DELETE FROM papercodes WHERE qpcode LIKE 'T901%'")
        Sql("DELETE FROM studeval WHERE enrollmentno = 'E9001'")
        Sql("INSERT INTO studeval (enrollmentno, batchcode, name) VALUES ('E9001', 'B901', 'Asha Rao')")
        Sql("INSERT INTO papercodes (centrecode, qpcode, subject1, subject2, subject3, subject4, subject5, subject6) VALUES ('', @p0, 'Physics', 'Chemistry', 'Maths', 'Biology', 'English', 'Aptitude')", Qp)
        Sql("INSERT INTO testschedules (centrecode, qpcode, testdate) VALUES ('', @p0, NOW())", Qp)
        ' Questions 1-225 score +4 right and -1 wrong; the key: 1 A, 2 B, 3 C, 4 alternatives "A B", 5 anyone scores.
        Sql("INSERT INTO markingscheme (qpcode, fromqn, toqn, correctmarks, wrongmarks, group1) VALUES (@p0, 1, 225, '4', '-1', 'G1')", Qp)
        Sql("INSERT INTO correctanswers (Qpcode, Cans1, Cans2, Cans3, Cans4, Cans5) VALUES (@p0, 'A', 'B', 'C', 'A B', '*')", Qp)
        ' One small sheet: 1 right, 2 wrong, 3 blank, 4 one of the alternatives, 5 wrong but for everyone.
        Sql("INSERT INTO final (StudentID, Qpcode, Name, omrno, ans1, ans2, ans3, ans4, ans5) VALUES ('E9001', @p0, 'ASHA', '77', 'A', 'C', '', 'B', 'D')", Qp)
    End Sub

    <Fact>
    Public Sub StartOpensForm1WithTheNotEvaluatedCounts()
        RunUi({}, Sub()
                      Dim f = Start()
                      Assert.True(f.Visible)
                      Dim n = Sql("SELECT COUNT(*) FROM noteval30m WHERE centrecode = ''").Rows(0)(0)
                      Assert.Equal("Less than a month old - " & n, f.LinkLabel5.Text)
                  End Sub)
    End Sub

    <Fact>
    Public Sub FreshEvaluationMarksTheSheet()
        Dim boxes = RunUi({Qp}, Sub() Start().FE.PerformClick())
        Assert.Contains("Response Table is Already Empty.", boxes)
        Dim m = Sql("SELECT Name, OMRSheetno, mark1, mark2, mark3, mark4, mark5, mark6 FROM marks WHERE StudentID = 'E9001' AND QPCode = @p0", Qp)
        Assert.Equal(1, m.Rows.Count)
        Assert.Equal("Asha Rao", m.Rows(0)("Name"))
        Assert.Equal({4.0, -1.0, 0.0, 4.0, 4.0, 0.0}, {m.Rows(0)("mark1"), m.Rows(0)("mark2"), m.Rows(0)("mark3"), m.Rows(0)("mark4"), m.Rows(0)("mark5"), m.Rows(0)("mark6")}.Select(Function(x) CDbl(x)).ToArray())
    End Sub

    <Fact>
    Public Sub RecalculateAveragesWritesAverageAndHigh()
        Sql("INSERT INTO performance (qpcode, Studentid, subject, score) VALUES ('T901.2', 'E9001', 'Physics', 40), ('T901.2', 'E9002', 'Physics', 20)")
        Dim boxes = RunUi({"T901"}, Sub() Start().cam.PerformClick())
        Assert.Contains("completed", boxes)
        Dim p = Sql("SELECT DISTINCT avg1, high FROM performance WHERE qpcode = 'T901.2'")
        Assert.Equal(1, p.Rows.Count)
        Assert.Equal(30.0, CDbl(p.Rows(0)("avg1")))
        Assert.Equal(40.0, CDbl(p.Rows(0)("high")))
    End Sub
End Class
