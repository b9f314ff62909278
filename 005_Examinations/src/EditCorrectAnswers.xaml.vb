' Loads the correct answers for a question paper code, lets the user page through its sections,
' sends edited answers back one row at a time, and starts re-evaluation. Show (Button2) fetches
' the section list into dtg, fills the grid and stores the code in shownqpc. Button1 and Button3
' move icount through dtg and reload the grid for that section's question range. Row edits are
' sent back through RowEditEnding. Paging and updates read dtg, rowcnt, icount and shownqpc, which
' only Show sets, so Show must run first; Button4 and Button5 read the textbox directly.
#Region "Imports"
Imports System.Data
Imports System.Data.SqlClient
Imports System.Windows
Imports Microsoft.Windows.Controls
Imports System.Windows.Documents
Imports System.Windows.Forms
#End Region

Public Class Editcorrectanswers

#Region "Declarations"
    ''' <summary>
    ''' Section rows from EE_gettempcorrect; each row is read for group1 (the group box header) and
    ''' for fromqn and toqn (the question range sent when paging).
    ''' </summary>
    Dim dtg As DataTable
    Dim cstart, cend As Object
    Dim istart, iend As Object
    ''' <summary>
    ''' Number of rows in dtg, or 0 when there are none; it sets the upper bound for paging.
    ''' </summary>
    Dim rowcnt As Object
    ''' <summary>
    ''' Zero-based index into dtg of the section on screen. It is held as Object, so comparisons and
    ''' arithmetic on it are late-bound.
    ''' </summary>
    Dim icount As Object
    Dim pcount As Object
    Dim dte As DataTable
    Dim dae As SqlDataAdapter
    Dim cbse As New SqlCommandBuilder
    ''' <summary>
    ''' Reset to False on each Show and set to True on each committed row edit.
    ''' </summary>
    Dim editnow As Object
    ''' <summary>
    ''' Code captured at Show time, so paging and row updates keep using it even if Textbox1 is
    ''' changed afterwards.
    ''' </summary>
    Dim shownqpc As String
#End Region


#Region "Show"
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles Button2.Click
        ' Requires exactly 8 characters after trimming, as in "AB1234.5". The parameters below are
        ' built from the untrimmed text.
        If Not Trim(Textbox1.Text).Length = 8 Then
            MsgBox("The qpcode should be entered in XXyyyy.N format")
            Exit Sub
        End If
        editnow = False
        shownqpc = Textbox1.Text
        Dim dt As New DataTable
        Dim cmd As SqlCommand

        Dim sparam0 As SqlParameter
        cmd = New SqlCommand

        'First get the group1 and fromto
        sparam0 = New SqlParameter("@qpc", Textbox1.Text)
        sparam0.Direction = ParameterDirection.Input
        sparam0.DbType = DbType.String
        cmd.Parameters.Add(sparam0)
        ' Section list for the code; rowcnt and icount are reset from it, so every Show restarts
        ' at the first section.
        dtg = getedatap("EE_gettempcorrect", cmd)
        If dtg.Rows.Count > 0 Then
            rowcnt = dtg.Rows.Count
        Else
            rowcnt = 0
        End If
        icount = 0
        Dim dt1 As New DataTable
        Dim cmd1 As SqlCommand
        Dim sparam(1) As SqlParameter
        Dim mystring() As String
        cmd1 = New SqlCommand
        sparam(0) = New SqlParameter("@qpc", Textbox1.Text)
        sparam(0).Direction = ParameterDirection.Input
        sparam(0).DbType = DbType.String
        cmd1.Parameters.Add(sparam(0))
        ' The user parameter is the trimmed text before the first hyphen of defaultuser.
        mystring = defaultuser.ToString.Split("-")
        sparam(1) = New SqlParameter("@user", Trim(mystring(0)))
        sparam(1).Direction = ParameterDirection.Input
        sparam(1).DbType = DbType.String
        cmd1.Parameters.Add(sparam(1))
        ' The guard avoids reading dtg.Rows(0) when the code has no sections.
        If rowcnt > 0 Then
            Groupbox1.Header = dtg.Rows(icount)("group1").ToString
        End If
        ' The first grid comes from EE_editcorrectanswer, keyed by code and user rather than by a
        ' section range. Only paging switches to EE_editcorrectanswer1.
        dt1 = getedatap("EE_editcorrectanswer", cmd1)
        DatagridView1.ItemsSource = dt1.DefaultView
        ' Adding and deleting are blocked, so RowEditEnding only ever sees edits to rows returned
        ' by the query.
        DatagridView1.CanUserAddRows = False
        DatagridView1.CanUserDeleteRows = False
        ' If the first cell of the result contains "creator", paging and both re-evaluation
        ' buttons are disabled, but the returned grid is still shown.
        If dt1.Rows.Count > 0 AndAlso InStr(dt1.Rows(0).Item(0).ToString, "creator") > 0 Then
            Button1.IsEnabled = False
            Button3.IsEnabled = False
            Button4.IsEnabled = False
            Button5.IsEnabled = False
        Else
            Button1.IsEnabled = True
            Button3.IsEnabled = True
            Button4.IsEnabled = True
            Button5.IsEnabled = True
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles Button1.Click
        ' With rowcnt = 3 and icount = 1, icount becomes 0 and section 0 loads. At icount = 0 the
        ' message is shown instead.
        If icount > 0 And icount <= rowcnt - 1 Then
            icount = icount - 1
            Groupbox1.Header = dtg.Rows(icount)("group1").ToString
            Dim dt11 As New DataTable
            Dim cmd11 As SqlCommand
            Dim sparam(2) As SqlParameter
            cmd11 = New SqlCommand
            sparam(0) = New SqlParameter("@qpc", shownqpc)
            sparam(0).Direction = ParameterDirection.Input
            sparam(0).DbType = DbType.String
            cmd11.Parameters.Add(sparam(0))
            ' The section's fromqn and toqn bound the questions that EE_editcorrectanswer1
            ' returns.
            sparam(1) = New SqlParameter("@f", dtg.Rows(icount)("fromqn"))
            sparam(1).Direction = ParameterDirection.Input
            sparam(1).DbType = DbType.String
            cmd11.Parameters.Add(sparam(1))
            sparam(2) = New SqlParameter("@t", dtg.Rows(icount)("toqn"))
            sparam(2).Direction = ParameterDirection.Input
            sparam(2).DbType = DbType.String
            cmd11.Parameters.Add(sparam(2))
            dt11 = getedatap("EE_editcorrectanswer1", cmd11)
            DatagridView1.ItemsSource = dt11.DefaultView
            DatagridView1.CanUserAddRows = False
            DatagridView1.CanUserDeleteRows = False
        Else
            MsgBox("Already in first section.")
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles Button3.Click
        ' With rowcnt = 3 and icount = 1, icount becomes 2; at icount = 2 the message appears.
        ' With rowcnt = 0 the bound is -1, so it never advances.
        If icount >= 0 And icount < rowcnt - 1 Then
            icount = icount + 1
            Groupbox1.Header = dtg.Rows(icount)("group1").ToString
            Dim dt11 As New DataTable
            Dim cmd11 As SqlCommand
            Dim sparam(2) As SqlParameter
            cmd11 = New SqlCommand
            sparam(0) = New SqlParameter("@qpc", shownqpc)
            sparam(0).Direction = ParameterDirection.Input
            sparam(0).DbType = DbType.String
            cmd11.Parameters.Add(sparam(0))
            sparam(1) = New SqlParameter("@f", dtg.Rows(icount)("fromqn"))
            sparam(1).Direction = ParameterDirection.Input
            sparam(1).DbType = DbType.String
            cmd11.Parameters.Add(sparam(1))
            sparam(2) = New SqlParameter("@t", dtg.Rows(icount)("toqn"))
            sparam(2).Direction = ParameterDirection.Input
            sparam(2).DbType = DbType.String
            cmd11.Parameters.Add(sparam(2))
            dt11 = getedatap("EE_editcorrectanswer1", cmd11)
            DatagridView1.ItemsSource = dt11.DefaultView
            DatagridView1.CanUserAddRows = False
            DatagridView1.CanUserDeleteRows = False
        Else
            MsgBox("Already in final section.")
        End If
    End Sub

    Private Sub DatagridView1_CellEditEnding(ByVal sender As Object, ByVal e As Microsoft.Windows.Controls.DataGridCellEditEndingEventArgs) Handles DatagridView1.CellEditEnding

    End Sub


#End Region

#Region "Update"

    Private Sub DatagridView1_RowEditEnding(ByVal sender As Object, ByVal e As Microsoft.Windows.Controls.DataGridRowEditEndingEventArgs) Handles DatagridView1.RowEditEnding
        ' Cancelled row edits are not sent to the database.
        If e.EditAction = Microsoft.Windows.Controls.DataGridEditAction.Cancel Then
            Exit Sub
        End If
        editnow = True
        ' The selected item is taken as the edited row. Column 0 is sent as the question number
        ' and column 1 as the new answer, both as strings.
        Dim mydrv As DataRowView = CType(DatagridView1.SelectedItem, DataRowView)
        Dim dt1 As New DataTable
        Dim cmd1 As SqlCommand
        Dim sparam(2) As SqlParameter
        cmd1 = New SqlCommand
        sparam(0) = New SqlParameter("@qpcode", shownqpc)
        sparam(0).Direction = ParameterDirection.Input
        sparam(0).DbType = DbType.String
        cmd1.Parameters.Add(sparam(0))
        sparam(1) = New SqlParameter("@qno", mydrv(0).ToString)
        sparam(1).Direction = ParameterDirection.Input
        sparam(1).DbType = DbType.String
        cmd1.Parameters.Add(sparam(1))
        sparam(2) = New SqlParameter("@val", mydrv(1).ToString)
        sparam(2).Direction = ParameterDirection.Input
        sparam(2).DbType = DbType.String
        cmd1.Parameters.Add(sparam(2))
        dt1 = getedatap("EE_updateCA", cmd1)
        ' A failure is reported when no row comes back or when the first cell contains "Error";
        ' any other reply is treated as success without a message.
        If dt1.Rows.Count > 0 Then
            If InStr(dt1.Rows(0).Item(0).ToString, "Error") > 0 Then
                MsgBox("Error in updating.")
            End If
        Else
            MsgBox("Error in updating.")
        End If

    End Sub


#End Region

#Region "RoundsOff"
    Private Sub DatagridView1_SelectionChanged(ByVal sender As Object, ByVal e As System.Windows.Controls.SelectionChangedEventArgs) Handles DatagridView1.SelectionChanged

    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles Button4.Click
        ' At least 6 characters are needed for Substring(0, 6). For "AB1234.5" the procedure
        ' receives "AB1234".
        If Trim(Textbox1.Text).Length < 6 Then
            MsgBox("The qpcode should be entered in XXyyyy.N format")
            Exit Sub
        End If
        Dim dt As New DataTable
        Dim cmd As SqlCommand

        Dim sparam0(1) As SqlParameter
        cmd = New SqlCommand
        sparam0(0) = New SqlParameter("@qpr", SqlDbType.VarChar, 10)
        cmd.Parameters.Add(sparam0(0))
        sparam0(0).Value = Trim(Textbox1.Text).ToString.Substring(0, 6)
        sparam0(1) = New SqlParameter("@user", SqlDbType.VarChar, 50)
        cmd.Parameters.Add(sparam0(1))
        Dim mystring() As String
        mystring = defaultuser.Split("-")
        sparam0(1).Value = mystring(0)
        ' Both tests are evaluated, because And does not short-circuit. The 08 procedure runs only
        ' when defaultsccode is "08" and the code also starts with "08".
        If defaultsccode = "08" And Trim(Textbox1.Text).ToString.Substring(0, 2) = "08" Then
            dt = getedatap5("EE_reevaluate08", cmd)
        Else
            dt = getedatap5("[EE_reevaluate]", cmd)
        End If
        ' The first cell is checked for "P1" first, then for "Error"; any other value is shown as
        ' the number of students re-evaluated. No rows returned is also reported as an error.
        If dt.Rows.Count > 0 Then
            If InStr(dt.Rows(0).Item(0).ToString, "P1") > 0 Then
                MsgBox("Re-evaluation Success and Publish on web will take some time.")
            ElseIf InStr(dt.Rows(0).Item(0).ToString, "Error") > 0 Then
                MsgBox("Error in Re-evaluation.")
            Else
                MsgBox("Re-evaluation completed for " & dt.Rows(0).Item(0).ToString & " students.")
            End If
        Else
            MsgBox("Error in Re-evaluation.")
        End If
    End Sub
    ''' <summary>
    ''' Same flow as Button4, but it calls the P-suffixed procedures and trims the user part before
    ''' sending it.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles Button5.Click
        If Trim(Textbox1.Text).Length < 6 Then
            MsgBox("The qpcode should be entered in XXyyyy.N format")
            Exit Sub
        End If
        Dim dt As New DataTable
        Dim cmd As SqlCommand

        Dim sparam0(1) As SqlParameter
        cmd = New SqlCommand
        sparam0(0) = New SqlParameter("@qpr", SqlDbType.VarChar, 10)
        cmd.Parameters.Add(sparam0(0))
        sparam0(0).Value = Trim(Textbox1.Text).ToString.Substring(0, 6)
        sparam0(1) = New SqlParameter("@user", SqlDbType.VarChar, 50)
        cmd.Parameters.Add(sparam0(1))
        Dim mystring() As String
        mystring = defaultuser.Split("-")
        sparam0(1).Value = Trim(mystring(0))
        If defaultsccode = "08" And Trim(Textbox1.Text).ToString.Substring(0, 2) = "08" Then
            dt = getedatap5("EE_reevaluate08P", cmd)
        Else
            dt = getedatap5("[EE_reevaluateP]", cmd)
        End If
        If dt.Rows.Count > 0 Then
            If InStr(dt.Rows(0).Item(0).ToString, "P1") > 0 Then
                MsgBox("Re-evaluation Success and Publish on web will take some time.")
            ElseIf InStr(dt.Rows(0).Item(0).ToString, "Error") > 0 Then
                MsgBox("Error in Re-evaluation.")
            Else
                MsgBox("Re-evaluation completed for " & dt.Rows(0).Item(0).ToString & " students.")
            End If
        Else
            MsgBox("Error in Re-evaluation.")
        End If
    End Sub

#End Region

End Class
