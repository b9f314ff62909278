' Lets a user narrow a Crystal report of students by centre, batch, student ID prefix and question
' paper code prefix. On load, the centre list is filled from a database function. Leaving that
' list fills the batch list with codes for the chosen centres, keyed by the first two characters
' of each centre entry. The button turns the selections and the two text boxes into a record
' selection formula on the shared report and shows it in the viewer, but only when at least one
' text box is filled.
Imports System.Windows
Imports System.Data.SqlClient
Imports System.Data.OleDb
Public Class BatchReport

    ''' <summary>
    ''' One report instance serves every click, so each run overwrites the selection formula set by
    ''' the previous one.
    ''' </summary>
    Dim report1 As New batch

    Private Sub Batchreport1_Loaded(sender As Object, e As RoutedEventArgs) Handles Batchreport1.Loaded
        Dim conn1 As New SqlClient.SqlConnection(CN1)

        Try
            conn1.Open()
        Catch ex As Exception
            MsgBox("Error in connection. Please check the network connection or try again.")
            Exit Sub
        End Try

        Dim dt As New DataTable
        Dim da As New SqlClient.SqlDataAdapter

        ' An applicablecentres value of "*" lists all centres; any other value goes to the
        ' filtered function as a parameter, with Nothing sent as an empty string.
        If applicablecentres = "*" Then
            da = New SqlClient.SqlDataAdapter("SELECT * FROM fn_applicablecentresall () order by applicablecentre", conn1)
        Else
            da = New SqlClient.SqlDataAdapter("SELECT * FROM fn_applicablecentres (@centres) order by applicablecentre", conn1)
            da.SelectCommand.Parameters.AddWithValue("@centres", If(applicablecentres, ""))
        End If

        da.SelectCommand.CommandType = CommandType.Text

        Try
            da.Fill(dt)
        Finally
            ' The connection is disposed even when Fill throws, though that exception still leaves
            ' the handler.
            conn1.Dispose()
        End Try

        clcentres.Items.Clear()

        ' Only the first column of each row is shown.
        For Each c As DataRow In dt.Rows
            clcentres.Items.Add(c(0).ToString)
        Next

    End Sub

    Private Sub clcentres_LostFocus(sender As Object, e As RoutedEventArgs) Handles clcentres.LostFocus
        Dim centres As String = ""

        ' Each selected centre must be at least two characters long, or Substring throws. The
        ' prefixes are joined with no separator, so centres "AB x" and "CD y" send "ABCD".
        For Each centre As String In clcentres.SelectedItems
            centres &= centre.Substring(0, 2)
        Next

        Dim conn2 As New SqlClient.SqlConnection(CN3)

        Try
            conn2.Open()
        Catch ex As Exception
            MsgBox("Error in connection.")
            Exit Sub
        End Try

        Dim dt As New DataTable
        Dim da As New SqlClient.SqlDataAdapter

        da = New SqlClient.SqlDataAdapter("SELECT * FROM fn_bcodes (@centres)", conn2)
        da.SelectCommand.Parameters.AddWithValue("@centres", centres)

        da.SelectCommand.CommandType = CommandType.Text

        Try
            da.Fill(dt)
        Finally
            conn2.Dispose()
        End Try

        clbatch.Items.Clear()

        For Each c As DataRow In dt.Rows
            clbatch.Items.Add(c(0).ToString)
        Next

    End Sub

    Private Sub batch_button_Click(sender As Object, e As RoutedEventArgs) Handles batch_button.Click

        Dim scl As String = ""
        Dim sql As String = ""
        ' With no centre selected, the centre filter falls back to defaultsccode.
        If clcentres.SelectedItems.Count = 0 Then
            scl = "{studnamev.cstudy} ='" & defaultsccode & "'"
        Else
            scl = "{studnamev.cstudy} in ["""

            For Each centre As String In clcentres.SelectedItems
                scl &= centre.Substring(0, 2) & ""","""
            Next

            ' The loop leaves a trailing comma and quote. For "AB x" and "CD y" the text ends
            ' ["AB","CD"," and these two trims plus the bracket turn it into ["AB","CD"].
            scl = scl.ToString.TrimEnd(""""c)
            scl = scl.ToString.TrimEnd(","c)
            scl &= "]"

        End If

        ' An empty batch filter is left out of the formula rather than joined with "and".
        If clbatch.SelectedItems.Count = 0 Then
            sql = ""
        Else
            sql = "{studnamev.batchcode} in ["""

            For Each batch As String In clbatch.SelectedItems
                sql &= batch & ""","""
            Next

            sql = sql.ToString.TrimEnd(""""c)
            sql = sql.ToString.TrimEnd(","c)
            sql &= "]"

        End If

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        ' The report's first data source connection is pointed at the current settings before the
        ' formula is applied.
        report1.DataSourceConnections(0).SetConnection(ip, db, usr, sec)
        report1.Refresh()

        ' Text box 1 filters on student ID prefix and text box 2 on question paper code prefix.
        ' Each is trimmed, upper-cased and quote-escaped, and the centre filter is appended in
        ' every branch.
        If Trim(textbox1.Text) <> "" And Trim(textbox2.Text) <> "" Then
            If sql = "" Then
                report1.RecordSelectionFormula = "{studnamev.studentid} startswith '" & FormulaText(UCase(Trim(textbox1.Text))) & "' and {batch_repv1.qpcode} startswith  '" & FormulaText(UCase(Trim(textbox2.Text))) & "' and " & scl
            Else
                report1.RecordSelectionFormula = "{studnamev.studentid} startswith '" & FormulaText(UCase(Trim(textbox1.Text))) & "' and {batch_repv1.qpcode} startswith  '" & FormulaText(UCase(Trim(textbox2.Text))) & "' and " & scl & " and " & sql
            End If
        ElseIf Trim(textbox1.Text) <> "" Then
            If sql = "" Then
                report1.RecordSelectionFormula = "{studnamev.studentid} startswith '" & FormulaText(UCase(Trim(textbox1.Text))) & "'  and " & scl
            Else
                report1.RecordSelectionFormula = "{studnamev.studentid} startswith '" & FormulaText(UCase(Trim(textbox1.Text))) & "'  and " & scl & " and " & sql
            End If
        ElseIf Trim(textbox2.Text) <> "" Then
            If sql = "" Then
                report1.RecordSelectionFormula = "{batch_repv1.qpcode} startswith  '" & FormulaText(UCase(Trim(textbox2.Text))) & "' and " & scl
            Else
                report1.RecordSelectionFormula = "{batch_repv1.qpcode} startswith  '" & FormulaText(UCase(Trim(textbox2.Text))) & "' and " & scl & " and " & sql
            End If
        Else
            ' The cursor is reset here because this exit skips the reset at the end.
            MsgBox("Please give input to process.")
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            Exit Sub
        End If

        report1.Refresh()
        CrystalReportViewer1.ReportSource = report1
        CrystalReportViewer1.Show()
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

    End Sub

    ''' <summary>
    ''' Doubling single quotes lets user text sit inside a single-quoted formula literal without
    ''' ending it.
    ''' </summary>
    Private Function FormulaText(value As String) As String
        Return value.Replace("'", "''")
    End Function
End Class
