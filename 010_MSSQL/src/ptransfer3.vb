' The next step of ptransfer2 (proceed to collection): its form is not in the checkout, so this is
' the plainest form holding the members ptransfer2 fills (Label1 the enrollment number, Label2 the
' fee plan).
Public Class ptransfer3
    Inherits System.Windows.Forms.Form

    Friend Label1 As New System.Windows.Forms.Label With {.Name = "Label1"}
    Friend Label2 As New System.Windows.Forms.Label With {.Name = "Label2", .Top = 30}

    Public Sub New()
        Controls.AddRange(New System.Windows.Forms.Control() {Label1, Label2})
    End Sub
End Class
