''' <summary>
''' Lets a user pick a centre code, load the SFeedBack rows for that centre flagged ToNationalAO,
''' step through them one at a time and record an action message against the row on screen. Proceed
''' fills the shared dsMaster table and sets inc to 1. The First, Next, Previous and Last handlers
''' move inc and copy columns of row inc - 1 into the text boxes by position, so they rely on
''' Proceed having loaded rows first and on the column order of its select. Submit writes the action
''' time, author and message back to the row whose fbid is shown, with ss holding the SQL text for
''' both the query and the update.
''' </summary>
Public Class StudentFBNAO
    Dim msg As String
    ''' <summary>
    ''' inc is the 1-based position of the record on screen within dsMaster.Tables(0); row index inc
    ''' - 1 is read, and lblMove shows inc over the row count.
    ''' </summary>
    Dim inc, MoveCnt As Integer
    Dim eno, sname, bc, cc, subject, dat, email, fbmsg, atmsg, aton, atby As String
    Dim ss As String

    Private Sub cmdProceed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdProceed.Click
        Dim retValue As Integer
        ' Only a result of 1 lets the search run; any other value leaves the form as it was,
        ' except that the action message box is cleared on the next line either way.
        retValue = CentreChecking(cmbCC.Text)
        txtActMsg.Text = ""
        If retValue = 1 Then
            If cmbCC.Text <> "" Then
                ' The column indexes 0 to 11 read below follow this select order; index 3
                ' (centcode) is selected but never shown. Quotes in the centre code are doubled so
                ' the value stays inside the SQL literal, and the oldest feedback comes first.
                ss = "Select eno,sname,batchcode,centcode,subject,dates,email,fbmsg,Mob,actionMsg,actionby,fbid from SFeedBack where CentCode='" & Replace(cmbCC.Text, "'", "''") & "' AND ToNationalAO=1 order by dates asc"
                ' mastersql is expected to leave the result in dsMaster, whose Tables(0) every
                ' handler below reads.
                mastersql(ss, "SFeedBack")
                lblCnt.Text = dsMaster.Tables(0).Rows.Count
                If dsMaster.Tables(0).Rows.Count > 0 Then
                    Panel2.Visible = True
                    Panel1.Visible = True
                    GB2.Visible = True
                    txtENo.Text = dsMaster.Tables(0).Rows(0)(0)
                    txtName.Text = dsMaster.Tables(0).Rows(0)(1)
                    txtBC.Text = dsMaster.Tables(0).Rows(0)(2)
                    txtSubject.Text = dsMaster.Tables(0).Rows(0)(4)
                    txtDat.Text = Format(dsMaster.Tables(0).Rows(0)(5), "dd-MM-yyyy HH:mm:ss")
                    txtMail.Text = dsMaster.Tables(0).Rows(0)(6)
                    txtFBMSG.Text = dsMaster.Tables(0).Rows(0)(7)
                    ' A null mobile number is shown as "Not Available" rather than being assigned
                    ' to the box.
                    If Not IsDBNull(dsMaster.Tables(0).Rows(0)(8)) Then
                        txtMob.Text = dsMaster.Tables(0).Rows(0)(8)
                    Else
                        txtMob.Text = "Not Available"
                    End If
                    ' With no stored action message, the box gets focus for typing and the author
                    ' defaults to the logged-in name on Mainfrm.
                    If Not IsDBNull(dsMaster.Tables(0).Rows(0)(9)) Then
                        txtActMsg.Text = dsMaster.Tables(0).Rows(0)(9)
                    Else
                        txtActMsg.Focus()
                        txtActBy.Text = Mainfrm.txtLogby.Text
                    End If
                    ' A stored actionby replaces the author only when it is not null; otherwise
                    ' txtActBy keeps whatever it already held.
                    If Not IsDBNull(dsMaster.Tables(0).Rows(0)(10)) Then
                        txtActBy.Text = dsMaster.Tables(0).Rows(0)(10)
                    End If
                    txtfbid.Text = dsMaster.Tables(0).Rows(0)(11)
                    inc = 1
                    cmdFirst.Enabled = False
                    ' Next and Last are enabled only when there is more than one row; with a
                    ' single row the label reads "1/1" and every move button is off.
                    cmdNext.Enabled = dsMaster.Tables(0).Rows.Count > 1
                    cmdPrevious.Enabled = False
                    cmdLast.Enabled = dsMaster.Tables(0).Rows.Count > 1
                    lblMove.Text = inc & "/" & dsMaster.Tables(0).Rows.Count
                    Panel1.Visible = True
                    Panel2.Visible = True
                    GB2.Visible = True
                Else
                    Panel1.Visible = False
                    Panel2.Visible = False
                    GB2.Visible = False
                    MsgBox("Sorry, No feedback is available for  your request criteria.")
                End If

            Else
                MsgBox("Please enter your Centre Code")
                cmbCC.Focus()
            End If
        End If
    End Sub

    Private Sub cmdFirst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFirst.Click
        inc = 1
        txtActMsg.Text = ""
        If inc = 1 Then
            ' inc was just set to 1, so this reads row index 0, the oldest feedback.
            txtENo.Text = dsMaster.Tables(0).Rows(inc - 1)(0)
            txtName.Text = dsMaster.Tables(0).Rows(inc - 1)(1)
            txtBC.Text = dsMaster.Tables(0).Rows(inc - 1)(2)
            txtSubject.Text = dsMaster.Tables(0).Rows(inc - 1)(4)
            txtDat.Text = Format(dsMaster.Tables(0).Rows(inc - 1)(5), "dd-MM-yyyy HH:mm:ss")
            txtMail.Text = dsMaster.Tables(0).Rows(inc - 1)(6)
            txtFBMSG.Text = dsMaster.Tables(0).Rows(inc - 1)(7)
            If Not IsDBNull(dsMaster.Tables(0).Rows(inc - 1)(8)) Then
                txtMob.Text = dsMaster.Tables(0).Rows(inc - 1)(8)
            Else
                txtMob.Text = "Not Available"
            End If

            ' Unlike Proceed, the stored author is read here only together with a non-null action
            ' message.
            If Not IsDBNull(dsMaster.Tables(0).Rows(inc - 1)(9)) Then
                txtActMsg.Text = dsMaster.Tables(0).Rows(inc - 1)(9)
                txtActBy.Text = dsMaster.Tables(0).Rows(inc - 1)(10)
            Else
                txtActMsg.Focus()
                txtActBy.Text = Mainfrm.txtLogby.Text
            End If

            txtfbid.Text = dsMaster.Tables(0).Rows(inc - 1)(11)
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

    Private Sub cmdNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNext.Click
        ' Moving forward first raises inc, then reads row inc - 1 only while inc does not pass the
        ' row count.
        inc = inc + 1
        txtActMsg.Text = ""
        If inc <= dsMaster.Tables(0).Rows.Count Then
            txtENo.Text = dsMaster.Tables(0).Rows(inc - 1)(0)
            txtName.Text = dsMaster.Tables(0).Rows(inc - 1)(1)
            txtBC.Text = dsMaster.Tables(0).Rows(inc - 1)(2)
            txtSubject.Text = dsMaster.Tables(0).Rows(inc - 1)(4)
            txtDat.Text = Format(dsMaster.Tables(0).Rows(inc - 1)(5), "dd-MM-yyyy HH:mm:ss")
            txtMail.Text = dsMaster.Tables(0).Rows(inc - 1)(6)
            txtFBMSG.Text = dsMaster.Tables(0).Rows(inc - 1)(7)
            If Not IsDBNull(dsMaster.Tables(0).Rows(inc - 1)(8)) Then
                txtMob.Text = dsMaster.Tables(0).Rows(inc - 1)(8)
            Else
                txtMob.Text = "Not Available"
            End If

            If Not IsDBNull(dsMaster.Tables(0).Rows(inc - 1)(9)) Then
                txtActMsg.Text = dsMaster.Tables(0).Rows(inc - 1)(9)
                txtActBy.Text = dsMaster.Tables(0).Rows(inc - 1)(10)
            Else
                txtActMsg.Focus()
                txtActBy.Text = Mainfrm.txtLogby.Text
            End If

            txtfbid.Text = dsMaster.Tables(0).Rows(inc - 1)(11)
            lblMove.Text = inc & "/" & dsMaster.Tables(0).Rows.Count
            ' On reaching the last row Next and Last are turned off; for example with 3 rows,
            ' going from 2 to 3 shows row index 2 and "3/3".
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

    Private Sub cmdPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrevious.Click
        ' Moving back lowers inc first; rows are read only while inc stays at 1 or above.
        inc = inc - 1
        txtActMsg.Text = ""
        If inc >= 1 Then
            txtENo.Text = dsMaster.Tables(0).Rows(inc - 1)(0)
            txtName.Text = dsMaster.Tables(0).Rows(inc - 1)(1)
            txtBC.Text = dsMaster.Tables(0).Rows(inc - 1)(2)
            txtSubject.Text = dsMaster.Tables(0).Rows(inc - 1)(4)
            txtDat.Text = Format(dsMaster.Tables(0).Rows(inc - 1)(5), "dd-MM-yyyy HH:mm:ss")
            txtMail.Text = dsMaster.Tables(0).Rows(inc - 1)(6)
            txtFBMSG.Text = dsMaster.Tables(0).Rows(inc - 1)(7)
            If Not IsDBNull(dsMaster.Tables(0).Rows(inc - 1)(8)) Then
                txtMob.Text = dsMaster.Tables(0).Rows(inc - 1)(8)
            Else
                txtMob.Text = "Not Available"
            End If

            If Not IsDBNull(dsMaster.Tables(0).Rows(inc - 1)(9)) Then
                txtActMsg.Text = dsMaster.Tables(0).Rows(inc - 1)(9)
                txtActBy.Text = dsMaster.Tables(0).Rows(inc - 1)(10)
            Else
                txtActMsg.Focus()
                txtActBy.Text = Mainfrm.txtLogby.Text
            End If

            txtfbid.Text = dsMaster.Tables(0).Rows(inc - 1)(11)
            lblMove.Text = inc & "/" & dsMaster.Tables(0).Rows.Count

            ' Arriving at position 1 turns off First and Previous, e.g. from 2 to 1 shows row
            ' index 0 and "1/N".
            If inc = 1 Then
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
        ' Jumps to the final row; with 5 rows inc becomes 5, row index 4 is shown and the label
        ' reads "5/5".
        inc = dsMaster.Tables(0).Rows.Count
        txtActMsg.Text = ""
        If inc = dsMaster.Tables(0).Rows.Count Then
            txtENo.Text = dsMaster.Tables(0).Rows(inc - 1)(0)
            txtName.Text = dsMaster.Tables(0).Rows(inc - 1)(1)
            txtBC.Text = dsMaster.Tables(0).Rows(inc - 1)(2)
            txtSubject.Text = dsMaster.Tables(0).Rows(inc - 1)(4)
            txtDat.Text = Format(dsMaster.Tables(0).Rows(inc - 1)(5), "dd-MM-yyyy HH:mm:ss")
            txtMail.Text = dsMaster.Tables(0).Rows(inc - 1)(6)
            txtFBMSG.Text = dsMaster.Tables(0).Rows(inc - 1)(7)
            If Not IsDBNull(dsMaster.Tables(0).Rows(inc - 1)(8)) Then
                txtMob.Text = dsMaster.Tables(0).Rows(inc - 1)(8)
            Else
                txtMob.Text = "Not Available"
            End If

            If Not IsDBNull(dsMaster.Tables(0).Rows(inc - 1)(9)) Then
                txtActMsg.Text = dsMaster.Tables(0).Rows(inc - 1)(9)
                txtActBy.Text = dsMaster.Tables(0).Rows(inc - 1)(10)
            Else
                txtActMsg.Focus()
                txtActBy.Text = Mainfrm.txtLogby.Text
            End If

            txtfbid.Text = dsMaster.Tables(0).Rows(inc - 1)(11)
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

    Private Sub StudentFBNAO_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Change_Resolution is given the form and True before the controls are filled.
        Change_Resolution(Me, True)
        Dim x As Integer
        ' CentreCodes is called before the loop so that arr holds the centre codes added to the
        ' combo box, from index 0 to its upper bound.
        CentreCodes()
        For x = 0 To UBound(arr)
            cmbCC.Items.Add(arr(x))
        Next
        ' The author defaults to the logged-in name on Mainfrm until a loaded record supplies its
        ' own.
        txtActBy.Text = Mainfrm.txtLogby.Text
        ' Shown from the form's opening; each Submit takes its own time.
        txtActOn.Text = Format(Now(), "dd-MM-yyyy HH:mm:ss")
        txtActOn.Enabled = False
        ' The record panels stay hidden until a search returns at least one row.
        Panel1.Visible = False
        Panel2.Visible = False
        GB2.Visible = False
    End Sub

    Private Sub cmdMail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMail.Click
        ' Opens the StudentFBNAOMail form; nothing from the current record is passed to it here.
        StudentFBNAOMail.Show()
    End Sub

    Private Sub cmdSub_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSub.Click
        ' Both texts are converted to dates before the empty check below runs. The action
        ' time is the time of this submit.
        txtActOn.Text = Format(Now(), "dd-MM-yyyy HH:mm:ss")
        ' dt1 round-trips the text just formatted, so it holds the current time to the second.
        Dim dt1 As Date = Date.ParseExact(txtActOn.Text, "dd-MM-yyyy HH:mm:ss", Globalization.CultureInfo.InvariantCulture)
        ' ParseExact throws a FormatException if txtDat does not hold exactly the dd-MM-yyyy
        ' HH:mm:ss form that the navigation handlers write.
        Dim dt2 As Date = Date.ParseExact(txtDat.Text, "dd-MM-yyyy HH:mm:ss", Globalization.CultureInfo.InvariantCulture)
        ' txtActOn has just been filled, so in practice this checks that both the author and the
        ' message are non-empty; And evaluates all three comparisons.
        If txtActOn.Text <> "" And txtActBy.Text <> "" And txtActMsg.Text <> "" Then
            ' The row is matched on the fbid of the loaded record, so edits to the name, subject
            ' or centre boxes do not change which row is updated.
            ss = "Update SFeedBack set actionOn='" & Format(dt1, "yyyy-MM-dd HH:mm:ss") & "', actionBy='" & Replace(txtActBy.Text, "'", "''") & "',actionMsg='" & Replace(txtActMsg.Text, "'", "''") & "' Where fbid='" & Replace(txtfbid.Text, "'", "''") & "'"
            ' The time is stored in yyyy-MM-dd HH:mm:ss form, and the author and message have
            ' their quotes doubled. dsMaster is not reloaded, so moving away and back shows the
            ' old action message until Proceed is pressed again.
            mastersql3(ss, "SFeedback")
            ' This message appears once mastersql3 returns; the number of rows updated is not
            ' checked here.
            MsgBox("Action has successfully been taken.")
        Else
            MsgBox("Please check your Action taken Date/ActionBy/Action Message.")
        End If
    End Sub

    Private Sub StudentFBNAO_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        ' Painting of the form's background is handed to formback with this form and the paint
        ' arguments.
        Call formback(Me, e)
    End Sub
End Class
