' Lists the meeting registrations stored in the webconference table, filters them by date, time
' and type, shows them in a grid with row and seat totals, and writes them to an Excel workbook.
' The load handler fills the date combo. The focus handlers of the time and type combos then fill
' those lists from the chosen date, and each clears the lists that depend on it. The three buttons
' each rebuild one of eight queries, one for every blank or filled state of the three combos.
' Export copies the result cell by cell into a new workbook, saves it to the path in
' My.Settings.WebConferenceFile and shows Excel.
Imports System.Data.SqlClient
Imports Excel = Microsoft.Office.Interop.Excel
Public Class MeetingRegView
    ''' <summary>
    ''' Module-level query text, data sets and adapters are shared between handlers: ds is used by
    ''' load and the confirmed view, ds1 by the time list and both exports, and ds2 by the type list
    ''' and the all-rows view. The date field dat keeps its last parsed value when the date combo is
    ''' blank.
    ''' </summary>
    Dim st As String
    Dim st1 As String
    Dim st2 As String
    Dim i As Integer
    Dim dat As Date
    Dim da As New SqlDataAdapter
    Dim ds As DataSet
    Dim cn As New SqlConnection
    Dim da1 As New SqlDataAdapter
    Dim ds1 As DataSet

    Dim da2 As New SqlDataAdapter
    Dim ds2 As DataSet
    Dim filename As String

    ''' <summary>
    ''' Fill opens and closes the connection itself when it finds it closed, so this Close only
    ''' matters if the connection was left open.
    ''' </summary>
    Private Sub MeetingRegView_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        cn.Close()
    End Sub

    Private Sub MeetingRegView_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call Change_Resolution(Me, True)
        ' The connection string comes from CN3, and every adapter in the form reuses this one
        ' connection object.
        cn.ConnectionString = CN3
        st = "Select distinct dateconf from webconference order by dateconf desc"
        ds = New DataSet
        da = New SqlDataAdapter(st, cn)
        da.Fill(ds, "webconference")
        lblCnt.Visible = False
        lblNo.Visible = False
        lblSeatCnt.Visible = False
        lblSeat.Visible = False
        ' When there are no dates the handler exits early, so the progress bar and percent label
        ' stay in their designer state.
        If ds.Tables(0).Rows.Count > 0 Then
            For i = 0 To ds.Tables(0).Rows.Count - 1
                ' Dates are shown as dd-MMM-yyyy, and the other handlers parse this text back with
                ' CDate before rewriting it for SQL.
                cmbMD.Items.Add(Format(ds.Tables(0).Rows(i)(0), "dd-MMM-yyyy"))
            Next
        Else
            MsgBox("No one has registered")
            Exit Sub
        End If
        lblPercent.Visible = False
        ProgressBar1.Visible = False
    End Sub

    Private Sub cmbMD_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbMD.GotFocus
        ' Choosing a new date clears the time and type combos, so a time or type from an earlier
        ' date cannot stay selected.
        cmbMT.Items.Clear()
        cmbType.Items.Clear()
        cmbMT.Text = ""
        cmbType.Text = ""
    End Sub

    ''' <summary>
    ''' Entering the time combo always empties it and the type combo, so a time must be picked again
    ''' each time the combo gets focus.
    ''' </summary>
    Private Sub cmbMT_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbMT.GotFocus
        cmbMT.Items.Clear()
        cmbType.Items.Clear()
        cmbMT.Text = ""
        cmbType.Text = ""
        If cmbMD.Text <> "" Then
            dat = CDate(cmbMD.Text)
        End If
        ' The combo's dd-MMM-yyyy text is rewritten as yyyy-MM-dd for the query. When the date
        ' combo is empty, dat still holds the value from an earlier handler, or the Date default
        ' if none has run. Empty and null times are left out.
        st1 = "select Distinct TimeConf from webconference where DateConf='" & Format(dat, "yyyy-MM-dd") & "' and TimeConf<>'' AND TimeConf IS NOT NULL "
        ds1 = New DataSet
        da1 = New SqlDataAdapter(st1, cn)
        da1.Fill(ds1, "webconference")
        If ds1.Tables(0).Rows.Count > 0 Then
            For i = 0 To ds1.Tables(0).Rows.Count - 1
                cmbMT.Items.Add(ds1.Tables(0).Rows(i)(0))
            Next
        End If
    End Sub

    Private Sub cmbType_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbType.GotFocus
        cmbType.Items.Clear()
        cmbType.Text = ""
        ' The type list depends on both the date and the time already chosen, so the time combo
        ' must be filled in first or @mt matches only an empty time.
        If cmbMD.Text <> "" Then
            dat = CDate(cmbMD.Text)
        End If
        st2 = "select Distinct TypeConf from webconference where dateconf='" & Format(dat, "yyyy-MM-dd") & "' and Timeconf=@mt"
        ds2 = New DataSet
        da2 = New SqlDataAdapter(st2, cn)
        da2.SelectCommand.Parameters.AddWithValue("@mt", cmbMT.Text)
        da2.Fill(ds2, "webconference")
        If ds2.Tables(0).Rows.Count > 0 Then
            For i = 0 To ds2.Tables(0).Rows.Count - 1
                ' Null types are skipped, so the type list holds only stored values.
                If IsDBNull(ds2.Tables(0).Rows(i)(0)) Then

                Else
                    cmbType.Items.Add(ds2.Tables(0).Rows(i)(0))
                End If
            Next
        End If
    End Sub

    Private Sub cmdConfirmed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdConfirmed.Click
        ' Each filter that is left blank is dropped from the WHERE clause. The If chain covers all
        ' eight blank or filled combinations, so sts is always assigned. Only rows whose Confirm
        ' is Yes or Y are returned, sorted by class in descending order.
        If cmbMD.Text <> "" Then dat = CDate(cmbMD.Text)
        Dim sts As String
        If cmbMD.Text <> "" And cmbMT.Text <> "" And cmbType.Text <> "" Then
            sts = "select * from webconference where dateconf='" & Format(dat, "yyyy-MM-dd") & "' and TimeConf=@mt and TypeConf=@type and (Confirm='Yes' OR Confirm='Y') order by class desc "
        ElseIf cmbMD.Text <> "" And cmbMT.Text <> "" And cmbType.Text = "" Then
            sts = "select * from webconference where dateconf='" & Format(dat, "yyyy-MM-dd") & "' and TimeConf=@mt  and (Confirm='Yes' OR Confirm='Y') order by class desc "
        ElseIf cmbMD.Text <> "" And cmbMT.Text = "" And cmbType.Text <> "" Then
            sts = "select * from webconference where dateconf='" & Format(dat, "yyyy-MM-dd") & "' and TypeConf=@type and (Confirm='Yes' OR Confirm='Y') order by class desc "
        ElseIf cmbMD.Text = "" And cmbMT.Text <> "" And cmbType.Text <> "" Then
            sts = "select * from webconference where TimeConf=@mt and TypeConf=@type and (Confirm='Yes' OR Confirm='Y') order by class desc "
        ElseIf cmbMD.Text <> "" And cmbMT.Text = "" And cmbType.Text = "" Then
            sts = "select * from webconference where dateconf='" & Format(dat, "yyyy-MM-dd") & "'  and (Confirm='Yes' OR Confirm='Y') order by class desc "
        ElseIf cmbMD.Text = "" And cmbMT.Text <> "" And cmbType.Text = "" Then
            sts = "select * from webconference where TimeConf=@mt  and (Confirm='Yes' OR Confirm='Y') order by class desc "
        ElseIf cmbMD.Text = "" And cmbMT.Text = "" And cmbType.Text <> "" Then
            sts = "select * from webconference where  TypeConf=@type and (Confirm='Yes' OR Confirm='Y') order by class desc "
        ElseIf cmbMD.Text = "" And cmbMT.Text = "" And cmbType.Text = "" Then
            sts = "select * from webconference where (Confirm='Yes' OR Confirm='Y') order by class desc "
        End If
        ds.Clear()
        ds = New DataSet
        da = New SqlDataAdapter(sts, cn)
        ' Both parameters are always added, and queries whose text lacks @mt or @type just leave
        ' them unused.
        da.SelectCommand.Parameters.AddWithValue("@mt", cmbMT.Text)
        da.SelectCommand.Parameters.AddWithValue("@type", cmbType.Text)
        da.Fill(ds, "webconference")
        Dim md As Long
        lblCnt.Visible = True
        lblNo.Visible = True
        ' The row count is shown even when it is zero, while the seat labels and the export button
        ' are only turned on when rows exist.
        lblCnt.Text = ds.Tables(0).Rows.Count
        If ds.Tables(0).Rows.Count > 0 Then
            lblSeatCnt.Visible = True
            lblSeat.Visible = True
            cmdExport.Enabled = True
            md = 0
            For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
                ' The seat total sums the column at index 19, so the table must have at least 20
                ' columns. Val takes the leading number of the text and gives 0 for text that does
                ' not start with one. For example, the values 2, null and "3" give md = 5.
                If Not IsDBNull(ds.Tables(0).Rows(i)(19)) Then
                    md = md + Val(ds.Tables(0).Rows(i)(19))
                Else
                    md = md + 0
                End If
            Next
            lblSeatCnt.Text = md
            DataGrid1.DataSource = ds.Tables(0).DefaultView
            ' Columns are narrowed by position, so this relies on the select * column order and on
            ' at least 17 columns.
            DataGrid1.Columns(1).Width = 50
            DataGrid1.Columns(7).Width = 50
            DataGrid1.Columns(8).Width = 50
            DataGrid1.Columns(11).Width = 50
            DataGrid1.Columns(16).Width = 50
        Else
            ' With no rows the grid is unbound, and export is disabled until a later search finds
            ' rows.
            DataGrid1.DataSource = Nothing
            lblSeatCnt.Text = 0
            lblSeatCnt.Visible = False
            lblSeat.Visible = False
            cmdExport.Enabled = False
            MsgBox("Sorry, No confirmed registration is available on " & cmbMD.Text)
        End If
    End Sub

    Private Sub cmdExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExport.Click
        ' The eight branches match those of the confirmed view. Export runs its own query with the
        ' combos as they are now, so the sheet can differ from the grid if a combo changed since
        ' the last search.
        If cmbMD.Text <> "" Then dat = CDate(cmbMD.Text)
        Dim sts As String
        If cmbMD.Text <> "" And cmbMT.Text <> "" And cmbType.Text <> "" Then
            sts = "SELECT * FROM webconference where DateConf='" & Format(dat, "yyyy-MM-dd") & "' AND TimeConf=@mt AND TypeConf=@type AND (Confirm='Yes' OR Confirm='Y') order by class desc "
        ElseIf cmbMD.Text <> "" And cmbMT.Text <> "" And cmbType.Text = "" Then
            sts = "SELECT * FROM webconference where DateConf='" & Format(dat, "yyyy-MM-dd") & "' AND TimeConf=@mt AND (Confirm='Yes' OR Confirm='Y') order by class desc "
        ElseIf cmbMD.Text <> "" And cmbMT.Text = "" And cmbType.Text = "" Then
            sts = "SELECT * FROM webconference where DateConf='" & Format(dat, "yyyy-MM-dd") & "' AND (Confirm='Yes' OR Confirm='Y') order by class desc "
        ElseIf cmbMD.Text <> "" And cmbMT.Text = "" And cmbType.Text <> "" Then
            sts = "SELECT * FROM webconference where DateConf='" & Format(dat, "yyyy-MM-dd") & "' AND  TypeConf=@type AND (Confirm='Yes' OR Confirm='Y') order by class desc "
        ElseIf cmbMD.Text = "" And cmbMT.Text <> "" And cmbType.Text <> "" Then
            sts = "SELECT * FROM webconference where TimeConf=@mt AND  TypeConf=@type AND (Confirm='Yes' OR Confirm='Y') order by class desc "
        ElseIf cmbMD.Text = "" And cmbMT.Text <> "" And cmbType.Text = "" Then
            sts = "SELECT * FROM webconference where TimeConf=@mt AND (Confirm='Yes' OR Confirm='Y') order by class desc "
        ElseIf cmbMD.Text = "" And cmbMT.Text = "" And cmbType.Text <> "" Then
            sts = "SELECT * FROM webconference where  TypeConf=@type AND (Confirm='Yes' OR Confirm='Y') order by class desc "
        ElseIf cmbMD.Text = "" And cmbMT.Text = "" And cmbType.Text = "" Then
            sts = "SELECT * FROM webconference Where (Confirm='Yes' OR Confirm='Y') order by class desc "
        End If
        ds1 = New DataSet
        da1 = New SqlDataAdapter(sts, cn)
        da1.SelectCommand.Parameters.AddWithValue("@mt", cmbMT.Text)
        da1.SelectCommand.Parameters.AddWithValue("@type", cmbType.Text)
        da1.Fill(ds1, "webconference")

        Dim xlt As Excel.Application
        ' Nothing is written to Excel when the query returns no rows.
        If ds1.Tables(0).Rows.Count = 0 Then
            MsgBox("No data available to copy.")
        Else
            Dim cnt As Integer
            Dim cnt1 As Integer
            xlt = New Excel.Application()
            With xlt
                ' The new workbook is made with a single sheet, and that sheet is selected as the
                ' target of the Cells writes.
                .SheetsInNewWorkbook = 1
                .Workbooks.Add()
                .Worksheets(1).Select()
                cnt = 1
                ' Row 1 holds the column names in bold, with sheet column cnt (counted from 1)
                ' matching table column k (counted from 0).
                For k As Integer = 0 To ds1.Tables(0).Columns.Count - 1
                    .Cells(1, cnt).value = ds1.Tables(0).Columns(k).ColumnName
                    .Cells(1, cnt).EntireRow.Font.Bold = True
                    cnt = cnt + 1
                Next

                cnt = 2
                cnt1 = 1
                ' Data is written one column at a time, with cnt1 as the sheet column and cnt
                ' counting rows from 2. The progress bar is reset for each column, so it fills
                ' from 0 to the row count once per column.
                For k As Integer = 0 To ds1.Tables(0).Columns.Count - 1
                    ProgressBar1.Visible = True
                    ProgressBar1.Minimum = 0
                    ProgressBar1.Maximum = ds1.Tables(0).Rows.Count
                    ProgressBar1.Value = 0
                    cnt = 2
                    For j As Integer = 0 To ds1.Tables(0).Rows.Count - 1
                        .Cells(cnt, cnt1).Value = ds1.Tables(0).Rows(j).ItemArray(k)
                        cnt = cnt + 1
                        ProgressBar1.Value = ProgressBar1.Value + 1
                        ' The percentage is truncated. For example, 10 of 50 rows gives Int(1000 /
                        ' 50) = 20.
                        lblPercent.Text = Int((ProgressBar1.Value * 100) / ProgressBar1.Maximum)
                        lblPercent.Refresh()
                        lblPercent.Visible = False
                    Next
                    cnt1 = cnt1 + 1
                Next
                ' The worksheet is saved to the file path kept in application settings before
                ' Excel is shown, so the user sees the workbook as it was saved.
                filename = My.Settings.WebConferenceFile
                .ActiveCell.Worksheet.SaveAs(filename)
                ProgressBar1.Visible = False
                .Visible = True
            End With
        End If
    End Sub

    ''' <summary>
    ''' Builds the same eight filter shapes as the confirmed view but without the Confirm condition,
    ''' so it returns every registration that matches. It shows the rows, then exports them straight
    ''' to Excel in the same handler.
    ''' </summary>
    Private Sub cmdAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAll.Click
        If cmbMD.Text <> "" Then dat = CDate(cmbMD.Text)
        Dim sts As String
        If cmbMD.Text <> "" And cmbMT.Text <> "" And cmbType.Text <> "" Then
            sts = "select * from webconference where dateconf='" & Format(dat, "yyyy-MM-dd") & "' and TimeConf=@mt and TypeConf=@type  order by class desc "
        ElseIf cmbMD.Text <> "" And cmbMT.Text <> "" And cmbType.Text = "" Then
            sts = "select * from webconference where dateconf='" & Format(dat, "yyyy-MM-dd") & "' and TimeConf=@mt  order by class desc "
        ElseIf cmbMD.Text <> "" And cmbMT.Text = "" And cmbType.Text <> "" Then
            sts = "select * from webconference where dateconf='" & Format(dat, "yyyy-MM-dd") & "' and TypeConf=@type order by class desc "
        ElseIf cmbMD.Text = "" And cmbMT.Text <> "" And cmbType.Text <> "" Then
            sts = "select * from webconference where TimeConf=@mt and TypeConf=@type  order by class desc "
        ElseIf cmbMD.Text <> "" And cmbMT.Text = "" And cmbType.Text = "" Then
            sts = "select * from webconference where dateconf='" & Format(dat, "yyyy-MM-dd") & "'   order by class desc "
        ElseIf cmbMD.Text = "" And cmbMT.Text <> "" And cmbType.Text = "" Then
            sts = "select * from webconference where TimeConf=@mt   order by class desc "
        ElseIf cmbMD.Text = "" And cmbMT.Text = "" And cmbType.Text <> "" Then
            sts = "select * from webconference where  TypeConf=@type  order by class desc "
        ElseIf cmbMD.Text = "" And cmbMT.Text = "" And cmbType.Text = "" Then
            sts = "select * from webconference order by class desc "
        End If
        lblCnt.Visible = True
        lblNo.Visible = True
        Dim md As Long
        ds2 = New DataSet
        da2 = New SqlDataAdapter(sts, cn)
        da2.SelectCommand.Parameters.AddWithValue("@mt", cmbMT.Text)
        da2.SelectCommand.Parameters.AddWithValue("@type", cmbType.Text)
        da2.Fill(ds2, "webconference")
        ' The row count is written before the check, so zero is shown when nothing matches.
        lblCnt.Text = ds2.Tables(0).Rows.Count
        If ds2.Tables(0).Rows.Count > 0 Then
            md = 0
            For i As Integer = 0 To ds2.Tables(0).Rows.Count - 1
                ' The seat total works the same way as in the confirmed view: column index 19 is
                ' summed with Val, and nulls add nothing.
                If Not IsDBNull(ds2.Tables(0).Rows(i)(19)) Then
                    md = md + Val(ds2.Tables(0).Rows(i)(19))
                Else
                    md = md + 0
                End If
            Next
            lblSeatCnt.Visible = True
            lblSeat.Visible = True
            cmdExport.Enabled = True
            lblSeatCnt.Text = md
            DataGrid1.DataSource = ds2.Tables(0).DefaultView
            DataGrid1.Columns(1).Width = 50
            DataGrid1.Columns(7).Width = 50
            DataGrid1.Columns(8).Width = 50
            DataGrid1.Columns(11).Width = 50
            DataGrid1.Columns(16).Width = 50

            ' The export re-runs the same query text and parameters into ds1 instead of reusing
            ' ds2, and then writes to Excel the same way as cmdExport_Click.
            ds1 = New DataSet
            da1 = New SqlDataAdapter(sts, cn)
            da1.SelectCommand.Parameters.AddWithValue("@mt", cmbMT.Text)
            da1.SelectCommand.Parameters.AddWithValue("@type", cmbType.Text)
            da1.Fill(ds1, "webconference")
            If ds1.Tables(0).Rows.Count = 0 Then
                MsgBox("No data available to copy.")
                Exit Sub
            End If
            Dim xlt As Excel.Application
            Dim cnt As Integer
            Dim cnt1 As Integer
            xlt = New Excel.Application()
            With xlt
                .SheetsInNewWorkbook = 1
                .Workbooks.Add()
                .Worksheets(1).Select()
                cnt = 1
                ' Row 1 gets the bold column names, and the loop below fills each column from row
                ' 2 down, with the progress bar reset for every column.
                For k As Integer = 0 To ds1.Tables(0).Columns.Count - 1
                    .Cells(1, cnt).value = ds1.Tables(0).Columns(k).ColumnName
                    .Cells(1, cnt).EntireRow.Font.Bold = True
                    cnt = cnt + 1
                Next

                cnt = 2
                cnt1 = 1
                For k As Integer = 0 To ds1.Tables(0).Columns.Count - 1
                    ProgressBar1.Visible = True
                    ProgressBar1.Minimum = 0
                    ProgressBar1.Maximum = ds1.Tables(0).Rows.Count
                    ProgressBar1.Value = 0
                    cnt = 2
                    For j As Integer = 0 To ds1.Tables(0).Rows.Count - 1
                        .Cells(cnt, cnt1).Value = ds1.Tables(0).Rows(j).ItemArray(k)
                        cnt = cnt + 1
                        ProgressBar1.Value = ProgressBar1.Value + 1
                        lblPercent.Text = Int((ProgressBar1.Value * 100) / ProgressBar1.Maximum)
                        lblPercent.Refresh()
                        lblPercent.Visible = False
                    Next
                    cnt1 = cnt1 + 1
                Next
                ' The save goes to the same settings path as cmdExport_Click, so a later export
                ' writes to the same file.
                filename = My.Settings.WebConferenceFile
                .ActiveCell.Worksheet.SaveAs(filename)
                ProgressBar1.Visible = False
                .Visible = True
            End With
        Else
            ' With no rows, the grid is cleared, the seat labels are hidden and export is turned
            ' off, as in the confirmed view.
            DataGrid1.DataSource = Nothing
            lblSeatCnt.Text = 0
            lblSeatCnt.Visible = False
            lblSeat.Visible = False
            cmdExport.Enabled = False
            MsgBox("Sorry, No confirmed registration is available on " & cmbMD.Text)
        End If
    End Sub

    Private Sub MeetingRegView_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        ' Painting of the form background is handed to formback together with the paint arguments.
        Call formback(Me, e)
    End Sub
End Class
