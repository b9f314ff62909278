' Lists upcoming rows of webcontt in an editable grid and saves edits back to the database. Load
' runs the query held in Str and binds the first table of dsMaster to the grid. The update handler
' reuses that same Str, so Load must run before any save. Columns 4 to 7 are locked and shaded,
' and rows cannot be added or removed, so only edits to existing rows are saved.
Imports System.Data.SqlClient

Public Class ScheduleOLWMeetEdit
    ''' <summary>
    ''' Query text set at load and reused by cmdUpdate_Click to build the adapter.
    ''' </summary>
    Dim Str As String
    Private Sub ScheduleOLWMeetEdit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MainModule.Change_Resolution(Me, True)

        ' Lists only schedules dated after the current server time, earliest first.
        Str = "select * from webcontt where scheddat>getdate() order by scheddat asc"

        mastersql(Str, "webcontt")
        If (dsMaster.Tables(0).Rows.Count > 0) Then
            DataGrid1.DataSource = dsMaster.Tables(0).DefaultView
            DataGrid1.Columns(0).Width = 80
            DataGrid1.Columns(1).Width = 40
            DataGrid1.Columns(2).Width = 50
            DataGrid1.Columns(3).Width = 50
            DataGrid1.Columns(5).Width = 50
            DataGrid1.Columns(6).Width = 100
            DataGrid1.Columns(7).Width = 100

            DataGrid1.Columns(4).ReadOnly = True
            DataGrid1.Columns(5).ReadOnly = True
            DataGrid1.Columns(6).ReadOnly = True
            DataGrid1.Columns(7).ReadOnly = True

            DataGrid1.Columns(4).DefaultCellStyle.BackColor = Color.Khaki
            DataGrid1.Columns(5).DefaultCellStyle.BackColor = Color.Khaki
            DataGrid1.Columns(6).DefaultCellStyle.BackColor = Color.Khaki
            DataGrid1.Columns(7).DefaultCellStyle.BackColor = Color.Khaki

            DataGrid1.AllowUserToAddRows = False
            DataGrid1.AllowUserToDeleteRows = False
        Else
            MsgBox("Sorry, No schedule is available for editing")
        End If
    End Sub
    Private Sub cmdUpdate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdUpdate.Click
        If dsMaster.HasChanges Then
            Try
                Dim conn1 As New SqlConnection
                conn1.ConnectionString = CN1
                Dim da As SqlDataAdapter = New SqlDataAdapter(Str, conn1)
                ' Maps the adapter's default source name "Table" to webcontt, so Update writes the
                ' dataset table of that name.
                da.TableMappings.Add("Table", "webcontt")
                ' The builder derives the UPDATE from the select in Str, which needs the query to
                ' return a key column.
                Dim cb As SqlCommandBuilder = New SqlCommandBuilder(da)
                Debug.WriteLine(cb.GetUpdateCommand().CommandText)
                da.Update(dsMaster)
                conn1.Close()
                MsgBox("Successfully Updated.")

            Catch ex As Exception
                MsgBox("ExceptionErr:" & ex.Message & ". Please try again.")
            End Try

        Else
            MsgBox("Sorry, No Changes has been made.")
        End If

    End Sub

    Private Sub ScheduleOLWMeetEdit_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        MainModule.formback(Me, e)
    End Sub
End Class
