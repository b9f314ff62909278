' Lets a user enter a concept code for each question of a question paper, one section at a time.
' Button2 reads the paper's sections from fn_correctview1 and, when conceptcodes has no rows for
' that paper, seeds them through insert_concept. It then shows the first section's questions from
' fn_conceptview in the grid. Button1 and Button3 step back and forward through the same section
' table using the shared index icount and the count rowcnt. Each finished row edit is checked
' against the section header and fn_concepts, then saved through update_concept. The navigation
' buttons use dtg and rowcnt set by Button2, so Button2 must run first for a paper code.
Imports System.Data.SqlClient
Imports DBClass
Partial Public Class concept_input
    ''' <summary>
    ''' Section rows (group1, fromqn, toqn) for the current paper code, read again by the Previous
    ''' and Next buttons.
    ''' </summary>
    Dim dtg As DataTable
    Dim cstart, cend, istart, iend As Object
    ''' <summary>
    ''' rowcnt is the number of sections in dtg and icount the index of the one shown, kept between
    ''' 0 and rowcnt - 1 while sections are loaded; both are late-bound Objects.
    ''' </summary>
    Dim rowcnt, icount, pcount As Object
    ''' <summary>
    ''' Table and adapter behind the grid's current section; RowEditEnding reuses them for its code
    ''' lookup, after which they no longer refer to the table the grid shows.
    ''' </summary>
    Dim dte As DataTable
    Dim dae As SqlDataAdapter
    Dim cbse As New SqlCommandBuilder
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles Button2.Click
        Dim scn As New SqlConnection(CN3)
        Try : scn.Open()
        Catch ex As Exception
            MsgBox("Error in connection.") : Exit Sub
        End Try
        Dim dag = New SqlDataAdapter
        dtg = New DataTable()
        ' fn_correctview1 returns one row per section of the paper; no rows is taken to mean no
        ' marking scheme has been entered.
        dag = New SqlDataAdapter("SELECT * FROM fn_correctview1(@qpcode)", scn)
        dag.SelectCommand.CommandType = CommandType.Text
        dag.SelectCommand.Parameters.AddWithValue("@qpcode", Trim(Textbox1.Text))
        dag.Fill(dtg)
        rowcnt = dtg.Rows.Count
        If dtg.Rows.Count > 0 Then
            Dim dtq As DataTable
            Dim daq As SqlDataAdapter
            dtq = New DataTable()
            daq = New SqlDataAdapter()
            daq = New SqlDataAdapter("SELECT * FROM conceptcodes where qpcode=@qpcode", scn)
            daq.SelectCommand.CommandType = CommandType.Text
            daq.SelectCommand.Parameters.AddWithValue("@qpcode", Trim(Textbox1.Text))
            daq.Fill(dtq)
            ' Leaves before loading the grid when concept rows already exist, so insert_concept
            ' runs only once per QP code; the earlier code's section and paging are cleared so
            ' Previous, Next and edits do not act on it under this code.
            If dtq.Rows.Count > 0 Then
                MsgBox("Concept code for this test already existing.")
                icount = 0 : rowcnt = 0 : datagrid1.ItemsSource = Nothing
                scn.Close()
                Exit Sub
            Else
                ' Seeds concept rows on a separate connection, reached only when conceptcodes has
                ' no row for this paper code.
                Dim con2 As New SqlConnection(CN3)
                Dim con2cmd As New SqlCommand
                con2cmd.CommandType = CommandType.StoredProcedure
                con2cmd.CommandText = "insert_concept"
                Dim qpcode As New SqlParameter("@qpcode", SqlDbType.VarChar)
                con2cmd.Parameters.Add(qpcode)
                qpcode.Value = Trim(Textbox1.Text)
                con2cmd.Connection = con2
                Try : con2.Open()
                Catch ex As Exception
                    scn.Close() : MsgBox("Error in connection. Please check the network connection or try again.") : Exit Sub
                End Try
                Dim retina As Integer = con2cmd.ExecuteNonQuery()
                con2.Close()
            End If

            icount = 0
            Groupbox1.Header = (dtg.Rows(icount).Item("group1").ToString)
            ' Val turns the bounds into numbers, so fromqn "11" and toqn "20" give cstart 11 and
            ' cend 20, and the query reads fn_conceptview(@qpcode,'11','20'); text Val cannot read
            ' becomes 0.
            cstart = (Val(dtg.Rows(icount).Item("fromqn").ToString))
            cend = (Val(dtg.Rows(icount).Item("toqn").ToString))
            Dim dce As Object
            dce = "SELECT Qpcode,Qno,cons FROM fn_conceptview (@qpcode,'" & cstart & "','" & cend & "')order by qno"
            dte = New DataTable()
            dae = New SqlDataAdapter(dce, scn)
            dae.SelectCommand.CommandType = CommandType.Text
            dae.SelectCommand.Parameters.AddWithValue("@qpcode", Trim(Textbox1.Text))
            cbse = New SqlCommandBuilder(dae)
            dae.Fill(dte)
            datagrid1.ItemsSource = dte.DefaultView
            ' Column 0 holds Qpcode from the select list; hiding it leaves Qno and cons, which
            ' RowEditEnding reads as item 1 and item 2.
            datagrid1.Columns(0).Visibility = Visibility.Hidden

        Else
            MsgBox("Please enter marking scheme first.")
            ' rowcnt is 0 here; the earlier code's section and paging are cleared as above.
            icount = 0 : datagrid1.ItemsSource = Nothing

        End If
        scn.Close()
    End Sub

    Private Sub concept_input1_Loaded(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles concept_input1.Loaded
        Dim dtc = New DataTable()

        ' getcentres supplies the table for the centres list; no query in this class uses the
        ' chosen centre.
        dtc = getcentres()
        clcentres.Items.Clear()
        clcentres.ItemsSource = dtc.DefaultView
        ' Blocking new rows means edits can only change rows loaded from fn_conceptview.
        datagrid1.CanUserAddRows = False
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles Button1.Click
        ' Previous reloads the grid exactly as Button2 does, with icount one lower; at index 0 it
        ' only shows a message.
        If icount > 0 Then
            Dim scn As New SqlConnection(CN3)
            Try : scn.Open()
            Catch ex As Exception
                MsgBox("Error in connection.") : Exit Sub
            End Try
            icount = icount - 1
            Groupbox1.Header = (dtg.Rows(icount).Item("group1").ToString)
            cstart = (Val(dtg.Rows(icount).Item("fromqn").ToString))
            cend = (Val(dtg.Rows(icount).Item("toqn").ToString))
            Dim dce As Object
            dce = "SELECT Qpcode,Qno,cons FROM fn_conceptview (@qpcode,'" & cstart & "','" & cend & "')order by qno"
            dte = New DataTable()
            dae = New SqlDataAdapter(dce, scn)
            dae.SelectCommand.CommandType = CommandType.Text
            dae.SelectCommand.Parameters.AddWithValue("@qpcode", Trim(Textbox1.Text))
            cbse = New SqlCommandBuilder(dae)
            dae.Fill(dte)
            datagrid1.ItemsSource = dte.DefaultView
            datagrid1.Columns(0).Visibility = Visibility.Hidden
            scn.Close()
        Else
            MsgBox("Already in first section.")
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles Button3.Click
        ' With three sections, rowcnt is 3, so Next moves from index 0 to 1 and from 1 to 2, and
        ' refuses at 2.
        If icount < (rowcnt - 1) Then
            Dim scn As New SqlConnection(CN3)
            Try : scn.Open()
            Catch ex As Exception
                MsgBox("Error in connection.") : Exit Sub
            End Try
            icount = icount + 1
            Groupbox1.Header = (dtg.Rows(icount).Item("group1").ToString)
            cstart = (Val(dtg.Rows(icount).Item("fromqn").ToString))
            cend = (Val(dtg.Rows(icount).Item("toqn").ToString))
            Dim dce As Object
            dce = "SELECT Qpcode,Qno,cons FROM fn_conceptview (@qpcode,'" & cstart & "','" & cend & "')order by qno"
            dte = New DataTable()
            dae = New SqlDataAdapter(dce, scn)
            dae.SelectCommand.CommandType = CommandType.Text
            dae.SelectCommand.Parameters.AddWithValue("@qpcode", Trim(Textbox1.Text))
            cbse = New SqlCommandBuilder(dae)
            dae.Fill(dte)
            datagrid1.ItemsSource = dte.DefaultView
            datagrid1.Columns(0).Visibility = Visibility.Hidden
            scn.Close()
        Else
            MsgBox("Already in final section.")

        End If
    End Sub

    Private Sub datagrid1_RowEditEnding(ByVal sender As Object, ByVal e As Microsoft.Windows.Controls.DataGridRowEditEndingEventArgs) Handles datagrid1.RowEditEnding

        Dim con1 As New SqlConnection(CN3)
        Dim con1cmd As New SqlCommand
        con1cmd.CommandType = CommandType.StoredProcedure
        con1cmd.CommandText = "update_concept"
        Dim qpcode As New SqlParameter("@qpcode", SqlDbType.VarChar)
        con1cmd.Parameters.Add(qpcode)
        qpcode.Value = Trim(Textbox1.Text)
        Dim item As DataRowView
        ' The selected item is taken as the row whose edit is ending; item 1 is Qno and item 2 is
        ' cons, following the select order.
        item = CType(datagrid1.SelectedItem, DataRowView)
        ' The code must start with the same letter as the section header, ignoring case. An empty
        ' header makes Substring throw here; an empty code counts as a mismatch.
        If Trim(item.Item(2).ToString) <> "" AndAlso UCase(Trim(Groupbox1.Header.ToString).Substring(0, 1)) = UCase(Trim(item.Item(2).ToString).Substring(0, 1)) Then
            Dim scn As New SqlConnection(CN3)
            Try : scn.Open()
            Catch ex As Exception
                MsgBox("Error in connection.") : Exit Sub
            End Try
            Dim sqlStr1 As String
            sqlStr1 = "SELECT * FROM fn_concepts (@code)"
            dte = New DataTable()
            dae = New SqlDataAdapter(sqlStr1, scn)
            dae.SelectCommand.CommandType = CommandType.Text
            dae.SelectCommand.Parameters.AddWithValue("@code", item.Item(2).ToString)
            dae.Fill(dte)
            scn.Close()
            ' fn_concepts must return 1 in its first cell for the code to be accepted; any other
            ' value stops before the update.
            If dte.Rows(0).Item(0) = 1 Then
            Else
                MsgBox("Concept code not found.") : Exit Sub
            End If
            ' update_concept receives the paper code, the question number and the new concept
            ' code, all as text.
            Dim qno As New SqlParameter("@qno", SqlDbType.VarChar)
            con1cmd.Parameters.Add(qno)
            qno.Value = item.Item(1).ToString
            Dim val As New SqlParameter("@val", SqlDbType.VarChar)
            con1cmd.Parameters.Add(val)
            val.Value = item.Item(2).ToString
            con1cmd.Connection = con1
            Try : con1.Open()
            Catch ex As Exception
                MsgBox("Error in connection. Please check the network connection or try again.") : Exit Sub
            End Try
            Dim retina As Integer = con1cmd.ExecuteNonQuery()
            con1.Close()
        Else
            MsgBox("Concept Code Mismatch.") : Exit Sub
        End If

    End Sub

    Private Sub datagrid1_SelectionChanged(ByVal sender As System.Object, ByVal e As System.Windows.Controls.SelectionChangedEventArgs) Handles datagrid1.SelectionChanged

    End Sub

    Private Sub concept_input1_Loaded_1(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles MyBase.Loaded

    End Sub

    ''' <summary>
    ''' Empty handler; choosing a centre changes nothing shown in the grid.
    ''' </summary>
    Private Sub clcentres_SelectionChanged(ByVal sender As System.Object, ByVal e As System.Windows.Controls.SelectionChangedEventArgs) Handles clcentres.SelectionChanged

    End Sub
End Class
