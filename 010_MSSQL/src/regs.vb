' A form that no file of the checkout holds: the plainest form with only the members its callers use.
''' <summary>Registration lookup of regform.</summary>
Public Class regs
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Text = "regs"
    End Sub
End Class
