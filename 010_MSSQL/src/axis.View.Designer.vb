' The plainest view of axis: its form layout (designer) is not in the checkout, so each control
' the code declares or uses is created here and shown in one scrolling flow, named after itself.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class axis

    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Button4 As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim view As New System.Windows.Forms.FlowLayoutPanel()
        view.Dock = System.Windows.Forms.DockStyle.Fill
        view.AutoScroll = True
        Me.tmail = New System.Windows.Forms.TextBox()
        Me.tmail.Name = "tmail"
        view.Controls.Add(Me.tmail)
        Me.tdob = New System.Windows.Forms.TextBox()
        Me.tdob.Name = "tdob"
        view.Controls.Add(Me.tdob)
        Me.tfather = New System.Windows.Forms.TextBox()
        Me.tfather.Name = "tfather"
        view.Controls.Add(Me.tfather)
        Me.tcname = New System.Windows.Forms.TextBox()
        Me.tcname.Name = "tcname"
        view.Controls.Add(Me.tcname)
        Me.treg = New System.Windows.Forms.TextBox()
        Me.treg.Name = "treg"
        view.Controls.Add(Me.treg)
        Me.tdtr = New System.Windows.Forms.TextBox()
        Me.tdtr.Name = "tdtr"
        view.Controls.Add(Me.tdtr)
        Me.tmob = New System.Windows.Forms.TextBox()
        Me.tmob.Name = "tmob"
        view.Controls.Add(Me.tmob)
        Me.dgboth = New System.Windows.Forms.DataGridView()
        Me.dgboth.Name = "dgboth"
        view.Controls.Add(Me.dgboth)
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2.Text = "RadioButton2"
        Me.RadioButton2.Name = "RadioButton2"
        view.Controls.Add(Me.RadioButton2)
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1.Text = "RadioButton1"
        Me.RadioButton1.Name = "RadioButton1"
        view.Controls.Add(Me.RadioButton1)
        Me.DateTimePicker2 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker2.Name = "DateTimePicker2"
        view.Controls.Add(Me.DateTimePicker2)
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker1.Name = "DateTimePicker1"
        view.Controls.Add(Me.DateTimePicker1)
        Me.RadioButton5 = New System.Windows.Forms.RadioButton()
        Me.RadioButton5.Text = "RadioButton5"
        Me.RadioButton5.Name = "RadioButton5"
        view.Controls.Add(Me.RadioButton5)
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.RadioButton4.Text = "RadioButton4"
        Me.RadioButton4.Name = "RadioButton4"
        view.Controls.Add(Me.RadioButton4)
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton3.Text = "RadioButton3"
        Me.RadioButton3.Name = "RadioButton3"
        view.Controls.Add(Me.RadioButton3)
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label25.Text = "Label25"
        Me.Label25.Name = "Label25"
        view.Controls.Add(Me.Label25)
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button7.Text = "Button7"
        Me.Button7.Name = "Button7"
        view.Controls.Add(Me.Button7)
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button8.Text = "Button8"
        Me.Button8.Name = "Button8"
        view.Controls.Add(Me.Button8)
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TextBox1.Name = "TextBox1"
        view.Controls.Add(Me.TextBox1)
        Me.couriercount = New System.Windows.Forms.Label()
        Me.couriercount.Text = "couriercount"
        Me.couriercount.Name = "couriercount"
        view.Controls.Add(Me.couriercount)
        Me.regcount = New System.Windows.Forms.Label()
        Me.regcount.Text = "regcount"
        Me.regcount.Name = "regcount"
        view.Controls.Add(Me.regcount)
        Me.abcount = New System.Windows.Forms.Label()
        Me.abcount.Text = "abcount"
        Me.abcount.Name = "abcount"
        view.Controls.Add(Me.abcount)
        Me.cscount = New System.Windows.Forms.Label()
        Me.cscount.Text = "cscount"
        Me.cscount.Name = "cscount"
        view.Controls.Add(Me.cscount)
        Me.ListBox2 = New System.Windows.Forms.ListBox()
        Me.ListBox2.Name = "ListBox2"
        view.Controls.Add(Me.ListBox2)
        Me.ListBox3 = New System.Windows.Forms.ListBox()
        Me.ListBox3.Name = "ListBox3"
        view.Controls.Add(Me.ListBox3)
        Me.RadioButton6 = New System.Windows.Forms.RadioButton()
        Me.RadioButton6.Text = "RadioButton6"
        Me.RadioButton6.Name = "RadioButton6"
        view.Controls.Add(Me.RadioButton6)
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Button10.Text = "Button10"
        Me.Button10.Name = "Button10"
        view.Controls.Add(Me.Button10)
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Button12.Text = "Button12"
        Me.Button12.Name = "Button12"
        view.Controls.Add(Me.Button12)
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button11.Text = "Button11"
        Me.Button11.Name = "Button11"
        view.Controls.Add(Me.Button11)
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button3.Text = "Button3"
        Me.Button3.Name = "Button3"
        view.Controls.Add(Me.Button3)
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button2.Text = "Button2"
        Me.Button2.Name = "Button2"
        view.Controls.Add(Me.Button2)
        Me.Button13 = New System.Windows.Forms.Button()
        Me.Button13.Text = "Button13"
        Me.Button13.Name = "Button13"
        view.Controls.Add(Me.Button13)
        Me.Button14 = New System.Windows.Forms.Button()
        Me.Button14.Text = "Button14"
        Me.Button14.Name = "Button14"
        view.Controls.Add(Me.Button14)
        Me.Button15 = New System.Windows.Forms.Button()
        Me.Button15.Text = "Button15"
        Me.Button15.Name = "Button15"
        view.Controls.Add(Me.Button15)
        Me.Button16 = New System.Windows.Forms.Button()
        Me.Button16.Text = "Button16"
        Me.Button16.Name = "Button16"
        view.Controls.Add(Me.Button16)
        Me.Button17 = New System.Windows.Forms.Button()
        Me.Button17.Text = "Button17"
        Me.Button17.Name = "Button17"
        view.Controls.Add(Me.Button17)
        Me.Button18 = New System.Windows.Forms.Button()
        Me.Button18.Text = "Button18"
        Me.Button18.Name = "Button18"
        view.Controls.Add(Me.Button18)
        Me.Button20 = New System.Windows.Forms.Button()
        Me.Button20.Text = "Button20"
        Me.Button20.Name = "Button20"
        view.Controls.Add(Me.Button20)
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label26.Text = "Label26"
        Me.Label26.Name = "Label26"
        view.Controls.Add(Me.Label26)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel1.Name = "Panel1"
        view.Controls.Add(Me.Panel1)
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel2.Name = "Panel2"
        view.Controls.Add(Me.Panel2)
        Me.Button21 = New System.Windows.Forms.Button()
        Me.Button21.Text = "Button21"
        Me.Button21.Name = "Button21"
        view.Controls.Add(Me.Button21)
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.GroupBox4.Text = "GroupBox4"
        Me.GroupBox4.Name = "GroupBox4"
        view.Controls.Add(Me.GroupBox4)
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.ListBox1.Name = "ListBox1"
        view.Controls.Add(Me.ListBox1)
        Me.tfna = New System.Windows.Forms.TextBox()
        Me.tfna.Name = "tfna"
        view.Controls.Add(Me.tfna)
        Me.tfno = New System.Windows.Forms.TextBox()
        Me.tfno.Name = "tfno"
        view.Controls.Add(Me.tfno)
        Me.ttdt = New System.Windows.Forms.TextBox()
        Me.ttdt.Name = "ttdt"
        view.Controls.Add(Me.ttdt)
        Me.tbid = New System.Windows.Forms.TextBox()
        Me.tbid.Name = "tbid"
        view.Controls.Add(Me.tbid)
        Me.tslip = New System.Windows.Forms.TextBox()
        Me.tslip.Name = "tslip"
        view.Controls.Add(Me.tslip)
        Me.tamt = New System.Windows.Forms.TextBox()
        Me.tamt.Name = "tamt"
        view.Controls.Add(Me.tamt)
        Me.ttid = New System.Windows.Forms.TextBox()
        Me.ttid.Name = "ttid"
        view.Controls.Add(Me.ttid)
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.GroupBox5.Text = "GroupBox5"
        Me.GroupBox5.Name = "GroupBox5"
        view.Controls.Add(Me.GroupBox5)
        Me.ListBox4 = New System.Windows.Forms.ListBox()
        Me.ListBox4.Name = "ListBox4"
        view.Controls.Add(Me.ListBox4)
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.TextBox9.Name = "TextBox9"
        view.Controls.Add(Me.TextBox9)
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button1.Text = "Button1"
        Me.Button1.Name = "Button1"
        view.Controls.Add(Me.Button1)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox1.Text = "GroupBox1"
        Me.GroupBox1.Name = "GroupBox1"
        view.Controls.Add(Me.GroupBox1)
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button4.Text = "Button4"
        Me.Button4.Name = "Button4"
        view.Controls.Add(Me.Button4)
        ' The two searches in their group boxes, which Button1, Button10 and Button20 show and hide:
        ' the bank's sheet (GroupBox4) and the applications (GroupBox5), each with its fields, the
        ' values found, the boxes of the row shown and its first, previous, next and last buttons.
        Dim search4 As New System.Windows.Forms.FlowLayoutPanel()
        search4.Dock = System.Windows.Forms.DockStyle.Fill
        search4.Controls.AddRange(New System.Windows.Forms.Control() {Me.ListBox2, Me.TextBox1, Me.ListBox1, Me.tbid, Me.ttid, Me.ttdt, Me.tamt, Me.tfno, Me.tfna, Me.tslip, Me.Button16, Me.Button15, Me.Button14, Me.Button13})
        Me.GroupBox4.Controls.Add(search4)
        Me.GroupBox4.Size = New System.Drawing.Size(860, 240)
        Dim search5 As New System.Windows.Forms.FlowLayoutPanel()
        search5.Dock = System.Windows.Forms.DockStyle.Fill
        search5.Controls.AddRange(New System.Windows.Forms.Control() {Me.ListBox3, Me.TextBox9, Me.ListBox4, Me.tcname, Me.tfather, Me.tdob, Me.tmob, Me.tmail, Me.treg, Me.tdtr, Me.Button2, Me.Button3, Me.Button11, Me.Button12})
        Me.GroupBox5.Controls.Add(search5)
        Me.GroupBox5.Size = New System.Drawing.Size(860, 240)
        Me.Controls.Add(view)
        Me.Name = "axis"
        Me.Text = "axis"
        Me.ClientSize = New System.Drawing.Size(900, 600)
    End Sub
End Class
