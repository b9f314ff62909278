' Lets a user with a matching security entry pick registration centres, test dates, test centres,
' programs and output columns from checked lists, fetch the matching rows through a stored
' procedure, and save them as an Excel workbook. The load handler calls xcentrecheck, which sets
' the shared rights flag, and closes the form when the flag stays False. Button1_Click_1 then
' fills the centre, date and field lists from the server. When the test-centre or program list
' gains focus, its GotFocus handler turns the current checks into the quoted IN-lists tcs, tds and
' ttc and reloads the dependent list, so choices flow from registration centre and date towards
' program. The two export handlers pass the checked code prefixes as procedure parameters, write
' every value into Excel as apostrophe-prefixed text, spread results over two sheets above 65000
' rows, and save through a dialog borrowed from the exportmailid form.
Imports System.Data
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Imports System.IO

Public Class snjexport
    ''' <summary>
    ''' Class-level row counter: the two export handlers run their sheet-writing For loops on this
    ''' field rather than on a local, and the load handler resets it to 0. After an export it holds
    ''' the bound where the last loop stopped.
    ''' </summary>
    Public i As Integer
    ''' <summary>
    ''' Text of the query assembled by the Export button. It is not what gets executed; it is
    ''' written to exportlog afterwards. exportexcel takes a parameter of the same name, which hides
    ''' this field inside that method.
    ''' </summary>
    Dim sqlst As String
    Dim cc As String
    ''' <summary>
    ''' Untyped authorisation flag: the load handler sets it False, xcentrecheck sets it True once a
    ''' matching security row is found, and the form closes if it is still False.
    ''' </summary>
    Dim rights
    ''' <summary>
    ''' Path probed before each save. After a confirmed save dialog it is replaced by the chosen
    ''' file name, so later exports from the same form probe that file instead.
    ''' </summary>
    Public strFileName As String = "c:\SelectedNotJoined.xls"
    ''' <summary>
    ''' tcs, tds and ttc hold parenthesised quoted lists such as ('A1','B2'), built by the two
    ''' GotFocus handlers from checked centres, dates and test centres. They are pasted straight
    ''' into IN clauses of the list-refresh queries, and the load handler sets all three to empty.
    ''' </summary>
    Dim tcs
    Dim tds
    Dim ttc

    ''' <summary>
    ''' Runs the given select through mastersql and reads the result from dsMaster. It writes the
    ''' rows to a new Excel workbook with column names in row 1 and one worksheet row per data row
    ''' from row 2, with no 65000-row split, then offers the save dialog.
    ''' </summary>
    Public Sub exportexcel(ByVal sqlst As Object)
        mastersql(sqlst, "registration")
        Dim tab As New DataTable
        Dim rowi As Integer = 0

        For colIndex As Integer = 0 To dsMaster.Tables(0).Columns.Count - 1
            tab.Columns.Add(dsMaster.Tables(0).Columns(colIndex).ColumnName)
        Next

        For rowIndex As Integer = 0 To dsMaster.Tables(0).Rows.Count - 1
            Dim row As DataRow = Nothing
            row = tab.NewRow()
            For colIndex1 As Integer = 0 To dsMaster.Tables(0).Columns.Count - 1
                row(colIndex1) = "'" & dsMaster.Tables(0).Rows(rowIndex).ItemArray(colIndex1)
            Next
            tab.Rows.Add(row)
        Next


        'Export to Excel 
        Dim xla As Excel.ApplicationClass
        xla = New Excel.ApplicationClass
        Dim xlw As Excel.Workbook = xla.Workbooks.Add()
        ' A freshly added workbook's active sheet is its first one. xla.Cells below addresses the
        ' application's active sheet, which is this one.
        Dim xls As Excel.Worksheet = xlw.ActiveSheet()

        Dim tb As DataTable
        tb = dsMaster.Tables(0)
        Dim colIndex2 As Integer = 0
        Dim rowIndex2 As Integer = 0
        Dim col As DataColumn
        For Each col In tb.Columns
            ' Excel cells are 1-based, so the index is incremented before use and the first column
            ' lands in column 1.
            colIndex2 = colIndex2 + 1
            xla.Cells(1, colIndex2) = col.ColumnName
            xla.Rows(1, Type.Missing).Font.Bold = True
        Next
        Dim r As DataRow
        For Each r In tb.Rows
            rowIndex2 = rowIndex2 + 1
            colIndex2 = 0
            For Each col In tb.Columns
                colIndex2 = colIndex2 + 1
                ' rowIndex2 + 1 keeps the header in row 1, so the first data row is written to row
                ' 2. The leading apostrophe makes Excel store the value as text, so a code such as
                ' 007 keeps its leading zeros and is not turned into a number or date.
                xla.Cells(rowIndex2 + 1, colIndex2) = "'" & r(col.ColumnName)
            Next
        Next
        ' AutoFit runs once after all values are written, so each column's width fits its longest
        ' entry.
        xls.Columns.AutoFit()

        Dim IsFileToExportExists As Boolean = False
        ' Opening the previous export file for writing and closing it at once throws if the file
        ' is locked, for example while it is still open in Excel. The exception is caught, and the
        ' method goes on to the dialog in either case.
        Try
            Dim oWrite As FileStream
            If File.Exists(strFileName) Then
                oWrite = File.OpenWrite(strFileName)
                oWrite.Close()
            End If
        Catch ex As Exception
            IsFileToExportExists = False
        End Try
        ' The save dialog belongs to the exportmailid form, and nothing is written unless the user
        ' clicks OK. An existing file at the chosen path is deleted first so SaveAs creates it
        ' fresh. The saved file is then opened again and the hidden Excel instance is shown to the
        ' user.
        With exportmailid.SaveFileDialog1
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                strFileName = .FileName
                If File.Exists(strFileName) Then
                    File.Delete(strFileName)
                End If

                xlw.SaveAs(strFileName)
                xla.Workbooks.Open(strFileName)
                xla.Visible = True

            End If
        End With
    End Sub

    ''' <summary>
    ''' Decides whether the current user may use the form and fills lregcentre. The user id is the
    ''' first five characters of Form1.regby with quotes doubled for the literal, so that text must
    ''' be at least five characters long or Substring throws. Any security row with rights 'XED' for
    ''' that id sets rights True, and the third column of the first row then gives the allowed
    ''' centres.
    ''' </summary>
    Private Sub xcentrecheck()
        lregcentre.Items.Clear()
        mastersql1("Select * from security where userid='" & Replace(Form1.regby.Text.ToString.Substring(0, 5), "'", "''") & "' and rights='XED'", "scentre")
        If dsMaster1.Tables(0).Rows.Count > 0 Then
            rights = True
            ' A lone * in that column means every registration centre: all rows of regaddresses
            ' are listed, ordered by shortname.
            If dsMaster1.Tables(0).Rows(0)(2) = "*" Then
                mastersql("Select regcentrecode + ' ' + shortname from regaddresses order by shortname asc", "studys")

                For A As Object = 0 To dsMaster.Tables(0).Rows.Count - 1
                    ' Each item reads code, space, short name. Later handlers cut the first two
                    ' characters back off as the centre code, so this relies on two-character
                    ' codes.
                    lregcentre.Items.Add(dsMaster.Tables(0).Rows(A)(0))
                    tempsql("select empcode + ' ' + sname from passpass where centres like '%" & dsMaster.Tables(0).Rows(A)(0).ToString.Substring(0, 2) & "%'", "leby")
                    For B As Object = 0 To dsMaster2.Tables(0).Rows.Count - 1
                    Next
                Next
            Else
                If dsMaster1.Tables(0).Rows(0)(2) <> "" Then
                    Dim regc As String = ""
                    Dim regcentre As String = ""
                    Dim regcode As String = ""
                    Dim regt1 As String = ""
                    Dim ds As DataSet
                    Dim dc As Integer = 0
                    Dim zz As String = ""
                    Dim rezz As String = ""

                    ' Otherwise the column holds a comma-separated list of centre patterns.
                    ' Trimming trailing commas and then adding exactly one gives every entry a
                    ' terminating comma, which the loop below needs to cut entries off one by one.
                    regc = dsMaster1.Tables(0).Rows(0)(2).ToString
                    regc = regc.TrimEnd(",")
                    regc = regc & ","
                    If InStr(regc, "*") > 0 Or InStr(regc, ",") > 0 Then
                        ' * becomes the SQL wildcard %, so each entry works as a LIKE pattern. For
                        ' example, A1,B*, becomes A1,B%, and the loop queries A1 and then B%.
                        regc = Replace(regc, "*", "%")
                        While InStr(regc, ",") > 0
                            ' The entry is everything before the first comma. Mid is 1-based,
                            ' hence the -1 that drops the comma itself.
                            regcentre = Mid(regc, 1, InStr(regc, ",") - 1)
                            mastersql("Select regcentrecode + ' ' + shortname from regaddresses  where regcentrecode like '" & regcentre & "'", "studys")
                            For A As Object = 0 To dsMaster.Tables(0).Rows.Count - 1

                                tempsql("select empcode + ' ' + sname from passpass where centres like '%" & dsMaster.Tables(0).Rows(A)(0).ToString.Substring(0, 2) & "%'", "leby")
                                For B As Object = 0 To dsMaster2.Tables(0).Rows.Count - 1
                                Next
                            Next

                            ' Removes the leading entry together with its comma. Replace with
                            ' start 1 and count 1 touches only the first occurrence, so A1,B%,
                            ' becomes B%, and the loop ends when no comma is left.
                            regc = Replace(regc, Mid(regc, 1, InStr(regc, ",")), "", 1, 1)
                        End While

                    End If

                End If

            End If
        End If
    End Sub

    Private Sub snjexport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Change_Resolution(Me, True)


        ' rights is set False before the check, so only a matching security row found by
        ' xcentrecheck can turn it True.
        rights = False
        xcentrecheck()

        If rights = False Then
            MsgBox("Sorry you are not Authorised to export SNJ Data.", MsgBoxStyle.OkOnly)
            ' Close does not stop execution, so Exit Sub keeps the field and picker setup below
            ' from running on a form that is closing.
            Me.Close()
            Exit Sub
        End If

        tcs = ""
        tds = ""
        ttc = ""
        ' The date range defaults to the three calendar months up to today. DateAdd clamps month
        ' ends, so from the 31st it goes back to the last day of a shorter month. The value passes
        ' through a formatted string and is converted back to a date on assignment.
        DateTimePicker1.Value = FormatDateTime(DateAdd("m", -3, Today), DateFormat.GeneralDate)
        DateTimePicker2.Value = Today()
        i = 0

    End Sub



    Private Sub Cmbreg_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Cmbreg_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub cmbtest_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub cmbtest_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub ComboBox1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub cmbregby_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub cmbregby_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub brefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub fieldlist_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)

    End Sub

    Private Sub fieldlist_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub


    ''' <summary>
    ''' Export button: collects the checked fields, centres, programs and test dates, runs the
    ''' stored procedure snjqp with them, writes the rows to Excel and logs the request. The select
    ''' text in sqlst is only assembled for the log; the rows come from the procedure.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Export.Click
        'show the output in excel
        Dim dslive As DataSet
        sqlst = ""
        Dim rname As String = ""
        Dim flds As Object = ""
        ' Checked field names are joined with commas and the trailing comma is trimmed, e.g.
        ' regnos,status. With none checked, the logged text selects every column and @fields is
        ' sent as an empty string.
        For Each rname In fieldlist.CheckedItems
            flds = flds & rname.ToString & ","
        Next

        flds = flds.TrimEnd(",")
        If Trim(flds) = "" Then
            sqlst = "select * from snjq where (status like '%sel%' or status like '%cs%' ) and regnos not  in(select regno from enrollments)  "
        Else
            sqlst = "select " & flds & " from snjq where (status like '%sel%' or status like '%cs%'  )  and regnos not  in(select regno from enrollments)  "
        End If

        Dim tcens As Object = ""
        ' Test-centre codes are the first three characters of each checked item, joined by commas,
        ' e.g. T01,T02.
        For Each rname In ltestcentre.CheckedItems
            If Trim(tcens) = "" Then
                tcens = rname.ToString.Substring(0, 3)
            Else
                tcens = tcens & "," & rname.ToString.Substring(0, 3)
            End If

        Next


        Dim lc As Object = ""
        ' Registration-centre codes are the first two characters of each checked item, joined by
        ' commas, e.g. A1,B2.
        For Each rname In lregcentre.CheckedItems
            If Trim(lc) = "" Then
                lc = rname.ToString.Substring(0, 2)
            Else
                lc = lc & "," & rname.ToString.Substring(0, 2)
            End If

        Next

        If Trim(lc) = "" Then
            If tcens = "" Then
                Dim tc As Object = ""
                For Each rname In ltestcentre.Items
                    If Trim(tc) = "" Then
                        tc = tc & "'" & rname.ToString.Substring(0, 3) & "'"
                    Else
                        tc = tc & ",'" & rname.ToString.Substring(0, 3) & "'"
                    End If

                Next
            Else
                sqlst = sqlst
            End If
        Else
            If InStr(sqlst, "where") <= 0 Then
            Else
                sqlst = sqlst & " AND " & lc

            End If
        End If

        Dim lp As Object = ""
        ' Program codes are the first four characters of each checked item, joined by commas, e.g.
        ' P001,P002.
        For Each rname In lprogram.CheckedItems
            If Trim(lp) = "" Then
                lp = rname.ToString.Substring(0, 4)
            Else
                lp = lp & "," & rname.ToString.Substring(0, 4)
            End If

        Next

        If Trim(lp) = "" Then
            sqlst = sqlst
        Else
            sqlst = sqlst & " AND " & lp
        End If

        Dim ltd As Object = ""
        For Each rname In ltestdate.CheckedItems
            If Trim(ltd) = "" Then
                ' Date items are shown as dd/MM/yyyy, the style-103 text loaded by
                ' Button1_Click_1, and must parse in exactly that form or ParseExact throws. Each
                ' is rewritten as yyyy-MM-dd and joined with commas.
                Dim d1 As DateTime = DateTime.ParseExact(rname, "dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture)
                ltd = d1.ToString("yyyy-MM-dd")
            Else
                Dim d1 As DateTime = DateTime.ParseExact(rname, "dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture)
                ltd = ltd & "," & d1.ToString("yyyy-MM-dd")
            End If

        Next


        If Trim(ltd) = "" Then
            sqlst = sqlst
        Else
            sqlst = sqlst & " AND " & ltd
        End If

        sqlst = sqlst + " order by testdate "
        Dim da1 As SqlDataAdapter

        Dim con As New SqlConnection(CN3)
        Dim cmd As New SqlCommand
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "snjqp"
        ' CommandTimeout is in seconds, so 5000 lets the procedure run for about 83 minutes before
        ' the client gives up.
        cmd.CommandTimeout = 5000
        cmd.Parameters.Clear()
        Dim p1 As New SqlParameter("@testdates", SqlDbType.NVarChar)
        cmd.Parameters.Add(p1)
        ' @testdates gets the comma list, or an empty string rather than NULL when no date is
        ' checked.
        p1.Value = ltd

        Dim p2 As New SqlParameter("@controlcentres", SqlDbType.NVarChar)
        cmd.Parameters.Add(p2)
        ' lc holds no quotes, so this Replace leaves the commas in place: @controlcentres receives
        ' e.g. A1,B2, or NULL when nothing is checked.
        If Replace(lc, "'", "") = "" Then
            p2.value = DBNull.Value
        Else
            p2.value = Replace(lc, "'", "")
        End If

        Dim p3 As New SqlParameter("@testcentres", SqlDbType.NVarChar)
        cmd.Parameters.Add(p3)
        ' For test centres the commas are removed, so the codes arrive run together, e.g. T01,T02
        ' becomes T01T02. An empty selection is sent as NULL.
        If Replace(tcens, ",", "") = "" Then
            p3.Value = DBNull.Value
        Else
            p3.Value = Replace(tcens, ",", "")
        End If

        Dim p4 As New SqlParameter("@programs", SqlDbType.NVarChar)
        cmd.Parameters.Add(p4)
        ' Programs are likewise sent without separators, e.g. P001P002, relying on the fixed
        ' four-character code width, and as NULL when none is checked.
        If Replace(lp, ",", "") = "" Then
            p4.value = DBNull.Value
        Else
            p4.value = Replace(lp, ",", "")
        End If



        Dim p6 As New SqlParameter("@fields", SqlDbType.NVarChar)
        cmd.Parameters.Add(p6)
        p6.value = flds

        cmd.Connection = con

        dslive = New DataSet
        da1 = New SqlDataAdapter(cmd)

        da1.SelectCommand = cmd
        ' Fill opens the closed connection itself and closes it again when done, so con needs no
        ' explicit Open here.
        da1.Fill(dslive)
        con.Close()

        Dim split As Object = 0
        ' More than 65000 rows switches to a two-sheet layout, since an .xls worksheet holds at
        ' most 65536 rows.
        If dslive.Tables(0).Rows.Count > 65000 Then
            split = 1
        End If

        Dim dt As DataTable


        dt = New DataTable
        Dim colIndex1 As Integer = 0


        For colIndex1 = 0 To dslive.Tables(0).Columns.Count - 1
            dt.Columns.Add(dslive.Tables(0).Columns(colIndex1).ColumnName)
        Next

        For rowIndex As Integer = 0 To dslive.Tables(0).Rows.Count - 1
            Dim row As DataRow = Nothing
            row = dt.NewRow()

            For colIndex As Integer = 0 To dslive.Tables(0).Columns.Count - 1
                row(colIndex) = "'" & dslive.Tables(0).Rows(rowIndex).ItemArray(colIndex)
            Next

            dt.Rows.Add(row)
        Next

        'Export to Excel 
        Dim xla As Excel.ApplicationClass
        xla = New Excel.ApplicationClass
        Dim xlw As Excel.Workbook = xla.Workbooks.Add()
        Dim xls As Excel.Worksheet = xlw.ActiveSheet()
        ' Activating the sheet matters because every write goes through xla.Cells, which addresses
        ' the application's active sheet.
        xls.Activate()
        Dim tb As DataTable
        tb = dslive.Tables(0)
        Dim colIndex2 As Integer = 0
        Dim rowIndex2 As Integer = 0
        Dim col As DataColumn
        For Each col In tb.Columns
            colIndex2 = colIndex2 + 1
            xla.Cells(1, colIndex2) = col.ColumnName
            xla.Rows(1, Type.Missing).Font.Bold = True
        Next
        Dim ub As Object = 0
        If split = 1 Then
            ' In split mode the first sheet takes rows 0 to 49999. With 70000 rows, for instance,
            ' sheet 1 gets 50000 data rows in worksheet rows 2 to 50001 and sheet 2 gets the
            ' remaining 20000.
            ub = 50000
        Else
            ub = tb.Rows.Count
        End If
        For i = 0 To ub - 1
            rowIndex2 = rowIndex2 + 1
            colIndex2 = 0
            For Each col In tb.Columns
                colIndex2 = colIndex2 + 1
                xla.Cells(rowIndex2 + 1, colIndex2) = "'" & tb.Rows(i)(col.ColumnName)
            Next
        Next
        xls.Columns.AutoFit()

        If split = 1 Then
            rowIndex2 = 0
            colIndex2 = 0

            ' A new workbook may start with a single sheet depending on Excel settings, so a
            ' second one is added after the first when needed.
            If xlw.Sheets.Count < 2 Then xlw.Sheets.Add(After:=xls)
            ' Changing xls alone would not redirect xla.Cells; activating sheet 2 is what sends
            ' the following writes there.
            xls = xla.Sheets(2)
            xls.Activate()
            For Each col In tb.Columns
                colIndex2 = colIndex2 + 1
                xla.Cells(1, colIndex2) = col.ColumnName
                xla.Rows(1, Type.Missing).Font.Bold = True
            Next


            ' Continues from row ub, where the first sheet stopped. rowIndex2 was reset, so these
            ' rows again start at worksheet row 2 under their own header.
            For i = ub To tb.Rows.Count - 1
                rowIndex2 = rowIndex2 + 1
                colIndex2 = 0
                For Each col In tb.Columns
                    colIndex2 = colIndex2 + 1
                    xla.Cells(rowIndex2 + 1, colIndex2) = "'" & tb.Rows(i)(col.ColumnName)
                Next
            Next
            xls.Columns.AutoFit()
        End If


        Dim IsFileToExportExists As Boolean = False
        Try
            Dim oWrite As FileStream
            ' Unlike exportexcel there is no existence check here, so OpenWrite also creates an
            ' empty file at strFileName when none is there.
            oWrite = File.OpenWrite(strFileName)
            oWrite.Close()
        Catch ex As Exception
            IsFileToExportExists = False
        End Try
        With exportmailid.SaveFileDialog1
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                strFileName = .FileName
                If File.Exists(strFileName) Then
                    File.Delete(strFileName)
                End If

                xlw.SaveAs(strFileName)
                xla.Workbooks.Open(strFileName)
                xla.Visible = True

            End If
        End With
        Dim logs As String()
        ' The log row records the user text with quotes doubled and the assembled select text with
        ' all quotes removed so it cannot end the literal; e.g. like '%sel%' is stored as like
        ' %sel%. The time is stored as yyyy-MM-dd HH:mm. The row is written whether or not the
        ' save dialog was confirmed.
        logs = {"Insert into exportlog(userid,sqlcommand,edate) values('", Replace(Form1.regby.Text, "'", "''"), "','", Replace(sqlst, "'", ""), "','", Convert.ToDateTime(Now()).ToString("yyyy-MM-dd HH:mm"), "')"}
        tempsql(String.Concat(logs), "nex")

    End Sub

    Private Sub Label7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label7.Click

    End Sub

    Private Sub cmbtdate_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub grptparameters_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grptparameters.Enter

    End Sub



    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click
        Me.Close()

    End Sub

    Private Sub fieldlist_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fieldlist.SelectedIndexChanged

    End Sub


    Private Sub snjexport_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        formback(Me, e)
    End Sub

    ''' <summary>
    ''' Fill-lists button: loads the centres the user controls, the test dates between the two
    ''' pickers, and the column names of snjq into fieldlist. Each query opens its own connection.
    ''' If opening fails, the user sees a message and the handler stops, leaving the remaining lists
    ''' as they were.
    ''' </summary>
    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        tcs = ""
        Dim cn As New SqlConnection(CN3)
        Try
            cn.Open()
        Catch ex As Exception
            MsgBox("Error in connection. Please check the network connection or try again.")
            Exit Sub
        End Try

        Dim da As New SqlDataAdapter
        Dim ds As DataSet
        Dim dtC As DataTable = New DataTable


        da = New SqlDataAdapter("SELECT * FROM f_xedcontrol(@userid) ", cn)
        ' The user id here is the part of Form1.regby before the first hyphen, passed as a
        ' parameter to the table function f_xedcontrol. Its first column fills lregcentre,
        ' replacing what xcentrecheck put there.
        da.SelectCommand.Parameters.AddWithValue("@userid", Form1.regby.Text.ToString.Split("-")(0))
        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(dtC)
        Dim drC As DataRow
        lregcentre.Items.Clear()
        For Each drC In dtC.Rows
            lregcentre.Items.Add(drC(0).ToString)

        Next
        If cn.State = ConnectionState.Open Then
            cn.Close()
        End If

        cn = New SqlConnection(CN3)
        Try
            cn.Open()
        Catch ex As Exception
            MsgBox("Error in connection. Please check the network connection or try again.")
            Exit Sub
        End Try


        Dim dtt As DataTable = New DataTable
        da = New SqlDataAdapter

        ' Returns the distinct schedule dates within the picker range, both ends included. Each
        ' date comes back as dd/mm/yyyy text (style 103) for display and yyyymmdd (style 112) for
        ' sorting newest first. Only the display text is added to ltestdate.
        da = New SqlDataAdapter("SELECT distinct convert(varchar(10),testdate,103) as testdate, convert(varchar(8),testdate,112) as sortdate from schedules where testdate>='" & Convert.ToDateTime(DateTimePicker1.Value).ToString("yyyy-MM-dd") & "' and testdate<='" & Convert.ToDateTime(DateTimePicker2.Value).ToString("yyyy-MM-dd") & "' order by sortdate desc", cn)
        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(dtt)
        If cn.State = ConnectionState.Open Then
            cn.Close()
        End If
        Dim drT As DataRow

        ltestdate.Items.Clear()
        For Each drT In dtt.Rows
            ltestdate.Items.Add(drT(0).ToString)

        Next

        'Checked List 
        Dim fieldlistdts As DataSet
        Dim fieldstable As DataTable
        ' This query is used for its columns: fieldlist receives every column name of snjq, in
        ' table order, regardless of which rows match.
        mastersql("Select * from snjq where regcentre='999'", "registration")
        fieldstable = New DataTable
        For colIndex As Integer = 0 To dsMaster.Tables(0).Columns.Count - 1
            fieldstable.Columns.Add(dsMaster.Tables(0).Columns(colIndex).ColumnName)
        Next

        For rowIndex As Integer = 0 To dsMaster.Tables(0).Rows.Count - 1
            Dim row As DataRow = Nothing
            row = fieldstable.NewRow()
            For colIndex1 As Integer = 0 To dsMaster.Tables(0).Columns.Count - 1
                row(colIndex1) = dsMaster.Tables(0).Rows(rowIndex).ItemArray(colIndex1)
            Next
            fieldstable.Rows.Add(row)
        Next


        Dim cols As DataTable
        Dim cd As DataColumn
        Dim colIndex2 As Integer = 0
        Dim rowIndex2 As Integer = 0
        Dim col As DataColumn

        cols = dsMaster.Tables(0)
        colIndex2 = 0
        rowIndex2 = 0
        fieldlist.Items.Clear()
        For Each col In cols.Columns
            colIndex2 = colIndex2 + 1
            fieldlist.Items.Add(col.ColumnName)
        Next

    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.CheckState = CheckState.Checked Then
            ' Select-all for registration centres: checks or unchecks every item to match the box.
            ' Button2_Click also reads this box and sends NULL centres when it is ticked.
            For i As Object = 0 To lregcentre.Items.Count - 1
                lregcentre.SetItemChecked(i, True)
            Next
        Else
            For i As Object = 0 To lregcentre.Items.Count - 1
                lregcentre.SetItemChecked(i, False)
            Next
        End If
    End Sub

    Private Sub lregcentre_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles lregcentre.LostFocus

    End Sub

    Private Sub lregcentre_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lregcentre.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Runs when the test-centre list gains focus, so entering this list after choosing dates and
    ''' centres refreshes it. tcs is built from the checked registration centres: A1 and B2 give
    ''' ('A1','B2',' and the three TrimEnd calls strip the trailing quote, comma and quote. Adding
    ''' the closing ') then gives ('A1','B2'). With nothing checked, tcs is ('').
    ''' </summary>
    Private Sub ltestcentre_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ltestcentre.GotFocus
        tcs = "('"
        If lregcentre.CheckedItems.Count > 0 Then
            For i As Object = 0 To lregcentre.CheckedItems.Count - 1
                tcs = tcs & lregcentre.CheckedItems(i).ToString.Substring(0, 2) & "','"
            Next
            tcs = tcs.ToString.TrimEnd("'")
            tcs = tcs.ToString.TrimEnd(",")
            tcs = tcs.ToString.TrimEnd("'")
        End If
        tcs = tcs & "')"
        ' tds is rebuilt only when a date is checked. Otherwise it keeps whatever an earlier focus
        ' event left in it, and the program reload below reads that value.
        If ltestdate.CheckedItems.Count > 0 Then
            tds = "('"

            If ltestdate.CheckedItems.Count > 0 Then
                For i As Object = 0 To ltestdate.CheckedItems.Count - 1
                    Dim testd As DateTime = DateTime.ParseExact(ltestdate.CheckedItems(i), "dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture)
                    tds = tds & testd.ToString("yyyy-MM-dd") & "','"
                Next
                tds = tds.ToString.TrimEnd("'")
                tds = tds.ToString.TrimEnd(",")
                tds = tds.ToString.TrimEnd("'")
            End If
            tds = tds & "')"
            ' The test-centre list is reloaded only when both dates and registration centres are
            ' checked. It then holds the test centres scheduled on those dates under the chosen
            ' control centres, ordered by short name.
            If tcs = "" Or tcs = "('')" Then

            Else
                LoadTableServer("Select  testcentrecode + ' '+ shortname from testcentres  where testcentrecode in (select distinct testcentrecode from schedules where testdate in " & tds & " ) and controlcentre in " & tcs & "  order by shortname asc", "testcentre", ltestcentre)
            End If
        End If

        ' ttc is built the same way from the first three characters of each checked test centre.
        ' The program list is then reloaded when tds is non-empty, listing programs scheduled on
        ' those dates at those test centres as code plus pcl, with a null pcl shown as nothing.
        If ltestcentre.CheckedItems.Count > 0 Then
            ttc = "('"
            If ltestcentre.CheckedItems.Count > 0 Then
                For i As Object = 0 To ltestcentre.CheckedItems.Count - 1
                    ttc = ttc & ltestcentre.CheckedItems(i).ToString.Substring(0, 3) & "','"
                Next
                ttc = ttc.ToString.TrimEnd("'")
                ttc = ttc.ToString.TrimEnd(",")
                ttc = ttc.ToString.TrimEnd("'")
            End If
            ttc = ttc & "')"
            If tds <> "" Then
                LoadTableServer("select programcode+' '+ isnull(pcl,'') from programs where programcode in (select distinct programcode from schedules where testdate in " & tds & " and testcentrecode in " & ttc & ")", "tprogram", lprogram)
            End If
        End If
    End Sub

    Private Sub ltestcentre_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ltestcentre.LostFocus

    End Sub

    Private Sub ltestcentre_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ltestcentre.SelectedIndexChanged

    End Sub

    Private Sub CheckBox4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox4.CheckedChanged
        If CheckBox4.CheckState = CheckState.Checked Then
            ' Select-all for test dates. Both export handlers take dates from the checked items,
            ' so this box affects the export only through the checks it sets.
            For i As Object = 0 To ltestdate.Items.Count - 1
                ltestdate.SetItemChecked(i, True)
            Next
        Else
            For i As Object = 0 To ltestdate.Items.Count - 1
                ltestdate.SetItemChecked(i, False)
            Next
        End If
    End Sub

    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        If CheckBox2.CheckState = CheckState.Checked Then
            ' Select-all for test centres. When this box is ticked, Button2_Click sends
            ' @testcentres as NULL instead of listing the checked codes.
            For i As Object = 0 To ltestcentre.Items.Count - 1
                ltestcentre.SetItemChecked(i, True)
            Next
        Else
            For i As Object = 0 To ltestcentre.Items.Count - 1
                ltestcentre.SetItemChecked(i, False)
            Next
        End If
    End Sub

    Private Sub CheckBox3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox3.CheckedChanged
        If CheckBox3.CheckState = CheckState.Checked Then
            ' Select-all for programs. When this box is ticked, Button2_Click sends @programs as
            ' NULL.
            For i As Object = 0 To lprogram.Items.Count - 1
                lprogram.SetItemChecked(i, True)
            Next
        Else
            For i As Object = 0 To lprogram.Items.Count - 1
                lprogram.SetItemChecked(i, False)
            Next
        End If

    End Sub

    Private Sub ltestdate_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ltestdate.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Second export: gathers selections the same way as the Export button but runs snjqp1. The
    ''' three select-all boxes send NULL in place of the centre and program lists, a failed fill is
    ''' reported instead of thrown, and no exportlog row is written.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        'show the output in excel
        sqlst = ""
        Dim rname As String = ""
        Dim flds As Object = ""
        For Each rname In fieldlist.CheckedItems
            flds = flds & rname.ToString & ","
        Next

        flds = flds.TrimEnd(",")
        If Trim(flds) = "" Then
            sqlst = "select * from snjq where (status like '%sel%' or status like '%cs%' ) and regnos not  in(select regno from enrollments)  "
        Else
            sqlst = "select " & flds & " from snjq where (status like '%sel%' or status like '%cs%'  )  and regnos not  in(select regno from enrollments)  "
        End If

        Dim tcens As Object = ""
        ' With CheckBox2 ticked, tcens stays empty, so @testcentres goes out as NULL whatever is
        ' checked.
        If CheckBox2.Checked = True Then
        Else
            For Each rname In ltestcentre.CheckedItems
                If Trim(tcens) = "" Then
                    tcens = rname.ToString.Substring(0, 3)
                Else
                    tcens = tcens & "," & rname.ToString.Substring(0, 3)
                End If

            Next
        End If

        Dim lc As Object = ""
        If CheckBox1.Checked = True Then
        Else
            For Each rname In lregcentre.CheckedItems
                If Trim(lc) = "" Then
                    lc = rname.ToString.Substring(0, 2)
                Else
                    lc = lc & "," & rname.ToString.Substring(0, 2)
                End If

            Next
        End If

        Dim lp As Object = ""
        If CheckBox3.Checked = True Then
        Else
            For Each rname In lprogram.CheckedItems
                If Trim(lp) = "" Then
                    lp = rname.ToString.Substring(0, 4)
                Else
                    lp = lp & "," & rname.ToString.Substring(0, 4)
                End If

            Next
        End If

        Dim ltd As Object = ""

        ' Dates have no select-all shortcut here: they come from the checked items, and none
        ' checked gives an empty string, not NULL.
        For Each rname In ltestdate.CheckedItems
            If Trim(ltd) = "" Then
                Dim d1 As DateTime = DateTime.ParseExact(rname, "dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture)
                ltd = d1.ToString("yyyy-MM-dd")
            Else
                Dim d1 As DateTime = DateTime.ParseExact(rname, "dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture)
                ltd = ltd & "," & d1.ToString("yyyy-MM-dd")
            End If

        Next

        Dim da1 As SqlDataAdapter
        Dim con As New SqlConnection(CN3)
        Dim cmd As New SqlCommand
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "snjqp1"
        cmd.CommandTimeout = 5000
        cmd.Parameters.Clear()
        ' These parameters are declared with a size of 5000 characters and are attached further
        ' down to cmd1, the command that runs.
        Dim p1 As New SqlParameter("@testdates", SqlDbType.NVarChar, 5000)
        p1.Value = ltd
        Dim p2 As New SqlParameter("@controlcentres", SqlDbType.NVarChar, 5000)
        If Replace(lc, "'", "") = "" Then
            p2.value = DBNull.Value
        Else
            p2.value = Replace(lc, "'", "")
        End If

        Dim p3 As New SqlParameter("@testcentres", SqlDbType.NVarChar, 5000)
        If Replace(tcens, ",", "") = "" Then
            p3.Value = DBNull.Value
        Else
            p3.Value = Replace(tcens, ",", "")
        End If

        Dim p4 As New SqlParameter("@programs", SqlDbType.NVarChar, 5000)
        If Replace(lp, ",", "") = "" Then
            p4.value = DBNull.Value
        Else
            p4.value = Replace(lp, ",", "")
        End If

        Dim p6 As New SqlParameter("@fields", SqlDbType.NVarChar, 5000)
        p6.value = flds

        cmd.Connection = con
        ' The connection is opened explicitly, so Fill leaves it open and it has to be closed
        ' afterwards.
        con.Open()
        Dim ds As DataSet
        ds = New DataSet
        da1 = New SqlDataAdapter(cmd)
        da1.SelectCommand = cmd
        Dim dtt As DataTable = New DataTable
        ' cmd1 repeats the procedure name and timeout of cmd and carries the five parameters; the
        ' dataset is filled through dal over this command.
        Dim cmd1 = New SqlCommand("snjqp1")
        Dim dal As SqlDataAdapter
        cmd1.CommandType = CommandType.StoredProcedure
        cmd1.CommandTimeout = cmd.CommandTimeout
        cmd1.Parameters.Clear()
        cmd1.Parameters.Add(p1)
        cmd1.Parameters.Add(p2)
        cmd1.Parameters.Add(p3)
        cmd1.Parameters.Add(p4)
        cmd1.Parameters.Add(p6)
        dal = New SqlDataAdapter(cmd1)
        cmd1.Connection = con
        Try
            dal.Fill(ds)
        Catch ex As Exception
            ' A failed Fill is caught and its text goes into dtt, and the export stops with it.
            dtt.Columns.Add("desc", System.Type.GetType("System.String"))
            dtt.Rows.Add("Error " & ex.ToString)
            con.Close()
            MsgBox("Error " & ex.Message)
            Exit Sub

        End Try

        newreg.CloseConnection(cmd1.Connection)
        Dim split As Object = 0
        ' Same split rule as the Export button: more than 65000 rows puts the first 50000 on sheet
        ' 1 and the rest on sheet 2.
        If ds.Tables(0).Rows.Count > 65000 Then
            split = 1
        End If
        Dim dt As DataTable
        dt = New DataTable
        Dim colIndex1 As Integer = 0


        For colIndex1 = 0 To ds.Tables(0).Columns.Count - 1
            dt.Columns.Add(ds.Tables(0).Columns(colIndex1).ColumnName)
        Next

        For rowIndex As Integer = 0 To ds.Tables(0).Rows.Count - 1
            Dim row As DataRow = Nothing
            row = dt.NewRow()

            For colIndex As Integer = 0 To ds.Tables(0).Columns.Count - 1
                row(colIndex) = "'" & ds.Tables(0).Rows(rowIndex).ItemArray(colIndex)
            Next

            dt.Rows.Add(row)
        Next
        con.Close()
        'Export to Excel 
        Dim xla As Excel.ApplicationClass
        xla = New Excel.ApplicationClass
        Dim xlw As Excel.Workbook = xla.Workbooks.Add()
        Dim xls As Excel.Worksheet = xlw.ActiveSheet()
        xls.Activate()
        Dim tb As DataTable
        tb = ds.Tables(0)
        Dim colIndex2 As Integer = 0
        Dim rowIndex2 As Integer = 0
        Dim col As DataColumn
        For Each col In tb.Columns
            colIndex2 = colIndex2 + 1
            xla.Cells(1, colIndex2) = col.ColumnName
            xla.Rows(1, Type.Missing).Font.Bold = True
        Next
        Dim ub As Object = 0
        If split = 1 Then
            ub = 50000
        Else
            ub = tb.Rows.Count
        End If
        For i = 0 To ub - 1
            rowIndex2 = rowIndex2 + 1
            colIndex2 = 0
            For Each col In tb.Columns
                colIndex2 = colIndex2 + 1
                xla.Cells(rowIndex2 + 1, colIndex2) = "'" & tb.Rows(i)(col.ColumnName)
            Next
        Next
        xls.Columns.AutoFit()

        If split = 1 Then
            rowIndex2 = 0
            colIndex2 = 0

            ' As in the Export button, sheet 2 is added if missing and then activated so that
            ' xla.Cells writes into it.
            If xlw.Sheets.Count < 2 Then xlw.Sheets.Add(After:=xls)
            xls = xla.Sheets(2)
            xls.Activate()
            For Each col In tb.Columns
                colIndex2 = colIndex2 + 1
                xla.Cells(1, colIndex2) = col.ColumnName
                xla.Rows(1, Type.Missing).Font.Bold = True
            Next


            For i = ub To tb.Rows.Count - 1
                rowIndex2 = rowIndex2 + 1
                colIndex2 = 0
                For Each col In tb.Columns
                    colIndex2 = colIndex2 + 1
                    xla.Cells(rowIndex2 + 1, colIndex2) = "'" & tb.Rows(i)(col.ColumnName)
                Next
            Next
            xls.Columns.AutoFit()
        End If
        Dim IsFileToExportExists As Boolean = False
        Try
            Dim oWrite As FileStream
            oWrite = File.OpenWrite(strFileName)
            oWrite.Close()
        Catch ex As Exception
            IsFileToExportExists = False
        End Try

        ' A file is written only if the dialog is confirmed; cancelling leaves the workbook
        ' unsaved in the hidden Excel instance.
        With exportmailid.SaveFileDialog1
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                strFileName = .FileName
                If File.Exists(strFileName) Then
                    File.Delete(strFileName)
                End If

                xlw.SaveAs(strFileName)
                xla.Workbooks.Open(strFileName)
                xla.Visible = True

            End If
        End With

    End Sub

    ''' <summary>
    ''' Runs when the program list gains focus. It rebuilds tcs and tds the same way as
    ''' ltestcentre_GotFocus but does not reload the test-centre list. It refreshes lprogram from
    ''' the checked test centres and the current tds, when at least one test centre is checked.
    ''' </summary>
    Private Sub lprogram_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles lprogram.GotFocus
        tcs = "('"
        If lregcentre.CheckedItems.Count > 0 Then
            For i As Object = 0 To lregcentre.CheckedItems.Count - 1
                tcs = tcs & lregcentre.CheckedItems(i).ToString.Substring(0, 2) & "','"
            Next
            tcs = tcs.ToString.TrimEnd("'")
            tcs = tcs.ToString.TrimEnd(",")
            tcs = tcs.ToString.TrimEnd("'")
        End If
        tcs = tcs & "')"
        If ltestdate.CheckedItems.Count > 0 Then
            tds = "('"

            If ltestdate.CheckedItems.Count > 0 Then
                For i As Object = 0 To ltestdate.CheckedItems.Count - 1
                    Dim testd As DateTime = DateTime.ParseExact(ltestdate.CheckedItems(i), "dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture)
                    tds = tds & testd.ToString("yyyy-MM-dd") & "','"
                Next
                tds = tds.ToString.TrimEnd("'")
                tds = tds.ToString.TrimEnd(",")
                tds = tds.ToString.TrimEnd("'")
            End If
            tds = tds & "')"
            If tcs = "" Or tcs = "('')" Then

            Else

            End If
        End If

        If ltestcentre.CheckedItems.Count > 0 Then
            ttc = "('"
            If ltestcentre.CheckedItems.Count > 0 Then
                For i As Object = 0 To ltestcentre.CheckedItems.Count - 1
                    ttc = ttc & ltestcentre.CheckedItems(i).ToString.Substring(0, 3) & "','"
                Next
                ttc = ttc.ToString.TrimEnd("'")
                ttc = ttc.ToString.TrimEnd(",")
                ttc = ttc.ToString.TrimEnd("'")
            End If
            ttc = ttc & "')"
            If tds <> "" Then
                LoadTableServer("select programcode+' '+ isnull(pcl,'') from programs where programcode in (select distinct programcode from schedules where testdate in " & tds & " and testcentrecode in " & ttc & ")", "tprogram", lprogram)
            End If
        End If
    End Sub

    Private Sub lprogram_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lprogram.SelectedIndexChanged

    End Sub
End Class
