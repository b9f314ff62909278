' Builds Crystal Reports record-selection filters from the chosen centre, class batches and QP
' codes on this window. It then either shows Hreport in the embedded viewer or exports Hreport or
' Hreportfull to an Excel file and starts that file. On load, the centre list comes from the
' ES_getcentres procedure and the class list is fixed. Picking a centre and a class and pressing
' Button2 fills the batch list from ES_getclassbatch. The three report handlers repeat the same
' filter code and read the shared values defaultsccode, ip, db, usr and sec; they differ only in
' report type and whether they display or export.
Imports System.Data.SqlClient
Imports System.Windows
Imports CrystalDecisions
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports

''' <summary>
''' Keeps no fields of its own; all state lives in the list and text controls, so a report handler
''' sees whatever batches Button2 last loaded, even if the centre or class selection has changed
''' since.
''' </summary>
Public Class Horizontal

    Private Sub horizontal1_Loaded(sender As Object, e As RoutedEventArgs) Handles horizontal1.Loaded
        c1.Items.Clear()
        Dim cmd As SqlCommand
        Dim row As DataRow
        Dim dtreturn As DataTable
        Dim sqlparam As SqlParameter
        Dim i As Short
        For i = 5 To 14
            c1.Items.Add(i.ToString())
        Next
        dtreturn = New DataTable
        cmd = New SqlCommand
        sqlparam = New SqlParameter
        sqlparam = New SqlParameter("@centres", applicablecentres)
        sqlparam.Direction = ParameterDirection.Input
        sqlparam.DbType = DbType.String
        cmd.Parameters.Add(sqlparam)
        ' The command carries the single @centres input. Only the first column of each returned
        ' row is listed. Button2 later splits these entries on "-" and the report handlers take
        ' their first two characters, so both rely on the centre code coming first in each entry.
        dtreturn = getsdatap("ES_getcentres", cmd)
        clcentres.Items.Clear()
        ' An empty result leaves the centre list empty, and the report handlers then fall back to
        ' defaultsccode.
        If dtreturn.Rows.Count > 0 Then
            For Each row In dtreturn.Rows
                clcentres.Items.Add(row(0).ToString())
            Next
        End If
    End Sub

    ''' <summary>
    ''' Clears the batch list first. If either selection is missing or blank, the list stays empty
    ''' instead of keeping batches from another centre or class.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As RoutedEventArgs) Handles Button2.Click
        Dim row As Object
        Dim fields() As String
        clbatch.Items.Clear()
        If clcentres.Items.Count > 0 And IsNothing(clcentres.SelectedItem) = False And c1.Items.Count > 0 And IsNothing(c1.SelectedItem) = False Then
            If (clcentres.SelectedItem.ToString() <> "" And c1.SelectedItem.ToString() <> "") Then
                Dim dtreturn As New DataTable
                Dim cmd As New SqlCommand
                Dim sqlparam(0 To 1) As SqlClient.SqlParameter
                ' Only the text before the first dash is sent as @centre, so an entry "12-North"
                ' sends "12"; an entry with no dash is sent whole.
                fields = clcentres.SelectedItem.ToString().Split("-")

                sqlparam(0) = New SqlClient.SqlParameter("@centre", fields(0))
                sqlparam(0).Direction = ParameterDirection.Input
                sqlparam(0).DbType = DbType.String
                cmd.Parameters.Add(sqlparam(0))

                sqlparam(1) = New SqlClient.SqlParameter("@class", c1.SelectedItem.ToString())
                sqlparam(1).Direction = ParameterDirection.Input
                sqlparam(1).DbType = DbType.String
                cmd.Parameters.Add(sqlparam(1))

                ' Each returned row adds its first column as one batch entry. These strings are
                ' later quoted as they stand into the batch filter.
                dtreturn = getsdatap("ES_getclassbatch", cmd)
                If dtreturn.Rows.Count > 0 Then

                    For Each row In dtreturn.Rows
                        clbatch.Items.Add(row.Item(0).ToString())
                    Next
                Else

                End If
            End If

        Else

        End If

    End Sub

    ''' <summary>
    ''' Shows Hreport in the viewer. At least one text box must be non-blank, but textbox1 is read
    ''' only by this check and never enters the filter. The formula always starts with the centre
    ''' clause and adds whichever QP and batch clauses exist.
    ''' </summary>
    Private Sub batch_button_Click(sender As Object, e As RoutedEventArgs) Handles batch_button.Click
        Dim myreport As Hreport
        Dim appendcentres As String = ""
        Dim appendbatch As String = ""
        If Trim(textbox1.Text) <> "" And Trim(textbox2.Text) <> "" Then
        ElseIf Trim(textbox1.Text) <> "" Then

        ElseIf Trim(textbox2.Text) <> "" Then

        Else
            MsgBox("Please give input to process.")
            Exit Sub
        End If

        Dim appendqpcode As String = ""
        ' No centre selected falls back to defaultsccode. One selected uses its first two
        ' characters, so "12-North" gives {ptable.centrecode} ='12'. Two or more stop the handler
        ' before any report is made.
        If clcentres.SelectedItems.Count = 0 Then
            appendcentres = "{ptable.centrecode} ='" & defaultsccode & "'"
        ElseIf clcentres.SelectedItems.Count = 1 Then
            appendcentres = "{ptable.centrecode} ='" & clcentres.SelectedItems(0).ToString.Substring(0, 2) & "'"
        Else
            MsgBox("Please select Only one centre at a time")
            Exit Sub
        End If
        If clbatch.SelectedItems.Count = 0 Then
            appendbatch = ""
        Else
            ' Batches B1 and B2 build `in ["B1","B2","`. Trimming the trailing quote and then the
            ' trailing comma leaves `in ["B1","B2"`, and the bracket closes it. The last item's
            ' own quote survives because a comma sits after it.
            appendbatch = "{ptable.batchcode} in [" & Chr(34)
            For Each item As String In clbatch.SelectedItems
                appendbatch = appendbatch & item & Chr(34) & "," & Chr(34)
            Next
            appendbatch = appendbatch.TrimEnd(Chr(34))
            appendbatch = appendbatch.TrimEnd(",")
            appendbatch = appendbatch + "]"
        End If
        ' The outer spaces are removed and the trimmed text is written back to the box. Each
        ' code is also trimmed when the filter is built.
        textbox2.Text = LTrim(RTrim(textbox2.Text.ToString()))
        Dim fields() As String
        ' For " 101, 102 " the box becomes "101, 102", the split gives "101" and " 102", and the
        ' per-code trim makes them "101" and "102".
        fields = textbox2.Text.ToString.Split(",")

        If textbox2.Text <> "" Then
            appendqpcode = "{ptable.qplink} in [" & Chr(34)
            appendqpcode = appendqpcode + String.Join(Chr(34) & "," & Chr(34), Array.ConvertAll(Of String, String)(fields, Function(f) f.Trim()))

            ' The extra separator gives the same trailing shape as the batch loop, so the two
            ' TrimEnd calls strip it back. The result is {ptable.qplink} in ["101","102"].
            appendqpcode = appendqpcode + Chr(34) & "," & Chr(34)

            appendqpcode = appendqpcode.TrimEnd(Chr(34))
            appendqpcode = appendqpcode.TrimEnd(",")
            appendqpcode = appendqpcode + "]"
        End If

        ' The report is refreshed and its first data source connection is set to the shared
        ' server, database and login values before the formula is assigned.
        myreport = New Hreport()
        myreport.Refresh()
        myreport.DataSourceConnections.Item(0).SetConnection(ip, db, usr, sec)
        ' This branch is reached when only textbox1 passed the input check and no batch is
        ' selected, since neither clause was built.
        If appendbatch = "" And appendqpcode = "" Then
            MsgBox("Please specify qpcode")
        Else
            If appendqpcode = "" Then
                myreport.RecordSelectionFormula = appendcentres & " and " + appendbatch
            ElseIf appendbatch = "" Then
                myreport.RecordSelectionFormula = appendcentres & " and " + appendqpcode
            Else
                ' With centre 12, QP 101 and batch B1 this gives {ptable.centrecode} ='12' and
                ' {ptable.qplink} in ["101"] and {ptable.batchcode} in ["B1"].
                myreport.RecordSelectionFormula = appendcentres & " and " + appendqpcode + " and " + appendbatch
            End If

            ' The viewer is refreshed after the new source is assigned so it renders with this
            ' formula.
            CrystalReportViewer1.ReportSource = myreport
            CrystalReportViewer1.Refresh()
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            CrystalReportViewer1.Show()
        End If
    End Sub

    Private Sub horizontal1_Loaded_1(sender As Object, e As RoutedEventArgs) Handles Me.Loaded

    End Sub

    ''' <summary>
    ''' Exports Hreport with the same filters as batch_button to an Excel file in the temp folder
    ''' and starts that file. Close and Dispose at the end run on both branches, including the one
    ''' that only shows the missing-filter message.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As RoutedEventArgs) Handles Button1.Click
        Dim DiskOpts As CrystalDecisions.Shared.DiskFileDestinationOptions
        Dim exce As CrystalDecisions.Shared.ExcelFormatOptions
        Dim myReportExportOptions As CrystalDecisions.Shared.ExportOptions
        Dim destinationPath As String
        Dim reportPath As String
        Dim exApp As Process
        Dim Appendcentres As String = ""
        Dim appendbatch As String = ""
        If Trim(textbox1.Text) <> "" And Trim(textbox2.Text) <> "" Then
        ElseIf Trim(textbox1.Text) <> "" Then

        ElseIf Trim(textbox2.Text) <> "" Then

        Else
            MsgBox("Please give input to process.")
            Exit Sub
        End If

        Dim appendqpcode As String = ""

        ' The centre rules are the same as in batch_button: none uses defaultsccode, one uses its
        ' first two characters, and more than one exits before a report is created.
        If clcentres.SelectedItems.Count = 0 Then
            Appendcentres = "{ptable.centrecode} ='" & defaultsccode & "'"
        ElseIf clcentres.SelectedItems.Count = 1 Then
            Appendcentres = "{ptable.centrecode} ='" & clcentres.SelectedItems(0).ToString.Substring(0, 2) & "'"
        Else
            MsgBox("Please select Only one centre at a time")
            Exit Sub
        End If
        If clbatch.SelectedItems.Count = 0 Then
            appendbatch = ""
        Else
            appendbatch = "{ptable.batchcode} in [" & Chr(34)
            For Each item As String In clbatch.SelectedItems
                appendbatch = appendbatch & item & Chr(34) & "," & Chr(34)
            Next
            appendbatch = appendbatch.TrimEnd(Chr(34))
            appendbatch = appendbatch.TrimEnd(",")
            appendbatch = appendbatch + "]"
        End If
        ' The trimmed text is written back to textbox2 here as well; the split and per-code trim
        ' match batch_button.
        textbox2.Text = LTrim(RTrim(textbox2.Text.ToString()))
        Dim fields() As String
        fields = textbox2.Text.ToString.Split(",")

        If textbox2.Text <> "" Then
            appendqpcode = "{ptable.qplink} in [" & Chr(34)
            appendqpcode = appendqpcode + String.Join(Chr(34) & "," & Chr(34), Array.ConvertAll(Of String, String)(fields, Function(f) f.Trim()))
            appendqpcode = appendqpcode + Chr(34) & "," & Chr(34)
            appendqpcode = appendqpcode.TrimEnd(Chr(34))
            appendqpcode = appendqpcode.TrimEnd(",")
            appendqpcode = appendqpcode + "]"
        End If

        Dim myreport As New Hreport()
        myreport.Refresh()
        myreport.DataSourceConnections.Item(0).SetConnection(ip, db, usr, sec)
        If appendbatch = "" And appendqpcode = "" Then
            MsgBox("Please specify qpcode")
        Else
            If appendqpcode = "" Then
                myreport.RecordSelectionFormula = Appendcentres & " and " + appendbatch
            ElseIf appendbatch = "" Then
                myreport.RecordSelectionFormula = Appendcentres & " and " + appendqpcode
            Else
                myreport.RecordSelectionFormula = Appendcentres & " and " + appendqpcode + " and " + appendbatch
            End If
            ' ExcelFormatOptions keeps its defaults; only the destination file name is set on the
            ' disk options.
            DiskOpts = New CrystalDecisions.Shared.DiskFileDestinationOptions()
            exce = New CrystalDecisions.Shared.ExcelFormatOptions()
            reportPath = System.IO.Path.GetTempPath()
            ' Any "file:\" text is removed from the temp path. The remaining folder path ends in a
            ' separator, so the file name is appended directly.
            reportPath = Replace(reportPath, "file:\", "")
            ' Each export from this button writes a new file name in the temp folder, so an
            ' earlier workbook that is still open does not block it.
            destinationPath = reportPath + "Horizontal_" + Guid.NewGuid().ToString("N") + ".xls"
            DiskOpts.DiskFileName = destinationPath
            myReportExportOptions = myreport.ExportOptions
            With myReportExportOptions
                .ExportDestinationType = CrystalDecisions.Shared.ExportDestinationType.DiskFile
                .ExportFormatType = CrystalDecisions.Shared.ExportFormatType.Excel
                .DestinationOptions = DiskOpts
                .FormatOptions = exce
            End With
            ' Export writes the file using the options just put on myreport.ExportOptions, and the
            ' file must exist before the process below is started on it.
            myreport.Export()
            ' The exported file path is the process FileName. The handler neither waits for the
            ' process nor keeps a reference to it.
            exApp = New Process()
            exApp.StartInfo.FileName = destinationPath
            exApp.StartInfo.CreateNoWindow = True
            exApp.Start()
        End If
        myreport.Close()
        myreport.Dispose()

    End Sub

    ''' <summary>
    ''' Repeats Button1 step for step but exports Hreportfull. It uses the same ptable fields in its
    ''' formula and the same "Horizontal_" file prefix, so exports from both buttons differ only by
    ''' their GUID.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As RoutedEventArgs) Handles Button3.Click
        Dim DiskOpts As CrystalDecisions.Shared.DiskFileDestinationOptions
        Dim exce As CrystalDecisions.Shared.ExcelFormatOptions
        Dim myReportExportOptions As CrystalDecisions.Shared.ExportOptions
        Dim destinationPath As String
        Dim reportPath As String
        Dim exApp As Process
        Dim Appendcentres As String = ""
        Dim appendbatch As String = ""
        If Trim(textbox1.Text) <> "" And Trim(textbox2.Text) <> "" Then
        ElseIf Trim(textbox1.Text) <> "" Then

        ElseIf Trim(textbox2.Text) <> "" Then

        Else
            MsgBox("Please give input to process.")
            Exit Sub
        End If

        Dim appendqpcode As String = ""

        ' Same centre rules as the other report handlers: none selected, one selected, or exit on
        ' more than one.
        If clcentres.SelectedItems.Count = 0 Then
            Appendcentres = "{ptable.centrecode} ='" & defaultsccode & "'"
        ElseIf clcentres.SelectedItems.Count = 1 Then
            Appendcentres = "{ptable.centrecode} ='" & clcentres.SelectedItems(0).ToString.Substring(0, 2) & "'"
        Else
            MsgBox("Please select Only one centre at a time")
            Exit Sub
        End If
        If clbatch.SelectedItems.Count = 0 Then
            appendbatch = ""
        Else
            appendbatch = "{ptable.batchcode} in [" & Chr(34)
            For Each item As String In clbatch.SelectedItems
                appendbatch = appendbatch & item & Chr(34) & "," & Chr(34)
            Next
            appendbatch = appendbatch.TrimEnd(Chr(34))
            appendbatch = appendbatch.TrimEnd(",")
            appendbatch = appendbatch + "]"
        End If
        textbox2.Text = LTrim(RTrim(textbox2.Text.ToString()))
        Dim fields() As String
        fields = textbox2.Text.ToString.Split(",")

        ' A QP filter is added only when the box is not empty.
        If textbox2.Text <> "" Then
            appendqpcode = "{ptable.qplink} in [" & Chr(34)
            appendqpcode = appendqpcode + String.Join(Chr(34) & "," & Chr(34), Array.ConvertAll(Of String, String)(fields, Function(f) f.Trim()))
            appendqpcode = appendqpcode + Chr(34) & "," & Chr(34)
            appendqpcode = appendqpcode.TrimEnd(Chr(34))
            appendqpcode = appendqpcode.TrimEnd(",")
            appendqpcode = appendqpcode + "]"
        End If

        ' Hreportfull is connected like Hreport: refresh, then SetConnection on its first data
        ' source with ip, db, usr and sec.
        Dim myreport As New Hreportfull()
        myreport.Refresh()
        myreport.DataSourceConnections.Item(0).SetConnection(ip, db, usr, sec)
        ' In this handler, this message appears when no batch is selected and the QP box is
        ' empty.
        If appendbatch = "" And appendqpcode = "" Then
            MsgBox("Please specify qpcode")
        Else
            If appendqpcode = "" Then
                myreport.RecordSelectionFormula = Appendcentres & " and " + appendbatch
            ElseIf appendbatch = "" Then
                myreport.RecordSelectionFormula = Appendcentres & " and " + appendqpcode
            Else
                myreport.RecordSelectionFormula = Appendcentres & " and " + appendqpcode + " and " + appendbatch
            End If
            DiskOpts = New CrystalDecisions.Shared.DiskFileDestinationOptions()
            exce = New CrystalDecisions.Shared.ExcelFormatOptions()
            reportPath = System.IO.Path.GetTempPath()
            reportPath = Replace(reportPath, "file:\", "")
            ' The temp folder and GUID naming match Button1, so repeated exports never reuse a
            ' file name.
            destinationPath = reportPath + "Horizontal_" + Guid.NewGuid().ToString("N") + ".xls"
            DiskOpts.DiskFileName = destinationPath
            myReportExportOptions = myreport.ExportOptions
            With myReportExportOptions
                .ExportDestinationType = CrystalDecisions.Shared.ExportDestinationType.DiskFile
                .ExportFormatType = CrystalDecisions.Shared.ExportFormatType.Excel
                .DestinationOptions = DiskOpts
                .FormatOptions = exce
            End With
            myreport.Export()
            exApp = New Process()
            exApp.StartInfo.FileName = destinationPath
            exApp.StartInfo.CreateNoWindow = True
            exApp.Start()
        End If
        ' The report object is released on both branches, whether the export ran or only the
        ' message was shown.
        myreport.Close()
        myreport.Dispose()
    End Sub

End Class
