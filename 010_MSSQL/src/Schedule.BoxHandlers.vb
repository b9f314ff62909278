' Handles events for the Schedule form's input boxes. When the checked list loses focus, it looks
' up the chosen test centre's code, turns the chosen test date into yyyy-MM-dd, and reads the
' control-sheet rows for that date and centre to fill the room, session and OMR boxes. The session
' box only accepts 1 or 2, and Label15 is shown only while an OMR box has focus.
Imports System.Web.Mail
Imports System.Net.Mail
Imports MySql.Data.MySqlClient
Partial Public Class Schedule
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label15 As System.Windows.Forms.Label

    ''' <summary>
    ''' Doubles each single quote so a value can sit inside a quoted SQL literal, e.g. St. John's
    ''' becomes St. John''s.
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function
    Private Sub CheckedListBox1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckedListBox1.LostFocus
        tccode = QuickMod.AssignTableServer("select testcentrecode from testcentres where testcentrename='" + SqlText(cmbtest.Text) + "'", "testcentres")
        ' An empty result or any casing of "no" counts as a failed lookup, and the rest of the
        ' refresh is skipped.
        If tccode = "" Or UCase(tccode) = "NO" Then
            MsgBox("Error in getting Test Centre code")
            Exit Sub
        End If
        ' Throws if the date text cannot be parsed. The invariant culture prints the "/" as
        ' "/", whatever the machine's date separator.
        td = Convert.ToDateTime(cmbtdate.Text).ToString("yyyy/MM/dd", System.Globalization.CultureInfo.InvariantCulture)
        ' The slashes become dashes: yyyy-MM-dd.
        td = Replace(td, "/", "-")
        Call fill()
        ' The date is compared as the yyyy-MM-dd text built above, and rows come back in sno
        ' order.
        mastersql("select * from cntlsheet where testdate='" & td & "' and testcentre ='" & SqlText(cmbtest.Text) & "' order by sno", "cntlsheet")
        ' With no rows, the three boxes keep whatever they already held. Otherwise the room count
        ' is the row count, and sessions and OMR come from the first row only.
        If dsMaster.Tables(0).Rows.Count > 0 Then
            availroom.Text = dsMaster.Tables(0).Rows.Count
            sessions.Text = dsMaster.Tables(0).Rows(0).Item("session").ToString
            omrs.Text = dsMaster.Tables(0).Rows(0).Item("omr").ToString
        End If
    End Sub
    Private Sub CheckedListBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckedListBox1.SelectedIndexChanged
    End Sub
    Private Sub sessions_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles sessions.LostFocus
        ' Val gives 0 for empty or non-numeric text, so that is rejected too. A value like 1.5
        ' passes, since only the range is checked.
        If Val(Trim(sessions.Text)) < 1 Or Val(Trim(sessions.Text)) > 2 Then
            MsgBox("Number of Sessions should be 1 or 2.")
            Exit Sub
        End If
    End Sub
    Private Sub sessions_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles sessions.TextChanged
    End Sub
    Private Sub dg2_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg2.CellValueChanged
    End Sub
    Private Sub Schedule_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        formback(Me, e)
    End Sub
    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click
        Me.Close()
    End Sub
    Private Sub Label6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label6.Click
    End Sub
    Private Sub Label15_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label15.Click
    End Sub
    Private Sub omrs_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles omrs.GotFocus
        ' Label15 is visible only while omrs or omrs1 has focus.
        Label15.Visible = True
    End Sub
    Private Sub omrs_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles omrs.LostFocus
        Label15.Visible = False
    End Sub
    Private Sub omrs_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles omrs.TextChanged
    End Sub
    Private Sub omrs1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles omrs1.GotFocus
        Label15.Visible = True
    End Sub
    Private Sub omrs1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles omrs1.LostFocus
        Label15.Visible = False
    End Sub
    Private Sub omrs1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles omrs1.TextChanged
    End Sub
End Class
