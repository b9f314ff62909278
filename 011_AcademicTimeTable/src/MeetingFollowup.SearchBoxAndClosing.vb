' Handles the search box's focus events and the form's closing. Focusing the search box shows a
' hint listing searchable fields and resets the form to a search-only state; losing focus hides
' the hint; closing the form closes four connections.
Imports System.Data.OleDb
Imports Microsoft.Office.Interop


Partial Public Class MeetingFollowup
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every entry, edit and navigation button is disabled, leaving only Search enabled, so nothing
    ''' else can run until other code enables them again.
    ''' </summary>
    Private Sub TextBox1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSearch.GotFocus
        lblNote.Visible = True
        lblNote.Text = "Search Word can likely be any one of the following:" & vbNewLine _
                      & "1.Student Name" & vbNewLine & "2.Class" _
                      & vbNewLine & "3.SchoolName" & vbNewLine _
                      & "4.School Address" & vbNewLine & "5.Father Name" _
                      & vbNewLine & "6.City" & vbNewLine & "7.PIN" _
                      & vbNewLine & "8.State" & vbNewLine & "9.Mobile No" _
                      & vbNewLine & "10.Contact No" & vbNewLine & "11.EMail" _
                      & vbNewLine & "12.Meeting Time" & vbNewLine & "13.Meeting Type" _
                      & vbNewLine & "14.Reference No"
        GB2.Visible = False
        GB3.Visible = False
        cmdSearch.Enabled = True
        cmdSubmit.Enabled = False
        cmdEdit.Enabled = False
        cmdConfirm.Enabled = False
        cmdEditSched.Enabled = False
        cmdReply.Enabled = False
        cmdFirst.Enabled = False
        cmdNext.Enabled = False
        cmdPrevious.Enabled = False
        cmdLast.Enabled = False
        ' Both counters restart at zero, and the integer is converted to the text "0".
        lblCnt.Text = 0
        txtMoveCnt.Text = 0
        Clear()
        Disab()
        ' The three combo boxes are blanked here, after Clear and Disab.
        cmbMD.Text = ""
        cmbMT.Text = ""
        cmbType.Text = ""
    End Sub
    Private Sub TextBox1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSearch.LostFocus
        lblNote.Visible = False
    End Sub
    Private Sub MeetingFollowup_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Each shared connection is closed when the form closes.
        cn.Close()
        cnn3.Close()
        cnn4.Close()
        con.Close()
    End Sub


End Class
