Partial Class ttc1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.sshort = New System.Windows.Forms.Label()
        Me.scname = New System.Windows.Forms.Label()
        Me.strno = New System.Windows.Forms.Label()
        Me.sccode = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.S4 = New System.Windows.Forms.Label()
        Me.S2 = New System.Windows.Forms.Label()
        Me.S5 = New System.Windows.Forms.Label()
        Me.S1 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.GroupBox47 = New System.Windows.Forms.GroupBox()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.GroupBox46 = New System.Windows.Forms.GroupBox()
        Me.thrs = New System.Windows.Forms.TextBox()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.ctl = New System.Windows.Forms.ComboBox()
        Me.cpn = New System.Windows.Forms.ComboBox()
        Me.cpc = New System.Windows.Forms.ComboBox()
        Me.Button37 = New System.Windows.Forms.Button()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Button39 = New System.Windows.Forms.Button()
        Me.Button36 = New System.Windows.Forms.Button()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.ListBox2 = New System.Windows.Forms.ListBox()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.Button30 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.DataGridView2 = New System.Windows.Forms.DataGridView()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.ListBox3 = New System.Windows.Forms.ListBox()
        Me.ListBox4 = New System.Windows.Forms.ListBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.Button35 = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.GroupBox44 = New System.Windows.Forms.GroupBox()
        Me.Panel22 = New System.Windows.Forms.Panel()
        Me.GroupBox45 = New System.Windows.Forms.GroupBox()
        Me.DataGridView9 = New System.Windows.Forms.DataGridView()
        Me.Button33 = New System.Windows.Forms.Button()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.cblot1 = New System.Windows.Forms.ComboBox()
        Me.Button34 = New System.Windows.Forms.Button()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.GroupBox15 = New System.Windows.Forms.GroupBox()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.DataGridView3 = New System.Windows.Forms.DataGridView()
        Me.GroupBox16 = New System.Windows.Forms.GroupBox()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.GroupBox17 = New System.Windows.Forms.GroupBox()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.GroupBox18 = New System.Windows.Forms.GroupBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.ListBox5 = New System.Windows.Forms.ListBox()
        Me.ListBox6 = New System.Windows.Forms.ListBox()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.GroupBox19 = New System.Windows.Forms.GroupBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.GroupBox20 = New System.Windows.Forms.GroupBox()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.GroupBox21 = New System.Windows.Forms.GroupBox()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.DataGridView4 = New System.Windows.Forms.DataGridView()
        Me.GroupBox22 = New System.Windows.Forms.GroupBox()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.GroupBox23 = New System.Windows.Forms.GroupBox()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.GroupBox24 = New System.Windows.Forms.GroupBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.ListBox7 = New System.Windows.Forms.ListBox()
        Me.ListBox8 = New System.Windows.Forms.ListBox()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.GroupBox25 = New System.Windows.Forms.GroupBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Button17 = New System.Windows.Forms.Button()
        Me.GroupBox26 = New System.Windows.Forms.GroupBox()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.GroupBox27 = New System.Windows.Forms.GroupBox()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.DataGridView5 = New System.Windows.Forms.DataGridView()
        Me.GroupBox28 = New System.Windows.Forms.GroupBox()
        Me.Panel15 = New System.Windows.Forms.Panel()
        Me.Button40 = New System.Windows.Forms.Button()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.GroupBox29 = New System.Windows.Forms.GroupBox()
        Me.Button18 = New System.Windows.Forms.Button()
        Me.Button19 = New System.Windows.Forms.Button()
        Me.Button20 = New System.Windows.Forms.Button()
        Me.GroupBox30 = New System.Windows.Forms.GroupBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.ListBox9 = New System.Windows.Forms.ListBox()
        Me.ListBox10 = New System.Windows.Forms.ListBox()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.GroupBox31 = New System.Windows.Forms.GroupBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Button21 = New System.Windows.Forms.Button()
        Me.GroupBox32 = New System.Windows.Forms.GroupBox()
        Me.Panel16 = New System.Windows.Forms.Panel()
        Me.GroupBox43 = New System.Windows.Forms.GroupBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.cblot = New System.Windows.Forms.ComboBox()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.GroupBox48 = New System.Windows.Forms.GroupBox()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.Button32 = New System.Windows.Forms.Button()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.actname = New System.Windows.Forms.ComboBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Button31 = New System.Windows.Forms.Button()
        Me.GroupBox33 = New System.Windows.Forms.GroupBox()
        Me.Panel17 = New System.Windows.Forms.Panel()
        Me.DataGridView6 = New System.Windows.Forms.DataGridView()
        Me.GroupBox34 = New System.Windows.Forms.GroupBox()
        Me.Panel18 = New System.Windows.Forms.Panel()
        Me.Button29 = New System.Windows.Forms.Button()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.GroupBox35 = New System.Windows.Forms.GroupBox()
        Me.Button22 = New System.Windows.Forms.Button()
        Me.Button23 = New System.Windows.Forms.Button()
        Me.Button24 = New System.Windows.Forms.Button()
        Me.GroupBox36 = New System.Windows.Forms.GroupBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.ListBox11 = New System.Windows.Forms.ListBox()
        Me.ListBox12 = New System.Windows.Forms.ListBox()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.GroupBox37 = New System.Windows.Forms.GroupBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Button25 = New System.Windows.Forms.Button()
        Me.GroupBox38 = New System.Windows.Forms.GroupBox()
        Me.Panel19 = New System.Windows.Forms.Panel()
        Me.GroupBox39 = New System.Windows.Forms.GroupBox()
        Me.Panel20 = New System.Windows.Forms.Panel()
        Me.DataGridView7 = New System.Windows.Forms.DataGridView()
        Me.GroupBox40 = New System.Windows.Forms.GroupBox()
        Me.Panel21 = New System.Windows.Forms.Panel()
        Me.Button52 = New System.Windows.Forms.Button()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.GroupBox41 = New System.Windows.Forms.GroupBox()
        Me.Button26 = New System.Windows.Forms.Button()
        Me.Button27 = New System.Windows.Forms.Button()
        Me.Button28 = New System.Windows.Forms.Button()
        Me.GroupBox42 = New System.Windows.Forms.GroupBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.ListBox13 = New System.Windows.Forms.ListBox()
        Me.ListBox14 = New System.Windows.Forms.ListBox()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.GroupBox57 = New System.Windows.Forms.GroupBox()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Button48 = New System.Windows.Forms.Button()
        Me.GroupBox58 = New System.Windows.Forms.GroupBox()
        Me.Panel29 = New System.Windows.Forms.Panel()
        Me.GroupBox59 = New System.Windows.Forms.GroupBox()
        Me.Panel30 = New System.Windows.Forms.Panel()
        Me.DataGridView11 = New System.Windows.Forms.DataGridView()
        Me.GroupBox60 = New System.Windows.Forms.GroupBox()
        Me.Panel31 = New System.Windows.Forms.Panel()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.GroupBox61 = New System.Windows.Forms.GroupBox()
        Me.Button49 = New System.Windows.Forms.Button()
        Me.Button50 = New System.Windows.Forms.Button()
        Me.Button51 = New System.Windows.Forms.Button()
        Me.GroupBox62 = New System.Windows.Forms.GroupBox()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.ListBox19 = New System.Windows.Forms.ListBox()
        Me.ListBox20 = New System.Windows.Forms.ListBox()
        Me.S3 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Button38 = New System.Windows.Forms.Button()
        Me.Panel23 = New System.Windows.Forms.Panel()
        Me.Panel24 = New System.Windows.Forms.Panel()
        Me.DataGridView8 = New System.Windows.Forms.DataGridView()
        Me.Panel25 = New System.Windows.Forms.Panel()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.GroupBox53 = New System.Windows.Forms.GroupBox()
        Me.Button41 = New System.Windows.Forms.Button()
        Me.Button42 = New System.Windows.Forms.Button()
        Me.Button43 = New System.Windows.Forms.Button()
        Me.GroupBox54 = New System.Windows.Forms.GroupBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.ListBox15 = New System.Windows.Forms.ListBox()
        Me.ListBox16 = New System.Windows.Forms.ListBox()
        Me.GroupBox49 = New System.Windows.Forms.GroupBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Button44 = New System.Windows.Forms.Button()
        Me.GroupBox50 = New System.Windows.Forms.GroupBox()
        Me.Panel26 = New System.Windows.Forms.Panel()
        Me.DataGridView10 = New System.Windows.Forms.DataGridView()
        Me.GroupBox51 = New System.Windows.Forms.GroupBox()
        Me.Panel27 = New System.Windows.Forms.Panel()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.GroupBox52 = New System.Windows.Forms.GroupBox()
        Me.Button45 = New System.Windows.Forms.Button()
        Me.Button46 = New System.Windows.Forms.Button()
        Me.Button47 = New System.Windows.Forms.Button()
        Me.GroupBox55 = New System.Windows.Forms.GroupBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.ListBox17 = New System.Windows.Forms.ListBox()
        Me.ListBox18 = New System.Windows.Forms.ListBox()
        Me.GroupBox56 = New System.Windows.Forms.GroupBox()
        Me.Panel28 = New System.Windows.Forms.Panel()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.GroupBox47.SuspendLayout()
        Me.GroupBox46.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.Panel5.SuspendLayout()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox10.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.GroupBox44.SuspendLayout()
        Me.Panel22.SuspendLayout()
        Me.GroupBox45.SuspendLayout()
        CType(Me.DataGridView9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox15.SuspendLayout()
        Me.Panel8.SuspendLayout()
        CType(Me.DataGridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox16.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        Me.GroupBox18.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.GroupBox19.SuspendLayout()
        Me.GroupBox20.SuspendLayout()
        Me.GroupBox21.SuspendLayout()
        Me.Panel11.SuspendLayout()
        CType(Me.DataGridView4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox22.SuspendLayout()
        Me.Panel12.SuspendLayout()
        Me.GroupBox23.SuspendLayout()
        Me.GroupBox24.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.GroupBox25.SuspendLayout()
        Me.GroupBox26.SuspendLayout()
        Me.GroupBox27.SuspendLayout()
        Me.Panel14.SuspendLayout()
        CType(Me.DataGridView5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox28.SuspendLayout()
        Me.Panel15.SuspendLayout()
        Me.GroupBox29.SuspendLayout()
        Me.GroupBox30.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.GroupBox31.SuspendLayout()
        Me.GroupBox32.SuspendLayout()
        Me.Panel16.SuspendLayout()
        Me.GroupBox43.SuspendLayout()
        Me.GroupBox48.SuspendLayout()
        Me.GroupBox33.SuspendLayout()
        Me.Panel17.SuspendLayout()
        CType(Me.DataGridView6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox34.SuspendLayout()
        Me.Panel18.SuspendLayout()
        Me.GroupBox35.SuspendLayout()
        Me.GroupBox36.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.GroupBox37.SuspendLayout()
        Me.GroupBox38.SuspendLayout()
        Me.GroupBox39.SuspendLayout()
        Me.Panel20.SuspendLayout()
        CType(Me.DataGridView7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox40.SuspendLayout()
        Me.Panel21.SuspendLayout()
        Me.GroupBox41.SuspendLayout()
        Me.GroupBox42.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.GroupBox57.SuspendLayout()
        Me.GroupBox58.SuspendLayout()
        Me.GroupBox59.SuspendLayout()
        Me.Panel30.SuspendLayout()
        CType(Me.DataGridView11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox60.SuspendLayout()
        Me.Panel31.SuspendLayout()
        Me.GroupBox61.SuspendLayout()
        Me.GroupBox62.SuspendLayout()
        Me.Panel24.SuspendLayout()
        CType(Me.DataGridView8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel25.SuspendLayout()
        Me.GroupBox53.SuspendLayout()
        Me.GroupBox54.SuspendLayout()
        Me.GroupBox49.SuspendLayout()
        Me.GroupBox50.SuspendLayout()
        Me.Panel26.SuspendLayout()
        CType(Me.DataGridView10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox51.SuspendLayout()
        Me.Panel27.SuspendLayout()
        Me.GroupBox52.SuspendLayout()
        Me.GroupBox55.SuspendLayout()
        Me.GroupBox56.SuspendLayout()
        Me.SuspendLayout()
        '
        'sshort
        '
        Me.sshort.BackColor = System.Drawing.Color.Cornsilk
        Me.sshort.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sshort.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sshort.ForeColor = System.Drawing.Color.Fuchsia
        Me.sshort.Location = New System.Drawing.Point(988, 687)
        Me.sshort.Name = "sshort"
        Me.sshort.Size = New System.Drawing.Size(219, 23)
        Me.sshort.TabIndex = 14
        Me.sshort.Text = "99"
        Me.sshort.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'scname
        '
        Me.scname.BackColor = System.Drawing.Color.Cornsilk
        Me.scname.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.scname.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.scname.ForeColor = System.Drawing.Color.Fuchsia
        Me.scname.Location = New System.Drawing.Point(199, 687)
        Me.scname.Name = "scname"
        Me.scname.Size = New System.Drawing.Size(785, 23)
        Me.scname.TabIndex = 13
        Me.scname.Text = "99"
        Me.scname.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'strno
        '
        Me.strno.BackColor = System.Drawing.Color.Cornsilk
        Me.strno.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.strno.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.strno.ForeColor = System.Drawing.Color.Fuchsia
        Me.strno.Location = New System.Drawing.Point(1211, 687)
        Me.strno.Name = "strno"
        Me.strno.Size = New System.Drawing.Size(150, 23)
        Me.strno.TabIndex = 12
        Me.strno.Text = "99"
        Me.strno.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'sccode
        '
        Me.sccode.BackColor = System.Drawing.Color.Cornsilk
        Me.sccode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sccode.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sccode.ForeColor = System.Drawing.Color.Fuchsia
        Me.sccode.Location = New System.Drawing.Point(155, 687)
        Me.sccode.Name = "sccode"
        Me.sccode.Size = New System.Drawing.Size(38, 23)
        Me.sccode.TabIndex = 11
        Me.sccode.Text = "99"
        Me.sccode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Cornsilk
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label12.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Fuchsia
        Me.Label12.Location = New System.Drawing.Point(0, 686)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(144, 24)
        Me.Label12.TabIndex = 10
        Me.Label12.Text = "Installation Address"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'S4
        '
        Me.S4.BackColor = System.Drawing.Color.Olive
        Me.S4.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.S4.ForeColor = System.Drawing.Color.Indigo
        Me.S4.Location = New System.Drawing.Point(988, 663)
        Me.S4.Name = "S4"
        Me.S4.Size = New System.Drawing.Size(219, 15)
        Me.S4.TabIndex = 19
        '
        'S2
        '
        Me.S2.BackColor = System.Drawing.Color.Olive
        Me.S2.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.S2.ForeColor = System.Drawing.Color.Indigo
        Me.S2.Location = New System.Drawing.Point(323, 663)
        Me.S2.Name = "S2"
        Me.S2.Size = New System.Drawing.Size(330, 15)
        Me.S2.TabIndex = 18
        '
        'S5
        '
        Me.S5.BackColor = System.Drawing.Color.Olive
        Me.S5.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.S5.ForeColor = System.Drawing.Color.Indigo
        Me.S5.Location = New System.Drawing.Point(1211, 663)
        Me.S5.Name = "S5"
        Me.S5.Size = New System.Drawing.Size(150, 15)
        Me.S5.TabIndex = 17
        '
        'S1
        '
        Me.S1.BackColor = System.Drawing.Color.Olive
        Me.S1.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.S1.ForeColor = System.Drawing.Color.Indigo
        Me.S1.Location = New System.Drawing.Point(120, 663)
        Me.S1.Name = "S1"
        Me.S1.Size = New System.Drawing.Size(197, 15)
        Me.S1.TabIndex = 16
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Olive
        Me.Label5.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Indigo
        Me.Label5.Location = New System.Drawing.Point(0, 662)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(117, 16)
        Me.Label5.TabIndex = 15
        Me.Label5.Text = "Status Bar"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Controls.Add(Me.TabPage8)
        Me.TabControl1.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(3, 1)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1362, 656)
        Me.TabControl1.TabIndex = 20
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.LavenderBlush
        Me.TabPage1.Controls.Add(Me.GroupBox6)
        Me.TabPage1.Controls.Add(Me.GroupBox3)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1354, 628)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Phase Plan"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Label7)
        Me.GroupBox6.Controls.Add(Me.Label6)
        Me.GroupBox6.Controls.Add(Me.Button3)
        Me.GroupBox6.Location = New System.Drawing.Point(314, 282)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(1034, 59)
        Me.GroupBox6.TabIndex = 3
        Me.GroupBox6.TabStop = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Cornsilk
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Fuchsia
        Me.Label7.Location = New System.Drawing.Point(6, 33)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(2, 17)
        Me.Label7.TabIndex = 22
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Cornsilk
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Fuchsia
        Me.Label6.Location = New System.Drawing.Point(6, 9)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(2, 17)
        Me.Label6.TabIndex = 21
        '
        'Button3
        '
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ForeColor = System.Drawing.Color.Maroon
        Me.Button3.Location = New System.Drawing.Point(335, 12)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(75, 31)
        Me.Button3.TabIndex = 5
        Me.Button3.Text = "Save "
        Me.Button3.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Panel3)
        Me.GroupBox3.Location = New System.Drawing.Point(314, 340)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(1034, 284)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.GroupBox47)
        Me.Panel3.Controls.Add(Me.GroupBox46)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(3, 18)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1028, 263)
        Me.Panel3.TabIndex = 0
        '
        'GroupBox47
        '
        Me.GroupBox47.Controls.Add(Me.ProgressBar1)
        Me.GroupBox47.Location = New System.Drawing.Point(643, 3)
        Me.GroupBox47.Name = "GroupBox47"
        Me.GroupBox47.Size = New System.Drawing.Size(370, 208)
        Me.GroupBox47.TabIndex = 37
        Me.GroupBox47.TabStop = False
        Me.GroupBox47.Text = "Phase Plan Import"
        Me.GroupBox47.Visible = False
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(193, 11)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(171, 18)
        Me.ProgressBar1.TabIndex = 0
        '
        'GroupBox46
        '
        Me.GroupBox46.Controls.Add(Me.thrs)
        Me.GroupBox46.Controls.Add(Me.Label66)
        Me.GroupBox46.Controls.Add(Me.ctl)
        Me.GroupBox46.Controls.Add(Me.cpn)
        Me.GroupBox46.Controls.Add(Me.cpc)
        Me.GroupBox46.Controls.Add(Me.Button37)
        Me.GroupBox46.Controls.Add(Me.Label50)
        Me.GroupBox46.Controls.Add(Me.Label51)
        Me.GroupBox46.Controls.Add(Me.Label52)
        Me.GroupBox46.Location = New System.Drawing.Point(13, 3)
        Me.GroupBox46.Name = "GroupBox46"
        Me.GroupBox46.Size = New System.Drawing.Size(624, 209)
        Me.GroupBox46.TabIndex = 0
        Me.GroupBox46.TabStop = False
        Me.GroupBox46.Visible = False
        '
        'thrs
        '
        Me.thrs.Location = New System.Drawing.Point(116, 97)
        Me.thrs.Name = "thrs"
        Me.thrs.Size = New System.Drawing.Size(82, 22)
        Me.thrs.TabIndex = 3
        '
        'Label66
        '
        Me.Label66.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.ForeColor = System.Drawing.Color.Black
        Me.Label66.Location = New System.Drawing.Point(5, 102)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(97, 19)
        Me.Label66.TabIndex = 36
        Me.Label66.Text = "Hrs. Required"
        Me.Label66.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ctl
        '
        Me.ctl.FormattingEnabled = True
        Me.ctl.Location = New System.Drawing.Point(116, 68)
        Me.ctl.Name = "ctl"
        Me.ctl.Size = New System.Drawing.Size(298, 23)
        Me.ctl.TabIndex = 35
        '
        'cpn
        '
        Me.cpn.FormattingEnabled = True
        Me.cpn.Location = New System.Drawing.Point(116, 40)
        Me.cpn.Name = "cpn"
        Me.cpn.Size = New System.Drawing.Size(298, 23)
        Me.cpn.TabIndex = 34
        '
        'cpc
        '
        Me.cpc.FormattingEnabled = True
        Me.cpc.Location = New System.Drawing.Point(116, 11)
        Me.cpc.Name = "cpc"
        Me.cpc.Size = New System.Drawing.Size(298, 23)
        Me.cpc.TabIndex = 33
        '
        'Button37
        '
        Me.Button37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button37.ForeColor = System.Drawing.Color.Maroon
        Me.Button37.Location = New System.Drawing.Point(305, 96)
        Me.Button37.Name = "Button37"
        Me.Button37.Size = New System.Drawing.Size(109, 31)
        Me.Button37.TabIndex = 26
        Me.Button37.Text = "Insert"
        Me.Button37.UseVisualStyleBackColor = True
        '
        'Label50
        '
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.ForeColor = System.Drawing.Color.Black
        Me.Label50.Location = New System.Drawing.Point(11, 68)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(91, 19)
        Me.Label50.TabIndex = 32
        Me.Label50.Text = "Topic Lot"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label51
        '
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.ForeColor = System.Drawing.Color.Black
        Me.Label51.Location = New System.Drawing.Point(6, 43)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(96, 19)
        Me.Label51.TabIndex = 31
        Me.Label51.Text = "Phase Name"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label52
        '
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.ForeColor = System.Drawing.Color.Black
        Me.Label52.Location = New System.Drawing.Point(6, 11)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(96, 19)
        Me.Label52.TabIndex = 30
        Me.Label52.Text = "Programcode"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.LavenderBlush
        Me.GroupBox2.Controls.Add(Me.Panel2)
        Me.GroupBox2.Location = New System.Drawing.Point(314, -1)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(1035, 284)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.DataGridView1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(3, 18)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1029, 263)
        Me.Panel2.TabIndex = 0
        '
        'DataGridView1
        '
        Me.DataGridView1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DataGridView1.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.LavenderBlush
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView1.GridColor = System.Drawing.Color.LavenderBlush
        Me.DataGridView1.Location = New System.Drawing.Point(0, 0)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(1029, 263)
        Me.DataGridView1.TabIndex = 0
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(61, 4)
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Thistle
        Me.GroupBox1.Controls.Add(Me.Panel1)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 1)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(301, 624)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Related tables"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Button39)
        Me.Panel1.Controls.Add(Me.Button36)
        Me.Panel1.Controls.Add(Me.Label34)
        Me.Panel1.Controls.Add(Me.GroupBox4)
        Me.Panel1.Controls.Add(Me.GroupBox5)
        Me.Panel1.Controls.Add(Me.ListBox2)
        Me.Panel1.Controls.Add(Me.ListBox1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 18)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(295, 603)
        Me.Panel1.TabIndex = 0
        '
        'Button39
        '
        Me.Button39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button39.ForeColor = System.Drawing.Color.Maroon
        Me.Button39.Location = New System.Drawing.Point(15, 385)
        Me.Button39.Name = "Button39"
        Me.Button39.Size = New System.Drawing.Size(133, 31)
        Me.Button39.TabIndex = 26
        Me.Button39.Text = "Import to Add"
        Me.Button39.UseVisualStyleBackColor = True
        '
        'Button36
        '
        Me.Button36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button36.ForeColor = System.Drawing.Color.Maroon
        Me.Button36.Location = New System.Drawing.Point(15, 353)
        Me.Button36.Name = "Button36"
        Me.Button36.Size = New System.Drawing.Size(133, 31)
        Me.Button36.TabIndex = 25
        Me.Button36.Text = "Help me to Add"
        Me.Button36.UseVisualStyleBackColor = True
        '
        'Label34
        '
        Me.Label34.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label34.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.Navy
        Me.Label34.Location = New System.Drawing.Point(0, 94)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(295, 19)
        Me.Label34.TabIndex = 3
        Me.Label34.Text = "Columns in the selected table"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Button4)
        Me.GroupBox4.Controls.Add(Me.Button1)
        Me.GroupBox4.Controls.Add(Me.Button2)
        Me.GroupBox4.Location = New System.Drawing.Point(0, 305)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(295, 47)
        Me.GroupBox4.TabIndex = 8
        Me.GroupBox4.TabStop = False
        '
        'Button4
        '
        Me.Button4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.ForeColor = System.Drawing.Color.Maroon
        Me.Button4.Location = New System.Drawing.Point(194, 9)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(61, 31)
        Me.Button4.TabIndex = 24
        Me.Button4.Text = "Exit"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.Maroon
        Me.Button1.Location = New System.Drawing.Point(133, 8)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(61, 31)
        Me.Button1.TabIndex = 3
        Me.Button1.Text = "Edit"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.Maroon
        Me.Button2.Location = New System.Drawing.Point(73, 8)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(61, 31)
        Me.Button2.TabIndex = 4
        Me.Button2.Text = "View"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label9)
        Me.GroupBox5.Controls.Add(Me.Label8)
        Me.GroupBox5.Controls.Add(Me.TextBox1)
        Me.GroupBox5.Location = New System.Drawing.Point(0, 245)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(295, 62)
        Me.GroupBox5.TabIndex = 7
        Me.GroupBox5.TabStop = False
        '
        'Label9
        '
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label9.Location = New System.Drawing.Point(15, 39)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(274, 19)
        Me.Label9.TabIndex = 2
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(6, 18)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(76, 19)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = "Search Text"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(88, 15)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(201, 22)
        Me.TextBox1.TabIndex = 2
        '
        'ListBox2
        '
        Me.ListBox2.BackColor = System.Drawing.Color.Thistle
        Me.ListBox2.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox2.ForeColor = System.Drawing.Color.Black
        Me.ListBox2.FormattingEnabled = True
        Me.ListBox2.Location = New System.Drawing.Point(0, 112)
        Me.ListBox2.MultiColumn = True
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(295, 134)
        Me.ListBox2.TabIndex = 6
        '
        'ListBox1
        '
        Me.ListBox1.BackColor = System.Drawing.Color.Thistle
        Me.ListBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.ListBox1.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox1.ForeColor = System.Drawing.Color.Black
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.ItemHeight = 15
        Me.ListBox1.Location = New System.Drawing.Point(0, 0)
        Me.ListBox1.MultiColumn = True
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(295, 94)
        Me.ListBox1.TabIndex = 5
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox7)
        Me.TabPage2.Controls.Add(Me.GroupBox8)
        Me.TabPage2.Controls.Add(Me.GroupBox9)
        Me.TabPage2.Controls.Add(Me.GroupBox10)
        Me.TabPage2.Location = New System.Drawing.Point(4, 24)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1354, 628)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Batch Lot"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.BackColor = System.Drawing.Color.LavenderBlush
        Me.GroupBox7.Controls.Add(Me.Button30)
        Me.GroupBox7.Controls.Add(Me.Label1)
        Me.GroupBox7.Controls.Add(Me.Label2)
        Me.GroupBox7.Controls.Add(Me.Button5)
        Me.GroupBox7.Location = New System.Drawing.Point(314, 282)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(1035, 59)
        Me.GroupBox7.TabIndex = 7
        Me.GroupBox7.TabStop = False
        '
        'Button30
        '
        Me.Button30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button30.ForeColor = System.Drawing.Color.Maroon
        Me.Button30.Location = New System.Drawing.Point(416, 12)
        Me.Button30.Name = "Button30"
        Me.Button30.Size = New System.Drawing.Size(75, 31)
        Me.Button30.TabIndex = 24
        Me.Button30.Text = "Calculate"
        Me.Button30.UseVisualStyleBackColor = True
        Me.Button30.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Cornsilk
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Fuchsia
        Me.Label1.Location = New System.Drawing.Point(6, 33)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(2, 17)
        Me.Label1.TabIndex = 22
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Cornsilk
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Fuchsia
        Me.Label2.Location = New System.Drawing.Point(6, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(2, 17)
        Me.Label2.TabIndex = 21
        '
        'Button5
        '
        Me.Button5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.ForeColor = System.Drawing.Color.Maroon
        Me.Button5.Location = New System.Drawing.Point(335, 12)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(75, 31)
        Me.Button5.TabIndex = 5
        Me.Button5.Text = "Save "
        Me.Button5.UseVisualStyleBackColor = True
        '
        'GroupBox8
        '
        Me.GroupBox8.BackColor = System.Drawing.Color.LavenderBlush
        Me.GroupBox8.Controls.Add(Me.Panel4)
        Me.GroupBox8.Location = New System.Drawing.Point(314, 340)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(1033, 284)
        Me.GroupBox8.TabIndex = 6
        Me.GroupBox8.TabStop = False
        '
        'Panel4
        '
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(3, 18)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1027, 263)
        Me.Panel4.TabIndex = 0
        '
        'GroupBox9
        '
        Me.GroupBox9.BackColor = System.Drawing.Color.LavenderBlush
        Me.GroupBox9.Controls.Add(Me.Panel5)
        Me.GroupBox9.Location = New System.Drawing.Point(314, -1)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(1035, 284)
        Me.GroupBox9.TabIndex = 5
        Me.GroupBox9.TabStop = False
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.DataGridView2)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(3, 18)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(1029, 263)
        Me.Panel5.TabIndex = 0
        '
        'DataGridView2
        '
        Me.DataGridView2.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DataGridView2.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DataGridView2.BackgroundColor = System.Drawing.Color.LavenderBlush
        Me.DataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView2.ContextMenuStrip = Me.ContextMenuStrip1
        Me.DataGridView2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView2.GridColor = System.Drawing.Color.LavenderBlush
        Me.DataGridView2.Location = New System.Drawing.Point(0, 0)
        Me.DataGridView2.Name = "DataGridView2"
        Me.DataGridView2.Size = New System.Drawing.Size(1029, 263)
        Me.DataGridView2.TabIndex = 0
        '
        'GroupBox10
        '
        Me.GroupBox10.BackColor = System.Drawing.Color.Thistle
        Me.GroupBox10.Controls.Add(Me.Panel6)
        Me.GroupBox10.Location = New System.Drawing.Point(6, 1)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(301, 624)
        Me.GroupBox10.TabIndex = 4
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Related tables"
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.Label35)
        Me.Panel6.Controls.Add(Me.GroupBox11)
        Me.Panel6.Controls.Add(Me.GroupBox12)
        Me.Panel6.Controls.Add(Me.ListBox3)
        Me.Panel6.Controls.Add(Me.ListBox4)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel6.Location = New System.Drawing.Point(3, 18)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(295, 603)
        Me.Panel6.TabIndex = 0
        '
        'Label35
        '
        Me.Label35.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label35.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.Navy
        Me.Label35.Location = New System.Drawing.Point(0, 94)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(295, 19)
        Me.Label35.TabIndex = 9
        Me.Label35.Text = "Columns in the selected table"
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.Button6)
        Me.GroupBox11.Controls.Add(Me.Button7)
        Me.GroupBox11.Controls.Add(Me.Button8)
        Me.GroupBox11.Location = New System.Drawing.Point(0, 305)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(295, 47)
        Me.GroupBox11.TabIndex = 8
        Me.GroupBox11.TabStop = False
        '
        'Button6
        '
        Me.Button6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.ForeColor = System.Drawing.Color.Maroon
        Me.Button6.Location = New System.Drawing.Point(194, 9)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(61, 31)
        Me.Button6.TabIndex = 24
        Me.Button6.Text = "Exit"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7.ForeColor = System.Drawing.Color.Maroon
        Me.Button7.Location = New System.Drawing.Point(133, 8)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(61, 31)
        Me.Button7.TabIndex = 3
        Me.Button7.Text = "Edit"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button8.ForeColor = System.Drawing.Color.Maroon
        Me.Button8.Location = New System.Drawing.Point(73, 8)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(61, 31)
        Me.Button8.TabIndex = 4
        Me.Button8.Text = "View"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.Label3)
        Me.GroupBox12.Controls.Add(Me.Label4)
        Me.GroupBox12.Controls.Add(Me.TextBox2)
        Me.GroupBox12.Location = New System.Drawing.Point(0, 245)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(295, 62)
        Me.GroupBox12.TabIndex = 7
        Me.GroupBox12.TabStop = False
        '
        'Label3
        '
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Location = New System.Drawing.Point(15, 39)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(274, 19)
        Me.Label3.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(6, 18)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(76, 19)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Search Text"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(88, 15)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(201, 22)
        Me.TextBox2.TabIndex = 2
        '
        'ListBox3
        '
        Me.ListBox3.BackColor = System.Drawing.Color.Thistle
        Me.ListBox3.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox3.ForeColor = System.Drawing.Color.Black
        Me.ListBox3.FormattingEnabled = True
        Me.ListBox3.Location = New System.Drawing.Point(0, 112)
        Me.ListBox3.MultiColumn = True
        Me.ListBox3.Name = "ListBox3"
        Me.ListBox3.Size = New System.Drawing.Size(295, 134)
        Me.ListBox3.TabIndex = 6
        '
        'ListBox4
        '
        Me.ListBox4.BackColor = System.Drawing.Color.Thistle
        Me.ListBox4.Dock = System.Windows.Forms.DockStyle.Top
        Me.ListBox4.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox4.ForeColor = System.Drawing.Color.Black
        Me.ListBox4.FormattingEnabled = True
        Me.ListBox4.ItemHeight = 15
        Me.ListBox4.Location = New System.Drawing.Point(0, 0)
        Me.ListBox4.MultiColumn = True
        Me.ListBox4.Name = "ListBox4"
        Me.ListBox4.Size = New System.Drawing.Size(295, 94)
        Me.ListBox4.TabIndex = 5
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.GroupBox13)
        Me.TabPage3.Controls.Add(Me.GroupBox14)
        Me.TabPage3.Controls.Add(Me.GroupBox15)
        Me.TabPage3.Controls.Add(Me.GroupBox16)
        Me.TabPage3.Location = New System.Drawing.Point(4, 24)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(1354, 628)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Batch Details"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'GroupBox13
        '
        Me.GroupBox13.BackColor = System.Drawing.Color.LavenderBlush
        Me.GroupBox13.Controls.Add(Me.Button35)
        Me.GroupBox13.Controls.Add(Me.Label10)
        Me.GroupBox13.Controls.Add(Me.Label11)
        Me.GroupBox13.Controls.Add(Me.Button9)
        Me.GroupBox13.Location = New System.Drawing.Point(314, 282)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(1035, 59)
        Me.GroupBox13.TabIndex = 11
        Me.GroupBox13.TabStop = False
        '
        'Button35
        '
        Me.Button35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button35.ForeColor = System.Drawing.Color.Maroon
        Me.Button35.Location = New System.Drawing.Point(416, 12)
        Me.Button35.Name = "Button35"
        Me.Button35.Size = New System.Drawing.Size(75, 31)
        Me.Button35.TabIndex = 25
        Me.Button35.Text = "Calculate"
        Me.Button35.UseVisualStyleBackColor = True
        Me.Button35.Visible = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Cornsilk
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label10.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Fuchsia
        Me.Label10.Location = New System.Drawing.Point(6, 33)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(2, 17)
        Me.Label10.TabIndex = 22
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Cornsilk
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label11.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Fuchsia
        Me.Label11.Location = New System.Drawing.Point(6, 9)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(2, 17)
        Me.Label11.TabIndex = 21
        '
        'Button9
        '
        Me.Button9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button9.ForeColor = System.Drawing.Color.Maroon
        Me.Button9.Location = New System.Drawing.Point(335, 12)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(75, 31)
        Me.Button9.TabIndex = 5
        Me.Button9.Text = "Save "
        Me.Button9.UseVisualStyleBackColor = True
        '
        'GroupBox14
        '
        Me.GroupBox14.BackColor = System.Drawing.Color.LavenderBlush
        Me.GroupBox14.Controls.Add(Me.Panel7)
        Me.GroupBox14.Location = New System.Drawing.Point(314, 340)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(1033, 284)
        Me.GroupBox14.TabIndex = 10
        Me.GroupBox14.TabStop = False
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.GroupBox44)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel7.Location = New System.Drawing.Point(3, 18)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(1027, 263)
        Me.Panel7.TabIndex = 0
        '
        'GroupBox44
        '
        Me.GroupBox44.Controls.Add(Me.Panel22)
        Me.GroupBox44.Location = New System.Drawing.Point(-4, -11)
        Me.GroupBox44.Name = "GroupBox44"
        Me.GroupBox44.Size = New System.Drawing.Size(1034, 284)
        Me.GroupBox44.TabIndex = 3
        Me.GroupBox44.TabStop = False
        '
        'Panel22
        '
        Me.Panel22.Controls.Add(Me.GroupBox45)
        Me.Panel22.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel22.Location = New System.Drawing.Point(3, 18)
        Me.Panel22.Name = "Panel22"
        Me.Panel22.Size = New System.Drawing.Size(1028, 263)
        Me.Panel22.TabIndex = 0
        '
        'GroupBox45
        '
        Me.GroupBox45.Controls.Add(Me.DataGridView9)
        Me.GroupBox45.Controls.Add(Me.Button33)
        Me.GroupBox45.Controls.Add(Me.Label36)
        Me.GroupBox45.Controls.Add(Me.cblot1)
        Me.GroupBox45.Controls.Add(Me.Button34)
        Me.GroupBox45.Controls.Add(Me.Label37)
        Me.GroupBox45.Controls.Add(Me.Label38)
        Me.GroupBox45.Controls.Add(Me.Label43)
        Me.GroupBox45.Controls.Add(Me.Label44)
        Me.GroupBox45.Location = New System.Drawing.Point(3, -9)
        Me.GroupBox45.Name = "GroupBox45"
        Me.GroupBox45.Size = New System.Drawing.Size(1022, 266)
        Me.GroupBox45.TabIndex = 0
        Me.GroupBox45.TabStop = False
        Me.GroupBox45.Visible = False
        '
        'DataGridView9
        '
        Me.DataGridView9.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DataGridView9.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DataGridView9.BackgroundColor = System.Drawing.Color.LavenderBlush
        Me.DataGridView9.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView9.ContextMenuStrip = Me.ContextMenuStrip1
        Me.DataGridView9.GridColor = System.Drawing.Color.LavenderBlush
        Me.DataGridView9.Location = New System.Drawing.Point(3, 94)
        Me.DataGridView9.Name = "DataGridView9"
        Me.DataGridView9.Size = New System.Drawing.Size(1013, 166)
        Me.DataGridView9.TabIndex = 32
        '
        'Button33
        '
        Me.Button33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button33.ForeColor = System.Drawing.Color.Maroon
        Me.Button33.Location = New System.Drawing.Point(347, 13)
        Me.Button33.Name = "Button33"
        Me.Button33.Size = New System.Drawing.Size(68, 31)
        Me.Button33.TabIndex = 31
        Me.Button33.Text = "Proceed"
        Me.Button33.UseVisualStyleBackColor = True
        '
        'Label36
        '
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.Black
        Me.Label36.Location = New System.Drawing.Point(6, 18)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(130, 19)
        Me.Label36.TabIndex = 3
        Me.Label36.Text = "Batch Lot"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cblot1
        '
        Me.cblot1.FormattingEnabled = True
        Me.cblot1.Location = New System.Drawing.Point(142, 13)
        Me.cblot1.Name = "cblot1"
        Me.cblot1.Size = New System.Drawing.Size(199, 23)
        Me.cblot1.TabIndex = 26
        '
        'Button34
        '
        Me.Button34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button34.ForeColor = System.Drawing.Color.Maroon
        Me.Button34.Location = New System.Drawing.Point(748, 37)
        Me.Button34.Name = "Button34"
        Me.Button34.Size = New System.Drawing.Size(52, 31)
        Me.Button34.TabIndex = 25
        Me.Button34.Text = "Close"
        Me.Button34.UseVisualStyleBackColor = True
        '
        'Label37
        '
        Me.Label37.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label37.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.Black
        Me.Label37.Location = New System.Drawing.Point(421, 69)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(321, 19)
        Me.Label37.TabIndex = 6
        '
        'Label38
        '
        Me.Label38.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label38.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.OrangeRed
        Me.Label38.Location = New System.Drawing.Point(421, 49)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(321, 19)
        Me.Label38.TabIndex = 5
        '
        'Label43
        '
        Me.Label43.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label43.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.ForeColor = System.Drawing.Color.Maroon
        Me.Label43.Location = New System.Drawing.Point(421, 29)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(321, 19)
        Me.Label43.TabIndex = 4
        '
        'Label44
        '
        Me.Label44.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label44.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.ForeColor = System.Drawing.Color.Black
        Me.Label44.Location = New System.Drawing.Point(421, 9)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(321, 19)
        Me.Label44.TabIndex = 3
        '
        'GroupBox15
        '
        Me.GroupBox15.BackColor = System.Drawing.Color.LavenderBlush
        Me.GroupBox15.Controls.Add(Me.Panel8)
        Me.GroupBox15.Location = New System.Drawing.Point(314, -1)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(1035, 284)
        Me.GroupBox15.TabIndex = 9
        Me.GroupBox15.TabStop = False
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.DataGridView3)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel8.Location = New System.Drawing.Point(3, 18)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(1029, 263)
        Me.Panel8.TabIndex = 0
        '
        'DataGridView3
        '
        Me.DataGridView3.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DataGridView3.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DataGridView3.BackgroundColor = System.Drawing.Color.LavenderBlush
        Me.DataGridView3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView3.ContextMenuStrip = Me.ContextMenuStrip1
        Me.DataGridView3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView3.GridColor = System.Drawing.Color.LavenderBlush
        Me.DataGridView3.Location = New System.Drawing.Point(0, 0)
        Me.DataGridView3.Name = "DataGridView3"
        Me.DataGridView3.Size = New System.Drawing.Size(1029, 263)
        Me.DataGridView3.TabIndex = 0
        '
        'GroupBox16
        '
        Me.GroupBox16.BackColor = System.Drawing.Color.Thistle
        Me.GroupBox16.Controls.Add(Me.Panel9)
        Me.GroupBox16.Location = New System.Drawing.Point(6, 1)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(301, 624)
        Me.GroupBox16.TabIndex = 8
        Me.GroupBox16.TabStop = False
        Me.GroupBox16.Text = "Related tables"
        '
        'Panel9
        '
        Me.Panel9.Controls.Add(Me.Label45)
        Me.Panel9.Controls.Add(Me.GroupBox17)
        Me.Panel9.Controls.Add(Me.GroupBox18)
        Me.Panel9.Controls.Add(Me.ListBox5)
        Me.Panel9.Controls.Add(Me.ListBox6)
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel9.Location = New System.Drawing.Point(3, 18)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(295, 603)
        Me.Panel9.TabIndex = 0
        '
        'Label45
        '
        Me.Label45.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label45.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.ForeColor = System.Drawing.Color.Navy
        Me.Label45.Location = New System.Drawing.Point(0, 94)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(295, 19)
        Me.Label45.TabIndex = 9
        Me.Label45.Text = "Columns in the selected table"
        '
        'GroupBox17
        '
        Me.GroupBox17.Controls.Add(Me.Button10)
        Me.GroupBox17.Controls.Add(Me.Button11)
        Me.GroupBox17.Controls.Add(Me.Button12)
        Me.GroupBox17.Location = New System.Drawing.Point(0, 305)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(295, 47)
        Me.GroupBox17.TabIndex = 8
        Me.GroupBox17.TabStop = False
        '
        'Button10
        '
        Me.Button10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button10.ForeColor = System.Drawing.Color.Maroon
        Me.Button10.Location = New System.Drawing.Point(194, 9)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(61, 31)
        Me.Button10.TabIndex = 24
        Me.Button10.Text = "Exit"
        Me.Button10.UseVisualStyleBackColor = True
        '
        'Button11
        '
        Me.Button11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button11.ForeColor = System.Drawing.Color.Maroon
        Me.Button11.Location = New System.Drawing.Point(133, 8)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(61, 31)
        Me.Button11.TabIndex = 3
        Me.Button11.Text = "Edit"
        Me.Button11.UseVisualStyleBackColor = True
        '
        'Button12
        '
        Me.Button12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button12.ForeColor = System.Drawing.Color.Maroon
        Me.Button12.Location = New System.Drawing.Point(73, 8)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(61, 31)
        Me.Button12.TabIndex = 4
        Me.Button12.Text = "View"
        Me.Button12.UseVisualStyleBackColor = True
        '
        'GroupBox18
        '
        Me.GroupBox18.Controls.Add(Me.Label13)
        Me.GroupBox18.Controls.Add(Me.Label14)
        Me.GroupBox18.Controls.Add(Me.TextBox3)
        Me.GroupBox18.Location = New System.Drawing.Point(0, 245)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Size = New System.Drawing.Size(295, 62)
        Me.GroupBox18.TabIndex = 7
        Me.GroupBox18.TabStop = False
        '
        'Label13
        '
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label13.Location = New System.Drawing.Point(15, 39)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(274, 19)
        Me.Label13.TabIndex = 2
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(6, 18)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(76, 19)
        Me.Label14.TabIndex = 2
        Me.Label14.Text = "Search Text"
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(88, 15)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(201, 22)
        Me.TextBox3.TabIndex = 2
        '
        'ListBox5
        '
        Me.ListBox5.BackColor = System.Drawing.Color.Thistle
        Me.ListBox5.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox5.ForeColor = System.Drawing.Color.Black
        Me.ListBox5.FormattingEnabled = True
        Me.ListBox5.Location = New System.Drawing.Point(0, 112)
        Me.ListBox5.MultiColumn = True
        Me.ListBox5.Name = "ListBox5"
        Me.ListBox5.Size = New System.Drawing.Size(295, 134)
        Me.ListBox5.TabIndex = 6
        '
        'ListBox6
        '
        Me.ListBox6.BackColor = System.Drawing.Color.Thistle
        Me.ListBox6.Dock = System.Windows.Forms.DockStyle.Top
        Me.ListBox6.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox6.ForeColor = System.Drawing.Color.Black
        Me.ListBox6.FormattingEnabled = True
        Me.ListBox6.ItemHeight = 15
        Me.ListBox6.Location = New System.Drawing.Point(0, 0)
        Me.ListBox6.MultiColumn = True
        Me.ListBox6.Name = "ListBox6"
        Me.ListBox6.Size = New System.Drawing.Size(295, 94)
        Me.ListBox6.TabIndex = 5
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.GroupBox19)
        Me.TabPage4.Controls.Add(Me.GroupBox20)
        Me.TabPage4.Controls.Add(Me.GroupBox21)
        Me.TabPage4.Controls.Add(Me.GroupBox22)
        Me.TabPage4.Location = New System.Drawing.Point(4, 24)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(1354, 628)
        Me.TabPage4.TabIndex = 7
        Me.TabPage4.Text = "Faculty Batch"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'GroupBox19
        '
        Me.GroupBox19.BackColor = System.Drawing.Color.LavenderBlush
        Me.GroupBox19.Controls.Add(Me.Label15)
        Me.GroupBox19.Controls.Add(Me.Label16)
        Me.GroupBox19.Controls.Add(Me.Button13)
        Me.GroupBox19.Location = New System.Drawing.Point(314, 282)
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.Size = New System.Drawing.Size(1035, 59)
        Me.GroupBox19.TabIndex = 15
        Me.GroupBox19.TabStop = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Cornsilk
        Me.Label15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label15.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Fuchsia
        Me.Label15.Location = New System.Drawing.Point(6, 33)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(2, 17)
        Me.Label15.TabIndex = 22
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Cornsilk
        Me.Label16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label16.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Fuchsia
        Me.Label16.Location = New System.Drawing.Point(6, 9)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(2, 17)
        Me.Label16.TabIndex = 21
        '
        'Button13
        '
        Me.Button13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button13.ForeColor = System.Drawing.Color.Maroon
        Me.Button13.Location = New System.Drawing.Point(335, 12)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(75, 31)
        Me.Button13.TabIndex = 5
        Me.Button13.Text = "Save "
        Me.Button13.UseVisualStyleBackColor = True
        '
        'GroupBox20
        '
        Me.GroupBox20.BackColor = System.Drawing.Color.LavenderBlush
        Me.GroupBox20.Controls.Add(Me.Panel10)
        Me.GroupBox20.Location = New System.Drawing.Point(314, 340)
        Me.GroupBox20.Name = "GroupBox20"
        Me.GroupBox20.Size = New System.Drawing.Size(1033, 284)
        Me.GroupBox20.TabIndex = 14
        Me.GroupBox20.TabStop = False
        '
        'Panel10
        '
        Me.Panel10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel10.Location = New System.Drawing.Point(3, 18)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(1027, 263)
        Me.Panel10.TabIndex = 0
        '
        'GroupBox21
        '
        Me.GroupBox21.BackColor = System.Drawing.Color.LavenderBlush
        Me.GroupBox21.Controls.Add(Me.Panel11)
        Me.GroupBox21.Location = New System.Drawing.Point(314, -1)
        Me.GroupBox21.Name = "GroupBox21"
        Me.GroupBox21.Size = New System.Drawing.Size(1035, 284)
        Me.GroupBox21.TabIndex = 13
        Me.GroupBox21.TabStop = False
        '
        'Panel11
        '
        Me.Panel11.Controls.Add(Me.DataGridView4)
        Me.Panel11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel11.Location = New System.Drawing.Point(3, 18)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(1029, 263)
        Me.Panel11.TabIndex = 0
        '
        'DataGridView4
        '
        Me.DataGridView4.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DataGridView4.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DataGridView4.BackgroundColor = System.Drawing.Color.LavenderBlush
        Me.DataGridView4.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView4.ContextMenuStrip = Me.ContextMenuStrip1
        Me.DataGridView4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView4.GridColor = System.Drawing.Color.LavenderBlush
        Me.DataGridView4.Location = New System.Drawing.Point(0, 0)
        Me.DataGridView4.Name = "DataGridView4"
        Me.DataGridView4.Size = New System.Drawing.Size(1029, 263)
        Me.DataGridView4.TabIndex = 0
        '
        'GroupBox22
        '
        Me.GroupBox22.BackColor = System.Drawing.Color.Thistle
        Me.GroupBox22.Controls.Add(Me.Panel12)
        Me.GroupBox22.Location = New System.Drawing.Point(6, 1)
        Me.GroupBox22.Name = "GroupBox22"
        Me.GroupBox22.Size = New System.Drawing.Size(301, 624)
        Me.GroupBox22.TabIndex = 12
        Me.GroupBox22.TabStop = False
        Me.GroupBox22.Text = "Related tables"
        '
        'Panel12
        '
        Me.Panel12.Controls.Add(Me.Label46)
        Me.Panel12.Controls.Add(Me.GroupBox23)
        Me.Panel12.Controls.Add(Me.GroupBox24)
        Me.Panel12.Controls.Add(Me.ListBox7)
        Me.Panel12.Controls.Add(Me.ListBox8)
        Me.Panel12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel12.Location = New System.Drawing.Point(3, 18)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(295, 603)
        Me.Panel12.TabIndex = 0
        '
        'Label46
        '
        Me.Label46.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label46.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.ForeColor = System.Drawing.Color.Navy
        Me.Label46.Location = New System.Drawing.Point(0, 94)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(295, 19)
        Me.Label46.TabIndex = 10
        Me.Label46.Text = "Columns in the selected table"
        '
        'GroupBox23
        '
        Me.GroupBox23.Controls.Add(Me.Button14)
        Me.GroupBox23.Controls.Add(Me.Button15)
        Me.GroupBox23.Controls.Add(Me.Button16)
        Me.GroupBox23.Location = New System.Drawing.Point(0, 305)
        Me.GroupBox23.Name = "GroupBox23"
        Me.GroupBox23.Size = New System.Drawing.Size(295, 47)
        Me.GroupBox23.TabIndex = 8
        Me.GroupBox23.TabStop = False
        '
        'Button14
        '
        Me.Button14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button14.ForeColor = System.Drawing.Color.Maroon
        Me.Button14.Location = New System.Drawing.Point(194, 9)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(61, 31)
        Me.Button14.TabIndex = 24
        Me.Button14.Text = "Exit"
        Me.Button14.UseVisualStyleBackColor = True
        '
        'Button15
        '
        Me.Button15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button15.ForeColor = System.Drawing.Color.Maroon
        Me.Button15.Location = New System.Drawing.Point(133, 8)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(61, 31)
        Me.Button15.TabIndex = 3
        Me.Button15.Text = "Edit"
        Me.Button15.UseVisualStyleBackColor = True
        '
        'Button16
        '
        Me.Button16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button16.ForeColor = System.Drawing.Color.Maroon
        Me.Button16.Location = New System.Drawing.Point(73, 8)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(61, 31)
        Me.Button16.TabIndex = 4
        Me.Button16.Text = "View"
        Me.Button16.UseVisualStyleBackColor = True
        '
        'GroupBox24
        '
        Me.GroupBox24.Controls.Add(Me.Label17)
        Me.GroupBox24.Controls.Add(Me.Label18)
        Me.GroupBox24.Controls.Add(Me.TextBox4)
        Me.GroupBox24.Location = New System.Drawing.Point(0, 245)
        Me.GroupBox24.Name = "GroupBox24"
        Me.GroupBox24.Size = New System.Drawing.Size(295, 62)
        Me.GroupBox24.TabIndex = 7
        Me.GroupBox24.TabStop = False
        '
        'Label17
        '
        Me.Label17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label17.Location = New System.Drawing.Point(15, 39)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(274, 19)
        Me.Label17.TabIndex = 2
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(6, 18)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(76, 19)
        Me.Label18.TabIndex = 2
        Me.Label18.Text = "Search Text"
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(88, 15)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(201, 22)
        Me.TextBox4.TabIndex = 2
        '
        'ListBox7
        '
        Me.ListBox7.BackColor = System.Drawing.Color.Thistle
        Me.ListBox7.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox7.ForeColor = System.Drawing.Color.Black
        Me.ListBox7.FormattingEnabled = True
        Me.ListBox7.Location = New System.Drawing.Point(0, 112)
        Me.ListBox7.MultiColumn = True
        Me.ListBox7.Name = "ListBox7"
        Me.ListBox7.Size = New System.Drawing.Size(295, 134)
        Me.ListBox7.TabIndex = 6
        '
        'ListBox8
        '
        Me.ListBox8.BackColor = System.Drawing.Color.Thistle
        Me.ListBox8.Dock = System.Windows.Forms.DockStyle.Top
        Me.ListBox8.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox8.ForeColor = System.Drawing.Color.Black
        Me.ListBox8.FormattingEnabled = True
        Me.ListBox8.ItemHeight = 15
        Me.ListBox8.Location = New System.Drawing.Point(0, 0)
        Me.ListBox8.MultiColumn = True
        Me.ListBox8.Name = "ListBox8"
        Me.ListBox8.Size = New System.Drawing.Size(295, 94)
        Me.ListBox8.TabIndex = 5
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.GroupBox25)
        Me.TabPage5.Controls.Add(Me.GroupBox26)
        Me.TabPage5.Controls.Add(Me.GroupBox27)
        Me.TabPage5.Controls.Add(Me.GroupBox28)
        Me.TabPage5.Location = New System.Drawing.Point(4, 24)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(1354, 628)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Batch Control"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'GroupBox25
        '
        Me.GroupBox25.BackColor = System.Drawing.Color.LavenderBlush
        Me.GroupBox25.Controls.Add(Me.Label19)
        Me.GroupBox25.Controls.Add(Me.Label20)
        Me.GroupBox25.Controls.Add(Me.Button17)
        Me.GroupBox25.Location = New System.Drawing.Point(314, 282)
        Me.GroupBox25.Name = "GroupBox25"
        Me.GroupBox25.Size = New System.Drawing.Size(1035, 59)
        Me.GroupBox25.TabIndex = 11
        Me.GroupBox25.TabStop = False
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Cornsilk
        Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label19.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Fuchsia
        Me.Label19.Location = New System.Drawing.Point(6, 33)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(2, 17)
        Me.Label19.TabIndex = 22
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Cornsilk
        Me.Label20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label20.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Fuchsia
        Me.Label20.Location = New System.Drawing.Point(6, 9)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(2, 17)
        Me.Label20.TabIndex = 21
        '
        'Button17
        '
        Me.Button17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button17.ForeColor = System.Drawing.Color.Maroon
        Me.Button17.Location = New System.Drawing.Point(335, 12)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(75, 31)
        Me.Button17.TabIndex = 5
        Me.Button17.Text = "Save "
        Me.Button17.UseVisualStyleBackColor = True
        '
        'GroupBox26
        '
        Me.GroupBox26.BackColor = System.Drawing.Color.LavenderBlush
        Me.GroupBox26.Controls.Add(Me.Panel13)
        Me.GroupBox26.Location = New System.Drawing.Point(314, 340)
        Me.GroupBox26.Name = "GroupBox26"
        Me.GroupBox26.Size = New System.Drawing.Size(1033, 284)
        Me.GroupBox26.TabIndex = 10
        Me.GroupBox26.TabStop = False
        '
        'Panel13
        '
        Me.Panel13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel13.Location = New System.Drawing.Point(3, 18)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(1027, 263)
        Me.Panel13.TabIndex = 0
        '
        'GroupBox27
        '
        Me.GroupBox27.BackColor = System.Drawing.Color.LavenderBlush
        Me.GroupBox27.Controls.Add(Me.Panel14)
        Me.GroupBox27.Location = New System.Drawing.Point(314, -1)
        Me.GroupBox27.Name = "GroupBox27"
        Me.GroupBox27.Size = New System.Drawing.Size(1035, 284)
        Me.GroupBox27.TabIndex = 9
        Me.GroupBox27.TabStop = False
        '
        'Panel14
        '
        Me.Panel14.Controls.Add(Me.DataGridView5)
        Me.Panel14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel14.Location = New System.Drawing.Point(3, 18)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(1029, 263)
        Me.Panel14.TabIndex = 0
        '
        'DataGridView5
        '
        Me.DataGridView5.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DataGridView5.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DataGridView5.BackgroundColor = System.Drawing.Color.LavenderBlush
        Me.DataGridView5.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView5.ContextMenuStrip = Me.ContextMenuStrip1
        Me.DataGridView5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView5.GridColor = System.Drawing.Color.LavenderBlush
        Me.DataGridView5.Location = New System.Drawing.Point(0, 0)
        Me.DataGridView5.Name = "DataGridView5"
        Me.DataGridView5.Size = New System.Drawing.Size(1029, 263)
        Me.DataGridView5.TabIndex = 0
        '
        'GroupBox28
        '
        Me.GroupBox28.BackColor = System.Drawing.Color.Thistle
        Me.GroupBox28.Controls.Add(Me.Panel15)
        Me.GroupBox28.Location = New System.Drawing.Point(6, 1)
        Me.GroupBox28.Name = "GroupBox28"
        Me.GroupBox28.Size = New System.Drawing.Size(301, 624)
        Me.GroupBox28.TabIndex = 8
        Me.GroupBox28.TabStop = False
        Me.GroupBox28.Text = "Related tables"
        '
        'Panel15
        '
        Me.Panel15.Controls.Add(Me.Button40)
        Me.Panel15.Controls.Add(Me.Label47)
        Me.Panel15.Controls.Add(Me.GroupBox29)
        Me.Panel15.Controls.Add(Me.GroupBox30)
        Me.Panel15.Controls.Add(Me.ListBox9)
        Me.Panel15.Controls.Add(Me.ListBox10)
        Me.Panel15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel15.Location = New System.Drawing.Point(3, 18)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(295, 603)
        Me.Panel15.TabIndex = 0
        '
        'Button40
        '
        Me.Button40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button40.ForeColor = System.Drawing.Color.Maroon
        Me.Button40.Location = New System.Drawing.Point(77, 358)
        Me.Button40.Name = "Button40"
        Me.Button40.Size = New System.Drawing.Size(162, 31)
        Me.Button40.TabIndex = 26
        Me.Button40.Text = "Fill Batch Control Wizard"
        Me.Button40.UseVisualStyleBackColor = True
        '
        'Label47
        '
        Me.Label47.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label47.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.ForeColor = System.Drawing.Color.Navy
        Me.Label47.Location = New System.Drawing.Point(0, 94)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(295, 19)
        Me.Label47.TabIndex = 10
        Me.Label47.Text = "Columns in the selected table"
        '
        'GroupBox29
        '
        Me.GroupBox29.Controls.Add(Me.Button18)
        Me.GroupBox29.Controls.Add(Me.Button19)
        Me.GroupBox29.Controls.Add(Me.Button20)
        Me.GroupBox29.Location = New System.Drawing.Point(0, 305)
        Me.GroupBox29.Name = "GroupBox29"
        Me.GroupBox29.Size = New System.Drawing.Size(295, 47)
        Me.GroupBox29.TabIndex = 8
        Me.GroupBox29.TabStop = False
        '
        'Button18
        '
        Me.Button18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button18.ForeColor = System.Drawing.Color.Maroon
        Me.Button18.Location = New System.Drawing.Point(194, 9)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(61, 31)
        Me.Button18.TabIndex = 24
        Me.Button18.Text = "Exit"
        Me.Button18.UseVisualStyleBackColor = True
        '
        'Button19
        '
        Me.Button19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button19.ForeColor = System.Drawing.Color.Maroon
        Me.Button19.Location = New System.Drawing.Point(133, 8)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(61, 31)
        Me.Button19.TabIndex = 3
        Me.Button19.Text = "Edit"
        Me.Button19.UseVisualStyleBackColor = True
        '
        'Button20
        '
        Me.Button20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button20.ForeColor = System.Drawing.Color.Maroon
        Me.Button20.Location = New System.Drawing.Point(73, 8)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(61, 31)
        Me.Button20.TabIndex = 4
        Me.Button20.Text = "View"
        Me.Button20.UseVisualStyleBackColor = True
        '
        'GroupBox30
        '
        Me.GroupBox30.Controls.Add(Me.Label21)
        Me.GroupBox30.Controls.Add(Me.Label22)
        Me.GroupBox30.Controls.Add(Me.TextBox5)
        Me.GroupBox30.Location = New System.Drawing.Point(0, 245)
        Me.GroupBox30.Name = "GroupBox30"
        Me.GroupBox30.Size = New System.Drawing.Size(295, 62)
        Me.GroupBox30.TabIndex = 7
        Me.GroupBox30.TabStop = False
        '
        'Label21
        '
        Me.Label21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label21.Location = New System.Drawing.Point(15, 39)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(274, 19)
        Me.Label21.TabIndex = 2
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Black
        Me.Label22.Location = New System.Drawing.Point(6, 18)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(76, 19)
        Me.Label22.TabIndex = 2
        Me.Label22.Text = "Search Text"
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(88, 15)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(201, 22)
        Me.TextBox5.TabIndex = 2
        '
        'ListBox9
        '
        Me.ListBox9.BackColor = System.Drawing.Color.Thistle
        Me.ListBox9.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox9.ForeColor = System.Drawing.Color.Black
        Me.ListBox9.FormattingEnabled = True
        Me.ListBox9.Location = New System.Drawing.Point(0, 112)
        Me.ListBox9.MultiColumn = True
        Me.ListBox9.Name = "ListBox9"
        Me.ListBox9.Size = New System.Drawing.Size(295, 134)
        Me.ListBox9.TabIndex = 6
        '
        'ListBox10
        '
        Me.ListBox10.BackColor = System.Drawing.Color.Thistle
        Me.ListBox10.Dock = System.Windows.Forms.DockStyle.Top
        Me.ListBox10.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox10.ForeColor = System.Drawing.Color.Black
        Me.ListBox10.FormattingEnabled = True
        Me.ListBox10.ItemHeight = 15
        Me.ListBox10.Location = New System.Drawing.Point(0, 0)
        Me.ListBox10.MultiColumn = True
        Me.ListBox10.Name = "ListBox10"
        Me.ListBox10.Size = New System.Drawing.Size(295, 94)
        Me.ListBox10.TabIndex = 5
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.GroupBox31)
        Me.TabPage6.Controls.Add(Me.GroupBox32)
        Me.TabPage6.Controls.Add(Me.GroupBox33)
        Me.TabPage6.Controls.Add(Me.GroupBox34)
        Me.TabPage6.Location = New System.Drawing.Point(4, 24)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(1354, 628)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "Calendar"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'GroupBox31
        '
        Me.GroupBox31.BackColor = System.Drawing.Color.LavenderBlush
        Me.GroupBox31.Controls.Add(Me.Label23)
        Me.GroupBox31.Controls.Add(Me.Label24)
        Me.GroupBox31.Controls.Add(Me.Button21)
        Me.GroupBox31.Location = New System.Drawing.Point(314, 282)
        Me.GroupBox31.Name = "GroupBox31"
        Me.GroupBox31.Size = New System.Drawing.Size(1035, 59)
        Me.GroupBox31.TabIndex = 11
        Me.GroupBox31.TabStop = False
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Cornsilk
        Me.Label23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label23.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Fuchsia
        Me.Label23.Location = New System.Drawing.Point(6, 33)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(2, 17)
        Me.Label23.TabIndex = 22
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.Cornsilk
        Me.Label24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label24.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Fuchsia
        Me.Label24.Location = New System.Drawing.Point(6, 9)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(2, 17)
        Me.Label24.TabIndex = 21
        '
        'Button21
        '
        Me.Button21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button21.ForeColor = System.Drawing.Color.Maroon
        Me.Button21.Location = New System.Drawing.Point(335, 12)
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(75, 31)
        Me.Button21.TabIndex = 5
        Me.Button21.Text = "Save "
        Me.Button21.UseVisualStyleBackColor = True
        '
        'GroupBox32
        '
        Me.GroupBox32.BackColor = System.Drawing.Color.LavenderBlush
        Me.GroupBox32.Controls.Add(Me.Panel16)
        Me.GroupBox32.Location = New System.Drawing.Point(314, 340)
        Me.GroupBox32.Name = "GroupBox32"
        Me.GroupBox32.Size = New System.Drawing.Size(1033, 284)
        Me.GroupBox32.TabIndex = 10
        Me.GroupBox32.TabStop = False
        '
        'Panel16
        '
        Me.Panel16.Controls.Add(Me.GroupBox43)
        Me.Panel16.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel16.Location = New System.Drawing.Point(3, 18)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(1027, 263)
        Me.Panel16.TabIndex = 0
        '
        'GroupBox43
        '
        Me.GroupBox43.Controls.Add(Me.Label39)
        Me.GroupBox43.Controls.Add(Me.cblot)
        Me.GroupBox43.Controls.Add(Me.DateTimePicker1)
        Me.GroupBox43.Controls.Add(Me.Label53)
        Me.GroupBox43.Controls.Add(Me.GroupBox48)
        Me.GroupBox43.Controls.Add(Me.TextBox8)
        Me.GroupBox43.Controls.Add(Me.Button32)
        Me.GroupBox43.Controls.Add(Me.Label33)
        Me.GroupBox43.Controls.Add(Me.actname)
        Me.GroupBox43.Controls.Add(Me.Label32)
        Me.GroupBox43.Controls.Add(Me.Label31)
        Me.GroupBox43.Controls.Add(Me.Button31)
        Me.GroupBox43.Location = New System.Drawing.Point(2, -2)
        Me.GroupBox43.Name = "GroupBox43"
        Me.GroupBox43.Size = New System.Drawing.Size(1022, 266)
        Me.GroupBox43.TabIndex = 1
        Me.GroupBox43.TabStop = False
        Me.GroupBox43.Visible = False
        '
        'Label39
        '
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.Color.Black
        Me.Label39.Location = New System.Drawing.Point(6, 22)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(130, 19)
        Me.Label39.TabIndex = 36
        Me.Label39.Text = "Batch Lot"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cblot
        '
        Me.cblot.FormattingEnabled = True
        Me.cblot.Location = New System.Drawing.Point(142, 17)
        Me.cblot.Name = "cblot"
        Me.cblot.Size = New System.Drawing.Size(199, 23)
        Me.cblot.TabIndex = 37
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.Location = New System.Drawing.Point(142, 44)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(199, 22)
        Me.DateTimePicker1.TabIndex = 35
        '
        'Label53
        '
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.ForeColor = System.Drawing.Color.Black
        Me.Label53.Location = New System.Drawing.Point(6, 134)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(130, 19)
        Me.Label53.TabIndex = 34
        Me.Label53.Text = "Shift Further Days"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox48
        '
        Me.GroupBox48.Controls.Add(Me.RadioButton2)
        Me.GroupBox48.Controls.Add(Me.RadioButton1)
        Me.GroupBox48.Location = New System.Drawing.Point(142, 119)
        Me.GroupBox48.Name = "GroupBox48"
        Me.GroupBox48.Size = New System.Drawing.Size(199, 40)
        Me.GroupBox48.TabIndex = 33
        Me.GroupBox48.TabStop = False
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(91, 14)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(40, 19)
        Me.RadioButton2.TabIndex = 1
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "No"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Location = New System.Drawing.Point(28, 13)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(45, 19)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "Yes"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(142, 69)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(199, 22)
        Me.TextBox8.TabIndex = 32
        '
        'Button32
        '
        Me.Button32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button32.ForeColor = System.Drawing.Color.Maroon
        Me.Button32.Location = New System.Drawing.Point(205, 165)
        Me.Button32.Name = "Button32"
        Me.Button32.Size = New System.Drawing.Size(68, 31)
        Me.Button32.TabIndex = 31
        Me.Button32.Text = "Proceed"
        Me.Button32.UseVisualStyleBackColor = True
        '
        'Label33
        '
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.Black
        Me.Label33.Location = New System.Drawing.Point(6, 97)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(130, 19)
        Me.Label33.TabIndex = 29
        Me.Label33.Text = "Activity Detail"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'actname
        '
        Me.actname.FormattingEnabled = True
        Me.actname.Location = New System.Drawing.Point(142, 94)
        Me.actname.Name = "actname"
        Me.actname.Size = New System.Drawing.Size(199, 23)
        Me.actname.TabIndex = 30
        '
        'Label32
        '
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.Black
        Me.Label32.Location = New System.Drawing.Point(6, 73)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(130, 19)
        Me.Label32.TabIndex = 27
        Me.Label32.Text = "Number of Days"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label31
        '
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Black
        Me.Label31.Location = New System.Drawing.Point(6, 47)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(130, 19)
        Me.Label31.TabIndex = 3
        Me.Label31.Text = "Start Date"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button31
        '
        Me.Button31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button31.ForeColor = System.Drawing.Color.Maroon
        Me.Button31.Location = New System.Drawing.Point(279, 165)
        Me.Button31.Name = "Button31"
        Me.Button31.Size = New System.Drawing.Size(62, 31)
        Me.Button31.TabIndex = 25
        Me.Button31.Text = "Close"
        Me.Button31.UseVisualStyleBackColor = True
        '
        'GroupBox33
        '
        Me.GroupBox33.BackColor = System.Drawing.Color.LavenderBlush
        Me.GroupBox33.Controls.Add(Me.Panel17)
        Me.GroupBox33.Location = New System.Drawing.Point(314, -1)
        Me.GroupBox33.Name = "GroupBox33"
        Me.GroupBox33.Size = New System.Drawing.Size(1035, 284)
        Me.GroupBox33.TabIndex = 9
        Me.GroupBox33.TabStop = False
        '
        'Panel17
        '
        Me.Panel17.Controls.Add(Me.DataGridView6)
        Me.Panel17.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel17.Location = New System.Drawing.Point(3, 18)
        Me.Panel17.Name = "Panel17"
        Me.Panel17.Size = New System.Drawing.Size(1029, 263)
        Me.Panel17.TabIndex = 0
        '
        'DataGridView6
        '
        Me.DataGridView6.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DataGridView6.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DataGridView6.BackgroundColor = System.Drawing.Color.LavenderBlush
        Me.DataGridView6.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView6.ContextMenuStrip = Me.ContextMenuStrip1
        Me.DataGridView6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView6.GridColor = System.Drawing.Color.LavenderBlush
        Me.DataGridView6.Location = New System.Drawing.Point(0, 0)
        Me.DataGridView6.Name = "DataGridView6"
        Me.DataGridView6.Size = New System.Drawing.Size(1029, 263)
        Me.DataGridView6.TabIndex = 0
        '
        'GroupBox34
        '
        Me.GroupBox34.BackColor = System.Drawing.Color.Thistle
        Me.GroupBox34.Controls.Add(Me.Panel18)
        Me.GroupBox34.Location = New System.Drawing.Point(6, 1)
        Me.GroupBox34.Name = "GroupBox34"
        Me.GroupBox34.Size = New System.Drawing.Size(301, 624)
        Me.GroupBox34.TabIndex = 8
        Me.GroupBox34.TabStop = False
        Me.GroupBox34.Text = "Related tables"
        '
        'Panel18
        '
        Me.Panel18.Controls.Add(Me.Button29)
        Me.Panel18.Controls.Add(Me.Label48)
        Me.Panel18.Controls.Add(Me.GroupBox35)
        Me.Panel18.Controls.Add(Me.GroupBox36)
        Me.Panel18.Controls.Add(Me.ListBox11)
        Me.Panel18.Controls.Add(Me.ListBox12)
        Me.Panel18.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel18.Location = New System.Drawing.Point(3, 18)
        Me.Panel18.Name = "Panel18"
        Me.Panel18.Size = New System.Drawing.Size(295, 603)
        Me.Panel18.TabIndex = 0
        '
        'Button29
        '
        Me.Button29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button29.ForeColor = System.Drawing.Color.Maroon
        Me.Button29.Location = New System.Drawing.Point(88, 358)
        Me.Button29.Name = "Button29"
        Me.Button29.Size = New System.Drawing.Size(117, 31)
        Me.Button29.TabIndex = 25
        Me.Button29.Text = "Add Activity"
        Me.Button29.UseVisualStyleBackColor = True
        '
        'Label48
        '
        Me.Label48.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label48.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.ForeColor = System.Drawing.Color.Navy
        Me.Label48.Location = New System.Drawing.Point(0, 94)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(295, 19)
        Me.Label48.TabIndex = 10
        Me.Label48.Text = "Columns in the selected table"
        '
        'GroupBox35
        '
        Me.GroupBox35.Controls.Add(Me.Button22)
        Me.GroupBox35.Controls.Add(Me.Button23)
        Me.GroupBox35.Controls.Add(Me.Button24)
        Me.GroupBox35.Location = New System.Drawing.Point(0, 305)
        Me.GroupBox35.Name = "GroupBox35"
        Me.GroupBox35.Size = New System.Drawing.Size(295, 47)
        Me.GroupBox35.TabIndex = 8
        Me.GroupBox35.TabStop = False
        '
        'Button22
        '
        Me.Button22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button22.ForeColor = System.Drawing.Color.Maroon
        Me.Button22.Location = New System.Drawing.Point(194, 9)
        Me.Button22.Name = "Button22"
        Me.Button22.Size = New System.Drawing.Size(61, 31)
        Me.Button22.TabIndex = 24
        Me.Button22.Text = "Exit"
        Me.Button22.UseVisualStyleBackColor = True
        '
        'Button23
        '
        Me.Button23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button23.ForeColor = System.Drawing.Color.Maroon
        Me.Button23.Location = New System.Drawing.Point(133, 8)
        Me.Button23.Name = "Button23"
        Me.Button23.Size = New System.Drawing.Size(61, 31)
        Me.Button23.TabIndex = 3
        Me.Button23.Text = "Edit"
        Me.Button23.UseVisualStyleBackColor = True
        '
        'Button24
        '
        Me.Button24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button24.ForeColor = System.Drawing.Color.Maroon
        Me.Button24.Location = New System.Drawing.Point(73, 8)
        Me.Button24.Name = "Button24"
        Me.Button24.Size = New System.Drawing.Size(61, 31)
        Me.Button24.TabIndex = 4
        Me.Button24.Text = "View"
        Me.Button24.UseVisualStyleBackColor = True
        '
        'GroupBox36
        '
        Me.GroupBox36.Controls.Add(Me.Label25)
        Me.GroupBox36.Controls.Add(Me.Label26)
        Me.GroupBox36.Controls.Add(Me.TextBox6)
        Me.GroupBox36.Location = New System.Drawing.Point(0, 245)
        Me.GroupBox36.Name = "GroupBox36"
        Me.GroupBox36.Size = New System.Drawing.Size(295, 62)
        Me.GroupBox36.TabIndex = 7
        Me.GroupBox36.TabStop = False
        '
        'Label25
        '
        Me.Label25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label25.Location = New System.Drawing.Point(15, 39)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(274, 19)
        Me.Label25.TabIndex = 2
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Black
        Me.Label26.Location = New System.Drawing.Point(6, 18)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(76, 19)
        Me.Label26.TabIndex = 2
        Me.Label26.Text = "Search Text"
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(88, 15)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(201, 22)
        Me.TextBox6.TabIndex = 2
        '
        'ListBox11
        '
        Me.ListBox11.BackColor = System.Drawing.Color.Thistle
        Me.ListBox11.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox11.ForeColor = System.Drawing.Color.Black
        Me.ListBox11.FormattingEnabled = True
        Me.ListBox11.Location = New System.Drawing.Point(0, 112)
        Me.ListBox11.MultiColumn = True
        Me.ListBox11.Name = "ListBox11"
        Me.ListBox11.Size = New System.Drawing.Size(295, 134)
        Me.ListBox11.TabIndex = 6
        '
        'ListBox12
        '
        Me.ListBox12.BackColor = System.Drawing.Color.Thistle
        Me.ListBox12.Dock = System.Windows.Forms.DockStyle.Top
        Me.ListBox12.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox12.ForeColor = System.Drawing.Color.Black
        Me.ListBox12.FormattingEnabled = True
        Me.ListBox12.ItemHeight = 15
        Me.ListBox12.Location = New System.Drawing.Point(0, 0)
        Me.ListBox12.MultiColumn = True
        Me.ListBox12.Name = "ListBox12"
        Me.ListBox12.Size = New System.Drawing.Size(295, 94)
        Me.ListBox12.TabIndex = 5
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.GroupBox37)
        Me.TabPage7.Controls.Add(Me.GroupBox38)
        Me.TabPage7.Controls.Add(Me.GroupBox39)
        Me.TabPage7.Controls.Add(Me.GroupBox40)
        Me.TabPage7.Location = New System.Drawing.Point(4, 24)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(1354, 628)
        Me.TabPage7.TabIndex = 6
        Me.TabPage7.Text = "Time Table"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'GroupBox37
        '
        Me.GroupBox37.BackColor = System.Drawing.Color.LavenderBlush
        Me.GroupBox37.Controls.Add(Me.Label27)
        Me.GroupBox37.Controls.Add(Me.Label28)
        Me.GroupBox37.Controls.Add(Me.Button25)
        Me.GroupBox37.Location = New System.Drawing.Point(314, 282)
        Me.GroupBox37.Name = "GroupBox37"
        Me.GroupBox37.Size = New System.Drawing.Size(1035, 59)
        Me.GroupBox37.TabIndex = 11
        Me.GroupBox37.TabStop = False
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.Cornsilk
        Me.Label27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label27.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Fuchsia
        Me.Label27.Location = New System.Drawing.Point(6, 33)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(2, 17)
        Me.Label27.TabIndex = 22
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.Color.Cornsilk
        Me.Label28.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label28.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Fuchsia
        Me.Label28.Location = New System.Drawing.Point(6, 9)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(2, 17)
        Me.Label28.TabIndex = 21
        '
        'Button25
        '
        Me.Button25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button25.ForeColor = System.Drawing.Color.Maroon
        Me.Button25.Location = New System.Drawing.Point(335, 12)
        Me.Button25.Name = "Button25"
        Me.Button25.Size = New System.Drawing.Size(75, 31)
        Me.Button25.TabIndex = 5
        Me.Button25.Text = "Save "
        Me.Button25.UseVisualStyleBackColor = True
        '
        'GroupBox38
        '
        Me.GroupBox38.BackColor = System.Drawing.Color.LavenderBlush
        Me.GroupBox38.Controls.Add(Me.Panel19)
        Me.GroupBox38.Location = New System.Drawing.Point(314, 340)
        Me.GroupBox38.Name = "GroupBox38"
        Me.GroupBox38.Size = New System.Drawing.Size(1033, 284)
        Me.GroupBox38.TabIndex = 10
        Me.GroupBox38.TabStop = False
        '
        'Panel19
        '
        Me.Panel19.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel19.Location = New System.Drawing.Point(3, 18)
        Me.Panel19.Name = "Panel19"
        Me.Panel19.Size = New System.Drawing.Size(1027, 263)
        Me.Panel19.TabIndex = 0
        '
        'GroupBox39
        '
        Me.GroupBox39.BackColor = System.Drawing.Color.LavenderBlush
        Me.GroupBox39.Controls.Add(Me.Panel20)
        Me.GroupBox39.Location = New System.Drawing.Point(314, -1)
        Me.GroupBox39.Name = "GroupBox39"
        Me.GroupBox39.Size = New System.Drawing.Size(1035, 284)
        Me.GroupBox39.TabIndex = 9
        Me.GroupBox39.TabStop = False
        '
        'Panel20
        '
        Me.Panel20.Controls.Add(Me.DataGridView7)
        Me.Panel20.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel20.Location = New System.Drawing.Point(3, 18)
        Me.Panel20.Name = "Panel20"
        Me.Panel20.Size = New System.Drawing.Size(1029, 263)
        Me.Panel20.TabIndex = 0
        '
        'DataGridView7
        '
        Me.DataGridView7.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DataGridView7.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DataGridView7.BackgroundColor = System.Drawing.Color.LavenderBlush
        Me.DataGridView7.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView7.ContextMenuStrip = Me.ContextMenuStrip1
        Me.DataGridView7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView7.GridColor = System.Drawing.Color.LavenderBlush
        Me.DataGridView7.Location = New System.Drawing.Point(0, 0)
        Me.DataGridView7.Name = "DataGridView7"
        Me.DataGridView7.Size = New System.Drawing.Size(1029, 263)
        Me.DataGridView7.TabIndex = 0
        '
        'GroupBox40
        '
        Me.GroupBox40.BackColor = System.Drawing.Color.Thistle
        Me.GroupBox40.Controls.Add(Me.Panel21)
        Me.GroupBox40.Location = New System.Drawing.Point(6, 1)
        Me.GroupBox40.Name = "GroupBox40"
        Me.GroupBox40.Size = New System.Drawing.Size(301, 624)
        Me.GroupBox40.TabIndex = 8
        Me.GroupBox40.TabStop = False
        Me.GroupBox40.Text = "Related Tables"
        '
        'Panel21
        '
        Me.Panel21.Controls.Add(Me.Button52)
        Me.Panel21.Controls.Add(Me.Label49)
        Me.Panel21.Controls.Add(Me.GroupBox41)
        Me.Panel21.Controls.Add(Me.GroupBox42)
        Me.Panel21.Controls.Add(Me.ListBox13)
        Me.Panel21.Controls.Add(Me.ListBox14)
        Me.Panel21.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel21.Location = New System.Drawing.Point(3, 18)
        Me.Panel21.Name = "Panel21"
        Me.Panel21.Size = New System.Drawing.Size(295, 603)
        Me.Panel21.TabIndex = 0
        '
        'Button52
        '
        Me.Button52.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button52.ForeColor = System.Drawing.Color.Maroon
        Me.Button52.Location = New System.Drawing.Point(88, 358)
        Me.Button52.Name = "Button52"
        Me.Button52.Size = New System.Drawing.Size(124, 31)
        Me.Button52.TabIndex = 25
        Me.Button52.Text = "Create Time table"
        Me.Button52.UseVisualStyleBackColor = True
        '
        'Label49
        '
        Me.Label49.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label49.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.ForeColor = System.Drawing.Color.Navy
        Me.Label49.Location = New System.Drawing.Point(0, 94)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(295, 19)
        Me.Label49.TabIndex = 10
        Me.Label49.Text = "Columns in the selected table"
        '
        'GroupBox41
        '
        Me.GroupBox41.Controls.Add(Me.Button26)
        Me.GroupBox41.Controls.Add(Me.Button27)
        Me.GroupBox41.Controls.Add(Me.Button28)
        Me.GroupBox41.Location = New System.Drawing.Point(0, 305)
        Me.GroupBox41.Name = "GroupBox41"
        Me.GroupBox41.Size = New System.Drawing.Size(295, 47)
        Me.GroupBox41.TabIndex = 8
        Me.GroupBox41.TabStop = False
        '
        'Button26
        '
        Me.Button26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button26.ForeColor = System.Drawing.Color.Maroon
        Me.Button26.Location = New System.Drawing.Point(194, 9)
        Me.Button26.Name = "Button26"
        Me.Button26.Size = New System.Drawing.Size(61, 31)
        Me.Button26.TabIndex = 24
        Me.Button26.Text = "Exit"
        Me.Button26.UseVisualStyleBackColor = True
        '
        'Button27
        '
        Me.Button27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button27.ForeColor = System.Drawing.Color.Maroon
        Me.Button27.Location = New System.Drawing.Point(133, 8)
        Me.Button27.Name = "Button27"
        Me.Button27.Size = New System.Drawing.Size(61, 31)
        Me.Button27.TabIndex = 3
        Me.Button27.Text = "Edit"
        Me.Button27.UseVisualStyleBackColor = True
        '
        'Button28
        '
        Me.Button28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button28.ForeColor = System.Drawing.Color.Maroon
        Me.Button28.Location = New System.Drawing.Point(73, 8)
        Me.Button28.Name = "Button28"
        Me.Button28.Size = New System.Drawing.Size(61, 31)
        Me.Button28.TabIndex = 4
        Me.Button28.Text = "View"
        Me.Button28.UseVisualStyleBackColor = True
        '
        'GroupBox42
        '
        Me.GroupBox42.Controls.Add(Me.Label29)
        Me.GroupBox42.Controls.Add(Me.Label30)
        Me.GroupBox42.Controls.Add(Me.TextBox7)
        Me.GroupBox42.Location = New System.Drawing.Point(0, 245)
        Me.GroupBox42.Name = "GroupBox42"
        Me.GroupBox42.Size = New System.Drawing.Size(295, 62)
        Me.GroupBox42.TabIndex = 7
        Me.GroupBox42.TabStop = False
        '
        'Label29
        '
        Me.Label29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label29.Location = New System.Drawing.Point(15, 39)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(274, 19)
        Me.Label29.TabIndex = 2
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.Black
        Me.Label30.Location = New System.Drawing.Point(6, 18)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(76, 19)
        Me.Label30.TabIndex = 2
        Me.Label30.Text = "Search Text"
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(88, 15)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(201, 22)
        Me.TextBox7.TabIndex = 2
        '
        'ListBox13
        '
        Me.ListBox13.BackColor = System.Drawing.Color.Thistle
        Me.ListBox13.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox13.ForeColor = System.Drawing.Color.Black
        Me.ListBox13.FormattingEnabled = True
        Me.ListBox13.Location = New System.Drawing.Point(0, 112)
        Me.ListBox13.MultiColumn = True
        Me.ListBox13.Name = "ListBox13"
        Me.ListBox13.Size = New System.Drawing.Size(295, 134)
        Me.ListBox13.TabIndex = 6
        '
        'ListBox14
        '
        Me.ListBox14.BackColor = System.Drawing.Color.Thistle
        Me.ListBox14.Dock = System.Windows.Forms.DockStyle.Top
        Me.ListBox14.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox14.ForeColor = System.Drawing.Color.Black
        Me.ListBox14.FormattingEnabled = True
        Me.ListBox14.ItemHeight = 15
        Me.ListBox14.Location = New System.Drawing.Point(0, 0)
        Me.ListBox14.MultiColumn = True
        Me.ListBox14.Name = "ListBox14"
        Me.ListBox14.Size = New System.Drawing.Size(295, 94)
        Me.ListBox14.TabIndex = 5
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.GroupBox57)
        Me.TabPage8.Controls.Add(Me.GroupBox58)
        Me.TabPage8.Controls.Add(Me.GroupBox59)
        Me.TabPage8.Controls.Add(Me.GroupBox60)
        Me.TabPage8.Location = New System.Drawing.Point(4, 24)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Size = New System.Drawing.Size(1354, 628)
        Me.TabPage8.TabIndex = 8
        Me.TabPage8.Text = "Last"
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'GroupBox57
        '
        Me.GroupBox57.BackColor = System.Drawing.Color.LavenderBlush
        Me.GroupBox57.Controls.Add(Me.Label61)
        Me.GroupBox57.Controls.Add(Me.Label62)
        Me.GroupBox57.Controls.Add(Me.Button48)
        Me.GroupBox57.Location = New System.Drawing.Point(314, 282)
        Me.GroupBox57.Name = "GroupBox57"
        Me.GroupBox57.Size = New System.Drawing.Size(1035, 59)
        Me.GroupBox57.TabIndex = 15
        Me.GroupBox57.TabStop = False
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.BackColor = System.Drawing.Color.Cornsilk
        Me.Label61.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label61.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.ForeColor = System.Drawing.Color.Fuchsia
        Me.Label61.Location = New System.Drawing.Point(6, 33)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(2, 17)
        Me.Label61.TabIndex = 22
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.BackColor = System.Drawing.Color.Cornsilk
        Me.Label62.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label62.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.ForeColor = System.Drawing.Color.Fuchsia
        Me.Label62.Location = New System.Drawing.Point(6, 9)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(2, 17)
        Me.Label62.TabIndex = 21
        '
        'Button48
        '
        Me.Button48.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button48.ForeColor = System.Drawing.Color.Maroon
        Me.Button48.Location = New System.Drawing.Point(335, 12)
        Me.Button48.Name = "Button48"
        Me.Button48.Size = New System.Drawing.Size(75, 31)
        Me.Button48.TabIndex = 5
        Me.Button48.Text = "Save "
        Me.Button48.UseVisualStyleBackColor = True
        '
        'GroupBox58
        '
        Me.GroupBox58.BackColor = System.Drawing.Color.LavenderBlush
        Me.GroupBox58.Controls.Add(Me.Panel29)
        Me.GroupBox58.Location = New System.Drawing.Point(314, 340)
        Me.GroupBox58.Name = "GroupBox58"
        Me.GroupBox58.Size = New System.Drawing.Size(1033, 284)
        Me.GroupBox58.TabIndex = 14
        Me.GroupBox58.TabStop = False
        '
        'Panel29
        '
        Me.Panel29.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel29.Location = New System.Drawing.Point(3, 18)
        Me.Panel29.Name = "Panel29"
        Me.Panel29.Size = New System.Drawing.Size(1027, 263)
        Me.Panel29.TabIndex = 0
        '
        'GroupBox59
        '
        Me.GroupBox59.BackColor = System.Drawing.Color.LavenderBlush
        Me.GroupBox59.Controls.Add(Me.Panel30)
        Me.GroupBox59.Location = New System.Drawing.Point(314, -1)
        Me.GroupBox59.Name = "GroupBox59"
        Me.GroupBox59.Size = New System.Drawing.Size(1035, 284)
        Me.GroupBox59.TabIndex = 13
        Me.GroupBox59.TabStop = False
        '
        'Panel30
        '
        Me.Panel30.Controls.Add(Me.DataGridView11)
        Me.Panel30.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel30.Location = New System.Drawing.Point(3, 18)
        Me.Panel30.Name = "Panel30"
        Me.Panel30.Size = New System.Drawing.Size(1029, 263)
        Me.Panel30.TabIndex = 0
        '
        'DataGridView11
        '
        Me.DataGridView11.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DataGridView11.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DataGridView11.BackgroundColor = System.Drawing.Color.LavenderBlush
        Me.DataGridView11.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView11.ContextMenuStrip = Me.ContextMenuStrip1
        Me.DataGridView11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView11.GridColor = System.Drawing.Color.LavenderBlush
        Me.DataGridView11.Location = New System.Drawing.Point(0, 0)
        Me.DataGridView11.Name = "DataGridView11"
        Me.DataGridView11.Size = New System.Drawing.Size(1029, 263)
        Me.DataGridView11.TabIndex = 0
        '
        'GroupBox60
        '
        Me.GroupBox60.BackColor = System.Drawing.Color.Thistle
        Me.GroupBox60.Controls.Add(Me.Panel31)
        Me.GroupBox60.Location = New System.Drawing.Point(6, 1)
        Me.GroupBox60.Name = "GroupBox60"
        Me.GroupBox60.Size = New System.Drawing.Size(301, 624)
        Me.GroupBox60.TabIndex = 12
        Me.GroupBox60.TabStop = False
        '
        'Panel31
        '
        Me.Panel31.Controls.Add(Me.Label63)
        Me.Panel31.Controls.Add(Me.GroupBox61)
        Me.Panel31.Controls.Add(Me.GroupBox62)
        Me.Panel31.Controls.Add(Me.ListBox19)
        Me.Panel31.Controls.Add(Me.ListBox20)
        Me.Panel31.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel31.Location = New System.Drawing.Point(3, 18)
        Me.Panel31.Name = "Panel31"
        Me.Panel31.Size = New System.Drawing.Size(295, 603)
        Me.Panel31.TabIndex = 0
        '
        'Label63
        '
        Me.Label63.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label63.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.ForeColor = System.Drawing.Color.Navy
        Me.Label63.Location = New System.Drawing.Point(0, 94)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(295, 19)
        Me.Label63.TabIndex = 10
        Me.Label63.Text = "Columns in the selected table"
        '
        'GroupBox61
        '
        Me.GroupBox61.Controls.Add(Me.Button49)
        Me.GroupBox61.Controls.Add(Me.Button50)
        Me.GroupBox61.Controls.Add(Me.Button51)
        Me.GroupBox61.Location = New System.Drawing.Point(0, 305)
        Me.GroupBox61.Name = "GroupBox61"
        Me.GroupBox61.Size = New System.Drawing.Size(295, 47)
        Me.GroupBox61.TabIndex = 8
        Me.GroupBox61.TabStop = False
        '
        'Button49
        '
        Me.Button49.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button49.ForeColor = System.Drawing.Color.Maroon
        Me.Button49.Location = New System.Drawing.Point(194, 9)
        Me.Button49.Name = "Button49"
        Me.Button49.Size = New System.Drawing.Size(61, 31)
        Me.Button49.TabIndex = 24
        Me.Button49.Text = "Exit"
        Me.Button49.UseVisualStyleBackColor = True
        '
        'Button50
        '
        Me.Button50.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button50.ForeColor = System.Drawing.Color.Maroon
        Me.Button50.Location = New System.Drawing.Point(133, 8)
        Me.Button50.Name = "Button50"
        Me.Button50.Size = New System.Drawing.Size(61, 31)
        Me.Button50.TabIndex = 3
        Me.Button50.Text = "Edit"
        Me.Button50.UseVisualStyleBackColor = True
        '
        'Button51
        '
        Me.Button51.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button51.ForeColor = System.Drawing.Color.Maroon
        Me.Button51.Location = New System.Drawing.Point(73, 8)
        Me.Button51.Name = "Button51"
        Me.Button51.Size = New System.Drawing.Size(61, 31)
        Me.Button51.TabIndex = 4
        Me.Button51.Text = "View"
        Me.Button51.UseVisualStyleBackColor = True
        '
        'GroupBox62
        '
        Me.GroupBox62.Controls.Add(Me.Label64)
        Me.GroupBox62.Controls.Add(Me.Label65)
        Me.GroupBox62.Controls.Add(Me.TextBox11)
        Me.GroupBox62.Location = New System.Drawing.Point(0, 245)
        Me.GroupBox62.Name = "GroupBox62"
        Me.GroupBox62.Size = New System.Drawing.Size(295, 62)
        Me.GroupBox62.TabIndex = 7
        Me.GroupBox62.TabStop = False
        '
        'Label64
        '
        Me.Label64.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label64.Location = New System.Drawing.Point(15, 39)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(274, 19)
        Me.Label64.TabIndex = 2
        '
        'Label65
        '
        Me.Label65.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.ForeColor = System.Drawing.Color.Black
        Me.Label65.Location = New System.Drawing.Point(6, 18)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(76, 19)
        Me.Label65.TabIndex = 2
        Me.Label65.Text = "Search Text"
        '
        'TextBox11
        '
        Me.TextBox11.Location = New System.Drawing.Point(88, 15)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(201, 22)
        Me.TextBox11.TabIndex = 2
        '
        'ListBox19
        '
        Me.ListBox19.BackColor = System.Drawing.Color.Thistle
        Me.ListBox19.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox19.ForeColor = System.Drawing.Color.Black
        Me.ListBox19.FormattingEnabled = True
        Me.ListBox19.Location = New System.Drawing.Point(0, 112)
        Me.ListBox19.MultiColumn = True
        Me.ListBox19.Name = "ListBox19"
        Me.ListBox19.Size = New System.Drawing.Size(295, 134)
        Me.ListBox19.TabIndex = 6
        '
        'ListBox20
        '
        Me.ListBox20.BackColor = System.Drawing.Color.Thistle
        Me.ListBox20.Dock = System.Windows.Forms.DockStyle.Top
        Me.ListBox20.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox20.ForeColor = System.Drawing.Color.Black
        Me.ListBox20.FormattingEnabled = True
        Me.ListBox20.ItemHeight = 15
        Me.ListBox20.Location = New System.Drawing.Point(0, 0)
        Me.ListBox20.MultiColumn = True
        Me.ListBox20.Name = "ListBox20"
        Me.ListBox20.Size = New System.Drawing.Size(295, 94)
        Me.ListBox20.TabIndex = 5
        '
        'S3
        '
        Me.S3.BackColor = System.Drawing.Color.Olive
        Me.S3.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.S3.ForeColor = System.Drawing.Color.Indigo
        Me.S3.Location = New System.Drawing.Point(659, 663)
        Me.S3.Name = "S3"
        Me.S3.Size = New System.Drawing.Size(323, 15)
        Me.S3.TabIndex = 21
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.BackColor = System.Drawing.Color.Cornsilk
        Me.Label40.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label40.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.Fuchsia
        Me.Label40.Location = New System.Drawing.Point(6, 33)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(2, 17)
        Me.Label40.TabIndex = 22
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.BackColor = System.Drawing.Color.Cornsilk
        Me.Label41.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label41.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.ForeColor = System.Drawing.Color.Fuchsia
        Me.Label41.Location = New System.Drawing.Point(6, 9)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(2, 17)
        Me.Label41.TabIndex = 21
        '
        'Button38
        '
        Me.Button38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button38.ForeColor = System.Drawing.Color.Maroon
        Me.Button38.Location = New System.Drawing.Point(335, 12)
        Me.Button38.Name = "Button38"
        Me.Button38.Size = New System.Drawing.Size(75, 31)
        Me.Button38.TabIndex = 5
        Me.Button38.Text = "Save "
        Me.Button38.UseVisualStyleBackColor = True
        '
        'Panel23
        '
        Me.Panel23.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel23.Location = New System.Drawing.Point(3, 16)
        Me.Panel23.Name = "Panel23"
        Me.Panel23.Size = New System.Drawing.Size(1027, 265)
        Me.Panel23.TabIndex = 0
        '
        'Panel24
        '
        Me.Panel24.Controls.Add(Me.DataGridView8)
        Me.Panel24.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel24.Location = New System.Drawing.Point(3, 16)
        Me.Panel24.Name = "Panel24"
        Me.Panel24.Size = New System.Drawing.Size(1029, 265)
        Me.Panel24.TabIndex = 0
        '
        'DataGridView8
        '
        Me.DataGridView8.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DataGridView8.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DataGridView8.BackgroundColor = System.Drawing.Color.LavenderBlush
        Me.DataGridView8.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView8.ContextMenuStrip = Me.ContextMenuStrip1
        Me.DataGridView8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView8.GridColor = System.Drawing.Color.LavenderBlush
        Me.DataGridView8.Location = New System.Drawing.Point(0, 0)
        Me.DataGridView8.Name = "DataGridView8"
        Me.DataGridView8.Size = New System.Drawing.Size(1029, 265)
        Me.DataGridView8.TabIndex = 0
        '
        'Panel25
        '
        Me.Panel25.Controls.Add(Me.Label42)
        Me.Panel25.Controls.Add(Me.GroupBox53)
        Me.Panel25.Controls.Add(Me.GroupBox54)
        Me.Panel25.Controls.Add(Me.ListBox15)
        Me.Panel25.Controls.Add(Me.ListBox16)
        Me.Panel25.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel25.Location = New System.Drawing.Point(3, 18)
        Me.Panel25.Name = "Panel25"
        Me.Panel25.Size = New System.Drawing.Size(295, 603)
        Me.Panel25.TabIndex = 0
        '
        'Label42
        '
        Me.Label42.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label42.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.ForeColor = System.Drawing.Color.Navy
        Me.Label42.Location = New System.Drawing.Point(0, 94)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(295, 19)
        Me.Label42.TabIndex = 10
        Me.Label42.Text = "Columns in the selected table"
        '
        'GroupBox53
        '
        Me.GroupBox53.Controls.Add(Me.Button41)
        Me.GroupBox53.Controls.Add(Me.Button42)
        Me.GroupBox53.Controls.Add(Me.Button43)
        Me.GroupBox53.Location = New System.Drawing.Point(0, 305)
        Me.GroupBox53.Name = "GroupBox53"
        Me.GroupBox53.Size = New System.Drawing.Size(295, 47)
        Me.GroupBox53.TabIndex = 8
        Me.GroupBox53.TabStop = False
        '
        'Button41
        '
        Me.Button41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button41.ForeColor = System.Drawing.Color.Maroon
        Me.Button41.Location = New System.Drawing.Point(194, 9)
        Me.Button41.Name = "Button41"
        Me.Button41.Size = New System.Drawing.Size(61, 31)
        Me.Button41.TabIndex = 24
        Me.Button41.Text = "Exit"
        Me.Button41.UseVisualStyleBackColor = True
        '
        'Button42
        '
        Me.Button42.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button42.ForeColor = System.Drawing.Color.Maroon
        Me.Button42.Location = New System.Drawing.Point(133, 8)
        Me.Button42.Name = "Button42"
        Me.Button42.Size = New System.Drawing.Size(61, 31)
        Me.Button42.TabIndex = 3
        Me.Button42.Text = "Edit"
        Me.Button42.UseVisualStyleBackColor = True
        '
        'Button43
        '
        Me.Button43.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button43.ForeColor = System.Drawing.Color.Maroon
        Me.Button43.Location = New System.Drawing.Point(73, 8)
        Me.Button43.Name = "Button43"
        Me.Button43.Size = New System.Drawing.Size(61, 31)
        Me.Button43.TabIndex = 4
        Me.Button43.Text = "View"
        Me.Button43.UseVisualStyleBackColor = True
        '
        'GroupBox54
        '
        Me.GroupBox54.Controls.Add(Me.Label54)
        Me.GroupBox54.Controls.Add(Me.Label55)
        Me.GroupBox54.Controls.Add(Me.TextBox9)
        Me.GroupBox54.Location = New System.Drawing.Point(0, 245)
        Me.GroupBox54.Name = "GroupBox54"
        Me.GroupBox54.Size = New System.Drawing.Size(295, 62)
        Me.GroupBox54.TabIndex = 7
        Me.GroupBox54.TabStop = False
        '
        'Label54
        '
        Me.Label54.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label54.Location = New System.Drawing.Point(15, 39)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(274, 19)
        Me.Label54.TabIndex = 2
        '
        'Label55
        '
        Me.Label55.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.ForeColor = System.Drawing.Color.Black
        Me.Label55.Location = New System.Drawing.Point(6, 18)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(76, 19)
        Me.Label55.TabIndex = 2
        Me.Label55.Text = "Search Text"
        '
        'TextBox9
        '
        Me.TextBox9.Location = New System.Drawing.Point(88, 15)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(201, 20)
        Me.TextBox9.TabIndex = 2
        '
        'ListBox15
        '
        Me.ListBox15.BackColor = System.Drawing.Color.Thistle
        Me.ListBox15.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox15.ForeColor = System.Drawing.Color.Black
        Me.ListBox15.FormattingEnabled = True
        Me.ListBox15.Location = New System.Drawing.Point(0, 112)
        Me.ListBox15.MultiColumn = True
        Me.ListBox15.Name = "ListBox15"
        Me.ListBox15.Size = New System.Drawing.Size(295, 134)
        Me.ListBox15.TabIndex = 6
        '
        'ListBox16
        '
        Me.ListBox16.BackColor = System.Drawing.Color.Thistle
        Me.ListBox16.Dock = System.Windows.Forms.DockStyle.Top
        Me.ListBox16.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox16.ForeColor = System.Drawing.Color.Black
        Me.ListBox16.FormattingEnabled = True
        Me.ListBox16.ItemHeight = 15
        Me.ListBox16.Location = New System.Drawing.Point(0, 0)
        Me.ListBox16.MultiColumn = True
        Me.ListBox16.Name = "ListBox16"
        Me.ListBox16.Size = New System.Drawing.Size(295, 94)
        Me.ListBox16.TabIndex = 5
        '
        'GroupBox49
        '
        Me.GroupBox49.BackColor = System.Drawing.Color.LavenderBlush
        Me.GroupBox49.Controls.Add(Me.Label56)
        Me.GroupBox49.Controls.Add(Me.Label57)
        Me.GroupBox49.Controls.Add(Me.Button44)
        Me.GroupBox49.Location = New System.Drawing.Point(314, 282)
        Me.GroupBox49.Name = "GroupBox49"
        Me.GroupBox49.Size = New System.Drawing.Size(1035, 59)
        Me.GroupBox49.TabIndex = 11
        Me.GroupBox49.TabStop = False
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.BackColor = System.Drawing.Color.Cornsilk
        Me.Label56.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label56.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.ForeColor = System.Drawing.Color.Fuchsia
        Me.Label56.Location = New System.Drawing.Point(6, 33)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(2, 17)
        Me.Label56.TabIndex = 22
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.BackColor = System.Drawing.Color.Cornsilk
        Me.Label57.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label57.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.ForeColor = System.Drawing.Color.Fuchsia
        Me.Label57.Location = New System.Drawing.Point(6, 9)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(2, 17)
        Me.Label57.TabIndex = 21
        '
        'Button44
        '
        Me.Button44.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button44.ForeColor = System.Drawing.Color.Maroon
        Me.Button44.Location = New System.Drawing.Point(335, 12)
        Me.Button44.Name = "Button44"
        Me.Button44.Size = New System.Drawing.Size(75, 31)
        Me.Button44.TabIndex = 5
        Me.Button44.Text = "Save "
        Me.Button44.UseVisualStyleBackColor = True
        '
        'GroupBox50
        '
        Me.GroupBox50.BackColor = System.Drawing.Color.LavenderBlush
        Me.GroupBox50.Controls.Add(Me.Panel26)
        Me.GroupBox50.Location = New System.Drawing.Point(314, -1)
        Me.GroupBox50.Name = "GroupBox50"
        Me.GroupBox50.Size = New System.Drawing.Size(1035, 284)
        Me.GroupBox50.TabIndex = 9
        Me.GroupBox50.TabStop = False
        '
        'Panel26
        '
        Me.Panel26.Controls.Add(Me.DataGridView10)
        Me.Panel26.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel26.Location = New System.Drawing.Point(3, 16)
        Me.Panel26.Name = "Panel26"
        Me.Panel26.Size = New System.Drawing.Size(1029, 265)
        Me.Panel26.TabIndex = 0
        '
        'DataGridView10
        '
        Me.DataGridView10.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DataGridView10.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DataGridView10.BackgroundColor = System.Drawing.Color.LavenderBlush
        Me.DataGridView10.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView10.ContextMenuStrip = Me.ContextMenuStrip1
        Me.DataGridView10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView10.GridColor = System.Drawing.Color.LavenderBlush
        Me.DataGridView10.Location = New System.Drawing.Point(0, 0)
        Me.DataGridView10.Name = "DataGridView10"
        Me.DataGridView10.Size = New System.Drawing.Size(1029, 265)
        Me.DataGridView10.TabIndex = 0
        '
        'GroupBox51
        '
        Me.GroupBox51.BackColor = System.Drawing.Color.Thistle
        Me.GroupBox51.Controls.Add(Me.Panel27)
        Me.GroupBox51.Location = New System.Drawing.Point(6, 1)
        Me.GroupBox51.Name = "GroupBox51"
        Me.GroupBox51.Size = New System.Drawing.Size(301, 624)
        Me.GroupBox51.TabIndex = 8
        Me.GroupBox51.TabStop = False
        '
        'Panel27
        '
        Me.Panel27.Controls.Add(Me.Label58)
        Me.Panel27.Controls.Add(Me.GroupBox52)
        Me.Panel27.Controls.Add(Me.GroupBox55)
        Me.Panel27.Controls.Add(Me.ListBox17)
        Me.Panel27.Controls.Add(Me.ListBox18)
        Me.Panel27.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel27.Location = New System.Drawing.Point(3, 16)
        Me.Panel27.Name = "Panel27"
        Me.Panel27.Size = New System.Drawing.Size(295, 605)
        Me.Panel27.TabIndex = 0
        '
        'Label58
        '
        Me.Label58.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label58.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.ForeColor = System.Drawing.Color.Navy
        Me.Label58.Location = New System.Drawing.Point(0, 94)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(295, 19)
        Me.Label58.TabIndex = 10
        Me.Label58.Text = "Columns in the selected table"
        '
        'GroupBox52
        '
        Me.GroupBox52.Controls.Add(Me.Button45)
        Me.GroupBox52.Controls.Add(Me.Button46)
        Me.GroupBox52.Controls.Add(Me.Button47)
        Me.GroupBox52.Location = New System.Drawing.Point(0, 305)
        Me.GroupBox52.Name = "GroupBox52"
        Me.GroupBox52.Size = New System.Drawing.Size(295, 47)
        Me.GroupBox52.TabIndex = 8
        Me.GroupBox52.TabStop = False
        '
        'Button45
        '
        Me.Button45.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button45.ForeColor = System.Drawing.Color.Maroon
        Me.Button45.Location = New System.Drawing.Point(194, 9)
        Me.Button45.Name = "Button45"
        Me.Button45.Size = New System.Drawing.Size(61, 31)
        Me.Button45.TabIndex = 24
        Me.Button45.Text = "Exit"
        Me.Button45.UseVisualStyleBackColor = True
        '
        'Button46
        '
        Me.Button46.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button46.ForeColor = System.Drawing.Color.Maroon
        Me.Button46.Location = New System.Drawing.Point(133, 8)
        Me.Button46.Name = "Button46"
        Me.Button46.Size = New System.Drawing.Size(61, 31)
        Me.Button46.TabIndex = 3
        Me.Button46.Text = "Edit"
        Me.Button46.UseVisualStyleBackColor = True
        '
        'Button47
        '
        Me.Button47.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button47.ForeColor = System.Drawing.Color.Maroon
        Me.Button47.Location = New System.Drawing.Point(73, 8)
        Me.Button47.Name = "Button47"
        Me.Button47.Size = New System.Drawing.Size(61, 31)
        Me.Button47.TabIndex = 4
        Me.Button47.Text = "View"
        Me.Button47.UseVisualStyleBackColor = True
        '
        'GroupBox55
        '
        Me.GroupBox55.Controls.Add(Me.Label59)
        Me.GroupBox55.Controls.Add(Me.Label60)
        Me.GroupBox55.Controls.Add(Me.TextBox10)
        Me.GroupBox55.Location = New System.Drawing.Point(0, 245)
        Me.GroupBox55.Name = "GroupBox55"
        Me.GroupBox55.Size = New System.Drawing.Size(295, 62)
        Me.GroupBox55.TabIndex = 7
        Me.GroupBox55.TabStop = False
        '
        'Label59
        '
        Me.Label59.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label59.Location = New System.Drawing.Point(15, 39)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(274, 19)
        Me.Label59.TabIndex = 2
        '
        'Label60
        '
        Me.Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.ForeColor = System.Drawing.Color.Black
        Me.Label60.Location = New System.Drawing.Point(6, 18)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(76, 19)
        Me.Label60.TabIndex = 2
        Me.Label60.Text = "Search Text"
        '
        'TextBox10
        '
        Me.TextBox10.Location = New System.Drawing.Point(88, 15)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(201, 20)
        Me.TextBox10.TabIndex = 2
        '
        'ListBox17
        '
        Me.ListBox17.BackColor = System.Drawing.Color.Thistle
        Me.ListBox17.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox17.ForeColor = System.Drawing.Color.Black
        Me.ListBox17.FormattingEnabled = True
        Me.ListBox17.Location = New System.Drawing.Point(0, 112)
        Me.ListBox17.MultiColumn = True
        Me.ListBox17.Name = "ListBox17"
        Me.ListBox17.Size = New System.Drawing.Size(295, 134)
        Me.ListBox17.TabIndex = 6
        '
        'ListBox18
        '
        Me.ListBox18.BackColor = System.Drawing.Color.Thistle
        Me.ListBox18.Dock = System.Windows.Forms.DockStyle.Top
        Me.ListBox18.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox18.ForeColor = System.Drawing.Color.Black
        Me.ListBox18.FormattingEnabled = True
        Me.ListBox18.ItemHeight = 15
        Me.ListBox18.Location = New System.Drawing.Point(0, 0)
        Me.ListBox18.MultiColumn = True
        Me.ListBox18.Name = "ListBox18"
        Me.ListBox18.Size = New System.Drawing.Size(295, 94)
        Me.ListBox18.TabIndex = 5
        '
        'GroupBox56
        '
        Me.GroupBox56.BackColor = System.Drawing.Color.LavenderBlush
        Me.GroupBox56.Controls.Add(Me.Panel28)
        Me.GroupBox56.Location = New System.Drawing.Point(314, 340)
        Me.GroupBox56.Name = "GroupBox56"
        Me.GroupBox56.Size = New System.Drawing.Size(1033, 284)
        Me.GroupBox56.TabIndex = 10
        Me.GroupBox56.TabStop = False
        '
        'Panel28
        '
        Me.Panel28.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel28.Location = New System.Drawing.Point(3, 16)
        Me.Panel28.Name = "Panel28"
        Me.Panel28.Size = New System.Drawing.Size(1027, 265)
        Me.Panel28.TabIndex = 0
        '
        'ttc1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Thistle
        Me.ClientSize = New System.Drawing.Size(1370, 746)
        Me.Controls.Add(Me.S3)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.S4)
        Me.Controls.Add(Me.S2)
        Me.Controls.Add(Me.S5)
        Me.Controls.Add(Me.S1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.sshort)
        Me.Controls.Add(Me.scname)
        Me.Controls.Add(Me.strno)
        Me.Controls.Add(Me.sccode)
        Me.Controls.Add(Me.Label12)
        Me.Name = "Form1"
        Me.Text = "-"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.GroupBox47.ResumeLayout(False)
        Me.GroupBox46.ResumeLayout(False)
        Me.GroupBox46.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox10.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        Me.GroupBox14.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.GroupBox44.ResumeLayout(False)
        Me.Panel22.ResumeLayout(False)
        Me.GroupBox45.ResumeLayout(False)
        CType(Me.DataGridView9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox15.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        CType(Me.DataGridView3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox16.ResumeLayout(False)
        Me.Panel9.ResumeLayout(False)
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox18.ResumeLayout(False)
        Me.GroupBox18.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.GroupBox19.ResumeLayout(False)
        Me.GroupBox19.PerformLayout()
        Me.GroupBox20.ResumeLayout(False)
        Me.GroupBox21.ResumeLayout(False)
        Me.Panel11.ResumeLayout(False)
        CType(Me.DataGridView4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox22.ResumeLayout(False)
        Me.Panel12.ResumeLayout(False)
        Me.GroupBox23.ResumeLayout(False)
        Me.GroupBox24.ResumeLayout(False)
        Me.GroupBox24.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.GroupBox25.ResumeLayout(False)
        Me.GroupBox25.PerformLayout()
        Me.GroupBox26.ResumeLayout(False)
        Me.GroupBox27.ResumeLayout(False)
        Me.Panel14.ResumeLayout(False)
        CType(Me.DataGridView5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox28.ResumeLayout(False)
        Me.Panel15.ResumeLayout(False)
        Me.GroupBox29.ResumeLayout(False)
        Me.GroupBox30.ResumeLayout(False)
        Me.GroupBox30.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.GroupBox31.ResumeLayout(False)
        Me.GroupBox31.PerformLayout()
        Me.GroupBox32.ResumeLayout(False)
        Me.Panel16.ResumeLayout(False)
        Me.GroupBox43.ResumeLayout(False)
        Me.GroupBox43.PerformLayout()
        Me.GroupBox48.ResumeLayout(False)
        Me.GroupBox48.PerformLayout()
        Me.GroupBox33.ResumeLayout(False)
        Me.Panel17.ResumeLayout(False)
        CType(Me.DataGridView6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox34.ResumeLayout(False)
        Me.Panel18.ResumeLayout(False)
        Me.GroupBox35.ResumeLayout(False)
        Me.GroupBox36.ResumeLayout(False)
        Me.GroupBox36.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.GroupBox37.ResumeLayout(False)
        Me.GroupBox37.PerformLayout()
        Me.GroupBox38.ResumeLayout(False)
        Me.GroupBox39.ResumeLayout(False)
        Me.Panel20.ResumeLayout(False)
        CType(Me.DataGridView7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox40.ResumeLayout(False)
        Me.Panel21.ResumeLayout(False)
        Me.GroupBox41.ResumeLayout(False)
        Me.GroupBox42.ResumeLayout(False)
        Me.GroupBox42.PerformLayout()
        Me.TabPage8.ResumeLayout(False)
        Me.GroupBox57.ResumeLayout(False)
        Me.GroupBox57.PerformLayout()
        Me.GroupBox58.ResumeLayout(False)
        Me.GroupBox59.ResumeLayout(False)
        Me.Panel30.ResumeLayout(False)
        CType(Me.DataGridView11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox60.ResumeLayout(False)
        Me.Panel31.ResumeLayout(False)
        Me.GroupBox61.ResumeLayout(False)
        Me.GroupBox62.ResumeLayout(False)
        Me.GroupBox62.PerformLayout()
        Me.Panel24.ResumeLayout(False)
        CType(Me.DataGridView8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel25.ResumeLayout(False)
        Me.GroupBox53.ResumeLayout(False)
        Me.GroupBox54.ResumeLayout(False)
        Me.GroupBox54.PerformLayout()
        Me.GroupBox49.ResumeLayout(False)
        Me.GroupBox49.PerformLayout()
        Me.GroupBox50.ResumeLayout(False)
        Me.Panel26.ResumeLayout(False)
        CType(Me.DataGridView10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox51.ResumeLayout(False)
        Me.Panel27.ResumeLayout(False)
        Me.GroupBox52.ResumeLayout(False)
        Me.GroupBox55.ResumeLayout(False)
        Me.GroupBox55.PerformLayout()
        Me.GroupBox56.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
