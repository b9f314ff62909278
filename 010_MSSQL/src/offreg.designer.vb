Partial Class offreg
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.GroupBox11 = New System.Windows.Forms.GroupBox
        Me.Button12 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Panel10 = New System.Windows.Forms.Panel
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.cbank = New System.Windows.Forms.ComboBox
        Me.cmode = New System.Windows.Forms.ComboBox
        Me.Button9 = New System.Windows.Forms.Button
        Me.i4 = New System.Windows.Forms.TextBox
        Me.i3 = New System.Windows.Forms.TextBox
        Me.i2 = New System.Windows.Forms.TextBox
        Me.i1 = New System.Windows.Forms.TextBox
        Me.i8 = New System.Windows.Forms.TextBox
        Me.i6 = New System.Windows.Forms.TextBox
        Me.i7 = New System.Windows.Forms.TextBox
        Me.i5 = New System.Windows.Forms.TextBox
        Me.Label50 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.famount = New System.Windows.Forms.TextBox
        Me.n10 = New System.Windows.Forms.TextBox
        Me.n9 = New System.Windows.Forms.TextBox
        Me.n8 = New System.Windows.Forms.TextBox
        Me.n6 = New System.Windows.Forms.TextBox
        Me.n7 = New System.Windows.Forms.TextBox
        Me.n5 = New System.Windows.Forms.TextBox
        Me.n4 = New System.Windows.Forms.TextBox
        Me.n2 = New System.Windows.Forms.TextBox
        Me.n3 = New System.Windows.Forms.TextBox
        Me.n1 = New System.Windows.Forms.TextBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.Panel9 = New System.Windows.Forms.Panel
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.Button11 = New System.Windows.Forms.Button
        Me.cboard = New System.Windows.Forms.ComboBox
        Me.sp4 = New System.Windows.Forms.TextBox
        Me.sp3 = New System.Windows.Forms.TextBox
        Me.sp2 = New System.Windows.Forms.TextBox
        Me.sp1 = New System.Windows.Forms.TextBox
        Me.sp6 = New System.Windows.Forms.TextBox
        Me.sp5 = New System.Windows.Forms.TextBox
        Me.Label72 = New System.Windows.Forms.Label
        Me.sname = New System.Windows.Forms.TextBox
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label54 = New System.Windows.Forms.Label
        Me.Label57 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.ccity = New System.Windows.Forms.TextBox
        Me.state = New System.Windows.Forms.ComboBox
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.pcity = New System.Windows.Forms.TextBox
        Me.pstate = New System.Windows.Forms.ComboBox
        Me.pa2 = New System.Windows.Forms.TextBox
        Me.pphone = New System.Windows.Forms.TextBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.pp4 = New System.Windows.Forms.TextBox
        Me.pp3 = New System.Windows.Forms.TextBox
        Me.pp2 = New System.Windows.Forms.TextBox
        Me.pp1 = New System.Windows.Forms.TextBox
        Me.pp6 = New System.Windows.Forms.TextBox
        Me.pp5 = New System.Windows.Forms.TextBox
        Me.pa1 = New System.Windows.Forms.TextBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.add2 = New System.Windows.Forms.TextBox
        Me.phone = New System.Windows.Forms.TextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.ap4 = New System.Windows.Forms.TextBox
        Me.ap3 = New System.Windows.Forms.TextBox
        Me.ap2 = New System.Windows.Forms.TextBox
        Me.ap1 = New System.Windows.Forms.TextBox
        Me.ap6 = New System.Windows.Forms.TextBox
        Me.ap5 = New System.Windows.Forms.TextBox
        Me.email = New System.Windows.Forms.TextBox
        Me.mob10 = New System.Windows.Forms.TextBox
        Me.mob9 = New System.Windows.Forms.TextBox
        Me.mob8 = New System.Windows.Forms.TextBox
        Me.mob6 = New System.Windows.Forms.TextBox
        Me.mob7 = New System.Windows.Forms.TextBox
        Me.mob5 = New System.Windows.Forms.TextBox
        Me.mob4 = New System.Windows.Forms.TextBox
        Me.mob2 = New System.Windows.Forms.TextBox
        Me.mob3 = New System.Windows.Forms.TextBox
        Me.mob1 = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.add1 = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label58 = New System.Windows.Forms.Label
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.peno = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.pmob = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.prno = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Button10 = New System.Windows.Forms.Button
        Me.Button7 = New System.Windows.Forms.Button
        Me.Button6 = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.t3 = New System.Windows.Forms.TextBox
        Me.p4 = New System.Windows.Forms.TextBox
        Me.p2 = New System.Windows.Forms.TextBox
        Me.p3 = New System.Windows.Forms.TextBox
        Me.p1 = New System.Windows.Forms.TextBox
        Me.c2 = New System.Windows.Forms.TextBox
        Me.c1 = New System.Windows.Forms.TextBox
        Me.s2 = New System.Windows.Forms.TextBox
        Me.s1 = New System.Windows.Forms.TextBox
        Me.re2 = New System.Windows.Forms.TextBox
        Me.re1 = New System.Windows.Forms.TextBox
        Me.t2 = New System.Windows.Forms.TextBox
        Me.t1 = New System.Windows.Forms.TextBox
        Me.m2 = New System.Windows.Forms.TextBox
        Me.m1 = New System.Windows.Forms.TextBox
        Me.d2 = New System.Windows.Forms.TextBox
        Me.d1 = New System.Windows.Forms.TextBox
        Me.y4 = New System.Windows.Forms.TextBox
        Me.y2 = New System.Windows.Forms.TextBox
        Me.y3 = New System.Windows.Forms.TextBox
        Me.y1 = New System.Windows.Forms.TextBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.lmark = New System.Windows.Forms.TextBox
        Me.Label44 = New System.Windows.Forms.Label
        Me.lclass = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.s = New System.Windows.Forms.TextBox
        Me.Button8 = New System.Windows.Forms.Button
        Me.b4 = New System.Windows.Forms.TextBox
        Me.b3 = New System.Windows.Forms.TextBox
        Me.b2 = New System.Windows.Forms.TextBox
        Me.b1 = New System.Windows.Forms.TextBox
        Me.b8 = New System.Windows.Forms.TextBox
        Me.b6 = New System.Windows.Forms.TextBox
        Me.b7 = New System.Windows.Forms.TextBox
        Me.b5 = New System.Windows.Forms.TextBox
        Me.fname = New System.Windows.Forms.TextBox
        Me.cname = New System.Windows.Forms.TextBox
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label55 = New System.Windows.Forms.Label
        Me.Label56 = New System.Windows.Forms.Label
        Me.Label59 = New System.Windows.Forms.Label
        Me.Label60 = New System.Windows.Forms.Label
        Me.Label69 = New System.Windows.Forms.Label
        Me.Label70 = New System.Windows.Forms.Label
        Me.Label71 = New System.Windows.Forms.Label
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.regnobox = New System.Windows.Forms.GroupBox
        Me.r19 = New System.Windows.Forms.Label
        Me.r18 = New System.Windows.Forms.Label
        Me.r17 = New System.Windows.Forms.Label
        Me.r16 = New System.Windows.Forms.Label
        Me.r15 = New System.Windows.Forms.Label
        Me.r14 = New System.Windows.Forms.Label
        Me.r13 = New System.Windows.Forms.Label
        Me.r12 = New System.Windows.Forms.Label
        Me.r11 = New System.Windows.Forms.Label
        Me.r10 = New System.Windows.Forms.Label
        Me.r9 = New System.Windows.Forms.Label
        Me.r8 = New System.Windows.Forms.Label
        Me.r7 = New System.Windows.Forms.Label
        Me.r6 = New System.Windows.Forms.Label
        Me.r5 = New System.Windows.Forms.Label
        Me.r4 = New System.Windows.Forms.Label
        Me.r3 = New System.Windows.Forms.Label
        Me.r2 = New System.Windows.Forms.Label
        Me.r1 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.SovereignDataSet2 = New MSSQL.sovereignDataSet2
        Me.StatesBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.BanksTableAdapter = New MSSQL.sovereignDataSet4TableAdapters.banksTableAdapter
        Me.StatesBindingSource1 = New System.Windows.Forms.BindingSource(Me.components)
        Me.SovereignDataSet3 = New MSSQL.sovereignDataSet3
        Me.StatesTableAdapter = New MSSQL.sovereignDataSet2TableAdapters.StatesTableAdapter
        Me.SovereignDataSet4 = New MSSQL.sovereignDataSet4
        Me.StatesTableAdapter1 = New MSSQL.sovereignDataSet3TableAdapters.StatesTableAdapter
        Me.SovereignDataSet5 = New MSSQL.sovereignDataSet5
        Me.BoardsBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.BoardsTableAdapter = New MSSQL.sovereignDataSet5TableAdapters.boardsTableAdapter
        Me.SovereignDataSet7 = New MSSQL.sovereignDataSet7
        Me.ProgramsQBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.TestPlansTableAdapter = New MSSQL.sovereignDataSet13TableAdapters.TestPlansTableAdapter
        Me.TestPlansBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.SovereignDataSet13 = New MSSQL.sovereignDataSet13
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
        Me.ProgramsDataSet1 = New MSSQL.programsDataSet
        Me.TestcentresQTableAdapter = New MSSQL.sovereignDataSet10TableAdapters.testcentresQTableAdapter
        Me.TestcentresQBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.SovereignDataSet10 = New MSSQL.sovereignDataSet10
        Me.BanksBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.StudycentresQTableAdapter = New MSSQL.sovereignDataSet9TableAdapters.studycentresQTableAdapter
        Me.StudycentresQBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.SovereignDataSet9 = New MSSQL.sovereignDataSet9
        Me.RegAddressesQTableAdapter = New MSSQL.sovereignDataSet8TableAdapters.RegAddressesQTableAdapter
        Me.RegAddressesQBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.SovereignDataSet8 = New MSSQL.sovereignDataSet8
        Me.ProgramsQTableAdapter = New MSSQL.sovereignDataSet7TableAdapters.programsQTableAdapter
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.regnobox.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SovereignDataSet2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatesBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatesBindingSource1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SovereignDataSet3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SovereignDataSet4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SovereignDataSet5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BoardsBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SovereignDataSet7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ProgramsQBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TestPlansBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SovereignDataSet13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ProgramsDataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TestcentresQBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SovereignDataSet10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BanksBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StudycentresQBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SovereignDataSet9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RegAddressesQBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SovereignDataSet8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.Panel10)
        Me.Panel1.Controls.Add(Me.Panel9)
        Me.Panel1.Controls.Add(Me.Panel8)
        Me.Panel1.Controls.Add(Me.Panel5)
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1016, 746)
        Me.Panel1.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.GroupBox11)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 661)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1016, 42)
        Me.Panel2.TabIndex = 11
        '
        'GroupBox11
        '
        Me.GroupBox11.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox11.Controls.Add(Me.Button12)
        Me.GroupBox11.Controls.Add(Me.Button3)
        Me.GroupBox11.Controls.Add(Me.Button2)
        Me.GroupBox11.Location = New System.Drawing.Point(257, 2)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(351, 38)
        Me.GroupBox11.TabIndex = 10
        Me.GroupBox11.TabStop = False
        '
        'Button12
        '
        Me.Button12.BackColor = System.Drawing.Color.Lavender
        Me.Button12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button12.ForeColor = System.Drawing.Color.DarkBlue
        Me.Button12.Location = New System.Drawing.Point(7, 9)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(101, 25)
        Me.Button12.TabIndex = 107
        Me.Button12.Text = "PRINT"
        Me.Button12.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.Lavender
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ForeColor = System.Drawing.Color.DarkBlue
        Me.Button3.Location = New System.Drawing.Point(230, 9)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(112, 25)
        Me.Button3.TabIndex = 110
        Me.Button3.Text = "REFRESH"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.Lavender
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.DarkBlue
        Me.Button2.Location = New System.Drawing.Point(112, 9)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(112, 25)
        Me.Button2.TabIndex = 109
        Me.Button2.Text = "SHOW"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Panel10
        '
        Me.Panel10.BackColor = System.Drawing.Color.Transparent
        Me.Panel10.Controls.Add(Me.GroupBox8)
        Me.Panel10.Controls.Add(Me.Label49)
        Me.Panel10.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel10.Location = New System.Drawing.Point(0, 570)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(1016, 91)
        Me.Panel10.TabIndex = 9
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.cbank)
        Me.GroupBox8.Controls.Add(Me.cmode)
        Me.GroupBox8.Controls.Add(Me.Button9)
        Me.GroupBox8.Controls.Add(Me.i4)
        Me.GroupBox8.Controls.Add(Me.i3)
        Me.GroupBox8.Controls.Add(Me.i2)
        Me.GroupBox8.Controls.Add(Me.i1)
        Me.GroupBox8.Controls.Add(Me.i8)
        Me.GroupBox8.Controls.Add(Me.i6)
        Me.GroupBox8.Controls.Add(Me.i7)
        Me.GroupBox8.Controls.Add(Me.i5)
        Me.GroupBox8.Controls.Add(Me.Label50)
        Me.GroupBox8.Controls.Add(Me.Label28)
        Me.GroupBox8.Controls.Add(Me.famount)
        Me.GroupBox8.Controls.Add(Me.n10)
        Me.GroupBox8.Controls.Add(Me.n9)
        Me.GroupBox8.Controls.Add(Me.n8)
        Me.GroupBox8.Controls.Add(Me.n6)
        Me.GroupBox8.Controls.Add(Me.n7)
        Me.GroupBox8.Controls.Add(Me.n5)
        Me.GroupBox8.Controls.Add(Me.n4)
        Me.GroupBox8.Controls.Add(Me.n2)
        Me.GroupBox8.Controls.Add(Me.n3)
        Me.GroupBox8.Controls.Add(Me.n1)
        Me.GroupBox8.Controls.Add(Me.Label32)
        Me.GroupBox8.Controls.Add(Me.Label36)
        Me.GroupBox8.Controls.Add(Me.Label45)
        Me.GroupBox8.Controls.Add(Me.Label46)
        Me.GroupBox8.Controls.Add(Me.Label48)
        Me.GroupBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GroupBox8.Location = New System.Drawing.Point(20, 3)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(987, 84)
        Me.GroupBox8.TabIndex = 8
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Payments details"
        '
        'cbank
        '
        Me.cbank.DisplayMember = "bankname"
        Me.cbank.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbank.FormattingEnabled = True
        Me.cbank.Location = New System.Drawing.Point(183, 60)
        Me.cbank.Name = "cbank"
        Me.cbank.Size = New System.Drawing.Size(216, 21)
        Me.cbank.TabIndex = 107
        '
        'cmode
        '
        Me.cmode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmode.FormattingEnabled = True
        Me.cmode.Items.AddRange(New Object() {"CASH", "DD", "CDC"})
        Me.cmode.Location = New System.Drawing.Point(183, 13)
        Me.cmode.Name = "cmode"
        Me.cmode.Size = New System.Drawing.Size(107, 21)
        Me.cmode.TabIndex = 86
        Me.cmode.Text = "CASH"
        '
        'Button9
        '
        Me.Button9.Image = My.Resources.Resources.cal
        Me.Button9.Location = New System.Drawing.Point(815, 34)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(30, 25)
        Me.Button9.TabIndex = 106
        Me.Button9.UseVisualStyleBackColor = True
        '
        'i4
        '
        Me.i4.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.i4.Location = New System.Drawing.Point(677, 36)
        Me.i4.MaxLength = 1
        Me.i4.Name = "i4"
        Me.i4.Size = New System.Drawing.Size(24, 21)
        Me.i4.TabIndex = 101
        Me.i4.Text = "M"
        Me.i4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'i3
        '
        Me.i3.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.i3.Location = New System.Drawing.Point(656, 36)
        Me.i3.MaxLength = 1
        Me.i3.Name = "i3"
        Me.i3.Size = New System.Drawing.Size(24, 21)
        Me.i3.TabIndex = 100
        Me.i3.Text = "M"
        Me.i3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'i2
        '
        Me.i2.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.i2.Location = New System.Drawing.Point(621, 36)
        Me.i2.MaxLength = 1
        Me.i2.Name = "i2"
        Me.i2.Size = New System.Drawing.Size(24, 21)
        Me.i2.TabIndex = 99
        Me.i2.Text = "D"
        Me.i2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'i1
        '
        Me.i1.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.i1.Location = New System.Drawing.Point(600, 36)
        Me.i1.MaxLength = 1
        Me.i1.Name = "i1"
        Me.i1.Size = New System.Drawing.Size(24, 21)
        Me.i1.TabIndex = 98
        Me.i1.Text = "D"
        Me.i1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'i8
        '
        Me.i8.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.i8.Location = New System.Drawing.Point(781, 36)
        Me.i8.MaxLength = 1
        Me.i8.Name = "i8"
        Me.i8.Size = New System.Drawing.Size(24, 21)
        Me.i8.TabIndex = 105
        Me.i8.Text = "Y"
        Me.i8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'i6
        '
        Me.i6.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.i6.Location = New System.Drawing.Point(736, 36)
        Me.i6.MaxLength = 1
        Me.i6.Name = "i6"
        Me.i6.Size = New System.Drawing.Size(24, 21)
        Me.i6.TabIndex = 103
        Me.i6.Text = "Y"
        Me.i6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'i7
        '
        Me.i7.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.i7.Location = New System.Drawing.Point(759, 36)
        Me.i7.MaxLength = 1
        Me.i7.Name = "i7"
        Me.i7.Size = New System.Drawing.Size(24, 21)
        Me.i7.TabIndex = 104
        Me.i7.Text = "Y"
        Me.i7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'i5
        '
        Me.i5.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.i5.Location = New System.Drawing.Point(715, 36)
        Me.i5.MaxLength = 1
        Me.i5.Name = "i5"
        Me.i5.Size = New System.Drawing.Size(24, 21)
        Me.i5.TabIndex = 102
        Me.i5.Text = "Y"
        Me.i5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.ForeColor = System.Drawing.Color.Black
        Me.Label50.Location = New System.Drawing.Point(472, 44)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(128, 13)
        Me.Label50.TabIndex = 96
        Me.Label50.Text = "D.D / Pay order Date"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Black
        Me.Label28.Location = New System.Drawing.Point(28, 64)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(80, 13)
        Me.Label28.TabIndex = 86
        Me.Label28.Text = "Issuing Bank"
        '
        'famount
        '
        Me.famount.Location = New System.Drawing.Point(600, 12)
        Me.famount.Name = "famount"
        Me.famount.Size = New System.Drawing.Size(48, 21)
        Me.famount.TabIndex = 87
        '
        'n10
        '
        Me.n10.Location = New System.Drawing.Point(376, 37)
        Me.n10.MaxLength = 1
        Me.n10.Name = "n10"
        Me.n10.Size = New System.Drawing.Size(24, 21)
        Me.n10.TabIndex = 97
        '
        'n9
        '
        Me.n9.Location = New System.Drawing.Point(355, 37)
        Me.n9.MaxLength = 1
        Me.n9.Name = "n9"
        Me.n9.Size = New System.Drawing.Size(24, 21)
        Me.n9.TabIndex = 96
        '
        'n8
        '
        Me.n8.Location = New System.Drawing.Point(336, 37)
        Me.n8.MaxLength = 1
        Me.n8.Name = "n8"
        Me.n8.Size = New System.Drawing.Size(24, 21)
        Me.n8.TabIndex = 95
        '
        'n6
        '
        Me.n6.Location = New System.Drawing.Point(291, 37)
        Me.n6.MaxLength = 1
        Me.n6.Name = "n6"
        Me.n6.Size = New System.Drawing.Size(24, 21)
        Me.n6.TabIndex = 93
        '
        'n7
        '
        Me.n7.Location = New System.Drawing.Point(314, 37)
        Me.n7.MaxLength = 1
        Me.n7.Name = "n7"
        Me.n7.Size = New System.Drawing.Size(24, 21)
        Me.n7.TabIndex = 94
        '
        'n5
        '
        Me.n5.Location = New System.Drawing.Point(270, 37)
        Me.n5.MaxLength = 1
        Me.n5.Name = "n5"
        Me.n5.Size = New System.Drawing.Size(24, 21)
        Me.n5.TabIndex = 92
        '
        'n4
        '
        Me.n4.Location = New System.Drawing.Point(249, 37)
        Me.n4.MaxLength = 1
        Me.n4.Name = "n4"
        Me.n4.Size = New System.Drawing.Size(24, 21)
        Me.n4.TabIndex = 91
        '
        'n2
        '
        Me.n2.Location = New System.Drawing.Point(204, 37)
        Me.n2.MaxLength = 1
        Me.n2.Name = "n2"
        Me.n2.Size = New System.Drawing.Size(24, 21)
        Me.n2.TabIndex = 89
        '
        'n3
        '
        Me.n3.Location = New System.Drawing.Point(227, 37)
        Me.n3.MaxLength = 1
        Me.n3.Name = "n3"
        Me.n3.Size = New System.Drawing.Size(24, 21)
        Me.n3.TabIndex = 90
        '
        'n1
        '
        Me.n1.Location = New System.Drawing.Point(183, 37)
        Me.n1.MaxLength = 1
        Me.n1.Name = "n1"
        Me.n1.Size = New System.Drawing.Size(24, 21)
        Me.n1.TabIndex = 88
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label32.Location = New System.Drawing.Point(469, 15)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(15, 15)
        Me.Label32.TabIndex = 48
        Me.Label32.Text = "b"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.Black
        Me.Label36.Location = New System.Drawing.Point(27, 42)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(144, 13)
        Me.Label36.TabIndex = 35
        Me.Label36.Text = "D.D / Pay order Number"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.ForeColor = System.Drawing.Color.Black
        Me.Label45.Location = New System.Drawing.Point(490, 17)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(49, 13)
        Me.Label45.TabIndex = 31
        Me.Label45.Text = "Amount"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.ForeColor = System.Drawing.Color.Black
        Me.Label46.Location = New System.Drawing.Point(27, 19)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(38, 13)
        Me.Label46.TabIndex = 21
        Me.Label46.Text = "Mode"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label48.Location = New System.Drawing.Point(6, 17)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(15, 15)
        Me.Label48.TabIndex = 13
        Me.Label48.Text = "a"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label49.Location = New System.Drawing.Point(3, 9)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(17, 17)
        Me.Label49.TabIndex = 114
        Me.Label49.Text = "6"
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.Color.Transparent
        Me.Panel9.Controls.Add(Me.GroupBox5)
        Me.Panel9.Controls.Add(Me.Label17)
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel9.Location = New System.Drawing.Point(0, 497)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(1016, 73)
        Me.Panel9.TabIndex = 8
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Button11)
        Me.GroupBox5.Controls.Add(Me.cboard)
        Me.GroupBox5.Controls.Add(Me.sp4)
        Me.GroupBox5.Controls.Add(Me.sp3)
        Me.GroupBox5.Controls.Add(Me.sp2)
        Me.GroupBox5.Controls.Add(Me.sp1)
        Me.GroupBox5.Controls.Add(Me.sp6)
        Me.GroupBox5.Controls.Add(Me.sp5)
        Me.GroupBox5.Controls.Add(Me.Label72)
        Me.GroupBox5.Controls.Add(Me.sname)
        Me.GroupBox5.Controls.Add(Me.Label41)
        Me.GroupBox5.Controls.Add(Me.Label42)
        Me.GroupBox5.Controls.Add(Me.Label43)
        Me.GroupBox5.Controls.Add(Me.Label54)
        Me.GroupBox5.Controls.Add(Me.Label57)
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GroupBox5.Location = New System.Drawing.Point(20, 3)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(992, 64)
        Me.GroupBox5.TabIndex = 7
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Details about the School presently studying in / last attented"
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(881, 9)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(54, 25)
        Me.Button11.TabIndex = 84
        Me.Button11.Text = "CLICK"
        Me.Button11.UseVisualStyleBackColor = True
        '
        'cboard
        '
        Me.cboard.DisplayMember = "board"
        Me.cboard.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboard.FormattingEnabled = True
        Me.cboard.Location = New System.Drawing.Point(202, 16)
        Me.cboard.Name = "cboard"
        Me.cboard.Size = New System.Drawing.Size(163, 21)
        Me.cboard.TabIndex = 77
        '
        'sp4
        '
        Me.sp4.Location = New System.Drawing.Point(809, 11)
        Me.sp4.MaxLength = 1
        Me.sp4.Name = "sp4"
        Me.sp4.Size = New System.Drawing.Size(24, 21)
        Me.sp4.TabIndex = 81
        '
        'sp3
        '
        Me.sp3.Location = New System.Drawing.Point(788, 11)
        Me.sp3.MaxLength = 1
        Me.sp3.Name = "sp3"
        Me.sp3.Size = New System.Drawing.Size(24, 21)
        Me.sp3.TabIndex = 80
        '
        'sp2
        '
        Me.sp2.Location = New System.Drawing.Point(768, 11)
        Me.sp2.MaxLength = 1
        Me.sp2.Name = "sp2"
        Me.sp2.Size = New System.Drawing.Size(24, 21)
        Me.sp2.TabIndex = 79
        '
        'sp1
        '
        Me.sp1.Location = New System.Drawing.Point(747, 11)
        Me.sp1.MaxLength = 1
        Me.sp1.Name = "sp1"
        Me.sp1.Size = New System.Drawing.Size(24, 21)
        Me.sp1.TabIndex = 78
        '
        'sp6
        '
        Me.sp6.Location = New System.Drawing.Point(853, 11)
        Me.sp6.MaxLength = 1
        Me.sp6.Name = "sp6"
        Me.sp6.Size = New System.Drawing.Size(24, 21)
        Me.sp6.TabIndex = 83
        '
        'sp5
        '
        Me.sp5.Location = New System.Drawing.Point(832, 11)
        Me.sp5.MaxLength = 1
        Me.sp5.Name = "sp5"
        Me.sp5.Size = New System.Drawing.Size(24, 21)
        Me.sp5.TabIndex = 82
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label72.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label72.Location = New System.Drawing.Point(469, 15)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(15, 15)
        Me.Label72.TabIndex = 48
        Me.Label72.Text = "b"
        '
        'sname
        '
        Me.sname.Location = New System.Drawing.Point(202, 40)
        Me.sname.Name = "sname"
        Me.sname.Size = New System.Drawing.Size(726, 21)
        Me.sname.TabIndex = 85
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.ForeColor = System.Drawing.Color.Black
        Me.Label41.Location = New System.Drawing.Point(27, 45)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(153, 13)
        Me.Label41.TabIndex = 35
        Me.Label41.Text = "School name and address"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label42.Location = New System.Drawing.Point(6, 45)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(14, 15)
        Me.Label42.TabIndex = 34
        Me.Label42.Text = "c"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.ForeColor = System.Drawing.Color.Black
        Me.Label43.Location = New System.Drawing.Point(490, 17)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(254, 13)
        Me.Label43.TabIndex = 31
        Me.Label43.Text = "Pincode of the postal address of the school"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.ForeColor = System.Drawing.Color.Black
        Me.Label54.Location = New System.Drawing.Point(27, 19)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(171, 13)
        Me.Label54.TabIndex = 21
        Me.Label54.Text = "Board the school affiliated to"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label57.Location = New System.Drawing.Point(6, 17)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(15, 15)
        Me.Label57.TabIndex = 13
        Me.Label57.Text = "a"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label17.Location = New System.Drawing.Point(4, 11)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(17, 17)
        Me.Label17.TabIndex = 55
        Me.Label17.Text = "5"
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.Transparent
        Me.Panel8.Controls.Add(Me.GroupBox6)
        Me.Panel8.Controls.Add(Me.Label58)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel8.Location = New System.Drawing.Point(0, 335)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(1016, 162)
        Me.Panel8.TabIndex = 7
        '
        'GroupBox6
        '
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
        Me.GroupBox6.Controls.Add(Me.Label11)
        Me.GroupBox6.Controls.Add(Me.add1)
        Me.GroupBox6.Controls.Add(Me.Label12)
        Me.GroupBox6.Controls.Add(Me.Label13)
        Me.GroupBox6.Controls.Add(Me.Label14)
        Me.GroupBox6.Controls.Add(Me.Label15)
        Me.GroupBox6.Controls.Add(Me.Label16)
        Me.GroupBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GroupBox6.Location = New System.Drawing.Point(17, 3)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(995, 143)
        Me.GroupBox6.TabIndex = 5
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Communication details"
        '
        'ccity
        '
        Me.ccity.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.ccity.Location = New System.Drawing.Point(747, 40)
        Me.ccity.Name = "ccity"
        Me.ccity.Size = New System.Drawing.Size(181, 21)
        Me.ccity.TabIndex = 57
        Me.ccity.Text = "City"
        '
        'state
        '
        Me.state.DisplayMember = "statename"
        Me.state.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.state.FormattingEnabled = True
        Me.state.Location = New System.Drawing.Point(386, 64)
        Me.state.Name = "state"
        Me.state.Size = New System.Drawing.Size(232, 21)
        Me.state.TabIndex = 64
        '
        'GroupBox7
        '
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
        Me.GroupBox7.Location = New System.Drawing.Point(3, 85)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(932, 63)
        Me.GroupBox7.TabIndex = 6
        Me.GroupBox7.TabStop = False
        '
        'pcity
        '
        Me.pcity.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.pcity.Location = New System.Drawing.Point(747, 12)
        Me.pcity.Name = "pcity"
        Me.pcity.Size = New System.Drawing.Size(181, 21)
        Me.pcity.TabIndex = 68
        Me.pcity.Text = "City"
        '
        'pstate
        '
        Me.pstate.DisplayMember = "statename"
        Me.pstate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pstate.FormattingEnabled = True
        Me.pstate.Location = New System.Drawing.Point(386, 35)
        Me.pstate.Name = "pstate"
        Me.pstate.Size = New System.Drawing.Size(232, 21)
        Me.pstate.TabIndex = 75
        '
        'pa2
        '
        Me.pa2.Location = New System.Drawing.Point(513, 12)
        Me.pa2.Name = "pa2"
        Me.pa2.Size = New System.Drawing.Size(226, 21)
        Me.pa2.TabIndex = 67
        '
        'pphone
        '
        Me.pphone.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.pphone.Location = New System.Drawing.Point(747, 37)
        Me.pphone.Name = "pphone"
        Me.pphone.Size = New System.Drawing.Size(181, 21)
        Me.pphone.TabIndex = 76
        Me.pphone.Text = "10 Digit / Last 10 Digits"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Black
        Me.Label31.Location = New System.Drawing.Point(629, 43)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(112, 13)
        Me.Label31.TabIndex = 125
        Me.Label31.Text = "Telephone number"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.Black
        Me.Label35.Location = New System.Drawing.Point(347, 41)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(37, 13)
        Me.Label35.TabIndex = 123
        Me.Label35.Text = "State"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.Color.Black
        Me.Label39.Location = New System.Drawing.Point(26, 39)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(53, 13)
        Me.Label39.TabIndex = 122
        Me.Label39.Text = "Pincode"
        '
        'pp4
        '
        Me.pp4.Location = New System.Drawing.Point(245, 35)
        Me.pp4.MaxLength = 1
        Me.pp4.Name = "pp4"
        Me.pp4.Size = New System.Drawing.Size(24, 21)
        Me.pp4.TabIndex = 72
        '
        'pp3
        '
        Me.pp3.Location = New System.Drawing.Point(224, 35)
        Me.pp3.MaxLength = 1
        Me.pp3.Name = "pp3"
        Me.pp3.Size = New System.Drawing.Size(24, 21)
        Me.pp3.TabIndex = 71
        '
        'pp2
        '
        Me.pp2.Location = New System.Drawing.Point(204, 35)
        Me.pp2.MaxLength = 1
        Me.pp2.Name = "pp2"
        Me.pp2.Size = New System.Drawing.Size(24, 21)
        Me.pp2.TabIndex = 70
        '
        'pp1
        '
        Me.pp1.Location = New System.Drawing.Point(183, 35)
        Me.pp1.MaxLength = 1
        Me.pp1.Name = "pp1"
        Me.pp1.Size = New System.Drawing.Size(24, 21)
        Me.pp1.TabIndex = 69
        '
        'pp6
        '
        Me.pp6.Location = New System.Drawing.Point(289, 35)
        Me.pp6.MaxLength = 1
        Me.pp6.Name = "pp6"
        Me.pp6.Size = New System.Drawing.Size(24, 21)
        Me.pp6.TabIndex = 74
        '
        'pp5
        '
        Me.pp5.Location = New System.Drawing.Point(268, 35)
        Me.pp5.MaxLength = 1
        Me.pp5.Name = "pp5"
        Me.pp5.Size = New System.Drawing.Size(24, 21)
        Me.pp5.TabIndex = 73
        '
        'pa1
        '
        Me.pa1.Location = New System.Drawing.Point(183, 12)
        Me.pa1.Name = "pa1"
        Me.pa1.Size = New System.Drawing.Size(320, 21)
        Me.pa1.TabIndex = 66
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.Black
        Me.Label40.Location = New System.Drawing.Point(27, 18)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(115, 13)
        Me.Label40.TabIndex = 114
        Me.Label40.Text = "Permanent address"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label18.Location = New System.Drawing.Point(5, 15)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(15, 15)
        Me.Label18.TabIndex = 113
        Me.Label18.Text = "d"
        '
        'add2
        '
        Me.add2.Location = New System.Drawing.Point(513, 39)
        Me.add2.Name = "add2"
        Me.add2.Size = New System.Drawing.Size(226, 21)
        Me.add2.TabIndex = 56
        '
        'phone
        '
        Me.phone.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.phone.Location = New System.Drawing.Point(747, 64)
        Me.phone.Name = "phone"
        Me.phone.Size = New System.Drawing.Size(181, 21)
        Me.phone.TabIndex = 65
        Me.phone.Text = "10 Digit / Last 10 Digits"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Black
        Me.Label27.Location = New System.Drawing.Point(629, 70)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(112, 13)
        Me.Label27.TabIndex = 91
        Me.Label27.Text = "Telephone number"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.Location = New System.Drawing.Point(347, 68)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(37, 13)
        Me.Label23.TabIndex = 88
        Me.Label23.Text = "State"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.Location = New System.Drawing.Point(26, 66)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(53, 13)
        Me.Label20.TabIndex = 86
        Me.Label20.Text = "Pincode"
        '
        'ap4
        '
        Me.ap4.Location = New System.Drawing.Point(245, 62)
        Me.ap4.MaxLength = 1
        Me.ap4.Name = "ap4"
        Me.ap4.Size = New System.Drawing.Size(24, 21)
        Me.ap4.TabIndex = 61
        '
        'ap3
        '
        Me.ap3.Location = New System.Drawing.Point(224, 62)
        Me.ap3.MaxLength = 1
        Me.ap3.Name = "ap3"
        Me.ap3.Size = New System.Drawing.Size(24, 21)
        Me.ap3.TabIndex = 60
        '
        'ap2
        '
        Me.ap2.Location = New System.Drawing.Point(204, 62)
        Me.ap2.MaxLength = 1
        Me.ap2.Name = "ap2"
        Me.ap2.Size = New System.Drawing.Size(24, 21)
        Me.ap2.TabIndex = 59
        '
        'ap1
        '
        Me.ap1.Location = New System.Drawing.Point(183, 62)
        Me.ap1.MaxLength = 1
        Me.ap1.Name = "ap1"
        Me.ap1.Size = New System.Drawing.Size(24, 21)
        Me.ap1.TabIndex = 58
        '
        'ap6
        '
        Me.ap6.Location = New System.Drawing.Point(289, 62)
        Me.ap6.MaxLength = 1
        Me.ap6.Name = "ap6"
        Me.ap6.Size = New System.Drawing.Size(24, 21)
        Me.ap6.TabIndex = 63
        '
        'ap5
        '
        Me.ap5.Location = New System.Drawing.Point(268, 62)
        Me.ap5.MaxLength = 1
        Me.ap5.Name = "ap5"
        Me.ap5.Size = New System.Drawing.Size(24, 21)
        Me.ap5.TabIndex = 62
        '
        'email
        '
        Me.email.Location = New System.Drawing.Point(559, 12)
        Me.email.Name = "email"
        Me.email.Size = New System.Drawing.Size(369, 21)
        Me.email.TabIndex = 54
        '
        'mob10
        '
        Me.mob10.Location = New System.Drawing.Point(376, 15)
        Me.mob10.MaxLength = 1
        Me.mob10.Name = "mob10"
        Me.mob10.Size = New System.Drawing.Size(24, 21)
        Me.mob10.TabIndex = 53
        '
        'mob9
        '
        Me.mob9.Location = New System.Drawing.Point(355, 15)
        Me.mob9.MaxLength = 1
        Me.mob9.Name = "mob9"
        Me.mob9.Size = New System.Drawing.Size(24, 21)
        Me.mob9.TabIndex = 52
        '
        'mob8
        '
        Me.mob8.Location = New System.Drawing.Point(336, 15)
        Me.mob8.MaxLength = 1
        Me.mob8.Name = "mob8"
        Me.mob8.Size = New System.Drawing.Size(24, 21)
        Me.mob8.TabIndex = 51
        '
        'mob6
        '
        Me.mob6.Location = New System.Drawing.Point(291, 15)
        Me.mob6.MaxLength = 1
        Me.mob6.Name = "mob6"
        Me.mob6.Size = New System.Drawing.Size(24, 21)
        Me.mob6.TabIndex = 49
        '
        'mob7
        '
        Me.mob7.Location = New System.Drawing.Point(314, 15)
        Me.mob7.MaxLength = 1
        Me.mob7.Name = "mob7"
        Me.mob7.Size = New System.Drawing.Size(24, 21)
        Me.mob7.TabIndex = 50
        '
        'mob5
        '
        Me.mob5.Location = New System.Drawing.Point(270, 15)
        Me.mob5.MaxLength = 1
        Me.mob5.Name = "mob5"
        Me.mob5.Size = New System.Drawing.Size(24, 21)
        Me.mob5.TabIndex = 48
        '
        'mob4
        '
        Me.mob4.Location = New System.Drawing.Point(249, 15)
        Me.mob4.MaxLength = 1
        Me.mob4.Name = "mob4"
        Me.mob4.Size = New System.Drawing.Size(24, 21)
        Me.mob4.TabIndex = 47
        '
        'mob2
        '
        Me.mob2.Location = New System.Drawing.Point(204, 15)
        Me.mob2.MaxLength = 1
        Me.mob2.Name = "mob2"
        Me.mob2.Size = New System.Drawing.Size(24, 21)
        Me.mob2.TabIndex = 45
        '
        'mob3
        '
        Me.mob3.Location = New System.Drawing.Point(227, 15)
        Me.mob3.MaxLength = 1
        Me.mob3.Name = "mob3"
        Me.mob3.Size = New System.Drawing.Size(24, 21)
        Me.mob3.TabIndex = 46
        '
        'mob1
        '
        Me.mob1.Location = New System.Drawing.Point(183, 15)
        Me.mob1.MaxLength = 1
        Me.mob1.Name = "mob1"
        Me.mob1.Size = New System.Drawing.Size(24, 21)
        Me.mob1.TabIndex = 44
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(469, 15)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(15, 15)
        Me.Label11.TabIndex = 48
        Me.Label11.Text = "b"
        '
        'add1
        '
        Me.add1.Location = New System.Drawing.Point(183, 39)
        Me.add1.Name = "add1"
        Me.add1.Size = New System.Drawing.Size(320, 21)
        Me.add1.TabIndex = 55
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(27, 45)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(147, 13)
        Me.Label12.TabIndex = 35
        Me.Label12.Text = "Correspondence address"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(6, 42)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(14, 15)
        Me.Label13.TabIndex = 34
        Me.Label13.Text = "c"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(490, 17)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(50, 13)
        Me.Label14.TabIndex = 31
        Me.Label14.Text = "email id"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(27, 19)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(93, 13)
        Me.Label15.TabIndex = 21
        Me.Label15.Text = "Mobile number "
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label16.Location = New System.Drawing.Point(6, 17)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(15, 15)
        Me.Label16.TabIndex = 13
        Me.Label16.Text = "a"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label58.Location = New System.Drawing.Point(0, 12)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(17, 17)
        Me.Label58.TabIndex = 53
        Me.Label58.Text = "4"
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.Transparent
        Me.Panel5.Controls.Add(Me.Panel7)
        Me.Panel5.Controls.Add(Me.Panel6)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(0, 49)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(1016, 286)
        Me.Panel5.TabIndex = 6
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.Transparent
        Me.Panel7.Controls.Add(Me.GroupBox1)
        Me.Panel7.Controls.Add(Me.GroupBox2)
        Me.Panel7.Controls.Add(Me.Label7)
        Me.Panel7.Controls.Add(Me.GroupBox3)
        Me.Panel7.Controls.Add(Me.Label8)
        Me.Panel7.Controls.Add(Me.GroupBox4)
        Me.Panel7.Controls.Add(Me.Label71)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel7.Location = New System.Drawing.Point(0, 0)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(810, 286)
        Me.Panel7.TabIndex = 1
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.peno)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Location = New System.Drawing.Point(18, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(785, 30)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'peno
        '
        Me.peno.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.peno.Location = New System.Drawing.Point(606, 8)
        Me.peno.MaxLength = 13
        Me.peno.Name = "peno"
        Me.peno.Size = New System.Drawing.Size(165, 20)
        Me.peno.TabIndex = 1
        Me.peno.Text = "Enrollment #"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(410, 13)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(185, 13)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Provide your enrollment number"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(6, 13)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(284, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Are you already enrolled in any  SOLRENOR program"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.pmob)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.prno)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Location = New System.Drawing.Point(18, 30)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(785, 54)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        '
        'pmob
        '
        Me.pmob.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.pmob.Location = New System.Drawing.Point(606, 31)
        Me.pmob.MaxLength = 10
        Me.pmob.Name = "pmob"
        Me.pmob.Size = New System.Drawing.Size(165, 20)
        Me.pmob.TabIndex = 3
        Me.pmob.Text = "10 Digit / Last 10 Digits"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(6, 32)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(594, 13)
        Me.Label6.TabIndex = 25
        Me.Label6.Text = "If you do not remember the reg. number, please provide the mobile / Tel No provide" & _
            "d at the time of Reg"
        '
        'prno
        '
        Me.prno.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.prno.Location = New System.Drawing.Point(606, 8)
        Me.prno.MaxLength = 19
        Me.prno.Name = "prno"
        Me.prno.Size = New System.Drawing.Size(165, 20)
        Me.prno.TabIndex = 2
        Me.prno.Text = "19 Digit Registration #"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(410, 10)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(190, 13)
        Me.Label4.TabIndex = 23
        Me.Label4.Text = "Provide your registration number"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(6, 10)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(257, 13)
        Me.Label5.TabIndex = 20
        Me.Label5.Text = "Did you appear in any SOLRENOR test last year"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(1, 11)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(17, 17)
        Me.Label7.TabIndex = 11
        Me.Label7.Text = "1"
        '
        'GroupBox3
        '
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
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GroupBox3.Location = New System.Drawing.Point(17, 90)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(786, 103)
        Me.GroupBox3.TabIndex = 3
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Details about the Admission Test"
        '
        'Button10
        '
        Me.Button10.Enabled = False
        Me.Button10.Image = My.Resources.Resources.help11
        Me.Button10.Location = New System.Drawing.Point(701, 11)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(30, 25)
        Me.Button10.TabIndex = 15
        Me.Button10.UseVisualStyleBackColor = True
        Me.Button10.Visible = False
        '
        'Button7
        '
        Me.Button7.Image = My.Resources.Resources.help11
        Me.Button7.Location = New System.Drawing.Point(700, 41)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(30, 25)
        Me.Button7.TabIndex = 23
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Image = My.Resources.Resources.help11
        Me.Button6.Location = New System.Drawing.Point(264, 69)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(30, 25)
        Me.Button6.TabIndex = 27
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Image = My.Resources.Resources.help11
        Me.Button5.Location = New System.Drawing.Point(296, 41)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(30, 25)
        Me.Button5.TabIndex = 20
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Image = My.Resources.Resources.cal
        Me.Button4.Location = New System.Drawing.Point(392, 14)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(30, 25)
        Me.Button4.TabIndex = 12
        Me.Button4.UseVisualStyleBackColor = True
        '
        't3
        '
        Me.t3.Location = New System.Drawing.Point(225, 71)
        Me.t3.MaxLength = 1
        Me.t3.Name = "t3"
        Me.t3.Size = New System.Drawing.Size(24, 21)
        Me.t3.TabIndex = 26
        '
        'p4
        '
        Me.p4.Location = New System.Drawing.Point(247, 43)
        Me.p4.MaxLength = 1
        Me.p4.Name = "p4"
        Me.p4.Size = New System.Drawing.Size(24, 21)
        Me.p4.TabIndex = 19
        '
        'p2
        '
        Me.p2.Location = New System.Drawing.Point(202, 43)
        Me.p2.MaxLength = 1
        Me.p2.Name = "p2"
        Me.p2.Size = New System.Drawing.Size(24, 21)
        Me.p2.TabIndex = 17
        '
        'p3
        '
        Me.p3.Location = New System.Drawing.Point(225, 43)
        Me.p3.MaxLength = 1
        Me.p3.Name = "p3"
        Me.p3.Size = New System.Drawing.Size(24, 21)
        Me.p3.TabIndex = 18
        '
        'p1
        '
        Me.p1.Location = New System.Drawing.Point(181, 43)
        Me.p1.MaxLength = 1
        Me.p1.Name = "p1"
        Me.p1.Size = New System.Drawing.Size(24, 21)
        Me.p1.TabIndex = 16
        '
        'c2
        '
        Me.c2.Location = New System.Drawing.Point(669, 70)
        Me.c2.MaxLength = 1
        Me.c2.Name = "c2"
        Me.c2.Size = New System.Drawing.Size(24, 21)
        Me.c2.TabIndex = 29
        '
        'c1
        '
        Me.c1.Location = New System.Drawing.Point(648, 70)
        Me.c1.MaxLength = 1
        Me.c1.Name = "c1"
        Me.c1.Size = New System.Drawing.Size(24, 21)
        Me.c1.TabIndex = 28
        '
        's2
        '
        Me.s2.Location = New System.Drawing.Point(669, 43)
        Me.s2.MaxLength = 1
        Me.s2.Name = "s2"
        Me.s2.Size = New System.Drawing.Size(24, 21)
        Me.s2.TabIndex = 22
        '
        's1
        '
        Me.s1.Location = New System.Drawing.Point(648, 43)
        Me.s1.MaxLength = 1
        Me.s1.Name = "s1"
        Me.s1.Size = New System.Drawing.Size(24, 21)
        Me.s1.TabIndex = 21
        '
        're2
        '
        Me.re2.Enabled = False
        Me.re2.Location = New System.Drawing.Point(669, 13)
        Me.re2.MaxLength = 1
        Me.re2.Name = "re2"
        Me.re2.Size = New System.Drawing.Size(24, 21)
        Me.re2.TabIndex = 14
        '
        're1
        '
        Me.re1.Enabled = False
        Me.re1.Location = New System.Drawing.Point(648, 13)
        Me.re1.MaxLength = 1
        Me.re1.Name = "re1"
        Me.re1.Size = New System.Drawing.Size(24, 21)
        Me.re1.TabIndex = 13
        '
        't2
        '
        Me.t2.Location = New System.Drawing.Point(202, 71)
        Me.t2.MaxLength = 1
        Me.t2.Name = "t2"
        Me.t2.Size = New System.Drawing.Size(24, 21)
        Me.t2.TabIndex = 25
        '
        't1
        '
        Me.t1.Location = New System.Drawing.Point(181, 71)
        Me.t1.MaxLength = 1
        Me.t1.Name = "t1"
        Me.t1.Size = New System.Drawing.Size(24, 21)
        Me.t1.TabIndex = 24
        '
        'm2
        '
        Me.m2.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.m2.Location = New System.Drawing.Point(258, 17)
        Me.m2.MaxLength = 1
        Me.m2.Name = "m2"
        Me.m2.Size = New System.Drawing.Size(24, 21)
        Me.m2.TabIndex = 7
        Me.m2.Text = "M"
        Me.m2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'm1
        '
        Me.m1.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.m1.Location = New System.Drawing.Point(237, 17)
        Me.m1.MaxLength = 1
        Me.m1.Name = "m1"
        Me.m1.Size = New System.Drawing.Size(24, 21)
        Me.m1.TabIndex = 6
        Me.m1.Text = "M"
        Me.m1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'd2
        '
        Me.d2.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.d2.Location = New System.Drawing.Point(202, 17)
        Me.d2.MaxLength = 1
        Me.d2.Name = "d2"
        Me.d2.Size = New System.Drawing.Size(24, 21)
        Me.d2.TabIndex = 5
        Me.d2.Text = "D"
        Me.d2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'd1
        '
        Me.d1.AcceptsReturn = True
        Me.d1.AcceptsTab = True
        Me.d1.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.d1.Location = New System.Drawing.Point(181, 17)
        Me.d1.MaxLength = 1
        Me.d1.Name = "d1"
        Me.d1.Size = New System.Drawing.Size(24, 21)
        Me.d1.TabIndex = 4
        Me.d1.Text = "D"
        Me.d1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'y4
        '
        Me.y4.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.y4.Location = New System.Drawing.Point(362, 17)
        Me.y4.MaxLength = 1
        Me.y4.Name = "y4"
        Me.y4.Size = New System.Drawing.Size(24, 21)
        Me.y4.TabIndex = 11
        Me.y4.Text = "Y"
        Me.y4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'y2
        '
        Me.y2.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.y2.Location = New System.Drawing.Point(317, 17)
        Me.y2.MaxLength = 1
        Me.y2.Name = "y2"
        Me.y2.Size = New System.Drawing.Size(24, 21)
        Me.y2.TabIndex = 9
        Me.y2.Text = "Y"
        Me.y2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'y3
        '
        Me.y3.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.y3.Location = New System.Drawing.Point(340, 17)
        Me.y3.MaxLength = 1
        Me.y3.Name = "y3"
        Me.y3.Size = New System.Drawing.Size(24, 21)
        Me.y3.TabIndex = 10
        Me.y3.Text = "Y"
        Me.y3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'y1
        '
        Me.y1.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.y1.Location = New System.Drawing.Point(296, 17)
        Me.y1.MaxLength = 1
        Me.y1.Name = "y1"
        Me.y1.Size = New System.Drawing.Size(24, 21)
        Me.y1.TabIndex = 8
        Me.y1.Text = "Y"
        Me.y1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.Black
        Me.Label33.Location = New System.Drawing.Point(490, 75)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(160, 13)
        Me.Label33.TabIndex = 47
        Me.Label33.Text = "Class studying in (2011-12)"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label34.Location = New System.Drawing.Point(473, 73)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(11, 15)
        Me.Label34.TabIndex = 46
        Me.Label34.Text = "f"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.Black
        Me.Label37.Location = New System.Drawing.Point(27, 76)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(104, 13)
        Me.Label37.TabIndex = 43
        Me.Label37.Text = "Test centre code"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label38.Location = New System.Drawing.Point(6, 73)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(15, 15)
        Me.Label38.TabIndex = 42
        Me.Label38.Text = "e"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.Black
        Me.Label29.Location = New System.Drawing.Point(494, 48)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(111, 13)
        Me.Label29.TabIndex = 39
        Me.Label29.Text = "Study centre code"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label30.Location = New System.Drawing.Point(473, 48)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(15, 15)
        Me.Label30.TabIndex = 38
        Me.Label30.Text = "d"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Black
        Me.Label25.Location = New System.Drawing.Point(27, 48)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(85, 13)
        Me.Label25.TabIndex = 35
        Me.Label25.Text = "Program code"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label26.Location = New System.Drawing.Point(6, 45)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(14, 15)
        Me.Label26.TabIndex = 34
        Me.Label26.Text = "c"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Black
        Me.Label22.Location = New System.Drawing.Point(494, 19)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(147, 13)
        Me.Label22.TabIndex = 31
        Me.Label22.Text = "Registration centre code"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label19.Location = New System.Drawing.Point(473, 19)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(15, 15)
        Me.Label19.TabIndex = 30
        Me.Label19.Text = "b"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(27, 19)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(123, 13)
        Me.Label10.TabIndex = 21
        Me.Label10.Text = "Admission Test Date"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(6, 17)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(15, 15)
        Me.Label9.TabIndex = 13
        Me.Label9.Text = "a"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(0, 92)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(17, 17)
        Me.Label8.TabIndex = 12
        Me.Label8.Text = "2"
        '
        'GroupBox4
        '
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
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GroupBox4.Location = New System.Drawing.Point(18, 194)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(785, 90)
        Me.GroupBox4.TabIndex = 4
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Details about the Student"
        '
        'lmark
        '
        Me.lmark.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.lmark.Location = New System.Drawing.Point(613, 61)
        Me.lmark.MaxLength = 5
        Me.lmark.Name = "lmark"
        Me.lmark.Size = New System.Drawing.Size(42, 21)
        Me.lmark.TabIndex = 43
        Me.lmark.Text = "00.00"
        Me.lmark.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.ForeColor = System.Drawing.Color.Black
        Me.Label44.Location = New System.Drawing.Point(441, 67)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(167, 13)
        Me.Label44.TabIndex = 80
        Me.Label44.Text = "Annual/board exams mark %"
        '
        'lclass
        '
        Me.lclass.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.lclass.Location = New System.Drawing.Point(736, 62)
        Me.lclass.MaxLength = 2
        Me.lclass.Name = "lclass"
        Me.lclass.Size = New System.Drawing.Size(24, 21)
        Me.lclass.TabIndex = 42
        Me.lclass.Text = "12"
        Me.lclass.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.lclass.Visible = False
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Black
        Me.Label21.Location = New System.Drawing.Point(667, 68)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(64, 13)
        Me.Label21.TabIndex = 78
        Me.Label21.Text = "Last class"
        Me.Label21.Visible = False
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label24.Location = New System.Drawing.Point(423, 67)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(15, 15)
        Me.Label24.TabIndex = 77
        Me.Label24.Text = "d"
        '
        's
        '
        Me.s.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.s.Location = New System.Drawing.Point(734, 14)
        Me.s.MaxLength = 1
        Me.s.Name = "s"
        Me.s.Size = New System.Drawing.Size(24, 21)
        Me.s.TabIndex = 31
        Me.s.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Button8
        '
        Me.Button8.Image = My.Resources.Resources.cal
        Me.Button8.Location = New System.Drawing.Point(390, 60)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(30, 25)
        Me.Button8.TabIndex = 41
        Me.Button8.UseVisualStyleBackColor = True
        '
        'b4
        '
        Me.b4.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.b4.Location = New System.Drawing.Point(255, 63)
        Me.b4.MaxLength = 1
        Me.b4.Name = "b4"
        Me.b4.Size = New System.Drawing.Size(24, 21)
        Me.b4.TabIndex = 36
        Me.b4.Text = "M"
        Me.b4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'b3
        '
        Me.b3.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.b3.Location = New System.Drawing.Point(234, 63)
        Me.b3.MaxLength = 1
        Me.b3.Name = "b3"
        Me.b3.Size = New System.Drawing.Size(24, 21)
        Me.b3.TabIndex = 35
        Me.b3.Text = "M"
        Me.b3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'b2
        '
        Me.b2.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.b2.Location = New System.Drawing.Point(199, 63)
        Me.b2.MaxLength = 1
        Me.b2.Name = "b2"
        Me.b2.Size = New System.Drawing.Size(24, 21)
        Me.b2.TabIndex = 34
        Me.b2.Text = "D"
        Me.b2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'b1
        '
        Me.b1.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.b1.Location = New System.Drawing.Point(178, 63)
        Me.b1.MaxLength = 1
        Me.b1.Name = "b1"
        Me.b1.Size = New System.Drawing.Size(24, 21)
        Me.b1.TabIndex = 33
        Me.b1.Text = "D"
        Me.b1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'b8
        '
        Me.b8.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.b8.Location = New System.Drawing.Point(359, 63)
        Me.b8.MaxLength = 1
        Me.b8.Name = "b8"
        Me.b8.Size = New System.Drawing.Size(24, 21)
        Me.b8.TabIndex = 40
        Me.b8.Text = "Y"
        Me.b8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'b6
        '
        Me.b6.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.b6.Location = New System.Drawing.Point(314, 63)
        Me.b6.MaxLength = 1
        Me.b6.Name = "b6"
        Me.b6.Size = New System.Drawing.Size(24, 21)
        Me.b6.TabIndex = 38
        Me.b6.Text = "Y"
        Me.b6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'b7
        '
        Me.b7.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.b7.Location = New System.Drawing.Point(337, 63)
        Me.b7.MaxLength = 1
        Me.b7.Name = "b7"
        Me.b7.Size = New System.Drawing.Size(24, 21)
        Me.b7.TabIndex = 39
        Me.b7.Text = "Y"
        Me.b7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'b5
        '
        Me.b5.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.b5.Location = New System.Drawing.Point(293, 63)
        Me.b5.MaxLength = 1
        Me.b5.Name = "b5"
        Me.b5.Size = New System.Drawing.Size(24, 21)
        Me.b5.TabIndex = 37
        Me.b5.Text = "Y"
        Me.b5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'fname
        '
        Me.fname.Location = New System.Drawing.Point(178, 37)
        Me.fname.Name = "fname"
        Me.fname.Size = New System.Drawing.Size(412, 21)
        Me.fname.TabIndex = 32
        '
        'cname
        '
        Me.cname.Location = New System.Drawing.Point(178, 14)
        Me.cname.Name = "cname"
        Me.cname.Size = New System.Drawing.Size(412, 21)
        Me.cname.TabIndex = 30
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.ForeColor = System.Drawing.Color.Black
        Me.Label47.Location = New System.Drawing.Point(27, 71)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(78, 13)
        Me.Label47.TabIndex = 43
        Me.Label47.Text = "Date of birth"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.ForeColor = System.Drawing.Color.Black
        Me.Label55.Location = New System.Drawing.Point(27, 45)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(86, 13)
        Me.Label55.TabIndex = 35
        Me.Label55.Text = "Father's name"
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label56.Location = New System.Drawing.Point(6, 69)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(14, 15)
        Me.Label56.TabIndex = 34
        Me.Label56.Text = "c"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.ForeColor = System.Drawing.Color.Black
        Me.Label59.Location = New System.Drawing.Point(681, 17)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(48, 13)
        Me.Label59.TabIndex = 31
        Me.Label59.Text = "Gender"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label60.Location = New System.Drawing.Point(6, 43)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(15, 15)
        Me.Label60.TabIndex = 30
        Me.Label60.Text = "b"
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.ForeColor = System.Drawing.Color.Black
        Me.Label69.Location = New System.Drawing.Point(27, 19)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(122, 13)
        Me.Label69.TabIndex = 21
        Me.Label69.Text = "Name of the student"
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label70.Location = New System.Drawing.Point(6, 17)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(15, 15)
        Me.Label70.TabIndex = 13
        Me.Label70.Text = "a"
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label71.Location = New System.Drawing.Point(1, 200)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(17, 17)
        Me.Label71.TabIndex = 51
        Me.Label71.Text = "3"
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.GroupBox9)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel6.Location = New System.Drawing.Point(816, 0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(200, 286)
        Me.Panel6.TabIndex = 0
        '
        'GroupBox9
        '
        Me.GroupBox9.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox9.Controls.Add(Me.GroupBox10)
        Me.GroupBox9.Location = New System.Drawing.Point(3, 0)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(200, 280)
        Me.GroupBox9.TabIndex = 116
        Me.GroupBox9.TabStop = False
        '
        'GroupBox10
        '
        Me.GroupBox10.Location = New System.Drawing.Point(6, 5)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(188, 267)
        Me.GroupBox10.TabIndex = 117
        Me.GroupBox10.TabStop = False
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Transparent
        Me.Panel3.Controls.Add(Me.Panel4)
        Me.Panel3.Controls.Add(Me.PictureBox1)
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1016, 49)
        Me.Panel3.TabIndex = 5
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.regnobox)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel4.Location = New System.Drawing.Point(561, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(455, 49)
        Me.Panel4.TabIndex = 3
        '
        'regnobox
        '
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
        Me.regnobox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.regnobox.Location = New System.Drawing.Point(3, 3)
        Me.regnobox.Name = "regnobox"
        Me.regnobox.Size = New System.Drawing.Size(448, 43)
        Me.regnobox.TabIndex = 4
        Me.regnobox.TabStop = False
        Me.regnobox.Text = "Registration Number ( For office use only )"
        '
        'r19
        '
        Me.r19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.r19.Enabled = False
        Me.r19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r19.Location = New System.Drawing.Point(419, 16)
        Me.r19.Name = "r19"
        Me.r19.Size = New System.Drawing.Size(24, 23)
        Me.r19.TabIndex = 19
        Me.r19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'r18
        '
        Me.r18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.r18.Enabled = False
        Me.r18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r18.Location = New System.Drawing.Point(398, 16)
        Me.r18.Name = "r18"
        Me.r18.Size = New System.Drawing.Size(24, 23)
        Me.r18.TabIndex = 18
        Me.r18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'r17
        '
        Me.r17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.r17.Enabled = False
        Me.r17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r17.Location = New System.Drawing.Point(378, 16)
        Me.r17.Name = "r17"
        Me.r17.Size = New System.Drawing.Size(24, 23)
        Me.r17.TabIndex = 17
        Me.r17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'r16
        '
        Me.r16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.r16.Enabled = False
        Me.r16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r16.Location = New System.Drawing.Point(357, 16)
        Me.r16.Name = "r16"
        Me.r16.Size = New System.Drawing.Size(24, 23)
        Me.r16.TabIndex = 16
        Me.r16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'r15
        '
        Me.r15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.r15.Enabled = False
        Me.r15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r15.Location = New System.Drawing.Point(325, 16)
        Me.r15.Name = "r15"
        Me.r15.Size = New System.Drawing.Size(24, 23)
        Me.r15.TabIndex = 15
        Me.r15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'r14
        '
        Me.r14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.r14.Enabled = False
        Me.r14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r14.Location = New System.Drawing.Point(304, 16)
        Me.r14.Name = "r14"
        Me.r14.Size = New System.Drawing.Size(24, 23)
        Me.r14.TabIndex = 14
        Me.r14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'r13
        '
        Me.r13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.r13.Enabled = False
        Me.r13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r13.Location = New System.Drawing.Point(284, 16)
        Me.r13.Name = "r13"
        Me.r13.Size = New System.Drawing.Size(24, 23)
        Me.r13.TabIndex = 13
        Me.r13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'r12
        '
        Me.r12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.r12.Enabled = False
        Me.r12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r12.Location = New System.Drawing.Point(261, 16)
        Me.r12.Name = "r12"
        Me.r12.Size = New System.Drawing.Size(24, 23)
        Me.r12.TabIndex = 12
        Me.r12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'r11
        '
        Me.r11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.r11.Enabled = False
        Me.r11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r11.Location = New System.Drawing.Point(240, 16)
        Me.r11.Name = "r11"
        Me.r11.Size = New System.Drawing.Size(24, 23)
        Me.r11.TabIndex = 11
        Me.r11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'r10
        '
        Me.r10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.r10.Enabled = False
        Me.r10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r10.Location = New System.Drawing.Point(220, 16)
        Me.r10.Name = "r10"
        Me.r10.Size = New System.Drawing.Size(24, 23)
        Me.r10.TabIndex = 10
        Me.r10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'r9
        '
        Me.r9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.r9.Enabled = False
        Me.r9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r9.Location = New System.Drawing.Point(191, 16)
        Me.r9.Name = "r9"
        Me.r9.Size = New System.Drawing.Size(24, 23)
        Me.r9.TabIndex = 9
        Me.r9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'r8
        '
        Me.r8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.r8.Enabled = False
        Me.r8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r8.Location = New System.Drawing.Point(171, 16)
        Me.r8.Name = "r8"
        Me.r8.Size = New System.Drawing.Size(24, 23)
        Me.r8.TabIndex = 7
        Me.r8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'r7
        '
        Me.r7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.r7.Enabled = False
        Me.r7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r7.Location = New System.Drawing.Point(150, 16)
        Me.r7.Name = "r7"
        Me.r7.Size = New System.Drawing.Size(24, 23)
        Me.r7.TabIndex = 6
        Me.r7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'r6
        '
        Me.r6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.r6.Enabled = False
        Me.r6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r6.Location = New System.Drawing.Point(121, 16)
        Me.r6.Name = "r6"
        Me.r6.Size = New System.Drawing.Size(24, 23)
        Me.r6.TabIndex = 5
        Me.r6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'r5
        '
        Me.r5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.r5.Enabled = False
        Me.r5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r5.Location = New System.Drawing.Point(100, 16)
        Me.r5.Name = "r5"
        Me.r5.Size = New System.Drawing.Size(24, 23)
        Me.r5.TabIndex = 4
        Me.r5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'r4
        '
        Me.r4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.r4.Enabled = False
        Me.r4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r4.ForeColor = System.Drawing.Color.Maroon
        Me.r4.Location = New System.Drawing.Point(69, 16)
        Me.r4.Name = "r4"
        Me.r4.Size = New System.Drawing.Size(24, 23)
        Me.r4.TabIndex = 3
        Me.r4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'r3
        '
        Me.r3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.r3.Enabled = False
        Me.r3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r3.ForeColor = System.Drawing.Color.Maroon
        Me.r3.Location = New System.Drawing.Point(48, 16)
        Me.r3.Name = "r3"
        Me.r3.Size = New System.Drawing.Size(24, 23)
        Me.r3.TabIndex = 2
        Me.r3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'r2
        '
        Me.r2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.r2.Enabled = False
        Me.r2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r2.ForeColor = System.Drawing.Color.Maroon
        Me.r2.Location = New System.Drawing.Point(28, 16)
        Me.r2.Name = "r2"
        Me.r2.Size = New System.Drawing.Size(24, 23)
        Me.r2.TabIndex = 1
        Me.r2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'r1
        '
        Me.r1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.r1.Enabled = False
        Me.r1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r1.ForeColor = System.Drawing.Color.Maroon
        Me.r1.Location = New System.Drawing.Point(7, 16)
        Me.r1.Name = "r1"
        Me.r1.Size = New System.Drawing.Size(24, 23)
        Me.r1.TabIndex = 0
        Me.r1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.flogo
        Me.PictureBox1.Location = New System.Drawing.Point(361, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(69, 21)
        Me.PictureBox1.TabIndex = 2
        Me.PictureBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(275, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(248, 15)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "APPLICATION  FOR ADMISSION TEST"
        '
        'SovereignDataSet2
        '
        Me.SovereignDataSet2.DataSetName = "sovereignDataSet2"
        Me.SovereignDataSet2.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'StatesBindingSource
        '
        Me.StatesBindingSource.DataMember = "States"
        Me.StatesBindingSource.DataSource = Me.SovereignDataSet2
        '
        'BanksTableAdapter
        '
        Me.BanksTableAdapter.ClearBeforeFill = True
        '
        'StatesBindingSource1
        '
        Me.StatesBindingSource1.DataMember = "States"
        Me.StatesBindingSource1.DataSource = Me.SovereignDataSet3
        '
        'SovereignDataSet3
        '
        Me.SovereignDataSet3.DataSetName = "sovereignDataSet3"
        Me.SovereignDataSet3.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'StatesTableAdapter
        '
        Me.StatesTableAdapter.ClearBeforeFill = True
        '
        'SovereignDataSet4
        '
        Me.SovereignDataSet4.DataSetName = "sovereignDataSet4"
        Me.SovereignDataSet4.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'StatesTableAdapter1
        '
        Me.StatesTableAdapter1.ClearBeforeFill = True
        '
        'SovereignDataSet5
        '
        Me.SovereignDataSet5.DataSetName = "sovereignDataSet5"
        Me.SovereignDataSet5.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'BoardsBindingSource
        '
        Me.BoardsBindingSource.DataMember = "boards"
        Me.BoardsBindingSource.DataSource = Me.SovereignDataSet5
        '
        'BoardsTableAdapter
        '
        Me.BoardsTableAdapter.ClearBeforeFill = True
        '
        'SovereignDataSet7
        '
        Me.SovereignDataSet7.DataSetName = "sovereignDataSet7"
        Me.SovereignDataSet7.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'ProgramsQBindingSource
        '
        Me.ProgramsQBindingSource.DataMember = "programsQ"
        Me.ProgramsQBindingSource.DataSource = Me.SovereignDataSet7
        '
        'TestPlansTableAdapter
        '
        Me.TestPlansTableAdapter.ClearBeforeFill = True
        '
        'TestPlansBindingSource
        '
        Me.TestPlansBindingSource.DataMember = "TestPlans"
        Me.TestPlansBindingSource.DataSource = Me.SovereignDataSet13
        '
        'SovereignDataSet13
        '
        Me.SovereignDataSet13.DataSetName = "sovereignDataSet13"
        Me.SovereignDataSet13.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'ProgramsDataSet1
        '
        Me.ProgramsDataSet1.DataSetName = "programsDataSet"
        Me.ProgramsDataSet1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'TestcentresQTableAdapter
        '
        Me.TestcentresQTableAdapter.ClearBeforeFill = True
        '
        'TestcentresQBindingSource
        '
        Me.TestcentresQBindingSource.DataMember = "testcentresQ"
        Me.TestcentresQBindingSource.DataSource = Me.SovereignDataSet10
        '
        'SovereignDataSet10
        '
        Me.SovereignDataSet10.DataSetName = "sovereignDataSet10"
        Me.SovereignDataSet10.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'BanksBindingSource
        '
        Me.BanksBindingSource.DataMember = "banks"
        Me.BanksBindingSource.DataSource = Me.SovereignDataSet4
        '
        'StudycentresQTableAdapter
        '
        Me.StudycentresQTableAdapter.ClearBeforeFill = True
        '
        'StudycentresQBindingSource
        '
        Me.StudycentresQBindingSource.DataMember = "studycentresQ"
        Me.StudycentresQBindingSource.DataSource = Me.SovereignDataSet9
        '
        'SovereignDataSet9
        '
        Me.SovereignDataSet9.DataSetName = "sovereignDataSet9"
        Me.SovereignDataSet9.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'RegAddressesQTableAdapter
        '
        Me.RegAddressesQTableAdapter.ClearBeforeFill = True
        '
        'RegAddressesQBindingSource
        '
        Me.RegAddressesQBindingSource.DataMember = "RegAddressesQ"
        Me.RegAddressesQBindingSource.DataSource = Me.SovereignDataSet8
        '
        'SovereignDataSet8
        '
        Me.SovereignDataSet8.DataSetName = "sovereignDataSet8"
        Me.SovereignDataSet8.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'ProgramsQTableAdapter
        '
        Me.ProgramsQTableAdapter.ClearBeforeFill = True
        '
        'offreg
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1016, 746)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "offreg"
        Me.Text = "offreg"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.GroupBox11.ResumeLayout(False)
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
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
        Me.Panel5.ResumeLayout(False)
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
        Me.Panel6.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.regnobox.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SovereignDataSet2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatesBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatesBindingSource1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SovereignDataSet3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SovereignDataSet4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SovereignDataSet5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BoardsBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SovereignDataSet7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ProgramsQBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TestPlansBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SovereignDataSet13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ProgramsDataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TestcentresQBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SovereignDataSet10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BanksBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StudycentresQBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SovereignDataSet9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RegAddressesQBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SovereignDataSet8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
