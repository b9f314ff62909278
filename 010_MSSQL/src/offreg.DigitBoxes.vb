Partial Public Class offreg

    ''' <summary>A filled digit box hands the focus on to the next box of its number.</summary>
    Private Sub digit_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles c1.TextChanged, c2.TextChanged, d1.TextChanged, d2.TextChanged, m1.TextChanged, m2.TextChanged, p1.TextChanged, p2.TextChanged, p3.TextChanged, p4.TextChanged, s1.TextChanged, s2.TextChanged, t1.TextChanged, t2.TextChanged, t3.TextChanged, y1.TextChanged, y2.TextChanged, y3.TextChanged, y4.TextChanged
        NextDigit(sender)
    End Sub
End Class
