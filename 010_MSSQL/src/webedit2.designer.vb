<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class webedit2
	Inherits System.Windows.Forms.Form

	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing AndAlso components IsNot Nothing Then
			components.Dispose()
		End If
		MyBase.Dispose(disposing)
	End Sub

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Me.GroupBox1 = New System.Windows.Forms.GroupBox
		Me.Panel1 = New System.Windows.Forms.Panel
		Me.Button1 = New System.Windows.Forms.Button
		Me.Button7 = New System.Windows.Forms.Button
		Me.ltot = New System.Windows.Forms.Label
		Me.Button5 = New System.Windows.Forms.Button
		Me.Button3 = New System.Windows.Forms.Button
		Me.Button2 = New System.Windows.Forms.Button
		Me.Button4 = New System.Windows.Forms.Button
		Me.lsid = New System.Windows.Forms.Label
		Me.lrec = New System.Windows.Forms.Label
		Me.Label17 = New System.Windows.Forms.Label
		Me.Label13 = New System.Windows.Forms.Label
		Me.GroupBox2 = New System.Windows.Forms.GroupBox
		Me.CheckBox8 = New System.Windows.Forms.CheckBox
		Me.CheckBox7 = New System.Windows.Forms.CheckBox
		Me.CheckBox6 = New System.Windows.Forms.CheckBox
		Me.CheckBox5 = New System.Windows.Forms.CheckBox
		Me.CheckBox4 = New System.Windows.Forms.CheckBox
		Me.CheckBox3 = New System.Windows.Forms.CheckBox
		Me.CheckBox2 = New System.Windows.Forms.CheckBox
		Me.CheckBox1 = New System.Windows.Forms.CheckBox
		Me.ntland = New System.Windows.Forms.TextBox
		Me.ntmob = New System.Windows.Forms.TextBox
		Me.ntmail = New System.Windows.Forms.TextBox
		Me.ntprog = New System.Windows.Forms.TextBox
		Me.ntstudy = New System.Windows.Forms.TextBox
		Me.ntbcode = New System.Windows.Forms.TextBox
		Me.ntsname = New System.Windows.Forms.TextBox
		Me.nteno = New System.Windows.Forms.TextBox
		Me.tland = New System.Windows.Forms.TextBox
		Me.tmob = New System.Windows.Forms.TextBox
		Me.tmail = New System.Windows.Forms.TextBox
		Me.tprog = New System.Windows.Forms.TextBox
		Me.tstudy = New System.Windows.Forms.TextBox
		Me.tbcode = New System.Windows.Forms.TextBox
		Me.tsname = New System.Windows.Forms.TextBox
		Me.teno = New System.Windows.Forms.TextBox
		Me.Label11 = New System.Windows.Forms.Label
		Me.Label10 = New System.Windows.Forms.Label
		Me.Label9 = New System.Windows.Forms.Label
		Me.Label8 = New System.Windows.Forms.Label
		Me.Label7 = New System.Windows.Forms.Label
		Me.Label3 = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.Label1 = New System.Windows.Forms.Label
		Me.GroupBox1.SuspendLayout()
		Me.Panel1.SuspendLayout()
		Me.GroupBox2.SuspendLayout()
		Me.SuspendLayout()
		'
		'GroupBox1
		'
		Me.GroupBox1.Controls.Add(Me.Panel1)
		Me.GroupBox1.Location = New System.Drawing.Point(5, -3)
		Me.GroupBox1.Name = "GroupBox1"
		Me.GroupBox1.Size = New System.Drawing.Size(980, 265)
		Me.GroupBox1.TabIndex = 0
		Me.GroupBox1.TabStop = False
		'
		'Panel1
		'
		Me.Panel1.Controls.Add(Me.Button1)
		Me.Panel1.Controls.Add(Me.Button7)
		Me.Panel1.Controls.Add(Me.ltot)
		Me.Panel1.Controls.Add(Me.Button5)
		Me.Panel1.Controls.Add(Me.Button3)
		Me.Panel1.Controls.Add(Me.Button2)
		Me.Panel1.Controls.Add(Me.Button4)
		Me.Panel1.Controls.Add(Me.lsid)
		Me.Panel1.Controls.Add(Me.lrec)
		Me.Panel1.Controls.Add(Me.Label17)
		Me.Panel1.Controls.Add(Me.Label13)
		Me.Panel1.Controls.Add(Me.GroupBox2)
		Me.Panel1.Controls.Add(Me.ntland)
		Me.Panel1.Controls.Add(Me.ntmob)
		Me.Panel1.Controls.Add(Me.ntmail)
		Me.Panel1.Controls.Add(Me.ntprog)
		Me.Panel1.Controls.Add(Me.ntstudy)
		Me.Panel1.Controls.Add(Me.ntbcode)
		Me.Panel1.Controls.Add(Me.ntsname)
		Me.Panel1.Controls.Add(Me.nteno)
		Me.Panel1.Controls.Add(Me.tland)
		Me.Panel1.Controls.Add(Me.tmob)
		Me.Panel1.Controls.Add(Me.tmail)
		Me.Panel1.Controls.Add(Me.tprog)
		Me.Panel1.Controls.Add(Me.tstudy)
		Me.Panel1.Controls.Add(Me.tbcode)
		Me.Panel1.Controls.Add(Me.tsname)
		Me.Panel1.Controls.Add(Me.teno)
		Me.Panel1.Controls.Add(Me.Label11)
		Me.Panel1.Controls.Add(Me.Label10)
		Me.Panel1.Controls.Add(Me.Label9)
		Me.Panel1.Controls.Add(Me.Label8)
		Me.Panel1.Controls.Add(Me.Label7)
		Me.Panel1.Controls.Add(Me.Label3)
		Me.Panel1.Controls.Add(Me.Label2)
		Me.Panel1.Controls.Add(Me.Label1)
		Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
		Me.Panel1.Location = New System.Drawing.Point(3, 16)
		Me.Panel1.Name = "Panel1"
		Me.Panel1.Size = New System.Drawing.Size(974, 246)
		Me.Panel1.TabIndex = 0
		'
		'Button1
		'
		Me.Button1.BackColor = System.Drawing.Color.Lavender
		Me.Button1.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Button1.ForeColor = System.Drawing.Color.Navy
		Me.Button1.Location = New System.Drawing.Point(683, 83)
		Me.Button1.Name = "Button1"
		Me.Button1.Size = New System.Drawing.Size(141, 29)
		Me.Button1.TabIndex = 255
		Me.Button1.Text = "Mark as invalid"
		Me.Button1.UseVisualStyleBackColor = False
		'
		'Button7
		'
		Me.Button7.BackColor = System.Drawing.Color.Lavender
		Me.Button7.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Button7.ForeColor = System.Drawing.Color.Navy
		Me.Button7.Location = New System.Drawing.Point(540, 84)
		Me.Button7.Name = "Button7"
		Me.Button7.Size = New System.Drawing.Size(141, 26)
		Me.Button7.TabIndex = 256
		Me.Button7.Text = "Update Fields"
		Me.Button7.UseVisualStyleBackColor = False
		'
		'ltot
		'
		Me.ltot.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ltot.Location = New System.Drawing.Point(43, 210)
		Me.ltot.Name = "ltot"
		Me.ltot.Size = New System.Drawing.Size(207, 21)
		Me.ltot.TabIndex = 254
		Me.ltot.Text = "."
		Me.ltot.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'Button5
		'
		Me.Button5.BackColor = System.Drawing.Color.Lavender
		Me.Button5.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Button5.ForeColor = System.Drawing.Color.Navy
		Me.Button5.Location = New System.Drawing.Point(733, 54)
		Me.Button5.Name = "Button5"
		Me.Button5.Size = New System.Drawing.Size(49, 30)
		Me.Button5.TabIndex = 251
		Me.Button5.Text = "Last"
		Me.Button5.UseVisualStyleBackColor = False
		'
		'Button3
		'
		Me.Button3.BackColor = System.Drawing.Color.Lavender
		Me.Button3.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Button3.ForeColor = System.Drawing.Color.Navy
		Me.Button3.Location = New System.Drawing.Point(633, 54)
		Me.Button3.Name = "Button3"
		Me.Button3.Size = New System.Drawing.Size(49, 30)
		Me.Button3.TabIndex = 249
		Me.Button3.Text = "Prev"
		Me.Button3.UseVisualStyleBackColor = False
		'
		'Button2
		'
		Me.Button2.BackColor = System.Drawing.Color.Lavender
		Me.Button2.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Button2.ForeColor = System.Drawing.Color.Navy
		Me.Button2.Location = New System.Drawing.Point(583, 54)
		Me.Button2.Name = "Button2"
		Me.Button2.Size = New System.Drawing.Size(49, 30)
		Me.Button2.TabIndex = 248
		Me.Button2.Text = "First"
		Me.Button2.UseVisualStyleBackColor = False
		'
		'Button4
		'
		Me.Button4.BackColor = System.Drawing.Color.Lavender
		Me.Button4.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Button4.ForeColor = System.Drawing.Color.Navy
		Me.Button4.Location = New System.Drawing.Point(683, 54)
		Me.Button4.Name = "Button4"
		Me.Button4.Size = New System.Drawing.Size(49, 30)
		Me.Button4.TabIndex = 250
		Me.Button4.Text = "Next"
		Me.Button4.UseVisualStyleBackColor = False
		'
		'lsid
		'
		Me.lsid.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lsid.ForeColor = System.Drawing.Color.Navy
		Me.lsid.Location = New System.Drawing.Point(788, 56)
		Me.lsid.Name = "lsid"
		Me.lsid.Size = New System.Drawing.Size(109, 24)
		Me.lsid.TabIndex = 252
		Me.lsid.Text = "."
		Me.lsid.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lrec
		'
		Me.lrec.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lrec.Location = New System.Drawing.Point(262, 210)
		Me.lrec.Name = "lrec"
		Me.lrec.Size = New System.Drawing.Size(229, 21)
		Me.lrec.TabIndex = 253
		Me.lrec.Text = "."
		Me.lrec.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'Label17
		'
		Me.Label17.BackColor = System.Drawing.Color.Transparent
		Me.Label17.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label17.ForeColor = System.Drawing.Color.Blue
		Me.Label17.Location = New System.Drawing.Point(536, 24)
		Me.Label17.Name = "Label17"
		Me.Label17.Size = New System.Drawing.Size(183, 21)
		Me.Label17.TabIndex = 247
		Me.Label17.Text = "-"
		Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'Label13
		'
		Me.Label13.BackColor = System.Drawing.Color.Transparent
		Me.Label13.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label13.ForeColor = System.Drawing.Color.Blue
		Me.Label13.Location = New System.Drawing.Point(746, 22)
		Me.Label13.Name = "Label13"
		Me.Label13.Size = New System.Drawing.Size(211, 21)
		Me.Label13.TabIndex = 246
		Me.Label13.Text = "-"
		Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'GroupBox2
		'
		Me.GroupBox2.Controls.Add(Me.CheckBox8)
		Me.GroupBox2.Controls.Add(Me.CheckBox7)
		Me.GroupBox2.Controls.Add(Me.CheckBox6)
		Me.GroupBox2.Controls.Add(Me.CheckBox5)
		Me.GroupBox2.Controls.Add(Me.CheckBox4)
		Me.GroupBox2.Controls.Add(Me.CheckBox3)
		Me.GroupBox2.Controls.Add(Me.CheckBox2)
		Me.GroupBox2.Controls.Add(Me.CheckBox1)
		Me.GroupBox2.Location = New System.Drawing.Point(497, 8)
		Me.GroupBox2.Name = "GroupBox2"
		Me.GroupBox2.Size = New System.Drawing.Size(30, 200)
		Me.GroupBox2.TabIndex = 245
		Me.GroupBox2.TabStop = False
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
		'ntland
		'
		Me.ntland.BackColor = System.Drawing.SystemColors.Window
		Me.ntland.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ntland.ForeColor = System.Drawing.Color.Navy
		Me.ntland.Location = New System.Drawing.Point(308, 181)
		Me.ntland.Name = "ntland"
		Me.ntland.Size = New System.Drawing.Size(186, 21)
		Me.ntland.TabIndex = 244
		'
		'ntmob
		'
		Me.ntmob.BackColor = System.Drawing.SystemColors.Window
		Me.ntmob.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ntmob.ForeColor = System.Drawing.Color.Navy
		Me.ntmob.Location = New System.Drawing.Point(308, 158)
		Me.ntmob.Name = "ntmob"
		Me.ntmob.Size = New System.Drawing.Size(186, 21)
		Me.ntmob.TabIndex = 243
		'
		'ntmail
		'
		Me.ntmail.BackColor = System.Drawing.SystemColors.Window
		Me.ntmail.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ntmail.ForeColor = System.Drawing.Color.Navy
		Me.ntmail.Location = New System.Drawing.Point(308, 135)
		Me.ntmail.Name = "ntmail"
		Me.ntmail.Size = New System.Drawing.Size(186, 21)
		Me.ntmail.TabIndex = 242
		'
		'ntprog
		'
		Me.ntprog.BackColor = System.Drawing.SystemColors.Window
		Me.ntprog.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ntprog.ForeColor = System.Drawing.Color.Navy
		Me.ntprog.Location = New System.Drawing.Point(308, 112)
		Me.ntprog.Name = "ntprog"
		Me.ntprog.Size = New System.Drawing.Size(186, 21)
		Me.ntprog.TabIndex = 241
		'
		'ntstudy
		'
		Me.ntstudy.BackColor = System.Drawing.SystemColors.Window
		Me.ntstudy.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ntstudy.ForeColor = System.Drawing.Color.Navy
		Me.ntstudy.Location = New System.Drawing.Point(308, 89)
		Me.ntstudy.Name = "ntstudy"
		Me.ntstudy.Size = New System.Drawing.Size(186, 21)
		Me.ntstudy.TabIndex = 240
		'
		'ntbcode
		'
		Me.ntbcode.BackColor = System.Drawing.SystemColors.Window
		Me.ntbcode.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ntbcode.ForeColor = System.Drawing.Color.Navy
		Me.ntbcode.Location = New System.Drawing.Point(308, 67)
		Me.ntbcode.Name = "ntbcode"
		Me.ntbcode.Size = New System.Drawing.Size(186, 21)
		Me.ntbcode.TabIndex = 239
		'
		'ntsname
		'
		Me.ntsname.BackColor = System.Drawing.SystemColors.Window
		Me.ntsname.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ntsname.ForeColor = System.Drawing.Color.Navy
		Me.ntsname.Location = New System.Drawing.Point(308, 44)
		Me.ntsname.Name = "ntsname"
		Me.ntsname.Size = New System.Drawing.Size(186, 21)
		Me.ntsname.TabIndex = 238
		'
		'nteno
		'
		Me.nteno.BackColor = System.Drawing.SystemColors.Window
		Me.nteno.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.nteno.ForeColor = System.Drawing.Color.Navy
		Me.nteno.Location = New System.Drawing.Point(308, 21)
		Me.nteno.Name = "nteno"
		Me.nteno.Size = New System.Drawing.Size(186, 21)
		Me.nteno.TabIndex = 237
		'
		'tland
		'
		Me.tland.BackColor = System.Drawing.SystemColors.Window
		Me.tland.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.tland.ForeColor = System.Drawing.Color.Navy
		Me.tland.Location = New System.Drawing.Point(120, 181)
		Me.tland.Name = "tland"
		Me.tland.Size = New System.Drawing.Size(180, 21)
		Me.tland.TabIndex = 235
		'
		'tmob
		'
		Me.tmob.BackColor = System.Drawing.SystemColors.Window
		Me.tmob.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.tmob.ForeColor = System.Drawing.Color.Navy
		Me.tmob.Location = New System.Drawing.Point(120, 158)
		Me.tmob.Name = "tmob"
		Me.tmob.Size = New System.Drawing.Size(180, 21)
		Me.tmob.TabIndex = 234
		'
		'tmail
		'
		Me.tmail.BackColor = System.Drawing.SystemColors.Window
		Me.tmail.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.tmail.ForeColor = System.Drawing.Color.Navy
		Me.tmail.Location = New System.Drawing.Point(120, 135)
		Me.tmail.Name = "tmail"
		Me.tmail.Size = New System.Drawing.Size(180, 21)
		Me.tmail.TabIndex = 233
		'
		'tprog
		'
		Me.tprog.BackColor = System.Drawing.SystemColors.Window
		Me.tprog.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.tprog.ForeColor = System.Drawing.Color.Navy
		Me.tprog.Location = New System.Drawing.Point(120, 112)
		Me.tprog.Name = "tprog"
		Me.tprog.Size = New System.Drawing.Size(180, 21)
		Me.tprog.TabIndex = 232
		'
		'tstudy
		'
		Me.tstudy.BackColor = System.Drawing.SystemColors.Window
		Me.tstudy.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.tstudy.ForeColor = System.Drawing.Color.Navy
		Me.tstudy.Location = New System.Drawing.Point(120, 89)
		Me.tstudy.Name = "tstudy"
		Me.tstudy.Size = New System.Drawing.Size(180, 21)
		Me.tstudy.TabIndex = 231
		'
		'tbcode
		'
		Me.tbcode.BackColor = System.Drawing.SystemColors.Window
		Me.tbcode.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.tbcode.ForeColor = System.Drawing.Color.Navy
		Me.tbcode.Location = New System.Drawing.Point(120, 67)
		Me.tbcode.Name = "tbcode"
		Me.tbcode.Size = New System.Drawing.Size(180, 21)
		Me.tbcode.TabIndex = 230
		'
		'tsname
		'
		Me.tsname.BackColor = System.Drawing.SystemColors.Window
		Me.tsname.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.tsname.ForeColor = System.Drawing.Color.Navy
		Me.tsname.Location = New System.Drawing.Point(120, 44)
		Me.tsname.Name = "tsname"
		Me.tsname.Size = New System.Drawing.Size(180, 21)
		Me.tsname.TabIndex = 229
		'
		'teno
		'
		Me.teno.BackColor = System.Drawing.SystemColors.Window
		Me.teno.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.teno.ForeColor = System.Drawing.Color.Navy
		Me.teno.Location = New System.Drawing.Point(120, 21)
		Me.teno.Name = "teno"
		Me.teno.Size = New System.Drawing.Size(180, 21)
		Me.teno.TabIndex = 228
		'
		'Label11
		'
		Me.Label11.BackColor = System.Drawing.Color.Transparent
		Me.Label11.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label11.ForeColor = System.Drawing.Color.Blue
		Me.Label11.Location = New System.Drawing.Point(4, 181)
		Me.Label11.Name = "Label11"
		Me.Label11.Size = New System.Drawing.Size(110, 21)
		Me.Label11.TabIndex = 226
		Me.Label11.Text = "Land Line"
		Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'Label10
		'
		Me.Label10.BackColor = System.Drawing.Color.Transparent
		Me.Label10.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label10.ForeColor = System.Drawing.Color.Blue
		Me.Label10.Location = New System.Drawing.Point(4, 159)
		Me.Label10.Name = "Label10"
		Me.Label10.Size = New System.Drawing.Size(110, 21)
		Me.Label10.TabIndex = 225
		Me.Label10.Text = "Mobile"
		Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'Label9
		'
		Me.Label9.BackColor = System.Drawing.Color.Transparent
		Me.Label9.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label9.ForeColor = System.Drawing.Color.Blue
		Me.Label9.Location = New System.Drawing.Point(5, 135)
		Me.Label9.Name = "Label9"
		Me.Label9.Size = New System.Drawing.Size(109, 21)
		Me.Label9.TabIndex = 224
		Me.Label9.Text = "eMail"
		Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'Label8
		'
		Me.Label8.BackColor = System.Drawing.Color.Transparent
		Me.Label8.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label8.ForeColor = System.Drawing.Color.Blue
		Me.Label8.Location = New System.Drawing.Point(4, 113)
		Me.Label8.Name = "Label8"
		Me.Label8.Size = New System.Drawing.Size(110, 21)
		Me.Label8.TabIndex = 223
		Me.Label8.Text = "C Program"
		Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'Label7
		'
		Me.Label7.BackColor = System.Drawing.Color.Transparent
		Me.Label7.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label7.ForeColor = System.Drawing.Color.Blue
		Me.Label7.Location = New System.Drawing.Point(4, 89)
		Me.Label7.Name = "Label7"
		Me.Label7.Size = New System.Drawing.Size(120, 21)
		Me.Label7.TabIndex = 222
		Me.Label7.Text = "C Study Centre"
		Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'Label3
		'
		Me.Label3.BackColor = System.Drawing.Color.Transparent
		Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.ForeColor = System.Drawing.Color.Blue
		Me.Label3.Location = New System.Drawing.Point(4, 66)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(110, 21)
		Me.Label3.TabIndex = 220
		Me.Label3.Text = "Batch code"
		Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'Label2
		'
		Me.Label2.BackColor = System.Drawing.Color.Transparent
		Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.ForeColor = System.Drawing.Color.Blue
		Me.Label2.Location = New System.Drawing.Point(4, 45)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(110, 21)
		Me.Label2.TabIndex = 219
		Me.Label2.Text = "Student's Name"
		Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'Label1
		'
		Me.Label1.BackColor = System.Drawing.Color.Transparent
		Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.Color.Blue
		Me.Label1.Location = New System.Drawing.Point(4, 21)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(110, 21)
		Me.Label1.TabIndex = 218
		Me.Label1.Text = "Enrollment No"
		Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'webedit2
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.Color.Lavender
		Me.ClientSize = New System.Drawing.Size(1370, 746)
		Me.Controls.Add(Me.GroupBox1)
		Me.Name = "webedit2"
		Me.Text = "webedit2"
		Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
		Me.GroupBox1.ResumeLayout(False)
		Me.Panel1.ResumeLayout(False)
		Me.Panel1.PerformLayout()
		Me.GroupBox2.ResumeLayout(False)
		Me.GroupBox2.PerformLayout()
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
	Friend WithEvents Panel1 As System.Windows.Forms.Panel
	Friend WithEvents ntland As System.Windows.Forms.TextBox
	Friend WithEvents ntmob As System.Windows.Forms.TextBox
	Friend WithEvents ntmail As System.Windows.Forms.TextBox
	Friend WithEvents ntprog As System.Windows.Forms.TextBox
	Friend WithEvents ntstudy As System.Windows.Forms.TextBox
	Friend WithEvents ntbcode As System.Windows.Forms.TextBox
	Friend WithEvents ntsname As System.Windows.Forms.TextBox
	Friend WithEvents nteno As System.Windows.Forms.TextBox
	Friend WithEvents tland As System.Windows.Forms.TextBox
	Friend WithEvents tmob As System.Windows.Forms.TextBox
	Friend WithEvents tmail As System.Windows.Forms.TextBox
	Friend WithEvents tprog As System.Windows.Forms.TextBox
	Friend WithEvents tstudy As System.Windows.Forms.TextBox
	Friend WithEvents tbcode As System.Windows.Forms.TextBox
	Friend WithEvents tsname As System.Windows.Forms.TextBox
	Friend WithEvents teno As System.Windows.Forms.TextBox
	Friend WithEvents Label11 As System.Windows.Forms.Label
	Friend WithEvents Label10 As System.Windows.Forms.Label
	Friend WithEvents Label9 As System.Windows.Forms.Label
	Friend WithEvents Label8 As System.Windows.Forms.Label
	Friend WithEvents Label7 As System.Windows.Forms.Label
	Friend WithEvents Label3 As System.Windows.Forms.Label
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
	Friend WithEvents CheckBox8 As System.Windows.Forms.CheckBox
	Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
	Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
	Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
	Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
	Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
	Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
	Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents ltot As System.Windows.Forms.Label
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents lsid As System.Windows.Forms.Label
    Friend WithEvents lrec As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
End Class
