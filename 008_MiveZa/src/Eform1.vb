''' <summary>
''' The host window of the enrollment and finance screens: a title strip (Panel3 with ltitle) over
''' Panel8, which holds Panel7 (left, with SplitContainer1) and SplitContainer2. Callers collapse
''' Panel3, size the panels and put their screens into the split panels.
''' </summary>
Public Class Eform1
    Inherits System.Windows.Forms.Form

    Friend WithEvents Panel3 As New Panel With {.Dock = DockStyle.Top, .Height = 40}
    Friend WithEvents ltitle As New Label With {.Dock = DockStyle.Fill, .Font = New Font("Verdana", 12, FontStyle.Bold)}
    Friend WithEvents Panel8 As New Panel With {.Dock = DockStyle.Fill}
    Friend WithEvents Panel7 As New Panel With {.Dock = DockStyle.Left, .Width = 800}
    Friend WithEvents SplitContainer1 As New SplitContainer With {.Dock = DockStyle.Fill}
    Friend WithEvents SplitContainer2 As New SplitContainer With {.Dock = DockStyle.Fill, .Orientation = Orientation.Horizontal}

    Public Sub New()
        Me.Text = "Enrollment"
        Me.ClientSize = New Size(1200, 700)
        Panel3.Controls.Add(ltitle)
        Panel7.Controls.Add(SplitContainer1)
        Panel8.Controls.Add(SplitContainer2)
        Panel8.Controls.Add(Panel7)
        Me.Controls.Add(Panel8)
        Me.Controls.Add(Panel3)
    End Sub
End Class
