' Lets a user pick registration centres, test dates, test centres, programs and output columns,
' runs a SQL Server stored procedure with those choices, and writes the result into a new Excel
' workbook that the user saves and opens. On load, xcentrecheck sets the rights flag from the
' security table, and the form closes when no matching row exists. Button1 then fills the field
' and test-date lists. The GotFocus and LostFocus handlers of the centre and program lists rebuild
' the quoted IN lists kept in tcs, tds and ttc, and use them to narrow the next list. Export and
' Button2 read the checked items, pass them as parameters to snjqp or snjqp1, and lay the rows out
' on one or two worksheets.
Imports MySql.Data
Imports MySql.Data.MySqlClient
Public Class sNJexportR
    Public i As Integer
    Dim sqlst As String
    Dim cc As String
    ''' <summary>
    ''' Set to False by the Load handler and to True by xcentrecheck only when the security query
    ''' returns a row; Load closes the form if it is still False afterwards.
    ''' </summary>
    Private rights
    ''' <summary>
    ''' Default target path; each export overwrites it with the name chosen in the save dialog, so
    ''' later exports start from the last chosen name.
    ''' </summary>
    Public strFileName As String = "c:\SelectedNotJoined.xls"
    ''' <summary>
    ''' Quoted SQL IN lists shared between the focus handlers: tcs holds two-character registration
    ''' centre codes, tds ISO test dates and ttc three-character test centre codes, each shaped like
    ''' ('a','b'); reset to empty only on Load.
    ''' </summary>
    Dim tcs, tds, ttc

    ''' <summary>
    ''' Runs the given query through mastersql, reads the result from dsMaster.Tables(0), and writes
    ''' it to a fresh Excel workbook with a bold header row and one sheet row per record.
    ''' </summary>
    Sub exportexcel(ByVal sqlst)
        mastersql(sqlst, "registration")
        Dim oDataTable As New DataTable
        Dim intColumn As Integer = 0
        For intColumn = 0 To dsMaster.Tables(0).Columns.Count - 1
            oDataTable.Columns.Add(dsMaster.Tables(0).Columns(intColumn).ColumnName)

        Next
        Dim rowData As System.Data.DataRow = Nothing
        For introw = 0 To dsMaster.Tables(0).Rows.Count - 1
            rowData = Nothing
            rowData = oDataTable.NewRow
            For intColumn = 0 To dsMaster.Tables(0).Columns.Count - 1
                rowData(intColumn) = "'" & dsMaster.Tables(0).Rows(introw).ItemArray(intColumn)
            Next
            oDataTable.Rows.Add(rowData)
        Next

        ' A new Excel instance is started for every export; the workbook stays open in it, and the
        ' instance is made visible only if the user saves.
        Dim m_xlApp As New Microsoft.Office.Interop.Excel.ApplicationClass
        Dim m_xlBook As Microsoft.Office.Interop.Excel.Workbook = m_xlApp.Workbooks.Add()
        Dim m_xlSheet As Microsoft.Office.Interop.Excel.Worksheet = CType(m_xlBook.ActiveSheet, Microsoft.Office.Interop.Excel.Worksheet)
        Dim oColumn As DataColumn
        Dim oRow As DataRow
        Dim intRows As Integer
        Dim intcolumns As Integer
        Dim dtTemp As DataTable = dsMaster.Tables(0)
        intcolumns = 0
        intRows = 0
        '-----------------------------writing headers for the fields in the dataset -----
        For Each oColumn In dtTemp.Columns
            intcolumns = intcolumns + 1
            ' Application.Cells and Rows address the active sheet, which here is the only sheet of
            ' the new workbook, so headers land in row 1 of that sheet.
            m_xlApp.Cells(1, intcolumns) = oColumn.ColumnName
            m_xlApp.Rows(1, System.Reflection.Missing.Value).Font.Bold = True

        Next
        '-------------------------Writing records in to the rows
        For Each oRow In dtTemp.Rows
            intRows += 1
            intcolumns = 0
            For Each oColumn In dtTemp.Columns
                intcolumns = intcolumns + 1

                ' Data starts in sheet row 2, below the header; the leading apostrophe makes Excel
                ' store each value as text, so codes such as 007 keep their leading zeros and
                ' dates are not reinterpreted.
                m_xlApp.Cells(intRows + 1, intcolumns) = "'" & oRow(oColumn.ColumnName)
            Next
        Next

        m_xlSheet.Columns.AutoFit()

        Dim notOpened As Boolean = False
        Try
            Dim strm1 As System.IO.FileStream
            strm1 = System.IO.File.OpenWrite(strFileName)
            strm1.Close()
        Catch ex2 As Exception
            notOpened = False
        End Try

        ' The dialog belongs to the exportmailid form; if the user cancels, nothing is saved and
        ' the workbook stays in the hidden Excel instance.
        With exportmailid.SaveFileDialog1
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then

                ' use FileName property here
                strFileName = .FileName

                'If file exists, try to delete it
                If System.IO.File.Exists(strFileName) Then
                    ' An existing file is deleted first so that SaveAs can write to the name
                    ' without Excel asking whether to overwrite it.
                    System.IO.File.Delete(strFileName)
                End If
                m_xlBook.SaveAs(strFileName)
                ' Opens the saved file in the same Excel instance and then shows that instance so
                ' the user sees the result.
                m_xlApp.Workbooks.Open(strFileName)
                m_xlApp.Visible = True
            End If
        End With

    End Sub
    ''' <summary>
    ''' Fills lregcentre with the registration centres this user may export and sets rights to True
    ''' when the user has an AID row in the security table. Column 2 of that row holds either "*"
    ''' for all centres or a comma-separated list of centre patterns.
    ''' </summary>
    Private Sub xcentrecheck()
        lregcentre.Items.Clear()
        ' The user id is the first five characters of Form1.regby.Text, so that text must have at
        ' least five characters or Substring throws ArgumentOutOfRangeException.
        mastersql1("Select * from security where userid='" & Replace(Form1.regby.Text.ToString.Substring(0, 5), "'", "''") & "' and rights='AID'", "scentre")
        If dsMaster1.Tables(0).Rows.Count > 0 Then
            rights = True
            ' A bare "*" grants every centre: all regaddresses rows are listed, ordered by short
            ' name, each shown as code followed by name.
            If dsMaster1.Tables(0).Rows(0)(2) = "*" Then
                Dim i, ij As Object
                mastersql("Select regcentrecode + ' ' + shortname from regaddresses order by shortname asc", "studys")
                For i = 0 To dsMaster.Tables(0).Rows.Count - 1
                    lregcentre.Items.Add(dsMaster.Tables(0).Rows(i)(0))
                    tempsql("select empcode + ' ' + sname from passpass where centres like '%" & Replace(dsMaster.Tables(0).Rows(i)(0).ToString.Substring(0, 2), "'", "''") & "%'", "leby")
                    For ij = 0 To dsMaster2.Tables(0).Rows.Count - 1

                    Next
                Next
            ElseIf dsMaster1.Tables(0).Rows(0)(2) <> "" Then

                Dim centres, c1, cc, xcentres, i, elements, codevalue, ij As Object
                centres = ""
                c1 = ""
                cc = ""
                xcentres = ""
                i = 0
                elements = ""
                codevalue = ""

                ' Normalises the list to end with exactly one comma, so every pattern, including
                ' the last, is followed by a comma. For example, "01,1*,," becomes "01,1*" after
                ' TrimEnd and then "01,1*,".
                centres = dsMaster1.Tables(0).Rows(0)(2).ToString
                centres = centres.ToString.TrimEnd(",")
                centres &= ","

                If InStr(centres, "*") > 0 Or InStr(centres, ",") > 0 Then
                    ' Turns "*" into the SQL LIKE wildcard, so a pattern such as 1* matches every
                    ' centre code that starts with 1.
                    centres = Replace(centres, "*", "%")

                    Do While InStr(centres, ",") > 0

                        ' Takes the text before the first comma as the current pattern. With
                        ' "01,1%," the first pass reads "01" and the second pass reads "1%".
                        cc = Mid(centres, 1, InStr(centres, ",") - 1)
                        mastersql("Select regcentrecode + ' ' + shortname from regaddresses  where regcentrecode like '" & Replace(cc, "'", "''") & "'", "studys")
                        For i = 0 To dsMaster.Tables(0).Rows.Count - 1
                            lregcentre.Items.Add(dsMaster.Tables(0).Rows(i)(0))
                            '-------------------------------
                            tempsql("select empcode + ' ' + sname from passpass where centres like '%" & Replace(dsMaster.Tables(0).Rows(i)(0).ToString.Substring(0, 2), "'", "''") & "%'", "leby")
                            For ij = 0 To dsMaster2.Tables(0).Rows.Count - 1

                            Next
                        Next
                        ' Removes the pattern and its comma from the front by replacing only the
                        ' first occurrence (start 1, count 1). "01,1%," becomes "1%," and then "",
                        ' which ends the loop.
                        centres = Replace(centres, Mid(centres, 1, InStr(centres, ",")), "", 1, 1)
                    Loop


                End If
            End If
        Else
        End If

    End Sub
    ''' <summary>
    ''' Checks rights before anything else; an unauthorised user sees the message and the form
    ''' closes before any list or date is set up.
    ''' </summary>
    Private Sub snjexportR_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Change_Resolution(Me, True)
        rights = False
        Call xcentrecheck()
        If rights = False Then
            MsgBox("Sorry you are not Authorised to export SNJ* Data.")
            Me.Close()
            Exit Sub
        End If
        tcs = ""
        tds = ""
        ttc = ""
        ' The test-date window defaults to the last three months, so Button1 lists the dates from
        ' three months before today up to today.
        DateTimePicker1.Value = CDate(FormatDateTime(DateAdd("m", -3, Today), DateFormat.GeneralDate))
        DateTimePicker2.Value = Today
        i = 0
    End Sub

    Private Sub Cmbreg_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)


    End Sub
    Private Sub Cmbreg_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub


    Private Sub cmbtest_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub cmbtest_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub ComboBox1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub cmbregby_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub cmbregby_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub brefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub fieldlist_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
    End Sub
    Private Sub fieldlist_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Export button: sends the checked filters to the stored procedure snjqp, writes the rows to
    ''' Excel, and logs the export. sqlst is built only as a readable record for the exportlog
    ''' insert at the end; the data itself comes from the procedure.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Export.Click

        sqlst = ""

        Dim cb As String = ""
        ' Checked field names joined with commas, e.g. "regno,name"; passed unchanged as @fields,
        ' and an empty string means no column choice was made.
        For Each item As String In fieldlist.CheckedItems
            cb = cb & item.ToString & ","
        Next
        cb = cb.TrimEnd(",")

        If Trim(cb) = "" Then
            sqlst = "select * from snjq1 where (status like '%sel%' or status like '%cs%' ) and regnos not  in(select regno from enrollments)  "
        Else
            sqlst = "select " & cb & " from snjq1 where (status like '%sel%' or status like '%cs%'  )  and regnos not  in(select regno from enrollments)  "
        End If

        'test 
        Dim ctest As String = ""
        ' Test centre items begin with a three-character code, so only that prefix is kept, e.g.
        ' "101,205".
        For Each item As String In ltestcentre.CheckedItems
            If Trim(ctest) = "" Then
                ctest = item.ToString.Substring(0, 3)
            Else
                ctest = ctest & "," & item.ToString.Substring(0, 3)
            End If

        Next


        Dim creg As String = ""
        ' Registration centre items begin with a two-character code, giving a list such as
        ' "01,02".
        For Each item As String In lregcentre.CheckedItems
            If Trim(creg) = "" Then
                creg = item.ToString.Substring(0, 2)
            Else
                creg = creg & "," & item.ToString.Substring(0, 2)
            End If
        Next
        If Trim(creg) = "" Then
            If ctest = "" Then
                Dim n As String = ""
                For Each item As String In ltestcentre.Items
                    If Trim(n) = "" Then
                        n = "'" & item.ToString.Substring(0, 3) & "'"
                    Else
                        n = n & ",'" & item.ToString.Substring(0, 3) & "'"
                    End If

                Next
            Else

                sqlst = sqlst
            End If
        Else
            If Not InStr(sqlst, "where") > 0 Then
            Else
                sqlst = sqlst & " AND " & creg
            End If
        End If
        '----- programs--------

        Dim cprogram As String = ""
        ' Program items begin with a four-character code, giving a list such as "BSC1,MCA2".
        For Each item As String In lprogram.CheckedItems
            If Trim(cprogram) = "" Then
                cprogram = item.ToString.Substring(0, 4)
            Else
                cprogram = cprogram & "," & item.ToString.Substring(0, 4)
            End If

        Next

        If Trim(cprogram) = "" Then
            sqlst = sqlst
        Else
            sqlst = sqlst & " AND " & cprogram
        End If

        ' cdate is bracketed because CDate is a Visual Basic keyword; the brackets let it serve as
        ' a variable name.
        Dim [cdate] As String = ""

        For Each item As String In ltestdate.CheckedItems

            If Trim([cdate]) = "" Then

                ' List items show dates as dd/MM/yyyy (SQL style 103 from Button1) and are
                ' converted to yyyy-MM-dd for the procedure, e.g. "05/03/2021" becomes
                ' "2021-03-05".
                [cdate] = Date.ParseExact(item, "dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture).ToString("yyyy-MM-dd")

            Else
                [cdate] = [cdate] & "," & Date.ParseExact(item, "dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture).ToString("yyyy-MM-dd")

            End If

        Next


        If Trim([cdate]) = "" Then
            sqlst = sqlst
        Else
            sqlst = sqlst & " AND " & [cdate]
        End If
        ' The order clause only affects the logged text; the row order of the export is set by the
        ' procedure.
        sqlst = sqlst & " order by testdate "

        Dim sqlconnection1 As SqlClient.SqlConnection
        Dim command As SqlClient.SqlCommand
        Dim reader As SqlClient.SqlDataReader
        Dim adapter As SqlClient.SqlDataAdapter
        ' A long command timeout (5000 seconds) lets a large export run without ADO.NET cancelling
        ' it.
        sqlconnection1 = New SqlClient.SqlConnection(CN3)
        command = New SqlClient.SqlCommand
        command.CommandType = System.Data.CommandType.StoredProcedure
        command.CommandText = "snjqp"
        command.CommandTimeout = 5000
        ' Clear our parameters.
        command.Parameters.Clear()
        Dim addParameter7 As SqlClient.SqlParameter
        addParameter7 = New SqlClient.SqlParameter("@testdates", SqlDbType.NVarChar)
        command.Parameters.Add(addParameter7)
        ' Test dates are passed as one comma-separated string; no date checked gives an empty
        ' string, not DBNull.
        addParameter7.Value = [cdate]

        Dim addParameter8 As SqlClient.SqlParameter
        addParameter8 = New SqlClient.SqlParameter("@controlcentres", SqlDbType.NVarChar)
        command.Parameters.Add(addParameter8)
        ' Control centres keep their commas, e.g. "01,02", and become DBNull when none are
        ' checked.
        If Replace(creg, "'", "") = "" Then
            addParameter8.value = DBNull.Value
        Else
            addParameter8.value = Replace(creg, "'", "")
        End If

        Dim addParameter9 As SqlClient.SqlParameter
        addParameter9 = New SqlClient.SqlParameter("@testcentres", SqlDbType.NVarChar)
        command.Parameters.Add(addParameter9)
        ' Test centres are sent with the commas removed, as fixed-width three-character codes run
        ' together: "101,205" becomes "101205". Nothing checked gives DBNull.
        If Replace(ctest, ",", "") = "" Then
            addParameter9.Value = DBNull.Value
        Else
            addParameter9.Value = Replace(ctest, ",", "")
        End If

        Dim addParameter10 As SqlClient.SqlParameter
        addParameter10 = New SqlClient.SqlParameter("@programs", SqlDbType.NVarChar)
        command.Parameters.Add(addParameter10)

        ' Programs are likewise sent as four-character codes run together, "BSC1,MCA2" becoming
        ' "BSC1MCA2", or as DBNull when none are checked.
        If Replace(cprogram, ",", "") = "" Then
            addParameter10.Value = DBNull.Value
        Else
            addParameter10.Value = Replace(cprogram, ",", "")
        End If

        Dim addParameter6 As SqlClient.SqlParameter
        addParameter6 = New SqlClient.SqlParameter("@fields", SqlDbType.NVarChar)
        command.Parameters.Add(addParameter6)
        addParameter6.Value = cb

        command.Connection = sqlconnection1
        Dim ds As New DataSet
        adapter = New SqlClient.SqlDataAdapter(command)
        adapter.SelectCommand = command 'pass it to the dataadapter's select command
        ' Fill opens the closed connection itself and closes it again; a procedure error is not
        ' caught here and propagates out of the click handler.
        adapter.Fill(ds) 'filling dataset
        sqlconnection1.Close()

        Dim rowl As New Object
        rowl = 0
        ' More than 65000 rows switches to a two-sheet layout. The first sheet then takes 50000
        ' rows and the second takes the rest.
        If ds.Tables(0).Rows.Count > 65000 Then
            rowl = 1
        End If

        Dim oDataTable As New DataTable
        Dim intColumn As Integer = 0
        For intColumn = 0 To ds.Tables(0).Columns.Count - 1
            oDataTable.Columns.Add(ds.Tables(0).Columns(intColumn).ColumnName)

        Next
        Dim rowData As System.Data.DataRow = Nothing
        For introw = 0 To ds.Tables(0).Rows.Count - 1
            rowData = Nothing
            rowData = oDataTable.NewRow
            For intColumn = 0 To ds.Tables(0).Columns.Count - 1
                rowData(intColumn) = "'" & ds.Tables(0).Rows(introw).ItemArray(intColumn)
            Next
            oDataTable.Rows.Add(rowData)
        Next


        Dim m_xlApp As New Microsoft.Office.Interop.Excel.ApplicationClass
        Dim m_xlBook As Microsoft.Office.Interop.Excel.Workbook = m_xlApp.Workbooks.Add()
        Dim m_xlSheet As Microsoft.Office.Interop.Excel.Worksheet = CType(m_xlBook.ActiveSheet, Microsoft.Office.Interop.Excel.Worksheet)
        ' Activation matters because the writes go through m_xlApp.Cells, which targets whichever
        ' sheet is active.
        m_xlSheet.Activate()
        Dim dt As DataTable = ds.Tables(0)
        Dim oColumn As DataColumn
        Dim intColumn1 As Integer
        Dim intIntColumn As Integer
        '-----------------------------writing headers for the fields in the dataset -----
        intColumn1 = 0
        intIntColumn = 0
        For Each oColumn In dt.Columns
            intColumn1 = intColumn1 + 1
            m_xlApp.Cells(1, intColumn1) = oColumn.ColumnName
            m_xlApp.Rows(1, System.Reflection.Missing.Value).Font.Bold = True
        Next
        '---------------------------end of code for the header ----------------
        '-------------------------writing records in to the rows
        Dim oRow As DataRow

        Dim noRows As New Object
        noRows = 0
        ' With 70000 rows, sheet 1 gets rows 0 to 49999 in sheet rows 2 to 50001; otherwise every
        ' row goes to sheet 1.
        If rowl = 1 Then
            noRows = 50000
        Else
            noRows = dt.Rows.Count
        End If
        ' The loop counter is the class field i, so after the export it is left at the last row
        ' index plus one.
        For i = 0 To noRows - 1
            intIntColumn = intIntColumn + 1
            intColumn1 = 0
            For Each oColumn In dt.Columns
                intColumn1 = intColumn1 + 1
                m_xlApp.Cells(intIntColumn + 1, intColumn1) = "'" & dt.Rows(i)(oColumn.ColumnName)
            Next
        Next

        m_xlSheet.Columns.AutoFit()
        ' Second sheet: it is added only if the new workbook has fewer than two sheets, then
        ' activated so Cells writes reach it, and it gets its own bold header row.
        If rowl = 1 Then
            '-------------- sheet2 
            intIntColumn = 0
            intColumn1 = 0
            ' TO CHANGE TO SECOND SHEET
            If m_xlBook.Sheets.Count < 2 Then m_xlBook.Sheets.Add(After:=m_xlSheet)
            m_xlSheet = m_xlApp.Sheets(2)
            m_xlSheet.Activate()
            '-----------------------------writing headers for the fields in the dataset -----
            For Each oColumn In dt.Columns
                intColumn1 = intColumn1 + 1
                m_xlApp.Cells(1, intColumn1) = oColumn.ColumnName
                m_xlApp.Rows(1, System.Reflection.Missing.Value).Font.Bold = True
            Next
            '---------------------------end of code for the header ----------------
            '-------------------------writing records in to the rows
            For i = noRows To dt.Rows.Count - 1
                intIntColumn = intIntColumn + 1
                intColumn1 = 0
                For Each oColumn In dt.Columns
                    intColumn1 = intColumn1 + 1
                    m_xlApp.Cells(intIntColumn + 1, intColumn1) = "'" & dt.Rows(i)(oColumn.ColumnName)
                Next
            Next
            m_xlSheet.Columns.AutoFit()

        End If

        Dim notOpened As Boolean = False
        Try
            Dim strm1 As System.IO.FileStream
            strm1 = System.IO.File.OpenWrite(strFileName)
            strm1.Close()
        Catch ex2 As Exception
            notOpened = False
        End Try
        With exportmailid.SaveFileDialog1
            ' Same save flow as exportexcel: if the user cancels, nothing is written to disk, but
            ' the log insert below still runs.
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                '' use FileName property here
                strFileName = .FileName
                ''If file exists, try to delete it
                If System.IO.File.Exists(strFileName) Then
                    System.IO.File.Delete(strFileName)
                End If
                m_xlBook.SaveAs(strFileName)
                m_xlApp.Workbooks.Open(strFileName)
                m_xlApp.Visible = True
            End If
        End With

        ' Logs the user, the readable query text and the time to the minute. Single quotes are
        ' stripped from sqlst so it fits inside the quoted SQL literal.
        tempsql("Insert into exportlog(userid,sqlcommand,edate) values('" & Replace(Form1.regby.Text, "'", "''") & "','" & Replace(sqlst, "'", "") & "','" & Convert.ToDateTime(Now).ToString("yyyy-MM-dd HH:mm") & "')", "nex")
    End Sub
    Private Sub Label7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label7.Click

    End Sub
    Private Sub cmbtdate_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub grptparameters_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grptparameters.Enter

    End Sub
    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click
        Me.Close()
    End Sub

    Private Sub fieldlist_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fieldlist.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Form background painting is delegated to formback.
    ''' </summary>
    Private Sub snjexport_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        formback(Me, e)
    End Sub

    ''' <summary>
    ''' Loads the pick lists: registration centres from f_aidcontrol, test dates from schedules
    ''' within the date-picker range, and the selectable columns of snjq1. Each connection is tested
    ''' first, and a failure shows a message and stops the method.
    ''' </summary>
    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        tcs = ""
        Dim conn As New SqlClient.SqlConnection(CN3)
        Try
            conn.Open()
        Catch ex As Exception
            MsgBox("Error in connection. Please check the network connection or try again.")
            Exit Sub
        End Try
        Dim dtable As New DataTable
        Dim dadapter As New SqlClient.SqlDataAdapter
        Dim stat As Object
        ' The user id passed to f_aidcontrol is the part of regby before the first "-", e.g.
        ' "A1234" from "A1234-Smith".
        stat = Form1.regby.Text.ToString.Split("-")
        dadapter = New SqlClient.SqlDataAdapter("SELECT * FROM f_aidcontrol(@userid) ", conn)
        dadapter.SelectCommand.CommandType = CommandType.Text
        dadapter.SelectCommand.Parameters.AddWithValue("@userid", stat(0))
        Try
            dadapter.Fill(dtable)
        Finally
            conn.Close()
        End Try
        ' Replaces the centre list that xcentrecheck built on load with the rows returned by
        ' f_aidcontrol.
        lregcentre.Items.Clear()
        Dim dr As DataRow
        For Each dr In dtable.Rows
            lregcentre.Items.Add(dr(0).ToString)
        Next

        conn = New SqlClient.SqlConnection(CN3)
        Try
            conn.Open()
        Catch ex As Exception
            MsgBox("Error in connection. Please check the network connection or try again.")
            Exit Sub
        End Try
        Dim dtable1 As New DataTable
        Dim dadapter1 As New SqlClient.SqlDataAdapter
        ' Dates are shown in style 103 (dd/mm/yyyy) but sorted by the style 112 string yyyymmdd,
        ' because the dd/mm/yyyy text would not sort chronologically; the newest date comes first.
        dadapter1 = New SqlClient.SqlDataAdapter("SELECT distinct convert(varchar(10),testdate,103) as testdate, convert(varchar(8),testdate,112) as sortdate from schedules where testdate>='" & Convert.ToDateTime(DateTimePicker1.Value).ToString("yyyy-MM-dd") & "' and testdate<='" & Convert.ToDateTime(DateTimePicker2.Value).ToString("yyyy-MM-dd") & "' order by sortdate desc", conn)
        dadapter1.SelectCommand.CommandType = CommandType.Text
        Try
            dadapter1.Fill(dtable1)
        Finally
            conn.Close()
        End Try
        ltestdate.Items.Clear()
        Dim dr1 As DataRow
        For Each dr1 In dtable1.Rows
            ltestdate.Items.Add(dr1(0).ToString)
        Next

        ' This query is used only to learn the column names of snjq1, which become the choices in
        ' fieldlist.
        mastersql("Select * from snjq1 where regcentre='999'", "registration")

        Dim oDataTable As New DataTable
        Dim intColumn As Integer = 0
        For intColumn = 0 To dsMaster.Tables(0).Columns.Count - 1
            oDataTable.Columns.Add(dsMaster.Tables(0).Columns(intColumn).ColumnName)

        Next
        Dim rowData As System.Data.DataRow = Nothing
        For introw = 0 To dsMaster.Tables(0).Rows.Count - 1
            rowData = Nothing
            rowData = oDataTable.NewRow
            For intColumn = 0 To dsMaster.Tables(0).Columns.Count - 1
                rowData(intColumn) = dsMaster.Tables(0).Rows(introw).ItemArray(intColumn)
            Next
            oDataTable.Rows.Add(rowData)
        Next

        Dim oColumn As DataColumn
        Dim intColumn1 As Integer
        Dim intIntColumn As Integer
        '-----------------------------writing headers for the fields in the dataset -----
        Dim dt As DataTable = dsMaster.Tables(0)
        intColumn1 = 0
        intIntColumn = 0
        fieldlist.Items.Clear()
        For Each oColumn In dt.Columns
            intColumn1 = intColumn1 + 1
            fieldlist.Items.Add(oColumn.ColumnName)
        Next

    End Sub

    ''' <summary>
    ''' Select-all box: checks or unchecks every registration centre.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        Dim i As Object
        If CheckBox1.CheckState = CheckState.Checked Then
            For i = 0 To Me.lregcentre.Items.Count - 1
                lregcentre.SetItemChecked(i, True)
            Next
        Else
            For i = 0 To Me.lregcentre.Items.Count - 1
                lregcentre.SetItemChecked(i, False)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds tcs from the checked registration centres. With 01 and 02 checked it grows to
    ''' "('01','02','"; the three trims remove the trailing quote, comma and quote, giving
    ''' "('01','02", and the closing "')" makes "('01','02')". With nothing checked it becomes
    ''' "('')".
    ''' </summary>
    Private Sub lregcentre_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles lregcentre.LostFocus
        tcs = "('"
        Dim i As Object
        If lregcentre.CheckedItems.Count > 0 Then
            For i = 0 To lregcentre.CheckedItems.Count - 1
                tcs &= Replace(lregcentre.CheckedItems(i).ToString.Substring(0, 2), "'", "''") & "','"
            Next
            tcs = tcs.ToString.TrimEnd("'")
            tcs = tcs.ToString.TrimEnd(",")
            tcs = tcs.ToString.TrimEnd("'")
        End If
        tcs &= "')"

    End Sub

    Private Sub lregcentre_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lregcentre.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' When the test-centre list gets focus, it is reloaded with the centres scheduled on the
    ''' checked dates under the checked control centres. Programs are then refreshed from the
    ''' checked test centres.
    ''' </summary>
    Private Sub ltestcentre_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ltestcentre.GotFocus
        tcs = "('"
        Dim i As Object
        If lregcentre.CheckedItems.Count > 0 Then
            For i = 0 To lregcentre.CheckedItems.Count - 1
                tcs &= Replace(lregcentre.CheckedItems(i).ToString.Substring(0, 2), "'", "''") & "','"
            Next
            tcs = tcs.ToString.TrimEnd("'")
            tcs = tcs.ToString.TrimEnd(",")
            tcs = tcs.ToString.TrimEnd("'")
        End If
        tcs &= "')"

        ' tds follows the same trimming pattern as tcs, with ISO dates, e.g.
        ' "('2021-03-05','2021-03-12')"; if no date is checked, tds keeps its earlier value.
        If ltestdate.CheckedItems.Count > 0 Then
            tds = "('"
            If ltestdate.CheckedItems.Count > 0 Then
                For i = 0 To ltestdate.CheckedItems.Count - 1
                    tds &= Date.ParseExact(CStr(ltestdate.CheckedItems(i)), "dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture).ToString("yyyy-MM-dd") & "','"
                Next
                tds = tds.ToString.TrimEnd("'")
                tds = tds.ToString.TrimEnd(",")
                tds = tds.ToString.TrimEnd("'")
            End If
            tds &= "')"

            If tcs = "" Or tcs = "('')" Then

            Else
                ' The list is reloaded only when at least one registration centre is checked,
                ' because an empty tcs is "('')".
                LoadTableServer("Select  testcentrecode + ' '+ shortname from testcentres  where testcentrecode in (select distinct testcentrecode from schedules where testdate in " & tds & " ) and controlcentre in " & tcs & "  order by shortname asc", "testcentre", ltestcentre)
            End If
        Else

        End If


        ' ttc is built the same way from the three-character test centre codes and is needed for
        ' the program query.
        If ltestcentre.CheckedItems.Count > 0 Then
            ttc = "('"
            If ltestcentre.CheckedItems.Count > 0 Then
                For i = 0 To ltestcentre.CheckedItems.Count - 1
                    ttc &= Replace(ltestcentre.CheckedItems(i).ToString.Substring(0, 3), "'", "''") & "','"
                Next
                ttc = ttc.ToString.TrimEnd("'")
                ttc = ttc.ToString.TrimEnd(",")
                ttc = ttc.ToString.TrimEnd("'")
            End If
            ttc &= "')"
            ' Because tds is reset only on load, it may hold a list built by an earlier focus
            ' event when no date is checked now.
            If tds <> "" Then
                LoadTableServer("select programcode+' '+ isnull(pcl,'') from programs where programcode in (select distinct programcode from schedules where testdate in " & tds & " and testcentrecode in " & ttc & ")", "tprogram", lprogram)
            Else
            End If
        Else

        End If

    End Sub

    Private Sub ltestcentre_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ltestcentre.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Select-all box for test dates.
    ''' </summary>
    Private Sub CheckBox4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox4.CheckedChanged
        Dim i As Object
        If CheckBox4.CheckState = CheckState.Checked Then
            For i = 0 To Me.ltestdate.Items.Count - 1
                ltestdate.SetItemChecked(i, True)
            Next
        Else
            For i = 0 To Me.ltestdate.Items.Count - 1
                ltestdate.SetItemChecked(i, False)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Select-all box for test centres. Button2 also reads this box and sends no test-centre filter
    ''' when it is checked.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        Dim i As Object
        If CheckBox2.CheckState = CheckState.Checked Then
            For i = 0 To Me.ltestcentre.Items.Count - 1
                ltestcentre.SetItemChecked(i, True)
            Next
        Else
            For i = 0 To Me.ltestcentre.Items.Count - 1
                ltestcentre.SetItemChecked(i, False)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Select-all box for programs. Button2 reads it and sends no program filter when it is
    ''' checked.
    ''' </summary>
    Private Sub CheckBox3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox3.CheckedChanged
        Dim i As Object
        If CheckBox3.CheckState = CheckState.Checked Then
            For i = 0 To Me.lprogram.Items.Count - 1
                lprogram.SetItemChecked(i, True)
            Next
        Else
            For i = 0 To Me.lprogram.Items.Count - 1
                lprogram.SetItemChecked(i, False)
            Next
        End If
    End Sub

    Private Sub ltestdate_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ltestdate.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Second export path through snjqp1. When a select-all box is checked, that filter is left
    ''' empty, so the parameter is DBNull instead of a list of every code. A procedure error is
    ''' shown in a message box instead of being thrown, and this path writes no exportlog entry.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        sqlst = ""
        Dim cb As String = ""
        For Each item As String In fieldlist.CheckedItems
            cb = cb & item.ToString & ","
        Next
        cb = cb.TrimEnd(",")

        If Trim(cb) = "" Then
            sqlst = "select * from snjq where (status like '%sel%' or status like '%cs%' ) and regnos not  in(select regno from enrollments)  "
        Else
            sqlst = "select " & cb & " from snjq where (status like '%sel%' or status like '%cs%'  )  and regnos not  in(select regno from enrollments)  "
        End If

        'test 
        Dim ctest As String = ""
        ' A checked select-all box skips building ctest, leaving it empty so @testcentres becomes
        ' DBNull.
        If CheckBox2.Checked = True Then
        Else
            For Each item As String In ltestcentre.CheckedItems
                If Trim(ctest) = "" Then
                    ctest = item.ToString.Substring(0, 3)
                Else
                    ctest = ctest & "," & item.ToString.Substring(0, 3)
                End If

            Next
        End If

        Dim creg As String = ""
        If CheckBox1.Checked = True Then
        Else
            For Each item As String In lregcentre.CheckedItems
                If Trim(creg) = "" Then
                    creg = item.ToString.Substring(0, 2)
                Else
                    creg = creg & "," & item.ToString.Substring(0, 2)
                End If
            Next
        End If

        '----- programs--------

        Dim cprogram As String = ""
        If CheckBox3.Checked = True Then
        Else
            For Each item As String In lprogram.CheckedItems
                If Trim(cprogram) = "" Then
                    cprogram = item.ToString.Substring(0, 4)
                Else
                    cprogram = cprogram & "," & item.ToString.Substring(0, 4)
                End If

            Next
        End If

        Dim [cdate] As String = ""

        For Each item As String In ltestdate.CheckedItems

            If Trim([cdate]) = "" Then

                [cdate] = Date.ParseExact(item, "dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture).ToString("yyyy-MM-dd")

            Else
                [cdate] = [cdate] & "," & Date.ParseExact(item, "dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture).ToString("yyyy-MM-dd")

            End If

        Next

        Dim sqlconnection1 As SqlClient.SqlConnection
        Dim command As SqlClient.SqlCommand
        Dim reader As SqlClient.SqlDataReader
        Dim adapter As SqlClient.SqlDataAdapter
        sqlconnection1 = New SqlClient.SqlConnection(CN3)
        command = New SqlClient.SqlCommand
        command.CommandType = System.Data.CommandType.StoredProcedure
        command.CommandText = "snjqp1"
        command.CommandTimeout = 5000
        ' Clear our parameters.
        command.Parameters.Clear()
        Dim addParameter7 As SqlClient.SqlParameter
        ' Parameters here get an explicit size of 5000 characters, so longer lists are cut to that
        ' length when sent.
        addParameter7 = New SqlClient.SqlParameter("@testdates", SqlDbType.NVarChar, 5000)
        addParameter7.Value = [cdate]

        Dim addParameter8 As SqlClient.SqlParameter
        addParameter8 = New SqlClient.SqlParameter("@controlcentres", SqlDbType.NVarChar, 5000)
        If Replace(creg, "'", "") = "" Then
            addParameter8.value = DBNull.Value
        Else
            addParameter8.value = Replace(creg, "'", "")
        End If

        Dim addParameter9 As SqlClient.SqlParameter
        addParameter9 = New SqlClient.SqlParameter("@testcentres", SqlDbType.NVarChar, 5000)
        If Replace(ctest, ",", "") = "" Then
            addParameter9.Value = DBNull.Value
        Else
            addParameter9.Value = Replace(ctest, ",", "")
        End If

        Dim addParameter10 As SqlClient.SqlParameter
        addParameter10 = New SqlClient.SqlParameter("@programs", SqlDbType.NVarChar, 5000)
        If Replace(cprogram, ",", "") = "" Then
            addParameter10.Value = DBNull.Value
        Else
            addParameter10.Value = Replace(cprogram, ",", "")
        End If
        Dim addParameter6 As SqlClient.SqlParameter
        addParameter6 = New SqlClient.SqlParameter("@fields", SqlDbType.NVarChar, 5000)
        addParameter6.Value = cb
        command.Connection = sqlconnection1
        ' The connection is opened explicitly, so Fill leaves it open, and newreg.CloseConnection
        ' is called after the fill.
        sqlconnection1.Open()
        Dim ds As New DataSet
        Dim adp As New SqlClient.SqlDataAdapter(command)
        adp.SelectCommand = command 'pass it to the dataadapter's select command

        ' The parameters are attached only to command2, the command that is actually filled.
        Dim command2 As New SqlClient.SqlCommand("snjqp1")
        Dim dt2 As New DataTable

        command2.CommandType = System.Data.CommandType.StoredProcedure
        command2.CommandTimeout = command.CommandTimeout
        command2.Parameters.Clear()
        command2.Parameters.Add(addParameter7)
        command2.Parameters.Add(addParameter8)
        command2.Parameters.Add(addParameter9)
        command2.Parameters.Add(addParameter10)
        command2.Parameters.Add(addParameter6)

        Dim adp2 As New SqlClient.SqlDataAdapter(command2)
        command2.Connection = sqlconnection1
        ' On failure, the exception text goes into a one-row table, and the check below shows it
        ' and leaves the handler before any Excel work starts.
        Try
            adp2.Fill(ds)
        Catch ex As Exception
            dt2.Columns.Add("desc", Type.GetType("System.String"))
            dt2.Rows.Add("Error " & ex.ToString)

        End Try
        newreg.CloseConnection(command2.Connection)
        If dt2.Rows.Count > 0 Then
            MsgBox(dt2.Rows(0)(0).ToString)
            Exit Sub
        End If
        Dim rowl As New Object
        rowl = 0
        ' Same split as the Export path: more than 65000 rows puts the first 50000 on sheet 1 and
        ' the rest on sheet 2.
        If ds.Tables(0).Rows.Count > 65000 Then
            rowl = 1
        End If

        Dim oDataTable As New DataTable
        Dim intColumn As Integer = 0
        For intColumn = 0 To ds.Tables(0).Columns.Count - 1
            oDataTable.Columns.Add(ds.Tables(0).Columns(intColumn).ColumnName)

        Next
        Dim rowData As System.Data.DataRow = Nothing
        For introw = 0 To ds.Tables(0).Rows.Count - 1
            rowData = Nothing
            rowData = oDataTable.NewRow
            For intColumn = 0 To ds.Tables(0).Columns.Count - 1
                rowData(intColumn) = "'" & ds.Tables(0).Rows(introw).ItemArray(intColumn)
            Next
            oDataTable.Rows.Add(rowData)
        Next


        Dim m_xlApp As New Microsoft.Office.Interop.Excel.ApplicationClass
        Dim m_xlBook As Microsoft.Office.Interop.Excel.Workbook = m_xlApp.Workbooks.Add()
        Dim m_xlSheet As Microsoft.Office.Interop.Excel.Worksheet = CType(m_xlBook.ActiveSheet, Microsoft.Office.Interop.Excel.Worksheet)
        m_xlSheet.Activate()
        Dim d As DataTable = ds.Tables(0)
        Dim oColumn As DataColumn
        Dim intColumn1 As Integer
        Dim intIntColumn As Integer
        '-----------------------------writing headers for the fields in the dataset -----
        intColumn1 = 0
        intIntColumn = 0
        For Each oColumn In d.Columns
            intColumn1 = intColumn1 + 1
            m_xlApp.Cells(1, intColumn1) = oColumn.ColumnName
            m_xlApp.Rows(1, System.Reflection.Missing.Value).Font.Bold = True
        Next
        '---------------------------end of code for the header ----------------
        '-------------------------writing records in to the rows
        Dim oRow As DataRow

        Dim noRows As New Object
        noRows = 0
        If rowl = 1 Then
            noRows = 50000
        Else
            noRows = d.Rows.Count
        End If
        ' Writes through the active sheet, beginning at sheet row 2, with each value prefixed by
        ' an apostrophe so Excel keeps it as text.
        For i = 0 To noRows - 1
            intIntColumn = intIntColumn + 1
            intColumn1 = 0
            For Each oColumn In d.Columns
                intColumn1 = intColumn1 + 1
                m_xlApp.Cells(intIntColumn + 1, intColumn1) = "'" & d.Rows(i)(oColumn.ColumnName)
            Next
        Next

        m_xlSheet.Columns.AutoFit()
        If rowl = 1 Then
            '-------------- sheet2 
            intIntColumn = 0
            intColumn1 = 0
            ' TO CHANGE TO SECOND SHEET
            If m_xlBook.Sheets.Count < 2 Then m_xlBook.Sheets.Add(After:=m_xlSheet)
            ' Sheets(2) is looked up through the application, meaning the active workbook, which
            ' is the one just created.
            m_xlSheet = m_xlApp.Sheets(2)
            m_xlSheet.Activate()
            '-----------------------------writing headers for the fields in the dataset -----
            For Each oColumn In d.Columns
                intColumn1 = intColumn1 + 1
                m_xlApp.Cells(1, intColumn1) = oColumn.ColumnName
                m_xlApp.Rows(1, System.Reflection.Missing.Value).Font.Bold = True
            Next
            '---------------------------end of code for the header ----------------
            '-------------------------writing records in to the rows
            For i = noRows To d.Rows.Count - 1
                intIntColumn = intIntColumn + 1
                intColumn1 = 0
                For Each oColumn In d.Columns
                    intColumn1 = intColumn1 + 1
                    m_xlApp.Cells(intIntColumn + 1, intColumn1) = "'" & d.Rows(i)(oColumn.ColumnName)
                Next
            Next
            m_xlSheet.Columns.AutoFit()

        End If

        Dim notOpened As Boolean = False
        Try
            Dim strm1 As System.IO.FileStream
            strm1 = System.IO.File.OpenWrite(strFileName)
            strm1.Close()
        Catch ex2 As Exception
            notOpened = False
        End Try
        ' Same save, delete, reopen and show sequence as the other exports; cancelling leaves the
        ' workbook unsaved in a hidden Excel instance.
        With exportmailid.SaveFileDialog1
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                '' use FileName property here
                strFileName = .FileName
                ''If file exists, try to delete it
                If System.IO.File.Exists(strFileName) Then
                    System.IO.File.Delete(strFileName)
                End If
                m_xlBook.SaveAs(strFileName)
                m_xlApp.Workbooks.Open(strFileName)
                m_xlApp.Visible = True
            End If
        End With
    End Sub

    ''' <summary>
    ''' Refreshes the program list from the checked dates and test centres when it gets focus. It
    ''' rebuilds tcs and tds as the test-centre handler does but does not reload the test centres.
    ''' </summary>
    Private Sub lprogram_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles lprogram.GotFocus
        tcs = "('"
        Dim i As Object
        If lregcentre.CheckedItems.Count > 0 Then
            For i = 0 To lregcentre.CheckedItems.Count - 1
                tcs &= Replace(lregcentre.CheckedItems(i).ToString.Substring(0, 2), "'", "''") & "','"
            Next
            tcs = tcs.ToString.TrimEnd("'")
            tcs = tcs.ToString.TrimEnd(",")
            tcs = tcs.ToString.TrimEnd("'")
        End If
        tcs &= "')"

        If ltestdate.CheckedItems.Count > 0 Then
            tds = "('"
            If ltestdate.CheckedItems.Count > 0 Then
                For i = 0 To ltestdate.CheckedItems.Count - 1
                    tds &= Date.ParseExact(CStr(ltestdate.CheckedItems(i)), "dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture).ToString("yyyy-MM-dd") & "','"
                Next
                tds = tds.ToString.TrimEnd("'")
                tds = tds.ToString.TrimEnd(",")
                tds = tds.ToString.TrimEnd("'")
            End If
            tds &= "')"

            If tcs = "" Or tcs = "('')" Then

            Else
            End If
        Else

        End If
        If ltestcentre.CheckedItems.Count > 0 Then
            ttc = "('"
            If ltestcentre.CheckedItems.Count > 0 Then
                For i = 0 To ltestcentre.CheckedItems.Count - 1
                    ttc &= Replace(ltestcentre.CheckedItems(i).ToString.Substring(0, 3), "'", "''") & "','"
                Next
                ttc = ttc.ToString.TrimEnd("'")
                ttc = ttc.ToString.TrimEnd(",")
                ttc = ttc.ToString.TrimEnd("'")
            End If
            ttc &= "')"
            If tds <> "" Then
                ' Lists the programs scheduled on the tds dates at the ttc centres, each shown as
                ' its code followed by pcl, or just the code when pcl is null.
                LoadTableServer("select programcode+' '+ isnull(pcl,'') from programs where programcode in (select distinct programcode from schedules where testdate in " & tds & " and testcentrecode in " & ttc & ")", "tprogram", lprogram)
            Else
            End If
        Else

        End If
    End Sub

    Private Sub lprogram_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lprogram.SelectedIndexChanged

    End Sub
End Class
