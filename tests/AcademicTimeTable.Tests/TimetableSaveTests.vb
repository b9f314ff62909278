Imports System.Data.SqlClient
Imports System.Reflection
Imports Academic_TimeTable
Imports Xunit

' Cases of ttblack, the week's time-table grid: the Creation Module's wizard opens the
' week starting on Wednesday 5 May 2027 for the batches TM1 (lot TML1, with a calendar for May,
' venue RM1) and TM2 (lot TML2, no calendar), whose staff are E71 and E72 (TM1) and E73 (TM2).
' The Wednesday has the slots 09:00-10:00 and 10:00-11:00.
Public Class TimetableSaveTests
    Private Shared ReadOnly Property Screens As Academic_TimeTable.My.MyProject.MyForms
        Get
            Return Academic_TimeTable.My.MyProject.Forms
        End Get
    End Property

    Private Shared Function Run(ByVal sql As String) As Object
        Using con As New SqlConnection(MainModule.CON1)
            con.Open()
            Dim cmd As New SqlCommand(sql, con)
            If sql.StartsWith("Select") Then Return cmd.ExecuteScalar()
            Return cmd.ExecuteNonQuery()
        End Using
    End Function

    ' Other screens' tests list every batch, slot and lot of SC01: the week's rows go when a test ends.
    Private Shared Sub ClearTheWeek()
        Run("Delete from timestemp where BatchCode in ('TM1','TM2')")
        Run("Delete from batchdetails0 where batchcode in ('TM1','TM2')")
        Run("Delete from slott where slotcode in ('TW1','TW2')")
        Run("Delete from facultybatchassociationt where batchcode in ('TM1','TM2')")
        Run("Delete from batchcontrolst where batchlot in ('TML1','TML2')")
    End Sub

    Private Shared Sub PutTheWeek()
        ClearTheWeek()
        Run("Insert into batchdetails0(centrecode,batchlot,batchcode,venue) values('SC01','TML1','TM1','RM1'),('SC01','TML2','TM2','RM2')")
        Run("Insert into slott(studycentrecode,daycode,starttime,endtime,slotcode) values('SC01','Wed','09:00','10:00','TW1'),('SC01','Wed','10:00','11:00','TW2')")
        Run("Insert into facultybatchassociationt(centrecode,batchcode,subjectcode,employeecode,classestakenat) values" &
            "('SC01','TM1','S71','E71','SC01'),('SC01','TM1','S72','E72','SC01'),('SC01','TM2','S73','E73','SC01')")
        Run("Insert into batchcontrolst(studycentrecode,batchlot,activity,startdateplanned,enddateplanned,phaseplanlot) values('SC01','TML1','Class','2027-05-01','2027-05-31','P1')")
    End Sub

    ' Mainfrm's Creation Module, the wizard's week and both batches, Proceed.
    Private Shared Function OpenWeek() As ttblack
        LoginTests.OpenMainfrm().CreationModuleToolStripMenuItem.PerformClick()
        Dim w = Screens.Ttwizard1
        w.dtfrom.Value = New Date(2027, 5, 5)
        w.clbatch.SetItemChecked(w.clbatch.Items.IndexOf("TM1"), True)
        w.clbatch.SetItemChecked(w.clbatch.Items.IndexOf("TM2"), True)
        w.Button1.PerformClick()
        Dim f = Screens.ttblack
        Assert.Equal({"09:00-10:00", "10:00-11:00"}, {f.dgslot1(0, 0).Value, f.dgslot1(0, 1).Value})
        Assert.Equal({"E71", "E72", "E73"}, f.dgfac1.Columns.Cast(Of DataGridViewColumn).Select(Function(c) c.HeaderText).ToArray())
        Return f
    End Function

    ' A right click on the grid: the menu's source control, then Opening; then the item's click.
    Private Shared Sub ChooseFromMenu(ByVal menu As ContextMenuStrip, ByVal grid As DataGridView, ByVal item As String)
        GetType(ContextMenuStrip).GetField("source_control", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(menu, grid)
        menu.Show(grid, New Point(5, 5))
        menu.Items.Cast(Of ToolStripItem).First(Function(i) i.Text = item).PerformClick()
        menu.Close()
    End Sub

    ' E71 into TM1's first slot from the batch grid's menu.
    Private Shared Sub PutE71IntoTM1(ByVal f As ttblack)
        f.dgbatch1.CurrentCell = f.dgbatch1(0, 0)
        ChooseFromMenu(f.ContextMenuStrip2, f.dgbatch1, "E71")
        Assert.Equal("E71", f.dgbatch1(0, 0).Value)
    End Sub

    ' The staff grid's current cell is the one of the member just put in, E71, the first column.
    <Fact>
    Public Sub PuttingAStaffMemberIntoABatchMovesToTheirOwnStaffCell()
        PutTheWeek()
        Try
            LoginTests.RunUi(Sub()
                                 Dim f = OpenWeek()
                                 PutE71IntoTM1(f)
                                 Assert.Equal("TM1", f.dgfac1(0, 0).Value)
                                 Assert.Equal("E71", f.dgfac1.Columns(f.dgfac1.CurrentCell.ColumnIndex).HeaderText)
                                 Assert.Equal(0, f.dgfac1.CurrentCell.RowIndex)
                             End Sub)
        Finally
            ClearTheWeek()
        End Try
    End Sub

    ' TM2 has no calendar row for the week: Save writes its slots without TM1's venue and activity.
    ' The second slot is typed with a quote for its colon (10:00-11'00), and is written as typed.
    <Fact>
    Public Sub SaveGivesABatchWithoutACalendarNoOtherBatchsVenue()
        PutTheWeek()
        Try
            Dim boxes = LoginTests.RunUi(Sub()
                                             Dim f = OpenWeek()
                                             f.dgslot1(0, 1).Value = "10:00-11'00"
                                             f.Button5.PerformClick()
                                         End Sub)
            Assert.Contains("Completed,", boxes)
            Assert.Equal(2, CInt(Run("Select count(*) from timestemp where BatchCode in ('TM1','TM2') and Dates='2027-05-05' and TimeStart='10:00' and TimeEnd='11''00'")))
            Assert.Equal("RM1", Run("Select Venue from timestemp where BatchCode='TM1' and Dates='2027-05-05' and TimeStart='10:00'"))
            Assert.Equal("Class", Run("Select Phase from timestemp where BatchCode='TM1' and Dates='2027-05-05' and TimeStart='10:00'"))
            Assert.Equal(1, CInt(Run("Select count(*) from timestemp where BatchCode='TM2' and Dates='2027-05-05' and TimeStart='10:00' and isnull(Venue,'')='' and isnull(Phase,'')=''")))
        Finally
            ClearTheWeek()
        End Try
    End Sub

    ' A slot added above the first one (the slot grid's menu, Add): E71 stays on 09:00 in all three
    ' grids, and so in what Save writes.
    <Fact>
    Public Sub AddingASlotAboveKeepsTheBatchesOnTheirSlots()
        PutTheWeek()
        Try
            Dim boxes = LoginTests.RunUi(Sub()
                                             Dim f = OpenWeek()
                                             PutE71IntoTM1(f)
                                             f.dgslot1.CurrentCell = f.dgslot1(0, 0)
                                             ChooseFromMenu(f.ContextMenuStrip1, f.dgslot1, "Add")
                                             f.dgslot1(0, 0).Value = "08:00-09:00"
                                             Assert.Equal({3, 3, 3}, {f.dgslot1.RowCount, f.dgbatch1.RowCount, f.dgfac1.RowCount})
                                             Assert.Equal("E71", f.dgbatch1(0, 1).Value)
                                             Assert.Equal("TM1", f.dgfac1(0, 1).Value)
                                             f.Button5.PerformClick()
                                         End Sub)
            Assert.Contains("Completed,", boxes)
            Assert.Equal("E71", Run("Select FacultyID from timestemp where BatchCode='TM1' and Dates='2027-05-05' and TimeStart='09:00'"))
            Assert.Equal(1, CInt(Run("Select count(*) from timestemp where BatchCode='TM1' and Dates='2027-05-05' and TimeStart='08:00' and isnull(FacultyID,'')=''")))
        Finally
            ClearTheWeek()
        End Try
    End Sub

    ' The last slot deleted (the slot grid's menu, Delete): the first slot's batch and staff rows stay.
    <Fact>
    Public Sub DeletingTheLastSlotKeepsTheFirstSlotsBatchAndStaffRows()
        PutTheWeek()
        Try
            LoginTests.RunUi(Sub()
                                 Dim f = OpenWeek()
                                 PutE71IntoTM1(f)
                                 f.dgslot1.CurrentCell = f.dgslot1(0, 1)
                                 f.dgslot1.Focus()
                                 Application.DoEvents()
                                 ChooseFromMenu(f.ContextMenuStrip1, f.dgslot1, "Delete")
                                 Assert.Equal({1, 1, 1}, {f.dgslot1.RowCount, f.dgbatch1.RowCount, f.dgfac1.RowCount})
                                 Assert.Equal("09:00-10:00", f.dgslot1(0, 0).Value)
                                 Assert.Equal("E71", f.dgbatch1(0, 0).Value)
                                 Assert.Equal("TM1", f.dgfac1(0, 0).Value)
                             End Sub)
        Finally
            ClearTheWeek()
        End Try
    End Sub
End Class
