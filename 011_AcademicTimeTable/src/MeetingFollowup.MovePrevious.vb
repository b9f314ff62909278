' Steps the meeting follow-up form back one record in the shared dataset ds and copies that row's
' eighteen columns into the text boxes. It also totals the confirmed seats booked in the
' webconference table for a date, time and type and shows the total in lblCnt. The flag tmp and
' the date, time and type combo boxes choose which of three load-and-count paths runs, with the
' sum kept in tot or cnt. The shared index inc and the row count n drive the record counter and
' the navigation button states.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Partial Public Class MeetingFollowup
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Moves only when inc is above 0. At 0 it just sets the buttons for the first record, and a
    ''' negative index enables First and Previous while disabling Next and Last. Every click ends by
    ''' refreshing the counter, even when no move happened.
    ''' </summary>
    Private Sub cmdPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrevious.Click
        If inc > 0 Then
            inc -= 1
            cmdLast.Enabled = True
            cmdNext.Enabled = True
            cmdEdit.Text = "Edit"
            Disab()
            ' With an empty table no fields are loaded and no seats are counted, but the message
            ' below is still rebuilt from whatever the text boxes already hold.
            If ds.Tables(0).Rows.Count > 0 Then
                lblMoveCnt.Text = "Record Navigation is:"
                If tmp = 1 Then
                    ' tot is zeroed before summing so the total covers only the record now shown;
                    ' the combo-driven paths use cnt instead.
                    tot = 0
                    ' Columns are read by position 0 to 17, so the query that filled ds must keep
                    ' this column order.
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
                    ' A null seat count shows as an empty box.
                    If (IsDBNull(ds.Tables(0).Rows(inc).Item(15)) = False) Then
                        txtSeat.Text = ds.Tables(0).Rows(inc).Item(15)
                    Else
                        txtSeat.Text = ""
                    End If
                    ' ToString turns a DBNull reference number into an empty string.
                    txtRN.Text = ds.Tables(0).Rows(inc).Item(16).ToString()
                    ' A null confirmation is shown as the literal text Null, which fails the Yes/Y
                    ' test below and so disables Reply.
                    If (IsDBNull(ds.Tables(0).Rows(inc).Item(17)) = False) Then
                        txtConfirm.Text = ds.Tables(0).Rows(inc).Item(17)
                    Else
                        txtConfirm.Text = "Null"
                    End If
                    ' Only Yes or Y count as confirmed and give a cyan box with Reply enabled;
                    ' anything else, including Null, gives white and a disabled Reply.
                    If txtConfirm.Text = "Yes" Or txtConfirm.Text = "Y" Then
                        txtConfirm.BackColor = Color.Cyan
                        cmdReply.Enabled = True
                    Else
                        txtConfirm.BackColor = Color.White
                        cmdReply.Enabled = False
                    End If
                    dat = txtMD.Text
                    ' Counts seats across every confirmed booking sharing this record's date, time
                    ' and type, read back from the text boxes just filled.
                    stt2 = "select seats from webconference where (Confirm='Yes' OR Confirm='Y') AND DateConf=@DateConf and TimeConf=@TimeConf And TypeConf=@TypeConf"
                    con = New SqlConnection
                    con.ConnectionString = CN3
                    ds1 = New DataSet
                    ' Fill opens and closes the connection itself, so no explicit Open or Close is
                    ' needed.
                    da = New SqlDataAdapter(stt2, con)
                    da.SelectCommand.Parameters.AddWithValue("@DateConf", Format(dat, "yyyy-MM-dd"))
                    da.SelectCommand.Parameters.AddWithValue("@TimeConf", txtMT.Text)
                    da.SelectCommand.Parameters.AddWithValue("@TypeConf", txtType.Text)
                    da.Fill(ds1, "webconference")
                    ' Val takes the leading number of each value and null rows are skipped; for
                    ' example, seats 2, 3 and DBNull give tot = 5.
                    For i = 0 To ds1.Tables(0).Rows.Count - 1
                        If Not IsDBNull(ds1.Tables(0).Rows(i).Item(0)) Then tot = tot + Val(ds1.Tables(0).Rows(i).Item(0))
                    Next
                    lblNo.Visible = True
                    lblCnt.Visible = True
                    lblCnt.Text = tot
                Else
                    ' cnt holds the seat total on both combo-driven paths. When the combos match
                    ' neither pattern below, nothing is loaded and the text boxes keep the
                    ' previous record.
                    cnt = 0
                    ' With all three filters filled, seats are counted for the combo selections
                    ' rather than for the displayed record, and only for bookings with a non-empty
                    ' RefNo.
                    If cmbMD.Text <> "" And cmbMT.Text <> "" And cmbType.Text <> "" Then
                        dat = cmbMD.Text
                        stt = "select seats from webconference where (Confirm='Yes' OR Confirm='Y') AND DateConf=@DateConf and TimeConf=@TimeConf and TypeConf = @TypeConf and RefNo<>''"
                        con = New SqlConnection
                        con.ConnectionString = CN3
                        ds1 = New DataSet
                        da = New SqlDataAdapter(stt, con)
                        ' CDate parses the combo text before formatting; text it cannot read as a
                        ' date raises an exception here.
                        da.SelectCommand.Parameters.AddWithValue("@DateConf", Format(CDate(cmbMD.Text), "yyyy-MM-dd"))
                        da.SelectCommand.Parameters.AddWithValue("@TimeConf", cmbMT.Text)
                        da.SelectCommand.Parameters.AddWithValue("@TypeConf", cmbType.Text)
                        da.Fill(ds1, "webconference")
                        For i = 0 To ds1.Tables(0).Rows.Count - 1
                            If Not IsDBNull(ds1.Tables(0).Rows(i).Item(0)) Then cnt = cnt + Val(ds1.Tables(0).Rows(i).Item(0))
                        Next
                        lblNo.Visible = True
                        lblCnt.Visible = True
                        lblCnt.Text = cnt
                        lblMoveCnt.Text = "Record Navigation is:"
                        ' The record is loaded after the count on this path, so the count does not
                        ' depend on the row's own date, time or type.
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
                        If (IsDBNull(ds.Tables(0).Rows(inc).Item(15)) = False) Then
                            txtSeat.Text = ds.Tables(0).Rows(inc).Item(15)
                        Else
                            txtSeat.Text = ""
                        End If
                        txtRN.Text = ds.Tables(0).Rows(inc).Item(16)
                        If (IsDBNull(ds.Tables(0).Rows(inc).Item(17)) = False) Then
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
                        ' With only the date filter set, the record is loaded first because its
                        ' time and type feed the count below.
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
                        If (IsDBNull(ds.Tables(0).Rows(inc).Item(15)) = False) Then
                            txtSeat.Text = ds.Tables(0).Rows(inc).Item(15)
                        Else
                            txtSeat.Text = ""
                        End If
                        txtRN.Text = ds.Tables(0).Rows(inc).Item(16)
                        If (IsDBNull(ds.Tables(0).Rows(inc).Item(17)) = False) Then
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
                        ' The date comes from the combo, while time and type come from the record
                        ' just loaded.
                        dat = cmbMD.Text
                        stt11 = "select seats from webconference where (Confirm='Yes' OR Confirm='Y') AND DateConf=@DateConf and TimeConf=@TimeConf And TypeConf=@TypeConf"
                        ds1 = New DataSet
                        ' No new connection is created here; con keeps whatever object and
                        ' connection string it already held.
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
            End If
            With txtMsg
                ' The message is rebuilt after every move from the text boxes, so it carries the
                ' loaded record's date, registration number and seats, or the earlier values when
                ' no row was loaded.
                .Text = vbCrLf & vbCrLf & "        Thank you for registering for specialised PERSONAL PTM on " & txtMD.Text & " at The Auditorium - SOLRENOR Towers, 12 Example Road, Sampletown - 000000. Your Registration Number is " & txtRN.Text & " and you have registered for " & txtSeat.Text & " seats. You are requested to occupy your seats atleast 10 mins before the commencement of your session. We look forward to a prolific interactive session with you."
                txtMsg.Text = txtMsg.Text & vbCrLf & vbCrLf & "Thanking you," & vbCrLf & vbCrLf & "SOLRENOR Team."
            End With
        ElseIf inc = 0 Then
            ' Already at the first record: First and Previous are disabled here, on the click made
            ' after index 0 was reached.
            cmdLast.Enabled = True
            cmdNext.Enabled = True
            cmdFirst.Enabled = False
            cmdPrevious.Enabled = False
        Else
            ' inc is below zero here, so Next and Last are disabled and First and Previous are
            ' enabled.
            cmdLast.Enabled = False
            cmdNext.Enabled = False
            cmdFirst.Enabled = True
            cmdPrevious.Enabled = True
        End If
        ' The counter is 1-based; for example, moving from inc 3 to 2 with n = 10 shows 3/10.
        MoveCnt = inc + 1
        txtMoveCnt.Text = MoveCnt & "/" & n
    End Sub
End Class
