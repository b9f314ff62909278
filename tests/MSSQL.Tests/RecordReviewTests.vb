Imports System.Data.SqlClient
Imports Xunit

' The record reviews of 010: Check Old Record, Enquiry, Edit Student and the online
' update requests, each opened from Form1's menu after the login, on rows the test puts in.
Public Class RecordReviewTests

    Private Shared Function Sql(ByVal text As String, ByVal ParamArray values() As Object) As Object
        Return TestDb.Sql("sovereign", text, values)
    End Function

    <Fact>
    Public Sub OnlineUpdateRequestsMoveToTheRequestAndShowItBesideTheRecord()
        ' The SID 77301 and the registration number ending in 77301 tie the student, the
        ' registration and the online request together. Deleting before inserting lets the test
        ' run again on the same database without duplicate rows.
        Sql("delete from studentid where studid='77301'")
        Sql("insert into studentid (studid, candidatename, candidatemobile) values ('77301', 'Uma Das', '900')")
        Sql("delete from registration where regno='7701041103012677301'")
        Sql("insert into registration (regno, sid, live) values ('7701041103012677301', '77301', 1)")
        ' The request queue is in a second database, coachingdb, so it goes through TestDb.Sql
        ' directly. Every rno starting with 77 is removed, which leaves this row as the only one
        ' of these requests waiting for the screen.
        TestDb.Sql("coachingdb", "delete from fiitonlinetab where rno like '77%'")
        ' The request carries a new mobile (9811100001) and city (Pune), while the stored mobile
        ' is 900. That lets the screen's stored side and requested side be told apart in the
        ' asserts.
        TestDb.Sql("coachingdb", "insert into fiitonlinetab (rno, candidatename, candidatemobile, mailingcity, rownum1, centrecode) values ('7701041103012677301', 'Uma Das', '9811100001', 'Pune', 1, '11')")
        ' The login and all form work run inside LoginTests.RunUi. The forms are reached through
        ' My.Forms default instances, so the form a menu click opened is the same object the test
        ' then reads.
        LoginTests.RunUi(Sub()
                             LoginTests.Login("13983", "reg2010")
                             MSSQL.My.MyProject.Forms.Form1.mnuEnrollmentOnlineUpdateRequests.PerformClick()
                             Dim w = MSSQL.My.MyProject.Forms.webedit
                             ' Button5 brings up the queued request. The asserts then read the
                             ' stored side (lsid, tsmo) and the requested side (ntsmo, ntmc) of
                             ' the same student.
                             w.Button5.PerformClick()
                             Assert.Equal("77301", w.lsid.Text)
                             Assert.Equal("900", w.tsmo.Text)
                             Assert.Equal("9811100001", w.ntsmo.Text)
                             Assert.Equal("Pune", w.ntmc.Text)
                         End Sub)
    End Sub

    ' Check Old Record lists each registration of the centre without a SID beside the server's
    ' records of the same name and birth date or mobile: Yes gives it that record's SID, No a new
    ' one, Skip leaves it without one and off the list.
    <Fact>
    Public Sub CheckOldRecordCopiesAssignsOrSkipsTheStudentId()
        ' Rows named Rina Nair are cleared too, because the No answer below creates a new
        ' studentid row under that name, and each run should start without one.
        Sql("delete from studentid where studid='77311' or candidatename in ('Rina Nair')")
        ' This is the one server record: Ravi Nair, 2005-01-01, mobile 9877731100. Of the three
        ' registrations below, the first matches it by name and birth date with an empty mobile,
        ' and the second and third match it by mobile only.
        Sql("insert into studentid (studid, candidatename, dateofbirth, candidatemobile) values ('77311', 'Ravi Nair', '2005-01-01', '9877731100')")
        ' The like pattern covers the three registrations ending in 1, 2 and 3.
        Sql("delete from registration where regno like '773110000000000%'")
        ' None of the three rows sets sid, so all three start without one, and regcentre '11' is
        ' the centre they are entered under.
        Sql("insert into registration (regno, candidatename, dateofbirth, candidatemobile, regcentre) values " &
            "('7731100000000001', 'Ravi Nair', '2005-01-01', '', '11'), ('7731100000000002', 'Rina Nair', '2004-02-02', '9877731100', '11'), " &
            "('7731100000000003', 'Ravi N', '2004-03-03', '9877731100', '11')")
        LoginTests.RunUi(Sub()
                             LoginTests.Login("13983", "reg2010")
                             MSSQL.My.MyProject.Forms.Form1.mnuRegistrationCheckOldRecord.PerformClick()
                             Dim w = MSSQL.My.MyProject.Forms.oldcheck
                             ' pick starts the list with Button2 and steps on with Button4, up to
                             ' 50 times, until the pair it wants is on screen. The two asserts
                             ' fail the test if that pair never came up within the 50 steps.
                             Dim pick = Sub(name As String)
                                            w.Button2.PerformClick()
                                            For k = 1 To 50
                                                ' Both sides are checked because the list pairs each
                                                ' registration with a server record. Stopping on the
                                                ' new name alone could land on a pairing with some
                                                ' other record.
                                                If w.ntsname.Text = name And w.tsname.Text = "Ravi Nair" Then Exit For
                                                w.Button4.PerformClick()
                                            Next
                                            Assert.Equal(name, w.ntsname.Text)
                                            Assert.Equal("Ravi Nair", w.tsname.Text)
                                        End Sub
                             ' Ravi Nair is answered with Button7. The database checks at the end
                             ' expect registration 7731100000000001 to hold SID 77311 afterwards.
                             pick("Ravi Nair")
                             w.Button7.PerformClick()
                             pick("Rina Nair")
                             ' Button1 gives Rina Nair a new SID. The checks at the end expect it
                             ' to differ from 77311 and to have a studentid row carrying her name.
                             w.Button1.PerformClick()
                             pick("Ravi N")
                             ' Button6 skips Ravi N. The loop then restarts the list and walks it
                             ' 50 times, failing if Ravi N ever shows on the new side again.
                             w.Button6.PerformClick()
                             w.Button2.PerformClick()
                             For k = 1 To 50
                                 Assert.NotEqual("Ravi N", w.ntsname.Text)
                                 w.Button4.PerformClick()
                             Next
                         End Sub)
        ' The answers are checked in the database only after RunUi has returned, so every write
        ' made by the screen is already done.
        Assert.Equal("77311", CStr(Sql("select sid from registration where regno='7731100000000001'")))
        Dim newsid = CStr(Sql("select sid from registration where regno='7731100000000002'"))
        Assert.NotEqual("77311", newsid)
        Assert.Equal("Rina Nair", CStr(Sql("select candidatename from studentid where studid=@p0", newsid)))
        ' A skipped registration keeps sid as NULL, which IsDBNull tells apart from an empty
        ' string.
        Assert.True(IsDBNull(Sql("select sid from registration where regno='7731100000000003'")))
    End Sub

    ' Enquiry: Found saves the enquiry with the status and number of the enrolment shown, Not Found
    ' saves it open once no record is left on screen, Update saves the enquirer's typed details.
    <Fact>
    Public Sub EnquiryFoundNotFoundAndUpdateSaveTheEnquiry()
        Sql("delete from eexportq where enrollmentno='E773210000001'")
        Sql("insert into eexportq (enrollmentno, candidatename, candidatemailid) values ('E773210000001', 'Gita Rao', 'gita77321@example.com')")
        Sql("delete from registration where regno='7732100000000001'")
        Sql("insert into registration (regno, candidatename, candidatemailid) values ('7732100000000001', 'Hari Rao', 'hari77321@example.com')")
        ' Old enquiries are cleared so that the count of Hari's open enquiries checked at the end
        ' can be exactly 1 on every run.
        Sql("delete from enquiry where emailid like '%77321@example.com'")
        Dim boxes = LoginTests.RunUi(Sub()
                                         LoginTests.Login("13983", "reg2010")
                                         MSSQL.My.MyProject.Forms.Form1.mnuRegistrationEnquiry.PerformClick()
                                         Dim q = MSSQL.My.MyProject.Forms.enquiry
                                         q.Tname.Text = "Gita Rao"
                                         q.Temail.Text = "gita77321@example.com"
                                         ' Button3 searches by the typed name and email. For Gita,
                                         ' the enrolment found fills teno, and teconfirm then
                                         ' saves it as Enrolled with that number as refno.
                                         q.Button3.PerformClick()
                                         Assert.Equal("E773210000001", q.teno.Text)
                                         q.teconfirm.PerformClick()
                                         q.Tname.Text = "Hari Rao"
                                         q.Temail.Text = "hari77321@example.com"
                                         ' The second search finds Hari's registration and shows
                                         ' its number in trno.
                                         q.Button3.PerformClick()
                                         Assert.Equal("7732100000000001", q.trno.Text)
                                         ' Button12, and then Button20 after the city is typed,
                                         ' must together leave exactly one open enquiry for Hari,
                                         ' with status NULL and city Nagpur. The later save
                                         ' therefore changes that row rather than adding a second
                                         ' one.
                                         q.Button12.PerformClick()
                                         q.tcity.Text = "Nagpur"
                                         q.Button20.PerformClick()
                                     End Sub)
        ' RunUi hands back the texts of the message boxes shown. Exactly one, from the update, is
        ' expected, so the other saves must pass without a box.
        Assert.Equal({"Updated successfully."}, boxes.ToArray())
        ' concat joins the three columns into one string, so one scalar read checks status, refno
        ' and name together. Centre '11' is part of the match.
        Assert.Equal("Enrolled|E773210000001|Gita Rao", CStr(Sql("select concat(status, '|', refno, '|', name) from enquiry where emailid='gita77321@example.com' and centre='11'")))
        Assert.Equal("Nagpur|Hari Rao|1", CStr(Sql("select concat(city, '|', name, '|', count(*)) from enquiry where emailid='hari77321@example.com' and status is null")))
    End Sub

    ' Edit Student: Find (an enrollment number), First/Prev/Next/Last over StudentID, then Save
    ' writes the record shown.
    <Fact>
    Public Sub EditStudentFindsMovesAndSavesTheRecordShown()
        ' The enrolment points at SID 77331 through enrollments, which is how a search by
        ' enrolment number reaches the studentid row.
        Sql("delete from studentid where studid='77331'")
        Sql("insert into studentid (studid, candidatename, mailingcity) values ('77331', 'Asha Roy', 'Pune')")
        Sql("delete from enrollments where enrollmentno='E773310000001'")
        Sql("insert into enrollments (enrollmentno, sid) values ('E773310000001', '77331')")
        Dim boxes = LoginTests.RunUi(Sub()
                                         LoginTests.Login("13983", "reg2010")
                                         MSSQL.My.MyProject.Forms.Form1.mnuEnrollmentEditStudent.PerformClick()
                                         Dim s = MSSQL.My.MyProject.Forms.studedit
                                         s.teno.Text = "E773310000001"
                                         ' Button1 searches the typed enrolment number. The three
                                         ' fields are joined with | so one assert checks SID, name
                                         ' and city.
                                         s.Button1.PerformClick()
                                         Assert.Equal("77331|Asha Roy|Pune", s.lsid.Text & "|" & s.tsname.Text & "|" & s.tmc.Text)
                                         ' After moves away from the record, only "not 77331" is
                                         ' asserted, because the neighbouring rows depend on
                                         ' whatever else StudentID holds. The buttons are pressed
                                         ' in the order away, back, away, back, ending on Asha
                                         ' Roy.
                                         s.Button2.PerformClick()
                                         Assert.NotEqual("77331", s.lsid.Text)
                                         s.Button5.PerformClick()
                                         Assert.Equal("77331", s.lsid.Text)
                                         s.Button3.PerformClick()
                                         Assert.NotEqual("77331", s.lsid.Text)
                                         s.Button4.PerformClick()
                                         Assert.Equal("Asha Roy", s.tsname.Text)
                                         ' Only the city is changed before Button6 saves. The
                                         ' check afterwards reads the name as well, so the save
                                         ' must write the record shown without losing its
                                         ' unchanged fields.
                                         s.tmc.Text = "Kochi"
                                         s.Button6.PerformClick()
                                     End Sub)
        Assert.Equal({"Updated successfully."}, boxes.ToArray())
        Assert.Equal("Kochi|Asha Roy", CStr(Sql("select concat(mailingcity, '|', candidatename) from studentid where studid='77331'")))
    End Sub

    ' Online Update Requests (Review): opening it applies each registration-number request to its
    ' student's record (fiittostud) and takes it off the queue.
    <Fact>
    Public Sub OnlineUpdateReviewCopiesTheRequestToTheStudentRecord()
        ' studdetailchanged is cleared as well, because the review keeps the student's old values
        ' there and the check reads the old mobile back from it.
        Sql("delete from studentid where studid='77341'")
        Sql("delete from studdetailchanged where studid='77341'")
        Sql("insert into studentid (studid, candidatename, candidatemobile, mailingcity) values ('77341', 'Kiran Das', '900', 'Agra')")
        Sql("delete from registration where regno='7701041103012677341'")
        Sql("insert into registration (regno, sid, live) values ('7701041103012677341', '77341', 1)")
        TestDb.Sql("coachingdb", "delete from fiitonlinetab where rno like '77%'")
        TestDb.Sql("coachingdb", "insert into fiitonlinetab (rno, candidatename, candidatemobile, candidatemailid, mailingcity, rownum1, centrecode) values ('7701041103012677341', '', '9811177341', 'KIRAN@Example.com', 'Surat', 1, '11')")
        LoginTests.RunUi(Sub()
                             LoginTests.Login("13983", "reg2010")
                             ' No button is pressed: opening the menu item alone applies the
                             ' waiting request.
                             MSSQL.My.MyProject.Forms.Form1.mnuEnrollmentOnlineUpdateRequestsReview.PerformClick()
                         End Sub)
        Assert.Equal("Kiran Das|9811177341|kiran@example.com|Surat", CStr(Sql("select concat(candidatename, '|', candidatemobile, '|', candidatemailid, '|', mailingcity) from studentid where studid='77341'")))
        ' The old mobile, 900, is expected in studdetailchanged, holding the value the request
        ' replaced.
        Assert.Equal("900", CStr(Sql("select candidatemobile from studdetailchanged where studid='77341'")))
        ' The request row stays in fiitonlinetab, and its status is stamped with text starting
        ' UPDATED ON.
        Assert.StartsWith("UPDATED ON", CStr(TestDb.Sql("coachingdb", "select status from fiitonlinetab where rno='7701041103012677341'")))
    End Sub

    ' Batch Change Requests: Save writes the ticked batch and centre into 011's BatchAssociation,
    ' keeps the old association in batchassociationchanged and stamps the request.
    <Fact>
    Public Sub BatchChangeRequestSaveWritesTheNewBatch()
        ' The enrolment is in programme 7101 at study centre 11, the same values as the request
        ' row's programcode and cstudy.
        Sql("delete from enrollments where enrollmentno='E773610000001'")
        Sql("insert into enrollments (enrollmentno, sid, cprogram, cstudycentre) values ('E773610000001', '77361', '7101', '11')")
        ' Every unstamped request (status NULL) is removed, not only this test's, so Button2 lands
        ' on this request.
        TestDb.Sql("TimeTable", "delete from newstuddata where status is null or eno='E773610000001'")
        TestDb.Sql("TimeTable", "delete from batchassociation where eno='E773610000001'")
        TestDb.Sql("TimeTable", "delete from batchassociationchanged where eno='E773610000001'")
        ' The request asks for batch B7 at centre 11, while the current association is B6 at 12.
        TestDb.Sql("TimeTable", "insert into newstuddata (eno, candidatename, batchcode, cstudy, programcode) values ('E773610000001', 'Lata Sen', 'B7', '11', '7101')")
        TestDb.Sql("TimeTable", "insert into batchassociation (eno, batchcode, cstudy) values ('E773610000001', 'B6', '12')")
        Dim boxes = LoginTests.RunUi(Sub()
                                         LoginTests.Login("13983", "reg2010")
                                         MSSQL.My.MyProject.Forms.Form1.mnuEnrollmentBatchChangeRequests.PerformClick()
                                         Dim w = MSSQL.My.MyProject.Forms.webedit2
                                         ' Button2 brings up the request, and tbcode shows the
                                         ' current batch B6, not the requested B7.
                                         w.Button2.PerformClick()
                                         Assert.Equal("B6", w.tbcode.Text)
                                         ' Both boxes are ticked, and the check afterwards expects
                                         ' both the batch and the centre to change, to B7|11.
                                         w.CheckBox3.Checked = True
                                         w.CheckBox4.Checked = True
                                         w.Button7.PerformClick()
                                     End Sub)
        ' This screen's message is "Updated Successfully." with a capital S, unlike the other
        ' screens here.
        Assert.Equal({"Updated Successfully."}, boxes.ToArray())
        ' The new association is the row whose enddate is NULL. The old B6|12 is expected in
        ' batchassociationchanged with changed set.
        Assert.Equal("B7|11", CStr(TestDb.Sql("TimeTable", "select concat(batchcode, '|', cstudy) from batchassociation where eno='E773610000001' and enddate is null")))
        Assert.Equal("B6|12", CStr(TestDb.Sql("TimeTable", "select concat(batchcode, '|', cstudy) from batchassociationchanged where eno='E773610000001' and changed is not null")))
        Assert.StartsWith("UPDATED ON", CStr(TestDb.Sql("TimeTable", "select status from newstuddata where eno='E773610000001'")))
    End Sub

End Class
