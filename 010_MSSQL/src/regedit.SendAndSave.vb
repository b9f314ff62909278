' Runs the save, print and SMS steps of the registration form and fills its lookup lists when tabs
' are entered. Button2 builds the next centre-and-session reference number into bno. It then hands
' the form to editregnew.saveeapps, which reports failure by clearing eappssaved, and Button1 and
' Button3 are enabled only when that flag stays True. Button1 re-reads the registration through
' tempsql into dsMaster2 and prints the hall ticket. It then checks SMS credit over HTTP and texts
' a confirmation to the number held in column 10 of that row. The tab Enter handlers fill combo
' boxes from client or server tables, mostly only while the combo is still blank.
#Region " Imports "
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Drawing.Printing

#End Region

Partial Public Class regedit
    Inherits System.Windows.Forms.Form


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        editb = 1
        ' Quotes in the typed number are doubled so they stay inside the SQL literal; the result
        ' is read back from dsMaster2.
        tempsql("Select * from registration where regno='" & Replace(Trim(txtRENO.Text), "'", "''") & "'", "Check")
        If dsMaster2.Tables(0).Rows.Count <> 1 Then
            MsgBox("Registration details not saved. Please contact Ixretor Team")
        Else
            Form1.PrintDialog1.Document = Me.PrintHallticket1
            If Form1.PrintDialog1.ShowDialog = DialogResult.OK Then
                ' StandardPrintController prints without the usual page-progress window.
                PrintHallticket1.PrintController = New Printing.StandardPrintController
                PrintHallticket1.Print()
                Dim reqGET As System.Net.HttpWebRequest
                Dim sr As System.IO.StreamReader
                Dim resGET As System.Net.HttpWebResponse = Nothing
                Dim r1

                Try
                    reqGET = System.Net.WebRequest.Create(My.Settings.smsIntegraUrl & "/smsweb/desktop_sms/chk_credit.asp?uid=YOUR_SMS_USER&pwd=YOUR_SMS_PASSWORD")
                Catch ex As Exception
                    MsgBox("SMS could not be send.")
                End Try

                resGET = reqGET.GetResponse
                sr = New System.IO.StreamReader(resGET.GetResponseStream())
                r1 = sr.ReadLine()

                ' The number is read from just past the word "credit" plus one separator: for
                ' "credit:25", InStr gives 1, Substring(7) gives "25", and Val gives 25. Text that
                ' is not numeric gives 0, which fails this test, since the row count here is 1.
                If dsMaster2.Tables(0).Rows.Count <= Val(r1.ToString.Substring(InStr(Trim(r1.ToString), "credit") + 6)) Then


                    Dim message, r
                    Try


                        message = ""
                        ' The name is cut to 15 characters and the whole text to 168, so a long
                        ' name cannot push the number and code out of the message.
                        If sname.Text.Length > 15 Then
                            message = (sname.Text.Substring(0, 15) + "-Regn for " & type1 & " is successful.Reg.No" & regno1 & " Webaccess code " & wc1 & ".Visit www.solrenor.com/regupdate.htm for easy declaration of results.")
                        Else
                            message = (sname.Text + "-Regn for " & type1 & " is successful.Reg.No" & regno1 & " Webaccess code " & wc1 & ".Visit www.solrenor.com/regupdate.htm for easy declaration of results.")

                        End If
                        If message.ToString.Length > 168 Then
                            message = message.ToString.Substring(0, 168)
                        End If


                        ' Column 10 of the registration row is used as the mobile number; Val
                        ' keeps only its leading numeric part.
                        Dim clientid As Object = Val(dsMaster2.Tables(0).Rows(0).Item(10).ToString())

                        r = My.Settings.smsIntegraUrl & "/smsweb/desktop_sms/desktopsms.asp?uid=YOUR_SMS_USER&pwd=YOUR_SMS_PASSWORD&mobile=" & clientid & "&msg=" & message & "&sid=SOLRENOR&dtNow=" & Format(Today, "dd-MM-yy")
                        reqGET = System.Net.WebRequest.Create(r)
                        resGET = reqGET.GetResponse
                        sr = New System.IO.StreamReader(resGET.GetResponseStream())
                        r1 = sr.ReadLine()

                    Catch ex As Exception
                        MsgBox("SMS could not be send.")
                    End Try
                Else
                    MsgBox("Due to non availability of SMS credit, unable to send SMS to the student.")
                    ' Leaving here also skips the hall-ticket image print below, which runs only
                    ' after an SMS attempt.
                    Exit Sub
                End If

                If modifyreg.LorC = "N" Then
                    PrintHallticketimage1()
                End If



            End If
        End If

    End Sub

    Private Sub CmbMode_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Cash needs no instrument details, so those fields are locked. For a demand draft they
        ' are opened and focus moves to the instrument number. Any other mode leaves them as they
        ' were.
        If UCase(CmbMode.Text) = "CASH" Then
            txtINS.Enabled = False
            txtINSDT.Enabled = False
            txtDRAWN.Enabled = False
        ElseIf UCase(CmbMode.Text) = "D.D" Or UCase(CmbMode.Text) = "DD" Then
            txtINS.Enabled = True
            txtINSDT.Enabled = True
            txtDRAWN.Enabled = True
            txtINS.Focus()
        End If
    End Sub

    Private Sub CmbMode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub CmbYr_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbYr.LostFocus

    End Sub

    Private Sub CmbYr_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbYr.SelectedIndexChanged

    End Sub

    Private Sub TabPage4_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Each entry to this tab resets the instrument date to today.
        txtINSDT.Value = Today
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged

    End Sub

    Private Sub Button2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Button2 stays disabled on every path out of this handler, including the early exits.
        Button2.Enabled = False

        ' Takes the highest existing number of this centre: its code as a number (05 as 5), then
        ' nine digits. Checking that code for "NO" or blank only happens after this query.
        bno = Val(AssignTableServer("Select max(field5) from registration where field5 like '" & Val(DEFAULTRCCODE) & "_________'", "Schedules"))
        Dim yr, bsess As String
        Dim csess, malnum, ycount, bcount
        ' The session runs April to March. In February 2025 yr is "0024" and bsess "0025", so
        ' csess becomes "2425". In May 2025 they are "0025" and "0026", giving "2526".
        If Month(Now) < 4 Then
            yr = "00" & Val(Year(Now).ToString.Substring(2) - 1).ToString
            bsess = "00" & Year(Now).ToString.Substring(2)
        Else
            yr = "00" & Year(Now).ToString.Substring(2)
            bsess = "00" & (Val(Year(Now).ToString.Substring(2)) + 1).ToString
        End If

        If UCase(DEFAULTRCCODE) = "NO" Or Trim(DEFAULTRCCODE) = "" Then
            MsgBox("Can not find Default Reg Centre Code")
            Exit Sub
        Else
            csess = yr.Substring(yr.Length - 2) & bsess.Substring(bsess.Length - 2)

            ' A new session, or no earlier number for this centre, starts the serial again at
            ' 00001. The session is the four digits before the last five, whatever the code's length.
            If csess <> Strings.Left(Strings.Right(bno.ToString, 9), 4) Or bno = 0 Then
                ' The text code is joined without Val. For code 5 and session 2425 this gives
                ' 5242500001.
                bno = DEFAULTRCCODE & csess & "00001"
            Else
                ' Only the last five digits are incremented and zero-padded: 5242500041 becomes
                ' 41, then 42, then "000042" trimmed to "00042", giving 5242500042.
                malnum = Val(Strings.Right(bno.ToString, 5))
                malnum = malnum + 1
                ycount = "0000" & Trim(malnum.ToString)
                bcount = ycount.Length
                bno = DEFAULTRCCODE & csess & ycount.ToString.Substring(bcount - 5)
            End If
            ' A one-digit code must give a 10-character number and any other code an 11-character
            ' one; anything else stops before saving.
            If Val(DEFAULTRCCODE) >= 1 And Val(DEFAULTRCCODE) < 10 Then
                If bno.ToString.Length <> 10 Then
                    MsgBox("Error in generating reference number.")
                    Exit Sub
                End If
            Else
                If bno.ToString.Length <> 11 Then
                    MsgBox("Error in generating reference number.")
                    Exit Sub
                End If
            End If

        End If
        ' saveeapps signals failure by setting eappssaved to False, so it is set True first. The
        ' Using block disposes the editregnew instance after the call.
        eappssaved = True
        Using twin As New editregnew
            twin.saveeapps(Me)
        End Using
        If eappssaved = False Then
            MsgBox("Error in saving the Registration Data. Please contact Ixretor Team.")
        Else

            ' Printing and SMS (Button1) become available only after a successful save, because
            ' Button1 expects the registration row to exist.
            Button1.Enabled = True
            Button3.Enabled = True
        End If

    End Sub

    Private Sub TabPage2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPage2.Enter
        ' The three date-of-birth lists load from the server only while the day combo is blank, so
        ' later visits do not add duplicate entries.
        If cmbDt.Text = "" Then
            LoadTableServer("Select dobdate from dobdates", "dobdates", cmbDt)
            LoadTableServer("Select dobyear from dobyears", "dobyears", CmbYr)
            LoadTableServer("Select monthname from dobmonths", "dobmonths", CmbMnth)
        Else

        End If


    End Sub

    Private Sub TabPage1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage1.Enter
        ' Class and board come from the client database and study centres from the server; each
        ' list is filled only if its combo is empty.
        RegCentre.Text = Form1.RegCentre.Text
        If CmbClass.Text = "" Then LoadTableClient("Select class from Classes", "Class", Me.CmbClass)
        If CmbBoard.Text = "" Then LoadTableClient("Select board from Boards", "Boards", CmbBoard)

        If CmbStudyCentre.Text = "" Then LoadTableServer("select distinct studycentrecode from studycentres", "studycentres", CmbStudyCentre)

    End Sub

    Private Sub txtSchpin_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Val turns a blank or non-numeric PIN into 0 in the query.
        LoadTableClient("Select schoolname from Schools Where schoolpin =" & Val(Trim(txtSchpin.Text)) & " order by schoolname", "Schools", cmbSchool)
    End Sub

    Private Sub txtSchpin_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub cmbSchool_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        ' A non-zero id marks a known school, so its address fields are locked. A zero id leaves
        ' them as they are and does not re-enable them.
        txtSchid.Text = AssignTableClient("Select id from schools where schoolname='" & Replace(cmbSchool.Text, "'", "''") & "' and schoolpin=" & Val(Trim(txtSchpin.Text)), "Schools")
        If Val(txtSchid.Text) <> 0 Then
            txtSchadd1.Enabled = False
            txtSchcity.Enabled = False
            cmbSchstate.Enabled = False
        End If
    End Sub

    Private Sub cmbSchool_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub TabPage8_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Unlike the other tabs, this list is reloaded on every entry without a blank check.
        LoadTableServer("select statename from states ", "cmbs", cmbSchstate)
    End Sub

    Private Sub TabPage8_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not txtSchid.Text = "" Then
            ' The stored school id restores both the PIN and the name. This lookup compares the
            ' schoolid column as text, while cmbSchool_LostFocus reads the id column.
            txtSchpin.Text = AssignTableClient("Select schoolpin from schools where schoolid='" & Replace(txtSchid.Text, "'", "''") & "'", "Schools")
            cmbSchool.Text = AssignTableClient("Select schoolname from schools where schoolid='" & Replace(txtSchid.Text, "'", "''") & "'", "Schools")
            If Val(txtSchid.Text) <> 0 Then
                txtSchadd1.Enabled = False
                txtSchcity.Enabled = False
                cmbSchstate.Enabled = False
            End If
        Else

        End If
    End Sub

    Private Sub TabPage6_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' All three state lists come from the client States table in name order, each loaded only
        ' while its combo is blank.
        If cmbMstate.Text = "" Then LoadTableClient("Select statename from States order by statename", "States", cmbMstate)
        If cmbLstate.Text = "" Then LoadTableClient("Select statename from States order by statename", "States", cmbLstate)
        If cmbPstate.Text = "" Then LoadTableClient("Select statename from States order by statename", "States", cmbPstate)

    End Sub
    Private Sub TabPage6_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

End Class
