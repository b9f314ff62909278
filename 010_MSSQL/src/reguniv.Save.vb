Imports System.Data.OleDb
Imports System
Imports System.IO
Imports Microsoft.Office.Interop


Partial Public Class reguniv
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' saver numbers and stores one registration. It reads the last bill number through sp_pickmax
    ''' and derives the next one for the current April-to-March year. It stops if the client
    ''' registration table already holds regno. It then inserts the usauniv row first, so that row's
    ''' uno can go into registration's field2, inserts the registration row, applies the school
    ''' details as a separate update, and finally hands the SID step to Form1.
    ''' </summary>
    Private Sub saver()
        ' SqlClient does not accept a Provider keyword, so "Provider=SQLOLEDB;" is removed from
        ' the OLE DB string CN2 before the SqlConnection is built.
        Dim conm As New SqlClient.SqlConnection(Replace(CN2, "Provider=SQLOLEDB;", ""))
        Dim comm As New SqlClient.SqlCommand
        comm.CommandType = CommandType.StoredProcedure
        comm.CommandText = "sp_pickmax"
        Dim prmVarChar As Object
        prmVarChar = New SqlClient.SqlParameter("@centrecode", SqlDbType.VarChar)
        comm.Parameters.Add(prmVarChar)
        prmVarChar.Value = DEFAULTRCCODE
        Dim prmVarChar1 As SqlClient.SqlParameter
        prmVarChar1 = New SqlClient.SqlParameter("@machineid", SqlDbType.VarChar)
        comm.Parameters.Add(prmVarChar1)
        prmVarChar1.Value = MACHINEID
        ' Only opening the connection is guarded: a failure shows a message and leaves saver
        ' before any number is made or any row is written.
        Try
            comm.Connection = conm
            conm.Open()
        Catch ex3 As Exception
            MsgBox("Error in connection.")
            Exit Sub
        End Try
        Dim readergen As SqlClient.SqlDataReader
        readergen = comm.ExecuteReader()

        ' bno takes the first column of each row read, so it ends with the last row's value; if no
        ' row comes back, bno keeps whatever it held before.
        While readergen.Read()
            bno = (readergen.GetValue(0))
        End While
        readergen.Close()
        conm.Close()

        ' cyy and cyy1 are the two-digit years of an April-to-March year, padded with "00". For a
        ' year ending in 25, before April cyy is "0024" and cyy1 is "0025"; from April on they are
        ' "0025" and "0026".
        Dim cyy, cyy1 As String
        If Month(Now) < 4 Then
            cyy = "00" & Val((Year(Now)).ToString.Substring(2) - 1).ToString()
            cyy1 = "00" & ((Year(Now)).ToString.Substring(2))
        Else
            cyy = "00" & (Year(Now)).ToString.Substring(2)
            cyy1 = "00" & (Val((Year(Now)).ToString.Substring(2)) + 1).ToString()
        End If
        ' The registration centre code is checked only after sp_pickmax has already been called
        ' with it; "NO" (any case) or a blank code stops before numbering.
        If (UCase(DEFAULTRCCODE) = "NO") Or (Trim(DEFAULTRCCODE) = "") Then
            MsgBox("Cannot find Default Reg Centre Code")
            Exit Sub
        End If
        Dim sn As String
        ' sn keeps the last two characters of each padded year, giving the four-character year
        ' pair, e.g. "0025" and "0026" become "2526".
        sn = cyy.Substring(cyy.Length - 2) + cyy1.Substring(cyy1.Length - 2)
        ' bno is laid out as DEFAULTRCCODE, then sn, then a five-digit serial, so the four
        ' characters before the last five are its year pair. A stored number from another year, or
        ' 0, restarts the serial: with code XY and sn "2526" the result is "XY252600001".
        If (sn <> Strings.Left(Strings.Right(bno.ToString, 9), 4)) Or bno = 0 Then
            bno = DEFAULTRCCODE & sn & "00001"
        Else
            Dim kk, ll As Object
            ' Otherwise the last five digits are incremented and left-padded: serial "00041" gives
            ' kk 42, ll "000042", and the last five characters "00042". A serial of 99999 gives kk
            ' 100000 and the characters "00000".
            kk = Val(Strings.Right(bno.ToString(), 5))
            kk = kk + 1
            ll = "0000" & Trim(kk.ToString())
            Dim lal As Object
            lal = ll.Length()
            bno = DEFAULTRCCODE & sn & ll.ToString().Substring(lal - 5)

        End If
        ' A four-character sn plus a five-digit serial reach 11 characters only when DEFAULTRCCODE
        ' is two characters long; any other code length stops here.
        If bno.ToString.Length <> 11 Then
            MsgBox("Error in generating reference number.")
            Exit Sub
        End If
        ' The duplicate check runs on the client database. OLE DB binds "?" by position, so the
        ' parameter name has no effect, and regno & "" turns Nothing into an empty string.
        Call connectClientDatabase()
        sqlClient = New OleDb.OleDbCommand("Select * from registration where regno= ?", conClient)
        sqlClient.Parameters.AddWithValue("@regno", regno & "")
        daClient = New OleDb.OleDbDataAdapter
        daClient.SelectCommand() = sqlClient
        ' Clear and Reset drop the rows and tables of earlier fills, so Tables(0) is this query's
        ' result.
        dsClient.Clear()
        dsClient.Reset()
        daClient.Fill(dsClient, "registration")
        ' saved is set to False on this path only.
        If dsClient.Tables(0).Rows.Count > 0 Then
            MsgBox("Registration number already exists in the database, cannot proceed")
            saved = False
            Exit Sub
        End If


        'saving data now
        Dim sql1, sql2, sql3, ussql1, ussql2, accd, ussql3, sql5, sql4, ussql4 As Object
        ' sql3 collects bracketed column names and sql5 the matching values. sql5 starts with "('"
        ' and each value is followed by "','", so every value is a string literal. Each column
        ' append must be paired with exactly one value append, or the lists shift out of line.
        sql3 = "("
        sql5 = "('"
        accd = ""
        ' IsDBNull of the String that Trim returns is always False, so every IsDBNull(Trim(...))
        ' test in saver adds its column, even for an empty value.
        If IsDBNull(Trim(tc)) = False Then
            sql3 = sql3 & "[testcentre],"
            sql5 = sql5 & EscapeQuotes(Trim(tc)) & "','"
        End If
        If IsDBNull(Trim(sc)) = False Then
            sql3 = sql3 & "[studycentre],"
            sql5 = sql5 & EscapeQuotes(Trim(sc)) & "','"
        End If
        If IsDBNull(Trim(tdate)) = False Then
            sql3 = sql3 & "[testdate],"
            sql5 = sql5 & Trim(tdate.ToString("yyyy-MM-dd")) & "','"
        End If
        If Trim(cname.Text) <> "" Then
            sql3 = sql3 & "[candidatename],"
            sql5 = sql5 & EscapeQuotes(StrConv(Trim(cname.Text), VbStrConv.ProperCase)) & "','"
        End If

        If Trim(fname.Text) <> "" Then
            sql3 = sql3 & "[fathername],"
            sql5 = sql5 & EscapeQuotes(StrConv(Trim(fname.Text), VbStrConv.ProperCase)) & "','"
        End If
        ' A birth date that club could not parse leaves dob at the default Date, which this
        ' comparison treats as Nothing, so dateofbirth is then left out.
        If (dob <> Nothing) Then
            sql3 = sql3 & "[dateofbirth],"
            sql5 = sql5 & Format(dob, "yyyy-MM-dd") & "','"
        End If
        ' sex is stored as the Boolean's text: "M" in any case gives "True", and any other entry,
        ' empty included, gives "False".
        If UCase(s.Text) = "M" Then
            sql1 = True
        Else
            sql1 = False
        End If
        If IsDBNull(Trim(sql1)) = False Then
            sql3 = sql3 & "[sex],"
            sql5 = sql5 & Trim(sql1) & "','"
        End If

        If IsDBNull(Trim(cmob)) = False Then
            sql3 = sql3 & "[candidatemobile],"
            sql5 = sql5 & EscapeQuotes(Trim(cmob)) & "','"
        End If

        ' The "email ID" placeholder counts as empty; a real address is stored in lower case.
        If Trim(email.Text) <> "" And Trim(email.Text) <> "email ID" Then
            sql3 = sql3 & "[candidatemailid],"
            sql5 = sql5 & EscapeQuotes(Trim(email.Text).ToLower) & "','"
        End If
        If IsDBNull(Trim(spin)) = False Then
            sql3 = sql3 & "[schoolpin],"
            sql5 = sql5 & EscapeQuotes(Trim(spin)) & "','"
        End If

        add1.Text = Replace(add1.Text, "'", "")
        If Trim(add1.Text) <> "" And Trim(add1.Text) <> "Line 1" Then
            sql3 = sql3 & "[mailingaddress1],"
            sql5 = sql5 & Trim(add1.Text).ToUpper & "','"
        End If

        add2.Text = Replace(add2.Text, "'", "")
        If Trim(add2.Text) <> "" And Trim(add2.Text) <> "Line 2" Then
            sql3 = sql3 & "[mailingaddress2],"
            sql5 = sql5 & Trim(add2.Text).ToUpper & "','"
        End If

        ' Only the placeholder "City" (any case) is skipped, so an empty city is still inserted as
        ' an empty string.
        If UCase(Trim(ccity.Text)) <> "CITY" Then
            sql3 = sql3 & "[mailingcity],"
            sql5 = sql5 & EscapeQuotes(StrConv(Trim(ccity.Text), VbStrConv.ProperCase)) & "','"
        End If

        If Trim(state.Text) <> "" Then
            sql3 = sql3 & "[mailingstate],"
            sql5 = sql5 & EscapeQuotes(StrConv(Trim(state.Text), VbStrConv.ProperCase)) & "','"
        End If

        sql3 = sql3 & "[mailingcountry],"
        sql5 = sql5 & "India','"
        If Trim(cpin) <> "" Then
            sql3 = sql3 & "[mailingpin],"
            sql5 = sql5 & EscapeQuotes(Trim(cpin)) & "','"
        End If
        ' previous is 1, with pregnos, only for 19 characters that IsNumeric accepts; any other
        ' entry stores previous 0 and no pregnos. enrolled below follows the same pairing, minus
        ' the length and number test.
        If Trim(pmob.Text) <> "" And Trim(pmob.Text) <> "regno/mobile/email" And Trim(pmob.Text).Length = 19 And IsNumeric(Trim(pmob.Text)) Then
            sql3 = sql3 & "[previous],"
            sql3 = sql3 & "[pregnos],"
            sql5 = sql5 & "1" & "','"
            sql5 = sql5 & Trim(pmob.Text) & "','"
        Else
            sql3 = sql3 & "[previous],"
            sql5 = sql5 & "0" & "','"
        End If
        If Trim(peno.Text) <> "" And Trim(peno.Text) <> "Enrollment #" Then
            sql3 = sql3 & "[enrolled],"
            sql3 = sql3 & "[enrollnos],"
            sql5 = sql5 & "1" & "','"
            sql5 = sql5 & EscapeQuotes(Trim(peno.Text)) & "','"
        Else
            sql3 = sql3 & "[enrolled],"
            sql5 = sql5 & "0" & "','"
        End If


        If IsDBNull(Trim(pc)) = False Then
            sql3 = sql3 & "[preference1],"
            sql5 = sql5 & EscapeQuotes(Trim(pc)) & "','"


        End If

        ' The father's name is written a second time, under the column fahername.
        If Trim(fname.Text) <> "" Then
            sql3 = sql3 & "[fahername],"
            sql5 = sql5 & EscapeQuotes(StrConv(Trim(fname.Text), VbStrConv.ProperCase)) & "','"
        End If

        ' accd gathers "[column] = 'value', " pairs for the UPDATE run after the insert. sname and
        ' sadd lose their apostrophes in the boxes themselves; the other values are escaped.
        If Trim(spin) <> "" Then
            accd = accd & "[schoolpin] = '" & EscapeQuotes(Trim(spin)) & "', "
        End If

        If Trim(sname.Text) <> "" And Trim(sname.Text) <> "Name" Then
            sname.Text = Replace(sname.Text, "'", "")
            accd = accd & "[schoolname] = '" & Trim(sname.Text) & "', "
        End If
        If Trim(sadd.Text) <> "" And Trim(sadd.Text) <> "Address" Then
            sadd.Text = Replace(sadd.Text, "'", "")
            accd = accd & "[schooladdress] = '" & Trim(sadd.Text) & "', "
        End If
        If Trim(scity.Text) <> "" And Trim(scity.Text) <> "City" Then
            accd = accd & "[schoolcity] = '" & EscapeQuotes(Trim(scity.Text)) & "', "
        End If
        If Trim(sstate.Text) <> "" Then
            accd = accd & "[schoolstate] = '" & EscapeQuotes(Trim(sstate.Text)) & "', "
        End If
        ' The zone code goes to field2 through the later update. Since that update runs after the
        ' insert has put the usauniv uno in field2, a non-empty zone code replaces it.
        If Trim(szonecode.Text) <> "" Then
            accd = accd & "[field2] = '" & EscapeQuotes(Trim(szonecode.Text)) & "', "
        End If


        ' tregno always gets the literal "+6".
        sql3 = sql3 & "[tregno],"
        sql5 = sql5 & "+6" & "','"

        ' dateregd and timeregd come from Now; billdate below takes its own reading of Now,
        ' formatted with hours and minutes.
        sql3 = sql3 & "[dateregd],"
        sql5 = sql5 & Format(Now, "yyyy-MM-dd") & "','"
        sql3 = sql3 & "[timeregd],"
        sql5 = sql5 & Format(Now, "HH:mm") & "','"


        ' schid is Val of the zone code in club, so a blank or non-numeric code gives 0 and leaves
        ' schoolid out.
        If schid <> 0 Then
            sql3 = sql3 & "[schoolid],"
            sql5 = sql5 & schid & "','"
        End If
        If Trim(cl) <> "" Then
            sql3 = sql3 & "[class],"
            sql5 = sql5 & EscapeQuotes(Trim(cl)) & "','"
        End If


        sql3 = sql3 & "[regcentre],"
        sql5 = sql5 & DEFAULTRCCODE & "','"
        If IsDBNull(Trim(tf)) = False Then
            sql3 = sql3 & "[testfee],"
            sql5 = sql5 & EscapeQuotes(Trim(tf)) & "','"


        End If
        If IsDBNull(Trim(cd)) = False Then
            sql3 = sql3 & "[cautiondeposit],"
            sql5 = sql5 & EscapeQuotes(Trim(cd)) & "','"


        End If
        If Trim(famount.Text) <> "" Then
            sql3 = sql3 & "[amount],"
            ' Val reads the leading number only: "1500.50" stores 1500.5, and "abc" stores 0.
            sql5 = sql5 & Val(Trim(famount.Text)) & "','"


        End If
        If Trim(cmode.Text) <> "" Then
            sql3 = sql3 & "[mode],"
            sql5 = sql5 & EscapeQuotes(Trim(cmode.Text)) & "','"


        End If
        If Trim(insno) <> "" Then
            sql3 = sql3 & "[instrumentnumber],"
            sql5 = sql5 & EscapeQuotes(Trim(insno)) & "','"


        End If
        If (insdt <> Nothing) Then
            sql3 = sql3 & "[instrumentdate],"
            sql5 = sql5 & Format(insdt, "yyyy-MM-dd") & "','"


        End If

        sql3 = sql3 & "[billdate],"
        sql5 = sql5 & Format(Now, "yyyy-MM-dd HH:mm") & "','"

        If Trim(acname) <> "" Then
            sql3 = sql3 & "[accountname],"
            sql5 = sql5 & EscapeQuotes(Trim(acname)) & "','"


        End If
        If IsDBNull(Trim(regno)) = False Then

            sql3 = sql3 & "[regno],"
            sql5 = sql5 & EscapeQuotes(Trim(regno)) & "','"
        End If
        ' For cash payments the bank box is cleared, so drawnfrom is left out.
        If UCase(Trim(cmode.Text)) = "CASH" Then
            cbank.Text = ""
        End If
        If Trim(cbank.Text) <> "" And UCase(Trim(cbank.Text)) <> "SELECT BANK" Then
            sql3 = sql3 & "[drawnfrom],"
            sql5 = sql5 & EscapeQuotes(Trim(cbank.Text)) & "','"


        End If
        ' sid is reset to "" by the form's refresh. Trim of Nothing gives "", so an unset sid also
        ' leaves the column out.
        If Trim(sid) <> "" Then
            sql3 = sql3 & "[sid],"
            sql5 = sql5 & EscapeQuotes(Trim(sid)) & "','"


        End If

        sql3 = sql3 & "[strate],"
        sql5 = sql5 & STRate & "','"

        Dim ssqlUSER = Form1.regby.Text
        If IsDBNull(Trim(Form1.regby.Text)) = False Then
            sql3 = sql3 & "[regby],"
            sql5 = sql5 & EscapeQuotes(Trim(Form1.regby.Text)) & "','"
        End If
        ' The code reads tempsql's result from dsMaster2.Tables(0). applicationno is added only
        ' when no cform row already has this form number and the box is neither blank nor "Form
        ' #".
        tempsql("select applicationno from cform where applicationno = '" + Replace(Trim(tform.Text), "'", "''") + "'", "apno")
        If dsMaster2.Tables(0).Rows.Count > 0 Then

        Else
            If Trim(tform.Text) <> "" And Trim(tform.Text) <> "Form #" Then
                sql3 = sql3 & "[applicationno],"
                sql5 = sql5 & EscapeQuotes(Trim(tform.Text)) & "','"
            End If
        End If

        If Trim(reason) <> "" Then
            sql3 = sql3 & "[remark],"
            sql5 = sql5 & EscapeQuotes(Trim(reason)) & "','"
        End If
        sql3 = sql3 & "[live],"
        sql5 = sql5 & "1" & "','"


        ' field5 keeps the bill number made above.
        If IsDBNull(bno) = False Then
            sql3 = sql3 & "[field5],"
            sql5 = sql5 & bno & "','"

        End If
        sql3 = sql3 & "[field6],"
        ' field6 joins rc, tc and sc with commas into one escaped value.
        sql5 = sql5 & EscapeQuotes(Trim(rc) & "," & Trim(tc) & "," & Trim(sc)) & "','"
        '*********************************************************

        'For USAUNIV code

        '*********************************************************

        ussql3 = "("
        ' The usauniv insert is built the same way, in ussql3 and ussql4.
        ussql4 = "('"
        ussql2 = ""

        ' Each class box sends its mark to mark5 to mark12 by its two-digit class; any other text
        ' drops that mark. Two boxes with the same class put the same column into the insert
        ' twice.
        Select Case lclass.Text
            Case "05"
                ussql3 = ussql3 & "[mark5],"
                ussql4 = ussql4 & EscapeQuotes(lmark.Text) & "','"
            Case "06"
                ussql3 = ussql3 & "[mark6],"
                ussql4 = ussql4 & EscapeQuotes(lmark.Text) & "','"
            Case "07"
                ussql3 = ussql3 & "[mark7],"
                ussql4 = ussql4 & EscapeQuotes(lmark.Text) & "','"
            Case "08"
                ussql3 = ussql3 & "[mark8],"
                ussql4 = ussql4 & EscapeQuotes(lmark.Text) & "','"
            Case "09"
                ussql3 = ussql3 & "[mark9],"
                ussql4 = ussql4 & EscapeQuotes(lmark.Text) & "','"
            Case "10"
                ussql3 = ussql3 & "[mark10],"
                ussql4 = ussql4 & EscapeQuotes(lmark.Text) & "','"
            Case "11"
                ussql3 = ussql3 & "[mark11],"
                ussql4 = ussql4 & EscapeQuotes(lmark.Text) & "','"
            Case "12"
                ussql3 = ussql3 & "[mark12],"
                ussql4 = ussql4 & EscapeQuotes(lmark.Text) & "','"
        End Select

        Select Case lclass1.Text
            Case "05"
                ussql3 = ussql3 & "[mark5],"
                ussql4 = ussql4 & EscapeQuotes(lmark1.Text) & "','"
            Case "06"
                ussql3 = ussql3 & "[mark6],"
                ussql4 = ussql4 & EscapeQuotes(lmark1.Text) & "','"
            Case "07"
                ussql3 = ussql3 & "[mark7],"
                ussql4 = ussql4 & EscapeQuotes(lmark1.Text) & "','"
            Case "08"
                ussql3 = ussql3 & "[mark8],"
                ussql4 = ussql4 & EscapeQuotes(lmark1.Text) & "','"
            Case "09"
                ussql3 = ussql3 & "[mark9],"
                ussql4 = ussql4 & EscapeQuotes(lmark1.Text) & "','"
            Case "10"
                ussql3 = ussql3 & "[mark10],"
                ussql4 = ussql4 & EscapeQuotes(lmark1.Text) & "','"
            Case "11"
                ussql3 = ussql3 & "[mark11],"
                ussql4 = ussql4 & EscapeQuotes(lmark1.Text) & "','"
            Case "12"
                ussql3 = ussql3 & "[mark12],"
                ussql4 = ussql4 & EscapeQuotes(lmark1.Text) & "','"
        End Select

        Select Case lclass2.Text
            Case "05"
                ussql3 = ussql3 & "[mark5],"
                ussql4 = ussql4 & EscapeQuotes(lmark2.Text) & "','"
            Case "06"
                ussql3 = ussql3 & "[mark6],"
                ussql4 = ussql4 & EscapeQuotes(lmark2.Text) & "','"
            Case "07"
                ussql3 = ussql3 & "[mark7],"
                ussql4 = ussql4 & EscapeQuotes(lmark2.Text) & "','"
            Case "08"
                ussql3 = ussql3 & "[mark8],"
                ussql4 = ussql4 & EscapeQuotes(lmark2.Text) & "','"
            Case "09"
                ussql3 = ussql3 & "[mark9],"
                ussql4 = ussql4 & EscapeQuotes(lmark2.Text) & "','"
            Case "10"
                ussql3 = ussql3 & "[mark10],"
                ussql4 = ussql4 & EscapeQuotes(lmark2.Text) & "','"
            Case "11"
                ussql3 = ussql3 & "[mark11],"
                ussql4 = ussql4 & EscapeQuotes(lmark2.Text) & "','"
            Case "12"
                ussql3 = ussql3 & "[mark12],"
                ussql4 = ussql4 & EscapeQuotes(lmark2.Text) & "','"
        End Select

        If cstream.Text <> "" Then
            ussql3 = ussql3 & "[stream],"
            ussql4 = ussql4 & EscapeQuotes(cstream.Text) & "','"
        End If

        If Trim(tsib.Text) <> "" Then
            ussql3 = ussql3 & "[sib1_name],"
            ussql4 = ussql4 & EscapeQuotes(tsib.Text) & "','"
        End If
        If Trim(tsibc.Text) <> "" Then
            ussql3 = ussql3 & "[sib1_class],"
            ussql4 = ussql4 & EscapeQuotes(tsibc.Text) & "','"
        End If
        If Trim(tsib1.Text) <> "" Then
            ussql3 = ussql3 & "[sib2_name],"
            ussql4 = ussql4 & EscapeQuotes(tsib1.Text) & "','"
        End If
        If Trim(tsib1c.Text) <> "" Then
            ussql3 = ussql3 & "[sib2_class],"
            ussql4 = ussql4 & EscapeQuotes(tsib1c.Text) & "','"
        End If
        If Trim(tfincome.Text) <> "" Then
            ussql3 = ussql3 & "[fincome],"
            ussql4 = ussql4 & EscapeQuotes(tfincome.Text) & "','"
        End If
        If Trim(tmincome.Text) <> "" Then
            ussql3 = ussql3 & "[mincome],"
            ussql4 = ussql4 & EscapeQuotes(tmincome.Text) & "','"
        End If
        If Trim(scoresatr.Text) <> "" Then
            ussql3 = ussql3 & "[sat_reason_score],"
            ussql4 = ussql4 & EscapeQuotes(scoresatr.Text) & "','"
        End If
        If Trim(scoresats.Text) <> "" Then
            ussql3 = ussql3 & "[sat_subj_score],"
            ussql4 = ussql4 & EscapeQuotes(scoresats.Text) & "','"
        End If
        If Trim(scoretoefl.Text) <> "" Then
            ussql3 = ussql3 & "[toefl_score],"
            ussql4 = ussql4 & EscapeQuotes(scoretoefl.Text) & "','"
        End If
        If Trim(scoreap.Text) <> "" Then
            ussql3 = ussql3 & "[ap_score],"
            ussql4 = ussql4 & EscapeQuotes(scoreap.Text) & "','"
        End If
        ' since_yr is skipped only for the placeholder "YYYY"; an empty year is inserted as an
        ' empty string.
        If Trim(ts1.Text) <> "YYYY" Then
            ussql3 = ussql3 & "[since_yr],"
            ussql4 = ussql4 & EscapeQuotes(ts1.Text) & "','"
        End If
        If Trim(tothercoach.Text) <> "" Then
            ussql3 = ussql3 & "[other_coaching],"
            ussql4 = ussql4 & EscapeQuotes(tothercoach.Text) & "','"
        End If
        If Trim(totherrank.Text) <> "" Then
            ussql3 = ussql3 & "[other_rank],"
            ussql4 = ussql4 & EscapeQuotes(totherrank.Text) & "','"
        End If

        If IsDBNull(Trim(regno)) = False Then
            ussql3 = ussql3 & "[regno],"
            ussql4 = ussql4 & EscapeQuotes(Trim(regno)) & "','"
        End If


        'Long Usa Univ Data

        If IsDBNull(Trim(tfname.Text)) = False Then

            ' The parent columns are always added, because their IsDBNull tests are always False.
            ' Empty boxes are stored as empty strings, and a mail box still holding "email ID" is
            ' stored as that text.
            ussql3 = ussql3 & "[fahername],"
            ussql4 = ussql4 & EscapeQuotes(Trim(tfname.Text)) & "','"
        End If
        If IsDBNull(Trim(tfqual.Text)) = False Then

            ussql3 = ussql3 & "[fatheracademic],"
            ussql4 = ussql4 & EscapeQuotes(Trim(tfqual.Text)) & "','"
        End If
        If IsDBNull(Trim(tfoccu.Text)) = False Then

            ussql3 = ussql3 & "[fatheroccupation],"
            ussql4 = ussql4 & EscapeQuotes(Trim(tfoccu.Text)) & "','"
        End If
        If IsDBNull(Trim(tfdesig.Text)) = False Then

            ussql3 = ussql3 & "[fatherdesignation],"
            ussql4 = ussql4 & EscapeQuotes(Trim(tfdesig.Text)) & "','"
        End If
        If IsDBNull(Trim(tfcompany.Text)) = False Then

            ussql3 = ussql3 & "[fatherorganization],"
            ussql4 = ussql4 & EscapeQuotes(Trim(tfcompany.Text)) & "','"
        End If
        If IsDBNull(Trim(tfoadd.Text)) = False Then

            ussql3 = ussql3 & "[fatherofficeaddress1],"
            ussql4 = ussql4 & EscapeQuotes(Trim(tfoadd.Text)) & "','"
        End If
        If IsDBNull(Trim(tfotel.Text)) = False Then

            ussql3 = ussql3 & "[fatheroffphone],"
            ussql4 = ussql4 & EscapeQuotes(Trim(tfotel.Text)) & "','"
        End If
        If IsDBNull(Trim(tfmobile.Text)) = False Then

            ussql3 = ussql3 & "[fathermobile],"
            ussql4 = ussql4 & EscapeQuotes(Trim(tfmobile.Text)) & "','"
        End If
        If IsDBNull(Trim(tfmail.Text)) = False Then

            ussql3 = ussql3 & "[fathermail],"
            ussql4 = ussql4 & EscapeQuotes(Trim(tfmail.Text)) & "','"
        End If
        If IsDBNull(Trim(tmname.Text)) = False Then

            ussql3 = ussql3 & "[mohername],"
            ussql4 = ussql4 & EscapeQuotes(Trim(tmname.Text)) & "','"
        End If
        If IsDBNull(Trim(tmqual.Text)) = False Then

            ussql3 = ussql3 & "[motheracademic],"
            ussql4 = ussql4 & EscapeQuotes(Trim(tmqual.Text)) & "','"
        End If
        If IsDBNull(Trim(tmocc.Text)) = False Then

            ussql3 = ussql3 & "[motheroccupation],"
            ussql4 = ussql4 & EscapeQuotes(Trim(tmocc.Text)) & "','"
        End If
        If IsDBNull(Trim(tmdesig.Text)) = False Then

            ussql3 = ussql3 & "[motherdesignation],"
            ussql4 = ussql4 & EscapeQuotes(Trim(tmdesig.Text)) & "','"
        End If
        If IsDBNull(Trim(tmcomp.Text)) = False Then

            ussql3 = ussql3 & "[motherorganization],"
            ussql4 = ussql4 & EscapeQuotes(Trim(tmcomp.Text)) & "','"
        End If
        If IsDBNull(Trim(tmoadd.Text)) = False Then

            ussql3 = ussql3 & "[motherofficeaddress1],"
            ussql4 = ussql4 & EscapeQuotes(Trim(tmoadd.Text)) & "','"
        End If
        If IsDBNull(Trim(tmotel.Text)) = False Then

            ussql3 = ussql3 & "[motheroffphone],"
            ussql4 = ussql4 & EscapeQuotes(Trim(tmotel.Text)) & "','"
        End If
        If IsDBNull(Trim(tmmobile.Text)) = False Then

            ussql3 = ussql3 & "[mothermobile],"
            ussql4 = ussql4 & EscapeQuotes(Trim(tmmobile.Text)) & "','"
        End If
        If IsDBNull(Trim(tmmail.Text)) = False Then

            ussql3 = ussql3 & "[mothermail],"
            ussql4 = ussql4 & EscapeQuotes(Trim(tmmail.Text)) & "','"
        End If

        ' Closing the lists: "('a','b','" loses its final apostrophe, then its comma, giving
        ' "('a','b'", and then ")" is appended.
        ussql3 = ussql3.ToString.TrimEnd(",") & ")"
        ussql4 = ussql4.ToString().TrimEnd("'")
        ussql4 = ussql4.ToString().TrimEnd(",") & ")"
        sql2 = "Insert into usauniv " & ussql3 & " values " & ussql4
        ' tempsql runs each statement, and daMaster2 is disposed after each call.
        tempsql(sql2, "dsk")
        daMaster2.Dispose()
        ' The new usauniv row is found again by regno. A DBNull result stops saver before the
        ' registration insert.
        ussql2 = AssignTableServer("Select uno from usauniv where regno='" + EscapeQuotes(Trim(regno)) + "'", "unolookup")
        If IsDBNull(ussql2) = True Then
            MsgBox("Error in saving USAUNIVQUEST data.")
            Exit Sub
        End If
        ' field2 of the registration row carries the usauniv uno, which links the two rows.
        sql3 = sql3 & "[field2],"
        sql5 = sql5 & ussql2.ToString & "','"

        sql3 = sql3.ToString.TrimEnd(",") & ")"
        sql5 = sql5.ToString().TrimEnd("'")
        sql5 = sql5.ToString().TrimEnd(",") & ")"
        sql1 = "Insert into registration " & sql3 & " values " & sql5
        tempsql(sql1, "dsk")
        daMaster2.Dispose()
        ' Only the school update is guarded; if it fails, a message is shown and the SID step
        ' still runs.
        Try
            If Trim(accd) <> "" Then
                Dim sqlupdt
                accd = Trim(accd).ToString.TrimEnd(",")
                sqlupdt = "Update registration set " & accd & " where regno = '" & EscapeQuotes(Trim(regno)) & "'"
                tempsql(sqlupdt, "regupdt")
                daMaster2.Dispose()
            End If
        Catch ex As Exception
            MsgBox("Error in saving school details.")
        End Try
        ' An existing sid is passed to Form1.copysid1 together with regno; otherwise
        ' Form1.assignsid gets regno alone.
        If Trim(sid) <> "" Then
            Form1.copysid1(Trim(regno), sid)
            Exit Sub
        End If
        Form1.assignsid(Trim(regno))


    End Sub

    ''' <summary>
    ''' Apostrophes are doubled so a value fits inside a single-quoted SQL literal, e.g. "it's"
    ''' becomes "it''s". Convert.ToString turns Nothing into "" and numbers into text.
    ''' </summary>
    Private Shared Function EscapeQuotes(ByVal value As Object) As String
        Return Replace(Convert.ToString(value), "'", "''")
    End Function

End Class
