Imports Xunit
Imports Project1

' The jobs of the exam evaluation program from its start (login as the seeded user epadmin, Form1
' behind the central security check), through Form1's menu items. Needs the services of services.sh
' and the SQL Server stand-in. Paper 901001 (subjects Physics...), sets .1 to .3 with the same key
' and scheme, student E9001 of batch B901 with one sheet per set.
Public Class JobTests
    Const Qp As String = "901001.1"

    ''' <summary>
    ''' Runs once, before the class is first used in the run, including its GridTests part. Every
    ''' row it seeds is deleted first by code or student, so reruns start from the same data.
    ''' </summary>
    Shared Sub New()
        ' LIKE '901001%' takes the paper and all of its sets, for example 901001.1 and 901001.4.
        For Each t In {"final", "marks", "correctanswers", "markingscheme", "performance", "testschedules", "papercodes", "newreport2"}
            Sql("DELETE FROM " & t & " WHERE qpcode LIKE '901001%'")
        Next
        ' Clears the 9020.1 rows that the averages test inserts and never removes.
        Sql("DELETE FROM performance WHERE qpcode LIKE '9020%'")
        ' The web table lives in another database and is reached by its three-part name.
        Sql("DELETE FROM solrenor.dbo.performancetab61 WHERE Qpcode LIKE '901001%'")
        Sql("DELETE FROM studeval WHERE enrollmentno = 'E9001'")
        Sql("DELETE FROM batchassociation WHERE eno = 'E9001'")
        ' The student and its batch link let the batch-driven screens, given B901, find this
        ' sheet.
        Sql("INSERT INTO studeval (enrollmentno, batchcode, name) VALUES ('E9001', 'B901', 'Asha Rao')")
        Sql("INSERT INTO batchassociation (eno, batchcode, valid) VALUES ('E9001', 'B901', 1)")
        ' An empty centre code matches the centre that the start test counts with.
        Sql("INSERT INTO papercodes (centrecode, qpcode, subject1, subject2, subject3, subject4, subject5, subject6) VALUES ('', '901001', 'Physics', 'Chemistry', 'Maths', 'Biology', 'English', 'Aptitude')")
        Sql("INSERT INTO testschedules (centrecode, qpcode, testdate) VALUES ('', '901001', NOW())")
        ' Each set serves different tests, so they share no marks: .1 for fresh evaluation, .2 for
        ' re-evaluation, .3 for entry, report and export.
        For Each q In {"901001.1", "901001.2", "901001.3"}
            ' Questions 1-225 score +4 right and -1 wrong; the key: 1 A, 2 B, 3 C, 4 alternatives "A B", 5 anyone scores.
            Sql("INSERT INTO markingscheme (qpcode, fromqn, toqn, correctmarks, wrongmarks, group1) VALUES (@p0, 1, 225, '4', '-1', 'Physics')", q)
            ' Traced against the sheet below: A against A gives 4, C against B gives -1, blank
            ' gives 0, B among "A B" gives 4, and the star gives 4. That is the {4, -1, 0, 4, 4}
            ' the tests expect.
            Sql("INSERT INTO correctanswers (Qpcode, Cans1, Cans2, Cans3, Cans4, Cans5) VALUES (@p0, 'A', 'B', 'C', 'A B', '*')", q)
            ' One small sheet: 1 right, 2 wrong, 3 blank, 4 one of the alternatives, 5 wrong but for everyone.
            Sql("INSERT INTO final (StudentID, Qpcode, Name, omrno, ans1, ans2, ans3, ans4, ans5) VALUES ('E9001', @p0, 'ASHA', '77', 'A', 'C', '', 'B', 'D')", q)
        Next
        ' Set .1 gets no marks row, so fresh evaluation must create it. Set .2 starts all zero, so
        ' only a rewrite can reach the expected marks. Set .3 starts already marked, with mark2 at
        ' -1 before the entry test sets it to 2.
        Sql("INSERT INTO marks (StudentID, Name, OMRSheetno, QPCode, mark1, mark2, mark3, mark4, mark5) VALUES ('E9001', 'Asha Rao', '77', '901001.2', 0, 0, 0, 0, 0), ('E9001', 'Asha Rao', '77', '901001.3', 4, -1, 0, 4, 4)")
    End Sub

    ''' <summary>
    ''' Exactly one row must exist, and mark6 must stay null because the sheet and the key end at
    ''' question 5.
    ''' </summary>
    Private Shared Function Marks(ByVal qp As String) As Double()
        Dim m = Sql("SELECT mark1, mark2, mark3, mark4, mark5, mark6 FROM marks WHERE StudentID = 'E9001' AND QPCode = @p0", qp)
        Assert.Equal(1, m.Rows.Count)
        Assert.True(IsDBNull(m.Rows(0)("mark6")))
        ' CDbl fails on a null mark, so any unmarked question among the first five fails the test.
        Return {m.Rows(0)("mark1"), m.Rows(0)("mark2"), m.Rows(0)("mark3"), m.Rows(0)("mark4"), m.Rows(0)("mark5")}.Select(Function(x) CDbl(x)).ToArray()
    End Function

    <Fact>
    Public Sub StartOpensForm1WithTheNotEvaluatedCounts()
        RunUi({}, Sub()
                      Dim f = Start()
                      Assert.True(f.Visible)
                      ' Counted within the same run, so the label must show the exact prefix
                      ' followed by the current count.
                      Dim n = Sql("SELECT COUNT(*) FROM noteval30m WHERE centrecode = ''").Rows(0)(0)
                      Assert.Equal("Less than a month old - " & n, f.LinkLabel5.Text)
                  End Sub)
    End Sub

    <Fact>
    Public Sub FreshEvaluationMarksTheSheet()
        ' The single answer is the set code that the evaluation asks for.
        Dim boxes = RunUi({Qp}, Sub() Start().FE.PerformClick())
        ' Contains on the list needs the exact text, trailing space included.
        Assert.Contains("Fresh Evaluation Completed. ", boxes)
        Assert.Equal("Asha Rao", Sql("SELECT Name FROM marks WHERE StudentID = 'E9001' AND QPCode = @p0", Qp).Rows(0)(0))
        ' A question without a key stays unmarked.
        Assert.Equal({4.0, -1.0, 0.0, 4.0, 4.0}, Marks(Qp))
    End Sub

    <Fact>
    Public Sub ReEvaluationRemarksTheSheet()
        ' The expected marks equal the fresh ones, yet the seeded row is all zero, so the test
        ' passes only if the row is rewritten.
        RunUi({"901001.2"}, Sub() Start().feq.PerformClick())
        Assert.Equal({4.0, -1.0, 0.0, 4.0, 4.0}, Marks("901001.2"))
    End Sub

    <Fact>
    Public Sub RecalculateAveragesWritesAverageAndHigh()
        ' Scores 40 and 20 give an average of 30 and a high of 40. Every row of the code gets the
        ' same pair, so DISTINCT leaves one row.
        Sql("INSERT INTO performance (qpcode, Studentid, subject, score) VALUES ('9020.1', 'E9001', 'Physics', 40), ('9020.1', 'E9002', 'Physics', 20)")
        ' The answer is the paper code without a set suffix.
        Dim boxes = RunUi({"9020"}, Sub() Start().cam.PerformClick())
        Assert.Contains("completed", boxes)
        Dim p = Sql("SELECT DISTINCT avg1, high FROM performance WHERE qpcode = '9020.1'")
        Assert.Equal(1, p.Rows.Count)
        Assert.Equal(30.0, CDbl(p.Rows(0)("avg1")))
        Assert.Equal(40.0, CDbl(p.Rows(0)("high")))
    End Sub

    <Fact>
    Public Sub QuestionwiseMarksEntryIsWrittenBack()
        RunUi({}, Sub()
                      Start().meme.PerformClick()
                      Dim f = Project1.My.MyProject.Forms.Form38
                      f.Combo1.Text = "B901"
                      f.Text4.Text = "901001.3"
                      f.Command4.PerformClick()
                      f.subjs.Text = "Physics"
                      f.Command1.PerformClick()
                      ' Row finds the line whose column 3 holds the set code. Column 5 then gets
                      ' 2, which is read back as mark2.
                      EditCell(f.DataGrid1, Row(f.DataGrid1, 3, "901001.3"), 5, "2")
                  End Sub)
        Assert.Equal(2.0, CDbl(Sql("SELECT mark2 FROM marks WHERE QPCode = '901001.3'").Rows(0)(0)))
    End Sub

    <Fact>
    Public Sub TotalsEntryAddsTheBatchAndTakesTheScore()
        RunUi({}, Sub()
                      Start().te.PerformClick()
                      Dim f = Project1.My.MyProject.Forms.Form39
                      f.Combo1.Text = "B901"
                      f.Text4.Text = "901001.3"
                      f.Command4.PerformClick()
                      f.subjs.Text = "Physics"
                      f.Command1.PerformClick()
                      ' Row 0 is the only student of B901, whose performance rows for this set
                      ' were cleared when the class was set up.
                      EditCell(f.DataGrid1, 0, 3, "55")
                  End Sub)
        Assert.Equal(55.0, CDbl(Sql("SELECT score FROM performance WHERE qpcode = '901001.3' AND Studentid = 'E9001' AND subject = 'Physics'").Rows(0)(0)))
    End Sub

    <Fact>
    Public Sub DetailedBatchReportShowsTheAnsweredQuestions()
        RunUi({}, Sub()
                      Start().trst.PerformClick()
                      Dim f = Project1.My.MyProject.Forms.Form35
                      f.Text2.Text = "901001.3"
                      f.Combo1.Text = "B901"
                      f.Command1.PerformClick()
                      Dim grid = f.CRviewer91.Controls.OfType(Of DataGridView).Single()
                      ' One grid row per question of the seeded sheet, five in all.
                      Assert.Equal(5, grid.Rows.Count)
                  End Sub)
        ' Reads the stored key text of the highest-marked row that has no question number.
        Assert.Equal("A/A/", Sql("SELECT keyans FROM newreport2 WHERE QPcode = '901001.3' AND qno IS NULL ORDER BY mark DESC LIMIT 1").Rows(0)(0))
    End Sub

    <Fact>
    Public Sub ExportMarksWritesTheWorkbook()
        ' The workbook is expected in a download folder beside the program's assembly, named after
        ' the set code.
        Dim file = IO.Path.Combine(IO.Path.GetDirectoryName(GetType(Form1).Assembly.Location), "download", "marks901001.3.xls")
        Dim boxes = RunUi({"901001.3"}, Sub() Start().mdt.PerformClick())
        ' The export must show no message box at all.
        Assert.Empty(boxes)
        ' Field names in row 1, the marks row under them.
        Dim book As Object = CreateObject("Excel.Application").Workbooks.Open(file)
        ' Column 4 must hold the QPCode field, both as the header and as the exported row's value.
        Assert.Equal("QPCode", CStr(book.Worksheets(1).Cells(1, 4).Value))
        Assert.Equal("901001.3", CStr(book.Worksheets(1).Cells(2, 4).Value))
    End Sub

    <Fact>
    Public Sub PassRecordsStopsOnASheetReadTwice()
        ' The whole table is emptied before and after, since any other row there would change the
        ' check. The two rows share student and code, which makes them duplicates.
        Sql("DELETE FROM response")
        Sql("INSERT INTO response (StudentID, Qpcode, ans1) VALUES ('E9001', '901001.1', 'A'), ('E9001', '901001.1', 'B')")
        Dim boxes = RunUi({}, Sub()
                                  Start().pcr.PerformClick()
                                  ' Checked inside body because the label belongs to a form on the
                                  ' UI thread.
                                  Assert.Equal("1", Project1.My.MyProject.Forms.Form14.Label3.Text)
                              End Sub)
        ' Cleaned up before asserting, so a failed assertion leaves no duplicates behind.
        Sql("DELETE FROM response")
        Assert.Contains("There are some Duplicate Records, Please Check. ", boxes)
    End Sub

    <Fact>
    Public Sub ImportAdmissionTestResultWritesThePapers()
        Sql("DELETE FROM performance WHERE qpcode = '1000.0' AND Studentid = 'E9001'")
        Sql("DELETE FROM sovereign.dbo.testresults WHERE regno = 'AT9001'")
        ' Parallel comma lists: Physics with paper 100 and practical 70, Maths with 50 and 30.
        Sql("INSERT INTO sovereign.dbo.testresults (regno, theory, paper, practical, joined, rpi, studycentres) VALUES ('AT9001', 'Physics,Maths', '100,50', '70,30', 'B901', '1.2', 'C01')")
        Dim boxes = RunUi({}, Sub() Start().iat.PerformClick())
        Assert.Contains("Completed.", boxes)
        Dim p = Sql("SELECT subject, score, outof, rpi, remarks FROM performance WHERE qpcode = '1000.0' AND Studentid = 'E9001' ORDER BY subject")
        ' Traced: the first pair becomes Paper1Physics scoring 70 out of 100, and the second
        ' Paper2Maths scoring 30 out of 50. Both take rpi 1.2 and the registration number as
        ' remarks.
        Assert.Equal({"Paper1Physics|70|100|1.2|AT9001", "Paper2Maths|30|50|1.2|AT9001"}, p.Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", r.ItemArray)).ToArray())
    End Sub

    <Fact>
    Public Sub MigrateOldPerformanceCopiesFromTheAccessFile()
        ' C:\eval.mdb of the SQL Server's machine: drives/C of the services' data, an .mdb being a SQLite file here.
        Dim root As New IO.DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory)
        ' Walks up from the test binaries to the folder holding services.sh. If none is found,
        ' Parent reaches Nothing and the loop fails.
        Do Until IO.File.Exists(IO.Path.Combine(root.FullName, "services.sh"))
            root = root.Parent
        Loop
        ' SERVICES_DATA, when set, replaces the default .services folder.
        Dim file = IO.Path.Combine(If(Environment.GetEnvironmentVariable("SERVICES_DATA"), IO.Path.Combine(root.FullName, ".services")), "drives", "C", "eval.mdb")
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(file))
        ' Removed first so that CREATE TABLE never meets a table from an earlier run. A missing
        ' file is no error here.
        IO.File.Delete(file)
        Using db = OfficeStandIn.JetDatabase.Open("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & file), c = db.Connection.CreateCommand()
            ' Both statements run in one command, leaving a single row to migrate.
            c.CommandText = "CREATE TABLE performance (qpcode text, Studentid text, subject text, score double, outof double, avg1 double, high double, rpi text, remarks text, mailsenton datetime, pm double, nm double, zm double);" &
                            "INSERT INTO performance (qpcode, Studentid, subject, score, outof) VALUES ('9030.1', 'E9001', 'Physics', 35, 50)"
            c.ExecuteNonQuery()
        End Using
        ' The migrated code is the centre followed by the old code: C01 and 9030.1 give C019030.1.
        Sql("DELETE FROM performance WHERE qpcode = 'C019030.1'")
        Dim boxes = RunUi({}, Sub()
                                  Dim f = Start()
                                  ' A click on the centre box lists the user's centres and shows the first (C01).
                                  GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.Ccentre, {EventArgs.Empty})
                                  f.PerformanceToolStripMenuItem.PerformClick()
                                  Assert.Equal("Completed converting Performance table.", f.Label1.Text)
                              End Sub)
        Assert.Empty(boxes)
        Assert.Equal(35.0, CDbl(Sql("SELECT score FROM performance WHERE qpcode = 'C019030.1' AND Studentid = 'E9001' AND subject = 'Physics'").Rows(0)(0)))
    End Sub

    <Fact>
    Public Sub PublishPerformanceCopiesToTheWebServer()
        ' Set .4 exists only in this test. The class setup removes it from both performance tables
        ' on the next run.
        Sql("INSERT INTO performance (qpcode, Studentid, subject, score, outof) VALUES ('901001.4', 'E9001', 'Physics', 40, 100)")
        Dim boxes = RunUi({"901001.4"}, Sub() Start().uqp.PerformClick())
        Assert.Contains("Uploading Completed.", boxes)
        Dim w = Sql("SELECT name, score, centre FROM solrenor.dbo.performancetab61 WHERE Qpcode = '901001.4'")
        ' The centre is the installation's, seeded in foot.
        Assert.Equal({"Asha Rao", "40", "11"}, w.Rows(0).ItemArray.Select(Function(x) CStr(x)).ToArray())
    End Sub

    ' Publish on Web > Graphical Data > Fully: each student's marks of a test, summed over its subjects,
    ' are rebuilt in academics' webtest and copied to the web timetable database.
    <Fact>
    Public Sub GraphicalDataFullyPublishesEachStudentsTestToTheWebTimetable()
        Sql("DELETE FROM performance WHERE qpcode LIKE '903001%'")
        Sql("DELETE FROM batchassociation WHERE eno = 'E9031'")
        Sql("DELETE FROM timetable.dbo.webtest WHERE eno = 'E9031'")
        Sql("INSERT INTO batchassociation (eno, batchcode, valid) VALUES ('E9031', 'B903', 1)")
        ' Summed over the two subjects: score 30+40=70, outof 50+50=100, avg1 25+30=55, high
        ' 45+48=93. The web row must show these beside the batch from the link above.
        Sql("INSERT INTO performance (qpcode, Studentid, subject, score, outof, avg1, high) VALUES " &
            "('903001.1', 'E9031', 'Physics', 30, 50, 25, 45), ('903001.1', 'E9031', 'Maths', 40, 50, 30, 48)")
        Dim boxes = RunUi({}, Sub() Start().gf.PerformClick())
        Assert.Contains("Completed.", boxes)
        Dim w = Sql("SELECT batchcode, score, outof, avg1, high FROM timetable.dbo.webtest WHERE eno = 'E9031' AND qpcode = '903001.1'")
        Assert.Equal({"B903", "70", "100", "55", "93"}, w.Rows(0).ItemArray.Select(Function(x) CStr(x)).ToArray())
    End Sub

    ' Paper <code> with one comma question: key A,B,C,D, a part scores +1 right and -1 wrong; E9001 answers
    ' "A,B,C" on set .1. The schedule names the subjects given (SQL values, NULL for an unused slot).
    Private Shared Sub CommaPaper(ByVal code As String, ByVal subjects As String)
        ' The pattern code & "%" clears the paper and every one of its sets.
        For Each t In {"final", "marks", "correctanswers", "markingscheme", "testschedules", "papercodes"}
            Sql("DELETE FROM " & t & " WHERE qpcode LIKE @p0", code & "%")
        Next
        ' The subjects are pasted in as SQL text, so callers pass six quoted names or NULLs.
        Sql("INSERT INTO papercodes (centrecode, qpcode, subject1, subject2, subject3, subject4, subject5, subject6) VALUES ('', @p0, " & subjects & ")", code)
        Sql("INSERT INTO testschedules (centrecode, qpcode, testdate) VALUES ('', @p0, NOW())", code)
        Sql("INSERT INTO markingscheme (qpcode, fromqn, toqn, correctmarks, wrongmarks, group1) VALUES (@p0, 1, 225, '4,1,1,1,1', '-1,-1,-1,-1,-1', 'Physics')", code & ".1")
        Sql("INSERT INTO correctanswers (Qpcode, Cans1) VALUES (@p0, 'A,B,C,D')", code & ".1")
        ' Three parts are answered against a four-part key.
        Sql("INSERT INTO final (StudentID, Qpcode, Name, omrno, ans1) VALUES ('E9001', @p0, 'ASHA', '77', 'A,B,C')", code & ".1")
    End Sub

    ' A response of three parts scores its missing fourth as wrong: 1 + 1 + 1 - 1.
    <Fact>
    Public Sub FreshEvaluationMarksACommaAnswerOfThreeParts()
        CommaPaper("905001", "'Physics', 'Chemistry', 'Maths', 'Biology', 'English', 'Aptitude'")
        Dim boxes = RunUi({"905001.1"}, Sub() Start().FE.PerformClick())
        Assert.Contains("Fresh Evaluation Completed. ", boxes)
        Assert.Equal(2.0, CDbl(Sql("SELECT mark1 FROM marks WHERE StudentID = 'E9001' AND QPCode = '905001.1'").Rows(0)(0)))
    End Sub

    ' The paper's schedule leaves subjects 5 and 6 unused.
    <Fact>
    Public Sub ReEvaluationOfAFourSubjectPaperMarksACommaAnswerOfThreeParts()
        CommaPaper("904001", "'Physics', 'Chemistry', 'Maths', 'Biology', NULL, NULL")
        ' Re-evaluation gets an existing zero mark to overwrite.
        Sql("INSERT INTO marks (StudentID, Name, OMRSheetno, QPCode, mark1) VALUES ('E9001', 'Asha Rao', '77', '904001.1', 0)")
        ' Unlike fresh evaluation, this answer is the paper code without a set.
        Dim boxes = RunUi({"904001"}, Sub() Start().feq.PerformClick())
        ' The text must match exactly, leading and trailing spaces included.
        Assert.Contains(" Re Evaluation Completed. ", boxes)
        Assert.Equal(2.0, CDbl(Sql("SELECT mark1 FROM marks WHERE StudentID = 'E9001' AND QPCode = '904001.1'").Rows(0)(0)))
    End Sub

    <Fact>
    Public Sub RecalculateAveragesTakesNineSubjects()
        Sql("DELETE FROM performance WHERE qpcode LIKE '9022%'")
        ' Nine subjects of 10 each give an average and high of 10 on every row, so handling fewer
        ' subjects leaves the count below 9.
        For Each subj In {"S1", "S2", "S3", "S4", "S5", "S6", "S7", "S8", "S9"}
            Sql("INSERT INTO performance (qpcode, Studentid, subject, score) VALUES ('9022.1', 'E9001', @p0, 10)", subj)
        Next
        Assert.Contains("completed", RunUi({"9022"}, Sub() Start().cam.PerformClick()))
        Assert.Equal(9, CInt(Sql("SELECT COUNT(*) FROM performance WHERE qpcode = '9022.1' AND avg1 = 10 AND high = 10").Rows(0)(0)))
    End Sub

    ' Run again for the centre C01, the import finds the rows of the first run and adds none.
    <Fact>
    Public Sub ImportAdmissionTestResultAgainAddsNoSecondPapers()
        Sql("DELETE FROM performance WHERE qpcode = 'C011000.0' AND Studentid = 'E9001'")
        Sql("DELETE FROM sovereign.dbo.testresults WHERE regno = 'AT9001'")
        Sql("INSERT INTO sovereign.dbo.testresults (regno, theory, paper, practical, joined, rpi, studycentres) VALUES ('AT9001', 'Physics,Maths', '100,50', '70,30', 'B901', '1.2', 'C01')")
        ' The shared default centre is saved here and restored in Finally, so later tests see the
        ' original.
        Dim centre = pmodule.defaultsccode
        pmodule.defaultsccode = "C01"
        Try
            ' The first run adds the rows. The second must find them and add none, leaving one row
            ' per paper, two in all.
            RunUi({}, Sub() Start().iat.PerformClick())
            Assert.Contains("Completed.", RunUi({}, Sub() Start().iat.PerformClick()))
        Finally
            pmodule.defaultsccode = centre
        End Try
        Assert.Equal(2, CInt(Sql("SELECT COUNT(*) FROM performance WHERE qpcode = 'C011000.0' AND Studentid = 'E9001'").Rows(0)(0)))
    End Sub
End Class
