Partial Class Reg15
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.fname3 = New System.Windows.Forms.TextBox()
        Me.fname2 = New System.Windows.Forms.TextBox()
        Me.fname1 = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.lmark = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rbfemale = New System.Windows.Forms.RadioButton()
        Me.rbmale = New System.Windows.Forms.RadioButton()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.sname3 = New System.Windows.Forms.TextBox()
        Me.sname2 = New System.Windows.Forms.TextBox()
        Me.tdob = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.sname1 = New System.Windows.Forms.TextBox()
        Me.tnation = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.stestdate = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.stestcentre = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.sstudycentre = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.sprogram = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.sregcentre = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.sclass = New System.Windows.Forms.TextBox()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.papin = New System.Windows.Forms.TextBox()
        Me.cphone = New System.Windows.Forms.TextBox()
        Me.mmobile = New System.Windows.Forms.TextBox()
        Me.fmobile = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.pacity = New System.Windows.Forms.TextBox()
        Me.pa2 = New System.Windows.Forms.TextBox()
        Me.pa1 = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.capin = New System.Windows.Forms.TextBox()
        Me.cacity = New System.Windows.Forms.TextBox()
        Me.ca2 = New System.Windows.Forms.TextBox()
        Me.ca1 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.rbpmail3 = New System.Windows.Forms.RadioButton()
        Me.rbpmail2 = New System.Windows.Forms.RadioButton()
        Me.rbpmail1 = New System.Windows.Forms.RadioButton()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.mmail = New System.Windows.Forms.TextBox()
        Me.fmail = New System.Windows.Forms.TextBox()
        Me.cmail = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.rbpmob4 = New System.Windows.Forms.RadioButton()
        Me.rbpmob3 = New System.Windows.Forms.RadioButton()
        Me.rbpmob2 = New System.Windows.Forms.RadioButton()
        Me.rbpmob1 = New System.Windows.Forms.RadioButton()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.cmobile = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.schid = New System.Windows.Forms.TextBox()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.szonename = New System.Windows.Forms.TextBox()
        Me.szonecode = New System.Windows.Forms.TextBox()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.FTSch = New System.Windows.Forms.TextBox()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.sboard = New System.Windows.Forms.ComboBox()
        Me.spin = New System.Windows.Forms.TextBox()
        Me.bteacher = New System.Windows.Forms.TextBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.cteacher = New System.Windows.Forms.TextBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.pteacher = New System.Windows.Forms.TextBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.mteacher = New System.Windows.Forms.TextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.steacher = New System.Windows.Forms.TextBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.sprince = New System.Windows.Forms.TextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.srank = New System.Windows.Forms.TextBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.schphone = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.schname = New System.Windows.Forms.TextBox()
        Me.schadd = New System.Windows.Forms.TextBox()
        Me.schcity = New System.Windows.Forms.TextBox()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.ts2class = New System.Windows.Forms.TextBox()
        Me.ts1class = New System.Windows.Forms.TextBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.moa2 = New System.Windows.Forms.TextBox()
        Me.moa1 = New System.Windows.Forms.TextBox()
        Me.mcn = New System.Windows.Forms.TextBox()
        Me.mdes = New System.Windows.Forms.TextBox()
        Me.moc = New System.Windows.Forms.TextBox()
        Me.moph = New System.Windows.Forms.TextBox()
        Me.mac = New System.Windows.Forms.TextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.foa2 = New System.Windows.Forms.TextBox()
        Me.foa1 = New System.Windows.Forms.TextBox()
        Me.fcn = New System.Windows.Forms.TextBox()
        Me.fdes = New System.Windows.Forms.TextBox()
        Me.foc = New System.Windows.Forms.TextBox()
        Me.foph = New System.Windows.Forms.TextBox()
        Me.fac = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.tsib2 = New System.Windows.Forms.TextBox()
        Me.tsib1 = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.wac = New System.Windows.Forms.Label()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.tsid = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.tregby = New System.Windows.Forms.Label()
        Me.tbill = New System.Windows.Forms.Label()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.tregno = New System.Windows.Forms.Label()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.rbcn = New System.Windows.Forms.RadioButton()
        Me.rbcy = New System.Windows.Forms.RadioButton()
        Me.coachsince = New System.Windows.Forms.TextBox()
        Me.coachname = New System.Windows.Forms.TextBox()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.CheckBox9 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.tothers = New System.Windows.Forms.TextBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.tform = New System.Windows.Forms.TextBox()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.gpdd = New System.Windows.Forms.GroupBox()
        Me.cbank = New System.Windows.Forms.ComboBox()
        Me.insdated = New System.Windows.Forms.TextBox()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.insno = New System.Windows.Forms.TextBox()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.rbdd = New System.Windows.Forms.RadioButton()
        Me.rbcash = New System.Windows.Forms.RadioButton()
        Me.testfee = New System.Windows.Forms.TextBox()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Panel4.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel12.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.gpdd.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(150, 750)
        Me.Panel1.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(218, Byte), Integer))
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel2.Location = New System.Drawing.Point(1220, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(150, 750)
        Me.Panel2.TabIndex = 1
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.Label1)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1053, 21)
        Me.Panel4.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(218, Byte), Integer))
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.DeepPink
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(1053, 21)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Registration Form"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel5
        '
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel5.Location = New System.Drawing.Point(0, 827)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(1053, 21)
        Me.Panel5.TabIndex = 4
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel6.Controls.Add(Me.fname3)
        Me.Panel6.Controls.Add(Me.fname2)
        Me.Panel6.Controls.Add(Me.fname1)
        Me.Panel6.Controls.Add(Me.GroupBox2)
        Me.Panel6.Controls.Add(Me.Label17)
        Me.Panel6.Controls.Add(Me.lmark)
        Me.Panel6.Controls.Add(Me.Label13)
        Me.Panel6.Controls.Add(Me.GroupBox1)
        Me.Panel6.Controls.Add(Me.Label11)
        Me.Panel6.Controls.Add(Me.sname3)
        Me.Panel6.Controls.Add(Me.sname2)
        Me.Panel6.Controls.Add(Me.tdob)
        Me.Panel6.Controls.Add(Me.Label2)
        Me.Panel6.Controls.Add(Me.sname1)
        Me.Panel6.Controls.Add(Me.tnation)
        Me.Panel6.Controls.Add(Me.Label15)
        Me.Panel6.Controls.Add(Me.Label9)
        Me.Panel6.Controls.Add(Me.Label7)
        Me.Panel6.Controls.Add(Me.Label5)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel6.Location = New System.Drawing.Point(0, 21)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(1053, 103)
        Me.Panel6.TabIndex = 5
        '
        'fname3
        '
        Me.fname3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fname3.ForeColor = System.Drawing.Color.Purple
        Me.fname3.Location = New System.Drawing.Point(944, 6)
        Me.fname3.Name = "fname3"
        Me.fname3.Size = New System.Drawing.Size(93, 22)
        Me.fname3.TabIndex = 6
        Me.fname3.Text = "Last Name"
        '
        'fname2
        '
        Me.fname2.ForeColor = System.Drawing.Color.Purple
        Me.fname2.Location = New System.Drawing.Point(825, 5)
        Me.fname2.Name = "fname2"
        Me.fname2.Size = New System.Drawing.Size(113, 20)
        Me.fname2.TabIndex = 5
        Me.fname2.Text = "Middle Name / Initial"
        '
        'fname1
        '
        Me.fname1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fname1.ForeColor = System.Drawing.Color.Purple
        Me.fname1.Location = New System.Drawing.Point(650, 6)
        Me.fname1.Name = "fname1"
        Me.fname1.Size = New System.Drawing.Size(169, 22)
        Me.fname1.TabIndex = 4
        Me.fname1.Text = "First Name"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.RadioButton3)
        Me.GroupBox2.Controls.Add(Me.RadioButton4)
        Me.GroupBox2.Location = New System.Drawing.Point(145, 61)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(207, 32)
        Me.GroupBox2.TabIndex = 13
        Me.GroupBox2.TabStop = False
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Location = New System.Drawing.Point(93, 11)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(104, 17)
        Me.RadioButton3.TabIndex = 15
        Me.RadioButton3.TabStop = True
        Me.RadioButton3.Text = "Non-Engineering"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Location = New System.Drawing.Point(6, 11)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(81, 17)
        Me.RadioButton4.TabIndex = 14
        Me.RadioButton4.TabStop = True
        Me.RadioButton4.Text = "Engineering"
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label17.Location = New System.Drawing.Point(16, 68)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(131, 23)
        Me.Label17.TabIndex = 38
        Me.Label17.Text = "Stream afer class XII"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lmark
        '
        Me.lmark.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lmark.ForeColor = System.Drawing.Color.Purple
        Me.lmark.Location = New System.Drawing.Point(762, 40)
        Me.lmark.Name = "lmark"
        Me.lmark.Size = New System.Drawing.Size(57, 22)
        Me.lmark.TabIndex = 11
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label13.Location = New System.Drawing.Point(563, 41)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(193, 26)
        Me.Label13.TabIndex = 36
        Me.Label13.Text = "Last annual exam marks (%) / Aggregate"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rbfemale)
        Me.GroupBox1.Controls.Add(Me.rbmale)
        Me.GroupBox1.Location = New System.Drawing.Point(338, 29)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(116, 32)
        Me.GroupBox1.TabIndex = 8
        Me.GroupBox1.TabStop = False
        '
        'rbfemale
        '
        Me.rbfemale.AutoSize = True
        Me.rbfemale.Location = New System.Drawing.Point(56, 11)
        Me.rbfemale.Name = "rbfemale"
        Me.rbfemale.Size = New System.Drawing.Size(59, 17)
        Me.rbfemale.TabIndex = 10
        Me.rbfemale.TabStop = True
        Me.rbfemale.Text = "Female"
        Me.rbfemale.UseVisualStyleBackColor = True
        '
        'rbmale
        '
        Me.rbmale.AutoSize = True
        Me.rbmale.Location = New System.Drawing.Point(6, 11)
        Me.rbmale.Name = "rbmale"
        Me.rbmale.Size = New System.Drawing.Size(48, 17)
        Me.rbmale.TabIndex = 9
        Me.rbmale.TabStop = True
        Me.rbmale.Text = "Male"
        Me.rbmale.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label11.Location = New System.Drawing.Point(288, 37)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(53, 23)
        Me.Label11.TabIndex = 34
        Me.Label11.Text = "Gender"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'sname3
        '
        Me.sname3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sname3.ForeColor = System.Drawing.Color.Purple
        Me.sname3.Location = New System.Drawing.Point(411, 5)
        Me.sname3.Name = "sname3"
        Me.sname3.Size = New System.Drawing.Size(144, 22)
        Me.sname3.TabIndex = 3
        Me.sname3.Text = "Last Name"
        '
        'sname2
        '
        Me.sname2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sname2.ForeColor = System.Drawing.Color.Purple
        Me.sname2.Location = New System.Drawing.Point(286, 5)
        Me.sname2.Name = "sname2"
        Me.sname2.Size = New System.Drawing.Size(119, 20)
        Me.sname2.TabIndex = 2
        Me.sname2.Text = "Middle Name / Initial"
        '
        'tdob
        '
        Me.tdob.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tdob.ForeColor = System.Drawing.Color.Purple
        Me.tdob.Location = New System.Drawing.Point(111, 36)
        Me.tdob.MaxLength = 8
        Me.tdob.Name = "tdob"
        Me.tdob.Size = New System.Drawing.Size(169, 22)
        Me.tdob.TabIndex = 7
        Me.tdob.Text = "ddmmyyyy"
        '
        'Label2
        '
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Location = New System.Drawing.Point(0, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(18, 103)
        Me.Label2.TabIndex = 21
        Me.Label2.Text = "1"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'sname1
        '
        Me.sname1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sname1.ForeColor = System.Drawing.Color.Purple
        Me.sname1.Location = New System.Drawing.Point(111, 5)
        Me.sname1.Name = "sname1"
        Me.sname1.Size = New System.Drawing.Size(169, 22)
        Me.sname1.TabIndex = 1
        Me.sname1.Text = "First Name"
        '
        'tnation
        '
        Me.tnation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tnation.ForeColor = System.Drawing.Color.Purple
        Me.tnation.Location = New System.Drawing.Point(944, 39)
        Me.tnation.Name = "tnation"
        Me.tnation.Size = New System.Drawing.Size(93, 22)
        Me.tnation.TabIndex = 12
        Me.tnation.Text = "Indian"
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label15.Location = New System.Drawing.Point(873, 37)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(71, 23)
        Me.Label15.TabIndex = 19
        Me.Label15.Text = "Nationality"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label9.Location = New System.Drawing.Point(16, 38)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(89, 23)
        Me.Label9.TabIndex = 18
        Me.Label9.Text = "Date of birth"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label7.Location = New System.Drawing.Point(561, 3)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(97, 23)
        Me.Label7.TabIndex = 17
        Me.Label7.Text = "Father's Name"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label5.Location = New System.Drawing.Point(16, 3)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(89, 23)
        Me.Label5.TabIndex = 16
        Me.Label5.Text = "Student Name"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(218, Byte), Integer))
        Me.Panel7.Controls.Add(Me.stestdate)
        Me.Panel7.Controls.Add(Me.Label29)
        Me.Panel7.Controls.Add(Me.stestcentre)
        Me.Panel7.Controls.Add(Me.Label27)
        Me.Panel7.Controls.Add(Me.sstudycentre)
        Me.Panel7.Controls.Add(Me.Label25)
        Me.Panel7.Controls.Add(Me.sprogram)
        Me.Panel7.Controls.Add(Me.Label23)
        Me.Panel7.Controls.Add(Me.sregcentre)
        Me.Panel7.Controls.Add(Me.Label22)
        Me.Panel7.Controls.Add(Me.Label3)
        Me.Panel7.Controls.Add(Me.Label20)
        Me.Panel7.Controls.Add(Me.sclass)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel7.Location = New System.Drawing.Point(0, 124)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(1053, 58)
        Me.Panel7.TabIndex = 49
        '
        'stestdate
        '
        Me.stestdate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.stestdate.ForeColor = System.Drawing.Color.Purple
        Me.stestdate.Location = New System.Drawing.Point(439, 21)
        Me.stestdate.MaxLength = 8
        Me.stestdate.Name = "stestdate"
        Me.stestdate.Size = New System.Drawing.Size(92, 22)
        Me.stestdate.TabIndex = 19
        Me.stestdate.Text = "ddMMyyyy"
        Me.stestdate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label29.Location = New System.Drawing.Point(452, 3)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(65, 21)
        Me.Label29.TabIndex = 64
        Me.Label29.Text = "Test Date"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'stestcentre
        '
        Me.stestcentre.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.stestcentre.ForeColor = System.Drawing.Color.Purple
        Me.stestcentre.Location = New System.Drawing.Point(317, 21)
        Me.stestcentre.MaxLength = 3
        Me.stestcentre.Name = "stestcentre"
        Me.stestcentre.Size = New System.Drawing.Size(54, 22)
        Me.stestcentre.TabIndex = 18
        Me.stestcentre.Text = "999"
        Me.stestcentre.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label27.Location = New System.Drawing.Point(314, 2)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(71, 23)
        Me.Label27.TabIndex = 60
        Me.Label27.Text = "Testcentre"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'sstudycentre
        '
        Me.sstudycentre.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sstudycentre.ForeColor = System.Drawing.Color.Purple
        Me.sstudycentre.Location = New System.Drawing.Point(607, 22)
        Me.sstudycentre.MaxLength = 2
        Me.sstudycentre.Name = "sstudycentre"
        Me.sstudycentre.Size = New System.Drawing.Size(29, 22)
        Me.sstudycentre.TabIndex = 20
        Me.sstudycentre.Text = "99"
        Me.sstudycentre.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label25.Location = New System.Drawing.Point(578, 5)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(75, 19)
        Me.Label25.TabIndex = 57
        Me.Label25.Text = "Studycentre"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'sprogram
        '
        Me.sprogram.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprogram.ForeColor = System.Drawing.Color.Purple
        Me.sprogram.Location = New System.Drawing.Point(203, 22)
        Me.sprogram.MaxLength = 4
        Me.sprogram.Name = "sprogram"
        Me.sprogram.Size = New System.Drawing.Size(51, 22)
        Me.sprogram.TabIndex = 17
        Me.sprogram.Text = "9999"
        Me.sprogram.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label23.Location = New System.Drawing.Point(200, 3)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(57, 21)
        Me.Label23.TabIndex = 52
        Me.Label23.Text = "Program"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'sregcentre
        '
        Me.sregcentre.Enabled = False
        Me.sregcentre.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sregcentre.ForeColor = System.Drawing.Color.Purple
        Me.sregcentre.Location = New System.Drawing.Point(757, 22)
        Me.sregcentre.MaxLength = 2
        Me.sregcentre.Name = "sregcentre"
        Me.sregcentre.Size = New System.Drawing.Size(33, 22)
        Me.sregcentre.TabIndex = 50
        Me.sregcentre.Text = "21"
        Me.sregcentre.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label22.Location = New System.Drawing.Point(707, 3)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(117, 22)
        Me.Label22.TabIndex = 49
        Me.Label22.Text = "Registration centre"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Red
        Me.Label3.Location = New System.Drawing.Point(0, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(18, 58)
        Me.Label3.TabIndex = 22
        Me.Label3.Text = "2"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label20.Location = New System.Drawing.Point(41, 3)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(136, 20)
        Me.Label20.TabIndex = 46
        Me.Label20.Text = "Class in AY (2013-14)"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'sclass
        '
        Me.sclass.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sclass.ForeColor = System.Drawing.Color.Purple
        Me.sclass.Location = New System.Drawing.Point(93, 20)
        Me.sclass.MaxLength = 2
        Me.sclass.Name = "sclass"
        Me.sclass.Size = New System.Drawing.Size(36, 22)
        Me.sclass.TabIndex = 16
        Me.sclass.Text = "99"
        Me.sclass.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel8.Controls.Add(Me.papin)
        Me.Panel8.Controls.Add(Me.cphone)
        Me.Panel8.Controls.Add(Me.mmobile)
        Me.Panel8.Controls.Add(Me.fmobile)
        Me.Panel8.Controls.Add(Me.Label14)
        Me.Panel8.Controls.Add(Me.Label12)
        Me.Panel8.Controls.Add(Me.pacity)
        Me.Panel8.Controls.Add(Me.pa2)
        Me.Panel8.Controls.Add(Me.pa1)
        Me.Panel8.Controls.Add(Me.Label10)
        Me.Panel8.Controls.Add(Me.Label40)
        Me.Panel8.Controls.Add(Me.capin)
        Me.Panel8.Controls.Add(Me.cacity)
        Me.Panel8.Controls.Add(Me.ca2)
        Me.Panel8.Controls.Add(Me.ca1)
        Me.Panel8.Controls.Add(Me.Label8)
        Me.Panel8.Controls.Add(Me.GroupBox4)
        Me.Panel8.Controls.Add(Me.Label6)
        Me.Panel8.Controls.Add(Me.mmail)
        Me.Panel8.Controls.Add(Me.fmail)
        Me.Panel8.Controls.Add(Me.cmail)
        Me.Panel8.Controls.Add(Me.Label35)
        Me.Panel8.Controls.Add(Me.GroupBox3)
        Me.Panel8.Controls.Add(Me.Label36)
        Me.Panel8.Controls.Add(Me.cmobile)
        Me.Panel8.Controls.Add(Me.Label34)
        Me.Panel8.Controls.Add(Me.Label38)
        Me.Panel8.Controls.Add(Me.Label37)
        Me.Panel8.Controls.Add(Me.Label33)
        Me.Panel8.Controls.Add(Me.Label32)
        Me.Panel8.Controls.Add(Me.Label4)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel8.Location = New System.Drawing.Point(0, 182)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(1053, 141)
        Me.Panel8.TabIndex = 50
        '
        'papin
        '
        Me.papin.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.papin.ForeColor = System.Drawing.Color.Purple
        Me.papin.Location = New System.Drawing.Point(948, 108)
        Me.papin.MaxLength = 6
        Me.papin.Name = "papin"
        Me.papin.Size = New System.Drawing.Size(93, 22)
        Me.papin.TabIndex = 38
        Me.papin.Text = "6digit"
        Me.papin.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cphone
        '
        Me.cphone.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cphone.ForeColor = System.Drawing.Color.Purple
        Me.cphone.Location = New System.Drawing.Point(172, 103)
        Me.cphone.MaxLength = 11
        Me.cphone.Name = "cphone"
        Me.cphone.Size = New System.Drawing.Size(168, 22)
        Me.cphone.TabIndex = 25
        Me.cphone.Text = "10 digits"
        Me.cphone.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'mmobile
        '
        Me.mmobile.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mmobile.ForeColor = System.Drawing.Color.Purple
        Me.mmobile.Location = New System.Drawing.Point(173, 81)
        Me.mmobile.MaxLength = 10
        Me.mmobile.Name = "mmobile"
        Me.mmobile.Size = New System.Drawing.Size(168, 22)
        Me.mmobile.TabIndex = 24
        Me.mmobile.Text = "10 digits"
        Me.mmobile.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'fmobile
        '
        Me.fmobile.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fmobile.ForeColor = System.Drawing.Color.Purple
        Me.fmobile.Location = New System.Drawing.Point(172, 59)
        Me.fmobile.MaxLength = 10
        Me.fmobile.Name = "fmobile"
        Me.fmobile.Size = New System.Drawing.Size(168, 22)
        Me.fmobile.TabIndex = 23
        Me.fmobile.Text = "10 digits"
        Me.fmobile.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label14.Location = New System.Drawing.Point(19, 100)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(155, 23)
        Me.Label14.TabIndex = 135
        Me.Label14.Text = "Telephone Number"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label12.Location = New System.Drawing.Point(909, 111)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(35, 16)
        Me.Label12.TabIndex = 134
        Me.Label12.Text = "Pin"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pacity
        '
        Me.pacity.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pacity.ForeColor = System.Drawing.Color.Purple
        Me.pacity.Location = New System.Drawing.Point(876, 85)
        Me.pacity.Name = "pacity"
        Me.pacity.Size = New System.Drawing.Size(167, 20)
        Me.pacity.TabIndex = 37
        Me.pacity.Text = "City"
        '
        'pa2
        '
        Me.pa2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pa2.ForeColor = System.Drawing.Color.Purple
        Me.pa2.Location = New System.Drawing.Point(876, 63)
        Me.pa2.Name = "pa2"
        Me.pa2.Size = New System.Drawing.Size(167, 20)
        Me.pa2.TabIndex = 36
        Me.pa2.Text = "Street"
        '
        'pa1
        '
        Me.pa1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pa1.ForeColor = System.Drawing.Color.Purple
        Me.pa1.Location = New System.Drawing.Point(876, 40)
        Me.pa1.Name = "pa1"
        Me.pa1.Size = New System.Drawing.Size(167, 20)
        Me.pa1.TabIndex = 35
        Me.pa1.Text = "House"
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label10.Location = New System.Drawing.Point(872, 16)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(165, 17)
        Me.Label10.TabIndex = 124
        Me.Label10.Text = "Permanent Address"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label40
        '
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label40.Location = New System.Drawing.Point(732, 110)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(35, 16)
        Me.Label40.TabIndex = 123
        Me.Label40.Text = "Pin"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'capin
        '
        Me.capin.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.capin.ForeColor = System.Drawing.Color.Purple
        Me.capin.Location = New System.Drawing.Point(773, 108)
        Me.capin.MaxLength = 6
        Me.capin.Name = "capin"
        Me.capin.Size = New System.Drawing.Size(95, 22)
        Me.capin.TabIndex = 34
        Me.capin.Text = "6digit"
        Me.capin.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cacity
        '
        Me.cacity.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cacity.ForeColor = System.Drawing.Color.Purple
        Me.cacity.Location = New System.Drawing.Point(679, 86)
        Me.cacity.Name = "cacity"
        Me.cacity.Size = New System.Drawing.Size(189, 20)
        Me.cacity.TabIndex = 33
        Me.cacity.Text = "City"
        '
        'ca2
        '
        Me.ca2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ca2.ForeColor = System.Drawing.Color.Purple
        Me.ca2.Location = New System.Drawing.Point(679, 64)
        Me.ca2.Name = "ca2"
        Me.ca2.Size = New System.Drawing.Size(188, 20)
        Me.ca2.TabIndex = 32
        Me.ca2.Text = "Street"
        '
        'ca1
        '
        Me.ca1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ca1.ForeColor = System.Drawing.Color.Purple
        Me.ca1.Location = New System.Drawing.Point(679, 42)
        Me.ca1.Name = "ca1"
        Me.ca1.Size = New System.Drawing.Size(188, 20)
        Me.ca1.TabIndex = 31
        Me.ca1.Text = "House"
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label8.Location = New System.Drawing.Point(672, 16)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(195, 17)
        Me.Label8.TabIndex = 113
        Me.Label8.Text = "Correspondence Address"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.rbpmail3)
        Me.GroupBox4.Controls.Add(Me.rbpmail2)
        Me.GroupBox4.Controls.Add(Me.rbpmail1)
        Me.GroupBox4.Location = New System.Drawing.Point(617, 27)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(36, 86)
        Me.GroupBox4.TabIndex = 30
        Me.GroupBox4.TabStop = False
        '
        'rbpmail3
        '
        Me.rbpmail3.AutoSize = True
        Me.rbpmail3.Location = New System.Drawing.Point(9, 62)
        Me.rbpmail3.Name = "rbpmail3"
        Me.rbpmail3.Size = New System.Drawing.Size(14, 13)
        Me.rbpmail3.TabIndex = 2
        Me.rbpmail3.TabStop = True
        Me.rbpmail3.UseVisualStyleBackColor = True
        '
        'rbpmail2
        '
        Me.rbpmail2.AutoSize = True
        Me.rbpmail2.Location = New System.Drawing.Point(9, 37)
        Me.rbpmail2.Name = "rbpmail2"
        Me.rbpmail2.Size = New System.Drawing.Size(14, 13)
        Me.rbpmail2.TabIndex = 1
        Me.rbpmail2.TabStop = True
        Me.rbpmail2.UseVisualStyleBackColor = True
        '
        'rbpmail1
        '
        Me.rbpmail1.AutoSize = True
        Me.rbpmail1.Location = New System.Drawing.Point(9, 12)
        Me.rbpmail1.Name = "rbpmail1"
        Me.rbpmail1.Size = New System.Drawing.Size(14, 13)
        Me.rbpmail1.TabIndex = 0
        Me.rbpmail1.TabStop = True
        Me.rbpmail1.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label6.Location = New System.Drawing.Point(608, 14)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(62, 17)
        Me.Label6.TabIndex = 111
        Me.Label6.Text = "Preferred"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'mmail
        '
        Me.mmail.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mmail.ForeColor = System.Drawing.Color.Purple
        Me.mmail.Location = New System.Drawing.Point(418, 84)
        Me.mmail.Name = "mmail"
        Me.mmail.Size = New System.Drawing.Size(196, 20)
        Me.mmail.TabIndex = 29
        Me.mmail.Text = "email ID"
        '
        'fmail
        '
        Me.fmail.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fmail.ForeColor = System.Drawing.Color.Purple
        Me.fmail.Location = New System.Drawing.Point(418, 60)
        Me.fmail.Name = "fmail"
        Me.fmail.Size = New System.Drawing.Size(196, 20)
        Me.fmail.TabIndex = 28
        Me.fmail.Text = "email ID"
        '
        'cmail
        '
        Me.cmail.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmail.ForeColor = System.Drawing.Color.Purple
        Me.cmail.Location = New System.Drawing.Point(418, 36)
        Me.cmail.Name = "cmail"
        Me.cmail.Size = New System.Drawing.Size(196, 20)
        Me.cmail.TabIndex = 27
        Me.cmail.Text = "email ID"
        '
        'Label35
        '
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label35.Location = New System.Drawing.Point(423, 15)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(191, 19)
        Me.Label35.TabIndex = 107
        Me.Label35.Text = "email ID"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.rbpmob4)
        Me.GroupBox3.Controls.Add(Me.rbpmob3)
        Me.GroupBox3.Controls.Add(Me.rbpmob2)
        Me.GroupBox3.Controls.Add(Me.rbpmob1)
        Me.GroupBox3.Location = New System.Drawing.Point(358, 30)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(36, 99)
        Me.GroupBox3.TabIndex = 26
        Me.GroupBox3.TabStop = False
        '
        'rbpmob4
        '
        Me.rbpmob4.AutoSize = True
        Me.rbpmob4.Location = New System.Drawing.Point(9, 82)
        Me.rbpmob4.Name = "rbpmob4"
        Me.rbpmob4.Size = New System.Drawing.Size(14, 13)
        Me.rbpmob4.TabIndex = 4
        Me.rbpmob4.TabStop = True
        Me.rbpmob4.UseVisualStyleBackColor = True
        '
        'rbpmob3
        '
        Me.rbpmob3.AutoSize = True
        Me.rbpmob3.Location = New System.Drawing.Point(9, 56)
        Me.rbpmob3.Name = "rbpmob3"
        Me.rbpmob3.Size = New System.Drawing.Size(14, 13)
        Me.rbpmob3.TabIndex = 3
        Me.rbpmob3.TabStop = True
        Me.rbpmob3.UseVisualStyleBackColor = True
        '
        'rbpmob2
        '
        Me.rbpmob2.AutoSize = True
        Me.rbpmob2.Location = New System.Drawing.Point(9, 33)
        Me.rbpmob2.Name = "rbpmob2"
        Me.rbpmob2.Size = New System.Drawing.Size(14, 13)
        Me.rbpmob2.TabIndex = 1
        Me.rbpmob2.TabStop = True
        Me.rbpmob2.UseVisualStyleBackColor = True
        '
        'rbpmob1
        '
        Me.rbpmob1.AutoSize = True
        Me.rbpmob1.Location = New System.Drawing.Point(9, 12)
        Me.rbpmob1.Name = "rbpmob1"
        Me.rbpmob1.Size = New System.Drawing.Size(14, 13)
        Me.rbpmob1.TabIndex = 0
        Me.rbpmob1.TabStop = True
        Me.rbpmob1.UseVisualStyleBackColor = True
        '
        'Label36
        '
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label36.Location = New System.Drawing.Point(349, 17)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(62, 17)
        Me.Label36.TabIndex = 76
        Me.Label36.Text = "Preferred"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmobile
        '
        Me.cmobile.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmobile.ForeColor = System.Drawing.Color.Purple
        Me.cmobile.Location = New System.Drawing.Point(173, 37)
        Me.cmobile.MaxLength = 10
        Me.cmobile.Name = "cmobile"
        Me.cmobile.Size = New System.Drawing.Size(168, 22)
        Me.cmobile.TabIndex = 22
        Me.cmobile.Text = "10 digits"
        Me.cmobile.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label34
        '
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label34.Location = New System.Drawing.Point(172, 17)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(181, 17)
        Me.Label34.TabIndex = 74
        Me.Label34.Text = "Mobile Number (10 Digits)"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label38
        '
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label38.Location = New System.Drawing.Point(19, 80)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(155, 23)
        Me.Label38.TabIndex = 40
        Me.Label38.Text = "Mother's contact"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label37
        '
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label37.Location = New System.Drawing.Point(19, 57)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(155, 23)
        Me.Label37.TabIndex = 39
        Me.Label37.Text = "Father's contact"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label33
        '
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label33.Location = New System.Drawing.Point(19, 34)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(155, 23)
        Me.Label33.TabIndex = 38
        Me.Label33.Text = "Candidate's contact"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label32
        '
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label32.Location = New System.Drawing.Point(16, 17)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(141, 17)
        Me.Label32.TabIndex = 35
        Me.Label32.Text = "Communication Details"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Red
        Me.Label4.Location = New System.Drawing.Point(0, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(18, 141)
        Me.Label4.TabIndex = 23
        Me.Label4.Text = "3"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(218, Byte), Integer))
        Me.Panel9.Controls.Add(Me.schid)
        Me.Panel9.Controls.Add(Me.GroupBox10)
        Me.Panel9.Controls.Add(Me.FTSch)
        Me.Panel9.Controls.Add(Me.Button11)
        Me.Panel9.Controls.Add(Me.sboard)
        Me.Panel9.Controls.Add(Me.spin)
        Me.Panel9.Controls.Add(Me.bteacher)
        Me.Panel9.Controls.Add(Me.Label53)
        Me.Panel9.Controls.Add(Me.cteacher)
        Me.Panel9.Controls.Add(Me.Label51)
        Me.Panel9.Controls.Add(Me.pteacher)
        Me.Panel9.Controls.Add(Me.Label50)
        Me.Panel9.Controls.Add(Me.mteacher)
        Me.Panel9.Controls.Add(Me.Label49)
        Me.Panel9.Controls.Add(Me.steacher)
        Me.Panel9.Controls.Add(Me.Label52)
        Me.Panel9.Controls.Add(Me.sprince)
        Me.Panel9.Controls.Add(Me.Label48)
        Me.Panel9.Controls.Add(Me.srank)
        Me.Panel9.Controls.Add(Me.Label47)
        Me.Panel9.Controls.Add(Me.Label46)
        Me.Panel9.Controls.Add(Me.schphone)
        Me.Panel9.Controls.Add(Me.Label16)
        Me.Panel9.Controls.Add(Me.Label43)
        Me.Panel9.Controls.Add(Me.schname)
        Me.Panel9.Controls.Add(Me.schadd)
        Me.Panel9.Controls.Add(Me.schcity)
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel9.Location = New System.Drawing.Point(0, 323)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(1053, 137)
        Me.Panel9.TabIndex = 51
        '
        'schid
        '
        Me.schid.Enabled = False
        Me.schid.ForeColor = System.Drawing.Color.Purple
        Me.schid.Location = New System.Drawing.Point(266, 21)
        Me.schid.MaxLength = 11
        Me.schid.Name = "schid"
        Me.schid.Size = New System.Drawing.Size(55, 20)
        Me.schid.TabIndex = 238
        Me.schid.Text = "School ID"
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.szonename)
        Me.GroupBox10.Controls.Add(Me.szonecode)
        Me.GroupBox10.Controls.Add(Me.Button12)
        Me.GroupBox10.Location = New System.Drawing.Point(24, 72)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(200, 62)
        Me.GroupBox10.TabIndex = 237
        Me.GroupBox10.TabStop = False
        '
        'szonename
        '
        Me.szonename.Enabled = False
        Me.szonename.ForeColor = System.Drawing.Color.Purple
        Me.szonename.Location = New System.Drawing.Point(67, 15)
        Me.szonename.Name = "szonename"
        Me.szonename.Size = New System.Drawing.Size(129, 20)
        Me.szonename.TabIndex = 237
        Me.szonename.Text = "zone"
        '
        'szonecode
        '
        Me.szonecode.Enabled = False
        Me.szonecode.ForeColor = System.Drawing.Color.Purple
        Me.szonecode.Location = New System.Drawing.Point(8, 15)
        Me.szonecode.MaxLength = 11
        Me.szonecode.Name = "szonecode"
        Me.szonecode.Size = New System.Drawing.Size(55, 20)
        Me.szonecode.TabIndex = 235
        Me.szonecode.Text = "Zone ID"
        '
        'Button12
        '
        Me.Button12.Location = New System.Drawing.Point(6, 38)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(190, 21)
        Me.Button12.TabIndex = 46
        Me.Button12.Text = "Register School"
        Me.Button12.UseVisualStyleBackColor = True
        '
        'FTSch
        '
        Me.FTSch.ForeColor = System.Drawing.Color.Purple
        Me.FTSch.Location = New System.Drawing.Point(29, 51)
        Me.FTSch.Name = "FTSch"
        Me.FTSch.Size = New System.Drawing.Size(100, 20)
        Me.FTSch.TabIndex = 40
        Me.FTSch.Text = "Text to search"
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(145, 26)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(60, 45)
        Me.Button11.TabIndex = 41
        Me.Button11.Text = "Select Sch."
        Me.Button11.UseVisualStyleBackColor = True
        '
        'sboard
        '
        Me.sboard.ForeColor = System.Drawing.Color.Purple
        Me.sboard.FormattingEnabled = True
        Me.sboard.Items.AddRange(New Object() {"CBSE", "INTERNATIONAL", "STATE BOARD", "OTHERS"})
        Me.sboard.Location = New System.Drawing.Point(561, 19)
        Me.sboard.Name = "sboard"
        Me.sboard.Size = New System.Drawing.Size(139, 21)
        Me.sboard.TabIndex = 47
        Me.sboard.Text = "Board"
        '
        'spin
        '
        Me.spin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spin.ForeColor = System.Drawing.Color.Purple
        Me.spin.Location = New System.Drawing.Point(29, 26)
        Me.spin.MaxLength = 6
        Me.spin.Name = "spin"
        Me.spin.Size = New System.Drawing.Size(100, 20)
        Me.spin.TabIndex = 39
        Me.spin.Text = "Pin to search"
        Me.spin.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'bteacher
        '
        Me.bteacher.ForeColor = System.Drawing.Color.Purple
        Me.bteacher.Location = New System.Drawing.Point(865, 73)
        Me.bteacher.Name = "bteacher"
        Me.bteacher.Size = New System.Drawing.Size(176, 20)
        Me.bteacher.TabIndex = 53
        Me.bteacher.Text = "Biology Teacher"
        '
        'Label53
        '
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label53.Location = New System.Drawing.Point(737, 74)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(123, 15)
        Me.Label53.TabIndex = 146
        Me.Label53.Text = "Biology Teacher"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cteacher
        '
        Me.cteacher.ForeColor = System.Drawing.Color.Purple
        Me.cteacher.Location = New System.Drawing.Point(865, 50)
        Me.cteacher.Name = "cteacher"
        Me.cteacher.Size = New System.Drawing.Size(176, 20)
        Me.cteacher.TabIndex = 52
        Me.cteacher.Text = "Chemistry Teacher"
        '
        'Label51
        '
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label51.Location = New System.Drawing.Point(736, 51)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(124, 16)
        Me.Label51.TabIndex = 144
        Me.Label51.Text = "Chemistry Teacher"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pteacher
        '
        Me.pteacher.ForeColor = System.Drawing.Color.Purple
        Me.pteacher.Location = New System.Drawing.Point(865, 26)
        Me.pteacher.Name = "pteacher"
        Me.pteacher.Size = New System.Drawing.Size(176, 20)
        Me.pteacher.TabIndex = 51
        Me.pteacher.Text = "Physics Teacher"
        '
        'Label50
        '
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label50.Location = New System.Drawing.Point(737, 25)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(123, 16)
        Me.Label50.TabIndex = 142
        Me.Label50.Text = "Physics Teacher"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'mteacher
        '
        Me.mteacher.ForeColor = System.Drawing.Color.Purple
        Me.mteacher.Location = New System.Drawing.Point(544, 97)
        Me.mteacher.Name = "mteacher"
        Me.mteacher.Size = New System.Drawing.Size(156, 20)
        Me.mteacher.TabIndex = 50
        Me.mteacher.Text = "Mathematics Teacher"
        '
        'Label49
        '
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label49.Location = New System.Drawing.Point(390, 96)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(111, 16)
        Me.Label49.TabIndex = 140
        Me.Label49.Text = "Maths Teacher"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'steacher
        '
        Me.steacher.ForeColor = System.Drawing.Color.Purple
        Me.steacher.Location = New System.Drawing.Point(865, 97)
        Me.steacher.Name = "steacher"
        Me.steacher.Size = New System.Drawing.Size(176, 20)
        Me.steacher.TabIndex = 54
        Me.steacher.Text = "Science Teacher"
        '
        'Label52
        '
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label52.Location = New System.Drawing.Point(739, 95)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(121, 23)
        Me.Label52.TabIndex = 138
        Me.Label52.Text = "Science Teacher"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'sprince
        '
        Me.sprince.ForeColor = System.Drawing.Color.Purple
        Me.sprince.Location = New System.Drawing.Point(544, 72)
        Me.sprince.Name = "sprince"
        Me.sprince.Size = New System.Drawing.Size(156, 20)
        Me.sprince.TabIndex = 49
        Me.sprince.Text = "Principal"
        '
        'Label48
        '
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label48.Location = New System.Drawing.Point(391, 72)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(116, 14)
        Me.Label48.TabIndex = 136
        Me.Label48.Text = "Name of Principal"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'srank
        '
        Me.srank.ForeColor = System.Drawing.Color.Purple
        Me.srank.Location = New System.Drawing.Point(611, 48)
        Me.srank.Name = "srank"
        Me.srank.Size = New System.Drawing.Size(89, 20)
        Me.srank.TabIndex = 48
        Me.srank.Text = "Rank"
        '
        'Label47
        '
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label47.Location = New System.Drawing.Point(391, 50)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(234, 16)
        Me.Label47.TabIndex = 134
        Me.Label47.Text = "Current / Last rank in your school"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label46
        '
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label46.Location = New System.Drawing.Point(391, 24)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(164, 16)
        Me.Label46.TabIndex = 132
        Me.Label46.Text = "Board (School affiliated to)"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'schphone
        '
        Me.schphone.ForeColor = System.Drawing.Color.Purple
        Me.schphone.Location = New System.Drawing.Point(230, 110)
        Me.schphone.MaxLength = 11
        Me.schphone.Name = "schphone"
        Me.schphone.Size = New System.Drawing.Size(141, 20)
        Me.schphone.TabIndex = 45
        Me.schphone.Text = "Phone"
        '
        'Label16
        '
        Me.Label16.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Red
        Me.Label16.Location = New System.Drawing.Point(0, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(18, 137)
        Me.Label16.TabIndex = 95
        Me.Label16.Text = "4"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label43
        '
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label43.Location = New System.Drawing.Point(19, 3)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(377, 18)
        Me.Label43.TabIndex = 86
        Me.Label43.Text = "Details about the School presently studying / Last attented"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'schname
        '
        Me.schname.ForeColor = System.Drawing.Color.Purple
        Me.schname.Location = New System.Drawing.Point(230, 41)
        Me.schname.Name = "schname"
        Me.schname.Size = New System.Drawing.Size(142, 20)
        Me.schname.TabIndex = 42
        Me.schname.Text = "School Name"
        '
        'schadd
        '
        Me.schadd.ForeColor = System.Drawing.Color.Purple
        Me.schadd.Location = New System.Drawing.Point(230, 64)
        Me.schadd.Name = "schadd"
        Me.schadd.Size = New System.Drawing.Size(142, 20)
        Me.schadd.TabIndex = 43
        Me.schadd.Text = "School Address"
        '
        'schcity
        '
        Me.schcity.ForeColor = System.Drawing.Color.Purple
        Me.schcity.Location = New System.Drawing.Point(230, 87)
        Me.schcity.Name = "schcity"
        Me.schcity.Size = New System.Drawing.Size(142, 20)
        Me.schcity.TabIndex = 44
        Me.schcity.Text = "School city / Town"
        '
        'Panel10
        '
        Me.Panel10.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel10.Controls.Add(Me.ts2class)
        Me.Panel10.Controls.Add(Me.ts1class)
        Me.Panel10.Controls.Add(Me.Label65)
        Me.Panel10.Controls.Add(Me.Label61)
        Me.Panel10.Controls.Add(Me.Label60)
        Me.Panel10.Controls.Add(Me.Label54)
        Me.Panel10.Controls.Add(Me.Label55)
        Me.Panel10.Controls.Add(Me.Label56)
        Me.Panel10.Controls.Add(Me.Label57)
        Me.Panel10.Controls.Add(Me.Label58)
        Me.Panel10.Controls.Add(Me.Label59)
        Me.Panel10.Controls.Add(Me.moa2)
        Me.Panel10.Controls.Add(Me.moa1)
        Me.Panel10.Controls.Add(Me.mcn)
        Me.Panel10.Controls.Add(Me.mdes)
        Me.Panel10.Controls.Add(Me.moc)
        Me.Panel10.Controls.Add(Me.moph)
        Me.Panel10.Controls.Add(Me.mac)
        Me.Panel10.Controls.Add(Me.Label45)
        Me.Panel10.Controls.Add(Me.Label44)
        Me.Panel10.Controls.Add(Me.Label42)
        Me.Panel10.Controls.Add(Me.Label41)
        Me.Panel10.Controls.Add(Me.Label39)
        Me.Panel10.Controls.Add(Me.Label31)
        Me.Panel10.Controls.Add(Me.foa2)
        Me.Panel10.Controls.Add(Me.foa1)
        Me.Panel10.Controls.Add(Me.fcn)
        Me.Panel10.Controls.Add(Me.fdes)
        Me.Panel10.Controls.Add(Me.foc)
        Me.Panel10.Controls.Add(Me.foph)
        Me.Panel10.Controls.Add(Me.fac)
        Me.Panel10.Controls.Add(Me.Label30)
        Me.Panel10.Controls.Add(Me.Label28)
        Me.Panel10.Controls.Add(Me.tsib2)
        Me.Panel10.Controls.Add(Me.tsib1)
        Me.Panel10.Controls.Add(Me.Label26)
        Me.Panel10.Controls.Add(Me.Label24)
        Me.Panel10.Controls.Add(Me.Label21)
        Me.Panel10.Controls.Add(Me.Label19)
        Me.Panel10.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel10.Location = New System.Drawing.Point(0, 460)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(1053, 166)
        Me.Panel10.TabIndex = 52
        '
        'ts2class
        '
        Me.ts2class.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ts2class.ForeColor = System.Drawing.Color.Purple
        Me.ts2class.Location = New System.Drawing.Point(266, 43)
        Me.ts2class.MaxLength = 2
        Me.ts2class.Name = "ts2class"
        Me.ts2class.Size = New System.Drawing.Size(36, 22)
        Me.ts2class.TabIndex = 58
        Me.ts2class.Text = "99"
        Me.ts2class.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ts1class
        '
        Me.ts1class.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ts1class.ForeColor = System.Drawing.Color.Purple
        Me.ts1class.Location = New System.Drawing.Point(266, 19)
        Me.ts1class.MaxLength = 2
        Me.ts1class.Name = "ts1class"
        Me.ts1class.Size = New System.Drawing.Size(36, 22)
        Me.ts1class.TabIndex = 56
        Me.ts1class.Text = "99"
        Me.ts1class.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label65
        '
        Me.Label65.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.ForeColor = System.Drawing.Color.Red
        Me.Label65.Location = New System.Drawing.Point(373, 0)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(18, 20)
        Me.Label65.TabIndex = 175
        Me.Label65.Text = "6"
        Me.Label65.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label61
        '
        Me.Label61.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label61.Location = New System.Drawing.Point(947, -2)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(111, 16)
        Me.Label61.TabIndex = 174
        Me.Label61.Text = "Mother"
        Me.Label61.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label60
        '
        Me.Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label60.Location = New System.Drawing.Point(589, -1)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(111, 16)
        Me.Label60.TabIndex = 173
        Me.Label60.Text = "Father"
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label54
        '
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label54.Location = New System.Drawing.Point(773, 134)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(92, 16)
        Me.Label54.TabIndex = 172
        Me.Label54.Text = "Office contact"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label55
        '
        Me.Label55.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label55.Location = New System.Drawing.Point(773, 95)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(92, 16)
        Me.Label55.TabIndex = 171
        Me.Label55.Text = "Office Address"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label56
        '
        Me.Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label56.Location = New System.Drawing.Point(773, 76)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(92, 16)
        Me.Label56.TabIndex = 170
        Me.Label56.Text = "Company name"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label57
        '
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label57.Location = New System.Drawing.Point(773, 57)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(92, 16)
        Me.Label57.TabIndex = 169
        Me.Label57.Text = "Designation"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label58
        '
        Me.Label58.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label58.Location = New System.Drawing.Point(773, 39)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(92, 16)
        Me.Label58.TabIndex = 168
        Me.Label58.Text = "Occupation"
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label59
        '
        Me.Label59.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label59.Location = New System.Drawing.Point(773, 21)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(92, 16)
        Me.Label59.TabIndex = 167
        Me.Label59.Text = "Qualification"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'moa2
        '
        Me.moa2.ForeColor = System.Drawing.Color.Purple
        Me.moa2.Location = New System.Drawing.Point(868, 114)
        Me.moa2.Name = "moa2"
        Me.moa2.Size = New System.Drawing.Size(169, 20)
        Me.moa2.TabIndex = 71
        '
        'moa1
        '
        Me.moa1.ForeColor = System.Drawing.Color.Purple
        Me.moa1.Location = New System.Drawing.Point(868, 95)
        Me.moa1.Name = "moa1"
        Me.moa1.Size = New System.Drawing.Size(169, 20)
        Me.moa1.TabIndex = 70
        '
        'mcn
        '
        Me.mcn.ForeColor = System.Drawing.Color.Purple
        Me.mcn.Location = New System.Drawing.Point(868, 76)
        Me.mcn.Name = "mcn"
        Me.mcn.Size = New System.Drawing.Size(169, 20)
        Me.mcn.TabIndex = 69
        '
        'mdes
        '
        Me.mdes.ForeColor = System.Drawing.Color.Purple
        Me.mdes.Location = New System.Drawing.Point(868, 56)
        Me.mdes.Name = "mdes"
        Me.mdes.Size = New System.Drawing.Size(169, 20)
        Me.mdes.TabIndex = 68
        '
        'moc
        '
        Me.moc.ForeColor = System.Drawing.Color.Purple
        Me.moc.Location = New System.Drawing.Point(868, 36)
        Me.moc.Name = "moc"
        Me.moc.Size = New System.Drawing.Size(169, 20)
        Me.moc.TabIndex = 67
        '
        'moph
        '
        Me.moph.ForeColor = System.Drawing.Color.Purple
        Me.moph.Location = New System.Drawing.Point(868, 134)
        Me.moph.Name = "moph"
        Me.moph.Size = New System.Drawing.Size(169, 20)
        Me.moph.TabIndex = 72
        '
        'mac
        '
        Me.mac.ForeColor = System.Drawing.Color.Purple
        Me.mac.Location = New System.Drawing.Point(868, 17)
        Me.mac.Name = "mac"
        Me.mac.Size = New System.Drawing.Size(169, 20)
        Me.mac.TabIndex = 66
        '
        'Label45
        '
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label45.Location = New System.Drawing.Point(415, 135)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(92, 16)
        Me.Label45.TabIndex = 159
        Me.Label45.Text = "Office contact"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label44
        '
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label44.Location = New System.Drawing.Point(415, 96)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(92, 16)
        Me.Label44.TabIndex = 158
        Me.Label44.Text = "Office Address"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label42
        '
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label42.Location = New System.Drawing.Point(415, 77)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(92, 16)
        Me.Label42.TabIndex = 157
        Me.Label42.Text = "Company name"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label41
        '
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label41.Location = New System.Drawing.Point(415, 58)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(92, 16)
        Me.Label41.TabIndex = 156
        Me.Label41.Text = "Designation"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label39
        '
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label39.Location = New System.Drawing.Point(415, 40)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(92, 16)
        Me.Label39.TabIndex = 155
        Me.Label39.Text = "Occupation"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label31
        '
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label31.Location = New System.Drawing.Point(415, 22)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(92, 16)
        Me.Label31.TabIndex = 154
        Me.Label31.Text = "Qualification"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'foa2
        '
        Me.foa2.ForeColor = System.Drawing.Color.Purple
        Me.foa2.Location = New System.Drawing.Point(510, 115)
        Me.foa2.Name = "foa2"
        Me.foa2.Size = New System.Drawing.Size(190, 20)
        Me.foa2.TabIndex = 64
        '
        'foa1
        '
        Me.foa1.ForeColor = System.Drawing.Color.Purple
        Me.foa1.Location = New System.Drawing.Point(510, 96)
        Me.foa1.Name = "foa1"
        Me.foa1.Size = New System.Drawing.Size(190, 20)
        Me.foa1.TabIndex = 63
        '
        'fcn
        '
        Me.fcn.ForeColor = System.Drawing.Color.Purple
        Me.fcn.Location = New System.Drawing.Point(510, 77)
        Me.fcn.Name = "fcn"
        Me.fcn.Size = New System.Drawing.Size(190, 20)
        Me.fcn.TabIndex = 62
        '
        'fdes
        '
        Me.fdes.ForeColor = System.Drawing.Color.Purple
        Me.fdes.Location = New System.Drawing.Point(510, 57)
        Me.fdes.Name = "fdes"
        Me.fdes.Size = New System.Drawing.Size(190, 20)
        Me.fdes.TabIndex = 61
        '
        'foc
        '
        Me.foc.ForeColor = System.Drawing.Color.Purple
        Me.foc.Location = New System.Drawing.Point(510, 37)
        Me.foc.Name = "foc"
        Me.foc.Size = New System.Drawing.Size(190, 20)
        Me.foc.TabIndex = 60
        '
        'foph
        '
        Me.foph.ForeColor = System.Drawing.Color.Purple
        Me.foph.Location = New System.Drawing.Point(510, 135)
        Me.foph.Name = "foph"
        Me.foph.Size = New System.Drawing.Size(190, 20)
        Me.foph.TabIndex = 65
        '
        'fac
        '
        Me.fac.ForeColor = System.Drawing.Color.Purple
        Me.fac.Location = New System.Drawing.Point(510, 18)
        Me.fac.Name = "fac"
        Me.fac.Size = New System.Drawing.Size(190, 20)
        Me.fac.TabIndex = 59
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label30.Location = New System.Drawing.Point(390, 2)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(111, 16)
        Me.Label30.TabIndex = 146
        Me.Label30.Text = "Details of Parents"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label28.Location = New System.Drawing.Point(208, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(133, 20)
        Me.Label28.TabIndex = 141
        Me.Label28.Text = "Class in AY (2013-14)"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tsib2
        '
        Me.tsib2.ForeColor = System.Drawing.Color.Purple
        Me.tsib2.Location = New System.Drawing.Point(100, 43)
        Me.tsib2.Name = "tsib2"
        Me.tsib2.Size = New System.Drawing.Size(120, 20)
        Me.tsib2.TabIndex = 57
        Me.tsib2.Text = "Brother / Sister"
        '
        'tsib1
        '
        Me.tsib1.ForeColor = System.Drawing.Color.Purple
        Me.tsib1.Location = New System.Drawing.Point(100, 20)
        Me.tsib1.Name = "tsib1"
        Me.tsib1.Size = New System.Drawing.Size(120, 20)
        Me.tsib1.TabIndex = 55
        Me.tsib1.Text = "Brother / Sister"
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label26.Location = New System.Drawing.Point(40, 43)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(64, 14)
        Me.Label26.TabIndex = 138
        Me.Label26.Text = "Name 2"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label24.Location = New System.Drawing.Point(41, 21)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(64, 14)
        Me.Label24.TabIndex = 137
        Me.Label24.Text = "Name 1"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label21.Location = New System.Drawing.Point(16, 2)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(141, 18)
        Me.Label21.TabIndex = 97
        Me.Label21.Text = "Details about Sibiling"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label19
        '
        Me.Label19.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Red
        Me.Label19.Location = New System.Drawing.Point(0, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(18, 166)
        Me.Label19.TabIndex = 96
        Me.Label19.Text = "5"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel3
        '
        Me.Panel3.AutoScroll = True
        Me.Panel3.AutoSize = True
        Me.Panel3.Controls.Add(Me.Panel12)
        Me.Panel3.Controls.Add(Me.Panel11)
        Me.Panel3.Controls.Add(Me.Panel10)
        Me.Panel3.Controls.Add(Me.Panel9)
        Me.Panel3.Controls.Add(Me.Panel8)
        Me.Panel3.Controls.Add(Me.Panel7)
        Me.Panel3.Controls.Add(Me.Panel6)
        Me.Panel3.Controls.Add(Me.Panel5)
        Me.Panel3.Controls.Add(Me.Panel4)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(150, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1070, 750)
        Me.Panel3.TabIndex = 2
        '
        'Panel12
        '
        Me.Panel12.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel12.Controls.Add(Me.wac)
        Me.Panel12.Controls.Add(Me.Label76)
        Me.Panel12.Controls.Add(Me.tsid)
        Me.Panel12.Controls.Add(Me.Label18)
        Me.Panel12.Controls.Add(Me.tregby)
        Me.Panel12.Controls.Add(Me.tbill)
        Me.Panel12.Controls.Add(Me.Label79)
        Me.Panel12.Controls.Add(Me.tregno)
        Me.Panel12.Controls.Add(Me.Label77)
        Me.Panel12.Controls.Add(Me.Button3)
        Me.Panel12.Controls.Add(Me.Button2)
        Me.Panel12.Controls.Add(Me.Label75)
        Me.Panel12.Controls.Add(Me.Label74)
        Me.Panel12.Controls.Add(Me.Label73)
        Me.Panel12.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel12.Location = New System.Drawing.Point(0, 756)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(1053, 71)
        Me.Panel12.TabIndex = 54
        '
        'wac
        '
        Me.wac.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.wac.ForeColor = System.Drawing.Color.DeepPink
        Me.wac.Location = New System.Drawing.Point(539, 40)
        Me.wac.Name = "wac"
        Me.wac.Size = New System.Drawing.Size(216, 16)
        Me.wac.TabIndex = 168
        Me.wac.Text = "WAC"
        Me.wac.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label76
        '
        Me.Label76.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label76.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label76.Location = New System.Drawing.Point(420, 40)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(115, 17)
        Me.Label76.TabIndex = 167
        Me.Label76.Text = "Web Access Code"
        Me.Label76.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tsid
        '
        Me.tsid.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsid.ForeColor = System.Drawing.Color.DeepPink
        Me.tsid.Location = New System.Drawing.Point(323, 20)
        Me.tsid.Name = "tsid"
        Me.tsid.Size = New System.Drawing.Size(105, 16)
        Me.tsid.TabIndex = 166
        Me.tsid.Text = "SID"
        Me.tsid.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label18.Location = New System.Drawing.Point(245, 20)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(76, 17)
        Me.Label18.TabIndex = 165
        Me.Label18.Text = "Unique SID"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tregby
        '
        Me.tregby.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tregby.ForeColor = System.Drawing.Color.DeepPink
        Me.tregby.Location = New System.Drawing.Point(127, 21)
        Me.tregby.Name = "tregby"
        Me.tregby.Size = New System.Drawing.Size(105, 16)
        Me.tregby.TabIndex = 164
        Me.tregby.Text = "Regby"
        Me.tregby.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbill
        '
        Me.tbill.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbill.ForeColor = System.Drawing.Color.DeepPink
        Me.tbill.Location = New System.Drawing.Point(901, 18)
        Me.tbill.Name = "tbill"
        Me.tbill.Size = New System.Drawing.Size(136, 16)
        Me.tbill.TabIndex = 163
        Me.tbill.Text = "Receipt Number"
        Me.tbill.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label79
        '
        Me.Label79.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label79.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label79.Location = New System.Drawing.Point(759, 18)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(142, 17)
        Me.Label79.TabIndex = 162
        Me.Label79.Text = "Acknowledgement No"
        Me.Label79.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tregno
        '
        Me.tregno.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tregno.ForeColor = System.Drawing.Color.DeepPink
        Me.tregno.Location = New System.Drawing.Point(537, 18)
        Me.tregno.Name = "tregno"
        Me.tregno.Size = New System.Drawing.Size(216, 16)
        Me.tregno.TabIndex = 161
        Me.tregno.Text = "19 digit Registration Number"
        Me.tregno.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label77
        '
        Me.Label77.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label77.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label77.Location = New System.Drawing.Point(434, 18)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(97, 17)
        Me.Label77.TabIndex = 160
        Me.Label77.Text = "Registration No"
        Me.Label77.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(922, 40)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(98, 28)
        Me.Button3.TabIndex = 87
        Me.Button3.Text = "Email Hallticket"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(821, 40)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(95, 28)
        Me.Button2.TabIndex = 86
        Me.Button2.Text = "Print Hallticket"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Label75
        '
        Me.Label75.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label75.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label75.Location = New System.Drawing.Point(37, 21)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(91, 17)
        Me.Label75.TabIndex = 114
        Me.Label75.Text = "Registered by"
        Me.Label75.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label74
        '
        Me.Label74.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label74.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label74.Location = New System.Drawing.Point(24, 0)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(105, 17)
        Me.Label74.TabIndex = 113
        Me.Label74.Text = "Technical details"
        Me.Label74.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label73
        '
        Me.Label73.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label73.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label73.ForeColor = System.Drawing.Color.Red
        Me.Label73.Location = New System.Drawing.Point(0, 0)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(25, 71)
        Me.Label73.TabIndex = 112
        Me.Label73.Text = "10"
        Me.Label73.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel11
        '
        Me.Panel11.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(218, Byte), Integer))
        Me.Panel11.Controls.Add(Me.GroupBox9)
        Me.Panel11.Controls.Add(Me.GroupBox8)
        Me.Panel11.Controls.Add(Me.tform)
        Me.Panel11.Controls.Add(Me.Label80)
        Me.Panel11.Controls.Add(Me.Button4)
        Me.Panel11.Controls.Add(Me.Button1)
        Me.Panel11.Controls.Add(Me.gpdd)
        Me.Panel11.Controls.Add(Me.GroupBox6)
        Me.Panel11.Controls.Add(Me.testfee)
        Me.Panel11.Controls.Add(Me.Label69)
        Me.Panel11.Controls.Add(Me.Label68)
        Me.Panel11.Controls.Add(Me.Label67)
        Me.Panel11.Controls.Add(Me.Label66)
        Me.Panel11.Controls.Add(Me.Label64)
        Me.Panel11.Controls.Add(Me.Label62)
        Me.Panel11.Controls.Add(Me.Label63)
        Me.Panel11.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel11.Location = New System.Drawing.Point(0, 626)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(1053, 130)
        Me.Panel11.TabIndex = 53
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.GroupBox5)
        Me.GroupBox9.Controls.Add(Me.coachsince)
        Me.GroupBox9.Controls.Add(Me.coachname)
        Me.GroupBox9.Location = New System.Drawing.Point(320, 22)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(273, 74)
        Me.GroupBox9.TabIndex = 74
        Me.GroupBox9.TabStop = False
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.rbcn)
        Me.GroupBox5.Controls.Add(Me.rbcy)
        Me.GroupBox5.Location = New System.Drawing.Point(6, 9)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(96, 32)
        Me.GroupBox5.TabIndex = 75
        Me.GroupBox5.TabStop = False
        '
        'rbcn
        '
        Me.rbcn.AutoSize = True
        Me.rbcn.Location = New System.Drawing.Point(56, 11)
        Me.rbcn.Name = "rbcn"
        Me.rbcn.Size = New System.Drawing.Size(39, 17)
        Me.rbcn.TabIndex = 2
        Me.rbcn.TabStop = True
        Me.rbcn.Text = "No"
        Me.rbcn.UseVisualStyleBackColor = True
        '
        'rbcy
        '
        Me.rbcy.AutoSize = True
        Me.rbcy.Location = New System.Drawing.Point(6, 11)
        Me.rbcy.Name = "rbcy"
        Me.rbcy.Size = New System.Drawing.Size(43, 17)
        Me.rbcy.TabIndex = 1
        Me.rbcy.TabStop = True
        Me.rbcy.Text = "Yes"
        Me.rbcy.UseVisualStyleBackColor = True
        '
        'coachsince
        '
        Me.coachsince.ForeColor = System.Drawing.Color.Purple
        Me.coachsince.Location = New System.Drawing.Point(112, 17)
        Me.coachsince.Name = "coachsince"
        Me.coachsince.Size = New System.Drawing.Size(152, 20)
        Me.coachsince.TabIndex = 76
        Me.coachsince.Text = "Since"
        '
        'coachname
        '
        Me.coachname.ForeColor = System.Drawing.Color.Purple
        Me.coachname.Location = New System.Drawing.Point(10, 47)
        Me.coachname.Name = "coachname"
        Me.coachname.Size = New System.Drawing.Size(254, 20)
        Me.coachname.TabIndex = 77
        Me.coachname.Text = "Name of coaching centre"
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.CheckBox1)
        Me.GroupBox8.Controls.Add(Me.CheckBox6)
        Me.GroupBox8.Controls.Add(Me.CheckBox9)
        Me.GroupBox8.Controls.Add(Me.CheckBox2)
        Me.GroupBox8.Controls.Add(Me.CheckBox5)
        Me.GroupBox8.Controls.Add(Me.tothers)
        Me.GroupBox8.Controls.Add(Me.CheckBox3)
        Me.GroupBox8.Controls.Add(Me.CheckBox4)
        Me.GroupBox8.Location = New System.Drawing.Point(29, 23)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(243, 81)
        Me.GroupBox8.TabIndex = 73
        Me.GroupBox8.TabStop = False
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(3, 11)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(55, 17)
        Me.CheckBox1.TabIndex = 1
        Me.CheckBox1.Text = "NTSE"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'CheckBox6
        '
        Me.CheckBox6.AutoSize = True
        Me.CheckBox6.Location = New System.Drawing.Point(2, 30)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(56, 17)
        Me.CheckBox6.TabIndex = 4
        Me.CheckBox6.Text = "MTSE"
        Me.CheckBox6.UseVisualStyleBackColor = True
        '
        'CheckBox9
        '
        Me.CheckBox9.AutoSize = True
        Me.CheckBox9.Location = New System.Drawing.Point(3, 49)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.Size = New System.Drawing.Size(47, 17)
        Me.CheckBox9.TabIndex = 7
        Me.CheckBox9.Text = "SAT"
        Me.CheckBox9.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(64, 10)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(59, 17)
        Me.CheckBox2.TabIndex = 2
        Me.CheckBox2.Text = "JSTSE"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'CheckBox5
        '
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.Location = New System.Drawing.Point(64, 29)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(54, 17)
        Me.CheckBox5.TabIndex = 5
        Me.CheckBox5.Text = "KVPY"
        Me.CheckBox5.UseVisualStyleBackColor = True
        '
        'tothers
        '
        Me.tothers.ForeColor = System.Drawing.Color.Purple
        Me.tothers.Location = New System.Drawing.Point(64, 49)
        Me.tothers.Name = "tothers"
        Me.tothers.Size = New System.Drawing.Size(172, 20)
        Me.tothers.TabIndex = 8
        Me.tothers.Text = "Others"
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Location = New System.Drawing.Point(129, 11)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(61, 17)
        Me.CheckBox3.TabIndex = 3
        Me.CheckBox3.Text = "SSTSE"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Location = New System.Drawing.Point(129, 29)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(74, 17)
        Me.CheckBox4.TabIndex = 6
        Me.CheckBox4.Text = "Olympiads"
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'tform
        '
        Me.tform.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tform.ForeColor = System.Drawing.Color.Purple
        Me.tform.Location = New System.Drawing.Point(703, 74)
        Me.tform.Name = "tform"
        Me.tform.Size = New System.Drawing.Size(87, 22)
        Me.tform.TabIndex = 80
        Me.tform.Text = "Form"
        '
        'Label80
        '
        Me.Label80.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label80.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label80.Location = New System.Drawing.Point(638, 77)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(68, 17)
        Me.Label80.TabIndex = 164
        Me.Label80.Text = "Form No."
        Me.Label80.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(922, 100)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(98, 28)
        Me.Button4.TabIndex = 88
        Me.Button4.Text = "Refresh"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(821, 100)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(95, 28)
        Me.Button1.TabIndex = 85
        Me.Button1.Text = "Save"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'gpdd
        '
        Me.gpdd.Controls.Add(Me.cbank)
        Me.gpdd.Controls.Add(Me.insdated)
        Me.gpdd.Controls.Add(Me.Label72)
        Me.gpdd.Controls.Add(Me.Label71)
        Me.gpdd.Controls.Add(Me.insno)
        Me.gpdd.Controls.Add(Me.Label70)
        Me.gpdd.Enabled = False
        Me.gpdd.Location = New System.Drawing.Point(812, 4)
        Me.gpdd.Name = "gpdd"
        Me.gpdd.Size = New System.Drawing.Size(231, 88)
        Me.gpdd.TabIndex = 81
        Me.gpdd.TabStop = False
        '
        'cbank
        '
        Me.cbank.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbank.FormattingEnabled = True
        Me.cbank.Location = New System.Drawing.Point(53, 61)
        Me.cbank.Name = "cbank"
        Me.cbank.Size = New System.Drawing.Size(172, 20)
        Me.cbank.TabIndex = 185
        '
        'insdated
        '
        Me.insdated.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.insdated.ForeColor = System.Drawing.Color.Purple
        Me.insdated.Location = New System.Drawing.Point(53, 33)
        Me.insdated.MaxLength = 8
        Me.insdated.Name = "insdated"
        Me.insdated.Size = New System.Drawing.Size(149, 22)
        Me.insdated.TabIndex = 83
        Me.insdated.Text = "ddmmyyyy"
        '
        'Label72
        '
        Me.Label72.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label72.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label72.Location = New System.Drawing.Point(3, 61)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(50, 16)
        Me.Label72.TabIndex = 184
        Me.Label72.Text = "Bank"
        Me.Label72.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label71
        '
        Me.Label71.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label71.Location = New System.Drawing.Point(6, 35)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(50, 16)
        Me.Label71.TabIndex = 175
        Me.Label71.Text = "Dated."
        Me.Label71.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'insno
        '
        Me.insno.ForeColor = System.Drawing.Color.Purple
        Me.insno.Location = New System.Drawing.Point(53, 10)
        Me.insno.Name = "insno"
        Me.insno.Size = New System.Drawing.Size(149, 20)
        Me.insno.TabIndex = 82
        Me.insno.Text = "Inst. No"
        '
        'Label70
        '
        Me.Label70.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label70.Location = New System.Drawing.Point(11, 12)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(33, 16)
        Me.Label70.TabIndex = 173
        Me.Label70.Text = "No."
        Me.Label70.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.rbdd)
        Me.GroupBox6.Controls.Add(Me.rbcash)
        Me.GroupBox6.Location = New System.Drawing.Point(635, 40)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(169, 32)
        Me.GroupBox6.TabIndex = 79
        Me.GroupBox6.TabStop = False
        '
        'rbdd
        '
        Me.rbdd.AutoSize = True
        Me.rbdd.Location = New System.Drawing.Point(68, 11)
        Me.rbdd.Name = "rbdd"
        Me.rbdd.Size = New System.Drawing.Size(91, 17)
        Me.rbdd.TabIndex = 1
        Me.rbdd.TabStop = True
        Me.rbdd.Text = "DD/Pay order"
        Me.rbdd.UseVisualStyleBackColor = True
        '
        'rbcash
        '
        Me.rbcash.AutoSize = True
        Me.rbcash.Location = New System.Drawing.Point(6, 11)
        Me.rbcash.Name = "rbcash"
        Me.rbcash.Size = New System.Drawing.Size(49, 17)
        Me.rbcash.TabIndex = 0
        Me.rbcash.TabStop = True
        Me.rbcash.Text = "Cash"
        Me.rbcash.UseVisualStyleBackColor = True
        '
        'testfee
        '
        Me.testfee.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.testfee.ForeColor = System.Drawing.Color.Purple
        Me.testfee.Location = New System.Drawing.Point(716, 19)
        Me.testfee.Name = "testfee"
        Me.testfee.Size = New System.Drawing.Size(74, 22)
        Me.testfee.TabIndex = 78
        Me.testfee.Text = "Test Fee"
        '
        'Label69
        '
        Me.Label69.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label69.Location = New System.Drawing.Point(654, 22)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(74, 16)
        Me.Label69.TabIndex = 179
        Me.Label69.Text = "Fee Paid"
        Me.Label69.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label68
        '
        Me.Label68.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label68.Location = New System.Drawing.Point(624, 5)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(109, 16)
        Me.Label68.TabIndex = 178
        Me.Label68.Text = "Payment Details"
        Me.Label68.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label67
        '
        Me.Label67.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label67.ForeColor = System.Drawing.Color.Red
        Me.Label67.Location = New System.Drawing.Point(607, 4)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(18, 20)
        Me.Label67.TabIndex = 177
        Me.Label67.Text = "9"
        Me.Label67.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label66
        '
        Me.Label66.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.ForeColor = System.Drawing.Color.Red
        Me.Label66.Location = New System.Drawing.Point(296, 3)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(18, 20)
        Me.Label66.TabIndex = 176
        Me.Label66.Text = "8"
        Me.Label66.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label64
        '
        Me.Label64.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label64.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.ForeColor = System.Drawing.Color.Red
        Me.Label64.Location = New System.Drawing.Point(0, 0)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(18, 130)
        Me.Label64.TabIndex = 111
        Me.Label64.Text = "7"
        Me.Label64.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label62
        '
        Me.Label62.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label62.Location = New System.Drawing.Point(314, 3)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(268, 23)
        Me.Label62.TabIndex = 107
        Me.Label62.Text = "Are you taking any specialised coaching"
        Me.Label62.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label63
        '
        Me.Label63.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label63.Location = New System.Drawing.Point(19, 3)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(155, 17)
        Me.Label63.TabIndex = 101
        Me.Label63.Text = "Scholastic achievements"
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Reg15
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1370, 750)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "Reg15"
        Me.Text = "New Registration Screen"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel4.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel12.ResumeLayout(False)
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.gpdd.ResumeLayout(False)
        Me.gpdd.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
