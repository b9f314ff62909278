Imports System.Data.SqlClient
Public Class FollowUpStud
    ''' <summary>
    ''' Collects the batch codes clicked in DataGrid1, joined by "," plus a line break; it is shown
    ''' in lblBat and split into Temp for cmdStart.
    ''' </summary>
    Public stBatch As String
    ''' <summary>
    ''' Class-level split of stBatch read by cmdStart; the Load and cmdUpdate handlers declare their
    ''' own local Temp, so those handlers never touch this array.
    ''' </summary>
    Dim Temp() As String
    Public i, n1, inc, MoveCnt As Integer
    Public cnt As Integer
    ''' <summary>
    ''' d1 holds the class date as yyyy-MM-dd, set by cmdProceed and reused by cmdStart and cmbENo,
    ''' so those handlers use the date of the last Proceed even if the calendar changed afterwards;
    ''' bc holds an OR-chained BatchCode filter that cmdProceed and cmdStart each rebuild.
    ''' </summary>
    Public s, d1, SID, ss, s1, ss1, s2, ss2, bc As String
    ''' <summary>
    ''' Set for the student picked in cmbENo and used to colour the detail boxes red.
    ''' </summary>
    Dim BlackListed As Boolean
    Public n As Integer
    Dim CentCode As Array
    Dim cc As String
    ''' <summary>
    ''' Connection used only by cmdUpdate, which closes it before changing its connection string and
    ''' after each command.
    ''' </summary>
    Dim sqlConn As New SqlConnection
    Dim conn As String = CN1
    Private Function FillTable(ByVal sql As String, ByVal ParamArray values() As Object) As DataTable
        Dim dt As New DataTable
        Using con As New SqlConnection(conn)
            Using cmd As New SqlCommand(sql, con)
                ' With no extra arguments the loop does not run and the query is sent without
                ' parameters.
                For p As Integer = 0 To values.Length - 1
                    cmd.Parameters.AddWithValue("@p" & p, values(p))
                Next
                Using da As New SqlDataAdapter(cmd)
                    da.Fill(dt)
                End Using
            End Using
        End Using
        Return dt
    End Function
    ''' <summary>
    ''' Lists the students in the chosen batches who were not marked present on d1, which must
    ''' already have been set by cmdProceed.
    ''' </summary>
    Private Sub cmdStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdStart.Click
        ' An empty label or its default text "Batches" means no batch has been clicked in
        ' DataGrid1 yet.
        If lblBat.Text = "" Or lblBat.Text = "Batches" Then
            MsgBox("Please Select atleast one Batchcode from 'Select The Batches'""")
        Else
            ' Entries after the first start with the line break that DataGrid1_Click inserts,
            ' hence the Trim; e.g. stBatch "B1," & CRLF & "B2" becomes "BatchCode='B1' OR
            ' BatchCode='B2'".
            For i = 0 To UBound(Temp)
                If i = 0 Then
                    bc = "BatchCode='" + Temp(i).Trim + "'"
                Else
                    bc = bc + " OR BatchCode='" + Temp(i).Trim + "'"
                End If
            Next
            ' Update stays off until a remark is picked or typed for the student chosen next.
            cmdUpdate.Enabled = False
            ' Any status other than 'P' counts here, and DISTINCT gives one entry per student
            ' however many periods were missed.
            s = "select distinct EnrollNo  from Attendance where( " & bc & ") and Attendance<>'P' AND Dates='" & d1 & "'"
            ' Clearing first keeps a repeated Start from duplicating enrollment numbers.
            cmbENo.Items.Clear()
            cmbENo.Text = ""
            mastersql4(s, "Attendance")
            If dsMaster4.Tables(0).Rows.Count > 0 Then
                For cnt = 0 To dsMaster4.Tables(0).Rows.Count - 1
                    cmbENo.Items.Add(dsMaster4.Tables(0).Rows(cnt)(0))
                Next
                lblMoveCnt.Text = "Total No. Of Students:"
                txtMoveCnt.Text = dsMaster4.Tables(0).Rows.Count
            Else
                lblMoveCnt.Text = "Total No. Of Students:"
                txtMoveCnt.Text = 0
            End If
            DataGrid2.Visible = True
            DataGrid1.Visible = True
            lblENo.Visible = True
            cmbENo.Visible = True
            lblMoveCnt.Visible = True
            txtMoveCnt.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Fills the centre list from the comma-separated Mainfrm.txtCC and the remark list from
    ''' AbsentReason, then hides the result controls until Proceed and Start reveal them.
    ''' </summary>
    Private Sub FollowUpStud_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call MainModule.Change_Resolution(Me, True)
        If Mainfrm.txtCC.Text <> "" Then
            Dim str As String = Mainfrm.txtCC.Text
            ' Local array, so the batch selection held in the class-level Temp is not overwritten.
            Dim Temp() As String
            Temp = str.Split(",")
            For i As Integer = 0 To UBound(Temp)
                cmbCC.Items.Add(Temp(i))
            Next
        End If
        cmbFollowup.Items.Clear()
        mastersql0("Select Reason  from AbsentReason", "AbsentReason")
        If dsMaster0.Tables(0).Rows.Count > 0 Then
            For cnt = 0 To dsMaster0.Tables(0).Rows.Count - 1
                cmbFollowup.Items.Add(dsMaster0.Tables(0).Rows(cnt)(0))
            Next
        End If
        cmdStart.Visible = False
        cmdClear.Visible = False
        lblSelect.Visible = False
        DataGrid1.Visible = False
        lblCnt.Visible = False
        lblCntNo.Visible = False
        lblNote.Visible = False
        lblBat.Visible = False
        Panel2.Visible = False
        Panel3.Visible = False
        DataGrid4.Visible = False
        lblAlreadyCnt.Visible = False
        lblAlreadyBat.Visible = False
        lblAlready.Visible = False
        ' n1 is reset here and in cmdClear, and cmdProceed sets it to the batch count.
        n1 = 0
        txtMoveCnt.Enabled = False
        lblMoveCnt.Visible = False
        txtMoveCnt.Visible = False
        lblENo.Visible = False
        cmbENo.Visible = False
        ' The student detail boxes are display-only; cmbENo fills them.
        txtENo.Enabled = False
        txtName.Enabled = False
        txtFN.Enabled = False
        txtSMN.Enabled = False
        txtFMN.Enabled = False
        txtFP.Enabled = False
        txtMM.Enabled = False
        txtMP.Enabled = False
        lblBL.Visible = False
    End Sub

    ''' <summary>
    ''' Loads the chosen student's record, contact numbers and blacklist flag, then the absences on
    ''' d1 that still lack a follow-up and the full absence history up to d1.
    ''' </summary>
    Private Sub cmbENo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbENo.SelectedIndexChanged
        s1 = "select StudID,CandidateName,BlackListed from studentdata where enrollmentno=@p0"
        dsMaster1.Clear()
        Dim dtStud As DataTable = FillTable(s1, cmbENo.Text)
        If dtStud.Rows.Count > 0 Then
            ' Only the first matching row is used if an enrollment number appears more than once.
            SID = dtStud.Rows(0)(0).ToString
            ' A NULL flag is treated as not blacklisted, since CBool cannot convert DBNull.
            If IsDBNull(dtStud.Rows(0)(2)) Then
                BlackListed = False
            Else
                BlackListed = CBool(dtStud.Rows(0)(2))
            End If
            ss1 = "select FatherName,CandidateMobile,FatherMobile,FatherPhone,MotherMobile,MotherPhone from StudentID where studID='" & SID & "'"
            mastersql1_1(ss1, "Studentdata")
            If dsMaster1_1.Tables(0).Rows.Count > 0 Then
                txtENo.Text = cmbENo.Text
                txtName.Text = dtStud.Rows(0)(1).ToString
                ' DBNull.ToString returns an empty string, so both NULL and blank contact fields
                ' show "Not Available".
                If dsMaster1_1.Tables(0).Rows(0)(0).ToString <> "" Then
                    txtFN.Text = dsMaster1_1.Tables(0).Rows(0)(0).ToString
                Else
                    txtFN.Text = "Not Available"
                End If
                If dsMaster1_1.Tables(0).Rows(0)(1).ToString <> "" Then
                    txtSMN.Text = dsMaster1_1.Tables(0).Rows(0)(1).ToString
                Else
                    txtSMN.Text = "Not Available"
                End If
                If dsMaster1_1.Tables(0).Rows(0)(2).ToString <> "" Then
                    txtFMN.Text = dsMaster1_1.Tables(0).Rows(0)(2).ToString
                Else
                    txtFMN.Text = "Not Available"
                End If
                If dsMaster1_1.Tables(0).Rows(0)(3).ToString <> "" Then
                    txtFP.Text = dsMaster1_1.Tables(0).Rows(0)(3).ToString
                Else
                    txtFP.Text = "Not Available"
                End If
                If dsMaster1_1.Tables(0).Rows(0)(4).ToString <> "" Then
                    txtMM.Text = dsMaster1_1.Tables(0).Rows(0)(4).ToString
                Else
                    txtMM.Text = "Not Available"
                End If
                If dsMaster1_1.Tables(0).Rows(0)(5).ToString <> "" Then
                    txtMP.Text = dsMaster1_1.Tables(0).Rows(0)(5).ToString
                Else
                    txtMP.Text = "Not Available"
                End If
                ' Both branches set every colour, so a previous blacklisted student's red does not
                ' carry over.
                If BlackListed = True Then
                    txtENo.BackColor = Color.Red
                    txtName.BackColor = Color.Red
                    txtFN.BackColor = Color.Red
                    txtSMN.BackColor = Color.Red
                    txtFMN.BackColor = Color.Red
                    txtFP.BackColor = Color.Red
                    txtMM.BackColor = Color.Red
                    txtMP.BackColor = Color.Red
                    lblBL.Visible = True
                Else
                    txtENo.BackColor = Color.White
                    txtName.BackColor = Color.White
                    txtFN.BackColor = Color.White
                    txtSMN.BackColor = Color.White
                    txtFMN.BackColor = Color.White
                    txtFP.BackColor = Color.White
                    txtMM.BackColor = Color.White
                    txtMP.BackColor = Color.White
                    lblBL.Visible = False
                End If
                ' Only absences with a NULL or empty Followup are listed, i.e. those still waiting
                ' for a remark.
                s2 = "select ClassId,FacID,TimeStart,TimeEnd,BatchCode  from AbsentView1 where EnrollNo=@p0 AND Dates=@p1 AND (Followup is null or Followup='')"
                Dim dtAbsent As DataTable = FillTable(s2, cmbENo.Text, d1)
                If dtAbsent.Rows.Count > 0 Then
                    DataGrid2.DataSource = dtAbsent.DefaultView
                    ' Column 4 is BatchCode because grid columns follow the SELECT order.
                    DataGrid2.Columns(4).Width = 120
                    lblCntAbsent.Text = dtAbsent.Rows.Count
                Else
                    DataGrid2.DataSource = Nothing
                    lblCntAbsent.Text = 0
                End If
                ' History includes every date up to and including d1, followed up or not, newest
                ' class id first.
                ss2 = "select Dates,ClassId,FacID,TimeStart,TimeEnd,FollowUp  from AbsentView1 where EnrollNo=@p0 AND Dates<=@p1 order by classid desc"
                Dim dtHistory As DataTable = FillTable(ss2, cmbENo.Text, d1)
                If dtHistory.Rows.Count > 0 Then
                    DataGrid3.DataSource = dtHistory.DefaultView
                    DataGrid3.Columns(5).Width = 450
                    lblHistoryCnt.Text = dtHistory.Rows.Count
                Else
                    DataGrid3.DataSource = Nothing
                    lblHistoryCnt.Text = 0
                End If
                Panel2.Visible = True
                Panel3.Visible = True
            Else
                ' Exiting here skips the reset of the remark box and Update button at the end of
                ' the handler.
                MsgBox("The StudID is not Available for EnrollmentNo:" & cmbENo.Text & " in the StudentID Tab")
                Exit Sub
            End If
        Else
            MsgBox("The StudID is not Available for EnrollmentNo:" & cmbENo.Text & " in the StudentData Tab")
            Exit Sub
        End If
        ' Clearing the remark and disabling Update makes each newly chosen student need a fresh
        ' remark.
        txtFollowup.Text = ""
        cmbFollowup.Text = ""
        cmdUpdate.Enabled = False
    End Sub

    Private Sub Calendar1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calendar1.ValueChanged
        ' Display text only; the queries take the date from Calendar1.Value.
        txtClassDat.Text = Format(Calendar1.Value, "dd-MMM-yyyy")
    End Sub

    ''' <summary>
    ''' Builds the batch filter for the chosen or allowed centres, then splits that day's batches
    ''' with absences into those already followed up (DataGrid4) and those still pending
    ''' (DataGrid1).
    ''' </summary>
    Private Sub cmdProceed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdProceed.Click
        Dim idx As Integer
        Dim n As Integer
        ' The handler only continues when CentreChecking returns 1; any other value leaves the
        ' form unchanged.
        n = CentreChecking(cmbCC.Text)
        If n = 1 Then
            If txtClassDat.Text <> "" Then
                Dim dtBatch As DataTable
                If cmbCC.Text <> "" Then
                    s = "Select distinct batchcode from batchdetails where CentCode LIKE @p0"
                    dtBatch = FillTable(s, cmbCC.Text)
                Else
                    ' With no centre chosen, the filter covers every centre in Mainfrm.txtCC, e.g.
                    ' "C1,C2" gives " CentCode='C1' OR CentCode= 'C2'"; idx is still 0 in the
                    ' single-centre branch.
                    cc = " CentCode="
                    bc = ""
                    CentCode = Split(Trim(Mainfrm.txtCC.Text), ",")
                    If UBound(CentCode) = 0 Then
                        cc = cc + "'" + CentCode(idx) + "'"
                    Else
                        For idx = 0 To UBound(CentCode)
                            If idx = UBound(CentCode) Then
                                cc = cc + "'" + CentCode(idx) + "'"
                            Else
                                cc = cc + "'" + CentCode(idx) + "' OR CentCode= "
                            End If
                        Next
                    End If
                    ' The admin login and the "*" centre list skip the centre filter and see every
                    ' batch.
                    If Login.txtLogin.Text <> "admin" Then
                        If Mainfrm.txtCC.Text <> "*" Then
                            s = "Select distinct batchcode from batchdetails where (" & cc & ")"
                        Else
                            s = "Select distinct batchcode from batchdetails"
                        End If
                    Else
                        s = "Select distinct batchcode from batchdetails"
                    End If
                    mastersql(s, "batchdetails")
                    dtBatch = dsMaster.Tables(0)
                End If
                n1 = dtBatch.Rows.Count
                bc = ""
                If dtBatch.Rows.Count > 0 Then
                    ' e.g. rows B1 and B2 give "BatchCode='B1' OR BatchCode='B2'", which then
                    ' limits both attendance queries below.
                    For cnt = 0 To dtBatch.Rows.Count - 1
                        If bc <> "" Then
                            bc = bc + " OR BatchCode='" + dtBatch.Rows(cnt)(0).ToString + "'"
                        Else
                            bc = "BatchCode='" + dtBatch.Rows(cnt)(0).ToString + "'"
                        End If
                    Next
                Else
                    MsgBox("Sorry, No batches are found in batchdetails for the centrecode: " & cmbCC.Text)
                    Exit Sub
                End If
                ' Earlier results are cleared so a new Proceed does not mix in another date's
                ' batches.
                dsMaster2.Clear()
                dsMaster3.Clear()
                lblAlreadyCnt.Text = 0
                lblCnt.Text = 0
                DataGrid4.DataSource = Nothing
                DataGrid1.DataSource = Nothing
                d1 = Format(Calendar1.Value, "yyyy-MM-dd")
                ' Batches with at least one absence already followed up on d1; a batch with both
                ' followed and pending absences appears here and in DataGrid1.
                ss = "select Distinct BatchCode  from Attendance where Dates='" & d1 & "' AND (Followup IS NOT NULL AND FollowUp<>'') AND Attendance='A' AND (" & bc & ")"
                mastersqlBat(ss, "Attendance")
                If dsMasterBat.Tables(0).Rows.Count > 0 Then
                    DataGrid4.Visible = True
                    DataGrid4.DataSource = dsMasterBat.Tables(0).DefaultView
                    lblAlreadyCnt.Text = dsMasterBat.Tables(0).Rows.Count
                    lblAlreadyCnt.Visible = True
                    lblAlreadyBat.Visible = True
                    lblAlready.Visible = True

                Else
                    ' With none already followed, the grid is still shown with a count of 0.
                    lblAlreadyCnt.Text = dsMasterBat.Tables(0).Rows.Count
                    DataGrid4.Visible = True
                    lblAlreadyCnt.Visible = True
                    lblAlreadyBat.Visible = True
                    lblAlready.Visible = True
                End If
                ' Batches with absences on d1 still lacking a follow-up; these are the ones the
                ' user can pick for cmdStart.
                s = "select Distinct BatchCode  from Attendance where Dates='" & d1 & "' AND (Followup IS NULL or FollowUp='') AND Attendance='A' AND (" & bc & ")"
                mastersql3(s, "Attendance")
                If dsMaster3.Tables(0).Rows.Count > 0 Then
                    DataGrid1.Visible = True
                    DataGrid1.DataSource = dsMaster3.Tables(0).DefaultView
                    lblCnt.Text = dsMaster3.Tables(0).Rows.Count
                    lblNote.Visible = True
                    lblCnt.Visible = True
                    lblCntNo.Visible = True
                    lblBat.Visible = True
                    cmdStart.Visible = True
                    cmdClear.Visible = True
                    ' Clear stays disabled until a batch has been clicked.
                    cmdClear.Enabled = False
                    lblSelect.Visible = True
                Else
                    ' With nothing pending, every result control is hidden, including the
                    ' already-followed grid filled above.
                    DataGrid1.Visible = False
                    DataGrid4.Visible = False
                    lblAlready.Visible = False
                    lblAlreadyBat.Visible = False
                    lblAlreadyCnt.Visible = False
                    lblBat.Visible = False
                    lblNote.Visible = False
                    lblCnt.Visible = False
                    lblCntNo.Visible = False
                    lblBat.Visible = False
                    lblSelect.Visible = False
                    cmdStart.Visible = False
                    cmdClear.Visible = False
                    If cmbCC.Text <> "" Then
                        MsgBox("No Batch is found for the Centre:" & cmbCC.Text & " and Class Date:" & txtClassDat.Text)
                    Else
                        MsgBox("No Batch is found for the Class Date:" & txtClassDat.Text)
                    End If
                    txtClassDat.Focus()
                End If
            Else
                MsgBox("Please select a class date.")
                Calendar1.Focus()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Appends the selected row's batch code to stBatch; clicking the same row again adds it twice,
    ''' and the click needs a selected row.
    ''' </summary>
    Private Sub DataGrid1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGrid1.Click
        cmdClear.Enabled = True
        If stBatch <> "" Then
            stBatch = stBatch + "," & vbCrLf & DataGrid1.SelectedRows(0).Cells(0).Value
        ElseIf stBatch = "" Then
            stBatch = DataGrid1.SelectedRows(0).Cells(0).Value
        End If
        If stBatch <> "" Then
            lblBat.Text = stBatch
            ' Temp is refreshed on every click so cmdStart sees the current selection.
            Temp = stBatch.Split(",")
        ElseIf lblBat.Text = "" Then
            stBatch = ""
        End If
    End Sub

    ''' <summary>
    ''' Picking a stock reason copies it into the editable remark box, which can then be extended
    ''' before updating.
    ''' </summary>
    Private Sub cmbFollowup_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFollowup.SelectedIndexChanged
        txtFollowup.Text = cmbFollowup.Text
        cmdUpdate.Enabled = True
    End Sub

    Private Sub txtFollowup_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFollowup.TextChanged
        cmdUpdate.Enabled = True
    End Sub

    ''' <summary>
    ''' Looks up the logged-in staff member's name within the user's centres, appends it to the
    ''' remark, and writes it to every 'A' row of the student on the calendar date.
    ''' </summary>
    Private Sub cmdUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdate.Click
        Dim i As Integer
        Dim str1, str2, str3 As String
        Dim ccList As String
        Dim Temp() As String
        If Mainfrm.txtCC.Text <> "" Then
            ccList = Mainfrm.txtCC.Text
            Temp = ccList.Split(",")
            ' e.g. "C1,C2" gives "CCentre LIKE @CCentre0 OR CCentre LIKE @CCentre1", each bound
            ' below to "%C1%" or "%C2%" so a centre code matches anywhere in CCentre.
            For i = 0 To UBound(Temp)
                If i = 0 Then
                    str3 = "CCentre LIKE @CCentre" & i
                Else
                    str3 = str3 + " OR CCentre LIKE @CCentre" & i
                End If
            Next
        Else
            MsgBox("Unable to update")
            Exit Sub
        End If
        ' The connection string cannot be changed while the connection is open, so it is closed
        ' first.
        If sqlConn.State = ConnectionState.Open Then
            sqlConn.Close()
        End If
        sqlConn.ConnectionString = conn
        sqlConn.Open()
        Dim str As String = "Select EName from StaffDetailsView where ECode=@ECode and (" & str3 & ")"
        Dim Command As Object = New SqlCommand(str, sqlConn)
        Command.Parameters.AddWithValue("@ECode", Mainfrm.txtLogby.Text)
        For i = 0 To UBound(Temp)
            Command.Parameters.AddWithValue("@CCentre" & i, "%" + Temp(i) + "%")
        Next
        Dim dr As SqlDataReader = Command.ExecuteReader
        str2 = txtFollowup.Text
        ' With several matching staff rows the last name wins; with none, str2 stays the bare
        ' remark and str1 becomes an empty string through the & "" below.
        While dr.Read
            str1 = dr(0).ToString
            str2 = txtFollowup.Text + " / " + str1
        End While
        ' Closing the connection also closes the reader, so the same command object can be reused
        ' for the update.
        sqlConn.Close()
        If txtFollowup.Text <> "" Then
            With Command
                .Connection = sqlConn
                ' The update matches every absence of the student on that date, whatever the
                ' batch, and takes the date from Calendar1.Value rather than d1.
                .CommandText = "Update Attendance Set FollowUp=@FollowUp,FollowedBy=@FollowedBy,FollowedOn=@FollowedOn where EnrollNo=@EnrollNo AND Dates=@Dates And Attendance='A'"
                ' Clearing the parameters drops @ECode and the @CCentre entries from the lookup
                ' before the update's own parameters are added.
                .Parameters.Clear()
                .Parameters.AddWithValue("@FollowUp", str2 & "")
                .Parameters.AddWithValue("@FollowedBy", str1 & "")
                .Parameters.AddWithValue("@FollowedOn", Format(Now, "yyyy-MM-dd"))
                .Parameters.AddWithValue("@EnrollNo", txtENo.Text)
                .Parameters.AddWithValue("@Dates", Format(Calendar1.Value, "yyyy-MM-dd"))
            End With
            MsgBox("cmd:" & Command.CommandText)
            sqlConn.Open()
            Command.ExecuteNonQuery()
            MsgBox("Successfully Updated")
            sqlConn.Close()
        Else
            MsgBox("FollowUp Remarks should Not be Empty")
            txtFollowup.Focus()
        End If
        ' Close on an already closed connection does nothing, so both branches end with the
        ' connection closed.
        sqlConn.Close()
    End Sub

    ''' <summary>
    ''' Resets the batch selection and the state built from it, and hides the student panels; the
    ''' batch grids from Proceed stay as they are.
    ''' </summary>
    Private Sub cmdClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdClear.Click
        lblBat.Text = ""
        stBatch = ""
        bc = ""
        n1 = 0
        Panel2.Visible = False
        Panel3.Visible = False
        lblENo.Visible = False
        cmbENo.Visible = False
        lblMoveCnt.Visible = False
        txtMoveCnt.Visible = False
        cmbENo.Items.Clear()
    End Sub
    ''' <summary>
    ''' Background drawing is handed to MainModule.formback on every repaint.
    ''' </summary>
    Private Sub FollowUpStud_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Call MainModule.formback(Me, e)
    End Sub
End Class
