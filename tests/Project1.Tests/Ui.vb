Imports Project1
Imports Xunit
Imports System.Data.SqlClient
Imports System.Reflection
Imports System.Threading

' Runs a job on an STA thread as the user would: answers the InputBoxes in order, closes every
' message box (answering Yes where it asks) and records its text.
Friend Module Ui
    Public Function RunUi(ByVal answers As String(), ByVal body As Action) As List(Of String)
        Dim boxes As New List(Of String)
        Dim queue As New Queue(Of String)(answers)
        Dim failure As Exception = Nothing
        Dim t As New Thread(Sub()
                                Dim timer As New System.Windows.Forms.Timer With {.Interval = 100}
                                AddHandler timer.Tick, Sub()
                                                           For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                                               If f.GetType().Name = "MessageBoxForm" Then
                                                                   Dim fi = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                                                                   boxes.Add(CStr(fi.GetValue(f)))
                                                                   Dim yes = Controls(f).OfType(Of Button).FirstOrDefault(Function(b) b.Text.Contains("Yes"))
                                                                   If yes IsNot Nothing Then yes.PerformClick() Else f.Close()
                                                               ElseIf f.Modal AndAlso queue.Count > 0 Then
                                                                   Controls(f).OfType(Of TextBox).First().Text = queue.Dequeue()
                                                                   Controls(f).OfType(Of Button).First(Function(b) b.Text.Contains("OK")).PerformClick()
                                                               End If
                                                           Next
                                                       End Sub
                                timer.Start()
                                Try
                                    body()
                                Catch ex As Exception
                                    failure = ex
                                End Try
                                timer.Stop()
                            End Sub)
        t.SetApartmentState(ApartmentState.STA)
        FinalizerGate.Hold()
        t.Start()
        t.Join()
        FinalizerGate.Release()
        If failure IsNot Nothing Then Throw New Exception("UI thread failed: " & String.Join(" | ", boxes), failure)
        Return boxes
    End Function

    Private Function Controls(ByVal c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control).SelectMany(Function(x) {x}.Concat(Controls(x)))
    End Function

    ' Types a value into a cell of an ActiveX grid as the user would, then leaves the row.
    Public Sub EditCell(ByVal grid As Control, ByVal row As Integer, ByVal column As Integer, ByVal value As String)
        Dim g = grid.Controls.OfType(Of DataGridView).First()
        g.CurrentCell = g(column, row)
        g.BeginEdit(True)
        g.EditingControl.Text = value
        g.EndEdit()
        g.CurrentCell = Nothing
    End Sub

    ' The row of an ActiveX grid whose column holds the value.
    Public Function Row(ByVal grid As Control, ByVal column As Integer, ByVal value As String) As Integer
        Dim g = grid.Controls.OfType(Of DataGridView).First()
        Return g.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(column).Value) = value).Index
    End Function

    ' Statements on academics through the SQL Server stand-in; values go as @p0, @p1...
    Public Function Sql(ByVal text As String, ByVal ParamArray values() As Object) As DataTable
        Using cn As New SqlConnection("Data Source=127.0.0.1;Initial Catalog=academics;User ID=sa;Password=sa")
            Dim cmd As New SqlCommand(text, cn)
            For i = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, values(i))
            Next
            Dim t As New DataTable
            cn.Open()
            t.Load(cmd.ExecuteReader())
            Return t
        End Using
    End Function

    ' The program's start: the login with the launcher's user and password, then Form1 behind its security check.
    Friend Function Start() As Form1
        Assert.True(Project1.My.MyApplication.LogIn({"epadmin", "ep2012"}))
        Dim f = Project1.My.MyProject.Forms.Form1
        f.Show()
        Application.DoEvents()
        Return f
    End Function
End Module
