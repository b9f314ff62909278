' The plainest view of reports: its form layout (designer) is not in the checkout, so each control
' the code declares or uses is created here and shown in one scrolling flow, named after itself.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class reports

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim view As New System.Windows.Forms.FlowLayoutPanel()
        view.Dock = System.Windows.Forms.DockStyle.Fill
        view.AutoScroll = True
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2.Text = "GroupBox2"
        Me.GroupBox2.Name = "GroupBox2"
        view.Controls.Add(Me.GroupBox2)
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label11.Text = "Label11"
        Me.Label11.Name = "Label11"
        view.Controls.Add(Me.Label11)
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button2.Text = "Button2"
        Me.Button2.Name = "Button2"
        view.Controls.Add(Me.Button2)
        Me.scname = New System.Windows.Forms.ComboBox()
        Me.scname.Name = "scname"
        view.Controls.Add(Me.scname)
        Me.sccode = New System.Windows.Forms.ComboBox()
        Me.sccode.Name = "sccode"
        view.Controls.Add(Me.sccode)
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button3.Text = "Button3"
        Me.Button3.Name = "Button3"
        view.Controls.Add(Me.Button3)
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3.Text = "GroupBox3"
        Me.GroupBox3.Name = "GroupBox3"
        view.Controls.Add(Me.GroupBox3)
        Me.DateTimePicker3 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker3.Name = "DateTimePicker3"
        view.Controls.Add(Me.DateTimePicker3)
        Me.DateTimePicker4 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker4.Name = "DateTimePicker4"
        view.Controls.Add(Me.DateTimePicker4)
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label9.Text = "Label9"
        Me.Label9.Name = "Label9"
        view.Controls.Add(Me.Label9)
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label10.Text = "Label10"
        Me.Label10.Name = "Label10"
        view.Controls.Add(Me.Label10)
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2.Text = "RadioButton2"
        Me.RadioButton2.Name = "RadioButton2"
        view.Controls.Add(Me.RadioButton2)
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1.Text = "RadioButton1"
        Me.RadioButton1.Name = "RadioButton1"
        view.Controls.Add(Me.RadioButton1)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox1.Text = "GroupBox1"
        Me.GroupBox1.Name = "GroupBox1"
        view.Controls.Add(Me.GroupBox1)
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button4.Text = "Button4"
        Me.Button4.Name = "Button4"
        view.Controls.Add(Me.Button4)
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label8.Text = "Label8"
        Me.Label8.Name = "Label8"
        view.Controls.Add(Me.Label8)
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button1.Text = "Button1"
        Me.Button1.Name = "Button1"
        view.Controls.Add(Me.Button1)
        Me.accountcat = New System.Windows.Forms.ComboBox()
        Me.accountcat.Name = "accountcat"
        view.Controls.Add(Me.accountcat)
        Me.grptparameters = New System.Windows.Forms.GroupBox()
        Me.grptparameters.Text = "grptparameters"
        Me.grptparameters.Name = "grptparameters"
        view.Controls.Add(Me.grptparameters)
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox1.Text = "CheckBox1"
        Me.CheckBox1.Name = "CheckBox1"
        view.Controls.Add(Me.CheckBox1)
        Me.clregby = New System.Windows.Forms.CheckedListBox()
        Me.clregby.Name = "clregby"
        view.Controls.Add(Me.clregby)
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label7.Text = "Label7"
        Me.Label7.Name = "Label7"
        view.Controls.Add(Me.Label7)
        Me.cmbtdate = New System.Windows.Forms.ComboBox()
        Me.cmbtdate.Name = "cmbtdate"
        view.Controls.Add(Me.cmbtdate)
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label6.Text = "Label6"
        Me.Label6.Name = "Label6"
        view.Controls.Add(Me.Label6)
        Me.brefresh = New System.Windows.Forms.Button()
        Me.brefresh.Text = "brefresh"
        Me.brefresh.Name = "brefresh"
        view.Controls.Add(Me.brefresh)
        Me.tpc = New System.Windows.Forms.TextBox()
        Me.tpc.Name = "tpc"
        view.Controls.Add(Me.tpc)
        Me.ttcc = New System.Windows.Forms.TextBox()
        Me.ttcc.Name = "ttcc"
        view.Controls.Add(Me.ttcc)
        Me.trcc = New System.Windows.Forms.TextBox()
        Me.trcc.Name = "trcc"
        view.Controls.Add(Me.trcc)
        Me.cmbprog = New System.Windows.Forms.ComboBox()
        Me.cmbprog.Name = "cmbprog"
        view.Controls.Add(Me.cmbprog)
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label5.Text = "Label5"
        Me.Label5.Name = "Label5"
        view.Controls.Add(Me.Label5)
        Me.cmbtest = New System.Windows.Forms.ComboBox()
        Me.cmbtest.Name = "cmbtest"
        view.Controls.Add(Me.cmbtest)
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label4.Text = "Label4"
        Me.Label4.Name = "Label4"
        view.Controls.Add(Me.Label4)
        Me.Cmbreg = New System.Windows.Forms.ComboBox()
        Me.Cmbreg.Name = "Cmbreg"
        view.Controls.Add(Me.Cmbreg)
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label3.Text = "Label3"
        Me.Label3.Name = "Label3"
        view.Controls.Add(Me.Label3)
        Me.DateTimePicker2 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker2.Name = "DateTimePicker2"
        view.Controls.Add(Me.DateTimePicker2)
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker1.Name = "DateTimePicker1"
        view.Controls.Add(Me.DateTimePicker1)
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label2.Text = "Label2"
        Me.Label2.Name = "Label2"
        view.Controls.Add(Me.Label2)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label1.Text = "Label1"
        Me.Label1.Name = "Label1"
        view.Controls.Add(Me.Label1)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel1.Name = "Panel1"
        view.Controls.Add(Me.Panel1)
        Me.Button21 = New System.Windows.Forms.Button()
        Me.Button21.Text = "Button21"
        Me.Button21.Name = "Button21"
        view.Controls.Add(Me.Button21)
        Me.Label85 = New System.Windows.Forms.Label()
        Me.Label85.Text = "Label85"
        Me.Label85.Name = "Label85"
        view.Controls.Add(Me.Label85)
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel2.Name = "Panel2"
        view.Controls.Add(Me.Panel2)
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel3.Name = "Panel3"
        view.Controls.Add(Me.Panel3)
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button5.Text = "Button5"
        Me.Button5.Name = "Button5"
        view.Controls.Add(Me.Button5)
        Me.enroldate = New System.Windows.Forms.Label()
        Me.enroldate.Text = "enroldate"
        Me.enroldate.Name = "enroldate"
        view.Controls.Add(Me.enroldate)
        Me.CrystalReportViewer1 = New CrystalDecisions.Windows.Forms.CrystalReportViewer()
        Me.CrystalReportViewer1.Size = New System.Drawing.Size(860, 300)
        Me.CrystalReportViewer1.Name = "CrystalReportViewer1"
        view.Controls.Add(Me.CrystalReportViewer1)
        Me.Controls.Add(view)
        Me.Name = "reports"
        Me.Text = "reports"
        Me.ClientSize = New System.Drawing.Size(900, 600)
    End Sub
End Class
