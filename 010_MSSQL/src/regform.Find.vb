' Looks up one student and copies the stored record into this form's controls. The date of birth,
' mobile number and the three PIN codes are split into one character per text box. sidfind queries
' studentid directly by student ID. rnofind first queries registration by registration number,
' takes the student ID from column 101, and then runs the same studentid query. Both subs read
' each result from dsMaster2.Tables(0) after calling tempsql, and both set the shared fields sid,
' SIDOLD and eapps_found. The pmob box works as a search box with a placeholder and decides which
' lookup or form to open when it loses focus.
Imports MSSQL.m1
Imports System.Data.OleDb
Imports Microsoft.Office.Interop
Imports System.text
Imports System.Data.SqlClient
Imports Excel = Microsoft.Office.Interop.Excel


Partial Public Class regform
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the form from the studentid row whose studid equals rno. If there is no match, it
    ''' shows a message and puts "SID #" back into prno.
    ''' </summary>
    Sub sidfind(ByVal rno)


        ' Single quotes in rno are doubled before it goes inside the SQL literal, so an input of
        ' AB'1 is sent as studid='AB''1'.
        tempsql("select * from studentid where studid='" & Replace(CStr(rno), "'", "''") & "'", "sidt")

        ' Any row in the first result counts as found. Only row 0 is used later, so if several
        ' rows share a studid, the extra rows are ignored.
        If dsMaster2.Tables(0).Rows.Count > 0 Then
            ' sid is a field shared with the rest of regform, so it keeps the looked-up ID after
            ' this sub returns. That holds even if the blank check below stops the fill.
            sid = rno
            ' A row can match a blank rno only if studid is blank in the table. In that case sid
            ' is set, but the flags stay unchanged and no control is filled.
            If Trim(sid) <> "" Then
                eapps_found = True

                SIDOLD = sid
                ' The query is run again with the "enox" tag, the same tag rnofind uses. The field
                ' reads below therefore work on the same studentid result in both subs, and their
                ' column indexes match.
                tempsql("select * from studentid where studid='" & Replace(CStr(sid), "'", "''") & "'", "enox")

                ' The query is select *, so every Item(n) below depends on the column order of
                ' studentid. Inserting or reordering a column shifts every mapping. A DBNull
                ' column skips its control, so that control keeps whatever an earlier lookup put
                ' there.
                If Not IsDBNull(dsMaster2.Tables(0).Rows(0).Item(1)) Then
                    cname.Text = dsMaster2.Tables(0).Rows(0).Item(1).ToString
                End If
                If Not IsDBNull(dsMaster2.Tables(0).Rows(0).Item(2)) Then
                    fname.Text = dsMaster2.Tables(0).Rows(0).Item(2).ToString
                End If
                If Not IsDBNull(dsMaster2.Tables(0).Rows(0).Item(3)) Then
                    Dim k As DateTime
                    ' The value goes through its string form and is parsed by Convert.ToDateTime
                    ' with the current culture. A stored value that does not parse throws here,
                    ' and the fields below it are not filled.
                    k = Convert.ToDateTime(dsMaster2.Tables(0).Rows(0).Item(3).ToString)
                    Dim dob As New Object
                    ' ddMMyyyy always gives 8 characters for four-digit years. For example, 5
                    ' March 2001 becomes "05032001", so b1 to b8 get 0, 5, 0, 3, 2, 0, 0, 1.
                    dob = k.ToString("ddMMyyyy")
                    b1.Text = dob.ToString.Substring(0, 1)
                    b2.Text = dob.ToString.Substring(1, 1)
                    b3.Text = dob.ToString.Substring(2, 1)
                    b4.Text = dob.ToString.Substring(3, 1)
                    b5.Text = dob.ToString.Substring(4, 1)
                    b6.Text = dob.ToString.Substring(5, 1)
                    b7.Text = dob.ToString.Substring(6, 1)
                    b8.Text = dob.ToString.Substring(7, 1)
                End If
                If Not IsDBNull(dsMaster2.Tables(0).Rows(0).Item(4)) Then
                    ' Only a value equal to 0 shows F. Any other non-null value, for example 1 or
                    ' 2, shows M.
                    If dsMaster2.Tables(0).Rows(0).Item(4) = 0 Then
                        s.Text = "F"
                    Else
                        s.Text = "M"
                    End If
                End If
                If Not IsDBNull(dsMaster2.Tables(0).Rows(0).Item(11)) Then
                    sname.Text = dsMaster2.Tables(0).Rows(0).Item(11)
                End If
                If Not IsDBNull(dsMaster2.Tables(0).Rows(0).Item(7)) Then
                    Dim mob As New Object
                    ' Only the last 10 characters are kept, so a 13-character value keeps
                    ' characters 4 to 13. A value shorter than 10 characters is padded on the
                    ' left with spaces.
                    mob = dsMaster2.Tables(0).Rows(0).Item(7).ToString.PadLeft(10).Substring(dsMaster2.Tables(0).Rows(0).Item(7).ToString.PadLeft(10).Length - 10)
                    ' An empty stored value becomes ten spaces after PadLeft, so Trim gives "" and
                    ' mob1 to mob10 are left untouched.
                    If Trim(mob) <> "" Then
                        mob1.Text = mob.ToString.Substring(0, 1)
                        mob2.Text = mob.ToString.Substring(1, 1)
                        mob3.Text = mob.ToString.Substring(2, 1)
                        mob4.Text = mob.ToString.Substring(3, 1)
                        mob5.Text = mob.ToString.Substring(4, 1)
                        mob6.Text = mob.ToString.Substring(5, 1)
                        mob7.Text = mob.ToString.Substring(6, 1)
                        mob8.Text = mob.ToString.Substring(7, 1)
                        mob9.Text = mob.ToString.Substring(8, 1)
                        mob10.Text = mob.ToString.Substring(9, 1)
                    End If
                End If
                If Not IsDBNull(dsMaster2.Tables(0).Rows(0).Item(8)) Then
                    email.Text = dsMaster2.Tables(0).Rows(0).Item(8)
                End If
                If Not IsDBNull(dsMaster2.Tables(0).Rows(0).Item(10)) Then
                    Dim zip As New Object
                    zip = dsMaster2.Tables(0).Rows(0).Item(10).ToString.PadRight(6)
                    ' A non-blank PIN code shorter than 6 characters is padded with spaces.
                    ' Characters after the sixth are dropped.
                    If Trim(zip) <> "" Then
                        sp1.Text = zip.ToString.Substring(0, 1)
                        sp2.Text = zip.ToString.Substring(1, 1)
                        sp3.Text = zip.ToString.Substring(2, 1)
                        sp4.Text = zip.ToString.Substring(3, 1)
                        sp5.Text = zip.ToString.Substring(4, 1)
                        sp6.Text = zip.ToString.Substring(5, 1)
                    End If
                End If
                ' Columns 16 to 19 go whole into add1, add2, ccity and state. Each assignment
                ' converts the column value to the control's text implicitly.
                If Not IsDBNull(dsMaster2.Tables(0).Rows(0).Item(16)) Then
                    add1.Text = dsMaster2.Tables(0).Rows(0).Item(16)
                End If
                If Not IsDBNull(dsMaster2.Tables(0).Rows(0).Item(17)) Then
                    add2.Text = dsMaster2.Tables(0).Rows(0).Item(17)
                End If
                If Not IsDBNull(dsMaster2.Tables(0).Rows(0).Item(18)) Then
                    ccity.Text = dsMaster2.Tables(0).Rows(0).Item(18)
                End If
                If Not IsDBNull(dsMaster2.Tables(0).Rows(0).Item(19)) Then
                    state.Text = dsMaster2.Tables(0).Rows(0).Item(19)
                End If
                If Not IsDBNull(dsMaster2.Tables(0).Rows(0).Item(21)) Then
                    Dim zip As New Object
                    ' This uses the same six-character rule as the sp boxes. A stored value of
                    ' "5600" gives ap1 to ap4 as 5, 6, 0, 0 and ap5 and ap6 as spaces.
                    zip = dsMaster2.Tables(0).Rows(0).Item(21).ToString.PadRight(6)
                    If Trim(zip) <> "" Then
                        ap1.Text = zip.ToString.Substring(0, 1)
                        ap2.Text = zip.ToString.Substring(1, 1)
                        ap3.Text = zip.ToString.Substring(2, 1)
                        ap4.Text = zip.ToString.Substring(3, 1)
                        ap5.Text = zip.ToString.Substring(4, 1)
                        ap6.Text = zip.ToString.Substring(5, 1)
                    End If
                End If
                ' Column 6 goes whole into phone. Unlike the mobile, it is not split or trimmed to
                ' a length.
                If Not IsDBNull(dsMaster2.Tables(0).Rows(0).Item(6)) Then
                    phone.Text = dsMaster2.Tables(0).Rows(0).Item(6)
                End If

                If Not IsDBNull(dsMaster2.Tables(0).Rows(0).Item(22)) Then
                    pa1.Text = dsMaster2.Tables(0).Rows(0).Item(22)
                End If
                If Not IsDBNull(dsMaster2.Tables(0).Rows(0).Item(23)) Then
                    pa2.Text = dsMaster2.Tables(0).Rows(0).Item(23)
                End If
                If Not IsDBNull(dsMaster2.Tables(0).Rows(0).Item(24)) Then
                    pcity.Text = dsMaster2.Tables(0).Rows(0).Item(24)
                End If
                If Not IsDBNull(dsMaster2.Tables(0).Rows(0).Item(25)) Then
                    pstate.Text = dsMaster2.Tables(0).Rows(0).Item(25)
                End If
                If Not IsDBNull(dsMaster2.Tables(0).Rows(0).Item(27)) Then
                    Dim zip As New Object
                    ' This follows the same padding and cut at six characters for pp1 to pp6. A
                    ' value of "1234567" fills pp1 to pp6 with 1 to 6, and the 7 is dropped.
                    zip = dsMaster2.Tables(0).Rows(0).Item(27).ToString.PadRight(6)
                    If Trim(zip) <> "" Then
                        pp1.Text = zip.ToString.Substring(0, 1)
                        pp2.Text = zip.ToString.Substring(1, 1)
                        pp3.Text = zip.ToString.Substring(2, 1)
                        pp4.Text = zip.ToString.Substring(3, 1)
                        pp5.Text = zip.ToString.Substring(4, 1)
                        pp6.Text = zip.ToString.Substring(5, 1)
                    End If
                End If
                ' Column 43 sits out of sequence with the other pa/pcity/pstate columns, 22 to 27,
                ' so it must be checked separately if the table layout changes.
                If Not IsDBNull(dsMaster2.Tables(0).Rows(0).Item(43)) Then
                    pphone.Text = dsMaster2.Tables(0).Rows(0).Item(43)
                End If

                If Not IsDBNull(dsMaster2.Tables(0).Rows(0).Item(12)) Then
                    sadd.Text = dsMaster2.Tables(0).Rows(0).Item(12)
                End If
                If Not IsDBNull(dsMaster2.Tables(0).Rows(0).Item(13)) Then
                    scity.Text = dsMaster2.Tables(0).Rows(0).Item(13)
                End If

                ' Columns 81 to 85 fill tphy, tche, tmat, tbio and tprince in that order, with no
                ' formatting.
                If Not IsDBNull(dsMaster2.Tables(0).Rows(0).Item(81)) Then
                    tphy.Text = dsMaster2.Tables(0).Rows(0).Item(81)
                End If

                If Not IsDBNull(dsMaster2.Tables(0).Rows(0).Item(82)) Then
                    tche.Text = dsMaster2.Tables(0).Rows(0).Item(82)
                End If

                If Not IsDBNull(dsMaster2.Tables(0).Rows(0).Item(83)) Then
                    tmat.Text = dsMaster2.Tables(0).Rows(0).Item(83)
                End If

                If Not IsDBNull(dsMaster2.Tables(0).Rows(0).Item(84)) Then
                    tbio.Text = dsMaster2.Tables(0).Rows(0).Item(84)
                End If

                If Not IsDBNull(dsMaster2.Tables(0).Rows(0).Item(85)) Then
                    tprince.Text = dsMaster2.Tables(0).Rows(0).Item(85)
                End If
            End If


        Else
            ' This runs only when the first query returns no row. sid, SIDOLD and eapps_found keep
            ' whatever values they had before.
            MsgBox("SID not found.")
            prno.Text = "SID #"
            prno.Focus()

        End If
    End Sub

    ''' <summary>
    ''' Finds a registration row by regno, reads its student ID, and fills the form from studentid
    ''' with the same column mapping as sidfind.
    ''' </summary>
    Sub rnofind(ByVal rno)


        ' Quotes in the registration number are doubled the same way as in sidfind before the
        ' "enot" query.
        tempsql("select * from registration where regno='" & Replace(CStr(rno), "'", "''") & "'", "enot")

        If dsMaster2.Tables(0).Rows.Count > 0 Then
            ' Column 101 of the registration row holds the student ID. DBNull.ToString gives an
            ' empty string, so a null column falls through the blank check below, and nothing is
            ' filled or reported.
            sid = dsMaster2.Tables(0).Rows(0).Item(101).ToString
            If Trim(sid) <> "" Then
                eapps_found = True
                ' SIDOLD and eapps_found are set before the studentid query runs. They stay set
                ' even if the check below then exits with "SID not found."
                SIDOLD = sid
                ' After this call the code reads dsMaster2.Tables(0) as the studentid result, not
                ' the registration row. Every index from here on refers to studentid columns.
                tempsql("select * from studentid where studid='" & Replace(CStr(sid), "'", "''") & "'", "enox")

                ' A student ID with no matching studentid row is reported as not found.
                If dsMaster2.Tables(0).Rows.Count = 0 Then
                    MsgBox("SID not found.")
                    Exit Sub
                End If
                If Not IsDBNull(dsMaster2.Tables(0).Rows(0).Item(1)) Then
                    cname.Text = dsMaster2.Tables(0).Rows(0).Item(1).ToString
                End If
                If Not IsDBNull(dsMaster2.Tables(0).Rows(0).Item(2)) Then
                    fname.Text = dsMaster2.Tables(0).Rows(0).Item(2).ToString
                End If
                If Not IsDBNull(dsMaster2.Tables(0).Rows(0).Item(3)) Then
                    Dim k As DateTime
                    ' This uses the same culture-based parse and ddMMyyyy split as sidfind, so an
                    ' unparsable stored date throws here too.
                    k = Convert.ToDateTime(dsMaster2.Tables(0).Rows(0).Item(3).ToString)
                    Dim dob As New Object
                    dob = k.ToString("ddMMyyyy")
                    b1.Text = dob.ToString.Substring(0, 1)
                    b2.Text = dob.ToString.Substring(1, 1)
                    b3.Text = dob.ToString.Substring(2, 1)
                    b4.Text = dob.ToString.Substring(3, 1)
                    b5.Text = dob.ToString.Substring(4, 1)
                    b6.Text = dob.ToString.Substring(5, 1)
                    b7.Text = dob.ToString.Substring(6, 1)
                    b8.Text = dob.ToString.Substring(7, 1)
                End If
                If Not IsDBNull(dsMaster2.Tables(0).Rows(0).Item(4)) Then
                    If dsMaster2.Tables(0).Rows(0).Item(4) = 0 Then
                        s.Text = "F"
                    Else
                        s.Text = "M"
                    End If
                End If
                If Not IsDBNull(dsMaster2.Tables(0).Rows(0).Item(11)) Then
                    sname.Text = dsMaster2.Tables(0).Rows(0).Item(11)
                End If
                If Not IsDBNull(dsMaster2.Tables(0).Rows(0).Item(7)) Then
                    Dim mob As New Object
                    ' This keeps the last ten characters, as in sidfind. An 8-digit stored value
                    ' becomes two spaces followed by the digits, so mob1 and mob2 show spaces.
                    mob = dsMaster2.Tables(0).Rows(0).Item(7).ToString.PadLeft(10).Substring(dsMaster2.Tables(0).Rows(0).Item(7).ToString.PadLeft(10).Length - 10)
                    If Trim(mob) <> "" Then
                        mob1.Text = mob.ToString.Substring(0, 1)
                        mob2.Text = mob.ToString.Substring(1, 1)
                        mob3.Text = mob.ToString.Substring(2, 1)
                        mob4.Text = mob.ToString.Substring(3, 1)
                        mob5.Text = mob.ToString.Substring(4, 1)
                        mob6.Text = mob.ToString.Substring(5, 1)
                        mob7.Text = mob.ToString.Substring(6, 1)
                        mob8.Text = mob.ToString.Substring(7, 1)
                        mob9.Text = mob.ToString.Substring(8, 1)
                        mob10.Text = mob.ToString.Substring(9, 1)
                    End If
                End If
                If Not IsDBNull(dsMaster2.Tables(0).Rows(0).Item(8)) Then
                    email.Text = dsMaster2.Tables(0).Rows(0).Item(8)
                End If
                If Not IsDBNull(dsMaster2.Tables(0).Rows(0).Item(10)) Then
                    Dim zip As New Object
                    ' The six-box PIN split repeats the sp rule from sidfind. Both copies must
                    ' change together to keep the two lookups consistent.
                    zip = dsMaster2.Tables(0).Rows(0).Item(10).ToString.PadRight(6)
                    If Trim(zip) <> "" Then
                        sp1.Text = zip.ToString.Substring(0, 1)
                        sp2.Text = zip.ToString.Substring(1, 1)
                        sp3.Text = zip.ToString.Substring(2, 1)
                        sp4.Text = zip.ToString.Substring(3, 1)
                        sp5.Text = zip.ToString.Substring(4, 1)
                        sp6.Text = zip.ToString.Substring(5, 1)
                    End If
                End If
                If Not IsDBNull(dsMaster2.Tables(0).Rows(0).Item(16)) Then
                    add1.Text = dsMaster2.Tables(0).Rows(0).Item(16)
                End If
                If Not IsDBNull(dsMaster2.Tables(0).Rows(0).Item(17)) Then
                    add2.Text = dsMaster2.Tables(0).Rows(0).Item(17)
                End If
                If Not IsDBNull(dsMaster2.Tables(0).Rows(0).Item(18)) Then
                    ccity.Text = dsMaster2.Tables(0).Rows(0).Item(18)
                End If
                If Not IsDBNull(dsMaster2.Tables(0).Rows(0).Item(19)) Then
                    state.Text = dsMaster2.Tables(0).Rows(0).Item(19)
                End If
                If Not IsDBNull(dsMaster2.Tables(0).Rows(0).Item(21)) Then
                    Dim zip As New Object
                    zip = dsMaster2.Tables(0).Rows(0).Item(21).ToString.PadRight(6)
                    If Trim(zip) <> "" Then
                        ap1.Text = zip.ToString.Substring(0, 1)
                        ap2.Text = zip.ToString.Substring(1, 1)
                        ap3.Text = zip.ToString.Substring(2, 1)
                        ap4.Text = zip.ToString.Substring(3, 1)
                        ap5.Text = zip.ToString.Substring(4, 1)
                        ap6.Text = zip.ToString.Substring(5, 1)
                    End If
                End If
                If Not IsDBNull(dsMaster2.Tables(0).Rows(0).Item(6)) Then
                    phone.Text = dsMaster2.Tables(0).Rows(0).Item(6)
                End If

                If Not IsDBNull(dsMaster2.Tables(0).Rows(0).Item(22)) Then
                    pa1.Text = dsMaster2.Tables(0).Rows(0).Item(22)
                End If
                If Not IsDBNull(dsMaster2.Tables(0).Rows(0).Item(23)) Then
                    pa2.Text = dsMaster2.Tables(0).Rows(0).Item(23)
                End If
                If Not IsDBNull(dsMaster2.Tables(0).Rows(0).Item(24)) Then
                    pcity.Text = dsMaster2.Tables(0).Rows(0).Item(24)
                End If
                If Not IsDBNull(dsMaster2.Tables(0).Rows(0).Item(25)) Then
                    pstate.Text = dsMaster2.Tables(0).Rows(0).Item(25)
                End If
                If Not IsDBNull(dsMaster2.Tables(0).Rows(0).Item(27)) Then
                    Dim zip As New Object
                    zip = dsMaster2.Tables(0).Rows(0).Item(27).ToString.PadRight(6)
                    If Trim(zip) <> "" Then
                        pp1.Text = zip.ToString.Substring(0, 1)
                        pp2.Text = zip.ToString.Substring(1, 1)
                        pp3.Text = zip.ToString.Substring(2, 1)
                        pp4.Text = zip.ToString.Substring(3, 1)
                        pp5.Text = zip.ToString.Substring(4, 1)
                        pp6.Text = zip.ToString.Substring(5, 1)
                    End If
                End If
                If Not IsDBNull(dsMaster2.Tables(0).Rows(0).Item(43)) Then
                    pphone.Text = dsMaster2.Tables(0).Rows(0).Item(43)
                End If

                If Not IsDBNull(dsMaster2.Tables(0).Rows(0).Item(12)) Then
                    sadd.Text = dsMaster2.Tables(0).Rows(0).Item(12)
                End If
                If Not IsDBNull(dsMaster2.Tables(0).Rows(0).Item(13)) Then
                    scity.Text = dsMaster2.Tables(0).Rows(0).Item(13)
                End If

                ' The same five columns, 81 to 85, are copied here as in sidfind. Keep the indexes
                ' in both subs in step.
                If Not IsDBNull(dsMaster2.Tables(0).Rows(0).Item(81)) Then
                    tphy.Text = dsMaster2.Tables(0).Rows(0).Item(81)
                End If

                If Not IsDBNull(dsMaster2.Tables(0).Rows(0).Item(82)) Then
                    tche.Text = dsMaster2.Tables(0).Rows(0).Item(82)
                End If

                If Not IsDBNull(dsMaster2.Tables(0).Rows(0).Item(83)) Then
                    tmat.Text = dsMaster2.Tables(0).Rows(0).Item(83)
                End If

                If Not IsDBNull(dsMaster2.Tables(0).Rows(0).Item(84)) Then
                    tbio.Text = dsMaster2.Tables(0).Rows(0).Item(84)
                End If

                If Not IsDBNull(dsMaster2.Tables(0).Rows(0).Item(85)) Then
                    tprince.Text = dsMaster2.Tables(0).Rows(0).Item(85)
                End If
            End If


        Else
            ' This shows only when regno has no registration row. A found row with a blank student
            ' ID shows no message.
            MsgBox("Registration number not found.")

        End If
    End Sub

    ''' <summary>
    ''' The placeholder text must match the string in pmob_LostFocus exactly, or the box is never
    ''' cleared and never restored. Focusing the box disables prno and peno, so only one search
    ''' field is in use at a time.
    ''' </summary>
    Private Sub pmob_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles pmob.GotFocus
        If pmob.Text = "regno/mobile/email" Then
            pmob.Text = ""
            pmob.ForeColor = Color.Black
            prno.Enabled = False
            peno.Enabled = False
            pmob.Enabled = True
        End If
    End Sub

    Private Sub pmob_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles pmob.LostFocus
        ' Either a blank entry or the untouched placeholder resets the box to gray placeholder
        ' text, enables all three search fields again, and moves focus to peno.
        If Trim(pmob.Text) = "" Or pmob.Text = "regno/mobile/email" Then
            pmob.Text = "regno/mobile/email"
            pmob.ForeColor = Color.Gray
            peno.Enabled = True
            prno.Enabled = True
            pmob.Enabled = True
            peno.Focus()
        Else
            ' A real entry keeps prno and peno disabled. Focus then goes to cname after the lookup
            ' or form is shown.
            peno.Enabled = False
            prno.Enabled = False
            ' A numeric entry whose trimmed length is exactly 19 is treated as a registration
            ' number and passed to rnofind. And evaluates both sides, so IsNumeric always runs
            ' first.
            If (IsNumeric(pmob.Text) And Trim(pmob.Text).Length = 19) Then
                rnofind(Trim(pmob.Text))

            Else
                ' Other numeric entries, such as a 10-digit number, show mobile. Anything
                ' non-numeric, such as text containing @, shows cmail. The text itself is not
                ' passed to either.
                If IsNumeric(pmob.Text) Then
                    mobile.Show()
                Else
                    cmail.Show()
                End If

            End If

            cname.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Only shows regs; nothing from this form is handed to it or read back here.
    ''' </summary>
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        regs.Show()
    End Sub

    Private Sub lclass_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles lclass.LostFocus

    End Sub
End Class
