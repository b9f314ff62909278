' Finalises a question paper in two stages when the button is clicked. If fn_subj_obj reports the
' paper as subjective, each marks row for the six-character code is first evaluated through
' subject_evaluation, one call per row. Finalisation then runs one or more of the stored
' procedures finaliseQP1 to finaliseQP5 on worker threads, chosen by the user's centre code.
' Meanwhile the UI thread polls the shared status1 field and, every 50 polls, starts updatetrack
' to refresh a progress count through the shared t4 field. Once the workers report, OleDb queries
' read the final counts and the examtable finalised flag to show the outcome.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Threading
Imports System.Collections.Generic



Public Class Finalise


    ''' <summary>
    ''' Outcome shared between the worker threads and the UI wait loop: "" while work is pending,
    ''' "F" after a success, "E" after a failure. It is declared Object so that the Object overload
    ''' of Interlocked.CompareExchange can be used on it.
    ''' </summary>
    Dim status1 As Object = ""
    ''' <summary>
    ''' Progress text passed from updatetrack to the UI wait loop: "" means no new value, otherwise
    ''' a student count or "E" if the count query failed.
    ''' </summary>
    Dim t4 As Object = ""

    Private Sub finalise1_Loaded(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles finalise1.Loaded


    End Sub



    ''' <summary>
    ''' Runs the whole finalisation for the paper code typed in tqpcode, blocking the UI thread
    ''' until the workers report. Only the first six characters of the trimmed code are used as the
    ''' paper key, so "081234AB" is handled as "081234".
    ''' </summary>
    Private Sub QPanalyse_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles QPanalyse.Click

        Dim sql As String = ""

        ' Codes starting with "08" may only be finalised by a user whose centre code is exactly
        ' "08". Any other user gets a message, and nothing runs.
        If Trim(tqpcode.Text).StartsWith("08", StringComparison.Ordinal) Then
            If defaultsccode = "08" Then
            Else
                MsgBox("You can not Finalise this, Please request National Academics Team to finalise.")
                Exit Sub
            End If
        End If


        Dim markingdue As String = ""

        ' Answering No skips everything; only Yes goes on.
        Dim ret1 As MsgBoxResult = MsgBox(" As a result  the data will goto Student domain and is a time consuming process. Please wait for completion message. Do you want to do it now?", MsgBoxStyle.YesNo)
        If ret1 = MsgBoxResult.No Then



        Else


            stat.Text = "Please wait ..."
            ' Pumps pending messages so the status text can update before the blocking database
            ' work begins.
            System.Windows.Forms.Application.DoEvents()

            '---------------------------------------------------------------- Evaluation of Subjective--------------------------------------------------------------------------------------
            Dim cn6 As New SqlConnection(CN3)
            Try
                cn6.Open()
            Catch ex As Exception
                MsgBox("Error in connection. Please check the network connection or try again.")
                Exit Sub
            End Try

            Dim dtc As New DataTable
            Dim da As New SqlDataAdapter

            ' A code shorter than six characters stops here, before any query, because every later
            ' step takes Substring(0, 6).
            If Trim(tqpcode.Text).Length >= 6 Then
                Trim(tqpcode.Text).Substring(0, 6)
            Else
                cn6.Close()
                MsgBox("Error in Qpcode Length.")
                Exit Sub
            End If


            da = New SqlDataAdapter("SELECT * FROM fn_subj_obj (@qpcode)", cn6)
            da.SelectCommand.CommandType = CommandType.Text
            da.SelectCommand.Parameters.AddWithValue("@qpcode", Trim(tqpcode.Text).Substring(0, 6))
            da.Fill(dtc)
            cn6.Close()
            Dim subj1 As String = ""

            ' Only the first column of the last returned row decides the subject type. If the
            ' function returns no rows, subj1 stays empty and the evaluation stage is skipped.
            For Each row1 As DataRow In dtc.Rows
                subj1 = row1(0).ToString()
            Next
            If InStr(UCase(subj1), "SUBJECTIVE") > 0 Then
                MsgBox("Since this qpcode is subjective, Evaluation will happen first.")
                Dim qpcode1 As Object
                If Trim(tqpcode.Text).Length > 6 Then
                    qpcode1 = Trim(tqpcode.Text).Substring(0, 6)
                ElseIf Trim(tqpcode.Text).Length = 6 Then
                    qpcode1 = Trim(tqpcode.Text)
                Else
                    MsgBox("Error in Qpcode.")
                    Exit Sub
                End If

                ' Concept-code flag for subject_evaluation: it stays 7 unless fn_conceptcodes
                ' returns any row for the paper, in which case it becomes 0. It is sent as
                ' VarChar, so the procedure receives "7" or "0".
                Dim lssfa As Integer = 7
                Dim integ As New SqlConnection(CN3)
                Try
                    integ.Open()
                Catch ex As Exception
                    MsgBox("Error in connection. Please check the network connection or try again.")
                    Exit Sub
                End Try

                Dim dtinteg As New DataTable
                Dim drinteg As DataRow
                Dim dainteg As New SqlDataAdapter
                dainteg = New SqlDataAdapter("SELECT * FROM fn_conceptcodes (@qpcode)", integ)
                dainteg.SelectCommand.CommandType = CommandType.Text
                dainteg.SelectCommand.Parameters.AddWithValue("@qpcode", qpcode1)
                dainteg.Fill(dtinteg)

                If dtinteg.Rows.Count > 0 Then
                    lssfa = 0
                End If

                integ.Close()


                Dim slno As String

                Dim cnf5 As New SqlConnection(CN3)
                Try
                    cnf5.Open()
                Catch ex As Exception
                    MsgBox("Error in connection. Please check the network connection or try again.")
                    Exit Sub
                End Try

                Dim dtf5 As New DataTable
                Dim daf5 As New SqlDataAdapter
                ' The LIKE pattern is the six-character code followed by '%', so every marks row
                ' whose qpcode starts with it is selected, for example "081234" matches "081234A"
                ' and "081234B".
                daf5 = New SqlDataAdapter("SELECT slno FROM marks where qpcode like @qpcode + '%'", cnf5)
                daf5.SelectCommand.CommandType = CommandType.Text
                daf5.SelectCommand.Parameters.AddWithValue("@qpcode", qpcode1)
                daf5.Fill(dtf5)
                cnf5.Close()

                ' Each slno is evaluated by its own stored-procedure call on a new connection. The
                ' first failure shows the exception, resets the cursor and leaves the handler, so
                ' finalisation never starts; this code does not undo rows already evaluated.
                For Each rowF2 As DataRow In dtf5.Rows
                    Dim cn111 As New SqlConnection(CN3)
                    Dim cmd6 As New SqlCommand
                    cmd6.CommandType = CommandType.StoredProcedure
                    cmd6.CommandText = "subject_evaluation"
                    Dim param1 As New SqlParameter("@slno", SqlDbType.VarChar)
                    cmd6.Parameters.Add(param1)
                    param1.Value = rowF2(0).ToString()
                    Dim concode As New SqlParameter("@concode", SqlDbType.VarChar)
                    cmd6.Parameters.Add(concode)
                    concode.Value = lssfa
                    Try
                        With cmd6
                            .Connection = cn111
                            ' The timeout is in seconds, so 50000 allows one evaluation call
                            ' roughly 13.9 hours.
                            .CommandTimeout = 50000
                            cn111.Open()
                            .ExecuteNonQuery()
                        End With
                    Catch ex As Exception
                        cn111.Close()
                        MsgBox(ex.ToString)
                        Me.Cursor = Windows.Input.Cursors.Arrow
                        Exit Sub
                    End Try
                    cn111.Close()


                Next
                cn6.Close()

                ' Resets the shared subjective_entry flag once every marks row has been evaluated.
                subjective_entry = 0


                '-----------------------------------Ends Here------------------------------
                MsgBox("Evaluation Completed. Now starting the process of Finalisation.")

            End If


            ' status1 must be "" before the workers start. Each worker's CompareExchange only
            ' writes "F" over "", and the wait loop keeps running while it is "".
            status1 = ""
            tqpcode.Text = Trim(tqpcode.Text)
            If tqpcode.Text.Length < 6 Then
                MsgBox("Enter valid qpcode.")
            Else
                Dim workers As New List(Of Thread)
                If status1 = "" Then

                    ' OleDb uses positional "?" placeholders. The value bound below ends in "%",
                    ' so this counts response rows for every code starting with the six
                    ' characters, not just an exact match.
                    Dim str1 As String = "select count(*) from response  where qpcode like ?"
                    Dim strl As String = CN5

                    Dim oleDbCmd As New OleDbConnection(strl)
                    Dim ds As New DataSet
                    Dim c1 As String = ""
                    Dim oleDbAdapter As New OleDbDataAdapter(str1, strl)
                    oleDbAdapter.SelectCommand.Parameters.AddWithValue("?", tqpcode.Text.Substring(0, 6) & "%")
                    Try
                        oleDbAdapter.Fill(ds, "f1")
                        ' The count comes back as a number and is implicitly converted to String
                        ' for display; a failed query shows the exception and ends the handler.
                        c1 = ds.Tables("f1").Rows(0)(0)
                    Catch ex As Exception
                        MsgBox(ex.ToString)
                        Return
                    End Try


                    ' "hh" is the 12-hour clock without an AM/PM marker, so 14:05 shows as
                    ' "02:05".
                    TextBlock1.Text = "Process Started at: " & TimeOfDay.ToString("hh:mm")

                    TextBlock3.Text = "Number of records to move : " & c1


                    ' Centre "08" runs all five procedures at once and tracks them in workers.
                    ' Every other centre runs exactly one, chosen by comparing defaultsccode as a
                    ' string. For two-digit codes this matches numeric order, so "25" is above
                    ' "18" and not above "40", and it goes to finalise2. The last two conditions
                    ' cover every remaining string, so exactly one branch runs.
                    If defaultsccode = "08" Then

                        Dim t1 As New Thread(New ParameterizedThreadStart(AddressOf finaliseQP1))
                        t1.Start(tqpcode.Text.Substring(0, 6))
                        workers.Add(t1)


                        Dim t2 As New Thread(New ParameterizedThreadStart(AddressOf finalise3))
                        t2.Start(tqpcode.Text.Substring(0, 6))
                        workers.Add(t2)


                        Dim t3 As New Thread(New ParameterizedThreadStart(AddressOf finalise4))
                        t3.Start(tqpcode.Text.Substring(0, 6))
                        workers.Add(t3)

                        Dim t4 As New Thread(New ParameterizedThreadStart(AddressOf finalise5))
                        t4.Start(tqpcode.Text.Substring(0, 6))
                        workers.Add(t4)

                        Dim t5 As New Thread(New ParameterizedThreadStart(AddressOf finalise2))
                        t5.Start(tqpcode.Text.Substring(0, 6))
                        workers.Add(t5)
                    ElseIf defaultsccode <= "18" Then
                        Dim t1 As New Thread(New ParameterizedThreadStart(AddressOf finaliseQP1))
                        t1.Start(tqpcode.Text.Substring(0, 6))

                    ElseIf defaultsccode <= "40" Then
                        Dim t5 As New Thread(New ParameterizedThreadStart(AddressOf finalise2))
                        t5.Start(tqpcode.Text.Substring(0, 6))
                    ElseIf defaultsccode <= "60" Then
                        Dim t2 As New Thread(New ParameterizedThreadStart(AddressOf finalise3))
                        t2.Start(tqpcode.Text.Substring(0, 6))
                    ElseIf defaultsccode <= "72" Then

                        Dim t3 As New Thread(New ParameterizedThreadStart(AddressOf finalise4))
                        t3.Start(tqpcode.Text.Substring(0, 6))
                    ElseIf defaultsccode > "72" Then


                        Dim t4 As New Thread(New ParameterizedThreadStart(AddressOf finalise5))
                        t4.Start(tqpcode.Text.Substring(0, 6))

                    End If
                End If


                ' tim alternates the two status texts each second. ajkd counts the passes since
                ' the last progress refresh.
                Dim tim As Integer = 1
                Dim ajkd As Integer = 0

                ' Waits on the UI thread, pumping messages once a second, until a worker writes
                ' "E" or "F" to status1. When centre "08" starts five workers, the wait lasts
                ' until all of them have finished.
                Do While status1.ToString = "" OrElse workers.Exists(Function(w) w.IsAlive)

                    If tim = 1 Then

                        stat.Text = "Please wait ....."
                        System.Windows.Forms.Application.DoEvents()
                        tim = 2
                        Threading.Thread.Sleep(1000)


                    Else

                        stat.Text = "...... ....."
                        System.Windows.Forms.Application.DoEvents()
                        tim = 1
                        Threading.Thread.Sleep(1000)

                    End If
                    ajkd = ajkd + 1
                    ' After 50 passes, roughly 50 seconds, t4 is cleared and updatetrack is
                    ' started on another thread. Clearing first means only the value it writes
                    ' gets displayed.
                    If ajkd = 50 Then
                        t4 = ""
                        Dim t7 As New Thread(New ParameterizedThreadStart(AddressOf updatetrack))
                        t7.Start(tqpcode.Text.Substring(0, 6))
                    End If
                    ' Once updatetrack writes a value, whether a count or "E", it is shown and
                    ' ajkd restarts, so the next refresh comes about 50 passes later.
                    If t4.ToString <> "" Then
                        TextBlock4.Text = "Records in Performance : " & t4.ToString
                        t4 = ""
                        ajkd = 0
                    End If
                Loop

                stat.Text = "Perform this action only after evaluating all the SETs with Key changes (if any) and after Absentee marking."
                System.Windows.Forms.Application.DoEvents()

                TextBlock2.Text = "Process Ended at: " & TimeOfDay.ToString("hh:mm")

                ' The final count uses an exact match on the six-character code, unlike the prefix
                ' match used for the response count.
                Dim act As String = "select count(distinct studentid) from performancetab61  where qpcode=?"
                Dim stra As String = CN5

                Dim oleDbCmda As New OleDbConnection(stra)
                Dim dssa As New DataSet
                Dim ca As String
                Dim oleDbAdaptera As New OleDbDataAdapter(act, stra)
                oleDbAdaptera.SelectCommand.Parameters.AddWithValue("?", tqpcode.Text.Substring(0, 6))
                Try
                    oleDbAdaptera.Fill(dssa, "f1")
                    ca = dssa.Tables("f1").Rows(0)(0)
                Catch ex As Exception
                    MsgBox(ex.ToString)
                    Return
                End Try
                oleDbAdaptera.Dispose()

                TextBlock4.Text = "Records in Performance : " & ca

                ' isnull turns a missing flag into "". If no examtable row exists for the code,
                ' Rows(0) throws, and the handler shows the exception and returns.
                Dim aec As String = "select isnull(finalised,'') from examtable  where qpcode=?"
                Dim strs As String = CN5

                Dim oleDbCmds As New OleDbConnection(strs)
                Dim dsse As New DataSet
                Dim cs As String
                Dim oleDbAdapters As New OleDbDataAdapter(aec, strs)
                oleDbAdapters.SelectCommand.Parameters.AddWithValue("?", tqpcode.Text.Substring(0, 6))
                Try
                    oleDbAdapters.Fill(dsse, "f1")
                    cs = dsse.Tables("f1").Rows(0)(0)
                Catch ex As Exception
                    MsgBox(ex.ToString)
                    Return
                End Try

                ' Any other flag value, including "", leaves TextBlock5 unchanged.
                If cs = "Yes" Then
                    TextBlock5.Text = "Finalisation Successfully Completed."
                ElseIf InStr(cs, "[E]") > 0 Then
                    TextBlock5.Text = "There are some errors happened while finalising. Please check."
                End If

                ' status1 is "E" if any worker failed, else "F".
                If status1 = "E" Then
                    MsgBox("Error in Finalising. Please try again.")
                ElseIf status1 = "F" Then
                    MsgBox("Finalisation completed.")
                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs finaliseQP1 for defaultsuser's paper. Like finalise2 to finalise5, it writes status1
    ''' on success and on failure.
    ''' </summary>
    Private Sub finaliseQP1(ByVal qpcode As Object)

        ' Passes the signed-in defaultuser as @creator and the six-character code as @qpcode.
        ' Centre "08" and centres up to "18" reach this procedure.
        Dim cn24 As New SqlConnection(CN3)
        Dim cmd24 As New SqlCommand
        cmd24.CommandType = CommandType.StoredProcedure
        cmd24.CommandText = "finaliseQP1"
        Dim param1 As New SqlParameter("@creator", SqlDbType.NVarChar)
        cmd24.Parameters.Add(param1)
        param1.Value = defaultuser
        Dim param2 As New SqlParameter("@qpcode", SqlDbType.NVarChar)
        cmd24.Parameters.Add(param2)
        param2.Value = qpcode

        With cmd24
            .Connection = cn24
            Try
                cn24.Open()
                .CommandTimeout = 50000
                .ExecuteNonQuery()
                ' The exchange writes "F" only while status1 is still "", so an "E" already
                ' recorded by another worker is kept. The failure path below assigns "E" directly
                ' and so overrides an earlier "F".
                Interlocked.CompareExchange(status1, "F", "")
            Catch ex As Exception
                status1 = "E"
            End Try
        End With

        ' Reached after both success and failure, because the exception is handled inside the With
        ' block.
        cn24.Close()

    End Sub

    ''' <summary>
    ''' Runs finaliseQP2 on a worker thread. It writes "F" to status1 on success unless a failure is
    ''' already recorded, and "E" on failure, and the UI wait loop reads that.
    ''' </summary>
    Private Sub finalise2(ByVal qpcode As Object)

        ' Reached by centre "08" and by centres above "18" up to "40".
        Dim cn24 As New SqlConnection(CN3)
        Dim cmd24 As New SqlCommand
        cmd24.CommandType = CommandType.StoredProcedure
        cmd24.CommandText = "finaliseQP2"
        Dim param1 As New SqlParameter("@creator", SqlDbType.NVarChar)
        cmd24.Parameters.Add(param1)
        param1.Value = defaultuser
        Dim param2 As New SqlParameter("@qpcode", SqlDbType.NVarChar)
        cmd24.Parameters.Add(param2)
        param2.Value = qpcode

        With cmd24
            .Connection = cn24
            Try
                cn24.Open()
                .CommandTimeout = 50000
                .ExecuteNonQuery()
                Interlocked.CompareExchange(status1, "F", "")
            Catch ex As Exception
                status1 = "E"
            End Try
        End With

        cn24.Close()

    End Sub

    Private Sub finalise3(ByVal qpcode As Object)

        Dim cn24 As New SqlConnection(CN3)
        Dim cmd24 As New SqlCommand
        cmd24.CommandType = CommandType.StoredProcedure
        cmd24.CommandText = "finaliseQP3"
        Dim param1 As New SqlParameter("@creator", SqlDbType.NVarChar)
        cmd24.Parameters.Add(param1)
        param1.Value = defaultuser
        Dim param2 As New SqlParameter("@qpcode", SqlDbType.NVarChar)
        cmd24.Parameters.Add(param2)
        param2.Value = qpcode

        With cmd24
            .Connection = cn24
            Try
                cn24.Open()
                .CommandTimeout = 50000
                .ExecuteNonQuery()
                Interlocked.CompareExchange(status1, "F", "")
            Catch ex As Exception
                status1 = "E"
            End Try
        End With

        cn24.Close()


    End Sub

    Private Sub finalise4(ByVal qpcode As Object)

        Dim cn24 As New SqlConnection(CN3)
        Dim cmd24 As New SqlCommand
        cmd24.CommandType = CommandType.StoredProcedure
        cmd24.CommandText = "finaliseQP4"
        Dim param1 As New SqlParameter("@creator", SqlDbType.NVarChar)
        cmd24.Parameters.Add(param1)
        param1.Value = defaultuser
        Dim param2 As New SqlParameter("@qpcode", SqlDbType.NVarChar)
        cmd24.Parameters.Add(param2)
        param2.Value = qpcode

        With cmd24
            .Connection = cn24
            Try
                cn24.Open()
                .CommandTimeout = 50000
                .ExecuteNonQuery()
                Interlocked.CompareExchange(status1, "F", "")
            Catch ex As Exception
                status1 = "E"
            End Try
        End With

        cn24.Close()


    End Sub

    Private Sub finalise5(ByVal qpcode As Object)

        Dim cn24 As New SqlConnection(CN3)
        Dim cmd24 As New SqlCommand
        cmd24.CommandType = CommandType.StoredProcedure
        cmd24.CommandText = "finaliseQP5"
        Dim param1 As New SqlParameter("@creator", SqlDbType.NVarChar)
        cmd24.Parameters.Add(param1)
        param1.Value = defaultuser
        Dim param2 As New SqlParameter("@qpcode", SqlDbType.NVarChar)
        cmd24.Parameters.Add(param2)
        param2.Value = qpcode

        With cmd24
            .Connection = cn24
            Try
                cn24.Open()
                .CommandTimeout = 50000
                .ExecuteNonQuery()
                Interlocked.CompareExchange(status1, "F", "")
            Catch ex As Exception
                status1 = "E"
            End Try
        End With

        cn24.Close()


    End Sub


    ''' <summary>
    ''' Runs on its own thread, started by the wait loop every 50 passes. It counts distinct
    ''' students in performancetab61 for the exact code and hands the result to the UI through t4
    ''' rather than touching controls.
    ''' </summary>
    Private Sub updatetrack(ByVal qpcode As Object)


        Dim tes As Object = "select count(distinct studentid) from performancetab61  where qpcode=?"
        Dim str As String = CN5

        Dim oleDbCmd As New OleDbConnection(str)
        Dim ds As New DataSet
        Dim oleDbAdapter As New OleDbDataAdapter(tes, str)
        oleDbAdapter.SelectCommand.Parameters.AddWithValue("?", qpcode)
        Dim c As String
        Try
            oleDbAdapter.Fill(ds, "f1")
            ' Any value written here, even "0", is non-empty, which is what tells the wait loop
            ' that a new count is ready.
            t4 = ds.Tables("f1").Rows(0)(0).ToString
        Catch ex As Exception
            ' "E" marks a failed count; the wait loop displays it as the record count and then
            ' clears it.
            t4 = "E"
            Return
        End Try
        oleDbAdapter.Dispose()

    End Sub

End Class
