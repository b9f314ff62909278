Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports System.IO
Imports System.Net
''' <summary>
''' Builds seating-plan SMS texts for the candidates at one test centre on one test date, previews
''' them one at a time, and sends them through an HTTP SMS gateway while debiting a per-centre
''' credit ledger. On load the date list and credit balance are filled. Leaving the date box fills
''' three combo boxes in the same order, so one index links a centre name to its code and control
''' centre. Button8 must run first: it loads registrations and the test type, and later handlers
''' read them back from dsMaster2 and dsMaster. The navigation buttons and tgo move the shared recno
''' cursor and call sendmsg, while Button7 sends to every row.
''' </summary>
Public Class sendsched
    Dim msg, testcen As String
    ''' <summary>
    ''' Zero-based index of the registration row being previewed; shared by the navigation buttons,
    ''' tgo and sendmsg, and overwritten by Button7's loop.
    ''' </summary>
    Dim recno = 0
    Private Sub Panel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)

    End Sub

    Private Sub sendsched_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Change_Resolution(Me, True)
        ' The list starts at yesterday, so the previous day's schedule can still be picked;
        ' yyyy-MM-dd keeps the string comparison in date order.
        LoadTableServer("Select distinct testdate from schedules  where testdate>='" & DateAdd("d", -1, Today).ToString("yyyy-MM-dd") & "' order by testdate asc", "registration1", cmbtdate)
        ' The balance is the sum of every ledger row for the centre, so each message sent by
        ' Button7 lowers it through a -1 row.
        tcr.Text = AssignTableServer("Select sum(credits) from smscredits where centrecode='" & DEFAULTRCCODE & "'", "sma1")
    End Sub


    Private Sub cmbtest_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbtest.LostFocus
        If cmbtest.Text <> "" Then
            Try
                ' The three combos share one sort order, so the same index gives the matching code
                ' and control centre; typed text that matches no item makes the lookup throw, and
                ' the empty Catch leaves both boxes unchanged.
                cmbtc.Text = cmbtc.Items(cmbtest.SelectedIndex)
                cmbcc.Text = cmbcc.Items(cmbtest.SelectedIndex)
            Catch ex As Exception

            End Try
        End If
    End Sub

    Private Sub cmbtest_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbtest.SelectedIndexChanged

    End Sub

    Private Sub cmbtdate_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbtdate.LostFocus
        If cmbtdate.Text <> "" Then
            ' A "%" in the login's control-centre list lists every centre scheduled on the chosen
            ' date; otherwise the list itself becomes the WHERE clause.
            If InStr(LoginForm1.controlcentres, "%") > 0 Then
                LoadTableServer("Select shortname from testcentres  where testcentrecode in ( select testcentrecode from schedules where testdate ='" & Convert.ToDateTime(cmbtdate.Text).ToString("yyyy-MM-dd") & "') order by testcentrename asc", "testcentre1", cmbtest)
                LoadTableServer("Select  testcentrecode from testcentres where testcentrecode in ( select testcentrecode from schedules where testdate ='" & Convert.ToDateTime(cmbtdate.Text).ToString("yyyy-MM-dd") & "')  order by testcentrename asc", "testcentre2", cmbtc)
                LoadTableServer("Select  controlcentre from testcentres  where testcentrecode in ( select testcentrecode from schedules where testdate ='" & Convert.ToDateTime(cmbtdate.Text).ToString("yyyy-MM-dd") & "') order by testcentrename asc", "testcentre3", cmbcc)
            Else
                Dim cc As Object = LoginForm1.controlcentres
                cc = Replace(cc, "rc", "controlcentre")
                ' A non-blank PASSCENTRES replaces the login filter entirely; this branch does not
                ' restrict by test date.
                If Trim(m1.PASSCENTRES) <> "" Then
                    cc = Replace(m1.PASSCENTRES, "centres", "controlcentre")
                End If

                LoadTableServer("Select  shortname from testcentres where " & cc & " order by testcentrename asc", "testcentre1", cmbtest)
                LoadTableServer("Select  testcentrecode from testcentres where " & cc & " order by testcentrename asc", "testcentre2", cmbtc)
                LoadTableServer("Select  controlcentre from testcentres where " & cc & " order by testcentrename asc", "testcentre3", cmbcc)
            End If
        End If
    End Sub

    Private Sub cmbtdate_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbtdate.SelectedIndexChanged

    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        msg = ""
        ' Selects rows whose regno contains the centre code followed by the date as ddMMyy, and
        ' only those with a room and live=1; columns are 0 program code, 1 regno, 2 name, 3 room,
        ' 4 seat, 5 mobile.
        tempsql("select preference1,regno,candidatename,roomno,seatno,candidatemobile from registration where regno like '%" & Replace(cmbtc.Text, "'", "''") & Convert.ToDateTime(cmbtdate.Text).ToString("ddMMyy") & "%' and roomno is not null and live=1", "test3")
        If dsMaster2.Tables(0).Rows.Count > 0 Then
            ' The test type is looked up with the first row's program code only, and that one type
            ' heads every message built later.
            mastersql("Select typeoftest from schedules where programcode='" & dsMaster2.Tables(0).Rows(0)(0) & "' and testcentrecode='" & Replace(cmbtc.Text, "'", "''") & "' and testdate='" & Convert.ToDateTime(cmbtdate.Text).ToString("yyyy-MM-dd") & "'", "te1")
            If dsMaster.Tables(0).Rows.Count > 0 Then
                ' The preview uses recno, which is not reset here, so it shows whichever row the
                ' cursor last pointed at.
                msg = dsMaster.Tables(0).Rows(0)(0).ToString & " Seating Plan " & dsMaster2.Tables(0).Rows(recno)(1) & "-" & dsMaster2.Tables(0).Rows(recno)(2).ToString & "/Room No -" & dsMaster2.Tables(0).Rows(recno)(3).ToString & "/Seat No - " & dsMaster2.Tables(0).Rows(recno)(4).ToString & ". Make a note of this on the Hall Ticket"
                ' Caps the text at 159 characters; a 180-character text keeps characters 0 to 158.
                If msg.ToString.Length > 159 Then
                    msg = msg.ToString.Substring(0, 159)
                End If
                sample1.Text = msg
                ' Label3 is the one-based position and Label4 the total row count.
                Label3.Text = 1
                Label4.Text = dsMaster2.Tables(0).Rows.Count
            Else
                MsgBox("Schedule detail can not be retrieved.")
            End If
        Else
            MsgBox("Sorry no data available to send SMS.")
        End If

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Dim a1 As StreamReader
        Dim WebReq1 As HttpWebRequest
        Dim WebResp1 As HttpWebResponse = Nothing
        Dim line1, str, ii As Object
        ' Sending starts only if the whole batch fits the balance; 40 rows against a balance of 35
        ' sends nothing.
        If dsMaster2.Tables(0).Rows.Count <= Val(tcr.Text) Then
            For ii = 0 To dsMaster2.Tables(0).Rows.Count - 1
                ' recno follows the loop, so after sending, navigation starts from the last row.
                recno = ii
                ' The wording here differs slightly from the preview built in sendmsg and Button8.
                msg = dsMaster.Tables(0).Rows(0)(0).ToString & " Seating Plan " & dsMaster2.Tables(0).Rows(recno)(1) & "-" & dsMaster2.Tables(0).Rows(recno)(2).ToString & "/Room No -" & dsMaster2.Tables(0).Rows(recno)(3).ToString & "/Seat No - " & dsMaster2.Tables(0).Rows(recno)(4).ToString & ".Pl make a note of this on the Hall Ticket."
                If msg.ToString.Length > 159 Then
                    msg = msg.ToString.Substring(0, 159)
                End If
                sample1.Text = msg
                ' Val keeps only the leading numeric part, so a mobile value without leading
                ' digits becomes 0.
                tmob.Text = Val(dsMaster2.Tables(0).Rows(ii)(5).ToString)
                tname.Text = dsMaster2.Tables(0).Rows(ii)(2).ToString
                Label3.Text = ii + 1
                ' Both the number and the text are URL-escaped before they go into the query
                ' string.
                str = My.Settings.alertsPrioritySmsUrl & "/api/web2sms.php?username=YOUR_SMS_USERNAME&password=YOUR_SMS_PASSWORD&to=" & Uri.EscapeDataString(tmob.Text) & "&sender=SYNEVAN&message=" & Uri.EscapeDataString(msg)
                WebReq1 = DirectCast(WebRequest.Create(str), HttpWebRequest)
                WebResp1 = DirectCast(WebReq1.GetResponse(), HttpWebResponse)
                a1 = New StreamReader(WebResp1.GetResponseStream())
                ' The reply line is read but not examined, so the debit below follows every
                ' request that returns a response.
                line1 = a1.ReadLine()
                WebResp1.Close()
                Try
                    ' Each message writes a -1 credit row with the mobile number as remark; if the
                    ' insert fails, the loop stops, and earlier messages stay sent and debited.
                    clientsql("insert into smscredits(centrecode,credits,creditby,remark) values('" & DEFAULTRCCODE & "','-1','" & Replace(Form1.regby.Text, "'", "''") & "','" & Trim(tmob.Text) & "')", "isms")
                Catch ex As Exception
                    MsgBox(ex.Message)
                    Exit Sub
                End Try
                ' The balance is queried again after each debit, so the box tracks the ledger
                ' during the loop.
                tcr.Text = AssignTableServer("Select sum(credits) from smscredits where centrecode='" & DEFAULTRCCODE & "'", "sma1")
            Next
            MsgBox("Completed.")
        Else
            MsgBox("Please inform Ixretor to raise your credit limit.")
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        recno = 0
        sendmsg()
        Label3.Text = recno + 1
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        recno = dsMaster2.Tables(0).Rows.Count - 1
        sendmsg()
        Label3.Text = recno + 1
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' Clamped at the first row; Button5 clamps at the last the same way.
        If recno > 0 Then
            recno = recno - 1
        End If
        sendmsg()
        Label3.Text = recno + 1
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        If recno < dsMaster2.Tables(0).Rows.Count - 1 Then
            recno = recno + 1
        End If
        sendmsg()
        Label3.Text = recno + 1
    End Sub

    ''' <summary>
    ''' Only rebuilds the preview text and fills the mobile and name boxes for row recno; it makes
    ''' no network call.
    ''' </summary>
    Private Sub sendmsg()
        msg = ""
        msg = dsMaster.Tables(0).Rows(0)(0).ToString & " Seating Plan " & dsMaster2.Tables(0).Rows(recno)(1) & "-" & dsMaster2.Tables(0).Rows(recno)(2).ToString & "/Room No -" & dsMaster2.Tables(0).Rows(recno)(3).ToString & "/Seat No - " & dsMaster2.Tables(0).Rows(recno)(4).ToString & ". Make a note of this on the Hall Ticket"
        If msg.ToString.Length > 159 Then
            msg = msg.ToString.Substring(0, 159)
        End If
        sample1.Text = msg
        tmob.Text = Val(dsMaster2.Tables(0).Rows(recno)(5).ToString)
        tname.Text = dsMaster2.Tables(0).Rows(recno)(2).ToString
    End Sub

    Private Sub tgo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tgo.TextChanged
        ' Accepts 1 to the row count; typing 3 selects recno 2, and out-of-range input is ignored.
        If Val(tgo.Text) >= 1 And Val(tgo.Text) <= dsMaster2.Tables(0).Rows.Count Then
            recno = Val(tgo.Text) - 1
            Label3.Text = recno + 1
            sendmsg()
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim a1 As StreamReader
        Dim WebReq1 As HttpWebRequest
        Dim WebResp1 As HttpWebResponse = Nothing
        Dim line1, str As Object
        ' Only a preview longer than 159 characters replaces msg; otherwise the last built msg is
        ' sent, so edits to a shorter preview are not used.
        If sample1.TextLength > 159 Then
            msg = sample1.Text.Substring(1, 159)
        End If
        ' Sends to one fixed number, not to tmob.
        str = My.Settings.alertsPrioritySmsUrl & "/api/web2sms.php?username=YOUR_SMS_USERNAME&password=YOUR_SMS_PASSWORD&to=9000000001&sender=SYNEVAN&message=" & Uri.EscapeDataString(If(msg, ""))
        WebReq1 = DirectCast(WebRequest.Create(str), HttpWebRequest)
        WebResp1 = DirectCast(WebReq1.GetResponse(), HttpWebResponse)
        a1 = New StreamReader(WebResp1.GetResponseStream())
        line1 = a1.ReadLine()
        ' Only when the reply starts with "100" does the displayed balance drop by one; no ledger
        ' row is written, so the next reload of the balance shows the ledger sum again.
        If InStr(line1, "100") = 1 Then
            tcr.Text = Val(tcr.Text) - 1
        End If

    End Sub
    ''' <summary>
    ''' Sends msg to the number in tmob through the bulk gateway URL and reads the first reply line,
    ''' with no change to the balance or the ledger.
    ''' </summary>
    Private Sub delivermsg()
        Dim a1 As StreamReader
        Dim WebReq1 As HttpWebRequest
        Dim WebResp1 As HttpWebResponse = Nothing
        Dim line1, str As Object
        If sample1.TextLength > 159 Then
            msg = sample1.Text.Substring(1, 159)
        End If
        str = My.Settings.bulkPrioritySmsUrl & "/instant1/web2sms.php?username=YOUR_SMS_USERNAME&password=YOUR_SMS_PASSWORD&to=" & Uri.EscapeDataString(tmob.Text) & "&sender=SYNEVAN&message=" & Uri.EscapeDataString(If(msg, ""))
        WebReq1 = DirectCast(WebRequest.Create(str), HttpWebRequest)
        WebResp1 = DirectCast(WebReq1.GetResponse(), HttpWebResponse)
        a1 = New StreamReader(WebResp1.GetResponseStream())
        line1 = a1.ReadLine()
    End Sub

    Private Sub sendsched_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        formback(Me, e)
    End Sub

    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click
        Me.Close()
    End Sub
End Class
