' Lets a user narrow down student records, resync them and view them. On load the centre list is
' filled. Leaving the centre list fills the batch list from the checked centres' two-character
' codes. The update button runs sync_studentdata for one centre, batch and enrolment value, then
' full-text searches studentdetailst. CN1, CN3, applicablecentres and fmodule.defaultsccode come
' from outside this class and must be set before the window loads.
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Input
Imports System.Windows.Media.Animation
Imports System.Data.SqlClient

Public Class Updatestudent

    Private Sub Updatestud_Loaded(sender As Object, e As System.Windows.RoutedEventArgs) Handles Updatestud.Loaded
        Dim cn As New SqlConnection(CN1)
        Try
            cn.Open()
        Catch ex As Exception
            MsgBox("Error in connection. Please check the network connection or try again.")
            Exit Sub
        End Try
        Dim table1 As New DataTable
        Dim adapter1 As New SqlDataAdapter
        ' "*" selects every centre, and any other value is passed to fn_applicablecentres as a
        ' parameter.
        If applicablecentres = "*" Then
            adapter1 = New SqlDataAdapter("SELECT * FROM fn_applicablecentresall () order by applicablecentre", cn)
        Else
            adapter1 = New SqlDataAdapter("SELECT * FROM fn_applicablecentres (@applicablecentres) order by applicablecentre", cn)
            adapter1.SelectCommand.Parameters.AddWithValue("@applicablecentres", applicablecentres)
        End If
        adapter1.SelectCommand.CommandType = CommandType.Text
        adapter1.Fill(table1)
        cn.Close()
        clcentres.Items.Clear()


        ' Only the first column of each row is shown, and later handlers take its first two
        ' characters as the centre code.
        For Each ro As DataRow In table1.Rows
            clcentres.Items.Add(ro(0).ToString())
        Next

    End Sub

    Private Sub clcentres_LostFocus(sender As Object, e As System.Windows.RoutedEventArgs) Handles clcentres.LostFocus
        Dim scstudy As String = ""

        ' Concatenates two-character prefixes, so "01 North" and "05 East" give "0105", and with
        ' nothing checked scstudy stays empty. An item shorter than two characters makes Substring
        ' throw.
        For Each item As String In clcentres.SelectedItems
            scstudy = scstudy & item.Substring(0, 2)
        Next

        Dim cnbatch As New SqlConnection(CN3)
        Try
            cnbatch.Open()
        Catch ex As Exception
            MsgBox("Error in connection.")
            Exit Sub
        End Try
        Dim table1 As New DataTable
        Dim adapter1 As New SqlDataAdapter
        adapter1 = New SqlDataAdapter("SELECT * FROM fn_bcodes (@scstudy) batchcode", cnbatch)
        adapter1.SelectCommand.Parameters.AddWithValue("@scstudy", scstudy)
        adapter1.SelectCommand.CommandType = CommandType.Text
        adapter1.Fill(table1)
        cnbatch.Close()

        clbatch.Items.Clear()
        For Each ro As DataRow In table1.Rows
            clbatch.Items.Add(ro(0).ToString())
        Next

    End Sub

    Private Sub Updatestuddet_Click(sender As Object, e As System.Windows.RoutedEventArgs) Handles Updatestuddet.Click
        Dim cstudy As String = "", batchcode As String = "", eno As String = ""
        ' The procedure takes one centre code, so several checked centres are refused before any
        ' database work.
        If clcentres.SelectedItems.Count > 1 Then
            MsgBox("Please check one centre at a time.")
            Exit Sub
        End If

        If clcentres.SelectedItems.Count = 0 Then
            cstudy = "'" & fmodule.defaultsccode & "'"
        Else
            cstudy = ""
            ' Exactly one item is selected here, so the loop just takes its two-character code.
            For Each item As String In clcentres.SelectedItems
                cstudy = item.Substring(0, 2)
            Next
        End If

        ' With no batch checked, a literal pair of single quotes is sent; with several, the last
        ' one iterated wins.
        If clbatch.SelectedItems.Count = 0 Then
            batchcode = "''"
        Else
            batchcode = ""
            For Each item As String In clbatch.SelectedItems
                batchcode = item
            Next
        End If

        If Trim(textbox1.Text) <> "" Then
            eno = Trim(textbox1.Text)
        Else
            ' DBNull.Value.ToString() is an empty string, so @eno receives "" rather than SQL
            ' NULL.
            eno = DBNull.Value.ToString()
        End If

        Dim CN2 As New SqlConnection(CN3)
        Dim cmd1 As New SqlCommand()
        cmd1.CommandType = CommandType.StoredProcedure
        cmd1.CommandText = "sync_studentdata"

        Dim param As SqlParameter
        param = New SqlParameter("@cstudy", SqlDbType.VarChar)
        cmd1.Parameters.Add(param)
        param.Value = cstudy

        Dim param1 As SqlParameter
        param1 = New SqlParameter("@batchcode", SqlDbType.VarChar)
        cmd1.Parameters.Add(param1)
        param1.Value = batchcode

        Dim param2 As SqlParameter
        param2 = New SqlParameter("@eno", SqlDbType.VarChar)
        cmd1.Parameters.Add(param2)
        param2.Value = eno

        cmd1.Connection = CN2
        ' Open sits outside the Try, so a connection failure here throws instead of showing a
        ' message.
        CN2.Open()
        Try
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            cmd1.ExecuteNonQuery()
        Finally
            CN2.Close()
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        End Try
        MsgBox("Studentdata updated...", , "Finalise Qpcode.")

        ' Rebuilds batchcode as a full-text OR query over the checked batches. With B1 and B2, "B1
        ' OR B2 OR " is trimmed to "B1 OR B2", Replace gives B1*" OR "B2, and the parameter wraps
        ' it as "B1*" OR "B2*", a prefix search on each.
        batchcode = ""
        For Each item As String In clbatch.SelectedItems
            batchcode = batchcode & item & " OR "
        Next
        batchcode = batchcode.ToString.TrimEnd(" ")
        batchcode = batchcode.ToString.TrimEnd("R")
        batchcode = batchcode.ToString.TrimEnd("O")
        batchcode = batchcode.ToString.TrimEnd(" ")
        batchcode = batchcode & ""
        batchcode = batchcode.Replace(" OR ", "*"" OR """)
        ' A typed enrolment value replaces the batch terms, and its double quotes are stripped so
        ' it stays inside the single quoted prefix term.
        If Trim(textbox1.Text) <> "" Then
            batchcode = Replace(Trim(textbox1.Text), """", "")
        End If

        Dim cnview As New SqlConnection(CN3)
        Try
            cnview.Open()
        Catch ex As Exception
            MsgBox("Error in connection. Please check the network connection or try again.")
            Exit Sub
        End Try
        Dim table1 As New DataTable
        ' CONTAINS((*), ...) searches every full-text indexed column of studentdetailst.
        Dim sqlString As String = "SELECT * FROM studentdetailst WHERE  CONTAINS((*), @searchterm)"
        Dim da As New SqlDataAdapter(sqlString, cnview)
        da.SelectCommand.CommandType = CommandType.Text
        da.SelectCommand.Parameters.AddWithValue("@searchterm", """" & batchcode & "*""")
        Try
            da.Fill(table1)

            ' The grid binds to the table's DefaultView, and label3 reports how many rows matched.
            datagridView1.ItemsSource = table1.DefaultView
            label3.Text = "Displaying " & table1.Rows.Count & " records."
        Finally
            cnview.Close()
        End Try
    End Sub

    Private Sub datagridView1_SelectionChanged(sender As Object, e As System.Windows.Controls.SelectionChangedEventArgs) Handles datagridView1.SelectionChanged

    End Sub
End Class
