Imports Xunit

' The jobs of enrollment, Form1's service-tax route and Insert Message's browsing, each
' from Form1's menu after the login, on rows the test puts in.
Public Class EnrollmentJobsTests

    Private Shared Function Sql(ByVal text As String, ByVal ParamArray values() As Object) As Object
        Return TestDb.Sql("sovereign", text, values)
    End Function

    ' eApps: a previous enrollment number that neither enrollments nor enrollment holds is reported;
    ' a known one lists its student, and Found takes the SID past the student's mail.
    <Fact>
    Public Sub EAppsLooksUpThePreviousEnrollmentNumber()
        Sql("delete from enrollments where enrollmentno='41E0000000042'")
        Sql("delete from studentid where studid='S4142'")
        Sql("insert into enrollments (enrollmentno, sid) values ('41E0000000042', 'S4142')")
        Sql("insert into studentid (candidatename, dateofbirth, candidatemailid, studid, candidatemobile) values ('Asha Roy', '2010-04-05', 'asha@example.in', 'S4142', '9000004142')")
        Dim sid As String = Nothing
        Dim boxes = LoginTests.RunUi(Sub()
                                         LoginTests.Login("13983", "reg2010")
                                         MSSQL.My.MyProject.Forms.Form1.mnuRegistrationEapps.PerformClick()
                                         Dim f = MSSQL.My.MyProject.Forms.editregnew
                                         f.enotext.Text = "41X0000000041"
                                         MassRegistrationTests.Raise(f.enotext, "OnLostFocus")
                                         Assert.True(MSSQL.My.MyProject.Forms.Form1.Visible)
                                         f.enotext.Text = "41E0000000042"
                                         MassRegistrationTests.Raise(f.enotext, "OnLostFocus")
                                         f.cmbsid.SelectedIndex = 0
                                         f.smailid.Text = ""
                                         MassRegistrationTests.Raise(f.Button6, "OnClick")
                                         sid = f.LblSID.Text
                                     End Sub)
        Assert.Equal({"Previous enrollment number given, is not found in the database."}, boxes.ToArray())
        Assert.Equal("S4142", sid)
    End Sub

    ' Form1 reaches the service-tax screens through ST Collection alone.
    <Fact>
    Public Sub Form1OpensTheServiceTaxScreensThroughStCollectionAlone()
        LoginTests.RunUi(Sub()
                             LoginTests.Login("13983", "reg2010")
                             Dim items = MSSQL.My.MyProject.Forms.Form1.mnuEnrollment.DropDownItems.Cast(Of ToolStripItem)
                             Assert.Equal({"ST Collection"}, items.Where(Function(i) {"st15collection", "str15_1", "str15_2", "str15_each"}.Contains(CStr(i.Tag))).Select(Function(i) i.Text).ToArray())
                         End Sub)
    End Sub

    ' Insert Message: Proceed finds the seated candidates of the centre and date; >> shows the last
    ' one's message, name and mobile; Go To shows record 1 to the last, 0 or empty leaves it.
    <Fact>
    Public Sub InsertMessageBrowsesTheSeatedCandidates()
        Dim td = Today.AddDays(41)
        Dim stem = "410104411" & td.ToString("ddMMyy")
        Sql("delete from registration where regno like '410104411%'")
        Sql("delete from schedules where testcentrecode='411'")
        Sql("insert into schedules (programcode, testcentrecode, testdate, typeoftest) values ('4101', '411', @p0, 'Mock 41')", td)
        Sql("insert into registration (regno, preference1, candidatename, roomno, seatno, candidatemobile, live) values " &
            "(@p0, '4101', 'Asha', 'R1', '7', '9000000041', 1), (@p1, '4101', 'Ravi', 'R2', '8', '9000000042', 1)", stem & "0001", stem & "0002")
        LoginTests.RunUi(Sub()
                             LoginTests.Login("13983", "reg2010")
                             MSSQL.My.MyProject.Forms.Form1.mnuTestSchedulesInsertMessage.PerformClick()
                             Dim s = MSSQL.My.MyProject.Forms.sendsched
                             s.cmbtdate.Text = td.ToString("yyyy-MM-dd")
                             s.cmbtc.Text = "411"
                             s.Button8.PerformClick()
                             s.Button6.PerformClick()
                             Assert.Equal("Mock 41 Seating Plan " & stem & "0002-Ravi/Room No -R2/Seat No - 8. Make a note of this on the Hall Ticket", s.sample1.Text)
                             Assert.Equal("Ravi|9000000042", s.tname.Text & "|" & s.tmob.Text)
                             s.tgo.Text = "1"
                             Assert.Equal("Asha|9000000041", s.tname.Text & "|" & s.tmob.Text)
                             s.tgo.Text = "2" : s.tgo.Text = "0" : s.tgo.Text = ""
                             Assert.Equal("Ravi|9000000042|2", s.tname.Text & "|" & s.tmob.Text & "|" & s.Label3.Text)
                         End Sub)
    End Sub
End Class
