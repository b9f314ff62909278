' Exports a transfers report to Excel for a chosen date range and set of study centres. On load,
' the checklist is filled with the centres the current user may see, based on that user's row in
' passpass. The export button checks the range, then calls getduecollectdetails, which runs the
' sp_transfers stored procedure. The resulting DataTable is passed to ToCsV, which builds an Excel
' workbook through Office interop, saves it to the chosen path and reopens it visibly. A query
' failure comes back as a one-row table whose text contains "Error", and the caller checks for
' that.
Imports System.Data.SqlClient
Imports System.IO
Public Class transrep
    ''' <summary>
    ''' Returns a connection built on CN3 with Open already attempted; if Open throws, the exception
    ''' is swallowed and the caller gets the connection unopened.
    ''' </summary>
    Function OpenConnection() As SqlConnection
        OpenConnection = New SqlConnection(CN3)
        Try
            OpenConnection.Open()
        Catch exp As Exception

        End Try
    End Function

    Function OpenConnection1() As SqlConnection
        OpenConnection1 = New SqlConnection(CN3)
        Try
            OpenConnection1.Open()
        Catch exp As Exception

        End Try
    End Function

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        Dim dres
        ' Counts whole days from the first picker to the second; ranges of up to 365 days are
        ' allowed.
        dres = DateDiff(DateInterval.Day, DateTimePicker1.Value, DateTimePicker2.Value)
        If dres <= 365 Then
            Dim dt As New DataTable
            dt = getduecollectdetails()
            ' Resets the wait cursor that getduecollectdetails set.
            Me.Cursor = Cursors.Default
            If dt.Rows().Count > 0 Then
                ' getduecollectdetails reports a query failure as a single row whose first cell
                ' begins with "Error", so that text is checked here.
                If InStr(dt.Rows(0)(0).ToString, "Error") > 0 Then
                    MsgBox("Technical Error in getting details. Try to get less data.")
                    Return
                End If
                Dim tmppath As String = IO.Path.GetTempPath
                Dim saveFileDialog1 = New SaveFileDialog()
                saveFileDialog1.Filter = "Excel Documents (*.xlsx)|*.xlsx"
                saveFileDialog1.FileName = "transfers.xlsx"
                If saveFileDialog1.ShowDialog() = DialogResult.OK Then
                    ToCsV(dt, saveFileDialog1.FileName)
                End If
            Else
                MsgBox("No transfers.")
                Me.Cursor = Cursors.Default
            End If
        Else
            MsgBox("The max allowed date difference is 365 Days.")
        End If


    End Sub
    Private Function getduecollectdetails() As DataTable
        Me.Cursor = Cursors.WaitCursor

        Dim dt As New DataTable
        Dim sqlcmd As New SqlCommand("sp_transfers")
        Dim sqlp1
        Dim sqlp2
        Dim i

        sqlcmd.CommandType = CommandType.StoredProcedure
        ' CommandTimeout is in seconds, so long-running report queries are allowed to finish.
        sqlcmd.CommandTimeout = 5000

        sqlcmd.Parameters.Clear()
        sqlp1 = New SqlParameter("@date1", SqlDbType.VarChar, 10)
        sqlp1.Direction = ParameterDirection.Input
        ' Dates are sent as yyyy-MM-dd text, which is exactly 10 characters and fits the
        ' VarChar(10) parameter.
        sqlp1.Value = Convert.ToDateTime(DateTimePicker1.Value).ToString("yyyy-MM-dd")
        sqlcmd.Parameters.Add(sqlp1)

        sqlp2 = New SqlParameter("@date2", SqlDbType.VarChar, 10)
        sqlp2.Direction = ParameterDirection.Input
        sqlp2.Value = Convert.ToDateTime(DateTimePicker2.Value).ToString("yyyy-MM-dd")
        sqlcmd.Parameters.Add(sqlp2)

        Dim tmpstr
        tmpstr = ""
        If clstudy.CheckedItems.Count = 0 Then

        Else
            For i = 0 To clstudy.CheckedItems.Count - 1
                ' Only the first two characters of each checked item are sent; checked "AB North"
                ' and "CD South" build "AB,CD," and the trim below turns that into "AB,CD". With
                ' nothing checked the parameter is an empty string.
                tmpstr = tmpstr & clstudy.CheckedItems(i).ToString.Substring(0, 2) & ","
            Next
        End If

        tmpstr = tmpstr.ToString.TrimEnd(",")
        Dim sqlp3
        sqlp3 = New SqlParameter("@centres", SqlDbType.VarChar, 1500)
        sqlp3.Direction = ParameterDirection.Input
        sqlp3.Value = tmpstr
        sqlcmd.Parameters.Add(sqlp3)

        Dim sdt
        sdt = New SqlDataAdapter(sqlcmd)
        sqlcmd.Connection = OpenConnection()
        Try
            ' The adapter runs the command on the connection attached just above.
            sdt.Fill(dt)
        Catch ex As Exception
            ' On failure the table gets a single "desc" column holding one "Error ..." row, which
            ' Button2_Click detects.
            dt.Columns.Add("desc", Type.GetType("System.String"))
            dt.Rows.Add("Error " & ex.ToString)
        End Try

        ' The connection is closed whether or not Fill succeeded.
        newreg.CloseConnection(sqlcmd.Connection)

        Return dt
    End Function

    Private Sub ToCsV(ByRef x As DataTable, filename As String)
        Me.Cursor = Cursors.WaitCursor

        Dim chk1 As Boolean
        Dim xlapp As Microsoft.Office.Interop.Excel.ApplicationClass
        xlapp = New Microsoft.Office.Interop.Excel.ApplicationClass
        Dim xlwbk As Microsoft.Office.Interop.Excel.Workbook
        xlwbk = xlapp.Workbooks.Add
        Dim xlwsheet As Microsoft.Office.Interop.Excel.Worksheet
        xlwsheet = xlwbk.ActiveSheet
        xlwsheet.Activate()
        Dim _item As DataColumn
        Dim i, j, cstart
        cstart = 0
        i = 0
        For Each _item In x.Columns
            i = (i + 1)
            ' Excel cells are 1-based, so headers go in row 1 starting at column 1.
            xlapp.Cells(1, i) = _item.ToString
            xlapp.Rows(1).Font.Bold = True
        Next
        For j = 0 To x.Rows.Count - 1
            i = 0
            For Each _item In x.Columns
                i = (i + 1)
                ' Data starts at row 2, below the headers. The leading apostrophe makes Excel keep
                ' each value as text, so values such as codes with leading zeros are not
                ' converted.
                xlapp.Cells((j + 2), i) = "'" & x.Rows(j).Item(i - 1).ToString
            Next
        Next
        xlwsheet.Columns.AutoFit()
        chk1 = False
        Try
            ' Opening the path for writing and closing it checks that no other program is holding
            ' the file before the workbook is saved there.
            Dim fs As FileStream = File.OpenWrite(filename)
            fs.Close()
        Catch ex As Exception
            chk1 = False
            MsgBox("The selected file cannot be written. Close it in other programs and try again.")
            ' The unsaved workbook is discarded and Excel is shut down, so no hidden instance is
            ' left running.
            xlwbk.Close(False)
            xlapp.Quit()
            Me.Cursor = Cursors.Default
            Return
        End Try
        If File.Exists(filename) Then
            ' Any existing file is removed first, so SaveAs writes to a path where no file exists.
            File.Delete(filename)
        End If
        xlwbk.SaveAs(filename)
        ' The saved file is reopened and Excel is shown, leaving the report open for the user.
        xlapp.Workbooks.Open(filename)
        xlapp.Visible = True

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub transrep_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ereportrightscheck()
    End Sub
    Private Sub ereportrightscheck()
        clstudy.Items.Clear()
        ' The first five characters of regby are matched as empcode, with quotes doubled. The
        ' third column (centres) holds either "*" or a comma-separated list of centre patterns.
        mastersql1("select empcode,actype,centres,'*' from passpass where (actype='L2A' or actype='L3') and active=1 and admissions=1 and empcode='" & Replace(Form1.regby.Text.ToString.Substring(0, 5), "'", "''") & "'", "scentre")
        If dsMaster1.Tables(0).Rows.Count > 0 Then
            ' "*" grants every study centre.
            If dsMaster1.Tables(0).Rows(0)(2) = "*" Then
                mastersql("Select Studycentrecode + ' ' + shortname from studycentres order by studycentrecode asc", "studys")
                For c = 0 To dsMaster.Tables(0).Rows.Count - 1
                    clstudy.Items.Add(dsMaster.Tables(0).Rows(c)(0))
                Next
            ElseIf dsMaster1.Tables(0).Rows(0)(2) <> "" Then
                Dim ts, cc, ncc, fsc, casenum, j1, sofrecv
                cc = ""
                ncc = ""
                ts = ""
                fsc = ""
                casenum = 0
                j1 = ""
                sofrecv = ""
                ts = dsMaster1.Tables(0).Rows(0)(2).ToString
                ts = ts.ToString.TrimEnd(",")
                ' This makes sure the list ends with exactly one comma, so the loop below can cut
                ' out each entry up to its comma.
                ts = ts & ","
                If InStr(ts, "*") > 0 Or InStr(ts, ",") > 0 Then
                    ' "*" becomes the SQL LIKE wildcard. For example, "A*,B1" becomes "A%,B1,",
                    ' which queries LIKE 'A%' and then LIKE 'B1'.
                    ts = Replace(ts, "*", "%")
                    Do While InStr(ts, ",") > 0
                        cc = Mid(ts, 1, InStr(ts, ",") - 1)
                        mastersql("Select Studycentrecode + ' ' + shortname from studycentres  where studycentrecode like '" & Replace(cc, "'", "''") & "'", "studys")
                        For casenum = 0 To dsMaster.Tables(0).Rows.Count - 1
                            clstudy.Items.Add(dsMaster.Tables(0).Rows(casenum)(0))
                        Next
                        ' Removes the first entry and its comma; the count of 1 means only that
                        ' one occurrence, at the start, is removed. The loop ends once no comma
                        ' remains.
                        ts = Replace(ts, Mid(ts, 1, InStr(ts, ",")), "", 1, 1)

                    Loop
                End If

            End If
        End If
       
    End Sub

End Class
