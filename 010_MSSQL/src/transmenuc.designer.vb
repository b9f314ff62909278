<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class transmenuc
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.lstat = New System.Windows.Forms.Label()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.lrby = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.cmbbatch = New System.Windows.Forms.ComboBox()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Cmbplan = New System.Windows.Forms.ComboBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.cmbprog = New System.Windows.Forms.ComboBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.cmbstudy = New System.Windows.Forms.ComboBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.lstatus = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.cmbmode = New System.Windows.Forms.ComboBox()
        Me.treason = New System.Windows.Forms.TextBox()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.lddate = New System.Windows.Forms.Label()
        Me.ldreply = New System.Windows.Forms.Label()
        Me.loldfeeplan = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.teno = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Button21 = New System.Windows.Forms.Button()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1016, 742)
        Me.Panel1.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.Button14)
        Me.GroupBox1.Controls.Add(Me.Button7)
        Me.GroupBox1.Controls.Add(Me.Button5)
        Me.GroupBox1.Controls.Add(Me.lstat)
        Me.GroupBox1.Controls.Add(Me.Button6)
        Me.GroupBox1.Controls.Add(Me.Label63)
        Me.GroupBox1.Controls.Add(Me.Label64)
        Me.GroupBox1.Controls.Add(Me.Label61)
        Me.GroupBox1.Controls.Add(Me.Label62)
        Me.GroupBox1.Controls.Add(Me.lrby)
        Me.GroupBox1.Controls.Add(Me.Label60)
        Me.GroupBox1.Controls.Add(Me.Button8)
        Me.GroupBox1.Controls.Add(Me.GroupBox5)
        Me.GroupBox1.Controls.Add(Me.Button12)
        Me.GroupBox1.Controls.Add(Me.Label67)
        Me.GroupBox1.Controls.Add(Me.Label59)
        Me.GroupBox1.Controls.Add(Me.lddate)
        Me.GroupBox1.Controls.Add(Me.ldreply)
        Me.GroupBox1.Controls.Add(Me.loldfeeplan)
        Me.GroupBox1.Controls.Add(Me.Label55)
        Me.GroupBox1.Controls.Add(Me.Label39)
        Me.GroupBox1.Controls.Add(Me.Label40)
        Me.GroupBox1.Controls.Add(Me.Label41)
        Me.GroupBox1.Controls.Add(Me.Label42)
        Me.GroupBox1.Controls.Add(Me.Label43)
        Me.GroupBox1.Controls.Add(Me.Label44)
        Me.GroupBox1.Controls.Add(Me.Label45)
        Me.GroupBox1.Controls.Add(Me.Label46)
        Me.GroupBox1.Controls.Add(Me.Label47)
        Me.GroupBox1.Controls.Add(Me.Label48)
        Me.GroupBox1.Controls.Add(Me.Label49)
        Me.GroupBox1.Controls.Add(Me.Label22)
        Me.GroupBox1.Controls.Add(Me.Label23)
        Me.GroupBox1.Controls.Add(Me.Label24)
        Me.GroupBox1.Controls.Add(Me.Label25)
        Me.GroupBox1.Controls.Add(Me.Label26)
        Me.GroupBox1.Controls.Add(Me.Label27)
        Me.GroupBox1.Controls.Add(Me.Label28)
        Me.GroupBox1.Controls.Add(Me.Label34)
        Me.GroupBox1.Controls.Add(Me.Label37)
        Me.GroupBox1.Controls.Add(Me.Label38)
        Me.GroupBox1.Controls.Add(Me.Button4)
        Me.GroupBox1.Controls.Add(Me.teno)
        Me.GroupBox1.Controls.Add(Me.Label21)
        Me.GroupBox1.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBox1.Location = New System.Drawing.Point(3, 187)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1010, 373)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        '
        'Button14
        '
        Me.Button14.BackColor = System.Drawing.Color.Lavender
        Me.Button14.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button14.ForeColor = System.Drawing.Color.Navy
        Me.Button14.Location = New System.Drawing.Point(839, 182)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(165, 30)
        Me.Button14.TabIndex = 168
        Me.Button14.Text = "Redo"
        Me.Button14.UseVisualStyleBackColor = False
        Me.Button14.Visible = False
        '
        'Button7
        '
        Me.Button7.BackColor = System.Drawing.Color.Lavender
        Me.Button7.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7.ForeColor = System.Drawing.Color.Navy
        Me.Button7.Location = New System.Drawing.Point(839, 218)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(165, 30)
        Me.Button7.TabIndex = 167
        Me.Button7.Text = "Reprint Report"
        Me.Button7.UseVisualStyleBackColor = False
        Me.Button7.Visible = False
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.Lavender
        Me.Button5.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.ForeColor = System.Drawing.Color.Navy
        Me.Button5.Location = New System.Drawing.Point(839, 335)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(165, 30)
        Me.Button5.TabIndex = 13
        Me.Button5.Text = "Finalise Transfer"
        Me.Button5.UseVisualStyleBackColor = False
        Me.Button5.Visible = False
        '
        'lstat
        '
        Me.lstat.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstat.ForeColor = System.Drawing.Color.Navy
        Me.lstat.Location = New System.Drawing.Point(515, 196)
        Me.lstat.Name = "lstat"
        Me.lstat.Size = New System.Drawing.Size(307, 53)
        Me.lstat.TabIndex = 166
        Me.lstat.Text = "."
        Me.lstat.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.Lavender
        Me.Button6.Enabled = False
        Me.Button6.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.ForeColor = System.Drawing.Color.Navy
        Me.Button6.Location = New System.Drawing.Point(839, 305)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(165, 30)
        Me.Button6.TabIndex = 12
        Me.Button6.Text = "Show New Fee"
        Me.Button6.UseVisualStyleBackColor = False
        '
        'Label63
        '
        Me.Label63.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label63.Location = New System.Drawing.Point(596, 49)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(346, 19)
        Me.Label63.TabIndex = 164
        Me.Label63.Text = "Not Available"
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label64
        '
        Me.Label64.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.ForeColor = System.Drawing.Color.Blue
        Me.Label64.Location = New System.Drawing.Point(492, 49)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(98, 19)
        Me.Label64.TabIndex = 163
        Me.Label64.Text = "Batch Studying"
        Me.Label64.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label61
        '
        Me.Label61.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.ForeColor = System.Drawing.Color.Blue
        Me.Label61.Location = New System.Drawing.Point(613, 338)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(100, 19)
        Me.Label61.TabIndex = 162
        Me.Label61.Text = "Not Available"
        Me.Label61.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label62
        '
        Me.Label62.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.ForeColor = System.Drawing.Color.Blue
        Me.Label62.Location = New System.Drawing.Point(520, 338)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(87, 19)
        Me.Label62.TabIndex = 161
        Me.Label62.Text = "Approved by"
        Me.Label62.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lrby
        '
        Me.lrby.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lrby.ForeColor = System.Drawing.Color.Blue
        Me.lrby.Location = New System.Drawing.Point(613, 315)
        Me.lrby.Name = "lrby"
        Me.lrby.Size = New System.Drawing.Size(100, 19)
        Me.lrby.TabIndex = 160
        Me.lrby.Text = "Not Available"
        Me.lrby.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label60
        '
        Me.Label60.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.ForeColor = System.Drawing.Color.Blue
        Me.Label60.Location = New System.Drawing.Point(520, 315)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(87, 19)
        Me.Label60.TabIndex = 159
        Me.Label60.Text = "Raised by"
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button8
        '
        Me.Button8.BackColor = System.Drawing.Color.Lavender
        Me.Button8.Enabled = False
        Me.Button8.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button8.ForeColor = System.Drawing.Color.Navy
        Me.Button8.Location = New System.Drawing.Point(839, 275)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(165, 30)
        Me.Button8.TabIndex = 11
        Me.Button8.Text = "Save  Request"
        Me.Button8.UseVisualStyleBackColor = False
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.cmbbatch)
        Me.GroupBox5.Controls.Add(Me.Label58)
        Me.GroupBox5.Controls.Add(Me.Cmbplan)
        Me.GroupBox5.Controls.Add(Me.Label56)
        Me.GroupBox5.Controls.Add(Me.cmbprog)
        Me.GroupBox5.Controls.Add(Me.Label53)
        Me.GroupBox5.Controls.Add(Me.cmbstudy)
        Me.GroupBox5.Controls.Add(Me.Label54)
        Me.GroupBox5.Controls.Add(Me.Label51)
        Me.GroupBox5.Controls.Add(Me.lstatus)
        Me.GroupBox5.Controls.Add(Me.Label50)
        Me.GroupBox5.Controls.Add(Me.cmbmode)
        Me.GroupBox5.Controls.Add(Me.treason)
        Me.GroupBox5.Location = New System.Drawing.Point(9, 196)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(505, 171)
        Me.GroupBox5.TabIndex = 111
        Me.GroupBox5.TabStop = False
        '
        'cmbbatch
        '
        Me.cmbbatch.Enabled = False
        Me.cmbbatch.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbbatch.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmbbatch.FormattingEnabled = True
        Me.cmbbatch.Location = New System.Drawing.Point(122, 90)
        Me.cmbbatch.Name = "cmbbatch"
        Me.cmbbatch.Size = New System.Drawing.Size(374, 23)
        Me.cmbbatch.TabIndex = 7
        '
        'Label58
        '
        Me.Label58.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.ForeColor = System.Drawing.Color.Blue
        Me.Label58.Location = New System.Drawing.Point(16, 91)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(105, 19)
        Me.Label58.TabIndex = 110
        Me.Label58.Text = "Batch"
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Cmbplan
        '
        Me.Cmbplan.Enabled = False
        Me.Cmbplan.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmbplan.ForeColor = System.Drawing.Color.MediumBlue
        Me.Cmbplan.FormattingEnabled = True
        Me.Cmbplan.Location = New System.Drawing.Point(122, 65)
        Me.Cmbplan.Name = "Cmbplan"
        Me.Cmbplan.Size = New System.Drawing.Size(374, 23)
        Me.Cmbplan.TabIndex = 6
        '
        'Label56
        '
        Me.Label56.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.ForeColor = System.Drawing.Color.Blue
        Me.Label56.Location = New System.Drawing.Point(16, 66)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(105, 19)
        Me.Label56.TabIndex = 108
        Me.Label56.Text = "Fee Plan "
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbprog
        '
        Me.cmbprog.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbprog.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmbprog.FormattingEnabled = True
        Me.cmbprog.Location = New System.Drawing.Point(122, 40)
        Me.cmbprog.Name = "cmbprog"
        Me.cmbprog.Size = New System.Drawing.Size(374, 23)
        Me.cmbprog.TabIndex = 5
        '
        'Label53
        '
        Me.Label53.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.ForeColor = System.Drawing.Color.Blue
        Me.Label53.Location = New System.Drawing.Point(16, 41)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(105, 19)
        Me.Label53.TabIndex = 106
        Me.Label53.Text = "Program Needed"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbstudy
        '
        Me.cmbstudy.Enabled = False
        Me.cmbstudy.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbstudy.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmbstudy.FormattingEnabled = True
        Me.cmbstudy.Location = New System.Drawing.Point(122, 15)
        Me.cmbstudy.Name = "cmbstudy"
        Me.cmbstudy.Size = New System.Drawing.Size(247, 23)
        Me.cmbstudy.TabIndex = 4
        '
        'Label54
        '
        Me.Label54.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.ForeColor = System.Drawing.Color.Blue
        Me.Label54.Location = New System.Drawing.Point(16, 16)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(105, 19)
        Me.Label54.TabIndex = 85
        Me.Label54.Text = "Transfer Need to"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label51
        '
        Me.Label51.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.ForeColor = System.Drawing.Color.Blue
        Me.Label51.Location = New System.Drawing.Point(13, 141)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(108, 19)
        Me.Label51.TabIndex = 87
        Me.Label51.Text = "Transfer Mode"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lstatus
        '
        Me.lstatus.BackColor = System.Drawing.Color.LightYellow
        Me.lstatus.Location = New System.Drawing.Point(387, 10)
        Me.lstatus.Name = "lstatus"
        Me.lstatus.Size = New System.Drawing.Size(109, 27)
        Me.lstatus.TabIndex = 102
        '
        'Label50
        '
        Me.Label50.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.ForeColor = System.Drawing.Color.Blue
        Me.Label50.Location = New System.Drawing.Point(16, 116)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(105, 19)
        Me.Label50.TabIndex = 92
        Me.Label50.Text = "Reason"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbmode
        '
        Me.cmbmode.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbmode.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmbmode.FormattingEnabled = True
        Me.cmbmode.Items.AddRange(New Object() {"Full Fee already cleared", "Full Fee will be cleared  before transfer", "PDCs are payable at par and will be transferred", "PDCs will be repalced by the student on approval"})
        Me.cmbmode.Location = New System.Drawing.Point(122, 139)
        Me.cmbmode.Name = "cmbmode"
        Me.cmbmode.Size = New System.Drawing.Size(374, 23)
        Me.cmbmode.TabIndex = 9
        '
        'treason
        '
        Me.treason.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.treason.ForeColor = System.Drawing.Color.MediumBlue
        Me.treason.Location = New System.Drawing.Point(122, 115)
        Me.treason.Name = "treason"
        Me.treason.Size = New System.Drawing.Size(374, 21)
        Me.treason.TabIndex = 8
        '
        'Button12
        '
        Me.Button12.BackColor = System.Drawing.Color.Lavender
        Me.Button12.Enabled = False
        Me.Button12.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button12.ForeColor = System.Drawing.Color.Navy
        Me.Button12.Location = New System.Drawing.Point(839, 248)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(165, 27)
        Me.Button12.TabIndex = 10
        Me.Button12.Text = "Cancel Request"
        Me.Button12.UseVisualStyleBackColor = False
        Me.Button12.Visible = False
        '
        'Label67
        '
        Me.Label67.BackColor = System.Drawing.Color.LightBlue
        Me.Label67.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label67.ForeColor = System.Drawing.Color.Navy
        Me.Label67.Location = New System.Drawing.Point(496, 173)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(170, 20)
        Me.Label67.TabIndex = 107
        Me.Label67.Text = "Date Replied"
        Me.Label67.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label59
        '
        Me.Label59.BackColor = System.Drawing.Color.LightBlue
        Me.Label59.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.ForeColor = System.Drawing.Color.Navy
        Me.Label59.Location = New System.Drawing.Point(393, 173)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(113, 20)
        Me.Label59.TabIndex = 106
        Me.Label59.Text = "STATUS"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lddate
        '
        Me.lddate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lddate.ForeColor = System.Drawing.Color.Navy
        Me.lddate.Location = New System.Drawing.Point(515, 249)
        Me.lddate.Name = "lddate"
        Me.lddate.Size = New System.Drawing.Size(307, 20)
        Me.lddate.TabIndex = 104
        Me.lddate.Text = "."
        Me.lddate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ldreply
        '
        Me.ldreply.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ldreply.ForeColor = System.Drawing.Color.Navy
        Me.ldreply.Location = New System.Drawing.Point(517, 269)
        Me.ldreply.Name = "ldreply"
        Me.ldreply.Size = New System.Drawing.Size(305, 45)
        Me.ldreply.TabIndex = 103
        Me.ldreply.Text = "."
        Me.ldreply.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'loldfeeplan
        '
        Me.loldfeeplan.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.loldfeeplan.ForeColor = System.Drawing.Color.MediumBlue
        Me.loldfeeplan.Location = New System.Drawing.Point(517, 143)
        Me.loldfeeplan.Name = "loldfeeplan"
        Me.loldfeeplan.Size = New System.Drawing.Size(368, 19)
        Me.loldfeeplan.TabIndex = 99
        Me.loldfeeplan.Text = "Not Available"
        Me.loldfeeplan.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label55
        '
        Me.Label55.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.ForeColor = System.Drawing.Color.Blue
        Me.Label55.Location = New System.Drawing.Point(424, 143)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(87, 19)
        Me.Label55.TabIndex = 98
        Me.Label55.Text = "Feeplan Code"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label39
        '
        Me.Label39.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label39.Location = New System.Drawing.Point(637, 124)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(269, 19)
        Me.Label39.TabIndex = 63
        Me.Label39.Text = "Not Available"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label40
        '
        Me.Label40.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label40.Location = New System.Drawing.Point(637, 105)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(269, 19)
        Me.Label40.TabIndex = 62
        Me.Label40.Text = "Not Available"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label41
        '
        Me.Label41.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label41.Location = New System.Drawing.Point(637, 86)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(269, 19)
        Me.Label41.TabIndex = 61
        Me.Label41.Text = "Not Available"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label42
        '
        Me.Label42.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label42.Location = New System.Drawing.Point(442, 124)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(189, 19)
        Me.Label42.TabIndex = 60
        Me.Label42.Text = "Not Available"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label43
        '
        Me.Label43.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label43.Location = New System.Drawing.Point(442, 105)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(189, 19)
        Me.Label43.TabIndex = 59
        Me.Label43.Text = "Not Available"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label44
        '
        Me.Label44.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label44.Location = New System.Drawing.Point(442, 86)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(189, 19)
        Me.Label44.TabIndex = 58
        Me.Label44.Text = "Not Available"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label45
        '
        Me.Label45.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label45.Location = New System.Drawing.Point(596, 30)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(346, 19)
        Me.Label45.TabIndex = 57
        Me.Label45.Text = "Not Available"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label46
        '
        Me.Label46.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label46.Location = New System.Drawing.Point(596, 11)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(346, 19)
        Me.Label46.TabIndex = 56
        Me.Label46.Text = "Not Available"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label47
        '
        Me.Label47.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.ForeColor = System.Drawing.Color.Blue
        Me.Label47.Location = New System.Drawing.Point(421, 62)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(90, 19)
        Me.Label47.TabIndex = 55
        Me.Label47.Text = "Contact Details"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label48
        '
        Me.Label48.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.ForeColor = System.Drawing.Color.Blue
        Me.Label48.Location = New System.Drawing.Point(492, 30)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(98, 19)
        Me.Label48.TabIndex = 54
        Me.Label48.Text = "Centre Studying"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label49
        '
        Me.Label49.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.ForeColor = System.Drawing.Color.Blue
        Me.Label49.Location = New System.Drawing.Point(478, 11)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(112, 19)
        Me.Label49.TabIndex = 53
        Me.Label49.Text = "Program Studying"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label22.Location = New System.Drawing.Point(274, 176)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(87, 19)
        Me.Label22.TabIndex = 44
        Me.Label22.Text = "Not Available"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label23.Location = New System.Drawing.Point(75, 176)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(194, 19)
        Me.Label23.TabIndex = 43
        Me.Label23.Text = "Not Available"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label24.Location = New System.Drawing.Point(75, 157)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(286, 19)
        Me.Label24.TabIndex = 42
        Me.Label24.Text = "Not Available"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label25.Location = New System.Drawing.Point(75, 138)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(286, 19)
        Me.Label25.TabIndex = 41
        Me.Label25.Text = "Not Available"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label26.Location = New System.Drawing.Point(75, 119)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(286, 19)
        Me.Label26.TabIndex = 40
        Me.Label26.Text = "Not Available"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label27.Location = New System.Drawing.Point(157, 81)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(279, 19)
        Me.Label27.TabIndex = 39
        Me.Label27.Text = "Not Available"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label28.Location = New System.Drawing.Point(157, 62)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(266, 19)
        Me.Label28.TabIndex = 38
        Me.Label28.Text = "Not Available"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label34
        '
        Me.Label34.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.Blue
        Me.Label34.Location = New System.Drawing.Point(11, 100)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(140, 19)
        Me.Label34.TabIndex = 37
        Me.Label34.Text = "Communication Address"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label37
        '
        Me.Label37.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.Blue
        Me.Label37.Location = New System.Drawing.Point(48, 81)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(103, 19)
        Me.Label37.TabIndex = 36
        Me.Label37.Text = "Father's  Name"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label38
        '
        Me.Label38.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.Blue
        Me.Label38.Location = New System.Drawing.Point(20, 62)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(131, 19)
        Me.Label38.TabIndex = 35
        Me.Label38.Text = "Name of the Student"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.Lavender
        Me.Button4.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.ForeColor = System.Drawing.Color.Navy
        Me.Button4.Location = New System.Drawing.Point(331, 13)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(122, 33)
        Me.Button4.TabIndex = 3
        Me.Button4.Text = "Proceed"
        Me.Button4.UseVisualStyleBackColor = False
        '
        'teno
        '
        Me.teno.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.teno.ForeColor = System.Drawing.Color.Navy
        Me.teno.Location = New System.Drawing.Point(172, 19)
        Me.teno.Name = "teno"
        Me.teno.Size = New System.Drawing.Size(148, 21)
        Me.teno.TabIndex = 2
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Blue
        Me.Label21.Location = New System.Drawing.Point(20, 20)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(151, 19)
        Me.Label21.TabIndex = 21
        Me.Label21.Text = "Enter the Enrollment"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Button21)
        Me.Panel2.Controls.Add(Me.Label57)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1016, 50)
        Me.Panel2.TabIndex = 0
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
        Me.Button21.TabIndex = 3
        Me.Button21.Text = "Close"
        Me.Button21.UseVisualStyleBackColor = False
        '
        'Label57
        '
        Me.Label57.BackColor = System.Drawing.Color.Navy
        Me.Label57.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label57.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.ForeColor = System.Drawing.Color.GhostWhite
        Me.Label57.Location = New System.Drawing.Point(0, 0)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(1016, 50)
        Me.Label57.TabIndex = 2
        Me.Label57.Text = " T R A N S F E R  "
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'transmenuc
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Lavender
        Me.ClientSize = New System.Drawing.Size(1016, 742)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "transmenuc"
        Me.Text = "transmenuc"
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
