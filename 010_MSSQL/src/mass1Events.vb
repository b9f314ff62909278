''' <summary>
''' The handlers mass1's designer names and no other file of mass1 holds: the click of the
''' "OR" label and the change of the read-only total.
''' </summary>
Partial Class mass1

    Private Sub Label30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label30.Click

    End Sub

    Private Sub tamt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tamt.TextChanged

    End Sub
End Class
