''' <summary>
''' Shown by Login when the launcher's version arguments differ from the 'Academics' row of
''' release: gpcritical tells of a critical update, gpnoncritical of a non-critical one.
''' </summary>
Public Class updater
    Inherits System.Windows.Forms.Form
    Friend WithEvents gpcritical As New System.Windows.Forms.GroupBox
    Friend WithEvents gpnoncritical As New System.Windows.Forms.GroupBox

    Public Sub New()
        Me.Text = "Update"
        Me.ClientSize = New System.Drawing.Size(360, 110)
        gpcritical.Text = "Critical update"
        gpcritical.SetBounds(10, 10, 340, 90)
        gpcritical.Controls.Add(New System.Windows.Forms.Label With {.Text = "A critical update of this module is available. Please restart it from the launcher.", .Dock = System.Windows.Forms.DockStyle.Fill})
        gpnoncritical.Text = "Update"
        gpnoncritical.SetBounds(10, 10, 340, 90)
        gpnoncritical.Controls.Add(New System.Windows.Forms.Label With {.Text = "An update of this module is available. Please restart it from the launcher.", .Dock = System.Windows.Forms.DockStyle.Fill})
        Me.Controls.Add(gpcritical)
        Me.Controls.Add(gpnoncritical)
    End Sub
End Class
