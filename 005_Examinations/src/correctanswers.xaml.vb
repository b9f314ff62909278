' Lets a user enter the correct answers for a question paper, one section at a time, in an
' editable grid. Button2 must run first. It loads the paper's sections from fn_correctview1 into
' dtg, refuses if correctanswers already has rows for that paper code, calls insert_correctanswer
' and shows the first section. Button1 and Button3 move icount back or forward through dtg and
' reload the grid for that section's question range. Each committed row edit is saved at once
' through update_correctanswer, using the paper code still in Textbox1.
Imports System.Windows

Public Class correctanswers
    ''' <summary>
    ''' dtg has one row per section, with group1 as its title and fromqn and toqn as its question
    ''' range.
    ''' </summary>
    Dim dtg As DataTable
    ''' <summary>
    ''' cstart and cend hold the current section's question range, rowcnt the number of sections and
    ''' icount the index of the section shown.
    ''' </summary>
    Dim cstart, cend, istart, iend, rowcnt, icount, pcount As Object
    ''' <summary>
    ''' dte holds the rows bound to datagrid1 for the current section, and dae is the adapter that
    ''' filled it.
    ''' </summary>
    Dim dte As DataTable
    Dim dae As SqlClient.SqlDataAdapter
    Dim cbse As New SqlClient.SqlCommandBuilder

    Private Sub correctanswers1_Loaded(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles correctanswers1.Loaded
        Dim clget As New DataTable
        clget = getcentres()
        clcentres.Items.Clear()
        clcentres.ItemsSource = clget.DefaultView
        ' With adding rows switched off, the grid edits only the rows that insert_correctanswer
        ' created, which RowEditEnding saves by update.
        datagrid1.CanUserAddRows = False

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles Button2.Click
        Dim conn As New SqlClient.SqlConnection(CN3)
        Try
            conn.Open()
        Catch ex As Exception
            MsgBox("Error in connection.")
            Exit Sub
        End Try
        Dim applyadp As New SqlClient.SqlDataAdapter
        dtg = New DataTable
        ' Returns one row per section of the paper, and an empty result means no marking scheme
        ' exists yet.
        applyadp = New SqlClient.SqlDataAdapter("SELECT * FROM fn_correctview1(@qpcode)", conn)
        applyadp.SelectCommand.Parameters.Add("@qpcode", SqlDbType.VarChar).Value = Trim(Textbox1.Text)
        applyadp.SelectCommand.CommandType = CommandType.Text
        applyadp.Fill(dtg)
        ' dtg, rowcnt and icount are replaced here, before the duplicate check, so Button1 and
        ' Button3 can still page through sections even when the method exits below.
        rowcnt = dtg.Rows.Count
        icount = 0

        If dtg.Rows.Count > 0 Then
            Dim mdtg As New DataTable
            Dim madp As New SqlClient.SqlDataAdapter
            madp = New SqlClient.SqlDataAdapter("SELECT * FROM correctanswers where qpcode=@qpcode", conn)
            madp.SelectCommand.Parameters.Add("@qpcode", SqlDbType.VarChar).Value = Trim(Textbox1.Text)
            madp.SelectCommand.CommandType = CommandType.Text
            madp.Fill(mdtg)
            ' Any existing row for this paper code stops the insert, so it never runs twice for
            ' one paper.
            If mdtg.Rows.Count > 0 Then
                MsgBox("Correct answers already existing.")
                conn.Close()
                Exit Sub
            End If
            Dim coninsert As New SqlClient.SqlConnection(CN3)
            Dim comminsert As New SqlClient.SqlCommand
            comminsert.CommandType = CommandType.StoredProcedure
            comminsert.CommandText = "insert_correctanswer"
            Dim p_qpcode As New SqlClient.SqlParameter("@qpcode", SqlDbType.VarChar)
            comminsert.Parameters.Add(p_qpcode)
            p_qpcode.Value = Trim(Textbox1.Text)
            comminsert.Connection = coninsert

            Try
                coninsert.Open()
            Catch ex As Exception
                MsgBox("Error in connection. Please check the network connection or try again.")
                conn.Close()
                Exit Sub
            End Try

            Dim co As Integer
            ' insert_correctanswer runs once per paper, and its row count is not checked.
            co = comminsert.ExecuteNonQuery

            coninsert.Close()

            icount = 0
            Groupbox1.Header = dtg.Rows(icount)("group1").ToString
            ' Val turns the stored text into a number. For example, fromqn "1" and toqn "20" make
            ' the query read fn_correctview(@qpcode,'1','20').
            cstart = Val(dtg.Rows(icount)("fromqn").ToString)
            cend = Val(dtg.Rows(icount)("toqn").ToString)
            Dim clquery As Object = "SELECT Qpcode,Qno,cans FROM fn_correctview (@qpcode,'" & cstart & "','" & cend & "')order by qno"

            dte = New DataTable
            dae = New SqlClient.SqlDataAdapter(clquery, conn)
            dae.SelectCommand.Parameters.Add("@qpcode", SqlDbType.VarChar).Value = Trim(Textbox1.Text)
            dae.SelectCommand.CommandType = CommandType.Text
            cbse = New SqlClient.SqlCommandBuilder(dae)
            dae.Fill(dte)

            datagrid1.ItemsSource = dte.DefaultView
            ' Hides the first grid column, which in the query's column order is Qpcode, leaving
            ' Qno and cans visible.
            datagrid1.Columns(0).Visibility = Visibility.Hidden

        Else
            MsgBox("Please enter marking scheme first.")
        End If
        conn.Close()

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles Button1.Click
        ' Only moves back while a section before the current one exists.
        If icount > 0 Then


            Dim conn As New SqlClient.SqlConnection(CN3)
            Try
                conn.Open()
            Catch ex As Exception
                MsgBox("Error in connection.")
                Exit Sub
            End Try
            icount = icount - 1
            Groupbox1.Header = dtg.Rows(icount)("group1").ToString
            cstart = Val(dtg.Rows(icount)("fromqn").ToString)
            cend = Val(dtg.Rows(icount)("toqn").ToString)
            Dim clquery As Object = "SELECT Qpcode,Qno,cans FROM fn_correctview (@qpcode,'" & cstart & "','" & cend & "')order by qno"

            dte = New DataTable
            dae = New SqlClient.SqlDataAdapter(clquery, conn)
            dae.SelectCommand.Parameters.Add("@qpcode", SqlDbType.VarChar).Value = Trim(Textbox1.Text)
            dae.SelectCommand.CommandType = CommandType.Text
            cbse = New SqlClient.SqlCommandBuilder(dae)
            dae.Fill(dte)

            datagrid1.ItemsSource = dte.DefaultView
            datagrid1.Columns(0).Visibility = Visibility.Hidden
            conn.Close()
        Else
            MsgBox("Already in first section.")
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles Button3.Click
        ' Only moves forward while a later section exists. With rowcnt 3, it moves only from index
        ' 0 or 1, so index 2 is the last one reached.
        If icount < rowcnt - 1 Then

            Dim conn As New SqlClient.SqlConnection(CN3)
            Try
                conn.Open()
            Catch ex As Exception
                MsgBox("Error in connection.")
                Exit Sub
            End Try
            icount = icount + 1
            Groupbox1.Header = dtg.Rows(icount)("group1").ToString
            cstart = Val(dtg.Rows(icount)("fromqn").ToString)
            cend = Val(dtg.Rows(icount)("toqn").ToString)
            Dim clquery As Object = "SELECT Qpcode,Qno,cans FROM fn_correctview (@qpcode,'" & cstart & "','" & cend & "')order by qno"

            dte = New DataTable
            dae = New SqlClient.SqlDataAdapter(clquery, conn)
            dae.SelectCommand.Parameters.Add("@qpcode", SqlDbType.VarChar).Value = Trim(Textbox1.Text)
            dae.SelectCommand.CommandType = CommandType.Text
            cbse = New SqlClient.SqlCommandBuilder(dae)
            dae.Fill(dte)

            datagrid1.ItemsSource = dte.DefaultView
            datagrid1.Columns(0).Visibility = Visibility.Hidden
            conn.Close()

        Else
            MsgBox("Already in final section.")
        End If


    End Sub

    Private Sub datagrid1_CellEditEnding(ByVal sender As System.Object, ByVal e As Microsoft.Windows.Controls.DataGridCellEditEndingEventArgs) Handles datagrid1.CellEditEnding
    End Sub

    Private Sub datagrid1_RowEditEnding(ByVal sender As System.Object, ByVal e As Microsoft.Windows.Controls.DataGridRowEditEndingEventArgs) Handles datagrid1.RowEditEnding
        ' A cancelled edit returns without saving, so only committed rows reach the database.
        If e.EditAction = Microsoft.Windows.Controls.DataGridEditAction.Cancel Then Exit Sub
        Dim conn As New SqlClient.SqlConnection(CN3)
        Dim comm As New SqlClient.SqlCommand
        comm.CommandType = CommandType.StoredProcedure
        comm.CommandText = "update_correctanswer"
        Dim p_qpcode As New SqlClient.SqlParameter("@qpcode", SqlDbType.VarChar)
        comm.Parameters.Add(p_qpcode)
        p_qpcode.Value = Trim(Textbox1.Text)

        ' The row values are read by position, so Qno must stay second and cans third in the
        ' SELECT used to fill dte.
        Dim view As System.Data.DataRowView = e.Row.Item
        Dim p_qno As New SqlClient.SqlParameter("@qno", SqlDbType.Int)
        comm.Parameters.Add(p_qno)
        ' Qno is passed as text and converted to the Int parameter type when the command runs.
        p_qno.Value = view(1).ToString

        Dim p_val As New SqlClient.SqlParameter("@val", SqlDbType.VarChar)
        comm.Parameters.Add(p_val)
        p_val.Value = view(2).ToString

        comm.Connection = conn
        ' CommandTimeout is counted in seconds.
        comm.CommandTimeout = 5000

        Try
            conn.Open()

        Catch ex As Exception
            MsgBox("Error in connection. Please check the network connection or try again.")
            Exit Sub

        End Try

        Dim co As Integer
        Try
            co = comm.ExecuteNonQuery
        Catch ex As Exception
            ' On failure the grid still shows the edited value, even though it was not saved.
            MsgBox("Error in saving the answer. Please try again.")
        Finally
            conn.Close()
        End Try


    End Sub

    Private Sub correctanswers1_Loaded_1(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles Me.Loaded

    End Sub
End Class
