''' <summary>
''' The handler webedit1's designer names that its code lacked: the click of the
''' matches label (webedit's lsuggest_Click is empty).
''' </summary>
Partial Class webedit1

    Private Sub lsuggest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lsuggest.Click

    End Sub
End Class
