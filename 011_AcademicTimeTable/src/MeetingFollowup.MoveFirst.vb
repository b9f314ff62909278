' Moves the meeting-followup form to the first booking in the shared dataset ds, shows its fields,
' and shows a total of confirmed seats for a matching session. Navigation state lives in
' form-level fields shared with the other navigation handlers: inc is the zero-based row index,
' and MoveCnt is the one-based position shown as MoveCnt/n. tmp picks where the date, time and
' type for the seat total come from. The booking list in ds must be loaded, with at least 18
' columns, before this handler runs, and each seat query fills ds1 through a new connection on
' CN3. Once the fields are filled, a confirmation message is built from the shown date,
' registration number and seats.
Imports System.Data.SqlClient
Partial Public Class MeetingFollowup
    Inherits System.Windows.Forms.Form

    Private Sub cmdFirst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFirst.Click
        ' inc is set to -1 and then raised by one, so the first row is always row 0 and the
        ' counter reads 1/n; with n = 12 the box shows 1/12.
        inc = -1

        If inc = -1 Then
            inc = inc + 1
            MoveCnt = inc + 1
            txtMoveCnt.Text = MoveCnt & "/" & n
            ' At the first record only forward moves apply, so Next and Last are enabled and
            ' Previous and First are disabled.
            cmdNext.Enabled = True
            cmdLast.Enabled = True
            cmdPrevious.Enabled = False
            cmdFirst.Enabled = False
            cmdEdit.Text = "Edit"
            Disab()
            ' With an empty table nothing is read from ds and no message is built, so Rows(0) is
            ' never touched, but the buttons and counter above are still updated.
            If ds.Tables(0).Rows.Count > 0 Then
                ' When tmp is 1 the seat total is keyed on the shown booking's own date, time and
                ' type; any other value takes the keys from the filter combos, as below.
                If tmp = 1 Then
                    ' tot is a form-level running sum, so it is zeroed here before the
                    ' confirmed-seats loop adds to it.
                    tot = 0
                    lblMoveCnt.Text = "Record Navigation is:"
                    ' Columns are read by position: 0 to 14 go straight into text boxes, 15 is
                    ' seats, 16 the registration number and 17 the confirm flag, so the query that
                    ' fills ds must keep this order.
                    txtName.Text = ds.Tables(0).Rows(inc).Item(0)
                    txtCls.Text = ds.Tables(0).Rows(inc).Item(1)
                    txtSch.Text = ds.Tables(0).Rows(inc).Item(2)
                    txtSA.Text = ds.Tables(0).Rows(inc).Item(3)
                    txtFN.Text = ds.Tables(0).Rows(inc).Item(4)
                    txtMA.Text = ds.Tables(0).Rows(inc).Item(5)
                    txtCity.Text = ds.Tables(0).Rows(inc).Item(6)
                    txtPIN.Text = ds.Tables(0).Rows(inc).Item(7)
                    txtState.Text = ds.Tables(0).Rows(inc).Item(8)
                    txtMob.Text = ds.Tables(0).Rows(inc).Item(9)
                    txtCN.Text = ds.Tables(0).Rows(inc).Item(10)
                    txtEMail.Text = ds.Tables(0).Rows(inc).Item(11)
                    txtMD.Text = ds.Tables(0).Rows(inc).Item(12)
                    txtMT.Text = ds.Tables(0).Rows(inc).Item(13)
                    txtType.Text = ds.Tables(0).Rows(inc).Item(14)
                    ' A null seat count is shown as an empty box.
                    If Not IsDBNull(ds.Tables(0).Rows(inc).Item(15)) Then
                        txtSeat.Text = ds.Tables(0).Rows(inc).Item(15)
                    Else
                        txtSeat.Text = ""
                    End If
                    txtRN.Text = ds.Tables(0).Rows(inc).Item(16).ToString()
                    If Not IsDBNull(ds.Tables(0).Rows(inc).Item(17)) Then
                        txtConfirm.Text = ds.Tables(0).Rows(inc).Item(17)
                    Else
                        ' A null confirm flag is shown as the text Null, which matches neither Yes
                        ' nor Y and so leaves Reply disabled.
                        txtConfirm.Text = "Null"
                    End If
                    ' Only Yes or Y count as confirmed and turn the box cyan with Reply enabled;
                    ' any other value, such as N, sets it white and disables Reply.
                    If txtConfirm.Text = "Yes" Or txtConfirm.Text = "Y" Then
                        txtConfirm.BackColor = Color.Cyan
                        cmdReply.Enabled = True
                    Else
                        txtConfirm.BackColor = Color.White
                        cmdReply.Enabled = False
                    End If


                    ' The date comes from the box just filled from column 12, so the total is for
                    ' the shown booking's session; it is passed formatted as yyyy-MM-dd.
                    dat = txtMD.Text
                    ' Selects seats from every confirmed booking with the same date, time and
                    ' type, so the shown booking counts too if it is confirmed.
                    stt2 = "select seats from webconference where (Confirm='Yes' OR Confirm='Y') AND DateConf=@DateConf and TimeConf=@TimeConf And TypeConf=@TypeConf"
                    con = New SqlConnection
                    con.ConnectionString = CN3
                    ' The confirmed-seats result goes into ds1, so ds keeps the booking list with
                    ' its 18 booking columns for later navigation.
                    ds1 = New DataSet
                    da1 = New SqlDataAdapter(stt2, con)
                    da1.SelectCommand.Parameters.AddWithValue("@DateConf", Format(dat, "yyyy-MM-dd"))
                    da1.SelectCommand.Parameters.AddWithValue("@TimeConf", txtMT.Text)
                    da1.SelectCommand.Parameters.AddWithValue("@TypeConf", txtType.Text)
                    da1.Fill(ds1, "webconference")
                    ' Null seat values are skipped and the rest go through Val, so text such as 3
                    ' adds 3; rows holding 2, null and 3 give a total of 5.
                    For i = 0 To ds1.Tables(0).Rows.Count - 1
                        If Not IsDBNull(ds1.Tables(0).Rows(i).Item(0)) Then tot = tot + Val(ds1.Tables(0).Rows(i).Item(0))
                    Next
                    lblNo.Visible = True
                    lblCnt.Visible = True
                    lblCnt.Text = tot
                Else
                    ' cnt is the running sum for both combo-based branches and is zeroed once
                    ' here.
                    cnt = 0
                    ' With all three combos filled, the total is for the chosen session rather
                    ' than the shown booking, and the query adds RefNo<>'' so only bookings that
                    ' carry a reference are counted.
                    If cmbMD.Text <> "" And cmbMT.Text <> "" And cmbType.Text <> "" Then
                        ' dat is read from cmbMD, so this count uses the date, time and type
                        ' chosen in the combos.
                        dat = cmbMD.Text
                        stt = "select seats from webconference where (Confirm='Yes' OR Confirm='Y') AND DateConf=@DateConf and TimeConf=@TimeConf and TypeConf = @TypeConf and RefNo<>''"
                        con = New SqlConnection
                        con.ConnectionString = CN3
                        ds1 = New DataSet
                        da1 = New SqlDataAdapter(stt, con)
                        da1.SelectCommand.Parameters.AddWithValue("@DateConf", Format(dat, "yyyy-MM-dd"))
                        da1.SelectCommand.Parameters.AddWithValue("@TimeConf", cmbMT.Text)
                        da1.SelectCommand.Parameters.AddWithValue("@TypeConf", cmbType.Text)
                        da1.Fill(ds1, "webconference")
                        For i = 0 To ds1.Tables(0).Rows.Count - 1
                            If Not IsDBNull(ds1.Tables(0).Rows(i).Item(0)) Then cnt = cnt + Val(ds1.Tables(0).Rows(i).Item(0))
                        Next
                        lblNo.Visible = True
                        lblCnt.Visible = True
                        lblCnt.Text = cnt
                        ' The shown booking is row 0 of ds whatever the combos hold.
                        lblMoveCnt.Text = "Record Navigation is:"
                        txtName.Text = ds.Tables(0).Rows(inc).Item(0)
                        txtCls.Text = ds.Tables(0).Rows(inc).Item(1)
                        txtSch.Text = ds.Tables(0).Rows(inc).Item(2)
                        txtSA.Text = ds.Tables(0).Rows(inc).Item(3)
                        txtFN.Text = ds.Tables(0).Rows(inc).Item(4)
                        txtMA.Text = ds.Tables(0).Rows(inc).Item(5)
                        txtCity.Text = ds.Tables(0).Rows(inc).Item(6)
                        txtPIN.Text = ds.Tables(0).Rows(inc).Item(7)
                        txtState.Text = ds.Tables(0).Rows(inc).Item(8)
                        txtMob.Text = ds.Tables(0).Rows(inc).Item(9)
                        txtCN.Text = ds.Tables(0).Rows(inc).Item(10)
                        txtEMail.Text = ds.Tables(0).Rows(inc).Item(11)
                        txtMD.Text = ds.Tables(0).Rows(inc).Item(12)
                        txtMT.Text = ds.Tables(0).Rows(inc).Item(13)
                        txtType.Text = ds.Tables(0).Rows(inc).Item(14)
                        If Not IsDBNull(ds.Tables(0).Rows(inc).Item(15)) Then
                            txtSeat.Text = ds.Tables(0).Rows(inc).Item(15)
                        Else
                            txtSeat.Text = ""
                        End If
                        txtRN.Text = ds.Tables(0).Rows(inc).Item(16)
                        If Not IsDBNull(ds.Tables(0).Rows(inc).Item(17)) Then
                            txtConfirm.Text = ds.Tables(0).Rows(inc).Item(17)
                        Else
                            txtConfirm.Text = "Null"
                        End If
                        If txtConfirm.Text = "Yes" Or txtConfirm.Text = "Y" Then
                            txtConfirm.BackColor = Color.Cyan
                            cmdReply.Enabled = True
                        Else
                            txtConfirm.BackColor = Color.White
                            cmdReply.Enabled = False
                        End If
                    ElseIf cmbMD.Text <> "" And cmbMT.Text = "" And cmbType.Text = "" Then
                        lblMoveCnt.Text = "Record Navigation is:"
                        txtName.Text = ds.Tables(0).Rows(inc).Item(0)
                        txtCls.Text = ds.Tables(0).Rows(inc).Item(1)
                        txtSch.Text = ds.Tables(0).Rows(inc).Item(2)
                        txtSA.Text = ds.Tables(0).Rows(inc).Item(3)
                        txtFN.Text = ds.Tables(0).Rows(inc).Item(4)
                        txtMA.Text = ds.Tables(0).Rows(inc).Item(5)
                        txtCity.Text = ds.Tables(0).Rows(inc).Item(6)
                        txtPIN.Text = ds.Tables(0).Rows(inc).Item(7)
                        txtState.Text = ds.Tables(0).Rows(inc).Item(8)
                        txtMob.Text = ds.Tables(0).Rows(inc).Item(9)
                        txtCN.Text = ds.Tables(0).Rows(inc).Item(10)
                        txtEMail.Text = ds.Tables(0).Rows(inc).Item(11)
                        txtMD.Text = ds.Tables(0).Rows(inc).Item(12)
                        txtMT.Text = ds.Tables(0).Rows(inc).Item(13)
                        txtType.Text = ds.Tables(0).Rows(inc).Item(14)
                        If Not IsDBNull(ds.Tables(0).Rows(inc).Item(15)) Then
                            txtSeat.Text = ds.Tables(0).Rows(inc).Item(15)
                        Else
                            txtSeat.Text = ""
                        End If
                        txtRN.Text = ds.Tables(0).Rows(inc).Item(16)
                        If Not IsDBNull(ds.Tables(0).Rows(inc).Item(17)) Then
                            txtConfirm.Text = ds.Tables(0).Rows(inc).Item(17)
                        Else
                            txtConfirm.Text = "Null"
                        End If
                        If txtConfirm.Text = "Yes" Or txtConfirm.Text = "Y" Then
                            txtConfirm.BackColor = Color.Cyan
                            cmdReply.Enabled = True
                        Else
                            txtConfirm.BackColor = Color.White
                            cmdReply.Enabled = False
                        End If
                        ' dat is set from txtMD after the fields are loaded, so the date comes
                        ' from column 12 of row 0, not from cmbMD.
                        dat = txtMD.Text
                        stt11 = "select seats from webconference where (Confirm='Yes' OR Confirm='Y') AND DateConf=@DateConf and TimeConf=@TimeConf And TypeConf=@TypeConf"
                        con = New SqlConnection
                        con.ConnectionString = CN3
                        ds1 = New DataSet
                        da1 = New SqlDataAdapter(stt11, con)
                        da1.SelectCommand.Parameters.AddWithValue("@DateConf", Format(dat, "yyyy-MM-dd"))
                        da1.SelectCommand.Parameters.AddWithValue("@TimeConf", txtMT.Text)
                        da1.SelectCommand.Parameters.AddWithValue("@TypeConf", txtType.Text)
                        da1.Fill(ds1, "webconference")
                        For i = 0 To ds1.Tables(0).Rows.Count - 1
                            If Not IsDBNull(ds1.Tables(0).Rows(i).Item(0)) Then cnt = cnt + Val(ds1.Tables(0).Rows(i).Item(0))
                        Next
                        lblNo.Visible = True
                        lblCnt.Visible = True
                        lblCnt.Text = cnt
                    End If
                End If
                ' The message uses whatever txtMD, txtRN and txtSeat hold. When no branch above
                ' filled them, as when a time combo is set without a date, it repeats the values
                ' of the booking shown before.
                txtMsg.Text = "" & vbCrLf & vbCrLf & "        Thank you for registering for specialised PERSONAL PTM on " & txtMD.Text & " at The Auditorium - Example Centre, 12 Sample Road (Opp City Park Gate) Sample City - 000000. Your Registration Number is " & txtRN.Text & " and you have registered for " & txtSeat.Text & " seats. You are requested to occupy your seats atleast 10 mins before the commencement of your session. We look forward to a prolific interactive session with you."
                ' The sign-off is added after the body with blank lines between, so the body has
                ' to be set first.
                txtMsg.Text = txtMsg.Text & vbCrLf & vbCrLf & "Thanking you," & vbCrLf & vbCrLf & "Example Academy Team."
            End If
        End If
    End Sub

End Class
