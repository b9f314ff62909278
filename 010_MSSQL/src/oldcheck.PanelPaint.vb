' Declares part of a Windows Forms form, with an empty paint handler.
Partial Public Class oldcheck
    Inherits System.Windows.Forms.Form

    Private Sub Panel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)

    End Sub
End Class
