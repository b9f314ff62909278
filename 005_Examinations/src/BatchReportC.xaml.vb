' Filters and shows Crystal Reports of student or question-paper results in a WPF window. On load,
' the class list c1 is filled with the values 5 to 13 and the centre list is filled from a stored
' procedure. Button1 then fills the batch list for the chosen centre and class. batch_button joins
' the selected centres and batches, the student id or question-paper text, and the subject into a
' record selection formula. It then runs a stored procedure with the student id or paper code and
' shows the report in the viewer.
Imports System
Imports System.Linq
Imports System.Windows
Imports System.Windows.Controls
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Partial Public Class BatchReportC
    Dim report1 As New batch_concept
    Private Sub BatchreportC_Loaded(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles MyBase.Loaded
        Me.c1.Items.Clear()
        ' Adds the nine strings "5" through "13"; Button1 sends the selected one as @class.
        For i As Int16 = 5 To 13
            c1.Items.Add(i.ToString)
        Next

        Dim dcentre As New DataTable
        Dim cmd As New SqlClient.SqlCommand
        Dim parameter As New SqlClient.SqlParameter
        ' applicablecentres goes to ES_getcentres as @centres, and the first column of each
        ' returned row becomes one centre entry.
        parameter = New SqlClient.SqlParameter("@centres", applicablecentres)
        parameter.Direction = ParameterDirection.Input
        parameter.DbType = DbType.String
        cmd.Parameters.Add(parameter)
        dcentre = getsdatap("ES_getcentres", cmd)
        clcentres.Items.Clear()
        If dcentre.Rows.Count > 0 Then
            For Each r As DataRow In dcentre.Rows
                clcentres.Items.Add(r(0).ToString)
            Next
        End If
    End Sub

    Private Sub batch_button_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles batch_button.Click
        Dim scentre As String = ""
        Dim sbatch As String = "'"
        If clcentres.SelectedItems.Count = 0 Then
            ' With no centre selected, the filter falls back to defaultsccode alone, so scentre is
            ' never empty and every formula carries a centre clause.
            scentre = "{cpi_eval_v2.centrecode} ='" + defaultsccode + "'"
        Else
            ' Example: items "AB-x" and "CD-y" give in ["AB","CD"," after the loop. The trims drop
            ' the trailing quote and then the comma, and "]" closes it as in ["AB","CD"].
            scentre = "{cpi_eval_v2.centrecode} in [" + Chr(34)
            For Each item As String In clcentres.SelectedItems
                ' Only the first two characters of each item are used as the centre code, so each
                ' item must be at least two characters long.
                scentre &= item.Substring(0, 2) & Chr(34) & "," & Chr(34)
            Next
            scentre = scentre.ToString.TrimEnd(Chr(34))
            scentre = scentre.ToString.TrimEnd(",")
            scentre &= "]"
        End If
        ' The batch filter is optional, and an empty selection adds no batch clause.
        If clbatch.SelectedItems.Count = 0 Then
            sbatch = ""
        Else
            sbatch = "{cpi_eval_v2.batchcode} in [" + Chr(34)
            For Each item As String In clbatch.SelectedItems
                sbatch &= item & Chr(34) & "," & Chr(34)
            Next
            sbatch = sbatch.ToString.TrimEnd(Chr(34))
            sbatch = sbatch.ToString.TrimEnd(",")
            sbatch &= "]"
        End If
        ' Each clause is prefixed with " and " so sfinaldata can be appended straight after the
        ' first condition of any formula.
        Dim sfinaldata As String = ""
        If Not scentre = "" Then
            sfinaldata &= " and " & scentre
        End If
        If Not sbatch = "" Then
            sfinaldata &= " and " & sbatch
        End If
        Dim cpidata As New DataTable
        Dim cmd As New SqlClient.SqlCommand
        Dim parameter As New SqlClient.SqlParameter
        ' A student id takes precedence. When textbox1 is filled, this branch runs even if
        ' textbox2 is also filled, and the paper text then narrows the formula further.
        If Not UCase(Trim(textbox1.Text)) = "" Then
            parameter = New SqlClient.SqlParameter("@studentid", Trim(textbox1.Text))
            parameter.Direction = ParameterDirection.Input
            parameter.DbType = DbType.String
            cmd.Parameters.Add(parameter)
            cpidata = getedatap("[sp_fillstrikerateqp1]", cmd)
            Dim report12 As New facultyreport1
            report12.Refresh()
            report12.DataSourceConnections(0).SetConnection(ip, db, usr, sec)
            ' A blank cs1 means no subject filter; otherwise the upper-cased subject must match
            ' exactly.
            If cs1.Text = "" Then
                If Trim(textbox2.Text.ToString) = "" Then
                    ' Example: textbox1 " ab12 " with no centre selected gives
                    ' {cpi_eval_v2.studentid} startswith  'AB12' and {cpi_eval_v2.centrecode}
                    ' ='<defaultsccode>'.
                    report12.RecordSelectionFormula = "{cpi_eval_v2.studentid} startswith  '" + FormulaLiteral(UCase(Trim(textbox1.Text))) + "'" + sfinaldata
                Else
                    report12.RecordSelectionFormula = "{cpi_eval_v2.qplink} startswith  '" & FormulaLiteral(UCase(Trim(textbox2.Text))) & "' and {cpi_eval_v2.studentid} startswith  '" & FormulaLiteral(UCase(Trim(textbox1.Text))) & "'" + sfinaldata
                End If
            Else
                If Trim(textbox2.Text.ToString) = "" Then
                    report12.RecordSelectionFormula = "{cpi_eval_v2.studentid} startswith  '" & FormulaLiteral(UCase(Trim(textbox1.Text))) & "'  and {cpi_eval_v2.subject} ='" & FormulaLiteral(UCase(Trim(cs1.Text))) & "'" + sfinaldata
                Else
                    report12.RecordSelectionFormula = "{cpi_eval_v2.qplink} startswith  '" & FormulaLiteral(UCase(Trim(textbox2.Text))) & "' and {cpi_eval_v2.studentid} startswith  '" & FormulaLiteral(UCase(Trim(textbox1.Text))) & "'  and {cpi_eval_v2.subject} ='" & FormulaLiteral(UCase(Trim(cs1.Text))) & "'" + sfinaldata
                End If
            End If
            CrystalReportViewer1.ReportSource = report12
            CrystalReportViewer1.Refresh()
            CrystalReportViewer1.Show()
        ElseIf Not UCase(Trim(textbox2.Text)) = "" And Trim(textbox1.Text) = "" Then
            parameter = New SqlClient.SqlParameter("@qpc", Trim(textbox2.Text))
            parameter.Direction = ParameterDirection.Input
            parameter.DbType = DbType.String
            cmd.Parameters.Add(parameter)
            cpidata = getedatap("[sp_fillstrikeratereport]", cmd)
            Dim report12 As New facultyreport
            report12.Refresh()
            report12.DataSourceConnections(0).SetConnection(ip, db, usr, sec)
            If cs1.Text = "" Then
                report12.RecordSelectionFormula = "{cpi_eval_v2.qplink} startswith  '" + FormulaLiteral(UCase(Trim(textbox2.Text))) + "'" + sfinaldata
            Else
                report12.RecordSelectionFormula = "{cpi_eval_v2.qplink} startswith  '" & FormulaLiteral(UCase(Trim(textbox2.Text))) & "' and {cpi_eval_v2.subject} ='" & FormulaLiteral(UCase(Trim(cs1.Text))) & "'" + sfinaldata
            End If
            CrystalReportViewer1.ReportSource = report12
            CrystalReportViewer1.Refresh()
            CrystalReportViewer1.Show()
        Else
            ' Both textboxes are blank, so no report is built.
            MsgBox("Please give input to process")
        End If
    End Sub

    ''' <summary>
    ''' Doubles each single quote so user text cannot close the single-quoted formula literal;
    ''' O'NEIL becomes O''NEIL.
    ''' </summary>
    Private Function FormulaLiteral(ByVal value As String) As String
        Return value.Replace("'", "''")
    End Function

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles Button1.Click
        ' Cleared first so batches from an earlier centre or class disappear even when the
        ' selection is incomplete or the query returns nothing.
        clbatch.Items.Clear()
        If clcentres.Items.Count > 0 And Not IsNothing(clcentres.SelectedItem) And c1.Items.Count > 0 And Not IsNothing(c1.SelectedItem) Then
            If Not clcentres.SelectedItem.ToString = "" And Not c1.SelectedItem.ToString = "" Then
                Dim dcentre As New DataTable
                Dim cmd As New SqlClient.SqlCommand
                Dim parameter(1) As SqlClient.SqlParameter
                ' The text before the first "-" is sent as the centre code. An item without "-" is
                ' sent whole.
                Dim centre() As String = clcentres.SelectedItem.ToString.Split("-")
                parameter(0) = New SqlClient.SqlParameter("@centre", centre(0))
                parameter(0).Direction = ParameterDirection.Input
                parameter(0).DbType = DbType.String
                cmd.Parameters.Add(parameter(0))
                parameter(1) = New SqlClient.SqlParameter("@class", c1.SelectedItem.ToString)
                parameter(1).Direction = ParameterDirection.Input
                parameter(1).DbType = DbType.String
                cmd.Parameters.Add(parameter(1))
                ' The first column of each row from ES_getclassbatch becomes a batch entry that
                ' batch_button can then select.
                dcentre = getsdatap("ES_getclassbatch", cmd)
                If dcentre.Rows.Count > 0 Then
                    For Each r In dcentre.Rows
                        clbatch.Items.Add(r.Item(0).ToString)
                    Next
                End If
            End If
        End If
    End Sub
End Class
