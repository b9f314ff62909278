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

    ' A click on the button at the right of a cell, which raises the grid's ButtonClick.
    Private Shared Sub ClickButton(ByVal grid As Control, ByVal row As Integer, ByVal column As Integer)
        Dim g = grid.Controls.OfType(Of DataGridView).First()
        Dim r = g.GetCellDisplayRectangle(column, row, False)
        Dim a As New MouseEventArgs(MouseButtons.Left, 1, r.Right - 4, r.Y + r.Height \ 2, 0)
        For Each m In {"OnMouseDown", "OnMouseUp", "OnMouseClick"}
            GetType(DataGridView).GetMethod(m, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {GetType(MouseEventArgs)}, Nothing).Invoke(g, {a})
        Next
        Application.DoEvents()
    End Sub

    ' A column's button sorts the rows of the code looked up, not the whole table.
    <Fact>
    Public Sub ColumnButtonSortsTheLookedUpScheme()
        Sql("DELETE FROM markingscheme WHERE qpcode LIKE '90108%'")
        For Each r In {({"901081.1", "1"}), ({"901081.1", "11"}), ({"901081.1", "21"}), ({"901082.1", "5"})}
            Sql("INSERT INTO markingscheme (qpcode, fromqn, toqn, correctmarks, wrongmarks, group1) VALUES (@p0, @p1, @p1, '4', '-1', 'Physics')", r)
        Next
        Dim up As String() = Nothing, down As String() = Nothing
        RunUi({}, Sub()
                      Start().mst.PerformClick()
                      Dim f = Project1.My.MyProject.Forms.Form4
                      f.Text1.Text = "901081.1"
                      f.Command1.PerformClick()
                      ClickButton(f.DataGrid1, 0, 1)
                      up = GridColumn(f.DataGrid1, 1)
                      ClickButton(f.DataGrid1, 0, 1)
                      down = GridColumn(f.DataGrid1, 1)
                  End Sub)
        Assert.Equal({"1", "11", "21"}, up)
        Assert.Equal({"21", "11", "1"}, down)
    End Sub

    ' Totals Entry adds rows for the chosen batch only (B905, not B9051), and the grid's edits are
    ' still saved after the subjects are loaded again.
    <Fact>
    Public Sub TotalsEntryAddsOnlyTheChosenBatch()
        Sql("DELETE FROM batchassociation WHERE eno IN ('E9051', 'E9052')")
        Sql("INSERT INTO batchassociation (eno, batchcode, valid) VALUES ('E9051', 'B905', 1), ('E9052', 'B9051', 1)")
        RunUi({}, Sub()
                      Start().te.PerformClick()
                      Dim f = Project1.My.MyProject.Forms.Form39
                      f.Combo1.Text = "B905"
                      f.Text4.Text = "901001.5"
                      f.Command4.PerformClick()
                      f.subjs.Text = "Physics"
                      f.Command1.PerformClick()
                      f.Command4.PerformClick()
                      EditCell(f.DataGrid1, 0, 3, "33")
                  End Sub)
        Dim p = Sql("SELECT Studentid, score FROM performance WHERE qpcode = '901001.5'")
        Sql("DELETE FROM performance WHERE qpcode = '901001.5'")
        Sql("DELETE FROM batchassociation WHERE eno IN ('E9051', 'E9052')")
        Assert.Equal({"E9051|33"}, p.Rows.Cast(Of DataRow).Select(Function(r) r(0) & "|" & r(1)).ToArray())
    End Sub
End Class
