Imports System.Data.SqlClient

Partial Public Class Reg15

    ''' <summary>A box still holding its hint (e.g. "First Name", "ddmmyyyy") counts as blank.</summary>
    Private Shared Function entry(ByVal box As Control, ByVal hint As String) As String
        If Trim(box.Text) = hint Then Return ""
        Return Trim(box.Text)
    End Function

    ''' <summary>
    ''' The checks Save runs before it numbers anything, in the words of the fields' own checks:
    ''' name, sex and date of birth, the programme, test centre, test date (and its schedule and
    ''' fee), registration and study centre, the contacts and PINs, the mode of payment and a reason
    ''' for a fee other than the schedule's. Returns the first message, or "" when all pass.
    ''' </summary>
    Private Function entrycheck() As String
        If entry(sname1, "First Name") = "" Then Return "Please enter the name of the student."
        If Not rbmale.Checked And Not rbfemale.Checked Then Return "Please select male or female."
        Dim d As Date
        If Not Date.TryParseExact(Trim(tdob.Text), "ddMMyyyy", Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, d) Then Return "Invalid Date of birth"
        If sprogram.Text.Length <> 4 Or Trim(sprogram.Text) = "9999" Then Return "Invalid program code"
        If stestcentre.Text.Length <> 3 Or Trim(stestcentre.Text) = "999" Then Return "Invalid Testcentre code"
        If Not Date.TryParseExact(Trim(stestdate.Text), "ddMMyyyy", Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, d) Then Return "Invalid Testdate"
        If sregcentre.Text.Length <> 2 Then Return "Invalid Registration centre"
        If sstudycentre.Text <> "" And sstudycentre.Text <> "99" And sstudycentre.Text.Length <> 2 Then Return "Invalid Studycentre"
        ' The schedule check runs once; a fee typed after it (with its reason) is kept.
        If scheduleid = 0 Then
            Dim ep As String = checktest()
            If ep <> "" Then Return ep
        End If
        For Each m In New String() {validatemobile(cmobile.Text), validatemobile(fmobile.Text), validatemobile(mmobile.Text), validatemobile(cphone.Text),
                                    validateemail(cmail.Text), validateemail(fmail.Text), validateemail(mmail.Text),
                                    validatepin(entry(capin, "6digit")), validatepin(entry(papin, "6digit"))}
            If m <> "" Then Return m
        Next
        If Not rbcash.Checked And Not rbdd.Checked Then Return "Please Enter The Mode of Collection"
        If rbdd.Checked Then
            If entry(insno, "Inst. No") = "" Or Trim(cbank.Text) = "" Or Not Date.TryParseExact(Trim(insdated.Text), "ddMMyyyy", Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, d) Then
                Return "Please enter the instrument number, its date (ddmmyyyy) and the bank."
            End If
        End If
        If Not IsNumeric(Trim(testfee.Text)) Then Return "Error in finding test fee."
        If Val(testfee.Text) <> testfeeo And Trim(remaks) = "" Then Return "Please enter a valid reason"
        Return ""
    End Function

    ''' <summary>
    ''' Save: numbers the registration from the schedule's sequence (programme, "04" for a printed
    ''' ticket, test centre, test date ddMMyy, four digits, as Quick, Vital and reguniv number it) and
    ''' saves it in the same transaction into sovereign's registration, which Print Hallticket's
    ''' sp_fillregistration reads; then the SID (the candidate's own, or a new one), and what Print,
    ''' Email and the SMS read: the number (tregno), the web access code and the preferred mail and
    ''' mobile (pmail, pmobile). Save stays disabled once a number is given.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim msg As String = entrycheck()
        If msg <> "" Then
            MsgBox(msg)
            Exit Sub
        End If
        Dim td As Date = Date.ParseExact(Trim(stestdate.Text), "ddMMyyyy", Globalization.CultureInfo.InvariantCulture)
        Dim dob As Date = Date.ParseExact(Trim(tdob.Text), "ddMMyyyy", Globalization.CultureInfo.InvariantCulture)
        Dim nm = Function(a As String, b As String, c As String) StrConv(Trim(Trim(a & " " & b) & " " & c), VbStrConv.ProperCase)
        Dim cname As String = nm(entry(sname1, "First Name"), entry(sname2, "Middle Name / Initial"), entry(sname3, "Last Name"))
        Dim father As String = nm(entry(fname1, "First Name"), entry(fname2, "Middle Name / Initial"), entry(fname3, "Last Name"))
        Dim regno As String = ""
        Button1.Enabled = False
        Using cn As New SqlConnection(CN3)
            cn.Open()
            Dim tr As SqlTransaction = cn.BeginTransaction()
            Try
                Dim cmd As New SqlCommand("select sequence from schedules where programcode=@pc and testcentrecode=@tc and testdate=@td", cn, tr)
                cmd.Parameters.AddWithValue("@pc", Trim(sprogram.Text))
                cmd.Parameters.AddWithValue("@tc", Trim(stestcentre.Text))
                cmd.Parameters.AddWithValue("@td", td.ToString("yyyy-MM-dd"))
                Dim sq As Object = cmd.ExecuteScalar()
                If sq Is Nothing Then
                    tr.Rollback()
                    MsgBox("Schedule is not available for this Program, Test centre and Test date.")
                    Button1.Enabled = True
                    Exit Sub
                End If
                Dim n As Integer = Val(sq.ToString) + 1
                regno = Trim(sprogram.Text) & "04" & Trim(stestcentre.Text) & td.ToString("ddMMyy") & Format(n, "0000")
                cmd.CommandText = "update schedules set sequence=@seq where programcode=@pc and testcentrecode=@tc and testdate=@td"
                cmd.Parameters.AddWithValue("@seq", n)
                cmd.ExecuteNonQuery()

                ' Column and value, the value left out when blank.
                Dim rows As Object(,) = {
                    {"regno", regno}, {"testcentre", Trim(stestcentre.Text)}, {"studycentre", Trim(sstudycentre.Text)},
                    {"testdate", td.ToString("yyyy-MM-dd")}, {"preference1", Trim(sprogram.Text)}, {"regcentre", Trim(sregcentre.Text)},
                    {"candidatename", cname}, {"fathername", father}, {"dateofbirth", dob.ToString("yyyy-MM-dd")},
                    {"sex", If(rbmale.Checked, 1, 0)}, {"nationality", Trim(tnation.Text)}, {"class", Trim(sclass.Text)},
                    {"candidatemobile", entry(cmobile, "10 digits")}, {"candidatephone", entry(cphone, "10 digits")},
                    {"candidatemailid", LCase(entry(cmail, "email ID"))}, {"fathermobile", entry(fmobile, "10 digits")},
                    {"fathermail", LCase(entry(fmail, "email ID"))}, {"mothermobile", entry(mmobile, "10 digits")},
                    {"mothermail", LCase(entry(mmail, "email ID"))},
                    {"mailingaddress1", entry(ca1, "House")}, {"mailingaddress2", entry(ca2, "Street")},
                    {"mailingcity", entry(cacity, "City")}, {"mailingpin", entry(capin, "6digit")}, {"mailingcountry", "India"},
                    {"permanentaddress1", entry(pa1, "House")}, {"permanentaddress2", entry(pa2, "Street")},
                    {"permanentcity", entry(pacity, "City")}, {"permanentpin", entry(papin, "6digit")},
                    {"schoolid", If(Val(schid.Text) <> 0, CObj(Val(schid.Text)), "")}, {"board", entry(sboard, "Board")},
                    {"percentage", Trim(lmark.Text)}, {"principal", Trim(sprince.Text)}, {"phyteacher", Trim(pteacher.Text)},
                    {"chemteacher", Trim(cteacher.Text)}, {"mathteacher", Trim(mteacher.Text)}, {"bioteacher", Trim(bteacher.Text)},
                    {"fatheracademic", Trim(fac.Text)}, {"fatheroccupation", Trim(foc.Text)}, {"fatherdesignation", Trim(fdes.Text)},
                    {"fatherorganization", Trim(fcn.Text)}, {"fatherofficeaddress1", Trim(foa1.Text)},
                    {"fatherofficeaddress2", Trim(foa2.Text)}, {"fatheroffphone", Trim(foph.Text)},
                    {"motheracademic", Trim(mac.Text)}, {"motheroccupation", Trim(moc.Text)}, {"motherdesignation", Trim(mdes.Text)},
                    {"motherorganization", Trim(mcn.Text)}, {"motherofficeaddress1", Trim(moa1.Text)},
                    {"motherofficeaddress2", Trim(moa2.Text)}, {"motheroffphone", Trim(moph.Text)},
                    {"testfee", testfeeo}, {"amount", Val(testfee.Text)}, {"mode", If(rbcash.Checked, "CASH", "DD")},
                    {"instrumentnumber", If(rbdd.Checked, entry(insno, "Inst. No"), "")},
                    {"instrumentdate", If(rbdd.Checked, Date.ParseExact(Trim(insdated.Text), "ddMMyyyy", Globalization.CultureInfo.InvariantCulture).ToString("yyyy-MM-dd"), "")},
                    {"drawnfrom", If(rbdd.Checked, Trim(cbank.Text), "")}, {"applicationno", entry(tform, "Form")},
                    {"remark", Trim(remaks)}, {"regby", Trim(Form1.regby.Text)},
                    {"dateregd", Now.ToString("yyyy-MM-dd")}, {"timeregd", Now.ToString("HH:mm")},
                    {"billdate", Now.ToString("yyyy-MM-dd HH:mm")}, {"live", 1}}
                Dim cols As New List(Of String)
                Dim ins As New SqlCommand("", cn, tr)
                For i = 0 To rows.GetUpperBound(0)
                    If rows(i, 1).ToString <> "" Then
                        cols.Add(rows(i, 0))
                        ins.Parameters.AddWithValue("@" & rows(i, 0), rows(i, 1))
                    End If
                Next
                ins.CommandText = "insert into registration (" & String.Join(",", cols) & ") values (@" & String.Join(",@", cols) & ")"
                ins.ExecuteNonQuery()
                tr.Commit()
            Catch ex As Exception
                tr.Rollback()
                MsgBox("Registration details not saved. Please Retry the registration.")
                Button1.Enabled = True
                Exit Sub
            End Try
        End Using
        If Trim(reg1.sidt) <> "" Then Form1.copysid1(regno, Trim(reg1.sidt)) Else Form1.assignsid1(regno)

        tregno.Text = regno
        wac.Text = newreg.webAccesscode(regno)
        Using cn As New SqlConnection(CN3)
            Dim cmd As New SqlCommand("select sid from registration where regno=@regno", cn)
            cmd.Parameters.AddWithValue("@regno", regno)
            cn.Open()
            tsid.Text = cmd.ExecuteScalar().ToString
        End Using
        tregby.Text = Form1.regby.Text
        ' The preferred mobile and mail: the SMS after Print Hallticket and Email Hallticket go there.
        Dim mobs() As RadioButton = {rbpmob1, rbpmob2, rbpmob3, rbpmob4}
        Dim mobv() As TextBox = {cmobile, fmobile, mmobile, cphone}
        Dim whose() As String = {"candidate", "father", "mother", "candidate"}
        pmobile = "" : pmobileof = ""
        For i = 0 To 3
            If mobs(i).Checked And entry(mobv(i), "10 digits") <> "" Then pmobile = entry(mobv(i), "10 digits") : pmobileof = whose(i)
        Next
        Dim mails() As RadioButton = {rbpmail1, rbpmail2, rbpmail3}
        Dim mailv() As TextBox = {cmail, fmail, mmail}
        pmail = "" : pmailof = ""
        For i = 0 To 2
            If mails(i).Checked And entry(mailv(i), "email ID") <> "" Then pmail = LCase(entry(mailv(i), "email ID")) : pmailof = whose(i)
        Next
    End Sub

    ''' <summary>The bank of a DD / pay order is picked from the banks' list, loaded on entering it.</summary>
    Private Sub cbank_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbank.Enter
        If cbank.Items.Count = 0 Then LoadTableServer("Select bankname from banks order by bankname", "banks", cbank)
    End Sub

    ''' <summary>
    ''' A fee other than the schedule's needs a reason (kept as the registration's remark), as Quick's
    ''' Save asks for a mismatched amount; without one the schedule's fee is put back.
    ''' </summary>
    Private Sub testfee_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles testfee.LostFocus
        If scheduleid = 0 Or Val(testfee.Text) = testfeeo Then
            remaks = ""
            Exit Sub
        End If
        If Not IsValidnumeric(Trim(testfee.Text)) Then
            MsgBox("Enter only numbers")
        ElseIf MsgBox("Total Amount Collected is not Matching. Do you want to continue?", MsgBoxStyle.YesNo, "Fee Collected Not Matching") = MsgBoxResult.Yes Then
            remaks = InputBox("Please Enter the Reason for this mismatch.", "Reason for fee difference", "")
            If Trim(remaks) <> "" Then Exit Sub
            MsgBox("Please enter a valid reason")
        End If
        remaks = ""
        testfee.Text = testfeeo
    End Sub
End Class
