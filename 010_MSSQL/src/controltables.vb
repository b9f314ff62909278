''' <summary>
''' Keeps fee and test-result tables through OleDb and SqlClient, with the action chosen by the
''' global TABLENO. On load it either lists feeheads (TABLENO 2) or fills fieldlist with the column
''' names of testresultsnew, which Button1 turns into a free-text search that falls back to
''' testresults. For TABLENO 3, Button3 loads feedetails for editing after chkrights passes, and
''' Button4 writes the edits back through the daMaster1 adapter, the command builder and the tn
''' table name that Button3 set up. Button5 imports an Excel sheet by running sp_clearfeedetails1,
''' inserting each row through insertrec, and running sp_copyfeedetails1 only when no insert
''' reported an error.
''' </summary>
Public Class controltables
    Public tn
    Dim cb As OleDb.OleDbCommandBuilder
    ''' <summary>
    ''' Returns True only when the user passes both checks on the security row with rights 'EFD':
    ''' the centre check on column 2 against ccode, then the programme check on column 3 against
    ''' pcode. There is no As clause, so the result is an Object that callers compare with True.
    ''' </summary>
    Function chkrights()
        Dim prog As Object = ""
        Dim pc As Object = ""
        Dim i As Object = 0
        Dim i1 As Object
        Dim chk As Object = False
        Dim chk1 As Object = False
        ' Substring(0, 5) throws when Form1.regby holds fewer than five characters. Single quotes
        ' are doubled so the user id stays inside the SQL literal.
        mastersql1("select * from security where userid='" & Replace(Form1.regby.Text.Substring(0, 5), "'", "''") & "' and rights= 'EFD'", "security")
        If dsMaster1.Tables(0).Rows.Count > 0 Then


            ' The list is rebuilt so that every entry, the last included, ends in exactly one
            ' comma, which the loop below uses as its terminator, e.g. "AB01,CD*," becomes
            ' "AB01,CD*" and then "AB01,CD*,".
            prog = dsMaster1.Tables(0).Rows(0).Item(2).ToString
            prog = prog.ToString.TrimEnd(",")
            prog = prog & ","
            ' This tests for the code as a whole entry of the raw list, or the whole field equal to "*". Column 2
            ' of the security row holds centres and column 3 holds programmes, by position.
            If (Trim(ccode.Text) <> "" And InStr("," & dsMaster1.Tables(0).Rows(0).Item(2).ToString & ",", "," & Trim(ccode.Text) & ",") > 0) Or dsMaster1.Tables(0).Rows(0).Item(2).ToString = "*" Then
                chk = True
            Else
                ' After the comma is appended above, prog always contains a comma, so this branch
                ' is taken whenever the direct match fails.
                If InStr(prog, "*") > 0 Or InStr(prog, ",") > 0 Then
                    ' Each "*" becomes the SQL LIKE wildcard, so the entry "CD*" is queried as
                    ' "CD%".
                    prog = Replace(prog, "*", "%")
                    Do While InStr(prog, ",") > 0
                        ' pc is the entry before the first comma, e.g. "CD%" from "CD%,".
                        pc = Mid(prog, 1, InStr(prog, ",") - 1)
                        mastersql("select studycentrecode from studycentres where studycentrecode like '" & Replace(pc, "'", "''") & "'", "programs")
                        For i = 0 To dsMaster.Tables(0).Rows.Count - 1 Step 1
                            ' This is a containment test, not equality: Substring(4, 2) takes the
                            ' fifth and sixth characters of the trimmed centre code, and any
                            ' matched studycentrecode that contains them passes. Substring throws
                            ' when ccode is shorter than six characters.
                            If InStr(dsMaster.Tables(0).Rows(i).Item(0).ToString, Trim(ccode.Text).Substring(4, 2)) > 0 Then
                                chk = True
                            Else
                            End If
                        Next
                        ' Replace starting at 1 with count 1 removes only the first occurrence,
                        ' which is the leading entry and its comma, so "AB01,CD%," becomes "CD%,".
                        ' The list shrinks each pass, and the loop ends once no comma is left.
                        prog = Replace(prog, Mid(prog, 1, InStr(prog, ",")), "", 1, 1)
                    Loop

                End If

            End If
        End If
        ' The programme check runs only after the centre check passed, so a failed centre check
        ' skips it entirely.
        If chk = True Then
            Dim prog1 As Object = ""
            Dim pc1 As Object = ""


            mastersql1("select * from security where userid='" & Replace(Form1.regby.Text.Substring(0, 5), "'", "''") & "' and rights= 'EFD'", "security")
            If dsMaster1.Tables(0).Rows.Count > 0 Then


                prog1 = dsMaster1.Tables(0).Rows(0).Item(3).ToString
                prog1 = prog1.ToString.TrimEnd(",")
                prog1 = prog1 & ","
                ' Same rule as the centre test: the code passes as a whole comma-separated entry
                ' of column 3, or when the whole field is "*".
                If (Trim(pcode.Text) <> "" And InStr("," & dsMaster1.Tables(0).Rows(0).Item(3).ToString & ",", "," & Trim(pcode.Text) & ",") > 0) Or dsMaster1.Tables(0).Rows(0).Item(3).ToString = "*" Then
                    chk1 = True
                Else
                    If InStr(prog1, "*") > 0 Or InStr(prog1, ",") > 0 Then
                        prog1 = Replace(prog1, "*", "%")
                        Do While InStr(prog1, ",") > 0
                            MsgBox(prog1)
                            pc = Mid(prog1, 1, InStr(prog1, ",") - 1)
                            ' The programs result is read from dsMaster1, the same set the
                            ' security row came from, so prog1 must already hold the copied list
                            ' before this query runs. Note that the entry goes into pc, not pc1.
                            mastersql1("select programcode from programs where programcode like '" & Replace(pc, "'", "''") & "'", "programs")
                            For i1 = 0 To dsMaster1.Tables(0).Rows.Count - 1 Step 1
                                ' Unlike the centre check, a programme passes only when a matched
                                ' programcode equals the trimmed pcode exactly.
                                If dsMaster1.Tables(0).Rows(i1).Item(0).ToString = Trim(pcode.Text) Then
                                    chk1 = True
                                Else
                                End If
                            Next
                            prog1 = Replace(prog1, Mid(prog1, 1, InStr(prog1, ",")), "", 1, 1)
                        Loop

                    End If

                End If
            End If
        End If
        If chk = True And chk1 = True Then
            Return True
        Else : Return False
        End If
    End Function

    Private Sub controltables_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load

        modGlob.Change_Resolution(Me, True)
        ' TABLENO 2 only shows feeheads. Every other value prepares the testresultsnew search
        ' fields and the default centre code.
        If TABLENO = 2 Then
            viewTableMaster("Select * from feeheads", "schol", dgboard)
        Else
            ' The rows for regno '999' are read here; fieldlist below takes its entries from this
            ' result's column set.
            mastersql("Select * from testresultsnew where regno='999'", "registration")
            ' tb1 gets one column per result column, by name, and a copy of each row's values by
            ' position.
            Dim tb1 As New DataTable
            For i = 0 To dsMaster.Tables(0).Columns.Count - 1
                tb1.Columns.Add(dsMaster.Tables(0).Columns(i).ColumnName)
            Next

            Dim r As DataRow = Nothing
            For i = 0 To dsMaster.Tables(0).Rows.Count - 1
                r = Nothing
                r = tb1.NewRow()
                For j = 0 To dsMaster.Tables(0).Columns.Count - 1
                    r(j) = dsMaster.Tables(0).Rows(i).ItemArray(j)
                Next
                tb1.Rows.Add(r)
            Next


            Dim dt As DataTable = dsMaster.Tables(0)


            Dim ci As Integer = 0


            Dim columnCount As Integer = 0

            ' Each column name of the testresultsnew result becomes an entry in fieldlist, so only
            ' these names can appear in Button1's search condition.
            For Each dc As DataColumn In dt.Columns
                ci += 1


                fieldlist.Items.Add(dc.ColumnName)
            Next


            ccode.Text = DEFAULTRCCODE
        End If
    End Sub


    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        ' A search needs both a non-blank text and at least one ticked field. Otherwise the
        ' message below is shown and nothing is queried.
        If Trim(tnum.Text) <> "" And fieldlist.CheckedItems.Count > 0 Then
            dgboard.DataMember = Nothing
            dgboard.Refresh()
            Dim rc
            rc = dgboard.RowCount
            Dim s As Object = ""
            Dim f1 As String
            Dim srchstr As Object = ""
            ' Each ticked field adds a substring LIKE test joined by OR, e.g. fields regno and
            ' name with text ab give "regno like '%ab%' or name like '%ab%' or ".
            For Each f1 In fieldlist.CheckedItems
                srchstr = srchstr & f1.ToString & " like '%" & Replace(Trim(tnum.Text), "'", "''") & "%' or "

            Next
            ' Trimming spaces, then "r", then "o" strips the trailing " or ", leaving "... like
            ' '%ab%' " with one space. The order matters, since "o" is not at the end until "r" is
            ' gone.
            srchstr = srchstr.TrimEnd(" ")
            srchstr = srchstr.TrimEnd("r")
            srchstr = srchstr.TrimEnd("o")

            s = "select * from testresultsnew  where " & srchstr

            viewTableMaster(s, "ct", dgboard)
            ' The testresultsnew result is kept when it holds any record. With none, the same
            ' condition reruns on testresults.
            If dgboard.RowCount > 1 OrElse (dgboard.RowCount = 1 AndAlso Not dgboard.Rows(0).IsNewRow) Then
                Label4.Text = "Displaying  " & dgboard.RowCount & " records from Testresults - New table."
            Else
                s = "select * from testresults  where " & srchstr
                viewTableMaster(s, "ct", dgboard)
                Label4.Text = "Displaying  " & dgboard.RowCount & " records from Testresults table."
            End If

        Else
            MsgBox("Please give a search condition and select field to search.")
        End If
    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click

        ' Both cases filter centre and programme as substrings, so "AB" also matches "XAB1". Any
        ' other TABLENO does nothing.
        Select Case TABLENO
            Case 3
                ' For fee details, all three inputs are required. The date text is parsed with
                ' Convert.ToDateTime under the current culture and sent as yyyy-MM-dd, and an
                ' unparseable date throws.
                If ccode.Text <> "" And pcode.Text <> "" And ctdate.Text <> "" Then
                    dgboard.DataSource = Nothing
                    viewTableMaster("Select * from feedetails where centres like '%" & Replace(Trim(ccode.Text), "'", "''") & "%' and programcode like '%" & Replace(Trim(pcode.Text), "'", "''") & "%' and testdate='" & Convert.ToDateTime(ctdate.Text).ToString("yyyy-MM-dd") & "' and donotshow is null order by feeplancode,insdate,feecategory", "feedet", dgboard)
                    MsgBox("Refreshed")
                Else : MsgBox("Please Enter all details.")

                End If
            Case 4
                If ccode.Text <> "" And pcode.Text <> "" Then
                    dgboard.DataSource = Nothing
                    ' Schedules need no date and are ordered by years.
                    viewTableMaster("Select * from eschedule where centrecode like '%" & Replace(Trim(ccode.Text), "'", "''") & "%' and programcode like '%" & Replace(Trim(pcode.Text), "'", "''") & "%' order by years ", "esched", dgboard)
                    MsgBox("Refreshed")
                Else : MsgBox("Please Enter all details.")

                End If

            Case Else

        End Select
    End Sub

    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        ' The base condition treats a null donotshow and an empty one the same, so rows with any
        ' other donotshow value are left out.
        Dim s As Object = " isnull(donotshow,'')='' "
        Dim strate As Object
        If ccode.Text <> "" And pcode.Text <> "" Then
            Select Case TABLENO
                Case 3

                    ' Button4 is shown as soon as the rights check passes, before the data is
                    ' loaded.
                    If chkrights() = True Then
                        Button4.Visible = True
                        If conMaster1.State = ConnectionState.Open Then
                            conMaster1.Close()
                        End If
                        ' conMaster1 is closed when open, then reopened on CN4, so the edit grid
                        ' always reads through that connection string.
                        conMaster1.ConnectionString = CN4
                        conMaster1.Open()
                        If conMaster1.State = ConnectionState.Open Then
                            SERVERALIVE = True
                        Else
                            SERVERALIVE = False
                        End If


                        If SERVERALIVE = True Then
                            If Trim(ccode.Text) <> "" Then
                                s = s & " and centres like '%" & Replace(Trim(ccode.Text), "'", "''") & "%'"
                            End If

                            If Trim(pcode.Text) <> "" Then
                                s = s & " and  programcode like '%" & Replace(Trim(pcode.Text), "'", "''") & "%' "
                            End If
                            ' Here the date is optional, unlike in Button2. When given, it is
                            ' parsed the same way and sent as yyyy-MM-dd.
                            If Trim(ctdate.Text) <> "" Then
                                s = s & "  and testdate='" & Convert.ToDateTime(ctdate.Text).ToString("yyyy-MM-dd") & "'"
                            End If
                            daMaster1 = Nothing
                            cb = Nothing


                            ' The command builder below generates the update command from this
                            ' select. That only works when the select returns a primary key or
                            ' unique column, so the column list must keep one.
                            daMaster1 = New OleDb.OleDbDataAdapter("Select centres,testdate,feeplancode,validity,programcode,feehead,amount,strate,insdate,mode,feecategory,company,chequefavour,payableat,donotshow,refundable,tobecollected,sno from feedetails where " & s, conMaster1)

                            ' Clear drops the rows and Reset drops the tables and schema, so Fill
                            ' creates table tn afresh with the columns of this select.
                            dsMaster1.Clear()
                            dsMaster1.Reset()
                            tn = "feedet"
                            dgboard.Refresh()
                            dgboard.DataSource = Nothing
                            dgboard.DataMember = Nothing
                            dgboard.ReadOnly = False
                            daMaster1.Fill(dsMaster1, tn)
                            ' The command builder is bound to daMaster1 after Fill. Button4's
                            ' Update relies on it to produce the UPDATE statement.
                            cb = New OleDb.OleDbCommandBuilder(daMaster1)
                            dgboard.DataSource = dsMaster1.Tables(tn)
                            dgboard.ForeColor = System.Drawing.Color.Blue

                            dgboard.AlternatingRowsDefaultCellStyle.ForeColor = System.Drawing.Color.Crimson
                            dgboard.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
                            dgboard.AllowUserToDeleteRows = False
                            dgboard.AllowUserToAddRows = False
                            ' Every column is locked first. Then only indexes 3 (validity) and 14
                            ' (donotshow) in the select's order are made editable, so reordering
                            ' the column list changes which fields can be edited.
                            For i = 0 To dgboard.ColumnCount - 1
                                dgboard.Columns.Item(i).ReadOnly = True
                            Next
                            dgboard.Columns.Item(3).ReadOnly = False
                            dgboard.Columns.Item(14).ReadOnly = False

                        End If
                    End If
                Case 4

            End Select


        End If
    End Sub

    Private Sub Button4_Click(sender As System.Object, e As System.EventArgs) Handles Button4.Click
        ' The adapter and table name come from the last Button3 load. If Update throws, the
        ' success message and the hiding of the button are skipped.
        daMaster1.Update(dsMaster1, tn)
        MsgBox("Saved Successfully.")


        ' Hiding the button means another save needs a fresh Button3 load that passes the rights
        ' check.
        Button4.Visible = False

    End Sub

    Private Sub controltables_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        formback(Me, e)
    End Sub

    Private Sub dgboard_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgboard.CellContentClick

    End Sub

    Private Sub dgboard_Paint(sender As System.Object, e As System.Windows.Forms.PaintEventArgs) Handles dgboard.Paint
        ' An empty grid gets the form background drawn over it, and the label shows the row count
        ' either way.
        If dgboard.RowCount = 0 Then
            formback(dgboard, e)
            Label4.Text = "Displaying 0 record."
        Else
            Label4.Text = "Displaying " & dgboard.RowCount & " records."
        End If
    End Sub

    Private Sub pcode_LostFocus(sender As Object, e As System.EventArgs) Handles pcode.LostFocus

    End Sub

    Private Sub ctdate_GotFocus(sender As Object, e As System.EventArgs) Handles ctdate.GotFocus
        ' Each time the box gets focus, its list is rebuilt with the distinct test dates for the
        ' current centre and programme patterns, newest first, shown as dd-MMM-yyyy. Button2 and
        ' Button3 parse that text back with Convert.ToDateTime.
        ctdate.Items.Clear()
        tempsql("Select distinct testdate from feedetails where centres like '%" & Replace(Trim(ccode.Text), "'", "''") & "%' and programcode like '%" & Replace(Trim(pcode.Text), "'", "''") & "%' order by testdate desc ", "feedet")
        For i = 0 To dsMaster2.Tables(0).Rows.Count - 1 Step 1
            ctdate.Items.Add((Convert.ToDateTime(dsMaster2.Tables(0).Rows(i).Item(0)).ToString("dd-MMM-yyyy")))
        Next
    End Sub

    Private Sub ctdate_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles ctdate.SelectedIndexChanged

    End Sub

    Private Sub Button5_Click(sender As System.Object, e As System.EventArgs) Handles Button5.Click

        ' Import is offered only for fee details and only after chkrights passes.
        If TABLENO = 3 Then
            If chkrights() = True Then
                Dim ds As New DataSet
                Dim conn As New OleDb.OleDbConnection
                Dim da As New OleDb.OleDbDataAdapter
                Dim builder As New OleDb.OleDbCommandBuilder
                Dim cmd As New OleDb.OleDbCommand
                Dim ds1 As New DataSet
                Dim result As Integer = 0
                Dim sourcefile As Object = ""

                Dim fdlg As New OpenFileDialog

                With fdlg
                    .InitialDirectory = "C:\"
                    .DefaultExt = "*.xlsx"
                    .Filter = "xlsx(*.xlsx)|*.xlsx"
                    If .ShowDialog = Windows.Forms.DialogResult.OK Then
                        sourcefile = .FileName
                    Else
                        Exit Sub
                    End If
                End With
                ' The connection string is set only for a path containing ".xlsx". HDR=YES makes
                ' the sheet's first row the column names checked below.
                If InStr(sourcefile, ".xlsx") > 0 Then
                    conn.ConnectionString =
                        "Provider=Microsoft.ACE.OLEDB.12.0;" & _
                        "Data Source=" & sourcefile & ";" & _
                        "Extended Properties=""Excel 12.0 Xml;HDR=YES"";"
                End If
                Try
                    conn.Open()


                    ' The sheet must be named Sheet1. The same message covers a wrong sheet name
                    ' and a file held open elsewhere.
                    cmd = New OleDb.OleDbCommand("Select  * from [Sheet1$]", conn)

                    da.SelectCommand = cmd
                    ds1.Clear()
                    da.Fill(ds1, "s1")
                    conn.Close()
                Catch ex As Exception
                    MessageBox.Show(" Sheet Name should be Sheet1 or Excel file is opened.")
                    conn.Close()
                    Exit Sub
                End Try

                Dim colnamee() As String = New String(20) {}
                ' These seventeen headers must appear in this order as the first seventeen sheet
                ' columns. The comparison trims and ignores case, and extra columns to the right
                ' are allowed.
                Dim str() As Object = {"centres", "testdate", "feeplancode", _
                        "validity", "programcode", "feehead", "amount", "strate", "insdate", "mode", _
                        "feecategory", "company", "chequefavour", "payableat", "donotshow", "refundable", "tobecollected"}

                If ds1.Tables("s1").Columns.Count < str.Length Then
                    MsgBox("The sheet should have " & str.Length.ToString & " columns.")
                    Exit Sub
                End If
                For j = 0 To str.Length - 1 Step 1
                    If Trim(UCase(str(j))) = Trim(UCase(ds1.Tables("s1").Columns.Item(j).ToString)) Then
                    Else
                        MsgBox("The column name " & ds1.Tables("s1").Columns.Item(j).ToString & " should be " & str(j))
                        Exit Sub
                    End If
                Next
                Try
                    ' The clear runs before any insert. If it fails, the import stops before
                    ' anything is inserted.
                    cleartable()
                Catch ex As Exception
                    MsgBox("Error in clearing the table: " & ex.Message)
                    Exit Sub
                End Try
                ' Each failed row gets its own message with its one-based row number, and any
                ' failure at all prevents copytable from running.
                Dim err = 0
                For i = 0 To ds1.Tables("s1").Rows.Count - 1 Step 1
                    Dim msgstring As Object = ""
                    Try
                        msgstring = insertrec(ds1, i)
                    Catch ex As Exception
                        msgstring = "Error " & ex.Message
                    End Try

                    ' A row counts as failed when the returned text contains "Error" anywhere,
                    ' whether from a caught exception or from the procedure's own first cell.
                    If InStr(msgstring, "Error") > 0 Then
                        MsgBox("Error in insert record " & (i + 1).ToString)
                        err = err + 1
                    End If

                Next
                If err = 0 Then
                    Try
                        copytable()
                        MsgBox("Sucessfully Loaded")
                    Catch ex As Exception
                        MsgBox("Error in copying the records: " & ex.Message)
                    End Try
                Else

                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' Sends one sheet row to sp_insertfeedetails and returns the first cell of the first row of
    ''' the result. Sixteen parameters are built, and sheet column 14 (donotshow) is not sent, so
    ''' refundable and tobecollected come from columns 15 and 16. The row index is a Short, so row
    ''' numbers above 32767 overflow when Button5 passes them.
    ''' </summary>
    Private Function insertrec(ByRef ds As DataSet, ByVal i As Short) As String
        Dim dt As New DataTable
        Dim sqlcom As System.Data.SqlClient.SqlCommand
        sqlcom = New System.Data.SqlClient.SqlCommand("sp_insertfeedetails")

        sqlcom.CommandType = CommandType.StoredProcedure
        Dim params(15) As System.Data.SqlClient.SqlParameter
        params(0) = New System.Data.SqlClient.SqlParameter("@centres", System.Data.SqlDbType.VarChar, 500)
        params(0).Direction = ParameterDirection.Input
        params(0).Value = ds.Tables(0).Rows(i).Item(0).ToString

        params(1) = New System.Data.SqlClient.SqlParameter("@testdate", System.Data.SqlDbType.VarChar, 10)
        params(1).Direction = ParameterDirection.Input
        ' Both date columns go through Convert.ToDateTime and are sent as yyyy-MM-dd text, so a
        ' blank or non-date cell throws. Button5 catches that and counts the row as failed.
        params(1).Value = Convert.ToDateTime(ds.Tables(0).Rows(i).Item(1)).ToString("yyyy-MM-dd")

        params(2) = New System.Data.SqlClient.SqlParameter("@feeplancode", System.Data.SqlDbType.VarChar, 500)
        params(2).Direction = ParameterDirection.Input
        params(2).Value = ds.Tables(0).Rows(i).Item(2).ToString

        params(3) = New System.Data.SqlClient.SqlParameter("@validity", System.Data.SqlDbType.VarChar, 10)
        params(3).Direction = ParameterDirection.Input
        params(3).Value = Convert.ToDateTime(ds.Tables(0).Rows(i).Item(3)).ToString("yyyy-MM-dd")

        params(4) = New System.Data.SqlClient.SqlParameter("@programcode", System.Data.SqlDbType.VarChar, 500)
        params(4).Direction = ParameterDirection.Input
        params(4).Value = ds.Tables(0).Rows(i).Item(4).ToString

        params(5) = New System.Data.SqlClient.SqlParameter("@feehead", System.Data.SqlDbType.VarChar, 500)
        params(5).Direction = ParameterDirection.Input
        params(5).Value = ds.Tables(0).Rows(i).Item(5).ToString

        params(6) = New System.Data.SqlClient.SqlParameter("@amount", System.Data.SqlDbType.BigInt)
        params(6).Direction = ParameterDirection.Input
        ' amount and strate are passed as text and converted to BigInt and Decimal(10,2) by the
        ' provider when the command runs.
        params(6).Value = ds.Tables(0).Rows(i).Item(6).ToString

        params(7) = New System.Data.SqlClient.SqlParameter("@strate", System.Data.SqlDbType.Decimal, 10, 2)
        params(7).Direction = ParameterDirection.Input
        params(7).Value = ds.Tables(0).Rows(i).Item(7).ToString

        params(8) = New System.Data.SqlClient.SqlParameter("@insdate", System.Data.SqlDbType.VarChar, 100)
        params(8).Direction = ParameterDirection.Input
        params(8).Value = ds.Tables(0).Rows(i).Item(8).ToString

        params(9) = New System.Data.SqlClient.SqlParameter("@mode", System.Data.SqlDbType.VarChar, 100)
        params(9).Direction = ParameterDirection.Input
        params(9).Value = ds.Tables(0).Rows(i).Item(9).ToString

        params(10) = New System.Data.SqlClient.SqlParameter("@feecategory", System.Data.SqlDbType.VarChar, 500)
        params(10).Direction = ParameterDirection.Input
        params(10).Value = ds.Tables(0).Rows(i).Item(10).ToString

        params(11) = New System.Data.SqlClient.SqlParameter("@company", System.Data.SqlDbType.VarChar, 500)
        params(11).Direction = ParameterDirection.Input
        params(11).Value = ds.Tables(0).Rows(i).Item(11).ToString

        params(12) = New System.Data.SqlClient.SqlParameter("@chequefavour", System.Data.SqlDbType.VarChar, 500)
        params(12).Direction = ParameterDirection.Input
        params(12).Value = ds.Tables(0).Rows(i).Item(12).ToString

        params(13) = New System.Data.SqlClient.SqlParameter("@payableat", System.Data.SqlDbType.VarChar, 500)
        params(13).Direction = ParameterDirection.Input
        params(13).Value = ds.Tables(0).Rows(i).Item(13).ToString

        params(14) = New System.Data.SqlClient.SqlParameter("@refundable", System.Data.SqlDbType.VarChar, 500)
        params(14).Direction = ParameterDirection.Input
        params(14).Value = ds.Tables(0).Rows(i).Item(15).ToString

        params(15) = New System.Data.SqlClient.SqlParameter("@tobecollected", System.Data.SqlDbType.VarChar, 100)
        params(15).Direction = ParameterDirection.Input
        params(15).Value = ds.Tables(0).Rows(i).Item(16).ToString

        sqlcom.Parameters.Clear()

        ' i is reused as the loop counter here, which is possible because the row values have
        ' already been read.
        For i = 0 To params.Length - 1
            sqlcom.Parameters.Add(params(i))
        Next

        Dim da As Object = New System.Data.SqlClient.SqlDataAdapter(sqlcom)

        sqlcom.Connection = OpenConnection()
        Try
            da.Fill(dt)

        Catch excep As Exception
            ' On failure, dt gets a single "desc" cell beginning with "Error", which is the marker
            ' Button5 looks for.
            dt.Columns.Add("desc", Type.GetType("System.String"))
            dt.Rows.Add("Error " & excep.ToString())
        End Try

        newreg.CloseConnection(sqlcom.Connection)

        ' If the procedure returns no rows, Rows(0) throws. Button5 catches this and treats the
        ' row as failed.
        Return dt.Rows(0)(0).ToString

    End Function
    ''' <summary>
    ''' Opens a SqlConnection on CN3. If Open fails, the closed connection is still returned, and
    ''' SqlDataAdapter.Fill then tries to open it itself, so the failure surfaces inside the
    ''' caller's Try.
    ''' </summary>
    Private Function OpenConnection() As SqlClient.SqlConnection
        Dim cn As New SqlClient.SqlConnection(CN3)
        Try


            cn.Open()
        Catch ex As Exception

        End Try
        Return cn
    End Function
    ''' <summary>
    ''' Runs sp_clearfeedetails1 and closes the connection on both paths. It rethrows so that
    ''' Button5 can stop the import before inserting.
    ''' </summary>
    Private Sub cleartable()

        Dim dt As New DataTable
        Dim sqlcom As SqlClient.SqlCommand
        sqlcom = New SqlClient.SqlCommand("sp_clearfeedetails1")


        sqlcom.CommandType = CommandType.StoredProcedure


        Dim da As Object = New SqlClient.SqlDataAdapter(sqlcom)

        sqlcom.Connection = OpenConnection()
        Try
            da.Fill(dt)

        Catch excep As Exception
            dt.Columns.Add("desc", Type.GetType("System.String"))
            dt.Rows.Add("Error " & excep.ToString())
            newreg.CloseConnection(sqlcom.Connection)
            Throw
        End Try

        newreg.CloseConnection(sqlcom.Connection)

    End Sub
    ''' <summary>
    ''' Runs sp_copyfeedetails1 after every row has been inserted. Like cleartable, it closes the
    ''' connection before rethrowing, and Button5 reports the error.
    ''' </summary>
    Private Sub copytable()

        Dim dt As New DataTable
        Dim sqlcom As SqlClient.SqlCommand
        sqlcom = New SqlClient.SqlCommand("sp_copyfeedetails1")


        sqlcom.CommandType = CommandType.StoredProcedure


        Dim da As Object = New SqlClient.SqlDataAdapter(sqlcom)

        sqlcom.Connection = OpenConnection()
        Try
            da.Fill(dt)

        Catch excep As Exception
            dt.Columns.Add("desc", Type.GetType("System.String"))
            dt.Rows.Add("Error " & excep.ToString())
            newreg.CloseConnection(sqlcom.Connection)
            Throw
        End Try

        newreg.CloseConnection(sqlcom.Connection)

    End Sub

End Class
