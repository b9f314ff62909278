' The enrollment screen's state that the fee and report screens read and clear (enrollment.ENO,
' .STUDY ...): its form is not in the checkout, so this is the plainest form holding the members
' the callers use.
Public Class enrollment
    Inherits System.Windows.Forms.Form

    Public ENO, STUDY, STUDY1, SID, PROGRAM, REGISTRATION, DIRECT, STRENGTH As String
    Public enrollerr, pfnd, cfnd, centrechanged As Boolean
    Public currentcnt As Integer
    Friend TextBox3 As New System.Windows.Forms.TextBox With {.Name = "TextBox3"}

    Public Sub New()
        Controls.Add(TextBox3)
    End Sub
End Class
