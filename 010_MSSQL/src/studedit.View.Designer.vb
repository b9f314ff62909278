' The plainest view of studedit: its form layout (designer) is not in the checkout, so each control
' the code declares is created here and shown in one scrolling flow, named after itself.
Partial Class studedit

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim view As New System.Windows.Forms.FlowLayoutPanel()
        view.Dock = System.Windows.Forms.DockStyle.Fill
        view.AutoScroll = True
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button5.Name = "Button5"
        Me.Button5.Text = "Last"
        view.Controls.Add(Me.Button5)
        Me.tmma = New System.Windows.Forms.TextBox()
        Me.tmma.Name = "tmma"
        view.Controls.Add(Me.tmma)
        Me.tfma = New System.Windows.Forms.TextBox()
        Me.tfma.Name = "tfma"
        view.Controls.Add(Me.tfma)
        Me.tsma = New System.Windows.Forms.TextBox()
        Me.tsma.Name = "tsma"
        view.Controls.Add(Me.tsma)
        Me.tmmo = New System.Windows.Forms.TextBox()
        Me.tmmo.Name = "tmmo"
        view.Controls.Add(Me.tmmo)
        Me.tfmo = New System.Windows.Forms.TextBox()
        Me.tfmo.Name = "tfmo"
        view.Controls.Add(Me.tfmo)
        Me.tsmo = New System.Windows.Forms.TextBox()
        Me.tsmo.Name = "tsmo"
        view.Controls.Add(Me.tsmo)
        Me.tlp = New System.Windows.Forms.TextBox()
        Me.tlp.Name = "tlp"
        view.Controls.Add(Me.tlp)
        Me.tlc = New System.Windows.Forms.TextBox()
        Me.tlc.Name = "tlc"
        view.Controls.Add(Me.tlc)
        Me.tla2 = New System.Windows.Forms.TextBox()
        Me.tla2.Name = "tla2"
        view.Controls.Add(Me.tla2)
        Me.tla1 = New System.Windows.Forms.TextBox()
        Me.tla1.Name = "tla1"
        view.Controls.Add(Me.tla1)
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Text = "GroupBox2"
        view.Controls.Add(Me.GroupBox2)
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button1.Name = "Button1"
        Me.Button1.Text = "Find"
        view.Controls.Add(Me.Button1)
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label13.Name = "Label13"
        Me.Label13.Text = "Enrollment No"
        view.Controls.Add(Me.Label13)
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button4.Name = "Button4"
        Me.Button4.Text = "Next"
        view.Controls.Add(Me.Button4)
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button3.Name = "Button3"
        Me.Button3.Text = "Prev"
        view.Controls.Add(Me.Button3)
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button2.Name = "Button2"
        Me.Button2.Text = "First"
        view.Controls.Add(Me.Button2)
        Me.tpp = New System.Windows.Forms.TextBox()
        Me.tpp.Name = "tpp"
        view.Controls.Add(Me.tpp)
        Me.tpc = New System.Windows.Forms.TextBox()
        Me.tpc.Name = "tpc"
        view.Controls.Add(Me.tpc)
        Me.tpa2 = New System.Windows.Forms.TextBox()
        Me.tpa2.Name = "tpa2"
        view.Controls.Add(Me.tpa2)
        Me.tpa1 = New System.Windows.Forms.TextBox()
        Me.tpa1.Name = "tpa1"
        view.Controls.Add(Me.tpa1)
        Me.tmp = New System.Windows.Forms.TextBox()
        Me.tmp.Name = "tmp"
        view.Controls.Add(Me.tmp)
        Me.tmc = New System.Windows.Forms.TextBox()
        Me.tmc.Name = "tmc"
        view.Controls.Add(Me.tmc)
        Me.tma2 = New System.Windows.Forms.TextBox()
        Me.tma2.Name = "tma2"
        view.Controls.Add(Me.tma2)
        Me.tma1 = New System.Windows.Forms.TextBox()
        Me.tma1.Name = "tma1"
        view.Controls.Add(Me.tma1)
        Me.tmname = New System.Windows.Forms.TextBox()
        Me.tmname.Name = "tmname"
        view.Controls.Add(Me.tmname)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Text = "GroupBox1"
        view.Controls.Add(Me.GroupBox1)
        Me.tfname = New System.Windows.Forms.TextBox()
        Me.tfname.Name = "tfname"
        view.Controls.Add(Me.tfname)
        Me.tsname = New System.Windows.Forms.TextBox()
        Me.tsname.Name = "tsname"
        view.Controls.Add(Me.tsname)
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label12.Name = "Label12"
        Me.Label12.Text = "Label12"
        view.Controls.Add(Me.Label12)
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label11.Name = "Label11"
        Me.Label11.Text = "Label11"
        view.Controls.Add(Me.Label11)
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label10.Name = "Label10"
        Me.Label10.Text = "Label10"
        view.Controls.Add(Me.Label10)
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label9.Name = "Label9"
        Me.Label9.Text = "Label9"
        view.Controls.Add(Me.Label9)
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label8.Name = "Label8"
        Me.Label8.Text = "Label8"
        view.Controls.Add(Me.Label8)
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label7.Name = "Label7"
        Me.Label7.Text = "Label7"
        view.Controls.Add(Me.Label7)
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "Label6"
        view.Controls.Add(Me.Label6)
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "Label5"
        view.Controls.Add(Me.Label5)
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Label4"
        view.Controls.Add(Me.Label4)
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Label3"
        view.Controls.Add(Me.Label3)
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Label2"
        view.Controls.Add(Me.Label2)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Label1"
        view.Controls.Add(Me.Label1)
        Me.lsid = New System.Windows.Forms.Label()
        Me.lsid.Name = "lsid"
        Me.lsid.Text = "lsid"
        view.Controls.Add(Me.lsid)
        Me.tls = New System.Windows.Forms.TextBox()
        Me.tls.Name = "tls"
        view.Controls.Add(Me.tls)
        Me.tms = New System.Windows.Forms.TextBox()
        Me.tms.Name = "tms"
        view.Controls.Add(Me.tms)
        Me.tps = New System.Windows.Forms.TextBox()
        Me.tps.Name = "tps"
        view.Controls.Add(Me.tps)
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button6.Name = "Button6"
        Me.Button6.Text = "Save"
        view.Controls.Add(Me.Button6)
        Me.lrec = New System.Windows.Forms.Label()
        Me.lrec.Name = "lrec"
        Me.lrec.Text = "lrec"
        view.Controls.Add(Me.lrec)
        Me.teno = New System.Windows.Forms.TextBox()
        Me.teno.Name = "teno"
        view.Controls.Add(Me.teno)
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Text = "TabPage4"
        view.Controls.Add(Me.TabPage4)
        Me.tme = New System.Windows.Forms.TextBox()
        Me.tme.Name = "tme"
        view.Controls.Add(Me.tme)
        Me.tml = New System.Windows.Forms.TextBox()
        Me.tml.Name = "tml"
        view.Controls.Add(Me.tml)
        Me.tmph = New System.Windows.Forms.TextBox()
        Me.tmph.Name = "tmph"
        view.Controls.Add(Me.tmph)
        Me.tmo3 = New System.Windows.Forms.TextBox()
        Me.tmo3.Name = "tmo3"
        view.Controls.Add(Me.tmo3)
        Me.tmo2 = New System.Windows.Forms.TextBox()
        Me.tmo2.Name = "tmo2"
        view.Controls.Add(Me.tmo2)
        Me.tmo1 = New System.Windows.Forms.TextBox()
        Me.tmo1.Name = "tmo1"
        view.Controls.Add(Me.tmo1)
        Me.tmog = New System.Windows.Forms.TextBox()
        Me.tmog.Name = "tmog"
        view.Controls.Add(Me.tmog)
        Me.tmd = New System.Windows.Forms.TextBox()
        Me.tmd.Name = "tmd"
        view.Controls.Add(Me.tmd)
        Me.tmoc = New System.Windows.Forms.TextBox()
        Me.tmoc.Name = "tmoc"
        view.Controls.Add(Me.tmoc)
        Me.tmq = New System.Windows.Forms.TextBox()
        Me.tmq.Name = "tmq"
        view.Controls.Add(Me.tmq)
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label46.Name = "Label46"
        Me.Label46.Text = "Label46"
        view.Controls.Add(Me.Label46)
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label47.Name = "Label47"
        Me.Label47.Text = "Label47"
        view.Controls.Add(Me.Label47)
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label48.Name = "Label48"
        Me.Label48.Text = "Label48"
        view.Controls.Add(Me.Label48)
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label49.Name = "Label49"
        Me.Label49.Text = "Label49"
        view.Controls.Add(Me.Label49)
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label50.Name = "Label50"
        Me.Label50.Text = "Label50"
        view.Controls.Add(Me.Label50)
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label51.Name = "Label51"
        Me.Label51.Text = "Label51"
        view.Controls.Add(Me.Label51)
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label52.Name = "Label52"
        Me.Label52.Text = "Label52"
        view.Controls.Add(Me.Label52)
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label53.Name = "Label53"
        Me.Label53.Text = "Label53"
        view.Controls.Add(Me.Label53)
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Text = "TabPage3"
        view.Controls.Add(Me.TabPage3)
        Me.tfl = New System.Windows.Forms.TextBox()
        Me.tfl.Name = "tfl"
        view.Controls.Add(Me.tfl)
        Me.tfe = New System.Windows.Forms.TextBox()
        Me.tfe.Name = "tfe"
        view.Controls.Add(Me.tfe)
        Me.tfph = New System.Windows.Forms.TextBox()
        Me.tfph.Name = "tfph"
        view.Controls.Add(Me.tfph)
        Me.tfo3 = New System.Windows.Forms.TextBox()
        Me.tfo3.Name = "tfo3"
        view.Controls.Add(Me.tfo3)
        Me.tfo2 = New System.Windows.Forms.TextBox()
        Me.tfo2.Name = "tfo2"
        view.Controls.Add(Me.tfo2)
        Me.tfo1 = New System.Windows.Forms.TextBox()
        Me.tfo1.Name = "tfo1"
        view.Controls.Add(Me.tfo1)
        Me.tfog = New System.Windows.Forms.TextBox()
        Me.tfog.Name = "tfog"
        view.Controls.Add(Me.tfog)
        Me.tfd = New System.Windows.Forms.TextBox()
        Me.tfd.Name = "tfd"
        view.Controls.Add(Me.tfd)
        Me.tfoc = New System.Windows.Forms.TextBox()
        Me.tfoc.Name = "tfoc"
        view.Controls.Add(Me.tfoc)
        Me.tfq = New System.Windows.Forms.TextBox()
        Me.tfq.Name = "tfq"
        view.Controls.Add(Me.tfq)
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label45.Name = "Label45"
        Me.Label45.Text = "Label45"
        view.Controls.Add(Me.Label45)
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label44.Name = "Label44"
        Me.Label44.Text = "Label44"
        view.Controls.Add(Me.Label44)
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label43.Name = "Label43"
        Me.Label43.Text = "Label43"
        view.Controls.Add(Me.Label43)
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label42.Name = "Label42"
        Me.Label42.Text = "Label42"
        view.Controls.Add(Me.Label42)
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label41.Name = "Label41"
        Me.Label41.Text = "Label41"
        view.Controls.Add(Me.Label41)
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label40.Name = "Label40"
        Me.Label40.Text = "Label40"
        view.Controls.Add(Me.Label40)
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label39.Name = "Label39"
        Me.Label39.Text = "Label39"
        view.Controls.Add(Me.Label39)
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label38.Name = "Label38"
        Me.Label38.Text = "Label38"
        view.Controls.Add(Me.Label38)
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Text = "TabPage2"
        view.Controls.Add(Me.TabPage2)
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Text = "GroupBox4"
        view.Controls.Add(Me.GroupBox4)
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        view.Controls.Add(Me.TableLayoutPanel1)
        Me.p12 = New System.Windows.Forms.TextBox()
        Me.p12.Name = "p12"
        view.Controls.Add(Me.p12)
        Me.p11 = New System.Windows.Forms.TextBox()
        Me.p11.Name = "p11"
        view.Controls.Add(Me.p11)
        Me.p10 = New System.Windows.Forms.TextBox()
        Me.p10.Name = "p10"
        view.Controls.Add(Me.p10)
        Me.p9 = New System.Windows.Forms.TextBox()
        Me.p9.Name = "p9"
        view.Controls.Add(Me.p9)
        Me.p8 = New System.Windows.Forms.TextBox()
        Me.p8.Name = "p8"
        view.Controls.Add(Me.p8)
        Me.c8 = New System.Windows.Forms.ComboBox()
        Me.c8.Name = "c8"
        view.Controls.Add(Me.c8)
        Me.p7 = New System.Windows.Forms.TextBox()
        Me.p7.Name = "p7"
        view.Controls.Add(Me.p7)
        Me.p6 = New System.Windows.Forms.TextBox()
        Me.p6.Name = "p6"
        view.Controls.Add(Me.p6)
        Me.c6 = New System.Windows.Forms.ComboBox()
        Me.c6.Name = "c6"
        view.Controls.Add(Me.c6)
        Me.c5 = New System.Windows.Forms.ComboBox()
        Me.c5.Name = "c5"
        view.Controls.Add(Me.c5)
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label27.Name = "Label27"
        Me.Label27.Text = "Label27"
        view.Controls.Add(Me.Label27)
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label28.Name = "Label28"
        Me.Label28.Text = "Label28"
        view.Controls.Add(Me.Label28)
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label35.Name = "Label35"
        Me.Label35.Text = "Label35"
        view.Controls.Add(Me.Label35)
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label34.Name = "Label34"
        Me.Label34.Text = "Label34"
        view.Controls.Add(Me.Label34)
        Me.p5 = New System.Windows.Forms.TextBox()
        Me.p5.Name = "p5"
        view.Controls.Add(Me.p5)
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label29.Name = "Label29"
        Me.Label29.Text = "Label29"
        view.Controls.Add(Me.Label29)
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label30.Name = "Label30"
        Me.Label30.Text = "Label30"
        view.Controls.Add(Me.Label30)
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label31.Name = "Label31"
        Me.Label31.Text = "Label31"
        view.Controls.Add(Me.Label31)
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label32.Name = "Label32"
        Me.Label32.Text = "Label32"
        view.Controls.Add(Me.Label32)
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label33.Name = "Label33"
        Me.Label33.Text = "Label33"
        view.Controls.Add(Me.Label33)
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label36.Name = "Label36"
        Me.Label36.Text = "Label36"
        view.Controls.Add(Me.Label36)
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label37.Name = "Label37"
        Me.Label37.Text = "Label37"
        view.Controls.Add(Me.Label37)
        Me.c7 = New System.Windows.Forms.ComboBox()
        Me.c7.Name = "c7"
        view.Controls.Add(Me.c7)
        Me.c9 = New System.Windows.Forms.ComboBox()
        Me.c9.Name = "c9"
        view.Controls.Add(Me.c9)
        Me.c10 = New System.Windows.Forms.ComboBox()
        Me.c10.Name = "c10"
        view.Controls.Add(Me.c10)
        Me.c11 = New System.Windows.Forms.ComboBox()
        Me.c11.Name = "c11"
        view.Controls.Add(Me.c11)
        Me.c12 = New System.Windows.Forms.ComboBox()
        Me.c12.Name = "c12"
        view.Controls.Add(Me.c12)
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Text = "TabPage1"
        view.Controls.Add(Me.TabPage1)
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Text = "GroupBox3"
        view.Controls.Add(Me.GroupBox3)
        Me.tbt = New System.Windows.Forms.TextBox()
        Me.tbt.Name = "tbt"
        view.Controls.Add(Me.tbt)
        Me.tmt = New System.Windows.Forms.TextBox()
        Me.tmt.Name = "tmt"
        view.Controls.Add(Me.tmt)
        Me.tct = New System.Windows.Forms.TextBox()
        Me.tct.Name = "tct"
        view.Controls.Add(Me.tct)
        Me.tpt = New System.Windows.Forms.TextBox()
        Me.tpt.Name = "tpt"
        view.Controls.Add(Me.tpt)
        Me.tregby = New System.Windows.Forms.TextBox()
        Me.tregby.Name = "tregby"
        view.Controls.Add(Me.tregby)
        Me.tschcity = New System.Windows.Forms.TextBox()
        Me.tschcity.Name = "tschcity"
        view.Controls.Add(Me.tschcity)
        Me.tschadd = New System.Windows.Forms.TextBox()
        Me.tschadd.Name = "tschadd"
        view.Controls.Add(Me.tschadd)
        Me.tschname = New System.Windows.Forms.TextBox()
        Me.tschname.Name = "tschname"
        view.Controls.Add(Me.tschname)
        Me.tschid = New System.Windows.Forms.TextBox()
        Me.tschid.Name = "tschid"
        view.Controls.Add(Me.tschid)
        Me.Female = New System.Windows.Forms.RadioButton()
        Me.Female.Name = "Female"
        Me.Female.Text = "Female"
        view.Controls.Add(Me.Female)
        Me.male = New System.Windows.Forms.RadioButton()
        Me.male.Name = "male"
        Me.male.Text = "male"
        view.Controls.Add(Me.male)
        Me.dob1 = New System.Windows.Forms.DateTimePicker()
        Me.dob1.Name = "dob1"
        view.Controls.Add(Me.dob1)
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label26.Name = "Label26"
        Me.Label26.Text = "Label26"
        view.Controls.Add(Me.Label26)
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label25.Name = "Label25"
        Me.Label25.Text = "Label25"
        view.Controls.Add(Me.Label25)
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label24.Name = "Label24"
        Me.Label24.Text = "Label24"
        view.Controls.Add(Me.Label24)
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label23.Name = "Label23"
        Me.Label23.Text = "Label23"
        view.Controls.Add(Me.Label23)
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label22.Name = "Label22"
        Me.Label22.Text = "Label22"
        view.Controls.Add(Me.Label22)
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label21.Name = "Label21"
        Me.Label21.Text = "Label21"
        view.Controls.Add(Me.Label21)
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label20.Name = "Label20"
        Me.Label20.Text = "Label20"
        view.Controls.Add(Me.Label20)
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label19.Name = "Label19"
        Me.Label19.Text = "Label19"
        view.Controls.Add(Me.Label19)
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label18.Name = "Label18"
        Me.Label18.Text = "Label18"
        view.Controls.Add(Me.Label18)
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label17.Name = "Label17"
        Me.Label17.Text = "Label17"
        view.Controls.Add(Me.Label17)
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label16.Name = "Label16"
        Me.Label16.Text = "Label16"
        view.Controls.Add(Me.Label16)
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabControl1.Name = "TabControl1"
        view.Controls.Add(Me.TabControl1)
        Me.Leno = New System.Windows.Forms.Label()
        Me.Leno.Name = "Leno"
        Me.Leno.Text = "Leno"
        view.Controls.Add(Me.Leno)
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button7.Name = "Button7"
        Me.Button7.Text = "Button7"
        view.Controls.Add(Me.Button7)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel1.Name = "Panel1"
        view.Controls.Add(Me.Panel1)
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel2.Name = "Panel2"
        view.Controls.Add(Me.Panel2)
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
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Panel5.Name = "Panel5"
        view.Controls.Add(Me.Panel5)
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel4.Name = "Panel4"
        view.Controls.Add(Me.Panel4)
        Me.Controls.Add(view)
        Me.Text = "studedit"
    End Sub
End Class
