Partial Class Quick
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Quick))
        Me.PrintHallTicket = New System.Drawing.Printing.PrintDocument()
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.cmbPaper = New System.Windows.Forms.ComboBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.txtOther = New System.Windows.Forms.TextBox()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.hostel = New System.Windows.Forms.RadioButton()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.txtPenos = New System.Windows.Forms.TextBox()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.txtPregnos = New System.Windows.Forms.TextBox()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.cmbCategory = New System.Windows.Forms.ComboBox()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.Button21 = New System.Windows.Forms.Button()
        Me.txtschPh = New System.Windows.Forms.TextBox()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.cmbSchstate = New System.Windows.Forms.ComboBox()
        Me.cmbSchool = New System.Windows.Forms.ComboBox()
        Me.txtSchcity = New System.Windows.Forms.TextBox()
        Me.txtSchid = New System.Windows.Forms.TextBox()
        Me.txtSchpin = New System.Windows.Forms.TextBox()
        Me.txtSchadd1 = New System.Windows.Forms.TextBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.cmbMoccu = New System.Windows.Forms.ComboBox()
        Me.cmbFoccu = New System.Windows.Forms.ComboBox()
        Me.txtMoff1 = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtMorg = New System.Windows.Forms.TextBox()
        Me.txtMdesig = New System.Windows.Forms.TextBox()
        Me.txtMacca = New System.Windows.Forms.TextBox()
        Me.txtMoffphext = New System.Windows.Forms.TextBox()
        Me.txtMoffph = New System.Windows.Forms.TextBox()
        Me.txtMmobile = New System.Windows.Forms.TextBox()
        Me.txtMmail = New System.Windows.Forms.TextBox()
        Me.txtMname = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.txtFoff1 = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtForg = New System.Windows.Forms.TextBox()
        Me.txtFdesig = New System.Windows.Forms.TextBox()
        Me.txtFacca = New System.Windows.Forms.TextBox()
        Me.txtFoffphext = New System.Windows.Forms.TextBox()
        Me.txtFoffph = New System.Windows.Forms.TextBox()
        Me.txtFmobile = New System.Windows.Forms.TextBox()
        Me.txtFmail = New System.Windows.Forms.TextBox()
        Me.txtFname1 = New System.Windows.Forms.TextBox()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.cmbPstate = New System.Windows.Forms.ComboBox()
        Me.cmbLstate = New System.Windows.Forms.ComboBox()
        Me.cmbMstate = New System.Windows.Forms.ComboBox()
        Me.txtPpin = New System.Windows.Forms.TextBox()
        Me.txtPadd2 = New System.Windows.Forms.TextBox()
        Me.txtPcity = New System.Windows.Forms.TextBox()
        Me.txtPname = New System.Windows.Forms.TextBox()
        Me.txtPadd1 = New System.Windows.Forms.TextBox()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.txtLpin = New System.Windows.Forms.TextBox()
        Me.txtLadd2 = New System.Windows.Forms.TextBox()
        Me.txtLcity = New System.Windows.Forms.TextBox()
        Me.txtLname = New System.Windows.Forms.TextBox()
        Me.txtLadd1 = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.txtMpin = New System.Windows.Forms.TextBox()
        Me.txtMadd2 = New System.Windows.Forms.TextBox()
        Me.txtMcity = New System.Windows.Forms.TextBox()
        Me.txtFname = New System.Windows.Forms.TextBox()
        Me.txtMadd1 = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.board5 = New System.Windows.Forms.ComboBox()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.percent12 = New System.Windows.Forms.TextBox()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.percent11 = New System.Windows.Forms.TextBox()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.percent10 = New System.Windows.Forms.TextBox()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.percent9 = New System.Windows.Forms.TextBox()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.percent8 = New System.Windows.Forms.TextBox()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.percent7 = New System.Windows.Forms.TextBox()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.percent6 = New System.Windows.Forms.TextBox()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.percent5 = New System.Windows.Forms.TextBox()
        Me.board6 = New System.Windows.Forms.ComboBox()
        Me.Label100 = New System.Windows.Forms.Label()
        Me.board12 = New System.Windows.Forms.ComboBox()
        Me.Label99 = New System.Windows.Forms.Label()
        Me.board7 = New System.Windows.Forms.ComboBox()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.board11 = New System.Windows.Forms.ComboBox()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.board8 = New System.Windows.Forms.ComboBox()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.board10 = New System.Windows.Forms.ComboBox()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.board9 = New System.Windows.Forms.ComboBox()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Label103 = New System.Windows.Forms.Label()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.Label101 = New System.Windows.Forms.Label()
        Me.principalt = New System.Windows.Forms.TextBox()
        Me.Label102 = New System.Windows.Forms.Label()
        Me.Label105 = New System.Windows.Forms.Label()
        Me.Label104 = New System.Windows.Forms.Label()
        Me.biologyt = New System.Windows.Forms.TextBox()
        Me.physicst = New System.Windows.Forms.TextBox()
        Me.mathst = New System.Windows.Forms.TextBox()
        Me.chemistryt = New System.Windows.Forms.TextBox()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.caution = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.save = New System.Windows.Forms.Button()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.txtREGBY = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.txtRENO = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.CmbMode = New System.Windows.Forms.ComboBox()
        Me.txtTYPE = New System.Windows.Forms.TextBox()
        Me.txtTP = New System.Windows.Forms.TextBox()
        Me.txtRD = New System.Windows.Forms.TextBox()
        Me.txtDRAWN = New System.Windows.Forms.TextBox()
        Me.txtINSDT = New System.Windows.Forms.DateTimePicker()
        Me.txtINS = New System.Windows.Forms.TextBox()
        Me.txtACN = New System.Windows.Forms.TextBox()
        Me.txtAmt = New System.Windows.Forms.TextBox()
        Me.txtSTR = New System.Windows.Forms.TextBox()
        Me.txtCD = New System.Windows.Forms.TextBox()
        Me.txtFee = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.LblSID = New System.Windows.Forms.Label()
        Me.Button20 = New System.Windows.Forms.Button()
        Me.Button19 = New System.Windows.Forms.Button()
        Me.sidtext = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.enotext = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.regnotext = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Studentidbox = New System.Windows.Forms.GroupBox()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.cmbsid = New System.Windows.Forms.ComboBox()
        Me.help2 = New System.Windows.Forms.Label()
        Me.CmbMnth = New System.Windows.Forms.ComboBox()
        Me.cmbDt = New System.Windows.Forms.ComboBox()
        Me.CmbYr = New System.Windows.Forms.ComboBox()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.smailid = New System.Windows.Forms.TextBox()
        Me.sex = New System.Windows.Forms.CheckBox()
        Me.smobile = New System.Windows.Forms.TextBox()
        Me.sname = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.help1 = New System.Windows.Forms.Label()
        Me.RegCentre = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Applicationno = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.CmbTestDate = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.CmbStudyCentre = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.CmbTestCentre = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.CmbProgram2 = New System.Windows.Forms.ComboBox()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.cmbProgram3 = New System.Windows.Forms.ComboBox()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.CmbProgram = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Percentage = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CmbBoard = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CmbClass = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button18 = New System.Windows.Forms.Button()
        Me.Button22 = New System.Windows.Forms.Button()
        Me.PrintPreviewControl1 = New System.Windows.Forms.PrintPreviewControl()
        Me.PrintHallticketimage = New System.Drawing.Printing.PrintDocument()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label106 = New System.Windows.Forms.Label()
        Me.TabPage9.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Studentidbox.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabPage9
        '
        Me.TabPage9.Controls.Add(Me.GroupBox12)
        Me.TabPage9.Location = New System.Drawing.Point(4, 22)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Size = New System.Drawing.Size(1008, 285)
        Me.TabPage9.TabIndex = 12
        Me.TabPage9.Text = "Information source"
        Me.TabPage9.UseVisualStyleBackColor = True
        '
        'GroupBox12
        '
        Me.GroupBox12.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox12.Controls.Add(Me.Button15)
        Me.GroupBox12.Controls.Add(Me.GroupBox10)
        Me.GroupBox12.Controls.Add(Me.hostel)
        Me.GroupBox12.Controls.Add(Me.GroupBox9)
        Me.GroupBox12.Controls.Add(Me.GroupBox8)
        Me.GroupBox12.Controls.Add(Me.cmbCategory)
        Me.GroupBox12.Controls.Add(Me.Label64)
        Me.GroupBox12.Controls.Add(Me.Label63)
        Me.GroupBox12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox12.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(1008, 285)
        Me.GroupBox12.TabIndex = 1
        Me.GroupBox12.TabStop = False
        '
        'Button15
        '
        Me.Button15.BackColor = System.Drawing.Color.Lavender
        Me.Button15.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button15.ForeColor = System.Drawing.Color.Navy
        Me.Button15.Location = New System.Drawing.Point(896, 244)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(97, 30)
        Me.Button15.TabIndex = 93
        Me.Button15.Text = "Next"
        Me.Button15.UseVisualStyleBackColor = False
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.CheckBox4)
        Me.GroupBox10.Controls.Add(Me.cmbPaper)
        Me.GroupBox10.Controls.Add(Me.CheckBox3)
        Me.GroupBox10.Controls.Add(Me.CheckBox2)
        Me.GroupBox10.Controls.Add(Me.CheckBox1)
        Me.GroupBox10.Controls.Add(Me.txtOther)
        Me.GroupBox10.Controls.Add(Me.Label83)
        Me.GroupBox10.Location = New System.Drawing.Point(444, 152)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(549, 76)
        Me.GroupBox10.TabIndex = 14
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "How did you know about SOLRENOR"
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox4.ForeColor = System.Drawing.Color.Blue
        Me.CheckBox4.Location = New System.Drawing.Point(315, 15)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(91, 17)
        Me.CheckBox4.TabIndex = 16
        Me.CheckBox4.Text = "News Paper"
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'cmbPaper
        '
        Me.cmbPaper.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPaper.FormattingEnabled = True
        Me.cmbPaper.Location = New System.Drawing.Point(407, 15)
        Me.cmbPaper.Name = "cmbPaper"
        Me.cmbPaper.Size = New System.Drawing.Size(136, 23)
        Me.cmbPaper.TabIndex = 15
        Me.cmbPaper.Visible = False
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox3.ForeColor = System.Drawing.Color.Blue
        Me.CheckBox3.Location = New System.Drawing.Point(225, 15)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(83, 17)
        Me.CheckBox3.TabIndex = 15
        Me.CheckBox3.Text = "Brochures"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox2.ForeColor = System.Drawing.Color.Blue
        Me.CheckBox2.Location = New System.Drawing.Point(110, 15)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(109, 17)
        Me.CheckBox2.TabIndex = 14
        Me.CheckBox2.Text = "Poster/Banner"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.ForeColor = System.Drawing.Color.Blue
        Me.CheckBox1.Location = New System.Drawing.Point(20, 15)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(84, 17)
        Me.CheckBox1.TabIndex = 13
        Me.CheckBox1.Text = "SOLRENORian"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'txtOther
        '
        Me.txtOther.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOther.Location = New System.Drawing.Point(259, 43)
        Me.txtOther.Name = "txtOther"
        Me.txtOther.Size = New System.Drawing.Size(267, 21)
        Me.txtOther.TabIndex = 12
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label83.ForeColor = System.Drawing.Color.Blue
        Me.Label83.Location = New System.Drawing.Point(6, 46)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(247, 13)
        Me.Label83.TabIndex = 7
        Me.Label83.Text = "Details about Sources (If not listed Above)"
        '
        'hostel
        '
        Me.hostel.AutoSize = True
        Me.hostel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.hostel.ForeColor = System.Drawing.Color.Blue
        Me.hostel.Location = New System.Drawing.Point(828, 13)
        Me.hostel.Name = "hostel"
        Me.hostel.Size = New System.Drawing.Size(45, 17)
        Me.hostel.TabIndex = 10
        Me.hostel.Text = "Yes"
        Me.hostel.UseVisualStyleBackColor = True
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.txtPenos)
        Me.GroupBox9.Controls.Add(Me.RadioButton3)
        Me.GroupBox9.Controls.Add(Me.Label66)
        Me.GroupBox9.Location = New System.Drawing.Point(444, 93)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(549, 57)
        Me.GroupBox9.TabIndex = 13
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Previously Enrolled Details"
        '
        'txtPenos
        '
        Me.txtPenos.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPenos.Location = New System.Drawing.Point(200, 31)
        Me.txtPenos.Name = "txtPenos"
        Me.txtPenos.Size = New System.Drawing.Size(194, 21)
        Me.txtPenos.TabIndex = 12
        Me.txtPenos.Visible = False
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton3.ForeColor = System.Drawing.Color.Blue
        Me.RadioButton3.Location = New System.Drawing.Point(292, 10)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(45, 17)
        Me.RadioButton3.TabIndex = 11
        Me.RadioButton3.Text = "Yes"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.ForeColor = System.Drawing.Color.Blue
        Me.Label66.Location = New System.Drawing.Point(6, 34)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(183, 13)
        Me.Label66.TabIndex = 3
        Me.Label66.Text = "Previous Enrollment Number(s)"
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.txtPregnos)
        Me.GroupBox8.Controls.Add(Me.RadioButton1)
        Me.GroupBox8.Controls.Add(Me.Label70)
        Me.GroupBox8.Location = New System.Drawing.Point(444, 36)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(549, 57)
        Me.GroupBox8.TabIndex = 11
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Previously Registered Details"
        '
        'txtPregnos
        '
        Me.txtPregnos.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPregnos.Location = New System.Drawing.Point(200, 31)
        Me.txtPregnos.Name = "txtPregnos"
        Me.txtPregnos.Size = New System.Drawing.Size(194, 21)
        Me.txtPregnos.TabIndex = 12
        Me.txtPregnos.Visible = False
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton1.ForeColor = System.Drawing.Color.Blue
        Me.RadioButton1.Location = New System.Drawing.Point(292, 10)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(45, 17)
        Me.RadioButton1.TabIndex = 10
        Me.RadioButton1.Text = "Yes"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.ForeColor = System.Drawing.Color.Blue
        Me.Label70.Location = New System.Drawing.Point(6, 34)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(192, 13)
        Me.Label70.TabIndex = 3
        Me.Label70.Text = "Previous Registration Number(s)"
        '
        'cmbCategory
        '
        Me.cmbCategory.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCategory.FormattingEnabled = True
        Me.cmbCategory.Location = New System.Drawing.Point(515, 9)
        Me.cmbCategory.Name = "cmbCategory"
        Me.cmbCategory.Size = New System.Drawing.Size(167, 23)
        Me.cmbCategory.TabIndex = 8
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.ForeColor = System.Drawing.Color.Blue
        Me.Label64.Location = New System.Drawing.Point(779, 14)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(43, 13)
        Me.Label64.TabIndex = 1
        Me.Label64.Text = "Hostel"
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.ForeColor = System.Drawing.Color.Blue
        Me.Label63.Location = New System.Drawing.Point(454, 13)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(59, 13)
        Me.Label63.TabIndex = 0
        Me.Label63.Text = "Category"
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.GroupBox11)
        Me.TabPage8.Location = New System.Drawing.Point(4, 22)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Size = New System.Drawing.Size(1008, 285)
        Me.TabPage8.TabIndex = 11
        Me.TabPage8.Text = "Details of School"
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'GroupBox11
        '
        Me.GroupBox11.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox11.Controls.Add(Me.Button14)
        Me.GroupBox11.Controls.Add(Me.Button21)
        Me.GroupBox11.Controls.Add(Me.txtschPh)
        Me.GroupBox11.Controls.Add(Me.Label72)
        Me.GroupBox11.Controls.Add(Me.cmbSchstate)
        Me.GroupBox11.Controls.Add(Me.cmbSchool)
        Me.GroupBox11.Controls.Add(Me.txtSchcity)
        Me.GroupBox11.Controls.Add(Me.txtSchid)
        Me.GroupBox11.Controls.Add(Me.txtSchpin)
        Me.GroupBox11.Controls.Add(Me.txtSchadd1)
        Me.GroupBox11.Controls.Add(Me.Label60)
        Me.GroupBox11.Controls.Add(Me.Label56)
        Me.GroupBox11.Controls.Add(Me.Label55)
        Me.GroupBox11.Controls.Add(Me.Label54)
        Me.GroupBox11.Controls.Add(Me.Label53)
        Me.GroupBox11.Controls.Add(Me.Label52)
        Me.GroupBox11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox11.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(1008, 285)
        Me.GroupBox11.TabIndex = 1
        Me.GroupBox11.TabStop = False
        '
        'Button14
        '
        Me.Button14.BackColor = System.Drawing.Color.Lavender
        Me.Button14.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button14.ForeColor = System.Drawing.Color.Navy
        Me.Button14.Location = New System.Drawing.Point(864, 229)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(97, 30)
        Me.Button14.TabIndex = 93
        Me.Button14.Text = "Next"
        Me.Button14.UseVisualStyleBackColor = False
        '
        'Button21
        '
        Me.Button21.BackColor = System.Drawing.Color.Lavender
        Me.Button21.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button21.ForeColor = System.Drawing.Color.Navy
        Me.Button21.Location = New System.Drawing.Point(717, 229)
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(141, 30)
        Me.Button21.TabIndex = 94
        Me.Button21.Text = "Proceed to Print"
        Me.Button21.UseVisualStyleBackColor = False
        '
        'txtschPh
        '
        Me.txtschPh.Location = New System.Drawing.Point(851, 52)
        Me.txtschPh.Name = "txtschPh"
        Me.txtschPh.Size = New System.Drawing.Size(130, 20)
        Me.txtschPh.TabIndex = 13
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label72.ForeColor = System.Drawing.Color.Blue
        Me.Label72.Location = New System.Drawing.Point(714, 55)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(135, 13)
        Me.Label72.TabIndex = 12
        Me.Label72.Text = "Enter School Phone No."
        '
        'cmbSchstate
        '
        Me.cmbSchstate.FormattingEnabled = True
        Me.cmbSchstate.Location = New System.Drawing.Point(581, 145)
        Me.cmbSchstate.Name = "cmbSchstate"
        Me.cmbSchstate.Size = New System.Drawing.Size(400, 21)
        Me.cmbSchstate.TabIndex = 10
        '
        'cmbSchool
        '
        Me.cmbSchool.FormattingEnabled = True
        Me.cmbSchool.Location = New System.Drawing.Point(582, 75)
        Me.cmbSchool.Name = "cmbSchool"
        Me.cmbSchool.Size = New System.Drawing.Size(400, 21)
        Me.cmbSchool.TabIndex = 7
        '
        'txtSchcity
        '
        Me.txtSchcity.Location = New System.Drawing.Point(581, 122)
        Me.txtSchcity.Name = "txtSchcity"
        Me.txtSchcity.Size = New System.Drawing.Size(130, 20)
        Me.txtSchcity.TabIndex = 9
        '
        'txtSchid
        '
        Me.txtSchid.Enabled = False
        Me.txtSchid.Location = New System.Drawing.Point(581, 169)
        Me.txtSchid.Name = "txtSchid"
        Me.txtSchid.Size = New System.Drawing.Size(130, 20)
        Me.txtSchid.TabIndex = 11
        '
        'txtSchpin
        '
        Me.txtSchpin.Location = New System.Drawing.Point(581, 52)
        Me.txtSchpin.Name = "txtSchpin"
        Me.txtSchpin.Size = New System.Drawing.Size(130, 20)
        Me.txtSchpin.TabIndex = 6
        '
        'txtSchadd1
        '
        Me.txtSchadd1.Location = New System.Drawing.Point(581, 99)
        Me.txtSchadd1.Name = "txtSchadd1"
        Me.txtSchadd1.Size = New System.Drawing.Size(401, 20)
        Me.txtSchadd1.TabIndex = 8
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.ForeColor = System.Drawing.Color.Blue
        Me.Label60.Location = New System.Drawing.Point(520, 172)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(59, 13)
        Me.Label60.TabIndex = 5
        Me.Label60.Text = "School Id"
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.ForeColor = System.Drawing.Color.Blue
        Me.Label56.Location = New System.Drawing.Point(501, 148)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(78, 13)
        Me.Label56.TabIndex = 4
        Me.Label56.Text = "School State"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.ForeColor = System.Drawing.Color.Blue
        Me.Label55.Location = New System.Drawing.Point(510, 126)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(69, 13)
        Me.Label55.TabIndex = 3
        Me.Label55.Text = "School City"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.ForeColor = System.Drawing.Color.Blue
        Me.Label54.Location = New System.Drawing.Point(486, 102)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(93, 13)
        Me.Label54.TabIndex = 2
        Me.Label54.Text = "School Address"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.ForeColor = System.Drawing.Color.Blue
        Me.Label53.Location = New System.Drawing.Point(424, 79)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(156, 13)
        Me.Label53.TabIndex = 1
        Me.Label53.Text = "Select /Enter School Name"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.ForeColor = System.Drawing.Color.Blue
        Me.Label52.Location = New System.Drawing.Point(435, 55)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(144, 13)
        Me.Label52.TabIndex = 0
        Me.Label52.Text = "Enter PIN Code of School"
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.GroupBox7)
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(1008, 285)
        Me.TabPage7.TabIndex = 9
        Me.TabPage7.Text = "Details of Parent"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox7.Controls.Add(Me.Button13)
        Me.GroupBox7.Controls.Add(Me.cmbMoccu)
        Me.GroupBox7.Controls.Add(Me.cmbFoccu)
        Me.GroupBox7.Controls.Add(Me.txtMoff1)
        Me.GroupBox7.Controls.Add(Me.Label14)
        Me.GroupBox7.Controls.Add(Me.txtMorg)
        Me.GroupBox7.Controls.Add(Me.txtMdesig)
        Me.GroupBox7.Controls.Add(Me.txtMacca)
        Me.GroupBox7.Controls.Add(Me.txtMoffphext)
        Me.GroupBox7.Controls.Add(Me.txtMoffph)
        Me.GroupBox7.Controls.Add(Me.txtMmobile)
        Me.GroupBox7.Controls.Add(Me.txtMmail)
        Me.GroupBox7.Controls.Add(Me.txtMname)
        Me.GroupBox7.Controls.Add(Me.Label41)
        Me.GroupBox7.Controls.Add(Me.Label43)
        Me.GroupBox7.Controls.Add(Me.Label44)
        Me.GroupBox7.Controls.Add(Me.Label46)
        Me.GroupBox7.Controls.Add(Me.Label47)
        Me.GroupBox7.Controls.Add(Me.Label48)
        Me.GroupBox7.Controls.Add(Me.Label49)
        Me.GroupBox7.Controls.Add(Me.Label50)
        Me.GroupBox7.Controls.Add(Me.Label51)
        Me.GroupBox7.Controls.Add(Me.txtFoff1)
        Me.GroupBox7.Controls.Add(Me.Label13)
        Me.GroupBox7.Controls.Add(Me.txtForg)
        Me.GroupBox7.Controls.Add(Me.txtFdesig)
        Me.GroupBox7.Controls.Add(Me.txtFacca)
        Me.GroupBox7.Controls.Add(Me.txtFoffphext)
        Me.GroupBox7.Controls.Add(Me.txtFoffph)
        Me.GroupBox7.Controls.Add(Me.txtFmobile)
        Me.GroupBox7.Controls.Add(Me.txtFmail)
        Me.GroupBox7.Controls.Add(Me.txtFname1)
        Me.GroupBox7.Controls.Add(Me.Label74)
        Me.GroupBox7.Controls.Add(Me.Label75)
        Me.GroupBox7.Controls.Add(Me.Label76)
        Me.GroupBox7.Controls.Add(Me.Label77)
        Me.GroupBox7.Controls.Add(Me.Label78)
        Me.GroupBox7.Controls.Add(Me.Label79)
        Me.GroupBox7.Controls.Add(Me.Label80)
        Me.GroupBox7.Controls.Add(Me.Label81)
        Me.GroupBox7.Controls.Add(Me.Label82)
        Me.GroupBox7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox7.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(1008, 285)
        Me.GroupBox7.TabIndex = 4
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = resources.GetString("GroupBox7.Text")
        '
        'Button13
        '
        Me.Button13.Location = New System.Drawing.Point(894, 243)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(97, 30)
        Me.Button13.TabIndex = 21
        Me.Button13.Text = "Next"
        Me.Button13.UseVisualStyleBackColor = True
        '
        'cmbMoccu
        '
        Me.cmbMoccu.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbMoccu.FormattingEnabled = True
        Me.cmbMoccu.Location = New System.Drawing.Point(789, 60)
        Me.cmbMoccu.Name = "cmbMoccu"
        Me.cmbMoccu.Size = New System.Drawing.Size(202, 22)
        Me.cmbMoccu.TabIndex = 13
        '
        'cmbFoccu
        '
        Me.cmbFoccu.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFoccu.FormattingEnabled = True
        Me.cmbFoccu.Location = New System.Drawing.Point(489, 60)
        Me.cmbFoccu.Name = "cmbFoccu"
        Me.cmbFoccu.Size = New System.Drawing.Size(202, 22)
        Me.cmbFoccu.TabIndex = 3
        '
        'txtMoff1
        '
        Me.txtMoff1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMoff1.Location = New System.Drawing.Point(789, 127)
        Me.txtMoff1.Name = "txtMoff1"
        Me.txtMoff1.Size = New System.Drawing.Size(202, 20)
        Me.txtMoff1.TabIndex = 16
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Blue
        Me.Label14.Location = New System.Drawing.Point(712, 130)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(75, 13)
        Me.Label14.TabIndex = 88
        Me.Label14.Text = "Off. Address"
        '
        'txtMorg
        '
        Me.txtMorg.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMorg.Location = New System.Drawing.Point(789, 105)
        Me.txtMorg.Name = "txtMorg"
        Me.txtMorg.Size = New System.Drawing.Size(202, 20)
        Me.txtMorg.TabIndex = 15
        '
        'txtMdesig
        '
        Me.txtMdesig.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMdesig.Location = New System.Drawing.Point(789, 83)
        Me.txtMdesig.Name = "txtMdesig"
        Me.txtMdesig.Size = New System.Drawing.Size(202, 20)
        Me.txtMdesig.TabIndex = 14
        '
        'txtMacca
        '
        Me.txtMacca.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMacca.Location = New System.Drawing.Point(789, 38)
        Me.txtMacca.Name = "txtMacca"
        Me.txtMacca.Size = New System.Drawing.Size(202, 20)
        Me.txtMacca.TabIndex = 12
        '
        'txtMoffphext
        '
        Me.txtMoffphext.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMoffphext.Location = New System.Drawing.Point(951, 193)
        Me.txtMoffphext.Name = "txtMoffphext"
        Me.txtMoffphext.Size = New System.Drawing.Size(40, 20)
        Me.txtMoffphext.TabIndex = 20
        '
        'txtMoffph
        '
        Me.txtMoffph.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMoffph.Location = New System.Drawing.Point(789, 193)
        Me.txtMoffph.Name = "txtMoffph"
        Me.txtMoffph.Size = New System.Drawing.Size(119, 20)
        Me.txtMoffph.TabIndex = 19
        '
        'txtMmobile
        '
        Me.txtMmobile.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMmobile.Location = New System.Drawing.Point(789, 171)
        Me.txtMmobile.Name = "txtMmobile"
        Me.txtMmobile.Size = New System.Drawing.Size(202, 20)
        Me.txtMmobile.TabIndex = 18
        '
        'txtMmail
        '
        Me.txtMmail.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMmail.Location = New System.Drawing.Point(789, 149)
        Me.txtMmail.Name = "txtMmail"
        Me.txtMmail.Size = New System.Drawing.Size(202, 20)
        Me.txtMmail.TabIndex = 17
        '
        'txtMname
        '
        Me.txtMname.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMname.Location = New System.Drawing.Point(789, 16)
        Me.txtMname.Name = "txtMname"
        Me.txtMname.Size = New System.Drawing.Size(202, 20)
        Me.txtMname.TabIndex = 11
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.ForeColor = System.Drawing.Color.Blue
        Me.Label41.Location = New System.Drawing.Point(708, 108)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(79, 13)
        Me.Label41.TabIndex = 78
        Me.Label41.Text = "Organization"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.ForeColor = System.Drawing.Color.Blue
        Me.Label43.Location = New System.Drawing.Point(713, 86)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(74, 13)
        Me.Label43.TabIndex = 77
        Me.Label43.Text = "Designation"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.ForeColor = System.Drawing.Color.Blue
        Me.Label44.Location = New System.Drawing.Point(914, 196)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(35, 13)
        Me.Label44.TabIndex = 72
        Me.Label44.Text = "Extn."
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.ForeColor = System.Drawing.Color.Blue
        Me.Label46.Location = New System.Drawing.Point(718, 196)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(69, 13)
        Me.Label46.TabIndex = 71
        Me.Label46.Text = "Phone- Offi"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.ForeColor = System.Drawing.Color.Blue
        Me.Label47.Location = New System.Drawing.Point(725, 41)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(62, 13)
        Me.Label47.TabIndex = 76
        Me.Label47.Text = "Academic"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.ForeColor = System.Drawing.Color.Blue
        Me.Label48.Location = New System.Drawing.Point(723, 174)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(64, 13)
        Me.Label48.TabIndex = 70
        Me.Label48.Text = "Ph/Mobile"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.ForeColor = System.Drawing.Color.Blue
        Me.Label49.Location = New System.Drawing.Point(717, 64)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(70, 13)
        Me.Label49.TabIndex = 75
        Me.Label49.Text = "Occupation"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.ForeColor = System.Drawing.Color.Blue
        Me.Label50.Location = New System.Drawing.Point(704, 19)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(83, 13)
        Me.Label50.TabIndex = 74
        Me.Label50.Text = "Mother Name"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.ForeColor = System.Drawing.Color.Blue
        Me.Label51.Location = New System.Drawing.Point(735, 152)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(52, 13)
        Me.Label51.TabIndex = 73
        Me.Label51.Text = "EMail ID"
        '
        'txtFoff1
        '
        Me.txtFoff1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFoff1.Location = New System.Drawing.Point(489, 127)
        Me.txtFoff1.Name = "txtFoff1"
        Me.txtFoff1.Size = New System.Drawing.Size(202, 20)
        Me.txtFoff1.TabIndex = 6
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Blue
        Me.Label13.Location = New System.Drawing.Point(412, 130)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(75, 13)
        Me.Label13.TabIndex = 67
        Me.Label13.Text = "Off. Address"
        '
        'txtForg
        '
        Me.txtForg.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtForg.Location = New System.Drawing.Point(489, 105)
        Me.txtForg.Name = "txtForg"
        Me.txtForg.Size = New System.Drawing.Size(202, 20)
        Me.txtForg.TabIndex = 5
        '
        'txtFdesig
        '
        Me.txtFdesig.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFdesig.Location = New System.Drawing.Point(489, 83)
        Me.txtFdesig.Name = "txtFdesig"
        Me.txtFdesig.Size = New System.Drawing.Size(202, 20)
        Me.txtFdesig.TabIndex = 4
        '
        'txtFacca
        '
        Me.txtFacca.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFacca.Location = New System.Drawing.Point(489, 38)
        Me.txtFacca.Name = "txtFacca"
        Me.txtFacca.Size = New System.Drawing.Size(202, 20)
        Me.txtFacca.TabIndex = 2
        '
        'txtFoffphext
        '
        Me.txtFoffphext.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFoffphext.Location = New System.Drawing.Point(651, 193)
        Me.txtFoffphext.Name = "txtFoffphext"
        Me.txtFoffphext.Size = New System.Drawing.Size(40, 20)
        Me.txtFoffphext.TabIndex = 10
        '
        'txtFoffph
        '
        Me.txtFoffph.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFoffph.Location = New System.Drawing.Point(489, 193)
        Me.txtFoffph.Name = "txtFoffph"
        Me.txtFoffph.Size = New System.Drawing.Size(119, 20)
        Me.txtFoffph.TabIndex = 9
        '
        'txtFmobile
        '
        Me.txtFmobile.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFmobile.Location = New System.Drawing.Point(489, 171)
        Me.txtFmobile.Name = "txtFmobile"
        Me.txtFmobile.Size = New System.Drawing.Size(202, 20)
        Me.txtFmobile.TabIndex = 8
        '
        'txtFmail
        '
        Me.txtFmail.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFmail.Location = New System.Drawing.Point(489, 149)
        Me.txtFmail.Name = "txtFmail"
        Me.txtFmail.Size = New System.Drawing.Size(202, 20)
        Me.txtFmail.TabIndex = 7
        '
        'txtFname1
        '
        Me.txtFname1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFname1.Location = New System.Drawing.Point(489, 16)
        Me.txtFname1.Name = "txtFname1"
        Me.txtFname1.Size = New System.Drawing.Size(202, 20)
        Me.txtFname1.TabIndex = 1
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label74.ForeColor = System.Drawing.Color.Blue
        Me.Label74.Location = New System.Drawing.Point(408, 108)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(79, 13)
        Me.Label74.TabIndex = 38
        Me.Label74.Text = "Organization"
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label75.ForeColor = System.Drawing.Color.Blue
        Me.Label75.Location = New System.Drawing.Point(413, 86)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(74, 13)
        Me.Label75.TabIndex = 37
        Me.Label75.Text = "Designation"
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label76.ForeColor = System.Drawing.Color.Blue
        Me.Label76.Location = New System.Drawing.Point(614, 196)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(35, 13)
        Me.Label76.TabIndex = 32
        Me.Label76.Text = "Extn."
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label77.ForeColor = System.Drawing.Color.Blue
        Me.Label77.Location = New System.Drawing.Point(418, 197)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(69, 13)
        Me.Label77.TabIndex = 31
        Me.Label77.Text = "Phone- Offi"
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label78.ForeColor = System.Drawing.Color.Blue
        Me.Label78.Location = New System.Drawing.Point(425, 41)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(62, 13)
        Me.Label78.TabIndex = 36
        Me.Label78.Text = "Academic"
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label79.ForeColor = System.Drawing.Color.Blue
        Me.Label79.Location = New System.Drawing.Point(423, 174)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(64, 13)
        Me.Label79.TabIndex = 30
        Me.Label79.Text = "Ph/Mobile"
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label80.ForeColor = System.Drawing.Color.Blue
        Me.Label80.Location = New System.Drawing.Point(417, 63)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(70, 13)
        Me.Label80.TabIndex = 35
        Me.Label80.Text = "Occupation"
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label81.ForeColor = System.Drawing.Color.Blue
        Me.Label81.Location = New System.Drawing.Point(408, 19)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(79, 13)
        Me.Label81.TabIndex = 34
        Me.Label81.Text = "Father Name"
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label82.ForeColor = System.Drawing.Color.Blue
        Me.Label82.Location = New System.Drawing.Point(435, 152)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(52, 13)
        Me.Label82.TabIndex = 33
        Me.Label82.Text = "EMail ID"
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.GroupBox4)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(1008, 285)
        Me.TabPage6.TabIndex = 6
        Me.TabPage6.Text = "Communication"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox4.Controls.Add(Me.Button12)
        Me.GroupBox4.Controls.Add(Me.cmbPstate)
        Me.GroupBox4.Controls.Add(Me.cmbLstate)
        Me.GroupBox4.Controls.Add(Me.cmbMstate)
        Me.GroupBox4.Controls.Add(Me.txtPpin)
        Me.GroupBox4.Controls.Add(Me.txtPadd2)
        Me.GroupBox4.Controls.Add(Me.txtPcity)
        Me.GroupBox4.Controls.Add(Me.txtPname)
        Me.GroupBox4.Controls.Add(Me.txtPadd1)
        Me.GroupBox4.Controls.Add(Me.Label61)
        Me.GroupBox4.Controls.Add(Me.Label62)
        Me.GroupBox4.Controls.Add(Me.Label65)
        Me.GroupBox4.Controls.Add(Me.Label67)
        Me.GroupBox4.Controls.Add(Me.Label68)
        Me.GroupBox4.Controls.Add(Me.Label69)
        Me.GroupBox4.Controls.Add(Me.txtLpin)
        Me.GroupBox4.Controls.Add(Me.txtLadd2)
        Me.GroupBox4.Controls.Add(Me.txtLcity)
        Me.GroupBox4.Controls.Add(Me.txtLname)
        Me.GroupBox4.Controls.Add(Me.txtLadd1)
        Me.GroupBox4.Controls.Add(Me.Label12)
        Me.GroupBox4.Controls.Add(Me.Label35)
        Me.GroupBox4.Controls.Add(Me.Label45)
        Me.GroupBox4.Controls.Add(Me.Label57)
        Me.GroupBox4.Controls.Add(Me.Label58)
        Me.GroupBox4.Controls.Add(Me.Label59)
        Me.GroupBox4.Controls.Add(Me.txtMpin)
        Me.GroupBox4.Controls.Add(Me.txtMadd2)
        Me.GroupBox4.Controls.Add(Me.txtMcity)
        Me.GroupBox4.Controls.Add(Me.txtFname)
        Me.GroupBox4.Controls.Add(Me.txtMadd1)
        Me.GroupBox4.Controls.Add(Me.Label36)
        Me.GroupBox4.Controls.Add(Me.Label37)
        Me.GroupBox4.Controls.Add(Me.Label11)
        Me.GroupBox4.Controls.Add(Me.Label34)
        Me.GroupBox4.Controls.Add(Me.Label39)
        Me.GroupBox4.Controls.Add(Me.Label40)
        Me.GroupBox4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox4.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(1008, 285)
        Me.GroupBox4.TabIndex = 3
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = resources.GetString("GroupBox4.Text")
        '
        'Button12
        '
        Me.Button12.BackColor = System.Drawing.Color.Lavender
        Me.Button12.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button12.ForeColor = System.Drawing.Color.Navy
        Me.Button12.Location = New System.Drawing.Point(872, 193)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(97, 31)
        Me.Button12.TabIndex = 122
        Me.Button12.Text = "Next"
        Me.Button12.UseVisualStyleBackColor = False
        '
        'cmbPstate
        '
        Me.cmbPstate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPstate.FormattingEnabled = True
        Me.cmbPstate.Location = New System.Drawing.Point(789, 123)
        Me.cmbPstate.Name = "cmbPstate"
        Me.cmbPstate.Size = New System.Drawing.Size(200, 23)
        Me.cmbPstate.TabIndex = 120
        '
        'cmbLstate
        '
        Me.cmbLstate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbLstate.FormattingEnabled = True
        Me.cmbLstate.Location = New System.Drawing.Point(477, 123)
        Me.cmbLstate.Name = "cmbLstate"
        Me.cmbLstate.Size = New System.Drawing.Size(200, 23)
        Me.cmbLstate.TabIndex = 100
        '
        'cmbMstate
        '
        Me.cmbMstate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbMstate.FormattingEnabled = True
        Me.cmbMstate.Location = New System.Drawing.Point(205, 123)
        Me.cmbMstate.Name = "cmbMstate"
        Me.cmbMstate.Size = New System.Drawing.Size(200, 23)
        Me.cmbMstate.TabIndex = 43
        '
        'txtPpin
        '
        Me.txtPpin.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPpin.Location = New System.Drawing.Point(911, 150)
        Me.txtPpin.Name = "txtPpin"
        Me.txtPpin.Size = New System.Drawing.Size(78, 21)
        Me.txtPpin.TabIndex = 121
        '
        'txtPadd2
        '
        Me.txtPadd2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPadd2.Location = New System.Drawing.Point(789, 69)
        Me.txtPadd2.Name = "txtPadd2"
        Me.txtPadd2.Size = New System.Drawing.Size(200, 21)
        Me.txtPadd2.TabIndex = 118
        '
        'txtPcity
        '
        Me.txtPcity.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPcity.Location = New System.Drawing.Point(789, 96)
        Me.txtPcity.Name = "txtPcity"
        Me.txtPcity.Size = New System.Drawing.Size(200, 21)
        Me.txtPcity.TabIndex = 119
        '
        'txtPname
        '
        Me.txtPname.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPname.Location = New System.Drawing.Point(789, 17)
        Me.txtPname.Name = "txtPname"
        Me.txtPname.Size = New System.Drawing.Size(200, 21)
        Me.txtPname.TabIndex = 116
        '
        'txtPadd1
        '
        Me.txtPadd1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPadd1.Location = New System.Drawing.Point(789, 43)
        Me.txtPadd1.Name = "txtPadd1"
        Me.txtPadd1.Size = New System.Drawing.Size(200, 21)
        Me.txtPadd1.TabIndex = 117
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.ForeColor = System.Drawing.Color.Blue
        Me.Label61.Location = New System.Drawing.Point(852, 153)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(57, 13)
        Me.Label61.TabIndex = 115
        Me.Label61.Text = "PIN Code"
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.ForeColor = System.Drawing.Color.Blue
        Me.Label62.Location = New System.Drawing.Point(749, 128)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(38, 13)
        Me.Label62.TabIndex = 114
        Me.Label62.Text = "State"
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.ForeColor = System.Drawing.Color.Blue
        Me.Label65.Location = New System.Drawing.Point(727, 73)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(60, 13)
        Me.Label65.TabIndex = 113
        Me.Label65.Text = "Address2"
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label67.ForeColor = System.Drawing.Color.Blue
        Me.Label67.Location = New System.Drawing.Point(683, 20)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(104, 13)
        Me.Label67.TabIndex = 110
        Me.Label67.Text = "Father/Guardian "
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.ForeColor = System.Drawing.Color.Blue
        Me.Label68.Location = New System.Drawing.Point(758, 100)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(29, 13)
        Me.Label68.TabIndex = 112
        Me.Label68.Text = "City"
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.ForeColor = System.Drawing.Color.Blue
        Me.Label69.Location = New System.Drawing.Point(727, 47)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(60, 13)
        Me.Label69.TabIndex = 111
        Me.Label69.Text = "Address1"
        '
        'txtLpin
        '
        Me.txtLpin.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLpin.Location = New System.Drawing.Point(599, 150)
        Me.txtLpin.Name = "txtLpin"
        Me.txtLpin.Size = New System.Drawing.Size(78, 21)
        Me.txtLpin.TabIndex = 101
        '
        'txtLadd2
        '
        Me.txtLadd2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLadd2.Location = New System.Drawing.Point(477, 69)
        Me.txtLadd2.Name = "txtLadd2"
        Me.txtLadd2.Size = New System.Drawing.Size(200, 21)
        Me.txtLadd2.TabIndex = 98
        '
        'txtLcity
        '
        Me.txtLcity.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLcity.Location = New System.Drawing.Point(477, 96)
        Me.txtLcity.Name = "txtLcity"
        Me.txtLcity.Size = New System.Drawing.Size(200, 21)
        Me.txtLcity.TabIndex = 99
        '
        'txtLname
        '
        Me.txtLname.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLname.Location = New System.Drawing.Point(477, 17)
        Me.txtLname.Name = "txtLname"
        Me.txtLname.Size = New System.Drawing.Size(200, 21)
        Me.txtLname.TabIndex = 96
        '
        'txtLadd1
        '
        Me.txtLadd1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLadd1.Location = New System.Drawing.Point(477, 43)
        Me.txtLadd1.Name = "txtLadd1"
        Me.txtLadd1.Size = New System.Drawing.Size(200, 21)
        Me.txtLadd1.TabIndex = 97
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Blue
        Me.Label12.Location = New System.Drawing.Point(540, 154)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(57, 13)
        Me.Label12.TabIndex = 95
        Me.Label12.Text = "PIN Code"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.Blue
        Me.Label35.Location = New System.Drawing.Point(437, 128)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(38, 13)
        Me.Label35.TabIndex = 94
        Me.Label35.Text = "State"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.ForeColor = System.Drawing.Color.Blue
        Me.Label45.Location = New System.Drawing.Point(415, 73)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(60, 13)
        Me.Label45.TabIndex = 93
        Me.Label45.Text = "Address2"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.ForeColor = System.Drawing.Color.Blue
        Me.Label57.Location = New System.Drawing.Point(414, 20)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(61, 13)
        Me.Label57.TabIndex = 90
        Me.Label57.Text = "Guardian "
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.ForeColor = System.Drawing.Color.Blue
        Me.Label58.Location = New System.Drawing.Point(446, 100)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(29, 13)
        Me.Label58.TabIndex = 92
        Me.Label58.Text = "City"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.ForeColor = System.Drawing.Color.Blue
        Me.Label59.Location = New System.Drawing.Point(415, 47)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(60, 13)
        Me.Label59.TabIndex = 91
        Me.Label59.Text = "Address1"
        '
        'txtMpin
        '
        Me.txtMpin.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMpin.Location = New System.Drawing.Point(327, 150)
        Me.txtMpin.Name = "txtMpin"
        Me.txtMpin.Size = New System.Drawing.Size(78, 21)
        Me.txtMpin.TabIndex = 44
        '
        'txtMadd2
        '
        Me.txtMadd2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMadd2.Location = New System.Drawing.Point(205, 69)
        Me.txtMadd2.Name = "txtMadd2"
        Me.txtMadd2.Size = New System.Drawing.Size(200, 21)
        Me.txtMadd2.TabIndex = 41
        '
        'txtMcity
        '
        Me.txtMcity.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMcity.Location = New System.Drawing.Point(205, 96)
        Me.txtMcity.Name = "txtMcity"
        Me.txtMcity.Size = New System.Drawing.Size(200, 21)
        Me.txtMcity.TabIndex = 42
        '
        'txtFname
        '
        Me.txtFname.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFname.Location = New System.Drawing.Point(205, 17)
        Me.txtFname.Name = "txtFname"
        Me.txtFname.Size = New System.Drawing.Size(200, 21)
        Me.txtFname.TabIndex = 39
        '
        'txtMadd1
        '
        Me.txtMadd1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMadd1.Location = New System.Drawing.Point(205, 43)
        Me.txtMadd1.Name = "txtMadd1"
        Me.txtMadd1.Size = New System.Drawing.Size(200, 21)
        Me.txtMadd1.TabIndex = 40
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.Blue
        Me.Label36.Location = New System.Drawing.Point(269, 153)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(57, 13)
        Me.Label36.TabIndex = 38
        Me.Label36.Text = "PIN Code"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.Blue
        Me.Label37.Location = New System.Drawing.Point(165, 128)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(38, 13)
        Me.Label37.TabIndex = 37
        Me.Label37.Text = "State"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Blue
        Me.Label11.Location = New System.Drawing.Point(143, 73)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(60, 13)
        Me.Label11.TabIndex = 36
        Me.Label11.Text = "Address2"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.Blue
        Me.Label34.Location = New System.Drawing.Point(124, 20)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(79, 13)
        Me.Label34.TabIndex = 34
        Me.Label34.Text = "Father Name"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.Color.Blue
        Me.Label39.Location = New System.Drawing.Point(174, 100)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(29, 13)
        Me.Label39.TabIndex = 35
        Me.Label39.Text = "City"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.Blue
        Me.Label40.Location = New System.Drawing.Point(143, 46)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(60, 13)
        Me.Label40.TabIndex = 34
        Me.Label40.Text = "Address1"
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TabPage3.Controls.Add(Me.GroupBox5)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(1008, 285)
        Me.TabPage3.TabIndex = 4
        Me.TabPage3.Text = "Teachers"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox5.Controls.Add(Me.Panel6)
        Me.GroupBox5.Controls.Add(Me.Panel5)
        Me.GroupBox5.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(993, 273)
        Me.GroupBox5.TabIndex = 28
        Me.GroupBox5.TabStop = False
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.board5)
        Me.Panel6.Controls.Add(Me.Label85)
        Me.Panel6.Controls.Add(Me.percent12)
        Me.Panel6.Controls.Add(Me.Label86)
        Me.Panel6.Controls.Add(Me.percent11)
        Me.Panel6.Controls.Add(Me.Label87)
        Me.Panel6.Controls.Add(Me.percent10)
        Me.Panel6.Controls.Add(Me.Label88)
        Me.Panel6.Controls.Add(Me.percent9)
        Me.Panel6.Controls.Add(Me.Label89)
        Me.Panel6.Controls.Add(Me.percent8)
        Me.Panel6.Controls.Add(Me.Label90)
        Me.Panel6.Controls.Add(Me.percent7)
        Me.Panel6.Controls.Add(Me.Label91)
        Me.Panel6.Controls.Add(Me.percent6)
        Me.Panel6.Controls.Add(Me.Label92)
        Me.Panel6.Controls.Add(Me.percent5)
        Me.Panel6.Controls.Add(Me.board6)
        Me.Panel6.Controls.Add(Me.Label100)
        Me.Panel6.Controls.Add(Me.board12)
        Me.Panel6.Controls.Add(Me.Label99)
        Me.Panel6.Controls.Add(Me.board7)
        Me.Panel6.Controls.Add(Me.Label98)
        Me.Panel6.Controls.Add(Me.board11)
        Me.Panel6.Controls.Add(Me.Label97)
        Me.Panel6.Controls.Add(Me.board8)
        Me.Panel6.Controls.Add(Me.Label96)
        Me.Panel6.Controls.Add(Me.board10)
        Me.Panel6.Controls.Add(Me.Label95)
        Me.Panel6.Controls.Add(Me.board9)
        Me.Panel6.Controls.Add(Me.Label94)
        Me.Panel6.Controls.Add(Me.Label93)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel6.Location = New System.Drawing.Point(3, 16)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(525, 254)
        Me.Panel6.TabIndex = 96
        '
        'board5
        '
        Me.board5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.board5.FormattingEnabled = True
        Me.board5.Location = New System.Drawing.Point(76, 13)
        Me.board5.Name = "board5"
        Me.board5.Size = New System.Drawing.Size(197, 22)
        Me.board5.TabIndex = 20
        '
        'Label85
        '
        Me.Label85.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label85.ForeColor = System.Drawing.Color.Blue
        Me.Label85.Location = New System.Drawing.Point(8, 17)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(64, 13)
        Me.Label85.TabIndex = 0
        Me.Label85.Text = "Board 5"
        Me.Label85.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'percent12
        '
        Me.percent12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.percent12.Location = New System.Drawing.Point(406, 203)
        Me.percent12.Name = "percent12"
        Me.percent12.Size = New System.Drawing.Size(98, 20)
        Me.percent12.TabIndex = 35
        '
        'Label86
        '
        Me.Label86.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label86.ForeColor = System.Drawing.Color.Blue
        Me.Label86.Location = New System.Drawing.Point(8, 45)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(64, 13)
        Me.Label86.TabIndex = 1
        Me.Label86.Text = "Board 6"
        Me.Label86.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'percent11
        '
        Me.percent11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.percent11.Location = New System.Drawing.Point(406, 179)
        Me.percent11.Name = "percent11"
        Me.percent11.Size = New System.Drawing.Size(98, 20)
        Me.percent11.TabIndex = 33
        '
        'Label87
        '
        Me.Label87.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label87.ForeColor = System.Drawing.Color.Blue
        Me.Label87.Location = New System.Drawing.Point(7, 73)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(64, 13)
        Me.Label87.TabIndex = 2
        Me.Label87.Text = "Board 7"
        Me.Label87.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'percent10
        '
        Me.percent10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.percent10.Location = New System.Drawing.Point(406, 152)
        Me.percent10.Name = "percent10"
        Me.percent10.Size = New System.Drawing.Size(98, 20)
        Me.percent10.TabIndex = 31
        '
        'Label88
        '
        Me.Label88.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label88.ForeColor = System.Drawing.Color.Blue
        Me.Label88.Location = New System.Drawing.Point(8, 101)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(64, 13)
        Me.Label88.TabIndex = 3
        Me.Label88.Text = "Board 8"
        Me.Label88.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'percent9
        '
        Me.percent9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.percent9.Location = New System.Drawing.Point(406, 126)
        Me.percent9.Name = "percent9"
        Me.percent9.Size = New System.Drawing.Size(98, 20)
        Me.percent9.TabIndex = 29
        '
        'Label89
        '
        Me.Label89.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label89.ForeColor = System.Drawing.Color.Blue
        Me.Label89.Location = New System.Drawing.Point(8, 129)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(64, 13)
        Me.Label89.TabIndex = 4
        Me.Label89.Text = "Board 9"
        Me.Label89.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'percent8
        '
        Me.percent8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.percent8.Location = New System.Drawing.Point(406, 100)
        Me.percent8.Name = "percent8"
        Me.percent8.Size = New System.Drawing.Size(98, 20)
        Me.percent8.TabIndex = 27
        '
        'Label90
        '
        Me.Label90.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label90.ForeColor = System.Drawing.Color.Blue
        Me.Label90.Location = New System.Drawing.Point(9, 156)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(64, 13)
        Me.Label90.TabIndex = 5
        Me.Label90.Text = "Board 10"
        Me.Label90.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'percent7
        '
        Me.percent7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.percent7.Location = New System.Drawing.Point(406, 71)
        Me.percent7.Name = "percent7"
        Me.percent7.Size = New System.Drawing.Size(98, 20)
        Me.percent7.TabIndex = 25
        '
        'Label91
        '
        Me.Label91.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label91.ForeColor = System.Drawing.Color.Blue
        Me.Label91.Location = New System.Drawing.Point(7, 183)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(64, 13)
        Me.Label91.TabIndex = 6
        Me.Label91.Text = "Board 11"
        Me.Label91.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'percent6
        '
        Me.percent6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.percent6.Location = New System.Drawing.Point(406, 42)
        Me.percent6.Name = "percent6"
        Me.percent6.Size = New System.Drawing.Size(98, 20)
        Me.percent6.TabIndex = 23
        '
        'Label92
        '
        Me.Label92.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label92.ForeColor = System.Drawing.Color.Blue
        Me.Label92.Location = New System.Drawing.Point(7, 211)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(64, 13)
        Me.Label92.TabIndex = 7
        Me.Label92.Text = "Board 12"
        Me.Label92.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'percent5
        '
        Me.percent5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.percent5.Location = New System.Drawing.Point(406, 15)
        Me.percent5.Name = "percent5"
        Me.percent5.Size = New System.Drawing.Size(98, 20)
        Me.percent5.TabIndex = 21
        '
        'board6
        '
        Me.board6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.board6.FormattingEnabled = True
        Me.board6.Location = New System.Drawing.Point(76, 41)
        Me.board6.Name = "board6"
        Me.board6.Size = New System.Drawing.Size(197, 22)
        Me.board6.TabIndex = 22
        '
        'Label100
        '
        Me.Label100.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label100.ForeColor = System.Drawing.Color.Blue
        Me.Label100.Location = New System.Drawing.Point(291, 207)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(114, 13)
        Me.Label100.TabIndex = 15
        Me.Label100.Text = "Percentage 12"
        Me.Label100.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'board12
        '
        Me.board12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.board12.FormattingEnabled = True
        Me.board12.Location = New System.Drawing.Point(76, 207)
        Me.board12.Name = "board12"
        Me.board12.Size = New System.Drawing.Size(197, 22)
        Me.board12.TabIndex = 34
        '
        'Label99
        '
        Me.Label99.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label99.ForeColor = System.Drawing.Color.Blue
        Me.Label99.Location = New System.Drawing.Point(291, 182)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(114, 13)
        Me.Label99.TabIndex = 14
        Me.Label99.Text = "Percentage 11"
        Me.Label99.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'board7
        '
        Me.board7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.board7.FormattingEnabled = True
        Me.board7.Location = New System.Drawing.Point(76, 69)
        Me.board7.Name = "board7"
        Me.board7.Size = New System.Drawing.Size(197, 22)
        Me.board7.TabIndex = 24
        '
        'Label98
        '
        Me.Label98.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label98.ForeColor = System.Drawing.Color.Blue
        Me.Label98.Location = New System.Drawing.Point(291, 156)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(114, 13)
        Me.Label98.TabIndex = 13
        Me.Label98.Text = "Percentage 10"
        Me.Label98.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'board11
        '
        Me.board11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.board11.FormattingEnabled = True
        Me.board11.Location = New System.Drawing.Point(76, 179)
        Me.board11.Name = "board11"
        Me.board11.Size = New System.Drawing.Size(197, 22)
        Me.board11.TabIndex = 32
        '
        'Label97
        '
        Me.Label97.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label97.ForeColor = System.Drawing.Color.Blue
        Me.Label97.Location = New System.Drawing.Point(291, 130)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(114, 13)
        Me.Label97.TabIndex = 12
        Me.Label97.Text = "Percentage 9"
        Me.Label97.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'board8
        '
        Me.board8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.board8.FormattingEnabled = True
        Me.board8.Location = New System.Drawing.Point(76, 97)
        Me.board8.Name = "board8"
        Me.board8.Size = New System.Drawing.Size(197, 22)
        Me.board8.TabIndex = 26
        '
        'Label96
        '
        Me.Label96.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label96.ForeColor = System.Drawing.Color.Blue
        Me.Label96.Location = New System.Drawing.Point(291, 103)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(114, 13)
        Me.Label96.TabIndex = 11
        Me.Label96.Text = "Percentage 8"
        Me.Label96.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'board10
        '
        Me.board10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.board10.FormattingEnabled = True
        Me.board10.Location = New System.Drawing.Point(76, 152)
        Me.board10.Name = "board10"
        Me.board10.Size = New System.Drawing.Size(197, 22)
        Me.board10.TabIndex = 30
        '
        'Label95
        '
        Me.Label95.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label95.ForeColor = System.Drawing.Color.Blue
        Me.Label95.Location = New System.Drawing.Point(291, 74)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(114, 13)
        Me.Label95.TabIndex = 10
        Me.Label95.Text = "Percentage 7"
        Me.Label95.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'board9
        '
        Me.board9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.board9.FormattingEnabled = True
        Me.board9.Location = New System.Drawing.Point(76, 125)
        Me.board9.Name = "board9"
        Me.board9.Size = New System.Drawing.Size(197, 22)
        Me.board9.TabIndex = 28
        '
        'Label94
        '
        Me.Label94.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label94.ForeColor = System.Drawing.Color.Blue
        Me.Label94.Location = New System.Drawing.Point(291, 45)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(114, 13)
        Me.Label94.TabIndex = 9
        Me.Label94.Text = "Percentage 6"
        Me.Label94.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label93
        '
        Me.Label93.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label93.ForeColor = System.Drawing.Color.Blue
        Me.Label93.Location = New System.Drawing.Point(291, 19)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(114, 13)
        Me.Label93.TabIndex = 8
        Me.Label93.Text = "Percentage 5"
        Me.Label93.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.GroupBox6)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel5.Location = New System.Drawing.Point(627, 16)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(363, 254)
        Me.Panel5.TabIndex = 95
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Label103)
        Me.GroupBox6.Controls.Add(Me.Button16)
        Me.GroupBox6.Controls.Add(Me.Label101)
        Me.GroupBox6.Controls.Add(Me.principalt)
        Me.GroupBox6.Controls.Add(Me.Label102)
        Me.GroupBox6.Controls.Add(Me.Label105)
        Me.GroupBox6.Controls.Add(Me.Label104)
        Me.GroupBox6.Controls.Add(Me.biologyt)
        Me.GroupBox6.Controls.Add(Me.physicst)
        Me.GroupBox6.Controls.Add(Me.mathst)
        Me.GroupBox6.Controls.Add(Me.chemistryt)
        Me.GroupBox6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(363, 254)
        Me.GroupBox6.TabIndex = 94
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "CURRENT"
        '
        'Label103
        '
        Me.Label103.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label103.ForeColor = System.Drawing.Color.Blue
        Me.Label103.Location = New System.Drawing.Point(6, 31)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(137, 13)
        Me.Label103.TabIndex = 18
        Me.Label103.Text = "Mathematics Teacher"
        Me.Label103.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button16
        '
        Me.Button16.BackColor = System.Drawing.Color.Lavender
        Me.Button16.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button16.ForeColor = System.Drawing.Color.Navy
        Me.Button16.Location = New System.Drawing.Point(242, 157)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(97, 30)
        Me.Button16.TabIndex = 93
        Me.Button16.Text = "Next"
        Me.Button16.UseVisualStyleBackColor = False
        '
        'Label101
        '
        Me.Label101.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label101.ForeColor = System.Drawing.Color.Blue
        Me.Label101.Location = New System.Drawing.Point(29, 54)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(114, 13)
        Me.Label101.TabIndex = 16
        Me.Label101.Text = "Physics Teacher"
        Me.Label101.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'principalt
        '
        Me.principalt.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.principalt.Location = New System.Drawing.Point(148, 123)
        Me.principalt.Name = "principalt"
        Me.principalt.Size = New System.Drawing.Size(191, 20)
        Me.principalt.TabIndex = 40
        '
        'Label102
        '
        Me.Label102.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label102.ForeColor = System.Drawing.Color.Blue
        Me.Label102.Location = New System.Drawing.Point(29, 79)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(114, 13)
        Me.Label102.TabIndex = 17
        Me.Label102.Text = "Chemistry Teacher"
        Me.Label102.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label105
        '
        Me.Label105.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label105.ForeColor = System.Drawing.Color.Blue
        Me.Label105.Location = New System.Drawing.Point(29, 126)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(114, 13)
        Me.Label105.TabIndex = 40
        Me.Label105.Text = "Principal"
        Me.Label105.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label104
        '
        Me.Label104.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label104.ForeColor = System.Drawing.Color.Blue
        Me.Label104.Location = New System.Drawing.Point(30, 102)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(114, 13)
        Me.Label104.TabIndex = 19
        Me.Label104.Text = "Biology Teacher"
        Me.Label104.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'biologyt
        '
        Me.biologyt.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.biologyt.Location = New System.Drawing.Point(148, 99)
        Me.biologyt.Name = "biologyt"
        Me.biologyt.Size = New System.Drawing.Size(191, 20)
        Me.biologyt.TabIndex = 39
        '
        'physicst
        '
        Me.physicst.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.physicst.Location = New System.Drawing.Point(148, 51)
        Me.physicst.Name = "physicst"
        Me.physicst.Size = New System.Drawing.Size(191, 20)
        Me.physicst.TabIndex = 37
        '
        'mathst
        '
        Me.mathst.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mathst.Location = New System.Drawing.Point(148, 27)
        Me.mathst.Name = "mathst"
        Me.mathst.Size = New System.Drawing.Size(191, 20)
        Me.mathst.TabIndex = 36
        '
        'chemistryt
        '
        Me.chemistryt.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chemistryt.Location = New System.Drawing.Point(148, 75)
        Me.chemistryt.Name = "chemistryt"
        Me.chemistryt.Size = New System.Drawing.Size(191, 20)
        Me.chemistryt.TabIndex = 38
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TabPage4.Controls.Add(Me.GroupBox3)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(1008, 285)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Payment Details"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox3.Controls.Add(Me.Button11)
        Me.GroupBox3.Controls.Add(Me.Button10)
        Me.GroupBox3.Controls.Add(Me.caution)
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.save)
        Me.GroupBox3.Controls.Add(Me.Label32)
        Me.GroupBox3.Controls.Add(Me.txtREGBY)
        Me.GroupBox3.Controls.Add(Me.Label33)
        Me.GroupBox3.Controls.Add(Me.txtRENO)
        Me.GroupBox3.Controls.Add(Me.Label21)
        Me.GroupBox3.Controls.Add(Me.CmbMode)
        Me.GroupBox3.Controls.Add(Me.txtTYPE)
        Me.GroupBox3.Controls.Add(Me.txtTP)
        Me.GroupBox3.Controls.Add(Me.txtRD)
        Me.GroupBox3.Controls.Add(Me.txtDRAWN)
        Me.GroupBox3.Controls.Add(Me.txtINSDT)
        Me.GroupBox3.Controls.Add(Me.txtINS)
        Me.GroupBox3.Controls.Add(Me.txtACN)
        Me.GroupBox3.Controls.Add(Me.txtAmt)
        Me.GroupBox3.Controls.Add(Me.txtSTR)
        Me.GroupBox3.Controls.Add(Me.txtCD)
        Me.GroupBox3.Controls.Add(Me.txtFee)
        Me.GroupBox3.Controls.Add(Me.Label31)
        Me.GroupBox3.Controls.Add(Me.Label30)
        Me.GroupBox3.Controls.Add(Me.Label29)
        Me.GroupBox3.Controls.Add(Me.Label28)
        Me.GroupBox3.Controls.Add(Me.Label19)
        Me.GroupBox3.Controls.Add(Me.Label20)
        Me.GroupBox3.Controls.Add(Me.Label22)
        Me.GroupBox3.Controls.Add(Me.Label23)
        Me.GroupBox3.Controls.Add(Me.Label24)
        Me.GroupBox3.Controls.Add(Me.Label25)
        Me.GroupBox3.Controls.Add(Me.Label26)
        Me.GroupBox3.Controls.Add(Me.Label27)
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox3.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(1008, 285)
        Me.GroupBox3.TabIndex = 3
        Me.GroupBox3.TabStop = False
        '
        'Button11
        '
        Me.Button11.Enabled = False
        Me.Button11.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button11.ForeColor = System.Drawing.Color.Navy
        Me.Button11.Location = New System.Drawing.Point(852, 240)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(141, 33)
        Me.Button11.TabIndex = 8
        Me.Button11.Text = "Proceed to Print"
        Me.Button11.UseVisualStyleBackColor = True
        '
        'Button10
        '
        Me.Button10.Enabled = False
        Me.Button10.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button10.ForeColor = System.Drawing.Color.Navy
        Me.Button10.Location = New System.Drawing.Point(658, 240)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(188, 33)
        Me.Button10.TabIndex = 7
        Me.Button10.Text = "Proceed to Address Entry"
        Me.Button10.UseVisualStyleBackColor = True
        '
        'caution
        '
        Me.caution.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.caution.Location = New System.Drawing.Point(661, 108)
        Me.caution.Name = "caution"
        Me.caution.Size = New System.Drawing.Size(327, 21)
        Me.caution.TabIndex = 32
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Blue
        Me.Label9.Location = New System.Drawing.Point(503, 102)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(157, 33)
        Me.Label9.TabIndex = 48
        Me.Label9.Text = "Caution Deposit Return in favour of"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'save
        '
        Me.save.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.save.ForeColor = System.Drawing.Color.Navy
        Me.save.Location = New System.Drawing.Point(515, 240)
        Me.save.Name = "save"
        Me.save.Size = New System.Drawing.Size(137, 33)
        Me.save.TabIndex = 6
        Me.save.Text = "Generate Reg. No"
        Me.save.UseVisualStyleBackColor = True
        '
        'Label32
        '
        Me.Label32.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label32.Location = New System.Drawing.Point(6, 14)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(370, 205)
        Me.Label32.TabIndex = 46
        '
        'txtREGBY
        '
        Me.txtREGBY.Enabled = False
        Me.txtREGBY.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtREGBY.Location = New System.Drawing.Point(661, 200)
        Me.txtREGBY.Name = "txtREGBY"
        Me.txtREGBY.Size = New System.Drawing.Size(92, 21)
        Me.txtREGBY.TabIndex = 37
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.Blue
        Me.Label33.Location = New System.Drawing.Point(610, 203)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(49, 13)
        Me.Label33.TabIndex = 44
        Me.Label33.Text = "Reg. By"
        '
        'txtRENO
        '
        Me.txtRENO.Enabled = False
        Me.txtRENO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRENO.Location = New System.Drawing.Point(814, 200)
        Me.txtRENO.Name = "txtRENO"
        Me.txtRENO.Size = New System.Drawing.Size(174, 21)
        Me.txtRENO.TabIndex = 38
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Blue
        Me.Label21.Location = New System.Drawing.Point(760, 203)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(52, 13)
        Me.Label21.TabIndex = 41
        Me.Label21.Text = "Reg. No."
        '
        'CmbMode
        '
        Me.CmbMode.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbMode.FormattingEnabled = True
        Me.CmbMode.Items.AddRange(New Object() {"CASH", "D.D", ""})
        Me.CmbMode.Location = New System.Drawing.Point(661, 38)
        Me.CmbMode.Name = "CmbMode"
        Me.CmbMode.Size = New System.Drawing.Size(95, 23)
        Me.CmbMode.TabIndex = 1
        '
        'txtTYPE
        '
        Me.txtTYPE.Enabled = False
        Me.txtTYPE.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTYPE.Location = New System.Drawing.Point(661, 177)
        Me.txtTYPE.Name = "txtTYPE"
        Me.txtTYPE.Size = New System.Drawing.Size(327, 21)
        Me.txtTYPE.TabIndex = 36
        '
        'txtTP
        '
        Me.txtTP.Enabled = False
        Me.txtTP.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTP.Location = New System.Drawing.Point(825, 131)
        Me.txtTP.Name = "txtTP"
        Me.txtTP.Size = New System.Drawing.Size(163, 21)
        Me.txtTP.TabIndex = 34
        '
        'txtRD
        '
        Me.txtRD.Enabled = False
        Me.txtRD.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRD.Location = New System.Drawing.Point(661, 131)
        Me.txtRD.Name = "txtRD"
        Me.txtRD.Size = New System.Drawing.Size(75, 21)
        Me.txtRD.TabIndex = 33
        '
        'txtDRAWN
        '
        Me.txtDRAWN.Enabled = False
        Me.txtDRAWN.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDRAWN.Location = New System.Drawing.Point(661, 85)
        Me.txtDRAWN.Name = "txtDRAWN"
        Me.txtDRAWN.Size = New System.Drawing.Size(327, 21)
        Me.txtDRAWN.TabIndex = 5
        '
        'txtINSDT
        '
        Me.txtINSDT.Enabled = False
        Me.txtINSDT.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtINSDT.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtINSDT.Location = New System.Drawing.Point(899, 62)
        Me.txtINSDT.MinDate = New Date(2009, 1, 1, 0, 0, 0, 0)
        Me.txtINSDT.Name = "txtINSDT"
        Me.txtINSDT.Size = New System.Drawing.Size(89, 21)
        Me.txtINSDT.TabIndex = 4
        Me.txtINSDT.Value = New Date(2010, 6, 24, 0, 0, 0, 0)
        '
        'txtINS
        '
        Me.txtINS.Enabled = False
        Me.txtINS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtINS.Location = New System.Drawing.Point(661, 62)
        Me.txtINS.Name = "txtINS"
        Me.txtINS.Size = New System.Drawing.Size(75, 21)
        Me.txtINS.TabIndex = 3
        '
        'txtACN
        '
        Me.txtACN.Enabled = False
        Me.txtACN.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtACN.Location = New System.Drawing.Point(661, 154)
        Me.txtACN.Name = "txtACN"
        Me.txtACN.Size = New System.Drawing.Size(327, 21)
        Me.txtACN.TabIndex = 35
        '
        'txtAmt
        '
        Me.txtAmt.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAmt.Location = New System.Drawing.Point(950, 38)
        Me.txtAmt.Name = "txtAmt"
        Me.txtAmt.Size = New System.Drawing.Size(38, 21)
        Me.txtAmt.TabIndex = 2
        '
        'txtSTR
        '
        Me.txtSTR.Enabled = False
        Me.txtSTR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSTR.Location = New System.Drawing.Point(950, 15)
        Me.txtSTR.Name = "txtSTR"
        Me.txtSTR.Size = New System.Drawing.Size(38, 21)
        Me.txtSTR.TabIndex = 31
        Me.txtSTR.Text = "14.0"
        '
        'txtCD
        '
        Me.txtCD.Enabled = False
        Me.txtCD.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCD.Location = New System.Drawing.Point(842, 15)
        Me.txtCD.Name = "txtCD"
        Me.txtCD.Size = New System.Drawing.Size(46, 21)
        Me.txtCD.TabIndex = 30
        '
        'txtFee
        '
        Me.txtFee.Enabled = False
        Me.txtFee.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFee.Location = New System.Drawing.Point(661, 15)
        Me.txtFee.Name = "txtFee"
        Me.txtFee.Size = New System.Drawing.Size(75, 21)
        Me.txtFee.TabIndex = 29
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Blue
        Me.Label31.Location = New System.Drawing.Point(894, 18)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(54, 13)
        Me.Label31.TabIndex = 23
        Me.Label31.Text = "S.T Rate"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.Blue
        Me.Label30.Location = New System.Drawing.Point(567, 65)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(92, 13)
        Me.Label30.TabIndex = 22
        Me.Label30.Text = "Instrument No."
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.Blue
        Me.Label29.Location = New System.Drawing.Point(584, 88)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(75, 13)
        Me.Label29.TabIndex = 21
        Me.Label29.Text = "Drawn From"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Blue
        Me.Label28.Location = New System.Drawing.Point(515, 42)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(144, 13)
        Me.Label28.TabIndex = 20
        Me.Label28.Text = "Select Mode of Payment"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Blue
        Me.Label19.Location = New System.Drawing.Point(606, 157)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(53, 13)
        Me.Label19.TabIndex = 19
        Me.Label19.Text = "Account"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Blue
        Me.Label20.Location = New System.Drawing.Point(744, 18)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(96, 13)
        Me.Label20.TabIndex = 18
        Me.Label20.Text = "Caution Deposit"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Blue
        Me.Label22.Location = New System.Drawing.Point(590, 134)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(69, 13)
        Me.Label22.TabIndex = 12
        Me.Label22.Text = "Receipt Dt."
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Blue
        Me.Label23.Location = New System.Drawing.Point(806, 65)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(91, 13)
        Me.Label23.TabIndex = 10
        Me.Label23.Text = "Instrument Dt."
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Blue
        Me.Label24.Location = New System.Drawing.Point(841, 41)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(107, 13)
        Me.Label24.TabIndex = 8
        Me.Label24.Text = "Amount Collected"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Blue
        Me.Label25.Location = New System.Drawing.Point(604, 18)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(55, 13)
        Me.Label25.TabIndex = 6
        Me.Label25.Text = "Test Fee"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Blue
        Me.Label26.Location = New System.Drawing.Point(764, 134)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(59, 13)
        Me.Label26.TabIndex = 4
        Me.Label26.Text = "Test Plan"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Blue
        Me.Label27.Location = New System.Drawing.Point(582, 180)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(77, 13)
        Me.Label27.TabIndex = 0
        Me.Label27.Text = "Type of Test"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TabPage2.Controls.Add(Me.GroupBox2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1008, 285)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Personal Details"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.LblSID)
        Me.GroupBox2.Controls.Add(Me.Button20)
        Me.GroupBox2.Controls.Add(Me.Button19)
        Me.GroupBox2.Controls.Add(Me.sidtext)
        Me.GroupBox2.Controls.Add(Me.Label42)
        Me.GroupBox2.Controls.Add(Me.enotext)
        Me.GroupBox2.Controls.Add(Me.Label38)
        Me.GroupBox2.Controls.Add(Me.Button9)
        Me.GroupBox2.Controls.Add(Me.regnotext)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.Studentidbox)
        Me.GroupBox2.Controls.Add(Me.help2)
        Me.GroupBox2.Controls.Add(Me.CmbMnth)
        Me.GroupBox2.Controls.Add(Me.cmbDt)
        Me.GroupBox2.Controls.Add(Me.CmbYr)
        Me.GroupBox2.Controls.Add(Me.Label71)
        Me.GroupBox2.Controls.Add(Me.smailid)
        Me.GroupBox2.Controls.Add(Me.sex)
        Me.GroupBox2.Controls.Add(Me.smobile)
        Me.GroupBox2.Controls.Add(Me.sname)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.Label18)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(1002, 279)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        '
        'LblSID
        '
        Me.LblSID.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblSID.Location = New System.Drawing.Point(900, 88)
        Me.LblSID.Name = "LblSID"
        Me.LblSID.Size = New System.Drawing.Size(81, 15)
        Me.LblSID.TabIndex = 32
        '
        'Button20
        '
        Me.Button20.BackColor = System.Drawing.Color.Lavender
        Me.Button20.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button20.ForeColor = System.Drawing.Color.Navy
        Me.Button20.Location = New System.Drawing.Point(890, 158)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(97, 41)
        Me.Button20.TabIndex = 15
        Me.Button20.Text = "Reset All"
        Me.Button20.UseVisualStyleBackColor = False
        '
        'Button19
        '
        Me.Button19.BackColor = System.Drawing.Color.Lavender
        Me.Button19.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button19.ForeColor = System.Drawing.Color.Navy
        Me.Button19.Location = New System.Drawing.Point(890, 113)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(97, 41)
        Me.Button19.TabIndex = 16
        Me.Button19.Text = "Back"
        Me.Button19.UseVisualStyleBackColor = False
        '
        'sidtext
        '
        Me.sidtext.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sidtext.Location = New System.Drawing.Point(753, 98)
        Me.sidtext.Name = "sidtext"
        Me.sidtext.Size = New System.Drawing.Size(68, 21)
        Me.sidtext.TabIndex = 5
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.ForeColor = System.Drawing.Color.Blue
        Me.Label42.Location = New System.Drawing.Point(683, 102)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(68, 13)
        Me.Label42.TabIndex = 38
        Me.Label42.Text = "Student ID"
        '
        'enotext
        '
        Me.enotext.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.enotext.Location = New System.Drawing.Point(523, 98)
        Me.enotext.Name = "enotext"
        Me.enotext.Size = New System.Drawing.Size(154, 21)
        Me.enotext.TabIndex = 4
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.Blue
        Me.Label38.Location = New System.Drawing.Point(406, 102)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(115, 13)
        Me.Label38.TabIndex = 36
        Me.Label38.Text = "Enrollment Number"
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.Color.Lavender
        Me.Button9.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button9.ForeColor = System.Drawing.Color.Navy
        Me.Button9.Location = New System.Drawing.Point(890, 203)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(97, 41)
        Me.Button9.TabIndex = 14
        Me.Button9.Text = "Next"
        Me.Button9.UseVisualStyleBackColor = False
        '
        'regnotext
        '
        Me.regnotext.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.regnotext.Location = New System.Drawing.Point(523, 123)
        Me.regnotext.Name = "regnotext"
        Me.regnotext.Size = New System.Drawing.Size(296, 21)
        Me.regnotext.TabIndex = 6
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Blue
        Me.Label17.Location = New System.Drawing.Point(397, 127)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(124, 13)
        Me.Label17.TabIndex = 34
        Me.Label17.Text = "Registration Number"
        '
        'Studentidbox
        '
        Me.Studentidbox.Controls.Add(Me.Button7)
        Me.Studentidbox.Controls.Add(Me.Button6)
        Me.Studentidbox.Controls.Add(Me.cmbsid)
        Me.Studentidbox.Location = New System.Drawing.Point(397, 16)
        Me.Studentidbox.Name = "Studentidbox"
        Me.Studentidbox.Size = New System.Drawing.Size(590, 69)
        Me.Studentidbox.TabIndex = 33
        Me.Studentidbox.TabStop = False
        Me.Studentidbox.Text = "Probabily Matching Data - Select"
        Me.Studentidbox.Visible = False
        '
        'Button7
        '
        Me.Button7.BackColor = System.Drawing.Color.Lavender
        Me.Button7.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7.ForeColor = System.Drawing.Color.Navy
        Me.Button7.Location = New System.Drawing.Point(314, 44)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(85, 22)
        Me.Button7.TabIndex = 3
        Me.Button7.Text = "Not Found"
        Me.Button7.UseVisualStyleBackColor = False
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.Lavender
        Me.Button6.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.ForeColor = System.Drawing.Color.Navy
        Me.Button6.Location = New System.Drawing.Point(223, 44)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(85, 22)
        Me.Button6.TabIndex = 2
        Me.Button6.Text = "Found"
        Me.Button6.UseVisualStyleBackColor = False
        '
        'cmbsid
        '
        Me.cmbsid.FormattingEnabled = True
        Me.cmbsid.Location = New System.Drawing.Point(6, 19)
        Me.cmbsid.Name = "cmbsid"
        Me.cmbsid.Size = New System.Drawing.Size(578, 21)
        Me.cmbsid.TabIndex = 1
        '
        'help2
        '
        Me.help2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.help2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.help2.Location = New System.Drawing.Point(6, 16)
        Me.help2.Name = "help2"
        Me.help2.Size = New System.Drawing.Size(359, 224)
        Me.help2.TabIndex = 32
        '
        'CmbMnth
        '
        Me.CmbMnth.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbMnth.FormattingEnabled = True
        Me.CmbMnth.Location = New System.Drawing.Point(587, 198)
        Me.CmbMnth.Name = "CmbMnth"
        Me.CmbMnth.Size = New System.Drawing.Size(105, 23)
        Me.CmbMnth.TabIndex = 10
        '
        'cmbDt
        '
        Me.cmbDt.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbDt.FormattingEnabled = True
        Me.cmbDt.Location = New System.Drawing.Point(523, 198)
        Me.cmbDt.Name = "cmbDt"
        Me.cmbDt.Size = New System.Drawing.Size(58, 23)
        Me.cmbDt.TabIndex = 9
        '
        'CmbYr
        '
        Me.CmbYr.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbYr.FormattingEnabled = True
        Me.CmbYr.Location = New System.Drawing.Point(698, 198)
        Me.CmbYr.Name = "CmbYr"
        Me.CmbYr.Size = New System.Drawing.Size(58, 23)
        Me.CmbYr.TabIndex = 11
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.ForeColor = System.Drawing.Color.Blue
        Me.Label71.Location = New System.Drawing.Point(443, 203)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(78, 13)
        Me.Label71.TabIndex = 31
        Me.Label71.Text = "Date of birth"
        '
        'smailid
        '
        Me.smailid.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.smailid.Location = New System.Drawing.Point(523, 173)
        Me.smailid.Name = "smailid"
        Me.smailid.Size = New System.Drawing.Size(297, 21)
        Me.smailid.TabIndex = 8
        '
        'sex
        '
        Me.sex.AutoSize = True
        Me.sex.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sex.ForeColor = System.Drawing.Color.Blue
        Me.sex.Location = New System.Drawing.Point(771, 200)
        Me.sex.Name = "sex"
        Me.sex.Size = New System.Drawing.Size(53, 17)
        Me.sex.TabIndex = 12
        Me.sex.Text = "Male"
        Me.sex.UseVisualStyleBackColor = True
        '
        'smobile
        '
        Me.smobile.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.smobile.Location = New System.Drawing.Point(523, 148)
        Me.smobile.Name = "smobile"
        Me.smobile.Size = New System.Drawing.Size(296, 21)
        Me.smobile.TabIndex = 7
        '
        'sname
        '
        Me.sname.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sname.Location = New System.Drawing.Point(524, 224)
        Me.sname.Name = "sname"
        Me.sname.Size = New System.Drawing.Size(297, 21)
        Me.sname.TabIndex = 13
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Blue
        Me.Label15.Location = New System.Drawing.Point(373, 177)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(148, 13)
        Me.Label15.TabIndex = 6
        Me.Label15.Text = "eMail ID of the candidate"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Blue
        Me.Label16.Location = New System.Drawing.Point(383, 152)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(138, 13)
        Me.Label16.TabIndex = 4
        Me.Label16.Text = "Mobile no. of Candidate"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Blue
        Me.Label18.Location = New System.Drawing.Point(388, 228)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(134, 13)
        Me.Label18.TabIndex = 0
        Me.Label18.Text = "Name of the candidate"
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TabPage1.Controls.Add(Me.Button8)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1008, 285)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Course Details"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.BackColor = System.Drawing.Color.Lavender
        Me.Button8.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button8.ForeColor = System.Drawing.Color.Navy
        Me.Button8.Location = New System.Drawing.Point(901, 239)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(97, 26)
        Me.Button8.TabIndex = 1
        Me.Button8.Text = "Next"
        Me.Button8.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.help1)
        Me.GroupBox1.Controls.Add(Me.RegCentre)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Applicationno)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.CmbTestDate)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.CmbStudyCentre)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.CmbTestCentre)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.CmbProgram2)
        Me.GroupBox1.Controls.Add(Me.Label84)
        Me.GroupBox1.Controls.Add(Me.cmbProgram3)
        Me.GroupBox1.Controls.Add(Me.Label73)
        Me.GroupBox1.Controls.Add(Me.CmbProgram)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Percentage)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.CmbBoard)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.CmbClass)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1002, 279)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'help1
        '
        Me.help1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.help1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.help1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.help1.Location = New System.Drawing.Point(12, 16)
        Me.help1.Name = "help1"
        Me.help1.Size = New System.Drawing.Size(370, 200)
        Me.help1.TabIndex = 18
        Me.help1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'RegCentre
        '
        Me.RegCentre.Enabled = False
        Me.RegCentre.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RegCentre.Location = New System.Drawing.Point(499, 198)
        Me.RegCentre.Name = "RegCentre"
        Me.RegCentre.Size = New System.Drawing.Size(486, 21)
        Me.RegCentre.TabIndex = 11
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Blue
        Me.Label10.Location = New System.Drawing.Point(427, 201)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(70, 13)
        Me.Label10.TabIndex = 17
        Me.Label10.Text = "Reg Centre"
        '
        'Applicationno
        '
        Me.Applicationno.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Applicationno.Location = New System.Drawing.Point(932, 172)
        Me.Applicationno.Name = "Applicationno"
        Me.Applicationno.Size = New System.Drawing.Size(53, 21)
        Me.Applicationno.TabIndex = 10
        Me.Applicationno.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Blue
        Me.Label8.Location = New System.Drawing.Point(843, 175)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(87, 13)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "Application No"
        Me.Label8.Visible = False
        '
        'CmbTestDate
        '
        Me.CmbTestDate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbTestDate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbTestDate.FormattingEnabled = True
        Me.CmbTestDate.Location = New System.Drawing.Point(499, 172)
        Me.CmbTestDate.Name = "CmbTestDate"
        Me.CmbTestDate.Size = New System.Drawing.Size(154, 23)
        Me.CmbTestDate.TabIndex = 9
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Blue
        Me.Label7.Location = New System.Drawing.Point(435, 176)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(62, 13)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "Test Date"
        '
        'CmbStudyCentre
        '
        Me.CmbStudyCentre.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbStudyCentre.FormattingEnabled = True
        Me.CmbStudyCentre.Location = New System.Drawing.Point(499, 146)
        Me.CmbStudyCentre.Name = "CmbStudyCentre"
        Me.CmbStudyCentre.Size = New System.Drawing.Size(488, 23)
        Me.CmbStudyCentre.TabIndex = 8
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Blue
        Me.Label6.Location = New System.Drawing.Point(416, 150)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(81, 13)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Study Centre"
        '
        'CmbTestCentre
        '
        Me.CmbTestCentre.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbTestCentre.FormattingEnabled = True
        Me.CmbTestCentre.Location = New System.Drawing.Point(499, 120)
        Me.CmbTestCentre.Name = "CmbTestCentre"
        Me.CmbTestCentre.Size = New System.Drawing.Size(488, 23)
        Me.CmbTestCentre.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Blue
        Me.Label5.Location = New System.Drawing.Point(424, 124)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(73, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Test Centre"
        '
        'CmbProgram2
        '
        Me.CmbProgram2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbProgram2.FormattingEnabled = True
        Me.CmbProgram2.Location = New System.Drawing.Point(499, 67)
        Me.CmbProgram2.Name = "CmbProgram2"
        Me.CmbProgram2.Size = New System.Drawing.Size(487, 23)
        Me.CmbProgram2.TabIndex = 5
        '
        'Label84
        '
        Me.Label84.AutoSize = True
        Me.Label84.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label84.ForeColor = System.Drawing.Color.Blue
        Me.Label84.Location = New System.Drawing.Point(421, 71)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(76, 13)
        Me.Label84.TabIndex = 6
        Me.Label84.Text = "Preference2"
        '
        'cmbProgram3
        '
        Me.cmbProgram3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbProgram3.FormattingEnabled = True
        Me.cmbProgram3.Location = New System.Drawing.Point(499, 94)
        Me.cmbProgram3.Name = "cmbProgram3"
        Me.cmbProgram3.Size = New System.Drawing.Size(487, 23)
        Me.cmbProgram3.TabIndex = 6
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label73.ForeColor = System.Drawing.Color.Blue
        Me.Label73.Location = New System.Drawing.Point(421, 98)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(76, 13)
        Me.Label73.TabIndex = 6
        Me.Label73.Text = "Preference3"
        '
        'CmbProgram
        '
        Me.CmbProgram.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbProgram.FormattingEnabled = True
        Me.CmbProgram.Location = New System.Drawing.Point(499, 41)
        Me.CmbProgram.Name = "CmbProgram"
        Me.CmbProgram.Size = New System.Drawing.Size(487, 23)
        Me.CmbProgram.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Blue
        Me.Label4.Location = New System.Drawing.Point(421, 45)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(76, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Preference1"
        '
        'Percentage
        '
        Me.Percentage.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Percentage.Location = New System.Drawing.Point(944, 15)
        Me.Percentage.Name = "Percentage"
        Me.Percentage.Size = New System.Drawing.Size(41, 21)
        Me.Percentage.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Blue
        Me.Label3.Location = New System.Drawing.Point(870, 18)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(72, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Percentage"
        '
        'CmbBoard
        '
        Me.CmbBoard.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbBoard.FormattingEnabled = True
        Me.CmbBoard.Location = New System.Drawing.Point(654, 15)
        Me.CmbBoard.Name = "CmbBoard"
        Me.CmbBoard.Size = New System.Drawing.Size(204, 23)
        Me.CmbBoard.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(609, 19)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(43, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = " Board"
        '
        'CmbClass
        '
        Me.CmbClass.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbClass.FormattingEnabled = True
        Me.CmbClass.Location = New System.Drawing.Point(499, 15)
        Me.CmbClass.Name = "CmbClass"
        Me.CmbClass.Size = New System.Drawing.Size(94, 23)
        Me.CmbClass.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(458, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(39, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = " Class"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Controls.Add(Me.TabPage8)
        Me.TabControl1.Controls.Add(Me.TabPage9)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1016, 311)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage5
        '
        Me.TabPage5.BackColor = System.Drawing.Color.Transparent
        Me.TabPage5.Controls.Add(Me.Button4)
        Me.TabPage5.Controls.Add(Me.Button18)
        Me.TabPage5.Controls.Add(Me.Button22)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(1008, 285)
        Me.TabPage5.TabIndex = 13
        Me.TabPage5.Text = "Print"
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.Lavender
        Me.Button4.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.ForeColor = System.Drawing.Color.Navy
        Me.Button4.Location = New System.Drawing.Point(865, 35)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(137, 26)
        Me.Button4.TabIndex = 98
        Me.Button4.Text = "Print"
        Me.Button4.UseVisualStyleBackColor = False
        '
        'Button18
        '
        Me.Button18.BackColor = System.Drawing.Color.Lavender
        Me.Button18.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button18.ForeColor = System.Drawing.Color.Navy
        Me.Button18.Location = New System.Drawing.Point(865, 67)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(137, 27)
        Me.Button18.TabIndex = 99
        Me.Button18.Text = "Continue Entry"
        Me.Button18.UseVisualStyleBackColor = False
        '
        'Button22
        '
        Me.Button22.BackColor = System.Drawing.Color.Lavender
        Me.Button22.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button22.ForeColor = System.Drawing.Color.Navy
        Me.Button22.Location = New System.Drawing.Point(865, 3)
        Me.Button22.Name = "Button22"
        Me.Button22.Size = New System.Drawing.Size(135, 26)
        Me.Button22.TabIndex = 97
        Me.Button22.Text = "Zoom"
        Me.Button22.UseVisualStyleBackColor = False
        Me.Button22.Visible = False
        '
        'PrintPreviewControl1
        '
        Me.PrintPreviewControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PrintPreviewControl1.Location = New System.Drawing.Point(0, 0)
        Me.PrintPreviewControl1.Name = "PrintPreviewControl1"
        Me.PrintPreviewControl1.Size = New System.Drawing.Size(1016, 273)
        Me.PrintPreviewControl1.TabIndex = 26
        Me.PrintPreviewControl1.Visible = False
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
        Me.Panel1.TabIndex = 27
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.PrintPreviewControl1)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel4.Location = New System.Drawing.Point(0, 393)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1016, 353)
        Me.Panel4.TabIndex = 29
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.TabControl1)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 42)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1016, 311)
        Me.Panel3.TabIndex = 28
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Button1)
        Me.Panel2.Controls.Add(Me.Label106)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1016, 42)
        Me.Panel2.TabIndex = 27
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
        Me.Button1.TabIndex = 112
        Me.Button1.Text = "Close"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Label106
        '
        Me.Label106.BackColor = System.Drawing.Color.Navy
        Me.Label106.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label106.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label106.ForeColor = System.Drawing.Color.GhostWhite
        Me.Label106.Location = New System.Drawing.Point(0, 0)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(1016, 42)
        Me.Label106.TabIndex = 111
        Me.Label106.Text = "R E G I S T R A T I O N   -   Normal (Old)"
        Me.Label106.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Quick
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Lavender
        Me.ClientSize = New System.Drawing.Size(1016, 746)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "Quick"
        Me.Text = "Registration Screen"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TabPage9.ResumeLayout(False)
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.TabPage8.ResumeLayout(False)
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.Studentidbox.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
