' Loads and browses records for the webedit form. On load it looks up the current user's rows in
' the security table and builds a centre filter from the user's applicable centres through
' controlcents. It then fills dsMaster7 with matching rno values. The navigation buttons move the
' shared index x over those rows and call mover. display copies fixed column positions of row RECD
' of dsMaster into the text boxes. rights must be set True before the two checks run, because the
' checks can only clear it.
Partial Public Class webedit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Turns a comma-separated centre list into an SQL condition on rc, and builds the matching
    ''' condition on centres in PASSCENTRES. "*" gives an empty string, meaning no restriction.
    ''' Empty input or any exception gives "NO".
    ''' </summary>
    Function controlcents(ByVal t)
        Dim v As Object = "", str As Object
        Try
            If t <> "" Then
                If t = "*" Then
                    v = ""
                Else

                    ' "~" marks that no condition has been added yet, so the first entry gets no
                    ' leading "or".
                    v = "~"

                    ' Each pass takes the text before the first comma and drops it, together with
                    ' the comma, from t. Single quotes are doubled so each centre stays inside its
                    ' SQL literal.
                    Do Until InStr(t, ",") <= 0

                        If v = "~" Then
                            ' InStr is 1-based, so Substring(0, InStr - 1) is exactly the part
                            ' before the comma, and Substring(InStr) starts just after it.
                            v = "rc = '" & Replace(t.ToString.Substring(0, InStr(t, ",") - 1), "'", "''") & "'"
                            PASSCENTRES = "centres like '%" & Replace(t.ToString.Substring(0, InStr(t, ",") - 1), "'", "''") & "%'"
                            t = t.ToString.Substring(InStr(t, ","))
                        Else
                            v = v & " or rc = '" & Replace(t.ToString.Substring(0, InStr(t, ",") - 1), "'", "''") & "'"
                            PASSCENTRES = PASSCENTRES & " or centres like '%" & Replace(t.ToString.Substring(0, InStr(t, ",") - 1), "'", "''") & "%'"
                            t = t.ToString.Substring(InStr(t, ","))
                        End If

                    Loop

                    ' Handles the last entry. "A,B,C" gives "rc = 'A' or rc = 'B' or  rc = 'C'". A
                    ' single "A" skips the loop and gives "rc = 'A'".
                    If v = "~" Then
                        v = "rc = '" & Replace(t.ToString, "'", "''") & "'"
                        PASSCENTRES = " centres like '%" & Replace(t.ToString, "'", "''") & "%'"
                    Else
                        v = v & " or  rc = '" & Replace(t.ToString, "'", "''") & "'"
                        PASSCENTRES = PASSCENTRES & " or centres like '%" & Replace(t.ToString, "'", "''") & "%'"
                    End If

                End If
                str = v
            Else
                str = "NO"
            End If
        Catch ex As Exception
            Return "NO"
        End Try
        Return str
    End Function

    Private Sub display()
        ' Values are read by column position, so the column order of the query behind dsMaster
        ' must match these indexes.
        lsid.Text = dsMaster.Tables(0).Rows(RECD).Item(63).ToString
        tsname.Text = dsMaster.Tables(0).Rows(RECD).Item(1).ToString
        tfname.Text = dsMaster.Tables(0).Rows(RECD).Item(2).ToString
        tmname.Text = dsMaster.Tables(0).Rows(RECD).Item(35).ToString
        tma1.Text = dsMaster.Tables(0).Rows(RECD).Item(16).ToString
        tma2.Text = dsMaster.Tables(0).Rows(RECD).Item(17).ToString
        tmc.Text = dsMaster.Tables(0).Rows(RECD).Item(18).ToString
        tms.Text = dsMaster.Tables(0).Rows(RECD).Item(19).ToString
        tmp.Text = dsMaster.Tables(0).Rows(RECD).Item(21).ToString

        tpa1.Text = dsMaster.Tables(0).Rows(RECD).Item(22).ToString
        tpa2.Text = dsMaster.Tables(0).Rows(RECD).Item(23).ToString
        tpc.Text = dsMaster.Tables(0).Rows(RECD).Item(24).ToString
        tps.Text = dsMaster.Tables(0).Rows(RECD).Item(25).ToString
        tpp.Text = dsMaster.Tables(0).Rows(RECD).Item(27).ToString

        tla1.Text = dsMaster.Tables(0).Rows(RECD).Item(28).ToString
        tla2.Text = dsMaster.Tables(0).Rows(RECD).Item(29).ToString
        tlc.Text = dsMaster.Tables(0).Rows(RECD).Item(30).ToString
        tls.Text = dsMaster.Tables(0).Rows(RECD).Item(31).ToString
        tlp.Text = dsMaster.Tables(0).Rows(RECD).Item(33).ToString

        tsmo.Text = dsMaster.Tables(0).Rows(RECD).Item(7).ToString
        tfmo.Text = dsMaster.Tables(0).Rows(RECD).Item(46).ToString
        tmmo.Text = dsMaster.Tables(0).Rows(RECD).Item(58).ToString
        tsma.Text = dsMaster.Tables(0).Rows(RECD).Item(8).ToString
        tfma.Text = dsMaster.Tables(0).Rows(RECD).Item(47).ToString
        tmma.Text = dsMaster.Tables(0).Rows(RECD).Item(59).ToString


    End Sub
    Private Sub xcentrecheck()

        ' Assumes Form1.regby holds at least five characters, since its first five are used as the
        ' userid.
        mastersql1("Select * from security where userid='" & Replace(Form1.regby.Text.ToString.Substring(0, 5), "'", "''") & "' and rights='UCD'", "scentre")
        If dsMaster1.Tables(0).Rows.Count > 0 Then
        Else
            ' Only clears rights and never sets it, so the caller must reset it to True first.
            rights = False
        End If

    End Sub
    Private Sub xprogcheck()

        mastersql1("Select * from security where userid='" & Replace(Form1.regby.Text.ToString.Substring(0, 5), "'", "''") & "' and rights='UCD'", "scentre")
        If dsMaster1.Tables(0).Rows.Count > 0 Then
        Else
            rights = False
        End If

    End Sub

    Private Sub webedit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Change_Resolution(Me, True)
        rights = True
        Call xcentrecheck()
        Call xprogcheck()
        If rights = False Then
            MsgBox("Sorry you are not Authorised.")
            Me.Close()
            Exit Sub
        End If
        MREC = -2
        Dim got1 As Object = ""
        ' A result of "No" or empty stops loading with a message.
        Dim got As Object = AssignTableServer("Select applicablecent from security where userid='" & Replace(Form1.regby.Text.ToString.Substring(0, 5), "'", "''") & "' and rights='AORU' ", "PassPass1")
        If got = "No" Or got = "" Then
            MsgBox("Error in obtaining control centres. Can not Proceed.")
        Else


            got1 = controlcents(got)
            If got1 = "NO" Then
                MsgBox("Error in obtaining control centres. Can not Proceed.")
            Else

                ' No restriction ("*") is turned into a match-everything pattern, which reduces to
                ' "substring(rno,7,2) like '%'" below.
                If got1 = "" Then
                    got1 = " regcentre like '%' "
                End If
                ' Rewrites the rc condition into a condition on characters 7–8 of rno. For
                ' example, "rc = 'A' or rc = 'B'" becomes "substring(rno,7,2) like 'A' or
                ' substring(rno,7,2) like 'B'", with extra spaces.
                Dim text1 As Object = Replace(got1, "regcentre like", "")
                text1 = Replace(text1, "rc =", "")
                text1 = "substring(rno,7,2) like " & text1
                text1 = Replace(text1, "or", " or substring(rno,7,2) like ")
                ' In SQL, AND binds tighter than OR, so the centre group applies together with the
                ' length-19 clause, while the first group stands alone.
                mastersql7("select rno , rownum1  from fiitonlinetab where (substring(rno,5,2)='" & DEFAULTRCCODE & "' and (len(rno)=13 or  len(enrolno)=13) and status is null) or  ( " & text1 & " ) and (len(rno)=19 and status is null)", "updts1")
                ltot.Text = "Total Record(s) Found - " & dsMaster7.Tables(0).Rows.Count
                ' Browsing starts at the first row. If there are no rows, the record panel and
                ' every navigation button are disabled, so x never indexes an empty table.
                x = 0
                If dsMaster7.Tables(0).Rows.Count <= 0 Then
                    GroupBox1.Enabled = False
                    Button2.Enabled = False
                    Button3.Enabled = False
                    Button4.Enabled = False
                    Button5.Enabled = False
                End If
            End If
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        lsid.Text = ""
        ClearAll(GroupBox1)
        checksall()
        lsuggest.Text = ""
        x = 0
        lrec.Text = "You are in Record - " & x + 1.ToString
        mover()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If x > 0 Then
            lsid.Text = ""
            ClearAll(GroupBox1)
            checksall()
            lsuggest.Text = ""
            x = x - 1
            lrec.Text = "You are in Record - " & x + 1.ToString
            mover()
        End If
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' Stops at the last row, so x stays within the row range of dsMaster7.
        If x < dsMaster7.Tables(0).Rows.Count - 1 Then
            lsid.Text = ""
            ClearAll(GroupBox1)
            checksall()
            lsuggest.Text = ""
            x = x + 1
            lrec.Text = "You are in Record - " & (x + 1).ToString
            mover()
        End If
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        lsid.Text = ""
        ClearAll(GroupBox1)
        checksall()
        lsuggest.Text = ""
        ' Jumps to the last row. With no rows this would be -1, but Load has disabled this button
        ' in that case.
        x = dsMaster7.Tables(0).Rows.Count - 1
        lrec.Text = "You are in Record - " & x + 1.ToString
        mover()
    End Sub

End Class
