Partial Public Class RegEditN

    ''' <summary>Save: writes the edited fields of the registration (regno) through saver.</summary>
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        saver()
    End Sub

    ''' <summary>Unlocks the entry groups again (Refresh).</summary>
    Private Sub enable()
        For Each g As Control In New Control() {GroupBox1, GroupBox2, GroupBox3, GroupBox4, GroupBox5, GroupBox6, GroupBox7, GroupBox8, GroupBox9, GroupBox10}
            g.Enabled = True
        Next
    End Sub

    ''' <summary>
    ''' Loads the lists the screen picks from: states (the four address blocks), banks and boards.
    ''' </summary>
    Private Sub pload()
        For Each c As ComboBox In New ComboBox() {state, pstate, lstate, sstate}
            LoadTableServer("Select statename from states order by statename", "states", c)
        Next
        LoadTableServer("Select bankname from banks order by bankname", "banks", cbank)
        LoadTableServer("Select board from boards", "boards", cboard)
    End Sub

    ''' <summary>The registration number typed in prno is the one the screen edits, reprints and mails.</summary>
    Private Sub prno_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles prno.TextChanged
        regno = Trim(prno.Text)
    End Sub
    ''' <summary>A filled digit box hands the focus on to the next box of its number.</summary>
    Private Sub digit_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ap1.TextChanged, ap2.TextChanged, ap3.TextChanged, ap4.TextChanged, ap5.TextChanged, ap6.TextChanged, b1.TextChanged, b2.TextChanged, b3.TextChanged, b4.TextChanged, b5.TextChanged, b6.TextChanged, b7.TextChanged, b8.TextChanged, d1.TextChanged, d2.TextChanged, i1.TextChanged, i2.TextChanged, i3.TextChanged, i4.TextChanged, i5.TextChanged, i6.TextChanged, i7.TextChanged, i8.TextChanged, lp1.TextChanged, lp2.TextChanged, lp3.TextChanged, lp4.TextChanged, lp5.TextChanged, lp6.TextChanged, m1.TextChanged, m2.TextChanged, mob1.TextChanged, mob10.TextChanged, mob2.TextChanged, mob3.TextChanged, mob4.TextChanged, mob5.TextChanged, mob6.TextChanged, mob7.TextChanged, mob8.TextChanged, mob9.TextChanged, n1.TextChanged, n2.TextChanged, n3.TextChanged, n4.TextChanged, n5.TextChanged, n6.TextChanged, p1.TextChanged, p2.TextChanged, p3.TextChanged, p4.TextChanged, pp1.TextChanged, pp2.TextChanged, pp3.TextChanged, pp4.TextChanged, pp5.TextChanged, pp6.TextChanged, s1.TextChanged, s2.TextChanged, sp1.TextChanged, sp2.TextChanged, sp3.TextChanged, sp4.TextChanged, sp5.TextChanged, sp6.TextChanged, t1.TextChanged, t2.TextChanged, t3.TextChanged, y1.TextChanged, y2.TextChanged, y3.TextChanged, y4.TextChanged
        NextDigit(sender)
    End Sub
End Class
