Imports Xunit

' Transfer (transmenuc), the online update requests (webedit) and their review (webedit1), each
' opened from Form1's menu after the login, on rows the test puts in.
Public Class TransferAndOnlineUpdateTests

    Private Shared Function Sql(ByVal text As String, ByVal ParamArray values() As Object) As Object
        Return TestDb.Sql("sovereign", text, values)
    End Function

    ' Raises a batch transfer request of the enrollment to batch B56, approves it with the given
    ' change to the request row, and finalises it; gives the message boxes.
    Private Shared Function FinaliseBatchTransfer(ByVal eno As String, ByVal approve As String) As List(Of String)
        Sql("delete from eexportqq where enrollmentno=@p0", eno)
        Sql("delete from enrollments where enrollmentno=@p0", eno)
        Sql("delete from ptransfers where enrollmentno=@p0", eno)
        Sql("insert into eexportqq (enrollmentno, feeplancode, cstudycentre, cprogram, admissionbatch, candidatename) values (@p0, 'FP1', '11', 'JE16', 'B1', 'ANIL ROY')", eno)
        Sql("insert into enrollments (enrollmentno, feeplancode, enrollcentre, cstudycentre, cprogram, admissionbatch) values (@p0, 'FP1', '11', '11', 'JE16', 'B1')", eno)
        Return LoginTests.RunUi(Sub()
                                    LoginTests.Login("13983", "reg2010")
                                    MSSQL.My.MyProject.Forms.Form1.mnuEnrollmentTransfer.PerformClick()
                                    Dim s = MSSQL.My.MyProject.Forms.transmenuc
                                    s.teno.Text = eno
                                    s.Button4.PerformClick()
                                    s.cmbstudy.Text = "DEL 11"
                                    s.cmbprog.Text = "JEE 2Y JE16"
                                    s.Cmbplan.Text = "FP1"
                                    s.cmbbatch.Text = "B56"
                                    s.Button8.PerformClick()
                                    Sql("update ptransfers set valid='3', approvedby='HEAD'" & approve & " where enrollmentno=@p0", eno)
                                    s.Button4.PerformClick()
                                    s.Button5.PerformClick()
                                End Sub)
    End Function

    ' A batch name used in two years: the enrollment takes the schedule of its own year's batch
    ' (characters 7-9 of the number, 185 here), not the first one of that name.
    <Fact>
    Public Sub AdmissionBatchTransferTakesTheBatchOfTheEnrollmentsYear()
        Const Eno = "JE16111856001"
        Sql("delete from adminbatches where batchname='B56'")
        Sql("insert into adminbatches (eno, batchname, centrecode, programcode, years, reportvenue) values ('', 'B56', '11', 'JE16', '175', 'Hall 17'), ('', 'B56', '11', 'JE16', '185', 'Hall 18')")
        Dim boxes = FinaliseBatchTransfer(Eno, "")
        Assert.Equal({"Request raised for batch transfer", "Transfer before bill is finalised. Now goto Enrollments menu and Redo this enrollment."}, boxes.ToArray())
        Assert.Equal("B56|Hall 18", CStr(Sql("select concat(admissionbatch, '|', reportvenue) from enrollments where enrollmentno=@p0", Eno)))
    End Sub

    ' An approved batch transfer whose request holds no new fee plan is finalised.
    <Fact>
    Public Sub BatchTransferWithNoNewFeePlanIsFinalised()
        Const Eno = "JE16111856002"
        Sql("delete from adminbatches where batchname='B56'")
        Sql("insert into adminbatches (eno, batchname, centrecode, programcode, years, reportvenue) values ('', 'B56', '11', 'JE16', '185', 'Hall 18')")
        Dim boxes = FinaliseBatchTransfer(Eno, ", newfeeplan=null")
        Assert.Equal({"Request raised for batch transfer", "Transfer before bill is finalised. Now goto Enrollments menu and Redo this enrollment."}, boxes.ToArray())
        Assert.Equal("B56|FP1", CStr(Sql("select concat(admissionbatch, '|', feeplancode) from enrollments where enrollmentno=@p0", Eno)))
    End Sub

    ' Proceed on an enrollment that eexportqq does not hold, after another one was shown, shows
    ' none of the other one's details: the labels read "Not Available", as before any Proceed.
    <Fact>
    Public Sub TransferShowsNoDetailsOfTheEnrollmentBefore()
        Sql("delete from eexportqq where enrollmentno in ('JE16111856003', 'JE16111856004')")
        Sql("delete from enrollments where enrollmentno in ('JE16111856003', 'JE16111856004')")
        Sql("insert into eexportqq (enrollmentno, feeplancode, cstudycentre, cprogram, candidatename) values ('JE16111856003', 'FP1', '11', 'JE16', 'ANIL ROY')")
        Sql("insert into enrollments (enrollmentno, cstudycentre) values ('JE16111856003', '11'), ('JE16111856004', '11')")
        Dim name As String = Nothing, plan As String = Nothing
        LoginTests.RunUi(Sub()
                             LoginTests.Login("13983", "reg2010")
                             MSSQL.My.MyProject.Forms.Form1.mnuEnrollmentTransfer.PerformClick()
                             Dim s = MSSQL.My.MyProject.Forms.transmenuc
                             s.teno.Text = "JE16111856003"
                             s.Button4.PerformClick()
                             Assert.Equal("ANIL ROY", s.Label28.Text)
                             s.teno.Text = "JE16111856004"
                             s.Button4.PerformClick()
                             name = s.Label28.Text
                             plan = s.loldfeeplan.Text
                         End Sub)
        Assert.Equal("Not Available", name)
        Assert.Equal("Not Available", plan)
    End Sub

    ' Online Update Requests: the request's student and father names both match the record, and
    ' the summary names them apart.
    <Fact>
    Public Sub OnlineUpdateRequestSummaryNamesTheMatchingFieldsApart()
        Sql("delete from studentid where studid='77561'")
        Sql("insert into studentid (studid, candidatename, fathername) values ('77561', 'Uma Das', 'Raj Das')")
        Sql("delete from registration where regno='7701041103012677561'")
        Sql("insert into registration (regno, sid, live) values ('7701041103012677561', '77561', 1)")
        TestDb.Sql("coachingdb", "delete from fiitonlinetab")
        TestDb.Sql("coachingdb", "insert into fiitonlinetab (rno, candidatename, fathername, rownum1, centrecode) values ('7701041103012677561', 'Uma Das', 'Raj Das', 1, '11')")
        Dim summary As String = Nothing
        LoginTests.RunUi(Sub()
                             LoginTests.Login("13983", "reg2010")
                             MSSQL.My.MyProject.Forms.Form1.mnuEnrollmentOnlineUpdateRequests.PerformClick()
                             Dim w = MSSQL.My.MyProject.Forms.webedit
                             w.Button2.PerformClick()
                             Assert.Equal("77561", w.lsid.Text)
                             summary = w.lsuggest.Text
                         End Sub)
        Assert.Equal("Student Name, Father Name Matches", summary)
    End Sub

    ' Online Update Requests (Review): the record of a student with no birth date recorded is shown.
    <Fact>
    Public Sub OnlineUpdateReviewShowsAStudentWithNoBirthDate()
        Sql("delete from studentid where studid='56101'")
        Sql("insert into studentid (studid, candidatename) values ('56101', 'Neha Sen')")
        Sql("delete from studentdata where enrollmentno='E561010000001'")
        Sql("insert into studentdata (studid, enrollmentno, candidatename) values ('56101', 'E561010000001', 'Neha Sen')")
        TestDb.Sql("coachingdb", "delete from fiitonlinetab where status is null")
        TestDb.Sql("coachingdb", "insert into fiitonlinetab (rno, candidatename, centrecode, rownum1) values ('E561010000001', 'Neha Sen', '11', 1)")
        Dim shown As String = Nothing
        LoginTests.RunUi(Sub()
                             LoginTests.Login("13983", "reg2010")
                             MSSQL.My.MyProject.Forms.Form1.mnuEnrollmentOnlineUpdateRequestsReview.PerformClick()
                             Dim w = MSSQL.My.MyProject.Forms.webedit1
                             w.Button2.PerformClick()
                             shown = String.Join("|", w.lsid.Text, w.tsname.Text, w.tdob.Text)
                         End Sub)
        Assert.Equal("56101|Neha Sen|", shown)
    End Sub

    ' Online Update Requests (Review) steps through the students of the requests, one or more a
    ' student: Prev goes back a student, and Last goes to the last one, from which Prev and Next step.
    <Fact>
    Public Sub OnlineUpdateReviewStepsBackAndFromTheLastStudent()
        Sql("delete from studentid where studid in ('56201', '56202', '56203')")
        Sql("insert into studentid (studid, candidatename, dateofbirth) values ('56201', 'Asha A', '2008-01-01'), ('56202', 'Binu B', '2008-01-02'), ('56203', 'Chitra C', '2008-01-03')")
        Sql("delete from studentdata where enrollmentno in ('E562010000001', 'E562020000001', 'E562030000001')")
        Sql("insert into studentdata (studid, enrollmentno, candidatename) values ('56201', 'E562010000001', 'Asha A'), ('56202', 'E562020000001', 'Binu B'), ('56203', 'E562030000001', 'Chitra C')")
        TestDb.Sql("coachingdb", "delete from fiitonlinetab where status is null")
        TestDb.Sql("coachingdb", "insert into fiitonlinetab (rno, candidatename, centrecode, rownum1) values ('E562010000001', 'Asha A', '11', 1), " &
                   "('E562020000001', 'Binu B', '11', 1), ('E562020000001', 'Binu B', '11', 2), ('E562020000001', 'Binu B', '11', 3), ('E562030000001', 'Chitra C', '11', 1), ('E562030000001', 'Chitra C', '11', 2)")
        Dim seen As New List(Of String)
        LoginTests.RunUi(Sub()
                             LoginTests.Login("13983", "reg2010")
                             MSSQL.My.MyProject.Forms.Form1.mnuEnrollmentOnlineUpdateRequestsReview.PerformClick()
                             Dim w = MSSQL.My.MyProject.Forms.webedit1
                             For Each b In {w.Button2, w.Button4, w.Button4, w.Button3, w.Button3, w.Button5, w.Button3, w.Button4}
                                 b.PerformClick()
                                 seen.Add(w.lsid.Text)
                             Next
                         End Sub)
        Assert.Equal({"56201", "56202", "56203", "56202", "56201", "56203", "56202", "56203"}, seen.ToArray())
    End Sub
End Class
