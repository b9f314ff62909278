Partial Public Class eAppsN

    ''' <summary>A filled digit box hands the focus on to the next box of its number.</summary>
    Private Sub digit_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ap1.TextChanged, ap2.TextChanged, ap3.TextChanged, ap4.TextChanged, ap5.TextChanged, ap6.TextChanged, d1.TextChanged, d2.TextChanged, i1.TextChanged, i2.TextChanged, i3.TextChanged, i4.TextChanged, i5.TextChanged, i6.TextChanged, i7.TextChanged, i8.TextChanged, mob1.TextChanged, mob10.TextChanged, mob2.TextChanged, mob3.TextChanged, mob4.TextChanged, mob5.TextChanged, mob6.TextChanged, mob7.TextChanged, mob8.TextChanged, mob9.TextChanged, n1.TextChanged, n2.TextChanged, n3.TextChanged, n4.TextChanged, n5.TextChanged, n6.TextChanged, pp1.TextChanged, pp2.TextChanged, pp3.TextChanged, pp4.TextChanged, pp5.TextChanged, pp6.TextChanged, y1.TextChanged, y2.TextChanged, y3.TextChanged, y4.TextChanged
        ' NextDigit trims the trailing digits off the sender's name and adds one to them, so mob9
        ' moves the focus to mob10. An empty box, a box not yet on a form, or a next name that no
        ' control on the form has leaves the focus where it is.
        NextDigit(sender)
    End Sub
End Class
