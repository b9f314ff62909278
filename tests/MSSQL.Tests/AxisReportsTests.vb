Imports System.Data.SqlClient
Imports System.IO
Imports Xunit

' Axis Bank Applications (axis) and Enrollment Reports (reports), each opened from Form1's menu
' after the login, on rows the test puts in.
Public Class AxisReportsTests

    ''' <summary>
    ''' Uses the same database as the other test class's helper, but drops the result, because these
    ''' tests only arrange rows with it.
    ''' </summary>
    Private Shared Sub Sql(ByVal text As String, ByVal ParamArray values() As Object)
        TestDb.Sql("sovereign", text, values)
    End Sub

    ''' <summary>
    ''' Logs in, opens the axis form from the menu and returns My.Forms' default instance. Callers
    ''' run it inside RunUi.
    ''' </summary>
    Private Shared Function OpenAxis() As MSSQL.axis
        LoginTests.Login("13983", "reg2010")
        MSSQL.My.MyProject.Forms.Form1.mnuReportsAxisBankApplications.PerformClick()
        Return MSSQL.My.MyProject.Forms.axis
    End Function

    ''' <summary>
    ''' Button20 shows the applications search and Button10 brings back the bank sheet. Contains
    ''' checks that the boxes other tests type into sit inside the group being shown.
    ''' </summary>
    <Fact>
    Public Sub AxisButtonsSwitchBetweenTheBankSheetAndTheApplicationsSearch()
        LoginTests.RunUi(Sub()
                             Dim s = OpenAxis()
                             s.Button20.PerformClick()
                             Assert.False(s.GroupBox4.Visible)
                             Assert.True(s.GroupBox5.Visible)
                             Assert.True(s.GroupBox5.Contains(s.TextBox9))
                             s.Button10.PerformClick()
                             Assert.True(s.GroupBox4.Visible)
                             Assert.False(s.GroupBox5.Visible)
                             Assert.True(s.GroupBox4.Contains(s.TextBox1))
                         End Sub)
    End Sub

    ' Two bank rows of one form name: the search shows "more than one", Button13 goes to the last
    ' and Button16 back to the first.
    <Fact>
    Public Sub AxisFirstButtonShowsTheFirstOfTheMatchingBankRows()
        Sql("delete from axisbank where formname='AXIS TEST 23'")
        Sql("insert into axisbank (brid, tranid, formnumber, formname) values ('B23A', 'T1', 'F23A', 'AXIS TEST 23'), ('B23B', 'T2', 'F23B', 'AXIS TEST 23')")
        LoginTests.RunUi(Sub()
                             Dim s = OpenAxis()
                             s.ListBox2.SelectedItem = "FORMNAME"
                             ' Only the start of the name is typed; the full name is then picked
                             ' from ListBox1.
                             s.TextBox1.Text = "AXIS TEST 2"
                             s.ListBox1.SelectedItem = "AXIS TEST 23"
                             ' With two matches, the form-name box shows this message instead of a
                             ' name until a button picks a row.
                             Assert.Equal("More than one record matches the condition", s.tfna.Text)
                             s.Button13.PerformClick()
                             Assert.Equal("B23B", s.tbid.Text)
                             s.Button16.PerformClick()
                             Assert.Equal("B23A", s.tbid.Text)
                             ' Button16 also fills the other boxes from the first row, so F23A
                             ' appears with B23A.
                             Assert.Equal("F23A", s.tfno.Text)
                         End Sub)
    End Sub

    ' The bank rows of an import day: INSERTON is listed as a date and picks that day's rows.
    <Fact>
    Public Sub AxisSearchByImportDayShowsThatDaysBankRow()
        Sql("delete from axisbank where brid='B24'")
        ' The import time includes an hour, yet typing only the day finds the row, so the search
        ' matches on the day.
        Sql("insert into axisbank (brid, tranid, formnumber, formname, inserton) values ('B24', 'T24', 'F24', 'AXIS TEST 24', '2031-02-03 10:00:00')")
        LoginTests.RunUi(Sub()
                             Dim s = OpenAxis()
                             s.ListBox2.SelectedItem = "INSERTON"
                             s.TextBox1.Text = "20310203"
                             ' Index 0 is the one day listed.
                             s.ListBox1.SelectedIndex = 0
                             Assert.Equal("B24", s.tbid.Text)
                         End Sub)
    End Sub

    ' Three applications of one name: Button2 first, Button11 next, Button12 last, Button3 previous,
    ' each showing the application's name, mobile and temporary registration number.
    <Fact>
    Public Sub AxisApplicationButtonsStepThroughTheMatchingApplications()
        Sql("delete from aapps where candidatename='APP TEST TWENTYTHREE'")
        ' The three rows have rising mobile numbers, temporary numbers and registration days, so
        ' each step can be told apart by treg.
        Sql("insert into aapps (candidatename, candidatemobile, tregno, dateregd) values ('APP TEST TWENTYTHREE', '9000000231', 'T231', '2024-01-05'), ('APP TEST TWENTYTHREE', '9000000232', 'T232', '2024-01-06'), ('APP TEST TWENTYTHREE', '9000000233', 'T233', '2024-01-07')")
        LoginTests.RunUi(Sub()
                             Dim s = OpenAxis()
                             s.Button20.PerformClick()
                             s.ListBox3.SelectedItem = "CANDIDATENAME"
                             s.TextBox9.Text = "TWENTYTHREE"
                             s.ListBox4.SelectedItem = "APP TEST TWENTYTHREE"
                             Assert.True(s.Button11.Enabled)
                             s.Button2.PerformClick()
                             Assert.Equal("T231", s.treg.Text)
                             Assert.Equal("App Test Twentythree", s.tcname.Text)
                             s.Button11.PerformClick()
                             Assert.Equal("T232", s.treg.Text)
                             Assert.Equal("9000000232", s.tmob.Text)
                             s.Button12.PerformClick()
                             Assert.Equal("T233", s.treg.Text)
                             ' The registration day is shown as a two-digit day, a short month
                             ' name and a four-digit year.
                             Assert.Equal("07-Jan-2024", s.tdtr.Text)
                             ' Next at the last application stays on T233 instead of wrapping to
                             ' the first.
                             s.Button11.PerformClick()
                             Assert.Equal("T233", s.treg.Text)
                             s.Button3.PerformClick()
                             Assert.Equal("T232", s.treg.Text)
                         End Sub)
    End Sub

    ' AE (Button17) exports the Axis Bank registrations of the picked bill dates, the rows of its own
    ' query, to the workbook named in the save dialog.
    <Fact>
    Public Sub AxisAEExportWritesTheRegistrationsOfThePickedDates()
        ' Deleting by prefix clears any 35AE registrations left from earlier runs.
        Sql("delete from registration where regno like '35AE%'")
        Sql("insert into registration (regno, tregno, candidatename, testdate, drawnfrom, billdate) values ('35AE031', 'T351', 'AXIS ONE', '2010-12-26', 'Axis Bank', '2030-06-10'), ('35AE032', 'T352', 'AXIS TWO', '2010-12-26', 'Axis Bank', '2030-06-12')")
        ' The test uses its own directory under the temp folder. The file is deleted first so that
        ' a workbook left by an earlier run cannot pass the check.
        Dim xls = Path.Combine(Path.GetTempPath(), "axisae35", "ae.xls")
        Directory.CreateDirectory(Path.GetDirectoryName(xls))
        File.Delete(xls)
        LoginTests.RunUi(Sub()
                             Dim s = OpenAxis()
                             s.RadioButton4.Checked = True
                             s.DateTimePicker1.Value = #6/10/2030#
                             ' The range covers the first row's bill date but not the second's,
                             ' which falls one day past the end, so only one registration is
                             ' written.
                             s.DateTimePicker2.Value = #6/11/2030#
                             ' SaveAs answers the save dialog with this path while Button17's
                             ' click runs.
                             SelectionObjectsTests.SaveAs(xls, Sub() s.Button17.PerformClick())
                         End Sub)
        ' Excel is opened through interop; both Worksheets and Cells count from 1.
        Dim sheet = New Microsoft.Office.Interop.Excel.Application().Workbooks.Open(xls).Worksheets(1)
        ' Row 1 holds the header, row 2 the first registration, and row 3 must be empty. Appending
        ' "" turns an empty cell's Nothing into "" so that it compares equal.
        Assert.Equal({"tregno", "T351", "AXIS ONE", ""}, {CStr(sheet.Cells(1, 1).Value), CStr(sheet.Cells(2, 1).Value), CStr(sheet.Cells(2, 3).Value), CStr(sheet.Cells(3, 1).Value) & ""})
    End Sub

    ''' <summary>
    ''' Takes the first DataGridView inside the report viewer and returns its DataSource as a
    ''' DataTable. First throws when the viewer holds no grid.
    ''' </summary>
    Private Shared Function ViewerRows(ByVal s As MSSQL.reports) As DataTable
        Dim grid = s.CrystalReportViewer1.Controls.OfType(Of DataGridView)().First()
        Return CType(grid.DataSource, DataTable)
    End Function

    ' The names picked give their codes, and Refresh lists the registrations of those codes only.
    <Fact>
    Public Sub EnrollmentReportsRefreshListsTheRegistrationsOfThePickedCentreAndProgramme()
        Sql("delete from regaddresses where regcentrecode='R23'")
        Sql("delete from testcentres where testcentrecode='T23'")
        Sql("delete from programs where programcode='P23'")
        Sql("delete from registration where regno like '23RR%'")
        Sql("insert into regaddresses (regcentrename, regcentrecode, shortname) values ('REG CENTRE 23', 'R23', 'RC23')")
        Sql("insert into testcentres (testcentrecode, testcentrename, controlcentre) values ('T23', 'TEST CENTRE 23', 'R23')")
        Sql("insert into programs (programcode, programname) values ('P23', 'PROGRAMME 23')")
        ' Only 23RR1 has reg centre R23, test centre T23 and programme P23. 23RR2 differs in
        ' programme and 23RR3 in reg centre, so each of the three codes has to filter.
        Sql("insert into registration (regno, candidatename, regcentre, testcentre, preference1, regby) values ('23RR1', 'CANDIDATE ONE', 'R23', 'T23', 'P23', '13983-ADMIN'), ('23RR2', 'CANDIDATE TWO', 'R23', 'T23', 'X23', '13983-ADMIN'), ('23RR3', 'CANDIDATE THREE', 'Q23', 'T23', 'P23', '13983-ADMIN')")
        LoginTests.RunUi(Sub()
                             LoginTests.Login("13983", "reg2010")
                             MSSQL.My.MyProject.Forms.Form1.mnuReportsEnrollmentReports.PerformClick()
                             ' The menu item leaves REPORTNO at 5.
                             Assert.Equal(5, MSSQL.modGlob.REPORTNO)
                             Dim s = MSSQL.My.MyProject.Forms.reports
                             s.Cmbreg.SelectedItem = "REG CENTRE 23"
                             s.cmbtest.SelectedItem = "TEST CENTRE 23"
                             s.cmbprog.SelectedItem = "PROGRAMME 23"
                             ' Picking each name fills its code box, and Refresh then filters on
                             ' these codes.
                             Assert.Equal("R23", s.trcc.Text)
                             Assert.Equal("T23", s.ttcc.Text)
                             Assert.Equal("P23", s.tpc.Text)
                             s.brefresh.PerformClick()
                             Dim rows = ViewerRows(s)
                             Assert.Equal(1, rows.Rows.Count)
                             Assert.Equal("23RR1", rows.Rows(0)("regno"))
                         End Sub)
    End Sub

    ' Button5 lists the enrollment's receipts and its enrollment date, a receipt picked shows its bill;
    ' Close closes.
    <Fact>
    Public Sub EnrollmentReportsListTheReceiptsOfTheEnrollmentAndShowTheBillOfThePickedOne()
        Const Eno = "23E0000000001"
        ' The enrollment number is bound as @p0, so each statement touches only this enrollment's
        ' rows.
        Sql("delete from payments where enrollmentno=@p0", Eno)
        Sql("delete from enrollments where enrollmentno=@p0", Eno)
        Sql("insert into enrollments (enrollmentno, enrollmentdate) values (@p0, '2024-02-03')", Eno)
        ' Four payments: one receipt twice, another once and one blank.
        Sql("insert into payments (enrollmentno, receiptno) values (@p0, 'R23/Course Fee/1'), (@p0, 'R23/Course Fee/1'), (@p0, 'R23/Books/2'), (@p0, '')", Eno)
        LoginTests.RunUi(Sub()
                             LoginTests.Login("13983", "reg2010")
                             MSSQL.My.MyProject.Forms.Form1.mnuReportsEnrollmentReports.PerformClick()
                             Dim s = MSSQL.My.MyProject.Forms.reports
                             ' ENO is set on the enrollment form's default instance before Button5
                             ' runs, so the listing is for this number.
                             MSSQL.My.MyProject.Forms.enrollment.ENO = Eno
                             s.Button5.PerformClick()
                             ' Trace: the duplicate receipt appears once, the blank not at all,
                             ' and the remaining two are in text order, Books before Course Fee.
                             Assert.Equal({"R23/Books/2", "R23/Course Fee/1"}, s.accountcat.Items.Cast(Of Object).Select(Function(i) i.ToString()).ToArray())
                             Assert.Equal("03-Feb-2024", s.enroldate.Text)
                             s.accountcat.SelectedItem = "R23/Course Fee/1"
                             ' The Select is lazy, so Assert.Contains enumerates it only after the
                             ' pick has filled the viewer.
                             Dim bill = s.CrystalReportViewer1.Controls.OfType(Of DataGridView)().Select(Function(g) CType(g.DataSource, DataTable))
                             Assert.Contains(bill, Function(r) r.Columns.Contains("enrollmentno") AndAlso r.Rows.Count = 1 AndAlso Eno.Equals(r.Rows(0)("enrollmentno")))
                             s.Button21.PerformClick()
                             Assert.False(s.Visible)
                         End Sub)
    End Sub
End Class
