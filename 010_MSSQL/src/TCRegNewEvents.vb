''' <summary>
''' The handler TCRegNew's designer names that its code lacked: typing in the form
''' number (checked when the box is left, tform_LostFocus; reg16's is empty).
''' </summary>
Partial Public Class TCRegNew

    Private Sub tform_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tform.TextChanged

    End Sub
End Class
