Partial Public Class checkOAC

    ''' <summary>
    ''' Each button sets oac, 1 here and 2 for Button2, then passes that value to Testresult.doenr.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        oac = 1
        Testresult.doenr(oac)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        oac = 2
        Testresult.doenr(oac)

    End Sub
End Class
