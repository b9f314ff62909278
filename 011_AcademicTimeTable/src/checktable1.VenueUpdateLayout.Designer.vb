Partial Class checktable1
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        '
        'GroupBox27
        '
        Me.GroupBox27.Size = New System.Drawing.Size(268, 272)
        Me.GroupBox27.TabIndex = 30
        Me.GroupBox27.TabStop = False
        Me.GroupBox27.Text = "Phase plan code"
        '
        'cpplot7
        '
        Me.cpplot7.FormattingEnabled = True
        Me.cpplot7.Location = New System.Drawing.Point(99, 145)
        Me.cpplot7.Name = "cpplot7"
        Me.cpplot7.Size = New System.Drawing.Size(156, 23)
        Me.cpplot7.TabIndex = 71
        '
        'cclass6
        '
        Me.cclass6.DropDownHeight = 100
        Me.cclass6.FormattingEnabled = True
        Me.cclass6.IntegralHeight = False
        Me.cclass6.ItemHeight = 15
        Me.cclass6.Location = New System.Drawing.Point(99, 36)
        Me.cclass6.MaxDropDownItems = 5
        Me.cclass6.Name = "cclass6"
        Me.cclass6.Size = New System.Drawing.Size(156, 23)
        Me.cclass6.TabIndex = 70
        '
        'ctplot6
        '
        Me.ctplot6.DropDownHeight = 100
        Me.ctplot6.FormattingEnabled = True
        Me.ctplot6.IntegralHeight = False
        Me.ctplot6.ItemHeight = 15
        Me.ctplot6.Location = New System.Drawing.Point(99, 91)
        Me.ctplot6.MaxDropDownItems = 5
        Me.ctplot6.Name = "ctplot6"
        Me.ctplot6.Size = New System.Drawing.Size(156, 23)
        Me.ctplot6.TabIndex = 69
        '
        'cscode6
        '
        Me.cscode6.DropDownHeight = 100
        Me.cscode6.FormattingEnabled = True
        Me.cscode6.IntegralHeight = False
        Me.cscode6.ItemHeight = 15
        Me.cscode6.Location = New System.Drawing.Point(99, 64)
        Me.cscode6.MaxDropDownItems = 5
        Me.cscode6.Name = "cscode6"
        Me.cscode6.Size = New System.Drawing.Size(156, 23)
        Me.cscode6.TabIndex = 68
        '
        'Label98
        '
        Me.Label98.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label98.Location = New System.Drawing.Point(5, 93)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(92, 19)
        Me.Label98.TabIndex = 67
        Me.Label98.Text = "Topic lot"
        Me.Label98.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button26
        '
        Me.Button26.BackColor = System.Drawing.Color.Yellow
        Me.Button26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button26.ForeColor = System.Drawing.Color.DarkGreen
        Me.Button26.Location = New System.Drawing.Point(154, 227)
        Me.Button26.Name = "Button26"
        Me.Button26.Size = New System.Drawing.Size(71, 31)
        Me.Button26.TabIndex = 66
        Me.Button26.Text = "Insert"
        Me.Button26.UseVisualStyleBackColor = False
        '
        'tnh6
        '
        Me.tnh6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tnh6.ForeColor = System.Drawing.Color.DarkRed
        Me.tnh6.Location = New System.Drawing.Point(99, 172)
        Me.tnh6.Name = "tnh6"
        Me.tnh6.Size = New System.Drawing.Size(156, 21)
        Me.tnh6.TabIndex = 65
        '
        'Label99
        '
        Me.Label99.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label99.Location = New System.Drawing.Point(4, 175)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(92, 19)
        Me.Label99.TabIndex = 64
        Me.Label99.Text = "No. of hours"
        Me.Label99.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cpname6
        '
        Me.cpname6.FormattingEnabled = True
        Me.cpname6.Location = New System.Drawing.Point(99, 118)
        Me.cpname6.Name = "cpname6"
        Me.cpname6.Size = New System.Drawing.Size(156, 23)
        Me.cpname6.TabIndex = 63
        '
        'Label100
        '
        Me.Label100.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label100.Location = New System.Drawing.Point(4, 121)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(92, 19)
        Me.Label100.TabIndex = 62
        Me.Label100.Text = "Phase name"
        Me.Label100.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label101
        '
        Me.Label101.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label101.Location = New System.Drawing.Point(4, 69)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(92, 19)
        Me.Label101.TabIndex = 61
        Me.Label101.Text = "Subject code"
        Me.Label101.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label102
        '
        Me.Label102.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label102.Location = New System.Drawing.Point(4, 146)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(92, 19)
        Me.Label102.TabIndex = 60
        Me.Label102.Text = "Phase plan lot"
        Me.Label102.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label103
        '
        Me.Label103.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label103.Location = New System.Drawing.Point(4, 40)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(92, 19)
        Me.Label103.TabIndex = 59
        Me.Label103.Text = "Class"
        Me.Label103.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox26
        '
        Me.GroupBox26.Controls.Add(Me.clinkprev)
        Me.GroupBox26.Controls.Add(Me.cconceptcode)
        Me.GroupBox26.Controls.Add(Me.ctpdesc)
        Me.GroupBox26.Controls.Add(Me.cclass)
        Me.GroupBox26.Controls.Add(Me.csccode)
        Me.GroupBox26.Controls.Add(Me.clevel)
        Me.GroupBox26.Controls.Add(Me.Label91)
        Me.GroupBox26.Controls.Add(Me.Label92)
        Me.GroupBox26.Controls.Add(Me.Label93)
        Me.GroupBox26.Controls.Add(Me.cplot)
        Me.GroupBox26.Controls.Add(Me.Label94)
        Me.GroupBox26.Controls.Add(Me.Label95)
        Me.GroupBox26.Controls.Add(Me.Label96)
        Me.GroupBox26.Controls.Add(Me.Label97)
        Me.GroupBox26.Controls.Add(Me.Button25)
        Me.GroupBox26.Enabled = False
        Me.GroupBox26.ForeColor = System.Drawing.Color.Yellow
        Me.GroupBox26.Location = New System.Drawing.Point(275, 5)
        Me.GroupBox26.Name = "GroupBox26"
        Me.GroupBox26.Size = New System.Drawing.Size(257, 265)
        Me.GroupBox26.TabIndex = 29
        Me.GroupBox26.TabStop = False
        Me.GroupBox26.Text = "Topics"
        '
        'clinkprev
        '
        Me.clinkprev.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.clinkprev.FormattingEnabled = True
        Me.clinkprev.Location = New System.Drawing.Point(86, 194)
        Me.clinkprev.Name = "clinkprev"
        Me.clinkprev.Size = New System.Drawing.Size(144, 23)
        Me.clinkprev.TabIndex = 74
        '
        'cconceptcode
        '
        Me.cconceptcode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cconceptcode.FormattingEnabled = True
        Me.cconceptcode.Location = New System.Drawing.Point(86, 167)
        Me.cconceptcode.Name = "cconceptcode"
        Me.cconceptcode.Size = New System.Drawing.Size(144, 23)
        Me.cconceptcode.TabIndex = 73
        '
        'ctpdesc
        '
        Me.ctpdesc.FormattingEnabled = True
        Me.ctpdesc.Location = New System.Drawing.Point(86, 140)
        Me.ctpdesc.Name = "ctpdesc"
        Me.ctpdesc.Size = New System.Drawing.Size(144, 23)
        Me.ctpdesc.TabIndex = 72
        '
        'cclass
        '
        Me.cclass.DropDownHeight = 100
        Me.cclass.FormattingEnabled = True
        Me.cclass.IntegralHeight = False
        Me.cclass.ItemHeight = 15
        Me.cclass.Location = New System.Drawing.Point(86, 32)
        Me.cclass.MaxDropDownItems = 5
        Me.cclass.Name = "cclass"
        Me.cclass.Size = New System.Drawing.Size(144, 23)
        Me.cclass.TabIndex = 71
        '
        'csccode
        '
        Me.csccode.DropDownHeight = 100
        Me.csccode.FormattingEnabled = True
        Me.csccode.IntegralHeight = False
        Me.csccode.ItemHeight = 15
        Me.csccode.Location = New System.Drawing.Point(86, 86)
        Me.csccode.MaxDropDownItems = 5
        Me.csccode.Name = "csccode"
        Me.csccode.Size = New System.Drawing.Size(144, 23)
        Me.csccode.TabIndex = 70
        '
        'clevel
        '
        Me.clevel.DropDownHeight = 100
        Me.clevel.FormattingEnabled = True
        Me.clevel.IntegralHeight = False
        Me.clevel.ItemHeight = 15
        Me.clevel.Location = New System.Drawing.Point(86, 59)
        Me.clevel.MaxDropDownItems = 5
        Me.clevel.Name = "clevel"
        Me.clevel.Size = New System.Drawing.Size(144, 23)
        Me.clevel.TabIndex = 69
        '
        'Label91
        '
        Me.Label91.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label91.Location = New System.Drawing.Point(4, 88)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(84, 19)
        Me.Label91.TabIndex = 68
        Me.Label91.Text = "Subject code"
        Me.Label91.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label92
        '
        Me.Label92.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label92.Location = New System.Drawing.Point(3, 196)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(84, 19)
        Me.Label92.TabIndex = 67
        Me.Label92.Text = "Link previous"
        Me.Label92.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label93
        '
        Me.Label93.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label93.Location = New System.Drawing.Point(3, 167)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(84, 19)
        Me.Label93.TabIndex = 66
        Me.Label93.Text = "Concept code"
        Me.Label93.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cplot
        '
        Me.cplot.FormattingEnabled = True
        Me.cplot.Location = New System.Drawing.Point(86, 113)
        Me.cplot.Name = "cplot"
        Me.cplot.Size = New System.Drawing.Size(144, 23)
        Me.cplot.TabIndex = 65
        '
        'Label94
        '
        Me.Label94.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label94.Location = New System.Drawing.Point(3, 116)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(84, 19)
        Me.Label94.TabIndex = 64
        Me.Label94.Text = "Topic lot"
        Me.Label94.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label95
        '
        Me.Label95.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label95.Location = New System.Drawing.Point(3, 64)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(84, 19)
        Me.Label95.TabIndex = 63
        Me.Label95.Text = "Level"
        Me.Label95.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label96
        '
        Me.Label96.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label96.Location = New System.Drawing.Point(3, 140)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(84, 19)
        Me.Label96.TabIndex = 62
        Me.Label96.Text = "Description"
        Me.Label96.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label97
        '
        Me.Label97.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label97.Location = New System.Drawing.Point(3, 37)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(84, 19)
        Me.Label97.TabIndex = 61
        Me.Label97.Text = "Class"
        Me.Label97.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button25
        '
        Me.Button25.BackColor = System.Drawing.Color.Yellow
        Me.Button25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button25.ForeColor = System.Drawing.Color.DarkGreen
        Me.Button25.Location = New System.Drawing.Point(124, 227)
        Me.Button25.Name = "Button25"
        Me.Button25.Size = New System.Drawing.Size(71, 31)
        Me.Button25.TabIndex = 40
        Me.Button25.Text = "Insert"
        Me.Button25.UseVisualStyleBackColor = False
        '
        'GroupBox28
        '
        Me.GroupBox28.Controls.Add(Me.DataGridView1)
        Me.GroupBox28.Controls.Add(Me.Button28)
        Me.GroupBox28.Dock = System.Windows.Forms.DockStyle.Right
        Me.GroupBox28.Enabled = False
        Me.GroupBox28.ForeColor = System.Drawing.Color.Yellow
        Me.GroupBox28.Location = New System.Drawing.Point(811, 0)
        Me.GroupBox28.Name = "GroupBox28"
        Me.GroupBox28.Size = New System.Drawing.Size(228, 272)
        Me.GroupBox28.TabIndex = 28
        Me.GroupBox28.TabStop = False
        Me.GroupBox28.Text = "Subjects"
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DataGridView1.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCells
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.DarkGreen
        Me.DataGridView1.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.ColumnHeadersVisible = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.DarkGreen
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.DefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView1.EnableHeadersVisualStyles = False
        Me.DataGridView1.GridColor = System.Drawing.Color.Yellow
        Me.DataGridView1.Location = New System.Drawing.Point(6, 22)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DataGridView1.Size = New System.Drawing.Size(214, 193)
        Me.DataGridView1.TabIndex = 107
        '
        'Button28
        '
        Me.Button28.BackColor = System.Drawing.Color.Yellow
        Me.Button28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button28.ForeColor = System.Drawing.Color.DarkGreen
        Me.Button28.Location = New System.Drawing.Point(80, 225)
        Me.Button28.Name = "Button28"
        Me.Button28.Size = New System.Drawing.Size(71, 31)
        Me.Button28.TabIndex = 57
        Me.Button28.Text = "Save"
        Me.Button28.UseVisualStyleBackColor = False
        '
        'TabPage9
        '
        Me.TabPage9.BackColor = System.Drawing.Color.DarkGreen
        Me.TabPage9.Controls.Add(Me.GroupBox31)
        Me.TabPage9.Controls.Add(Me.GroupBox30)
        Me.TabPage9.ForeColor = System.Drawing.Color.Yellow
        Me.TabPage9.Location = New System.Drawing.Point(4, 24)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Size = New System.Drawing.Size(1039, 272)
        Me.TabPage9.TabIndex = 8
        Me.TabPage9.Text = "Venue"
        Me.TabPage9.UseVisualStyleBackColor = True
        '
        'GroupBox31
        '
        Me.GroupBox31.Controls.Add(Me.Button30)
        Me.GroupBox31.Controls.Add(Me.cvenue1)
        Me.GroupBox31.Controls.Add(Me.Label121)
        Me.GroupBox31.Controls.Add(Me.lstudy17)
        Me.GroupBox31.Controls.Add(Me.Label123)
        Me.GroupBox31.Dock = System.Windows.Forms.DockStyle.Left
        Me.GroupBox31.Enabled = False
        Me.GroupBox31.ForeColor = System.Drawing.Color.Yellow
        Me.GroupBox31.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox31.Name = "GroupBox31"
        Me.GroupBox31.Size = New System.Drawing.Size(378, 272)
        Me.GroupBox31.TabIndex = 42
        Me.GroupBox31.TabStop = False
        Me.GroupBox31.Text = "GroupBox31"
        '
        'Button30
        '
        Me.Button30.BackColor = System.Drawing.Color.Yellow
        Me.Button30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button30.ForeColor = System.Drawing.Color.DarkGreen
        Me.Button30.Location = New System.Drawing.Point(220, 72)
        Me.Button30.Name = "Button30"
        Me.Button30.Size = New System.Drawing.Size(71, 31)
        Me.Button30.TabIndex = 40
        Me.Button30.Text = "Insert"
        Me.Button30.UseVisualStyleBackColor = False
        '
        'cvenue1
        '
        Me.cvenue1.DropDownHeight = 100
        Me.cvenue1.FormattingEnabled = True
        Me.cvenue1.IntegralHeight = False
        Me.cvenue1.ItemHeight = 15
        Me.cvenue1.Location = New System.Drawing.Point(136, 43)
        Me.cvenue1.MaxDropDownItems = 5
        Me.cvenue1.Name = "cvenue1"
        Me.cvenue1.Size = New System.Drawing.Size(156, 23)
        Me.cvenue1.TabIndex = 48
        '
        'Label121
        '
        Me.Label121.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label121.Location = New System.Drawing.Point(4, 48)
        Me.Label121.Name = "Label121"
        Me.Label121.Size = New System.Drawing.Size(133, 19)
        Me.Label121.TabIndex = 47
        Me.Label121.Text = "Venue"
        Me.Label121.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lstudy17
        '
        Me.lstudy17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstudy17.Location = New System.Drawing.Point(136, 21)
        Me.lstudy17.Name = "lstudy17"
        Me.lstudy17.Size = New System.Drawing.Size(159, 19)
        Me.lstudy17.TabIndex = 46
        Me.lstudy17.Text = "."
        '
        'Label123
        '
        Me.Label123.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label123.Location = New System.Drawing.Point(4, 21)
        Me.Label123.Name = "Label123"
        Me.Label123.Size = New System.Drawing.Size(133, 19)
        Me.Label123.TabIndex = 45
        Me.Label123.Text = "Study centre code"
        Me.Label123.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox30
        '
        Me.GroupBox30.Controls.Add(Me.dtp20)
        Me.GroupBox30.Controls.Add(Me.tbcode18)
        Me.GroupBox30.Controls.Add(Me.Label112)
        Me.GroupBox30.Controls.Add(Me.Button29)
        Me.GroupBox30.Controls.Add(Me.trem18)
        Me.GroupBox30.Controls.Add(Me.Label114)
        Me.GroupBox30.Controls.Add(Me.Label115)
        Me.GroupBox30.Controls.Add(Me.cvenue18)
        Me.GroupBox30.Controls.Add(Me.Label116)
        Me.GroupBox30.Controls.Add(Me.tblot18)
        Me.GroupBox30.Controls.Add(Me.Label117)
        Me.GroupBox30.Controls.Add(Me.dtp19)
        Me.GroupBox30.Controls.Add(Me.Label118)
        Me.GroupBox30.Controls.Add(Me.lstudy18)
        Me.GroupBox30.Controls.Add(Me.Label120)
        Me.GroupBox30.Dock = System.Windows.Forms.DockStyle.Right
        Me.GroupBox30.Enabled = False
        Me.GroupBox30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox30.ForeColor = System.Drawing.Color.Yellow
        Me.GroupBox30.Location = New System.Drawing.Point(384, 0)
        Me.GroupBox30.Name = "GroupBox30"
        Me.GroupBox30.Size = New System.Drawing.Size(655, 272)
        Me.GroupBox30.TabIndex = 41
        Me.GroupBox30.TabStop = False
        Me.GroupBox30.Text = "Batch Detail"
        '
        'dtp20
        '
        Me.dtp20.Location = New System.Drawing.Point(141, 149)
        Me.dtp20.Name = "dtp20"
        Me.dtp20.Size = New System.Drawing.Size(156, 21)
        Me.dtp20.TabIndex = 39
        '
        'tbcode18
        '
        Me.tbcode18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbcode18.ForeColor = System.Drawing.Color.DarkRed
        Me.tbcode18.Location = New System.Drawing.Point(141, 68)
        Me.tbcode18.Name = "tbcode18"
        Me.tbcode18.Size = New System.Drawing.Size(156, 21)
        Me.tbcode18.TabIndex = 38
        '
        'Label112
        '
        Me.Label112.ForeColor = System.Drawing.Color.Yellow
        Me.Label112.Location = New System.Drawing.Point(10, 70)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New System.Drawing.Size(133, 19)
        Me.Label112.TabIndex = 37
        Me.Label112.Text = "Batch code"
        Me.Label112.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button29
        '
        Me.Button29.BackColor = System.Drawing.Color.Yellow
        Me.Button29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button29.ForeColor = System.Drawing.Color.DarkGreen
        Me.Button29.Location = New System.Drawing.Point(224, 202)
        Me.Button29.Name = "Button29"
        Me.Button29.Size = New System.Drawing.Size(71, 31)
        Me.Button29.TabIndex = 36
        Me.Button29.Text = "Insert"
        Me.Button29.UseVisualStyleBackColor = False
        '
        'trem18
        '
        Me.trem18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.trem18.ForeColor = System.Drawing.Color.DarkRed
        Me.trem18.Location = New System.Drawing.Point(141, 175)
        Me.trem18.Name = "trem18"
        Me.trem18.Size = New System.Drawing.Size(156, 21)
        Me.trem18.TabIndex = 33
        '
        'Label114
        '
        Me.Label114.ForeColor = System.Drawing.Color.Yellow
        Me.Label114.Location = New System.Drawing.Point(9, 178)
        Me.Label114.Name = "Label114"
        Me.Label114.Size = New System.Drawing.Size(133, 19)
        Me.Label114.TabIndex = 32
        Me.Label114.Text = "Remark"
        Me.Label114.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label115
        '
        Me.Label115.ForeColor = System.Drawing.Color.Yellow
        Me.Label115.Location = New System.Drawing.Point(9, 149)
        Me.Label115.Name = "Label115"
        Me.Label115.Size = New System.Drawing.Size(133, 19)
        Me.Label115.TabIndex = 30
        Me.Label115.Text = "End date"
        Me.Label115.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cvenue18
        '
        Me.cvenue18.FormattingEnabled = True
        Me.cvenue18.Location = New System.Drawing.Point(141, 95)
        Me.cvenue18.Name = "cvenue18"
        Me.cvenue18.Size = New System.Drawing.Size(156, 23)
        Me.cvenue18.TabIndex = 29
        '
        'Label116
        '
        Me.Label116.ForeColor = System.Drawing.Color.Yellow
        Me.Label116.Location = New System.Drawing.Point(9, 98)
        Me.Label116.Name = "Label116"
        Me.Label116.Size = New System.Drawing.Size(133, 19)
        Me.Label116.TabIndex = 28
        Me.Label116.Text = "Venue"
        Me.Label116.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tblot18
        '
        Me.tblot18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tblot18.ForeColor = System.Drawing.Color.DarkRed
        Me.tblot18.Location = New System.Drawing.Point(141, 43)
        Me.tblot18.Name = "tblot18"
        Me.tblot18.Size = New System.Drawing.Size(159, 21)
        Me.tblot18.TabIndex = 27
        '
        'Label117
        '
        Me.Label117.ForeColor = System.Drawing.Color.Yellow
        Me.Label117.Location = New System.Drawing.Point(9, 46)
        Me.Label117.Name = "Label117"
        Me.Label117.Size = New System.Drawing.Size(133, 19)
        Me.Label117.TabIndex = 26
        Me.Label117.Text = "Batch lot"
        Me.Label117.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtp19
        '
        Me.dtp19.Location = New System.Drawing.Point(141, 122)
        Me.dtp19.Name = "dtp19"
        Me.dtp19.Size = New System.Drawing.Size(156, 21)
        Me.dtp19.TabIndex = 25
        '
        'Label118
        '
        Me.Label118.ForeColor = System.Drawing.Color.Yellow
        Me.Label118.Location = New System.Drawing.Point(9, 122)
        Me.Label118.Name = "Label118"
        Me.Label118.Size = New System.Drawing.Size(133, 19)
        Me.Label118.TabIndex = 24
        Me.Label118.Text = "Start date"
        Me.Label118.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lstudy18
        '
        Me.lstudy18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstudy18.Location = New System.Drawing.Point(141, 19)
        Me.lstudy18.Name = "lstudy18"
        Me.lstudy18.Size = New System.Drawing.Size(159, 19)
        Me.lstudy18.TabIndex = 21
        Me.lstudy18.Text = "."
        '
        'Label120
        '
        Me.Label120.ForeColor = System.Drawing.Color.Yellow
        Me.Label120.Location = New System.Drawing.Point(9, 19)
        Me.Label120.Name = "Label120"
        Me.Label120.Size = New System.Drawing.Size(133, 19)
        Me.Label120.TabIndex = 20
        Me.Label120.Text = "Study centre code"
        Me.Label120.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TabPage10
        '
        Me.TabPage10.BackColor = System.Drawing.Color.DarkGreen
        Me.TabPage10.Controls.Add(Me.Lupdate1)
        Me.TabPage10.Controls.Add(Me.lupdate)
        Me.TabPage10.Controls.Add(Me.Button31)
        Me.TabPage10.Controls.Add(Me.GroupBox32)
        Me.TabPage10.ForeColor = System.Drawing.Color.Yellow
        Me.TabPage10.Location = New System.Drawing.Point(4, 24)
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.Size = New System.Drawing.Size(1039, 272)
        Me.TabPage10.TabIndex = 9
        Me.TabPage10.Text = "Update"
        Me.TabPage10.UseVisualStyleBackColor = True
        '
        'Lupdate1
        '
        Me.Lupdate1.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lupdate1.ForeColor = System.Drawing.Color.AliceBlue
        Me.Lupdate1.Location = New System.Drawing.Point(574, 245)
        Me.Lupdate1.Name = "Lupdate1"
        Me.Lupdate1.Size = New System.Drawing.Size(462, 25)
        Me.Lupdate1.TabIndex = 110
        Me.Lupdate1.Text = "."
        Me.Lupdate1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lupdate
        '
        Me.lupdate.AutoEllipsis = True
        Me.lupdate.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lupdate.ForeColor = System.Drawing.Color.AliceBlue
        Me.lupdate.Location = New System.Drawing.Point(8, 245)
        Me.lupdate.Name = "lupdate"
        Me.lupdate.Size = New System.Drawing.Size(457, 25)
        Me.lupdate.TabIndex = 109
        Me.lupdate.Text = "."
        Me.lupdate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button31
        '
        Me.Button31.AutoEllipsis = True
        Me.Button31.BackColor = System.Drawing.Color.Yellow
        Me.Button31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button31.ForeColor = System.Drawing.Color.DarkGreen
        Me.Button31.Location = New System.Drawing.Point(471, 245)
        Me.Button31.Name = "Button31"
        Me.Button31.Size = New System.Drawing.Size(97, 25)
        Me.Button31.TabIndex = 108
        Me.Button31.Text = "SAVE"
        Me.Button31.UseVisualStyleBackColor = False
        '
        'GroupBox32
        '
        Me.GroupBox32.BackColor = System.Drawing.Color.DarkGreen
        Me.GroupBox32.Controls.Add(Me.Panel6)
        Me.GroupBox32.Location = New System.Drawing.Point(8, 3)
        Me.GroupBox32.Name = "GroupBox32"
        Me.GroupBox32.Size = New System.Drawing.Size(1028, 239)
        Me.GroupBox32.TabIndex = 2
        Me.GroupBox32.TabStop = False
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.dgupdate)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel6.Location = New System.Drawing.Point(3, 17)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(1022, 219)
        Me.Panel6.TabIndex = 0
        '
        'dgupdate
        '
        Me.dgupdate.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgupdate.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.dgupdate.BackgroundColor = System.Drawing.Color.DarkGreen
        Me.dgupdate.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.DarkGreen
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.DarkGreen
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgupdate.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgupdate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgupdate.GridColor = System.Drawing.Color.Yellow
        Me.dgupdate.Location = New System.Drawing.Point(0, 0)
        Me.dgupdate.Name = "dgupdate"
        Me.dgupdate.Size = New System.Drawing.Size(1022, 219)
        Me.dgupdate.TabIndex = 0
        '
        'checktable1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkGreen
        Me.ClientSize = New System.Drawing.Size(1370, 746)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel8)
        Me.Controls.Add(Me.Panel1)
        Me.ForeColor = System.Drawing.Color.Yellow
        Me.Name = "checktable1"
        Me.Text = "checktable1"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.dgbatch3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.dgbatch2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.dgbatch1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox16.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.GroupBox18.ResumeLayout(False)
        Me.GroupBox18.PerformLayout()
        Me.GroupBox19.ResumeLayout(False)
        Me.GroupBox19.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.GroupBox20.ResumeLayout(False)
        Me.GroupBox20.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.GroupBox23.ResumeLayout(False)
        Me.GroupBox24.ResumeLayout(False)
        Me.GroupBox24.PerformLayout()
        Me.TabPage8.ResumeLayout(False)
        Me.GroupBox29.ResumeLayout(False)
        Me.GroupBox29.PerformLayout()
        Me.GroupBox27.ResumeLayout(False)
        Me.GroupBox27.PerformLayout()
        Me.GroupBox26.ResumeLayout(False)
        Me.GroupBox28.ResumeLayout(False)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage9.ResumeLayout(False)
        Me.GroupBox31.ResumeLayout(False)
        Me.GroupBox30.ResumeLayout(False)
        Me.GroupBox30.PerformLayout()
        Me.TabPage10.ResumeLayout(False)
        Me.GroupBox32.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        CType(Me.dgupdate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
