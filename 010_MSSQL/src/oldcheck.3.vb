Partial Public Class oldcheck
    Inherits System.Windows.Forms.Form

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' Zero-based index that stops at orecfound - 1, so clicking on the last record keeps it
        ' shown.
        If many < orecfound - 1 Then many = many + 1

        ' Shown one-based: index 2 with ten records reads "Record 3 of 10".
        Label6.Text = "Record " & (many + 1).ToString & " of " & orecfound.ToString()
        Call dispnext()
    End Sub

    Private Sub oldcheck_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Call formback(Me, e)
    End Sub

    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click
        Me.Close()
    End Sub
    ' How many server records dsClient1 holds for the comparison; nothing in this screen fills it
    ' yet (it has no Load), so it stays 0 and Next leaves the page as it is.
    Private orecfound As Integer

    ''' <summary>
    ''' Shows server record many of dsClient1 in the "Available in Server" boxes, by column position
    ''' in the order of the screen's rows; does nothing while no record is found.
    ''' </summary>
    Private Sub dispnext()
        If orecfound = 0 Then Exit Sub
        Dim boxes() As TextBox = {tsname, tfname, tmname, tsmo, tfmo, tmmo, tsma, tfma, tmma, tma1, tma2, tmc, tmp, tms, tpa1, tpa2, tpc, tpp, tps, tph, tdob}
        For k = 0 To Math.Min(boxes.Length, dsClient1.Tables(0).Columns.Count) - 1
            boxes(k).Text = dsClient1.Tables(0).Rows(many)(k).ToString
        Next
    End Sub
End Class
