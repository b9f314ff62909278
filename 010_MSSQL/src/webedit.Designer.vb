Partial Class webedit
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Button5 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.CheckBox12 = New System.Windows.Forms.CheckBox
        Me.CheckBox11 = New System.Windows.Forms.CheckBox
        Me.CheckBox10 = New System.Windows.Forms.CheckBox
        Me.CheckBox9 = New System.Windows.Forms.CheckBox
        Me.CheckBox8 = New System.Windows.Forms.CheckBox
        Me.CheckBox7 = New System.Windows.Forms.CheckBox
        Me.CheckBox6 = New System.Windows.Forms.CheckBox
        Me.CheckBox5 = New System.Windows.Forms.CheckBox
        Me.CheckBox4 = New System.Windows.Forms.CheckBox
        Me.CheckBox3 = New System.Windows.Forms.CheckBox
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Button6 = New System.Windows.Forms.Button
        Me.ntmma = New System.Windows.Forms.TextBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button7 = New System.Windows.Forms.Button
        Me.ntls = New System.Windows.Forms.TextBox
        Me.ntlp = New System.Windows.Forms.TextBox
        Me.ntlac = New System.Windows.Forms.TextBox
        Me.ntla2 = New System.Windows.Forms.TextBox
        Me.ntla1 = New System.Windows.Forms.TextBox
        Me.ntps = New System.Windows.Forms.TextBox
        Me.ntpp = New System.Windows.Forms.TextBox
        Me.ntpac = New System.Windows.Forms.TextBox
        Me.ntpa2 = New System.Windows.Forms.TextBox
        Me.ntpa1 = New System.Windows.Forms.TextBox
        Me.ntms = New System.Windows.Forms.TextBox
        Me.ntmp = New System.Windows.Forms.TextBox
        Me.ntmc = New System.Windows.Forms.TextBox
        Me.ntma2 = New System.Windows.Forms.TextBox
        Me.ntma1 = New System.Windows.Forms.TextBox
        Me.ntfma = New System.Windows.Forms.TextBox
        Me.ntsma = New System.Windows.Forms.TextBox
        Me.ntmmo = New System.Windows.Forms.TextBox
        Me.ntfmo = New System.Windows.Forms.TextBox
        Me.ntsmo = New System.Windows.Forms.TextBox
        Me.ntmname = New System.Windows.Forms.TextBox
        Me.ntfname = New System.Windows.Forms.TextBox
        Me.ntsname = New System.Windows.Forms.TextBox
        Me.tps = New System.Windows.Forms.TextBox
        Me.tls = New System.Windows.Forms.TextBox
        Me.tms = New System.Windows.Forms.TextBox
        Me.Label64 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label63 = New System.Windows.Forms.Label
        Me.tmma = New System.Windows.Forms.TextBox
        Me.tfma = New System.Windows.Forms.TextBox
        Me.tsma = New System.Windows.Forms.TextBox
        Me.tmmo = New System.Windows.Forms.TextBox
        Me.tfmo = New System.Windows.Forms.TextBox
        Me.lsuggest = New System.Windows.Forms.Label
        Me.tsmo = New System.Windows.Forms.TextBox
        Me.tlp = New System.Windows.Forms.TextBox
        Me.tlc = New System.Windows.Forms.TextBox
        Me.tla2 = New System.Windows.Forms.TextBox
        Me.tla1 = New System.Windows.Forms.TextBox
        Me.tpp = New System.Windows.Forms.TextBox
        Me.tpc = New System.Windows.Forms.TextBox
        Me.tpa2 = New System.Windows.Forms.TextBox
        Me.tpa1 = New System.Windows.Forms.TextBox
        Me.tmp = New System.Windows.Forms.TextBox
        Me.tmc = New System.Windows.Forms.TextBox
        Me.tma2 = New System.Windows.Forms.TextBox
        Me.tma1 = New System.Windows.Forms.TextBox
        Me.tmname = New System.Windows.Forms.TextBox
        Me.tfname = New System.Windows.Forms.TextBox
        Me.tsname = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Button4 = New System.Windows.Forms.Button
        Me.lsid = New System.Windows.Forms.Label
        Me.lrec = New System.Windows.Forms.Label
        Me.ltot = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.Lavender
        Me.Button5.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.ForeColor = System.Drawing.Color.Navy
        Me.Button5.Location = New System.Drawing.Point(386, 4)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(49, 30)
        Me.Button5.TabIndex = 57
        Me.Button5.Text = "Last"
        Me.Button5.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.Lavender
        Me.Button3.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ForeColor = System.Drawing.Color.Navy
        Me.Button3.Location = New System.Drawing.Point(275, 3)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(49, 30)
        Me.Button3.TabIndex = 55
        Me.Button3.Text = "Prev"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.Lavender
        Me.Button2.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.Navy
        Me.Button2.Location = New System.Drawing.Point(220, 3)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(49, 30)
        Me.Button2.TabIndex = 54
        Me.Button2.Text = "First"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.Button6)
        Me.GroupBox1.Controls.Add(Me.ntmma)
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Controls.Add(Me.Button7)
        Me.GroupBox1.Controls.Add(Me.ntls)
        Me.GroupBox1.Controls.Add(Me.ntlp)
        Me.GroupBox1.Controls.Add(Me.ntlac)
        Me.GroupBox1.Controls.Add(Me.ntla2)
        Me.GroupBox1.Controls.Add(Me.ntla1)
        Me.GroupBox1.Controls.Add(Me.ntps)
        Me.GroupBox1.Controls.Add(Me.ntpp)
        Me.GroupBox1.Controls.Add(Me.ntpac)
        Me.GroupBox1.Controls.Add(Me.ntpa2)
        Me.GroupBox1.Controls.Add(Me.ntpa1)
        Me.GroupBox1.Controls.Add(Me.ntms)
        Me.GroupBox1.Controls.Add(Me.ntmp)
        Me.GroupBox1.Controls.Add(Me.ntmc)
        Me.GroupBox1.Controls.Add(Me.ntma2)
        Me.GroupBox1.Controls.Add(Me.ntma1)
        Me.GroupBox1.Controls.Add(Me.ntfma)
        Me.GroupBox1.Controls.Add(Me.ntsma)
        Me.GroupBox1.Controls.Add(Me.ntmmo)
        Me.GroupBox1.Controls.Add(Me.ntfmo)
        Me.GroupBox1.Controls.Add(Me.ntsmo)
        Me.GroupBox1.Controls.Add(Me.ntmname)
        Me.GroupBox1.Controls.Add(Me.ntfname)
        Me.GroupBox1.Controls.Add(Me.ntsname)
        Me.GroupBox1.Controls.Add(Me.tps)
        Me.GroupBox1.Controls.Add(Me.tls)
        Me.GroupBox1.Controls.Add(Me.tms)
        Me.GroupBox1.Controls.Add(Me.Label64)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.Label63)
        Me.GroupBox1.Controls.Add(Me.tmma)
        Me.GroupBox1.Controls.Add(Me.tfma)
        Me.GroupBox1.Controls.Add(Me.tsma)
        Me.GroupBox1.Controls.Add(Me.tmmo)
        Me.GroupBox1.Controls.Add(Me.tfmo)
        Me.GroupBox1.Controls.Add(Me.lsuggest)
        Me.GroupBox1.Controls.Add(Me.tsmo)
        Me.GroupBox1.Controls.Add(Me.tlp)
        Me.GroupBox1.Controls.Add(Me.tlc)
        Me.GroupBox1.Controls.Add(Me.tla2)
        Me.GroupBox1.Controls.Add(Me.tla1)
        Me.GroupBox1.Controls.Add(Me.tpp)
        Me.GroupBox1.Controls.Add(Me.tpc)
        Me.GroupBox1.Controls.Add(Me.tpa2)
        Me.GroupBox1.Controls.Add(Me.tpa1)
        Me.GroupBox1.Controls.Add(Me.tmp)
        Me.GroupBox1.Controls.Add(Me.tmc)
        Me.GroupBox1.Controls.Add(Me.tma2)
        Me.GroupBox1.Controls.Add(Me.tma1)
        Me.GroupBox1.Controls.Add(Me.tmname)
        Me.GroupBox1.Controls.Add(Me.tfname)
        Me.GroupBox1.Controls.Add(Me.tsname)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(10, 40)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(970, 694)
        Me.GroupBox1.TabIndex = 52
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "FIELD NAME                       Existing  Data                                      NEW DATA                                                             UPDATE"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.CheckBox12)
        Me.GroupBox2.Controls.Add(Me.CheckBox11)
        Me.GroupBox2.Controls.Add(Me.CheckBox10)
        Me.GroupBox2.Controls.Add(Me.CheckBox9)
        Me.GroupBox2.Controls.Add(Me.CheckBox8)
        Me.GroupBox2.Controls.Add(Me.CheckBox7)
        Me.GroupBox2.Controls.Add(Me.CheckBox6)
        Me.GroupBox2.Controls.Add(Me.CheckBox5)
        Me.GroupBox2.Controls.Add(Me.CheckBox4)
        Me.GroupBox2.Controls.Add(Me.CheckBox3)
        Me.GroupBox2.Controls.Add(Me.CheckBox2)
        Me.GroupBox2.Controls.Add(Me.CheckBox1)
        Me.GroupBox2.Location = New System.Drawing.Point(709, 3)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(30, 527)
        Me.GroupBox2.TabIndex = 94
        Me.GroupBox2.TabStop = False
        '
        'CheckBox12
        '
        Me.CheckBox12.AutoSize = True
        Me.CheckBox12.Checked = True
        Me.CheckBox12.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox12.Location = New System.Drawing.Point(6, 465)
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
        Me.CheckBox11.Location = New System.Drawing.Point(6, 372)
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
        Me.CheckBox10.Location = New System.Drawing.Point(6, 279)
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox10.TabIndex = 9
        Me.CheckBox10.UseVisualStyleBackColor = True
        '
        'CheckBox9
        '
        Me.CheckBox9.AutoSize = True
        Me.CheckBox9.Checked = True
        Me.CheckBox9.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox9.Location = New System.Drawing.Point(6, 204)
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
        Me.CheckBox8.Location = New System.Drawing.Point(6, 181)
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
        Me.CheckBox7.Location = New System.Drawing.Point(6, 158)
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
        Me.CheckBox6.Location = New System.Drawing.Point(6, 135)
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
        Me.CheckBox5.Location = New System.Drawing.Point(6, 112)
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
        Me.CheckBox4.Location = New System.Drawing.Point(6, 89)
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
        Me.CheckBox3.Location = New System.Drawing.Point(6, 67)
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
        Me.CheckBox2.Location = New System.Drawing.Point(6, 44)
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
        Me.CheckBox1.Location = New System.Drawing.Point(6, 19)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox1.TabIndex = 0
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.DarkMagenta
        Me.Label17.Location = New System.Drawing.Point(772, 21)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(186, 21)
        Me.Label17.TabIndex = 71
        Me.Label17.Text = "."
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Navy
        Me.Label13.Location = New System.Drawing.Point(772, 47)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(186, 21)
        Me.Label13.TabIndex = 93
        Me.Label13.Text = "-"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button6
        '
        Me.Button6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.ForeColor = System.Drawing.Color.DimGray
        Me.Button6.Location = New System.Drawing.Point(819, 452)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(114, 30)
        Me.Button6.TabIndex = 92
        Me.Button6.Text = "Update all fields"
        Me.Button6.UseVisualStyleBackColor = True
        Me.Button6.Visible = False
        '
        'ntmma
        '
        Me.ntmma.BackColor = System.Drawing.SystemColors.Window
        Me.ntmma.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ntmma.ForeColor = System.Drawing.Color.Navy
        Me.ntmma.Location = New System.Drawing.Point(359, 202)
        Me.ntmma.Name = "ntmma"
        Me.ntmma.Size = New System.Drawing.Size(344, 21)
        Me.ntmma.TabIndex = 91
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Lavender
        Me.Button1.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.Navy
        Me.Button1.Location = New System.Drawing.Point(802, 238)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(141, 44)
        Me.Button1.TabIndex = 65
        Me.Button1.Text = "Mark as invalid"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Button7
        '
        Me.Button7.BackColor = System.Drawing.Color.Lavender
        Me.Button7.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7.ForeColor = System.Drawing.Color.Navy
        Me.Button7.Location = New System.Drawing.Point(802, 202)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(141, 38)
        Me.Button7.TabIndex = 68
        Me.Button7.Text = "Update Fields"
        Me.Button7.UseVisualStyleBackColor = False
        '
        'ntls
        '
        Me.ntls.BackColor = System.Drawing.SystemColors.Window
        Me.ntls.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ntls.ForeColor = System.Drawing.Color.Navy
        Me.ntls.Location = New System.Drawing.Point(556, 486)
        Me.ntls.Name = "ntls"
        Me.ntls.Size = New System.Drawing.Size(147, 21)
        Me.ntls.TabIndex = 90
        '
        'ntlp
        '
        Me.ntlp.BackColor = System.Drawing.SystemColors.Window
        Me.ntlp.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ntlp.ForeColor = System.Drawing.Color.Navy
        Me.ntlp.Location = New System.Drawing.Point(556, 508)
        Me.ntlp.Name = "ntlp"
        Me.ntlp.Size = New System.Drawing.Size(147, 21)
        Me.ntlp.TabIndex = 89
        '
        'ntlac
        '
        Me.ntlac.BackColor = System.Drawing.SystemColors.Window
        Me.ntlac.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ntlac.ForeColor = System.Drawing.Color.Navy
        Me.ntlac.Location = New System.Drawing.Point(358, 486)
        Me.ntlac.Name = "ntlac"
        Me.ntlac.Size = New System.Drawing.Size(194, 21)
        Me.ntlac.TabIndex = 88
        '
        'ntla2
        '
        Me.ntla2.BackColor = System.Drawing.SystemColors.Window
        Me.ntla2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ntla2.ForeColor = System.Drawing.Color.Navy
        Me.ntla2.Location = New System.Drawing.Point(359, 464)
        Me.ntla2.Name = "ntla2"
        Me.ntla2.Size = New System.Drawing.Size(344, 21)
        Me.ntla2.TabIndex = 87
        '
        'ntla1
        '
        Me.ntla1.BackColor = System.Drawing.SystemColors.Window
        Me.ntla1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ntla1.ForeColor = System.Drawing.Color.Navy
        Me.ntla1.Location = New System.Drawing.Point(359, 442)
        Me.ntla1.Name = "ntla1"
        Me.ntla1.Size = New System.Drawing.Size(344, 21)
        Me.ntla1.TabIndex = 86
        '
        'ntps
        '
        Me.ntps.BackColor = System.Drawing.SystemColors.Window
        Me.ntps.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ntps.ForeColor = System.Drawing.Color.Navy
        Me.ntps.Location = New System.Drawing.Point(556, 392)
        Me.ntps.Name = "ntps"
        Me.ntps.Size = New System.Drawing.Size(147, 21)
        Me.ntps.TabIndex = 85
        '
        'ntpp
        '
        Me.ntpp.BackColor = System.Drawing.SystemColors.Window
        Me.ntpp.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ntpp.ForeColor = System.Drawing.Color.Navy
        Me.ntpp.Location = New System.Drawing.Point(556, 414)
        Me.ntpp.Name = "ntpp"
        Me.ntpp.Size = New System.Drawing.Size(147, 21)
        Me.ntpp.TabIndex = 84
        '
        'ntpac
        '
        Me.ntpac.BackColor = System.Drawing.SystemColors.Window
        Me.ntpac.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ntpac.ForeColor = System.Drawing.Color.Navy
        Me.ntpac.Location = New System.Drawing.Point(359, 392)
        Me.ntpac.Name = "ntpac"
        Me.ntpac.Size = New System.Drawing.Size(194, 21)
        Me.ntpac.TabIndex = 83
        '
        'ntpa2
        '
        Me.ntpa2.BackColor = System.Drawing.SystemColors.Window
        Me.ntpa2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ntpa2.ForeColor = System.Drawing.Color.Navy
        Me.ntpa2.Location = New System.Drawing.Point(359, 370)
        Me.ntpa2.Name = "ntpa2"
        Me.ntpa2.Size = New System.Drawing.Size(344, 21)
        Me.ntpa2.TabIndex = 82
        '
        'ntpa1
        '
        Me.ntpa1.BackColor = System.Drawing.SystemColors.Window
        Me.ntpa1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ntpa1.ForeColor = System.Drawing.Color.Navy
        Me.ntpa1.Location = New System.Drawing.Point(359, 348)
        Me.ntpa1.Name = "ntpa1"
        Me.ntpa1.Size = New System.Drawing.Size(344, 21)
        Me.ntpa1.TabIndex = 81
        '
        'ntms
        '
        Me.ntms.BackColor = System.Drawing.SystemColors.Window
        Me.ntms.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ntms.ForeColor = System.Drawing.Color.Navy
        Me.ntms.Location = New System.Drawing.Point(556, 299)
        Me.ntms.Name = "ntms"
        Me.ntms.Size = New System.Drawing.Size(147, 21)
        Me.ntms.TabIndex = 80
        '
        'ntmp
        '
        Me.ntmp.BackColor = System.Drawing.SystemColors.Window
        Me.ntmp.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ntmp.ForeColor = System.Drawing.Color.Navy
        Me.ntmp.Location = New System.Drawing.Point(556, 321)
        Me.ntmp.Name = "ntmp"
        Me.ntmp.Size = New System.Drawing.Size(147, 21)
        Me.ntmp.TabIndex = 79
        '
        'ntmc
        '
        Me.ntmc.BackColor = System.Drawing.SystemColors.Window
        Me.ntmc.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ntmc.ForeColor = System.Drawing.Color.Navy
        Me.ntmc.Location = New System.Drawing.Point(359, 299)
        Me.ntmc.Name = "ntmc"
        Me.ntmc.Size = New System.Drawing.Size(194, 21)
        Me.ntmc.TabIndex = 78
        '
        'ntma2
        '
        Me.ntma2.BackColor = System.Drawing.SystemColors.Window
        Me.ntma2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ntma2.ForeColor = System.Drawing.Color.Navy
        Me.ntma2.Location = New System.Drawing.Point(358, 277)
        Me.ntma2.Name = "ntma2"
        Me.ntma2.Size = New System.Drawing.Size(344, 21)
        Me.ntma2.TabIndex = 77
        '
        'ntma1
        '
        Me.ntma1.BackColor = System.Drawing.SystemColors.Window
        Me.ntma1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ntma1.ForeColor = System.Drawing.Color.Navy
        Me.ntma1.Location = New System.Drawing.Point(358, 255)
        Me.ntma1.Name = "ntma1"
        Me.ntma1.Size = New System.Drawing.Size(344, 21)
        Me.ntma1.TabIndex = 76
        '
        'ntfma
        '
        Me.ntfma.BackColor = System.Drawing.SystemColors.Window
        Me.ntfma.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ntfma.ForeColor = System.Drawing.Color.Navy
        Me.ntfma.Location = New System.Drawing.Point(359, 179)
        Me.ntfma.Name = "ntfma"
        Me.ntfma.Size = New System.Drawing.Size(344, 21)
        Me.ntfma.TabIndex = 75
        '
        'ntsma
        '
        Me.ntsma.BackColor = System.Drawing.SystemColors.Window
        Me.ntsma.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ntsma.ForeColor = System.Drawing.Color.Navy
        Me.ntsma.Location = New System.Drawing.Point(359, 156)
        Me.ntsma.Name = "ntsma"
        Me.ntsma.Size = New System.Drawing.Size(344, 21)
        Me.ntsma.TabIndex = 74
        '
        'ntmmo
        '
        Me.ntmmo.BackColor = System.Drawing.SystemColors.Window
        Me.ntmmo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ntmmo.ForeColor = System.Drawing.Color.Navy
        Me.ntmmo.Location = New System.Drawing.Point(359, 133)
        Me.ntmmo.Name = "ntmmo"
        Me.ntmmo.Size = New System.Drawing.Size(344, 21)
        Me.ntmmo.TabIndex = 73
        '
        'ntfmo
        '
        Me.ntfmo.BackColor = System.Drawing.SystemColors.Window
        Me.ntfmo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ntfmo.ForeColor = System.Drawing.Color.Navy
        Me.ntfmo.Location = New System.Drawing.Point(359, 110)
        Me.ntfmo.Name = "ntfmo"
        Me.ntfmo.Size = New System.Drawing.Size(344, 21)
        Me.ntfmo.TabIndex = 72
        '
        'ntsmo
        '
        Me.ntsmo.BackColor = System.Drawing.SystemColors.Window
        Me.ntsmo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ntsmo.ForeColor = System.Drawing.Color.Navy
        Me.ntsmo.Location = New System.Drawing.Point(359, 87)
        Me.ntsmo.Name = "ntsmo"
        Me.ntsmo.Size = New System.Drawing.Size(344, 21)
        Me.ntsmo.TabIndex = 71
        '
        'ntmname
        '
        Me.ntmname.BackColor = System.Drawing.SystemColors.Window
        Me.ntmname.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ntmname.ForeColor = System.Drawing.Color.Navy
        Me.ntmname.Location = New System.Drawing.Point(359, 65)
        Me.ntmname.Name = "ntmname"
        Me.ntmname.Size = New System.Drawing.Size(344, 21)
        Me.ntmname.TabIndex = 70
        '
        'ntfname
        '
        Me.ntfname.BackColor = System.Drawing.SystemColors.Window
        Me.ntfname.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ntfname.ForeColor = System.Drawing.Color.Navy
        Me.ntfname.Location = New System.Drawing.Point(359, 42)
        Me.ntfname.Name = "ntfname"
        Me.ntfname.Size = New System.Drawing.Size(344, 21)
        Me.ntfname.TabIndex = 69
        '
        'ntsname
        '
        Me.ntsname.BackColor = System.Drawing.SystemColors.Window
        Me.ntsname.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ntsname.ForeColor = System.Drawing.Color.Navy
        Me.ntsname.Location = New System.Drawing.Point(359, 19)
        Me.ntsname.Name = "ntsname"
        Me.ntsname.Size = New System.Drawing.Size(344, 21)
        Me.ntsname.TabIndex = 68
        '
        'tps
        '
        Me.tps.BackColor = System.Drawing.SystemColors.Window
        Me.tps.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tps.ForeColor = System.Drawing.Color.Navy
        Me.tps.Location = New System.Drawing.Point(206, 392)
        Me.tps.Name = "tps"
        Me.tps.Size = New System.Drawing.Size(147, 21)
        Me.tps.TabIndex = 47
        '
        'tls
        '
        Me.tls.BackColor = System.Drawing.SystemColors.Window
        Me.tls.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tls.ForeColor = System.Drawing.Color.Navy
        Me.tls.Location = New System.Drawing.Point(206, 486)
        Me.tls.Name = "tls"
        Me.tls.Size = New System.Drawing.Size(146, 21)
        Me.tls.TabIndex = 46
        '
        'tms
        '
        Me.tms.BackColor = System.Drawing.SystemColors.Window
        Me.tms.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tms.ForeColor = System.Drawing.Color.Navy
        Me.tms.Location = New System.Drawing.Point(206, 299)
        Me.tms.Name = "tms"
        Me.tms.Size = New System.Drawing.Size(147, 21)
        Me.tms.TabIndex = 45
        '
        'Label64
        '
        Me.Label64.BackColor = System.Drawing.Color.Transparent
        Me.Label64.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label64.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.ForeColor = System.Drawing.Color.Navy
        Me.Label64.Location = New System.Drawing.Point(792, 137)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(141, 25)
        Me.Label64.TabIndex = 66
        Me.Label64.Text = "NEW"
        Me.Label64.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.LightBlue
        Me.Label16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Navy
        Me.Label16.Location = New System.Drawing.Point(770, 83)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(188, 29)
        Me.Label16.TabIndex = 67
        Me.Label16.Text = "STRENGTH OF DATA"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label63
        '
        Me.Label63.BackColor = System.Drawing.Color.Transparent
        Me.Label63.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label63.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.ForeColor = System.Drawing.Color.Navy
        Me.Label63.Location = New System.Drawing.Point(792, 112)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(141, 25)
        Me.Label63.TabIndex = 65
        Me.Label63.Text = "OLD"
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tmma
        '
        Me.tmma.BackColor = System.Drawing.SystemColors.Window
        Me.tmma.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tmma.ForeColor = System.Drawing.Color.Navy
        Me.tmma.Location = New System.Drawing.Point(122, 202)
        Me.tmma.Name = "tmma"
        Me.tmma.Size = New System.Drawing.Size(231, 21)
        Me.tmma.TabIndex = 32
        '
        'tfma
        '
        Me.tfma.BackColor = System.Drawing.SystemColors.Window
        Me.tfma.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tfma.ForeColor = System.Drawing.Color.Navy
        Me.tfma.Location = New System.Drawing.Point(122, 179)
        Me.tfma.Name = "tfma"
        Me.tfma.Size = New System.Drawing.Size(231, 21)
        Me.tfma.TabIndex = 31
        '
        'tsma
        '
        Me.tsma.BackColor = System.Drawing.SystemColors.Window
        Me.tsma.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsma.ForeColor = System.Drawing.Color.Navy
        Me.tsma.Location = New System.Drawing.Point(122, 156)
        Me.tsma.Name = "tsma"
        Me.tsma.Size = New System.Drawing.Size(231, 21)
        Me.tsma.TabIndex = 30
        '
        'tmmo
        '
        Me.tmmo.BackColor = System.Drawing.SystemColors.Window
        Me.tmmo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tmmo.ForeColor = System.Drawing.Color.Navy
        Me.tmmo.Location = New System.Drawing.Point(122, 133)
        Me.tmmo.Name = "tmmo"
        Me.tmmo.Size = New System.Drawing.Size(231, 21)
        Me.tmmo.TabIndex = 29
        '
        'tfmo
        '
        Me.tfmo.BackColor = System.Drawing.SystemColors.Window
        Me.tfmo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tfmo.ForeColor = System.Drawing.Color.Navy
        Me.tfmo.Location = New System.Drawing.Point(122, 110)
        Me.tfmo.Name = "tfmo"
        Me.tfmo.Size = New System.Drawing.Size(231, 21)
        Me.tfmo.TabIndex = 28
        '
        'lsuggest
        '
        Me.lsuggest.BackColor = System.Drawing.Color.LightBlue
        Me.lsuggest.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lsuggest.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lsuggest.ForeColor = System.Drawing.Color.Navy
        Me.lsuggest.Location = New System.Drawing.Point(9, 646)
        Me.lsuggest.Name = "lsuggest"
        Me.lsuggest.Size = New System.Drawing.Size(949, 38)
        Me.lsuggest.TabIndex = 64
        Me.lsuggest.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tsmo
        '
        Me.tsmo.BackColor = System.Drawing.SystemColors.Window
        Me.tsmo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsmo.ForeColor = System.Drawing.Color.Navy
        Me.tsmo.Location = New System.Drawing.Point(122, 87)
        Me.tsmo.Name = "tsmo"
        Me.tsmo.Size = New System.Drawing.Size(231, 21)
        Me.tsmo.TabIndex = 27
        '
        'tlp
        '
        Me.tlp.BackColor = System.Drawing.SystemColors.Window
        Me.tlp.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tlp.ForeColor = System.Drawing.Color.Navy
        Me.tlp.Location = New System.Drawing.Point(206, 508)
        Me.tlp.Name = "tlp"
        Me.tlp.Size = New System.Drawing.Size(146, 21)
        Me.tlp.TabIndex = 26
        '
        'tlc
        '
        Me.tlc.BackColor = System.Drawing.SystemColors.Window
        Me.tlc.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tlc.ForeColor = System.Drawing.Color.Navy
        Me.tlc.Location = New System.Drawing.Point(10, 486)
        Me.tlc.Name = "tlc"
        Me.tlc.Size = New System.Drawing.Size(190, 21)
        Me.tlc.TabIndex = 25
        '
        'tla2
        '
        Me.tla2.BackColor = System.Drawing.SystemColors.Window
        Me.tla2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tla2.ForeColor = System.Drawing.Color.Navy
        Me.tla2.Location = New System.Drawing.Point(10, 464)
        Me.tla2.Name = "tla2"
        Me.tla2.Size = New System.Drawing.Size(342, 21)
        Me.tla2.TabIndex = 24
        '
        'tla1
        '
        Me.tla1.BackColor = System.Drawing.SystemColors.Window
        Me.tla1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tla1.ForeColor = System.Drawing.Color.Navy
        Me.tla1.Location = New System.Drawing.Point(10, 442)
        Me.tla1.Name = "tla1"
        Me.tla1.Size = New System.Drawing.Size(342, 21)
        Me.tla1.TabIndex = 23
        '
        'tpp
        '
        Me.tpp.BackColor = System.Drawing.SystemColors.Window
        Me.tpp.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tpp.ForeColor = System.Drawing.Color.Navy
        Me.tpp.Location = New System.Drawing.Point(206, 414)
        Me.tpp.Name = "tpp"
        Me.tpp.Size = New System.Drawing.Size(146, 21)
        Me.tpp.TabIndex = 22
        '
        'tpc
        '
        Me.tpc.BackColor = System.Drawing.SystemColors.Window
        Me.tpc.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tpc.ForeColor = System.Drawing.Color.Navy
        Me.tpc.Location = New System.Drawing.Point(10, 392)
        Me.tpc.Name = "tpc"
        Me.tpc.Size = New System.Drawing.Size(194, 21)
        Me.tpc.TabIndex = 21
        '
        'tpa2
        '
        Me.tpa2.BackColor = System.Drawing.SystemColors.Window
        Me.tpa2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tpa2.ForeColor = System.Drawing.Color.Navy
        Me.tpa2.Location = New System.Drawing.Point(10, 370)
        Me.tpa2.Name = "tpa2"
        Me.tpa2.Size = New System.Drawing.Size(343, 21)
        Me.tpa2.TabIndex = 20
        '
        'tpa1
        '
        Me.tpa1.BackColor = System.Drawing.SystemColors.Window
        Me.tpa1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tpa1.ForeColor = System.Drawing.Color.Navy
        Me.tpa1.Location = New System.Drawing.Point(10, 348)
        Me.tpa1.Name = "tpa1"
        Me.tpa1.Size = New System.Drawing.Size(343, 21)
        Me.tpa1.TabIndex = 19
        '
        'tmp
        '
        Me.tmp.BackColor = System.Drawing.SystemColors.Window
        Me.tmp.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tmp.ForeColor = System.Drawing.Color.Navy
        Me.tmp.Location = New System.Drawing.Point(206, 321)
        Me.tmp.Name = "tmp"
        Me.tmp.Size = New System.Drawing.Size(147, 21)
        Me.tmp.TabIndex = 18
        '
        'tmc
        '
        Me.tmc.BackColor = System.Drawing.SystemColors.Window
        Me.tmc.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tmc.ForeColor = System.Drawing.Color.Navy
        Me.tmc.Location = New System.Drawing.Point(9, 299)
        Me.tmc.Name = "tmc"
        Me.tmc.Size = New System.Drawing.Size(191, 21)
        Me.tmc.TabIndex = 17
        '
        'tma2
        '
        Me.tma2.BackColor = System.Drawing.SystemColors.Window
        Me.tma2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tma2.ForeColor = System.Drawing.Color.Navy
        Me.tma2.Location = New System.Drawing.Point(10, 277)
        Me.tma2.Name = "tma2"
        Me.tma2.Size = New System.Drawing.Size(344, 21)
        Me.tma2.TabIndex = 16
        '
        'tma1
        '
        Me.tma1.BackColor = System.Drawing.SystemColors.Window
        Me.tma1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tma1.ForeColor = System.Drawing.Color.Navy
        Me.tma1.Location = New System.Drawing.Point(9, 255)
        Me.tma1.Name = "tma1"
        Me.tma1.Size = New System.Drawing.Size(344, 21)
        Me.tma1.TabIndex = 15
        '
        'tmname
        '
        Me.tmname.BackColor = System.Drawing.SystemColors.Window
        Me.tmname.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tmname.ForeColor = System.Drawing.Color.Navy
        Me.tmname.Location = New System.Drawing.Point(122, 65)
        Me.tmname.Name = "tmname"
        Me.tmname.Size = New System.Drawing.Size(231, 21)
        Me.tmname.TabIndex = 14
        '
        'tfname
        '
        Me.tfname.BackColor = System.Drawing.SystemColors.Window
        Me.tfname.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tfname.ForeColor = System.Drawing.Color.Navy
        Me.tfname.Location = New System.Drawing.Point(122, 42)
        Me.tfname.Name = "tfname"
        Me.tfname.Size = New System.Drawing.Size(231, 21)
        Me.tfname.TabIndex = 13
        '
        'tsname
        '
        Me.tsname.BackColor = System.Drawing.SystemColors.Window
        Me.tsname.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsname.ForeColor = System.Drawing.Color.Navy
        Me.tsname.Location = New System.Drawing.Point(122, 19)
        Me.tsname.Name = "tsname"
        Me.tsname.Size = New System.Drawing.Size(231, 21)
        Me.tsname.TabIndex = 12
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Blue
        Me.Label12.Location = New System.Drawing.Point(6, 202)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(110, 21)
        Me.Label12.TabIndex = 11
        Me.Label12.Text = "Mail (Mother)"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Blue
        Me.Label11.Location = New System.Drawing.Point(6, 179)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(110, 21)
        Me.Label11.TabIndex = 10
        Me.Label11.Text = "Mail (Father)"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Blue
        Me.Label10.Location = New System.Drawing.Point(6, 157)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(110, 21)
        Me.Label10.TabIndex = 9
        Me.Label10.Text = "Mail (Student)"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Blue
        Me.Label9.Location = New System.Drawing.Point(7, 133)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(109, 21)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "Mobile (Mother)"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Blue
        Me.Label8.Location = New System.Drawing.Point(6, 111)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(110, 21)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "Mobile (Father)"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Blue
        Me.Label7.Location = New System.Drawing.Point(6, 87)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(120, 21)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Mobile (Student)"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Blue
        Me.Label6.Location = New System.Drawing.Point(7, 425)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(119, 16)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Local Address"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Blue
        Me.Label5.Location = New System.Drawing.Point(7, 330)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(143, 17)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Permanent Address"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Blue
        Me.Label4.Location = New System.Drawing.Point(7, 235)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(110, 19)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Mailing Address"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Blue
        Me.Label3.Location = New System.Drawing.Point(6, 64)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(110, 21)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Name (Father)"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(6, 43)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(110, 21)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Name (Father)"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(6, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(110, 21)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Name (Student)"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.Lavender
        Me.Button4.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.ForeColor = System.Drawing.Color.Navy
        Me.Button4.Location = New System.Drawing.Point(330, 4)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(49, 30)
        Me.Button4.TabIndex = 56
        Me.Button4.Text = "Next"
        Me.Button4.UseVisualStyleBackColor = False
        '
        'lsid
        '
        Me.lsid.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lsid.ForeColor = System.Drawing.Color.Navy
        Me.lsid.Location = New System.Drawing.Point(7, 8)
        Me.lsid.Name = "lsid"
        Me.lsid.Size = New System.Drawing.Size(207, 21)
        Me.lsid.TabIndex = 58
        Me.lsid.Text = "."
        Me.lsid.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lrec
        '
        Me.lrec.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lrec.Location = New System.Drawing.Point(728, 12)
        Me.lrec.Name = "lrec"
        Me.lrec.Size = New System.Drawing.Size(240, 21)
        Me.lrec.TabIndex = 60
        Me.lrec.Text = "."
        Me.lrec.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ltot
        '
        Me.ltot.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ltot.Location = New System.Drawing.Point(441, 12)
        Me.ltot.Name = "ltot"
        Me.ltot.Size = New System.Drawing.Size(266, 21)
        Me.ltot.TabIndex = 63
        Me.ltot.Text = "."
        Me.ltot.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'webedit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Lavender
        Me.ClientSize = New System.Drawing.Size(992, 746)
        Me.Controls.Add(Me.ltot)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.lsid)
        Me.Controls.Add(Me.lrec)
        Me.Name = "webedit"
        Me.Text = "webedit"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
