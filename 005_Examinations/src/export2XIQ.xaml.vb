' Runs a staged check of response rows read from a spreadsheet through conClientt, then moves,
' evaluates and publishes them, writing each stage's result to a checkbox label. The shared field
' ERROR_CODE holds the current stage. doloop runs the stage for that value, sets the next one, and
' calls itself while the value keeps changing, so a full pass goes 0, 7, 8, 9, 1, 2, 3, (4), 5, 6,
' 10, 11. A failing stage leaves ERROR_CODE where the user must retry, usually closes conClientt,
' and returns. doloop1 handles the same codes one step at a time, starting a BackgroundWorker for
' codes 0 and 7 and copying its final code into err_out.
Imports System.Data.SqlClient
Imports Microsoft.Win32
Imports System.ComponentModel
Imports System.Windows.Input

Partial Public Class export2
    Inherits System.Windows.Window

    ''' <summary>
    ''' Runs exactly one step for the current ERROR_CODE and never calls itself. Codes 3 to 6 do
    ''' nothing here: Select Case never falls through, so the empty Case 6 does not reach Case 7.
    ''' err_out is written only when the method reaches its end, so every Exit Sub path leaves
    ''' err_out unchanged.
    ''' </summary>
    Private Sub doloop1()
        'Main Checking module
        Select Case ERROR_CODE
            ' Resets every label to Not Done, then hands the work to a new BackgroundWorker with
            ' cancellation and progress reporting enabled and returns at once while busybar2 shows
            ' activity.
            Case 0
                'reset the check boxes
                checkPEn.Content = "Already Pending validation - Not Done"
                checkENo.Content = "StudentID validation - Not Done"
                checkQP.Content = "QPCode validation - Not Done"
                checkDUp.Content = "Duplicate Validation - Not Done"
                checkBAt.Content = "Batch Association validation - Not Done"
                checkMS.Content = "Marking scheme validation - Not Done"
                checkCA.Content = "Correct Answers validation - Not Done"
                checkCC.Content = "Concept Code validation - Not Done"
                checkALr.Content = "Already Uploaded validation - Not Done"

                bw = New BackgroundWorker
                bw.WorkerSupportsCancellation = True
                bw.WorkerReportsProgress = True
                busybar2.IsBusy = True
                bw.RunWorkerAsync()
                Exit Sub
            ' reg_data equal to 99 selects rnocheck instead of enocheck. A result of 0 means all
            ' rows passed and 1 means at least one failed. Any other value leaves ERROR_CODE as it
            ' was. The a used here is not declared in this Case block, so it is a variable shared
            ' from outside this method.
            Case 1
                If (reg_data = 99) Then
                    a = rnocheck()
                Else
                    a = enocheck()
                End If
                ' Passing moves to code 2, and show_dg1 receives the new code before the labels
                ' are updated.
                If (a = 0) Then
                    ERROR_CODE = 2
                    Call show_dg1(ERROR_CODE)
                    checkENo.Content = "StudentID validation - PASS"
                    checkENo.IsChecked = True
                    checkQP.Content = "QPCode validation - PASS"
                    checkQP.IsChecked = True

                ElseIf (a = 1) Then
                    ' Failure keeps code 1 so the same check repeats on the next run, and
                    ' conClientt is closed before leaving.
                    ERROR_CODE = 1
                    Call show_dg1(ERROR_CODE)
                    checkENo.Content = "StudentID validation - FAIL"
                    checkENo.IsChecked = False
                    checkQP.Content = "QPCode validation - FAIL"
                    checkQP.IsChecked = False

                    Me.Cursor = Cursors.Arrow
                    If conClientt.State = ConnectionState.Open Then conClientt.Close()
                    Exit Sub
                End If
            ' In this method code 2 repeats the student ID and QP code check of code 1, not the
            ' duplicate check that doloop runs for code 2.
            Case 2
                If (reg_data = 99) Then
                    a = rnocheck()
                Else
                    a = enocheck()
                End If
                If (a = 0) Then
                    ERROR_CODE = 2
                    Call show_dg1(ERROR_CODE)
                    checkENo.Content = "StudentID validation - PASS"
                    checkENo.IsChecked = True
                    checkQP.Content = "QPCode validation - PASS"
                    checkQP.IsChecked = True

                ElseIf (a = 1) Then
                    ERROR_CODE = 1
                    Call show_dg1(ERROR_CODE)
                    checkENo.Content = "StudentID validation - FAIL"
                    checkENo.IsChecked = False
                    checkQP.Content = "QPCode validation - FAIL"
                    checkQP.IsChecked = False

                    Me.Cursor = Cursors.Arrow
                    If conClientt.State = ConnectionState.Open Then conClientt.Close()
                    Exit Sub
                End If
            Case 3

            Case 4

            Case 5

            Case 6
            Case 7
                ' evalstatus is set to 3 before RunWorkerAsync, so the value is already in place
                ' when the worker starts.
                bw = New BackgroundWorker
                bw.WorkerSupportsCancellation = True
                bw.WorkerReportsProgress = True
                busybar2.IsBusy = True
                evalstatus = 3
                bw.RunWorkerAsync()
                Exit Sub


            Case 8
                ' checkcorrect also returns 0 when its connection fails or its query returns no
                ' rows, so those cases show FAIL and stop as well.
                Dim a = checkcorrect(tqpcode.Text)
                If (a = 0) Then
                    checkCA.Content = "Correct Answers validation - FAIL"
                    checkCA.IsChecked = False
                    If conClientt.State = ConnectionState.Open Then conClientt.Close()
                    Exit Sub
                ElseIf (a = 1) Then
                    checkCA.Content = "Correct Answers validation - PASS"
                    checkCA.IsChecked = True
                    ERROR_CODE = 9
                End If
            Case 9
                ' Neither result blocks the run. Both move to code 1, and a 0 only changes the
                ' label to BYPASS.
                Dim a = checkconcept(tqpcode.Text)
                If (a = 0) Then
                    checkCC.Content = "Concept Codes validation - BYPASS"
                    checkCC.IsChecked = True
                    ERROR_CODE = 1
                ElseIf (a = 1) Then
                    checkCC.Content = "Concept Codes validation - PASS"
                    checkCC.IsChecked = True
                    ERROR_CODE = 1
                End If
        End Select
        ' err_out is reached only from codes 1, 2, 8 and 9 when they do not exit early.
        err_out = ERROR_CODE
    End Sub
    ''' <summary>
    ''' Runs the step for the current ERROR_CODE and, if that step changed the code, calls itself so
    ''' the next step runs immediately. ec1 captures the code on entry for that comparison. A step
    ''' ends the chain when it exits early or leaves the code as it found it. Each step adds one
    ''' level of recursion.
    ''' </summary>
    Private Sub doloop()
        'Main Checking module
        Dim ec1 As Integer
        ec1 = ERROR_CODE
        Dim ec12 As Integer
        ec12 = ERROR_CODE
        Select Case ERROR_CODE
            ' Code 0 first looks for rows left unverified by an earlier import. previous_pending
            ' returns 1 on a connection or query error, which keeps code 0. It returns 2 when
            ' nothing is pending or the old rows were deleted, and 3 when the user declined the
            ' delete; both continue at code 7, the marking scheme check.
            Case 0
                Me.Cursor = Cursors.Wait
                'reset the check boxes
                checkPEn.Content = "Already Pending validation - Not Done"
                checkENo.Content = "StudentID validation - Not Done"
                checkQP.Content = "QPCode validation - Not Done"
                checkDUp.Content = "Duplicate Validation - Not Done"
                checkBAt.Content = "Batch Association validation - Not Done"
                checkMS.Content = "Marking scheme validation - Not Done"
                checkCA.Content = "Correct Answers validation - Not Done"
                checkCC.Content = "Concept Code validation - Not Done"
                checkALr.Content = "Already Uploaded validation - Not Done"

                Dim a As Integer
                a = previous_pending()
                If a = 1 Then
                    ERROR_CODE = 0
                    checkPEn.Content = "Already Pending validation - FAIL"
                    checkPEn.IsChecked = False
                    Upstat.Text = "Retry again."
                    Me.Cursor = Cursors.Arrow

                    If conClientt.State = ConnectionState.Open Then conClientt.Close()
                    Exit Sub
                ElseIf a = 2 Then
                    ERROR_CODE = 7
                    checkPEn.Content = "Already Pending validation - PASS"
                    checkPEn.IsChecked = True
                    Upstat.Text = "There is no pervious pending."
                ElseIf a = 3 Then
                    ERROR_CODE = 7
                    checkPEn.Content = "Already Pending validation - BYPASS"
                    checkPEn.IsChecked = True
                    Upstat.Text = "There are pervious pending but ingoring."
                End If

            Case 1
                Me.Cursor = Cursors.Wait
                ' a is untyped here because rnocheck and enocheck are compared with 0 and 1 only.
                ' Any other result leaves code 1 and ends the chain.
                Dim a
                If (reg_data = 99) Then
                    a = rnocheck()
                Else
                    a = enocheck()
                End If

                If (a = 0) Then
                    ERROR_CODE = 2
                    Call show_dg1(ERROR_CODE)
                    checkENo.Content = "StudentID validation - PASS"
                    checkENo.IsChecked = True
                    checkQP.Content = "QPCode validation - PASS"
                    checkQP.IsChecked = True
                    Upstat.Text = "Studentid,Qpcode validation over."
                ElseIf (a = 1) Then
                    ERROR_CODE = 1
                    Call show_dg1(ERROR_CODE)
                    checkENo.Content = "StudentID validation - FAIL"
                    checkENo.IsChecked = False
                    checkQP.Content = "QPCode validation - FAIL"
                    checkQP.IsChecked = False
                    Me.Cursor = Cursors.Arrow
                    Upstat.Text = "Studentid,Qpcode validation Fail."
                    If conClientt.State = ConnectionState.Open Then conClientt.Close()
                    Exit Sub
                End If
                ' DoEvents processes pending Windows Forms messages before the recursive call runs
                ' the next step.
                System.Windows.Forms.Application.DoEvents()

            Case 2

                Me.Cursor = Cursors.Wait
                Dim a As String
                ' dupcheck returns a nonempty string when duplicates exist. That string goes into
                ' enos_invalid and qpcodes_invalid is cleared, so show_dg1 receives only the
                ' duplicate list. Code stays 2, so the duplicate check repeats on the next run.
                a = dupcheck()
                If (a <> "") Then
                    ERROR_CODE = 2
                    enos_invalid = a
                    qpcodes_invalid = ""
                    Call show_dg1(ERROR_CODE)
                    checkDUp.Content = "Duplicate Validation - FAIL"
                    checkDUp.IsChecked = False
                    Upstat.Text = "Please delete the duplicate and retry."
                    Me.Cursor = Cursors.Arrow
                    If conClientt.State = ConnectionState.Open Then conClientt.Close()
                    Exit Sub
                End If
                ' This test always holds at this point, because the nonempty case has already
                ' exited above.
                If (a = "") Then
                    ERROR_CODE = 3
                    checkDUp.Content = "Duplicate Validation - PASS"
                    checkDUp.IsChecked = True
                    Upstat.Text = "No Duplicates found."
                End If
                System.Windows.Forms.Application.DoEvents()
            Case 3
                Me.Cursor = Cursors.Wait
                Dim a As String
                ' Existing_check returns a string, and a length above 2 counts as already
                ' uploaded. For example, a 3-character result saves the grid through savedg, sets
                ' code 4 and stops so the user can set passrecord and run again.
                a = Existing_check()
                If Len(a) > 2 Then
                    savedg()
                    ERROR_CODE = 4
                    checkALr.Content = "Already Uploaded validation - FAIL"
                    checkALr.IsChecked = False

                    Upstat.Text = "Please leave passrecord value to 1  to skip, value to 2 overwrite, and try again."
                    Me.Cursor = Cursors.Arrow
                    If conClientt.State = ConnectionState.Open Then conClientt.Close()
                    Exit Sub
                End If
                ERROR_CODE = 5
                checkALr.Content = "Already Uploaded validation - PASS"
                checkALr.IsChecked = True

                System.Windows.Forms.Application.DoEvents()
            ' Code 4 is reached on the run after an Already Uploaded failure. It shows the grid
            ' through show_dg1 with code 4 and continues to code 5 without checking again.
            Case 4
                Me.Cursor = Cursors.Wait
                Call show_dg1(ERROR_CODE)
                Upstat.Text = "Showing only records that are going to upload to server."

                ERROR_CODE = 5
                checkALr.Content = "Already Uploaded validation - BYPASS"
                checkALr.IsChecked = True
            Case 5
                Me.Cursor = Cursors.Wait
                ' movrec2S has no result to test, so this step always advances to 6 and checks
                ' checkMOv.
                Call movrec2S()
                ERROR_CODE = 6
                checkMOv.IsChecked = True
                checkMOv.Content = "Data move completed."
            Case 6
                Me.Cursor = Cursors.Wait
                Dim a As String
                ' The result is held in a String and compared with the number 0 through implicit
                ' conversion. Any other value keeps code 6, shows the grid and stops.
                a = batch_validation()
                If (a = 0) Then
                    checkBAt.Content = "Batchcode Validation - PASS"
                    checkBAt.IsChecked = True
                    ERROR_CODE = 10
                Else
                    Me.Cursor = Cursors.Arrow
                    checkBAt.Content = "Batchcode Validation - FAIL"
                    checkBAt.IsChecked = False
                    Upstat.Text = "Please check the bachcode of the students."
                    Call show_dg1(ERROR_CODE)
                    If conClientt.State = ConnectionState.Open Then conClientt.Close()
                    Exit Sub
                End If
            Case 7
                Dim a As Integer
                ' checkmarking returns 0 on a connection error, on an empty result, or when the
                ' first value is 0. All three stop here with code 7 unchanged, while 1 moves to
                ' code 8.
                a = checkmarking(tqpcode.Text)
                If (a = 0) Then
                    checkMS.Content = "Marking scheme validation - FAIL"
                    checkMS.IsChecked = False
                    If conClientt.State = ConnectionState.Open Then conClientt.Close()
                    Exit Sub
                ElseIf (a = 1) Then
                    checkMS.Content = "Marking scheme validation - PASS"
                    checkMS.IsChecked = True
                    ERROR_CODE = 8
                End If
            Case 8
                Dim a = checkcorrect(tqpcode.Text)
                If (a = 0) Then
                    checkCA.Content = "Correct Answers validation - FAIL"
                    checkCA.IsChecked = False
                    If conClientt.State = ConnectionState.Open Then conClientt.Close()
                    Exit Sub
                ElseIf (a = 1) Then
                    checkCA.Content = "Correct Answers validation - PASS"
                    checkCA.IsChecked = True
                    ERROR_CODE = 9
                End If
            Case 9
                ' Concept codes never block the run. Both results go to code 1, so after the
                ' question paper checks the chain returns to the student ID check.
                Dim a = checkconcept(tqpcode.Text)
                If (a = 0) Then
                    checkCC.Content = "Concept Codes validation - BYPASS"
                    checkCC.IsChecked = True
                    ERROR_CODE = 1
                ElseIf (a = 1) Then
                    checkCC.Content = "Concept Codes validation - PASS"
                    checkCC.IsChecked = True
                    ERROR_CODE = 1
                End If
            Case 10
                Me.Cursor = Cursors.Wait
                Dim a As Integer
                ' A result of 0 moves to code 11, which publishes in the recursive call. A result
                ' of 1 stops with the error label. Any other value leaves code 10, which also ends
                ' the chain.
                a = evaluation()
                If (0 = a) Then
                    checkEVa.IsChecked = True
                    checkEVa.Content = "Evaluation Completed for this SET. If you want to take Evaluation Report / Batch Report, Evaluate all SETs and then goto Reports / Horizontal Report Menu."

                    ERROR_CODE = 11
                ElseIf a = 1 Then
                    checkEVa.IsChecked = True
                    checkEVa.Content = "Evaluation Completed with some errors."
                    Me.Cursor = Cursors.Arrow
                    Exit Sub
                End If
            Case 11
                ' The result of publish is not examined and ERROR_CODE is not set here, so
                ' recursion goes on only if publish itself changes ERROR_CODE.
                Dim a = publish()
        End Select

        Me.Cursor = Cursors.Arrow
        Dim ec2 As Integer
        ec2 = ERROR_CODE
        ' This comparison is what chains the steps together; a step that leaves the code unchanged
        ' ends the run.
        If ec1 <> ec2 Then
            Call doloop()
        End If
        Exit Sub

    End Sub
    ''' <summary>
    ''' Returns 1 on a connection or query failure, 2 when nothing is pending or the user agreed to
    ''' delete, and 3 when pending rows exist but the user kept them. The first open and close on
    ''' CN3 only tests that the server can be reached.
    ''' </summary>
    Private Function previous_pending() As Integer
        'This is to check if there is something not verified from previous time.

        Dim RegDS As DataSet
        Dim CN_str As String = ""
        ' Prefixing the OLE DB provider to the Examinations setting builds the connection string
        ' used by the delete below.
        Dim datastr As String = "Provider=SQLOLEDB;" & My.Settings.Examinations

        ' This local conClientt hides the form's field of the same name, so opening and closing it
        ' here does not touch the spreadsheet connection.
        Dim conClientt As OleDb.OleDbConnection = New OleDb.OleDbConnection(datastr)

        Dim daClientt As OleDb.OleDbDataAdapter

        Dim sql As String
        RegDS = New DataSet
        Dim conn As SqlConnection = New SqlConnection(CN3)
        Try
            conn.Open()
            conn.Close()

        Catch ex As Exception
            MsgBox("Error in connection. Please try again.")
            previous_pending = 1
            Exit Function
        End Try
        Dim cn As SqlConnection = New SqlConnection(CN3)
        Dim cmd As New SqlCommand
        cmd.CommandType = CommandType.StoredProcedure
        Dim rval As String
        Dim par1 As SqlParameter
        cmd.Parameters.Clear()
        ' Calls the stored procedure previous_pending for defaultuser. ExecuteScalar returns the
        ' first column of the first row, which is compared with 0 below.
        cmd.CommandText = "previous_pending"
        par1 = New SqlParameter("@markingcreator", SqlDbType.VarChar)
        cmd.Parameters.Add(par1)
        par1.Value = defaultuser
        Try
            cmd.Connection = cn
            cmd.CommandTimeout = 500
            cn.Open()
            rval = cmd.ExecuteScalar()
            cn.Close()
        Catch ex As Exception
            MsgBox(ex.ToString)
            If cn.State = ConnectionState.Open Then cn.Close()
            previous_pending = 1
            Exit Function
        End Try
        If (rval > 0) Then
            Dim a As String
            a = ""
            a = MsgBox("There are some data which are not verified properly from previous import already available in response. If you want to delete the old records and input new records Press YES.", MsgBoxStyle.YesNo)
            If a = MsgBoxResult.Yes Then
                If conClientt.State = ConnectionState.Open Then conClientt.Close()
                ' Deletes this user's response rows that lack a final or evaluate flag. The DELETE
                ' runs through Fill, and because the adapter was built from a connection string it
                ' opens and closes its own connection rather than using conClientt.
                sql = "Delete from response where (final_flag is null or evaluate_flag is null) and response_creator=? "
                daClientt = New OleDb.OleDbDataAdapter(sql, datastr)
                daClientt.SelectCommand.Parameters.AddWithValue("?", Convert.ToString(defaultuser))
                conClientt.Open()

                daClientt.Fill(RegDS, "filldata")
                conClientt.Close()

                previous_pending = 2
                Exit Function

            Else
                previous_pending = 3
                Exit Function
            End If
        End If
        ' A scalar of 0 or less reports 2, the same result as after a delete.
        previous_pending = 2
        Exit Function
    End Function
    ''' <summary>
    ''' Reads a flag for the question paper from the table function fn_qp_MS. Only the first column
    ''' of the first row is used: 0 gives 0 and any other value gives 1. On a connection failure, or
    ''' when no row returns, nothing is assigned, so the Integer default of 0 is returned.
    ''' </summary>
    Private Function checkmarking(ByVal qpcode) As Integer
        Dim cn As SqlConnection = New SqlConnection(CN3)
        Dim daavstds As SqlClient.SqlDataAdapter
        Dim dbavstds As DataTable
        Try
            cn.Open()
        Catch ex As Exception
            MsgBox("Error in connection. Please check the network connection or try again.")
            Exit Function
        End Try

        dbavstds = New DataTable
        daavstds = New SqlClient.SqlDataAdapter
        daavstds = New SqlClient.SqlDataAdapter("SELECT  * from fn_qp_MS(@qpcode)", cn)
        daavstds.SelectCommand.CommandType = CommandType.Text
        daavstds.SelectCommand.Parameters.AddWithValue("@qpcode", Convert.ToString(qpcode))
        daavstds.Fill(dbavstds)
        cn.Close()

        ' Both branches exit on the first row, so any later rows are never read.
        For Each dbRow As DataRow In dbavstds.Rows
            If dbRow.Item(0) = 0 Then
                checkmarking = 0
                Exit Function
            End If
            checkmarking = 1
            Exit Function
        Next
    End Function
    ''' <summary>
    ''' Works the same way as checkmarking but reads fn_qp_CA. It returns 0 for a first value of 0,
    ''' for no rows or for a connection failure, and 1 otherwise.
    ''' </summary>
    Private Function checkcorrect(ByVal qpcode) As Integer
        Dim cn As SqlConnection = New SqlConnection(CN3)
        Dim daavstds As SqlClient.SqlDataAdapter
        Dim dbavstds As DataTable
        Try
            cn.Open()
        Catch ex As Exception
            MsgBox("Error in connection. Please check the network connection or try again.")
            Exit Function
        End Try

        dbavstds = New DataTable
        daavstds = New SqlClient.SqlDataAdapter
        daavstds = New SqlClient.SqlDataAdapter("SELECT  * from fn_qp_CA(@qpcode)", cn)
        daavstds.SelectCommand.CommandType = CommandType.Text
        daavstds.SelectCommand.Parameters.AddWithValue("@qpcode", Convert.ToString(qpcode))
        daavstds.Fill(dbavstds)
        cn.Close()

        For Each dbRow As DataRow In dbavstds.Rows
            If dbRow.Item(0) = 0 Then
                checkcorrect = 0
                Exit Function
            Else
                checkcorrect = 1
                Exit Function
            End If
        Next
    End Function
    ''' <summary>
    ''' Works the same way as checkmarking but reads fn_qp_CO. Its 0 result is shown as BYPASS by
    ''' the callers, not as a failure.
    ''' </summary>
    Private Function checkconcept(ByVal qpcode) As Integer
        Dim cn As SqlConnection = New SqlConnection(CN3)
        Dim daavstds As SqlClient.SqlDataAdapter
        Dim dbavstds As DataTable
        Try
            cn.Open()
        Catch ex As Exception
            MsgBox("Error in connection. Please check the network connection or try again.")
            Exit Function
        End Try

        dbavstds = New DataTable
        daavstds = New SqlClient.SqlDataAdapter
        daavstds = New SqlClient.SqlDataAdapter("SELECT  * from fn_qp_CO(@qpcode)", cn)
        daavstds.SelectCommand.CommandType = CommandType.Text
        daavstds.SelectCommand.Parameters.AddWithValue("@qpcode", Convert.ToString(qpcode))
        daavstds.Fill(dbavstds)
        cn.Close()

        For Each dbRow As DataRow In dbavstds.Rows
            If dbRow.Item(0) = 0 Then
                checkconcept = 0
                Exit Function
            Else
                checkconcept = 1
                Exit Function
            End If
        Next
    End Function
    ''' <summary>
    ''' Reloads the passrecord 0 rows of the worksheet into dsclientx table s1y and counts three
    ''' faults: a student ID whose length is not 13 once every asterisk is removed, a QP code whose
    ''' length is not 8, and a QP code other than qpa. Returns 1 if any count is above zero and 0
    ''' otherwise. conClientt is left open, and the callers close it only on failure.
    ''' </summary>
    Private Function enocheck() As Integer
        'intial check + marks checker for enos
        If conClientt.State = ConnectionState.Open Then conClientt.Close()
        ' Open throws on a connection that is already open, so it is closed first.
        conClientt.Open()
        sqlClientt = New System.Data.OleDb.OleDbCommand("Select * from [Sheet1$] where passrecord=0", conClientt)
        daClientt.SelectCommand = sqlClientt
        ' Clearing dsclientx keeps rows from an earlier run from being counted again.
        dsclientx.Clear()
        daClientt.Fill(dsclientx, "s1y")
        invalid_eno = 0
        invalid_qp = 0
        differed_qp = 0
        differed_batch = 0
        enos_invalid = ""
        qpcodes_invalid = ""
        For Each i1 As Object In dsclientx.Tables("s1y").Rows
            ' Rows with a null or empty first column are skipped entirely, including their QP
            ' code.
            If Not IsDBNull(i1.Item(0)) Then
                If (i1.Item(0).ToString <> "") Then
                    ' For example, 1234567890123* becomes 13 characters without the asterisk and
                    ' passes, while 12345 has 5 and is counted. Each failing value is appended in
                    ' quotes with a trailing comma, giving '12345', for that case.
                    If (Replace(i1.Item(0).ToString, "*", "").Length <> 13) Then
                        invalid_eno = invalid_eno + 1
                        enos_invalid = enos_invalid & "'" & i1.item(0).ToString & "',"
                    End If
                    If Not (i1.Item(1).ToString.Length = 8) Then
                        invalid_qp = invalid_qp + 1
                        qpcodes_invalid = qpcodes_invalid & "'" & i1.item(1).ToString & "',"
                    End If
                    ' A QP code that has the wrong length and also differs from qpa is appended to
                    ' qpcodes_invalid twice.
                    If (i1.Item(1).ToString <> qpa) Then
                        differed_qp = differed_qp + 1
                        qpcodes_invalid = qpcodes_invalid & "'" & i1.item(1).ToString & "',"
                    End If
                End If
            End If
        Next
        ' Or evaluates all three counters, and any nonzero counter gives 1. differed_batch is
        ' reset above but not counted here.
        If (invalid_eno > 0 Or invalid_qp > 0 Or differed_qp > 0) Then
            enocheck = 1
        Else
            enocheck = 0
            Exit Function
        End If

    End Function


End Class
