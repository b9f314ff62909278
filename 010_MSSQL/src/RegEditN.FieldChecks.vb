' The boxes of Edit Registration whose leaving the screen checks, as on its twin TCRegNew (the same
' boxes): the programme's class, the school PIN and the payment mode that saver writes, the e-mail.
Partial Public Class RegEditN

    ''' <summary>The programme's last digit left: pc for saver, and its eligible class into c1, c2.</summary>
    Private Sub p4_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles p4.LostFocus
        pc = Joined(Me, "p", 4)
        Dim pclass As String = ProgramClass(pc)
        If pclass.Length >= 2 Then
            c1.Text = pclass.Substring(0, 1)
            c2.Text = pclass.Substring(1, 1)
            cl = pclass
        End If
    End Sub

    ''' <summary>The school PIN's last digit left: spin for saver.</summary>
    Private Sub sp6_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles sp6.LostFocus
        spin = Joined(Me, "sp", 6)
    End Sub

    Private Sub cmode_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmode.LostFocus
        ModeLeft(cmode)
    End Sub

    Private Sub email_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles email.LostFocus
        MailLeft(email)
    End Sub
End Class
