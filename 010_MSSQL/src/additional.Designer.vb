<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class additional
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.groupbox2 = New System.Windows.Forms.GroupBox
        Me.Button3 = New System.Windows.Forms.Button
        Me.pfor = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.TextBox45 = New System.Windows.Forms.TextBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.drawn = New System.Windows.Forms.ComboBox
        Me.Button5 = New System.Windows.Forms.Button
        Me.acccat = New System.Windows.Forms.ComboBox
        Me.accname = New System.Windows.Forms.ComboBox
        Me.stt = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.insmode = New System.Windows.Forms.ComboBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.dated = New System.Windows.Forms.DateTimePicker
        Me.clearing = New System.Windows.Forms.ComboBox
        Me.receipt = New System.Windows.Forms.TextBox
        Me.insid = New System.Windows.Forms.TextBox
        Me.cc = New System.Windows.Forms.TextBox
        Me.eby = New System.Windows.Forms.TextBox
        Me.insstat = New System.Windows.Forms.TextBox
        Me.instax = New System.Windows.Forms.TextBox
        Me.insdue = New System.Windows.Forms.TextBox
        Me.insamt = New System.Windows.Forms.TextBox
        Me.insno = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.tcc = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.tpc = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.tstbatch = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.tadbatch = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.tfname = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.tcname = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.Button2 = New System.Windows.Forms.Button
        Me.teno = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label2 = New System.Windows.Forms.Label
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Button21 = New System.Windows.Forms.Button
        Me.Label57 = New System.Windows.Forms.Label
        Me.groupbox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'groupbox2
        '
        Me.groupbox2.BackColor = System.Drawing.Color.Transparent
        Me.groupbox2.Controls.Add(Me.Button3)
        Me.groupbox2.Controls.Add(Me.pfor)
        Me.groupbox2.Controls.Add(Me.Label1)
        Me.groupbox2.Controls.Add(Me.TextBox45)
        Me.groupbox2.Controls.Add(Me.Label31)
        Me.groupbox2.Controls.Add(Me.drawn)
        Me.groupbox2.Controls.Add(Me.Button5)
        Me.groupbox2.Controls.Add(Me.acccat)
        Me.groupbox2.Controls.Add(Me.accname)
        Me.groupbox2.Controls.Add(Me.stt)
        Me.groupbox2.Controls.Add(Me.Label21)
        Me.groupbox2.Controls.Add(Me.Label15)
        Me.groupbox2.Controls.Add(Me.insmode)
        Me.groupbox2.Controls.Add(Me.Label19)
        Me.groupbox2.Controls.Add(Me.dated)
        Me.groupbox2.Controls.Add(Me.clearing)
        Me.groupbox2.Controls.Add(Me.receipt)
        Me.groupbox2.Controls.Add(Me.insid)
        Me.groupbox2.Controls.Add(Me.cc)
        Me.groupbox2.Controls.Add(Me.eby)
        Me.groupbox2.Controls.Add(Me.insstat)
        Me.groupbox2.Controls.Add(Me.instax)
        Me.groupbox2.Controls.Add(Me.insdue)
        Me.groupbox2.Controls.Add(Me.insamt)
        Me.groupbox2.Controls.Add(Me.insno)
        Me.groupbox2.Controls.Add(Me.Label18)
        Me.groupbox2.Controls.Add(Me.Label17)
        Me.groupbox2.Controls.Add(Me.Label16)
        Me.groupbox2.Controls.Add(Me.Label14)
        Me.groupbox2.Controls.Add(Me.Label13)
        Me.groupbox2.Controls.Add(Me.Label12)
        Me.groupbox2.Controls.Add(Me.Label11)
        Me.groupbox2.Controls.Add(Me.Label10)
        Me.groupbox2.Controls.Add(Me.Label9)
        Me.groupbox2.Controls.Add(Me.Label8)
        Me.groupbox2.Controls.Add(Me.Label7)
        Me.groupbox2.Controls.Add(Me.Label6)
        Me.groupbox2.Controls.Add(Me.Label5)
        Me.groupbox2.Controls.Add(Me.Label4)
        Me.groupbox2.Enabled = False
        Me.groupbox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.groupbox2.ForeColor = System.Drawing.Color.Navy
        Me.groupbox2.Location = New System.Drawing.Point(6, 6)
        Me.groupbox2.Name = "groupbox2"
        Me.groupbox2.Size = New System.Drawing.Size(987, 237)
        Me.groupbox2.TabIndex = 11
        Me.groupbox2.TabStop = False
        Me.groupbox2.Text = "Instrument details"
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.Lavender
        Me.Button3.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ForeColor = System.Drawing.Color.Navy
        Me.Button3.Location = New System.Drawing.Point(559, 199)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(139, 27)
        Me.Button3.TabIndex = 17
        Me.Button3.Text = "Save and Print"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'pfor
        '
        Me.pfor.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pfor.FormattingEnabled = True
        Me.pfor.ItemHeight = 14
        Me.pfor.Location = New System.Drawing.Point(120, 21)
        Me.pfor.Name = "pfor"
        Me.pfor.Size = New System.Drawing.Size(374, 22)
        Me.pfor.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(17, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(98, 21)
        Me.Label1.TabIndex = 52
        Me.Label1.Text = "Payment For"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox45
        '
        Me.TextBox45.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox45.Location = New System.Drawing.Point(120, 136)
        Me.TextBox45.Name = "TextBox45"
        Me.TextBox45.Size = New System.Drawing.Size(374, 20)
        Me.TextBox45.TabIndex = 15
        '
        'Label31
        '
        Me.Label31.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Navy
        Me.Label31.Location = New System.Drawing.Point(34, 138)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(79, 14)
        Me.Label31.TabIndex = 50
        Me.Label31.Text = "Remarks"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'drawn
        '
        Me.drawn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.drawn.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.drawn.FormattingEnabled = True
        Me.drawn.Location = New System.Drawing.Point(651, 21)
        Me.drawn.Name = "drawn"
        Me.drawn.Size = New System.Drawing.Size(307, 22)
        Me.drawn.TabIndex = 2
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.Lavender
        Me.Button5.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.ForeColor = System.Drawing.Color.Navy
        Me.Button5.Location = New System.Drawing.Point(377, 200)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(176, 27)
        Me.Button5.TabIndex = 18
        Me.Button5.Text = "Additional Instruments"
        Me.Button5.UseVisualStyleBackColor = False
        Me.Button5.Visible = False
        '
        'acccat
        '
        Me.acccat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.acccat.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.acccat.FormattingEnabled = True
        Me.acccat.ItemHeight = 14
        Me.acccat.Location = New System.Drawing.Point(359, 105)
        Me.acccat.Name = "acccat"
        Me.acccat.Size = New System.Drawing.Size(136, 22)
        Me.acccat.TabIndex = 11
        '
        'accname
        '
        Me.accname.Enabled = False
        Me.accname.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.accname.FormattingEnabled = True
        Me.accname.IntegralHeight = False
        Me.accname.ItemHeight = 14
        Me.accname.Location = New System.Drawing.Point(651, 74)
        Me.accname.Name = "accname"
        Me.accname.Size = New System.Drawing.Size(307, 22)
        Me.accname.TabIndex = 12
        '
        'stt
        '
        Me.stt.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.stt.Location = New System.Drawing.Point(651, 48)
        Me.stt.Name = "stt"
        Me.stt.Size = New System.Drawing.Size(47, 20)
        Me.stt.TabIndex = 5
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Navy
        Me.Label21.Location = New System.Drawing.Point(573, 48)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label21.Size = New System.Drawing.Size(72, 21)
        Me.Label21.TabIndex = 38
        Me.Label21.Text = "ST Rate"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(15, 87)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(20, 16)
        Me.Label15.TabIndex = 35
        Me.Label15.Text = "st"
        Me.Label15.Visible = False
        '
        'insmode
        '
        Me.insmode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.insmode.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.insmode.FormattingEnabled = True
        Me.insmode.Items.AddRange(New Object() {"DD", "PDC", "CDC", "CASH"})
        Me.insmode.Location = New System.Drawing.Point(120, 74)
        Me.insmode.Name = "insmode"
        Me.insmode.Size = New System.Drawing.Size(135, 22)
        Me.insmode.TabIndex = 8
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Navy
        Me.Label19.Location = New System.Drawing.Point(67, 75)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label19.Size = New System.Drawing.Size(47, 20)
        Me.Label19.TabIndex = 33
        Me.Label19.Text = "Mode"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dated
        '
        Me.dated.CustomFormat = "dd-MMM-yyyy"
        Me.dated.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dated.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dated.Location = New System.Drawing.Point(357, 48)
        Me.dated.MinDate = New Date(2010, 1, 1, 0, 0, 0, 0)
        Me.dated.Name = "dated"
        Me.dated.Size = New System.Drawing.Size(137, 20)
        Me.dated.TabIndex = 4
        Me.dated.Value = New Date(2010, 9, 14, 0, 0, 0, 0)
        '
        'clearing
        '
        Me.clearing.AutoCompleteCustomSource.AddRange(New String() {"Local", "Out Station", "Same Bank"})
        Me.clearing.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.clearing.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.clearing.FormattingEnabled = True
        Me.clearing.ItemHeight = 14
        Me.clearing.Items.AddRange(New Object() {"Local", "Out Station", "Same Bank"})
        Me.clearing.Location = New System.Drawing.Point(120, 105)
        Me.clearing.Name = "clearing"
        Me.clearing.Size = New System.Drawing.Size(136, 22)
        Me.clearing.TabIndex = 10
        '
        'receipt
        '
        Me.receipt.BackColor = System.Drawing.Color.LightSteelBlue
        Me.receipt.Enabled = False
        Me.receipt.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.receipt.ForeColor = System.Drawing.Color.Black
        Me.receipt.Location = New System.Drawing.Point(651, 164)
        Me.receipt.Name = "receipt"
        Me.receipt.Size = New System.Drawing.Size(307, 25)
        Me.receipt.TabIndex = 29
        '
        'insid
        '
        Me.insid.BackColor = System.Drawing.Color.LightSteelBlue
        Me.insid.Enabled = False
        Me.insid.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.insid.ForeColor = System.Drawing.Color.Black
        Me.insid.Location = New System.Drawing.Point(120, 167)
        Me.insid.Name = "insid"
        Me.insid.Size = New System.Drawing.Size(374, 25)
        Me.insid.TabIndex = 28
        '
        'cc
        '
        Me.cc.Enabled = False
        Me.cc.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cc.Location = New System.Drawing.Point(889, 105)
        Me.cc.Name = "cc"
        Me.cc.Size = New System.Drawing.Size(69, 20)
        Me.cc.TabIndex = 14
        '
        'eby
        '
        Me.eby.Enabled = False
        Me.eby.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.eby.Location = New System.Drawing.Point(651, 105)
        Me.eby.Name = "eby"
        Me.eby.Size = New System.Drawing.Size(136, 20)
        Me.eby.TabIndex = 13
        '
        'insstat
        '
        Me.insstat.Enabled = False
        Me.insstat.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.insstat.Location = New System.Drawing.Point(651, 133)
        Me.insstat.Name = "insstat"
        Me.insstat.Size = New System.Drawing.Size(136, 20)
        Me.insstat.TabIndex = 16
        Me.insstat.Text = "ACCOUNTED"
        '
        'instax
        '
        Me.instax.Enabled = False
        Me.instax.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.instax.Location = New System.Drawing.Point(904, 48)
        Me.instax.Name = "instax"
        Me.instax.Size = New System.Drawing.Size(54, 20)
        Me.instax.TabIndex = 7
        '
        'insdue
        '
        Me.insdue.Enabled = False
        Me.insdue.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.insdue.Location = New System.Drawing.Point(773, 48)
        Me.insdue.Name = "insdue"
        Me.insdue.Size = New System.Drawing.Size(68, 20)
        Me.insdue.TabIndex = 6
        '
        'insamt
        '
        Me.insamt.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.insamt.Location = New System.Drawing.Point(358, 74)
        Me.insamt.Name = "insamt"
        Me.insamt.Size = New System.Drawing.Size(136, 20)
        Me.insamt.TabIndex = 9
        '
        'insno
        '
        Me.insno.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.insno.Location = New System.Drawing.Point(120, 48)
        Me.insno.Name = "insno"
        Me.insno.Size = New System.Drawing.Size(136, 20)
        Me.insno.TabIndex = 3
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Navy
        Me.Label18.Location = New System.Drawing.Point(542, 165)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label18.Size = New System.Drawing.Size(103, 21)
        Me.Label18.TabIndex = 14
        Me.Label18.Text = "Receipt No."
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Navy
        Me.Label17.Location = New System.Drawing.Point(18, 168)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label17.Size = New System.Drawing.Size(96, 21)
        Me.Label17.TabIndex = 13
        Me.Label17.Text = "Instr. ID"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Navy
        Me.Label16.Location = New System.Drawing.Point(787, 105)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label16.Size = New System.Drawing.Size(97, 21)
        Me.Label16.TabIndex = 12
        Me.Label16.Text = "Centre Code"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Navy
        Me.Label14.Location = New System.Drawing.Point(525, 106)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label14.Size = New System.Drawing.Size(120, 21)
        Me.Label14.TabIndex = 10
        Me.Label14.Text = "Entered By"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Navy
        Me.Label13.Location = New System.Drawing.Point(541, 133)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label13.Size = New System.Drawing.Size(104, 21)
        Me.Label13.TabIndex = 9
        Me.Label13.Text = "Status"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Navy
        Me.Label12.Location = New System.Drawing.Point(542, 76)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label12.Size = New System.Drawing.Size(103, 21)
        Me.Label12.TabIndex = 8
        Me.Label12.Text = "Account Name"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Navy
        Me.Label11.Location = New System.Drawing.Point(277, 100)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label11.Size = New System.Drawing.Size(77, 33)
        Me.Label11.TabIndex = 7
        Me.Label11.Text = "Account Category"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Navy
        Me.Label10.Location = New System.Drawing.Point(12, 105)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label10.Size = New System.Drawing.Size(102, 21)
        Me.Label10.TabIndex = 6
        Me.Label10.Text = "Clearing Type"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Navy
        Me.Label9.Location = New System.Drawing.Point(867, 48)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label9.Size = New System.Drawing.Size(31, 21)
        Me.Label9.TabIndex = 5
        Me.Label9.Text = "Tax"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Navy
        Me.Label8.Location = New System.Drawing.Point(704, 48)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label8.Size = New System.Drawing.Size(63, 21)
        Me.Label8.TabIndex = 4
        Me.Label8.Text = "Fee Part"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(262, 70)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label7.Size = New System.Drawing.Size(90, 31)
        Me.Label7.TabIndex = 3
        Me.Label7.Text = "Amount Collected"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(559, 22)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label6.Size = New System.Drawing.Size(86, 21)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "Drawn From"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(261, 51)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label5.Size = New System.Drawing.Size(91, 19)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "Instr. Dated"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(13, 51)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label4.Size = New System.Drawing.Size(102, 17)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Instrument No."
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.GroupBox3)
        Me.GroupBox1.Controls.Add(Me.Button2)
        Me.GroupBox1.Controls.Add(Me.teno)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1016, 169)
        Me.GroupBox1.TabIndex = 13
        Me.GroupBox1.TabStop = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.tcc)
        Me.GroupBox3.Controls.Add(Me.Label26)
        Me.GroupBox3.Controls.Add(Me.tpc)
        Me.GroupBox3.Controls.Add(Me.Label25)
        Me.GroupBox3.Controls.Add(Me.tstbatch)
        Me.GroupBox3.Controls.Add(Me.Label24)
        Me.GroupBox3.Controls.Add(Me.tadbatch)
        Me.GroupBox3.Controls.Add(Me.Label23)
        Me.GroupBox3.Controls.Add(Me.tfname)
        Me.GroupBox3.Controls.Add(Me.Label22)
        Me.GroupBox3.Controls.Add(Me.tcname)
        Me.GroupBox3.Controls.Add(Me.Label20)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 52)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(975, 102)
        Me.GroupBox3.TabIndex = 5
        Me.GroupBox3.TabStop = False
        '
        'tcc
        '
        Me.tcc.Enabled = False
        Me.tcc.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcc.Location = New System.Drawing.Point(404, 67)
        Me.tcc.Name = "tcc"
        Me.tcc.Size = New System.Drawing.Size(45, 20)
        Me.tcc.TabIndex = 17
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Navy
        Me.Label26.Location = New System.Drawing.Point(282, 66)
        Me.Label26.Name = "Label26"
        Me.Label26.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label26.Size = New System.Drawing.Size(118, 21)
        Me.Label26.TabIndex = 16
        Me.Label26.Text = "Current Centre"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tpc
        '
        Me.tpc.Enabled = False
        Me.tpc.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tpc.Location = New System.Drawing.Point(136, 67)
        Me.tpc.Name = "tpc"
        Me.tpc.Size = New System.Drawing.Size(45, 20)
        Me.tpc.TabIndex = 15
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Navy
        Me.Label25.Location = New System.Drawing.Point(12, 66)
        Me.Label25.Name = "Label25"
        Me.Label25.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label25.Size = New System.Drawing.Size(118, 21)
        Me.Label25.TabIndex = 14
        Me.Label25.Text = "Parent Centre"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tstbatch
        '
        Me.tstbatch.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tstbatch.Location = New System.Drawing.Point(625, 41)
        Me.tstbatch.Name = "tstbatch"
        Me.tstbatch.Size = New System.Drawing.Size(313, 20)
        Me.tstbatch.TabIndex = 13
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Navy
        Me.Label24.Location = New System.Drawing.Point(501, 40)
        Me.Label24.Name = "Label24"
        Me.Label24.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label24.Size = New System.Drawing.Size(118, 21)
        Me.Label24.TabIndex = 12
        Me.Label24.Text = "Study Batch"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tadbatch
        '
        Me.tadbatch.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tadbatch.Location = New System.Drawing.Point(136, 41)
        Me.tadbatch.Name = "tadbatch"
        Me.tadbatch.Size = New System.Drawing.Size(313, 20)
        Me.tadbatch.TabIndex = 11
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Navy
        Me.Label23.Location = New System.Drawing.Point(12, 40)
        Me.Label23.Name = "Label23"
        Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label23.Size = New System.Drawing.Size(118, 21)
        Me.Label23.TabIndex = 10
        Me.Label23.Text = "Admin Batch"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tfname
        '
        Me.tfname.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tfname.Location = New System.Drawing.Point(625, 15)
        Me.tfname.Name = "tfname"
        Me.tfname.Size = New System.Drawing.Size(313, 20)
        Me.tfname.TabIndex = 9
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Navy
        Me.Label22.Location = New System.Drawing.Point(509, 14)
        Me.Label22.Name = "Label22"
        Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label22.Size = New System.Drawing.Size(110, 21)
        Me.Label22.TabIndex = 8
        Me.Label22.Text = "Father's  Name"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tcname
        '
        Me.tcname.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcname.Location = New System.Drawing.Point(136, 15)
        Me.tcname.Name = "tcname"
        Me.tcname.Size = New System.Drawing.Size(313, 20)
        Me.tcname.TabIndex = 7
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Navy
        Me.Label20.Location = New System.Drawing.Point(12, 14)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label20.Size = New System.Drawing.Size(118, 21)
        Me.Label20.TabIndex = 6
        Me.Label20.Text = "Student's  Name"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.Lavender
        Me.Button2.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.Navy
        Me.Button2.Location = New System.Drawing.Point(461, 15)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(92, 34)
        Me.Button2.TabIndex = 4
        Me.Button2.Text = "Proceed"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'teno
        '
        Me.teno.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.teno.Location = New System.Drawing.Point(262, 22)
        Me.teno.Name = "teno"
        Me.teno.Size = New System.Drawing.Size(193, 20)
        Me.teno.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(12, 21)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label3.Size = New System.Drawing.Size(244, 21)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Please Enter the Enrollment No."
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Panel4)
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1016, 742)
        Me.Panel1.TabIndex = 14
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(38, 486)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(926, 14)
        Me.Label2.TabIndex = 51
        Me.Label2.Text = "."
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.groupbox2)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(0, 224)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1016, 247)
        Me.Panel4.TabIndex = 16
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.GroupBox1)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 42)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1016, 182)
        Me.Panel3.TabIndex = 15
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Button21)
        Me.Panel2.Controls.Add(Me.Label57)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1016, 42)
        Me.Panel2.TabIndex = 14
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
        Me.Button21.TabIndex = 138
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
        Me.Label57.Size = New System.Drawing.Size(1016, 42)
        Me.Label57.TabIndex = 137
        Me.Label57.Text = "A D D I T I O N A L    P A Y M E N T"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'additional
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Lavender
        Me.ClientSize = New System.Drawing.Size(1016, 742)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "additional"
        Me.Text = "additional"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.groupbox2.ResumeLayout(False)
        Me.groupbox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents groupbox2 As System.Windows.Forms.GroupBox
    Friend WithEvents drawn As System.Windows.Forms.ComboBox
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents acccat As System.Windows.Forms.ComboBox
    Friend WithEvents accname As System.Windows.Forms.ComboBox
    Friend WithEvents stt As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents insmode As System.Windows.Forms.ComboBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents dated As System.Windows.Forms.DateTimePicker
    Friend WithEvents clearing As System.Windows.Forms.ComboBox
    Friend WithEvents receipt As System.Windows.Forms.TextBox
    Friend WithEvents insid As System.Windows.Forms.TextBox
    Friend WithEvents cc As System.Windows.Forms.TextBox
    Friend WithEvents eby As System.Windows.Forms.TextBox
    Friend WithEvents insstat As System.Windows.Forms.TextBox
    Friend WithEvents instax As System.Windows.Forms.TextBox
    Friend WithEvents insdue As System.Windows.Forms.TextBox
    Friend WithEvents insamt As System.Windows.Forms.TextBox
    Friend WithEvents insno As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TextBox45 As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents teno As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tstbatch As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents tadbatch As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents tfname As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents tcname As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents pfor As System.Windows.Forms.ComboBox
    Friend WithEvents tcc As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents tpc As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Button21 As System.Windows.Forms.Button
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
