Imports System.Drawing.Printing

' What reguniv's save chain (check, regnoc, saver) and its Refresh read and no file of the first
' commit holds: the values club joins from the digit boxes, enable, disable, pload, club, and the
' PRINT and EMail buttons that start the chain.
Partial Public Class reguniv

    Public sc, cmob, cpin As String
    Public schid As Integer
    Public saved As Boolean

    Private Sub disable()
        For Each c As Control In Controls
            c.Enabled = False
        Next
    End Sub

    Private Sub enable()
        For Each c As Control In Controls
            c.Enabled = True
        Next
    End Sub

    ''' <summary>Loads the lists the screen picks from: states and banks.</summary>
    Private Sub pload()
        For Each c As ComboBox In New ComboBox() {state, sstate}
            LoadTableServer("Select statename from states order by statename", "states", c)
        Next
        LoadTableServer("Select bankname from banks order by bankname", "banks", cbank)
    End Sub

    ''' <summary>
    ''' Joins the digit boxes: programme (p), class (c), study and test centre (s, t), test date
    ''' (d, m, y: ddMMyyyy), date of birth (b), school and mailing PIN (sp, ap), mobile (mob), the
    ''' instrument's number (n) and date (i); the school is the one the zone boxes name. A missing
    ''' programme, test centre, test date or candidate name sets ecode.
    ''' </summary>
    Private Sub club()
        Dim ci = System.Globalization.CultureInfo.InvariantCulture
        pc = p1.Text & p2.Text & p3.Text & p4.Text
        cl = c1.Text & c2.Text
        sc = s1.Text & s2.Text
        tc = t1.Text & t2.Text & t3.Text
        spin = sp1.Text & sp2.Text & sp3.Text & sp4.Text & sp5.Text & sp6.Text
        cpin = ap1.Text & ap2.Text & ap3.Text & ap4.Text & ap5.Text & ap6.Text
        cmob = mob1.Text & mob2.Text & mob3.Text & mob4.Text & mob5.Text & mob6.Text & mob7.Text & mob8.Text & mob9.Text & mob10.Text
        schid = Val(szonecode.Text)
        insno = n1.Text & n2.Text & n3.Text & n4.Text & n5.Text & n6.Text
        Date.TryParseExact(i1.Text & i2.Text & i3.Text & i4.Text & i5.Text & i6.Text & i7.Text & i8.Text, "ddMMyyyy", ci, Globalization.DateTimeStyles.None, insdt)
        Date.TryParseExact(b1.Text & b2.Text & b3.Text & b4.Text & b5.Text & b6.Text & b7.Text & b8.Text, "ddMMyyyy", ci, Globalization.DateTimeStyles.None, dob)
        Dim ok = Date.TryParseExact(d1.Text & d2.Text & m1.Text & m2.Text & y1.Text & y2.Text & y3.Text & y4.Text, "ddMMyyyy", ci, Globalization.DateTimeStyles.None, tdate)
        If Trim(pc).Length <> 4 Or Trim(tc).Length <> 3 Or Not ok Or Trim(cname.Text) = "" Then
            MsgBox("Please fill in the Program code, Test centre, Test date and the Candidate name.")
            ecode = True
        End If
    End Sub

    ''' <summary>
    ''' PRINT (button 1, a "04" number) and EMail (button 2, "01"): a new entry is joined, checked,
    ''' numbered and saved (check, regnoc, saver); a printed one gets its hall ticket.
    ''' </summary>
    Private Sub register(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click, Button2.Click
        button = If(sender Is Button1, 1, 2)
        If Trim(regno) = "" Then
            disable()
            ecode = False
            club()
            If ecode = False Then check()
            If ecode = True Or Trim(regno) = "" Then
                ecode = False
                regno = ""
                enable()
                Exit Sub
            End If
        End If
        If button = 1 Then
            Form1.PrintDialog1.Document = PrintDocument1
            If Form1.PrintDialog1.ShowDialog = DialogResult.OK Then PrintDocument1.Print()
        End If
    End Sub

    Private Sub reguniv_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        pload()
    End Sub
End Class
