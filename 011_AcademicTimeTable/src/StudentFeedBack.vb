' Lets a user pick a centre, load its student feedback from the SFeedBack table into the shared
' dataset dsMaster, browse the records one at a time and record an action against the one on
' screen. Proceed must run first, because it fills dsMaster.Tables(0) and sets inc. The First,
' Last, Next and Previous handlers then read and move inc, and each copies the same columns of the
' chosen row into the text boxes. Submit writes the action message, the author and the current
' time back to the row whose fbid is on screen. Apostrophes in user text are doubled before the
' text is placed in SQL literals.
Imports System.Data.OleDb
Public Class StudentFeedBack
    ''' <summary>
    ''' ss holds the SQL text that cmdProceed_Click and cmdSub_Click build before passing it to the
    ''' query helpers.
    ''' </summary>
    Dim msg, eno, sname, bc, cc, subjectName, dat, email, fbmsg, atmsg, aton, atby, ss As String
    ''' <summary>
    ''' inc is the 1-based position of the displayed record in dsMaster.Tables(0), and all
    ''' navigation handlers share it; cmdPrevious_Click briefly uses it as a zero-based index.
    ''' </summary>
    Dim inc, MoveCnt As Integer

    Private Sub StudentFeedBack_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The combo is filled from arr only after CentreCodes has run, copying indices 0 through
        ' UBound(arr) in array order.
        Call CentreCodes()
        For j = 0 To UBound(arr)
            cmbCC.Items.Add(arr(j))
        Next
        ' The logged-in name from Mainfrm is the default author; a record that already has an
        ' action replaces it with the stored author.
        txtActBy.Text = Mainfrm.txtLogby.Text
        ' Filled at load and refreshed on each submit, so every action carries the time it was
        ' submitted.
        txtActOn.Text = Format(Now, "dd-MM-yyyy HH:mm:ss")
        txtActOn.Enabled = False
        ' The record panels stay hidden until Proceed finds at least one feedback row for the
        ' chosen centre.
        Panel2.Visible = False
        Panel1.Visible = False
        GB2.Visible = False
    End Sub

    Private Sub cmdProceed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdProceed.Click
        Dim centrecode As Integer
        ' Loading continues only when CentreChecking returns 1; any other value ends the handler
        ' here without showing anything.
        centrecode = CentreChecking(cmbCC.Text)
        ' Cleared first so a previous record's action message does not carry over to a record that
        ' has none.
        txtActMsg.Text = ""
        If centrecode = 1 Then
            If cmbCC.Text <> "" Then
                ' Rows are sorted by date ascending, so position 1 is the earliest feedback; the
                ' centre code has its apostrophes doubled so it stays inside the quoted literal.
                ss = "Select eno,sname,batchcode,centcode,subject,dates,email,fbmsg,Mob,actionMsg,actionby,fbid from SFeedBack where CentCode='" & cmbCC.Text.Replace("'", "''") & "' order by dates asc"
                Call mastersql(ss, "SFeedBack")
                ' Shows the number of feedback rows found for the centre.
                lblCnt.Text = dsMaster.Tables(0).Rows.Count
                If dsMaster.Tables(0).Rows.Count > 0 Then
                    ' Item indices follow the select list: 0 eno, 1 sname, 2 batchcode, 4 subject,
                    ' 5 dates, 6 email, 7 fbmsg, 8 Mob, 9 actionMsg, 10 actionby, 11 fbid; index 3
                    ' is not shown because every row matches the chosen centre.
                    Panel2.Visible = True
                    Panel1.Visible = True
                    GB2.Visible = True
                    '.....Panel2
                    txtENo.Text = dsMaster.Tables(0).Rows(0).Item(0)
                    txtName.Text = dsMaster.Tables(0).Rows(0).Item(1)
                    txtBC.Text = dsMaster.Tables(0).Rows(0).Item(2)
                    txtSubject.Text = dsMaster.Tables(0).Rows(0).Item(4)
                    ' cmdSub_Click parses txtDat back with ParseExact using this same day-first
                    ' pattern, so the two patterns must change together.
                    txtDat.Text = Format(dsMaster.Tables(0).Rows(0).Item(5), "dd-MM-yyyy HH:mm:ss")
                    txtMail.Text = dsMaster.Tables(0).Rows(0).Item(6)
                    txtFBMSG.Text = dsMaster.Tables(0).Rows(0).Item(7)
                    ' Mob may be null in the table, so a placeholder text is shown instead.
                    If IsDBNull(dsMaster.Tables(0).Rows(0).Item(8)) = False Then
                        txtMob.Text = dsMaster.Tables(0).Rows(0).Item(8)
                    Else
                        txtMob.Text = "Not Available"
                    End If

                    ' An existing actionMsg is shown with its stored author; otherwise focus moves
                    ' to the message box and the author falls back to the logged-in user, ready
                    ' for a new action.
                    If IsDBNull(dsMaster.Tables(0).Rows(0).Item(9)) = False Then
                        txtActMsg.Text = dsMaster.Tables(0).Rows(0).Item(9)
                        txtActBy.Text = dsMaster.Tables(0).Rows(0).Item(10)
                    Else
                        txtActMsg.Focus()
                        txtActBy.Text = Mainfrm.txtLogby.Text
                    End If

                    txtfbid.Text = dsMaster.Tables(0).Rows(0).Item(11)
                    ' With 3 rows the label reads 1/3, Next and Last are enabled and First and
                    ' Previous are not; with 1 row all four stay disabled.
                    inc = 1
                    cmdFirst.Enabled = False
                    cmdNext.Enabled = dsMaster.Tables(0).Rows.Count > 1
                    cmdPrevious.Enabled = False
                    cmdLast.Enabled = dsMaster.Tables(0).Rows.Count > 1
                    lblMove.Text = inc & "/" & dsMaster.Tables(0).Rows.Count
                Else
                    Panel2.Visible = False
                    Panel1.Visible = False
                    GB2.Visible = False
                    MsgBox("Sorry, No feedback is available for  your request criteria.")
                End If
            Else
                MsgBox("Please enter your Centre Code")
                cmbCC.Focus()
            End If
        Else
            Exit Sub
        End If
    End Sub

    Private Sub cmdNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNext.Click
        txtActMsg.Text = ""
        inc = inc + 1
        ' inc is 1-based, so the row index is inc - 1: at 2/5, Next makes inc 3, shows Rows(2) and
        ' labels it 3/5.
        If inc <= dsMaster.Tables(0).Rows.Count Then
            txtENo.Text = dsMaster.Tables(0).Rows(inc - 1).Item(0)
            txtName.Text = dsMaster.Tables(0).Rows(inc - 1).Item(1)
            txtBC.Text = dsMaster.Tables(0).Rows(inc - 1).Item(2)
            txtSubject.Text = dsMaster.Tables(0).Rows(inc - 1).Item(4)
            txtDat.Text = Format(dsMaster.Tables(0).Rows(inc - 1).Item(5), "dd-MM-yyyy HH:mm:ss")
            txtMail.Text = dsMaster.Tables(0).Rows(inc - 1).Item(6)
            txtFBMSG.Text = dsMaster.Tables(0).Rows(inc - 1).Item(7)
            If IsDBNull(dsMaster.Tables(0).Rows(inc - 1).Item(8)) = False Then
                txtMob.Text = dsMaster.Tables(0).Rows(inc - 1).Item(8)
            Else
                txtMob.Text = "Not Available"
            End If
            If IsDBNull(dsMaster.Tables(0).Rows(inc - 1).Item(9)) = False Then
                txtActMsg.Text = dsMaster.Tables(0).Rows(inc - 1).Item(9)
                txtActBy.Text = dsMaster.Tables(0).Rows(inc - 1).Item(10)
            Else
                txtActMsg.Focus()
                txtActBy.Text = Mainfrm.txtLogby.Text
            End If
            txtfbid.Text = dsMaster.Tables(0).Rows(inc - 1).Item(11)
            lblMove.Text = inc & "/" & dsMaster.Tables(0).Rows.Count
            ' Reaching the final position disables Next and Last, since there is no later row to
            ' show.
            If inc = dsMaster.Tables(0).Rows.Count Then
                cmdNext.Enabled = False
                cmdLast.Enabled = False
                cmdPrevious.Enabled = True
                cmdFirst.Enabled = True
            Else
                cmdNext.Enabled = True
                cmdLast.Enabled = True
                cmdPrevious.Enabled = True
                cmdFirst.Enabled = True
            End If
        Else
            lblMove.Text = inc & "/" & dsMaster.Tables(0).Rows.Count
            If inc = 1 Then
                cmdPrevious.Enabled = False
                cmdFirst.Enabled = False
                cmdNext.Enabled = True
                cmdLast.Enabled = True
            End If
        End If
    End Sub

    Private Sub cmdLast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLast.Click
        txtActMsg.Text = ""
        ' Setting inc to the row count makes Rows(count - 1) the last, newest record.
        inc = dsMaster.Tables(0).Rows.Count
        If inc = dsMaster.Tables(0).Rows.Count Then
            txtENo.Text = dsMaster.Tables(0).Rows(inc - 1).Item(0)
            txtName.Text = dsMaster.Tables(0).Rows(inc - 1).Item(1)
            txtBC.Text = dsMaster.Tables(0).Rows(inc - 1).Item(2)
            txtSubject.Text = dsMaster.Tables(0).Rows(inc - 1).Item(4)
            txtDat.Text = Format(dsMaster.Tables(0).Rows(inc - 1).Item(5), "dd-MM-yyyy HH:mm:ss")
            txtMail.Text = dsMaster.Tables(0).Rows(inc - 1).Item(6)
            txtFBMSG.Text = dsMaster.Tables(0).Rows(inc - 1).Item(7)
            If IsDBNull(dsMaster.Tables(0).Rows(inc - 1).Item(8)) = False Then
                txtMob.Text = dsMaster.Tables(0).Rows(inc - 1).Item(8)
            Else
                txtMob.Text = "Not Available"
            End If
            If IsDBNull(dsMaster.Tables(0).Rows(inc - 1).Item(9)) = False Then
                txtActMsg.Text = dsMaster.Tables(0).Rows(inc - 1).Item(9)
                txtActBy.Text = dsMaster.Tables(0).Rows(inc - 1).Item(10)
            Else
                txtActMsg.Focus()
                txtActBy.Text = Mainfrm.txtLogby.Text
            End If
            txtfbid.Text = dsMaster.Tables(0).Rows(inc - 1).Item(11)
            lblMove.Text = inc & "/" & dsMaster.Tables(0).Rows.Count
            cmdNext.Enabled = False
            cmdPrevious.Enabled = True
            cmdFirst.Enabled = True
            cmdLast.Enabled = False
        Else
            lblMove.Text = inc & "/" & dsMaster.Tables(0).Rows.Count
            cmdNext.Enabled = False
            cmdPrevious.Enabled = True
            cmdFirst.Enabled = True
            cmdLast.Enabled = False
        End If
    End Sub

    Private Sub cmdFirst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFirst.Click
        txtActMsg.Text = ""
        ' Position 1 maps to Rows(0), the earliest record, so First and Previous are disabled.
        inc = 1
        If inc = 1 Then
            txtENo.Text = dsMaster.Tables(0).Rows(inc - 1).Item(0)
            txtName.Text = dsMaster.Tables(0).Rows(inc - 1).Item(1)
            txtBC.Text = dsMaster.Tables(0).Rows(inc - 1).Item(2)
            txtSubject.Text = dsMaster.Tables(0).Rows(inc - 1).Item(4)
            txtDat.Text = Format(dsMaster.Tables(0).Rows(inc - 1).Item(5), "dd-MM-yyyy HH:mm:ss")
            txtMail.Text = dsMaster.Tables(0).Rows(inc - 1).Item(6)
            txtFBMSG.Text = dsMaster.Tables(0).Rows(inc - 1).Item(7)
            If IsDBNull(dsMaster.Tables(0).Rows(inc - 1).Item(8)) = False Then
                txtMob.Text = dsMaster.Tables(0).Rows(inc - 1).Item(8)
            Else
                txtMob.Text = "Not Available"
            End If
            If IsDBNull(dsMaster.Tables(0).Rows(inc - 1).Item(9)) = False Then
                txtActMsg.Text = dsMaster.Tables(0).Rows(inc - 1).Item(9)
                txtActBy.Text = dsMaster.Tables(0).Rows(inc - 1).Item(10)
            Else
                txtActMsg.Focus()
                txtActBy.Text = Mainfrm.txtLogby.Text
            End If
            txtfbid.Text = dsMaster.Tables(0).Rows(inc - 1).Item(11)
            lblMove.Text = inc & "/" & dsMaster.Tables(0).Rows.Count
            cmdFirst.Enabled = False
            cmdLast.Enabled = True
            cmdNext.Enabled = True
            cmdPrevious.Enabled = False
        Else
            lblMove.Text = inc & "/" & dsMaster.Tables(0).Rows.Count
            cmdFirst.Enabled = False
            cmdLast.Enabled = True
            cmdNext.Enabled = True
            cmdPrevious.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' After the decrement, inc is used as a zero-based row index and the label shows inc + 1;
    ''' it is turned back into the 1-based position at the end. Example with 5 rows: Last leaves
    ''' inc at 5, Previous makes it 3, shows Rows(3), labels it 4/5 and leaves inc at 4.
    ''' </summary>
    Private Sub cmdPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrevious.Click
        ' From position 2, inc becomes 0 and Rows(0) is shown with the label 1/n; First and
        ' Previous are then disabled, and inc ends at 1, so Next moves to position 2 again.
        inc = inc - 2
        txtActMsg.Text = ""
        If inc >= 0 Then
            txtENo.Text = dsMaster.Tables(0).Rows(inc).Item(0)
            txtName.Text = dsMaster.Tables(0).Rows(inc).Item(1)
            txtBC.Text = dsMaster.Tables(0).Rows(inc).Item(2)
            txtSubject.Text = dsMaster.Tables(0).Rows(inc).Item(4)
            txtDat.Text = Format(dsMaster.Tables(0).Rows(inc).Item(5), "dd-MM-yyyy HH:mm:ss")
            txtMail.Text = dsMaster.Tables(0).Rows(inc).Item(6)
            txtFBMSG.Text = dsMaster.Tables(0).Rows(inc).Item(7)
            If IsDBNull(dsMaster.Tables(0).Rows(inc).Item(8)) = False Then
                txtMob.Text = dsMaster.Tables(0).Rows(inc).Item(8)
            Else
                txtMob.Text = "Not Available"
            End If
            If IsDBNull(dsMaster.Tables(0).Rows(inc).Item(9)) = False Then
                txtActMsg.Text = dsMaster.Tables(0).Rows(inc).Item(9)
                txtActBy.Text = dsMaster.Tables(0).Rows(inc).Item(10)
            Else
                txtActMsg.Focus()
                txtActBy.Text = Mainfrm.txtLogby.Text
            End If

            txtfbid.Text = dsMaster.Tables(0).Rows(inc).Item(11)
            lblMove.Text = inc + 1 & "/" & dsMaster.Tables(0).Rows.Count
            ' An inc of 0 here means the first row is shown.
            If inc = 0 Then
                cmdPrevious.Enabled = False
                cmdFirst.Enabled = False
                cmdNext.Enabled = True
                cmdLast.Enabled = True
            Else
                cmdNext.Enabled = True
                cmdLast.Enabled = True
                cmdPrevious.Enabled = True
                cmdFirst.Enabled = True
            End If
        Else
            lblMove.Text = inc + 1 & "/" & dsMaster.Tables(0).Rows.Count
            If inc = 1 Then
                cmdPrevious.Enabled = False
                cmdFirst.Enabled = False
                cmdNext.Enabled = True
                cmdLast.Enabled = True
            End If
        End If
        ' Restores inc to the 1-based position that the other handlers expect.
        inc = inc + 1
    End Sub

    ''' <summary>
    ''' Both dates are converted before the emptiness check, so empty or unparseable text raises a
    ''' conversion error instead of reaching the message below. Both are read in the day-first
    ''' "dd-MM-yyyy HH:mm:ss" layout written by this form, whatever the culture.
    ''' </summary>
    Private Sub cmdSub_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSub.Click
        Dim temp As Date
        Dim temporignal As Date
        txtActOn.Text = Format(Now, "dd-MM-yyyy HH:mm:ss")
        ' temp holds the submit time; it is written to the query in year-first yyyy-MM-dd HH:mm:ss
        ' form, not in the day-first form shown on screen.
        temp = Date.ParseExact(txtActOn.Text, "dd-MM-yyyy HH:mm:ss", Globalization.CultureInfo.InvariantCulture)
        temporignal = Date.ParseExact(txtDat.Text, "dd-MM-yyyy HH:mm:ss", Globalization.CultureInfo.InvariantCulture)

        ' txtActOn has just been filled, so in practice this check depends on the author and the
        ' action message being non-empty.
        If txtActOn.Text <> "" And txtActBy.Text <> "" And txtActMsg.Text <> "" Then
            ' The row is matched on the fbid of the displayed record.
            ss = "Update SFeedBack set actionOn='" & Format(temp, "yyyy-MM-dd HH:mm:ss") & "', actionBy='" & txtActBy.Text.Replace("'", "''") & "',actionMsg='" & txtActMsg.Text.Replace("'", "''") & "' Where fbid='" & txtfbid.Text.Replace("'", "''") & "'"
            ' The author, the message and the fbid all have their apostrophes doubled before being
            ' placed in the quoted literals; the success message follows directly after this call
            ' returns.
            Call mastersql3(ss, "SFeedback")
            MsgBox("Action has successfully been taken.")
        Else
            MsgBox("Please enter Action taken Date/ActionBy/Action Message.")
        End If
    End Sub
    Public Sub SendEMail(ByVal SenderEmailId As String, ByVal Password As String, ByVal SMTPServer As String, ByVal ToAddress As String, ByVal Subject As String, ByVal Message As String)

    End Sub
    Private Sub cmdMail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMail.Click
        ' Show opens the mail form without blocking, so this form stays usable while the mail form
        ' is open.
        StudentFBMail.Show()
    End Sub
End Class
