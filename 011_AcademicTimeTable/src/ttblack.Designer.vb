<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ttblack
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle37 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle35 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle20 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle24 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle25 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle9 = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Lh1 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.dgfac1 = New System.Windows.Forms.DataGridView()
        Me.ContextMenuStrip3 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.dgbatch1 = New System.Windows.Forms.DataGridView()
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.dgslot1 = New System.Windows.Forms.DataGridView()
        Me.Ld1 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.dgfac2 = New System.Windows.Forms.DataGridView()
        Me.dgbatch2 = New System.Windows.Forms.DataGridView()
        Me.dgslot2 = New System.Windows.Forms.DataGridView()
        Me.Ld2 = New System.Windows.Forms.Label()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.dgfac3 = New System.Windows.Forms.DataGridView()
        Me.dgbatch3 = New System.Windows.Forms.DataGridView()
        Me.dgslot3 = New System.Windows.Forms.DataGridView()
        Me.Ld3 = New System.Windows.Forms.Label()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.dgfac4 = New System.Windows.Forms.DataGridView()
        Me.dgbatch4 = New System.Windows.Forms.DataGridView()
        Me.dgslot4 = New System.Windows.Forms.DataGridView()
        Me.Ld4 = New System.Windows.Forms.Label()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.dgfac5 = New System.Windows.Forms.DataGridView()
        Me.dgbatch5 = New System.Windows.Forms.DataGridView()
        Me.dgslot5 = New System.Windows.Forms.DataGridView()
        Me.Ld5 = New System.Windows.Forms.Label()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.dgfac6 = New System.Windows.Forms.DataGridView()
        Me.dgbatch6 = New System.Windows.Forms.DataGridView()
        Me.dgslot6 = New System.Windows.Forms.DataGridView()
        Me.Ld6 = New System.Windows.Forms.Label()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.dgfac7 = New System.Windows.Forms.DataGridView()
        Me.dgbatch7 = New System.Windows.Forms.DataGridView()
        Me.dgslot7 = New System.Windows.Forms.DataGridView()
        Me.Ld7 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.cbatch = New System.Windows.Forms.ComboBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.dgfac1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgbatch1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgslot1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        CType(Me.dgfac2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgbatch2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgslot2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel6.SuspendLayout()
        CType(Me.dgfac3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgbatch3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgslot3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel7.SuspendLayout()
        CType(Me.dgfac4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgbatch4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgslot4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel8.SuspendLayout()
        CType(Me.dgfac5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgbatch5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgslot5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel9.SuspendLayout()
        CType(Me.dgfac6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgbatch6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgslot6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel10.SuspendLayout()
        CType(Me.dgfac7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgbatch7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgslot7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel11.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel14.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.DarkGreen
        Me.Panel1.Controls.Add(Me.Label35)
        Me.Panel1.Controls.Add(Me.Label20)
        Me.Panel1.Controls.Add(Me.ProgressBar1)
        Me.Panel1.Controls.Add(Me.Button4)
        Me.Panel1.Controls.Add(Me.Button3)
        Me.Panel1.Controls.Add(Me.Button2)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Lh1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1353, 77)
        Me.Panel1.TabIndex = 0
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.Color.White
        Me.Label35.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.DarkGreen
        Me.Label35.Location = New System.Drawing.Point(1219, 60)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(151, 16)
        Me.Label35.TabIndex = 26
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label20.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.GhostWhite
        Me.Label20.Location = New System.Drawing.Point(938, 9)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(401, 24)
        Me.Label20.TabIndex = 25
        Me.Label20.Text = "Current Phase"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(1163, 39)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(176, 18)
        Me.ProgressBar1.TabIndex = 13
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.Yellow
        Me.Button4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.ForeColor = System.Drawing.Color.DarkGreen
        Me.Button4.Location = New System.Drawing.Point(881, 36)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(90, 24)
        Me.Button4.TabIndex = 12
        Me.Button4.Text = "Check"
        Me.Button4.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.Yellow
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ForeColor = System.Drawing.Color.DarkGreen
        Me.Button3.Location = New System.Drawing.Point(354, 36)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(90, 24)
        Me.Button3.TabIndex = 11
        Me.Button3.Text = "Check"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.Yellow
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.DarkGreen
        Me.Button2.Location = New System.Drawing.Point(43, 36)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(90, 24)
        Me.Button2.TabIndex = 10
        Me.Button2.Text = "Check"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.White
        Me.Label4.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.DarkGreen
        Me.Label4.Location = New System.Drawing.Point(662, 60)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(557, 16)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Faculty Detail"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.White
        Me.Label3.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.DarkGreen
        Me.Label3.Location = New System.Drawing.Point(135, 60)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(527, 16)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Batch Detail"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.DarkGreen
        Me.Label2.Location = New System.Drawing.Point(42, 60)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(93, 16)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Slot Time"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.DarkGreen
        Me.Label1.Location = New System.Drawing.Point(0, 60)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(42, 16)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Date"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Lh1
        '
        Me.Lh1.BackColor = System.Drawing.Color.DarkGreen
        Me.Lh1.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lh1.ForeColor = System.Drawing.Color.GhostWhite
        Me.Lh1.Location = New System.Drawing.Point(3, 3)
        Me.Lh1.Name = "Lh1"
        Me.Lh1.Size = New System.Drawing.Size(835, 26)
        Me.Lh1.TabIndex = 1
        Me.Lh1.Text = "Top Panel"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Yellow
        Me.Panel2.Controls.Add(Me.Label33)
        Me.Panel2.Controls.Add(Me.Label34)
        Me.Panel2.Controls.Add(Me.Label31)
        Me.Panel2.Controls.Add(Me.Label32)
        Me.Panel2.Controls.Add(Me.Label29)
        Me.Panel2.Controls.Add(Me.Label30)
        Me.Panel2.Controls.Add(Me.Label27)
        Me.Panel2.Controls.Add(Me.Label28)
        Me.Panel2.Controls.Add(Me.Label25)
        Me.Panel2.Controls.Add(Me.Label26)
        Me.Panel2.Controls.Add(Me.Label23)
        Me.Panel2.Controls.Add(Me.Label24)
        Me.Panel2.Controls.Add(Me.Label22)
        Me.Panel2.Controls.Add(Me.Label21)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 705)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1353, 62)
        Me.Panel2.TabIndex = 1
        '
        'Label33
        '
        Me.Label33.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.Black
        Me.Label33.Location = New System.Drawing.Point(178, 5)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(85, 13)
        Me.Label33.TabIndex = 13
        Me.Label33.Text = "Free"
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.Color.Yellow
        Me.Label34.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label34.ForeColor = System.Drawing.Color.LightPink
        Me.Label34.Location = New System.Drawing.Point(142, 5)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(30, 13)
        Me.Label34.TabIndex = 12
        '
        'Label31
        '
        Me.Label31.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Black
        Me.Label31.Location = New System.Drawing.Point(293, 38)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(85, 13)
        Me.Label31.TabIndex = 11
        Me.Label31.Text = "Permission"
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.Color.Teal
        Me.Label32.ForeColor = System.Drawing.Color.LightPink
        Me.Label32.Location = New System.Drawing.Point(257, 38)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(30, 13)
        Me.Label32.TabIndex = 10
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.Black
        Me.Label29.Location = New System.Drawing.Point(43, 38)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(85, 13)
        Me.Label29.TabIndex = 9
        Me.Label29.Text = "Leave"
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.SandyBrown
        Me.Label30.ForeColor = System.Drawing.Color.LightPink
        Me.Label30.Location = New System.Drawing.Point(7, 38)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(30, 13)
        Me.Label30.TabIndex = 8
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Black
        Me.Label27.Location = New System.Drawing.Point(43, 22)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(85, 13)
        Me.Label27.TabIndex = 7
        Me.Label27.Text = "Blocked"
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.Black
        Me.Label28.ForeColor = System.Drawing.Color.LightPink
        Me.Label28.Location = New System.Drawing.Point(7, 22)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(30, 13)
        Me.Label28.TabIndex = 6
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.OliveDrab
        Me.Label25.Location = New System.Drawing.Point(43, 5)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(85, 13)
        Me.Label25.TabIndex = 5
        Me.Label25.Text = "Merged"
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.Lime
        Me.Label26.ForeColor = System.Drawing.Color.LightPink
        Me.Label26.Location = New System.Drawing.Point(7, 5)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(30, 13)
        Me.Label26.TabIndex = 4
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.DarkGoldenrod
        Me.Label23.Location = New System.Drawing.Point(178, 38)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(85, 13)
        Me.Label23.TabIndex = 3
        Me.Label23.Text = "Weekly Off"
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.DarkKhaki
        Me.Label24.ForeColor = System.Drawing.Color.LightPink
        Me.Label24.Location = New System.Drawing.Point(142, 38)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(30, 13)
        Me.Label24.TabIndex = 2
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Crimson
        Me.Label22.Location = New System.Drawing.Point(178, 22)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(45, 13)
        Me.Label22.TabIndex = 1
        Me.Label22.Text = "Busy"
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.HotPink
        Me.Label21.ForeColor = System.Drawing.Color.LightPink
        Me.Label21.Location = New System.Drawing.Point(142, 22)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(30, 13)
        Me.Label21.TabIndex = 0
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(61, 4)
        '
        'Panel4
        '
        Me.Panel4.AutoScroll = True
        Me.Panel4.AutoScrollMargin = New System.Drawing.Size(3, 3)
        Me.Panel4.Controls.Add(Me.dgfac1)
        Me.Panel4.Controls.Add(Me.dgbatch1)
        Me.Panel4.Controls.Add(Me.dgslot1)
        Me.Panel4.Controls.Add(Me.Ld1)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(0, 77)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1191, 62)
        Me.Panel4.TabIndex = 3
        '
        'dgfac1
        '
        Me.dgfac1.AllowUserToAddRows = False
        Me.dgfac1.AllowUserToDeleteRows = False
        Me.dgfac1.BackgroundColor = System.Drawing.Color.Yellow
        Me.dgfac1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgfac1.ContextMenuStrip = Me.ContextMenuStrip3
        Me.dgfac1.Dock = System.Windows.Forms.DockStyle.Left
        Me.dgfac1.GridColor = System.Drawing.Color.DarkGreen
        Me.dgfac1.Location = New System.Drawing.Point(660, 0)
        Me.dgfac1.Name = "dgfac1"
        Me.dgfac1.RowHeadersVisible = False
        Me.dgfac1.Size = New System.Drawing.Size(525, 62)
        Me.dgfac1.TabIndex = 104
        '
        'ContextMenuStrip3
        '
        Me.ContextMenuStrip3.Name = "ContextMenuStrip3"
        Me.ContextMenuStrip3.Size = New System.Drawing.Size(153, 26)
        '
        'dgbatch1
        '
        Me.dgbatch1.AllowUserToAddRows = False
        Me.dgbatch1.AllowUserToDeleteRows = False
        Me.dgbatch1.BackgroundColor = System.Drawing.Color.Yellow
        Me.dgbatch1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgbatch1.ContextMenuStrip = Me.ContextMenuStrip2
        Me.dgbatch1.Dock = System.Windows.Forms.DockStyle.Left
        Me.dgbatch1.GridColor = System.Drawing.Color.DarkGreen
        Me.dgbatch1.Location = New System.Drawing.Point(135, 0)
        Me.dgbatch1.Name = "dgbatch1"
        Me.dgbatch1.RowHeadersVisible = False
        Me.dgbatch1.Size = New System.Drawing.Size(525, 62)
        Me.dgbatch1.TabIndex = 103
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.Name = "ContextMenuStrip2"
        Me.ContextMenuStrip2.Size = New System.Drawing.Size(61, 4)
        '
        'dgslot1
        '
        Me.dgslot1.AllowUserToAddRows = False
        Me.dgslot1.AllowUserToDeleteRows = False
        Me.dgslot1.BackgroundColor = System.Drawing.Color.Yellow
        Me.dgslot1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgslot1.ContextMenuStrip = Me.ContextMenuStrip1
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle30.BackColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle30.ForeColor = System.Drawing.Color.DarkGreen
        DataGridViewCellStyle30.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle30.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle30.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgslot1.DefaultCellStyle = DataGridViewCellStyle30
        Me.dgslot1.Dock = System.Windows.Forms.DockStyle.Left
        Me.dgslot1.GridColor = System.Drawing.Color.DarkGreen
        Me.dgslot1.Location = New System.Drawing.Point(36, 0)
        Me.dgslot1.Name = "dgslot1"
        Me.dgslot1.RowHeadersVisible = False
        Me.dgslot1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgslot1.Size = New System.Drawing.Size(99, 62)
        Me.dgslot1.TabIndex = 96
        '
        'Ld1
        '
        Me.Ld1.BackColor = System.Drawing.Color.Yellow
        Me.Ld1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Ld1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Ld1.Font = New System.Drawing.Font("Rockwell", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ld1.ForeColor = System.Drawing.Color.DarkGreen
        Me.Ld1.Location = New System.Drawing.Point(0, 0)
        Me.Ld1.Name = "Ld1"
        Me.Ld1.Size = New System.Drawing.Size(36, 62)
        Me.Ld1.TabIndex = 89
        Me.Ld1.Text = "Monday"
        Me.Ld1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel5
        '
        Me.Panel5.AutoScroll = True
        Me.Panel5.Controls.Add(Me.dgfac2)
        Me.Panel5.Controls.Add(Me.dgbatch2)
        Me.Panel5.Controls.Add(Me.dgslot2)
        Me.Panel5.Controls.Add(Me.Ld2)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(0, 139)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(1191, 62)
        Me.Panel5.TabIndex = 4
        '
        'dgfac2
        '
        Me.dgfac2.AllowUserToAddRows = False
        Me.dgfac2.AllowUserToDeleteRows = False
        Me.dgfac2.BackgroundColor = System.Drawing.Color.DarkGreen
        Me.dgfac2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgfac2.ContextMenuStrip = Me.ContextMenuStrip3
        DataGridViewCellStyle37.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle37.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle37.ForeColor = System.Drawing.Color.DarkGreen
        DataGridViewCellStyle37.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle37.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle37.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgfac2.DefaultCellStyle = DataGridViewCellStyle37
        Me.dgfac2.Dock = System.Windows.Forms.DockStyle.Left
        Me.dgfac2.GridColor = System.Drawing.Color.DarkGreen
        Me.dgfac2.Location = New System.Drawing.Point(660, 0)
        Me.dgfac2.Name = "dgfac2"
        Me.dgfac2.RowHeadersVisible = False
        Me.dgfac2.Size = New System.Drawing.Size(525, 62)
        Me.dgfac2.TabIndex = 108
        '
        'dgbatch2
        '
        Me.dgbatch2.AllowUserToAddRows = False
        Me.dgbatch2.AllowUserToDeleteRows = False
        Me.dgbatch2.BackgroundColor = System.Drawing.Color.DarkGreen
        Me.dgbatch2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgbatch2.ContextMenuStrip = Me.ContextMenuStrip2
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle33.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle33.ForeColor = System.Drawing.Color.DarkGreen
        DataGridViewCellStyle33.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle33.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle33.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgbatch2.DefaultCellStyle = DataGridViewCellStyle33
        Me.dgbatch2.Dock = System.Windows.Forms.DockStyle.Left
        Me.dgbatch2.GridColor = System.Drawing.Color.DarkGreen
        Me.dgbatch2.Location = New System.Drawing.Point(135, 0)
        Me.dgbatch2.Name = "dgbatch2"
        Me.dgbatch2.RowHeadersVisible = False
        Me.dgbatch2.Size = New System.Drawing.Size(525, 62)
        Me.dgbatch2.TabIndex = 107
        '
        'dgslot2
        '
        Me.dgslot2.AllowUserToAddRows = False
        Me.dgslot2.AllowUserToDeleteRows = False
        DataGridViewCellStyle35.BackColor = System.Drawing.Color.DarkGreen
        DataGridViewCellStyle35.ForeColor = System.Drawing.Color.Yellow
        Me.dgslot2.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle35
        Me.dgslot2.BackgroundColor = System.Drawing.Color.DarkGreen
        Me.dgslot2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgslot2.ContextMenuStrip = Me.ContextMenuStrip1
        Me.dgslot2.Dock = System.Windows.Forms.DockStyle.Left
        Me.dgslot2.GridColor = System.Drawing.Color.Yellow
        Me.dgslot2.Location = New System.Drawing.Point(36, 0)
        Me.dgslot2.Name = "dgslot2"
        Me.dgslot2.RowHeadersVisible = False
        Me.dgslot2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgslot2.Size = New System.Drawing.Size(99, 62)
        Me.dgslot2.TabIndex = 106
        '
        'Ld2
        '
        Me.Ld2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Ld2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Ld2.Font = New System.Drawing.Font("Rockwell", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ld2.ForeColor = System.Drawing.Color.LightYellow
        Me.Ld2.Location = New System.Drawing.Point(0, 0)
        Me.Ld2.Name = "Ld2"
        Me.Ld2.Size = New System.Drawing.Size(36, 62)
        Me.Ld2.TabIndex = 105
        Me.Ld2.Text = "Monday"
        Me.Ld2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel6
        '
        Me.Panel6.AutoScroll = True
        Me.Panel6.Controls.Add(Me.dgfac3)
        Me.Panel6.Controls.Add(Me.dgbatch3)
        Me.Panel6.Controls.Add(Me.dgslot3)
        Me.Panel6.Controls.Add(Me.Ld3)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel6.Location = New System.Drawing.Point(0, 201)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(1191, 62)
        Me.Panel6.TabIndex = 5
        '
        'dgfac3
        '
        Me.dgfac3.AllowUserToAddRows = False
        Me.dgfac3.AllowUserToDeleteRows = False
        Me.dgfac3.BackgroundColor = System.Drawing.Color.Yellow
        Me.dgfac3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgfac3.ContextMenuStrip = Me.ContextMenuStrip3
        Me.dgfac3.Dock = System.Windows.Forms.DockStyle.Left
        Me.dgfac3.GridColor = System.Drawing.Color.DarkGreen
        Me.dgfac3.Location = New System.Drawing.Point(660, 0)
        Me.dgfac3.Name = "dgfac3"
        Me.dgfac3.RowHeadersVisible = False
        Me.dgfac3.Size = New System.Drawing.Size(525, 62)
        Me.dgfac3.TabIndex = 108
        '
        'dgbatch3
        '
        Me.dgbatch3.AllowUserToAddRows = False
        Me.dgbatch3.AllowUserToDeleteRows = False
        Me.dgbatch3.BackgroundColor = System.Drawing.Color.Yellow
        Me.dgbatch3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgbatch3.ContextMenuStrip = Me.ContextMenuStrip2
        Me.dgbatch3.Dock = System.Windows.Forms.DockStyle.Left
        Me.dgbatch3.GridColor = System.Drawing.Color.DarkGreen
        Me.dgbatch3.Location = New System.Drawing.Point(135, 0)
        Me.dgbatch3.Name = "dgbatch3"
        Me.dgbatch3.RowHeadersVisible = False
        Me.dgbatch3.Size = New System.Drawing.Size(525, 62)
        Me.dgbatch3.TabIndex = 107
        '
        'dgslot3
        '
        Me.dgslot3.AllowUserToAddRows = False
        Me.dgslot3.AllowUserToDeleteRows = False
        Me.dgslot3.BackgroundColor = System.Drawing.Color.Yellow
        Me.dgslot3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgslot3.ContextMenuStrip = Me.ContextMenuStrip1
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle23.BackColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle23.ForeColor = System.Drawing.Color.DarkGreen
        DataGridViewCellStyle23.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle23.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle23.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgslot3.DefaultCellStyle = DataGridViewCellStyle23
        Me.dgslot3.Dock = System.Windows.Forms.DockStyle.Left
        Me.dgslot3.GridColor = System.Drawing.Color.DarkGreen
        Me.dgslot3.Location = New System.Drawing.Point(36, 0)
        Me.dgslot3.Name = "dgslot3"
        Me.dgslot3.RowHeadersVisible = False
        Me.dgslot3.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgslot3.Size = New System.Drawing.Size(99, 62)
        Me.dgslot3.TabIndex = 106
        '
        'Ld3
        '
        Me.Ld3.BackColor = System.Drawing.Color.Yellow
        Me.Ld3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Ld3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Ld3.Font = New System.Drawing.Font("Rockwell", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ld3.ForeColor = System.Drawing.Color.DarkGreen
        Me.Ld3.Location = New System.Drawing.Point(0, 0)
        Me.Ld3.Name = "Ld3"
        Me.Ld3.Size = New System.Drawing.Size(36, 62)
        Me.Ld3.TabIndex = 105
        Me.Ld3.Text = "Monday"
        Me.Ld3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel7
        '
        Me.Panel7.AutoScroll = True
        Me.Panel7.Controls.Add(Me.dgfac4)
        Me.Panel7.Controls.Add(Me.dgbatch4)
        Me.Panel7.Controls.Add(Me.dgslot4)
        Me.Panel7.Controls.Add(Me.Ld4)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel7.Location = New System.Drawing.Point(0, 263)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(1191, 62)
        Me.Panel7.TabIndex = 6
        '
        'dgfac4
        '
        Me.dgfac4.AllowUserToAddRows = False
        Me.dgfac4.AllowUserToDeleteRows = False
        Me.dgfac4.BackgroundColor = System.Drawing.Color.DarkGreen
        Me.dgfac4.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgfac4.ContextMenuStrip = Me.ContextMenuStrip3
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.DarkGreen
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgfac4.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgfac4.Dock = System.Windows.Forms.DockStyle.Left
        Me.dgfac4.GridColor = System.Drawing.Color.DarkGreen
        Me.dgfac4.Location = New System.Drawing.Point(660, 0)
        Me.dgfac4.Name = "dgfac4"
        Me.dgfac4.RowHeadersVisible = False
        Me.dgfac4.Size = New System.Drawing.Size(525, 62)
        Me.dgfac4.TabIndex = 108
        '
        'dgbatch4
        '
        Me.dgbatch4.AllowUserToAddRows = False
        Me.dgbatch4.AllowUserToDeleteRows = False
        Me.dgbatch4.BackgroundColor = System.Drawing.Color.DarkGreen
        Me.dgbatch4.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgbatch4.ContextMenuStrip = Me.ContextMenuStrip2
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.DarkGreen
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgbatch4.DefaultCellStyle = DataGridViewCellStyle7
        Me.dgbatch4.Dock = System.Windows.Forms.DockStyle.Left
        Me.dgbatch4.GridColor = System.Drawing.Color.DarkGreen
        Me.dgbatch4.Location = New System.Drawing.Point(135, 0)
        Me.dgbatch4.Name = "dgbatch4"
        Me.dgbatch4.RowHeadersVisible = False
        Me.dgbatch4.Size = New System.Drawing.Size(525, 62)
        Me.dgbatch4.TabIndex = 107
        '
        'dgslot4
        '
        Me.dgslot4.AllowUserToAddRows = False
        Me.dgslot4.AllowUserToDeleteRows = False
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.DarkGreen
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Yellow
        Me.dgslot4.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        Me.dgslot4.BackgroundColor = System.Drawing.Color.DarkGreen
        Me.dgslot4.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgslot4.ContextMenuStrip = Me.ContextMenuStrip1
        Me.dgslot4.Dock = System.Windows.Forms.DockStyle.Left
        Me.dgslot4.GridColor = System.Drawing.Color.Yellow
        Me.dgslot4.Location = New System.Drawing.Point(36, 0)
        Me.dgslot4.Name = "dgslot4"
        Me.dgslot4.RowHeadersVisible = False
        Me.dgslot4.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgslot4.Size = New System.Drawing.Size(99, 62)
        Me.dgslot4.TabIndex = 106
        '
        'Ld4
        '
        Me.Ld4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Ld4.Dock = System.Windows.Forms.DockStyle.Left
        Me.Ld4.Font = New System.Drawing.Font("Rockwell", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ld4.ForeColor = System.Drawing.Color.LightYellow
        Me.Ld4.Location = New System.Drawing.Point(0, 0)
        Me.Ld4.Name = "Ld4"
        Me.Ld4.Size = New System.Drawing.Size(36, 62)
        Me.Ld4.TabIndex = 105
        Me.Ld4.Text = "Monday"
        Me.Ld4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel8
        '
        Me.Panel8.AutoScroll = True
        Me.Panel8.Controls.Add(Me.dgfac5)
        Me.Panel8.Controls.Add(Me.dgbatch5)
        Me.Panel8.Controls.Add(Me.dgslot5)
        Me.Panel8.Controls.Add(Me.Ld5)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel8.Location = New System.Drawing.Point(0, 325)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(1191, 62)
        Me.Panel8.TabIndex = 7
        '
        'dgfac5
        '
        Me.dgfac5.AllowUserToAddRows = False
        Me.dgfac5.AllowUserToDeleteRows = False
        Me.dgfac5.BackgroundColor = System.Drawing.Color.Yellow
        Me.dgfac5.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgfac5.ContextMenuStrip = Me.ContextMenuStrip3
        Me.dgfac5.Dock = System.Windows.Forms.DockStyle.Left
        Me.dgfac5.GridColor = System.Drawing.Color.DarkGreen
        Me.dgfac5.Location = New System.Drawing.Point(660, 0)
        Me.dgfac5.Name = "dgfac5"
        Me.dgfac5.RowHeadersVisible = False
        Me.dgfac5.Size = New System.Drawing.Size(525, 62)
        Me.dgfac5.TabIndex = 108
        '
        'dgbatch5
        '
        Me.dgbatch5.AllowUserToAddRows = False
        Me.dgbatch5.AllowUserToDeleteRows = False
        Me.dgbatch5.BackgroundColor = System.Drawing.Color.Yellow
        Me.dgbatch5.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgbatch5.ContextMenuStrip = Me.ContextMenuStrip2
        Me.dgbatch5.Dock = System.Windows.Forms.DockStyle.Left
        Me.dgbatch5.GridColor = System.Drawing.Color.DarkGreen
        Me.dgbatch5.Location = New System.Drawing.Point(135, 0)
        Me.dgbatch5.Name = "dgbatch5"
        Me.dgbatch5.RowHeadersVisible = False
        Me.dgbatch5.Size = New System.Drawing.Size(525, 62)
        Me.dgbatch5.TabIndex = 107
        '
        'dgslot5
        '
        Me.dgslot5.AllowUserToAddRows = False
        Me.dgslot5.AllowUserToDeleteRows = False
        Me.dgslot5.BackgroundColor = System.Drawing.Color.Yellow
        Me.dgslot5.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgslot5.ContextMenuStrip = Me.ContextMenuStrip1
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.Color.DarkGreen
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgslot5.DefaultCellStyle = DataGridViewCellStyle13
        Me.dgslot5.Dock = System.Windows.Forms.DockStyle.Left
        Me.dgslot5.GridColor = System.Drawing.Color.DarkGreen
        Me.dgslot5.Location = New System.Drawing.Point(36, 0)
        Me.dgslot5.Name = "dgslot5"
        Me.dgslot5.RowHeadersVisible = False
        Me.dgslot5.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgslot5.Size = New System.Drawing.Size(99, 62)
        Me.dgslot5.TabIndex = 106
        '
        'Ld5
        '
        Me.Ld5.BackColor = System.Drawing.Color.Yellow
        Me.Ld5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Ld5.Dock = System.Windows.Forms.DockStyle.Left
        Me.Ld5.Font = New System.Drawing.Font("Rockwell", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ld5.ForeColor = System.Drawing.Color.DarkGreen
        Me.Ld5.Location = New System.Drawing.Point(0, 0)
        Me.Ld5.Name = "Ld5"
        Me.Ld5.Size = New System.Drawing.Size(36, 62)
        Me.Ld5.TabIndex = 105
        Me.Ld5.Text = "Monday"
        Me.Ld5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel9
        '
        Me.Panel9.AutoScroll = True
        Me.Panel9.Controls.Add(Me.dgfac6)
        Me.Panel9.Controls.Add(Me.dgbatch6)
        Me.Panel9.Controls.Add(Me.dgslot6)
        Me.Panel9.Controls.Add(Me.Ld6)
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel9.Location = New System.Drawing.Point(0, 387)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(1191, 62)
        Me.Panel9.TabIndex = 8
        '
        'dgfac6
        '
        Me.dgfac6.AllowUserToAddRows = False
        Me.dgfac6.AllowUserToDeleteRows = False
        Me.dgfac6.BackgroundColor = System.Drawing.Color.DarkGreen
        Me.dgfac6.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgfac6.ContextMenuStrip = Me.ContextMenuStrip3
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle20.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle20.ForeColor = System.Drawing.Color.DarkGreen
        DataGridViewCellStyle20.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle20.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle20.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgfac6.DefaultCellStyle = DataGridViewCellStyle20
        Me.dgfac6.Dock = System.Windows.Forms.DockStyle.Left
        Me.dgfac6.GridColor = System.Drawing.Color.DarkGreen
        Me.dgfac6.Location = New System.Drawing.Point(660, 0)
        Me.dgfac6.Name = "dgfac6"
        Me.dgfac6.RowHeadersVisible = False
        Me.dgfac6.Size = New System.Drawing.Size(525, 62)
        Me.dgfac6.TabIndex = 108
        '
        'dgbatch6
        '
        Me.dgbatch6.AllowUserToAddRows = False
        Me.dgbatch6.AllowUserToDeleteRows = False
        Me.dgbatch6.BackgroundColor = System.Drawing.Color.DarkGreen
        Me.dgbatch6.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgbatch6.ContextMenuStrip = Me.ContextMenuStrip2
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle24.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle24.ForeColor = System.Drawing.Color.DarkGreen
        DataGridViewCellStyle24.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle24.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle24.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgbatch6.DefaultCellStyle = DataGridViewCellStyle24
        Me.dgbatch6.Dock = System.Windows.Forms.DockStyle.Left
        Me.dgbatch6.GridColor = System.Drawing.Color.DarkGreen
        Me.dgbatch6.Location = New System.Drawing.Point(135, 0)
        Me.dgbatch6.Name = "dgbatch6"
        Me.dgbatch6.RowHeadersVisible = False
        Me.dgbatch6.Size = New System.Drawing.Size(525, 62)
        Me.dgbatch6.TabIndex = 107
        '
        'dgslot6
        '
        Me.dgslot6.AllowUserToAddRows = False
        Me.dgslot6.AllowUserToDeleteRows = False
        DataGridViewCellStyle25.BackColor = System.Drawing.Color.DarkGreen
        DataGridViewCellStyle25.ForeColor = System.Drawing.Color.Yellow
        Me.dgslot6.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle25
        Me.dgslot6.BackgroundColor = System.Drawing.Color.DarkGreen
        Me.dgslot6.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgslot6.ContextMenuStrip = Me.ContextMenuStrip1
        Me.dgslot6.Dock = System.Windows.Forms.DockStyle.Left
        Me.dgslot6.GridColor = System.Drawing.Color.Yellow
        Me.dgslot6.Location = New System.Drawing.Point(36, 0)
        Me.dgslot6.Name = "dgslot6"
        Me.dgslot6.RowHeadersVisible = False
        Me.dgslot6.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgslot6.Size = New System.Drawing.Size(99, 62)
        Me.dgslot6.TabIndex = 106
        '
        'Ld6
        '
        Me.Ld6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Ld6.Dock = System.Windows.Forms.DockStyle.Left
        Me.Ld6.Font = New System.Drawing.Font("Rockwell", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ld6.ForeColor = System.Drawing.Color.LightYellow
        Me.Ld6.Location = New System.Drawing.Point(0, 0)
        Me.Ld6.Name = "Ld6"
        Me.Ld6.Size = New System.Drawing.Size(36, 62)
        Me.Ld6.TabIndex = 105
        Me.Ld6.Text = "Monday"
        Me.Ld6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel10
        '
        Me.Panel10.AutoScroll = True
        Me.Panel10.Controls.Add(Me.dgfac7)
        Me.Panel10.Controls.Add(Me.dgbatch7)
        Me.Panel10.Controls.Add(Me.dgslot7)
        Me.Panel10.Controls.Add(Me.Ld7)
        Me.Panel10.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel10.Location = New System.Drawing.Point(0, 449)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(1191, 62)
        Me.Panel10.TabIndex = 9
        '
        'dgfac7
        '
        Me.dgfac7.AllowUserToAddRows = False
        Me.dgfac7.AllowUserToDeleteRows = False
        Me.dgfac7.BackgroundColor = System.Drawing.Color.Yellow
        Me.dgfac7.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgfac7.ContextMenuStrip = Me.ContextMenuStrip3
        Me.dgfac7.Dock = System.Windows.Forms.DockStyle.Left
        Me.dgfac7.GridColor = System.Drawing.Color.DarkGreen
        Me.dgfac7.Location = New System.Drawing.Point(660, 0)
        Me.dgfac7.Name = "dgfac7"
        Me.dgfac7.RowHeadersVisible = False
        Me.dgfac7.Size = New System.Drawing.Size(525, 62)
        Me.dgfac7.TabIndex = 108
        '
        'dgbatch7
        '
        Me.dgbatch7.AllowUserToAddRows = False
        Me.dgbatch7.AllowUserToDeleteRows = False
        Me.dgbatch7.BackgroundColor = System.Drawing.Color.Yellow
        Me.dgbatch7.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgbatch7.ContextMenuStrip = Me.ContextMenuStrip2
        Me.dgbatch7.Dock = System.Windows.Forms.DockStyle.Left
        Me.dgbatch7.GridColor = System.Drawing.Color.DarkGreen
        Me.dgbatch7.Location = New System.Drawing.Point(135, 0)
        Me.dgbatch7.Name = "dgbatch7"
        Me.dgbatch7.RowHeadersVisible = False
        Me.dgbatch7.Size = New System.Drawing.Size(525, 62)
        Me.dgbatch7.TabIndex = 107
        '
        'dgslot7
        '
        Me.dgslot7.AllowUserToAddRows = False
        Me.dgslot7.AllowUserToDeleteRows = False
        Me.dgslot7.BackgroundColor = System.Drawing.Color.Yellow
        Me.dgslot7.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgslot7.ContextMenuStrip = Me.ContextMenuStrip1
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.DarkGreen
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgslot7.DefaultCellStyle = DataGridViewCellStyle9
        Me.dgslot7.Dock = System.Windows.Forms.DockStyle.Left
        Me.dgslot7.GridColor = System.Drawing.Color.DarkGreen
        Me.dgslot7.Location = New System.Drawing.Point(36, 0)
        Me.dgslot7.Name = "dgslot7"
        Me.dgslot7.RowHeadersVisible = False
        Me.dgslot7.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgslot7.Size = New System.Drawing.Size(99, 62)
        Me.dgslot7.TabIndex = 106
        '
        'Ld7
        '
        Me.Ld7.BackColor = System.Drawing.Color.Yellow
        Me.Ld7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Ld7.Dock = System.Windows.Forms.DockStyle.Left
        Me.Ld7.Font = New System.Drawing.Font("Rockwell", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ld7.ForeColor = System.Drawing.Color.DarkGreen
        Me.Ld7.Location = New System.Drawing.Point(0, 0)
        Me.Ld7.Name = "Ld7"
        Me.Ld7.Size = New System.Drawing.Size(36, 62)
        Me.Ld7.TabIndex = 105
        Me.Ld7.Text = "Monday"
        Me.Ld7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Lavender
        Me.Label5.Location = New System.Drawing.Point(137, 4)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(162, 21)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Batch Details Summary"
        '
        'Panel11
        '
        Me.Panel11.BackColor = System.Drawing.Color.DarkGreen
        Me.Panel11.Controls.Add(Me.Label41)
        Me.Panel11.Controls.Add(Me.Label11)
        Me.Panel11.Controls.Add(Me.Label16)
        Me.Panel11.Controls.Add(Me.Label40)
        Me.Panel11.Controls.Add(Me.GroupBox1)
        Me.Panel11.Controls.Add(Me.Label38)
        Me.Panel11.Controls.Add(Me.Label39)
        Me.Panel11.Controls.Add(Me.Label36)
        Me.Panel11.Controls.Add(Me.Label37)
        Me.Panel11.Controls.Add(Me.Label17)
        Me.Panel11.Controls.Add(Me.Label19)
        Me.Panel11.Controls.Add(Me.Button8)
        Me.Panel11.Controls.Add(Me.Button7)
        Me.Panel11.Controls.Add(Me.Button6)
        Me.Panel11.Controls.Add(Me.Button5)
        Me.Panel11.Controls.Add(Me.Label12)
        Me.Panel11.Controls.Add(Me.Label13)
        Me.Panel11.Controls.Add(Me.Label14)
        Me.Panel11.Controls.Add(Me.Label15)
        Me.Panel11.Controls.Add(Me.Label10)
        Me.Panel11.Controls.Add(Me.Label8)
        Me.Panel11.Controls.Add(Me.Label9)
        Me.Panel11.Controls.Add(Me.Label7)
        Me.Panel11.Controls.Add(Me.Label6)
        Me.Panel11.Controls.Add(Me.Label5)
        Me.Panel11.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel11.Location = New System.Drawing.Point(0, 511)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(1191, 170)
        Me.Panel11.TabIndex = 10
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.ForeColor = System.Drawing.Color.White
        Me.Label41.Location = New System.Drawing.Point(1072, 14)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(10, 13)
        Me.Label41.TabIndex = 41
        Me.Label41.Text = "."
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Yellow
        Me.Label11.Location = New System.Drawing.Point(672, 51)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(11, 13)
        Me.Label11.TabIndex = 27
        Me.Label11.Text = "."
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Lavender
        Me.Label16.Location = New System.Drawing.Point(672, 33)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(161, 21)
        Me.Label16.TabIndex = 22
        Me.Label16.Text = "Staff Details Summary"
        '
        'Label40
        '
        Me.Label40.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.Yellow
        Me.Label40.Location = New System.Drawing.Point(3, 103)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(140, 15)
        Me.Label40.TabIndex = 40
        Me.Label40.Text = "This week"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.DataGridView1)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.MistyRose
        Me.GroupBox1.Location = New System.Drawing.Point(305, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(361, 167)
        Me.GroupBox1.TabIndex = 39
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Subject Summary"
        '
        'DataGridView1
        '
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.LemonChiffon
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.GridColor = System.Drawing.Color.Maroon
        Me.DataGridView1.Location = New System.Drawing.Point(6, 15)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(349, 146)
        Me.DataGridView1.TabIndex = 0
        '
        'Label38
        '
        Me.Label38.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.Yellow
        Me.Label38.Location = New System.Drawing.Point(189, 82)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(93, 15)
        Me.Label38.TabIndex = 38
        Me.Label38.Text = "."
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label39
        '
        Me.Label39.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.Color.Lavender
        Me.Label39.Location = New System.Drawing.Point(43, 82)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(140, 15)
        Me.Label39.TabIndex = 37
        Me.Label39.Text = "Current Phase"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label36
        '
        Me.Label36.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.Yellow
        Me.Label36.Location = New System.Drawing.Point(189, 138)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(93, 15)
        Me.Label36.TabIndex = 36
        Me.Label36.Text = "."
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label37
        '
        Me.Label37.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.Lavender
        Me.Label37.Location = New System.Drawing.Point(43, 138)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(140, 15)
        Me.Label37.TabIndex = 35
        Me.Label37.Text = "Total Hrs. Allocated"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Yellow
        Me.Label17.Location = New System.Drawing.Point(189, 121)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(93, 15)
        Me.Label17.TabIndex = 34
        Me.Label17.Text = "."
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Lavender
        Me.Label19.Location = New System.Drawing.Point(43, 121)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(140, 15)
        Me.Label19.TabIndex = 33
        Me.Label19.Text = "Total Hrs. available"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button8
        '
        Me.Button8.BackColor = System.Drawing.Color.Yellow
        Me.Button8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button8.ForeColor = System.Drawing.Color.DarkGreen
        Me.Button8.Location = New System.Drawing.Point(944, 6)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(121, 24)
        Me.Button8.TabIndex = 32
        Me.Button8.Text = "Sync. Timetable"
        Me.Button8.UseVisualStyleBackColor = False
        '
        'Button7
        '
        Me.Button7.BackColor = System.Drawing.Color.Yellow
        Me.Button7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7.ForeColor = System.Drawing.Color.DarkGreen
        Me.Button7.Location = New System.Drawing.Point(672, 6)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(90, 24)
        Me.Button7.TabIndex = 31
        Me.Button7.Text = "Fill Message"
        Me.Button7.UseVisualStyleBackColor = False
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.Yellow
        Me.Button6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.ForeColor = System.Drawing.Color.DarkGreen
        Me.Button6.Location = New System.Drawing.Point(853, 6)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(90, 24)
        Me.Button6.TabIndex = 30
        Me.Button6.Text = "Excel"
        Me.Button6.UseVisualStyleBackColor = False
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.Yellow
        Me.Button5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.ForeColor = System.Drawing.Color.DarkGreen
        Me.Button5.Location = New System.Drawing.Point(763, 6)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(90, 24)
        Me.Button5.TabIndex = 26
        Me.Button5.Text = "Save"
        Me.Button5.UseVisualStyleBackColor = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Yellow
        Me.Label12.Location = New System.Drawing.Point(934, 51)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(11, 13)
        Me.Label12.TabIndex = 26
        Me.Label12.Text = "."
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Yellow
        Me.Label13.Location = New System.Drawing.Point(1125, 51)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(11, 13)
        Me.Label13.TabIndex = 25
        Me.Label13.Text = "."
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Lavender
        Me.Label14.Location = New System.Drawing.Point(1106, 33)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(93, 15)
        Me.Label14.TabIndex = 24
        Me.Label14.Text = "Change No."
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Lavender
        Me.Label15.Location = New System.Drawing.Point(925, 33)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(93, 15)
        Me.Label15.TabIndex = 23
        Me.Label15.Text = "Assigned On"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Yellow
        Me.Label10.Location = New System.Drawing.Point(12, 3)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(124, 15)
        Me.Label10.TabIndex = 15
        Me.Label10.Text = "."
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Yellow
        Me.Label8.Location = New System.Drawing.Point(189, 49)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(93, 15)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "."
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Yellow
        Me.Label9.Location = New System.Drawing.Point(189, 66)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(93, 15)
        Me.Label9.TabIndex = 13
        Me.Label9.Text = "."
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Lavender
        Me.Label7.Location = New System.Drawing.Point(90, 66)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(93, 15)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "Venue"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Lavender
        Me.Label6.Location = New System.Drawing.Point(90, 48)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(93, 15)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "Started On"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel12
        '
        Me.Panel12.AutoSize = True
        Me.Panel12.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel12.Location = New System.Drawing.Point(0, 0)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(162, 0)
        Me.Panel12.TabIndex = 29
        '
        'Panel14
        '
        Me.Panel14.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.Panel14.Controls.Add(Me.Button1)
        Me.Panel14.Controls.Add(Me.Label18)
        Me.Panel14.Controls.Add(Me.cbatch)
        Me.Panel14.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel14.Location = New System.Drawing.Point(0, 0)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(162, 78)
        Me.Panel14.TabIndex = 30
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Yellow
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.DarkGreen
        Me.Button1.Location = New System.Drawing.Point(51, 46)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(70, 27)
        Me.Button1.TabIndex = 10
        Me.Button1.Text = "Proceed"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.DarkGreen
        Me.Label18.Location = New System.Drawing.Point(3, 3)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(167, 15)
        Me.Label18.TabIndex = 25
        Me.Label18.Text = "Select Batch Code"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbatch
        '
        Me.cbatch.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbatch.FormattingEnabled = True
        Me.cbatch.Location = New System.Drawing.Point(10, 21)
        Me.cbatch.Name = "cbatch"
        Me.cbatch.Size = New System.Drawing.Size(137, 21)
        Me.cbatch.TabIndex = 0
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.DarkGreen
        Me.Panel3.Controls.Add(Me.Panel14)
        Me.Panel3.Controls.Add(Me.Panel12)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel3.Location = New System.Drawing.Point(1191, 77)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(162, 628)
        Me.Panel3.TabIndex = 2
        '
        'ttblack
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.DarkGreen
        Me.ClientSize = New System.Drawing.Size(1370, 746)
        Me.Controls.Add(Me.Panel11)
        Me.Controls.Add(Me.Panel10)
        Me.Controls.Add(Me.Panel9)
        Me.Controls.Add(Me.Panel8)
        Me.Controls.Add(Me.Panel7)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "ttblack"
        Me.Text = "ttblack"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        CType(Me.dgfac1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgbatch1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgslot1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        CType(Me.dgfac2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgbatch2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgslot2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel6.ResumeLayout(False)
        CType(Me.dgfac3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgbatch3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgslot3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel7.ResumeLayout(False)
        CType(Me.dgfac4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgbatch4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgslot4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel8.ResumeLayout(False)
        CType(Me.dgfac5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgbatch5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgslot5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel9.ResumeLayout(False)
        CType(Me.dgfac6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgbatch6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgslot6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel10.ResumeLayout(False)
        CType(Me.dgfac7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgbatch7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgslot7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel14.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Private components As System.ComponentModel.IContainer
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Ld6 As System.Windows.Forms.Label
    Friend WithEvents Ld7 As System.Windows.Forms.Label
    Friend WithEvents Lh1 As System.Windows.Forms.Label
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents Panel14 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
End Class
