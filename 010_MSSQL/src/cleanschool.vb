' Lets an operator pick an upcoming test date and centres, list the schools a stored procedure
' returns for them, merge duplicate schools into one, and export the grid to Excel. Choosing a
' date in cmbtdate fills the centre list cltest. Button1 then runs loaddata, which fills dgschool
' from sp_cleanschool and appends two checkbox columns. Button2 reads those checkboxes, calls
' sp_updateschool once for each school merged away and reloads through loaddata; both read the
' chosen date from cmbtdate. Button3 passes the grid to ToCsV, which writes an Excel workbook
' through Office interop.
Imports Microsoft.Office.Interop
Imports System.Data.SqlClient

Public Class cleanschool
    ''' <summary>
    ''' Builds a connection from the sovereignConnectionString setting and tries to open it. An open
    ''' failure is caught, so the caller gets the connection back in whatever state it ended up.
    ''' </summary>
    Public Function OpenConnection() As SqlConnection
        Dim x As String
        x = My.Settings.sovereignConnectionString

        Dim conn As New SqlConnection(x)
        Try
            conn.Open()
        Catch ex As Exception

        End Try
        Return conn
    End Function
    ''' <summary>
    ''' Closes the connection only when it is open, so it accepts whatever OpenConnection returned,
    ''' including a connection whose open failed.
    ''' </summary>
    Public Sub CloseConnection(ByVal conn As SqlConnection)
        If conn.State = ConnectionState.Open Then
            conn.Close()
        End If
    End Sub

    Private Sub cleanschool_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        cltest.ColumnWidth = 250
        ' Fills cmbtdate with distinct test dates later than the server's current time, earliest
        ' first.
        QuickMod.LoadTableServer("Select distinct testdate from registration  where testdate>getdate() order by testdate asc", "registration1", cmbtdate)
    End Sub

    Private Sub cmbtdate_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbtdate.SelectedIndexChanged
        If cmbtdate.Text <> "" Then
            ' Lists centres as "code:shortname" under control centre DEFAULTRCCODE that have
            ' registrations on the chosen date. Quotes in DEFAULTRCCODE are doubled so they stay
            ' inside the literal, and the date is reformatted to yyyy-MM-dd for the comparison.
            QuickMod.LoadTableServer("Select  testcentrecode+':'+shortname from registration.dbo.testcentres  where controlcentre='" + Replace(DEFAULTRCCODE, "'", "''") + "'  and testcentrecode in (select distinct testcentrecode from registration where testdate='" + Convert.ToDateTime(cmbtdate.Text).ToString("yyyy-MM-dd") + "') " + " order by testcentrecode asc", "registration1", cltest)
        End If
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        If cmbtdate.Text <> "" And cltest.SelectedItems.Count > 0 Then
            loaddata()
        End If
    End Sub
    ''' <summary>
    ''' Runs sp_cleanschool for the chosen date and checked centres, then rebuilds dgschool from the
    ''' result with two checkbox columns after the returned ones. Button2 reads these as columns 7
    ''' and 8, which lines up only when the procedure returns seven columns.
    ''' </summary>
    Private Sub loaddata()
        Dim selectedcentre As String = ""
        ' Takes the first three characters of each checked "code:shortname" entry, so codes are
        ' taken to be three characters long. Checking entries starting 101 and 205 gives
        ' "101,205," with a trailing comma.
        For i As Integer = 0 To cltest.CheckedItems.Count - 1
            selectedcentre = selectedcentre & cltest.CheckedItems(i).ToString.Substring(0, 3) & ","
        Next

        Dim cmdinsert As SqlCommand
        Dim sqlParam, sqlParam2 As SqlParameter
        Dim sqlAdap As SqlDataAdapter
        Dim ds As New DataTable
        cmdinsert = New SqlCommand("sp_cleanschool")

        cmdinsert.CommandType = CommandType.StoredProcedure
        cmdinsert.Parameters.Clear()

        ' The date goes to the procedure as a ten-character yyyy-MM-dd string, not as a date type.
        sqlParam = New SqlParameter("@testdate", SqlDbType.NVarChar, 10)
        sqlParam.Direction = ParameterDirection.Input
        sqlParam.Value = Convert.ToDateTime(cmbtdate.Text).ToString("yyyy-MM-dd")
        cmdinsert.Parameters.Add(sqlParam)

        sqlParam2 = New SqlParameter("@testcentre", SqlDbType.NVarChar, 2500)
        sqlParam2.Direction = ParameterDirection.Input
        sqlParam2.Value = selectedcentre
        cmdinsert.Parameters.Add(sqlParam2)

        sqlAdap = New SqlDataAdapter(cmdinsert)
        cmdinsert.Connection = OpenConnection()
        Try
            sqlAdap.Fill(ds)
        Catch ex As Exception
            ' On any failure the table gets a single desc column holding the error text, so the
            ' grid shows the error instead of staying empty.
            ds.Columns.Add("desc", Type.GetType("System.String"))
            ds.Rows.Add("Error " + ex.ToString)
        End Try
        CloseConnection(cmdinsert.Connection)

        ' Clearing the columns first removes the checkbox columns added by the previous load,
        ' which would otherwise pile up on each reload.
        dgschool.Columns.Clear()
        dgschool.DataSource = ds
        Dim bt As New DataGridViewCheckBoxColumn
        bt.HeaderText = "Check for Merge"
        dgschool.Columns.Add(bt)

        Dim bt2 As New DataGridViewCheckBoxColumn
        bt2.HeaderText = "Check for Merge to"
        dgschool.Columns.Add(bt2)
        ' Locks up to the first seven columns, and Math.Min keeps the index in range for narrow
        ' results. With the error table (desc plus two checkboxes, three columns), j runs from 0
        ' to 2, so the checkboxes are locked too.
        For j As Integer = 0 To Math.Min(6, dgschool.Columns.Count - 1)
            dgschool.Columns.Item(j).ReadOnly = True
        Next
    End Sub

    Private Sub Panel4_Paint(sender As System.Object, e As System.Windows.Forms.PaintEventArgs) Handles Panel4.Paint

    End Sub

    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        If Me.dgschool.RowCount > 0 Then
            Dim Directoryname As String = System.IO.Path.GetTempPath
            Directoryname = Replace(Directoryname, "file:\", "")
            Directoryname += "\sample.xls"

            Dim sfd = New SaveFileDialog
            sfd.Filter = "Excel Documents (*.xlsx)|*.xlsx"
            sfd.FileName = "export.xlsx"
            ' Exports only after the user confirms a file name.
            If sfd.ShowDialog() = DialogResult.OK Then
                ToCsV(dgschool, sfd.FileName)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Copies the grid into a new Excel workbook: a bold header row from the column headers, then
    ''' one worksheet row per grid row. It saves the workbook to filename and leaves Excel open
    ''' showing the saved file.
    ''' </summary>
    Private Sub ToCsV(ByRef dGV As DataGridView, ByVal filename As String)

        ' export header 
        Dim M_XLApp As New Microsoft.Office.Interop.Excel.Application
        Dim objWorkbook As Excel.Workbook = M_XLApp.Workbooks.Add

        Dim objWorksheet As Excel.Worksheet = objWorkbook.ActiveSheet
        objWorksheet.Activate()
        Dim i As System.IO.FileStream

        Dim j As Integer
        Dim k As Integer
        Dim dc As DataGridViewColumn

        j = 0
        k = 0

        For Each dc In dgschool.Columns
            j = j + 1
            M_XLApp.Cells(1, j) = dc.HeaderText
            M_XLApp.Rows(1).Font.Bold = True
        Next

        For rowIndex As Integer = 0 To dgschool.RowCount - 1 Step 1
            j = 0
            For Each dc In dgschool.Columns
                j = j + 1

                ' Data starts at worksheet row 2, below the headers, and grid column j-1 maps to
                ' worksheet column j. The leading apostrophe makes Excel keep each value as text,
                ' so a value such as 007 keeps its leading zeros.
                M_XLApp.Cells(rowIndex + 2, j) = "'" & dgschool.Item(j - 1, rowIndex).Value
            Next
        Next
        objWorksheet.Columns.AutoFit()

        Dim myResult As Boolean = False
        Try
            ' Opening the file for writing and closing it at once checks that no other program
            ' holds it before Excel is asked to save.
            i = System.IO.File.OpenWrite(filename)
            i.Close()
            myResult = True
        Catch ex As Exception
            myResult = False
        End Try
        If Not myResult Then
            MsgBox("The file " & filename & " cannot be written. Close it in any other program and try again.")
            ' Closes the workbook without saving and quits Excel, so no hidden instance is left
            ' after the failed check.
            objWorkbook.Close(False)
            M_XLApp.Quit()
            Exit Sub
        End If

        ' Removes the old copy, or the empty file the check may have created, so SaveAs writes to
        ' a path with no existing file.
        If System.IO.File.Exists(filename) = True Then System.IO.File.Delete(filename)

        objWorkbook.SaveAs(filename)

        ' Reopens the saved file in the same Excel instance and makes Excel visible to the user.
        M_XLApp.Workbooks.Open(filename)
        M_XLApp.Visible = True

    End Sub

    ''' <summary>
    ''' Merges the rows ticked in column 7 into the one row ticked in column 8. oldsids collects
    ''' grid row indices, not school ids, and result holds the target row index.
    ''' </summary>
    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        Dim checkmerge As Integer = 0
        Dim oldsid, newsid As Integer
        Dim oldsids As String = ""
        Dim totalmerge As Integer = 0
        Dim result As Integer = 0

        For i As Integer = 0 To dgschool.RowCount - 1
            If dgschool.Item(7, i).Value = True Then
                checkmerge = checkmerge + 1
                oldsids = oldsids & i.ToString & ","
                oldsid = Val(dgschool.Item(0, i).Value.ToString)

            End If
            If dgschool.Item(8, i).Value = True Then
                totalmerge = totalmerge + 1
                ' If several rows are ticked here, the last one wins, but the count check below
                ' rejects that case.
                result = i
            End If
        Next

        oldsids = oldsids.ToString.TrimEnd(",")

        ' At least two merge rows are required, and the target counts if it is also ticked.
        ' Ticking rows 2 and 5 for merge with row 5 as target merges only row 2.
        If checkmerge <= 1 Then
            MsgBox("Please select two or more [check for merge].")
            Exit Sub
        End If

        If totalmerge <> 1 Then
            MsgBox("Please select only one  [check for merge to].")
            Exit Sub
        End If
        Dim strsplit() As String
        strsplit = Split(oldsids, ",")

        ' Merges each listed row except the target. For rows "2,5" with target 5, row 2's column 6
        ' is added to row 5's column 6 in the grid. sp_updateschool is then called with row 2's
        ' column 0 as @oldsid and row 5's column 0 as @newsid.
        For i As Integer = 0 To strsplit.Length - 1
            newsid = Val(strsplit(i))
            If result <> newsid Then
                dgschool.Item(6, result).Value = Val(dgschool.Item(6, result).Value) + Val(dgschool.Item(6, newsid).Value)
                oldsid = Val(dgschool.Item(0, newsid).Value.ToString)
                MsgBox("old sid = " & oldsid & " and new sid = " & dgschool.Item(0, result).Value)
                Dim ds As New DataTable
                Dim cmdinsert As SqlCommand
                Dim sqlParam1 As SqlParameter
                Dim sqlParam2 As SqlParameter
                Dim sqlParam3 As SqlParameter
                Dim sqlAdap As SqlDataAdapter

                cmdinsert = New SqlCommand("sp_updateschool")

                cmdinsert.CommandType = CommandType.StoredProcedure
                cmdinsert.Parameters.Clear()

                sqlParam1 = New SqlParameter("@testdate", SqlDbType.NVarChar, 10)
                sqlParam1.Direction = ParameterDirection.Input
                sqlParam1.Value = Convert.ToDateTime(cmbtdate.Text).ToString("yyyy-MM-dd")
                cmdinsert.Parameters.Add(sqlParam1)

                sqlParam2 = New SqlParameter("@oldsid", SqlDbType.BigInt)
                sqlParam2.Direction = ParameterDirection.Input
                sqlParam2.Value = oldsid
                cmdinsert.Parameters.Add(sqlParam2)

                sqlParam3 = New SqlParameter("@newsid", SqlDbType.BigInt)
                sqlParam3.Direction = ParameterDirection.Input
                sqlParam3.Value = dgschool.Item(0, result).Value
                cmdinsert.Parameters.Add(sqlParam3)

                sqlAdap = New SqlDataAdapter(cmdinsert)
                cmdinsert.Connection = OpenConnection()
                Try
                    sqlAdap.Fill(ds)
                Catch ex As Exception
                    ds.Columns.Add("desc", Type.GetType("System.String"))
                    ds.Rows.Add("Error " + ex.ToString)
                    ' A failed merge is reported, and the loop continues with the next row.
                    MsgBox("Merge of school " & oldsid & " failed: " & ex.Message)
                End Try
                CloseConnection(cmdinsert.Connection)
            End If
        Next
        Me.Cursor = Cursors.WaitCursor
        ' Reloading replaces the grid, discarding the column 6 sums added above and every tick, so
        ' the grid shows what the procedures stored.
        loaddata()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub dgschool_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgschool.CellContentClick

    End Sub

    ''' <summary>
    ''' When a column 8 edit ends ticked, this shows editschool. It copies the row's columns 1 to 5
    ''' into its text fields and the column 0 id into Label6.
    ''' </summary>
    Private Sub dgschool_CellEndEdit(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgschool.CellEndEdit
        Dim c1, rc As Object
        c1 = dgschool.CurrentCell.ColumnIndex
        rc = dgschool.CurrentCell.RowIndex
        If c1 = 8 Then
            If dgschool.Item(8, rc).Value = True Then
                'DETAILS
                editschool.Show()
                With editschool
                    .tsname.Text = dgschool.Item(1, rc).Value.ToString
                    .tsadd.Text = dgschool.Item(2, rc).Value.ToString
                    .tscity.Text = dgschool.Item(3, rc).Value.ToString
                    .tspin.Text = dgschool.Item(4, rc).Value.ToString
                    .tsboard.Text = dgschool.Item(5, rc).Value.ToString
                    .Label6.Text = dgschool.Item(0, rc).Value.ToString
                End With
            End If
        End If
    End Sub
End Class
