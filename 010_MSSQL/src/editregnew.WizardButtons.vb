Partial Public Class editregnew

    ''' <summary>
    ''' The number of the online application (eapps.tregno) this screen turns into a registration:
    ''' saveeapps marks that application taken (centdown) and reads its mirror row by it.
    ''' </summary>
    Public ein As String

    ''' <summary>Next / Back: the wizard's next or previous tab.</summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        If TabControl1.SelectedIndex < TabControl1.TabCount - 1 Then TabControl1.SelectedIndex += 1
    End Sub

    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click
        If TabControl1.SelectedIndex > 0 Then TabControl1.SelectedIndex -= 1
    End Sub

    ''' <summary>Reset All: clears every entry and starts again at the first tab.</summary>
    Private Sub Button20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button20.Click
        ClearAll(Me)
        TabControl1.SelectedIndex = 0
    End Sub
End Class
