Imports System.Reflection
Imports Xunit

' Bank Statement Linking (Insupdate), Test Schedules' Edit (Schedule) and Fee Plans' search
' (controltables), from Form1's menu after the login, on rows the test puts in.
Public Class ScheduleAndLinkingTests

    Private Shared Function Sql(ByVal text As String, ByVal ParamArray values() As Object) As Object
        Return TestDb.Sql("sovereign", text, values)
    End Function

    ''' <summary>
    ''' LinkLabel has no PerformClick, so its protected OnLinkClicked is called through reflection
    ''' with the first link. This raises LinkClicked as a user's click would.
    ''' </summary>
    Private Shared Sub ListStatement(ByVal s As MSSQL.Insupdate)
        GetType(LinkLabel).GetMethod("OnLinkClicked", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(s.LinkLabel2, {New LinkLabelLinkClickedEventArgs(s.LinkLabel2.Links(0))})
    End Sub

    ''' <summary>
    ''' Raises CellContentClick for column 0 of the given row through the protected method, so the
    ''' grid's handlers run as on a real click.
    ''' </summary>
    Private Shared Sub ClickCell(ByVal grid As DataGridView, ByVal row As Integer)
        GetType(DataGridView).GetMethod("OnCellContentClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(grid, {New DataGridViewCellEventArgs(0, row)})
    End Sub

    ' A statement line whose instrument has no unlinked payment lists none, not the payments of the
    ' line clicked before it.
    <Fact>
    Public Sub StatementLineWithoutPaymentsListsNone()
        Sql("delete from dbsstatement where [Instrument no] in ('LS970001', 'LS970002')")
        Sql("delete from paymentsdummyv where instrumentno in ('LS970001', 'LS970002')")
        ' Both lines are unlinked credits, but only LS970001 gets a payment. Clicking LS970002
        ' second must empty the payment grid rather than keep LS970001's row.
        Sql("insert into dbsstatement ([Instrument no], remarks, [instrument date], [credit amount], [debit amount]) values ('LS970001', 'Count 0', '2026-04-02', 5000, 0), ('LS970002', 'Count 0', '2026-04-02', 3000, 0)")
        Sql("insert into paymentsdummyv (instrumentid, instrumentno, insdated, insamount, status) values ('MJ1', 'LS970001', '2026-04-02', 5000, 'DEPOSITED')")
        LoginTests.RunUi(Sub()
                             LoginTests.Login("13983", "reg2010")
                             MSSQL.My.MyProject.Forms.Form1.mnuEnrollmentBankStatementLinking.PerformClick()
                             Dim s = MSSQL.My.MyProject.Forms.Insupdate
                             ListStatement(s)
                             Dim rows = s.dgstatement.Rows.Cast(Of DataGridViewRow)
                             ClickCell(s.dgstatement, rows.First(Function(r) "LS970001".Equals(r.Cells(0).Value)).Index)
                             ' The new-row placeholder is left out of the count, so an empty list
                             ' counts 0 whether or not the grid allows adding rows.
                             Assert.Equal(1, s.dgpayments.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
                             ClickCell(s.dgstatement, rows.First(Function(r) "LS970002".Equals(r.Cells(0).Value)).Index)
                             Assert.Equal(0, s.dgpayments.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
                         End Sub)
    End Sub

    ' A payment linked to one statement line, linked again (confirmed) to another credit line of its
    ' instrument: the first line is unlinked and the payment holds the new line only.
    <Fact>
    Public Sub RelinkingAPaymentUnlinksItsEarlierStatementLine()
        Sql("delete from dbsstatement where [Instrument no]='LS980001'")
        Sql("delete from paymentsdummyv where instrumentno='LS980001'")
        ' The earlier line starts already linked to payment MK1: its sovereignupdate is Done and
        ' its paymentlink is MK1. The payment's creditlink points back to it below.
        Sql("insert into dbsstatement ([Instrument no], remarks, [instrument date], [credit amount], [debit amount], sovereignupdate, paymentlink) values ('LS980001', null, '2026-04-02', 5000, 0, 'Done', 'MK1')")
        ' slno is assigned by the database, so it is read back. The second line shares the
        ' instrument and is found by its remarks, Count 0.
        Dim oldslno = CStr(Sql("select slno from dbsstatement where [Instrument no]='LS980001'"))
        Sql("insert into dbsstatement ([Instrument no], remarks, [instrument date], [credit amount], [debit amount]) values ('LS980001', 'Count 0', '2026-04-03', 5000, 0)")
        Dim newslno = CStr(Sql("select slno from dbsstatement where [Instrument no]='LS980001' and remarks='Count 0'"))
        Sql("insert into paymentsdummyv (instrumentid, instrumentno, insdated, insamount, status, creditlink) values ('MK1', 'LS980001', '2026-04-02', 5000, 'DEPOSITEDST', @p0)", oldslno)
        LoginTests.RunUi(Sub()
                             LoginTests.Login("13983", "reg2010")
                             MSSQL.My.MyProject.Forms.Form1.mnuEnrollmentBankStatementLinking.PerformClick()
                             Dim s = MSSQL.My.MyProject.Forms.Insupdate
                             ListStatement(s)
                             ' The new line is found by slno in cell 11 of the statement grid.
                             ' Clicking payment row 0 then starts the relink, which is confirmed
                             ' through answerYes.
                             ClickCell(s.dgstatement, s.dgstatement.Rows.Cast(Of DataGridViewRow).First(Function(r) newslno.Equals(CStr(r.Cells(11).Value))).Index)
                             ClickCell(s.dgpayments, 0)
                         End Sub, answerYes:=True)
        ' ifnull turns NULL into an empty string, so the old line must read Count x with no
        ' paymentlink. The new line must read Done|MK1, and the payment must have no debitlink and
        ' a creditlink of the new slno only.
        Assert.Equal("Count x|", CStr(Sql("select concat(ifnull(remarks, ''), '|', ifnull(paymentlink, '')) from dbsstatement where slno=@p0", oldslno)))
        Assert.Equal("Done|MK1", CStr(Sql("select concat(sovereignupdate, '|', paymentlink) from dbsstatement where slno=@p0", newslno)))
        Assert.Equal("|" & newslno, CStr(Sql("select concat(ifnull(debitlink, ''), '|', creditlink) from paymentsdummyv where instrumentid='MK1'")))
    End Sub

    ' Test Schedules > Edit: Import of a sheet that also lists a candidate not yet seated (no room,
    ' seat or sheet numbers) seats the others and leaves that one as it is, with no error.
    <Fact>
    Public Sub ScheduleImportPassesOverACandidateWithoutASeat()
        Sql("delete from registration where testcentre='101' and testdate='2031-05-14'")
        ' Two live registrations at centre 101 on the same date. Only SU0401 is given a seat in
        ' the sheet.
        Sql("insert into registration (regno, testcentre, testdate, class, live) values ('SU0401', '101', '2031-05-14', '04', 1), ('SU0402', '101', '2031-05-14', '04', 1)")
        Dim xls = IO.Path.Combine(IO.Directory.CreateDirectory(IO.Path.Combine(Environment.CurrentDirectory, "c:")).FullName, "schedule101.xls")
        ' Any earlier schedule101.xls is removed so the import reads only the sheet written next.
        IO.File.Delete(xls)
        ' SU0401 has room R9, seat 1 and sheet 9001. SU0402 has every seat column empty, which is
        ' the case the import must pass over.
        SelectionObjectsTests.Workbook(xls, {"regno", "roomno", "seatno", "omrno", "omrno1", "omrno2"},
                                       {"SU0401", "R9", "1", "9001", Nothing, Nothing},
                                       {"SU0402", Nothing, Nothing, Nothing, Nothing, Nothing})
        Dim boxes = LoginTests.RunUi(Sub()
                                         LoginTests.Login("13983", "reg2010")
                                         MSSQL.My.MyProject.Forms.Form1.mnuTestSchedulesEdit.PerformClick()
                                         Dim s = MSSQL.My.MyProject.Forms.Schedule
                                         s.cmbtest.Text = "New Delhi Test Centre"
                                         s.cmbtdate.Text = "2031-05-14"
                                         s.Button7.PerformClick()
                                     End Sub)
        ' No message may end with LF1.1, the import's success text must appear, and SU0401's room,
        ' seat and sheet must come back joined by spaces as R9 1 9001.
        Assert.DoesNotContain(boxes, Function(b) b.EndsWith("LF1.1"))
        Assert.Contains("Seating Arrangement Imported.", boxes)
        Assert.Equal("R9 1 9001", CStr(Sql("select concat(roomno, ' ', seatno, ' ', omrno) from registration where regno='SU0401'")))
    End Sub

    ' Fee Plans' Search: a record found in testresultsnew is the one shown.
    <Fact>
    Public Sub SearchShowsTheRecordFoundInTestResultsNew()
        Sql("delete from testresultsnew where regno='CT990001'")
        ' The record exists only in testresultsnew, with testresults cleared, so the one row found
        ' must come from testresultsnew.
        Sql("delete from testresults where regno='CT990001'")
        Sql("insert into testresultsnew (regno, testname) values ('CT990001', 'Test 99')")
        LoginTests.RunUi(Sub()
                             LoginTests.Login("13983", "reg2010")
                             MSSQL.My.MyProject.Forms.Form1.mnuFeeDetailsFeePlans.PerformClick()
                             Dim c = MSSQL.My.MyProject.Forms.controltables
                             ' IndexOf returns -1 if regno is not listed, and SetItemChecked then
                             ' throws. So the search field must be among fieldlist's items.
                             c.fieldlist.SetItemChecked(c.fieldlist.Items.IndexOf("regno"), True)
                             c.tnum.Text = "CT990001"
                             c.Button1.PerformClick()
                             Dim rows = CType(c.dgboard.DataSource, DataTable).Rows
                             Assert.Equal(1, rows.Count)
                             Assert.Equal("Test 99", rows(0)("testname"))
                         End Sub)
    End Sub
End Class
