Imports System.Data.SqlClient
''' <summary>
''' Edit and Delete of the staff edit screens (StaffDetailsEdit, StaffDetailsEditInd): both show one
''' employee in the same fields as StaffDetailsEntry. Edit unlocks the fields, Save writes them back to
''' StaffDetails (sovereign, as masterStaffDetUp) and the name, category, centre and department to
''' StaffDetailsView (TimeTable, as masterStaffDetViewUp), setting SuccessUp / SuccessView.
''' EmpID and ECode stay locked: they name the record.
''' </summary>
Module StaffDetailsSave
    ''' <summary>
    ''' Names of the detail controls that Edit unlocks; they are searched for anywhere in the form's
    ''' control tree, so one list works for any form that uses these names. The radio buttons optM,
    ''' optY and OptMa that StaffUpdate reads are not in it.
    ''' </summary>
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
        ' A name missing from frm yields an empty array and is skipped; if several nested controls
        ' share a name, all of them are switched.
        For Each n As String In EditFields
            For Each c As Control In frm.Controls.Find(n, True)
                c.Enabled = value
            Next
        Next
    End Sub

    Private Function Field(ByVal frm As Form, ByVal name As String) As String
        ' Returns the text of the first control with that name; frm must contain it, otherwise
        ' indexing the empty Find result throws.
        Return frm.Controls.Find(name, True)(0).Text
    End Function

    Private Function Checked(ByVal frm As Form, ByVal name As String) As Boolean
        ' Same lookup as Field, but the control must be a RadioButton or the cast throws.
        Return CType(frm.Controls.Find(name, True)(0), RadioButton).Checked
    End Function

    ''' <summary>Writes the shown employee back; True when both tables took it.</summary>
    Public Function StaffUpdate(ByVal frm As Form) As Boolean
        ' Both flags are module-level, so they are cleared first; a success left over from an
        ' earlier save would otherwise count for this one.
        SuccessUp = 0
        SuccessView = 0
        Using con As New SqlConnection(CN2)
            ' Every parameter is a string read from a control, so dates, the shift time and the
            ' pin and phone fields go to the database as text in the form the controls show.
            Dim cmd As New SqlCommand("Update StaffDetails set EName=@EName, ShortName=@ShortName, Cat=@Cat, Email=@Email, Gender=@Gender, CDept=@CDept, CCentre=@CCentre, dojC=@dojC, CDesig=@CDesig, dobA=@dobA, dobP=@dobP, dojF=@dojF, WeekOff=@WeekOff, ShiftSA=@ShiftSA, ContinueF=@ContinueF, LeftOn=@LeftOn, ProbDueD=@ProbDueD, ProbActD=@ProbActD, ConDueD=@ConDueD, ConActD=@ConActD, MAdd=@MAdd, MCity=@MCity, MState=@MState, MPin=@MPin, MPh=@MPh, MMob=@MMob, CAdd=@CAdd, CCity=@CCity, CState=@CState, CPin=@CPin, CPh=@CPh, CMob=@CMob, PAdd=@PAdd, PCity=@PCity, PState=@PState, PPin=@PPin, PPh=@PPh, PMob=@PMob, FaN=@FaN, FaM1=@FaM1, FaM2=@FaM2, FaE1=@FaE1, FaE2=@FaE2, FaLL1=@FaLL1, FaLL2=@FaLL2, MoN=@MoN, MoM1=@MoM1, MoM2=@MoM2, MoE1=@MoE1, MoE2=@MoE2, MoLL1=@MoLL1, MoLL2=@MoLL2, Mary=@Mary, SpN=@SpN, SpM1=@SpM1, SpM2=@SpM2, SpE1=@SpE1, SpE2=@SpE2, SpLL1=@SpLL1, SpLL2=@SpLL2, ChN1=@ChN1, Ch1LL1=@Ch1LL1, Ch1LL2=@Ch1LL2, ChN2=@ChN2, Ch2LL1=@Ch2LL1, Ch2LL2=@Ch2LL2, ChN3=@ChN3, Ch3LL1=@Ch3LL1, Ch3LL2=@Ch3LL2, ChN4=@ChN4, Ch4LL1=@Ch4LL1, Ch4LL2=@Ch4LL2 where EmpID=@EmpID", con)
        cmd.Parameters.AddWithValue("@EName", Field(frm, "txtEN"))
        cmd.Parameters.AddWithValue("@ShortName", Field(frm, "txtShN"))
        cmd.Parameters.AddWithValue("@Cat", Field(frm, "cmbCat"))
        cmd.Parameters.AddWithValue("@Email", Field(frm, "txtEM"))
        ' Gender is M only when optM is checked; any other state, including neither button
        ' checked, saves F.
        cmd.Parameters.AddWithValue("@Gender", If(Checked(frm, "optM"), "M", "F"))
        cmd.Parameters.AddWithValue("@CDept", Field(frm, "txtDept"))
        cmd.Parameters.AddWithValue("@CCentre", Field(frm, "txtCCentre"))
        cmd.Parameters.AddWithValue("@dojC", Field(frm, "txtDoJC"))
        cmd.Parameters.AddWithValue("@CDesig", Field(frm, "txtCDesign"))
        cmd.Parameters.AddWithValue("@dobA", Field(frm, "txtDobA"))
        cmd.Parameters.AddWithValue("@dobP", Field(frm, "txtDobP"))
        cmd.Parameters.AddWithValue("@dojF", Field(frm, "txtDoJF"))
        cmd.Parameters.AddWithValue("@WeekOff", Field(frm, "cmbWO"))
        cmd.Parameters.AddWithValue("@ShiftSA", Field(frm, "txtSSA"))
        ' The same two-way mapping: Yes when optY is checked, else No; OptMa below gives Married
        ' or UnMarried.
        cmd.Parameters.AddWithValue("@ContinueF", If(Checked(frm, "optY"), "Yes", "No"))
        cmd.Parameters.AddWithValue("@LeftOn", Field(frm, "txtLTO"))
        cmd.Parameters.AddWithValue("@ProbDueD", Field(frm, "txtDueProb"))
        cmd.Parameters.AddWithValue("@ProbActD", Field(frm, "txtActProb"))
        cmd.Parameters.AddWithValue("@ConDueD", Field(frm, "txtDueCon"))
        cmd.Parameters.AddWithValue("@ConActD", Field(frm, "txtActCon"))
        cmd.Parameters.AddWithValue("@MAdd", Field(frm, "txtMA"))
        cmd.Parameters.AddWithValue("@MCity", Field(frm, "txtMC"))
        cmd.Parameters.AddWithValue("@MState", Field(frm, "txtMS"))
        cmd.Parameters.AddWithValue("@MPin", Field(frm, "txtMP"))
        cmd.Parameters.AddWithValue("@MPh", Field(frm, "txtMPh"))
        cmd.Parameters.AddWithValue("@MMob", Field(frm, "txtMM"))
        cmd.Parameters.AddWithValue("@CAdd", Field(frm, "txtCA"))
        cmd.Parameters.AddWithValue("@CCity", Field(frm, "txtCC"))
        cmd.Parameters.AddWithValue("@CState", Field(frm, "txtCS"))
        cmd.Parameters.AddWithValue("@CPin", Field(frm, "txtCP"))
        cmd.Parameters.AddWithValue("@CPh", Field(frm, "txtCPh"))
        cmd.Parameters.AddWithValue("@CMob", Field(frm, "txtCM"))
        cmd.Parameters.AddWithValue("@PAdd", Field(frm, "txtPA"))
        cmd.Parameters.AddWithValue("@PCity", Field(frm, "txtPC"))
        cmd.Parameters.AddWithValue("@PState", Field(frm, "txtPS"))
        cmd.Parameters.AddWithValue("@PPin", Field(frm, "txtPP"))
        cmd.Parameters.AddWithValue("@PPh", Field(frm, "txtPPh"))
        cmd.Parameters.AddWithValue("@PMob", Field(frm, "txtPM"))
        cmd.Parameters.AddWithValue("@FaN", Field(frm, "txtFN"))
        cmd.Parameters.AddWithValue("@FaM1", Field(frm, "txtFM1"))
        cmd.Parameters.AddWithValue("@FaM2", Field(frm, "txtFM2"))
        cmd.Parameters.AddWithValue("@FaE1", Field(frm, "txtFE1"))
        cmd.Parameters.AddWithValue("@FaE2", Field(frm, "txtFE2"))
        cmd.Parameters.AddWithValue("@FaLL1", Field(frm, "txtFLL1"))
        cmd.Parameters.AddWithValue("@FaLL2", Field(frm, "txtFLL2"))
        cmd.Parameters.AddWithValue("@MoN", Field(frm, "txtMN"))
        cmd.Parameters.AddWithValue("@MoM1", Field(frm, "txtMMo1"))
        cmd.Parameters.AddWithValue("@MoM2", Field(frm, "txtMMo2"))
        cmd.Parameters.AddWithValue("@MoE1", Field(frm, "txtME1"))
        cmd.Parameters.AddWithValue("@MoE2", Field(frm, "txtME2"))
        cmd.Parameters.AddWithValue("@MoLL1", Field(frm, "txtMLL1"))
        cmd.Parameters.AddWithValue("@MoLL2", Field(frm, "txtMLL2"))
        cmd.Parameters.AddWithValue("@Mary", If(Checked(frm, "OptMa"), "Married", "UnMarried"))
        cmd.Parameters.AddWithValue("@SpN", Field(frm, "txtSN"))
        cmd.Parameters.AddWithValue("@SpM1", Field(frm, "txtSM1"))
        cmd.Parameters.AddWithValue("@SpM2", Field(frm, "txtSM2"))
        cmd.Parameters.AddWithValue("@SpE1", Field(frm, "txtSE1"))
        cmd.Parameters.AddWithValue("@SpE2", Field(frm, "txtSE2"))
        cmd.Parameters.AddWithValue("@SpLL1", Field(frm, "txtSLL1"))
        cmd.Parameters.AddWithValue("@SpLL2", Field(frm, "txtSLL2"))
        cmd.Parameters.AddWithValue("@ChN1", Field(frm, "txtChN1"))
        cmd.Parameters.AddWithValue("@Ch1LL1", Field(frm, "txtCh1LL1"))
        cmd.Parameters.AddWithValue("@Ch1LL2", Field(frm, "txtCh1LL2"))
        cmd.Parameters.AddWithValue("@ChN2", Field(frm, "txtChN2"))
        cmd.Parameters.AddWithValue("@Ch2LL1", Field(frm, "txtCh2LL1"))
        cmd.Parameters.AddWithValue("@Ch2LL2", Field(frm, "txtCh2LL2"))
        cmd.Parameters.AddWithValue("@ChN3", Field(frm, "txtChN3"))
        cmd.Parameters.AddWithValue("@Ch3LL1", Field(frm, "txtCh3LL1"))
        cmd.Parameters.AddWithValue("@Ch3LL2", Field(frm, "txtCh3LL2"))
        cmd.Parameters.AddWithValue("@ChN4", Field(frm, "txtChN4"))
        cmd.Parameters.AddWithValue("@Ch4LL1", Field(frm, "txtCh4LL1"))
        cmd.Parameters.AddWithValue("@Ch4LL2", Field(frm, "txtCh4LL2"))
            ' EmpID is the only key in the WHERE clause; a value matching no row updates nothing,
            ' raises no error and still sets SuccessUp.
            cmd.Parameters.AddWithValue("@EmpID", Field(frm, "txtEID"))
            ' Open and execute errors are caught here and shown with the ExUp prefix, leaving
            ' SuccessUp at 0; control then goes on to the second update regardless.
            Try
                con.Open()
                cmd.ExecuteNonQuery()
                SuccessUp = 1
            Catch ex As Exception
                MsgBox("ExUp:" + ex.Message)
            End Try
        End Using
        ' The view table is reached through CN1, a different connection string, so it is written
        ' over its own connection, after and apart from the first update; only the name, category,
        ' centre and department are copied.
        Using con As New SqlConnection(CN1)
            Dim cmd As New SqlCommand("Update StaffDetailsView set EName=@EName, Cat=@Cat, CCentre=@CCentre, CDept=@CDept where EmpID=@EmpID", con)
            cmd.Parameters.AddWithValue("@EName", Field(frm, "txtEN"))
            cmd.Parameters.AddWithValue("@Cat", Field(frm, "cmbCat"))
            cmd.Parameters.AddWithValue("@CCentre", Field(frm, "txtCCentre"))
            cmd.Parameters.AddWithValue("@CDept", Field(frm, "txtDept"))
            cmd.Parameters.AddWithValue("@EmpID", Field(frm, "txtEID"))
            Try
                con.Open()
                cmd.ExecuteNonQuery()
                SuccessView = 1
            Catch ex As Exception
                MsgBox("ExView:" + ex.Message)
            End Try
        End Using
        ' True only when both flags are 1; for example, a failed StaffDetails update and a good
        ' view update give 0 and 1, so False, while the view row keeps the new values.
        Return SuccessUp = 1 And SuccessView = 1
    End Function

    ''' <summary>Deletes the employee EmpID from StaffDetails and StaffDetailsView.</summary>
    Public Function StaffDelete(ByVal empId As String) As Boolean
        ' One Try covers both deletes: an exception in the first skips the second, and the catch
        ' returns False.
        Try
            Using con As New SqlConnection(CN2)
                Dim cmd As New SqlCommand("Delete from StaffDetails where EmpID=@EmpID", con)
                cmd.Parameters.AddWithValue("@EmpID", empId)
                con.Open()
                cmd.ExecuteNonQuery()
            End Using
            ' Reached only when the StaffDetails delete ran without an exception; a failure here
            ' still returns False after that first delete has already run.
            Using con As New SqlConnection(CN1)
                Dim cmd As New SqlCommand("Delete from StaffDetailsView where EmpID=@EmpID", con)
                cmd.Parameters.AddWithValue("@EmpID", empId)
                con.Open()
                cmd.ExecuteNonQuery()
            End Using
            ' True means both commands ran, not that a row was found; an unknown EmpID deletes
            ' nothing and still returns True.
            Return True
        Catch ex As Exception
            MsgBox("ExDel:" + ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>The shift start time as StaffDetailsEntry checks it: hhmm becomes hh:mm, hours to 23, minutes to 59.</summary>
    Public Sub ShiftTimeCheck(ByVal txt As TextBox)
        ' Works on a trimmed copy; the box itself is overwritten only when every check passes.
        Dim t As String = Trim(txt.Text)
        ' An empty box is left empty without a message.
        If t = "" Then Exit Sub
        ' A three-character time without a colon gets a leading zero, so 930 becomes 0930 before
        ' the next step.
        If Len(t) = 3 And Not t.Contains(":") Then t = "0" & t
        ' Four digits are split into hours and minutes: 0930 becomes 09:30, and 1745 becomes
        ' 17:45.
        If Len(t) = 4 And Not t.Contains(":") Then t = Mid(t, 1, 2) & ":" & Mid(t, 3, 2)
        ' Anything but two numeric characters, a colon and two numeric characters fails here, such
        ' as 9:30 or a five-digit entry like 12345; the box keeps what was typed.
        If Len(t) <> 5 OrElse Mid(t, 3, 1) <> ":" OrElse Not IsNumeric(Mid(t, 1, 2)) OrElse Not IsNumeric(Mid(t, 4, 2)) Then
            MsgBox("Start Time Should be in the Format of hh:mm")
        ElseIf Val(Mid(t, 1, 2)) > 23 Then
            MsgBox("Sorry, HOUR part is not valid.")
        ElseIf Val(Mid(t, 4, 2)) > 59 Then
            MsgBox("Sorry, MINUTE part is not valid.")
        Else
            ' Only a valid time is written back, so the box shows the normalised hh:mm form; for
            ' example, 930 is shown as 09:30.
            txt.Text = t
        End If
    End Sub
End Module
