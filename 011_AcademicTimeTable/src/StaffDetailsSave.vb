Imports System.Data.SqlClient
''' <summary>
''' Edit and Delete of the staff edit screens (StaffDetailsEdit, StaffDetailsEditInd): both show one
''' employee in the same fields as StaffDetailsEntry. Edit unlocks the fields, Save writes them back to
''' StaffDetails (sovereign, as masterStaffDetUp) and the name, category, centre and department to
''' StaffDetailsView (TimeTable, as masterStaffDetViewUp), setting SuccessUp / SuccessView.
''' EmpID and ECode stay locked: they name the record.
''' </summary>
Module StaffDetailsSave
    Private ReadOnly EditFields() As String = { _
        "txtEN", "txtShN", "cmbCat", "txtEM", "txtDept", "txtCCentre", "txtDoJC", "txtCDesign", _
        "txtDobA", "txtDobP", "txtDoJF", "cmbWO", "txtSSA", "txtLTO", "txtDueProb", "txtActProb", _
        "txtDueCon", "txtActCon", "txtMA", "txtMC", "txtMS", "txtMP", "txtMPh", "txtMM", "txtCA", _
        "txtCC", "txtCS", "txtCP", "txtCPh", "txtCM", "txtPA", "txtPC", "txtPS", "txtPP", "txtPPh", _
        "txtPM", "txtFN", "txtFM1", "txtFM2", "txtFE1", "txtFE2", "txtFLL1", "txtFLL2", "txtMN", _
        "txtMMo1", "txtMMo2", "txtME1", "txtME2", "txtMLL1", "txtMLL2", "txtSN", "txtSM1", _
        "txtSM2", "txtSE1", "txtSE2", "txtSLL1", "txtSLL2", "txtChN1", "txtCh1LL1", "txtCh1LL2", _
        "txtChN2", "txtCh2LL1", "txtCh2LL2", "txtChN3", "txtCh3LL1", "txtCh3LL2", "txtChN4", _
        "txtCh4LL1", "txtCh4LL2"}

    ''' <summary>Unlocks (or locks) the detail fields of frm, all but EmpID and ECode.</summary>
    Public Sub StaffFieldsEnabled(ByVal frm As Form, ByVal value As Boolean)
        For Each n As String In EditFields
            For Each c As Control In frm.Controls.Find(n, True)
                c.Enabled = value
            Next
        Next
    End Sub

    ''' <summary>Writes the shown employee back; True when both tables took it.</summary>
    Public Function StaffUpdate(ByVal frm As Object) As Boolean
        SuccessUp = 0
        SuccessView = 0
        Using con As New SqlConnection(CN2)
            Dim cmd As New SqlCommand("Update StaffDetails set EName=@EName, ShortName=@ShortName, Cat=@Cat, Email=@Email, Gender=@Gender, CDept=@CDept, CCentre=@CCentre, dojC=@dojC, CDesig=@CDesig, dobA=@dobA, dobP=@dobP, dojF=@dojF, WeekOff=@WeekOff, ShiftSA=@ShiftSA, ContinueF=@ContinueF, LeftOn=@LeftOn, ProbDueD=@ProbDueD, ProbActD=@ProbActD, ConDueD=@ConDueD, ConActD=@ConActD, MAdd=@MAdd, MCity=@MCity, MState=@MState, MPin=@MPin, MPh=@MPh, MMob=@MMob, CAdd=@CAdd, CCity=@CCity, CState=@CState, CPin=@CPin, CPh=@CPh, CMob=@CMob, PAdd=@PAdd, PCity=@PCity, PState=@PState, PPin=@PPin, PPh=@PPh, PMob=@PMob, FaN=@FaN, FaM1=@FaM1, FaM2=@FaM2, FaE1=@FaE1, FaE2=@FaE2, FaLL1=@FaLL1, FaLL2=@FaLL2, MoN=@MoN, MoM1=@MoM1, MoM2=@MoM2, MoE1=@MoE1, MoE2=@MoE2, MoLL1=@MoLL1, MoLL2=@MoLL2, Mary=@Mary, SpN=@SpN, SpM1=@SpM1, SpM2=@SpM2, SpE1=@SpE1, SpE2=@SpE2, SpLL1=@SpLL1, SpLL2=@SpLL2, ChN1=@ChN1, Ch1LL1=@Ch1LL1, Ch1LL2=@Ch1LL2, ChN2=@ChN2, Ch2LL1=@Ch2LL1, Ch2LL2=@Ch2LL2, ChN3=@ChN3, Ch3LL1=@Ch3LL1, Ch3LL2=@Ch3LL2, ChN4=@ChN4, Ch4LL1=@Ch4LL1, Ch4LL2=@Ch4LL2 where EmpID=@EmpID", con)
        cmd.Parameters.AddWithValue("@EName", frm.txtEN.Text)
        cmd.Parameters.AddWithValue("@ShortName", frm.txtShN.Text)
        cmd.Parameters.AddWithValue("@Cat", frm.cmbCat.Text)
        cmd.Parameters.AddWithValue("@Email", frm.txtEM.Text)
        cmd.Parameters.AddWithValue("@Gender", If(frm.optM.Checked, "M", "F"))
        cmd.Parameters.AddWithValue("@CDept", frm.txtDept.Text)
        cmd.Parameters.AddWithValue("@CCentre", frm.txtCCentre.Text)
        cmd.Parameters.AddWithValue("@dojC", frm.txtDoJC.Text)
        cmd.Parameters.AddWithValue("@CDesig", frm.txtCDesign.Text)
        cmd.Parameters.AddWithValue("@dobA", frm.txtDobA.Text)
        cmd.Parameters.AddWithValue("@dobP", frm.txtDobP.Text)
        cmd.Parameters.AddWithValue("@dojF", frm.txtDoJF.Text)
        cmd.Parameters.AddWithValue("@WeekOff", frm.cmbWO.Text)
        cmd.Parameters.AddWithValue("@ShiftSA", frm.txtSSA.Text)
        cmd.Parameters.AddWithValue("@ContinueF", If(frm.optY.Checked, "Yes", "No"))
        cmd.Parameters.AddWithValue("@LeftOn", frm.txtLTO.Text)
        cmd.Parameters.AddWithValue("@ProbDueD", frm.txtDueProb.Text)
        cmd.Parameters.AddWithValue("@ProbActD", frm.txtActProb.Text)
        cmd.Parameters.AddWithValue("@ConDueD", frm.txtDueCon.Text)
        cmd.Parameters.AddWithValue("@ConActD", frm.txtActCon.Text)
        cmd.Parameters.AddWithValue("@MAdd", frm.txtMA.Text)
        cmd.Parameters.AddWithValue("@MCity", frm.txtMC.Text)
        cmd.Parameters.AddWithValue("@MState", frm.txtMS.Text)
        cmd.Parameters.AddWithValue("@MPin", frm.txtMP.Text)
        cmd.Parameters.AddWithValue("@MPh", frm.txtMPh.Text)
        cmd.Parameters.AddWithValue("@MMob", frm.txtMM.Text)
        cmd.Parameters.AddWithValue("@CAdd", frm.txtCA.Text)
        cmd.Parameters.AddWithValue("@CCity", frm.txtCC.Text)
        cmd.Parameters.AddWithValue("@CState", frm.txtCS.Text)
        cmd.Parameters.AddWithValue("@CPin", frm.txtCP.Text)
        cmd.Parameters.AddWithValue("@CPh", frm.txtCPh.Text)
        cmd.Parameters.AddWithValue("@CMob", frm.txtCM.Text)
        cmd.Parameters.AddWithValue("@PAdd", frm.txtPA.Text)
        cmd.Parameters.AddWithValue("@PCity", frm.txtPC.Text)
        cmd.Parameters.AddWithValue("@PState", frm.txtPS.Text)
        cmd.Parameters.AddWithValue("@PPin", frm.txtPP.Text)
        cmd.Parameters.AddWithValue("@PPh", frm.txtPPh.Text)
        cmd.Parameters.AddWithValue("@PMob", frm.txtPM.Text)
        cmd.Parameters.AddWithValue("@FaN", frm.txtFN.Text)
        cmd.Parameters.AddWithValue("@FaM1", frm.txtFM1.Text)
        cmd.Parameters.AddWithValue("@FaM2", frm.txtFM2.Text)
        cmd.Parameters.AddWithValue("@FaE1", frm.txtFE1.Text)
        cmd.Parameters.AddWithValue("@FaE2", frm.txtFE2.Text)
        cmd.Parameters.AddWithValue("@FaLL1", frm.txtFLL1.Text)
        cmd.Parameters.AddWithValue("@FaLL2", frm.txtFLL2.Text)
        cmd.Parameters.AddWithValue("@MoN", frm.txtMN.Text)
        cmd.Parameters.AddWithValue("@MoM1", frm.txtMMo1.Text)
        cmd.Parameters.AddWithValue("@MoM2", frm.txtMMo2.Text)
        cmd.Parameters.AddWithValue("@MoE1", frm.txtME1.Text)
        cmd.Parameters.AddWithValue("@MoE2", frm.txtME2.Text)
        cmd.Parameters.AddWithValue("@MoLL1", frm.txtMLL1.Text)
        cmd.Parameters.AddWithValue("@MoLL2", frm.txtMLL2.Text)
        cmd.Parameters.AddWithValue("@Mary", If(frm.OptMa.Checked, "Married", "UnMarried"))
        cmd.Parameters.AddWithValue("@SpN", frm.txtSN.Text)
        cmd.Parameters.AddWithValue("@SpM1", frm.txtSM1.Text)
        cmd.Parameters.AddWithValue("@SpM2", frm.txtSM2.Text)
        cmd.Parameters.AddWithValue("@SpE1", frm.txtSE1.Text)
        cmd.Parameters.AddWithValue("@SpE2", frm.txtSE2.Text)
        cmd.Parameters.AddWithValue("@SpLL1", frm.txtSLL1.Text)
        cmd.Parameters.AddWithValue("@SpLL2", frm.txtSLL2.Text)
        cmd.Parameters.AddWithValue("@ChN1", frm.txtChN1.Text)
        cmd.Parameters.AddWithValue("@Ch1LL1", frm.txtCh1LL1.Text)
        cmd.Parameters.AddWithValue("@Ch1LL2", frm.txtCh1LL2.Text)
        cmd.Parameters.AddWithValue("@ChN2", frm.txtChN2.Text)
        cmd.Parameters.AddWithValue("@Ch2LL1", frm.txtCh2LL1.Text)
        cmd.Parameters.AddWithValue("@Ch2LL2", frm.txtCh2LL2.Text)
        cmd.Parameters.AddWithValue("@ChN3", frm.txtChN3.Text)
        cmd.Parameters.AddWithValue("@Ch3LL1", frm.txtCh3LL1.Text)
        cmd.Parameters.AddWithValue("@Ch3LL2", frm.txtCh3LL2.Text)
        cmd.Parameters.AddWithValue("@ChN4", frm.txtChN4.Text)
        cmd.Parameters.AddWithValue("@Ch4LL1", frm.txtCh4LL1.Text)
        cmd.Parameters.AddWithValue("@Ch4LL2", frm.txtCh4LL2.Text)
            cmd.Parameters.AddWithValue("@EmpID", frm.txtEID.Text)
            Try
                con.Open()
                cmd.ExecuteNonQuery()
                SuccessUp = 1
            Catch ex As Exception
                MsgBox("ExUp:" + ex.Message)
            End Try
        End Using
        Using con As New SqlConnection(CN1)
            Dim cmd As New SqlCommand("Update StaffDetailsView set EName=@EName, Cat=@Cat, CCentre=@CCentre, CDept=@CDept where EmpID=@EmpID", con)
            cmd.Parameters.AddWithValue("@EName", frm.txtEN.Text)
            cmd.Parameters.AddWithValue("@Cat", frm.cmbCat.Text)
            cmd.Parameters.AddWithValue("@CCentre", frm.txtCCentre.Text)
            cmd.Parameters.AddWithValue("@CDept", frm.txtDept.Text)
            cmd.Parameters.AddWithValue("@EmpID", frm.txtEID.Text)
            Try
                con.Open()
                cmd.ExecuteNonQuery()
                SuccessView = 1
            Catch ex As Exception
                MsgBox("ExView:" + ex.Message)
            End Try
        End Using
        Return SuccessUp = 1 And SuccessView = 1
    End Function

    ''' <summary>Deletes the employee EmpID from StaffDetails and StaffDetailsView.</summary>
    Public Function StaffDelete(ByVal empId As String) As Boolean
        Try
            Using con As New SqlConnection(CN2)
                Dim cmd As New SqlCommand("Delete from StaffDetails where EmpID=@EmpID", con)
                cmd.Parameters.AddWithValue("@EmpID", empId)
                con.Open()
                cmd.ExecuteNonQuery()
            End Using
            Using con As New SqlConnection(CN1)
                Dim cmd As New SqlCommand("Delete from StaffDetailsView where EmpID=@EmpID", con)
                cmd.Parameters.AddWithValue("@EmpID", empId)
                con.Open()
                cmd.ExecuteNonQuery()
            End Using
            Return True
        Catch ex As Exception
            MsgBox("ExDel:" + ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>The shift start time as StaffDetailsEntry checks it: hhmm becomes hh:mm, hours to 23, minutes to 59.</summary>
    Public Sub ShiftTimeCheck(ByVal txt As TextBox)
        Dim t As String = Trim(txt.Text)
        If t = "" Then Exit Sub
        If Len(t) = 3 And Not t.Contains(":") Then t = "0" & t
        If Len(t) = 4 And Not t.Contains(":") Then t = Mid(t, 1, 2) & ":" & Mid(t, 3, 2)
        If Len(t) <> 5 OrElse Mid(t, 3, 1) <> ":" OrElse Not IsNumeric(Mid(t, 1, 2)) OrElse Not IsNumeric(Mid(t, 4, 2)) Then
            MsgBox("Start Time Should be in the Format of hh:mm")
        ElseIf Val(Mid(t, 1, 2)) > 23 Then
            MsgBox("Sorry, HOUR part is not valid.")
        ElseIf Val(Mid(t, 4, 2)) > 59 Then
            MsgBox("Sorry, MINUTE part is not valid.")
        Else
            txt.Text = t
        End If
    End Sub
End Module
