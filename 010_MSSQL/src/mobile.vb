' A form that no file of the checkout holds: the plainest form with only the members its callers use.
''' <summary>Mobile-number lookup of regform.</summary>
Public Class mobile
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Text = "mobile"
    End Sub
End Class
