' Lets a user look up one examination by question-paper code and centre, show its paper, schedule
' and exam rows in three grids, and write grid edits back through stored procedures. Button1_Click
' first reads exam_id, paper_id and schedule_id from testexampapersv and keeps them in class
' fields. It then fills three DataTables and binds them to datagridView1, datagridView2 and
' datagridView3. The edit handlers for the first two grids read the whole edited row by column
' position and send every value to update_papercodes or update_schedules. Each update carries an
' edit stamp made of the current user and the current minute. The column order of papercodes and
' testschedules must therefore match the indexes used in those handlers.
Imports System
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports Microsoft.Windows.Controls

Partial Public Class Editschedule
    ''' <summary>
    ''' Each table holds the rows shown in one grid: dt for datagridView1 (paper codes), dt1 for
    ''' datagridView2 (schedules) and dt2 for datagridView3 (exam). Button1_Click replaces each
    ''' table with a new one on every search.
    ''' </summary>
    Dim dt As New DataTable
    Dim dt1 As New DataTable
    Dim dt2 As New DataTable
    ''' <summary>
    ''' Each adapter fills the table with the matching number. It is recreated on each search, so it
    ''' keeps no command from an earlier query.
    ''' </summary>
    Dim da As New SqlDataAdapter
    Dim da1 As New SqlDataAdapter
    Dim da2 As New SqlDataAdapter
    ''' <summary>
    ''' These are untyped, so they hold Object values. Button1_Click sets them as strings from the
    ''' first row returned by the qpcode lookup, and the later queries in that method use them as
    ''' keys.
    ''' </summary>
    Dim examid
    Dim paperid
    Dim scheduleid


    ''' <summary>
    ''' Fills the centre list from the first column of the table that getcentres returns, clearing
    ''' it first so that a second load does not duplicate entries.
    ''' </summary>
    Private Sub Window1_Loaded(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles Window1.Loaded
        Dim centres As New DataTable
        centres = getcentres()
        Me.clcentres.Items.Clear()

        ' Each row adds one string. Button1_Click later takes the first two characters of a
        ' selected string as the centre code, so every entry needs at least two characters.
        For i = 0 To centres.Rows.Count - 1
            Me.clcentres.Items.Add(centres.Rows(i).Item(0).ToString)
        Next
    End Sub

    ''' <summary>
    ''' Resolves the three ids for the typed qpcode and centre, then loads and binds the paper,
    ''' schedule and exam tables in that order. Each later query depends on an id from the first
    ''' lookup. An empty result at any stage shows a message and stops, so the grids after it are
    ''' not refreshed.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles Button1.Click
        'Get the centrecode.
        Dim centrecode = ""
        Dim C As String
        ' When several centres are selected, the loop keeps overwriting centrecode, so the last
        ' item visited wins. For example, a selected entry "12 North" gives "12".
        For Each Item In clcentres.SelectedItems()
            C = Item
            centrecode = C.Substring(0, 2)
        Next

        ' With no centre selected, the value of defaultsccode is used instead.
        If centrecode = "" Then
            centrecode = defaultsccode
        End If

        ' CN3 is used as the connection string. If opening fails, the user gets a message and the
        ' search stops before any query runs.
        Dim CON As New SqlConnection(CN3)
        Try
            CON.Open()
        Catch ex As Exception
            MsgBox("Error in connection.")
            Exit Sub
        End Try

        ' check paper details available for Qpcode.
        Dim qpcode = Trim(Me.Textbox1.Text)
        ' The code is trimmed and cut to at most six characters, then matched as a prefix by LIKE.
        ' For example, "08123456" becomes "081234", which is sent as "081234%". The check on the
        ' first two characters further down needs at least two characters here.
        If Len(qpcode) > 6 Then
            qpcode = qpcode.Substring(0, 6)
        End If

        ' The lookup is limited to the chosen centre and to schedules whose creator equals
        ' defaultuser. Appending "" turns a Nothing value into an empty string before it is passed
        ' to AddWithValue.
        da = New SqlDataAdapter("SELECT exam_id,paper_id,schedule_id FROM testexampapersv where qpcode like @qpcode and centrecode =@centrecode and schedule_creator=@schedule_creator", CON)
        da.SelectCommand.CommandType = CommandType.Text
        da.SelectCommand.Parameters.AddWithValue("@qpcode", qpcode & "%")
        da.SelectCommand.Parameters.AddWithValue("@centrecode", centrecode & "")
        da.SelectCommand.Parameters.AddWithValue("@schedule_creator", defaultuser & "")
        dt = New DataTable
        da.Fill(dt)
        If dt.Rows.Count = 0 Then
            MsgBox("Error in getting testdetails.")
            Exit Sub
        Else
            ' When several rows match the prefix, only the first row's ids are kept.
            examid = dt.Rows(0).Item(0).ToString
            paperid = dt.Rows(0).Item(1).ToString
            scheduleid = dt.Rows(0).Item(2).ToString
        End If
        ' The same connection object is closed and reopened, and is then used for all three detail
        ' queries.
        CON.Close()

        Try
            CON.Open()
        Catch ex As Exception
            MsgBox("Error in connection.")
            Exit Sub
        End Try

        ' get paper details.
        If Not qpcode.Substring(0, 2) = "08" Then
            ' The paper grid is loaded only when the qpcode does not start with "08". For "08"
            ' codes, datagridView1 keeps whatever it showed before, and the search goes straight
            ' on to schedules.
            da = New SqlDataAdapter("SELECT * FROM papercodes where paper_id=@paper_id", CON)
            da.SelectCommand.CommandType = CommandType.Text
            da.SelectCommand.Parameters.AddWithValue("@paper_id", paperid & "")
            dt = New DataTable
            da.Fill(dt)
            If dt.Rows.Count = 0 Then
                MsgBox("Paper  details Not available for this Qpcode.")
                Exit Sub
            Else
                ' Setting the source to Nothing first, then to the new view, makes the grid bind
                ' to the new table. The row count in the label comes from the same table.
                Me.datagridView1.ItemsSource = Nothing
                Me.datagridView1.ItemsSource = dt.DefaultView
                Me.label3.Text = "Displaying " & dt.Rows.Count & " records."
                Me.datagridView1.CanUserAddRows = False
                ' These lines index columns by position, which assumes the grid builds one column
                ' per table column in table order. So papercodes must have at least 20 columns.
                ' Columns 0, 1 and 17 to 19 are locked, and the update handlers send column 19 as
                ' the qpcode.
                Me.datagridView1.Columns(0).IsReadOnly = True
                Me.datagridView1.Columns(1).IsReadOnly = True
                Me.datagridView1.Columns(17).IsReadOnly = True
                Me.datagridView1.Columns(18).IsReadOnly = True
                Me.datagridView1.Columns(19).IsReadOnly = True
            End If
        End If

        ' The schedule row is fetched by the schedule_id from the first lookup.
        da1 = New SqlDataAdapter("SELECT * FROM testschedules where schedule_id =@schedule_id", CON)
        da1.SelectCommand.CommandType = CommandType.Text
        da1.SelectCommand.Parameters.AddWithValue("@schedule_id", scheduleid & "")
        dt1 = New DataTable
        da1.Fill(dt1)
        If dt1.Rows.Count = 0 Then
            MsgBox("Schedule details not available for this Qpcode.")
            Exit Sub
        Else
            Me.datagridView2.ItemsSource = Nothing
            Me.datagridView2.ItemsSource = dt1.DefaultView
            Me.Label4.Text = "Displaying " & dt1.Rows.Count & " records."
            Me.datagridView2.CanUserAddRows = False
            ' Positions 0, 1 and 9 to 11 are locked, so testschedules must have at least 12
            ' columns. The update handlers read only positions 0 to 7.
            Me.datagridView2.Columns(0).IsReadOnly = True
            Me.datagridView2.Columns(1).IsReadOnly = True
            Me.datagridView2.Columns(9).IsReadOnly = True
            Me.datagridView2.Columns(10).IsReadOnly = True
            Me.datagridView2.Columns(11).IsReadOnly = True
        End If

        ' The exam row is fetched by exam_id and shown without any locked columns. No handler in
        ' this class saves edits made to this grid.
        da2 = New SqlDataAdapter("SELECT * FROM examtable where exam_id =@exam_id", CON)
        da2.SelectCommand.CommandType = CommandType.Text
        da2.SelectCommand.Parameters.AddWithValue("@exam_id", examid & "")
        dt2 = New DataTable
        da2.Fill(dt2)
        If dt2.Rows.Count = 0 Then
            MsgBox("Exam details  not available for this Qpcode.")
            Exit Sub
        Else
            Me.datagridView3.ItemsSource = Nothing
            Me.datagridView3.ItemsSource = dt2.DefaultView
            Me.Label5.Text = "Displaying " & dt2.Rows.Count & " records."
            Me.datagridView3.CanUserAddRows = False
        End If

    End Sub

    ''' <summary>
    ''' Sends the grid's selected row to update_papercodes whenever a cell edit ends. Values are
    ''' taken by position from the row view: 0 to 15 map to the named parameters, and 19 maps to the
    ''' qpcode. Positions 16 to 18 are not sent.
    ''' </summary>
    Private Sub datagridView1_CellEditEnding(ByVal sender As System.Object, ByVal e As Microsoft.Windows.Controls.DataGridCellEditEndingEventArgs) Handles datagridView1.CellEditEnding
        Dim CON10 = New SqlConnection(CN3)
        Dim paperdetails As New SqlCommand
        Dim rowview As DataRowView
        Dim a As Integer

        ' A new connection is made for each edit and closed after the single call.
        paperdetails.CommandType = CommandType.StoredProcedure
        paperdetails.CommandText = "update_papercodes"

        'Paper_Id
        Dim paperid1 As New SqlParameter("@paper_id", SqlDbType.VarChar)
        paperdetails.Parameters.Add(paperid1)
        rowview = datagridView1.SelectedItem
        ' A TextBox's ToString text starts with its type name followed by its text. Replacing that
        ' prefix leaves the cell text, and a plain value passes through unchanged.
        paperid1.Value = Replace(rowview(0).ToString, "System.Windows.Controls.TextBox:", "")

        'Class
        Dim class1 As New SqlParameter("@class", SqlDbType.VarChar)
        paperdetails.Parameters.Add(class1)
        class1.Value = Replace(rowview(1).ToString, "System.Windows.Controls.TextBox:", "")

        'Testtype
        Dim testtype1 As New SqlParameter("@testtype", SqlDbType.VarChar)
        paperdetails.Parameters.Add(testtype1)
        testtype1.Value = Replace(rowview(2).ToString, "System.Windows.Controls.TextBox:", "")

        'Papertype
        Dim papertype1 As New SqlParameter("@papertype", SqlDbType.VarChar)
        paperdetails.Parameters.Add(papertype1)
        papertype1.Value = Replace(rowview(3).ToString, "System.Windows.Controls.TextBox:", "")

        'Originallot
        Dim originallot1 As New SqlParameter("@originallot", SqlDbType.VarChar)
        paperdetails.Parameters.Add(originallot1)
        originallot1.Value = Replace(rowview(4).ToString, "System.Windows.Controls.TextBox:", "")

        'Phase
        Dim phase1 As New SqlParameter("@phase", SqlDbType.VarChar)
        paperdetails.Parameters.Add(phase1)
        phase1.Value = Replace(rowview(5).ToString, "System.Windows.Controls.TextBox:", "")


        'Shared
        Dim shared1 As New SqlParameter("@shared", SqlDbType.VarChar)
        paperdetails.Parameters.Add(shared1)
        shared1.Value = Replace(rowview(6).ToString, "System.Windows.Controls.TextBox:", "")

        'Mmaxmarks
        Dim maxmarks1 As New SqlParameter("@maxmarks", SqlDbType.Int)
        paperdetails.Parameters.Add(maxmarks1)
        ' The text is assigned to an Int parameter as a string, so its conversion to a number
        ' happens only when the command runs. Non-numeric text makes ExecuteNonQuery raise an
        ' error there.
        maxmarks1.Value = Replace(rowview(7).ToString, "System.Windows.Controls.TextBox:", "")

        'Remarkp
        Dim remarkp1 As New SqlParameter("@remarkp", SqlDbType.VarChar)
        paperdetails.Parameters.Add(remarkp1)
        ' For the remark and the six subject columns, empty text is sent as DBNull rather than an
        ' empty string, so the procedure receives NULL.
        If Replace(rowview(8).ToString, "System.Windows.Controls.TextBox:", "") = "" Then
            remarkp1.Value = DBNull.Value
        Else
            remarkp1.Value = Replace(rowview(8).ToString, "System.Windows.Controls.TextBox:", "")
        End If

        'templatecode
        Dim templatecode1 As New SqlParameter("@templatecode", SqlDbType.VarChar)
        paperdetails.Parameters.Add(templatecode1)
        templatecode1.Value = Replace(rowview(9).ToString, "System.Windows.Controls.TextBox:", "")

        'Subjects.
        Dim sub1 As New SqlParameter("@subject1", SqlDbType.VarChar)
        paperdetails.Parameters.Add(sub1)
        If Replace(rowview(10).ToString, "System.Windows.Controls.TextBox:", "") = "" Then
            sub1.Value = DBNull.Value
        Else
            sub1.Value = Replace(rowview(10).ToString, "System.Windows.Controls.TextBox:", "")
        End If

        Dim sub2 As New SqlParameter("@subject2", SqlDbType.VarChar)
        paperdetails.Parameters.Add(sub2)
        If Replace(rowview(11).ToString, "System.Windows.Controls.TextBox:", "") = "" Then
            sub2.Value = DBNull.Value
        Else
            sub2.Value = Replace(rowview(11).ToString, "System.Windows.Controls.TextBox:", "")
        End If

        Dim sub3 As New SqlParameter("@subject3", SqlDbType.VarChar)
        paperdetails.Parameters.Add(sub3)
        If Replace(rowview(12).ToString, "System.Windows.Controls.TextBox:", "") = "" Then
            sub3.Value = DBNull.Value
        Else
            sub3.Value = Replace(rowview(12).ToString, "System.Windows.Controls.TextBox:", "")
        End If

        Dim sub4 As New SqlParameter("@subject4", SqlDbType.VarChar)
        paperdetails.Parameters.Add(sub4)
        If Replace(rowview(13).ToString, "System.Windows.Controls.TextBox:", "") = "" Then
            sub4.Value = DBNull.Value
        Else
            sub4.Value = Replace(rowview(13).ToString, "System.Windows.Controls.TextBox:", "")
        End If
        Dim sub5 As New SqlParameter("@subject5", SqlDbType.VarChar)
        paperdetails.Parameters.Add(sub5)
        If Replace(rowview(14).ToString, "System.Windows.Controls.TextBox:", "") = "" Then
            sub5.Value = DBNull.Value
        Else
            sub5.Value = Replace(rowview(14).ToString, "System.Windows.Controls.TextBox:", "")
        End If
        Dim sub6 As New SqlParameter("@subject6", SqlDbType.VarChar)
        paperdetails.Parameters.Add(sub6)
        If Replace(rowview(15).ToString, "System.Windows.Controls.TextBox:", "") = "" Then
            sub6.Value = DBNull.Value
        Else
            sub6.Value = Replace(rowview(15).ToString, "System.Windows.Controls.TextBox:", "")
        End If


        'paper_edit_flag.
        Dim paper_edit_flag2 As New SqlParameter("@paper_edit_flag", SqlDbType.VarChar)
        paperdetails.Parameters.Add(paper_edit_flag2)
        ' The edit stamp is the user name, a hyphen, then the current time to the minute in
        ' yyyy-MM-dd HH:mm form. Two edits in the same minute give the same stamp.
        paper_edit_flag2.Value = defaultuser + "-" + Now.ToString("yyyy-MM-dd HH:mm")

        'Qpcode
        Dim qpcode1 As New SqlParameter("@qpcode", SqlDbType.VarChar)
        paperdetails.Parameters.Add(qpcode1)
        ' The qpcode is taken from position 19, one of the locked columns, so it still holds the
        ' loaded value.
        qpcode1.Value = Replace(rowview(19).ToString, "System.Windows.Controls.TextBox:", "")

        paperdetails.Connection = CON10
        Try
            CON10.Open()

        Catch myerror As Exception
            MsgBox("Error in connection. Please check the network connection or try again.")
            Exit Sub
        End Try

        ' The procedure runs on the connection opened just above. The affected-row count is stored
        ' in a.
        a = paperdetails.ExecuteNonQuery()
        CON10.Close()

    End Sub

    ''' <summary>
    ''' Sends the selected schedule row to update_schedules when a cell edit ends. It reads
    ''' positions 0 to 7 and adds an edit stamp built the same way as for papers.
    ''' </summary>
    Private Sub datagridView2_CellEditEnding(ByVal sender As System.Object, ByVal e As Microsoft.Windows.Controls.DataGridCellEditEndingEventArgs) Handles datagridView2.CellEditEnding
        Dim CON11 = New SqlConnection(CN3)
        Dim schedule As New SqlCommand
        Dim rowview As DataRowView

        schedule.CommandType = CommandType.StoredProcedure
        schedule.CommandText = "update_schedules"

        ' This local parameter has the same name as the class field scheduleid and hides that
        ' field inside this method.
        Dim scheduleid As New SqlParameter("@schedule_id", SqlDbType.VarChar)
        schedule.Parameters.Add(scheduleid)
        rowview = Me.datagridView2.SelectedItem
        scheduleid.Value = Replace(rowview(0).ToString, "System.Windows.Controls.TextBox:", "")

        Dim testdate1 As New SqlParameter("@testdate", SqlDbType.VarChar)
        schedule.Parameters.Add(testdate1)
        ' The date cell is parsed with Convert.ToDateTime and sent as yyyy-MM-dd text. Text that
        ' cannot be parsed raises an exception before the connection is opened.
        testdate1.Value = Convert.ToDateTime(Replace(rowview(1).ToString, "System.Windows.Controls.TextBox:", "")).ToString("yyyy-MM-dd")

        Dim teststart1 As New SqlParameter("@teststart", SqlDbType.VarChar)
        schedule.Parameters.Add(teststart1)
        ' The start and end cells are parsed the same way and sent to the minute, for example a
        ' 09:30 start as "...09:30".
        teststart1.Value = Convert.ToDateTime(Replace(rowview(2).ToString, "System.Windows.Controls.TextBox:", "")).ToString("yyyy-MM-dd HH:mm")

        Dim testend1 As New SqlParameter("@testend", SqlDbType.VarChar)
        schedule.Parameters.Add(testend1)
        testend1.Value = Convert.ToDateTime(Replace(rowview(3).ToString, "System.Windows.Controls.TextBox:", "")).ToString("yyyy-MM-dd HH:mm")

        Dim batchlot1 As New SqlParameter("@batchlot", SqlDbType.VarChar)
        schedule.Parameters.Add(batchlot1)
        batchlot1.Value = Replace(rowview(4).ToString, "System.Windows.Controls.TextBox:", "")

        Dim venue1 As New SqlParameter("@venue", SqlDbType.VarChar)
        schedule.Parameters.Add(venue1)
        venue1.Value = Replace(rowview(5).ToString, "System.Windows.Controls.TextBox:", "")

        Dim examincharge1 As New SqlParameter("@examincharge", SqlDbType.VarChar)
        schedule.Parameters.Add(examincharge1)
        examincharge1.Value = Replace(rowview(6).ToString, "System.Windows.Controls.TextBox:", "")

        Dim remarkt As New SqlParameter("@remarkt", SqlDbType.VarChar)
        schedule.Parameters.Add(remarkt)
        ' An empty remark is sent as NULL, as in the paper update.
        If Replace(rowview(7).ToString, "System.Windows.Controls.TextBox:", "") = "" Then
            remarkt.Value = DBNull.Value
        Else
            remarkt.Value = Replace(rowview(7).ToString, "System.Windows.Controls.TextBox:", "")
        End If

        Dim schedule_edit_flag As New SqlParameter("@schedule_edit_flag", SqlDbType.VarChar)
        schedule.Parameters.Add(schedule_edit_flag)
        schedule_edit_flag.Value = defaultuser + "-" + Now.ToString("yyyy-MM-dd HH:mm")

        schedule.Connection = CON11
        Try
            CON11.Open()
        Catch Myerror As Exception
            MsgBox("Error in connection. Please check the network connection or try again.")
            Exit Sub
        End Try

        Dim a As Integer
        Try
            ' Any exception from the procedure call is caught here, so the connection is still
            ' closed on the next line.
            a = schedule.ExecuteNonQuery()
        Catch ex As Exception
        End Try
        CON11.Close()

    End Sub

    ''' <summary>
    ''' Saves a paper row when the row edit ends. It uses e.Row.Item, the row being committed,
    ''' rather than the grid's selection. A cancelled edit returns at once without touching the
    ''' database.
    ''' </summary>
    Private Sub datagridView1_RowEditEnding(sender As Object, e As Microsoft.Windows.Controls.DataGridRowEditEndingEventArgs)
        If e.EditAction = Microsoft.Windows.Controls.DataGridEditAction.Cancel Then Exit Sub
        Dim CON10 = New SqlConnection(CN3)
        Dim paperdetails As New SqlCommand
        Dim rowview As DataRowView
        Dim a As Integer

        paperdetails.CommandType = CommandType.StoredProcedure
        paperdetails.CommandText = "update_papercodes"

        'Paper_Id
        Dim paperid1 As New SqlParameter("@paper_id", SqlDbType.VarChar)
        paperdetails.Parameters.Add(paperid1)
        rowview = e.Row.Item
        paperid1.Value = Replace(rowview(0).ToString, "System.Windows.Controls.TextBox:", "")

        'Class
        Dim class1 As New SqlParameter("@class", SqlDbType.VarChar)
        paperdetails.Parameters.Add(class1)
        ' Val turns the class text into a number before it is sent as VarChar. Leading digits are
        ' kept and the rest is dropped: "12abc" gives 12, and empty text gives 0.
        class1.Value = Val(Replace(rowview(1).ToString, "System.Windows.Controls.TextBox:", ""))

        'Testtype
        Dim testtype1 As New SqlParameter("@testtype", SqlDbType.VarChar)
        paperdetails.Parameters.Add(testtype1)
        testtype1.Value = Replace(rowview(2).ToString, "System.Windows.Controls.TextBox:", "")

        'Papertype
        Dim papertype1 As New SqlParameter("@papertype", SqlDbType.VarChar)
        paperdetails.Parameters.Add(papertype1)
        papertype1.Value = Replace(rowview(3).ToString, "System.Windows.Controls.TextBox:", "")

        'Originallot
        Dim originallot1 As New SqlParameter("@originallot", SqlDbType.VarChar)
        paperdetails.Parameters.Add(originallot1)
        originallot1.Value = Replace(rowview(4).ToString, "System.Windows.Controls.TextBox:", "")

        'Phase
        Dim phase1 As New SqlParameter("@phase", SqlDbType.VarChar)
        paperdetails.Parameters.Add(phase1)
        phase1.Value = Replace(rowview(5).ToString, "System.Windows.Controls.TextBox:", "")

        'Shared
        Dim shared1 As New SqlParameter("@shared", SqlDbType.VarChar)
        paperdetails.Parameters.Add(shared1)
        shared1.Value = Replace(rowview(6).ToString, "System.Windows.Controls.TextBox:", "")

        'Mmaxmarks
        Dim maxmarks1 As New SqlParameter("@maxmarks", SqlDbType.Int)
        paperdetails.Parameters.Add(maxmarks1)
        ' Val here means empty or non-numeric text is sent as 0, so the Int parameter always
        ' receives a number.
        maxmarks1.Value = Val(Replace(rowview(7).ToString, "System.Windows.Controls.TextBox:", ""))

        'Remarkp
        Dim remarkp1 As New SqlParameter("@remarkp", SqlDbType.VarChar)
        paperdetails.Parameters.Add(remarkp1)
        If Replace(rowview(8).ToString, "System.Windows.Controls.TextBox:", "") = "" Then
            remarkp1.Value = DBNull.Value
        Else
            remarkp1.Value = Replace(rowview(8).ToString, "System.Windows.Controls.TextBox:", "")
        End If


        'templatecode
        Dim templatecode1 As New SqlParameter("@templatecode", SqlDbType.VarChar)
        paperdetails.Parameters.Add(templatecode1)
        templatecode1.Value = Replace(rowview(9).ToString, "System.Windows.Controls.TextBox:", "")

        'Subject1.
        Dim sub1 As New SqlParameter("@subject1", SqlDbType.VarChar)
        paperdetails.Parameters.Add(sub1)
        If Replace(rowview(10).ToString, "System.Windows.Controls.TextBox:", "") = "" Then
            sub1.Value = DBNull.Value
        Else
            sub1.Value = Replace(rowview(10).ToString, "System.Windows.Controls.TextBox:", "")
        End If

        Dim sub2 As New SqlParameter("@subject2", SqlDbType.VarChar)
        paperdetails.Parameters.Add(sub2)
        If Replace(rowview(11).ToString, "System.Windows.Controls.TextBox:", "") = "" Then
            sub2.Value = DBNull.Value
        Else
            sub2.Value = Replace(rowview(11).ToString, "System.Windows.Controls.TextBox:", "")
        End If

        Dim sub3 As New SqlParameter("@subject3", SqlDbType.VarChar)
        paperdetails.Parameters.Add(sub3)
        If Replace(rowview(12).ToString, "System.Windows.Controls.TextBox:", "") = "" Then
            sub3.Value = DBNull.Value
        Else
            sub3.Value = Replace(rowview(12).ToString, "System.Windows.Controls.TextBox:", "")
        End If

        Dim sub4 As New SqlParameter("@subject4", SqlDbType.VarChar)
        paperdetails.Parameters.Add(sub4)
        If Replace(rowview(13).ToString, "System.Windows.Controls.TextBox:", "") = "" Then
            sub4.Value = DBNull.Value
        Else
            sub4.Value = Replace(rowview(13).ToString, "System.Windows.Controls.TextBox:", "")
        End If

        Dim sub5 As New SqlParameter("@subject5", SqlDbType.VarChar)
        paperdetails.Parameters.Add(sub5)
        If Replace(rowview(14).ToString, "System.Windows.Controls.TextBox:", "") = "" Then
            sub5.Value = DBNull.Value
        Else
            sub5.Value = Replace(rowview(14).ToString, "System.Windows.Controls.TextBox:", "")
        End If

        Dim sub6 As New SqlParameter("@subject6", SqlDbType.VarChar)
        paperdetails.Parameters.Add(sub6)
        If Replace(rowview(15).ToString, "System.Windows.Controls.TextBox:", "") = "" Then
            sub6.Value = DBNull.Value
        Else
            sub6.Value = Replace(rowview(15).ToString, "System.Windows.Controls.TextBox:", "")
        End If


        'paper_edit_flag.
        Dim paper_edit_flag2 As New SqlParameter("@paper_edit_flag", SqlDbType.VarChar)
        paperdetails.Parameters.Add(paper_edit_flag2)
        paper_edit_flag2.Value = defaultuser + "-" + Now.ToString("yyyy-MM-dd HH:mm")
        'Qpcode
        Dim qpcode1 As New SqlParameter("@qpcode", SqlDbType.VarChar)
        paperdetails.Parameters.Add(qpcode1)
        ' As in the cell handler, the qpcode comes from locked position 19.
        qpcode1.Value = Replace(rowview(19).ToString, "System.Windows.Controls.TextBox:", "")

        paperdetails.Connection = CON10
        Try
            CON10.Open()

        Catch myerror As Exception
            MsgBox("Error in connection. Please check the network connection or try again.")
            Exit Sub
        End Try

        ' Unlike the schedule handlers, this call is not wrapped in Try, so a database error from
        ' the procedure leaves this method uncaught.
        a = paperdetails.ExecuteNonQuery()
        CON10.Close()

    End Sub

    ''' <summary>
    ''' Saves a schedule row when its edit ends, using e.Row.Item and returning early on cancel. Its
    ''' parameters and edit stamp match those of the cell handler.
    ''' </summary>
    Private Sub datagridView2_RowEditEnding(sender As Object, e As Microsoft.Windows.Controls.DataGridRowEditEndingEventArgs)
        If e.EditAction = Microsoft.Windows.Controls.DataGridEditAction.Cancel Then Exit Sub
        Dim CON11 = New SqlConnection(CN3)
        Dim schedule As New SqlCommand
        Dim rowview As DataRowView

        schedule.CommandType = CommandType.StoredProcedure
        schedule.CommandText = "update_schedules"

        Dim scheduleid As New SqlParameter("@schedule_id", SqlDbType.VarChar)
        schedule.Parameters.Add(scheduleid)
        rowview = e.Row.Item
        scheduleid.Value = Replace(rowview(0).ToString, "System.Windows.Controls.TextBox:", "")

        Dim testdate1 As New SqlParameter("@testdate", SqlDbType.VarChar)
        schedule.Parameters.Add(testdate1)
        ' Here the date, start and end cells are sent as their raw text, without the parsing and
        ' reformatting done in the cell handler. The procedure therefore receives whatever text
        ' format the row holds.
        testdate1.Value = Replace(rowview(1).ToString, "System.Windows.Controls.TextBox:", "")

        Dim teststart1 As New SqlParameter("@teststart", SqlDbType.VarChar)
        schedule.Parameters.Add(teststart1)
        teststart1.Value = Replace(rowview(2).ToString, "System.Windows.Controls.TextBox:", "")

        Dim testend1 As New SqlParameter("@testend", SqlDbType.VarChar)
        schedule.Parameters.Add(testend1)
        testend1.Value = Replace(rowview(3).ToString, "System.Windows.Controls.TextBox:", "")

        Dim batchlot1 As New SqlParameter("@batchlot", SqlDbType.VarChar)
        schedule.Parameters.Add(batchlot1)
        batchlot1.Value = Replace(rowview(4).ToString, "System.Windows.Controls.TextBox:", "")

        Dim venue1 As New SqlParameter("@venue", SqlDbType.VarChar)
        schedule.Parameters.Add(venue1)
        venue1.Value = Replace(rowview(5).ToString, "System.Windows.Controls.TextBox:", "")

        Dim examincharge1 As New SqlParameter("@examincharge", SqlDbType.VarChar)
        schedule.Parameters.Add(examincharge1)
        examincharge1.Value = Replace(rowview(6).ToString, "System.Windows.Controls.TextBox:", "")

        Dim remarkt As New SqlParameter("@remarkt", SqlDbType.VarChar)
        schedule.Parameters.Add(remarkt)
        ' An empty remark becomes NULL, the same as in the other handlers.
        If Replace(rowview(7).ToString, "System.Windows.Controls.TextBox:", "") = "" Then
            remarkt.Value = DBNull.Value
        Else
            remarkt.Value = Replace(rowview(7).ToString, "System.Windows.Controls.TextBox:", "")
        End If

        Dim schedule_edit_flag As New SqlParameter("@schedule_edit_flag", SqlDbType.VarChar)
        schedule.Parameters.Add(schedule_edit_flag)
        schedule_edit_flag.Value = defaultuser + "-" + Now.ToString("yyyy-MM-dd HH:mm")

        schedule.Connection = CON11
        Try
            CON11.Open()
        Catch Myerror As Exception
            MsgBox("Error in connection. Please check the network connection or try again.")
            Exit Sub
        End Try

        Dim a As Integer
        Try
            a = schedule.ExecuteNonQuery()
        Catch ex As Exception
        End Try
        ' The connection is closed whether or not the call inside the Try succeeded.
        CON11.Close()

    End Sub

    Private Sub datagridView3_CellEditEnding(sender As Object, e As Microsoft.Windows.Controls.DataGridCellEditEndingEventArgs) Handles datagridView3.CellEditEnding

    End Sub

    Private Sub datagridView3_RowEditEnding(sender As Object, e As Microsoft.Windows.Controls.DataGridRowEditEndingEventArgs) Handles datagridView3.RowEditEnding

    End Sub

    Private Sub datagridView1_SelectionChanged(sender As Object, e As System.Windows.Controls.SelectionChangedEventArgs) Handles datagridView1.SelectionChanged

    End Sub
End Class
