Imports System.Windows.Forms
Imports System.Data.SqlClient
Imports Microsoft.office.Interop
Partial Public Class StaffDetailsEntry
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtDept As System.Windows.Forms.TextBox
    Friend WithEvents lblDept As System.Windows.Forms.Label
    Friend WithEvents lblCat As System.Windows.Forms.Label
    Friend WithEvents cmdSubmit As System.Windows.Forms.Button
    Friend WithEvents txtDobA As System.Windows.Forms.TextBox
    Friend WithEvents txtDobP As System.Windows.Forms.TextBox
    Friend WithEvents txtDueCon As System.Windows.Forms.TextBox
    Friend WithEvents txtDueProb As System.Windows.Forms.TextBox
    Friend WithEvents txtLTO As System.Windows.Forms.TextBox
    Friend WithEvents txtDoJF As System.Windows.Forms.TextBox
    Friend WithEvents txtDoJC As System.Windows.Forms.TextBox
    Friend WithEvents txtActCon As System.Windows.Forms.TextBox
    Friend WithEvents txtActProb As System.Windows.Forms.TextBox
    Friend WithEvents GB1 As System.Windows.Forms.GroupBox
    Friend WithEvents GB2 As System.Windows.Forms.GroupBox
    Friend WithEvents lblActCon As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label

    Private Sub cmdSubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSubmit.Click
        ' Every field is collected as a string and inserted as quoted text, including the dates,
        ' which arrive already formatted by the date pickers' ValueChanged handlers.
        Dim SID, SC, SName, SShortName, CatCodeAuto, Email, EmpSex, CDept, CCentre, CDesig, DOBaStr, DOBpStr, DOJcStr, DOJfStr, WOff, SSA, Con, LTO, CPDR, CPDA, CCDR, CCDA As String
        Dim MAdd, MCity, MState, MPin, MPh, MMob, CAdd, CCity, CState, CPin, CPh, CMob, PAdd, PCity, PState, PPin, PPh, PMob As String
        Dim FaN, FaM1, FaM2, FaE1, FaE2, FaLL1, FaLL2, MoN, MoM1, MoM2, MoE1, MoE2, MoLL1, MoLL2 As String
        Dim MaritalStatus As String
        Dim SN, SM1, SM2, SE1, SE2, SLL1, SLL2 As String
        Dim ChN1, Ch1LL1, Ch1LL2, ChN2, Ch2LL1, Ch2LL2, ChN3, Ch3LL1, Ch3LL2, ChN4, Ch4LL1, Ch4LL2 As String
        Dim dobD As String
        Dim sqlQ As String
        Dim sqlQ1 As String
        Dim SQLQ2 As String
        ' Only these three boxes block submission; any other empty box is inserted as an empty
        ' string.
        If (txtEID.Text <> "") And (txtEC.Text <> "") And (txtCCentre.Text <> "") Then 'confirms that mandatory textboxes are not left empty
            SID = txtEID.Text 'assigning each of the textbox value to a variable
            SC = txtEC.Text
            SName = txtEN.Text
            SShortName = txtShN.Text
            CatCodeAuto = cmbCat.Text
            Email = txtEM.Text
            ' Gender is assigned before the check below, so the "F" default is never saved when
            ' neither option is checked, because the method exits first.
            If optM.Checked = True Then
                EmpSex = "M"
            Else
                EmpSex = "F"
            End If
            ' ClearAll unchecks both gender options after each save, so this prompt is how a
            ' second entry in the same session is forced to pick a gender again.
            If (optM.Checked = False) And (optF.Checked = False) Then
                MsgBox("Please select your Gender")
                Exit Sub
            End If
            CDept = txtDept.Text
            CCentre = txtCCentre.Text
            DOJcStr = txtDoJC.Text
            If DOJcStr <> "" Then dobD = String.Format(DOJcStr, "yyyy-MM-dd")
            CDesig = txtCDesign.Text
            DOBaStr = txtDobA.Text
            If DOBaStr <> "" Then dobD = String.Format(DOBaStr, "yyyy-MM-dd")
            DOBpStr = txtDobP.Text
            If DOBpStr <> "" Then dobD = String.Format(DOBpStr, "yyyy-MM-dd")
            DOJfStr = txtDoJF.Text
            If DOJfStr <> "" Then dobD = String.Format(DOJfStr, "yyyy-MM-dd")
            WOff = cmbWO.Text
            SSA = txtSSA.Text
            ' Within this method the local LTO hides the date picker field of the same name, so
            ' LTO here is always the string.
            If optY.Checked = True Then
                Con = "Yes"
            Else
                Con = "No"
                ' The leaving date is read only when the staff member does not continue. With
                ' "Yes" checked, LTO stays Nothing, and the concatenation below turns that into an
                ' empty quoted value.
                LTO = txtLTO.Text
                If LTO <> "" Then dobD = String.Format(LTO, "yyyy-MM-dd")
            End If
            CPDR = txtDueProb.Text
            If CPDR <> "" Then dobD = String.Format(CPDR, "yyyy-MM-dd")
            CPDA = txtActProb.Text
            If CPDA <> "" Then dobD = String.Format(CPDA, "yyyy-MM-dd")
            CCDR = txtDueCon.Text
            If CCDR <> "" Then dobD = String.Format(CCDR, "yyyy-MM-dd")
            CCDA = txtActCon.Text
            If CCDA <> "" Then dobD = String.Format(CCDA, "yyyy-MM-dd")
            If (optY.Checked = False) And (optN.Checked = False) Then
                MsgBox("Do you continue @ SOLRENOR? If Yes, click 'Yes' in the Continue Field.")
                Exit Sub
            End If
            ' Mailing, current and permanent addresses are copied one for one from their boxes,
            ' and each of the three has the same six parts.
            MAdd = txtMA.Text
            MCity = txtMC.Text
            MState = txtMS.Text
            MPin = txtMP.Text
            MPh = txtMPh.Text
            MMob = txtMM.Text
            CAdd = txtCA.Text
            CCity = txtCC.Text
            CState = txtCS.Text
            CPin = txtCP.Text
            CPh = txtCPh.Text
            CMob = txtCM.Text
            PAdd = txtPA.Text
            PCity = txtPC.Text
            PState = txtPS.Text
            PPin = txtPP.Text
            PPh = txtPPh.Text
            PMob = txtPM.Text
            FaN = txtFN.Text
            FaM1 = txtFM1.Text
            FaM2 = txtFM2.Text
            FaE1 = txtFE1.Text
            FaE2 = txtFE2.Text
            FaLL1 = txtFLL1.Text
            FaLL2 = txtFLL2.Text
            MoN = txtMN.Text
            MoM1 = txtMMo1.Text
            MoM2 = txtMMo2.Text
            MoE1 = txtME1.Text
            MoE2 = txtME2.Text
            MoLL1 = txtMLL1.Text
            MoLL2 = txtMLL2.Text
            ' As with gender, the value is chosen first and the check for no choice comes after
            ' it.
            If OptMa.Checked = True Then
                MaritalStatus = "Married"
            Else
                MaritalStatus = "UnMarried"
            End If
            If OptMa.Checked = False And optUn.Checked = False Then
                MsgBox("Please select the marital Status.")
                Exit Sub
            End If
            ' Spouse and children values come from Panel1, which optUn_CheckedChanged empties
            ' whenever "unmarried" is selected, so an unmarried entry inserts empty strings here.
            SN = txtSN.Text
            SM1 = txtSM1.Text
            SM2 = txtSM2.Text
            SE1 = txtSE1.Text
            SE2 = txtSE2.Text
            SLL1 = txtSLL1.Text
            SLL2 = txtSLL2.Text
            ChN1 = txtChN1.Text
            Ch1LL1 = txtCh1LL1.Text
            Ch1LL2 = txtCh1LL2.Text
            ChN2 = txtChN2.Text
            Ch2LL1 = txtCh2LL1.Text
            Ch2LL2 = txtCh2LL2.Text
            ChN3 = txtChN3.Text
            Ch3LL1 = txtCh3LL1.Text
            Ch3LL2 = txtCh3LL2.Text
            ChN4 = txtChN4.Text
            Ch4LL1 = txtCh4LL1.Text
            Ch4LL2 = txtCh4LL2.Text
            ' Each insert runs in sequence. If a later one throws, control jumps to Catch and
            ' nothing in this method undoes the rows sent by the earlier calls.
            Try
                'storing the information in the databases
                sqlQ = "Insert into Staffdetails(EmpID,ECode,EName,ShortName,Cat,Email,Gender,CDept,CCentre,dojC,CDesig,dobA,dobP,dojF,WeekOff,ShiftSA,ContinueF,LeftOn,ProbDueD,ProbActD,ConDueD,ConActD,MAdd,MCity,MState,MPin,MPh,MMob,CAdd,CCity,CState,CPin,CPh,CMob,PAdd,PCity,PState,PPin,PPh,PMob,FaN,FaM1,FaM2,FaE1,FaE2,FaLL1,FaLL2,MoN,MoM1,MoM2,MoE1,MoE2,MoLL1,MoLL2,Mary,SpN,SpM1,SpM2,SpE1,SpE2,SpLL1,SpLL2,ChN1,Ch1LL1,Ch1LL2,ChN2,Ch2LL1,Ch2LL2,ChN3,Ch3LL1,Ch3LL2,ChN4,Ch4LL1,Ch4LL2)values('" & SqlText(SID) & "','" & SqlText(SC) & "','" & SqlText(SName) & "','" & SqlText(SShortName) & "','" & SqlText(CatCodeAuto) & "','" & SqlText(Email) & "','" & SqlText(EmpSex) & "','" & SqlText(CDept) & "','" & SqlText(CCentre) & "','" & SqlText(DOJcStr) & "','" & SqlText(CDesig) & "','" & SqlText(DOBaStr) & "','" & SqlText(DOBpStr) & "','" & SqlText(DOJfStr) & "','" & SqlText(WOff) & "','" & SqlText(SSA) & "','" & SqlText(Con) & "','" & SqlText(LTO) & "','" & SqlText(CPDR) & "','" & SqlText(CPDA) & "','" & SqlText(CCDR) & "','" & SqlText(CCDA) & "','" & SqlText(MAdd) & "','" & SqlText(MCity) & "','" & SqlText(MState) & "','" & SqlText(MPin) & "','" & SqlText(MPh) & "','" & SqlText(MMob) & "','" & SqlText(CAdd) & "','" & SqlText(CCity) & "','" & SqlText(CState) & "','" & SqlText(CPin) & "','" & SqlText(CPh) & "','" & SqlText(CMob) & "','" & SqlText(PAdd) & "','" & SqlText(PCity) & "','" & SqlText(PState) & "','" & SqlText(PPin) & "','" & SqlText(PPh) & "','" & SqlText(PMob) & "','" & SqlText(FaN) & "','" & SqlText(FaM1) & "','" & SqlText(FaM2) & "','" & SqlText(FaE1) & "','" & SqlText(FaE2) & "','" & SqlText(FaLL1) & "','" & SqlText(FaLL2) & "','" & SqlText(MoN) & "','" & SqlText(MoM1) & "','" & SqlText(MoM2) & "','" & SqlText(MoE1) & "','" & SqlText(MoE2) & "','" & SqlText(MoLL1) & "','" & SqlText(MoLL2) & "','" & SqlText(MaritalStatus) & "','" & SqlText(SN) & "','" & SqlText(SM1) & "','" & SqlText(SM2) & "','" & SqlText(SE1) & "','" & SqlText(SE2) & "','" & SqlText(SLL1) & "','" & SqlText(SLL2) & "','" & SqlText(ChN1) & "','" & SqlText(Ch1LL1) & "','" & SqlText(Ch1LL2) & "','" & SqlText(ChN2) & "','" & SqlText(Ch2LL1) & "','" & SqlText(Ch2LL2) & "','" & SqlText(ChN3) & "','" & SqlText(Ch3LL1) & "','" & SqlText(Ch3LL2) & "','" & SqlText(ChN4) & "','" & SqlText(Ch4LL1) & "','" & SqlText(Ch4LL2) & "')"
                ' Each value sits at the same position as its column in the list above, so a new
                ' field must be added to both lists at matching positions.
                mastersql1_1(sqlQ, "Staffdetails")

                ' The second table gets only six identifying columns, taken from the same
                ' variables as the full row, so the two stay consistent for one submission.
                sqlQ1 = "Insert Into StaffDetailsView(EmpID,ECode,EName,Cat,CCentre,CDept) values('" & SqlText(SID) & "','" & SqlText(SC) & "','" & SqlText(SName) & "','" & SqlText(CatCodeAuto) & "','" & SqlText(CCentre) & "','" & SqlText(CDept) & "')"
                mastersql1(sqlQ1, "StaffdetailsView")

                ' The login row uses the employee code for both columns.
                SQLQ2 = "Insert Into Staff(LoginID,Pass) values('" & SqlText(SC) & "','" & SqlText(SC) & "')"
                mastersql2(SQLQ2, "Staff")

                ' The form is cleared and focus returns to the first mandatory box only after all
                ' three inserts return without an exception.
                MsgBox("Successfully Submitted.")
                ClearAll()
                txtEID.Focus()
            Catch

                ' Any exception from building or running the inserts ends up here, and the detail
                ' is left for the Err check after the If block.
                MsgBox("Sorry, Unable to Save your details.")
            End Try
            'if mandatory text boxes were left empty
        Else
            ' vbInformation makes this box show the information icon instead of the plain box the
            ' other messages use.
            MsgBox("Please Check all the mandatory fields(EmployeeID/EmployeeCode/CentreCode).", vbInformation)
        End If
        ' The check runs after every path through the method. An Err.Number of zero shows nothing
        ' more, and any other number adds a second message after the generic failure message.
        If Err.Number = -2147217873 Then 'runtime error -2147217873 indicates that a duplicate key was entered
            MsgBox("The Employee Code:" & txtEC.Text & " already exists.")
        ElseIf Err.Number = 0 Then
        Else 'any other error
            MsgBox("Err:" & Err.Description)
        End If
    End Sub

    ''' <summary>
    ''' Doubles every single quote so a value stays inside its quoted SQL literal; for example,
    ''' O'Neil becomes O''Neil, which the database reads back as O'Neil.
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function

    ''' <summary>
    ''' Each date picker writes its value into the matching text box as a two-digit day, abbreviated
    ''' month and four-digit year. Choosing a date replaces anything typed there, and that text is
    ''' what cmdSubmit stores.
    ''' </summary>
    Private Sub DobA_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DobA.ValueChanged
        txtDobA.Text = Format(DobA.Value, "dd-MMM-yyyy")
    End Sub

    Private Sub DobP_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DobP.ValueChanged
        txtDobP.Text = Format(DobP.Value, "dd-MMM-yyyy")
    End Sub

    Private Sub DoJC_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DoJC.ValueChanged
        txtDoJC.Text = Format(DoJC.Value, "dd-MMM-yyyy")
    End Sub

    Private Sub DoJF_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DoJF.ValueChanged
        txtDoJF.Text = Format(DoJF.Value, "dd-MMM-yyyy")
    End Sub

    Private Sub DueProb_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DueProb.ValueChanged
        txtDueProb.Text = Format(DueProb.Value, "dd-MMM-yyyy")
    End Sub

    ''' <summary>
    ''' The handler is bound to the date picker field LTO, not to the local string of the same name
    ''' in cmdSubmit.
    ''' </summary>
    Private Sub LTO_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LTO.ValueChanged
        txtLTO.Text = Format(LTO.Value, "dd-MMM-yyyy")
    End Sub

    Private Sub ActProb_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActProb.ValueChanged
        txtActProb.Text = Format(ActProb.Value, "dd-MMM-yyyy")
    End Sub

    Private Sub ActCon_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCon.ValueChanged
        txtActCon.Text = Format(ActCon.Value, "dd-MMM-yyyy")
    End Sub

    Private Sub DueCon_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DueCon.ValueChanged
        txtDueCon.Text = Format(DueCon.Value, "dd-MMM-yyyy")
    End Sub

    ''' <summary>
    ''' Spouse and children fields live in Panel1, which is shown only while "married" is checked.
    ''' </summary>
    Private Sub OptMa_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptMa.CheckedChanged
        If OptMa.Checked = True Then
            Panel1.Visible = True
        Else
            Panel1.Visible = False
        End If
    End Sub
    Private Sub StaffDetailsEntry_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

    End Sub
    ''' <summary>
    ''' Radio defaults are unmarried, male and continuing. Panel1 is hidden explicitly because
    ''' OptMa_CheckedChanged fires only on a change, and OptMa may never have been checked.
    ''' </summary>
    Private Sub StaffDetailsEntry_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call Change_Resolution(Me, True)
        optUn.Checked = True 'ensures that unmarried option is checked by default
        Panel1.Visible = False 'visibility of a panel to true/false
        optM.Checked = True
        optY.Checked = True

        ' The family and panel boxes are emptied on load so no designer text is submitted.
        ClearFamily()
        ClearPanel1()


    End Sub
    ''' <summary>
    ''' Clears the father and mother boxes; ClearAll repeats the same assignments as part of a full
    ''' reset.
    ''' </summary>
    Private Sub ClearFamily()
        txtFN.Text = ""
        txtFM1.Text = ""
        txtFM2.Text = ""
        txtFE1.Text = ""
        txtFE2.Text = ""
        txtFLL1.Text = ""
        txtFLL2.Text = ""
        txtMN.Text = ""
        txtMMo1.Text = ""
        txtMMo2.Text = ""
        txtME1.Text = ""
        txtME2.Text = ""
        txtMLL1.Text = ""
        txtMLL2.Text = ""
    End Sub
    ''' <summary>
    ''' Clears the spouse box group and the four child entries, the same set that cmdSubmit reads
    ''' for spouse and children.
    ''' </summary>
    Private Sub ClearPanel1()
        txtSN.Text = ""
        txtSM1.Text = ""
        txtSM2.Text = ""
        txtSE1.Text = ""
        txtSE2.Text = ""
        txtSLL1.Text = ""
        txtSLL2.Text = ""
        txtChN1.Text = ""
        txtCh1LL1.Text = ""
        txtCh1LL2.Text = ""
        txtChN2.Text = ""
        txtCh2LL1.Text = ""
        txtCh2LL2.Text = ""
        txtChN3.Text = ""
        txtCh3LL1.Text = ""
        txtCh3LL2.Text = ""
        txtChN4.Text = ""
        txtCh4LL1.Text = ""
        txtCh4LL2.Text = ""
    End Sub
    ''' <summary>
    ''' Emptying the panel when switching to unmarried keeps hidden spouse or child values out of
    ''' the next insert.
    ''' </summary>
    Private Sub optUn_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optUn.CheckedChanged
        If optUn.Checked = True Then ClearPanel1()
    End Sub
    ''' <summary>
    ''' Resets every text box after a successful save. The three mandatory boxes turn red again to
    ''' mark them as required, and both gender options are unchecked. The marital and continue
    ''' options and the two combo boxes keep their last values.
    ''' </summary>
    Private Sub ClearAll()
        txtEID.Text = ""
        txtEID.BackColor = Color.Red
        txtEC.Text = ""
        txtEC.BackColor = Color.Red
        txtEN.Text = ""
        txtShN.Text = ""
        txtEM.Text = ""
        optM.Checked = False
        optF.Checked = False
        txtDept.Text = ""
        txtCCentre.Text = ""
        txtCCentre.BackColor = Color.Red
        txtDoJC.Text = ""
        txtCDesign.Text = ""
        txtDobA.Text = ""
        txtDobP.Text = ""
        txtDoJF.Text = ""
        txtSSA.Text = ""
        txtDueProb.Text = ""
        txtActProb.Text = ""
        txtDueCon.Text = ""
        txtActCon.Text = ""
        txtLTO.Text = ""
        txtMA.Text = ""
        txtMC.Text = ""
        txtMS.Text = ""
        txtMP.Text = ""
        txtMPh.Text = ""
        txtMM.Text = ""
        txtCA.Text = ""
        txtCC.Text = ""
        txtCS.Text = ""
        txtCP.Text = ""
        txtCPh.Text = ""
        txtCM.Text = ""
        txtPA.Text = ""
        txtPC.Text = ""
        txtPS.Text = ""
        txtPP.Text = ""
        txtPPh.Text = ""
        txtPM.Text = ""
        txtFN.Text = ""
        txtFM1.Text = ""
        txtFM2.Text = ""
        txtFE1.Text = ""
        txtFE2.Text = ""
        txtFLL1.Text = ""
        txtFLL2.Text = ""
        txtMN.Text = ""
        txtMMo1.Text = ""
        txtMMo2.Text = ""
        txtME1.Text = ""
        txtME2.Text = ""
        txtMLL1.Text = ""
        txtMLL2.Text = ""
        txtSN.Text = ""
        txtSM1.Text = ""
        txtSE1.Text = ""
        txtSM2.Text = ""
        txtSE2.Text = ""
        txtSLL1.Text = ""
        txtSLL2.Text = ""
        txtChN1.Text = ""
        txtCh1LL1.Text = ""
        txtCh1LL2.Text = ""
        txtChN2.Text = ""
        txtCh2LL1.Text = ""
        txtCh2LL2.Text = ""
        txtChN3.Text = ""
        txtCh3LL1.Text = ""
        txtCh3LL2.Text = ""
        txtChN4.Text = ""
        txtCh4LL1.Text = ""
        txtCh4LL2.Text = ""
    End Sub

    ''' <summary>
    ''' Mandatory boxes turn white while being edited and turn red again on leaving only if still
    ''' empty, so the colour shows which required fields are missing.
    ''' </summary>
    Private Sub txtEID_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEID.GotFocus
        txtEID.BackColor = Color.White
    End Sub

    Private Sub txtEID_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEID.LostFocus
        If txtEID.Text = "" Then txtEID.BackColor = Color.Red
    End Sub

    Private Sub txtEC_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEC.GotFocus
        txtEC.BackColor = Color.White
    End Sub

    Private Sub txtEC_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEC.LostFocus
        If txtEC.Text = "" Then txtEC.BackColor = Color.Red
    End Sub

    Private Sub txtCCentre_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCCentre.GotFocus
        txtCCentre.BackColor = Color.White
    End Sub

    Private Sub txtCCentre_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCCentre.LostFocus
        If txtCCentre.Text = "" Then txtCCentre.BackColor = Color.Red
    End Sub

    ''' <summary>
    ''' Normalises the shift start time to hh:mm whenever the box loses focus. Accepted input is 3
    ''' or 4 characters, or 5 characters containing a colon. Anything else, including an empty box,
    ''' shows the format message and returns focus.
    ''' </summary>
    Private Sub txtSSA_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSSA.LostFocus
        Dim IP1 As String
        Dim IP2 As String
        Dim Ch As String
        Dim TmpStr As String
        Dim tempstr As String
        Dim co As Integer
        Dim Count As Integer

        IP1 = txtSSA.Text
        TmpStr = ""
        ' Examples: "945" passes as length 3, "0945" as length 4, "09:45" as length 5 with a
        ' colon, but "9450" with 4 digits and "12345" without a colon are handled differently. The
        ' first is range-checked below and the second is rejected here.
        If Len(IP1) = 3 Or Len(IP1) = 4 Or (Len(IP1) = 5 And IP1.Contains(":")) Then
            ' A three-digit entry is treated as hmm, so "945" becomes "0945" before the colon is
            ' inserted.
            If Len(IP1) = 3 Then '08 > 8
                IP1 = "0" & IP1 'add a zero as 1st element
            End If
            ' The test reads the box text, not IP1, so a short entry with a colon such as "8:3"
            ' skips conversion even though IP1 has become four characters.
            If (txtSSA.Text.Contains(":") = False) And Len(IP1) = 4 Then '1111-> 11:11
                'here we want hhmm convert to hh:mm
                If Val(IP1) >= 0 And Val(IP1) <= 2459 Then 'ensures that the time range is valid
                    ' Rebuilds the four digits, inserting a colon before the third character, so
                    ' "0945" becomes "09:45".
                    For co = 1 To Len(IP1) Step 1
                        Ch = Mid(IP1, co, 1)
                        If co = 3 Then
                            TmpStr = TmpStr & ":" & Ch
                        Else
                            TmpStr = TmpStr & Ch
                        End If
                    Next
                    txtSSA.Text = TmpStr

                Else
                    MsgBox("Please enter a valid Shift StartTime")
                    txtSSA.Focus()
                End If
            End If


            '----- HH VALIDATION
            If InStr(txtSSA.Text, ":") = 2 Then txtSSA.Text = "0" & txtSSA.Text 'h:mm -> hh:mm
            ' The hour is the first two characters, compared as a number. For example, "24:10"
            ' gives 24, which is above 23 and shows the hour message.
            If Mid(txtSSA.Text, 1, 2) > 23 Then 'hours should be no more than 23 and cannot be more than 2 digits long
                MsgBox("Sorry, HOUR part is not valid.")
                txtSSA.Focus()
            End If
            ' The minute is the two characters after the colon. For example, "08:75" gives 75 and
            ' is rejected, while the box text is left as typed for correction.
            If Mid(txtSSA.Text, 4, 2) > 59 Then ' minutes should be within 59 and cannot be more than 2 digits long
                MsgBox("Sorry, MINUTE part is not valid.")
                txtSSA.Focus()
            End If
        Else
            MsgBox("Start Time Should be in the Format of hh:mm")
            txtSSA.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Painting of the form is passed to formback along with the paint arguments on every Paint
    ''' event.
    ''' </summary>
    Private Sub StaffDetailsEntry_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        Call formback(Me, e)
    End Sub
End Class
