Partial Class webedit1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.CheckBox22 = New System.Windows.Forms.CheckBox()
        Me.CheckBox21 = New System.Windows.Forms.CheckBox()
        Me.CheckBox20 = New System.Windows.Forms.CheckBox()
        Me.CheckBox19 = New System.Windows.Forms.CheckBox()
        Me.CheckBox18 = New System.Windows.Forms.CheckBox()
        Me.CheckBox17 = New System.Windows.Forms.CheckBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ntsear = New System.Windows.Forms.TextBox()
        Me.ntprog = New System.Windows.Forms.TextBox()
        Me.ntstudy = New System.Windows.Forms.TextBox()
        Me.ntbcode = New System.Windows.Forms.TextBox()
        Me.tprog = New System.Windows.Forms.TextBox()
        Me.tstudy = New System.Windows.Forms.TextBox()
        Me.tbcode = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.ntpr = New System.Windows.Forms.TextBox()
        Me.ntbt = New System.Windows.Forms.TextBox()
        Me.ntmt = New System.Windows.Forms.TextBox()
        Me.ntct = New System.Windows.Forms.TextBox()
        Me.ntpt = New System.Windows.Forms.TextBox()
        Me.tpr = New System.Windows.Forms.TextBox()
        Me.tbt = New System.Windows.Forms.TextBox()
        Me.tmt = New System.Windows.Forms.TextBox()
        Me.tct = New System.Windows.Forms.TextBox()
        Me.tpt = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.ntmph = New System.Windows.Forms.TextBox()
        Me.ntmoph = New System.Windows.Forms.TextBox()
        Me.ntmoad2 = New System.Windows.Forms.TextBox()
        Me.ntmoad1 = New System.Windows.Forms.TextBox()
        Me.ntmor = New System.Windows.Forms.TextBox()
        Me.ntmoc = New System.Windows.Forms.TextBox()
        Me.ntmq = New System.Windows.Forms.TextBox()
        Me.tmph = New System.Windows.Forms.TextBox()
        Me.tmoph = New System.Windows.Forms.TextBox()
        Me.tmoad2 = New System.Windows.Forms.TextBox()
        Me.tmoad1 = New System.Windows.Forms.TextBox()
        Me.tmor = New System.Windows.Forms.TextBox()
        Me.tmoc = New System.Windows.Forms.TextBox()
        Me.tmq = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.ltot = New System.Windows.Forms.Label()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.lsid = New System.Windows.Forms.Label()
        Me.lrec = New System.Windows.Forms.Label()
        Me.lsuggest = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.ntfph = New System.Windows.Forms.TextBox()
        Me.ntfoph = New System.Windows.Forms.TextBox()
        Me.ntfoad2 = New System.Windows.Forms.TextBox()
        Me.ntfoad1 = New System.Windows.Forms.TextBox()
        Me.ntfor = New System.Windows.Forms.TextBox()
        Me.ntfoc = New System.Windows.Forms.TextBox()
        Me.ntfq = New System.Windows.Forms.TextBox()
        Me.tfph = New System.Windows.Forms.TextBox()
        Me.tfoph = New System.Windows.Forms.TextBox()
        Me.tfoad2 = New System.Windows.Forms.TextBox()
        Me.tfoad1 = New System.Windows.Forms.TextBox()
        Me.tfor = New System.Windows.Forms.TextBox()
        Me.tfoc = New System.Windows.Forms.TextBox()
        Me.tfq = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.ntclass = New System.Windows.Forms.TextBox()
        Me.tclass = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.ntph = New System.Windows.Forms.TextBox()
        Me.tph = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.ntsex = New System.Windows.Forms.TextBox()
        Me.tsex = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.ntdob = New System.Windows.Forms.TextBox()
        Me.tdob = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.ntls = New System.Windows.Forms.TextBox()
        Me.ntlp = New System.Windows.Forms.TextBox()
        Me.ntlac = New System.Windows.Forms.TextBox()
        Me.ntla2 = New System.Windows.Forms.TextBox()
        Me.ntla1 = New System.Windows.Forms.TextBox()
        Me.ntps = New System.Windows.Forms.TextBox()
        Me.ntpp = New System.Windows.Forms.TextBox()
        Me.ntpac = New System.Windows.Forms.TextBox()
        Me.ntpa2 = New System.Windows.Forms.TextBox()
        Me.ntpa1 = New System.Windows.Forms.TextBox()
        Me.ntms = New System.Windows.Forms.TextBox()
        Me.ntmp = New System.Windows.Forms.TextBox()
        Me.ntmc = New System.Windows.Forms.TextBox()
        Me.ntma2 = New System.Windows.Forms.TextBox()
        Me.ntma1 = New System.Windows.Forms.TextBox()
        Me.tps = New System.Windows.Forms.TextBox()
        Me.tls = New System.Windows.Forms.TextBox()
        Me.tms = New System.Windows.Forms.TextBox()
        Me.tlp = New System.Windows.Forms.TextBox()
        Me.tlc = New System.Windows.Forms.TextBox()
        Me.tla2 = New System.Windows.Forms.TextBox()
        Me.tla1 = New System.Windows.Forms.TextBox()
        Me.tpp = New System.Windows.Forms.TextBox()
        Me.tpc = New System.Windows.Forms.TextBox()
        Me.tpa2 = New System.Windows.Forms.TextBox()
        Me.tpa1 = New System.Windows.Forms.TextBox()
        Me.tmp = New System.Windows.Forms.TextBox()
        Me.tmc = New System.Windows.Forms.TextBox()
        Me.tma2 = New System.Windows.Forms.TextBox()
        Me.tma1 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.CheckBox16 = New System.Windows.Forms.CheckBox()
        Me.CheckBox15 = New System.Windows.Forms.CheckBox()
        Me.CheckBox12 = New System.Windows.Forms.CheckBox()
        Me.CheckBox11 = New System.Windows.Forms.CheckBox()
        Me.CheckBox10 = New System.Windows.Forms.CheckBox()
        Me.CheckBox14 = New System.Windows.Forms.CheckBox()
        Me.CheckBox13 = New System.Windows.Forms.CheckBox()
        Me.CheckBox9 = New System.Windows.Forms.CheckBox()
        Me.CheckBox8 = New System.Windows.Forms.CheckBox()
        Me.CheckBox7 = New System.Windows.Forms.CheckBox()
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.ntmma = New System.Windows.Forms.TextBox()
        Me.ntfma = New System.Windows.Forms.TextBox()
        Me.ntsma = New System.Windows.Forms.TextBox()
        Me.ntmmo = New System.Windows.Forms.TextBox()
        Me.ntfmo = New System.Windows.Forms.TextBox()
        Me.ntsmo = New System.Windows.Forms.TextBox()
        Me.ntmname = New System.Windows.Forms.TextBox()
        Me.ntfname = New System.Windows.Forms.TextBox()
        Me.ntsname = New System.Windows.Forms.TextBox()
        Me.tmma = New System.Windows.Forms.TextBox()
        Me.tfma = New System.Windows.Forms.TextBox()
        Me.tsma = New System.Windows.Forms.TextBox()
        Me.tmmo = New System.Windows.Forms.TextBox()
        Me.tfmo = New System.Windows.Forms.TextBox()
        Me.tsmo = New System.Windows.Forms.TextBox()
        Me.tmname = New System.Windows.Forms.TextBox()
        Me.tfname = New System.Windows.Forms.TextBox()
        Me.tsname = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.GroupBox3)
        Me.GroupBox1.Controls.Add(Me.Panel1)
        Me.GroupBox1.Location = New System.Drawing.Point(9, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1000, 700)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.CheckBox22)
        Me.GroupBox3.Controls.Add(Me.CheckBox21)
        Me.GroupBox3.Controls.Add(Me.CheckBox20)
        Me.GroupBox3.Controls.Add(Me.CheckBox19)
        Me.GroupBox3.Controls.Add(Me.CheckBox18)
        Me.GroupBox3.Controls.Add(Me.CheckBox17)
        Me.GroupBox3.Location = New System.Drawing.Point(960, 17)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(30, 561)
        Me.GroupBox3.TabIndex = 160
        Me.GroupBox3.TabStop = False
        '
        'CheckBox22
        '
        Me.CheckBox22.AutoSize = True
        Me.CheckBox22.Checked = True
        Me.CheckBox22.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox22.Location = New System.Drawing.Point(6, 538)
        Me.CheckBox22.Name = "CheckBox22"
        Me.CheckBox22.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox22.TabIndex = 13
        Me.CheckBox22.UseVisualStyleBackColor = True
        '
        'CheckBox21
        '
        Me.CheckBox21.AutoSize = True
        Me.CheckBox21.Checked = True
        Me.CheckBox21.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox21.Location = New System.Drawing.Point(6, 514)
        Me.CheckBox21.Name = "CheckBox21"
        Me.CheckBox21.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox21.TabIndex = 12
        Me.CheckBox21.UseVisualStyleBackColor = True
        '
        'CheckBox20
        '
        Me.CheckBox20.AutoSize = True
        Me.CheckBox20.Checked = True
        Me.CheckBox20.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox20.Location = New System.Drawing.Point(6, 491)
        Me.CheckBox20.Name = "CheckBox20"
        Me.CheckBox20.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox20.TabIndex = 11
        Me.CheckBox20.UseVisualStyleBackColor = True
        '
        'CheckBox19
        '
        Me.CheckBox19.AutoSize = True
        Me.CheckBox19.Checked = True
        Me.CheckBox19.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox19.Location = New System.Drawing.Point(8, 419)
        Me.CheckBox19.Name = "CheckBox19"
        Me.CheckBox19.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox19.TabIndex = 10
        Me.CheckBox19.UseVisualStyleBackColor = True
        '
        'CheckBox18
        '
        Me.CheckBox18.AutoSize = True
        Me.CheckBox18.Checked = True
        Me.CheckBox18.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox18.Location = New System.Drawing.Point(6, 271)
        Me.CheckBox18.Name = "CheckBox18"
        Me.CheckBox18.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox18.TabIndex = 9
        Me.CheckBox18.UseVisualStyleBackColor = True
        '
        'CheckBox17
        '
        Me.CheckBox17.AutoSize = True
        Me.CheckBox17.Checked = True
        Me.CheckBox17.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox17.Location = New System.Drawing.Point(6, 97)
        Me.CheckBox17.Name = "CheckBox17"
        Me.CheckBox17.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox17.TabIndex = 2
        Me.CheckBox17.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.ntsear)
        Me.Panel1.Controls.Add(Me.ntprog)
        Me.Panel1.Controls.Add(Me.ntstudy)
        Me.Panel1.Controls.Add(Me.ntbcode)
        Me.Panel1.Controls.Add(Me.tprog)
        Me.Panel1.Controls.Add(Me.tstudy)
        Me.Panel1.Controls.Add(Me.tbcode)
        Me.Panel1.Controls.Add(Me.Label22)
        Me.Panel1.Controls.Add(Me.Label24)
        Me.Panel1.Controls.Add(Me.Label25)
        Me.Panel1.Controls.Add(Me.ntpr)
        Me.Panel1.Controls.Add(Me.ntbt)
        Me.Panel1.Controls.Add(Me.ntmt)
        Me.Panel1.Controls.Add(Me.ntct)
        Me.Panel1.Controls.Add(Me.ntpt)
        Me.Panel1.Controls.Add(Me.tpr)
        Me.Panel1.Controls.Add(Me.tbt)
        Me.Panel1.Controls.Add(Me.tmt)
        Me.Panel1.Controls.Add(Me.tct)
        Me.Panel1.Controls.Add(Me.tpt)
        Me.Panel1.Controls.Add(Me.Label21)
        Me.Panel1.Controls.Add(Me.ntmph)
        Me.Panel1.Controls.Add(Me.ntmoph)
        Me.Panel1.Controls.Add(Me.ntmoad2)
        Me.Panel1.Controls.Add(Me.ntmoad1)
        Me.Panel1.Controls.Add(Me.ntmor)
        Me.Panel1.Controls.Add(Me.ntmoc)
        Me.Panel1.Controls.Add(Me.ntmq)
        Me.Panel1.Controls.Add(Me.tmph)
        Me.Panel1.Controls.Add(Me.tmoph)
        Me.Panel1.Controls.Add(Me.tmoad2)
        Me.Panel1.Controls.Add(Me.tmoad1)
        Me.Panel1.Controls.Add(Me.tmor)
        Me.Panel1.Controls.Add(Me.tmoc)
        Me.Panel1.Controls.Add(Me.tmq)
        Me.Panel1.Controls.Add(Me.Label18)
        Me.Panel1.Controls.Add(Me.Label19)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.Button7)
        Me.Panel1.Controls.Add(Me.Label64)
        Me.Panel1.Controls.Add(Me.Label20)
        Me.Panel1.Controls.Add(Me.Label63)
        Me.Panel1.Controls.Add(Me.ltot)
        Me.Panel1.Controls.Add(Me.Button5)
        Me.Panel1.Controls.Add(Me.Button3)
        Me.Panel1.Controls.Add(Me.Button2)
        Me.Panel1.Controls.Add(Me.Button4)
        Me.Panel1.Controls.Add(Me.lsid)
        Me.Panel1.Controls.Add(Me.lrec)
        Me.Panel1.Controls.Add(Me.lsuggest)
        Me.Panel1.Controls.Add(Me.Label17)
        Me.Panel1.Controls.Add(Me.ntfph)
        Me.Panel1.Controls.Add(Me.ntfoph)
        Me.Panel1.Controls.Add(Me.ntfoad2)
        Me.Panel1.Controls.Add(Me.ntfoad1)
        Me.Panel1.Controls.Add(Me.ntfor)
        Me.Panel1.Controls.Add(Me.ntfoc)
        Me.Panel1.Controls.Add(Me.ntfq)
        Me.Panel1.Controls.Add(Me.tfph)
        Me.Panel1.Controls.Add(Me.tfoph)
        Me.Panel1.Controls.Add(Me.tfoad2)
        Me.Panel1.Controls.Add(Me.tfoad1)
        Me.Panel1.Controls.Add(Me.tfor)
        Me.Panel1.Controls.Add(Me.tfoc)
        Me.Panel1.Controls.Add(Me.tfq)
        Me.Panel1.Controls.Add(Me.Label23)
        Me.Panel1.Controls.Add(Me.ntclass)
        Me.Panel1.Controls.Add(Me.tclass)
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.ntph)
        Me.Panel1.Controls.Add(Me.tph)
        Me.Panel1.Controls.Add(Me.Label15)
        Me.Panel1.Controls.Add(Me.ntsex)
        Me.Panel1.Controls.Add(Me.tsex)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.ntdob)
        Me.Panel1.Controls.Add(Me.tdob)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.ntls)
        Me.Panel1.Controls.Add(Me.ntlp)
        Me.Panel1.Controls.Add(Me.ntlac)
        Me.Panel1.Controls.Add(Me.ntla2)
        Me.Panel1.Controls.Add(Me.ntla1)
        Me.Panel1.Controls.Add(Me.ntps)
        Me.Panel1.Controls.Add(Me.ntpp)
        Me.Panel1.Controls.Add(Me.ntpac)
        Me.Panel1.Controls.Add(Me.ntpa2)
        Me.Panel1.Controls.Add(Me.ntpa1)
        Me.Panel1.Controls.Add(Me.ntms)
        Me.Panel1.Controls.Add(Me.ntmp)
        Me.Panel1.Controls.Add(Me.ntmc)
        Me.Panel1.Controls.Add(Me.ntma2)
        Me.Panel1.Controls.Add(Me.ntma1)
        Me.Panel1.Controls.Add(Me.tps)
        Me.Panel1.Controls.Add(Me.tls)
        Me.Panel1.Controls.Add(Me.tms)
        Me.Panel1.Controls.Add(Me.tlp)
        Me.Panel1.Controls.Add(Me.tlc)
        Me.Panel1.Controls.Add(Me.tla2)
        Me.Panel1.Controls.Add(Me.tla1)
        Me.Panel1.Controls.Add(Me.tpp)
        Me.Panel1.Controls.Add(Me.tpc)
        Me.Panel1.Controls.Add(Me.tpa2)
        Me.Panel1.Controls.Add(Me.tpa1)
        Me.Panel1.Controls.Add(Me.tmp)
        Me.Panel1.Controls.Add(Me.tmc)
        Me.Panel1.Controls.Add(Me.tma2)
        Me.Panel1.Controls.Add(Me.tma1)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.GroupBox2)
        Me.Panel1.Controls.Add(Me.ntmma)
        Me.Panel1.Controls.Add(Me.ntfma)
        Me.Panel1.Controls.Add(Me.ntsma)
        Me.Panel1.Controls.Add(Me.ntmmo)
        Me.Panel1.Controls.Add(Me.ntfmo)
        Me.Panel1.Controls.Add(Me.ntsmo)
        Me.Panel1.Controls.Add(Me.ntmname)
        Me.Panel1.Controls.Add(Me.ntfname)
        Me.Panel1.Controls.Add(Me.ntsname)
        Me.Panel1.Controls.Add(Me.tmma)
        Me.Panel1.Controls.Add(Me.tfma)
        Me.Panel1.Controls.Add(Me.tsma)
        Me.Panel1.Controls.Add(Me.tmmo)
        Me.Panel1.Controls.Add(Me.tfmo)
        Me.Panel1.Controls.Add(Me.tsmo)
        Me.Panel1.Controls.Add(Me.tmname)
        Me.Panel1.Controls.Add(Me.tfname)
        Me.Panel1.Controls.Add(Me.tsname)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 16)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(994, 681)
        Me.Panel1.TabIndex = 0
        '
        'ntsear
        '
        Me.ntsear.BackColor = System.Drawing.SystemColors.Window
        Me.ntsear.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ntsear.ForeColor = System.Drawing.Color.Navy
        Me.ntsear.Location = New System.Drawing.Point(542, 584)
        Me.ntsear.Name = "ntsear"
        Me.ntsear.Size = New System.Drawing.Size(143, 21)
        Me.ntsear.TabIndex = 253
        Me.ntsear.Visible = False
        '
        'ntprog
        '
        Me.ntprog.BackColor = System.Drawing.Color.MistyRose
        Me.ntprog.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ntprog.ForeColor = System.Drawing.Color.Maroon
        Me.ntprog.Location = New System.Drawing.Point(812, 535)
        Me.ntprog.Name = "ntprog"
        Me.ntprog.Size = New System.Drawing.Size(135, 22)
        Me.ntprog.TabIndex = 252
        '
        'ntstudy
        '
        Me.ntstudy.BackColor = System.Drawing.Color.MistyRose
        Me.ntstudy.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ntstudy.ForeColor = System.Drawing.Color.Maroon
        Me.ntstudy.Location = New System.Drawing.Point(812, 512)
        Me.ntstudy.Name = "ntstudy"
        Me.ntstudy.Size = New System.Drawing.Size(135, 22)
        Me.ntstudy.TabIndex = 251
        '
        'ntbcode
        '
        Me.ntbcode.BackColor = System.Drawing.Color.MistyRose
        Me.ntbcode.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ntbcode.ForeColor = System.Drawing.Color.Maroon
        Me.ntbcode.Location = New System.Drawing.Point(812, 490)
        Me.ntbcode.Name = "ntbcode"
        Me.ntbcode.Size = New System.Drawing.Size(135, 22)
        Me.ntbcode.TabIndex = 250
        '
        'tprog
        '
        Me.tprog.BackColor = System.Drawing.Color.MistyRose
        Me.tprog.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tprog.ForeColor = System.Drawing.Color.Maroon
        Me.tprog.Location = New System.Drawing.Point(676, 535)
        Me.tprog.Name = "tprog"
        Me.tprog.Size = New System.Drawing.Size(129, 22)
        Me.tprog.TabIndex = 249
        '
        'tstudy
        '
        Me.tstudy.BackColor = System.Drawing.Color.MistyRose
        Me.tstudy.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tstudy.ForeColor = System.Drawing.Color.Maroon
        Me.tstudy.Location = New System.Drawing.Point(676, 512)
        Me.tstudy.Name = "tstudy"
        Me.tstudy.Size = New System.Drawing.Size(129, 22)
        Me.tstudy.TabIndex = 248
        '
        'tbcode
        '
        Me.tbcode.BackColor = System.Drawing.Color.MistyRose
        Me.tbcode.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbcode.ForeColor = System.Drawing.Color.Maroon
        Me.tbcode.Location = New System.Drawing.Point(676, 490)
        Me.tbcode.Name = "tbcode"
        Me.tbcode.Size = New System.Drawing.Size(129, 22)
        Me.tbcode.TabIndex = 247
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.Lavender
        Me.Label22.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Maroon
        Me.Label22.Location = New System.Drawing.Point(616, 535)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(59, 21)
        Me.Label22.TabIndex = 246
        Me.Label22.Text = "Program"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.Lavender
        Me.Label24.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Maroon
        Me.Label24.Location = New System.Drawing.Point(616, 511)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(59, 21)
        Me.Label24.TabIndex = 245
        Me.Label24.Text = "Study"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.Lavender
        Me.Label25.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Maroon
        Me.Label25.Location = New System.Drawing.Point(616, 488)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(59, 21)
        Me.Label25.TabIndex = 244
        Me.Label25.Text = "Batch "
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ntpr
        '
        Me.ntpr.BackColor = System.Drawing.SystemColors.Window
        Me.ntpr.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ntpr.ForeColor = System.Drawing.Color.Navy
        Me.ntpr.Location = New System.Drawing.Point(761, 466)
        Me.ntpr.Name = "ntpr"
        Me.ntpr.Size = New System.Drawing.Size(186, 21)
        Me.ntpr.TabIndex = 243
        '
        'ntbt
        '
        Me.ntbt.BackColor = System.Drawing.SystemColors.Window
        Me.ntbt.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ntbt.ForeColor = System.Drawing.Color.Navy
        Me.ntbt.Location = New System.Drawing.Point(761, 443)
        Me.ntbt.Name = "ntbt"
        Me.ntbt.Size = New System.Drawing.Size(186, 21)
        Me.ntbt.TabIndex = 242
        '
        'ntmt
        '
        Me.ntmt.BackColor = System.Drawing.SystemColors.Window
        Me.ntmt.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ntmt.ForeColor = System.Drawing.Color.Navy
        Me.ntmt.Location = New System.Drawing.Point(761, 421)
        Me.ntmt.Name = "ntmt"
        Me.ntmt.Size = New System.Drawing.Size(186, 21)
        Me.ntmt.TabIndex = 241
        '
        'ntct
        '
        Me.ntct.BackColor = System.Drawing.SystemColors.Window
        Me.ntct.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ntct.ForeColor = System.Drawing.Color.Navy
        Me.ntct.Location = New System.Drawing.Point(761, 398)
        Me.ntct.Name = "ntct"
        Me.ntct.Size = New System.Drawing.Size(186, 21)
        Me.ntct.TabIndex = 240
        '
        'ntpt
        '
        Me.ntpt.BackColor = System.Drawing.SystemColors.Window
        Me.ntpt.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ntpt.ForeColor = System.Drawing.Color.Navy
        Me.ntpt.Location = New System.Drawing.Point(761, 375)
        Me.ntpt.Name = "ntpt"
        Me.ntpt.Size = New System.Drawing.Size(186, 21)
        Me.ntpt.TabIndex = 239
        '
        'tpr
        '
        Me.tpr.BackColor = System.Drawing.SystemColors.Window
        Me.tpr.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tpr.ForeColor = System.Drawing.Color.Navy
        Me.tpr.Location = New System.Drawing.Point(573, 466)
        Me.tpr.Name = "tpr"
        Me.tpr.Size = New System.Drawing.Size(180, 21)
        Me.tpr.TabIndex = 238
        '
        'tbt
        '
        Me.tbt.BackColor = System.Drawing.SystemColors.Window
        Me.tbt.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbt.ForeColor = System.Drawing.Color.Navy
        Me.tbt.Location = New System.Drawing.Point(573, 443)
        Me.tbt.Name = "tbt"
        Me.tbt.Size = New System.Drawing.Size(180, 21)
        Me.tbt.TabIndex = 237
        '
        'tmt
        '
        Me.tmt.BackColor = System.Drawing.SystemColors.Window
        Me.tmt.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tmt.ForeColor = System.Drawing.Color.Navy
        Me.tmt.Location = New System.Drawing.Point(573, 421)
        Me.tmt.Name = "tmt"
        Me.tmt.Size = New System.Drawing.Size(180, 21)
        Me.tmt.TabIndex = 236
        '
        'tct
        '
        Me.tct.BackColor = System.Drawing.SystemColors.Window
        Me.tct.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tct.ForeColor = System.Drawing.Color.Navy
        Me.tct.Location = New System.Drawing.Point(573, 398)
        Me.tct.Name = "tct"
        Me.tct.Size = New System.Drawing.Size(180, 21)
        Me.tct.TabIndex = 235
        '
        'tpt
        '
        Me.tpt.BackColor = System.Drawing.SystemColors.Window
        Me.tpt.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tpt.ForeColor = System.Drawing.Color.Navy
        Me.tpt.Location = New System.Drawing.Point(573, 375)
        Me.tpt.Name = "tpt"
        Me.tpt.Size = New System.Drawing.Size(180, 21)
        Me.tpt.TabIndex = 234
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Blue
        Me.Label21.Location = New System.Drawing.Point(539, 355)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(216, 21)
        Me.Label21.TabIndex = 233
        Me.Label21.Text = "Details of Teachers (P,C,M,B,Pr)"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ntmph
        '
        Me.ntmph.BackColor = System.Drawing.SystemColors.Window
        Me.ntmph.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ntmph.ForeColor = System.Drawing.Color.Navy
        Me.ntmph.Location = New System.Drawing.Point(761, 333)
        Me.ntmph.Name = "ntmph"
        Me.ntmph.Size = New System.Drawing.Size(186, 21)
        Me.ntmph.TabIndex = 232
        '
        'ntmoph
        '
        Me.ntmoph.BackColor = System.Drawing.SystemColors.Window
        Me.ntmoph.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ntmoph.ForeColor = System.Drawing.Color.Navy
        Me.ntmoph.Location = New System.Drawing.Point(761, 310)
        Me.ntmoph.Name = "ntmoph"
        Me.ntmoph.Size = New System.Drawing.Size(186, 21)
        Me.ntmoph.TabIndex = 231
        '
        'ntmoad2
        '
        Me.ntmoad2.BackColor = System.Drawing.SystemColors.Window
        Me.ntmoad2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ntmoad2.ForeColor = System.Drawing.Color.Navy
        Me.ntmoad2.Location = New System.Drawing.Point(761, 287)
        Me.ntmoad2.Name = "ntmoad2"
        Me.ntmoad2.Size = New System.Drawing.Size(186, 21)
        Me.ntmoad2.TabIndex = 230
        '
        'ntmoad1
        '
        Me.ntmoad1.BackColor = System.Drawing.SystemColors.Window
        Me.ntmoad1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ntmoad1.ForeColor = System.Drawing.Color.Navy
        Me.ntmoad1.Location = New System.Drawing.Point(761, 264)
        Me.ntmoad1.Name = "ntmoad1"
        Me.ntmoad1.Size = New System.Drawing.Size(186, 21)
        Me.ntmoad1.TabIndex = 229
        '
        'ntmor
        '
        Me.ntmor.BackColor = System.Drawing.SystemColors.Window
        Me.ntmor.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ntmor.ForeColor = System.Drawing.Color.Navy
        Me.ntmor.Location = New System.Drawing.Point(761, 242)
        Me.ntmor.Name = "ntmor"
        Me.ntmor.Size = New System.Drawing.Size(186, 21)
        Me.ntmor.TabIndex = 228
        '
        'ntmoc
        '
        Me.ntmoc.BackColor = System.Drawing.SystemColors.Window
        Me.ntmoc.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ntmoc.ForeColor = System.Drawing.Color.Navy
        Me.ntmoc.Location = New System.Drawing.Point(761, 219)
        Me.ntmoc.Name = "ntmoc"
        Me.ntmoc.Size = New System.Drawing.Size(186, 21)
        Me.ntmoc.TabIndex = 227
        '
        'ntmq
        '
        Me.ntmq.BackColor = System.Drawing.SystemColors.Window
        Me.ntmq.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ntmq.ForeColor = System.Drawing.Color.Navy
        Me.ntmq.Location = New System.Drawing.Point(761, 196)
        Me.ntmq.Name = "ntmq"
        Me.ntmq.Size = New System.Drawing.Size(186, 21)
        Me.ntmq.TabIndex = 226
        '
        'tmph
        '
        Me.tmph.BackColor = System.Drawing.SystemColors.Window
        Me.tmph.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tmph.ForeColor = System.Drawing.Color.Navy
        Me.tmph.Location = New System.Drawing.Point(573, 333)
        Me.tmph.Name = "tmph"
        Me.tmph.Size = New System.Drawing.Size(180, 21)
        Me.tmph.TabIndex = 225
        '
        'tmoph
        '
        Me.tmoph.BackColor = System.Drawing.SystemColors.Window
        Me.tmoph.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tmoph.ForeColor = System.Drawing.Color.Navy
        Me.tmoph.Location = New System.Drawing.Point(573, 310)
        Me.tmoph.Name = "tmoph"
        Me.tmoph.Size = New System.Drawing.Size(180, 21)
        Me.tmoph.TabIndex = 224
        '
        'tmoad2
        '
        Me.tmoad2.BackColor = System.Drawing.SystemColors.Window
        Me.tmoad2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tmoad2.ForeColor = System.Drawing.Color.Navy
        Me.tmoad2.Location = New System.Drawing.Point(573, 287)
        Me.tmoad2.Name = "tmoad2"
        Me.tmoad2.Size = New System.Drawing.Size(180, 21)
        Me.tmoad2.TabIndex = 223
        '
        'tmoad1
        '
        Me.tmoad1.BackColor = System.Drawing.SystemColors.Window
        Me.tmoad1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tmoad1.ForeColor = System.Drawing.Color.Navy
        Me.tmoad1.Location = New System.Drawing.Point(573, 264)
        Me.tmoad1.Name = "tmoad1"
        Me.tmoad1.Size = New System.Drawing.Size(180, 21)
        Me.tmoad1.TabIndex = 222
        '
        'tmor
        '
        Me.tmor.BackColor = System.Drawing.SystemColors.Window
        Me.tmor.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tmor.ForeColor = System.Drawing.Color.Navy
        Me.tmor.Location = New System.Drawing.Point(573, 242)
        Me.tmor.Name = "tmor"
        Me.tmor.Size = New System.Drawing.Size(180, 21)
        Me.tmor.TabIndex = 221
        '
        'tmoc
        '
        Me.tmoc.BackColor = System.Drawing.SystemColors.Window
        Me.tmoc.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tmoc.ForeColor = System.Drawing.Color.Navy
        Me.tmoc.Location = New System.Drawing.Point(573, 219)
        Me.tmoc.Name = "tmoc"
        Me.tmoc.Size = New System.Drawing.Size(180, 21)
        Me.tmoc.TabIndex = 220
        '
        'tmq
        '
        Me.tmq.BackColor = System.Drawing.SystemColors.Window
        Me.tmq.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tmq.ForeColor = System.Drawing.Color.Navy
        Me.tmq.Location = New System.Drawing.Point(573, 196)
        Me.tmq.Name = "tmq"
        Me.tmq.Size = New System.Drawing.Size(180, 21)
        Me.tmq.TabIndex = 219
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Blue
        Me.Label18.Location = New System.Drawing.Point(539, 178)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(216, 21)
        Me.Label18.TabIndex = 218
        Me.Label18.Text = "Details of Mother"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Blue
        Me.Label19.Location = New System.Drawing.Point(4, 228)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(110, 21)
        Me.Label19.TabIndex = 217
        Me.Label19.Text = "DOB"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Lavender
        Me.Button1.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.Navy
        Me.Button1.Location = New System.Drawing.Point(752, 606)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(141, 29)
        Me.Button1.TabIndex = 215
        Me.Button1.Text = "Mark as invalid"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Button7
        '
        Me.Button7.BackColor = System.Drawing.Color.Lavender
        Me.Button7.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7.ForeColor = System.Drawing.Color.Navy
        Me.Button7.Location = New System.Drawing.Point(605, 608)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(141, 26)
        Me.Button7.TabIndex = 216
        Me.Button7.Text = "Update Fields"
        Me.Button7.UseVisualStyleBackColor = False
        '
        'Label64
        '
        Me.Label64.BackColor = System.Drawing.Color.Transparent
        Me.Label64.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label64.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.ForeColor = System.Drawing.Color.Navy
        Me.Label64.Location = New System.Drawing.Point(331, 610)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(141, 25)
        Me.Label64.TabIndex = 211
        Me.Label64.Text = "NEW"
        Me.Label64.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.LightBlue
        Me.Label20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Navy
        Me.Label20.Location = New System.Drawing.Point(25, 608)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(188, 29)
        Me.Label20.TabIndex = 212
        Me.Label20.Text = "STRENGTH OF DATA"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label63
        '
        Me.Label63.BackColor = System.Drawing.Color.Transparent
        Me.Label63.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label63.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.ForeColor = System.Drawing.Color.Navy
        Me.Label63.Location = New System.Drawing.Point(213, 610)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(118, 25)
        Me.Label63.TabIndex = 210
        Me.Label63.Text = "OLD"
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ltot
        '
        Me.ltot.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ltot.Location = New System.Drawing.Point(7, 587)
        Me.ltot.Name = "ltot"
        Me.ltot.Size = New System.Drawing.Size(278, 21)
        Me.ltot.TabIndex = 209
        Me.ltot.Text = "."
        Me.ltot.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.Lavender
        Me.Button5.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.ForeColor = System.Drawing.Color.Navy
        Me.Button5.Location = New System.Drawing.Point(841, 577)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(49, 30)
        Me.Button5.TabIndex = 206
        Me.Button5.Text = "Last"
        Me.Button5.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.Lavender
        Me.Button3.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ForeColor = System.Drawing.Color.Navy
        Me.Button3.Location = New System.Drawing.Point(741, 577)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(49, 30)
        Me.Button3.TabIndex = 204
        Me.Button3.Text = "Prev"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.Lavender
        Me.Button2.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.Navy
        Me.Button2.Location = New System.Drawing.Point(691, 578)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(49, 30)
        Me.Button2.TabIndex = 203
        Me.Button2.Text = "First"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.Lavender
        Me.Button4.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.ForeColor = System.Drawing.Color.Navy
        Me.Button4.Location = New System.Drawing.Point(791, 577)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(49, 30)
        Me.Button4.TabIndex = 205
        Me.Button4.Text = "Next"
        Me.Button4.UseVisualStyleBackColor = False
        '
        'lsid
        '
        Me.lsid.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lsid.ForeColor = System.Drawing.Color.Navy
        Me.lsid.Location = New System.Drawing.Point(899, 578)
        Me.lsid.Name = "lsid"
        Me.lsid.Size = New System.Drawing.Size(90, 30)
        Me.lsid.TabIndex = 207
        Me.lsid.Text = "."
        Me.lsid.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lrec
        '
        Me.lrec.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lrec.Location = New System.Drawing.Point(291, 587)
        Me.lrec.Name = "lrec"
        Me.lrec.Size = New System.Drawing.Size(243, 21)
        Me.lrec.TabIndex = 208
        Me.lrec.Text = "."
        Me.lrec.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lsuggest
        '
        Me.lsuggest.BackColor = System.Drawing.Color.LightBlue
        Me.lsuggest.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lsuggest.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lsuggest.ForeColor = System.Drawing.Color.Navy
        Me.lsuggest.Location = New System.Drawing.Point(5, 637)
        Me.lsuggest.Name = "lsuggest"
        Me.lsuggest.Size = New System.Drawing.Size(982, 38)
        Me.lsuggest.TabIndex = 202
        Me.lsuggest.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Blue
        Me.Label17.Location = New System.Drawing.Point(538, 555)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(216, 21)
        Me.Label17.TabIndex = 187
        Me.Label17.Text = "-"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ntfph
        '
        Me.ntfph.BackColor = System.Drawing.SystemColors.Window
        Me.ntfph.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ntfph.ForeColor = System.Drawing.Color.Navy
        Me.ntfph.Location = New System.Drawing.Point(762, 157)
        Me.ntfph.Name = "ntfph"
        Me.ntfph.Size = New System.Drawing.Size(186, 21)
        Me.ntfph.TabIndex = 186
        '
        'ntfoph
        '
        Me.ntfoph.BackColor = System.Drawing.SystemColors.Window
        Me.ntfoph.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ntfoph.ForeColor = System.Drawing.Color.Navy
        Me.ntfoph.Location = New System.Drawing.Point(762, 134)
        Me.ntfoph.Name = "ntfoph"
        Me.ntfoph.Size = New System.Drawing.Size(186, 21)
        Me.ntfoph.TabIndex = 185
        '
        'ntfoad2
        '
        Me.ntfoad2.BackColor = System.Drawing.SystemColors.Window
        Me.ntfoad2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ntfoad2.ForeColor = System.Drawing.Color.Navy
        Me.ntfoad2.Location = New System.Drawing.Point(762, 111)
        Me.ntfoad2.Name = "ntfoad2"
        Me.ntfoad2.Size = New System.Drawing.Size(186, 21)
        Me.ntfoad2.TabIndex = 184
        '
        'ntfoad1
        '
        Me.ntfoad1.BackColor = System.Drawing.SystemColors.Window
        Me.ntfoad1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ntfoad1.ForeColor = System.Drawing.Color.Navy
        Me.ntfoad1.Location = New System.Drawing.Point(762, 88)
        Me.ntfoad1.Name = "ntfoad1"
        Me.ntfoad1.Size = New System.Drawing.Size(186, 21)
        Me.ntfoad1.TabIndex = 183
        '
        'ntfor
        '
        Me.ntfor.BackColor = System.Drawing.SystemColors.Window
        Me.ntfor.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ntfor.ForeColor = System.Drawing.Color.Navy
        Me.ntfor.Location = New System.Drawing.Point(762, 66)
        Me.ntfor.Name = "ntfor"
        Me.ntfor.Size = New System.Drawing.Size(186, 21)
        Me.ntfor.TabIndex = 182
        '
        'ntfoc
        '
        Me.ntfoc.BackColor = System.Drawing.SystemColors.Window
        Me.ntfoc.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ntfoc.ForeColor = System.Drawing.Color.Navy
        Me.ntfoc.Location = New System.Drawing.Point(762, 43)
        Me.ntfoc.Name = "ntfoc"
        Me.ntfoc.Size = New System.Drawing.Size(186, 21)
        Me.ntfoc.TabIndex = 181
        '
        'ntfq
        '
        Me.ntfq.BackColor = System.Drawing.SystemColors.Window
        Me.ntfq.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ntfq.ForeColor = System.Drawing.Color.Navy
        Me.ntfq.Location = New System.Drawing.Point(762, 20)
        Me.ntfq.Name = "ntfq"
        Me.ntfq.Size = New System.Drawing.Size(186, 21)
        Me.ntfq.TabIndex = 180
        '
        'tfph
        '
        Me.tfph.BackColor = System.Drawing.SystemColors.Window
        Me.tfph.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tfph.ForeColor = System.Drawing.Color.Navy
        Me.tfph.Location = New System.Drawing.Point(574, 157)
        Me.tfph.Name = "tfph"
        Me.tfph.Size = New System.Drawing.Size(180, 21)
        Me.tfph.TabIndex = 179
        '
        'tfoph
        '
        Me.tfoph.BackColor = System.Drawing.SystemColors.Window
        Me.tfoph.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tfoph.ForeColor = System.Drawing.Color.Navy
        Me.tfoph.Location = New System.Drawing.Point(574, 134)
        Me.tfoph.Name = "tfoph"
        Me.tfoph.Size = New System.Drawing.Size(180, 21)
        Me.tfoph.TabIndex = 178
        '
        'tfoad2
        '
        Me.tfoad2.BackColor = System.Drawing.SystemColors.Window
        Me.tfoad2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tfoad2.ForeColor = System.Drawing.Color.Navy
        Me.tfoad2.Location = New System.Drawing.Point(574, 111)
        Me.tfoad2.Name = "tfoad2"
        Me.tfoad2.Size = New System.Drawing.Size(180, 21)
        Me.tfoad2.TabIndex = 177
        '
        'tfoad1
        '
        Me.tfoad1.BackColor = System.Drawing.SystemColors.Window
        Me.tfoad1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tfoad1.ForeColor = System.Drawing.Color.Navy
        Me.tfoad1.Location = New System.Drawing.Point(574, 88)
        Me.tfoad1.Name = "tfoad1"
        Me.tfoad1.Size = New System.Drawing.Size(180, 21)
        Me.tfoad1.TabIndex = 176
        '
        'tfor
        '
        Me.tfor.BackColor = System.Drawing.SystemColors.Window
        Me.tfor.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tfor.ForeColor = System.Drawing.Color.Navy
        Me.tfor.Location = New System.Drawing.Point(574, 66)
        Me.tfor.Name = "tfor"
        Me.tfor.Size = New System.Drawing.Size(180, 21)
        Me.tfor.TabIndex = 175
        '
        'tfoc
        '
        Me.tfoc.BackColor = System.Drawing.SystemColors.Window
        Me.tfoc.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tfoc.ForeColor = System.Drawing.Color.Navy
        Me.tfoc.Location = New System.Drawing.Point(574, 43)
        Me.tfoc.Name = "tfoc"
        Me.tfoc.Size = New System.Drawing.Size(180, 21)
        Me.tfoc.TabIndex = 174
        '
        'tfq
        '
        Me.tfq.BackColor = System.Drawing.SystemColors.Window
        Me.tfq.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tfq.ForeColor = System.Drawing.Color.Navy
        Me.tfq.Location = New System.Drawing.Point(574, 20)
        Me.tfq.Name = "tfq"
        Me.tfq.Size = New System.Drawing.Size(180, 21)
        Me.tfq.TabIndex = 173
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Blue
        Me.Label23.Location = New System.Drawing.Point(538, 2)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(110, 21)
        Me.Label23.TabIndex = 166
        Me.Label23.Text = "Details of Father"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ntclass
        '
        Me.ntclass.BackColor = System.Drawing.SystemColors.Window
        Me.ntclass.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ntclass.ForeColor = System.Drawing.Color.Navy
        Me.ntclass.Location = New System.Drawing.Point(308, 276)
        Me.ntclass.Name = "ntclass"
        Me.ntclass.Size = New System.Drawing.Size(186, 21)
        Me.ntclass.TabIndex = 165
        '
        'tclass
        '
        Me.tclass.BackColor = System.Drawing.SystemColors.Window
        Me.tclass.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tclass.ForeColor = System.Drawing.Color.Navy
        Me.tclass.Location = New System.Drawing.Point(120, 276)
        Me.tclass.Name = "tclass"
        Me.tclass.Size = New System.Drawing.Size(180, 21)
        Me.tclass.TabIndex = 164
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Blue
        Me.Label16.Location = New System.Drawing.Point(4, 276)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(110, 21)
        Me.Label16.TabIndex = 163
        Me.Label16.Text = "Class"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ntph
        '
        Me.ntph.BackColor = System.Drawing.SystemColors.Window
        Me.ntph.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ntph.ForeColor = System.Drawing.Color.Navy
        Me.ntph.Location = New System.Drawing.Point(307, 206)
        Me.ntph.Name = "ntph"
        Me.ntph.Size = New System.Drawing.Size(186, 21)
        Me.ntph.TabIndex = 162
        '
        'tph
        '
        Me.tph.BackColor = System.Drawing.SystemColors.Window
        Me.tph.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tph.ForeColor = System.Drawing.Color.Navy
        Me.tph.Location = New System.Drawing.Point(119, 206)
        Me.tph.Name = "tph"
        Me.tph.Size = New System.Drawing.Size(180, 21)
        Me.tph.TabIndex = 161
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Blue
        Me.Label15.Location = New System.Drawing.Point(3, 206)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(110, 21)
        Me.Label15.TabIndex = 160
        Me.Label15.Text = "Phone"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ntsex
        '
        Me.ntsex.BackColor = System.Drawing.SystemColors.Window
        Me.ntsex.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ntsex.ForeColor = System.Drawing.Color.Navy
        Me.ntsex.Location = New System.Drawing.Point(308, 253)
        Me.ntsex.Name = "ntsex"
        Me.ntsex.Size = New System.Drawing.Size(186, 21)
        Me.ntsex.TabIndex = 159
        '
        'tsex
        '
        Me.tsex.BackColor = System.Drawing.SystemColors.Window
        Me.tsex.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsex.ForeColor = System.Drawing.Color.Navy
        Me.tsex.Location = New System.Drawing.Point(119, 253)
        Me.tsex.Name = "tsex"
        Me.tsex.Size = New System.Drawing.Size(180, 21)
        Me.tsex.TabIndex = 158
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Blue
        Me.Label14.Location = New System.Drawing.Point(3, 253)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(110, 21)
        Me.Label14.TabIndex = 157
        Me.Label14.Text = "Sex"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ntdob
        '
        Me.ntdob.BackColor = System.Drawing.SystemColors.Window
        Me.ntdob.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ntdob.ForeColor = System.Drawing.Color.Navy
        Me.ntdob.Location = New System.Drawing.Point(308, 230)
        Me.ntdob.Name = "ntdob"
        Me.ntdob.Size = New System.Drawing.Size(186, 21)
        Me.ntdob.TabIndex = 156
        '
        'tdob
        '
        Me.tdob.BackColor = System.Drawing.SystemColors.Window
        Me.tdob.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tdob.ForeColor = System.Drawing.Color.Navy
        Me.tdob.Location = New System.Drawing.Point(120, 229)
        Me.tdob.Name = "tdob"
        Me.tdob.Size = New System.Drawing.Size(180, 21)
        Me.tdob.TabIndex = 155
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Blue
        Me.Label13.Location = New System.Drawing.Point(760, 555)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(225, 21)
        Me.Label13.TabIndex = 154
        Me.Label13.Text = "-"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ntls
        '
        Me.ntls.BackColor = System.Drawing.SystemColors.Window
        Me.ntls.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ntls.ForeColor = System.Drawing.Color.Navy
        Me.ntls.Location = New System.Drawing.Point(374, 541)
        Me.ntls.Name = "ntls"
        Me.ntls.Size = New System.Drawing.Size(121, 21)
        Me.ntls.TabIndex = 152
        '
        'ntlp
        '
        Me.ntlp.BackColor = System.Drawing.SystemColors.Window
        Me.ntlp.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ntlp.ForeColor = System.Drawing.Color.Navy
        Me.ntlp.Location = New System.Drawing.Point(374, 563)
        Me.ntlp.Name = "ntlp"
        Me.ntlp.Size = New System.Drawing.Size(121, 21)
        Me.ntlp.TabIndex = 151
        '
        'ntlac
        '
        Me.ntlac.BackColor = System.Drawing.SystemColors.Window
        Me.ntlac.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ntlac.ForeColor = System.Drawing.Color.Navy
        Me.ntlac.Location = New System.Drawing.Point(253, 541)
        Me.ntlac.Name = "ntlac"
        Me.ntlac.Size = New System.Drawing.Size(114, 21)
        Me.ntlac.TabIndex = 150
        '
        'ntla2
        '
        Me.ntla2.BackColor = System.Drawing.SystemColors.Window
        Me.ntla2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ntla2.ForeColor = System.Drawing.Color.Navy
        Me.ntla2.Location = New System.Drawing.Point(254, 519)
        Me.ntla2.Name = "ntla2"
        Me.ntla2.Size = New System.Drawing.Size(241, 21)
        Me.ntla2.TabIndex = 149
        '
        'ntla1
        '
        Me.ntla1.BackColor = System.Drawing.SystemColors.Window
        Me.ntla1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ntla1.ForeColor = System.Drawing.Color.Navy
        Me.ntla1.Location = New System.Drawing.Point(254, 497)
        Me.ntla1.Name = "ntla1"
        Me.ntla1.Size = New System.Drawing.Size(241, 21)
        Me.ntla1.TabIndex = 148
        '
        'ntps
        '
        Me.ntps.BackColor = System.Drawing.SystemColors.Window
        Me.ntps.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ntps.ForeColor = System.Drawing.Color.Navy
        Me.ntps.Location = New System.Drawing.Point(374, 447)
        Me.ntps.Name = "ntps"
        Me.ntps.Size = New System.Drawing.Size(121, 21)
        Me.ntps.TabIndex = 147
        '
        'ntpp
        '
        Me.ntpp.BackColor = System.Drawing.SystemColors.Window
        Me.ntpp.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ntpp.ForeColor = System.Drawing.Color.Navy
        Me.ntpp.Location = New System.Drawing.Point(374, 469)
        Me.ntpp.Name = "ntpp"
        Me.ntpp.Size = New System.Drawing.Size(121, 21)
        Me.ntpp.TabIndex = 146
        '
        'ntpac
        '
        Me.ntpac.BackColor = System.Drawing.SystemColors.Window
        Me.ntpac.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ntpac.ForeColor = System.Drawing.Color.Navy
        Me.ntpac.Location = New System.Drawing.Point(254, 447)
        Me.ntpac.Name = "ntpac"
        Me.ntpac.Size = New System.Drawing.Size(114, 21)
        Me.ntpac.TabIndex = 145
        '
        'ntpa2
        '
        Me.ntpa2.BackColor = System.Drawing.SystemColors.Window
        Me.ntpa2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ntpa2.ForeColor = System.Drawing.Color.Navy
        Me.ntpa2.Location = New System.Drawing.Point(254, 425)
        Me.ntpa2.Name = "ntpa2"
        Me.ntpa2.Size = New System.Drawing.Size(241, 21)
        Me.ntpa2.TabIndex = 144
        '
        'ntpa1
        '
        Me.ntpa1.BackColor = System.Drawing.SystemColors.Window
        Me.ntpa1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ntpa1.ForeColor = System.Drawing.Color.Navy
        Me.ntpa1.Location = New System.Drawing.Point(254, 403)
        Me.ntpa1.Name = "ntpa1"
        Me.ntpa1.Size = New System.Drawing.Size(241, 21)
        Me.ntpa1.TabIndex = 143
        '
        'ntms
        '
        Me.ntms.BackColor = System.Drawing.SystemColors.Window
        Me.ntms.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ntms.ForeColor = System.Drawing.Color.Navy
        Me.ntms.Location = New System.Drawing.Point(374, 354)
        Me.ntms.Name = "ntms"
        Me.ntms.Size = New System.Drawing.Size(121, 21)
        Me.ntms.TabIndex = 142
        '
        'ntmp
        '
        Me.ntmp.BackColor = System.Drawing.SystemColors.Window
        Me.ntmp.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ntmp.ForeColor = System.Drawing.Color.Navy
        Me.ntmp.Location = New System.Drawing.Point(374, 376)
        Me.ntmp.Name = "ntmp"
        Me.ntmp.Size = New System.Drawing.Size(121, 21)
        Me.ntmp.TabIndex = 141
        '
        'ntmc
        '
        Me.ntmc.BackColor = System.Drawing.SystemColors.Window
        Me.ntmc.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ntmc.ForeColor = System.Drawing.Color.Navy
        Me.ntmc.Location = New System.Drawing.Point(254, 354)
        Me.ntmc.Name = "ntmc"
        Me.ntmc.Size = New System.Drawing.Size(114, 21)
        Me.ntmc.TabIndex = 140
        '
        'ntma2
        '
        Me.ntma2.BackColor = System.Drawing.SystemColors.Window
        Me.ntma2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ntma2.ForeColor = System.Drawing.Color.Navy
        Me.ntma2.Location = New System.Drawing.Point(253, 332)
        Me.ntma2.Name = "ntma2"
        Me.ntma2.Size = New System.Drawing.Size(241, 21)
        Me.ntma2.TabIndex = 139
        '
        'ntma1
        '
        Me.ntma1.BackColor = System.Drawing.SystemColors.Window
        Me.ntma1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ntma1.ForeColor = System.Drawing.Color.Navy
        Me.ntma1.Location = New System.Drawing.Point(253, 310)
        Me.ntma1.Name = "ntma1"
        Me.ntma1.Size = New System.Drawing.Size(241, 21)
        Me.ntma1.TabIndex = 138
        '
        'tps
        '
        Me.tps.BackColor = System.Drawing.SystemColors.Window
        Me.tps.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tps.ForeColor = System.Drawing.Color.Navy
        Me.tps.Location = New System.Drawing.Point(124, 447)
        Me.tps.Name = "tps"
        Me.tps.Size = New System.Drawing.Size(121, 21)
        Me.tps.TabIndex = 137
        '
        'tls
        '
        Me.tls.BackColor = System.Drawing.SystemColors.Window
        Me.tls.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tls.ForeColor = System.Drawing.Color.Navy
        Me.tls.Location = New System.Drawing.Point(124, 541)
        Me.tls.Name = "tls"
        Me.tls.Size = New System.Drawing.Size(120, 21)
        Me.tls.TabIndex = 136
        '
        'tms
        '
        Me.tms.BackColor = System.Drawing.SystemColors.Window
        Me.tms.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tms.ForeColor = System.Drawing.Color.Navy
        Me.tms.Location = New System.Drawing.Point(124, 354)
        Me.tms.Name = "tms"
        Me.tms.Size = New System.Drawing.Size(121, 21)
        Me.tms.TabIndex = 135
        '
        'tlp
        '
        Me.tlp.BackColor = System.Drawing.SystemColors.Window
        Me.tlp.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tlp.ForeColor = System.Drawing.Color.Navy
        Me.tlp.Location = New System.Drawing.Point(124, 563)
        Me.tlp.Name = "tlp"
        Me.tlp.Size = New System.Drawing.Size(120, 21)
        Me.tlp.TabIndex = 134
        '
        'tlc
        '
        Me.tlc.BackColor = System.Drawing.SystemColors.Window
        Me.tlc.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tlc.ForeColor = System.Drawing.Color.Navy
        Me.tlc.Location = New System.Drawing.Point(5, 541)
        Me.tlc.Name = "tlc"
        Me.tlc.Size = New System.Drawing.Size(118, 21)
        Me.tlc.TabIndex = 133
        '
        'tla2
        '
        Me.tla2.BackColor = System.Drawing.SystemColors.Window
        Me.tla2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tla2.ForeColor = System.Drawing.Color.Navy
        Me.tla2.Location = New System.Drawing.Point(5, 519)
        Me.tla2.Name = "tla2"
        Me.tla2.Size = New System.Drawing.Size(239, 21)
        Me.tla2.TabIndex = 132
        '
        'tla1
        '
        Me.tla1.BackColor = System.Drawing.SystemColors.Window
        Me.tla1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tla1.ForeColor = System.Drawing.Color.Navy
        Me.tla1.Location = New System.Drawing.Point(5, 497)
        Me.tla1.Name = "tla1"
        Me.tla1.Size = New System.Drawing.Size(239, 21)
        Me.tla1.TabIndex = 131
        '
        'tpp
        '
        Me.tpp.BackColor = System.Drawing.SystemColors.Window
        Me.tpp.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tpp.ForeColor = System.Drawing.Color.Navy
        Me.tpp.Location = New System.Drawing.Point(124, 469)
        Me.tpp.Name = "tpp"
        Me.tpp.Size = New System.Drawing.Size(120, 21)
        Me.tpp.TabIndex = 130
        '
        'tpc
        '
        Me.tpc.BackColor = System.Drawing.SystemColors.Window
        Me.tpc.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tpc.ForeColor = System.Drawing.Color.Navy
        Me.tpc.Location = New System.Drawing.Point(5, 447)
        Me.tpc.Name = "tpc"
        Me.tpc.Size = New System.Drawing.Size(118, 21)
        Me.tpc.TabIndex = 129
        '
        'tpa2
        '
        Me.tpa2.BackColor = System.Drawing.SystemColors.Window
        Me.tpa2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tpa2.ForeColor = System.Drawing.Color.Navy
        Me.tpa2.Location = New System.Drawing.Point(5, 425)
        Me.tpa2.Name = "tpa2"
        Me.tpa2.Size = New System.Drawing.Size(240, 21)
        Me.tpa2.TabIndex = 128
        '
        'tpa1
        '
        Me.tpa1.BackColor = System.Drawing.SystemColors.Window
        Me.tpa1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tpa1.ForeColor = System.Drawing.Color.Navy
        Me.tpa1.Location = New System.Drawing.Point(5, 403)
        Me.tpa1.Name = "tpa1"
        Me.tpa1.Size = New System.Drawing.Size(240, 21)
        Me.tpa1.TabIndex = 127
        '
        'tmp
        '
        Me.tmp.BackColor = System.Drawing.SystemColors.Window
        Me.tmp.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tmp.ForeColor = System.Drawing.Color.Navy
        Me.tmp.Location = New System.Drawing.Point(124, 376)
        Me.tmp.Name = "tmp"
        Me.tmp.Size = New System.Drawing.Size(121, 21)
        Me.tmp.TabIndex = 126
        '
        'tmc
        '
        Me.tmc.BackColor = System.Drawing.SystemColors.Window
        Me.tmc.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tmc.ForeColor = System.Drawing.Color.Navy
        Me.tmc.Location = New System.Drawing.Point(4, 354)
        Me.tmc.Name = "tmc"
        Me.tmc.Size = New System.Drawing.Size(119, 21)
        Me.tmc.TabIndex = 125
        '
        'tma2
        '
        Me.tma2.BackColor = System.Drawing.SystemColors.Window
        Me.tma2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tma2.ForeColor = System.Drawing.Color.Navy
        Me.tma2.Location = New System.Drawing.Point(5, 332)
        Me.tma2.Name = "tma2"
        Me.tma2.Size = New System.Drawing.Size(241, 21)
        Me.tma2.TabIndex = 124
        '
        'tma1
        '
        Me.tma1.BackColor = System.Drawing.SystemColors.Window
        Me.tma1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tma1.ForeColor = System.Drawing.Color.Navy
        Me.tma1.Location = New System.Drawing.Point(4, 310)
        Me.tma1.Name = "tma1"
        Me.tma1.Size = New System.Drawing.Size(241, 21)
        Me.tma1.TabIndex = 123
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Blue
        Me.Label6.Location = New System.Drawing.Point(2, 480)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(118, 16)
        Me.Label6.TabIndex = 122
        Me.Label6.Text = "Local Address"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Blue
        Me.Label5.Location = New System.Drawing.Point(2, 385)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(136, 17)
        Me.Label5.TabIndex = 121
        Me.Label5.Text = "Permanent Address"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.CheckBox16)
        Me.GroupBox2.Controls.Add(Me.CheckBox15)
        Me.GroupBox2.Controls.Add(Me.CheckBox12)
        Me.GroupBox2.Controls.Add(Me.CheckBox11)
        Me.GroupBox2.Controls.Add(Me.CheckBox10)
        Me.GroupBox2.Controls.Add(Me.CheckBox14)
        Me.GroupBox2.Controls.Add(Me.CheckBox13)
        Me.GroupBox2.Controls.Add(Me.CheckBox9)
        Me.GroupBox2.Controls.Add(Me.CheckBox8)
        Me.GroupBox2.Controls.Add(Me.CheckBox7)
        Me.GroupBox2.Controls.Add(Me.CheckBox6)
        Me.GroupBox2.Controls.Add(Me.CheckBox5)
        Me.GroupBox2.Controls.Add(Me.CheckBox4)
        Me.GroupBox2.Controls.Add(Me.CheckBox3)
        Me.GroupBox2.Controls.Add(Me.CheckBox2)
        Me.GroupBox2.Controls.Add(Me.CheckBox1)
        Me.GroupBox2.Location = New System.Drawing.Point(501, -12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(30, 596)
        Me.GroupBox2.TabIndex = 120
        Me.GroupBox2.TabStop = False
        '
        'CheckBox16
        '
        Me.CheckBox16.AutoSize = True
        Me.CheckBox16.Checked = True
        Me.CheckBox16.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox16.Location = New System.Drawing.Point(6, 292)
        Me.CheckBox16.Name = "CheckBox16"
        Me.CheckBox16.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox16.TabIndex = 159
        Me.CheckBox16.UseVisualStyleBackColor = True
        '
        'CheckBox15
        '
        Me.CheckBox15.AutoSize = True
        Me.CheckBox15.Checked = True
        Me.CheckBox15.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox15.Location = New System.Drawing.Point(6, 269)
        Me.CheckBox15.Name = "CheckBox15"
        Me.CheckBox15.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox15.TabIndex = 158
        Me.CheckBox15.UseVisualStyleBackColor = True
        '
        'CheckBox12
        '
        Me.CheckBox12.AutoSize = True
        Me.CheckBox12.Checked = True
        Me.CheckBox12.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox12.Location = New System.Drawing.Point(6, 535)
        Me.CheckBox12.Name = "CheckBox12"
        Me.CheckBox12.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox12.TabIndex = 11
        Me.CheckBox12.UseVisualStyleBackColor = True
        '
        'CheckBox11
        '
        Me.CheckBox11.AutoSize = True
        Me.CheckBox11.Checked = True
        Me.CheckBox11.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox11.Location = New System.Drawing.Point(6, 441)
        Me.CheckBox11.Name = "CheckBox11"
        Me.CheckBox11.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox11.TabIndex = 10
        Me.CheckBox11.UseVisualStyleBackColor = True
        '
        'CheckBox10
        '
        Me.CheckBox10.AutoSize = True
        Me.CheckBox10.Checked = True
        Me.CheckBox10.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox10.Location = New System.Drawing.Point(6, 348)
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox10.TabIndex = 9
        Me.CheckBox10.UseVisualStyleBackColor = True
        '
        'CheckBox14
        '
        Me.CheckBox14.AutoSize = True
        Me.CheckBox14.Checked = True
        Me.CheckBox14.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox14.Location = New System.Drawing.Point(6, 246)
        Me.CheckBox14.Name = "CheckBox14"
        Me.CheckBox14.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox14.TabIndex = 157
        Me.CheckBox14.UseVisualStyleBackColor = True
        '
        'CheckBox13
        '
        Me.CheckBox13.AutoSize = True
        Me.CheckBox13.Checked = True
        Me.CheckBox13.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox13.Location = New System.Drawing.Point(6, 222)
        Me.CheckBox13.Name = "CheckBox13"
        Me.CheckBox13.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox13.TabIndex = 153
        Me.CheckBox13.UseVisualStyleBackColor = True
        '
        'CheckBox9
        '
        Me.CheckBox9.AutoSize = True
        Me.CheckBox9.Checked = True
        Me.CheckBox9.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox9.Location = New System.Drawing.Point(6, 201)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox9.TabIndex = 8
        Me.CheckBox9.UseVisualStyleBackColor = True
        '
        'CheckBox8
        '
        Me.CheckBox8.AutoSize = True
        Me.CheckBox8.Checked = True
        Me.CheckBox8.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox8.Location = New System.Drawing.Point(6, 177)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox8.TabIndex = 7
        Me.CheckBox8.UseVisualStyleBackColor = True
        '
        'CheckBox7
        '
        Me.CheckBox7.AutoSize = True
        Me.CheckBox7.Checked = True
        Me.CheckBox7.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox7.Location = New System.Drawing.Point(6, 155)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox7.TabIndex = 6
        Me.CheckBox7.UseVisualStyleBackColor = True
        '
        'CheckBox6
        '
        Me.CheckBox6.AutoSize = True
        Me.CheckBox6.Checked = True
        Me.CheckBox6.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox6.Location = New System.Drawing.Point(6, 132)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox6.TabIndex = 5
        Me.CheckBox6.UseVisualStyleBackColor = True
        '
        'CheckBox5
        '
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.Checked = True
        Me.CheckBox5.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox5.Location = New System.Drawing.Point(6, 109)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox5.TabIndex = 4
        Me.CheckBox5.UseVisualStyleBackColor = True
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Checked = True
        Me.CheckBox4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox4.Location = New System.Drawing.Point(6, 86)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox4.TabIndex = 3
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Checked = True
        Me.CheckBox3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox3.Location = New System.Drawing.Point(6, 62)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox3.TabIndex = 2
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Checked = True
        Me.CheckBox2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox2.Location = New System.Drawing.Point(6, 38)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox2.TabIndex = 1
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Checked = True
        Me.CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox1.Location = New System.Drawing.Point(6, 16)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox1.TabIndex = 0
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'ntmma
        '
        Me.ntmma.BackColor = System.Drawing.SystemColors.Window
        Me.ntmma.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ntmma.ForeColor = System.Drawing.Color.Navy
        Me.ntmma.Location = New System.Drawing.Point(307, 184)
        Me.ntmma.Name = "ntmma"
        Me.ntmma.Size = New System.Drawing.Size(186, 21)
        Me.ntmma.TabIndex = 119
        '
        'ntfma
        '
        Me.ntfma.BackColor = System.Drawing.SystemColors.Window
        Me.ntfma.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ntfma.ForeColor = System.Drawing.Color.Navy
        Me.ntfma.Location = New System.Drawing.Point(307, 161)
        Me.ntfma.Name = "ntfma"
        Me.ntfma.Size = New System.Drawing.Size(186, 21)
        Me.ntfma.TabIndex = 118
        '
        'ntsma
        '
        Me.ntsma.BackColor = System.Drawing.SystemColors.Window
        Me.ntsma.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ntsma.ForeColor = System.Drawing.Color.Navy
        Me.ntsma.Location = New System.Drawing.Point(307, 138)
        Me.ntsma.Name = "ntsma"
        Me.ntsma.Size = New System.Drawing.Size(186, 21)
        Me.ntsma.TabIndex = 117
        '
        'ntmmo
        '
        Me.ntmmo.BackColor = System.Drawing.SystemColors.Window
        Me.ntmmo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ntmmo.ForeColor = System.Drawing.Color.Navy
        Me.ntmmo.Location = New System.Drawing.Point(307, 115)
        Me.ntmmo.Name = "ntmmo"
        Me.ntmmo.Size = New System.Drawing.Size(186, 21)
        Me.ntmmo.TabIndex = 116
        '
        'ntfmo
        '
        Me.ntfmo.BackColor = System.Drawing.SystemColors.Window
        Me.ntfmo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ntfmo.ForeColor = System.Drawing.Color.Navy
        Me.ntfmo.Location = New System.Drawing.Point(307, 92)
        Me.ntfmo.Name = "ntfmo"
        Me.ntfmo.Size = New System.Drawing.Size(186, 21)
        Me.ntfmo.TabIndex = 115
        '
        'ntsmo
        '
        Me.ntsmo.BackColor = System.Drawing.SystemColors.Window
        Me.ntsmo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ntsmo.ForeColor = System.Drawing.Color.Navy
        Me.ntsmo.Location = New System.Drawing.Point(307, 69)
        Me.ntsmo.Name = "ntsmo"
        Me.ntsmo.Size = New System.Drawing.Size(186, 21)
        Me.ntsmo.TabIndex = 114
        '
        'ntmname
        '
        Me.ntmname.BackColor = System.Drawing.SystemColors.Window
        Me.ntmname.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ntmname.ForeColor = System.Drawing.Color.Navy
        Me.ntmname.Location = New System.Drawing.Point(307, 47)
        Me.ntmname.Name = "ntmname"
        Me.ntmname.Size = New System.Drawing.Size(186, 21)
        Me.ntmname.TabIndex = 113
        '
        'ntfname
        '
        Me.ntfname.BackColor = System.Drawing.SystemColors.Window
        Me.ntfname.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ntfname.ForeColor = System.Drawing.Color.Navy
        Me.ntfname.Location = New System.Drawing.Point(307, 24)
        Me.ntfname.Name = "ntfname"
        Me.ntfname.Size = New System.Drawing.Size(186, 21)
        Me.ntfname.TabIndex = 112
        '
        'ntsname
        '
        Me.ntsname.BackColor = System.Drawing.SystemColors.Window
        Me.ntsname.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ntsname.ForeColor = System.Drawing.Color.Navy
        Me.ntsname.Location = New System.Drawing.Point(307, 1)
        Me.ntsname.Name = "ntsname"
        Me.ntsname.Size = New System.Drawing.Size(186, 21)
        Me.ntsname.TabIndex = 111
        '
        'tmma
        '
        Me.tmma.BackColor = System.Drawing.SystemColors.Window
        Me.tmma.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tmma.ForeColor = System.Drawing.Color.Navy
        Me.tmma.Location = New System.Drawing.Point(119, 184)
        Me.tmma.Name = "tmma"
        Me.tmma.Size = New System.Drawing.Size(180, 21)
        Me.tmma.TabIndex = 110
        '
        'tfma
        '
        Me.tfma.BackColor = System.Drawing.SystemColors.Window
        Me.tfma.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tfma.ForeColor = System.Drawing.Color.Navy
        Me.tfma.Location = New System.Drawing.Point(119, 161)
        Me.tfma.Name = "tfma"
        Me.tfma.Size = New System.Drawing.Size(180, 21)
        Me.tfma.TabIndex = 109
        '
        'tsma
        '
        Me.tsma.BackColor = System.Drawing.SystemColors.Window
        Me.tsma.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsma.ForeColor = System.Drawing.Color.Navy
        Me.tsma.Location = New System.Drawing.Point(119, 138)
        Me.tsma.Name = "tsma"
        Me.tsma.Size = New System.Drawing.Size(180, 21)
        Me.tsma.TabIndex = 108
        '
        'tmmo
        '
        Me.tmmo.BackColor = System.Drawing.SystemColors.Window
        Me.tmmo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tmmo.ForeColor = System.Drawing.Color.Navy
        Me.tmmo.Location = New System.Drawing.Point(119, 115)
        Me.tmmo.Name = "tmmo"
        Me.tmmo.Size = New System.Drawing.Size(180, 21)
        Me.tmmo.TabIndex = 107
        '
        'tfmo
        '
        Me.tfmo.BackColor = System.Drawing.SystemColors.Window
        Me.tfmo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tfmo.ForeColor = System.Drawing.Color.Navy
        Me.tfmo.Location = New System.Drawing.Point(119, 92)
        Me.tfmo.Name = "tfmo"
        Me.tfmo.Size = New System.Drawing.Size(180, 21)
        Me.tfmo.TabIndex = 106
        '
        'tsmo
        '
        Me.tsmo.BackColor = System.Drawing.SystemColors.Window
        Me.tsmo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsmo.ForeColor = System.Drawing.Color.Navy
        Me.tsmo.Location = New System.Drawing.Point(119, 69)
        Me.tsmo.Name = "tsmo"
        Me.tsmo.Size = New System.Drawing.Size(180, 21)
        Me.tsmo.TabIndex = 105
        '
        'tmname
        '
        Me.tmname.BackColor = System.Drawing.SystemColors.Window
        Me.tmname.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tmname.ForeColor = System.Drawing.Color.Navy
        Me.tmname.Location = New System.Drawing.Point(119, 47)
        Me.tmname.Name = "tmname"
        Me.tmname.Size = New System.Drawing.Size(180, 21)
        Me.tmname.TabIndex = 104
        '
        'tfname
        '
        Me.tfname.BackColor = System.Drawing.SystemColors.Window
        Me.tfname.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tfname.ForeColor = System.Drawing.Color.Navy
        Me.tfname.Location = New System.Drawing.Point(119, 24)
        Me.tfname.Name = "tfname"
        Me.tfname.Size = New System.Drawing.Size(180, 21)
        Me.tfname.TabIndex = 103
        '
        'tsname
        '
        Me.tsname.BackColor = System.Drawing.SystemColors.Window
        Me.tsname.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsname.ForeColor = System.Drawing.Color.Navy
        Me.tsname.Location = New System.Drawing.Point(119, 1)
        Me.tsname.Name = "tsname"
        Me.tsname.Size = New System.Drawing.Size(180, 21)
        Me.tsname.TabIndex = 102
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Blue
        Me.Label12.Location = New System.Drawing.Point(3, 184)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(110, 21)
        Me.Label12.TabIndex = 101
        Me.Label12.Text = "Mail (Mother)"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Blue
        Me.Label11.Location = New System.Drawing.Point(3, 161)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(110, 21)
        Me.Label11.TabIndex = 100
        Me.Label11.Text = "Mail (Father)"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Blue
        Me.Label10.Location = New System.Drawing.Point(3, 139)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(110, 21)
        Me.Label10.TabIndex = 99
        Me.Label10.Text = "Mail (Student)"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Blue
        Me.Label9.Location = New System.Drawing.Point(4, 115)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(109, 21)
        Me.Label9.TabIndex = 98
        Me.Label9.Text = "Mobile (Mother)"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Blue
        Me.Label8.Location = New System.Drawing.Point(3, 93)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(110, 21)
        Me.Label8.TabIndex = 97
        Me.Label8.Text = "Mobile (Father)"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Blue
        Me.Label7.Location = New System.Drawing.Point(3, 69)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(120, 21)
        Me.Label7.TabIndex = 96
        Me.Label7.Text = "Mobile (Student)"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Blue
        Me.Label4.Location = New System.Drawing.Point(1, 291)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(110, 19)
        Me.Label4.TabIndex = 95
        Me.Label4.Text = "Mailing Address"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Blue
        Me.Label3.Location = New System.Drawing.Point(3, 46)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(110, 21)
        Me.Label3.TabIndex = 94
        Me.Label3.Text = "Name (Mother)"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(3, 25)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(110, 21)
        Me.Label2.TabIndex = 93
        Me.Label2.Text = "Name (Father)"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(3, 1)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(110, 21)
        Me.Label1.TabIndex = 92
        Me.Label1.Text = "Name (Student)"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'webedit1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Lavender
        Me.ClientSize = New System.Drawing.Size(1028, 746)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "webedit1"
        Me.Text = "webedit1"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
