' Shows two timetable result sets for a chosen centre code and date range in two grids. Load hides
' both grids. Submit runs TimeTable_Web and then TimeTable_App only when the centre code and both
' dates are filled, and otherwise calls Check to prompt for the missing value. Each of the two
' methods calls its own stored procedure through its own connection, adapter and DataSet, shows
' the row count and sizes the grid columns. After a successful run, Submit and Update are both
' disabled.
Imports System.Data.SqlClient
Public Class TimeTableWebAndApp_NotReq

    Dim da As New SqlDataAdapter
    Dim ds As New DataSet
    Dim Str As String
    Dim sqlConn As New SqlConnection
    Dim da1 As New SqlDataAdapter
    Dim ds1 As New DataSet
    Dim Str1 As String
    Dim sqlConn1 As New SqlConnection
    Dim conn As String = CN1
    Dim conn1 As String = CN2

    Private Sub TimeTableWebAndApp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.StartPosition = FormStartPosition.CenterParent
        DataGrid1.Visible = False
        DataGrid2.Visible = False
    End Sub

    ''' <summary>
    ''' Only reached when some input is blank. A blank centre code stops the other checks. Otherwise
    ''' both date checks run, so with both dates blank two messages appear and focus ends on
    ''' Calendar2.
    ''' </summary>
    Private Sub Check()
        If cmbCC.Text = "" Then
            MsgBox("Please select a centre code.")
            cmbCC.Focus()
        Else
            If Calendar1.Value = "" Then
                MsgBox("Please select a Start Date.")
                Calendar1.Focus()
            End If
            If Calendar2.Value = "" Then
                MsgBox("Please select an End Date.")
                Calendar2.Focus()
            End If
        End If
    End Sub

    Private Sub cmdSubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSubmit.Click
        ' And evaluates all three tests, and the web grid is always filled before the app grid.
        If cmbCC.Text <> "" And Calendar1.Value.ToString <> "" And Calendar2.Value.ToString <> "" Then
            TimeTable_Web()
            TimeTable_App()
        Else
            Check()
        End If
    End Sub

    Private Sub TimeTable_Web()
        DataGrid1.DataSource = Nothing
        ds.Clear()
        ' The connection is closed first because assigning ConnectionString to an open
        ' SqlConnection throws.
        If sqlConn.State = ConnectionState.Open Then
            sqlConn.Close()
        End If
        sqlConn.ConnectionString = conn
        Str = "sp_GetTimeTableWeb"
        Dim cmd As SqlCommand = New SqlCommand(Str, sqlConn)
        cmd.CommandType = CommandType.StoredProcedure
        cmd.Parameters.AddWithValue("@CentCode", cmbCC.Text.ToString.Trim)
        ' Dates are sent as text in year-month-day order with hyphens, for example a four-digit
        ' year followed by a two-digit month and day.
        cmd.Parameters.AddWithValue("@SD", Format(Calendar1.Value, "yyyy-MM-dd"))
        cmd.Parameters.AddWithValue("@ED", Format(Calendar2.Value, "yyyy-MM-dd"))
        sqlConn.Open()
        da = New SqlDataAdapter(cmd)
        Dim com As New SqlCommandBuilder(da)
        ' A fresh DataSet ensures that Tables(0) below is the table filled by this call.
        ds = New DataSet
        Try
            da.Fill(ds, "TimeTableWeb")
        Finally
            sqlConn.Close()
        End Try
        ' The count is appended to the label's current text, so a label reading "Web" becomes
        ' "Web: 12" for twelve rows.
        lblWebCnt.Text = lblWebCnt.Text & ": " & ds.Tables(0).Rows.Count.ToString
        Me.DataGrid1.DataSource = ds.Tables("TimeTableWeb").DefaultView
        DataGrid1.Visible = True
        DataGrid1.AllowUserToAddRows = False
        ' The result must have at least twelve columns, or the index 11 access throws. Columns 4,
        ' 7 and 8 keep their default widths.
        DataGrid1.Columns(0).Width = 40
        DataGrid1.Columns(1).Width = 70
        DataGrid1.Columns(2).Width = 40
        DataGrid1.Columns(3).Width = 40
        DataGrid1.Columns(5).Width = 40
        DataGrid1.Columns(6).Width = 130
        DataGrid1.Columns(9).Width = 100
        DataGrid1.Columns(10).Width = 50
        DataGrid1.Columns(11).Width = 70
        DataGrid1.Columns(0).DefaultCellStyle.BackColor = Color.Khaki
        DataGrid1.Columns(0).ReadOnly = True
        cmdUpdate.Enabled = False
        cmdSubmit.Enabled = False
    End Sub

    ''' <summary>
    ''' Follows the same steps as TimeTable_Web but fills DataGrid2 and lblAppCnt, using separate
    ''' fields so the two results stay independent.
    ''' </summary>
    Private Sub TimeTable_App()
        DataGrid2.DataSource = Nothing
        ds1.Clear()
        If sqlConn1.State = ConnectionState.Open Then
            sqlConn1.Close()
        End If
        sqlConn1.ConnectionString = conn
        Str1 = "sp_GetTimeTableApp"
        Dim cmd As SqlCommand = New SqlCommand(Str1, sqlConn1)
        cmd.CommandType = CommandType.StoredProcedure
        cmd.Parameters.AddWithValue("@CentCode", cmbCC.Text.ToString.Trim)
        cmd.Parameters.AddWithValue("@SD", Format(Calendar1.Value, "yyyy-MM-dd"))
        cmd.Parameters.AddWithValue("@ED", Format(Calendar2.Value, "yyyy-MM-dd"))
        sqlConn1.Open()
        da1 = New SqlDataAdapter(cmd)
        Dim com As New SqlCommandBuilder(da)
        ds1 = New DataSet
        Try
            da1.Fill(ds1, "TimeTableApp")
        Finally
            sqlConn1.Close()
        End Try
        lblAppCnt.Text = lblAppCnt.Text & ": " & ds1.Tables(0).Rows.Count.ToString
        Me.DataGrid2.DataSource = ds1.Tables("TimeTableApp").DefaultView
        DataGrid2.Visible = True
        DataGrid2.AllowUserToAddRows = False
        DataGrid2.Columns(0).Width = 40
        DataGrid2.Columns(1).Width = 70
        DataGrid2.Columns(2).Width = 40
        DataGrid2.Columns(3).Width = 40
        DataGrid2.Columns(5).Width = 40
        DataGrid2.Columns(6).Width = 130
        DataGrid2.Columns(9).Width = 100
        DataGrid2.Columns(10).Width = 50
        DataGrid2.Columns(11).Width = 70
        DataGrid2.Columns(0).DefaultCellStyle.BackColor = Color.Khaki
        DataGrid2.Columns(0).ReadOnly = True
        cmdUpdate.Enabled = False
        cmdSubmit.Enabled = False
    End Sub


End Class
