' Loads and filters student details in a WPF window by calling stored procedures through a
' Sovereign instance, whose getSovereignEDataP takes a procedure name and a parameter array and
' returns a DataTable. On load, the class list is filled with 5 to 13 and the centre list comes
' from ES_getcentres. Leaving the class box reloads the batch list for the chosen centre and
' class. The button then sends centre, class, the selected batches and an optional number to
' ES_getstudentdetail and shows the rows in the grid.
Imports System.Windows
Imports System.Windows.Controls
Imports System.Data.SqlClient
Imports DBClass
Partial Public Class Studentdetail
    Inherits Window
    Private Sub Stud_button_Click(sender As Object, e As RoutedEventArgs) Handles Stud_button.Click
        Dim xx As New Sovereign

        ' VB's And does not short-circuit, so this line only tests for Nothing. The ToString calls
        ' are kept in the nested If so they run only when both selections exist.
        If clcentres.Items.Count > 0 And Not IsNothing(clcentres.SelectedItem) And c1.Items.Count > 0 And Not IsNothing(c1.SelectedItem) Then
            If clcentres.SelectedItem.ToString() <> "" And c1.SelectedItem.ToString() <> "" Then

                Dim dt As New DataTable()
                Dim cmd As New SqlCommand()
                Dim clparams(3) As SqlParameter
                Dim cent As String()
                Dim classs As String
                ' Only the text before the first hyphen is sent as the centre, so "12-North" gives
                ' "12". An item without a hyphen is sent whole.
                cent = clcentres.SelectedItem.ToString().Split("-")
                clparams(0) = New SqlParameter("@centre", cent(0))
                clparams(0).Direction = ParameterDirection.Input
                clparams(0).DbType = DbType.String
                clparams(1) = New SqlParameter("@class", c1.SelectedItem.ToString)
                clparams(1).Direction = ParameterDirection.Input
                clparams(1).DbType = DbType.String
                classs = ""
                ' Builds a comma-joined list of trimmed batch names, so selections "A " and "B"
                ' give "A,B," before the trailing comma is cut.
                For Each x As String In clbatch.SelectedItems
                    classs = classs & Trim(x) & ","
                Next

                classs = classs.TrimEnd(",")

                ' With no batch selected, DBNull is sent rather than an empty string.
                If classs = "" Then
                    clparams(2) = New SqlParameter("@batches", DBNull.Value)
                Else
                    clparams(2) = New SqlParameter("@batches", classs)
                End If
                ' Only a truly empty box sends DBNull. Text of spaces alone is trimmed and sent as
                ' an empty string.
                If textbox1.Text = "" Then
                    clparams(3) = New SqlParameter("@eno", DBNull.Value)
                Else
                    clparams(3) = New SqlParameter("@eno", Trim(textbox1.Text))
                End If
                clparams(3).Direction = ParameterDirection.Input
                clparams(3).DbType = DbType.String


                clparams(2).Direction = ParameterDirection.Input
                clparams(2).DbType = DbType.String
                ' The four parameters must match what ES_getstudentdetail expects by name.
                dt = xx.getSovereignEDataP("ES_getstudentdetail", clparams)
                datagrid1.ItemsSource = dt.DefaultView
                ' The count shown comes from the whole returned table, including zero when nothing
                ' matches.
                label3.Text = "Displaying " & dt.Rows.Count & " records."

            End If
        End If


    End Sub
    Private Sub Studentdetails_Loaded(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles Studentdetails.Loaded

        Dim xx As New Sovereign
        c1.Items.Clear()
        ' The class choices are the fixed strings "5" through "13", and these strings are sent as
        ' @class.
        For i As Int16 = 5 To 13 Step 1
            c1.Items.Add(i.ToString())

        Next

        Dim dtt As New DataTable()
        Dim cmds As New SqlCommand()
        Dim clparamss(0) As SqlParameter
        ' applicablecentres is passed unchanged. Each first-column value that comes back becomes
        ' one centre entry, which the other handlers split on its hyphen.
        clparamss(0) = New SqlParameter("@centres", applicablecentres)
        clparamss(0).Direction = ParameterDirection.Input
        clparamss(0).DbType = DbType.String

        dtt = xx.getSovereignEDataP("ES_getcentres", clparamss)
        clcentres.Items.Clear()
        If dtt.Rows.Count > 0 Then
            For Each dr As DataRow In dtt.Rows
                clcentres.Items.Add(dr(0).ToString)

            Next
        End If

    End Sub

    Private Sub clcentres_LostFocus(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles clcentres.LostFocus

    End Sub

    Private Sub clcentres_SelectionChanged(ByVal sender As Object, ByVal e As System.Windows.Controls.SelectionChangedEventArgs) Handles clcentres.SelectionChanged

    End Sub

    Private Sub datagrid1_SelectionChanged(ByVal sender As Object, ByVal e As System.Windows.Controls.SelectionChangedEventArgs) Handles datagrid1.SelectionChanged

    End Sub

    Private Sub Studentdetails_Loaded_1(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles Me.Loaded

    End Sub

    Private Sub c1_LostFocus(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles c1.LostFocus
        Dim xx As New Sovereign


        ' The batch list is cleared even when no query follows, so batches from an earlier centre
        ' or class never stay selectable.
        clbatch.Items.Clear()
        If clcentres.Items.Count > 0 And Not IsNothing(clcentres.SelectedItem) And c1.Items.Count > 0 And Not IsNothing(c1.SelectedItem) Then
            If clcentres.SelectedItem.ToString() <> "" And c1.SelectedItem.ToString() <> "" Then
                Dim dt As New DataTable()
                Dim cmd As New SqlCommand()
                Dim clparams(1) As SqlParameter

                Dim cent As String()
                cent = clcentres.SelectedItem.ToString().Split("-")
                clparams(0) = New SqlParameter("@centre", cent(0))
                clparams(0).Direction = ParameterDirection.Input
                clparams(0).DbType = DbType.String
                ' The centre and class are built the same way as in the button handler, so the
                ' listed batches match the ones the later search filters on.
                clparams(1) = New SqlParameter("@class", c1.SelectedItem.ToString)
                clparams(1).Direction = ParameterDirection.Input
                clparams(1).DbType = DbType.String

                dt = xx.getSovereignEDataP("ES_getclassbatch", clparams)

                If dt.Rows.Count > 0 Then

                    For Each dr As Object In dt.Rows
                        clbatch.Items.Add(dr.Item(0).ToString)
                    Next
                End If

            End If
        End If

    End Sub
End Class
