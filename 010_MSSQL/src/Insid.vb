' The instrument list enrollment3 shows when an enrollment has no receipt to reprint
' (Insid.DataGridView1 filled by the caller): its form is not in the checkout, so this is the
' plainest form holding that grid.
Public Class Insid
    Inherits System.Windows.Forms.Form

    Friend DataGridView1 As New System.Windows.Forms.DataGridView With {.Name = "DataGridView1", .Dock = System.Windows.Forms.DockStyle.Fill}

    Public Sub New()
        Controls.Add(DataGridView1)
    End Sub
End Class
