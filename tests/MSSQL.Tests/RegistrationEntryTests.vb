Imports System.Reflection
Imports Xunit

' Address, reg1, Reg15, Quick, Vital and reg16, each on a job a user does from the start
' screen or Form1's menu (the databases of services.sh through the SQL Server stand-in).
Public Class RegistrationEntryTests

    ' The box's LostFocus, as leaving it raises (focus does not move under Xvfb).
    Private Shared Sub Leave(ByVal c As Control)
        GetType(Control).GetMethod("OnLostFocus", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub AddressTakesACentreTypedInFullAndSaysOneOutsideTheListIsInvalid()
        Dim strno As String = Nothing
        Dim boxes = LoginTests.RunUi(Sub()
                                         Dim a = MSSQL.My.MyProject.Forms.Address
                                         a.Show()
                                         ' The user has moved on to Proceed (the box's message takes no focus from it).
                                         a.ActiveControl = a.Button2
                                         a.cmbrc.Text = "No Such Centre"
                                         Leave(a.cmbrc)
                                         ' The seeded centre's name typed in full (not picked from the list).
                                         a.cmbrc.Text = "New Delhi Registration Centre"
                                         Leave(a.cmbrc)
                                         strno = a.tstr.Text
                                     End Sub)
        Assert.Equal({"Invalid Centre"}, boxes.ToArray())
        Assert.Equal("07AAAAA0000A1Z5", strno)
    End Sub

    ' Enrolled candidate: the student ID is confirmed, the mobile finds nobody; Reg15 opens on the
    ' student, who has no registration yet (no class, no year of it).
    <Fact>
    Public Sub EnrolledCandidateConfirmedByStudentIdOpensTheFormThoughTheMobileFindsNone()
        TestDb.Sql("sovereign", "delete from StudentID where studid='770301'")
        TestDb.Sql("sovereign", "delete from registration where sid='770301' or candidatemobile='9811170301'")
        TestDb.Sql("sovereign", "insert into StudentID (studid, candidatename, fathername, dateofbirth, sex) values ('770301', 'Ira Mehta', 'Ravi Mehta', @p0, 0)", New Date(2010, 4, 2))
        Dim name As String = Nothing
        Dim boxes = LoginTests.RunUi(Sub()
                                         LoginTests.Login("13983", "reg2010")
                                         MSSQL.My.MyProject.Forms.Form1.mnuRegistrationRegistrationType.PerformClick()
                                         Dim r = MSSQL.My.MyProject.Forms.reg1
                                         r.rbenr.Checked = True
                                         r.tesid.Text = "770301"
                                         r.temobile.Text = "9811170301"
                                         r.Button1.PerformClick()
                                         Assert.True(MSSQL.My.MyProject.Forms.Reg15.Visible)
                                         name = MSSQL.My.MyProject.Forms.Reg15.sname1.Text
                                     End Sub, answerYes:=True)
        Assert.Equal({"Candidate name is Ira Mehta", "No details found for Mobile number"}, boxes.ToArray())
        Assert.Equal("E", MSSQL.reg1.sflag)
        Assert.Equal("Ira Mehta", name)
    End Sub

    ' The amount collected differs from the fee and the user answers No: nothing is numbered and
    ' Save can be pressed again.
    <Fact>
    Public Sub RegistrationScreenKeepsSaveForAnotherTryWhenAMismatchIsNotAccepted()
        Dim td As Date = Today.AddDays(16)
        TestDb.Sql("sovereign", "delete from programs where programcode='7104'")
        TestDb.Sql("sovereign", "delete from testcentres where testcentrecode='714'")
        TestDb.Sql("sovereign", "delete from schedules where programcode='7104'")
        TestDb.Sql("sovereign", "insert into programs (programcode, programname) values ('7104', 'Mismatch Test Programme')")
        TestDb.Sql("sovereign", "insert into testcentres (testcentrecode, testcentrename, controlcentre) values ('714', 'Mismatch Test Centre', '11')")
        TestDb.Sql("sovereign", "insert into schedules (programcode, testcentrecode, testdate, sequence, testfee, cautiondep) values ('7104', '714', @p0, 3, 500, 0)", td)
        Dim saveEnabled As Boolean, reno As String = Nothing
        Dim boxes = LoginTests.RunUi(Sub()
                                         LoginTests.Login("13983", "reg2010")
                                         MSSQL.My.MyProject.Forms.Form1.mnuRegistrationRegistrationScreen.PerformClick()
                                         Dim q = MSSQL.My.MyProject.Forms.Quick
                                         q.Button9.PerformClick()
                                         q.CmbProgram.Text = "Mismatch Test Programme"
                                         q.CmbTestCentre.Text = "Mismatch Test Centre"
                                         q.CmbTestDate.Items.Add(td.ToString("yyyy-MM-dd"))
                                         q.CmbTestDate.SelectedIndex = 0
                                         q.Button8.PerformClick()
                                         q.txtAmt.Text = "400"
                                         q.CmbMode.Text = "Cash"
                                         q.save.PerformClick()
                                         saveEnabled = q.save.Enabled
                                         reno = q.txtRENO.Text
                                     End Sub)
        Assert.Equal({"Total Amount Collected is not Matching. Do you want to continue?"}, boxes.ToArray())
        Assert.True(saveEnabled)
        Assert.Equal("", reno)
        Assert.Equal(3, CInt(TestDb.Sql("sovereign", "select sequence from schedules where programcode='7104'")))
    End Sub

    ' A one-word name with the picked date of birth lists the stored student of that name and birth.
    <Fact>
    Public Sub RegistrationScreenListsTheStudentOfAOneWordNameAndTheBirthDate()
        TestDb.Sql("sovereign", "delete from StudentID where studid='770302'")
        TestDb.Sql("sovereign", "insert into StudentID (studid, candidatename, dateofbirth, candidatemailid) values ('770302', 'Zarqavati', @p0, 'zq@example.org')", New Date(2010, 3, 5))
        Dim found As String() = Nothing
        LoginTests.RunUi(Sub()
                             LoginTests.Login("13983", "reg2010")
                             MSSQL.My.MyProject.Forms.Form1.mnuRegistrationRegistrationScreen.PerformClick()
                             Dim q = MSSQL.My.MyProject.Forms.Quick
                             q.ActiveControl = q.cmbDt
                             q.cmbDt.SelectedItem = "05"
                             q.CmbMnth.SelectedItem = "Mar"
                             q.CmbYr.SelectedItem = "2010"
                             q.sname.Text = "Zarqavati"
                             Leave(q.sname)
                             found = q.cmbsid.Items.Cast(Of Object).Select(Function(o) o.ToString).ToArray()
                         End Sub)
        Assert.Equal(1, found.Length)
        Assert.StartsWith("Zarqavati,", found(0))
        Assert.EndsWith(",zq@example.org,770302", found(0))
    End Sub

    ' A student found by the mobile number (with the sex after the id, and no mail), picked and
    ' confirmed (Found), gives the student id.
    <Fact>
    Public Sub RegistrationScreenTakesTheStudentIdOfTheMobileMatchPicked()
        TestDb.Sql("sovereign", "delete from StudentID where studid='770303'")
        TestDb.Sql("sovereign", "insert into StudentID (studid, candidatename, dateofbirth, candidatemobile, sex) values ('770303', 'Yashvardhini', @p0, '9811177303', 1)", New Date(2010, 3, 5))
        Dim sid As String = Nothing
        LoginTests.RunUi(Sub()
                             LoginTests.Login("13983", "reg2010")
                             MSSQL.My.MyProject.Forms.Form1.mnuRegistrationRegistrationScreen.PerformClick()
                             Dim q = MSSQL.My.MyProject.Forms.Quick
                             q.smobile.Text = "9811177303"
                             Leave(q.smobile)
                             q.cmbsid.SelectedIndex = 0
                             q.Button6.PerformClick()
                             sid = q.LblSID.Text
                         End Sub)
        Assert.Equal("770303", sid)
    End Sub
    ' Offline Registration Entry: a test date and then an instrument date that are no dates (31 February)
    ' are asked for again, and the entry saves once they are right.
    <Fact>
    Public Sub OfflineEntryAsksAgainForADateThatIsNoDate()
        Dim td As Date = Today.AddDays(25)
        TestDb.Sql("sovereign", "delete from schedules where programcode='7105'")
        TestDb.Sql("sovereign", "delete from registration where regno like '7105%'")
        TestDb.Sql("sovereign", "insert into schedules (programcode, testcentrecode, testdate, sequence, testfee, cautiondep) values ('7105', '715', @p0, 0, 500, 0)", td)
        Dim boxes = LoginTests.RunUi(Sub()
                                         LoginTests.Login("13983", "reg2010")
                                         MSSQL.My.MyProject.Forms.Form1.mnuRegistrationOfflineRegistrationEntry.PerformClick()
                                         Dim v = MSSQL.My.MyProject.Forms.Vital
                                         Dim d() As TextBox = {v.d1, v.d2, v.m1, v.m2, v.y1, v.y2, v.y3, v.y4}
                                         Dim i() As TextBox = {v.i1, v.i2, v.i3, v.i4, v.i5, v.i6, v.i7, v.i8}
                                         Dim p() As TextBox = {v.p1, v.p2, v.p3, v.p4, v.t1, v.t2, v.t3, v.s1, v.s2}
                                         For k = 0 To 8
                                             p(k).Text = "710571511".Substring(k, 1)
                                         Next
                                         v.szonename.Text = "Model School"
                                         v.cname.Text = "uma das"
                                         v.famount.Text = "500"
                                         For k = 0 To 7
                                             d(k).Text = ("3102" & (td.Year + 1)).Substring(k, 1)
                                             i(k).Text = ("3102" & td.Year).Substring(k, 1)
                                         Next
                                         v.Button1.PerformClick()
                                         For k = 0 To 7
                                             d(k).Text = td.ToString("ddMMyyyy").Substring(k, 1)
                                         Next
                                         v.Button1.PerformClick()
                                         For k = 0 To 7
                                             i(k).Text = Today.ToString("ddMMyyyy").Substring(k, 1)
                                         Next
                                         v.Button1.PerformClick()
                                     End Sub)
        Assert.Equal({"Please input a valid Test Date", "Please input a valid Instrument Date"}, boxes.ToArray())
        Assert.Equal(Today, CDate(TestDb.Sql("sovereign", "select instrumentdate from registration where regno=@p0", "7105" & "04" & "715" & td.ToString("ddMMyy") & "0001")))
    End Sub
    ' Answers the next input box (any modal form but a message box that holds a text box) with text, as
    ' a user types it and presses OK.
    Private Shared Sub AnswerInputBoxes(ByVal text As String)
        Dim timer As New Timer With {.Interval = 150}
        AddHandler timer.Tick, Sub()
                                   For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                       If f.Modal AndAlso f.GetType().Name <> "MessageBoxForm" Then
                                           Dim all As New Stack(Of Control)(f.Controls.Cast(Of Control))
                                           While all.Count > 0
                                               Dim c = all.Pop()
                                               For Each inner As Control In c.Controls
                                                   all.Push(inner)
                                               Next
                                               If TypeOf c Is TextBox Then c.Text = text
                                           End While
                                           If f.AcceptButton IsNot Nothing Then f.AcceptButton.PerformClick() Else f.DialogResult = DialogResult.OK
                                       End If
                                   Next
                               End Sub
        timer.Start()
    End Sub

    ' Registration: the school recommendation ticked (answered Y) makes the fee zero; unticked, the
    ' fee typed before is back.
    <Fact>
    Public Sub RegistrationGivesTheFeeBackWhenTheSchoolRecommendationIsUnticked()
        Dim fees As New List(Of String)
        LoginTests.RunUi(Sub()
                             LoginTests.Login("13983", "reg2010")
                             MSSQL.My.MyProject.Forms.Form1.mnuRegistrationRegistration.PerformClick()
                             Dim r = MSSQL.My.MyProject.Forms.reg16
                             r.testfee.Text = "500"
                             AnswerInputBoxes("Y")
                             r.CheckBox7.Checked = True
                             fees.Add(r.testfee.Text)
                             r.CheckBox7.Checked = False
                             fees.Add(r.testfee.Text)
                         End Sub)
        ' The school-name flag lives for the whole session and a new start has it 0, so the next
        ' test's Registration loads its school names as a first opening does.
        MSSQL.newreg.namelstcnt = 0
        Assert.Equal({"0", "500"}, fees.ToArray())
    End Sub
End Class
