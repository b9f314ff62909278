' The plainest view of Insupdate (bank statement linking): its form layout (designer) is not in the
' checkout, so each control the code declares or handles is created here and shown in one scrolling
' flow, named after itself.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Insupdate

    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel3 As System.Windows.Forms.LinkLabel
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents closebtn As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim view As New System.Windows.Forms.FlowLayoutPanel()
        view.Dock = System.Windows.Forms.DockStyle.Fill
        view.AutoScroll = True
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Text = "LinkLabel1"
        view.Controls.Add(Me.LinkLabel1)
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Text = "LinkLabel2"
        view.Controls.Add(Me.LinkLabel2)
        Me.LinkLabel3 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel3.Name = "LinkLabel3"
        Me.LinkLabel3.Text = "LinkLabel3"
        view.Controls.Add(Me.LinkLabel3)
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "Label5"
        view.Controls.Add(Me.Label5)
        Me.dgstatement = New System.Windows.Forms.DataGridView()
        Me.dgstatement.Name = "dgstatement"
        Me.dgstatement.Size = New System.Drawing.Size(850, 220)
        view.Controls.Add(Me.dgstatement)
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TextBox1.Name = "TextBox1"
        view.Controls.Add(Me.TextBox1)
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button2.Name = "Button2"
        Me.Button2.Text = "Button2"
        view.Controls.Add(Me.Button2)
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button3.Name = "Button3"
        Me.Button3.Text = "Button3"
        view.Controls.Add(Me.Button3)
        Me.closebtn = New System.Windows.Forms.Button()
        Me.closebtn.Name = "closebtn"
        Me.closebtn.Text = "closebtn"
        view.Controls.Add(Me.closebtn)
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label7.Name = "Label7"
        Me.Label7.Text = "Label7"
        view.Controls.Add(Me.Label7)
        Me.dgpayments = New System.Windows.Forms.DataGridView()
        Me.dgpayments.Name = "dgpayments"
        Me.dgpayments.Size = New System.Drawing.Size(850, 220)
        view.Controls.Add(Me.dgpayments)
        Me.Controls.Add(view)
        Me.Name = "Insupdate"
        Me.Text = "Insupdate"
        Me.ClientSize = New System.Drawing.Size(900, 600)
    End Sub
End Class
