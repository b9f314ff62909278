' Builds and sends a reply email to a student's feedback. On load it reads the feedback fields
' from the StudentFeedBack form and pulls earlier thread rows for that feedback id and student
' number. It builds them twice: as plain text for the on-screen preview and as HTML-encoded text
' in RepMsg1 for the mail. Keystrokes in the reply box are echoed into the preview. Sending looks
' up the logged-in staff member, inserts the reply as a new thread row, then mails the HTML body
' through SendEMail, so Load must run first to set fbid, eno, MailID and RepMsg1.
Imports System
Imports System.Data
Imports System.Data.Sql
Imports System.Data.SqlClient
Public Class StudentFBMail
    Dim bodymsg, msg As String
    Dim stmsg As String
    Dim st, st1 As String
    Dim eno, ename As String
    Dim Design As String
    Dim MailID As String
    Dim fbid As Long
    Dim thdat As Date
    Dim i As Integer
    Dim thMsg, thFr As String
    Dim FRep, SRep As String
    Dim RepBy As String
    ''' <summary>
    ''' Plain-text and HTML versions of the earlier thread, built once in Load; RepMsg1 is reused
    ''' when the mail is composed in cmdMail_Click.
    ''' </summary>
    Dim RepMsg, RepMsg1 As String
    Dim CurRep As String
    Dim ds As DataSet
    Dim da As SqlDataAdapter
    Dim con As SqlConnection

    Dim ds1 As DataSet
    Dim da1 As SqlDataAdapter
    Dim con1 As SqlConnection


    ''' <summary>
    ''' conn is used for the fbthread table and conn1 for the staffdetails table.
    ''' </summary>
    Dim conn As String = CN1
    Dim conn1 As String = CN2
    Private Sub StudentFBMail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call Change_Resolution(Me, True)
        ' The preview starts with the greeting, date and original feedback copied from the
        ' StudentFeedBack form; thread entries are appended after the loop.
        bodymsg = "Dear Mr/Ms " & StudentFeedBack.txtName.Text & vbCrLf & " You wrote a Feedback on " & StudentFeedBack.txtDat.Text & " on SOLRENOR's Student Domain as " & vbCrLf & Trim(StudentFeedBack.txtFBMSG.Text)
        ' Stays disabled until the reply box gets focus while still holding its placeholder text.
        cmdMail.Enabled = False

        ' CLng throws if txtfbid does not hold a number, so the form cannot load without a valid
        ' feedback id.
        fbid = CLng(StudentFeedBack.txtfbid.Text)
        eno = StudentFeedBack.txtENo.Text
        MailID = StudentFeedBack.txtMail.Text

        st = "Select thread_date,ThreadMessage,ThreadFrom,ReplyBy,Designation from fbthread where fbid=@fbid and eno=@eno"
        con = New SqlConnection
        con.ConnectionString = conn
        ds = New DataSet
        da = New SqlDataAdapter(st, con)
        da.SelectCommand.Parameters.AddWithValue("@fbid", CStr(fbid))
        da.SelectCommand.Parameters.AddWithValue("@eno", If(eno, ""))
        ' The connection is opened before the Try, and Finally closes it even when Fill fails.
        con.Open()
        Try
            da.Fill(ds, "fbthread")
        Finally
            con.Close()
        End Try
        ' The query has no ORDER BY, so entries appear in whatever order the server returns them.
        If ds.Tables(0).Rows.Count > 0 Then
            For i = 0 To ds.Tables(0).Rows.Count - 1
                thdat = Format(ds.Tables(0).Rows(i).Item(0), "dd-MMM-yyyy HH:mm:ss")
                ' DBNull columns become empty strings so the concatenations below do not fail.
                If Not IsDBNull(ds.Tables(0).Rows(i).Item(1)) Then thMsg = ds.Tables(0).Rows(i).Item(1) Else thMsg = ""
                If Not IsDBNull(ds.Tables(0).Rows(i).Item(2)) Then thFr = ds.Tables(0).Rows(i).Item(2) Else thFr = ""
                If Not IsDBNull(ds.Tables(0).Rows(i).Item(3)) Then RepBy = ds.Tables(0).Rows(i).Item(3) Else RepBy = ""
                If Not IsDBNull(ds.Tables(0).Rows(i).Item(4)) Then Design = ds.Tables(0).Rows(i).Item(4) Else Design = ""

                ' A ThreadFrom of "F" marks a staff reply, which is what cmdMail_Click writes; any
                ' other value is shown as student feedback.
                If thFr = "F" Then
                    ' With exactly one row, the text gets an extra leading line break and the HTML
                    ' a double <br>. With two rows, each entry is preceded by a single break.
                    If ds.Tables(0).Rows.Count = 1 Then
                        RepMsg = vbCrLf & RepMsg & vbCrLf & " SOLRENOR Replied by " & RepBy & " On " & thdat & ",Designation:" & Design & vbCrLf & thMsg
                        ' Database text is passed through HtmlEncode so stored names or messages
                        ' cannot add markup; the date is inserted as is.
                        RepMsg1 = RepMsg1 & "<br><br> SOLRENOR Replied by " & System.Net.WebUtility.HtmlEncode(RepBy) & " On " & thdat & ",&nbsp;&nbsp;Designation:" & System.Net.WebUtility.HtmlEncode(Design) & "<br>" & System.Net.WebUtility.HtmlEncode(thMsg)
                    Else
                        RepMsg = RepMsg & vbCrLf & " SOLRENOR Replied by " & RepBy & " On " & thdat & ",Designation:" & Design & vbCrLf & thMsg
                        RepMsg1 = RepMsg1 & "<br> SOLRENOR Replied by " & System.Net.WebUtility.HtmlEncode(RepBy) & " On " & thdat & ",&nbsp;&nbsp;Designation:" & System.Net.WebUtility.HtmlEncode(Design) & "<br>" & System.Net.WebUtility.HtmlEncode(thMsg)
                    End If

                Else

                    If ds.Tables(0).Rows.Count = 1 Then
                        RepMsg = vbCrLf & RepMsg & vbCrLf & " SFeedBack On " & thdat & vbCrLf & thMsg
                        RepMsg1 = RepMsg1 & "<br><br> SFeedBack On " & thdat & "<br>" & System.Net.WebUtility.HtmlEncode(thMsg)
                    Else
                        RepMsg = RepMsg & vbCrLf & " SFeedBack On " & thdat & vbCrLf & thMsg
                        RepMsg1 = RepMsg1 & "<br> SFeedBack On " & thdat & "<br>" & System.Net.WebUtility.HtmlEncode(thMsg)
                    End If

                End If
            Next

        End If

        bodymsg = bodymsg & RepMsg

        ' Stamps the logged-in user code and the current time. It appears only in the preview, not
        ' in the sent mail.
        CurRep = "Current Reply by " & Mainfrm.txtLogby.Text & ", On " & Format(Now(), "dd-MMM-yyyy HH:mm:ss")


        ' KeyPress appends typed characters after this trailing line break.
        txtFBMsg1.Text = bodymsg & vbCrLf & CurRep & vbCrLf
    End Sub
    Private Sub txtRepMsg_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRepMsg.GotFocus
        ' The placeholder is cleared only on first focus, and that is what enables sending.
        If txtRepMsg.Text = "Please enter your Mail body here" Then
            txtRepMsg.Text = ""
            cmdMail.Enabled = True
        End If
    End Sub
    Private Sub txtRepMsg_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRepMsg.KeyPress
        ' Enter and Backspace are not echoed; every other character is appended to the preview.
        If Not e.KeyChar = Chr(Keys.Enter) And Not e.KeyChar = Chr(Keys.Back) Then
            txtFBMsg1.Text = txtFBMsg1.Text & e.KeyChar
        End If
        If e.KeyChar = Chr(Keys.Back) Then
            ' Backspace always trims the last preview character, whatever the caret position in
            ' the reply box; for example, "...abc" becomes "...ab".
            txtFBMsg1.Text = Mid(txtFBMsg1.Text, 1, txtFBMsg1.Text.Length - 1)
        End If
    End Sub
    Private Sub cmdMail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMail.Click
        ' Both an empty box and the untouched placeholder are rejected.
        If txtRepMsg.Text <> "" And txtRepMsg.Text <> "Please enter your Mail body here" Then
            If MailID <> "" Then

                st1 = "select EName,Cdesig from staffdetails where ecode=@ecode"
                con1 = New SqlConnection
                con1.ConnectionString = conn1
                ds1 = New DataSet
                da1 = New SqlDataAdapter(st1, con1)
                da1.SelectCommand.Parameters.AddWithValue("@ecode", If(Mainfrm.txtLogby.Text, ""))
                da1.Fill(ds1, "StaffDetails")
                ' If no staff row matches, ename and Design keep their earlier values, so Design
                ' may still hold the last value read in Load.
                If ds1.Tables(0).Rows.Count > 0 Then
                    ename = ds1.Tables(0).Rows(0).Item(0)
                    Design = ds1.Tables(0).Rows(0).Item(1)
                End If

                thMsg = txtRepMsg.Text
                ' "F" tags this row as a staff reply, matching the test in Load.
                thFr = "F"
                st = "Insert Into fbthread(thread_date,eno,FBID,ThreadMessage,ThreadFrom,ReplyBy,Designation) Values (@thread_date,@eno,@fbid,@msg,@from ,@replyby,@design)"
                con = New SqlConnection
                con.ConnectionString = conn
                ds = New DataSet
                da = New SqlDataAdapter(st, con)
                da.SelectCommand.Parameters.AddWithValue("@thread_date", Format(Now(), "dd-MMM-yyyy HH:mm:ss"))
                da.SelectCommand.Parameters.AddWithValue("@eno", If(eno, ""))
                da.SelectCommand.Parameters.AddWithValue("@fbid", CStr(fbid))
                da.SelectCommand.Parameters.AddWithValue("@msg", If(thMsg, ""))
                da.SelectCommand.Parameters.AddWithValue("@from", thFr)
                da.SelectCommand.Parameters.AddWithValue("@replyby", If(ename, ""))
                da.SelectCommand.Parameters.AddWithValue("@design", If(Design, ""))
                ' Fill runs the INSERT through the adapter's select command; no result set comes
                ' back, so ds stays empty.
                da.Fill(ds, "fbthread")
                ' The HTML body holds the greeting, original feedback, earlier thread from
                ' RepMsg1, the new reply and a signature, with all user text encoded.
                msg = "<html><body><p style='color: Green; font-size:12px;align:center'><b> Dear Mr/Ms " & System.Net.WebUtility.HtmlEncode(StudentFeedBack.txtName.Text) & "</b></p><br> <font face='verdana'> You wrote a Feedback on " & System.Net.WebUtility.HtmlEncode(StudentFeedBack.txtDat.Text) & " on SOLRENOR's Student Domain as <br>" & System.Net.WebUtility.HtmlEncode(StudentFeedBack.txtFBMSG.Text) & " <br><br> Further Communication: <br><br>" & RepMsg1 & " <br> " & System.Net.WebUtility.HtmlEncode(txtRepMsg.Text) & " </font>. <br><br><b> <font face='verdana' color='DarkBlue'> By <br>" & System.Net.WebUtility.HtmlEncode(ename) & "&nbsp;&nbsp;  (" & System.Net.WebUtility.HtmlEncode(Design) & ") <br> SOLRENOR Ltd. </font> </b> <br><br><font color='red'>Note:</font> If you want to update your Feedback again, login to  <a href='http://www.solrenor.com/StudentDomain'>student domain</a> </body></html>"

                ' Exceptions from SendEMail are not caught here, so the success message below
                ' shows only after Send returns.
                SendEMail("donotreply@solrenor.com", My.Settings.SmtpServer, MailID, "Online FeedBack - " & Now(), msg)
                MsgBox("EMail has successfully been sent.")
            Else
                MsgBox("Sorry,EMail ID can't be empty. Unable to send Mail.")
            End If
        Else
            MsgBox("Please enter your mail body")
            txtRepMsg.Focus()
        End If

    End Sub
    Public Sub SendEMail(ByVal SenderEmailId As String, ByVal SMTPServer As String, ByVal ToAddress As String, ByVal Subject As String, ByVal Message As String)
        Dim MyMailMessage As System.Net.Mail.MailMessage
        ' The constructor parses both addresses and throws FormatException on a malformed
        ' ToAddress.
        MyMailMessage = New System.Net.Mail.MailMessage(SenderEmailId, ToAddress)

        Dim smtp As System.Net.Mail.SmtpClient
        smtp = New System.Net.Mail.SmtpClient(SMTPServer)
        Try

        MyMailMessage.IsBodyHtml = True 'Set this to ' True' if you are sending an 'HTML' message
        MyMailMessage.Subject = Subject
        MyMailMessage.Body = Message
        smtp.Host = SMTPServer
        ' The port comes from application settings; the host repeats the value given to the
        ' constructor.
        smtp.Port = My.Settings.SmtpPort
        Dim nwl As New System.Net.NetworkCredential("SMTP_USERNAME", "SMTP_PASSWORD")
        smtp.Credentials = nwl
        smtp.Send(MyMailMessage)
        Finally
            ' Finally disposes the client and the message whether or not Send succeeded.
            smtp.Dispose()
            MyMailMessage.Dispose()
        End Try

    End Sub
    Private Sub txtRepMsg_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRepMsg.LostFocus
        ' Restores the placeholder when the box is left empty; cmdMail_Click still refuses to send
        ' it.
        If txtRepMsg.Text = "" Then txtRepMsg.Text = "Please enter your Mail body here"
    End Sub
    Private Sub StudentFBMail_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        Call formback(Me, e)
    End Sub
End Class
