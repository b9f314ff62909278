' Runs date-range reports for the option held in MISF.MISFOption. Button1_Click checks two
' ddMMyyyy text boxes, clears Panel7, and then either fills a two-column grid itself or passes the
' ISO dates to a per-option method. The grid methods bind a DataTable to a fresh dg and write a
' summary into Label1. The export methods call a procedure that returns a DataSet, report a count
' from its sixth table, and download and extract an archive into the temp folder; Button3_Click
' later opens the matching .xls file from there. Clicking the grid's first column opens MISFr
' inside Eform1.
Imports System.Globalization
Imports System.Data
Imports System.Data.ODBC
Imports System.Data.SqlClient
Imports System.Math
Imports System.IO
Imports System.Drawing.Design
Public Class MISF1
    ''' <summary>
    ''' Shared, so it outlives any one form instance. It is set only by a first-column click while
    ''' the option is OTAT-Cash. Clicks under other options leave the previous value in place, and
    ''' it starts as an empty string.
    ''' </summary>
    Public Shared rc As Object = ""
    ''' <summary>
    ''' Declared WithEvents so the Handles clause on dataGridView1_CellClick follows whichever grid
    ''' is assigned. Each report builds a new DataGridView into this field, and VB moves the
    ''' CellClick handler from the old grid to the new one.
    ''' </summary>
    Dim WithEvents dg As New DataGridView
    ''' <summary>
    ''' Entry point for every report. It does nothing unless both boxes hold text. It converts both
    ''' dates, rejects a reversed range, empties Panel7, and then dispatches on MISFOption. Only the
    ''' four OTAT-* options continue past the dispatch into the shared grid-building code below;
    ''' every other matched option calls its own method and exits.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim d1 As String = "", d2 As String = ""
        ' The placeholder text "ddMMyyyy" that the LostFocus handlers put back is not empty. It
        ' therefore passes this test, fails ParseExact below and shows the conversion error, so a
        ' user who skips a box gets a message rather than silence.
        If t_date1.Text <> "" And t_date2.Text <> "" Then
            ' A box holding only spaces passes the outer test but skips parsing here, so its date
            ' stays as an empty string and is still sent to the query.
            If Trim(t_date1.Text) <> "" Then
                Try
                    ' ParseExact with the invariant culture accepts exactly eight digits ordered
                    ' day, month, four-digit year. Any other shape throws and ends the click with
                    ' a message. The date is then rewritten year-first as yyyy-MM-dd.
                    Dim d As Date = DateTime.ParseExact(Trim(t_date1.Text), "ddMMyyyy", CultureInfo.InvariantCulture)
                    d1 = d.ToString("yyyy-MM-dd")
                Catch excpt As Exception
                    MsgBox("From Date Conversion Error.")
                    Exit Sub
                End Try
            End If
            If Trim(t_date2.Text) <> "" Then
                Try
                    Dim d As Date = DateTime.ParseExact(Trim(t_date2.Text), "ddMMyyyy", CultureInfo.InvariantCulture)
                    d2 = d.ToString("yyyy-MM-dd")
                Catch excpt As Exception
                    MsgBox("To Date Conversion Error.")
                    Exit Sub
                End Try
            End If
            ' This is a string comparison, not a date comparison. It orders dates correctly only
            ' because yyyy-MM-dd is fixed width with the year first, so character order equals
            ' chronological order.
            If d1 > d2 Then
                MsgBox("Start date can't be higher than End date")
                Exit Sub
            End If
            ' Dispose removes each control from Panel7's collection, so Count shrinks and the loop
            ' ends; index 0 is always the next remaining control. The old grid is disposed here
            ' before any new report is built, and the panel stays empty if the query that follows
            ' fails.
            Do While Me.Panel7.Controls.Count > 0
                Me.Panel7.Controls(0).Dispose()
            Loop
            Me.Panel7.Controls.Clear()
            ' The ISO dates are stored in date1 and date2 before any query runs, so they hold the
            ' chosen range even when the report later fails.
            date1 = d1
            date2 = d2
            Try
                ' Both dates go to the procedures as VarChar(10), which exactly fits a yyyy-MM-dd
                ' string.
                Dim params(1) As SqlParameter
                params(0) = New SqlParameter("@startdate", SqlDbType.VarChar, 10)
                params(0).Direction = ParameterDirection.Input
                params(0).Value = d1
                params(1) = New SqlParameter("@enddate", SqlDbType.VarChar, 10)
                params(1).Direction = ParameterDirection.Input
                params(1).Value = d2
                Dim t As New DataTable
                ' The four OTAT-* options differ only in the procedure they call. Each expects a
                ' table whose first column is a centre value and whose second column is an amount,
                ' which the grid code below relies on.
                If MISF.MISFOption = "OTAT-Cash" Then
                    t = enrcheckF("spf_regCashcollection", params)
                    If t.Rows.Count > 0 AndAlso InStr(t.Rows(0).Item(0).ToString(), "Error") > 0 Then
                        MsgBox(Microsoft.VisualBasic.Left(t.Rows(0).Item(0).ToString(), InStr(t.Rows(0).Item(0).ToString(), " at ")))
                        Exit Sub
                    End If
                ElseIf MISF.MISFOption = "OTAT-Wallet" Then
                    t = enrcheckF("spf_regInscollection", params)
                    If t.Rows.Count > 0 AndAlso InStr(t.Rows(0).Item(0).ToString(), "Error") > 0 Then
                        MsgBox(Microsoft.VisualBasic.Left(t.Rows(0).Item(0).ToString(), InStr(t.Rows(0).Item(0).ToString(), " at ")))
                        Exit Sub
                    End If
                ElseIf MISF.MISFOption = "OTAT-Card" Then
                    t = enrcheckF("spf_regCardcollection", params)
                    If t.Rows.Count > 0 AndAlso InStr(t.Rows(0).Item(0).ToString(), "Error") > 0 Then
                        MsgBox(Microsoft.VisualBasic.Left(t.Rows(0).Item(0).ToString(), InStr(t.Rows(0).Item(0).ToString(), " at ")))
                        Exit Sub
                    End If
                ElseIf MISF.MISFOption = "OTAT-NEFT" Then
                    t = enrcheckF("spf_regNEFTcollection", params)
                    If t.Rows.Count > 0 AndAlso InStr(t.Rows(0).Item(0).ToString(), "Error") > 0 Then
                        MsgBox(Microsoft.VisualBasic.Left(t.Rows(0).Item(0).ToString(), InStr(t.Rows(0).Item(0).ToString(), " at ")))
                        Exit Sub
                    End If
                ElseIf MISF.MISFOption = "Tab-Sales" Then
                    ' TabSales binds its own grid and exits. It must not fall through, because the
                    ' two-column code below reads columns 0 and 1 only.
                    Call TabSales(d1, d2)
                    Exit Sub
                ElseIf MISF.MISFOption = "Tab-Purchase" Then

                ElseIf MISF.MISFOption = "Tab-Collection" Then
                    Call TabCollection(d1, d2)
                    Exit Sub
                ElseIf MISF.MISFOption = "PDCStatus-I" Then
                    ' The export methods also set and clear the wait cursor themselves. Resetting
                    ' it here after the call also covers their early exit on an "Error" result.
                    Me.Cursor = Cursors.WaitCursor

                    Call PDCStatus(d1, d2, "Ins")
                    Me.Cursor = Cursors.Default
                    Exit Sub
                ElseIf MISF.MISFOption = "PDCStatusRet-I" Then
                    Me.Cursor = Cursors.WaitCursor
                    Call PDCStatusRet(d1, d2, "Ins")
                    Me.Cursor = Cursors.Default
                    Exit Sub
                ElseIf MISF.MISFOption = "PDCStatusRR-I" Then
                    Me.Cursor = Cursors.WaitCursor
                    Call PDCStatusRR(d1, d2, "Ins")
                    Me.Cursor = Cursors.Default
                    Exit Sub
                ElseIf MISF.MISFOption = "OTATo" Then
                    Me.Cursor = Cursors.WaitCursor
                    Call offlinecol(d1, d2, "")
                    Me.Cursor = Cursors.Default
                    Exit Sub

                ElseIf MISF.MISFOption = "OTATc" Then
                    Me.Cursor = Cursors.WaitCursor
                    Call cardcol(d1, d2, "")
                    Me.Cursor = Cursors.Default
                    Exit Sub
                ElseIf MISF.MISFOption = "EnrData" Then
                    Me.Cursor = Cursors.WaitCursor
                    Call EnrReport(d1, d2, "")
                    Me.Cursor = Cursors.Default
                    Exit Sub
                ElseIf MISF.MISFOption = "transCC" Then
                    Me.Cursor = Cursors.WaitCursor
                    Call TransCC(d1, d2, "")
                    Me.Cursor = Cursors.Default
                    Exit Sub
                ElseIf MISF.MISFOption = "transPP" Then
                    Me.Cursor = Cursors.WaitCursor
                    Call TransPP(d1, d2, "")
                    Me.Cursor = Cursors.Default
                    Exit Sub
                ElseIf MISF.MISFOption = "NEFT-Modify" Then
                    Call NEFTModify(d1, d2)
                    Exit Sub
                ElseIf MISF.MISFOption = "View Reconc" Then
                    Call ViewReconc(d1, d2)
                    Exit Sub
                End If
                ' Reassigning the WithEvents field rewires CellClick to this new grid. The two
                ' columns are created by hand rather than bound, so column 0 can be a link column
                ' whose click opens the detail form.
                dg = New DataGridView()
                Dim link_CentreData As DataGridViewLinkColumn = New DataGridViewLinkColumn
                link_CentreData.Name = "REG_CENTRE"
                link_CentreData.HeaderText = "REG_CENTRE"
                dg.Columns.Insert(0, link_CentreData)
                Dim textcol As New DataGridViewTextBoxColumn
                textcol.Name = "BAMOUNT"
                textcol.HeaderText = "Bank_Collection"
                dg.Columns.Insert(1, textcol)
                dg.ScrollBars = ScrollBars.Vertical
                dg.RowHeadersVisible = False
                dg.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
                dg.AllowUserToAddRows = False
                dg.AllowUserToDeleteRows = False
                dg.ReadOnly = True
                dg.RowsDefaultCellStyle.BackColor = Color.FromArgb(240, 236, 247)
                dg.AlternatingRowsDefaultCellStyle.BackColor = Color.FromArgb(240, 247, 209)
                Dim sum As Integer = 0
                ' RowCount grows by one row per pass so that cells (0,i) and (1,i) exist before
                ' they are written. Column 1 is added into an Integer through late-bound
                ' conversion, so the amount column must hold numeric values.
                For i As Integer = 0 To t.Rows.Count() - 1 Step 1
                    dg.RowCount = i + 1
                    dg.Item(0, i).Value = t.Rows(i).Item(0)
                    dg.Item(1, i).Value = t.Rows(i).Item(1)
                    sum = sum + t.Rows(i).Item(1)
                Next
                ' The grid is docked to the bottom of Panel7 after being added. Panel7 was emptied
                ' earlier in this click, so it is the only child.
                Me.Panel7.Controls.Add(dg)
                dg.Dock = DockStyle.Bottom
                Dim enUS2 As CultureInfo = _
                        CultureInfo.CreateSpecificCulture("hi-IN")
                Dim currencySymbol As String = enUS2.NumberFormat.CurrencySymbol
                ' The backslash-escaped commas are literal characters, which gives Indian-style
                ' grouping. For 1234567 the placeholders fill right to left as 567, 34, 12, and
                ' the two leftmost groups stay empty, producing ",,12,34,567". TrimStart then
                ' removes the leading commas to give "12,34,567". A sum of 0 fills no placeholder,
                ' so nothing is left after trimming.
                Dim ss As String = sum.ToString("##\,###\,##\,##\,###").TrimStart(",")
                ' The label reads like "OTAT-Cash [start to end] is " followed by the hi-IN
                ' currency symbol, the grouped total, and the grid row count.
                Label1.Text = MISF.MISFOption & " [" & d1 & " to " & d2 & "] is " & currencySymbol & ss & " __ " & dg.RowCount & " row(s)"
            Catch excpt As Exception
                Me.Cursor = Cursors.Default
                Button3.Enabled = True
                MsgBox(excpt.ToString)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Reacts only to clicks on the first column of a data row; RowIndex is -1 for the header. It
    ''' applies to whichever grid currently sits in dg, including the bound grids built by the other
    ''' report methods.
    ''' </summary>
    Private Sub dataGridView1_CellClick(sender As Object, _
    e As DataGridViewCellEventArgs) Handles dg.CellClick
        If e.ColumnIndex = 0 AndAlso e.RowIndex >= 0 Then
            If MISF.MISFOption = "OTAT-Cash" Then
                ' Takes the last two characters of the clicked centre cell's text and stores them
                ' in the shared rc.
                rc = Microsoft.VisualBasic.Right(dg.Item(e.ColumnIndex, e.RowIndex).Value.ToString, 2)
            End If
            ' Grids for options containing "Tab" do not open the detail form. Every other option
            ' clears the target panel through clearpanel22 and embeds a new MISFr instance there.
            If InStr(MISF.MISFOption, "Tab") = 0 Then
                clearpanel22()
                Dim f As New MISFr
                ' A Form must have TopLevel set to False before it can be added to another
                ' control's Controls collection; WinForms throws otherwise.
                f.TopLevel = False
                Eform1.SplitContainer2.Panel2.Controls.Add(f)
                f.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                f.Dock = DockStyle.Fill
                f.Show()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Calls the sales procedure with the two ISO dates and binds the result directly to a new
    ''' grid. The total is taken from the column at index 12, so that procedure's column order must
    ''' not change.
    ''' </summary>
    Private Sub TabSales(ByVal td1 As Object, ByVal td2 As Object)
        Dim params(1) As SqlParameter
        params(0) = New SqlParameter("@startdate", SqlDbType.VarChar, 10)
        params(0).Direction = ParameterDirection.Input
        params(0).Value = td1
        params(1) = New SqlParameter("@enddate", SqlDbType.VarChar, 10)
        params(1).Direction = ParameterDirection.Input
        params(1).Value = td2
        Dim t As New DataTable
        t = enrcheckF("spf_ZaldedorSales", params)
        If t.Rows.Count > 0 AndAlso InStr(t.Rows(0).Item(0).ToString(), "Error") > 0 Then
            MsgBox(Microsoft.VisualBasic.Left(t.Rows(0).Item(0).ToString(), InStr(t.Rows(0).Item(0).ToString(), " at ")))
            Exit Sub
        End If
        dg = New DataGridView()
        dg.ScrollBars = ScrollBars.Vertical
        dg.RowHeadersVisible = False
        dg.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
        dg.AllowUserToAddRows = False
        dg.AllowUserToDeleteRows = False
        dg.ReadOnly = True
        dg.RowsDefaultCellStyle.BackColor = Color.FromArgb(240, 236, 247)
        dg.AlternatingRowsDefaultCellStyle.BackColor = Color.FromArgb(240, 247, 209)
        ' Binding through DataSource shows every column the procedure returns, unlike the two
        ' fixed columns built in Button1_Click.
        dg.DataSource = t
        Dim sum As Integer = 0
        For i As Integer = 0 To t.Rows.Count() - 1 Step 1
            ' Column index 12 is added late-bound into an Integer. A non-numeric or null cell
            ' throws, and that exception reaches the catch in Button1_Click.
            sum = sum + t.Rows(i).Item(12)
        Next
        Me.Panel7.Controls.Add(dg)
        dg.Dock = DockStyle.Bottom
        Dim enUS2 As CultureInfo = _
                CultureInfo.CreateSpecificCulture("hi-IN")
        Dim currencySymbol As String = enUS2.NumberFormat.CurrencySymbol
        Dim ss As String = sum.ToString("##\,###\,##\,##\,###").TrimStart(",")
        Label1.Text = MISF.MISFOption & " [" & td1 & " to " & td2 & "] is " & currencySymbol & ss & " __ " & dg.RowCount & " row(s)"
    End Sub
    ''' <summary>
    ''' Same flow as TabSales, using the tab collection procedure and summing the column at index 13
    ''' instead of 12.
    ''' </summary>
    Private Sub TabCollection(ByVal td1 As Object, ByVal td2 As Object)
        Dim params(1) As SqlParameter
        params(0) = New SqlParameter("@startdate", SqlDbType.VarChar, 10)
        params(0).Direction = ParameterDirection.Input
        params(0).Value = td1
        params(1) = New SqlParameter("@enddate", SqlDbType.VarChar, 10)
        params(1).Direction = ParameterDirection.Input
        params(1).Value = td2
        Dim t As New DataTable
        t = enrcheckF("spf_tabCollection", params)
        If t.Rows.Count > 0 AndAlso InStr(t.Rows(0).Item(0).ToString(), "Error") > 0 Then
            MsgBox(Microsoft.VisualBasic.Left(t.Rows(0).Item(0).ToString(), InStr(t.Rows(0).Item(0).ToString(), " at ")))
            Exit Sub
        End If
        dg = New DataGridView()
        dg.ScrollBars = ScrollBars.Vertical
        dg.RowHeadersVisible = False
        dg.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
        dg.AllowUserToAddRows = False
        dg.AllowUserToDeleteRows = False
        dg.ReadOnly = True
        dg.RowsDefaultCellStyle.BackColor = Color.FromArgb(240, 236, 247)
        dg.AlternatingRowsDefaultCellStyle.BackColor = Color.FromArgb(240, 247, 209)
        dg.DataSource = t
        Dim sum As Integer = 0
        For i As Integer = 0 To t.Rows.Count() - 1 Step 1
            ' This index is tied to the procedure's column layout. Index 13 here is the
            ' counterpart of index 12 in TabSales.
            sum = sum + t.Rows(i).Item(13)
        Next
        Me.Panel7.Controls.Add(dg)
        dg.Dock = DockStyle.Bottom
        Dim enUS2 As CultureInfo = _
                CultureInfo.CreateSpecificCulture("hi-IN")
        Dim currencySymbol As String = enUS2.NumberFormat.CurrencySymbol
        Dim ss As String = sum.ToString("##\,###\,##\,##\,###").TrimStart(",")
        Label1.Text = MISF.MISFOption & " [" & td1 & " to " & td2 & "] is " & currencySymbol & ss & " __ " & dg.RowCount & " row(s)"
    End Sub
    ''' <summary>
    ''' Export flow shared in shape by nine methods. It disables Button3, runs a procedure with the
    ''' dates and a flag, reads status from the sixth result table, then clears old temp output,
    ''' downloads the named archive and extracts it. Button3_Click later opens the matching .xls
    ''' file by name.
    ''' </summary>
    Private Sub PDCStatus(ByVal td1 As Object, ByVal td2 As Object, ByVal flag As Object)
        Button3.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Dim params(2) As SqlParameter
        params(0) = New SqlParameter("@startdate", SqlDbType.VarChar, 10)
        params(0).Direction = ParameterDirection.Input
        params(0).Value = td1
        params(1) = New SqlParameter("@enddate", SqlDbType.VarChar, 10)
        params(1).Direction = ParameterDirection.Input
        params(1).Value = td2
        params(2) = New SqlParameter("@flag", SqlDbType.VarChar, 10)
        params(2).Direction = ParameterDirection.Input
        params(2).Value = flag

        Dim t As New DataTable
        Dim ds As New DataSet
        ds = enrcheckFds("spf_PDCStatus", params)
        ' Only the sixth result set (index 5) is used. If the procedure returns fewer than six
        ' tables, or no row in this one, an exception is thrown and handled by Button1_Click's
        ' catch.
        t = ds.Tables(5)
        If InStr(t.Rows(0).Item(0).ToString(), "Error") > 0 Then
            MsgBox(Microsoft.VisualBasic.Left(t.Rows(0).Item(0).ToString(), InStr(t.Rows(0).Item(0).ToString(), " at ")))
            Exit Sub
        Else
            ' The first cell doubles as a count when it does not contain "Error". MsgBox blocks,
            ' so the download starts only after the user dismisses it.
            MsgBox(t.Rows(0).Item(0).ToString() + " rows copied, Presss any key to continue.")
            Me.Cursor = Cursors.WaitCursor
            Dim DirectoryPath As String = System.IO.Path.GetTempPath()
            ' GetTempPath returns a path ending in a separator, so file names can be appended
            ' directly. The Replace only strips a "file:\" prefix if one is present.
            DirectoryPath = Replace(DirectoryPath, "file:\", "")
            Dim pfile As String
            pfile = DirectoryPath & "Pdcstatusc.rar"
            ' The old archive and extraction folder are deleted before downloading. Without this,
            ' a failed download could leave the previous run's spreadsheet for Button3 to open as
            ' if it were current.
            If My.Computer.FileSystem.FileExists(pfile) Then
                My.Computer.FileSystem.DeleteFile(pfile)
            End If
            If My.Computer.FileSystem.DirectoryExists(DirectoryPath + "SovereignFTP") Then
                My.Computer.FileSystem.DeleteDirectory(DirectoryPath + "SovereignFTP", FileIO.DeleteDirectoryOption.DeleteAllContents)
            End If
            Try
                ' Download and UnRar both receive the temp directory and the archive name. A
                ' failure in Download is reported, but any exception from UnRar is caught and
                ' discarded, so the user sees nothing. In either case the deleted folder means
                ' Button3 then reports "File not ready".
                Download(DirectoryPath, "Pdcstatusc.rar")
                Try
                    Me.Cursor = Cursors.WaitCursor
                    UnRar(DirectoryPath, "Pdcstatusc.rar")
                Catch ex As Exception
                End Try
            Catch ex As Exception
                MsgBox("Download Error" + ex.ToString)
            End Try
            Me.Cursor = Cursors.Default
            ' Button3 is re-enabled only on this path. After an "Error" result the method exits
            ' early and Button3 stays disabled until a later run or the catch in Button1_Click
            ' enables it.
            Button3.Enabled = True
            Me.Cursor = Cursors.Default

        End If
    End Sub
    ''' <summary>
    ''' Same export flow as PDCStatus, with its own procedure and an archive named Pdcstatusr.
    ''' Button3_Click pairs that name with Pdcstatusr.xls.
    ''' </summary>
    Private Sub PDCStatusRet(ByVal td1 As Object, ByVal td2 As Object, ByVal flag As Object)
        Button3.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Dim params(2) As SqlParameter
        params(0) = New SqlParameter("@startdate", SqlDbType.VarChar, 10)
        params(0).Direction = ParameterDirection.Input
        params(0).Value = td1
        params(1) = New SqlParameter("@enddate", SqlDbType.VarChar, 10)
        params(1).Direction = ParameterDirection.Input
        params(1).Value = td2
        params(2) = New SqlParameter("@flag", SqlDbType.VarChar, 10)
        params(2).Direction = ParameterDirection.Input
        params(2).Value = flag
        Dim t As New DataTable
        Dim ds As New DataSet
        ds = enrcheckFds("spf_PDCStatusRet", params)
        t = ds.Tables(5)
        If InStr(t.Rows(0).Item(0).ToString(), "Error") > 0 Then
            MsgBox(Microsoft.VisualBasic.Left(t.Rows(0).Item(0).ToString(), InStr(t.Rows(0).Item(0).ToString(), " at ")))
            Exit Sub
        Else
            MsgBox(t.Rows(0).Item(0).ToString() + " rows copied, Presss any key to continue.")
            Me.Cursor = Cursors.WaitCursor
            Dim DirectoryPath As String = System.IO.Path.GetTempPath()
            DirectoryPath = Replace(DirectoryPath, "file:\", "")
            Dim pfile As String
            pfile = DirectoryPath & "Pdcstatusr.rar"
            If My.Computer.FileSystem.FileExists(pfile) Then
                My.Computer.FileSystem.DeleteFile(pfile)
            End If
            If My.Computer.FileSystem.DirectoryExists(DirectoryPath + "SovereignFTP") Then
                My.Computer.FileSystem.DeleteDirectory(DirectoryPath + "SovereignFTP", FileIO.DeleteDirectoryOption.DeleteAllContents)
            End If
            Try
                Download(DirectoryPath, "Pdcstatusr.rar")
                Try
                    Me.Cursor = Cursors.WaitCursor
                    UnRar(DirectoryPath, "Pdcstatusr.rar")
                Catch ex As Exception
                End Try
            Catch ex As Exception
                MsgBox("Download Error" + ex.ToString)
            End Try
            Me.Cursor = Cursors.Default
            Button3.Enabled = True
            Me.Cursor = Cursors.Default

        End If
    End Sub
    ''' <summary>
    ''' Same export flow as PDCStatus for the Pdcstatusrr archive, which Button3_Click maps to
    ''' Pdcstatusrr.xls.
    ''' </summary>
    Private Sub PDCStatusRR(ByVal td1 As Object, ByVal td2 As Object, ByVal flag As Object)
        Button3.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Dim params(2) As SqlParameter
        params(0) = New SqlParameter("@startdate", SqlDbType.VarChar, 10)
        params(0).Direction = ParameterDirection.Input
        params(0).Value = td1
        params(1) = New SqlParameter("@enddate", SqlDbType.VarChar, 10)
        params(1).Direction = ParameterDirection.Input
        params(1).Value = td2
        params(2) = New SqlParameter("@flag", SqlDbType.VarChar, 10)
        params(2).Direction = ParameterDirection.Input
        params(2).Value = flag
        Dim ds As New DataSet
        Dim t As New DataTable
        ds = enrcheckFds("spf_PDCStatusRR", params)
        t = ds.Tables(5)
        If InStr(t.Rows(0).Item(0).ToString(), "Error") > 0 Then
            MsgBox(Microsoft.VisualBasic.Left(t.Rows(0).Item(0).ToString(), InStr(t.Rows(0).Item(0).ToString(), " at ")))
            Exit Sub
        Else
            MsgBox(t.Rows(0).Item(0).ToString() + " rows copied, Presss any key to continue.")
            Me.Cursor = Cursors.WaitCursor
            Dim DirectoryPath As String = System.IO.Path.GetTempPath()
            DirectoryPath = Replace(DirectoryPath, "file:\", "")
            Dim pfile As String
            pfile = DirectoryPath & "Pdcstatusrr.rar"
            If My.Computer.FileSystem.FileExists(pfile) Then
                My.Computer.FileSystem.DeleteFile(pfile)
            End If
            If My.Computer.FileSystem.DirectoryExists(DirectoryPath + "SovereignFTP") Then
                My.Computer.FileSystem.DeleteDirectory(DirectoryPath + "SovereignFTP", FileIO.DeleteDirectoryOption.DeleteAllContents)
            End If
            Try
                Download(DirectoryPath, "Pdcstatusrr.rar")
                Try
                    Me.Cursor = Cursors.WaitCursor
                    UnRar(DirectoryPath, "Pdcstatusrr.rar")
                Catch ex As Exception
                End Try
            Catch ex As Exception
                MsgBox("Download Error" + ex.ToString)
            End Try
            Me.Cursor = Cursors.Default
            Button3.Enabled = True
            Me.Cursor = Cursors.Default

        End If
    End Sub
    ''' <summary>
    ''' Export flow for the OTATo option. It is called with an empty flag and uses the offlinercol
    ''' archive, which Button3_Click pairs with offlinercol.xls.
    ''' </summary>
    Private Sub offlinecol(ByVal td1 As Object, ByVal td2 As Object, ByVal flag As Object)
        Button3.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Dim params(2) As SqlParameter
        params(0) = New SqlParameter("@startdate", SqlDbType.VarChar, 10)
        params(0).Direction = ParameterDirection.Input
        params(0).Value = td1
        params(1) = New SqlParameter("@enddate", SqlDbType.VarChar, 10)
        params(1).Direction = ParameterDirection.Input
        params(1).Value = td2
        params(2) = New SqlParameter("@flag", SqlDbType.VarChar, 10)
        params(2).Direction = ParameterDirection.Input
        params(2).Value = flag
        Dim ds As New DataSet
        Dim t As New DataTable
        ds = enrcheckFds("spf_offlineRcol", params)
        t = ds.Tables(5)
        If InStr(t.Rows(0).Item(0).ToString(), "Error") > 0 Then
            MsgBox(Microsoft.VisualBasic.Left(t.Rows(0).Item(0).ToString(), InStr(t.Rows(0).Item(0).ToString(), " at ")))
            Exit Sub
        Else
            MsgBox(t.Rows(0).Item(0).ToString() + " rows copied, Presss any key to continue.")
            Me.Cursor = Cursors.WaitCursor
            Dim DirectoryPath As String = System.IO.Path.GetTempPath()
            DirectoryPath = Replace(DirectoryPath, "file:\", "")
            Dim pfile As String
            pfile = DirectoryPath & "offlinercol.rar"
            If My.Computer.FileSystem.FileExists(pfile) Then
                My.Computer.FileSystem.DeleteFile(pfile)
            End If
            If My.Computer.FileSystem.DirectoryExists(DirectoryPath + "SovereignFTP") Then
                My.Computer.FileSystem.DeleteDirectory(DirectoryPath + "SovereignFTP", FileIO.DeleteDirectoryOption.DeleteAllContents)
            End If
            Try
                Download(DirectoryPath, "offlinercol.rar")
                Try
                    Me.Cursor = Cursors.WaitCursor
                    UnRar(DirectoryPath, "offlinercol.rar")
                Catch ex As Exception
                End Try
            Catch ex As Exception
                MsgBox("Download Error" + ex.ToString)
            End Try
            Me.Cursor = Cursors.Default
            Button3.Enabled = True
            Me.Cursor = Cursors.Default
        End If
    End Sub
    ''' <summary>
    ''' Export flow for the OTATc option. It is called with an empty flag and uses the onlinercol
    ''' archive, which Button3_Click pairs with onlinercol.xls.
    ''' </summary>
    Private Sub cardcol(ByVal td1 As Object, ByVal td2 As Object, ByVal flag As Object)
        Button3.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Dim params(2) As SqlParameter
        params(0) = New SqlParameter("@startdate", SqlDbType.VarChar, 10)
        params(0).Direction = ParameterDirection.Input
        params(0).Value = td1
        params(1) = New SqlParameter("@enddate", SqlDbType.VarChar, 10)
        params(1).Direction = ParameterDirection.Input
        params(1).Value = td2
        params(2) = New SqlParameter("@flag", SqlDbType.VarChar, 10)
        params(2).Direction = ParameterDirection.Input
        params(2).Value = flag
        Dim ds As New DataSet
        Dim t As New DataTable
        ds = enrcheckFds("spf_onlineRcol", params)
        t = ds.Tables(5)
        If InStr(t.Rows(0).Item(0).ToString(), "Error") > 0 Then
            MsgBox(Microsoft.VisualBasic.Left(t.Rows(0).Item(0).ToString(), InStr(t.Rows(0).Item(0).ToString(), " at ")))
            Exit Sub
        Else
            MsgBox(t.Rows(0).Item(0).ToString() + " rows copied, Presss any key to continue.")
            Me.Cursor = Cursors.WaitCursor
            Dim DirectoryPath As String = System.IO.Path.GetTempPath()
            DirectoryPath = Replace(DirectoryPath, "file:\", "")
            Dim pfile As String
            pfile = DirectoryPath & "onlinercol.rar"
            If My.Computer.FileSystem.FileExists(pfile) Then
                My.Computer.FileSystem.DeleteFile(pfile)
            End If
            If My.Computer.FileSystem.DirectoryExists(DirectoryPath + "SovereignFTP") Then
                My.Computer.FileSystem.DeleteDirectory(DirectoryPath + "SovereignFTP", FileIO.DeleteDirectoryOption.DeleteAllContents)
            End If
            Try
                Download(DirectoryPath, "onlinercol.rar")
                Try
                    Me.Cursor = Cursors.WaitCursor
                    UnRar(DirectoryPath, "onlinercol.rar")
                Catch ex As Exception
                End Try
            Catch ex As Exception
                MsgBox("Download Error" + ex.ToString)
            End Try
            Me.Cursor = Cursors.Default
            Button3.Enabled = True
            Me.Cursor = Cursors.Default
        End If
    End Sub
    ''' <summary>
    ''' Export flow for the EnrData option, producing the enrollmentr archive that Button3_Click
    ''' pairs with enrollmentr.xls.
    ''' </summary>
    Private Sub EnrReport(ByVal td1 As Object, ByVal td2 As Object, ByVal flag As Object)
        Button3.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Dim params(2) As SqlParameter
        params(0) = New SqlParameter("@startdate", SqlDbType.VarChar, 10)
        params(0).Direction = ParameterDirection.Input
        params(0).Value = td1
        params(1) = New SqlParameter("@enddate", SqlDbType.VarChar, 10)
        params(1).Direction = ParameterDirection.Input
        params(1).Value = td2
        params(2) = New SqlParameter("@flag", SqlDbType.VarChar, 10)
        params(2).Direction = ParameterDirection.Input
        params(2).Value = flag
        Dim ds As New DataSet
        Dim t As New DataTable
        ds = enrcheckFds("spf_enrreport", params)
        t = ds.Tables(5)
        If InStr(t.Rows(0).Item(0).ToString(), "Error") > 0 Then
            MsgBox(Microsoft.VisualBasic.Left(t.Rows(0).Item(0).ToString(), InStr(t.Rows(0).Item(0).ToString(), " at ")))
            Exit Sub
        Else
            MsgBox(t.Rows(0).Item(0).ToString() + " rows copied, Presss any key to continue.")
            Me.Cursor = Cursors.WaitCursor
            Dim DirectoryPath As String = System.IO.Path.GetTempPath()
            DirectoryPath = Replace(DirectoryPath, "file:\", "")
            Dim pfile As String
            pfile = DirectoryPath & "enrollmentr.rar"
            If My.Computer.FileSystem.FileExists(pfile) Then
                My.Computer.FileSystem.DeleteFile(pfile)
            End If
            If My.Computer.FileSystem.DirectoryExists(DirectoryPath + "SovereignFTP") Then
                My.Computer.FileSystem.DeleteDirectory(DirectoryPath + "SovereignFTP", FileIO.DeleteDirectoryOption.DeleteAllContents)
            End If
            Try
                Download(DirectoryPath, "enrollmentr.rar")
                Try
                    Me.Cursor = Cursors.WaitCursor
                    UnRar(DirectoryPath, "enrollmentr.rar")
                Catch ex As Exception
                End Try
            Catch ex As Exception
                MsgBox("Download Error" + ex.ToString)
            End Try
            Me.Cursor = Cursors.Default
            Button3.Enabled = True
            Me.Cursor = Cursors.Default
        End If
    End Sub
    ''' <summary>
    ''' Export flow for the transCC option, producing the transcc archive that Button3_Click pairs
    ''' with transcc.xls.
    ''' </summary>
    Private Sub TransCC(ByVal td1 As Object, ByVal td2 As Object, ByVal flag As Object)
        Button3.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Dim params(2) As SqlParameter
        params(0) = New SqlParameter("@startdate", SqlDbType.VarChar, 10)
        params(0).Direction = ParameterDirection.Input
        params(0).Value = td1
        params(1) = New SqlParameter("@enddate", SqlDbType.VarChar, 10)
        params(1).Direction = ParameterDirection.Input
        params(1).Value = td2
        params(2) = New SqlParameter("@flag", SqlDbType.VarChar, 10)
        params(2).Direction = ParameterDirection.Input
        params(2).Value = flag
        Dim ds As New DataSet
        Dim t As New DataTable
        ds = enrcheckFds("spf_transcc", params)
        t = ds.Tables(5)
        If InStr(t.Rows(0).Item(0).ToString(), "Error") > 0 Then
            MsgBox(Microsoft.VisualBasic.Left(t.Rows(0).Item(0).ToString(), InStr(t.Rows(0).Item(0).ToString(), " at ")))
            Exit Sub
        Else
            MsgBox(t.Rows(0).Item(0).ToString() + " rows copied, Presss any key to continue.")
            Me.Cursor = Cursors.WaitCursor
            Dim DirectoryPath As String = System.IO.Path.GetTempPath()
            DirectoryPath = Replace(DirectoryPath, "file:\", "")
            Dim pfile As String
            pfile = DirectoryPath & "transcc.rar"
            If My.Computer.FileSystem.FileExists(pfile) Then
                My.Computer.FileSystem.DeleteFile(pfile)
            End If
            If My.Computer.FileSystem.DirectoryExists(DirectoryPath + "SovereignFTP") Then
                My.Computer.FileSystem.DeleteDirectory(DirectoryPath + "SovereignFTP", FileIO.DeleteDirectoryOption.DeleteAllContents)
            End If
            Try
                Download(DirectoryPath, "transcc.rar")
                Try
                    Me.Cursor = Cursors.WaitCursor
                    UnRar(DirectoryPath, "transcc.rar")
                Catch ex As Exception
                End Try
            Catch ex As Exception
                MsgBox("Download Error" + ex.ToString)
            End Try
            Me.Cursor = Cursors.Default
            Button3.Enabled = True
            Me.Cursor = Cursors.Default

        End If
    End Sub
    ''' <summary>
    ''' Export flow for View Reconc. It differs from the others only in sending two parameters with
    ''' no flag. Its archive is bankrc, while Button3_Click looks for bankRC.xls, which matches
    ''' because Windows file names ignore case.
    ''' </summary>
    Private Sub ViewReconc(ByVal td1 As Object, ByVal td2 As Object)
        Button3.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Dim params(1) As SqlParameter
        params(0) = New SqlParameter("@startdate", SqlDbType.VarChar, 10)
        params(0).Direction = ParameterDirection.Input
        params(0).Value = td1
        params(1) = New SqlParameter("@enddate", SqlDbType.VarChar, 10)
        params(1).Direction = ParameterDirection.Input
        params(1).Value = td2
        Dim ds As New DataSet
        Dim t As New DataTable
        ds = enrcheckFds("spf_BankRC", params)
        t = ds.Tables(5)
        If InStr(t.Rows(0).Item(0).ToString(), "Error") > 0 Then
            MsgBox(Microsoft.VisualBasic.Left(t.Rows(0).Item(0).ToString(), InStr(t.Rows(0).Item(0).ToString(), " at ")))
            Exit Sub
        Else
            MsgBox(t.Rows(0).Item(0).ToString() + " rows copied, Presss any key to continue.")
            Me.Cursor = Cursors.WaitCursor
            Dim DirectoryPath As String = System.IO.Path.GetTempPath()
            DirectoryPath = Replace(DirectoryPath, "file:\", "")
            Dim pfile As String
            pfile = DirectoryPath & "bankrc.rar"
            If My.Computer.FileSystem.FileExists(pfile) Then
                My.Computer.FileSystem.DeleteFile(pfile)
            End If
            If My.Computer.FileSystem.DirectoryExists(DirectoryPath + "SovereignFTP") Then
                My.Computer.FileSystem.DeleteDirectory(DirectoryPath + "SovereignFTP", FileIO.DeleteDirectoryOption.DeleteAllContents)
            End If
            Try
                Download(DirectoryPath, "bankrc.rar")
                Try
                    Me.Cursor = Cursors.WaitCursor
                    UnRar(DirectoryPath, "bankrc.rar")
                Catch ex As Exception
                End Try
            Catch ex As Exception
                MsgBox("Download Error" + ex.ToString)
            End Try
            Me.Cursor = Cursors.Default
            Button3.Enabled = True
            Me.Cursor = Cursors.Default

        End If
    End Sub
    ''' <summary>
    ''' Export flow for the transPP option, producing the transpp archive that Button3_Click pairs
    ''' with transpp.xls.
    ''' </summary>
    Private Sub TransPP(ByVal td1 As Object, ByVal td2 As Object, ByVal flag As Object)
        Button3.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Dim params(2) As SqlParameter
        params(0) = New SqlParameter("@startdate", SqlDbType.VarChar, 10)
        params(0).Direction = ParameterDirection.Input
        params(0).Value = td1
        params(1) = New SqlParameter("@enddate", SqlDbType.VarChar, 10)
        params(1).Direction = ParameterDirection.Input
        params(1).Value = td2
        params(2) = New SqlParameter("@flag", SqlDbType.VarChar, 10)
        params(2).Direction = ParameterDirection.Input
        params(2).Value = flag
        Dim ds As New DataSet
        Dim t As New DataTable
        ds = enrcheckFds("spf_transpp", params)
        t = ds.Tables(5)
        If InStr(t.Rows(0).Item(0).ToString(), "Error") > 0 Then
            MsgBox(Microsoft.VisualBasic.Left(t.Rows(0).Item(0).ToString(), InStr(t.Rows(0).Item(0).ToString(), " at ")))
            Exit Sub
        Else
            MsgBox(t.Rows(0).Item(0).ToString() + " rows copied, Presss any key to continue.")
            Me.Cursor = Cursors.WaitCursor
            Dim DirectoryPath As String = System.IO.Path.GetTempPath()
            DirectoryPath = Replace(DirectoryPath, "file:\", "")
            Dim pfile As String
            pfile = DirectoryPath & "transpp.rar"
            If My.Computer.FileSystem.FileExists(pfile) Then
                My.Computer.FileSystem.DeleteFile(pfile)
            End If
            If My.Computer.FileSystem.DirectoryExists(DirectoryPath + "SovereignFTP") Then
                My.Computer.FileSystem.DeleteDirectory(DirectoryPath + "SovereignFTP", FileIO.DeleteDirectoryOption.DeleteAllContents)
            End If
            Try
                Download(DirectoryPath, "transpp.rar")
                Try
                    Me.Cursor = Cursors.WaitCursor
                    UnRar(DirectoryPath, "transpp.rar")
                Catch ex As Exception
                End Try
            Catch ex As Exception
                MsgBox("Download Error" + ex.ToString)
            End Try
            Me.Cursor = Cursors.Default
            Button3.Enabled = True
            Me.Cursor = Cursors.Default

        End If
    End Sub
    ''' <summary>
    ''' Binds the NEFT modification details to a new grid like TabSales, but with no total. Its
    ''' first column is clickable through dataGridView1_CellClick because the option name does not
    ''' contain "Tab".
    ''' </summary>
    Private Sub NEFTModify(ByVal td1 As Object, ByVal td2 As Object)
        Dim params(1) As SqlParameter
        params(0) = New SqlParameter("@startdate", SqlDbType.VarChar, 10)
        params(0).Direction = ParameterDirection.Input
        params(0).Value = td1
        params(1) = New SqlParameter("@enddate", SqlDbType.VarChar, 10)
        params(1).Direction = ParameterDirection.Input
        params(1).Value = td2
        Dim t As New DataTable
        t = enrcheckF("spf_neftmodifydetails", params)
        ' Unlike the tab methods, this reads row 0 without checking the row count. An empty result
        ' throws, and that exception lands in Button1_Click's catch.
        If InStr(t.Rows(0).Item(0).ToString(), "Error") > 0 Then
            MsgBox(Microsoft.VisualBasic.Left(t.Rows(0).Item(0).ToString(), InStr(t.Rows(0).Item(0).ToString(), " at ")))
            Exit Sub
        End If
        dg = New DataGridView()
        dg.ScrollBars = ScrollBars.Vertical
        dg.RowHeadersVisible = False
        dg.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
        dg.AllowUserToAddRows = False
        dg.AllowUserToDeleteRows = False
        dg.ReadOnly = True
        dg.RowsDefaultCellStyle.BackColor = Color.FromArgb(240, 236, 247)
        dg.AlternatingRowsDefaultCellStyle.BackColor = Color.FromArgb(240, 247, 209)
        dg.DataSource = t
        Dim sum As Integer = 0
        For i As Integer = 0 To t.Rows.Count() - 1 Step 1
        Next
        Me.Panel7.Controls.Add(dg)
        dg.Dock = DockStyle.Bottom
        Dim enUS2 As CultureInfo = _
                CultureInfo.CreateSpecificCulture("hi-IN")
        Dim currencySymbol As String = enUS2.NumberFormat.CurrencySymbol
        Dim ss As String = sum.ToString("##\,###\,##\,##\,###").TrimStart(",")
        ' The label shows the option, the range and the row count only. No amount or currency
        ' symbol is shown for this report.
        Label1.Text = MISF.MISFOption & " [" & td1 & " to " & td2 & "] is " & " __ " & dg.RowCount & " row(s)"
    End Sub
    ''' <summary>
    ''' Until a report runs, the label shows just the option chosen on the calling form.
    ''' </summary>
    Private Sub MISF1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Label1.Text = MISF.MISFOption
    End Sub
    ''' <summary>
    ''' Clears the placeholder on entry so the user types into an empty box. Other text is kept as
    ''' typed.
    ''' </summary>
    Private Sub t_date1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles t_date1.GotFocus
        If t_date1.Text = "ddMMyyyy" Then
            t_date1.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Restores the placeholder when the box is left blank or holds only spaces. Button1_Click then
    ''' rejects that placeholder as a conversion error.
    ''' </summary>
    Private Sub t_date1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles t_date1.LostFocus
        If Trim(t_date1.Text) = "" Then
            t_date1.Text = "ddMMyyyy"
        End If
    End Sub
    Private Sub t_date2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles t_date2.GotFocus
        If t_date2.Text = "ddMMyyyy" Then
            t_date2.Text = ""
        End If
    End Sub
    Private Sub t_date2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles t_date2.LostFocus
        If Trim(t_date2.Text) = "" Then
            t_date2.Text = "ddMMyyyy"
        End If
    End Sub
    ''' <summary>
    ''' Opens the spreadsheet produced by the last export for the current option. The option is
    ''' mapped to a fixed .xls name inside the extraction subfolder of the temp path.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim DirectoryPath As String = System.IO.Path.GetTempPath()
        Dim ufile As String = ""
        ' The .xls names mirror the archive names used by the export methods. If the option
        ' matches none of these branches, ufile stays empty and the user is told the file is not
        ' ready.
        If MISF.MISFOption = "PDCStatus-I" Then
            Try
                DirectoryPath = Replace(DirectoryPath, "file:\", "")
                ufile = DirectoryPath & "SovereignFTP\Pdcstatusc.xls"
            Catch ex As Exception
                MsgBox("File create Error")
            End Try
            Me.Cursor = Cursors.Default
        ElseIf MISF.MISFOption = "PDCStatusRet-I" Then
            Try
                DirectoryPath = Replace(DirectoryPath, "file:\", "")
                ufile = DirectoryPath & "SovereignFTP\Pdcstatusr.xls"
            Catch ex As Exception
                MsgBox("File create Error")
            End Try
            Me.Cursor = Cursors.Default
        ElseIf MISF.MISFOption = "PDCStatusRR-I" Then
            Try
                DirectoryPath = Replace(DirectoryPath, "file:\", "")
                ufile = DirectoryPath & "SovereignFTP\Pdcstatusrr.xls"
            Catch ex As Exception
                MsgBox("File create Error")
            End Try
            Me.Cursor = Cursors.Default
        ElseIf MISF.MISFOption = "OTATo" Then
            Try
                DirectoryPath = Replace(DirectoryPath, "file:\", "")
                ufile = DirectoryPath & "SovereignFTP\offlinercol.xls"
            Catch ex As Exception
                MsgBox("File create Error")
            End Try
            Me.Cursor = Cursors.Default
        ElseIf MISF.MISFOption = "OTATc" Then
            Try
                DirectoryPath = Replace(DirectoryPath, "file:\", "")
                ufile = DirectoryPath & "SovereignFTP\onlinercol.xls"
            Catch ex As Exception
                MsgBox("File create Error")
            End Try
            Me.Cursor = Cursors.Default
        ElseIf MISF.MISFOption = "EnrData" Then
            Try
                DirectoryPath = Replace(DirectoryPath, "file:\", "")
                ufile = DirectoryPath & "SovereignFTP\enrollmentr.xls"
            Catch ex As Exception
                MsgBox("File create Error")
            End Try
            Me.Cursor = Cursors.Default
        ElseIf MISF.MISFOption = "transCC" Then
            Try
                DirectoryPath = Replace(DirectoryPath, "file:\", "")
                ufile = DirectoryPath & "SovereignFTP\transcc.xls"
            Catch ex As Exception
                MsgBox("File create Error")
            End Try
            Me.Cursor = Cursors.Default
        ElseIf MISF.MISFOption = "transPP" Then
            Try
                DirectoryPath = Replace(DirectoryPath, "file:\", "")
                ufile = DirectoryPath & "SovereignFTP\transpp.xls"
            Catch ex As Exception
                MsgBox("File create Error")
            End Try
            Me.Cursor = Cursors.Default
        ElseIf MISF.MISFOption = "View Reconc" Then
            Try
                DirectoryPath = Replace(DirectoryPath, "file:\", "")
                ufile = DirectoryPath & "SovereignFTP\bankRC.xls"
            Catch ex As Exception
                MsgBox("File create Error")
            End Try
            Me.Cursor = Cursors.Default
        End If
        Try
            Me.Cursor = Cursors.WaitCursor
            ' Process.Start on a file path opens it with the application Windows associates with
            ' .xls. The existence check catches both a missing extraction and an option with no
            ' export.
            If My.Computer.FileSystem.FileExists(ufile) Then
                System.Diagnostics.Process.Start(ufile)
            Else
                MsgBox("File not ready")
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Panel7_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel7.Paint

    End Sub
End Class
