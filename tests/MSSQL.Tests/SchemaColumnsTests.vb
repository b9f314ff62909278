Imports Xunit

' The jobs on the columns the code reads that the tables lacked, and on enrollments' column
' order, each from Form1's menu after the login, on rows the test puts in.
Public Class SchemaColumnsTests

    Private Shared Function Sql(ByVal text As String, ByVal ParamArray values() As Object) As Object
        Return TestDb.Sql("sovereign", text, values)
    End Function

    ' Test Schedules > Insert Message: leaving the test date lists the short names of its test centres.
    <Fact>
    Public Sub InsertMessageListsTheTestCentresOfTheDate()
        Dim td = Today.AddDays(37)
        Sql("delete from testcentres where testcentrecode='371'")
        Sql("delete from schedules where testcentrecode='371'")
        Sql("insert into testcentres (testcentrecode, testcentrename, shortname, controlcentre) values ('371', 'Test Centre 37', 'TC37', '11')")
        Sql("insert into schedules (programcode, testcentrecode, testdate) values ('3701', '371', @p0)", td)
        LoginTests.RunUi(Sub()
                             LoginTests.Login("13983", "reg2010")
                             MSSQL.My.MyProject.Forms.Form1.mnuTestSchedulesInsertMessage.PerformClick()
                             Dim s = MSSQL.My.MyProject.Forms.sendsched
                             s.cmbtdate.Text = td.ToString("yyyy-MM-dd")
                             MassRegistrationTests.Raise(s.cmbtdate, "OnLostFocus")
                             Assert.Equal({"TC37"}, s.cmbtest.Items.Cast(Of Object).Select(Function(i) i.ToString()).ToArray())
                         End Sub)
    End Sub

    ' Registration Screen (Quick): a known school of the PIN gives its id and locks its address.
    <Fact>
    Public Sub RegistrationScreenSchoolGivesItsIdAndLocksTheAddress()
        Sql("delete from schools where schoolpin=110037")
        Sql("insert into schools (id, schoolname, schoolpin) values (37, 'School 37', 110037)")
        LoginTests.RunUi(Sub()
                             LoginTests.Login("13983", "reg2010")
                             MSSQL.My.MyProject.Forms.Form1.mnuRegistrationRegistrationScreen.PerformClick()
                             Dim q = MSSQL.My.MyProject.Forms.Quick
                             q.txtSchpin.Text = "110037"
                             MassRegistrationTests.Raise(q.txtSchpin, "OnLostFocus")
                             q.cmbSchool.Text = CStr(q.cmbSchool.Items(0))
                             MassRegistrationTests.Raise(q.cmbSchool, "OnLostFocus")
                             Assert.Equal("37", q.txtSchid.Text)
                             Assert.False(q.txtSchadd1.Enabled)
                         End Sub)
    End Sub

    ' Fee Dues and Collection of a receipted enrollment lists its payments (the view its openers other
    ' than SMS Credit Mgmt.'s Edit DuesM give: that one opens the dues for collection); the reprint
    ' (Button9) shows the enrollment's date and receipts.
    <Fact>
    Public Sub EnrollmentReprintShowsTheEnrollmentDate()
        Const Eno = "16D0111600037"
        Sql("delete from payments where enrollmentno=@p0", Eno)
        Sql("delete from enrollments where enrollmentno=@p0", Eno)
        Sql("insert into enrollments (enrollmentno, enrollmentdate) values (@p0, '2024-02-03')", Eno)
        Sql("insert into payments (instrumentid, enrollmentno, receiptno) values ('I37', @p0, 'R37/1')", Eno)
        LoginTests.RunUi(Sub()
                             LoginTests.Login("13983", "reg2010")
                             Dim s = MSSQL.My.MyProject.Forms.enrollment3
                             s.Label6.Text = Eno
                             s.Show()
                             s.Button9.PerformClick()
                             Dim r = MSSQL.My.MyProject.Forms.reprintbill
                             Assert.Equal(New Date(2024, 2, 3).ToString(), r.enroldate.Text)
                             Assert.Equal({"R37/1"}, r.creceiptno.Items.Cast(Of Object).Select(Function(i) i.ToString()).ToArray())
                         End Sub)
    End Sub

    ' Transfer: an approved change of admission batch is finalised; the enrollment takes the batch and
    ' the new batch's commencement, report and induction.
    <Fact>
    Public Sub TransferOfTheAdmissionBatchIsFinalised()
        Const Eno = "JE16111900037"
        Sql("delete from eexportqq where enrollmentno=@p0", Eno)
        Sql("delete from enrollments where enrollmentno=@p0", Eno)
        Sql("delete from ptransfers where enrollmentno=@p0", Eno)
        Sql("delete from adminbatches where batchname='B37'")
        Sql("insert into eexportqq (enrollmentno, feeplancode, cstudycentre, cprogram, admissionbatch, candidatename) values (@p0, 'FP1', '11', 'JE16', 'B1', 'ANIL ROY')", Eno)
        Sql("insert into enrollments (enrollmentno, feeplancode, enrollcentre, cstudycentre, cprogram, admissionbatch) values (@p0, 'FP1', '11', '11', 'JE16', 'B1')", Eno)
        Sql("insert into adminbatches (eno, batchname, centrecode, programcode, years, commencedate, reportvenue, inductiondate, inductionvenue, inductiontime, reporttime) " &
            "values ('', 'B37', '11', 'JE16', '19', '2019-06-03', 'Hall 37', '2019-06-01', 'Auditorium 37', '10:00', '09:30')")
        Dim boxes = LoginTests.RunUi(Sub()
                                         LoginTests.Login("13983", "reg2010")
                                         MSSQL.My.MyProject.Forms.Form1.mnuEnrollmentTransfer.PerformClick()
                                         Dim s = MSSQL.My.MyProject.Forms.transmenuc
                                         s.teno.Text = Eno
                                         s.Button4.PerformClick()
                                         s.cmbstudy.Text = "DEL 11"
                                         s.cmbprog.Text = "JEE 2Y JE16"
                                         s.Cmbplan.Text = "FP1"
                                         s.cmbbatch.Text = "B37"
                                         s.Button8.PerformClick()
                                         Sql("update ptransfers set valid='3', approvedby='HEAD' where enrollmentno=@p0", Eno)
                                         s.Button4.PerformClick()
                                         s.Button5.PerformClick()
                                     End Sub)
        Assert.Equal({"Request raised for batch transfer", "Transfer before bill is finalised. Now goto Enrollments menu and Redo this enrollment."}, boxes.ToArray())
        Assert.Equal("B37|Hall 37|09:30|2019-06-01|Auditorium 37", CStr(Sql("select concat(admissionbatch, '|', reportvenue, '|', reporttime, '|', date(inductiondate), '|', inductionvenue) from enrollments where enrollmentno=@p0", Eno)))
    End Sub
End Class
