Partial Class oldcheck
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.ntph = New System.Windows.Forms.TextBox()
        Me.tph = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.ntdob = New System.Windows.Forms.TextBox()
        Me.tdob = New System.Windows.Forms.TextBox()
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
        Me.tms = New System.Windows.Forms.TextBox()
        Me.tpp = New System.Windows.Forms.TextBox()
        Me.tpc = New System.Windows.Forms.TextBox()
        Me.tpa2 = New System.Windows.Forms.TextBox()
        Me.tpa1 = New System.Windows.Forms.TextBox()
        Me.tmp = New System.Windows.Forms.TextBox()
        Me.tmc = New System.Windows.Forms.TextBox()
        Me.tma2 = New System.Windows.Forms.TextBox()
        Me.tma1 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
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
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Button21 = New System.Windows.Forms.Button()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        'GroupBox1
        Me.GroupBox1.Controls.Add(Me.Panel1)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1016, 704)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        'Panel1
        Me.Panel1.Controls.Add(Me.ProgressBar1)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Button6)
        Me.Panel1.Controls.Add(Me.Label17)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.Label19)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.Button7)
        Me.Panel1.Controls.Add(Me.Button5)
        Me.Panel1.Controls.Add(Me.Button3)
        Me.Panel1.Controls.Add(Me.Button2)
        Me.Panel1.Controls.Add(Me.Button4)
        Me.Panel1.Controls.Add(Me.ntph)
        Me.Panel1.Controls.Add(Me.tph)
        Me.Panel1.Controls.Add(Me.Label15)
        Me.Panel1.Controls.Add(Me.ntdob)
        Me.Panel1.Controls.Add(Me.tdob)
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
        Me.Panel1.Controls.Add(Me.tms)
        Me.Panel1.Controls.Add(Me.tpp)
        Me.Panel1.Controls.Add(Me.tpc)
        Me.Panel1.Controls.Add(Me.tpa2)
        Me.Panel1.Controls.Add(Me.tpa1)
        Me.Panel1.Controls.Add(Me.tmp)
        Me.Panel1.Controls.Add(Me.tmc)
        Me.Panel1.Controls.Add(Me.tma2)
        Me.Panel1.Controls.Add(Me.tma1)
        Me.Panel1.Controls.Add(Me.Label5)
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
        Me.Panel1.Size = New System.Drawing.Size(1010, 685)
        Me.Panel1.TabIndex = 0
        'ProgressBar1
        Me.ProgressBar1.Location = New System.Drawing.Point(770, 262)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(199, 33)
        Me.ProgressBar1.TabIndex = 222
        'Label6
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(263, 547)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(439, 23)
        Me.Label6.TabIndex = 221
        Me.Label6.Text = "Label6"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Button6
        Me.Button6.BackColor = System.Drawing.Color.Lavender
        Me.Button6.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.ForeColor = System.Drawing.Color.Navy
        Me.Button6.Location = New System.Drawing.Point(365, 514)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(280, 30)
        Me.Button6.TabIndex = 220
        Me.Button6.Text = "Skip this process for this record alone"
        Me.Button6.UseVisualStyleBackColor = False
        'Label17
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Blue
        Me.Label17.Location = New System.Drawing.Point(578, 9)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(110, 21)
        Me.Label17.TabIndex = 219
        Me.Label17.Text = "You have given"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label13
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Blue
        Me.Label13.Location = New System.Drawing.Point(370, 9)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(142, 21)
        Me.Label13.TabIndex = 218
        Me.Label13.Text = "Available in Server"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label19
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Blue
        Me.Label19.Location = New System.Drawing.Point(249, 259)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(110, 21)
        Me.Label19.TabIndex = 217
        Me.Label19.Text = "DOB"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Button1
        Me.Button1.BackColor = System.Drawing.Color.Lavender
        Me.Button1.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.Navy
        Me.Button1.Location = New System.Drawing.Point(478, 481)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(261, 29)
        Me.Button1.TabIndex = 215
        Me.Button1.Text = "No details are not matching"
        Me.Button1.UseVisualStyleBackColor = False
        'Button7
        Me.Button7.BackColor = System.Drawing.Color.Lavender
        Me.Button7.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7.ForeColor = System.Drawing.Color.Navy
        Me.Button7.Location = New System.Drawing.Point(253, 481)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(219, 30)
        Me.Button7.TabIndex = 216
        Me.Button7.Text = "Yes details are matching"
        Me.Button7.UseVisualStyleBackColor = False
        'Button5
        Me.Button5.BackColor = System.Drawing.Color.Lavender
        Me.Button5.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.ForeColor = System.Drawing.Color.Navy
        Me.Button5.Location = New System.Drawing.Point(789, 160)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(49, 30)
        Me.Button5.TabIndex = 206
        Me.Button5.Text = "Last"
        Me.Button5.UseVisualStyleBackColor = False
        'Button3
        Me.Button3.BackColor = System.Drawing.Color.Lavender
        Me.Button3.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ForeColor = System.Drawing.Color.Navy
        Me.Button3.Location = New System.Drawing.Point(789, 102)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(49, 30)
        Me.Button3.TabIndex = 204
        Me.Button3.Text = "Prev"
        Me.Button3.UseVisualStyleBackColor = False
        'Button2
        Me.Button2.BackColor = System.Drawing.Color.Lavender
        Me.Button2.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.Navy
        Me.Button2.Location = New System.Drawing.Point(789, 73)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(49, 30)
        Me.Button2.TabIndex = 203
        Me.Button2.Text = "First"
        Me.Button2.UseVisualStyleBackColor = False
        'Button4
        Me.Button4.BackColor = System.Drawing.Color.Lavender
        Me.Button4.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.ForeColor = System.Drawing.Color.Navy
        Me.Button4.Location = New System.Drawing.Point(789, 131)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(49, 30)
        Me.Button4.TabIndex = 205
        Me.Button4.Text = "Next"
        Me.Button4.UseVisualStyleBackColor = False
        'ntph
        Me.ntph.BackColor = System.Drawing.SystemColors.Window
        Me.ntph.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ntph.ForeColor = System.Drawing.Color.Navy
        Me.ntph.Location = New System.Drawing.Point(552, 238)
        Me.ntph.Name = "ntph"
        Me.ntph.Size = New System.Drawing.Size(186, 21)
        Me.ntph.TabIndex = 162
        'tph
        Me.tph.BackColor = System.Drawing.SystemColors.Window
        Me.tph.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tph.ForeColor = System.Drawing.Color.Navy
        Me.tph.Location = New System.Drawing.Point(364, 238)
        Me.tph.Name = "tph"
        Me.tph.Size = New System.Drawing.Size(180, 21)
        Me.tph.TabIndex = 161
        'Label15
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Blue
        Me.Label15.Location = New System.Drawing.Point(248, 238)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(110, 21)
        Me.Label15.TabIndex = 160
        Me.Label15.Text = "Phone"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'ntdob
        Me.ntdob.BackColor = System.Drawing.SystemColors.Window
        Me.ntdob.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ntdob.ForeColor = System.Drawing.Color.Navy
        Me.ntdob.Location = New System.Drawing.Point(553, 262)
        Me.ntdob.Name = "ntdob"
        Me.ntdob.Size = New System.Drawing.Size(186, 21)
        Me.ntdob.TabIndex = 156
        'tdob
        Me.tdob.BackColor = System.Drawing.SystemColors.Window
        Me.tdob.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tdob.ForeColor = System.Drawing.Color.Navy
        Me.tdob.Location = New System.Drawing.Point(365, 261)
        Me.tdob.Name = "tdob"
        Me.tdob.Size = New System.Drawing.Size(180, 21)
        Me.tdob.TabIndex = 155
        'ntps
        Me.ntps.BackColor = System.Drawing.SystemColors.Window
        Me.ntps.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ntps.ForeColor = System.Drawing.Color.Navy
        Me.ntps.Location = New System.Drawing.Point(618, 431)
        Me.ntps.Name = "ntps"
        Me.ntps.Size = New System.Drawing.Size(121, 21)
        Me.ntps.TabIndex = 147
        'ntpp
        Me.ntpp.BackColor = System.Drawing.SystemColors.Window
        Me.ntpp.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ntpp.ForeColor = System.Drawing.Color.Navy
        Me.ntpp.Location = New System.Drawing.Point(618, 454)
        Me.ntpp.Name = "ntpp"
        Me.ntpp.Size = New System.Drawing.Size(121, 21)
        Me.ntpp.TabIndex = 146
        'ntpac
        Me.ntpac.BackColor = System.Drawing.SystemColors.Window
        Me.ntpac.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ntpac.ForeColor = System.Drawing.Color.Navy
        Me.ntpac.Location = New System.Drawing.Point(498, 431)
        Me.ntpac.Name = "ntpac"
        Me.ntpac.Size = New System.Drawing.Size(114, 21)
        Me.ntpac.TabIndex = 145
        'ntpa2
        Me.ntpa2.BackColor = System.Drawing.SystemColors.Window
        Me.ntpa2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ntpa2.ForeColor = System.Drawing.Color.Navy
        Me.ntpa2.Location = New System.Drawing.Point(498, 407)
        Me.ntpa2.Name = "ntpa2"
        Me.ntpa2.Size = New System.Drawing.Size(241, 21)
        Me.ntpa2.TabIndex = 144
        'ntpa1
        Me.ntpa1.BackColor = System.Drawing.SystemColors.Window
        Me.ntpa1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ntpa1.ForeColor = System.Drawing.Color.Navy
        Me.ntpa1.Location = New System.Drawing.Point(498, 385)
        Me.ntpa1.Name = "ntpa1"
        Me.ntpa1.Size = New System.Drawing.Size(241, 21)
        Me.ntpa1.TabIndex = 143
        'ntms
        Me.ntms.BackColor = System.Drawing.SystemColors.Window
        Me.ntms.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ntms.ForeColor = System.Drawing.Color.Navy
        Me.ntms.Location = New System.Drawing.Point(619, 337)
        Me.ntms.Name = "ntms"
        Me.ntms.Size = New System.Drawing.Size(121, 21)
        Me.ntms.TabIndex = 142
        'ntmp
        Me.ntmp.BackColor = System.Drawing.SystemColors.Window
        Me.ntmp.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ntmp.ForeColor = System.Drawing.Color.Navy
        Me.ntmp.Location = New System.Drawing.Point(619, 361)
        Me.ntmp.Name = "ntmp"
        Me.ntmp.Size = New System.Drawing.Size(121, 21)
        Me.ntmp.TabIndex = 141
        'ntmc
        Me.ntmc.BackColor = System.Drawing.SystemColors.Window
        Me.ntmc.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ntmc.ForeColor = System.Drawing.Color.Navy
        Me.ntmc.Location = New System.Drawing.Point(499, 337)
        Me.ntmc.Name = "ntmc"
        Me.ntmc.Size = New System.Drawing.Size(114, 21)
        Me.ntmc.TabIndex = 140
        'ntma2
        Me.ntma2.BackColor = System.Drawing.SystemColors.Window
        Me.ntma2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ntma2.ForeColor = System.Drawing.Color.Navy
        Me.ntma2.Location = New System.Drawing.Point(498, 314)
        Me.ntma2.Name = "ntma2"
        Me.ntma2.Size = New System.Drawing.Size(241, 21)
        Me.ntma2.TabIndex = 139
        'ntma1
        Me.ntma1.BackColor = System.Drawing.SystemColors.Window
        Me.ntma1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ntma1.ForeColor = System.Drawing.Color.Navy
        Me.ntma1.Location = New System.Drawing.Point(498, 292)
        Me.ntma1.Name = "ntma1"
        Me.ntma1.Size = New System.Drawing.Size(241, 21)
        Me.ntma1.TabIndex = 138
        'tps
        Me.tps.BackColor = System.Drawing.SystemColors.Window
        Me.tps.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tps.ForeColor = System.Drawing.Color.Navy
        Me.tps.Location = New System.Drawing.Point(368, 431)
        Me.tps.Name = "tps"
        Me.tps.Size = New System.Drawing.Size(121, 21)
        Me.tps.TabIndex = 137
        'tms
        Me.tms.BackColor = System.Drawing.SystemColors.Window
        Me.tms.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tms.ForeColor = System.Drawing.Color.Navy
        Me.tms.Location = New System.Drawing.Point(369, 337)
        Me.tms.Name = "tms"
        Me.tms.Size = New System.Drawing.Size(121, 21)
        Me.tms.TabIndex = 135
        'tpp
        Me.tpp.BackColor = System.Drawing.SystemColors.Window
        Me.tpp.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tpp.ForeColor = System.Drawing.Color.Navy
        Me.tpp.Location = New System.Drawing.Point(368, 454)
        Me.tpp.Name = "tpp"
        Me.tpp.Size = New System.Drawing.Size(120, 21)
        Me.tpp.TabIndex = 130
        'tpc
        Me.tpc.BackColor = System.Drawing.SystemColors.Window
        Me.tpc.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tpc.ForeColor = System.Drawing.Color.Navy
        Me.tpc.Location = New System.Drawing.Point(249, 430)
        Me.tpc.Name = "tpc"
        Me.tpc.Size = New System.Drawing.Size(118, 21)
        Me.tpc.TabIndex = 129
        'tpa2
        Me.tpa2.BackColor = System.Drawing.SystemColors.Window
        Me.tpa2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tpa2.ForeColor = System.Drawing.Color.Navy
        Me.tpa2.Location = New System.Drawing.Point(249, 407)
        Me.tpa2.Name = "tpa2"
        Me.tpa2.Size = New System.Drawing.Size(240, 21)
        Me.tpa2.TabIndex = 128
        'tpa1
        Me.tpa1.BackColor = System.Drawing.SystemColors.Window
        Me.tpa1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tpa1.ForeColor = System.Drawing.Color.Navy
        Me.tpa1.Location = New System.Drawing.Point(249, 385)
        Me.tpa1.Name = "tpa1"
        Me.tpa1.Size = New System.Drawing.Size(240, 21)
        Me.tpa1.TabIndex = 127
        'tmp
        Me.tmp.BackColor = System.Drawing.SystemColors.Window
        Me.tmp.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tmp.ForeColor = System.Drawing.Color.Navy
        Me.tmp.Location = New System.Drawing.Point(370, 361)
        Me.tmp.Name = "tmp"
        Me.tmp.Size = New System.Drawing.Size(121, 21)
        Me.tmp.TabIndex = 126
        'tmc
        Me.tmc.BackColor = System.Drawing.SystemColors.Window
        Me.tmc.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tmc.ForeColor = System.Drawing.Color.Navy
        Me.tmc.Location = New System.Drawing.Point(249, 337)
        Me.tmc.Name = "tmc"
        Me.tmc.Size = New System.Drawing.Size(119, 21)
        Me.tmc.TabIndex = 125
        'tma2
        Me.tma2.BackColor = System.Drawing.SystemColors.Window
        Me.tma2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tma2.ForeColor = System.Drawing.Color.Navy
        Me.tma2.Location = New System.Drawing.Point(250, 314)
        Me.tma2.Name = "tma2"
        Me.tma2.Size = New System.Drawing.Size(241, 21)
        Me.tma2.TabIndex = 124
        'tma1
        Me.tma1.BackColor = System.Drawing.SystemColors.Window
        Me.tma1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tma1.ForeColor = System.Drawing.Color.Navy
        Me.tma1.Location = New System.Drawing.Point(249, 292)
        Me.tma1.Name = "tma1"
        Me.tma1.Size = New System.Drawing.Size(241, 21)
        Me.tma1.TabIndex = 123
        'Label5
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Blue
        Me.Label5.Location = New System.Drawing.Point(245, 368)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(136, 17)
        Me.Label5.TabIndex = 121
        Me.Label5.Text = "Permanent Address"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        'ntmma
        Me.ntmma.BackColor = System.Drawing.SystemColors.Window
        Me.ntmma.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ntmma.ForeColor = System.Drawing.Color.Navy
        Me.ntmma.Location = New System.Drawing.Point(552, 216)
        Me.ntmma.Name = "ntmma"
        Me.ntmma.Size = New System.Drawing.Size(186, 21)
        Me.ntmma.TabIndex = 119
        'ntfma
        Me.ntfma.BackColor = System.Drawing.SystemColors.Window
        Me.ntfma.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ntfma.ForeColor = System.Drawing.Color.Navy
        Me.ntfma.Location = New System.Drawing.Point(552, 193)
        Me.ntfma.Name = "ntfma"
        Me.ntfma.Size = New System.Drawing.Size(186, 21)
        Me.ntfma.TabIndex = 118
        'ntsma
        Me.ntsma.BackColor = System.Drawing.SystemColors.Window
        Me.ntsma.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ntsma.ForeColor = System.Drawing.Color.Navy
        Me.ntsma.Location = New System.Drawing.Point(552, 170)
        Me.ntsma.Name = "ntsma"
        Me.ntsma.Size = New System.Drawing.Size(186, 21)
        Me.ntsma.TabIndex = 117
        'ntmmo
        Me.ntmmo.BackColor = System.Drawing.SystemColors.Window
        Me.ntmmo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ntmmo.ForeColor = System.Drawing.Color.Navy
        Me.ntmmo.Location = New System.Drawing.Point(552, 147)
        Me.ntmmo.Name = "ntmmo"
        Me.ntmmo.Size = New System.Drawing.Size(186, 21)
        Me.ntmmo.TabIndex = 116
        'ntfmo
        Me.ntfmo.BackColor = System.Drawing.SystemColors.Window
        Me.ntfmo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ntfmo.ForeColor = System.Drawing.Color.Navy
        Me.ntfmo.Location = New System.Drawing.Point(552, 124)
        Me.ntfmo.Name = "ntfmo"
        Me.ntfmo.Size = New System.Drawing.Size(186, 21)
        Me.ntfmo.TabIndex = 115
        'ntsmo
        Me.ntsmo.BackColor = System.Drawing.SystemColors.Window
        Me.ntsmo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ntsmo.ForeColor = System.Drawing.Color.Navy
        Me.ntsmo.Location = New System.Drawing.Point(552, 101)
        Me.ntsmo.Name = "ntsmo"
        Me.ntsmo.Size = New System.Drawing.Size(186, 21)
        Me.ntsmo.TabIndex = 114
        'ntmname
        Me.ntmname.BackColor = System.Drawing.SystemColors.Window
        Me.ntmname.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ntmname.ForeColor = System.Drawing.Color.Navy
        Me.ntmname.Location = New System.Drawing.Point(552, 79)
        Me.ntmname.Name = "ntmname"
        Me.ntmname.Size = New System.Drawing.Size(186, 21)
        Me.ntmname.TabIndex = 113
        'ntfname
        Me.ntfname.BackColor = System.Drawing.SystemColors.Window
        Me.ntfname.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ntfname.ForeColor = System.Drawing.Color.Navy
        Me.ntfname.Location = New System.Drawing.Point(552, 56)
        Me.ntfname.Name = "ntfname"
        Me.ntfname.Size = New System.Drawing.Size(186, 21)
        Me.ntfname.TabIndex = 112
        'ntsname
        Me.ntsname.BackColor = System.Drawing.SystemColors.Window
        Me.ntsname.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ntsname.ForeColor = System.Drawing.Color.Navy
        Me.ntsname.Location = New System.Drawing.Point(552, 33)
        Me.ntsname.Name = "ntsname"
        Me.ntsname.Size = New System.Drawing.Size(186, 21)
        Me.ntsname.TabIndex = 111
        'tmma
        Me.tmma.BackColor = System.Drawing.SystemColors.Window
        Me.tmma.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tmma.ForeColor = System.Drawing.Color.Navy
        Me.tmma.Location = New System.Drawing.Point(364, 216)
        Me.tmma.Name = "tmma"
        Me.tmma.Size = New System.Drawing.Size(180, 21)
        Me.tmma.TabIndex = 110
        'tfma
        Me.tfma.BackColor = System.Drawing.SystemColors.Window
        Me.tfma.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tfma.ForeColor = System.Drawing.Color.Navy
        Me.tfma.Location = New System.Drawing.Point(364, 193)
        Me.tfma.Name = "tfma"
        Me.tfma.Size = New System.Drawing.Size(180, 21)
        Me.tfma.TabIndex = 109
        'tsma
        Me.tsma.BackColor = System.Drawing.SystemColors.Window
        Me.tsma.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsma.ForeColor = System.Drawing.Color.Navy
        Me.tsma.Location = New System.Drawing.Point(364, 170)
        Me.tsma.Name = "tsma"
        Me.tsma.Size = New System.Drawing.Size(180, 21)
        Me.tsma.TabIndex = 108
        'tmmo
        Me.tmmo.BackColor = System.Drawing.SystemColors.Window
        Me.tmmo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tmmo.ForeColor = System.Drawing.Color.Navy
        Me.tmmo.Location = New System.Drawing.Point(364, 147)
        Me.tmmo.Name = "tmmo"
        Me.tmmo.Size = New System.Drawing.Size(180, 21)
        Me.tmmo.TabIndex = 107
        'tfmo
        Me.tfmo.BackColor = System.Drawing.SystemColors.Window
        Me.tfmo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tfmo.ForeColor = System.Drawing.Color.Navy
        Me.tfmo.Location = New System.Drawing.Point(364, 124)
        Me.tfmo.Name = "tfmo"
        Me.tfmo.Size = New System.Drawing.Size(180, 21)
        Me.tfmo.TabIndex = 106
        'tsmo
        Me.tsmo.BackColor = System.Drawing.SystemColors.Window
        Me.tsmo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsmo.ForeColor = System.Drawing.Color.Navy
        Me.tsmo.Location = New System.Drawing.Point(364, 101)
        Me.tsmo.Name = "tsmo"
        Me.tsmo.Size = New System.Drawing.Size(180, 21)
        Me.tsmo.TabIndex = 105
        'tmname
        Me.tmname.BackColor = System.Drawing.SystemColors.Window
        Me.tmname.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tmname.ForeColor = System.Drawing.Color.Navy
        Me.tmname.Location = New System.Drawing.Point(364, 79)
        Me.tmname.Name = "tmname"
        Me.tmname.Size = New System.Drawing.Size(180, 21)
        Me.tmname.TabIndex = 104
        'tfname
        Me.tfname.BackColor = System.Drawing.SystemColors.Window
        Me.tfname.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tfname.ForeColor = System.Drawing.Color.Navy
        Me.tfname.Location = New System.Drawing.Point(364, 56)
        Me.tfname.Name = "tfname"
        Me.tfname.Size = New System.Drawing.Size(180, 21)
        Me.tfname.TabIndex = 103
        'tsname
        Me.tsname.BackColor = System.Drawing.SystemColors.Window
        Me.tsname.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsname.ForeColor = System.Drawing.Color.Navy
        Me.tsname.Location = New System.Drawing.Point(364, 33)
        Me.tsname.Name = "tsname"
        Me.tsname.Size = New System.Drawing.Size(180, 21)
        Me.tsname.TabIndex = 102
        'Label12
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Blue
        Me.Label12.Location = New System.Drawing.Point(248, 216)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(110, 21)
        Me.Label12.TabIndex = 101
        Me.Label12.Text = "Mail (Mother)"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label11
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Blue
        Me.Label11.Location = New System.Drawing.Point(248, 193)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(110, 21)
        Me.Label11.TabIndex = 100
        Me.Label11.Text = "Mail (Father)"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label10
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Blue
        Me.Label10.Location = New System.Drawing.Point(248, 171)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(110, 21)
        Me.Label10.TabIndex = 99
        Me.Label10.Text = "Mail (Student)"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label9
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Blue
        Me.Label9.Location = New System.Drawing.Point(249, 147)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(109, 21)
        Me.Label9.TabIndex = 98
        Me.Label9.Text = "Mobile (Mother)"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label8
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Blue
        Me.Label8.Location = New System.Drawing.Point(248, 125)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(110, 21)
        Me.Label8.TabIndex = 97
        Me.Label8.Text = "Mobile (Father)"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label7
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Blue
        Me.Label7.Location = New System.Drawing.Point(248, 101)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(120, 21)
        Me.Label7.TabIndex = 96
        Me.Label7.Text = "Mobile (Student)"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label4
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Blue
        Me.Label4.Location = New System.Drawing.Point(247, 273)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(110, 19)
        Me.Label4.TabIndex = 95
        Me.Label4.Text = "Mailing Address"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        'Label3
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Blue
        Me.Label3.Location = New System.Drawing.Point(248, 78)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(110, 21)
        Me.Label3.TabIndex = 94
        Me.Label3.Text = "Name (Mother)"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label2
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(248, 57)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(110, 21)
        Me.Label2.TabIndex = 93
        Me.Label2.Text = "Name (Father)"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label1
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(248, 33)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(110, 21)
        Me.Label1.TabIndex = 92
        Me.Label1.Text = "Name (Student)"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Panel2
        Me.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.Panel2.Controls.Add(Me.Panel4)
        Me.Panel2.Controls.Add(Me.Panel3)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1016, 746)
        Me.Panel2.TabIndex = 2
        'Panel4
        Me.Panel4.Controls.Add(Me.GroupBox1)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 42)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1016, 704)
        Me.Panel4.TabIndex = 3
        'Panel3
        Me.Panel3.Controls.Add(Me.Button21)
        Me.Panel3.Controls.Add(Me.Label85)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1016, 42)
        Me.Panel3.TabIndex = 2
        'Button21
        Me.Button21.BackColor = System.Drawing.Color.Lavender
        Me.Button21.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button21.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button21.ForeColor = System.Drawing.Color.Navy
        Me.Button21.Location = New System.Drawing.Point(945, 6)
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(60, 30)
        Me.Button21.TabIndex = 110
        Me.Button21.Text = "Close"
        Me.Button21.UseVisualStyleBackColor = False
        'Label85
        Me.Label85.BackColor = System.Drawing.Color.Navy
        Me.Label85.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label85.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label85.ForeColor = System.Drawing.Color.GhostWhite
        Me.Label85.Location = New System.Drawing.Point(0, 0)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(1016, 42)
        Me.Label85.TabIndex = 109
        Me.Label85.Text = "C H E C K    D E T A I L S"
        Me.Label85.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'oldcheck
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Lavender
        Me.ClientSize = New System.Drawing.Size(1016, 746)
        Me.Controls.Add(Me.Panel2)
        Me.Name = "oldcheck"
        Me.Text = "oldcheck"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.GroupBox1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
