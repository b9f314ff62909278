Imports Xunit

' Registration Wizard (regedit) and eApps (editregnew) through their own Next and save
' buttons, Offline Registration Entry's buttons after PRINT, Enrollment Reports of an L1 user with a
' centre list, and the study-centre help; each from Form1's menu after the login.
Public Class RegistrationScreenTests

    Private Shared Function Sql(ByVal text As String, ByVal ParamArray values() As Object) As Object
        Return TestDb.Sql("sovereign", text, values)
    End Function

    ' A schedule of the programme at test centre 311 in twenty days (fee 500, deposit 100, open for
    ' registration), whose last number is 3.
    Private Shared Function Schedule(ByVal pc As String) As Date
        ' The schedule's row and the programme's registrations are removed first, so each run
        ' starts from sequence 3 with numbers 0004 onward free. The numbers found later end in
        ' 0004.
        Dim td As Date = Today.AddDays(20)
        Sql("delete from schedules where programcode=@p0", pc)
        Sql("delete from registration where regno like @p0", pc & "%")
        ' @p2 fills both end dates. The schedule closes five days from today, before the test date
        ' twenty days away.
        Sql("insert into schedules (programcode, testcentrecode, testdate, sequence, testfee, cautiondep, enddate, enddate2) values (@p0, '311', @p1, 3, 500, 100, @p2, @p2)", pc, td, Today.AddDays(5))
        Return td
    End Function

    <Fact>
    Public Sub RegistrationWizardSavesTheTestAndBirthDatesOfItsBoxes()
        ' The returned test date is both typed into the wizard and used to build the registration
        ' number that is looked up afterwards.
        Dim td = Schedule("3101")
        ' The last reference number of centre 05 this session (April to March), which keeps no zero.
        Dim sess As String = TestDb.Session()
        ' LIKE's underscore matches exactly one character, so this clears every field5 that is '5'
        ' followed by nine characters. The row inserted next is then the last reference of that
        ' shape.
        Sql("delete from registration where field5 like '5_________'")
        ' The row '3101X' exists only to hold the last reference number, ending 00041. The save is
        ' expected to give 00042. The next run's Schedule("3101") removes this row along with the
        ' registrations, since its regno starts with 3101.
        Sql("insert into registration (regno, field5) values ('3101X', @p0)", "5" & sess & "00041")
        Dim boxes = LoginTests.RunUi(Sub()
                                         LoginTests.Login("13983", "reg2010")
                                         ' The centre code is set before the menu opens the
                                         ' wizard. It appears in the registration number (3101 05
                                         ' 311 …) and in rc.
                                         MSSQL.modGlob.DEFAULTRCCODE = "05"
                                         MSSQL.My.MyProject.Forms.Form1.mnuRegistrationRegistrationWizard.PerformClick()
                                         Dim r = MSSQL.My.MyProject.Forms.regedit
                                         r.sname.Text = "ravi kumar"
                                         ' The birth date is picked as day, month name and year.
                                         ' 05, Apr and 2010 must come back as the stored
                                         ' dateofbirth.
                                         r.cmbDt.Text = "05" : r.CmbMnth.Text = "Apr" : r.CmbYr.Text = "2010"
                                         r.TabControl1.SelectedTab = r.TabPage1
                                         r.CmbClass.Text = "10" : r.CmbBoard.Text = "CBSE" : r.Percentage.Text = "80"
                                         r.CmbProgram.Text = "3101" : r.CmbTestCentre.Text = "311" : r.CmbStudyCentre.Text = "11"
                                         r.TextBox1.Text = td.ToString("dd/MM/yyyy")
                                         r.Button8.PerformClick()
                                         r.CmbMode.Text = "CASH"
                                         r.save.PerformClick()
                                         r.TabControl1.SelectedTab = r.TabPage5
                                         r.Button2.PerformClick()
                                     End Sub)
        ' The registration number is the programme 3101, then the centre 05, then test centre 311,
        ' then the test date as ddMMyy, then the four-digit count 0004, one past the schedule's
        ' sequence 3.
        Dim regno As String = "3101" & "05" & "311" & td.ToString("ddMMyy") & "0004"
        ' The messages are joined into the failure text, so a failing run shows what the screen
        ' said.
        Assert.True(boxes.Count = 0, String.Join(" | ", boxes))
        Assert.Equal(td, CDate(Sql("select testdate from registration where regno=@p0", regno)))
        Assert.Equal(New Date(2010, 4, 5), CDate(Sql("select dateofbirth from registration where regno=@p0", regno)))
        ' Its own programme, test centre and centre code, not those another screen left for the save.
        Assert.Equal("3101/311/05", Sql("select concat(preference1, '/', testcentre, '/', rc) from registration where regno=@p0", regno))
        ' The reference number follows the centre's last one.
        Assert.Equal("5" & sess & "00042", Sql("select field5 from registration where regno=@p0", regno))
    End Sub

    <Fact>
    Public Sub EAppsNextAndProceedToPrintSaveTheApplicationAsARegistration()
        Dim td = Schedule("3102")
        ' restrict1 'ENM' is what makes the screen demand an enrollment number, the last of the
        ' expected messages.
        Sql("update schedules set restrict1='ENM' where programcode='3102'")
        ' Every other application whose tregno starts with 0E is set to centdown 1. This leaves
        ' 0E3102, inserted with 0, as the only one at 0. After the save it is expected at 1.
        Sql("update eapps set centdown=1 where tregno like '0E%'")
        Sql("delete from eapps where tregno='0E3102'")
        Sql("delete from ctablemirror where regno='0E3102'")
        Sql("insert into eapps (tregno, centdown) values ('0E3102', 0)")
        ' The applicant's details come from ctablemirror. The name Meena Das must reach the saved
        ' registration.
        Sql("insert into ctablemirror (regno, candidatename, dateofbirth, candidatemobile) values ('0E3102', 'Meena Das', '2010-06-07', '9876503102')")
        Dim stayed As String = Nothing
        Dim boxes = LoginTests.RunUi(Sub()
                                         LoginTests.Login("13983", "reg2010")
                                         MSSQL.My.MyProject.Forms.Form1.mnuRegistrationEapps.PerformClick()
                                         Dim f = MSSQL.My.MyProject.Forms.editregnew
                                         f.TabControl1.SelectedTab = f.TabPage1
                                         f.CmbClass.Text = "10" : f.CmbBoard.Text = "CBSE" : f.Percentage.Text = "80"
                                         f.CmbProgram.Text = "3102" : f.CmbTestCentre.Text = "311" : f.CmbStudyCentre.Text = "11"
                                         f.TextBox1.Text = td.ToString("dd/MM/yyyy")
                                         f.Button8.PerformClick()
                                         f.CmbMode.Text = "CASH"
                                         ' A mismatched amount the user does not go on with, then a schedule marked ENM
                                         ' without an enrollment number, draw no number: the screen stays.
                                         Dim amount = f.txtAmt.Text
                                         ' The amount the screen filled in is kept so it can be
                                         ' put back. An amount of 1 cannot match the fee, so the
                                         ' first press asks whether to continue.
                                         f.txtAmt.Text = "1"
                                         f.Button11.PerformClick()
                                         f.txtAmt.Text = amount
                                         ' With the amount restored, the press gets past the
                                         ' amount check and stops at the ENM rule.
                                         f.Button11.PerformClick()
                                         ' An empty txtRENO and TabPage4 still selected show that
                                         ' no number was drawn and the screen stayed.
                                         stayed = f.txtRENO.Text & "/" & f.TabControl1.SelectedTab.Name
                                         ' Clearing restrict1 between presses lets the third press
                                         ' save the application.
                                         Sql("update schedules set restrict1=null where programcode='3102'")
                                         f.Button11.PerformClick()
                                     End Sub)
        ' This test never sets the centre code, unlike the wizard test, and the number expected
        ' here carries 04 in that place.
        Dim regno As String = "3102" & "04" & "311" & td.ToString("ddMMyy") & "0004"
        Assert.Equal({"Total Amount Collected is not Matching. Do you want to continue?", "Please enter a valid reason", "Enrollment number is mandatory to register for this Program."}, boxes.ToArray())
        Assert.Equal("/TabPage4", stayed)
        Assert.Equal("Meena Das", Sql("select candidatename from registration where regno=@p0", regno))
        Assert.Equal(1, CInt(Sql("select centdown from eapps where tregno='0E3102'")))
    End Sub

    <Fact>
    Public Sub OfflineEntryKeepsItsButtonsAfterPrint()
        Dim td = Schedule("3103")
        Dim locked(), usable() As Boolean
        Dim boxes = LoginTests.RunUi(Sub()
                                         LoginTests.Login("13983", "reg2010")
                                         MSSQL.My.MyProject.Forms.Form1.mnuRegistrationOfflineRegistrationEntry.PerformClick()
                                         Dim v = MSSQL.My.MyProject.Forms.Vital
                                         Dim digits() As TextBox = {v.p1, v.p2, v.p3, v.p4, v.t1, v.t2, v.t3, v.d1, v.d2, v.m1, v.m2, v.y1, v.y2, v.y3, v.y4, v.s1, v.s2}
                                         ' The digits fill the boxes in the array's order:
                                         ' programme 3103 (4), test centre 311 (3), test date
                                         ' ddMMyyyy (8), study centre 11 (2). That is 17
                                         ' characters for 17 boxes.
                                         Dim typed As String = "3103" & "311" & td.ToString("ddMMyyyy") & "11"
                                         For i = 0 To digits.Length - 1
                                             digits(i).Text = typed.Substring(i, 1)
                                         Next
                                         v.szonename.Text = "Model School"
                                         v.cname.Text = "asha rao"
                                         ' 600 is the schedule's fee 500 plus its deposit 100, and
                                         ' no message is expected.
                                         v.famount.Text = "600"
                                         v.Button1.PerformClick()
                                         ' After PRINT the name and amount boxes are read as
                                         ' locked, while the four buttons are read as still
                                         ' enabled.
                                         locked = {v.cname.Enabled, v.famount.Enabled}
                                         usable = {v.Button1.Enabled, v.Button2.Enabled, v.Button3.Enabled, v.Button21.Enabled}
                                     End Sub)
        Assert.True(boxes.Count = 0, String.Join(" | ", boxes))
        Assert.Equal({False, False}, locked)
        Assert.Equal({True, True, True, True}, usable)
    End Sub

    <Fact>
    Public Sub EnrollmentReportsOfAnL1UserTickItsStaffAndListItsRegistrations()
        Sql("delete from registration where regno like '31RR%'")
        ' Two registrations at centre 11 are seeded: one made by this user (13983-ADMIN) and one
        ' by another staff member.
        Sql("insert into registration (regno, candidatename, regcentre, regby) values ('31RR1', 'LATA ROY', '11', '13983-ADMIN'), ('31RR2', 'MANU ROY', '11', '14031-HOME')")
        ' The user becomes L1 with centres 11. The Finally block puts back L3 and '*' even when an
        ' assertion inside the run fails, so later logins keep their rights.
        Sql("update passpass set actype='L1', centres='11' where username='13983'")
        Try
            LoginTests.RunUi(Sub()
                                 LoginTests.Login("13983", "reg2010")
                                 MSSQL.My.MyProject.Forms.Form1.mnuReportsEnrollmentReports.PerformClick()
                                 Dim s = MSSQL.My.MyProject.Forms.reports
                                 ' Only the user's own regby is expected to be ticked when the
                                 ' screen opens.
                                 Assert.Equal({"13983-ADMIN"}, s.clregby.CheckedItems.Cast(Of Object).Select(Function(i) i.ToString()).ToArray())
                                 s.brefresh.PerformClick()
                                 ' The rows are read from the first DataGridView among the
                                 ' viewer's child controls, whose DataSource is a DataTable.
                                 Dim grid = s.CrystalReportViewer1.Controls.OfType(Of DataGridView)().First()
                                 Dim rows = CType(grid.DataSource, DataTable).Rows.Cast(Of DataRow)().Select(Function(r) r("regno").ToString())
                                 Assert.Contains("31RR1", rows)
                                 ' The other staff member's registration must not be listed,
                                 ' because only 13983-ADMIN was ticked.
                                 Assert.DoesNotContain("31RR2", rows)
                             End Sub)
        Finally
            Sql("update passpass set actype='L3', centres='*' where username='13983'")
        End Try
    End Sub

    <Fact>
    Public Sub StudyCentreHelpHandsThePickedCodeToTheApplicationForm()
        Sql("delete from studycentres where studycentrecode='31'")
        Sql("insert into studycentres (studycentrecode, studycentrename) values ('31', 'Picker Study Centre')")
        Dim f As MSSQL.regform = Nothing
        Dim boxes = LoginTests.RunUi(Sub()
                                         LoginTests.Login("13983", "reg2010")
                                         MSSQL.My.MyProject.Forms.Form1.mnuRegistrationApplicationForm.PerformClick()
                                         f = MSSQL.My.MyProject.Forms.regform
                                         f.Button7.PerformClick()
                                         Dim p = MSSQL.My.MyProject.Forms.studycentres
                                         ' The row is found by its code in cell 1, and its name is
                                         ' checked in cell 0.
                                         Dim row = p.DataGridView1.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells(1).FormattedValue) = "31")
                                         Assert.Equal("Picker Study Centre", CStr(row.Cells(0).FormattedValue))
                                         ' Clearing the selection first makes the centre's row the
                                         ' only selected one when Button1 is pressed.
                                         p.DataGridView1.ClearSelection()
                                         row.Selected = True
                                         p.Button1.PerformClick()
                                     End Sub)
        Assert.True(boxes.Count = 0, String.Join(" | ", boxes))
        ' The code is split one digit per box, so "3" and "1" join to 31.
        Assert.Equal("31", f.s1.Text & f.s2.Text)
    End Sub
End Class
