Partial Public Class Quick

    ''' <summary>Next on Personal Details: on to Course Details, the wizard's second page.</summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        If Not TabControl1.Controls.Contains(TabPage1) Then TabControl1.Controls.Add(TabPage1)
        TabControl1.SelectedTab = TabPage1
    End Sub

    ''' <summary>Next on Course Details: on to Payment Details.</summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        If Not TabControl1.Controls.Contains(TabPage4) Then TabControl1.Controls.Add(TabPage4)
        TabControl1.SelectedTab = TabPage4
    End Sub
End Class
