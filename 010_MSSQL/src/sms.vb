' Fetches SMS credit balances, moves SMS credits to a study centre and runs several record tasks
' against the program's databases and Excel sheets. On load, the form checks the first five
' characters of the registration text on Form1. If they match, it reads two credit balances over
' HTTP and fills two study-centre lists whose positions correspond. The credit transfer,
' registration cancellation and eschedule edits run through tempsql, whose results are read back
' from dsMaster2 under the name given as its second argument. The Excel buttons read a sheet
' through the Jet OLE DB provider. Button4_Click writes generated web codes into a new workbook,
' and Button5_Click and Button6_Click insert schedule rows one by one into one of two databases.
' The eschedule date edit expects Button2_Click to have found and locked the key first.
Imports System.Net
Imports System.Net.Mail
Imports System.IO
Public Class sms

    ''' <summary>
    ''' Has no Handles clause. It appends a fixed query string to the smsIntegraUrl setting, sends
    ''' one GET and shows only the first line of the reply. Any failure while building, sending or
    ''' reading ends in one generic message.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim oRequest As HttpWebRequest
        Dim oResponse As HttpWebResponse = Nothing
        Dim oReader As StreamReader, sHTML As String
        Try
            Dim sSendURL As String = My.Settings.smsIntegraUrl & "/smsweb/desktop_sms/desktopsms.asp?uid=demo user&pwd=YOUR_PASSWORD&mobile=9000000000&msg=Don't waste your time.&sid=SOLRENOR&dtNow=2010-09-25"

            oRequest = HttpWebRequest.Create(sSendURL)
            oResponse = oRequest.GetResponse()
            oReader = New StreamReader(oResponse.GetResponseStream())
            sHTML = oReader.ReadLine()
            MsgBox(sHTML)
        Catch ex As Exception
            MsgBox("Sms could not be send.")
        End Try
    End Sub

    Private Sub sms_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Change_Resolution(Me, True)
        ' Only text whose first five characters equal one of the two listed prefixes goes on;
        ' anything else gets the refusal and the form closes. Text shorter than five characters
        ' makes Substring throw here, outside the Try.
        If (Form1.regby.Text.ToString.Substring(0, 5) = "13983" Or Form1.regby.Text.ToString.Substring(0, 5) = "14031") Then
            Dim oRequest As HttpWebRequest, oReader As StreamReader, sHTML As String, oResponse As HttpWebResponse = Nothing
            Try


                ' Both credit queries and both list loads share one Try, so a failure in the first
                ' request skips everything after it and shows a single message.
                oRequest = HttpWebRequest.Create(My.Settings.chandnasSmsUrl & "/api/credits.php?workingkey=YOUR_WORKING_KEY")
                oResponse = oRequest.GetResponse()
                oReader = New StreamReader(oResponse.GetResponseStream())
                sHTML = oReader.ReadLine()
                oReader.Close()
                oResponse.Close()
                ' Strips the known reply prefix and lets Val read the leading number: a reply of
                ' 'Your available credits is 250' gives 250. A reply in any other shape starts
                ' with a non-digit and gives 0. tcredit is the balance that tcr_TextChanged and
                ' Button8_Click check against.
                tcredit.Text = Val(Replace(sHTML.ToString, "Your available credits is ", ""))
                oRequest = HttpWebRequest.Create(My.Settings.alertsPrioritySmsUrl & "/api/credits.php?workingkey=YOUR_WORKING_KEY")
                oResponse = oRequest.GetResponse()
                oReader = New StreamReader(oResponse.GetResponseStream())
                sHTML = oReader.ReadLine()
                oReader.Close()
                oResponse.Close()
                ' Same parsing for the second endpoint; tcreditt is only displayed and takes part
                ' in no check on this form.
                tcreditt.Text = Val(Replace(sHTML.ToString, "Your available credits is ", ""))
                ' Both queries sort by shortname, which is what lets cmbstudy_LostFocus treat
                ' equal positions in the two lists as the same centre.
                LoadTableServer("Select shortname from studycentres order by shortname asc", "scentre1", cmbstudy)
                LoadTableServer("Select  studycentrecode from studycentres order by shortname asc", "scentre2", cmbscc)

            Catch ex As Exception
                MsgBox("Unable to get the information.")
            End Try

        Else
            MsgBox("Sorry! You are not authorised.")
            Me.Close()
        End If
    End Sub

    Private Sub Panel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)

    End Sub

    ''' <summary>
    ''' Copies the centre code at the same index as the chosen short name. Typed text that matches
    ''' no item leaves SelectedIndex at -1, Items(-1) throws, and the empty Catch leaves cmbscc as
    ''' it was. Empty text skips the lookup.
    ''' </summary>
    Private Sub cmbstudy_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbstudy.LostFocus
        If cmbstudy.Text = "" Then
        Else
            Try
                cmbscc.Text = cmbscc.Items(cmbstudy.SelectedIndex)
            Catch ex As Exception
            End Try

        End If
    End Sub

    Private Sub cmbstudy_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbstudy.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Warns on every edit while the entered amount exceeds the fetched balance, e.g. balance 100
    ''' and input 150. It only warns; Button8_Click repeats the check and blocks there. Val reads
    ''' non-numeric input as 0, so such text never warns.
    ''' </summary>
    Private Sub tcr_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tcr.TextChanged
        If Trim(tcr.Text) <> "" Then
            If Val(tcredit.Text) < Val(tcr.Text) Then
                MsgBox("Total value is less than the required")
            Else

            End If
        Else

        End If
    End Sub

    ''' <summary>
    ''' Records a credit transfer. It needs a non-empty amount that is not above tcredit and a
    ''' non-empty centre code in cmbscc; if either is empty the click does nothing and shows
    ''' nothing.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button8.Click
        If Trim(tcr.Text) <> "" Then
            If Val(tcredit.Text) < Val(tcr.Text) Then
                MsgBox("Total value is less than the required")
                Exit Sub
            End If
            If cmbscc.Text <> "" Then
                Try
                    ' Each text value has its single quotes doubled before it goes into its SQL
                    ' literal. The amount passes through Val, so '12abc' is stored as 12 and
                    ' non-numeric text as 0. creditby is taken from the registration text on
                    ' Form1.
                    tempsql("insert into smscredits(centrecode,credits,creditby,remark) values('" + Replace(cmbscc.Text, "'", "''") + "','" & Val(tcr.Text) & "','" + Replace(Form1.regby.Text, "'", "''") + "','" + Replace(Trim(trem.Text), "'", "''") + "')", "insms")
                Catch ex As Exception
                    ' An insert error shows the provider's message and skips the success message.
                    MsgBox(ex.Message)
                    Exit Sub
                End Try
                MsgBox("Successfully transfered")
            End If
        End If

    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles trem.TextChanged

    End Sub

    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Background drawing is handed to formback on every Paint event of the form.
    ''' </summary>
    Private Sub sms_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        formback(Me, e)

    End Sub

    Private Sub Label3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label3.Click

    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Cancels a registration in two stores in turn. The old table is changed only when exactly one
    ''' row with this regno has live=1. The stored-procedure call on the AgentConnectionString
    ''' database then runs whatever the first step reported, and each step shows its own result.
    ''' </summary>
    Private Sub Button1_Click_2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The rows come back in dsMaster2 under the name 'cr', which the count check below reads.
        tempsql("Select regno,live from registration where regno='" + Replace(TextBox1.Text, "'", "''") + "' and live=1", "cr")

        If dsMaster2.Tables("cr").Rows.Count = 1 Then
            Try
                ' Sets live=0 on every row with this regno, not only on the live row found above.
                tempsql("update registration set live=0 where regno ='" + Replace(TextBox1.Text, "'", "''") + "'", "cr1")
                MsgBox("Registration Cancelled in old table.")
            Catch ex As Exception
                MsgBox("Registration not cancelled in oldtable." + ex.ToString)
            End Try
        Else

            ' Shown both for an unknown regno and for one already at live=0; the new-table step
            ' below still runs.
            MsgBox("Registration number is invalid or Registration is already cancelled in old table.")
        End If

        Dim connStr As String = My.Settings.AgentConnectionString

        Dim conn As New SqlClient.SqlConnection(connStr)

        ' A failed open ends the handler before the procedure is tried. The old-table change, if
        ' it was made, stays.
        Try
            conn.Open()
        Catch myerror As Exception
            MsgBox("Registration not cancelled in new table." + myerror.ToString)
            Exit Sub
        End Try

        Dim dtatble As New DataTable

        ' Calls sp_cancelreg with the regno as a VarChar(50) input. The adapter's Fill executes
        ' the procedure and collects any result set into dtatble.
        Dim mycommand As New SqlClient.SqlCommand("sp_cancelreg")
        Try
            mycommand.CommandType = CommandType.StoredProcedure
            mycommand.Parameters.Clear()
            Dim par7 As New SqlClient.SqlParameter("@regno", SqlDbType.VarChar, 50)
            par7.Direction = ParameterDirection.Input
            Dim value7 As String = ""
            par7.Value = TextBox1.Text
            mycommand.Parameters.Add(par7)
            Dim da2 = New SqlClient.SqlDataAdapter(mycommand)

            ' The connection is already open, so Fill leaves it open afterwards; both the failure
            ' path and the success path therefore close it explicitly.
            mycommand.Connection = conn
            da2.Fill(dtatble)
            MsgBox("Registration Cancelled in new table.")
        Catch myerror As Exception
            MsgBox("Registration not cancelled in new table." + myerror.ToString)
            conn.Close()
            Exit Sub
        End Try
        ' On success the still-open connection is passed to newreg.CloseConnection; the failure
        ' path above closed it directly.
        newreg.CloseConnection(mycommand.Connection)

    End Sub

    ''' <summary>
    ''' Looks up opentill for one centre/program/year key. Exactly one match shows the date and
    ''' disables the three key boxes, freezing the key that Button3_Click will update. Zero or
    ''' several matches report that no schedule was found.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        tempsql("Select opentill from eschedule where centrecode='" + Replace(TextBox2.Text, "'", "''") + "' and programcode='" + Replace(TextBox3.Text, "'", "''") + "' and years='" + Replace(TextBox4.Text, "'", "''") + "'", "es")
        ' Reads dsMaster2.Tables(0) rather than the 'es' table by name, so it relies on that
        ' result being the first table in the set.
        If dsMaster2.Tables(0).Rows.Count = 1 Then
            TextBox2.Enabled = False
            TextBox3.Enabled = False
            TextBox4.Enabled = False
            TextBox5.Text = dsMaster2.Tables(0).Rows(0).Item(0).ToString
        Else
            MsgBox("No eschedule found.")
        End If

    End Sub

    ''' <summary>
    ''' Writes TextBox5 back as opentill for the key in TextBox2 to TextBox4. It does not require
    ''' Button2_Click to have run first. The key boxes are enabled again only after a successful
    ''' update.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If TextBox5.Text <> "" Then
            Try
                ' Convert.ToDateTime parses the text with the current culture, and the value is
                ' written as a four-digit year, two-digit month and two-digit day. Text that
                ' cannot be parsed throws inside the Try and shows the error.
                tempsql("update eschedule set opentill='" + Convert.ToDateTime(TextBox5.Text).ToString("yyyy-MM-dd") + "' where centrecode='" + Replace(TextBox2.Text, "'", "''") + "' and programcode='" + Replace(TextBox3.Text, "'", "''") + "' and years='" + Replace(TextBox4.Text, "'", "''") + "'", "es")
            Catch ex As Exception
                MsgBox("Error in Updation." + ex.ToString)
                Exit Sub
            End Try
            MsgBox("Completed.")
            TextBox2.Enabled = True
            TextBox3.Enabled = True
            TextBox4.Enabled = True
        Else
            MsgBox("Please enter the Opentill.")
        End If

    End Sub

    ''' <summary>
    ''' Generates a web code for each enrollment number in sheet1 of a chosen .xls file and writes
    ''' ENO/WEBCODE pairs into a new Excel workbook that the user saves. Data flow from the sheet
    ''' into ds, then through createwac into dtable, then cell by cell into the interop worksheet.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim openitem As New OpenFileDialog
        With openitem
            .InitialDirectory = "C:\"
            .DefaultExt = "*.xls"
            .Filter = "xls(*.xls)|*.xls"
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                Dim connString As String
                Dim fname As Object
                fname = .FileName
                If fname <> "" Then
                    Dim ds As New Data.DataSet
                    Dim csdata As Data.OleDb.OleDbConnection = New Data.OleDb.OleDbConnection
                    Dim adp As Data.OleDb.OleDbDataAdapter = New Data.OleDb.OleDbDataAdapter
                    Dim cb As Data.OleDb.OleDbCommandBuilder = New Data.OleDb.OleDbCommandBuilder
                    Dim mycommand As Data.OleDb.OleDbCommand = New Data.OleDb.OleDbCommand


                    ' The chosen path is placed directly into the Jet connection string for the
                    ' Excel 8.0 format. The header checks below rely on the first sheet row
                    ' becoming the column names.
                    csdata.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & fname & ";Extended Properties=""Excel 8.0;HDR=Yes and IMEX=1"""


                    ' Only the read of sheet1 is inside a Try; an error while opening the file
                    ' leaves this handler as an exception.
                    csdata.Open()

                    Try
                        ' A workbook without a sheet named sheet1 makes this select fail. The
                        ' Catch reports every read failure as a sheet-name problem.
                        mycommand = New Data.OleDb.OleDbCommand("Select * from [sheet1$]", csdata)
                        adp.SelectCommand = mycommand
                        ds.Clear()
                        adp.Fill(ds, "sheet1")

                    Catch exa As Exception
                        MessageBox.Show(" Sheet Name should be sheet1.")
                        csdata.Close()
                        Exit Sub
                    End Try
                    Dim dsmaster1 As New DataSet
                    Dim i As Object = 0
                    If UCase(ds.Tables(0).Columns(0).ColumnName) <> "ENO" Then
                        MessageBox.Show("First Column Name should be ENO.")
                        csdata.Close()
                        Exit Sub
                    End If
                    Dim fi1 As Object
                    fi1 = ds.Tables(0).Columns(0).ColumnName
                    ' OrElse keeps Columns(1) from being read on a one-column sheet, so such a
                    ' sheet gets the message instead of an exception.
                    If ds.Tables(0).Columns.Count < 2 OrElse UCase(ds.Tables(0).Columns(1).ColumnName) <> "WEBCODE" Then
                        MessageBox.Show("Second Column Name should be WEBCODE.")
                        csdata.Close()
                        Exit Sub
                    End If
                    Dim fi2 As Object
                    fi2 = ds.Tables(0).Columns(1).ColumnName


                    ' Shows how many data rows were read so the user can confirm before anything
                    ' is built. Answering No skips straight to the Completed message.
                    Dim s = "Are you going to import " & ds.Tables(0).Rows.Count & " records? If the number shown is greater than the number of records you are intended to import. Please open the sheet, delete the unwanted rows and columns and then retry."
                    Dim msgstr As Object
                    msgstr = MsgBox(s, vbYesNo)
                    If msgstr = vbYes Then


                        Dim dtable As New DataTable
                        dtable.Columns.Add("Eno")
                        dtable.Columns.Add("Webcode")


                        ' Builds one output row per sheet row, holding the ENO as text and its
                        ' createwac code. Cells past the end of a short ENO, or non-digit
                        ' characters, are scored as 0 inside createwac.
                        For i = 0 To ds.Tables(0).Rows.Count - 1
                            Dim wac
                            Dim dr As System.Data.DataRow
                            wac = createwac(ds.Tables(0).Rows(i).Item(0).ToString)
                            dr = Nothing
                            dr = dtable.NewRow()
                            dr(0) = ds.Tables(0).Rows(i).Item(0).ToString
                            dr(1) = wac.ToString
                            dtable.Rows.Add(dr)

                        Next

                        ' The source workbook connection is closed before Excel is started, so the
                        ' input file is no longer held open by Jet while the output is built.
                        csdata.Close()


                        ' An Excel instance started through interop stays hidden until the saved
                        ' workbook is reopened below. If the save dialog is cancelled, it is closed
                        ' without being shown.
                        Dim myapp = New Microsoft.Office.Interop.Excel.ApplicationClass
                        Dim mybook As Microsoft.Office.Interop.Excel.Workbook = myapp.Workbooks.Add
                        Dim mysheet As Microsoft.Office.Interop.Excel.Worksheet = mybook.ActiveSheet
                        Dim dt As DataTable = dtable
                        Dim col As DataColumn
                        Dim row As DataRow
                        Dim colint As Integer = 0
                        Dim rowint As Integer = 0

                        ' Writes the dtable column names into row 1. myapp.Cells addresses the
                        ' active sheet, which is the sheet of the newly added workbook. Row 1 is
                        ' set bold once for each column.
                        For Each col In dt.Columns
                            colint += 1
                            myapp.Cells(1, colint) = col.ColumnName
                            myapp.Rows(1).Font.Bold = True
                        Next
                        For Each row In dt.Rows
                            rowint += 1
                            colint = 0
                            For Each col In dt.Columns
                                colint += 1
                                ' A leading apostrophe makes Excel store the value as text, so an
                                ' ENO such as 0012 keeps its leading zeros. The prefix is also
                                ' written back into the dtable row itself. Column names match in
                                ' any letter case.
                                If UCase(col.ColumnName.ToString) = "ENO" Then
                                    row(col.ColumnName) = "'" & row(col.ColumnName)
                                End If
                                If UCase(col.ColumnName.ToString) = "WEBCODE" Then
                                    row(col.ColumnName) = "'" & row(col.ColumnName)
                                End If

                                ' Data start at sheet row 2 because row 1 holds the headers: the
                                ' first DataRow (rowint 1) lands in row 2.
                                myapp.Cells(rowint + 1, colint) = row(col.ColumnName)

                            Next

                        Next

                        mysheet.Columns.AutoFit()
                        Dim bln As Boolean
                        bln = False
                        Try
                            Dim tmp2 As System.IO.FileStream = System.IO.File.OpenWrite(fname)
                            tmp2.Close()
                        Catch ex As Exception
                            bln = False
                        End Try
                        Dim sdi As New SaveFileDialog
                        With sdi
                            If .ShowDialog = Windows.Forms.DialogResult.OK Then

                                fname = .FileName
                                ' Any file already at the chosen path is deleted first, so SaveAs
                                ' never meets an existing file.
                                If System.IO.File.Exists(fname) Then
                                    System.IO.File.Delete(fname)
                                End If
                                mybook.SaveAs(fname)
                                myapp.Workbooks.Open(fname)
                                myapp.Visible = True
                            Else
                                mybook.Close(False)
                                myapp.Quit()
                            End If
                        End With


                    End If
                End If

            End If

        End With
        ' Reached on every path that did not exit early, including a cancelled open dialog and a
        ' declined import.
        MsgBox("Completed.")


    End Sub
    ''' <summary>
    ''' Derives a code from the first 13 characters of eno. Each position p is turned into k minus
    ''' its digit, where k is 9 for positions 1 to 9 and 13, and 1, 7 and 3 for positions 10, 11 and
    ''' 12. Six pairs of these values are combined by parity, and each pair result gets one more
    ''' value added. The six totals and position 10's value are joined as text, and every 0 and 1 is
    ''' then removed.
    ''' </summary>
    Private Function createwac(ByVal eno) As String
        Dim student = eno, studentnew1, studentnew2, studentnew3, studentnew4, studentnew5, studentnew6, studentnew7, studentnew8, studentnew9 As Object
        Dim studentnew10, studentnew11, studentnew12, studentnew13 As Object
        Dim totaln, ntotal1, ntotal2, ntotal3, ntotal4, ntotal5, ntotal6 As Object
        ' Mid past the end of the text gives '' and Val of '' or of a non-digit is 0, so such
        ' positions score as k. Str puts a leading space on positive numbers (Str(8) is ' 8'), so
        ' values are read back through Val and trimmed before joining. Negative results such as 1
        ' - 9 = -8 keep their minus sign in the output.
        studentnew1 = Str(9 - Val(Mid(student, 1, 1)))
        studentnew2 = Str(9 - Val(Mid(student, 2, 1)))
        studentnew3 = Str(9 - Val(Mid(student, 3, 1)))
        studentnew4 = Str(9 - Val(Mid(student, 4, 1)))
        studentnew5 = Str(9 - Val(Mid(student, 5, 1)))
        studentnew6 = Str(9 - Val(Mid(student, 6, 1)))
        studentnew7 = Str(9 - Val(Mid(student, 7, 1)))
        studentnew8 = Str(9 - Val(Mid(student, 8, 1)))
        studentnew9 = Str(9 - Val(Mid(student, 9, 1)))
        studentnew10 = Str(1 - Val(Mid(student, 10, 1)))
        studentnew11 = Str(7 - Val(Mid(student, 11, 1)))
        studentnew12 = Str(3 - Val(Mid(student, 12, 1)))
        studentnew13 = Str(9 - Val(Mid(student, 13, 1)))
        ' Rule for each pair: both even gives the absolute difference, both odd gives the sum, and
        ' mixed parity gives the first value plus twice the second. When both are even and equal,
        ' neither difference branch runs and totaln keeps its previous value: empty (read as 0) in
        ' this first pair, the prior pair's result later. Mod of a negative odd value gives -1,
        ' which still counts as odd.
        totaln = ""
        If (Val(studentnew11) Mod 2 = 0) And (Val(studentnew7) Mod 2 = 0) Then
            If Val(studentnew11) - Val(studentnew7) > 0 Then
                totaln = Str(Val(studentnew11) - Val(studentnew7))
            End If
            If Val(studentnew11) - Val(studentnew7) < 0 Then
                totaln = Str(-1 * (Val(studentnew11) - Val(studentnew7)))
            End If
        ElseIf (Val(studentnew11) Mod 2 <> 0) And (Val(studentnew7) Mod 2 <> 0) Then
            totaln = Str(Val(studentnew11) + Val(studentnew7))

        Else
            totaln = Str(Val(studentnew11) + 2 * Val(studentnew7))
        End If
        ' Pair (11,7) plus position 13. Example eno '1234567890123' gives the values
        ' 8,7,6,5,4,3,2,1,0,1,6,1,6 for positions 1 to 13. Here 6 and 2 are both even, so |6-2| =
        ' 4, and adding 6 gives 10.
        ntotal1 = Str(Val(totaln) + Val(studentnew13))
        If (Val(studentnew1) Mod 2 = 0) And (Val(studentnew9) Mod 2 = 0) Then
            If Val(studentnew1) - Val(studentnew9) > 0 Then
                totaln = Str(Val(studentnew1) - Val(studentnew9))
            End If
            If Val(studentnew1) - Val(studentnew9) < 0 Then
                totaln = Str(-1 * (Val(studentnew1) - Val(studentnew9)))
            End If
        ElseIf (Val(studentnew1) Mod 2 <> 0) And (Val(studentnew9) Mod 2 <> 0) Then
            totaln = Str(Val(studentnew1) + Val(studentnew9))

        Else
            totaln = Str(Val(studentnew1) + 2 * Val(studentnew9))
        End If
        ' Pair (1,9) plus position 11: in the example 8 and 0 are both even, the difference is 8,
        ' and adding 6 gives 14.
        ntotal2 = Str(Val(totaln) + Val(studentnew11))
        If (Val(studentnew2) Mod 2 = 0) And (Val(studentnew6) Mod 2 = 0) Then
            If Val(studentnew2) - Val(studentnew6) > 0 Then
                totaln = Str(Val(studentnew2) - Val(studentnew6))
            End If
            If Val(studentnew2) - Val(studentnew6) < 0 Then
                totaln = Str(-1 * (Val(studentnew2) - Val(studentnew6)))
            End If
        ElseIf (Val(studentnew2) Mod 2 <> 0) And (Val(studentnew6) Mod 2 <> 0) Then
            totaln = Str(Val(studentnew2) + Val(studentnew6))

        Else
            totaln = Str(Val(studentnew2) + 2 * Val(studentnew6))
        End If
        ' Pair (2,6) plus position 12: 7 and 3 are both odd, the sum is 10, and adding 1 gives 11.
        ntotal3 = Str(Val(totaln) + Val(studentnew12))
        If (Val(studentnew8) Mod 2 = 0) And (Val(studentnew13) Mod 2 = 0) Then
            If Val(studentnew8) - Val(studentnew13) > 0 Then
                totaln = Str(Val(studentnew8) - Val(studentnew13))
            End If
            If Val(studentnew8) - Val(studentnew13) < 0 Then
                totaln = Str(-1 * (Val(studentnew8) - Val(studentnew13)))
            End If
        ElseIf (Val(studentnew8) Mod 2 <> 0) And (Val(studentnew13) Mod 2 <> 0) Then
            totaln = Str(Val(studentnew8) + Val(studentnew13))

        Else
            totaln = Str(Val(studentnew8) + 2 * Val(studentnew13))
        End If
        ' Pair (8,13) plus position 13 again: 1 is odd and 6 is even, so 1 + 2×6 = 13, and adding
        ' 6 gives 19.
        ntotal4 = Str(Val(totaln) + Val(studentnew13))
        If (Val(studentnew3) Mod 2 = 0) And (Val(studentnew4) Mod 2 = 0) Then
            If Val(studentnew3) - Val(studentnew4) > 0 Then
                totaln = Str(Val(studentnew3) - Val(studentnew4))
            End If
            If Val(studentnew3) - Val(studentnew4) < 0 Then
                totaln = Str(-1 * (Val(studentnew3) - Val(studentnew4)))
            End If
        ElseIf (Val(studentnew3) Mod 2 <> 0) And (Val(studentnew4) Mod 2 <> 0) Then
            totaln = Str(Val(studentnew3) + Val(studentnew4))

        Else
            totaln = Str(Val(studentnew3) + 2 * Val(studentnew4))
        End If
        ' Pair (3,4) plus position 12: 6 is even and 5 is odd, so 6 + 2×5 = 16, and adding 1 gives
        ' 17.
        ntotal5 = Str(Val(totaln) + Val(studentnew12))
        If (Val(studentnew12) Mod 2 = 0) And (Val(studentnew5) Mod 2 = 0) Then
            If Val(studentnew12) - Val(studentnew5) > 0 Then
                totaln = Str(Val(studentnew12) - Val(studentnew5))
            End If
            If Val(studentnew12) - Val(studentnew5) < 0 Then
                totaln = Str(-1 * (Val(studentnew12) - Val(studentnew5)))
            End If
        ElseIf (Val(studentnew12) Mod 2 <> 0) And (Val(studentnew5) Mod 2 <> 0) Then
            totaln = Str(Val(studentnew12) + Val(studentnew5))

        Else
            totaln = Str(Val(studentnew12) + 2 * Val(studentnew5))
        End If
        ' Pair (12,5) plus position 11: 1 is odd and 4 is even, so 1 + 2×4 = 9, and adding 6 gives
        ' 15.
        ntotal6 = Str(Val(totaln) + Val(studentnew11))
        ' In the example this joins '10','14','11','19','17','15' and position 10's '1' into
        ' '1014111917151'.
        totaln = Trim(ntotal1) + Trim(ntotal2) + Trim(ntotal3) + Trim(ntotal4) + Trim(ntotal5) + Trim(ntotal6) + Trim(studentnew10)

        ' Removing every 0 and then every 1 turns the example into '4975'. The length of the
        ' result therefore varies with the input.
        totaln = Replace(totaln, "0", "")
        totaln = Replace(totaln, "1", "")
        Return totaln
    End Function


    ''' <summary>
    ''' Imports schedule rows from sheet1 of a chosen .xls into the schedules table of the database
    ''' reached through CN2. The 23 header names are checked by position in any letter case, and
    ''' then each row is inserted on its own connection. Rows written before a failing row stay
    ''' written.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim openitem As New OpenFileDialog
        With openitem
            .InitialDirectory = "C:\"
            .DefaultExt = "*.xls"
            .Filter = "xls(*.xls)|*.xls"
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                Dim connString As String
                Dim fname As Object
                fname = .FileName
                If fname <> "" Then
                    Dim ds As New Data.DataSet
                    Dim csdata As Data.OleDb.OleDbConnection = New Data.OleDb.OleDbConnection
                    Dim adp As Data.OleDb.OleDbDataAdapter = New Data.OleDb.OleDbDataAdapter
                    Dim cb As Data.OleDb.OleDbCommandBuilder = New Data.OleDb.OleDbCommandBuilder
                    Dim mycommand As Data.OleDb.OleDbCommand = New Data.OleDb.OleDbCommand


                    csdata.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & fname & ";Extended Properties=""Excel 8.0;HDR=Yes and IMEX=1"""


                    csdata.Open()

                    Try
                        mycommand = New Data.OleDb.OleDbCommand("Select * from [sheet1$]", csdata)
                        adp.SelectCommand = mycommand
                        ds.Clear()
                        adp.Fill(ds, "sheet1")

                    Catch exa As Exception
                        MessageBox.Show(" Sheet Name should be sheet1.")
                        csdata.Close()
                        Exit Sub
                    End Try
                    ' dsmaster1 and the DsMaster1 used below are the same variable, since VB names
                    ' ignore letter case. It is created fresh on each click, so the 'sch' table
                    ' starts out absent.
                    Dim dsmaster1 As New DataSet
                    Dim i As Object = 0
                    Dim Item As Object
                    ' Each check reads Columns(n) directly, so a sheet with fewer columns than the
                    ' position being checked throws there instead of showing a message.
                    If UCase(ds.Tables(0).Columns(0).ColumnName) <> UCase("ProgramCode") Then
                        MessageBox.Show("First Column Name should be Programcode.")
                        csdata.Close()
                        Exit Sub
                    End If
                    If UCase(ds.Tables(0).Columns(1).ColumnName) <> UCase("TestCentreCode") Then
                        MessageBox.Show("Second Column Name should be Testcentrecode.")
                        csdata.Close()
                        Exit Sub
                    End If
                    If UCase(ds.Tables(0).Columns(2).ColumnName) <> UCase("TestDate") Then
                        MessageBox.Show("Third Column Name should be TestDate.")
                        csdata.Close()
                        Exit Sub
                    End If
                    If UCase(ds.Tables(0).Columns(3).ColumnName) <> UCase("RegistrationCentre") Then
                        MessageBox.Show("Fourth Column Name should be RegistrationCentre.")
                        csdata.Close()
                        Exit Sub
                    End If
                    If UCase(ds.Tables(0).Columns(4).ColumnName) <> UCase("CautionDep") Then
                        MessageBox.Show("Fifth Column Name should be CautionDep.")
                        csdata.Close()
                        Exit Sub
                    End If
                    If UCase(ds.Tables(0).Columns(5).ColumnName) <> UCase("TestFEE") Then
                        MessageBox.Show("Sixth Column Name should be TestFEE.")
                        csdata.Close()
                        Exit Sub
                    End If
                    If UCase(ds.Tables(0).Columns(6).ColumnName) <> UCase("ACName") Then
                        MessageBox.Show("Seventh Column Name should be ACName.")
                        csdata.Close()
                        Exit Sub
                    End If
                    If UCase(ds.Tables(0).Columns(7).ColumnName) <> UCase("Sequence") Then
                        MessageBox.Show("8th Column Name should be Sequence.")
                        csdata.Close()
                        Exit Sub
                    End If
                    If UCase(ds.Tables(0).Columns(8).ColumnName) <> UCase("PlanCode") Then
                        MessageBox.Show("9th Column Name should be PlanCode.")
                        csdata.Close()
                        Exit Sub
                    End If
                    If UCase(ds.Tables(0).Columns(9).ColumnName) <> UCase("typeoftest") Then
                        MessageBox.Show("10th Column Name should be typeoftest.")
                        csdata.Close()
                        Exit Sub
                    End If
                    If UCase(ds.Tables(0).Columns(10).ColumnName) <> UCase("Remarks") Then
                        MessageBox.Show("11th Column Name should be Remarks.")
                        csdata.Close()
                        Exit Sub
                    End If
                    If UCase(ds.Tables(0).Columns(11).ColumnName) <> UCase("limits") Then
                        MessageBox.Show("12th Column Name should be limits.")
                        csdata.Close()
                        Exit Sub
                    End If
                    If UCase(ds.Tables(0).Columns(12).ColumnName) <> UCase("tccount") Then
                        MessageBox.Show("13th Column Name should be tccount.")
                        csdata.Close()
                        Exit Sub
                    End If
                    If UCase(ds.Tables(0).Columns(13).ColumnName) <> UCase("stopall") Then
                        MessageBox.Show("14th Column Name should be stopall.")
                        csdata.Close()
                        Exit Sub
                    End If
                    If UCase(ds.Tables(0).Columns(14).ColumnName) <> UCase("stopexceptl3") Then
                        MessageBox.Show("15th Column Name should be stopexceptl3.")
                        csdata.Close()
                        Exit Sub
                    End If
                    If UCase(ds.Tables(0).Columns(15).ColumnName) <> UCase("restrict1") Then
                        MessageBox.Show("16th Column Name should be restrict1.")
                        csdata.Close()
                        Exit Sub
                    End If
                    If UCase(ds.Tables(0).Columns(16).ColumnName) <> UCase("enddate") Then
                        MessageBox.Show("17th Column Name should be enddate.")
                        csdata.Close()
                        Exit Sub
                    End If
                    If UCase(ds.Tables(0).Columns(17).ColumnName) <> UCase("fee1") Then
                        MessageBox.Show("18th Column Name should be fee1.")
                        csdata.Close()
                        Exit Sub
                    End If
                    If UCase(ds.Tables(0).Columns(18).ColumnName) <> UCase("enddate1") Then
                        MessageBox.Show("19th Column Name should be enddate1.")
                        csdata.Close()
                        Exit Sub
                    End If
                    If UCase(ds.Tables(0).Columns(19).ColumnName) <> UCase("fee2") Then
                        MessageBox.Show("20th Column Name should be fee2.")
                        csdata.Close()
                        Exit Sub
                    End If
                    If UCase(ds.Tables(0).Columns(20).ColumnName) <> UCase("enddate2") Then
                        MessageBox.Show("21th Column Name should be enddate2.")
                        csdata.Close()
                        Exit Sub
                    End If
                    If UCase(ds.Tables(0).Columns(21).ColumnName) <> UCase("created") Then
                        MessageBox.Show("22th Column Name should be created.")
                        csdata.Close()
                        Exit Sub
                    End If
                    If UCase(ds.Tables(0).Columns(22).ColumnName) <> UCase("samples") Then
                        MessageBox.Show("23th Column Name should be Sample.")
                        csdata.Close()
                        Exit Sub
                    End If
                    ' The sheet data are already in ds, so the file connection closes before the
                    ' confirmation and the inserts.
                    csdata.Close()

                    Dim s = "Are you going to import " & ds.Tables(0).Rows.Count & " records? If the number shown is greater than the number of records you are intended to import. Please open the sheet, delete the unwanted rows and columns and then retry."
                    Dim msgstr As Object
                    msgstr = MsgBox(s, vbYesNo)
                    If msgstr = vbYes Then
                        For i = 0 To ds.Tables(0).Rows.Count - 1

                            ' A new connection is opened for each row and closed in the Finally,
                            ' even when the row fails and the handler exits.
                            Dim sConn9 As New OleDb.OleDbConnection
                            sConn9.ConnectionString = CN2
                            sConn9.Open()

                            ' This fill gives DsMaster1 the schedules column layout, plus any rows
                            ' carrying that testdate. The command builder derives from this select
                            ' the INSERT that Update runs.
                            Dim sAdap As New OleDb.OleDbDataAdapter("select * from schedules where testdate='1900-01-01'", sConn9)
                            sAdap.Fill(DsMaster1, "sch")
                            Dim ob As New OleDb.OleDbCommandBuilder(sAdap)

                            Dim dr As System.Data.DataRow

                            dr = DsMaster1.Tables("sch").NewRow()
                            ' Columns 0 to 21 are copied as text by position, so the sheet's
                            ' column order must match the schedules table's order. DBNull cells
                            ' are skipped and keep the new row's default. When the loop ends Item
                            ' is 22, so the lines after it address column 22 (samples).
                            For Item = 0 To 21
                                If Not IsDBNull(ds.Tables(0).Rows(i).Item(Item)) Then
                                    dr.Item(Item) = ds.Tables(0).Rows(i).Item(Item).ToString
                                End If
                            Next
                            ' samples is stored as a Boolean. Only the text '0' gives False; '1',
                            ' any other text, and an empty or DBNull cell (whose ToString is '')
                            ' give True.
                            If ds.Tables(0).Rows(i).Item(Item).ToString = "0" Then
                                dr.Item(Item) = False
                            Else
                                dr.Item(Item) = True
                            End If

                            DsMaster1.Tables("sch").Rows.Add(dr)
                            Try
                                ' Update sends only rows in the Added state, and a successful
                                ' Update accepts them. The next iteration's Update therefore
                                ' inserts only its own new row.
                                sAdap.Update(DsMaster1, "sch")

                            Catch exp2 As Exception
                                ' The sheet row is i + 2 because i is zero-based and row 1 holds
                                ' the headers, so the first data row (i = 0) is reported as row 2.
                                ' The message also shows that row's first three values.
                                MsgBox("Error in row " + (i + 2).ToString + ". PC/TCC/TD ::" + ds.Tables(0).Rows(i).Item(0).ToString + "/" + ds.Tables(0).Rows(i).Item(1).ToString + "/" + ds.Tables(0).Rows(i).Item(2).ToString)
                                csdata.Close()
                                Exit Sub
                            Finally
                                sConn9.Close()
                            End Try
                        Next


                    End If
                End If

            End If

        End With
        MsgBox("Completed.")

    End Sub

    ''' <summary>
    ''' Same import as Button5_Click, but it reads sheet2 and writes into schedules of the database
    ''' reached through CN6. It checks 28 headers in a different order, with Sequenceno, restrct and
    ''' the later Remarks position, and adds sync_status, created_date, modify_date, RowId and
    ''' paymentmode. samples is at index 22 here as well.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Dim openitem As New OpenFileDialog
        With openitem
            .InitialDirectory = "C:\"
            .DefaultExt = "*.xls"
            .Filter = "xls(*.xls)|*.xls"
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                Dim connString As String
                Dim fname As Object
                fname = .FileName
                If fname <> "" Then
                    Dim ds As New Data.DataSet
                    Dim csdata As Data.OleDb.OleDbConnection = New Data.OleDb.OleDbConnection
                    Dim adp As Data.OleDb.OleDbDataAdapter = New Data.OleDb.OleDbDataAdapter
                    Dim cb As Data.OleDb.OleDbCommandBuilder = New Data.OleDb.OleDbCommandBuilder
                    Dim mycommand As Data.OleDb.OleDbCommand = New Data.OleDb.OleDbCommand


                    csdata.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & fname & ";Extended Properties=""Excel 8.0;HDR=Yes and IMEX=1"""


                    csdata.Open()

                    Try
                        ' The result is still stored in ds under the name 'sheet1'; only the sheet
                        ' read from the file differs.
                        mycommand = New Data.OleDb.OleDbCommand("Select * from [sheet2$]", csdata)
                        adp.SelectCommand = mycommand
                        ds.Clear()
                        adp.Fill(ds, "sheet1")

                    Catch exa As Exception
                        MessageBox.Show(" Sheet Name should be sheet2.")
                        csdata.Close()
                        Exit Sub
                    End Try
                    Dim dsmaster1 As New DataSet
                    Dim i As Object = 0
                    Dim Item As Object
                    If UCase(ds.Tables(0).Columns(0).ColumnName) <> UCase("ProgramCode") Then
                        MessageBox.Show("First Column Name should be Programcode.")
                        csdata.Close()
                        Exit Sub
                    End If
                    If UCase(ds.Tables(0).Columns(1).ColumnName) <> UCase("TestCentreCode") Then
                        MessageBox.Show("Second Column Name should be Testcentrecode.")
                        csdata.Close()
                        Exit Sub
                    End If
                    If UCase(ds.Tables(0).Columns(2).ColumnName) <> UCase("TestDate") Then
                        MessageBox.Show("Third Column Name should be TestDate.")
                        csdata.Close()
                        Exit Sub
                    End If
                    If UCase(ds.Tables(0).Columns(3).ColumnName) <> UCase("RegistrationCentre") Then
                        MessageBox.Show("Fourth Column Name should be RegistrationCentre.")
                        csdata.Close()
                        Exit Sub
                    End If
                    If UCase(ds.Tables(0).Columns(4).ColumnName) <> UCase("CautionDep") Then
                        MessageBox.Show("Fifth Column Name should be CautionDep.")
                        csdata.Close()
                        Exit Sub
                    End If
                    If UCase(ds.Tables(0).Columns(5).ColumnName) <> UCase("TestFEE") Then
                        MessageBox.Show("Sixth Column Name should be TestFEE.")
                        csdata.Close()
                        Exit Sub
                    End If
                    If UCase(ds.Tables(0).Columns(6).ColumnName) <> UCase("ACName") Then
                        MessageBox.Show("Seventh Column Name should be ACName.")
                        csdata.Close()
                        Exit Sub
                    End If
                    If UCase(ds.Tables(0).Columns(7).ColumnName) <> UCase("Sequenceno") Then
                        MessageBox.Show("8th Column Name should be Sequenceno.")
                        csdata.Close()
                        Exit Sub
                    End If
                    If UCase(ds.Tables(0).Columns(8).ColumnName) <> UCase("PlanCode") Then
                        MessageBox.Show("9th Column Name should be PlanCode.")
                        csdata.Close()
                        Exit Sub
                    End If
                    If UCase(ds.Tables(0).Columns(9).ColumnName) <> UCase("typeoftest") Then
                        MessageBox.Show("10th Column Name should be typeoftest.")
                        csdata.Close()
                        Exit Sub
                    End If
                    If UCase(ds.Tables(0).Columns(10).ColumnName) <> UCase("stopall") Then
                        MessageBox.Show("11th Column Name should be stopall.")
                        csdata.Close()
                        Exit Sub
                    End If
                    If UCase(ds.Tables(0).Columns(11).ColumnName) <> UCase("stopexceptl3") Then
                        MessageBox.Show("12th Column Name should be stopexceptl3.")
                        csdata.Close()
                        Exit Sub
                    End If
                    If UCase(ds.Tables(0).Columns(12).ColumnName) <> UCase("restrct") Then
                        MessageBox.Show("13th Column Name should be restrct.")
                        csdata.Close()
                        Exit Sub
                    End If
                    If UCase(ds.Tables(0).Columns(13).ColumnName) <> UCase("enddate") Then
                        MessageBox.Show("14th Column Name should be enddate.")
                        csdata.Close()
                        Exit Sub
                    End If
                    If UCase(ds.Tables(0).Columns(14).ColumnName) <> UCase("fee1") Then
                        MessageBox.Show("15th Column Name should be fee1.")
                        csdata.Close()
                        Exit Sub
                    End If
                    If UCase(ds.Tables(0).Columns(15).ColumnName) <> UCase("enddate1") Then
                        MessageBox.Show("16th Column Name should be enddate1.")
                        csdata.Close()
                        Exit Sub
                    End If
                    If UCase(ds.Tables(0).Columns(16).ColumnName) <> UCase("fee2") Then
                        MessageBox.Show("17th Column Name should be fee2.")
                        csdata.Close()
                        Exit Sub
                    End If
                    If UCase(ds.Tables(0).Columns(17).ColumnName) <> UCase("enddate2") Then
                        MessageBox.Show("18th Column Name should be enddate2.")
                        csdata.Close()
                        Exit Sub
                    End If
                    If UCase(ds.Tables(0).Columns(18).ColumnName) <> UCase("created") Then
                        MessageBox.Show("19th Column Name should be created.")
                        csdata.Close()
                        Exit Sub
                    End If
                    If UCase(ds.Tables(0).Columns(19).ColumnName) <> UCase("Remarks") Then
                        MessageBox.Show("20th Column Name should be Remarks.")
                        csdata.Close()
                        Exit Sub
                    End If

                    If UCase(ds.Tables(0).Columns(20).ColumnName) <> UCase("limits") Then
                        MessageBox.Show("21st Column Name should be limits.")
                        csdata.Close()
                        Exit Sub
                    End If

                    If UCase(ds.Tables(0).Columns(21).ColumnName) <> UCase("tccount") Then
                        MessageBox.Show("22nd Column Name should be tccount.")
                        csdata.Close()
                        Exit Sub
                    End If
                    If UCase(ds.Tables(0).Columns(22).ColumnName) <> UCase("samples") Then
                        MessageBox.Show("23rd Column Name should be Sample.")
                        csdata.Close()
                        Exit Sub
                    End If
                    If UCase(ds.Tables(0).Columns(23).ColumnName) <> UCase("sync_status") Then
                        MessageBox.Show("24th Column Name should be sync_status.")
                        csdata.Close()
                        Exit Sub
                    End If
                    If UCase(ds.Tables(0).Columns(24).ColumnName) <> UCase("created_date") Then
                        MessageBox.Show("25th Column Name should be created_date.")
                        csdata.Close()
                        Exit Sub
                    End If
                    If UCase(ds.Tables(0).Columns(25).ColumnName) <> UCase("modify_date") Then
                        MessageBox.Show("26th Column Name should be modify_date.")
                        csdata.Close()
                        Exit Sub
                    End If
                    If UCase(ds.Tables(0).Columns(26).ColumnName) <> UCase("RowId") Then
                        MessageBox.Show("27th Column Name should be RowId.")
                        csdata.Close()
                        Exit Sub
                    End If
                    If UCase(ds.Tables(0).Columns(27).ColumnName) <> UCase("paymentmode") Then
                        MessageBox.Show("28th Column Name should be paymentmode.")
                        csdata.Close()
                        Exit Sub
                    End If
                    csdata.Close()


                    Dim s = "Are you going to import " & ds.Tables(0).Rows.Count & " records? If the number shown is greater than the number of records you are intended to import. Please open the sheet, delete the unwanted rows and columns and then retry."
                    Dim msgstr As Object
                    msgstr = MsgBox(s, vbYesNo)
                    If msgstr = vbYes Then
                        For i = 0 To ds.Tables(0).Rows.Count - 1

                            Dim sConn9 As New OleDb.OleDbConnection
                            sConn9.ConnectionString = CN6
                            sConn9.Open()

                            ' Same layout-loading select and command builder as in Button5_Click,
                            ' against this handler's database.
                            Dim sAdap As New OleDb.OleDbDataAdapter("select * from schedules where testdate='1900-01-01'", sConn9)
                            sAdap.Fill(DsMaster1, "sch")
                            Dim ob As New OleDb.OleDbCommandBuilder(sAdap)

                            Dim dr As System.Data.DataRow

                            dr = DsMaster1.Tables("sch").NewRow()
                            ' Copies all 28 positions as text except index 22; samples is then set
                            ' by the same '0'-gives-False rule as in Button5_Click.
                            For Item = 0 To 27
                                If Item = 22 Then
                                Else
                                    If Not IsDBNull(ds.Tables(0).Rows(i).Item(Item)) Then
                                        dr.Item(Item) = ds.Tables(0).Rows(i).Item(Item).ToString
                                    End If
                                End If
                            Next
                            If ds.Tables(0).Rows(i).Item(22).ToString = "0" Then
                                dr.Item(22) = False
                            Else
                                dr.Item(22) = True
                            End If

                            DsMaster1.Tables("sch").Rows.Add(dr)
                            Try
                                sAdap.Update(DsMaster1, "sch")

                            Catch exp2 As Exception
                                ' Reports the failing sheet row as i + 2 for the same header-row
                                ' reason as in Button5_Click; earlier rows stay inserted.
                                MsgBox("Error in row " + (i + 2).ToString + ". PC/TCC/TD ::" + ds.Tables(0).Rows(i).Item(0).ToString + "/" + ds.Tables(0).Rows(i).Item(1).ToString + "/" + ds.Tables(0).Rows(i).Item(2).ToString)
                                csdata.Close()
                                Exit Sub
                            Finally
                                sConn9.Close()
                            End Try
                        Next


                    End If
                End If

            End If

        End With
        MsgBox("Completed.")

    End Sub

    ''' <summary>
    ''' Asks for an enrollment number. When the input is non-blank, it passes the number to
    ''' enrollment3, sets xit, shows that form and closes this one. A blank or cancelled input,
    ''' where InputBox returns '', does nothing.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Dim enocc = InputBox("Enter Enrollment number", "Enter ENO", "")
        If Trim(enocc) <> "" Then
            enrollment3.Label6.Text = enocc
            ' In VB the second = is a comparison, so Label7 receives the text 'True' or 'False'
            ' depending on whether enrollment3.Label2 and this form's Label2 hold the same text.
            enrollment3.Label7.Text = enrollment3.Label2.Text = Label2.Text
            xit = -999
            enrollment3.Show()
            Me.Close()
        End If

    End Sub
End Class
