Imports System.Data.SqlClient

Partial Public Class Vital

    ' The programme and class digit boxes (programs.vb fills them) and the candidate and payment
    ' fields the save (Vital.Save.vb) reads: declared here, as the screen's designer holds only part
    ' of its controls.
    Friend WithEvents p1 As System.Windows.Forms.TextBox
    Friend WithEvents p2 As System.Windows.Forms.TextBox
    Friend WithEvents p3 As System.Windows.Forms.TextBox
    Friend WithEvents p4 As System.Windows.Forms.TextBox
    Friend WithEvents c1 As System.Windows.Forms.TextBox
    Friend WithEvents c2 As System.Windows.Forms.TextBox
    Friend WithEvents cname As System.Windows.Forms.TextBox
    Friend WithEvents fname As System.Windows.Forms.TextBox
    Friend WithEvents s As System.Windows.Forms.TextBox
    Friend WithEvents email As System.Windows.Forms.TextBox
    Friend WithEvents pmob As System.Windows.Forms.TextBox
    Friend WithEvents add1 As System.Windows.Forms.TextBox
    Friend WithEvents add2 As System.Windows.Forms.TextBox
    Friend WithEvents ccity As System.Windows.Forms.TextBox
    Friend WithEvents state As System.Windows.Forms.ComboBox
    Friend WithEvents cmode As System.Windows.Forms.ComboBox
    Friend WithEvents cbank As System.Windows.Forms.ComboBox
    Friend WithEvents tform As System.Windows.Forms.TextBox
    Friend WithEvents i3 As System.Windows.Forms.TextBox
    Friend WithEvents i4 As System.Windows.Forms.TextBox

    ' What club joins from the digit boxes and check works out, for saver.
    Public sc, cl, cmob, spin, cpin, acname, insno, reason As String
    Public schid As Integer
    Public insdt As Date
    Public saved As Boolean

    ''' <summary>Locks the entry while a registration is saved.</summary>
    Private Sub disable()
        lockentry(Me, False)
    End Sub

    ''' <summary>Unlocks the entry again after a refused or failed save.</summary>
    Private Sub enable()
        lockentry(Me, True)
    End Sub

    ''' <summary>
    ''' The entry's boxes, inside whatever panel holds them; the buttons that follow a save (PRINT
    ''' again, SHOW, REFRESH, Close) stay usable.
    ''' </summary>
    Private Sub lockentry(ByVal within As Control, ByVal state As Boolean)
        For Each c As Control In within.Controls
            If c.HasChildren Then
                lockentry(c, state)
            ElseIf c IsNot Button1 AndAlso c IsNot Button2 AndAlso c IsNot Button3 AndAlso c IsNot Button21 Then
                c.Enabled = state
            End If
        Next
    End Sub

    ''' <summary>
    ''' Joins the digit boxes: programme (p1-p4), class (c1-c2), study centre (s1-s2), school PIN
    ''' (sp1-sp6), the instrument's number (n1-n6) and date (i1-i8, ddMMyyyy); the school is the one
    ''' schooladd or the zone boxes name. A missing programme or candidate name sets ecode.
    ''' </summary>
    Private Sub club()
        pc = p1.Text & p2.Text & p3.Text & p4.Text
        cl = c1.Text & c2.Text
        sc = s1.Text & s2.Text
        spin = sp1.Text & sp2.Text & sp3.Text & sp4.Text & sp5.Text & sp6.Text
        cmob = ""
        cpin = ""
        schid = Val(szonecode.Text)
        insno = n1.Text & n2.Text & n3.Text & n4.Text & n5.Text & n6.Text
        Dim idate As String = i1.Text & i2.Text & i3.Text & i4.Text & i5.Text & i6.Text & i7.Text & i8.Text
        If idate.Length = 8 AndAlso Not Date.TryParseExact(idate, "ddMMyyyy", System.Globalization.CultureInfo.CurrentCulture, System.Globalization.DateTimeStyles.None, insdt) Then
            MsgBox("Please input a valid Instrument Date")
            ecode = True
        End If
        acname = ""
        reason = ""
        If Trim(pc).Length <> 4 Or Trim(cname.Text) = "" Then
            MsgBox("Please fill in the Program code and the Candidate name.")
            ecode = True
        End If
    End Sub

    ''' <summary>
    ''' Takes the schedule's test fee and caution deposit and the next number of its sequence
    ''' (programme, "04" for a printed ticket or "01", test centre, test date ddMMyy, four digits, as
    ''' reguniv's regnoc numbers them), then saves the registration. No schedule, or a failed save, sets ecode.
    ''' </summary>
    Private Sub check()
        Dim t As New DataTable
        Using cn As New SqlConnection(CN3)
            Dim cmd As New SqlCommand("select sequence, testfee, cautiondep from schedules where programcode=@pc and testcentrecode=@tc and testdate=@td", cn)
            cmd.Parameters.AddWithValue("@pc", pc)
            cmd.Parameters.AddWithValue("@tc", tc)
            cmd.Parameters.AddWithValue("@td", tdate.ToString("yyyy-MM-dd"))
            cn.Open()
            Dim tr As SqlTransaction = cn.BeginTransaction()
            cmd.Transaction = tr
            t.Load(cmd.ExecuteReader())
            If t.Rows.Count = 0 Then
                tr.Rollback()
                MsgBox("Schedule is not available for this Program, Test centre and Test date.")
                ecode = True
                Exit Sub
            End If
            Dim sq As Integer = Val(t.Rows(0)(0).ToString) + 1
            tf = t.Rows(0)(1)
            cd = t.Rows(0)(2)
            regno = Trim(pc) & If(button = 1, "04", "01") & Trim(tc) & tdate.ToString("ddMMyy") & Format(sq, "0000")
            cmd.CommandText = "update schedules set sequence=@seq where programcode=@pc and testcentrecode=@tc and testdate=@td"
            cmd.Parameters.AddWithValue("@seq", sq)
            cmd.ExecuteNonQuery()
            tr.Commit()
        End Using
        saved = True
        saver()
        If Not saved Then ecode = True
    End Sub
    ''' <summary>
    ''' Registers the entry of the older application form (regform's Print) through this screen's
    ''' numbering and save: its boxes and fields of the same names are handed in first, then check
    ''' runs. The caller reads regno and ecode back.
    ''' </summary>
    Friend Shared Function register(ByVal entry As Form) As Vital
        Dim v As New Vital
        Const all = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic
        Dim boxes As New Stack(Of Control)(entry.Controls.Cast(Of Control))
        While boxes.Count > 0
            Dim c = boxes.Pop()
            For Each inner As Control In c.Controls
                boxes.Push(inner)
            Next
            Dim p = GetType(Vital).GetProperty(c.Name, all)
            If (TypeOf c Is TextBox Or TypeOf c Is ComboBox) AndAlso p IsNot Nothing AndAlso TypeOf p.GetValue(v, Nothing) Is Control Then CType(p.GetValue(v, Nothing), Control).Text = c.Text
        End While
        For Each f In entry.GetType().GetFields(all)
            Dim vf = GetType(Vital).GetField(f.Name, all)
            Dim plain = f.FieldType.IsValueType OrElse f.FieldType Is GetType(String) OrElse f.FieldType Is GetType(Object)
            If vf IsNot Nothing AndAlso plain AndAlso vf.FieldType.IsAssignableFrom(f.FieldType) Then vf.SetValue(v, f.GetValue(entry))
        Next
        v.ecode = False
        v.check()
        Return v
    End Function
    ''' <summary>A filled digit box hands the focus on to the next box of its number.</summary>
    Private Sub digit_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles i1.TextChanged, i2.TextChanged, i5.TextChanged, i6.TextChanged, i7.TextChanged, i8.TextChanged, n1.TextChanged, n2.TextChanged, n3.TextChanged, n4.TextChanged, n5.TextChanged, n6.TextChanged, sp1.TextChanged, sp2.TextChanged, sp3.TextChanged, sp4.TextChanged, sp5.TextChanged, sp6.TextChanged
        NextDigit(sender)
    End Sub

    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click
        Me.Close()
    End Sub

    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal ev As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        printhallticket1("Normal", regno, sender, ev)
    End Sub
End Class
