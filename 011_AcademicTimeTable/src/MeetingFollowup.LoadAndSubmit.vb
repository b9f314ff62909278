' Drives a form for looking up meeting registrations by date, time slot and meeting type. On load,
' upcoming dates fill cmbMD. Focusing cmbMT or cmbType reloads their lists from WebConTT for the
' chosen date and time. cmdSubmit queries webconference for that choice and shows the first
' matching row in read-only boxes. It also totals the confirmed seats for the slot and builds a
' reply message. Disab, Enab and Clear are shared helpers that set the field boxes' enabled state
' or empty them between searches.
Imports System.Data.SqlClient

Partial Public Class MeetingFollowup
    Inherits System.Windows.Forms.Form

    Private Sub MeetingFollowup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Navigation, edit and reply buttons stay disabled until cmdSubmit finds at least one row,
        ' because they act on a loaded record.
        Change_Resolution(Me, True)

        cmdNext.Enabled = False
        cmdLast.Enabled = False
        cmdPrevious.Enabled = False
        cmdFirst.Enabled = False
        cmdEdit.Enabled = False
        txtMsg.Visible = False

        txtMD.Enabled = False
        txtMT.Enabled = False
        txtType.Enabled = False

        cmdEditSched.Enabled = False
        cmdReply.Enabled = False

        ' Only dates from today onward are offered, since the cast drops the time part of getdate
        ' before comparing.
        st = "select Distinct SchedDat from WebConTT where scheddat>=cast(getdate() as date)"
        mastersql0(st, "WebConTT")

        ' The results are read from dsMaster0 after mastersql0 runs; with no rows the date list
        ' stays empty and no date can be chosen.
        If dsMaster0.Tables(0).Rows.Count > 0 Then
            For i = 0 To dsMaster0.Tables(0).Rows.Count - 1
                cmbMD.Items.Add(Format(dsMaster0.Tables(0).Rows(i).Item(0), "dd-MMM-yyyy"))
            Next
        End If

        chkNo.Checked = False
        ' Confirm starts as the text Null, the same marker cmdSubmit writes into txtConfirm when
        ' the confirm column is DBNull.
        Confirm = "Null"
        cmdConfirm.Enabled = False
        lblNo.Visible = False
        lblCnt.Visible = False
        lblNote.Visible = False
        GB2.Visible = False
        GB3.Visible = False
    End Sub

    ''' <summary>
    ''' Locks every field box and resets cmdEdit's caption, putting the form back into view mode.
    ''' </summary>
    Private Sub Disab()
        txtName.Enabled = False
        txtCls.Enabled = False
        txtSch.Enabled = False
        txtSA.Enabled = False
        txtFN.Enabled = False
        txtMA.Enabled = False
        txtCity.Enabled = False
        txtPIN.Enabled = False
        txtState.Enabled = False
        txtMob.Enabled = False
        txtCN.Enabled = False
        txtEMail.Enabled = False
        txtMD.Enabled = False
        txtMT.Enabled = False
        txtType.Enabled = False
        txtSeat.Enabled = False
        txtRN.Enabled = False
        txtConfirm.Enabled = False
        txtMD.Enabled = False
        txtMT.Enabled = False
        txtType.Enabled = False
        cmdEdit.Text = "Edit"
    End Sub

    ''' <summary>
    ''' Unlocks the contact and seat fields. The confirm, reference number, date, time and type
    ''' boxes end up disabled, because the later lines set them back to False.
    ''' </summary>
    Private Sub Enab()
        txtName.Enabled = True
        txtCls.Enabled = True
        txtSch.Enabled = True
        txtSA.Enabled = True
        txtFN.Enabled = True
        txtMA.Enabled = True
        txtCity.Enabled = True
        txtPIN.Enabled = True
        txtState.Enabled = True
        txtMob.Enabled = True
        txtCN.Enabled = True
        txtEMail.Enabled = True
        txtMD.Enabled = True
        txtMT.Enabled = True
        txtType.Enabled = True
        txtSeat.Enabled = True
        txtConfirm.Enabled = False
        txtRN.Enabled = False
        txtMD.Enabled = False
        txtMT.Enabled = False
        txtType.Enabled = False
    End Sub

    Private Sub cmdSubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSubmit.Click
        GB2.Visible = False
        GB3.Visible = False

        Dim s As String
        ' The query is chosen from which filters are filled. Date, time and type together match
        ' one slot, and a date alone matches every slot on that day. Any other mix, such as a date
        ' with only a time, shows the prompt and returns without querying.
        If cmbMD.Text <> "" And cmbMT.Text <> "" And cmbType.Text <> "" Then
            dat = cmbMD.Text
            ' Rows are sorted by mobile descending, so row 0 is the record first shown. Rows with
            ' an empty or null RefNo are excluded.
            s = "select nameofstudent,class,nameofschool,schooladdress,fathername,mailingadd1,city,pin,state1,mobile,contactno,email,dateconf,TimeConf,TypeConf,Seats,refno,confirm from webconference where " &
                "DateConf='" & Format(dat, "yyyy-MM-dd") & "' " &
                "and TimeConf=@TimeConf and TypeConf = @TypeConf and RefNo<>'' and RefNo IS NOT NULL order by mobile desc"
        ElseIf cmbMD.Text <> "" And cmbMT.Text = "" And cmbType.Text = "" Then
            dat = cmbMD.Text
            s = "select nameofstudent,class,nameofschool,schooladdress,fathername,mailingadd1,city,pin,state1,mobile,contactno,email,dateconf,TimeConf,TypeConf,Seats,refno,confirm from webconference where " &
                "DateConf='" & Format(dat, "yyyy-MM-dd") & "' and RefNo<>'' and RefNo IS NOT NULL order by mobile desc"
        Else
            MsgBox("Please select atleast a Meeting Date")
            Exit Sub
        End If
        txtMob.BackColor = Color.Cyan

        ' Any earlier connection is closed and replaced. da, da1 and da2 below all run on this one
        ' open connection.
        If cnn3 IsNot Nothing Then cnn3.Close()
        cnn3 = New SqlConnection
        cnn3.ConnectionString = CN3
        cnn3.Open()
        da = New SqlDataAdapter(s, cnn3)
        ' Both parameters are added in either branch. The date-only query simply does not
        ' reference them.
        da.SelectCommand.Parameters.AddWithValue("@TimeConf", cmbMT.Text)
        da.SelectCommand.Parameters.AddWithValue("@TypeConf", cmbType.Text)
        ds = New DataSet
        da.Fill(ds, "webconference")
        ' txtMoveCnt shows the total match count.
        n = ds.Tables(0).Rows.Count
        txtMoveCnt.Text = n
        If ds.Tables(0).Rows.Count > 0 Then
            GB2.Visible = True
            GB3.Visible = True

            cmdEdit.Enabled = True
            cmdEditSched.Enabled = True
            cmdConfirm.Enabled = True


            ' The search restarts at the first row, with inc at 0 and the fields locked. The
            ' button states set after this block match that position.
            inc = 0
            Disab()
            tmp = 0
            cnt = 0

            If tmp = 0 Then
                If cmbMD.Text <> "" And cmbMT.Text <> "" And cmbType.Text <> "" Then
                    ' Sums seats only for rows whose Confirm is Yes or Y in the chosen slot and
                    ' type. For example, seat values 2, DBNull and "3" give cnt = 0 + 2 + 3 = 5.
                    ' Val turns non-numeric text into 0.
                    stt11 = "select seats from webconference where (Confirm='Yes' OR Confirm='Y') AND DateConf='" & Format(dat, "yyyy-MM-dd") & "' " &
                            "and TimeConf=@TimeConf and TypeConf = @TypeConf and RefNo<>''"
                    da1 = New SqlDataAdapter(stt11, cnn3)
                    da1.SelectCommand.Parameters.AddWithValue("@TimeConf", cmbMT.Text)
                    da1.SelectCommand.Parameters.AddWithValue("@TypeConf", cmbType.Text)
                    ds1 = New DataSet
                    da1.Fill(ds1, "webconference")
                    For i = 0 To ds1.Tables(0).Rows.Count - 1
                        If Not IsDBNull(ds1.Tables(0).Rows(i).Item(0)) Then cnt = cnt + Val(ds1.Tables(0).Rows(i).Item(0))
                    Next

                    lblNo.Visible = True
                    lblCnt.Visible = True
                    lblCnt.Text = cnt
                    ' Columns are read by position, so the order here must match the select list
                    ' in the query above. Index 15 is Seats and 17 is confirm.
                    txtName.Text = ds.Tables(0).Rows(0).Item(0)
                    txtCls.Text = ds.Tables(0).Rows(0).Item(1)
                    txtSch.Text = ds.Tables(0).Rows(0).Item(2)
                    txtSA.Text = ds.Tables(0).Rows(0).Item(3)
                    txtFN.Text = ds.Tables(0).Rows(0).Item(4)
                    txtMA.Text = ds.Tables(0).Rows(0).Item(5)
                    txtCity.Text = ds.Tables(0).Rows(0).Item(6)
                    txtPIN.Text = ds.Tables(0).Rows(0).Item(7)
                    txtState.Text = ds.Tables(0).Rows(0).Item(8)
                    txtMob.Text = ds.Tables(0).Rows(0).Item(9)
                    txtCN.Text = ds.Tables(0).Rows(0).Item(10)
                    txtEMail.Text = ds.Tables(0).Rows(0).Item(11)
                    txtMD.Text = ds.Tables(0).Rows(0).Item(12)
                    txtMT.Text = ds.Tables(0).Rows(0).Item(13)
                    txtType.Text = ds.Tables(0).Rows(0).Item(14)
                    If (Not IsDBNull(ds.Tables(0).Rows(0).Item(15))) Then
                        txtSeat.Text = ds.Tables(0).Rows(0).Item(15)
                    Else
                        txtSeat.Text = ""
                    End If

                    txtRN.Text = ds.Tables(0).Rows(0).Item(16)

                    If (Not IsDBNull(ds.Tables(0).Rows(0).Item(17))) Then
                        txtConfirm.Text = ds.Tables(0).Rows(0).Item(17)
                    Else
                        txtConfirm.Text = "Null"
                    End If
                    ' A DBNull confirm gives an empty string from ToString, so it falls to the
                    ' white, reply-disabled case. Only Yes or Y enables cmdReply.
                    If ds.Tables(0).Rows(0).Item(17).ToString = "Yes" Or ds.Tables(0).Rows(0).Item(17).ToString = "Y" Then
                        txtConfirm.BackColor = Color.Cyan
                        cmdReply.Enabled = True
                    Else
                        txtConfirm.BackColor = Color.White
                        cmdReply.Enabled = False
                    End If
                ElseIf cmbMD.Text <> "" And cmbMT.Text = "" And cmbType.Text = "" Then
                    ' In date-only mode the seat total cannot use the combo boxes, which are
                    ' empty. It is computed below from the time and type of the first displayed
                    ' row instead.
                    cnt = 0
                    txtName.Text = ds.Tables(0).Rows(0).Item(0)
                    txtCls.Text = ds.Tables(0).Rows(0).Item(1)
                    txtSch.Text = ds.Tables(0).Rows(0).Item(2)
                    txtSA.Text = ds.Tables(0).Rows(0).Item(3)
                    txtFN.Text = ds.Tables(0).Rows(0).Item(4)
                    txtMA.Text = ds.Tables(0).Rows(0).Item(5)
                    txtCity.Text = ds.Tables(0).Rows(0).Item(6)
                    txtPIN.Text = ds.Tables(0).Rows(0).Item(7)
                    txtState.Text = ds.Tables(0).Rows(0).Item(8)
                    txtMob.Text = ds.Tables(0).Rows(0).Item(9)
                    txtCN.Text = ds.Tables(0).Rows(0).Item(10)
                    txtEMail.Text = ds.Tables(0).Rows(0).Item(11)
                    txtMD.Text = ds.Tables(0).Rows(0).Item(12)
                    txtMT.Text = ds.Tables(0).Rows(0).Item(13)
                    txtType.Text = ds.Tables(0).Rows(0).Item(14)
                    ' An empty seat value is treated the same as DBNull, leaving txtSeat blank.
                    If (Not IsDBNull(ds.Tables(0).Rows(0).Item(15))) AndAlso ds.Tables(0).Rows(0).Item(15).ToString <> "" Then
                        txtSeat.Text = ds.Tables(0).Rows(0).Item(15)
                    Else
                        txtSeat.Text = ""
                    End If

                    txtRN.Text = ds.Tables(0).Rows(0).Item(16)

                    If (Not IsDBNull(ds.Tables(0).Rows(0).Item(17))) Then
                        txtConfirm.Text = ds.Tables(0).Rows(0).Item(17)
                    Else
                        txtConfirm.Text = "Null"
                    End If
                    ' Here the test reads txtConfirm, which holds Null for a DBNull column, so a
                    ' missing value also leaves cmdReply disabled.
                    If (txtConfirm.Text = "Yes") Or (txtConfirm.Text = "Y") Then
                        txtConfirm.BackColor = Color.Cyan
                        cmdReply.Enabled = True
                    Else
                        txtConfirm.BackColor = Color.White
                        cmdReply.Enabled = False
                    End If

                    ' The slot comes from txtMT and txtType. For example, if row 0 is at a given
                    ' time with type A, only confirmed seats for that time and type A on the date
                    ' are summed.
                    stt11 = "select seats from webconference where (Confirm='Yes' OR Confirm='Y') AND DateConf='" & Format(dat, "yyyy-MM-dd") & "' " &
                            "and TimeConf=@TimeConf And TypeConf=@TypeConf"
                    da2 = New SqlDataAdapter(stt11, cnn3)
                    da2.SelectCommand.Parameters.AddWithValue("@TimeConf", txtMT.Text)
                    da2.SelectCommand.Parameters.AddWithValue("@TypeConf", txtType.Text)
                    ds2 = New DataSet
                    da2.Fill(ds2, "webconference")
                    For j = 0 To ds2.Tables(0).Rows.Count - 1
                        If Not IsDBNull(ds2.Tables(0).Rows(j).Item(0)) Then cnt = cnt + Val(ds2.Tables(0).Rows(j).Item(0))
                    Next

                    lblNo.Visible = True
                    lblCnt.Visible = True
                    lblCnt.Text = cnt
                End If
            End If

            ' The message is assembled from the date, reference number and seat count of the
            ' record on screen, so it reflects row 0 right after a search.
            txtMsg.Text = vbCrLf + vbCrLf + "        Thank you for registering for specialised PERSONAL PTM on " & txtMD.Text & " at The Auditorium, 1 Example Road, Sample City - 000000. Your Registration Number is " & txtRN.Text & " and you have registered for " & txtSeat.Text & " seats. You are requested to occupy your seats atleast 10 mins before the commencement of your session. We look forward to a prolific interactive session with you."

            txtMsg.Text = txtMsg.Text + vbCrLf + vbCrLf + "Thanking you," + vbCrLf + vbCrLf + "SOLRENOR Team."

            ' At the first row, only forward movement (Next, Last) is enabled.
            cmdFirst.Enabled = False
            cmdNext.Enabled = True
            cmdPrevious.Enabled = False
            cmdLast.Enabled = True

            cmdConfirm.Enabled = True

        Else
            ' With no matches, every field and the seat total are reset so nothing from an earlier
            ' search remains on screen. txtConfirm and txtRem are left as they were, unlike in
            ' Clear.
            txtName.Text = ""
            txtCls.Text = ""
            txtSch.Text = ""
            txtSA.Text = ""
            txtFN.Text = ""
            txtMA.Text = ""
            txtCity.Text = ""
            txtPIN.Text = ""
            txtState.Text = ""
            txtMob.Text = ""
            txtCN.Text = ""
            txtEMail.Text = ""
            txtMD.Text = ""
            txtMT.Text = ""
            txtType.Text = ""
            txtSeat.Text = ""
            txtRN.Text = ""
            cmdFirst.Enabled = False
            cmdNext.Enabled = False
            cmdPrevious.Enabled = False
            cmdLast.Enabled = False
            cmdConfirm.Enabled = False
            lblCnt.Text = 0
            MsgBox("No registration is found for your request parameters")
        End If
    End Sub

    ''' <summary>
    ''' Empties every field box, including confirm and remarks. It is used when a new date is
    ''' picked.
    ''' </summary>
    Private Sub Clear()
        txtName.Text = ""
        txtCls.Text = ""
        txtSch.Text = ""
        txtSA.Text = ""
        txtFN.Text = ""
        txtMA.Text = ""
        txtCity.Text = ""
        txtPIN.Text = ""
        txtState.Text = ""
        txtMob.Text = ""
        txtCN.Text = ""
        txtEMail.Text = ""
        txtMD.Text = ""
        txtMT.Text = ""
        txtType.Text = ""
        txtSeat.Text = ""
        txtRN.Text = ""
        txtConfirm.Text = ""
        txtRem.Text = ""
    End Sub


    ''' <summary>
    ''' Picking a date discards the earlier time and type lists and any loaded record. Navigation is
    ''' disabled and the counters return to 0 until cmdSubmit runs again.
    ''' </summary>
    Private Sub cmbMD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbMD.Click
        Disab()
        ' The lists are emptied here and refilled only when cmbMT and cmbType next get focus, so
        ' they always follow the current date.
        cmbMT.Items.Clear()
        cmbType.Items.Clear()
        txtSearch.Text = ""
        txtMoveCnt.Text = 0
        lblCnt.Text = 0
        cmdSearch.Enabled = False
        cmdSubmit.Enabled = True
        cmdEdit.Enabled = False
        cmdFirst.Enabled = False
        cmdNext.Enabled = False
        cmdPrevious.Enabled = False
        cmdLast.Enabled = False
        Clear()
    End Sub

    Private Sub cmbMD_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbMD.GotFocus
        cmdSearch.Enabled = False
        cmdSubmit.Enabled = True
    End Sub

    ''' <summary>
    ''' The time list is rebuilt on every focus from the current date text. If no date is chosen, it
    ''' stays empty and the method exits early.
    ''' </summary>
    Private Sub cmbMT_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles cmbMT.GotFocus
        Disab()
        cmbMT.Items.Clear()
        cmbType.Items.Clear()
        If cmbMD.Text = "" Then Exit Sub
        ' dat set here is reused by cmbType_GotFocus, which does not read cmbMD itself.
        dat = cmbMD.Text
        st = "select Distinct TS from WebConTT where scheddat>=cast(getdate() as date) and scheddat='" & Format(dat, "yyyy-MM-dd") & "'"
        mastersql0(st, "WebConTT")

        If dsMaster0.Tables(0).Rows.Count > 0 Then
            For i = 0 To dsMaster0.Tables(0).Rows.Count - 1
                cmbMT.Items.Add(dsMaster0.Tables(0).Rows(i).Item(0))
            Next
        End If

    End Sub

    ''' <summary>
    ''' The meeting types are reloaded for the current dat and the selected time. Apostrophes in the
    ''' time text are doubled so they stay inside the SQL string literal.
    ''' </summary>
    Private Sub cmbType_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbType.GotFocus
        cmbType.Items.Clear()
        Disab()
        st = "select Distinct MeetType from WebConTT where scheddat>=cast(getdate() as date) and scheddat='" & Format(dat, "yyyy-MM-dd") & "' and TS='" & cmbMT.Text.Replace("'", "''") & "'"
        mastersql2(st, "WebConTT")

        If dsMaster2.Tables(0).Rows.Count > 0 Then
            For j = 0 To dsMaster2.Tables(0).Rows.Count - 1
                ' OrElse checks IsDBNull first, so the text comparisons never run on a DBNull
                ' value. A DBNull, empty or Null type all become one blank entry in the list.
                If IsDBNull(dsMaster2.Tables(0).Rows(j).Item(0)) OrElse (dsMaster2.Tables(0).Rows(j).Item(0) = "") OrElse (dsMaster2.Tables(0).Rows(j).Item(0) = "Null") Then
                    cmbType.Items.Add("")
                Else
                    cmbType.Items.Add(dsMaster2.Tables(0).Rows(j).Item(0))
                End If
            Next
        End If
    End Sub
End Class
