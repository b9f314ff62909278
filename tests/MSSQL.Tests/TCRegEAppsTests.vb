' These tests drive three registration screens through the UI after a login and check what they
' write to the sovereign database. Schedule and Application seed rows first, Fill types a
' test-centre registration into the form's digit boxes, and each test runs its clicks inside
' LoginTests.RunUi. The list RunUi returns is compared with message texts, so an empty list means
' no message box appeared. The tests share tables, so each one clears and reseeds its own rows
' before running.
Imports System.Data.SqlClient
Imports Xunit

' Registration - Test Centre (TCRegNew), eApps Entry (eAppsN) and eApps (editregnew), each from
' Form1's menu after the login. An online application is a row of eapps whose details sit in
' cTableMirror under its number; the tests' applications are numbered "0E..." so that they come
' first among the waiting ones.
Public Class TCRegEAppsTests

    Private Shared Function Sql(ByVal text As String, ByVal ParamArray values() As Object) As Object
        Return TestDb.Sql("sovereign", text, values)
    End Function

    ' A schedule of the programme at the test centre in twenty days, whose last number is 3.
    Private Shared Function Schedule(ByVal pc As String, ByVal tc As String) As Date
        ' The date comes from Today, so the expected regno has to be rebuilt from it with ddMMyy.
        Dim td As Date = Today.AddDays(20)
        ' Clearing the programme's schedules and its registrations whose regno starts with the
        ' code, such as 7402%, keeps the next sequence number the same on every run.
        Sql("delete from schedules where programcode=@p0", pc)
        Sql("delete from registration where regno like @p0", pc & "%")
        ' The sequence is set to 3, so a save takes 4, which the tests expect as the 0004 ending
        ' of the regno. The fee of 450 matches the amount that Fill types.
        Sql("insert into schedules (programcode, testcentrecode, testdate, sequence, testfee, cautiondep) values (@p0, @p1, @p2, 3, 450, 0)", pc, tc, td)
        Return td
    End Function

    ' An online application waiting for a centre; the tests' other applications are taken.
    Private Shared Sub Application(ByVal tregno As String, ByVal name As String, ByVal pc As String, ByVal tc As String, ByVal td As Date)
        ' Sets centdown to 1 on every other 0E application, so the new one, with centdown 0, is
        ' the only test application still waiting.
        Sql("update eapps set centdown=1 where tregno like '0E%'")
        Sql("delete from eapps where tregno=@p0", tregno)
        Sql("delete from ctablemirror where regno=@p0", tregno)
        Sql("insert into eapps (tregno, centdown) values (@p0, 0)", tregno)
        ' The fixed values here are the ones the eApps tests later expect on the form and in
        ' registration, such as the mobile 9876501234 and application number F77.
        Sql("insert into ctablemirror (regno, candidatename, dateofbirth, candidatemobile, preference1, testcentre, studycentre, testdate, amount, mode, applicationno, " & _
            "fathername, permanentaddress1, localpin, board, phyteacher) values (@p0, @p1, '2010-04-05', '9876501234', @p2, @p3, '11', @p4, 450, 'CASH', 'F77', " & _
            "'Mohan Verma', '4 Park Street', '700016', 'ICSE', 'A Sen')", tregno, name, pc, tc, td)
    End Sub

    ' Fills Registration - Test Centre as the user types it (programme 7402, test centre 742).
    Private Shared Function Fill(ByVal td As Date) As MSSQL.TCRegNew
        ' The form is reached through Form1's menu, and the default instance is the one filled.
        MSSQL.My.MyProject.Forms.Form1.mnuRegistrationRegistrationTestCentre.PerformClick()
        Dim f = MSSQL.My.MyProject.Forms.TCRegNew
        ' Each box holds one digit, so p1 to p4 spell 7402 and t1 to t3 spell 742.
        f.p1.Text = "7" : f.p2.Text = "4" : f.p3.Text = "0" : f.p4.Text = "2"
        f.t1.Text = "7" : f.t2.Text = "4" : f.t3.Text = "2"
        Dim boxes() As TextBox = {f.d1, f.d2, f.m1, f.m2, f.y1, f.y2, f.y3, f.y4}
        For i = 0 To 7
            ' Character i of ddMMyyyy goes to box i, so d1 and d2 get the day, m1 and m2 the
            ' month, and y1 to y4 the year.
            boxes(i).Text = td.ToString("ddMMyyyy").Substring(i, 1)
        Next
        f.s1.Text = "1" : f.s2.Text = "1"
        ' The name is typed in lower case, and the saved name is expected in title case.
        f.cname.Text = "ravi kumar"
        f.famount.Text = "450"
        Return f
    End Function

    <Fact>
    Public Sub TestCentreSaveNumbersAndSavesTheRegistration()
        Dim td = Schedule("7402", "742")
        Dim f As MSSQL.TCRegNew = Nothing
        Dim printable As Boolean
        Dim boxes = LoginTests.RunUi(Sub()
                                         LoginTests.Login("13983", "reg2010")
                                         f = Fill(td)
                                         ' The mixed case here is deliberate: the father's name is
                                         ' expected in title case, the address in upper case and
                                         ' the mail in lower case.
                                         f.gname.Text = "suresh kumar" : f.pa1.Text = "12 gandhi road" : f.pp1.Text = "6"
                                         f.cboard.Text = "CBSE" : f.tmat.Text = "R Iyer" : f.memail.Text = "Mother@Mail.com"
                                         f.Button11.PerformClick()
                                         ' Button2 being enabled after the Button11 save is what
                                         ' the test treats as printable.
                                         printable = f.Button2.Enabled
                                     End Sub)
        ' The expected number is the fixed prefix for programme 7402 and centre 742, then the test
        ' date as ddMMyy, then 0004, the sequence after the schedule's 3.
        Dim regno As String = "740204742" & td.ToString("ddMMyy") & "0004"
        ' On failure, the texts of any message boxes are joined into the assertion message.
        Assert.True(boxes.Count = 0, String.Join(" | ", boxes))
        Assert.Equal(regno, f.regno)
        Assert.Equal("4", f.r19.Text)
        Assert.True(printable)
        Assert.Equal("Ravi Kumar", Sql("select candidatename from registration where regno=@p0", regno))
        Assert.NotNull(Sql("select sid from registration where regno=@p0", regno))
        Assert.Equal("Suresh Kumar/12 GANDHI ROAD/6/CBSE/R Iyer/mother@mail.com", Sql("select concat(fahername, '/', permanentaddress1, '/', permanentpin, '/', board, '/', mathteacher, '/', mothermail) from registration where regno=@p0", regno))
        ' Fields left empty on the form are expected to be saved as null.
        Assert.Equal(1, CInt(Sql("select count(*) from registration where regno=@p0 and localaddress1 is null and phyteacher is null", regno)))
        ' The save moves the schedule's sequence from 3 to 4.
        Assert.Equal(4, CInt(Sql("select sequence from schedules where programcode='7402'")))
    End Sub

    ' The checks that stop the test centre's save: no amount, a missing test centre, no schedule.
    <Fact>
    Public Sub TestCentreSaveIsRefusedWithoutAmountTestCentreOrSchedule()
        Dim td = Schedule("7402", "742")
        Dim boxes = LoginTests.RunUi(Sub()
                                         LoginTests.Login("13983", "reg2010")
                                         Dim f = Fill(td)
                                         f.famount.Text = ""
                                         f.Button11.PerformClick()
                                         f.famount.Text = "450"
                                         f.t3.Text = ""
                                         f.Button11.PerformClick()
                                         ' The code 743 has no schedule, so the third click
                                         ' reaches the schedule check.
                                         f.t3.Text = "3"
                                         f.Button11.PerformClick()
                                         ' None of the three clicks assigns a number or enables
                                         ' printing.
                                         Assert.Equal("", f.regno)
                                         Assert.False(f.Button2.Enabled)
                                     End Sub)
        ' The messages come in the order of the three clicks: no amount, then no test centre, then
        ' no schedule.
        Assert.Equal({"Please fill in the amount collected.", _
                      "Please fill in the Program code, Test centre, Test date and the Candidate name.", _
                      "Schedule is not available for this Program, Test centre and Test date."}, boxes.ToArray())
        Assert.Equal(0, CInt(Sql("select count(*) from registration where regno like '7402%'")))
    End Sub

    <Fact>
    Public Sub EAppsEntryLoadsTheOnlineApplicationAndSavesIt()
        Dim td = Schedule("7502", "752")
        Application("0E7501", "Nisha Verma", "7502", "752", td)
        Dim f As MSSQL.eAppsN = Nothing
        Dim shown As String = Nothing
        Dim boxes = LoginTests.RunUi(Sub()
                                         LoginTests.Login("13983", "reg2010")
                                         MSSQL.My.MyProject.Forms.Form1.mnuRegistrationEappsEntry.PerformClick()
                                         f = MSSQL.My.MyProject.Forms.eAppsN
                                         ' The form splits codes into digit boxes: p4 and t3 give
                                         ' "22" from 7502 and 752, and mob10 gives "4", the tenth
                                         ' digit of 9876501234.
                                         shown = f.cname.Text & "/" & f.p4.Text & f.t3.Text & "/" & f.mob10.Text & "/" & f.tform.Text
                                         f.Button11.PerformClick()
                                     End Sub)
        ' The regno follows the same pattern as the test-centre save, with 7502 and 752 and a
        ' sequence of 0004.
        Dim regno As String = "750204752" & td.ToString("ddMMyy") & "0004"
        Assert.True(boxes.Count = 0, String.Join(" | ", boxes))
        Assert.Equal("Nisha Verma/22/4/F77", shown)
        Assert.Equal("0E7501", f.ein)
        Assert.Equal(regno, f.regno)
        Assert.Equal("Nisha Verma", Sql("select candidatename from registration where regno=@p0", regno))
        Assert.Equal("9876501234", Sql("select candidatemobile from registration where regno=@p0", regno))
        Assert.Equal("Mohan Verma/4 PARK STREET/700016/ICSE/A Sen", Sql("select concat(fathername, '/', permanentaddress1, '/', localpin, '/', board, '/', phyteacher) from registration where regno=@p0", regno))
        ' Saving marks the application as taken.
        Assert.Equal(1, CInt(Sql("select centdown from eapps where tregno='0E7501'")))
    End Sub

    <Fact>
    Public Sub EAppsTakesTheOnlineApplicationAndMarksItTaken()
        Application("0E7601", "Arjun Das", "7602", "762", Today.AddDays(10))
        ' Removing an earlier EA7601 lets the count and field checks see only this run's row.
        Sql("delete from registration where regno='EA7601'")
        ' The last reference number of centre 05 this session (April to March).
        Dim sess As String = TestDb.Session()
        Sql("delete from registration where field5 like '05%'")
        ' Seeds the centre's last reference as 00041, so the one issued should be 00042.
        Sql("insert into registration (regno, field5) values ('EA7600', @p0)", "05" & sess & "00041")
        Dim f As MSSQL.editregnew = Nothing
        Dim taken As String = Nothing
        Dim boxes = LoginTests.RunUi(Sub()
                                         LoginTests.Login("13983", "reg2010")
                                         MSSQL.My.MyProject.Forms.Form1.mnuRegistrationEapps.PerformClick()
                                         ' The centre code is set after the form opens and before
                                         ' the tab change that saves.
                                         MSSQL.modGlob.DEFAULTRCCODE = "05"
                                         f = MSSQL.My.MyProject.Forms.editregnew
                                         ' These values are read straight after the menu click, so
                                         ' the form has loaded the waiting application 0E7601 when
                                         ' it opens.
                                         taken = f.ein & "/" & f.sname.Text & "/" & f.smobile.Text
                                         f.mydate = Today.AddDays(10)
                                         f.txtRENO.Text = "EA7601"
                                         ' Selecting the third tab is the last step before the
                                         ' rows are checked, so mydate, txtRENO and DEFAULTRCCODE
                                         ' must be set before it.
                                         f.TabControl1.SelectedTab = f.TabPage3
                                     End Sub)
        Assert.True(boxes.Count = 0, String.Join(" | ", boxes))
        Assert.Equal("0E7601/Arjun Das/9876501234", taken)
        Assert.Equal("Arjun Das", Sql("select candidatename from registration where regno='EA7601'"))
        ' The birth date comes from the ctablemirror row seeded by Application.
        Assert.Equal(New Date(2010, 4, 5), CDate(Sql("select dateofbirth from registration where regno='EA7601'")))
        Assert.Equal(1, CInt(Sql("select centdown from eapps where tregno='0E7601'")))
        ' The reference number follows the centre's last one.
        Assert.Equal("05" & sess & "00042", Sql("select field5 from registration where regno='EA7601'"))
    End Sub
End Class
