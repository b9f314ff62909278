' A form that no file of the checkout holds: the plainest form with only the members its callers use.
''' <summary>Study-centre lookup of reguniv.</summary>
Public Class studycentres
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Text = "studycentres"
    End Sub
End Class
