' Handles the two outcomes of reviewing a pending online contact-detail request on the webedit1
' form. Accepting it (Button7) archives the student's studentid row and writes back only the
' checkbox-selected fields through a data adapter. It then stamps the request's status and can
' also rewrite batch association and studentdata records. Rejecting it (Button1) stamps the
' request invalid and emails the address stored with it. Both paths then reload the requests with
' a null status into dsMaster7, reduce the remaining count and call mover while any remain;
' SqlText escapes the user values spliced into SQL text.
Imports System.Data.OleDb

Partial Public Class webedit1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads the student row with a parameterized query so the command builder can derive the
    ''' UPDATE, and first copies the whole studentid row into studdetailchanged so the prior values
    ''' survive. Each checkbox gates a fixed group of columns addressed by ordinal, so the studentid
    ''' column order must match these indexes. Any exception shows its message and leaves before the
    ''' request list is reloaded.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles Button7.Click
        Dim tem As Object
        tem = 1
        Me.Cursor = Cursors.WaitCursor
        Dim tCONN As New OleDbConnection
        Try
            tCONN.ConnectionString = CN2
            tCONN.Open()
            Dim tDA As OleDbDataAdapter
            Dim CB As OleDbCommandBuilder
            Dim DS As DataSet = New DataSet()
            ' OleDbCommandBuilder builds its UPDATE from this SELECT, so the result must include a
            ' primary key or unique column of studentid for tDA.Update to work.
            tDA = New OleDbDataAdapter("select * from studentid where studid=?", tCONN)
            tDA.SelectCommand.Parameters.AddWithValue("@studid", lsid.Text)
            tDA.Fill(DS, "student")
            If DS.Tables(0).Rows.Count > 0 Then
                ' The archive copy is taken before any field changes, and it stays in place even
                ' if a later step exits, such as on a bad date of birth.
                tempsql("insert into studdetailchanged select * from studentid where studid='" & SqlText(lsid.Text) & "'", "newt")
                CB = New OleDbCommandBuilder(tDA)
                Dim DR As DataRow
                DR = DS.Tables(0).Rows(0)
                ' Appends to column 0 instead of replacing it: a stored "X" with regby "R1"
                ' becomes "XInternet-R1".
                DR(0) = DR(0) & "Internet-" & Form1.regby.Text
                If CheckBox1.Checked = True Then
                    ' Trims, then capitalizes each word: "  anna maria " becomes "Anna Maria". The
                    ' other name groups below follow the same rule.
                    DR(1) = StrConv(Trim(ntsname.Text.ToString()), vbProperCase)
                End If
                If CheckBox4.Checked = True Then
                    DR(7) = Trim(ntsmo.Text.ToString())
                End If
                If CheckBox7.Checked = True Then
                    ' Trimmed and lowercased, as are the values at 44 and 53.
                    DR(8) = LCase(Trim(ntsma.Text.ToString()))
                End If
                If CheckBox2.Checked = True Then
                    DR(2) = StrConv(Trim(ntfname.Text.ToString()), vbProperCase)

                End If
                If CheckBox5.Checked = True Then
                    DR(46) = Trim(ntfmo.Text.ToString())
                End If
                If CheckBox8.Checked = True Then
                    DR(47) = LCase(Trim(ntfma.Text.ToString()))
                End If
                If CheckBox3.Checked = True Then
                    DR(35) = StrConv(Trim(ntmname.Text.ToString()), vbProperCase)
                End If
                If CheckBox6.Checked = True Then
                    DR(58) = Trim(ntmmo.Text.ToString())
                End If
                If CheckBox9.Checked = True Then
                    DR(59) = LCase(Trim(ntmma.Text.ToString()))
                End If

                ' Each address group writes five columns and skips one ordinal (20, 26 and 32),
                ' which keep their stored values.
                If CheckBox10.Checked = True Then
                    DR(16) = Trim(ntma1.Text.ToString())
                    DR(17) = Trim(ntma2.Text.ToString())
                    DR(18) = Trim(ntmc.Text.ToString())
                    DR(19) = Trim(ntms.Text.ToString())
                    DR(21) = Trim(ntmp.Text.ToString())
                End If
                If CheckBox11.Checked = True Then
                    DR(22) = Trim(ntpa1.Text.ToString())
                    DR(23) = Trim(ntpa2.Text.ToString())
                    DR(24) = Trim(ntpac.Text.ToString())
                    DR(25) = Trim(ntps.Text.ToString())
                    DR(27) = Trim(ntpp.Text.ToString())
                End If
                If CheckBox12.Checked = True Then
                    DR(28) = Trim(ntla1.Text.ToString())
                    DR(29) = Trim(ntla2.Text.ToString())
                    DR(30) = Trim(ntlac.Text.ToString())
                    DR(31) = Trim(ntls.Text.ToString())
                    DR(33) = Trim(ntlp.Text.ToString())
                End If
                ' The two occupation groups skip ordinals 38 and 42 here and 50 and 54 below,
                ' which keep their stored values.
                If CheckBox17.Checked = True Then
                    DR(36) = Trim(ntfq.Text.ToString())
                    DR(37) = Trim(ntfoc.Text.ToString())
                    DR(39) = Trim(ntfor.Text.ToString())
                    DR(40) = Trim(ntfoad1.Text.ToString())
                    DR(41) = Trim(ntfoad2.Text.ToString())
                    DR(43) = Trim(ntfph.Text.ToString())
                    DR(44) = Trim(ntfoph.Text.ToString())
                End If
                If CheckBox18.Checked = True Then
                    DR(48) = Trim(ntmq.Text.ToString())
                    DR(49) = Trim(ntmoc.Text.ToString())
                    DR(51) = Trim(ntmor.Text.ToString())
                    DR(52) = Trim(ntmoad1.Text.ToString())
                    DR(53) = Trim(ntmoad2.Text.ToString())
                    DR(55) = Trim(ntmph.Text.ToString())
                    DR(56) = Trim(ntmoph.Text.ToString())
                End If
                If CheckBox19.Checked = True Then
                    DR(81) = Trim(ntpt.Text.ToString())
                    DR(82) = Trim(ntct.Text.ToString())
                    DR(83) = Trim(ntmt.Text.ToString())
                    DR(84) = Trim(ntbt.Text.ToString())
                    DR(85) = Trim(ntpr.Text.ToString())
                End If
                If CheckBox13.Checked = True Then
                    DR(6) = Trim(ntph.Text.ToString())
                End If
                ' The text is parsed with current-culture rules and stored as "yyyy-MM-dd", so 5
                ' March 2001 becomes "2001-03-05". An unparsable entry stops before Update, so no
                ' studentid field is saved, and the outer Finally still resets the cursor and
                ' disposes the connection.
                Try
                    If CheckBox14.Checked = True Then


                        DR(3) = Convert.ToDateTime(ntdob.Text).ToString("yyyy-MM-dd")
                    End If
                Catch ex As Exception

                    MsgBox("Error in Dob. Please correct and try again.")
                    Exit Sub

                End Try
                If CheckBox15.Checked = True Then
                    ' Only an "M" after trimming and upper-casing, such as " m ", stores 1. Any
                    ' other entry, blank included, stores 0.
                    If UCase(Trim(ntsex.Text)) = "M" Then
                        DR(4) = 1
                    Else
                        DR(4) = 0
                    End If

                End If
                ' Nothing in studentid changes until this UPDATE, which covers every column edited
                ' above.
                tDA.Update(DS, "student")
                DR.AcceptChanges()

                Call temppub1("select count(*) from fiitonlinetab where rno= '" & SqlText(dsMaster7.Tables(0).Rows(x)(0).ToString) & "' and status is null ", "tee")
                tem = dsMaster9.Tables(0).Rows(0)(0)
                ' Only a request whose status is still null is stamped, so one already stamped
                ' stays unchanged. The stamp is written before the optional batch and studentdata
                ' steps, so a validation exit below leaves the request marked as updated.
                Call temppub1("update fiitonlinetab set status='" & SqlText("UPDATED PARTIALLY ON " & Now.ToString & " " & Form1.regby.Text) & "' where rno= '" & SqlText(dsMaster7.Tables(0).Rows(x)(0).ToString) & "' and status is null ", "tee")

                If CheckBox20.Checked = True Then

                    ' The study centre code must be exactly two characters, so "7" or "123" stops
                    ' here. By then the studentid row and the request status are already saved.
                    If Not ntstudy.Text.Length = 2 Then
                        MsgBox("Cannot update, invalid Studycentre code.")
                        Exit Sub
                    End If
                    '***********************************************************Batch Assoc*************************************************
                    Call temppub5("Select * from batchassociation where eno='" & SqlText(Label13.Text) & "' and enddate is null", "ba8")
                    ' With an open association (enddate null), every batchassociation row of this
                    ' enrollment number is copied to batchmodified, closed ones included. Each
                    ' copy carries regby and the current minute. Then the open row's batch code is
                    ' overwritten, with the same UPDATE issued once through temppub5 and once
                    ' through tempsql.
                    If dsMaster5.Tables(0).Rows.Count > 0 Then 'update 
                        Call temppub5("insert into batchmodified(eno,batchcode,enddate,reason,cstudy,sno,modifier,mdate) select eno,batchcode,enddate,reason,cstudy,sno,'" & SqlText(Form1.regby.Text) & "','" & Convert.ToDateTime(Now).ToString("yyyy-MM-dd HH:mm") & "' from  batchassociation where eno='" & SqlText(Label13.Text) & "'", "sa1")
                        Call temppub5("update batchassociation set batchcode='" & SqlText(ntbcode.Text) & "' where eno='" & SqlText(Label13.Text) & "' and enddate is null", "sa2")
                        Call tempsql("update batchassociation set batchcode='" & SqlText(ntbcode.Text) & "' where eno='" & SqlText(Label13.Text) & "' and enddate is null", "sa3")
                    Else 'insert 
                        ' With no open association, a new row with only eno, batchcode and cstudy
                        ' is inserted, once through temppub5 and once through tempsql.
                        Call temppub5("insert into batchassociation (eno, batchcode,cstudy) values ('" & SqlText(Label13.Text) & "','" & SqlText(ntbcode.Text) & "','" & SqlText(ntstudy.Text) & "')", "sa4")
                        Call tempsql("select max(sno) from batchassociation", "ds")
                        tem = dsMaster2.Tables(0).Rows(0)(0)
                        tem = tem + 1
                        Call tempsql("insert into  batchassociation (eno, batchcode,cstudy) values ('" & SqlText(Label13.Text) & "','" & SqlText(ntbcode.Text) & "','" & SqlText(ntstudy.Text) & "')", "sa5")

                    End If
                End If
                ' Same flow as the batch-code group, but this one rewrites cstudy, and its history
                ' row carries the date without a time.
                If CheckBox21.Checked = True Then
                    If Not ntstudy.Text.Length = 2 Then
                        MsgBox("Cannot update, invalid Studycentre code.")
                        Exit Sub
                    End If
                    '***********************************************************Batch Assoc*************************************************
                    Call temppub5("Select * from batchassociation where eno='" & SqlText(Label13.Text) & "' and enddate is null", "ba8")
                    If dsMaster5.Tables(0).Rows.Count > 0 Then 'update 
                        Call temppub5("insert into batchmodified(eno,batchcode,enddate,reason,cstudy,sno,modifier,mdate) select eno,batchcode,enddate,reason,cstudy,sno,'" & SqlText(Form1.regby.Text) & "','" & Convert.ToDateTime(Now).ToString("yyyy-MM-dd") & "' from  batchassociation where eno='" & SqlText(Label13.Text) & "'", "sa6")
                        Call temppub5("update batchassociation set cstudy='" & SqlText(ntstudy.Text) & "' where eno='" & SqlText(Label13.Text) & "' and enddate is null", "sa7")
                        Call tempsql("update batchassociation set cstudy='" & SqlText(ntstudy.Text) & "' where eno='" & SqlText(Label13.Text) & "' and enddate is null", "sa8")
                    Else 'insert 
                        Call temppub5("insert into batchassociation (eno, batchcode,cstudy) values ('" & SqlText(Label13.Text) & "','" & SqlText(ntbcode.Text) & "','" & SqlText(ntstudy.Text) & "')", "sa4")
                        Call tempsql("insert into  batchassociation (eno, batchcode,cstudy) values ('" & SqlText(Label13.Text) & "','" & SqlText(ntbcode.Text) & "','" & SqlText(ntstudy.Text) & "')", "sa5")

                    End If
                End If
                '************************************************************************student Data****************************************
                If CheckBox22.Checked = True Then
                    ' Not binds tighter than Or, so this rejects a program code that is not four
                    ' characters, such as "BCA", or a blank student id.
                    If Not ntprog.Text.Length = 4 Or Trim(lsid.Text) = "" Then
                        MsgBox("Cannot update, invalid Program code / StudentID not found.")
                        Exit Sub
                    End If
                    Call temppub5("Select * from studentdata where enrollmentno='" & SqlText(Label13.Text) & "'", "ba12")
                    If dsMaster5.Tables(0).Rows.Count > 0 Then 'update 
                        ' fathername is taken from ntfname whether or not CheckBox2 is ticked, so
                        ' an empty box writes an empty father name here.
                        Call temppub5("update studentdata set fathername = '" & SqlText(StrConv(Trim(ntfname.Text.ToString()), vbProperCase)) & "', cstudycentre='" & SqlText(ntstudy.Text) & "', cprogram='" & SqlText(ntprog.Text) & "' where enrollmentno='" & SqlText(Label13.Text) & "'", "sa8")
                        Call tempsql("update studentdata set fathername = '" & SqlText(StrConv(Trim(ntfname.Text.ToString()), vbProperCase)) & "', cstudycentre='" & SqlText(ntstudy.Text) & "', cprogram='" & SqlText(ntprog.Text) & "' where enrollmentno='" & SqlText(Label13.Text) & "'", "sa9")
                    Else 'insert 
                        Call temppub5("insert into studentdata (studid,enrollmentno,candidatename,fathername,cstudycentre,cprogram) values ('" & SqlText(lsid.Text) & "','" & SqlText(Label13.Text) & "','" & SqlText(StrConv(Trim(ntsname.Text.ToString()), vbProperCase)) & "','" & SqlText(StrConv(Trim(ntfname.Text.ToString()), vbProperCase)) & "','" & SqlText(ntstudy.Text) & "','" & SqlText(ntprog.Text) & "')", "sa10")
                        Call tempsql("insert into studentdata (studid,enrollmentno,candidatename,fathername,cstudycentre,cprogram) values ('" & SqlText(lsid.Text) & "','" & SqlText(Label13.Text) & "','" & SqlText(StrConv(Trim(ntsname.Text.ToString()), vbProperCase)) & "','" & SqlText(StrConv(Trim(ntfname.Text.ToString()), vbProperCase)) & "','" & SqlText(ntstudy.Text) & "','" & SqlText(ntprog.Text) & "')", "sa11")
                    End If
                End If
                '************************************************************************end**************************************************

                MsgBox("Updated Successfully.")
            Else
                MsgBox("Error in Retrieving the Student Details.")
                Exit Sub
            End If
        Catch ex As Exception
            ' Exit Sub still runs the Finally block, but the reload and the count change after End
            ' Try are skipped.
            MsgBox("Error in saving the data. " & ex.Message)
            Exit Sub
        Finally
            Me.Cursor = Cursors.Default
            tCONN.Dispose()
        End Try
        ' Reloads dsMaster7 with requests whose status is null and whose rno or enrolno is exactly
        ' 13 characters, ordered by rno and then by descending rownum1. "*" limits it to
        ' DEFAULTRCCODE.
        If cntlcentre = "*" Then
            Call mastersql7("select *  from fiitonlinetab where (centrecode='" + DEFAULTRCCODE + "' and (len(rno)=13 or  len(enrolno)=13) and status is null) order by rno,rownum1 desc", "updts1")
        Else
            ' cntlcentre is spliced as it stands inside IN (...), so it must already be a quoted
            ' SQL list. The 4-character minimum fits one quoted two-character code such as 'AB'.
            ' Any other shorter value skips the reload.
            If Len(cntlcentre) >= 4 Then

                Call mastersql7("select *  from fiitonlinetab where (centrecode in (" & cntlcentre & ") and (len(rno)=13 or  len(enrolno)=13) and status is null) order by rno,rownum1 desc", "updts1")

            End If
        End If
        ' One fewer request remains. x is clamped so it still points inside the list, e.g. lt 5
        ' and x 5 become lt 4 and x 3; with none left no request is shown.
        lt = lt - (1)
        If x < lt Then
            x = x
        Else
            x = lt - 1
        End If
        rnum1 = rnum1 + 1
        ltot.Text = "Total Records Remaining - " & lt

        If lt > 0 Then Call mover()
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Rejects the current request: it stamps the status as INVALID with the time and regby, then
    ''' builds and sends the notice. Every read of dsMaster7 row x happens before the reload at 237
    ''' replaces its rows.
    ''' </summary>
    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Cursor = Cursors.WaitCursor
        Dim tem As Object
        Call temppub1("select count(*) from fiitonlinetab where rno= '" & SqlText(dsMaster7.Tables(0).Rows(x)(0).ToString) & "' and status is null ", "tee")
        tem = dsMaster9.Tables(0).Rows(0)(0)
        Call temppub1("update fiitonlinetab set status='" & SqlText("INVALID ON " & Now.ToString & " " & Form1.regby.Text) & "' where rno= '" & SqlText(dsMaster7.Tables(0).Rows(x)(0).ToString) & "' and status is null", "tee")

        Dim bod11 As String
        bod11 = "<html><body>" & "Dear Mr/Ms " & dsMaster7.Tables(0).Rows(x)(1) & "<br><br>" & "Your request to update contact details dated " & dsMaster7.Tables(0).Rows(x)(52) & " is not processed.<br> Please check wether you have entered your registration / Enrollment number correctly. We advice you to contact the study centre for successful update.<br>Sorry for the inconveniences caused.<br><br> Thank you!<br><br>SOLRENOR Team</body></html>"
        ' The body uses column 1 for the name and column 52 for the request date. Mail goes to
        ' column 7 only when that value is not DBNull.
        If IsDBNull(dsMaster7.Tables(0).Rows(x)(7)) = False Then
            LoginForm1.SendEMail("donotreply@solrenor.example", "YOUR_SMTP_PASSWORD", My.Settings.solrenorSmtpHost, dsMaster7.Tables(0).Rows(x)(7), "Update contact details - reg  - " & Now, bod11)
        End If
        If cntlcentre = "*" Then
            Call mastersql7("select *  from fiitonlinetab where (centrecode='" + DEFAULTRCCODE + "' and (len(rno)=13 or  len(enrolno)=13) and status is null) order by rno,rownum1 desc", "updts1")
        Else
            If Len(cntlcentre) >= 4 Then

                Call mastersql7("select *  from fiitonlinetab where (centrecode in (" & cntlcentre & ") and (len(rno)=13 or  len(enrolno)=13) and status is null) order by rno,rownum1 desc", "updts1")
            End If
        End If
        lt = lt - (1)
        If x < lt Then
            x = x
        Else
            x = lt - 1
        End If
        rnum1 = rnum1 + 1
        ltot.Text = "Total Records Remaining - " & lt

        If lt > 0 Then Call mover()
        ' Shown after the reload and the move, so it confirms a request that is no longer on
        ' screen.
        MsgBox("Made it as Invalid Request.")
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Doubles every single quote so the value stays a single SQL string literal: it's becomes
    ''' it''s. Nothing becomes an empty string. Callers still have to wrap the result in quotes.
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        Return If(value, String.Empty).Replace("'", "''")
    End Function

    ''' <summary>
    ''' Ticks all 22 boxes so the next Button7 save writes every studentid field group and also runs
    ''' both batch steps and the studentdata step.
    ''' </summary>
    Private Sub checksall()
        CheckBox1.CheckState = Windows.Forms.CheckState.Checked
        CheckBox2.CheckState = Windows.Forms.CheckState.Checked
        CheckBox3.CheckState = Windows.Forms.CheckState.Checked
        CheckBox4.CheckState = Windows.Forms.CheckState.Checked
        CheckBox5.CheckState = Windows.Forms.CheckState.Checked
        CheckBox6.CheckState = Windows.Forms.CheckState.Checked
        CheckBox7.CheckState = Windows.Forms.CheckState.Checked
        CheckBox8.CheckState = Windows.Forms.CheckState.Checked
        CheckBox9.CheckState = Windows.Forms.CheckState.Checked
        CheckBox10.CheckState = Windows.Forms.CheckState.Checked
        CheckBox11.CheckState = Windows.Forms.CheckState.Checked
        CheckBox12.CheckState = Windows.Forms.CheckState.Checked
        CheckBox13.CheckState = Windows.Forms.CheckState.Checked
        CheckBox14.CheckState = Windows.Forms.CheckState.Checked
        CheckBox15.CheckState = Windows.Forms.CheckState.Checked
        CheckBox16.CheckState = Windows.Forms.CheckState.Checked
        CheckBox17.CheckState = Windows.Forms.CheckState.Checked
        CheckBox18.CheckState = Windows.Forms.CheckState.Checked
        CheckBox19.CheckState = Windows.Forms.CheckState.Checked
        CheckBox20.CheckState = Windows.Forms.CheckState.Checked
        CheckBox21.CheckState = Windows.Forms.CheckState.Checked
        CheckBox22.CheckState = Windows.Forms.CheckState.Checked
    End Sub

    Private Sub CheckBox14_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox14.CheckedChanged

    End Sub

    Private Sub Panel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint

    End Sub

    Private Sub ntbcode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ntbcode.TextChanged

    End Sub

    ''' <summary>
    ''' Hands background painting to formback, passing this form and the paint arguments.
    ''' </summary>
    Private Sub webedit1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Call formback(Me, e)
    End Sub
End Class

''' <summary>
''' Values start at 0, so Uninitialized is 0 and Complete is 4.
''' </summary>
Public Enum ReadyState
    Uninitialized 'Object is not initialized with data.
    Loading 'Object is loading its data.
    Loaded 'Object has finished loading its data.
    Interactive 'User can interact with the object even though it is not fully loaded.
    Complete
End Enum

''' <summary>
''' One is 0, so each member's value is one less than its name: Seven is 6 and NA is 7.
''' </summary>
Public Enum FontSize
    One 'Font size 'one'. The smallest font.
    Two 'Font size 'two'.
    Three 'Font size 'three'.
    Four 'Font size 'four'.
    Five 'Font size 'five'.
    Six 'Font size 'six'.
    Seven
    NA

End Enum

''' <summary>
''' Text is 0, Control is 1 and None is 2.
''' </summary>
Public Enum SelectionType
    Text
    Control
    None
End Enum

Namespace WebReference
''' <summary>
''' Each delegate is the handler signature for the completed event of one asynchronous web service
''' call. It receives the sender and an args object of the matching CompletedEventArgs type.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")> _
Public Delegate Sub assignsidCompletedEventHandler(ByVal sender As Object, ByVal e As assignsidCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")> _
Public Delegate Sub constringsCompletedEventHandler(ByVal sender As Object, ByVal e As constringsCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")> _
Public Delegate Sub copysidCompletedEventHandler(ByVal sender As Object, ByVal e As copysidCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")> _
Public Delegate Sub enosearchCompletedEventHandler(ByVal sender As Object, ByVal e As enosearchCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")> _
Public Delegate Sub regnosearchCompletedEventHandler(ByVal sender As Object, ByVal e As regnosearchCompletedEventArgs)
End Namespace
