Imports System.Drawing.Printing

' The members of regform that its Print (regform.Print.vb) calls and its code lacked:
' club, check, enable, disable; and the handlers of its buttons and boxes that nothing joined.
Partial Public Class regform

    ''' <summary>Locks the entry while a registration is saved.</summary>
    Private Sub disable()
        For Each c As Control In Controls
            If c IsNot Panel10 Then c.Enabled = False
        Next
    End Sub

    ''' <summary>Unlocks the entry again after a refused or failed save.</summary>
    Private Sub enable()
        For Each c As Control In Controls
            c.Enabled = True
        Next
    End Sub

    ''' <summary>The digit boxes joined (regentry's ClubEntry); a refusal sets ecode.</summary>
    Private Sub club()
        If Not ClubEntry(Me) Then ecode = True
    End Sub

    ''' <summary>
    ''' Numbers and saves the registration through the offline entry's save (Vital: the schedule's
    ''' sequence, the insert into registration, the SID), shows the number in the r boxes and keeps
    ''' what the SMS of printview tells (regno1, type1, wc1). A refused save sets ecode.
    ''' </summary>
    Private Sub check()
        regno = RegisterEntry(Me, dob)
        If regno = "" Then
            ecode = True
        Else
            regno1 = regno
            type1 = pc
            wc1 = webcode(regno)
        End If
    End Sub

    ''' <summary>PRINT, SMS &amp; EMail: saves as Print does, then shows the ticket in printview, whose
    ''' Print prints this form's ticket (offline cleared) and sends the SMS (button 1).</summary>
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click
        If famount.Text = "" Then
            MsgBox("Please fill in the amount collected.")
            Exit Sub
        End If
        button = 1
        If Trim(regno) = "" Then
            disable()
            ecode = False
            club()
            If ecode = False Then check()
            If ecode = True Then
                ecode = False
                enable()
                Exit Sub
            End If
        End If
        offline = False
        printview.PrintPreviewControl1.Document = PrintDocument1
        printview.Show()
    End Sub

    ''' <summary>The pickers hand their pick to this form (offline set by offreg's own help buttons is cleared).</summary>
    Private Sub Button5_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button5.Click
        offline = False
        programs.Show()
    End Sub

    Private Sub Button6_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button6.Click
        offline = False
        testcents.Show()
    End Sub

    Private Sub Button7_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button7.Click
        offline = False
        studycentres.Show()
    End Sub

    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal ev As PrintPageEventArgs) Handles PrintDocument1.PrintPage
        printhallticket1("Normal", regno, sender, ev)
    End Sub

    ''' <summary>A filled digit box hands the focus on to the next box of its number.</summary>
    Private Sub digit_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ap1.TextChanged, ap2.TextChanged, ap3.TextChanged, ap4.TextChanged, ap5.TextChanged, ap6.TextChanged, d1.TextChanged, d2.TextChanged, m1.TextChanged, m2.TextChanged, mob1.TextChanged, mob2.TextChanged, mob3.TextChanged, mob4.TextChanged, mob5.TextChanged, mob6.TextChanged, mob7.TextChanged, mob8.TextChanged, mob9.TextChanged, mob10.TextChanged, p1.TextChanged, p2.TextChanged, p3.TextChanged, p4.TextChanged, pp1.TextChanged, pp2.TextChanged, pp3.TextChanged, pp4.TextChanged, pp5.TextChanged, pp6.TextChanged, t1.TextChanged, t2.TextChanged, t3.TextChanged
        NextDigit(sender)
    End Sub
End Class
