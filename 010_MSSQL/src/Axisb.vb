' Lets the current user choose pickup locations, a date range, data-flag types and an optional
' filter, then loads matching transactions from SQL Server into DataGridView1 and can export them
' to an Excel workbook. On load, ereportrightscheck fills clstudy with "scode$piccode" items the
' user may see, based on the centres column of passpass. Leaving clstudy or changing either date
' rebuilds the comma-joined pickups string and refills cltype from f_readdataflag, while leaving
' cltype or clfilter rebuilds dataflags or filters. Button10 and LinkLabel1 pass these form-level
' strings to fillins, and the grid handlers mark rows whose column 72 holds "Manual" with a link
' that opens EditTxn.
Imports System.Data.Odbc
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.Common
Imports System.Data.SqlClient
Imports System.IO
Imports System.Drawing
Public Class Axisb
    ''' <summary>
    ''' State shared by the handlers: pickups is the comma-separated piccode list, dataflags and
    ''' filters are the checked cltype and clfilter texts, and fvalue is the trimmed filter text or
    ''' empty. All four are reset on load and rebuilt on LostFocus, so a query always uses whatever
    ''' was last built before the click.
    ''' </summary>
    Dim pickups = "", dataflags = "", filters = "", fvalue = ""
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
    End Sub
    ''' <summary>
    ''' Fills clstudy with the pickups the user in Form1.regby may report on, always starting with
    ''' the fixed "00$DIRECT" item. The user is matched on the first five characters of regby, with
    ''' quotes doubled, and must be active, have admissions set and have actype L2A or L3. Column 2
    ''' of the result is centres.
    ''' </summary>
    Private Sub ereportrightscheck()
        Dim i, di, lp
        clstudy.Items.Clear()
        clstudy.Items.Add("00$DIRECT")
        ' The lookup result is read back from dsMaster1 below.
        mastersql1("select empcode,actype,centres,'*' from passpass where (actype='L2A' or actype='L3') and active=1 and admissions=1 and empcode='" & Replace(Form1.regby.Text.ToString.Substring(0, 5), "'", "''") & "'  ", "scentre")

        If dsMaster1.Tables(0).Rows.Count > 0 Then
            ' A centres value of "*" or "99", or user code 90001, gets every pickup ordered by
            ' studycentrecode instead of a list filtered by centre.
            If dsMaster1.Tables(0).Rows(0).Item(2) = "*" Or dsMaster1.Tables(0).Rows(0).Item(2) = "99" Or Form1.regby.Text.ToString.Substring(0, 5) = "90001" Then
                di = gread("Select scode+'$'+piccode from pickupview order by studycentrecode asc", My.Settings.institute_comConnectionString)

                For lp = 0 To di.Rows.Count - 1
                    ' Only values containing "$" are added, so a gread error row or an empty value
                    ' is skipped and every item later splits into at least two parts on "$".
                    If InStr(di.Rows(lp).Item(0).ToString, "$") > 0 Then clstudy.Items.Add(di.Rows(lp).Item(0))
                Next
            ElseIf dsMaster1.Tables(0).Rows(0).Item(2) <> "" Then
                Dim radd1, studycode, stvalue, tr, spick, spick1
                radd1 = ""
                stvalue = ""
                studycode = ""
                spick = ""
                tr = 0
                spick1 = ""
                radd1 = dsMaster1.Tables(0).Rows(0).Item(2).ToString
                ' Trailing commas are removed and exactly one is appended, so "A1,B*,," becomes
                ' "A1,B*," and every entry, the last included, ends with a comma the loop can
                ' split on.
                radd1 = radd1.ToString.TrimEnd(",")
                radd1 = radd1 & ","

                If InStr(radd1, "*") > 0 Or InStr(radd1, ",") > 0 Then
                    ' "*" becomes the SQL LIKE wildcard, so an entry "B*" matches every
                    ' studycentrecode beginning with B.
                    radd1 = Replace(radd1, "*", "%")
                    Do While InStr(radd1, ",") > 0
                        studycode = Mid(radd1, 1, InStr(radd1, ",") - 1)
                        di = gread("Select scode+'$'+piccode from pickupview  where studycentrecode like '" & Replace(studycode, "'", "''") & "'", My.Settings.institute_comConnectionString)
                        For tr = 0 To di.Rows.Count - 1
                            If InStr(di.Rows(tr).Item(0).ToString, "$") > 0 Then clstudy.Items.Add(di.Rows(tr).Item(0))
                        Next
                        ' Removes the leading "entry," once, so each pass consumes one entry:
                        ' "A1,B%," becomes "B%," and then "", which ends the loop.
                        radd1 = Replace(radd1, Mid(radd1, 1, InStr(radd1, ",")), "", 1, 1)
                    Loop
                End If
            End If
        End If
    End Sub

    Private Sub Label4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label4.Click

    End Sub

    ''' <summary>
    ''' Panel3 and Panel4 are narrowed to 1 pixel only when the primary screen is exactly 1024 by
    ''' 768; other sizes keep their designer widths.
    ''' </summary>
    Private Sub Axisb_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim screens() As Screen = Screen.AllScreens
        If Not (screens(0).Bounds.Height = 768 And screens(0).Bounds.Width = 1024) Then

        Else
            Panel3.Width = 1
            Panel4.Width = 1
        End If
        pickups = ""
        dataflags = ""
        filters = ""
        fvalue = ""
        DataGridView1.ReadOnly = True
        eby.Text = Form1.regby.Text
        cc.Text = DEFAULTRCCODE
        crdate2.Value = Today
        ' The default range runs from thirty days before today up to today.
        crdate1.Value = DateAdd(DateInterval.Day, -30, Today)
        ereportrightscheck()
        If clstudy.Items.Count = 0 Then
            MsgBox("You are not having enough rights or No data found for you pickup location.")
            Me.Close()
        End If
        ' The checked names are later concatenated into filters by clfilter_LostFocus.
        clfilter.Items.Clear()
        clfilter.Items.Add("Enrollmentno")
        clfilter.Items.Add("Instrument ID")
        clfilter.Items.Add("Slipno")

    End Sub
    ''' <summary>
    ''' Runs the SQL text s against connection string c and returns the filled table. On any failure
    ''' it instead returns a one-row, one-column table holding an error message, so callers get rows
    ''' either way; ereportrightscheck drops that row because it has no "$".
    ''' </summary>
    Private Function gread(ByVal s, ByVal c) As DataTable
        Dim dbconnection As New SqlConnection(c)
        Dim dtread As New DataTable
        Dim dbquery As New SqlDataAdapter
        Try

            dbconnection.Open()
            dbquery = New SqlDataAdapter(s, dbconnection)
            dbquery.SelectCommand.CommandType = CommandType.Text
            dbquery.Fill(dtread)
        Catch ex As Exception
            ' The fallback query reuses the same connection object.
            dbquery = New SqlDataAdapter("SELECT  'Error in connection. Please check the network connection or try again.'", dbconnection)
            dbquery.SelectCommand.CommandType = CommandType.Text
            dbquery.Fill(dtread)
        Finally
            ' Runs on success and failure alike, so the connection is never left open by this
            ' method.
            dbconnection.Close()
        End Try
        Return dtread
    End Function
    ''' <summary>
    ''' Reads the data-flag types for a date range and pickup list from the table function
    ''' f_readdataflag, passing the values as parameters. Column 0 of each row becomes a cltype
    ''' item.
    ''' </summary>
    Private Function fread(ByVal dt1, ByVal dt2, ByVal p) As DataTable
        Dim dbconnection As New SqlConnection(My.Settings.institute_comConnectionString)
        Dim dtread As New DataTable
        Dim dbquery As New SqlDataAdapter
        Try
            dbconnection.Open()
            dbquery = New SqlDataAdapter("SELECT * FROM f_readdataflag(@dt1,@dt2,@p)", dbconnection)
            dbquery.SelectCommand.Parameters.AddWithValue("@dt1", dt1)
            dbquery.SelectCommand.Parameters.AddWithValue("@dt2", dt2)
            dbquery.SelectCommand.Parameters.AddWithValue("@p", p)
            dbquery.SelectCommand.CommandType = CommandType.Text
            dbquery.Fill(dtread)
        Catch ex As Exception

            ' On failure the message is shown and the rows are cleared, so the caller receives an
            ' empty table and cltype is left empty.
            dbquery = New SqlDataAdapter("SELECT  'Error in connection. Please check the network connection or try again.'", dbconnection)
            dbquery.SelectCommand.CommandType = CommandType.Text
            dbquery.Fill(dtread)
            MsgBox(dtread.Rows(0).Item(0).ToString)
            dtread.Clear()
        Finally
            dbconnection.Close()
        End Try
        Return dtread
    End Function
    ''' <summary>
    ''' Runs the stored procedure readaxisbtxn and returns its result. The dates are read from
    ''' crdate1 and crdate2 at call time, not passed in; df, f and p are sent unchanged as varchar.
    ''' There is no Try block, so database errors reach the caller.
    ''' </summary>
    Private Function fillins(ByVal df, ByVal f, ByVal p) As DataTable
        Dim dbconnection As New SqlConnection(My.Settings.institute_comConnectionString)

        Dim dbcommand As SqlCommand
        dbcommand = New SqlCommand
        dbcommand.CommandType = CommandType.StoredProcedure
        dbcommand.CommandText = "readaxisbtxn"
        dbcommand.Connection = dbconnection

        Dim drpt As DataTable
        Dim ds As New DataSet
        Dim dbquery As Object
        Dim param1 As Object
        Dim param2 As Object
        Dim param3 As Object
        Dim param4 As Object
        Dim param5 As Object
        ' The adapter opens and closes the closed connection itself during Fill.
        dbquery = New SqlDataAdapter(dbcommand)
        dbcommand.Parameters.Clear()
        param1 = New SqlParameter("@crdate1", SqlDbType.VarChar)
        dbcommand.Parameters.Add(param1)
        ' A fixed yyyy-MM-dd pattern sends the same date text whatever the machine's culture; the
        ' procedure receives it as varchar.
        param1.Value = Convert.ToDateTime(crdate1.Value).ToString("yyyy-MM-dd")

        param2 = New SqlParameter("@crdate2", SqlDbType.VarChar)
        dbcommand.Parameters.Add(param2)
        param2.Value = Convert.ToDateTime(crdate2.Value).ToString("yyyy-MM-dd")

        param3 = New SqlParameter("@dataflag", SqlDbType.VarChar)
        dbcommand.Parameters.Add(param3)
        param3.Value = df

        param4 = New SqlParameter("@filter", SqlDbType.VarChar)
        dbcommand.Parameters.Add(param4)
        param4.Value = f

        param5 = New SqlParameter("@pickups", SqlDbType.VarChar)
        dbcommand.Parameters.Add(param5)
        param5.Value = p

        drpt = New DataTable
        dbquery.SelectCommand = dbcommand
        dbquery.Fill(drpt)
        dbconnection.Close()

        Return drpt

    End Function

    ''' <summary>
    ''' Rebuilds pickups from the piccode half of each item: every item when none is checked,
    ''' otherwise only the checked ones. With nothing checked, items "00$DIRECT", "S1$P1" and
    ''' "S2$P2" give "DIRECT,P1,P2".
    ''' </summary>
    Private Sub clstudy_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles clstudy.LostFocus
        pickups = ""
        Dim ds, s1, s2, lp, st, ed, dataset
        Dim pick() As String
        Dim pick1() As String

        If clstudy.CheckedItems.Count = 0 Then
            For lp = 0 To clstudy.Items.Count - 1
                pick = clstudy.Items.Item(lp).ToString.Split("$")
                pickups = pickups & pick(1) & ","
            Next
        Else
            For lp = 0 To clstudy.CheckedItems.Count - 1
                pick1 = clstudy.CheckedItems.Item(lp).ToString.Split("$")
                pickups = pickups & pick1(1) & ","
            Next

        End If
        pickups = pickups.ToString.TrimEnd(",")
        If pickups <> "" Then
            st = Convert.ToDateTime(crdate1.Value).ToString("yyyy-MM-dd")
            ed = Convert.ToDateTime(crdate2.Value).ToString("yyyy-MM-dd")
            ' The new pickup list and current dates choose which types cltype offers.
            dataset = fread(st, ed, pickups)
            ' Type checks are lost on reload, so dataflags is cleared with them.
            dataflags = ""
            cltype.Items.Clear()
            For lp = 0 To dataset.Rows.Count - 1
                cltype.Items.Add(dataset.Rows(lp).Item(0))
            Next

        End If
    End Sub

    Private Sub clstudy_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles clstudy.SelectedIndexChanged


    End Sub

    ''' <summary>
    ''' Repeats the clstudy_LostFocus rebuild so cltype follows the new start date.
    ''' </summary>
    Private Sub crdate1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles crdate1.ValueChanged
        pickups = ""
        Dim ds, s1, s2, lp, st, ed, dataset
        Dim pick() As String
        Dim pick1() As String

        If clstudy.CheckedItems.Count = 0 Then
            For lp = 0 To clstudy.Items.Count - 1
                pick = clstudy.Items.Item(lp).ToString.Split("$")
                pickups = pickups & pick(1) & ","
            Next
        Else
            For lp = 0 To clstudy.CheckedItems.Count - 1
                pick1 = clstudy.CheckedItems.Item(lp).ToString.Split("$")
                pickups = pickups & pick1(1) & ","
            Next

        End If
        pickups = pickups.ToString.TrimEnd(",")
        If pickups <> "" Then
            st = Convert.ToDateTime(crdate1.Value).ToString("yyyy-MM-dd")
            ed = Convert.ToDateTime(crdate2.Value).ToString("yyyy-MM-dd")
            dataset = fread(st, ed, pickups)
            dataflags = ""
            cltype.Items.Clear()
            For lp = 0 To dataset.Rows.Count - 1
                cltype.Items.Add(dataset.Rows(lp).Item(0))
            Next
        End If
    End Sub

    ''' <summary>
    ''' Repeats the same rebuild for a new end date.
    ''' </summary>
    Private Sub crdate2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles crdate2.ValueChanged
        pickups = ""
        Dim ds, s1, s2, lp, st, ed, dataset
        Dim pick() As String
        Dim pick1() As String

        If clstudy.CheckedItems.Count = 0 Then
            For lp = 0 To clstudy.Items.Count - 1
                pick = clstudy.Items.Item(lp).ToString.Split("$")
                pickups = pickups & pick(1) & ","
            Next
        Else
            For lp = 0 To clstudy.CheckedItems.Count - 1
                pick1 = clstudy.CheckedItems.Item(lp).ToString.Split("$")
                pickups = pickups & pick1(1) & ","
            Next

        End If
        pickups = pickups.ToString.TrimEnd(",")
        If pickups <> "" Then
            st = Convert.ToDateTime(crdate1.Value).ToString("yyyy-MM-dd")
            ed = Convert.ToDateTime(crdate2.Value).ToString("yyyy-MM-dd")
            dataset = fread(st, ed, pickups)
            dataflags = ""
            cltype.Items.Clear()
            For lp = 0 To dataset.Rows.Count - 1
                cltype.Items.Add(dataset.Rows(lp).Item(0))
            Next
        End If
    End Sub

    ''' <summary>
    ''' Checked types are joined with no separator, so TrimEnd removes only commas the item text
    ''' itself ends with. With nothing checked, dataflags stays empty.
    ''' </summary>
    Private Sub cltype_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cltype.LostFocus
        dataflags = ""
        Dim lp

        If cltype.CheckedItems.Count = 0 Then


        Else
            For lp = 0 To cltype.CheckedItems.Count - 1
                dataflags = dataflags & cltype.CheckedItems.Item(lp).ToString
            Next

        End If
        dataflags = dataflags.ToString.TrimEnd(",")


    End Sub

    Private Sub cltype_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cltype.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Checked filter names are joined with no separator. With none checked, teno is enabled again
    ''' and reset to the grey placeholder, which Button10 treats as no filter value.
    ''' </summary>
    Private Sub clfilter_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles clfilter.LostFocus
        filters = ""
        Dim lp
        If clfilter.CheckedItems.Count > 0 Then
            For lp = 0 To clfilter.CheckedItems.Count - 1
                filters = filters & clfilter.CheckedItems.Item(lp).ToString
            Next

            filters = filters.ToString.TrimEnd(",")
        Else
            teno.Enabled = True
            teno.ForeColor = Color.LightGray
            teno.Text = "Enter Filter Value"

        End If

    End Sub

    ''' <summary>
    ''' Any selection switches teno to enabled, black text so an entered value stands apart from the
    ''' grey placeholder.
    ''' </summary>
    Private Sub clfilter_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles clfilter.SelectedIndexChanged
        teno.Enabled = True
        teno.ForeColor = Color.Black
    End Sub

    ''' <summary>
    ''' Clears the grid, queries with the current pickups, dataflags and filter value, binds the
    ''' result and adds a link column in front.
    ''' </summary>
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        Label6.Text = ""
        DataGridView1.Columns.Clear()
        DataGridView1.DataSource = Nothing
        DataGridView1.Refresh()
        ' A filter value is sent only when at least one filter is checked and teno holds something
        ' other than the placeholder.
        If filters <> "" And Trim(teno.Text) <> "Enter Filter Value" Then
            fvalue = Trim(teno.Text)
        Else
            fvalue = ""
        End If

        If pickups = "" Then
            pickups = ""
        End If
        If dataflags = "" Then
            dataflags = ""
        ElseIf dataflags = "NULL      " Then
            dataflags = "NULL"
        End If

        Dim dataset = fillins(dataflags, fvalue, pickups)
        DataGridView1.AllowUserToAddRows = False
        DataGridView1.DataSource = dataset
        Dim col As DataGridViewLinkColumn = New DataGridViewLinkColumn()
        ' Inserting at index 0 moves each bound column one place right, so the fixed indexes 38,
        ' 68, 70, 72 and 73 used in this form count this link column.
        DataGridView1.Columns.Insert(0, col)
        Dim k
        For k = 0 To DataGridView1.RowCount - 1
            ' Rows whose column 72 reads "Manual", ignoring case and spaces, get the link text
            ' that DataGridView1_CellContentClick checks for.
            If UCase(Trim(DataGridView1.Item(72, k).Value.ToString)) = UCase("Manual") Then
                DataGridView1.Item(0, k).Value = "Click to Edit"
            End If
        Next
        ' The count comes from the returned table, not from the grid rows.
        Label6.Text = "Total number of records found is " & dataset.Rows.Count

    End Sub
    ''' <summary>
    ''' Exports to Excel by running fillins again with the current state rather than copying the
    ''' grid; nothing happens while the grid is empty.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        If DataGridView1.RowCount > 0 Then
            Dim ValidExcelFileName As Boolean
            Dim Column As DataColumn
            Dim DRow As DataRow
            ' This starting path is used only for a write test; the saved file is the one picked
            ' in the dialog.
            Dim ExcelFilePath As String = "c:\AxisTransaction.xls"
            Dim i As Integer
            Dim j As Integer
            Dim k, exm, rw

            k = 0

            If filters <> "" And Trim(teno.Text) <> "Enter Filter Value" Then
                fvalue = Trim(teno.Text)
            Else
                fvalue = ""
            End If

            If pickups = "" Then
                pickups = ""
            End If
            If dataflags = "" Then
                dataflags = ""

            End If
            Dim dataset = fillins(dataflags, fvalue, pickups)
            DataGridView1.AllowUserToAddRows = False

            Dim xlApp As Microsoft.Office.Interop.Excel.ApplicationClass
            Dim m_xlbodyrange As Microsoft.Office.Interop.Excel.Range
            Dim m_xlAlternateRange As Microsoft.Office.Interop.Excel.Range
            Dim xlBook As Microsoft.Office.Interop.Excel.Workbook
            Dim xlSheet As Microsoft.Office.Interop.Excel.Worksheet
            xlApp = New Microsoft.Office.Interop.Excel.ApplicationClass
            xlBook = xlApp.Workbooks.Add(Type.Missing)
            xlSheet = xlBook.ActiveSheet()
            xlSheet.Activate()

            i = 0
            j = 0
            ' Row 1 holds column names in bold. xlApp.Cells writes to the active sheet, so a sheet
            ' must be activated before writing to it.
            For Each Column In dataset.Columns
                i += 1
                xlApp.Cells(1, i) = Column.ColumnName
                xlApp.Rows(1).Font.Bold = True

            Next
            exm = 0
            ' The first sheet takes at most 50000 rows and k flags the rest. With 60000 rows,
            ' sheet 1 gets rows 2 to 50001 and sheet 2 gets the other 10000 at rows 2 to 10001;
            ' every row past 50000 goes to sheet 2.
            If dataset.Rows.Count > 50000 Then
                exm = 50000
                k = 1
            Else
                exm = dataset.Rows.Count
            End If
            For rw = 0 To exm - 1
                j += 1
                i = 0
                For Each Column In dataset.Columns
                    i += 1
                    ' The leading apostrophe makes Excel store each value as text, so codes with
                    ' leading zeros are kept as typed.
                    xlApp.Cells(j + 1, i) = "'" & dataset.Rows(rw).Item(Column.ColumnName)
                Next
            Next
            Try
                ' AutoFit failures are ignored so they don't stop the export.
                xlSheet.Columns.AutoFit()
            Catch : End Try
            If k = 1 Then
                j = 0
                i = 0
                ' A second sheet is added when the new workbook has only one.
                If xlBook.Sheets.Count < 2 Then
                    xlBook.Worksheets.Add(After:=xlBook.Sheets(1))
                End If
                ' xlApp.Sheets refers to the active workbook, which is xlBook, and activating
                ' sheet 2 sends the next writes to it.
                xlSheet = xlApp.Sheets(2)
                xlSheet.Activate()
                For Each Column In dataset.Columns
                    i += 1
                    xlApp.Cells(1, i) = Column.ColumnName
                    xlApp.Rows(1).Font.Bold = True
                Next

                For rw = exm To dataset.Rows.Count - 1
                    j += 1
                    i = 0
                    For Each Column In dataset.Columns
                        i += 1
                        xlApp.Cells(j + 1, i) = "'" & dataset.Rows(rw).Item(Column.ColumnName)
                    Next
                Next
                Try
                    xlSheet.Columns.AutoFit()
                Catch : End Try
            End If
            ValidExcelFileName = False
            Try
                System.IO.File.OpenWrite(ExcelFilePath).Close()
                ValidExcelFileName = True
            Catch ex As Exception
                ValidExcelFileName = False
            End Try

            ' The dialog belongs to the exportmailid form. An existing file is deleted first so
            ' SaveAs does not stop on it, then the saved file is reopened and Excel is shown. On
            ' cancel nothing is saved and Excel stays hidden.
            If exportmailid.SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ExcelFilePath = exportmailid.SaveFileDialog1.FileName
                If System.IO.File.Exists(ExcelFilePath) Then
                    System.IO.File.Delete(ExcelFilePath)
                End If
                xlBook.SaveAs(ExcelFilePath)
                xlApp.Workbooks.Open(ExcelFilePath)
                xlApp.Visible = True
            End If
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Re-marks manual rows, then handles clicks on the link column only. A "Click to Edit" cell
    ''' opens EditTxn with column 73 in Label1.
    ''' </summary>
    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick
        Dim k
        For k = 0 To DataGridView1.RowCount - 1
            If UCase(Trim(DataGridView1.Item(72, k).Value.ToString)) = UCase("Manual") Then
                DataGridView1.Item(0, k).Value = "Click to Edit"
            End If
        Next
        If e.ColumnIndex = 0 Then
            If DataGridView1.Item(0, e.RowIndex).Value = "Click to Edit" Then
                EditTxn.Label1.Text = DataGridView1.Item(73, e.RowIndex).Value.ToString
                EditTxn.Show()
                ' CheckBox3 is shown only when column 70 holds one of the two instrument-number
                ' messages and regby contains 90001 or 90002.
                If (InStr(DataGridView1.Item(70, e.RowIndex).Value.ToString, "Instrument No in MIS Data and Sovereign Data is different") > 0 _
                    Or InStr(DataGridView1.Item(70, e.RowIndex).Value.ToString, "Invalid instrument No in Sovereign data") > 0) _
                    And (InStr(Form1.regby.Text, "90001") > 0 Or InStr(Form1.regby.Text, "90002") > 0) Then
                    EditTxn.CheckBox3.Visible = True

                Else
                    EditTxn.CheckBox3.Visible = False

                End If
                ' Only the "different" message fills Label3 and Label4, from columns 68 and 38;
                ' any other row blanks Label2 to Label4 so values from an earlier row don't
                ' remain.
                If InStr(DataGridView1.Item(70, e.RowIndex).Value.ToString, "Instrument No in MIS Data and Sovereign Data is different") > 0 Then
                    EditTxn.Label2.Text = "Instrument No in MIS Data and Sovereign Data is different"
                    EditTxn.Label3.Text = DataGridView1.Item(68, e.RowIndex).Value.ToString
                    EditTxn.Label4.Text = DataGridView1.Item(38, e.RowIndex).Value.ToString
                Else
                    EditTxn.Label2.Text = ""
                    EditTxn.Label3.Text = ""
                    EditTxn.Label4.Text = ""
                End If

            Else

            End If

        End If


    End Sub

    ''' <summary>
    ''' Runs for each cell painted and rescans every row each time, giving manual rows the link text
    ''' in column 0.
    ''' </summary>
    Private Sub DataGridView1_CellPainting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles DataGridView1.CellPainting
        Dim j

        For j = 0 To DataGridView1.RowCount - 1
            If UCase(Trim(DataGridView1.Item(72, j).Value.ToString)) = UCase("Manual") Then
                DataGridView1.Item(0, j).Value = "Click to Edit"
            End If
        Next
    End Sub

    ''' <summary>
    ''' Clears the placeholder when teno gains focus so typing starts from an empty box.
    ''' </summary>
    Private Sub teno_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles teno.GotFocus
        If Trim(teno.Text) = "" Or Trim(teno.Text) = "Enter Filter Value" Then
            teno.Text = ""
        Else

        End If

    End Sub

    ''' <summary>
    ''' Restores the placeholder when teno is left blank; Button10 and the export treat that text as
    ''' no value.
    ''' </summary>
    Private Sub teno_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles teno.LostFocus
        If Trim(teno.Text) = "" Or Trim(teno.Text) = "Enter Filter Value" Then
            teno.Text = "Enter Filter Value"
        Else

        End If

    End Sub

    Private Sub Axisb_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint

    End Sub
End Class
