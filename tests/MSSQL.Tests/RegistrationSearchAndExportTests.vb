Imports Xunit

' USA University Registration (reguniv), the test-centre help (testcents), Search Enrollment
' (searcheno), Registration Number Export (rno1) and Test Result Export (testexport1), each on a
' job a user does from Form1's menu (the databases of services.sh through the SQL Server stand-in).
Public Class RegistrationSearchAndExportTests

    Private Shared Function Sql(ByVal text As String, ByVal ParamArray values() As Object) As Object
        Return TestDb.Sql("sovereign", text, values)
    End Function

    ' USA University Registration: the father's and mother's details typed in are saved with the
    ' registration's answers (usauniv).
    <Fact>
    Public Sub UsaUniversityRegistrationSavesTheParentsDetails()
        Dim td As Date = Today.AddDays(21)
        Sql("delete from schedules where programcode='7303'")
        Sql("delete from registration where regno like '7303%'")
        Sql("delete from usauniv where regno like '7303%'")
        ' Sequence 2 makes the saved number end in 0003. The fee 400 plus deposit 100 gives the
        ' 500 typed as the amount, and @p1 fills both end dates five days from today.
        Sql("insert into schedules (programcode, testcentrecode, testdate, sequence, cautiondep, testfee, plancode, typeoftest, enddate, enddate2) values ('7303', '733', @p0, 2, 100, 400, 'P1', 'OTHR', @p1, @p1)", td, Today.AddDays(5))
        Dim boxes = LoginTests.RunUi(Sub()
                                         LoginTests.Login("13983", "reg2010")
                                         MSSQL.My.MyProject.Forms.Form1.mnuRegistrationUsaUniversityRegistration.PerformClick()
                                         Dim f = MSSQL.My.MyProject.Forms.reguniv
                                         ' The digit boxes take programme 7303, test centre 733,
                                         ' the test date as ddMMyyyy and study centre 11.
                                         f.p1.Text = "7" : f.p2.Text = "3" : f.p3.Text = "0" : f.p4.Text = "3"
                                         f.t1.Text = "7" : f.t2.Text = "3" : f.t3.Text = "3"
                                         Dim d() As TextBox = {f.d1, f.d2, f.m1, f.m2, f.y1, f.y2, f.y3, f.y4}
                                         For i = 0 To 7
                                             d(i).Text = td.ToString("ddMMyyyy").Substring(i, 1)
                                         Next
                                         f.s1.Text = "1" : f.s2.Text = "1"
                                         f.cname.Text = "neha gupta" : f.s.Text = "F"
                                         f.cmode.Text = "CASH" : f.famount.Text = "500"
                                         f.lclass.Text = "11" : f.lmark.Text = "88"
                                         f.tfname.Text = "Ravi Gupta"
                                         f.tmmail.Text = "meena.gupta@example.com"
                                         ' This is called before Button1 so that it is in place
                                         ' before the press opens anything.
                                         RegFormTests.CancelPrintDialogs()
                                         f.Button1.PerformClick()
                                     End Sub)
        ' The registration number is 7303, then 04, then 733, then the test date as ddMMyy, then
        ' 0003.
        Dim regno As String = "7303" & "04" & "733" & td.ToString("ddMMyy") & "0003"
        Assert.True(boxes.Count = 0, String.Join(" | ", boxes))
        ' usauniv is reached through registration.field2 = usauniv.uno. The column name fahername
        ' is used as the table has it.
        Assert.Equal("Ravi Gupta|meena.gupta@example.com", Sql("select concat(u.fahername, '|', u.mothermail) from usauniv u join registration r on r.field2 = u.uno where r.regno=@p0", regno))
    End Sub

    ' Offline Registration's test-centre help: a click on a cell of the centre's row (not its
    ' header), then Proceed, hands the centre's code to the form.
    <Fact>
    Public Sub TestCentrePickerTakesTheRowOfAClickedCell()
        Sql("delete from testcentres where testcentrecode='794'")
        Sql("insert into testcentres (testcentrecode, testcentrename, controlcentre) values ('794', 'Cell Click Centre', '11')")
        Dim code As String = Nothing
        ' The global offline flag is saved here and put back in Finally, so whatever the run
        ' leaves in it does not carry into later tests.
        Dim wasOffline As Boolean = MSSQL.modGlob.offline
        Dim boxes As List(Of String)
        Try
            boxes = LoginTests.RunUi(Sub()
                                         LoginTests.Login("13983", "reg2010")
                                         MSSQL.My.MyProject.Forms.Form1.mnuRegistrationOfflineRegistration.PerformClick()
                                         Dim o = MSSQL.My.MyProject.Forms.offreg
                                         o.Button6.PerformClick()
                                         Dim g = MSSQL.My.MyProject.Forms.testcents.DataGridView1
                                         ' Setting CurrentCell to cell 0 of the row whose cell 1
                                         ' is 794 is a click on a data cell, not on a header.
                                         g.CurrentCell = g.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(1).Value) = "794").Cells(0)
                                         MSSQL.My.MyProject.Forms.testcents.Button1.PerformClick()
                                         ' The picked code lands one digit per box, t1 to t3.
                                         code = o.t1.Text & o.t2.Text & o.t3.Text
                                     End Sub)
        Finally
            MSSQL.modGlob.offline = wasOffline
        End Try
        Assert.True(boxes.Count = 0, String.Join(" | ", boxes))
        Assert.Equal("794", code)
    End Sub

    ' Search Enrollment: text holding a backslash finds the student whose address holds it.
    <Fact>
    Public Sub SearchEnrollmentFindsTextWithABackslash()
        Sql("delete from enrollments where enrollmentno='E7710056'")
        Sql("delete from studentid where studid='771056'")
        ' The address holds a literal backslash between 4 and 2.
        Sql("insert into studentid (studid, candidatename, mailingaddress1) values ('771056', 'Anu Das', 'Flat 4\2 Ring Road')")
        Sql("insert into enrollments (enrollmentno, sid, cstudycentre, cprogram) values ('E7710056', '771056', '11', '7101')")
        Dim found As String = Nothing
        LoginTests.RunUi(Sub()
                             LoginTests.Login("13983", "reg2010")
                             MSSQL.My.MyProject.Forms.Form1.mnuRegistrationSearchEnrollment.PerformClick()
                             Dim s = MSSQL.My.MyProject.Forms.searcheno
                             ' VB string literals have no escapes, so the backslash reaches the
                             ' search box as typed.
                             s.ttext.Text = "4\2 Ring"
                             s.Button1.PerformClick()
                             found = s.Label4.Text
                         End Sub)
        Assert.Equal("1 Record(s) Found", found)
    End Sub

    ' Registration Number Export: a filter box once checked can be unchecked again.
    <Fact>
    Public Sub RegistrationNumberExportFilterBoxCanBeUnchecked()
        ' Starting at True means the test passes only if the value read back from the box is
        ' False.
        Dim checkedAfter As Boolean = True
        LoginTests.RunUi(Sub()
                             LoginTests.Login("13983", "reg2010")
                             MSSQL.My.MyProject.Forms.Form1.mnuReportsRegistrationNumberExport.PerformClick()
                             Dim r = MSSQL.My.MyProject.Forms.rno1
                             r.chk1.Checked = True
                             r.chk1.Checked = False
                             checkedAfter = r.chk1.Checked
                         End Sub)
        Assert.False(checkedAfter)
    End Sub

    ' Test Result Export (month): a day the month lacks (31 April) is reported, not a crash.
    <Fact>
    Public Sub TestResultExportSaysADayTheMonthLacksIsInvalid()
        Dim shown As String = Nothing
        LoginTests.RunUi(Sub()
                             LoginTests.Login("13983", "reg2010")
                             MSSQL.My.MyProject.Forms.Form1.mnuAdmissionTestResultTestResultExportMonth.PerformClick()
                             Dim t = MSSQL.My.MyProject.Forms.testexport1
                             ' Each picker holds a real date. The pair gives April from this one
                             ' and day 31 from the next, and the screen is expected to report that
                             ' as invalid.
                             t.DateTimePicker2.Value = New Date(Today.Year, 4, 1)
                             t.DateTimePicker3.Value = New Date(Today.Year, 3, 31)
                             t.Button1.PerformClick()
                             shown = t.Label5.Text
                         End Sub)
        Assert.Equal("Invalid date", shown)
    End Sub
End Class
