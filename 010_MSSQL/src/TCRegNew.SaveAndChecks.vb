' The Save of "Registration - Test Centre" and the boxes whose leaving the screen checks: written
' from the screen's controls and its siblings of the same boxes (regform's save through the offline
' entry's, Vital; regform's and eAppsN's placeholders and mode).
Partial Public Class TCRegNew

    ''' <summary>
    ''' Save: joins the boxes (club), then numbers and saves the registration through the offline
    ''' entry's save (Vital: the schedule's sequence, programme+"04"+test centre+ddMMyy+4 digits, the
    ''' insert, the SID), writes the entry's other fields into that row (SaveDetails), shows the
    ''' number in the r boxes and unlocks Print. A saved entry is not saved again (REFRESH reloads
    ''' it by its number).
    ''' </summary>
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        If Trim(regno) <> "" Then Exit Sub
        If Trim(famount.Text) = "" Then
            MsgBox("Please fill in the amount collected.")
            Exit Sub
        End If
        button = 1
        ecode = False
        club()
        If ecode = True Then
            ecode = False
            Exit Sub
        End If
        regno = RegisterEntry(Me, dob)
        If regno = "" Then Exit Sub
        SaveDetails(Me, regno)
        Button2.Enabled = True
    End Sub

    ''' <summary>The digit boxes joined (regentry's ClubEntry); a refusal sets ecode.</summary>
    Private Sub club()
        If Not ClubEntry(Me) Then ecode = True
    End Sub

    ''' <summary>The programme's last digit left: its eligible class goes into c1, c2.</summary>
    Private Sub p4_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles p4.LostFocus
        pc = Joined(Me, "p", 4)
        Dim pclass As String = ProgramClass(pc)
        If pclass.Length >= 2 Then
            c1.Text = pclass.Substring(0, 1)
            c2.Text = pclass.Substring(1, 1)
        End If
    End Sub

    Private Sub sp6_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles sp6.LostFocus
        spin = Joined(Me, "sp", 6)
    End Sub

    Private Sub cmode_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmode.LostFocus
        ModeLeft(cmode)
    End Sub

    Private Sub email_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles email.LostFocus
        MailLeft(email)
    End Sub

    ''' <summary>
    ''' Form number left: "Form #" is the placeholder and counts as empty; the focus stays until a
    ''' form number is entered (regform's rule).
    ''' </summary>
    Private Sub tform_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tform.LostFocus
        If Trim(tform.Text) <> "" And Trim(tform.Text) <> "Form #" Then
            prno.Focus()
        Else
            tform.Text = "Form #"
            tform.Focus()
        End If
    End Sub

    ''' <summary>Enrollment number left: blank gets its placeholder back; a number locks the other two keys.</summary>
    Private Sub peno_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles peno.LostFocus
        If Trim(peno.Text) = "" Or Trim(peno.Text) = "Enrollment #" Then
            peno.Text = "Enrollment #"
            peno.ForeColor = Color.Gray
            peno.Enabled = True
            pmob.Enabled = True
            prno.Enabled = True
        Else
            prno.Enabled = False
            pmob.Enabled = False
        End If
        cname.Focus()
    End Sub

    ''' <summary>
    ''' Previous registration left: blank gets its placeholder back; a value locks the other two keys
    ''' (a 19-digit registration number is saved as the previous one).
    ''' </summary>
    Private Sub pmob_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles pmob.LostFocus
        If Trim(pmob.Text) = "" Or pmob.Text = "regno/mobile/email" Then
            pmob.Text = "regno/mobile/email"
            pmob.ForeColor = Color.Gray
            peno.Enabled = True
            prno.Enabled = True
            pmob.Enabled = True
        Else
            peno.Enabled = False
            prno.Enabled = False
        End If
        cname.Focus()
    End Sub
End Class
