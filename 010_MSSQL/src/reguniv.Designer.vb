<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class reguniv
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.ts1 = New System.Windows.Forms.TextBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.totherrank = New System.Windows.Forms.TextBox()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.tothercoach = New System.Windows.Forms.TextBox()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.scoreap = New System.Windows.Forms.TextBox()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.scoresats = New System.Windows.Forms.TextBox()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.scoretoefl = New System.Windows.Forms.TextBox()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.scoresatr = New System.Windows.Forms.TextBox()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.tmmail = New System.Windows.Forms.TextBox()
        Me.tfmail = New System.Windows.Forms.TextBox()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.tmmobile = New System.Windows.Forms.TextBox()
        Me.tfmobile = New System.Windows.Forms.TextBox()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.tmotel = New System.Windows.Forms.TextBox()
        Me.tfotel = New System.Windows.Forms.TextBox()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.tmoadd = New System.Windows.Forms.TextBox()
        Me.tfoadd = New System.Windows.Forms.TextBox()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.tmcomp = New System.Windows.Forms.TextBox()
        Me.tfcompany = New System.Windows.Forms.TextBox()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.tmdesig = New System.Windows.Forms.TextBox()
        Me.tfdesig = New System.Windows.Forms.TextBox()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.tmocc = New System.Windows.Forms.TextBox()
        Me.tfoccu = New System.Windows.Forms.TextBox()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.tmqual = New System.Windows.Forms.TextBox()
        Me.tfqual = New System.Windows.Forms.TextBox()
        Me.tfname = New System.Windows.Forms.TextBox()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.tmname = New System.Windows.Forms.TextBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.tfincome = New System.Windows.Forms.TextBox()
        Me.tmincome = New System.Windows.Forms.TextBox()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.tsib1c = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.tsibc = New System.Windows.Forms.TextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.tsib1 = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.tsib = New System.Windows.Forms.TextBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.ttoday = New System.Windows.Forms.TextBox()
        Me.cbank = New System.Windows.Forms.ComboBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.trby = New System.Windows.Forms.TextBox()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.cmode = New System.Windows.Forms.ComboBox()
        Me.i4 = New System.Windows.Forms.TextBox()
        Me.i3 = New System.Windows.Forms.TextBox()
        Me.i2 = New System.Windows.Forms.TextBox()
        Me.i1 = New System.Windows.Forms.TextBox()
        Me.i8 = New System.Windows.Forms.TextBox()
        Me.i6 = New System.Windows.Forms.TextBox()
        Me.i7 = New System.Windows.Forms.TextBox()
        Me.i5 = New System.Windows.Forms.TextBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.n6 = New System.Windows.Forms.TextBox()
        Me.famount = New System.Windows.Forms.TextBox()
        Me.n5 = New System.Windows.Forms.TextBox()
        Me.n4 = New System.Windows.Forms.TextBox()
        Me.n2 = New System.Windows.Forms.TextBox()
        Me.n3 = New System.Windows.Forms.TextBox()
        Me.n1 = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.schdist = New System.Windows.Forms.ComboBox()
        Me.sboard = New System.Windows.Forms.TextBox()
        Me.schPO = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.FTSch = New System.Windows.Forms.TextBox()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.szonecode = New System.Windows.Forms.TextBox()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.sstate = New System.Windows.Forms.ComboBox()
        Me.szonename = New System.Windows.Forms.TextBox()
        Me.scity = New System.Windows.Forms.TextBox()
        Me.sadd = New System.Windows.Forms.TextBox()
        Me.sname = New System.Windows.Forms.TextBox()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.sp4 = New System.Windows.Forms.TextBox()
        Me.sp3 = New System.Windows.Forms.TextBox()
        Me.sp2 = New System.Windows.Forms.TextBox()
        Me.sp1 = New System.Windows.Forms.TextBox()
        Me.sp6 = New System.Windows.Forms.TextBox()
        Me.sp5 = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.ccity = New System.Windows.Forms.TextBox()
        Me.state = New System.Windows.Forms.ComboBox()
        Me.add2 = New System.Windows.Forms.TextBox()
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
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.pmob = New System.Windows.Forms.TextBox()
        Me.prno = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.cstream = New System.Windows.Forms.ComboBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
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
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.peno = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.lmark2 = New System.Windows.Forms.TextBox()
        Me.lmark1 = New System.Windows.Forms.TextBox()
        Me.lclass2 = New System.Windows.Forms.TextBox()
        Me.lclass1 = New System.Windows.Forms.TextBox()
        Me.lmark = New System.Windows.Forms.TextBox()
        Me.lclass = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.s = New System.Windows.Forms.TextBox()
        Me.Button8 = New System.Windows.Forms.Button()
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
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Panel7 = New System.Windows.Forms.Panel()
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
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Button21 = New System.Windows.Forms.Button()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.Panel1.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.regnobox.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.Controls.Add(Me.Panel11)
        Me.Panel1.Controls.Add(Me.Panel10)
        Me.Panel1.Controls.Add(Me.Panel6)
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Controls.Add(Me.Panel9)
        Me.Panel1.Controls.Add(Me.Panel8)
        Me.Panel1.Controls.Add(Me.Panel7)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.ForeColor = System.Drawing.Color.Transparent
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1016, 746)
        Me.Panel1.TabIndex = 0
        '
        'Panel11
        '
        Me.Panel11.Controls.Add(Me.GroupBox10)
        Me.Panel11.Controls.Add(Me.Label86)
        Me.Panel11.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel11.Location = New System.Drawing.Point(0, 1063)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(999, 148)
        Me.Panel11.TabIndex = 127
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.ts1)
        Me.GroupBox10.Controls.Add(Me.Button3)
        Me.GroupBox10.Controls.Add(Me.Button2)
        Me.GroupBox10.Controls.Add(Me.Button1)
        Me.GroupBox10.Controls.Add(Me.totherrank)
        Me.GroupBox10.Controls.Add(Me.Label93)
        Me.GroupBox10.Controls.Add(Me.Label92)
        Me.GroupBox10.Controls.Add(Me.tothercoach)
        Me.GroupBox10.Controls.Add(Me.Label91)
        Me.GroupBox10.Controls.Add(Me.Label90)
        Me.GroupBox10.Controls.Add(Me.scoreap)
        Me.GroupBox10.Controls.Add(Me.Label89)
        Me.GroupBox10.Controls.Add(Me.scoresats)
        Me.GroupBox10.Controls.Add(Me.Label88)
        Me.GroupBox10.Controls.Add(Me.scoretoefl)
        Me.GroupBox10.Controls.Add(Me.Label87)
        Me.GroupBox10.Controls.Add(Me.scoresatr)
        Me.GroupBox10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GroupBox10.Location = New System.Drawing.Point(19, 8)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(977, 127)
        Me.GroupBox10.TabIndex = 60
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Have you appeared for"
        '
        'ts1
        '
        Me.ts1.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.ts1.Location = New System.Drawing.Point(561, 46)
        Me.ts1.MaxLength = 4
        Me.ts1.Name = "ts1"
        Me.ts1.Size = New System.Drawing.Size(71, 21)
        Me.ts1.TabIndex = 132
        Me.ts1.Text = "YYYY"
        Me.ts1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.Lavender
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ForeColor = System.Drawing.Color.DarkBlue
        Me.Button3.Location = New System.Drawing.Point(422, 79)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(100, 25)
        Me.Button3.TabIndex = 124
        Me.Button3.Text = "REFRESH"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.Lavender
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.DarkBlue
        Me.Button2.Location = New System.Drawing.Point(525, 79)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(100, 25)
        Me.Button2.TabIndex = 123
        Me.Button2.Text = "EMail"
        Me.Button2.UseVisualStyleBackColor = False
        Me.Button2.Visible = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Lavender
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.DarkBlue
        Me.Button1.Location = New System.Drawing.Point(319, 79)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(100, 25)
        Me.Button1.TabIndex = 122
        Me.Button1.Text = "PRINT"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'totherrank
        '
        Me.totherrank.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.totherrank.Location = New System.Drawing.Point(755, 43)
        Me.totherrank.MaxLength = 13
        Me.totherrank.Name = "totherrank"
        Me.totherrank.Size = New System.Drawing.Size(68, 21)
        Me.totherrank.TabIndex = 136
        '
        'Label93
        '
        Me.Label93.AutoSize = True
        Me.Label93.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label93.ForeColor = System.Drawing.Color.Black
        Me.Label93.Location = New System.Drawing.Point(664, 46)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(88, 15)
        Me.Label93.TabIndex = 15
        Me.Label93.Text = "Over all rank"
        '
        'Label92
        '
        Me.Label92.AutoSize = True
        Me.Label92.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label92.ForeColor = System.Drawing.Color.Black
        Me.Label92.Location = New System.Drawing.Point(515, 46)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(43, 15)
        Me.Label92.TabIndex = 13
        Me.Label92.Text = "Since"
        '
        'tothercoach
        '
        Me.tothercoach.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.tothercoach.Location = New System.Drawing.Point(755, 18)
        Me.tothercoach.MaxLength = 32767
        Me.tothercoach.Name = "tothercoach"
        Me.tothercoach.Size = New System.Drawing.Size(215, 21)
        Me.tothercoach.TabIndex = 131
        '
        'Label91
        '
        Me.Label91.AutoSize = True
        Me.Label91.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label91.ForeColor = System.Drawing.Color.Black
        Me.Label91.Location = New System.Drawing.Point(513, 22)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(241, 15)
        Me.Label91.TabIndex = 12
        Me.Label91.Text = "Name of any other coaching Institute"
        '
        'Label90
        '
        Me.Label90.AutoSize = True
        Me.Label90.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label90.ForeColor = System.Drawing.Color.Black
        Me.Label90.Location = New System.Drawing.Point(360, 43)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(65, 15)
        Me.Label90.TabIndex = 11
        Me.Label90.Text = "AP Score"
        '
        'scoreap
        '
        Me.scoreap.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.scoreap.Location = New System.Drawing.Point(430, 40)
        Me.scoreap.MaxLength = 13
        Me.scoreap.Name = "scoreap"
        Me.scoreap.Size = New System.Drawing.Size(72, 21)
        Me.scoreap.TabIndex = 130
        '
        'Label89
        '
        Me.Label89.AutoSize = True
        Me.Label89.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label89.ForeColor = System.Drawing.Color.Black
        Me.Label89.Location = New System.Drawing.Point(78, 40)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(125, 15)
        Me.Label89.TabIndex = 9
        Me.Label89.Text = "SAT Subject Score"
        '
        'scoresats
        '
        Me.scoresats.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.scoresats.Location = New System.Drawing.Point(209, 40)
        Me.scoresats.MaxLength = 13
        Me.scoresats.Name = "scoresats"
        Me.scoresats.Size = New System.Drawing.Size(72, 21)
        Me.scoresats.TabIndex = 128
        '
        'Label88
        '
        Me.Label88.AutoSize = True
        Me.Label88.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label88.ForeColor = System.Drawing.Color.Black
        Me.Label88.Location = New System.Drawing.Point(333, 22)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(91, 15)
        Me.Label88.TabIndex = 7
        Me.Label88.Text = "TOEFL Score"
        '
        'scoretoefl
        '
        Me.scoretoefl.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.scoretoefl.Location = New System.Drawing.Point(430, 18)
        Me.scoretoefl.MaxLength = 13
        Me.scoretoefl.Name = "scoretoefl"
        Me.scoretoefl.Size = New System.Drawing.Size(72, 21)
        Me.scoretoefl.TabIndex = 129
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label87.ForeColor = System.Drawing.Color.Black
        Me.Label87.Location = New System.Drawing.Point(62, 21)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(146, 15)
        Me.Label87.TabIndex = 5
        Me.Label87.Text = "SAT Reasoning Score"
        '
        'scoresatr
        '
        Me.scoresatr.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.scoresatr.Location = New System.Drawing.Point(209, 18)
        Me.scoresatr.MaxLength = 13
        Me.scoresatr.Name = "scoresatr"
        Me.scoresatr.Size = New System.Drawing.Size(72, 21)
        Me.scoresatr.TabIndex = 127
        '
        'Label86
        '
        Me.Label86.AutoSize = True
        Me.Label86.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label86.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label86.Location = New System.Drawing.Point(3, 6)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(17, 17)
        Me.Label86.TabIndex = 59
        Me.Label86.Text = "7"
        '
        'Panel10
        '
        Me.Panel10.Controls.Add(Me.GroupBox9)
        Me.Panel10.Controls.Add(Me.Label57)
        Me.Panel10.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel10.Location = New System.Drawing.Point(0, 720)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(999, 343)
        Me.Panel10.TabIndex = 126
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.TableLayoutPanel1)
        Me.GroupBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GroupBox9.Location = New System.Drawing.Point(20, 5)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(995, 331)
        Me.GroupBox9.TabIndex = 59
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Details about Parents"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.AutoSize = True
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 31.67939!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 68.32061!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 491.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.tmmail, 2, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.tfmail, 1, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.Label84, 0, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.tmmobile, 2, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.tfmobile, 1, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.Label83, 0, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.tmotel, 2, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.tfotel, 1, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.Label82, 0, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.tmoadd, 2, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.tfoadd, 1, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.Label81, 0, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.tmcomp, 2, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.tfcompany, 1, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.Label80, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.tmdesig, 2, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.tfdesig, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Label79, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.tmocc, 2, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.tfoccu, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label78, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.tmqual, 2, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.tfqual, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.tfname, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label76, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label75, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label74, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label73, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label77, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.tmname, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label56, 0, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.tfincome, 1, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.tmincome, 2, 10)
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
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1002, 303)
        Me.TableLayoutPanel1.TabIndex = 97
        '
        'tmmail
        '
        Me.tmmail.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.tmmail.Location = New System.Drawing.Point(513, 256)
        Me.tmmail.MaxLength = 32767
        Me.tmmail.Name = "tmmail"
        Me.tmmail.Size = New System.Drawing.Size(221, 21)
        Me.tmmail.TabIndex = 127
        '
        'tfmail
        '
        Me.tfmail.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.tfmail.Location = New System.Drawing.Point(164, 256)
        Me.tfmail.MaxLength = 32767
        Me.tfmail.Name = "tfmail"
        Me.tfmail.Size = New System.Drawing.Size(221, 21)
        Me.tfmail.TabIndex = 114
        '
        'Label84
        '
        Me.Label84.AutoSize = True
        Me.Label84.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label84.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label84.ForeColor = System.Drawing.Color.Black
        Me.Label84.Location = New System.Drawing.Point(3, 253)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(155, 27)
        Me.Label84.TabIndex = 125
        Me.Label84.Text = "eMail ID"
        Me.Label84.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tmmobile
        '
        Me.tmmobile.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.tmmobile.Location = New System.Drawing.Point(513, 231)
        Me.tmmobile.MaxLength = 13
        Me.tmmobile.Name = "tmmobile"
        Me.tmmobile.Size = New System.Drawing.Size(221, 21)
        Me.tmmobile.TabIndex = 123
        '
        'tfmobile
        '
        Me.tfmobile.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.tfmobile.Location = New System.Drawing.Point(164, 231)
        Me.tfmobile.MaxLength = 13
        Me.tfmobile.Name = "tfmobile"
        Me.tfmobile.Size = New System.Drawing.Size(221, 21)
        Me.tfmobile.TabIndex = 113
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label83.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label83.ForeColor = System.Drawing.Color.Black
        Me.Label83.Location = New System.Drawing.Point(3, 228)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(155, 25)
        Me.Label83.TabIndex = 122
        Me.Label83.Text = "Mobile Number"
        Me.Label83.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tmotel
        '
        Me.tmotel.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.tmotel.Location = New System.Drawing.Point(513, 203)
        Me.tmotel.MaxLength = 13
        Me.tmotel.Name = "tmotel"
        Me.tmotel.Size = New System.Drawing.Size(221, 21)
        Me.tmotel.TabIndex = 122
        '
        'tfotel
        '
        Me.tfotel.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.tfotel.Location = New System.Drawing.Point(164, 203)
        Me.tfotel.MaxLength = 13
        Me.tfotel.Name = "tfotel"
        Me.tfotel.Size = New System.Drawing.Size(221, 21)
        Me.tfotel.TabIndex = 112
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label82.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label82.ForeColor = System.Drawing.Color.Black
        Me.Label82.Location = New System.Drawing.Point(3, 200)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(155, 28)
        Me.Label82.TabIndex = 119
        Me.Label82.Text = "Company / Office Tel. No."
        Me.Label82.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tmoadd
        '
        Me.tmoadd.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.tmoadd.Location = New System.Drawing.Point(513, 175)
        Me.tmoadd.MaxLength = 32767
        Me.tmoadd.Name = "tmoadd"
        Me.tmoadd.Size = New System.Drawing.Size(221, 21)
        Me.tmoadd.TabIndex = 121
        '
        'tfoadd
        '
        Me.tfoadd.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.tfoadd.Location = New System.Drawing.Point(164, 175)
        Me.tfoadd.MaxLength = 32767
        Me.tfoadd.Name = "tfoadd"
        Me.tfoadd.Size = New System.Drawing.Size(221, 21)
        Me.tfoadd.TabIndex = 111
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label81.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label81.ForeColor = System.Drawing.Color.Black
        Me.Label81.Location = New System.Drawing.Point(3, 172)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(155, 28)
        Me.Label81.TabIndex = 116
        Me.Label81.Text = "Company / Office Address"
        Me.Label81.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tmcomp
        '
        Me.tmcomp.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.tmcomp.Location = New System.Drawing.Point(513, 148)
        Me.tmcomp.MaxLength = 32767
        Me.tmcomp.Name = "tmcomp"
        Me.tmcomp.Size = New System.Drawing.Size(221, 21)
        Me.tmcomp.TabIndex = 120
        '
        'tfcompany
        '
        Me.tfcompany.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.tfcompany.Location = New System.Drawing.Point(164, 148)
        Me.tfcompany.MaxLength = 32767
        Me.tfcompany.Name = "tfcompany"
        Me.tfcompany.Size = New System.Drawing.Size(221, 21)
        Me.tfcompany.TabIndex = 114
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label80.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label80.ForeColor = System.Drawing.Color.Black
        Me.Label80.Location = New System.Drawing.Point(3, 145)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(155, 27)
        Me.Label80.TabIndex = 113
        Me.Label80.Text = "Company Name"
        Me.Label80.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tmdesig
        '
        Me.tmdesig.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.tmdesig.Location = New System.Drawing.Point(513, 122)
        Me.tmdesig.MaxLength = 32767
        Me.tmdesig.Name = "tmdesig"
        Me.tmdesig.Size = New System.Drawing.Size(221, 21)
        Me.tmdesig.TabIndex = 119
        '
        'tfdesig
        '
        Me.tfdesig.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.tfdesig.Location = New System.Drawing.Point(164, 122)
        Me.tfdesig.MaxLength = 32767
        Me.tfdesig.Name = "tfdesig"
        Me.tfdesig.Size = New System.Drawing.Size(221, 21)
        Me.tfdesig.TabIndex = 110
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label79.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label79.ForeColor = System.Drawing.Color.Black
        Me.Label79.Location = New System.Drawing.Point(3, 119)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(155, 26)
        Me.Label79.TabIndex = 110
        Me.Label79.Text = "Designation"
        Me.Label79.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tmocc
        '
        Me.tmocc.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.tmocc.Location = New System.Drawing.Point(513, 96)
        Me.tmocc.MaxLength = 32767
        Me.tmocc.Name = "tmocc"
        Me.tmocc.Size = New System.Drawing.Size(221, 21)
        Me.tmocc.TabIndex = 118
        '
        'tfoccu
        '
        Me.tfoccu.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.tfoccu.Location = New System.Drawing.Point(164, 96)
        Me.tfoccu.MaxLength = 32767
        Me.tfoccu.Name = "tfoccu"
        Me.tfoccu.Size = New System.Drawing.Size(221, 21)
        Me.tfoccu.TabIndex = 109
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label78.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label78.ForeColor = System.Drawing.Color.Black
        Me.Label78.Location = New System.Drawing.Point(3, 93)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(155, 26)
        Me.Label78.TabIndex = 107
        Me.Label78.Text = "Occupation"
        Me.Label78.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tmqual
        '
        Me.tmqual.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.tmqual.Location = New System.Drawing.Point(513, 66)
        Me.tmqual.MaxLength = 32767
        Me.tmqual.Name = "tmqual"
        Me.tmqual.Size = New System.Drawing.Size(221, 21)
        Me.tmqual.TabIndex = 117
        '
        'tfqual
        '
        Me.tfqual.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.tfqual.Location = New System.Drawing.Point(164, 66)
        Me.tfqual.MaxLength = 32767
        Me.tfqual.Name = "tfqual"
        Me.tfqual.Size = New System.Drawing.Size(221, 21)
        Me.tfqual.TabIndex = 108
        '
        'tfname
        '
        Me.tfname.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.tfname.Location = New System.Drawing.Point(164, 39)
        Me.tfname.MaxLength = 32767
        Me.tfname.Name = "tfname"
        Me.tfname.Size = New System.Drawing.Size(221, 21)
        Me.tfname.TabIndex = 107
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label76.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label76.ForeColor = System.Drawing.Color.Black
        Me.Label76.Location = New System.Drawing.Point(3, 36)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(155, 27)
        Me.Label76.TabIndex = 101
        Me.Label76.Text = "Name"
        Me.Label76.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label75.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label75.ForeColor = System.Drawing.Color.Black
        Me.Label75.Location = New System.Drawing.Point(513, 0)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(486, 13)
        Me.Label75.TabIndex = 100
        Me.Label75.Text = "Mother"
        Me.Label75.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label74.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label74.ForeColor = System.Drawing.Color.Black
        Me.Label74.Location = New System.Drawing.Point(164, 0)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(343, 13)
        Me.Label74.TabIndex = 99
        Me.Label74.Text = "Father"
        Me.Label74.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label73.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label73.ForeColor = System.Drawing.Color.Black
        Me.Label73.Location = New System.Drawing.Point(3, 0)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(155, 13)
        Me.Label73.TabIndex = 98
        Me.Label73.Text = "Particulars"
        Me.Label73.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label77.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label77.ForeColor = System.Drawing.Color.Black
        Me.Label77.Location = New System.Drawing.Point(3, 63)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(155, 30)
        Me.Label77.TabIndex = 102
        Me.Label77.Text = "Qualification"
        Me.Label77.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tmname
        '
        Me.tmname.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.tmname.Location = New System.Drawing.Point(513, 39)
        Me.tmname.MaxLength = 32767
        Me.tmname.Name = "tmname"
        Me.tmname.Size = New System.Drawing.Size(221, 21)
        Me.tmname.TabIndex = 116
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.ForeColor = System.Drawing.Color.Black
        Me.Label56.Location = New System.Drawing.Point(3, 280)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(155, 23)
        Me.Label56.TabIndex = 129
        Me.Label56.Text = "Annual Income"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tfincome
        '
        Me.tfincome.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.tfincome.Location = New System.Drawing.Point(164, 283)
        Me.tfincome.MaxLength = 13
        Me.tfincome.Name = "tfincome"
        Me.tfincome.Size = New System.Drawing.Size(221, 21)
        Me.tfincome.TabIndex = 115
        '
        'tmincome
        '
        Me.tmincome.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.tmincome.Location = New System.Drawing.Point(513, 283)
        Me.tmincome.MaxLength = 13
        Me.tmincome.Name = "tmincome"
        Me.tmincome.Size = New System.Drawing.Size(221, 21)
        Me.tmincome.TabIndex = 124
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label57.Location = New System.Drawing.Point(3, 4)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(17, 17)
        Me.Label57.TabIndex = 58
        Me.Label57.Text = "6"
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.Label41)
        Me.Panel6.Controls.Add(Me.GroupBox8)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel6.Location = New System.Drawing.Point(0, 660)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(999, 60)
        Me.Panel6.TabIndex = 125
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label41.Location = New System.Drawing.Point(3, 6)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(17, 17)
        Me.Label41.TabIndex = 57
        Me.Label41.Text = "5"
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.tsib1c)
        Me.GroupBox8.Controls.Add(Me.Label42)
        Me.GroupBox8.Controls.Add(Me.tsibc)
        Me.GroupBox8.Controls.Add(Me.Label49)
        Me.GroupBox8.Controls.Add(Me.tsib1)
        Me.GroupBox8.Controls.Add(Me.Label43)
        Me.GroupBox8.Controls.Add(Me.tsib)
        Me.GroupBox8.Controls.Add(Me.Label54)
        Me.GroupBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GroupBox8.Location = New System.Drawing.Point(18, 4)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(980, 50)
        Me.GroupBox8.TabIndex = 0
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Details about Sibling"
        '
        'tsib1c
        '
        Me.tsib1c.Location = New System.Drawing.Point(903, 18)
        Me.tsib1c.MaxLength = 1
        Me.tsib1c.Name = "tsib1c"
        Me.tsib1c.Size = New System.Drawing.Size(24, 21)
        Me.tsib1c.TabIndex = 105
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.ForeColor = System.Drawing.Color.Black
        Me.Label42.Location = New System.Drawing.Point(798, 23)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(102, 13)
        Me.Label42.TabIndex = 96
        Me.Label42.Text = "Class studying in"
        '
        'tsibc
        '
        Me.tsibc.Location = New System.Drawing.Point(376, 20)
        Me.tsibc.MaxLength = 1
        Me.tsibc.Name = "tsibc"
        Me.tsibc.Size = New System.Drawing.Size(44, 21)
        Me.tsibc.TabIndex = 102
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.ForeColor = System.Drawing.Color.Black
        Me.Label49.Location = New System.Drawing.Point(271, 25)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(102, 13)
        Me.Label49.TabIndex = 93
        Me.Label49.Text = "Class studying in"
        '
        'tsib1
        '
        Me.tsib1.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.tsib1.Location = New System.Drawing.Point(568, 19)
        Me.tsib1.Name = "tsib1"
        Me.tsib1.Size = New System.Drawing.Size(216, 21)
        Me.tsib1.TabIndex = 104
        Me.tsib1.Text = "Name"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.ForeColor = System.Drawing.Color.Black
        Me.Label43.Location = New System.Drawing.Point(525, 23)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(39, 13)
        Me.Label43.TabIndex = 89
        Me.Label43.Text = "Name"
        '
        'tsib
        '
        Me.tsib.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.tsib.Location = New System.Drawing.Point(47, 20)
        Me.tsib.Name = "tsib"
        Me.tsib.Size = New System.Drawing.Size(216, 21)
        Me.tsib.TabIndex = 101
        Me.tsib.Text = "Name"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.ForeColor = System.Drawing.Color.Black
        Me.Label54.Location = New System.Drawing.Point(4, 24)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(39, 13)
        Me.Label54.TabIndex = 87
        Me.Label54.Text = "Name"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Transparent
        Me.Panel3.Controls.Add(Me.GroupBox5)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 558)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(999, 102)
        Me.Panel3.TabIndex = 121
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
        Me.GroupBox5.Location = New System.Drawing.Point(12, 0)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(984, 101)
        Me.GroupBox5.TabIndex = 7
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Payment details *"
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
        Me.Label28.Location = New System.Drawing.Point(30, 76)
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
        Me.ttoday.TabIndex = 96
        '
        'cbank
        '
        Me.cbank.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbank.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbank.FormattingEnabled = True
        Me.cbank.Location = New System.Drawing.Point(158, 71)
        Me.cbank.Name = "cbank"
        Me.cbank.Size = New System.Drawing.Size(325, 21)
        Me.cbank.TabIndex = 100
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
        Me.trby.TabIndex = 95
        '
        'Button9
        '
        Me.Button9.Image = My.Resources.Resources.cal
        Me.Button9.Location = New System.Drawing.Point(350, 42)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(30, 25)
        Me.Button9.TabIndex = 93
        Me.Button9.UseVisualStyleBackColor = True
        '
        'cmode
        '
        Me.cmode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmode.FormattingEnabled = True
        Me.cmode.Items.AddRange(New Object() {"CASH", "DD", "CDC", "CASH-AXIS"})
        Me.cmode.Location = New System.Drawing.Point(245, 17)
        Me.cmode.Name = "cmode"
        Me.cmode.Size = New System.Drawing.Size(63, 21)
        Me.cmode.TabIndex = 85
        '
        'i4
        '
        Me.i4.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.i4.Location = New System.Drawing.Point(228, 44)
        Me.i4.MaxLength = 1
        Me.i4.Name = "i4"
        Me.i4.Size = New System.Drawing.Size(24, 21)
        Me.i4.TabIndex = 95
        Me.i4.Text = "M"
        Me.i4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'i3
        '
        Me.i3.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.i3.Location = New System.Drawing.Point(207, 44)
        Me.i3.MaxLength = 1
        Me.i3.Name = "i3"
        Me.i3.Size = New System.Drawing.Size(24, 21)
        Me.i3.TabIndex = 94
        Me.i3.Text = "M"
        Me.i3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'i2
        '
        Me.i2.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.i2.Location = New System.Drawing.Point(179, 44)
        Me.i2.MaxLength = 1
        Me.i2.Name = "i2"
        Me.i2.Size = New System.Drawing.Size(24, 21)
        Me.i2.TabIndex = 93
        Me.i2.Text = "D"
        Me.i2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'i1
        '
        Me.i1.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.i1.Location = New System.Drawing.Point(158, 44)
        Me.i1.MaxLength = 1
        Me.i1.Name = "i1"
        Me.i1.Size = New System.Drawing.Size(24, 21)
        Me.i1.TabIndex = 92
        Me.i1.Text = "D"
        Me.i1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'i8
        '
        Me.i8.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.i8.Location = New System.Drawing.Point(320, 44)
        Me.i8.MaxLength = 1
        Me.i8.Name = "i8"
        Me.i8.Size = New System.Drawing.Size(24, 21)
        Me.i8.TabIndex = 99
        Me.i8.Text = "Y"
        Me.i8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'i6
        '
        Me.i6.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.i6.Location = New System.Drawing.Point(278, 44)
        Me.i6.MaxLength = 1
        Me.i6.Name = "i6"
        Me.i6.Size = New System.Drawing.Size(24, 21)
        Me.i6.TabIndex = 97
        Me.i6.Text = "Y"
        Me.i6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'i7
        '
        Me.i7.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.i7.Location = New System.Drawing.Point(298, 44)
        Me.i7.MaxLength = 1
        Me.i7.Name = "i7"
        Me.i7.Size = New System.Drawing.Size(24, 21)
        Me.i7.TabIndex = 98
        Me.i7.Text = "Y"
        Me.i7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'i5
        '
        Me.i5.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.i5.Location = New System.Drawing.Point(257, 44)
        Me.i5.MaxLength = 1
        Me.i5.Name = "i5"
        Me.i5.Size = New System.Drawing.Size(24, 21)
        Me.i5.TabIndex = 96
        Me.i5.Text = "Y"
        Me.i5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.ForeColor = System.Drawing.Color.Navy
        Me.Label50.Location = New System.Drawing.Point(30, 49)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(97, 13)
        Me.Label50.TabIndex = 96
        Me.Label50.Text = "Instrument Date"
        '
        'n6
        '
        Me.n6.Location = New System.Drawing.Point(471, 16)
        Me.n6.MaxLength = 1
        Me.n6.Name = "n6"
        Me.n6.Size = New System.Drawing.Size(24, 21)
        Me.n6.TabIndex = 91
        Me.n6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'famount
        '
        Me.famount.Location = New System.Drawing.Point(158, 17)
        Me.famount.Name = "famount"
        Me.famount.Size = New System.Drawing.Size(48, 21)
        Me.famount.TabIndex = 84
        '
        'n5
        '
        Me.n5.Location = New System.Drawing.Point(450, 16)
        Me.n5.MaxLength = 1
        Me.n5.Name = "n5"
        Me.n5.Size = New System.Drawing.Size(24, 21)
        Me.n5.TabIndex = 90
        Me.n5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'n4
        '
        Me.n4.Location = New System.Drawing.Point(429, 16)
        Me.n4.MaxLength = 1
        Me.n4.Name = "n4"
        Me.n4.Size = New System.Drawing.Size(24, 21)
        Me.n4.TabIndex = 89
        Me.n4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'n2
        '
        Me.n2.Location = New System.Drawing.Point(384, 16)
        Me.n2.MaxLength = 1
        Me.n2.Name = "n2"
        Me.n2.Size = New System.Drawing.Size(24, 21)
        Me.n2.TabIndex = 87
        Me.n2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'n3
        '
        Me.n3.Location = New System.Drawing.Point(407, 16)
        Me.n3.MaxLength = 1
        Me.n3.Name = "n3"
        Me.n3.Size = New System.Drawing.Size(24, 21)
        Me.n3.TabIndex = 88
        Me.n3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'n1
        '
        Me.n1.Location = New System.Drawing.Point(363, 16)
        Me.n1.MaxLength = 1
        Me.n1.Name = "n1"
        Me.n1.Size = New System.Drawing.Size(24, 21)
        Me.n1.TabIndex = 86
        Me.n1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.Navy
        Me.Label36.Location = New System.Drawing.Point(313, 20)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(44, 13)
        Me.Label36.TabIndex = 35
        Me.Label36.Text = "Ins No"
        '
        'Label46
        '
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.ForeColor = System.Drawing.Color.Navy
        Me.Label46.Location = New System.Drawing.Point(207, 21)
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
        Me.Label45.Location = New System.Drawing.Point(30, 22)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(57, 13)
        Me.Label45.TabIndex = 31
        Me.Label45.Text = "Fee Paid"
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.Color.Transparent
        Me.Panel9.Controls.Add(Me.Panel5)
        Me.Panel9.Controls.Add(Me.GroupBox6)
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel9.Location = New System.Drawing.Point(0, 383)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(999, 175)
        Me.Panel9.TabIndex = 120
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.GroupBox7)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel5.Location = New System.Drawing.Point(492, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(507, 175)
        Me.Panel5.TabIndex = 7
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.schdist)
        Me.GroupBox7.Controls.Add(Me.sboard)
        Me.GroupBox7.Controls.Add(Me.schPO)
        Me.GroupBox7.Controls.Add(Me.Label11)
        Me.GroupBox7.Controls.Add(Me.Label17)
        Me.GroupBox7.Controls.Add(Me.Label16)
        Me.GroupBox7.Controls.Add(Me.Label14)
        Me.GroupBox7.Controls.Add(Me.Label13)
        Me.GroupBox7.Controls.Add(Me.FTSch)
        Me.GroupBox7.Controls.Add(Me.Button12)
        Me.GroupBox7.Controls.Add(Me.szonecode)
        Me.GroupBox7.Controls.Add(Me.Button11)
        Me.GroupBox7.Controls.Add(Me.Label2)
        Me.GroupBox7.Controls.Add(Me.Label48)
        Me.GroupBox7.Controls.Add(Me.sstate)
        Me.GroupBox7.Controls.Add(Me.szonename)
        Me.GroupBox7.Controls.Add(Me.scity)
        Me.GroupBox7.Controls.Add(Me.sadd)
        Me.GroupBox7.Controls.Add(Me.sname)
        Me.GroupBox7.Controls.Add(Me.Label66)
        Me.GroupBox7.Controls.Add(Me.sp4)
        Me.GroupBox7.Controls.Add(Me.sp3)
        Me.GroupBox7.Controls.Add(Me.sp2)
        Me.GroupBox7.Controls.Add(Me.sp1)
        Me.GroupBox7.Controls.Add(Me.sp6)
        Me.GroupBox7.Controls.Add(Me.sp5)
        Me.GroupBox7.Controls.Add(Me.Label27)
        Me.GroupBox7.Controls.Add(Me.Label44)
        Me.GroupBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox7.ForeColor = System.Drawing.Color.Red
        Me.GroupBox7.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(501, 166)
        Me.GroupBox7.TabIndex = 0
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "School Details"
        '
        'schdist
        '
        Me.schdist.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.schdist.FormattingEnabled = True
        Me.schdist.Location = New System.Drawing.Point(301, 106)
        Me.schdist.Name = "schdist"
        Me.schdist.Size = New System.Drawing.Size(192, 21)
        Me.schdist.TabIndex = 79
        Me.schdist.Text = "Select District"
        Me.schdist.Visible = False
        '
        'sboard
        '
        Me.sboard.Enabled = False
        Me.sboard.Location = New System.Drawing.Point(95, 102)
        Me.sboard.MaxLength = 1
        Me.sboard.Name = "sboard"
        Me.sboard.Size = New System.Drawing.Size(146, 20)
        Me.sboard.TabIndex = 78
        '
        'schPO
        '
        Me.schPO.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.schPO.FormattingEnabled = True
        Me.schPO.Location = New System.Drawing.Point(301, 131)
        Me.schPO.Name = "schPO"
        Me.schPO.Size = New System.Drawing.Size(192, 21)
        Me.schPO.TabIndex = 82
        Me.schPO.Text = "Select Post Office"
        Me.schPO.Visible = False
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Navy
        Me.Label11.Location = New System.Drawing.Point(6, 105)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(88, 13)
        Me.Label11.TabIndex = 237
        Me.Label11.Text = "Board"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Navy
        Me.Label17.Location = New System.Drawing.Point(30, 129)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(64, 13)
        Me.Label17.TabIndex = 236
        Me.Label17.Text = "School ID"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Navy
        Me.Label16.Location = New System.Drawing.Point(10, 148)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(81, 13)
        Me.Label16.TabIndex = 235
        Me.Label16.Text = "School Zone"
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Navy
        Me.Label14.Location = New System.Drawing.Point(5, 49)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(85, 13)
        Me.Label14.TabIndex = 234
        Me.Label14.Text = "School Name"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Navy
        Me.Label13.Location = New System.Drawing.Point(230, 13)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(27, 16)
        Me.Label13.TabIndex = 233
        Me.Label13.Text = "OR"
        '
        'FTSch
        '
        Me.FTSch.Location = New System.Drawing.Point(278, 17)
        Me.FTSch.Name = "FTSch"
        Me.FTSch.Size = New System.Drawing.Size(169, 20)
        Me.FTSch.TabIndex = 72
        '
        'Button12
        '
        Me.Button12.Location = New System.Drawing.Point(134, 124)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(110, 21)
        Me.Button12.TabIndex = 81
        Me.Button12.Text = "Register School"
        Me.Button12.UseVisualStyleBackColor = True
        '
        'szonecode
        '
        Me.szonecode.Enabled = False
        Me.szonecode.Location = New System.Drawing.Point(95, 125)
        Me.szonecode.MaxLength = 1
        Me.szonecode.Name = "szonecode"
        Me.szonecode.Size = New System.Drawing.Size(35, 20)
        Me.szonecode.TabIndex = 80
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(448, 6)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(53, 37)
        Me.Button11.TabIndex = 73
        Me.Button11.Text = "Select Sch."
        Me.Button11.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(258, 87)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(40, 13)
        Me.Label2.TabIndex = 229
        Me.Label2.Text = "State"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label48
        '
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.ForeColor = System.Drawing.Color.Navy
        Me.Label48.Location = New System.Drawing.Point(4, 66)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(85, 34)
        Me.Label48.TabIndex = 228
        Me.Label48.Text = "School Address"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'sstate
        '
        Me.sstate.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.sstate.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.sstate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.sstate.Enabled = False
        Me.sstate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sstate.FormattingEnabled = True
        Me.sstate.Items.AddRange(New Object() {"Andaman and Nicobar Islands", "Andhra Pradesh", "Arunachal Pradesh", "Assam", "Bihar", "Chandigarh", "Chattisgarh", "Dadra and Nagar Haveli", "Daman and Diu", "Delhi", "Goa", "Gujarat", "Haryana", "Himachal Pradesh", "Jammu and Kashmir", "Jharkhand", "Karnataka", "Kerala", "Lakshadweep", "Madhya Pradesh", "Maharashtra", "Manipur", "Meghalaya", "Mizoram", "Nagaland", "Orissa", "Puducherry", "Punjab", "Rajasthan", "Sikkim", "Tamil Nadu", "Tripura", "Uttarakhand", "Uttar Pradesh", "West Bengal"})
        Me.sstate.Location = New System.Drawing.Point(301, 82)
        Me.sstate.Name = "sstate"
        Me.sstate.Size = New System.Drawing.Size(192, 21)
        Me.sstate.TabIndex = 77
        '
        'szonename
        '
        Me.szonename.Enabled = False
        Me.szonename.Location = New System.Drawing.Point(95, 146)
        Me.szonename.Name = "szonename"
        Me.szonename.Size = New System.Drawing.Size(181, 20)
        Me.szonename.TabIndex = 83
        '
        'scity
        '
        Me.scity.Enabled = False
        Me.scity.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.scity.Location = New System.Drawing.Point(95, 82)
        Me.scity.Name = "scity"
        Me.scity.Size = New System.Drawing.Size(146, 20)
        Me.scity.TabIndex = 76
        Me.scity.Text = "City"
        '
        'sadd
        '
        Me.sadd.Enabled = False
        Me.sadd.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.sadd.Location = New System.Drawing.Point(95, 62)
        Me.sadd.Name = "sadd"
        Me.sadd.Size = New System.Drawing.Size(398, 20)
        Me.sadd.TabIndex = 75
        Me.sadd.Text = "Address"
        '
        'sname
        '
        Me.sname.Enabled = False
        Me.sname.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.sname.Location = New System.Drawing.Point(95, 42)
        Me.sname.Name = "sname"
        Me.sname.Size = New System.Drawing.Size(398, 20)
        Me.sname.TabIndex = 74
        Me.sname.Text = "Name"
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.ForeColor = System.Drawing.Color.Navy
        Me.Label66.Location = New System.Drawing.Point(5, 20)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(53, 13)
        Me.Label66.TabIndex = 133
        Me.Label66.Text = "Pincode"
        Me.Label66.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'sp4
        '
        Me.sp4.Location = New System.Drawing.Point(132, 17)
        Me.sp4.MaxLength = 1
        Me.sp4.Name = "sp4"
        Me.sp4.Size = New System.Drawing.Size(24, 20)
        Me.sp4.TabIndex = 69
        '
        'sp3
        '
        Me.sp3.Location = New System.Drawing.Point(111, 17)
        Me.sp3.MaxLength = 1
        Me.sp3.Name = "sp3"
        Me.sp3.Size = New System.Drawing.Size(24, 20)
        Me.sp3.TabIndex = 68
        '
        'sp2
        '
        Me.sp2.Location = New System.Drawing.Point(91, 17)
        Me.sp2.MaxLength = 1
        Me.sp2.Name = "sp2"
        Me.sp2.Size = New System.Drawing.Size(24, 20)
        Me.sp2.TabIndex = 67
        '
        'sp1
        '
        Me.sp1.Location = New System.Drawing.Point(70, 17)
        Me.sp1.MaxLength = 1
        Me.sp1.Name = "sp1"
        Me.sp1.Size = New System.Drawing.Size(24, 20)
        Me.sp1.TabIndex = 66
        '
        'sp6
        '
        Me.sp6.Location = New System.Drawing.Point(176, 17)
        Me.sp6.MaxLength = 1
        Me.sp6.Name = "sp6"
        Me.sp6.Size = New System.Drawing.Size(24, 20)
        Me.sp6.TabIndex = 71
        '
        'sp5
        '
        Me.sp5.Location = New System.Drawing.Point(155, 17)
        Me.sp5.MaxLength = 1
        Me.sp5.Name = "sp5"
        Me.sp5.Size = New System.Drawing.Size(24, 20)
        Me.sp5.TabIndex = 70
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(57, 17)
        Me.Label27.Margin = New System.Windows.Forms.Padding(0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(10, 10)
        Me.Label27.TabIndex = 230
        Me.Label27.Text = "*"
        '
        'Label44
        '
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.ForeColor = System.Drawing.Color.Navy
        Me.Label44.Location = New System.Drawing.Point(202, 27)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(85, 13)
        Me.Label44.TabIndex = 227
        Me.Label44.Text = "Search Text"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Label31)
        Me.GroupBox6.Controls.Add(Me.Label1)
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
        Me.GroupBox6.Controls.Add(Me.Label32)
        Me.GroupBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.ForeColor = System.Drawing.Color.Red
        Me.GroupBox6.Location = New System.Drawing.Point(12, 0)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(481, 169)
        Me.GroupBox6.TabIndex = 6
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Communication details"
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(115, 16)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(10, 10)
        Me.Label31.TabIndex = 98
        Me.Label31.Text = "*"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(28, 67)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(105, 28)
        Me.Label1.TabIndex = 97
        Me.Label1.Text = "Correspondence address"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Navy
        Me.Label12.Location = New System.Drawing.Point(28, 46)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(54, 13)
        Me.Label12.TabIndex = 90
        Me.Label12.Text = "Email ID"
        '
        'ccity
        '
        Me.ccity.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.ccity.Location = New System.Drawing.Point(156, 108)
        Me.ccity.Name = "ccity"
        Me.ccity.Size = New System.Drawing.Size(152, 21)
        Me.ccity.TabIndex = 58
        Me.ccity.Text = "City"
        '
        'state
        '
        Me.state.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.state.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.state.FormattingEnabled = True
        Me.state.Items.AddRange(New Object() {"Andaman and Nicobar Islands", "Andhra Pradesh", "Arunachal Pradesh", "Assam", "Bihar", "Chandigarh", "Chattisgarh", "Dadra and Nagar Haveli", "Daman and Diu", "Delhi", "Goa", "Gujarat", "Haryana", "Himachal Pradesh", "Jammu and Kashmir", "Jharkhand", "Karnataka", "Kerala", "Lakshadweep", "Madhya Pradesh", "Maharashtra", "Manipur", "Meghalaya", "Mizoram", "Nagaland", "Orissa", "Puducherry", "Punjab", "Rajasthan", "Sikkim", "Tamil Nadu", "Tripura", "Uttarakhand", "Uttar Pradesh", "West Bengal"})
        Me.state.Location = New System.Drawing.Point(156, 135)
        Me.state.Name = "state"
        Me.state.Size = New System.Drawing.Size(152, 21)
        Me.state.TabIndex = 65
        '
        'add2
        '
        Me.add2.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.add2.Location = New System.Drawing.Point(156, 88)
        Me.add2.Name = "add2"
        Me.add2.Size = New System.Drawing.Size(320, 21)
        Me.add2.TabIndex = 57
        Me.add2.Text = "Line 2"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Navy
        Me.Label23.Location = New System.Drawing.Point(28, 138)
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
        Me.Label20.Location = New System.Drawing.Point(314, 112)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(25, 13)
        Me.Label20.TabIndex = 86
        Me.Label20.Text = "Pin"
        '
        'ap4
        '
        Me.ap4.Location = New System.Drawing.Point(408, 108)
        Me.ap4.MaxLength = 1
        Me.ap4.Name = "ap4"
        Me.ap4.Size = New System.Drawing.Size(24, 21)
        Me.ap4.TabIndex = 62
        Me.ap4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ap3
        '
        Me.ap3.Location = New System.Drawing.Point(387, 108)
        Me.ap3.MaxLength = 1
        Me.ap3.Name = "ap3"
        Me.ap3.Size = New System.Drawing.Size(24, 21)
        Me.ap3.TabIndex = 61
        Me.ap3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ap2
        '
        Me.ap2.Location = New System.Drawing.Point(367, 108)
        Me.ap2.MaxLength = 1
        Me.ap2.Name = "ap2"
        Me.ap2.Size = New System.Drawing.Size(24, 21)
        Me.ap2.TabIndex = 60
        Me.ap2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ap1
        '
        Me.ap1.Location = New System.Drawing.Point(346, 108)
        Me.ap1.MaxLength = 1
        Me.ap1.Name = "ap1"
        Me.ap1.Size = New System.Drawing.Size(24, 21)
        Me.ap1.TabIndex = 59
        Me.ap1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ap6
        '
        Me.ap6.Location = New System.Drawing.Point(452, 108)
        Me.ap6.MaxLength = 1
        Me.ap6.Name = "ap6"
        Me.ap6.Size = New System.Drawing.Size(24, 21)
        Me.ap6.TabIndex = 64
        Me.ap6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ap5
        '
        Me.ap5.Location = New System.Drawing.Point(431, 108)
        Me.ap5.MaxLength = 1
        Me.ap5.Name = "ap5"
        Me.ap5.Size = New System.Drawing.Size(24, 21)
        Me.ap5.TabIndex = 63
        Me.ap5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'email
        '
        Me.email.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.email.Location = New System.Drawing.Point(156, 41)
        Me.email.Name = "email"
        Me.email.Size = New System.Drawing.Size(320, 21)
        Me.email.TabIndex = 55
        Me.email.Text = "email ID"
        '
        'mob10
        '
        Me.mob10.Location = New System.Drawing.Point(349, 14)
        Me.mob10.MaxLength = 1
        Me.mob10.Name = "mob10"
        Me.mob10.Size = New System.Drawing.Size(24, 21)
        Me.mob10.TabIndex = 54
        Me.mob10.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'mob9
        '
        Me.mob9.Location = New System.Drawing.Point(328, 14)
        Me.mob9.MaxLength = 1
        Me.mob9.Name = "mob9"
        Me.mob9.Size = New System.Drawing.Size(24, 21)
        Me.mob9.TabIndex = 53
        Me.mob9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'mob8
        '
        Me.mob8.Location = New System.Drawing.Point(309, 14)
        Me.mob8.MaxLength = 1
        Me.mob8.Name = "mob8"
        Me.mob8.Size = New System.Drawing.Size(24, 21)
        Me.mob8.TabIndex = 52
        Me.mob8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'mob6
        '
        Me.mob6.Location = New System.Drawing.Point(264, 14)
        Me.mob6.MaxLength = 1
        Me.mob6.Name = "mob6"
        Me.mob6.Size = New System.Drawing.Size(24, 21)
        Me.mob6.TabIndex = 50
        Me.mob6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'mob7
        '
        Me.mob7.Location = New System.Drawing.Point(287, 14)
        Me.mob7.MaxLength = 1
        Me.mob7.Name = "mob7"
        Me.mob7.Size = New System.Drawing.Size(24, 21)
        Me.mob7.TabIndex = 51
        Me.mob7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'mob5
        '
        Me.mob5.Location = New System.Drawing.Point(243, 14)
        Me.mob5.MaxLength = 1
        Me.mob5.Name = "mob5"
        Me.mob5.Size = New System.Drawing.Size(24, 21)
        Me.mob5.TabIndex = 49
        Me.mob5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'mob4
        '
        Me.mob4.Location = New System.Drawing.Point(222, 14)
        Me.mob4.MaxLength = 1
        Me.mob4.Name = "mob4"
        Me.mob4.Size = New System.Drawing.Size(24, 21)
        Me.mob4.TabIndex = 48
        Me.mob4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'mob2
        '
        Me.mob2.Location = New System.Drawing.Point(177, 14)
        Me.mob2.MaxLength = 1
        Me.mob2.Name = "mob2"
        Me.mob2.Size = New System.Drawing.Size(24, 21)
        Me.mob2.TabIndex = 46
        Me.mob2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'mob3
        '
        Me.mob3.Location = New System.Drawing.Point(200, 14)
        Me.mob3.MaxLength = 1
        Me.mob3.Name = "mob3"
        Me.mob3.Size = New System.Drawing.Size(24, 21)
        Me.mob3.TabIndex = 47
        Me.mob3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'mob1
        '
        Me.mob1.Location = New System.Drawing.Point(156, 14)
        Me.mob1.MaxLength = 1
        Me.mob1.Name = "mob1"
        Me.mob1.Size = New System.Drawing.Size(24, 21)
        Me.mob1.TabIndex = 45
        Me.mob1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'add1
        '
        Me.add1.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.add1.Location = New System.Drawing.Point(156, 68)
        Me.add1.Name = "add1"
        Me.add1.Size = New System.Drawing.Size(320, 21)
        Me.add1.TabIndex = 56
        Me.add1.Text = "Line 1"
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
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(336, 108)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(10, 10)
        Me.Label32.TabIndex = 99
        Me.Label32.Text = "*"
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.Transparent
        Me.Panel8.Controls.Add(Me.GroupBox1)
        Me.Panel8.Controls.Add(Me.GroupBox3)
        Me.Panel8.Controls.Add(Me.GroupBox2)
        Me.Panel8.Controls.Add(Me.GroupBox4)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel8.Location = New System.Drawing.Point(0, 94)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(999, 289)
        Me.Panel8.TabIndex = 119
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.pmob)
        Me.GroupBox1.Controls.Add(Me.prno)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.Red
        Me.GroupBox1.Location = New System.Drawing.Point(12, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(984, 68)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Details about student"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(5, 13)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(15, 15)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "a"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(477, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(112, 13)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Unique Student ID"
        '
        'pmob
        '
        Me.pmob.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.pmob.Location = New System.Drawing.Point(592, 38)
        Me.pmob.MaxLength = 0
        Me.pmob.Name = "pmob"
        Me.pmob.Size = New System.Drawing.Size(165, 20)
        Me.pmob.TabIndex = 3
        Me.pmob.Text = "regno/mobile/email"
        '
        'prno
        '
        Me.prno.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.prno.Location = New System.Drawing.Point(592, 12)
        Me.prno.MaxLength = 19
        Me.prno.Name = "prno"
        Me.prno.Size = New System.Drawing.Size(165, 20)
        Me.prno.TabIndex = 2
        Me.prno.Text = "SID #"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(26, 41)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(557, 13)
        Me.Label6.TabIndex = 25
        Me.Label6.Text = "If you do not remember SID please provide the regno/mobile/email id provided at t" & _
    "he time of Reg"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(25, 15)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(368, 13)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Are you already having Unique Student ID allocated by SOLRENOR"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.cstream)
        Me.GroupBox3.Controls.Add(Me.Label40)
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
        Me.GroupBox3.ForeColor = System.Drawing.Color.Red
        Me.GroupBox3.Location = New System.Drawing.Point(12, 180)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(986, 103)
        Me.GroupBox3.TabIndex = 5
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Details about Program *"
        '
        'cstream
        '
        Me.cstream.FormattingEnabled = True
        Me.cstream.Items.AddRange(New Object() {"Engineering", "Humanities", "Commerce", "Medicine"})
        Me.cstream.Location = New System.Drawing.Point(852, 12)
        Me.cstream.Name = "cstream"
        Me.cstream.Size = New System.Drawing.Size(130, 23)
        Me.cstream.TabIndex = 44
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.Black
        Me.Label40.Location = New System.Drawing.Point(720, 17)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(129, 13)
        Me.Label40.TabIndex = 90
        Me.Label40.Text = "Stream after class XII"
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
        Me.t3.TabIndex = 43
        Me.t3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'p4
        '
        Me.p4.Location = New System.Drawing.Point(222, 43)
        Me.p4.MaxLength = 1
        Me.p4.Name = "p4"
        Me.p4.Size = New System.Drawing.Size(24, 21)
        Me.p4.TabIndex = 36
        Me.p4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'p2
        '
        Me.p2.Location = New System.Drawing.Point(177, 43)
        Me.p2.MaxLength = 1
        Me.p2.Name = "p2"
        Me.p2.Size = New System.Drawing.Size(24, 21)
        Me.p2.TabIndex = 34
        Me.p2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'p3
        '
        Me.p3.Location = New System.Drawing.Point(200, 43)
        Me.p3.MaxLength = 1
        Me.p3.Name = "p3"
        Me.p3.Size = New System.Drawing.Size(24, 21)
        Me.p3.TabIndex = 35
        Me.p3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'p1
        '
        Me.p1.Location = New System.Drawing.Point(156, 43)
        Me.p1.MaxLength = 1
        Me.p1.Name = "p1"
        Me.p1.Size = New System.Drawing.Size(24, 21)
        Me.p1.TabIndex = 33
        Me.p1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'c2
        '
        Me.c2.Enabled = False
        Me.c2.Location = New System.Drawing.Point(177, 70)
        Me.c2.MaxLength = 1
        Me.c2.Name = "c2"
        Me.c2.Size = New System.Drawing.Size(24, 21)
        Me.c2.TabIndex = 40
        Me.c2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'c1
        '
        Me.c1.Enabled = False
        Me.c1.Location = New System.Drawing.Point(156, 70)
        Me.c1.MaxLength = 1
        Me.c1.Name = "c1"
        Me.c1.Size = New System.Drawing.Size(24, 21)
        Me.c1.TabIndex = 39
        Me.c1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        's2
        '
        Me.s2.Location = New System.Drawing.Point(657, 43)
        Me.s2.MaxLength = 1
        Me.s2.Name = "s2"
        Me.s2.Size = New System.Drawing.Size(24, 21)
        Me.s2.TabIndex = 38
        Me.s2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        's1
        '
        Me.s1.Location = New System.Drawing.Point(636, 43)
        Me.s1.MaxLength = 1
        Me.s1.Name = "s1"
        Me.s1.Size = New System.Drawing.Size(24, 21)
        Me.s1.TabIndex = 37
        Me.s1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        're2
        '
        Me.re2.Enabled = False
        Me.re2.Location = New System.Drawing.Point(657, 13)
        Me.re2.MaxLength = 1
        Me.re2.Name = "re2"
        Me.re2.Size = New System.Drawing.Size(24, 21)
        Me.re2.TabIndex = 32
        Me.re2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        're1
        '
        Me.re1.Enabled = False
        Me.re1.Location = New System.Drawing.Point(636, 13)
        Me.re1.MaxLength = 1
        Me.re1.Name = "re1"
        Me.re1.Size = New System.Drawing.Size(24, 21)
        Me.re1.TabIndex = 31
        Me.re1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        't2
        '
        Me.t2.Location = New System.Drawing.Point(657, 70)
        Me.t2.MaxLength = 1
        Me.t2.Name = "t2"
        Me.t2.Size = New System.Drawing.Size(24, 21)
        Me.t2.TabIndex = 42
        Me.t2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        't1
        '
        Me.t1.Location = New System.Drawing.Point(636, 70)
        Me.t1.MaxLength = 1
        Me.t1.Name = "t1"
        Me.t1.Size = New System.Drawing.Size(24, 21)
        Me.t1.TabIndex = 41
        Me.t1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'm2
        '
        Me.m2.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.m2.Location = New System.Drawing.Point(233, 15)
        Me.m2.MaxLength = 1
        Me.m2.Name = "m2"
        Me.m2.Size = New System.Drawing.Size(24, 21)
        Me.m2.TabIndex = 26
        Me.m2.Text = "M"
        Me.m2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'm1
        '
        Me.m1.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.m1.Location = New System.Drawing.Point(212, 15)
        Me.m1.MaxLength = 1
        Me.m1.Name = "m1"
        Me.m1.Size = New System.Drawing.Size(24, 21)
        Me.m1.TabIndex = 25
        Me.m1.Text = "M"
        Me.m1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'd2
        '
        Me.d2.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.d2.Location = New System.Drawing.Point(177, 15)
        Me.d2.MaxLength = 1
        Me.d2.Name = "d2"
        Me.d2.Size = New System.Drawing.Size(24, 21)
        Me.d2.TabIndex = 24
        Me.d2.Text = "D"
        Me.d2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'd1
        '
        Me.d1.AcceptsReturn = True
        Me.d1.AcceptsTab = True
        Me.d1.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.d1.Location = New System.Drawing.Point(156, 15)
        Me.d1.MaxLength = 1
        Me.d1.Name = "d1"
        Me.d1.Size = New System.Drawing.Size(24, 21)
        Me.d1.TabIndex = 23
        Me.d1.Text = "D"
        Me.d1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'y4
        '
        Me.y4.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.y4.Location = New System.Drawing.Point(337, 15)
        Me.y4.MaxLength = 1
        Me.y4.Name = "y4"
        Me.y4.Size = New System.Drawing.Size(24, 21)
        Me.y4.TabIndex = 30
        Me.y4.Text = "Y"
        Me.y4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'y2
        '
        Me.y2.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.y2.Location = New System.Drawing.Point(292, 15)
        Me.y2.MaxLength = 1
        Me.y2.Name = "y2"
        Me.y2.Size = New System.Drawing.Size(24, 21)
        Me.y2.TabIndex = 28
        Me.y2.Text = "Y"
        Me.y2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'y3
        '
        Me.y3.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.y3.Location = New System.Drawing.Point(315, 15)
        Me.y3.MaxLength = 1
        Me.y3.Name = "y3"
        Me.y3.Size = New System.Drawing.Size(24, 21)
        Me.y3.TabIndex = 29
        Me.y3.Text = "Y"
        Me.y3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'y1
        '
        Me.y1.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.y1.Location = New System.Drawing.Point(271, 15)
        Me.y1.MaxLength = 1
        Me.y1.Name = "y1"
        Me.y1.Size = New System.Drawing.Size(24, 21)
        Me.y1.TabIndex = 27
        Me.y1.Text = "Y"
        Me.y1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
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
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label34.Location = New System.Drawing.Point(462, 72)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(11, 15)
        Me.Label34.TabIndex = 46
        Me.Label34.Text = "f"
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
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label38.Location = New System.Drawing.Point(6, 72)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(15, 15)
        Me.Label38.TabIndex = 42
        Me.Label38.Text = "e"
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
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label30.Location = New System.Drawing.Point(461, 45)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(15, 15)
        Me.Label30.TabIndex = 38
        Me.Label30.Text = "d"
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
        Me.Label22.ForeColor = System.Drawing.Color.Navy
        Me.Label22.Location = New System.Drawing.Point(477, 17)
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
        Me.Label19.Location = New System.Drawing.Point(462, 15)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(15, 15)
        Me.Label19.TabIndex = 30
        Me.Label19.Text = "b"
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
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label61)
        Me.GroupBox2.Controls.Add(Me.Label53)
        Me.GroupBox2.Controls.Add(Me.peno)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 75)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(984, 35)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.ForeColor = System.Drawing.Color.Navy
        Me.Label61.Location = New System.Drawing.Point(25, 14)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(169, 13)
        Me.Label61.TabIndex = 26
        Me.Label61.Text = "Already Enrolled in SOLRENOR?"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label53.Location = New System.Drawing.Point(4, 12)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(15, 15)
        Me.Label53.TabIndex = 31
        Me.Label53.Text = "b"
        '
        'peno
        '
        Me.peno.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.peno.Location = New System.Drawing.Point(592, 11)
        Me.peno.MaxLength = 13
        Me.peno.Name = "peno"
        Me.peno.Size = New System.Drawing.Size(165, 20)
        Me.peno.TabIndex = 4
        Me.peno.Text = "Enrollment #"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(400, 13)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(186, 13)
        Me.Label7.TabIndex = 23
        Me.Label7.Text = "Provide your Enrollment number"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label39)
        Me.GroupBox4.Controls.Add(Me.lmark2)
        Me.GroupBox4.Controls.Add(Me.lmark1)
        Me.GroupBox4.Controls.Add(Me.lclass2)
        Me.GroupBox4.Controls.Add(Me.lclass1)
        Me.GroupBox4.Controls.Add(Me.lmark)
        Me.GroupBox4.Controls.Add(Me.lclass)
        Me.GroupBox4.Controls.Add(Me.Label35)
        Me.GroupBox4.Controls.Add(Me.Label24)
        Me.GroupBox4.Controls.Add(Me.Label8)
        Me.GroupBox4.Controls.Add(Me.Label62)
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
        Me.GroupBox4.Controls.Add(Me.Label60)
        Me.GroupBox4.Controls.Add(Me.Label69)
        Me.GroupBox4.Controls.Add(Me.Label70)
        Me.GroupBox4.Controls.Add(Me.Label18)
        Me.GroupBox4.Controls.Add(Me.Label21)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GroupBox4.Location = New System.Drawing.Point(12, 112)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(986, 68)
        Me.GroupBox4.TabIndex = 4
        Me.GroupBox4.TabStop = False
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.Color.Black
        Me.Label39.Location = New System.Drawing.Point(677, 47)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(167, 13)
        Me.Label39.TabIndex = 95
        Me.Label39.Text = "Annual/board exams mark %"
        '
        'lmark2
        '
        Me.lmark2.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.lmark2.Location = New System.Drawing.Point(944, 39)
        Me.lmark2.MaxLength = 5
        Me.lmark2.Name = "lmark2"
        Me.lmark2.Size = New System.Drawing.Size(42, 21)
        Me.lmark2.TabIndex = 22
        Me.lmark2.Text = "00.00"
        Me.lmark2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lmark1
        '
        Me.lmark1.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.lmark1.Location = New System.Drawing.Point(897, 40)
        Me.lmark1.MaxLength = 5
        Me.lmark1.Name = "lmark1"
        Me.lmark1.Size = New System.Drawing.Size(42, 21)
        Me.lmark1.TabIndex = 21
        Me.lmark1.Text = "00.00"
        Me.lmark1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lclass2
        '
        Me.lclass2.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.lclass2.Location = New System.Drawing.Point(962, 15)
        Me.lclass2.MaxLength = 2
        Me.lclass2.Name = "lclass2"
        Me.lclass2.Size = New System.Drawing.Size(24, 21)
        Me.lclass2.TabIndex = 19
        Me.lclass2.Text = "10"
        Me.lclass2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lclass1
        '
        Me.lclass1.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.lclass1.Location = New System.Drawing.Point(915, 15)
        Me.lclass1.MaxLength = 2
        Me.lclass1.Name = "lclass1"
        Me.lclass1.Size = New System.Drawing.Size(24, 21)
        Me.lclass1.TabIndex = 18
        Me.lclass1.Text = "09"
        Me.lclass1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lmark
        '
        Me.lmark.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.lmark.Location = New System.Drawing.Point(851, 40)
        Me.lmark.MaxLength = 5
        Me.lmark.Name = "lmark"
        Me.lmark.Size = New System.Drawing.Size(42, 21)
        Me.lmark.TabIndex = 20
        Me.lmark.Text = "00.00"
        Me.lmark.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lclass
        '
        Me.lclass.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.lclass.Location = New System.Drawing.Point(867, 16)
        Me.lclass.MaxLength = 2
        Me.lclass.Name = "lclass"
        Me.lclass.Size = New System.Drawing.Size(24, 21)
        Me.lclass.TabIndex = 17
        Me.lclass.Text = "08"
        Me.lclass.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.Black
        Me.Label35.Location = New System.Drawing.Point(791, 18)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(75, 13)
        Me.Label35.TabIndex = 90
        Me.Label35.Text = "Last 3 class"
        '
        'Label24
        '
        Me.Label24.ForeColor = System.Drawing.Color.Red
        Me.Label24.Location = New System.Drawing.Point(522, 41)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(10, 10)
        Me.Label24.TabIndex = 85
        Me.Label24.Text = "*"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(462, 16)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(15, 15)
        Me.Label8.TabIndex = 82
        Me.Label8.Text = "e"
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label62.Location = New System.Drawing.Point(464, 43)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(11, 15)
        Me.Label62.TabIndex = 81
        Me.Label62.Text = "f"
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
        Me.b4.ForeColor = System.Drawing.SystemColors.ControlDark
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
        Me.b3.ForeColor = System.Drawing.SystemColors.ControlDark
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
        Me.b2.ForeColor = System.Drawing.SystemColors.ControlDark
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
        Me.b1.ForeColor = System.Drawing.SystemColors.ControlDark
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
        Me.b8.ForeColor = System.Drawing.SystemColors.ControlDark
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
        Me.b6.ForeColor = System.Drawing.SystemColors.ControlDark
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
        Me.b7.ForeColor = System.Drawing.SystemColors.ControlDark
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
        Me.b5.ForeColor = System.Drawing.SystemColors.ControlDark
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
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label60.Location = New System.Drawing.Point(6, 44)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(15, 15)
        Me.Label60.TabIndex = 30
        Me.Label60.Text = "d"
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
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label70.Location = New System.Drawing.Point(6, 15)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(14, 15)
        Me.Label70.TabIndex = 13
        Me.Label70.Text = "c"
        '
        'Label18
        '
        Me.Label18.ForeColor = System.Drawing.Color.Red
        Me.Label18.Location = New System.Drawing.Point(146, 12)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(10, 10)
        Me.Label18.TabIndex = 83
        Me.Label18.Text = "*"
        '
        'Label21
        '
        Me.Label21.ForeColor = System.Drawing.Color.Red
        Me.Label21.Location = New System.Drawing.Point(552, 12)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(10, 10)
        Me.Label21.TabIndex = 84
        Me.Label21.Text = "*"
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.Transparent
        Me.Panel7.Controls.Add(Me.regnobox)
        Me.Panel7.Controls.Add(Me.Panel4)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel7.Location = New System.Drawing.Point(0, 40)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(999, 54)
        Me.Panel7.TabIndex = 118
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
        Me.regnobox.Location = New System.Drawing.Point(12, 6)
        Me.regnobox.Name = "regnobox"
        Me.regnobox.Size = New System.Drawing.Size(449, 43)
        Me.regnobox.TabIndex = 0
        Me.regnobox.TabStop = False
        Me.regnobox.Text = "Registration Number"
        '
        'r19
        '
        Me.r19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.r19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r19.ForeColor = System.Drawing.Color.Navy
        Me.r19.Location = New System.Drawing.Point(419, 16)
        Me.r19.Name = "r19"
        Me.r19.Size = New System.Drawing.Size(24, 23)
        Me.r19.TabIndex = 19
        Me.r19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'r18
        '
        Me.r18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.r18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r18.ForeColor = System.Drawing.Color.Navy
        Me.r18.Location = New System.Drawing.Point(398, 16)
        Me.r18.Name = "r18"
        Me.r18.Size = New System.Drawing.Size(24, 23)
        Me.r18.TabIndex = 18
        Me.r18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'r17
        '
        Me.r17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.r17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r17.ForeColor = System.Drawing.Color.Navy
        Me.r17.Location = New System.Drawing.Point(378, 16)
        Me.r17.Name = "r17"
        Me.r17.Size = New System.Drawing.Size(24, 23)
        Me.r17.TabIndex = 17
        Me.r17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'r16
        '
        Me.r16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.r16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r16.ForeColor = System.Drawing.Color.Navy
        Me.r16.Location = New System.Drawing.Point(357, 16)
        Me.r16.Name = "r16"
        Me.r16.Size = New System.Drawing.Size(24, 23)
        Me.r16.TabIndex = 16
        Me.r16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'r15
        '
        Me.r15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.r15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r15.ForeColor = System.Drawing.Color.Navy
        Me.r15.Location = New System.Drawing.Point(325, 16)
        Me.r15.Name = "r15"
        Me.r15.Size = New System.Drawing.Size(24, 23)
        Me.r15.TabIndex = 15
        Me.r15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'r14
        '
        Me.r14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.r14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r14.ForeColor = System.Drawing.Color.Navy
        Me.r14.Location = New System.Drawing.Point(304, 16)
        Me.r14.Name = "r14"
        Me.r14.Size = New System.Drawing.Size(24, 23)
        Me.r14.TabIndex = 14
        Me.r14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'r13
        '
        Me.r13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.r13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r13.ForeColor = System.Drawing.Color.Navy
        Me.r13.Location = New System.Drawing.Point(284, 16)
        Me.r13.Name = "r13"
        Me.r13.Size = New System.Drawing.Size(24, 23)
        Me.r13.TabIndex = 13
        Me.r13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'r12
        '
        Me.r12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.r12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r12.ForeColor = System.Drawing.Color.Navy
        Me.r12.Location = New System.Drawing.Point(261, 16)
        Me.r12.Name = "r12"
        Me.r12.Size = New System.Drawing.Size(24, 23)
        Me.r12.TabIndex = 12
        Me.r12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'r11
        '
        Me.r11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.r11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r11.ForeColor = System.Drawing.Color.Navy
        Me.r11.Location = New System.Drawing.Point(240, 16)
        Me.r11.Name = "r11"
        Me.r11.Size = New System.Drawing.Size(24, 23)
        Me.r11.TabIndex = 11
        Me.r11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'r10
        '
        Me.r10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.r10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r10.ForeColor = System.Drawing.Color.Navy
        Me.r10.Location = New System.Drawing.Point(220, 16)
        Me.r10.Name = "r10"
        Me.r10.Size = New System.Drawing.Size(24, 23)
        Me.r10.TabIndex = 10
        Me.r10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'r9
        '
        Me.r9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.r9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r9.ForeColor = System.Drawing.Color.Navy
        Me.r9.Location = New System.Drawing.Point(191, 16)
        Me.r9.Name = "r9"
        Me.r9.Size = New System.Drawing.Size(24, 23)
        Me.r9.TabIndex = 9
        Me.r9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'r8
        '
        Me.r8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.r8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r8.ForeColor = System.Drawing.Color.Navy
        Me.r8.Location = New System.Drawing.Point(171, 16)
        Me.r8.Name = "r8"
        Me.r8.Size = New System.Drawing.Size(24, 23)
        Me.r8.TabIndex = 7
        Me.r8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'r7
        '
        Me.r7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.r7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r7.ForeColor = System.Drawing.Color.Navy
        Me.r7.Location = New System.Drawing.Point(150, 16)
        Me.r7.Name = "r7"
        Me.r7.Size = New System.Drawing.Size(24, 23)
        Me.r7.TabIndex = 6
        Me.r7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'r6
        '
        Me.r6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.r6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r6.ForeColor = System.Drawing.Color.Navy
        Me.r6.Location = New System.Drawing.Point(120, 16)
        Me.r6.Name = "r6"
        Me.r6.Size = New System.Drawing.Size(24, 23)
        Me.r6.TabIndex = 5
        Me.r6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'r5
        '
        Me.r5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.r5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r5.ForeColor = System.Drawing.Color.Navy
        Me.r5.Location = New System.Drawing.Point(99, 16)
        Me.r5.Name = "r5"
        Me.r5.Size = New System.Drawing.Size(24, 23)
        Me.r5.TabIndex = 4
        Me.r5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'r4
        '
        Me.r4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.r4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r4.ForeColor = System.Drawing.Color.Navy
        Me.r4.Location = New System.Drawing.Point(69, 16)
        Me.r4.Name = "r4"
        Me.r4.Size = New System.Drawing.Size(24, 23)
        Me.r4.TabIndex = 3
        Me.r4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'r3
        '
        Me.r3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.r3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r3.ForeColor = System.Drawing.Color.Navy
        Me.r3.Location = New System.Drawing.Point(48, 16)
        Me.r3.Name = "r3"
        Me.r3.Size = New System.Drawing.Size(24, 23)
        Me.r3.TabIndex = 2
        Me.r3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'r2
        '
        Me.r2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.r2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r2.ForeColor = System.Drawing.Color.Navy
        Me.r2.Location = New System.Drawing.Point(28, 16)
        Me.r2.Name = "r2"
        Me.r2.Size = New System.Drawing.Size(21, 23)
        Me.r2.TabIndex = 1
        Me.r2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'r1
        '
        Me.r1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.r1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r1.ForeColor = System.Drawing.Color.Navy
        Me.r1.Location = New System.Drawing.Point(7, 16)
        Me.r1.Name = "r1"
        Me.r1.Size = New System.Drawing.Size(23, 23)
        Me.r1.TabIndex = 0
        Me.r1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.GroupBox12)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel4.Location = New System.Drawing.Point(736, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(263, 54)
        Me.Panel4.TabIndex = 3
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.tform)
        Me.GroupBox12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox12.ForeColor = System.Drawing.Color.Red
        Me.GroupBox12.Location = New System.Drawing.Point(13, 6)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(240, 43)
        Me.GroupBox12.TabIndex = 1
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "Form Number *"
        '
        'tform
        '
        Me.tform.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.tform.Location = New System.Drawing.Point(64, 16)
        Me.tform.MaxLength = 13
        Me.tform.Name = "tform"
        Me.tform.Size = New System.Drawing.Size(165, 20)
        Me.tform.TabIndex = 1
        Me.tform.Text = "Form #"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Button21)
        Me.Panel2.Controls.Add(Me.Label85)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(999, 40)
        Me.Panel2.TabIndex = 0
        '
        'Button21
        '
        Me.Button21.BackColor = System.Drawing.Color.Lavender
        Me.Button21.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button21.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button21.ForeColor = System.Drawing.Color.Navy
        Me.Button21.Location = New System.Drawing.Point(945, 6)
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(60, 30)
        Me.Button21.TabIndex = 106
        Me.Button21.Text = "Close"
        Me.Button21.UseVisualStyleBackColor = False
        '
        'Label85
        '
        Me.Label85.BackColor = System.Drawing.Color.Navy
        Me.Label85.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label85.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label85.ForeColor = System.Drawing.Color.GhostWhite
        Me.Label85.Location = New System.Drawing.Point(0, 0)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(999, 40)
        Me.Label85.TabIndex = 107
        Me.Label85.Text = "R E G I S T R A T I O N  - USAINIV QUEST"
        Me.Label85.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'reguniv
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1016, 746)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "reguniv"
        Me.Text = "reguniv"
        Me.Panel1.ResumeLayout(False)
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.regnobox.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents totherrank As System.Windows.Forms.TextBox
    Friend WithEvents Label93 As System.Windows.Forms.Label
    Friend WithEvents Label92 As System.Windows.Forms.Label
    Friend WithEvents tothercoach As System.Windows.Forms.TextBox
    Friend WithEvents Label91 As System.Windows.Forms.Label
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Friend WithEvents scoreap As System.Windows.Forms.TextBox
    Friend WithEvents Label89 As System.Windows.Forms.Label
    Friend WithEvents scoresats As System.Windows.Forms.TextBox
    Friend WithEvents Label88 As System.Windows.Forms.Label
    Friend WithEvents scoretoefl As System.Windows.Forms.TextBox
    Friend WithEvents Label87 As System.Windows.Forms.Label
    Friend WithEvents scoresatr As System.Windows.Forms.TextBox
    Friend WithEvents Label86 As System.Windows.Forms.Label
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents tmmobile As System.Windows.Forms.TextBox
    Friend WithEvents tfmobile As System.Windows.Forms.TextBox
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents tmotel As System.Windows.Forms.TextBox
    Friend WithEvents tfotel As System.Windows.Forms.TextBox
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents tmoadd As System.Windows.Forms.TextBox
    Friend WithEvents tfoadd As System.Windows.Forms.TextBox
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents tmcomp As System.Windows.Forms.TextBox
    Friend WithEvents tfcompany As System.Windows.Forms.TextBox
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents tmdesig As System.Windows.Forms.TextBox
    Friend WithEvents tfdesig As System.Windows.Forms.TextBox
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents tmocc As System.Windows.Forms.TextBox
    Friend WithEvents tfoccu As System.Windows.Forms.TextBox
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents tmqual As System.Windows.Forms.TextBox
    Friend WithEvents tfqual As System.Windows.Forms.TextBox
    Friend WithEvents tfname As System.Windows.Forms.TextBox
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents tmname As System.Windows.Forms.TextBox
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents tfincome As System.Windows.Forms.TextBox
    Friend WithEvents tmincome As System.Windows.Forms.TextBox
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents tsib1c As System.Windows.Forms.TextBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents tsibc As System.Windows.Forms.TextBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents tsib1 As System.Windows.Forms.TextBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents tsib As System.Windows.Forms.TextBox
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents ttoday As System.Windows.Forms.TextBox
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents trby As System.Windows.Forms.TextBox
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents i4 As System.Windows.Forms.TextBox
    Friend WithEvents i3 As System.Windows.Forms.TextBox
    Friend WithEvents i2 As System.Windows.Forms.TextBox
    Friend WithEvents i1 As System.Windows.Forms.TextBox
    Friend WithEvents i8 As System.Windows.Forms.TextBox
    Friend WithEvents i6 As System.Windows.Forms.TextBox
    Friend WithEvents i7 As System.Windows.Forms.TextBox
    Friend WithEvents i5 As System.Windows.Forms.TextBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents n6 As System.Windows.Forms.TextBox
    Friend WithEvents n5 As System.Windows.Forms.TextBox
    Friend WithEvents n4 As System.Windows.Forms.TextBox
    Friend WithEvents n2 As System.Windows.Forms.TextBox
    Friend WithEvents n3 As System.Windows.Forms.TextBox
    Friend WithEvents n1 As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents schdist As System.Windows.Forms.ComboBox
    Friend WithEvents sboard As System.Windows.Forms.TextBox
    Friend WithEvents schPO As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents FTSch As System.Windows.Forms.TextBox
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents sstate As System.Windows.Forms.ComboBox
    Friend WithEvents szonename As System.Windows.Forms.TextBox
    Friend WithEvents scity As System.Windows.Forms.TextBox
    Friend WithEvents sadd As System.Windows.Forms.TextBox
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents sp4 As System.Windows.Forms.TextBox
    Friend WithEvents sp3 As System.Windows.Forms.TextBox
    Friend WithEvents sp2 As System.Windows.Forms.TextBox
    Friend WithEvents sp1 As System.Windows.Forms.TextBox
    Friend WithEvents sp6 As System.Windows.Forms.TextBox
    Friend WithEvents sp5 As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents ccity As System.Windows.Forms.TextBox
    Friend WithEvents state As System.Windows.Forms.ComboBox
    Friend WithEvents add2 As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents ap4 As System.Windows.Forms.TextBox
    Friend WithEvents ap3 As System.Windows.Forms.TextBox
    Friend WithEvents ap2 As System.Windows.Forms.TextBox
    Friend WithEvents ap1 As System.Windows.Forms.TextBox
    Friend WithEvents ap6 As System.Windows.Forms.TextBox
    Friend WithEvents ap5 As System.Windows.Forms.TextBox
    Friend WithEvents mob10 As System.Windows.Forms.TextBox
    Friend WithEvents mob9 As System.Windows.Forms.TextBox
    Friend WithEvents mob8 As System.Windows.Forms.TextBox
    Friend WithEvents mob6 As System.Windows.Forms.TextBox
    Friend WithEvents mob7 As System.Windows.Forms.TextBox
    Friend WithEvents mob5 As System.Windows.Forms.TextBox
    Friend WithEvents mob4 As System.Windows.Forms.TextBox
    Friend WithEvents mob2 As System.Windows.Forms.TextBox
    Friend WithEvents mob3 As System.Windows.Forms.TextBox
    Friend WithEvents mob1 As System.Windows.Forms.TextBox
    Friend WithEvents add1 As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents pmob As System.Windows.Forms.TextBox
    Friend WithEvents prno As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cstream As System.Windows.Forms.ComboBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents c2 As System.Windows.Forms.TextBox
    Friend WithEvents c1 As System.Windows.Forms.TextBox
    Friend WithEvents s2 As System.Windows.Forms.TextBox
    Friend WithEvents s1 As System.Windows.Forms.TextBox
    Friend WithEvents re2 As System.Windows.Forms.TextBox
    Friend WithEvents re1 As System.Windows.Forms.TextBox
    Friend WithEvents y2 As System.Windows.Forms.TextBox
    Friend WithEvents y1 As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents b4 As System.Windows.Forms.TextBox
    Friend WithEvents b3 As System.Windows.Forms.TextBox
    Friend WithEvents b2 As System.Windows.Forms.TextBox
    Friend WithEvents b1 As System.Windows.Forms.TextBox
    Friend WithEvents b8 As System.Windows.Forms.TextBox
    Friend WithEvents b6 As System.Windows.Forms.TextBox
    Friend WithEvents b7 As System.Windows.Forms.TextBox
    Friend WithEvents b5 As System.Windows.Forms.TextBox
    Friend WithEvents fname As System.Windows.Forms.TextBox
    Friend WithEvents cname As System.Windows.Forms.TextBox
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents regnobox As System.Windows.Forms.GroupBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents tform As System.Windows.Forms.TextBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Button21 As System.Windows.Forms.Button
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
End Class
