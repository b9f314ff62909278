' Lets an operator pick centres, a question paper code, one batch and a subject, then loads that
' subject's marks into a grid and saves each edited cell straight back through a stored procedure.
' Leaving the code box fills the batch and subject lists, which Button1_Click needs before it can
' run. Button1_Click runs sp_subjective only when fn_subjective1 returns no rows, then reads one
' of five subject functions. The centres, batches and qpcodes fields carry the selection between
' these handlers. Button2_Click runs ee_evalsub for one centre and the code.
Imports System.Windows
Imports System.Windows.Controls
Imports System.Data.SqlClient

Partial Public Class Subjectivemarkentry
    Inherits Window
    ''' <summary>
    ''' Concatenated two-character centre codes: items beginning "01" and "05" give "0105". Both
    ''' Button1_Click and Textbox1A_LostFocus rebuild it, using defaultsccode when no centre is
    ''' selected.
    ''' </summary>
    Dim centres = ""
    ''' <summary>
    ''' Single batch code taken from clbatch in Button1_Click.
    ''' </summary>
    Dim batches = ""
    ''' <summary>
    ''' First six characters of the trimmed code box text, passed to sp_subjective.
    ''' </summary>
    Dim qpcodes = ""
    Dim subject1 = ""
    Dim subject2 = ""
    Dim subject3 = ""
    Dim subject4 = ""
    Public Sub New()

        InitializeComponent()

        ' Insert code required on object creation below this point.
    End Sub
    Private Sub subjectiveentry1_Loaded(sender As Object, e As RoutedEventArgs) Handles subjectiveentry1.Loaded

        ' Cleared on each load; datagrid1_CellEditEnding sets it to 1 after a mark is saved.
        subjective_entry = 0
        Dim dt As New DataTable
        dt = getcentres()
        clcentres.Items.Clear()
        ' Only the first column of getcentres is listed, and the first two characters of each item
        ' are later used as its centre code.
        For i As Integer = 0 To dt.Rows.Count - 1
            clcentres.Items.Add(dt.Rows(i)(0).ToString)
        Next
        ' Grid rows come only from the subject function, so a blank new row would have no slno at
        ' index 34 for update_subjective.
        datagrid1.CanUserAddRows = False
    End Sub

    Private Sub Button1_Click(sender As Object, e As RoutedEventArgs) Handles Button1.Click
        Dim icount As Integer
        ' With no subject chosen in cs1 there is nothing to load, so it returns without a message.
        If cs1.SelectedIndex < 0 Then
            Exit Sub
        End If
        ' Only the first six characters are sent as the qpcode, so "AB1234.5" is queried as
        ' "AB1234".
        If Trim(Textbox1A.Text).Length < 6 Then
            MsgBox("Please Enter the qpcode in XXyyyy.z format.")
            Exit Sub
        End If
        If Trim(Textbox1A.Text) <> "" Then
            centres = ""
            batches = ""
            qpcodes = ""
            'Getting selected centre codes
            If clcentres.SelectedItems.Count = 0 Then
                centres = defaultsccode
            Else
                centres = ""
                For Each item As String In clcentres.SelectedItems
                    centres = centres & item.Substring(0, 2)
                Next
            End If
            If clbatch.SelectedItems.Count = 0 Then
                MsgBox("Please select atleast one batch.")
                Exit Sub
            End If
            batches = ""
            ' The batch list takes one batch, as sp_subjective and fn_subjective1..5 take one.
            For Each item As String In clbatch.SelectedItems
                ' Each pass overwrites batches, so with several batches selected only the last one
                ' in the selection is used.
                batches = item
            Next
            qpcodes = Trim(Textbox1A.Text).Substring(0, 6)
            Dim con As New SqlConnection(CN3)
            Try
                con.Open()
            Catch ex As Exception
                MsgBox("Error in connection. Please check the network connection or try again.")
                Exit Sub
            End Try
            ' Counts the existing rows for this code, centre string and batch; sp_subjective below
            ' runs only when the count is zero, so reloading the same selection does not run it
            ' again.
            Dim str0 = "SELECT count(*) FROM fn_subjective1 (@qpcode, @centrecode, @batchcode)"
            Dim dt0 As New DataTable
            Dim qadapter0 As New SqlDataAdapter(str0, con)
            qadapter0.SelectCommand.CommandType = System.Data.CommandType.Text
            qadapter0.SelectCommand.Parameters.AddWithValue("@qpcode", (Trim(Textbox1A.Text)).Substring(0, 6))
            qadapter0.SelectCommand.Parameters.AddWithValue("@centrecode", If(centres, ""))
            qadapter0.SelectCommand.Parameters.AddWithValue("@batchcode", If(batches, ""))
            qadapter0.Fill(dt0)
            con.Close()
            icount = 0
            For Each dr As DataRow In dt0.Rows
                ' The single count value arrives as a string and is converted to Integer on
                ' assignment.
                icount = dr(0).ToString
            Next
            ' The empty branch means that when rows already exist the code goes straight on to the
            ' read below.
            If icount > 0 Then
            Else
                Dim connection As New System.Data.SqlClient.SqlConnection(CN3)
                Dim command As New System.Data.SqlClient.SqlCommand
                command.CommandType = CommandType.StoredProcedure
                '----- specify the name of the stored procedure
                command.CommandText = "sp_subjective"
                '----- Specify the parameters taken by stored procedure
                Dim param1 As New SqlParameter("@centrecode", SqlDbType.NVarChar)
                command.Parameters.Add(param1)
                param1.Value = centres
                Dim param2 As New SqlParameter("@batchcode", SqlDbType.NVarChar)
                command.Parameters.Add(param2)
                param2.Value = batches
                Dim param3 As New SqlParameter("@qpcode", SqlDbType.NVarChar)
                command.Parameters.Add(param3)
                param3.Value = qpcodes
                '---- Specify connection name
                command.Connection = connection
                connection.Open()
                '---- Execute the command
                command.ExecuteNonQuery()
                If connection.State = ConnectionState.Open Then
                    connection.Close()
                End If
            End If

            ' The subject rows are read through CN1, while the count and sp_subjective used CN3.
            Dim con1 As New SqlConnection(CN1)
            Try
                con1.Open()
            Catch ex As Exception
                MsgBox("Error in connection. Please check the network connection or try again.")
                Exit Sub
            End Try
            Dim str = ""
            ' The subject's position in cs1 chooses the function: index 0 reads fn_subjective1 and
            ' index 4 reads fn_subjective5. The positions follow the row order of
            ' fn_subjective_subjects.
            Select Case cs1.SelectedIndex
                Case 0
                    str = "SELECT * FROM fn_subjective1 (@qpcode, @centrecode, @batchcode)"
                Case 1
                    str = "SELECT * FROM fn_subjective2 (@qpcode, @centrecode, @batchcode)"
                Case 2
                    str = "SELECT * FROM fn_subjective3 (@qpcode, @centrecode, @batchcode)"
                Case 3
                    str = "SELECT * FROM fn_subjective4 (@qpcode, @centrecode, @batchcode)"
                Case 4
                    str = "SELECT * FROM fn_subjective5 (@qpcode, @centrecode, @batchcode)"
            End Select
            Dim dt1 As New DataTable
            Dim qadapter As New SqlDataAdapter(str, con1)
            qadapter.SelectCommand.CommandType = System.Data.CommandType.Text
            qadapter.SelectCommand.Parameters.AddWithValue("@qpcode", (Trim(Textbox1A.Text)).Substring(0, 6))
            qadapter.SelectCommand.Parameters.AddWithValue("@centrecode", If(centres, ""))
            qadapter.SelectCommand.Parameters.AddWithValue("@batchcode", If(batches, ""))
            qadapter.Fill(dt1)
            con1.Close()
            If dt1.Rows.Count > 0 Then
                ' Clearing the source first makes the grid rebuild its columns for the new table.
                datagrid1.ItemsSource = Nothing
                datagrid1.ItemsSource = dt1.DefaultView
                ' Only columns from index 3 onward stay editable, and each edit there is saved
                ' through datagrid1_CellEditEnding.
                datagrid1.Columns(0).IsReadOnly = True
                datagrid1.Columns(1).IsReadOnly = True
                datagrid1.Columns(2).IsReadOnly = True
                Me.label3.Text = "Displaying " + Me.datagrid1.Items.Count.ToString + " Records."
            Else
                datagrid1.ItemsSource = Nothing
                Me.label3.Text = "Displaying " + Me.datagrid1.Items.Count.ToString + " Records."
            End If

        End If

    End Sub

    ''' <summary>
    ''' Saves one edited cell at once. The column header becomes the question number, index 34 of
    ''' the selected row gives slno, and the typed text becomes the value.
    ''' </summary>
    Private Sub datagrid1_CellEditEnding(sender As Object, e As Microsoft.Windows.Controls.DataGridCellEditEndingEventArgs) Handles datagrid1.CellEditEnding
        If e.EditAction = Microsoft.Windows.Controls.DataGridEditAction.Cancel Then
            Exit Sub
        End If
        Dim con As New SqlConnection(CN3)
        Dim command As New SqlCommand
        command.CommandType = CommandType.StoredProcedure
        '----- specify the name of the stored procedure
        command.CommandText = "update_subjective"
        '----- Specify the parameters taken by stored procedure
        Dim param1 As New SqlParameter("@qno", SqlDbType.NVarChar)
        command.Parameters.Add(param1)

        Dim row As DataRowView
        ' Relies on the selected item being the edited row as a DataRowView, and on index 34
        ' holding its slno, so the table from the subject function needs at least 35 columns.
        row = (datagrid1.SelectedItem)
        ' The remarks column is stored as question 99. Edits to slno are ignored, and any other
        ' header is passed unchanged as @qno.
        If UCase(e.Column.Header.ToString) = UCase("remarks") Then
            param1.Value = "99"
        ElseIf UCase(e.Column.Header.ToString) = UCase("slno") Then
            Exit Sub
        Else
            param1.Value = e.Column.Header.ToString

        End If
        Dim param2 As New SqlParameter("@slno", SqlDbType.BigInt)
        command.Parameters.Add(param2)
        param2.Value = row(34).ToString

        Dim param3 As New SqlParameter("@val", SqlDbType.Decimal)
        command.Parameters.Add(param3)

        If UCase(e.Column.Header.ToString) = UCase("remarks") Then
            ' The editing TextBox's ToString gives its type name, a colon and the text, so
            ' removing the prefix and trimming leaves the typed text. An entry of "a" or "A"
            ' stores 0.0; anything else, including a blank, stores 1.0.
            If UCase(Trim(Replace(e.EditingElement.ToString, "System.Windows.Controls.TextBox:", ""))) = "A" Then
                param3.Value = 0.0
            Else
                param3.Value = 1.0
            End If
        Else
            ' Val reads leading numeric text, so " 12.5" saves 12.5 and a non-numeric entry saves
            ' 0.
            param3.Value = Val(Replace(e.EditingElement.ToString, "System.Windows.Controls.TextBox:", ""))
        End If
        '---- Specify connection name
        command.Connection = con
        command.CommandTimeout = 5000
        Try
            con.Open()
        Catch ex As Exception
            MsgBox("Error in connection. Please check the network connection or try again.")
            Exit Sub
        End Try
        '---- Execute the command
        Try
            command.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox("Error in saving the mark. Please try again.")
            Exit Sub
        Finally
            con.Close()
        End Try
        ' Reached only after a successful save, because connection and save errors return before
        ' it.
        subjective_entry = 1
    End Sub

    Private Sub datagrid1_RowEditEnding(sender As Object, e As Microsoft.Windows.Controls.DataGridRowEditEndingEventArgs) Handles datagrid1.RowEditEnding

    End Sub

    Private Sub datagrid1_SelectedCellsChanged(sender As Object, e As Microsoft.Windows.Controls.SelectedCellsChangedEventArgs) Handles datagrid1.SelectedCellsChanged

    End Sub

    Private Sub clcentres_SelectionChanged(sender As Object, e As SelectionChangedEventArgs) Handles clcentres.SelectionChanged

    End Sub

    ''' <summary>
    ''' Refreshes the batch and subject lists for the current centres and code whenever the code box
    ''' loses focus, so Button1_Click sees lists that match them.
    ''' </summary>
    Private Sub Textbox1A_LostFocus(sender As Object, e As RoutedEventArgs)
        Dim xx = Me.clcentres.SelectedValue
        'Getting selected centre codes
        If clcentres.SelectedItems.Count = 0 Then
            centres = defaultsccode
        Else
            centres = ""
            For Each item As String In clcentres.SelectedItems
                centres = centres & item.Substring(0, 2)

            Next
        End If

        ' Longer codes are cut to six characters, so "AB1234.5" becomes "AB1234". Shorter ones
        ' stop here with a message, leaving clbatch and cs1 as they were.
        Dim qpcode = Trim(Me.Textbox1A.Text)
        If qpcode.ToString.Length > 6 Then
            qpcode = qpcode.ToString.Substring(0, 6)
        Else
            If qpcode.ToString.Length < 6 Then
                MsgBox("Check qpcode.")
                Exit Sub
            End If
        End If
        Dim con As New SqlConnection(CN1)
        Dim command As New SqlCommand
        command.CommandType = CommandType.StoredProcedure
        '----- specify the name of the stored procedure
        command.CommandText = "fetch_batchcode1"
        '----- Specify the parameters taken by stored procedure
        Dim param1 As New SqlParameter("@centrecode", SqlDbType.NVarChar)
        command.Parameters.Add(param1)
        param1.Value = centres
        Dim param2 As New SqlParameter("@qpcode", SqlDbType.NVarChar)
        command.Parameters.Add(param2)
        param2.Value = CStr(qpcode)
        '---- Specify connection name
        command.Connection = con
        con.Open()
        Dim reader1 As SqlDataReader = Nothing
        ' Execute the SELECT command
        reader1 = command.ExecuteReader()
        ' The old batches are cleared only after the reader is open, and the first column of each
        ' row becomes one batch entry.
        Me.clbatch.Items.Clear()
        ' Loop over the results
        While reader1.Read()
            Dim zfgh = reader1(0).ToString
            Me.clbatch.Items.Add(zfgh)
        End While
        If con.State = ConnectionState.Open Then
            con.Close()
        End If
        ' This test always holds here, because shorter codes have already exited above.
        If Trim(Me.Textbox1A.Text) <> "" And Trim(Me.Textbox1A.Text).Length >= 6 Then
            Dim con2 As New SqlConnection(CN3)
            Try
                con2.Open()
            Catch ex As Exception
                MsgBox("Error in connection. Please check the network connection or try again.")
                Exit Sub
            End Try
            Dim dt2 As New DataTable
            Dim adp2 As New SqlDataAdapter

            adp2 = New SqlDataAdapter("SELECT * FROM fn_subjective_subjects (@qpcode)", con2)
            adp2.SelectCommand.CommandType = CommandType.Text
            adp2.SelectCommand.Parameters.AddWithValue("@qpcode", qpcode)
            adp2.Fill(dt2)
            ' The first column of each row becomes one cs1 entry, and its position is the index
            ' that Button1_Click maps to fn_subjective1 through fn_subjective5.
            cs1.Items.Clear()
            Dim subjects(5) As String
            Dim i As Integer = 0
            For Each r As DataRow In dt2.Rows
                cs1.Items.Add(r(0).ToString)
                subjects(i) = r(0).ToString
                i = i + 1
            Next
        End If

    End Sub

    Private Sub datagrid1_SelectionChanged(sender As Object, e As SelectionChangedEventArgs) Handles datagrid1.SelectionChanged

    End Sub

    Private Sub Subjectivemarkentry_Closed(sender As Object, e As EventArgs) Handles Me.Closed

    End Sub

    Private Sub Button2_Click(sender As Object, e As RoutedEventArgs) Handles Button2.Click
        ' Runs only when a centre is selected and the code box is not empty; otherwise the click
        ' does nothing.
        If clcentres.SelectedItem IsNot Nothing AndAlso clcentres.SelectedItem.ToString.Substring(0, 2) <> "" And Trim(Me.Textbox1A.Text) <> "" Then
            Try
                Dim connection1 As New System.Data.SqlClient.SqlConnection(CN5s)
                Dim command1 As New System.Data.SqlClient.SqlCommand
                command1.CommandType = CommandType.StoredProcedure
                '----- specify the name of the stored procedure
                command1.CommandText = "ee_evalsub"
                '----- Specify the parameters taken by stored procedure

                Dim param0 As New SqlParameter("@centrecode", SqlDbType.VarChar, 10)
                ' Only the first selected centre's two-character code is sent, not the
                ' concatenated centres string.
                param0.Value = clcentres.SelectedItem.ToString.Substring(0, 2)
                command1.Parameters.Add(param0)

                Dim param As New SqlParameter("@qpcode", SqlDbType.VarChar, 10)
                ' Unlike the other handlers, this sends the full trimmed text rather than only its
                ' first six characters.
                param.Value = Trim(Me.Textbox1A.Text)
                command1.Parameters.Add(param)

                command1.CommandTimeout = 5000
                '---- Specify connection name
                command1.Connection = connection1

                Dim dt As New DataTable
                Dim da1 As New SqlDataAdapter(command1)
                ' Fill opens and closes connection1 itself, and the table it returns is not used
                ' further.
                da1.Fill(dt)

                command1.Dispose()
                MsgBox("Completed.")
            Catch ex As Exception
                ' Any failure, including a failure to connect, shows this one message.
                MsgBox("Error in evaluation.")
                Exit Sub
            End Try

        End If

    End Sub

    Private Sub subjectiveentry1_Loaded_1(sender As Object, e As RoutedEventArgs) Handles MyBase.Loaded

    End Sub

    Private Sub Textbox1A_TextChanged(sender As Object, e As TextChangedEventArgs) Handles Textbox1A.TextChanged

    End Sub

    Private Sub clbatch_SelectionChanged(sender As Object, e As SelectionChangedEventArgs) Handles clbatch.SelectionChanged

    End Sub

    Private Sub cs1_SelectionChanged(sender As Object, e As SelectionChangedEventArgs) Handles cs1.SelectionChanged

    End Sub
End Class
