' Lets a user load, edit, delete and re-evaluate the marking scheme rows for one question-paper
' code typed into Textbox1. Loading fills datagridView1 from EE_editmarkingscheme, and the grid's
' DataView is then the state the other handlers share: the two re-evaluate handlers read its rows
' back in order, send each to EE_updatemarking, and then call a re-evaluation routine for the
' six-character paper prefix. Each database call builds a SqlCommand with named parameters and
' passes it with a routine name to getedatap or getedatap5. Success or failure is judged only by
' the text in the first cell of the returned table.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports Crystaldecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Imports Microsoft.Windows
Imports System.Windows.Controls.Ribbon

Imports Microsoft.Windows.Controls
Imports System.Windows.Media.Animation
Imports System.Windows

Public Class Editmarkingscheme
    Dim cstart, cend, istart, iend, rowcnt, icount, pcount As Object
    Dim dtg As DataTable
    Dim dr As DataRow
    Dim keys(1) As DataColumn
    Dim status1 As Object = ""
    ''' <summary>
    ''' Loads the scheme rows for the typed code and binds them to the grid, so the save loops in
    ''' Reevaluate_Click and Button3_Click have rows to read.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As RoutedEventArgs) Handles Button1.Click
        ' The trimmed code must be exactly 8 characters, matching the XXyyyy.N shape, for example
        ' "AB1234.5".
        If Trim(Textbox1.Text).Length <> 8 Then
            MsgBox("The qpcode should be entered in XXyyyy.N format")
            Return
        End If
        Dim dt As New DataTable
        Dim cmd As New SqlCommand
        Dim param(1) As SqlParameter
        param(0) = New SqlParameter("@qpc", Textbox1.Text)
        param(0).Direction = ParameterDirection.Input
        param(0).DbType = DbType.String
        cmd.Parameters.Add(param(0))

        ' defaultuser is split on hyphens and only the part before the first one is sent, so
        ' "abc-xyz" becomes "abc"; with no hyphen the whole string is used.
        Dim ss As String() = (defaultuser.ToString()).Split(New Char(0) {"-"c})
        param(1) = New SqlParameter("@user", Trim(ss(0)))
        param(1).Direction = ParameterDirection.Input
        param(1).DbType = DbType.String
        cmd.Parameters.Add(param(1))
        dt = getedatap("EE_editmarkingscheme", cmd)
        datagridView1.ItemsSource = dt.DefaultView
        Me.label3.Text = dt.Rows.Count.ToString + " records found."


        ' Column 0 feeds @mid in the save loops, so it is locked against edits, and adding or
        ' deleting grid rows is blocked so the rows stay those returned by the load.
        datagridView1.Columns(0).IsReadOnly = True
        datagridView1.CanUserAddRows = False
        datagridView1.CanUserDeleteRows = False
        ' Deletion is only enabled once a code has been looked up.
        Button2.IsEnabled = True
    End Sub

    ''' <summary>
    ''' Saves every grid row in order and then runs the EE_reevaluate or EE_reevaluate08 routine for
    ''' the paper prefix.
    ''' </summary>
    Private Sub Reevaluate_Click(sender As Object, e As RoutedEventArgs) Handles Reevaluate.Click
        ' At least 6 characters are needed because the prefix taken below is Substring(0, 6).
        If Trim(Textbox1.Text).Length < 6 Then
            MsgBox("The qpcode should be entered in XXyyyy.N format")
            Return
        End If
        Dim cnt As Short
        Dim values As IEnumerable = datagridView1.ItemsSource

        ' With an empty grid the upper bound is -1 and the loop body never runs. The row count
        ' must fit in a Short for the CShort conversion.
        For cnt = 0 To CShort(datagridView1.Items.Count - 1)
            Dim s As DataRowView = CType(datagridView1.Items(cnt), DataRowView)
            Dim dt As New DataTable
            Dim cmd As New SqlCommand
            Dim param(7) As SqlParameter

            param(0) = New SqlParameter("@mid", SqlDbType.VarChar)
            cmd.Parameters.Add(param(0))
            ' An empty first column is sent as DBNull rather than as an empty string.
            If s(0).ToString = "" Then
                param(0).Value = System.DBNull.Value
            Else
                param(0).Value = s(0).ToString
            End If

            param(1) = New SqlParameter("@qpcode", SqlDbType.VarChar)
            cmd.Parameters.Add(param(1))
            param(1).Value = s(1).ToString

            param(2) = New SqlParameter("@fromqn", SqlDbType.VarChar)
            cmd.Parameters.Add(param(2))
            param(2).Value = s(2).ToString

            param(3) = New SqlParameter("@toqn", SqlDbType.VarChar)
            cmd.Parameters.Add(param(3))
            param(3).Value = s(3).ToString

            param(4) = New SqlParameter("@correctmarks", SqlDbType.VarChar)
            cmd.Parameters.Add(param(4))
            param(4).Value = s(4).ToString

            param(5) = New SqlParameter("@wrongmarks", SqlDbType.VarChar)
            cmd.Parameters.Add(param(5))
            param(5).Value = s(5).ToString

            param(6) = New SqlParameter("@group1", SqlDbType.VarChar)
            cmd.Parameters.Add(param(6))
            param(6).Value = s(6).ToString

            param(7) = New SqlParameter("@marking_edit_flag", SqlDbType.VarChar)
            cmd.Parameters.Add(param(7))
            Dim ss As String() = (defaultuser.ToString()).Split(New Char(0) {"-"c})

            ' The edit flag is the user part of defaultuser, a hyphen, then the current time in
            ' yyyy-MM-dd HH:mm form.
            param(7).Value = ss(0) + "-" + Now.ToString("yyyy-MM-dd HH:mm")

            dt = getedatap("EE_updatemarking", cmd)
            If dt.Rows.Count > 0 Then
                ' Any first-cell text containing "Error", or an empty result, stops the loop at
                ' that row. Rows before it have already been sent, and control still goes on to
                ' the re-evaluation call below.
                If InStr(dt.Rows(0)(0).ToString, "Error") > 0 Then
                    MsgBox("Error in updating.")

                    Exit For
                Else
                    Me.label3.Text = "Saved " + CStr(datagridView1.Items.Count) + " records. Re-evaluation started."
                End If
            Else
                MsgBox("Error in updating.")

                Exit For
            End If

        Next

        Dim param1(1) As SqlParameter
        Dim dt1 As New DataTable
        Dim cmd1 As New SqlCommand
        param1(0) = New SqlParameter("@qpr", SqlDbType.VarChar, 10)
        cmd1.Parameters.Add(param1(0))
        ' Only the first six characters of the trimmed code are sent, so "AB1234.5" gives
        ' "AB1234".
        param1(0).Value = Trim(Textbox1.Text).ToString.Substring(0, 6)
        param1(1) = New SqlParameter("@user", SqlDbType.VarChar, 50)
        cmd1.Parameters.Add(param1(1))

        Dim ss1 As String() = (defaultuser).Split(New Char(0) {"-"c})

        param1(1).Value = ss1(0)

        ' Both the default school code and the first two characters of the paper code must be "08"
        ' to pick the 08 routine; "081234.1" gives "08". And evaluates both sides, and the earlier
        ' length check keeps the substring in range.
        If defaultsccode = "08" And Trim(Textbox1.Text).ToString.Substring(0, 2) = "08" Then
            dt1 = Examinations.getedatap5("EE_reevaluate08", cmd1)
        Else
            dt1 = Examinations.getedatap5("EE_reevaluate", cmd1)
        End If

        If dt1.Rows.Count > 0 Then

            ' The first cell is checked for "P1" before "Error". Any other text is shown as the
            ' number of students re-evaluated.
            If InStr(dt1.Rows(0)(0).ToString, "P1") > 0 Then
                MsgBox("Re-evaluation Success and Publish on web will take some time.")
            ElseIf InStr(dt1.Rows(0)(0).ToString, "Error") > 0 Then
                MsgBox("Error in Re-evaluation.")
            Else
                Me.label3.Text = "Re-evaluation completed for " + dt1.Rows(0)(0).ToString + " students."
            End If
        Else
            MsgBox("Error in Re-evaluation.")

        End If

    End Sub

    ''' <summary>
    ''' Deletes the marking scheme for the trimmed code, but only after the user types yes in any
    ''' letter case.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As RoutedEventArgs) Handles Button2.Click
        Dim response As String

        response = InputBox("Are you sure to delete this marking scheme. Type  (yes/no)", "Confirmation")
        ' UCase makes "yes", "Yes" and "YES" all confirm; any other reply, including an empty one
        ' from Cancel, does nothing.
        If UCase(response) = "YES" Then
            Dim dt As New DataTable
            Dim cmd As New SqlCommand
            Dim param(0) As SqlParameter
            param(0) = New SqlParameter("@qpc", SqlDbType.VarChar)
            cmd.Parameters.Add(param(0))
            param(0).Value = Trim(Textbox1.Text)
            ' The returned table is fetched, and nothing is shown to the user whatever it holds.
            dt = Examinations.getedatap("EE_deletems", cmd)

            If dt.Rows.Count > 0 Then

            End If

        End If
    End Sub

    Private Sub Editmarkingschme1_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded

    End Sub

    ''' <summary>
    ''' Runs the same row-by-row save as Reevaluate_Click, then calls the P-suffixed re-evaluation
    ''' routines instead.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As RoutedEventArgs) Handles Button3.Click
        If Trim(Textbox1.Text).Length < 6 Then
            MsgBox("The qpcode should be entered in XXyyyy.N format")
            Return
        End If
        Dim cnt As Short
        Dim values As IEnumerable = datagridView1.ItemsSource

        For cnt = 0 To CShort(datagridView1.Items.Count - 1)
            Dim s As DataRowView = CType(datagridView1.Items(cnt), DataRowView)
            Dim dt As New DataTable
            Dim cmd As New SqlCommand
            Dim param(7) As SqlParameter

            param(0) = New SqlParameter("@mid", SqlDbType.VarChar)
            cmd.Parameters.Add(param(0))
            If s(0).ToString = "" Then
                param(0).Value = System.DBNull.Value
            Else
                param(0).Value = s(0).ToString
            End If

            param(1) = New SqlParameter("@qpcode", SqlDbType.VarChar)
            cmd.Parameters.Add(param(1))
            param(1).Value = s(1).ToString

            param(2) = New SqlParameter("@fromqn", SqlDbType.VarChar)
            cmd.Parameters.Add(param(2))
            param(2).Value = s(2).ToString

            param(3) = New SqlParameter("@toqn", SqlDbType.VarChar)
            cmd.Parameters.Add(param(3))
            param(3).Value = s(3).ToString

            param(4) = New SqlParameter("@correctmarks", SqlDbType.VarChar)
            cmd.Parameters.Add(param(4))
            param(4).Value = s(4).ToString

            param(5) = New SqlParameter("@wrongmarks", SqlDbType.VarChar)
            cmd.Parameters.Add(param(5))
            param(5).Value = s(5).ToString

            param(6) = New SqlParameter("@group1", SqlDbType.VarChar)
            cmd.Parameters.Add(param(6))
            param(6).Value = s(6).ToString

            param(7) = New SqlParameter("@marking_edit_flag", SqlDbType.VarChar)
            cmd.Parameters.Add(param(7))
            Dim ss As String() = (defaultuser.ToString()).Split(New Char(0) {"-"c})

            param(7).Value = ss(0) + "-" + Now.ToString("yyyy-MM-dd HH:mm")

            dt = getedatap("EE_updatemarking", cmd)
            If dt.Rows.Count > 0 Then
                If InStr(dt.Rows(0)(0).ToString, "Error") > 0 Then
                    MsgBox("Error in updating.")

                    Exit For
                Else
                    Me.label3.Text = "Saved " + CStr(datagridView1.Items.Count) + " records. Re-evaluation started."
                End If
            Else
                MsgBox("Error in updating.")

                Exit For
            End If
        Next

        Dim param1(1) As SqlParameter
        Dim dt1 As New DataTable
        Dim cmd1 As New SqlCommand
        param1(0) = New SqlParameter("@qpr", SqlDbType.VarChar, 10)
        cmd1.Parameters.Add(param1(0))
        param1(0).Value = Trim(Textbox1.Text).ToString.Substring(0, 6)
        param1(1) = New SqlParameter("@user", SqlDbType.VarChar, 50)
        cmd1.Parameters.Add(param1(1))

        Dim ss1 As String() = (defaultuser).Split(New Char(0) {"-"c})

        ' The user part is trimmed here, so "abc -xyz" is sent as "abc".
        param1(1).Value = Trim(ss1(0))

        ' Same 08 selection rule as in Reevaluate_Click, choosing between EE_reevaluate08P and
        ' EE_reevaluateP.
        If defaultsccode = "08" And Trim(Textbox1.Text).ToString.Substring(0, 2) = "08" Then
            dt1 = Examinations.getedatap5("EE_reevaluate08P", cmd1)
        Else
            dt1 = Examinations.getedatap5("EE_reevaluateP", cmd1)
        End If

        If dt1.Rows.Count > 0 Then

            ' The result cell is read with the same precedence as in Reevaluate_Click: "P1" first,
            ' then "Error", otherwise a student count.
            If InStr(dt1.Rows(0)(0).ToString, "P1") > 0 Then
                MsgBox("Re-evaluation Success and Publish on web will take some time.")
            ElseIf InStr(dt1.Rows(0)(0).ToString, "Error") > 0 Then
                MsgBox("Error in Re-evaluation.")
            Else
                Me.label3.Text = "Re-evaluation completed for " + dt1.Rows(0)(0).ToString + " students."
            End If
        Else
            MsgBox("Error in Re-evaluation.")

        End If


    End Sub

End Class
