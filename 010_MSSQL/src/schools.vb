' A form that no file of the checkout holds: the plainest form with only the members its callers use.
''' <summary>School search of regform.</summary>
Public Class schools
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Text = "schools"
    End Sub
End Class
