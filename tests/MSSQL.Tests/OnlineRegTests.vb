Imports System.Data.SqlClient
Imports Xunit

' More registration screens of 010, each opened from Form1's menu after the login, on
' rows the test puts in (the databases of services.sh through the SQL Server stand-in).
Public Class OnlineRegTests

    Private Shared Function Sql(ByVal text As String, ByVal ParamArray values() As Object) As Object
        Return TestDb.Sql("sovereign", text, values)
    End Function

    ''' <summary>
    ''' Clearing lastpass first means the date check at the end can pass only if this run stamped
    ''' the change.
    ''' </summary>
    <Fact>
    Public Sub ChangePasswordChecksTheCurrentOneAndStampsTheChange()
        Sql("update passpass set lastpass=null where empcode='13983'")
        ' RunUi hands back the texts of the message boxes raised during the action, in order,
        ' which the assertions compare as one array.
        Dim boxes = LoginTests.RunUi(Sub()
                                         LoginTests.Login("13983", "reg2010")
                                         MSSQL.My.MyProject.Forms.Form1.mnuGeneralChangePassword.PerformClick()
                                         Dim c = MSSQL.My.MyProject.Forms.changepass
                                         ' A wrong current password is tried first, so the refusal
                                         ' message must come before the success message.
                                         c.passT.Text = "wrong"
                                         c.Button1.PerformClick()
                                         c.passT.Text = "reg2010"
                                         ' The new password is the same as the one used to log in,
                                         ' so the other tests can still log in after this one.
                                         c.np1.Text = "reg2010"
                                         c.np2.Text = "reg2010"
                                         c.Button1.PerformClick()
                                     End Sub)
        Assert.Equal({"Sorry! Current Password entered is wrong!!", "Password changed successfully."}, boxes.ToArray())
        ' The stored value, read as text, must begin with today's date in yyyy-MM-dd form.
        Assert.StartsWith(Today.ToString("yyyy-MM-dd"), CStr(Sql("select lastpass from passpass where empcode='13983'")))
    End Sub

    <Fact>
    Public Sub SearchEnrollmentFindsAStudentByEnrollmentNumber()
        ' Leftover rows from an earlier run are removed first, so the search finds exactly one
        ' match.
        Sql("delete from enrollments where enrollmentno='E7710001'")
        Sql("delete from studentid where studid='77101'")
        Sql("insert into studentid (studid, candidatename, mailingcity) values ('77101', 'Tara Sen', 'Agra')")
        ' The enrollment's sid points at the student row inserted just above, which is where the
        ' name shown after the search comes from.
        Sql("insert into enrollments (enrollmentno, sid, cstudycentre, cprogram) values ('E7710001', '77101', '11', '7101')")
        LoginTests.RunUi(Sub()
                             LoginTests.Login("13983", "reg2010")
                             MSSQL.My.MyProject.Forms.Form1.mnuRegistrationSearchEnrollment.PerformClick()
                             Dim s = MSSQL.My.MyProject.Forms.searcheno
                             s.tnum.Text = "E7710001"
                             s.Button1.PerformClick()
                             ' The count label reads "1 Record(s) Found" only if the deletes above
                             ' left no second row with this number.
                             Assert.Equal("1 Record(s) Found", s.Label4.Text)
                             ' Button3 brings the found record into the detail boxes, with t0
                             ' holding the candidate name.
                             s.Button3.PerformClick()
                             Assert.Equal("Tara Sen", s.t0.Text)
                         End Sub)
    End Sub

    <Fact>
    Public Sub RegistrationScreenNumbersTheRegistrationFromTheSchedule()
        ' The test date is 15 days ahead, and the registration number below is built from it.
        Dim td As Date = Today.AddDays(15)
        Sql("delete from programs where programcode='7101'")
        Sql("delete from testcentres where testcentrecode='711'")
        Sql("delete from schedules where programcode='7101'")
        Sql("insert into programs (programcode, programname) values ('7101', 'Quick Test Programme')")
        Sql("insert into testcentres (testcentrecode, testcentrename, controlcentre) values ('711', 'Quick Test Centre', '11')")
        ' The schedule starts at sequence 5, so the saved registration should take 6 and write it
        ' back.
        Sql("insert into schedules (programcode, testcentrecode, testdate, sequence, testfee, cautiondep) values ('7101', '711', @p0, 5, 500, 0)", td)
        Dim reno As String = Nothing
        Dim boxes = LoginTests.RunUi(Sub()
                                         LoginTests.Login("13983", "reg2010")
                                         MSSQL.My.MyProject.Forms.Form1.mnuRegistrationRegistrationScreen.PerformClick()
                                         Dim q = MSSQL.My.MyProject.Forms.Quick
                                         q.Button9.PerformClick()
                                         q.CmbProgram.Text = "Quick Test Programme"
                                         q.CmbTestCentre.Text = "Quick Test Centre"
                                         ' The dates list as the centre's LostFocus fills it (no focus moves under Xvfb).
                                         q.CmbTestDate.Items.Add(td.ToString("yyyy-MM-dd"))
                                         ' Index 0 is the only date, the one just added.
                                         q.CmbTestDate.SelectedIndex = 0
                                         q.Button8.PerformClick()
                                         q.CmbMode.Text = "Cash"
                                         q.save.PerformClick()
                                         reno = q.txtRENO.Text
                                     End Sub)
        ' The failure message joins every box text that was raised, so any unexpected box shows up
        ' in the report.
        Assert.True(boxes.Count = 0, String.Join(" | ", boxes))
        ' The number is the programme code, "04", the centre code, the test date as ddMMyy and the
        ' new sequence padded to four digits: 5 + 1 gives "0006".
        Assert.Equal("7101" & "04" & "711" & td.ToString("ddMMyy") & "0006", reno)
        ' The schedule's sequence must have moved from 5 to 6 when the registration was saved.
        Assert.Equal(6, CInt(Sql("select sequence from schedules where programcode='7101'")))
    End Sub

    <Fact>
    Public Sub ResultViewingStatusListsTheDatesCentresAndWhoViewed()
        ' The test date is three days in the past.
        Dim td As Date = Today.AddDays(-3)
        Sql("delete from schedules where programcode='7201'")
        Sql("delete from registration where regno='RV7201'")
        Sql("delete from testcentres where testcentrecode='721'")
        Sql("delete from visitorlog where regno='RV7201'")
        Sql("insert into testcentres (testcentrecode, testcentrename, controlcentre) values ('721', 'RV Test Centre', '11')")
        Sql("insert into schedules (programcode, testcentrecode, testdate) values ('7201', '721', @p0)", td)
        Sql("insert into registration (regno, candidatename, testdate, testcentre) values ('RV7201', 'Ria Verma', @p0, '721')", td)
        ' Two view rows for the same registration, both stamped now, so the views column must read
        ' 2.
        Sql("insert into visitorlog (regno, viewedon) values ('RV7201', @p0), ('RV7201', @p0)", Now)
        LoginTests.RunUi(Sub()
                             LoginTests.Login("13983", "reg2010")
                             MSSQL.My.MyProject.Forms.Form1.mnuAdmissionTestResultResultViewingStatus.PerformClick()
                             Dim r = MSSQL.My.MyProject.Forms.rvstatus
                             ' The first date item whose text parses to the test date; First
                             ' throws, and the test fails, if none does.
                             Dim d = r.cltestdate.Items.Cast(Of Object).First(Function(i) CDate(i.ToString) = td)
                             r.cltestdate.SetItemChecked(r.cltestdate.Items.IndexOf(d), True)
                             ' Centre items begin with their code and a space, so "11 " picks
                             ' centre 11 (the control centre of centre 721) and not a code that
                             ' merely starts with 11.
                             Dim c = r.clcontrolcentre.Items.Cast(Of Object).First(Function(i) i.ToString.StartsWith("11 "))
                             r.clcontrolcentre.SetItemChecked(r.clcontrolcentre.Items.IndexOf(c), True)
                             r.Button2.PerformClick()
                             ' Single fails if the registration is missing from the result or
                             ' appears more than once.
                             Dim row = CType(r.dgdetails.DataSource, DataTable).Select("regno='RV7201'").Single()
                             Assert.Equal(2, CInt(row("views")))
                         End Sub)
    End Sub

    <Fact>
    Public Sub RegistrationNumberScreensCheckTheRightAndListTheExams()
        ' This setup goes straight to coachingdb, because the Sql helper always targets sovereign.
        Using cn As New SqlConnection("Data Source=127.0.0.1;Initial Catalog=coachingdb;User ID=sa;Password=sa")
            cn.Open()
            ' The delete and insert run in one batch, so only one row for the exam name is left.
            Call New SqlCommand("delete from regnoupdate where examname='Olympiad 77'; insert into regnoupdate (sid, candidatename, examname, regno) values ('77102', 'Om Rao', 'Olympiad 77', null)", cn).ExecuteNonQuery()
        End Using
        Dim boxes = LoginTests.RunUi(Sub()
                                         LoginTests.Login("13983", "reg2010")
                                         MSSQL.My.MyProject.Forms.Form1.mnuReportsRegistrationNumberExport.PerformClick()
                                         ' The exam list is checked inside the action, while the
                                         ' screen is still open.
                                         Assert.Contains("Olympiad 77", MSSQL.My.MyProject.Forms.rno1.ListBox1.Items.Cast(Of String))
                                         MSSQL.My.MyProject.Forms.Form1.mnuReportsRegistrationNumberUpdate.PerformClick()
                                         ' The second screen is only checked for being shown; the
                                         ' empty box list at the end shows that neither screen
                                         ' raised a message.
                                         Assert.True(MSSQL.My.MyProject.Forms.regupr.Visible)
                                     End Sub)
        Assert.Empty(boxes)
    End Sub

    <Fact>
    Public Sub OnlineUpdateRequestsListTheQueuedRequests()
        Using cn As New SqlConnection("Data Source=127.0.0.1;Initial Catalog=coachingdb;User ID=sa;Password=sa")
            cn.Open()
            ' The table is emptied first, so the total is exact: three rows go in and two are
            ' expected, the third having status 'UPDATED' and no candidate name.
            Call New SqlCommand("delete from fiitonlinetab; insert into fiitonlinetab (rno, candidatename, rownum1) values ('E771110000001', 'Tara Sen', 1), ('2017047110000000001', 'Om Rao', 2); insert into fiitonlinetab (rno, status, rownum1) values ('E771110000002', 'UPDATED', 3)", cn).ExecuteNonQuery()
        End Using
        LoginTests.RunUi(Sub()
                             LoginTests.Login("13983", "reg2010")
                             MSSQL.My.MyProject.Forms.Form1.mnuEnrollmentOnlineUpdateRequests.PerformClick()
                             ' The total label counts the two rows without a status.
                             Assert.Equal("Total Record(s) Found - 2", MSSQL.My.MyProject.Forms.webedit.ltot.Text)
                         End Sub)
    End Sub

    <Fact>
    Public Sub OnlineUpdateRequestIsAppliedToTheStudentRecord()
        ' The student starts with an old mobile number, which the update must replace.
        Sql("delete from studentid where studid='77111'")
        Sql("insert into studentid (studid, candidatename, candidatemobile) values ('77111', 'Tara Sen', '900')")
        Using cn As New SqlConnection("Data Source=127.0.0.1;Initial Catalog=coachingdb;User ID=sa;Password=sa")
            cn.Open()
            ' A single queued request is put in; the table is emptied first.
            Call New SqlCommand("delete from fiitonlinetab; insert into fiitonlinetab (rno, candidatename, rownum1) values ('E771110000011', 'Tara Sen', 1)", cn).ExecuteNonQuery()
        End Using
        Dim boxes = LoginTests.RunUi(Sub()
                                         LoginTests.Login("13983", "reg2010")
                                         MSSQL.My.MyProject.Forms.Form1.mnuEnrollmentOnlineUpdateRequests.PerformClick()
                                         Dim w = MSSQL.My.MyProject.Forms.webedit
                                         ' The screen is pointed at the student row inserted
                                         ' above.
                                         w.lsid.Text = "77111"
                                         ' Each ticked box goes with new values the final query
                                         ' checks: the mobile number, then the mailing city and
                                         ' pin.
                                         w.CheckBox4.Checked = True
                                         w.ntsmo.Text = "9811122233"
                                         w.CheckBox10.Checked = True
                                         w.ntmc.Text = "Agra"
                                         w.ntmp.Text = "282001"
                                         w.Button7.PerformClick()
                                     End Sub)
        ' The update must raise exactly one box, the success message.
        Assert.Equal({"Updated Successfully."}, boxes.ToArray())
        ' concat joins the three columns with '|', so one scalar query checks all of them.
        Assert.Equal("9811122233|Agra|282001", CStr(Sql("select concat(candidatemobile, '|', mailingcity, '|', mailingpin) from studentid where studid='77111'")))
    End Sub

    <Fact>
    Public Sub BatchChangeRequestShowsTheRequestBesideTheCurrentBatch()
        ' The enrollment lives in sovereign, while the request and the current batch live in the
        ' TimeTable database.
        Sql("delete from enrollments where enrollmentno='E771110000009'")
        Sql("insert into enrollments (enrollmentno, sid, cprogram, cstudycentre) values ('E771110000009', '77109', '7101', '11')")
        Using cn As New SqlConnection("Data Source=127.0.0.1;Initial Catalog=TimeTable;User ID=sa;Password=sa")
            cn.Open()
            ' newstuddata is emptied so the total is exactly 1; the request asks for B2, and
            ' batchassociation holds the current B1.
            Call New SqlCommand("delete from newstuddata; delete from batchassociation where eno='E771110000009'; " &
                                "insert into newstuddata (eno, candidatename, batchcode, cstudy, programcode) values ('E771110000009', 'Tara Sen', 'B2', '11', '7101'); " &
                                "insert into batchassociation (eno, batchcode, cstudy) values ('E771110000009', 'B1', '11')", cn).ExecuteNonQuery()
        End Using
        LoginTests.RunUi(Sub()
                             LoginTests.Login("13983", "reg2010")
                             MSSQL.My.MyProject.Forms.Form1.mnuEnrollmentBatchChangeRequests.PerformClick()
                             Dim w = MSSQL.My.MyProject.Forms.webedit2
                             Assert.Equal("Total Record(s) Found - 1", w.ltot.Text)
                             ' Button2 loads the request, putting the current batch in tbcode and
                             ' the requested one in ntbcode.
                             w.Button2.PerformClick()
                             Assert.Equal("B1", w.tbcode.Text)
                             Assert.Equal("B2", w.ntbcode.Text)
                         End Sub)
    End Sub

    <Fact>
    Public Sub OnlinePaymentStatusFindsAPaymentByReceipt()
        ' Payments are in the Onlinetransactions database; two go in, and only one receipt is
        ' searched for.
        Using cn As New SqlConnection("Data Source=127.0.0.1;Initial Catalog=Onlinetransactions;User ID=sa;Password=sa")
            cn.Open()
            Dim cmd As New SqlCommand("delete from onlinepayments where receiptno in ('OR7701', 'OR7702'); insert into onlinepayments (fref, cname, receiptno, amount, paidon) values ('F1', 'Tara Sen', 'OR7701', 500, @d), ('F2', 'Om Rao', 'OR7702', 700, @d)", cn)
            ' The single @d parameter stamps both rows with the current time.
            cmd.Parameters.AddWithValue("@d", Now)
            cmd.ExecuteNonQuery()
        End Using
        LoginTests.RunUi(Sub()
                             LoginTests.Login("13983", "reg2010")
                             MSSQL.My.MyProject.Forms.Form1.mnuEnrollmentOnlinePaymentStatus.PerformClick()
                             Dim c = MSSQL.My.MyProject.Forms.checkOnline
                             c.treceipt.Text = "OR7701"
                             c.Button2.PerformClick()
                             Dim t = CType(c.dgdetails.DataSource, DataTable)
                             ' Single makes the search return the one payment with that receipt,
                             ' not both.
                             Assert.Equal("Tara Sen", t.Rows.Cast(Of DataRow).Single()("cname"))
                         End Sub)
    End Sub
    <Fact>
    Public Sub RegistrationWizardSavesTheOnlineApplicationAsARegistration()
        ' Both the registration and the application are removed first; the application starts with
        ' centdown 0, and the save must set it to 1.
        Sql("delete from registration where regno='RW7301'")
        Sql("delete from eapps where tregno='T7301'")
        Sql("insert into eapps (tregno, centdown) values ('T7301', 0)")
        Dim boxes = LoginTests.RunUi(Sub()
                             LoginTests.Login("13983", "reg2010")
                             MSSQL.My.MyProject.Forms.Form1.mnuRegistrationRegistrationWizard.PerformClick()
                             Dim r = MSSQL.My.MyProject.Forms.regedit
                             ' ein, mydate and dob9 are set directly on the form, not through its
                             ' controls.
                             r.ein = "T7301"
                             r.mydate = Today.AddDays(10)
                             r.dob9 = New Date(2010, 5, 1)
                             r.txtRENO.Text = "RW7301"
                             ' The name is typed in capitals and is expected to be stored in title
                             ' case (checked below).
                             r.sname.Text = "ASHA RAO"
                             r.txtPrincipal.Text = "Dr Sen"
                             ' The test selects TabPage5 before clicking Button2.
                             r.TabControl1.SelectedTab = r.TabPage5
                             r.Button2.PerformClick()
                         End Sub)
        Assert.True(boxes.Count = 0, String.Join(" | ", boxes))
        Assert.Equal("Asha Rao", Sql("select candidatename from registration where regno='RW7301'"))
        Assert.Equal("Dr Sen", Sql("select principal from registration where regno='RW7301'"))
        ' The application's centdown must have gone from 0 to 1.
        Assert.Equal(1, Sql("select centdown from eapps where tregno='T7301'"))
    End Sub
    <Fact>
    Public Sub UsaUniversityRegistrationSavesTheRegistrationAndItsAnswers()
        ' The test date is 20 days ahead; the registration number is built from it.
        Dim td As Date = Today.AddDays(20)
        Sql("delete from schedules where programcode='7302'")
        Sql("delete from registration where regno like '7302%'")
        Sql("delete from usauniv where regno like '7302%'")
        ' Sequence 4 means this registration should take 5; @p0 is the test date and @p1, five
        ' days ahead, fills both end dates.
        Sql("insert into schedules (programcode, testcentrecode, testdate, sequence, cautiondep, testfee, plancode, typeoftest, enddate, enddate2) values ('7302', '732', @p0, 4, 100, 400, 'P1', 'OTHR', @p1, @p1)", td, Today.AddDays(5))
        ' The last reference number of centre 05 this session (April to March).
        Dim sess As String = TestDb.Session()
        ' Removing every reference starting with 05 makes the row inserted next the only
        ' reference, and so the last one, for centre 05.
        Sql("delete from registration where field5 like '05%'")
        ' The last reference ends in 00041, so the new registration should get 00042.
        Sql("insert into registration (regno, field5) values ('7302X', @p0)", "05" & sess & "00041")
        Dim boxes = LoginTests.RunUi(Sub()
                                         LoginTests.Login("13983", "reg2010")
                                         ' The centre code is set after the login and before the
                                         ' menu click, so the form opens for centre 05, matching
                                         ' the reference prefix.
                                         MSSQL.modGlob.DEFAULTRCCODE = "05"
                                         MSSQL.My.MyProject.Forms.Form1.mnuRegistrationUsaUniversityRegistration.PerformClick()
                                         Dim f = MSSQL.My.MyProject.Forms.reguniv
                                         ' The p boxes spell the programme code 7302 one digit
                                         ' each, and the t boxes spell the centre code 732.
                                         f.p1.Text = "7" : f.p2.Text = "3" : f.p3.Text = "0" : f.p4.Text = "2"
                                         f.t1.Text = "7" : f.t2.Text = "3" : f.t3.Text = "2"
                                         ' The eight one-digit date boxes, in the order two day,
                                         ' two month, four year.
                                         Dim d() As TextBox = {f.d1, f.d2, f.m1, f.m2, f.y1, f.y2, f.y3, f.y4}
                                         For i = 0 To 7
                                             ' Character i of the eight-character ddMMyyyy text
                                             ' goes into box i.
                                             d(i).Text = td.ToString("ddMMyyyy").Substring(i, 1)
                                         Next
                                         f.s1.Text = "1" : f.s2.Text = "1"
                                         f.cname.Text = "dev sharma" : f.s.Text = "M"
                                         f.cmode.Text = "CASH" : f.famount.Text = "500"
                                         f.lclass.Text = "11" : f.lmark.Text = "91"
                                         ' Called before the save click, which is the step that
                                         ' prints.
                                         RegFormTests.CancelPrintDialogs()
                                         f.Button1.PerformClick()
                                     End Sub)
        ' Programme code, "04", centre code, test date as ddMMyy, and the sequence 4 + 1 padded to
        ' "0005".
        Dim regno As String = "7302" & "04" & "732" & td.ToString("ddMMyy") & "0005"
        Assert.True(boxes.Count = 0, String.Join(" | ", boxes))
        Assert.Equal("Dev Sharma", Sql("select candidatename from registration where regno=@p0", regno))
        ' The answers row is found through the registration's field2 matching usauniv's uno;
        ' mark11 should hold the 91 typed into lmark.
        Assert.Equal("91", Sql("select u.mark11 from usauniv u join registration r on r.field2 = u.uno where r.regno=@p0", regno))
        ' The reference number follows the centre's last one.
        Assert.Equal("05" & sess & "00042", Sql("select field5 from registration where regno=@p0", regno))
    End Sub
End Class
