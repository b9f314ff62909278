Imports System.Data.SqlClient
' The view, edit, delete and date-picker handlers that StaffDetailsEditInd's form names: View
' looks the employee code up in StaffDetails.
Partial Public Class StaffDetailsEditInd

    ''' <summary>
    ''' Reset drops the tables as well as the rows, so the Fill below recreates the table and
    ''' Tables(0) is always the one just filled, holding only this lookup's rows.
    ''' </summary>
    Private Sub cmdView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdView.Click
        dsMaster1_1.Clear()
        dsMaster1_1.Reset()
        Using con As New SqlConnection(CN2)
            Dim da As New SqlDataAdapter("Select EmpID,ECode,EName,ShortName,Cat,Email,Gender,CDept,CCentre,dojC,CDesig,dobA,dobP,dojF,WeekOff,ShiftSA,ContinueF,LeftOn,ProbDueD,ProbActD,ConDueD,ConActD,MAdd,MCity,MState,MPin,MPh,MMob,CAdd,CCity,CState,CPin,CPh,CMob,PAdd,PCity,PState,PPin,PPh,PMob,FaN,FaM1,FaM2,FaE1,FaE2,FaLL1,FaLL2,MoN,MoM1,MoM2,MoE1,MoE2,MoLL1,MoLL2,Mary,SpN,SpM1,SpM2,SpE1,SpE2,SpLL1,SpLL2,ChN1,Ch1LL1,Ch1LL2,ChN2,Ch2LL1,Ch2LL2,ChN3,Ch3LL1,Ch3LL2,ChN4,Ch4LL1,Ch4LL2 from StaffDetails where ECode=@ECode", con)
            ' The code is trimmed for the query, so leading or trailing spaces still match; the
            ' not-found message below shows the text as it was typed.
            da.SelectCommand.Parameters.AddWithValue("@ECode", Trim(txtECode.Text))
            da.Fill(dsMaster1_1, "Staffdetails")
        End Using
        ' With no match the handler stops before Disp, so nothing is shown; when several rows
        ' share the code, only row 0 is displayed.
        If dsMaster1_1.Tables(0).Rows.Count = 0 Then
            MsgBox("No employee with the code " & txtECode.Text & ".")
            Exit Sub
        End If
        ' A null CCentre is passed as an empty string; the record is shown only when
        ' CentreChecking returns 1, and otherwise the handler leaves silently here.
        If CentreChecking(IIf(IsDBNull(dsMaster1_1.Tables(0).Rows(0).Item("CCentre")), "", dsMaster1_1.Tables(0).Rows(0).Item("CCentre"))) <> 1 Then Exit Sub
        ' The fields are filled from row 0 and then locked, so the record opens read-only until
        ' Edit is pressed.
        Disp(0)
        Disable()
        TC1.Visible = True
        cmdEdit.Text = "Edit"
        cmdEdit.Enabled = True
        cmdDelete.Enabled = True
    End Sub

    Private Sub txtECode_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtECode.GotFocus
        ' Selecting the whole code on focus lets a new code be typed over the old one, which also
        ' fires TextChanged and hides the current record.
        txtECode.SelectAll()
    End Sub

    ' Another code: the shown record no longer matches it.
    Private Sub txtECode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtECode.TextChanged
        TC1.Visible = False
        cmdEdit.Enabled = False
        cmdDelete.Enabled = False
    End Sub

    ''' <summary>Edit unlocks the fields and becomes Save; Save writes them back and locks them again.</summary>
    Private Sub cmdEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEdit.Click
        If cmdEdit.Text = "Edit" Then
            StaffFieldsEnabled(Me, True)
            cmdEdit.Text = "Save"
        Else
            ' The fields are locked and the button returns to Edit whether or not StaffUpdate
            ' succeeded; on failure, its own error boxes are the only message.
            If StaffUpdate(Me) Then MsgBox("Successfully Updated.")
            Disable()
            cmdEdit.Text = "Edit"
        End If
    End Sub

    Private Sub txtSSA_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSSA.LostFocus
        ' Leaving the shift box normalises and range-checks its time through ShiftTimeCheck.
        ShiftTimeCheck(txtSSA)
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        If MsgBox("Delete the employee " & txtEC.Text & "?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            ' txtEID, not the typed code, is the key sent for deletion; on failure StaffDelete
            ' shows the error and the record stays on screen with its buttons.
            If StaffDelete(txtEID.Text) Then
                MsgBox("Successfully Deleted.")
                ' Hiding the tabs and disabling Edit and Delete keep the removed record from being
                ' saved or deleted again.
                TC1.Visible = False
                cmdEdit.Enabled = False
                cmdDelete.Enabled = False
            End If
        End If
    End Sub

    Private Sub DobA_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DobA.ValueChanged
        ' Each picker writes its value into the matching text box as day, abbreviated month name
        ' and four-digit year; the month name follows the current culture, and StaffUpdate saves
        ' the text box, not the picker.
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
End Class
