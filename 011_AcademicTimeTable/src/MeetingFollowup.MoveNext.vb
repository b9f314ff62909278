' Advances a registration browser one row forward through the already loaded dataset ds. It copies
' that row's columns into the form's text boxes. It then totals the confirmed seats for the same
' conference slot with a fresh query on the webconference table. The form-level fields inc and n
' hold the current index and the row limit, tmp picks where the slot's date, time and type come
' from, and ds, ds1, da1, con and i are reused shared state. After the fields are filled, a
' confirmation message is built from the text boxes and the position counter is refreshed.
Imports System.Data.SqlClient
Partial Public Class MeetingFollowup
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs as the cmdNext click handler. It expects ds, inc, n and tmp to be set already, because
    ''' none of them are initialised here.
    ''' </summary>
    Private Sub cmdNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNext.Click


        ' The guard lets inc reach at most n - 1. With n = 5 and inc = 3 the index becomes 4, but
        ' Next stays enabled until a further click lands in the ElseIf below, which disables Next
        ' and Last without moving. A negative inc skips both arms and only the counter is
        ' rewritten.
        If inc >= 0 And inc < n - 1 Then
            inc = inc + 1
            cmdFirst.Enabled = True
            cmdPrevious.Enabled = True
            ' The caption is reset to Edit on every move, before Disab runs and the new row is
            ' loaded.
            cmdEdit.Text = "Edit"
            Disab()

            ' Checked after inc has been advanced. With an empty table nothing is loaded and no
            ' message is built, yet the counter at the bottom still shows inc + 1.
            If ds.Tables(0).Rows.Count > 0 Then

                lblMoveCnt.Text = "Record Navigation is:"

                ' When tmp is 1, the seat total comes from the row itself. The date, time and type
                ' just copied into txtMD, txtMT and txtType become the query parameters, so each
                ' row shows the booked seats for its own slot.
                If tmp = 1 Then
                    tot = 0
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
                    ' Only columns 15 to 17 are guarded against DBNull. A null in any other column
                    ' makes the assignment to Text raise InvalidCastException, and by then inc has
                    ' already been advanced.
                    If Not IsDBNull(ds.Tables(0).Rows(inc).Item(15)) Then
                        txtSeat.Text = ds.Tables(0).Rows(inc).Item(15)
                    Else
                        txtSeat.Text = ""
                    End If

                    txtRN.Text = ds.Tables(0).Rows(inc).Item(16).ToString()
                    ' A DBNull in column 17 is shown as the literal text Null. That is neither Yes
                    ' nor Y, so the row is treated as unconfirmed.
                    If Not IsDBNull(ds.Tables(0).Rows(inc).Item(17)) Then
                        txtConfirm.Text = ds.Tables(0).Rows(inc).Item(17)
                    Else
                        txtConfirm.Text = "Null"
                    End If
                    ' Only the exact values Yes and Y count as confirmed and enable Reply; any
                    ' other text, including Null, leaves it disabled with a white background.
                    If txtConfirm.Text = "Yes" Or txtConfirm.Text = "Y" Then
                        txtConfirm.BackColor = Color.Cyan
                        cmdReply.Enabled = True

                    Else
                        txtConfirm.BackColor = Color.White
                        cmdReply.Enabled = False
                    End If
                    ' CDate parses the displayed date, then Format renders it as yyyy-MM-dd, so
                    ' the parameter reaches SQL Server as an ISO-style string. Text that is not a
                    ' date throws here.
                    dat = CDate(txtMD.Text)
                    stt2 = "select seats from webconference where (Confirm='Yes' OR Confirm='Y') AND DateConf=@DateConf and TimeConf=@TimeConf And TypeConf=@TypeConf"
                    con = New SqlConnection
                    con.ConnectionString = CN3
                    ds1 = New DataSet
                    ' The adapter is given a closed connection; Fill opens it for the query and
                    ' closes it again.
                    da1 = New SqlDataAdapter(stt2, con)
                    da1.SelectCommand.Parameters.AddWithValue("@DateConf", Format(dat, "yyyy-MM-dd"))
                    da1.SelectCommand.Parameters.AddWithValue("@TimeConf", txtMT.Text)
                    da1.SelectCommand.Parameters.AddWithValue("@TypeConf", txtType.Text)
                    da1.Fill(ds1, "webconference")
                    ' The loop variable is the form field i, so i keeps its final value after the
                    ' loop. Val reads the leading number of each seats value and DBNull rows are
                    ' skipped: seats of 2, null and 3 give tot = 5.
                    For Me.i = 0 To ds1.Tables(0).Rows.Count - 1
                        If Not IsDBNull(ds1.Tables(0).Rows(i).Item(0)) Then tot = tot + Val(ds1.Tables(0).Rows(i).Item(0))
                    Next
                    lblNo.Visible = True
                    lblCnt.Visible = True
                    lblCnt.Text = tot

                Else
                    ' Otherwise the slot comes from the filter combos and the total goes into cnt,
                    ' which is reset here so each move counts afresh.
                    cnt = 0
                    ' All three combos are set, so the count uses exactly the chosen date, time
                    ' and type. Unlike the other two queries, it also drops rows whose RefNo is
                    ' empty.
                    If cmbMD.Text <> "" And cmbMT.Text <> "" And cmbType.Text <> "" Then
                        dat = CDate(cmbMD.Text)
                        stt = "select seats from webconference where (Confirm='Yes' OR Confirm='Y') AND DateConf=@DateConf and TimeConf=@TimeConf and TypeConf = @TypeConf and RefNo<>''"
                        con = New SqlConnection
                        con.ConnectionString = CN3
                        ds1 = New DataSet
                        da1 = New SqlDataAdapter(stt, con)
                        da1.SelectCommand.Parameters.AddWithValue("@DateConf", Format(dat, "yyyy-MM-dd"))
                        da1.SelectCommand.Parameters.AddWithValue("@TimeConf", cmbMT.Text)
                        da1.SelectCommand.Parameters.AddWithValue("@TypeConf", cmbType.Text)
                        da1.Fill(ds1, "webconference")
                        For Me.i = 0 To ds1.Tables(0).Rows.Count - 1
                            If Not IsDBNull(ds1.Tables(0).Rows(i).Item(0)) Then cnt = cnt + Val(ds1.Tables(0).Rows(i).Item(0))
                        Next
                        lblNo.Visible = True
                        lblCnt.Visible = True
                        lblCnt.Text = cnt
                        lblMoveCnt.Text = "Record Navigation is:"

                        ' The row's fields are loaded after the count in this branch, since the
                        ' query here depends only on the combos and not on the row.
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
                        ' Reached when only the date combo is set. The row is loaded first because
                        ' the count below takes the combo's date but the row's own time and type
                        ' from txtMT and txtType.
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
                        ' cmbMD supplies the date, not the row's column 12. A row whose own date
                        ' differs is therefore counted against the filter date.
                        dat = CDate(cmbMD.Text)
                        stt11 = "select seats from webconference where (Confirm='Yes' OR Confirm='Y') AND DateConf=@DateConf and TimeConf=@TimeConf And TypeConf=@TypeConf"
                        con = New SqlConnection
                        con.ConnectionString = CN3
                        ds1 = New DataSet
                        da1 = New SqlDataAdapter(stt11, con)
                        da1.SelectCommand.Parameters.AddWithValue("@DateConf", Format(dat, "yyyy-MM-dd"))
                        da1.SelectCommand.Parameters.AddWithValue("@TimeConf", txtMT.Text)
                        da1.SelectCommand.Parameters.AddWithValue("@TypeConf", txtType.Text)
                        da1.Fill(ds1, "webconference")
                        For Me.i = 0 To ds1.Tables(0).Rows.Count - 1
                            If Not IsDBNull(ds1.Tables(0).Rows(i).Item(0)) Then cnt = cnt + Val(ds1.Tables(0).Rows(i).Item(0))
                        Next
                        lblNo.Visible = True
                        lblCnt.Visible = True
                        lblCnt.Text = cnt

                    End If

                End If
                ' The message is assembled from whatever the text boxes hold now, so it reflects
                ' the row loaded above. When the combo mix matched none of the branches, this move
                ' refreshed no fields and the previous row's values are used.
                txtMsg.Text = vbCrLf & vbCrLf & "        Thank you for registering for specialised PERSONAL PTM on " & txtMD.Text & " at The Auditorium - SOLRENOR Towers, 12 Example Road (Opp Sample Plaza Side Gate) Sample City - 000000. Your Registration Number is " & txtRN.Text & " and you have registered for " & txtSeat.Text & " seats. You are requested to occupy your seats atleast 10 mins before the commencement of your session. We look forward to a prolific interactive session with you."
                txtMsg.Text = txtMsg.Text + vbCrLf + vbCrLf + "Thanking you," & vbCrLf + vbCrLf + "SOLRENOR Team."
            End If

        ElseIf inc = n - 1 Then
            ' Reached by a click made while already on the last row. Forward navigation is
            ' switched off and backward navigation is left available.
            cmdLast.Enabled = False
            cmdNext.Enabled = False
            cmdFirst.Enabled = True
            cmdPrevious.Enabled = True
        End If
        ' MoveCnt is the 1-based position, so inc = 2 with n = 5 shows 3/5. It is rewritten on
        ' every click, even when inc did not move.
        MoveCnt = inc + 1
        txtMoveCnt.Text = MoveCnt & "/" & n

    End Sub

End Class
