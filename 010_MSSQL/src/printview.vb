' Shows a print preview of a registration slip, with buttons to zoom, print and close. Printing
' first checks that the registration is saved in the database, then sends the slip to the printer
' chosen in Form1's shared print dialog. When online and regform.button is 1, it then reads the
' SMS credit balance from a web service. If there is credit, it sends the student a confirmation
' text built from regform's fields and the stored registration row.
Imports System.Net
Imports System.IO

Public Class printview
    Private Sub Button22_Click(sender As System.Object, e As System.EventArgs) Handles Button22.Click
        ' A zoom of 1.5 shows the preview at 150% of actual size.
        PrintPreviewControl1.Zoom = 1.5
    End Sub
    Private Sub Button4_Click(sender As System.Object, e As System.EventArgs) Handles Button4.Click
        ' The offline flag selects the data source. Online uses regform with tempsql and
        ' dsMaster2; offline uses offreg with offtempsql1 and offdsMaster1.
        If offline = False Then
            ' Quotes in the registration number are doubled so the value stays inside the SQL
            ' string literal.
            tempsql("Select * from registration where regno='" & Replace(regform.regno, "'", "''") & "'", "Check")
            ' Exactly one matching row must exist. Zero or duplicate rows stop the method before
            ' anything prints, and this row is read later for the SMS recipient.
            If dsMaster2.Tables(0).Rows.Count <> 1 Then
                MsgBox(" Registration details not saved. Please contact the support desk.")
                Exit Sub
            End If
            ' The shared dialog is pointed at the registration form's document, so the printer the
            ' user picks applies to that document.
            Form1.PrintDialog1.Document = regform.PrintDocument1
            If Form1.PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' The preview (Mono's) leaves its own controller on the document: back to the printer.
                regform.PrintDocument1.PrintController = New Printing.StandardPrintController
                regform.PrintDocument1.Print()
                ' An SMS is attempted only when regform.button equals 1.
                If regform.button = 1 Then
                    Dim request As HttpWebRequest = Nothing
                    Dim response As HttpWebResponse = Nothing
                    Try
                        request = WebRequest.Create(My.Settings.smsIntegraUrl & "/smsweb/desktop_sms/chk_credit.asp?uid=YOUR_SMS_USER&pwd=YOUR_SMS_PASSWORD")
                    Catch ex As Exception
                        MsgBox("Sms could not be send.")
                    End Try
                    ' The first line of the response carries the credit balance parsed below.
                    response = request.GetResponse
                    Dim streamReader As StreamReader = New StreamReader(response.GetResponseStream)
                    Dim content As Object = streamReader.ReadLine
                    streamReader.Close()
                    response.Close()

                    ' This reads the number after "credit" plus one separator character. For
                    ' "credit=250", InStr gives 1, Substring(7) yields "250" and Val gives 250.
                    ' The row count is 1 here, so any balance of at least 1 allows sending.
                    If dsMaster2.Tables(0).Rows.Count <= Val(content.ToString.Substring(InStr(Trim(content.ToString), "credit") + 6)) Then 'DEDUCT FROM CREDIT
                        Try
                            Dim msg As Object = "Regn for " & regform.type1 & " is successful.Reg.No" & regform.regno1 & " WebaccessCode " & regform.wc1 & ".Visit www.institute.example/regupdate.htm for easy declaration of results."
                            ' The text is capped at 158 characters before it is escaped for the
                            ' URL.
                            If msg.ToString.Length > 158 Then
                                msg = msg.ToString.Substring(0, 158)
                            End If
                            ' Column 10 of the matched registration row is converted with Val and
                            ' becomes the "to" number.
                            Dim mobile As Object = Val(dsMaster2.Tables(0).Rows(0)(10).ToString)
                            ' EscapeDataString keeps spaces and punctuation in the message from
                            ' breaking the query string.
                            Dim str As Object = My.Settings.bulkPrioritySmsUrl & "/instant1/web2sms.php?username=YOUR_SMS_USERNAME&password=YOUR_SMS_PASSWORD&to=" & mobile & "&sender=REGSMS&message=" & Uri.EscapeDataString(msg.ToString)
                            request = WebRequest.Create(str)
                            response = request.GetResponse
                            streamReader = New StreamReader(response.GetResponseStream)
                            content = streamReader.ReadLine
                            streamReader.Close()
                            response.Close()
                        Catch ex As Exception
                            MsgBox("Sms could not be send.")
                        End Try
                    Else
                        MsgBox("Due to non availability of sms credit, unable to send sms to the student.")
                    End If
                Else
                End If
            Else

            End If
        Else
            offtempsql1("Select * from registration where regno='" & Replace(offreg.regno, "'", "''") & "'", "Check")
            If offdsMaster1.Tables(0).Rows.Count <> 1 Then
                MsgBox(" Registration details not saved. Please contact the support desk.")
                Exit Sub
            End If
            Form1.PrintDialog1.Document = offreg.PrintDocument1
            If Form1.PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' The offline path resets the print controller the same way before printing.
                offreg.PrintDocument1.PrintController = New Printing.StandardPrintController
                offreg.PrintDocument1.Print()
            End If
        End If
    End Sub

    Private Sub printview_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Change_Resolution(Me, True)
    End Sub

    Private Sub printview_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        formback(Me, e)
    End Sub

    Private Sub Button21_Click(sender As System.Object, e As System.EventArgs) Handles Button21.Click
        Me.Close()
    End Sub
End Class
