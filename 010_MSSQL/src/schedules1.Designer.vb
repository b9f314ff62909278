<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class schedules1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.btnp = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.cmbtest = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmbtdate = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnscheduleR = New System.Windows.Forms.Button
        Me.btnschedleN = New System.Windows.Forms.Button
        Me.dgstatus = New System.Windows.Forms.DataGridView
        Me.column0 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Class5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Class6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Class7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Class8 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Class9 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Class10 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Class11 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Class12 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.class13 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.total = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.Button1 = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.sessions = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.availroom = New System.Windows.Forms.TextBox
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.board = New System.Windows.Forms.DataGridView
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.Button4 = New System.Windows.Forms.Button
        Me.btnsave = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.Panel9 = New System.Windows.Forms.Panel
        Me.Button5 = New System.Windows.Forms.Button
        Me.Button13 = New System.Windows.Forms.Button
        Me.Button14 = New System.Windows.Forms.Button
        Me.Button12 = New System.Windows.Forms.Button
        Me.Button6 = New System.Windows.Forms.Button
        Me.Button11 = New System.Windows.Forms.Button
        Me.Button7 = New System.Windows.Forms.Button
        Me.Button9 = New System.Windows.Forms.Button
        Me.Button10 = New System.Windows.Forms.Button
        Me.roomno = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.capacity = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.roomname = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.bclass5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.bclass6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.bclass7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.bclass8 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.bclass9 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.bclass10 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.bclass11 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.bclass12 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ballocated = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.bremain = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.preference = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.pattern = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.omr1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.omr2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Panel4.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.dgstatus, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        Me.Panel6.SuspendLayout()
        CType(Me.board, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel7.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(36, 742)
        Me.Panel1.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel2.Location = New System.Drawing.Point(1326, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(36, 742)
        Me.Panel2.TabIndex = 1
        '
        'Panel3
        '
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(36, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1290, 31)
        Me.Panel3.TabIndex = 2
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.SplitContainer1)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(36, 31)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1290, 173)
        Me.Panel4.TabIndex = 3
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.btnp)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Button3)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmbtest)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmbtdate)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.btnscheduleR)
        Me.SplitContainer1.Panel2.Controls.Add(Me.btnschedleN)
        Me.SplitContainer1.Panel2.Controls.Add(Me.dgstatus)
        Me.SplitContainer1.Size = New System.Drawing.Size(1290, 173)
        Me.SplitContainer1.SplitterDistance = 287
        Me.SplitContainer1.TabIndex = 0
        '
        'btnp
        '
        Me.btnp.BackColor = System.Drawing.Color.Linen
        Me.btnp.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnp.ForeColor = System.Drawing.Color.Indigo
        Me.btnp.Location = New System.Drawing.Point(9, 119)
        Me.btnp.Name = "btnp"
        Me.btnp.Size = New System.Drawing.Size(83, 48)
        Me.btnp.TabIndex = 14
        Me.btnp.Text = "Schedule Fresh"
        Me.btnp.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.Linen
        Me.Button3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ForeColor = System.Drawing.Color.Indigo
        Me.Button3.Location = New System.Drawing.Point(146, 119)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(132, 45)
        Me.Button3.TabIndex = 26
        Me.Button3.Text = "Get already scheduled"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'cmbtest
        '
        Me.cmbtest.Font = New System.Drawing.Font("Bodoni MT", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbtest.FormattingEnabled = True
        Me.cmbtest.Location = New System.Drawing.Point(6, 81)
        Me.cmbtest.Name = "cmbtest"
        Me.cmbtest.Size = New System.Drawing.Size(272, 24)
        Me.cmbtest.TabIndex = 13
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(6, 55)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(141, 23)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "Select Test Centre"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbtdate
        '
        Me.cmbtdate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbtdate.FormattingEnabled = True
        Me.cmbtdate.Location = New System.Drawing.Point(6, 29)
        Me.cmbtdate.Name = "cmbtdate"
        Me.cmbtdate.Size = New System.Drawing.Size(163, 23)
        Me.cmbtdate.TabIndex = 11
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(3, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(141, 23)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Select Test Date"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnscheduleR
        '
        Me.btnscheduleR.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnscheduleR.Location = New System.Drawing.Point(526, 126)
        Me.btnscheduleR.Name = "btnscheduleR"
        Me.btnscheduleR.Size = New System.Drawing.Size(379, 31)
        Me.btnscheduleR.TabIndex = 16
        Me.btnscheduleR.Text = "Schedule Remaining"
        Me.btnscheduleR.UseVisualStyleBackColor = True
        Me.btnscheduleR.Visible = False
        '
        'btnschedleN
        '
        Me.btnschedleN.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnschedleN.Location = New System.Drawing.Point(6, 122)
        Me.btnschedleN.Name = "btnschedleN"
        Me.btnschedleN.Size = New System.Drawing.Size(379, 31)
        Me.btnschedleN.TabIndex = 15
        Me.btnschedleN.Text = "Schedule New / Reschedule"
        Me.btnschedleN.UseVisualStyleBackColor = True
        Me.btnschedleN.Visible = False
        '
        'dgstatus
        '
        Me.dgstatus.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgstatus.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgstatus.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgstatus.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.column0, Me.Class5, Me.Class6, Me.Class7, Me.Class8, Me.Class9, Me.Class10, Me.Class11, Me.Class12, Me.class13, Me.total})
        Me.dgstatus.Dock = System.Windows.Forms.DockStyle.Top
        Me.dgstatus.Location = New System.Drawing.Point(0, 0)
        Me.dgstatus.Name = "dgstatus"
        Me.dgstatus.ReadOnly = True
        Me.dgstatus.RowHeadersVisible = False
        Me.dgstatus.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dgstatus.Size = New System.Drawing.Size(999, 116)
        Me.dgstatus.TabIndex = 0
        '
        'column0
        '
        Me.column0.HeaderText = ""
        Me.column0.Name = "column0"
        Me.column0.ReadOnly = True
        '
        'Class5
        '
        Me.Class5.HeaderText = "class5"
        Me.Class5.Name = "Class5"
        Me.Class5.ReadOnly = True
        '
        'Class6
        '
        Me.Class6.HeaderText = "class6"
        Me.Class6.Name = "Class6"
        Me.Class6.ReadOnly = True
        '
        'Class7
        '
        Me.Class7.HeaderText = "class7"
        Me.Class7.Name = "Class7"
        Me.Class7.ReadOnly = True
        '
        'Class8
        '
        Me.Class8.HeaderText = "class8"
        Me.Class8.Name = "Class8"
        Me.Class8.ReadOnly = True
        '
        'Class9
        '
        Me.Class9.HeaderText = "class9"
        Me.Class9.Name = "Class9"
        Me.Class9.ReadOnly = True
        '
        'Class10
        '
        Me.Class10.HeaderText = "class10"
        Me.Class10.Name = "Class10"
        Me.Class10.ReadOnly = True
        '
        'Class11
        '
        Me.Class11.HeaderText = "class11"
        Me.Class11.Name = "Class11"
        Me.Class11.ReadOnly = True
        '
        'Class12
        '
        Me.Class12.HeaderText = "class12"
        Me.Class12.Name = "Class12"
        Me.Class12.ReadOnly = True
        '
        'class13
        '
        Me.class13.HeaderText = "Class13"
        Me.class13.Name = "class13"
        Me.class13.ReadOnly = True
        '
        'total
        '
        Me.total.HeaderText = "Total"
        Me.total.Name = "total"
        Me.total.ReadOnly = True
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.Button1)
        Me.Panel5.Controls.Add(Me.Label4)
        Me.Panel5.Controls.Add(Me.sessions)
        Me.Panel5.Controls.Add(Me.Label3)
        Me.Panel5.Controls.Add(Me.availroom)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(36, 204)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(1290, 43)
        Me.Panel5.TabIndex = 5
        Me.Panel5.Visible = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.PeachPuff
        Me.Button1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.Indigo
        Me.Button1.Location = New System.Drawing.Point(847, 6)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(78, 31)
        Me.Button1.TabIndex = 23
        Me.Button1.Text = "Proceed"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Blue
        Me.Label4.Location = New System.Drawing.Point(333, 7)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(141, 23)
        Me.Label4.TabIndex = 16
        Me.Label4.Text = "Number of Sessions"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'sessions
        '
        Me.sessions.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sessions.Location = New System.Drawing.Point(480, 10)
        Me.sessions.Name = "sessions"
        Me.sessions.Size = New System.Drawing.Size(73, 21)
        Me.sessions.TabIndex = 18
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Blue
        Me.Label3.Location = New System.Drawing.Point(604, 7)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(141, 23)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "Rooms Available"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'availroom
        '
        Me.availroom.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.availroom.Location = New System.Drawing.Point(751, 9)
        Me.availroom.Name = "availroom"
        Me.availroom.Size = New System.Drawing.Size(73, 21)
        Me.availroom.TabIndex = 19
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.board)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel6.Location = New System.Drawing.Point(36, 247)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(1290, 303)
        Me.Panel6.TabIndex = 6
        '
        'board
        '
        Me.board.AllowUserToAddRows = False
        Me.board.AllowUserToDeleteRows = False
        Me.board.AllowUserToResizeColumns = False
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.board.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.board.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.board.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.roomno, Me.capacity, Me.roomname, Me.bclass5, Me.bclass6, Me.bclass7, Me.bclass8, Me.bclass9, Me.bclass10, Me.bclass11, Me.bclass12, Me.DataGridViewTextBoxColumn1, Me.ballocated, Me.bremain, Me.preference, Me.pattern, Me.omr1, Me.omr2})
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.board.DefaultCellStyle = DataGridViewCellStyle4
        Me.board.Dock = System.Windows.Forms.DockStyle.Top
        Me.board.Location = New System.Drawing.Point(0, 0)
        Me.board.Name = "board"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.board.RowHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.board.RowHeadersVisible = False
        Me.board.Size = New System.Drawing.Size(1290, 300)
        Me.board.TabIndex = 18
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.Button4)
        Me.Panel7.Controls.Add(Me.btnsave)
        Me.Panel7.Controls.Add(Me.Button2)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel7.Location = New System.Drawing.Point(36, 550)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(1290, 36)
        Me.Panel7.TabIndex = 7
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.AntiqueWhite
        Me.Button4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.ForeColor = System.Drawing.Color.Purple
        Me.Button4.Location = New System.Drawing.Point(637, 2)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(104, 31)
        Me.Button4.TabIndex = 27
        Me.Button4.Text = "Finalise Plan"
        Me.Button4.UseVisualStyleBackColor = False
        '
        'btnsave
        '
        Me.btnsave.BackColor = System.Drawing.Color.AntiqueWhite
        Me.btnsave.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnsave.ForeColor = System.Drawing.Color.Purple
        Me.btnsave.Location = New System.Drawing.Point(509, 3)
        Me.btnsave.Name = "btnsave"
        Me.btnsave.Size = New System.Drawing.Size(122, 31)
        Me.btnsave.TabIndex = 25
        Me.btnsave.Text = "Save Plan"
        Me.btnsave.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(840, 2)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(108, 31)
        Me.Button2.TabIndex = 24
        Me.Button2.Text = "Check Pattern"
        Me.Button2.UseVisualStyleBackColor = True
        Me.Button2.Visible = False
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.Panel9)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel8.Location = New System.Drawing.Point(36, 586)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(1290, 123)
        Me.Panel8.TabIndex = 8
        '
        'Panel9
        '
        Me.Panel9.Controls.Add(Me.Button5)
        Me.Panel9.Controls.Add(Me.Button13)
        Me.Panel9.Controls.Add(Me.Button14)
        Me.Panel9.Controls.Add(Me.Button12)
        Me.Panel9.Controls.Add(Me.Button6)
        Me.Panel9.Controls.Add(Me.Button11)
        Me.Panel9.Controls.Add(Me.Button7)
        Me.Panel9.Controls.Add(Me.Button9)
        Me.Panel9.Controls.Add(Me.Button10)
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel9.Location = New System.Drawing.Point(0, 0)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(1290, 63)
        Me.Panel9.TabIndex = 37
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.Bisque
        Me.Button5.Font = New System.Drawing.Font("Arial Black", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.ForeColor = System.Drawing.Color.DarkSlateBlue
        Me.Button5.Location = New System.Drawing.Point(121, 9)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(118, 51)
        Me.Button5.TabIndex = 28
        Me.Button5.Text = "Consolidated Main Door"
        Me.Button5.UseVisualStyleBackColor = False
        '
        'Button13
        '
        Me.Button13.BackColor = System.Drawing.Color.Bisque
        Me.Button13.Font = New System.Drawing.Font("Arial Black", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button13.ForeColor = System.Drawing.Color.DarkSlateBlue
        Me.Button13.Location = New System.Drawing.Point(1043, 9)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(108, 51)
        Me.Button13.TabIndex = 35
        Me.Button13.Text = "Send SMS"
        Me.Button13.UseVisualStyleBackColor = False
        '
        'Button14
        '
        Me.Button14.BackColor = System.Drawing.Color.Bisque
        Me.Button14.Font = New System.Drawing.Font("Arial Black", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button14.ForeColor = System.Drawing.Color.DarkSlateBlue
        Me.Button14.Location = New System.Drawing.Point(701, 9)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(108, 51)
        Me.Button14.TabIndex = 36
        Me.Button14.Text = "Attendance Session 1"
        Me.Button14.UseVisualStyleBackColor = False
        '
        'Button12
        '
        Me.Button12.BackColor = System.Drawing.Color.Bisque
        Me.Button12.Font = New System.Drawing.Font("Arial Black", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button12.ForeColor = System.Drawing.Color.DarkSlateBlue
        Me.Button12.Location = New System.Drawing.Point(929, 9)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(108, 51)
        Me.Button12.TabIndex = 34
        Me.Button12.Text = "Online Verification"
        Me.Button12.UseVisualStyleBackColor = False
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.Bisque
        Me.Button6.Font = New System.Drawing.Font("Arial Black", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.ForeColor = System.Drawing.Color.DarkSlateBlue
        Me.Button6.Location = New System.Drawing.Point(245, 9)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(108, 51)
        Me.Button6.TabIndex = 29
        Me.Button6.Text = "Main Door"
        Me.Button6.UseVisualStyleBackColor = False
        '
        'Button11
        '
        Me.Button11.BackColor = System.Drawing.Color.Bisque
        Me.Button11.Font = New System.Drawing.Font("Arial Black", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button11.ForeColor = System.Drawing.Color.DarkSlateBlue
        Me.Button11.Location = New System.Drawing.Point(817, 9)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(108, 51)
        Me.Button11.TabIndex = 33
        Me.Button11.Text = "Attendance Session 2"
        Me.Button11.UseVisualStyleBackColor = False
        '
        'Button7
        '
        Me.Button7.BackColor = System.Drawing.Color.Bisque
        Me.Button7.Font = New System.Drawing.Font("Arial Black", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7.ForeColor = System.Drawing.Color.DarkSlateBlue
        Me.Button7.Location = New System.Drawing.Point(359, 9)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(108, 51)
        Me.Button7.TabIndex = 29
        Me.Button7.Text = "Class Room Door"
        Me.Button7.UseVisualStyleBackColor = False
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.Color.Bisque
        Me.Button9.Font = New System.Drawing.Font("Arial Black", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button9.ForeColor = System.Drawing.Color.DarkSlateBlue
        Me.Button9.Location = New System.Drawing.Point(473, 9)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(108, 51)
        Me.Button9.TabIndex = 31
        Me.Button9.Text = "Seat Label       ( 8 x 2)"
        Me.Button9.UseVisualStyleBackColor = False
        '
        'Button10
        '
        Me.Button10.BackColor = System.Drawing.Color.Bisque
        Me.Button10.Font = New System.Drawing.Font("Arial Black", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button10.ForeColor = System.Drawing.Color.DarkSlateBlue
        Me.Button10.Location = New System.Drawing.Point(587, 9)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(108, 51)
        Me.Button10.TabIndex = 32
        Me.Button10.Text = "Control Sheet"
        Me.Button10.UseVisualStyleBackColor = False
        '
        'roomno
        '
        Me.roomno.HeaderText = "Slno"
        Me.roomno.Name = "roomno"
        Me.roomno.Width = 40
        '
        'capacity
        '
        Me.capacity.HeaderText = "Capacity"
        Me.capacity.Name = "capacity"
        Me.capacity.Width = 50
        '
        'roomname
        '
        Me.roomname.HeaderText = "RoomName"
        Me.roomname.Name = "roomname"
        Me.roomname.Width = 387
        '
        'bclass5
        '
        Me.bclass5.HeaderText = "Class5"
        Me.bclass5.Name = "bclass5"
        Me.bclass5.Width = 55
        '
        'bclass6
        '
        Me.bclass6.HeaderText = "Class6"
        Me.bclass6.Name = "bclass6"
        Me.bclass6.Width = 55
        '
        'bclass7
        '
        Me.bclass7.HeaderText = "Class7"
        Me.bclass7.Name = "bclass7"
        Me.bclass7.Width = 55
        '
        'bclass8
        '
        Me.bclass8.HeaderText = "Class8"
        Me.bclass8.Name = "bclass8"
        Me.bclass8.Width = 55
        '
        'bclass9
        '
        Me.bclass9.HeaderText = "Class9"
        Me.bclass9.Name = "bclass9"
        Me.bclass9.Width = 55
        '
        'bclass10
        '
        Me.bclass10.HeaderText = "class10"
        Me.bclass10.Name = "bclass10"
        Me.bclass10.Width = 55
        '
        'bclass11
        '
        Me.bclass11.HeaderText = "Class11"
        Me.bclass11.Name = "bclass11"
        Me.bclass11.Width = 55
        '
        'bclass12
        '
        Me.bclass12.HeaderText = "Class12"
        Me.bclass12.Name = "bclass12"
        Me.bclass12.Width = 55
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Class13"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.Width = 55
        '
        'ballocated
        '
        Me.ballocated.HeaderText = "Allocated"
        Me.ballocated.Name = "ballocated"
        Me.ballocated.Width = 80
        '
        'bremain
        '
        Me.bremain.HeaderText = "Remaining"
        Me.bremain.Name = "bremain"
        Me.bremain.Width = 80
        '
        'preference
        '
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.preference.DefaultCellStyle = DataGridViewCellStyle3
        Me.preference.HeaderText = "Preference"
        Me.preference.Items.AddRange(New Object() {"", "Ehallticket", "Enrolled", "Offline", "Online", "Matric"})
        Me.preference.Name = "preference"
        Me.preference.Width = 80
        '
        'pattern
        '
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pattern.DefaultCellStyle = DataGridViewCellStyle6
        Me.pattern.HeaderText = "Pattern"
        Me.pattern.Items.AddRange(New Object() {"", "1:1", "1:2", "Rnd", "Auto"})
        Me.pattern.Name = "pattern"
        Me.pattern.Width = 70
        '
        'omr1
        '
        Me.omr1.HeaderText = "Starting OMR (session1)"
        Me.omr1.Name = "omr1"
        '
        'omr2
        '
        Me.omr2.HeaderText = "Starting OMR (Session2)"
        Me.omr2.Name = "omr2"
        '
        'schedules1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Linen
        Me.ClientSize = New System.Drawing.Size(1362, 742)
        Me.Controls.Add(Me.Panel8)
        Me.Controls.Add(Me.Panel7)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "schedules1"
        Me.Text = "schedules1"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel4.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.dgstatus, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        CType(Me.board, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel7.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        Me.Panel9.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
