Imports System.Data.SqlClient

''' <summary>
''' What the registration entry screens of the same boxes (TCRegNew, RegEditN, eAppsN) do as the
''' user leaves a box, and the online applications that eApps Entry and eApps take: an application
''' is a row of eapps (its number tregno, centdown 1 once a centre has registered it) whose details
''' are kept in cTableMirror, in registration's column order, under that number.
''' </summary>
Module regentry

    ''' <summary>The digit boxes of one number (stem1 .. stemN) joined, e.g. Joined(f, "mob", 10).</summary>
    Function Joined(ByVal f As Form, ByVal stem As String, ByVal count As Integer) As String
        Dim s As String = ""
        For i = 1 To count
            Dim found() As Control = f.Controls.Find(stem & i, True)
            If found.Length > 0 Then s &= Trim(found(0).Text)
        Next
        Return s
    End Function

    ''' <summary>
    ''' The club of the entry screens that share regform's digit boxes (regform, offreg, TCRegNew,
    ''' eAppsN): programme, class, study and test centre, the PINs, mobile and the instrument's number
    ''' joined into the form's fields of those names (pc, cl, sc, tc, spin, cpin, ppin, lpin, cmob,
    ''' insno; a field the form lacks is passed over), rc the installation's centre, and the
    ''' instrument's date, date of birth and test date (ddMMyyyy) into insdt, dob and tdate. A missing
    ''' programme, test centre, test date or candidate name shows its message and gives False.
    ''' </summary>
    Function ClubEntry(ByVal f As Form) As Boolean
        Dim put = Sub(name As String, value As Object)
                      Dim fi = f.GetType().GetField(name)
                      If fi IsNot Nothing Then fi.SetValue(f, value)
                  End Sub
        For Each n In {({"pc", "p", "4"}), ({"cl", "c", "2"}), ({"sc", "s", "2"}), ({"tc", "t", "3"}), ({"spin", "sp", "6"}),
                       ({"cpin", "ap", "6"}), ({"ppin", "pp", "6"}), ({"lpin", "lp", "6"}), ({"cmob", "mob", "10"}), ({"insno", "n", "6"})}
            put(n(0), Joined(f, n(1), CInt(n(2))))
        Next
        put("rc", DEFAULTRCCODE)
        Dim ci = Globalization.CultureInfo.InvariantCulture
        Dim d As Date
        For Each n In {({"insdt", "i"}), ({"dob", "b"})}
            d = Nothing
            Date.TryParseExact(Joined(f, n(1), 8), "ddMMyyyy", ci, Globalization.DateTimeStyles.None, d)
            put(n(0), d)
        Next
        Dim ok = Date.TryParseExact(Joined(f, "d", 2) & Joined(f, "m", 2) & Joined(f, "y", 4), "ddMMyyyy", ci, Globalization.DateTimeStyles.None, d)
        put("tdate", d)
        If Joined(f, "p", 4).Length <> 4 Or Joined(f, "t", 3).Length <> 3 Or Not ok Or Trim(f.Controls.Find("cname", True)(0).Text) = "" Then
            MsgBox("Please fill in the Program code, Test centre, Test date and the Candidate name.")
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Numbers and saves an entry screen's registration through the offline entry's save
    ''' (Vital.register: the schedule's sequence, programme+"04"+test centre+ddMMyy+4 digits, the
    ''' insert, the SID), the entry's date of birth first put where that save reads it, and shows
    ''' the number in the screen's r boxes; the date of birth is cleared after that save. The number,
    ''' or "" when the save is refused.
    ''' </summary>
    Function RegisterEntry(ByVal f As Form, ByVal dob As Date) As String
        QuickMod.dob = dob
        Dim v = Vital.register(f)
        QuickMod.dob = Nothing
        Dim regno As String = If(v.ecode = True, "", Trim(v.regno))
        v.Dispose()
        If regno <> "" Then Spread(f, "r", 19, regno)
        Return regno
    End Function

    ''' <summary>Puts a number into its digit boxes, one character a box.</summary>
    Sub Spread(ByVal f As Form, ByVal stem As String, ByVal count As Integer, ByVal value As String)
        For i = 1 To count
            Dim found() As Control = f.Controls.Find(stem & i, True)
            If found.Length > 0 Then found(0).Text = If(i <= Len(value), Mid(value, i, 1), "")
        Next
    End Sub

    ''' <summary>
    ''' Payment mode (cmode) left: any mode but CASH unlocks the instrument's number (n1-n6), date
    ''' (i1-i8) and bank, whose list is loaded; CASH locks them; a blank mode is refused, as
    ''' regform's mode does.
    ''' </summary>
    Sub ModeLeft(ByVal cmode As ComboBox)
        Dim f As Form = cmode.FindForm()
        If f Is Nothing Then Exit Sub
        Dim mode As String = UCase(Trim(cmode.Text))
        If mode = "" Then
            MsgBox("Mode cannot be blank")
            Exit Sub
        End If
        For Each n In New String() {"n1", "n2", "n3", "n4", "n5", "n6", "i1", "i2", "i3", "i4", "i5", "i6", "i7", "i8", "cbank"}
            Dim found() As Control = f.Controls.Find(n, True)
            If found.Length > 0 Then found(0).Enabled = (mode <> "CASH")
        Next
        If mode <> "CASH" Then
            Dim bank() As Control = f.Controls.Find("cbank", True)
            If bank.Length > 0 Then QuickMod.LoadTableServer("Select distinct bankname from banks", "banks", bank(0))
            Dim n1() As Control = f.Controls.Find("n1", True)
            If n1.Length > 0 Then n1(0).Focus()
        End If
    End Sub

    ''' <summary>
    ''' E-mail left: a blank box gets its placeholder back; an address that is not one is warned
    ''' of (editregnew's rule) and kept as typed.
    ''' </summary>
    Sub MailLeft(ByVal email As TextBox)
        If Trim(email.Text) = "" Or Trim(email.Text) = "email ID" Then
            email.Text = "email ID"
            email.ForeColor = Color.Gray
        ElseIf Not RegexUtilities.IsValidEmail(Trim(email.Text)) Then
            MsgBox("Please enter a valid emailid")
        End If
    End Sub

    ''' <summary>The eligible class of a programme: progclass's third column, as TCRegNew's Load reads it.</summary>
    Function ProgramClass(ByVal pc As String) As String
        Dim t As New DataTable
        Using cn As New SqlConnection(SqlConnectionString("sovereign"))
            Dim da As New SqlDataAdapter("select * from progclass where programcode=@pc", cn)
            da.SelectCommand.Parameters.AddWithValue("@pc", Trim(pc))
            da.Fill(t)
        End Using
        If t.Rows.Count = 0 OrElse t.Columns.Count < 3 OrElse IsDBNull(t.Rows(0)(2)) Then Return ""
        Return Trim(t.Rows(0)(2).ToString)
    End Function

    ''' <summary>
    ''' The first online application no centre has taken yet (centdown 0 or blank): its row of
    ''' cTableMirror (registration's columns, regno its number); Nothing when none waits.
    ''' </summary>
    Function NextApplication() As DataRow
        Dim t As New DataTable
        Using cn As New SqlConnection(SqlConnectionString("sovereign"))
            Dim da As New SqlDataAdapter("select m.* from eapps e, ctablemirror m where m.regno=e.tregno and (e.centdown is null or e.centdown=0) order by e.tregno", cn)
            da.Fill(t)
        End Using
        If t.Rows.Count = 0 Then Return Nothing
        Return t.Rows(0)
    End Function

    ''' <summary>The text of a column of an application's row; blank for a null.</summary>
    Function AppField(ByVal app As DataRow, ByVal column As String) As String
        If IsDBNull(app(column)) Then Return ""
        Return Trim(app(column).ToString)
    End Function

    ''' <summary>Marks an online application taken by this centre (centdown 1).</summary>
    Sub MarkTaken(ByVal tregno As String)
        Using cn As New SqlConnection(SqlConnectionString("sovereign"))
            Dim cmd As New SqlCommand("update eapps set centdown=1 where tregno=@t", cn)
            cmd.Parameters.AddWithValue("@t", Trim(tregno))
            cn.Open()
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>
    ''' The entry's fields that the offline entry's save (Vital) leaves out, written into the row it
    ''' has just saved (regno) in one update: the candidate's and school's phones, the permanent and
    ''' local addresses (pp, lp the PINs' digit boxes), the parents' details, board, percentage and
    ''' the teachers, in the columns and cases of RegEditN's saver (the parents' page's father's name
    ''' and the teachers in saveeapps's columns, 48 and 116-120). A blank box or its placeholder
    ''' leaves the column as the save left it.
    ''' </summary>
    Sub SaveDetails(ByVal f As Form, ByVal regno As String)
        Dim cols(,) As String = {{"cphone", "candidatephone", ""}, {"sphone", "schoolphone", ""}, _
            {"pa1", "permanentaddress1", "U"}, {"pa2", "permanentaddress2", "U"}, {"pcity", "permanentcity", "P"}, {"pstate", "permanentstate", "P"}, {"pp", "permanentpin", ""}, _
            {"la1", "localaddress1", "U"}, {"la2", "localaddress2", "U"}, {"lcity", "localcity", "P"}, {"lstate", "localstate", "P"}, {"lp", "localpin", ""}, _
            {"gname", "fahername", "P"}, {"facd", "fatheracademic", "U"}, {"focc", "fatheroccupation", "U"}, {"fdesig", "fatherdesignation", "U"}, {"forg", "fatherorganization", "U"}, _
            {"foffa1", "fatherofficeaddress1", "U"}, {"foffa2", "fatherofficeaddress2", "U"}, {"foffa3", "fatherofficeaddress3", "U"}, {"fphone", "fatherphone", ""}, _
            {"foffphone", "fatheroffphone", ""}, {"foffextn", "fatheroffphoneextn", ""}, {"fmob", "fathermobile", ""}, {"femail", "fathermail", "L"}, _
            {"mname", "mothername", "P"}, {"macd", "motheracademic", "U"}, {"mocc", "motheroccupation", "U"}, {"mdesig", "motherdesignation", "U"}, {"morg", "motherorganization", "U"}, _
            {"moffa1", "motherofficeaddress1", "U"}, {"moffa2", "motherofficeaddress2", "U"}, {"moffa3", "motherofficeaddress3", "U"}, {"mphone", "motherphone", ""}, _
            {"moffphone", "motheroffphone", ""}, {"moffextn", "motheroffphoneextn", ""}, {"mmob", "mothermobile", ""}, {"memail", "mothermail", "L"}, _
            {"cboard", "board", ""}, {"per", "percentage", ""}, {"tphy", "phyteacher", ""}, {"tche", "chemteacher", ""}, {"tmat", "mathteacher", ""}, {"tbio", "bioteacher", ""}, {"tprince", "principal", ""}}
        Dim placeholders() As String = {"LINE 1", "LINE 2", "CITY", "PHYSICS", "CHEMISTRY", "MATHS", "BIOLOGY"}
        Dim sets As New List(Of String)
        Dim cmd As New SqlCommand
        For i = 0 To cols.GetUpperBound(0)
            Dim found() As Control = f.Controls.Find(cols(i, 0), True)
            Dim v As String = If(found.Length > 0, Trim(found(0).Text), Joined(f, cols(i, 0), 6))
            If v = "" Or Array.IndexOf(placeholders, UCase(v)) >= 0 Then Continue For
            If cols(i, 2) = "U" Then v = v.ToUpper Else If cols(i, 2) = "L" Then v = v.ToLower Else If cols(i, 2) = "P" Then v = StrConv(v, VbStrConv.ProperCase)
            sets.Add(cols(i, 1) & "=@v" & i)
            cmd.Parameters.AddWithValue("@v" & i, v)
        Next
        If sets.Count = 0 Then Exit Sub
        cmd.CommandText = "update registration set " & String.Join(", ", sets) & " where regno=@regno"
        cmd.Parameters.AddWithValue("@regno", Trim(regno))
        Try
            Using cn As New SqlConnection(SqlConnectionString("sovereign"))
                cmd.Connection = cn
                cn.Open()
                cmd.ExecuteNonQuery()
            End Using
        Catch
            MsgBox("Error in non vital.")
        End Try
    End Sub
End Module
