' Disable and Disp of StaffDetailsEdit: the same fields as StaffDetailsEditInd, locked and filled
' the same way (copied from StaffDetailsEditInd.vb and StaffDetailsEditInd.Display.vb).
Partial Public Class StaffDetailsEdit
    ''' <summary>
    ''' Sets Enabled to False on the same text boxes and combo boxes that Disp fills, listed in
    ''' Disp's column order: txtEID for column 0 first, txtCh4LL2 for column 73 last. A box added to
    ''' Disp belongs here too, at its column's place, so that it is locked as well. The option
    ''' buttons that Disp checks (optM, optF, optY, optN, OptMa, optUn) are not touched here.
    ''' </summary>
    Private Sub Disable()
        txtEID.Enabled = False
        txtEC.Enabled = False
        txtEN.Enabled = False
        txtShN.Enabled = False
        cmbCat.Enabled = False
        txtEM.Enabled = False
        txtDept.Enabled = False
        txtCCentre.Enabled = False
        txtDoJC.Enabled = False
        txtCDesign.Enabled = False
        txtDobA.Enabled = False
        txtDobP.Enabled = False
        txtDoJF.Enabled = False
        cmbWO.Enabled = False
        txtSSA.Enabled = False
        txtLTO.Enabled = False
        txtDueProb.Enabled = False
        txtActProb.Enabled = False
        txtDueCon.Enabled = False
        txtActCon.Enabled = False
        txtMA.Enabled = False
        txtMC.Enabled = False
        txtMS.Enabled = False
        txtMP.Enabled = False
        txtMPh.Enabled = False
        txtMM.Enabled = False
        txtCA.Enabled = False
        txtCC.Enabled = False
        txtCS.Enabled = False
        txtCP.Enabled = False
        txtCPh.Enabled = False
        txtCM.Enabled = False
        txtPA.Enabled = False
        txtPC.Enabled = False
        txtPS.Enabled = False
        txtPP.Enabled = False
        txtPPh.Enabled = False
        txtPM.Enabled = False
        txtFN.Enabled = False
        txtFM1.Enabled = False
        txtFM2.Enabled = False
        txtFE1.Enabled = False
        txtFE2.Enabled = False
        txtFLL1.Enabled = False
        txtFLL2.Enabled = False
        txtMN.Enabled = False
        txtMMo1.Enabled = False
        txtMMo2.Enabled = False
        txtME1.Enabled = False
        txtME2.Enabled = False
        txtMLL1.Enabled = False
        txtMLL2.Enabled = False
        txtSN.Enabled = False
        txtSM1.Enabled = False
        txtSM2.Enabled = False
        txtSE1.Enabled = False
        txtSE2.Enabled = False
        txtSLL1.Enabled = False
        txtSLL2.Enabled = False
        txtChN1.Enabled = False
        txtCh1LL1.Enabled = False
        txtCh1LL2.Enabled = False
        txtChN2.Enabled = False
        txtCh2LL1.Enabled = False
        txtCh2LL2.Enabled = False
        txtChN3.Enabled = False
        txtCh3LL1.Enabled = False
        txtCh3LL2.Enabled = False
        txtChN4.Enabled = False
        txtCh4LL1.Enabled = False
        txtCh4LL2.Enabled = False
    End Sub

    ''' <summary>
    ''' Shows record cnt of the first table in dsMaster1_1, reading its columns by position from 0
    ''' to 73. The table must therefore have at least 74 columns, and cnt must be a valid row index,
    ''' or the row lookup throws. cnt has no declared type, so it is passed as Object. Setting Text
    ''' does not depend on Enabled, so this works before or after Disable. Columns 0, 1 and 2 are
    ''' copied without a null check, so each of them must hold a value in every record shown.
    ''' </summary>
    Private Sub Disp(ByVal cnt)
        txtEID.Text = dsMaster1_1.Tables(0).Rows(cnt).Item(0)
        txtEC.Text = dsMaster1_1.Tables(0).Rows(cnt).Item(1)
        txtEN.Text = dsMaster1_1.Tables(0).Rows(cnt).Item(2)
        ' Each nullable text column follows this pattern. A null clears the box instead of
        ' skipping it, because Disp is called again for other records on the same form, and a
        ' skipped box would go on showing the previous record's value.
        If Not IsDBNull(dsMaster1_1.Tables(0).Rows(cnt).Item(3)) Then
            txtShN.Text = dsMaster1_1.Tables(0).Rows(cnt).Item(3)
        Else
            txtShN.Text = ""
        End If
        If Not IsDBNull(dsMaster1_1.Tables(0).Rows(cnt).Item(4)) Then
            cmbCat.Text = dsMaster1_1.Tables(0).Rows(cnt).Item(4)
        Else
            cmbCat.Text = ""
        End If
        If Not IsDBNull(dsMaster1_1.Tables(0).Rows(cnt).Item(5)) Then
            txtEM.Text = dsMaster1_1.Tables(0).Rows(cnt).Item(5)
        Else
            txtEM.Text = ""
        End If
        ' Column 6 chooses between two option buttons: exactly "M" checks optM, and any other
        ' non-null value checks optF. A null checks neither, so whichever button the previous
        ' record checked stays checked. Columns 16 and 54 below work the same way.
        If Not IsDBNull(dsMaster1_1.Tables(0).Rows(cnt).Item(6)) Then
            If dsMaster1_1.Tables(0).Rows(cnt).Item(6) = "M" Then
                optM.Checked = True
            Else
                optF.Checked = True
            End If
        End If
        If Not IsDBNull(dsMaster1_1.Tables(0).Rows(cnt).Item(7)) Then
            txtDept.Text = dsMaster1_1.Tables(0).Rows(cnt).Item(7)
        Else
            txtDept.Text = ""
        End If
        If Not IsDBNull(dsMaster1_1.Tables(0).Rows(cnt).Item(8)) Then
            txtCCentre.Text = dsMaster1_1.Tables(0).Rows(cnt).Item(8)
        Else
            txtCCentre.Text = ""
        End If
        If Not IsDBNull(dsMaster1_1.Tables(0).Rows(cnt).Item(9)) Then
            ' 01/01/1900 marks a date that was never entered, so it shows as an empty box. A null
            ' date clears the box as well, so no value from an earlier call stays visible.
            ' Every date block below follows the same rule.
            If dsMaster1_1.Tables(0).Rows(cnt).Item(9) = "01/01/1900" Then
                txtDoJC.Text = ""
            Else
                txtDoJC.Text = dsMaster1_1.Tables(0).Rows(cnt).Item(9)
            End If
        Else
            txtDoJC.Text = ""
        End If
        If Not IsDBNull(dsMaster1_1.Tables(0).Rows(cnt).Item(10)) Then
            txtCDesign.Text = dsMaster1_1.Tables(0).Rows(cnt).Item(10)
        Else
            txtCDesign.Text = ""
        End If
        If Not IsDBNull(dsMaster1_1.Tables(0).Rows(cnt).Item(11)) Then
            If dsMaster1_1.Tables(0).Rows(cnt).Item(11) = "01/01/1900" Then
                txtDobA.Text = ""
            Else
                txtDobA.Text = dsMaster1_1.Tables(0).Rows(cnt).Item(11)
            End If
        Else
            txtDobA.Text = ""
        End If
        If Not IsDBNull(dsMaster1_1.Tables(0).Rows(cnt).Item(12)) Then
            If dsMaster1_1.Tables(0).Rows(cnt).Item(12) = "01/01/1900" Then
                txtDobP.Text = ""
            Else
                txtDobP.Text = dsMaster1_1.Tables(0).Rows(cnt).Item(12)
            End If
        Else
            txtDobP.Text = ""
        End If
        If Not IsDBNull(dsMaster1_1.Tables(0).Rows(cnt).Item(13)) Then
            If dsMaster1_1.Tables(0).Rows(cnt).Item(13) = "01/01/1900" Then
                txtDoJF.Text = ""
            Else
                txtDoJF.Text = dsMaster1_1.Tables(0).Rows(cnt).Item(13)
            End If
        Else
            txtDoJF.Text = ""
        End If
        If Not IsDBNull(dsMaster1_1.Tables(0).Rows(cnt).Item(14)) Then
            cmbWO.Text = dsMaster1_1.Tables(0).Rows(cnt).Item(14)
        Else
            cmbWO.Text = ""
        End If
        If Not IsDBNull(dsMaster1_1.Tables(0).Rows(cnt).Item(15)) Then
            txtSSA.Text = dsMaster1_1.Tables(0).Rows(cnt).Item(15)
        Else
            txtSSA.Text = ""
        End If
        ' Column 16: "Yes" checks optY, and any other non-null value checks optN. A null leaves
        ' the buttons as the previous record left them.
        If Not IsDBNull(dsMaster1_1.Tables(0).Rows(cnt).Item(16)) Then
            If dsMaster1_1.Tables(0).Rows(cnt).Item(16) = "Yes" Then
                optY.Checked = True
            Else
                optN.Checked = True
            End If
        End If
        If Not IsDBNull(dsMaster1_1.Tables(0).Rows(cnt).Item(13)) Then
            If dsMaster1_1.Tables(0).Rows(cnt).Item(13) = "01/01/1900" Then
                txtDoJF.Text = ""
            Else
                txtDoJF.Text = dsMaster1_1.Tables(0).Rows(cnt).Item(13)
            End If
        End If
        ' Column 17 is a date column and goes to txtLTO, even though Disable lists txtLTO right
        ' after txtSSA. It is followed by columns 18 to 21, the due and actual dates for
        ' txtDueProb, txtActProb, txtDueCon and txtActCon.
        If Not IsDBNull(dsMaster1_1.Tables(0).Rows(cnt).Item(17)) Then
            If dsMaster1_1.Tables(0).Rows(cnt).Item(17) = "01/01/1900" Then
                txtLTO.Text = ""
            Else
                txtLTO.Text = dsMaster1_1.Tables(0).Rows(cnt).Item(17)
            End If
        Else
            txtLTO.Text = ""
        End If
        If Not IsDBNull(dsMaster1_1.Tables(0).Rows(cnt).Item(18)) Then
            If dsMaster1_1.Tables(0).Rows(cnt).Item(18) = "01/01/1900" Then
                txtDueProb.Text = ""
            Else
                txtDueProb.Text = dsMaster1_1.Tables(0).Rows(cnt).Item(18)
            End If
        Else
            txtDueProb.Text = ""
        End If
        If Not IsDBNull(dsMaster1_1.Tables(0).Rows(cnt).Item(19)) Then
            If dsMaster1_1.Tables(0).Rows(cnt).Item(19) = "01/01/1900" Then
                txtActProb.Text = ""
            Else
                txtActProb.Text = dsMaster1_1.Tables(0).Rows(cnt).Item(19)
            End If
        Else
            txtActProb.Text = ""
        End If
        If Not IsDBNull(dsMaster1_1.Tables(0).Rows(cnt).Item(20)) Then
            If dsMaster1_1.Tables(0).Rows(cnt).Item(20) = "01/01/1900" Then
                txtDueCon.Text = ""
            Else
                txtDueCon.Text = dsMaster1_1.Tables(0).Rows(cnt).Item(20)
            End If
        Else
            txtDueCon.Text = ""
        End If
        If Not IsDBNull(dsMaster1_1.Tables(0).Rows(cnt).Item(21)) Then
            If dsMaster1_1.Tables(0).Rows(cnt).Item(21) = "01/01/1900" Then
                txtActCon.Text = ""
            Else
                txtActCon.Text = dsMaster1_1.Tables(0).Rows(cnt).Item(21)
            End If
        Else
            txtActCon.Text = ""
        End If
        ' Columns 22 to 27 fill the six txtM boxes in the order A, C, S, P, Ph, M. Columns 28 to
        ' 33 fill the txtC boxes and columns 34 to 39 fill the txtP boxes in that same order. For
        ' example, column 31 is 28 + 3, the fourth of its group, and so goes to txtCP.
        If Not IsDBNull(dsMaster1_1.Tables(0).Rows(cnt).Item(22)) Then
            txtMA.Text = dsMaster1_1.Tables(0).Rows(cnt).Item(22)
        Else
            txtMA.Text = ""
        End If
        If Not IsDBNull(dsMaster1_1.Tables(0).Rows(cnt).Item(23)) Then
            txtMC.Text = dsMaster1_1.Tables(0).Rows(cnt).Item(23)
        Else
            txtMC.Text = ""
        End If
        If Not IsDBNull(dsMaster1_1.Tables(0).Rows(cnt).Item(24)) Then
            txtMS.Text = dsMaster1_1.Tables(0).Rows(cnt).Item(24)
        Else
            txtMS.Text = ""
        End If
        If Not IsDBNull(dsMaster1_1.Tables(0).Rows(cnt).Item(25)) Then
            txtMP.Text = dsMaster1_1.Tables(0).Rows(cnt).Item(25)
        Else
            txtMP.Text = ""
        End If
        If Not IsDBNull(dsMaster1_1.Tables(0).Rows(cnt).Item(26)) Then
            txtMPh.Text = dsMaster1_1.Tables(0).Rows(cnt).Item(26)
        Else
            txtMPh.Text = ""
        End If
        If Not IsDBNull(dsMaster1_1.Tables(0).Rows(cnt).Item(27)) Then
            txtMM.Text = dsMaster1_1.Tables(0).Rows(cnt).Item(27)
        Else
            txtMM.Text = ""
        End If
        If Not IsDBNull(dsMaster1_1.Tables(0).Rows(cnt).Item(28)) Then
            txtCA.Text = dsMaster1_1.Tables(0).Rows(cnt).Item(28)
        Else
            txtCA.Text = ""
        End If
        If Not IsDBNull(dsMaster1_1.Tables(0).Rows(cnt).Item(29)) Then
            txtCC.Text = dsMaster1_1.Tables(0).Rows(cnt).Item(29)
        Else
            txtCC.Text = ""
        End If
        If Not IsDBNull(dsMaster1_1.Tables(0).Rows(cnt).Item(30)) Then
            txtCS.Text = dsMaster1_1.Tables(0).Rows(cnt).Item(30)
        Else
            txtCS.Text = ""
        End If
        If Not IsDBNull(dsMaster1_1.Tables(0).Rows(cnt).Item(31)) Then
            txtCP.Text = dsMaster1_1.Tables(0).Rows(cnt).Item(31)
        Else
            txtCP.Text = ""
        End If
        If Not IsDBNull(dsMaster1_1.Tables(0).Rows(cnt).Item(32)) Then
            txtCPh.Text = dsMaster1_1.Tables(0).Rows(cnt).Item(32)
        Else
            txtCPh.Text = ""
        End If
        If Not IsDBNull(dsMaster1_1.Tables(0).Rows(cnt).Item(33)) Then
            txtCM.Text = dsMaster1_1.Tables(0).Rows(cnt).Item(33)
        Else
            txtCM.Text = ""
        End If
        If Not IsDBNull(dsMaster1_1.Tables(0).Rows(cnt).Item(34)) Then
            txtPA.Text = dsMaster1_1.Tables(0).Rows(cnt).Item(34)
        Else
            txtPA.Text = ""
        End If
        If Not IsDBNull(dsMaster1_1.Tables(0).Rows(cnt).Item(35)) Then
            txtPC.Text = dsMaster1_1.Tables(0).Rows(cnt).Item(35)
        Else
            txtPC.Text = ""
        End If
        If Not IsDBNull(dsMaster1_1.Tables(0).Rows(cnt).Item(36)) Then
            txtPS.Text = dsMaster1_1.Tables(0).Rows(cnt).Item(36)
        Else
            txtPS.Text = ""
        End If
        If Not IsDBNull(dsMaster1_1.Tables(0).Rows(cnt).Item(37)) Then
            txtPP.Text = dsMaster1_1.Tables(0).Rows(cnt).Item(37)
        Else
            txtPP.Text = ""
        End If
        If Not IsDBNull(dsMaster1_1.Tables(0).Rows(cnt).Item(38)) Then
            txtPPh.Text = dsMaster1_1.Tables(0).Rows(cnt).Item(38)
        Else
            txtPPh.Text = ""
        End If
        If Not IsDBNull(dsMaster1_1.Tables(0).Rows(cnt).Item(39)) Then
            txtPM.Text = dsMaster1_1.Tables(0).Rows(cnt).Item(39)
        Else
            txtPM.Text = ""
        End If
        ' Columns 40 to 46 fill the seven txtF boxes in the order N, M1, M2, E1, E2, LL1, LL2.
        ' Columns 47 to 53 fill the txtM boxes in the same order, with Mo1 and Mo2 in place of M1
        ' and M2. Columns 55 to 61 fill the txtS boxes in the same order again, after column 54 is
        ' read.
        If Not IsDBNull(dsMaster1_1.Tables(0).Rows(cnt).Item(40)) Then
            txtFN.Text = dsMaster1_1.Tables(0).Rows(cnt).Item(40)
        Else
            txtFN.Text = ""
        End If
        If Not IsDBNull(dsMaster1_1.Tables(0).Rows(cnt).Item(41)) Then
            txtFM1.Text = dsMaster1_1.Tables(0).Rows(cnt).Item(41)
        Else
            txtFM1.Text = ""
        End If
        If Not IsDBNull(dsMaster1_1.Tables(0).Rows(cnt).Item(42)) Then
            txtFM2.Text = dsMaster1_1.Tables(0).Rows(cnt).Item(42)
        Else
            txtFM2.Text = ""
        End If
        If Not IsDBNull(dsMaster1_1.Tables(0).Rows(cnt).Item(43)) Then
            txtFE1.Text = dsMaster1_1.Tables(0).Rows(cnt).Item(43)
        Else
            txtFE1.Text = ""
        End If
        If Not IsDBNull(dsMaster1_1.Tables(0).Rows(cnt).Item(44)) Then
            txtFE2.Text = dsMaster1_1.Tables(0).Rows(cnt).Item(44)
        Else
            txtFE2.Text = ""
        End If
        If Not IsDBNull(dsMaster1_1.Tables(0).Rows(cnt).Item(45)) Then
            txtFLL1.Text = dsMaster1_1.Tables(0).Rows(cnt).Item(45)
        Else
            txtFLL1.Text = ""
        End If
        If Not IsDBNull(dsMaster1_1.Tables(0).Rows(cnt).Item(46)) Then
            txtFLL2.Text = dsMaster1_1.Tables(0).Rows(cnt).Item(46)
        Else
            txtFLL2.Text = ""
        End If
        If Not IsDBNull(dsMaster1_1.Tables(0).Rows(cnt).Item(47)) Then
            txtMN.Text = dsMaster1_1.Tables(0).Rows(cnt).Item(47)
        Else
            txtMN.Text = ""
        End If
        If Not IsDBNull(dsMaster1_1.Tables(0).Rows(cnt).Item(48)) Then
            txtMMo1.Text = dsMaster1_1.Tables(0).Rows(cnt).Item(48)
        Else
            txtMMo1.Text = ""
        End If
        If Not IsDBNull(dsMaster1_1.Tables(0).Rows(cnt).Item(49)) Then
            txtMMo2.Text = dsMaster1_1.Tables(0).Rows(cnt).Item(49)
        Else
            txtMMo2.Text = ""
        End If
        If Not IsDBNull(dsMaster1_1.Tables(0).Rows(cnt).Item(50)) Then
            txtME1.Text = dsMaster1_1.Tables(0).Rows(cnt).Item(50)
        Else
            txtME1.Text = ""
        End If
        If Not IsDBNull(dsMaster1_1.Tables(0).Rows(cnt).Item(51)) Then
            txtME2.Text = dsMaster1_1.Tables(0).Rows(cnt).Item(51)
        Else
            txtME2.Text = ""
        End If
        If Not IsDBNull(dsMaster1_1.Tables(0).Rows(cnt).Item(52)) Then
            txtMLL1.Text = dsMaster1_1.Tables(0).Rows(cnt).Item(52)
        Else
            txtMLL1.Text = ""
        End If
        If Not IsDBNull(dsMaster1_1.Tables(0).Rows(cnt).Item(53)) Then
            txtMLL2.Text = dsMaster1_1.Tables(0).Rows(cnt).Item(53)
        Else
            txtMLL2.Text = ""
        End If
        ' Column 54 sits between the txtM group and the txtS group. "Married" checks OptMa, any
        ' other non-null value checks optUn, and a null leaves the previous record's choice in
        ' place.
        If Not IsDBNull(dsMaster1_1.Tables(0).Rows(cnt).Item(54)) Then
            If dsMaster1_1.Tables(0).Rows(cnt).Item(54) = "Married" Then
                OptMa.Checked = True
            Else
                optUn.Checked = True
            End If
        End If
        If Not IsDBNull(dsMaster1_1.Tables(0).Rows(cnt).Item(55)) Then
            txtSN.Text = dsMaster1_1.Tables(0).Rows(cnt).Item(55)
        Else
            txtSN.Text = ""
        End If
        If Not IsDBNull(dsMaster1_1.Tables(0).Rows(cnt).Item(56)) Then
            txtSM1.Text = dsMaster1_1.Tables(0).Rows(cnt).Item(56)
        Else
            txtSM1.Text = ""
        End If
        If Not IsDBNull(dsMaster1_1.Tables(0).Rows(cnt).Item(57)) Then
            txtSM2.Text = dsMaster1_1.Tables(0).Rows(cnt).Item(57)
        Else
            txtSM2.Text = ""
        End If
        If Not IsDBNull(dsMaster1_1.Tables(0).Rows(cnt).Item(58)) Then
            txtSE1.Text = dsMaster1_1.Tables(0).Rows(cnt).Item(58)
        Else
            txtSE1.Text = ""
        End If
        If Not IsDBNull(dsMaster1_1.Tables(0).Rows(cnt).Item(59)) Then
            txtSE2.Text = dsMaster1_1.Tables(0).Rows(cnt).Item(59)
        Else
            txtSE2.Text = ""
        End If
        If Not IsDBNull(dsMaster1_1.Tables(0).Rows(cnt).Item(60)) Then
            txtSLL1.Text = dsMaster1_1.Tables(0).Rows(cnt).Item(60)
        Else
            txtSLL1.Text = ""
        End If
        If Not IsDBNull(dsMaster1_1.Tables(0).Rows(cnt).Item(61)) Then
            txtSLL2.Text = dsMaster1_1.Tables(0).Rows(cnt).Item(61)
        Else
            txtSLL2.Text = ""
        End If
        ' Columns 62 to 73 form four groups of three, one group for each k from 1 to 4: txtChNk,
        ' then txtChkLL1, then txtChkLL2. Group k starts at column 62 + 3 × (k − 1). For k = 3
        ' that gives columns 68, 69 and 70, which go to txtChN3, txtCh3LL1 and txtCh3LL2.
        If Not IsDBNull(dsMaster1_1.Tables(0).Rows(cnt).Item(62)) Then
            txtChN1.Text = dsMaster1_1.Tables(0).Rows(cnt).Item(62)
        Else
            txtChN1.Text = ""
        End If
        If Not IsDBNull(dsMaster1_1.Tables(0).Rows(cnt).Item(63)) Then
            txtCh1LL1.Text = dsMaster1_1.Tables(0).Rows(cnt).Item(63)
        Else
            txtCh1LL1.Text = ""
        End If
        If Not IsDBNull(dsMaster1_1.Tables(0).Rows(cnt).Item(64)) Then
            txtCh1LL2.Text = dsMaster1_1.Tables(0).Rows(cnt).Item(64)
        Else
            txtCh1LL2.Text = ""
        End If
        If Not IsDBNull(dsMaster1_1.Tables(0).Rows(cnt).Item(65)) Then
            txtChN2.Text = dsMaster1_1.Tables(0).Rows(cnt).Item(65)
        Else
            txtChN2.Text = ""
        End If
        If Not IsDBNull(dsMaster1_1.Tables(0).Rows(cnt).Item(66)) Then
            txtCh2LL1.Text = dsMaster1_1.Tables(0).Rows(cnt).Item(66)
        Else
            txtCh2LL1.Text = ""
        End If
        If Not IsDBNull(dsMaster1_1.Tables(0).Rows(cnt).Item(67)) Then
            txtCh2LL2.Text = dsMaster1_1.Tables(0).Rows(cnt).Item(67)
        Else
            txtCh2LL2.Text = ""
        End If
        If Not IsDBNull(dsMaster1_1.Tables(0).Rows(cnt).Item(68)) Then
            txtChN3.Text = dsMaster1_1.Tables(0).Rows(cnt).Item(68)
        Else
            txtChN3.Text = ""
        End If
        If Not IsDBNull(dsMaster1_1.Tables(0).Rows(cnt).Item(69)) Then
            txtCh3LL1.Text = dsMaster1_1.Tables(0).Rows(cnt).Item(69)
        Else
            txtCh3LL1.Text = ""
        End If
        If Not IsDBNull(dsMaster1_1.Tables(0).Rows(cnt).Item(70)) Then
            txtCh3LL2.Text = dsMaster1_1.Tables(0).Rows(cnt).Item(70)
        Else
            txtCh3LL2.Text = ""
        End If
        If Not IsDBNull(dsMaster1_1.Tables(0).Rows(cnt).Item(71)) Then
            txtChN4.Text = dsMaster1_1.Tables(0).Rows(cnt).Item(71)
        Else
            txtChN4.Text = ""
        End If
        If Not IsDBNull(dsMaster1_1.Tables(0).Rows(cnt).Item(72)) Then
            txtCh4LL1.Text = dsMaster1_1.Tables(0).Rows(cnt).Item(72)
        Else
            txtCh4LL1.Text = ""
        End If
        If Not IsDBNull(dsMaster1_1.Tables(0).Rows(cnt).Item(73)) Then
            txtCh4LL2.Text = dsMaster1_1.Tables(0).Rows(cnt).Item(73)
        Else
            txtCh4LL2.Text = ""
        End If

    End Sub
End Class
