' The plainest view of enrollment3: its form layout (designer) is not in the checkout, so each control
' the code declares or uses is created here and shown in one scrolling flow, named after itself.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class enrollment3

    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim view As New System.Windows.Forms.FlowLayoutPanel()
        view.Dock = System.Windows.Forms.DockStyle.Fill
        view.AutoScroll = True
        Me.dgdetails = New System.Windows.Forms.DataGridView()
        Me.dgdetails.Name = "dgdetails"
        view.Controls.Add(Me.dgdetails)
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Panel7.Name = "Panel7"
        view.Controls.Add(Me.Panel7)
        Me.lm1 = New System.Windows.Forms.Label()
        Me.lm1.Text = "lm1"
        Me.lm1.Name = "lm1"
        view.Controls.Add(Me.lm1)
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label2.Text = "Label2"
        Me.Label2.Name = "Label2"
        view.Controls.Add(Me.Label2)
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button2.Text = "Button2"
        Me.Button2.Name = "Button2"
        view.Controls.Add(Me.Button2)
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button5.Text = "Button5"
        Me.Button5.Name = "Button5"
        view.Controls.Add(Me.Button5)
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Panel8.Name = "Panel8"
        view.Controls.Add(Me.Panel8)
        Me.dgdetails1 = New System.Windows.Forms.DataGridView()
        Me.dgdetails1.Name = "dgdetails1"
        view.Controls.Add(Me.dgdetails1)
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button6.Text = "Button6"
        Me.Button6.Name = "Button6"
        view.Controls.Add(Me.Button6)
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button7.Text = "Button7"
        Me.Button7.Name = "Button7"
        view.Controls.Add(Me.Button7)
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label5.Text = "Label5"
        Me.Label5.Name = "Label5"
        view.Controls.Add(Me.Label5)
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label4.Text = "Label4"
        Me.Label4.Name = "Label4"
        view.Controls.Add(Me.Label4)
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label3.Text = "Label3"
        Me.Label3.Name = "Label3"
        view.Controls.Add(Me.Label3)
        Me.feeheadsdg = New System.Windows.Forms.ComboBox()
        Me.feeheadsdg.Name = "feeheadsdg"
        view.Controls.Add(Me.feeheadsdg)
        Me.cc = New System.Windows.Forms.TextBox()
        Me.cc.Name = "cc"
        view.Controls.Add(Me.cc)
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button8.Text = "Button8"
        Me.Button8.Name = "Button8"
        view.Controls.Add(Me.Button8)
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label6.Text = "Label6"
        Me.Label6.Name = "Label6"
        view.Controls.Add(Me.Label6)
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label7.Text = "Label7"
        Me.Label7.Name = "Label7"
        view.Controls.Add(Me.Label7)
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button9.Text = "Button9"
        Me.Button9.Name = "Button9"
        view.Controls.Add(Me.Button9)
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button1.Text = "Button1"
        Me.Button1.Name = "Button1"
        view.Controls.Add(Me.Button1)
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button3.Text = "Button3"
        Me.Button3.Name = "Button3"
        view.Controls.Add(Me.Button3)
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button4.Text = "Button4"
        Me.Button4.Name = "Button4"
        view.Controls.Add(Me.Button4)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel1.Name = "Panel1"
        view.Controls.Add(Me.Panel1)
        Me.Controls.Add(view)
        Me.Name = "enrollment3"
        Me.Text = "enrollment3"
        Me.ClientSize = New System.Drawing.Size(900, 600)
    End Sub
End Class
