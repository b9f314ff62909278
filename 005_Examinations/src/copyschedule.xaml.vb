' Handles two actions for copying an exam schedule. When the question paper code box loses focus,
' a stored procedure reports what already exists for that code under the current user and shared
' code, and the answer is shown as a message. When the copy button is clicked, the code and centre
' are checked, the exam database is probed, and it is searched for a schedule for that centre and
' code. Only if none is found does the copy procedure run with the date, times and other form
' values. The two handlers share nothing beyond the form fields and connection settings they read.
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient


Partial Public Class c
    ''' <summary>
    ''' Runs only for non-blank input. The procedure's scalar result is a string of digits where "0"
    ''' stands for the schedule and 1, 2 and 3 add marking scheme, correct answers and concept
    ''' codes, so "013" means schedule, marking scheme and concept codes.
    ''' </summary>
    Private Sub tqpcode_LostFocus(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles tqpcode.LostFocus
        If Trim(tqpcode.Text) <> "" Then
            Dim conn = New SqlConnection(CN3)
            Dim cmd = New SqlCommand()

            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "qpcode_status"

            Dim param1 = New SqlParameter("@userid", SqlDbType.VarChar)
            cmd.Parameters.Add(param1)
            param1.Value = defaultuser

            Dim param2 = New SqlParameter("@shared", SqlDbType.VarChar)
            cmd.Parameters.Add(param2)
            param2.Value = defaultsccode

            Dim param3 = New SqlParameter("@qpcode", SqlDbType.VarChar)
            cmd.Parameters.Add(param3)
            param3.Value = tqpcode.Text
            cmd.Connection = conn
            conn.Open()


            Dim reader As Object
            reader = cmd.ExecuteScalar()
            conn.Close()


            ' A result that matches none of these cases shows no message at all.
            Select Case reader
                Case ""
                    MsgBox("No such Qpcode exists or you don't have the permission")
                Case "0"
                    MsgBox("Only Schedule available.")

                Case "01"
                    MsgBox("Schedule and marking scheme available.")
                Case "02"
                    MsgBox("Schedule and correct answers available.")
                Case "03"
                    MsgBox("Schedule and concept codes available.")
                Case "012"
                    MsgBox("Schedule, marking scheme and correct answers available.")
                Case "013"
                    MsgBox("Schedule, markingscheme and concept codes available.")
                Case "023"
                    MsgBox("Schedule, correct answers and concept codes available.")
                Case "0123"
                    MsgBox("Schedule, marking scheme, correct answers and concept codes available.")


            End Select
        End If
    End Sub
    Private Sub Copyschedule_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles Copyschedule.Click
        ' Only the trimmed length is checked, not that the characters are digits, so "AB1234"
        ' passes while " 12345 " fails with a length of 5.
        If Trim(tqpcode.Text).Length <> 6 Then
            MsgBox("Please enter 6 digit qpcode.")
            Exit Sub
        End If
        If Trim(ccode.Text) = "" Then
            MsgBox("Please select Centrecode.")
            Exit Sub

        End If
        Dim conntest As New SqlConnection(My.Settings.ExamDB)
        ' This open only tests that the exam database can be reached; on failure the handler
        ' reports it and stops before any query runs.
        Try
            conntest.Open()
        Catch ex As Exception
            MsgBox("Error in connection.")
            Exit Sub
        End Try

        ' The probe connection is closed and opened again, so the lookup below starts on a freshly
        ' opened connection.
        If conntest.State = ConnectionState.Open Then
            conntest.Close()

        End If

        conntest.Open()

        Dim dttest As New DataTable
        Dim datttest As SqlDataAdapter
        datttest = New SqlDataAdapter("SELECT * FROM testexampapersv where centrecode=@centrecode and qpcode =@qpcode ", conntest)
        datttest.SelectCommand.CommandType = CommandType.Text
        datttest.SelectCommand.Parameters.AddWithValue("@centrecode", ccode.Text)
        datttest.SelectCommand.Parameters.AddWithValue("@qpcode", tqpcode.Text)

        datttest.Fill(dttest)
        conntest.Close()
        ' A matching row for this centre and code blocks the copy, and the user is sent to edit
        ' the existing schedule instead.
        If dttest.Rows.Count = 0 Then
        Else
            MsgBox("Schedule already existing, If you want to change, Go to Edit Schedule.")
            Exit Sub
        End If


        ' The copy runs through the CN3 connection, not the ExamDB setting used for the existence
        ' check above.
        Dim conn = New SqlConnection(CN3)
        Dim cmd As New SqlCommand
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "copy_schedule"

        Dim param1 = New SqlParameter("@testdate", SqlDbType.SmallDateTime)
        cmd.Parameters.Add(param1)
        ' The date is sent as "yyyy-MM-dd" text and each time as "HH:mm" text, so 2:30 PM becomes
        ' "14:30" and any seconds are dropped.
        param1.Value = Convert.ToDateTime(testdate.Value).ToString("yyyy-MM-dd")

        Dim param2 = New SqlParameter("@teststart", SqlDbType.SmallDateTime)
        cmd.Parameters.Add(param2)
        param2.Value = Convert.ToDateTime(starttime.Value).ToString("HH:mm")

        Dim param3 = New SqlParameter("@testend", SqlDbType.SmallDateTime)
        cmd.Parameters.Add(param3)
        param3.Value = Convert.ToDateTime(endtime.Value).ToString("HH:mm")

        Dim param4 = New SqlParameter("@batchlot", SqlDbType.VarChar)
        cmd.Parameters.Add(param4)
        param4.Value = tblot1.Text


        Dim param5 = New SqlParameter("@venue", SqlDbType.VarChar)
        cmd.Parameters.Add(param5)
        param5.Value = cvenue.Text

        Dim param6 = New SqlParameter("@examincharge", SqlDbType.VarChar)
        cmd.Parameters.Add(param6)
        param6.Value = cincharge.Text


        Dim param7 = New SqlParameter("@remarkt", SqlDbType.VarChar)
        cmd.Parameters.Add(param7)
        param7.Value = Tremark1.Text

        Dim param8 = New SqlParameter("@schedule_creator", SqlDbType.VarChar)
        cmd.Parameters.Add(param8)
        param8.Value = defaultuser

        Dim param11 = New SqlParameter("@qpcode", SqlDbType.VarChar)
        cmd.Parameters.Add(param11)
        param11.Value = tqpcode.Text

        Dim param12 = New SqlParameter("@centrecode", SqlDbType.VarChar)
        cmd.Parameters.Add(param12)
        param12.Value = ccode.Text
        cmd.Connection = conn
        ' This open lies outside the Try, so a connection failure here is not reported by the
        ' message below.
        conn.Open()
        Dim reader As Object
        Try
            ' The scalar result is never read. Success is assumed whenever no exception is thrown,
            ' and any exception shows the error message instead.
            reader = cmd.ExecuteScalar()
            MsgBox("Test schedule copied.")

        Catch ex As Exception
            MsgBox("Error in copying the schedule.")

        End Try

        conn.Close()



    End Sub

    ''' <summary>
    ''' The Loaded handler is empty, so nothing is prepared when the form loads.
    ''' </summary>
    Private Sub Copyschedule1_Loaded(sender As Object, e As System.Windows.RoutedEventArgs) Handles Me.Loaded

    End Sub
End Class
