Imports System.Data.SqlClient
Imports Xunit

' The offline registration screens of 010 (offreg "Offline Registration", Vital "Offline
' Registration Entry") and the pickers (programs, testcents) their help buttons open, each from
' Form1's menu after the login.
Public Class OfflineRegTests

    ' Picks the grid's row whose bound row holds the value in the column named, as the user clicks it.
    Private Shared Sub PickRow(ByVal grid As DataGridView, ByVal column As String, ByVal value As String)
        ' Rows are matched on their bound DataRowView's column, read as a string, not on the
        ' displayed cells.
        For Each r As DataGridViewRow In grid.Rows
            ' Rows with no DataRowView behind them, such as the placeholder row for new entries,
            ' give Nothing and are skipped.
            Dim item = TryCast(r.DataBoundItem, DataRowView)
            If item IsNot Nothing AndAlso item(column).ToString = value Then
                ' Clearing the selection first makes the matched row SelectedRows(0) for the
                ' caller. Only the selection changes and no click event is raised.
                grid.ClearSelection()
                r.Selected = True
                Exit Sub
            End If
        Next
        ' A value that is not in the grid fails the test here with the value named, instead of a
        ' later step acting on no selection.
        Throw New InvalidOperationException(value & " is not in the grid")
    End Sub

    <Fact>
    Public Sub ProgramPickerHandsThePickedCodeToTheApplicationForm()
        ' The programme's eligibility of 9 is what the class boxes are expected to show as 09.
        Sql("sovereign", "delete from programs where programcode='7094'")
        Sql("sovereign", "insert into programs (programcode, programname, eligibility) values ('7094', 'Picker Test Programme', '9')")
        Dim f As MSSQL.regform = Nothing
        Dim shown As String = Nothing
        Dim boxes = LoginTests.RunUi(Sub()
                                         LoginTests.Login("13983", "reg2010")
                                         MSSQL.My.MyProject.Forms.Form1.mnuRegistrationApplicationForm.PerformClick()
                                         f = MSSQL.My.MyProject.Forms.regform
                                         ' Button5 is expected to open the programs picker's
                                         ' default instance, which is then read through My.Forms.
                                         f.Button5.PerformClick()
                                         Dim p = MSSQL.My.MyProject.Forms.programs
                                         PickRow(p.DataGridView1, "ProgramCode", "7094")
                                         ' Cells(1) of the picked row is expected to show the
                                         ' programme name.
                                         shown = CStr(p.DataGridView1.SelectedRows(0).Cells(1).FormattedValue)
                                         ' Button1 hands the pick back to regform. Its boxes are
                                         ' read after RunUi, because f still refers to the same
                                         ' object.
                                         p.Button1.PerformClick()
                                     End Sub)
        Assert.True(boxes.Count = 0, String.Join(" | ", boxes))
        Assert.Equal("Picker Test Programme", shown)
        ' Each of the four programme boxes holds one digit of the code.
        Assert.Equal("7094", f.p1.Text & f.p2.Text & f.p3.Text & f.p4.Text)
        ' The eligibility 9 comes back as two digits, 09, across c1 and c2.
        Assert.Equal("09", f.c1.Text & f.c2.Text)
    End Sub

    <Fact>
    Public Sub TestCentrePickerHandsThePickedCodeToTheOfflineRegistration()
        ' The test centre is put under control centre 11, the centre RunUi writes to the registry
        ' before the screens open.
        Sql("sovereign", "delete from testcentres where testcentrecode='793'")
        Sql("sovereign", "insert into testcentres (testcentrecode, testcentrename, controlcentre) values ('793', 'Picker Test Centre', '11')")
        Dim o As MSSQL.offreg = Nothing
        Dim shown As String = Nothing
        Dim boxes = LoginTests.RunUi(Sub()
                                         LoginTests.Login("13983", "reg2010")
                                         MSSQL.My.MyProject.Forms.Form1.mnuRegistrationOfflineRegistration.PerformClick()
                                         o = MSSQL.My.MyProject.Forms.offreg
                                         ' Button6 is expected to open the testcents picker from
                                         ' offreg.
                                         o.Button6.PerformClick()
                                         Dim p = MSSQL.My.MyProject.Forms.testcents
                                         PickRow(p.DataGridView1, "testcentrecode", "793")
                                         ' Cells(0) shows the centre's name, while PickRow matched
                                         ' the bound testcentrecode column, so the grid's first
                                         ' column is not the code.
                                         shown = CStr(p.DataGridView1.SelectedRows(0).Cells(0).FormattedValue)
                                         p.Button1.PerformClick()
                                     End Sub)
        Assert.True(boxes.Count = 0, String.Join(" | ", boxes))
        Assert.Equal("Picker Test Centre", shown)
        ' The three centre boxes hold one digit each of 793.
        Assert.Equal("793", o.t1.Text & o.t2.Text & o.t3.Text)
    End Sub

    ' Types a number into its digit boxes, one digit a box.
    Private Shared Sub Digits(ByVal value As String, ByVal ParamArray boxes() As TextBox)
        ' Character i goes into box i, so "705" fills t1 to t3. A value shorter than the boxes
        ' makes Substring throw, and extra characters are never typed.
        For i = 0 To boxes.Length - 1
            boxes(i).Text = value.Substring(i, 1)
        Next
    End Sub

    ' Opens Offline Registration from Form1's menu and fills programme, test centre, test date,
    ' study centre, the candidate's name and the amount as the user types them.
    Private Shared Function OpenOffreg(ByVal programme As String, ByVal td As Date, ByVal name As String) As MSSQL.offreg
        MSSQL.My.MyProject.Forms.Form1.mnuRegistrationOfflineRegistration.PerformClick()
        Dim o = MSSQL.My.MyProject.Forms.offreg
        Digits(programme, o.p1, o.p2, o.p3, o.p4)
        ' Every caller gets test centre 705 and study centre 11, so only schedules at centre 705
        ' match this form.
        Digits("705", o.t1, o.t2, o.t3)
        ' ddMMyyyy gives eight digits for the two day, two month and four year boxes.
        Digits(td.ToString("ddMMyyyy"), o.d1, o.d2, o.m1, o.m2, o.y1, o.y2, o.y3, o.y4)
        Digits("11", o.s1, o.s2)
        o.cname.Text = name
        ' An amount of 450 matches the testfee of 450 with cautiondep 0 in the schedules the
        ' callers insert.
        o.famount.Text = "450"
        Return o
    End Function

    <Fact>
    Public Sub OfflineRegistrationPrintSavesTheRegistration()
        ' Each test here uses its own programme code and day offset, so their schedules and
        ' registrations do not collide.
        Dim td As Date = Today.AddDays(21)
        Sql("sovereign", "delete from schedules where programcode='7005'")
        Sql("sovereign", "delete from registration where regno like '7005%'")
        ' Sequence 3 makes this registration's number end 0004.
        Sql("sovereign", "insert into schedules (programcode, testcentrecode, testdate, sequence, testfee, cautiondep) values ('7005', '705', @p0, 3, 450, 0)", td)
        Dim o As MSSQL.offreg = Nothing
        Dim shown As String = Nothing
        Dim boxes = LoginTests.RunUi(Sub()
                                         LoginTests.Login("13983", "reg2010")
                                         o = OpenOffreg("7005", td, "ravi menon")
                                         RegFormTests.CancelPrintDialogs()
                                         o.Button12.PerformClick()
                                         ' The 19 labels r1 to r19 are joined in order; the number
                                         ' built below is 4 + 2 + 3 + 6 + 4 = 19 characters.
                                         shown = String.Concat(New Label() {o.r1, o.r2, o.r3, o.r4, o.r5, o.r6, o.r7, o.r8, o.r9, o.r10, o.r11, o.r12, o.r13, o.r14, o.r15, o.r16, o.r17, o.r18, o.r19}.Select(Function(r) r.Text))
                                     End Sub)
        ' The number is the programme, 01, centre 705, the test date as ddMMyy, then 0004
        ' (sequence 3 + 1).
        Dim regno As String = "7005" & "01" & "705" & td.ToString("ddMMyy") & "0004"
        Assert.True(boxes.Count = 0, String.Join(" | ", boxes))
        Assert.Equal(regno, shown)
        ' The name typed in lower case is saved in title case.
        Assert.Equal("Ravi Menon", Sql("sovereign", "select candidatename from registration where regno=@p0", regno))
        ' The registration's sid must point at a studentid row, so a student record is made with
        ' the save.
        Assert.NotNull(Sql("sovereign", "select studid from studentid where studid=(select sid from registration where regno=@p0)", regno))
    End Sub

    ' Offline Registration Entry has no birth-date boxes: made right after Offline Registration saved
    ' a birth date, its registration has none.
    <Fact>
    Public Sub OfflineEntryAfterAnotherEntrysSaveHasNoBirthDate()
        ' Two schedules share the date: 7008 at 705 for offreg and 7009 at 709 for Vital, each
        ' with sequence 0.
        Dim td As Date = Today.AddDays(24)
        Sql("sovereign", "delete from schedules where programcode in ('7008', '7009')")
        Sql("sovereign", "delete from registration where regno like '7008%' or regno like '7009%'")
        Sql("sovereign", "insert into schedules (programcode, testcentrecode, testdate, sequence, testfee, cautiondep) values ('7008', '705', @p0, 0, 450, 0), ('7009', '709', @p0, 0, 450, 0)", td)
        Dim boxes = LoginTests.RunUi(Sub()
                                         LoginTests.Login("13983", "reg2010")
                                         Dim o = OpenOffreg("7008", td, "mira sen")
                                         ' The birth date goes into b1 to b8 as ddMMyyyy, and it
                                         ' is read back from the 7008 registration below.
                                         Digits("20022009", o.b1, o.b2, o.b3, o.b4, o.b5, o.b6, o.b7, o.b8)
                                         RegFormTests.CancelPrintDialogs()
                                         o.Button12.PerformClick()
                                         ' Vital is opened while offreg is still open after its
                                         ' save; the test checks that the earlier birth date does
                                         ' not reach the new registration.
                                         MSSQL.My.MyProject.Forms.Form1.mnuRegistrationOfflineRegistrationEntry.PerformClick()
                                         Dim v = MSSQL.My.MyProject.Forms.Vital
                                         Digits("7009", v.p1, v.p2, v.p3, v.p4)
                                         Digits("709", v.t1, v.t2, v.t3)
                                         Digits(td.ToString("ddMMyyyy"), v.d1, v.d2, v.m1, v.m2, v.y1, v.y2, v.y3, v.y4)
                                         Digits("11", v.s1, v.s2)
                                         ' The zone name is typed directly, because no school PIN
                                         ' is entered on this form.
                                         v.szonename.Text = "Model School"
                                         v.cname.Text = "tara sen"
                                         v.famount.Text = "450"
                                         v.Button1.PerformClick()
                                     End Sub)
        Assert.True(boxes.Count = 0, String.Join(" | ", boxes))
        Assert.Equal(New Date(2009, 2, 20), CDate(Sql("sovereign", "select dateofbirth from registration where regno like '7008%'")))
        ' Sequence 0 gives 0001 for Vital's registration, and that row must have a null
        ' dateofbirth.
        Assert.Equal(1, CInt(Sql("sovereign", "select count(*) from registration where regno=@p0 and dateofbirth is null", "7009" & "04" & "709" & td.ToString("ddMMyy") & "0001")))
    End Sub

    <Fact>
    Public Sub OfflineRegistrationIsRefusedWithoutItsScheduleOrTheCandidatesName()
        ' The schedule for 7006 is only deleted and never inserted, so the second click finds
        ' none.
        Dim td As Date = Today.AddDays(22)
        Sql("sovereign", "delete from schedules where programcode='7006'")
        Sql("sovereign", "delete from registration where regno like '7006%'")
        Dim boxes = LoginTests.RunUi(Sub()
                                         LoginTests.Login("13983", "reg2010")
                                         Dim o = OpenOffreg("7006", td, "")
                                         ' With the name empty, the first click stops with the
                                         ' fill-in message.
                                         o.Button12.PerformClick()
                                         o.cname.Text = "lata iyer"
                                         ' With every box filled, the second click stops only
                                         ' because the schedule is missing.
                                         o.Button12.PerformClick()
                                     End Sub)
        ' Both texts must appear, in click order, and no other box may appear.
        Assert.Equal({"Please fill in the Program code, Test centre, Test date and the Candidate name.",
                      "Schedule is not available for this Program, Test centre and Test date."}, boxes)
        ' Neither refusal saved a registration.
        Assert.Equal(0, CInt(Sql("sovereign", "select count(*) from registration where regno like '7006%'")))
    End Sub

    <Fact>
    Public Sub OfflineEntrySchoolPinFindsTheZoneTheSaveNeeds()
        Dim td As Date = Today.AddDays(23)
        ' Of the two PINs, only 793001 gets a zone row, so 793999 stands for a PIN with no zone.
        Sql("schoolregister", "delete from schoolzones where pincode in ('793001', '793999')")
        Sql("schoolregister", "delete from schzonenames where zonecode='Z793'")
        Sql("schoolregister", "insert into schoolzones (poname, district, state, pincode, zonecode) values ('Test PO', 'Test District', 'Delhi', '793001', 'Z793')")
        Sql("schoolregister", "insert into schzonenames (zonecode, zonename) values ('Z793', 'Test Zone')")
        Sql("sovereign", "delete from schedules where programcode='7007'")
        Sql("sovereign", "delete from registration where regno like '7007%'")
        Sql("sovereign", "insert into schedules (programcode, testcentrecode, testdate, sequence, testfee, cautiondep) values ('7007', '707', @p0, 0, 500, 0)", td)
        Dim unknown As String = Nothing
        Dim state As String = Nothing
        Dim boxes = LoginTests.RunUi(Sub()
                                         LoginTests.Login("13983", "reg2010")
                                         MSSQL.My.MyProject.Forms.Form1.mnuRegistrationOfflineRegistrationEntry.PerformClick()
                                         Dim v = MSSQL.My.MyProject.Forms.Vital
                                         ' The unknown PIN goes in first, and it is expected to
                                         ' raise the zone message and leave the zone name empty.
                                         Digits("793999", v.sp1, v.sp2, v.sp3, v.sp4, v.sp5, v.sp6)
                                         ' Focus moves from the last PIN box to sname; the zone
                                         ' lookup is expected to run on this move.
                                         v.sp6.Focus()
                                         v.sname.Focus()
                                         unknown = v.szonename.Text
                                         Digits("793001", v.sp1, v.sp2, v.sp3, v.sp4, v.sp5, v.sp6)
                                         v.sp6.Focus()
                                         v.sname.Focus()
                                         ' The known PIN fills the state from its schoolzones row.
                                         state = v.sstate.Text
                                         Digits("7007", v.p1, v.p2, v.p3, v.p4)
                                         Digits("707", v.t1, v.t2, v.t3)
                                         Digits(td.ToString("ddMMyyyy"), v.d1, v.d2, v.m1, v.m2, v.y1, v.y2, v.y3, v.y4)
                                         Digits("11", v.s1, v.s2)
                                         v.cname.Text = "anil joshi"
                                         v.famount.Text = "500"
                                         v.Button1.PerformClick()
                                     End Sub)
        ' Sequence 0 gives 0001, and the parts follow the same order as the other numbers:
        ' programme, 04, centre, ddMMyy.
        Dim regno As String = "7007" & "04" & "707" & td.ToString("ddMMyy") & "0001"
        ' The only box is the unknown PIN's, so the save itself raised none.
        Assert.Equal({"Sorry! we are not able to identify the zone."}, boxes)
        Assert.Equal("", unknown)
        Assert.Equal("Delhi", state)
        ' The zone code found from the PIN is saved in field2 of the registration.
        Assert.Equal("Z793", Sql("sovereign", "select field2 from registration where regno=@p0", regno))
    End Sub
End Class
