' Searches batch associations for one centre through a window with a centre list, a batch list and
' a free-text box. On load the centre list is filled from fn_applicablecentresall or
' fn_applicablecentres, depending on the shared applicablecentres value. When the centre list
' loses focus, the batch list is refilled from fn_bcodes for the selected centres. The search
' button then builds a full-text CONTAINS condition from the selected batches, or from the typed
' text when no batch is selected. It filters batchassociation by that condition and the centre
' code, and shows the rows in the grid.
Imports System.Data.SqlClient

Public Class Batchassociation


    Private Sub Window1_Loaded(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles Window1.Loaded
        Dim CN1 As New SqlConnection(fmodule.CN1)
        Try
            CN1.Open()

        Catch ex As Exception
            MsgBox("Error in connection. Please check the network connection or try again.")
            Exit Sub
        End Try
        Dim dt As New DataTable
        Dim da As New SqlDataAdapter
        ' A value of "*" lists every centre; any other value is passed to the database function as
        ' the centre filter.
        If applicablecentres = "*" Then
            da = New SqlDataAdapter("SELECT * FROM fn_applicablecentresall () order by applicablecentre", CN1)

        Else
            da = New SqlDataAdapter("SELECT * FROM fn_applicablecentres (@centres) order by applicablecentre", CN1)
            ' A Nothing value is sent as an empty string rather than as a missing parameter.
            da.SelectCommand.Parameters.AddWithValue("@centres", If(applicablecentres, ""))
        End If
        da.SelectCommand.CommandType = CommandType.Text

        da.Fill(dt)
        CN1.Close()


        ' Clearing first keeps the list from holding duplicates if the window loads again.
        clcentres.Items.Clear()
        For Each row As DataRow In dt.Rows
            clcentres.Items.Add(row.Item(0).ToString)

        Next
    End Sub
    Private Sub batch_button_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles batch_button.Click

        Dim centre As String = ""
        Dim batches As String = ""
        Dim bstring As String = ""
        If clcentres.SelectedItems.Count = 0 Then
            ' With no centre selected, the search falls back to the shared default centre code.
            centre = defaultsccode
        ElseIf clcentres.SelectedItems.Count = 1 Then
            For Each itemchecked As String In clcentres.SelectedItems
                ' The centre code is taken as the first two characters of the selected list entry.
                centre = centre & itemchecked.Substring(0, 2)

            Next
        Else
            MsgBox("Please select only one centre.")
            Exit Sub
        End If


        If (Trim(textbox1.Text) <> "") Then 'Then if the appropriate fields are entered
            If (clbatch.SelectedItems.Count = 0) Then
                ' Typed text becomes a quoted prefix term: abc becomes "abc*", which matches words
                ' starting with abc. Embedded quotes are stripped so they cannot break the term.
                batches = """" & Replace(Trim(textbox1.Text), """", "") & "*"""
            End If
        End If
        ' Selected batches take priority over typed text and replace it.
        If clbatch.SelectedItems.Count > 0 Then
            batches = ""
            For Each itemchecked As String In clbatch.SelectedItems
                batches = batches & itemchecked & " OR "

            Next

            ' These trims remove the trailing " OR " left by the loop, so "B1 OR B2 OR " becomes
            ' "B1 OR B2".
            batches = batches.ToString.TrimEnd(" "c)
            batches = batches.ToString.TrimEnd("R"c)
            batches = batches.ToString.TrimEnd("O"c)
            batches = batches.ToString.TrimEnd(" "c)
            batches = batches & ""

        Else
            ' The search needs either a selected batch or non-blank text.
            If (clbatch.SelectedItems.Count = 0) And (Trim(textbox1.Text) = "") Then 'Then if the appropriate fields are entered
                MsgBox("Insufficient input.")
                Exit Sub
            End If
        End If
        Dim CN1 As New SqlConnection(fmodule.CN3)
        Try
            CN1.Open()

        Catch ex As Exception
            MsgBox("Error in connection. Please check the network connection or try again.")
            Exit Sub
        End Try
        Dim selectcommand As String
        Dim dt As New DataTable
        selectcommand = "SELECT * FROM batchassociation WHERE  CONTAINS((*), @batches) " & " and cstudy=@centre"
        Dim da As New SqlDataAdapter(selectcommand, CN1)
        da.SelectCommand.CommandType = CommandType.Text
        da.SelectCommand.Parameters.AddWithValue("@batches", batches)
        da.SelectCommand.Parameters.AddWithValue("@centre", centre)

        ' Finally closes the connection even when Fill throws, while the exception still
        ' propagates.
        Try
            da.Fill(dt)
        Finally
            CN1.Close()
        End Try
        datagrid1.ItemsSource = dt.DefaultView

        label3.Text = "Displaying " & dt.Rows.Count & " records."
        CN1.Close()
    End Sub

    Private Sub clcentres_LostFocus(sender As Object, e As System.Windows.RoutedEventArgs) Handles clcentres.LostFocus
        Dim centre As String = ""
        For Each itemchecked As String In clcentres.SelectedItems
            ' Two-character codes from every selected entry are concatenated, so two selections
            ' give a four-character string.
            centre = centre & itemchecked.Substring(0, 2)
        Next
        Dim CN1 As New SqlConnection(fmodule.CN3)
        Try
            CN1.Open()

        Catch ex As Exception
            MsgBox("Error in connection.")
            Exit Sub
        End Try

        Dim dt As New DataTable
        Dim da As New SqlDataAdapter
        da = New SqlDataAdapter("SELECT * FROM fn_bcodes (@centre)", CN1)
        da.SelectCommand.CommandType = CommandType.Text
        da.SelectCommand.Parameters.AddWithValue("@centre", centre)
        da.Fill(dt)
        CN1.Close()

        ' Clearing first removes the batches of the previously chosen centre.
        clbatch.Items.Clear()
        For Each row As DataRow In dt.Rows
            clbatch.Items.Add(row.Item(0).ToString)
        Next
    End Sub

    Private Sub clcentres_SelectionChanged(sender As System.Object, e As System.Windows.Controls.SelectionChangedEventArgs) Handles clcentres.SelectionChanged

    End Sub

    Private Sub Window1_Loaded_1(sender As System.Object, e As System.Windows.RoutedEventArgs) Handles MyBase.Loaded

    End Sub
End Class
