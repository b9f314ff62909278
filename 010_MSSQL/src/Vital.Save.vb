Imports System.Data.SqlClient

Partial Public Class Vital
    Inherits System.Windows.Forms.Form

#Region "save"
    Private Sub saver()

        Dim syer, eyer As String


        ' SqlConnection does not accept the OLE DB Provider keyword, so it is stripped from CN2
        ' before the connection string is used.
        Dim consql As New SqlClient.SqlConnection(Replace(CN2, "Provider=SQLOLEDB;", ""))
        Dim sqlcommand As New SqlCommand



        ' Runs a stored procedure; the first column of the rows it returns seeds the reference
        ' number (bno) built further down.
        sqlcommand.CommandType = CommandType.StoredProcedure ' STOREDPRO CEDURE
        sqlcommand.CommandText = "sp_pickmax" 'STORED PROCEDURE NAME




        ' The procedure is scoped by registration centre and by machine, so each pair keeps its
        ' own sequence of numbers.
        Dim prm1 = New SqlClient.SqlParameter("@centrecode", SqlDbType.VarChar)
        sqlcommand.Parameters.Add(prm1)
        prm1.Value = DEFAULTRCCODE
        Dim prm2 As New SqlClient.SqlParameter("@machineid", SqlDbType.VarChar) ' passing parameter
        sqlcommand.Parameters.Add(prm2)
        prm2.Value = MACHINEID


        Try
            ' CommandTimeout is in seconds.
            sqlcommand.CommandTimeout = 5000

            sqlcommand.Connection = consql
            consql.Open()

        Catch ex As Exception
            ' A failed open ends the save here, before anything is read or written.
            MsgBox("Error in connection.")
            Exit Sub

        End Try

        Dim dreader As SqlDataReader = Nothing
        Try
            dreader = sqlcommand.ExecuteReader
            ' Each row overwrites bno, so only the last row's first column is kept. With no rows,
            ' bno keeps whatever it held before this call.
            While dreader.Read()

                bno = dreader.GetValue(0)

            End While
        Finally
            ' The reader is closed before its connection, and both are closed even if
            ' ExecuteReader or Read throws.
            If dreader IsNot Nothing Then dreader.Close()
            consql.Close()
        End Try

        ' Months before April count toward the span that began the previous year. The span is
        ' written as the two-digit start and end years.
        If Month(Now) < 4 Then

            ' A year ending in 10 before April gives syer "009" and eyer "0010". Only the last two
            ' characters are used later, so the "00" prefix keeps one-digit years two wide.
            syer = "00" & Val(Year(Now).ToString.Substring(2) - 1).ToString
            eyer = "00" & Year(Now).ToString.Substring(2)

        Else
            syer = "00" & Year(Now).ToString.Substring(2)

            ' & binds more loosely than +, so one is added to the year before the join. A year
            ' ending in 99 gives "00100", whose last two characters are "00".
            eyer = "00" & Val(Year(Now).ToString.Substring(2)) + 1

        End If

        If UCase(DEFAULTRCCODE) = "NO" Or Trim(DEFAULTRCCODE) = "" Then

            MsgBox("Cannot find Default Reg Centre Code")
        Else


            ' cnof is the four-character span; in the example above it is "0910".
            Dim cnof = syer.Substring(syer.Length - 2) & eyer.Substring(eyer.Length - 2)


            ' bno is laid out as centre code, then cnof, then a five-digit counter, so the first
            ' four of its last nine characters are the span. A different span or a zero bno
            ' restarts the counter at 00001.
            If cnof <> Strings.Left(Strings.Right(bno.ToString, 9), 4) Or bno = 0 Then
                bno = DEFAULTRCCODE & cnof & "00001"
            Else


                ' Example: a counter of 00042 reads as 42 and becomes 43. "0000" & "43" is
                ' "000043", and its last five characters "00043" are kept. A counter of 99999
                ' gives "00000".
                Dim noc = Val(Strings.Right(bno.ToString, 5))

                noc = noc + 1

                Dim nof

                nof = "0000" & Trim(noc.ToString)
                Dim noof = nof.Length
                bno = DEFAULTRCCODE & cnof & nof.ToString.Substring(noof - 5)

            End If

            ' The length is 11 only when DEFAULTRCCODE is two characters (2 + 4 + 5). Any other
            ' code length stops the save here.
            If bno.ToString.Length <> 11 Then

                MsgBox("Error in generating reference number.")


            Else
                connectClientDatabase()

                ' A regno that is already in the client database stops the save before the insert,
                ' with saved set to False.
                sqlClient = New OleDb.OleDbCommand("Select * from registration where regno= ?", conClient)
                sqlClient.Parameters.AddWithValue("?", If(regno, ""))
                daClient = New OleDb.OleDbDataAdapter
                daClient.SelectCommand = sqlClient
                dsClient.Clear()
                ' Reset drops the previous tables as well as their rows, so Tables(0) is the one
                ' this Fill creates.
                dsClient.Reset()
                daClient.Fill(dsClient, "registration")

                If dsClient.Tables(0).Rows.Count > 0 Then

                    MsgBox("Registration number already exists in the database, cannot proceed")
                    saved = False
                    Exit Sub

                End If

                ' sqlcomma collects the column list and sqlcomman the quoted values. Every column
                ' appended must be matched by exactly one value appended in the same order, or the
                ' insert's columns and values no longer line up.
                Dim sqlcomma, sqlcomman
                sqlcomma = "("
                sqlcomman = "('"

                Dim make_sidcopy = ""

                ' Trim hands IsDBNull a String, so this test passes for any value Trim accepts,
                ' and the column is written even when it is blank.
                If IsDBNull(Trim(tc)) = False Then
                    sqlcomma += "[testcentre],"
                    sqlcomman += SqlText(Trim(tc)) & "','"
                End If

                If IsDBNull(Trim(sc)) = False Then
                    sqlcomma += "[studycentre],"
                    sqlcomman += SqlText(Trim(sc)) & "','"
                End If

                If IsDBNull(Trim(tdate)) = False Then
                    sqlcomma += "[testdate],"
                    sqlcomman += Trim(tdate.ToString("yyyy-MM-dd")) & "','"
                End If

                If Trim(cname.Text) <> "" Then
                    sqlcomma += "[candidatename],"
                    sqlcomman += SqlText(StrConv(Trim(cname.Text), VbStrConv.ProperCase)) & "','"
                End If

                If Trim(fname.Text) <> "" Then

                    sqlcomma += "[fathername],"
                    sqlcomman += SqlText(StrConv(Trim(fname.Text), VbStrConv.ProperCase)) & "','"
                End If

                ' The literal is the default DateTime, which stands for no date of birth entered,
                ' so the column is left out.
                If dob <> #12:00:00 AM# Then

                    sqlcomma += "[dateofbirth],"
                    sqlcomman += Format(dob, "yyyy-MM-dd") & "','"
                End If

                Dim ss As Object
                ' Sex is stored as the text "True" for M and "False" for anything else.
                If UCase(s.Text) = "M" Then

                    ss = True
                Else
                    ss = False

                End If


                If IsDBNull(Trim(ss)) = False Then
                    sqlcomma += "[sex],"
                    sqlcomman += Trim(ss) & "','"
                End If

                If IsDBNull(Trim(cmob)) = False Then
                    sqlcomma += "[candidatemobile],"
                    sqlcomman += SqlText(Trim(cmob)) & "','"
                End If

                If Trim(email.Text) <> "" And Trim(email.Text) <> "email ID" Then
                    sqlcomma += "[candidatemailid],"
                    sqlcomman += SqlText(Trim(email.Text).ToLower) & "','"
                End If

                If IsDBNull(Trim(spin)) = False Then
                    sqlcomma += "[schoolpin],"
                    sqlcomman += SqlText(Trim(spin)) & "','"
                End If


                ' The address and school-name boxes drop their quotes from the box text itself,
                ' which the user sees, instead of having them escaped by SqlText.
                add1.Text = Replace(add1.Text, "'", "")
                If Trim(add1.Text) <> "" And Trim(add1.Text) <> "Line 1" Then
                    sqlcomma += "[mailingaddress1],"
                    sqlcomman += Trim(add1.Text).ToUpper & "','"

                End If

                add2.Text = Replace(add2.Text, "'", "")
                If Trim(add2.Text) <> "" And Trim(add2.Text) <> "Line 2" Then
                    sqlcomma += "[mailingaddress2],"
                    sqlcomman += Trim(add2.Text).ToUpper & "','"

                End If

                If UCase(Trim(ccity.Text)) <> "CITY" Then
                    sqlcomma += "[mailingcity],"
                    sqlcomman += SqlText(StrConv(Trim(ccity.Text), VbStrConv.ProperCase)) & "','"

                End If

                If Trim(state.Text) <> "" Then
                    sqlcomma += "[mailingstate],"
                    sqlcomman += SqlText(StrConv(Trim(state.Text), VbStrConv.ProperCase)) & "','"

                End If


                sqlcomma += "[mailingcountry],"
                sqlcomman += "India" & "','"

                If Trim(cpin) <> "" Then
                    sqlcomma += "[mailingpin],"
                    sqlcomman += SqlText(Trim(cpin)) & "','"

                End If


                ' Only a 19-character numeric entry counts as a previous registration. That branch
                ' adds two columns and two values, and the other branch adds one of each.
                If Trim(pmob.Text) <> "" And Trim(pmob.Text) <> "regno/mobile/email" And Trim(pmob.Text).Length = 19 And IsNumeric(Trim(pmob.Text)) Then
                    sqlcomma += "[previous],"
                    sqlcomma += "[pregnos],"
                    sqlcomman += "1" & "','"
                    sqlcomman += SqlText(Trim(pmob.Text)) & "','"
                Else
                    sqlcomma += "[previous],"
                    sqlcomman += "0" & "','"
                End If

                If Trim(peno.Text) <> "" And Trim(peno.Text) <> "Enrollment #" Then

                    sqlcomma += "[enrolled],"
                    sqlcomma += "[enrollnos],"
                    sqlcomman += "1" & "','"

                    sqlcomman += SqlText(Trim(peno.Text)) & "','"
                Else
                    sqlcomma += "[enrolled],"
                    sqlcomman += "0" & "','"
                End If


                If IsDBNull(Trim(pc)) = False Then
                    sqlcomma += "[preference1],"
                    sqlcomman += SqlText(Trim(pc)) & "','"
                End If

                If Trim(fname.Text) <> "" Then
                    sqlcomma += "[fahername],"
                    sqlcomman += SqlText(StrConv(Trim(fname.Text), VbStrConv.ProperCase)) & "','"

                End If


                ' School fields are not part of the insert. They are gathered into a SET list that
                ' the update after the insert applies to the same regno.
                If Trim(spin) <> "" Then


                    make_sidcopy += "[schoolpin] = '" & SqlText(Trim(spin)) & "', "
                End If

                If Trim(sname.Text) <> "" And Trim(sname.Text) <> "Name" Then

                    sname.Text = Replace(sname.Text, "'", "")
                    make_sidcopy += "[schoolname] = '" & Trim(sname.Text) & "', "
                End If

                If Trim(sadd.Text) <> "" And Trim(sadd.Text) <> "Address" Then
                    sadd.Text = Replace(sadd.Text, "'", "")

                    make_sidcopy += "[schooladdress] = '" & Trim(sadd.Text) & "', "
                End If

                If Trim(scity.Text) <> "" And Trim(scity.Text) <> "City" Then


                    make_sidcopy += "[schoolcity] = '" & SqlText(Trim(scity.Text)) & "', "
                End If

                If Trim(sstate.Text) <> "" Then

                    make_sidcopy += "[schoolstate] = '" & SqlText(Trim(sstate.Text)) & "', "
                End If

                If Trim(szonecode.Text) <> "" Then

                    make_sidcopy += "[field2] = '" & SqlText(Trim(szonecode.Text)) & "', "
                End If


                sqlcomma += "[tregno],"
                sqlcomman += "+6" & "','"

                sqlcomma += "[dateregd],"
                sqlcomman += Format(Now, "yyyy-MM-dd") & "','"

                sqlcomma += "[timeregd],"
                sqlcomman += Format(Now, "HH:mm") & "','"

                ' A schid of zero means no school was picked, so the column is omitted.
                If schid <> 0 Then

                    sqlcomma += "[schoolid],"
                    sqlcomman += schid & "','"
                End If

                If Trim(cl) <> "" Then
                    sqlcomma += "[class],"
                    sqlcomman += SqlText(Trim(cl)) & "','"

                End If


                sqlcomma += "[regcentre],"
                sqlcomman += DEFAULTRCCODE & "','"

                If IsDBNull(Trim(tf)) = False Then

                    sqlcomma += "[testfee],"
                    sqlcomman += SqlText(Trim(tf)) & "','"
                End If

                If IsDBNull(Trim(cd)) = False Then

                    sqlcomma += "[cautiondeposit],"
                    sqlcomman += SqlText(Trim(cd)) & "','"
                End If

                If Trim(famount.Text) <> "" Then
                    sqlcomma += "[amount],"
                    sqlcomman += Val(Trim(famount.Text)) & "','"

                End If

                If Trim(cmode.Text) <> "" Then

                    sqlcomma += "[mode],"

                    sqlcomman += SqlText(Trim(cmode.Text)) & "','"
                End If

                If Trim(insno) <> "" Then
                    sqlcomma += "[instrumentnumber],"
                    sqlcomman += SqlText(Trim(insno)) & "','"
                End If

                If insdt <> #12:00:00 AM# Then
                    sqlcomma += "[instrumentdate],"
                    sqlcomman += Format(insdt, "yyyy-MM-dd") & "','"

                End If

                ' billdate carries the time, while dateregd and timeregd split the same moment
                ' into date and HH:mm.
                sqlcomma += "[billdate],"
                sqlcomman += Format(Now, "yyyy-MM-dd HH:mm") & "','"

                If Trim(acname) <> "" Then

                    sqlcomma += "[accountname],"
                    sqlcomman += SqlText(Trim(acname)) & "','"
                End If

                If IsDBNull(Trim(regno)) = False Then
                    sqlcomma += "[regno],"
                    sqlcomman += SqlText(Trim(regno)) & "','"
                End If

                ' Cash payments clear the bank box, so drawnfrom is never written for them.
                If UCase(Trim(cmode.Text)) = "CASH" Then
                    cbank.Text = ""
                End If

                If Trim(cbank.Text) <> "" And UCase(Trim(cbank.Text)) <> "SELECT BANK" Then
                    sqlcomma += "[drawnfrom],"
                    sqlcomman += SqlText(Trim(cbank.Text)) & "','"
                End If


                If Trim(sid) <> "" Then
                    sqlcomma += "[sid],"
                    sqlcomman += SqlText(Trim(sid)) & "','"
                End If

                sqlcomma += "[strate],"
                sqlcomman += STRate & "','"

                Dim nov = Form1.regby.Text

                If IsDBNull(Trim(Form1.regby.Text)) = False Then
                    sqlcomma += "[regby],"

                    sqlcomman += SqlText(Trim(Form1.regby.Text)) & "','"
                End If


                If Trim(tform.Text) <> "" And Trim(tform.Text) <> "Form #" Then
                    sqlcomma += "[applicationno],"
                    sqlcomman += SqlText(Trim(tform.Text)) & "','"
                End If

                If Trim(reason) <> "" Then

                    sqlcomma += "[remark],"
                    sqlcomman += SqlText(Trim(reason)) & "','"
                End If
                sqlcomma += "[live],"
                sqlcomman += "1" & "','"

                If IsDBNull(bno) = False Then
                    sqlcomma += "[field5],"
                    sqlcomman += bno & "','"
                End If

                sqlcomma += "[field6],"
                ' field6 holds rc, tc and sc joined by commas in that order.
                sqlcomman += SqlText(Trim(rc) & "," & Trim(tc) & "," & Trim(sc)) & "','"


                ' Example: the columns "([a],[b]," become "([a],[b])". The values "('x','y','"
                ' lose the trailing quote and then the comma, giving "('x','y')".
                sqlcomma = sqlcomma.ToString.TrimEnd(",") & ")"
                sqlcomman = sqlcomman.ToString.TrimEnd("'")
                sqlcomman = sqlcomman.ToString.TrimEnd(",") & ")"

                Dim ins = "Insert into registration " & sqlcomma & " values " & sqlcomman

                Try

                    ' If the insert fails, the full statement is shown, saved becomes False, and
                    ' neither the school update nor the SID step runs.
                    tempsql(ins, "dsk")
                Catch
                    MsgBox("Error in " & ins)
                    saved = False
                    Exit Sub

                End Try

                daMaster2.Dispose()

                ' A failed school update only shows a message, so the inserted row stays and the
                ' SID step below still runs.
                Try
                    If Trim(make_sidcopy) <> "" Then
                        ' Trim removes the trailing space of the last "', " pair, so TrimEnd can
                        ' then drop its comma.
                        make_sidcopy = Trim(make_sidcopy).ToString.TrimEnd(",")
                        Dim updt = _
                            "Update registration set " & make_sidcopy & " where regno = '" & SqlText(Trim(regno)) & "'"
                        tempsql(updt, "regupdt")
                        daMaster2.Dispose()
                    End If
                Catch
                    MsgBox("Error in non vital.")
                End Try

                ' A SID already known is copied onto regno; otherwise Form1 is asked to assign
                ' one.
                If Trim(sid) <> "" Then
                    Form1.copysid1(Trim(regno), sid)
                Else
                    Form1.assignsid1(Trim(regno))

                End If

            End If
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Doubles each single quote so a value can sit inside a quoted SQL literal; O'Neil becomes
    ''' O''Neil.
    ''' </summary>
    Private Shared Function SqlText(ByVal value As Object) As String
        Return Replace(CStr(value), "'", "''")
    End Function

End Class
