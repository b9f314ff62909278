' A form that no file of the checkout holds: the plainest form with only the members its callers use.
''' <summary>E-mail lookup of regform.</summary>
Public Class cmail
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Text = "cmail"
    End Sub
End Class
