' Checks the rows of a spreadsheet's Sheet1 in a grid and copies the accepted ones into the SQL
' Server response table. The grid's column 11 holds a row status (0 and 2 are exported, 1 is
' rejected), and column 10 holds the remark shown for it. The check routines set that status:
' Existing_check marks rows already on the server and batch_validation marks rows whose batch
' codes don't match the clbatch list. savedg writes status and remarks back to the sheet, and
' movrec2S inserts rows still at 0 or 2, so both rely on the checks having run first. The routines
' share the fields conClientt, daClientt, sqlClientt and dsclientx for sheet access, and CN3 for
' the server.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.ComponentModel

Partial Public Class export2
    Inherits System.Windows.Window


    ''' <summary>
    ''' Written into the column just after the last grid column of every row that movrec2S inserts.
    ''' </summary>
    Dim selcentre As Object


    ''' <summary>
    ''' Counts sheet rows with passrecord=0 whose id (column 0, asterisks removed) isn't 19
    ''' characters or whose qpcode (column 1) isn't 8 characters. It gathers the offending values in
    ''' enos_invalid and qpcodes_invalid as quoted, comma-terminated lists such as 'X','Y',. It
    ''' returns 1 if any row failed and 0 otherwise.
    ''' </summary>
    Private Function rnocheck() As Integer
        Dim duplicaterow As Integer = 0
        Dim invalidrow As Integer
        Dim invalidqp As Integer
        If conClientt.State = ConnectionState.Open Then conClientt.Close()
        conClientt.Open()
        sqlClientt = New OleDbCommand("Select * from [Sheet1$] where passrecord=0", conClientt)
        daClientt.SelectCommand = sqlClientt
        ' Clearing the shared DataSet first means "s1y" holds only this query's rows.
        dsclientx.Clear()
        daClientt.Fill(dsclientx, "s1y")

        invalidrow = 0

        invalidqp = 0
        duplicaterow = 0
        enos_invalid = ""
        qpcodes_invalid = ""
        For Each datarow As Object In dsclientx.Tables("s1y").Rows
            If (Not IsDBNull(datarow.Item(0))) Then
                If datarow.Item(0).ToString() <> "" Then
                    ' For example, a 20-character id containing one asterisk counts as 19 and
                    ' passes. A row whose id is an empty string skips both checks.
                    If Replace(datarow.Item(0).ToString(), "*", "").Length <> 19 Then
                        invalidrow = invalidrow + 1
                        enos_invalid = enos_invalid & "'" & datarow.item(0).ToString & "',"
                    End If
                    If datarow.Item(1).ToString().Length <> 8 Then
                        invalidqp = invalidqp + 1
                        qpcodes_invalid = qpcodes_invalid & "'" & datarow.item(1).ToString & "',"
                    End If
                End If
            Else
                invalidrow = invalidrow + 1
                ' DBNull.ToString gives an empty string, so a null id adds '' to the list.
                enos_invalid = enos_invalid & "'" & datarow.item(0).ToString & "',"
            End If

        Next datarow
        If invalidrow > 0 Or invalidqp > 0 Or duplicaterow > 0 Then

            Return 1
        Else
            Return 0
        End If

    End Function

    ''' <summary>
    ''' Inserts every grid row with status 0 or 2 into the response table, one Update per row, so a
    ''' failing row doesn't stop the rest. The grid must have exactly 237 columns because the fixed
    ''' offsets below depend on it.
    ''' </summary>
    Private Sub movrec2S()
        Dim counter As Integer
        If Me.datagridView1.Columns.Count <> 237 Then
            MsgBox("Error in Column Count.")
            Exit Sub
        End If
        Dim strc As String
        strc = "Provider=SQLOLEDB;" & My.Settings.Examinations

        Dim conClientt As New OleDbConnection(strc)

        Dim dsClientt As New DataSet

        Dim daClient9 As New OleDbDataAdapter("select * from response where studentid='999'", strc)
        ' The command builder derives the INSERT command from the adapter's select on the response
        ' table.
        Dim cBuilder9 As New OleDbCommandBuilder(daClient9)
        daClient9.Fill(dsClientt, "filldata")

        counter = 0
        Dim r As DataRowView
        For Each r In Me.datagridView1.ItemsSource
            If r.Item(11) = 0 Or r.Item(11) = 2 Then
                ' Status 2 rows are exported with their remark cleared.
                If r.Item(11) = 2 Then r.Item(10) = DBNull.Value
                Dim drnew As DataRow
                drnew = dsClientt.Tables("filldata").NewRow
                'Insert record
                Dim rtotalCount5 As Integer = Me.datagridView1.Columns.Count
                ' The loop runs to Columns.Count inclusive. Indexes 0–236 come from the grid, with
                ' empty values left unset and column 11 forced to 0. Index 237 gets selcentre, 238
                ' "Yes", 240 the user and 241 the timestamp; 239 is not set.
                For ii As Integer = 0 To rtotalCount5
                    If ii = 11 Then
                        drnew(ii) = 0
                    Else
                        If ii = rtotalCount5 Then
                            drnew(ii) = selcentre
                            drnew(ii + 1) = "Yes"
                            drnew(ii + 3) = defaultuser
                            drnew(ii + 4) = Convert.ToDateTime(Now).ToString("yyyy-MM-dd HH:mm")
                        Else
                            If r.Item(ii).ToString() = "" Then
                            Else
                                drnew(ii) = r.Item(ii).ToString()
                            End If
                        End If

                    End If
                Next ii
                dsClientt.Tables("filldata").Rows.Add(drnew)
                Try
                    daClient9.Update(dsClientt, "filldata")
                    counter = counter + 1
                    ' counter counts only successful inserts, so the progress shows rows actually
                    ' written.
                    bw.ReportProgress(counter)
                Catch ex As Exception
                    ' Removing the failed row stops the next per-row Update from submitting it
                    ' again.
                    dsClientt.Tables("filldata").Rows.Remove(drnew)
                    MsgBox("Error in inserting data.")
                End Try
            End If
        Next
    End Sub
    ''' <summary>
    ''' Asks the server function dbo.checkrec2 whether the student/qpcode pair already exists for
    ''' the current centre. It returns 1 for any nonzero result and 0 for a zero result or no rows.
    ''' </summary>
    Private Function checkrecord(ByVal studentid, ByVal qpcode) As Integer
        Dim strc As String
        strc = CN3

        Dim myConnection As New SqlConnection(strc)
        Try
            myConnection.Open()
        Catch ex As Exception
            MsgBox("Error in connection. Please check the network connection or try again.")
            ' Exit Function leaves the Integer result at its default 0.
            Exit Function
        End Try

        Dim dtchk As New DataTable
        Dim dapchk As New SqlDataAdapter
        dapchk = New SqlDataAdapter("SELECT  dbo.checkrec2(@studentid,@qpcode,@centre)", myConnection)
        dapchk.SelectCommand.CommandType = CommandType.Text
        ' Prefixing "" turns Nothing into an empty string, so the parameter always has a value.
        dapchk.SelectCommand.Parameters.AddWithValue("@studentid", "" & studentid)
        dapchk.SelectCommand.Parameters.AddWithValue("@qpcode", "" & qpcode)
        dapchk.SelectCommand.Parameters.AddWithValue("@centre", "" & centre)
        dapchk.Fill(dtchk)
        myConnection.Close()
        For Each dr As DataRow In dtchk.Rows
            If dr.Item(0) = 0 Then
                Return 0
            Else
                '"Recordset already available."
                Return 1
            End If
        Next
    End Function

    ''' <summary>
    ''' Deletes the student's rows from response and newreport2 whose qpcode shares the first six
    ''' characters. For example, "ABC12345" becomes the pattern "ABC123%". It returns 0 on success
    ''' and 1 on any error, including a qpcode shorter than six characters.
    ''' </summary>
    Private Function delrecord(ByVal studentid, ByVal tqpcode) As Integer
        Dim strc As String
        strc = CN3

        Dim myConnection As New SqlConnection(strc)
        Try
            myConnection.Open()

        Catch ex As Exception
            MsgBox("Error in connection. Please check the network connection or try again.")
            ' Exit Function leaves the Integer result at its default 0.
            Exit Function
        End Try
        Try
            Dim dap As New SqlDataAdapter
            Dim dt As New DataTable
            dap = New SqlDataAdapter("Delete from response where studentid=@studentid and qpcode like @qpcode", myConnection)
            dap.SelectCommand.CommandType = CommandType.Text
            dap.SelectCommand.Parameters.AddWithValue("@studentid", "" & studentid)
            dap.SelectCommand.Parameters.AddWithValue("@qpcode", tqpcode.ToString.Substring(0, 6) & "%")
            ' Fill runs the DELETE through the adapter's select command; dt stays empty.
            dap.Fill(dt)

            If myConnection.State = ConnectionState.Open Then myConnection.Close()

            dap = New SqlDataAdapter("Delete from newreport2 where studentid=@studentid and qpcode like @qpcode", myConnection)
            dap.SelectCommand.CommandType = CommandType.Text
            dap.SelectCommand.Parameters.AddWithValue("@studentid", "" & studentid)
            dap.SelectCommand.Parameters.AddWithValue("@qpcode", tqpcode.ToString.Substring(0, 6) & "%")
            ' After the close above, Fill opens the connection for this second delete and closes
            ' it again.
            dap.Fill(dt)
            Return 0
        Catch ex As Exception
            Return 1
        End Try
    End Function

    ''' <summary>
    ''' Returns the studentids that occur more than once among passrecord=0 rows, as a quoted list
    ''' like 'A','B' with the trailing comma trimmed. It returns an empty string when there are no
    ''' duplicates.
    ''' </summary>
    Private Function dupcheck() As String
        Dim nodup As String = ""
        If conClientt.State = ConnectionState.Open Then conClientt.Close()
        conClientt.Open()

        sqlClientt = New OleDbCommand("Select  studentid from [Sheet1$] where [passrecord]=0 group by studentid having count(*)>1", conClientt)

        daClientt.SelectCommand = sqlClientt

        dsclientx.Clear()
        dsClientt.Clear()

        daClientt.Fill(dsclientx, "a1")
        If dsclientx.Tables("a1").Rows.Count > 0 Then
            For x = 0 To dsclientx.Tables("a1").Rows.Count - 1
                nodup = nodup & "'" & dsclientx.Tables("a1").Rows(x).Item(0).ToString & "',"
            Next
            nodup = nodup.TrimEnd(",")
        End If


        Return nodup
    End Function

    ''' <summary>
    ''' Opens the workbook named by strFilename and asks checkrecord about each grid row. Rows found
    ''' on the server get status 1 and a remark. It returns their ids as ('A','B'), or () when none
    ''' are found.
    ''' </summary>
    Private Function Existing_check() As String
        Dim conn As New OleDbConnection()
        Dim dbd As OleDbDataAdapter
        Dim ds As DataSet

        Dim cmd1 As OleDbCommand = New OleDbCommand()
        ds = New DataSet
        dbd = New OleDbDataAdapter
        Dim existing As String, chk As Integer
        Dim dt As DataTable

        existing = "("
        ' The match is for ".xlsx" anywhere in the name; every other file is opened with the Jet
        ' Excel 8 provider.
        If InStr(strFilename, ".xlsx") > 0 Then
            conn.ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & strFilename & ";Extended Properties=""Excel 12.0 Xml;HDR=YES"";"
        Else
            conn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & strFilename & ";Extended Properties=""Excel 8.0;HDR=Yes"""
        End If


        If conn.State = ConnectionState.Open Then conn.Close()
        conn.Open()
        cmd1 = New OleDbCommand("Select  * from [Sheet1$] where [passrecord]=0 or [passrecord]=2", conn)
        dbd.SelectCommand = cmd1

        ds.Clear()
        dt = New DataTable
        dbd.Fill(dt)
        conn.Close()

        ' The loop stops one short of the last item. It selects each index so that SelectedItem
        ' yields that row's DataRowView.
        For i = 0 To Me.datagridView1.Items.Count - 2
            Me.datagridView1.SelectedIndex = i
            Dim row As System.Data.DataRowView = Me.datagridView1.SelectedItem
            Dim chkres As Integer = checkrecord(row(0), row(1))

            If chkres = 1 Then
                existing = existing & "'" & row(0).ToString & "',"
                row(11) = 1
                row(10) = "Already Available at Server"
            End If
        Next
        existing = existing.ToString.TrimEnd(",")
        existing = existing & ")"
        Return existing

    End Function

    ''' <summary>
    ''' Writes each row's status and remark back to Sheet1: status 2 clears the remarks, status 1
    ''' stores column 10, and status 0 rows are skipped. OLE DB binds the "?" placeholders by
    ''' position, so the AddWithValue order must match the SQL.
    ''' </summary>
    Private Sub savedg()

        Dim r As DataRowView = Me.datagridView1.SelectedItem
        If conClientt.State = ConnectionState.Open Then conClientt.Close()
        conClientt.Open()
        ' The loop variable replaces the SelectedItem value set on the line above.
        For Each r In Me.datagridView1.ItemsSource
            If r.Item(11) = 2 Then
                sqlClientt = New OleDbCommand("Update [Sheet1$]  set passrecord=?,remarks=null where studentid =?  and qpcode=?", conClientt)
                sqlClientt.Parameters.AddWithValue("?", r.Item(11).ToString)
                sqlClientt.Parameters.AddWithValue("?", r.Item(0).ToString)
                sqlClientt.Parameters.AddWithValue("?", r.Item(1).ToString)
            ElseIf r.Item(11) = 1 Then
                sqlClientt = New OleDbCommand("Update [Sheet1$]  set passrecord=?,remarks=? where studentid =?  and qpcode=?", conClientt)
                sqlClientt.Parameters.AddWithValue("?", r.Item(11).ToString)
                sqlClientt.Parameters.AddWithValue("?", r.Item(10).ToString)
                sqlClientt.Parameters.AddWithValue("?", r.Item(0).ToString)
                sqlClientt.Parameters.AddWithValue("?", r.Item(1).ToString)
            Else
                Continue For
            End If
            daClientt.UpdateCommand = sqlClientt
            daClientt.UpdateCommand.ExecuteNonQuery()
        Next
        conClientt.Close()

    End Sub

    ''' <summary>
    ''' Compares each row's server batch codes with the codes listed in clbatch and marks rows with
    ''' no match as status 1. It returns the number of mismatches in the shared enos, converted to a
    ''' string.
    ''' </summary>
    Private Function batch_validation() As String
        Dim ba As String = ""
        For Each itmz As Object In clbatch.Items
            ba = ba & itmz & ","
        Next
        ba = ba.TrimEnd(",")
        enos = 0


        For i = 0 To Me.datagridView1.Items.Count - 2
            Me.datagridView1.SelectedIndex = i
            Dim row As System.Data.DataRowView = Me.datagridView1.SelectedItem
            Dim cc As String
            cc = batchcode_check(row(0))
            ' No batch code found for the student counts as a mismatch.
            If cc = "" Then
                enos = enos + 1
                row(11) = 1
                row(10) = "Batchcode mismatch."

            ElseIf InStr(cc, ",") > 0 Then

                ' With several codes, the row passes if any one of them exactly matches a list
                ' item. For example, ba "B1,B2" and cc "B3,B2" give cvalid 1. Unlike the
                ' single-code case below, this comparison is case-sensitive.
                Dim splitbatch() As String = cc.Split(",")
                Dim cvalid As Integer = 0
                For batchitem As Integer = 0 To splitbatch.Length - 1
                    If Array.IndexOf(ba.Split(","), splitbatch(batchitem)) >= 0 Then
                        cvalid = cvalid + 1
                    End If
                Next
                If cvalid = 0 Then
                    enos = enos + 1
                    row(11) = 1
                    row(10) = "Batchcode mismatch."
                End If
            Else
                ' This is a case-insensitive equality test against each item of the batch list.
                If Array.IndexOf(UCase(ba).Split(","), UCase(cc)) >= 0 Then

                Else
                    enos = enos + 1
                    row(11) = 1
                    row(10) = "Batchcode mismatch."
                End If
            End If

        Next
        Return enos

    End Function

    ''' <summary>
    ''' Reads the student's batch codes for the current centre from fn_enobatch and joins them
    ''' trimmed. For example, rows " B1" and "B2 " give "B1,B2". It returns an empty string when
    ''' there are no rows.
    ''' </summary>
    Private Function batchcode_check(ByVal eno) As String
        Dim myConnection As New SqlConnection(CN3)

        Try
            myConnection.Open()

        Catch ex As Exception
            MsgBox("Error in connection. Please check the network connection or try again.")
            ' The String function turns -1 into "-1", which batch_validation treats as a single
            ' code.
            Return -1

        End Try


        Dim dt As New DataTable
        Dim dap As New SqlDataAdapter
        Dim batchvalid As String
        dap = New SqlDataAdapter("SELECT * FROM fn_enobatch (@eno,@centre)", myConnection)

        dap.SelectCommand.CommandType = CommandType.Text
        dap.SelectCommand.CommandTimeout = 500
        dap.SelectCommand.Parameters.AddWithValue("@eno", "" & eno)
        dap.SelectCommand.Parameters.AddWithValue("@centre", "" & centre)
        dap.Fill(dt)
        myConnection.Close()
        batchvalid = ""
        For Each dr As DataRow In dt.Rows
            batchvalid = batchvalid & Trim(dr.Item(0).ToString) & ","
        Next
        batchvalid = batchvalid.TrimEnd(",")
        Return batchvalid
    End Function
    ''' <summary>
    ''' Runs the stored procedure spevaluationuser for defaultuser. It returns 0 on success and 1 if
    ''' the connection or the procedure fails, showing a message in each case.
    ''' </summary>
    Private Function evaluation() As Integer

        Dim strc As String
        strc = CN3

        Dim myConnection As New SqlConnection(strc)

        Try
            ' The first connection only tests that the server can be reached; the procedure runs
            ' on myConnection1.
            myConnection.Open()

        Catch ex As Exception
            MsgBox("Error in connection. Please try again.")
            Return 1
        End Try

        myConnection.Close()
        Dim myConnection1 As New SqlConnection(strc)

        Dim sqlCmd As New SqlCommand
        Dim param As SqlParameter

        sqlCmd.CommandType = CommandType.StoredProcedure
        sqlCmd.Parameters.Clear()
        sqlCmd.CommandText = "spevaluationuser"
        param = New SqlParameter("@userid", SqlDbType.VarChar)
        sqlCmd.Parameters.Add(param)
        param.Value = defaultuser

        Try
            sqlCmd.Connection = myConnection1
            ' SqlCommand.CommandTimeout is in seconds, so 50000 allows a very long run before it
            ' fails.
            sqlCmd.CommandTimeout = 50000
            myConnection1.Open()
            sqlCmd.ExecuteNonQuery()
            myConnection1.Close()
            Return 0
        Catch ex As Exception
            MsgBox(ex.ToString)
            If myConnection1.State = ConnectionState.Open Then myConnection1.Close()
            Return 1
        End Try
    End Function
End Class
