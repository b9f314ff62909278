Partial Class reg16
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.wac = New System.Windows.Forms.Label()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.tsid = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.tregby = New System.Windows.Forms.Label()
        Me.tbill = New System.Windows.Forms.Label()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.tregno = New System.Windows.Forms.Label()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.tform = New System.Windows.Forms.TextBox()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.SplitContainer3 = New System.Windows.Forms.SplitContainer()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.FTSchN = New System.Windows.Forms.TextBox()
        Me.sboard = New System.Windows.Forms.ComboBox()
        Me.schid = New System.Windows.Forms.TextBox()
        Me.FTSch = New System.Windows.Forms.TextBox()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.spin = New System.Windows.Forms.TextBox()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.ts2class = New System.Windows.Forms.TextBox()
        Me.ts1class = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.tsib2 = New System.Windows.Forms.TextBox()
        Me.tsib1 = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.rbpmail3 = New System.Windows.Forms.RadioButton()
        Me.rbpmail2 = New System.Windows.Forms.RadioButton()
        Me.rbpmail1 = New System.Windows.Forms.RadioButton()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.mmail = New System.Windows.Forms.TextBox()
        Me.fmail = New System.Windows.Forms.TextBox()
        Me.cmail = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.mmobile = New System.Windows.Forms.TextBox()
        Me.fmobile = New System.Windows.Forms.TextBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.rbpmob3 = New System.Windows.Forms.RadioButton()
        Me.rbpmob2 = New System.Windows.Forms.RadioButton()
        Me.rbpmob1 = New System.Windows.Forms.RadioButton()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.cmobile = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.fname3 = New System.Windows.Forms.TextBox()
        Me.fname2 = New System.Windows.Forms.TextBox()
        Me.fname1 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.capin = New System.Windows.Forms.TextBox()
        Me.cacity = New System.Windows.Forms.TextBox()
        Me.ca2 = New System.Windows.Forms.TextBox()
        Me.ca1 = New System.Windows.Forms.TextBox()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.sclass = New System.Windows.Forms.TextBox()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.CheckBox9 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.tothers = New System.Windows.Forms.TextBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.lmark = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.rbfemale = New System.Windows.Forms.RadioButton()
        Me.rbmale = New System.Windows.Forms.RadioButton()
        Me.tdob = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.sname3 = New System.Windows.Forms.TextBox()
        Me.sname2 = New System.Windows.Forms.TextBox()
        Me.sname1 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.CheckBox7 = New System.Windows.Forms.CheckBox()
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
        Me.sstudycentre = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.sregcentre = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.stestdate = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.stestcentre = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.sprogram = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel7.SuspendLayout()
        CType(Me.SplitContainer3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer3.Panel1.SuspendLayout()
        Me.SplitContainer3.Panel2.SuspendLayout()
        Me.SplitContainer3.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.Panel6.SuspendLayout()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.Panel5.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.gpdd.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.Panel10)
        Me.Panel1.Controls.Add(Me.Panel8)
        Me.Panel1.Controls.Add(Me.Panel9)
        Me.Panel1.Controls.Add(Me.Panel7)
        Me.Panel1.Controls.Add(Me.Panel6)
        Me.Panel1.Controls.Add(Me.Panel5)
        Me.Panel1.Controls.Add(Me.Panel4)
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1370, 750)
        Me.Panel1.TabIndex = 0
        '
        'Panel10
        '
        Me.Panel10.Controls.Add(Me.Button3)
        Me.Panel10.Controls.Add(Me.Button5)
        Me.Panel10.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel10.Location = New System.Drawing.Point(17, 503)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(1332, 33)
        Me.Panel10.TabIndex = 9
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(1228, 3)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(98, 28)
        Me.Button3.TabIndex = 55
        Me.Button3.Text = "Email Hallticket"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(1127, 3)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(95, 28)
        Me.Button5.TabIndex = 54
        Me.Button5.Text = "Print Hallticket"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.wac)
        Me.Panel8.Controls.Add(Me.Label76)
        Me.Panel8.Controls.Add(Me.tsid)
        Me.Panel8.Controls.Add(Me.Label18)
        Me.Panel8.Controls.Add(Me.tregby)
        Me.Panel8.Controls.Add(Me.tbill)
        Me.Panel8.Controls.Add(Me.Label79)
        Me.Panel8.Controls.Add(Me.tregno)
        Me.Panel8.Controls.Add(Me.Label77)
        Me.Panel8.Controls.Add(Me.Label75)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel8.Location = New System.Drawing.Point(17, 475)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(1332, 28)
        Me.Panel8.TabIndex = 8
        '
        'wac
        '
        Me.wac.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.wac.ForeColor = System.Drawing.Color.DeepPink
        Me.wac.Location = New System.Drawing.Point(1148, 6)
        Me.wac.Name = "wac"
        Me.wac.Size = New System.Drawing.Size(161, 16)
        Me.wac.TabIndex = 177
        Me.wac.Text = "WAC"
        Me.wac.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label76
        '
        Me.Label76.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label76.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label76.Location = New System.Drawing.Point(1027, 6)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(115, 17)
        Me.Label76.TabIndex = 176
        Me.Label76.Text = "Web Access Code"
        Me.Label76.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tsid
        '
        Me.tsid.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsid.ForeColor = System.Drawing.Color.DeepPink
        Me.tsid.Location = New System.Drawing.Point(290, 6)
        Me.tsid.Name = "tsid"
        Me.tsid.Size = New System.Drawing.Size(105, 16)
        Me.tsid.TabIndex = 175
        Me.tsid.Text = "SID"
        Me.tsid.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label18.Location = New System.Drawing.Point(212, 5)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(76, 17)
        Me.Label18.TabIndex = 174
        Me.Label18.Text = "Unique SID"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tregby
        '
        Me.tregby.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tregby.ForeColor = System.Drawing.Color.DeepPink
        Me.tregby.Location = New System.Drawing.Point(94, 6)
        Me.tregby.Name = "tregby"
        Me.tregby.Size = New System.Drawing.Size(105, 16)
        Me.tregby.TabIndex = 173
        Me.tregby.Text = "Regby"
        Me.tregby.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbill
        '
        Me.tbill.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbill.ForeColor = System.Drawing.Color.DeepPink
        Me.tbill.Location = New System.Drawing.Point(865, 6)
        Me.tbill.Name = "tbill"
        Me.tbill.Size = New System.Drawing.Size(136, 16)
        Me.tbill.TabIndex = 172
        Me.tbill.Text = "Receipt Number"
        Me.tbill.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label79
        '
        Me.Label79.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label79.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label79.Location = New System.Drawing.Point(726, 5)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(142, 17)
        Me.Label79.TabIndex = 171
        Me.Label79.Text = "Acknowledgement No"
        Me.Label79.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tregno
        '
        Me.tregno.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tregno.ForeColor = System.Drawing.Color.DeepPink
        Me.tregno.Location = New System.Drawing.Point(504, 5)
        Me.tregno.Name = "tregno"
        Me.tregno.Size = New System.Drawing.Size(216, 16)
        Me.tregno.TabIndex = 170
        Me.tregno.Text = "19 digit Registration Number"
        Me.tregno.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label77
        '
        Me.Label77.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label77.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label77.Location = New System.Drawing.Point(401, 5)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(97, 17)
        Me.Label77.TabIndex = 169
        Me.Label77.Text = "Registration No"
        Me.Label77.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label75
        '
        Me.Label75.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label75.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label75.Location = New System.Drawing.Point(4, 5)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(91, 17)
        Me.Label75.TabIndex = 168
        Me.Label75.Text = "Registered by"
        Me.Label75.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel9
        '
        Me.Panel9.Controls.Add(Me.tform)
        Me.Panel9.Controls.Add(Me.Label80)
        Me.Panel9.Controls.Add(Me.Button4)
        Me.Panel9.Controls.Add(Me.Button2)
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel9.Location = New System.Drawing.Point(17, 445)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(1332, 30)
        Me.Panel9.TabIndex = 7
        '
        'tform
        '
        Me.tform.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tform.ForeColor = System.Drawing.Color.Purple
        Me.tform.Location = New System.Drawing.Point(1016, 5)
        Me.tform.Name = "tform"
        Me.tform.Size = New System.Drawing.Size(87, 23)
        Me.tform.TabIndex = 51
        Me.tform.Text = "Form"
        '
        'Label80
        '
        Me.Label80.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label80.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label80.Location = New System.Drawing.Point(951, 8)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(68, 17)
        Me.Label80.TabIndex = 166
        Me.Label80.Text = "Form No."
        Me.Label80.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(1228, 0)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(98, 28)
        Me.Button4.TabIndex = 53
        Me.Button4.Text = "Refresh"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(1127, 0)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(95, 28)
        Me.Button2.TabIndex = 52
        Me.Button2.Text = "Save"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.SplitContainer3)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel7.Location = New System.Drawing.Point(17, 331)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(1332, 114)
        Me.Panel7.TabIndex = 5
        '
        'SplitContainer3
        '
        Me.SplitContainer3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer3.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer3.Name = "SplitContainer3"
        '
        'SplitContainer3.Panel1
        '
        Me.SplitContainer3.Panel1.Controls.Add(Me.GroupBox11)
        '
        'SplitContainer3.Panel2
        '
        Me.SplitContainer3.Panel2.Controls.Add(Me.GroupBox12)
        Me.SplitContainer3.Size = New System.Drawing.Size(1332, 114)
        Me.SplitContainer3.SplitterDistance = 700
        Me.SplitContainer3.TabIndex = 0
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.FTSchN)
        Me.GroupBox11.Controls.Add(Me.sboard)
        Me.GroupBox11.Controls.Add(Me.schid)
        Me.GroupBox11.Controls.Add(Me.FTSch)
        Me.GroupBox11.Controls.Add(Me.Button11)
        Me.GroupBox11.Controls.Add(Me.spin)
        Me.GroupBox11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox11.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox11.ForeColor = System.Drawing.Color.Crimson
        Me.GroupBox11.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(700, 114)
        Me.GroupBox11.TabIndex = 14
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Details of School"
        '
        'FTSchN
        '
        Me.FTSchN.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.FTSchN.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FTSchN.ForeColor = System.Drawing.Color.Purple
        Me.FTSchN.Location = New System.Drawing.Point(19, 55)
        Me.FTSchN.Name = "FTSchN"
        Me.FTSchN.Size = New System.Drawing.Size(262, 23)
        Me.FTSchN.TabIndex = 41
        Me.FTSchN.Text = "School name to search"
        '
        'sboard
        '
        Me.sboard.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sboard.ForeColor = System.Drawing.Color.Purple
        Me.sboard.FormattingEnabled = True
        Me.sboard.Items.AddRange(New Object() {"CBSE", "INTERNATIONAL", "STATE BOARD", "OTHERS"})
        Me.sboard.Location = New System.Drawing.Point(383, 46)
        Me.sboard.Name = "sboard"
        Me.sboard.Size = New System.Drawing.Size(298, 23)
        Me.sboard.TabIndex = 40
        Me.sboard.Text = "Board"
        '
        'schid
        '
        Me.schid.Enabled = False
        Me.schid.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.schid.ForeColor = System.Drawing.Color.Purple
        Me.schid.Location = New System.Drawing.Point(487, 17)
        Me.schid.MaxLength = 11
        Me.schid.Name = "schid"
        Me.schid.Size = New System.Drawing.Size(89, 23)
        Me.schid.TabIndex = 39
        Me.schid.Text = "School ID"
        '
        'FTSch
        '
        Me.FTSch.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.FTSch.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FTSch.ForeColor = System.Drawing.Color.Purple
        Me.FTSch.Location = New System.Drawing.Point(19, 27)
        Me.FTSch.Name = "FTSch"
        Me.FTSch.Size = New System.Drawing.Size(262, 23)
        Me.FTSch.TabIndex = 37
        Me.FTSch.Text = "City to search"
        '
        'Button11
        '
        Me.Button11.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button11.ForeColor = System.Drawing.Color.DarkMagenta
        Me.Button11.Location = New System.Drawing.Point(293, 26)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(60, 82)
        Me.Button11.TabIndex = 38
        Me.Button11.Text = "Select Sch."
        Me.Button11.UseVisualStyleBackColor = True
        '
        'spin
        '
        Me.spin.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spin.ForeColor = System.Drawing.Color.Purple
        Me.spin.Location = New System.Drawing.Point(19, 84)
        Me.spin.MaxLength = 6
        Me.spin.Name = "spin"
        Me.spin.Size = New System.Drawing.Size(262, 23)
        Me.spin.TabIndex = 36
        Me.spin.Text = "Pin to search"
        Me.spin.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.ts2class)
        Me.GroupBox12.Controls.Add(Me.ts1class)
        Me.GroupBox12.Controls.Add(Me.Label28)
        Me.GroupBox12.Controls.Add(Me.tsib2)
        Me.GroupBox12.Controls.Add(Me.tsib1)
        Me.GroupBox12.Controls.Add(Me.Label26)
        Me.GroupBox12.Controls.Add(Me.Label24)
        Me.GroupBox12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox12.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox12.ForeColor = System.Drawing.Color.Crimson
        Me.GroupBox12.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(628, 114)
        Me.GroupBox12.TabIndex = 1
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "Details of Sibiling"
        '
        'ts2class
        '
        Me.ts2class.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ts2class.ForeColor = System.Drawing.Color.Purple
        Me.ts2class.Location = New System.Drawing.Point(288, 65)
        Me.ts2class.MaxLength = 2
        Me.ts2class.Name = "ts2class"
        Me.ts2class.Size = New System.Drawing.Size(36, 23)
        Me.ts2class.TabIndex = 44
        Me.ts2class.Text = "99"
        Me.ts2class.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ts1class
        '
        Me.ts1class.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ts1class.ForeColor = System.Drawing.Color.Purple
        Me.ts1class.Location = New System.Drawing.Point(288, 32)
        Me.ts1class.MaxLength = 2
        Me.ts1class.Name = "ts1class"
        Me.ts1class.Size = New System.Drawing.Size(36, 23)
        Me.ts1class.TabIndex = 42
        Me.ts1class.Text = "99"
        Me.ts1class.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label28.Location = New System.Drawing.Point(256, 11)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(133, 20)
        Me.Label28.TabIndex = 149
        Me.Label28.Text = "Class in AY (2013-14)"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tsib2
        '
        Me.tsib2.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsib2.ForeColor = System.Drawing.Color.Purple
        Me.tsib2.Location = New System.Drawing.Point(73, 61)
        Me.tsib2.Name = "tsib2"
        Me.tsib2.Size = New System.Drawing.Size(160, 23)
        Me.tsib2.TabIndex = 43
        Me.tsib2.Text = "Brother / Sister"
        '
        'tsib1
        '
        Me.tsib1.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsib1.ForeColor = System.Drawing.Color.Purple
        Me.tsib1.Location = New System.Drawing.Point(73, 32)
        Me.tsib1.Name = "tsib1"
        Me.tsib1.Size = New System.Drawing.Size(160, 23)
        Me.tsib1.TabIndex = 41
        Me.tsib1.Text = "Brother / Sister"
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label26.Location = New System.Drawing.Point(17, 65)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(64, 14)
        Me.Label26.TabIndex = 148
        Me.Label26.Text = "Name 2"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label24.Location = New System.Drawing.Point(17, 35)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(64, 14)
        Me.Label24.TabIndex = 147
        Me.Label24.Text = "Name 1"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.SplitContainer2)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel6.Location = New System.Drawing.Point(17, 191)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(1332, 140)
        Me.Panel6.TabIndex = 4
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Name = "SplitContainer2"
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.GroupBox5)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.GroupBox10)
        Me.SplitContainer2.Size = New System.Drawing.Size(1332, 140)
        Me.SplitContainer2.SplitterDistance = 700
        Me.SplitContainer2.TabIndex = 0
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label2)
        Me.GroupBox5.Controls.Add(Me.GroupBox9)
        Me.GroupBox5.Controls.Add(Me.Label6)
        Me.GroupBox5.Controls.Add(Me.mmail)
        Me.GroupBox5.Controls.Add(Me.fmail)
        Me.GroupBox5.Controls.Add(Me.cmail)
        Me.GroupBox5.Controls.Add(Me.Label35)
        Me.GroupBox5.Controls.Add(Me.mmobile)
        Me.GroupBox5.Controls.Add(Me.fmobile)
        Me.GroupBox5.Controls.Add(Me.GroupBox7)
        Me.GroupBox5.Controls.Add(Me.Label36)
        Me.GroupBox5.Controls.Add(Me.cmobile)
        Me.GroupBox5.Controls.Add(Me.Label38)
        Me.GroupBox5.Controls.Add(Me.Label37)
        Me.GroupBox5.Controls.Add(Me.Label33)
        Me.GroupBox5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox5.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.ForeColor = System.Drawing.Color.Crimson
        Me.GroupBox5.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(700, 140)
        Me.GroupBox5.TabIndex = 0
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Communication Details"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.BlueViolet
        Me.Label2.Location = New System.Drawing.Point(175, 6)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(84, 19)
        Me.Label2.TabIndex = 118
        Me.Label2.Text = "Mobile"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.rbpmail3)
        Me.GroupBox9.Controls.Add(Me.rbpmail2)
        Me.GroupBox9.Controls.Add(Me.rbpmail1)
        Me.GroupBox9.Location = New System.Drawing.Point(603, 20)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(36, 86)
        Me.GroupBox9.TabIndex = 28
        Me.GroupBox9.TabStop = False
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
        Me.Label6.Location = New System.Drawing.Point(594, 7)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(62, 17)
        Me.Label6.TabIndex = 117
        Me.Label6.Text = "Preferred"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'mmail
        '
        Me.mmail.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mmail.ForeColor = System.Drawing.Color.Purple
        Me.mmail.Location = New System.Drawing.Point(328, 77)
        Me.mmail.Name = "mmail"
        Me.mmail.Size = New System.Drawing.Size(268, 23)
        Me.mmail.TabIndex = 26
        Me.mmail.Text = "email ID"
        '
        'fmail
        '
        Me.fmail.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fmail.ForeColor = System.Drawing.Color.Purple
        Me.fmail.Location = New System.Drawing.Point(328, 53)
        Me.fmail.Name = "fmail"
        Me.fmail.Size = New System.Drawing.Size(268, 23)
        Me.fmail.TabIndex = 24
        Me.fmail.Text = "email ID"
        '
        'cmail
        '
        Me.cmail.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmail.ForeColor = System.Drawing.Color.Purple
        Me.cmail.Location = New System.Drawing.Point(328, 29)
        Me.cmail.Name = "cmail"
        Me.cmail.Size = New System.Drawing.Size(268, 23)
        Me.cmail.TabIndex = 22
        Me.cmail.Text = "email ID"
        '
        'Label35
        '
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.BlueViolet
        Me.Label35.Location = New System.Drawing.Point(333, 8)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(191, 19)
        Me.Label35.TabIndex = 116
        Me.Label35.Text = "email ID"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'mmobile
        '
        Me.mmobile.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mmobile.ForeColor = System.Drawing.Color.Purple
        Me.mmobile.Location = New System.Drawing.Point(131, 79)
        Me.mmobile.MaxLength = 10
        Me.mmobile.Name = "mmobile"
        Me.mmobile.Size = New System.Drawing.Size(145, 23)
        Me.mmobile.TabIndex = 25
        Me.mmobile.Text = "10 digits"
        Me.mmobile.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'fmobile
        '
        Me.fmobile.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fmobile.ForeColor = System.Drawing.Color.Purple
        Me.fmobile.Location = New System.Drawing.Point(131, 53)
        Me.fmobile.MaxLength = 10
        Me.fmobile.Name = "fmobile"
        Me.fmobile.Size = New System.Drawing.Size(145, 23)
        Me.fmobile.TabIndex = 23
        Me.fmobile.Text = "10 digits"
        Me.fmobile.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.rbpmob3)
        Me.GroupBox7.Controls.Add(Me.rbpmob2)
        Me.GroupBox7.Controls.Add(Me.rbpmob1)
        Me.GroupBox7.Location = New System.Drawing.Point(276, 23)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(36, 85)
        Me.GroupBox7.TabIndex = 27
        Me.GroupBox7.TabStop = False
        '
        'rbpmob3
        '
        Me.rbpmob3.AutoSize = True
        Me.rbpmob3.Location = New System.Drawing.Point(9, 60)
        Me.rbpmob3.Name = "rbpmob3"
        Me.rbpmob3.Size = New System.Drawing.Size(14, 13)
        Me.rbpmob3.TabIndex = 2
        Me.rbpmob3.TabStop = True
        Me.rbpmob3.UseVisualStyleBackColor = True
        '
        'rbpmob2
        '
        Me.rbpmob2.AutoSize = True
        Me.rbpmob2.Location = New System.Drawing.Point(9, 36)
        Me.rbpmob2.Name = "rbpmob2"
        Me.rbpmob2.Size = New System.Drawing.Size(14, 13)
        Me.rbpmob2.TabIndex = 1
        Me.rbpmob2.TabStop = True
        Me.rbpmob2.UseVisualStyleBackColor = True
        '
        'rbpmob1
        '
        Me.rbpmob1.AutoSize = True
        Me.rbpmob1.Location = New System.Drawing.Point(9, 11)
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
        Me.Label36.Location = New System.Drawing.Point(265, 8)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(62, 17)
        Me.Label36.TabIndex = 84
        Me.Label36.Text = "Preferred"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmobile
        '
        Me.cmobile.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmobile.ForeColor = System.Drawing.Color.Purple
        Me.cmobile.Location = New System.Drawing.Point(131, 26)
        Me.cmobile.MaxLength = 10
        Me.cmobile.Name = "cmobile"
        Me.cmobile.Size = New System.Drawing.Size(145, 23)
        Me.cmobile.TabIndex = 21
        Me.cmobile.Text = "10 digits"
        Me.cmobile.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label38
        '
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label38.Location = New System.Drawing.Point(7, 78)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(127, 23)
        Me.Label38.TabIndex = 83
        Me.Label38.Text = "Mother's contact"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label37
        '
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label37.Location = New System.Drawing.Point(7, 51)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(127, 23)
        Me.Label37.TabIndex = 82
        Me.Label37.Text = "Father's contact"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label33
        '
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label33.Location = New System.Drawing.Point(6, 25)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(127, 23)
        Me.Label33.TabIndex = 81
        Me.Label33.Text = "Candidate's contact"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.fname3)
        Me.GroupBox10.Controls.Add(Me.fname2)
        Me.GroupBox10.Controls.Add(Me.fname1)
        Me.GroupBox10.Controls.Add(Me.Label7)
        Me.GroupBox10.Controls.Add(Me.Label40)
        Me.GroupBox10.Controls.Add(Me.capin)
        Me.GroupBox10.Controls.Add(Me.cacity)
        Me.GroupBox10.Controls.Add(Me.ca2)
        Me.GroupBox10.Controls.Add(Me.ca1)
        Me.GroupBox10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox10.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox10.ForeColor = System.Drawing.Color.Crimson
        Me.GroupBox10.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(628, 140)
        Me.GroupBox10.TabIndex = 0
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Mailing Address"
        '
        'fname3
        '
        Me.fname3.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fname3.ForeColor = System.Drawing.Color.Purple
        Me.fname3.Location = New System.Drawing.Point(446, 20)
        Me.fname3.Name = "fname3"
        Me.fname3.Size = New System.Drawing.Size(158, 23)
        Me.fname3.TabIndex = 31
        Me.fname3.Text = "Last Name"
        '
        'fname2
        '
        Me.fname2.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fname2.ForeColor = System.Drawing.Color.Purple
        Me.fname2.Location = New System.Drawing.Point(303, 21)
        Me.fname2.Name = "fname2"
        Me.fname2.Size = New System.Drawing.Size(137, 23)
        Me.fname2.TabIndex = 30
        Me.fname2.Text = "Middle Name / Initial"
        '
        'fname1
        '
        Me.fname1.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fname1.ForeColor = System.Drawing.Color.Purple
        Me.fname1.Location = New System.Drawing.Point(128, 20)
        Me.fname1.Name = "fname1"
        Me.fname1.Size = New System.Drawing.Size(169, 23)
        Me.fname1.TabIndex = 29
        Me.fname1.Text = "First Name"
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label7.Location = New System.Drawing.Point(20, 20)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(97, 23)
        Me.Label7.TabIndex = 133
        Me.Label7.Text = "Father's Name"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label40
        '
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label40.Location = New System.Drawing.Point(468, 101)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(35, 16)
        Me.Label40.TabIndex = 129
        Me.Label40.Text = "Pin"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'capin
        '
        Me.capin.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.capin.ForeColor = System.Drawing.Color.Purple
        Me.capin.Location = New System.Drawing.Point(509, 101)
        Me.capin.MaxLength = 6
        Me.capin.Name = "capin"
        Me.capin.Size = New System.Drawing.Size(95, 23)
        Me.capin.TabIndex = 35
        Me.capin.Text = "6digit"
        Me.capin.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cacity
        '
        Me.cacity.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cacity.ForeColor = System.Drawing.Color.Purple
        Me.cacity.Location = New System.Drawing.Point(126, 100)
        Me.cacity.Name = "cacity"
        Me.cacity.Size = New System.Drawing.Size(302, 23)
        Me.cacity.TabIndex = 34
        Me.cacity.Text = "City"
        '
        'ca2
        '
        Me.ca2.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ca2.ForeColor = System.Drawing.Color.Purple
        Me.ca2.Location = New System.Drawing.Point(126, 73)
        Me.ca2.Name = "ca2"
        Me.ca2.Size = New System.Drawing.Size(478, 23)
        Me.ca2.TabIndex = 33
        Me.ca2.Text = "Street"
        '
        'ca1
        '
        Me.ca1.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ca1.ForeColor = System.Drawing.Color.Purple
        Me.ca1.Location = New System.Drawing.Point(127, 47)
        Me.ca1.Name = "ca1"
        Me.ca1.Size = New System.Drawing.Size(477, 23)
        Me.ca1.TabIndex = 32
        Me.ca1.Text = "House"
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.SplitContainer1)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(17, 26)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(1332, 165)
        Me.Panel5.TabIndex = 3
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.GroupBox1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.GroupBox2)
        Me.SplitContainer1.Size = New System.Drawing.Size(1332, 165)
        Me.SplitContainer1.SplitterDistance = 699
        Me.SplitContainer1.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label20)
        Me.GroupBox1.Controls.Add(Me.sclass)
        Me.GroupBox1.Controls.Add(Me.GroupBox8)
        Me.GroupBox1.Controls.Add(Me.GroupBox4)
        Me.GroupBox1.Controls.Add(Me.lmark)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.GroupBox3)
        Me.GroupBox1.Controls.Add(Me.tdob)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.sname3)
        Me.GroupBox1.Controls.Add(Me.sname2)
        Me.GroupBox1.Controls.Add(Me.sname1)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.Crimson
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(699, 165)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Details about the Student"
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label20.Location = New System.Drawing.Point(293, 53)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(136, 20)
        Me.Label20.TabIndex = 104
        Me.Label20.Text = "Class in AY (2013-14)"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'sclass
        '
        Me.sclass.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sclass.ForeColor = System.Drawing.Color.Purple
        Me.sclass.Location = New System.Drawing.Point(447, 53)
        Me.sclass.MaxLength = 2
        Me.sclass.Name = "sclass"
        Me.sclass.Size = New System.Drawing.Size(36, 23)
        Me.sclass.TabIndex = 5
        Me.sclass.Text = "99"
        Me.sclass.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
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
        Me.GroupBox8.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox8.Location = New System.Drawing.Point(327, 88)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(360, 71)
        Me.GroupBox8.TabIndex = 9
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Scholastic achievements"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(3, 20)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(52, 19)
        Me.CheckBox1.TabIndex = 1
        Me.CheckBox1.Text = "NTSE"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'CheckBox6
        '
        Me.CheckBox6.AutoSize = True
        Me.CheckBox6.Location = New System.Drawing.Point(62, 20)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(55, 19)
        Me.CheckBox6.TabIndex = 3
        Me.CheckBox6.Text = "MTSE"
        Me.CheckBox6.UseVisualStyleBackColor = True
        '
        'CheckBox9
        '
        Me.CheckBox9.AutoSize = True
        Me.CheckBox9.Location = New System.Drawing.Point(124, 39)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.Size = New System.Drawing.Size(44, 19)
        Me.CheckBox9.TabIndex = 6
        Me.CheckBox9.Text = "SAT"
        Me.CheckBox9.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(3, 39)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(54, 19)
        Me.CheckBox2.TabIndex = 2
        Me.CheckBox2.Text = "JSTSE"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'CheckBox5
        '
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.Location = New System.Drawing.Point(216, 19)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(53, 19)
        Me.CheckBox5.TabIndex = 7
        Me.CheckBox5.Text = "KVPY"
        Me.CheckBox5.UseVisualStyleBackColor = True
        '
        'tothers
        '
        Me.tothers.ForeColor = System.Drawing.Color.Purple
        Me.tothers.Location = New System.Drawing.Point(175, 39)
        Me.tothers.Name = "tothers"
        Me.tothers.Size = New System.Drawing.Size(179, 23)
        Me.tothers.TabIndex = 8
        Me.tothers.Text = "Others"
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Location = New System.Drawing.Point(62, 39)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(56, 19)
        Me.CheckBox3.TabIndex = 4
        Me.CheckBox3.Text = "SSTSE"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Location = New System.Drawing.Point(124, 20)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(86, 19)
        Me.CheckBox4.TabIndex = 5
        Me.CheckBox4.Text = "Olympiads"
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.RadioButton3)
        Me.GroupBox4.Controls.Add(Me.RadioButton4)
        Me.GroupBox4.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(135, 88)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(187, 71)
        Me.GroupBox4.TabIndex = 8
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Stream after class XII"
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Location = New System.Drawing.Point(6, 41)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(115, 19)
        Me.RadioButton3.TabIndex = 2
        Me.RadioButton3.TabStop = True
        Me.RadioButton3.Text = "Non-Engineering"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Location = New System.Drawing.Point(6, 19)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(89, 19)
        Me.RadioButton4.TabIndex = 1
        Me.RadioButton4.TabStop = True
        Me.RadioButton4.Text = "Engineering"
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'lmark
        '
        Me.lmark.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lmark.ForeColor = System.Drawing.Color.Purple
        Me.lmark.Location = New System.Drawing.Point(646, 54)
        Me.lmark.Name = "lmark"
        Me.lmark.Size = New System.Drawing.Size(41, 23)
        Me.lmark.TabIndex = 6
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label13.Location = New System.Drawing.Point(503, 53)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(145, 26)
        Me.Label13.TabIndex = 38
        Me.Label13.Text = "Last annual exam marks (%) / Aggregate"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.rbfemale)
        Me.GroupBox3.Controls.Add(Me.rbmale)
        Me.GroupBox3.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(9, 88)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(118, 63)
        Me.GroupBox3.TabIndex = 7
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Gender"
        '
        'rbfemale
        '
        Me.rbfemale.AutoSize = True
        Me.rbfemale.Location = New System.Drawing.Point(4, 41)
        Me.rbfemale.Name = "rbfemale"
        Me.rbfemale.Size = New System.Drawing.Size(64, 19)
        Me.rbfemale.TabIndex = 2
        Me.rbfemale.TabStop = True
        Me.rbfemale.Text = "Female"
        Me.rbfemale.UseVisualStyleBackColor = True
        '
        'rbmale
        '
        Me.rbmale.AutoSize = True
        Me.rbmale.Location = New System.Drawing.Point(5, 21)
        Me.rbmale.Name = "rbmale"
        Me.rbmale.Size = New System.Drawing.Size(53, 19)
        Me.rbmale.TabIndex = 1
        Me.rbmale.TabStop = True
        Me.rbmale.Text = "Male"
        Me.rbmale.UseVisualStyleBackColor = True
        '
        'tdob
        '
        Me.tdob.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tdob.ForeColor = System.Drawing.Color.Purple
        Me.tdob.Location = New System.Drawing.Point(112, 54)
        Me.tdob.MaxLength = 8
        Me.tdob.Name = "tdob"
        Me.tdob.Size = New System.Drawing.Size(169, 23)
        Me.tdob.TabIndex = 4
        Me.tdob.Text = "ddmmyyyy"
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label9.Location = New System.Drawing.Point(6, 53)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(89, 23)
        Me.Label9.TabIndex = 22
        Me.Label9.Text = "Date of birth"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'sname3
        '
        Me.sname3.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sname3.ForeColor = System.Drawing.Color.Purple
        Me.sname3.Location = New System.Drawing.Point(503, 23)
        Me.sname3.Name = "sname3"
        Me.sname3.Size = New System.Drawing.Size(184, 23)
        Me.sname3.TabIndex = 3
        Me.sname3.Text = "Last Name"
        '
        'sname2
        '
        Me.sname2.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sname2.ForeColor = System.Drawing.Color.Purple
        Me.sname2.Location = New System.Drawing.Point(296, 25)
        Me.sname2.Name = "sname2"
        Me.sname2.Size = New System.Drawing.Size(187, 23)
        Me.sname2.TabIndex = 2
        Me.sname2.Text = "Middle Name / Initial"
        '
        'sname1
        '
        Me.sname1.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sname1.ForeColor = System.Drawing.Color.Purple
        Me.sname1.Location = New System.Drawing.Point(112, 26)
        Me.sname1.Name = "sname1"
        Me.sname1.Size = New System.Drawing.Size(169, 23)
        Me.sname1.TabIndex = 1
        Me.sname1.Text = "First Name"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label5.Location = New System.Drawing.Point(6, 23)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(100, 23)
        Me.Label5.TabIndex = 20
        Me.Label5.Text = "Student Name"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.CheckBox7)
        Me.GroupBox2.Controls.Add(Me.gpdd)
        Me.GroupBox2.Controls.Add(Me.GroupBox6)
        Me.GroupBox2.Controls.Add(Me.testfee)
        Me.GroupBox2.Controls.Add(Me.Label69)
        Me.GroupBox2.Controls.Add(Me.Label68)
        Me.GroupBox2.Controls.Add(Me.sstudycentre)
        Me.GroupBox2.Controls.Add(Me.Label25)
        Me.GroupBox2.Controls.Add(Me.sregcentre)
        Me.GroupBox2.Controls.Add(Me.Label22)
        Me.GroupBox2.Controls.Add(Me.stestdate)
        Me.GroupBox2.Controls.Add(Me.Label29)
        Me.GroupBox2.Controls.Add(Me.stestcentre)
        Me.GroupBox2.Controls.Add(Me.Label27)
        Me.GroupBox2.Controls.Add(Me.sprogram)
        Me.GroupBox2.Controls.Add(Me.Label23)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox2.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(629, 165)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Details about the Test"
        '
        'CheckBox7
        '
        Me.CheckBox7.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox7.ForeColor = System.Drawing.Color.Crimson
        Me.CheckBox7.Location = New System.Drawing.Point(6, 107)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Size = New System.Drawing.Size(124, 40)
        Me.CheckBox7.TabIndex = 185
        Me.CheckBox7.Text = "School Recommended"
        Me.CheckBox7.UseVisualStyleBackColor = True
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
        Me.gpdd.Location = New System.Drawing.Point(313, 65)
        Me.gpdd.Name = "gpdd"
        Me.gpdd.Size = New System.Drawing.Size(298, 93)
        Me.gpdd.TabIndex = 17
        Me.gpdd.TabStop = False
        '
        'cbank
        '
        Me.cbank.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbank.FormattingEnabled = True
        Me.cbank.Location = New System.Drawing.Point(53, 68)
        Me.cbank.Name = "cbank"
        Me.cbank.Size = New System.Drawing.Size(239, 23)
        Me.cbank.TabIndex = 20
        '
        'insdated
        '
        Me.insdated.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.insdated.ForeColor = System.Drawing.Color.Purple
        Me.insdated.Location = New System.Drawing.Point(53, 40)
        Me.insdated.MaxLength = 8
        Me.insdated.Name = "insdated"
        Me.insdated.Size = New System.Drawing.Size(239, 23)
        Me.insdated.TabIndex = 19
        Me.insdated.Text = "ddmmyyyy"
        '
        'Label72
        '
        Me.Label72.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label72.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label72.Location = New System.Drawing.Point(3, 68)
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
        Me.Label71.Location = New System.Drawing.Point(6, 42)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(50, 16)
        Me.Label71.TabIndex = 175
        Me.Label71.Text = "Dated."
        Me.Label71.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'insno
        '
        Me.insno.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.insno.ForeColor = System.Drawing.Color.Purple
        Me.insno.Location = New System.Drawing.Point(53, 12)
        Me.insno.Name = "insno"
        Me.insno.Size = New System.Drawing.Size(239, 23)
        Me.insno.TabIndex = 18
        Me.insno.Text = "Inst. No"
        '
        'Label70
        '
        Me.Label70.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label70.Location = New System.Drawing.Point(11, 14)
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
        Me.GroupBox6.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.ForeColor = System.Drawing.Color.Black
        Me.GroupBox6.Location = New System.Drawing.Point(136, 80)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(169, 69)
        Me.GroupBox6.TabIndex = 16
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Mode"
        '
        'rbdd
        '
        Me.rbdd.AutoSize = True
        Me.rbdd.ForeColor = System.Drawing.Color.Crimson
        Me.rbdd.Location = New System.Drawing.Point(10, 41)
        Me.rbdd.Name = "rbdd"
        Me.rbdd.Size = New System.Drawing.Size(99, 19)
        Me.rbdd.TabIndex = 1
        Me.rbdd.TabStop = True
        Me.rbdd.Text = "DD/Pay order"
        Me.rbdd.UseVisualStyleBackColor = True
        '
        'rbcash
        '
        Me.rbcash.AutoSize = True
        Me.rbcash.ForeColor = System.Drawing.Color.Crimson
        Me.rbcash.Location = New System.Drawing.Point(9, 20)
        Me.rbcash.Name = "rbcash"
        Me.rbcash.Size = New System.Drawing.Size(52, 19)
        Me.rbcash.TabIndex = 0
        Me.rbcash.TabStop = True
        Me.rbcash.Text = "Cash"
        Me.rbcash.UseVisualStyleBackColor = True
        '
        'testfee
        '
        Me.testfee.Enabled = False
        Me.testfee.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.testfee.ForeColor = System.Drawing.Color.Purple
        Me.testfee.Location = New System.Drawing.Point(9, 81)
        Me.testfee.Name = "testfee"
        Me.testfee.Size = New System.Drawing.Size(74, 23)
        Me.testfee.TabIndex = 15
        Me.testfee.Text = "Test Fee"
        '
        'Label69
        '
        Me.Label69.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label69.Location = New System.Drawing.Point(21, 63)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(59, 16)
        Me.Label69.TabIndex = 184
        Me.Label69.Text = "Fee"
        Me.Label69.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label68
        '
        Me.Label68.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label68.Location = New System.Drawing.Point(219, 61)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(109, 16)
        Me.Label68.TabIndex = 183
        Me.Label68.Text = "Payment Details"
        Me.Label68.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'sstudycentre
        '
        Me.sstudycentre.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sstudycentre.ForeColor = System.Drawing.Color.Purple
        Me.sstudycentre.Location = New System.Drawing.Point(412, 37)
        Me.sstudycentre.MaxLength = 2
        Me.sstudycentre.Name = "sstudycentre"
        Me.sstudycentre.Size = New System.Drawing.Size(29, 23)
        Me.sstudycentre.TabIndex = 13
        Me.sstudycentre.Text = "99"
        Me.sstudycentre.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label25.Location = New System.Drawing.Point(394, 20)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(75, 19)
        Me.Label25.TabIndex = 74
        Me.Label25.Text = "Studycentre"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'sregcentre
        '
        Me.sregcentre.Enabled = False
        Me.sregcentre.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sregcentre.ForeColor = System.Drawing.Color.Purple
        Me.sregcentre.Location = New System.Drawing.Point(539, 37)
        Me.sregcentre.MaxLength = 2
        Me.sregcentre.Name = "sregcentre"
        Me.sregcentre.Size = New System.Drawing.Size(33, 23)
        Me.sregcentre.TabIndex = 14
        Me.sregcentre.Text = "21"
        Me.sregcentre.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label22.Location = New System.Drawing.Point(497, 18)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(117, 22)
        Me.Label22.TabIndex = 72
        Me.Label22.Text = "Registration centre"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'stestdate
        '
        Me.stestdate.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.stestdate.ForeColor = System.Drawing.Color.Purple
        Me.stestdate.Location = New System.Drawing.Point(253, 34)
        Me.stestdate.MaxLength = 8
        Me.stestdate.Name = "stestdate"
        Me.stestdate.Size = New System.Drawing.Size(92, 23)
        Me.stestdate.TabIndex = 12
        Me.stestdate.Text = "ddMMyyyy"
        Me.stestdate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label29.Location = New System.Drawing.Point(263, 16)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(65, 21)
        Me.Label29.TabIndex = 70
        Me.Label29.Text = "Test Date"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'stestcentre
        '
        Me.stestcentre.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.stestcentre.ForeColor = System.Drawing.Color.Purple
        Me.stestcentre.Location = New System.Drawing.Point(131, 34)
        Me.stestcentre.MaxLength = 3
        Me.stestcentre.Name = "stestcentre"
        Me.stestcentre.Size = New System.Drawing.Size(54, 23)
        Me.stestcentre.TabIndex = 11
        Me.stestcentre.Text = "999"
        Me.stestcentre.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label27.Location = New System.Drawing.Point(126, 14)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(71, 23)
        Me.Label27.TabIndex = 69
        Me.Label27.Text = "Testcentre"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'sprogram
        '
        Me.sprogram.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprogram.ForeColor = System.Drawing.Color.Purple
        Me.sprogram.Location = New System.Drawing.Point(9, 34)
        Me.sprogram.MaxLength = 4
        Me.sprogram.Name = "sprogram"
        Me.sprogram.Size = New System.Drawing.Size(51, 23)
        Me.sprogram.TabIndex = 10
        Me.sprogram.Text = "9999"
        Me.sprogram.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label23.Location = New System.Drawing.Point(6, 16)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(57, 21)
        Me.Label23.TabIndex = 68
        Me.Label23.Text = "Program"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel4
        '
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel4.Location = New System.Drawing.Point(1349, 26)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(21, 724)
        Me.Panel4.TabIndex = 2
        '
        'Panel3
        '
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel3.Location = New System.Drawing.Point(0, 26)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(17, 724)
        Me.Panel3.TabIndex = 1
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Button1)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1370, 26)
        Me.Panel2.TabIndex = 0
        '
        'Button1
        '
        Me.Button1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Button1.Location = New System.Drawing.Point(1295, 0)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 26)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "Close"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Maroon
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(1370, 26)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Registration"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'reg16
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(1370, 750)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.Name = "reg16"
        Me.Text = "Registration"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel10.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.SplitContainer3.Panel1.ResumeLayout(False)
        Me.SplitContainer3.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer3.ResumeLayout(False)
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer2.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.gpdd.ResumeLayout(False)
        Me.gpdd.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
