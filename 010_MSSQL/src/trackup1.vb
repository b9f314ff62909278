' A form that no file of the checkout holds: the plainest form with only the members its callers use.
''' <summary>History of a student's detail changes (studdetailchanged), shown by studedit.</summary>
Public Class trackup1
    Inherits System.Windows.Forms.Form

    Friend WithEvents DataGridView1 As New System.Windows.Forms.DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True}

    Public Sub New()
        Text = "Student detail changes"
        Controls.Add(DataGridView1)
    End Sub
End Class
