' A WPF window that narrows a faculty performance report step by step: centre, then batch, then
' faculty, then the report grid. On load it fills the centre list. Each button rebuilds its
' stored-procedure parameters from the current selections and date pickers, so the buttons must be
' used in order, since each later step reads the previous step's selection. Lists and grid are
' cleared before refilling, and label3 is reset to "." on every action. All database access goes
' through fmodule helpers, which take a procedure name and a command holding the parameters and
' return a DataTable.
Imports System.Data.SqlClient
Imports System.Data
Imports System.Windows
Imports System.Windows.Markup

Class FacReport

    Private Sub FacReport_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        label3.Text = "."
        Dim dt As New DataTable
        Dim cmd As New System.Data.SqlClient.SqlCommand
        Dim para As New System.Data.SqlClient.SqlParameter
        'get centres
        para = New System.Data.SqlClient.SqlParameter("@centres", fmodule.applicablecentres)
        para.Direction = ParameterDirection.Input
        para.DbType = DbType.String
        cmd.Parameters.Add(para)
        dt = fmodule.getsdatap("ES_getcentres", cmd)
        ' Clearing first keeps a repeated Loaded event from listing the centres twice.
        clcentres.Items.Clear()
        If dt.Rows.Count > 0 Then
            For Each row As DataRow In dt.Rows
                clcentres.Items.Add(row.Item(0).ToString)
            Next
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As RoutedEventArgs) Handles Button1.Click
        ' The batch list is emptied even when no centre is selected, so batches from an earlier
        ' centre never linger.
        clbatch.Items.Clear()
        label3.Text = "."
        If clcentres.Items.Count > 0 And IsNothing(clcentres.SelectedItem) = False Then
            Dim dt As New DataTable
            Dim cmd As New System.Data.SqlClient.SqlCommand
            Dim param() As SqlClient.SqlParameter = New SqlClient.SqlParameter(2) {}
            ' Only the text before the first hyphen is sent as the centre, so an item "C01-North"
            ' passes "C01". Text without a hyphen is passed whole.
            Dim cs() As String = clcentres.SelectedItem.ToString.Split("-")
            'get batches for range
            param(0) = New SqlClient.SqlParameter("@centre", cs(0))
            param(0).Direction = ParameterDirection.Input
            param(0).DbType = DbType.String
            cmd.Parameters.Add(param(0))

            ' Both dates go to the procedure as yyyy-MM-dd text, typed DbType.String rather than a
            ' date type.
            param(1) = New SqlClient.SqlParameter("@date1", Convert.ToDateTime(startdate.Value).ToString("yyyy-MM-dd"))
            param(1).Direction = ParameterDirection.Input
            param(1).DbType = DbType.String
            cmd.Parameters.Add(param(1))

            param(2) = New SqlClient.SqlParameter("@date2", Convert.ToDateTime(enddate.Value).ToString("yyyy-MM-dd"))
            param(2).Direction = ParameterDirection.Input
            param(2).DbType = DbType.String
            cmd.Parameters.Add(param(2))

            ' Batches come from the first column of each returned row.
            dt = fmodule.getsdatap("sp_getbatch", cmd)
            If dt.Rows.Count > 0 Then
                For Each row In dt.Rows
                    clbatch.Items.Add(row.Item(0).ToString)
                Next
            End If

        End If

    End Sub

    Private Sub Button2_Click(sender As Object, e As RoutedEventArgs) Handles Button2.Click
        ' The faculty list is cleared before the guard, so a failed guard still leaves the list
        ' empty.
        cfid.Items.Clear()
        label3.Text = "."
        ' Needs a centre and at least one selected batch. Only clbatch.SelectedItem, the first
        ' selection, is sent as @batch.
        If clcentres.Items.Count > 0 And IsNothing(clcentres.SelectedItem) = False And clbatch.HasItems = True And clbatch.SelectedItems.Count > 0 Then
            Dim dt As New DataTable
            Dim cmd As New System.Data.SqlClient.SqlCommand
            Dim param() As SqlClient.SqlParameter = New SqlClient.SqlParameter(3) {}
            Dim cs() As String = clcentres.SelectedItem.ToString.Split("-")
            'find which centre is selected for reporting
            param(0) = New SqlClient.SqlParameter("@centre", cs(0))
            param(0).Direction = ParameterDirection.Input
            param(0).DbType = DbType.String
            cmd.Parameters.Add(param(0))

            param(1) = New SqlClient.SqlParameter("@date1", Convert.ToDateTime(startdate.Value).ToString("yyyy-MM-dd"))
            param(1).Direction = ParameterDirection.Input
            param(1).DbType = DbType.String
            cmd.Parameters.Add(param(1))

            param(2) = New SqlClient.SqlParameter("@date2", Convert.ToDateTime(enddate.Value).ToString("yyyy-MM-dd"))
            param(2).Direction = ParameterDirection.Input
            param(2).DbType = DbType.String
            cmd.Parameters.Add(param(2))
            'find which batch selected for reporting
            param(3) = New SqlClient.SqlParameter("@batch", clbatch.SelectedItem.ToString)
            param(3).Direction = ParameterDirection.Input
            param(3).DbType = DbType.String
            cmd.Parameters.Add(param(3))


            ' Same centre and date parameters as the batch query, plus @batch. The first column of
            ' each row fills the faculty list.
            dt = fmodule.getsdatap("sp_getfaculty", cmd)
            If dt.Rows.Count > 0 Then
                For Each row In dt.Rows
                    cfid.Items.Add(row.Item(0).ToString)
                Next
            End If
        End If
    End Sub

    Private Sub Button3_Click(sender As Object, e As RoutedEventArgs) Handles Button3.Click
        label3.Text = "."
        ' Requires a faculty value and a batch. The centre, batch and dates are read again from
        ' the controls, so changing them after earlier steps changes this query.
        If cfid.SelectedValue <> "" And IsNothing(clbatch.SelectedItem) = False Then
            Dim dt As New DataTable
            Dim cmd As New System.Data.SqlClient.SqlCommand
            Dim param() As SqlClient.SqlParameter = New SqlClient.SqlParameter(4) {}
            Dim cs() As String = clcentres.SelectedItem.ToString.Split("-")
            'find which centre is selected for reporting
            param(0) = New SqlClient.SqlParameter("@centre", cs(0))
            param(0).Direction = ParameterDirection.Input
            param(0).DbType = DbType.String
            cmd.Parameters.Add(param(0))

            param(1) = New SqlClient.SqlParameter("@date1", Convert.ToDateTime(startdate.Value).ToString("yyyy-MM-dd"))
            param(1).Direction = ParameterDirection.Input
            param(1).DbType = DbType.String
            cmd.Parameters.Add(param(1))

            param(2) = New SqlClient.SqlParameter("@date2", Convert.ToDateTime(enddate.Value).ToString("yyyy-MM-dd"))
            param(2).Direction = ParameterDirection.Input
            param(2).DbType = DbType.String
            cmd.Parameters.Add(param(2))
            'find which batch selected for reporting
            param(3) = New SqlClient.SqlParameter("@batch", clbatch.SelectedItem.ToString)
            param(3).Direction = ParameterDirection.Input
            param(3).DbType = DbType.String
            cmd.Parameters.Add(param(3))
            'find which faculty selected
            param(4) = New SqlClient.SqlParameter("@facid", cfid.SelectedValue.ToString)
            param(4).Direction = ParameterDirection.Input
            param(4).DbType = DbType.String
            cmd.Parameters.Add(param(4))

            ' The grid is emptied before the query, so an empty result never leaves the previous
            ' report showing.
            datagridView1.ItemsSource = Nothing
            ' Unlike the earlier steps, this one calls getedatap.
            dt = fmodule.getedatap("[sp_facperformance]", cmd)

            If dt.Rows.Count > 0 Then
                Try
                    datagridView1.ItemsSource = dt.DefaultView
                    ' With 12 rows the label reads "Displaying 12 records."
                    label3.Text = "Displaying " & dt.Rows.Count & " records."
                Catch ex As Exception

                End Try
            Else
                ' With no rows the grid stays empty and label3 keeps ".".
                MsgBox("No Data found")
            End If
        End If

    End Sub
End Class
