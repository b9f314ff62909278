Partial Public Class Quick

    ''' <summary>The screen's background, as the other screens paint theirs.</summary>
    Private Sub Quick_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        formback(Me, e)
    End Sub

    ''' <summary>
    ''' Personal Details: the birth day, month and year lists, loaded while the day is still empty,
    ''' as the Registration Wizard (regedit) loads the same boxes.
    ''' </summary>
    Private Sub TabPage2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPage2.Enter
        If cmbDt.Text = "" Then
            LoadTableServer("Select dobdate from dobdates", "dobdates", cmbDt)
            LoadTableServer("Select dobyear from dobyears", "dobyears", CmbYr)
            LoadTableServer("Select monthname from dobmonths", "dobmonths", CmbMnth)
        End If
    End Sub

    ''' <summary>
    ''' The year, the last of the three lists, completes the date of birth (QuickMod.dob) that the
    ''' name's matching search (sname's LostFocus) compares; nothing else sets it.
    ''' </summary>
    Private Sub CmbYr_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbYr.SelectedIndexChanged
        Dim d As Date
        If Date.TryParse(cmbDt.Text & " " & CmbMnth.Text & " " & CmbYr.Text, Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, d) Then dob = d
    End Sub
End Class
