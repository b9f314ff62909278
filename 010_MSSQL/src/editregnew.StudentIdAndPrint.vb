' Drives the student lookup, payment-mode and hall-ticket steps of the registration edit form.
' Leaving the enrollment box runs a query that fills cmbsid, and sets eapps_found when it finds
' matches. Button6 then splits the chosen comma-joined entry into the form's fields, taking all of
' them or only the student id depending on that flag. Button5 and Button1 first confirm that
' exactly one registration row exists for the typed number. Button5 then previews
' PrintHallticket1, and Button1 prints it, checks SMS credit over HTTP and texts the student a
' confirmation.
Imports System.Data.SqlClient

Partial Public Class editregnew
    Inherits System.Windows.Forms.Form

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Try
            ' eapps_found is set by enotext_LostFocus when the enrollment lookup matched. While it
            ' is false, every field is filled from the entry.
            If Not CBool(eapps_found) Then
                ' An empty selection leaves every field unchanged.
                If Not cmbsid.Text = "" Then
                    Dim a As String

                    Try
                        a = cmbsid.Text
                        sname.Text = a.Substring(0, InStr(a, ",") - 1)
                        a = Replace(a, sname.Text + ",", "", , 1)
                    Catch ex As Exception
                        ' With no comma, InStr returns 0, so Substring gets length -1 and throws.
                        ' Dropping the first comma here keeps the later fields in step.
                        a = Replace(a, ",", "", , 1)
                    End Try


                    Try

                        ' The segment is parsed with the current culture three times: for the day,
                        ' the abbreviated month name and the year.
                        cmbDt.Text = Convert.ToDateTime(a.Substring(0, InStr(a, ",") - 1)).Day.ToString
                        CmbMnth.Text = Format(Convert.ToDateTime(a.Substring(0, InStr(a, ",") - 1)), "MMM").ToString
                        CmbYr.Text = Convert.ToDateTime(a.Substring(0, InStr(a, ",") - 1)).Year.ToString
                        ' A count of -1 removes every copy of the date plus comma, not only the
                        ' first.
                        a = Replace(a, a.Substring(0, InStr(a, ",") - 1) + ",", "", , -1)

                    Catch ex As Exception
                        ' On a bad or missing date, today's date is used, and the month goes in as
                        ' a number rather than an abbreviation.
                        cmbDt.Text = Now.Day
                        CmbMnth.Text = Now.Month
                        CmbYr.Text = Now.Year
                        a = Replace(a, ",", "", , 1)
                    End Try


                    ' This has no local Try. A remainder without a comma throws to the outer
                    ' Catch, which shows the full exception and skips the SID and mobile fields.
                    smailid.Text = a.Substring(0, InStr(a, ",") - 1)
                    If Not smailid.Text = "" Then
                        a = Replace(a, smailid.Text + ",", "", , -1)
                    Else
                        a = Replace(a, ",", "", , 1)
                    End If
                    Try
                        LblSID.Text = a.Substring(0, InStr(a, ",") - 1)
                        SID = LblSID.Text
                        a = Replace(a, SID + ",", "", , -1)
                    Catch ex As Exception
                        a = Replace(a, ",", "", , 1)
                    End Try

                    Try
                        ' Whatever remains after the SID, with every comma stripped, becomes the
                        ' mobile number.
                        smobile.Text = Replace(a, ",", "", , -1)
                    Catch ex As Exception

                    End Try

                Else
                End If

            Else
                ' When an enrollment was found, the same fields are walked but only LblSID and SID
                ' are kept. The name and mail are discarded and the mobile box is left alone.
                If Not cmbsid.Text = "" Then
                    Dim a As String

                    Dim b As Object

                    Try
                        a = cmbsid.Text
                        b = a.Substring(0, InStr(a, ",") - 1)
                        a = Replace(a, b & ",", "", , 1)

                    Catch ex As Exception
                        a = Replace(a, ",", "", , 1)
                    End Try

                    Try
                        a = Replace(a, a.Substring(0, InStr(a, ",") - 1) + ",", "", , -1)


                    Catch ex As Exception
                        ' The date boxes change in this branch only when the date segment cannot
                        ' be cut out.
                        cmbDt.Text = Now.Day
                        CmbMnth.Text = Now.Month
                        CmbYr.Text = Now.Year
                        a = Replace(a, ",", "", , 1)
                    End Try


                    Dim smail
                    smail = a.Substring(0, InStr(a, ",") - 1)
                    If Not smail = "" Then
                        a = Replace(a, smail & ",", "", , -1)
                    Else
                        a = Replace(a, ",", "", , 1)
                    End If
                    Try
                        LblSID.Text = a.Substring(0, InStr(a, ",") - 1)
                        SID = LblSID.Text
                        a = Replace(a, SID + ",", "", , -1)
                    Catch ex As Exception
                        a = Replace(a, ",", "", , 1)

                    End Try
                    Try

                    Catch ex As Exception

                    End Try

                Else
                End If

            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub enotext_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles enotext.LostFocus
        If Not enotext.Text = "" Then
            RadioButton3.Checked = True
            txtPenos.Text = enotext.Text
            ' Apostrophes are doubled so the text fits inside the SQL literal. The wildcards on
            ' both sides let a partial number match several students.
            LoadTableServermulti("Select studentid.candidatename,studentid.dateofbirth,studentid.candidatemailid,studentid.studid,studentid.candidatemobile,studentid.sex from studentid,enrollments where enrollments.enrollmentno like '%" & Replace(enotext.Text, "'", "''") & "%' and enrollments.SID=studentid.Studid", "Studentid1", cmbsid, 6)
            If cmbsid.Items.Count > 0 Then
                Studentidbox.Visible = True
                eapps_found = True
            Else

                ' When the first table yields no items, the same lookup is retried against the
                ' enrollment table under another result name.
                LoadTableServermulti("Select studentid.candidatename,studentid.dateofbirth,studentid.candidatemailid,studentid.studid,studentid.candidatemobile,studentid.sex from studentid,enrollment where enrollment.enrollmentno like '%" & Replace(enotext.Text, "'", "''") & "%' and enrollment.SID=studentid.Studid", "Studentid2", cmbsid, 6)
                If cmbsid.Items.Count > 0 Then
                    Studentidbox.Visible = True
                    eapps_found = True
                Else
                    MsgBox("Previous enrollment number given, is not found in the database.")

                End If
            End If

        End If

    End Sub

    Private Sub enotext_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles enotext.TextChanged

    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' The trimmed registration number is looked up, and the result is read from the first
        ' table of dsMaster2. Anything but one row blocks the preview.
        tempsql("Select * from registration where regno='" & Replace(Trim(txtRENO.Text), "'", "''") & "'", "Check")
        If Not dsMaster2.Tables(0).Rows.Count = 1 Then
            MsgBox("Registration details not saved. Please contact Ixretor Team")
        Else
            'SELECTING THE DOCUMENT FOR PRINTING 
            'SET DOCUMENT TO PRINT PREVIEW FOR FORM
            If Not PrintPreviewControl1.Visible Then
                ' The first click shows the preview and attaches the hall ticket. Later clicks
                ' only set the zoom to 150%.
                PrintPreviewControl1.Visible = True
                PrintPreviewControl1.Document = PrintHallticket1
            Else
                PrintPreviewControl1.Zoom = 1.5
            End If
            ' This forces the pages to be rendered again so current form values appear.
            PrintPreviewControl1.InvalidatePreview()
        End If
    End Sub

    Private Sub TabPage3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' ebutton is set to 1 before the registration check.
        ebutton = 1
        tempsql("Select * from registration where regno='" & Replace(Trim(txtRENO.Text), "'", "''") & "'", "Check")

        If Not dsMaster2.Tables(0).Rows.Count = 1 Then
            MsgBox("Registration details not saved. Please contact Ixretor Team")
            ' Unlike the preview button, a failed check here closes the form.
            Me.Close()
        Else
            Form1.PrintDialog1.Document = PrintHallticket1
            If Form1.PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' StandardPrintController prints without the page-progress dialog.
                PrintHallticket1.PrintController = New Printing.StandardPrintController
                PrintHallticket1.Print()
                Dim request As System.Net.HttpWebRequest
                Dim response As System.Net.HttpWebResponse
                Dim sr1 As System.IO.StreamReader

                response = Nothing
                ' The credit check runs outside the Try below, so only the send step reports its
                ' failure as an SMS message.
                request = DirectCast(System.Net.WebRequest.Create(My.Settings.smsIntegraUrl & "/smsweb/desktop_sms/chk_credit.asp?uid=YOUR_SMS_USER&pwd=YOUR_SMS_PASSWORD"), System.Net.HttpWebRequest)
                response = DirectCast(request.GetResponse(), System.Net.HttpWebResponse)
                sr1 = New System.IO.StreamReader(response.GetResponseStream())
                Dim c As Object = sr1.ReadLine

                ' InStr is 1-based, so adding 6 skips the word and one separator. For
                ' "credit=250", InStr gives 1 and Substring(7) gives "250". Because the row count
                ' is 1 here, a send needs at least one credit. Val yields 0 for non-numeric text.
                If dsMaster2.Tables(0).Rows.Count <= Val(c.ToString.Substring(InStr(Trim(c.ToString), "credit") + 6)) Then
                    Try
                        Dim x1 As Object = ""

                        ' The name is cut to 15 characters before the rest of the message is
                        ' built.
                        If sname.Text.Length > 15 Then
                            x1 = sname.Text.Substring(0, 15) + "-Regn for " & type1 & " is successful.Reg.No" & regno1 & " Webaccess code " & wc1 & ".Visit www.solrenor.example/regupdate.htm for easy declaration of results."
                        Else
                            x1 = sname.Text + "-Regn for " & type1 & " is successful.Reg.No" & regno1 & " Webaccess code " & wc1 & ".Visit www.solrenor.example/regupdate.htm for easy declaration of results."
                        End If


                        Dim mbvb1
                        ' The whole message is capped at 158 characters.
                        If x1.ToString.Length > 158 Then
                            x1 = x1.ToString.Substring(0, 158)
                        End If
                        ' The mobile number comes from column index 10 of the registration row.
                        mbvb1 = Val(dsMaster2.Tables(0).Rows(0).Item(10).ToString)

                        Dim SendURL As Object = My.Settings.smsIntegraUrl & "/smsweb/desktop_sms/desktopsms.asp?uid=YOUR_SMS_USER&pwd=YOUR_SMS_PASSWORD&mobile=" & mbvb1 & "&msg=" & x1 & "&sid=SOLRENOR&dtNow=" & Format(Today, "dd-MM-yy")

                        request = DirectCast(System.Net.WebRequest.Create(SendURL), System.Net.HttpWebRequest)
                        response = DirectCast(request.GetResponse(), System.Net.HttpWebResponse)
                        sr1 = New System.IO.StreamReader(response.GetResponseStream())
                        ' The reply line is read but not examined.
                        c = sr1.ReadLine
                    Catch ex As Exception
                        MsgBox("SMS could not be send.")
                    End Try
                Else
                    MsgBox("Due to non availability of SMS credit, unable to send SMS to the student.")
                End If

            Else
                ' Cancelling the dialog prints nothing and sends no SMS.
                Exit Sub
            End If
        End If
    End Sub

    Private Sub CmbMode_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbMode.LostFocus
        ' The comparison ignores case. CASH disables the instrument number, date and drawn-on
        ' boxes, DD or D.D enables them, and any other text leaves them as they are.
        If UCase(CmbMode.Text) = "CASH" Then
            txtINS.Enabled = False
            txtINSDT.Enabled = False
            txtDRAWN.Enabled = False
        ElseIf UCase(CmbMode.Text) = "DD" Or UCase(CmbMode.Text) = "D.D" Then
            txtINS.Enabled = True
            txtINSDT.Enabled = True
            txtDRAWN.Enabled = True
            txtINS.Focus()
        End If
    End Sub

    Private Sub CmbMode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbMode.SelectedIndexChanged

    End Sub

    Private Sub CmbYr_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbYr.LostFocus

    End Sub

    Private Sub CmbYr_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbYr.SelectedIndexChanged

    End Sub
    Private Sub TabPage4_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage4.Enter

    End Sub

    Private Sub TextBox1_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Only the length is tested, and Trim applies to the number, not the text. So any 10
        ' characters pass, and a wrong length only warns.
        If Not Trim(TextBox1.Text.Length) = 10 Then
            MsgBox("Date should be in dd/mm/yyyy format.")
        End If
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
End Class
