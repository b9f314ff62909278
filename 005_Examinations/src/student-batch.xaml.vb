' Loads the choice lists when the window opens, then fills datagrid1 from stored procedures when
' batch_button is clicked. The click handler reads selections that Loaded fills. A non-blank
' textbox1 takes precedence over the lists.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.Windows

Partial Public Class k
    Private Sub sbatch_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded

        c1.Items.Clear()

        ' c1 receives the text "5" through "12", eight items, and that text is later sent as
        ' @class.
        For i As Int16 = 5 To 12
            c1.Items.Add(i.ToString)
        Next

        Dim dt As New DataTable
        Dim cmd As New SqlCommand
        Dim pm(0) As SqlParameter
        pm(0) = New SqlParameter("@centres", applicablecentres)
        pm(0).Direction = ParameterDirection.Input
        pm(0).DbType = DbType.String
        cmd.Parameters.Add(pm(0))
        dt = getsdatap("ES_getcentres", cmd)

        clcentres.Items.Clear()
        ' An empty result leaves clcentres empty, so the list branch of the click handler cannot
        ' run.
        If dt.Rows.Count > 0 Then
            For Each dr As DataRow In dt.Rows
                clcentres.Items.Add(dr(0).ToString)
            Next
        End If

    End Sub

    Private Sub batch_button_Click(sender As Object, e As RoutedEventArgs) Handles batch_button.Click
        If Trim(textbox1.Text) <> "" Then

            ' The grid is cleared first, so an exception from the query leaves it blank rather
            ' than showing stale rows.
            datagrid1.ItemsSource = Nothing
            Dim dt As New DataTable
            Dim cmd As New SqlCommand
            Dim pm(0) As SqlParameter
            pm(0) = New SqlParameter("@eno", Trim(textbox1.Text))
            pm(0).Direction = ParameterDirection.Input
            pm(0).DbType = DbType.String
            cmd.Parameters.Add(pm(0))
            dt = getsdatap("ES_getsbatch1", cmd)
            datagrid1.ItemsSource = dt.DefaultView

        Else

            datagrid1.ItemsSource = Nothing
            ' The Nothing checks must pass before the nested If calls ToString on the selections.
            If clcentres.Items.Count > 0 And Not IsNothing(clcentres.SelectedItem) And c1.Items.Count > 0 And Not IsNothing(c1.SelectedItem) Then

                If clcentres.SelectedItem.ToString <> "" And c1.SelectedItem.ToString <> "" Then

                    Dim dt As New DataTable
                    Dim cmd As New SqlCommand
                    Dim pm(1) As SqlParameter
                    ' Only the text before the first hyphen is sent, so "A1-North" becomes "A1".
                    Dim centre() As String = clcentres.SelectedItem.ToString.Split("-"c)
                    pm(0) = New SqlParameter("@centre", centre(0))
                    pm(0).Direction = ParameterDirection.Input
                    pm(0).DbType = DbType.String
                    cmd.Parameters.Add(pm(0))
                    pm(1) = New SqlParameter("@class", c1.SelectedItem.ToString)
                    pm(1).Direction = ParameterDirection.Input
                    pm(1).DbType = DbType.String
                    cmd.Parameters.Add(pm(1))
                    dt = getsdatap("ES_getsbatch", cmd)
                    datagrid1.ItemsSource = dt.DefaultView

                End If

            End If
        End If

    End Sub

End Class
