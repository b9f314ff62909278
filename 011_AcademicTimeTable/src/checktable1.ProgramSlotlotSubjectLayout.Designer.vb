Partial Class checktable1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Size = New System.Drawing.Size(370, 265)
        Me.GroupBox18.TabIndex = 21
        Me.GroupBox18.TabStop = False
        Me.GroupBox18.Text = "Batch Lot Detail"
        '
        'cblot3
        '
        Me.cblot3.DropDownHeight = 100
        Me.cblot3.FormattingEnabled = True
        Me.cblot3.IntegralHeight = False
        Me.cblot3.ItemHeight = 15
        Me.cblot3.Location = New System.Drawing.Point(142, 42)
        Me.cblot3.MaxDropDownItems = 5
        Me.cblot3.Name = "cblot3"
        Me.cblot3.Size = New System.Drawing.Size(156, 23)
        Me.cblot3.TabIndex = 39
        '
        'cpc3
        '
        Me.cpc3.DropDownHeight = 100
        Me.cpc3.FormattingEnabled = True
        Me.cpc3.IntegralHeight = False
        Me.cpc3.ItemHeight = 15
        Me.cpc3.Location = New System.Drawing.Point(142, 97)
        Me.cpc3.MaxDropDownItems = 5
        Me.cpc3.Name = "cpc3"
        Me.cpc3.Size = New System.Drawing.Size(156, 23)
        Me.cpc3.TabIndex = 38
        '
        'Label52
        '
        Me.Label52.ForeColor = System.Drawing.Color.Yellow
        Me.Label52.Location = New System.Drawing.Point(10, 100)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(133, 19)
        Me.Label52.TabIndex = 37
        Me.Label52.Text = "Program  code"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button18
        '
        Me.Button18.BackColor = System.Drawing.Color.Yellow
        Me.Button18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button18.ForeColor = System.Drawing.Color.DarkGreen
        Me.Button18.Location = New System.Drawing.Point(231, 233)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(71, 31)
        Me.Button18.TabIndex = 36
        Me.Button18.Text = "Insert"
        Me.Button18.UseVisualStyleBackColor = False
        '
        'cpplot4
        '
        Me.cpplot4.FormattingEnabled = True
        Me.cpplot4.Location = New System.Drawing.Point(141, 206)
        Me.cpplot4.Name = "cpplot4"
        Me.cpplot4.Size = New System.Drawing.Size(156, 23)
        Me.cpplot4.TabIndex = 35
        '
        'Label53
        '
        Me.Label53.ForeColor = System.Drawing.Color.Yellow
        Me.Label53.Location = New System.Drawing.Point(9, 209)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(133, 19)
        Me.Label53.TabIndex = 34
        Me.Label53.Text = "Phase plan lot"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tavgw
        '
        Me.tavgw.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tavgw.ForeColor = System.Drawing.Color.DarkRed
        Me.tavgw.Location = New System.Drawing.Point(141, 180)
        Me.tavgw.Name = "tavgw"
        Me.tavgw.Size = New System.Drawing.Size(156, 21)
        Me.tavgw.TabIndex = 33
        '
        'Label54
        '
        Me.Label54.ForeColor = System.Drawing.Color.Yellow
        Me.Label54.Location = New System.Drawing.Point(9, 183)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(133, 19)
        Me.Label54.TabIndex = 32
        Me.Label54.Text = "Avg. days in a week"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tavgh
        '
        Me.tavgh.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tavgh.ForeColor = System.Drawing.Color.DarkRed
        Me.tavgh.Location = New System.Drawing.Point(141, 154)
        Me.tavgh.Name = "tavgh"
        Me.tavgh.Size = New System.Drawing.Size(156, 21)
        Me.tavgh.TabIndex = 31
        '
        'Label55
        '
        Me.Label55.ForeColor = System.Drawing.Color.Yellow
        Me.Label55.Location = New System.Drawing.Point(9, 157)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(133, 19)
        Me.Label55.TabIndex = 30
        Me.Label55.Text = "Avg. Hrs. in a day"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cslot3
        '
        Me.cslot3.FormattingEnabled = True
        Me.cslot3.Location = New System.Drawing.Point(141, 125)
        Me.cslot3.Name = "cslot3"
        Me.cslot3.Size = New System.Drawing.Size(156, 23)
        Me.cslot3.TabIndex = 29
        '
        'Label56
        '
        Me.Label56.ForeColor = System.Drawing.Color.Yellow
        Me.Label56.Location = New System.Drawing.Point(9, 128)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(133, 19)
        Me.Label56.TabIndex = 28
        Me.Label56.Text = "Slot lot"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label57
        '
        Me.Label57.ForeColor = System.Drawing.Color.Yellow
        Me.Label57.Location = New System.Drawing.Point(9, 46)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(133, 19)
        Me.Label57.TabIndex = 26
        Me.Label57.Text = "Batch lot"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtp14
        '
        Me.dtp14.Location = New System.Drawing.Point(141, 70)
        Me.dtp14.Name = "dtp14"
        Me.dtp14.Size = New System.Drawing.Size(156, 21)
        Me.dtp14.TabIndex = 25
        '
        'Label58
        '
        Me.Label58.ForeColor = System.Drawing.Color.Yellow
        Me.Label58.Location = New System.Drawing.Point(9, 70)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(133, 19)
        Me.Label58.TabIndex = 24
        Me.Label58.Text = "Start date"
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lstudy12
        '
        Me.lstudy12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstudy12.Location = New System.Drawing.Point(141, 19)
        Me.lstudy12.Name = "lstudy12"
        Me.lstudy12.Size = New System.Drawing.Size(159, 19)
        Me.lstudy12.TabIndex = 21
        Me.lstudy12.Text = "."
        '
        'Label60
        '
        Me.Label60.ForeColor = System.Drawing.Color.Yellow
        Me.Label60.Location = New System.Drawing.Point(9, 19)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(133, 19)
        Me.Label60.TabIndex = 20
        Me.Label60.Text = "Study centre code"
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox17
        '
        Me.GroupBox17.Dock = System.Windows.Forms.DockStyle.Right
        Me.GroupBox17.Enabled = False
        Me.GroupBox17.Location = New System.Drawing.Point(715, 0)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(324, 272)
        Me.GroupBox17.TabIndex = 8
        Me.GroupBox17.TabStop = False
        Me.GroupBox17.Text = "GroupBox17"
        '
        'GroupBox19
        '
        Me.GroupBox19.Controls.Add(Me.cpplot3)
        Me.GroupBox19.Controls.Add(Me.cclass3)
        Me.GroupBox19.Controls.Add(Me.ctplot3)
        Me.GroupBox19.Controls.Add(Me.csccode3)
        Me.GroupBox19.Controls.Add(Me.Label45)
        Me.GroupBox19.Controls.Add(Me.Button17)
        Me.GroupBox19.Controls.Add(Me.tnoh3)
        Me.GroupBox19.Controls.Add(Me.Label47)
        Me.GroupBox19.Controls.Add(Me.cpname3)
        Me.GroupBox19.Controls.Add(Me.Label48)
        Me.GroupBox19.Controls.Add(Me.Label49)
        Me.GroupBox19.Controls.Add(Me.Label50)
        Me.GroupBox19.Controls.Add(Me.Label51)
        Me.GroupBox19.Dock = System.Windows.Forms.DockStyle.Left
        Me.GroupBox19.Enabled = False
        Me.GroupBox19.ForeColor = System.Drawing.Color.Yellow
        Me.GroupBox19.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.Size = New System.Drawing.Size(330, 272)
        Me.GroupBox19.TabIndex = 6
        Me.GroupBox19.TabStop = False
        Me.GroupBox19.Text = "Phase plan code"
        '
        'cpplot3
        '
        Me.cpplot3.FormattingEnabled = True
        Me.cpplot3.Location = New System.Drawing.Point(107, 126)
        Me.cpplot3.Name = "cpplot3"
        Me.cpplot3.Size = New System.Drawing.Size(156, 23)
        Me.cpplot3.TabIndex = 71
        '
        'cclass3
        '
        Me.cclass3.DropDownHeight = 100
        Me.cclass3.FormattingEnabled = True
        Me.cclass3.IntegralHeight = False
        Me.cclass3.ItemHeight = 15
        Me.cclass3.Location = New System.Drawing.Point(107, 17)
        Me.cclass3.MaxDropDownItems = 5
        Me.cclass3.Name = "cclass3"
        Me.cclass3.Size = New System.Drawing.Size(156, 23)
        Me.cclass3.TabIndex = 70
        '
        'ctplot3
        '
        Me.ctplot3.DropDownHeight = 100
        Me.ctplot3.FormattingEnabled = True
        Me.ctplot3.IntegralHeight = False
        Me.ctplot3.ItemHeight = 15
        Me.ctplot3.Location = New System.Drawing.Point(107, 72)
        Me.ctplot3.MaxDropDownItems = 5
        Me.ctplot3.Name = "ctplot3"
        Me.ctplot3.Size = New System.Drawing.Size(156, 23)
        Me.ctplot3.TabIndex = 69
        '
        'csccode3
        '
        Me.csccode3.DropDownHeight = 100
        Me.csccode3.FormattingEnabled = True
        Me.csccode3.IntegralHeight = False
        Me.csccode3.ItemHeight = 15
        Me.csccode3.Location = New System.Drawing.Point(107, 45)
        Me.csccode3.MaxDropDownItems = 5
        Me.csccode3.Name = "csccode3"
        Me.csccode3.Size = New System.Drawing.Size(156, 23)
        Me.csccode3.TabIndex = 68
        '
        'Label45
        '
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(15, 74)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(94, 19)
        Me.Label45.TabIndex = 67
        Me.Label45.Text = "Topic lot"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button17
        '
        Me.Button17.BackColor = System.Drawing.Color.Yellow
        Me.Button17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button17.ForeColor = System.Drawing.Color.DarkGreen
        Me.Button17.Location = New System.Drawing.Point(232, 228)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(71, 31)
        Me.Button17.TabIndex = 66
        Me.Button17.Text = "Insert"
        Me.Button17.UseVisualStyleBackColor = False
        '
        'tnoh3
        '
        Me.tnoh3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tnoh3.ForeColor = System.Drawing.Color.DarkRed
        Me.tnoh3.Location = New System.Drawing.Point(107, 153)
        Me.tnoh3.Name = "tnoh3"
        Me.tnoh3.Size = New System.Drawing.Size(156, 21)
        Me.tnoh3.TabIndex = 65
        '
        'Label47
        '
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(14, 156)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(94, 19)
        Me.Label47.TabIndex = 64
        Me.Label47.Text = "No. of hours"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cpname3
        '
        Me.cpname3.FormattingEnabled = True
        Me.cpname3.Location = New System.Drawing.Point(107, 99)
        Me.cpname3.Name = "cpname3"
        Me.cpname3.Size = New System.Drawing.Size(156, 23)
        Me.cpname3.TabIndex = 63
        '
        'Label48
        '
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(14, 102)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(94, 19)
        Me.Label48.TabIndex = 62
        Me.Label48.Text = "Phase name"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label49
        '
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(14, 50)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(94, 19)
        Me.Label49.TabIndex = 61
        Me.Label49.Text = "Subject code"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label50
        '
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(14, 127)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(94, 19)
        Me.Label50.TabIndex = 60
        Me.Label50.Text = "Phase plan lot"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label51
        '
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(14, 23)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(94, 19)
        Me.Label51.TabIndex = 59
        Me.Label51.Text = "Class"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TabPage6
        '
        Me.TabPage6.BackColor = System.Drawing.Color.DarkGreen
        Me.TabPage6.Controls.Add(Me.GroupBox22)
        Me.TabPage6.Controls.Add(Me.GroupBox20)
        Me.TabPage6.Controls.Add(Me.GroupBox21)
        Me.TabPage6.ForeColor = System.Drawing.Color.Yellow
        Me.TabPage6.Location = New System.Drawing.Point(4, 24)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(1039, 272)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "Programcode"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'GroupBox22
        '
        Me.GroupBox22.Enabled = False
        Me.GroupBox22.Location = New System.Drawing.Point(331, 7)
        Me.GroupBox22.Name = "GroupBox22"
        Me.GroupBox22.Size = New System.Drawing.Size(378, 265)
        Me.GroupBox22.TabIndex = 24
        Me.GroupBox22.TabStop = False
        Me.GroupBox22.Text = "GroupBox22"
        '
        'GroupBox20
        '
        Me.GroupBox20.Controls.Add(Me.cblot4)
        Me.GroupBox20.Controls.Add(Me.cpc4)
        Me.GroupBox20.Controls.Add(Me.Label59)
        Me.GroupBox20.Controls.Add(Me.Button22)
        Me.GroupBox20.Controls.Add(Me.cpplot5)
        Me.GroupBox20.Controls.Add(Me.Label61)
        Me.GroupBox20.Controls.Add(Me.tavgw1)
        Me.GroupBox20.Controls.Add(Me.Label62)
        Me.GroupBox20.Controls.Add(Me.tavgh1)
        Me.GroupBox20.Controls.Add(Me.Label64)
        Me.GroupBox20.Controls.Add(Me.cslot4)
        Me.GroupBox20.Controls.Add(Me.Label73)
        Me.GroupBox20.Controls.Add(Me.Label74)
        Me.GroupBox20.Controls.Add(Me.dtp15)
        Me.GroupBox20.Controls.Add(Me.Label75)
        Me.GroupBox20.Controls.Add(Me.lstudy13)
        Me.GroupBox20.Controls.Add(Me.Label77)
        Me.GroupBox20.Dock = System.Windows.Forms.DockStyle.Left
        Me.GroupBox20.Enabled = False
        Me.GroupBox20.ForeColor = System.Drawing.Color.Yellow
        Me.GroupBox20.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox20.Name = "GroupBox20"
        Me.GroupBox20.Size = New System.Drawing.Size(322, 272)
        Me.GroupBox20.TabIndex = 24
        Me.GroupBox20.TabStop = False
        Me.GroupBox20.Text = "Batch Lot Detail"
        '
        'cblot4
        '
        Me.cblot4.DropDownHeight = 100
        Me.cblot4.FormattingEnabled = True
        Me.cblot4.IntegralHeight = False
        Me.cblot4.ItemHeight = 15
        Me.cblot4.Location = New System.Drawing.Point(142, 42)
        Me.cblot4.MaxDropDownItems = 5
        Me.cblot4.Name = "cblot4"
        Me.cblot4.Size = New System.Drawing.Size(156, 23)
        Me.cblot4.TabIndex = 39
        '
        'cpc4
        '
        Me.cpc4.DropDownHeight = 100
        Me.cpc4.FormattingEnabled = True
        Me.cpc4.IntegralHeight = False
        Me.cpc4.ItemHeight = 15
        Me.cpc4.Location = New System.Drawing.Point(142, 97)
        Me.cpc4.MaxDropDownItems = 5
        Me.cpc4.Name = "cpc4"
        Me.cpc4.Size = New System.Drawing.Size(156, 23)
        Me.cpc4.TabIndex = 38
        '
        'Label59
        '
        Me.Label59.ForeColor = System.Drawing.Color.Yellow
        Me.Label59.Location = New System.Drawing.Point(10, 100)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(133, 19)
        Me.Label59.TabIndex = 37
        Me.Label59.Text = "Program  code"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button22
        '
        Me.Button22.BackColor = System.Drawing.Color.Yellow
        Me.Button22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button22.ForeColor = System.Drawing.Color.DarkGreen
        Me.Button22.Location = New System.Drawing.Point(231, 233)
        Me.Button22.Name = "Button22"
        Me.Button22.Size = New System.Drawing.Size(71, 31)
        Me.Button22.TabIndex = 36
        Me.Button22.Text = "Insert"
        Me.Button22.UseVisualStyleBackColor = False
        '
        'cpplot5
        '
        Me.cpplot5.FormattingEnabled = True
        Me.cpplot5.Location = New System.Drawing.Point(141, 206)
        Me.cpplot5.Name = "cpplot5"
        Me.cpplot5.Size = New System.Drawing.Size(156, 23)
        Me.cpplot5.TabIndex = 35
        '
        'Label61
        '
        Me.Label61.ForeColor = System.Drawing.Color.Yellow
        Me.Label61.Location = New System.Drawing.Point(9, 209)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(133, 19)
        Me.Label61.TabIndex = 34
        Me.Label61.Text = "Phase plan lot"
        Me.Label61.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tavgw1
        '
        Me.tavgw1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tavgw1.ForeColor = System.Drawing.Color.DarkRed
        Me.tavgw1.Location = New System.Drawing.Point(141, 180)
        Me.tavgw1.Name = "tavgw1"
        Me.tavgw1.Size = New System.Drawing.Size(156, 21)
        Me.tavgw1.TabIndex = 33
        '
        'Label62
        '
        Me.Label62.ForeColor = System.Drawing.Color.Yellow
        Me.Label62.Location = New System.Drawing.Point(9, 183)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(133, 19)
        Me.Label62.TabIndex = 32
        Me.Label62.Text = "Avg. days in a week"
        Me.Label62.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tavgh1
        '
        Me.tavgh1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tavgh1.ForeColor = System.Drawing.Color.DarkRed
        Me.tavgh1.Location = New System.Drawing.Point(141, 154)
        Me.tavgh1.Name = "tavgh1"
        Me.tavgh1.Size = New System.Drawing.Size(156, 21)
        Me.tavgh1.TabIndex = 31
        '
        'Label64
        '
        Me.Label64.ForeColor = System.Drawing.Color.Yellow
        Me.Label64.Location = New System.Drawing.Point(9, 157)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(133, 19)
        Me.Label64.TabIndex = 30
        Me.Label64.Text = "Avg. Hrs. in a day"
        Me.Label64.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cslot4
        '
        Me.cslot4.FormattingEnabled = True
        Me.cslot4.Location = New System.Drawing.Point(141, 125)
        Me.cslot4.Name = "cslot4"
        Me.cslot4.Size = New System.Drawing.Size(156, 23)
        Me.cslot4.TabIndex = 29
        '
        'Label73
        '
        Me.Label73.ForeColor = System.Drawing.Color.Yellow
        Me.Label73.Location = New System.Drawing.Point(9, 128)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(133, 19)
        Me.Label73.TabIndex = 28
        Me.Label73.Text = "Slot lot"
        Me.Label73.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label74
        '
        Me.Label74.ForeColor = System.Drawing.Color.Yellow
        Me.Label74.Location = New System.Drawing.Point(9, 46)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(133, 19)
        Me.Label74.TabIndex = 26
        Me.Label74.Text = "Batch lot"
        Me.Label74.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtp15
        '
        Me.dtp15.Location = New System.Drawing.Point(141, 70)
        Me.dtp15.Name = "dtp15"
        Me.dtp15.Size = New System.Drawing.Size(156, 21)
        Me.dtp15.TabIndex = 25
        '
        'Label75
        '
        Me.Label75.ForeColor = System.Drawing.Color.Yellow
        Me.Label75.Location = New System.Drawing.Point(9, 70)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(133, 19)
        Me.Label75.TabIndex = 24
        Me.Label75.Text = "Start date"
        Me.Label75.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lstudy13
        '
        Me.lstudy13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstudy13.Location = New System.Drawing.Point(141, 19)
        Me.lstudy13.Name = "lstudy13"
        Me.lstudy13.Size = New System.Drawing.Size(159, 19)
        Me.lstudy13.TabIndex = 21
        Me.lstudy13.Text = "."
        '
        'Label77
        '
        Me.Label77.ForeColor = System.Drawing.Color.Yellow
        Me.Label77.Location = New System.Drawing.Point(9, 19)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(133, 19)
        Me.Label77.TabIndex = 20
        Me.Label77.Text = "Study centre code"
        Me.Label77.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox21
        '
        Me.GroupBox21.Dock = System.Windows.Forms.DockStyle.Right
        Me.GroupBox21.Enabled = False
        Me.GroupBox21.Location = New System.Drawing.Point(715, 0)
        Me.GroupBox21.Name = "GroupBox21"
        Me.GroupBox21.Size = New System.Drawing.Size(324, 272)
        Me.GroupBox21.TabIndex = 23
        Me.GroupBox21.TabStop = False
        Me.GroupBox21.Text = "GroupBox21"
        '
        'TabPage7
        '
        Me.TabPage7.BackColor = System.Drawing.Color.DarkGreen
        Me.TabPage7.Controls.Add(Me.GroupBox23)
        Me.TabPage7.Controls.Add(Me.GroupBox24)
        Me.TabPage7.Controls.Add(Me.GroupBox25)
        Me.TabPage7.ForeColor = System.Drawing.Color.Yellow
        Me.TabPage7.Location = New System.Drawing.Point(4, 24)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(1039, 272)
        Me.TabPage7.TabIndex = 6
        Me.TabPage7.Text = "Slotlot"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'GroupBox23
        '
        Me.GroupBox23.Controls.Add(Me.Button24)
        Me.GroupBox23.Controls.Add(Me.cslotcode3)
        Me.GroupBox23.Controls.Add(Me.dtp9)
        Me.GroupBox23.Controls.Add(Me.cdaycode)
        Me.GroupBox23.Controls.Add(Me.Label84)
        Me.GroupBox23.Controls.Add(Me.Label86)
        Me.GroupBox23.Controls.Add(Me.cslotlot3)
        Me.GroupBox23.Controls.Add(Me.Label87)
        Me.GroupBox23.Controls.Add(Me.Label88)
        Me.GroupBox23.Controls.Add(Me.dtp8)
        Me.GroupBox23.Controls.Add(Me.Label89)
        Me.GroupBox23.Controls.Add(Me.lstudy15)
        Me.GroupBox23.Controls.Add(Me.Label90)
        Me.GroupBox23.Enabled = False
        Me.GroupBox23.Location = New System.Drawing.Point(331, 7)
        Me.GroupBox23.Name = "GroupBox23"
        Me.GroupBox23.Size = New System.Drawing.Size(378, 265)
        Me.GroupBox23.TabIndex = 26
        Me.GroupBox23.TabStop = False
        Me.GroupBox23.Text = "GroupBox23"
        '
        'Button24
        '
        Me.Button24.BackColor = System.Drawing.Color.Yellow
        Me.Button24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button24.ForeColor = System.Drawing.Color.DarkGreen
        Me.Button24.Location = New System.Drawing.Point(171, 230)
        Me.Button24.Name = "Button24"
        Me.Button24.Size = New System.Drawing.Size(71, 31)
        Me.Button24.TabIndex = 40
        Me.Button24.Text = "Insert"
        Me.Button24.UseVisualStyleBackColor = False
        '
        'cslotcode3
        '
        Me.cslotcode3.FormattingEnabled = True
        Me.cslotcode3.Location = New System.Drawing.Point(117, 154)
        Me.cslotcode3.Name = "cslotcode3"
        Me.cslotcode3.Size = New System.Drawing.Size(156, 23)
        Me.cslotcode3.TabIndex = 71
        '
        'dtp9
        '
        Me.dtp9.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.dtp9.Location = New System.Drawing.Point(117, 100)
        Me.dtp9.Name = "dtp9"
        Me.dtp9.Size = New System.Drawing.Size(156, 21)
        Me.dtp9.TabIndex = 70
        '
        'cdaycode
        '
        Me.cdaycode.DropDownHeight = 100
        Me.cdaycode.FormattingEnabled = True
        Me.cdaycode.IntegralHeight = False
        Me.cdaycode.ItemHeight = 15
        Me.cdaycode.Location = New System.Drawing.Point(117, 43)
        Me.cdaycode.MaxDropDownItems = 5
        Me.cdaycode.Name = "cdaycode"
        Me.cdaycode.Size = New System.Drawing.Size(156, 23)
        Me.cdaycode.TabIndex = 69
        '
        'Label84
        '
        Me.Label84.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label84.Location = New System.Drawing.Point(8, 102)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(111, 19)
        Me.Label84.TabIndex = 68
        Me.Label84.Text = "End time"
        Me.Label84.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label86
        '
        Me.Label86.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label86.Location = New System.Drawing.Point(7, 159)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(111, 19)
        Me.Label86.TabIndex = 66
        Me.Label86.Text = "Slot code"
        Me.Label86.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cslotlot3
        '
        Me.cslotlot3.FormattingEnabled = True
        Me.cslotlot3.Location = New System.Drawing.Point(117, 127)
        Me.cslotlot3.Name = "cslotlot3"
        Me.cslotlot3.Size = New System.Drawing.Size(156, 23)
        Me.cslotlot3.TabIndex = 65
        '
        'Label87
        '
        Me.Label87.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label87.Location = New System.Drawing.Point(7, 130)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(111, 19)
        Me.Label87.TabIndex = 64
        Me.Label87.Text = "Slot lot"
        Me.Label87.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label88
        '
        Me.Label88.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label88.Location = New System.Drawing.Point(7, 48)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(111, 19)
        Me.Label88.TabIndex = 63
        Me.Label88.Text = "Day code"
        Me.Label88.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtp8
        '
        Me.dtp8.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.dtp8.Location = New System.Drawing.Point(117, 72)
        Me.dtp8.Name = "dtp8"
        Me.dtp8.Size = New System.Drawing.Size(156, 21)
        Me.dtp8.TabIndex = 62
        '
        'Label89
        '
        Me.Label89.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label89.Location = New System.Drawing.Point(7, 72)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(111, 19)
        Me.Label89.TabIndex = 61
        Me.Label89.Text = "Start time"
        Me.Label89.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lstudy15
        '
        Me.lstudy15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstudy15.Location = New System.Drawing.Point(117, 21)
        Me.lstudy15.Name = "lstudy15"
        Me.lstudy15.Size = New System.Drawing.Size(156, 19)
        Me.lstudy15.TabIndex = 60
        Me.lstudy15.Text = "."
        '
        'Label90
        '
        Me.Label90.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label90.Location = New System.Drawing.Point(7, 21)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(111, 19)
        Me.Label90.TabIndex = 59
        Me.Label90.Text = "Study centre code"
        Me.Label90.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox24
        '
        Me.GroupBox24.Controls.Add(Me.cblot5)
        Me.GroupBox24.Controls.Add(Me.cpc5)
        Me.GroupBox24.Controls.Add(Me.Label76)
        Me.GroupBox24.Controls.Add(Me.Button23)
        Me.GroupBox24.Controls.Add(Me.cpplot6)
        Me.GroupBox24.Controls.Add(Me.Label78)
        Me.GroupBox24.Controls.Add(Me.tavgw2)
        Me.GroupBox24.Controls.Add(Me.Label79)
        Me.GroupBox24.Controls.Add(Me.tavgh2)
        Me.GroupBox24.Controls.Add(Me.Label80)
        Me.GroupBox24.Controls.Add(Me.cslot5)
        Me.GroupBox24.Controls.Add(Me.Label81)
        Me.GroupBox24.Controls.Add(Me.Label82)
        Me.GroupBox24.Controls.Add(Me.dtp16)
        Me.GroupBox24.Controls.Add(Me.Label83)
        Me.GroupBox24.Controls.Add(Me.lstudy14)
        Me.GroupBox24.Controls.Add(Me.Label85)
        Me.GroupBox24.Dock = System.Windows.Forms.DockStyle.Left
        Me.GroupBox24.Enabled = False
        Me.GroupBox24.ForeColor = System.Drawing.Color.Yellow
        Me.GroupBox24.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox24.Name = "GroupBox24"
        Me.GroupBox24.Size = New System.Drawing.Size(322, 272)
        Me.GroupBox24.TabIndex = 27
        Me.GroupBox24.TabStop = False
        Me.GroupBox24.Text = "Batch Lot Detail"
        '
        'cblot5
        '
        Me.cblot5.DropDownHeight = 100
        Me.cblot5.FormattingEnabled = True
        Me.cblot5.IntegralHeight = False
        Me.cblot5.ItemHeight = 15
        Me.cblot5.Location = New System.Drawing.Point(142, 42)
        Me.cblot5.MaxDropDownItems = 5
        Me.cblot5.Name = "cblot5"
        Me.cblot5.Size = New System.Drawing.Size(156, 23)
        Me.cblot5.TabIndex = 39
        '
        'cpc5
        '
        Me.cpc5.DropDownHeight = 100
        Me.cpc5.FormattingEnabled = True
        Me.cpc5.IntegralHeight = False
        Me.cpc5.ItemHeight = 15
        Me.cpc5.Location = New System.Drawing.Point(142, 97)
        Me.cpc5.MaxDropDownItems = 5
        Me.cpc5.Name = "cpc5"
        Me.cpc5.Size = New System.Drawing.Size(156, 23)
        Me.cpc5.TabIndex = 38
        '
        'Label76
        '
        Me.Label76.ForeColor = System.Drawing.Color.Yellow
        Me.Label76.Location = New System.Drawing.Point(10, 100)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(133, 19)
        Me.Label76.TabIndex = 37
        Me.Label76.Text = "Program  code"
        Me.Label76.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button23
        '
        Me.Button23.BackColor = System.Drawing.Color.Yellow
        Me.Button23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button23.ForeColor = System.Drawing.Color.DarkGreen
        Me.Button23.Location = New System.Drawing.Point(231, 233)
        Me.Button23.Name = "Button23"
        Me.Button23.Size = New System.Drawing.Size(71, 31)
        Me.Button23.TabIndex = 36
        Me.Button23.Text = "Insert"
        Me.Button23.UseVisualStyleBackColor = False
        '
        'cpplot6
        '
        Me.cpplot6.FormattingEnabled = True
        Me.cpplot6.Location = New System.Drawing.Point(141, 206)
        Me.cpplot6.Name = "cpplot6"
        Me.cpplot6.Size = New System.Drawing.Size(156, 23)
        Me.cpplot6.TabIndex = 35
        '
        'Label78
        '
        Me.Label78.ForeColor = System.Drawing.Color.Yellow
        Me.Label78.Location = New System.Drawing.Point(9, 209)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(133, 19)
        Me.Label78.TabIndex = 34
        Me.Label78.Text = "Phase plan lot"
        Me.Label78.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tavgw2
        '
        Me.tavgw2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tavgw2.ForeColor = System.Drawing.Color.DarkRed
        Me.tavgw2.Location = New System.Drawing.Point(141, 180)
        Me.tavgw2.Name = "tavgw2"
        Me.tavgw2.Size = New System.Drawing.Size(156, 21)
        Me.tavgw2.TabIndex = 33
        '
        'Label79
        '
        Me.Label79.ForeColor = System.Drawing.Color.Yellow
        Me.Label79.Location = New System.Drawing.Point(9, 183)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(133, 19)
        Me.Label79.TabIndex = 32
        Me.Label79.Text = "Avg. days in a week"
        Me.Label79.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tavgh2
        '
        Me.tavgh2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tavgh2.ForeColor = System.Drawing.Color.DarkRed
        Me.tavgh2.Location = New System.Drawing.Point(141, 154)
        Me.tavgh2.Name = "tavgh2"
        Me.tavgh2.Size = New System.Drawing.Size(156, 21)
        Me.tavgh2.TabIndex = 31
        '
        'Label80
        '
        Me.Label80.ForeColor = System.Drawing.Color.Yellow
        Me.Label80.Location = New System.Drawing.Point(9, 157)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(133, 19)
        Me.Label80.TabIndex = 30
        Me.Label80.Text = "Avg. Hrs. in a day"
        Me.Label80.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cslot5
        '
        Me.cslot5.FormattingEnabled = True
        Me.cslot5.Location = New System.Drawing.Point(141, 125)
        Me.cslot5.Name = "cslot5"
        Me.cslot5.Size = New System.Drawing.Size(156, 23)
        Me.cslot5.TabIndex = 29
        '
        'Label81
        '
        Me.Label81.ForeColor = System.Drawing.Color.Yellow
        Me.Label81.Location = New System.Drawing.Point(9, 128)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(133, 19)
        Me.Label81.TabIndex = 28
        Me.Label81.Text = "Slot lot"
        Me.Label81.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label82
        '
        Me.Label82.ForeColor = System.Drawing.Color.Yellow
        Me.Label82.Location = New System.Drawing.Point(9, 46)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(133, 19)
        Me.Label82.TabIndex = 26
        Me.Label82.Text = "Batch lot"
        Me.Label82.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtp16
        '
        Me.dtp16.Location = New System.Drawing.Point(141, 70)
        Me.dtp16.Name = "dtp16"
        Me.dtp16.Size = New System.Drawing.Size(156, 21)
        Me.dtp16.TabIndex = 25
        '
        'Label83
        '
        Me.Label83.ForeColor = System.Drawing.Color.Yellow
        Me.Label83.Location = New System.Drawing.Point(9, 70)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(133, 19)
        Me.Label83.TabIndex = 24
        Me.Label83.Text = "Start date"
        Me.Label83.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lstudy14
        '
        Me.lstudy14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstudy14.Location = New System.Drawing.Point(141, 19)
        Me.lstudy14.Name = "lstudy14"
        Me.lstudy14.Size = New System.Drawing.Size(159, 19)
        Me.lstudy14.TabIndex = 21
        Me.lstudy14.Text = "."
        '
        'Label85
        '
        Me.Label85.ForeColor = System.Drawing.Color.Yellow
        Me.Label85.Location = New System.Drawing.Point(9, 19)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(133, 19)
        Me.Label85.TabIndex = 20
        Me.Label85.Text = "Study centre code"
        Me.Label85.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox25
        '
        Me.GroupBox25.Dock = System.Windows.Forms.DockStyle.Right
        Me.GroupBox25.Enabled = False
        Me.GroupBox25.Location = New System.Drawing.Point(715, 0)
        Me.GroupBox25.Name = "GroupBox25"
        Me.GroupBox25.Size = New System.Drawing.Size(324, 272)
        Me.GroupBox25.TabIndex = 25
        Me.GroupBox25.TabStop = False
        Me.GroupBox25.Text = "GroupBox25"
        '
        'TabPage8
        '
        Me.TabPage8.BackColor = System.Drawing.Color.DarkGreen
        Me.TabPage8.Controls.Add(Me.GroupBox29)
        Me.TabPage8.Controls.Add(Me.GroupBox27)
        Me.TabPage8.Controls.Add(Me.GroupBox26)
        Me.TabPage8.Controls.Add(Me.GroupBox28)
        Me.TabPage8.ForeColor = System.Drawing.Color.Yellow
        Me.TabPage8.Location = New System.Drawing.Point(4, 24)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Size = New System.Drawing.Size(1039, 272)
        Me.TabPage8.TabIndex = 7
        Me.TabPage8.Text = "Subjectcode"
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'GroupBox29
        '
        Me.GroupBox29.Controls.Add(Me.Button27)
        Me.GroupBox29.Controls.Add(Me.Label104)
        Me.GroupBox29.Controls.Add(Me.tclass6)
        Me.GroupBox29.Controls.Add(Me.Label105)
        Me.GroupBox29.Controls.Add(Me.tchange6)
        Me.GroupBox29.Controls.Add(Me.Label106)
        Me.GroupBox29.Controls.Add(Me.dtp18)
        Me.GroupBox29.Controls.Add(Me.Label107)
        Me.GroupBox29.Controls.Add(Me.dtp17)
        Me.GroupBox29.Controls.Add(Me.Label108)
        Me.GroupBox29.Controls.Add(Me.csid6)
        Me.GroupBox29.Controls.Add(Me.Label109)
        Me.GroupBox29.Controls.Add(Me.cscode7)
        Me.GroupBox29.Controls.Add(Me.Label110)
        Me.GroupBox29.Controls.Add(Me.cbcode6)
        Me.GroupBox29.Controls.Add(Me.Label111)
        Me.GroupBox29.Controls.Add(Me.lstudy16)
        Me.GroupBox29.Controls.Add(Me.Label113)
        Me.GroupBox29.Enabled = False
        Me.GroupBox29.ForeColor = System.Drawing.Color.Yellow
        Me.GroupBox29.Location = New System.Drawing.Point(538, 4)
        Me.GroupBox29.Name = "GroupBox29"
        Me.GroupBox29.Size = New System.Drawing.Size(267, 265)
        Me.GroupBox29.TabIndex = 42
        Me.GroupBox29.TabStop = False
        Me.GroupBox29.Text = "Faculty batch association"
        '
        'Button27
        '
        Me.Button27.BackColor = System.Drawing.Color.Yellow
        Me.Button27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button27.ForeColor = System.Drawing.Color.DarkGreen
        Me.Button27.Location = New System.Drawing.Point(168, 228)
        Me.Button27.Name = "Button27"
        Me.Button27.Size = New System.Drawing.Size(71, 31)
        Me.Button27.TabIndex = 40
        Me.Button27.Text = "Insert"
        Me.Button27.UseVisualStyleBackColor = False
        '
        'Label104
        '
        Me.Label104.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label104.ForeColor = System.Drawing.Color.White
        Me.Label104.Location = New System.Drawing.Point(41, 227)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(105, 19)
        Me.Label104.TabIndex = 75
        Me.Label104.Text = "Eg. 61,62,68,69"
        Me.Label104.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tclass6
        '
        Me.tclass6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tclass6.ForeColor = System.Drawing.Color.DarkRed
        Me.tclass6.Location = New System.Drawing.Point(87, 203)
        Me.tclass6.Name = "tclass6"
        Me.tclass6.Size = New System.Drawing.Size(156, 21)
        Me.tclass6.TabIndex = 73
        '
        'Label105
        '
        Me.Label105.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label105.Location = New System.Drawing.Point(0, 202)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(88, 29)
        Me.Label105.TabIndex = 72
        Me.Label105.Text = "Classes taken at"
        Me.Label105.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tchange6
        '
        Me.tchange6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tchange6.ForeColor = System.Drawing.Color.DarkRed
        Me.tchange6.Location = New System.Drawing.Point(87, 178)
        Me.tchange6.Name = "tchange6"
        Me.tchange6.Size = New System.Drawing.Size(156, 21)
        Me.tchange6.TabIndex = 71
        '
        'Label106
        '
        Me.Label106.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label106.Location = New System.Drawing.Point(5, 179)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(83, 19)
        Me.Label106.TabIndex = 70
        Me.Label106.Text = "Change no"
        Me.Label106.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtp18
        '
        Me.dtp18.Location = New System.Drawing.Point(87, 152)
        Me.dtp18.Name = "dtp18"
        Me.dtp18.Size = New System.Drawing.Size(156, 21)
        Me.dtp18.TabIndex = 69
        '
        'Label107
        '
        Me.Label107.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label107.Location = New System.Drawing.Point(5, 152)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(83, 19)
        Me.Label107.TabIndex = 68
        Me.Label107.Text = "Ended on"
        Me.Label107.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtp17
        '
        Me.dtp17.Location = New System.Drawing.Point(87, 126)
        Me.dtp17.Name = "dtp17"
        Me.dtp17.Size = New System.Drawing.Size(156, 21)
        Me.dtp17.TabIndex = 67
        '
        'Label108
        '
        Me.Label108.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label108.Location = New System.Drawing.Point(5, 126)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(83, 19)
        Me.Label108.TabIndex = 66
        Me.Label108.Text = "Allotted on"
        Me.Label108.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'csid6
        '
        Me.csid6.DropDownHeight = 100
        Me.csid6.FormattingEnabled = True
        Me.csid6.IntegralHeight = False
        Me.csid6.ItemHeight = 15
        Me.csid6.Location = New System.Drawing.Point(87, 98)
        Me.csid6.MaxDropDownItems = 5
        Me.csid6.Name = "csid6"
        Me.csid6.Size = New System.Drawing.Size(156, 23)
        Me.csid6.TabIndex = 65
        '
        'Label109
        '
        Me.Label109.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label109.Location = New System.Drawing.Point(6, 100)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(83, 19)
        Me.Label109.TabIndex = 64
        Me.Label109.Text = "Staff id"
        Me.Label109.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cscode7
        '
        Me.cscode7.DropDownHeight = 100
        Me.cscode7.FormattingEnabled = True
        Me.cscode7.IntegralHeight = False
        Me.cscode7.ItemHeight = 15
        Me.cscode7.Location = New System.Drawing.Point(87, 70)
        Me.cscode7.MaxDropDownItems = 5
        Me.cscode7.Name = "cscode7"
        Me.cscode7.Size = New System.Drawing.Size(156, 23)
        Me.cscode7.TabIndex = 63
        '
        'Label110
        '
        Me.Label110.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label110.Location = New System.Drawing.Point(6, 72)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(83, 19)
        Me.Label110.TabIndex = 62
        Me.Label110.Text = "Subject code"
        Me.Label110.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbcode6
        '
        Me.cbcode6.DropDownHeight = 100
        Me.cbcode6.FormattingEnabled = True
        Me.cbcode6.IntegralHeight = False
        Me.cbcode6.ItemHeight = 15
        Me.cbcode6.Location = New System.Drawing.Point(87, 42)
        Me.cbcode6.MaxDropDownItems = 5
        Me.cbcode6.Name = "cbcode6"
        Me.cbcode6.Size = New System.Drawing.Size(156, 23)
        Me.cbcode6.TabIndex = 61
        '
        'Label111
        '
        Me.Label111.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label111.Location = New System.Drawing.Point(6, 44)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(83, 19)
        Me.Label111.TabIndex = 60
        Me.Label111.Text = "Batch code"
        Me.Label111.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lstudy16
        '
        Me.lstudy16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstudy16.Location = New System.Drawing.Point(87, 19)
        Me.lstudy16.Name = "lstudy16"
        Me.lstudy16.Size = New System.Drawing.Size(156, 19)
        Me.lstudy16.TabIndex = 59
        Me.lstudy16.Text = "."
        '
        'Label113
        '
        Me.Label113.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label113.Location = New System.Drawing.Point(5, 19)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New System.Drawing.Size(83, 19)
        Me.Label113.TabIndex = 58
        Me.Label113.Text = "Study centre"
        Me.Label113.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox27
        '
        Me.GroupBox27.Controls.Add(Me.cpplot7)
        Me.GroupBox27.Controls.Add(Me.cclass6)
        Me.GroupBox27.Controls.Add(Me.ctplot6)
        Me.GroupBox27.Controls.Add(Me.cscode6)
        Me.GroupBox27.Controls.Add(Me.Label98)
        Me.GroupBox27.Controls.Add(Me.Button26)
        Me.GroupBox27.Controls.Add(Me.tnh6)
        Me.GroupBox27.Controls.Add(Me.Label99)
        Me.GroupBox27.Controls.Add(Me.cpname6)
        Me.GroupBox27.Controls.Add(Me.Label100)
        Me.GroupBox27.Controls.Add(Me.Label101)
        Me.GroupBox27.Controls.Add(Me.Label102)
        Me.GroupBox27.Controls.Add(Me.Label103)
        Me.GroupBox27.Dock = System.Windows.Forms.DockStyle.Left
        Me.GroupBox27.Enabled = False
        Me.GroupBox27.ForeColor = System.Drawing.Color.Yellow
        Me.GroupBox27.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox27.Name = "GroupBox27"
    End Sub
End Class
