' Edits the minimum and maximum marks stored for one question paper code and subject. When the
' window loads, it fills the centre list. Leaving the code box fills the subject list with
' subjects found for that code prefix. The button loads the rows into rpigrid, asking the database
' to create them first if there are none, and loads the maximum-mark rows into rpimax. Finishing a
' row edit in rpigrid saves that row through update_rpi, so the button must be used before any
' edit can be saved.
Imports System.Data.SqlClient
Imports DBClass.DBModule

Public Class rpientry
    Private Sub rpigrid_RowEditEnding(sender As Object, e As Microsoft.Windows.Controls.DataGridRowEditEndingEventArgs)
        Dim dr As DataRowView = rpigrid.SelectedItem
        ' rpimax holds rows only after Show has filled it.
        Dim drmax As DataRowView = Nothing
        If rpimax.Items.Count > 0 Then drmax = rpimax.Items(0)


        ' Column 3 is the minimum and column 4 the maximum. A row is saved only when both read as
        ' numbers; otherwise the message at the end of the method is shown and nothing is sent.
        If IsNumeric(dr.Item(3).ToString) And IsNumeric(dr.Item(4).ToString) Then


            ' A minimum equal to or above the maximum blocks the save. For example, min 5 with max
            ' 3 is rejected, and so is min 4 with max 4.
            If dr.Item(3) >= dr.Item(4) Then
                MsgBox("Invalid min/max mark. Unable to save.")
                Exit Sub
            End If

            Dim con1 As New SqlConnection(CN3)
            Dim cmd As New SqlCommand
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "update_rpi"
            Dim sno As New SqlParameter("@sno", SqlDbType.VarChar)
            cmd.Parameters.Add(sno)
            sno.Value = dr.Item(0).ToString


            ' This runs after the check above, so a "No Selection" row is stored with min -999
            ' whatever minimum was entered. The grid row is changed as well.
            If dr.Item(5) = "No Selection" Then
                dr.Item(3) = "-999"
            End If


            Dim minn As New SqlParameter("@min", SqlDbType.VarChar)
            cmd.Parameters.Add(minn)
            minn.Value = dr.Item(3).ToString
            ' For "1-10" rows, max is taken from column 2 of the first rpimax row, when Show
            ' has loaded at least one max row.
            If drmax IsNot Nothing AndAlso dr.Item(5) = "1-10" Then
                ' This writes the value into the grid row too, so the user sees the maximum that
                ' was saved in place of the one they typed.
                dr.Item(4) = drmax(2)
            End If
            Dim maxx As New SqlParameter("@max", SqlDbType.VarChar)
            cmd.Parameters.Add(maxx)
            maxx.Value = dr.Item(4).ToString

            cmd.Connection = con1
            cmd.CommandTimeout = 5000
            ' If the connection cannot be opened, nothing is executed and the edited values stay
            ' only in the grid.
            Try
                con1.Open()
            Catch ex As Exception
                MsgBox("Error in connection. Please check the network connection or try again.")
                Exit Sub
            End Try
            ' A failed update only shows a message. The connection is still closed below and the
            ' grid keeps the edited values.
            Try
                Dim i As Integer = cmd.ExecuteNonQuery
            Catch ex As Exception
                MsgBox("Error in Updating Details.")

            End Try

            con1.Close()

        Else
            MsgBox("Please input both min and max value to update.")

        End If

    End Sub

    Private Sub rpientry1_Loaded(sender As Object, e As RoutedEventArgs) Handles rpientry1.Loaded


        Dim dt As New DataTable
        dt = getcentres()

        ' WPF refuses to set ItemsSource while the Items collection still holds entries, so the
        ' list is cleared first.
        clcentres.Items.Clear()

        clcentres.ItemsSource = dt.DefaultView

    End Sub

    Private Sub Button1_Click(sender As Object, e As System.Windows.RoutedEventArgs) Handles Button1.Click
        ' Only the trimmed length is checked. "AB1234" passes, while "AB123" or "AB12345" is
        ' rejected.
        If Trim(Textbox1.Text).Length <> 6 Then
            MsgBox("The qpcode should be entered in XXyyyy format")
            Exit Sub
        End If

        If Trim(cs1.Text) = "" Then
            MsgBox("Please select the subject.")
            Exit Sub
        End If

        Dim con1 As New SqlConnection(CN3)
        Try
            con1.Open()
        Catch ex As Exception
            MsgBox("Error in connection.")
            Exit Sub
        End Try
        Dim dt As New DataTable
        Dim da As New SqlDataAdapter
        da = New SqlDataAdapter("SELECT * FROM fn_rpitable(@qpcode, @subject)", con1)
        da.SelectCommand.CommandType = CommandType.Text
        da.SelectCommand.Parameters.AddWithValue("@qpcode", Trim(Textbox1.Text))
        da.SelectCommand.Parameters.AddWithValue("@subject", Trim(cs1.Text))
        da.Fill(dt)


        ' When there are no rows, they are created from the qpcode alone and then the same query
        ' is run again. The new rows are therefore shown only if fn_rpitable returns them for the
        ' chosen subject.
        If dt.Rows.Count = 0 Then

            insertrpi(Trim(Textbox1.Text))
            Dim dt1 As New DataTable
            Dim da1 As New SqlDataAdapter
            da1 = New SqlDataAdapter("SELECT * FROM fn_rpitable(@qpcode, @subject)", con1)
            da1.SelectCommand.CommandType = CommandType.Text
            da1.SelectCommand.Parameters.AddWithValue("@qpcode", Trim(Textbox1.Text))
            da1.SelectCommand.Parameters.AddWithValue("@subject", Trim(cs1.Text))
            da1.Fill(dt1)
            rpigrid.ItemsSource = dt1.DefaultView
            label3.Text = "Displaying " & dt1.Rows.Count & " records."
            rpigrid.CanUserAddRows = False
            ' Columns 0, 1, 2 and 5 are locked, so min and max (columns 3 and 4) are the editable
            ' values that the row-edit handler saves.
            rpigrid.Columns(0).IsReadOnly = True
            rpigrid.Columns(1).IsReadOnly = True
            rpigrid.Columns(2).IsReadOnly = True
            rpigrid.Columns(5).IsReadOnly = True
        Else
            rpigrid.ItemsSource = dt.DefaultView
            label3.Text = "Displaying " & dt.Rows.Count & " records."
            rpigrid.CanUserAddRows = False
            rpigrid.Columns(0).IsReadOnly = True
            rpigrid.Columns(1).IsReadOnly = True
            rpigrid.Columns(2).IsReadOnly = True
            rpigrid.Columns(5).IsReadOnly = True
        End If

        Dim dt2 As New DataTable
        Dim da2 As New SqlDataAdapter

        ' The connection is closed and reopened before the maximum-marks query, and a failure here
        ' leaves rpigrid already loaded while rpimax is not.
        If con1.State = ConnectionState.Open Then
            con1.Close()
        End If
        Try
            con1.Open()
        Catch ex As Exception
            MsgBox("Error in connection.")
            Exit Sub
        End Try

        ' The qpcode is matched as a prefix and the subject as a substring, so "AB1234" with
        ' subject "Math" also matches "AB12345" and "Applied Maths".
        da2 = New SqlDataAdapter("select * from markingscheme_maxmarksv where qpcode like @qpcode + '%' and subject  like '%' + @subject + '%'", con1)
        da2.SelectCommand.CommandType = CommandType.Text
        da2.SelectCommand.CommandTimeout = 5000
        da2.SelectCommand.Parameters.AddWithValue("@qpcode", Trim(Textbox1.Text))
        da2.SelectCommand.Parameters.AddWithValue("@subject", Trim(cs1.Text))

        da2.Fill(dt2)
        con1.Close()
        ' rpigrid_RowEditEnding reads column 2 of the first row here as the maximum for "1-10"
        ' rows.
        rpimax.ItemsSource = dt2.DefaultView

    End Sub

    ''' <summary>
    ''' Runs spexam_createrpi on its own connection. An error while opening the connection or
    ''' executing the procedure shows the same connection message, and nothing is returned to the
    ''' caller.
    ''' </summary>
    Private Sub insertrpi(ByVal qpcode)


        Dim con As New SqlConnection(CN3)
        Dim cmd As New SqlCommand

        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "spexam_createrpi"

        Dim sno As New SqlParameter("@qpcode", SqlDbType.VarChar)
        cmd.Parameters.Add(sno)
        sno.Value = qpcode

        cmd.Connection = con
        cmd.CommandTimeout = 5000
        Try
            con.Open()
            Dim i As Integer = cmd.ExecuteNonQuery
        Catch ex As Exception

            con.Close()
            MsgBox("Error in connection. Please check the network connection or try again.")
            Exit Sub
        End Try
        con.Close()
    End Sub


    Private Sub rpigrid_SelectionChanged(sender As Object, e As SelectionChangedEventArgs) Handles rpigrid.SelectionChanged


    End Sub

    Private Sub Textbox1_LostFocus(sender As Object, e As RoutedEventArgs) Handles Textbox1.LostFocus
        If Trim(Textbox1.Text) <> "" Then
            Dim con1 As New SqlConnection(CN3)
            Try
                con1.Open()
            Catch ex As Exception
                MsgBox("Error in connection. Please check the network connection or try again.")
                Exit Sub
            End Try


            Dim dt As New DataTable
            Dim da As New SqlDataAdapter
            ' The subjects listed here feed cs1, whose trimmed text Button1_Click then passes as
            ' @subject.
            da = New SqlDataAdapter("select distinct subject from markingscheme_maxmarksv where qpcode like @qpcode + '%'", con1)
            da.SelectCommand.CommandType = CommandType.Text
            da.SelectCommand.CommandTimeout = 500
            da.SelectCommand.Parameters.AddWithValue("@qpcode", Textbox1.Text)
            da.Fill(dt)

            ' cs1 is filled through Items rather than ItemsSource, so clearing it here is allowed
            ' and drops the subjects from any previous code.
            cs1.Items.Clear()
            For Each dr As DataRow In dt.Rows
                cs1.Items.Add(dr.Item(0).ToString)
            Next

            con1.Close()
        End If


    End Sub

    Private Sub Textbox1_TextChanged(sender As Object, e As System.Windows.Controls.TextChangedEventArgs) Handles Textbox1.TextChanged

    End Sub

    Private Sub rpientry1_Loaded_1(sender As Object, e As RoutedEventArgs) Handles Me.Loaded

    End Sub
End Class
