Imports System.Data.SqlClient

Partial Public Class RegEditN
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves the form's edits to the registration row keyed by regno. When prebno is empty, it
    ''' first works out a new reference number in bno. It then builds four SET lists whose values
    ''' all go into one prm dictionary through Par, runs sp_movereg for regno, and issues one UPDATE
    ''' per non-empty list. An early Exit Sub in the numbering step leaves the database unchanged.
    ''' An exception in any UPDATE ends the method before the later lists run and before eapps_found
    ''' is set.
    ''' </summary>
    Private Sub saver()

        ' A new reference number is worked out only when prebno is blank. Otherwise bno keeps its
        ' earlier value and field5 is not written further down.
        If Trim(prebno.Text) = "" Then

            ' SqlClient rejects the Provider keyword that OLE DB connection strings carry, so it
            ' is removed from CN2. Replace compares case-sensitively here, so only this exact
            ' spelling is removed.
            Dim con As New SqlClient.SqlConnection(Replace(MSSQL.m1.CN2, "Provider=SQLOLEDB;", ""))
            Dim com As New SqlClient.SqlCommand
            com.CommandType = CommandType.StoredProcedure
            ' sp_pickmax gets the centre code and machine id, and the first column it returns
            ' becomes the base number that the lines below continue.
            com.CommandText = "sp_pickmax"

            Dim cnt As Object
            cnt = New SqlParameter("@centrecode", SqlDbType.VarChar)
            com.Parameters.Add(cnt)
            ' Setting Value after Add works because the collection holds this same parameter
            ' object.
            cnt.Value = modGlob.DEFAULTRCCODE


            Dim param As SqlParameter

            param = New SqlParameter("@machineid", SqlDbType.VarChar)
            com.Parameters.Add(param)
            param.Value = modGlob.MACHINEID

            ' Only the open is guarded. A failed connection shows a message and leaves saver
            ' before anything is written.
            Try
                com.Connection = con
                con.Open()
            Catch ex As Exception
                MsgBox("Error in connection.")


                Exit Sub

            End Try

            Dim rdr As SqlClient.SqlDataReader

            rdr = com.ExecuteReader

            ' Each row overwrites bno, so with several rows the last one wins. With no rows, bno
            ' keeps whatever it held before this call.
            While rdr.Read

                bno = rdr.GetValue(0)

            End While

            rdr.Close()

            con.Close()



            ' d1 and d2 are the years of the financial year that starts in April. Example: in
            ' February of a year ending in 25, d1 is "0024" and d2 is "0025". In June of that year
            ' they are "0025" and "0026".
            Dim d1, d2 As String

            If Month(Now) < 4 Then
                ' The "00" prefix keeps two digits after the subtraction. For a year ending in 10,
                ' "10" - 1 gives 9, d1 becomes "009", and its last two characters are "09".
                d1 = ("00" & Val(Year(Now).ToString.Substring(2) - 1).ToString)
                d2 = ("00" & Year(Now).ToString.Substring(2))
            Else
                d1 = ("00" & Year(Now).ToString.Substring(2))
                d2 = ("00" & (Val(Year(Now).ToString.Substring(2)) + 1).ToString)


            End If

            ' This check runs after sp_pickmax has already been called with the same code. A code
            ' of "NO" in any case, or a blank one, stops the save.
            If UCase(modGlob.DEFAULTRCCODE) = "NO" Or Trim(modGlob.DEFAULTRCCODE) = "" Then

                MsgBox("Cannot find Default Reg Centre Code")
                Exit Sub

            End If

            ' yr joins the last two characters of d1 and d2, so "0024" and "0025" give "2425".
            Dim yr As Object = d1.Substring((d1.Length - 2)) & d2.Substring((d2.Length - 2))


            ' bno is read as centre code, then four-digit yr, then five-digit serial, so the four
            ' characters starting nine from the right are its year. With centre "12", bno
            ' "12242500017" gives "2425". If that differs from yr, or bno is 0, numbering restarts
            ' at 00001 for this year.
            If yr <> Strings.Left(Strings.Right(bno.ToString, 9), 4) Or CDbl(bno) = 0 Then
                bno = (modGlob.DEFAULTRCCODE & yr & "00001")
            Else

                ' Continues the serial. Val("00017") is 17, plus 1 is 18, "0000" & "18" is
                ' "000018", and the last five characters give "00018", so bno becomes
                ' "12242500018". A serial of 99999 becomes 100000 and keeps only "00000".
                Dim rty As Object = Val(Strings.Right(bno.ToString, 5))

                rty = rty + 1

                Dim asd As Object = ("0000" & Trim(rty.ToString))
                Dim zxc As Object = asd.Length
                bno = (modGlob.DEFAULTRCCODE & yr & asd.ToString.Substring((zxc - 5)))

            End If


            ' The expected length is the code length plus 9. A code whose Val is 1 to 9 must give
            ' 10 characters; any other must give 11. A code typed "05" has Val 5, so it is held to
            ' 10 even though its text gives 11. A length mismatch stops the save with nothing
            ' written.
            If Val(modGlob.DEFAULTRCCODE) >= 1 And Val(modGlob.DEFAULTRCCODE) < 10 Then
                If bno.ToString.Length <> 10 Then
                    MsgBox("Error in generating reference number.")
                    Exit Sub

                End If

            Else


                If bno.ToString.Length <> 11 Then
                    MsgBox("Error in generating reference number.")
                    Exit Sub

                End If

            End If

        End If

        ' Four SET lists, each run as its own UPDATE on registration further below. Every item
        ' ends with a comma, which is trimmed off before use, and an empty list skips its UPDATE.
        Dim strTble As Object
        Dim schTble As Object
        Dim paTble As Object
        Dim erTble As Object
        strTble = ""
        schTble = ""
        paTble = ""
        erTble = ""
        ' The values of the UPDATEs below, each the parameter of its column's name (and @regno).
        Dim prm As New Dictionary(Of String, Object)

        Dim Scentre As Object

        If Not (IsDBNull(Trim(sc))) Then
            strTble = strTble & "[studycentre] = " & Par(prm, "studycentre", Trim(sc)) & ", "
        Else
            strTble = strTble & "[studycentre] = null, "
        End If


        ' A blank name leaves the stored name as it is rather than nulling it. StrConv mode 3 is
        ' ProperCase, so "ABC DEF" becomes "Abc Def".
        If Trim(cname.Text) <> "" Then strTble = strTble & "[candidatename] = " & Par(prm, "candidatename", StrConv(Trim(cname.Text), 3)) & ", "
        If Trim(fname.Text) <> "" Then strTble = strTble & "[fathername] = " & Par(prm, "fathername", StrConv(Trim(fname.Text), 3)) & ", "

        ' A dob equal to Nothing, its type's default, leaves the column untouched. Any other date
        ' is sent as text in yyyy-MM-dd form.
        If dob <> Nothing Then
            strTble = strTble & "[dateofbirth] = " & Par(prm, "dateofbirth", Format(dob, "yyyy-MM-dd")) & ", "

        End If

        ' Sex is stored as a boolean: True for "M" in either case, and False for anything else,
        ' including an empty box. Par turns it into the text "True" or "False".
        If UCase(s.Text) = "M" Then Scentre = True Else Scentre = False

        If Not IsDBNull(Trim(Scentre)) Then

            strTble = strTble & "[sex] = " & Par(prm, "sex", Trim(Scentre)) & ", "
        End If

        If Not IsDBNull(Trim(cmob)) Then
            strTble = strTble & "[candidatemobile] = " & Par(prm, "candidatemobile", Trim(cmob)) & ", "
        End If

        ' The placeholder "email ID" counts as empty and nulls the column. Any other address is
        ' lower-cased.
        If Trim(email.Text) <> "" And Trim(email.Text) <> "email ID" Then strTble = strTble & "[candidatemailid] = " & Par(prm, "candidatemailid", Trim(email.Text).ToLower) & ", " Else strTble = strTble & "[candidatemailid] = null, "
        If Trim(sphone.Text) <> "" Then
            schTble = schTble & "[schoolphone] = " & Par(prm, "schoolphone", Trim(sphone.Text)) & ", "
        Else
            schTble = schTble & "[schoolphone] = null, "
        End If
        If Trim(spin) <> "" Then
            schTble = schTble & "[schoolpin] = " & Par(prm, "schoolpin", Trim(spin)) & ", "
        Else
            schTble = schTble & "[schoolpin] = null, "
        End If
        If Trim(sname.Text) <> "" And Trim(sname.Text) <> "Name" Then
            ' The apostrophes are removed from the on-screen text as well, so after saving the box
            ' shows what was stored.
            sname.Text = Replace(sname.Text, "'", "")
            schTble = schTble & "[schoolname] = " & Par(prm, "schoolname", Trim(sname.Text)) & ", "
        Else
            schTble = schTble & "[schoolname] = null, "
        End If

        If Trim(sadd.Text) <> "" And Trim(sadd.Text) <> "Address" Then
            sadd.Text = Replace(sadd.Text, "'", "")
            schTble = schTble & "[schooladdress] = " & Par(prm, "schooladdress", Trim(sadd.Text)) & ", "
        Else
            schTble = schTble & "[schooladdress] = null, "
        End If
        If Trim(scity.Text) <> "" And Trim(scity.Text) <> "City" Then
            schTble = schTble & "[schoolcity] = " & Par(prm, "schoolcity", Trim(scity.Text)) & ", "
        Else
            schTble = schTble & "[schoolcity] = null, "
        End If
        If Trim(sstate.Text) <> "" Then
            schTble = schTble & "[schoolstate] = " & Par(prm, "schoolstate", Trim(sstate.Text)) & ", "
        Else
            schTble = schTble & "[schoolstate] = null, "
        End If

        If Trim(add1.Text) <> "" And Trim(add1.Text) <> "Line 1" Then
            add1.Text = Replace(add1.Text, "'", "")
            strTble = strTble & "[mailingaddress1] = " & Par(prm, "mailingaddress1", Trim(add1.Text).ToUpper) & ", "
        Else
            strTble = strTble & "[mailingaddress1] = null, "
        End If

        If Trim(add2.Text) <> "" And Trim(add2.Text) <> "Line 2" Then
            add2.Text = Replace(add2.Text, "'", "")
            strTble = strTble & "[mailingaddress2] = " & Par(prm, "mailingaddress2", Trim(add2.Text).ToUpper) & ", "
        Else
            strTble = strTble & "[mailingaddress2] = null, "
        End If

        ' Unlike the other address fields, there is no blank check here. An empty box stores an
        ' empty string rather than null, and only the word city, in any case, nulls the column.
        If UCase(Trim(ccity.Text)) <> "CITY" Then
            strTble = strTble & "[mailingcity] = " & Par(prm, "mailingcity", StrConv(Trim(ccity.Text), 3)) & ", "
        Else
            strTble = strTble & "[mailingcity] = null, "
        End If

        If Trim(state.Text) <> "" Then
            strTble = strTble & "[mailingstate] = " & Par(prm, "mailingstate", StrConv(Trim(state.Text), 3)) & ", "
        Else
            strTble = strTble & "[mailingstate] = null, "
        End If
        ' The country is a literal in the SQL rather than a parameter, and it is written on every
        ' save.
        strTble = strTble & "[mailingcountry] = 'India', "
        ' A blank mailing pin leaves the column unchanged, whereas the permanent and local pins
        ' below are nulled when blank.
        If Trim(cpin) <> "" Then
            strTble = strTble & "[mailingpin] = " & Par(prm, "mailingpin", Trim(cpin)) & ", "
        End If

        If Trim(pa1.Text) <> "" And Trim(pa1.Text) <> "Line 1" Then
            pa1.Text = Replace(pa1.Text, "'", "")
            schTble = schTble & "[permanentaddress1] = " & Par(prm, "permanentaddress1", Trim(pa1.Text).ToUpper) & ", "
        Else
            schTble = schTble & "[permanentaddress1] = null, "
        End If

        If Trim(pa2.Text) <> "" And Trim(pa2.Text) <> "Line 2" Then
            pa2.Text = Replace(pa2.Text, "'", "")
            schTble = schTble & "[permanentaddress2] = " & Par(prm, "permanentaddress2", Trim(pa2.Text).ToUpper) & ", "
        Else
            schTble = schTble & "[permanentaddress2] = null, "
        End If

        If Trim(pcity.Text) <> "" And UCase(Trim(pcity.Text)) <> "CITY" Then
            schTble = schTble & "[permanentcity] = " & Par(prm, "permanentcity", StrConv(Trim(pcity.Text), 3)) & ", "
        Else
            schTble = schTble & "[permanentcity] = null, "
        End If

        If Trim(pstate.Text) <> "" Then
            schTble = schTble & "[permanentstate] = " & Par(prm, "permanentstate", StrConv(Trim(pstate.Text), 3)) & ", "
        Else
            schTble = schTble & "[permanentstate] = null, "
        End If
        If Trim(ppin) <> "" Then
            schTble = schTble & "[permanentpin] = " & Par(prm, "permanentpin", Trim(ppin)) & ", "
        Else
            schTble = schTble & "[permanentpin] = null, "
        End If

        If Trim(la1.Text) <> "" And Trim(la1.Text) <> "Line 1" Then
            la1.Text = Replace(la1.Text, "'", "")
            schTble = schTble & "[localaddress1] = " & Par(prm, "localaddress1", Trim(la1.Text).ToUpper) & ", "
        Else
            schTble = schTble & "[localaddress1] = null, "
        End If

        If Trim(la2.Text) <> "" And Trim(la2.Text) <> "Line 2" Then
            la2.Text = Replace(la2.Text, "'", "")
            schTble = schTble & "[localaddress2] = " & Par(prm, "localaddress2", Trim(la2.Text).ToUpper) & ", "
        Else
            schTble = schTble & "[localaddress2] = null, "
        End If

        If Trim(lcity.Text) <> "" And UCase(Trim(lcity.Text)) <> "CITY" Then
            schTble = schTble & "[localcity] = " & Par(prm, "localcity", StrConv(Trim(lcity.Text), 3)) & ", "
        Else
            schTble = schTble & "[localcity] = null, "
        End If

        If Trim(lstate.Text) <> "" Then
            schTble = schTble & "[localstate] = " & Par(prm, "localstate", StrConv(Trim(lstate.Text), 3)) & ", "
        Else
            schTble = schTble & "[localstate] = null, "
        End If
        If Trim(lpin) <> "" Then
            schTble = schTble & "[localpin] = " & Par(prm, "localpin", Trim(lpin)) & ", "
        Else
            schTble = schTble & "[localpin] = null, "
        End If

        ' A previous number is accepted only when it is exactly 19 numeric characters. Anything
        ' else, including the placeholder, sets previous to False and leaves pregnos unchanged.
        If Trim(pmob.Text) <> "" And Trim(pmob.Text) <> "regno" And Trim(pmob.Text).Length = 19 And IsNumeric(Trim(pmob.Text)) Then
            erTble = erTble & "[previous] = 'True',"
            erTble = erTble & "[pregnos] = " & Par(prm, "pregnos", Trim(pmob.Text)) & ", "
        Else
            erTble = erTble & "[previous] = 'False', "
        End If

        ' The enrollment flag follows the same pattern. A blank box or the "Enrollment #"
        ' placeholder sets enrolled to False and keeps the stored enrollnos.
        If Trim(peno.Text) <> "" And Trim(peno.Text) <> "Enrollment #" Then
            erTble = erTble & "[enrolled] = 'True', "
            erTble = erTble & "[enrollnos] = " & Par(prm, "enrollnos", Trim(peno.Text)) & ", "
        Else
            erTble = erTble & "[enrolled] = 'False', "
        End If

        If Trim(pc) <> "" Then strTble = strTble & "[preference1] = " & Par(prm, "preference1", Trim(pc)) & ", "
        ' The father name typed once goes both to [fathername] in strTble and to [fahername] here,
        ' under separate parameter names.
        If Trim(fname.Text) <> "" Then
            paTble = paTble & "[fahername] = " & Par(prm, "fahername", StrConv(Trim(fname.Text), 3)) & ", "
        Else
            paTble = paTble & "[fahername] = null, "
        End If
        If Trim(facd.Text) <> "" Then
            paTble = paTble & "[fatheracademic] = " & Par(prm, "fatheracademic", Trim(facd.Text).ToUpper) & ", "
        Else
            paTble = paTble & "[fatheracademic] = null, "
        End If
        If Trim(focc.Text) <> "" Then
            paTble = paTble & "[fatheroccupation] = " & Par(prm, "fatheroccupation", Trim(focc.Text).ToUpper) & ", "
        Else
            paTble = paTble & "[fatheroccupation] = null, "
        End If
        If Trim(fdesig.Text) <> "" Then
            paTble = paTble & "[fatherdesignation] = " & Par(prm, "fatherdesignation", Trim(fdesig.Text).ToUpper) & ", "
        Else
            paTble = paTble & "[fatherdesignation] = null, "
        End If
        If Trim(forg.Text) <> "" Then
            paTble = paTble & "[fatherorganization] = " & Par(prm, "fatherorganization", Trim(forg.Text).ToUpper) & ", "
        Else
            paTble = paTble & "[fatherorganization] = null, "
        End If

        If Trim(foffa1.Text) <> "" Then
            foffa1.Text = Replace(foffa1.Text, "'", "")
            paTble = paTble & "[fatherofficeaddress1] = " & Par(prm, "fatherofficeaddress1", Trim(foffa1.Text).ToUpper) & ", "
        Else
            paTble = paTble & "[fatherofficeaddress1] = null, "
        End If

        If Trim(foffa2.Text) <> "" Then
            foffa2.Text = Replace(foffa2.Text, "'", "")
            paTble = paTble & "[fatherofficeaddress2] = " & Par(prm, "fatherofficeaddress2", Trim(foffa2.Text).ToUpper) & ", "
        Else
            paTble = paTble & "[fatherofficeaddress2] = null, "
        End If

        If Trim(foffa3.Text) <> "" Then
            paTble = paTble & "[fatherofficeaddress3] = " & Par(prm, "fatherofficeaddress3", Trim(foffa3.Text).ToUpper) & ", "
        Else
            paTble = paTble & "[fatherofficeaddress3] = null, "
        End If

        If Trim(fphone.Text) <> "" Then
            paTble = paTble & "[fatherphone] = " & Par(prm, "fatherphone", Trim(fphone.Text)) & ","
        Else
            paTble = paTble & "[fatherphone] = null,"
        End If
        If Trim(foffphone.Text) <> "" Then
            paTble = paTble & "[fatheroffphone] = " & Par(prm, "fatheroffphone", Trim(foffphone.Text)) & ", "
        Else
            paTble = paTble & "[fatheroffphone] = null, "
        End If
        If Trim(foffextn.Text) <> "" Then
            paTble = paTble & "[fatheroffphoneextn] = " & Par(prm, "fatheroffphoneextn", Trim(foffextn.Text)) & ", "
        Else
            paTble = paTble & "[fatheroffphoneextn] = null, "
        End If
        If Trim(fmob.Text) <> "" Then
            paTble = paTble & "[fathermobile] = " & Par(prm, "fathermobile", Trim(fmob.Text)) & ", "
        Else
            paTble = paTble & "[fathermobile] = null, "
        End If
        If Trim(femail.Text) <> "" Then
            paTble = paTble & "[fathermail] = " & Par(prm, "fathermail", Trim(femail.Text).ToLower) & ", "
        Else
            paTble = paTble & "[fathermail] = null, "
        End If
        If Trim(mname.Text) <> "" Then
            paTble = paTble & "[mothername] = " & Par(prm, "mothername", StrConv(Trim(mname.Text), 3)) & ", "
        Else
            paTble = paTble & "[mothername] = null, "
        End If
        If Trim(macd.Text) <> "" Then
            paTble = paTble & "[motheracademic] = " & Par(prm, "motheracademic", Trim(macd.Text).ToUpper) & ", "
        Else
            paTble = paTble & "[motheracademic] = null, "
        End If
        If Trim(mocc.Text) <> "" Then
            paTble = paTble & "[motheroccupation] = " & Par(prm, "motheroccupation", Trim(mocc.Text).ToUpper) & ", "
        Else
            paTble = paTble & "[motheroccupation] = null, "
        End If
        If Trim(mdesig.Text) <> "" Then
            paTble = paTble & "[motherdesignation] = " & Par(prm, "motherdesignation", Trim(mdesig.Text).ToUpper) & ", "
        Else
            paTble = paTble & "[motherdesignation] = null, "
        End If
        If Trim(morg.Text) <> "" Then
            paTble = paTble & "[motherorganization] = " & Par(prm, "motherorganization", Trim(morg.Text).ToUpper) & ", "
        Else
            paTble = paTble & "[motherorganization] = null, "
        End If
        If Trim(moffa1.Text) <> "" Then
            moffa1.Text = Replace(moffa1.Text, "'", "")
            paTble = paTble & "[motherofficeaddress1] = " & Par(prm, "motherofficeaddress1", Trim(moffa1.Text).ToUpper) & ", "
        Else
            paTble = paTble & "[motherofficeaddress1] = null, "
        End If

        If Trim(moffa2.Text) <> "" Then
            moffa2.Text = Replace(moffa2.Text, "'", "")
            paTble = paTble & "[motherofficeaddress2] = " & Par(prm, "motherofficeaddress2", Trim(moffa2.Text).ToUpper) & ", "
        Else
            paTble = paTble & "[motherofficeaddress2] = null, "
        End If

        If Trim(moffa3.Text) <> "" Then
            paTble = paTble & "[motherofficeaddress3] = " & Par(prm, "motherofficeaddress3", Trim(moffa3.Text).ToUpper) & ", "
        Else
            paTble = paTble & "[motherofficeaddress3] = null, "
        End If
        If Trim(mphone.Text) <> "" Then
            paTble = paTble & "[motherphone] = " & Par(prm, "motherphone", Trim(mphone.Text)) & ", "
        Else
            paTble = paTble & "[motherphone] = null, "
        End If
        If Trim(moffphone.Text) <> "" Then
            paTble = paTble & "[motheroffphone] = " & Par(prm, "motheroffphone", Trim(moffphone.Text)) & ", "
        Else
            paTble = paTble & "[motheroffphone] = null, "
        End If
        If Trim(moffextn.Text) <> "" Then
            paTble = paTble & "[motheroffphoneextn] = " & Par(prm, "motheroffphoneextn", Trim(moffextn.Text)) & ", "
        Else
            paTble = paTble & "[motheroffphoneextn] = null, "
        End If
        If Trim(mmob.Text) <> "" Then
            paTble = paTble & "[mothermobile] = " & Par(prm, "mothermobile", Trim(mmob.Text)) & ", "
        Else
            paTble = paTble & "[mothermobile] = null, "
        End If

        If Trim(memail.Text) <> "" Then
            paTble = paTble & "[mothermail] = " & Par(prm, "mothermail", Trim(memail.Text).ToLower) & ", "
        Else
            paTble = paTble & "[mothermail] = null, "
        End If


        ' Val gives 0 for blank or non-numeric text, which nulls schoolid. Otherwise the number is
        ' stored, e.g. "123" as 123.
        If Val(schid) <> 0 Then
            schTble = schTble & "[schoolid] = " & Par(prm, "schoolid", Val(schid)) & ","
        Else
            schTble = schTble & "[schoolid] = null,"

        End If

        If Trim(cl) <> "" Then strTble = strTble & "[class] = " & Par(prm, "class", Trim(cl)) & ", "
        ' The fee and payment columns are written only when lev is "L3". At other levels they keep
        ' their stored values.
        If lev = "L3" Then
            If Not IsDBNull(Trim(tf)) Then strTble = strTble & "[testfee] = " & Par(prm, "testfee", Trim(tf)) & ", "
            If Not IsDBNull(Trim(cd)) Then erTble = erTble & "[cautiondeposit] = " & Par(prm, "cautiondeposit", Trim(cd)) & ", "
            ' Val reads the leading number of the text, so "1500.50" gives 1500.5 and text with no
            ' leading number gives 0.
            If Trim(famount.Text) <> "" Then strTble = strTble & "[amount] = " & Par(prm, "amount", Val(Trim(famount.Text))) & ", "
            If Trim(cmode.Text) <> "" Then strTble = strTble & "[mode] = " & Par(prm, "mode", Trim(cmode.Text)) & ", "
            If Trim(insno) <> "" Then strTble = strTble & "[instrumentnumber] = " & Par(prm, "instrumentnumber", Trim(insno)) & ", "
            If insdt <> Nothing Then strTble = strTble & "[instrumentdate] = " & Par(prm, "instrumentdate", Format(insdt, "yyyy-MM-dd")) & ", "
            If Trim(acname) <> "" Then strTble = strTble & "[accountname] = " & Par(prm, "accountname", Trim(acname)) & ", "
            ' Choosing cash empties the bank box on screen, which makes the next line skip
            ' drawnfrom.
            If UCase(Trim(cmode.Text)) = "CASH" Then cbank.Text = ""
            If Trim(cbank.Text) <> "" And UCase(Trim(cbank.Text)) <> "SELECT BANK" Then strTble = strTble & "[drawnfrom] = " & Par(prm, "drawnfrom", Trim(cbank.Text)) & ", "
        End If

        ' STRate is written on every save, whatever else changed.
        erTble = erTble & "[strate] = " & Par(prm, "strate", modGlob.STRate) & ", "

        If Trim(tform.Text) <> "" And Trim(tform.Text) <> "Form #" Then erTble = erTble & "[applicationno] = " & Par(prm, "applicationno", Trim(tform.Text)) & ", "
        If Trim(reason) <> "" Then erTble = erTble & "[remark] = " & Par(prm, "remark", Trim(reason)) & ", "

        ' field1 is the reghis text followed by regby, the current time as (dd-MM-yy HH:mm), the
        ' centre code and a slash. With reghis "A(…)12/" and regby "B", the result is
        ' "A(…)12/B(…)12/".
        strTble = strTble & "[field1] = " & Par(prm, "field1", Trim(reghis.Text) & Trim(Form1.regby.Text) & "(" & Format(Now, "dd-MM-yy HH:mm") & ")" & modGlob.DEFAULTRCCODE & "/") & ", "

        ' The bill date is stamped with the current time only when txttrno holds "-4" and no bill
        ' date is shown.
        If Trim(txttrno.Text) = "-4" And Trim(txtbdate.Text) = "" Then strTble = strTble & "[billdate] = " & Par(prm, "billdate", Format(Now, "yyyy-MM-dd HH:mm")) & ", "
        ' field5 receives bno only on the new-number path above. When prebno already has a value,
        ' the column is left as it is.
        If Trim(prebno.Text) = "" Then
            If Trim(bno) <> "" Or CDbl(bno) <> 0 Then
                strTble = strTble & "[field5] = " & Par(prm, "field5", bno) & ", "
            End If
        End If
        If Trim(szonecode.Text) <> "" Then erTble = erTble & "[field2] = " & Par(prm, "field2", Trim(szonecode.Text)) & ", "

        If Trim(cboard.Text) <> "" Then
            schTble = schTble & "[board] = " & Par(prm, "board", Trim(cboard.Text)) & ", "
        Else
            schTble = schTble & "[board] = null, "
        End If
        If Trim(per.Text) <> "" Then
            schTble = schTble & "[percentage] = " & Par(prm, "percentage", Trim(per.Text)) & ", "
        Else
            schTble = schTble & "[percentage] = null, "
        End If

        If Trim(tphy.Text) <> "" And Trim(tphy.Text) <> "Physics" Then
            schTble = schTble & "[phyteacher] = " & Par(prm, "phyteacher", Trim(tphy.Text)) & ", "
        Else
            schTble = schTble & "[phyteacher] = null, "
        End If
        If Trim(tche.Text) <> "" And Trim(tche.Text) <> "Chemistry" Then
            schTble = schTble & "[chemteacher] = " & Par(prm, "chemteacher", Trim(tche.Text)) & ", "
        Else
            schTble = schTble & "[chemteacher] = null, "
        End If
        If Trim(tmat.Text) <> "" And Trim(tmat.Text) <> "Maths" Then
            schTble = schTble & "[mathteacher] = " & Par(prm, "mathteacher", Trim(tmat.Text)) & ", "
        Else
            schTble = schTble & "[mathteacher] = null, "
        End If
        If Trim(tbio.Text) <> "" And Trim(tbio.Text) <> "Biology" Then
            schTble = schTble & "[bioteacher] = " & Par(prm, "bioteacher", Trim(tbio.Text)) & ", "
        Else
            schTble = schTble & "[bioteacher] = null, "
        End If
        If Trim(tprince.Text) <> "" Then
            schTble = schTble & "[principal] = " & Par(prm, "principal", Trim(tprince.Text)) & ", "
        Else
            schTble = schTble & "[principal] = null, "
        End If

        ' sp_movereg runs for regno on the CN3 connection before any UPDATE. nreg becomes True
        ' only if its Fill succeeds. Any failure here is caught, so the updates below still run.
        Try

            Dim retsql As SqlClient.SqlConnection = New SqlClient.SqlConnection(MSSQL.m1.CN3)
            retsql.Open()
            nreg = False
            Dim retdta As New DataTable
            Dim sqcmd As New SqlClient.SqlCommand("sp_movereg")
            sqcmd.CommandType = Data.CommandType.StoredProcedure
            sqcmd.Parameters.Clear()
            Dim pn As Object = New SqlClient.SqlParameter("@regno", SqlDbType.NVarChar, 20)
            pn.Direction = Data.ParameterDirection.Input
            pn.Value = regno
            sqcmd.Parameters.Add(pn)
            Dim retadp As Object = New SqlClient.SqlDataAdapter(sqcmd)
            sqcmd.Connection = retsql
            Try
                retadp.Fill(retdta)
                nreg = True
            Catch exx As Exception
                ' A failed Fill is recorded as a single "desc" row in retdta instead of being
                ' raised.
                retdta.Columns.Add("desc", System.Type.GetType("System.String"))
                retdta.Rows.Add("Error " & exx.ToString)
            End Try
            newreg.CloseConnection(sqcmd.Connection)
        Catch aq As Exception

        End Try

        Dim constr As String = My.Settings.AgentConnectionString
        Dim con7 As New SqlClient.SqlConnection
        Dim dst As DataSet
        ' Trim must come before TrimEnd. "[a] = @a, [b] = @b, " trims to "[a] = @a, [b] = @b,",
        ' and TrimEnd then drops the comma. Without Trim, the trailing space would keep the comma
        ' at the end of the UPDATE text.
        If Trim(strTble) <> "" Then
            strTble = Trim(strTble).ToString.TrimEnd(","c)
            ' Par here adds @regno to prm, so it is present for both tempsql and the adapter
            ' below. The same key is rewritten with the same value for each list.
            Dim config As Object = "Update registration set " & strTble & " where regno = " & Par(prm, "regno", Trim(regno))
            tempsql(config, "regupdt1", prm)
            daMaster2.Dispose()
            ' con7 is shared by all four lists. It is closed before ConnectionString is set
            ' because SqlConnection refuses that change while open.
            If con7.State = ConnectionState.Open Then con7.Close()
            con7.ConnectionString = constr
            con7.Open()
            ' Fill executes the adapter's select command, which here is the UPDATE. An UPDATE
            ' returns no result set, so the DataSet stays empty and only the execution matters.
            ' AddParams receives the whole prm, not just the names this list uses.
            Dim daLoc As Object = New SqlClient.SqlDataAdapter("Update registration set " & strTble & " where regno = " & Par(prm, "regno", Trim(regno)), con7)
            AddParams(daLoc.SelectCommand, prm)
            dst = New DataSet
            daLoc.Fill(dst, "x1")
            con7.Close()
        End If
        ' The lists run in the order str, er, sch, pa. No handler surrounds them, so an exception
        ' in one stops those after it.
        If Trim(erTble) <> "" Then
            erTble = Trim(erTble).ToString.TrimEnd(","c)
            Dim config As Object = "Update registration set " & erTble & " where regno = " & Par(prm, "regno", Trim(regno))
            tempsql(config, "regupdt2", prm)
            daMaster2.Dispose()
            If con7.State = ConnectionState.Open Then con7.Close()
            con7.ConnectionString = constr
            con7.Open()
            Dim daLoc As Object = New SqlClient.SqlDataAdapter("Update registration set " & erTble & " where regno = " & Par(prm, "regno", Trim(regno)), con7)
            AddParams(daLoc.SelectCommand, prm)
            Dim daStp As New DataSet
            daLoc.Fill(daStp, "x1")
            con7.Close()
        End If

        If Trim(schTble) <> "" Then
            schTble = Trim(schTble).ToString.TrimEnd(","c)
            Dim config As Object = "Update registration set " & schTble & " where regno = " & Par(prm, "regno", Trim(regno))
            tempsql(config, "regupdt3", prm)
            daMaster2.Dispose()
            If con7.State = ConnectionState.Open Then con7.Close()
            con7.ConnectionString = constr
            con7.Open()
            Dim daLoc As Object = New SqlClient.SqlDataAdapter("Update registration set " & schTble & " where regno = " & Par(prm, "regno", Trim(regno)), con7)
            AddParams(daLoc.SelectCommand, prm)
            Dim daStp As New DataSet
            daLoc.Fill(daStp, "x1")
            con7.Close()
        End If

        If Trim(paTble) <> "" Then
            paTble = Trim(paTble).ToString.TrimEnd(","c)
            Dim config As Object = "Update registration set " & paTble & " where regno = " & Par(prm, "regno", Trim(regno))
            tempsql(config, "regupdt4", prm)
            daMaster2.Dispose()
            If con7.State = ConnectionState.Open Then con7.Close()
            con7.ConnectionString = constr
            con7.Open()
            Dim daLoc As Object = New SqlClient.SqlDataAdapter("Update registration set " & paTble & " where regno = " & Par(prm, "regno", Trim(regno)), con7)
            AddParams(daLoc.SelectCommand, prm)
            Dim daStp As New DataSet
            daLoc.Fill(daStp, "x1")
            con7.Close()
        End If
        ' Reached only when every non-empty list has run without an exception.
        eapps_found = True

    End Sub

    ''' <summary>Keeps value in prm as the parameter @name of saver's UPDATEs and gives that name for their text.</summary>
    Private Shared Function Par(ByVal prm As Dictionary(Of String, Object), ByVal name As String, ByVal value As Object) As String
        ' Convert.ToString turns Nothing into an empty string and turns booleans and numbers into
        ' their text, so every parameter value is a string. A repeated name overwrites the earlier
        ' value.
        prm("@" & name) = Convert.ToString(value)
        Return "@" & name
    End Function

End Class
