' eApps Entry: its Load takes the next online application (regentry) into the boxes it shares with
' TCRegNew, and its Save registers it as TCRegNew's Save does (the offline entry's save, Vital) and
' marks the application taken. Written from the screen's controls, its print page and its twins.
Partial Public Class eAppsN

    ''' <summary>
    ''' The number of the online application (eapps.tregno) the screen shows; blank when none waits.
    ''' </summary>
    Public ein As String

    Private Sub eAppsN_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.ClientSize = New System.Drawing.Size(1000, 700)
        trby.Text = Form1.regby.Text
        ttoday.Text = Convert.ToDateTime(Today).ToString("dd-MMM-yyyy")
        re1.Text = Form1.RegCentreCode.Text.ToString.Substring(0, 1)
        re2.Text = Form1.RegCentreCode.Text.ToString.Substring(1, 1)
        For Each c As ComboBox In New ComboBox() {state, pstate, lstate, sstate}
            LoadTableServer("Select statename from states order by statename", "states", c)
        Next
        LoadTableServer("Select board from boards", "boards", cboard)
        takeapplication()
    End Sub

    ''' <summary>
    ''' Fills the screen from the first online application not yet taken (its number in ein), or
    ''' tells that none waits.
    ''' </summary>
    Private Sub takeapplication()
        regno = ""
        ein = ""
        Button2.Enabled = False
        Dim app As DataRow = NextApplication()
        If app Is Nothing Then
            MsgBox("No online application is waiting.")
            Exit Sub
        End If
        ein = AppField(app, "regno")
        Dim boxes(,) As Object = {{tform, "applicationno"}, {cname, "candidatename"}, {fname, "fathername"}, _
            {email, "candidatemailid"}, {cphone, "candidatephone"}, {add1, "mailingaddress1"}, {add2, "mailingaddress2"}, _
            {ccity, "mailingcity"}, {state, "mailingstate"}, {pa1, "permanentaddress1"}, {pa2, "permanentaddress2"}, _
            {pcity, "permanentcity"}, {pstate, "permanentstate"}, {la1, "localaddress1"}, {la2, "localaddress2"}, _
            {lcity, "localcity"}, {lstate, "localstate"}, {sname, "schoolname"}, {sadd, "schooladdress"}, _
            {scity, "schoolcity"}, {sstate, "schoolstate"}, {sphone, "schoolphone"}, {szonecode, "schoolid"}, _
            {cboard, "board"}, {per, "percentage"}, {peno, "enrollnos"}, {pmob, "pregnos"}, _
            {facd, "fatheracademic"}, {focc, "fatheroccupation"}, {fdesig, "fatherdesignation"}, {forg, "fatherorganization"}, _
            {foffa1, "fatherofficeaddress1"}, {foffa2, "fatherofficeaddress2"}, {foffa3, "fatherofficeaddress3"}, _
            {fphone, "fatherphone"}, {foffphone, "fatheroffphone"}, {foffextn, "fatheroffphoneextn"}, {fmob, "fathermobile"}, _
            {femail, "fathermail"}, {mname, "mothername"}, {macd, "motheracademic"}, {mocc, "motheroccupation"}, _
            {mdesig, "motherdesignation"}, {morg, "motherorganization"}, {moffa1, "motherofficeaddress1"}, _
            {moffa2, "motherofficeaddress2"}, {moffa3, "motherofficeaddress3"}, {mphone, "motherphone"}, _
            {moffphone, "motheroffphone"}, {moffextn, "motheroffphoneextn"}, {mmob, "mothermobile"}, {memail, "mothermail"}, _
            {tphy, "phyteacher"}, {tche, "chemteacher"}, {tmat, "mathteacher"}, {tbio, "bioteacher"}, {tprince, "principal"}, _
            {famount, "amount"}, {cmode, "mode"}, {cbank, "drawnfrom"}}
        For i = 0 To boxes.GetUpperBound(0)
            Dim v As String = AppField(app, boxes(i, 1))
            If v <> "" Then CType(boxes(i, 0), Control).Text = v
        Next
        Dim digits(,) As Object = {{"p", 4, "preference1"}, {"t", 3, "testcentre"}, {"s", 2, "studycentre"}, {"c", 2, "class"}, _
            {"mob", 10, "candidatemobile"}, {"ap", 6, "mailingpin"}, {"pp", 6, "permanentpin"}, {"lp", 6, "localpin"}, _
            {"sp", 6, "schoolpin"}, {"n", 6, "instrumentnumber"}}
        For i = 0 To digits.GetUpperBound(0)
            Spread(Me, digits(i, 0), digits(i, 1), AppField(app, digits(i, 2)))
        Next
        If Not IsDBNull(app("dateofbirth")) Then Spread(Me, "b", 8, CDate(app("dateofbirth")).ToString("ddMMyyyy"))
        If Not IsDBNull(app("instrumentdate")) Then Spread(Me, "i", 8, CDate(app("instrumentdate")).ToString("ddMMyyyy"))
        If Not IsDBNull(app("testdate")) Then
            Dim td As String = CDate(app("testdate")).ToString("ddMMyyyy")
            d1.Text = td(0) : d2.Text = td(1) : m1.Text = td(2) : m2.Text = td(3)
            y1.Text = td(4) : y2.Text = td(5) : y3.Text = td(6) : y4.Text = td(7)
        End If
        Dim sex As String = UCase(AppField(app, "sex"))
        If sex <> "" Then s.Text = If(sex = "TRUE" Or sex = "1" Or sex = "M", "M", "F")
    End Sub

    ''' <summary>
    ''' Save: registers the application shown as TCRegNew's Save does (club, then Vital's numbering
    ''' and save, then SaveDetails), shows the number in the r boxes, marks the application taken
    ''' and unlocks Print.
    ''' </summary>
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        If Trim(regno) <> "" Then Exit Sub
        If Trim(ein) = "" Then
            MsgBox("No online application is waiting.")
            Exit Sub
        End If
        If Trim(famount.Text) = "" Then
            MsgBox("Please fill in the amount collected.")
            Exit Sub
        End If
        button = 1
        ecode = False
        club()
        If ecode = True Then
            ecode = False
            Exit Sub
        End If
        regno = RegisterEntry(Me, dob)
        If regno = "" Then Exit Sub
        SaveDetails(Me, regno)
        MarkTaken(ein)
        Button2.Enabled = True
    End Sub

    ''' <summary>The digit boxes joined (regentry's ClubEntry); a refusal sets ecode.</summary>
    Private Sub club()
        If Not ClubEntry(Me) Then ecode = True
    End Sub

    ''' <summary>Print: the hall ticket of the registration, on the printer chosen in Form1's dialog.</summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Form1.PrintDialog1.Document = PrintDocument1
        If Form1.PrintDialog1.ShowDialog = DialogResult.OK Then
            PrintDocument1.Print()
        End If
    End Sub

    ''' <summary>REFRESH: clears the entry and takes the next waiting application.</summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ClearAll(Me)
        For Each r As Label In New Label() {r1, r2, r3, r4, r5, r6, r7, r8, r9, r10, r11, r12, r13, r14, r15, r16, r17, r18, r19}
            r.Text = ""
        Next
        takeapplication()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub cmode_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmode.LostFocus
        ModeLeft(cmode)
    End Sub

    ''' <summary>A mode picked from the list acts as when the box is left.</summary>
    Private Sub cmode_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmode.SelectedIndexChanged
        If Trim(cmode.Text) <> "" Then ModeLeft(cmode)
    End Sub

    Private Sub email_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles email.LostFocus
        MailLeft(email)
    End Sub
End Class
