Imports Xunit

' The one-time code of the login (otpscreen), Enquiry's search by mobile and
' the application form's load by registration number (regform), on rows the test puts in.
Public Class LoginAndEnquiryTests

    Private Shared Function Sql(ByVal db As String, ByVal text As String, ByVal ParamArray values() As Object) As Object
        Return TestDb.Sql(db, text, values)
    End Function

    ' A code of the same day of the month a year ago is not the day's code: the screen asks for a
    ' new one instead of taking the old one.
    <Fact>
    Public Sub LastYearsCodeOfTheSameDayIsNotTakenAsTodays()
        Sql("master", "delete from sovereignotps where username='13983-ADMIN'")
        Sql("master", "insert into sovereignotps (username, otp, validtill) values ('13983-ADMIN', '111111', concat(date_sub(curdate(), interval 1 year), ' 23:59:59'))")
        Dim asks, entry As Boolean
        Try
            LoginTests.RunUi(Sub()
                                 Dim login = MSSQL.My.MyProject.Forms.LoginForm1
                                 login.UsernameTextBox.Text = "13983"
                                 login.PasswordTextBox.Text = "reg2010"
                                 Dim o As New MSSQL.otpscreen
                                 o.Show()
                                 asks = o.GroupBox1.Visible
                                 entry = o.GroupBox2.Visible
                                 o.Dispose()
                             End Sub)
        Finally
            Sql("master", "delete from sovereignotps where username='13983-ADMIN' and validtill < curdate()")
        End Try
        Assert.True(asks)
        Assert.False(entry)
    End Sub

    ' A search by mobile alone that finds an enrolment shows it.
    <Fact>
    Public Sub EnquiryByMobileShowsTheEnrolmentFound()
        Sql("sovereign", "delete from eexportq where enrollmentno='E773410000001'")
        Sql("sovereign", "insert into eexportq (enrollmentno, candidatename, candidatemobile) values ('E773410000001', 'Ravi Iyer', '9773410001')")
        Dim shown As Boolean
        LoginTests.RunUi(Sub()
                             LoginTests.Login("13983", "reg2010")
                             MSSQL.My.MyProject.Forms.Form1.mnuRegistrationEnquiry.PerformClick()
                             Dim q = MSSQL.My.MyProject.Forms.enquiry
                             q.Tname.Text = "Ravi Iyer"
                             q.Tmobile.Text = "9773410001"
                             q.Button3.PerformClick()
                             Assert.Equal("E773410000001", q.teno.Text)
                             shown = q.GroupBox9.Visible
                         End Sub)
        Assert.True(shown)
    End Sub

    ' A registration whose student has no mobile recorded (an empty text) loads into the form.
    <Fact>
    Public Sub RegistrationOfAStudentWithNoMobileLoadsIntoTheForm()
        Dim regno As String = "7734100000000000001"
        Sql("sovereign", "delete from registration where regno=@p0", regno)
        Sql("sovereign", "insert into registration (regno, candidatename, sid) values (@p0, 'Asha Menon', 'S773410')", regno)
        Sql("sovereign", "delete from studentid where studid='S773410'")
        Sql("sovereign", "insert into studentid (studid, candidatename, candidatemobile, mailingpin) values ('S773410', 'Asha Menon', '', '')")
        Dim name As String = ""
        LoginTests.RunUi(Sub()
                             LoginTests.Login("13983", "reg2010")
                             MSSQL.My.MyProject.Forms.Form1.mnuRegistrationApplicationForm.PerformClick()
                             Dim f = MSSQL.My.MyProject.Forms.regform
                             f.rnofind(regno)
                             name = f.cname.Text
                         End Sub)
        Assert.Equal("Asha Menon", name)
    End Sub
End Class
