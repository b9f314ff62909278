Partial Public Class Reg15

    ''' <summary>Register School: a school the search does not find is added through schooladd.</summary>
    Private Sub Button12_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button12.Click
        schooladd.Show()
    End Sub
End Class
