' Lets a user pick a centre, batch and date, list that day's timetable classes, choose one class,
' and then record a new venue and RearrangedTo value, or a cancellation, for it. The handlers
' share one SqlConnection, command, reader, adapter and DataSet held in fields, and each database
' handler closes the connection first if it is open. Control runs in this order: Load fills the
' centre list, a centre choice fills the batch list, and cmdProceed fills DataGrid1. A grid click
' then takes the class ID, and cmdConfirm loads that class and the venue and staff lists. Finally
' cmdSave calls fun, which writes in one transaction and shows the batch's other saved
' rearrangements in DataGrid2.
Imports System.Data
Imports System.Data.SqlClient

Public Class ClassRearranged
    ''' <summary>
    ''' cmdProceed refills this DataSet in place, and fun replaces it with a new one.
    ''' </summary>
    Private ds As New DataSet
    Private da As New SqlDataAdapter
    ''' <summary>
    ''' The handlers share one connection object. ConnectionString can only be changed while it is
    ''' closed, hence the close-if-open check at the start of each database handler.
    ''' </summary>
    Private sqlConn As New SqlConnection
    Private str As String
    Private str1 As String
    ''' <summary>
    ''' fun reuses whatever command object was created last, which is normally the one cmdConfirm
    ''' built, so fun relies on cmd being already assigned.
    ''' </summary>
    Private cmd As SqlCommand
    Private dr As SqlDataReader
    ''' <summary>
    ''' Set in fun from txtDat. The insert and the follow-up DataGrid2 query both use it.
    ''' </summary>
    Private dat As Date
    Private conn As String = CN1
    'Handles cmdProceed.Click
    Private Sub cmdProceed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdProceed.Click
        ' The search runs only when CentreChecking returns exactly 1. Any other value leaves the
        ' form unchanged.
        Dim centreResult As Integer = CentreChecking(cmbCC.Text)
        If centreResult = 1 Then
            If cmbCC.Text <> "" Then
                ' Clear and then Reset drop the earlier tables, so Tables(0) below is the table
                ' this Fill creates.
                ds.Clear()
                ds.Reset()
                If sqlConn.State = ConnectionState.Open Then sqlConn.Close()
                sqlConn.ConnectionString = conn
                ' LIKE with % on both sides matches on a substring, so centre "AB" also finds rows
                ' whose CentCode is "XABY". Dates is compared against the calendar value formatted
                ' as a yyyy-MM-dd string.
                str = "select ClassID,BatchCode,TimeStart,TimeEnd,Dates,FacultyID,Descriptions,Venue,RearrangedTo,Reason,IfCancelled,Phase,CentCode from timetable where CentCode LIKE '%' + @CentCode + '%' AND dates = @Dates and BatchCode=@BatchCode order by ClassId Asc"
                sqlConn.Open()
                da = New SqlDataAdapter(str, sqlConn)
                da.SelectCommand.Parameters.AddWithValue("@CentCode", cmbCC.Text)
                da.SelectCommand.Parameters.AddWithValue("@Dates", Format(Calendar1.Value, "yyyy-MM-dd"))
                da.SelectCommand.Parameters.AddWithValue("@BatchCode", cmbBC.Text)
                da.Fill(ds, "TimeTable")

                If ds.Tables(0).Rows.Count > 0 Then
                    ProgressBar1.Visible = True
                    ProgressBar1.Minimum = 0
                    ' With 3 rows, Maximum is 3 and Value starts at 1. PerformStep below adds
                    ' Step, which is capped at 3. The bar is hidden again at the end of the
                    ' handler.
                    ProgressBar1.Maximum = ds.Tables(0).Rows.Count
                    ProgressBar1.Value = 1
                    DataGrid1.Visible = True
                    cmdConfirm.Visible = True
                    ' Confirm is shown here, but it stays disabled until DataGrid1_Click sees a
                    ' selected row.
                    cmdConfirm.Enabled = False
                    DataGrid1.DataSource = ds.Tables(0).DefaultView
                    ' These widths apply by position to the first six columns of the select list,
                    ' ClassID through FacultyID.
                    DataGrid1.Columns(0).Width = 60
                    DataGrid1.Columns(1).Width = 80
                    DataGrid1.Columns(2).Width = 40
                    DataGrid1.Columns(3).Width = 50
                    DataGrid1.Columns(4).Width = 70
                    DataGrid1.Columns(5).Width = 60
                    DataGrid1.AllowDrop = False
                    DataGrid1.AllowUserToAddRows = False
                    DataGrid1.AllowUserToDeleteRows = False
                    DataGrid1.ReadOnly = True
                    ProgressBar1.PerformStep()
                Else
                    MsgBox("Sorry, No record is found for your input parameters.")
                End If
                ProgressBar1.Visible = False
            End If
        End If
    End Sub

    'Handles MyBase.Load
    Private Sub ClassRearranged_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call Change_Resolution(Me, True)
        If Mainfrm.txtCC.Text <> "" Then
            Dim Temp2() As String
            Dim Teststring As String = Mainfrm.txtCC.Text
            ' A value of "C1,C2" adds two centre items. An empty piece, as in "C1,,C2", adds a
            ' blank item.
            Temp2 = Teststring.Split(New Char() {","c})
            For i As Integer = 0 To UBound(Temp2)
                cmbCC.Items.Add(Temp2(i))
            Next
        End If
        ' These controls stay hidden until the later steps (search, row pick, confirm, save)
        ' reveal them.
        ProgressBar1.Visible = False
        lblAlready.Visible = False
        DataGrid1.Visible = False
        DataGrid2.Visible = False
        Panel2.Visible = False
        txtCID.Enabled = False
        lblSelCID.Visible = False
        txtCID.Visible = False
        cmdConfirm.Visible = False
        cmdConfirm.Enabled = False
    End Sub

    'Handles cmbCC.Click
    Private Sub cmbCC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCC.Click
        ' Hides the previous save's results so that they are not read as belonging to a new
        ' centre.
        lblAlready.Visible = False
        DataGrid2.Visible = False
    End Sub

    'Handles cmbCC.LostFocus
    Private Sub cmbCC_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCC.LostFocus

        ' Runs the same batch query as SelectedIndexChanged. Here an empty centre just leaves the
        ' batch list empty and shows no message.
        If sqlConn.State = ConnectionState.Open Then sqlConn.Close()
        ' Clearing both the items and the text means a changed centre never keeps a batch code
        ' from the old centre. It also stops duplicates when both handlers fire for one change.
        cmbBC.Items.Clear()
        cmbBC.Text = ""
        If cmbCC.Text <> "" Then
            sqlConn.ConnectionString = conn
            sqlConn.Open()
            ' Gives each distinct non-null batch code whose EndDat is null, for any centre code
            ' containing the typed text.
            str = "select Distinct Batchcode from BatchDetails where CentCode LIKE '%' + @CentCode + '%' AND BatchCode IS NOT NULL AND EndDat IS NULL order by BatchCode Asc"
            cmd = New SqlCommand(str, sqlConn)
            cmd.Parameters.AddWithValue("@CentCode", cmbCC.Text)
            dr = cmd.ExecuteReader()
            Do While dr.Read
                Me.cmbBC.Items.Add(dr(0))
            Loop
            sqlConn.Close()
        End If
    End Sub

    'Handles cmbCC.SelectedIndexChanged
    Private Sub cmbCC_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCC.SelectedIndexChanged
        If sqlConn.State = ConnectionState.Open Then sqlConn.Close()
        cmbBC.Items.Clear()
        cmbBC.Text = ""
        If cmbCC.Text <> "" Then
            sqlConn.ConnectionString = conn
            sqlConn.Open()
            str = "select Distinct Batchcode from BatchDetails where CentCode LIKE '%' + @CentCode + '%' AND BatchCode IS NOT NULL AND EndDat IS NULL order by BatchCode Asc"
            cmd = New SqlCommand(str, sqlConn)
            cmd.Parameters.AddWithValue("@CentCode", cmbCC.Text)
            dr = cmd.ExecuteReader()
            Do While dr.Read
                Me.cmbBC.Items.Add(dr(0))
            Loop
            sqlConn.Close()
        Else
            ' An empty centre shows a prompt and returns focus instead of querying.
            MsgBox("Please select a Centre Code.")
            cmbCC.Focus()
        End If
    End Sub

    'Handles DataGrid1.Click
    Private Sub DataGrid1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataGrid1.Click
        ' Clears the edit fields so that values from a previously confirmed class cannot carry
        ' into a save for a new row.
        cmbVenue.Text = ""
        cmbRA.Text = ""
        txtReason.Text = ""
        chkCancel.Checked = False
        txtPh.Text = ""
        Panel2.Visible = False
        ' With no full row selected, the class ID is emptied and Confirm is disabled, so Confirm
        ' cannot run against a stale ID.
        If DataGrid1.SelectedRows.Count = 0 Then
            txtCID.Text = ""
            cmdConfirm.Enabled = False
            Exit Sub
        End If
        ' From here on, an error on any line is skipped and execution goes on with the next line.
        On Error Resume Next
        ' A whole row is selected at this point, so txtCID takes that row's class ID.
        txtCID.Text = DataGrid1.SelectedRows(0).Cells(0).Value
        cmdConfirm.Enabled = True
        lblAlready.Visible = False
        DataGrid2.Visible = False
        lblSelCID.Visible = True
        txtCID.Visible = True
        cmdConfirm.Enabled = True
    End Sub

    'Handles cmdConfirm.Click
    Private Sub cmdConfirm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdConfirm.Click
        ' Opening below needs ConnectionString already set. cmdProceed sets it before cmdConfirm
        ' is made visible.
        If sqlConn.State = ConnectionState.Open Then sqlConn.Close()
        cmbVenue.Items.Clear()
        cmbRA.Items.Clear()
        ' Loads the chosen class by ClassId. If several rows match, the last one read fills the
        ' fields. If none match, the fields keep their current text.
        Me.str = "Select BatchCode,TimeStart,TimeEnd,Dates,FacultyID,Descriptions,Venue,RearrangedTo,Reason,IfCancelled,Phase from TimeTable where ClassId=@ClassID"
        dr.Close()
        cmd = New SqlCommand(str, sqlConn)
        cmd.Parameters.AddWithValue("@ClassID", txtCID.Text)
        sqlConn.Open()
        dr = cmd.ExecuteReader
        ' Reader columns follow the select list: 6 is Venue, 8 is Reason and 10 is Phase.
        Do While dr.Read
            txtBC.Text = dr.Item(0).ToString
            txtTS.Text = dr.Item(1).ToString
            txtTE.Text = dr.Item(2).ToString
            txtDat.Text = dr.Item(3).ToString
            txtFID.Text = dr.Item(4).ToString
            txtDesc.Text = dr.Item(5).ToString
            cmbVenue.Text = dr.Item(6).ToString
            txtReason.Text = dr.Item(8).ToString
            txtPh.Text = dr.Item(10).ToString
        Loop
        sqlConn.Close()

        If sqlConn.State = ConnectionState.Open Then sqlConn.Close()
        ' The venue choices are every distinct venue whose CentCode contains the selected centre
        ' text.
        str = "Select distinct Venue from Venue where CentCode LIKE '%' + @CentCode + '%'"
        sqlConn.ConnectionString = conn
        cmd = New SqlCommand(str, sqlConn)
        cmd.Parameters.AddWithValue("@CentCode", cmbCC.Text)
        sqlConn.Open()
        dr = cmd.ExecuteReader
        Do While dr.Read
            cmbVenue.Items.Add(dr(0).ToString)
        Loop
        sqlConn.Close()

        ' The RearrangedTo choices are the distinct non-null EmpIDs whose CCentre contains the
        ' selected centre text.
        Me.str = "Select distinct EmpID from Staffdetailsview where CCentre LIKE '%' + @CentCode + '%' and EMPID is not null"
        dr.Close()
        cmd = New SqlCommand(str, sqlConn)
        cmd.Parameters.AddWithValue("@CentCode", cmbCC.Text)
        sqlConn.Open()
        dr = cmd.ExecuteReader
        Do While dr.Read
            cmbRA.Items.Add(dr(0).ToString)
        Loop
        ' The edit panel is shown only after the class fields and both choice lists are loaded.
        Panel2.Visible = True
        sqlConn.Close()

    End Sub

    ' Handles cmdSave.Click
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        ' Save needs both Venue and RearrangedTo filled, or Cancel ticked. With either one empty
        ' and Cancel clear, a message asks for them.
        If (cmbVenue.Text = "" Or cmbRA.Text = "") And chkCancel.Checked = False Then
            MsgBox("Either Venue/RearrangedTo fields can't be empty or Cancel should have been Ticked.")
            cmbRA.Focus()
        ElseIf cmbVenue.Text <> "" And cmbRA.Text <> "" And chkCancel.Checked = False Then
            fun()
        ElseIf chkCancel.Checked = True Then
            ' With Cancel ticked, the venue and RearrangedTo are blanked, so both tables store
            ' empty strings for them.
            cmbVenue.Text = ""
            cmbRA.Text = ""
            fun()
        End If
    End Sub

    ''' <summary>
    ''' Writes in order: delete the class's TimeTableReArr rows, insert one fresh row, update
    ''' TimeTable, then commit. After a successful run, each saved ClassID has exactly one
    ''' TimeTableReArr row.
    ''' </summary>
    Private Sub fun()
        If sqlConn.State = ConnectionState.Open Then sqlConn.Close()
        ' The date is parsed before the connection opens. Text that is not a date therefore throws
        ' before anything is written.
        dat = CDate(txtDat.Text)
        sqlConn.Open()
        Dim tran As SqlTransaction = sqlConn.BeginTransaction()
        Try
        Me.str = "Delete From TimeTableReArr Where ClassID=@ClassID"
        cmd.CommandText = str
        cmd.Connection = sqlConn
        ' The transaction is set once. The same cmd object carries it to the insert and update,
        ' and SqlClient rejects commands on a connection with a pending local transaction unless
        ' they are enlisted in it.
        cmd.Transaction = tran
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@ClassID", txtCID.Text)
        cmd.ExecuteNonQuery()

        Me.str = "Insert Into TimeTableReArr(ClassID,BatchCode,TimeStart,TimeEnd,Dates,FacultyID,Descriptions,Venue,RearrangedTo,Reason,IfCancelled,Phase,CentCode,LogBy,AccessTime)Values(" & _
       "@ClassID,@BatchCode,@TimeStart,@TimeEnd,@Dates,@FacultyID,@Descriptions,@Venue,@RearrangedTo,@Reason,@IfCancelled,@Phase,@CentCode,@LogBy,@AccessTime)"
        cmd.CommandText = str
        cmd.Connection = sqlConn
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@ClassID", txtCID.Text)
        cmd.Parameters.AddWithValue("@BatchCode", txtBC.Text)
        cmd.Parameters.AddWithValue("@TimeStart", txtTS.Text)
        cmd.Parameters.AddWithValue("@TimeEnd", txtTE.Text)
        cmd.Parameters.AddWithValue("@Dates", Format(dat, "yyyy-MM-dd"))
        cmd.Parameters.AddWithValue("@FacultyID", txtFID.Text)
        cmd.Parameters.AddWithValue("@Descriptions", txtDesc.Text)
        cmd.Parameters.AddWithValue("@Venue", cmbVenue.Text)
        cmd.Parameters.AddWithValue("@RearrangedTo", cmbRA.Text)
        cmd.Parameters.AddWithValue("@Reason", txtReason.Text)
        ' CStr of a Boolean stores "True" or "False" here. TimeTable's IfCancelled below gets '1'
        ' or '' instead.
        cmd.Parameters.AddWithValue("@IfCancelled", CStr(chkCancel.Checked))
        cmd.Parameters.AddWithValue("@Phase", txtPh.Text)
        cmd.Parameters.AddWithValue("@CentCode", cmbCC.Text)
        cmd.Parameters.AddWithValue("@LogBy", Mainfrm.txtLogby.Text)
        ' Stamps the local time as text in yyyy-MM-dd HH:mm:ss form.
        cmd.Parameters.AddWithValue("@AccessTime", Format(Now(), "yyyy-MM-dd HH:mm:ss"))
        cmd.ExecuteNonQuery()

        ' The two branches differ only in the IfCancelled value written to TimeTable.
        If chkCancel.Checked = True Then
            Me.str1 = "Update TimeTable set Descriptions=@Descriptions,Reason=@Reason,Venue=@Venue,RearrangedTo=@RearrangedTo,IfCancelled='1' where classid=@ClassID"
            cmd.CommandText = str1
            cmd.Connection = sqlConn
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@Descriptions", txtDesc.Text)
            cmd.Parameters.AddWithValue("@Reason", txtReason.Text)
            cmd.Parameters.AddWithValue("@Venue", cmbVenue.Text)
            cmd.Parameters.AddWithValue("@RearrangedTo", cmbRA.Text)
            cmd.Parameters.AddWithValue("@ClassID", txtCID.Text)
            cmd.ExecuteNonQuery()
        Else
            Me.str1 = "Update TimeTable set Descriptions=@Descriptions,Reason=@Reason,Venue=@Venue,RearrangedTo=@RearrangedTo,IfCancelled='' where classid=@ClassID"
            cmd.CommandText = str1
            cmd.Connection = sqlConn
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@Descriptions", txtDesc.Text)
            cmd.Parameters.AddWithValue("@Reason", txtReason.Text)
            cmd.Parameters.AddWithValue("@Venue", cmbVenue.Text)
            cmd.Parameters.AddWithValue("@RearrangedTo", cmbRA.Text)
            cmd.Parameters.AddWithValue("@ClassID", txtCID.Text)
            cmd.ExecuteNonQuery()
        End If
        tran.Commit()
        Catch
            ' On any failure, all three statements are rolled back and the exception is rethrown.
            ' The success message and refresh below are skipped, and Finally still closes the
            ' connection.
            tran.Rollback()
            Throw
        Finally
            sqlConn.Close()
        End Try

        MsgBox("Success!!!")
        If sqlConn.State = ConnectionState.Open Then sqlConn.Close()
        sqlConn.Open()
        ' Lists the same batch's other rearranged classes on that date, leaving out the one just
        ' saved. CentCode is matched exactly here, unlike the LIKE matching used elsewhere.
        Me.str = "Select ClassID,BatchCode,TimeStart,TimeEnd,Dates,FacultyID,Descriptions,Venue,RearrangedTo,Reason,IfCancelled,Phase,CentCode from TimeTableRearr where CentCode=@CentCode and Dates=@Dates and BatchCode=@BatchCode and ClassID<>@ClassID"
        da = New SqlDataAdapter(str, sqlConn)
        da.SelectCommand.Parameters.AddWithValue("@CentCode", cmbCC.Text)
        da.SelectCommand.Parameters.AddWithValue("@Dates", Format(dat, "yyyy-MM-dd"))
        da.SelectCommand.Parameters.AddWithValue("@BatchCode", cmbBC.Text)
        da.SelectCommand.Parameters.AddWithValue("@ClassID", txtCID.Text)
        ' A fresh DataSet makes this fill Tables(0). DataGrid1 stays bound to the earlier table's
        ' view.
        ds = New DataSet
        da.Fill(ds, "TimeTableRearr")
        DataGrid2.DataSource = ds.Tables(0).DefaultView
        DataGrid2.ReadOnly = True
        DataGrid2.AllowUserToAddRows = False
        DataGrid2.AllowUserToDeleteRows = False
        lblAlready.Visible = True
        DataGrid2.Visible = True
    End Sub
    'Handles cmbBC.Click
    Private Sub cmbBC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbBC.Click
        ' Hides the last save's results, which belonged to the earlier batch selection.
        lblAlready.Visible = False
        DataGrid2.Visible = False
    End Sub
    'Handles Calendar1.ValueChanged
    Private Sub Calendar1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Calendar1.ValueChanged
        ' A new date makes the shown rearrangements stale, so they are hidden.
        lblAlready.Visible = False
        DataGrid2.Visible = False
    End Sub

    ' Handles MyBase.Paint
    Private Sub ClassRearranged_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        formback(Me, e)
    End Sub
End Class
