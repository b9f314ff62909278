<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class enquiry
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.dgenquiry = New System.Windows.Forms.DataGridView
        Me.Label36 = New System.Windows.Forms.Label
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.tecnt = New System.Windows.Forms.Label
        Me.terec = New System.Windows.Forms.Label
        Me.Button11 = New System.Windows.Forms.Button
        Me.Button13 = New System.Windows.Forms.Button
        Me.Button18 = New System.Windows.Forms.Button
        Me.Button19 = New System.Windows.Forms.Button
        Me.tecancel = New System.Windows.Forms.Button
        Me.teconfirm = New System.Windows.Forms.Button
        Me.Label30 = New System.Windows.Forms.Label
        Me.tepin = New System.Windows.Forms.TextBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.tedt = New System.Windows.Forms.TextBox
        Me.tecity = New System.Windows.Forms.TextBox
        Me.teno = New System.Windows.Forms.TextBox
        Me.tea2 = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.tename = New System.Windows.Forms.TextBox
        Me.tea1 = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.temailid = New System.Windows.Forms.TextBox
        Me.tefather = New System.Windows.Forms.TextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.temobile = New System.Windows.Forms.TextBox
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.trcnt = New System.Windows.Forms.Label
        Me.trrec = New System.Windows.Forms.Label
        Me.Button14 = New System.Windows.Forms.Button
        Me.Button15 = New System.Windows.Forms.Button
        Me.Button16 = New System.Windows.Forms.Button
        Me.Button17 = New System.Windows.Forms.Button
        Me.Button12 = New System.Windows.Forms.Button
        Me.trpin = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.trcity = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.tra2 = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.tra1 = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.trmail = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.trmobile = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.trfather = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.trname = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.trdt = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Button10 = New System.Windows.Forms.Button
        Me.trno = New System.Windows.Forms.TextBox
        Me.Button9 = New System.Windows.Forms.Button
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.tcname = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.cinstype = New System.Windows.Forms.ComboBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Button8 = New System.Windows.Forms.Button
        Me.tremark = New System.Windows.Forms.RichTextBox
        Me.Button7 = New System.Windows.Forms.Button
        Me.Label14 = New System.Windows.Forms.Label
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.cstat = New System.Windows.Forms.ComboBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Button5 = New System.Windows.Forms.Button
        Me.tref = New System.Windows.Forms.TextBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.Button6 = New System.Windows.Forms.Button
        Me.taction = New System.Windows.Forms.RichTextBox
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Button20 = New System.Windows.Forms.Button
        Me.tal2 = New System.Windows.Forms.TextBox
        Me.tal1 = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.tocn = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.tpin = New System.Windows.Forms.TextBox
        Me.tcity = New System.Windows.Forms.TextBox
        Me.mailchk = New System.Windows.Forms.Label
        Me.mobchk = New System.Windows.Forms.Label
        Me.ckover1 = New System.Windows.Forms.CheckBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Tname = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Temail = New System.Windows.Forms.TextBox
        Me.timport = New System.Windows.Forms.TextBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.Tmobile = New System.Windows.Forms.TextBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Button21 = New System.Windows.Forms.Button
        Me.Label85 = New System.Windows.Forms.Label
        Me.GroupBox4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        CType(Me.dgenquiry, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Panel5)
        Me.GroupBox4.Controls.Add(Me.Label36)
        Me.GroupBox4.Controls.Add(Me.GroupBox9)
        Me.GroupBox4.Controls.Add(Me.GroupBox8)
        Me.GroupBox4.Controls.Add(Me.Button9)
        Me.GroupBox4.Controls.Add(Me.GroupBox7)
        Me.GroupBox4.Controls.Add(Me.Button7)
        Me.GroupBox4.Controls.Add(Me.Label14)
        Me.GroupBox4.Controls.Add(Me.GroupBox6)
        Me.GroupBox4.Controls.Add(Me.GroupBox5)
        Me.GroupBox4.Controls.Add(Me.Button3)
        Me.GroupBox4.Controls.Add(Me.Button2)
        Me.GroupBox4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox4.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(1016, 565)
        Me.GroupBox4.TabIndex = 66
        Me.GroupBox4.TabStop = False
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.dgenquiry)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(3, 16)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(1010, 155)
        Me.Panel5.TabIndex = 80
        '
        'dgenquiry
        '
        Me.dgenquiry.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgenquiry.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgenquiry.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgenquiry.Location = New System.Drawing.Point(0, 0)
        Me.dgenquiry.Name = "dgenquiry"
        Me.dgenquiry.Size = New System.Drawing.Size(1010, 155)
        Me.dgenquiry.TabIndex = 0
        '
        'Label36
        '
        Me.Label36.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.Blue
        Me.Label36.Location = New System.Drawing.Point(13, 177)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(312, 21)
        Me.Label36.TabIndex = 79
        Me.Label36.Text = "Mobile Number"
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.Label34)
        Me.GroupBox9.Controls.Add(Me.tecnt)
        Me.GroupBox9.Controls.Add(Me.terec)
        Me.GroupBox9.Controls.Add(Me.Button11)
        Me.GroupBox9.Controls.Add(Me.Button13)
        Me.GroupBox9.Controls.Add(Me.Button18)
        Me.GroupBox9.Controls.Add(Me.Button19)
        Me.GroupBox9.Controls.Add(Me.tecancel)
        Me.GroupBox9.Controls.Add(Me.teconfirm)
        Me.GroupBox9.Controls.Add(Me.Label30)
        Me.GroupBox9.Controls.Add(Me.tepin)
        Me.GroupBox9.Controls.Add(Me.Label31)
        Me.GroupBox9.Controls.Add(Me.Label32)
        Me.GroupBox9.Controls.Add(Me.Label18)
        Me.GroupBox9.Controls.Add(Me.Label33)
        Me.GroupBox9.Controls.Add(Me.tedt)
        Me.GroupBox9.Controls.Add(Me.tecity)
        Me.GroupBox9.Controls.Add(Me.teno)
        Me.GroupBox9.Controls.Add(Me.tea2)
        Me.GroupBox9.Controls.Add(Me.Label29)
        Me.GroupBox9.Controls.Add(Me.Label19)
        Me.GroupBox9.Controls.Add(Me.tename)
        Me.GroupBox9.Controls.Add(Me.tea1)
        Me.GroupBox9.Controls.Add(Me.Label28)
        Me.GroupBox9.Controls.Add(Me.temailid)
        Me.GroupBox9.Controls.Add(Me.tefather)
        Me.GroupBox9.Controls.Add(Me.Label27)
        Me.GroupBox9.Controls.Add(Me.temobile)
        Me.GroupBox9.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox9.Location = New System.Drawing.Point(526, 352)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(466, 163)
        Me.GroupBox9.TabIndex = 77
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Enrollment Details"
        Me.GroupBox9.Visible = False
        '
        'Label34
        '
        Me.Label34.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.Blue
        Me.Label34.Location = New System.Drawing.Point(207, 137)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(20, 17)
        Me.Label34.TabIndex = 114
        Me.Label34.Text = "of"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tecnt
        '
        Me.tecnt.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tecnt.ForeColor = System.Drawing.Color.Blue
        Me.tecnt.Location = New System.Drawing.Point(231, 135)
        Me.tecnt.Name = "tecnt"
        Me.tecnt.Size = New System.Drawing.Size(48, 17)
        Me.tecnt.TabIndex = 113
        Me.tecnt.Text = "."
        Me.tecnt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'terec
        '
        Me.terec.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.terec.ForeColor = System.Drawing.Color.Blue
        Me.terec.Location = New System.Drawing.Point(153, 135)
        Me.terec.Name = "terec"
        Me.terec.Size = New System.Drawing.Size(48, 17)
        Me.terec.TabIndex = 112
        Me.terec.Text = "."
        Me.terec.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button11
        '
        Me.Button11.BackColor = System.Drawing.Color.Lavender
        Me.Button11.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button11.ForeColor = System.Drawing.Color.Navy
        Me.Button11.Location = New System.Drawing.Point(116, 131)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(35, 23)
        Me.Button11.TabIndex = 34
        Me.Button11.Text = ">>"
        Me.Button11.UseVisualStyleBackColor = False
        '
        'Button13
        '
        Me.Button13.BackColor = System.Drawing.Color.Lavender
        Me.Button13.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button13.ForeColor = System.Drawing.Color.Navy
        Me.Button13.Location = New System.Drawing.Point(79, 131)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(35, 23)
        Me.Button13.TabIndex = 33
        Me.Button13.Text = ">"
        Me.Button13.UseVisualStyleBackColor = False
        '
        'Button18
        '
        Me.Button18.BackColor = System.Drawing.Color.Lavender
        Me.Button18.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button18.ForeColor = System.Drawing.Color.Navy
        Me.Button18.Location = New System.Drawing.Point(43, 131)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(35, 23)
        Me.Button18.TabIndex = 32
        Me.Button18.Text = "<"
        Me.Button18.UseVisualStyleBackColor = False
        '
        'Button19
        '
        Me.Button19.BackColor = System.Drawing.Color.Lavender
        Me.Button19.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button19.ForeColor = System.Drawing.Color.Navy
        Me.Button19.Location = New System.Drawing.Point(7, 131)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(35, 23)
        Me.Button19.TabIndex = 31
        Me.Button19.Text = "<<"
        Me.Button19.UseVisualStyleBackColor = False
        '
        'tecancel
        '
        Me.tecancel.BackColor = System.Drawing.Color.Lavender
        Me.tecancel.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tecancel.ForeColor = System.Drawing.Color.Navy
        Me.tecancel.Location = New System.Drawing.Point(368, 131)
        Me.tecancel.Name = "tecancel"
        Me.tecancel.Size = New System.Drawing.Size(92, 23)
        Me.tecancel.TabIndex = 36
        Me.tecancel.Text = "Not Found"
        Me.tecancel.UseVisualStyleBackColor = False
        '
        'teconfirm
        '
        Me.teconfirm.BackColor = System.Drawing.Color.Lavender
        Me.teconfirm.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.teconfirm.ForeColor = System.Drawing.Color.Navy
        Me.teconfirm.Location = New System.Drawing.Point(295, 131)
        Me.teconfirm.Name = "teconfirm"
        Me.teconfirm.Size = New System.Drawing.Size(71, 23)
        Me.teconfirm.TabIndex = 35
        Me.teconfirm.Text = "Found"
        Me.teconfirm.UseVisualStyleBackColor = False
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.Blue
        Me.Label30.Location = New System.Drawing.Point(248, 86)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(68, 21)
        Me.Label30.TabIndex = 94
        Me.Label30.Text = "Address"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tepin
        '
        Me.tepin.BackColor = System.Drawing.SystemColors.Window
        Me.tepin.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tepin.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tepin.Location = New System.Drawing.Point(243, 108)
        Me.tepin.Name = "tepin"
        Me.tepin.ReadOnly = True
        Me.tepin.Size = New System.Drawing.Size(69, 21)
        Me.tepin.TabIndex = 105
        '
        'Label31
        '
        Me.Label31.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Blue
        Me.Label31.Location = New System.Drawing.Point(246, 63)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(70, 21)
        Me.Label31.TabIndex = 93
        Me.Label31.Text = "Mail id"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label32
        '
        Me.Label32.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.Blue
        Me.Label32.Location = New System.Drawing.Point(246, 42)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(70, 21)
        Me.Label32.TabIndex = 92
        Me.Label32.Text = "Father"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Blue
        Me.Label18.Location = New System.Drawing.Point(9, 106)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(84, 21)
        Me.Label18.TabIndex = 103
        Me.Label18.Text = "City"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label33
        '
        Me.Label33.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.Blue
        Me.Label33.Location = New System.Drawing.Point(246, 19)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(70, 21)
        Me.Label33.TabIndex = 91
        Me.Label33.Text = "Enr. Dt"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tedt
        '
        Me.tedt.BackColor = System.Drawing.SystemColors.Window
        Me.tedt.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tedt.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tedt.Location = New System.Drawing.Point(318, 19)
        Me.tedt.Name = "tedt"
        Me.tedt.ReadOnly = True
        Me.tedt.Size = New System.Drawing.Size(142, 21)
        Me.tedt.TabIndex = 93
        '
        'tecity
        '
        Me.tecity.BackColor = System.Drawing.SystemColors.Window
        Me.tecity.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tecity.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tecity.Location = New System.Drawing.Point(95, 107)
        Me.tecity.Name = "tecity"
        Me.tecity.ReadOnly = True
        Me.tecity.Size = New System.Drawing.Size(142, 21)
        Me.tecity.TabIndex = 104
        '
        'teno
        '
        Me.teno.BackColor = System.Drawing.SystemColors.Window
        Me.teno.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.teno.ForeColor = System.Drawing.SystemColors.WindowText
        Me.teno.Location = New System.Drawing.Point(95, 19)
        Me.teno.Name = "teno"
        Me.teno.ReadOnly = True
        Me.teno.Size = New System.Drawing.Size(142, 21)
        Me.teno.TabIndex = 92
        '
        'tea2
        '
        Me.tea2.BackColor = System.Drawing.SystemColors.Window
        Me.tea2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tea2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tea2.Location = New System.Drawing.Point(318, 85)
        Me.tea2.Name = "tea2"
        Me.tea2.ReadOnly = True
        Me.tea2.Size = New System.Drawing.Size(142, 21)
        Me.tea2.TabIndex = 102
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.Blue
        Me.Label29.Location = New System.Drawing.Point(23, 20)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(70, 21)
        Me.Label29.TabIndex = 91
        Me.Label29.Text = "Enr. No"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Blue
        Me.Label19.Location = New System.Drawing.Point(9, 86)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(84, 21)
        Me.Label19.TabIndex = 100
        Me.Label19.Text = "Address"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tename
        '
        Me.tename.BackColor = System.Drawing.SystemColors.Window
        Me.tename.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tename.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tename.Location = New System.Drawing.Point(95, 41)
        Me.tename.Name = "tename"
        Me.tename.ReadOnly = True
        Me.tename.Size = New System.Drawing.Size(142, 21)
        Me.tename.TabIndex = 95
        '
        'tea1
        '
        Me.tea1.BackColor = System.Drawing.SystemColors.Window
        Me.tea1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tea1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tea1.Location = New System.Drawing.Point(95, 85)
        Me.tea1.Name = "tea1"
        Me.tea1.ReadOnly = True
        Me.tea1.Size = New System.Drawing.Size(142, 21)
        Me.tea1.TabIndex = 101
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Blue
        Me.Label28.Location = New System.Drawing.Point(9, 41)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(84, 21)
        Me.Label28.TabIndex = 94
        Me.Label28.Text = " Name"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'temailid
        '
        Me.temailid.BackColor = System.Drawing.SystemColors.Window
        Me.temailid.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.temailid.ForeColor = System.Drawing.SystemColors.WindowText
        Me.temailid.Location = New System.Drawing.Point(318, 63)
        Me.temailid.Name = "temailid"
        Me.temailid.ReadOnly = True
        Me.temailid.Size = New System.Drawing.Size(142, 21)
        Me.temailid.TabIndex = 99
        '
        'tefather
        '
        Me.tefather.BackColor = System.Drawing.SystemColors.Window
        Me.tefather.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tefather.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tefather.Location = New System.Drawing.Point(318, 41)
        Me.tefather.Name = "tefather"
        Me.tefather.ReadOnly = True
        Me.tefather.Size = New System.Drawing.Size(142, 21)
        Me.tefather.TabIndex = 96
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Blue
        Me.Label27.Location = New System.Drawing.Point(9, 63)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(84, 21)
        Me.Label27.TabIndex = 97
        Me.Label27.Text = "Mobile"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'temobile
        '
        Me.temobile.BackColor = System.Drawing.SystemColors.Window
        Me.temobile.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.temobile.ForeColor = System.Drawing.SystemColors.WindowText
        Me.temobile.Location = New System.Drawing.Point(95, 63)
        Me.temobile.Name = "temobile"
        Me.temobile.ReadOnly = True
        Me.temobile.Size = New System.Drawing.Size(142, 21)
        Me.temobile.TabIndex = 98
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.Label35)
        Me.GroupBox8.Controls.Add(Me.trcnt)
        Me.GroupBox8.Controls.Add(Me.trrec)
        Me.GroupBox8.Controls.Add(Me.Button14)
        Me.GroupBox8.Controls.Add(Me.Button15)
        Me.GroupBox8.Controls.Add(Me.Button16)
        Me.GroupBox8.Controls.Add(Me.Button17)
        Me.GroupBox8.Controls.Add(Me.Button12)
        Me.GroupBox8.Controls.Add(Me.trpin)
        Me.GroupBox8.Controls.Add(Me.Label26)
        Me.GroupBox8.Controls.Add(Me.trcity)
        Me.GroupBox8.Controls.Add(Me.Label25)
        Me.GroupBox8.Controls.Add(Me.tra2)
        Me.GroupBox8.Controls.Add(Me.Label24)
        Me.GroupBox8.Controls.Add(Me.tra1)
        Me.GroupBox8.Controls.Add(Me.Label22)
        Me.GroupBox8.Controls.Add(Me.trmail)
        Me.GroupBox8.Controls.Add(Me.Label23)
        Me.GroupBox8.Controls.Add(Me.trmobile)
        Me.GroupBox8.Controls.Add(Me.Label20)
        Me.GroupBox8.Controls.Add(Me.trfather)
        Me.GroupBox8.Controls.Add(Me.Label21)
        Me.GroupBox8.Controls.Add(Me.trname)
        Me.GroupBox8.Controls.Add(Me.Label16)
        Me.GroupBox8.Controls.Add(Me.trdt)
        Me.GroupBox8.Controls.Add(Me.Label17)
        Me.GroupBox8.Controls.Add(Me.Button10)
        Me.GroupBox8.Controls.Add(Me.trno)
        Me.GroupBox8.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox8.Location = New System.Drawing.Point(8, 352)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(460, 163)
        Me.GroupBox8.TabIndex = 76
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Registration Details"
        Me.GroupBox8.Visible = False
        '
        'Label35
        '
        Me.Label35.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.Blue
        Me.Label35.Location = New System.Drawing.Point(202, 134)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(20, 17)
        Me.Label35.TabIndex = 98
        Me.Label35.Text = "of"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'trcnt
        '
        Me.trcnt.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.trcnt.ForeColor = System.Drawing.Color.Blue
        Me.trcnt.Location = New System.Drawing.Point(225, 134)
        Me.trcnt.Name = "trcnt"
        Me.trcnt.Size = New System.Drawing.Size(48, 17)
        Me.trcnt.TabIndex = 97
        Me.trcnt.Text = "."
        Me.trcnt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'trrec
        '
        Me.trrec.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.trrec.ForeColor = System.Drawing.Color.Blue
        Me.trrec.Location = New System.Drawing.Point(151, 134)
        Me.trrec.Name = "trrec"
        Me.trrec.Size = New System.Drawing.Size(48, 17)
        Me.trrec.TabIndex = 96
        Me.trrec.Text = "."
        Me.trrec.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button14
        '
        Me.Button14.BackColor = System.Drawing.Color.Lavender
        Me.Button14.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button14.ForeColor = System.Drawing.Color.Navy
        Me.Button14.Location = New System.Drawing.Point(115, 130)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(35, 23)
        Me.Button14.TabIndex = 28
        Me.Button14.Text = ">>"
        Me.Button14.UseVisualStyleBackColor = False
        '
        'Button15
        '
        Me.Button15.BackColor = System.Drawing.Color.Lavender
        Me.Button15.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button15.ForeColor = System.Drawing.Color.Navy
        Me.Button15.Location = New System.Drawing.Point(78, 130)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(35, 23)
        Me.Button15.TabIndex = 27
        Me.Button15.Text = ">"
        Me.Button15.UseVisualStyleBackColor = False
        '
        'Button16
        '
        Me.Button16.BackColor = System.Drawing.Color.Lavender
        Me.Button16.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button16.ForeColor = System.Drawing.Color.Navy
        Me.Button16.Location = New System.Drawing.Point(42, 130)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(35, 23)
        Me.Button16.TabIndex = 26
        Me.Button16.Text = "<"
        Me.Button16.UseVisualStyleBackColor = False
        '
        'Button17
        '
        Me.Button17.BackColor = System.Drawing.Color.Lavender
        Me.Button17.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button17.ForeColor = System.Drawing.Color.Navy
        Me.Button17.Location = New System.Drawing.Point(6, 130)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(35, 23)
        Me.Button17.TabIndex = 25
        Me.Button17.Text = "<<"
        Me.Button17.UseVisualStyleBackColor = False
        '
        'Button12
        '
        Me.Button12.BackColor = System.Drawing.Color.Lavender
        Me.Button12.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button12.ForeColor = System.Drawing.Color.Navy
        Me.Button12.Location = New System.Drawing.Point(361, 130)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(89, 23)
        Me.Button12.TabIndex = 30
        Me.Button12.Text = "Not Found"
        Me.Button12.UseVisualStyleBackColor = False
        '
        'trpin
        '
        Me.trpin.BackColor = System.Drawing.SystemColors.Window
        Me.trpin.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.trpin.ForeColor = System.Drawing.SystemColors.WindowText
        Me.trpin.Location = New System.Drawing.Point(239, 107)
        Me.trpin.Name = "trpin"
        Me.trpin.ReadOnly = True
        Me.trpin.Size = New System.Drawing.Size(69, 21)
        Me.trpin.TabIndex = 90
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Blue
        Me.Label26.Location = New System.Drawing.Point(5, 106)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(84, 21)
        Me.Label26.TabIndex = 88
        Me.Label26.Text = "City"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'trcity
        '
        Me.trcity.BackColor = System.Drawing.SystemColors.Window
        Me.trcity.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.trcity.ForeColor = System.Drawing.SystemColors.WindowText
        Me.trcity.Location = New System.Drawing.Point(91, 106)
        Me.trcity.Name = "trcity"
        Me.trcity.ReadOnly = True
        Me.trcity.Size = New System.Drawing.Size(142, 21)
        Me.trcity.TabIndex = 29
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Blue
        Me.Label25.Location = New System.Drawing.Point(245, 85)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(68, 21)
        Me.Label25.TabIndex = 86
        Me.Label25.Text = "Address"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tra2
        '
        Me.tra2.BackColor = System.Drawing.SystemColors.Window
        Me.tra2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tra2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tra2.Location = New System.Drawing.Point(314, 85)
        Me.tra2.Name = "tra2"
        Me.tra2.ReadOnly = True
        Me.tra2.Size = New System.Drawing.Size(140, 21)
        Me.tra2.TabIndex = 87
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Blue
        Me.Label24.Location = New System.Drawing.Point(5, 84)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(84, 21)
        Me.Label24.TabIndex = 84
        Me.Label24.Text = "Address"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tra1
        '
        Me.tra1.BackColor = System.Drawing.SystemColors.Window
        Me.tra1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tra1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tra1.Location = New System.Drawing.Point(91, 84)
        Me.tra1.Name = "tra1"
        Me.tra1.ReadOnly = True
        Me.tra1.Size = New System.Drawing.Size(142, 21)
        Me.tra1.TabIndex = 28
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Blue
        Me.Label22.Location = New System.Drawing.Point(242, 63)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(70, 21)
        Me.Label22.TabIndex = 82
        Me.Label22.Text = "Mail id"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'trmail
        '
        Me.trmail.BackColor = System.Drawing.SystemColors.Window
        Me.trmail.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.trmail.ForeColor = System.Drawing.SystemColors.WindowText
        Me.trmail.Location = New System.Drawing.Point(314, 63)
        Me.trmail.Name = "trmail"
        Me.trmail.ReadOnly = True
        Me.trmail.Size = New System.Drawing.Size(140, 21)
        Me.trmail.TabIndex = 83
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Blue
        Me.Label23.Location = New System.Drawing.Point(5, 62)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(84, 21)
        Me.Label23.TabIndex = 80
        Me.Label23.Text = "Mobile"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'trmobile
        '
        Me.trmobile.BackColor = System.Drawing.SystemColors.Window
        Me.trmobile.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.trmobile.ForeColor = System.Drawing.SystemColors.WindowText
        Me.trmobile.Location = New System.Drawing.Point(91, 62)
        Me.trmobile.Name = "trmobile"
        Me.trmobile.ReadOnly = True
        Me.trmobile.Size = New System.Drawing.Size(142, 21)
        Me.trmobile.TabIndex = 27
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Blue
        Me.Label20.Location = New System.Drawing.Point(242, 41)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(70, 21)
        Me.Label20.TabIndex = 78
        Me.Label20.Text = "Father"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'trfather
        '
        Me.trfather.BackColor = System.Drawing.SystemColors.Window
        Me.trfather.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.trfather.ForeColor = System.Drawing.SystemColors.WindowText
        Me.trfather.Location = New System.Drawing.Point(314, 41)
        Me.trfather.Name = "trfather"
        Me.trfather.ReadOnly = True
        Me.trfather.Size = New System.Drawing.Size(140, 21)
        Me.trfather.TabIndex = 79
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Blue
        Me.Label21.Location = New System.Drawing.Point(5, 40)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(84, 21)
        Me.Label21.TabIndex = 76
        Me.Label21.Text = " Name"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'trname
        '
        Me.trname.BackColor = System.Drawing.SystemColors.Window
        Me.trname.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.trname.ForeColor = System.Drawing.SystemColors.WindowText
        Me.trname.Location = New System.Drawing.Point(91, 40)
        Me.trname.Name = "trname"
        Me.trname.ReadOnly = True
        Me.trname.Size = New System.Drawing.Size(142, 21)
        Me.trname.TabIndex = 26
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Blue
        Me.Label16.Location = New System.Drawing.Point(242, 19)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(70, 21)
        Me.Label16.TabIndex = 74
        Me.Label16.Text = "Reg. Dt"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'trdt
        '
        Me.trdt.BackColor = System.Drawing.SystemColors.Window
        Me.trdt.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.trdt.ForeColor = System.Drawing.SystemColors.WindowText
        Me.trdt.Location = New System.Drawing.Point(314, 19)
        Me.trdt.Name = "trdt"
        Me.trdt.ReadOnly = True
        Me.trdt.Size = New System.Drawing.Size(140, 21)
        Me.trdt.TabIndex = 75
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Blue
        Me.Label17.Location = New System.Drawing.Point(19, 18)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(70, 21)
        Me.Label17.TabIndex = 71
        Me.Label17.Text = "Reg. No"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button10
        '
        Me.Button10.BackColor = System.Drawing.Color.Lavender
        Me.Button10.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button10.ForeColor = System.Drawing.Color.Navy
        Me.Button10.Location = New System.Drawing.Point(286, 130)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(71, 23)
        Me.Button10.TabIndex = 29
        Me.Button10.Text = "Found"
        Me.Button10.UseVisualStyleBackColor = False
        '
        'trno
        '
        Me.trno.BackColor = System.Drawing.SystemColors.Window
        Me.trno.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.trno.ForeColor = System.Drawing.SystemColors.WindowText
        Me.trno.Location = New System.Drawing.Point(91, 18)
        Me.trno.Name = "trno"
        Me.trno.ReadOnly = True
        Me.trno.Size = New System.Drawing.Size(142, 21)
        Me.trno.TabIndex = 25
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.Color.Lavender
        Me.Button9.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button9.ForeColor = System.Drawing.Color.Navy
        Me.Button9.Location = New System.Drawing.Point(921, 177)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(74, 29)
        Me.Button9.TabIndex = 37
        Me.Button9.Text = "Refresh"
        Me.Button9.UseVisualStyleBackColor = False
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.tcname)
        Me.GroupBox7.Controls.Add(Me.Label5)
        Me.GroupBox7.Controls.Add(Me.Label3)
        Me.GroupBox7.Controls.Add(Me.cinstype)
        Me.GroupBox7.Controls.Add(Me.Label12)
        Me.GroupBox7.Controls.Add(Me.Button8)
        Me.GroupBox7.Controls.Add(Me.tremark)
        Me.GroupBox7.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox7.Location = New System.Drawing.Point(552, 212)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(442, 137)
        Me.GroupBox7.TabIndex = 78
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Insert new query"
        Me.GroupBox7.Visible = False
        '
        'tcname
        '
        Me.tcname.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcname.FormattingEnabled = True
        Me.tcname.ItemHeight = 14
        Me.tcname.Location = New System.Drawing.Point(249, 16)
        Me.tcname.Name = "tcname"
        Me.tcname.Size = New System.Drawing.Size(187, 22)
        Me.tcname.TabIndex = 15
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Blue
        Me.Label5.Location = New System.Drawing.Point(190, 18)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(69, 21)
        Me.Label5.TabIndex = 74
        Me.Label5.Text = "C Name"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Blue
        Me.Label3.Location = New System.Drawing.Point(44, 41)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(117, 21)
        Me.Label3.TabIndex = 70
        Me.Label3.Text = "Details of Enq."
        '
        'cinstype
        '
        Me.cinstype.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cinstype.FormattingEnabled = True
        Me.cinstype.ItemHeight = 14
        Me.cinstype.Items.AddRange(New Object() {"Email", "FTRE", "SMS", "Telephone", "Walk In", "WEB", "MSTSE"})
        Me.cinstype.Location = New System.Drawing.Point(53, 16)
        Me.cinstype.Name = "cinstype"
        Me.cinstype.Size = New System.Drawing.Size(129, 22)
        Me.cinstype.TabIndex = 14
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Blue
        Me.Label12.Location = New System.Drawing.Point(5, 16)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(54, 19)
        Me.Label12.TabIndex = 72
        Me.Label12.Text = "Mode"
        '
        'Button8
        '
        Me.Button8.BackColor = System.Drawing.Color.Lavender
        Me.Button8.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button8.ForeColor = System.Drawing.Color.Navy
        Me.Button8.Location = New System.Drawing.Point(185, 109)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(82, 24)
        Me.Button8.TabIndex = 17
        Me.Button8.Text = "Submit"
        Me.Button8.UseVisualStyleBackColor = False
        '
        'tremark
        '
        Me.tremark.Location = New System.Drawing.Point(6, 61)
        Me.tremark.Name = "tremark"
        Me.tremark.Size = New System.Drawing.Size(430, 42)
        Me.tremark.TabIndex = 16
        Me.tremark.Text = ""
        '
        'Button7
        '
        Me.Button7.BackColor = System.Drawing.Color.Lavender
        Me.Button7.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7.ForeColor = System.Drawing.Color.Navy
        Me.Button7.Location = New System.Drawing.Point(802, 176)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(112, 30)
        Me.Button7.TabIndex = 13
        Me.Button7.Text = "Insert Query"
        Me.Button7.UseVisualStyleBackColor = False
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Blue
        Me.Label14.Location = New System.Drawing.Point(437, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(117, 23)
        Me.Label14.TabIndex = 76
        Me.Label14.Text = "Action(s) Taken"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.cstat)
        Me.GroupBox6.Controls.Add(Me.Label15)
        Me.GroupBox6.Controls.Add(Me.Label13)
        Me.GroupBox6.Controls.Add(Me.Button5)
        Me.GroupBox6.Controls.Add(Me.tref)
        Me.GroupBox6.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.Location = New System.Drawing.Point(299, 213)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(238, 137)
        Me.GroupBox6.TabIndex = 73
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Update"
        Me.GroupBox6.Visible = False
        '
        'cstat
        '
        Me.cstat.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cstat.FormattingEnabled = True
        Me.cstat.ItemHeight = 15
        Me.cstat.Items.AddRange(New Object() {"Registered", "Enrolled", "Not Eligible", "Declined"})
        Me.cstat.Location = New System.Drawing.Point(76, 38)
        Me.cstat.Name = "cstat"
        Me.cstat.Size = New System.Drawing.Size(142, 23)
        Me.cstat.TabIndex = 22
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Blue
        Me.Label15.Location = New System.Drawing.Point(17, 38)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(56, 21)
        Me.Label15.TabIndex = 74
        Me.Label15.Text = "Status"
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Blue
        Me.Label13.Location = New System.Drawing.Point(15, 69)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(58, 21)
        Me.Label13.TabIndex = 71
        Me.Label13.Text = "Ref. No"
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.Lavender
        Me.Button5.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.ForeColor = System.Drawing.Color.Navy
        Me.Button5.Location = New System.Drawing.Point(89, 107)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(82, 24)
        Me.Button5.TabIndex = 24
        Me.Button5.Text = "Submit"
        Me.Button5.UseVisualStyleBackColor = False
        '
        'tref
        '
        Me.tref.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tref.Location = New System.Drawing.Point(76, 69)
        Me.tref.Name = "tref"
        Me.tref.Size = New System.Drawing.Size(142, 21)
        Me.tref.TabIndex = 23
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Button6)
        Me.GroupBox5.Controls.Add(Me.taction)
        Me.GroupBox5.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(9, 213)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(274, 137)
        Me.GroupBox5.TabIndex = 72
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Action"
        Me.GroupBox5.Visible = False
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.Lavender
        Me.Button6.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.ForeColor = System.Drawing.Color.Navy
        Me.Button6.Location = New System.Drawing.Point(184, 107)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(82, 24)
        Me.Button6.TabIndex = 20
        Me.Button6.Text = "Submit"
        Me.Button6.UseVisualStyleBackColor = False
        '
        'taction
        '
        Me.taction.Location = New System.Drawing.Point(5, 19)
        Me.taction.Name = "taction"
        Me.taction.Size = New System.Drawing.Size(261, 82)
        Me.taction.TabIndex = 19
        Me.taction.Text = ""
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.Lavender
        Me.Button3.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ForeColor = System.Drawing.Color.Navy
        Me.Button3.Location = New System.Drawing.Point(684, 175)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(112, 31)
        Me.Button3.TabIndex = 21
        Me.Button3.Text = "Update Status"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.Lavender
        Me.Button2.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.Navy
        Me.Button2.Location = New System.Drawing.Point(580, 175)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(98, 31)
        Me.Button2.TabIndex = 18
        Me.Button2.Text = "Take Action"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.Button20)
        Me.GroupBox2.Controls.Add(Me.tal2)
        Me.GroupBox2.Controls.Add(Me.tal1)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.tocn)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.tpin)
        Me.GroupBox2.Controls.Add(Me.tcity)
        Me.GroupBox2.Controls.Add(Me.mailchk)
        Me.GroupBox2.Controls.Add(Me.mobchk)
        Me.GroupBox2.Controls.Add(Me.ckover1)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.Tname)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.Temail)
        Me.GroupBox2.Controls.Add(Me.timport)
        Me.GroupBox2.Controls.Add(Me.Button1)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Tmobile)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(1016, 139)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        '
        'Button20
        '
        Me.Button20.BackColor = System.Drawing.Color.Lavender
        Me.Button20.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button20.ForeColor = System.Drawing.Color.Navy
        Me.Button20.Location = New System.Drawing.Point(913, 100)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(82, 24)
        Me.Button20.TabIndex = 12
        Me.Button20.Text = "Update"
        Me.Button20.UseVisualStyleBackColor = False
        '
        'tal2
        '
        Me.tal2.Enabled = False
        Me.tal2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tal2.Location = New System.Drawing.Point(537, 58)
        Me.tal2.Name = "tal2"
        Me.tal2.Size = New System.Drawing.Size(213, 21)
        Me.tal2.TabIndex = 8
        '
        'tal1
        '
        Me.tal1.Enabled = False
        Me.tal1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tal1.Location = New System.Drawing.Point(537, 36)
        Me.tal1.Name = "tal1"
        Me.tal1.Size = New System.Drawing.Size(213, 21)
        Me.tal1.TabIndex = 7
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Blue
        Me.Label11.Location = New System.Drawing.Point(400, 102)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(135, 21)
        Me.Label11.TabIndex = 75
        Me.Label11.Text = "Other Contact Nos"
        '
        'tocn
        '
        Me.tocn.Enabled = False
        Me.tocn.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tocn.Location = New System.Drawing.Point(537, 102)
        Me.tocn.Name = "tocn"
        Me.tocn.Size = New System.Drawing.Size(213, 21)
        Me.tocn.TabIndex = 11
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Blue
        Me.Label8.Location = New System.Drawing.Point(663, 79)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(30, 21)
        Me.Label8.TabIndex = 74
        Me.Label8.Text = "Pin"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Blue
        Me.Label7.Location = New System.Drawing.Point(487, 80)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(48, 21)
        Me.Label7.TabIndex = 73
        Me.Label7.Text = "City"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Blue
        Me.Label6.Location = New System.Drawing.Point(442, 57)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(93, 21)
        Me.Label6.TabIndex = 72
        Me.Label6.Text = "Address L2"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tpin
        '
        Me.tpin.Enabled = False
        Me.tpin.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tpin.Location = New System.Drawing.Point(695, 80)
        Me.tpin.Name = "tpin"
        Me.tpin.Size = New System.Drawing.Size(55, 21)
        Me.tpin.TabIndex = 10
        '
        'tcity
        '
        Me.tcity.Enabled = False
        Me.tcity.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcity.Location = New System.Drawing.Point(537, 80)
        Me.tcity.Name = "tcity"
        Me.tcity.Size = New System.Drawing.Size(122, 21)
        Me.tcity.TabIndex = 9
        '
        'mailchk
        '
        Me.mailchk.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mailchk.ForeColor = System.Drawing.Color.OrangeRed
        Me.mailchk.Location = New System.Drawing.Point(326, 38)
        Me.mailchk.Name = "mailchk"
        Me.mailchk.Size = New System.Drawing.Size(107, 19)
        Me.mailchk.TabIndex = 69
        Me.mailchk.Text = "Invalid email id"
        Me.mailchk.Visible = False
        '
        'mobchk
        '
        Me.mobchk.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mobchk.ForeColor = System.Drawing.Color.OrangeRed
        Me.mobchk.Location = New System.Drawing.Point(326, 19)
        Me.mobchk.Name = "mobchk"
        Me.mobchk.Size = New System.Drawing.Size(135, 19)
        Me.mobchk.TabIndex = 68
        Me.mobchk.Text = "Invalid Mobile Number"
        Me.mobchk.Visible = False
        '
        'ckover1
        '
        Me.ckover1.AutoSize = True
        Me.ckover1.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckover1.ForeColor = System.Drawing.Color.Blue
        Me.ckover1.Location = New System.Drawing.Point(132, 75)
        Me.ckover1.Name = "ckover1"
        Me.ckover1.Size = New System.Drawing.Size(90, 21)
        Me.ckover1.TabIndex = 3
        Me.ckover1.Text = "Overseas"
        Me.ckover1.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Blue
        Me.Label4.Location = New System.Drawing.Point(476, 14)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(59, 21)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "Name"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Blue
        Me.Label10.Location = New System.Drawing.Point(442, 37)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(93, 21)
        Me.Label10.TabIndex = 25
        Me.Label10.Text = "Address L1"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Tname
        '
        Me.Tname.Enabled = False
        Me.Tname.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tname.Location = New System.Drawing.Point(537, 14)
        Me.Tname.Name = "Tname"
        Me.Tname.Size = New System.Drawing.Size(213, 21)
        Me.Tname.TabIndex = 6
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(60, 37)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 21)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "email Id"
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Blue
        Me.Label9.Location = New System.Drawing.Point(42, 100)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(78, 21)
        Me.Label9.TabIndex = 23
        Me.Label9.Text = " Importer"
        '
        'Temail
        '
        Me.Temail.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Temail.Location = New System.Drawing.Point(126, 37)
        Me.Temail.Name = "Temail"
        Me.Temail.Size = New System.Drawing.Size(199, 21)
        Me.Temail.TabIndex = 2
        '
        'timport
        '
        Me.timport.Enabled = False
        Me.timport.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.timport.Location = New System.Drawing.Point(126, 101)
        Me.timport.Name = "timport"
        Me.timport.Size = New System.Drawing.Size(199, 21)
        Me.timport.TabIndex = 5
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Lavender
        Me.Button1.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.Navy
        Me.Button1.Location = New System.Drawing.Point(241, 72)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(82, 24)
        Me.Button1.TabIndex = 4
        Me.Button1.Text = "Proceed"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(10, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(114, 21)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Mobile Number"
        '
        'Tmobile
        '
        Me.Tmobile.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tmobile.Location = New System.Drawing.Point(126, 15)
        Me.Tmobile.Name = "Tmobile"
        Me.Tmobile.Size = New System.Drawing.Size(199, 21)
        Me.Tmobile.TabIndex = 1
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
        Me.Panel1.TabIndex = 1
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.GroupBox4)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 181)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1016, 565)
        Me.Panel4.TabIndex = 3
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.GroupBox2)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 42)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1016, 139)
        Me.Panel3.TabIndex = 2
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Button21)
        Me.Panel2.Controls.Add(Me.Label85)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1016, 42)
        Me.Panel2.TabIndex = 1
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
        Me.Button21.TabIndex = 83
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
        Me.Label85.Size = New System.Drawing.Size(1016, 42)
        Me.Label85.TabIndex = 82
        Me.Label85.Text = "E N Q U I R Y   D E T A I L S"
        Me.Label85.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'enquiry
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Lavender
        Me.ClientSize = New System.Drawing.Size(1016, 746)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "enquiry"
        Me.Text = "enquiry"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.GroupBox4.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        CType(Me.dgenquiry, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents dgenquiry As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents tepin As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents tedt As System.Windows.Forms.TextBox
    Friend WithEvents tecity As System.Windows.Forms.TextBox
    Friend WithEvents teno As System.Windows.Forms.TextBox
    Friend WithEvents tea2 As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents tename As System.Windows.Forms.TextBox
    Friend WithEvents tea1 As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents temailid As System.Windows.Forms.TextBox
    Friend WithEvents tefather As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents temobile As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents trpin As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents trdt As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents trno As System.Windows.Forms.TextBox
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cinstype As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents tremark As System.Windows.Forms.RichTextBox
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents cstat As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents tref As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents taction As System.Windows.Forms.RichTextBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents tal2 As System.Windows.Forms.TextBox
    Friend WithEvents tal1 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents tocn As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tpin As System.Windows.Forms.TextBox
    Friend WithEvents tcity As System.Windows.Forms.TextBox
    Friend WithEvents mailchk As System.Windows.Forms.Label
    Friend WithEvents mobchk As System.Windows.Forms.Label
    Friend WithEvents ckover1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Tname As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Temail As System.Windows.Forms.TextBox
    Friend WithEvents timport As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Tmobile As System.Windows.Forms.TextBox
End Class
