' Fills a centre list when the window loads, fills a batch list from the chosen centres when that
' list loses focus, and on the button click builds a record selection formula for report1 and
' shows it in the viewer. The handlers depend on that order: the click reads the selections made
' in both lists. Centre codes are always taken as the first two characters of each listed centre.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Windows.Forms

Partial Public Class BatchReportM

    ''' <summary>
    ''' One report instance is reused across clicks; each click resets its connection and replaces
    ''' its selection formula.
    ''' </summary>
    Dim report1 As New Hreport
    Private Sub BatchreportM_Loaded(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles Me.Loaded

        Dim con As New SqlConnection(CN1)
        Dim da As New SqlDataAdapter
        Dim dt As New DataTable
        Dim dr As DataRow

        Try
            con.Open()
        Catch ex As Exception
            ' On a failed open the centre list is left as it was.
            MsgBox("Error in connection. Please check the network connection or try again.")
            Exit Sub
        End Try

        ' "*" selects every centre; any other value goes to fn_applicablecentres as a parameter,
        ' with Nothing sent as an empty string.
        If applicablecentres = "*" Then
            da = New SqlDataAdapter("SELECT * FROM fn_applicablecentresall () order by applicablecentre", con)
        Else
            da = New SqlDataAdapter("SELECT * FROM fn_applicablecentres (@centres) order by applicablecentre", con)
            da.SelectCommand.Parameters.AddWithValue("@centres", If(applicablecentres, ""))
        End If
        da.SelectCommand.CommandType = CommandType.Text
        ' Finally closes the connection even when Fill throws; the exception still propagates.
        Try
            da.Fill(dt)
        Finally
            con.Close()
        End Try

        ' Only the first column of each row is listed.
        clcentres.Items.Clear()
        For Each dr In dt.Rows
            clcentres.Items.Add(dr.Item(0).ToString)
        Next

    End Sub

    ''' <summary>
    ''' Runs on every focus loss, so the batch list is rebuilt and earlier batch selections are
    ''' cleared.
    ''' </summary>
    Private Sub clcentres_LostFocus(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles clcentres.LostFocus

        Dim con As New SqlConnection(CN3)
        Dim da As New SqlDataAdapter
        Dim dt As New DataTable
        Dim dr As DataRow
        Dim cnt As String = ""

        Dim term As String = ""


        ' Codes are joined with no separator, e.g. "BH..." and "SR..." give "BHSR"; each item
        ' needs at least two characters.
        For Each term In clcentres.SelectedItems
            cnt = cnt & term.Substring(0, 2)
        Next

        Try
            con.Open()
        Catch ex As Exception
            MsgBox("Error in connection.")
            Exit Sub
        End Try

        da = New SqlDataAdapter("SELECT * FROM fn_bcodes (@centres)", con)
        da.SelectCommand.Parameters.AddWithValue("@centres", cnt)
        da.SelectCommand.CommandType = CommandType.Text
        Try
            da.Fill(dt)
        Finally
            con.Close()
        End Try
        clbatch.Items.Clear()
        For Each dr In dt.Rows
            clbatch.Items.Add(dr.Item(0).ToString)
        Next


    End Sub

    Private Sub batch_button_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles batch_button.Click

        Dim cnt As String = ""
        Dim term As String
        Dim bt As String = ""
        Dim term1 As String

        ' With no centre selected the filter falls back to defaultsccode.
        If clcentres.SelectedItems.Count = 0 Then
            cnt = "{pq1.centre} ='" & defaultsccode & "'"
        Else
            ' Example: "BH..." and "SR..." build in ["BH","SR"," ; trimming the quote, then the
            ' comma, and adding ] gives in ["BH","SR"].
            cnt = "{pq1.centre} in [""" ' in []

            For Each term In clcentres.SelectedItems
                cnt = cnt & term.Substring(0, 2) & """,""" ' bhsbhsr","
            Next
            cnt = cnt.ToString.TrimEnd(Chr(34)) 'bhsbhsr,
            cnt = cnt.ToString.TrimEnd(Chr(44)) 'bhsbhsr
            cnt = cnt & "]"
        End If

        ' An empty bt means batches are not filtered and the clause is left out below.
        If clbatch.SelectedItems.Count = 0 Then
            bt = ""
        Else
            bt = "{pq1.batchcode} in ["""

            For Each term1 In clbatch.SelectedItems
                bt = bt & term1 & """,""" '...b01","
            Next
            bt = bt.ToString.TrimEnd(Chr(34)) 'b01,
            bt = bt.ToString.TrimEnd(Chr(44)) 'b01

            bt = bt & "]"
        End If


        Windows.Forms.Cursor.Current = Cursors.WaitCursor

        ' The connection is set before the formula is assigned.
        report1.DataSourceConnections.Item(0).SetConnection(ip, db, usr, sec)
        report1.Refresh()

        'textbox1.text     student id     textbox2.text   qpcode

        If Trim(textbox1.Text) <> "" And Trim(textbox2.Text) <> "" Then
            If bt = "" Then
                report1.RecordSelectionFormula = "{pq1.studentid} startswith '" & FormulaLiteral(UCase(Trim(textbox1.Text))) & "' and {pq1.qpcode} startswith  '" & FormulaLiteral(UCase(Trim(textbox2.Text))) & "' and " & cnt

            Else
                report1.RecordSelectionFormula = "{pq1.studentid} startswith '" & FormulaLiteral(UCase(Trim(textbox1.Text))) & "' and {pq1.qpcode} startswith  '" & FormulaLiteral(UCase(Trim(textbox2.Text))) & "' and " & cnt & " and " & bt
            End If
        ElseIf Trim(textbox1.Text) <> "" Then
            If bt = "" Then
                report1.RecordSelectionFormula = "{pq1.studentid} startswith '" & FormulaLiteral(UCase(Trim(textbox1.Text))) & "'  and " & cnt
            Else
                report1.RecordSelectionFormula = "{pq1.studentid} startswith '" & FormulaLiteral(UCase(Trim(textbox1.Text))) & "'  and " & cnt & " and " & bt
            End If
        ElseIf Trim(textbox2.Text) <> "" Then
            If bt = "" Then
                report1.RecordSelectionFormula = "{pq1.qpcode} startswith  '" & FormulaLiteral(UCase(Trim(textbox2.Text))) & "' and " & cnt
            Else
                report1.RecordSelectionFormula = "{pq1.qpcode} startswith  '" & FormulaLiteral(UCase(Trim(textbox2.Text))) & "' and " & cnt & " and " & bt
            End If
        Else

            ' With both boxes empty nothing is shown and the cursor is restored before leaving.
            MsgBox("Please give input to process.")
            Windows.Forms.Cursor.Current = Cursors.Default
            Exit Sub
        End If


        ' Refreshes again after the formula is set, then hands the report to the viewer.
        report1.Refresh()
        CrystalReportViewer1.ReportSource = report1
        CrystalReportViewer1.Show()

        Windows.Forms.Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' Doubles single quotes so user text stays inside the single-quoted literal, e.g. O'NEIL
    ''' becomes O''NEIL.
    ''' </summary>
    Private Shared Function FormulaLiteral(ByVal value As String) As String
        Return value.Replace("'", "''")
    End Function

End Class
