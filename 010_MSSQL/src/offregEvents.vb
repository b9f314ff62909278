''' <summary>
''' The handler offreg's designer names and no other file of offreg holds: the paint of its
''' transparent panel Panel7 (the panels' Paint handlers of the part are empty).
''' </summary>
Partial Public Class offreg

    Private Sub Panel7_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel7.Paint

    End Sub
End Class
