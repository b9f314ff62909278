' Records installment payments for one enrollment on a Windows form: it splits a gross amount into
' a base due and service tax, numbers each instrument from a per-centre, per-category, per-date
' sequence, saves it through savehpay and refreshes the totals. Button5_Click starts an entry, the
' acccat and accname handlers pick the account, and Button1_Click_1 validates and saves it. The
' shared RECEIVE flag decides which field drives the tax arithmetic, and editmode separates saving
' from deleting. Queries go through tempsql and tempsql50, whose results are read from dsMaster2
' and dsMaster50.
Imports System.Data.OleDb
Imports System.Data.SqlClient

Imports CrystalDecisions.Windows.Forms
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports System.Net
Imports System.Net.Mail

Partial Public Class enrollment2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sends an HTML mail from SenderEmailId using that address and Password as SMTP credentials,
    ''' and attaches the file at attach only when the path is not empty. Both catch blocks rethrow,
    ''' so the caller gets the original exception, and Finally disposes the message and client
    ''' whether sending succeeded or not.
    ''' </summary>
    Sub SendEMail(ByVal SenderEmailId As String, ByVal Password As String, ByVal SMTPServer As String, _
                   ByVal ToAddress As String, ByVal Subject As String, ByVal Message As String, _
                   ByVal attach As String)

        Dim objSMTPClient As SmtpClient = Nothing
        Dim objectMailMessage As MailMessage = Nothing
        Dim objNetworkCredentials As NetworkCredential

        Try
            objectMailMessage = New MailMessage(SenderEmailId, ToAddress)
            objSMTPClient = New SmtpClient()
            objectMailMessage.IsBodyHtml = True
            objectMailMessage.Subject = Subject
            objectMailMessage.Body = Message
            If attach <> "" Then objectMailMessage.Attachments.Add(New Attachment(attach))
            objSMTPClient.Host = SMTPServer
            objNetworkCredentials = New NetworkCredential(SenderEmailId, Password)
            objSMTPClient.Credentials = objNetworkCredentials
            objSMTPClient.Send(objectMailMessage)
        Catch smtpEx As SmtpException
            Throw
        Catch generalEx As Exception
            Throw
        Finally
            If objectMailMessage IsNot Nothing Then objectMailMessage.Dispose()
            If objSMTPClient IsNot Nothing Then objSMTPClient.Dispose()
        End Try

    End Sub
    ''' <summary>
    ''' Button1_Click_1 builds a new instrument only when this compares equal to False;
    ''' Button6_Click_1 sets it True while it deletes and resaves, then sets it back to False.
    ''' </summary>
    Private editmode As Object
    ''' <summary>
    ''' Holds clearing.SelectedIndex, captured just before savehpay and only when clearing has text.
    ''' </summary>
    Private clse As Object
    ''' <summary>
    ''' Holds drawn.SelectedIndex, captured just before savehpay and only when drawn has text.
    ''' </summary>
    Private drse As Object

    ''' <summary>
    ''' Appending "" turns Nothing into an empty string, and each single quote is doubled so the
    ''' value can sit inside a quoted SQL literal; for example O'Neil becomes O''Neil.
    ''' </summary>
    Private Function SqlText(ByVal value As Object) As String
        Return CStr(value & "").Replace("'", "''")
    End Function

    Private Sub insamt_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Takes insamt as tax-inclusive. With insamt 1180 and stt 18, insdue = round(1180 / 1.18)
        ' = 1000 and instax = round(0.18 * 1000) = 180. Val gives 0 for empty or non-numeric text,
        ' so an empty stt leaves insdue equal to insamt and instax at 0.
        insdue.Text = Math.Round(Val(insamt.Text) * (1 / (1 + Val(stt.Text) / 100)), 0)
        instax.Text = Math.Round(Val(stt.Text) / 100 * Val(insdue.Text), 0)
    End Sub

    Private Sub insamt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Label15_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub Label15_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Copies the rate from Label15 into stt, so the stt logic below reruns with the new rate.
        stt.Text = Label15.Text
    End Sub

    Private Sub stt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Before a save, the typed gross amount is split into due and tax. After a save, insdue is
        ' fixed and insamt is rebuilt from it: insdue 1000 at rate 18 gives instax 180 and insamt
        ' 1180.
        If RECEIVE = False Then
            insdue.Text = Math.Round(Val(insamt.Text) * (1 / (1 + Val(stt.Text) / 100)), 0)
            instax.Text = Math.Round(Val(stt.Text) / 100 * Val(insdue.Text), 0)
        Else
            instax.Text = Math.Round(Val(stt.Text) / 100 * Val(insdue.Text), 0)
            insamt.Text = Math.Round(Val(insdue.Text) + Val(instax.Text), 0)
        End If
    End Sub

    ''' <summary>
    ''' A change to insdue recomputes instax. insamt is rebuilt as insdue + instax only after a save
    ''' (RECEIVE True); before it the entered amount drives the split and stays as typed.
    ''' </summary>
    Private Sub insdue_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        instax.Text = Math.Round(Val(stt.Text) / 100 * Val(insdue.Text), 0)
        If RECEIVE = True Then insamt.Text = Math.Round(Val(insdue.Text) + Val(instax.Text), 0)
    End Sub

    Private Sub accname_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Clears accname before reloading it so nicknames from an earlier category do not remain.
        accname.Items.Clear()
        If Trim(acccat.Text) <> "" Then
            ' Matches the category case-insensitively by upper-casing both sides, and gives
            ' accname to LoadTableServer as the target. An empty category instead disables
            ' Button1, which blocks saving.
            LoadTableServer("select distinct accnicname from accounts where upper(acccat)='" & SqlText(UCase(acccat.Text)) & "'", "accounts", accname)
            accname.Enabled = True
            Button1.Enabled = True
        Else
            MessageBox.Show("Error in getting Account details.", "Error", MessageBoxButtons.OK)
            Button1.Enabled = False
        End If
    End Sub

    Private Sub accname_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Resolves the nickname to its full account name; the first matching row goes to cfhead.
        ' When no row matches, Button1 is disabled until a valid name is entered.
        tempsql("select accname from accounts where Upper(accnicname) =  '" & SqlText(UCase(accname.Text)) & "'", "accounts")
        If dsMaster2.Tables(0).Rows.Count > 0 Then
            cfhead.Text = dsMaster2.Tables(0).Rows(0)(0)
            Button1.Enabled = True
        Else
            MessageBox.Show("Invalid Account Name", "Error", MessageBoxButtons.OK)
            Button1.Enabled = False
        End If
    End Sub

    Private Sub accname_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub acccat_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Starts a new entry. RECEIVE False makes the gross amount drive the tax split again. The
        ' other fields are cleared, the entered-by and centre values are taken from Form1 and
        ' enrollment, and categories and banks are reloaded.
        addused = True
        RECEIVE = False
        insamt.Enabled = True
        insid.Text = ""
        insno.Text = ""
        dated.Text = ""
        insamt.Text = ""
        insdue.Text = ""
        instax.Text = ""
        insmode.Text = ""
        clearing.Text = ""
        stt.Text = ""
        eby.Text = Form1.regby.Text
        cc.Text = enrollment.STUDY
        Button1.Enabled = True
        ' Offers only the fee categories of the plan whose code is in Label2.
        LoadTableServer("Select distinct feecategory from feedetails where feeplancode='" & SqlText(Label2.Text) & "'", "feedet", acccat)
        acccat.Enabled = True
        ' Selects the first category so the form does not begin with an empty category when any
        ' exist.
        If acccat.Items.Count > 0 Then acccat.Text = acccat.Items.Item(0)

        LoadTableServer("Select distinct bankname from banks", "banks", drawn)

    End Sub

    Private Sub acccat_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        accname.Enabled = True
    End Sub


    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub drawn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub drawn_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub insmode_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Cash has no instrument, so the number and clearing are cleared and the instrument fields
        ' are disabled. drawn is disabled but keeps its text. Any other mode enables all three.
        If UCase(Trim(insmode.Text)) = "CASH" Then
            insno.Text = ""
            clearing.Text = ""
            insno.Enabled = False
            drawn.Enabled = False
            clearing.Enabled = False
        Else
            insno.Enabled = True
            drawn.Enabled = True
            clearing.Enabled = True
        End If
    End Sub

    Private Sub insmode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub


    Private Sub groupbox2_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub insno_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub Button3_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub dated_Leave(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub dated_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim i, t1, t2, t3, t4, t5, dat, d

        ' Checks run in order: the centre code must be present and not "NO"; non-cash payments
        ' need clearing, mode, rate and bank; then an instrument number (or cash) and a non-zero
        ' amount are required.
        If Trim(cc.Text) = "" Or UCase(Trim(cc.Text)) = "NO" Then
            MsgBox("Can not Proceed without Centre Code.")
        Else
            If UCase(Trim(insmode.Text)) <> "CASH" Then
                If clearing.Text = "" Or insmode.Text = "" Or stt.Text = "" Or drawn.Text = "" Then
                    MsgBox("Please check Clearing/Mode/STRate.")
                    Exit Sub
                End If
            End If
            If (Trim(insno.Text) <> "" Or UCase(Trim(insmode.Text)) = "CASH") And Val(insamt.Text) <> 0 Then

                Me.Cursor = Cursors.WaitCursor
                For i = 0 To payments.Rows.Count - 1
                    ' Treats a row with the same instrument number (column 4) and the same bank
                    ' (column 6) as a possible duplicate, for non-cash modes only. Each matching
                    ' row prompts again, and any answer other than YES, including Cancel, aborts
                    ' the save.
                    If payments.Item(4, i).Value = insno.Text And payments.Item(6, i).Value = drawn.Text And UCase(Trim(insmode.Text)) <> "CASH" Then
                        t5 = InputBox("The Instrument Number on same Bank Name is already found. Do you want to Continue", "Suspected Duplicate")
                        If UCase(Trim(t5)) = "YES" Then
                        Else
                            Me.Cursor = Cursors.Default
                            Exit Sub
                        End If
                    End If
                Next
                If editmode = False Then
                    Me.Cursor = Cursors.WaitCursor
                    payments.EditMode = DataGridViewEditMode.EditProgrammatically
                    Button1.Enabled = False

                    ' A back-dated entry is numbered under today's date (yyyy-MM-dd); otherwise
                    ' dated.Text is used exactly as typed. Text that cannot be parsed as a date
                    ' throws here.
                    If Convert.ToDateTime(dated.Text).Date < Today Then
                        dat = Format(Today, "yyyy-MM-dd")
                    Else
                        dat = dated.Text
                    End If
                    tempsql("Select * from insidschedule where centrecode='" & SqlText(cc.Text) & "' and accategory='" & SqlText(acccat.Text) & "' and insdate='" & dat & "'", "insid")
                    If dsMaster2.Tables(0).Rows.Count > 0 Then
                        ' Builds centre/category/yyyyMMdd/ NNNN from the stored sequence (column
                        ' 3) plus one, padded by taking the last four characters of "0000" & n.
                        ' Sequence 6 gives "00007", so "0007". At 10000 the Mid start is 6 and all
                        ' five digits are kept.
                        insid.Text = cc.Text & "/" & acccat.Text & "/" & Convert.ToDateTime(dat).ToString("yyyyMMdd") & "/ " & Mid("0000" & Trim(Str(Val(dsMaster2.Tables(0).Rows(0).Item(3)) + 1)), Len("0000" & Trim((Str(Val(dsMaster2.Tables(0).Rows(0).Item(3)) + 1)))) - 3)
                        ' Writes the incremented sequence back so the next instrument for the same
                        ' centre, category and date gets the following number.
                        tempsql("update insidschedule set insidseq=" & Val(dsMaster2.Tables(0).Rows(0).Item(3)) + 1 & " where centrecode='" & SqlText(cc.Text) & "' and accategory='" & SqlText(acccat.Text) & "' and insdate='" & dat & "'", "insid")
                    Else
                        ' The first instrument for this centre, category and date creates the
                        ' schedule row with sequence 1, matching the 0001 suffix below.
                        tempsql("insert into insidschedule values('" & SqlText(cc.Text) & "','" & SqlText(acccat.Text) & "','" & Convert.ToDateTime(dat).ToString("yyyyMMdd") & "',1)", "insid")
                        insid.Text = cc.Text & "/" & acccat.Text & "/" & Convert.ToDateTime(dat).ToString("yyyyMMdd") & "/ " & "0001"
                    End If

                    ' Val reads leading digits only, so "00123A" gives 123 and a non-numeric
                    ' number gives 0.
                    pdcno = Val(Trim(insno.Text))
                    If Trim(drawn.Text) <> "" Then drse = drawn.SelectedIndex
                    If Trim(clearing.Text) <> "" Then clse = clearing.SelectedIndex
                    savehpay()
                    ' From here on, insdue drives instax and insamt in the change handlers above.
                    RECEIVE = True
                    dgcollections.CurrentRow.DefaultCellStyle.BackColor = Color.Red
                    t1 = 0
                    t2 = 0
                    t3 = 0
                    t4 = 0
                    ' Sums amounts from collections column 3 and payments columns 7, 8 and 9. ac
                    ' shows columns 8 + 9, and ab is atb minus that; for example 1000 + 180
                    ' against atb 5000 gives ac 1180 and ab 3820.
                    For d = 0 To dgcollections.Rows.Count - 1
                        t1 = t1 + Val(dgcollections.Item(3, d).Value)
                    Next
                    For d = 0 To payments.Rows.Count - 1
                        t2 = t2 + Val(payments.Item(7, d).Value)
                        t3 = t3 + Val(payments.Item(8, d).Value)
                        t4 = t4 + Val(payments.Item(9, d).Value)
                    Next
                    ac.Text = t3 + t4
                    ab.Text = Val(atb.Text) - Val(ac.Text)
                End If

                ' Totals payments of this enrollment that carry a non-empty gremark. SUM returns
                ' NULL when nothing matches, and that case is shown as 0.
                tempsql50("select sum(insamount) from payments where enrollmentno='" & SqlText(Label1.Text) & "'  and gremark is not null and gremark<>''", "tt1")
                If IsDBNull(dsMaster50.Tables(0).Rows(0).Item(0)) = False Then
                    Lrefund1.Text = Math.Round(dsMaster50.Tables(0).Rows(0).Item(0), 0)
                Else
                    Lrefund1.Text = 0
                End If


                payments.DefaultCellStyle.ForeColor = Color.Navy

            Else
                Me.Cursor = Cursors.Default
                MsgBox("Please Enter the Instrument Details / Amount can not be zero.")

                Exit Sub
            End If
            Me.Cursor = Cursors.Default
        End If

    End Sub

    Private Sub GroupBox3_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub feeheadsdg_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub


    Private Sub Label23_Click(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub Button3_Click_2(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Refreshes the report, points its first data source at Ip/Db with Usr/Pas, and limits
        ' records to the enrollment number in Label1 before showing it in feecalrep.
        report1.Refresh()

        report1.DataSourceConnections.Item(0).SetConnection(Ip, Db, Usr, Pas)

        report1.RecordSelectionFormula = "{feedues.eno}='" & Label1.Text & "'"
        feecalrep.CrystalReportViewer1.ReportSource = report1
        feecalrep.CrystalReportViewer1.Refresh()
        feecalrep.CrystalReportViewer1.Show()

        feecalrep.Show()
    End Sub

    Private Sub Label26_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Label24_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Button6_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim hh, h, t1, t2, t3, t4, t5, d
        ' Acts only when exactly one payment row is selected.
        If payments.SelectedRows.Count = 1 Then
            editmode = True
            ' Deletes the selected instrument (enrollment in cell 1, instrument id in cell 0) only
            ' when it has no receipt number, so rows that already have a receipt are kept.
            ' savehpay then runs with editmode True, and the totals and refund figure are
            ' recomputed the same way as after a save.
            tempsql("Delete from payments where enrollmentno='" & SqlText(payments.SelectedRows(0).Cells(1).Value) & "' and instrumentid='" & SqlText(payments.SelectedRows(0).Cells(0).Value) & "' and (receiptno is null or receiptno='')", "ss")
            savehpay()
            t1 = 0
            t2 = 0
            t3 = 0
            t4 = 0
            For d = 0 To dgcollections.Rows.Count - 1
                t1 = t1 + Val(dgcollections.Item(3, d).Value)
            Next
            For d = 0 To payments.Rows.Count - 1
                t2 = t2 + Val(payments.Item(7, d).Value)
                t3 = t3 + Val(payments.Item(8, d).Value)
                t4 = t4 + Val(payments.Item(9, d).Value)
            Next
            ac.Text = t3 + t4
            ab.Text = Val(atb.Text) - Val(ac.Text)
            tempsql50("select sum(insamount) from payments where enrollmentno='" & SqlText(Label1.Text) & "'  and gremark is not null and gremark<>''", "tt1")
            If IsDBNull(dsMaster50.Tables(0).Rows(0).Item(0)) = False Then
                Lrefund1.Text = Math.Round(dsMaster50.Tables(0).Rows(0).Item(0), 0)
            Else
                Lrefund1.Text = 0
            End If
            editmode = False

        End If
    End Sub

    Private Sub enrollment2_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ' Drawing of the form background is handed to formback on every paint.
        formback(Me, e)
    End Sub

    Private Sub Button21_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub GroupBox1_Enter(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub
End Class
