Partial Public Class TCRegNew

    ''' <summary>A filled digit box hands the focus on to the next box of its number.</summary>
    Private Sub digit_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ap1.TextChanged, ap2.TextChanged, ap3.TextChanged, ap4.TextChanged, ap5.TextChanged, ap6.TextChanged, b1.TextChanged, b2.TextChanged, b3.TextChanged, b4.TextChanged, b5.TextChanged, b6.TextChanged, b7.TextChanged, b8.TextChanged, d1.TextChanged, d2.TextChanged, i1.TextChanged, i2.TextChanged, i3.TextChanged, i4.TextChanged, i5.TextChanged, i6.TextChanged, i7.TextChanged, i8.TextChanged, lp1.TextChanged, lp2.TextChanged, lp3.TextChanged, lp4.TextChanged, lp5.TextChanged, lp6.TextChanged, m1.TextChanged, m2.TextChanged, mob1.TextChanged, mob10.TextChanged, mob2.TextChanged, mob3.TextChanged, mob4.TextChanged, mob5.TextChanged, mob6.TextChanged, mob7.TextChanged, mob8.TextChanged, mob9.TextChanged, n1.TextChanged, n2.TextChanged, n3.TextChanged, n4.TextChanged, n5.TextChanged, n6.TextChanged, p1.TextChanged, p2.TextChanged, p3.TextChanged, p4.TextChanged, pp1.TextChanged, pp2.TextChanged, pp3.TextChanged, pp4.TextChanged, pp5.TextChanged, pp6.TextChanged, s1.TextChanged, s2.TextChanged, sp1.TextChanged, sp2.TextChanged, sp3.TextChanged, sp4.TextChanged, sp5.TextChanged, sp6.TextChanged, t1.TextChanged, t2.TextChanged, t3.TextChanged, y1.TextChanged, y2.TextChanged, y3.TextChanged, y4.TextChanged
        ' Every box in the Handles list shares this one handler, so the hand-on rule lives in
        ' NextDigit alone. A digit box added to the form moves the focus on only once it is added
        ' to that list too.
        NextDigit(sender)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    ''' <summary>Print: the hall ticket of the registration, on the printer chosen in Form1's dialog.</summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' The document is attached before the dialog opens, so the printer picked there is kept in
        ' PrintDocument1's PrinterSettings and is the one the Print call below uses.
        Form1.PrintDialog1.Document = PrintDocument1
        If Form1.PrintDialog1.ShowDialog = DialogResult.OK Then
            ' Print raises PrintDocument1_PrintPage below. When the dialog is cancelled, nothing
            ' is printed.
            PrintDocument1.Print()
        End If
    End Sub

    ''' <summary>REFRESH: clears the entry and loads the registration of the number boxes again.</summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Clearing comes first, so the load below starts from emptied boxes. The click's own
        ' sender and e are passed on to the load handler.
        ClearAll(Me)
        TCRegNew_Load(sender, e)
    End Sub

    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal ev As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' regno is the number Button11_Click keeps after a save, which is also when Print is
        ' enabled. HasMorePages stays at its default of False, so each Print gives exactly one
        ' page.
        printhallticket1("Normal", regno, sender, ev)
    End Sub
End Class
