Imports System.IO
Imports MiveZa
Imports Xunit

' The jobs of Sovereign Home from its start (login as the seeded user 14031), through Home's menu
' items and the screens they host. Needs the services of services.sh and the SQL Server stand-in.
Public Class HomeTests
    ''' <summary>
    ''' Registration number shared by the seeded rows in students, TestResultsNew and the agent
    ''' tables; tests that call RunUi with it as the first argument read their output from these
    ''' rows.
    ''' </summary>
    Const Regno As String = "3000041101501180001"
    ''' <summary>
    ''' Enrollment number of the same seeded student, which keys the students, transfers and
    ''' payments rows and the expected output of several menu items.
    ''' </summary>
    Const Eno As String = "E110000000001"

    ''' <summary>
    ''' Runs once before the first test of the class uses it. Each seed deletes its rows before
    ''' inserting them, so a rerun against the same databases neither hits duplicate keys nor
    ''' doubles the sums and row counts that the tests assert.
    ''' </summary>
    Shared Sub New()
        Sql("sovereign", "DELETE FROM students WHERE regno = @p0", Regno)
        ' This one row ties regno, eno, sid S0001, both fee account numbers and the online user
        ' name together, so the NEFT details, account lookup and status tests all read from it.
        Sql("sovereign", "INSERT INTO students (regno, eno, sid, name, centre, program, study, feeacno, zfeeacno, onlineuser, batch, emailstat, htstate, enrdate) VALUES (@p0, @p1, 'S0001', 'Asha Rao', '11', 'P1', 'Central', 'AC100', 'AC200', 'asha', 'B1', 'Yes', 'Exists', '2018-03-04')", Regno, Eno)
        Sql("onlinetransactions", "DELETE FROM onlineac WHERE sid = 'S0001'")
        ' Gives sid S0001 the user name and password that the online account status message is
        ' expected to quote.
        Sql("onlinetransactions", "INSERT INTO onlineac (sid, username, password, remark) VALUES ('S0001', 'asha1', 'pw1', '')")
        Sql("sovereign", "DELETE FROM feeplan WHERE plancode = 'FP1'")
        Sql("sovereign", "DELETE FROM feeplandet WHERE plancode = 'FP1'")
        ' Plan FP1 for centre 11 and program P1, whose date range covers the test date 15012018
        ' entered in the fee calculator. TF at 10000 is the first row the fee calculator is
        ' expected to show.
        Sql("sovereign", "INSERT INTO feeplan VALUES ('FP1', '11', 'P1', '2018-01-01', '2018-12-31')")
        Sql("sovereign", "INSERT INTO feeplandet (plancode, feehead, amount, stax, insdated, mode, category, favour) VALUES ('FP1', 'TF', 10000, 18, '2018-02-01', 'PDC', 'Course Fee', 'Institute'), ('FP1', 'BF', 2000, 18, '2018-02-01', 'PDC', 'Course Fee', 'Institute')")
        Sql("sovereign", "DELETE FROM collections WHERE centre = 'T9'")
        ' Centre T9 has two Cash rows in March, 1500 + 500 = 2000, which is the figure the cash
        ' collection report asserts. The Card row of 700 is what the online collection sheet is
        ' expected to contain.
        Sql("sovereign", "INSERT INTO collections (centre, paydate, mode, amount) VALUES ('T9', '2018-03-05', 'Cash', 1500), ('T9', '2018-03-06', 'Cash', 500), ('T9', '2018-03-07', 'Card', 700)")
        Sql("sovereign", "DELETE FROM payments WHERE enrollmentno = 'E110000000002'")
        ' One pending PDC (600001), one returned PDC (600002) replaced by T9/3, and a cleared DD
        ' (600003). Each instrument number is the value looked for in one of the PDC status
        ' sheets.
        Sql("sovereign", "INSERT INTO payments (instrumentid, enrollmentno, mode, instrumentno, insdated, insamount, status, replaced, currentcode, collectedon) VALUES " &
            "('T9/1', 'E110000000002', 'PDC', '600001', '2018-03-10', 5000, 'Pending', NULL, 'T9', '2018-02-20'), ('T9/2', 'E110000000002', 'PDC', '600002', '2018-03-12', 5000, 'Returned', 'T9/3', 'T9', '2018-02-20'), " &
            "('T9/3', 'E110000000002', 'DD', '600003', '2018-03-20', 5000, 'Cleared', NULL, 'T9', '2018-03-20')")
        Sql("sovereign", "DELETE FROM TestResultsNew WHERE regno = @p0", Regno)
        Sql("sovereign", "INSERT INTO TestResultsNew VALUES (@p0, 'Aptitude', 71, 'Qualified')", Regno)
        Sql("agent", "DELETE FROM registrations WHERE regno = @p0", Regno)
        Sql("agent", "DELETE FROM emailhalltickets WHERE regno = @p0", Regno)
        Sql("agent", "DELETE FROM onlineaccounts WHERE regno = @p0", Regno)
        Sql("agent", "INSERT INTO onlineaccounts (regno, username, password, profilestatus) VALUES (@p0, 'asha', 'pw1', 'Complete')", Regno)
        ' Full registration row in the agent database, with fee, tax and test centre fields
        ' filled, which the hall ticket printed by regno draws on.
        Sql("agent", "INSERT INTO registrations (regno, ackno, cname, taddress, mailid, tsid, pname, rcname, strno, dateregd, feepart, taxpart, testfee, taxstatus, tcsname, mode, tcname, sscentre, tdate, testplan, testtype, ccname, samplelink, hmessage, fcd, bcd, company) " &
            "VALUES (@p0, 'INV-11', 'Asha Rao', '1 Main Road', 'asha@example.org', 'S0001', 'Foundation', 'Centre 11', '32AAAAA0000A1Z5', '2018-01-10', 1000, 180, 1180, 'CGST+SGST', 'Kerala', 'Cash', 'Test Centre', 'Study Centre', '2018-01-15', 'Paper 1', 'Scholarship', 'Control Centre', '', '', '1', '2', 'FL')", Regno)
        Sql("sovereign", "DELETE FROM transfers WHERE eno = @p0", Eno)
        ' Two movements for Eno, a transfer of 4000 and a payment of 900, which the transCC and
        ' transPP sheets are expected to contain.
        Sql("sovereign", "INSERT INTO transfers VALUES (@p0, '11', '12', '2018-03-05', 4000, 'transfer'), (@p0, '11', '12', '2018-03-08', 900, 'payment')", Eno)
        ' The dues and payments of Eno and Regno are only cleared, never re-seeded, so no
        ' leftovers from earlier runs reach the screens that read them.
        Sql("sovereign", "DELETE FROM dues WHERE regno = @p0", Eno)
        Sql("sovereign", "DELETE FROM payments WHERE enrollmentno = @p0", Eno)
        Sql("sovereign", "DELETE FROM dues WHERE regno = @p0", Regno)
        Sql("sovereign", "DELETE FROM tabexception WHERE centre = '11'")
        ' Exception row for centre 11, year 2018, program P1, matching the seeded student's centre
        ' and program.
        Sql("sovereign", "INSERT INTO tabexception VALUES ('11', '2018', 'P1')")
    End Sub

    <Fact>
    Public Sub LoginOpensHomeWithTheUsersRights()
        ' An empty first argument means no input is queued. LoginHome logs in as the seeded user
        ' and returns the Home form.
        RunUi({}, Sub()
                      Dim home = LoginHome()
                      Assert.True(home.Visible)
                      Assert.False(MiveZa.My.MyProject.Forms.login.Visible)
                      ' The rights string is read from the shared global1 after login, not from
                      ' the form.
                      Assert.Equal("XED,XAO,XID,BAX,FUP", global1.SPLR)
                      Assert.True(home.ManagerToolStripMenuItem.Enabled)
                  End Sub)
    End Sub

    <Fact>
    Public Sub WrongPasswordIsRefused()
        ' RunUi returns the texts of the message boxes shown during the action, and this test
        ' asserts on them.
        Dim boxes = RunUi({}, Sub()
                                  Dim login = MiveZa.My.MyProject.Forms.login
                                  login.Show()
                                  login.Tuname.Text = "14031"
                                  login.Tpass.Text = "wrong"
                                  login.Blogin.PerformClick()
                                  Assert.False(MiveZa.My.MyProject.Forms.Home.Visible)
                              End Sub)
        Assert.Contains("Sorry! Authorisation failed.", boxes)
    End Sub

    <Fact>
    Public Sub FeeCalculatorProceedsAppliesScholarshipAndPrints()
        RunUi({}, Sub()
                      Dim home = LoginHome()
                      home.FeecalculatorToolStripMenuItem.PerformClick()
                      Dim f = MiveZa.My.MyProject.Forms.feecalc
                      f.t_study.Text = "11"
                      f.t_program.Text = "P1"
                      f.t_testdate.Text = "15012018"
                      ' The plan list is filled by a non-public click handler, so it is invoked
                      ' through reflection. SelectedIndex 0 is only valid once that list has been
                      ' filled.
                      GetType(feecalc).GetMethod("Cmbplan_Click", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, {f.Cmbplan, EventArgs.Empty})
                      f.Cmbplan.SelectedIndex = 0
                      f.B_proceed.PerformClick()
                      Assert.Equal("10000", f.feecaldg.Rows(0).Cells(1).Value.ToString)
                      f.TextBox2.Text = "TF"
                      f.TextBox1.Text = "10"
                      f.TextBox3.Text = "Merit"
                      f.RadioButton1.Checked = True
                      ' Worked example: with TF entered as the fee head, 10 in TextBox1 and Merit
                      ' as the reason, the TF row falls from 10000 to 9000 and column 7 takes the
                      ' reason.
                      f.Button4.PerformClick()
                      Assert.Equal("9000", f.feecaldg.Rows(0).Cells(1).Value.ToString)
                      Assert.Equal("Merit", f.feecaldg.Rows(0).Cells(7).Value.ToString)
                      f.Button2.PerformClick()
                      ' Printing hosts a Crystal Reports viewer as the first control of Panel10.
                      Assert.IsType(Of CrystalDecisions.Windows.Forms.CrystalReportViewer)(f.Panel10.Controls(0))
                  End Sub)
    End Sub

    <Fact>
    Public Sub EnrollmentCountIsExportedToASheet()
        ' The export is written to the SovereignFTP folder under the temp path.
        Dim sheet = Path.GetTempPath() & "SovereignFTP/enocount.xls"
        RunUi({}, Sub() LoginHome().CountToolStripMenuItem1.PerformClick())
        ' The sheet is tab separated, so the program code P1 of the seeded plan must appear as a
        ' whole field.
        Assert.Contains(vbTab & "P1" & vbTab, File.ReadAllText(sheet))
    End Sub

    <Fact>
    Public Sub OnlineAccountStatusShowsTheUserAndPassword()
        Dim boxes = RunUi({Eno}, Sub() LoginHome().OnlineAcStatusToolStripMenuItem1.PerformClick())
        Assert.Contains(boxes, Function(b) b.Contains("UserName asha1 and Password pw1"))
    End Sub

    <Fact>
    Public Sub NeftAccountDetailsOfARegistration()
        Dim boxes = RunUi({Regno}, Sub() LoginHome().NEFTACDetailsToolStripMenuItem.PerformClick())
        ' Each value in the expected message comes from the seeded students and onlineaccounts
        ' rows.
        Assert.Contains("Name Asha Rao, Course Fee A/c No AC100, Zaldedor Fee A/c No AC200, Online UserName asha", boxes)
    End Sub

    <Fact>
    Public Sub EnoFromAccountNumber()
        ' AC200 is the seeded zfeeacno, so the lookup has to return Eno.
        RunUi({"AC200"}, Sub()
                             LoginHome().GetToolStripMenuItem.PerformClick()
                             Assert.Equal(Eno, MiveZa.My.MyProject.Forms.AcEno.t1.Text)
                         End Sub)
    End Sub

    <Fact>
    Public Sub MisCashCollectionPerCentre()
        RunUi({}, Sub()
                      Dim home = LoginHome()
                      home.FinanceToolStripMenuItem2.PerformClick()
                      ' Finance hosts an Eform1 in Panel7. Its left pane holds the MISF menu, and
                      ' a report item puts a MISF1 in the right pane. Dates are typed as ddMMyyyy.
                      Dim eform = CType(home.Panel7.Controls(0), Eform1)
                      Dim misf = CType(eform.SplitContainer1.Panel1.Controls(0), MISF)
                      misf.RegistrationToolStripMenuItem.DropDownItems(0).PerformClick()
                      Dim r = CType(eform.SplitContainer1.Panel2.Controls(0), MISF1)
                      r.t_date1.Text = "01032018"
                      r.t_date2.Text = "31032018"
                      r.Button1.PerformClick()
                      Assert.StartsWith("OTAT-Cash [2018-03-01 to 2018-03-31] is", r.Label1.Text)
                      ' 2,000 is the two March Cash rows of T9, 1500 + 500. The Card row is not
                      ' part of the cash total.
                      Assert.Contains("2,000", r.Label1.Text)
                  End Sub)
    End Sub

    ' The export reports of MIS > Finance: the server's export job puts each sheet on the FTP area, and
    ' the report fetches and unpacks it where Export opens it.
    <Fact>
    Public Sub MisExportReportsAreFetchedAsSheets()
        ' Each entry holds the menu text, the sheet file written, and a value from the seeded rows
        ' that must appear in that sheet.
        Dim reports = {({"PDCStatus-I", "Pdcstatusc.xls", "600001"}), ({"PDCStatusRet-I", "Pdcstatusr.xls", "600002"}),
            ({"PDCStatusRR-I", "Pdcstatusrr.xls", "600003"}), ({"OTATo", "offlinercol.xls", "Cash"}),
            ({"OTATc", "onlinercol.xls", "Card"}), ({"EnrData", "enrollmentr.xls", Eno}), ({"transCC", "transcc.xls", "4000"}),
            ({"transPP", "transpp.xls", "900"}), ({"View Reconc", "bankRC.xls", "600003"})}
        Dim sheets As New List(Of String)
        Dim boxes = RunUi({}, Sub()
                                  Dim home = LoginHome()
                                  home.FinanceToolStripMenuItem2.PerformClick()
                                  Dim eform = CType(home.Panel7.Controls(0), Eform1)
                                  Dim misf = CType(eform.SplitContainer1.Panel1.Controls(0), MISF)
                                  For Each r In reports
                                      ' Items are looked up by their text across three drop-downs.
                                      ' First throws if the text is missing, which fails the test.
                                      misf.FinanceToolStripMenuItem.DropDownItems.Cast(Of ToolStripItem).Concat(misf.RegistrationToolStripMenuItem.DropDownItems.Cast(Of ToolStripItem)).
                                          Concat(misf.EnrollmentToolStripMenuItem.DropDownItems.Cast(Of ToolStripItem)).First(Function(i) i.Text = r(0)).PerformClick()
                                      Dim f = CType(eform.SplitContainer1.Panel2.Controls(0), MISF1)
                                      f.t_date1.Text = "01032018"
                                      f.t_date2.Text = "31032018"
                                      f.Button1.PerformClick()
                                      ' Button3 is expected to be enabled once the report has run;
                                      ' the report name is passed so a failure says which report.
                                      Assert.True(f.Button3.Enabled, r(0))
                                      ' Sheets are added in loop order, so sheets(i) pairs with
                                      ' reports(i) in the checks below.
                                      sheets.Add(File.ReadAllText(Path.Combine(Path.GetTempPath(), "SovereignFTP", r(1))))
                                  Next
                              End Sub)
        For i = 0 To reports.Length - 1
            Assert.Contains(reports(i)(2), sheets(i))
        Next
        Assert.Contains("2 rows copied, Presss any key to continue.", boxes)
    End Sub

    <Fact>
    Public Sub HallticketIsPrintedThrough007()
        ' The PDF is named after the regno and deleted first, so only a file written by this run
        ' can pass the check.
        Dim pdf = Path.Combine(Path.GetTempPath(), Regno & ".Pdf")
        File.Delete(pdf)
        Dim boxes = RunUi({Regno}, Sub() LoginHome().PrintHallticketToolStripMenuItem.PerformClick())
        Assert.True(File.Exists(pdf), String.Join(" | ", boxes))
    End Sub

    ' Home's links hand their addresses to the desktop's opener (stubs/xdg-open, set up by test.sh).
    <Fact>
    Public Sub HomeLinksGoToTheOpener()
        ' Walks up from the test binaries until it reaches the directory holding services.sh,
        ' which is where the default log location sits.
        Dim root As New DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory)
        Do Until File.Exists(Path.Combine(root.FullName, "services.sh"))
            root = root.Parent
        Loop
        ' SERVICES_DATA, when set, replaces the default .services directory.
        Dim log = Path.Combine(If(Environment.GetEnvironmentVariable("SERVICES_DATA"), Path.Combine(root.FullName, ".services")), "opened.log")
        Dim opened = Function() If(File.Exists(log), File.ReadAllLines(log), {})
        ' Lines already in the log are counted, so only the lines this test adds are compared.
        Dim before = opened().Length
        RunUi({}, Sub()
                      Dim home = LoginHome()
                      For Each link In {home.LinkLabel1, home.LinkLabel2, home.LinkLabel3}
                          ' OnLinkClicked is protected, so it is invoked through reflection with
                          ' each label's first link, just as a click would.
                          GetType(LinkLabel).GetMethod("OnLinkClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(link, {New LinkLabelLinkClickedEventArgs(link.Links(0))})
                      Next
                  End Sub)
        ' The opener writes to the log outside this process's control. This waits up to 5000 ms
        ' for three new lines, and the assertion fails if they never come.
        Threading.SpinWait.SpinUntil(Function() opened().Length >= before + 3, 5000)
        ' The three links may arrive in any order, so the new lines are sorted ordinally before
        ' they are compared.
        Assert.Equal({"http://127.0.0.1:8081/ReleaseNotes.txt", "http://127.0.0.1:8081/downloads/qs.rar", "http://127.0.0.1:8081/tutorials"}, opened().Skip(before).OrderBy(Function(l) l, StringComparer.Ordinal))
    End Sub

    <Fact>
    Public Sub TestResultIsPrintedToPdf()
        ' The result is written under the temp path and deleted first, so an old file cannot
        ' satisfy the check.
        Dim pdf = Path.GetTempPath() & "TestResult.pdf"
        File.Delete(pdf)
        RunUi({Regno}, Sub()
                           Try
                               LoginHome().TestResultToolStripMenuItem.PerformClick()
                           Catch ex As ComponentModel.Win32Exception
                               ' Opening the PDF needs a viewer, which this machine has not.
                           End Try
                       End Sub)
        Assert.True(File.Exists(pdf))
    End Sub

    <Fact>
    Public Sub TestResultOfANumberWithAMistypedDateIsRefused()
        ' This number differs from Regno in two digits, and the expected refusal is the invalid
        ' test date message.
        Dim boxes = RunUi({"3000041101513180001"}, Sub() LoginHome().TestResultToolStripMenuItem.PerformClick())
        Assert.Contains("Invalid test date in Registration Number", boxes)
    End Sub

    ' An additional fee collected by NEFT whose instrument number is no NEFT transfer: no remark is
    ' updated and the collection is saved.
    <Fact>
    Public Sub AdditionalNeftCollectionWithNoTransferOfThatNumberIsSaved()
        ' No neft row with slno 900001 is left, so no transfer matches the instrument number.
        ' Clearing dues and payments makes the count below exactly one on success.
        Sql("sovereign", "DELETE FROM neft WHERE slno = 900001")
        Sql("sovereign", "DELETE FROM dues WHERE regno = 'E110000000003'")
        Sql("sovereign", "DELETE FROM payments WHERE enrollmentno = 'E110000000003'")
        RunUi({}, Sub()
                      ' The form is opened directly rather than from a menu. The enrollment is
                      ' taken from global1.current_eno, which is set before the Save click.
                      Dim f As New Additional
                      f.Show()
                      global1.current_eno = "E110000000003"
                      f.cmbmode.Text = "NEFT"
                      f.tinsno.Text = "900001"
                      f.tinsdate.Text = "05032018"
                      f.tamount.Text = "1180"
                      f.bend.PerformClick()
                  End Sub)
        Assert.Equal(1, Sql("sovereign", "SELECT * FROM payments WHERE enrollmentno = 'E110000000003' AND mode = 'NEFT'").Rows.Count)
    End Sub

    ' A user holding centre 111 only may not edit an enrollment of centre 11.
    <Fact>
    Public Sub EditRefusesAnEnrollmentOfACentreTheUserDoesNotHold()
        Dim boxes = RunUi({Eno}, Sub()
                                     Dim home = LoginHome()
                                     ' Set after login, this replaces the user's centres, so
                                     ' centre 11 of the seeded enrollment is no longer held when
                                     ' Edit runs.
                                     global1.CENTRES = "111"
                                     home.EditToolStripMenuItem.PerformClick()
                                 End Sub)
        Assert.Contains("Sorry You can't edit this enrollment number.", boxes)
    End Sub
End Class
