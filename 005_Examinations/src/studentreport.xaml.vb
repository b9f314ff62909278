' Builds an examination evaluation report in a Crystal Reports viewer from filters chosen on the
' page. On load, c1 gets the values 5 to 13 and clcentres gets the first column returned by
' ES_getcentres. Button1 fills clbatch from ES_getclassbatch for the selected centre and c1 value.
' Both report buttons then follow the same flow: connect the report and its first subreport, turn
' the centre and batch selections into Crystal selection clauses, set the stat formula from the
' radio buttons, and join the typed studentid and qpcode prefixes into a RecordSelectionFormula.
' batch_button uses evalreport and Button2 uses evalreport_full.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.Sql
Imports System.Security
Imports CrystalDecisions
Imports CrystalDecisions.CrystalReports
Partial Public Class Studentreport


    Private Sub studentreport1_Loaded(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles studentreport1.Loaded

        ' Clearing first keeps the list from doubling up if Loaded is raised more than once, since
        ' WPF can raise it again when the page re-enters the visual tree.
        c1.Items.Clear()
        ' Adds the strings "5" through "13". Button1 later sends the selected string as @class.
        For i As Int16 = 5 To 13
            c1.Items.Add(i.ToString)

        Next
        Dim dt As New DataTable
        Dim sqlcmd1 As New SqlCommand


        Dim param1 As New SqlParameter

        ' The whole applicablecentres value goes to ES_getcentres as one string parameter,
        ' @centres.
        param1 = New SqlParameter("@centres", applicablecentres)
        param1.Direction = ParameterDirection.Input
        param1.DbType = DbType.String

        sqlcmd1.Parameters.Add(param1)
        dt = getsdatap("ES_getcentres", sqlcmd1)


        clcentres.Items.Clear()
        ' An empty result leaves clcentres empty, so the report buttons fall back to
        ' defaultsccode.
        If dt.Rows.Count > 0 Then
            For Each drupload As DataRow In dt.Rows

                ' Only column 0 is listed. batch_button and Button2 take the first two characters
                ' of each entry as the centre code, while Button1 takes the text before the first
                ' hyphen.
                clcentres.Items.Add(drupload(0).ToString())
            Next

        End If
    End Sub

    Private Sub batch_button_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles batch_button.Click
        ' A new report object on each click means no selection formula or stat text carries over
        ' from an earlier run.
        Dim x1 As New evalreport
        x1.Refresh()
        ' The connection is set separately on the main report and on its first subreport, so both
        ' get the same ip, db, usr and sec values.
        x1.DataSourceConnections.Item(0).SetConnection(ip, db, usr, sec)
        x1.Subreports.Item(0).DataSourceConnections.Item(0).SetConnection(ip, db, usr, sec)

        Dim clscentres As String = ""
        Dim clbatches As String = ""
        Dim clsclass As String = ""


        If c1.SelectedIndex > -1 Then
            clsclass = "{batchassociation.currentclass} ='" & c1.SelectedItem.ToString & "'"
        End If


        ' With no centre selected, the filter is one equality on defaultsccode, so a centre clause
        ' always exists for the formulas below.
        If clcentres.SelectedItems.Count = 0 Then
            clscentres = "{testreport.centre} ='" & defaultsccode & "'"
        Else
            ' Example: selected "01-A" and "02-B" build {testreport.centre} in ["01","02"," and
            ' TrimEnd('"') drops the final quote. TrimEnd(',') then drops the comma, and "]"
            ' closes the list as ["01","02"].
            clscentres = "{testreport.centre} in ["""
            For Each itm1 As String In clcentres.SelectedItems
                clscentres = clscentres & itm1.Substring(0, 2) & ""","""
            Next
            clscentres = clscentres.ToString.TrimEnd("""")
            clscentres = clscentres.ToString.TrimEnd(",")
            
            clscentres = clscentres & "]"
        End If
        ' An empty clbatches tells the branches below to leave out the batch clause.
        If clbatch.SelectedItems.Count = 0 Then
            clbatches = ""
        Else
            clbatches = "{testreport.batchlot} in ["""
            For Each itm2 As String In clbatch.SelectedItems

                ' Unlike centres, the whole batch text goes into the list. The same two TrimEnd
                ' calls then remove the trailing ,".
                clbatches = clbatches & itm2 & ""","""
            Next
            clbatches = clbatches.ToString.TrimEnd("""")
            clbatches = clbatches.ToString.TrimEnd(",")
            
            clbatches = clbatches & "]"
        End If
        x1.Refresh()
        ' A status must be chosen. Otherwise the handler exits before the viewer is touched, so it
        ' keeps showing its previous report.
        If RadioButton1.IsChecked = True Then
            x1.DataDefinition.FormulaFields("stat").Text = """Provisional"""
        ElseIf RadioButton2.IsChecked = True Then
            x1.DataDefinition.FormulaFields("stat").Text = """Finalised"""
        Else
            MsgBox("Please select the status of report (provisional/finalised)")
            Exit Sub
        End If
        ' Both boxes are trimmed, upper-cased and escaped, then matched with startswith, so typed
        ' text works as a prefix.
        If Trim(textbox1.Text) <> "" And Trim(textbox2.Text) <> "" Then
            ' Example: textbox2 "08x" becomes "08X". If defaultsccode is "08" or "99", the formula
            ' holds only the two prefix tests and drops the centre and batch clauses. Button2 has
            ' no such case.
            If Strings.Left(UCase(Trim(textbox2.Text)), 2) = "08" And (defaultsccode = "08" Or defaultsccode = "99") Then
                x1.RecordSelectionFormula = "{testreport.studentid} startswith '" & formulastring(UCase(Trim(textbox1.Text))) & "' and {testreport.qpcode} startswith  '" & formulastring(UCase(Trim(textbox2.Text))) & "'"
            ElseIf clbatches = "" Then
                x1.RecordSelectionFormula = "{testreport.studentid} startswith '" & formulastring(UCase(Trim(textbox1.Text))) & "' and {testreport.qpcode} startswith  '" & formulastring(UCase(Trim(textbox2.Text))) & "' and " & clscentres
            Else
                x1.RecordSelectionFormula = "{testreport.studentid} startswith '" & formulastring(UCase(Trim(textbox1.Text))) & "' and {testreport.qpcode} startswith  '" & formulastring(UCase(Trim(textbox2.Text))) & "' and " & clscentres & " and " & clbatches
            End If
        ElseIf Trim(textbox1.Text) <> "" Then
            If clbatches = "" Then
                x1.RecordSelectionFormula = "{testreport.studentid} startswith '" & formulastring(UCase(Trim(textbox1.Text))) & "'  and " & clscentres
            Else
                x1.RecordSelectionFormula = "{testreport.studentid} startswith '" & formulastring(UCase(Trim(textbox1.Text))) & "'  and " & clscentres & " and " & clbatches
            End If
        ElseIf Trim(textbox2.Text) <> "" Then
            If clbatches = "" Then
                x1.RecordSelectionFormula = "{testreport.qpcode} startswith  '" & formulastring(UCase(Trim(textbox2.Text))) & "' and " & clscentres
            Else
                x1.RecordSelectionFormula = "{testreport.qpcode} startswith  '" & formulastring(UCase(Trim(textbox2.Text))) & "' and " & clscentres & " and " & clbatches
            End If
        Else
            ' With neither box filled, no formula is set and the viewer keeps its current report.
            MsgBox("Please give input to process.")
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            Exit Sub
        End If

        ' The viewer gets the report only after its formula and stat text are complete.
        CrystalReportViewer1.ReportSource = x1
        CrystalReportViewer1.Refresh()
        CrystalReportViewer1.Show()

    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles Button1.Click
        ' Clearing first means a failed check below leaves clbatch empty, not holding batches from
        ' an earlier centre.
        clbatch.Items.Clear()
        ' VB's And evaluates every operand, so the ToString calls are nested in a second If where
        ' SelectedItem is known not to be Nothing.
        If clcentres.Items.Count > 0 And IsNothing(clcentres.SelectedItem) = False And c1.Items.Count > 0 And IsNothing(c1.SelectedItem) = False Then

            If clcentres.SelectedItem.ToString <> "" And c1.SelectedItem.ToString <> "" Then
                Dim data() As String

                Dim dt As New DataTable
                Dim sqlcmd1 As New SqlCommand


                ' Bound 1 gives a two-slot array, indexes 0 and 1.
                Dim param1() As SqlParameter = New SqlParameter(1) {}
                ' Example: "05-North" splits to "05" and "North", and data(0) = "05" becomes
                ' @centre. With no hyphen, the whole text is sent. SelectedItem is the first
                ' selected centre only.
                data = clcentres.SelectedItem.ToString.Split("-")
                param1(0) = New SqlParameter("@centre", data(0))
                param1(0).Direction = ParameterDirection.Input
                param1(0).DbType = DbType.String
                sqlcmd1.Parameters.Add(param1(0))


                param1(1) = New SqlParameter("@class", c1.SelectedItem.ToString)
                param1(1).Direction = ParameterDirection.Input
                param1(1).DbType = DbType.String
                sqlcmd1.Parameters.Add(param1(1))

                dt = getsdatap("ES_getclassbatch", sqlcmd1)

                If dt.Rows.Count > 0 Then
                    ' Only column 0 of each returned row is listed. batch_button and Button2 later
                    ' quote these strings as they are inside the batchlot list.
                    For Each drupload In dt.Rows

                        clbatch.Items.Add(drupload(0).ToString())
                    Next
                End If
            End If
        End If
    End Sub

    Private Sub studentreport1_Loaded_1(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles Me.Loaded

    End Sub

    Private Sub clcentres_SelectionChanged(ByVal sender As System.Object, ByVal e As System.Windows.Controls.SelectionChangedEventArgs) Handles clcentres.SelectionChanged

    End Sub

    ''' <summary>
    ''' Follows the same steps as batch_button but loads evalreport_full, and with both boxes filled
    ''' it always adds the centre clause.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles Button2.Click
        Dim x1 As New evalreport_full
        x1.Refresh()
        x1.DataSourceConnections.Item(0).SetConnection(ip, db, usr, sec)
        x1.Subreports.Item(0).DataSourceConnections.Item(0).SetConnection(ip, db, usr, sec)

        Dim clscentres As String = ""
        Dim clbatches As String = ""
        Dim clsclass As String = ""


        If c1.SelectedIndex > -1 Then
            clsclass = "{batchassociation.currentclass} ='" & c1.SelectedItem.ToString & "'"
        End If


        If clcentres.SelectedItems.Count = 0 Then
            clscentres = "{testreport.centre} ='" & defaultsccode & "'"
        Else
            clscentres = "{testreport.centre} in ["""
            For Each itm1 As String In clcentres.SelectedItems
                clscentres = clscentres & itm1.Substring(0, 2) & ""","""
            Next
            clscentres = clscentres.ToString.TrimEnd("""")
            clscentres = clscentres.ToString.TrimEnd(",")
            clscentres = clscentres & "]"
        End If
        If clbatch.SelectedItems.Count = 0 Then
            clbatches = ""
        Else
            clbatches = "{testreport.batchlot} in ["""
            For Each itm2 As String In clbatch.SelectedItems

                clbatches = clbatches & itm2 & ""","""
            Next
            clbatches = clbatches.ToString.TrimEnd("""")
            clbatches = clbatches.ToString.TrimEnd(",")
            clbatches = clbatches & "]"
        End If
        x1.Refresh()
        If RadioButton1.IsChecked = True Then
            x1.DataDefinition.FormulaFields("stat").Text = """Provisional"""
        ElseIf RadioButton2.IsChecked = True Then
            x1.DataDefinition.FormulaFields("stat").Text = """Finalised"""
        Else
            MsgBox("Please select the status of report (provisional/finalised)")
            Exit Sub
        End If

        ' The formula forms here match batch_button's, minus its "08" case.
        If Trim(textbox1.Text) <> "" And Trim(textbox2.Text) <> "" Then
            If clbatches = "" Then
                x1.RecordSelectionFormula = "{testreport.studentid} startswith '" & formulastring(UCase(Trim(textbox1.Text))) & "' and {testreport.qpcode} startswith  '" & formulastring(UCase(Trim(textbox2.Text))) & "' and " & clscentres
            Else
                x1.RecordSelectionFormula = "{testreport.studentid} startswith '" & formulastring(UCase(Trim(textbox1.Text))) & "' and {testreport.qpcode} startswith  '" & formulastring(UCase(Trim(textbox2.Text))) & "' and " & clscentres & " and " & clbatches
            End If
        ElseIf Trim(textbox1.Text) <> "" Then
            If clbatches = "" Then
                x1.RecordSelectionFormula = "{testreport.studentid} startswith '" & formulastring(UCase(Trim(textbox1.Text))) & "'  and " & clscentres
            Else
                x1.RecordSelectionFormula = "{testreport.studentid} startswith '" & formulastring(UCase(Trim(textbox1.Text))) & "'  and " & clscentres & " and " & clbatches
            End If
        ElseIf Trim(textbox2.Text) <> "" Then
            If clbatches = "" Then
                x1.RecordSelectionFormula = "{testreport.qpcode} startswith  '" & formulastring(UCase(Trim(textbox2.Text))) & "' and " & clscentres
            Else
                x1.RecordSelectionFormula = "{testreport.qpcode} startswith  '" & formulastring(UCase(Trim(textbox2.Text))) & "' and " & clscentres & " and " & clbatches
            End If
        Else
            MsgBox("Please give input to process.")
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            Exit Sub
        End If

        CrystalReportViewer1.ReportSource = x1
        CrystalReportViewer1.Refresh()
        CrystalReportViewer1.Show()

    End Sub

    ''' <summary>
    ''' Doubling each single quote keeps typed text inside the single-quoted Crystal string it is
    ''' placed in. For example, O'NEIL becomes O''NEIL.
    ''' </summary>
    Private Shared Function formulastring(ByVal value As String) As String
        Return value.Replace("'", "''")
    End Function

End Class
