' Drives the later steps of a registration form. Button8 checks the first tab, stores program,
' test-centre and test-date values in shared fields, and in mode "X" fills the fee boxes from the
' schedules table. save_Click then uses those same fields to reserve the next sequence number for
' that schedule inside a transaction and builds the registration number from it. Save must
' therefore follow Button8. The BSYREG flag and REMARK are shared with the save step and the
' mismatch prompts. The remaining handlers move between tabs, parse a comma-separated student
' entry, compute a booking number and show the print preview.
Imports System.Data.SqlClient
Imports System.Data.OleDb

Partial Public Class regedit
    Inherits System.Windows.Forms.Form

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Dim temp1 As String
        Dim qpc, qtcc, qtd1 As String
        ' Is True when any of the eight required inputs is blank. A blank field sends the user
        ' back to the first tab, and nothing is stored.
        Dim temp As Boolean = (CmbClass.Text = "") Or (CmbBoard.Text = "") Or (Percentage.Text = "") Or (CmbProgram.Text = "") Or (CmbTestCentre.Text = "") Or (CmbStudyCentre.Text = "") Or (TextBox1.Text = "") Or (RegCentre.Text = "")
        If temp = True Then
            MsgBox("Atleast one necessary field is empty")
            TabControl1.SelectedTab = TabPage1
        Else : pc = CmbProgram.Text
            tcc = CmbTestCentre.Text
            ' Turns a dash-separated date typed into TextBox1 into the slash-separated dd/MM/yyyy
            ' text. The SQL filters compare against that text.
            td1 = Replace(TextBox1.Text, "-", "/")
            ' The test date and the birth date (its three lists) that the save (saveeapps) writes.
            Date.TryParseExact(td1, "dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, mydate)
            ' If the exact parse fails, TryParseExact leaves mydate at Date.MinValue, so td
            ' receives that value.
            td = mydate
            Date.TryParse(cmbDt.Text & " " & CmbMnth.Text & " " & CmbYr.Text, Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, dob9)
            ' This default is kept unless the "X" branch below overwrites rc with "04".
            rc = DEFAULTRCCODE
            ' Doubling single quotes lets these values sit inside the quoted SQL literals used by
            ' every query in both handlers.
            qpc = Replace(pc, "'", "''")
            qtcc = Replace(tcc, "'", "''")
            qtd1 = Replace(td1, "'", "''")
            ' The schedule details load only in mode "X". Any other mode goes straight to TabPage4
            ' and leaves the fee boxes as they were.
            If modifyreg.LorC = "X" Then
                ' Style 103 formats testdate as dd/mm/yyyy, so the text comparison matches the
                ' slash-separated td1.
                temp1 = "Select cautiondep from schedules where ProgramCode='" & qpc & "' and TestCentreCode='" & qtcc & "' and convert(varchar(10),testdate,103) = '" & qtd1 & "'"
                cd = AssignTableServer(temp1, "Schedules")
                ' The code treats the text "NO" from AssignTableServer as a missing schedule or a
                ' failed connection, and it stops before filling any field.
                If UCase(cd) = "NO" Then
                    MsgBox("Schedule may not be available in Server or the Connection could not be establised to the central server")
                    Exit Sub
                End If
                ' Val turns a non-numeric result into 0, and a zero deposit disables the caution
                ' control.
                cd = Val(cd)
                If cd = 0 Then
                    caution.Enabled = False
                End If

                temp1 = "Select * from schedules where ProgramCode='" & qpc & "' and TestCentreCode='" & qtcc & "' and convert(varchar(10),testdate,103) = '" & qtd1 & "'"
                mastersql(temp1, "Schedules")
                ' Picks the fee by date tiers. Column 5 applies while column 16 is today or later,
                ' then column 17 while column 18 is, then column 19 while column 20 is. Once all
                ' three dates have passed, column 19 is still used.
                If dsMaster.Tables(0).Rows(0).Item(16) >= Today Then
                    tf = dsMaster.Tables(0).Rows(0).Item(5)
                ElseIf dsMaster.Tables(0).Rows(0).Item(18) >= Today Then
                    tf = dsMaster.Tables(0).Rows(0).Item(17)
                ElseIf dsMaster.Tables(0).Rows(0).Item(20) >= Today Then
                    tf = dsMaster.Tables(0).Rows(0).Item(19)
                Else : tf = dsMaster.Tables(0).Rows(0).Item(19)
                End If
                temp1 = "Select acname from schedules where ProgramCode='" & qpc & "' and TestCentreCode='" & qtcc & "' and convert(varchar(10),testdate,103) = '" & qtd1 & "'"
                ac = AssignTableServer(temp1, "Schedules")

                temp1 = "Select plancode from schedules where ProgramCode='" & qpc & "' and TestCentreCode='" & qtcc & "' and convert(varchar(10),testdate,103) = '" & qtd1 & "'"
                plan = AssignTableServer(temp1, "Schedules")
                temp1 = "Select typeoftest from schedules where ProgramCode='" & qpc & "' and TestCentreCode='" & qtcc & "' and convert(varchar(10),testdate,103) = '" & qtd1 & "'"
                testtype = AssignTableServer(temp1, "Schedules")
                ' This value becomes the second segment of the registration number built in
                ' save_Click.
                rc = "04"
                txtREGBY.Text = Form1.regby.Text
                txtFee.Text = tf
                txtCD.Text = cd
                txtRD.Text = Format(Now(), "dd-MMM-yy HH:mm").ToString
                txtACN.Text = ac
                txtTP.Text = plan
                txtTYPE.Text = testtype
                ' Str puts a leading space before a non-negative number, so a fee of 500 and a
                ' deposit of 100 give " 600". Val ignores that space when save_Click compares the
                ' amounts.
                txtAmt.Text = Str(tf + cd)

            End If
            TabControl1.SelectedTab = TabPage4
        End If
    End Sub
    Private Sub save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles save.Click
        Dim con As SqlConnection
        Dim com As SqlCommand
        Dim trans As SqlTransaction
        Dim dr As SqlDataReader
        Dim Input As Object
        Dim Input1 As Object
        Dim qpc, qtcc, qtd1 As String
        REMARK = ""
        ' Save stays disabled after a successful save. It is re-enabled only on a sequence error,
        ' a blank reason or a missing collection mode.
        save.Enabled = False
        qpc = Replace(pc, "'", "''")
        qtcc = Replace(tcc, "'", "''")
        qtd1 = Replace(td1, "'", "''")
        ' A matching total with an empty mode falls through to the last Else. A mismatched total
        ' reaches the ElseIf without the mode being checked.
        If Val(txtAmt.Text) = Val(txtFee.Text) + Val(txtCD.Text) And CmbMode.Text <> "" Then


' The BSYREG flag is set once the transaction opens and cleared after commit or in the catch.
' This loop waits while another registration holds it.
Lock:   If BSYREG = True Then
                ' Re-tests the flag until it is False before opening a connection.
                GoTo Lock
            ElseIf BSYREG = False Then
                con = New SqlConnection
                con.ConnectionString = CN3
            con.Open()
            com = con.CreateCommand()
            ' The transaction is named so that the Rollback in the Catch can refer to it by the
            ' same name.
            trans = con.BeginTransaction("updatesequence")
            BSYREG = True
            Try
                com.Connection = con
                com.Transaction = trans
                com.CommandText = "Select sequence from schedules where ProgramCode='" & qpc & "' and TestCentreCode='" & qtcc & "'and convert(varchar(10),testdate,103) = '" & qtd1 & "'"
                dr = com.ExecuteReader()
                ' If several rows match, the last one read sets sq. If none match, sq keeps
                ' whatever value it already held.
                While dr.Read
                    sq = dr.GetValue(0)
                End While
                dr.Close()
                ' Joins pc, rc, tcc, td as ddMMyy and the last four digits of sq+1 padded with
                ' zeros. For example, sq 41 gives "000042" and so "0042". A next value of 10000
                ' would give "0000".
                txtRENO.Text = Trim(pc) & Trim(rc) & Trim(tcc) & Format(td, "ddMMyy") & ("0000" & Trim(Str(sq + 1))).Substring(("0000" & Trim(Str(sq + 1))).Length - 4, 4)
                ' The read and the increment are made in one transaction, so both commit together
                ' or both roll back.
                com.CommandText = "update schedules set sequence=" & (sq + 1) & " where ProgramCode='" & qpc & "' and TestCentreCode='" & qtcc & "' and convert(varchar(10),testdate,103) = '" & qtd1 & "'"
                com.ExecuteNonQuery()
                trans.Commit()
            Catch ex As Exception
                MsgBox("Error in updating the sequence.")
                txtRENO.Text = ""
                BSYREG = False
                trans.Rollback("updatesequence")
                save.Enabled = True
                Exit Sub
            Finally
                ' Runs even after the Exit Sub in the Catch, so the connection is closed on both
                ' paths.
                con.Close()
            End Try
            BSYREG = False
            ' The next steps become available only once a registration number has been committed.
            Button10.Enabled = True
            Button11.Enabled = True
            End If

        ElseIf Val(txtAmt.Text) <> Val(txtFee.Text) + Val(txtCD.Text) Then
            ' The default answer is "No". Only a trimmed, case-insensitive "YES" continues; any
            ' other answer exits with save still disabled.
            Input = InputBox("Total Amount Collected is not Matching.Do you want to continue", _
            "Fee Collected Not Matching", "No")
            If UCase(Trim(Input)) = "YES" Then
                Input1 = InputBox("Please Enter the Reason for this mismatch.", "Reason for fee difference")
                ' Only a blank or all-space reason is rejected, since UCase does not affect the
                ' emptiness test.
                If UCase(Trim(Input1)) <> "" Then
                    REMARK = Input1
                    ' The collected amount replaces the fee. The rest of this branch repeats the
                    ' sequence reservation of the first branch, using label Lock1.
                    txtFee.Text = Val(txtAmt.Text)
Lock1:
                    If BSYREG = True Then
                        GoTo Lock1
                    ElseIf BSYREG = False Then
                        con = New SqlConnection
                        con.ConnectionString = CN3
                    con.Open()
                    com = con.CreateCommand()
                    trans = con.BeginTransaction("updatesequence")
                    BSYREG = True
                    Try
                        com.Connection = con
                        com.Transaction = trans
                        com.CommandText = "Select sequence from schedules where ProgramCode='" & qpc & "' and TestCentreCode='" & qtcc & "'and convert(varchar(10),testdate,103) = '" & qtd1 & "'"
                        dr = com.ExecuteReader()
                        While dr.Read
                            sq = dr.GetValue(0)
                        End While
                        dr.Close()
                        txtRENO.Text = Trim(pc) & Trim(rc) & Trim(tcc) & Format(td, "ddMMyy") & ("0000" & Trim(Str(sq + 1))).Substring(("0000" & Trim(Str(sq + 1))).Length - 4, 4)
                        com.CommandText = "update schedules set sequence=" & (sq + 1) & " where ProgramCode='" & qpc & "' and TestCentreCode='" & qtcc & "' and convert(varchar(10),testdate,103) = '" & qtd1 & "'"
                        com.ExecuteNonQuery()
                        trans.Commit()
                    Catch ex As Exception
                        MsgBox("Error in updating the sequence.")
                        txtRENO.Text = ""
                        BSYREG = False
                        trans.Rollback("updatesequence")
                        save.Enabled = True
                        Exit Sub
                    Finally
                        con.Close()
                    End Try
                    BSYREG = False
                    Button10.Enabled = True
                    Button11.Enabled = True
                    End If
                Else
                    MsgBox("Please enter a valid reason")
                    save.Enabled = True
                End If
            Else : Exit Sub
            End If
        Else : MsgBox("Please Enter The Mode of Collection")
            save.Enabled = True
        End If
    End Sub
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        Dim Input As Object
        Dim Input1 As Object
        ' The tab switches first, and the mismatch prompt follows only when the amount differs
        ' from fee plus deposit.
        TabControl1.SelectedTab = TabPage6
        If Val(txtAmt.Text) <> Val(txtFee.Text) + Val(txtCD.Text) Then
            Input = InputBox("Total Amount collected is not matching. Do you want to continue?", _
            "Fee Collected Not Matching", "No")
            If UCase(Trim(Input)) = "YES" Then
                Input1 = InputBox("Please enter the reason for this mismatch.", "Reason for fee difference")
                If UCase(Trim(Input1)) <> "" Then
                    ' Only a YES with a non-blank reason sets REMARK; any other answer leaves the
                    ' earlier value in place.
                    REMARK = Input1
                End If
            End If
        End If
    End Sub
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        Dim Input As Object
        Dim Input1 As Object
        ' Does the same as Button10 but opens TabPage3.
        TabControl1.SelectedTab = TabPage3
        If Val(txtAmt.Text) <> Val(txtFee.Text) + Val(txtCD.Text) Then
            Input = InputBox("Total Amount collected is not matching. Do you want to continue?", _
            "Fee Collected Not Matching", "No")
            If UCase(Trim(Input)) = "YES" Then
                Input1 = InputBox("Please enter the reason for this mismatch.", "Reason for fee difference")
                If UCase(Trim(Input1)) <> "" Then
                    REMARK = Input1
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Button12 to Button16 each only select a tab.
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

    Private Sub TabPage3_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim monthpart, yearpart As String
        Dim STP As Object

        ' The booking number is computed only in mode "N"; other modes go straight to the preview.
        If modifyreg.LorC = "N" Then
            ' Val keeps only the leading numeric part of the largest field5 found. The match
            ' compares the first two characters of field5 with the default code.
            bno = Val(AssignTableServer("Select max(field5) from registration where left(field5,2) = '" & Replace(DEFAULTRCCODE, "'", "''") & "'", "Schedules"))
            If bno = 0 Then
                ' Before April, the two-year part uses the previous and the current year. From
                ' April on, it uses the current and the next year.
                If Month(Now) < 4 Then
                    ' The "00" prefix, followed by taking the last two characters at STP, keeps
                    ' each part at two digits. A year ending in 09 before April gives 9-1=8,
                    ' "008", then "08", so STP is "0809".
                    monthpart = "00" + (Val(Year(Now).ToString.Substring(2) - 1)).ToString
                    yearpart = "00" + Year(Now).ToString.Substring(2)


                Else
                    monthpart = "00" + Year(Now).ToString.Substring(2)
                    yearpart = "00" + (Val(Year(Now).ToString.Substring(2)) + 1).ToString
                End If
                ' The default code is checked only when no earlier number exists. A value of "NO"
                ' or a blank value stops before the preview.
                If UCase(DEFAULTRCCODE) = "NO" Or Trim(DEFAULTRCCODE) = "" Then
                    MsgBox("Cannot find Default Reg Centre Code")
                    Exit Sub
                Else
                    STP = monthpart.Substring(monthpart.Length() - 2) + yearpart.Substring(yearpart.Length() - 2)
                    ' The first number in a series is the default code, then the four-digit year
                    ' pair, then "00001".
                    bno = DEFAULTRCCODE & STP & "00001"
                End If
            Else : bno = bno + 1
            End If
        End If

        ' The preview is shown whatever the mode, and Button16 is then enabled.
        PrintPreviewControl1.Visible = True
        PrintPreviewControl1.Document = PrintHallticket1
        PrintPreviewControl1.AutoZoom = True
        PrintPreviewControl1.InvalidatePreview()
        Button16.Enabled = True

    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Dim temp As String
        Try
            ' Expects cmbsid text of the form name,birth date,mail,id,mobile. Each field is cut
            ' from the front in turn.
            If cmbsid.Text <> "" Then
                Try
                    temp = cmbsid.Text
                    ' With no comma InStr returns 0, so Substring(0,-1) throws, and the Catch
                    ' drops only the first comma.
                    sname.Text = temp.Substring(0, InStr(temp, ",") - 1)
                    temp = Replace(temp, sname.Text & ",", "", 1, 1)
                Catch se As Exception
                    temp = Replace(temp, ",", "", 1, 1)
                End Try
                Try
                    ' An unparsable date falls back to today's day, month abbreviation and year.
                    cmbDt.Text = Convert.ToDateTime(temp.Substring(0, InStr(temp, ",") - 1)).Day.ToString
                    CmbMnth.Text = Format(Convert.ToDateTime(temp.Substring(0, InStr(temp, ",") - 1)), "MMM").ToString
                    CmbYr.Text = Convert.ToDateTime(temp.Substring(0, InStr(temp, ",") - 1)).Year.ToString
                    temp = Replace(temp, temp.Substring(0, InStr(temp, ",") - 1) & ",", "")
                Catch se As Exception
                    cmbDt.Text = Now.Day
                    CmbMnth.Text = Format(Now, "MMM").ToString
                    CmbYr.Text = Now.Year
                    temp = Replace(temp, ",", "", 1, 1)
                End Try
                ' This step has no inner Try. A missing comma here is caught by the outer handler,
                ' which shows the exception text.
                smailid.Text = temp.Substring(0, InStr(temp, ",") - 1)
                If smailid.Text <> "" Then
                    temp = Replace(temp, smailid.Text & ",", "")
                Else : temp = Replace(temp, ",", "", 1, 1)
                End If
                Try
                    LblSID.Text = temp.Substring(0, InStr(temp, ",") - 1)
                    SID = LblSID.Text
                    ' Every occurrence of the id followed by a comma is removed, not only the
                    ' first.
                    temp = Replace(temp, SID & ",", "")
                Catch se As Exception
                    temp = Replace(temp, ",", "", 1, 1)
                End Try
                Try
                    ' Whatever text remains, with all commas removed, becomes the mobile number.
                    smobile.Text = Replace(temp, ",", "")
                Catch se As Exception

                End Try


            Else

            End If
        Catch ex As Exception

            MsgBox(ex.ToString)
        End Try

    End Sub

    Private Sub enotext_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles enotext.TextChanged

    End Sub

    Private Sub Button5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' The registration row must exist exactly once for the current number before the hall
        ' ticket can be previewed.
        tempsql("Select * from registration where regno='" & Replace(Trim(txtRENO.Text), "'", "''") & "'", "Check")
        If dsMaster2.Tables(0).Rows.Count <> 1 Then
            MsgBox("Registration details not saved. Please contact Ixretor Team")
        Else


            ' The first press shows the preview. Later presses set the zoom to 1.5 and redraw.
            If PrintPreviewControl1.Visible = False Then
                PrintPreviewControl1.Visible = True
                PrintPreviewControl1.Document = PrintHallticket1
            Else : PrintPreviewControl1.Zoom = 1.5
            End If
            PrintPreviewControl1.InvalidatePreview()
        End If

    End Sub

    Private Sub TabPage3_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

End Class
