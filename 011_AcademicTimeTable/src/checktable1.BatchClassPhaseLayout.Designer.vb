Partial Class checktable1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Me.GroupBox5.Controls.Add(Me.Label15)
        Me.GroupBox5.Controls.Add(Me.Label16)
        Me.GroupBox5.Controls.Add(Me.cvenue)
        Me.GroupBox5.Controls.Add(Me.Label17)
        Me.GroupBox5.Controls.Add(Me.tblot1)
        Me.GroupBox5.Controls.Add(Me.Label18)
        Me.GroupBox5.Controls.Add(Me.dtp2)
        Me.GroupBox5.Controls.Add(Me.Label19)
        Me.GroupBox5.Controls.Add(Me.lstudy1)
        Me.GroupBox5.Controls.Add(Me.Label21)
        Me.GroupBox5.Enabled = False
        Me.GroupBox5.ForeColor = System.Drawing.Color.Yellow
        Me.GroupBox5.Location = New System.Drawing.Point(330, 0)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(374, 265)
        Me.GroupBox5.TabIndex = 39
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Batch Detail"
        Me.dtp3.Location = New System.Drawing.Point(141, 149)
        Me.dtp3.Name = "dtp3"
        Me.dtp3.Size = New System.Drawing.Size(156, 21)
        Me.dtp3.TabIndex = 39
        Me.tbcode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbcode.ForeColor = System.Drawing.Color.DarkRed
        Me.tbcode.Location = New System.Drawing.Point(141, 68)
        Me.tbcode.Name = "tbcode"
        Me.tbcode.Size = New System.Drawing.Size(156, 21)
        Me.tbcode.TabIndex = 38
        Me.Label13.ForeColor = System.Drawing.Color.Yellow
        Me.Label13.Location = New System.Drawing.Point(10, 70)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(133, 19)
        Me.Label13.TabIndex = 37
        Me.Label13.Text = "Batch code"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button7.BackColor = System.Drawing.Color.Yellow
        Me.Button7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7.ForeColor = System.Drawing.Color.DarkGreen
        Me.Button7.Location = New System.Drawing.Point(226, 232)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(71, 31)
        Me.Button7.TabIndex = 36
        Me.Button7.Text = "Insert"
        Me.Button7.UseVisualStyleBackColor = False
        Me.trem.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.trem.ForeColor = System.Drawing.Color.DarkRed
        Me.trem.Location = New System.Drawing.Point(141, 175)
        Me.trem.Name = "trem"
        Me.trem.Size = New System.Drawing.Size(156, 21)
        Me.trem.TabIndex = 33
        Me.Label15.ForeColor = System.Drawing.Color.Yellow
        Me.Label15.Location = New System.Drawing.Point(9, 178)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(133, 19)
        Me.Label15.TabIndex = 32
        Me.Label15.Text = "Remark"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label16.ForeColor = System.Drawing.Color.Yellow
        Me.Label16.Location = New System.Drawing.Point(9, 149)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(133, 19)
        Me.Label16.TabIndex = 30
        Me.Label16.Text = "End date"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cvenue.FormattingEnabled = True
        Me.cvenue.Location = New System.Drawing.Point(141, 95)
        Me.cvenue.Name = "cvenue"
        Me.cvenue.Size = New System.Drawing.Size(156, 23)
        Me.cvenue.TabIndex = 29
        Me.Label17.ForeColor = System.Drawing.Color.Yellow
        Me.Label17.Location = New System.Drawing.Point(9, 98)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(133, 19)
        Me.Label17.TabIndex = 28
        Me.Label17.Text = "Venue"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tblot1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tblot1.ForeColor = System.Drawing.Color.DarkRed
        Me.tblot1.Location = New System.Drawing.Point(141, 43)
        Me.tblot1.Name = "tblot1"
        Me.tblot1.Size = New System.Drawing.Size(159, 21)
        Me.tblot1.TabIndex = 27
        Me.Label18.ForeColor = System.Drawing.Color.Yellow
        Me.Label18.Location = New System.Drawing.Point(9, 46)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(133, 19)
        Me.Label18.TabIndex = 26
        Me.Label18.Text = "Batch lot"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.dtp2.Location = New System.Drawing.Point(141, 122)
        Me.dtp2.Name = "dtp2"
        Me.dtp2.Size = New System.Drawing.Size(156, 21)
        Me.dtp2.TabIndex = 25
        Me.Label19.ForeColor = System.Drawing.Color.Yellow
        Me.Label19.Location = New System.Drawing.Point(9, 122)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(133, 19)
        Me.Label19.TabIndex = 24
        Me.Label19.Text = "Start date"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lstudy1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstudy1.Location = New System.Drawing.Point(141, 19)
        Me.lstudy1.Name = "lstudy1"
        Me.lstudy1.Size = New System.Drawing.Size(159, 19)
        Me.lstudy1.TabIndex = 21
        Me.lstudy1.Text = "."
        Me.Label21.ForeColor = System.Drawing.Color.Yellow
        Me.Label21.Location = New System.Drawing.Point(9, 19)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(133, 19)
        Me.Label21.TabIndex = 20
        Me.Label21.Text = "Study centre code"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.GroupBox4.Controls.Add(Me.cprogram)
        Me.GroupBox4.Controls.Add(Me.Label5)
        Me.GroupBox4.Controls.Add(Me.Button6)
        Me.GroupBox4.Controls.Add(Me.cpplot)
        Me.GroupBox4.Controls.Add(Me.Label12)
        Me.GroupBox4.Controls.Add(Me.tdayweek)
        Me.GroupBox4.Controls.Add(Me.Label11)
        Me.GroupBox4.Controls.Add(Me.thrsday)
        Me.GroupBox4.Controls.Add(Me.Label10)
        Me.GroupBox4.Controls.Add(Me.cslotlot)
        Me.GroupBox4.Controls.Add(Me.Label9)
        Me.GroupBox4.Controls.Add(Me.tblot)
        Me.GroupBox4.Controls.Add(Me.Label7)
        Me.GroupBox4.Controls.Add(Me.dtp1)
        Me.GroupBox4.Controls.Add(Me.Label6)
        Me.GroupBox4.Controls.Add(Me.lstudy)
        Me.GroupBox4.Controls.Add(Me.Label4)
        Me.GroupBox4.Dock = System.Windows.Forms.DockStyle.Left
        Me.GroupBox4.Enabled = False
        Me.GroupBox4.ForeColor = System.Drawing.Color.Yellow
        Me.GroupBox4.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(315, 262)
        Me.GroupBox4.TabIndex = 20
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Batch Lot Detail"
        Me.cprogram.DropDownHeight = 100
        Me.cprogram.FormattingEnabled = True
        Me.cprogram.IntegralHeight = False
        Me.cprogram.ItemHeight = 15
        Me.cprogram.Location = New System.Drawing.Point(142, 97)
        Me.cprogram.MaxDropDownItems = 5
        Me.cprogram.Name = "cprogram"
        Me.cprogram.Size = New System.Drawing.Size(156, 23)
        Me.cprogram.TabIndex = 38
        Me.Label5.ForeColor = System.Drawing.Color.Yellow
        Me.Label5.Location = New System.Drawing.Point(10, 100)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(133, 19)
        Me.Label5.TabIndex = 37
        Me.Label5.Text = "Program  code"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button6.BackColor = System.Drawing.Color.Yellow
        Me.Button6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.ForeColor = System.Drawing.Color.DarkGreen
        Me.Button6.Location = New System.Drawing.Point(231, 233)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(71, 31)
        Me.Button6.TabIndex = 36
        Me.Button6.Text = "Insert"
        Me.Button6.UseVisualStyleBackColor = False
        Me.cpplot.FormattingEnabled = True
        Me.cpplot.Location = New System.Drawing.Point(141, 206)
        Me.cpplot.Name = "cpplot"
        Me.cpplot.Size = New System.Drawing.Size(156, 23)
        Me.cpplot.TabIndex = 35
        Me.Label12.ForeColor = System.Drawing.Color.Yellow
        Me.Label12.Location = New System.Drawing.Point(9, 209)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(133, 19)
        Me.Label12.TabIndex = 34
        Me.Label12.Text = "Phase plan lot"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tdayweek.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tdayweek.ForeColor = System.Drawing.Color.DarkRed
        Me.tdayweek.Location = New System.Drawing.Point(141, 180)
        Me.tdayweek.Name = "tdayweek"
        Me.tdayweek.Size = New System.Drawing.Size(156, 21)
        Me.tdayweek.TabIndex = 33
        Me.Label11.ForeColor = System.Drawing.Color.Yellow
        Me.Label11.Location = New System.Drawing.Point(9, 183)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(133, 19)
        Me.Label11.TabIndex = 32
        Me.Label11.Text = "Avg. days in a week"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.thrsday.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.thrsday.ForeColor = System.Drawing.Color.DarkRed
        Me.thrsday.Location = New System.Drawing.Point(141, 154)
        Me.thrsday.Name = "thrsday"
        Me.thrsday.Size = New System.Drawing.Size(156, 21)
        Me.thrsday.TabIndex = 31
        Me.Label10.ForeColor = System.Drawing.Color.Yellow
        Me.Label10.Location = New System.Drawing.Point(9, 157)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(133, 19)
        Me.Label10.TabIndex = 30
        Me.Label10.Text = "Avg. Hrs. in a day"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cslotlot.FormattingEnabled = True
        Me.cslotlot.Location = New System.Drawing.Point(141, 125)
        Me.cslotlot.Name = "cslotlot"
        Me.cslotlot.Size = New System.Drawing.Size(156, 23)
        Me.cslotlot.TabIndex = 29
        Me.Label9.ForeColor = System.Drawing.Color.Yellow
        Me.Label9.Location = New System.Drawing.Point(9, 128)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(133, 19)
        Me.Label9.TabIndex = 28
        Me.Label9.Text = "Slot lot"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tblot.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tblot.ForeColor = System.Drawing.Color.DarkRed
        Me.tblot.Location = New System.Drawing.Point(141, 43)
        Me.tblot.Name = "tblot"
        Me.tblot.Size = New System.Drawing.Size(159, 21)
        Me.tblot.TabIndex = 27
        Me.Label7.ForeColor = System.Drawing.Color.Yellow
        Me.Label7.Location = New System.Drawing.Point(9, 46)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(133, 19)
        Me.Label7.TabIndex = 26
        Me.Label7.Text = "Batch lot"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.dtp1.Location = New System.Drawing.Point(141, 70)
        Me.dtp1.Name = "dtp1"
        Me.dtp1.Size = New System.Drawing.Size(156, 21)
        Me.dtp1.TabIndex = 25
        Me.Label6.ForeColor = System.Drawing.Color.Yellow
        Me.Label6.Location = New System.Drawing.Point(9, 70)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(133, 19)
        Me.Label6.TabIndex = 24
        Me.Label6.Text = "Start date"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lstudy.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstudy.Location = New System.Drawing.Point(141, 19)
        Me.lstudy.Name = "lstudy"
        Me.lstudy.Size = New System.Drawing.Size(159, 19)
        Me.lstudy.TabIndex = 21
        Me.lstudy.Text = "."
        Me.Label4.ForeColor = System.Drawing.Color.Yellow
        Me.Label4.Location = New System.Drawing.Point(9, 19)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(133, 19)
        Me.Label4.TabIndex = 20
        Me.Label4.Text = "Study centre code"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TabPage2.BackColor = System.Drawing.Color.DarkGreen
        Me.TabPage2.Controls.Add(Me.GroupBox8)
        Me.TabPage2.Controls.Add(Me.GroupBox9)
        Me.TabPage2.ForeColor = System.Drawing.Color.Yellow
        Me.TabPage2.Location = New System.Drawing.Point(4, 24)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1039, 272)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Batch Details"
        Me.TabPage2.UseVisualStyleBackColor = True
        Me.GroupBox8.Controls.Add(Me.Button11)
        Me.GroupBox8.Controls.Add(Me.Label63)
        Me.GroupBox8.Controls.Add(Me.tclasses1)
        Me.GroupBox8.Controls.Add(Me.Label72)
        Me.GroupBox8.Controls.Add(Me.tchange)
        Me.GroupBox8.Controls.Add(Me.Label71)
        Me.GroupBox8.Controls.Add(Me.dtp11)
        Me.GroupBox8.Controls.Add(Me.Label70)
        Me.GroupBox8.Controls.Add(Me.dtp10)
        Me.GroupBox8.Controls.Add(Me.Label69)
        Me.GroupBox8.Controls.Add(Me.ceid)
        Me.GroupBox8.Controls.Add(Me.Label68)
        Me.GroupBox8.Controls.Add(Me.csub2)
        Me.GroupBox8.Controls.Add(Me.Label67)
        Me.GroupBox8.Controls.Add(Me.cbcode2)
        Me.GroupBox8.Controls.Add(Me.Label66)
        Me.GroupBox8.Controls.Add(Me.lstudy4)
        Me.GroupBox8.Controls.Add(Me.Label65)
        Me.GroupBox8.Dock = System.Windows.Forms.DockStyle.Left
        Me.GroupBox8.Enabled = False
        Me.GroupBox8.ForeColor = System.Drawing.Color.Yellow
        Me.GroupBox8.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(372, 266)
        Me.GroupBox8.TabIndex = 41
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Faculty batch association"
        Me.Button11.BackColor = System.Drawing.Color.Yellow
        Me.Button11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button11.ForeColor = System.Drawing.Color.DarkGreen
        Me.Button11.Location = New System.Drawing.Point(235, 231)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(71, 31)
        Me.Button11.TabIndex = 40
        Me.Button11.Text = "Insert"
        Me.Button11.UseVisualStyleBackColor = False
        Me.Label63.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.ForeColor = System.Drawing.Color.White
        Me.Label63.Location = New System.Drawing.Point(86, 231)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(133, 19)
        Me.Label63.TabIndex = 75
        Me.Label63.Text = "Eg. 61,62,68,69"
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tclasses1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tclasses1.ForeColor = System.Drawing.Color.DarkRed
        Me.tclasses1.Location = New System.Drawing.Point(119, 203)
        Me.tclasses1.Name = "tclasses1"
        Me.tclasses1.Size = New System.Drawing.Size(156, 21)
        Me.tclasses1.TabIndex = 73
        Me.Label72.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label72.Location = New System.Drawing.Point(12, 202)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(108, 19)
        Me.Label72.TabIndex = 72
        Me.Label72.Text = "Classes taken at"
        Me.Label72.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tchange.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tchange.ForeColor = System.Drawing.Color.DarkRed
        Me.tchange.Location = New System.Drawing.Point(119, 178)
        Me.tchange.Name = "tchange"
        Me.tchange.Size = New System.Drawing.Size(156, 21)
        Me.tchange.TabIndex = 71
        Me.Label71.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.Location = New System.Drawing.Point(12, 179)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(108, 19)
        Me.Label71.TabIndex = 70
        Me.Label71.Text = "Change no"
        Me.Label71.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.dtp11.Location = New System.Drawing.Point(119, 152)
        Me.dtp11.Name = "dtp11"
        Me.dtp11.Size = New System.Drawing.Size(156, 21)
        Me.dtp11.TabIndex = 69
        Me.Label70.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.Location = New System.Drawing.Point(12, 152)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(108, 19)
        Me.Label70.TabIndex = 68
        Me.Label70.Text = "Ended on"
        Me.Label70.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.dtp10.Location = New System.Drawing.Point(119, 126)
        Me.dtp10.Name = "dtp10"
        Me.dtp10.Size = New System.Drawing.Size(156, 21)
        Me.dtp10.TabIndex = 67
        Me.Label69.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.Location = New System.Drawing.Point(12, 126)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(108, 19)
        Me.Label69.TabIndex = 66
        Me.Label69.Text = "Allotted on"
        Me.Label69.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ceid.DropDownHeight = 100
        Me.ceid.FormattingEnabled = True
        Me.ceid.IntegralHeight = False
        Me.ceid.ItemHeight = 15
        Me.ceid.Location = New System.Drawing.Point(119, 98)
        Me.ceid.MaxDropDownItems = 5
        Me.ceid.Name = "ceid"
        Me.ceid.Size = New System.Drawing.Size(156, 23)
        Me.ceid.TabIndex = 65
        Me.Label68.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.Location = New System.Drawing.Point(13, 100)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(108, 19)
        Me.Label68.TabIndex = 64
        Me.Label68.Text = "Staff id"
        Me.Label68.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.csub2.DropDownHeight = 100
        Me.csub2.FormattingEnabled = True
        Me.csub2.IntegralHeight = False
        Me.csub2.ItemHeight = 15
        Me.csub2.Location = New System.Drawing.Point(119, 70)
        Me.csub2.MaxDropDownItems = 5
        Me.csub2.Name = "csub2"
        Me.csub2.Size = New System.Drawing.Size(156, 23)
        Me.csub2.TabIndex = 63
        Me.Label67.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label67.Location = New System.Drawing.Point(13, 72)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(108, 19)
        Me.Label67.TabIndex = 62
        Me.Label67.Text = "Subject code"
        Me.Label67.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbcode2.DropDownHeight = 100
        Me.cbcode2.FormattingEnabled = True
        Me.cbcode2.IntegralHeight = False
        Me.cbcode2.ItemHeight = 15
        Me.cbcode2.Location = New System.Drawing.Point(119, 42)
        Me.cbcode2.MaxDropDownItems = 5
        Me.cbcode2.Name = "cbcode2"
        Me.cbcode2.Size = New System.Drawing.Size(156, 23)
        Me.cbcode2.TabIndex = 61
        Me.Label66.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.Location = New System.Drawing.Point(13, 44)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(108, 19)
        Me.Label66.TabIndex = 60
        Me.Label66.Text = "Batch code"
        Me.Label66.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lstudy4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstudy4.Location = New System.Drawing.Point(119, 19)
        Me.lstudy4.Name = "lstudy4"
        Me.lstudy4.Size = New System.Drawing.Size(156, 19)
        Me.lstudy4.TabIndex = 59
        Me.lstudy4.Text = "."
        Me.Label65.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.Location = New System.Drawing.Point(12, 19)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(108, 19)
        Me.Label65.TabIndex = 58
        Me.Label65.Text = "Study centre code"
        Me.Label65.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.GroupBox9.Controls.Add(Me.dtp13)
        Me.GroupBox9.Controls.Add(Me.Tbcode5)
        Me.GroupBox9.Controls.Add(Me.Label36)
        Me.GroupBox9.Controls.Add(Me.Button13)
        Me.GroupBox9.Controls.Add(Me.Trem5)
        Me.GroupBox9.Controls.Add(Me.Label37)
        Me.GroupBox9.Controls.Add(Me.Label38)
        Me.GroupBox9.Controls.Add(Me.Cvenue5)
        Me.GroupBox9.Controls.Add(Me.Label39)
        Me.GroupBox9.Controls.Add(Me.Tblot5)
        Me.GroupBox9.Controls.Add(Me.Label40)
        Me.GroupBox9.Controls.Add(Me.dtp12)
        Me.GroupBox9.Controls.Add(Me.Label41)
        Me.GroupBox9.Controls.Add(Me.lstudy5)
        Me.GroupBox9.Controls.Add(Me.Label43)
        Me.GroupBox9.Dock = System.Windows.Forms.DockStyle.Right
        Me.GroupBox9.Enabled = False
        Me.GroupBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox9.ForeColor = System.Drawing.Color.Yellow
        Me.GroupBox9.Location = New System.Drawing.Point(381, 3)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(655, 266)
        Me.GroupBox9.TabIndex = 40
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Batch Detail"
        Me.dtp13.Location = New System.Drawing.Point(141, 149)
        Me.dtp13.Name = "dtp13"
        Me.dtp13.Size = New System.Drawing.Size(156, 21)
        Me.dtp13.TabIndex = 39
        Me.Tbcode5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tbcode5.ForeColor = System.Drawing.Color.DarkRed
        Me.Tbcode5.Location = New System.Drawing.Point(141, 68)
        Me.Tbcode5.Name = "Tbcode5"
        Me.Tbcode5.Size = New System.Drawing.Size(156, 21)
        Me.Tbcode5.TabIndex = 38
        Me.Label36.ForeColor = System.Drawing.Color.Yellow
        Me.Label36.Location = New System.Drawing.Point(10, 70)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(133, 19)
        Me.Label36.TabIndex = 37
        Me.Label36.Text = "Batch code"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button13.BackColor = System.Drawing.Color.Yellow
        Me.Button13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button13.ForeColor = System.Drawing.Color.DarkGreen
        Me.Button13.Location = New System.Drawing.Point(226, 232)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(71, 31)
        Me.Button13.TabIndex = 36
        Me.Button13.Text = "Insert"
        Me.Button13.UseVisualStyleBackColor = False
        Me.Trem5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Trem5.ForeColor = System.Drawing.Color.DarkRed
        Me.Trem5.Location = New System.Drawing.Point(141, 175)
        Me.Trem5.Name = "Trem5"
        Me.Trem5.Size = New System.Drawing.Size(156, 21)
        Me.Trem5.TabIndex = 33
        Me.Label37.ForeColor = System.Drawing.Color.Yellow
        Me.Label37.Location = New System.Drawing.Point(9, 178)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(133, 19)
        Me.Label37.TabIndex = 32
        Me.Label37.Text = "Remark"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label38.ForeColor = System.Drawing.Color.Yellow
        Me.Label38.Location = New System.Drawing.Point(9, 149)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(133, 19)
        Me.Label38.TabIndex = 30
        Me.Label38.Text = "End date"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Cvenue5.FormattingEnabled = True
        Me.Cvenue5.Location = New System.Drawing.Point(141, 95)
        Me.Cvenue5.Name = "Cvenue5"
        Me.Cvenue5.Size = New System.Drawing.Size(156, 23)
        Me.Cvenue5.TabIndex = 29
        Me.Label39.ForeColor = System.Drawing.Color.Yellow
        Me.Label39.Location = New System.Drawing.Point(9, 98)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(133, 19)
        Me.Label39.TabIndex = 28
        Me.Label39.Text = "Venue"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Tblot5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tblot5.ForeColor = System.Drawing.Color.DarkRed
        Me.Tblot5.Location = New System.Drawing.Point(141, 43)
        Me.Tblot5.Name = "Tblot5"
        Me.Tblot5.Size = New System.Drawing.Size(159, 21)
        Me.Tblot5.TabIndex = 27
        Me.Label40.ForeColor = System.Drawing.Color.Yellow
        Me.Label40.Location = New System.Drawing.Point(9, 46)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(133, 19)
        Me.Label40.TabIndex = 26
        Me.Label40.Text = "Batch lot"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.dtp12.Location = New System.Drawing.Point(141, 122)
        Me.dtp12.Name = "dtp12"
        Me.dtp12.Size = New System.Drawing.Size(156, 21)
        Me.dtp12.TabIndex = 25
        Me.Label41.ForeColor = System.Drawing.Color.Yellow
        Me.Label41.Location = New System.Drawing.Point(9, 122)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(133, 19)
        Me.Label41.TabIndex = 24
        Me.Label41.Text = "Start date"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lstudy5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstudy5.Location = New System.Drawing.Point(141, 19)
        Me.lstudy5.Name = "lstudy5"
        Me.lstudy5.Size = New System.Drawing.Size(159, 19)
        Me.lstudy5.TabIndex = 21
        Me.lstudy5.Text = "."
        Me.Label43.ForeColor = System.Drawing.Color.Yellow
        Me.Label43.Location = New System.Drawing.Point(9, 19)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(133, 19)
        Me.Label43.TabIndex = 20
        Me.Label43.Text = "Study centre code"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TabPage3.BackColor = System.Drawing.Color.DarkGreen
        Me.TabPage3.Controls.Add(Me.GroupBox13)
        Me.TabPage3.Controls.Add(Me.GroupBox12)
        Me.TabPage3.Controls.Add(Me.GroupBox10)
        Me.TabPage3.ForeColor = System.Drawing.Color.Yellow
        Me.TabPage3.Location = New System.Drawing.Point(4, 24)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(1039, 272)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Class"
        Me.TabPage3.UseVisualStyleBackColor = True
        Me.GroupBox13.Dock = System.Windows.Forms.DockStyle.Right
        Me.GroupBox13.Enabled = False
        Me.GroupBox13.Location = New System.Drawing.Point(715, 0)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(324, 272)
        Me.GroupBox13.TabIndex = 2
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "GroupBox13"
        Me.GroupBox12.Enabled = False
        Me.GroupBox12.Location = New System.Drawing.Point(333, 4)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(376, 265)
        Me.GroupBox12.TabIndex = 1
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "GroupBox12"
        Me.GroupBox10.Controls.Add(Me.cpplot1)
        Me.GroupBox10.Controls.Add(Me.cclass1)
        Me.GroupBox10.Controls.Add(Me.cplot1)
        Me.GroupBox10.Controls.Add(Me.csccode1)
        Me.GroupBox10.Controls.Add(Me.Label23)
        Me.GroupBox10.Controls.Add(Me.Button15)
        Me.GroupBox10.Controls.Add(Me.tnoh)
        Me.GroupBox10.Controls.Add(Me.Label26)
        Me.GroupBox10.Controls.Add(Me.cpname)
        Me.GroupBox10.Controls.Add(Me.Label42)
        Me.GroupBox10.Controls.Add(Me.Label28)
        Me.GroupBox10.Controls.Add(Me.Label44)
        Me.GroupBox10.Controls.Add(Me.Label46)
        Me.GroupBox10.Dock = System.Windows.Forms.DockStyle.Left
        Me.GroupBox10.Enabled = False
        Me.GroupBox10.ForeColor = System.Drawing.Color.Yellow
        Me.GroupBox10.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(324, 272)
        Me.GroupBox10.TabIndex = 0
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Phase plan code"
        Me.cpplot1.FormattingEnabled = True
        Me.cpplot1.Location = New System.Drawing.Point(107, 126)
        Me.cpplot1.Name = "cpplot1"
        Me.cpplot1.Size = New System.Drawing.Size(156, 23)
        Me.cpplot1.TabIndex = 71
        Me.cclass1.DropDownHeight = 100
        Me.cclass1.FormattingEnabled = True
        Me.cclass1.IntegralHeight = False
        Me.cclass1.ItemHeight = 15
        Me.cclass1.Location = New System.Drawing.Point(107, 17)
        Me.cclass1.MaxDropDownItems = 5
        Me.cclass1.Name = "cclass1"
        Me.cclass1.Size = New System.Drawing.Size(156, 23)
        Me.cclass1.TabIndex = 70
        Me.cplot1.DropDownHeight = 100
        Me.cplot1.FormattingEnabled = True
        Me.cplot1.IntegralHeight = False
        Me.cplot1.ItemHeight = 15
        Me.cplot1.Location = New System.Drawing.Point(107, 72)
        Me.cplot1.MaxDropDownItems = 5
        Me.cplot1.Name = "cplot1"
        Me.cplot1.Size = New System.Drawing.Size(156, 23)
        Me.cplot1.TabIndex = 69
        Me.csccode1.DropDownHeight = 100
        Me.csccode1.FormattingEnabled = True
        Me.csccode1.IntegralHeight = False
        Me.csccode1.ItemHeight = 15
        Me.csccode1.Location = New System.Drawing.Point(107, 45)
        Me.csccode1.MaxDropDownItems = 5
        Me.csccode1.Name = "csccode1"
        Me.csccode1.Size = New System.Drawing.Size(156, 23)
        Me.csccode1.TabIndex = 68
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(15, 74)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(94, 19)
        Me.Label23.TabIndex = 67
        Me.Label23.Text = "Topic lot"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button15.BackColor = System.Drawing.Color.Yellow
        Me.Button15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button15.ForeColor = System.Drawing.Color.DarkGreen
        Me.Button15.Location = New System.Drawing.Point(232, 228)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(71, 31)
        Me.Button15.TabIndex = 66
        Me.Button15.Text = "Insert"
        Me.Button15.UseVisualStyleBackColor = False
        Me.tnoh.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tnoh.ForeColor = System.Drawing.Color.DarkRed
        Me.tnoh.Location = New System.Drawing.Point(107, 153)
        Me.tnoh.Name = "tnoh"
        Me.tnoh.Size = New System.Drawing.Size(156, 21)
        Me.tnoh.TabIndex = 65
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(14, 156)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(94, 19)
        Me.Label26.TabIndex = 64
        Me.Label26.Text = "No. of hours"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cpname.FormattingEnabled = True
        Me.cpname.Location = New System.Drawing.Point(107, 99)
        Me.cpname.Name = "cpname"
        Me.cpname.Size = New System.Drawing.Size(156, 23)
        Me.cpname.TabIndex = 63
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(14, 102)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(94, 19)
        Me.Label42.TabIndex = 62
        Me.Label42.Text = "Phase name"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(14, 50)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(94, 19)
        Me.Label28.TabIndex = 61
        Me.Label28.Text = "Subject code"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(14, 127)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(94, 19)
        Me.Label44.TabIndex = 60
        Me.Label44.Text = "Phase plan lot"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(14, 23)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(94, 19)
        Me.Label46.TabIndex = 59
        Me.Label46.Text = "Class"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TabPage4.BackColor = System.Drawing.Color.DarkGreen
        Me.TabPage4.Controls.Add(Me.GroupBox14)
        Me.TabPage4.Controls.Add(Me.GroupBox15)
        Me.TabPage4.Controls.Add(Me.GroupBox16)
        Me.TabPage4.ForeColor = System.Drawing.Color.Yellow
        Me.TabPage4.Location = New System.Drawing.Point(4, 24)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(1039, 272)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Phasename"
        Me.TabPage4.UseVisualStyleBackColor = True
        Me.GroupBox14.Dock = System.Windows.Forms.DockStyle.Right
        Me.GroupBox14.Enabled = False
        Me.GroupBox14.Location = New System.Drawing.Point(715, 0)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(324, 272)
        Me.GroupBox14.TabIndex = 5
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "GroupBox14"
        Me.GroupBox15.Enabled = False
        Me.GroupBox15.ForeColor = System.Drawing.Color.Yellow
        Me.GroupBox15.Location = New System.Drawing.Point(333, 2)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(376, 265)
        Me.GroupBox15.TabIndex = 4
        Me.GroupBox15.TabStop = False
        Me.GroupBox15.Text = "Phase Name"
        Me.GroupBox16.Controls.Add(Me.cpplot2)
        Me.GroupBox16.Controls.Add(Me.cclass2)
        Me.GroupBox16.Controls.Add(Me.ctplot2)
        Me.GroupBox16.Controls.Add(Me.csccode2)
        Me.GroupBox16.Controls.Add(Me.Label29)
        Me.GroupBox16.Controls.Add(Me.Button16)
        Me.GroupBox16.Controls.Add(Me.tnoh2)
        Me.GroupBox16.Controls.Add(Me.Label30)
        Me.GroupBox16.Controls.Add(Me.cpname2)
        Me.GroupBox16.Controls.Add(Me.Label31)
        Me.GroupBox16.Controls.Add(Me.Label32)
        Me.GroupBox16.Controls.Add(Me.Label33)
        Me.GroupBox16.Controls.Add(Me.Label35)
        Me.GroupBox16.Dock = System.Windows.Forms.DockStyle.Left
        Me.GroupBox16.Enabled = False
        Me.GroupBox16.ForeColor = System.Drawing.Color.Yellow
        Me.GroupBox16.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(324, 272)
        Me.GroupBox16.TabIndex = 3
        Me.GroupBox16.TabStop = False
        Me.GroupBox16.Text = "Phase plan code"
        Me.cpplot2.FormattingEnabled = True
        Me.cpplot2.Location = New System.Drawing.Point(107, 126)
        Me.cpplot2.Name = "cpplot2"
        Me.cpplot2.Size = New System.Drawing.Size(156, 23)
        Me.cpplot2.TabIndex = 71
        Me.cclass2.DropDownHeight = 100
        Me.cclass2.FormattingEnabled = True
        Me.cclass2.IntegralHeight = False
        Me.cclass2.ItemHeight = 15
        Me.cclass2.Location = New System.Drawing.Point(107, 17)
        Me.cclass2.MaxDropDownItems = 5
        Me.cclass2.Name = "cclass2"
        Me.cclass2.Size = New System.Drawing.Size(156, 23)
        Me.cclass2.TabIndex = 70
        Me.ctplot2.DropDownHeight = 100
        Me.ctplot2.FormattingEnabled = True
        Me.ctplot2.IntegralHeight = False
        Me.ctplot2.ItemHeight = 15
        Me.ctplot2.Location = New System.Drawing.Point(107, 72)
        Me.ctplot2.MaxDropDownItems = 5
        Me.ctplot2.Name = "ctplot2"
        Me.ctplot2.Size = New System.Drawing.Size(156, 23)
        Me.ctplot2.TabIndex = 69
        Me.csccode2.DropDownHeight = 100
        Me.csccode2.FormattingEnabled = True
        Me.csccode2.IntegralHeight = False
        Me.csccode2.ItemHeight = 15
        Me.csccode2.Location = New System.Drawing.Point(107, 45)
        Me.csccode2.MaxDropDownItems = 5
        Me.csccode2.Name = "csccode2"
        Me.csccode2.Size = New System.Drawing.Size(156, 23)
        Me.csccode2.TabIndex = 68
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(15, 74)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(94, 19)
        Me.Label29.TabIndex = 67
        Me.Label29.Text = "Topic lot"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button16.BackColor = System.Drawing.Color.Yellow
        Me.Button16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button16.ForeColor = System.Drawing.Color.DarkGreen
        Me.Button16.Location = New System.Drawing.Point(232, 228)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(71, 31)
        Me.Button16.TabIndex = 66
        Me.Button16.Text = "Insert"
        Me.Button16.UseVisualStyleBackColor = False
        Me.tnoh2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tnoh2.ForeColor = System.Drawing.Color.DarkRed
        Me.tnoh2.Location = New System.Drawing.Point(107, 153)
        Me.tnoh2.Name = "tnoh2"
        Me.tnoh2.Size = New System.Drawing.Size(156, 21)
        Me.tnoh2.TabIndex = 65
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(14, 156)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(94, 19)
        Me.Label30.TabIndex = 64
        Me.Label30.Text = "No. of hours"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cpname2.FormattingEnabled = True
        Me.cpname2.Location = New System.Drawing.Point(107, 99)
        Me.cpname2.Name = "cpname2"
        Me.cpname2.Size = New System.Drawing.Size(156, 23)
        Me.cpname2.TabIndex = 63
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(14, 102)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(94, 19)
        Me.Label31.TabIndex = 62
        Me.Label31.Text = "Phase name"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(14, 50)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(94, 19)
        Me.Label32.TabIndex = 61
        Me.Label32.Text = "Subject code"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(14, 127)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(94, 19)
        Me.Label33.TabIndex = 60
        Me.Label33.Text = "Phase plan lot"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(14, 23)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(94, 19)
        Me.Label35.TabIndex = 59
        Me.Label35.Text = "Class"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TabPage5.BackColor = System.Drawing.Color.DarkGreen
        Me.TabPage5.Controls.Add(Me.GroupBox18)
        Me.TabPage5.Controls.Add(Me.GroupBox17)
        Me.TabPage5.Controls.Add(Me.GroupBox19)
        Me.TabPage5.ForeColor = System.Drawing.Color.Yellow
        Me.TabPage5.Location = New System.Drawing.Point(4, 24)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(1039, 272)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Phase Plan Lot"
        Me.TabPage5.UseVisualStyleBackColor = True
        Me.GroupBox18.Controls.Add(Me.cblot3)
        Me.GroupBox18.Controls.Add(Me.cpc3)
        Me.GroupBox18.Controls.Add(Me.Label52)
        Me.GroupBox18.Controls.Add(Me.Button18)
        Me.GroupBox18.Controls.Add(Me.cpplot4)
        Me.GroupBox18.Controls.Add(Me.Label53)
        Me.GroupBox18.Controls.Add(Me.tavgw)
        Me.GroupBox18.Controls.Add(Me.Label54)
        Me.GroupBox18.Controls.Add(Me.tavgh)
        Me.GroupBox18.Controls.Add(Me.Label55)
        Me.GroupBox18.Controls.Add(Me.cslot3)
        Me.GroupBox18.Controls.Add(Me.Label56)
        Me.GroupBox18.Controls.Add(Me.Label57)
        Me.GroupBox18.Controls.Add(Me.dtp14)
        Me.GroupBox18.Controls.Add(Me.Label58)
        Me.GroupBox18.Controls.Add(Me.lstudy12)
        Me.GroupBox18.Controls.Add(Me.Label60)
        Me.GroupBox18.Enabled = False
        Me.GroupBox18.ForeColor = System.Drawing.Color.Yellow
        Me.GroupBox18.Location = New System.Drawing.Point(339, 4)
    End Sub
End Class
