' Works out and marks absentees for one question paper at one centre in this window. Loading fills
' the centre list, and leaving that list narrows the shared centre field to one centre code.
' Button1 checks the typed eight-character paper code, keeps it whole in qp9 and cut to six
' characters in qp6, then findbatch resolves schedule, batch lot and batch codes into clbatch.
' Button4 and Button2 turn the chosen batches into the shared batchcode list to count or list
' absentees, and Button3 runs the marking procedure with qp9, so Button1 must succeed before the
' others give meaningful results.
Imports System.Data.SqlClient
Imports System.Windows.Controls
Imports System.Windows
Imports System.Data.OleDb
Public Class markabsentee
    ''' <summary>
    ''' Declared without a type, so centre holds an Object; it starts at defaultsccode and is
    ''' replaced only by clcentres_LostFocus, and queries pass If(centre, "") so a Nothing value
    ''' goes through as an empty string.
    ''' </summary>
    Dim centre = defaultsccode
    ''' <summary>
    ''' blot, qp6, batchcode and qp9 are set by one handler and read by later ones, so they keep
    ''' their values between button clicks.
    ''' </summary>
    Dim blot = "", qp6 = "", batchcode = "", qp9 = ""

    Private Sub markabsentee_Loaded(sender As Object, e As RoutedEventArgs) Handles markabsentee1.Loaded

        Dim conServer As SqlClient.SqlConnection
        conServer = New SqlClient.SqlConnection(CN1)
        ' A failed Open shows a message and leaves the centre list unchanged.
        Try
            conServer.Open()
        Catch ex As Exception
            MsgBox("Error in connection. Please check the network connection or try again.")
            Exit Sub
        End Try
        Dim dataSourc As New DataTable
        Dim dataAdaptar As New SqlDataAdapter
        ' "*" selects every centre through the parameterless function; any other value is handed
        ' to fn_applicablecentres as a single parameter.
        If applicablecentres = "*" Then
            dataAdaptar = New SqlClient.SqlDataAdapter("SELECT * FROM fn_applicablecentresall () order by applicablecentre", conServer)
        Else
            dataAdaptar = New SqlClient.SqlDataAdapter("SELECT * FROM fn_applicablecentres (@centres) order by applicablecentre", conServer)
            dataAdaptar.SelectCommand.Parameters.AddWithValue("@centres", If(applicablecentres, ""))
        End If


        dataAdaptar.SelectCommand.CommandType = CommandType.Text
        dataAdaptar.Fill(dataSourc)
        conServer.Close()

        clcentres.Items.Clear()
        For Each dtrow As DataRow In dataSourc.Rows
            ' Only column 0 is shown; its first two characters later become the centre code.
            clcentres.Items.Add(dtrow(0).ToString)
        Next

    End Sub

    Private Sub clcentres_LostFocus(sender As Object, e As RoutedEventArgs) Handles clcentres.LostFocus
        ' One selection narrows to that centre; none or several fall back to defaultsccode. The
        ' value updates only when the list loses focus, and Substring(0, 2) needs an item of at
        ' least two characters.
        If clcentres.SelectedItems.Count = 1 Then ' Checking whether user has selected only one centre
            centre = clcentres.SelectedItem.ToString.Substring(0, 2)
        Else
            centre = defaultsccode
        End If
    End Sub

    Private Sub clcentres_SelectionChanged(sender As Object, e As SelectionChangedEventArgs) Handles clcentres.SelectionChanged

    End Sub

    Private Sub findbatch(qp8 As Object)
        ' Button1 passes the already-cut six-character text, so this Substring keeps it whole; a
        ' shorter argument would throw.
        qp6 = qp8.ToString.Substring(0, 6)

        Dim conServer As SqlClient.SqlConnection
        conServer = New SqlClient.SqlConnection(CN3)
        ' Only this Open is guarded; the later Opens in this method are not inside a Try, so a
        ' failure there raises an exception instead of showing a message.
        Try
            conServer.Open()
        Catch ex As Exception
            MsgBox("Error in connection.")
            Exit Sub
        End Try
        Dim dataSourc As New DataTable
        Dim dataAdaptar As New SqlDataAdapter

        ' The connection was opened just above only to test it, so it is closed and opened again
        ' before the query.
        If conServer.State = ConnectionState.Open Then : conServer.Close()
        End If
        conServer.Open()
        dataSourc = New DataTable
        dataAdaptar = New SqlClient.SqlDataAdapter("SELECT * FROM testexampapersv where centrecode=@centre and qpcode  =@qpcode ", conServer)
        dataAdaptar.SelectCommand.Parameters.AddWithValue("@centre", If(centre, ""))
        dataAdaptar.SelectCommand.Parameters.AddWithValue("@qpcode", qp6)

        dataAdaptar.SelectCommand.CommandType = CommandType.Text
        dataAdaptar.Fill(dataSourc)

        Dim schplan As String = ""
        ' Column 1 of the last row wins; no rows or an empty value leaves schplan empty and stops
        ' the lookup.
        For Each dtrow As DataRow In dataSourc.Rows
            schplan = dtrow(1).ToString
        Next

        If schplan = "" Then
            MsgBox("Error in finding Schedule, Please check your Schedule for this qpcode.")
            conServer.Close()
            Exit Sub
        End If

        If conServer.State = ConnectionState.Open Then : conServer.Close()
        End If
        conServer.Open()
        dataSourc = New DataTable
        dataAdaptar = New SqlClient.SqlDataAdapter("SELECT * FROM fn_blot (@centre,@qpcode) ", conServer)
        dataAdaptar.SelectCommand.Parameters.AddWithValue("@centre", If(centre, ""))
        dataAdaptar.SelectCommand.Parameters.AddWithValue("@qpcode", qp6)
        dataAdaptar.SelectCommand.CommandType = CommandType.Text
        dataAdaptar.Fill(dataSourc)


        ' blot is reset first, so a paper with no batch lot stops here rather than reusing the lot
        ' from an earlier search.
        blot = ""
        ' Column 0 of the last row returned by fn_blot becomes the batch lot.
        For Each dtrow As DataRow In dataSourc.Rows
            blot = dtrow(0)
        Next

        If blot = "" Then
            MsgBox("Unable to determine the batchlot, Please check your schedule.")
            conServer.Close()
            ' Clearing clbatch keeps batches from an earlier paper from being counted or marked.
            clbatch.Items.Clear()
            Exit Sub
        End If


        If conServer.State = ConnectionState.Open Then : conServer.Close()
        End If
        Try
            conServer.Open()
        Catch ex As Exception
            MsgBox("Error in connection.")
            Exit Sub
        End Try
        dataSourc = New DataTable
        dataAdaptar = New SqlClient.SqlDataAdapter

        If conServer.State = ConnectionState.Open Then : conServer.Close()
        End If
        conServer.Open()
        dataSourc = New DataTable
        ' Batch codes come from the centre and the batch lot found above, not from the paper code
        ' directly.
        dataAdaptar = New SqlClient.SqlDataAdapter("SELECT * FROM fn_blot_bcode (@centre,@blot) ", conServer)
        dataAdaptar.SelectCommand.Parameters.AddWithValue("@centre", If(centre, ""))
        dataAdaptar.SelectCommand.Parameters.AddWithValue("@blot", blot)
        dataAdaptar.SelectCommand.CommandType = CommandType.Text
        dataAdaptar.Fill(dataSourc)
        conServer.Close()

        Dim temp2 As String
        temp2 = ""
        clbatch.Items.Clear()
        ' Column 1 of every row becomes a batch entry; temp2 holds the last one, so it is empty
        ' only when nothing usable came back.
        For Each dtrow As DataRow In dataSourc.Rows
            clbatch.Items.Add(dtrow(1).ToString)
            temp2 = dtrow(1).ToString
        Next
        If temp2 = "" Then
            MsgBox("Error in finding Batchcode, Please check your Schedule.")
            clbatch.Items.Clear()
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' qp9 keeps the full trimmed entry for marking. The box and qp6 are cut to the first six
    ''' characters used by every lookup. Only an eight-character entry reaches Substring(0, 6).
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As RoutedEventArgs) Handles Button1.Click
        If Trim(tqpcode.Text).Length = 8 Then
            qp6 = Trim(tqpcode.Text).ToString.Substring(0, 6)
            qp9 = Trim(tqpcode.Text).ToString
            tqpcode.Text = qp6

            ' findbatch receives the six-character text now in the box.
            findbatch(Trim(tqpcode.Text))
            Exit Sub
        Else
            MsgBox("Please enter the 8 Digit Qpcode.")
        End If
    End Sub

    Private Sub Button4_Click(sender As Object, e As RoutedEventArgs) Handles Button4.Click

        batchcode = ""
        ' With no selection every batch in the list is used. For items A1 and B'2 the loop builds
        ' ('A1','B''2'): each item is quoted, inner quotes doubled, and the trailing comma trimmed
        ' before the closing bracket.
        If clbatch.SelectedItems.Count = 0 Then
            batchcode = "("
            For Each item As String In clbatch.Items
                batchcode = batchcode & "'" & item.Replace("'", "''") & "',"
            Next
            batchcode = batchcode.TrimEnd(",")
            batchcode &= ")"
        ElseIf clbatch.SelectedItems.Count = 1 Then
            batchcode = "('" & CStr(clbatch.SelectedItem).Replace("'", "''") & "')"
        ElseIf clbatch.SelectedItems.Count > 1 Then
            batchcode = "("
            For Each item As String In clbatch.SelectedItems
                batchcode = batchcode & "'" & item.Replace("'", "''") & "',"
            Next
            batchcode = batchcode.TrimEnd(",")
            batchcode &= ")"
        End If

        ' An empty list produces "()", which is rejected here along with the case where no branch
        ' ran.
        If batchcode = "" Or batchcode = "()" Then
            MsgBox("Batch code is empty.")
            Exit Sub
        End If
        Dim strsalled, strreponded
        ' The batch list is spliced into the SQL text; only the cstudy match uses a placeholder.
        strsalled = "select count(*) from batchassociation where cstudy like '%' + ? + '%' and batchcode in " & batchcode
        Dim connectionString, SourceURL As String
        SourceURL = "Provider=SQLOLEDB;" & My.Settings.Examinations
        Dim sourceConnection As New OleDbConnection(SourceURL)
        Dim tempDataSet As New DataSet()

        'Create the server connection and adapter.

        Dim cn As New SqlClient.SqlConnection(CN3)
        ' Create the adapter


        Dim ad As New OleDbDataAdapter(strsalled, SourceURL)
        ' OleDb binds placeholders by position, not by name, so this value fills the single ? in
        ' the cstudy match.
        ad.SelectCommand.Parameters.AddWithValue("@centre", If(centre, ""))
        Dim aTotal As String
        Try
            ad.Fill(tempDataSet, "f1")
            ' The first cell of the first row holds the count; any failure in the query shows the
            ' full exception and stops.
            aTotal = tempDataSet.Tables("f1").Rows(0).Item(0)
        Catch ex As Exception
            MsgBox(ex.ToString)
            Exit Sub
        End Try

        If cn.State = ConnectionState.Open Then : cn.Close()
        End If
        Try
            cn.Open()
        Catch ex As Exception
            MsgBox("Error in connection. Please check the network connection or try again.")
            Exit Sub
        End Try
        Dim dt As New DataTable
        Dim da As New SqlDataAdapter
        da = New SqlClient.SqlDataAdapter("SELECT * FROM fn_subj_obj (@qpcode)", cn)
        ' Substring(0, 6) throws if the box holds fewer than six characters, so Button1 must have
        ' cut the code first.
        da.SelectCommand.Parameters.AddWithValue("@qpcode", Trim(tqpcode.Text).Substring(0, 6))
        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(dt)
        Dim subjobj As String = ""
        For Each dtrow As DataRow In dt.Rows
            subjobj = dtrow(0).ToString
        Next
        ' The last row's first column names the paper type. Any value containing SUBJECTIVE, in
        ' any case, counts rows in marks; any other value counts response rows whose remarks are
        ' not ABSENT.
        If InStr(UCase(subjobj), "SUBJECTIVE") > 0 Then
            strreponded = "select count(*) from marks where qpcode like '%' + ? + '%'  and studentid in (select eno from batchassociation where cstudy like '%' + ? + '%' and batchcode in " & batchcode & ")"
        Else
            strreponded = "select count(*) from response where isnull(remarks,'')<>'ABSENT' and qpcode like '%' + ? + '%' and centrecode like '%' + ? + '%'  and studentid in (select eno from batchassociation where cstudy like '%' + ? + '%' and batchcode in " & batchcode & ")"
        End If

        If cn.State = ConnectionState.Open Then : cn.Close()
        End If
        tempDataSet = New System.Data.DataSet()
        cn = New SqlClient.SqlConnection(CN3)
        ad = New OleDbDataAdapter()
        ad = New OleDbDataAdapter(strreponded, SourceURL)
        ' Values are added in placeholder order. Subjective: qpcode then cstudy. Otherwise:
        ' qpcode, centrecode, cstudy, with centre filling both centre slots.
        If InStr(UCase(subjobj), "SUBJECTIVE") > 0 Then
            ad.SelectCommand.Parameters.AddWithValue("@qpcode", qp6)
            ad.SelectCommand.Parameters.AddWithValue("@centre", If(centre, ""))
        Else
            ad.SelectCommand.Parameters.AddWithValue("@qpcode", qp6)
            ad.SelectCommand.Parameters.AddWithValue("@centre", If(centre, ""))
            ad.SelectCommand.Parameters.AddWithValue("@centre2", If(centre, ""))
        End If
        Dim rTotal As String
        Try
            ad.Fill(tempDataSet, "f1")
            rTotal = tempDataSet.Tables("f1").Rows(0).Item(0)
        Catch ex As Exception
            MsgBox(ex.ToString)
            Exit Sub
        End Try
        ' The absentee figure is the difference of the two counts converted to Double, for example
        ' 40 in batch and 37 in response gives 3.
        MsgBox("Records in Batch : " & aTotal & " Records in Response : " & rTotal & "===> Absentee : " & CDbl(aTotal) - CDbl(rTotal))
    End Sub


    ''' <summary>
    ''' Builds the batch list exactly as Button4 does, then lists the students instead of counting
    ''' them.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As RoutedEventArgs) Handles Button2.Click
        batchcode = ""
        If clbatch.SelectedItems.Count = 0 Then
            batchcode = "("
            For Each item As String In clbatch.Items
                batchcode = batchcode & "'" & item.Replace("'", "''") & "',"
            Next
            batchcode = batchcode.TrimEnd(",")
            batchcode &= ")"
        ElseIf clbatch.SelectedItems.Count = 1 Then
            batchcode = "('" & CStr(clbatch.SelectedItem).Replace("'", "''") & "')"
        ElseIf clbatch.SelectedItems.Count > 1 Then
            batchcode = "("
            For Each item As String In clbatch.SelectedItems
                batchcode = batchcode & "'" & item.Replace("'", "''") & "',"
            Next
            batchcode = batchcode.TrimEnd(",")
            batchcode &= ")"
        End If

        If batchcode = "" Or batchcode = "()" Then
            MsgBox("Batch code is empty.")
            Exit Sub
        End If


        Dim strsalled, strreponded


        ' This count query only feeds aTotal, which is not shown here; strsalled is reused below
        ' for the list query.
        strsalled = "select count(*) from batchassociation where cstudy like '%' + ? + '%' and batchcode in " & batchcode

        Dim connectionString, SourceURL As String
        SourceURL = "Provider=SQLOLEDB;" & My.Settings.Examinations
        Dim sourceConnection As New OleDbConnection(SourceURL)
        Dim tempDataSet As New DataSet()

        'Create the server connection and adapter.

        Dim cn As New SqlClient.SqlConnection(CN3)
        ' Create the adapter


        Dim ad As New OleDbDataAdapter(strsalled, SourceURL)
        ad.SelectCommand.Parameters.AddWithValue("@centre", If(centre, ""))
        Dim aTotal As String
        Try
            ad.Fill(tempDataSet, "f1")
            aTotal = tempDataSet.Tables("f1").Rows(0).Item(0)
        Catch ex As Exception
            MsgBox(ex.ToString)
            Exit Sub
        End Try

        If cn.State = ConnectionState.Open Then : cn.Close()
        End If
        Try
            cn.Open()
        Catch ex As Exception
            MsgBox("Error in connection. Please check the network connection or try again.")
            Exit Sub
        End Try
        Dim dt As New DataTable
        Dim da As New SqlDataAdapter
        da = New SqlClient.SqlDataAdapter("SELECT * FROM fn_subj_obj (@qpcode)", cn)
        da.SelectCommand.Parameters.AddWithValue("@qpcode", Trim(tqpcode.Text).Substring(0, 6))
        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(dt)
        Dim subjobj As String = ""
        For Each dtrow As DataRow In dt.Rows
            subjobj = dtrow(0).ToString
        Next
        If InStr(UCase(subjobj), "SUBJECTIVE") > 0 Then
            ' Subjective papers list students in marks whose ten mark columns are all zero or null
            ' for the paper; this query has one placeholder and does not use the batch list.
            strsalled = "select studentid from marks where qpcode like '%' + ? + '%'  and isnull(mark1,0)=0 and isnull(mark2,0)=0 and isnull(mark3,0)=0 and isnull(mark4,0)=0 and isnull(mark5,0)=0 and isnull(mark6,0)=0 and isnull(mark7,0)=0 and isnull(mark8,0)=0 and isnull(mark9,0)=0 and isnull(mark10,0)=0 "
        Else
            ' Objective papers list batch members with no non-absent response for the paper at the
            ' centre. Placeholders run cstudy, qpcode, centrecode, matching the three values added
            ' below in that order.
            strsalled = "select eno from batchassociation where cstudy like '%' + ? + '%' and batchcode in " & batchcode & " and  eno not in (select studentid from response where isnull(remarks,'')<>'ABSENT' and qpcode like '%' + ? + '%' and centrecode like '%' + ? + '%')"
        End If




        If cn.State = ConnectionState.Open Then : cn.Close()
        End If

        dt = New DataTable
        tempDataSet = New System.Data.DataSet()
        cn = New SqlClient.SqlConnection(CN3)
        ad = New OleDbDataAdapter()
        ad = New OleDbDataAdapter(strsalled, SourceURL)
        ' The subjective query gets only qp6; the objective one gets centre, qp6, centre in
        ' placeholder order.
        If InStr(UCase(subjobj), "SUBJECTIVE") > 0 Then
            ad.SelectCommand.Parameters.AddWithValue("@qpcode", qp6)
        Else
            ad.SelectCommand.Parameters.AddWithValue("@centre", If(centre, ""))
            ad.SelectCommand.Parameters.AddWithValue("@qpcode", qp6)
            ad.SelectCommand.Parameters.AddWithValue("@centre2", If(centre, ""))
        End If

        Try
            ad.Fill(dt)
            ' ItemsSource is cleared before Items.Clear because WPF does not allow changes to
            ' Items while ItemsSource is set.
            datagridView1.ItemsSource = Nothing
            datagridView1.Items.Clear()
            datagridView1.ItemsSource = dt.DefaultView

        Catch ex As Exception
            MsgBox(ex.ToString)
            Exit Sub
        End Try

        ' The status line reports the row count of the query that was just run.
        Upstat.Text = "Displaying " & dt.Rows.Count & " records."
    End Sub

    Private Sub Button3_Click(sender As Object, e As RoutedEventArgs) Handles Button3.Click
        Dim conServer As SqlClient.SqlConnection
        conServer = New SqlClient.SqlConnection(CN3)
        Dim sqlcmd As SqlClient.SqlCommand = New SqlClient.SqlCommand()
        sqlcmd.CommandType = CommandType.StoredProcedure
        ' The stored procedure does the marking itself; this handler only supplies its three
        ' parameters.
        sqlcmd.CommandText = "mark_absentee2"

        Dim param1 As New SqlClient.SqlParameter("@centrecode", SqlDbType.NVarChar)
        sqlcmd.Parameters.Add(param1)
        param1.Value = centre

        Dim param2 As New SqlClient.SqlParameter("@qpcode", SqlDbType.NVarChar)
        sqlcmd.Parameters.Add(param2)
        ' The full eight-character code from qp9 is passed here, while the lookups above use the
        ' six-character qp6.
        param2.Value = qp9


        Dim param4 As New SqlClient.SqlParameter("@response_creator", SqlDbType.NVarChar)
        sqlcmd.Parameters.Add(param4)
        param4.Value = defaultuser

        sqlcmd.Connection = conServer
        Try
            conServer.Open()
            ' CommandTimeout is in seconds, so the procedure may run for a long time before a
            ' timeout error.
            sqlcmd.CommandTimeout = 5000
            sqlcmd.ExecuteNonQuery()
            MsgBox("Absentee marking completed.")
        Catch ex As Exception
            ' Every failure, including errors raised inside the procedure, shows the same
            ' connection message.
            MsgBox("Error in connection. Please check the network connection or try again.")
            conServer.Close()
            Exit Sub
        End Try
        conServer.Close()

    End Sub

End Class
