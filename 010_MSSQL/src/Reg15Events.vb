''' <summary>
''' The handlers Reg15's designer names that its code lacked: the bank picked
''' (empty in reg16) and typing in the fee (checked when the box is left, testfee_LostFocus).
''' </summary>
Partial Public Class Reg15

    Private Sub cbank_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbank.SelectedIndexChanged

    End Sub

    Private Sub testfee_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles testfee.TextChanged

    End Sub
End Class
