' Handles the fee step and the registration-number step of one registration form. Button8 checks
' the entries, finds the schedule for the chosen program, test centre and date, and fills the fee
' tab from it. It also leaves pc, tcc, etd and rc in shared fields, so it must run before
' createrno. Button10 and Button11 both call createrno, which reads the schedule's running
' sequence, builds the registration number and stores the next sequence, all inside one
' transaction. The regnoc flag carries success back to the button, and entering TabPage3 makes a
' separate reference number and saves it through saveeapps.
Partial Public Class editregnew
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Checks the entries, then fills the fee tab from the first matching schedule row. It also
    ''' sets pc, tcc, etd and rc, which createrno later uses to build and count the registration
    ''' number.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Dim inta, intb

        ' Only the length is checked here, so any ten-character text reaches ParseExact below, and
        ' ParseExact throws if the text is not a dd/MM/yyyy date.
        If Trim(TextBox1.Text.Length) <> 10 Then
            MsgBox("Date should be in dd/mm/yyyy format.")

        ElseIf CmbClass.Text = "" Or CmbBoard.Text = "" Or Percentage.Text = "" Or CmbProgram.Text = "" Or CmbTestCentre.Text = "" Or CmbStudyCentre.Text = "" Or TextBox1.Text = "" Or RegCentre.Text = "" Then
            MsgBox("Atleast one necessary field is empty")
            TabControl1.SelectedTab = TabPage1

        Else

            pc = CmbProgram.Text
            tcc = CmbTestCentre.Text
            ' mydate is used for the past-test check and etd for the schedule match and the
            ' registration-number prefix.
            mydate = Date.ParseExact(TextBox1.Text, "dd/MM/yyyy", Globalization.CultureInfo.CurrentCulture)
            etd = Date.ParseExact(Trim(TextBox1.Text), "dd/MM/yyyy", Globalization.CultureInfo.CurrentCulture)


            ' The local clock must agree with SERVERDATE1 to the day, because the fee cut-offs
            ' below are compared with Today.
            If Format(Today, "dd/MM/yyyy") <> Format(SERVERDATE1, "dd/MM/yyyy") Then

                MsgBox("Please check your System Date.")
            ElseIf SERVERDATE1.Date > mydate.Date Then
                MsgBox("Sorry, cannot register for a test which is already over.")
            Else


                ' This value does not last: rc is set to "04" once the fee tab is filled, and
                ' createrno stops with an error for any other value.
                rc = DEFAULTRCCODE

                ' inta stays 0 when a row is found but its column 4 is null; -9 marks that no open
                ' schedule row matched.
                inta = 0

                ' Level L3 is blocked only when stopexceptl3 is set, and every other level is
                ' blocked when stopall is set. Both queries also need enddate2 to be later than
                ' the server's getdate().
                If lev = "L3" Then

                    ' The date is matched as text in SQL Server style 103 (dd/mm/yyyy), the same
                    ' form etd.ToString gives. Quotes in the codes are doubled so they stay inside
                    ' the literals.
                    tempsql("Select * from schedules where ProgramCode='" & Replace(pc, "'", "''") & "' and TestCentreCode='" & Replace(tcc, "'", "''") & "' and convert(varchar(10),testdate,103) = '" & etd.ToString("dd/MM/yyyy") & "' and (enddate2 > getdate()) and (stopexceptl3 is null)", "Schedules")

                    If dsMaster2.Tables(0).Rows.Count > 0 Then

                        If Not IsDBNull(dsMaster2.Tables(0).Rows(0).Item(4)) Then
                            inta = dsMaster2.Tables(0).Rows(0).Item(4)
                        End If

                    Else
                        inta = -9

                    End If

                Else
                    tempsql("Select * from schedules where ProgramCode='" & Replace(pc, "'", "''") & "' and TestCentreCode='" & Replace(tcc, "'", "''") & "' and convert(varchar(10),testdate,103) = '" & etd.ToString("dd/MM/yyyy") & "' and (enddate2 > getdate()) and (stopall is null)", "Schedules")

                    If dsMaster2.Tables(0).Rows.Count > 0 Then

                        If Not IsDBNull(dsMaster2.Tables(0).Rows(0).Item(4)) Then
                            inta = dsMaster2.Tables(0).Rows(0).Item(4)
                        End If

                    Else
                        inta = -9

                    End If

                End If



                If inta = -9 Then
                    MsgBox("Schedule may not be available in Server or the Registration is stopped")

                Else

                    ' Val turns the stored value into a number; a zero disables the caution
                    ' control.
                    inta = Val(inta)
                    If inta = 0 Then
                        caution.Enabled = False
                    End If
                    intb = -9

                    If dsMaster2.Tables(0).Rows.Count > 0 Then
                        ' Columns 16, 18 and 20 hold fee cut-off dates and columns 5, 17 and 19
                        ' hold their fees; the first cut-off not yet passed decides the fee.
                        ' Example: if column 16 was yesterday and column 18 is next week, the fee
                        ' comes from column 17. If all three have passed, intb stays -9.
                        If dsMaster2.Tables(0).Rows(0).Item(16) >= Today Then
                            intb = dsMaster2.Tables(0).Rows(0).Item(5)
                        ElseIf dsMaster2.Tables(0).Rows(0).Item(18) >= Today Then
                            intb = dsMaster2.Tables(0).Rows(0).Item(17)
                        ElseIf dsMaster2.Tables(0).Rows(0).Item(20) >= Today Then
                            intb = dsMaster2.Tables(0).Rows(0).Item(19)
                        Else
                            intb = -9
                        End If

                        If intb = -9 Then
                            MsgBox("Error in getting Schedule values, cannot proceed.")
                        Else
                            tf = Val(intb)
                            If Not IsDBNull(dsMaster2.Tables(0).Rows(0).Item(6)) Then
                                ac = dsMaster2.Tables(0).Rows(0).Item(6)
                            End If
                            If Not IsDBNull(dsMaster2.Tables(0).Rows(0).Item(8)) Then
                                plan = dsMaster2.Tables(0).Rows(0).Item(8)
                            End If
                            If Not IsDBNull(dsMaster2.Tables(0).Rows(0).Item(9)) Then
                                testtype = dsMaster2.Tables(0).Rows(0).Item(9)
                            End If


                            rc = "04"
                            txtREGBY.Text = Form1.regby.Text
                            txtFee.Text = tf
                            txtCD.Text = inta
                            txtRD.Text = Format(Now, "dd-MMM-yy HH:mm").ToString
                            txtACN.Text = ac
                            txtTP.Text = plan
                            txtTYPE.Text = testtype
                            ' Str puts a space before a positive number, so a fee of 500 plus 100
                            ' shows " 600". createrno reads this back with Val, which ignores the
                            ' space.
                            txtAmt.Text = Str((tf + inta))

                            TabControl1.SelectedTab = TabPage4
                        End If
                    End If
                End If

            End If

        End If

    End Sub

    Private Sub save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Builds the registration number, but only after the amount is accepted. Either the amount
    ''' equals fee plus txtCD and a mode is chosen, or the user confirms the mismatch and gives a
    ''' reason. Each failing path sets regnoc to False, which the calling button checks.
    ''' </summary>
    Private Sub createrno()

        Dim mycom As SqlClient.SqlCommand
        Dim myconn As SqlClient.SqlConnection
        Dim mytrn As SqlClient.SqlTransaction
        Dim readr As SqlClient.SqlDataReader
        Dim myobj, templevel
        Dim pre, i

        txtRENO.Text = ""
        REMARK = ""
        BSYREG = False
        ' The prefix is the test date as ddMMyy: 25/03/2024 gives "250324".
        pre = Format(etd, "ddMMyy")
        save.Enabled = False

        ' Both sides go through Val, so the leading space in txtAmt does not affect the
        ' comparison.
        If Val(txtAmt.Text) = Val(txtFee.Text) + Val(txtCD.Text) And CmbMode.Text <> "" Then

            myconn = New SqlClient.SqlConnection
            myconn.ConnectionString = CN3
            myconn.Open()
            mycom = myconn.CreateCommand
            ' Reading the sequence and writing sequence+1 share one transaction, so the number
            ' built here and the stored count move together.
            mytrn = myconn.BeginTransaction("updatesequence2")
            Try
                myobj = ""
                mycom.Connection = myconn
                mycom.Transaction = mytrn

                mycom.CommandText = "Select sequence,restrict1 from schedules where ProgramCode=@pc and TestCentreCode=@tcc and convert(varchar(10),testdate,103) = @etd"
                mycom.Parameters.AddWithValue("@pc", pc)
                mycom.Parameters.AddWithValue("@tcc", tcc)
                ' The test date as style 103 gives it (dd/mm/yyyy).
                mycom.Parameters.AddWithValue("@etd", etd.ToString("dd/MM/yyyy"))
                readr = mycom.ExecuteReader
                ' If several rows match, the last one read supplies sq and restrict1. If none
                ' match, sq keeps its earlier value and myobj stays "".
                While readr.Read
                    sq = readr.GetValue(0)
                    myobj = readr.GetValue(1)
                End While
                readr.Close()

                If Not IsDBNull(myobj) Then
                    ' A restrict1 of "ENM", in any case, makes enotext required. The transaction
                    ' is rolled back and save is re-enabled so the user can fill the field and try
                    ' again.
                    If UCase(myobj) = "ENM" Then
                        If Trim(enotext.Text) = "" Then
                            MsgBox("Enrollment number is mandatory to register for this Program.")
                            txtRENO.Text = ""
                            BSYREG = False
                            mytrn.Rollback("updatesequence2")
                            save.Enabled = True
                            regnoc = False
                            Exit Sub
                        End If
                    End If
                End If


                ' rc is compared with 4 as a number, so "04" passes.
                If Trim(rc) <> 4 Or InStr(pre, "-") > 0 Then
                    MsgBox("Error in Registration Process. Please close Sovereign and try again.")
                    regnoc = False
                    Exit Sub
                End If

                ' The number joins pc, rc, tcc, the date prefix and the new sequence as four
                ' digits. Example: pc "P1", rc "04", tcc "T9", test date 25/03/2024 and sq 41 give
                ' "P104T92503240042". Above 9999, only the last four digits are kept.
                txtRENO.Text = Trim(pc) & Trim(rc) & Trim(tcc) & pre & ("0000" & Trim(Str(sq + 1))).Substring(("0000" & Trim(Str(sq + 1))).Length - 4, 4)

                ' The new count is written into the SQL text, while the row filter reuses the
                ' three parameters already added.
                mycom.CommandText = "update schedules set sequence=" & sq + 1 & " where ProgramCode=@pc and TestCentreCode=@tcc and convert(varchar(10),testdate,103) = @etd"
                mycom.ExecuteNonQuery()
                mytrn.Commit()
                mycom.Connection.Close()
            Catch err As Exception
                MsgBox("Error in updating the sequence.")
                txtRENO.Text = ""
                BSYREG = False
                mytrn.Rollback("updatesequence2")
                save.Enabled = True
                regnoc = False
                Exit Sub
            End Try
            BSYREG = False
            Button10.Enabled = True
            Button11.Enabled = True


        ElseIf Val(txtAmt.Text) <> Val(txtFee.Text) + Val(txtCD.Text) Then
            ' A mismatch needs confirmation. Answering No shows the reason message and leaves
            ' regnoc False.
            templevel = MsgBox("Total Amount Collected is not Matching. Do you want to continue?", MsgBoxStyle.YesNo, "Fee Collected Not Matching")


            If UCase(Trim(templevel)) = vbYes Then
                i = InputBox("Please Enter the Reason for this mismatch.", "Reason for fee difference")
                If UCase(Trim(i)) <> "" Then
                    REMARK = i
                    ' After a reason is given, REMARK keeps it and the fee field takes the amount
                    ' actually collected.
                    txtFee.Text = Val(txtAmt.Text)
                    myconn = New SqlClient.SqlConnection
                    myconn.ConnectionString = CN3
                    myconn.Open()
                    mycom = myconn.CreateCommand
                    mytrn = myconn.BeginTransaction("updatesequence3")
                    Try

                        mycom.Connection = myconn
                        mycom.Transaction = mytrn
                        ' This is the same sequence step as in the matching-amount branch, but it
                        ' skips the restrict1 check.
                        mycom.CommandText = "Select sequence from schedules where ProgramCode=@pc and TestCentreCode=@tcc and convert(varchar(10),testdate,103) = @etd"
                        mycom.Parameters.AddWithValue("@pc", pc)
                        mycom.Parameters.AddWithValue("@tcc", tcc)
                        mycom.Parameters.AddWithValue("@etd", etd.ToString("dd/MM/yyyy"))
                        readr = mycom.ExecuteReader
                        While readr.Read
                            sq = readr.GetValue(0)
                        End While
                        readr.Close()


                        txtRENO.Text = Trim(pc) & Trim(rc) & Trim(tcc) & pre & ("0000" & Trim(Str(sq + 1))).Substring(("0000" & Trim(Str(sq + 1))).Length - 4, 4)

                        mycom.CommandText = "update schedules set sequence=" & sq + 1 & " where ProgramCode=@pc and TestCentreCode=@tcc and convert(varchar(10),testdate,103) = @etd"
                        mycom.ExecuteNonQuery()
                        mytrn.Commit()
                        mycom.Connection.Close()
                    Catch err As Exception
                        MsgBox("Error in updating the sequence.")
                        txtRENO.Text = ""
                        BSYREG = False
                        mytrn.Rollback("updatesequence3")
                        mycom.Connection.Close()
                        save.Enabled = True
                        regnoc = False
                        Exit Sub

                    End Try
                    BSYREG = False
                    Button10.Enabled = True
                    Button11.Enabled = True
                Else
                    regnoc = False
                End If

            Else
                MsgBox("Please enter a valid reason")
                save.Enabled = True
                regnoc = False



            End If


        Else

            MsgBox("Please Enter The Mode of Collection")
            regnoc = False
        End If



    End Sub


    ''' <summary>
    ''' Both buttons run createrno and differ only in the tab shown on success, TabPage6 here. On
    ''' success createrno re-enables both buttons itself; on failure only the clicked one is
    ''' re-enabled here.
    ''' </summary>
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        Button10.Enabled = False
        Button11.Enabled = False
        regnoc = True

        createrno()
        If regnoc = True Then
            TabControl1.SelectedTab = TabPage6

        Else
            Button10.Enabled = True
        End If


    End Sub

    ''' <summary>
    ''' Same as Button10_Click, but on success it moves to TabPage3, whose Enter handler then makes
    ''' the reference number.
    ''' </summary>
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        Button11.Enabled = False
        Button10.Enabled = False
        regnoc = True

        createrno()
        If regnoc = True Then
            TabControl1.SelectedTab = TabPage3

        Else
            Button11.Enabled = True
        End If
    End Sub


    ''' <summary>
    ''' Buttons 12 to 16 only switch TabControl1 to a fixed tab.
    ''' </summary>
    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        TabControl1.SelectedTab = TabPage7
    End Sub

    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        TabControl1.SelectedTab = TabPage8
    End Sub

    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        TabControl1.SelectedTab = TabPage9
    End Sub

    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        TabControl1.SelectedTab = TabPage3
    End Sub

    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        TabControl1.SelectedTab = TabPage5
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Makes the next reference number bno: the centre code, a financial-year pair and a five-digit
    ''' count, eleven characters in all. It then saves it through saveeapps and enables Button16
    ''' only if eappssaved is still True afterwards.
    ''' </summary>
    Private Sub TabPage3_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPage3.Enter
        Dim pre1, pre2 As String
        Dim pre, suf, suf1, test


        ' Val turns the highest stored field5 for this centre into a number, which drops a leading
        ' zero of the centre code.
        bno = Val(AssignTableServer("Select max(field5) from registration where left(field5,2) = '" & DEFAULTRCCODE & "'", "Schedules"))


        ' The financial year runs April to March. In February 2024 pre becomes "2324", and in
        ' April 2024 it becomes "2425".
        If Month(Now) < 4 Then

            pre1 = "00" & Val(Year(Now).ToString.Substring(2) - 1).ToString
            pre2 = "00" & Year(Now).ToString.Substring(2)
        Else
            pre1 = "00" & Year(Now).ToString.Substring(2)
            pre2 = "00" & (Val(Year(Now).ToString.Substring(2)) + 1).ToString

        End If

        If UCase(DEFAULTRCCODE) = "NO" Or Trim(DEFAULTRCCODE) = "" Then
            MsgBox("Cannot find Default Reg Centre Code")
            Exit Sub
        End If

        pre = pre1.Substring(pre1.Length - 2) & pre2.Substring(pre2.Length - 2)


        ' A change of year, or no earlier number, restarts the count at 00001. The year is the four
        ' digits before the last five, as Val drops the zero of a centre code 01 to 09.
        If pre <> Strings.Left(Strings.Right(bno.ToString, 9), 4) Or bno = 0 Then

            bno = DEFAULTRCCODE & pre & "00001"
        Else

            ' Example with code "01": a stored 01232400041 reads back as 1232400041. Its last five
            ' digits, 00041, become 42, which is padded to "000042" and cut to "00042", giving
            ' "01232400042".
            suf = Val(Strings.Right(bno.ToString, 5))
            suf = suf + 1
            suf1 = "0000" & Trim(suf.ToString)
            test = suf1.Length
            bno = DEFAULTRCCODE & pre & suf1.ToString.Substring(test - 5)
        End If

        ' Eleven characters are reached only when DEFAULTRCCODE has two characters.
        If bno.ToString.Length <> 11 Then

            MsgBox("Error in generating reference number.")
            Exit Sub
        End If

        ' The flag is set True before the call, so only a change made during saveeapps stops
        ' Button16 from being enabled.
        eappssaved = True
        saveeapps()

        If eappssaved = False Then
            Exit Sub
        End If
        Button16.Enabled = True




    End Sub

End Class
