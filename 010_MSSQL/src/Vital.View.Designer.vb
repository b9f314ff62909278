' The plainest view of Vital: its form layout (designer) is not in the checkout, so each control
' the code declares is created here and shown in one scrolling flow, named after itself.
Partial Class Vital

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim view As New System.Windows.Forms.FlowLayoutPanel()
        view.Dock = System.Windows.Forms.DockStyle.Fill
        view.AutoScroll = True
        Me.i2 = New System.Windows.Forms.TextBox()
        Me.i2.Name = "i2"
        view.Controls.Add(Me.i2)
        Me.i1 = New System.Windows.Forms.TextBox()
        Me.i1.Name = "i1"
        view.Controls.Add(Me.i1)
        Me.i8 = New System.Windows.Forms.TextBox()
        Me.i8.Name = "i8"
        view.Controls.Add(Me.i8)
        Me.i6 = New System.Windows.Forms.TextBox()
        Me.i6.Name = "i6"
        view.Controls.Add(Me.i6)
        Me.i7 = New System.Windows.Forms.TextBox()
        Me.i7.Name = "i7"
        view.Controls.Add(Me.i7)
        Me.i5 = New System.Windows.Forms.TextBox()
        Me.i5.Name = "i5"
        view.Controls.Add(Me.i5)
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label50.Name = "Label50"
        Me.Label50.Text = "Label50"
        view.Controls.Add(Me.Label50)
        Me.n6 = New System.Windows.Forms.TextBox()
        Me.n6.Name = "n6"
        view.Controls.Add(Me.n6)
        Me.famount = New System.Windows.Forms.TextBox()
        Me.famount.Name = "famount"
        view.Controls.Add(Me.famount)
        Me.n5 = New System.Windows.Forms.TextBox()
        Me.n5.Name = "n5"
        view.Controls.Add(Me.n5)
        Me.n4 = New System.Windows.Forms.TextBox()
        Me.n4.Name = "n4"
        view.Controls.Add(Me.n4)
        Me.n2 = New System.Windows.Forms.TextBox()
        Me.n2.Name = "n2"
        view.Controls.Add(Me.n2)
        Me.n3 = New System.Windows.Forms.TextBox()
        Me.n3.Name = "n3"
        view.Controls.Add(Me.n3)
        Me.n1 = New System.Windows.Forms.TextBox()
        Me.n1.Name = "n1"
        view.Controls.Add(Me.n1)
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label36.Name = "Label36"
        Me.Label36.Text = "Label36"
        view.Controls.Add(Me.Label36)
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label46.Name = "Label46"
        Me.Label46.Text = "Label46"
        view.Controls.Add(Me.Label46)
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label45.Name = "Label45"
        Me.Label45.Text = "Label45"
        view.Controls.Add(Me.Label45)
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label8.Name = "Label8"
        Me.Label8.Text = "Label8"
        view.Controls.Add(Me.Label8)
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label12.Name = "Label12"
        Me.Label12.Text = "Label12"
        view.Controls.Add(Me.Label12)
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel3.Name = "Panel3"
        view.Controls.Add(Me.Panel3)
        Me.Button21 = New System.Windows.Forms.Button()
        Me.Button21.Name = "Button21"
        Me.Button21.Text = "Button21"
        view.Controls.Add(Me.Button21)
        Me.Label85 = New System.Windows.Forms.Label()
        Me.Label85.Name = "Label85"
        Me.Label85.Text = "Label85"
        view.Controls.Add(Me.Label85)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel1.Name = "Panel1"
        view.Controls.Add(Me.Panel1)
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel2.Name = "Panel2"
        view.Controls.Add(Me.Panel2)
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button1.Name = "Button1"
        Me.Button1.Text = "Button1"
        view.Controls.Add(Me.Button1)
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button2.Name = "Button2"
        Me.Button2.Text = "Button2"
        view.Controls.Add(Me.Button2)
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button3.Name = "Button3"
        Me.Button3.Text = "Button3"
        view.Controls.Add(Me.Button3)
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.TestPlansBindingSource = New System.Windows.Forms.BindingSource()
        Me.TestcentresQBindingSource = New System.Windows.Forms.BindingSource()
        Me.StudycentresQBindingSource = New System.Windows.Forms.BindingSource()
        Me.RegAddressesQBindingSource = New System.Windows.Forms.BindingSource()
        Me.ProgramsQBindingSource = New System.Windows.Forms.BindingSource()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Label1"
        view.Controls.Add(Me.Label1)
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Panel5.Name = "Panel5"
        view.Controls.Add(Me.Panel5)
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Text = "GroupBox7"
        view.Controls.Add(Me.GroupBox7)
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label66.Name = "Label66"
        Me.Label66.Text = "Label66"
        view.Controls.Add(Me.Label66)
        Me.sp4 = New System.Windows.Forms.TextBox()
        Me.sp4.Name = "sp4"
        view.Controls.Add(Me.sp4)
        Me.sp3 = New System.Windows.Forms.TextBox()
        Me.sp3.Name = "sp3"
        view.Controls.Add(Me.sp3)
        Me.sp2 = New System.Windows.Forms.TextBox()
        Me.sp2.Name = "sp2"
        view.Controls.Add(Me.sp2)
        Me.sp1 = New System.Windows.Forms.TextBox()
        Me.sp1.Name = "sp1"
        view.Controls.Add(Me.sp1)
        Me.sp6 = New System.Windows.Forms.TextBox()
        Me.sp6.Name = "sp6"
        view.Controls.Add(Me.sp6)
        Me.sp5 = New System.Windows.Forms.TextBox()
        Me.sp5.Name = "sp5"
        view.Controls.Add(Me.sp5)
        Me.scity = New System.Windows.Forms.TextBox()
        Me.scity.Name = "scity"
        view.Controls.Add(Me.scity)
        Me.sadd = New System.Windows.Forms.TextBox()
        Me.sadd.Name = "sadd"
        view.Controls.Add(Me.sadd)
        Me.sname = New System.Windows.Forms.TextBox()
        Me.sname.Name = "sname"
        view.Controls.Add(Me.sname)
        Me.sstate = New System.Windows.Forms.ComboBox()
        Me.sstate.Name = "sstate"
        view.Controls.Add(Me.sstate)
        Me.szonename = New System.Windows.Forms.TextBox()
        Me.szonename.Name = "szonename"
        view.Controls.Add(Me.szonename)
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label44.Name = "Label44"
        Me.Label44.Text = "Label44"
        view.Controls.Add(Me.Label44)
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label48.Name = "Label48"
        Me.Label48.Text = "Label48"
        view.Controls.Add(Me.Label48)
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Label2"
        view.Controls.Add(Me.Label2)
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button11.Name = "Button11"
        Me.Button11.Text = "Button11"
        view.Controls.Add(Me.Button11)
        Me.szonecode = New System.Windows.Forms.TextBox()
        Me.szonecode.Name = "szonecode"
        view.Controls.Add(Me.szonecode)
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Button12.Name = "Button12"
        Me.Button12.Text = "Button12"
        view.Controls.Add(Me.Button12)
        Me.peno = New System.Windows.Forms.TextBox()
        Me.peno.Name = "peno"
        view.Controls.Add(Me.peno)
        Me.t3 = New System.Windows.Forms.TextBox()
        Me.t3.Name = "t3"
        view.Controls.Add(Me.t3)
        Me.s2 = New System.Windows.Forms.TextBox()
        Me.s2.Name = "s2"
        view.Controls.Add(Me.s2)
        Me.s1 = New System.Windows.Forms.TextBox()
        Me.s1.Name = "s1"
        view.Controls.Add(Me.s1)
        Me.t2 = New System.Windows.Forms.TextBox()
        Me.t2.Name = "t2"
        view.Controls.Add(Me.t2)
        Me.t1 = New System.Windows.Forms.TextBox()
        Me.t1.Name = "t1"
        view.Controls.Add(Me.t1)
        Me.m2 = New System.Windows.Forms.TextBox()
        Me.m2.Name = "m2"
        view.Controls.Add(Me.m2)
        Me.m1 = New System.Windows.Forms.TextBox()
        Me.m1.Name = "m1"
        view.Controls.Add(Me.m1)
        Me.d2 = New System.Windows.Forms.TextBox()
        Me.d2.Name = "d2"
        view.Controls.Add(Me.d2)
        Me.d1 = New System.Windows.Forms.TextBox()
        Me.d1.Name = "d1"
        view.Controls.Add(Me.d1)
        Me.y4 = New System.Windows.Forms.TextBox()
        Me.y4.Name = "y4"
        view.Controls.Add(Me.y4)
        Me.y2 = New System.Windows.Forms.TextBox()
        Me.y2.Name = "y2"
        view.Controls.Add(Me.y2)
        Me.y3 = New System.Windows.Forms.TextBox()
        Me.y3.Name = "y3"
        view.Controls.Add(Me.y3)
        Me.y1 = New System.Windows.Forms.TextBox()
        Me.y1.Name = "y1"
        view.Controls.Add(Me.y1)
        Me.p1 = New System.Windows.Forms.TextBox()
        Me.p1.Name = "p1"
        view.Controls.Add(Me.p1)
        Me.p2 = New System.Windows.Forms.TextBox()
        Me.p2.Name = "p2"
        view.Controls.Add(Me.p2)
        Me.p3 = New System.Windows.Forms.TextBox()
        Me.p3.Name = "p3"
        view.Controls.Add(Me.p3)
        Me.p4 = New System.Windows.Forms.TextBox()
        Me.p4.Name = "p4"
        view.Controls.Add(Me.p4)
        Me.c1 = New System.Windows.Forms.TextBox()
        Me.c1.Name = "c1"
        view.Controls.Add(Me.c1)
        Me.c2 = New System.Windows.Forms.TextBox()
        Me.c2.Name = "c2"
        view.Controls.Add(Me.c2)
        Me.cname = New System.Windows.Forms.TextBox()
        Me.cname.Name = "cname"
        view.Controls.Add(Me.cname)
        Me.fname = New System.Windows.Forms.TextBox()
        Me.fname.Name = "fname"
        view.Controls.Add(Me.fname)
        Me.s = New System.Windows.Forms.TextBox()
        Me.s.Name = "s"
        view.Controls.Add(Me.s)
        Me.email = New System.Windows.Forms.TextBox()
        Me.email.Name = "email"
        view.Controls.Add(Me.email)
        Me.pmob = New System.Windows.Forms.TextBox()
        Me.pmob.Name = "pmob"
        view.Controls.Add(Me.pmob)
        Me.add1 = New System.Windows.Forms.TextBox()
        Me.add1.Name = "add1"
        view.Controls.Add(Me.add1)
        Me.add2 = New System.Windows.Forms.TextBox()
        Me.add2.Name = "add2"
        view.Controls.Add(Me.add2)
        Me.ccity = New System.Windows.Forms.TextBox()
        Me.ccity.Name = "ccity"
        view.Controls.Add(Me.ccity)
        Me.state = New System.Windows.Forms.ComboBox()
        Me.state.Name = "state"
        view.Controls.Add(Me.state)
        Me.cmode = New System.Windows.Forms.ComboBox()
        Me.cmode.Name = "cmode"
        view.Controls.Add(Me.cmode)
        Me.cbank = New System.Windows.Forms.ComboBox()
        Me.cbank.Name = "cbank"
        view.Controls.Add(Me.cbank)
        Me.tform = New System.Windows.Forms.TextBox()
        Me.tform.Name = "tform"
        view.Controls.Add(Me.tform)
        Me.i3 = New System.Windows.Forms.TextBox()
        Me.i3.Name = "i3"
        view.Controls.Add(Me.i3)
        Me.i4 = New System.Windows.Forms.TextBox()
        Me.i4.Name = "i4"
        view.Controls.Add(Me.i4)
        Me.Controls.Add(view)
        Me.Text = "Vital"
    End Sub
End Class
