' Lets an authorised user pick registration centres, test dates, test centres, programs and output
' fields, then runs a stored procedure and writes its result into a new Excel workbook saved under
' a name chosen in a save dialog. Load checks the user's rights and closes the form when none are
' found; Button1 then fills the centre, date and field lists. Focus events chain the remaining
' lists: leaving lregcentre builds tcs, entering ltestcentre uses tds and tcs to load test
' centres, and leaving ltestcentre builds ttc and loads programs. Export and Button2 read the
' checked items directly, so the lists must be filled, in that order, before exporting.
Imports System.IO
Public Class NotSelectedR
    Public i As Integer
    Dim sqlst As String
    Dim cc As String
    Dim rights
    ''' <summary>
    ''' Default target path. Before each save dialog this path is opened for writing and closed at
    ''' once, and File.OpenWrite creates the file if it is missing. A confirmed dialog replaces the
    ''' value, so later exports from this form probe the last chosen name.
    ''' </summary>
    Public strFileName As String = "c:\SelectedNotJoined.xls"
    ''' <summary>
    ''' Runs the given query through mastersql and then reads dsMaster.Tables(0). Column names go
    ''' into row 1 and the data starts at row 2 of a new workbook, which is saved through the same
    ''' dialog path used by the export buttons.
    ''' </summary>
    Public Sub exportexcel(ByVal sqlst)
        mastersql(sqlst, "registration")
        Dim i2 As Integer
        Dim exptb As New DataTable
        Dim i1 As Integer = 0
        For i1 = 0 To dsMaster.Tables(0).Columns.Count - 1

            exptb.Columns.Add(dsMaster.Tables(0).Columns(i1).ColumnName)
        Next
        For i1 = 0 To dsMaster.Tables(0).Rows.Count - 1
            Dim dr As DataRow = Nothing
            dr = exptb.NewRow()
            For i2 = 0 To dsMaster.Tables(0).Columns.Count - 1
                dr(i2) = "'" & dsMaster.Tables(0).Rows(i1).ItemArray(i2)
            Next
            exptb.Rows.Add(dr)
        Next
        ' Each call starts its own Excel instance. The instance is shown only after a confirmed
        ' save.
        Dim xlApp1 As Microsoft.Office.Interop.Excel.ApplicationClass = New Microsoft.Office.Interop.Excel.ApplicationClass
        Dim xlWorkBook1 As Microsoft.Office.Interop.Excel.Workbook
        Dim xlWorkSheet1 As Microsoft.Office.Interop.Excel.Worksheet
        xlWorkBook1 = xlApp1.Workbooks.Add
        xlWorkSheet1 = xlWorkBook1.ActiveSheet
        Dim dt1 As DataTable = dsMaster.Tables(0)
        Dim colindex1 As Integer = 0
        Dim rowindex1 As Integer = 0

        ' colindex1 counts from 1 because Excel cells are 1-based. Setting row 1 bold inside the
        ' loop repeats the same formatting on each pass.
        For Each column1 As DataColumn In dt1.Columns
            colindex1 = colindex1 + 1

            xlApp1.Cells(1, colindex1) = column1.ColumnName

            xlApp1.Rows(1).Font.Bold = True
        Next
        ' rowindex1 + 1 skips the header row. For example, the first data row has rowindex1 = 1
        ' and is written to Excel row 2.
        For Each row1 As DataRow In dt1.Rows
            rowindex1 = rowindex1 + 1
            colindex1 = 0
            For Each column1 As DataColumn In dt1.Columns
                colindex1 = colindex1 + 1
                ' The leading apostrophe makes Excel store the value as text, so codes such as 007
                ' keep their leading zeros and are not turned into numbers or dates.
                xlApp1.Cells(rowindex1 + 1, colindex1) = "'" & row1(column1.ColumnName)
            Next
        Next
        xlWorkSheet1.Columns.AutoFit()
        Dim fs1 As FileStream
        Dim fileexists1 As Boolean = False
        Try
            fs1 = File.OpenWrite(strFileName)
            fs1.Close()
        Catch ex1 As Exception
            fileexists1 = False

        End Try
        ' The dialog belongs to the exportmailid form. On Cancel nothing is saved, and the
        ' workbook stays open in the hidden Excel instance.
        With exportmailid.SaveFileDialog1
            If .ShowDialog = DialogResult.OK Then

                strFileName = .FileName
                ' An existing file of the chosen name is deleted first, so SaveAs writes a fresh
                ' file rather than meeting an existing one.
                If System.IO.File.Exists(strFileName) = True Then
                    System.IO.File.Delete(strFileName)
                End If
                xlWorkBook1.SaveAs(strFileName, , , , , , Microsoft.Office.Interop.Excel.XlSaveAsAccessMode.xlNoChange)
                ' Reopens the saved file and makes Excel visible, so the user sees the saved copy.
                xlApp1.Workbooks.Open(strFileName)
                xlApp1.Visible = True
            Else


            End If
        End With

    End Sub
    ''' <summary>
    ''' Sets rights to True when the security table has an 'AID' row for the first five characters
    ''' of Form1.regby.Text. Load relies on this flag. The Substring call throws if that text is
    ''' shorter than five characters. Column 2 of the found row holds the centres the user may see,
    ''' either "*" or a comma-separated list of code patterns.
    ''' </summary>
    Private Sub xcentrecheck()
        lregcentre.Items.Clear()
        mastersql1("Select * from security where userid='" & Replace(Form1.regby.Text.ToString.Substring(0, 5), "'", "''") & "' and rights='AID'", "scentre")
        If dsMaster1.Tables(0).Rows.Count > 0 Then
            rights = True
            ' "*" means all centres: every regaddresses row is read, ordered by short name, and
            ' tempsql is run for each centre's two-character prefix.
            If dsMaster1.Tables(0).Rows(0)(2) = "*" Then
                Dim i1 As Object
                Dim i3 As Object
                mastersql("Select regcentrecode + ' ' + shortname from regaddresses order by shortname asc", "studys")

                For i1 = 0 To dsMaster.Tables(0).Rows.Count - 1

                    ' Matches passpass rows whose centres text contains the first two characters
                    ' of the centre entry. The Substring call needs an entry of at least two
                    ' characters.
                    tempsql("select empcode + ' ' + sname from passpass where centres like '%" & Replace(dsMaster.Tables(0).Rows(i1)(0).ToString.Substring(0, 2), "'", "''") & "%'", "leby")
                    For i3 = 0 To dsMaster2.Tables(0).Rows.Count - 1
                    Next
                Next
            ElseIf dsMaster1.Tables(0).Rows(0)(2) <> "" Then
                Dim st1 As Object = ""
                Dim st2 As Object = ""
                Dim st3 As Object = ""
                Dim st4 As Object = ""
                Dim i1 As Object = 0
                Dim st5 As Object = ""
                Dim st6 As Object = ""
                Dim i3 As Object
                st1 = dsMaster1.Tables(0).Rows(0)(2).ToString
                ' Trailing commas are trimmed and exactly one is added back, so every entry,
                ' including the last, ends in a comma the loop can cut at. For example, "01,0*,,"
                ' becomes "01,0*" and then "01,0*,".
                st1 = st1.ToString.TrimEnd(",")
                st1 = st1 & ","
                If InStr(st1, "*") > 0 Or InStr(st1, ",") > 0 Then
                    ' "*" becomes the SQL LIKE wildcard, so "0*" matches every code that starts
                    ' with 0.
                    st1 = Replace(st1, "*", "%")
                    While InStr(st1, ",") > 0

                        ' st2 is the text before the first comma, which is the current pattern.
                        st2 = Mid(st1, 1, InStr(st1, ",") - 1)
                        mastersql("Select regcentrecode + ' ' + shortname from regaddresses  where regcentrecode like '" & Replace(st2.ToString, "'", "''") & "'", "studys")

                        For i1 = 0 To dsMaster.Tables(0).Rows.Count - 1
                            ' Each match is added to lregcentre as "code shortname". Later
                            ' handlers take the first two characters of these items as the centre
                            ' code.
                            lregcentre.Items.Add(dsMaster.Tables(0).Rows(i1)(0))
                            tempsql("select empcode + ' ' + sname from passpass where centres like '%" & Replace(dsMaster.Tables(0).Rows(i1)(0).ToString.Substring(0, 2), "'", "''") & "%'", "leby")
                            For i3 = 0 To dsMaster2.Tables(0).Rows.Count - 1
                            Next
                        Next
                        ' Replace with start 1 and count 1 removes only the leading "pattern,"
                        ' segment. For example, "01,0%," becomes "0%," and then "", and the loop
                        ' ends once no comma remains.
                        st1 = Replace(st1, Mid(st1, 1, InStr(st1, ",")), "", 1, 1)

                    End While

                End If
            End If
        Else

        End If
    End Sub

    ''' <summary>
    ''' rights is cleared before the check, so a form that is reopened never keeps an earlier True.
    ''' </summary>
    Private Sub NotSelectedR_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Change_Resolution(Me, True)
        rights = False
        Call xcentrecheck()
        If rights = False Then
            ' Exit Sub after Close keeps the filter and date setup below from running on a form
            ' that is closing.
            MsgBox("Sorry you are not Authorised to export SNJ* Data.")
            Me.Close()
            Exit Sub
        End If
        ' An empty tds makes ltestcentre_LostFocus skip loading programs until dates have been
        ' checked and ltestcentre has gained focus.
        tcs = ""
        tds = ""
        ttc = ""

        ' The default range is the last three months. When a month is shorter, DateAdd moves the
        ' day back to that month's last day.
        DateTimePicker1.Value = FormatDateTime(DateAdd("m", -3, Today), DateFormat.GeneralDate)
        DateTimePicker2.Value = Today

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

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub cmbregby_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub cmbregby_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub brefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub fieldlist_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)

    End Sub

    Private Sub fieldlist_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Label7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label7.Click

    End Sub

    Private Sub cmbtdate_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    ''' <summary>
    ''' Shared SQL IN-list fragments built by the focus handlers. tcs holds the chosen centre codes,
    ''' tds the chosen test dates as yyyy-MM-dd, and ttc the chosen test centre codes, for example
    ''' "('01','02')".
    ''' </summary>
    Dim tcs
    Dim tds
    Dim ttc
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
    ''' Fills the lists that the later filters and the export read. It must run before any selection
    ''' is made.
    ''' </summary>
    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        ' Clearing tcs stops test centres from loading until centres are checked again and
        ' lregcentre loses focus.
        tcs = ""
        Dim cnn As New SqlClient.SqlConnection(CN3)
        Try
            cnn.Open()
        Catch ex4 As Exception
            MsgBox("Error in connection. Please check the network connection or try again.")
            Exit Sub
        End Try
        Dim dspass1 As DataTable = New DataTable
        Dim daPucode As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter
        Dim userids
        ' The user id is the text before the first "-" in regby. It is passed as a parameter to
        ' f_aidcontrol.
        userids = Form1.regby.Text.ToString.Split("-")
        daPucode = New SqlClient.SqlDataAdapter("SELECT * FROM f_aidcontrol(@userid) ", cnn)
        daPucode.SelectCommand.CommandType = CommandType.Text
        daPucode.SelectCommand.Parameters.AddWithValue("@userid", userids(0))
        daPucode.Fill(dspass1)
        ' The centre list is replaced with the first column of f_aidcontrol's result, overwriting
        ' what xcentrecheck added on load.
        lregcentre.Items.Clear()
        For Each r As DataRow In dspass1.Rows
            lregcentre.Items.Add(r(0).ToString)
        Next


        ' The first connection is closed and a new one opened for the date query.
        If cnn.State = ConnectionState.Open Then cnn.Close()
        cnn = New SqlClient.SqlConnection(CN3)
        Try
            cnn.Open()
        Catch ex4 As Exception
            MsgBox("Error in connection. Please check the network connection or try again.")
            Exit Sub
        End Try
        dspass1 = New DataTable
        daPucode = New SqlClient.SqlDataAdapter
        ' Style 103 gives the dd/mm/yyyy text shown in ltestdate. Style 112 (yyyymmdd) is used
        ' only for sorting, because sorting the day-first text would order dates by day before
        ' month and year. The newest dates come first.
        daPucode = New SqlClient.SqlDataAdapter("SELECT distinct convert(varchar(10),testdate,103) as testdate, convert(varchar(8),testdate,112) as sortdate from schedules where testdate>='" & Convert.ToDateTime(DateTimePicker1.Value).ToString("yyyy-MM-dd") & "' and testdate<='" & Convert.ToDateTime(DateTimePicker2.Value).ToString("yyyy-MM-dd") & "' order by sortdate desc", cnn)
        daPucode.SelectCommand.CommandType = CommandType.Text
        daPucode.Fill(dspass1)
        ltestdate.Items.Clear()
        For Each r As DataRow In dspass1.Rows
            ltestdate.Items.Add(r(0).ToString)
        Next
        If cnn.State = ConnectionState.Open Then cnn.Close()

        ' The result's column names, read from dsMaster.Tables(0), become the choices in
        ' fieldlist.
        mastersql("Select * from nsq1 where regcentre='999'", "registration")
        Dim dt1 As New DataTable
        Dim i2 As Integer
        Dim i1 As Integer = 0
        For i1 = 0 To dsMaster.Tables(0).Columns.Count - 1

            dt1.Columns.Add(dsMaster.Tables(0).Columns(i1).ColumnName)
        Next
        For i1 = 0 To dsMaster.Tables(0).Rows.Count - 1
            Dim dr As DataRow = Nothing
            dr = dt1.NewRow()
            For i2 = 0 To dsMaster.Tables(0).Columns.Count - 1
                dr(i2) = dsMaster.Tables(0).Rows(i1).ItemArray(i2)
            Next
            dt1.Rows.Add(dr)
        Next
        Dim dt2 As DataTable = dsMaster.Tables(0)
        Dim colindex1 As Integer = 0
        Dim rowindex1 As Integer = 0
        fieldlist.Items.Clear()
        For Each column1 As DataColumn In dt2.Columns
            colindex1 = colindex1 + 1
            ' Export and Button2 join the checked names into the @fields parameter.
            fieldlist.Items.Add(column1.ColumnName)
        Next
    End Sub

    ''' <summary>
    ''' Checks or unchecks every centre. tcs is rebuilt only when lregcentre next loses focus, so
    ''' checking through this box alone leaves tcs unchanged.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        Dim i1
        If CheckBox1.CheckState = CheckState.Checked Then
            For i1 = 0 To lregcentre.Items.Count - 1

                lregcentre.SetItemChecked(i1, True)
            Next
        Else
            For i1 = 0 To lregcentre.Items.Count - 1

                lregcentre.SetItemChecked(i1, False)
            Next

        End If
    End Sub

    ''' <summary>
    ''' Builds a quoted IN list from the first two characters of each checked centre. For items "01
    ''' A" and "02 B" the loop leaves "('01','02','". Cutting the last three characters gives
    ''' "('01','02", and the closing "')" completes it. With nothing checked, the result is "('')".
    ''' </summary>
    Private Sub lregcentre_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lregcentre.LostFocus
        tcs = "('"
        Dim i1
        If lregcentre.CheckedItems.Count > 0 Then
            For i1 = 0 To lregcentre.CheckedItems.Count - 1
                tcs = tcs & Replace(lregcentre.CheckedItems(i1).ToString.Substring(0, 2), "'", "''") & "','"

            Next
            tcs = tcs.ToString.Substring(0, tcs.ToString.Length - 3)
        End If
        tcs = tcs & "')"
    End Sub

    Private Sub lregcentre_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lregcentre.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Runs only when at least one date is checked; otherwise tds keeps its previous value.
    ''' </summary>
    Private Sub ltestcentre_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ltestcentre.GotFocus
        Dim i1
        If ltestdate.CheckedItems.Count > 0 Then
            tds = "('"
            If ltestdate.CheckedItems.Count > 0 Then
                For i1 = 0 To ltestdate.CheckedItems.Count - 1
                    ' With InvariantCulture, "/" in the format is a literal slash, matching the
                    ' style 103 items on any machine.
                    tds = tds & Date.ParseExact(ltestdate.CheckedItems(i1), "dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture).ToString("yyyy-MM-dd") & "','"

                Next
                ' The three trims strip the trailing "','" one character class at a time. For
                ' example, "('d1','d2','" becomes "('d1','d2", and "')" is then appended.
                tds = tds.ToString.TrimEnd("'")
                tds = tds.ToString.TrimEnd(",")
                tds = tds.ToString.TrimEnd("'")
            End If
            tds = tds & "')"
            ' Test centres are loaded only when some centre was chosen. When tcs is empty or
            ' "('')", ltestcentre keeps its current items.
            If tcs = "" Or tcs = "('')" Then

            Else
                ' Selects test centres that have schedules on the chosen dates and belong to the
                ' chosen control centres, ordered by short name.
                LoadTableServer("Select  testcentrecode + ' '+ shortname from testcentres  where testcentrecode in (select distinct testcentrecode from schedules where testdate in " & tds & " ) and controlcentre in " & tcs & "  order by shortname asc", "testcentre", ltestcentre)
            End If
        Else

        End If
    End Sub


    ''' <summary>
    ''' ttc is built like tcs, but from the three-character test centre codes. For example, "101 X"
    ''' and "102 Y" give "('101','102')".
    ''' </summary>
    Private Sub ltestcentre_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ltestcentre.LostFocus
        Dim i1
        If ltestcentre.CheckedItems.Count > 0 Then
            ttc = "('"
            If ltestcentre.CheckedItems.Count > 0 Then
                For i1 = 0 To ltestcentre.CheckedItems.Count - 1
                    ttc = ttc & Replace(ltestcentre.CheckedItems(i1).ToString.Substring(0, 3), "'", "''") & "','"

                Next
                ttc = ttc.ToString.Substring(0, ttc.ToString.Length - 3)
            End If
            ttc = ttc & "')"
            If tds <> "" Then
                ' Loads programs scheduled on the chosen dates at the chosen test centres. It
                ' needs tds, which only ltestcentre_GotFocus sets.
                LoadTableServer("select programcode+' '+ isnull(pcl,'') from programs where programcode in (select distinct programcode from schedules where testdate in " & tds & " and testcentrecode in " & ttc & ")", "tprogram", lprogram)
            Else

            End If
        Else

        End If
    End Sub

    Private Sub ltestcentre_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ltestcentre.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Checks or unchecks every test date. tds changes only on the next ltestcentre_GotFocus.
    ''' </summary>
    Private Sub CheckBox4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox4.CheckedChanged
        Dim i1
        If CheckBox4.CheckState = CheckState.Checked Then
            For i1 = 0 To ltestdate.Items.Count - 1

                ltestdate.SetItemChecked(i1, True)
            Next
        Else
            For i1 = 0 To ltestdate.Items.Count - 1

                ltestdate.SetItemChecked(i1, False)
            Next

        End If
    End Sub

    ''' <summary>
    ''' Checks or unchecks every test centre. ttc and the program list refresh only when ltestcentre
    ''' loses focus.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        Dim i1
        If CheckBox2.CheckState = CheckState.Checked Then
            For i1 = 0 To ltestcentre.Items.Count - 1

                ltestcentre.SetItemChecked(i1, True)
            Next
        Else
            For i1 = 0 To ltestcentre.Items.Count - 1

                ltestcentre.SetItemChecked(i1, False)
            Next

        End If
    End Sub

    ''' <summary>
    ''' Checks or unchecks every program. Export and Button2 read these checks directly.
    ''' </summary>
    Private Sub CheckBox3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox3.CheckedChanged
        Dim i1
        If CheckBox3.CheckState = CheckState.Checked Then
            For i1 = 0 To lprogram.Items.Count - 1

                lprogram.SetItemChecked(i1, True)
            Next
        Else
            For i1 = 0 To lprogram.Items.Count - 1

                lprogram.SetItemChecked(i1, False)
            Next

        End If
    End Sub

    ''' <summary>
    ''' Reads the checked items of every list into comma-joined strings, passes them to stored
    ''' procedure nsqp, and writes the result to Excel. It then logs the query text to exportlog.
    ''' </summary>
    Private Sub Export_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Export.Click
        sqlst = ""

        Dim i1 As Integer
        Dim i2 As Integer
        Dim dr As DataRow
        Dim ds As DataSet
        Dim dt As DataTable
        Dim xlApp As Microsoft.Office.Interop.Excel.ApplicationClass
        Dim col5 As DataColumn
        Dim st As Object = ""
        Dim st1 As String

        ' Joins the checked field names. For example, "a" and "b" give "a,b," and then "a,b" after
        ' TrimEnd. With none checked, st stays "".
        For Each c As Object In fieldlist.CheckedItems
            st1 = c
            st = st & st1.ToString & ","
        Next
        st = st.TrimEnd(",")
        If Trim(st) = "" Then
            ' In this handler sqlst goes no further than the exportlog insert at the end; the data
            ' itself comes from the stored procedure.
            sqlst = "select * from snjq1 where (status like '%sel%' or status like '%cs%' ) and regnos not  in(select regno from enrollments)  "
        Else
            sqlst = "select " & st & " from snjq1 where (status like '%sel%' or status like '%cs%'  )  and regnos not  in(select regno from enrollments)  "
        End If
        Dim tc As Object
        tc = ""
        ' tc collects the three-character test centre codes. For example, "101 X" and "102 Y" give
        ' "101,102".
        For Each c As Object In ltestcentre.CheckedItems
            st1 = c
            If Trim(tc) = "" Then
                tc = st1.ToString.Substring(0, 3)
            Else
                tc = tc & "," & st1.ToString.Substring(0, 3)
            End If
        Next
        Dim rc As Object
        rc = ""
        ' rc collects the two-character centre codes. For example, "01 A" and "02 B" give "01,02".
        For Each c As Object In lregcentre.CheckedItems
            st1 = c
            If Trim(rc) = "" Then
                rc = st1.ToString.Substring(0, 2)
            Else
                rc = rc & "," & st1.ToString.Substring(0, 2)
            End If
        Next
        If Trim(rc) = "" Then
            If tc = "" Then
                Dim tc1 As Object
                tc1 = ""
                For Each c As Object In ltestcentre.Items
                    st1 = c
                    If Trim(tc1) = "" Then
                        tc1 = tc1 & "'" & st1.ToString.Substring(0, 3) & "'"
                    Else
                        tc1 = tc1 & ",'" & st1.ToString.Substring(0, 3) & "'"
                    End If
                Next
            Else
                sqlst = sqlst
            End If
        Else
            If InStr(sqlst, "where") > 0 Then
                sqlst = sqlst & " AND " & rc
            Else


            End If

        End If


        Dim pc As Object
        pc = ""
        ' pc collects the four-character program codes, for example "P001,P002".
        For Each c As Object In lprogram.CheckedItems
            st1 = c
            If Trim(pc) = "" Then
                pc = st1.ToString.Substring(0, 4)
            Else
                pc = pc & "," & st1.ToString.Substring(0, 4)
            End If
        Next
        If Trim(pc) = "" Then
            sqlst = sqlst
        Else
            sqlst = sqlst & " AND " & pc

        End If

        Dim tdate As Object
        tdate = ""

        ' Each checked dd/MM/yyyy item is rewritten as yyyy-MM-dd and comma-joined. With nothing
        ' checked, tdate is "".
        For Each c As String In ltestdate.CheckedItems
            st1 = c
            If Trim(tdate) = "" Then
                tdate = Date.ParseExact(st1, "dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture).ToString("yyyy-MM-dd")
            Else
                tdate = tdate & "," & Date.ParseExact(st1, "dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture).ToString("yyyy-MM-dd")
            End If
        Next
        If Trim(tdate) = "" Then
            sqlst = sqlst
        Else
            sqlst = sqlst & " AND " & tdate
        End If
        sqlst = sqlst & " order by testdate "
        Dim cn1 As New SqlClient.SqlConnection(CN3)
        Dim cm As New SqlClient.SqlCommand
        cm.CommandType = CommandType.StoredProcedure
        cm.CommandText = "nsqp"
        ' CommandTimeout is in seconds, so the procedure may run for about 83 minutes before the
        ' command gives up.
        cm.CommandTimeout = 5000
        cm.Parameters.Clear()

        Dim p3 As SqlClient.SqlParameter = New SqlClient.SqlParameter("@testdates", SqlDbType.NVarChar)

        cm.Parameters.Add(p3)
        ' The dates are passed as a comma list. An empty selection sends "" rather than DBNull.
        p3.Value = tdate

        Dim p4 As SqlClient.SqlParameter = New SqlClient.SqlParameter("@controlcentres", SqlDbType.NVarChar)


        cm.Parameters.Add(p4)
        ' Only quotes are removed, so the commas stay: "01,02" is sent as is, and an empty
        ' selection sends DBNull.
        If Replace(rc, "'", "") = "" Then
            p4.Value = DBNull.Value
        Else
            p4.Value = Replace(rc, "'", "")
        End If

        Dim p5 As SqlClient.SqlParameter = New SqlClient.SqlParameter("@testcentres", SqlDbType.NVarChar)


        cm.Parameters.Add(p5)
        ' Here the commas are removed, so the procedure receives fixed-width codes run together:
        ' "101,102" becomes "101102". An empty selection sends DBNull.
        If Replace(tc, ",", "") = "" Then
            p5.Value = DBNull.Value
        Else
            p5.Value = Replace(tc, ",", "")
        End If

        Dim p6 As SqlClient.SqlParameter = New SqlClient.SqlParameter("@programs", SqlDbType.NVarChar)


        cm.Parameters.Add(p6)
        ' Program codes are joined the same way, four characters each: "P001,P002" becomes
        ' "P001P002".
        If Replace(pc, ",", "") = "" Then
            p6.Value = DBNull.Value
        Else
            p6.Value = Replace(pc, ",", "")
        End If

        Dim p7 As SqlClient.SqlParameter = New SqlClient.SqlParameter("@fields", SqlDbType.NVarChar)


        cm.Parameters.Add(p7)
        p7.Value = st

        cm.Connection = cn1
        ds = New DataSet
        Dim da As New SqlClient.SqlDataAdapter(cm)
        da.SelectCommand = cm
        ' Fill opens the closed connection itself and uses the procedure's first result set as
        ' ds.Tables(0).
        da.Fill(ds)
        cn1.Close()
        Dim morerows As Object

        morerows = 0

        ' Above 65000 rows the output is split: the first 50000 go to sheet 1 and the rest to
        ' sheet 2. For example, 70000 rows give 50000 on sheet 1 (Excel rows 2 to 50001) and 20000
        ' on sheet 2. Exactly 65000 rows still fit on one sheet.
        If ds.Tables(0).Rows.Count > 65000 Then
            morerows = 1
        End If

        Dim exptb As New DataTable
        For i1 = 0 To ds.Tables(0).Columns.Count - 1

            exptb.Columns.Add(ds.Tables(0).Columns(i1).ColumnName)
        Next
        For i1 = 0 To ds.Tables(0).Rows.Count - 1
            dr = Nothing
            dr = exptb.NewRow()
            For i2 = 0 To ds.Tables(0).Columns.Count - 1
                dr(i2) = "'" & ds.Tables(0).Rows(i1).ItemArray(i2)
            Next
            exptb.Rows.Add(dr)
        Next
        xlApp = New Microsoft.Office.Interop.Excel.ApplicationClass
        Dim xlWorkBook As Microsoft.Office.Interop.Excel.Workbook
        Dim xlWorkSheet As Microsoft.Office.Interop.Excel.Worksheet
        xlWorkBook = xlApp.Workbooks.Add
        xlWorkSheet = xlWorkBook.ActiveSheet
        xlWorkSheet.Activate()

        dt = ds.Tables(0)

        Dim colindex As Integer = 0
        Dim rowindex As Integer = 0


        ' Header names go into row 1 of the first sheet.
        For Each col5 In dt.Columns


            colindex = colindex + 1

            xlApp.Cells(1, colindex) = col5.ColumnName

            xlApp.Rows(1).Font.Bold = True

        Next
        Dim limit
        limit = 0
        If morerows = 1 Then
            limit = 50000
        Else
            limit = dt.Rows.Count
        End If
        ' The public field i serves as the row counter, so after this loop it holds limit.
        For i = 0 To limit - 1
            rowindex = rowindex + 1
            colindex = 0
            For Each col5 In dt.Columns
                colindex = colindex + 1
                ' Each cell is written through COM one at a time, with the apostrophe text prefix
                ' used throughout the file.
                xlApp.Cells(rowindex + 1, colindex) = "'" & dt.Rows(i)(col5.ColumnName)
            Next
        Next
        xlWorkSheet.Columns.AutoFit()
        If morerows = 1 Then
            rowindex = 0
            colindex = 0
            ' A second sheet is added when the new workbook has only one. rowindex was reset, so
            ' sheet 2 gets its own header in row 1.
            If xlWorkBook.Sheets.Count < 2 Then xlWorkBook.Sheets.Add(After:=xlWorkSheet)
            xlWorkSheet = xlApp.Sheets(2)
            xlWorkSheet.Activate()

            For Each col5 In dt.Columns


                colindex = colindex + 1
                xlApp.Cells(1, colindex) = col5.ColumnName
                xlApp.Rows(1).Font.Bold = True
            Next
            ' Starting at limit continues exactly where sheet 1 stopped, so no row is written
            ' twice or skipped.
            For i = limit To dt.Rows.Count - 1
                rowindex = rowindex + 1
                colindex = 0
                For Each col5 In dt.Columns
                    colindex = colindex + 1
                    xlApp.Cells(rowindex + 1, colindex) = "'" & dt.Rows(i)(col5.ColumnName)
                Next
            Next
            xlWorkSheet.Columns.AutoFit()

        End If

        Dim fs As FileStream
        Dim fileexists As Boolean = False
        Try
            fs = File.OpenWrite(strFileName)
            fs.Close()
        Catch ex As Exception
            fileexists = False

        End Try
        ' Same save sequence as exportexcel: the dialog, deletion of an existing file, SaveAs,
        ' reopening, and showing Excel.
        With exportmailid.SaveFileDialog1
            If .ShowDialog = DialogResult.OK Then

                strFileName = .FileName
                If System.IO.File.Exists(strFileName) = True Then
                    System.IO.File.Delete(strFileName)
                End If
                xlWorkBook.SaveAs(strFileName, , , , , , Microsoft.Office.Interop.Excel.XlSaveAsAccessMode.xlNoChange)
                xlApp.Workbooks.Open(strFileName)
                xlApp.Visible = True
            Else


            End If
        End With

        Dim strq As String()
        ' The log row is written whether or not the save dialog was confirmed. The user text has
        ' its quotes doubled, sqlst has every quote removed so it fits inside the literal, and the
        ' time is kept to the minute.
        strq = {"Insert into exportlog(userid,sqlcommand,edate) values('", Replace(Form1.regby.Text, "'", "''"), "','", Replace(sqlst, "'", ""), "','", Convert.ToDateTime(Now).ToString("yyyy-MM-dd HH:mm"), "')"}
        tempsql(String.Concat(strq), "nex")
    End Sub

    ''' <summary>
    ''' Same flow as Export_Click, but it calls procedure nsqp1, bases sqlst on snjq, and writes no
    ''' exportlog entry.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        sqlst = ""

        Dim i1 As Integer
        Dim i2 As Integer
        Dim dr As DataRow
        Dim ds As DataSet
        Dim dt As DataTable
        Dim xlApp As Microsoft.Office.Interop.Excel.ApplicationClass
        Dim col5 As DataColumn
        Dim st As Object = ""
        Dim st1 As String

        ' The checked field names are joined into @fields exactly as in Export_Click.
        For Each c As Object In fieldlist.CheckedItems
            st1 = c
            st = st & st1.ToString & ","
        Next
        st = st.TrimEnd(",")
        If Trim(st) = "" Then
            sqlst = "select * from snjq where (status like '%sel%' or status like '%cs%' ) and regnos not  in(select regno from enrollments)  "
        Else
            sqlst = "select " & st & " from snjq where (status like '%sel%' or status like '%cs%'  )  and regnos not  in(select regno from enrollments)  "
        End If
        Dim tc As Object
        tc = ""
        ' tc, rc and pc collect three-, two- and four-character codes from the checked test
        ' centres, centres and programs.
        For Each c As Object In ltestcentre.CheckedItems
            st1 = c
            If Trim(tc) = "" Then
                tc = st1.ToString.Substring(0, 3)
            Else
                tc = tc & "," & st1.ToString.Substring(0, 3)
            End If
        Next
        Dim rc As Object
        rc = ""
        For Each c As Object In lregcentre.CheckedItems
            st1 = c
            If Trim(rc) = "" Then
                rc = st1.ToString.Substring(0, 2)
            Else
                rc = rc & "," & st1.ToString.Substring(0, 2)
            End If
        Next
        If Trim(rc) = "" Then
            If tc = "" Then
                Dim tc1 As Object
                tc1 = ""
                For Each c As Object In ltestcentre.Items
                    st1 = c
                    If Trim(tc1) = "" Then
                        tc1 = tc1 & "'" & st1.ToString.Substring(0, 3) & "'"
                    Else
                        tc1 = tc1 & ",'" & st1.ToString.Substring(0, 3) & "'"
                    End If
                Next
            Else
                sqlst = sqlst
            End If
        Else
            If InStr(sqlst, "where") > 0 Then
                sqlst = sqlst & " AND " & rc
            Else


            End If

        End If


        Dim pc As Object
        pc = ""
        For Each c As Object In lprogram.CheckedItems
            st1 = c
            If Trim(pc) = "" Then
                pc = st1.ToString.Substring(0, 4)
            Else
                pc = pc & "," & st1.ToString.Substring(0, 4)
            End If
        Next
        If Trim(pc) = "" Then
            sqlst = sqlst
        Else
            sqlst = sqlst & " AND " & pc

        End If

        Dim tdate As Object
        tdate = ""

        ' The checked dd/MM/yyyy dates become a comma list of yyyy-MM-dd values.
        For Each c As String In ltestdate.CheckedItems
            st1 = c
            If Trim(tdate) = "" Then
                tdate = Date.ParseExact(st1, "dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture).ToString("yyyy-MM-dd")
            Else
                tdate = tdate & "," & Date.ParseExact(st1, "dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture).ToString("yyyy-MM-dd")
            End If
        Next
        If Trim(tdate) = "" Then
            sqlst = sqlst
        Else
            sqlst = sqlst & " AND " & tdate
        End If
        sqlst = sqlst & " order by testdate "
        Dim cn1 As New SqlClient.SqlConnection(CN3)
        Dim cm As New SqlClient.SqlCommand
        cm.CommandType = CommandType.StoredProcedure
        ' Only the procedure name differs from Export_Click. The five parameters and their
        ' empty-to-DBNull rules are the same.
        cm.CommandText = "nsqp1"
        cm.CommandTimeout = 5000
        cm.Parameters.Clear()

        Dim p3 As SqlClient.SqlParameter = New SqlClient.SqlParameter("@testdates", SqlDbType.NVarChar)

        cm.Parameters.Add(p3)
        p3.Value = tdate

        Dim p4 As SqlClient.SqlParameter = New SqlClient.SqlParameter("@controlcentres", SqlDbType.NVarChar)


        cm.Parameters.Add(p4)
        ' As in Export_Click, the centre list keeps its commas, while the test centre and program
        ' lists below lose theirs.
        If Replace(rc, "'", "") = "" Then
            p4.Value = DBNull.Value
        Else
            p4.Value = Replace(rc, "'", "")
        End If

        Dim p5 As SqlClient.SqlParameter = New SqlClient.SqlParameter("@testcentres", SqlDbType.NVarChar)


        cm.Parameters.Add(p5)
        If Replace(tc, ",", "") = "" Then
            p5.Value = DBNull.Value
        Else
            p5.Value = Replace(tc, ",", "")
        End If

        Dim p6 As SqlClient.SqlParameter = New SqlClient.SqlParameter("@programs", SqlDbType.NVarChar)


        cm.Parameters.Add(p6)
        If Replace(pc, ",", "") = "" Then
            p6.Value = DBNull.Value
        Else
            p6.Value = Replace(pc, ",", "")
        End If

        Dim p7 As SqlClient.SqlParameter = New SqlClient.SqlParameter("@fields", SqlDbType.NVarChar)


        cm.Parameters.Add(p7)
        p7.Value = st

        cm.Connection = cn1
        ds = New DataSet
        Dim da As New SqlClient.SqlDataAdapter(cm)
        da.SelectCommand = cm
        da.Fill(ds)
        cn1.Close()
        Dim morerows As Object

        morerows = 0

        ' Same 65000-row threshold and 50000-row first sheet as Export_Click.
        If ds.Tables(0).Rows.Count > 65000 Then
            morerows = 1
        End If

        Dim exptb As New DataTable
        For i1 = 0 To ds.Tables(0).Columns.Count - 1

            exptb.Columns.Add(ds.Tables(0).Columns(i1).ColumnName)
        Next
        For i1 = 0 To ds.Tables(0).Rows.Count - 1
            dr = Nothing
            dr = exptb.NewRow()
            For i2 = 0 To ds.Tables(0).Columns.Count - 1
                dr(i2) = "'" & ds.Tables(0).Rows(i1).ItemArray(i2)
            Next
            exptb.Rows.Add(dr)
        Next
        xlApp = New Microsoft.Office.Interop.Excel.ApplicationClass
        Dim xlWorkBook As Microsoft.Office.Interop.Excel.Workbook
        Dim xlWorkSheet As Microsoft.Office.Interop.Excel.Worksheet
        xlWorkBook = xlApp.Workbooks.Add
        xlWorkSheet = xlWorkBook.ActiveSheet
        xlWorkSheet.Activate()

        dt = ds.Tables(0)

        Dim colindex As Integer = 0
        Dim rowindex As Integer = 0


        For Each col5 In dt.Columns


            colindex = colindex + 1

            xlApp.Cells(1, colindex) = col5.ColumnName

            xlApp.Rows(1).Font.Bold = True

        Next
        Dim limit
        limit = 0
        If morerows = 1 Then
            limit = 50000
        Else
            limit = dt.Rows.Count
        End If
        ' Fills sheet 1 up to limit, using the shared field i as the row counter.
        For i = 0 To limit - 1
            rowindex = rowindex + 1
            colindex = 0
            For Each col5 In dt.Columns
                colindex = colindex + 1
                xlApp.Cells(rowindex + 1, colindex) = "'" & dt.Rows(i)(col5.ColumnName)
            Next
        Next
        xlWorkSheet.Columns.AutoFit()
        If morerows = 1 Then
            rowindex = 0
            colindex = 0
            ' A second sheet is added only when the new workbook has fewer than two. The header is
            ' then rewritten in its row 1.
            If xlWorkBook.Sheets.Count < 2 Then xlWorkBook.Sheets.Add(After:=xlWorkSheet)
            xlWorkSheet = xlApp.Sheets(2)
            xlWorkSheet.Activate()

            For Each col5 In dt.Columns


                colindex = colindex + 1
                xlApp.Cells(1, colindex) = col5.ColumnName
                xlApp.Rows(1).Font.Bold = True
            Next
            ' The remaining rows, from limit onward, go to sheet 2, starting at Excel row 2.
            For i = limit To dt.Rows.Count - 1
                rowindex = rowindex + 1
                colindex = 0
                For Each col5 In dt.Columns
                    colindex = colindex + 1
                    xlApp.Cells(rowindex + 1, colindex) = "'" & dt.Rows(i)(col5.ColumnName)
                Next
            Next
            xlWorkSheet.Columns.AutoFit()

        End If
        Dim fs As FileStream
        Dim fileexists As Boolean = False
        Try
            fs = File.OpenWrite(strFileName)
            fs.Close()
        Catch ex As Exception
            fileexists = False

        End Try
        ' The workbook is saved and shown only when the dialog is confirmed. Unlike Export_Click,
        ' nothing is logged afterwards.
        With exportmailid.SaveFileDialog1
            If .ShowDialog = DialogResult.OK Then

                strFileName = .FileName
                If File.Exists(strFileName) = True Then
                    File.Delete(strFileName)
                End If
                xlWorkBook.SaveAs(strFileName, , , , , , Microsoft.Office.Interop.Excel.XlSaveAsAccessMode.xlNoChange)
                xlApp.Workbooks.Open(strFileName)
                xlApp.Visible = True
            Else


            End If
        End With
    End Sub


End Class
