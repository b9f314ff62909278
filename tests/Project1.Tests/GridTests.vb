Imports Xunit
Imports System.Reflection

' The Marking Scheme Table (Form1 > Control Tables > Marking Scheme Table, Form4) as the user works
' its grid (the DataGrid ActiveX stand-in): a click on a cell and typing edits that cell's row and
' column, the grid keeps the recordset's rows in their order, and a header click sorts nothing.
' Part of JobTests, so that it never runs beside the other jobs' screens (one UI at a time).
Partial Public Class JobTests
    Const GridQp As String = "901077.1"

    ' A mouse click at the middle of a cell (row -1: the column's header), through the grid's own handling.
    Private Shared Sub ClickCell(ByVal grid As Control, ByVal row As Integer, ByVal column As Integer)
        Dim g = grid.Controls.OfType(Of DataGridView).First()
        Dim r = If(row < 0, g.GetCellDisplayRectangle(column, -1, False), g.GetCellDisplayRectangle(column, row, False))
        Dim a As New MouseEventArgs(MouseButtons.Left, 1, r.X + r.Width \ 2, r.Y + r.Height \ 2, 0)
        For Each m In {"OnMouseDown", "OnMouseUp", "OnMouseClick"}
            GetType(DataGridView).GetMethod(m, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {GetType(MouseEventArgs)}, Nothing).Invoke(g, {a})
        Next
        Application.DoEvents()
    End Sub

    Private Shared Function GridColumn(ByVal grid As Control, ByVal c As Integer) As String()
        Dim g = grid.Controls.OfType(Of DataGridView).First()
        Return g.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) CStr(r.Cells(c).Value)).ToArray()
    End Function

    <Fact>
    Public Sub TypedMarksReachTheirOwnRowAndColumn()
        Sql("DELETE FROM markingscheme WHERE qpcode LIKE '90107%'")
        For Each r In {({GridQp, "1", "10", "-1"}), ({GridQp, "11", "20", "-1"}), ({GridQp, "21", "30", "-1"}), ({"901076.1", "1", "5", "0"})}
            Sql("INSERT INTO markingscheme (qpcode, fromqn, toqn, correctmarks, wrongmarks, group1) VALUES (@p0, @p1, @p2, '4', @p3, 'Physics')", r)
        Next
        Dim shown As String() = Nothing, afterHead As String() = Nothing
        RunUi({}, Sub()
                      Start().mst.PerformClick()
                      Dim f = Project1.My.MyProject.Forms.Form4
                      f.Text1.Text = GridQp
                      f.Command1.PerformClick()
                      shown = GridColumn(f.DataGrid1, 1)
                      ClickCell(f.DataGrid1, 1, 4)
                      EditCell(f.DataGrid1, 1, 4, "-2")
                      ClickCell(f.DataGrid1, 2, 4)
                      EditCell(f.DataGrid1, 2, 4, "-3")
                      ClickCell(f.DataGrid1, -1, 1)
                      afterHead = GridColumn(f.DataGrid1, 1)
                  End Sub)
        Dim rows = Sql("SELECT qpcode, fromqn, wrongmarks FROM markingscheme WHERE qpcode LIKE '90107%' ORDER BY qpcode, fromqn")
        Assert.Equal({"1", "11", "21"}, shown)
        Assert.Equal(shown, afterHead)
        Assert.Equal({"901076.1|1|0", GridQp & "|1|-1", GridQp & "|11|-2", GridQp & "|21|-3"},
                     rows.Rows.Cast(Of DataRow).Select(Function(r) r(0) & "|" & r(1) & "|" & r(2)).ToArray())
    End Sub
End Class
