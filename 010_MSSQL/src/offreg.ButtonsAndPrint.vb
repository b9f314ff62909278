Imports System.Data.SqlClient

' The handlers of offreg's buttons and boxes that nothing joined, and the club and check its PRINT
' runs: written after regform's (the same form's controls), the save through the offline entry's
' (Vital.register).
Partial Public Class offreg

    ''' <summary>Calendar: the picked day fills the test date boxes.</summary>
    Private Sub Button4_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button4.Click
        PickDate(Me, d1, d2, m1, m2, y1, y2, y3, y4)
    End Sub

    ''' <summary>The pickers hand their pick to offreg while offline is set.</summary>
    Private Sub Button5_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button5.Click
        offline = True
        programs.Show()
    End Sub

    Private Sub Button6_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button6.Click
        offline = True
        testcents.Show()
    End Sub

    Private Sub Button7_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button7.Click
        offline = True
        studycentres.Show()
    End Sub

    Private Sub Button10_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button10.Click
        regs.Show()
    End Sub

    ''' <summary>
    ''' The three "already known" boxes (enrollment, registration number, mobile) show a grey
    ''' placeholder; typing in one locks the other two until it is left empty again.
    ''' </summary>
    Private Sub Placeholder_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles peno.GotFocus, prno.GotFocus, pmob.GotFocus
        Dim box = CType(sender, TextBox)
        If box.Text = Hint(box) Then
            box.Text = ""
            box.ForeColor = Color.Black
        End If
    End Sub

    Private Sub Placeholder_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles peno.TextChanged, prno.TextChanged, pmob.TextChanged
        Dim box = CType(sender, TextBox)
        If box.Text <> Hint(box) Then box.ForeColor = Color.Black
    End Sub

    Private Sub Placeholder_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles peno.LostFocus, prno.LostFocus, pmob.LostFocus
        Dim box = CType(sender, TextBox)
        Dim others = New TextBox() {peno, prno, pmob}.Where(Function(b) b IsNot box)
        If Trim(box.Text) = "" Or Trim(box.Text) = Hint(box) Then
            box.Text = Hint(box)
            box.ForeColor = Color.Gray
            For Each b In others
                b.Enabled = True
            Next
            Exit Sub
        End If
        If box Is prno And Not (IsNumeric(Trim(prno.Text)) And Trim(prno.Text).Length = 19) Then
            MsgBox("Enter the 19 digit registration number.")
            prno.Focus()
            Exit Sub
        End If
        If box Is pmob And Not (IsNumeric(Trim(pmob.Text)) And Trim(pmob.Text).Length >= 10) Then
            MsgBox("Enter the 10 digit mobile number (or its last 10 digits).")
            pmob.Focus()
            Exit Sub
        End If
        For Each b In others
            b.Enabled = False
        Next
        cname.Focus()
    End Sub

    Private Function Hint(ByVal box As TextBox) As String
        If box Is peno Then Return "Enrollment #"
        If box Is prno Then Return "19 Digit Registration #"
        Return "10 Digit / Last 10 Digits"
    End Function

    ''' <summary>The last box of the test date: the eight boxes must make a date (ddMMyyyy).</summary>
    Private Sub y4_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles y4.LostFocus
        If Not TestDateOk(d1, d2, m1, m2, y1, y2, y3, y4) Then
            MsgBox("Please enter a valid Test date (DDMMYYYY).")
            d1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' PRINT: numbers and saves the registration (club, check), reads it back into the offline
    ''' copy its hall ticket prints from, and prints it on the printer chosen in Form1's dialog.
    ''' </summary>
    Private Sub Button12_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button12.Click
        If famount.Text = "" Then
            MsgBox("Please fill in the amount collected.")
            Exit Sub
        End If
        button = 12
        If Trim(regno) = "" Then
            ecode = False
            club()
            If ecode = False Then check()
            If ecode = True Then
                ecode = False
                Exit Sub
            End If
        End If
        Dim da As New SqlDataAdapter("select * from registration where regno=@regno", New SqlConnection(CN3))
        da.SelectCommand.Parameters.AddWithValue("@regno", regno)
        offdsMaster1.Clear()
        offdsMaster1.Reset()
        da.Fill(offdsMaster1, "Check")
        If offdsMaster1.Tables(0).Rows.Count <> 1 Then
            MsgBox("Registration details not saved. Please contact Ixretor Team")
            Exit Sub
        End If
        Form1.PrintDialog1.Document = PrintDocument1
        If Form1.PrintDialog1.ShowDialog = DialogResult.OK Then
            PrintDocument1.Print()
        End If
    End Sub

    ''' <summary>
    ''' The page PRINT prints: the hall ticket of the registration, as regform's.
    ''' (offreg.PageDrawing.vb's own drawing, joined to nothing, reads the schedule's names, plan and
    ''' type that no code here sets.)
    ''' </summary>
    Private Sub PrintDocument1_PrintTicket(ByVal sender As Object, ByVal ev As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        printhallticket1("Normal", regno, sender, ev)
    End Sub

    ''' <summary>The digit boxes joined (regentry's ClubEntry); a refusal sets ecode.</summary>
    Private Sub club()
        If Not ClubEntry(Me) Then ecode = True
    End Sub

    ''' <summary>Numbers and saves through the offline entry (Vital.register) and shows the number in the r boxes.</summary>
    Private Sub check()
        regno = RegisterEntry(Me, dob)
        If regno = "" Then ecode = True
    End Sub
End Class
