' Lets a user pick an examination centre and then a batch, and shows that batch's rows in a grid.
' Loading the form fills the centre list. Leaving the centre list fills the batch list for the
' chosen centre. staffdetail_click then queries with both choices and binds the result to
' datagridView1. Each list holds only the first column of each returned row, as text.
Imports DBClass
Imports System.Data.SqlClient
Imports System.Windows
Imports System.Windows.Controls
Partial Public Class faculty

    Private Sub faculty1_Loaded(sender As Object, e As RoutedEventArgs) Handles faculty1.Loaded
        Dim db As New Sovereign
        Dim cmd As New SqlCommand
        Dim dt As New DataTable
        Dim sqlpa(0) As SqlParameter
        sqlpa(0) = New SqlParameter("@centres", fmodule.applicablecentres)
        sqlpa(0).Direction = ParameterDirection.Input
        sqlpa(0).DbType = DbType.String
        dt = db.getSovereignEDataP("ES_getcentres", sqlpa)
        ' Both lists are emptied so a reload leaves no old entries, and the batches stay empty
        ' until a centre is chosen.
        clcentres.Items.Clear()
        clbatch.Items.Clear()
        If (dt.Rows.Count > 0) Then
            For Each dr As DataRow In dt.Rows
                clcentres.Items.Add(dr(0).ToString)
            Next
        End If
    End Sub

    Private Sub clcentres_LostFocus(sender As Object, e As RoutedEventArgs) Handles clcentres.LostFocus
        Dim db As New Sovereign
        If clcentres.Items.Count > 0 Then
            ' Batches reload only when focus leaves the centre list, so a new centre leaves
            ' clbatch unchanged until focus moves away.
            If Not IsNothing(clcentres.SelectedValue) Then
                Dim cmd As New SqlCommand
                Dim dt As New DataTable
                Dim sqlpa(0) As SqlParameter
                sqlpa(0) = New SqlParameter("@centres", clcentres.SelectedItem.ToString)
                sqlpa(0).Direction = ParameterDirection.Input
                sqlpa(0).DbType = DbType.String
                dt = db.getSovereignEDataP("ES_getbatches", sqlpa)
                ' Batches from the previously chosen centre are cleared before the new ones are
                ' added.
                clbatch.Items.Clear()
                If (dt.Rows.Count > 0) Then
                    For Each dr As DataRow In dt.Rows
                        clbatch.Items.Add(dr(0).ToString)
                    Next
                End If
            End If
        End If
    End Sub

    Private Sub staffdetail_click(sender As Object, e As RoutedEventArgs)
        ' Without both choices the query is skipped and the grid keeps what it showed.
        If clcentres.SelectedItem Is Nothing OrElse clbatch.SelectedItem Is Nothing Then
            Exit Sub
        End If
        Dim db As New Sovereign
        Dim cmd As New SqlCommand
        Dim dt As New DataTable
        ' Only the text before the first hyphen is sent as the centre, so "C01-North" gives "C01".
        ' A name with no hyphen is sent whole.
        Dim centre() = clcentres.SelectedItem.ToString.Split("-"c)
        Dim sqlpa(1) As SqlParameter
        sqlpa(0) = New SqlParameter("@centre", centre(0))
        sqlpa(0).Direction = ParameterDirection.Input
        sqlpa(0).DbType = DbType.String
        sqlpa(1) = New SqlParameter("@batch", clbatch.SelectedItem.ToString)
        sqlpa(1).Direction = ParameterDirection.Input
        sqlpa(1).DbType = DbType.String
        dt = db.getTimeTDataP("ET_getbatch", sqlpa)
        datagridView1.ItemsSource = dt.DefaultView
    End Sub


    Private Sub datagridView1_CellEditEnding(sender As Object, e As Microsoft.Windows.Controls.DataGridCellEditEndingEventArgs) Handles datagridView1.CellEditEnding

    End Sub

    Private Sub datagridView1_RowEditEnding(sender As Object, e As Microsoft.Windows.Controls.DataGridRowEditEndingEventArgs) Handles datagridView1.RowEditEnding

    End Sub

    Private Sub faculty1_Loaded_1(sender As Object, e As RoutedEventArgs) Handles Me.Loaded

    End Sub

    Private Sub clcentres_SelectionChanged(sender As Object, e As SelectionChangedEventArgs) Handles clcentres.SelectionChanged

    End Sub
End Class
