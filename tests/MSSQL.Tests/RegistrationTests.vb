Imports System.Data.SqlClient
Imports Xunit

' The registration screens of 010, each opened from Form1's menu after the login, on rows the
' test puts in (the databases of services.sh through the SQL Server stand-in).
Public Class RegistrationTests

    ''' <summary>
    ''' Puts text into the boxes one character each, the i-th character into the i-th box. Text must
    ''' be at least as long as the box list or Substring throws, and characters past the last box
    ''' are ignored, so Digits("701", t1, t2, t3) writes "7", "0" and "1".
    ''' </summary>
    Private Shared Sub Digits(ByVal text As String, ByVal ParamArray boxes() As TextBox)
        For i = 0 To boxes.Length - 1
            boxes(i).Text = text.Substring(i, 1)
        Next
    End Sub

    <Fact>
    Public Sub RegistrationTypeNewCandidateOpensTheRegistrationForm()
        LoginTests.RunUi(Sub()
                             LoginTests.Login("13983", "reg2010")
                             ' The screen is reached only through the menu click, as a user would
                             ' reach it. The asserts run inside RunUi, so they see the forms while
                             ' the UI is still up.
                             MSSQL.My.MyProject.Forms.Form1.mnuRegistrationRegistrationType.PerformClick()
                             Dim r = MSSQL.My.MyProject.Forms.reg1
                             r.rbnew.Checked = True
                             r.Button1.PerformClick()
                             ' sflag is read through the class MSSQL.reg1 and not through r, so it
                             ' is a shared member whose value outlives the form instance.
                             Assert.Equal("N", MSSQL.reg1.sflag)
                             Assert.True(MSSQL.My.MyProject.Forms.Reg15.Visible)
                             Assert.Equal("11", MSSQL.My.MyProject.Forms.Reg15.sregcentre.Text)
                         End Sub)
    End Sub

    <Fact>
    Public Sub RegistrationTypeListsTheRegistrationsOfAMobileNumber()
        ' Deleting by the mobile number before the insert leaves exactly one registration for it,
        ' so a rerun still finds the seeded row at index 0.
        Sql("sovereign", "delete from registration where candidatemobile='9811177001'")
        Sql("sovereign", "insert into registration (regno, candidatename, candidatemobile, sid) values ('1001111010101260079', 'Nina Roy', '9811177001', '77002')")
        LoginTests.RunUi(Sub()
                             LoginTests.Login("13983", "reg2010")
                             MSSQL.My.MyProject.Forms.Form1.mnuRegistrationRegistrationType.PerformClick()
                             Dim r = MSSQL.My.MyProject.Forms.reg1
                             r.rbreg.Checked = True
                             r.tmobile.Text = "9811177001"
                             r.Button1.PerformClick()
                             ' The grid's DataSource must be a DataTable for the cast. Rows(0)
                             ' throws if the search found nothing, which fails the test as well.
                             Dim found = CType(MSSQL.My.MyProject.Forms.selectstudent.DataGridView1.DataSource, DataTable)
                             Assert.Equal("Nina Roy", found.Rows(0)("candidatename"))
                             ' With rbreg checked the flag turns "R", against "N" for a new
                             ' candidate.
                             Assert.Equal("R", MSSQL.reg1.sflag)
                         End Sub)
    End Sub

    <Fact>
    Public Sub OfflineEntryNumbersAndSavesTheRegistration()
        Dim td As Date = Today.AddDays(20)
        ' Clearing the schedules and registrations of programme 7001 makes the seeded sequence 41
        ' the only one the save can continue from.
        Sql("sovereign", "delete from schedules where programcode='7001'")
        Sql("sovereign", "delete from registration where regno like '7001%'")
        Sql("sovereign", "insert into schedules (programcode, testcentrecode, testdate, sequence, testfee, cautiondep) values ('7001', '701', @p0, 41, 500, 0)", td)
        ' The last reference number of centre 05 this session (April to March).
        Dim sess As String = TestDb.Session()
        ' Removing every registration whose field5 starts with the centre code leaves the seeded
        ' row as the centre's last reference number, so the next one is predictable.
        Sql("sovereign", "delete from registration where field5 like '05%'")
        ' With a session text S the seeded reference is "05" & S & "00041", and the save is
        ' expected to write "05" & S & "00042".
        Sql("sovereign", "insert into registration (regno, field5) values ('7001X', @p0)", "05" & sess & "00041")
        Dim boxes = LoginTests.RunUi(Sub()
                             LoginTests.Login("13983", "reg2010")
                             ' DEFAULTRCCODE is set after Login and before the menu click, so the
                             ' offline screen and its save use centre "05", the prefix the seeded
                             ' field5 row carries.
                             MSSQL.modGlob.DEFAULTRCCODE = "05"
                             MSSQL.My.MyProject.Forms.Form1.mnuRegistrationOfflineRegistrationEntry.PerformClick()
                             Dim v = MSSQL.My.MyProject.Forms.Vital
                             ' Digits spreads each string over its boxes: the programcode and test
                             ' centre code of the seeded schedule, the test date as ddMMyyyy over
                             ' eight boxes, and "11" over two.
                             Digits("7001", v.p1, v.p2, v.p3, v.p4)
                             Digits("701", v.t1, v.t2, v.t3)
                             Digits(td.ToString("ddMMyyyy"), v.d1, v.d2, v.m1, v.m2, v.y1, v.y2, v.y3, v.y4)
                             Digits("11", v.s1, v.s2)
                             v.szonename.Text = "Model School"
                             v.cname.Text = "asha rao"
                             v.famount.Text = "500"
                             v.Button1.PerformClick()
                         End Sub)
        ' The expected number joins five parts of 4 + 2 + 3 + 6 + 4 = 19 characters. It ends 0042
        ' because the schedule's sequence was 41 and the save takes the next one.
        Dim regno As String = "7001" & "04" & "701" & td.ToString("ddMMyy") & "0042"
        ' No message should appear; on failure the collected texts are joined with " | " into the
        ' assert message.
        Assert.True(boxes.Count = 0, String.Join(" | ", boxes))
        ' The name typed in lower case is expected back in title case.
        Assert.Equal("Asha Rao", Sql("sovereign", "select candidatename from registration where regno=@p0", regno))
        ' The schedule's sequence must move from 41 to 42, the number just used, so the next entry
        ' does not reuse it.
        Assert.Equal(42, CInt(Sql("sovereign", "select sequence from schedules where programcode='7001'")))
        ' The subquery ties the new registration's sid to a studentid row; NotNull fails if no
        ' student row was written.
        Assert.NotNull(Sql("sovereign", "select studid from studentid where studid=(select sid from registration where regno=@p0)", regno))
        ' The reference number follows the centre's last one.
        Assert.Equal("05" & sess & "00042", Sql("sovereign", "select field5 from registration where regno=@p0", regno))
    End Sub

    <Fact>
    Public Sub EditRegistrationQueuesTheHallTicketMail()
        Const regno As String = "1001041010101260001"
        Sql("sovereign", "delete from registration where regno=@p0", regno)
        ' The mail queue lives in the agent database, so it is cleared there; otherwise a row from
        ' an earlier run could satisfy the final assert.
        Sql("agent", "delete from emailhalltickets where regno=@p0", regno)
        Sql("sovereign", "insert into registration (regno, candidatename, testcentre, live) values (@p0, 'Ravi Kumar', '101', 1)", regno)
        Dim boxes = LoginTests.RunUi(Sub()
                                         LoginTests.Login("13983", "reg2010")
                                         MSSQL.My.MyProject.Forms.Form1.mnuRegistrationEditRegistration.PerformClick()
                                         Dim r = MSSQL.My.MyProject.Forms.RegEditN
                                         r.prno.Text = regno
                                         r.email.Text = "ravi@example.org"
                                         ' Button12 saves the edit. The test expects the
                                         ' confirming text among those RunUi returns, and a queued
                                         ' row whose sendto is the address typed.
                                         r.Button12.PerformClick()
                                     End Sub)
        Assert.Contains("Data saved. The hallticket will be sent within 24 hrs.", boxes)
        Assert.Equal("ravi@example.org", Sql("agent", "select sendto from emailhalltickets where regno=@p0", regno))
    End Sub

    <Fact>
    Public Sub SearchFindsARegistrationByNumber()
        Const regno As String = "1001111010101260077"
        Sql("sovereign", "delete from registration where regno=@p0", regno)
        Sql("sovereign", "insert into registration (regno, candidatename, testcentre, live) values (@p0, 'Meera Das', '101', 1)", regno)
        LoginTests.RunUi(Sub()
                             LoginTests.Login("13983", "reg2010")
                             MSSQL.My.MyProject.Forms.Form1.mnuRegistrationSearchRegistration.PerformClick()
                             Dim s = MSSQL.My.MyProject.Forms.Search
                             s.tnum.Text = regno
                             s.Button1.PerformClick()
                             ' The seeded number is deleted and inserted once, so Label4 must
                             ' report exactly one match.
                             Assert.Equal("1 Record(s) Found", s.Label4.Text)
                         End Sub)
    End Sub

    ' On an empty register, as the first school: it takes id 1 (the rows are put back after).
    <Fact>
    Public Sub AddSchoolWritesTheSchoolRegister()
        ' Rows that a run ended before its Finally left aside go back first.
        Try
            ' On a first run clean_schools_kept does not exist, so this insert throws and the
            ' empty Catch skips the drop as well. When an ended run left the table behind, its
            ' rows missing from clean_schools go back and the table is dropped.
            Sql("schoolregister", "insert into clean_schools select * from clean_schools_kept where id not in (select id from clean_schools)")
            Sql("schoolregister", "drop table clean_schools_kept")
        Catch ex As Exception
        End Try
        ' SELECT INTO creates the keeping table and fails if it already exists, which is why the
        ' block above drops it. Rows named like the test's school are left out so a stale copy is
        ' never restored.
        Sql("schoolregister", "select * into clean_schools_kept from clean_schools where schoolname<>'Lake View School'")
        ' Emptying the register makes the new school the first row, which the assert expects to
        ' take id 1.
        Sql("schoolregister", "delete from clean_schools")
        Try
            Dim boxes = LoginTests.RunUi(Sub()
                                             LoginTests.Login("13983", "reg2010")
                                             MSSQL.My.MyProject.Forms.Form1.mnuRegistrationAddSchool.PerformClick()
                                             Dim a = MSSQL.My.MyProject.Forms.schooladd
                                             a.sname.Text = "lake view school"
                                             a.sadd.Text = "1 Lake Road"
                                             a.scity.Text = "delhi"
                                             a.spin.Text = "110001"
                                             a.sboard.Text = "CBSE"
                                             a.sstate.Text = "Delhi"
                                             a.Button12.PerformClick()
                                         End Sub)
            Assert.Contains("Completed. Please close the Registration screen and restart the registration process.", boxes)
            ' The id and pin come back as one text, here "1|110001". The lower-case name typed
            ' must be stored as 'Lake View School' for the where clause to match.
            Assert.Equal("1|110001", Sql("schoolregister", "select concat(id, '|', schoolpin) from clean_schools where schoolname='Lake View School'"))
        Finally
            ' The Finally runs even when an assert fails. The order matters: it removes the test's
            ' school, restores the kept rows, then drops the table the insert reads from.
            Sql("schoolregister", "delete from clean_schools")
            Sql("schoolregister", "insert into clean_schools select * from clean_schools_kept")
            Sql("schoolregister", "drop table clean_schools_kept")
        End Try
    End Sub
    ' Alter Registration: Find by registration number shows its candidate and keeps its SID (sid and
    ' SIDOLD, not the registration number), the sex (a bit) written as
    ' the offline entry's save writes it ('False' for F), and no mobile when the entry had none ('').
    <Fact>
    Public Sub AlterRegistrationFindsTheCandidateOfARegistration()
        Const regno As String = "1001111010101260078"
        ' The student row is deleted by its id, as the registration is by its number, so both
        ' inserts start from nothing on a rerun.
        Sql("sovereign", "delete from studentid where studid='77001'")
        Sql("sovereign", "delete from registration where regno=@p0", regno)
        Sql("sovereign", "insert into studentid (studid, candidatename, fathername, sex, candidatemobile, mailingcity) values ('77001', 'Kiran Shah', 'Anil Shah', 'False', '', 'Pune')")
        Sql("sovereign", "insert into registration (regno, sid, live) values (@p0, '77001', 1)", regno)
        LoginTests.RunUi(Sub()
                             LoginTests.Login("13983", "reg2010")
                             MSSQL.My.MyProject.Forms.Form1.mnuRegistrationAlterRegistration.PerformClick()
                             Dim a = MSSQL.My.MyProject.Forms.AlterReg
                             a.pmob.Text = regno
                             a.Button1.PerformClick()
                             ' The stored sex 'False' must show as "F" in s; joining it with the
                             ' name lets one assert check both.
                             Assert.Equal("Kiran Shah|F", a.cname.Text & "|" & a.s.Text)
                             Assert.Equal("Pune", a.ccity.Text)
                             Assert.Equal("", a.mob1.Text)
                             ' Both QuickMod.SID and modGlob.SIDOLD must hold the student id from
                             ' the registration's sid column.
                             Assert.Equal("77001|77001", CStr(MSSQL.QuickMod.SID) & "|" & MSSQL.modGlob.SIDOLD)
                         End Sub)
    End Sub
End Class
