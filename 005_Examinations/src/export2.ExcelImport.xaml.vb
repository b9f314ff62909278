Imports System.IO
Imports System.Data.OleDb
Imports System.Data
Imports Microsoft.Win32
Imports System.ComponentModel
Imports System.Windows


Partial Public Class export2
    Inherits System.Windows.Window

    ''' <summary>
    ''' Builds batchcode from clbatch and starts a fresh worker. Its completion goes to
    ''' bw_RunWorkerCompleted, which acts on whatever evalstatus already holds, because this handler
    ''' leaves evalstatus unchanged. ERROR_CODE is reset to 0, so a later show_dg1 call takes its
    ''' ERROR_CODE = 0 branch until some step sets another code.
    ''' </summary>
    Private Sub Movedata_Click(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles Movedata.Click
        ERROR_CODE = 0
        batchcode = ""

        ' With nothing selected, every batch is used. The list is quoted for an SQL IN clause, so
        ' items B1 and B2 give ('B1','B2').
        If clbatch.SelectedItems.Count = 0 Then
            batchcode = "("
            For Each bitem As String In (clbatch.Items)
                batchcode = batchcode & "'" & bitem & "',"
            Next

            batchcode = batchcode.TrimEnd(",")
            batchcode = batchcode & ")"
        ElseIf clbatch.SelectedItems.Count = 1 Then
            ' A single selection is kept bare, with no quotes or parentheses, so batchcode has a
            ' different shape in this case.
            batchcode = clbatch.SelectedItem
        ElseIf clbatch.SelectedItems.Count > 1 Then
            batchcode = "("
            For Each bitem As String In (clbatch.SelectedItems)
                batchcode = batchcode & "'" & bitem & "',"
            Next

            batchcode = batchcode.TrimEnd(",")
            batchcode = batchcode & ")"
        End If

        ' An empty clbatch with nothing selected leaves "(", which becomes "()" once the closing
        ' parenthesis is added. That case and an empty single selection stop here.
        If batchcode = "" Or batchcode = "()" Then
            MsgBox("Batch code is empty.")
            Exit Sub
        End If


        ' WorkerReportsProgress must be True, because BackgroundWorker.ReportProgress throws
        ' otherwise, and loadfile and findbatch call it on bw.
        bw = New BackgroundWorker()
        bw.WorkerSupportsCancellation = True
        bw.WorkerReportsProgress = True

        busybar1.IsBusy = True
        bw.RunWorkerAsync()



    End Sub
    ''' <summary>
    ''' Lets the user pick a workbook, points conClientt at it, checks the Sheet1 header against
    ''' cnames and then counts rows. Results leave through ERROR_CODE, totrows and the progress
    ''' values 21, 31, 32 and 62 reported on bw.
    ''' </summary>
    Private Sub loadfile()

        Dim j As Integer = 0

        Dim fd As OpenFileDialog = New OpenFileDialog()
        fd.InitialDirectory = "C:\"
        fd.DefaultExt = "*.xls"
        ' Cancelling the dialog returns with strFilename and conClientt unchanged.
        If fd.ShowDialog() = True Then
            strFilename = fd.FileName
        Else : Exit Sub
        End If
        fd = Nothing


        If conClientt.State = ConnectionState.Open Then
            conClientt.Close()
        End If

        ' The provider rule is the same as in step 8 of the completion handler, so both read the
        ' chosen file the same way.
        If InStr(strFilename, ".xlsx") > 0 Then
            conClientt.ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & strFilename & ";Extended Properties=""Excel 12.0 Xml;HDR=YES"";"

        Else
            conClientt.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & strFilename & ";Extended Properties=""Excel 8.0;HDR=Yes"""
        End If

        ' This Open is outside the Try, so a file that cannot be opened throws here rather than
        ' showing the sheet-name message below.
        conClientt.Open()


        Try
            ' Only one row is read, because only the column names of Sheet1 are needed. They land
            ' in table s1 of dsclientx.
            sqlClientt = New System.Data.OleDb.OleDbCommand("Select top 1  * from [Sheet1$]", conClientt)
            daClientt.SelectCommand = sqlClientt
            dsclientx.Clear()
            daClientt.Fill(dsclientx, "s1")

            bw.ReportProgress(21)
        Catch ex As Exception
            MessageBox.Show(" Sheet Name should be Sheet1 or Excel file is open.")
            ERROR_CODE = 1
            conClientt.Close()
            Exit Sub

        End Try


        Dim cnames2() As String
        Dim cnames1() As String

        Try

            ' Each array holds 251 entries, 0 to 250. More mismatches than that throw and end in
            ' the catch below with ERROR_CODE 2.
            ReDim cnames2(250)
            ReDim cnames1(250)

            ' Compares cnames with the sheet columns position by position, ignoring case. j2
            ' counts matches. Each mismatch stores the sheet name in cnames2 and the expected name
            ' in cnames1 at index j, with "" when the sheet has too few columns. For example,
            ' cnames {studentid, qpcode, remarks} against columns StudentID, QPCODE gives j2 = 2,
            ' j = 1, cnames1(0) = remarks and cnames2(0) = "". Sheet columns past the length of
            ' cnames are never checked.
            Dim l1 = cnames.Length - 1
            Dim j2 As Integer = 0

            For i = 0 To l1

                If i <= dsclientx.Tables("s1").Columns.Count - 1 Then
                    If UCase(cnames(i)) = UCase(dsclientx.Tables("s1").Columns(i).ToString) Then
                        j2 = j2 + 1
                    Else

                        cnames2(j) = String.Copy(dsclientx.Tables("s1").Columns(i).ToString)
                        cnames1(j) = String.Copy(CStr(cnames(i)))
                        j = j + 1
                    End If
                Else
                    cnames2(j) = ""
                    cnames1(j) = String.Copy(CStr(cnames(i)))
                    j = j + 1
                End If

            Next

            If conClientt.State = ConnectionState.Open Then
                conClientt.Close()
            End If


            ' Every expected name must match. 31 reports a mismatch and ends the method before
            ' rows are counted, so totrows keeps its old value. 32 reports a full match.
            If j2 <> cnames.Length Then
                bw.ReportProgress(31)
                Exit Sub
            Else
                bw.ReportProgress(32)
            End If


        Catch ex As Exception
            ERROR_CODE = 2
            MsgBox("Error in checking Column names.")
            Exit Sub

        End Try
        Try

            If conClientt.State = ConnectionState.Open Then
                conClientt.Close()
            End If
            conClientt.Open()
            ' There is no WHERE clause, so the count includes every data row whatever its
            ' passrecord. HDR=YES keeps the header row out of it.
            sqlClientt = New System.Data.OleDb.OleDbCommand("Select  count(*) from [Sheet1$]", conClientt)
            daClientt.SelectCommand = sqlClientt
            dsclientx.Clear()
            daClientt.Fill(dsclientx, "s1x")
            ' totrows takes the single value in the first row and column of table s1x.
            totrows = dsclientx.Tables("s1x").Rows(0).Item(0)
            If conClientt.State = ConnectionState.Open Then
                conClientt.Close()
            End If
            bw.ReportProgress(62)


        Catch ex As Exception
            ERROR_CODE = 1
            MsgBox("Error in counting rows.")
            If conClientt.State = ConnectionState.Open Then
                conClientt.Close()
            End If
        End Try


    End Sub

    ''' <summary>
    ''' Writes a finished grid edit back into the workbook. While ERROR_CODE is below 4, the new
    ''' studentid and qpcode are written. In the flag branch, only passrecord and remarks are
    ''' written. The row comes from SelectedItem, so it must still be the edited row.
    ''' </summary>
    Private Sub datagridView1_RowEditEnding(ByVal sender As System.Object, ByVal e As Microsoft.Windows.Controls.DataGridRowEditEndingEventArgs)


        Dim drv As DataRowView = datagridView1.SelectedItem


        If ERROR_CODE < 4 Then
            If conClientt.State = ConnectionState.Open Then
                conClientt.Close()
            End If
            conClientt.Open()
            ' Each WHERE clause repeats the filter show_dg1 used to fill the grid, and the old
            ' studentid in pitem1 picks the edited row. The invalid lists are pasted into IN (...)
            ' as text, so they must already be quoted, comma-separated values such as 'S1','S2'.
            If enos_invalid <> "" And qpcodes_invalid <> "" Then

                sqlClientt = New System.Data.OleDb.OleDbCommand("Update [Sheet1$]  set studentid=?,qpcode=? where [passrecord]=0 and (studentid in (" & enos_invalid & ") or qpcode in (" & qpcodes_invalid & ")) and studentid=?", conClientt)
                ' OleDb parameters are positional. Their order must match the ? marks: new
                ' studentid, new qpcode, then old studentid.
                sqlClientt.Parameters.AddWithValue("?", drv(0) & "")
                sqlClientt.Parameters.AddWithValue("?", drv(1) & "")
                sqlClientt.Parameters.AddWithValue("?", pitem1 & "")

            ElseIf enos_invalid <> "" And qpcodes_invalid = "" Then
                sqlClientt = New System.Data.OleDb.OleDbCommand("Update [Sheet1$]  set studentid=?,qpcode=? where [passrecord]=0 and studentid in (" & enos_invalid & ")  and studentid=?", conClientt)
                sqlClientt.Parameters.AddWithValue("?", drv(0) & "")
                sqlClientt.Parameters.AddWithValue("?", drv(1) & "")
                sqlClientt.Parameters.AddWithValue("?", pitem1 & "")

            ElseIf enos_invalid = "" And qpcodes_invalid <> "" Then
                sqlClientt = New System.Data.OleDb.OleDbCommand("Update [Sheet1$]  set studentid=?,qpcode=? where [passrecord]=0 and qpcode in (" & qpcodes_invalid & ") and studentid=?", conClientt)
                sqlClientt.Parameters.AddWithValue("?", drv(0) & "")
                sqlClientt.Parameters.AddWithValue("?", drv(1) & "")
                sqlClientt.Parameters.AddWithValue("?", pitem1 & "")

            ElseIf enos_invalid = "" And qpcodes_invalid = "" Then
                ' No invalid list: the grid holds every [passrecord]=0 row (show_dg1), so the row
                ' is found by its old studentid alone.
                sqlClientt = New System.Data.OleDb.OleDbCommand("Update [Sheet1$]  set studentid=?,qpcode=? where [passrecord]=0 and studentid=?", conClientt)
                sqlClientt.Parameters.AddWithValue("?", drv(0) & "")
                sqlClientt.Parameters.AddWithValue("?", drv(1) & "")
                sqlClientt.Parameters.AddWithValue("?", pitem1 & "")
            End If

            ' Fill executes whatever command is in SelectCommand, so the UPDATE runs through the
            ' adapter and no rows come back.
            daClientt.SelectCommand = sqlClientt
            dsclientx.Clear()
            Dim dsclientb As DataTable = New DataTable()
            daClientt.Fill(dsclientb)
            daClientt.Fill(dsclientx, "b1")

            conClientt.Close()


        ElseIf ERROR_CODE = 4 Or ERROR_CODE = 3 Then

            Dim checkpass As Boolean

            ' Only the three flag values that step 8 acts on are allowed. Any other value cancels
            ' the edit, and nothing is written to the sheet.
            checkpass = (drv(11) = 1) Or (drv(11) = 2) Or (drv(11) = 0)
            If checkpass = True Then
            Else
                MsgBox("Value should be 0,1 or 2.")
                drv.CancelEdit()
                Exit Sub

            End If

            If conClientt.State = ConnectionState.Open Then
                conClientt.Close()
            End If


            conClientt.Open()
            ' Rows are matched on studentid and qpcode together. Flag 2 clears remarks, flag 1
            ' stores the status text from column 10, such as "Already Available at Server", and
            ' flag 0 leaves remarks as they are.
            If drv(11) = 2 Then
                sqlClientt = New System.Data.OleDb.OleDbCommand("Update [Sheet1$]  set passrecord=?,remarks=null where studentid =?  and qpcode=?", conClientt)
                sqlClientt.Parameters.AddWithValue("?", drv(11) & "")
                sqlClientt.Parameters.AddWithValue("?", drv(0) & "")
                sqlClientt.Parameters.AddWithValue("?", drv(1) & "")

            ElseIf drv(11) = 1 Then

                sqlClientt = New System.Data.OleDb.OleDbCommand("Update [Sheet1$]  set passrecord=?,remarks=? where studentid =?  and qpcode=?", conClientt)
                sqlClientt.Parameters.AddWithValue("?", drv(11) & "")
                sqlClientt.Parameters.AddWithValue("?", drv(10) & "")
                sqlClientt.Parameters.AddWithValue("?", drv(0) & "")
                sqlClientt.Parameters.AddWithValue("?", drv(1) & "")
            ElseIf drv(11) = 0 Then
                sqlClientt = New System.Data.OleDb.OleDbCommand("Update [Sheet1$]  set passrecord=? where studentid =?  and qpcode=?", conClientt)
                sqlClientt.Parameters.AddWithValue("?", drv(11) & "")
                sqlClientt.Parameters.AddWithValue("?", drv(0) & "")
                sqlClientt.Parameters.AddWithValue("?", drv(1) & "")
            End If

            daClientt.SelectCommand = sqlClientt
            dsclientx.Clear()
            Dim dsclientb As DataTable = New DataTable()
            daClientt.Fill(dsclientb)
            daClientt.Fill(dsclientx, "b1")

            conClientt.Close()

        End If

    End Sub


    ''' <summary>
    ''' Stores the row's studentid as a cell edit ends. RowEditEnding then uses pitem1 as the old
    ''' studentid to match in the sheet.
    ''' </summary>
    Private Sub datagridView1_CellEditEnding(ByVal sender As System.Object, ByVal e As Microsoft.Windows.Controls.DataGridCellEditEndingEventArgs) Handles datagridView1.CellEditEnding
        Dim drv As DataRowView = datagridView1.SelectedItem
        pitem1 = drv.Item(0).ToString

    End Sub
    ''' <summary>
    ''' Loads rows from Sheet1 into datagridView1 and copies them into table a1 of dsclientx. Which
    ''' rows are loaded depends on the code. Codes 1 to 3 show passrecord 0 rows limited by the
    ''' invalid lists. Code 4 shows rows flagged 0 or 2. Code 0 looks first for ans225 rows. Only
    ''' the first test reads err, and the later ones read ERROR_CODE, which every shown call passes
    ''' as err.
    ''' </summary>
    Private Sub show_dg1(ByVal err)

        If err = 1 Or err = 2 Or err = 3 Then
            If conClientt.State = ConnectionState.Open Then
                conClientt.Close()
            End If
            conClientt.Open()
            If enos_invalid <> "" And qpcodes_invalid <> "" Then
                sqlClientt = New System.Data.OleDb.OleDbCommand("Select  * from [Sheet1$] where [passrecord]=0 and (studentid in (" & enos_invalid & ") or qpcode in (" & qpcodes_invalid & "))", conClientt)

            ElseIf enos_invalid <> "" And qpcodes_invalid = "" Then
                sqlClientt = New System.Data.OleDb.OleDbCommand("Select  * from [Sheet1$] where [passrecord]=0 and studentid in (" & enos_invalid & ")", conClientt)

            ElseIf enos_invalid = "" And qpcodes_invalid <> "" Then
                sqlClientt = New System.Data.OleDb.OleDbCommand("Select  * from [Sheet1$] where [passrecord]=0 and qpcode in (" & qpcodes_invalid & ")", conClientt)

            ElseIf enos_invalid = "" And qpcodes_invalid = "" Then
                sqlClientt = New System.Data.OleDb.OleDbCommand("Select  * from [Sheet1$] where [passrecord]=0 ", conClientt)

            End If

            daClientt.SelectCommand = sqlClientt
            dsclientx.Clear()
            dsClientt.Clear()

            Dim dsclientb As DataTable = New DataTable()
            daClientt.Fill(dsclientb)
            daClientt.Fill(dsclientx, "a1")
            ' Errors while binding are swallowed, so the grid and Label1 can keep their old
            ' contents.
            Try

                datagridView1.ItemsSource = dsclientb.DefaultView
                Label1.Content = "Displayig " & dsclientb.Rows.Count & " records."

            Catch ex As Exception
            End Try

        ElseIf ERROR_CODE = 4 Then

            If conClientt.State = ConnectionState.Open Then
                conClientt.Close()
            End If
            conClientt.Open()
            ' This is the same filter step 8 uses to read the workbook, so the rows whose flags
            ' the user edits here are the ones step 8 re-reads.
            sqlClientt = New System.Data.OleDb.OleDbCommand("Select  * from [Sheet1$] where [passrecord]=0  or [passrecord]=2", conClientt)

            daClientt.SelectCommand = sqlClientt
            dsclientx.Clear()
            dsClientt.Clear()

            Dim dsclientb As DataTable = New DataTable()
            daClientt.Fill(dsclientb)
            daClientt.Fill(dsclientx, "a1")
            Try

                datagridView1.ItemsSource = dsclientb.DefaultView
                Label1.Content = "Displayig " & dsclientb.Rows.Count & " records."

            Catch ex As Exception
            End Try

        ElseIf ERROR_CODE = 0 Then
            If conClientt.State = ConnectionState.Open Then
                conClientt.Close()
            End If
            conClientt.Open()
            Try

                ' Rows whose ans225 holds R decide reg_data. If any exist, reg_data is 99 and the
                ' grid shows just those rows. Otherwise reg_data is 0 and every passrecord 0 row
                ' is shown. Step 5 passes reg_data to the worker.
                sqlClientt = New System.Data.OleDb.OleDbCommand("Select  * from [Sheet1$] where [passrecord]=0 and [ans225]='R'", conClientt)

                daClientt.SelectCommand = sqlClientt
                dsclientx.Clear()
                dsClientt.Clear()

                Dim dsclientb As DataTable = New DataTable()
                daClientt.Fill(dsclientb)


                If dsclientb.Rows.Count > 0 Then
                    reg_data = 99
                Else

                    reg_data = 0

                    If conClientt.State = ConnectionState.Open Then
                        conClientt.Close()
                    End If
                    conClientt.Open()


                    sqlClientt = New System.Data.OleDb.OleDbCommand("Select  * from [Sheet1$] where [passrecord]=0 ", conClientt)

                    daClientt.SelectCommand = sqlClientt
                    dsclientx.Clear()
                    dsClientt.Clear()

                    dsclientb = New DataTable()
                    daClientt.Fill(dsclientb)


                End If
                daClientt.Fill(dsclientx, "a1")
                datagridView1.ItemsSource = dsclientb.DefaultView
                Label1.Content = "Containing " & dsclientb.Rows.Count & " records. If Passrecord column is 1, it will not be countable."


                Dim strlist As New List(Of String)
                Dim ii As Integer = 0

                For Each Row As DataRow In dsclientb.Rows
                    strlist.Add(Row(0))

                Next

                For Each s As String In strlist

                Next

            Catch ex As Exception
                ' A type mismatch in either criterion sends control to 202. That retry compares
                ' passrecord with the string '0' and drops the ans225 test. Any other error is
                ' only shown.
                If InStr(ex.ToString, "Data type mismatch in criteria expression.") > 0 Then

                    GoTo 202
                Else
                    MsgBox(ex.Message)
                End If

            End Try
            ' Skips the retry after a normal run or after an error that was not a mismatch.
            GoTo 303

202:
            Try
                ' On this path reg_data is not set, so it keeps its previous value, and errors are
                ' ignored.
                sqlClientt = New System.Data.OleDb.OleDbCommand("Select  * from [Sheet1$] where [passrecord]='0'", conClientt)

                daClientt.SelectCommand = sqlClientt
                dsclientx.Clear()
                dsClientt.Clear()

                Dim dsclientb As DataTable = New DataTable()
                daClientt.Fill(dsclientb)
                daClientt.Fill(dsclientx, "a1")
                datagridView1.ItemsSource = dsclientb.DefaultView
                Label1.Content = "Containing " & dsclientb.Rows.Count & " records. If Passrecord column is 1, it will not be countable."

            Catch ex As Exception

            End Try

303:

        End If


    End Sub

    ''' <summary>
    ''' Starts the validation chain at the pending check. With evalstatus 2, the first completion
    ''' runs that branch of bw_RunWorkerCompleted, which chains on through the later steps. Steps 0
    ''' and 1 are not rerun.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles Button2.Click
        evalstatus = 2
        ' err_in and err_out both start from the current ERROR_CODE.
        err_in = ERROR_CODE
        err_out = ERROR_CODE

        ' Resets the labels of the checks about to run. checkMOv and checkEVa keep their previous
        ' text.
        checkPEn.Content = "Already Pending validation - Not Done"
        checkENo.Content = "StudentID validation - Not Done"
        checkQP.Content = "QPCode validation - Not Done"
        checkDUp.Content = "Duplicate Validation - Not Done"
        checkBAt.Content = "Batch Association validation - Not Done"
        checkMS.Content = "Marking scheme validation - Not Done"
        checkCA.Content = "Correct Answers validation - Not Done"
        checkCC.Content = "Concept Code validation - Not Done"
        checkALr.Content = "Already Uploaded validation - Not Done"
        qpa = Trim(tqpcode.Text)

        bw = New BackgroundWorker()
        bw.WorkerSupportsCancellation = True
        bw.WorkerReportsProgress = True
        busybar2.IsBusy = True

        ' A single selected centre gives selcentre from its first two characters, and Substring
        ' throws if the entry is shorter than that. Any other selection falls back to
        ' defaultsccode.
        If clcentres.SelectedItems.Count = 1 Then
            selcentre = clcentres.SelectedItems(0).ToString.Substring(0, 2)
        Else
            selcentre = defaultsccode
        End If


        bw.RunWorkerAsync()
    End Sub

End Class
