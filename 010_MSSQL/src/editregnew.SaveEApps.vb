' Saves one new registration row from this entry form into the client database through an OleDb
' adapter. The parameterless saveeapps rejects a registration number that already exists, builds
' the row column by column from the form's controls and QuickMod values, and inserts it. After the
' insert it marks the matching eapps record and assigns or copies a SID. The overload taking a
' regedit first copies that screen's control values into this instance by name through takeentries
' and copies its fields, then runs the same save and passes eappssaved back. twinform decides
' which window closes when the number is a duplicate.
Imports System.Data.OleDb
Partial Public Class editregnew
    Inherits System.Windows.Forms.Form

    ' The twin screen (regedit) whose entries a save through saveeapps(twin) takes.
    Private twinform As Form

    ''' <summary>
    ''' regedit's save: its entries (controls of the same names) and fields are taken onto this
    ''' instance (its programme, test centre and centre code into QuickMod's pc, tcc, rc, which the
    ''' save writes), saved by the one saveeapps, and the outcome handed back to it.
    ''' </summary>
    Public Sub saveeapps(ByVal twin As regedit)
        ' Recorded so that the duplicate-number path closes regedit rather than this hidden copy.
        twinform = twin
        takeentries(Me, twin)
        bno = twin.bno : dob9 = twin.dob9 : mydate = twin.mydate : ein = twin.ein : pc = twin.pc : tcc = twin.tcc : rc = twin.rc
        saveeapps()
        ' The twin reads the same flag after the call, so failure paths set here become visible to
        ' it.
        twin.eappssaved = eappssaved
    End Sub

    ''' <summary>
    ''' Walks every control under into, recursing into children whether or not a match was found, so
    ''' entries inside panels and group boxes are reached. A control is copied only when it has a
    ''' name and a control of that name and exactly the same type exists anywhere in src; Find
    ''' searches nested children and only its first hit is used.
    ''' </summary>
    Private Shared Sub takeentries(ByVal into As Control, ByVal src As Form)
        For Each c As Object In into.Controls
            Dim s() As Control = src.Controls.Find(c.Name, True)
            If c.Name <> "" AndAlso s.Length > 0 AndAlso s(0).GetType() Is c.GetType() Then
                ' The controls are late-bound Objects. MinDate is copied before Value because a
                ' DateTimePicker rejects a Value below its current MinDate.
                If TypeOf c Is DateTimePicker Then c.MinDate = CObj(s(0)).MinDate : c.Value = CObj(s(0)).Value Else c.Text = s(0).Text
                If TypeOf c Is CheckBox OrElse TypeOf c Is RadioButton Then c.Checked = CObj(s(0)).Checked
                c.Enabled = s(0).Enabled
            End If
            takeentries(c, src)
        Next
    End Sub

    Public Sub saveeapps()
        ' This starts True, and every failure path before the row is stored sets it False, so
        ' callers can read it after the call returns.
        eappssaved = True

        Dim oth As String
        Dim inserted As Boolean = False
        Try
            connectClientDatabase()
            ' OleDb parameters are positional, so the "?" name passed to AddWithValue only fills
            ' the single placeholder.
            sqlClient = New OleDbCommand("Select * from registration where regno = ?", conClient)
            sqlClient.Parameters.AddWithValue("?", Trim(txtRENO.Text))
            daClient = New OleDbDataAdapter
            daClient.SelectCommand = sqlClient
            ' Clear and Reset drop the rows and schema left by earlier fills, so Tables(0) below
            ' is this query's result.
            dsClient.Clear()
            dsClient.Reset()
            daClient.Fill(dsClient, "registration")

            If dsClient.Tables(0).Rows.Count > 0 Then
                MsgBox("Registration number already exists.")
                eappssaved = False
                ' Closes regedit if the overload set twinform, otherwise this form.
                If twinform Is Nothing Then Me.Close() Else twinform.Close()
                Exit Sub
            End If


            ' The builder derives the INSERT that Update uses from the select's schema. NewRow
            ' relies on the same schema, which is why the fill runs even when no rows match.
            cmdBuilderClient = New OleDbCommandBuilder(daClient)
            dsrClient = dsClient.Tables("registration").NewRow()
            ' A non-blank CRC overrides rc and is then cleared, so it applies to this one save
            ' only.
            If Trim(QuickMod.CRC) = "" Then
                dsrClient.Item(0) = Trim(QuickMod.rc)
            Else
                dsrClient.Item(0) = Trim(QuickMod.CRC)
                QuickMod.CRC = ""
            End If
            dsrClient.Item(1) = Trim(QuickMod.tcc)
            dsrClient.Item(2) = Trim(CmbStudyCentre.Text)


            dsrClient.Item(3) = mydate
            dsrClient.Item(4) = StrConv(Trim(sname.Text), vbProperCase)
            dsrClient.Item(5) = StrConv(Trim(txtFname.Text), vbProperCase)
            dsrClient.Item(6) = dob9
            If sex.Checked = False Then
                dsrClient.Item(7) = False
            Else
                dsrClient.Item(7) = True
            End If
            dsrClient.Item(8) = "Indian"


            dsrClient.Item(10) = Trim(smobile.Text)
            dsrClient.Item(11) = Trim(smailid.Text)
            dsrClient.Item(12) = Trim(txtschPh.Text)

            dsrClient.Item(13) = Trim(txtSchpin.Text)
            dsrClient.Item(14) = Trim(cmbSchool.Text)
            dsrClient.Item(15) = Trim(txtSchadd1.Text)
            dsrClient.Item(16) = Trim(txtSchcity.Text)
            dsrClient.Item(17) = Trim(cmbSchstate.Text)
            dsrClient.Item(18) = "India"

            dsrClient.Item(19) = Trim(txtMadd1.Text)
            dsrClient.Item(20) = Trim(txtMadd2.Text)
            dsrClient.Item(21) = Trim(txtMcity.Text)
            dsrClient.Item(22) = Trim(cmbMstate.Text)
            dsrClient.Item(23) = "India"
            dsrClient.Item(24) = Trim(txtMpin.Text)


            ' Name and first address line share one column joined by a hyphen, e.g. "A" and "B"
            ' become "A-B". Columns this method never assigns keep the new row's defaults.
            dsrClient.Item(25) = Trim(txtPname.Text) & "-" & Trim(txtPadd1.Text)
            dsrClient.Item(26) = Trim(txtPadd2.Text)
            dsrClient.Item(27) = Trim(txtPcity.Text)
            dsrClient.Item(28) = Trim(cmbPstate.Text)
            dsrClient.Item(29) = "India"
            dsrClient.Item(30) = Trim(txtPpin.Text)

            dsrClient.Item(31) = Trim(txtLname.Text) & "-" & Trim(txtLadd1.Text)
            dsrClient.Item(32) = Trim(txtLadd2.Text)
            dsrClient.Item(33) = Trim(txtLcity.Text)
            dsrClient.Item(34) = Trim(cmbLstate.Text)
            dsrClient.Item(35) = "India"
            dsrClient.Item(36) = Trim(txtLpin.Text)


            dsrClient.Item(37) = Trim(cmbCategory.Text)

            If hostel.Checked = True Then
                dsrClient.Item(38) = True
            Else
                dsrClient.Item(38) = False
            End If

            If RadioButton1.Checked = True Then
                dsrClient.Item(39) = True
                ' The previous registration number is stored only when RadioButton1 is checked.
                dsrClient.Item(40) = Trim(txtPregnos.Text)
            Else
                dsrClient.Item(39) = False
            End If

            If RadioButton3.Checked = True Then
                dsrClient.Item(41) = True
                dsrClient.Item(42) = Trim(txtPenos.Text)
            Else
                dsrClient.Item(41) = False
            End If

            oth = ""
            ' Each ticked source adds its label and a comma. Trim removes only spaces, so a
            ' trailing comma stays. For example, CheckBox1 and CheckBox3 alone give
            ' "SOLRENORian,Brochures,". The paper name from CheckBox4 is appended without a comma.
            If CheckBox1.Checked = True Then oth = oth & "SOLRENORian" & ","
            If CheckBox2.Checked = True Then oth = oth & "Poster/Banner" & ","
            If CheckBox3.Checked = True Then oth = oth & "Brochures" & ","
            If CheckBox4.Checked = True Then oth = oth & Trim(cmbPaper.Text)
            dsrClient.Item(43) = Trim(oth)

            dsrClient.Item(44) = Trim(txtOther.Text)

            dsrClient.Item(45) = Trim(QuickMod.pc)
            dsrClient.Item(46) = Trim(CmbProgram2.Text)
            dsrClient.Item(47) = Trim(cmbProgram3.Text)

            dsrClient.Item(48) = Trim(txtFname1.Text)
            dsrClient.Item(49) = Trim(txtMname.Text)

            dsrClient.Item(50) = Trim(txtFacca.Text)
            dsrClient.Item(51) = Trim(cmbFoccu.Text)
            dsrClient.Item(52) = Trim(txtFdesig.Text)
            dsrClient.Item(53) = Trim(txtForg.Text)
            dsrClient.Item(54) = Trim(txtFoff1.Text)
            dsrClient.Item(58) = Trim(txtFoffph.Text)
            dsrClient.Item(59) = Trim(txtFoffphext.Text)
            dsrClient.Item(60) = Trim(txtFmobile.Text)
            dsrClient.Item(61) = Trim(txtFmail.Text)

            dsrClient.Item(62) = Trim(txtMacca.Text)
            dsrClient.Item(63) = Trim(cmbMoccu.Text)
            dsrClient.Item(64) = Trim(txtMdesig.Text)
            dsrClient.Item(65) = Trim(txtMorg.Text)
            dsrClient.Item(66) = Trim(txtMoff1.Text)
            dsrClient.Item(70) = Trim(txtMoffph.Text)
            dsrClient.Item(71) = Trim(txtMoffphext.Text)
            dsrClient.Item(72) = Trim(txtMmobile.Text)
            dsrClient.Item(73) = Trim(txtMmail.Text)


            dsrClient.Item(74) = "-7"
            dsrClient.Item(75) = Format(Now, "dd-MMM-yy")
            dsrClient.Item(76) = Format(Now, "HH:mm")
            ' Val reads leading digits, so "12" is stored and "abc" (Val 0) leaves the column
            ' unset.
            If Val(Trim(txtSchid.Text)) <> 0 Then dsrClient.Item(77) = Trim(txtSchid.Text)
            dsrClient.Item(78) = Trim(CmbClass.Text)
            dsrClient.Item(79) = DEFAULTRCCODE
            dsrClient.Item(80) = ""

            ' Non-numeric amounts become 0 through Val.
            dsrClient.Item(81) = Val(txtFee.Text)
            dsrClient.Item(82) = Val(txtCD.Text)
            dsrClient.Item(83) = Val(txtAmt.Text)
            ' Any case of "DD", "D.D" or "D.D." is stored as "DD". For example, "d.d." becomes
            ' "DD".
            If UCase(Trim(CmbMode.Text)) = "DD" Or UCase(Trim(CmbMode.Text)) = "D.D" Or UCase(Trim(CmbMode.Text)) = "D.D." Then
                dsrClient.Item(84) = "DD"
            Else
                dsrClient.Item(84) = Trim(CmbMode.Text)
            End If

            dsrClient.Item(85) = (Trim(txtINS.Text))
            ' The instrument date is written only when it is non-blank and its box is enabled.
            If Trim(txtINSDT.Text) <> "" And txtINSDT.Enabled = True Then dsrClient.Item(86) = (txtINSDT.Text)
            dsrClient.Item(87) = Format(Now, "dd-MMM-yy")

            dsrClient.Item(88) = Trim(txtACN.Text)
            dsrClient.Item(89) = Trim(txtRENO.Text)
            dsrClient.Item(90) = Trim(txtDRAWN.Text)

            dsrClient.Item(93) = True
            dsrClient.Item(94) = False
            dsrClient.Item(95) = True
            If QuickMod.SID <> "" Then
                dsrClient.Item(101) = QuickMod.SID
                QuickMod.SID = ""
            End If
            dsrClient.Item(102) = Val(txtSTR.Text)

            dsrClient.Item(103) = Trim(txtREGBY.Text)
            dsrClient.Item(104) = Trim(CmbBoard.Text)
            dsrClient.Item(105) = Trim(Applicationno.Text)
            dsrClient.Item(106) = Trim(caution.Text)

            dsrClient.Item(108) = True

            dsrClient.Item(109) = Val(Percentage.Text)
            ' This check runs after the row is built but before Rows.Add, so nothing has been
            ' inserted when it exits.
            If bno = 0 Then
                MsgBox("Error in generating Bill Number. Cannot save.")
                eappssaved = False
                Exit Sub
            End If
            dsrClient.Item(114) = bno
            ' Codes are joined with commas. For example, rc "R1", tcc "T2" and scc "S3" become
            ' "R1,T2,S3".
            dsrClient.Item(115) = Trim(QuickMod.rc) & "," & Trim(QuickMod.tcc) & "," & Trim(QuickMod.scc)
            dsrClient.Item(116) = Trim(txtphysics.Text)
            dsrClient.Item(117) = Trim(txtChemistry.Text)
            dsrClient.Item(118) = Trim(txtMaths.Text)
            dsrClient.Item(119) = Trim(txtBiology.Text)
            dsrClient.Item(120) = Trim(txtPrincipal.Text)
            dsClient.Tables("registration").Rows.Add(dsrClient)


            ' Update sends the added row as a single INSERT through the builder's command.
            daClient.Update(dsClient, "registration")
            inserted = True
            DisconnectClientDatabase()
            ' This runs only after the INSERT succeeded. If it throws, the registration row is
            ' already stored, so the catch leaves eappssaved True. Single quotes in ein are
            ' doubled so the value stays one SQL string literal.
            temppub12("update eapps set centdown=1 where tregno = '" & Replace(UCase(Trim(ein)), "'", "''") & "'", "cTable")

            ' With no SID on screen a new one is assigned to the registration number, otherwise
            ' the shown SID is copied to it.
            If sidtext.Text = "" Then
                Form1.assignsid(Trim(txtRENO.Text))
            Else
                Form1.copysid(Trim(txtRENO.Text), sidtext.Text)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            ' The message is shown either way, but the flag turns False only when the exception
            ' came before the insert.
            If Not inserted Then eappssaved = False
        End Try
    End Sub
End Class
