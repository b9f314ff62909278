''' <summary>
''' The handlers Quick's designer names and no other file of Quick holds: entering its group
''' boxes and the matching-data box, the "EMail ID" label's click, and typing in the name, mobile and
''' amount boxes (the look-ups run when a box is left, the amount is checked on Save). Nothing to do,
''' as in editregnew's and regedit's handlers. smailid's TextChanged is in Quick.PaymentAndSave.vb.
''' </summary>
Partial Public Class Quick

    Private Sub GroupBoxes_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox1.Enter, GroupBox3.Enter, GroupBox5.Enter, GroupBox7.Enter, Studentidbox.Enter

    End Sub

    Private Sub Label82_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label82.Click

    End Sub

    Private Sub Boxes_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sname.TextChanged, smobile.TextChanged, txtAmt.TextChanged

    End Sub
End Class
