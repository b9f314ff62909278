Imports System.Data.SqlClient
Imports System.Reflection
Imports Academic_TimeTable
Imports Xunit

' Cases of the Creation Module's week (ttblack): the batch and staff context menus and
' the batch figures, on a week of two batches that the wizard opens from Mainfrm's menu, as a user
' would. (The grids' scroll sync reads FirstDisplayedScrollingRowIndex, which Mono's grid does not
' move on a scroll, so no case here can show it.)
Public Class TimetableGridsTests

    Private Shared Sub Local(ByVal sql As String)
        Using con As New SqlConnection(MainModule.CON1)
            con.Open()
            Dim cmd As New SqlCommand(sql, con)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ' Batches TMG1 and TMG2, both taught by E7; two afternoon slots on Monday, one on
    ' Tuesday; the venue TMV1.
    Private Shared Sub Week()
        Local("Delete from batchdetails0 where batchcode in ('TMG1','TMG2')")
        Local("Delete from slott where slotcode like 'TMS%'")
        Local("Delete from facultybatchassociationt where batchcode in ('TMG1','TMG2')")
        Local("Delete from batchcontrolst where batchlot='TMGL'")
        Local("Delete from venuest where venue='TMV1'")
        Local("Insert into venuest(studycentrecode,venue) values('SC01','TMV1')")
        Local("Insert into batchdetails0(centrecode,batchlot,batchcode,venue) values('SC01','TMGL','TMG1','R9'),('SC01','TMGL','TMG2','R9')")
        Local("Insert into slott(studycentrecode,daycode,starttime,endtime,slotcode) values('SC01','Mon','13:00','14:00','TMS1')," &
              "('SC01','Mon','14:00','15:00','TMS2'),('SC01','Tue','13:00','14:00','TMS3')")
        Local("Insert into facultybatchassociationt(centrecode,batchcode,subjectcode,employeecode,classestakenat) values('SC01','TMG1','S9','E7','SC01'),('SC01','TMG2','S9','E7','SC01')")
        Local("Insert into batchcontrolst(studycentrecode,batchlot,activity,startdateplanned,enddateplanned,phaseplanlot) values('SC01','TMGL','Class','2026-05-01','2026-05-31','P1')")
    End Sub

    ' Other tests read SC01's Monday slots, venues and batch lots: the week's rows go again after
    ' each test.
    Private Shared Sub EndWeek()
        Local("Delete from slott where slotcode like 'TMS%'")
        Local("Delete from venuest where venue='TMV1'")
        Local("Delete from batchdetails0 where batchcode in ('TMG1','TMG2')")
        Local("Delete from facultybatchassociationt where batchcode in ('TMG1','TMG2')")
        Local("Delete from batchcontrolst where batchlot='TMGL'")
    End Sub

    ' The wizard's week from Monday 4 May 2026 for both batches.
    Private Shared Function OpenWeek() As ttblack
        LoginTests.OpenMainfrm().CreationModuleToolStripMenuItem.PerformClick()
        Dim w = Academic_TimeTable.My.MyProject.Forms.Ttwizard1
        w.dtfrom.Value = New Date(2026, 5, 4)
        w.clbatch.SetItemChecked(w.clbatch.Items.IndexOf("TMG1"), True)
        w.clbatch.SetItemChecked(w.clbatch.Items.IndexOf("TMG2"), True)
        w.Button1.PerformClick()
        Return Academic_TimeTable.My.MyProject.Forms.ttblack
    End Function

    ' A right click on a grid: the menu's source control, then Opening.
    Private Shared Sub RightClick(ByVal menu As ContextMenuStrip, ByVal g As DataGridView)
        GetType(ContextMenuStrip).GetField("source_control", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(menu, g)
        menu.Show(g, New Point(5, 5))
    End Sub

    ' The cell under a right click, then the menu.
    Private Shared Sub RightClickCell(ByVal menu As ContextMenuStrip, ByVal g As DataGridView, ByVal col As Integer, ByVal row As Integer)
        g.CurrentCell = g(col, row)
        RightClick(menu, g)
    End Sub

    Private Shared Function Item(ByVal menu As ToolStrip, ByVal text As String) As ToolStripItem
        Return menu.Items.Cast(Of ToolStripItem).First(Function(i) i.Text = text)
    End Function

    ' Sunday has no slots: a right click on its batch grid, after one on Monday's, shows no menu,
    ' and none of Monday's teachers to put in.
    <Fact>
    Public Sub BatchMenuOnADayWithoutSlotsOffersNothing()
        Week()
        Try
            LoginTests.RunUi(Sub()
                                 Dim f = OpenWeek()
                                 Assert.Equal(0, f.dgbatch7.RowCount)
                                 RightClickCell(f.ContextMenuStrip2, f.dgbatch1, 0, 0)
                                 Assert.Contains("E7", f.ContextMenuStrip2.Items.Cast(Of ToolStripItem).Select(Function(i) i.Text))
                                 f.ContextMenuStrip2.Close()
                                 RightClick(f.ContextMenuStrip2, f.dgbatch7)
                                 Assert.False(f.ContextMenuStrip2.Visible)
                                 Assert.Equal(0, f.ContextMenuStrip2.Items.Count)
                             End Sub)
        Finally
            EndWeek()
        End Try
    End Sub

    ' Monday's 13:00 slot of TMG2 is unblocked (white, free). Entering Monday's or Tuesday's batch
    ' grid on TMG1 and then clicking TMG2 shows TMG2's free minutes.
    <Fact>
    Public Sub ClickOnAnotherBatchShowsThatBatchsMinutes()
        Week()
        Try
            LoginTests.RunUi(Sub()
                                 Dim f = OpenWeek()
                                 RightClickCell(f.ContextMenuStrip2, f.dgbatch1, 1, 0)
                                 Item(f.ContextMenuStrip2, "Unblock").PerformClick()
                                 f.ContextMenuStrip2.Close()
                                 For Each g In {f.dgbatch1, f.dgbatch2}
                                     g.CurrentCell = g(0, 0)
                                     GetType(Control).GetMethod("OnMouseEnter", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(g, {EventArgs.Empty})
                                     Assert.Equal("0 Min.", f.Label17.Text)
                                     g.CurrentCell = g(1, 0)
                                     GetType(DataGridView).GetMethod("OnCellMouseClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(g, {New DataGridViewCellMouseEventArgs(1, 0, 5, 5, New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))})
                                     Assert.Equal(g.Name & " TMG2 60 Min.", g.Name & " " & f.Label10.Text & " " & f.Label17.Text)
                                 Next
                             End Sub)
        Finally
            EndWeek()
        End Try
    End Sub

    ' E7 teaches TMG1 at Monday 13:00. A right click on E7's Monday column marks TMG1 red and
    ' TMG2, which E7 does not teach that day, green.
    <Fact>
    Public Sub StaffMenuMarksOnlyTheBatchTheTeacherHasThatDay()
        Week()
        Try
            LoginTests.RunUi(Sub()
                                 Dim f = OpenWeek()
                                 RightClickCell(f.ContextMenuStrip2, f.dgbatch1, 0, 0)
                                 Item(f.ContextMenuStrip2, "E7").PerformClick()
                                 f.ContextMenuStrip2.Close()
                                 Assert.Equal("E7", f.dgbatch1(0, 0).Value)
                                 RightClickCell(f.ContextMenuStrip3, f.dgfac1, f.dgfac1.Columns("E7").Index, 1)
                                 Assert.Equal(Color.Red, Item(f.ContextMenuStrip3, "TMG1").ForeColor)
                                 Assert.Equal(Color.Green, Item(f.ContextMenuStrip3, "TMG2").ForeColor)
                             End Sub)
        Finally
            EndWeek()
        End Try
    End Sub

    ' A second teacher joins TMG1 between two right clicks: Change Venue still lists venues only.
    <Fact>
    Public Sub ChangeVenueListsOnlyVenuesAfterAnotherTeacherJoins()
        Week()
        Try
            LoginTests.RunUi(Sub()
                                 Dim f = OpenWeek()
                                 RightClickCell(f.ContextMenuStrip2, f.dgbatch1, 0, 0)
                                 f.ContextMenuStrip2.Close()
                                 Local("Insert into facultybatchassociationt(centrecode,batchcode,subjectcode,employeecode,classestakenat) values('SC01','TMG1','S9','E6','SC01')")
                                 RightClickCell(f.ContextMenuStrip2, f.dgbatch1, 0, 0)
                                 Assert.Contains("E6", f.ContextMenuStrip2.Items.Cast(Of ToolStripItem).Select(Function(i) i.Text))
                                 Dim venues = CType(Item(f.ContextMenuStrip2, "Change Venue"), ToolStripDropDownButton).DropDown.Items.Cast(Of ToolStripItem).Select(Function(i) i.Text).ToList()
                                 Assert.Contains(" To TMV1", venues)
                                 Assert.All(venues, Sub(v) Assert.StartsWith(" To ", v))
                             End Sub)
        Finally
            EndWeek()
        End Try
    End Sub
End Class
