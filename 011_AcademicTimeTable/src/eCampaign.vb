' Pulls e-campaign callback records for a date range from the timetable database. Each record's
' email address is matched to student and parent contact details in a second database, and the
' merged rows are written into ECampaignStudentDetails. The user first clicks cmdSubject, which
' fills the subject checklist with the distinct callback messages in range and empties
' ECampaignStudentDetails. Next, cmdSubmit inserts rows for the checked subjects and shows the
' table in DG1, and cmdExport then copies the grid into a new Excel workbook. Changing either date
' or clicking the subject list hides the results through ClearAll. The handlers share the
' class-level connections, commands, query strings and per-record values.
Imports System.Data.SqlClient

Public Class eCampaign
    Dim dt As Date
    ''' <summary>
    ''' Connection to the database holding ECampaignCallBack and ECampaignStudentDetails; all reads
    ''' and inserts except the contact lookup go through it.
    ''' </summary>
    Dim con As String = My.Settings.TimeTableConnectionString
    ''' <summary>
    ''' Connection used only for the studentid contact lookup in cmdSubmit_Click.
    ''' </summary>
    Dim con1 As String = My.Settings.SovereignConnectionString
    Dim ds As DataSet
    Dim da As New SqlDataAdapter
    Dim ds1 As DataSet
    Dim da1 As New SqlDataAdapter
    Dim subjects As String
    Dim str, str1, str2 As String
    Dim SqlCon, SqlCon1 As SqlConnection
    Dim EMailID As String
    Dim i As Integer
    Dim dr As SqlDataReader
    Dim cmd, cmd1 As SqlCommand
    Dim SName, FName As String
    Dim SPhone, FPhone, MPhone As String
    Dim SMob, FMob, MMob As String
    Dim VisitedOn As Date
    Dim eCampaignSubject As String
    Private Sub eCampaign_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Moves the start date back two days from the control's initial value, so the first query
        ' covers a short recent window.
        Calendar1.Value = Calendar1.Value.AddDays(-2)
        PB1.Visible = False
        DG1.Visible = False
        cmdExport.Visible = False
        lblCnt.Visible = False
    End Sub
    ''' <summary>
    ''' Only hides output controls and unbinds the grid; the checklist and the rows already in
    ''' ECampaignStudentDetails stay as they are.
    ''' </summary>
    Private Sub ClearAll()
        lblCnt.Visible = False
        cmdExport.Visible = False
        DG1.Visible = False
        DG1.DataSource = Nothing
        PB1.Visible = False
    End Sub
    ''' <summary>
    ''' Writes a header row to Excel row 1, using readable titles for known contact column names and
    ''' the grid header otherwise, then copies data from row 2. Grid row r2 and column r3 land in
    ''' sheet cell (r2 + 2, r3 + 1) because Excel cells are 1-based.
    ''' </summary>
    Private Sub ExportToExcel()
        Dim row, col As Int16  '// Declare variable
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        Dim Exapp As New Microsoft.Office.Interop.Excel.ApplicationClass
        Dim Exbook As Microsoft.Office.Interop.Excel.Workbook
        Dim exsheet As Microsoft.Office.Interop.Excel.Worksheet
        Dim r1, r2, r3 As Int16
        Try
            Exbook = Exapp.Workbooks.Add
            exsheet = Exbook.Worksheets(1)
            ' The workbook is made visible before it is filled, so the user sees it populate and
            ' it stays open afterwards.
            Exapp.Visible = True
            ' Last row index; the grid disallows the new-row placeholder, so every row counted
            ' here holds data.
            row = DG1.RowCount - 1
            col = DG1.Columns.Count - 1
            With exsheet
                .Cells.Select()
                .Cells.Delete()

                For r1 = 0 To col
                    Select Case DG1.Columns(r1).HeaderText
                        Case "SName"
                            .Cells(1, r1 + 1).Value = "Student Name"
                        Case "FName"
                            .Cells(1, r1 + 1).Value = "Father Name"
                        Case "SPhone"
                            .Cells(1, r1 + 1).Value = "Student Phone"
                        Case "FPhone"
                            .Cells(1, r1 + 1).Value = "Father Phone"
                        Case "MPhone"
                            .Cells(1, r1 + 1).Value = "Mother Phone"
                        Case "SMob"
                            .Cells(1, r1 + 1).Value = "Student Mobile"
                        Case "FMob"
                            .Cells(1, r1 + 1).Value = "Father Mobile"
                        Case "MMob"
                            .Cells(1, r1 + 1).Value = "Mother Mobile"
                        Case Else
                            .Cells(1, r1 + 1).Value = DG1.Columns(r1).HeaderText
                    End Select
                Next

                For r2 = 0 To row
                    For r3 = 0 To col
                        .Cells(r2 + 2, r3 + 1).value = DG1.Rows(r2).Cells(r3).Value()
                    Next
                Next

                .Rows("1:1").Font.FontStyle = "Bold"
                .Rows("1:1").Font.Size = 10
                .Cells.Columns.AutoFit()
                .Cells.Select()
                .Cells.EntireColumn.AutoFit()
                .Cells(1, 1).Select()
            End With
        Catch ex As Exception
            MsgBox("Export Excel Error " & ex.Message)
        Finally
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            ' Only drops the reference; the visible Excel instance remains open for the user.
            Exapp = Nothing
        End Try
    End Sub
    Private Sub cmdSubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSubmit.Click
        ' Builds an OR chain with one parameter per checked subject. For example, three checked
        ' items give "CallBackMSG = @Subject0 OR CallBackMSG = @Subject1 OR CallBackMSG =
        ' @Subject2", and the loop below adds values with the same indexes.
        If EMailSubjects.CheckedItems.Count > 0 Then
            subjects = ""
            For i = 0 To EMailSubjects.CheckedItems.Count - 1
                If i = 0 Then
                    subjects = "CallBackMSG = @Subject" & i
                Else
                    subjects = subjects & " OR CallBackMSG = @Subject" & i
                End If

            Next

            SqlCon = New SqlConnection()
            SqlCon.ConnectionString = con
            SqlCon.Open()
            Try
                ' The window runs from the start date at 00:00 to the end date at 21:59, so
                ' callbacks later than 21:59 on the end date are left out. DISTINCT covers
                ' address, time and message, so one address can yield several rows.
                str = "select distinct EMailID,AccessTime,CallBackMsg " & _
                    "" & _
                    " from  ECampaignCallBack where accessTime>='" & Format(Calendar1.Value, "yyyy-MM-dd 00:00") & _
                    "' and  accessTime<='" & Format(Calendar2.Value, "yyyy-MM-dd 21:59") & "' and (" & subjects & ") AND  EMailID IS NOT NULL and EMailID<>''"
                ds = New DataSet
                da = New SqlDataAdapter(str, SqlCon)
                For i = 0 To EMailSubjects.CheckedItems.Count - 1
                    da.SelectCommand.Parameters.AddWithValue("@Subject" & i, EMailSubjects.CheckedItems(i))
                Next
                da.Fill(ds, "table1")
                If ds.Tables(0).Rows.Count > 0 Then
                    cmdExport.Visible = True
                    ' Export stays disabled until every callback row has been processed and the
                    ' grid is loaded.
                    cmdExport.Enabled = False
                    PB1.Visible = True
                    PB1.Maximum = ds.Tables(0).Rows.Count
                    PB1.Minimum = 0
                    PB1.Value = 1

                    lblCnt.Text = "Total Number of records : " & ds.Tables(0).Rows.Count

                    For i = 0 To ds.Tables(0).Rows.Count - 1
                        ' Columns are read by position, matching the order in the select list
                        ' above.
                        EMailID = ds.Tables(0).Rows(i)(0)
                        VisitedOn = ds.Tables(0).Rows(i)(1)
                        eCampaignSubject = ds.Tables(0).Rows(i)(2)
                        ' A lookup connection is opened for each callback row and closed at the
                        ' end of the iteration; the Finally block closes the last one if an
                        ' exception stops the loop.
                        SqlCon1 = New SqlConnection
                        SqlCon1.ConnectionString = con1
                        SqlCon1.Open()
                        str1 = "select CandidateName,FatherName,CandidatePhone,FatherPhone,MotherPhone,CandidateMobile,FatherMobile,MotherMobile" & _
                                " from  studentid" & _
                                " Where (CandidateMailID=@EMailID OR FatherMail=@EMailID OR MotherMail=@EMailID) "
                        cmd1 = New SqlCommand(str1, SqlCon1)
                        cmd1.Parameters.AddWithValue("@EMailID", EMailID)
                        dr = cmd1.ExecuteReader()
                        SName = ""
                        FName = ""
                        SPhone = ""
                        FPhone = ""
                        MPhone = ""
                        SMob = ""
                        FMob = ""
                        MMob = ""
                        ' Across matching rows, names are joined with commas and phones and
                        ' mobiles with hyphens. For example, two rows with mobiles 111 and 222
                        ' give SMob "111-222". FName keeps only the value from the last row read.
                        While dr.Read()
                            If IsDBNull(dr(0)) Then
                                SName = ""
                            Else
                                If SName <> "" Then
                                    SName = SName & "," & dr(0)
                                Else
                                    SName = dr(0)
                                End If
                            End If
                            If IsDBNull(dr(1)) Then
                                FName = ""
                            Else
                                FName = dr(1)
                            End If
                            If IsDBNull(dr(2)) Then
                                SPhone = ""
                            Else
                                If SPhone <> "" Then
                                    SPhone = SPhone & "-" & dr(2)
                                Else
                                    SPhone = dr(2)
                                End If
                            End If
                            If IsDBNull(dr(3)) Then
                                FPhone = ""
                            Else
                                If FPhone <> "" Then
                                    FPhone = FPhone & "-" & dr(3)
                                Else
                                    FPhone = dr(3)
                                End If
                            End If
                            If IsDBNull(dr(4)) Then
                                MPhone = ""
                            Else
                                If MPhone <> "" Then
                                    MPhone = MPhone & "-" & dr(4)
                                Else
                                    MPhone = dr(4)
                                End If
                            End If
                            If IsDBNull(dr(5)) Then
                                SMob = ""
                            Else
                                If SMob <> "" Then
                                    SMob = SMob & "-" & dr(5)
                                Else
                                    SMob = dr(5)
                                End If
                            End If
                            If IsDBNull(dr(6)) Then
                                FMob = ""
                            Else
                                If FMob <> "" Then
                                    FMob = FMob & "-" & dr(6)
                                Else
                                    FMob = dr(6)
                                End If
                            End If

                            If IsDBNull(dr(7)) Then
                                MMob = ""
                            Else
                                If MMob <> "" Then
                                    MMob = MMob & "-" & dr(7)
                                Else
                                    MMob = dr(7)
                                End If
                            End If

                            PB1.Step = 1
                            PB1.PerformStep()
                        End While
                        ' A row is inserted for every callback record, even when no studentid row
                        ' matched, in which case the contact fields are blank strings.
                        str2 = "Insert Into ECampaignStudentDetails" & _
                                "(SName,FName,SPhone,FPhone,MPhone,SMob,FMob,MMob,EMailID,PageVisitedOn,Subject_Message)" & _
                                " Values " & _
                                "(@SName,@FName,@SPhone,@FPhone,@MPhone,@SMob,@FMob,@MMob,@EMailID,@PageVisitedOn,@Subject_Message)"
                        ' The insert runs on the timetable connection, while the lookup reader
                        ' stays on the separate SqlCon1 connection.
                        cmd = New SqlCommand(str2, SqlCon)
                        cmd.Parameters.AddWithValue("@SName", SName)
                        ' If() sends "" when the field has never been assigned. FName is reset with the
                        ' other fields for each address.
                        cmd.Parameters.AddWithValue("@FName", If(FName, ""))
                        cmd.Parameters.AddWithValue("@SPhone", SPhone)
                        cmd.Parameters.AddWithValue("@FPhone", FPhone)
                        cmd.Parameters.AddWithValue("@MPhone", MPhone)
                        cmd.Parameters.AddWithValue("@SMob", SMob)
                        cmd.Parameters.AddWithValue("@FMob", FMob)
                        cmd.Parameters.AddWithValue("@MMob", MMob)
                        cmd.Parameters.AddWithValue("@EMailID", If(EMailID, ""))
                        ' Stored as yyyy-MM-dd text, so the time of day of the visit is dropped.
                        cmd.Parameters.AddWithValue("@PageVisitedOn", Format(VisitedOn, "yyyy-MM-dd"))
                        cmd.Parameters.AddWithValue("@Subject_Message", If(eCampaignSubject, ""))
                        cmd.ExecuteNonQuery()

                        SqlCon1.Close()
                    Next
                    lblCnt.Visible = True
                    PB1.Visible = False
                    cmdExport.Enabled = True
                    ' Reads the whole table, so the grid shows every row inserted since cmdSubject
                    ' last emptied it, including rows from earlier submits.
                    str = "select *  from  ECampaignStudentDetails"
                    ds1 = New DataSet
                    da1 = New SqlDataAdapter(str, SqlCon)
                    da1.Fill(ds1, "table2")
                    If ds1.Tables(0).Rows.Count > 0 Then
                        DG1.DataSource = ds1.Tables(0).DefaultView
                        DG1.Visible = True
                        DG1.ReadOnly = True
                        DG1.AllowUserToAddRows = False
                        DG1.AllowUserToDeleteRows = False
                    Else
                        DG1.Visible = False
                        cmdExport.Visible = False
                        MsgBox("There is no data to be downloaded.")
                    End If

                Else
                    MsgBox("Sorry, No data available for the specified date parameters")
                End If
            Finally
                ' Closes whatever is still open if the loop threw part way; on the normal path
                ' these objects were already closed.
                If dr IsNot Nothing Then dr.Close()
                If SqlCon1 IsNot Nothing Then SqlCon1.Close()
                SqlCon.Close()
                SqlCon.Dispose()
            End Try
        Else
            MsgBox("Select atleast one of the Email Subject from the table.")
        End If
    End Sub

    ''' <summary>
    ''' A new date makes the shown results stale, so they are hidden; the subject list is only
    ''' refreshed when cmdSubject is clicked again.
    ''' </summary>
    Private Sub Calendar1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calendar1.ValueChanged
        DG1.Visible = False
        DG1.DataSource = Nothing
        cmdExport.Enabled = False

        ClearAll()
    End Sub

    ''' <summary>
    ''' Same reset as for the start date.
    ''' </summary>
    Private Sub Calendar2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calendar2.ValueChanged
        DG1.Visible = False
        DG1.DataSource = Nothing
        cmdExport.Enabled = False

        ClearAll()
    End Sub

    Private Sub cmdExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExport.Click
        ExportToExcel()
    End Sub

    ''' <summary>
    ''' Rebuilds the checklist from the same date window and non-empty email filter that cmdSubmit
    ''' uses, so each listed subject can match at least one callback row.
    ''' </summary>
    Private Sub cmdSubject_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSubject.Click
        ClearAll()
        EMailSubjects.Items.Clear()
        SqlCon = New SqlConnection()
        SqlCon.ConnectionString = con
        SqlCon.Open()
        Try
            str = "select distinct CallBackMsg " & _
                    "" & _
                    " from  ECampaignCallBack where accessTime>='" & Format(Calendar1.Value, "yyyy-MM-dd 00:00") & _
                    "' and  accessTime<='" & Format(Calendar2.Value, "yyyy-MM-dd 21:59") & "' and EMailID IS NOT NULL and EMailID<>''"
            ds = New DataSet
            da = New SqlDataAdapter(str, SqlCon)
            da.Fill(ds, "table0")
            If ds.Tables(0).Rows.Count > 0 Then
                For i = 0 To ds.Tables(0).Rows.Count - 1
                    EMailSubjects.Items.Add(ds.Tables(0).Rows(i)(0))
                Next
            End If

            ' Empties the results table so the next submit starts fresh; this runs even when no
            ' subjects were found in range.
            str = "Delete ECampaignStudentDetails"
            cmd = New SqlCommand(str, SqlCon)
            cmd.ExecuteNonQuery()
        Finally
            SqlCon.Close()
            SqlCon.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Any click on the list hides the previous results, so the grid never shows rows built from an
    ''' earlier selection.
    ''' </summary>
    Private Sub EMailSubjects_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EMailSubjects.Click
        ClearAll()
    End Sub
End Class
