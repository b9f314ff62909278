Imports System.Data.SqlClient
Imports System.Reflection
Imports Xunit

' The last screens of 010 brought into the build (plain views), each opened from Form1's menu after
' the login, on rows the test puts in.
Public Class LegacyScreenTests

    ''' <summary>
    ''' Passes the statement and its values to TestDb.Sql against the sovereign database and drops
    ''' the scalar it returns, so the test methods here only run statements.
    ''' </summary>
    Private Shared Sub Sql(ByVal text As String, ByVal ParamArray values() As Object)
        TestDb.Sql("sovereign", text, values)
    End Sub

    ''' <summary>
    ''' One statement line and two payments share an instrument number, and only one of the payments
    ''' has an rplgroup. Clicking the line is expected to list only the payment without a group.
    ''' </summary>
    <Fact>
    Public Sub BankStatementLineListsTheUnlinkedPaymentsOfItsInstrument()
        ' The rows for this instrument number are deleted first in both tables, so a rerun inserts
        ' into the same empty state and no earlier payment adds to the grid.
        Sql("delete from dbsstatement where [Instrument no]='LS900001'")
        Sql("delete from paymentsdummyv where instrumentno='LS900001'")
        Sql("insert into dbsstatement ([Instrument no], remarks, [instrument date], [credit amount], [debit amount]) values ('LS900001', 'Count 0', '2026-04-02', 5000, 0)")
        Sql("insert into paymentsdummyv (instrumentid, instrumentno, insdated, insamount, status) values ('LSI1', 'LS900001', '2026-04-02', 5000, 'DEPOSITED'), ('LSI2', 'LS900001', '2026-04-02', 5000, 'DEPOSITED')")
        ' Giving LSI2 an rplgroup is the only difference between the two payments, and it is what
        ' the single-element assertion below depends on.
        Sql("update paymentsdummyv set rplgroup='R1' where instrumentid='LSI2'")
        LoginTests.RunUi(Sub()
                             LoginTests.Login("13983", "reg2010")
                             MSSQL.My.MyProject.Forms.Form1.mnuEnrollmentBankStatementLinking.PerformClick()
                             Dim s = MSSQL.My.MyProject.Forms.Insupdate
                             ' LinkLabel has no PerformClick, so its protected OnLinkClicked is
                             ' invoked by reflection with the first link. This raises LinkClicked
                             ' as a user's click would, and the statement grid is expected to be
                             ' filled afterwards.
                             GetType(LinkLabel).GetMethod("OnLinkClicked", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(s.LinkLabel2, {New LinkLabelLinkClickedEventArgs(s.LinkLabel2.Links(0))})
                             ' First throws if no statement row holds the instrument number in its
                             ' first cell. The test then fails here, before any click on the grid.
                             Dim row = s.dgstatement.Rows.Cast(Of DataGridViewRow).First(Function(r) "LS900001".Equals(r.Cells(0).Value))
                             ' OnCellContentClick with column 0 and the found row's index raises
                             ' CellContentClick as a click on that row's first cell.
                             GetType(DataGridView).GetMethod("OnCellContentClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(s.dgstatement, {New DataGridViewCellEventArgs(0, row.Index)})
                             ' The grid's placeholder row for new entries is skipped, and column
                             ' 10 of every other row is read as the payment's instrument id.
                             Dim ids = s.dgpayments.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) CStr(r.Cells(10).Value)).ToList()
                             ' The array must match in count and order, so the grouped LSI2 or any
                             ' duplicate row fails the test.
                             Assert.Equal({"LSI1"}, ids)
                         End Sub)
    End Sub

    ''' <summary>
    ''' Three live candidates are at centre 101: two in class 04 and one in class 05. The expected
    ''' seating alternates the classes in one room, and OMR numbers follow the seat order from the
    ''' first number typed.
    ''' </summary>
    <Fact>
    Public Sub ScheduleSeatsTheCentresCandidatesRoomByRoomInClassTurns()
        ' The centre's registrations and the control sheet rows for the date are cleared, so seat
        ' numbers and the Room1 count start fresh on each run.
        Sql("delete from registration where testcentre='101' and testdate='2031-05-10'")
        Sql("delete from cntlsheet where testdate='2031-05-10'")
        Sql("insert into registration (regno, testcentre, testdate, class, live) values ('SC0401', '101', '2031-05-10', '04', 1), ('SC0402', '101', '2031-05-10', '04', 1), ('SC0501', '101', '2031-05-10', '05', 1)")
        LoginTests.RunUi(Sub()
                             LoginTests.Login("13983", "reg2010")
                             MSSQL.My.MyProject.Forms.Form1.mnuTestSchedulesEdit.PerformClick()
                             Dim s = MSSQL.My.MyProject.Forms.Schedule
                             s.cmbtest.Text = "New Delhi Test Centre"
                             s.cmbtdate.Text = "2031-05-10"
                             s.availroom.Text = "1"
                             s.sessions.Text = "1"
                             s.omrs.Text = "5000"
                             ' LostFocus is raised on cmbtest by reflection, as leaving the box
                             ' would; it comes after the centre, date, room, session and OMR boxes
                             ' are filled.
                             GetType(Control).GetMethod("OnLostFocus", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(s.cmbtest, {EventArgs.Empty})
                             s.Button9.PerformClick()
                             ' Row 0 of board and of dgcol is filled before Button3, so these
                             ' values are in place when the schedule is made.
                             s.board.Item(2, 0).Value = "10"
                             s.board.Item(3, 0).Value = "2"
                             s.board.Item(4, 0).Value = "1"
                             s.dgcol.Item(0, 0).Value = 2
                             s.dgcol.Item(1, 0).Value = 1
                             s.Button3.PerformClick()
                         End Sub)
        ' RunUi has joined the UI thread and disposed its forms by now, so the saved seating is
        ' read through a new connection.
        Using cn As New SqlConnection("Data Source=127.0.0.1;Initial Catalog=sovereign;User ID=sa;Password=sa")
            Dim seats As New List(Of String)
            cn.Open()
            ' Ordering by seatno makes the list follow the seats, which the alternating-class
            ' assertion relies on.
            Dim rd = New SqlCommand("select regno, roomno, seatno, omrno from registration where testcentre='101' and testdate='2031-05-10' order by seatno", cn).ExecuteReader()
            While rd.Read()
                seats.Add(String.Join(" ", rd(0), rd(1), rd(2), rd(3)))
            End While
            rd.Close()
            ' Seats 1 to 3 go class 04, 05, 04, and the OMR numbers run 5000, 5001, 5002 from the
            ' omrs box in the same order.
            Assert.Equal({"SC0401 Room1 1 5000", "SC0501 Room1 2 5001", "SC0402 Room1 3 5002"}, seats)
            ' One control sheet row is expected for the single room on the date.
            Assert.Equal(1, CInt(New SqlCommand("select count(*) from cntlsheet where testdate='2031-05-10' and room='Room1'", cn).ExecuteScalar()))
        End Using
    End Sub
End Class
