' Builds and exports a spreadsheet of candidate records, filtered by control centre, test date,
' test centre, program and chosen columns. On load the form looks up the user's XED row in
' security and closes when there is none; a button then fills the control-centre, test-date and
' field lists from the database. Focus events cascade through the lists: leaving the
' control-centre list stores an IN-list in tcs, entering the test-centre list turns checked dates
' into tds and reloads test centres, and leaving that list stores ttc and reloads programs. The
' export buttons pass the checked values to a stored procedure, write the result into a new Excel
' workbook through COM interop, and save it where the user chooses.
Imports excel = Microsoft.Office.Interop.Excel
Imports System.IO
Imports System.Data.SqlClient

Public Class NotSelected
    ''' <summary>
    ''' Form-wide counter. Load resets it to 0, and both export handlers use it as their row index
    ''' because neither declares a local i.
    ''' </summary>
    Public i As Integer
    ''' <summary>
    ''' Each export clears and rebuilds this text. Button1_Click writes it into exportlog after the
    ''' workbook is handled.
    ''' </summary>
    Dim sqlst As String
    Dim cc As String
    ''' <summary>
    ''' Untyped flag. Load sets it to False before calling xcentrecheck, which sets it to True when
    ''' a security row is found. If it is still False afterwards, Load closes the form.
    ''' </summary>
    Dim rights
    ''' <summary>
    ''' Starts as a fixed default path and is replaced by whatever name the save dialog returns. The
    ''' new value persists, so the next export's write probe opens the last saved file.
    ''' </summary>
    Public strFileName As String = "c:\SelectedNotJoined.xls"

    ''' <summary>
    ''' Runs sqlst through mastersql under the name "registration" and reads the result back from
    ''' dsMaster.Tables(0). The column names go in a bold header row and each value goes below it as
    ''' apostrophe-prefixed text.
    ''' </summary>
    Public Sub exportexcel(ByVal sqlst)

        mastersql(sqlst, "registration")
        Dim dt As DataTable
        Dim dr As DataRow


        dt = New DataTable


        For j = 0 To dsMaster.Tables(0).Columns.Count - 1
            dt.Columns.Add(dsMaster.Tables(0).Columns(j).ColumnName)

        Next
        For j = 0 To dsMaster.Tables(0).Rows.Count - 1
            dr = Nothing
            dr = dt.NewRow
            For l = 0 To dsMaster.Tables(0).Columns.Count - 1
                dr(l) = "'" & dsMaster.Tables(0).Rows(j).ItemArray(l)
            Next
            dt.Rows.Add(dr)
        Next
        Dim xlapp As excel.ApplicationClass
        Dim xlworkbook As excel.Workbook
        Dim xlworksheet As excel.Worksheet
        Dim mytable As DataTable
        mytable = dsMaster.Tables(0)
        Dim dm As DataRow
        Dim dmc As DataColumn
        Dim intRow As Integer = 0
        Dim intCol As Integer
        ' A new Excel instance starts hidden. xlapp.Cells and xlapp.Rows act on the active sheet
        ' of the active workbook, which is the one just added.
        xlapp = New excel.ApplicationClass
        xlworkbook = xlapp.Workbooks.Add()
        xlworksheet = xlworkbook.ActiveSheet
        intCol = 0
        For Each dmc In mytable.Columns
            intCol = intCol + 1
            xlapp.Cells(1, intCol) = dmc.ColumnName
            xlapp.Rows(1).Font.Bold = True
        Next
        For Each dm In mytable.Rows
            intRow = intRow + 1
            intCol = 0
            For Each dmc In mytable.Columns
                intCol = intCol + 1
                ' The +1 keeps data below the header. For example, the first data row (intRow 1)
                ' goes to sheet row 2.
                xlapp.Cells(intRow + 1, intCol) = "'" & dm(dmc.ColumnName)
            Next
        Next
        ' AutoFit runs after every cell is written, so the column widths fit the longest value as
        ' well as the header.
        xlworksheet.Columns.AutoFit()

        'Try to open file
        Dim blnFileOpen As Boolean = False
        Try

            Dim fileTemp As System.IO.FileStream = System.IO.File.OpenWrite(strFileName)
            fileTemp.Close()
        Catch ex As Exception
            blnFileOpen = False
        End Try

        ' The dialog belongs to the exportmailid form. The workbook is saved only when the user
        ' confirms a name.
        If exportmailid.SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            strFileName = exportmailid.SaveFileDialog1.FileName
            ' An existing file at the chosen path is deleted first, so SaveAs always creates a new
            ' file there.
            If System.IO.File.Exists(strFileName) Then
                System.IO.File.Delete(strFileName)
            End If
            xlworkbook.SaveAs(strFileName)

            ' The saved file is opened in the same instance, and Excel is then made visible so the
            ' user sees the result.
            xlapp.Workbooks.Open(strFileName)
            xlapp.Visible = True
        End If

    End Sub
    ''' <summary>
    ''' Fills lregcentre from the user's security row with rights 'XED'. The user id is the first
    ''' five characters of Form1.regby.Text, so that text must be at least five characters long or
    ''' Substring throws. Any matching row grants rights, whatever its scope column holds.
    ''' </summary>
    Private Sub xcentrecheck()
        'reg Centre details list
        Dim i, j, k

        lregcentre.Items.Clear()

        ' Apostrophes in the user id are doubled before being placed inside the SQL literal. The
        ' result is read back from dsMaster1.
        mastersql1("Select * from security where userid='" & Replace(Form1.regby.Text.ToString.Substring(0, 5), "'", "''") & "' and rights='XED'", "scentre")
        If dsMaster1.Tables(0).Rows.Count > 0 Then

            rights = True
            ' The third column holds the centre scope. A value of "*" loads every row of
            ' regaddresses.
            If dsMaster1.Tables(0).Rows(0).Item(2) = "*" Then
                ' Each row is one string of the form "regcentrecode shortname", sorted by short
                ' name. Later code takes the first two characters of these strings as the centre
                ' code.
                mastersql("Select regcentrecode + ' ' + shortname from regaddresses order by shortname asc", "studys")

                For i = 0 To dsMaster.Tables(0).Rows.Count - 1
                    lregcentre.Items.Add(dsMaster.Tables(0).Rows(i).Item(0))
                    tempsql("select empcode + ' ' + sname from passpass where centres like '%" & Replace(dsMaster.Tables(0).Rows(i).Item(0).ToString.Substring(0, 2), "'", "''") & "%'", "leby")
                    For j = 0 To dsMaster2.Tables(0).Rows.Count - 1

                    Next

                Next
            ElseIf dsMaster1.Tables(0).Rows(0).Item(2) <> "" Then
                Dim sql, codes, code, query, query1 As String
                codes = ""
                code = ""
                sql = ""
                ' A scope other than "*" is a comma-separated list of code patterns.
                query = dsMaster1.Tables(0).Rows(0).Item(2).ToString
                Dim chars As Char() = New Char(0) {","}
                ' All trailing commas are trimmed and exactly one is appended, so every pattern,
                ' including the last, ends in a comma. For example, "A*,B1,," becomes "A*,B1" and
                ' then "A*,B1,".
                query = query.TrimEnd(chars)
                query = query & ","
                If InStr(query, "*") > 0 Or InStr(query, ",") > 0 Then
                    ' In the scope text "*" is the wildcard, and it is turned into SQL's % so it
                    ' can be used with LIKE. For example, "A*" becomes "A%".
                    query = Replace(query, "*", "%")
                    While InStr(query, ",") > 0
                        ' Takes the text before the first comma as the current pattern.
                        code = Mid(query, 1, InStr(query, ",") - 1)
                        mastersql("Select regcentrecode + ' ' + shortname from regaddresses  where regcentrecode like '" & Replace(code, "'", "''") & "'", "studys")

                        For j = 0 To dsMaster.Tables(0).Rows.Count - 1
                            tempsql("select empcode + ' ' + sname from passpass where centres like '%" & Replace(dsMaster.Tables(0).Rows(j).Item(0).ToString.Substring(0, 2), "'", "''") & "%'", "leby")
                            For k = 0 To dsMaster2.Tables(0).Rows.Count - 1
                            Next
                        Next


                        ' Removes one occurrence of the leading segment together with its comma,
                        ' starting from position 1. For example, "A%,B1," becomes "B1," and then
                        ' "", at which point no comma is left and the loop ends.
                        query = Replace(query, Mid(query, 1, InStr(query, ",")), "", 1, 1)
                    End While

                End If
            End If
        Else

        End If
    End Sub
    ''' <summary>
    ''' The rights check runs before any list is filled, so an unauthorised user sees only the
    ''' message and the form closes.
    ''' </summary>
    Private Sub NotSelected_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        Change_Resolution(Me, True)
        rights = False
        xcentrecheck()
        If rights = False Then
            MsgBox("Sorry you are not Authorised to export SNJ Data.")
            Me.Close()
            Exit Sub
        End If
        ' These three fields hold the IN-lists that pass between the focus handlers. Clearing them
        ' means no earlier selection carries into a new session of the form.
        tcs = ""
        tds = ""
        ttc = ""


        ' The date range defaults to three months back from today. DateAdd clamps to the end of a
        ' shorter month, so a day 31 maps to the last day of the earlier month.
        DateTimePicker1.Value = FormatDateTime(DateAdd("m", -3, Today), DateFormat.GeneralDate)



        DateTimePicker2.Value = Today
        i = 0


    End Sub

    Private Sub Cmbreg_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Cmbreg_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub cmbtest_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub cmbtest_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub ComboBox1_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub cmbregby_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs)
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
    ''' Handles the Export button. The checked list items become the parameters of stored procedure
    ''' nsqp, and its result set is written to a new workbook.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Export.Click
        sqlst = ""
        Dim fieldnames
        fieldnames = ""
        ' The checked column names are joined with commas and the trailing comma is trimmed. For
        ' example, checking "regnos" and "status" gives "regnos,status", which is sent as @fields.
        For Each field In fieldlist.CheckedItems
            fieldnames = fieldnames & field.ToString & ","
        Next
        fieldnames = fieldnames.TrimEnd(",")
        ' This SELECT text is not run here. The data comes from the stored procedure, and this
        ' text ends up in exportlog.
        If Trim(fieldnames) = "" Then
            sqlst = "select * from snjq where (status like '%sel%' or status like '%cs%' ) and regnos not  in(select regno from enrollments)  "
        Else
            sqlst = "select " & fieldnames & " from snjq where (status like '%sel%' or status like '%cs%'  )  and regnos not  in(select regno from enrollments)  "
        End If
        Dim cc As Object = ""

        ' Takes the first three characters of each checked test-centre item. For example, "A01
        ' North" and "B02 South" give "A01,B02".
        For Each c In ltestcentre.CheckedItems
            If Trim(cc) = "" Then
                cc = c.ToString.Substring(0, 3)
            Else
                cc = cc & "," & c.ToString.Substring(0, 3)
            End If
        Next

        Dim ccccc As Object = ""
        ' Control-centre codes are the first two characters of each lregcentre item, joined with
        ' commas.
        For Each c In lregcentre.CheckedItems

            If Trim(ccccc) = "" Then
                ccccc = c.ToString.Substring(0, 2)
            Else
                ccccc = ccccc & "," & c.ToString.Substring(0, 2)
            End If
        Next
        If Trim(ccccc) = "" Then
            If cc = "" Then
                Dim code As Object = ""
                For Each f In ltestcentre.Items
                    If Trim(code) = "" Then
                        code = code & "'" & f.ToString.Substring(0, 3) & "'"
                    Else
                        code = code & ",'" & f.ToString.Substring(0, 3) & "'"

                    End If

                Next

            Else

                sqlst = sqlst
            End If
        Else
            If InStr(sqlst, "where") <= 0 Then

            Else
                sqlst = sqlst & " AND " & ccccc
            End If
        End If
        Dim progs As Object = ""
        ' Program codes are the first four characters of each checked lprogram item.
        For Each c In lprogram.CheckedItems
            If Trim(progs) = "" Then
                progs = c.ToString.Substring(0, 4)
            Else
                progs = progs & "," & c.ToString.Substring(0, 4)
            End If
        Next

        If Trim(progs) = "" Then
            sqlst = sqlst
        Else
            sqlst = sqlst & " AND " & progs
        End If



        Dim dates As Object = ""
        ' Checked dates are shown as dd/MM/yyyy and are re-emitted as yyyy-MM-dd, separated by
        ' commas. ParseExact throws if an item is not in exactly that form.
        For Each h In ltestdate.CheckedItems
            If Trim(dates) = "" Then
                Dim t As Date = Date.ParseExact(h, "dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture)
                dates = t.ToString("yyyy-MM-dd")
            Else
                Dim t As Date = Date.ParseExact(h, "dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture)
                dates = dates & "," & t.ToString("yyyy-MM-dd")
            End If
        Next
        If Trim(dates) = "" Then
            sqlst = sqlst
        Else
            sqlst = sqlst & " AND " & dates
        End If

        sqlst = sqlst & " order by testdate "
        Dim con As SqlConnection
        Dim cm As SqlCommand
        Dim par, par1, par2, par3, par4
        con = New SqlConnection(m1.CN3)
        cm = New SqlCommand
        cm.CommandType = CommandType.StoredProcedure
        cm.CommandText = "nsqp"
        ' CommandTimeout is in seconds. This setting allows the procedure to run far longer than
        ' the default of 30.
        cm.CommandTimeout = 5000
        cm.Parameters.Clear()
        par = New SqlParameter("@testdates", SqlDbType.NVarChar)
        cm.Parameters.Add(par)
        ' The dates string is sent with its commas, and as an empty string rather than DBNull when
        ' no date is checked.
        par.Value = dates

        par1 = New SqlParameter("@controlcentres", SqlDbType.NVarChar)
        cm.Parameters.Add(par1)
        ' For control centres only apostrophes are removed, so the commas stay. For example,
        ' "AB,CD" is sent unchanged.
        If Replace(ccccc, "'", "") = "" Then
            par1.value = DBNull.Value

        Else
            par1.value = Replace(ccccc, "'", "")

        End If

        par2 = New SqlParameter("@testcentres", SqlDbType.NVarChar)
        cm.Parameters.Add(par2)
        ' For test centres the commas are removed, so the procedure receives fixed-width
        ' three-character codes run together. For example, "A01,B02" becomes "A01B02". No
        ' selection is sent as DBNull.
        If Replace(cc, ",", "") = "" Then

            par2.Value = DBNull.Value

        Else
            par2.Value = Replace(cc, ",", "")
        End If


        par3 = New SqlParameter("@programs", SqlDbType.NVarChar)
        cm.Parameters.Add(par3)
        ' Program codes are joined the same way but are four characters wide. For example,
        ' "P001,P002" becomes "P001P002".
        If Replace(progs, ",", "") = "" Then

            par3.Value = DBNull.Value

        Else
            par3.Value = Replace(progs, ",", "")
        End If

        par4 = New SqlParameter("@fields", SqlDbType.NVarChar)
        cm.Parameters.Add(par4)
        par4.Value = fieldnames

        cm.Connection = con

        Dim da

        Dim ds As DataSet
        ds = New DataSet
        da = New SqlDataAdapter(cm)
        da.SelectCommand = cm
        ' Fill opens the closed connection itself and closes it again afterwards. The Close call
        ' that follows leaves it closed.
        da.Fill(ds)
        con.Close()


        Dim pind As Object = 0
        ' Large results are split across two sheets. More than 65000 rows sets pind, and the first
        ' sheet then stops at 50000 rows.
        If ds.Tables(0).Rows.Count > 65000 Then
            pind = 1
        End If
        Dim dt As DataTable
        Dim dr As DataRow
        Dim dc As DataColumn


        dt = New DataTable


        For j = 0 To ds.Tables(0).Columns.Count - 1
            dt.Columns.Add(ds.Tables(0).Columns(j).ColumnName)

        Next
        For j = 0 To ds.Tables(0).Rows.Count - 1
            dr = Nothing
            dr = dt.NewRow
            For l = 0 To ds.Tables(0).Columns.Count - 1
                dr(l) = "'" & ds.Tables(0).Rows(j).ItemArray(l)
            Next
            dt.Rows.Add(dr)
        Next

        Dim xlapp As excel.ApplicationClass
        Dim xlworkbook As excel.Workbook
        Dim xlworksheet As excel.Worksheet


        ' The instance stays hidden while it is filled. It is shown only after a successful save.
        xlapp = New excel.ApplicationClass
        xlworkbook = xlapp.Workbooks.Add()
        xlworksheet = xlworkbook.ActiveSheet
        ' The sheet is activated because every write below goes through xlapp.Cells, which targets
        ' the active sheet.
        xlworksheet.Activate()
        Dim rnumber As Integer
        Dim mytable As DataTable

        mytable = ds.Tables(0)
        Dim intCol As Integer

        intCol = 0
        rnumber = 0

        For Each dc In mytable.Columns
            intCol = intCol + 1
            xlapp.Cells(1, intCol) = dc.ColumnName
            xlapp.Rows(1).Font.Bold = True
        Next

        ' For example, 70000 rows gives ntrows 50000: rows 0–49999 go to sheet 1 and the remaining
        ' 20000 go to sheet 2. With 65000 rows or fewer, all rows go to sheet 1.
        Dim ntrows As Object = 0
        If pind = 1 Then
            ntrows = 50000
        Else
            ntrows = mytable.Rows.Count
        End If


        ' This loop writes one cell per COM call. Its run time therefore grows with rows ×
        ' columns.
        For i = 0 To ntrows - 1
            rnumber = rnumber + 1
            intCol = 0
            For Each dc In mytable.Columns
                intCol = intCol + 1
                xlapp.Cells(rnumber + 1, intCol) = "'" & mytable.Rows(i).Item(dc.ColumnName)


            Next

        Next

        xlworksheet.Columns.AutoFit()
        If pind = 1 Then
            rnumber = 0
            intCol = 0

            ' A sheet is added only when the workbook has fewer than two, since the number of
            ' sheets in a new workbook depends on Excel's settings.
            If xlworkbook.Sheets.Count < 2 Then xlworkbook.Sheets.Add(After:=xlworksheet)
            ' xlapp.Sheets refers to the active workbook, which is the one created above.
            xlworksheet = xlapp.Sheets(2)
            ' Activation is required here. Without it, xlapp.Cells would keep writing into the
            ' first sheet.
            xlworksheet.Activate()

            For Each dc In mytable.Columns
                intCol = intCol + 1
                xlapp.Cells(1, intCol) = dc.ColumnName
                xlapp.Rows(1).Font.Bold = True
            Next

            ' rnumber was reset, so the second sheet also starts at row 2. In the 70000-row
            ' example, row index 50000 lands on row 2 and index 69999 on row 20001.
            For i = ntrows To mytable.Rows.Count - 1
                rnumber = rnumber + 1
                intCol = 0
                For Each dc In mytable.Columns
                    intCol = intCol + 1
                    xlapp.Cells(rnumber + 1, intCol) = "'" & mytable.Rows(i).Item(dc.ColumnName)


                Next

            Next
            xlworksheet.Columns.AutoFit()
        End If

        'Try to open file
        Dim blnFileOpen As Boolean = False
        Try
            Dim fileTemp As System.IO.FileStream = System.IO.File.OpenWrite(strFileName)
            fileTemp.Close()
        Catch ex As Exception
            blnFileOpen = False
        End Try

        ' If the dialog is cancelled, the workbook is closed without saving and the Excel instance
        ' is quit, so no hidden instance is left running.
        If exportmailid.SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            strFileName = exportmailid.SaveFileDialog1.FileName
            If System.IO.File.Exists(strFileName) Then
                System.IO.File.Delete(strFileName)
            End If
            xlworkbook.SaveAs(strFileName)

            xlapp.Workbooks.Open(strFileName)
            xlapp.Visible = True
        Else
            xlworkbook.Close(False)
            xlapp.Quit()
        End If
        ' Written whether or not the user saved. The user text has its apostrophes doubled, while
        ' sqlst has them stripped, because it contains quoted literals such as '%sel%' that would
        ' otherwise end the SQL string. The time is stamped as yyyy-MM-dd HH:mm.
        tempsql("Insert into exportlog(userid,sqlcommand,edate) values('" & Replace(Form1.regby.Text, "'", "''") & "','" & Replace(sqlst, "'", "") & "','" & Convert.ToDateTime(Now).ToString("yyyy-MM-dd HH:mm") & "')", "nex")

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
    ''' <summary>
    ''' Each repaint hands the form and its paint arguments to formback.
    ''' </summary>
    Private Sub snjexport_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        formback(Me, e)

    End Sub

    ''' <summary>
    ''' Fills the filter lists in the order the later steps need: control centres, then test dates,
    ''' then field names. A failed connection shows a message and returns before any list changes.
    ''' </summary>
    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        tcs = ""
        Dim con As SqlConnection = New SqlConnection(CN3)
        Try
            con.Open()
        Catch ex As Exception
            MsgBox("Error in connection. Please check the network connection or try again.")

            Exit Sub
        End Try

        Dim dtr As DataTable
        Dim da As SqlDataAdapter
        Dim stra As Object
        dtr = New DataTable
        da = New SqlDataAdapter
        ' The user id is the part of regby's text before the first "-".
        stra = Form1.regby.Text.ToString.Split("-")
        ' The user id is passed as a parameter to the table-valued function f_xedcontrol. The
        ' first column of each returned row replaces whatever xcentrecheck put in lregcentre.
        da = New SqlDataAdapter("SELECT * FROM f_xedcontrol(@userid) ", con)
        da.SelectCommand.Parameters.AddWithValue("@userid", stra(0))
        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(dtr)
        Dim mljcrow As DataRow

        lregcentre.Items.Clear()
        For Each mljcrow In dtr.Rows
            lregcentre.Items.Add(mljcrow.Item(0).ToString)

        Next mljcrow

        If con.State = ConnectionState.Open Then
            con.Close()
        End If

        ' A new connection is opened for the date query, and the same connection-failure handling
        ' applies.
        con = New SqlConnection(CN3)
        Try
            con.Open()
        Catch ex As Exception
            MsgBox("Error in connection. Please check the network connection or try again.")

            Exit Sub
        End Try


        Dim dtp As DataTable
        dtp = New DataTable
        da = New SqlDataAdapter

        ' Style 103 gives the dd/mm/yyyy text that the list shows and that the export handlers
        ' parse. Style 112 (yyyymmdd) sorts chronologically as a string, and it is selected
        ' because SELECT DISTINCT allows ORDER BY only on selected columns. The date bounds are
        ' inclusive.
        da = New SqlDataAdapter("SELECT distinct convert(varchar(10),testdate,103) as testdate, convert(varchar(8),testdate,112) as sortdate from schedules where testdate>='" & Convert.ToDateTime(DateTimePicker1.Value).ToString("yyyy-MM-dd") & "' and testdate<='" & Convert.ToDateTime(DateTimePicker2.Value).ToString("yyyy-MM-dd") & "' order by sortdate desc", con)
        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(dtp)
        con.Close()
        Dim mljcrows As DataRow
        ltestdate.Items.Clear()
        For Each mljcrows In dtp.Rows
            ltestdate.Items.Add(mljcrows.Item(0).ToString)

        Next mljcrows

        ' Only this result's columns are used below. Each column name becomes a checkable entry in
        ' fieldlist, and the checked names later form @fields.
        mastersql("Select * from nsq where regcentre='999'", "registration")
        Dim dt As DataTable
        Dim dr As DataRow


        dt = New DataTable


        For j = 0 To dsMaster.Tables(0).Columns.Count - 1
            dt.Columns.Add(dsMaster.Tables(0).Columns(j).ColumnName)

        Next
        For j = 0 To dsMaster.Tables(0).Rows.Count - 1
            dr = Nothing
            dr = dt.NewRow
            For l = 0 To dsMaster.Tables(0).Columns.Count - 1
                dr(l) = dsMaster.Tables(0).Rows(j).ItemArray(l)
            Next
            dt.Rows.Add(dr)
        Next


        Dim mytable As DataTable
        Dim dc1 As DataColumn
        mytable = dsMaster.Tables(0)
        Dim intRow As Integer
        Dim intCol As Integer

        intCol = 0
        intRow = 0
        ' The field list is cleared first, so pressing the button again does not duplicate
        ' entries.
        fieldlist.Items.Clear()
        For Each dc1 In mytable.Columns
            intCol = intCol + 1
            fieldlist.Items.Add(dc1.ColumnName)

        Next

    End Sub

    ''' <summary>
    ''' Checks or unchecks every control-centre item to match the box.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        Dim i
        If CheckBox1.CheckState = CheckState.Checked Then
            For i = 0 To lregcentre.Items.Count - 1
                lregcentre.SetItemChecked(i, True)

            Next
        Else
            For i = 0 To lregcentre.Items.Count - 1
                lregcentre.SetItemChecked(i, False)

            Next
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds tcs as a SQL IN-list of the two-character codes of the checked items, with
    ''' apostrophes doubled. For "AB x" and "CD y" it grows to "('AB','CD','", the three TrimEnd
    ''' calls reduce it to "('AB','CD", and the closing text makes "('AB','CD')". With nothing
    ''' checked the result is "('')".
    ''' </summary>
    Private Sub lregcentre_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lregcentre.LostFocus
        tcs = "('"
        Dim i
        If lregcentre.CheckedItems.Count > 0 Then
            For i = 0 To lregcentre.CheckedItems.Count - 1

                tcs = tcs & Replace(lregcentre.CheckedItems.Item(i).ToString.Substring(0, 2), "'", "''") & "','"
            Next
            tcs = tcs.ToString.TrimEnd("'")
            tcs = tcs.ToString.TrimEnd(",")
            tcs = tcs.ToString.TrimEnd("'")

        End If

        tcs = tcs & "')"


    End Sub

    Private Sub lregcentre_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lregcentre.SelectedIndexChanged

    End Sub
    ''' <summary>
    ''' These hold the IN-list strings for control centres (tcs), test dates (tds) and test centres
    ''' (ttc). Each is built by one focus handler and read by the next.
    ''' </summary>
    Dim tcs, tds, ttc

    ''' <summary>
    ''' Turns the checked dates into tds and reloads ltestcentre. If no date is checked, nothing
    ''' changes and tds keeps its previous value.
    ''' </summary>
    Private Sub ltestcentre_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ltestcentre.GotFocus
        Dim i

        If ltestdate.CheckedItems.Count > 0 Then
            tds = "('"
            If ltestdate.CheckedItems.Count > 0 Then
                For i = 0 To ltestdate.CheckedItems.Count - 1
                    ' Items come as dd/mm/yyyy (style 103) from Button1_Click_1. They are parsed
                    ' with the invariant culture, whose date separator is "/".
                    Dim t As Date = Date.ParseExact(ltestdate.CheckedItems.Item(i), "dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture)
                    tds = tds & t.ToString("yyyy-MM-dd") & "','"
                Next
                ' This trimming works the same way as the trimming of tcs. For example, the dates
                ' become "('2020-01-05','2020-01-12')".
                tds = tds.ToString.TrimEnd("'")
                tds = tds.ToString.TrimEnd(",")
                tds = tds.ToString.TrimEnd("'")
            End If

            tds = tds & "')"

            ' Test centres are reloaded only when tcs names at least one control centre. It is
            ' either empty or "('')" when none has been chosen.
            If tcs = "" Or tcs = "('')" Then
            Else
                ' The query lists test centres that have a schedule on any chosen date and belong
                ' to a chosen control centre, sorted by short name.
                LoadTableServer("Select  testcentrecode + ' '+ shortname from testcentres  where testcentrecode in (select distinct testcentrecode from schedules where testdate in " & tds & " ) and controlcentre in " & tcs & "  order by shortname asc", "testcentre", ltestcentre)
            End If
        Else
        End If


    End Sub

    ''' <summary>
    ''' Builds ttc from the three-character codes of the checked test centres and reloads lprogram.
    ''' Nothing happens when no test centre is checked.
    ''' </summary>
    Private Sub ltestcentre_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ltestcentre.LostFocus
        Dim i


        If ltestcentre.CheckedItems.Count > 0 Then
            ttc = "('"


            If ltestcentre.CheckedItems.Count > 0 Then
                For i = 0 To ltestcentre.CheckedItems.Count - 1

                    ttc = ttc & Replace(ltestcentre.CheckedItems.Item(i).ToString.Substring(0, 3), "'", "''") & "','"
                Next
                ttc = ttc.ToString.TrimEnd("'")
                ttc = ttc.ToString.TrimEnd(",")
                ttc = ttc.ToString.TrimEnd("'")
            End If

            ttc = ttc & "')"
            ' Programs are loaded only after tds has been built by entering the test-centre list
            ' with dates checked.
            If tds <> "" Then
                ' isnull turns a missing pcl into an empty string, because concatenating NULL in
                ' SQL Server otherwise makes the whole entry NULL.
                LoadTableServer("select programcode+' '+ isnull(pcl,'') from programs where programcode in (select distinct programcode from schedules where testdate in " & tds & " and testcentrecode in " & ttc & ")", "tprogram", lprogram)


            End If

        Else

        End If


    End Sub

    Private Sub ltestcentre_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ltestcentre.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Checks or unchecks every test date to match the box.
    ''' </summary>
    Private Sub CheckBox4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox4.CheckedChanged
        Dim i
        If CheckBox4.CheckState = CheckState.Checked Then
            For i = 0 To ltestdate.Items.Count - 1
                ltestdate.SetItemChecked(i, True)

            Next
        Else
            For i = 0 To ltestdate.Items.Count - 1
                ltestdate.SetItemChecked(i, False)

            Next
        End If
    End Sub

    ''' <summary>
    ''' Checks or unchecks every test centre to match the box.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        Dim i
        If CheckBox2.CheckState = CheckState.Checked Then
            For i = 0 To ltestcentre.Items.Count - 1
                ltestcentre.SetItemChecked(i, True)

            Next
        Else
            For i = 0 To ltestcentre.Items.Count - 1
                ltestcentre.SetItemChecked(i, False)

            Next
        End If
    End Sub

    ''' <summary>
    ''' Checks or unchecks every program to match the box.
    ''' </summary>
    Private Sub CheckBox3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox3.CheckedChanged
        Dim i
        If CheckBox3.CheckState = CheckState.Checked Then
            For i = 0 To lprogram.Items.Count - 1
                lprogram.SetItemChecked(i, True)

            Next
        Else
            For i = 0 To lprogram.Items.Count - 1
                lprogram.SetItemChecked(i, False)

            Next
        End If
    End Sub

    ''' <summary>
    ''' Builds the same parameters as the Export handler and fills the workbook the same way, but
    ''' calls nsqp1.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        sqlst = ""
        Dim fieldnames
        fieldnames = ""
        For Each field In fieldlist.CheckedItems
            fieldnames = fieldnames & field.ToString & ","
        Next
        fieldnames = fieldnames.TrimEnd(",")
        If Trim(fieldnames) = "" Then
            sqlst = "select * from snjq where (status like '%sel%' or status like '%cs%' ) and regnos not  in(select regno from enrollments)  "
        Else
            sqlst = "select " & fieldnames & " from snjq where (status like '%sel%' or status like '%cs%'  )  and regnos not  in(select regno from enrollments)  "
        End If
        Dim cc As Object = ""

        For Each c In ltestcentre.CheckedItems
            If Trim(cc) = "" Then
                cc = c.ToString.Substring(0, 3)
            Else
                cc = cc & "," & c.ToString.Substring(0, 3)
            End If
        Next

        Dim ccccc As Object = ""
        For Each c In lregcentre.CheckedItems

            If Trim(ccccc) = "" Then
                ccccc = c.ToString.Substring(0, 2)
            Else
                ccccc = ccccc & "," & c.ToString.Substring(0, 2)
            End If
        Next
        If Trim(ccccc) = "" Then
            If cc = "" Then
                Dim code As Object = ""
                For Each f In ltestcentre.Items
                    If Trim(code) = "" Then
                        code = code & "'" & f.ToString.Substring(0, 3) & "'"
                    Else
                        code = code & ",'" & f.ToString.Substring(0, 3) & "'"

                    End If

                Next

            Else

                sqlst = sqlst
            End If
        Else
            If InStr(sqlst, "where") <= 0 Then

            Else
                sqlst = sqlst & " AND " & ccccc
            End If
        End If
        Dim progs As Object = ""
        For Each c In lprogram.CheckedItems
            If Trim(progs) = "" Then
                progs = c.ToString.Substring(0, 4)
            Else
                progs = progs & "," & c.ToString.Substring(0, 4)
            End If
        Next

        If Trim(progs) = "" Then
            sqlst = sqlst
        Else
            sqlst = sqlst & " AND " & progs
        End If



        Dim dates As Object = ""
        For Each h In ltestdate.CheckedItems
            If Trim(dates) = "" Then
                Dim t As Date = Date.ParseExact(h, "dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture)
                dates = t.ToString("yyyy-MM-dd")
            Else
                Dim t As Date = Date.ParseExact(h, "dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture)
                dates = dates & "," & t.ToString("yyyy-MM-dd")
            End If
        Next
        If Trim(dates) = "" Then
            sqlst = sqlst
        Else
            sqlst = sqlst & " AND " & dates
        End If

        sqlst = sqlst & " order by testdate "
        Dim con As SqlConnection
        Dim cm As SqlCommand
        Dim par, par1, par2, par3, par4
        con = New SqlConnection(m1.CN3)
        cm = New SqlCommand
        cm.CommandType = CommandType.StoredProcedure
        ' This is the only change to the command compared with Export. The parameter names and
        ' value formats are the same.
        cm.CommandText = "nsqp1"
        cm.CommandTimeout = 5000
        cm.Parameters.Clear()
        par = New SqlParameter("@testdates", SqlDbType.NVarChar)
        cm.Parameters.Add(par)
        par.Value = dates

        par1 = New SqlParameter("@controlcentres", SqlDbType.NVarChar)
        cm.Parameters.Add(par1)
        If Replace(ccccc, "'", "") = "" Then
            par1.value = DBNull.Value

        Else
            par1.value = Replace(ccccc, "'", "")

        End If

        par2 = New SqlParameter("@testcentres", SqlDbType.NVarChar)
        cm.Parameters.Add(par2)
        If Replace(cc, ",", "") = "" Then

            par2.Value = DBNull.Value

        Else
            par2.Value = Replace(cc, ",", "")
        End If


        par3 = New SqlParameter("@programs", SqlDbType.NVarChar)
        cm.Parameters.Add(par3)
        If Replace(progs, ",", "") = "" Then

            par3.Value = DBNull.Value

        Else
            par3.Value = Replace(progs, ",", "")
        End If

        par4 = New SqlParameter("@fields", SqlDbType.NVarChar)
        cm.Parameters.Add(par4)
        par4.Value = fieldnames

        cm.Connection = con

        Dim da

        Dim ds As DataSet
        ds = New DataSet
        da = New SqlDataAdapter(cm)
        da.SelectCommand = cm
        da.Fill(ds)
        con.Close()


        Dim pind As Object = 0
        If ds.Tables(0).Rows.Count > 65000 Then
            pind = 1
        End If
        Dim dt As DataTable
        Dim dr As DataRow
        Dim dc As DataColumn


        dt = New DataTable


        For j = 0 To ds.Tables(0).Columns.Count - 1
            dt.Columns.Add(ds.Tables(0).Columns(j).ColumnName)

        Next
        For j = 0 To ds.Tables(0).Rows.Count - 1
            dr = Nothing
            dr = dt.NewRow
            For l = 0 To ds.Tables(0).Columns.Count - 1
                dr(l) = "'" & ds.Tables(0).Rows(j).ItemArray(l)
            Next
            dt.Rows.Add(dr)
        Next

        Dim xlapp As excel.ApplicationClass
        Dim xlworkbook As excel.Workbook
        Dim xlworksheet As excel.Worksheet


        xlapp = New excel.ApplicationClass
        xlworkbook = xlapp.Workbooks.Add()
        xlworksheet = xlworkbook.ActiveSheet
        xlworksheet.Activate()
        Dim rnumber As Integer
        Dim mytable As DataTable

        mytable = ds.Tables(0)
        Dim intCol As Integer

        intCol = 0
        rnumber = 0

        For Each dc In mytable.Columns
            intCol = intCol + 1
            xlapp.Cells(1, intCol) = dc.ColumnName
            xlapp.Rows(1).Font.Bold = True
        Next

        Dim ntrows As Object = 0
        If pind = 1 Then
            ntrows = 50000
        Else
            ntrows = mytable.Rows.Count
        End If


        ' Uses the form-level i, as the Export handler does, so after this handler runs, i holds
        ' the last row index.
        For i = 0 To ntrows - 1
            rnumber = rnumber + 1
            intCol = 0
            For Each dc In mytable.Columns
                intCol = intCol + 1
                ' The leading apostrophe makes Excel keep the value as text, so codes with leading
                ' zeros and date-like strings are not converted.
                xlapp.Cells(rnumber + 1, intCol) = "'" & mytable.Rows(i).Item(dc.ColumnName)


            Next

        Next

        xlworksheet.Columns.AutoFit()
        If pind = 1 Then
            rnumber = 0
            intCol = 0

            ' A second sheet is added when the new workbook has only one. The header row is
            ' written again there so each sheet stands alone.
            If xlworkbook.Sheets.Count < 2 Then xlworkbook.Sheets.Add(After:=xlworksheet)
            xlworksheet = xlapp.Sheets(2)
            xlworksheet.Activate()

            For Each dc In mytable.Columns
                intCol = intCol + 1
                xlapp.Cells(1, intCol) = dc.ColumnName
                xlapp.Rows(1).Font.Bold = True
            Next

            ' This loop continues from row index ntrows, so no row is written twice across the two
            ' sheets.
            For i = ntrows To mytable.Rows.Count - 1
                rnumber = rnumber + 1
                intCol = 0
                For Each dc In mytable.Columns
                    intCol = intCol + 1
                    xlapp.Cells(rnumber + 1, intCol) = "'" & mytable.Rows(i).Item(dc.ColumnName)


                Next

            Next
            xlworksheet.Columns.AutoFit()
        End If

        'Try to open file
        Dim blnFileOpen As Boolean = False
        Try
            Dim fileTemp As System.IO.FileStream = System.IO.File.OpenWrite(strFileName)
            fileTemp.Close()
        Catch ex As Exception
            blnFileOpen = False
        End Try

        ' Unlike Export, this handler writes no exportlog row after the dialog closes.
        If exportmailid.SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            strFileName = exportmailid.SaveFileDialog1.FileName
            If System.IO.File.Exists(strFileName) Then
                System.IO.File.Delete(strFileName)
            End If
            xlworkbook.SaveAs(strFileName)

            xlapp.Workbooks.Open(strFileName)
            xlapp.Visible = True
        Else
            xlworkbook.Close(False)
            xlapp.Quit()
        End If

    End Sub
End Class
