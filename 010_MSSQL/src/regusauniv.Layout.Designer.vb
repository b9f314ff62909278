Partial Class regusauniv
    Inherits System.Windows.Forms.Form

    'NOTE: the following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.ttoday = New System.Windows.Forms.TextBox()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.Button21 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.trby = New System.Windows.Forms.TextBox()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.TextBox34 = New System.Windows.Forms.TextBox()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.TextBox33 = New System.Windows.Forms.TextBox()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.TextBox32 = New System.Windows.Forms.TextBox()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.TextBox31 = New System.Windows.Forms.TextBox()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.TextBox30 = New System.Windows.Forms.TextBox()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.TextBox29 = New System.Windows.Forms.TextBox()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.TextBox28 = New System.Windows.Forms.TextBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.TextBox25 = New System.Windows.Forms.TextBox()
        Me.TextBox24 = New System.Windows.Forms.TextBox()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.TextBox23 = New System.Windows.Forms.TextBox()
        Me.TextBox22 = New System.Windows.Forms.TextBox()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.TextBox21 = New System.Windows.Forms.TextBox()
        Me.TextBox20 = New System.Windows.Forms.TextBox()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.TextBox19 = New System.Windows.Forms.TextBox()
        Me.TextBox18 = New System.Windows.Forms.TextBox()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.TextBox17 = New System.Windows.Forms.TextBox()
        Me.TextBox16 = New System.Windows.Forms.TextBox()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.TextBox15 = New System.Windows.Forms.TextBox()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.TextBox26 = New System.Windows.Forms.TextBox()
        Me.TextBox27 = New System.Windows.Forms.TextBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.tbio = New System.Windows.Forms.TextBox()
        Me.tmat = New System.Windows.Forms.TextBox()
        Me.tche = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.cbank = New System.Windows.Forms.ComboBox()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.cmode = New System.Windows.Forms.ComboBox()
        Me.i4 = New System.Windows.Forms.TextBox()
        Me.tphy = New System.Windows.Forms.TextBox()
        Me.i3 = New System.Windows.Forms.TextBox()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.i2 = New System.Windows.Forms.TextBox()
        Me.tprince = New System.Windows.Forms.TextBox()
        Me.i1 = New System.Windows.Forms.TextBox()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.i8 = New System.Windows.Forms.TextBox()
        Me.scity = New System.Windows.Forms.TextBox()
        Me.i6 = New System.Windows.Forms.TextBox()
        Me.i7 = New System.Windows.Forms.TextBox()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.i5 = New System.Windows.Forms.TextBox()
        Me.sadd = New System.Windows.Forms.TextBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.sname = New System.Windows.Forms.TextBox()
        Me.cboard = New System.Windows.Forms.ComboBox()
        Me.sp4 = New System.Windows.Forms.TextBox()
        Me.sp3 = New System.Windows.Forms.TextBox()
        Me.sp2 = New System.Windows.Forms.TextBox()
        Me.n6 = New System.Windows.Forms.TextBox()
        Me.famount = New System.Windows.Forms.TextBox()
        Me.sp1 = New System.Windows.Forms.TextBox()
        Me.n5 = New System.Windows.Forms.TextBox()
        Me.sp6 = New System.Windows.Forms.TextBox()
        Me.n4 = New System.Windows.Forms.TextBox()
        Me.sp5 = New System.Windows.Forms.TextBox()
        Me.n2 = New System.Windows.Forms.TextBox()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.n3 = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.n1 = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.ttelno = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.ccity = New System.Windows.Forms.TextBox()
        Me.state = New System.Windows.Forms.ComboBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.pcity = New System.Windows.Forms.TextBox()
        Me.pstate = New System.Windows.Forms.ComboBox()
        Me.pa2 = New System.Windows.Forms.TextBox()
        Me.pphone = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.pp4 = New System.Windows.Forms.TextBox()
        Me.pp3 = New System.Windows.Forms.TextBox()
        Me.pp2 = New System.Windows.Forms.TextBox()
        Me.pp1 = New System.Windows.Forms.TextBox()
        Me.pp6 = New System.Windows.Forms.TextBox()
        Me.pp5 = New System.Windows.Forms.TextBox()
        Me.pa1 = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.add2 = New System.Windows.Forms.TextBox()
        Me.phone = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.ap4 = New System.Windows.Forms.TextBox()
        Me.ap3 = New System.Windows.Forms.TextBox()
        Me.ap2 = New System.Windows.Forms.TextBox()
        Me.ap1 = New System.Windows.Forms.TextBox()
        Me.ap6 = New System.Windows.Forms.TextBox()
        Me.ap5 = New System.Windows.Forms.TextBox()
        Me.email = New System.Windows.Forms.TextBox()
        Me.mob10 = New System.Windows.Forms.TextBox()
        Me.mob9 = New System.Windows.Forms.TextBox()
        Me.mob8 = New System.Windows.Forms.TextBox()
        Me.mob6 = New System.Windows.Forms.TextBox()
        Me.mob7 = New System.Windows.Forms.TextBox()
        Me.mob5 = New System.Windows.Forms.TextBox()
        Me.mob4 = New System.Windows.Forms.TextBox()
        Me.mob2 = New System.Windows.Forms.TextBox()
        Me.mob3 = New System.Windows.Forms.TextBox()
        Me.mob1 = New System.Windows.Forms.TextBox()
        Me.add1 = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.pmob = New System.Windows.Forms.TextBox()
        Me.prno = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.peno = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.t3 = New System.Windows.Forms.TextBox()
        Me.p4 = New System.Windows.Forms.TextBox()
        Me.p2 = New System.Windows.Forms.TextBox()
        Me.p3 = New System.Windows.Forms.TextBox()
        Me.p1 = New System.Windows.Forms.TextBox()
        Me.c2 = New System.Windows.Forms.TextBox()
        Me.c1 = New System.Windows.Forms.TextBox()
        Me.s2 = New System.Windows.Forms.TextBox()
        Me.s1 = New System.Windows.Forms.TextBox()
        Me.re2 = New System.Windows.Forms.TextBox()
        Me.re1 = New System.Windows.Forms.TextBox()
        Me.t2 = New System.Windows.Forms.TextBox()
        Me.t1 = New System.Windows.Forms.TextBox()
        Me.m2 = New System.Windows.Forms.TextBox()
        Me.m1 = New System.Windows.Forms.TextBox()
        Me.d2 = New System.Windows.Forms.TextBox()
        Me.d1 = New System.Windows.Forms.TextBox()
        Me.y4 = New System.Windows.Forms.TextBox()
        Me.y2 = New System.Windows.Forms.TextBox()
        Me.y3 = New System.Windows.Forms.TextBox()
        Me.y1 = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.lmark2 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lmark1 = New System.Windows.Forms.TextBox()
        Me.lclass2 = New System.Windows.Forms.TextBox()
        Me.lclass1 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.lmark = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.lclass = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.s = New System.Windows.Forms.TextBox()
        Me.b4 = New System.Windows.Forms.TextBox()
        Me.b3 = New System.Windows.Forms.TextBox()
        Me.b2 = New System.Windows.Forms.TextBox()
        Me.b1 = New System.Windows.Forms.TextBox()
        Me.b8 = New System.Windows.Forms.TextBox()
        Me.b6 = New System.Windows.Forms.TextBox()
        Me.b7 = New System.Windows.Forms.TextBox()
        Me.b5 = New System.Windows.Forms.TextBox()
        Me.fname = New System.Windows.Forms.TextBox()
        Me.cname = New System.Windows.Forms.TextBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.regnobox = New System.Windows.Forms.GroupBox()
        Me.r19 = New System.Windows.Forms.Label()
        Me.r18 = New System.Windows.Forms.Label()
        Me.r17 = New System.Windows.Forms.Label()
        Me.r16 = New System.Windows.Forms.Label()
        Me.r15 = New System.Windows.Forms.Label()
        Me.r14 = New System.Windows.Forms.Label()
        Me.r13 = New System.Windows.Forms.Label()
        Me.r12 = New System.Windows.Forms.Label()
        Me.r11 = New System.Windows.Forms.Label()
        Me.r10 = New System.Windows.Forms.Label()
        Me.r9 = New System.Windows.Forms.Label()
        Me.r8 = New System.Windows.Forms.Label()
        Me.r7 = New System.Windows.Forms.Label()
        Me.r6 = New System.Windows.Forms.Label()
        Me.r5 = New System.Windows.Forms.Label()
        Me.r4 = New System.Windows.Forms.Label()
        Me.r3 = New System.Windows.Forms.Label()
        Me.r2 = New System.Windows.Forms.Label()
        Me.r1 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.tform = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SovereignDataSet2 = New MSSQL.sovereignDataSet2()
        Me.StatesBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.StatesTableAdapter = New MSSQL.sovereignDataSet2TableAdapters.StatesTableAdapter()
        Me.SovereignDataSet3 = New MSSQL.sovereignDataSet3()
        Me.StatesBindingSource1 = New System.Windows.Forms.BindingSource(Me.components)
        Me.BanksTableAdapter = New MSSQL.sovereignDataSet4TableAdapters.banksTableAdapter()
        Me.BanksBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.SovereignDataSet4 = New MSSQL.sovereignDataSet4()
        Me.StatesTableAdapter1 = New MSSQL.sovereignDataSet3TableAdapters.StatesTableAdapter()
        Me.ProgramsQBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.SovereignDataSet7 = New MSSQL.sovereignDataSet7()
        Me.SovereignDataSet5 = New MSSQL.sovereignDataSet5()
        Me.BoardsBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.BoardsTableAdapter = New MSSQL.sovereignDataSet5TableAdapters.boardsTableAdapter()
        Me.ProgramsQTableAdapter = New MSSQL.sovereignDataSet7TableAdapters.programsQTableAdapter()
        Me.SovereignDataSet8 = New MSSQL.sovereignDataSet8()
        Me.RegAddressesQBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.RegAddressesQTableAdapter = New MSSQL.sovereignDataSet8TableAdapters.RegAddressesQTableAdapter()
        Me.SovereignDataSet10 = New MSSQL.sovereignDataSet10()
        Me.StudycentresQTableAdapter = New MSSQL.sovereignDataSet9TableAdapters.studycentresQTableAdapter()
        Me.StudycentresQBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.SovereignDataSet9 = New MSSQL.sovereignDataSet9()
        Me.TestcentresQBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.TestcentresQTableAdapter = New MSSQL.sovereignDataSet10TableAdapters.testcentresQTableAdapter()
        Me.ProgramsDataSet1 = New MSSQL.programsDataSet()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.SovereignDataSet13 = New MSSQL.sovereignDataSet13()
        Me.TestPlansTableAdapter = New MSSQL.sovereignDataSet13TableAdapters.TestPlansTableAdapter()
        Me.TestPlansBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.regnobox.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        CType(Me.SovereignDataSet2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatesBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SovereignDataSet3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatesBindingSource1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BanksBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SovereignDataSet4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ProgramsQBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SovereignDataSet7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SovereignDataSet5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BoardsBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SovereignDataSet8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RegAddressesQBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SovereignDataSet10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StudycentresQBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SovereignDataSet9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TestcentresQBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ProgramsDataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SovereignDataSet13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TestPlansBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'Panel1
        Me.Panel1.AutoScroll = True
        Me.Panel1.AutoSize = True
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.Panel6)
        Me.Panel1.Controls.Add(Me.Panel5)
        Me.Panel1.Controls.Add(Me.Panel9)
        Me.Panel1.Controls.Add(Me.Panel8)
        Me.Panel1.Controls.Add(Me.Panel7)
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1016, 746)
        Me.Panel1.TabIndex = 0
        'Panel2
        Me.Panel2.Controls.Add(Me.GroupBox10)
        Me.Panel2.Controls.Add(Me.Label86)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 229)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1016, 148)
        Me.Panel2.TabIndex = 11
        'GroupBox10
        Me.GroupBox10.Controls.Add(Me.ttoday)
        Me.GroupBox10.Controls.Add(Me.Label94)
        Me.GroupBox10.Controls.Add(Me.Button21)
        Me.GroupBox10.Controls.Add(Me.Button3)
        Me.GroupBox10.Controls.Add(Me.trby)
        Me.GroupBox10.Controls.Add(Me.Label95)
        Me.GroupBox10.Controls.Add(Me.Button2)
        Me.GroupBox10.Controls.Add(Me.Button1)
        Me.GroupBox10.Controls.Add(Me.Button12)
        Me.GroupBox10.Controls.Add(Me.TextBox34)
        Me.GroupBox10.Controls.Add(Me.Label93)
        Me.GroupBox10.Controls.Add(Me.TextBox33)
        Me.GroupBox10.Controls.Add(Me.Label92)
        Me.GroupBox10.Controls.Add(Me.TextBox32)
        Me.GroupBox10.Controls.Add(Me.Label91)
        Me.GroupBox10.Controls.Add(Me.Label90)
        Me.GroupBox10.Controls.Add(Me.TextBox31)
        Me.GroupBox10.Controls.Add(Me.Label89)
        Me.GroupBox10.Controls.Add(Me.TextBox30)
        Me.GroupBox10.Controls.Add(Me.Label88)
        Me.GroupBox10.Controls.Add(Me.TextBox29)
        Me.GroupBox10.Controls.Add(Me.Label87)
        Me.GroupBox10.Controls.Add(Me.TextBox28)
        Me.GroupBox10.Controls.Add(Me.CheckBox4)
        Me.GroupBox10.Controls.Add(Me.CheckBox3)
        Me.GroupBox10.Controls.Add(Me.CheckBox2)
        Me.GroupBox10.Controls.Add(Me.CheckBox1)
        Me.GroupBox10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GroupBox10.Location = New System.Drawing.Point(19, 8)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(993, 127)
        Me.GroupBox10.TabIndex = 60
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Have you appeared for"
        'ttoday
        Me.ttoday.Enabled = False
        Me.ttoday.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.ttoday.Location = New System.Drawing.Point(821, 87)
        Me.ttoday.MaxLength = 19
        Me.ttoday.Name = "ttoday"
        Me.ttoday.ReadOnly = True
        Me.ttoday.Size = New System.Drawing.Size(165, 21)
        Me.ttoday.TabIndex = 15
        'Label94
        Me.Label94.AutoSize = True
        Me.Label94.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.[Bold], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label94.Location = New System.Drawing.Point(865, 67)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(121, 13)
        Me.Label94.TabIndex = 16
        Me.Label94.Text = "Date of Registration"
        'Button21
        Me.Button21.BackColor = System.Drawing.Color.Lavender
        Me.Button21.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button21.ForeColor = System.Drawing.Color.Navy
        Me.Button21.Location = New System.Drawing.Point(698, 82)
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(83, 25)
        Me.Button21.TabIndex = 123
        Me.Button21.Text = "Close"
        Me.Button21.UseVisualStyleBackColor = False
        'Button3
        Me.Button3.BackColor = System.Drawing.Color.Lavender
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ForeColor = System.Drawing.Color.DarkBlue
        Me.Button3.Location = New System.Drawing.Point(580, 82)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(112, 25)
        Me.Button3.TabIndex = 122
        Me.Button3.Text = "REFRESH"
        Me.Button3.UseVisualStyleBackColor = False
        'trby
        Me.trby.Enabled = False
        Me.trby.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.trby.Location = New System.Drawing.Point(18, 87)
        Me.trby.MaxLength = 19
        Me.trby.Name = "trby"
        Me.trby.ReadOnly = True
        Me.trby.Size = New System.Drawing.Size(165, 21)
        Me.trby.TabIndex = 13
        'Label95
        Me.Label95.AutoSize = True
        Me.Label95.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.[Bold], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label95.Location = New System.Drawing.Point(15, 69)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(129, 13)
        Me.Label95.TabIndex = 14
        Me.Label95.Text = "Employee Registering"
        'Button2
        Me.Button2.BackColor = System.Drawing.Color.Lavender
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.DarkBlue
        Me.Button2.Location = New System.Drawing.Point(462, 82)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(112, 25)
        Me.Button2.TabIndex = 121
        Me.Button2.Text = "SHOW"
        Me.Button2.UseVisualStyleBackColor = False
        'Button1
        Me.Button1.BackColor = System.Drawing.Color.Lavender
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.DarkBlue
        Me.Button1.Location = New System.Drawing.Point(305, 82)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(151, 25)
        Me.Button1.TabIndex = 119
        Me.Button1.Text = "PRINT, SMS && EMail"
        Me.Button1.UseVisualStyleBackColor = False
        'Button12
        Me.Button12.BackColor = System.Drawing.Color.Lavender
        Me.Button12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button12.ForeColor = System.Drawing.Color.DarkBlue
        Me.Button12.Location = New System.Drawing.Point(198, 82)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(101, 25)
        Me.Button12.TabIndex = 120
        Me.Button12.Text = "PRINT"
        Me.Button12.UseVisualStyleBackColor = False
        'TextBox34
        Me.TextBox34.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.TextBox34.Location = New System.Drawing.Point(750, 43)
        Me.TextBox34.MaxLength = 13
        Me.TextBox34.Name = "TextBox34"
        Me.TextBox34.Size = New System.Drawing.Size(68, 21)
        Me.TextBox34.TabIndex = 16
        Me.TextBox34.Text = "Form #"
        'Label93
        Me.Label93.AutoSize = True
        Me.Label93.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label93.ForeColor = System.Drawing.Color.Black
        Me.Label93.Location = New System.Drawing.Point(660, 46)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(88, 15)
        Me.Label93.TabIndex = 15
        Me.Label93.Text = "Over all rank"
        'TextBox33
        Me.TextBox33.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.TextBox33.Location = New System.Drawing.Point(564, 43)
        Me.TextBox33.MaxLength = 13
        Me.TextBox33.Name = "TextBox33"
        Me.TextBox33.Size = New System.Drawing.Size(68, 21)
        Me.TextBox33.TabIndex = 14
        Me.TextBox33.Text = "Form #"
        'Label92
        Me.Label92.AutoSize = True
        Me.Label92.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label92.ForeColor = System.Drawing.Color.Black
        Me.Label92.Location = New System.Drawing.Point(515, 46)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(43, 15)
        Me.Label92.TabIndex = 13
        Me.Label92.Text = "Since"
        'TextBox32
        Me.TextBox32.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.TextBox32.Location = New System.Drawing.Point(751, 20)
        Me.TextBox32.MaxLength = 32767
        Me.TextBox32.Name = "TextBox32"
        Me.TextBox32.Size = New System.Drawing.Size(235, 21)
        Me.TextBox32.TabIndex = 2
        Me.TextBox32.Text = "Form #"
        'Label91
        Me.Label91.AutoSize = True
        Me.Label91.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label91.ForeColor = System.Drawing.Color.Black
        Me.Label91.Location = New System.Drawing.Point(513, 22)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(241, 15)
        Me.Label91.TabIndex = 12
        Me.Label91.Text = "Name of any other coaching Institute"
        'Label90
        Me.Label90.AutoSize = True
        Me.Label90.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label90.ForeColor = System.Drawing.Color.Black
        Me.Label90.Location = New System.Drawing.Point(375, 43)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(44, 15)
        Me.Label90.TabIndex = 11
        Me.Label90.Text = "Score"
        'TextBox31
        Me.TextBox31.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.TextBox31.Location = New System.Drawing.Point(430, 40)
        Me.TextBox31.MaxLength = 13
        Me.TextBox31.Name = "TextBox31"
        Me.TextBox31.Size = New System.Drawing.Size(72, 21)
        Me.TextBox31.TabIndex = 10
        Me.TextBox31.Text = "Form #"
        'Label89
        Me.Label89.AutoSize = True
        Me.Label89.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label89.ForeColor = System.Drawing.Color.Black
        Me.Label89.Location = New System.Drawing.Point(154, 43)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(44, 15)
        Me.Label89.TabIndex = 9
        Me.Label89.Text = "Score"
        'TextBox30
        Me.TextBox30.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.TextBox30.Location = New System.Drawing.Point(209, 40)
        Me.TextBox30.MaxLength = 13
        Me.TextBox30.Name = "TextBox30"
        Me.TextBox30.Size = New System.Drawing.Size(72, 21)
        Me.TextBox30.TabIndex = 8
        Me.TextBox30.Text = "Form #"
        'Label88
        Me.Label88.AutoSize = True
        Me.Label88.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label88.ForeColor = System.Drawing.Color.Black
        Me.Label88.Location = New System.Drawing.Point(375, 21)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(44, 15)
        Me.Label88.TabIndex = 7
        Me.Label88.Text = "Score"
        'TextBox29
        Me.TextBox29.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.TextBox29.Location = New System.Drawing.Point(430, 18)
        Me.TextBox29.MaxLength = 13
        Me.TextBox29.Name = "TextBox29"
        Me.TextBox29.Size = New System.Drawing.Size(72, 21)
        Me.TextBox29.TabIndex = 6
        Me.TextBox29.Text = "Form #"
        'Label87
        Me.Label87.AutoSize = True
        Me.Label87.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label87.ForeColor = System.Drawing.Color.Black
        Me.Label87.Location = New System.Drawing.Point(154, 21)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(44, 15)
        Me.Label87.TabIndex = 5
        Me.Label87.Text = "Score"
        'TextBox28
        Me.TextBox28.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.TextBox28.Location = New System.Drawing.Point(209, 18)
        Me.TextBox28.MaxLength = 13
        Me.TextBox28.Name = "TextBox28"
        Me.TextBox28.Size = New System.Drawing.Size(72, 21)
        Me.TextBox28.TabIndex = 4
        Me.TextBox28.Text = "Form #"
        'CheckBox4
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.ForeColor = System.Drawing.Color.Black
        Me.CheckBox4.Location = New System.Drawing.Point(294, 42)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(43, 19)
        Me.CheckBox4.TabIndex = 3
        Me.CheckBox4.Text = "AP"
        Me.CheckBox4.UseVisualStyleBackColor = True
        'CheckBox3
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.ForeColor = System.Drawing.Color.Black
        Me.CheckBox3.Location = New System.Drawing.Point(294, 20)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(69, 19)
        Me.CheckBox3.TabIndex = 2
        Me.CheckBox3.Text = "TOEFL"
        Me.CheckBox3.UseVisualStyleBackColor = True
        'CheckBox2
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.ForeColor = System.Drawing.Color.Black
        Me.CheckBox2.Location = New System.Drawing.Point(12, 42)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(134, 19)
        Me.CheckBox2.TabIndex = 1
        Me.CheckBox2.Text = "SAT Subject Test"
        Me.CheckBox2.UseVisualStyleBackColor = True
        'CheckBox1
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.ForeColor = System.Drawing.Color.Black
        Me.CheckBox1.Location = New System.Drawing.Point(12, 20)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(124, 19)
        Me.CheckBox1.TabIndex = 0
        Me.CheckBox1.Text = "SAT Reasoning"
        Me.CheckBox1.UseVisualStyleBackColor = True
        'Label86
        Me.Label86.AutoSize = True
        Me.Label86.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label86.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label86.Location = New System.Drawing.Point(3, 6)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(17, 17)
        Me.Label86.TabIndex = 59
        Me.Label86.Text = "7"
        'Panel6
        Me.Panel6.Controls.Add(Me.GroupBox9)
        Me.Panel6.Controls.Add(Me.Label52)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel6.Location = New System.Drawing.Point(0, 169)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(1016, 60)
        Me.Panel6.TabIndex = 10
        'GroupBox9
        Me.GroupBox9.Controls.Add(Me.TableLayoutPanel1)
        Me.GroupBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GroupBox9.Location = New System.Drawing.Point(20, 5)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(995, 331)
        Me.GroupBox9.TabIndex = 59
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Details about Parents"
        'TableLayoutPanel1
        Me.TableLayoutPanel1.AutoSize = True
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 31.67939!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 68.32061!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 455.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.TextBox25, 2, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBox24, 1, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.Label84, 0, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBox23, 2, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBox22, 1, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.Label83, 0, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBox21, 2, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBox20, 1, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.Label82, 0, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBox19, 2, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBox18, 1, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.Label81, 0, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBox17, 2, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBox16, 1, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.Label80, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBox15, 2, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBox14, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Label79, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBox13, 2, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBox12, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label78, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBox11, 2, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBox10, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBox9, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label76, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label75, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label74, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label73, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label77, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBox8, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label85, 0, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBox26, 1, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBox27, 2, 10)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(8, 18)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 11
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 18.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(976, 303)
        Me.TableLayoutPanel1.TabIndex = 97
        'TextBox25
        Me.TextBox25.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.TextBox25.Location = New System.Drawing.Point(523, 256)
        Me.TextBox25.MaxLength = 32767
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox25.Size = New System.Drawing.Size(221, 21)
        Me.TextBox25.TabIndex = 127
        Me.TextBox25.Text = "Name"
        'TextBox24
        Me.TextBox24.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.TextBox24.Location = New System.Drawing.Point(168, 256)
        Me.TextBox24.MaxLength = 32767
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.Size = New System.Drawing.Size(221, 21)
        Me.TextBox24.TabIndex = 126
        Me.TextBox24.Text = "Name"
        'Label84
        Me.Label84.AutoSize = True
        Me.Label84.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label84.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.[Bold], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label84.ForeColor = System.Drawing.Color.Black
        Me.Label84.Location = New System.Drawing.Point(3, 253)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(159, 27)
        Me.Label84.TabIndex = 125
        Me.Label84.Text = "eMail ID"
        Me.Label84.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'TextBox23
        Me.TextBox23.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.TextBox23.Location = New System.Drawing.Point(523, 231)
        Me.TextBox23.MaxLength = 13
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.Size = New System.Drawing.Size(221, 21)
        Me.TextBox23.TabIndex = 124
        Me.TextBox23.Text = "Name"
        'TextBox22
        Me.TextBox22.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.TextBox22.Location = New System.Drawing.Point(168, 231)
        Me.TextBox22.MaxLength = 13
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.Size = New System.Drawing.Size(221, 21)
        Me.TextBox22.TabIndex = 123
        Me.TextBox22.Text = "Name"
        'Label83
        Me.Label83.AutoSize = True
        Me.Label83.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label83.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.[Bold], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label83.ForeColor = System.Drawing.Color.Black
        Me.Label83.Location = New System.Drawing.Point(3, 228)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(159, 25)
        Me.Label83.TabIndex = 122
        Me.Label83.Text = "Monile Number"
        Me.Label83.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'TextBox21
        Me.TextBox21.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.TextBox21.Location = New System.Drawing.Point(523, 203)
        Me.TextBox21.MaxLength = 13
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.Size = New System.Drawing.Size(221, 21)
        Me.TextBox21.TabIndex = 121
        Me.TextBox21.Text = "Name"
        'TextBox20
        Me.TextBox20.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.TextBox20.Location = New System.Drawing.Point(168, 203)
        Me.TextBox20.MaxLength = 13
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Size = New System.Drawing.Size(221, 21)
        Me.TextBox20.TabIndex = 120
        Me.TextBox20.Text = "Name"
        'Label82
        Me.Label82.AutoSize = True
        Me.Label82.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label82.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.[Bold], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label82.ForeColor = System.Drawing.Color.Black
        Me.Label82.Location = New System.Drawing.Point(3, 200)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(159, 28)
        Me.Label82.TabIndex = 119
        Me.Label82.Text = "Company / Office Tel. No."
        Me.Label82.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'TextBox19
        Me.TextBox19.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.TextBox19.Location = New System.Drawing.Point(523, 175)
        Me.TextBox19.MaxLength = 32767
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Size = New System.Drawing.Size(221, 21)
        Me.TextBox19.TabIndex = 118
        Me.TextBox19.Text = "Name"
        'TextBox18
        Me.TextBox18.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.TextBox18.Location = New System.Drawing.Point(168, 175)
        Me.TextBox18.MaxLength = 32767
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New System.Drawing.Size(221, 21)
        Me.TextBox18.TabIndex = 117
        Me.TextBox18.Text = "Name"
        'Label81
        Me.Label81.AutoSize = True
        Me.Label81.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label81.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.[Bold], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label81.ForeColor = System.Drawing.Color.Black
        Me.Label81.Location = New System.Drawing.Point(3, 172)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(159, 28)
        Me.Label81.TabIndex = 116
        Me.Label81.Text = "Company / Office Address"
        Me.Label81.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'TextBox17
        Me.TextBox17.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.TextBox17.Location = New System.Drawing.Point(523, 148)
        Me.TextBox17.MaxLength = 13
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Size = New System.Drawing.Size(221, 21)
        Me.TextBox17.TabIndex = 115
        Me.TextBox17.Text = "Name"
        'TextBox16
        Me.TextBox16.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.TextBox16.Location = New System.Drawing.Point(168, 148)
        Me.TextBox16.MaxLength = 13
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New System.Drawing.Size(221, 21)
        Me.TextBox16.TabIndex = 114
        Me.TextBox16.Text = "Name"
        'Label80
        Me.Label80.AutoSize = True
        Me.Label80.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label80.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.[Bold], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label80.ForeColor = System.Drawing.Color.Black
        Me.Label80.Location = New System.Drawing.Point(3, 145)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(159, 27)
        Me.Label80.TabIndex = 113
        Me.Label80.Text = "Company Name"
        Me.Label80.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'TextBox15
        Me.TextBox15.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.TextBox15.Location = New System.Drawing.Point(523, 122)
        Me.TextBox15.MaxLength = 13
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New System.Drawing.Size(221, 21)
        Me.TextBox15.TabIndex = 112
        Me.TextBox15.Text = "Name"
        'TextBox14
        Me.TextBox14.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.TextBox14.Location = New System.Drawing.Point(168, 122)
        Me.TextBox14.MaxLength = 13
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(221, 21)
        Me.TextBox14.TabIndex = 111
        Me.TextBox14.Text = "Name"
        'Label79
        Me.Label79.AutoSize = True
        Me.Label79.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label79.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.[Bold], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label79.ForeColor = System.Drawing.Color.Black
        Me.Label79.Location = New System.Drawing.Point(3, 119)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(159, 26)
        Me.Label79.TabIndex = 110
        Me.Label79.Text = "Designation"
        Me.Label79.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'TextBox13
        Me.TextBox13.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.TextBox13.Location = New System.Drawing.Point(523, 96)
        Me.TextBox13.MaxLength = 13
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(221, 21)
        Me.TextBox13.TabIndex = 109
        Me.TextBox13.Text = "Name"
        'TextBox12
        Me.TextBox12.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.TextBox12.Location = New System.Drawing.Point(168, 96)
        Me.TextBox12.MaxLength = 13
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(221, 21)
        Me.TextBox12.TabIndex = 108
        Me.TextBox12.Text = "Name"
        'Label78
        Me.Label78.AutoSize = True
        Me.Label78.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label78.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.[Bold], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label78.ForeColor = System.Drawing.Color.Black
        Me.Label78.Location = New System.Drawing.Point(3, 93)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(159, 26)
        Me.Label78.TabIndex = 107
        Me.Label78.Text = "Occupation"
        Me.Label78.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'TextBox11
        Me.TextBox11.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.TextBox11.Location = New System.Drawing.Point(523, 66)
        Me.TextBox11.MaxLength = 13
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(221, 21)
        Me.TextBox11.TabIndex = 106
        Me.TextBox11.Text = "Name"
        'TextBox10
        Me.TextBox10.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.TextBox10.Location = New System.Drawing.Point(168, 66)
        Me.TextBox10.MaxLength = 13
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(221, 21)
        Me.TextBox10.TabIndex = 105
        Me.TextBox10.Text = "Name"
        'TextBox9
        Me.TextBox9.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.TextBox9.Location = New System.Drawing.Point(168, 39)
        Me.TextBox9.MaxLength = 13
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(221, 21)
        Me.TextBox9.TabIndex = 104
        Me.TextBox9.Text = "Name"
        'Label76
        Me.Label76.AutoSize = True
        Me.Label76.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label76.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.[Bold], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label76.ForeColor = System.Drawing.Color.Black
        Me.Label76.Location = New System.Drawing.Point(3, 36)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(159, 27)
        Me.Label76.TabIndex = 101
        Me.Label76.Text = "Name"
        Me.Label76.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label75
        Me.Label75.AutoSize = True
        Me.Label75.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label75.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.[Bold], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label75.ForeColor = System.Drawing.Color.Black
        Me.Label75.Location = New System.Drawing.Point(523, 0)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(450, 13)
        Me.Label75.TabIndex = 100
        Me.Label75.Text = "Mother"
        Me.Label75.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label74
        Me.Label74.AutoSize = True
        Me.Label74.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label74.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.[Bold], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label74.ForeColor = System.Drawing.Color.Black
        Me.Label74.Location = New System.Drawing.Point(168, 0)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(349, 13)
        Me.Label74.TabIndex = 99
        Me.Label74.Text = "Father"
        Me.Label74.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label73
        Me.Label73.AutoSize = True
        Me.Label73.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label73.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.[Bold], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label73.ForeColor = System.Drawing.Color.Black
        Me.Label73.Location = New System.Drawing.Point(3, 0)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(159, 13)
        Me.Label73.TabIndex = 98
        Me.Label73.Text = "Particulars"
        Me.Label73.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label77
        Me.Label77.AutoSize = True
        Me.Label77.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label77.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.[Bold], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label77.ForeColor = System.Drawing.Color.Black
        Me.Label77.Location = New System.Drawing.Point(3, 63)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(159, 30)
        Me.Label77.TabIndex = 102
        Me.Label77.Text = "Qualification"
        Me.Label77.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'TextBox8
        Me.TextBox8.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.TextBox8.Location = New System.Drawing.Point(523, 39)
        Me.TextBox8.MaxLength = 13
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(221, 21)
        Me.TextBox8.TabIndex = 103
        Me.TextBox8.Text = "Name"
        'Label85
        Me.Label85.AutoSize = True
        Me.Label85.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label85.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.[Bold], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label85.ForeColor = System.Drawing.Color.Black
        Me.Label85.Location = New System.Drawing.Point(3, 280)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(159, 23)
        Me.Label85.TabIndex = 129
        Me.Label85.Text = "Annual Income"
        Me.Label85.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'TextBox26
        Me.TextBox26.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.TextBox26.Location = New System.Drawing.Point(168, 283)
        Me.TextBox26.MaxLength = 13
        Me.TextBox26.Name = "TextBox26"
        Me.TextBox26.Size = New System.Drawing.Size(221, 21)
        Me.TextBox26.TabIndex = 130
        Me.TextBox26.Text = "Name"
        'TextBox27
        Me.TextBox27.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.TextBox27.Location = New System.Drawing.Point(523, 283)
        Me.TextBox27.MaxLength = 13
        Me.TextBox27.Name = "TextBox27"
        Me.TextBox27.Size = New System.Drawing.Size(221, 21)
        Me.TextBox27.TabIndex = 131
        Me.TextBox27.Text = "Name"
        'Label52
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label52.Location = New System.Drawing.Point(3, 4)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(17, 17)
        Me.Label52.TabIndex = 58
        Me.Label52.Text = "6"
        'Panel5
        Me.Panel5.Controls.Add(Me.Label12)
        Me.Panel5.Controls.Add(Me.GroupBox8)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(0, 109)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(1016, 60)
        Me.Panel5.TabIndex = 0
        'Label12
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label12.Location = New System.Drawing.Point(3, 6)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(17, 17)
        Me.Label12.TabIndex = 57
        Me.Label12.Text = "5"
        'GroupBox8
        Me.GroupBox8.Controls.Add(Me.TextBox6)
        Me.GroupBox8.Controls.Add(Me.TextBox7)
        Me.GroupBox8.Controls.Add(Me.Label51)
        Me.GroupBox8.Controls.Add(Me.TextBox4)
        Me.GroupBox8.Controls.Add(Me.TextBox5)
        Me.GroupBox8.Controls.Add(Me.Label49)
        Me.GroupBox8.Controls.Add(Me.TextBox3)
        Me.GroupBox8.Controls.Add(Me.Label48)
        Me.GroupBox8.Controls.Add(Me.TextBox1)
        Me.GroupBox8.Controls.Add(Me.Label17)
        Me.GroupBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GroupBox8.Location = New System.Drawing.Point(18, 4)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(995, 50)
        Me.GroupBox8.TabIndex = 0
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Details about Sibling"
        'TextBox6
        Me.TextBox6.Location = New System.Drawing.Point(958, 18)
        Me.TextBox6.MaxLength = 1
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(24, 21)
        Me.TextBox6.TabIndex = 95
        'TextBox7
        Me.TextBox7.Location = New System.Drawing.Point(937, 18)
        Me.TextBox7.MaxLength = 1
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(24, 21)
        Me.TextBox7.TabIndex = 94
        'Label51
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.[Bold], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.ForeColor = System.Drawing.Color.Black
        Me.Label51.Location = New System.Drawing.Point(832, 23)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(102, 13)
        Me.Label51.TabIndex = 96
        Me.Label51.Text = "Class studying in"
        'TextBox4
        Me.TextBox4.Location = New System.Drawing.Point(397, 20)
        Me.TextBox4.MaxLength = 1
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(24, 21)
        Me.TextBox4.TabIndex = 92
        'TextBox5
        Me.TextBox5.Location = New System.Drawing.Point(376, 20)
        Me.TextBox5.MaxLength = 1
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(24, 21)
        Me.TextBox5.TabIndex = 91
        'Label49
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.[Bold], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.ForeColor = System.Drawing.Color.Black
        Me.Label49.Location = New System.Drawing.Point(271, 25)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(102, 13)
        Me.Label49.TabIndex = 93
        Me.Label49.Text = "Class studying in"
        'TextBox3
        Me.TextBox3.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.TextBox3.Location = New System.Drawing.Point(610, 19)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(216, 21)
        Me.TextBox3.TabIndex = 90
        Me.TextBox3.Text = "Name"
        'Label48
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.[Bold], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.ForeColor = System.Drawing.Color.Black
        Me.Label48.Location = New System.Drawing.Point(567, 23)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(39, 13)
        Me.Label48.TabIndex = 89
        Me.Label48.Text = "Name"
        'TextBox1
        Me.TextBox1.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.TextBox1.Location = New System.Drawing.Point(47, 20)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(216, 21)
        Me.TextBox1.TabIndex = 88
        Me.TextBox1.Text = "Name"
        'Label17
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.[Bold], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(4, 24)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(39, 13)
        Me.Label17.TabIndex = 87
        Me.Label17.Text = "Name"
        'Panel9
        Me.Panel9.BackColor = System.Drawing.Color.Transparent
        Me.Panel9.Controls.Add(Me.Label28)
        Me.Panel9.Controls.Add(Me.GroupBox5)
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel9.Location = New System.Drawing.Point(0, 89)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(1016, 20)
        Me.Panel9.TabIndex = 8
        'Label28
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label28.Location = New System.Drawing.Point(3, 4)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(17, 17)
        Me.Label28.TabIndex = 56
        Me.Label28.Text = "4"
        'GroupBox5
        Me.GroupBox5.Controls.Add(Me.tbio)
        Me.GroupBox5.Controls.Add(Me.tmat)
        Me.GroupBox5.Controls.Add(Me.tche)
        Me.GroupBox5.Controls.Add(Me.Label32)
        Me.GroupBox5.Controls.Add(Me.cbank)
        Me.GroupBox5.Controls.Add(Me.Label68)
        Me.GroupBox5.Controls.Add(Me.Button9)
        Me.GroupBox5.Controls.Add(Me.cmode)
        Me.GroupBox5.Controls.Add(Me.i4)
        Me.GroupBox5.Controls.Add(Me.tphy)
        Me.GroupBox5.Controls.Add(Me.i3)
        Me.GroupBox5.Controls.Add(Me.Label67)
        Me.GroupBox5.Controls.Add(Me.i2)
        Me.GroupBox5.Controls.Add(Me.tprince)
        Me.GroupBox5.Controls.Add(Me.i1)
        Me.GroupBox5.Controls.Add(Me.Label66)
        Me.GroupBox5.Controls.Add(Me.i8)
        Me.GroupBox5.Controls.Add(Me.scity)
        Me.GroupBox5.Controls.Add(Me.i6)
        Me.GroupBox5.Controls.Add(Me.i7)
        Me.GroupBox5.Controls.Add(Me.Button11)
        Me.GroupBox5.Controls.Add(Me.i5)
        Me.GroupBox5.Controls.Add(Me.sadd)
        Me.GroupBox5.Controls.Add(Me.Label50)
        Me.GroupBox5.Controls.Add(Me.sname)
        Me.GroupBox5.Controls.Add(Me.cboard)
        Me.GroupBox5.Controls.Add(Me.sp4)
        Me.GroupBox5.Controls.Add(Me.sp3)
        Me.GroupBox5.Controls.Add(Me.sp2)
        Me.GroupBox5.Controls.Add(Me.n6)
        Me.GroupBox5.Controls.Add(Me.famount)
        Me.GroupBox5.Controls.Add(Me.sp1)
        Me.GroupBox5.Controls.Add(Me.n5)
        Me.GroupBox5.Controls.Add(Me.sp6)
        Me.GroupBox5.Controls.Add(Me.n4)
        Me.GroupBox5.Controls.Add(Me.sp5)
        Me.GroupBox5.Controls.Add(Me.n2)
        Me.GroupBox5.Controls.Add(Me.Label72)
        Me.GroupBox5.Controls.Add(Me.n3)
        Me.GroupBox5.Controls.Add(Me.Label41)
        Me.GroupBox5.Controls.Add(Me.n1)
        Me.GroupBox5.Controls.Add(Me.Label42)
        Me.GroupBox5.Controls.Add(Me.Label36)
        Me.GroupBox5.Controls.Add(Me.Label43)
        Me.GroupBox5.Controls.Add(Me.Label54)
        Me.GroupBox5.Controls.Add(Me.Label57)
        Me.GroupBox5.Controls.Add(Me.Label46)
        Me.GroupBox5.Controls.Add(Me.Label45)
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GroupBox5.Location = New System.Drawing.Point(20, 3)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(992, 145)
        Me.GroupBox5.TabIndex = 7
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Details about the School presently studying in / last attented"
        'tbio
        Me.tbio.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.tbio.Location = New System.Drawing.Point(355, 118)
        Me.tbio.Name = "tbio"
        Me.tbio.Size = New System.Drawing.Size(169, 21)
        Me.tbio.TabIndex = 94
        Me.tbio.Text = "Biology"
        'tmat
        Me.tmat.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.tmat.Location = New System.Drawing.Point(175, 118)
        Me.tmat.Name = "tmat"
        Me.tmat.Size = New System.Drawing.Size(177, 21)
        Me.tmat.TabIndex = 93
        Me.tmat.Text = "Maths"
        'tche
        Me.tche.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.tche.Location = New System.Drawing.Point(355, 96)
        Me.tche.Name = "tche"
        Me.tche.Size = New System.Drawing.Size(169, 21)
        Me.tche.TabIndex = 92
        Me.tche.Text = "Chemistry"
        'Label32
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.[Bold], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.Black
        Me.Label32.Location = New System.Drawing.Point(529, 122)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(73, 13)
        Me.Label32.TabIndex = 86
        Me.Label32.Text = "Bank Name"
        'cbank
        Me.cbank.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbank.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbank.FormattingEnabled = True
        Me.cbank.Location = New System.Drawing.Point(605, 118)
        Me.cbank.Name = "cbank"
        Me.cbank.Size = New System.Drawing.Size(325, 21)
        Me.cbank.TabIndex = 112
        'Label68
        Me.Label68.AutoSize = True
        Me.Label68.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.[Bold], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label68.Location = New System.Drawing.Point(5, 98)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(15, 15)
        Me.Label68.TabIndex = 132
        Me.Label68.Text = "d"
        'cmode
        Me.cmode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.[Bold], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmode.FormattingEnabled = True
        Me.cmode.Items.AddRange(New Object() {"CASH", "DD", "CDC"})
        Me.cmode.Location = New System.Drawing.Point(692, 69)
        Me.cmode.Name = "cmode"
        Me.cmode.Size = New System.Drawing.Size(63, 21)
        Me.cmode.TabIndex = 96
        'i4
        Me.i4.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.i4.Location = New System.Drawing.Point(675, 94)
        Me.i4.MaxLength = 1
        Me.i4.Name = "i4"
        Me.i4.Size = New System.Drawing.Size(24, 21)
        Me.i4.TabIndex = 106
        Me.i4.Text = "M"
        Me.i4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'tphy
        Me.tphy.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.tphy.Location = New System.Drawing.Point(175, 96)
        Me.tphy.Name = "tphy"
        Me.tphy.Size = New System.Drawing.Size(177, 21)
        Me.tphy.TabIndex = 91
        Me.tphy.Text = "Physics"
        'i3
        Me.i3.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.i3.Location = New System.Drawing.Point(654, 94)
        Me.i3.MaxLength = 1
        Me.i3.Name = "i3"
        Me.i3.Size = New System.Drawing.Size(24, 21)
        Me.i3.TabIndex = 105
        Me.i3.Text = "M"
        Me.i3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'Label67
        Me.Label67.AutoSize = True
        Me.Label67.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.[Bold], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label67.ForeColor = System.Drawing.Color.Black
        Me.Label67.Location = New System.Drawing.Point(65, 100)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(107, 13)
        Me.Label67.TabIndex = 130
        Me.Label67.Text = "Subject Teachers"
        'i2
        Me.i2.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.i2.Location = New System.Drawing.Point(626, 94)
        Me.i2.MaxLength = 1
        Me.i2.Name = "i2"
        Me.i2.Size = New System.Drawing.Size(24, 21)
        Me.i2.TabIndex = 104
        Me.i2.Text = "D"
        Me.i2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'tprince
        Me.tprince.Location = New System.Drawing.Point(175, 71)
        Me.tprince.Name = "tprince"
        Me.tprince.Size = New System.Drawing.Size(349, 21)
        Me.tprince.TabIndex = 90
        'i1
        Me.i1.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.i1.Location = New System.Drawing.Point(605, 94)
        Me.i1.MaxLength = 1
        Me.i1.Name = "i1"
        Me.i1.Size = New System.Drawing.Size(24, 21)
        Me.i1.TabIndex = 103
        Me.i1.Text = "D"
        Me.i1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'Label66
        Me.Label66.AutoSize = True
        Me.Label66.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.[Bold], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.ForeColor = System.Drawing.Color.Black
        Me.Label66.Location = New System.Drawing.Point(777, 21)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(28, 13)
        Me.Label66.TabIndex = 126
        Me.Label66.Text = "PIN"
        'i8
        Me.i8.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.i8.Location = New System.Drawing.Point(767, 94)
        Me.i8.MaxLength = 1
        Me.i8.Name = "i8"
        Me.i8.Size = New System.Drawing.Size(24, 21)
        Me.i8.TabIndex = 110
        Me.i8.Text = "Y"
        Me.i8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'scity
        Me.scity.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.scity.Location = New System.Drawing.Point(604, 44)
        Me.scity.Name = "scity"
        Me.scity.Size = New System.Drawing.Size(146, 21)
        Me.scity.TabIndex = 88
        Me.scity.Text = "City"
        'i6
        Me.i6.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.i6.Location = New System.Drawing.Point(725, 94)
        Me.i6.MaxLength = 1
        Me.i6.Name = "i6"
        Me.i6.Size = New System.Drawing.Size(24, 21)
        Me.i6.TabIndex = 108
        Me.i6.Text = "Y"
        Me.i6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'i7
        Me.i7.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.i7.Location = New System.Drawing.Point(745, 94)
        Me.i7.MaxLength = 1
        Me.i7.Name = "i7"
        Me.i7.Size = New System.Drawing.Size(24, 21)
        Me.i7.TabIndex = 109
        Me.i7.Text = "Y"
        Me.i7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'Button11
        Me.Button11.Location = New System.Drawing.Point(938, 15)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(54, 25)
        Me.Button11.TabIndex = 85
        Me.Button11.Text = "CLICK"
        Me.Button11.UseVisualStyleBackColor = True
        'i5
        Me.i5.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.i5.Location = New System.Drawing.Point(704, 94)
        Me.i5.MaxLength = 1
        Me.i5.Name = "i5"
        Me.i5.Size = New System.Drawing.Size(24, 21)
        Me.i5.TabIndex = 107
        Me.i5.Text = "Y"
        Me.i5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'sadd
        Me.sadd.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.sadd.Location = New System.Drawing.Point(175, 44)
        Me.sadd.Name = "sadd"
        Me.sadd.Size = New System.Drawing.Size(418, 21)
        Me.sadd.TabIndex = 87
        Me.sadd.Text = "Address"
        'Label50
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.[Bold], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.ForeColor = System.Drawing.Color.Black
        Me.Label50.Location = New System.Drawing.Point(533, 98)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(67, 13)
        Me.Label50.TabIndex = 96
        Me.Label50.Text = "Instr. Date"
        'sname
        Me.sname.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.sname.Location = New System.Drawing.Point(175, 19)
        Me.sname.Name = "sname"
        Me.sname.Size = New System.Drawing.Size(570, 21)
        Me.sname.TabIndex = 86
        Me.sname.Text = "Name"
        'cboard
        Me.cboard.DisplayMember = "board"
        Me.cboard.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboard.FormattingEnabled = True
        Me.cboard.Location = New System.Drawing.Point(807, 43)
        Me.cboard.Name = "cboard"
        Me.cboard.Size = New System.Drawing.Size(130, 21)
        Me.cboard.TabIndex = 89
        'sp4
        Me.sp4.Location = New System.Drawing.Point(869, 17)
        Me.sp4.MaxLength = 1
        Me.sp4.Name = "sp4"
        Me.sp4.Size = New System.Drawing.Size(24, 21)
        Me.sp4.TabIndex = 82
        'sp3
        Me.sp3.Location = New System.Drawing.Point(848, 17)
        Me.sp3.MaxLength = 1
        Me.sp3.Name = "sp3"
        Me.sp3.Size = New System.Drawing.Size(24, 21)
        Me.sp3.TabIndex = 81
        'sp2
        Me.sp2.Location = New System.Drawing.Point(828, 17)
        Me.sp2.MaxLength = 1
        Me.sp2.Name = "sp2"
        Me.sp2.Size = New System.Drawing.Size(24, 21)
        Me.sp2.TabIndex = 80
        'n6
        Me.n6.Location = New System.Drawing.Point(915, 67)
        Me.n6.MaxLength = 1
        Me.n6.Name = "n6"
        Me.n6.Size = New System.Drawing.Size(24, 21)
        Me.n6.TabIndex = 102
        'famount
        Me.famount.Location = New System.Drawing.Point(605, 70)
        Me.famount.Name = "famount"
        Me.famount.Size = New System.Drawing.Size(48, 21)
        Me.famount.TabIndex = 95
        'sp1
        Me.sp1.Location = New System.Drawing.Point(807, 17)
        Me.sp1.MaxLength = 1
        Me.sp1.Name = "sp1"
        Me.sp1.Size = New System.Drawing.Size(24, 21)
        Me.sp1.TabIndex = 79
        'n5
        Me.n5.Location = New System.Drawing.Point(894, 67)
        Me.n5.MaxLength = 1
        Me.n5.Name = "n5"
        Me.n5.Size = New System.Drawing.Size(24, 21)
        Me.n5.TabIndex = 101
        'sp6
        Me.sp6.Location = New System.Drawing.Point(913, 17)
        Me.sp6.MaxLength = 1
        Me.sp6.Name = "sp6"
        Me.sp6.Size = New System.Drawing.Size(24, 21)
        Me.sp6.TabIndex = 84
        'n4
        Me.n4.Location = New System.Drawing.Point(873, 67)
        Me.n4.MaxLength = 1
        Me.n4.Name = "n4"
        Me.n4.Size = New System.Drawing.Size(24, 21)
        Me.n4.TabIndex = 100
        'sp5
        Me.sp5.Location = New System.Drawing.Point(892, 17)
        Me.sp5.MaxLength = 1
        Me.sp5.Name = "sp5"
        Me.sp5.Size = New System.Drawing.Size(24, 21)
        Me.sp5.TabIndex = 83
        'n2
        Me.n2.Location = New System.Drawing.Point(828, 67)
        Me.n2.MaxLength = 1
        Me.n2.Name = "n2"
        Me.n2.Size = New System.Drawing.Size(24, 21)
        Me.n2.TabIndex = 98
        'Label72
        Me.Label72.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.[Bold], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label72.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label72.Location = New System.Drawing.Point(752, 45)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(15, 15)
        Me.Label72.TabIndex = 48
        Me.Label72.Text = "b"
        'n3
        Me.n3.Location = New System.Drawing.Point(851, 67)
        Me.n3.MaxLength = 1
        Me.n3.Name = "n3"
        Me.n3.Size = New System.Drawing.Size(24, 21)
        Me.n3.TabIndex = 99
        'Label41
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.[Bold], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.ForeColor = System.Drawing.Color.Black
        Me.Label41.Location = New System.Drawing.Point(20, 23)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(153, 13)
        Me.Label41.TabIndex = 35
        Me.Label41.Text = "School name and address"
        'n1
        Me.n1.Location = New System.Drawing.Point(807, 67)
        Me.n1.MaxLength = 1
        Me.n1.Name = "n1"
        Me.n1.Size = New System.Drawing.Size(24, 21)
        Me.n1.TabIndex = 97
        'Label42
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.[Bold], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label42.Location = New System.Drawing.Point(6, 73)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(14, 15)
        Me.Label42.TabIndex = 34
        Me.Label42.Text = "c"
        'Label36
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.[Bold], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.Black
        Me.Label36.Location = New System.Drawing.Point(760, 72)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(44, 13)
        Me.Label36.TabIndex = 35
        Me.Label36.Text = "Ins No"
        'Label43
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.[Bold], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.ForeColor = System.Drawing.Color.Black
        Me.Label43.Location = New System.Drawing.Point(67, 75)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(107, 13)
        Me.Label43.TabIndex = 31
        Me.Label43.Text = "Name of Principal"
        'Label54
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.[Bold], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.ForeColor = System.Drawing.Color.Black
        Me.Label54.Location = New System.Drawing.Point(765, 47)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(40, 13)
        Me.Label54.TabIndex = 21
        Me.Label54.Text = "Board"
        'Label57
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.[Bold], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label57.Location = New System.Drawing.Point(6, 20)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(15, 15)
        Me.Label57.TabIndex = 13
        Me.Label57.Text = "a"
        'Label46
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.[Bold], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.ForeColor = System.Drawing.Color.Black
        Me.Label46.Location = New System.Drawing.Point(654, 73)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(38, 13)
        Me.Label46.TabIndex = 21
        Me.Label46.Text = "Mode"
        'Label45
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.[Bold], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.ForeColor = System.Drawing.Color.Black
        Me.Label45.Location = New System.Drawing.Point(534, 73)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(57, 13)
        Me.Label45.TabIndex = 31
        Me.Label45.Text = "Fee Paid"
        'Panel8
        Me.Panel8.BackColor = System.Drawing.Color.Transparent
        Me.Panel8.Controls.Add(Me.GroupBox6)
        Me.Panel8.Controls.Add(Me.Label58)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel8.Location = New System.Drawing.Point(0, 69)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(1016, 20)
        Me.Panel8.TabIndex = 7
        'GroupBox6
        Me.GroupBox6.Controls.Add(Me.Label65)
        Me.GroupBox6.Controls.Add(Me.ttelno)
        Me.GroupBox6.Controls.Add(Me.Label11)
        Me.GroupBox6.Controls.Add(Me.ccity)
        Me.GroupBox6.Controls.Add(Me.state)
        Me.GroupBox6.Controls.Add(Me.GroupBox7)
        Me.GroupBox6.Controls.Add(Me.add2)
        Me.GroupBox6.Controls.Add(Me.phone)
        Me.GroupBox6.Controls.Add(Me.Label27)
        Me.GroupBox6.Controls.Add(Me.Label23)
        Me.GroupBox6.Controls.Add(Me.Label20)
        Me.GroupBox6.Controls.Add(Me.ap4)
        Me.GroupBox6.Controls.Add(Me.ap3)
        Me.GroupBox6.Controls.Add(Me.ap2)
        Me.GroupBox6.Controls.Add(Me.ap1)
        Me.GroupBox6.Controls.Add(Me.ap6)
        Me.GroupBox6.Controls.Add(Me.ap5)
        Me.GroupBox6.Controls.Add(Me.email)
        Me.GroupBox6.Controls.Add(Me.mob10)
        Me.GroupBox6.Controls.Add(Me.mob9)
        Me.GroupBox6.Controls.Add(Me.mob8)
        Me.GroupBox6.Controls.Add(Me.mob6)
        Me.GroupBox6.Controls.Add(Me.mob7)
        Me.GroupBox6.Controls.Add(Me.mob5)
        Me.GroupBox6.Controls.Add(Me.mob4)
        Me.GroupBox6.Controls.Add(Me.mob2)
        Me.GroupBox6.Controls.Add(Me.mob3)
        Me.GroupBox6.Controls.Add(Me.mob1)
        Me.GroupBox6.Controls.Add(Me.add1)
        Me.GroupBox6.Controls.Add(Me.Label13)
        Me.GroupBox6.Controls.Add(Me.Label14)
        Me.GroupBox6.Controls.Add(Me.Label15)
        Me.GroupBox6.Controls.Add(Me.Label16)
        Me.GroupBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GroupBox6.Location = New System.Drawing.Point(17, 0)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(995, 154)
        Me.GroupBox6.TabIndex = 5
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Communication details"
        'Label65
        Me.Label65.AutoSize = True
        Me.Label65.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.[Bold], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label65.Location = New System.Drawing.Point(730, 16)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(15, 15)
        Me.Label65.TabIndex = 94
        Me.Label65.Text = "b"
        'ttelno
        Me.ttelno.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.ttelno.Location = New System.Drawing.Point(566, 66)
        Me.ttelno.MaxLength = 20
        Me.ttelno.Name = "ttelno"
        Me.ttelno.Size = New System.Drawing.Size(217, 21)
        Me.ttelno.TabIndex = 67
        Me.ttelno.Text = "Res / Other Tel Nos."
        Me.ttelno.Visible = False
        'Label11
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.[Bold], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(427, 18)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(78, 13)
        Me.Label11.TabIndex = 92
        Me.Label11.Text = "Tel. number "
        'ccity
        Me.ccity.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.ccity.Location = New System.Drawing.Point(776, 38)
        Me.ccity.Name = "ccity"
        Me.ccity.Size = New System.Drawing.Size(152, 21)
        Me.ccity.TabIndex = 59
        Me.ccity.Text = "City"
        'state
        Me.state.DisplayMember = "statename"
        Me.state.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.state.FormattingEnabled = True
        Me.state.Location = New System.Drawing.Point(353, 64)
        Me.state.Name = "state"
        Me.state.Size = New System.Drawing.Size(145, 21)
        Me.state.TabIndex = 66
        'GroupBox7
        Me.GroupBox7.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox7.Controls.Add(Me.pcity)
        Me.GroupBox7.Controls.Add(Me.pstate)
        Me.GroupBox7.Controls.Add(Me.pa2)
        Me.GroupBox7.Controls.Add(Me.pphone)
        Me.GroupBox7.Controls.Add(Me.Label31)
        Me.GroupBox7.Controls.Add(Me.Label35)
        Me.GroupBox7.Controls.Add(Me.Label39)
        Me.GroupBox7.Controls.Add(Me.pp4)
        Me.GroupBox7.Controls.Add(Me.pp3)
        Me.GroupBox7.Controls.Add(Me.pp2)
        Me.GroupBox7.Controls.Add(Me.pp1)
        Me.GroupBox7.Controls.Add(Me.pp6)
        Me.GroupBox7.Controls.Add(Me.pp5)
        Me.GroupBox7.Controls.Add(Me.pa1)
        Me.GroupBox7.Controls.Add(Me.Label40)
        Me.GroupBox7.Controls.Add(Me.Label18)
        Me.GroupBox7.Location = New System.Drawing.Point(3, 86)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(932, 63)
        Me.GroupBox7.TabIndex = 6
        Me.GroupBox7.TabStop = False
        'pcity
        Me.pcity.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.pcity.Location = New System.Drawing.Point(773, 12)
        Me.pcity.Name = "pcity"
        Me.pcity.Size = New System.Drawing.Size(155, 21)
        Me.pcity.TabIndex = 70
        Me.pcity.Text = "City"
        'pstate
        Me.pstate.DisplayMember = "statename"
        Me.pstate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pstate.FormattingEnabled = True
        Me.pstate.Location = New System.Drawing.Point(350, 36)
        Me.pstate.Name = "pstate"
        Me.pstate.Size = New System.Drawing.Size(145, 21)
        Me.pstate.TabIndex = 77
        'pa2
        Me.pa2.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.pa2.Location = New System.Drawing.Point(501, 12)
        Me.pa2.Name = "pa2"
        Me.pa2.Size = New System.Drawing.Size(266, 21)
        Me.pa2.TabIndex = 69
        Me.pa2.Text = "Line 2"
        'pphone
        Me.pphone.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.pphone.Location = New System.Drawing.Point(569, 35)
        Me.pphone.Name = "pphone"
        Me.pphone.Size = New System.Drawing.Size(161, 21)
        Me.pphone.TabIndex = 78
        Me.pphone.Text = "10 Digit / Last 10 Digits"
        'Label31
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.[Bold], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Black
        Me.Label31.Location = New System.Drawing.Point(510, 39)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(53, 13)
        Me.Label31.TabIndex = 125
        Me.Label31.Text = "Tel. No."
        'Label35
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.[Bold], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.Black
        Me.Label35.Location = New System.Drawing.Point(314, 40)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(37, 13)
        Me.Label35.TabIndex = 123
        Me.Label35.Text = "State"
        'Label39
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.[Bold], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.Color.Black
        Me.Label39.Location = New System.Drawing.Point(119, 40)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(53, 13)
        Me.Label39.TabIndex = 122
        Me.Label39.Text = "Pincode"
        'pp4
        Me.pp4.Location = New System.Drawing.Point(237, 36)
        Me.pp4.MaxLength = 1
        Me.pp4.Name = "pp4"
        Me.pp4.Size = New System.Drawing.Size(24, 21)
        Me.pp4.TabIndex = 74
        'pp3
        Me.pp3.Location = New System.Drawing.Point(216, 36)
        Me.pp3.MaxLength = 1
        Me.pp3.Name = "pp3"
        Me.pp3.Size = New System.Drawing.Size(24, 21)
        Me.pp3.TabIndex = 73
        'pp2
        Me.pp2.Location = New System.Drawing.Point(196, 36)
        Me.pp2.MaxLength = 1
        Me.pp2.Name = "pp2"
        Me.pp2.Size = New System.Drawing.Size(24, 21)
        Me.pp2.TabIndex = 72
        'pp1
        Me.pp1.Location = New System.Drawing.Point(175, 36)
        Me.pp1.MaxLength = 1
        Me.pp1.Name = "pp1"
        Me.pp1.Size = New System.Drawing.Size(24, 21)
        Me.pp1.TabIndex = 71
        'pp6
        Me.pp6.Location = New System.Drawing.Point(281, 36)
        Me.pp6.MaxLength = 1
        Me.pp6.Name = "pp6"
        Me.pp6.Size = New System.Drawing.Size(24, 21)
        Me.pp6.TabIndex = 76
        'pp5
        Me.pp5.Location = New System.Drawing.Point(260, 36)
        Me.pp5.MaxLength = 1
        Me.pp5.Name = "pp5"
        Me.pp5.Size = New System.Drawing.Size(24, 21)
        Me.pp5.TabIndex = 75
        'pa1
        Me.pa1.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.pa1.Location = New System.Drawing.Point(175, 12)
        Me.pa1.Name = "pa1"
        Me.pa1.Size = New System.Drawing.Size(320, 21)
        Me.pa1.TabIndex = 68
        Me.pa1.Text = "Line 1"
        'Label40
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.[Bold], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.Black
        Me.Label40.Location = New System.Drawing.Point(27, 17)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(115, 13)
        Me.Label40.TabIndex = 114
        Me.Label40.Text = "Permanent address"
        'Label18
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.[Bold], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label18.Location = New System.Drawing.Point(5, 15)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(15, 15)
        Me.Label18.TabIndex = 113
        Me.Label18.Text = "d"
        'add2
        Me.add2.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.add2.Location = New System.Drawing.Point(504, 39)
        Me.add2.Name = "add2"
        Me.add2.Size = New System.Drawing.Size(266, 21)
        Me.add2.TabIndex = 58
        Me.add2.Text = "Line 2"
        'phone
        Me.phone.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.phone.Location = New System.Drawing.Point(513, 14)
        Me.phone.Name = "phone"
        Me.phone.Size = New System.Drawing.Size(168, 21)
        Me.phone.TabIndex = 55
        Me.phone.Text = "10 Digit / Last 10 Digits"
        'Label27
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.[Bold], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Black
        Me.Label27.Location = New System.Drawing.Point(512, 68)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(53, 13)
        Me.Label27.TabIndex = 91
        Me.Label27.Text = "Tel. No."
        Me.Label27.Visible = False
        'Label23
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.[Bold], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.Location = New System.Drawing.Point(317, 69)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(37, 13)
        Me.Label23.TabIndex = 88
        Me.Label23.Text = "State"
        'Label20
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.[Bold], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.Location = New System.Drawing.Point(121, 67)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(53, 13)
        Me.Label20.TabIndex = 86
        Me.Label20.Text = "Pincode"
        'ap4
        Me.ap4.Location = New System.Drawing.Point(240, 63)
        Me.ap4.MaxLength = 1
        Me.ap4.Name = "ap4"
        Me.ap4.Size = New System.Drawing.Size(24, 21)
        Me.ap4.TabIndex = 63
        'ap3
        Me.ap3.Location = New System.Drawing.Point(219, 63)
        Me.ap3.MaxLength = 1
        Me.ap3.Name = "ap3"
        Me.ap3.Size = New System.Drawing.Size(24, 21)
        Me.ap3.TabIndex = 62
        'ap2
        Me.ap2.Location = New System.Drawing.Point(199, 63)
        Me.ap2.MaxLength = 1
        Me.ap2.Name = "ap2"
        Me.ap2.Size = New System.Drawing.Size(24, 21)
        Me.ap2.TabIndex = 61
        'ap1
        Me.ap1.Location = New System.Drawing.Point(178, 63)
        Me.ap1.MaxLength = 1
        Me.ap1.Name = "ap1"
        Me.ap1.Size = New System.Drawing.Size(24, 21)
        Me.ap1.TabIndex = 60
        'ap6
        Me.ap6.Location = New System.Drawing.Point(284, 63)
        Me.ap6.MaxLength = 1
        Me.ap6.Name = "ap6"
        Me.ap6.Size = New System.Drawing.Size(24, 21)
        Me.ap6.TabIndex = 65
        'ap5
        Me.ap5.Location = New System.Drawing.Point(263, 63)
        Me.ap5.MaxLength = 1
        Me.ap5.Name = "ap5"
        Me.ap5.Size = New System.Drawing.Size(24, 21)
        Me.ap5.TabIndex = 64
        'email
        Me.email.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.email.Location = New System.Drawing.Point(747, 14)
        Me.email.Name = "email"
        Me.email.Size = New System.Drawing.Size(181, 21)
        Me.email.TabIndex = 56
        Me.email.Text = "email ID"
        'mob10
        Me.mob10.Location = New System.Drawing.Point(371, 14)
        Me.mob10.MaxLength = 1
        Me.mob10.Name = "mob10"
        Me.mob10.Size = New System.Drawing.Size(24, 21)
        Me.mob10.TabIndex = 54
        'mob9
        Me.mob9.Location = New System.Drawing.Point(350, 14)
        Me.mob9.MaxLength = 1
        Me.mob9.Name = "mob9"
        Me.mob9.Size = New System.Drawing.Size(24, 21)
        Me.mob9.TabIndex = 53
        'mob8
        Me.mob8.Location = New System.Drawing.Point(331, 14)
        Me.mob8.MaxLength = 1
        Me.mob8.Name = "mob8"
        Me.mob8.Size = New System.Drawing.Size(24, 21)
        Me.mob8.TabIndex = 52
        'mob6
        Me.mob6.Location = New System.Drawing.Point(286, 14)
        Me.mob6.MaxLength = 1
        Me.mob6.Name = "mob6"
        Me.mob6.Size = New System.Drawing.Size(24, 21)
        Me.mob6.TabIndex = 50
        'mob7
        Me.mob7.Location = New System.Drawing.Point(309, 14)
        Me.mob7.MaxLength = 1
        Me.mob7.Name = "mob7"
        Me.mob7.Size = New System.Drawing.Size(24, 21)
        Me.mob7.TabIndex = 51
        'mob5
        Me.mob5.Location = New System.Drawing.Point(265, 14)
        Me.mob5.MaxLength = 1
        Me.mob5.Name = "mob5"
        Me.mob5.Size = New System.Drawing.Size(24, 21)
        Me.mob5.TabIndex = 49
        'mob4
        Me.mob4.Location = New System.Drawing.Point(244, 14)
        Me.mob4.MaxLength = 1
        Me.mob4.Name = "mob4"
        Me.mob4.Size = New System.Drawing.Size(24, 21)
        Me.mob4.TabIndex = 48
        'mob2
        Me.mob2.Location = New System.Drawing.Point(199, 14)
        Me.mob2.MaxLength = 1
        Me.mob2.Name = "mob2"
        Me.mob2.Size = New System.Drawing.Size(24, 21)
        Me.mob2.TabIndex = 46
        'mob3
        Me.mob3.Location = New System.Drawing.Point(222, 14)
        Me.mob3.MaxLength = 1
        Me.mob3.Name = "mob3"
        Me.mob3.Size = New System.Drawing.Size(24, 21)
        Me.mob3.TabIndex = 47
        'mob1
        Me.mob1.Location = New System.Drawing.Point(178, 14)
        Me.mob1.MaxLength = 1
        Me.mob1.Name = "mob1"
        Me.mob1.Size = New System.Drawing.Size(24, 21)
        Me.mob1.TabIndex = 45
        'add1
        Me.add1.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.add1.Location = New System.Drawing.Point(178, 39)
        Me.add1.Name = "add1"
        Me.add1.Size = New System.Drawing.Size(320, 21)
        Me.add1.TabIndex = 57
        Me.add1.Text = "Line 1"
        'Label13
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.[Bold], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(27, 43)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(147, 13)
        Me.Label13.TabIndex = 35
        Me.Label13.Text = "Correspondence address"
        'Label14
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.[Bold], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label14.Location = New System.Drawing.Point(6, 42)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(14, 15)
        Me.Label14.TabIndex = 34
        Me.Label14.Text = "c"
        'Label15
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.[Bold], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(28, 19)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(93, 13)
        Me.Label15.TabIndex = 21
        Me.Label15.Text = "Mobile number "
        'Label16
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.[Bold], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label16.Location = New System.Drawing.Point(6, 17)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(15, 15)
        Me.Label16.TabIndex = 13
        Me.Label16.Text = "a"
        'Label58
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label58.Location = New System.Drawing.Point(0, 12)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(17, 17)
        Me.Label58.TabIndex = 53
        Me.Label58.Text = "3"
        'Panel7
        Me.Panel7.BackColor = System.Drawing.Color.Transparent
        Me.Panel7.Controls.Add(Me.GroupBox1)
        Me.Panel7.Controls.Add(Me.GroupBox2)
        Me.Panel7.Controls.Add(Me.Label7)
        Me.Panel7.Controls.Add(Me.GroupBox3)
        Me.Panel7.Controls.Add(Me.GroupBox4)
        Me.Panel7.Controls.Add(Me.Label71)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel7.Location = New System.Drawing.Point(0, 49)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(1016, 20)
        Me.Panel7.TabIndex = 6
        'GroupBox1
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.pmob)
        Me.GroupBox1.Controls.Add(Me.prno)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.Red
        Me.GroupBox1.Location = New System.Drawing.Point(18, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(995, 51)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Details about student"
        'Label5
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.[Bold], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(5, 13)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(15, 15)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "a"
        'Label3
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.[Bold], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(455, 11)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(147, 13)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Provide your Student ID."
        'pmob
        Me.pmob.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.pmob.Location = New System.Drawing.Point(605, 29)
        Me.pmob.MaxLength = 0
        Me.pmob.Name = "pmob"
        Me.pmob.Size = New System.Drawing.Size(165, 20)
        Me.pmob.TabIndex = 3
        Me.pmob.Text = "regno/mobile/email"
        'prno
        Me.prno.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.prno.Location = New System.Drawing.Point(605, 8)
        Me.prno.MaxLength = 19
        Me.prno.Name = "prno"
        Me.prno.Size = New System.Drawing.Size(165, 20)
        Me.prno.TabIndex = 2
        Me.prno.Text = "SID #"
        'Label6
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.[Bold], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(44, 33)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(561, 13)
        Me.Label6.TabIndex = 25
        Me.Label6.Text = "If you do not remember SID  please provide the regno/mobile/email id provided at " & _
    "the time of Reg"
        'Label2
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.[Bold], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(26, 13)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(368, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Are you already having Unique Student ID allocated by SOLRENOR"
        'GroupBox2
        Me.GroupBox2.Controls.Add(Me.Label61)
        Me.GroupBox2.Controls.Add(Me.Label53)
        Me.GroupBox2.Controls.Add(Me.peno)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Location = New System.Drawing.Point(19, 48)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(994, 35)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        'Label61
        Me.Label61.AutoSize = True
        Me.Label61.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.[Bold], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.ForeColor = System.Drawing.Color.Black
        Me.Label61.Location = New System.Drawing.Point(25, 14)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(162, 13)
        Me.Label61.TabIndex = 26
        Me.Label61.Text = "Already Enrolled in SOLRENOR"
        'Label53
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.[Bold], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label53.Location = New System.Drawing.Point(4, 10)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(15, 15)
        Me.Label53.TabIndex = 31
        Me.Label53.Text = "b"
        'peno
        Me.peno.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.peno.Location = New System.Drawing.Point(604, 10)
        Me.peno.MaxLength = 13
        Me.peno.Name = "peno"
        Me.peno.Size = New System.Drawing.Size(165, 20)
        Me.peno.TabIndex = 4
        Me.peno.Text = "Enrollment #"
        'Label4
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.[Bold], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(415, 13)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(186, 13)
        Me.Label4.TabIndex = 23
        Me.Label4.Text = "Provide your Enrollment number"
        'Label7
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(1, 11)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(17, 17)
        Me.Label7.TabIndex = 11
        Me.Label7.Text = "1"
        'GroupBox3
        Me.GroupBox3.Controls.Add(Me.Button10)
        Me.GroupBox3.Controls.Add(Me.Button7)
        Me.GroupBox3.Controls.Add(Me.Button6)
        Me.GroupBox3.Controls.Add(Me.Button5)
        Me.GroupBox3.Controls.Add(Me.Button4)
        Me.GroupBox3.Controls.Add(Me.t3)
        Me.GroupBox3.Controls.Add(Me.p4)
        Me.GroupBox3.Controls.Add(Me.p2)
        Me.GroupBox3.Controls.Add(Me.p3)
        Me.GroupBox3.Controls.Add(Me.p1)
        Me.GroupBox3.Controls.Add(Me.c2)
        Me.GroupBox3.Controls.Add(Me.c1)
        Me.GroupBox3.Controls.Add(Me.s2)
        Me.GroupBox3.Controls.Add(Me.s1)
        Me.GroupBox3.Controls.Add(Me.re2)
        Me.GroupBox3.Controls.Add(Me.re1)
        Me.GroupBox3.Controls.Add(Me.t2)
        Me.GroupBox3.Controls.Add(Me.t1)
        Me.GroupBox3.Controls.Add(Me.m2)
        Me.GroupBox3.Controls.Add(Me.m1)
        Me.GroupBox3.Controls.Add(Me.d2)
        Me.GroupBox3.Controls.Add(Me.d1)
        Me.GroupBox3.Controls.Add(Me.y4)
        Me.GroupBox3.Controls.Add(Me.y2)
        Me.GroupBox3.Controls.Add(Me.y3)
        Me.GroupBox3.Controls.Add(Me.y1)
        Me.GroupBox3.Controls.Add(Me.Label33)
        Me.GroupBox3.Controls.Add(Me.Label34)
        Me.GroupBox3.Controls.Add(Me.Label37)
        Me.GroupBox3.Controls.Add(Me.Label38)
        Me.GroupBox3.Controls.Add(Me.Label29)
        Me.GroupBox3.Controls.Add(Me.Label30)
        Me.GroupBox3.Controls.Add(Me.Label25)
        Me.GroupBox3.Controls.Add(Me.Label26)
        Me.GroupBox3.Controls.Add(Me.Label22)
        Me.GroupBox3.Controls.Add(Me.Label19)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.[Bold], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GroupBox3.Location = New System.Drawing.Point(17, 171)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(996, 103)
        Me.GroupBox3.TabIndex = 4
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Details about Program"
        't3
        Me.t3.Location = New System.Drawing.Point(692, 70)
        Me.t3.MaxLength = 1
        Me.t3.Name = "t3"
        Me.t3.Size = New System.Drawing.Size(24, 21)
        Me.t3.TabIndex = 43
        'p4
        Me.p4.Location = New System.Drawing.Point(244, 43)
        Me.p4.MaxLength = 1
        Me.p4.Name = "p4"
        Me.p4.Size = New System.Drawing.Size(24, 21)
        Me.p4.TabIndex = 34
        'p2
        Me.p2.Location = New System.Drawing.Point(199, 43)
        Me.p2.MaxLength = 1
        Me.p2.Name = "p2"
        Me.p2.Size = New System.Drawing.Size(24, 21)
        Me.p2.TabIndex = 32
        'p3
        Me.p3.Location = New System.Drawing.Point(222, 43)
        Me.p3.MaxLength = 1
        Me.p3.Name = "p3"
        Me.p3.Size = New System.Drawing.Size(24, 21)
        Me.p3.TabIndex = 33
        'p1
        Me.p1.Location = New System.Drawing.Point(178, 43)
        Me.p1.MaxLength = 1
        Me.p1.Name = "p1"
        Me.p1.Size = New System.Drawing.Size(24, 21)
        Me.p1.TabIndex = 31
        'c2
        Me.c2.Location = New System.Drawing.Point(358, 70)
        Me.c2.MaxLength = 1
        Me.c2.Name = "c2"
        Me.c2.Size = New System.Drawing.Size(24, 21)
        Me.c2.TabIndex = 40
        'c1
        Me.c1.Location = New System.Drawing.Point(337, 70)
        Me.c1.MaxLength = 1
        Me.c1.Name = "c1"
        Me.c1.Size = New System.Drawing.Size(24, 21)
        Me.c1.TabIndex = 39
        's2
        Me.s2.Location = New System.Drawing.Point(669, 43)
        Me.s2.MaxLength = 1
        Me.s2.Name = "s2"
        Me.s2.Size = New System.Drawing.Size(24, 21)
        Me.s2.TabIndex = 37
        's1
        Me.s1.Location = New System.Drawing.Point(648, 43)
        Me.s1.MaxLength = 1
        Me.s1.Name = "s1"
        Me.s1.Size = New System.Drawing.Size(24, 21)
        Me.s1.TabIndex = 36
        're2
        Me.re2.Enabled = False
        Me.re2.Location = New System.Drawing.Point(669, 13)
        Me.re2.MaxLength = 1
        Me.re2.Name = "re2"
        Me.re2.Size = New System.Drawing.Size(24, 21)
        Me.re2.TabIndex = 30
        're1
        Me.re1.Enabled = False
        Me.re1.Location = New System.Drawing.Point(648, 13)
        Me.re1.MaxLength = 1
        Me.re1.Name = "re1"
        Me.re1.Size = New System.Drawing.Size(24, 21)
        Me.re1.TabIndex = 29
        't2
        Me.t2.Location = New System.Drawing.Point(669, 70)
        Me.t2.MaxLength = 1
        Me.t2.Name = "t2"
        Me.t2.Size = New System.Drawing.Size(24, 21)
        Me.t2.TabIndex = 42
        't1
        Me.t1.Location = New System.Drawing.Point(648, 70)
        Me.t1.MaxLength = 1
        Me.t1.Name = "t1"
        Me.t1.Size = New System.Drawing.Size(24, 21)
        Me.t1.TabIndex = 41
        'm2
        Me.m2.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.m2.Location = New System.Drawing.Point(255, 15)
        Me.m2.MaxLength = 1
        Me.m2.Name = "m2"
        Me.m2.Size = New System.Drawing.Size(24, 21)
        Me.m2.TabIndex = 23
        Me.m2.Text = "M"
        Me.m2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'm1
        Me.m1.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.m1.Location = New System.Drawing.Point(234, 15)
        Me.m1.MaxLength = 1
        Me.m1.Name = "m1"
        Me.m1.Size = New System.Drawing.Size(24, 21)
        Me.m1.TabIndex = 22
        Me.m1.Text = "M"
        Me.m1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'd2
        Me.d2.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.d2.Location = New System.Drawing.Point(199, 15)
        Me.d2.MaxLength = 1
        Me.d2.Name = "d2"
        Me.d2.Size = New System.Drawing.Size(24, 21)
        Me.d2.TabIndex = 21
        Me.d2.Text = "D"
        Me.d2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'd1
        Me.d1.AcceptsReturn = True
        Me.d1.AcceptsTab = True
        Me.d1.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.d1.Location = New System.Drawing.Point(178, 15)
        Me.d1.MaxLength = 1
        Me.d1.Name = "d1"
        Me.d1.Size = New System.Drawing.Size(24, 21)
        Me.d1.TabIndex = 20
        Me.d1.Text = "D"
        Me.d1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'y4
        Me.y4.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.y4.Location = New System.Drawing.Point(359, 15)
        Me.y4.MaxLength = 1
        Me.y4.Name = "y4"
        Me.y4.Size = New System.Drawing.Size(24, 21)
        Me.y4.TabIndex = 27
        Me.y4.Text = "Y"
        Me.y4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'y2
        Me.y2.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.y2.Location = New System.Drawing.Point(314, 15)
        Me.y2.MaxLength = 1
        Me.y2.Name = "y2"
        Me.y2.Size = New System.Drawing.Size(24, 21)
        Me.y2.TabIndex = 25
        Me.y2.Text = "Y"
        Me.y2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'y3
        Me.y3.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.y3.Location = New System.Drawing.Point(337, 15)
        Me.y3.MaxLength = 1
        Me.y3.Name = "y3"
        Me.y3.Size = New System.Drawing.Size(24, 21)
        Me.y3.TabIndex = 26
        Me.y3.Text = "Y"
        Me.y3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'y1
        Me.y1.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.y1.Location = New System.Drawing.Point(293, 15)
        Me.y1.MaxLength = 1
        Me.y1.Name = "y1"
        Me.y1.Size = New System.Drawing.Size(24, 21)
        Me.y1.TabIndex = 24
        Me.y1.Text = "Y"
        Me.y1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'Label33
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.[Bold], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.Black
        Me.Label33.Location = New System.Drawing.Point(25, 75)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(282, 13)
        Me.Label33.TabIndex = 47
        Me.Label33.Text = "Class studying in the academic year (2011-2012)"
        'Label34
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label34.Location = New System.Drawing.Point(474, 72)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(11, 15)
        Me.Label34.TabIndex = 46
        Me.Label34.Text = "f"
        'Label37
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.[Bold], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.Black
        Me.Label37.Location = New System.Drawing.Point(496, 74)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(104, 13)
        Me.Label37.TabIndex = 43
        Me.Label37.Text = "Test centre code"
        'Label38
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.[Bold], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label38.Location = New System.Drawing.Point(6, 73)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(15, 15)
        Me.Label38.TabIndex = 42
        Me.Label38.Text = "e"
        'Label29
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.[Bold], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.Black
        Me.Label29.Location = New System.Drawing.Point(497, 47)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(111, 13)
        Me.Label29.TabIndex = 39
        Me.Label29.Text = "Study centre code"
        'Label30
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.[Bold], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label30.Location = New System.Drawing.Point(473, 45)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(15, 15)
        Me.Label30.TabIndex = 38
        Me.Label30.Text = "d"
        'Label25
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.[Bold], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Black
        Me.Label25.Location = New System.Drawing.Point(27, 48)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(85, 13)
        Me.Label25.TabIndex = 35
        Me.Label25.Text = "Program code"
        'Label26
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.[Bold], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label26.Location = New System.Drawing.Point(6, 45)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(14, 15)
        Me.Label26.TabIndex = 34
        Me.Label26.Text = "c"
        'Label22
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.[Bold], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Black
        Me.Label22.Location = New System.Drawing.Point(497, 17)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(147, 13)
        Me.Label22.TabIndex = 31
        Me.Label22.Text = "Registration centre code"
        'Label19
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.[Bold], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label19.Location = New System.Drawing.Point(474, 15)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(15, 15)
        Me.Label19.TabIndex = 30
        Me.Label19.Text = "b"
        'Label10
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.[Bold], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(27, 19)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(123, 13)
        Me.Label10.TabIndex = 21
        Me.Label10.Text = "Admission Test Date"
        'Label9
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.[Bold], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(6, 17)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(15, 15)
        Me.Label9.TabIndex = 13
        Me.Label9.Text = "a"
        'GroupBox4
        Me.GroupBox4.Controls.Add(Me.ComboBox1)
        Me.GroupBox4.Controls.Add(Me.lmark2)
        Me.GroupBox4.Controls.Add(Me.Label8)
        Me.GroupBox4.Controls.Add(Me.lmark1)
        Me.GroupBox4.Controls.Add(Me.lclass2)
        Me.GroupBox4.Controls.Add(Me.lclass1)
        Me.GroupBox4.Controls.Add(Me.TextBox2)
        Me.GroupBox4.Controls.Add(Me.Label64)
        Me.GroupBox4.Controls.Add(Me.Label63)
        Me.GroupBox4.Controls.Add(Me.Label62)
        Me.GroupBox4.Controls.Add(Me.lmark)
        Me.GroupBox4.Controls.Add(Me.Label44)
        Me.GroupBox4.Controls.Add(Me.lclass)
        Me.GroupBox4.Controls.Add(Me.Label21)
        Me.GroupBox4.Controls.Add(Me.Label24)
        Me.GroupBox4.Controls.Add(Me.s)
        Me.GroupBox4.Controls.Add(Me.Button8)
        Me.GroupBox4.Controls.Add(Me.b4)
        Me.GroupBox4.Controls.Add(Me.b3)
        Me.GroupBox4.Controls.Add(Me.b2)
        Me.GroupBox4.Controls.Add(Me.b1)
        Me.GroupBox4.Controls.Add(Me.b8)
        Me.GroupBox4.Controls.Add(Me.b6)
        Me.GroupBox4.Controls.Add(Me.b7)
        Me.GroupBox4.Controls.Add(Me.b5)
        Me.GroupBox4.Controls.Add(Me.fname)
        Me.GroupBox4.Controls.Add(Me.cname)
        Me.GroupBox4.Controls.Add(Me.Label47)
        Me.GroupBox4.Controls.Add(Me.Label55)
        Me.GroupBox4.Controls.Add(Me.Label56)
        Me.GroupBox4.Controls.Add(Me.Label59)
        Me.GroupBox4.Controls.Add(Me.Label60)
        Me.GroupBox4.Controls.Add(Me.Label69)
        Me.GroupBox4.Controls.Add(Me.Label70)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.[Bold], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GroupBox4.Location = New System.Drawing.Point(17, 80)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(996, 90)
        Me.GroupBox4.TabIndex = 3
        Me.GroupBox4.TabStop = False
        'ComboBox1
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"Engineering", "Humanities", "Commerce", "Medicine"})
        Me.ComboBox1.Location = New System.Drawing.Point(866, 61)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(130, 23)
        Me.ComboBox1.TabIndex = 89
        'lmark2
        Me.lmark2.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.lmark2.Location = New System.Drawing.Point(825, 38)
        Me.lmark2.MaxLength = 5
        Me.lmark2.Name = "lmark2"
        Me.lmark2.Size = New System.Drawing.Size(42, 21)
        Me.lmark2.TabIndex = 87
        Me.lmark2.Text = "00.00"
        Me.lmark2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'Label8
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.[Bold], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(867, 46)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(129, 13)
        Me.Label8.TabIndex = 88
        Me.Label8.Text = "Stream after class XII"
        Me.Label8.Visible = False
        'lmark1
        Me.lmark1.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.lmark1.Location = New System.Drawing.Point(778, 39)
        Me.lmark1.MaxLength = 5
        Me.lmark1.Name = "lmark1"
        Me.lmark1.Size = New System.Drawing.Size(42, 21)
        Me.lmark1.TabIndex = 86
        Me.lmark1.Text = "00.00"
        Me.lmark1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'lclass2
        Me.lclass2.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.lclass2.Location = New System.Drawing.Point(843, 14)
        Me.lclass2.MaxLength = 2
        Me.lclass2.Name = "lclass2"
        Me.lclass2.Size = New System.Drawing.Size(24, 21)
        Me.lclass2.TabIndex = 85
        Me.lclass2.Text = "12"
        Me.lclass2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.lclass2.Visible = False
        'lclass1
        Me.lclass1.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.lclass1.Location = New System.Drawing.Point(796, 14)
        Me.lclass1.MaxLength = 2
        Me.lclass1.Name = "lclass1"
        Me.lclass1.Size = New System.Drawing.Size(24, 21)
        Me.lclass1.TabIndex = 84
        Me.lclass1.Text = "12"
        Me.lclass1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.lclass1.Visible = False
        'TextBox2
        Me.TextBox2.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.TextBox2.Location = New System.Drawing.Point(635, 62)
        Me.TextBox2.MaxLength = 13
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(139, 21)
        Me.TextBox2.TabIndex = 19
        Me.TextBox2.Text = "Indian"
        'Label64
        Me.Label64.AutoSize = True
        Me.Label64.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.[Bold], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.ForeColor = System.Drawing.Color.Black
        Me.Label64.Location = New System.Drawing.Point(566, 66)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(67, 13)
        Me.Label64.TabIndex = 83
        Me.Label64.Text = "Nationality"
        'Label63
        Me.Label63.AutoSize = True
        Me.Label63.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.[Bold], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label63.Location = New System.Drawing.Point(549, 65)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(15, 15)
        Me.Label63.TabIndex = 82
        Me.Label63.Text = "h"
        'Label62
        Me.Label62.AutoSize = True
        Me.Label62.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.[Bold], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label62.Location = New System.Drawing.Point(549, 15)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(11, 15)
        Me.Label62.TabIndex = 81
        Me.Label62.Text = "f"
        'lmark
        Me.lmark.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.lmark.Location = New System.Drawing.Point(732, 39)
        Me.lmark.MaxLength = 5
        Me.lmark.Name = "lmark"
        Me.lmark.Size = New System.Drawing.Size(42, 21)
        Me.lmark.TabIndex = 18
        Me.lmark.Text = "00.00"
        Me.lmark.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'Label44
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.[Bold], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.ForeColor = System.Drawing.Color.Black
        Me.Label44.Location = New System.Drawing.Point(566, 42)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(167, 13)
        Me.Label44.TabIndex = 80
        Me.Label44.Text = "Annual/board exams mark %"
        'lclass
        Me.lclass.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.lclass.Location = New System.Drawing.Point(748, 15)
        Me.lclass.MaxLength = 2
        Me.lclass.Name = "lclass"
        Me.lclass.Size = New System.Drawing.Size(24, 21)
        Me.lclass.TabIndex = 17
        Me.lclass.Text = "12"
        Me.lclass.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.lclass.Visible = False
        'Label21
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.[Bold], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Black
        Me.Label21.Location = New System.Drawing.Point(672, 17)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(75, 13)
        Me.Label21.TabIndex = 78
        Me.Label21.Text = "Last 3 class"
        Me.Label21.Visible = False
        'Label24
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.[Bold], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label24.Location = New System.Drawing.Point(549, 39)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(15, 15)
        Me.Label24.TabIndex = 77
        Me.Label24.Text = "g"
        's
        Me.s.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.s.Location = New System.Drawing.Point(635, 15)
        Me.s.MaxLength = 1
        Me.s.Name = "s"
        Me.s.Size = New System.Drawing.Size(24, 21)
        Me.s.TabIndex = 16
        Me.s.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'b4
        Me.b4.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.b4.Location = New System.Drawing.Point(255, 63)
        Me.b4.MaxLength = 1
        Me.b4.Name = "b4"
        Me.b4.Size = New System.Drawing.Size(24, 21)
        Me.b4.TabIndex = 10
        Me.b4.Text = "M"
        Me.b4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'b3
        Me.b3.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.b3.Location = New System.Drawing.Point(234, 63)
        Me.b3.MaxLength = 1
        Me.b3.Name = "b3"
        Me.b3.Size = New System.Drawing.Size(24, 21)
        Me.b3.TabIndex = 9
        Me.b3.Text = "M"
        Me.b3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'b2
        Me.b2.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.b2.Location = New System.Drawing.Point(199, 63)
        Me.b2.MaxLength = 1
        Me.b2.Name = "b2"
        Me.b2.Size = New System.Drawing.Size(24, 21)
        Me.b2.TabIndex = 8
        Me.b2.Text = "D"
        Me.b2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'b1
        Me.b1.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.b1.Location = New System.Drawing.Point(178, 63)
        Me.b1.MaxLength = 1
        Me.b1.Name = "b1"
        Me.b1.Size = New System.Drawing.Size(24, 21)
        Me.b1.TabIndex = 7
        Me.b1.Text = "D"
        Me.b1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'b8
        Me.b8.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.b8.Location = New System.Drawing.Point(359, 63)
        Me.b8.MaxLength = 1
        Me.b8.Name = "b8"
        Me.b8.Size = New System.Drawing.Size(24, 21)
        Me.b8.TabIndex = 14
        Me.b8.Text = "Y"
        Me.b8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'b6
        Me.b6.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.b6.Location = New System.Drawing.Point(314, 63)
        Me.b6.MaxLength = 1
        Me.b6.Name = "b6"
        Me.b6.Size = New System.Drawing.Size(24, 21)
        Me.b6.TabIndex = 12
        Me.b6.Text = "Y"
        Me.b6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'b7
        Me.b7.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.b7.Location = New System.Drawing.Point(337, 63)
        Me.b7.MaxLength = 1
        Me.b7.Name = "b7"
        Me.b7.Size = New System.Drawing.Size(24, 21)
        Me.b7.TabIndex = 13
        Me.b7.Text = "Y"
        Me.b7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'b5
        Me.b5.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.b5.Location = New System.Drawing.Point(293, 63)
        Me.b5.MaxLength = 1
        Me.b5.Name = "b5"
        Me.b5.Size = New System.Drawing.Size(24, 21)
        Me.b5.TabIndex = 11
        Me.b5.Text = "Y"
        Me.b5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'fname
        Me.fname.Location = New System.Drawing.Point(178, 37)
        Me.fname.Name = "fname"
        Me.fname.Size = New System.Drawing.Size(364, 21)
        Me.fname.TabIndex = 6
        'cname
        Me.cname.Location = New System.Drawing.Point(178, 14)
        Me.cname.Name = "cname"
        Me.cname.Size = New System.Drawing.Size(364, 21)
        Me.cname.TabIndex = 5
        'Label47
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.[Bold], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.ForeColor = System.Drawing.Color.Black
        Me.Label47.Location = New System.Drawing.Point(27, 70)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(78, 13)
        Me.Label47.TabIndex = 43
        Me.Label47.Text = "Date of birth"
        'Label55
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.[Bold], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.ForeColor = System.Drawing.Color.Black
        Me.Label55.Location = New System.Drawing.Point(27, 43)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(86, 13)
        Me.Label55.TabIndex = 35
        Me.Label55.Text = "Father's name"
        'Label56
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.[Bold], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label56.Location = New System.Drawing.Point(6, 67)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(15, 15)
        Me.Label56.TabIndex = 34
        Me.Label56.Text = "e"
        'Label59
        Me.Label59.AutoSize = True
        Me.Label59.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.[Bold], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.ForeColor = System.Drawing.Color.Black
        Me.Label59.Location = New System.Drawing.Point(563, 17)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(48, 13)
        Me.Label59.TabIndex = 31
        Me.Label59.Text = "Gender"
        'Label60
        Me.Label60.AutoSize = True
        Me.Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.[Bold], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label60.Location = New System.Drawing.Point(6, 41)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(15, 15)
        Me.Label60.TabIndex = 30
        Me.Label60.Text = "d"
        'Label69
        Me.Label69.AutoSize = True
        Me.Label69.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.[Bold], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.ForeColor = System.Drawing.Color.Black
        Me.Label69.Location = New System.Drawing.Point(27, 18)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(122, 13)
        Me.Label69.TabIndex = 21
        Me.Label69.Text = "Name of the student"
        'Label70
        Me.Label70.AutoSize = True
        Me.Label70.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.[Bold], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label70.Location = New System.Drawing.Point(6, 15)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(14, 15)
        Me.Label70.TabIndex = 13
        Me.Label70.Text = "c"
        'Label71
        Me.Label71.AutoSize = True
        Me.Label71.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label71.Location = New System.Drawing.Point(1, 188)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(17, 17)
        Me.Label71.TabIndex = 51
        Me.Label71.Text = "2"
        'Panel3
        Me.Panel3.BackColor = System.Drawing.Color.Transparent
        Me.Panel3.Controls.Add(Me.regnobox)
        Me.Panel3.Controls.Add(Me.Panel4)
        Me.Panel3.Controls.Add(Me.PictureBox1)
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1016, 49)
        Me.Panel3.TabIndex = 5
        'regnobox
        Me.regnobox.Controls.Add(Me.r19)
        Me.regnobox.Controls.Add(Me.r18)
        Me.regnobox.Controls.Add(Me.r17)
        Me.regnobox.Controls.Add(Me.r16)
        Me.regnobox.Controls.Add(Me.r15)
        Me.regnobox.Controls.Add(Me.r14)
        Me.regnobox.Controls.Add(Me.r13)
        Me.regnobox.Controls.Add(Me.r12)
        Me.regnobox.Controls.Add(Me.r11)
        Me.regnobox.Controls.Add(Me.r10)
        Me.regnobox.Controls.Add(Me.r9)
        Me.regnobox.Controls.Add(Me.r8)
        Me.regnobox.Controls.Add(Me.r7)
        Me.regnobox.Controls.Add(Me.r6)
        Me.regnobox.Controls.Add(Me.r5)
        Me.regnobox.Controls.Add(Me.r4)
        Me.regnobox.Controls.Add(Me.r3)
        Me.regnobox.Controls.Add(Me.r2)
        Me.regnobox.Controls.Add(Me.r1)
        Me.regnobox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.[Bold], System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.regnobox.Location = New System.Drawing.Point(4, 3)
        Me.regnobox.Name = "regnobox"
        Me.regnobox.Size = New System.Drawing.Size(448, 43)
        Me.regnobox.TabIndex = 4
        Me.regnobox.TabStop = False
        Me.regnobox.Text = "Registration Number ( For office use only )"
        'r19
        Me.r19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.r19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r19.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.r19.Location = New System.Drawing.Point(419, 16)
        Me.r19.Name = "r19"
        Me.r19.Size = New System.Drawing.Size(24, 23)
        Me.r19.TabIndex = 19
        Me.r19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'r18
        Me.r18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.r18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r18.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.r18.Location = New System.Drawing.Point(398, 16)
        Me.r18.Name = "r18"
        Me.r18.Size = New System.Drawing.Size(24, 23)
        Me.r18.TabIndex = 18
        Me.r18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'r17
        Me.r17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.r17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r17.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.r17.Location = New System.Drawing.Point(378, 16)
        Me.r17.Name = "r17"
        Me.r17.Size = New System.Drawing.Size(24, 23)
        Me.r17.TabIndex = 17
        Me.r17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'r16
        Me.r16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.r16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r16.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.r16.Location = New System.Drawing.Point(357, 16)
        Me.r16.Name = "r16"
        Me.r16.Size = New System.Drawing.Size(24, 23)
        Me.r16.TabIndex = 16
        Me.r16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'r15
        Me.r15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.r15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r15.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.r15.Location = New System.Drawing.Point(325, 16)
        Me.r15.Name = "r15"
        Me.r15.Size = New System.Drawing.Size(24, 23)
        Me.r15.TabIndex = 15
        Me.r15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'r14
        Me.r14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.r14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r14.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.r14.Location = New System.Drawing.Point(304, 16)
        Me.r14.Name = "r14"
        Me.r14.Size = New System.Drawing.Size(24, 23)
        Me.r14.TabIndex = 14
        Me.r14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'r13
        Me.r13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.r13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r13.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.r13.Location = New System.Drawing.Point(284, 16)
        Me.r13.Name = "r13"
        Me.r13.Size = New System.Drawing.Size(24, 23)
        Me.r13.TabIndex = 13
        Me.r13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'r12
        Me.r12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.r12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r12.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.r12.Location = New System.Drawing.Point(261, 16)
        Me.r12.Name = "r12"
        Me.r12.Size = New System.Drawing.Size(24, 23)
        Me.r12.TabIndex = 12
        Me.r12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'r11
        Me.r11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.r11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r11.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.r11.Location = New System.Drawing.Point(240, 16)
        Me.r11.Name = "r11"
        Me.r11.Size = New System.Drawing.Size(24, 23)
        Me.r11.TabIndex = 11
        Me.r11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'r10
        Me.r10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.r10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r10.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.r10.Location = New System.Drawing.Point(220, 16)
        Me.r10.Name = "r10"
        Me.r10.Size = New System.Drawing.Size(24, 23)
        Me.r10.TabIndex = 10
        Me.r10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'r9
        Me.r9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.r9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r9.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.r9.Location = New System.Drawing.Point(191, 16)
        Me.r9.Name = "r9"
        Me.r9.Size = New System.Drawing.Size(24, 23)
        Me.r9.TabIndex = 9
        Me.r9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'r8
        Me.r8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.r8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r8.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.r8.Location = New System.Drawing.Point(171, 16)
        Me.r8.Name = "r8"
        Me.r8.Size = New System.Drawing.Size(24, 23)
        Me.r8.TabIndex = 7
        Me.r8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'r7
        Me.r7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.r7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r7.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.r7.Location = New System.Drawing.Point(150, 16)
        Me.r7.Name = "r7"
        Me.r7.Size = New System.Drawing.Size(24, 23)
        Me.r7.TabIndex = 6
        Me.r7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'r6
        Me.r6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.r6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r6.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.r6.Location = New System.Drawing.Point(121, 16)
        Me.r6.Name = "r6"
        Me.r6.Size = New System.Drawing.Size(24, 23)
        Me.r6.TabIndex = 5
        Me.r6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'r5
        Me.r5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.r5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r5.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.r5.Location = New System.Drawing.Point(100, 16)
        Me.r5.Name = "r5"
        Me.r5.Size = New System.Drawing.Size(24, 23)
        Me.r5.TabIndex = 4
        Me.r5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'r4
        Me.r4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.r4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r4.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.r4.Location = New System.Drawing.Point(69, 16)
        Me.r4.Name = "r4"
        Me.r4.Size = New System.Drawing.Size(24, 23)
        Me.r4.TabIndex = 3
        Me.r4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'r3
        Me.r3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.r3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r3.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.r3.Location = New System.Drawing.Point(48, 16)
        Me.r3.Name = "r3"
        Me.r3.Size = New System.Drawing.Size(24, 23)
        Me.r3.TabIndex = 2
        Me.r3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'r2
        Me.r2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.r2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r2.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.r2.Location = New System.Drawing.Point(28, 16)
        Me.r2.Name = "r2"
        Me.r2.Size = New System.Drawing.Size(24, 23)
        Me.r2.TabIndex = 1
        Me.r2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'r1
        Me.r1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.r1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r1.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.r1.Location = New System.Drawing.Point(7, 16)
        Me.r1.Name = "r1"
        Me.r1.Size = New System.Drawing.Size(24, 23)
        Me.r1.TabIndex = 0
        Me.r1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Panel4
        Me.Panel4.Controls.Add(Me.GroupBox12)
        Me.Panel4.Location = New System.Drawing.Point(717, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(299, 49)
        Me.Panel4.TabIndex = 3
        'GroupBox12
        Me.GroupBox12.Controls.Add(Me.tform)
        Me.GroupBox12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox12.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(293, 43)
        Me.GroupBox12.TabIndex = 0
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "Form Number"
        'tform
        Me.tform.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.tform.Location = New System.Drawing.Point(99, 14)
        Me.tform.MaxLength = 13
        Me.tform.Name = "tform"
        Me.tform.Size = New System.Drawing.Size(165, 20)
        Me.tform.TabIndex = 1
        Me.tform.Text = "Form #"
        'Label1
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(456, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(264, 15)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "APPLICATION  FORM - USAUNIV QUEST"
        'SovereignDataSet2
        Me.SovereignDataSet2.DataSetName = "sovereignDataSet2"
        Me.SovereignDataSet2.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        'StatesBindingSource
        Me.StatesBindingSource.DataMember = "States"
        Me.StatesBindingSource.DataSource = Me.SovereignDataSet2
        'StatesTableAdapter
        Me.StatesTableAdapter.ClearBeforeFill = True
        'SovereignDataSet3
        Me.SovereignDataSet3.DataSetName = "sovereignDataSet3"
        Me.SovereignDataSet3.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        'StatesBindingSource1
        Me.StatesBindingSource1.DataMember = "States"
        Me.StatesBindingSource1.DataSource = Me.SovereignDataSet3
        'BanksTableAdapter
        Me.BanksTableAdapter.ClearBeforeFill = True
        'BanksBindingSource
        Me.BanksBindingSource.DataMember = "banks"
        Me.BanksBindingSource.DataSource = Me.SovereignDataSet4
        'SovereignDataSet4
        Me.SovereignDataSet4.DataSetName = "sovereignDataSet4"
        Me.SovereignDataSet4.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        'StatesTableAdapter1
        Me.StatesTableAdapter1.ClearBeforeFill = True
        'ProgramsQBindingSource
        Me.ProgramsQBindingSource.DataMember = "programsQ"
        Me.ProgramsQBindingSource.DataSource = Me.SovereignDataSet7
        'SovereignDataSet7
        Me.SovereignDataSet7.DataSetName = "sovereignDataSet7"
        Me.SovereignDataSet7.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        'SovereignDataSet5
        Me.SovereignDataSet5.DataSetName = "sovereignDataSet5"
        Me.SovereignDataSet5.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        'BoardsBindingSource
        Me.BoardsBindingSource.DataMember = "boards"
        Me.BoardsBindingSource.DataSource = Me.SovereignDataSet5
        'BoardsTableAdapter
        Me.BoardsTableAdapter.ClearBeforeFill = True
        'ProgramsQTableAdapter
        Me.ProgramsQTableAdapter.ClearBeforeFill = True
        'SovereignDataSet8
        Me.SovereignDataSet8.DataSetName = "sovereignDataSet8"
        Me.SovereignDataSet8.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        'RegAddressesQBindingSource
        Me.RegAddressesQBindingSource.DataMember = "RegAddressesQ"
        Me.RegAddressesQBindingSource.DataSource = Me.SovereignDataSet8
        'RegAddressesQTableAdapter
        Me.RegAddressesQTableAdapter.ClearBeforeFill = True
        'SovereignDataSet10
        Me.SovereignDataSet10.DataSetName = "sovereignDataSet10"
        Me.SovereignDataSet10.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        'StudycentresQTableAdapter
        Me.StudycentresQTableAdapter.ClearBeforeFill = True
        'StudycentresQBindingSource
        Me.StudycentresQBindingSource.DataMember = "studycentresQ"
        Me.StudycentresQBindingSource.DataSource = Me.SovereignDataSet9
        'SovereignDataSet9
        Me.SovereignDataSet9.DataSetName = "sovereignDataSet9"
        Me.SovereignDataSet9.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        'TestcentresQBindingSource
        Me.TestcentresQBindingSource.DataMember = "testcentresQ"
        Me.TestcentresQBindingSource.DataSource = Me.SovereignDataSet10
        'TestcentresQTableAdapter
        Me.TestcentresQTableAdapter.ClearBeforeFill = True
        'ProgramsDataSet1
        Me.ProgramsDataSet1.DataSetName = "programsDataSet"
        Me.ProgramsDataSet1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        'SovereignDataSet13
        Me.SovereignDataSet13.DataSetName = "sovereignDataSet13"
        Me.SovereignDataSet13.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        'TestPlansTableAdapter
        Me.TestPlansTableAdapter.ClearBeforeFill = True
        'TestPlansBindingSource
        Me.TestPlansBindingSource.DataMember = "TestPlans"
        Me.TestPlansBindingSource.DataSource = Me.SovereignDataSet13
        'Button9
        Me.Button9.Image = My.Resources.Resources.cal
        Me.Button9.Location = New System.Drawing.Point(796, 91)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(30, 25)
        Me.Button9.TabIndex = 111
        Me.Button9.UseVisualStyleBackColor = True
        'Button10
        Me.Button10.Enabled = False
        Me.Button10.Image = My.Resources.Resources.help11
        Me.Button10.Location = New System.Drawing.Point(701, 11)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(30, 25)
        Me.Button10.TabIndex = 30
        Me.Button10.UseVisualStyleBackColor = True
        Me.Button10.Visible = False
        'Button7
        Me.Button7.Image = My.Resources.Resources.help11
        Me.Button7.Location = New System.Drawing.Point(700, 41)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(30, 25)
        Me.Button7.TabIndex = 38
        Me.Button7.UseVisualStyleBackColor = True
        'Button6
        Me.Button6.Image = My.Resources.Resources.help11
        Me.Button6.Location = New System.Drawing.Point(731, 68)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(30, 25)
        Me.Button6.TabIndex = 44
        Me.Button6.UseVisualStyleBackColor = True
        'Button5
        Me.Button5.Image = My.Resources.Resources.help11
        Me.Button5.Location = New System.Drawing.Point(296, 41)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(30, 25)
        Me.Button5.TabIndex = 35
        Me.Button5.UseVisualStyleBackColor = True
        'Button4
        Me.Button4.Image = My.Resources.Resources.cal
        Me.Button4.Location = New System.Drawing.Point(392, 14)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(30, 25)
        Me.Button4.TabIndex = 28
        Me.Button4.UseVisualStyleBackColor = True
        'Button8
        Me.Button8.Image = My.Resources.Resources.cal
        Me.Button8.Location = New System.Drawing.Point(390, 60)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(30, 25)
        Me.Button8.TabIndex = 15
        Me.Button8.UseVisualStyleBackColor = True
        'PictureBox1
        Me.PictureBox1.Image = My.Resources.Resources.flogo
        Me.PictureBox1.Location = New System.Drawing.Point(546, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(69, 21)
        Me.PictureBox1.TabIndex = 2
        Me.PictureBox1.TabStop = False
        'regusauniv
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1016, 746)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "regusauniv"
        Me.Text = "regusauniv"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.regnobox.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        CType(Me.SovereignDataSet2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatesBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SovereignDataSet3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatesBindingSource1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BanksBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SovereignDataSet4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ProgramsQBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SovereignDataSet7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SovereignDataSet5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BoardsBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SovereignDataSet8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RegAddressesQBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SovereignDataSet10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StudycentresQBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SovereignDataSet9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TestcentresQBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ProgramsDataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SovereignDataSet13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TestPlansBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
