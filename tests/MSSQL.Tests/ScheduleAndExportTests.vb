Imports Xunit

' The Seating Plan and the Selected Not Joined (Aid) screens, each from Form1's menu after the
' login.
Public Class ScheduleAndExportTests

    Private Shared Function Sql(ByVal text As String, ByVal ParamArray values() As Object) As Object
        Return TestDb.Sql("sovereign", text, values)
    End Function

    ' A cell edited on the board as the user ends the edit.
    Private Shared Sub Edit(ByVal board As DataGridView, ByVal column As Integer, ByVal row As Integer, ByVal value As String)
        board.CurrentCell = board(column, row)
        board(column, row).Value = value
        GetType(DataGridView).GetMethod("OnCellEndEdit", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(board, {New DataGridViewCellEventArgs(column, row)})
    End Sub

    ' Seating Plan: a sheet code numbers the rooms below it past its width (AB9999 and a room of 2
    ' gave AB0001 to the next room).
    <Fact>
    Public Sub SeatingPlanNumbersSheetCodesPastTheirWidth()
        Dim td = Today.AddDays(561)
        TestDb.Sql("registration", "delete from testcentres where testcentrecode='T56'")
        TestDb.Sql("registration", "insert into testcentres (testcentrecode, testcentrename, shortname, controlcentre) values ('T56', 'Seating Centre', 'S56', '11')")
        Sql("delete from registration where regno like '56P%'")
        Sql("insert into registration (regno, testcentre, testdate, class, live) values ('56P0001', 'T56', @p0, '08', 1), ('56P0002', 'T56', @p0, '08', 1)", td)
        LoginTests.RunUi(Sub()
                             LoginTests.Login("13983", "reg2010")
                             MSSQL.My.MyProject.Forms.Form1.mnuTestSchedulesSeatingPlan.PerformClick()
                             Dim s = MSSQL.My.MyProject.Forms.schedules1
                             s.cmbtdate.SelectedItem = s.cmbtdate.Items.Cast(Of Object).First(Function(d) CDate(d) = td)
                             s.cmbtest.SelectedItem = "T56:S56"
                             s.btnp.PerformClick()
                             s.sessions.Text = "1" : s.availroom.Text = "2"
                             s.Button1.PerformClick()
                             Edit(s.board, 6, 0, "2")
                             Edit(s.board, 16, 0, "AB9999")
                             Assert.Equal("AB10001", s.board(16, 1).Value)
                         End Sub)
    End Sub

    ' Selected Not Joined (Aid): a user whose AID right covers every centre sees the registration
    ' centres listed when the screen opens (the list stayed empty).
    <Fact>
    Public Sub SelectedNotJoinedAidListsEveryCentreForAnAllCentreUser()
        LoginTests.RunUi(Sub()
                             LoginTests.Login("13983", "reg2010")
                             MSSQL.My.MyProject.Forms.Form1.mnuAdmissionTestResultSelectedNotJoinedAid.PerformClick()
                             Assert.Contains("11 DEL", MSSQL.My.MyProject.Forms.sNJexportR.lregcentre.Items.Cast(Of Object).Select(Function(i) i.ToString))
                         End Sub)
    End Sub
End Class
