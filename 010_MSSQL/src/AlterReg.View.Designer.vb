' The plainest view of AlterReg: its form layout (designer) is not in the checkout, so each control
' the code declares is created here and shown in one scrolling flow, named after itself.
Partial Class AlterReg

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim view As New System.Windows.Forms.FlowLayoutPanel()
        view.Dock = System.Windows.Forms.DockStyle.Fill
        view.AutoScroll = True
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button9.Name = "Button9"
        Me.Button9.Text = "Button9"
        view.Controls.Add(Me.Button9)
        Me.cmode = New System.Windows.Forms.ComboBox()
        Me.cmode.Name = "cmode"
        view.Controls.Add(Me.cmode)
        Me.i4 = New System.Windows.Forms.TextBox()
        Me.i4.Name = "i4"
        view.Controls.Add(Me.i4)
        Me.i3 = New System.Windows.Forms.TextBox()
        Me.i3.Name = "i3"
        view.Controls.Add(Me.i3)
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
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button3.Name = "Button3"
        Me.Button3.Text = "Button3"
        view.Controls.Add(Me.Button3)
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button2.Name = "Button2"
        Me.Button2.Text = "Button2"
        view.Controls.Add(Me.Button2)
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button1.Name = "Button1"
        Me.Button1.Text = "Button1"
        view.Controls.Add(Me.Button1)
        Me.s = New System.Windows.Forms.TextBox()
        Me.s.Name = "s"
        view.Controls.Add(Me.s)
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button8.Name = "Button8"
        Me.Button8.Text = "Button8"
        view.Controls.Add(Me.Button8)
        Me.b4 = New System.Windows.Forms.TextBox()
        Me.b4.Name = "b4"
        view.Controls.Add(Me.b4)
        Me.b3 = New System.Windows.Forms.TextBox()
        Me.b3.Name = "b3"
        view.Controls.Add(Me.b3)
        Me.b2 = New System.Windows.Forms.TextBox()
        Me.b2.Name = "b2"
        view.Controls.Add(Me.b2)
        Me.b1 = New System.Windows.Forms.TextBox()
        Me.b1.Name = "b1"
        view.Controls.Add(Me.b1)
        Me.b8 = New System.Windows.Forms.TextBox()
        Me.b8.Name = "b8"
        view.Controls.Add(Me.b8)
        Me.b6 = New System.Windows.Forms.TextBox()
        Me.b6.Name = "b6"
        view.Controls.Add(Me.b6)
        Me.b7 = New System.Windows.Forms.TextBox()
        Me.b7.Name = "b7"
        view.Controls.Add(Me.b7)
        Me.b5 = New System.Windows.Forms.TextBox()
        Me.b5.Name = "b5"
        view.Controls.Add(Me.b5)
        Me.fname = New System.Windows.Forms.TextBox()
        Me.fname.Name = "fname"
        view.Controls.Add(Me.fname)
        Me.cname = New System.Windows.Forms.TextBox()
        Me.cname.Name = "cname"
        view.Controls.Add(Me.cname)
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label47.Name = "Label47"
        Me.Label47.Text = "Label47"
        view.Controls.Add(Me.Label47)
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label55.Name = "Label55"
        Me.Label55.Text = "Label55"
        view.Controls.Add(Me.Label55)
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label59.Name = "Label59"
        Me.Label59.Text = "Label59"
        view.Controls.Add(Me.Label59)
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label60.Name = "Label60"
        Me.Label60.Text = "Label60"
        view.Controls.Add(Me.Label60)
        Me.Label69 = New System.Windows.Forms.Label()
        Me.Label69.Name = "Label69"
        Me.Label69.Text = "Label69"
        view.Controls.Add(Me.Label69)
        Me.Label70 = New System.Windows.Forms.Label()
        Me.Label70.Name = "Label70"
        Me.Label70.Text = "Label70"
        view.Controls.Add(Me.Label70)
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label18.Name = "Label18"
        Me.Label18.Text = "Label18"
        view.Controls.Add(Me.Label18)
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label21.Name = "Label21"
        Me.Label21.Text = "Label21"
        view.Controls.Add(Me.Label21)
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.Panel9.Name = "Panel9"
        view.Controls.Add(Me.Panel9)
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Panel5.Name = "Panel5"
        view.Controls.Add(Me.Panel5)
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Text = "GroupBox7"
        view.Controls.Add(Me.GroupBox7)
        Me.schdist = New System.Windows.Forms.ComboBox()
        Me.schdist.Name = "schdist"
        view.Controls.Add(Me.schdist)
        Me.sboard = New System.Windows.Forms.TextBox()
        Me.sboard.Name = "sboard"
        view.Controls.Add(Me.sboard)
        Me.schPO = New System.Windows.Forms.ComboBox()
        Me.schPO.Name = "schPO"
        view.Controls.Add(Me.schPO)
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label11.Name = "Label11"
        Me.Label11.Text = "Label11"
        view.Controls.Add(Me.Label11)
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label17.Name = "Label17"
        Me.Label17.Text = "Label17"
        view.Controls.Add(Me.Label17)
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label16.Name = "Label16"
        Me.Label16.Text = "Label16"
        view.Controls.Add(Me.Label16)
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label14.Name = "Label14"
        Me.Label14.Text = "Label14"
        view.Controls.Add(Me.Label14)
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label13.Name = "Label13"
        Me.Label13.Text = "Label13"
        view.Controls.Add(Me.Label13)
        Me.FTSch = New System.Windows.Forms.TextBox()
        Me.FTSch.Name = "FTSch"
        view.Controls.Add(Me.FTSch)
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Button12.Name = "Button12"
        Me.Button12.Text = "Button12"
        view.Controls.Add(Me.Button12)
        Me.szonecode = New System.Windows.Forms.TextBox()
        Me.szonecode.Name = "szonecode"
        view.Controls.Add(Me.szonecode)
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button11.Name = "Button11"
        Me.Button11.Text = "Button11"
        view.Controls.Add(Me.Button11)
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Label2"
        view.Controls.Add(Me.Label2)
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label48.Name = "Label48"
        Me.Label48.Text = "Label48"
        view.Controls.Add(Me.Label48)
        Me.sstate = New System.Windows.Forms.ComboBox()
        Me.sstate.Name = "sstate"
        view.Controls.Add(Me.sstate)
        Me.szonename = New System.Windows.Forms.TextBox()
        Me.szonename.Name = "szonename"
        view.Controls.Add(Me.szonename)
        Me.scity = New System.Windows.Forms.TextBox()
        Me.scity.Name = "scity"
        view.Controls.Add(Me.scity)
        Me.sadd = New System.Windows.Forms.TextBox()
        Me.sadd.Name = "sadd"
        view.Controls.Add(Me.sadd)
        Me.sname = New System.Windows.Forms.TextBox()
        Me.sname.Name = "sname"
        view.Controls.Add(Me.sname)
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
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label27.Name = "Label27"
        Me.Label27.Text = "Label27"
        view.Controls.Add(Me.Label27)
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label44.Name = "Label44"
        Me.Label44.Text = "Label44"
        view.Controls.Add(Me.Label44)
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Text = "GroupBox6"
        view.Controls.Add(Me.GroupBox6)
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label31.Name = "Label31"
        Me.Label31.Text = "Label31"
        view.Controls.Add(Me.Label31)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Label1"
        view.Controls.Add(Me.Label1)
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label12.Name = "Label12"
        Me.Label12.Text = "Label12"
        view.Controls.Add(Me.Label12)
        Me.ccity = New System.Windows.Forms.TextBox()
        Me.ccity.Name = "ccity"
        view.Controls.Add(Me.ccity)
        Me.state = New System.Windows.Forms.ComboBox()
        Me.state.Name = "state"
        view.Controls.Add(Me.state)
        Me.add2 = New System.Windows.Forms.TextBox()
        Me.add2.Name = "add2"
        view.Controls.Add(Me.add2)
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label23.Name = "Label23"
        Me.Label23.Text = "Label23"
        view.Controls.Add(Me.Label23)
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label20.Name = "Label20"
        Me.Label20.Text = "Label20"
        view.Controls.Add(Me.Label20)
        Me.ap4 = New System.Windows.Forms.TextBox()
        Me.ap4.Name = "ap4"
        view.Controls.Add(Me.ap4)
        Me.ap3 = New System.Windows.Forms.TextBox()
        Me.ap3.Name = "ap3"
        view.Controls.Add(Me.ap3)
        Me.ap2 = New System.Windows.Forms.TextBox()
        Me.ap2.Name = "ap2"
        view.Controls.Add(Me.ap2)
        Me.ap1 = New System.Windows.Forms.TextBox()
        Me.ap1.Name = "ap1"
        view.Controls.Add(Me.ap1)
        Me.ap6 = New System.Windows.Forms.TextBox()
        Me.ap6.Name = "ap6"
        view.Controls.Add(Me.ap6)
        Me.ap5 = New System.Windows.Forms.TextBox()
        Me.ap5.Name = "ap5"
        view.Controls.Add(Me.ap5)
        Me.email = New System.Windows.Forms.TextBox()
        Me.email.Name = "email"
        view.Controls.Add(Me.email)
        Me.mob10 = New System.Windows.Forms.TextBox()
        Me.mob10.Name = "mob10"
        view.Controls.Add(Me.mob10)
        Me.mob9 = New System.Windows.Forms.TextBox()
        Me.mob9.Name = "mob9"
        view.Controls.Add(Me.mob9)
        Me.mob8 = New System.Windows.Forms.TextBox()
        Me.mob8.Name = "mob8"
        view.Controls.Add(Me.mob8)
        Me.mob6 = New System.Windows.Forms.TextBox()
        Me.mob6.Name = "mob6"
        view.Controls.Add(Me.mob6)
        Me.mob7 = New System.Windows.Forms.TextBox()
        Me.mob7.Name = "mob7"
        view.Controls.Add(Me.mob7)
        Me.mob5 = New System.Windows.Forms.TextBox()
        Me.mob5.Name = "mob5"
        view.Controls.Add(Me.mob5)
        Me.mob4 = New System.Windows.Forms.TextBox()
        Me.mob4.Name = "mob4"
        view.Controls.Add(Me.mob4)
        Me.mob2 = New System.Windows.Forms.TextBox()
        Me.mob2.Name = "mob2"
        view.Controls.Add(Me.mob2)
        Me.mob3 = New System.Windows.Forms.TextBox()
        Me.mob3.Name = "mob3"
        view.Controls.Add(Me.mob3)
        Me.mob1 = New System.Windows.Forms.TextBox()
        Me.mob1.Name = "mob1"
        view.Controls.Add(Me.mob1)
        Me.add1 = New System.Windows.Forms.TextBox()
        Me.add1.Name = "add1"
        view.Controls.Add(Me.add1)
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label15.Name = "Label15"
        Me.Label15.Text = "Label15"
        view.Controls.Add(Me.Label15)
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label32.Name = "Label32"
        Me.Label32.Text = "Label32"
        view.Controls.Add(Me.Label32)
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Text = "GroupBox5"
        view.Controls.Add(Me.GroupBox5)
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label52.Name = "Label52"
        Me.Label52.Text = "Label52"
        view.Controls.Add(Me.Label52)
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label28.Name = "Label28"
        Me.Label28.Text = "Label28"
        view.Controls.Add(Me.Label28)
        Me.ttoday = New System.Windows.Forms.TextBox()
        Me.ttoday.Name = "ttoday"
        view.Controls.Add(Me.ttoday)
        Me.cbank = New System.Windows.Forms.ComboBox()
        Me.cbank.Name = "cbank"
        view.Controls.Add(Me.cbank)
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label51.Name = "Label51"
        Me.Label51.Text = "Label51"
        view.Controls.Add(Me.Label51)
        Me.trby = New System.Windows.Forms.TextBox()
        Me.trby.Name = "trby"
        view.Controls.Add(Me.trby)
        Me.prno = New System.Windows.Forms.TextBox()
        Me.prno.Name = "prno"
        view.Controls.Add(Me.prno)
        Me.pmob = New System.Windows.Forms.TextBox()
        Me.pmob.Name = "pmob"
        view.Controls.Add(Me.pmob)
        Me.Controls.Add(view)
        Me.Text = "AlterReg"
    End Sub
End Class
