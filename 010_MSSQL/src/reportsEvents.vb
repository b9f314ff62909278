''' <summary>
''' The handlers reports' designer names that its code lacked: Label7's click, the
''' paint of Panel2 and entering the parameters box (empty, as in NotSelected's and snjexport's).
''' </summary>
Partial Public Class reports

    Private Sub Label7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label7.Click

    End Sub

    Private Sub Panel2_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel2.Paint

    End Sub

    Private Sub grptparameters_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grptparameters.Enter

    End Sub
End Class
