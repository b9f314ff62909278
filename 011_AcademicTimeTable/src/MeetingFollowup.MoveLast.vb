' Shows the last record of a meeting registration list on the form and totals the seats already
' confirmed for that record's meeting slot. Form-level state links the steps: ds holds the
' registration rows, n and inc hold the record count and current index, and tmp together with the
' three filter combo boxes picks which query builds the seat total. The total comes from a
' separate seats query over webconference, loaded into ds1 through da1 on a new connection built
' from CN3. After the fields are filled, a confirmation message is composed from the displayed
' date, registration number and seat count.
Imports System.Data.SqlClient
Partial Public Class MeetingFollowup
    Inherits System.Windows.Forms.Form

#Region "Navigation Bar"
    ''' <summary>
    ''' Jumps to the final record. It fills every detail box from row inc of ds by column position
    ''' (0 to 17), sets the reply button from the confirmation value, shows the confirmed seat total
    ''' for the slot in lblCnt, and rebuilds the message text.
    ''' </summary>
    Private Sub cmdLast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLast.Click
        ' The index is zero-based, so with n = 5 records inc becomes 4.
        inc = n - 1
        ' On the last record, Next and Last have nowhere to go, so they are disabled, while First
        ' and Previous are enabled.
        cmdLast.Enabled = False
        cmdNext.Enabled = False
        cmdFirst.Enabled = True
        cmdPrevious.Enabled = True
        cmdEdit.Text = "Edit"
        Call Disab()
        ' The counter is one-based. With n = 5, MoveCnt is 5 and the box reads "5/5".
        MoveCnt = inc + 1
        txtMoveCnt.Text = MoveCnt & "/" & n
        ' With an empty table, nothing below runs. The detail boxes, seat counter and message keep
        ' their earlier contents.
        If ds.Tables(0).Rows.Count > 0 Then
            lblMoveCnt.Text = "Record Navigation is:"
            ' With tmp = 1, the seat total uses the slot of the record itself. Otherwise, the
            ' filter combo boxes decide the query.
            If tmp = 1 Then
                ' tot is reset on each click so that totals from earlier navigation don't pile up.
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
                If Not IsDBNull(ds.Tables(0).Rows(inc).Item(15)) Then
                    txtSeat.Text = ds.Tables(0).Rows(inc).Item(15)
                Else
                    txtSeat.Text = ""
                End If
                ' ToString turns a DBNull reference number into an empty string instead of
                ' assigning DBNull to the text box.
                txtRN.Text = ds.Tables(0).Rows(inc).Item(16).ToString()
                If Not IsDBNull(ds.Tables(0).Rows(inc).Item(17)) Then
                    txtConfirm.Text = ds.Tables(0).Rows(inc).Item(17)
                Else
                    ' A missing confirmation is shown as the literal "Null". It matches neither
                    ' "Yes" nor "Y" below, so the reply button stays disabled.
                    txtConfirm.Text = "Null"
                End If
                ' Only "Yes" or "Y" counts as confirmed. It highlights the box in cyan and allows
                ' a reply. Any other value gives white and disables the reply.
                If txtConfirm.Text = "Yes" Or txtConfirm.Text = "Y" Then
                    txtConfirm.BackColor = Color.Cyan
                    cmdReply.Enabled = True
                Else
                    txtConfirm.BackColor = Color.White
                    cmdReply.Enabled = False
                End If
                ' The date, time and type just loaded from the record define the slot whose
                ' confirmed seats are summed.
                dat = txtMD.Text
                stt2 = "select seats from webconference where (Confirm='Yes' OR Confirm='Y') AND DateConf=@DateConf and TimeConf=@TimeConf And TypeConf=@TypeConf"
                con = New SqlConnection
                con.ConnectionString = CN3
                ' ds1 holds only the seats rows of the matching slot; ds keeps the
                ' registration list.
                ds1 = New DataSet
                da1 = New SqlDataAdapter(stt2, con)
                ' The date is passed as yyyy-MM-dd text, so the DateConf comparison does not
                ' depend on how the text box shows the date.
                da1.SelectCommand.Parameters.AddWithValue("@DateConf", Format(dat, "yyyy-MM-dd"))
                da1.SelectCommand.Parameters.AddWithValue("@TimeConf", txtMT.Text)
                da1.SelectCommand.Parameters.AddWithValue("@TypeConf", txtType.Text)
                ' Fill opens and closes the connection itself, so the code never opens con
                ' explicitly.
                da1.Fill(ds1, "webconference")
                For i = 0 To ds1.Tables(0).Rows.Count - 1
                    ' NULL seats are skipped, and Val reads each value as a number, with
                    ' non-numeric text counting as 0. For example, seats "2", "3" and NULL give
                    ' tot = 5.
                    If Not IsDBNull(ds1.Tables(0).Rows(i).Item(0)) Then tot = tot + Val(ds1.Tables(0).Rows(i).Item(0))
                Next i
                lblNo.Visible = True
                lblCnt.Visible = True
                lblCnt.Text = tot
            Else
                cnt = 0
                ' When all three filters are set, the total is taken for the chosen slot. This
                ' query also requires a non-empty RefNo. Here the total is computed before the
                ' record fields are filled.
                If cmbMD.Text <> "" And cmbMT.Text <> "" And cmbType.Text <> "" Then
                    stt = "select seats from webconference where (Confirm='Yes' OR Confirm='Y') AND DateConf=@DateConf and TimeConf=@TimeConf and TypeConf = @TypeConf and RefNo<>''"
                    dat = cmbMD.Text
                    stt = "select seats from webconference where (Confirm='Yes' OR Confirm='Y') AND DateConf=@DateConf and TimeConf=@TimeConf and TypeConf = @TypeConf and RefNo<>''"
                    con = New SqlConnection
                    con.ConnectionString = CN3
                    ds1 = New DataSet
                    da1 = New SqlDataAdapter(stt, con)
                    ' CDate parses the combo text before formatting, so the date combo must hold
                    ' text that converts to a date.
                    da1.SelectCommand.Parameters.AddWithValue("@DateConf", Format(CDate(cmbMD.Text), "yyyy-MM-dd"))
                    da1.SelectCommand.Parameters.AddWithValue("@TimeConf", cmbMT.Text)
                    da1.SelectCommand.Parameters.AddWithValue("@TypeConf", cmbType.Text)
                    da1.Fill(ds1, "webconference")
                    For i = 0 To ds1.Tables(0).Rows.Count - 1
                        If Not IsDBNull(ds1.Tables(0).Rows(i).Item(0)) Then cnt = cnt + Val(ds1.Tables(0).Rows(i).Item(0))
                    Next i
                    lblNo.Visible = True
                    lblCnt.Visible = True
                    lblCnt.Text = cnt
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
                    If ds.Tables(0).Rows(inc).Item(17) = "Yes" Or ds.Tables(0).Rows(inc).Item(17) = "Y" Then
                        txtConfirm.BackColor = Color.Cyan
                        cmdReply.Enabled = True
                    Else
                        txtConfirm.BackColor = Color.White
                        cmdReply.Enabled = False
                    End If
                ElseIf cmbMD.Text <> "" And cmbMT.Text = "" And cmbType.Text = "" Then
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
                    dat = cmbMD.Text
                    stt11 = "select seats from webconference where (Confirm='Yes' OR Confirm='Y') AND DateConf=@DateConf and TimeConf=@TimeConf And TypeConf=@TypeConf"
                    ds1 = New DataSet
                    ' This adapter reuses the con object left from an earlier query instead of
                    ' creating a new connection.
                    da1 = New SqlDataAdapter(stt11, con)
                    da1.SelectCommand.Parameters.AddWithValue("@DateConf", Format(dat, "yyyy-MM-dd"))
                    da1.SelectCommand.Parameters.AddWithValue("@TimeConf", txtMT.Text)
                    da1.SelectCommand.Parameters.AddWithValue("@TypeConf", txtType.Text)
                    da1.Fill(ds1, "webconference")
                    For i = 0 To ds1.Tables(0).Rows.Count - 1
                        If Not IsDBNull(ds1.Tables(0).Rows(i).Item(0)) Then cnt = cnt + Val(ds1.Tables(0).Rows(i).Item(0))
                    Next i
                    lblNo.Visible = True
                    lblCnt.Visible = True
                    ' The same cnt accumulator as the first filter branch holds this branch's
                    ' total, which starts from 0 because of the reset above.
                    lblCnt.Text = cnt
                End If
            End If
            ' The message is built after every branch, from whatever txtMD, txtRN and txtSeat now
            ' show. It therefore reflects the displayed record, even when no branch refreshed the
            ' fields.
            txtMsg.Text = vbCrLf & vbCrLf & "        Thank you for registering for specialised PERSONAL PTM on " & _
            txtMD.Text & " at The Auditorium - Brightpath Towers, No12 Sample Lane Example High Road (Opp Example Plaza Side Gate) Sample City - 000000. Your Registration Number is " & _
            txtRN.Text & " and you have registered for " & txtSeat.Text & " seats. You are requested to occupy your seats atleast 10 mins before the commencement of your session. We look forward to a prolific interactive session with you."
            ' The closing lines are appended to the message text built above, separated by blank
            ' lines.
            txtMsg.Text = txtMsg.Text + vbCrLf & vbCrLf & "Thanking you," & vbCrLf & vbCrLf & "Brightpath Team."
        End If
    End Sub

#End Region
    ''' <summary>
    ''' Each repaint hands the form and its paint arguments to formback, which draws the form's
    ''' background.
    ''' </summary>
    Private Sub MeetingFollowup_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        formback(Me, e)
    End Sub
End Class
