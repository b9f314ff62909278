' Manages the lookup boxes prno, peno and pmob, and delegates page printing. Each box shows gray
' placeholder text when empty. Leaving a box with a real value disables the other boxes, so the
' lookup rests on that one key.
Imports Microsoft.Office.Interop
Imports System.Data.OleDb
Imports System.IO.Path
Imports MySql.Data.MySqlClient
Imports System.Security.Cryptography
Imports System.Net.Mail
Imports System.Drawing.Printing

Partial Public Class eAppsN
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each page event passes the current regno and the event args to printhallticket1 with the tag
    ''' "eApps". What is drawn is decided there.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal ev As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        printhallticket1("eApps", regno, sender, ev)
    End Sub

    Private Sub prno_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles prno.LostFocus
        ' Blank text and the placeholder itself both count as empty. Either way, the gray "SID #"
        ' is restored, all three boxes are re-enabled, and focus moves to pmob.
        If Trim(prno.Text) = "" Or Trim(prno.Text) = "SID #" Then
            prno.Text = "SID #"
            prno.ForeColor = Color.Gray
            peno.Enabled = True
            pmob.Enabled = True
            prno.Enabled = True
            pmob.Focus()
        Else
            peno.Enabled = False
            pmob.Enabled = False
            cname.Focus()
        End If
    End Sub

    Private Sub prno_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles prno.TextChanged

    End Sub

    Private Sub peno_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles peno.LostFocus
        ' Empty is judged the same way as for prno, but focus goes to cname in both branches.
        If Trim(peno.Text) = "" Or Trim(peno.Text) = "Enrollment #" Then
            peno.Text = "Enrollment #"
            peno.ForeColor = Color.Gray
            peno.Enabled = True
            pmob.Enabled = True
            prno.Enabled = True
            cname.Focus()
        Else
            ' A real enrollment number locks out prno and pmob, mirroring prno_LostFocus.
            prno.Enabled = False
            pmob.Enabled = False
            cname.Focus()
        End If
    End Sub

    Private Sub peno_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles peno.TextChanged

    End Sub
End Class
