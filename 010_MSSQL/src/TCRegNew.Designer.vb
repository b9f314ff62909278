Partial Class TCRegNew
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.memail = New System.Windows.Forms.TextBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.moffextn = New System.Windows.Forms.TextBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.moffphone = New System.Windows.Forms.TextBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.mmob = New System.Windows.Forms.TextBox
        Me.gname = New System.Windows.Forms.TextBox
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.foffa2 = New System.Windows.Forms.TextBox
        Me.foffa1 = New System.Windows.Forms.TextBox
        Me.forg = New System.Windows.Forms.TextBox
        Me.fdesig = New System.Windows.Forms.TextBox
        Me.foffa3 = New System.Windows.Forms.TextBox
        Me.focc = New System.Windows.Forms.TextBox
        Me.fphone = New System.Windows.Forms.TextBox
        Me.facd = New System.Windows.Forms.TextBox
        Me.fmob = New System.Windows.Forms.TextBox
        Me.foffextn = New System.Windows.Forms.TextBox
        Me.foffphone = New System.Windows.Forms.TextBox
        Me.femail = New System.Windows.Forms.TextBox
        Me.mdesig = New System.Windows.Forms.TextBox
        Me.mphone = New System.Windows.Forms.TextBox
        Me.macd = New System.Windows.Forms.TextBox
        Me.moffa3 = New System.Windows.Forms.TextBox
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.mname = New System.Windows.Forms.TextBox
        Me.mocc = New System.Windows.Forms.TextBox
        Me.moffa2 = New System.Windows.Forms.TextBox
        Me.morg = New System.Windows.Forms.TextBox
        Me.moffa1 = New System.Windows.Forms.TextBox
        Me.Label57 = New System.Windows.Forms.Label
        Me.Label56 = New System.Windows.Forms.Label
        Me.Label54 = New System.Windows.Forms.Label
        Me.Label53 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.tbio = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.tmat = New System.Windows.Forms.TextBox
        Me.tche = New System.Windows.Forms.TextBox
        Me.tphy = New System.Windows.Forms.TextBox
        Me.tprince = New System.Windows.Forms.TextBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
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
        Me.Label59 = New System.Windows.Forms.Label
        Me.Label69 = New System.Windows.Forms.Label
        Me.scity = New System.Windows.Forms.TextBox
        Me.sphone = New System.Windows.Forms.TextBox
        Me.sadd = New System.Windows.Forms.TextBox
        Me.sname = New System.Windows.Forms.TextBox
        Me.per = New System.Windows.Forms.TextBox
        Me.cboard = New System.Windows.Forms.ComboBox
        Me.sp4 = New System.Windows.Forms.TextBox
        Me.sp3 = New System.Windows.Forms.TextBox
        Me.sp2 = New System.Windows.Forms.TextBox
        Me.sp1 = New System.Windows.Forms.TextBox
        Me.sp6 = New System.Windows.Forms.TextBox
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.szonecode = New System.Windows.Forms.TextBox
        Me.sstate = New System.Windows.Forms.ComboBox
        Me.sp5 = New System.Windows.Forms.TextBox
        Me.StatesBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.SovereignDataSet2 = New MSSQL.sovereignDataSet2
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.r19 = New System.Windows.Forms.Label
        Me.r18 = New System.Windows.Forms.Label
        Me.r17 = New System.Windows.Forms.Label
        Me.r16 = New System.Windows.Forms.Label
        Me.r14 = New System.Windows.Forms.Label
        Me.r13 = New System.Windows.Forms.Label
        Me.r15 = New System.Windows.Forms.Label
        Me.r12 = New System.Windows.Forms.Label
        Me.r11 = New System.Windows.Forms.Label
        Me.peno = New System.Windows.Forms.TextBox
        Me.r10 = New System.Windows.Forms.Label
        Me.pmob = New System.Windows.Forms.TextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.prno = New System.Windows.Forms.TextBox
        Me.r9 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Button1 = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.tform = New System.Windows.Forms.TextBox
        Me.r8 = New System.Windows.Forms.Label
        Me.TestcentresQBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.SovereignDataSet10 = New MSSQL.sovereignDataSet10
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
        Me.SovereignDataSet13 = New MSSQL.sovereignDataSet13
        Me.TestPlansBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.TestPlansTableAdapter = New MSSQL.sovereignDataSet13TableAdapters.TestPlansTableAdapter
        Me.StudycentresQTableAdapter = New MSSQL.sovereignDataSet9TableAdapters.studycentresQTableAdapter
        Me.TestcentresQTableAdapter = New MSSQL.sovereignDataSet10TableAdapters.testcentresQTableAdapter
        Me.ProgramsQBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.SovereignDataSet7 = New MSSQL.sovereignDataSet7
        Me.SovereignDataSet8 = New MSSQL.sovereignDataSet8
        Me.StudycentresQBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.SovereignDataSet9 = New MSSQL.sovereignDataSet9
        Me.RegAddressesQBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.RegAddressesQTableAdapter = New MSSQL.sovereignDataSet8TableAdapters.RegAddressesQTableAdapter
        Me.GroupBox12 = New System.Windows.Forms.GroupBox
        Me.ProgramsQTableAdapter = New MSSQL.sovereignDataSet7TableAdapters.programsQTableAdapter
        Me.r1 = New System.Windows.Forms.Label
        Me.regnobox = New System.Windows.Forms.GroupBox
        Me.r7 = New System.Windows.Forms.Label
        Me.r6 = New System.Windows.Forms.Label
        Me.r5 = New System.Windows.Forms.Label
        Me.r4 = New System.Windows.Forms.Label
        Me.r3 = New System.Windows.Forms.Label
        Me.r2 = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.state = New System.Windows.Forms.ComboBox
        Me.lcity = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.add2 = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.lstate = New System.Windows.Forms.ComboBox
        Me.ap4 = New System.Windows.Forms.TextBox
        Me.ap3 = New System.Windows.Forms.TextBox
        Me.ap2 = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.lp4 = New System.Windows.Forms.TextBox
        Me.ap1 = New System.Windows.Forms.TextBox
        Me.lp3 = New System.Windows.Forms.TextBox
        Me.ap6 = New System.Windows.Forms.TextBox
        Me.la2 = New System.Windows.Forms.TextBox
        Me.lp2 = New System.Windows.Forms.TextBox
        Me.lp1 = New System.Windows.Forms.TextBox
        Me.lp6 = New System.Windows.Forms.TextBox
        Me.la1 = New System.Windows.Forms.TextBox
        Me.ap5 = New System.Windows.Forms.TextBox
        Me.lp5 = New System.Windows.Forms.TextBox
        Me.mob5 = New System.Windows.Forms.TextBox
        Me.mob4 = New System.Windows.Forms.TextBox
        Me.mob2 = New System.Windows.Forms.TextBox
        Me.mob3 = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.pcity = New System.Windows.Forms.TextBox
        Me.pstate = New System.Windows.Forms.ComboBox
        Me.add1 = New System.Windows.Forms.TextBox
        Me.mob1 = New System.Windows.Forms.TextBox
        Me.pa2 = New System.Windows.Forms.TextBox
        Me.mob7 = New System.Windows.Forms.TextBox
        Me.mob6 = New System.Windows.Forms.TextBox
        Me.ccity = New System.Windows.Forms.TextBox
        Me.email = New System.Windows.Forms.TextBox
        Me.pp3 = New System.Windows.Forms.TextBox
        Me.mob10 = New System.Windows.Forms.TextBox
        Me.mob9 = New System.Windows.Forms.TextBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.mob8 = New System.Windows.Forms.TextBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.pp4 = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Button3 = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button11 = New System.Windows.Forms.Button
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.txtbdate = New System.Windows.Forms.TextBox
        Me.txttrno = New System.Windows.Forms.TextBox
        Me.prebno = New System.Windows.Forms.TextBox
        Me.reghis = New System.Windows.Forms.TextBox
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.pp2 = New System.Windows.Forms.TextBox
        Me.pp1 = New System.Windows.Forms.TextBox
        Me.pp6 = New System.Windows.Forms.TextBox
        Me.pp5 = New System.Windows.Forms.TextBox
        Me.pa1 = New System.Windows.Forms.TextBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.cphone = New System.Windows.Forms.TextBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.Label52 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.ttoday = New System.Windows.Forms.TextBox
        Me.cbank = New System.Windows.Forms.ComboBox
        Me.Label51 = New System.Windows.Forms.Label
        Me.trby = New System.Windows.Forms.TextBox
        Me.Button9 = New System.Windows.Forms.Button
        Me.cmode = New System.Windows.Forms.ComboBox
        Me.i4 = New System.Windows.Forms.TextBox
        Me.i3 = New System.Windows.Forms.TextBox
        Me.i2 = New System.Windows.Forms.TextBox
        Me.i1 = New System.Windows.Forms.TextBox
        Me.i8 = New System.Windows.Forms.TextBox
        Me.i6 = New System.Windows.Forms.TextBox
        Me.i7 = New System.Windows.Forms.TextBox
        Me.i5 = New System.Windows.Forms.TextBox
        Me.Label50 = New System.Windows.Forms.Label
        Me.n6 = New System.Windows.Forms.TextBox
        Me.famount = New System.Windows.Forms.TextBox
        Me.n5 = New System.Windows.Forms.TextBox
        Me.n4 = New System.Windows.Forms.TextBox
        Me.n2 = New System.Windows.Forms.TextBox
        Me.n3 = New System.Windows.Forms.TextBox
        Me.n1 = New System.Windows.Forms.TextBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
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
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.StatesTableAdapter = New MSSQL.sovereignDataSet2TableAdapters.StatesTableAdapter
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        CType(Me.StatesBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SovereignDataSet2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.TestcentresQBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SovereignDataSet10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SovereignDataSet13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TestPlansBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ProgramsQBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SovereignDataSet7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SovereignDataSet8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StudycentresQBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SovereignDataSet9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RegAddressesQBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox12.SuspendLayout()
        Me.regnobox.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label42
        '
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.ForeColor = System.Drawing.Color.Navy
        Me.Label42.Location = New System.Drawing.Point(15, 40)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(147, 13)
        Me.Label42.TabIndex = 218
        Me.Label42.Text = "Mother Name"
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Navy
        Me.Label21.Location = New System.Drawing.Point(15, 242)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(147, 13)
        Me.Label21.TabIndex = 214
        Me.Label21.Text = "E Mail ID"
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Navy
        Me.Label24.Location = New System.Drawing.Point(15, 320)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(147, 13)
        Me.Label24.TabIndex = 213
        Me.Label24.Text = "Office Phone Extn."
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Navy
        Me.Label26.Location = New System.Drawing.Point(15, 294)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(147, 13)
        Me.Label26.TabIndex = 212
        Me.Label26.Text = "Office Phone"
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Navy
        Me.Label17.Location = New System.Drawing.Point(16, 294)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(147, 13)
        Me.Label17.TabIndex = 212
        Me.Label17.Text = "Office Phone"
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Navy
        Me.Label27.Location = New System.Drawing.Point(15, 216)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(147, 13)
        Me.Label27.TabIndex = 211
        Me.Label27.Text = "Mobile"
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.Navy
        Me.Label30.Location = New System.Drawing.Point(15, 268)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(147, 13)
        Me.Label30.TabIndex = 210
        Me.Label30.Text = "Personal Phone"
        '
        'memail
        '
        Me.memail.Location = New System.Drawing.Point(168, 239)
        Me.memail.Name = "memail"
        Me.memail.Size = New System.Drawing.Size(244, 20)
        Me.memail.TabIndex = 124
        '
        'Label31
        '
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Navy
        Me.Label31.Location = New System.Drawing.Point(15, 168)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(147, 13)
        Me.Label31.TabIndex = 209
        Me.Label31.Text = "Office Address"
        '
        'Label32
        '
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.Navy
        Me.Label32.Location = New System.Drawing.Point(15, 142)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(147, 13)
        Me.Label32.TabIndex = 208
        Me.Label32.Text = "Organisation"
        '
        'moffextn
        '
        Me.moffextn.Location = New System.Drawing.Point(168, 317)
        Me.moffextn.Name = "moffextn"
        Me.moffextn.Size = New System.Drawing.Size(244, 20)
        Me.moffextn.TabIndex = 127
        '
        'Label34
        '
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.Navy
        Me.Label34.Location = New System.Drawing.Point(15, 116)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(147, 13)
        Me.Label34.TabIndex = 207
        Me.Label34.Text = "Designation"
        '
        'moffphone
        '
        Me.moffphone.Location = New System.Drawing.Point(168, 291)
        Me.moffphone.Name = "moffphone"
        Me.moffphone.Size = New System.Drawing.Size(244, 20)
        Me.moffphone.TabIndex = 126
        '
        'Label38
        '
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.Navy
        Me.Label38.Location = New System.Drawing.Point(15, 90)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(147, 13)
        Me.Label38.TabIndex = 206
        Me.Label38.Text = "Occupation"
        '
        'Label41
        '
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.ForeColor = System.Drawing.Color.Navy
        Me.Label41.Location = New System.Drawing.Point(15, 64)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(147, 13)
        Me.Label41.TabIndex = 205
        Me.Label41.Text = "Academic Qualification"
        '
        'mmob
        '
        Me.mmob.Location = New System.Drawing.Point(168, 213)
        Me.mmob.Name = "mmob"
        Me.mmob.Size = New System.Drawing.Size(244, 20)
        Me.mmob.TabIndex = 123
        '
        'gname
        '
        Me.gname.Location = New System.Drawing.Point(169, 35)
        Me.gname.Name = "gname"
        Me.gname.Size = New System.Drawing.Size(243, 20)
        Me.gname.TabIndex = 102
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.gname)
        Me.GroupBox8.Controls.Add(Me.Label43)
        Me.GroupBox8.Controls.Add(Me.Label19)
        Me.GroupBox8.Controls.Add(Me.Label18)
        Me.GroupBox8.Controls.Add(Me.Label17)
        Me.GroupBox8.Controls.Add(Me.Label16)
        Me.GroupBox8.Controls.Add(Me.Label14)
        Me.GroupBox8.Controls.Add(Me.Label13)
        Me.GroupBox8.Controls.Add(Me.Label11)
        Me.GroupBox8.Controls.Add(Me.Label9)
        Me.GroupBox8.Controls.Add(Me.Label8)
        Me.GroupBox8.Controls.Add(Me.Label7)
        Me.GroupBox8.Controls.Add(Me.foffa2)
        Me.GroupBox8.Controls.Add(Me.foffa1)
        Me.GroupBox8.Controls.Add(Me.forg)
        Me.GroupBox8.Controls.Add(Me.fdesig)
        Me.GroupBox8.Controls.Add(Me.foffa3)
        Me.GroupBox8.Controls.Add(Me.focc)
        Me.GroupBox8.Controls.Add(Me.fphone)
        Me.GroupBox8.Controls.Add(Me.facd)
        Me.GroupBox8.Controls.Add(Me.fmob)
        Me.GroupBox8.Controls.Add(Me.foffextn)
        Me.GroupBox8.Controls.Add(Me.foffphone)
        Me.GroupBox8.Controls.Add(Me.femail)
        Me.GroupBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox8.ForeColor = System.Drawing.Color.Red
        Me.GroupBox8.Location = New System.Drawing.Point(24, 17)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(418, 355)
        Me.GroupBox8.TabIndex = 11
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Details of Father"
        '
        'Label43
        '
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.ForeColor = System.Drawing.Color.Navy
        Me.Label43.Location = New System.Drawing.Point(16, 40)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(147, 13)
        Me.Label43.TabIndex = 215
        Me.Label43.Text = "Father Name"
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Navy
        Me.Label19.Location = New System.Drawing.Point(16, 242)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(147, 13)
        Me.Label19.TabIndex = 214
        Me.Label19.Text = "E Mail ID"
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Navy
        Me.Label18.Location = New System.Drawing.Point(16, 320)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(147, 13)
        Me.Label18.TabIndex = 213
        Me.Label18.Text = "Office Phone Extn."
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Navy
        Me.Label16.Location = New System.Drawing.Point(16, 216)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(147, 13)
        Me.Label16.TabIndex = 211
        Me.Label16.Text = "Mobile"
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Navy
        Me.Label14.Location = New System.Drawing.Point(16, 268)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(147, 13)
        Me.Label14.TabIndex = 210
        Me.Label14.Text = "Personal Phone"
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Navy
        Me.Label13.Location = New System.Drawing.Point(16, 168)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(147, 13)
        Me.Label13.TabIndex = 209
        Me.Label13.Text = "Office Address"
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Navy
        Me.Label11.Location = New System.Drawing.Point(16, 142)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(147, 13)
        Me.Label11.TabIndex = 208
        Me.Label11.Text = "Organisation"
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Navy
        Me.Label9.Location = New System.Drawing.Point(16, 116)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(147, 13)
        Me.Label9.TabIndex = 207
        Me.Label9.Text = "Designation"
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Navy
        Me.Label8.Location = New System.Drawing.Point(16, 90)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(147, 13)
        Me.Label8.TabIndex = 206
        Me.Label8.Text = "Occupation"
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(16, 64)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(147, 13)
        Me.Label7.TabIndex = 205
        Me.Label7.Text = "Academic Qualification"
        '
        'foffa2
        '
        Me.foffa2.Location = New System.Drawing.Point(169, 187)
        Me.foffa2.Name = "foffa2"
        Me.foffa2.Size = New System.Drawing.Size(162, 20)
        Me.foffa2.TabIndex = 108
        '
        'foffa1
        '
        Me.foffa1.Location = New System.Drawing.Point(169, 165)
        Me.foffa1.Name = "foffa1"
        Me.foffa1.Size = New System.Drawing.Size(243, 20)
        Me.foffa1.TabIndex = 107
        '
        'forg
        '
        Me.forg.Location = New System.Drawing.Point(169, 139)
        Me.forg.Name = "forg"
        Me.forg.Size = New System.Drawing.Size(243, 20)
        Me.forg.TabIndex = 106
        '
        'fdesig
        '
        Me.fdesig.Location = New System.Drawing.Point(169, 113)
        Me.fdesig.Name = "fdesig"
        Me.fdesig.Size = New System.Drawing.Size(243, 20)
        Me.fdesig.TabIndex = 105
        '
        'foffa3
        '
        Me.foffa3.Location = New System.Drawing.Point(334, 187)
        Me.foffa3.Name = "foffa3"
        Me.foffa3.Size = New System.Drawing.Size(78, 20)
        Me.foffa3.TabIndex = 109
        '
        'focc
        '
        Me.focc.Location = New System.Drawing.Point(169, 87)
        Me.focc.Name = "focc"
        Me.focc.Size = New System.Drawing.Size(243, 20)
        Me.focc.TabIndex = 104
        '
        'fphone
        '
        Me.fphone.Location = New System.Drawing.Point(169, 265)
        Me.fphone.Name = "fphone"
        Me.fphone.Size = New System.Drawing.Size(243, 20)
        Me.fphone.TabIndex = 112
        '
        'facd
        '
        Me.facd.Location = New System.Drawing.Point(169, 61)
        Me.facd.Name = "facd"
        Me.facd.Size = New System.Drawing.Size(243, 20)
        Me.facd.TabIndex = 103
        '
        'fmob
        '
        Me.fmob.Location = New System.Drawing.Point(169, 213)
        Me.fmob.Name = "fmob"
        Me.fmob.Size = New System.Drawing.Size(243, 20)
        Me.fmob.TabIndex = 110
        '
        'foffextn
        '
        Me.foffextn.Location = New System.Drawing.Point(169, 317)
        Me.foffextn.Name = "foffextn"
        Me.foffextn.Size = New System.Drawing.Size(243, 20)
        Me.foffextn.TabIndex = 114
        '
        'foffphone
        '
        Me.foffphone.Location = New System.Drawing.Point(169, 291)
        Me.foffphone.Name = "foffphone"
        Me.foffphone.Size = New System.Drawing.Size(243, 20)
        Me.foffphone.TabIndex = 113
        '
        'femail
        '
        Me.femail.Location = New System.Drawing.Point(169, 239)
        Me.femail.Name = "femail"
        Me.femail.Size = New System.Drawing.Size(243, 20)
        Me.femail.TabIndex = 111
        '
        'mdesig
        '
        Me.mdesig.Location = New System.Drawing.Point(168, 113)
        Me.mdesig.Name = "mdesig"
        Me.mdesig.Size = New System.Drawing.Size(244, 20)
        Me.mdesig.TabIndex = 118
        '
        'mphone
        '
        Me.mphone.Location = New System.Drawing.Point(168, 265)
        Me.mphone.Name = "mphone"
        Me.mphone.Size = New System.Drawing.Size(244, 20)
        Me.mphone.TabIndex = 125
        '
        'macd
        '
        Me.macd.Location = New System.Drawing.Point(168, 61)
        Me.macd.Name = "macd"
        Me.macd.Size = New System.Drawing.Size(244, 20)
        Me.macd.TabIndex = 116
        '
        'moffa3
        '
        Me.moffa3.Location = New System.Drawing.Point(334, 187)
        Me.moffa3.Name = "moffa3"
        Me.moffa3.Size = New System.Drawing.Size(78, 20)
        Me.moffa3.TabIndex = 122
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.Label42)
        Me.GroupBox9.Controls.Add(Me.Label21)
        Me.GroupBox9.Controls.Add(Me.Label24)
        Me.GroupBox9.Controls.Add(Me.Label26)
        Me.GroupBox9.Controls.Add(Me.Label27)
        Me.GroupBox9.Controls.Add(Me.Label30)
        Me.GroupBox9.Controls.Add(Me.memail)
        Me.GroupBox9.Controls.Add(Me.Label31)
        Me.GroupBox9.Controls.Add(Me.Label32)
        Me.GroupBox9.Controls.Add(Me.moffextn)
        Me.GroupBox9.Controls.Add(Me.Label34)
        Me.GroupBox9.Controls.Add(Me.moffphone)
        Me.GroupBox9.Controls.Add(Me.Label38)
        Me.GroupBox9.Controls.Add(Me.Label41)
        Me.GroupBox9.Controls.Add(Me.mmob)
        Me.GroupBox9.Controls.Add(Me.mdesig)
        Me.GroupBox9.Controls.Add(Me.mphone)
        Me.GroupBox9.Controls.Add(Me.mname)
        Me.GroupBox9.Controls.Add(Me.macd)
        Me.GroupBox9.Controls.Add(Me.moffa3)
        Me.GroupBox9.Controls.Add(Me.mocc)
        Me.GroupBox9.Controls.Add(Me.moffa2)
        Me.GroupBox9.Controls.Add(Me.morg)
        Me.GroupBox9.Controls.Add(Me.moffa1)
        Me.GroupBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox9.ForeColor = System.Drawing.Color.Red
        Me.GroupBox9.Location = New System.Drawing.Point(554, 17)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(418, 355)
        Me.GroupBox9.TabIndex = 12
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Details of Mother"
        '
        'mname
        '
        Me.mname.Location = New System.Drawing.Point(168, 35)
        Me.mname.Name = "mname"
        Me.mname.Size = New System.Drawing.Size(244, 20)
        Me.mname.TabIndex = 115
        '
        'mocc
        '
        Me.mocc.Location = New System.Drawing.Point(168, 87)
        Me.mocc.Name = "mocc"
        Me.mocc.Size = New System.Drawing.Size(244, 20)
        Me.mocc.TabIndex = 117
        '
        'moffa2
        '
        Me.moffa2.Location = New System.Drawing.Point(168, 187)
        Me.moffa2.Name = "moffa2"
        Me.moffa2.Size = New System.Drawing.Size(160, 20)
        Me.moffa2.TabIndex = 121
        '
        'morg
        '
        Me.morg.Location = New System.Drawing.Point(168, 139)
        Me.morg.Name = "morg"
        Me.morg.Size = New System.Drawing.Size(244, 20)
        Me.morg.TabIndex = 119
        '
        'moffa1
        '
        Me.moffa1.Location = New System.Drawing.Point(168, 165)
        Me.moffa1.Name = "moffa1"
        Me.moffa1.Size = New System.Drawing.Size(244, 20)
        Me.moffa1.TabIndex = 120
        '
        'Label57
        '
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.ForeColor = System.Drawing.Color.Navy
        Me.Label57.Location = New System.Drawing.Point(695, 22)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(94, 13)
        Me.Label57.TabIndex = 219
        Me.Label57.Text = "Telephone No."
        '
        'Label56
        '
        Me.Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.ForeColor = System.Drawing.Color.Navy
        Me.Label56.Location = New System.Drawing.Point(527, 85)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(79, 13)
        Me.Label56.TabIndex = 223
        Me.Label56.Text = "Percentage"
        '
        'Label54
        '
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.ForeColor = System.Drawing.Color.Navy
        Me.Label54.Location = New System.Drawing.Point(707, 85)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(42, 13)
        Me.Label54.TabIndex = 222
        Me.Label54.Text = "Board"
        '
        'Label53
        '
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.ForeColor = System.Drawing.Color.Navy
        Me.Label53.Location = New System.Drawing.Point(16, 111)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(147, 13)
        Me.Label53.TabIndex = 221
        Me.Label53.Text = "Teachers' Name"
        '
        'Label48
        '
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.ForeColor = System.Drawing.Color.Navy
        Me.Label48.Location = New System.Drawing.Point(16, 48)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(147, 13)
        Me.Label48.TabIndex = 219
        Me.Label48.Text = "School Address"
        '
        'Label49
        '
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.ForeColor = System.Drawing.Color.Navy
        Me.Label49.Location = New System.Drawing.Point(16, 85)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(147, 13)
        Me.Label49.TabIndex = 220
        Me.Label49.Text = "Principal Name"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Navy
        Me.Label10.Location = New System.Drawing.Point(27, 19)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(123, 13)
        Me.Label10.TabIndex = 21
        Me.Label10.Text = "Admission Test Date"
        '
        'Label44
        '
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.ForeColor = System.Drawing.Color.Navy
        Me.Label44.Location = New System.Drawing.Point(16, 22)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(147, 13)
        Me.Label44.TabIndex = 217
        Me.Label44.Text = "School Name"
        '
        'tbio
        '
        Me.tbio.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.tbio.Location = New System.Drawing.Point(710, 108)
        Me.tbio.Name = "tbio"
        Me.tbio.Size = New System.Drawing.Size(169, 20)
        Me.tbio.TabIndex = 144
        Me.tbio.Text = "Biology"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Navy
        Me.Label25.Location = New System.Drawing.Point(27, 47)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(85, 13)
        Me.Label25.TabIndex = 35
        Me.Label25.Text = "Program code"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Navy
        Me.Label22.Location = New System.Drawing.Point(477, 17)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(147, 13)
        Me.Label22.TabIndex = 31
        Me.Label22.Text = "Registration centre code"
        '
        'tmat
        '
        Me.tmat.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.tmat.Location = New System.Drawing.Point(527, 108)
        Me.tmat.Name = "tmat"
        Me.tmat.Size = New System.Drawing.Size(163, 20)
        Me.tmat.TabIndex = 143
        Me.tmat.Text = "Maths"
        '
        'tche
        '
        Me.tche.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.tche.Location = New System.Drawing.Point(352, 108)
        Me.tche.Name = "tche"
        Me.tche.Size = New System.Drawing.Size(166, 20)
        Me.tche.TabIndex = 142
        Me.tche.Text = "Chemistry"
        '
        'tphy
        '
        Me.tphy.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.tphy.Location = New System.Drawing.Point(169, 108)
        Me.tphy.Name = "tphy"
        Me.tphy.Size = New System.Drawing.Size(177, 20)
        Me.tphy.TabIndex = 141
        Me.tphy.Text = "Physics"
        '
        'tprince
        '
        Me.tprince.Location = New System.Drawing.Point(169, 82)
        Me.tprince.Name = "tprince"
        Me.tprince.Size = New System.Drawing.Size(349, 20)
        Me.tprince.TabIndex = 140
        '
        'GroupBox4
        '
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
        Me.GroupBox4.Controls.Add(Me.Label59)
        Me.GroupBox4.Controls.Add(Me.Label69)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GroupBox4.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(788, 68)
        Me.GroupBox4.TabIndex = 6
        Me.GroupBox4.TabStop = False
        '
        's
        '
        Me.s.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.s.Location = New System.Drawing.Point(563, 41)
        Me.s.MaxLength = 1
        Me.s.Name = "s"
        Me.s.Size = New System.Drawing.Size(24, 21)
        Me.s.TabIndex = 16
        Me.s.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Button8
        '
        Me.Button8.Image = My.Resources.Resources.cal
        Me.Button8.Location = New System.Drawing.Point(752, 12)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(30, 25)
        Me.Button8.TabIndex = 15
        Me.Button8.UseVisualStyleBackColor = True
        '
        'b4
        '
        Me.b4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.b4.Location = New System.Drawing.Point(633, 14)
        Me.b4.MaxLength = 1
        Me.b4.Name = "b4"
        Me.b4.Size = New System.Drawing.Size(24, 21)
        Me.b4.TabIndex = 10
        Me.b4.Text = "M"
        Me.b4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'b3
        '
        Me.b3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.b3.Location = New System.Drawing.Point(612, 14)
        Me.b3.MaxLength = 1
        Me.b3.Name = "b3"
        Me.b3.Size = New System.Drawing.Size(24, 21)
        Me.b3.TabIndex = 9
        Me.b3.Text = "M"
        Me.b3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'b2
        '
        Me.b2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.b2.Location = New System.Drawing.Point(585, 14)
        Me.b2.MaxLength = 1
        Me.b2.Name = "b2"
        Me.b2.Size = New System.Drawing.Size(24, 21)
        Me.b2.TabIndex = 8
        Me.b2.Text = "D"
        Me.b2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'b1
        '
        Me.b1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.b1.Location = New System.Drawing.Point(563, 14)
        Me.b1.MaxLength = 1
        Me.b1.Name = "b1"
        Me.b1.Size = New System.Drawing.Size(24, 21)
        Me.b1.TabIndex = 7
        Me.b1.Text = "D"
        Me.b1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'b8
        '
        Me.b8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.b8.Location = New System.Drawing.Point(726, 14)
        Me.b8.MaxLength = 1
        Me.b8.Name = "b8"
        Me.b8.Size = New System.Drawing.Size(24, 21)
        Me.b8.TabIndex = 14
        Me.b8.Text = "Y"
        Me.b8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'b6
        '
        Me.b6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.b6.Location = New System.Drawing.Point(681, 14)
        Me.b6.MaxLength = 1
        Me.b6.Name = "b6"
        Me.b6.Size = New System.Drawing.Size(24, 21)
        Me.b6.TabIndex = 12
        Me.b6.Text = "Y"
        Me.b6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'b7
        '
        Me.b7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.b7.Location = New System.Drawing.Point(704, 14)
        Me.b7.MaxLength = 1
        Me.b7.Name = "b7"
        Me.b7.Size = New System.Drawing.Size(24, 21)
        Me.b7.TabIndex = 13
        Me.b7.Text = "Y"
        Me.b7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'b5
        '
        Me.b5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.b5.Location = New System.Drawing.Point(660, 14)
        Me.b5.MaxLength = 1
        Me.b5.Name = "b5"
        Me.b5.Size = New System.Drawing.Size(24, 21)
        Me.b5.TabIndex = 11
        Me.b5.Text = "Y"
        Me.b5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'fname
        '
        Me.fname.Location = New System.Drawing.Point(156, 41)
        Me.fname.Name = "fname"
        Me.fname.Size = New System.Drawing.Size(293, 21)
        Me.fname.TabIndex = 6
        '
        'cname
        '
        Me.cname.Location = New System.Drawing.Point(156, 14)
        Me.cname.Name = "cname"
        Me.cname.Size = New System.Drawing.Size(293, 21)
        Me.cname.TabIndex = 5
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.ForeColor = System.Drawing.Color.Navy
        Me.Label47.Location = New System.Drawing.Point(477, 18)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(78, 13)
        Me.Label47.TabIndex = 43
        Me.Label47.Text = "Date of birth"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.ForeColor = System.Drawing.Color.Navy
        Me.Label55.Location = New System.Drawing.Point(28, 46)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(86, 13)
        Me.Label55.TabIndex = 35
        Me.Label55.Text = "Father's name"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.ForeColor = System.Drawing.Color.Navy
        Me.Label59.Location = New System.Drawing.Point(477, 45)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(48, 13)
        Me.Label59.TabIndex = 31
        Me.Label59.Text = "Gender"
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.ForeColor = System.Drawing.Color.Navy
        Me.Label69.Location = New System.Drawing.Point(28, 18)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(122, 13)
        Me.Label69.TabIndex = 21
        Me.Label69.Text = "Name of the student"
        '
        'scity
        '
        Me.scity.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.scity.Location = New System.Drawing.Point(407, 45)
        Me.scity.Name = "scity"
        Me.scity.Size = New System.Drawing.Size(146, 20)
        Me.scity.TabIndex = 131
        Me.scity.Text = "City"
        '
        'sphone
        '
        Me.sphone.Location = New System.Drawing.Point(795, 19)
        Me.sphone.Name = "sphone"
        Me.sphone.Size = New System.Drawing.Size(147, 20)
        Me.sphone.TabIndex = 138
        '
        'sadd
        '
        Me.sadd.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.sadd.Location = New System.Drawing.Point(169, 45)
        Me.sadd.Name = "sadd"
        Me.sadd.Size = New System.Drawing.Size(232, 20)
        Me.sadd.TabIndex = 130
        Me.sadd.Text = "Address"
        '
        'sname
        '
        Me.sname.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.sname.Location = New System.Drawing.Point(169, 19)
        Me.sname.Name = "sname"
        Me.sname.Size = New System.Drawing.Size(470, 20)
        Me.sname.TabIndex = 128
        Me.sname.Text = "Name"
        '
        'per
        '
        Me.per.Location = New System.Drawing.Point(620, 82)
        Me.per.Name = "per"
        Me.per.Size = New System.Drawing.Size(70, 20)
        Me.per.TabIndex = 145
        '
        'cboard
        '
        Me.cboard.DisplayMember = "board"
        Me.cboard.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboard.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboard.FormattingEnabled = True
        Me.cboard.Items.AddRange(New Object() {"CBSE", "ICSE", "State Board", "Other"})
        Me.cboard.Location = New System.Drawing.Point(763, 81)
        Me.cboard.Name = "cboard"
        Me.cboard.Size = New System.Drawing.Size(116, 21)
        Me.cboard.TabIndex = 146
        '
        'sp4
        '
        Me.sp4.Location = New System.Drawing.Point(622, 45)
        Me.sp4.MaxLength = 1
        Me.sp4.Name = "sp4"
        Me.sp4.Size = New System.Drawing.Size(24, 20)
        Me.sp4.TabIndex = 135
        '
        'sp3
        '
        Me.sp3.Location = New System.Drawing.Point(601, 45)
        Me.sp3.MaxLength = 1
        Me.sp3.Name = "sp3"
        Me.sp3.Size = New System.Drawing.Size(24, 20)
        Me.sp3.TabIndex = 134
        '
        'sp2
        '
        Me.sp2.Location = New System.Drawing.Point(581, 45)
        Me.sp2.MaxLength = 1
        Me.sp2.Name = "sp2"
        Me.sp2.Size = New System.Drawing.Size(24, 20)
        Me.sp2.TabIndex = 133
        '
        'sp1
        '
        Me.sp1.Location = New System.Drawing.Point(560, 45)
        Me.sp1.MaxLength = 1
        Me.sp1.Name = "sp1"
        Me.sp1.Size = New System.Drawing.Size(24, 20)
        Me.sp1.TabIndex = 132
        '
        'sp6
        '
        Me.sp6.Location = New System.Drawing.Point(666, 45)
        Me.sp6.MaxLength = 1
        Me.sp6.Name = "sp6"
        Me.sp6.Size = New System.Drawing.Size(24, 20)
        Me.sp6.TabIndex = 137
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.szonecode)
        Me.GroupBox10.Controls.Add(Me.Label57)
        Me.GroupBox10.Controls.Add(Me.sstate)
        Me.GroupBox10.Controls.Add(Me.Label56)
        Me.GroupBox10.Controls.Add(Me.Label54)
        Me.GroupBox10.Controls.Add(Me.Label53)
        Me.GroupBox10.Controls.Add(Me.Label49)
        Me.GroupBox10.Controls.Add(Me.Label48)
        Me.GroupBox10.Controls.Add(Me.Label44)
        Me.GroupBox10.Controls.Add(Me.tbio)
        Me.GroupBox10.Controls.Add(Me.tmat)
        Me.GroupBox10.Controls.Add(Me.tche)
        Me.GroupBox10.Controls.Add(Me.tphy)
        Me.GroupBox10.Controls.Add(Me.tprince)
        Me.GroupBox10.Controls.Add(Me.scity)
        Me.GroupBox10.Controls.Add(Me.sphone)
        Me.GroupBox10.Controls.Add(Me.sadd)
        Me.GroupBox10.Controls.Add(Me.sname)
        Me.GroupBox10.Controls.Add(Me.per)
        Me.GroupBox10.Controls.Add(Me.cboard)
        Me.GroupBox10.Controls.Add(Me.sp4)
        Me.GroupBox10.Controls.Add(Me.sp3)
        Me.GroupBox10.Controls.Add(Me.sp2)
        Me.GroupBox10.Controls.Add(Me.sp1)
        Me.GroupBox10.Controls.Add(Me.sp6)
        Me.GroupBox10.Controls.Add(Me.sp5)
        Me.GroupBox10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox10.ForeColor = System.Drawing.Color.Red
        Me.GroupBox10.Location = New System.Drawing.Point(24, 378)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(948, 148)
        Me.GroupBox10.TabIndex = 13
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "School Details"
        '
        'szonecode
        '
        Me.szonecode.Location = New System.Drawing.Point(646, 19)
        Me.szonecode.MaxLength = 1
        Me.szonecode.Name = "szonecode"
        Me.szonecode.Size = New System.Drawing.Size(44, 20)
        Me.szonecode.TabIndex = 129
        '
        'sstate
        '
        Me.sstate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.sstate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sstate.FormattingEnabled = True
        Me.sstate.Items.AddRange(New Object() {"Andaman and Nicobar Islands", "Andhra Pradesh", "Arunachal Pradesh", "Assam", "Bihar", "Chandigarh", "Chhattisgarh", "Dadra and Nagar Haveli", "Daman and Diu", "Delhi", "Goa", "Gujarat", "Haryana", "Himachal Pradesh", "Jammu and Kashmir", "Jharkhand", "Karnataka", "Kerala", "Lakshadweep", "Madhya Pradesh", "Maharashtra", "Manipur", "Meghalaya", "Mizoram", "Nagaland", "Orissa", "Puducherry", "Punjab", "Rajasthan", "Sikkim", "Tamil Nadu", "Tripura", "Uttarakhand", "Uttar Pradesh", "West Bengal"})
        Me.sstate.Location = New System.Drawing.Point(698, 45)
        Me.sstate.Name = "sstate"
        Me.sstate.Size = New System.Drawing.Size(244, 21)
        Me.sstate.TabIndex = 139
        '
        'sp5
        '
        Me.sp5.Location = New System.Drawing.Point(645, 45)
        Me.sp5.MaxLength = 1
        Me.sp5.Name = "sp5"
        Me.sp5.Size = New System.Drawing.Size(24, 20)
        Me.sp5.TabIndex = 136
        '
        'StatesBindingSource
        '
        Me.StatesBindingSource.DataMember = "States"
        Me.StatesBindingSource.DataSource = Me.SovereignDataSet2
        '
        'SovereignDataSet2
        '
        Me.SovereignDataSet2.DataSetName = "sovereignDataSet2"
        Me.SovereignDataSet2.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.Lavender
        Me.TabPage2.Controls.Add(Me.GroupBox10)
        Me.TabPage2.Controls.Add(Me.GroupBox9)
        Me.TabPage2.Controls.Add(Me.GroupBox8)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1008, 532)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Details about Parents&School"
        '
        'r19
        '
        Me.r19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.r19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r19.ForeColor = System.Drawing.Color.Navy
        Me.r19.Location = New System.Drawing.Point(311, 16)
        Me.r19.Name = "r19"
        Me.r19.Size = New System.Drawing.Size(17, 23)
        Me.r19.TabIndex = 19
        Me.r19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'r18
        '
        Me.r18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.r18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r18.ForeColor = System.Drawing.Color.Navy
        Me.r18.Location = New System.Drawing.Point(295, 16)
        Me.r18.Name = "r18"
        Me.r18.Size = New System.Drawing.Size(17, 23)
        Me.r18.TabIndex = 18
        Me.r18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'r17
        '
        Me.r17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.r17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r17.ForeColor = System.Drawing.Color.Navy
        Me.r17.Location = New System.Drawing.Point(279, 16)
        Me.r17.Name = "r17"
        Me.r17.Size = New System.Drawing.Size(17, 23)
        Me.r17.TabIndex = 17
        Me.r17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'r16
        '
        Me.r16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.r16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r16.ForeColor = System.Drawing.Color.Navy
        Me.r16.Location = New System.Drawing.Point(263, 16)
        Me.r16.Name = "r16"
        Me.r16.Size = New System.Drawing.Size(17, 23)
        Me.r16.TabIndex = 16
        Me.r16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'r14
        '
        Me.r14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.r14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r14.ForeColor = System.Drawing.Color.Navy
        Me.r14.Location = New System.Drawing.Point(227, 16)
        Me.r14.Name = "r14"
        Me.r14.Size = New System.Drawing.Size(17, 23)
        Me.r14.TabIndex = 14
        Me.r14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'r13
        '
        Me.r13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.r13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r13.ForeColor = System.Drawing.Color.Navy
        Me.r13.Location = New System.Drawing.Point(211, 16)
        Me.r13.Name = "r13"
        Me.r13.Size = New System.Drawing.Size(17, 23)
        Me.r13.TabIndex = 13
        Me.r13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'r15
        '
        Me.r15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.r15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r15.ForeColor = System.Drawing.Color.Navy
        Me.r15.Location = New System.Drawing.Point(243, 16)
        Me.r15.Name = "r15"
        Me.r15.Size = New System.Drawing.Size(17, 23)
        Me.r15.TabIndex = 15
        Me.r15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'r12
        '
        Me.r12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.r12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r12.ForeColor = System.Drawing.Color.Navy
        Me.r12.Location = New System.Drawing.Point(195, 16)
        Me.r12.Name = "r12"
        Me.r12.Size = New System.Drawing.Size(17, 23)
        Me.r12.TabIndex = 12
        Me.r12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'r11
        '
        Me.r11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.r11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r11.ForeColor = System.Drawing.Color.Navy
        Me.r11.Location = New System.Drawing.Point(179, 16)
        Me.r11.Name = "r11"
        Me.r11.Size = New System.Drawing.Size(17, 23)
        Me.r11.TabIndex = 11
        Me.r11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'peno
        '
        Me.peno.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.peno.Location = New System.Drawing.Point(124, 18)
        Me.peno.MaxLength = 13
        Me.peno.Name = "peno"
        Me.peno.Size = New System.Drawing.Size(115, 20)
        Me.peno.TabIndex = 2
        Me.peno.Text = "Enrollment #"
        '
        'r10
        '
        Me.r10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.r10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r10.ForeColor = System.Drawing.Color.Navy
        Me.r10.Location = New System.Drawing.Point(163, 16)
        Me.r10.Name = "r10"
        Me.r10.Size = New System.Drawing.Size(17, 23)
        Me.r10.TabIndex = 10
        Me.r10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pmob
        '
        Me.pmob.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.pmob.Location = New System.Drawing.Point(257, 18)
        Me.pmob.MaxLength = 0
        Me.pmob.Name = "pmob"
        Me.pmob.Size = New System.Drawing.Size(192, 20)
        Me.pmob.TabIndex = 3
        Me.pmob.Text = "regno/mobile/email"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.peno)
        Me.GroupBox1.Controls.Add(Me.pmob)
        Me.GroupBox1.Controls.Add(Me.prno)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.Red
        Me.GroupBox1.Location = New System.Drawing.Point(362, 5)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(455, 43)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Previous details of candidate"
        '
        'prno
        '
        Me.prno.Enabled = False
        Me.prno.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.prno.Location = New System.Drawing.Point(6, 18)
        Me.prno.MaxLength = 19
        Me.prno.Name = "prno"
        Me.prno.Size = New System.Drawing.Size(103, 20)
        Me.prno.TabIndex = 1
        Me.prno.Text = "SID #"
        '
        'r9
        '
        Me.r9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.r9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r9.ForeColor = System.Drawing.Color.Navy
        Me.r9.Location = New System.Drawing.Point(143, 16)
        Me.r9.Name = "r9"
        Me.r9.Size = New System.Drawing.Size(17, 23)
        Me.r9.TabIndex = 9
        Me.r9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Button1)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1016, 42)
        Me.Panel2.TabIndex = 0
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Lavender
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button1.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.Navy
        Me.Button1.Location = New System.Drawing.Point(945, 6)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(60, 30)
        Me.Button1.TabIndex = 106
        Me.Button1.Text = "Close"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Navy
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.GhostWhite
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(1016, 42)
        Me.Label1.TabIndex = 107
        Me.Label1.Text = "R E G I S T R A T I O N  -  Test Centre"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tform
        '
        Me.tform.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.tform.Location = New System.Drawing.Point(6, 18)
        Me.tform.MaxLength = 13
        Me.tform.Name = "tform"
        Me.tform.Size = New System.Drawing.Size(164, 20)
        Me.tform.TabIndex = 4
        Me.tform.Text = "Form #"
        '
        'r8
        '
        Me.r8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.r8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r8.ForeColor = System.Drawing.Color.Navy
        Me.r8.Location = New System.Drawing.Point(127, 16)
        Me.r8.Name = "r8"
        Me.r8.Size = New System.Drawing.Size(17, 23)
        Me.r8.TabIndex = 7
        Me.r8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        'SovereignDataSet13
        '
        Me.SovereignDataSet13.DataSetName = "sovereignDataSet13"
        Me.SovereignDataSet13.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'TestPlansBindingSource
        '
        Me.TestPlansBindingSource.DataMember = "TestPlans"
        Me.TestPlansBindingSource.DataSource = Me.SovereignDataSet13
        '
        'TestPlansTableAdapter
        '
        Me.TestPlansTableAdapter.ClearBeforeFill = True
        '
        'StudycentresQTableAdapter
        '
        Me.StudycentresQTableAdapter.ClearBeforeFill = True
        '
        'TestcentresQTableAdapter
        '
        Me.TestcentresQTableAdapter.ClearBeforeFill = True
        '
        'ProgramsQBindingSource
        '
        Me.ProgramsQBindingSource.DataMember = "programsQ"
        Me.ProgramsQBindingSource.DataSource = Me.SovereignDataSet7
        '
        'SovereignDataSet7
        '
        Me.SovereignDataSet7.DataSetName = "sovereignDataSet7"
        Me.SovereignDataSet7.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'SovereignDataSet8
        '
        Me.SovereignDataSet8.DataSetName = "sovereignDataSet8"
        Me.SovereignDataSet8.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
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
        'RegAddressesQBindingSource
        '
        Me.RegAddressesQBindingSource.DataMember = "RegAddressesQ"
        Me.RegAddressesQBindingSource.DataSource = Me.SovereignDataSet8
        '
        'RegAddressesQTableAdapter
        '
        Me.RegAddressesQTableAdapter.ClearBeforeFill = True
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.tform)
        Me.GroupBox12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox12.ForeColor = System.Drawing.Color.Red
        Me.GroupBox12.Location = New System.Drawing.Point(837, 5)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(176, 43)
        Me.GroupBox12.TabIndex = 3
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "Form Number"
        '
        'ProgramsQTableAdapter
        '
        Me.ProgramsQTableAdapter.ClearBeforeFill = True
        '
        'r1
        '
        Me.r1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.r1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r1.ForeColor = System.Drawing.Color.Navy
        Me.r1.Location = New System.Drawing.Point(7, 16)
        Me.r1.Name = "r1"
        Me.r1.Size = New System.Drawing.Size(17, 23)
        Me.r1.TabIndex = 0
        Me.r1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        Me.regnobox.ForeColor = System.Drawing.Color.Red
        Me.regnobox.Location = New System.Drawing.Point(5, 5)
        Me.regnobox.Name = "regnobox"
        Me.regnobox.Size = New System.Drawing.Size(339, 43)
        Me.regnobox.TabIndex = 5
        Me.regnobox.TabStop = False
        Me.regnobox.Text = "Registration Number"
        '
        'r7
        '
        Me.r7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.r7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r7.ForeColor = System.Drawing.Color.Navy
        Me.r7.Location = New System.Drawing.Point(111, 16)
        Me.r7.Name = "r7"
        Me.r7.Size = New System.Drawing.Size(17, 23)
        Me.r7.TabIndex = 6
        Me.r7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'r6
        '
        Me.r6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.r6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r6.ForeColor = System.Drawing.Color.Navy
        Me.r6.Location = New System.Drawing.Point(91, 16)
        Me.r6.Name = "r6"
        Me.r6.Size = New System.Drawing.Size(17, 23)
        Me.r6.TabIndex = 5
        Me.r6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'r5
        '
        Me.r5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.r5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r5.ForeColor = System.Drawing.Color.Navy
        Me.r5.Location = New System.Drawing.Point(75, 16)
        Me.r5.Name = "r5"
        Me.r5.Size = New System.Drawing.Size(17, 23)
        Me.r5.TabIndex = 4
        Me.r5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'r4
        '
        Me.r4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.r4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r4.ForeColor = System.Drawing.Color.Navy
        Me.r4.Location = New System.Drawing.Point(55, 16)
        Me.r4.Name = "r4"
        Me.r4.Size = New System.Drawing.Size(17, 23)
        Me.r4.TabIndex = 3
        Me.r4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'r3
        '
        Me.r3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.r3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r3.ForeColor = System.Drawing.Color.Navy
        Me.r3.Location = New System.Drawing.Point(39, 16)
        Me.r3.Name = "r3"
        Me.r3.Size = New System.Drawing.Size(17, 23)
        Me.r3.TabIndex = 2
        Me.r3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'r2
        '
        Me.r2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.r2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r2.ForeColor = System.Drawing.Color.Navy
        Me.r2.Location = New System.Drawing.Point(23, 16)
        Me.r2.Name = "r2"
        Me.r2.Size = New System.Drawing.Size(17, 23)
        Me.r2.TabIndex = 1
        Me.r2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Transparent
        Me.Panel3.Controls.Add(Me.regnobox)
        Me.Panel3.Controls.Add(Me.GroupBox12)
        Me.Panel3.Controls.Add(Me.GroupBox1)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 42)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1016, 55)
        Me.Panel3.TabIndex = 1
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.Navy
        Me.Label29.Location = New System.Drawing.Point(477, 47)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(111, 13)
        Me.Label29.TabIndex = 39
        Me.Label29.Text = "Study centre code"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.Navy
        Me.Label37.Location = New System.Drawing.Point(477, 74)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(104, 13)
        Me.Label37.TabIndex = 43
        Me.Label37.Text = "Test centre code"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.Navy
        Me.Label33.Location = New System.Drawing.Point(28, 75)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(81, 13)
        Me.Label33.TabIndex = 47
        Me.Label33.Text = "Eligible class"
        '
        'state
        '
        Me.state.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.state.FormattingEnabled = True
        Me.state.Items.AddRange(New Object() {"Andaman and Nicobar Islands", "Andhra Pradesh", "Arunachal Pradesh", "Assam", "Bihar", "Chandigarh", "Chhattisgarh", "Dadra and Nagar Haveli", "Daman and Diu", "Delhi", "Goa", "Gujarat", "Haryana", "Himachal Pradesh", "Jammu and Kashmir", "Jharkhand", "Karnataka", "Kerala", "Lakshadweep", "Madhya Pradesh", "Maharashtra", "Manipur", "Meghalaya", "Mizoram", "Nagaland", "Orissa", "Puducherry", "Punjab", "Rajasthan", "Sikkim", "Tamil Nadu", "Tripura", "Uttarakhand", "Uttar Pradesh", "West Bengal"})
        Me.state.Location = New System.Drawing.Point(331, 64)
        Me.state.Name = "state"
        Me.state.Size = New System.Drawing.Size(145, 21)
        Me.state.TabIndex = 60
        '
        'lcity
        '
        Me.lcity.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.lcity.Location = New System.Drawing.Point(842, 40)
        Me.lcity.Name = "lcity"
        Me.lcity.Size = New System.Drawing.Size(140, 20)
        Me.lcity.TabIndex = 74
        Me.lcity.Text = "City"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(794, 70)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(37, 13)
        Me.Label3.TabIndex = 136
        Me.Label3.Text = "State"
        '
        'add2
        '
        Me.add2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.add2.Location = New System.Drawing.Point(482, 39)
        Me.add2.Name = "add2"
        Me.add2.Size = New System.Drawing.Size(288, 21)
        Me.add2.TabIndex = 52
        Me.add2.Text = "Line 2"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.Location = New System.Drawing.Point(292, 68)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(37, 13)
        Me.Label23.TabIndex = 88
        Me.Label23.Text = "State"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Navy
        Me.Label20.Location = New System.Drawing.Point(28, 67)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(53, 13)
        Me.Label20.TabIndex = 86
        Me.Label20.Text = "Pincode"
        '
        'lstate
        '
        Me.lstate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstate.FormattingEnabled = True
        Me.lstate.Items.AddRange(New Object() {"Andaman and Nicobar Islands", "Andhra Pradesh", "Arunachal Pradesh", "Assam", "Bihar", "Chandigarh", "Chhattisgarh", "Dadra and Nagar Haveli", "Daman and Diu", "Delhi", "Goa", "Gujarat", "Haryana", "Himachal Pradesh", "Jammu and Kashmir", "Jharkhand", "Karnataka", "Kerala", "Lakshadweep", "Madhya Pradesh", "Maharashtra", "Manipur", "Meghalaya", "Mizoram", "Nagaland", "Orissa", "Puducherry", "Punjab", "Rajasthan", "Sikkim", "Tamil Nadu", "Tripura", "Uttarakhand", "Uttar Pradesh", "West Bengal"})
        Me.lstate.Location = New System.Drawing.Point(837, 66)
        Me.lstate.Name = "lstate"
        Me.lstate.Size = New System.Drawing.Size(145, 21)
        Me.lstate.TabIndex = 80
        '
        'ap4
        '
        Me.ap4.Location = New System.Drawing.Point(218, 63)
        Me.ap4.MaxLength = 1
        Me.ap4.Name = "ap4"
        Me.ap4.Size = New System.Drawing.Size(24, 21)
        Me.ap4.TabIndex = 57
        Me.ap4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ap3
        '
        Me.ap3.Location = New System.Drawing.Point(197, 63)
        Me.ap3.MaxLength = 1
        Me.ap3.Name = "ap3"
        Me.ap3.Size = New System.Drawing.Size(24, 21)
        Me.ap3.TabIndex = 56
        Me.ap3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ap2
        '
        Me.ap2.Location = New System.Drawing.Point(177, 63)
        Me.ap2.MaxLength = 1
        Me.ap2.Name = "ap2"
        Me.ap2.Size = New System.Drawing.Size(24, 21)
        Me.ap2.TabIndex = 55
        Me.ap2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(548, 69)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(53, 13)
        Me.Label4.TabIndex = 135
        Me.Label4.Text = "Pincode"
        '
        'lp4
        '
        Me.lp4.Location = New System.Drawing.Point(669, 66)
        Me.lp4.MaxLength = 1
        Me.lp4.Name = "lp4"
        Me.lp4.Size = New System.Drawing.Size(24, 20)
        Me.lp4.TabIndex = 78
        Me.lp4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ap1
        '
        Me.ap1.Location = New System.Drawing.Point(156, 63)
        Me.ap1.MaxLength = 1
        Me.ap1.Name = "ap1"
        Me.ap1.Size = New System.Drawing.Size(24, 21)
        Me.ap1.TabIndex = 54
        Me.ap1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lp3
        '
        Me.lp3.Location = New System.Drawing.Point(648, 66)
        Me.lp3.MaxLength = 1
        Me.lp3.Name = "lp3"
        Me.lp3.Size = New System.Drawing.Size(24, 20)
        Me.lp3.TabIndex = 77
        Me.lp3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ap6
        '
        Me.ap6.Location = New System.Drawing.Point(262, 63)
        Me.ap6.MaxLength = 1
        Me.ap6.Name = "ap6"
        Me.ap6.Size = New System.Drawing.Size(24, 21)
        Me.ap6.TabIndex = 59
        Me.ap6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'la2
        '
        Me.la2.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.la2.Location = New System.Drawing.Point(607, 40)
        Me.la2.Name = "la2"
        Me.la2.Size = New System.Drawing.Size(229, 20)
        Me.la2.TabIndex = 73
        Me.la2.Text = "Line 2"
        '
        'lp2
        '
        Me.lp2.Location = New System.Drawing.Point(628, 66)
        Me.lp2.MaxLength = 1
        Me.lp2.Name = "lp2"
        Me.lp2.Size = New System.Drawing.Size(24, 20)
        Me.lp2.TabIndex = 76
        Me.lp2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lp1
        '
        Me.lp1.Location = New System.Drawing.Point(607, 66)
        Me.lp1.MaxLength = 1
        Me.lp1.Name = "lp1"
        Me.lp1.Size = New System.Drawing.Size(24, 20)
        Me.lp1.TabIndex = 75
        Me.lp1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lp6
        '
        Me.lp6.Location = New System.Drawing.Point(713, 66)
        Me.lp6.MaxLength = 1
        Me.lp6.Name = "lp6"
        Me.lp6.Size = New System.Drawing.Size(24, 20)
        Me.lp6.TabIndex = 80
        Me.lp6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'la1
        '
        Me.la1.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.la1.Location = New System.Drawing.Point(607, 14)
        Me.la1.Name = "la1"
        Me.la1.Size = New System.Drawing.Size(375, 20)
        Me.la1.TabIndex = 72
        Me.la1.Text = "Line 1"
        '
        'ap5
        '
        Me.ap5.Location = New System.Drawing.Point(241, 63)
        Me.ap5.MaxLength = 1
        Me.ap5.Name = "ap5"
        Me.ap5.Size = New System.Drawing.Size(24, 21)
        Me.ap5.TabIndex = 58
        Me.ap5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lp5
        '
        Me.lp5.Location = New System.Drawing.Point(692, 66)
        Me.lp5.MaxLength = 1
        Me.lp5.Name = "lp5"
        Me.lp5.Size = New System.Drawing.Size(24, 20)
        Me.lp5.TabIndex = 79
        Me.lp5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'mob5
        '
        Me.mob5.Location = New System.Drawing.Point(243, 14)
        Me.mob5.MaxLength = 1
        Me.mob5.Name = "mob5"
        Me.mob5.Size = New System.Drawing.Size(24, 21)
        Me.mob5.TabIndex = 44
        Me.mob5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'mob4
        '
        Me.mob4.Location = New System.Drawing.Point(222, 14)
        Me.mob4.MaxLength = 1
        Me.mob4.Name = "mob4"
        Me.mob4.Size = New System.Drawing.Size(24, 21)
        Me.mob4.TabIndex = 43
        Me.mob4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'mob2
        '
        Me.mob2.Location = New System.Drawing.Point(177, 14)
        Me.mob2.MaxLength = 1
        Me.mob2.Name = "mob2"
        Me.mob2.Size = New System.Drawing.Size(24, 21)
        Me.mob2.TabIndex = 41
        Me.mob2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'mob3
        '
        Me.mob3.Location = New System.Drawing.Point(200, 14)
        Me.mob3.MaxLength = 1
        Me.mob3.Name = "mob3"
        Me.mob3.Size = New System.Drawing.Size(24, 21)
        Me.mob3.TabIndex = 42
        Me.mob3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(515, 17)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(86, 13)
        Me.Label5.TabIndex = 134
        Me.Label5.Text = "Local address"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Navy
        Me.Label15.Location = New System.Drawing.Point(28, 19)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(93, 13)
        Me.Label15.TabIndex = 21
        Me.Label15.Text = "Mobile number "
        '
        'pcity
        '
        Me.pcity.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.pcity.Location = New System.Drawing.Point(361, 38)
        Me.pcity.Name = "pcity"
        Me.pcity.Size = New System.Drawing.Size(115, 20)
        Me.pcity.TabIndex = 64
        Me.pcity.Text = "City"
        '
        'pstate
        '
        Me.pstate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pstate.FormattingEnabled = True
        Me.pstate.Items.AddRange(New Object() {"Andaman and Nicobar Islands", "Andhra Pradesh", "Arunachal Pradesh", "Assam", "Bihar", "Chandigarh", "Chhattisgarh", "Dadra and Nagar Haveli", "Daman and Diu", "Delhi", "Goa", "Gujarat", "Haryana", "Himachal Pradesh", "Jammu and Kashmir", "Jharkhand", "Karnataka", "Kerala", "Lakshadweep", "Madhya Pradesh", "Maharashtra", "Manipur", "Meghalaya", "Mizoram", "Nagaland", "Orissa", "Puducherry", "Punjab", "Rajasthan", "Sikkim", "Tamil Nadu", "Tripura", "Uttarakhand", "Uttar Pradesh", "West Bengal"})
        Me.pstate.Location = New System.Drawing.Point(331, 64)
        Me.pstate.Name = "pstate"
        Me.pstate.Size = New System.Drawing.Size(145, 21)
        Me.pstate.TabIndex = 71
        '
        'add1
        '
        Me.add1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.add1.Location = New System.Drawing.Point(156, 39)
        Me.add1.Name = "add1"
        Me.add1.Size = New System.Drawing.Size(320, 21)
        Me.add1.TabIndex = 51
        Me.add1.Text = "Line 1"
        '
        'mob1
        '
        Me.mob1.Location = New System.Drawing.Point(156, 14)
        Me.mob1.MaxLength = 1
        Me.mob1.Name = "mob1"
        Me.mob1.Size = New System.Drawing.Size(24, 21)
        Me.mob1.TabIndex = 40
        Me.mob1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'pa2
        '
        Me.pa2.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.pa2.Location = New System.Drawing.Point(156, 38)
        Me.pa2.Name = "pa2"
        Me.pa2.Size = New System.Drawing.Size(199, 20)
        Me.pa2.TabIndex = 63
        Me.pa2.Text = "Line 2"
        '
        'mob7
        '
        Me.mob7.Location = New System.Drawing.Point(287, 14)
        Me.mob7.MaxLength = 1
        Me.mob7.Name = "mob7"
        Me.mob7.Size = New System.Drawing.Size(24, 21)
        Me.mob7.TabIndex = 46
        Me.mob7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'mob6
        '
        Me.mob6.Location = New System.Drawing.Point(264, 14)
        Me.mob6.MaxLength = 1
        Me.mob6.Name = "mob6"
        Me.mob6.Size = New System.Drawing.Size(24, 21)
        Me.mob6.TabIndex = 45
        Me.mob6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ccity
        '
        Me.ccity.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ccity.Location = New System.Drawing.Point(776, 39)
        Me.ccity.Name = "ccity"
        Me.ccity.Size = New System.Drawing.Size(152, 21)
        Me.ccity.TabIndex = 53
        Me.ccity.Text = "City"
        '
        'email
        '
        Me.email.ForeColor = System.Drawing.SystemColors.ControlText
        Me.email.Location = New System.Drawing.Point(563, 14)
        Me.email.Name = "email"
        Me.email.Size = New System.Drawing.Size(365, 21)
        Me.email.TabIndex = 50
        Me.email.Text = "email ID"
        '
        'pp3
        '
        Me.pp3.Location = New System.Drawing.Point(197, 64)
        Me.pp3.MaxLength = 1
        Me.pp3.Name = "pp3"
        Me.pp3.Size = New System.Drawing.Size(24, 20)
        Me.pp3.TabIndex = 67
        Me.pp3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'mob10
        '
        Me.mob10.Location = New System.Drawing.Point(349, 14)
        Me.mob10.MaxLength = 1
        Me.mob10.Name = "mob10"
        Me.mob10.Size = New System.Drawing.Size(24, 21)
        Me.mob10.TabIndex = 49
        Me.mob10.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'mob9
        '
        Me.mob9.Location = New System.Drawing.Point(328, 14)
        Me.mob9.MaxLength = 1
        Me.mob9.Name = "mob9"
        Me.mob9.Size = New System.Drawing.Size(24, 21)
        Me.mob9.TabIndex = 48
        Me.mob9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.Navy
        Me.Label35.Location = New System.Drawing.Point(291, 68)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(37, 13)
        Me.Label35.TabIndex = 123
        Me.Label35.Text = "State"
        '
        'mob8
        '
        Me.mob8.Location = New System.Drawing.Point(309, 14)
        Me.mob8.MaxLength = 1
        Me.mob8.Name = "mob8"
        Me.mob8.Size = New System.Drawing.Size(24, 21)
        Me.mob8.TabIndex = 47
        Me.mob8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.Color.Navy
        Me.Label39.Location = New System.Drawing.Point(86, 68)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(53, 13)
        Me.Label39.TabIndex = 122
        Me.Label39.Text = "Pincode"
        '
        'pp4
        '
        Me.pp4.Location = New System.Drawing.Point(218, 64)
        Me.pp4.MaxLength = 1
        Me.pp4.Name = "pp4"
        Me.pp4.Size = New System.Drawing.Size(24, 20)
        Me.pp4.TabIndex = 68
        Me.pp4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Navy
        Me.Label12.Location = New System.Drawing.Point(477, 19)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(54, 13)
        Me.Label12.TabIndex = 90
        Me.Label12.Text = "Email ID"
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.Lavender
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ForeColor = System.Drawing.Color.DarkBlue
        Me.Button3.Location = New System.Drawing.Point(409, 564)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(100, 25)
        Me.Button3.TabIndex = 101
        Me.Button3.Text = "REFRESH"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(28, 38)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(105, 28)
        Me.Label2.TabIndex = 97
        Me.Label2.Text = "Correspondence address"
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.Lavender
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.DarkBlue
        Me.Button2.Location = New System.Drawing.Point(303, 564)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(100, 25)
        Me.Button2.TabIndex = 100
        Me.Button2.Text = "Print"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Button11
        '
        Me.Button11.BackColor = System.Drawing.Color.Lavender
        Me.Button11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button11.ForeColor = System.Drawing.Color.DarkBlue
        Me.Button11.Location = New System.Drawing.Point(197, 564)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(100, 25)
        Me.Button11.TabIndex = 99
        Me.Button11.Text = "Save"
        Me.Button11.UseVisualStyleBackColor = False
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.Transparent
        Me.Panel4.Controls.Add(Me.txtbdate)
        Me.Panel4.Controls.Add(Me.txttrno)
        Me.Panel4.Controls.Add(Me.prebno)
        Me.Panel4.Controls.Add(Me.reghis)
        Me.Panel4.Controls.Add(Me.Button3)
        Me.Panel4.Controls.Add(Me.Button2)
        Me.Panel4.Controls.Add(Me.Button11)
        Me.Panel4.Controls.Add(Me.TabControl1)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 97)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1016, 649)
        Me.Panel4.TabIndex = 8
        '
        'txtbdate
        '
        Me.txtbdate.Location = New System.Drawing.Point(975, 568)
        Me.txtbdate.Name = "txtbdate"
        Me.txtbdate.Size = New System.Drawing.Size(24, 20)
        Me.txtbdate.TabIndex = 109
        Me.txtbdate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtbdate.Visible = False
        '
        'txttrno
        '
        Me.txttrno.Location = New System.Drawing.Point(945, 568)
        Me.txttrno.Name = "txttrno"
        Me.txttrno.Size = New System.Drawing.Size(24, 20)
        Me.txttrno.TabIndex = 108
        Me.txttrno.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txttrno.Visible = False
        '
        'prebno
        '
        Me.prebno.Location = New System.Drawing.Point(915, 568)
        Me.prebno.Name = "prebno"
        Me.prebno.Size = New System.Drawing.Size(24, 20)
        Me.prebno.TabIndex = 107
        Me.prebno.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.prebno.Visible = False
        '
        'reghis
        '
        Me.reghis.Location = New System.Drawing.Point(885, 568)
        Me.reghis.Name = "reghis"
        Me.reghis.Size = New System.Drawing.Size(24, 20)
        Me.reghis.TabIndex = 106
        Me.reghis.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.reghis.Visible = False
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1016, 558)
        Me.TabControl1.TabIndex = 11
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.Lavender
        Me.TabPage1.Controls.Add(Me.Panel5)
        Me.TabPage1.Controls.Add(Me.Panel6)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1008, 532)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Main Information"
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.GroupBox7)
        Me.Panel5.Controls.Add(Me.GroupBox6)
        Me.Panel5.Controls.Add(Me.GroupBox5)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(3, 189)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(1002, 325)
        Me.Panel5.TabIndex = 11
        '
        'GroupBox7
        '
        Me.GroupBox7.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox7.Controls.Add(Me.lcity)
        Me.GroupBox7.Controls.Add(Me.lstate)
        Me.GroupBox7.Controls.Add(Me.la2)
        Me.GroupBox7.Controls.Add(Me.Label3)
        Me.GroupBox7.Controls.Add(Me.Label4)
        Me.GroupBox7.Controls.Add(Me.lp4)
        Me.GroupBox7.Controls.Add(Me.lp3)
        Me.GroupBox7.Controls.Add(Me.lp2)
        Me.GroupBox7.Controls.Add(Me.lp1)
        Me.GroupBox7.Controls.Add(Me.lp6)
        Me.GroupBox7.Controls.Add(Me.lp5)
        Me.GroupBox7.Controls.Add(Me.la1)
        Me.GroupBox7.Controls.Add(Me.Label5)
        Me.GroupBox7.Controls.Add(Me.pcity)
        Me.GroupBox7.Controls.Add(Me.pstate)
        Me.GroupBox7.Controls.Add(Me.pa2)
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
        Me.GroupBox7.Location = New System.Drawing.Point(3, 106)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(988, 104)
        Me.GroupBox7.TabIndex = 9
        Me.GroupBox7.TabStop = False
        '
        'pp2
        '
        Me.pp2.Location = New System.Drawing.Point(177, 64)
        Me.pp2.MaxLength = 1
        Me.pp2.Name = "pp2"
        Me.pp2.Size = New System.Drawing.Size(24, 20)
        Me.pp2.TabIndex = 66
        Me.pp2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'pp1
        '
        Me.pp1.Location = New System.Drawing.Point(156, 64)
        Me.pp1.MaxLength = 1
        Me.pp1.Name = "pp1"
        Me.pp1.Size = New System.Drawing.Size(24, 20)
        Me.pp1.TabIndex = 65
        Me.pp1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'pp6
        '
        Me.pp6.Location = New System.Drawing.Point(262, 64)
        Me.pp6.MaxLength = 1
        Me.pp6.Name = "pp6"
        Me.pp6.Size = New System.Drawing.Size(24, 20)
        Me.pp6.TabIndex = 70
        Me.pp6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'pp5
        '
        Me.pp5.Location = New System.Drawing.Point(241, 64)
        Me.pp5.MaxLength = 1
        Me.pp5.Name = "pp5"
        Me.pp5.Size = New System.Drawing.Size(24, 20)
        Me.pp5.TabIndex = 69
        Me.pp5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'pa1
        '
        Me.pa1.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.pa1.Location = New System.Drawing.Point(156, 12)
        Me.pa1.Name = "pa1"
        Me.pa1.Size = New System.Drawing.Size(320, 20)
        Me.pa1.TabIndex = 62
        Me.pa1.Text = "Line 1"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.Navy
        Me.Label40.Location = New System.Drawing.Point(27, 17)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(115, 13)
        Me.Label40.TabIndex = 114
        Me.Label40.Text = "Permanent address"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Label6)
        Me.GroupBox6.Controls.Add(Me.cphone)
        Me.GroupBox6.Controls.Add(Me.Label2)
        Me.GroupBox6.Controls.Add(Me.Label12)
        Me.GroupBox6.Controls.Add(Me.ccity)
        Me.GroupBox6.Controls.Add(Me.state)
        Me.GroupBox6.Controls.Add(Me.add2)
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
        Me.GroupBox6.Controls.Add(Me.Label15)
        Me.GroupBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.ForeColor = System.Drawing.Color.Red
        Me.GroupBox6.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(988, 97)
        Me.GroupBox6.TabIndex = 8
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Communication details"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(595, 69)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(120, 13)
        Me.Label6.TabIndex = 97
        Me.Label6.Text = "Telephone Number"
        '
        'cphone
        '
        Me.cphone.Location = New System.Drawing.Point(721, 64)
        Me.cphone.MaxLength = 200
        Me.cphone.Name = "cphone"
        Me.cphone.Size = New System.Drawing.Size(207, 21)
        Me.cphone.TabIndex = 61
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label52)
        Me.GroupBox5.Controls.Add(Me.Label28)
        Me.GroupBox5.Controls.Add(Me.ttoday)
        Me.GroupBox5.Controls.Add(Me.cbank)
        Me.GroupBox5.Controls.Add(Me.Label51)
        Me.GroupBox5.Controls.Add(Me.trby)
        Me.GroupBox5.Controls.Add(Me.Button9)
        Me.GroupBox5.Controls.Add(Me.cmode)
        Me.GroupBox5.Controls.Add(Me.i4)
        Me.GroupBox5.Controls.Add(Me.i3)
        Me.GroupBox5.Controls.Add(Me.i2)
        Me.GroupBox5.Controls.Add(Me.i1)
        Me.GroupBox5.Controls.Add(Me.i8)
        Me.GroupBox5.Controls.Add(Me.i6)
        Me.GroupBox5.Controls.Add(Me.i7)
        Me.GroupBox5.Controls.Add(Me.i5)
        Me.GroupBox5.Controls.Add(Me.Label50)
        Me.GroupBox5.Controls.Add(Me.n6)
        Me.GroupBox5.Controls.Add(Me.famount)
        Me.GroupBox5.Controls.Add(Me.n5)
        Me.GroupBox5.Controls.Add(Me.n4)
        Me.GroupBox5.Controls.Add(Me.n2)
        Me.GroupBox5.Controls.Add(Me.n3)
        Me.GroupBox5.Controls.Add(Me.n1)
        Me.GroupBox5.Controls.Add(Me.Label36)
        Me.GroupBox5.Controls.Add(Me.Label46)
        Me.GroupBox5.Controls.Add(Me.Label45)
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.ForeColor = System.Drawing.Color.Red
        Me.GroupBox5.Location = New System.Drawing.Point(3, 216)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(988, 106)
        Me.GroupBox5.TabIndex = 10
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Payment details"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.ForeColor = System.Drawing.Color.Navy
        Me.Label52.Location = New System.Drawing.Point(742, 60)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(121, 13)
        Me.Label52.TabIndex = 12
        Me.Label52.Text = "Date of Registration"
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Navy
        Me.Label28.Location = New System.Drawing.Point(28, 80)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(73, 13)
        Me.Label28.TabIndex = 86
        Me.Label28.Text = "Bank Name"
        '
        'ttoday
        '
        Me.ttoday.Enabled = False
        Me.ttoday.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.ttoday.Location = New System.Drawing.Point(741, 75)
        Me.ttoday.MaxLength = 19
        Me.ttoday.Name = "ttoday"
        Me.ttoday.ReadOnly = True
        Me.ttoday.Size = New System.Drawing.Size(165, 21)
        Me.ttoday.TabIndex = 11
        '
        'cbank
        '
        Me.cbank.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbank.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbank.FormattingEnabled = True
        Me.cbank.Location = New System.Drawing.Point(156, 75)
        Me.cbank.Name = "cbank"
        Me.cbank.Size = New System.Drawing.Size(325, 21)
        Me.cbank.TabIndex = 98
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.ForeColor = System.Drawing.Color.Navy
        Me.Label51.Location = New System.Drawing.Point(742, 17)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(129, 13)
        Me.Label51.TabIndex = 10
        Me.Label51.Text = "Employee Registering"
        '
        'trby
        '
        Me.trby.Enabled = False
        Me.trby.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.trby.Location = New System.Drawing.Point(741, 33)
        Me.trby.MaxLength = 19
        Me.trby.Name = "trby"
        Me.trby.ReadOnly = True
        Me.trby.Size = New System.Drawing.Size(165, 21)
        Me.trby.TabIndex = 9
        '
        'Button9
        '
        Me.Button9.Image = My.Resources.Resources.cal
        Me.Button9.Location = New System.Drawing.Point(348, 46)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(30, 25)
        Me.Button9.TabIndex = 97
        Me.Button9.UseVisualStyleBackColor = True
        '
        'cmode
        '
        Me.cmode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmode.FormattingEnabled = True
        Me.cmode.Items.AddRange(New Object() {"CASH", "DD", "CDC"})
        Me.cmode.Location = New System.Drawing.Point(243, 21)
        Me.cmode.Name = "cmode"
        Me.cmode.Size = New System.Drawing.Size(63, 21)
        Me.cmode.TabIndex = 82
        '
        'i4
        '
        Me.i4.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.i4.Location = New System.Drawing.Point(226, 48)
        Me.i4.MaxLength = 1
        Me.i4.Name = "i4"
        Me.i4.Size = New System.Drawing.Size(24, 21)
        Me.i4.TabIndex = 92
        Me.i4.Text = "M"
        Me.i4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'i3
        '
        Me.i3.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.i3.Location = New System.Drawing.Point(205, 48)
        Me.i3.MaxLength = 1
        Me.i3.Name = "i3"
        Me.i3.Size = New System.Drawing.Size(24, 21)
        Me.i3.TabIndex = 91
        Me.i3.Text = "M"
        Me.i3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'i2
        '
        Me.i2.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.i2.Location = New System.Drawing.Point(177, 48)
        Me.i2.MaxLength = 1
        Me.i2.Name = "i2"
        Me.i2.Size = New System.Drawing.Size(24, 21)
        Me.i2.TabIndex = 90
        Me.i2.Text = "D"
        Me.i2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'i1
        '
        Me.i1.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.i1.Location = New System.Drawing.Point(156, 48)
        Me.i1.MaxLength = 1
        Me.i1.Name = "i1"
        Me.i1.Size = New System.Drawing.Size(24, 21)
        Me.i1.TabIndex = 89
        Me.i1.Text = "D"
        Me.i1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'i8
        '
        Me.i8.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.i8.Location = New System.Drawing.Point(318, 48)
        Me.i8.MaxLength = 1
        Me.i8.Name = "i8"
        Me.i8.Size = New System.Drawing.Size(24, 21)
        Me.i8.TabIndex = 96
        Me.i8.Text = "Y"
        Me.i8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'i6
        '
        Me.i6.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.i6.Location = New System.Drawing.Point(276, 48)
        Me.i6.MaxLength = 1
        Me.i6.Name = "i6"
        Me.i6.Size = New System.Drawing.Size(24, 21)
        Me.i6.TabIndex = 94
        Me.i6.Text = "Y"
        Me.i6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'i7
        '
        Me.i7.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.i7.Location = New System.Drawing.Point(296, 48)
        Me.i7.MaxLength = 1
        Me.i7.Name = "i7"
        Me.i7.Size = New System.Drawing.Size(24, 21)
        Me.i7.TabIndex = 95
        Me.i7.Text = "Y"
        Me.i7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'i5
        '
        Me.i5.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.i5.Location = New System.Drawing.Point(255, 48)
        Me.i5.MaxLength = 1
        Me.i5.Name = "i5"
        Me.i5.Size = New System.Drawing.Size(24, 21)
        Me.i5.TabIndex = 93
        Me.i5.Text = "Y"
        Me.i5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.ForeColor = System.Drawing.Color.Navy
        Me.Label50.Location = New System.Drawing.Point(26, 53)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(97, 13)
        Me.Label50.TabIndex = 96
        Me.Label50.Text = "Instrument Date"
        '
        'n6
        '
        Me.n6.Location = New System.Drawing.Point(469, 20)
        Me.n6.MaxLength = 1
        Me.n6.Name = "n6"
        Me.n6.Size = New System.Drawing.Size(24, 21)
        Me.n6.TabIndex = 88
        Me.n6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'famount
        '
        Me.famount.Location = New System.Drawing.Point(156, 21)
        Me.famount.Name = "famount"
        Me.famount.Size = New System.Drawing.Size(48, 21)
        Me.famount.TabIndex = 81
        '
        'n5
        '
        Me.n5.Location = New System.Drawing.Point(448, 20)
        Me.n5.MaxLength = 1
        Me.n5.Name = "n5"
        Me.n5.Size = New System.Drawing.Size(24, 21)
        Me.n5.TabIndex = 87
        Me.n5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'n4
        '
        Me.n4.Location = New System.Drawing.Point(427, 20)
        Me.n4.MaxLength = 1
        Me.n4.Name = "n4"
        Me.n4.Size = New System.Drawing.Size(24, 21)
        Me.n4.TabIndex = 86
        Me.n4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'n2
        '
        Me.n2.Location = New System.Drawing.Point(382, 20)
        Me.n2.MaxLength = 1
        Me.n2.Name = "n2"
        Me.n2.Size = New System.Drawing.Size(24, 21)
        Me.n2.TabIndex = 84
        Me.n2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'n3
        '
        Me.n3.Location = New System.Drawing.Point(405, 20)
        Me.n3.MaxLength = 1
        Me.n3.Name = "n3"
        Me.n3.Size = New System.Drawing.Size(24, 21)
        Me.n3.TabIndex = 85
        Me.n3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'n1
        '
        Me.n1.Location = New System.Drawing.Point(361, 20)
        Me.n1.MaxLength = 1
        Me.n1.Name = "n1"
        Me.n1.Size = New System.Drawing.Size(24, 21)
        Me.n1.TabIndex = 83
        Me.n1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.Navy
        Me.Label36.Location = New System.Drawing.Point(311, 24)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(44, 13)
        Me.Label36.TabIndex = 35
        Me.Label36.Text = "Ins No"
        '
        'Label46
        '
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.ForeColor = System.Drawing.Color.Navy
        Me.Label46.Location = New System.Drawing.Point(205, 25)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(38, 13)
        Me.Label46.TabIndex = 21
        Me.Label46.Text = "Mode"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.ForeColor = System.Drawing.Color.Navy
        Me.Label45.Location = New System.Drawing.Point(28, 26)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(57, 13)
        Me.Label45.TabIndex = 31
        Me.Label45.Text = "Fee Paid"
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.Panel7)
        Me.Panel6.Controls.Add(Me.GroupBox3)
        Me.Panel6.Controls.Add(Me.GroupBox4)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel6.Location = New System.Drawing.Point(3, 3)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(1002, 186)
        Me.Panel6.TabIndex = 10
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.GroupBox2)
        Me.Panel7.Location = New System.Drawing.Point(797, 0)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(203, 186)
        Me.Panel7.TabIndex = 8
        '
        'GroupBox2
        '
        Me.GroupBox2.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(197, 177)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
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
        Me.GroupBox3.Controls.Add(Me.Label37)
        Me.GroupBox3.Controls.Add(Me.Label29)
        Me.GroupBox3.Controls.Add(Me.Label25)
        Me.GroupBox3.Controls.Add(Me.Label22)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.Red
        Me.GroupBox3.Location = New System.Drawing.Point(2, 77)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(788, 103)
        Me.GroupBox3.TabIndex = 7
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Details about Program"
        '
        'Button10
        '
        Me.Button10.Enabled = False
        Me.Button10.Image = My.Resources.Resources.help11
        Me.Button10.Location = New System.Drawing.Point(687, 11)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(30, 25)
        Me.Button10.TabIndex = 27
        Me.Button10.UseVisualStyleBackColor = True
        Me.Button10.Visible = False
        '
        'Button7
        '
        Me.Button7.Image = My.Resources.Resources.help11
        Me.Button7.Location = New System.Drawing.Point(687, 40)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(30, 25)
        Me.Button7.TabIndex = 33
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Image = My.Resources.Resources.help11
        Me.Button6.Location = New System.Drawing.Point(710, 68)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(30, 25)
        Me.Button6.TabIndex = 39
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Image = My.Resources.Resources.help11
        Me.Button5.Location = New System.Drawing.Point(252, 41)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(30, 25)
        Me.Button5.TabIndex = 30
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Image = My.Resources.Resources.cal
        Me.Button4.Location = New System.Drawing.Point(370, 14)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(30, 25)
        Me.Button4.TabIndex = 25
        Me.Button4.UseVisualStyleBackColor = True
        '
        't3
        '
        Me.t3.Location = New System.Drawing.Point(680, 70)
        Me.t3.MaxLength = 1
        Me.t3.Name = "t3"
        Me.t3.Size = New System.Drawing.Size(24, 21)
        Me.t3.TabIndex = 38
        Me.t3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'p4
        '
        Me.p4.Location = New System.Drawing.Point(223, 43)
        Me.p4.MaxLength = 1
        Me.p4.Name = "p4"
        Me.p4.Size = New System.Drawing.Size(24, 21)
        Me.p4.TabIndex = 29
        Me.p4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'p2
        '
        Me.p2.Location = New System.Drawing.Point(178, 43)
        Me.p2.MaxLength = 1
        Me.p2.Name = "p2"
        Me.p2.Size = New System.Drawing.Size(24, 21)
        Me.p2.TabIndex = 27
        Me.p2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'p3
        '
        Me.p3.Location = New System.Drawing.Point(201, 43)
        Me.p3.MaxLength = 1
        Me.p3.Name = "p3"
        Me.p3.Size = New System.Drawing.Size(24, 21)
        Me.p3.TabIndex = 28
        Me.p3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'p1
        '
        Me.p1.Location = New System.Drawing.Point(157, 43)
        Me.p1.MaxLength = 1
        Me.p1.Name = "p1"
        Me.p1.Size = New System.Drawing.Size(24, 21)
        Me.p1.TabIndex = 26
        Me.p1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'c2
        '
        Me.c2.Enabled = False
        Me.c2.Location = New System.Drawing.Point(178, 70)
        Me.c2.MaxLength = 1
        Me.c2.Name = "c2"
        Me.c2.Size = New System.Drawing.Size(24, 21)
        Me.c2.TabIndex = 35
        Me.c2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'c1
        '
        Me.c1.Enabled = False
        Me.c1.Location = New System.Drawing.Point(157, 70)
        Me.c1.MaxLength = 1
        Me.c1.Name = "c1"
        Me.c1.Size = New System.Drawing.Size(24, 21)
        Me.c1.TabIndex = 34
        Me.c1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        's2
        '
        Me.s2.Location = New System.Drawing.Point(657, 43)
        Me.s2.MaxLength = 1
        Me.s2.Name = "s2"
        Me.s2.Size = New System.Drawing.Size(24, 21)
        Me.s2.TabIndex = 32
        Me.s2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        's1
        '
        Me.s1.Location = New System.Drawing.Point(636, 43)
        Me.s1.MaxLength = 1
        Me.s1.Name = "s1"
        Me.s1.Size = New System.Drawing.Size(24, 21)
        Me.s1.TabIndex = 31
        Me.s1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        're2
        '
        Me.re2.Enabled = False
        Me.re2.Location = New System.Drawing.Point(657, 14)
        Me.re2.MaxLength = 1
        Me.re2.Name = "re2"
        Me.re2.Size = New System.Drawing.Size(24, 21)
        Me.re2.TabIndex = 26
        Me.re2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        're1
        '
        Me.re1.Enabled = False
        Me.re1.Location = New System.Drawing.Point(636, 14)
        Me.re1.MaxLength = 1
        Me.re1.Name = "re1"
        Me.re1.Size = New System.Drawing.Size(24, 21)
        Me.re1.TabIndex = 25
        Me.re1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        't2
        '
        Me.t2.Location = New System.Drawing.Point(657, 70)
        Me.t2.MaxLength = 1
        Me.t2.Name = "t2"
        Me.t2.Size = New System.Drawing.Size(24, 21)
        Me.t2.TabIndex = 37
        Me.t2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        't1
        '
        Me.t1.Location = New System.Drawing.Point(636, 70)
        Me.t1.MaxLength = 1
        Me.t1.Name = "t1"
        Me.t1.Size = New System.Drawing.Size(24, 21)
        Me.t1.TabIndex = 36
        Me.t1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'm2
        '
        Me.m2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.m2.Location = New System.Drawing.Point(234, 15)
        Me.m2.MaxLength = 1
        Me.m2.Name = "m2"
        Me.m2.Size = New System.Drawing.Size(24, 21)
        Me.m2.TabIndex = 20
        Me.m2.Text = "M"
        Me.m2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'm1
        '
        Me.m1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.m1.Location = New System.Drawing.Point(213, 15)
        Me.m1.MaxLength = 1
        Me.m1.Name = "m1"
        Me.m1.Size = New System.Drawing.Size(24, 21)
        Me.m1.TabIndex = 19
        Me.m1.Text = "M"
        Me.m1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'd2
        '
        Me.d2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.d2.Location = New System.Drawing.Point(178, 15)
        Me.d2.MaxLength = 1
        Me.d2.Name = "d2"
        Me.d2.Size = New System.Drawing.Size(24, 21)
        Me.d2.TabIndex = 18
        Me.d2.Text = "D"
        Me.d2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'd1
        '
        Me.d1.AcceptsReturn = True
        Me.d1.AcceptsTab = True
        Me.d1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.d1.Location = New System.Drawing.Point(157, 15)
        Me.d1.MaxLength = 1
        Me.d1.Name = "d1"
        Me.d1.Size = New System.Drawing.Size(24, 21)
        Me.d1.TabIndex = 17
        Me.d1.Text = "D"
        Me.d1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'y4
        '
        Me.y4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.y4.Location = New System.Drawing.Point(338, 15)
        Me.y4.MaxLength = 1
        Me.y4.Name = "y4"
        Me.y4.Size = New System.Drawing.Size(24, 21)
        Me.y4.TabIndex = 24
        Me.y4.Text = "Y"
        Me.y4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'y2
        '
        Me.y2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.y2.Location = New System.Drawing.Point(293, 15)
        Me.y2.MaxLength = 1
        Me.y2.Name = "y2"
        Me.y2.Size = New System.Drawing.Size(24, 21)
        Me.y2.TabIndex = 22
        Me.y2.Text = "Y"
        Me.y2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'y3
        '
        Me.y3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.y3.Location = New System.Drawing.Point(316, 15)
        Me.y3.MaxLength = 1
        Me.y3.Name = "y3"
        Me.y3.Size = New System.Drawing.Size(24, 21)
        Me.y3.TabIndex = 23
        Me.y3.Text = "Y"
        Me.y3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'y1
        '
        Me.y1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.y1.Location = New System.Drawing.Point(272, 15)
        Me.y1.MaxLength = 1
        Me.y1.Name = "y1"
        Me.y1.Size = New System.Drawing.Size(24, 21)
        Me.y1.TabIndex = 21
        Me.y1.Text = "Y"
        Me.y1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.Panel4)
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1016, 746)
        Me.Panel1.TabIndex = 2
        '
        'StatesTableAdapter
        '
        Me.StatesTableAdapter.ClearBeforeFill = True
        '
        'TCRegNew
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1016, 746)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "TCRegNew"
        Me.Text = "TCRegNew"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        CType(Me.StatesBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SovereignDataSet2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        CType(Me.TestcentresQBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SovereignDataSet10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SovereignDataSet13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TestPlansBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ProgramsQBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SovereignDataSet7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SovereignDataSet8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StudycentresQBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SovereignDataSet9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RegAddressesQBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.regnobox.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
