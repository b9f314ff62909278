' The navigation, edit, delete and date-picker handlers that StaffDetailsEdit's form names.
' Records come from cmdView into dsMaster1_1, inc is the
' row shown.
Partial Public Class StaffDetailsEdit

    ''' <summary>
    ''' Redraws the current record and the navigation bar from inc. The row count is read fresh on
    ''' each call, so the bar stays right after cmdView refills dsMaster1_1. With zero rows, Disp(0)
    ''' throws, so this must run only when at least one row is loaded.
    ''' </summary>
    Private Sub ShowRecord()
        Dim n As Integer = dsMaster1_1.Tables(0).Rows.Count
        Disp(inc)
        ' The counter is one-based: inc 0 in a five-row table reads "1/5".
        lblMove.Text = (inc + 1).ToString & "/" & n
        ' First and Previous are off on the first row, and Next and Last are off on the final row.
        ' With a single row, inc 0 is neither above 0 nor below 0, so all four are disabled.
        cmdFirst.Enabled = inc > 0
        cmdPrevious.Enabled = inc > 0
        cmdNext.Enabled = inc < n - 1
        cmdLast.Enabled = inc < n - 1
    End Sub

    Private Sub cmdFirst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFirst.Click
        inc = 0
        ShowRecord()
    End Sub

    Private Sub cmdPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrevious.Click
        ' The guard keeps inc from going below zero even if this handler runs while inc is already
        ' 0.
        If inc > 0 Then inc = inc - 1
        ShowRecord()
    End Sub

    Private Sub cmdNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNext.Click
        If inc < dsMaster1_1.Tables(0).Rows.Count - 1 Then inc = inc + 1
        ShowRecord()
    End Sub

    Private Sub cmdLast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLast.Click
        ' An empty table gives inc -1, which Disp cannot read, so this relies on at least one
        ' loaded row.
        inc = dsMaster1_1.Tables(0).Rows.Count - 1
        ShowRecord()
    End Sub

    ''' <summary>Edit unlocks the fields and becomes Save; Save writes them back and locks them again.</summary>
    Private Sub cmdEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEdit.Click
        ' The button caption doubles as the mode flag. If the "Edit" text changed, every click
        ' would take the Save branch.
        If cmdEdit.Text = "Edit" Then
            StaffFieldsEnabled(Me, True)
            cmdEdit.Text = "Save"
        Else
            ' Disable and the caption reset run whether or not StaffUpdate reports success, so the
            ' fields are locked again even after a failed save.
            If StaffUpdate(Me) Then MsgBox("Successfully Updated.")
            Disable()
            cmdEdit.Text = "Edit"
        End If
    End Sub

    Private Sub txtSSA_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSSA.LostFocus
        ShiftTimeCheck(txtSSA)
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        ' Nothing is deleted unless the user picks Yes. After a reported success, PerformClick
        ' runs cmdView's Click handler as if it were pressed, but only while that button is
        ' enabled and visible.
        If MsgBox("Delete the employee " & txtEC.Text & "?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            If StaffDelete(txtEID.Text) Then
                MsgBox("Successfully Deleted.")
                cmdView.PerformClick()
            End If
        End If
    End Sub

    Private Sub StaffDetailsEdit_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Call formback(Me, e)
    End Sub

    Private Sub DobA_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DobA.ValueChanged
        ' Each picker handler writes its value into the matching text box as day, abbreviated
        ' month and four-digit year joined by hyphens, with the month name taken from the current
        ' culture. Changing the text box does not move the picker, so the two can disagree.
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
