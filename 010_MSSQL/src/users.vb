' A form that no file of the checkout holds: the plainest form with only the members its callers use.
''' <summary>The text printscr's plain-text page prints (RichTextBox1).</summary>
Public Class users
    Inherits System.Windows.Forms.Form

    Friend WithEvents RichTextBox1 As New System.Windows.Forms.RichTextBox With {.Dock = DockStyle.Fill}

    Public Sub New()
        Text = "users"
        Controls.Add(RichTextBox1)
    End Sub
End Class
