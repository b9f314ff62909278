' Fills combo box c1 with the first column of every row returned by the stored procedure
' EE_gettemplate when the window loads. Clicking Button1 then passes the chosen entry as
' @templatecode to EE_gettemplate1 and shows the returned rows read-only in DataGrid1, with a row
' count in label3. The combo box must be filled by the load handler before a selection can exist.
Imports System.Data.SqlClient
Imports DBClass
Partial Public Class Template
    Private Sub Button1_Click(sender As System.Object, e As System.Windows.RoutedEventArgs) Handles Button1.Click
        Dim objdatabase As New Sovereign
        Dim DT1 As New DataTable
        Dim objmeta As New SqlCommand
        Dim prmMeta(0) As SqlParameter
        ' The grid is made visible before the selection check, so it appears even when the handler
        ' exits without loading data.
        DataGrid1.Visibility = Windows.Visibility.Visible

        ' A template must be selected first. With none selected, SelectedItem is Nothing and
        ' nothing is looked up.
        If c1.SelectedItem Is Nothing Then Exit Sub
        ' The parameter value is the item's display text, which the load handler took from column
        ' 0 of EE_gettemplate.
        prmMeta(0) = New SqlParameter("@templatecode", c1.SelectedItem.ToString)
        prmMeta(0).Direction = ParameterDirection.Input
        prmMeta(0).DbType = DbType.String
        DT1 = objdatabase.getExamDataP("EE_gettemplate1", prmMeta)
        DataGrid1.ItemsSource = DT1.DefaultView
        DataGrid1.IsReadOnly = True
        ' With 3 rows returned this reads "Displaying 3 records.".
        label3.Text = "Displaying " & DT1.Rows.Count & " records."
    End Sub

    Private Sub Window1_Loaded(sender As System.Object, e As System.Windows.RoutedEventArgs) Handles Window1.Loaded
        Dim objdatabase As New Sovereign
        Dim dt As New DataTable
        dt = objdatabase.getExamData("EE_gettemplate")
        ' Clearing first keeps entries from being duplicated if the load event runs again.
        c1.Items.Clear()
        If dt.Rows.Count > 0 Then
            For ctr As Int16 = 0 To dt.Rows.Count - 1
                ' Only column 0 of each row is used, and it is added as text.
                c1.Items.Add(dt.Rows(ctr)(0).ToString)
            Next
        End If
    End Sub

    Private Sub Window1_Loaded_1(sender As System.Object, e As System.Windows.RoutedEventArgs) Handles MyBase.Loaded

    End Sub
End Class
