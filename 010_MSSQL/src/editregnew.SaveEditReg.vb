' Loads the one cTableMirror record whose regno matches ein into the form-level dataset dsClient.
' It then overwrites that row's columns by ordinal position with trimmed control text, fixed
' values and form variables, and writes the row back through an update generated by
' OleDbCommandBuilder. The connection conClient, command sqlClient, adapter daClient, dataset
' dsClient and row dsrClient are shared form state that must be set in that order before Update
' runs. Column positions are hard-coded, so the table's column order must match these indices.
Imports System.Data.OleDb
Partial Public Class editregnew
    Inherits System.Windows.Forms.Form

#Region " Begin : Save Procedures "
    Public Sub saveeditreg()
        ' Nothing in this method re-enables the save button, so it stays disabled on every exit
        ' path.
        save.Enabled = False

        Try
            connectClientDatabase()
            sqlClient = New OleDbCommand("Select * from cTableMirror where regno= ?", conClient)
            ' If ein is Nothing, an empty string is bound to the regno parameter instead.
            sqlClient.Parameters.AddWithValue("?", If(ein, ""))
            daClient = New OleDbDataAdapter
            daClient.SelectCommand = sqlClient
            ' Clear and Reset drop the previous rows and schema, so Fill builds a fresh "cTableMQ"
            ' table from this query alone.
            dsClient.Clear()
            dsClient.Reset()
            daClient.Fill(dsClient, "cTableMQ")
        Catch eX As Exception
            MsgBox(eX.Message)
            ' A connection or query failure shows the message and stops before any row is edited.
            Return
        End Try
        Dim totalrows As Integer
        Try
            ' The builder derives the UPDATE command from the select on daClient, and
            ' daClient.Update uses that command further down.
            cmdBuilderClient = New OleDbCommandBuilder(daClient)
            ' Rows(0) throws when no record matches ein, and the outer catch then shows the error.
            dsrClient = dsClient.Tables("cTableMQ").Rows(0)
            totalrows = dsClient.Tables("cTableMQ").Rows.Count

            ' A blank CRC writes DEFAULTRCCODE. A non-blank CRC is written and cleared after use.
            If Trim(CRC) = "" Then
                dsrClient(0) = DEFAULTRCCODE
            Else
                dsrClient(0) = Trim(CRC)
                CRC = ""
            End If




            dsrClient(1) = Trim(tcc)

            dsrClient(2) = Trim(scc)

            dsrClient(3) = td
            ' StrConv mode 3 is proper case, so "rAHUL kUMAR" becomes "Rahul Kumar".
            dsrClient(4) = StrConv(Trim(sname.Text), 3)
            dsrClient(5) = StrConv(Trim(txtFname.Text), 3)
            dsrClient(6) = dob
            ' Column 7 holds the inverse of the sex checkbox, so an unchecked box stores True.
            If sex.Checked = False Then
                dsrClient(7) = True
            Else
                dsrClient(7) = False
            End If
            dsrClient(8) = "Indian"
            dsrClient(10) = Trim(smobile.Text)
            dsrClient(11) = Trim(smailid.Text)
            dsrClient(12) = Trim(txtschPh.Text)
            dsrClient(13) = Trim(txtSchpin.Text)
            dsrClient(14) = Trim(cmbSchool.Text)
            dsrClient(15) = Trim(txtSchadd1.Text)
            dsrClient(16) = Trim(txtSchcity.Text)

            dsrClient(17) = Trim(cmbSchstate.Text)
            dsrClient(18) = "India"
            dsrClient(19) = Trim(txtMadd1.Text)
            dsrClient(20) = Trim(txtMadd2.Text)
            dsrClient(21) = Trim(txtMcity.Text)
            dsrClient(22) = Trim(cmbMstate.Text)
            dsrClient(23) = "India"
            dsrClient(24) = Trim(txtMpin.Text)
            dsrClient(25) = Trim(txtPname.Text) & "-" & Trim(txtPadd1.Text)
            dsrClient(26) = Trim(txtPadd2.Text)
            dsrClient(27) = Trim(txtPcity.Text)
            dsrClient(28) = Trim(cmbPstate.Text)
            dsrClient(29) = "India"
            dsrClient(30) = Trim(txtPpin.Text)
            dsrClient(31) = Trim(txtLname.Text) & "-" & Trim(txtLadd1.Text)
            dsrClient(32) = Trim(txtLadd2.Text)
            dsrClient(33) = Trim(txtLcity.Text)
            dsrClient(34) = Trim(cmbLstate.Text)
            dsrClient(35) = "India"
            dsrClient(36) = Trim(txtLpin.Text)

            dsrClient(37) = Trim(cmbCategory.Text)
            If hostel.Checked = True Then
                dsrClient(38) = True
            Else
                dsrClient(38) = False
            End If
            ' Columns 40 and 42 are written only when their radio button is checked. Otherwise
            ' they keep the values loaded from the database.
            If RadioButton1.Checked = True Then
                dsrClient(39) = True
                dsrClient(40) = Trim(txtPregnos.Text)
            Else
                dsrClient(39) = False
            End If
            If RadioButton3.Checked = True Then
                dsrClient(41) = True
                dsrClient(42) = Trim(txtPenos.Text)
            Else
                dsrClient(41) = False
            End If

            Dim vstr As String
            vstr = ""
            ' Builds a list of selected sources joined by commas. With CheckBox1 and CheckBox4
            ' checked and paper "Times", the result is "SOLRENORian,Times". With only CheckBox2
            ' checked it is "Poster/Banner,", because Trim keeps the trailing comma.
            If CheckBox1.Checked = True Then
                vstr = vstr & "SOLRENORian,"
            End If
            If CheckBox2.Checked = True Then
                vstr = vstr & "Poster/Banner,"
            End If
            If CheckBox3.Checked = True Then
                vstr = vstr & "Brochures,"
            End If
            If CheckBox4.Checked = True Then
                vstr = vstr & Trim(cmbPaper.Text)
            End If
            dsrClient(43) = Trim(vstr)

            dsrClient(44) = Trim(txtOther.Text)
            dsrClient(45) = Trim(pc)
            dsrClient(46) = Trim(CmbProgram2.Text)
            dsrClient(47) = Trim(cmbProgram3.Text)
            dsrClient(48) = Trim(txtFname1.Text)
            dsrClient(49) = Trim(txtMname.Text)
            dsrClient(50) = Trim(txtFacca.Text)
            dsrClient(51) = Trim(cmbFoccu.Text)
            dsrClient(52) = Trim(txtFdesig.Text)
            dsrClient(53) = Trim(txtForg.Text)
            dsrClient(54) = Trim(txtFoff1.Text)
            ' Columns 55 to 57 and 67 to 69 are skipped, so they keep their stored values.
            dsrClient(58) = Trim(txtFoffph.Text)
            dsrClient(59) = Trim(txtFoffphext.Text)
            dsrClient(60) = Trim(txtFmobile.Text)
            dsrClient(61) = Trim(txtFmail.Text)
            dsrClient(62) = Trim(txtMacca.Text)
            dsrClient(63) = Trim(cmbMoccu.Text)
            dsrClient(64) = Trim(txtMdesig.Text)
            dsrClient(65) = Trim(txtMorg.Text)
            dsrClient(66) = Trim(txtMoff1.Text)
            dsrClient(70) = Trim(txtMoffph.Text)
            dsrClient(71) = Trim(txtMoffphext.Text)
            dsrClient(72) = Trim(txtMmobile.Text)
            dsrClient(73) = Trim(txtMmail.Text)
            dsrClient(74) = "-3"
            ' Columns 75 and 76 store the save moment as text, a day, month abbreviation and
            ' two-digit year plus a 24-hour time.
            dsrClient(75) = Format(Now(), "dd-MMM-yy")
            dsrClient(76) = Format(Now(), "HH:mm")
                ' Val gives 0 for blank or non-numeric text, which leaves column 77 unchanged.
                ' Text such as "12abc" gives 12, so the raw text is stored.
                If Val(Trim(txtSchid.Text)) <> 0 Then
                    dsrClient(77) = Trim(txtSchid.Text)
                End If
                dsrClient(78) = Trim(CmbClass.Text)
                dsrClient(79) = DEFAULTRCCODE
                dsrClient(80) = ""
                
                ' Val turns blank or non-numeric amounts into 0 rather than failing.
                dsrClient(81) = Val(txtFee.Text)
                dsrClient(82) = Val(txtCD.Text)
                dsrClient(83) = Val(txtAmt.Text)
                ' Payment modes "dd", "D.D" and "d.d." are all normalised to "DD". Any other mode
                ' is stored as typed.
                If UCase(Trim(CmbMode.Text)) = "DD" Or UCase(Trim(CmbMode.Text)) = "D.D" Or UCase(Trim(CmbMode.Text)) = "D.D." Then
                    dsrClient(84) = "DD"
                Else
                    dsrClient(84) = Trim(CmbMode.Text)
                End If
                dsrClient(85) = Trim(txtINS.Text)

                ' A blank instrument date leaves column 86 as it was loaded.
                If Trim(txtINSDT.Text) <> "" Then
                    dsrClient(86) = txtINSDT.Text
                End If

                dsrClient(87) = Format(Now(), "dd-MMM-yy")

                dsrClient(88) = Trim(txtACN.Text)
                dsrClient(89) = Trim(txtRENO.Text)
                dsrClient(90) = Trim(txtDRAWN.Text)

                dsrClient(93) = True

                dsrClient(94) = False

                dsrClient(95) = True
            dsrClient(102) = Val(txtSTR.Text)
            dsrClient(103) = Trim(txtREGBY.Text)
            dsrClient(104) = Trim(CmbBoard.Text)
            dsrClient(105) = Trim(Applicationno.Text)

            dsrClient(106) = Trim(caution.Text)
            dsrClient(108) = True
            dsrClient(109) = Val(Percentage.Text)

            ' Joins rc, tcc and scc with commas, so "A", "B" and "C" give "A,B,C".
            dsrClient(115) = Trim(rc) & "," & Trim(tcc) & "," & Trim(scc)

            ' DataSet table lookup ignores case, so "ctablemQ" resolves to the "cTableMQ" table
            ' filled above.
            If dsClient.HasChanges Then
                daClient.Update(dsClient, "ctablemQ")
            End If

            DisconnectClientDatabase()
            Form1.sidche()
            MsgBox("Successfully Saved")

            Button16.Enabled = True
        Catch es As Exception
            ' Any failure while editing or updating the row lands here. Button16 then stays as it
            ' was and no success message appears.
            MsgBox(es.Message)
        End Try

    End Sub
#End Region


End Class
