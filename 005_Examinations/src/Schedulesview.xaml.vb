' Searches exam papers when Button2 is clicked. It opens a connection from CN3, runs a full-text
' prefix search limited to papers for the current centre or shared with it, and binds the results
' to the grid with a record count.
Imports Microsoft.Windows.Controls
Imports System.Data
Imports System.Data.SqlClient
Partial Public Class Schedulesview


    Private Sub Schedulesview1_Loaded(sender As Object, e As RoutedEventArgs) Handles Schedulesview1.Loaded

    End Sub


    Private Sub Button2_Click(sender As Object, e As RoutedEventArgs) Handles Button2.Click
        Dim CN4 As New SqlConnection(CN3)
        Dim DA As SqlDataAdapter
        Dim DT As DataTable
        Try
            CN4.Open()
        Catch ex As Exception
            MsgBox("Error in connection. Please check the network connection or try again.")
            ' If the connection cannot open, the handler returns and the grid and label keep their
            ' previous contents.
            Exit Sub
        End Try
        DT = New DataTable
        ' A row matches if it belongs to the centre exactly, if shared contains the centre code
        ' anywhere, or if shared is "*".
        DA = New SqlDataAdapter("SELECT * FROM testexampapersv2 where contains((*),@search) and (centrecode=@centrecode or (shared like '%' + @centrecode + '%' or shared ='*'))", CN4)
        DA.SelectCommand.CommandType = CommandType.Text
        ' Strips quotes and wraps the text as a prefix term, so an input of ' exam"s ' becomes
        ' "exams*" and matches words starting with exams.
        DA.SelectCommand.Parameters.AddWithValue("@search", """" & Replace(Trim(Me.Textbox1.Text), """", "") & "*""")
        DA.SelectCommand.Parameters.AddWithValue("@centrecode", If(defaultsccode, ""))
        Try
            DA.Fill(DT)
        Finally
            ' The connection is disposed even when Fill throws, and the exception still leaves the
            ' handler.
            CN4.Dispose()
        End Try
        datagridView1.ItemsSource = DT.DefaultView
        label3.Text = "Displaying " & DT.Rows.Count & " records."

    End Sub
End Class
