Imports System.Data.SqlClient
Imports System.Text.RegularExpressions

' The handlers of Mass Registration (mass1), whose designer files hold only the layout: the school
' of a PIN (or one added to the school register), the course picked from board to test date as on
' the one-candidate screens, the schedule's fee, and Insert, which numbers and saves the
' registrations for that school through the offline entry's save (Vital.register).
Partial Class mass1

    ' What Vital.register hands on, by name, to the offline entry's numbering and save: programme,
    ' test centre, study centre, class, school PIN and id, account and test date; button 1 numbers
    ' a printed ticket ("04").
    Dim pc, tc, sc, cl, spin, acname As String
    Dim schid As Integer
    Dim tdate As Date
    Dim button As Object = 1
    ' The schedule of the programme, test centre and test date picked.
    Dim schedule As DataRow

#Region "data"
    Private Shared Function Rows(ByVal db As String, ByVal sql As String, ByVal ParamArray values() As Object) As DataTable
        Dim t As New DataTable
        Using cn As New SqlConnection(SqlConnectionString(db))
            Dim cmd As New SqlCommand(sql, cn)
            For i = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, values(i))
            Next
            Call New SqlDataAdapter(cmd).Fill(t)
        End Using
        Return t
    End Function

    ''' <summary>The first value of the query, "" when it returns none.</summary>
    Private Shared Function Value(ByVal db As String, ByVal sql As String, ByVal ParamArray values() As Object) As String
        Dim t = Rows(db, sql, values)
        If t.Rows.Count = 0 OrElse IsDBNull(t.Rows(0)(0)) Then Return ""
        Return t.Rows(0)(0).ToString
    End Function

    ''' <summary>
    ''' Fills a list with the first column of the query for the choice (key) it follows; an empty key
    ''' empties it, and so the lists after it.
    ''' </summary>
    Private Shared Sub Fill(ByVal list As ComboBox, ByVal key As String, ByVal db As String, ByVal sql As String, ByVal ParamArray values() As Object)
        list.Tag = key
        list.Items.Clear()
        If key = "" Then Exit Sub
        For Each r As DataRow In Rows(db, sql, values).Rows
            list.Items.Add(If(TypeOf r(0) Is Date, CDate(r(0)).ToString("dd-MMM-yyyy"), r(0).ToString))
        Next
    End Sub
#End Region

#Region "checks"
    ' The checks of the one-candidate screens (reg16): a blank entry passes.
    Private Shared Function validatepin(ByVal pin As String) As String
        If pin <> "" And Not Regex.IsMatch(pin, "^[0-9]{6}$") Then Return "Invalid PIN code"
        Return ""
    End Function

    Private Shared Function validatemobile(ByVal mob As String) As String
        If mob = "" Then Return ""
        If mob.Length <> 10 Then Return "Invalid Mobile number"
        If Not Regex.IsMatch(mob, "^[0-9]*$") Then Return "Do not include spl characters and alphabets in mobile number"
        Return ""
    End Function

    Private Shared Function validateemail(ByVal email As String) As String
        If email <> "" And Not RegexUtilities.IsValidEmail(email) Then Return "Invalid email ID"
        Return ""
    End Function

    ''' <summary>How many registrations are asked for: 0 unless a whole number above zero.</summary>
    Private Function count() As Integer
        If Not Regex.IsMatch(Trim(tnos.Text), "^[0-9]{1,4}$") Then Return 0
        Return CInt(Trim(tnos.Text))
    End Function
#End Region

#Region "school"
    ''' <summary>A changed PIN drops the schools of the one before.</summary>
    Private Sub tpin_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles tpin.TextChanged
        cschool.Tag = Nothing
        cschool.Items.Clear()
        tsch.Text = ""
    End Sub

    ''' <summary>Lists the schools of the PIN in the school register, and "Not Found".</summary>
    Private Sub tpin_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles tpin.LostFocus
        Dim pin = Trim(tpin.Text)
        If pin = "" Or Equals(cschool.Tag, pin) Then Exit Sub
        If validatepin(pin) <> "" Then
            MsgBox(validatepin(pin))
            Exit Sub
        End If
        Fill(cschool, pin, "schoolregister", "select schoolname from clean_schools where schoolpin=@p0 order by schoolname", pin)
        cschool.Items.Add("Not Found")
    End Sub

    ''' <summary>
    ''' A school of the list gives its id; "Not Found" opens the new school's name, address and city
    ''' for Insert.
    ''' </summary>
    Private Sub cschool_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cschool.SelectedIndexChanged, cschool.LostFocus
        Dim notfound = cschool.Text = "Not Found"
        tsname.Enabled = notfound
        tsadd.Enabled = notfound
        tscity.Enabled = notfound
        If cschool.Text = "" Or notfound Then
            tsch.Text = ""
        Else
            tsch.Text = Value("schoolregister", "select id from clean_schools where schoolname=@p0 and schoolpin=@p1", cschool.Text, Trim(tpin.Text))
        End If
    End Sub

    ''' <summary>Insert (school): adds the new school to the school register as Add School does, then picks it.</summary>
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click
        Dim pin = Trim(tpin.Text)
        If pin = "" Or validatepin(pin) <> "" Then
            MsgBox("Invalid PIN code")
            Exit Sub
        End If
        If cschool.Text <> "Not Found" Or Trim(tsname.Text) = "" Or Trim(tsadd.Text) = "" Or Trim(tscity.Text) = "" Then
            MsgBox("Please fill in Name/Address/City/PIN")
            Exit Sub
        End If
        Dim name = StrConv(Trim(tsname.Text), VbStrConv.ProperCase)
        Try
            Dim id = Val(Value("schoolregister", "select max(id) from clean_schools")) + 1
            Rows("schoolregister", "insert into clean_schools (id, schoolname, schooladdress, schoolcity, schoolpin, board, newentry) values (@p0, @p1, @p2, @p3, @p4, @p5, 'Yes')",
                 id, name, StrConv(Trim(tsadd.Text), VbStrConv.ProperCase), StrConv(Trim(tscity.Text), VbStrConv.ProperCase), pin,
                 If(Trim(cboard.Text) = "", CObj(DBNull.Value), StrConv(Trim(cboard.Text), VbStrConv.ProperCase)))
        Catch ex As Exception
            MsgBox("Error in inserting school details.")
            Exit Sub
        End Try
        tsname.Text = ""
        tsadd.Text = ""
        tscity.Text = ""
        cschool.Tag = Nothing
        tpin_LostFocus(tpin, EventArgs.Empty)
        cschool.SelectedItem = name
    End Sub
#End Region

#Region "course"
    ''' <summary>
    ''' Entering the course details: the registration centre and user the registrations are made
    ''' under, and the boards and study centres to pick from (as the registration wizard's course page).
    ''' </summary>
    Private Sub cboard_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles cboard.GotFocus
        trc.Text = Form1.RegCentre.Text
        tregby.Text = Form1.regby.Text
        If cboard.Items.Count = 0 Then LoadTableServer("Select board from boards order by board", "boards", cboard)
        If csc.Items.Count = 0 Then LoadTableServer("select distinct studycentrecode from studycentres", "studycentres", csc)
    End Sub

    Private Sub cboard_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboard.SelectedIndexChanged
        If cclass.Items.Count = 0 Then LoadTableServer("Select class from classes", "classes", cclass)
    End Sub

    ''' <summary>A class lists its programmes that have a test to come (as the registration screen does).</summary>
    Private Sub cclass_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cclass.SelectedIndexChanged, cclass.LostFocus
        If Equals(cprogram.Tag, cclass.Text) Then Exit Sub
        Fill(cprogram, cclass.Text, "sovereign", "select programname from programs where eligibility=@p0 and programcode in (select programcode from schedules where testdate>@p1) order by programname", cclass.Text, Now)
    End Sub

    ''' <summary>A programme lists the test centres of its coming schedules (an L3 user's as well where only stopexceptl3 is clear).</summary>
    Private Sub cprogram_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cprogram.SelectedIndexChanged, cprogram.LostFocus
        If Equals(ctc.Tag, cprogram.Text) Then Exit Sub
        pc = Value("sovereign", "select programcode from programs where programname=@p0", cprogram.Text)
        Dim stopped = If(lev = "L3", "stopexceptl3", "stopall")
        Fill(ctc, cprogram.Text, "sovereign", "select testcentrename from testcentres where testcentrecode in (select testcentrecode from schedules where testdate>@p0 and programcode=@p1 and " & stopped & " is null) order by testcentrename", Now, pc)
    End Sub

    ''' <summary>A test centre lists the programme's coming test dates there.</summary>
    Private Sub ctc_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ctc.SelectedIndexChanged, ctc.LostFocus
        If Equals(ctd.Tag, ctc.Text) Then Exit Sub
        tc = Value("sovereign", "select testcentrecode from testcentres where testcentrename=@p0", ctc.Text)
        Fill(ctd, ctc.Text, "sovereign", "select distinct testdate from schedules where testdate>@p0 and testcentrecode=@p1 and programcode=@p2 and stopall is null order by testdate", Now, tc, pc)
    End Sub

    ''' <summary>
    ''' A test date gives its schedule's fees: the test fee and those after enddate and enddate1
    ''' (fee1, fee2); the one in force today is picked, as the registration wizard tiers them.
    ''' </summary>
    Private Sub ctd_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ctd.SelectedIndexChanged, ctd.LostFocus
        If Equals(tfee.Tag, ctd.Text) Then Exit Sub
        tfee.Tag = ctd.Text
        tfee.Items.Clear()
        schedule = Nothing
        If ctd.Text = "" Then Exit Sub
        tdate = Date.ParseExact(ctd.Text, "dd-MMM-yyyy", Globalization.CultureInfo.CurrentCulture)
        Dim t = Rows("sovereign", "select testfee, enddate, fee1, enddate1, fee2, enddate2, cautiondep, acname, plancode from schedules where programcode=@p0 and testcentrecode=@p1 and testdate=@p2", pc, tc, tdate)
        If t.Rows.Count = 0 Then Exit Sub
        schedule = t.Rows(0)
        Dim pick = -1
        For i = 0 To 4 Step 2
            If Not IsDBNull(schedule(i)) Then
                tfee.Items.Add(Val(schedule(i).ToString))
                If pick < 0 AndAlso (IsDBNull(schedule(i + 1)) OrElse CDate(schedule(i + 1)) >= Today) Then pick = tfee.Items.Count - 1
            End If
        Next
        tfee.SelectedIndex = If(pick < 0, tfee.Items.Count - 1, pick)
    End Sub

    ''' <summary>The fee picked gives the schedule's caution deposit, account and test plan, and the fee per candidate (fee and deposit).</summary>
    Private Sub tfee_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles tfee.SelectedIndexChanged
        If tfee.SelectedIndex < 0 Or schedule Is Nothing Then
            tcd.Text = ""
            tac.Text = ""
            tplan.Text = ""
            tper.Text = ""
            Exit Sub
        End If
        Dim cd = Val(schedule("cautiondep").ToString)
        tcd.Text = cd
        tac.Text = schedule("acname").ToString
        tplan.Text = schedule("plancode").ToString
        tper.Text = tfee.SelectedItem + cd
    End Sub
#End Region

#Region "registrations"
    ''' <summary>The total to collect: the fee per candidate times the registrations asked for.</summary>
    Private Sub tper_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles tper.TextChanged, tnos.TextChanged
        tamt.Text = If(tper.Text = "" Or count() = 0, "", (Val(tper.Text) * count()).ToString)
    End Sub

    Private Sub tnos_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles tnos.LostFocus
        If Trim(tnos.Text) <> "" And count() = 0 Then MsgBox("Please enter how many registrations are required.")
    End Sub

    ''' <summary>The message of the first check the entry fails, "" when it passes.</summary>
    Private Function refusal() As String
        For Each why In {If(Trim(tpin.Text) = "", "Invalid PIN code", validatepin(Trim(tpin.Text))), validatemobile(Trim(omob.Text)), validateemail(Trim(omail.Text))}
            If why <> "" Then Return why
        Next
        If count() = 0 Then Return "Please enter how many registrations are required."
        If tsch.Text = "" Or cclass.Text = "" Or pc = "" Or tc = "" Or csc.Text = "" Or schedule Is Nothing Or tfee.SelectedIndex < 0 Then Return "Atleast one necessary field is empty"
        Return ""
    End Function

    ''' <summary>
    ''' Insert: numbers and saves the registrations asked for, one by one, through the offline
    ''' entry's save (the schedule's sequence, the insert into registration under this centre and
    ''' user, the SID) with this school, class, programme, centres and date; each then takes the fee
    ''' picked and the fee per candidate as its amount. The grid lists them, Records counts them.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button4.Click
        Dim why = refusal()
        If why <> "" Then
            MsgBox(why)
            Exit Sub
        End If
        spin = Trim(tpin.Text)
        schid = CInt(Val(tsch.Text))
        cl = cclass.Text
        sc = csc.Text
        acname = tac.Text
        Button4.Enabled = False
        Dim made As New List(Of String)
        For i = 1 To count()
            QuickMod.dob = Nothing
            Dim v = Vital.register(Me)
            Dim regno = Trim(v.regno)
            Dim failed = v.ecode = True Or regno = ""
            v.Dispose()
            If failed Then Exit For
            Rows("sovereign", "update registration set testfee=@p0, amount=@p1 where regno=@p2", tfee.SelectedItem, Val(tper.Text), regno)
            made.Add(regno)
        Next
        Button4.Enabled = True
        If made.Count = 0 Then Exit Sub
        Dim names = String.Join(",", made.Select(Function(r, i) "@p" & i))
        DataGridView1.DataSource = Rows("sovereign", "select regno, preference1, testcentre, studycentre, testdate, class, schoolid, testfee, cautiondeposit, amount, regcentre, regby, sid from registration where regno in (" & names & ") order by regno", made.Cast(Of Object).ToArray())
        Label32.Text = made.Count & " Records"
    End Sub

    ''' <summary>Clear: empties the screen for the next school.</summary>
    Private Sub Button5_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button5.Click
        ClearAll(Me)
        ' Mono keeps a picked item of a list when its text is set to "".
        For Each list In {cboard, cclass, csc}
            list.SelectedIndex = -1
        Next
        For Each list In {cschool, cprogram, ctc, ctd, tfee}
            list.Tag = Nothing
            list.Items.Clear()
        Next
        schedule = Nothing
        pc = ""
        tc = ""
        DataGridView1.DataSource = Nothing
        DataGridView2.DataSource = Nothing
        Label32.Text = "Records"
    End Sub
#End Region

#Region "search"
    ''' <summary>Registration number, mobile OR mail id: typing in one empties the other two.</summary>
    Private Sub orno_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles orno.TextChanged, omob.TextChanged, omail.TextChanged
        If CType(sender, TextBox).Text = "" Then Exit Sub
        For Each box In {orno, omob, omail}
            If box IsNot sender Then box.Text = ""
        Next
    End Sub

    ''' <summary>Lists the registrations of the number, mobile or mail id entered.</summary>
    Private Sub orno_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles orno.LostFocus, omob.LostFocus, omail.LostFocus
        Dim box = CType(sender, TextBox)
        If Trim(box.Text) = "" Then Exit Sub
        Dim column = If(box Is orno, "regno", If(box Is omob, "candidatemobile", "candidatemailid"))
        DataGridView2.DataSource = Rows("sovereign", "select regno, candidatename, candidatemobile, candidatemailid, testdate, testcentre, preference1, sid from registration where " & column & "=@p0 order by regno", Trim(box.Text))
    End Sub
#End Region
End Class
