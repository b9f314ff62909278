' The plainest view of tally: its form layout (designer) is not in the checkout, so each control
' the code declares or uses is created here and shown in one scrolling flow, named after itself.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class tally

    Friend WithEvents Button21 As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim view As New System.Windows.Forms.FlowLayoutPanel()
        view.Dock = System.Windows.Forms.DockStyle.Fill
        view.AutoScroll = True
        Me.cmbstudy = New System.Windows.Forms.ComboBox()
        Me.cmbstudy.Name = "cmbstudy"
        view.Controls.Add(Me.cmbstudy)
        Me.Button21 = New System.Windows.Forms.Button()
        Me.Button21.Text = "Button21"
        Me.Button21.Name = "Button21"
        view.Controls.Add(Me.Button21)
        Me.Controls.Add(view)
        Me.Name = "tally"
        Me.Text = "tally"
        Me.ClientSize = New System.Drawing.Size(900, 600)
    End Sub
End Class
