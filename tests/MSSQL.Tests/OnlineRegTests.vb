Imports System.Data.SqlClient
Imports Xunit

' More registration screens of 010 (issue 15), each opened from Form1's menu after the login, on
' rows the test puts in (the databases of services.sh through the SQL Server stand-in).
Public Class OnlineRegTests

    Private Shared Function Sql(ByVal text As String, ByVal ParamArray values() As Object) As Object
        Using cn As New SqlConnection("Data Source=127.0.0.1;Initial Catalog=sovereign;User ID=sa;Password=sa")
            Dim cmd As New SqlCommand(text, cn)
            For i = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, values(i))
            Next
            cn.Open()
            Return cmd.ExecuteScalar()
        End Using
    End Function

    <Fact>
    Public Sub ChangePasswordChecksTheCurrentOneAndStampsTheChange()
        Sql("update passpass set lastpass=null where empcode='90001'")
        Dim boxes = LoginTests.RunUi(Sub()
                                         LoginTests.Login("reg010", "reg2010")
                                         MSSQL.My.MyProject.Forms.Form1.mnuGeneralChangePassword.PerformClick()
                                         Dim c = MSSQL.My.MyProject.Forms.changepass
                                         c.passT.Text = "wrong"
                                         c.Button1.PerformClick()
                                         c.passT.Text = "reg2010"
                                         c.np1.Text = "reg2010"
                                         c.np2.Text = "reg2010"
                                         c.Button1.PerformClick()
                                     End Sub)
        Assert.Equal({"Sorry! Current Password entered is wrong!!", "Password changed successfully."}, boxes.ToArray())
        Assert.StartsWith(Today.ToString("yyyy-MM-dd"), CStr(Sql("select lastpass from passpass where empcode='90001'")))
    End Sub

    <Fact>
    Public Sub SearchEnrollmentFindsAStudentByEnrollmentNumber()
        Sql("delete from enrollments where enrollmentno='E7710001'")
        Sql("delete from studentid where studid='77101'")
        Sql("insert into studentid (studid, candidatename, mailingcity) values ('77101', 'Tara Sen', 'Agra')")
        Sql("insert into enrollments (enrollmentno, sid, cstudycentre, cprogram) values ('E7710001', '77101', '11', '7101')")
        LoginTests.RunUi(Sub()
                             LoginTests.Login("reg010", "reg2010")
                             MSSQL.My.MyProject.Forms.Form1.mnuRegistrationSearchEnrollment.PerformClick()
                             Dim s = MSSQL.My.MyProject.Forms.searcheno
                             s.tnum.Text = "E7710001"
                             s.Button1.PerformClick()
                             Assert.Equal("1 Record(s) Found", s.Label4.Text)
                             s.Button3.PerformClick()
                             Assert.Equal("Tara Sen", s.t0.Text)
                         End Sub)
    End Sub

    <Fact>
    Public Sub RegistrationScreenNumbersTheRegistrationFromTheSchedule()
        Dim td As Date = Today.AddDays(15)
        Sql("delete from programs where programcode='7101'")
        Sql("delete from testcentres where testcentrecode='711'")
        Sql("delete from schedules where programcode='7101'")
        Sql("insert into programs (programcode, programname) values ('7101', 'Quick Test Programme')")
        Sql("insert into testcentres (testcentrecode, testcentrename, controlcentre) values ('711', 'Quick Test Centre', '11')")
        Sql("insert into schedules (programcode, testcentrecode, testdate, sequence, testfee, cautiondep) values ('7101', '711', @p0, 5, 500, 0)", td)
        Dim reno As String = Nothing
        Dim boxes = LoginTests.RunUi(Sub()
                                         LoginTests.Login("reg010", "reg2010")
                                         MSSQL.My.MyProject.Forms.Form1.mnuRegistrationRegistrationScreen.PerformClick()
                                         Dim q = MSSQL.My.MyProject.Forms.Quick
                                         q.Button9.PerformClick()
                                         q.CmbProgram.Text = "Quick Test Programme"
                                         q.CmbTestCentre.Text = "Quick Test Centre"
                                         ' The dates list as the centre's LostFocus fills it (no focus moves under Xvfb).
                                         q.CmbTestDate.Items.Add(td.ToString("yyyy-MM-dd"))
                                         q.CmbTestDate.SelectedIndex = 0
                                         q.Button8.PerformClick()
                                         q.CmbMode.Text = "Cash"
                                         q.save.PerformClick()
                                         reno = q.txtRENO.Text
                                     End Sub)
        Assert.True(boxes.Count = 0, String.Join(" | ", boxes))
        Assert.Equal("7101" & "04" & "711" & td.ToString("ddMMyy") & "0006", reno)
        Assert.Equal(6, CInt(Sql("select sequence from schedules where programcode='7101'")))
    End Sub
End Class
