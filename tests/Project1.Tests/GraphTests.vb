Imports Xunit
Imports Project1

' Publish on Web > Graphical Data > Fully from Form1's menu: each student's marks of a test, summed over
' its subjects, are rebuilt in academics' webtest and copied to the web timetable database.
Public Class GraphTests

    <Fact>
    Public Sub GraphicalDataFullyPublishesEachStudentsTestToTheWebTimetable()
        Sql("DELETE FROM performance WHERE qpcode LIKE '903001%'")
        Sql("DELETE FROM batchassociation WHERE eno = 'E9031'")
        Sql("DELETE FROM timetable.dbo.webtest WHERE eno = 'E9031'")
        Sql("INSERT INTO batchassociation (eno, batchcode, valid) VALUES ('E9031', 'B903', 1)")
        Sql("INSERT INTO performance (qpcode, Studentid, subject, score, outof, avg1, high) VALUES " &
            "('903001.1', 'E9031', 'Physics', 30, 50, 25, 45), ('903001.1', 'E9031', 'Maths', 40, 50, 30, 48)")
        Dim boxes = RunUi({}, Sub() Start().gf.PerformClick())
        Assert.Contains("Completed.", boxes)
        Dim w = Sql("SELECT batchcode, score, outof, avg1, high FROM timetable.dbo.webtest WHERE eno = 'E9031' AND qpcode = '903001.1'")
        Assert.Equal({"B903", "70", "100", "55", "93"}, w.Rows(0).ItemArray.Select(Function(x) CStr(x)).ToArray())
    End Sub
End Class
