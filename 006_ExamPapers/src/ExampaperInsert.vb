' Registers and edits exam paper records for one centre code, with every connection built from
' connString1. Submit rebuilds PaperTemp1 with each lot's highest TestNo, plus lots that have no
' papers yet at TestNo 0. Grid clicks queue "lot-nextTest" entries in lst1, Next copies them into
' PaperTemp2, and Insert copies PaperTemp2 into Papers. A filter field (cmbFN) and a value (lst2)
' then load matching Papers rows into DataGrid3 through da2/ds2, and Update writes edits back; the
' ID of a clicked row feeds txtID for the allot and validate forms. Changing the centre resets
' every later step, and the form-level adapters, datasets, selVal and connection carry state
' between the handlers.
Imports System.Data.SqlClient

Public Class ExampaperInsert
    Public Shared ReadOnly connString As String = My.Settings.TimeTable
    ''' <summary>
    ''' Connection string used by every SqlConnection this form opens.
    ''' </summary>
    Public Shared ReadOnly connString1 As String = My.Settings.Sovereign
    ''' <summary>
    ''' Shared by cmdSubmit: ds first receives the "Papers" table of distinct lots, which is
    ''' therefore ds.Tables(0), and then the "PaperTemp1" table that DataGrid1 binds to. The cmbCC
    ''' handlers clear its rows but keep the tables.
    ''' </summary>
    Dim cmd As New SqlCommand
    Dim da As New SqlDataAdapter
    Dim ds As New DataSet
    ''' <summary>
    ''' Scratch values reused across loops: BatLot and TN hold the current lot and test number in
    ''' Submit and Insert, and str and str1 hold insert SQL.
    ''' </summary>
    Dim BatLot, str, str1, TN As String
    ''' <summary>
    ''' Holds the "PaperTemp2" table shown read-only in DataGrid2 after Next.
    ''' </summary>
    Dim da1 As New SqlDataAdapter
    Dim ds1 As New DataSet
    ''' <summary>
    ''' Replaced with new instances on each Show; cmdUpdate checks ds2.HasChanges and writes ds2
    ''' back through a rebuilt da2.
    ''' </summary>
    Dim da2 As New SqlDataAdapter
    Dim ds2 As New DataSet
    ''' <summary>
    ''' Filter value taken from lst2 by cmdShow and reused by cmdUpdate to rebuild the same WHERE
    ''' clause. Nothing in this form resets it to empty once it has been set.
    ''' </summary>
    Dim selVal As String = ""
    ''' <summary>
    ''' Shared by cmdShow and cmdUpdate. cmdShow opens it before Fill, so it stays open afterwards;
    ''' it is closed before the next Show and on FormClosing.
    ''' </summary>
    Dim connection As New SqlConnection
    Dim Report1 As New CrystalReport1
    Dim Report2 As New CrystalReport2

    ''' <summary>
    ''' Wraps a column name in square brackets and doubles any "]" so the name stays one identifier;
    ''' for example "Due]X" becomes "[Due]]X]". It is applied wherever cmbFN.Text is concatenated
    ''' into SQL.
    ''' </summary>
    Private Function QuoteName(ByVal name As String) As String
        Return "[" & name.Replace("]", "]]") & "]"
    End Function

    ''' <summary>
    ''' Closes the shared connection, which cmdShow leaves open after filling DataGrid3.
    ''' </summary>
    Private Sub ExampaperInsert_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        connection.Close()
    End Sub

    Private Sub ExampaperInsert_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' An empty Mainfrm.txtCC leaves cmbCC with no items. "*" loads every distinct
        ' studycentrecode. Any other text is split on commas and trimmed, so "C1, C2" gives "C1"
        ' and "C2".
        If Mainfrm.txtCC.Text <> "" Then
            If Mainfrm.txtCC.Text <> "*" Then
                Dim ss As String = Mainfrm.txtCC.Text
                Dim tx() As String = ss.Split(","c)
                For i As Integer = 0 To UBound(tx)
                    cmbCC.Items.Add(tx(i).Trim)
                Next
            Else
                Dim con As New SqlConnection
                con.ConnectionString = connString1
                Dim str21 As String = "select distinct studycentrecode from studycentres"
                Dim cmdData As New SqlCommand(str21, con)
                Dim r As SqlDataReader
                con.Open()
                r = cmdData.ExecuteReader
                If r.HasRows Then
                    While r.Read
                        cmbCC.Items.Add(r(0).ToString.Trim)
                    End While
                End If
                con.Close()
            End If
        End If
        ' Hides every later-step control, so only centre selection and Submit are usable at start.
        DataGrid1.Visible = False
        lst1.Visible = False
        cmdRemove.Visible = False
        cmdNext.Visible = False
        DataGrid2.Visible = False
        cmdInsert.Visible = False
        Panel3.Visible = False
        lblFO.Visible = False
        cmbFN.Visible = False
        lst2.Visible = False
        DataGrid3.Visible = False
        cmdShow.Visible = False
        cmdShow.Enabled = False
        cmdUpdate.Visible = False
        cmdUpdate.Enabled = False
        ProgressBar1.Visible = False
        txtID.Visible = False
        txtID.Enabled = False
        cmdValid.Visible = False
        cmdAllot.Visible = False
        lblAllot.Visible = False

        ' Draws a separator at y=390 across 1030 pixels directly on the form rather than in a
        ' Paint handler; the same drawing is repeated after Submit and Insert.
        Dim depthline As New Pen(Color.YellowGreen)
        Dim d As Graphics
        d = CreateGraphics()
        depthline.Width = 1
        d.DrawLine(depthline, 0, 390, 1030, 390)
        d.Dispose()
        depthline.Dispose()
    End Sub

    Private Sub cmdSubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSubmit.Click
        Dim cmd1 As New SqlCommand
        Dim cmd2 As New SqlCommand
        Dim myConnection As New SqlConnection
        myConnection.ConnectionString = connString1
        Dim myConnection1 As New SqlConnection
        myConnection1.ConnectionString = connString1
        Dim myConnection2 As New SqlConnection
        myConnection2.ConnectionString = connString1
        lst1.Items.Clear()
        cmdRemove.Enabled = False
        cmdNext.Visible = False
        DataGrid2.Visible = False
        Panel3.Visible = False

        ' CentreChecking decides whether to proceed; any result other than 1 ends the handler
        ' without a message.
        Dim ab As Integer = CentreChecking(cmbCC.Text)
        If ab = 1 Then
            If cmbCC.Text <> "" Then
                Dim conTemp1 As New SqlConnection
                conTemp1.ConnectionString = connString1
                ' Clears this centre's PaperTemp1 rows first, so repeated submits rebuild the
                ' table rather than add to it.
                Dim stri As String = "Delete from PaperTemp1 where CentCode=@CentCode"
                cmd2 = New SqlCommand(stri, conTemp1)
                cmd2.CommandText = stri
                cmd2.Parameters.AddWithValue("@CentCode", cmbCC.Text)
                conTemp1.Open()
                cmd2.ExecuteNonQuery()
                conTemp1.Close()
                ' Fill opens and closes myConnection2 itself. The distinct lots of this centre go
                ' into the "Papers" table that is then read as ds.Tables(0).
                cmd = myConnection2.CreateCommand
                cmd.CommandText = "Select distinct Lot from Papers where centcode=@CentCode"
                cmd.Parameters.AddWithValue("@CentCode", cmbCC.Text)
                da.SelectCommand = cmd
                da.Fill(ds, "Papers")
                ProgressBar1.Visible = True
                ProgressBar1.Minimum = 0
                ' One progress step per lot found.
                ProgressBar1.Maximum = ds.Tables(0).Rows.Count
                ProgressBar1.Step = 1
                If ds.Tables(0).Rows.Count > 0 Then
                    For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
                        Dim Reader3 As SqlDataReader
                        BatLot = ds.Tables(0).Rows(i).Item(0).ToString
                        ' The maximum is taken over every Papers row with this lot, whatever its
                        ' centre. MAX always returns one row, so the inner loop runs once per lot,
                        ' and a NULL maximum becomes an empty string in TN.
                        Dim queryString3 As String = "select MAX(TestNo) from Papers where Lot=@Lot"
                        Dim command3 As New SqlCommand(queryString3, myConnection)
                        command3.Parameters.AddWithValue("@Lot", BatLot)
                        myConnection.Open()
                        Reader3 = command3.ExecuteReader
                        If Reader3.HasRows Then
                            While Reader3.Read
                                TN = Reader3(0).ToString
                                str = "Insert Into PaperTemp1(CentCode,BatLot,TestNo) values (@CentCode,@BatLot,@TestNo)"
                                ' The insert runs on a separate connection because myConnection is
                                ' still busy with the open reader; that connection is opened and
                                ' closed around each row.
                                myConnection2.ConnectionString = connString1
                                myConnection2.Open()
                                cmd1 = New SqlCommand(str, myConnection2)
                                cmd1.CommandText = str
                                cmd1.Parameters.AddWithValue("@CentCode", cmbCC.Text)
                                cmd1.Parameters.AddWithValue("@BatLot", BatLot)
                                cmd1.Parameters.AddWithValue("@TestNo", TN)
                                cmd1.ExecuteNonQuery()
                                myConnection2.Close()
                            End While
                        End If
                        myConnection.Close()
                        ProgressBar1.PerformStep()
                    Next
                    ' Adds lots that batchlotdetailt lists for this centre but that have no Papers
                    ' rows here, skipping null or blank lots. These are queued with TestNo "0".
                    ' This step only runs when the centre already has at least one lot in Papers.
                    Dim ss1 As String = "select distinct batchlot from batchlotdetailt where batchlot not in (select lot from papers where centcode=@CentCode) and centrecode=@CentCode and (batchlot is not null and batchlot<>'')"
                    Dim command2 As New SqlCommand(ss1, myConnection1)
                    command2.Parameters.AddWithValue("@CentCode", cmbCC.Text)
                    Dim Reader2 As SqlDataReader
                    myConnection1.Open()
                    Reader2 = command2.ExecuteReader
                    If Reader2.HasRows Then
                        ProgressBar1.Visible = True
                        ProgressBar1.Minimum = 0
                        ' The maximum is fixed at 200 with one step per new lot; PerformStep stops
                        ' at the maximum if there are more lots than that.
                        ProgressBar1.Maximum = 200
                        ProgressBar1.Step = 1
                        While Reader2.Read
                            TN = "0"
                            BatLot = Reader2(0).ToString
                            str1 = "Insert Into PaperTemp1(CentCode,BatLot,TestNo) values (@CentCode,@BatLot,@TestNo)"
                            myConnection2.ConnectionString = connString1
                            myConnection2.Open()
                            cmd1 = New SqlCommand(str1, myConnection2)
                            cmd1.CommandText = str1
                            cmd1.Parameters.AddWithValue("@CentCode", cmbCC.Text)
                            cmd1.Parameters.AddWithValue("@BatLot", BatLot)
                            cmd1.Parameters.AddWithValue("@TestNo", TN)
                            cmd1.ExecuteNonQuery()
                            myConnection2.Close()
                            ProgressBar1.PerformStep()
                        End While
                    End If
                    myConnection1.Close()
                    Dim con As New SqlConnection
                    con.ConnectionString = connString1
                    cmd = con.CreateCommand
                    ' Re-reads PaperTemp1 into ds so DataGrid1 shows column 0 as the lot (aliased
                    ' BatchLot) and column 1 as TestNo.
                    cmd.CommandText = "Select BatLot As BatchLot,TestNo from PaperTemp1 where centcode=@CentCode"
                    cmd.Parameters.AddWithValue("@CentCode", cmbCC.Text)
                    da.SelectCommand = cmd
                    da.Fill(ds, "PaperTemp1")
                    DataGrid1.DataSource = ds
                    DataGrid1.DataMember = "PaperTemp1"
                    DataGrid1.Visible = True
                    lst1.Visible = True
                    cmdRemove.Visible = True
                    cmdRemove.Enabled = False
                    For i As Integer = 0 To DataGrid1.RowCount - 1
                        ' A TestNo of "0" marks a lot with no papers yet; those rows are coloured
                        ' dark red on cyan.
                        If DataGrid1.Rows(i).Cells(1).Value = "0" Then
                            DataGrid1.Item(0, i).Style.ForeColor = Color.DarkRed
                            DataGrid1.Item(1, i).Style.ForeColor = Color.DarkRed
                            DataGrid1.Item(0, i).Style.BackColor = Color.Cyan
                            DataGrid1.Item(1, i).Style.BackColor = Color.Cyan
                        End If
                    Next
                    ProgressBar1.Visible = False
                    ' Submit stays disabled until the centre is changed or clicked, when the cmbCC
                    ' handlers re-enable it.
                    cmdSubmit.Enabled = False
                    Dim depthline As New Pen(Color.YellowGreen)
                    Dim d As Graphics
                    d = CreateGraphics()
                    depthline.Width = 1
                    d.DrawLine(depthline, 0, 390, 1030, 390)
                    d.Dispose()
                    depthline.Dispose()
                Else
                    ' Reached when the centre has no lots in Papers at all.
                    ProgressBar1.Visible = False
                    MsgBox("Sorry, No record is found for the CentreCode:" & cmbCC.Text)
                    Return
                End If
            Else
                MsgBox("Please select a Centre Code")
                cmbCC.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each click both resets the filter and edit stages, since a new selection makes them stale,
    ''' and queues the current row in lst1.
    ''' </summary>
    Private Sub DataGrid1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGrid1.Click
        cmdSubmit.Enabled = False
        lst1.Visible = True
        cmdRemove.Visible = True
        cmdRemove.Enabled = True
        cmdNext.Visible = True
        cmdNext.Enabled = True
        DataGrid2.Visible = True
        cmdInsert.Visible = True
        cmdInsert.Enabled = False
        Panel3.Visible = True
        lblFO.Visible = False
        cmbFN.Text = ""
        cmbFN.Visible = False
        lst2.Items.Clear()
        lst2.Visible = False
        cmdShow.Visible = False
        DataGrid3.Visible = False
        ds2.Clear()
        txtID.Visible = False
        cmdValid.Visible = False
        cmdAllot.Visible = False
        lblAllot.Visible = False
        cmdUpdate.Visible = False
        ' Because + binds tighter than &, the increment happens before joining. Lot "B12" with
        ' TestNo 3 gives "B12-4", and an empty TestNo gives Val 0, so "-1". Clicking the same row
        ' again adds the same entry again.
        lst1.Items.Add(DataGrid1.CurrentRow.Cells(0).Value & "-" & Val(DataGrid1.CurrentRow.Cells(1).Value) + 1)
    End Sub

    Private Sub cmdNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNext.Click
        Dim cmd5 As New SqlCommand
        Dim cmd4 As New SqlCommand
        Dim myConnection4 As New SqlConnection
        myConnection4.ConnectionString = connString1
        If lst1.Items.Count > 0 Then
            Dim conTemp2 As New SqlConnection
            conTemp2.ConnectionString = connString1
            ' Deletes this centre's PaperTemp2 rows first, so the table mirrors lst1 exactly after
            ' the loop.
            Dim stri As String = "Delete from PaperTemp2 where CentCode=@CentCode"
            cmd5 = New SqlCommand(stri, conTemp2)
            cmd5.CommandText = stri
            cmd5.Parameters.AddWithValue("@CentCode", cmbCC.Text)
            conTemp2.Open()
            cmd5.ExecuteNonQuery()
            conTemp2.Close()
            ' Each list entry, duplicates included, becomes one PaperTemp2 row.
            For i As Integer = 0 To lst1.Items.Count - 1
                Dim sval As String = lst1.Items(i).ToString
                ' The lot is everything before the last hyphen and the test number is everything
                ' after it, so "B12-4" gives lot "B12" and test "4".
                Dim sval1 As String = sval.Substring(0, sval.LastIndexOf("-"))
                Dim sval2 As String = sval.Substring(sval.LastIndexOf("-") + 1)
                Dim str4 As String = "Insert Into PaperTemp2(CentCode,BatLot,TestNo) values (@CentCode,@BatLot,@TestNo)"
                myConnection4.ConnectionString = connString1
                myConnection4.Open()
                cmd4 = New SqlCommand(str4, myConnection4)
                cmd4.CommandText = str4
                cmd4.Parameters.AddWithValue("@CentCode", cmbCC.Text)
                cmd4.Parameters.AddWithValue("@BatLot", sval1)
                cmd4.Parameters.AddWithValue("@TestNo", sval2)
                cmd4.ExecuteNonQuery()
                myConnection4.Close()
            Next
            ' Unbinds the grid and clears ds1 before refilling, so Fill does not append to the
            ' rows of an earlier Next.
            DataGrid2.DataSource = Nothing
            ds1.Clear()
            Dim con As New SqlConnection
            con.ConnectionString = connString1
            Dim cmd6 As SqlCommand
            cmd6 = con.CreateCommand
            cmd6.CommandText = "Select BatLot,TestNo from PaperTemp2 where centcode=@CentCode"
            cmd6.Parameters.AddWithValue("@CentCode", cmbCC.Text)
            da1.SelectCommand = cmd6
            da1.Fill(ds1, "PaperTemp2")
            DataGrid2.DataSource = ds1
            DataGrid2.DataMember = "PaperTemp2"
            DataGrid2.Visible = True
            DataGrid2.Columns(0).ReadOnly = True
            DataGrid2.Columns(1).ReadOnly = True
            ' Insert becomes usable only here, after PaperTemp2 has been rebuilt.
            cmdInsert.Enabled = True
        Else
            MsgBox("Please select atleast one row from the left table.")
        End If
    End Sub

    Private Sub cmdRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRemove.Click
        ' lst1.Text is empty when nothing is selected, so a selection is required before removing.
        If lst1.Items.Count > 0 And lst1.Text <> "" Then
            Dim str As String = CStr(lst1.SelectedItem)
            ' Removes only the list entry; PaperTemp2 changes only when Next is pressed again.
            lst1.Items.RemoveAt(lst1.SelectedIndex)
            ' An empty list disables Next and Remove until a grid click queues another entry.
            If lst1.Items.Count = 0 Then
                cmdNext.Enabled = False
                cmdRemove.Enabled = False
            End If
        Else
            MsgBox("Please select an item to be removed.")
            lst1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Copies every PaperTemp2 row of this centre into Papers, stamping each with the insert date.
    ''' PaperTemp2 is left as it is.
    ''' </summary>
    Private Sub cmdInsert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdInsert.Click
        Dim centCode As String
        Dim strRead As String = "select CentCode,BatLot,TestNo from PaperTemp2 where centcode=@CentCode"
        Dim myConnection5 As New SqlConnection
        Dim myConnection6 As New SqlConnection
        myConnection5.ConnectionString = connString1
        Dim command As New SqlCommand(strRead, myConnection5)
        command.Parameters.AddWithValue("@CentCode", cmbCC.Text)
        Dim reader As SqlDataReader
        myConnection5.Open()
        reader = command.ExecuteReader
        Dim cmdInsert2 As SqlCommand
        If reader.HasRows Then
            While reader.Read
                centCode = reader(0).ToString
                BatLot = reader(1).ToString
                TN = reader(2).ToString
                Dim str5 As String = "Insert Into Papers(CentCode,Lot,TestNo,DOInsert) values (@CentCode,@Lot,@TestNo,@DOInsert)"
                ' A second connection is needed because the reader on myConnection5 stays open
                ' while rows are inserted.
                myConnection6.ConnectionString = connString1
                myConnection6.Open()
                cmdInsert2 = New SqlCommand(str5, myConnection6)
                cmdInsert2.CommandText = str5
                cmdInsert2.Parameters.AddWithValue("@CentCode", centCode)
                cmdInsert2.Parameters.AddWithValue("@Lot", BatLot)
                cmdInsert2.Parameters.AddWithValue("@TestNo", TN)
                ' The date is sent as a "yyyy-MM-dd" string built from the current local time.
                cmdInsert2.Parameters.AddWithValue("@DOInsert", Format(Now, "yyyy-MM-dd"))
                cmdInsert2.ExecuteNonQuery()
                myConnection6.Close()
            End While
        End If
        myConnection5.Close()
        MsgBox("Successfully Inserted. Click OK to update")
        Dim depthline As New Pen(Color.YellowGreen)
        Dim d As Graphics
        d = CreateGraphics()
        depthline.Width = 1
        d.DrawLine(depthline, 0, 390, 1030, 390)
        d.Dispose()
        depthline.Dispose()
        ' Insert is disabled after copying; only Next enables it again. The filter step is
        ' revealed, with Show waiting for a value from lst2.
        cmdInsert.Enabled = False
        lblFO.Visible = True
        cmbFN.Visible = True
        cmbFN.Focus()
        lst2.Visible = True
        DataGrid3.Visible = False
        cmdShow.Visible = True
        cmdShow.Enabled = False
        cmdUpdate.Visible = False
        cmdUpdate.Enabled = False
    End Sub

    ''' <summary>
    ''' Opening the field list discards any loaded results and blocks Update.
    ''' </summary>
    Private Sub cmbFN_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbFN.Click
        ds2.Clear()
        DataGrid3.DataSource = Nothing
        cmdUpdate.Enabled = False
    End Sub

    Private Sub cmbFN_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbFN.SelectedIndexChanged
        Dim myConnection6 As New SqlConnection
        myConnection6.ConnectionString = connString1
        Dim myConnection4 As New SqlConnection
        myConnection4.ConnectionString = connString1
        Dim reader As SqlDataReader
        ' Refills lst2 on each field change, with Show disabled until a value is clicked.
        lst2.Items.Clear()
        cmdShow.Enabled = False
        If cmbFN.Text <> "" Then
            ' The first two entries are pseudo-values that cmdShow turns into IS NULL and IS NOT
            ' NULL tests rather than comparisons.
            lst2.Items.Add("NULL")
            lst2.Items.Add("NOT NULL")
            Dim fieldName As String = QuoteName(cmbFN.Text)
            ' Lists the distinct non-blank values of the chosen column across all of Papers, not
            ' just this centre. The column name is bracket-quoted because it is concatenated into
            ' the SQL.
            Dim queryString5 As String = "Select distinct " & fieldName & " from Papers where " & fieldName & " IS NOT NULL AND " & fieldName & "<>''"
            Dim command5 As New SqlCommand(queryString5, myConnection4)
            myConnection4.Open()
            reader = command5.ExecuteReader
            If reader.HasRows Then
                While reader.Read
                    ' Values are added as their raw objects; cmdShow later converts the selected
                    ' one to a string.
                    lst2.Items.Add(reader(0))
                End While
            End If
            myConnection4.Close()
        End If
    End Sub

    ''' <summary>
    ''' Reports only the first missing input, checked in this order: centre, field, value.
    ''' </summary>
    Private Sub Check()
        If cmbCC.Text = "" Then
            MsgBox("Please select a centre code.")
            cmbCC.Focus()
        ElseIf cmbFN.Text = "" Then
            MsgBox("Please select a Filter On field.")
            cmbFN.Focus()
        ElseIf selVal = "" Then
            MsgBox("Please select a value from the Left ListBox.")
            lst2.Focus()
        End If
    End Sub

    Private Sub cmdShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShow.Click
        ' Takes the last selected item. If none is selected, selVal keeps whatever an earlier Show
        ' left in it.
        For k As Integer = 0 To lst2.Items.Count - 1
            If lst2.GetSelected(k) Then
                selVal = lst2.Items.Item(k)
            End If
        Next
        If cmbCC.Text <> "" And cmbFN.Text <> "" And selVal <> "" Then
            DataGrid3.Visible = True
            cmdShow.Enabled = False
            DataGrid3.DataSource = Nothing
            ds2.Clear()
            ' The connection is left open by the previous Show, so it is closed before its
            ' connection string is set again.
            If connection.State = ConnectionState.Open Then connection.Close()
            connection.ConnectionString = connString1
            Dim queryStr As String
            Dim paramVal As String = Nothing
            ' The pseudo-value is written into the SQL text, so "NOT NULL" on Author gives "...
            ' AND [Author] IS NOT NULL", and no @Value parameter is added.
            If selVal = "NULL" Or selVal = "NOT NULL" Then
                queryStr = "Select Lot,Class,PROGRAMTYPE,PaperType,TESTNo,Subject,Author,DatofAllot,DueDOS,ActDOS,Validator,DatOfAllotV,DueDOSV,ActDOSV,ID from Papers where centcode=@CentCode AND " & QuoteName(cmbFN.Text) & " IS " & selVal & ""
            Else
                ' A value containing an apostrophe after its first character is matched whole,
                ' since it is sent as a parameter.
                ' An apostrophe at position 0 falls through to the branches below.
                Dim index As Integer = selVal.IndexOf("'")
                If index > 0 Then
                    queryStr = "Select Lot,Class,PROGRAMTYPE,PaperType,TESTNo,Subject,Author,DatofAllot,DueDOS,ActDOS,Validator,DatOfAllotV,DueDOSV,ActDOSV,ID from Papers where centcode=@CentCode AND " & QuoteName(cmbFN.Text) & "=@Value"
                    paramVal = selVal
                ElseIf cmbFN.Text = "DatofAllot" Or cmbFN.Text = "DueDOS" Or cmbFN.Text = "ActDOS" Or cmbFN.Text = "DatOfAllotV" Or cmbFN.Text = "DueDOSV" Or cmbFN.Text = "ActDOSV" Then
                    ' For the six date columns, the listed value is converted to a Date and
                    ' re-sent as "yyyy-MM-dd". A value that cannot convert to a date throws here.
                    Dim d As Date = selVal
                    queryStr = "Select Lot,Class,PROGRAMTYPE,PaperType,TESTNo,Subject,Author,DatofAllot,DueDOS,ActDOS,Validator,DatOfAllotV,DueDOSV,ActDOSV,ID from Papers where centcode=@CentCode AND " & QuoteName(cmbFN.Text) & "=@Value"
                    paramVal = Format(d, "yyyy-MM-dd")
                Else
                    queryStr = "Select Lot,Class,PROGRAMTYPE,PaperType,TESTNo,Subject,Author,DatofAllot,DueDOS,ActDOS,Validator,DatOfAllotV,DueDOSV,ActDOSV,ID from Papers where centcode=@CentCode AND " & QuoteName(cmbFN.Text) & "=@Value"
                    paramVal = selVal
                End If
            End If
            Dim command As New SqlCommand(queryStr, connection)
            command.Parameters.AddWithValue("@CentCode", cmbCC.Text)
            If paramVal IsNot Nothing Then command.Parameters.AddWithValue("@Value", paramVal)
            connection.Open()
            ' A new adapter and dataset are built per Show, and a SqlCommandBuilder is attached to
            ' the adapter.
            da2 = New SqlDataAdapter(command)
            Dim objCB As New SqlCommandBuilder(da2)
            ds2 = New DataSet
            da2.Fill(ds2, "Papers")
            ' Binds through the DefaultView, so grid edits land in ds2's rows, where cmdUpdate
            ' detects them with HasChanges.
            DataGrid3.DataSource = ds2.Tables("Papers").DefaultView
            DataGrid3.Visible = True
            ' The column used as the filter is made read-only. Indices follow the SELECT list: 0
            ' is Lot through 13 ActDOSV, and 14 is ID.
            If cmbFN.Text = "Lot" Then DataGrid3.Columns(0).ReadOnly = True
            If cmbFN.Text = "Class" Then DataGrid3.Columns(1).ReadOnly = True
            If cmbFN.Text = "PROGRAMTYPE" Then DataGrid3.Columns(2).ReadOnly = True
            If cmbFN.Text = "PaperType" Then DataGrid3.Columns(3).ReadOnly = True
            If cmbFN.Text = "TESTNo" Then DataGrid3.Columns(4).ReadOnly = True
            If cmbFN.Text = "Subject" Then DataGrid3.Columns(5).ReadOnly = True
            If cmbFN.Text = "Author" Then DataGrid3.Columns(6).ReadOnly = True
            If cmbFN.Text = "DatofAllot" Then DataGrid3.Columns(7).ReadOnly = True
            If cmbFN.Text = "DueDOS" Then DataGrid3.Columns(8).ReadOnly = True
            If cmbFN.Text = "ActDOS" Then DataGrid3.Columns(9).ReadOnly = True
            If cmbFN.Text = "Validator" Then DataGrid3.Columns(10).ReadOnly = True
            If cmbFN.Text = "DatOfAllotV" Then DataGrid3.Columns(11).ReadOnly = True
            If cmbFN.Text = "DueDOSV" Then DataGrid3.Columns(12).ReadOnly = True
            If cmbFN.Text = "ActDOSV" Then DataGrid3.Columns(13).ReadOnly = True
            ' Fixed widths by the same column order as the SELECT.
            DataGrid3.Columns(0).Width = 25
            DataGrid3.Columns(1).Width = 35
            DataGrid3.Columns(2).Width = 100
            DataGrid3.Columns(3).Width = 120
            DataGrid3.Columns(4).Width = 40
            DataGrid3.Columns(5).Width = 60
            DataGrid3.Columns(6).Width = 50
            DataGrid3.Columns(7).Width = 70
            DataGrid3.Columns(8).Width = 70
            DataGrid3.Columns(9).Width = 70
            DataGrid3.Columns(10).Width = 50
            DataGrid3.Columns(11).Width = 70
            DataGrid3.Columns(12).Width = 60
            DataGrid3.Columns(13).Width = 60
            DataGrid3.Columns(14).Width = 70
            ' Column 14 is ID, shown read-only and tinted as AllotmentCode; its value is what
            ' DataGrid3_Click copies into txtID.
            DataGrid3.Columns(14).DefaultCellStyle.BackColor = Color.Khaki
            DataGrid3.Columns(14).ReadOnly = True
            DataGrid3.Columns(14).HeaderText = "AllotmentCode"
            cmdUpdate.Visible = True
            cmdUpdate.Enabled = True
            txtID.Visible = True
            cmdValid.Visible = True
            cmdAllot.Visible = True
            cmdValid.Enabled = True
            cmdAllot.Enabled = True
            ' Allot and Validate are enabled together with Update, for working on a row of the
            ' loaded results.
            lblAllot.Visible = True
        Else
            Check()
        End If
    End Sub

    Private Sub cmdUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdate.Click
        ' Without edits in ds2, nothing is sent to the database.
        If ds2.HasChanges Then
            Dim str As String
            If selVal = "NULL" Or selVal = "NOT NULL" Then
                ' Repeats cmdShow's filter with ID listed first. SqlCommandBuilder derives its
                ' UPDATE, INSERT and DELETE commands from this SELECT and needs a primary key or
                ' unique column among the selected columns.
                str = "Select ID, Lot,Class,PROGRAMTYPE,PaperType,TESTNo,Subject,Author,DatofAllot,DueDOS,ActDOS,Validator,DatOfAllotV,DueDOSV,ActDOSV from Papers where centcode=@CentCode AND " & QuoteName(cmbFN.Text) & " IS " & selVal & ""
            Else
                str = "Select ID, Lot,Class,PROGRAMTYPE,PaperType,TESTNo,Subject,Author,DatofAllot,DueDOS,ActDOS,Validator,DatOfAllotV,DueDOSV,ActDOSV from Papers where centcode=@CentCode AND " & QuoteName(cmbFN.Text) & "=@Value"
            End If
            da2 = New SqlDataAdapter(str, connection)
            da2.SelectCommand.Parameters.AddWithValue("@CentCode", cmbCC.Text)
            ' For NULL and NOT NULL the text has no @Value, so this parameter is not referenced
            ' there.
            da2.SelectCommand.Parameters.AddWithValue("@Value", selVal)
            ' Update(DataSet) writes the source table "Table" by default; this mapping points it
            ' at ds2's "Papers" table.
            da2.TableMappings.Add("Table", "Papers")
            Dim objCB As New SqlCommandBuilder(da2)
            da2.Update(ds2)
            MsgBox("Successfully Updated.")
            ' Edits in the grid disable these two buttons, and a successful save turns them back
            ' on.
            cmdValid.Enabled = True
            cmdAllot.Enabled = True
        Else
            MsgBox("Sorry, No Changes has been made.")
        End If
    End Sub

    ''' <summary>
    ''' Picking a new value discards the loaded results and clears the allotment code. Only Show
    ''' stays available until it is pressed.
    ''' </summary>
    Private Sub lst2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lst2.Click
        ds2.Clear()
        DataGrid3.DataSource = Nothing
        cmdShow.Enabled = True
        cmdUpdate.Enabled = False
        cmdValid.Enabled = False
        cmdAllot.Enabled = False
        txtID.Text = ""
    End Sub

    ''' <summary>
    ''' Resets every step after centre selection and clears ds, ds1 and ds2, so the next Submit,
    ''' Next and Show start from empty tables.
    ''' </summary>
    Private Sub cmbCC_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCC.Click
        cmdSubmit.Enabled = True
        ds.Clear()
        ds1.Clear()
        DataGrid1.Visible = False
        lst1.Items.Clear()
        lst1.Visible = False
        cmdRemove.Visible = False
        DataGrid2.Visible = False
        Panel3.Visible = False
        cmdInsert.Visible = False
        cmdNext.Visible = False
        lblFO.Visible = False
        cmbFN.Visible = False
        cmdShow.Visible = False
        lst2.Visible = False
        lst2.Items.Clear()
        cmbFN.Text = ""
        ds2.Clear()
        DataGrid3.Visible = False
        cmdUpdate.Visible = False
        cmdSubmit.Enabled = True
        txtID.Visible = False
        cmdValid.Visible = False
        cmdAllot.Visible = False
        lblAllot.Visible = False
    End Sub

    ''' <summary>
    ''' Also handles TextChanged, so typing in the centre box resets everything exactly as the Click
    ''' handler does.
    ''' </summary>
    Private Sub cmbCC_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCC.SelectedIndexChanged, cmbCC.TextChanged
        cmdSubmit.Enabled = True
        ds.Clear()
        ds1.Clear()
        DataGrid1.Visible = False
        lst1.Items.Clear()
        lst1.Visible = False
        cmdRemove.Visible = False
        DataGrid2.Visible = False
        Panel3.Visible = False
        cmdInsert.Visible = False
        cmdNext.Visible = False
        lblFO.Visible = False
        cmbFN.Visible = False
        cmdShow.Visible = False
        lst2.Visible = False
        lst2.Items.Clear()
        cmbFN.Text = ""
        ds2.Clear()
        DataGrid3.Visible = False
        cmdUpdate.Visible = False
        cmdSubmit.Enabled = True
        txtID.Visible = False
        cmdValid.Visible = False
        cmdAllot.Visible = False
        lblAllot.Visible = False
    End Sub

    ''' <summary>
    ''' Any cell edit clears the allotment code and disables Allot and Validate until Update saves
    ''' the changes or Show reloads the rows.
    ''' </summary>
    Private Sub DataGrid3_CellValueChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid3.CellValueChanged
        txtID.Text = ""
        cmdValid.Enabled = False
        cmdAllot.Enabled = False
    End Sub

    Private Sub DataGrid3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGrid3.Click
        On Error Resume Next
        ' SelectedCells(14) indexes the current selection, not a column of the clicked row. When
        ' fewer than 15 cells are selected, the index fails and On Error Resume Next leaves txtID
        ' unchanged.
        txtID.Text = DataGrid3.SelectedCells(14).Value
    End Sub

    Private Sub cmdAllot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAllot.Click
        ' Opens PaperAllot only when txtID holds an allotment code.
        If txtID.Text <> "" Then
            PaperAllot.Show()
        Else
            MsgBox("Sorry, Allotment Code can't be empty.")
        End If
    End Sub

    Private Sub cmdValid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdValid.Click
        ' Opens PaperValid only when txtID holds an allotment code.
        If txtID.Text <> "" Then
            PaperValid.Show()
        Else
            MsgBox("Sorry, Allotment Code can't be empty.")
        End If
    End Sub

    Private Sub DataGrid1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid1.CellContentClick

    End Sub

    Private Sub lst2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lst2.SelectedIndexChanged

    End Sub

    Private Sub DataGrid3_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid3.CellContentClick

    End Sub
End Class
