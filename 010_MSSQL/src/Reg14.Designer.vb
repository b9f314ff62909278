<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Reg14
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.TextBox60 = New System.Windows.Forms.TextBox()
        Me.TextBox61 = New System.Windows.Forms.TextBox()
        Me.TextBox62 = New System.Windows.Forms.TextBox()
        Me.TextBox63 = New System.Windows.Forms.TextBox()
        Me.TextBox64 = New System.Windows.Forms.TextBox()
        Me.TextBox65 = New System.Windows.Forms.TextBox()
        Me.TextBox66 = New System.Windows.Forms.TextBox()
        Me.TextBox67 = New System.Windows.Forms.TextBox()
        Me.TextBox68 = New System.Windows.Forms.TextBox()
        Me.TextBox69 = New System.Windows.Forms.TextBox()
        Me.TextBox50 = New System.Windows.Forms.TextBox()
        Me.TextBox51 = New System.Windows.Forms.TextBox()
        Me.TextBox52 = New System.Windows.Forms.TextBox()
        Me.TextBox53 = New System.Windows.Forms.TextBox()
        Me.TextBox54 = New System.Windows.Forms.TextBox()
        Me.TextBox55 = New System.Windows.Forms.TextBox()
        Me.TextBox56 = New System.Windows.Forms.TextBox()
        Me.TextBox57 = New System.Windows.Forms.TextBox()
        Me.TextBox58 = New System.Windows.Forms.TextBox()
        Me.TextBox59 = New System.Windows.Forms.TextBox()
        Me.TextBox47 = New System.Windows.Forms.TextBox()
        Me.TextBox48 = New System.Windows.Forms.TextBox()
        Me.TextBox39 = New System.Windows.Forms.TextBox()
        Me.TextBox40 = New System.Windows.Forms.TextBox()
        Me.TextBox41 = New System.Windows.Forms.TextBox()
        Me.TextBox42 = New System.Windows.Forms.TextBox()
        Me.TextBox43 = New System.Windows.Forms.TextBox()
        Me.TextBox44 = New System.Windows.Forms.TextBox()
        Me.TextBox45 = New System.Windows.Forms.TextBox()
        Me.TextBox46 = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.TextBox26 = New System.Windows.Forms.TextBox()
        Me.TextBox32 = New System.Windows.Forms.TextBox()
        Me.TextBox33 = New System.Windows.Forms.TextBox()
        Me.TextBox34 = New System.Windows.Forms.TextBox()
        Me.TextBox35 = New System.Windows.Forms.TextBox()
        Me.TextBox36 = New System.Windows.Forms.TextBox()
        Me.TextBox37 = New System.Windows.Forms.TextBox()
        Me.TextBox38 = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.TextBox20 = New System.Windows.Forms.TextBox()
        Me.TextBox21 = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.TextBox15 = New System.Windows.Forms.TextBox()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.RadioButton7 = New System.Windows.Forms.RadioButton()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.RadioButton6 = New System.Windows.Forms.RadioButton()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.TextBox120 = New System.Windows.Forms.TextBox()
        Me.TextBox118 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.TextBox119 = New System.Windows.Forms.TextBox()
        Me.TextBox116 = New System.Windows.Forms.TextBox()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBox117 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TextBox115 = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TextBox114 = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TextBox108 = New System.Windows.Forms.TextBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.TextBox89 = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.TextBox80 = New System.Windows.Forms.TextBox()
        Me.TextBox81 = New System.Windows.Forms.TextBox()
        Me.TextBox82 = New System.Windows.Forms.TextBox()
        Me.TextBox83 = New System.Windows.Forms.TextBox()
        Me.TextBox84 = New System.Windows.Forms.TextBox()
        Me.TextBox85 = New System.Windows.Forms.TextBox()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.TextBox86 = New System.Windows.Forms.TextBox()
        Me.TextBox87 = New System.Windows.Forms.TextBox()
        Me.TextBox88 = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.TextBox18 = New System.Windows.Forms.TextBox()
        Me.TextBox19 = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.TextBox17 = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TextBox27 = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TextBox30 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TextBox31 = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.TextBox113 = New System.Windows.Forms.TextBox()
        Me.RadioButton5 = New System.Windows.Forms.RadioButton()
        Me.TextBox112 = New System.Windows.Forms.TextBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.TextBox107 = New System.Windows.Forms.TextBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.TextBox105 = New System.Windows.Forms.TextBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.TextBox104 = New System.Windows.Forms.TextBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.TextBox90 = New System.Windows.Forms.TextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.TextBox128 = New System.Windows.Forms.TextBox()
        Me.CheckBox9 = New System.Windows.Forms.CheckBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.TextBox74 = New System.Windows.Forms.TextBox()
        Me.TextBox75 = New System.Windows.Forms.TextBox()
        Me.TextBox111 = New System.Windows.Forms.TextBox()
        Me.TextBox76 = New System.Windows.Forms.TextBox()
        Me.TextBox77 = New System.Windows.Forms.TextBox()
        Me.TextBox106 = New System.Windows.Forms.TextBox()
        Me.TextBox78 = New System.Windows.Forms.TextBox()
        Me.TextBox103 = New System.Windows.Forms.TextBox()
        Me.TextBox79 = New System.Windows.Forms.TextBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.TextBox73 = New System.Windows.Forms.TextBox()
        Me.TextBox72 = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextBox28 = New System.Windows.Forms.TextBox()
        Me.TextBox29 = New System.Windows.Forms.TextBox()
        Me.RadioButton12 = New System.Windows.Forms.RadioButton()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.TextBox16 = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.RadioButton11 = New System.Windows.Forms.RadioButton()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.TextBox130 = New System.Windows.Forms.TextBox()
        Me.TextBox129 = New System.Windows.Forms.TextBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.TextBox102 = New System.Windows.Forms.TextBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.TextBox101 = New System.Windows.Forms.TextBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.RadioButton8 = New System.Windows.Forms.RadioButton()
        Me.RadioButton9 = New System.Windows.Forms.RadioButton()
        Me.RadioButton10 = New System.Windows.Forms.RadioButton()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.TextBox71 = New System.Windows.Forms.TextBox()
        Me.TextBox70 = New System.Windows.Forms.TextBox()
        Me.TextBox49 = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.TextBox22 = New System.Windows.Forms.TextBox()
        Me.TextBox23 = New System.Windows.Forms.TextBox()
        Me.TextBox24 = New System.Windows.Forms.TextBox()
        Me.TextBox25 = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.TextBox121 = New System.Windows.Forms.TextBox()
        Me.TextBox122 = New System.Windows.Forms.TextBox()
        Me.TextBox123 = New System.Windows.Forms.TextBox()
        Me.TextBox124 = New System.Windows.Forms.TextBox()
        Me.TextBox125 = New System.Windows.Forms.TextBox()
        Me.TextBox126 = New System.Windows.Forms.TextBox()
        Me.TextBox127 = New System.Windows.Forms.TextBox()
        Me.TextBox109 = New System.Windows.Forms.TextBox()
        Me.TextBox110 = New System.Windows.Forms.TextBox()
        Me.TextBox100 = New System.Windows.Forms.TextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.TextBox94 = New System.Windows.Forms.TextBox()
        Me.TextBox95 = New System.Windows.Forms.TextBox()
        Me.TextBox96 = New System.Windows.Forms.TextBox()
        Me.TextBox97 = New System.Windows.Forms.TextBox()
        Me.TextBox98 = New System.Windows.Forms.TextBox()
        Me.TextBox99 = New System.Windows.Forms.TextBox()
        Me.TextBox93 = New System.Windows.Forms.TextBox()
        Me.TextBox92 = New System.Windows.Forms.TextBox()
        Me.TextBox91 = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.Panel3.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(183, 750)
        Me.Panel1.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel2.Location = New System.Drawing.Point(1187, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(183, 750)
        Me.Panel2.TabIndex = 1
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Panel4)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel3.Location = New System.Drawing.Point(183, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(998, 750)
        Me.Panel3.TabIndex = 2
        '
        'TextBox60
        '
        Me.TextBox60.ForeColor = System.Drawing.Color.Purple
        Me.TextBox60.Location = New System.Drawing.Point(164, 272)
        Me.TextBox60.MaxLength = 1
        Me.TextBox60.Name = "TextBox60"
        Me.TextBox60.Size = New System.Drawing.Size(17, 20)
        Me.TextBox60.TabIndex = 72
        Me.TextBox60.Text = "y"
        '
        'TextBox61
        '
        Me.TextBox61.ForeColor = System.Drawing.Color.Purple
        Me.TextBox61.Location = New System.Drawing.Point(146, 272)
        Me.TextBox61.MaxLength = 1
        Me.TextBox61.Name = "TextBox61"
        Me.TextBox61.Size = New System.Drawing.Size(17, 20)
        Me.TextBox61.TabIndex = 71
        Me.TextBox61.Text = "y"
        '
        'TextBox62
        '
        Me.TextBox62.ForeColor = System.Drawing.Color.Purple
        Me.TextBox62.Location = New System.Drawing.Point(127, 272)
        Me.TextBox62.MaxLength = 1
        Me.TextBox62.Name = "TextBox62"
        Me.TextBox62.Size = New System.Drawing.Size(17, 20)
        Me.TextBox62.TabIndex = 70
        Me.TextBox62.Text = "y"
        '
        'TextBox63
        '
        Me.TextBox63.ForeColor = System.Drawing.Color.Purple
        Me.TextBox63.Location = New System.Drawing.Point(109, 272)
        Me.TextBox63.MaxLength = 1
        Me.TextBox63.Name = "TextBox63"
        Me.TextBox63.Size = New System.Drawing.Size(17, 20)
        Me.TextBox63.TabIndex = 69
        Me.TextBox63.Text = "y"
        '
        'TextBox64
        '
        Me.TextBox64.ForeColor = System.Drawing.Color.Purple
        Me.TextBox64.Location = New System.Drawing.Point(91, 272)
        Me.TextBox64.MaxLength = 1
        Me.TextBox64.Name = "TextBox64"
        Me.TextBox64.Size = New System.Drawing.Size(17, 20)
        Me.TextBox64.TabIndex = 68
        Me.TextBox64.Text = "y"
        '
        'TextBox65
        '
        Me.TextBox65.ForeColor = System.Drawing.Color.Purple
        Me.TextBox65.Location = New System.Drawing.Point(73, 272)
        Me.TextBox65.MaxLength = 1
        Me.TextBox65.Name = "TextBox65"
        Me.TextBox65.Size = New System.Drawing.Size(17, 20)
        Me.TextBox65.TabIndex = 67
        Me.TextBox65.Text = "y"
        '
        'TextBox66
        '
        Me.TextBox66.ForeColor = System.Drawing.Color.Purple
        Me.TextBox66.Location = New System.Drawing.Point(54, 272)
        Me.TextBox66.MaxLength = 1
        Me.TextBox66.Name = "TextBox66"
        Me.TextBox66.Size = New System.Drawing.Size(17, 20)
        Me.TextBox66.TabIndex = 66
        Me.TextBox66.Text = "m"
        '
        'TextBox67
        '
        Me.TextBox67.ForeColor = System.Drawing.Color.Purple
        Me.TextBox67.Location = New System.Drawing.Point(36, 272)
        Me.TextBox67.MaxLength = 1
        Me.TextBox67.Name = "TextBox67"
        Me.TextBox67.Size = New System.Drawing.Size(17, 20)
        Me.TextBox67.TabIndex = 65
        Me.TextBox67.Text = "m"
        '
        'TextBox68
        '
        Me.TextBox68.ForeColor = System.Drawing.Color.Purple
        Me.TextBox68.Location = New System.Drawing.Point(19, 272)
        Me.TextBox68.MaxLength = 1
        Me.TextBox68.Name = "TextBox68"
        Me.TextBox68.Size = New System.Drawing.Size(17, 20)
        Me.TextBox68.TabIndex = 64
        Me.TextBox68.Text = "d"
        '
        'TextBox69
        '
        Me.TextBox69.ForeColor = System.Drawing.Color.Purple
        Me.TextBox69.Location = New System.Drawing.Point(1, 272)
        Me.TextBox69.MaxLength = 1
        Me.TextBox69.Name = "TextBox69"
        Me.TextBox69.Size = New System.Drawing.Size(17, 20)
        Me.TextBox69.TabIndex = 63
        Me.TextBox69.Text = "d"
        '
        'TextBox50
        '
        Me.TextBox50.ForeColor = System.Drawing.Color.Purple
        Me.TextBox50.Location = New System.Drawing.Point(164, 246)
        Me.TextBox50.MaxLength = 1
        Me.TextBox50.Name = "TextBox50"
        Me.TextBox50.Size = New System.Drawing.Size(17, 20)
        Me.TextBox50.TabIndex = 62
        Me.TextBox50.Text = "y"
        '
        'TextBox51
        '
        Me.TextBox51.ForeColor = System.Drawing.Color.Purple
        Me.TextBox51.Location = New System.Drawing.Point(146, 246)
        Me.TextBox51.MaxLength = 1
        Me.TextBox51.Name = "TextBox51"
        Me.TextBox51.Size = New System.Drawing.Size(17, 20)
        Me.TextBox51.TabIndex = 61
        Me.TextBox51.Text = "y"
        '
        'TextBox52
        '
        Me.TextBox52.ForeColor = System.Drawing.Color.Purple
        Me.TextBox52.Location = New System.Drawing.Point(127, 246)
        Me.TextBox52.MaxLength = 1
        Me.TextBox52.Name = "TextBox52"
        Me.TextBox52.Size = New System.Drawing.Size(17, 20)
        Me.TextBox52.TabIndex = 60
        Me.TextBox52.Text = "y"
        '
        'TextBox53
        '
        Me.TextBox53.ForeColor = System.Drawing.Color.Purple
        Me.TextBox53.Location = New System.Drawing.Point(109, 246)
        Me.TextBox53.MaxLength = 1
        Me.TextBox53.Name = "TextBox53"
        Me.TextBox53.Size = New System.Drawing.Size(17, 20)
        Me.TextBox53.TabIndex = 59
        Me.TextBox53.Text = "y"
        '
        'TextBox54
        '
        Me.TextBox54.ForeColor = System.Drawing.Color.Purple
        Me.TextBox54.Location = New System.Drawing.Point(91, 246)
        Me.TextBox54.MaxLength = 1
        Me.TextBox54.Name = "TextBox54"
        Me.TextBox54.Size = New System.Drawing.Size(17, 20)
        Me.TextBox54.TabIndex = 58
        Me.TextBox54.Text = "y"
        '
        'TextBox55
        '
        Me.TextBox55.ForeColor = System.Drawing.Color.Purple
        Me.TextBox55.Location = New System.Drawing.Point(73, 246)
        Me.TextBox55.MaxLength = 1
        Me.TextBox55.Name = "TextBox55"
        Me.TextBox55.Size = New System.Drawing.Size(17, 20)
        Me.TextBox55.TabIndex = 57
        Me.TextBox55.Text = "y"
        '
        'TextBox56
        '
        Me.TextBox56.ForeColor = System.Drawing.Color.Purple
        Me.TextBox56.Location = New System.Drawing.Point(54, 246)
        Me.TextBox56.MaxLength = 1
        Me.TextBox56.Name = "TextBox56"
        Me.TextBox56.Size = New System.Drawing.Size(17, 20)
        Me.TextBox56.TabIndex = 56
        Me.TextBox56.Text = "m"
        '
        'TextBox57
        '
        Me.TextBox57.ForeColor = System.Drawing.Color.Purple
        Me.TextBox57.Location = New System.Drawing.Point(36, 246)
        Me.TextBox57.MaxLength = 1
        Me.TextBox57.Name = "TextBox57"
        Me.TextBox57.Size = New System.Drawing.Size(17, 20)
        Me.TextBox57.TabIndex = 55
        Me.TextBox57.Text = "m"
        '
        'TextBox58
        '
        Me.TextBox58.ForeColor = System.Drawing.Color.Purple
        Me.TextBox58.Location = New System.Drawing.Point(19, 246)
        Me.TextBox58.MaxLength = 1
        Me.TextBox58.Name = "TextBox58"
        Me.TextBox58.Size = New System.Drawing.Size(17, 20)
        Me.TextBox58.TabIndex = 54
        Me.TextBox58.Text = "d"
        '
        'TextBox59
        '
        Me.TextBox59.ForeColor = System.Drawing.Color.Purple
        Me.TextBox59.Location = New System.Drawing.Point(1, 246)
        Me.TextBox59.MaxLength = 1
        Me.TextBox59.Name = "TextBox59"
        Me.TextBox59.Size = New System.Drawing.Size(17, 20)
        Me.TextBox59.TabIndex = 53
        Me.TextBox59.Text = "d"
        '
        'TextBox47
        '
        Me.TextBox47.ForeColor = System.Drawing.Color.Purple
        Me.TextBox47.Location = New System.Drawing.Point(164, 220)
        Me.TextBox47.MaxLength = 1
        Me.TextBox47.Name = "TextBox47"
        Me.TextBox47.Size = New System.Drawing.Size(17, 20)
        Me.TextBox47.TabIndex = 52
        Me.TextBox47.Text = "y"
        '
        'TextBox48
        '
        Me.TextBox48.ForeColor = System.Drawing.Color.Purple
        Me.TextBox48.Location = New System.Drawing.Point(146, 220)
        Me.TextBox48.MaxLength = 1
        Me.TextBox48.Name = "TextBox48"
        Me.TextBox48.Size = New System.Drawing.Size(17, 20)
        Me.TextBox48.TabIndex = 51
        Me.TextBox48.Text = "y"
        '
        'TextBox39
        '
        Me.TextBox39.ForeColor = System.Drawing.Color.Purple
        Me.TextBox39.Location = New System.Drawing.Point(127, 220)
        Me.TextBox39.MaxLength = 1
        Me.TextBox39.Name = "TextBox39"
        Me.TextBox39.Size = New System.Drawing.Size(17, 20)
        Me.TextBox39.TabIndex = 50
        Me.TextBox39.Text = "y"
        '
        'TextBox40
        '
        Me.TextBox40.ForeColor = System.Drawing.Color.Purple
        Me.TextBox40.Location = New System.Drawing.Point(109, 220)
        Me.TextBox40.MaxLength = 1
        Me.TextBox40.Name = "TextBox40"
        Me.TextBox40.Size = New System.Drawing.Size(17, 20)
        Me.TextBox40.TabIndex = 49
        Me.TextBox40.Text = "y"
        '
        'TextBox41
        '
        Me.TextBox41.ForeColor = System.Drawing.Color.Purple
        Me.TextBox41.Location = New System.Drawing.Point(91, 220)
        Me.TextBox41.MaxLength = 1
        Me.TextBox41.Name = "TextBox41"
        Me.TextBox41.Size = New System.Drawing.Size(17, 20)
        Me.TextBox41.TabIndex = 48
        Me.TextBox41.Text = "y"
        '
        'TextBox42
        '
        Me.TextBox42.ForeColor = System.Drawing.Color.Purple
        Me.TextBox42.Location = New System.Drawing.Point(73, 220)
        Me.TextBox42.MaxLength = 1
        Me.TextBox42.Name = "TextBox42"
        Me.TextBox42.Size = New System.Drawing.Size(17, 20)
        Me.TextBox42.TabIndex = 47
        Me.TextBox42.Text = "y"
        '
        'TextBox43
        '
        Me.TextBox43.ForeColor = System.Drawing.Color.Purple
        Me.TextBox43.Location = New System.Drawing.Point(54, 220)
        Me.TextBox43.MaxLength = 1
        Me.TextBox43.Name = "TextBox43"
        Me.TextBox43.Size = New System.Drawing.Size(17, 20)
        Me.TextBox43.TabIndex = 46
        Me.TextBox43.Text = "m"
        '
        'TextBox44
        '
        Me.TextBox44.ForeColor = System.Drawing.Color.Purple
        Me.TextBox44.Location = New System.Drawing.Point(36, 220)
        Me.TextBox44.MaxLength = 1
        Me.TextBox44.Name = "TextBox44"
        Me.TextBox44.Size = New System.Drawing.Size(17, 20)
        Me.TextBox44.TabIndex = 45
        Me.TextBox44.Text = "m"
        '
        'TextBox45
        '
        Me.TextBox45.ForeColor = System.Drawing.Color.Purple
        Me.TextBox45.Location = New System.Drawing.Point(19, 220)
        Me.TextBox45.MaxLength = 1
        Me.TextBox45.Name = "TextBox45"
        Me.TextBox45.Size = New System.Drawing.Size(17, 20)
        Me.TextBox45.TabIndex = 44
        Me.TextBox45.Text = "d"
        '
        'TextBox46
        '
        Me.TextBox46.ForeColor = System.Drawing.Color.Purple
        Me.TextBox46.Location = New System.Drawing.Point(1, 220)
        Me.TextBox46.MaxLength = 1
        Me.TextBox46.Name = "TextBox46"
        Me.TextBox46.Size = New System.Drawing.Size(17, 20)
        Me.TextBox46.TabIndex = 43
        Me.TextBox46.Text = "d"
        '
        'Label34
        '
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label34.Location = New System.Drawing.Point(0, 197)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(181, 23)
        Me.Label34.TabIndex = 42
        Me.Label34.Text = "Mobile Number"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox26
        '
        Me.TextBox26.ForeColor = System.Drawing.Color.Purple
        Me.TextBox26.Location = New System.Drawing.Point(223, 155)
        Me.TextBox26.MaxLength = 1
        Me.TextBox26.Name = "TextBox26"
        Me.TextBox26.Size = New System.Drawing.Size(17, 20)
        Me.TextBox26.TabIndex = 41
        Me.TextBox26.Text = "y"
        '
        'TextBox32
        '
        Me.TextBox32.ForeColor = System.Drawing.Color.Purple
        Me.TextBox32.Location = New System.Drawing.Point(205, 155)
        Me.TextBox32.MaxLength = 1
        Me.TextBox32.Name = "TextBox32"
        Me.TextBox32.Size = New System.Drawing.Size(17, 20)
        Me.TextBox32.TabIndex = 40
        Me.TextBox32.Text = "y"
        '
        'TextBox33
        '
        Me.TextBox33.ForeColor = System.Drawing.Color.Purple
        Me.TextBox33.Location = New System.Drawing.Point(187, 155)
        Me.TextBox33.MaxLength = 1
        Me.TextBox33.Name = "TextBox33"
        Me.TextBox33.Size = New System.Drawing.Size(17, 20)
        Me.TextBox33.TabIndex = 39
        Me.TextBox33.Text = "y"
        '
        'TextBox34
        '
        Me.TextBox34.ForeColor = System.Drawing.Color.Purple
        Me.TextBox34.Location = New System.Drawing.Point(169, 155)
        Me.TextBox34.MaxLength = 1
        Me.TextBox34.Name = "TextBox34"
        Me.TextBox34.Size = New System.Drawing.Size(17, 20)
        Me.TextBox34.TabIndex = 38
        Me.TextBox34.Text = "y"
        '
        'TextBox35
        '
        Me.TextBox35.ForeColor = System.Drawing.Color.Purple
        Me.TextBox35.Location = New System.Drawing.Point(144, 155)
        Me.TextBox35.MaxLength = 1
        Me.TextBox35.Name = "TextBox35"
        Me.TextBox35.Size = New System.Drawing.Size(17, 20)
        Me.TextBox35.TabIndex = 37
        Me.TextBox35.Text = "m"
        '
        'TextBox36
        '
        Me.TextBox36.ForeColor = System.Drawing.Color.Purple
        Me.TextBox36.Location = New System.Drawing.Point(126, 155)
        Me.TextBox36.MaxLength = 1
        Me.TextBox36.Name = "TextBox36"
        Me.TextBox36.Size = New System.Drawing.Size(17, 20)
        Me.TextBox36.TabIndex = 36
        Me.TextBox36.Text = "m"
        '
        'TextBox37
        '
        Me.TextBox37.ForeColor = System.Drawing.Color.Purple
        Me.TextBox37.Location = New System.Drawing.Point(103, 155)
        Me.TextBox37.MaxLength = 1
        Me.TextBox37.Name = "TextBox37"
        Me.TextBox37.Size = New System.Drawing.Size(17, 20)
        Me.TextBox37.TabIndex = 35
        Me.TextBox37.Text = "d"
        '
        'TextBox38
        '
        Me.TextBox38.ForeColor = System.Drawing.Color.Purple
        Me.TextBox38.Location = New System.Drawing.Point(85, 155)
        Me.TextBox38.MaxLength = 1
        Me.TextBox38.Name = "TextBox38"
        Me.TextBox38.Size = New System.Drawing.Size(17, 20)
        Me.TextBox38.TabIndex = 34
        Me.TextBox38.Text = "d"
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label29.Location = New System.Drawing.Point(21, 152)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(65, 23)
        Me.Label29.TabIndex = 33
        Me.Label29.Text = "Test Date"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.DarkGreen
        Me.Label30.Location = New System.Drawing.Point(3, 151)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(20, 23)
        Me.Label30.TabIndex = 32
        Me.Label30.Text = "f)"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox20
        '
        Me.TextBox20.ForeColor = System.Drawing.Color.Purple
        Me.TextBox20.Location = New System.Drawing.Point(152, 124)
        Me.TextBox20.MaxLength = 1
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Size = New System.Drawing.Size(17, 20)
        Me.TextBox20.TabIndex = 22
        Me.TextBox20.Text = "d"
        '
        'TextBox21
        '
        Me.TextBox21.ForeColor = System.Drawing.Color.Purple
        Me.TextBox21.Location = New System.Drawing.Point(134, 124)
        Me.TextBox21.MaxLength = 1
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.Size = New System.Drawing.Size(17, 20)
        Me.TextBox21.TabIndex = 21
        Me.TextBox21.Text = "d"
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label22.Location = New System.Drawing.Point(21, 122)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(125, 23)
        Me.Label22.TabIndex = 20
        Me.Label22.Text = "Registration centre"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.DarkGreen
        Me.Label21.Location = New System.Drawing.Point(3, 121)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(20, 23)
        Me.Label21.TabIndex = 19
        Me.Label21.Text = "b)"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label17.Location = New System.Drawing.Point(21, 81)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(222, 23)
        Me.Label17.TabIndex = 16
        Me.Label17.Text = "Stream you will persue after class XII"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.DarkGreen
        Me.Label16.Location = New System.Drawing.Point(3, 80)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(20, 23)
        Me.Label16.TabIndex = 15
        Me.Label16.Text = "g)"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox14
        '
        Me.TextBox14.ForeColor = System.Drawing.Color.Purple
        Me.TextBox14.Location = New System.Drawing.Point(151, 54)
        Me.TextBox14.MaxLength = 1
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(17, 20)
        Me.TextBox14.TabIndex = 14
        Me.TextBox14.Text = "y"
        '
        'TextBox15
        '
        Me.TextBox15.ForeColor = System.Drawing.Color.Purple
        Me.TextBox15.Location = New System.Drawing.Point(133, 54)
        Me.TextBox15.MaxLength = 1
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New System.Drawing.Size(17, 20)
        Me.TextBox15.TabIndex = 13
        Me.TextBox15.Text = "y"
        '
        'TextBox12
        '
        Me.TextBox12.ForeColor = System.Drawing.Color.Purple
        Me.TextBox12.Location = New System.Drawing.Point(115, 54)
        Me.TextBox12.MaxLength = 1
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(17, 20)
        Me.TextBox12.TabIndex = 12
        Me.TextBox12.Text = "y"
        '
        'RadioButton7
        '
        Me.RadioButton7.AutoSize = True
        Me.RadioButton7.Location = New System.Drawing.Point(9, 61)
        Me.RadioButton7.Name = "RadioButton7"
        Me.RadioButton7.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton7.TabIndex = 76
        Me.RadioButton7.TabStop = True
        Me.RadioButton7.UseVisualStyleBackColor = True
        '
        'TextBox13
        '
        Me.TextBox13.ForeColor = System.Drawing.Color.Purple
        Me.TextBox13.Location = New System.Drawing.Point(97, 54)
        Me.TextBox13.MaxLength = 1
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(17, 20)
        Me.TextBox13.TabIndex = 11
        Me.TextBox13.Text = "y"
        '
        'TextBox10
        '
        Me.TextBox10.ForeColor = System.Drawing.Color.Purple
        Me.TextBox10.Location = New System.Drawing.Point(69, 54)
        Me.TextBox10.MaxLength = 1
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(17, 20)
        Me.TextBox10.TabIndex = 10
        Me.TextBox10.Text = "m"
        '
        'TextBox11
        '
        Me.TextBox11.ForeColor = System.Drawing.Color.Purple
        Me.TextBox11.Location = New System.Drawing.Point(51, 54)
        Me.TextBox11.MaxLength = 1
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(17, 20)
        Me.TextBox11.TabIndex = 9
        Me.TextBox11.Text = "m"
        '
        'TextBox9
        '
        Me.TextBox9.ForeColor = System.Drawing.Color.Purple
        Me.TextBox9.Location = New System.Drawing.Point(24, 54)
        Me.TextBox9.MaxLength = 1
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(17, 20)
        Me.TextBox9.TabIndex = 8
        Me.TextBox9.Text = "d"
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(998, 22)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Registration Form"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'RadioButton6
        '
        Me.RadioButton6.AutoSize = True
        Me.RadioButton6.Location = New System.Drawing.Point(9, 34)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton6.TabIndex = 75
        Me.RadioButton6.TabStop = True
        Me.RadioButton6.UseVisualStyleBackColor = True
        '
        'TextBox8
        '
        Me.TextBox8.ForeColor = System.Drawing.Color.Purple
        Me.TextBox8.Location = New System.Drawing.Point(6, 54)
        Me.TextBox8.MaxLength = 1
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(17, 20)
        Me.TextBox8.TabIndex = 7
        Me.TextBox8.Text = "d"
        '
        'TextBox120
        '
        Me.TextBox120.ForeColor = System.Drawing.Color.Purple
        Me.TextBox120.Location = New System.Drawing.Point(0, 690)
        Me.TextBox120.Name = "TextBox120"
        Me.TextBox120.Size = New System.Drawing.Size(184, 20)
        Me.TextBox120.TabIndex = 94
        Me.TextBox120.Text = "Name of Sibiling1"
        '
        'TextBox118
        '
        Me.TextBox118.ForeColor = System.Drawing.Color.Purple
        Me.TextBox118.Location = New System.Drawing.Point(0, 671)
        Me.TextBox118.Name = "TextBox118"
        Me.TextBox118.Size = New System.Drawing.Size(184, 20)
        Me.TextBox118.TabIndex = 93
        Me.TextBox118.Text = "Name of Sibiling1"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.DarkGreen
        Me.Label4.Location = New System.Drawing.Point(1, 3)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(20, 23)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "a)"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.DarkGreen
        Me.Label28.Location = New System.Drawing.Point(1, 150)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(20, 23)
        Me.Label28.TabIndex = 27
        Me.Label28.Text = "e)"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox119
        '
        Me.TextBox119.ForeColor = System.Drawing.Color.Purple
        Me.TextBox119.Location = New System.Drawing.Point(0, 649)
        Me.TextBox119.Name = "TextBox119"
        Me.TextBox119.Size = New System.Drawing.Size(184, 20)
        Me.TextBox119.TabIndex = 92
        Me.TextBox119.Text = "Name of Sibiling1"
        '
        'TextBox116
        '
        Me.TextBox116.ForeColor = System.Drawing.Color.Purple
        Me.TextBox116.Location = New System.Drawing.Point(0, 628)
        Me.TextBox116.Name = "TextBox116"
        Me.TextBox116.Size = New System.Drawing.Size(184, 20)
        Me.TextBox116.TabIndex = 91
        Me.TextBox116.Text = "Name of Sibiling1"
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.Label58)
        Me.Panel5.Controls.Add(Me.Label54)
        Me.Panel5.Controls.Add(Me.Label31)
        Me.Panel5.Controls.Add(Me.Label18)
        Me.Panel5.Controls.Add(Me.Label3)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel5.Location = New System.Drawing.Point(0, 22)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(20, 728)
        Me.Panel5.TabIndex = 1
        '
        'Label58
        '
        Me.Label58.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label58.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.ForeColor = System.Drawing.Color.Red
        Me.Label58.Location = New System.Drawing.Point(0, 536)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(20, 48)
        Me.Label58.TabIndex = 8
        Me.Label58.Text = "6"
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label54
        '
        Me.Label54.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.ForeColor = System.Drawing.Color.Red
        Me.Label54.Location = New System.Drawing.Point(0, 488)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(20, 48)
        Me.Label54.TabIndex = 7
        Me.Label54.Text = "5"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label31
        '
        Me.Label31.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Red
        Me.Label31.Location = New System.Drawing.Point(0, 188)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(20, 300)
        Me.Label31.TabIndex = 6
        Me.Label31.Text = "3"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label18
        '
        Me.Label18.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Red
        Me.Label18.Location = New System.Drawing.Point(0, 114)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(20, 74)
        Me.Label18.TabIndex = 5
        Me.Label18.Text = "2"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Red
        Me.Label3.Location = New System.Drawing.Point(0, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(20, 114)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "1"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox117
        '
        Me.TextBox117.ForeColor = System.Drawing.Color.Purple
        Me.TextBox117.Location = New System.Drawing.Point(0, 606)
        Me.TextBox117.Name = "TextBox117"
        Me.TextBox117.Size = New System.Drawing.Size(184, 20)
        Me.TextBox117.TabIndex = 90
        Me.TextBox117.Text = "Name of Sibiling1"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.DarkGreen
        Me.Label6.Location = New System.Drawing.Point(1, 26)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(20, 23)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "b)"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox115
        '
        Me.TextBox115.ForeColor = System.Drawing.Color.Purple
        Me.TextBox115.Location = New System.Drawing.Point(0, 586)
        Me.TextBox115.Name = "TextBox115"
        Me.TextBox115.Size = New System.Drawing.Size(184, 20)
        Me.TextBox115.TabIndex = 89
        Me.TextBox115.Text = "Name of Sibiling1"
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.DarkGreen
        Me.Label19.Location = New System.Drawing.Point(0, 117)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(20, 33)
        Me.Label19.TabIndex = 8
        Me.Label19.Text = "a)"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox114
        '
        Me.TextBox114.ForeColor = System.Drawing.Color.Purple
        Me.TextBox114.Location = New System.Drawing.Point(0, 564)
        Me.TextBox114.Name = "TextBox114"
        Me.TextBox114.Size = New System.Drawing.Size(184, 20)
        Me.TextBox114.TabIndex = 88
        Me.TextBox114.Text = "Name of Sibiling1"
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.DarkGreen
        Me.Label14.Location = New System.Drawing.Point(3, 82)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(20, 23)
        Me.Label14.TabIndex = 7
        Me.Label14.Text = "f)"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label59
        '
        Me.Label59.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label59.Location = New System.Drawing.Point(0, 543)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(183, 23)
        Me.Label59.TabIndex = 87
        Me.Label59.Text = "Details about parents"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.DarkGreen
        Me.Label8.Location = New System.Drawing.Point(1, 51)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(20, 23)
        Me.Label8.TabIndex = 6
        Me.Label8.Text = "c)"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox108
        '
        Me.TextBox108.ForeColor = System.Drawing.Color.Purple
        Me.TextBox108.Location = New System.Drawing.Point(0, 516)
        Me.TextBox108.Name = "TextBox108"
        Me.TextBox108.Size = New System.Drawing.Size(184, 20)
        Me.TextBox108.TabIndex = 86
        Me.TextBox108.Text = "Name of Sibiling1"
        '
        'Label55
        '
        Me.Label55.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label55.Location = New System.Drawing.Point(-1, 488)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(183, 23)
        Me.Label55.TabIndex = 67
        Me.Label55.Text = "Details about your sibilings"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox89
        '
        Me.TextBox89.ForeColor = System.Drawing.Color.Purple
        Me.TextBox89.Location = New System.Drawing.Point(9, 426)
        Me.TextBox89.Name = "TextBox89"
        Me.TextBox89.Size = New System.Drawing.Size(170, 20)
        Me.TextBox89.TabIndex = 66
        Me.TextBox89.Text = "Phone Number"
        '
        'Label41
        '
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label41.Location = New System.Drawing.Point(3, 400)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(62, 23)
        Me.Label41.TabIndex = 65
        Me.Label41.Text = "Pin code"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox80
        '
        Me.TextBox80.ForeColor = System.Drawing.Color.Purple
        Me.TextBox80.Location = New System.Drawing.Point(162, 400)
        Me.TextBox80.MaxLength = 1
        Me.TextBox80.Name = "TextBox80"
        Me.TextBox80.Size = New System.Drawing.Size(17, 20)
        Me.TextBox80.TabIndex = 64
        Me.TextBox80.Text = "y"
        '
        'TextBox81
        '
        Me.TextBox81.ForeColor = System.Drawing.Color.Purple
        Me.TextBox81.Location = New System.Drawing.Point(144, 400)
        Me.TextBox81.MaxLength = 1
        Me.TextBox81.Name = "TextBox81"
        Me.TextBox81.Size = New System.Drawing.Size(17, 20)
        Me.TextBox81.TabIndex = 63
        Me.TextBox81.Text = "y"
        '
        'TextBox82
        '
        Me.TextBox82.ForeColor = System.Drawing.Color.Purple
        Me.TextBox82.Location = New System.Drawing.Point(126, 400)
        Me.TextBox82.MaxLength = 1
        Me.TextBox82.Name = "TextBox82"
        Me.TextBox82.Size = New System.Drawing.Size(17, 20)
        Me.TextBox82.TabIndex = 62
        Me.TextBox82.Text = "y"
        '
        'TextBox83
        '
        Me.TextBox83.ForeColor = System.Drawing.Color.Purple
        Me.TextBox83.Location = New System.Drawing.Point(108, 400)
        Me.TextBox83.MaxLength = 1
        Me.TextBox83.Name = "TextBox83"
        Me.TextBox83.Size = New System.Drawing.Size(17, 20)
        Me.TextBox83.TabIndex = 61
        Me.TextBox83.Text = "y"
        '
        'TextBox84
        '
        Me.TextBox84.ForeColor = System.Drawing.Color.Purple
        Me.TextBox84.Location = New System.Drawing.Point(89, 400)
        Me.TextBox84.MaxLength = 1
        Me.TextBox84.Name = "TextBox84"
        Me.TextBox84.Size = New System.Drawing.Size(17, 20)
        Me.TextBox84.TabIndex = 60
        Me.TextBox84.Text = "m"
        '
        'TextBox85
        '
        Me.TextBox85.ForeColor = System.Drawing.Color.Purple
        Me.TextBox85.Location = New System.Drawing.Point(71, 400)
        Me.TextBox85.MaxLength = 1
        Me.TextBox85.Name = "TextBox85"
        Me.TextBox85.Size = New System.Drawing.Size(17, 20)
        Me.TextBox85.TabIndex = 59
        Me.TextBox85.Text = "m"
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.Label19)
        Me.Panel6.Controls.Add(Me.Label14)
        Me.Panel6.Controls.Add(Me.Label8)
        Me.Panel6.Controls.Add(Me.Label6)
        Me.Panel6.Controls.Add(Me.Label4)
        Me.Panel6.Controls.Add(Me.Label28)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel6.Location = New System.Drawing.Point(20, 22)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(20, 728)
        Me.Panel6.TabIndex = 2
        '
        'TextBox86
        '
        Me.TextBox86.ForeColor = System.Drawing.Color.Purple
        Me.TextBox86.Location = New System.Drawing.Point(6, 375)
        Me.TextBox86.Name = "TextBox86"
        Me.TextBox86.Size = New System.Drawing.Size(175, 20)
        Me.TextBox86.TabIndex = 58
        Me.TextBox86.Text = "email ID"
        '
        'TextBox87
        '
        Me.TextBox87.ForeColor = System.Drawing.Color.Purple
        Me.TextBox87.Location = New System.Drawing.Point(6, 351)
        Me.TextBox87.Name = "TextBox87"
        Me.TextBox87.Size = New System.Drawing.Size(175, 20)
        Me.TextBox87.TabIndex = 57
        Me.TextBox87.Text = "email ID"
        '
        'TextBox88
        '
        Me.TextBox88.ForeColor = System.Drawing.Color.Purple
        Me.TextBox88.Location = New System.Drawing.Point(6, 327)
        Me.TextBox88.Name = "TextBox88"
        Me.TextBox88.Size = New System.Drawing.Size(175, 20)
        Me.TextBox88.TabIndex = 56
        Me.TextBox88.Text = "email ID"
        '
        'Label42
        '
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label42.Location = New System.Drawing.Point(0, 301)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(187, 23)
        Me.Label42.TabIndex = 55
        Me.Label42.Text = "Permanent Address"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label38
        '
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label38.Location = New System.Drawing.Point(1, 269)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(186, 23)
        Me.Label38.TabIndex = 37
        Me.Label38.Text = "Mother's contact"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label37
        '
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label37.Location = New System.Drawing.Point(3, 246)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(184, 23)
        Me.Label37.TabIndex = 36
        Me.Label37.Text = "Father's contact"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label33
        '
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label33.Location = New System.Drawing.Point(3, 223)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(184, 23)
        Me.Label33.TabIndex = 35
        Me.Label33.Text = "Candidate's contact"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label32
        '
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label32.Location = New System.Drawing.Point(1, 197)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(183, 23)
        Me.Label32.TabIndex = 34
        Me.Label32.Text = "Communication Details"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox5
        '
        Me.TextBox5.ForeColor = System.Drawing.Color.Purple
        Me.TextBox5.Location = New System.Drawing.Point(6, 26)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(231, 20)
        Me.TextBox5.TabIndex = 6
        Me.TextBox5.Text = "First Name"
        '
        'TextBox18
        '
        Me.TextBox18.ForeColor = System.Drawing.Color.Purple
        Me.TextBox18.Location = New System.Drawing.Point(119, 131)
        Me.TextBox18.MaxLength = 1
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New System.Drawing.Size(17, 20)
        Me.TextBox18.TabIndex = 33
        Me.TextBox18.Text = "d"
        '
        'TextBox19
        '
        Me.TextBox19.ForeColor = System.Drawing.Color.Purple
        Me.TextBox19.Location = New System.Drawing.Point(101, 131)
        Me.TextBox19.MaxLength = 1
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Size = New System.Drawing.Size(17, 20)
        Me.TextBox19.TabIndex = 32
        Me.TextBox19.Text = "d"
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label20.Location = New System.Drawing.Point(3, 117)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(145, 33)
        Me.Label20.TabIndex = 16
        Me.Label20.Text = "Class in Academic Year (2013-14)"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.TextBox120)
        Me.Panel7.Controls.Add(Me.TextBox118)
        Me.Panel7.Controls.Add(Me.TextBox119)
        Me.Panel7.Controls.Add(Me.TextBox116)
        Me.Panel7.Controls.Add(Me.TextBox117)
        Me.Panel7.Controls.Add(Me.TextBox115)
        Me.Panel7.Controls.Add(Me.TextBox114)
        Me.Panel7.Controls.Add(Me.Label59)
        Me.Panel7.Controls.Add(Me.TextBox108)
        Me.Panel7.Controls.Add(Me.Label55)
        Me.Panel7.Controls.Add(Me.TextBox89)
        Me.Panel7.Controls.Add(Me.Label41)
        Me.Panel7.Controls.Add(Me.TextBox80)
        Me.Panel7.Controls.Add(Me.TextBox81)
        Me.Panel7.Controls.Add(Me.TextBox82)
        Me.Panel7.Controls.Add(Me.TextBox83)
        Me.Panel7.Controls.Add(Me.TextBox84)
        Me.Panel7.Controls.Add(Me.TextBox85)
        Me.Panel7.Controls.Add(Me.TextBox86)
        Me.Panel7.Controls.Add(Me.TextBox87)
        Me.Panel7.Controls.Add(Me.TextBox88)
        Me.Panel7.Controls.Add(Me.Label42)
        Me.Panel7.Controls.Add(Me.Label38)
        Me.Panel7.Controls.Add(Me.Label37)
        Me.Panel7.Controls.Add(Me.Label33)
        Me.Panel7.Controls.Add(Me.Label32)
        Me.Panel7.Controls.Add(Me.TextBox18)
        Me.Panel7.Controls.Add(Me.TextBox19)
        Me.Panel7.Controls.Add(Me.Label20)
        Me.Panel7.Controls.Add(Me.TextBox17)
        Me.Panel7.Controls.Add(Me.Label15)
        Me.Panel7.Controls.Add(Me.TextBox27)
        Me.Panel7.Controls.Add(Me.Label9)
        Me.Panel7.Controls.Add(Me.TextBox30)
        Me.Panel7.Controls.Add(Me.Label7)
        Me.Panel7.Controls.Add(Me.Label5)
        Me.Panel7.Controls.Add(Me.TextBox31)
        Me.Panel7.Controls.Add(Me.Label27)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel7.Location = New System.Drawing.Point(40, 22)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(187, 728)
        Me.Panel7.TabIndex = 3
        '
        'TextBox17
        '
        Me.TextBox17.ForeColor = System.Drawing.Color.Purple
        Me.TextBox17.Location = New System.Drawing.Point(95, 84)
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Size = New System.Drawing.Size(50, 20)
        Me.TextBox17.TabIndex = 15
        Me.TextBox17.Text = "Indian"
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label15.Location = New System.Drawing.Point(1, 81)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(89, 23)
        Me.Label15.TabIndex = 7
        Me.Label15.Text = "Nationality"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox27
        '
        Me.TextBox27.ForeColor = System.Drawing.Color.Purple
        Me.TextBox27.Location = New System.Drawing.Point(119, 153)
        Me.TextBox27.MaxLength = 1
        Me.TextBox27.Name = "TextBox27"
        Me.TextBox27.Size = New System.Drawing.Size(17, 20)
        Me.TextBox27.TabIndex = 31
        Me.TextBox27.Text = "y"
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label9.Location = New System.Drawing.Point(3, 52)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(142, 23)
        Me.Label9.TabIndex = 6
        Me.Label9.Text = "Date of birth"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox30
        '
        Me.TextBox30.ForeColor = System.Drawing.Color.Purple
        Me.TextBox30.Location = New System.Drawing.Point(101, 153)
        Me.TextBox30.MaxLength = 1
        Me.TextBox30.Name = "TextBox30"
        Me.TextBox30.Size = New System.Drawing.Size(17, 20)
        Me.TextBox30.TabIndex = 30
        Me.TextBox30.Text = "y"
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label7.Location = New System.Drawing.Point(6, 26)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(145, 23)
        Me.Label7.TabIndex = 5
        Me.Label7.Text = "Father's Name"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label5.Location = New System.Drawing.Point(3, 3)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(148, 23)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Name of the student"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox31
        '
        Me.TextBox31.ForeColor = System.Drawing.Color.Purple
        Me.TextBox31.Location = New System.Drawing.Point(83, 153)
        Me.TextBox31.MaxLength = 1
        Me.TextBox31.Name = "TextBox31"
        Me.TextBox31.Size = New System.Drawing.Size(17, 20)
        Me.TextBox31.TabIndex = 29
        Me.TextBox31.Text = "y"
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label27.Location = New System.Drawing.Point(6, 150)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(84, 23)
        Me.Label27.TabIndex = 28
        Me.Label27.Text = "Testcentre"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox2
        '
        Me.TextBox2.ForeColor = System.Drawing.Color.Purple
        Me.TextBox2.Location = New System.Drawing.Point(6, 3)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(231, 20)
        Me.TextBox2.TabIndex = 5
        Me.TextBox2.Text = "First Name"
        '
        'Label36
        '
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label36.Location = New System.Drawing.Point(177, 197)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(62, 23)
        Me.Label36.TabIndex = 43
        Me.Label36.Text = "Preferred"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox113
        '
        Me.TextBox113.ForeColor = System.Drawing.Color.Purple
        Me.TextBox113.Location = New System.Drawing.Point(209, 510)
        Me.TextBox113.MaxLength = 1
        Me.TextBox113.Name = "TextBox113"
        Me.TextBox113.Size = New System.Drawing.Size(17, 20)
        Me.TextBox113.TabIndex = 87
        Me.TextBox113.Text = "d"
        '
        'RadioButton5
        '
        Me.RadioButton5.AutoSize = True
        Me.RadioButton5.Location = New System.Drawing.Point(9, 12)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton5.TabIndex = 74
        Me.RadioButton5.TabStop = True
        Me.RadioButton5.UseVisualStyleBackColor = True
        '
        'TextBox112
        '
        Me.TextBox112.ForeColor = System.Drawing.Color.Purple
        Me.TextBox112.Location = New System.Drawing.Point(227, 510)
        Me.TextBox112.MaxLength = 1
        Me.TextBox112.Name = "TextBox112"
        Me.TextBox112.Size = New System.Drawing.Size(17, 20)
        Me.TextBox112.TabIndex = 88
        Me.TextBox112.Text = "d"
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Location = New System.Drawing.Point(185, 564)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(61, 17)
        Me.CheckBox3.TabIndex = 91
        Me.CheckBox3.Text = "SSTSE"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'CheckBox6
        '
        Me.CheckBox6.AutoSize = True
        Me.CheckBox6.Location = New System.Drawing.Point(5, 586)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(56, 17)
        Me.CheckBox6.TabIndex = 92
        Me.CheckBox6.Text = "MTSE"
        Me.CheckBox6.UseVisualStyleBackColor = True
        '
        'Label57
        '
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label57.Location = New System.Drawing.Point(5, 510)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(200, 23)
        Me.Label57.TabIndex = 86
        Me.Label57.Text = "Class in Academic Year (2013-14)"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox5
        '
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.Location = New System.Drawing.Point(88, 586)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(54, 17)
        Me.CheckBox5.TabIndex = 93
        Me.CheckBox5.Text = "KVPY"
        Me.CheckBox5.UseVisualStyleBackColor = True
        '
        'TextBox107
        '
        Me.TextBox107.ForeColor = System.Drawing.Color.Purple
        Me.TextBox107.Location = New System.Drawing.Point(12, 468)
        Me.TextBox107.Name = "TextBox107"
        Me.TextBox107.Size = New System.Drawing.Size(224, 20)
        Me.TextBox107.TabIndex = 84
        Me.TextBox107.Text = "Biology Teacher"
        '
        'Label53
        '
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label53.Location = New System.Drawing.Point(6, 449)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(234, 23)
        Me.Label53.TabIndex = 83
        Me.Label53.Text = "Biology Teacher"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(88, 566)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(59, 17)
        Me.CheckBox2.TabIndex = 90
        Me.CheckBox2.Text = "JSTSE"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(5, 566)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(55, 17)
        Me.CheckBox1.TabIndex = 89
        Me.CheckBox1.Text = "NTSE"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Label60
        '
        Me.Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label60.Location = New System.Drawing.Point(4, 543)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(261, 23)
        Me.Label60.TabIndex = 88
        Me.Label60.Text = "Scholastic achievements"
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox105
        '
        Me.TextBox105.ForeColor = System.Drawing.Color.Purple
        Me.TextBox105.Location = New System.Drawing.Point(12, 426)
        Me.TextBox105.Name = "TextBox105"
        Me.TextBox105.Size = New System.Drawing.Size(224, 20)
        Me.TextBox105.TabIndex = 82
        Me.TextBox105.Text = "Chemistry Teacher"
        '
        'Label51
        '
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label51.Location = New System.Drawing.Point(6, 407)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(234, 23)
        Me.Label51.TabIndex = 81
        Me.Label51.Text = "Chemistry Teacher"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Location = New System.Drawing.Point(185, 584)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(74, 17)
        Me.CheckBox4.TabIndex = 94
        Me.CheckBox4.Text = "Olympiads"
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'TextBox104
        '
        Me.TextBox104.ForeColor = System.Drawing.Color.Purple
        Me.TextBox104.Location = New System.Drawing.Point(12, 385)
        Me.TextBox104.Name = "TextBox104"
        Me.TextBox104.Size = New System.Drawing.Size(224, 20)
        Me.TextBox104.TabIndex = 80
        Me.TextBox104.Text = "Physics Teacher"
        '
        'Label50
        '
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label50.Location = New System.Drawing.Point(6, 366)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(234, 23)
        Me.Label50.TabIndex = 79
        Me.Label50.Text = "Physics Teacher"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox90
        '
        Me.TextBox90.ForeColor = System.Drawing.Color.Purple
        Me.TextBox90.Location = New System.Drawing.Point(12, 343)
        Me.TextBox90.Name = "TextBox90"
        Me.TextBox90.Size = New System.Drawing.Size(224, 20)
        Me.TextBox90.TabIndex = 78
        Me.TextBox90.Text = "Mathematics Teacher"
        '
        'Label49
        '
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label49.Location = New System.Drawing.Point(6, 324)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(234, 23)
        Me.Label49.TabIndex = 77
        Me.Label49.Text = "Mathematics Teacher"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox128
        '
        Me.TextBox128.ForeColor = System.Drawing.Color.Purple
        Me.TextBox128.Location = New System.Drawing.Point(87, 606)
        Me.TextBox128.Name = "TextBox128"
        Me.TextBox128.Size = New System.Drawing.Size(172, 20)
        Me.TextBox128.TabIndex = 96
        Me.TextBox128.Text = "Others"
        '
        'CheckBox9
        '
        Me.CheckBox9.AutoSize = True
        Me.CheckBox9.Location = New System.Drawing.Point(5, 606)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.Size = New System.Drawing.Size(47, 17)
        Me.CheckBox9.TabIndex = 95
        Me.CheckBox9.Text = "SAT"
        Me.CheckBox9.UseVisualStyleBackColor = True
        '
        'Label40
        '
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label40.Location = New System.Drawing.Point(49, 301)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(62, 23)
        Me.Label40.TabIndex = 54
        Me.Label40.Text = "Pin code"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox74
        '
        Me.TextBox74.ForeColor = System.Drawing.Color.Purple
        Me.TextBox74.Location = New System.Drawing.Point(214, 301)
        Me.TextBox74.MaxLength = 1
        Me.TextBox74.Name = "TextBox74"
        Me.TextBox74.Size = New System.Drawing.Size(17, 20)
        Me.TextBox74.TabIndex = 53
        Me.TextBox74.Text = "y"
        '
        'TextBox75
        '
        Me.TextBox75.ForeColor = System.Drawing.Color.Purple
        Me.TextBox75.Location = New System.Drawing.Point(196, 301)
        Me.TextBox75.MaxLength = 1
        Me.TextBox75.Name = "TextBox75"
        Me.TextBox75.Size = New System.Drawing.Size(17, 20)
        Me.TextBox75.TabIndex = 52
        Me.TextBox75.Text = "y"
        '
        'TextBox111
        '
        Me.TextBox111.ForeColor = System.Drawing.Color.Purple
        Me.TextBox111.Location = New System.Drawing.Point(7, 513)
        Me.TextBox111.Name = "TextBox111"
        Me.TextBox111.Size = New System.Drawing.Size(254, 20)
        Me.TextBox111.TabIndex = 87
        Me.TextBox111.Text = "Name of Sibiling2"
        '
        'TextBox76
        '
        Me.TextBox76.ForeColor = System.Drawing.Color.Purple
        Me.TextBox76.Location = New System.Drawing.Point(178, 301)
        Me.TextBox76.MaxLength = 1
        Me.TextBox76.Name = "TextBox76"
        Me.TextBox76.Size = New System.Drawing.Size(17, 20)
        Me.TextBox76.TabIndex = 51
        Me.TextBox76.Text = "y"
        '
        'TextBox77
        '
        Me.TextBox77.ForeColor = System.Drawing.Color.Purple
        Me.TextBox77.Location = New System.Drawing.Point(160, 301)
        Me.TextBox77.MaxLength = 1
        Me.TextBox77.Name = "TextBox77"
        Me.TextBox77.Size = New System.Drawing.Size(17, 20)
        Me.TextBox77.TabIndex = 50
        Me.TextBox77.Text = "y"
        '
        'TextBox106
        '
        Me.TextBox106.ForeColor = System.Drawing.Color.Purple
        Me.TextBox106.Location = New System.Drawing.Point(15, 467)
        Me.TextBox106.Name = "TextBox106"
        Me.TextBox106.Size = New System.Drawing.Size(246, 20)
        Me.TextBox106.TabIndex = 82
        Me.TextBox106.Text = "Science Teacher"
        '
        'TextBox78
        '
        Me.TextBox78.ForeColor = System.Drawing.Color.Purple
        Me.TextBox78.Location = New System.Drawing.Point(135, 301)
        Me.TextBox78.MaxLength = 1
        Me.TextBox78.Name = "TextBox78"
        Me.TextBox78.Size = New System.Drawing.Size(17, 20)
        Me.TextBox78.TabIndex = 49
        Me.TextBox78.Text = "m"
        '
        'TextBox103
        '
        Me.TextBox103.ForeColor = System.Drawing.Color.Purple
        Me.TextBox103.Location = New System.Drawing.Point(12, 425)
        Me.TextBox103.Name = "TextBox103"
        Me.TextBox103.Size = New System.Drawing.Size(249, 20)
        Me.TextBox103.TabIndex = 80
        Me.TextBox103.Text = "Principal"
        '
        'TextBox79
        '
        Me.TextBox79.ForeColor = System.Drawing.Color.Purple
        Me.TextBox79.Location = New System.Drawing.Point(117, 301)
        Me.TextBox79.MaxLength = 1
        Me.TextBox79.Name = "TextBox79"
        Me.TextBox79.Size = New System.Drawing.Size(17, 20)
        Me.TextBox79.TabIndex = 48
        Me.TextBox79.Text = "m"
        '
        'Label52
        '
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label52.Location = New System.Drawing.Point(9, 448)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(234, 23)
        Me.Label52.TabIndex = 81
        Me.Label52.Text = "Science Teacher"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox73
        '
        Me.TextBox73.ForeColor = System.Drawing.Color.Purple
        Me.TextBox73.Location = New System.Drawing.Point(5, 275)
        Me.TextBox73.Name = "TextBox73"
        Me.TextBox73.Size = New System.Drawing.Size(227, 20)
        Me.TextBox73.TabIndex = 47
        Me.TextBox73.Text = "email ID"
        '
        'TextBox72
        '
        Me.TextBox72.ForeColor = System.Drawing.Color.Purple
        Me.TextBox72.Location = New System.Drawing.Point(5, 249)
        Me.TextBox72.Name = "TextBox72"
        Me.TextBox72.Size = New System.Drawing.Size(227, 20)
        Me.TextBox72.TabIndex = 46
        Me.TextBox72.Text = "email ID"
        '
        'TextBox1
        '
        Me.TextBox1.ForeColor = System.Drawing.Color.Purple
        Me.TextBox1.Location = New System.Drawing.Point(4, 223)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(227, 20)
        Me.TextBox1.TabIndex = 45
        Me.TextBox1.Text = "email ID"
        '
        'Label61
        '
        Me.Label61.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label61.Location = New System.Drawing.Point(0, 629)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(268, 23)
        Me.Label61.TabIndex = 97
        Me.Label61.Text = "Are you taking any specialised coaching"
        Me.Label61.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label2.Location = New System.Drawing.Point(0, 197)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(250, 23)
        Me.Label2.TabIndex = 44
        Me.Label2.Text = "Correspondence Address"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox28
        '
        Me.TextBox28.ForeColor = System.Drawing.Color.Purple
        Me.TextBox28.Location = New System.Drawing.Point(147, 125)
        Me.TextBox28.MaxLength = 1
        Me.TextBox28.Name = "TextBox28"
        Me.TextBox28.Size = New System.Drawing.Size(17, 20)
        Me.TextBox28.TabIndex = 30
        Me.TextBox28.Text = "y"
        '
        'TextBox29
        '
        Me.TextBox29.ForeColor = System.Drawing.Color.Purple
        Me.TextBox29.Location = New System.Drawing.Point(129, 125)
        Me.TextBox29.MaxLength = 1
        Me.TextBox29.Name = "TextBox29"
        Me.TextBox29.Size = New System.Drawing.Size(17, 20)
        Me.TextBox29.TabIndex = 29
        Me.TextBox29.Text = "y"
        '
        'RadioButton12
        '
        Me.RadioButton12.AutoSize = True
        Me.RadioButton12.Location = New System.Drawing.Point(6, 11)
        Me.RadioButton12.Name = "RadioButton12"
        Me.RadioButton12.Size = New System.Drawing.Size(43, 17)
        Me.RadioButton12.TabIndex = 0
        Me.RadioButton12.TabStop = True
        Me.RadioButton12.Text = "Yes"
        Me.RadioButton12.UseVisualStyleBackColor = True
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label25.Location = New System.Drawing.Point(19, 122)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(119, 23)
        Me.Label25.TabIndex = 28
        Me.Label25.Text = "Studycentre code"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox16
        '
        Me.TextBox16.ForeColor = System.Drawing.Color.Purple
        Me.TextBox16.Location = New System.Drawing.Point(169, 68)
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New System.Drawing.Size(69, 20)
        Me.TextBox16.TabIndex = 11
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.DarkGreen
        Me.Label26.Location = New System.Drawing.Point(1, 121)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(20, 23)
        Me.Label26.TabIndex = 27
        Me.Label26.Text = "d)"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'RadioButton11
        '
        Me.RadioButton11.AutoSize = True
        Me.RadioButton11.Location = New System.Drawing.Point(56, 11)
        Me.RadioButton11.Name = "RadioButton11"
        Me.RadioButton11.Size = New System.Drawing.Size(39, 17)
        Me.RadioButton11.TabIndex = 1
        Me.RadioButton11.TabStop = True
        Me.RadioButton11.Text = "No"
        Me.RadioButton11.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label13.Location = New System.Drawing.Point(19, 53)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(186, 27)
        Me.Label13.TabIndex = 10
        Me.Label13.Text = "Last annual exam / Board exam aggregate marks (%)"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel10
        '
        Me.Panel10.Controls.Add(Me.TextBox112)
        Me.Panel10.Controls.Add(Me.TextBox113)
        Me.Panel10.Controls.Add(Me.Label57)
        Me.Panel10.Controls.Add(Me.TextBox107)
        Me.Panel10.Controls.Add(Me.Label53)
        Me.Panel10.Controls.Add(Me.TextBox105)
        Me.Panel10.Controls.Add(Me.Label51)
        Me.Panel10.Controls.Add(Me.TextBox104)
        Me.Panel10.Controls.Add(Me.Label50)
        Me.Panel10.Controls.Add(Me.TextBox90)
        Me.Panel10.Controls.Add(Me.Label49)
        Me.Panel10.Controls.Add(Me.Label40)
        Me.Panel10.Controls.Add(Me.TextBox74)
        Me.Panel10.Controls.Add(Me.TextBox75)
        Me.Panel10.Controls.Add(Me.TextBox76)
        Me.Panel10.Controls.Add(Me.TextBox77)
        Me.Panel10.Controls.Add(Me.TextBox78)
        Me.Panel10.Controls.Add(Me.TextBox79)
        Me.Panel10.Controls.Add(Me.TextBox73)
        Me.Panel10.Controls.Add(Me.TextBox72)
        Me.Panel10.Controls.Add(Me.TextBox1)
        Me.Panel10.Controls.Add(Me.Label2)
        Me.Panel10.Controls.Add(Me.TextBox28)
        Me.Panel10.Controls.Add(Me.TextBox29)
        Me.Panel10.Controls.Add(Me.Label25)
        Me.Panel10.Controls.Add(Me.Label26)
        Me.Panel10.Controls.Add(Me.TextBox16)
        Me.Panel10.Controls.Add(Me.Label13)
        Me.Panel10.Controls.Add(Me.Label12)
        Me.Panel10.Controls.Add(Me.TextBox7)
        Me.Panel10.Controls.Add(Me.TextBox4)
        Me.Panel10.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel10.Location = New System.Drawing.Point(741, 22)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(253, 728)
        Me.Panel10.TabIndex = 6
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.DarkGreen
        Me.Label12.Location = New System.Drawing.Point(2, 52)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(20, 23)
        Me.Label12.TabIndex = 9
        Me.Label12.Text = "e)"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox7
        '
        Me.TextBox7.ForeColor = System.Drawing.Color.Purple
        Me.TextBox7.Location = New System.Drawing.Point(6, 29)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(232, 20)
        Me.TextBox7.TabIndex = 7
        Me.TextBox7.Text = "Last Name"
        '
        'TextBox4
        '
        Me.TextBox4.ForeColor = System.Drawing.Color.Purple
        Me.TextBox4.Location = New System.Drawing.Point(6, 3)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(232, 20)
        Me.TextBox4.TabIndex = 6
        Me.TextBox4.Text = "Last Name"
        '
        'Panel4
        '
        Me.Panel4.AutoScroll = True
        Me.Panel4.Controls.Add(Me.Panel10)
        Me.Panel4.Controls.Add(Me.Panel9)
        Me.Panel4.Controls.Add(Me.Panel8)
        Me.Panel4.Controls.Add(Me.Panel7)
        Me.Panel4.Controls.Add(Me.Panel6)
        Me.Panel4.Controls.Add(Me.Panel5)
        Me.Panel4.Controls.Add(Me.Panel11)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(998, 750)
        Me.Panel4.TabIndex = 3
        '
        'Panel9
        '
        Me.Panel9.Controls.Add(Me.TextBox130)
        Me.Panel9.Controls.Add(Me.TextBox129)
        Me.Panel9.Controls.Add(Me.GroupBox5)
        Me.Panel9.Controls.Add(Me.Label61)
        Me.Panel9.Controls.Add(Me.TextBox128)
        Me.Panel9.Controls.Add(Me.CheckBox9)
        Me.Panel9.Controls.Add(Me.CheckBox4)
        Me.Panel9.Controls.Add(Me.CheckBox5)
        Me.Panel9.Controls.Add(Me.CheckBox6)
        Me.Panel9.Controls.Add(Me.CheckBox3)
        Me.Panel9.Controls.Add(Me.CheckBox2)
        Me.Panel9.Controls.Add(Me.CheckBox1)
        Me.Panel9.Controls.Add(Me.Label60)
        Me.Panel9.Controls.Add(Me.TextBox111)
        Me.Panel9.Controls.Add(Me.TextBox106)
        Me.Panel9.Controls.Add(Me.Label52)
        Me.Panel9.Controls.Add(Me.TextBox103)
        Me.Panel9.Controls.Add(Me.Label48)
        Me.Panel9.Controls.Add(Me.TextBox102)
        Me.Panel9.Controls.Add(Me.Label47)
        Me.Panel9.Controls.Add(Me.TextBox101)
        Me.Panel9.Controls.Add(Me.Label46)
        Me.Panel9.Controls.Add(Me.GroupBox4)
        Me.Panel9.Controls.Add(Me.Label39)
        Me.Panel9.Controls.Add(Me.TextBox71)
        Me.Panel9.Controls.Add(Me.TextBox70)
        Me.Panel9.Controls.Add(Me.TextBox49)
        Me.Panel9.Controls.Add(Me.Label35)
        Me.Panel9.Controls.Add(Me.TextBox22)
        Me.Panel9.Controls.Add(Me.TextBox23)
        Me.Panel9.Controls.Add(Me.TextBox24)
        Me.Panel9.Controls.Add(Me.TextBox25)
        Me.Panel9.Controls.Add(Me.Label23)
        Me.Panel9.Controls.Add(Me.Label24)
        Me.Panel9.Controls.Add(Me.GroupBox2)
        Me.Panel9.Controls.Add(Me.GroupBox1)
        Me.Panel9.Controls.Add(Me.Label11)
        Me.Panel9.Controls.Add(Me.Label10)
        Me.Panel9.Controls.Add(Me.TextBox6)
        Me.Panel9.Controls.Add(Me.TextBox3)
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel9.Location = New System.Drawing.Point(470, 22)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(271, 728)
        Me.Panel9.TabIndex = 5
        '
        'TextBox130
        '
        Me.TextBox130.ForeColor = System.Drawing.Color.Purple
        Me.TextBox130.Location = New System.Drawing.Point(2, 690)
        Me.TextBox130.Name = "TextBox130"
        Me.TextBox130.Size = New System.Drawing.Size(254, 20)
        Me.TextBox130.TabIndex = 100
        Me.TextBox130.Text = "Name of coaching centre"
        '
        'TextBox129
        '
        Me.TextBox129.ForeColor = System.Drawing.Color.Purple
        Me.TextBox129.Location = New System.Drawing.Point(113, 659)
        Me.TextBox129.Name = "TextBox129"
        Me.TextBox129.Size = New System.Drawing.Size(146, 20)
        Me.TextBox129.TabIndex = 99
        Me.TextBox129.Text = "Since"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.RadioButton11)
        Me.GroupBox5.Controls.Add(Me.RadioButton12)
        Me.GroupBox5.Location = New System.Drawing.Point(6, 649)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(96, 32)
        Me.GroupBox5.TabIndex = 98
        Me.GroupBox5.TabStop = False
        '
        'Label48
        '
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label48.Location = New System.Drawing.Point(15, 403)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(234, 23)
        Me.Label48.TabIndex = 79
        Me.Label48.Text = "Name of Principal"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox102
        '
        Me.TextBox102.ForeColor = System.Drawing.Color.Purple
        Me.TextBox102.Location = New System.Drawing.Point(12, 380)
        Me.TextBox102.Name = "TextBox102"
        Me.TextBox102.Size = New System.Drawing.Size(249, 20)
        Me.TextBox102.TabIndex = 78
        Me.TextBox102.Text = "Rank"
        '
        'Label47
        '
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label47.Location = New System.Drawing.Point(6, 361)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(234, 23)
        Me.Label47.TabIndex = 77
        Me.Label47.Text = "Your current / Last rank in your school"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox101
        '
        Me.TextBox101.ForeColor = System.Drawing.Color.Purple
        Me.TextBox101.Location = New System.Drawing.Point(12, 339)
        Me.TextBox101.Name = "TextBox101"
        Me.TextBox101.Size = New System.Drawing.Size(249, 20)
        Me.TextBox101.TabIndex = 76
        Me.TextBox101.Text = "Board"
        '
        'Label46
        '
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label46.Location = New System.Drawing.Point(6, 320)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(234, 23)
        Me.Label46.TabIndex = 75
        Me.Label46.Text = "Board (School affiliated to)"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.RadioButton8)
        Me.GroupBox4.Controls.Add(Me.RadioButton9)
        Me.GroupBox4.Controls.Add(Me.RadioButton10)
        Me.GroupBox4.Location = New System.Drawing.Point(238, 214)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(33, 86)
        Me.GroupBox4.TabIndex = 74
        Me.GroupBox4.TabStop = False
        '
        'RadioButton8
        '
        Me.RadioButton8.AutoSize = True
        Me.RadioButton8.Location = New System.Drawing.Point(9, 61)
        Me.RadioButton8.Name = "RadioButton8"
        Me.RadioButton8.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton8.TabIndex = 76
        Me.RadioButton8.TabStop = True
        Me.RadioButton8.UseVisualStyleBackColor = True
        '
        'RadioButton9
        '
        Me.RadioButton9.AutoSize = True
        Me.RadioButton9.Location = New System.Drawing.Point(9, 34)
        Me.RadioButton9.Name = "RadioButton9"
        Me.RadioButton9.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton9.TabIndex = 75
        Me.RadioButton9.TabStop = True
        Me.RadioButton9.UseVisualStyleBackColor = True
        '
        'RadioButton10
        '
        Me.RadioButton10.AutoSize = True
        Me.RadioButton10.Location = New System.Drawing.Point(9, 12)
        Me.RadioButton10.Name = "RadioButton10"
        Me.RadioButton10.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton10.TabIndex = 74
        Me.RadioButton10.TabStop = True
        Me.RadioButton10.UseVisualStyleBackColor = True
        '
        'Label39
        '
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label39.Location = New System.Drawing.Point(209, 197)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(62, 23)
        Me.Label39.TabIndex = 47
        Me.Label39.Text = "Preferred"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox71
        '
        Me.TextBox71.ForeColor = System.Drawing.Color.Purple
        Me.TextBox71.Location = New System.Drawing.Point(9, 275)
        Me.TextBox71.Name = "TextBox71"
        Me.TextBox71.Size = New System.Drawing.Size(227, 20)
        Me.TextBox71.TabIndex = 46
        Me.TextBox71.Text = "email ID"
        '
        'TextBox70
        '
        Me.TextBox70.ForeColor = System.Drawing.Color.Purple
        Me.TextBox70.Location = New System.Drawing.Point(9, 249)
        Me.TextBox70.Name = "TextBox70"
        Me.TextBox70.Size = New System.Drawing.Size(227, 20)
        Me.TextBox70.TabIndex = 45
        Me.TextBox70.Text = "email ID"
        '
        'TextBox49
        '
        Me.TextBox49.ForeColor = System.Drawing.Color.Purple
        Me.TextBox49.Location = New System.Drawing.Point(9, 223)
        Me.TextBox49.Name = "TextBox49"
        Me.TextBox49.Size = New System.Drawing.Size(227, 20)
        Me.TextBox49.TabIndex = 44
        Me.TextBox49.Text = "email ID"
        '
        'Label35
        '
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label35.Location = New System.Drawing.Point(2, 197)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(234, 23)
        Me.Label35.TabIndex = 43
        Me.Label35.Text = "email ID"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox22
        '
        Me.TextBox22.ForeColor = System.Drawing.Color.Purple
        Me.TextBox22.Location = New System.Drawing.Point(167, 124)
        Me.TextBox22.MaxLength = 1
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.Size = New System.Drawing.Size(17, 20)
        Me.TextBox22.TabIndex = 26
        Me.TextBox22.Text = "y"
        '
        'TextBox23
        '
        Me.TextBox23.ForeColor = System.Drawing.Color.Purple
        Me.TextBox23.Location = New System.Drawing.Point(149, 124)
        Me.TextBox23.MaxLength = 1
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.Size = New System.Drawing.Size(17, 20)
        Me.TextBox23.TabIndex = 25
        Me.TextBox23.Text = "y"
        '
        'TextBox24
        '
        Me.TextBox24.ForeColor = System.Drawing.Color.Purple
        Me.TextBox24.Location = New System.Drawing.Point(131, 124)
        Me.TextBox24.MaxLength = 1
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.Size = New System.Drawing.Size(17, 20)
        Me.TextBox24.TabIndex = 24
        Me.TextBox24.Text = "y"
        '
        'TextBox25
        '
        Me.TextBox25.ForeColor = System.Drawing.Color.Purple
        Me.TextBox25.Location = New System.Drawing.Point(113, 124)
        Me.TextBox25.MaxLength = 1
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox25.Size = New System.Drawing.Size(17, 20)
        Me.TextBox25.TabIndex = 23
        Me.TextBox25.Text = "y"
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label23.Location = New System.Drawing.Point(17, 122)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(93, 23)
        Me.Label23.TabIndex = 22
        Me.Label23.Text = "Segment code"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.DarkGreen
        Me.Label24.Location = New System.Drawing.Point(-1, 121)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(20, 23)
        Me.Label24.TabIndex = 21
        Me.Label24.Text = "c)"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.RadioButton3)
        Me.GroupBox2.Controls.Add(Me.RadioButton4)
        Me.GroupBox2.Location = New System.Drawing.Point(3, 74)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(201, 32)
        Me.GroupBox2.TabIndex = 11
        Me.GroupBox2.TabStop = False
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Location = New System.Drawing.Point(84, 11)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(104, 17)
        Me.RadioButton3.TabIndex = 1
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
        Me.RadioButton4.TabIndex = 0
        Me.RadioButton4.TabStop = True
        Me.RadioButton4.Text = "Engineering"
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RadioButton2)
        Me.GroupBox1.Controls.Add(Me.RadioButton1)
        Me.GroupBox1.Location = New System.Drawing.Point(88, 47)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(141, 32)
        Me.GroupBox1.TabIndex = 10
        Me.GroupBox1.TabStop = False
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(76, 11)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(59, 17)
        Me.RadioButton2.TabIndex = 1
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "Female"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Location = New System.Drawing.Point(6, 11)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(48, 17)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "Male"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label11.Location = New System.Drawing.Point(29, 52)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(53, 23)
        Me.Label11.TabIndex = 9
        Me.Label11.Text = "Gender"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.DarkGreen
        Me.Label10.Location = New System.Drawing.Point(2, 52)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(20, 23)
        Me.Label10.TabIndex = 8
        Me.Label10.Text = "d)"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox6
        '
        Me.TextBox6.ForeColor = System.Drawing.Color.Purple
        Me.TextBox6.Location = New System.Drawing.Point(6, 29)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(243, 20)
        Me.TextBox6.TabIndex = 7
        Me.TextBox6.Text = "Middle Name / Initial"
        '
        'TextBox3
        '
        Me.TextBox3.ForeColor = System.Drawing.Color.Purple
        Me.TextBox3.Location = New System.Drawing.Point(6, 3)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(243, 20)
        Me.TextBox3.TabIndex = 6
        Me.TextBox3.Text = "Middle Name / Initial"
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.TextBox121)
        Me.Panel8.Controls.Add(Me.TextBox122)
        Me.Panel8.Controls.Add(Me.TextBox123)
        Me.Panel8.Controls.Add(Me.TextBox124)
        Me.Panel8.Controls.Add(Me.TextBox125)
        Me.Panel8.Controls.Add(Me.TextBox126)
        Me.Panel8.Controls.Add(Me.TextBox127)
        Me.Panel8.Controls.Add(Me.TextBox109)
        Me.Panel8.Controls.Add(Me.TextBox110)
        Me.Panel8.Controls.Add(Me.TextBox100)
        Me.Panel8.Controls.Add(Me.Label45)
        Me.Panel8.Controls.Add(Me.Label56)
        Me.Panel8.Controls.Add(Me.TextBox94)
        Me.Panel8.Controls.Add(Me.TextBox95)
        Me.Panel8.Controls.Add(Me.TextBox96)
        Me.Panel8.Controls.Add(Me.TextBox97)
        Me.Panel8.Controls.Add(Me.TextBox98)
        Me.Panel8.Controls.Add(Me.TextBox99)
        Me.Panel8.Controls.Add(Me.TextBox93)
        Me.Panel8.Controls.Add(Me.TextBox92)
        Me.Panel8.Controls.Add(Me.TextBox91)
        Me.Panel8.Controls.Add(Me.Label44)
        Me.Panel8.Controls.Add(Me.Label43)
        Me.Panel8.Controls.Add(Me.GroupBox3)
        Me.Panel8.Controls.Add(Me.Label36)
        Me.Panel8.Controls.Add(Me.TextBox60)
        Me.Panel8.Controls.Add(Me.TextBox61)
        Me.Panel8.Controls.Add(Me.TextBox62)
        Me.Panel8.Controls.Add(Me.TextBox63)
        Me.Panel8.Controls.Add(Me.TextBox64)
        Me.Panel8.Controls.Add(Me.TextBox65)
        Me.Panel8.Controls.Add(Me.TextBox66)
        Me.Panel8.Controls.Add(Me.TextBox67)
        Me.Panel8.Controls.Add(Me.TextBox68)
        Me.Panel8.Controls.Add(Me.TextBox69)
        Me.Panel8.Controls.Add(Me.TextBox50)
        Me.Panel8.Controls.Add(Me.TextBox51)
        Me.Panel8.Controls.Add(Me.TextBox52)
        Me.Panel8.Controls.Add(Me.TextBox53)
        Me.Panel8.Controls.Add(Me.TextBox54)
        Me.Panel8.Controls.Add(Me.TextBox55)
        Me.Panel8.Controls.Add(Me.TextBox56)
        Me.Panel8.Controls.Add(Me.TextBox57)
        Me.Panel8.Controls.Add(Me.TextBox58)
        Me.Panel8.Controls.Add(Me.TextBox59)
        Me.Panel8.Controls.Add(Me.TextBox47)
        Me.Panel8.Controls.Add(Me.TextBox48)
        Me.Panel8.Controls.Add(Me.TextBox39)
        Me.Panel8.Controls.Add(Me.TextBox40)
        Me.Panel8.Controls.Add(Me.TextBox41)
        Me.Panel8.Controls.Add(Me.TextBox42)
        Me.Panel8.Controls.Add(Me.TextBox43)
        Me.Panel8.Controls.Add(Me.TextBox44)
        Me.Panel8.Controls.Add(Me.TextBox45)
        Me.Panel8.Controls.Add(Me.TextBox46)
        Me.Panel8.Controls.Add(Me.Label34)
        Me.Panel8.Controls.Add(Me.TextBox26)
        Me.Panel8.Controls.Add(Me.TextBox32)
        Me.Panel8.Controls.Add(Me.TextBox33)
        Me.Panel8.Controls.Add(Me.TextBox34)
        Me.Panel8.Controls.Add(Me.TextBox35)
        Me.Panel8.Controls.Add(Me.TextBox36)
        Me.Panel8.Controls.Add(Me.TextBox37)
        Me.Panel8.Controls.Add(Me.TextBox38)
        Me.Panel8.Controls.Add(Me.Label29)
        Me.Panel8.Controls.Add(Me.Label30)
        Me.Panel8.Controls.Add(Me.TextBox20)
        Me.Panel8.Controls.Add(Me.TextBox21)
        Me.Panel8.Controls.Add(Me.Label22)
        Me.Panel8.Controls.Add(Me.Label21)
        Me.Panel8.Controls.Add(Me.Label17)
        Me.Panel8.Controls.Add(Me.Label16)
        Me.Panel8.Controls.Add(Me.TextBox14)
        Me.Panel8.Controls.Add(Me.TextBox15)
        Me.Panel8.Controls.Add(Me.TextBox12)
        Me.Panel8.Controls.Add(Me.TextBox13)
        Me.Panel8.Controls.Add(Me.TextBox10)
        Me.Panel8.Controls.Add(Me.TextBox11)
        Me.Panel8.Controls.Add(Me.TextBox9)
        Me.Panel8.Controls.Add(Me.TextBox8)
        Me.Panel8.Controls.Add(Me.TextBox5)
        Me.Panel8.Controls.Add(Me.TextBox2)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel8.Location = New System.Drawing.Point(227, 22)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(243, 728)
        Me.Panel8.TabIndex = 4
        '
        'TextBox121
        '
        Me.TextBox121.ForeColor = System.Drawing.Color.Purple
        Me.TextBox121.Location = New System.Drawing.Point(6, 690)
        Me.TextBox121.Name = "TextBox121"
        Me.TextBox121.Size = New System.Drawing.Size(231, 20)
        Me.TextBox121.TabIndex = 101
        Me.TextBox121.Text = "Name of Sibiling1"
        '
        'TextBox122
        '
        Me.TextBox122.ForeColor = System.Drawing.Color.Purple
        Me.TextBox122.Location = New System.Drawing.Point(6, 671)
        Me.TextBox122.Name = "TextBox122"
        Me.TextBox122.Size = New System.Drawing.Size(231, 20)
        Me.TextBox122.TabIndex = 100
        Me.TextBox122.Text = "Name of Sibiling1"
        '
        'TextBox123
        '
        Me.TextBox123.ForeColor = System.Drawing.Color.Purple
        Me.TextBox123.Location = New System.Drawing.Point(6, 649)
        Me.TextBox123.Name = "TextBox123"
        Me.TextBox123.Size = New System.Drawing.Size(231, 20)
        Me.TextBox123.TabIndex = 99
        Me.TextBox123.Text = "Name of Sibiling1"
        '
        'TextBox124
        '
        Me.TextBox124.ForeColor = System.Drawing.Color.Purple
        Me.TextBox124.Location = New System.Drawing.Point(6, 628)
        Me.TextBox124.Name = "TextBox124"
        Me.TextBox124.Size = New System.Drawing.Size(231, 20)
        Me.TextBox124.TabIndex = 98
        Me.TextBox124.Text = "Name of Sibiling1"
        '
        'TextBox125
        '
        Me.TextBox125.ForeColor = System.Drawing.Color.Purple
        Me.TextBox125.Location = New System.Drawing.Point(6, 606)
        Me.TextBox125.Name = "TextBox125"
        Me.TextBox125.Size = New System.Drawing.Size(231, 20)
        Me.TextBox125.TabIndex = 97
        Me.TextBox125.Text = "Name of Sibiling1"
        '
        'TextBox126
        '
        Me.TextBox126.ForeColor = System.Drawing.Color.Purple
        Me.TextBox126.Location = New System.Drawing.Point(6, 586)
        Me.TextBox126.Name = "TextBox126"
        Me.TextBox126.Size = New System.Drawing.Size(231, 20)
        Me.TextBox126.TabIndex = 96
        Me.TextBox126.Text = "Name of Sibiling1"
        '
        'TextBox127
        '
        Me.TextBox127.ForeColor = System.Drawing.Color.Purple
        Me.TextBox127.Location = New System.Drawing.Point(6, 564)
        Me.TextBox127.Name = "TextBox127"
        Me.TextBox127.Size = New System.Drawing.Size(231, 20)
        Me.TextBox127.TabIndex = 95
        Me.TextBox127.Text = "Name of Sibiling1"
        '
        'TextBox109
        '
        Me.TextBox109.ForeColor = System.Drawing.Color.Purple
        Me.TextBox109.Location = New System.Drawing.Point(220, 513)
        Me.TextBox109.MaxLength = 1
        Me.TextBox109.Name = "TextBox109"
        Me.TextBox109.Size = New System.Drawing.Size(17, 20)
        Me.TextBox109.TabIndex = 85
        Me.TextBox109.Text = "d"
        '
        'TextBox110
        '
        Me.TextBox110.ForeColor = System.Drawing.Color.Purple
        Me.TextBox110.Location = New System.Drawing.Point(202, 513)
        Me.TextBox110.MaxLength = 1
        Me.TextBox110.Name = "TextBox110"
        Me.TextBox110.Size = New System.Drawing.Size(17, 20)
        Me.TextBox110.TabIndex = 84
        Me.TextBox110.Text = "d"
        '
        'TextBox100
        '
        Me.TextBox100.ForeColor = System.Drawing.Color.Purple
        Me.TextBox100.Location = New System.Drawing.Point(67, 436)
        Me.TextBox100.Name = "TextBox100"
        Me.TextBox100.Size = New System.Drawing.Size(170, 20)
        Me.TextBox100.TabIndex = 85
        Me.TextBox100.Text = "Phone Number"
        '
        'Label45
        '
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label45.Location = New System.Drawing.Point(58, 410)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(62, 23)
        Me.Label45.TabIndex = 84
        Me.Label45.Text = "Pin code"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label56
        '
        Me.Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label56.Location = New System.Drawing.Point(-2, 513)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(200, 23)
        Me.Label56.TabIndex = 83
        Me.Label56.Text = "Class in Academic Year (2013-14)"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox94
        '
        Me.TextBox94.ForeColor = System.Drawing.Color.Purple
        Me.TextBox94.Location = New System.Drawing.Point(217, 410)
        Me.TextBox94.MaxLength = 1
        Me.TextBox94.Name = "TextBox94"
        Me.TextBox94.Size = New System.Drawing.Size(17, 20)
        Me.TextBox94.TabIndex = 83
        Me.TextBox94.Text = "y"
        '
        'TextBox95
        '
        Me.TextBox95.ForeColor = System.Drawing.Color.Purple
        Me.TextBox95.Location = New System.Drawing.Point(199, 410)
        Me.TextBox95.MaxLength = 1
        Me.TextBox95.Name = "TextBox95"
        Me.TextBox95.Size = New System.Drawing.Size(17, 20)
        Me.TextBox95.TabIndex = 82
        Me.TextBox95.Text = "y"
        '
        'TextBox96
        '
        Me.TextBox96.ForeColor = System.Drawing.Color.Purple
        Me.TextBox96.Location = New System.Drawing.Point(181, 410)
        Me.TextBox96.MaxLength = 1
        Me.TextBox96.Name = "TextBox96"
        Me.TextBox96.Size = New System.Drawing.Size(17, 20)
        Me.TextBox96.TabIndex = 81
        Me.TextBox96.Text = "y"
        '
        'TextBox97
        '
        Me.TextBox97.ForeColor = System.Drawing.Color.Purple
        Me.TextBox97.Location = New System.Drawing.Point(163, 410)
        Me.TextBox97.MaxLength = 1
        Me.TextBox97.Name = "TextBox97"
        Me.TextBox97.Size = New System.Drawing.Size(17, 20)
        Me.TextBox97.TabIndex = 80
        Me.TextBox97.Text = "y"
        '
        'TextBox98
        '
        Me.TextBox98.ForeColor = System.Drawing.Color.Purple
        Me.TextBox98.Location = New System.Drawing.Point(144, 410)
        Me.TextBox98.MaxLength = 1
        Me.TextBox98.Name = "TextBox98"
        Me.TextBox98.Size = New System.Drawing.Size(17, 20)
        Me.TextBox98.TabIndex = 79
        Me.TextBox98.Text = "m"
        '
        'TextBox99
        '
        Me.TextBox99.ForeColor = System.Drawing.Color.Purple
        Me.TextBox99.Location = New System.Drawing.Point(126, 410)
        Me.TextBox99.MaxLength = 1
        Me.TextBox99.Name = "TextBox99"
        Me.TextBox99.Size = New System.Drawing.Size(17, 20)
        Me.TextBox99.TabIndex = 78
        Me.TextBox99.Text = "m"
        '
        'TextBox93
        '
        Me.TextBox93.ForeColor = System.Drawing.Color.Purple
        Me.TextBox93.Location = New System.Drawing.Point(26, 387)
        Me.TextBox93.Name = "TextBox93"
        Me.TextBox93.Size = New System.Drawing.Size(211, 20)
        Me.TextBox93.TabIndex = 77
        Me.TextBox93.Text = "School city / Town"
        '
        'TextBox92
        '
        Me.TextBox92.ForeColor = System.Drawing.Color.Purple
        Me.TextBox92.Location = New System.Drawing.Point(26, 363)
        Me.TextBox92.Name = "TextBox92"
        Me.TextBox92.Size = New System.Drawing.Size(211, 20)
        Me.TextBox92.TabIndex = 76
        Me.TextBox92.Text = "School Address"
        '
        'TextBox91
        '
        Me.TextBox91.ForeColor = System.Drawing.Color.Purple
        Me.TextBox91.Location = New System.Drawing.Point(26, 339)
        Me.TextBox91.Name = "TextBox91"
        Me.TextBox91.Size = New System.Drawing.Size(211, 20)
        Me.TextBox91.TabIndex = 75
        Me.TextBox91.Text = "School Name"
        '
        'Label44
        '
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.ForeColor = System.Drawing.Color.Red
        Me.Label44.Location = New System.Drawing.Point(0, 303)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(20, 185)
        Me.Label44.TabIndex = 74
        Me.Label44.Text = "4"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label43
        '
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label43.Location = New System.Drawing.Point(3, 299)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(240, 44)
        Me.Label43.TabIndex = 67
        Me.Label43.Text = "Details about the School presently studying / Last attented"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.RadioButton7)
        Me.GroupBox3.Controls.Add(Me.RadioButton6)
        Me.GroupBox3.Controls.Add(Me.RadioButton5)
        Me.GroupBox3.Location = New System.Drawing.Point(186, 214)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(36, 86)
        Me.GroupBox3.TabIndex = 73
        Me.GroupBox3.TabStop = False
        '
        'Panel11
        '
        Me.Panel11.Controls.Add(Me.Label1)
        Me.Panel11.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel11.Location = New System.Drawing.Point(0, 0)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(998, 22)
        Me.Panel11.TabIndex = 0
        '
        'Reg14
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1370, 750)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "Reg14"
        Me.Text = "Registration"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel3.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.Panel11.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents TextBox60 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox61 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox62 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox63 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox64 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox65 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox66 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox67 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox68 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox69 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox50 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox51 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox52 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox53 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox54 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox55 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox56 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox57 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox58 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox59 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox47 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox48 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox39 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox40 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox41 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox42 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox43 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox44 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox45 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox46 As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents TextBox26 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox32 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox33 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox34 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox35 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox36 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox37 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox38 As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents TextBox20 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox21 As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton7 As System.Windows.Forms.RadioButton
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox120 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox118 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents TextBox119 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox116 As System.Windows.Forms.TextBox
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TextBox117 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TextBox115 As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents TextBox114 As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TextBox108 As System.Windows.Forms.TextBox
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents TextBox89 As System.Windows.Forms.TextBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents TextBox80 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox81 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox82 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox83 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox84 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox85 As System.Windows.Forms.TextBox
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents TextBox86 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox87 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox88 As System.Windows.Forms.TextBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox19 As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents TextBox27 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TextBox30 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TextBox31 As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents TextBox113 As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents TextBox112 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox107 As System.Windows.Forms.TextBox
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents TextBox105 As System.Windows.Forms.TextBox
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox104 As System.Windows.Forms.TextBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents TextBox90 As System.Windows.Forms.TextBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents TextBox128 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox9 As System.Windows.Forms.CheckBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents TextBox74 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox75 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox111 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox76 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox77 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox106 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox78 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox103 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox79 As System.Windows.Forms.TextBox
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents TextBox73 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox72 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBox28 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox29 As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton12 As System.Windows.Forms.RadioButton
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents RadioButton11 As System.Windows.Forms.RadioButton
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents TextBox130 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox129 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents TextBox102 As System.Windows.Forms.TextBox
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents TextBox101 As System.Windows.Forms.TextBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton8 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton9 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton10 As System.Windows.Forms.RadioButton
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents TextBox71 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox70 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox49 As System.Windows.Forms.TextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents TextBox22 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox23 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox24 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox25 As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents TextBox121 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox122 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox123 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox124 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox125 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox126 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox127 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox109 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox110 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox100 As System.Windows.Forms.TextBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents TextBox94 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox95 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox96 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox97 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox98 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox99 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox93 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox92 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox91 As System.Windows.Forms.TextBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
End Class
