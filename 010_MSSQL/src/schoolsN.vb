' A form that no file of the checkout holds: the plainest form with only the members its callers use.
''' <summary>School search of Reg15 and reg16.</summary>
Public Class schoolsN
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Text = "schoolsN"
    End Sub
End Class
