' These tests seed two near-duplicate schools and their registrations for one test date at centre
' T71, then drive the Clean School Names grid inside LoginTests.RunUi. PutSchools must run before
' ShowSchools, and ShowSchools must run on the UI thread that RunUi provides, since it logs in and
' clicks Form1's menu. The merge test ticks the grid's check columns and checks that the
' registrations moved to the kept school. The edit test ticks the kept-school column through a
' real cell edit so that editschool opens, then saves a renamed school.
Imports System.Data.SqlClient
Imports Xunit

' The school-register screens of 010 (Registration > Clean School Names, and editschool, which
' its grid opens), from Form1's menu after the login, on schools and registrations the test puts in.
Public Class SchoolTests

    ' Two schools of one test date at centre T71: 7101 named by two registrations, 7102 by one.
    Private Shared Function PutSchools() As Date
        ' Each call on the same day gives the same date, and the deletes below run first, so both
        ' tests reseed identical rows whatever a previous run left.
        Dim td As Date = Today.AddDays(40)
        Sql("schoolregister", "delete from clean_schools where id in (7101, 7102)")
        Sql("schoolregister", "insert into clean_schools (id, schoolname, schoolcity, schoolpin, board) values (7101, 'Green Valley School', 'Delhi', '110071', 'Cbse'), (7102, 'Grean Valley Schol', 'Delhi', '110071', 'Cbse')")
        Sql("sovereign", "delete from registration where regno like '7101%'")
        ' For i = 1 and 2 the regnos are 7101001 and 7101002 with school 7101; for i = 3 it is
        ' 7101003 with school 7102, so 7101 has two registrations and 7102 has one.
        For i = 1 To 3
            Sql("sovereign", "insert into registration (regno, testdate, testcentre, schoolid) values (@p0, @p1, 'T71', @p2)", "710100" & i, td, If(i < 3, 7101, 7102))
        Next
        ' The test centre goes into the registration database, not sovereign; its code and short
        ' name make the "T71:TC71" item that ShowSchools picks.
        Sql("registration", "delete from testcentres where testcentrecode='T71'")
        Sql("registration", "insert into testcentres (testcentrecode, testcentrename, shortname, controlcentre) values ('T71', 'Test Centre 71', 'TC71', '11')")
        Return td
    End Function

    ' Opens Clean School Names, picks the date and centre T71 and shows its schools.
    Private Shared Function ShowSchools(ByVal td As Date) As MSSQL.cleanschool
        LoginTests.Login("13983", "reg2010")
        MSSQL.My.MyProject.Forms.Form1.mnuRegistrationCleanSchoolNames.PerformClick()
        Dim c = MSSQL.My.MyProject.Forms.cleanschool
        ' The date is matched by its value, not its text, so the list's date format does not
        ' matter; First throws if the seeded date is not offered.
        Dim item = c.cmbtdate.Items.Cast(Of Object).First(Function(d) CDate(d) = td)
        c.cmbtdate.SelectedItem = item
        ' The centre is selected first and then checked, so both the selection and the check state
        ' point at T71 before Button1 lists the schools.
        c.cltest.SelectedIndex = c.cltest.Items.IndexOf("T71:TC71")
        c.cltest.SetItemChecked(c.cltest.SelectedIndex, True)
        c.Button1.PerformClick()
        Return c
    End Function

    <Fact>
    Public Sub CleanSchoolNamesMergesASchoolIntoAnother()
        Dim td = PutSchools()
        Dim boxes = LoginTests.RunUi(Sub()
                                         Dim c = ShowSchools(td)
                                         ' Row 1 holds 7101, whose column 6 shows its two
                                         ' registrations, so the grid lists 7102 first.
                                         Assert.Equal(2, c.dgschool.RowCount)
                                         Assert.Equal("7101", c.dgschool.Item(0, 1).Value.ToString)
                                         Assert.Equal("2", c.dgschool.Item(6, 1).Value.ToString)
                                         ' Column 7 marks both rows for the merge, and column 8 on
                                         ' row 1 picks 7101 as the one kept, which is why the
                                         ' message reads old 7102 and new 7101.
                                         c.dgschool.Item(7, 0).Value = True
                                         c.dgschool.Item(7, 1).Value = True
                                         c.dgschool.Item(8, 1).Value = True
                                         c.Button2.PerformClick()
                                         ' After the merge one row remains, and its count is 3 (2
                                         ' + 1).
                                         Assert.Equal(1, c.dgschool.RowCount)
                                         Assert.Equal("3", c.dgschool.Item(6, 0).Value.ToString)
                                     End Sub)
        Assert.Contains("old sid = 7102 and new sid = 7101", boxes)
        ' Convert.ToInt64 makes the comparison independent of the integer type the count query
        ' returns.
        Assert.Equal(3L, Convert.ToInt64(Sql("sovereign", "select count(*) from registration where regno like '7101%' and schoolid=7101")))
    End Sub

    <Fact>
    Public Sub EditSchoolFromTheMergeTargetSavesTheSchool()
        Dim td = PutSchools()
        LoginTests.RunUi(Sub()
                             Dim c = ShowSchools(td)
                             ' The tick goes through BeginEdit, the editing value and EndEdit, so
                             ' the grid raises its end-of-edit handling, unlike setting Value as
                             ' the merge test does. That handling is what opens editschool on row
                             ' 0's school, 7102.
                             c.dgschool.CurrentCell = c.dgschool.Item(8, 0)
                             c.dgschool.BeginEdit(False)
                             CType(c.dgschool.CurrentCell, DataGridViewCheckBoxCell).EditingCellFormattedValue = True
                             c.dgschool.EndEdit()
                             Dim ed = MSSQL.My.MyProject.Forms.editschool
                             Assert.Equal("7102", ed.Label6.Text)
                             Assert.Equal("Grean Valley Schol", ed.tsname.Text)
                             ed.tsname.Text = "green valley school annexe"
                             ed.Button1.PerformClick()
                         End Sub)
        ' The name was typed in lower case and is stored capitalised word by word.
        Assert.Equal("Green Valley School Annexe", Sql("schoolregister", "select schoolname from clean_schools where id=7102"))
    End Sub
End Class
