' Lets a user load a question paper by code, page through its sections and edit a two-column value
' per question. Data flows between handlers in this order. Button2 fetches the section list into
' dtg and binds the first grid. Button1 and Button3 move icount through those sections and rebind
' the grid to each section's question range. Each committed row edit is written back at once and
' sets editnow, which Button4 requires before it asks for a re-evaluation.
Imports System.Windows.Forms
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient
Class Editconcept
    ''' <summary>
    ''' Section rows for the loaded paper; the navigation buttons read columns group1, fromqn and
    ''' toqn from each row.
    ''' </summary>
    Dim dtg As DataTable
    Dim cstart, cend As Object
    ''' <summary>
    ''' rowcnt holds the number of section rows in dtg, and is 0 when there are none.
    ''' </summary>
    Dim istart, iend, rowcnt As Object
    ''' <summary>
    ''' icount is the zero-based index of the section shown in dtg, so it stays within 0 to rowcnt -
    ''' 1 whenever rowcnt &gt; 0.
    ''' </summary>
    Dim icount, pcount As Object
    Dim dte As DataTable
    Dim dae As SqlDataAdapter
    Dim cbse As New SqlCommandBuilder
    ''' <summary>
    ''' Set by any committed row edit and cleared on each load, so re-evaluation runs only after
    ''' something changed since the last load.
    ''' </summary>
    Dim editnow As Boolean
    ''' <summary>
    ''' The paper code the grid was loaded with; row edits use it rather than the live textbox text,
    ''' so retyping the code without reloading still updates the displayed paper.
    ''' </summary>
    Dim shownqp As String
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles Button2.Click
        ' The length is taken after trimming, so for example "ab1234.5" (8 characters) passes,
        ' while the untrimmed text is what gets passed on below.
        If (Trim(Textbox1.Text).Length <> 8) Then
            MsgBox("Please enter the Question Papercode in xxyyyy.z format.")
        Else
            editnow = False
            shownqp = Textbox1.Text
            Dim dt As New DataTable
            Dim cmd As New SqlCommand
            Dim param1 As New SqlParameter("@qpc", Textbox1.Text)
            param1.Direction = ParameterDirection.Input
            param1.DbType = DbType.String
            cmd.Parameters.Add(param1)
            ' Loads the section list for the paper, and navigation later indexes into it.
            dtg = getedatap("EE_gettempcorrect", cmd)
            If (dtg.Rows.Count > 0) Then
                rowcnt = dtg.Rows.Count
            Else
                rowcnt = 0
            End If
            icount = 0
            Dim dt1 As New DataTable
            Dim cmd1 As New SqlCommand
            Dim param11(1) As SqlParameter, t() As String
            param11(0) = New SqlParameter("@qpc", Textbox1.Text)
            param11(0).Direction = ParameterDirection.Input
            param11(0).DbType = DbType.String
            cmd1.Parameters.Add(param11(0))
            ' Only the part of the current user string before the first "-" is sent, trimmed.
            t = defaultuser.ToString().Split("-")
            param11(1) = New SqlParameter("@user", Trim(t(0)))
            param11(1).Direction = ParameterDirection.Input
            param11(1).DbType = DbType.String
            cmd1.Parameters.Add(param11(1))
            ' The header is only set when at least one section exists, since row 0 would not exist
            ' otherwise.
            If rowcnt > 0 Then
                Groupbox1.Header = dtg.Rows(icount).Item("group1").ToString
            End If
            ' The initial grid comes from a per-user query over the whole paper, not from a
            ' section range as in Button1 and Button3.
            dt1 = getedatap("EE_editconcept", cmd1)
            DatagridView1.ItemsSource = dt1.DefaultView
            DatagridView1.CanUserAddRows = False
            DatagridView1.CanUserDeleteRows = False
        End If
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles Button1.Click
        ' Moves back one section. With rowcnt = 3, only icount 1 or 2 can step back, and with no
        ' sections (rowcnt = 0) the test fails and the message shows.
        If icount > 0 And icount <= rowcnt - 1 Then
            icount = icount - 1
            shownqp = Textbox1.Text
            Groupbox1.Header = dtg.Rows(icount).Item("group1").ToString
            Dim dt As New DataTable
            Dim cmd As New SqlCommand
            Dim param1(2) As SqlParameter
            param1(0) = New SqlParameter("@qpc", Textbox1.Text)
            param1(0).Direction = ParameterDirection.Input
            param1(0).DbType = DbType.String
            cmd.Parameters.Add(param1(0))
            ' The range bounds come from the newly selected section row, so the decrement has to
            ' happen first.
            param1(1) = New SqlParameter("@f", dtg.Rows(icount).Item("fromqn"))
            param1(1).Direction = ParameterDirection.Input
            param1(1).DbType = DbType.String
            cmd.Parameters.Add(param1(1))
            param1(2) = New SqlParameter("@t", dtg.Rows(icount).Item("toqn"))
            param1(2).Direction = ParameterDirection.Input
            param1(2).DbType = DbType.String
            cmd.Parameters.Add(param1(2))
            dt = getedatap("EE_editconcept1", cmd)
            DatagridView1.ItemsSource = dt.DefaultView
            DatagridView1.CanUserAddRows = False
            DatagridView1.CanUserDeleteRows = False
        Else
            MsgBox("Already in first section.")
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles Button3.Click
        ' Moves forward one section. With rowcnt = 3, icount 0 goes to 1 and 1 goes to 2, while at
        ' 2 (or with rowcnt 0, where 0 < -1 fails) the message shows.
        If (icount >= 0 And icount < rowcnt - 1) Then
            icount = icount + 1
            shownqp = Textbox1.Text
            Groupbox1.Header = dtg.Rows(icount).Item("group1").ToString
            Dim dt As New DataTable
            Dim cmd As New SqlCommand
            Dim param1(2) As SqlParameter
            param1(0) = New SqlParameter("@qpc", Textbox1.Text)
            param1(0).Direction = ParameterDirection.Input
            param1(0).DbType = DbType.String
            cmd.Parameters.Add(param1(0))
            param1(1) = New SqlParameter("@f", dtg.Rows(icount).Item("fromqn"))
            param1(1).Direction = ParameterDirection.Input
            param1(1).DbType = DbType.String
            cmd.Parameters.Add(param1(1))
            param1(2) = New SqlParameter("@t", dtg.Rows(icount).Item("toqn"))
            param1(2).Direction = ParameterDirection.Input
            param1(2).DbType = DbType.String
            cmd.Parameters.Add(param1(2))
            dt = getedatap("EE_editconcept1", cmd)
            DatagridView1.ItemsSource = dt.DefaultView
            DatagridView1.CanUserAddRows = False
            DatagridView1.CanUserDeleteRows = False
        Else
            MsgBox("Already in final section.")
        End If

    End Sub
    Private Sub DatagridView1_RowEditEnding(ByVal sender As Object, ByVal e As Microsoft.Windows.Controls.DataGridRowEditEndingEventArgs) Handles DatagridView1.RowEditEnding
        ' Cancelled edits send nothing and leave editnow unchanged.
        If e.EditAction = Microsoft.Windows.Controls.DataGridEditAction.Cancel Then
            Exit Sub
        End If
        editnow = True
        Dim dr As DataRowView
        ' The selected item is taken as the row being committed. Column 0 is sent as the question
        ' number and column 1 as the new value.
        dr = CType(DatagridView1.SelectedItem, DataRowView)
        Dim dt As New DataTable
        Dim cmd As New SqlCommand
        Dim param1(2) As SqlParameter
        param1(0) = New SqlParameter("@qpcode", shownqp)
        param1(0).Direction = ParameterDirection.Input
        param1(0).DbType = DbType.String
        cmd.Parameters.Add(param1(0))
        param1(1) = New SqlParameter("@qno", dr.Item(0).ToString)
        param1(1).Direction = ParameterDirection.Input
        param1(1).DbType = DbType.String
        cmd.Parameters.Add(param1(1))
        param1(2) = New SqlParameter("@val", dr.Item(1).ToString)
        param1(2).Direction = ParameterDirection.Input
        param1(2).DbType = DbType.String
        cmd.Parameters.Add(param1(2))
        dt = getedatap("EE_updateCO", cmd)
        ' Failure is reported if the procedure returns no rows or if its first cell contains
        ' "Error", and any other result is accepted silently.
        If dt.Rows.Count > 0 Then
            If InStr(dt.Rows(0).Item(0).ToString, "Error") > 0 Then
                MsgBox("Error in updating.")
            End If
        Else
            MsgBox("Error in updating.")
        End If
    End Sub
    Private Sub DatagridView1_SelectionChanged(ByVal sender As System.Object, ByVal e As System.Windows.Controls.SelectionChangedEventArgs) Handles DatagridView1.SelectionChanged
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles Button4.Click
        ' Does nothing until an edit has been committed since the last load.
        If editnow Then
            Dim dt As New DataTable
            Dim cmd As New SqlCommand
            Dim param1(0) As SqlParameter
            param1(0) = New SqlParameter("@qpc", SqlDbType.VarChar)
            cmd.Parameters.Add(param1(0))
            param1(0).Value = Trim(Textbox1.Text)
            dt = getedatap("EE_reevaluate", cmd)
            If dt.Rows.Count > 0 Then
                If InStr(dt.Rows(0).Item(0).ToString, "Error") > 0 Then
                    MsgBox("Error in Re-evaluation.")
                Else
                    ' On success the first cell of the result is shown as the number of students
                    ' re-evaluated.
                    MsgBox("Re-evaluation completed for " & dt.Rows(0).Item(0).ToString & " students.")
                End If
            Else
                MsgBox("Error in Re-evaluation.")
            End If

        End If

    End Sub
End Class
