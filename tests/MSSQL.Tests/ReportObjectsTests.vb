Imports System.IO
Imports System.Reflection
Imports Xunit

' The report views of db/sovereign/010-reports.sql as their screens show them, each
' opened from Form1's menu after the login, on rows the test puts in.
Public Class ReportObjectsTests

    ''' <summary>
    ''' Every call goes to the sovereign database and drops whatever TestDb.Sql returns, since these
    ''' tests only seed and clear rows with it.
    ''' </summary>
    Private Shared Sub Sql(ByVal text As String, ByVal ParamArray values() As Object)
        TestDb.Sql("sovereign", text, values)
    End Sub

    ''' <summary>
    ''' Reads the rows a report viewer shows from its first child DataGridView. First throws when
    ''' the viewer has no grid, and the cast fails unless the DataSource is a DataTable.
    ''' </summary>
    Private Shared Function ViewerRows(ByVal viewer As Control) As DataTable
        Return CType(viewer.Controls.OfType(Of DataGridView)().First().DataSource, DataTable)
    End Function

    ''' <summary>
    ''' Logs in, clicks the given menu item and returns the CrReports default form, the same
    ''' instance for every report item. It is called inside RunUi, before the screen's controls are
    ''' set.
    ''' </summary>
    Private Shared Function Report(ByVal item As ToolStripMenuItem) As MSSQL.CrReports
        LoginTests.Login("13983", "reg2010")
        item.PerformClick()
        Return MSSQL.My.MyProject.Forms.CrReports
    End Function

    ' A study centre with its short name (the report's centre list) and an enrollment there.
    Private Shared Sub Centre()
        ' Deleting each seeded key before inserting makes Centre repeatable. It leaves one centre,
        ' one programme and one enrollment tying them together.
        Sql("delete from studycentres where studycentrecode='C30'")
        Sql("delete from programs where programcode='P30'")
        Sql("delete from enrollments where enrollmentno='P30C303000001'")
        Sql("insert into studycentres (studycentrecode, shortname, studycentrename) values ('C30', 'SC30', 'STUDY CENTRE 30')")
        Sql("insert into programs (programcode, programname, shortname) values ('P30', 'PROGRAMME 30', 'PG30')")
        Sql("insert into enrollments (enrollmentno, cprogram, cstudycentre, candidatename, enrollmentdate) values ('P30C303000001', 'P30', 'C30', 'RIYA SEN', '2030-05-06')")
    End Sub

    ' The year and the programme picked (its short name found as the list is left).
    <Fact>
    Public Sub EnrollmentCountShowsTheEnrollmentsOfTheYearAndProgrammePicked()
        Centre()
        LoginTests.RunUi(Sub()
                             Dim s = Report(MSSQL.My.MyProject.Forms.Form1.mnuReportsEnrollmentCount)
                             ' The year picked is the year of the enrollment Centre seeds.
                             s.cmbtdate.SelectedItem = "2030"
                             ' Focusing cmbprog and then brefresh makes the programme list lose
                             ' focus after the item is picked, so its leave handling runs before
                             ' the refresh.
                             s.cmbprog.Focus()
                             ' Items are the programme code and short name joined by a space.
                             s.cmbprog.SelectedItem = "P30 PG30"
                             s.brefresh.Focus()
                             s.brefresh.PerformClick()
                             Dim rows = ViewerRows(s.CrystalReportViewer1)
                             Assert.Equal(1, rows.Rows.Count)
                             Assert.Equal("C30", rows.Rows(0)("studycentrecode"))
                             ' One centre row counting 1 is expected, since Centre seeds a single
                             ' enrollment.
                             Assert.Equal(1, CInt(rows.Rows(0)("enrollmentcount")))
                         End Sub)
    End Sub

    ' The centres listed are the study centres' short names, which the registration centres share.
    <Fact>
    Public Sub RegistrationCountShowsTheRegistrationsOfTheTestDatePicked()
        Centre()
        Sql("delete from regaddresses where regcentrecode='R30'")
        Sql("insert into regaddresses (regcentrename, regcentrecode, shortname) values ('REG CENTRE 30', 'R30', 'SC30')")
        Sql("delete from registration where regno like '30RC%'")
        ' Two live registrations on the same centre, programme and test date must collapse into
        ' one row counting 2.
        Sql("insert into registration (regno, regcentre, preference1, testdate, live) values ('30RC1', 'R30', 'P30', '2030-07-08', 1), ('30RC2', 'R30', 'P30', '2030-07-08', 1)")
        LoginTests.RunUi(Sub()
                             Dim s = Report(MSSQL.My.MyProject.Forms.Form1.mnuReportsRegistrationCount)
                             ' The test date is found among the items by value, not by text, so
                             ' the list's display format does not matter. IsDate skips items that
                             ' are not dates, and First throws if the date is absent.
                             s.cmbtdate.SelectedItem = s.cmbtdate.Items.Cast(Of Object).First(Function(i) IsDate(i) AndAlso CDate(i) = #7/8/2030#)
                             s.brefresh.PerformClick()
                             Dim rows = ViewerRows(s.CrystalReportViewer1)
                             Assert.Equal(1, rows.Rows.Count)
                             Assert.Equal("REG CENTRE 30", rows.Rows(0)("regcentrename"))
                             Assert.Equal(2, CInt(rows.Rows(0)("registrationcount")))
                         End Sub)
    End Sub

    <Fact>
    Public Sub SelectedNotJoinedShowsTheResultsOfTheTestDatePicked()
        Centre()
        Sql("delete from testresults where regno='30SN1'")
        Sql("delete from registration where regno='30SN1'")
        Sql("insert into registration (regno, studycentre, preference1, testdate) values ('30SN1', 'C30', 'P30', '2030-09-10')")
        ' Only a results row is seeded for the registration, with no enrollment. The row's
        ' shortname is expected from the study centre the registration names.
        Sql("insert into testresults (regno, candidatename, status) values ('30SN1', 'ARUN ROY', 'SEL')")
        LoginTests.RunUi(Sub()
                             Dim s = Report(MSSQL.My.MyProject.Forms.Form1.mnuReportsSelectedNotJoined)
                             s.cmbtdate.SelectedItem = s.cmbtdate.Items.Cast(Of Object).First(Function(i) IsDate(i) AndAlso CDate(i) = #9/10/2030#)
                             s.brefresh.PerformClick()
                             Dim rows = ViewerRows(s.CrystalReportViewer1)
                             Assert.Equal(1, rows.Rows.Count)
                             Assert.Equal("ARUN ROY", rows.Rows(0)("candidatename"))
                             Assert.Equal("SC30", rows.Rows(0)("shortname"))
                         End Sub)
    End Sub

    ' The financial year 2030-31 and the month 5 give the centre's payment and its month's total.
    <Fact>
    Public Sub CashFlowShowsThePaymentsOfTheYearAndMonths()
        Sql("delete from payments where enrollmentno='P30C303000001'")
        ' The financial year is seeded into fycombo so that cmbfy can offer it.
        Sql("delete from fycombo where financialyear='2030-31'")
        Sql("insert into fycombo (financialyear) values ('2030-31')")
        ' Of the three payments, two fall in month 5 of the 2030-31 year and the third a year
        ' later, outside it. The month total is 1000 + 500 = 1500, and receipt R30/3 must not
        ' appear.
        Sql("insert into payments (enrollmentno, receiptno, insdated, insamount, currentcode) values ('P30C303000001', 'R30/1', '2030-05-06', 1000, 'C30'), ('P30C303000001', 'R30/2', '2030-05-20', 500, 'C30'), ('P30C303000001', 'R30/3', '2031-05-06', 700, 'C30')")
        LoginTests.RunUi(Sub()
                             Dim s = Report(MSSQL.My.MyProject.Forms.Form1.mnuReportsCashFlow)
                             s.cmbfy.SelectedItem = "2030-31"
                             s.mfrom.Text = "5"
                             s.mto.Text = "5"
                             s.Button1.PerformClick()
                             Dim rows = ViewerRows(s.CrystalReportViewer1)
                             ' Receipt numbers are sorted before comparing, so the order the view
                             ' returns does not matter.
                             Assert.Equal({"R30/1", "R30/2"}, rows.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("receiptno"))).OrderBy(Function(r) r).ToArray())
                             ' Only the first row's monthtotal is checked; it must be the sum of
                             ' both receipts of the month.
                             Assert.Equal(1500D, CDec(rows.Rows(0)("monthtotal")))
                         End Sub)
    End Sub

    <Fact>
    Public Sub CentreEnrollmentsShowsTheEnrollmentsOfTheCentreTicked()
        Centre()
        LoginTests.RunUi(Sub()
                             Dim s = Report(MSSQL.My.MyProject.Forms.Form1.mnuReportsCentreEnrollments)
                             ' IndexOf gives -1 when the centre name is not listed, and
                             ' SetItemChecked then throws, failing the test.
                             s.clcentre.SetItemChecked(s.clcentre.Items.IndexOf("STUDY CENTRE 30"), True)
                             s.Button2.PerformClick()
                             Dim rows = ViewerRows(s.CrystalReportViewer1)
                             Assert.Equal(1, rows.Rows.Count)
                             Assert.Equal("P30C303000001", rows.Rows(0)("student"))
                             ' The row carries the enrollment number as student and the
                             ' programme's full name as pgmname.
                             Assert.Equal("PROGRAMME 30", rows.Rows(0)("pgmname"))
                         End Sub)
    End Sub

    <Fact>
    Public Sub CentreByProgrammeShowsTheEnrollmentsOfTheProgrammeTicked()
        Centre()
        LoginTests.RunUi(Sub()
                             Dim s = Report(MSSQL.My.MyProject.Forms.Form1.mnuReportsCentreXProgramme)
                             ' The programme is ticked by its full name. The row's centrename must
                             ' be the full name of the centre Centre seeds.
                             s.clprogram.SetItemChecked(s.clprogram.Items.IndexOf("PROGRAMME 30"), True)
                             s.Button2.PerformClick()
                             Dim rows = ViewerRows(s.CrystalReportViewer1)
                             Assert.Equal(1, rows.Rows.Count)
                             Assert.Equal("STUDY CENTRE 30", rows.Rows(0)("centrename"))
                         End Sub)
    End Sub

    ' PRINT saves the registration and prints its hall ticket: the ticket's report is the
    ' registration's row of offlinehallview.
    <Fact>
    Public Sub OfflineEntryPrintPrintsTheHallTicketOfTheRegistration()
        ' The schedule sits thirty days ahead with sequence 0, so the first save numbers its
        ' registration 0001.
        Dim td As Date = Today.AddDays(30)
        Sql("delete from schedules where programcode='7030'")
        Sql("delete from registration where regno like '7030%'")
        Sql("insert into schedules (programcode, testcentrecode, testdate, sequence, testfee, cautiondep) values ('7030', '101', @p0, 0, 500, 0)", td)
        LoginTests.RunUi(Sub()
                             LoginTests.Login("13983", "reg2010")
                             MSSQL.My.MyProject.Forms.Form1.mnuRegistrationOfflineRegistrationEntry.PerformClick()
                             Dim v = MSSQL.My.MyProject.Forms.Vital
                             ' The seventeen boxes take the seventeen characters built below: 4
                             ' for the programme, 3 for the centre, 8 for ddMMyyyy and 2 for "11".
                             Dim boxes = {v.p1, v.p2, v.p3, v.p4, v.t1, v.t2, v.t3, v.d1, v.d2, v.m1, v.m2, v.y1, v.y2, v.y3, v.y4, v.s1, v.s2}
                             Dim digits = "7030101" & td.ToString("ddMMyyyy") & "11"
                             For i = 0 To boxes.Length - 1
                                 boxes(i).Text = digits.Substring(i, 1)
                             Next
                             v.szonename.Text = "Model School"
                             v.cname.Text = "kavya iyer"
                             v.famount.Text = "500"
                             v.Button1.PerformClick()
                             ' Button1 leaves reprintbill showing the ticket, and its viewer must
                             ' hold exactly one row.
                             Dim rows = ViewerRows(MSSQL.My.MyProject.Forms.reprintbill.CrystalReportViewer1)
                             Assert.Equal(1, rows.Rows.Count)
                             ' The number has 4 + 2 + 3 + 6 + 4 = 19 characters and ends 0001,
                             ' following the schedule's sequence 0.
                             Assert.Equal("7030" & "04" & "101" & td.ToString("ddMMyy") & "0001", rows.Rows(0)("regno"))
                             Assert.Equal("New Delhi Test Centre", rows.Rows(0)("testcentrename"))
                         End Sub)
    End Sub

    ' The date search lists the bank's rows with their applications (axisboth); the export writes
    ' them to the workbook saved through the save dialog.
    <Fact>
    Public Sub AxisDateSearchListsAndExportsTheBankRowsWithTheirApplications()
        ' The bank row's formnumber and the application's tregno share the value F30, which links
        ' the two rows.
        Sql("delete from axisbank where formnumber='F30'")
        Sql("delete from aapps where tregno='F30'")
        Sql("insert into axisbank (brid, tranid, trandate, amount, formnumber, formname) values ('B30', 'T30', '2030-03-04', 500, 'F30', 'NEHA JAIN')")
        Sql("insert into aapps (tregno, candidatename, dateregd, pregnos) values ('F30', 'NEHA JAIN', '2030-03-05', '1001')")
        Dim xls = Path.Combine(Path.GetTempPath(), "axisboth30.xls")
        ' Deleting the workbook first means the file opened at the end can only be this run's
        ' export. File.Delete does not throw when the file is absent.
        File.Delete(xls)
        LoginTests.RunUi(Sub()
                             LoginTests.Login("13983", "reg2010")
                             MSSQL.My.MyProject.Forms.Form1.mnuReportsAxisBankApplications.PerformClick()
                             Dim s = MSSQL.My.MyProject.Forms.axis
                             s.RadioButton1.Checked = True
                             ' The range covers the bank row's date and the application's date one
                             ' day later.
                             s.DateTimePicker1.Value = #3/4/2030#
                             s.DateTimePicker2.Value = #3/5/2030#
                             s.Button4.PerformClick()
                             ' The search fills dgboth, whose DataSource must be a DataTable
                             ' holding the one joined row.
                             Dim rows = CType(s.dgboth.DataSource, DataTable)
                             Assert.Equal(1, rows.Rows.Count)
                             Assert.Equal("B30", rows.Rows(0)("brid"))
                             ' The save dialog (Mono's) is answered with the file name.
                             Dim dialog = MSSQL.My.MyProject.Forms.exportmailid.SaveFileDialog1
                             ' Reads a private FileDialog field by name through reflection.
                             ' GetField gives Nothing for a name that is not there, and GetValue
                             ' then throws.
                             Dim field = Function(name As String) GetType(FileDialog).GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(dialog)
                             ' ShowDialog blocks the click below until the dialog closes. A timer
                             ' ticking every 200 ms inside the dialog's message loop fills in the
                             ' answer instead.
                             Dim answer As New Timer With {.Interval = 200}
                             AddHandler answer.Tick, Sub()
                                                         Dim f = CType(field("form"), Form)
                                                         ' Ticks that come before the dialog's form is shown
                                                         ' do nothing, so the timer keeps polling.
                                                         If f Is Nothing OrElse Not f.Visible Then Exit Sub
                                                         ' Stopping first keeps a later tick from clicking
                                                         ' the button a second time.
                                                         answer.Stop()
                                                         CType(field("fileNameComboBox"), ComboBox).Text = xls
                                                         CType(field("openSaveButton"), Button).PerformClick()
                                                     End Sub
                             ' The timer starts before Button18 is clicked, because that click
                             ' only returns once the dialog is answered.
                             answer.Start()
                             s.RadioButton2.Checked = True
                             s.Button18.PerformClick()
                         End Sub)
        ' Excel interop opens the saved workbook after RunUi has returned. Its first column must
        ' hold the header brid above the bank row's B30.
        Dim sheet = New Microsoft.Office.Interop.Excel.Application().Workbooks.Open(xls).Worksheets(1)
        Assert.Equal({"brid", "B30"}, {CStr(sheet.Cells(1, 1).Value), CStr(sheet.Cells(2, 1).Value)})
    End Sub
End Class
