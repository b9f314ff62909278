' Lets staff find upcoming registrations in the webconference table, show them one at a time,
' confirm or decline each, edit its details, and reply to the parent by Outlook mail.
' cmdSearch_Click loads the matches into the shared ds, shows row 0, sums the confirmed seats for
' that row's session and builds the reply text in txtMsg. It also sets tmp to 1, which
' cmdConfirm_Click later reads to choose how to recount seats. cmdEdit_Click, cmdConfirm_Click and
' cmdEditSched_Click all act on the reference number shown in txtRN, and cmdReply_Click sends the
' txtMsg text built by the search.
Partial Public Class MeetingFollowup
    Inherits System.Windows.Forms.Form

    Private Sub cmdSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSearch.Click
        ' An empty keyword is refused, because '%' + '' + '%' would match every upcoming row.
        If txtSearch.Text <> "" Then
            Dim stt1 As String
            txtMob.BackColor = Color.Cyan
            ' Only upcoming sessions (dateconf not before today) are listed, and the keyword is
            ' matched as a substring of any listed column. The keyword goes in as a parameter
            ' rather than being joined into the text.
            stt1 = "select nameofstudent,class,nameofschool,schooladdress,fathername,mailingadd1,city,pin,state1,mobile,contactno,email,dateconf,TimeConf,TypeConf,Seats,refno,confirm from webconference where (dateconf>=cast(getdate() as date)) AND(nameofstudent LIKE '%' + @s + '%' OR Class LIKE '%' + @s + '%' OR Nameofschool LIKE '%' + @s + '%' OR SchoolAddress LIKE  '%' + @s + '%' OR FatherName LIKE  '%' + @s + '%' OR City LIKE  '%' + @s + '%' OR PIN LIKE  '%' + @s + '%' OR State1 LIKE  '%' + @s + '%' OR Mobile LIKE  '%' + @s + '%' OR ContactNo LIKE  '%' + @s + '%' OR Email LIKE  '%' + @s + '%' OR TimeConf LIKE '%' + @s + '%' OR TypeConf LIKE '%' + @s + '%' OR RefNo LIKE '%' + @s + '%') order by mobile desc"
            ' The connection stays open through both queries and is closed at the end of this
            ' handler, whichever branch runs.
            cnn4 = New SqlClient.SqlConnection
            cnn4.ConnectionString = CN3
            cnn4.Open()
            ds = New DataSet
            da = New SqlClient.SqlDataAdapter(stt1, cnn4)
            da.SelectCommand.Parameters.AddWithValue("@s", txtSearch.Text)
            da.Fill(ds, "webconference")
            ' n and txtMoveCnt hold the match count; for example, three rows with "Sharma" in any
            ' listed column give 3.
            n = ds.Tables(0).Rows.Count
            txtMoveCnt.Text = n
            If ds.Tables(0).Rows.Count > 0 Then
                GB2.Visible = True
                GB3.Visible = True
                cmdEditSched.Enabled = True
                cmdEdit.Enabled = True
                cmdConfirm.Enabled = True
                cmdEditSched.Enabled = True
                ' inc starts at 0, matching row 0, which is the row shown below.
                inc = 0
                Disab()
                ' tmp = 1 records that the view came from a keyword search, so cmdConfirm_Click
                ' recounts seats with the keyword rather than the combo boxes. tot is cleared
                ' before it sums the seats again.
                tmp = 1
                tot = 0
                If tmp = 1 Then
                    ' Columns are read by position, so the order here must match the select list
                    ' above: 0 is nameofstudent and 17 is confirm.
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
                    ' Seats and Confirm may be NULL, so each is tested before assignment. A NULL
                    ' confirm shows as the text "Null", the same word cmdConfirm_Click stores for
                    ' an undecided booking.
                    If Not IsDBNull(ds.Tables(0).Rows(0).Item(15)) Then
                        txtSeat.Text = ds.Tables(0).Rows(0).Item(15)
                    Else
                        txtSeat.Text = ""
                    End If

                    ' ToString turns a NULL refno into an empty string, which the other handlers
                    ' then treat as "no reference number".
                    txtRN.Text = ds.Tables(0).Rows(0).Item(16).ToString()

                    If Not IsDBNull(ds.Tables(0).Rows(0).Item(17)) Then
                        txtConfirm.Text = ds.Tables(0).Rows(0).Item(17)
                    Else
                        txtConfirm.Text = "Null"
                    End If
                    ' Both "Yes" and "Y" count as confirmed. ToString on a NULL gives "", so that
                    ' case takes the Else branch and disables Reply.
                    If ds.Tables(0).Rows(0).Item(17).ToString = "Yes" Or ds.Tables(0).Rows(0).Item(17).ToString = "Y" Then
                        txtConfirm.BackColor = Color.Cyan
                        cmdReply.Enabled = True
                    Else
                        txtConfirm.BackColor = Color.White
                        cmdReply.Enabled = False
                    End If
                    dat = txtMD.Text
                    Dim stt As String
                    ' Counts the seats already confirmed for the same date, time and type as the
                    ' shown booking, which gives the occupancy of that session.
                    stt = "select seats from webconference where (Confirm='Yes' OR Confirm='Y') AND DateConf=@d and TimeConf=@mt And TypeConf=@type"
                    ds1 = New DataSet
                    da1 = New SqlClient.SqlDataAdapter(stt, cnn4)
                    ' The date goes in as yyyy-MM-dd text, so the comparison with DateConf does
                    ' not depend on the PC's regional date format.
                    da1.SelectCommand.Parameters.AddWithValue("@d", Format(dat, "yyyy-MM-dd"))
                    da1.SelectCommand.Parameters.AddWithValue("@mt", txtMT.Text)
                    da1.SelectCommand.Parameters.AddWithValue("@type", txtType.Text)
                    da1.Fill(ds1, "webconference")
                    For i = 0 To ds1.Tables(0).Rows.Count - 1
                        ' NULL seats are skipped, and Val reads any other value as a number. For
                        ' example, confirmed rows with 2, NULL and 3 seats give tot = 5.
                        If Not IsDBNull(ds1.Tables(0).Rows(i).Item(0)) Then tot = tot + Val(ds1.Tables(0).Rows(i).Item(0))
                    Next
                    lblNo.Visible = True
                    lblCnt.Visible = True
                    lblCnt.Text = tot
                    ' Navigation starts at the first record, so First and Previous are off and
                    ' Next and Last are on, even when there is only one match.
                    cmdFirst.Enabled = False
                    cmdNext.Enabled = True
                    cmdPrevious.Enabled = False
                    cmdLast.Enabled = True
                    cmdConfirm.Enabled = True
                End If
            Else
                ' With no match every field is cleared, so the edit, confirm and reply handlers
                ' see an empty txtRN.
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
                MsgBox("No registration is found for your Search parameter")
            End If
            cnn4.Close()
            ' The reply text is built from the date, reference number and seats currently on
            ' screen. It is rebuilt even after a failed search, in which case those parts are
            ' blank.
            txtMsg.Text = vbCrLf & vbCrLf & "        Thank you for registering for specialised PERSONAL PTM on " & txtMD.Text & " at The Auditorium - Example Towers, 12 Sample Lane, Main Road (Opp City Park - Side Gate) Springfield - 100001. Your Registration Number is " & txtRN.Text & " and you have registered for " & txtSeat.Text & " seats. You are requested to occupy your seats atleast 10 mins before the commencement of your session. We look forward to a prolific interactive session with you."
            txtMsg.Text = txtMsg.Text & vbCrLf & vbCrLf & "Thanking you," & vbCrLf & vbCrLf & "SOLRENOR Team."
        Else
            MsgBox("Please enter a search keyword")
            txtSearch.Focus()
        End If

    End Sub

    Private Sub cmdConfirm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdConfirm.Click
        ' Every update below keys on RefNo, so nothing is written without a reference number.
        If txtRN.Text <> "" Then
            ' The two check boxes form one three-way choice: Yes, No, or neither, which stores the
            ' literal text 'Null'. Ticking both is rejected before any SQL runs.
            If chkYes.Checked = True And chkNo.Checked = True Then
                MsgBox("Plase select only one (Yes/No)")
                Exit Sub
            ElseIf chkYes.Checked = True And chkNo.Checked = False Then
                st = "Update webconference set Confirm='Yes',Remarks=@rem where RefNo=@rn"
                Confirm = "Yes"
            ElseIf chkYes.Checked = False And chkNo.Checked = True Then
                st = "Update webconference set Confirm='No',Remarks=@rem where RefNo=@rn"
                Confirm = "No"
            ElseIf chkYes.Checked = False And chkNo.Checked = False Then
                st = "Update webconference set Confirm='Null',Remarks=@rem where RefNo=@rn"
                Confirm = "Null"
            End If
            con = New SqlClient.SqlConnection
            con.ConnectionString = CN3
            ds = New DataSet
            ' The UPDATE runs through the adapter's Fill. The adapter opens and closes con by
            ' itself, and no table comes back.
            da = New SqlClient.SqlDataAdapter(st, con)
            da.SelectCommand.Parameters.AddWithValue("@rem", txtRem.Text)
            da.SelectCommand.Parameters.AddWithValue("@rn", txtRN.Text)
            da.Fill(ds, "webconference")
            ' After a success the remarks are cleared and the ticked box is unticked, so the next
            ' record starts from a blank choice.
            If Confirm = "Yes" Then
                MsgBox("The Reference No: " & txtRN.Text & " has been Confirmed.")
                txtRem.Text = ""
                chkYes.Checked = False
            End If
            If Confirm = "No" Then
                MsgBox("The Reference No: " & txtRN.Text & " has NOT been Confirmed.")
                txtRem.Text = ""
                chkNo.Checked = False
            End If
            If Confirm = "Null" Then
                MsgBox("The Reference No: " & txtRN.Text & " is neither confirmed nor cancelled.")
                txtRem.Text = ""
            End If
        Else
            MsgBox("Reference Number Can't be empty.")
        End If
        ' The seat count is refreshed whether or not an update ran. After a search (tmp = 1) it
        ' sums confirmed seats over all upcoming rows that match the keyword.
        If tmp = 1 Then
            tot = 0
            stt11 = "select seats from webconference where (dateconf>=cast(getdate() as date)) AND (Confirm='Yes' OR Confirm='Y') AND (nameofstudent LIKE '%' + @s + '%' OR Class LIKE '%' + @s + '%' OR Nameofschool LIKE '%' + @s + '%' OR SchoolAddress LIKE  '%' + @s + '%' OR FatherName LIKE  '%' + @s + '%' OR City LIKE  '%' + @s + '%' OR PIN LIKE  '%' + @s + '%' OR State1 LIKE  '%' + @s + '%' OR Mobile LIKE  '%' + @s + '%' OR ContactNo LIKE  '%' + @s + '%' OR Email LIKE  '%' + @s + '%' OR DateConf LIKE '%' + @d + '%' OR TimeConf LIKE '%' + @s + '%' OR TypeConf LIKE '%' + @s + '%' OR RefNo LIKE '%' + @s + '%')"
            ds1 = New DataSet
            da1 = New SqlClient.SqlDataAdapter(stt11, con)
            da1.SelectCommand.Parameters.AddWithValue("@s", txtSearch.Text)
            ' The @d parameter is filled by formatting the raw search keyword as a date and is
            ' matched against DateConf with LIKE, while every other column uses @s.
            da1.SelectCommand.Parameters.AddWithValue("@d", Format(txtSearch.Text, "yyyy-MM-dd"))
            da1.Fill(ds1, "webconference")
            For j = 0 To ds1.Tables(0).Rows.Count - 1
                If Not IsDBNull(ds1.Tables(0).Rows(j).Item(0)) Then tot = tot + Val(ds1.Tables(0).Rows(j).Item(0))
            Next
            lblNo.Visible = True
            lblCnt.Visible = True
            lblCnt.Text = tot
        Else
            ' Without a search, the count instead covers the session chosen in cmbMD, cmbMT and
            ' cmbType, limited to rows that have a non-empty RefNo.
            cnt = 0
            dat = cmbMD.Text
            stt = "select seats from webconference where (Confirm='Yes' OR Confirm='Y') AND DateConf=@d and TimeConf=@mt and TypeConf = @type and RefNo<>''"
            ds2 = New DataSet
            da2 = New SqlClient.SqlDataAdapter(stt, con)
            da2.SelectCommand.Parameters.AddWithValue("@d", Format(dat, "yyyy-MM-dd"))
            da2.SelectCommand.Parameters.AddWithValue("@mt", cmbMT.Text)
            da2.SelectCommand.Parameters.AddWithValue("@type", cmbType.Text)
            da2.Fill(ds2, "webconference")
            For j = 0 To ds2.Tables(0).Rows.Count - 1
                If Not IsDBNull(ds2.Tables(0).Rows(j).Item(0)) Then cnt = cnt + Val(ds2.Tables(0).Rows(j).Item(0))
            Next
            lblNo.Visible = True
            lblCnt.Visible = True
            lblCnt.Text = cnt
        End If
    End Sub
    ''' <summary>
    ''' Shows a separate message box for each empty field, in form order. It only reports the gaps
    ''' and changes no data.
    ''' </summary>
    Private Sub CheckField()
        If txtName.Text = "" Then MsgBox("Student Name Can't be empty")
        If txtCls.Text = "" Then MsgBox("Class can't be empty")
        If txtSch.Text = "" Then MsgBox("School Name Can't be empty")
        If txtSA.Text = "" Then MsgBox("School Address can't be empty")
        If txtFN.Text = "" Then MsgBox("Father name can't be empty")
        If txtMA.Text = "" Then MsgBox("Mailing Address can't be empty")
        If txtCity.Text = "" Then MsgBox("City can't be empty")
        If txtPIN.Text = "" Then MsgBox("PIN Code can't be empty")
        If txtState.Text = "" Then MsgBox("State can't be empty")
        If txtSA.Text = "" Then MsgBox("School Address can't be empty")
        If txtMob.Text = "" Then MsgBox("Mobile No can't be empty")
        If txtCN.Text = "" Then MsgBox("Contact No can't be empty")
        If txtEMail.Text = "" Then MsgBox("EMail can't be empty")
        If txtMD.Text = "" Then MsgBox("Meeting Date can't be empty")
        If txtMT.Text = "" Then MsgBox("Meeting Time can't be empty")
        If txtType.Text = "" Then MsgBox("Meeting Type can't be empty")
        If txtSeat.Text = "" Then MsgBox("Seat can't be empty")
    End Sub

    Private Sub cmdEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEdit.Click
        ' The button caption doubles as the mode. "Edit" unlocks the fields and switches the
        ' caption to "Save", and "Save" writes the record.
        If cmdEdit.Text = "Edit" Then
            Enab()
            cmdEdit.Text = "Save"
        ElseIf cmdEdit.Text = "Save" Then
            ' All sixteen fields must be non-empty before the update. Otherwise CheckField lists
            ' the ones that are missing.
            If txtName.Text <> "" And txtCls.Text <> "" And txtSch.Text <> "" And txtSA.Text <> "" And txtFN.Text <> "" And txtMA.Text <> "" And txtCity.Text <> "" And txtPIN.Text <> "" And txtState.Text <> "" And txtMob.Text <> "" And txtCN.Text <> "" And txtEMail.Text <> "" And txtMD.Text <> "" And txtMT.Text <> "" And txtType.Text <> "" And txtSeat.Text <> "" Then
                con = New SqlClient.SqlConnection
                con.ConnectionString = CN3
                dat = txtMD.Text
                Dim s As String
                ' Every displayed column is overwritten for the row whose refno matches txtRN.
                ' RefNo is only the key and is never changed.
                s = "Update webconference set nameofstudent=@name,class=@cls,nameofschool=@sch,schooladdress=@sa,fathername=@fn,mailingadd1=@ma,city=@city,pin=@pin,state1=@state,mobile=@mob,contactno=@cn,email=@email,dateconf=@d,TimeConf=@mt,TypeConf=@type,Seats=@seat from webconference where refno=@rn"
                ds = New DataSet
                da = New SqlClient.SqlDataAdapter(s, con)
                With da.SelectCommand.Parameters
                    .AddWithValue("@name", txtName.Text)
                    .AddWithValue("@cls", txtCls.Text)
                    .AddWithValue("@sch", txtSch.Text)
                    .AddWithValue("@sa", txtSA.Text)
                    .AddWithValue("@fn", txtFN.Text)
                    .AddWithValue("@ma", txtMA.Text)
                    .AddWithValue("@city", txtCity.Text)
                    .AddWithValue("@pin", txtPIN.Text)
                    .AddWithValue("@state", txtState.Text)
                    .AddWithValue("@mob", txtMob.Text)
                    .AddWithValue("@cn", txtCN.Text)
                    .AddWithValue("@email", txtEMail.Text)
                    ' The meeting date is sent as yyyy-MM-dd text, the same way the searches pass
                    ' it.
                    .AddWithValue("@d", Format(dat, "yyyy-MM-dd"))
                    .AddWithValue("@mt", txtMT.Text)
                    .AddWithValue("@type", txtType.Text)
                    .AddWithValue("@seat", txtSeat.Text)
                    .AddWithValue("@rn", txtRN.Text)
                End With
                da.Fill(ds, "webconference")
                MsgBox("The RefNo:" & txtRN.Text & " has Successfully been Updated.")
            Else
                CheckField()
            End If
        End If

    End Sub

    ''' <summary>
    ''' The schedule editor opens only when a record with a reference number is on screen.
    ''' </summary>
    Private Sub cmdEditSched_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEditSched.Click
        If txtRN.Text <> "" Then
            MeetingFollowEditSched.Show()
        Else
            MsgBox("Sorry, the Reference No can't be empty or null")
            Exit Sub
        End If

    End Sub

    Private Sub cmdReply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReply.Click
        Dim str1 As String
        Dim myOutlook As Microsoft.Office.Interop.Outlook.Application
        Dim myMailMessage As Microsoft.Office.Interop.Outlook.MailItem

        'instantiate a new instance of Outlook
        myOutlook = CreateObject("Outlook.Application")

        'instantiate the mail item
        myMailMessage = myOutlook.CreateItem(Microsoft.Office.Interop.Outlook.OlItemType.olMailItem)

        str1 = "Dear Parent,"

        'fill up the message with text and properties
        With myMailMessage
            ' Display opens the draft right away, and the properties set after it fill in the open
            ' window. The mail is left for the user to send.
            .Display()
            .AlternateRecipientAllowed = True
            .OriginatorDeliveryReportRequested = True
            .To = txtEMail.Text
            .Subject = "PTM Meeting Schedule - Intimation"
            ' The body starts with the current date and time, then the greeting, then the txtMsg
            ' text built by the last search.
            .Body = "Date : " & Now & vbCrLf & vbCrLf & str1 & txtMsg.Text
        End With
    End Sub
End Class
