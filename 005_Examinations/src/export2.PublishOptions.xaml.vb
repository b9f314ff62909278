' Runs the post-examination database steps for one question paper, typed in tqpcode, against the
' database behind CN3. Each checkbox's Checked handler calls one stored procedure: marking
' absentees, finalising evaluation, publishing the test summary, publishing concept detail, or
' queuing a mail request; publish() runs spexam_publish1 once per batch. The handlers share
' form-level state: centre (set by clcentres_LostFocus), defaultuser, defaultsccode and batchcode.
' Every call opens its own connection, runs with a long timeout, reports the outcome in a message
' box and closes the connection, so no step shares a connection or transaction with another.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Runtime.InteropServices.Marshal
Imports Crystaldecisions.CrystalReports.Engine
Imports Crystaldecisions.ReportSource
Imports Crystaldecisions.Shared
Imports System.Windows.Threading
Imports System.Windows.Input
Imports System.Net.Mail
Partial Public Class export2
    Inherits System.Windows.Window

    ''' <summary>
    ''' Runs spexam_publish1 once for each batch, passing that batch and the tqpcode text. The list
    ''' of batches is the selected items of clbatch if there are any, otherwise every item in it.
    ''' </summary>
    Private Function publish() As Integer
        
        ' Selection decides the scope: with 2 of 5 batches selected the procedure runs twice, and
        ' with none selected it runs five times.
        If clbatch.SelectedItems.Count > 0 Then
            For Each batch As Object In clbatch.SelectedItems
                Dim sqlconn As SqlConnection
                Dim sqlcommand As SqlCommand

                ' A fresh connection per batch means each call commits or fails on its own;
                ' batches done before a failure are not undone.
                sqlconn = New SqlConnection(CN3)
                sqlcommand = New SqlCommand


                sqlcommand.CommandType = CommandType.StoredProcedure
                sqlcommand.CommandText = "spexam_publish1"

                Dim paramConString1 As SqlParameter = New SqlParameter("@bcodes", SqlDbType.NVarChar)
                sqlcommand.Parameters.Add(paramConString1)
                ' The list item is passed as it is, and the NVarChar parameter carries its value
                ' to the procedure.
                paramConString1.Value = batch

                Dim paramConString2 As SqlParameter = New SqlParameter("@qpcodes", SqlDbType.NVarChar)
                sqlcommand.Parameters.Add(paramConString2)
                paramConString2.Value = tqpcode.Text
                sqlcommand.Connection = sqlconn
                Try
                    sqlconn.Open()
                    ' CommandTimeout is in seconds, so a single batch may run for up to 5000
                    ' seconds before the call fails.
                    sqlcommand.CommandTimeout = 5000
                    sqlcommand.ExecuteNonQuery()

                Catch ex As Exception
                    MsgBox("Error in connection. Please check the network connection or try again.")
                    sqlconn.Close()
                    ' Leaving on the first failure skips every remaining batch and shows one
                    ' generic message, whatever the real cause of the exception was.
                    Exit Function
                End Try
                sqlconn.Close()

            Next
        Else
            ' This branch repeats the per-batch call above, but over every item because nothing is
            ' selected.
            For Each batch As Object In clbatch.Items
                Dim sqlconn As SqlConnection
                Dim sqlcommand As SqlCommand

                sqlconn = New SqlConnection(CN3)
                sqlcommand = New SqlCommand


                sqlcommand.CommandType = CommandType.StoredProcedure
                sqlcommand.CommandText = "spexam_publish1"

                Dim paramConString1 As SqlParameter = New SqlParameter("@bcodes", SqlDbType.NVarChar)
                sqlcommand.Parameters.Add(paramConString1)
                paramConString1.Value = batch

                Dim paramConString2 As SqlParameter = New SqlParameter("@qpcodes", SqlDbType.NVarChar)
                sqlcommand.Parameters.Add(paramConString2)
                paramConString2.Value = tqpcode.Text
                sqlcommand.Connection = sqlconn
                Try
                    sqlconn.Open()
                    sqlcommand.CommandTimeout = 5000
                    sqlcommand.ExecuteNonQuery()

                Catch ex As Exception
                    MsgBox("Error in connection. Please check the network connection or try again.")
                    sqlconn.Close()
                    Exit Function
                End Try
                sqlconn.Close()

            Next
        End If
    End Function

    ''' <summary>
    ''' Runs mark_absentee2 for the current centre and question paper, recording defaultuser as the
    ''' response creator.
    ''' </summary>
    Private Sub CheckAbs_Checked(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles CheckAbs.Checked
        If CheckAbs.IsChecked = True Then
            Dim sqlconn As SqlConnection
            Dim sqlcommand As SqlCommand
            sqlconn = New SqlConnection(CN3)
            sqlcommand = New SqlCommand

            sqlcommand.CommandType = CommandType.StoredProcedure
            sqlcommand.CommandText = "mark_absentee2"

            Dim paramConString0 As SqlParameter = New SqlParameter("@centrecode", SqlDbType.NVarChar)
            sqlcommand.Parameters.Add(paramConString0)
            paramConString0.Value = centre

            Dim paramConString1 As SqlParameter = New SqlParameter("@qpcode", SqlDbType.NVarChar)
            sqlcommand.Parameters.Add(paramConString1)
            paramConString1.Value = tqpcode.Text

            Dim paramConString2 As SqlParameter = New SqlParameter("@response_creator", SqlDbType.NVarChar)
            sqlcommand.Parameters.Add(paramConString2)
            paramConString2.Value = defaultuser

            sqlcommand.Connection = sqlconn
            Try
                sqlconn.Open()
                sqlcommand.CommandTimeout = 5000
                sqlcommand.ExecuteNonQuery()
                ' The completion message appears only if ExecuteNonQuery returns without throwing.
                MsgBox("Evaluating Absentees is completed.")

            Catch ex As Exception
                ' Any exception, including an error raised inside the procedure, is reported as a
                ' connection problem.
                MsgBox("Error in connection. Please check the network connection or try again.")
                sqlconn.Close()
                Exit Sub
            End Try
            sqlconn.Close()
        End If
    End Sub

    ''' <summary>
    ''' Gates on the paper's code and asks for confirmation. It then reads the paper type from
    ''' fn_subj_obj; for subjective papers it runs subject_evaluation on every matching marks row,
    ''' and in both cases it ends by running finalise3 and showing its scalar result.
    ''' </summary>
    Private Sub CheckPerf_Checked(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles CheckPerf.Checked
        If CheckPerf.IsChecked = True Then

            ' Only codes starting with "08" are restricted: for example "081234" with
            ' defaultsccode "05" shows the message and stops, while "051234" passes whatever
            ' defaultsccode is.
            If Trim(tqpcode.Text).StartsWith("08", StringComparison.Ordinal) Then
                If defaultsccode = "08" Then
                Else
                    MsgBox("You can not Finalise this, Please request National Academics Team to finalise.")
                    Exit Sub
                End If
            End If

            Dim asubject As String = ""
            ' Answering No leaves before any database work is done.
            Dim result1 As MsgBoxResult = MsgBox("Perform this action only after evaluating all the SETs with Key changes (if any). After doing this the data will goto Student domain. This is a time consuming process. Please wait for completion message. Do you want to do it now?", MsgBoxStyle.YesNo)
            If result1 = MsgBoxResult.No Then
                Exit Sub
            End If

            Dim sqlconn1 As SqlConnection
            sqlconn1 = New SqlConnection(CN3)
            Try
                sqlconn1.Open()
            Catch ex As Exception
                MsgBox("Error in connection. Please check the network connection or try again.")
                Exit Sub
            End Try


            Dim tablees As New DataTable
            Dim sqladaptersub = New Data.SqlClient.SqlDataAdapter
            ' Codes shorter than six characters after trimming stop here, since every Substring(0,
            ' 6) below would throw on them.
            If Trim(tqpcode.Text).Length >= 6 Then
                Dim s As String = Trim(tqpcode.Text).Substring(0, 6)
            Else
                MsgBox("Error in Qpcode Length.")
                sqlconn1.Close()
                Exit Sub
            End If

            ' The paper type is looked up by the first six characters of the code, so "0812345" is
            ' looked up as "081234".
            sqladaptersub = New Data.SqlClient.SqlDataAdapter("SELECT * FROM fn_subj_obj (@qpcode)", sqlconn1)
            sqladaptersub.SelectCommand.CommandType = CommandType.Text
            sqladaptersub.SelectCommand.Parameters.Add("@qpcode", SqlDbType.NVarChar).Value = Trim(tqpcode.Text).Substring(0, 6)
            sqladaptersub.Fill(tablees)
            sqlconn1.Close()

            Dim asubject1 As String = ""
            ' Only the first column of the last row is kept; with no rows asubject stays empty and
            ' the subjective branch is skipped.
            For Each dr As DataRow In tablees.Rows
                asubject = dr.Item(0).ToString
            Next

            ' The match ignores case and looks anywhere in the value, so "Subjective" or
            ' "SUBJECTIVE PAPER" both enter the evaluation branch; any other value goes straight
            ' to finalise3.
            If InStr(UCase(asubject), "SUBJECTIVE") > 0 Then
                Dim qpcode_sub As Object
                ' Because length was already checked above, both branches give the six-character
                ' prefix, for example "0812345" becomes "081234" and "081234" stays as it is.
                If Trim(tqpcode.Text).Length > 6 Then
                    qpcode_sub = Trim(tqpcode.Text).Substring(0, 6)
                ElseIf Trim(tqpcode.Text).Length = 6 Then
                    qpcode_sub = Trim(tqpcode.Text)
                Else
                    MsgBox("Error in Qpcode.")
                    Exit Sub
                End If

                ' lastslno is 7 unless fn_conceptcodes returns at least one row for the prefix, in
                ' which case it is 0; this value is passed as @concode for every marks row.
                Dim lastslno As Integer = 7

                Dim sqlconn11 As SqlConnection
                sqlconn11 = New SqlConnection(CN3)
                Try
                    sqlconn11.Open()
                Catch ex As Exception
                    MsgBox("Error in connection. Please check the network connection or try again.")
                    Exit Sub
                End Try

                Dim tablees1 As New DataTable

                Dim sqladaptersub1 = New Data.SqlClient.SqlDataAdapter
                sqladaptersub1 = New Data.SqlClient.SqlDataAdapter("SELECT * FROM fn_conceptcodes (@qpcode)", sqlconn11)
                sqladaptersub1.SelectCommand.CommandType = CommandType.Text
                sqladaptersub1.SelectCommand.Parameters.Add("@qpcode", SqlDbType.NVarChar).Value = qpcode_sub
                sqladaptersub1.Fill(tablees1)
                If tablees1.Rows.Count > 0 Then
                    lastslno = 0
                End If
                sqlconn11.Close()

                Dim sqlconn111 As SqlConnection
                sqlconn111 = New SqlConnection(CN3)
                Try
                    sqlconn111.Open()
                Catch ex As Exception
                    MsgBox("Error in connection. Please check the network connection or try again.")
                    Exit Sub
                End Try
                Dim tablees11 As New DataTable
                Dim sqladaptersub11 = New Data.SqlClient.SqlDataAdapter
                ' The LIKE with a trailing '%' matches every marks row whose qpcode starts with
                ' the prefix, so all sets or variants of the paper are evaluated.
                sqladaptersub11 = New Data.SqlClient.SqlDataAdapter("SELECT slno FROM marks where qpcode like @qpcode + '%'", sqlconn111)
                sqladaptersub11.SelectCommand.CommandType = CommandType.Text
                sqladaptersub11.SelectCommand.Parameters.Add("@qpcode", SqlDbType.NVarChar).Value = qpcode_sub
                sqladaptersub11.Fill(tablees11)
                sqlconn111.Close()
                ' One subject_evaluation call per slno, each on its own connection with a
                ' 50000-second timeout, so a paper with many rows makes many sequential round
                ' trips.
                For Each dr1 As DataRow In tablees11.Rows
                    Dim sqlconn2 As SqlConnection
                    Dim sqlcommand1 As SqlCommand
                    sqlconn2 = New SqlConnection(CN3)
                    sqlcommand1 = New SqlCommand
                    sqlcommand1.CommandType = CommandType.StoredProcedure
                    sqlcommand1.CommandText = "subject_evaluation"
                    Dim Param1 As SqlParameter
                    Param1 = New SqlParameter("@slno", SqlDbType.VarChar)
                    sqlcommand1.Parameters.Add(Param1)
                    Param1.Value = dr1.Item(0).ToString

                    Dim Param2 As SqlParameter
                    Param2 = New SqlParameter("@concode", SqlDbType.VarChar)
                    sqlcommand1.Parameters.Add(Param2)
                    Param2.Value = lastslno

                    Try
                        sqlcommand1.Connection = sqlconn2
                        sqlcommand1.CommandTimeout = 50000
                        sqlconn2.Open()
                        sqlcommand1.ExecuteNonQuery()
                    Catch ex As Exception
                        ' On failure the full exception text is shown and the handler stops; rows
                        ' already evaluated stay evaluated and finalise3 is not run.
                        MsgBox(ex.ToString)
                        sqlconn2.Close()
                        ' Restores the arrow cursor before leaving on the error path.
                        Cursor = Cursors.Arrow
                        Exit Sub
                    End Try

                    sqlconn2.Close()
                Next
                sqlconn1.Close()
                ' subjective_entry is set to 0 only after every row has been evaluated; the error
                ' exit above leaves it unchanged.
                subjective_entry = 0
            End If

            Dim sqlconn As SqlConnection
            Dim sqlcommand As SqlCommand

            sqlconn = New SqlConnection(CN3)
            sqlcommand = New SqlCommand


            sqlcommand.CommandType = CommandType.StoredProcedure
            ' finalise3 runs for both paper types, and for subjective papers only after all
            ' subject_evaluation calls have succeeded.
            sqlcommand.CommandText = "finalise3"

            Dim paramConStr0 As SqlParameter = New SqlParameter("@centrecode", SqlDbType.NVarChar)
            sqlcommand.Parameters.Add(paramConStr0)
            paramConStr0.Value = centre

            Dim paramConString1 As SqlParameter = New SqlParameter("@qpcode", SqlDbType.NVarChar)
            sqlcommand.Parameters.Add(paramConString1)
            paramConString1.Value = tqpcode.Text
            sqlcommand.Connection = sqlconn
            Try
                sqlcommand.CommandTimeout = 50000
                sqlconn.Open()
                ' ExecuteScalar returns the first column of the first row the procedure produces,
                ' and that value is shown to the user as the outcome.
                Dim result = sqlcommand.ExecuteScalar()
                MsgBox(result)

            Catch ex As Exception
                MsgBox(ex.ToString)
                sqlconn.Close()
                Exit Sub
            End Try
            sqlconn.Close()
        Else
            ' This Else belongs to the outer IsChecked test, so the message appears only when the
            ' handler runs while the box is not True.
            MsgBox("Error in identifying Papertype.")
        End If
    End Sub

    ''' <summary>
    ''' Runs publish_qp for the current centre and paper, recording defaultuser as the response
    ''' creator, with a 5000-second timeout.
    ''' </summary>
    Private Sub CheckPublish_Checked(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles CheckPublish.Checked
        If CheckPublish.IsChecked = True Then
            Dim sqlconn As SqlConnection
            Dim sqlcommand As SqlCommand
            sqlconn = New SqlConnection(CN3)
            sqlcommand = New SqlCommand

            sqlcommand.CommandType = CommandType.StoredProcedure
            sqlcommand.CommandText = "publish_qp"

            Dim paramConStr00 As SqlParameter = New SqlParameter("@centrecode", SqlDbType.NVarChar)
            sqlcommand.Parameters.Add(paramConStr00)
            paramConStr00.Value = centre

            Dim paramConString1 As SqlParameter = New SqlParameter("@qpcode", SqlDbType.NVarChar)
            sqlcommand.Parameters.Add(paramConString1)
            paramConString1.Value = tqpcode.Text

            Dim paramConString2 As SqlParameter = New SqlParameter("@response_creator", SqlDbType.NVarChar)
            sqlcommand.Parameters.Add(paramConString2)
            paramConString2.Value = defaultuser

            sqlcommand.Connection = sqlconn
            Try
                sqlconn.Open()
                sqlcommand.CommandTimeout = 5000
                sqlcommand.ExecuteNonQuery()
                ' The completion message is shown only when the procedure returns without an
                ' exception.
                MsgBox("Publish test summary on web completed.")

            Catch ex As Exception
                MsgBox("Error in connection. Please check the network connection or try again.")
                sqlconn.Close()
                Exit Sub
            End Try
            sqlconn.Close()
        End If
    End Sub

    ''' <summary>
    ''' Runs insert_webtest with the same centre, paper and user values as publish_qp, but allows up
    ''' to 50000 seconds.
    ''' </summary>
    Private Sub CheckPublish1_Checked(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles CheckPublish1.Checked
        If CheckPublish1.IsChecked = True Then
            Dim sqlconn As SqlConnection
            Dim sqlcommand As SqlCommand
            sqlconn = New SqlConnection(CN3)
            sqlcommand = New SqlCommand

            sqlcommand.CommandType = CommandType.StoredProcedure
            sqlcommand.CommandText = "insert_webtest"
            Dim paramConStr000 As SqlParameter = New SqlParameter("@centrecode", SqlDbType.NVarChar)
            sqlcommand.Parameters.Add(paramConStr000)
            paramConStr000.Value = centre

            Dim paramConString1 As SqlParameter = New SqlParameter("@qpcode", SqlDbType.NVarChar)
            sqlcommand.Parameters.Add(paramConString1)
            paramConString1.Value = tqpcode.Text

            Dim paramConString2 As SqlParameter = New SqlParameter("@response_creator", SqlDbType.NVarChar)
            sqlcommand.Parameters.Add(paramConString2)
            paramConString2.Value = defaultuser
            sqlcommand.Connection = sqlconn
            Try
                sqlconn.Open()
                sqlcommand.CommandTimeout = 50000
                sqlcommand.ExecuteNonQuery()
                ' As in the other handlers, a failure of any kind is reported with the generic
                ' connection message.
                MsgBox("Publish concept detail on web completed.")

            Catch ex As Exception
                MsgBox("Error in connection. Please check the network connection or try again.")
                sqlconn.Close()
                Exit Sub
            End Try
            sqlconn.Close()
        End If
    End Sub

    ''' <summary>
    ''' Builds batchcode from the batch list and inserts one pending mail request through
    ''' insert_sendmailrequest; no mail is sent by this method itself.
    ''' </summary>
    Private Sub CheckBox1_Checked(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles CheckBox1.Checked
        If CheckBox1.IsChecked = True Then
            batchcode = ""
            

            ' Batch codes are joined with no separator: with nothing selected and items "A1" and
            ' "B2" the value is "A1B2"; a single selection uses that item alone.
            If clbatch.SelectedItems.Count = 0 Then
                batchcode = ""
                ' Each item is cast to String by the For Each, so a non-string item throws
                ' InvalidCastException here.
                For Each batch As String In clbatch.Items
                    batchcode = batchcode + batch
                Next
            ElseIf clbatch.SelectedItems.Count = 1 Then
                batchcode = clbatch.SelectedItem
            ElseIf clbatch.SelectedItems.Count > 1 Then
                batchcode = ""
                For Each batch As String In clbatch.SelectedItems
                    batchcode = batchcode + batch
                Next
            End If
            ' An empty list, or items that join to exactly "()", stops the request before any
            ' database call.
            If batchcode = "" Or batchcode = "()" Then
                MsgBox("Batch code is empty.")
                Exit Sub
            End If
            Dim sqlconn As SqlConnection
            Dim sqlcommand As SqlCommand
            sqlconn = New SqlConnection(CN3)
            sqlcommand = New SqlCommand

            sqlcommand.CommandType = CommandType.StoredProcedure
            sqlcommand.CommandText = "insert_sendmailrequest"

            Dim paramConString As SqlParameter = New SqlParameter("@centrecode", SqlDbType.VarChar)
            sqlcommand.Parameters.Add(paramConString)
            paramConString.Value = centre

            Dim paramConString0 As SqlParameter = New SqlParameter("@userid", SqlDbType.VarChar)
            sqlcommand.Parameters.Add(paramConString0)
            paramConString0.Value = defaultuser

            Dim paramConString1 As SqlParameter = New SqlParameter("@batchcode", SqlDbType.VarChar)
            sqlcommand.Parameters.Add(paramConString1)
            paramConString1.Value = batchcode

            Dim paramConString2 As SqlParameter = New SqlParameter("@qpcode", SqlDbType.VarChar)
            sqlcommand.Parameters.Add(paramConString2)
            paramConString2.Value = tqpcode.Text

            Dim paramConString3 As SqlParameter = New SqlParameter("@studentid", SqlDbType.VarChar)
            sqlcommand.Parameters.Add(paramConString3)
            ' The student id is sent as SQL NULL, so the request names no single student.
            paramConString3.Value = DBNull.Value

            Dim paramConString4 As SqlParameter = New SqlParameter("@pstatus", SqlDbType.VarChar)
            sqlcommand.Parameters.Add(paramConString4)
            ' Every request is inserted with the fixed status "Pending".
            paramConString4.Value = "Pending"

            Try

                sqlcommand.Connection = sqlconn
                sqlconn.Open()
                sqlcommand.ExecuteNonQuery()
                MsgBox("Mails will be send to the students/parents at 9PM.")
            Catch ex As Exception
                ' Unlike most handlers here, this one shows the full exception text rather than a
                ' generic message.
                MsgBox(ex.ToString)
                sqlconn.Close()
                Exit Sub
            End Try
            sqlconn.Close()
        End If
    End Sub

    ''' <summary>
    ''' Sets the shared centre value used by all the procedure calls on this window.
    ''' </summary>
    Private Sub clcentres_LostFocus(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles clcentres.LostFocus
        If clcentres.SelectedItems.Count = 1 Then

            ' With exactly one centre selected, centre is the first two characters of its text, so
            ' an item whose text starts "05" gives "05"; text shorter than two characters throws.
            centre = clcentres.SelectedItem.ToString.Substring(0, 2)
        Else
            ' With zero or several centres selected, centre falls back to defaultsccode.
            centre = defaultsccode
        End If
    End Sub

    ''' <summary>
    ''' Checking checkEVa runs no code.
    ''' </summary>
    Private Sub checkEVa_Checked(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles checkEVa.Checked

    End Sub

    
    ''' <summary>
    ''' Nothing is done when the window loads, so centre keeps its earlier value until clcentres
    ''' loses focus.
    ''' </summary>
    Private Sub Export_response2_Loaded_1(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles Me.Loaded

    End Sub
End Class
