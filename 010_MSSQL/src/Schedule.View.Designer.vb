' The plainest view of Schedule (Test Schedules, Edit: seating of a test centre's candidates): its form
' layout (designer) is not in the checkout, so each control the code declares or handles is created
' here and shown in one scrolling flow, named after itself.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Schedule

    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents btnretrieve As System.Windows.Forms.Button
    Friend WithEvents Button21 As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents omrs1 As System.Windows.Forms.TextBox

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim view As New System.Windows.Forms.FlowLayoutPanel()
        view.Dock = System.Windows.Forms.DockStyle.Fill
        view.AutoScroll = True
        Me.availroom = New System.Windows.Forms.TextBox()
        Me.availroom.Name = "availroom"
        view.Controls.Add(Me.availroom)
        Me.cmbtest = New System.Windows.Forms.ComboBox()
        Me.cmbtest.Name = "cmbtest"
        view.Controls.Add(Me.cmbtest)
        Me.cmbtdate = New System.Windows.Forms.ComboBox()
        Me.cmbtdate.Name = "cmbtdate"
        view.Controls.Add(Me.cmbtdate)
        Me.sessions = New System.Windows.Forms.TextBox()
        Me.sessions.Name = "sessions"
        view.Controls.Add(Me.sessions)
        Me.omrs = New System.Windows.Forms.TextBox()
        Me.omrs.Name = "omrs"
        view.Controls.Add(Me.omrs)
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label15.Name = "Label15"
        Me.Label15.Text = "Label15"
        view.Controls.Add(Me.Label15)
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Text = "CheckBox1"
        view.Controls.Add(Me.CheckBox1)
        Me.CheckedListBox1 = New System.Windows.Forms.CheckedListBox()
        Me.CheckedListBox1.Name = "CheckedListBox1"
        view.Controls.Add(Me.CheckedListBox1)
        Me.Proceed = New System.Windows.Forms.Button()
        Me.Proceed.Name = "Proceed"
        Me.Proceed.Text = "Proceed"
        view.Controls.Add(Me.Proceed)
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button9.Name = "Button9"
        Me.Button9.Text = "Button9"
        view.Controls.Add(Me.Button9)
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button3.Name = "Button3"
        Me.Button3.Text = "Button3"
        view.Controls.Add(Me.Button3)
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button4.Name = "Button4"
        Me.Button4.Text = "Button4"
        view.Controls.Add(Me.Button4)
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button5.Name = "Button5"
        Me.Button5.Text = "Button5"
        view.Controls.Add(Me.Button5)
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button6.Name = "Button6"
        Me.Button6.Text = "Button6"
        view.Controls.Add(Me.Button6)
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button7.Name = "Button7"
        Me.Button7.Text = "Button7"
        view.Controls.Add(Me.Button7)
        Me.btnretrieve = New System.Windows.Forms.Button()
        Me.btnretrieve.Name = "btnretrieve"
        Me.btnretrieve.Text = "btnretrieve"
        view.Controls.Add(Me.btnretrieve)
        Me.Button21 = New System.Windows.Forms.Button()
        Me.Button21.Name = "Button21"
        Me.Button21.Text = "Button21"
        view.Controls.Add(Me.Button21)
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "Label6"
        view.Controls.Add(Me.Label6)
        Me.omrs1 = New System.Windows.Forms.TextBox()
        Me.omrs1.Name = "omrs1"
        view.Controls.Add(Me.omrs1)
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.ProgressBar1.Name = "ProgressBar1"
        view.Controls.Add(Me.ProgressBar1)
        Me.dg2 = New System.Windows.Forms.DataGridView()
        Me.dg2.Name = "dg2"
        Me.dg2.Size = New System.Drawing.Size(850, 60)
        view.Controls.Add(Me.dg2)
        Me.dgfoot = New System.Windows.Forms.DataGridView()
        Me.dgfoot.Name = "dgfoot"
        Me.dgfoot.Size = New System.Drawing.Size(850, 60)
        view.Controls.Add(Me.dgfoot)
        Me.dgcol = New System.Windows.Forms.DataGridView()
        Me.dgcol.Name = "dgcol"
        Me.dgcol.Size = New System.Drawing.Size(850, 60)
        view.Controls.Add(Me.dgcol)
        Me.board = New System.Windows.Forms.DataGridView()
        Me.board.Name = "board"
        Me.board.Size = New System.Drawing.Size(850, 300)
        Me.board.AllowUserToAddRows = False
        view.Controls.Add(Me.board)
        Me.Controls.Add(view)
        Me.Name = "Schedule"
        Me.Text = "Schedule"
        Me.ClientSize = New System.Drawing.Size(900, 600)
    End Sub
End Class
