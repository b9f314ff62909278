' Runs a multi-step upload validation as a chain of BackgroundWorker runs. Each time bw finishes,
' bw_RunWorkerCompleted uses the shared evalstatus counter to know which step just ran and reads
' the shared result field a for that step. It then updates the matching check box, ERROR_CODE and
' status text, and either stops or advances evalstatus and starts a fresh worker. findbatch sets
' qp6 and the batch lot blot; step 0 uses blot to fill clbatch, and step 9 checks every grid row
' against those batch codes. Steps 8 and 9 mark rows of datagridView1 in place, with column 11 as
' the passrecord flag and column 10 as the row message.
Imports System.IO
Imports System.Xml
Imports System.Windows
Imports System.Windows.Forms
Imports System.Data.Sql
Imports System.Data.OleDb
Imports Xceed.Wpf.Toolkit
Imports System.ComponentModel
Partial Public Class export2
    Inherits System.Windows.Window

    ''' <summary>
    ''' Every branch that stops the chain clears its busy bar and returns without starting a worker.
    ''' Because this method uses a Handles clause on bw, bw is a WithEvents field, so assigning a
    ''' New BackgroundWorker to it moves these handlers onto the new instance. That is why each step
    ''' can simply replace bw and call RunWorkerAsync.
    ''' </summary>
    Private Sub bw_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bw.RunWorkerCompleted
        ' Step 0 loads the batch codes for centre and blot into clbatch. It starts no new worker,
        ' so the step-1 branch runs only the next time bw completes.
        If evalstatus = 0 Then
            busybar.IsBusy = True
            Dim conn20 As New SqlClient.SqlConnection(CN3)
            Try
                ' Opening once inside Try tests the connection before any query; on failure the
                ' step ends with the busy bar cleared.
                conn20.Open()
            Catch ex As Exception
                MsgBox("Error in connection.")
                busybar.IsBusy = False
                Exit Sub
            End Try

            Dim dt20 As New DataTable
            Dim da20 As New SqlClient.SqlDataAdapter

            ' The connection is closed and reopened so the adapter below always works on a freshly
            ' opened connection.
            If conn20.State = ConnectionState.Open Then
                conn20.Close()
            End If
            conn20.Open()
            dt20 = New DataTable
            da20 = New SqlClient.SqlDataAdapter("SELECT * FROM fn_blot_bcode (@centre, @blot) ", conn20)
            da20.SelectCommand.Parameters.AddWithValue("@centre", Convert.ToString(centre))
            da20.SelectCommand.Parameters.AddWithValue("@blot", Convert.ToString(blot))
            da20.SelectCommand.CommandType = CommandType.Text
            da20.Fill(dt20)
            conn20.Close()
            Dim drow20 As DataRow
            Dim batchcodes As String = ""
            clbatch.Items.Clear()
            ' Column 1 of each row is a batch code, and batchcodes keeps the last one, so it is
            ' empty when no row came back.
            For Each drow20 In dt20.Rows
                clbatch.Items.Add(drow20(1).ToString)
                batchcodes = drow20(1).ToString
            Next
            If batchcodes = "" Then
                MsgBox("Error in finding Batchcode, Please check your Schedule.")
                clbatch.Items.Clear()
                busybar.IsBusy = False
                Exit Sub
            End If
            Labels.Content = "100%"
            busybar.IsBusy = False
            evalstatus = 1
        ElseIf evalstatus = 1 Then
            busybar1.IsBusy = True
            show_dg1(ERROR_CODE)
            busybar1.IsBusy = False
            evalstatus = 2

        ElseIf evalstatus = 2 Then
            busybar2.IsBusy = True

            ' Here a is 1 when pending uploads exist (stop), 2 when none exist and 3 when they
            ' exist but are bypassed; 2 and 3 go on to the marking scheme check.
            If a = 1 Then
                ERROR_CODE = 0
                checkPEn.Content = "Already Pending validation - FAIL"
                checkPEn.IsChecked = False
                Upstat.Text = "Retry again."
                Me.Cursor = Input.Cursors.Arrow
                If conClientt.State = ConnectionState.Open Then
                    conClientt.Close()
                End If
                busybar2.IsBusy = False
                Exit Sub
            ElseIf a = 2 Then
                ERROR_CODE = 7
                checkPEn.Content = "Already Pending validation - PASS"
                checkPEn.IsChecked = True
                Upstat.Text = "There is no previous pending."
                evalstatus = 3
            ElseIf a = 3 Then
                ERROR_CODE = 7
                checkPEn.Content = "Already Pending validation - BYPASS"
                checkPEn.IsChecked = True
                Upstat.Text = "There are previous pending but ingoring."
                evalstatus = 3
            End If
            busybar2.IsBusy = False
            bw = New BackgroundWorker
            bw.WorkerSupportsCancellation = True
            bw.WorkerReportsProgress = True
            busybar2.IsBusy = True
            ' evalstatus must be set before RunWorkerAsync so the completion of the new run is
            ' routed to the step-3 branch.
            evalstatus = 3
            bw.RunWorkerAsync()
        ElseIf evalstatus = 3 Then
            busybar2.IsBusy = True
            ' In steps 3 and 4, an a of 0 fails and stops the chain, while 1 passes and records
            ' ERROR_CODE 8 or 9 respectively.
            If a = 0 Then
                checkMS.Content = "Marking scheme validation - FAIL"
                checkMS.IsChecked = False
                If conClientt.State = ConnectionState.Open Then
                    conClientt.Close()
                End If
                busybar2.IsBusy = False
                Exit Sub
            ElseIf a = 1 Then
                checkMS.Content = "Marking scheme validation - PASS"
                checkMS.IsChecked = True
                ERROR_CODE = 8
            End If
            busybar2.IsBusy = False
            bw = New BackgroundWorker
            bw.WorkerSupportsCancellation = True
            bw.WorkerReportsProgress = True
            busybar2.IsBusy = True
            evalstatus = 4
            bw.RunWorkerAsync()
        ElseIf evalstatus = 4 Then
            busybar2.IsBusy = True
            If a = 0 Then
                checkCA.Content = "Correct Answers validation - FAIL"
                checkCA.IsChecked = False
                If conClientt.State = ConnectionState.Open Then
                    conClientt.Close()
                End If
                busybar2.IsBusy = False
                Exit Sub
            ElseIf a = 1 Then
                checkCA.Content = "Correct Answers validation - PASS"
                checkCA.IsChecked = True
                ERROR_CODE = 9
            End If
            busybar2.IsBusy = False
            bw = New BackgroundWorker
            bw.WorkerSupportsCancellation = True
            bw.WorkerReportsProgress = True
            busybar2.IsBusy = True
            evalstatus = 5
            bw.RunWorkerAsync()


        ElseIf evalstatus = 5 Then
            busybar2.IsBusy = True
            ' Concept codes never stop the chain: both outcomes set ERROR_CODE 1. This run is also
            ' the one that receives reg_data as its worker argument.
            If a = 0 Then
                checkCC.Content = "Concept Codes validation - BYPASS"
                checkCC.IsChecked = True
                ERROR_CODE = 1
            ElseIf a = 1 Then
                checkCC.Content = "Concept Codes validation - PASS"
                checkCC.IsChecked = True
                ERROR_CODE = 1
            End If
            bw = New BackgroundWorker
            bw.WorkerSupportsCancellation = True
            bw.WorkerReportsProgress = True
            busybar2.IsBusy = True
            evalstatus = 6
            bw.RunWorkerAsync(reg_data)

        ElseIf evalstatus = 6 Then
            busybar2.IsBusy = True
            ' An a of 0 passes both the StudentID and QPCode checks. An a of 1 fails both and
            ' calls show_dg1 with ERROR_CODE 1 to list the rows before stopping.
            If a = 0 Then
                ERROR_CODE = 2
                checkENo.Content = "StudentID validation - PASS"
                checkENo.IsChecked = True

                checkQP.Content = "QPCode validation - PASS"
                checkQP.IsChecked = True
            ElseIf a = 1 Then
                ERROR_CODE = 1
                show_dg1(ERROR_CODE)
                checkENo.Content = "StudentID validation - FAIL"
                checkENo.IsChecked = False

                checkQP.Content = "QPCode validation - FAIL"
                checkQP.IsChecked = False


                Me.Cursor = Input.Cursors.Arrow
                Upstat.Text = "Studentid,Qpcode validation Fail."
                If conClientt.State = ConnectionState.Open Then
                    conClientt.Close()
                End If
                busybar2.IsBusy = False
                Exit Sub
            End If
            bw = New BackgroundWorker
            bw.WorkerSupportsCancellation = True
            bw.WorkerReportsProgress = True
            busybar2.IsBusy = True
            evalstatus = 7
            bw.ReportProgress(50)
            bw.RunWorkerAsync()

        ElseIf evalstatus = 7 Then
            busybar2.IsBusy = True
            ' In this step a holds text rather than a number. A non-empty string lists duplicated
            ' student IDs, which reach show_dg1 through enos_invalid with qpcodes_invalid cleared.
            If a <> "" Then
                ERROR_CODE = 2
                enos_invalid = a
                qpcodes_invalid = ""
                show_dg1(ERROR_CODE)
                checkDUp.Content = "Duplicate Validation - FAIL"
                checkDUp.IsChecked = False
                Upstat.Text = "Please delete the duplicate and retry."
                Me.Cursor = Input.Cursors.Arrow
                If conClientt.State = ConnectionState.Open Then
                    conClientt.Close()
                End If
                busybar2.IsBusy = False
                Exit Sub
            ElseIf a = "" Then
                ERROR_CODE = 6
                checkDUp.Content = "Duplicate Validation - PASS"
                checkDUp.IsChecked = True
                Upstat.Text = "No Duplicates found."
            End If
            bw = New BackgroundWorker
            bw.WorkerSupportsCancellation = True
            bw.WorkerReportsProgress = True
            busybar2.IsBusy = True
            evalstatus = 8
            bw.RunWorkerAsync()


        ElseIf evalstatus = 8 Then
            ' Step 8 asks the server about each grid row whose passrecord flag is 0. Rows flagged
            ' 2 have their server records deleted so they can be overwritten.
            busybar2.IsBusy = True
            Dim objConnection2 As New OleDbConnection
            Dim Cmd As New OleDbCommand
            Dim ds2 As New DataSet
            Dim DataSetAdp2 As New OleDbDataAdapter
            Dim alr As String = "("
            ' A name containing .xlsx selects the ACE provider; any other name is opened through
            ' Jet as an Excel 8.0 workbook, both treating the first row as headers.
            If InStr(strFilename, ".xlsx") > 0 Then
                objConnection2.ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & strFilename & ";Extended Properties=""Excel 12.0 Xml;HDR=YES"";"
            Else
                objConnection2.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & strFilename & ";Extended Properties=""Excel 8.0;HDR=Yes"""
            End If

            If objConnection2.State = ConnectionState.Open Then
                objConnection2.Close()
            End If
            Try
                objConnection2.Open()
            Catch ex As Exception
                MsgBox("Error in opening Excel file.")
                Exit Sub
            End Try

            ' Only Sheet1 rows with passrecord 0 or 2 are read. If the sheet or column cannot be
            ' read, the catch below ends the step.
            Cmd = New OleDbCommand("Select  * from [Sheet1$] where [passrecord]=0 or [passrecord]=2", objConnection2)
            DataSetAdp2.SelectCommand = Cmd

            ds2.Clear()
            Dim r2 As New DataTable
            Try
                DataSetAdp2.Fill(r2)
            Catch ex As Exception
                MsgBox("Error in opening Excel file.")
                Exit Sub
            Finally
                objConnection2.Close()
            End Try
            Dim ic2 As Integer
            ' The loop stops one short of Items.Count, so the grid's final item is skipped. Each
            ' row is reached by selecting it and casting SelectedItem to a DataRowView, so the
            ' selection moves through the grid as the loop runs.
            For ic2 = 0 To datagridView1.Items.Count - 2
                datagridView1.SelectedIndex = ic2
                Dim row2 As DataRowView = datagridView1.SelectedItem
                If row2(11) = 0 Then
                    Dim wert2 As Integer
                    ' checkrecord gets columns 0 and 1. A return of 1 means the record is already
                    ' on the server, so the row is flagged 1 (skip), given a message, and its
                    ' column 0 value is quoted into alr.
                    wert2 = checkrecord(row2(0), row2(1))
                    If wert2 = 1 Then
                        alr = alr & "'" & row2(0).ToString & "',"
                        row2(11) = 1
                        row2(10) = "Already Available at Server"
                    End If
                ElseIf row2(11) = 1 Then
                ElseIf row2(11) = 2 Then
                    ' Flag 2 means overwrite: the existing server record for this column 0 value
                    ' and qp6 is removed.
                    delrecord(row2(0).ToString, qp6)
                Else

                End If
            Next

            ' alr becomes a list like ('E1'), which has length 6; with no matches it is just (),
            ' length 2. So Len(a) > 2 below means at least one row is already uploaded.
            alr = alr.ToString.TrimEnd(",")
            alr = alr & ")"
            a = alr
            'passrecord zero is present
            If Len(a) > 2 Then
                ' savedg runs after the matching rows have been re-flagged to 1, before the chain
                ' stops.
                savedg()
                ERROR_CODE = 4
                checkALr.Content = "Already Uploaded validation - FAIL"
                checkALr.IsChecked = False
                Upstat.Text = "Please leave passrecord value to 1  to skip, value to 2 overwrite, and try again."
                Me.Cursor = Input.Cursors.Arrow
                If conClientt.State = ConnectionState.Open Then
                    conClientt.Close()
                End If
                busybar2.IsBusy = False
                Exit Sub
            End If
            ERROR_CODE = 5
            checkALr.Content = "Already Uploaded validation - PASS"
            checkALr.IsChecked = True
            bw = New BackgroundWorker
            bw.WorkerSupportsCancellation = True
            bw.WorkerReportsProgress = True
            busybar2.IsBusy = True
            evalstatus = 9
            bw.RunWorkerAsync()

        ElseIf evalstatus = 9 Then
            ' Step 9 joins clbatch into a comma list such as B1,B12. enos counts the grid rows
            ' whose batch code from batchcode_check, keyed on column 0, is not in that list.
            busybar2.IsBusy = True
            enos = 0
            Dim batchfilter As String = ""
            For Each ite1 In clbatch.Items
                batchfilter = batchfilter & ite1 & ","
            Next
            batchfilter = batchfilter.TrimEnd(",")
            enos = 0
            For ig As Integer = 0 To datagridView1.Items.Count - 2
                datagridView1.SelectedIndex = ig
                Dim rowv As DataRowView = datagridView1.SelectedItem
                Dim batchcodex As String = batchcode_check(rowv(0))
                ' An empty result means no batch code was found for the student, which counts as a
                ' mismatch.
                If batchcodex = "" Then
                    enos = enos + 1
                    rowv(11) = 1
                    rowv(10) = "Batchcode mismatch."
                ElseIf InStr(batchcodex, ",") > 0 Then
                    Dim arr As String() = batchcodex.Split(",")
                    Dim count As Integer = 0
                    For i = 0 To arr.Length - 1
                        ' Wrapping both sides in commas makes the match whole-token. With filter
                        ' B1,B12, code B1 is found as ,B1, inside ,B1,B12, but code B2 is not.
                        If InStr("," & batchfilter & ",", "," & arr(i) & ",") > 0 Then
                            count = count + 1
                        End If
                    Next
                    If count = 0 Then
                        enos = enos + 1
                        rowv(11) = 1
                        rowv(10) = "Batchcode mismatch."
                    End If
                Else
                    ' A single code is trimmed and upper-cased along with the filter, so b1
                    ' matches B1.
                    If InStr("," & UCase(batchfilter) & ",", "," & UCase(Trim(batchcodex)) & ",") > 0 Then
                    Else
                        enos = enos + 1
                        rowv(11) = 1
                        rowv(10) = "Batchcode mismatch."
                    End If
                End If
            Next

            ' Any mismatched row stops the chain after the grid is redrawn; each such row already
            ' carries Batchcode mismatch. in column 10.
            If enos = 0 Then
                checkBAt.Content = "Batchcode Validation - PASS"
                checkBAt.IsChecked = True
                ERROR_CODE = 3
            Else
                Me.Cursor = Input.Cursors.Arrow
                checkBAt.Content = "Batchcode Validation - FAIL"
                checkBAt.IsChecked = False
                Upstat.Text = "Please check the batchcode of the students."
                show_dg1(ERROR_CODE)
                If conClientt.State = ConnectionState.Open Then
                    conClientt.Close()
                End If
                busybar2.IsBusy = False
                Exit Sub
            End If
            busybar2.IsBusy = False

            bw = New BackgroundWorker
            bw.WorkerSupportsCancellation = True
            bw.WorkerReportsProgress = True
            busybar2.IsBusy = True
            evalstatus = 10
            bw.RunWorkerAsync()

        ElseIf evalstatus = 10 Then
            ' Step 10 only records that the data move finished and starts the final worker run.
            busybar2.IsBusy = True
            ERROR_CODE = 10
            checkMOv.IsChecked = True
            checkMOv.Content = "Data move completed."
            busybar2.IsBusy = False
            bw = New BackgroundWorker
            bw.WorkerSupportsCancellation = True
            bw.WorkerReportsProgress = True
            busybar2.IsBusy = True
            evalstatus = 11
            bw.RunWorkerAsync()
        ElseIf evalstatus = 11 Then
            busybar2.IsBusy = True
            ' An a of 0 means a clean finish with ERROR_CODE 11; 1 means a finish with errors,
            ' leaving ERROR_CODE unchanged.
            If a = 0 Then
                checkEVa.IsChecked = True
                checkEVa.Content = "Evaluation Completed."
                ERROR_CODE = 11
                busybar2.IsBusy = False
            ElseIf a = 1 Then
                checkEVa.IsChecked = True
                checkEVa.Content = "Evaluation Completed with some errors."
                Me.Cursor = Input.Cursors.Arrow
                busybar2.IsBusy = False
                Exit Sub
            End If
            busybar2.IsBusy = False
        End If

    End Sub

    ''' <summary>
    ''' Calls bw.ReportProgress, so bw must have WorkerReportsProgress set when this runs. Sets qp6
    ''' and blot; step 0 later reads blot.
    ''' </summary>
    Private Sub findbatch(ByVal qp8 As Object)
        ' Substring(0, 6) throws if qp8 has fewer than six characters.
        qp6 = qp8.ToString.Substring(0, 6) 'qp6 is the question paper number
        Dim conn20 As New SqlClient.SqlConnection(CN3)
        Try
            conn20.Open()
        Catch ex As Exception
            MsgBox("Error in connection.")
            Exit Sub
        End Try
        Dim dt20 As New DataTable
        Dim da20 As New SqlClient.SqlDataAdapter
        ' Progress values 50 and 70 mark the start of the two lookups.
        bw.ReportProgress(50)
        If conn20.State = ConnectionState.Open Then conn20.Close()
        conn20.Open()
        dt20 = New DataTable
        ' This query only confirms a schedule exists for the centre and qp6. schedule_id keeps
        ' column 1 of the last row and serves only for the empty check.
        da20 = New SqlClient.SqlDataAdapter("SELECT * FROM testexampapersv where centrecode=@centre and qpcode  =@qpcode ", conn20)
        da20.SelectCommand.Parameters.AddWithValue("@centre", Convert.ToString(centre))
        da20.SelectCommand.Parameters.AddWithValue("@qpcode", qp6)
        da20.SelectCommand.CommandType = CommandType.Text
        da20.Fill(dt20)
        conn20.Close()
        Dim drow20 As DataRow
        Dim schedule_id As String = ""
        For Each drow20 In dt20.Rows
            schedule_id = drow20(1).ToString
        Next
        If schedule_id = "" Then
            MsgBox("Error in finding Schedule, Please check your Schedule for this qpcode.")
            Exit Sub
        End If

        bw.ReportProgress(70)
        If conn20.State = ConnectionState.Open Then conn20.Close()
        conn20.Open()
        dt20 = New DataTable
        ' blot takes column 0 of the last fn_blot row. An empty result clears clbatch so old batch
        ' codes are not checked against.
        da20 = New SqlClient.SqlDataAdapter("SELECT * FROM fn_blot (@centre, @qpcode) ", conn20)
        da20.SelectCommand.Parameters.AddWithValue("@centre", Convert.ToString(centre))
        da20.SelectCommand.Parameters.AddWithValue("@qpcode", qp6)
        da20.SelectCommand.CommandType = CommandType.Text
        da20.Fill(dt20)
        conn20.Close()
        blot = ""
        For Each drow20 In dt20.Rows
            blot = drow20(0)
        Next
        If blot = "" Then
            MsgBox("Unable to determine the batchlot, Please check your schedule.")
            clbatch.Items.Clear()
            Exit Sub
        End If

    End Sub

End Class
