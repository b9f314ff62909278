Imports Xunit

' Jobs of 010 on these objects of db/ (pfeedues, eschedule, Agent's
' registration, fiitonlinetab's columns 57-64, insertduesm, insidschedule's date), each from Form1's menu.
Public Class FeeObjectsTests

    Private Shared Function Sql(ByVal text As String, ByVal ParamArray values() As Object) As Object
        Return TestDb.Sql("sovereign", text, values)
    End Function

    ' Online Update Requests (Review): First shows the enrolment's request with its teachers, batch,
    ' study centre and programme (columns 53, 57-64); Mark as invalid takes it off the queue.
    <Fact>
    Public Sub OnlineUpdateReviewFirstShowsTheRequest()
        Sql("delete from studentid where studid='30101'")
        Sql("insert into studentid (studid, candidatename, dateofbirth) values ('30101', 'Neha Jain', '2008-02-03')")
        Sql("delete from studentdata where enrollmentno='E301010000001'")
        Sql("insert into studentdata (studid, enrollmentno, candidatename) values ('30101', 'E301010000001', 'Neha Jain')")
        ' Only requests whose status is null are removed, so the row inserted next, with rownum1
        ' 1, is the only request in the queue that Button2 can show.
        TestDb.Sql("coachingdb", "delete from fiitonlinetab where status is null")
        TestDb.Sql("coachingdb", "insert into fiitonlinetab (rno, candidatename, centrecode, phyteacher, principal, rownum1, batchcode, programcode) values ('E301010000001', 'Neha Jain', '11', 'Mr Rao', 'Ms Iyer', 1, 'B30', 'JE16')")
        Dim boxes = LoginTests.RunUi(Sub()
                                         LoginTests.Login("13983", "reg2010")
                                         MSSQL.My.MyProject.Forms.Form1.mnuEnrollmentOnlineUpdateRequestsReview.PerformClick()
                                         Dim w = MSSQL.My.MyProject.Forms.webedit1
                                         w.Button2.PerformClick()
                                         ' Joining the six fields with '|' lets one assertion
                                         ' check the student id, found through studentdata and
                                         ' studentid, together with the five fields of the
                                         ' request.
                                         Assert.Equal("30101|Mr Rao|Ms Iyer|B30|11|JE16", String.Join("|", w.lsid.Text, w.ntpt.Text, w.ntpr.Text, w.ntbcode.Text, w.ntstudy.Text, w.ntprog.Text))
                                         ' Marking the last request invalid leaves an empty queue.
                                         w.Button1.PerformClick()
                                         Assert.Equal("Total Records Remaining - 0", w.ltot.Text)
                                     End Sub)
        Assert.Contains("Made it as Invalid Request.", boxes)
    End Sub

    ' Edit Registration's Save writes the registration in sovereign and in Agent, a name with a quote
    ' in it as typed, and the program goes on.
    <Fact>
    Public Sub EditRegistrationSaveWritesBothCopies()
        Const regno As String = "1001041010101263010"
        Sql("delete from registration where regno=@p0", regno)
        ' The same registration is stored in both sovereign and agent under the same name, so Save
        ' has two copies to update.
        Sql("insert into registration (regno, candidatename, testcentre, live) values (@p0, 'Ravi Kumar', '101', 1)", regno)
        TestDb.Sql("agent", "delete from registration where regno=@p0", regno)
        TestDb.Sql("agent", "insert into registration (regno, candidatename) values (@p0, 'Ravi Kumar')", regno)
        ' The last reference number of centre 5 this session (April to March): a code 1 to 9 numbers
        ' in ten digits here.
        Dim sess As String = TestDb.Session()
        ' Every field5 starting with 5 is removed and a single reference ending 00041 is stored
        ' for this session. That makes it centre 5's last reference, and the next one is expected
        ' to end 00042.
        Sql("delete from registration where field5 like '5%'")
        Sql("insert into registration (regno, field5) values ('RE3010X', @p0)", "5" & sess & "00041")
        LoginTests.RunUi(Sub()
                             LoginTests.Login("13983", "reg2010")
                             ' DEFAULTRCCODE is set to "5", the centre whose last reference number
                             ' the form reads.
                             MSSQL.modGlob.DEFAULTRCCODE = "5"
                             MSSQL.My.MyProject.Forms.Form1.mnuRegistrationEditRegistration.PerformClick()
                             Dim r = MSSQL.My.MyProject.Forms.RegEditN
                             r.prno.Text = regno
                             ' The name is typed in lower case with a quote. The expected stored
                             ' form capitalises the first letter of each word and keeps the quote,
                             ' so "o'brien" becomes "O'brien".
                             r.cname.Text = "ravi o'brien singh"
                             r.Button11.PerformClick()
                             ' Form1 is still visible after Save, which shows the program went on
                             ' running.
                             Assert.True(MSSQL.My.MyProject.Forms.Form1.Visible)
                         End Sub)
        Assert.Equal("Ravi O'brien Singh", Sql("select candidatename from registration where regno=@p0", regno))
        Assert.Equal("Ravi O'brien Singh", TestDb.Sql("agent", "select candidatename from registration where regno=@p0", regno))
        ' The reference number follows the centre's last one.
        Assert.Equal("5" & sess & "00042", Sql("select field5 from registration where regno=@p0", regno))
    End Sub

    ' Transfer's Cancel Request takes the waiting request and its pending dues away; an earlier
    ' transfer, finalised and raised by someone else, stays.
    <Fact>
    Public Sub TransferCancelRequestDeletesTheRequestAndItsDues()
        Const eno As String = "30E0001"
        Sql("delete from ptransfers where enrollmentno=@p0", eno)
        Sql("delete from eexportqq where enrollmentno=@p0", eno)
        Sql("insert into eexportqq (enrollmentno, feeplancode, cstudycentre, cprogram, candidatename) values (@p0, 'FP1', '11', 'JE16', 'MEERA')", eno)
        Sql("delete from enrollments where enrollmentno=@p0", eno)
        Sql("insert into enrollments (enrollmentno, feeplancode, cstudycentre, cprogram) values (@p0, 'FP1', '11', 'JE16')", eno)
        ' The first transfer is finalised and raised by another user. The second is waiting and
        ' raised by an id that begins with the login's 13983, and it is the request Cancel must
        ' remove.
        Sql("insert into ptransfers (enrollmentno, raisedby, status, valid, finalised) values (@p0, '20001-OTHER', 'W', '3', 1)", eno)
        Sql("insert into ptransfers (enrollmentno, raisedby, status, valid) values (@p0, '13983-ADMIN', 'W', '1')", eno)
        ' The request's pending dues are placed in both pfeedues tables, one row each.
        For Each t In {"pfeedues", "pfeedues1"}
            Sql("delete from " & t & " where eno=@p0", eno)
            Sql("insert into " & t & " (eno, feehead, amt) values (@p0, 'TF', 1000)", eno)
        Next
        Dim boxes = LoginTests.RunUi(Sub()
                                         LoginTests.Login("13983", "reg2010")
                                         MSSQL.My.MyProject.Forms.Form1.mnuEnrollmentTransfer.PerformClick()
                                         Dim s = MSSQL.My.MyProject.Forms.transmenuc
                                         s.teno.Text = eno
                                         s.Button4.PerformClick()
                                         s.Button12.PerformClick()
                                     End Sub, answerYes:=True)
        Assert.Equal({"Do you really want to cancel the Transfer request.", "Successfully Cancelled."}, boxes.ToArray())
        ' The counts of unfinalised transfers and of rows in both due tables are added into one
        ' number, which must be 0.
        Assert.Equal(0L, CLng(Sql("select (select count(*) from ptransfers where enrollmentno=@p0 and finalised=0) + (select count(*) from pfeedues where eno=@p0) + (select count(*) from pfeedues1 where eno=@p0)", eno)))
        ' A single raisedby is read back, and it must be the other user's, finalised transfer.
        Assert.Equal("20001-OTHER", Sql("select raisedby from ptransfers where enrollmentno=@p0", eno))
    End Sub

    ' SMS Credit Mgmt.'s View ESchedule finds the schedule; Save sets its open-till date.
    <Fact>
    Public Sub EScheduleOpenTillIsSaved()
        Sql("delete from eschedule where centrecode='30'")
        Sql("insert into eschedule (centrecode, programcode, years, opentill) values ('30', 'JE30', '2026', '2026-05-01')")
        Dim boxes = LoginTests.RunUi(Sub()
                                         LoginTests.Login("13983", "reg2010")
                                         MSSQL.My.MyProject.Forms.Form1.mnuEScheduleSmsCreditMgmt.PerformClick()
                                         Dim s = MSSQL.My.MyProject.Forms.sms
                                         s.TextBox2.Text = "30"
                                         s.TextBox3.Text = "JE30"
                                         s.TextBox4.Text = "2026"
                                         s.Button2.PerformClick()
                                         ' After Button2 finds the schedule, the centre field is
                                         ' locked.
                                         Assert.False(s.TextBox2.Enabled)
                                         s.TextBox5.Text = "2026-06-30"
                                         s.Button3.PerformClick()
                                     End Sub)
        Assert.Equal({"Completed."}, boxes.ToArray())
        ' The stored value is converted with CDate and formatted before comparing, so the check
        ' does not depend on how the date column is returned.
        Assert.Equal("2026-06-30", CDate(Sql("select opentill from eschedule where centrecode='30'")).ToString("yyyy-MM-dd"))
    End Sub

    ' Fee Dues and Collection: two instruments of one centre, kind and day are numbered 0001 and 0002.
    <Fact>
    Public Sub InstrumentsOfOneDayGetTheNextNumbers()
        Const Eno = "30F0011160001"
        FeesTests.DueOf(Eno)
        Sql("insert into feedues (eno, scholtype, feehead, amt, st, duedate, mode, feecategory, favour, refundable) values (@p0, 'Course', 'TF', 500, 18, @p1, 'DD', 'Course Fee', 'SOLRENOR Limited', '')", Eno, Today.AddDays(30).ToString("yyyy-MM-dd"))
        ' The instruments are dated yesterday. Yesterday's insidschedule rows for centre 11 are
        ' removed so that numbering starts again from 0001.
        Dim day = Today.AddDays(-1)
        Sql("delete from insidschedule where centrecode='11' and insdate=@p0", day)
        Dim boxes = LoginTests.RunUi(Sub()
                             LoginTests.Login("13983", "reg2010")
                             Dim s = FeesTests.FeeDues(Eno)
                             s.Button6.PerformClick()
                             For i = 0 To 1
                                 ' Each amount is copied from column 1 of the same row, so each
                                 ' instrument pays exactly the sum that row shows.
                                 s.dgdetails1.Item(5, i).Value = CStr(s.dgdetails1.Item(1, i).Value)
                                 s.dgdetails1.Item(7, i).Value = day.ToString("yyyy-MM-dd")
                                 ' The numbers 300000 and 300001 keep the two instruments
                                 ' distinct.
                                 s.dgdetails1.Item(8, i).Value = "30000" & i
                                 s.dgdetails1.Item(9, i).Value = "BANK 16"
                             Next
                             s.Button7.PerformClick()
                         End Sub)
        Assert.Contains("Finalised.", boxes)
        Dim d = day.ToString("yyyyMMdd")
        ' Both ids share centre 11, CF and yesterday as yyyyMMdd, followed by a space and a
        ' four-digit counter. group_concat with distinct and an order gives "… 0001|… 0002" only
        ' if both numbers were issued once each.
        Assert.Equal("11/CF/" & d & "/ 0001|11/CF/" & d & "/ 0002", Sql("select group_concat(distinct instrumentid order by instrumentid separator '|') from payments where enrollmentno=@p0", Eno))
    End Sub

    ' Fee Dues and Collection's Excess to Admin: the amount asked for becomes a due of the ticked
    ' instrument's category and favour, shown among the dues.
    <Fact>
    Public Sub ExcessToAdminAddsTheDue()
        Const Eno = "30X0011160001"
        FeesTests.DueOf(Eno)
        LoginTests.RunUi(Sub()
                             LoginTests.Login("13983", "reg2010")
                             Dim s = FeesTests.FeeDues(Eno)
                             s.dgdetails.Item(0, 0).Value = True
                             ' This timer answers every "Please enter the Amount" box with 200,
                             ' and it is stopped right after Button8.
                             Dim answer As New Timer With {.Interval = 100}
                             AddHandler answer.Tick, Sub()
                                                         For Each f In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Text = "Please enter the Amount").ToList()
                                                             f.Controls.OfType(Of TextBox).First().Text = "200"
                                                             f.Controls.OfType(Of Button).First(Function(b) b.DialogResult = DialogResult.OK).PerformClick()
                                                         Next
                                                     End Sub
                             answer.Start()
                             s.Button8.PerformClick()
                             answer.Stop()
                             Assert.Equal(2, s.dgdetails.RowCount)
                         End Sub)
        ' The new due is found by scholtype 'Excess Payment'. It carries feehead TF and the favour
        ' of the ticked row, and its amount comes back with two decimals, as 200.00.
        Assert.Equal("TF|200.00|SOLRENOR Limited", Sql("select concat_ws('|', feehead, amt, favour) from feedues where eno=@p0 and scholtype='Excess Payment'", Eno))
    End Sub
End Class
