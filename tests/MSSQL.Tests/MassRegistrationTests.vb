Imports System.Data.SqlClient
Imports System.Reflection
Imports Xunit

' Mass Registration (mass1) of 010, from Form1's menu after the login: the schools of a PIN, a
' school added to the register, and Insert, which numbers and saves the registrations asked for.
Public Class MassRegistrationTests

    ' Sunrise School at PIN 730001; programme 7301 (class M7) at test centre 731 in 25 days, fee 500
    ' with a caution deposit of 100, whose last number is 10.
    Private Shared Function PutSchedule() As Date
        ' The test date is set 25 days from today, so the schedule is always in the future; the
        ' registration numbers below carry this date.
        Dim td As Date = Today.AddDays(25)
        ' Each insert is preceded by a delete of the same key, so reruns raise no duplicate-key
        ' errors. PIN 730001 then lists only Sunrise School.
        Sql("schoolregister", "delete from clean_schools where schoolpin='730001'")
        Sql("schoolregister", "insert into clean_schools (id, schoolname, schoolcity, schoolpin) values (7301, 'Sunrise School', 'Agra', '730001')")
        Sql("sovereign", "delete from classes where class='M7'")
        Sql("sovereign", "insert into classes (class) values ('M7')")
        Sql("sovereign", "delete from boards where board='Mass Board'")
        Sql("sovereign", "insert into boards (board) values ('Mass Board')")
        Sql("sovereign", "delete from programs where programcode='7301'")
        Sql("sovereign", "insert into programs (programcode, programname, eligibility) values ('7301', 'Mass Test Programme', 'M7')")
        Sql("sovereign", "delete from testcentres where testcentrecode='731'")
        Sql("sovereign", "insert into testcentres (testcentrecode, testcentrename, controlcentre) values ('731', 'Mass Test Centre', '11')")
        Sql("sovereign", "delete from schedules where programcode='7301'")
        ' The fee of 500 plus the deposit of 100 gives 600 a registration, so 3 registrations give
        ' 1800. Sequence 10 makes the next numbers 0011 to 0013.
        Sql("sovereign", "insert into schedules (programcode, testcentrecode, testdate, sequence, testfee, cautiondep, acname, plancode) values ('7301', '731', @p0, 10, 500, 100, 'Mass Account', 'MP1')", td)
        ' Registrations whose number starts with the programme code are removed, so the counts
        ' below see only this run's rows.
        Sql("sovereign", "delete from registration where regno like '7301%'")
        Return td
    End Function

    ' What the user's leaving a box or entering one raises (no focus moves under Xvfb).
    Friend Shared Sub Raise(ByVal box As Control, ByVal handler As String)
        ' The protected focus handler named is looked up by name and invoked by reflection; a
        ' misspelt name returns Nothing from GetMethod, and Invoke then throws.
        GetType(Control).GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(box, {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' The menu item is expected to show the default mass1 instance, which is returned so the test
    ''' drives the same form the user sees.
    ''' </summary>
    Private Shared Function Open() As MSSQL.mass1
        LoginTests.Login("13983", "reg2010")
        MSSQL.My.MyProject.Forms.Form1.mnuRegistrationMassRegistration.PerformClick()
        Return MSSQL.My.MyProject.Forms.mass1
    End Function

    <Fact>
    Public Sub PinListsSchoolsInsertAddsOneAndInsertRegistersTheCountAsked()
        Dim td = PutSchedule()
        Dim schools As String() = Nothing
        Dim grid As DataTable = Nothing
        Dim shown As String() = Nothing
        Dim boxes = LoginTests.RunUi(Sub()
                                         Dim m = Open()
                                         m.tpin.Text = "730001"
                                         ' Leaving the PIN box is expected to fill cschool with
                                         ' the PIN's schools followed by the "Not Found" entry.
                                         Raise(m.tpin, "OnLostFocus")
                                         schools = m.cschool.Items.Cast(Of String).ToArray()
                                         ' Choosing "Not Found" and filling name, address and city
                                         ' lets Button1 add the school. It is stored in title
                                         ' case, as the lookup at the assertions shows.
                                         m.cschool.SelectedItem = "Not Found"
                                         m.tsname.Text = "morning star school"
                                         m.tsadd.Text = "2 mall road"
                                         m.tscity.Text = "agra"
                                         m.Button1.PerformClick()
                                         ' GotFocus is raised on cboard before the selections, as
                                         ' entering the box would.
                                         Raise(m.cboard, "OnGotFocus")
                                         m.cboard.SelectedItem = "Mass Board"
                                         m.cclass.SelectedItem = "M7"
                                         m.cprogram.SelectedItem = "Mass Test Programme"
                                         m.ctc.SelectedItem = "Mass Test Centre"
                                         ' Index 0 is the only test date, because PutSchedule
                                         ' inserts one schedule for the programme.
                                         m.ctd.SelectedIndex = 0
                                         m.csc.SelectedItem = "SC01"
                                         m.tnos.Text = "3"
                                         ' 3 × (500 + 100) = 1800: the amount follows the count
                                         ' with no button pressed.
                                         Assert.Equal("1800", m.tamt.Text)
                                         m.Button4.PerformClick()
                                         grid = CType(m.DataGridView1.DataSource, DataTable)
                                         ' The form's values are captured inside the UI body,
                                         ' because RunUi disposes every open form once the body
                                         ' returns.
                                         shown = {m.cschool.Text, m.tsch.Text, m.tcd.Text, m.tac.Text, m.trc.Text, m.Label32.Text}
                                     End Sub)
        ' Any message box recorded fails the test, and their texts are joined into the failure
        ' message.
        Assert.True(boxes.Count = 0, String.Join(" | ", boxes))
        Assert.Equal({"Sunrise School", "Not Found"}, schools)
        ' The school's id is read back from the register and compared as text with tsch.
        Dim id = Sql("schoolregister", "select id from clean_schools where schoolname='Morning Star School' and schoolpin='730001'")
        ' The school inserted is picked, the fee gives its deposit and account, the centre is the user's.
        Assert.Equal({"Morning Star School", id.ToString, "100", "Mass Account", "New Delhi Registration Centre", "3 Records"}, shown)
        ' Each number is programme 7301, then 04, then centre 731, then the test date as ddMMyy,
        ' then a four-digit sequence.
        Dim first = "7301" & "04" & "731" & td.ToString("ddMMyy")
        ' The sequence continues from the schedule's 10, giving 0011, 0012 and 0013 in grid order.
        Assert.Equal({first & "0011", first & "0012", first & "0013"}, grid.Rows.Cast(Of DataRow).Select(Function(r) r("regno").ToString).ToArray())
        ' All three rows must carry the school, 600, the user, centre 11, study centre SC01, class
        ' M7 and a student id.
        Assert.Equal(3, CInt(Sql("sovereign", "select count(*) from registration where regno like '7301%' and schoolid=@p0 and amount=600 and regby='13983-ADMIN' and regcentre='11' and studycentre='SC01' and class='M7' and sid is not null", id)))
        ' The schedule's sequence advances by the count saved: 10 + 3 = 13.
        Assert.Equal(13, CInt(Sql("sovereign", "select sequence from schedules where programcode='7301'")))
    End Sub

    <Fact>
    Public Sub WrongPinAndZeroCountStopWithTheirMessage()
        ' Only the rows PutSchedule puts in are needed; the test date it returns is not used.
        PutSchedule()
        Dim listed As Integer = -1
        Dim boxes = LoginTests.RunUi(Sub()
                                         Dim m = Open()
                                         ' A letter in the PIN makes it invalid; the first
                                         ' "Invalid PIN code" box comes from leaving the box.
                                         m.tpin.Text = "73A001"
                                         Raise(m.tpin, "OnLostFocus")
                                         ' Insert with the same bad PIN gives the second "Invalid
                                         ' PIN code" box, and no school is listed.
                                         m.Button4.PerformClick()
                                         listed = m.cschool.Items.Count
                                         m.tpin.Text = "730001"
                                         ' With a valid PIN but a count of 0, Insert stops with
                                         ' the third message, so all three texts are asserted in
                                         ' order.
                                         m.tnos.Text = "0"
                                         m.Button4.PerformClick()
                                     End Sub)
        Assert.Equal({"Invalid PIN code", "Invalid PIN code", "Please enter how many registrations are required."}, boxes)
        Assert.Equal(0, listed)
        ' None of the three stops saved a registration.
        Assert.Equal(0, CInt(Sql("sovereign", "select count(*) from registration where regno like '7301%'")))
    End Sub
End Class
