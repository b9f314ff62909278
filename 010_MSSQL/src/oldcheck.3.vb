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
End Class
