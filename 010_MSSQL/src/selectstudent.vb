' A form that no file of the checkout holds: the plainest form with only the members its callers use.
''' <summary>The list of candidates reg1 and Reg15 find for a mobile number or SID: the grid of matches and the caption above it.</summary>
Public Class selectstudent
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label2 As New System.Windows.Forms.Label With {.Dock = DockStyle.Top, .AutoSize = False, .Height = 24}
    Friend WithEvents DataGridView1 As New System.Windows.Forms.DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True}

    Public Sub New()
        Text = "Select Student"
        Controls.Add(DataGridView1)
        Controls.Add(Label2)
    End Sub
End Class
