' The fee collection screen the scholarship screens (schols, scholadd) write into: its form is not
' in the checkout, so this is the plainest form holding the members they use (Label1 the
' enrollment number, dgcollections the collections, feecaldg the dues).
Public Class enrollment1
    Inherits System.Windows.Forms.Form

    Friend Label1 As New System.Windows.Forms.Label With {.Name = "Label1"}
    Friend dgcollections As New System.Windows.Forms.DataGridView With {.Name = "dgcollections"}
    Friend feecaldg As New System.Windows.Forms.DataGridView With {.Name = "feecaldg"}

    Public Sub New()
        Dim view As New System.Windows.Forms.FlowLayoutPanel With {.Dock = System.Windows.Forms.DockStyle.Fill}
        view.Controls.AddRange(New System.Windows.Forms.Control() {Label1, dgcollections, feecaldg})
        Controls.Add(view)
    End Sub
End Class
