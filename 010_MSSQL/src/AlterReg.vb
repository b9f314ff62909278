' Looks up one person's record in SQL Server and copies it into this form's input boxes, starting
' from a registration number, an SID or another number. rnofind1 and enofind1 each run a first
' table-valued function, fn_reg or fn_eno, only to read an SID from one column, then pass it to
' fn_sid; sidfind1 calls fn_sid directly. All three spread the same fn_sid row over the same
' controls, one character per box for the birth date, the mobile number and the six-character
' value in column 11. They share the adapters da1 and da2, the tables dt1 and dt2, and the values
' sid, SIDOLD and eapps_found, which each lookup overwrites in its own way.
Imports System.Data.SqlClient

Partial Public Class AlterReg
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents lets event handlers attach to these controls through Handles clauses.
    ''' </summary>
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents cmode As System.Windows.Forms.ComboBox
    Friend WithEvents i4 As System.Windows.Forms.TextBox
    Friend WithEvents i3 As System.Windows.Forms.TextBox
    Friend WithEvents i2 As System.Windows.Forms.TextBox
    Friend WithEvents i1 As System.Windows.Forms.TextBox
    Friend WithEvents i8 As System.Windows.Forms.TextBox
    Friend WithEvents i6 As System.Windows.Forms.TextBox
    Friend WithEvents i7 As System.Windows.Forms.TextBox
    Friend WithEvents i5 As System.Windows.Forms.TextBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents n6 As System.Windows.Forms.TextBox
    Friend WithEvents famount As System.Windows.Forms.TextBox
    Friend WithEvents n5 As System.Windows.Forms.TextBox
    Friend WithEvents n4 As System.Windows.Forms.TextBox
    Friend WithEvents n2 As System.Windows.Forms.TextBox
    Friend WithEvents n3 As System.Windows.Forms.TextBox
    Friend WithEvents n1 As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button

    ''' <summary>
    ''' Resolves a registration number to an SID with fn_reg, then loads that SID's details with
    ''' fn_sid. If fn_reg returns no rows, or the SID is blank, the form and the shared values stay
    ''' unchanged and no message appears. Only a miss in fn_sid shows a message. By then eapps_found
    ''' is already True and SIDOLD holds the fn_reg value, and neither is reset.
    ''' </summary>
    Public Sub rnofind1(ByVal rno)
        Dim con1 As New SqlConnection(CN3)
        ' The value goes in as a parameter rather than being joined into the SQL text. Fill opens
        ' and closes the connection itself, so no Open call is needed.
        da1 = New SqlDataAdapter("SELECT * FROM fn_reg(@rno)", con1)
        da1.SelectCommand.CommandType = CommandType.Text
        ' rno has no declared type, so Convert.ToString turns whatever the caller passes into the
        ' text parameter.
        da1.SelectCommand.Parameters.AddWithValue("@rno", Convert.ToString(rno))
        dt1 = New DataTable
        da1.Fill(dt1)

        If dt1.Rows.Count > 0 Then
            ' Index 1 is the second column of fn_reg's result. Only the first row is read, even
            ' when more rows match.
            sid = dt1.Rows(0)(1).ToString

            If Trim(sid) = "" Then
            Else
                eapps_found = True
                SIDOLD = sid

                Dim con2 As New SqlConnection(CN3)
                da2 = New SqlDataAdapter("SELECT * FROM fn_sid(@sid)", con2)
                da2.SelectCommand.CommandType = CommandType.Text
                da2.SelectCommand.Parameters.AddWithValue("@sid", Convert.ToString(sid))
                dt2 = New DataTable
                da2.Fill(dt2)

                If dt2.Rows.Count > 0 Then
                    ' sid is replaced with fn_sid's own column 0, so later code sees the SID as
                    ' fn_sid returns it rather than as fn_reg held it.
                    sid = dt2.Rows(0)(0).ToString
                    eapps_found = True
                    SIDOLD = sid

                    ' Each field is written only when its column is not NULL. The form is not
                    ' cleared first, so a NULL column leaves whatever the box held from an earlier
                    ' lookup.
                    If Not IsDBNull(dt2.Rows(0)(1)) Then
                        cname.Text = dt2.Rows(0)(1).ToString
                    End If

                    If Not IsDBNull(dt2.Rows(0)(2)) Then
                        fname.Text = dt2.Rows(0)(2).ToString
                    End If

                    If Not IsDBNull(dt2.Rows(0)(3)) Then
                        ' The date goes to text and back, then ddMMyyyy gives exactly eight
                        ' digits, one per box from b1 to b8. For 5 March 1990 the string is
                        ' "05031990", so b1 = "0", b2 = "5", b3 = "0", b4 = "3", and b5 to b8 hold
                        ' 1990.
                        Dim bdate As Date = Convert.ToDateTime(dt2.Rows(0)(3).ToString)
                        Dim s As String = bdate.ToString("ddMMyyyy")

                        b1.Text = s.ToString.Substring(0, 1)
                        b2.Text = s.ToString.Substring(1, 1)
                        b3.Text = s.ToString.Substring(2, 1)
                        b4.Text = s.ToString.Substring(3, 1)
                        b5.Text = s.ToString.Substring(4, 1)
                        b6.Text = s.ToString.Substring(5, 1)
                        b7.Text = s.ToString.Substring(6, 1)
                        b8.Text = s.ToString.Substring(7, 1)
                    End If

                    If Not IsDBNull(dt2.Rows(0)(4)) Then
                        ' A value of 0 shows "F" and any other value shows "M". The local string s
                        ' from the birth-date block is out of scope here, so this s names another
                        ' member with a Text property, not that string.
                        If dt2.Rows(0)(4) = 0 Then
                            s.Text = "F"
                        Else
                            s.Text = "M"
                        End If
                    End If

                    If Not IsDBNull(dt2.Rows(0)(5)) Then
                        ' Keeps only the last 10 characters, so a prefix is dropped:
                        ' "+911234567890" becomes "1234567890". A shorter value fills no box.
                        Dim mm As String = Strings.Right(dt2.Rows(0)(5).ToString, 10)
                        If Len(mm) = 10 Then
                            mob1.Text = mm.ToString.Substring(0, 1)
                            mob2.Text = mm.ToString.Substring(1, 1)
                            mob3.Text = mm.ToString.Substring(2, 1)
                            mob4.Text = mm.ToString.Substring(3, 1)
                            mob5.Text = mm.ToString.Substring(4, 1)
                            mob6.Text = mm.ToString.Substring(5, 1)
                            mob7.Text = mm.ToString.Substring(6, 1)
                            mob8.Text = mm.ToString.Substring(7, 1)
                            mob9.Text = mm.ToString.Substring(8, 1)
                            mob10.Text = mm.ToString.Substring(9, 1)
                        End If
                    End If

                    If Not IsDBNull(dt2.Rows(0)(6)) Then
                        email.Text = dt2.Rows(0)(6)
                    End If


                    If Not IsDBNull(dt2.Rows(0)(7)) Then
                        add1.Text = dt2.Rows(0)(7)
                    End If


                    If Not IsDBNull(dt2.Rows(0)(8)) Then
                        add2.Text = dt2.Rows(0)(8)

                    End If

                    If Not IsDBNull(dt2.Rows(0)(9)) Then
                        ccity.Text = dt2.Rows(0)(9)

                    End If

                    If Not IsDBNull(dt2.Rows(0)(10)) Then
                        state.Text = dt2.Rows(0)(10)

                    End If


                    If Not IsDBNull(dt2.Rows(0)(11)) Then
                        Dim ap As String = dt2.Rows(0)(11).ToString
                        ' A non-blank value is split into its first six characters, one per box
                        ' from ap1 to ap6. It must hold at least six characters, and any past the
                        ' sixth are not shown.
                        If Not Trim(ap) = "" Then
                            ap1.Text = ap.ToString.Substring(0, 1)
                            ap2.Text = ap.ToString.Substring(1, 1)
                            ap3.Text = ap.ToString.Substring(2, 1)
                            ap4.Text = ap.ToString.Substring(3, 1)
                            ap5.Text = ap.ToString.Substring(4, 1)
                            ap6.Text = ap.ToString.Substring(5, 1)
                        End If
                    End If


                    ' Focus moves to cname only after the whole row has been copied in.
                    cname.Focus()


                Else
                    ' On a miss, pmob gets its hint text back and sid is cleared, so no SID is
                    ' left set for the failed number.
                    MsgBox("Registration number not found.")
                    pmob.Text = "regno/mobile/email"
                    sid = ""

                    Exit Sub

                End If
            End If

        End If
    End Sub
    ''' <summary>
    ''' Loads details straight from fn_sid, using the given value as the SID. Unlike the other two
    ''' lookups, sid is set to the value passed in, not to fn_sid's column 0. On a miss, a message
    ''' is shown, prno gets its hint text and the focus, and sid is cleared. SIDOLD and eapps_found
    ''' keep what they held before.
    ''' </summary>
    Private Sub sidfind1(ByVal rno)
        Dim con2 As New SqlConnection(CN3)
        da2 = New SqlDataAdapter("SELECT * FROM fn_sid(@sid)", con2)
        da2.SelectCommand.CommandType = CommandType.Text
        da2.SelectCommand.Parameters.AddWithValue("@sid", Convert.ToString(rno))
        dt2 = New DataTable
        da2.Fill(dt2)

        If dt2.Rows.Count > 0 Then
            sid = rno
            eapps_found = True
            SIDOLD = sid

            ' Same column layout as in rnofind1: 1 and 2 go to cname and fname, 3 is the date, 4
            ' is the 0-or-other flag, and 5 is the mobile number. Columns 6 to 10 go to email,
            ' add1, add2, ccity and state, and 11 is the six-character value.
            If Not IsDBNull(dt2.Rows(0)(1)) Then
                cname.Text = dt2.Rows(0)(1).ToString
            End If

            If Not IsDBNull(dt2.Rows(0)(2)) Then
                fname.Text = dt2.Rows(0)(2).ToString
            End If

            ' Same eight-digit ddMMyyyy split as in rnofind1, so the b boxes always receive two
            ' day digits, two month digits and four year digits.
            If Not IsDBNull(dt2.Rows(0)(3)) Then
                Dim bdate As Date = Convert.ToDateTime(dt2.Rows(0)(3).ToString)
                Dim s As String = bdate.ToString("ddMMyyyy")

                b1.Text = s.ToString.Substring(0, 1)
                b2.Text = s.ToString.Substring(1, 1)
                b3.Text = s.ToString.Substring(2, 1)
                b4.Text = s.ToString.Substring(3, 1)
                b5.Text = s.ToString.Substring(4, 1)
                b6.Text = s.ToString.Substring(5, 1)
                b7.Text = s.ToString.Substring(6, 1)
                b8.Text = s.ToString.Substring(7, 1)
            End If

            If Not IsDBNull(dt2.Rows(0)(4)) Then
                If dt2.Rows(0)(4) = 0 Then
                    s.Text = "F"
                Else
                    s.Text = "M"
                End If
            End If

            If Not IsDBNull(dt2.Rows(0)(5)) Then
                ' Same rule as the other lookups: only the last 10 characters are used, and a
                ' shorter value fills no box.
                Dim mm As String = Strings.Right(dt2.Rows(0)(5).ToString, 10)
                If Len(mm) = 10 Then
                    mob1.Text = mm.ToString.Substring(0, 1)
                    mob2.Text = mm.ToString.Substring(1, 1)
                    mob3.Text = mm.ToString.Substring(2, 1)
                    mob4.Text = mm.ToString.Substring(3, 1)
                    mob5.Text = mm.ToString.Substring(4, 1)
                    mob6.Text = mm.ToString.Substring(5, 1)
                    mob7.Text = mm.ToString.Substring(6, 1)
                    mob8.Text = mm.ToString.Substring(7, 1)
                    mob9.Text = mm.ToString.Substring(8, 1)
                    mob10.Text = mm.ToString.Substring(9, 1)
                End If
            End If


            If Not IsDBNull(dt2.Rows(0)(6)) Then
                email.Text = dt2.Rows(0)(6)

            End If


            If Not IsDBNull(dt2.Rows(0)(7)) Then
                add1.Text = dt2.Rows(0)(7)

            End If


            If Not IsDBNull(dt2.Rows(0)(8)) Then
                add2.Text = dt2.Rows(0)(8)

            End If

            If Not IsDBNull(dt2.Rows(0)(9)) Then
                ccity.Text = dt2.Rows(0)(9)

            End If

            If Not IsDBNull(dt2.Rows(0)(10)) Then
                state.Text = dt2.Rows(0)(10)

            End If


            If Not IsDBNull(dt2.Rows(0)(11)) Then
                Dim ap As String = dt2.Rows(0)(11).ToString
                If Not Trim(ap) = "" Then
                    ap1.Text = ap.ToString.Substring(0, 1)
                    ap2.Text = ap.ToString.Substring(1, 1)
                    ap3.Text = ap.ToString.Substring(2, 1)
                    ap4.Text = ap.ToString.Substring(3, 1)
                    ap5.Text = ap.ToString.Substring(4, 1)
                    ap6.Text = ap.ToString.Substring(5, 1)
                End If
            End If



            cname.Focus()

        Else
            MsgBox("SID not found.")
            prno.Text = "SID #"
            sid = ""

            prno.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Resolves a number through fn_eno and takes column 2 of its first row as the SID, then loads
    ''' details with fn_sid. sid and SIDOLD are cleared first, so a number with no fn_eno row leaves
    ''' both empty. eapps_found becomes True as soon as fn_eno returns a row, even when that SID is
    ''' blank or fn_sid then finds nothing. Neither of those cases shows a message or touches the
    ''' form.
    ''' </summary>
    Private Sub enofind1(ByVal eno)
        sid = ""
        SIDOLD = ""

        Dim con1 As New SqlConnection(CN3)
        da1 = New SqlDataAdapter("SELECT * FROM fn_eno(@eno)", con1)
        da1.SelectCommand.CommandType = CommandType.Text
        da1.SelectCommand.Parameters.AddWithValue("@eno", Convert.ToString(eno))
        dt1 = New DataTable
        da1.Fill(dt1)

        If dt1.Rows.Count > 0 Then
            ' Column 2 is read here, where rnofind1 reads column 1 of fn_reg. sid is not replaced
            ' from fn_sid afterwards, so it keeps fn_eno's form of the value.
            sid = dt1.Rows(0)(2).ToString
            eapps_found = True
            SIDOLD = sid
            If Trim(sid) = "" Then

            Else
                Dim con2 As New SqlConnection(CN3)
                da2 = New SqlDataAdapter("SELECT * FROM fn_sid(@sid)", con2)
                da2.SelectCommand.CommandType = CommandType.Text
                da2.SelectCommand.Parameters.AddWithValue("@sid", Convert.ToString(sid))
                dt2 = New DataTable
                da2.Fill(dt2)

                ' An empty fn_sid result falls through silently here, unlike the other two
                ' lookups, which show a message.
                If dt2.Rows.Count > 0 Then

                    If Not IsDBNull(dt2.Rows(0)(1)) Then
                        cname.Text = dt2.Rows(0)(1).ToString
                    End If

                    If Not IsDBNull(dt2.Rows(0)(2)) Then
                        fname.Text = dt2.Rows(0)(2).ToString
                    End If

                    If Not IsDBNull(dt2.Rows(0)(3)) Then
                        Dim bdate As Date = Convert.ToDateTime(dt2.Rows(0)(3).ToString)
                        Dim s As String = bdate.ToString("ddMMyyyy")

                        b1.Text = s.ToString.Substring(0, 1)
                        b2.Text = s.ToString.Substring(1, 1)
                        b3.Text = s.ToString.Substring(2, 1)
                        b4.Text = s.ToString.Substring(3, 1)
                        b5.Text = s.ToString.Substring(4, 1)
                        b6.Text = s.ToString.Substring(5, 1)
                        b7.Text = s.ToString.Substring(6, 1)
                        b8.Text = s.ToString.Substring(7, 1)
                    End If

                    If Not IsDBNull(dt2.Rows(0)(4)) Then
                        If dt2.Rows(0)(4) = 0 Then
                            s.Text = "F"
                        Else
                            s.Text = "M"
                        End If
                    End If

                    If Not IsDBNull(dt2.Rows(0)(5)) Then
                        ' The last 10 characters here as well; a shorter value fills no box.
                        Dim mm As String = Strings.Right(dt2.Rows(0)(5).ToString, 10)
                        If Len(mm) = 10 Then
                            mob1.Text = mm.ToString.Substring(0, 1)
                            mob2.Text = mm.ToString.Substring(1, 1)
                            mob3.Text = mm.ToString.Substring(2, 1)
                            mob4.Text = mm.ToString.Substring(3, 1)
                            mob5.Text = mm.ToString.Substring(4, 1)
                            mob6.Text = mm.ToString.Substring(5, 1)
                            mob7.Text = mm.ToString.Substring(6, 1)
                            mob8.Text = mm.ToString.Substring(7, 1)
                            mob9.Text = mm.ToString.Substring(8, 1)
                            mob10.Text = mm.ToString.Substring(9, 1)
                        End If
                    End If


                    If Not IsDBNull(dt2.Rows(0)(6)) Then
                        email.Text = dt2.Rows(0)(6)

                    End If


                    If Not IsDBNull(dt2.Rows(0)(7)) Then
                        add1.Text = dt2.Rows(0)(7)

                    End If


                    If Not IsDBNull(dt2.Rows(0)(8)) Then
                        add2.Text = dt2.Rows(0)(8)

                    End If

                    If Not IsDBNull(dt2.Rows(0)(9)) Then
                        ccity.Text = dt2.Rows(0)(9)

                    End If

                    If Not IsDBNull(dt2.Rows(0)(10)) Then
                        state.Text = dt2.Rows(0)(10)

                    End If

                    If Not IsDBNull(dt2.Rows(0)(11)) Then
                        Dim ap As String = dt2.Rows(0)(11).ToString
                        If Not Trim(ap) = "" Then
                            ap1.Text = ap.ToString.Substring(0, 1)
                            ap2.Text = ap.ToString.Substring(1, 1)
                            ap3.Text = ap.ToString.Substring(2, 1)
                            ap4.Text = ap.ToString.Substring(3, 1)
                            ap5.Text = ap.ToString.Substring(4, 1)
                            ap6.Text = ap.ToString.Substring(5, 1)
                        End If
                    End If

                    ' Focus moves only when fn_sid found the row. Every other path leaves the
                    ' focus where it was.
                    cname.Focus()

                End If

            End If
        End If
    End Sub
End Class
