' The fee plan change screen transmenuc opens (and pschols/pscholadd read): its form is not in the
' checkout, so this is the plainest form holding the members the callers use (Label8 the
' enrollment number, Label2 the fee plan, Label3 the programme, Label19 the centre code).
Public Class feechange
    Inherits System.Windows.Forms.Form

    Public retry As Boolean
    Friend Label2 As New System.Windows.Forms.Label With {.Name = "Label2"}
    Friend Label3 As New System.Windows.Forms.Label With {.Name = "Label3"}
    Friend Label8 As New System.Windows.Forms.Label With {.Name = "Label8"}
    Friend Label19 As New System.Windows.Forms.Label With {.Name = "Label19"}
    Friend dgcollections As New System.Windows.Forms.DataGridView With {.Name = "dgcollections"}

    Public Sub New()
        Dim view As New System.Windows.Forms.FlowLayoutPanel With {.Dock = System.Windows.Forms.DockStyle.Fill}
        view.Controls.AddRange(New System.Windows.Forms.Control() {Label8, Label2, Label3, Label19, dgcollections})
        Controls.Add(view)
    End Sub
End Class
