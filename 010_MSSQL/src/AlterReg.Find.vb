Imports System.Data.SqlClient

Partial Public Class AlterReg

    Friend WithEvents prno As System.Windows.Forms.TextBox
    Friend WithEvents pmob As System.Windows.Forms.TextBox
    Dim da1, da2 As SqlDataAdapter
    Dim dt1, dt2 As DataTable

    ''' <summary>
    ''' Find: a SID typed in prno is looked up with fn_sid; otherwise the number in pmob, a
    ''' 19-character registration number (fn_reg) or an enrolment number (fn_eno).
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If Trim(prno.Text) <> "" And prno.Text <> "SID #" Then
            sidfind1(Trim(prno.Text))
        ElseIf Trim(pmob.Text).Length = 19 Then
            rnofind1(Trim(pmob.Text))
        ElseIf Trim(pmob.Text) <> "" And pmob.Text <> "regno/mobile/email" Then
            enofind1(Trim(pmob.Text))
        End If
    End Sub
End Class
