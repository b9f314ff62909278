' The transfer payment screen transmenuc opens: its form is not in the checkout, so this is the
' plainest form holding the member transmenuc fills (teno, the enrollment number).
Public Class transpay
    Inherits System.Windows.Forms.Form

    Friend teno As New System.Windows.Forms.TextBox With {.Name = "teno"}

    Public Sub New()
        Controls.Add(teno)
    End Sub
End Class
