Partial Class controltable1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.ControlTablesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ProgramsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.StudyCentresToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SubjectsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TopicsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PhaseNamesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PhasePlanCodeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BatchlotDetailToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SlotsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SlotlotToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BatchDetailsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.VenuesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.StaffDetailsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FacultyBatchAssociationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ActivitiesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CalendarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CheckLinksToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TimeTableToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CreateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.S5 = New System.Windows.Forms.Label
        Me.S1 = New System.Windows.Forms.Label
        Me.S4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.S3 = New System.Windows.Forms.Label
        Me.S2 = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Gfindreplace = New System.Windows.Forms.GroupBox
        Me.Bfindreplace = New System.Windows.Forms.Button
        Me.treplace = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.tfind = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.ListBox2 = New System.Windows.Forms.ListBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.Button18 = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Button3 = New System.Windows.Forms.Button
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.GroupBox11 = New System.Windows.Forms.GroupBox
        Me.cpname1 = New System.Windows.Forms.ComboBox
        Me.Button14 = New System.Windows.Forms.Button
        Me.cseq = New System.Windows.Forms.ComboBox
        Me.Label55 = New System.Windows.Forms.Label
        Me.Label57 = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.GroupBox12 = New System.Windows.Forms.GroupBox
        Me.cpplot1 = New System.Windows.Forms.ComboBox
        Me.cclass1 = New System.Windows.Forms.ComboBox
        Me.cplot1 = New System.Windows.Forms.ComboBox
        Me.csccode1 = New System.Windows.Forms.ComboBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.Button10 = New System.Windows.Forms.Button
        Me.tnoh = New System.Windows.Forms.TextBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.cpname = New System.Windows.Forms.ComboBox
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.tblot = New System.Windows.Forms.ComboBox
        Me.cprogram = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Button6 = New System.Windows.Forms.Button
        Me.cpplot = New System.Windows.Forms.ComboBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.tdayweek = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.thrsday = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.cslotlot = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.dtp1 = New System.Windows.Forms.DateTimePicker
        Me.Label26 = New System.Windows.Forms.Label
        Me.lstudy = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.GroupBox13 = New System.Windows.Forms.GroupBox
        Me.GroupBox21 = New System.Windows.Forms.GroupBox
        Me.cslotcode3 = New System.Windows.Forms.ComboBox
        Me.Label53 = New System.Windows.Forms.Label
        Me.lstudy3 = New System.Windows.Forms.Label
        Me.dtp9 = New System.Windows.Forms.DateTimePicker
        Me.Label51 = New System.Windows.Forms.Label
        Me.cdaycode = New System.Windows.Forms.ComboBox
        Me.dtp8 = New System.Windows.Forms.DateTimePicker
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.GroupBox20 = New System.Windows.Forms.GroupBox
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.Label79 = New System.Windows.Forms.Label
        Me.Label74 = New System.Windows.Forms.Label
        Me.Label78 = New System.Windows.Forms.Label
        Me.cslotlot3 = New System.Windows.Forms.ComboBox
        Me.Label49 = New System.Windows.Forms.Label
        Me.Button11 = New System.Windows.Forms.Button
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.Tbcode = New System.Windows.Forms.ComboBox
        Me.tblot1 = New System.Windows.Forms.ComboBox
        Me.dtp3 = New System.Windows.Forms.DateTimePicker
        Me.Label13 = New System.Windows.Forms.Label
        Me.Button7 = New System.Windows.Forms.Button
        Me.trem = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.cvenue = New System.Windows.Forms.ComboBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.dtp2 = New System.Windows.Forms.DateTimePicker
        Me.Label19 = New System.Windows.Forms.Label
        Me.lstudy1 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.GroupBox14 = New System.Windows.Forms.GroupBox
        Me.Button12 = New System.Windows.Forms.Button
        Me.cvenue1 = New System.Windows.Forms.ComboBox
        Me.Label45 = New System.Windows.Forms.Label
        Me.lstudy4 = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.TabPage7 = New System.Windows.Forms.TabPage
        Me.GroupBox15 = New System.Windows.Forms.GroupBox
        Me.Label73 = New System.Windows.Forms.Label
        Me.cdbelong = New System.Windows.Forms.ComboBox
        Me.cerep = New System.Windows.Forms.ComboBox
        Me.cecat = New System.Windows.Forms.ComboBox
        Me.tclasses = New System.Windows.Forms.TextBox
        Me.Label64 = New System.Windows.Forms.Label
        Me.Label61 = New System.Windows.Forms.Label
        Me.Label62 = New System.Windows.Forms.Label
        Me.Label59 = New System.Windows.Forms.Label
        Me.tename = New System.Windows.Forms.TextBox
        Me.Label60 = New System.Windows.Forms.Label
        Me.Button15 = New System.Windows.Forms.Button
        Me.teid = New System.Windows.Forms.TextBox
        Me.Label56 = New System.Windows.Forms.Label
        Me.tecode = New System.Windows.Forms.TextBox
        Me.Label58 = New System.Windows.Forms.Label
        Me.TabPage8 = New System.Windows.Forms.TabPage
        Me.GroupBox16 = New System.Windows.Forms.GroupBox
        Me.Label63 = New System.Windows.Forms.Label
        Me.Button16 = New System.Windows.Forms.Button
        Me.tclasses1 = New System.Windows.Forms.TextBox
        Me.Label72 = New System.Windows.Forms.Label
        Me.tchange = New System.Windows.Forms.TextBox
        Me.Label71 = New System.Windows.Forms.Label
        Me.dtp11 = New System.Windows.Forms.DateTimePicker
        Me.Label70 = New System.Windows.Forms.Label
        Me.dtp10 = New System.Windows.Forms.DateTimePicker
        Me.Label69 = New System.Windows.Forms.Label
        Me.ceid = New System.Windows.Forms.ComboBox
        Me.Label68 = New System.Windows.Forms.Label
        Me.csub2 = New System.Windows.Forms.ComboBox
        Me.Label67 = New System.Windows.Forms.Label
        Me.cbcode2 = New System.Windows.Forms.ComboBox
        Me.Label66 = New System.Windows.Forms.Label
        Me.lstudy5 = New System.Windows.Forms.Label
        Me.Label65 = New System.Windows.Forms.Label
        Me.TabPage9 = New System.Windows.Forms.TabPage
        Me.GroupBox17 = New System.Windows.Forms.GroupBox
        Me.cacode = New System.Windows.Forms.ComboBox
        Me.caname = New System.Windows.Forms.ComboBox
        Me.Label76 = New System.Windows.Forms.Label
        Me.Label77 = New System.Windows.Forms.Label
        Me.Button17 = New System.Windows.Forms.Button
        Me.lstudy6 = New System.Windows.Forms.Label
        Me.Label75 = New System.Windows.Forms.Label
        Me.TabPage10 = New System.Windows.Forms.TabPage
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.dtp7 = New System.Windows.Forms.DateTimePicker
        Me.Label30 = New System.Windows.Forms.Label
        Me.dtp6 = New System.Windows.Forms.DateTimePicker
        Me.Label29 = New System.Windows.Forms.Label
        Me.tactivity = New System.Windows.Forms.ComboBox
        Me.tblot2 = New System.Windows.Forms.ComboBox
        Me.ispublic = New System.Windows.Forms.CheckBox
        Me.dtp5 = New System.Windows.Forms.DateTimePicker
        Me.Label14 = New System.Windows.Forms.Label
        Me.Button9 = New System.Windows.Forms.Button
        Me.trem1 = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.dtp4 = New System.Windows.Forms.DateTimePicker
        Me.Label25 = New System.Windows.Forms.Label
        Me.lstudy2 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.TabPage11 = New System.Windows.Forms.TabPage
        Me.GroupBox18 = New System.Windows.Forms.GroupBox
        Me.csname = New System.Windows.Forms.ComboBox
        Me.Label54 = New System.Windows.Forms.Label
        Me.Button13 = New System.Windows.Forms.Button
        Me.csccode2 = New System.Windows.Forms.ComboBox
        Me.Label48 = New System.Windows.Forms.Label
        Me.TabPage12 = New System.Windows.Forms.TabPage
        Me.GroupBox19 = New System.Windows.Forms.GroupBox
        Me.clinkprev = New System.Windows.Forms.ComboBox
        Me.cconceptcode = New System.Windows.Forms.ComboBox
        Me.ctpdesc = New System.Windows.Forms.ComboBox
        Me.cclass = New System.Windows.Forms.ComboBox
        Me.csccode = New System.Windows.Forms.ComboBox
        Me.clevel = New System.Windows.Forms.ComboBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.Button8 = New System.Windows.Forms.Button
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.cplot = New System.Windows.Forms.ComboBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.Lerror = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Gfindreplace.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Panel7.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.GroupBox21.SuspendLayout()
        Me.GroupBox20.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        Me.TabPage9.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        Me.TabPage10.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.TabPage11.SuspendLayout()
        Me.GroupBox18.SuspendLayout()
        Me.TabPage12.SuspendLayout()
        Me.GroupBox19.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.MenuStrip1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1028, 25)
        Me.Panel1.TabIndex = 0
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ControlTablesToolStripMenuItem, Me.CheckLinksToolStripMenuItem, Me.TimeTableToolStripMenuItem, Me.ExitToolStripMenuItem})
        Me.MenuStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1028, 24)
        Me.MenuStrip1.TabIndex = 1
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ControlTablesToolStripMenuItem
        '
        Me.ControlTablesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ProgramsToolStripMenuItem, Me.StudyCentresToolStripMenuItem, Me.SubjectsToolStripMenuItem, Me.TopicsToolStripMenuItem, Me.PhaseNamesToolStripMenuItem, Me.PhasePlanCodeToolStripMenuItem, Me.BatchlotDetailToolStripMenuItem, Me.SlotsToolStripMenuItem, Me.SlotlotToolStripMenuItem, Me.BatchDetailsToolStripMenuItem, Me.VenuesToolStripMenuItem, Me.StaffDetailsToolStripMenuItem, Me.FacultyBatchAssociationToolStripMenuItem, Me.ActivitiesToolStripMenuItem, Me.CalendarToolStripMenuItem})
        Me.ControlTablesToolStripMenuItem.Name = "ControlTablesToolStripMenuItem"
        Me.ControlTablesToolStripMenuItem.Size = New System.Drawing.Size(113, 20)
        Me.ControlTablesToolStripMenuItem.Text = "Control Tables"
        '
        'ProgramsToolStripMenuItem
        '
        Me.ProgramsToolStripMenuItem.Name = "ProgramsToolStripMenuItem"
        Me.ProgramsToolStripMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.ProgramsToolStripMenuItem.Text = "Programs"
        '
        'StudyCentresToolStripMenuItem
        '
        Me.StudyCentresToolStripMenuItem.Name = "StudyCentresToolStripMenuItem"
        Me.StudyCentresToolStripMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.StudyCentresToolStripMenuItem.Text = "Study Centres"
        '
        'SubjectsToolStripMenuItem
        '
        Me.SubjectsToolStripMenuItem.Name = "SubjectsToolStripMenuItem"
        Me.SubjectsToolStripMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.SubjectsToolStripMenuItem.Text = "Subjects"
        '
        'TopicsToolStripMenuItem
        '
        Me.TopicsToolStripMenuItem.Name = "TopicsToolStripMenuItem"
        Me.TopicsToolStripMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.TopicsToolStripMenuItem.Text = "Topics"
        '
        'PhaseNamesToolStripMenuItem
        '
        Me.PhaseNamesToolStripMenuItem.Name = "PhaseNamesToolStripMenuItem"
        Me.PhaseNamesToolStripMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.PhaseNamesToolStripMenuItem.Text = "Phase Names"
        '
        'PhasePlanCodeToolStripMenuItem
        '
        Me.PhasePlanCodeToolStripMenuItem.Name = "PhasePlanCodeToolStripMenuItem"
        Me.PhasePlanCodeToolStripMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.PhasePlanCodeToolStripMenuItem.Text = "Phase Plan Code"
        '
        'BatchlotDetailToolStripMenuItem
        '
        Me.BatchlotDetailToolStripMenuItem.Name = "BatchlotDetailToolStripMenuItem"
        Me.BatchlotDetailToolStripMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.BatchlotDetailToolStripMenuItem.Text = "Batchlot Detail"
        '
        'SlotsToolStripMenuItem
        '
        Me.SlotsToolStripMenuItem.Name = "SlotsToolStripMenuItem"
        Me.SlotsToolStripMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.SlotsToolStripMenuItem.Text = "Slots"
        '
        'SlotlotToolStripMenuItem
        '
        Me.SlotlotToolStripMenuItem.Name = "SlotlotToolStripMenuItem"
        Me.SlotlotToolStripMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.SlotlotToolStripMenuItem.Text = "slotlot"
        '
        'BatchDetailsToolStripMenuItem
        '
        Me.BatchDetailsToolStripMenuItem.Name = "BatchDetailsToolStripMenuItem"
        Me.BatchDetailsToolStripMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.BatchDetailsToolStripMenuItem.Text = "Batch Details"
        '
        'VenuesToolStripMenuItem
        '
        Me.VenuesToolStripMenuItem.Name = "VenuesToolStripMenuItem"
        Me.VenuesToolStripMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.VenuesToolStripMenuItem.Text = "Venues"
        '
        'StaffDetailsToolStripMenuItem
        '
        Me.StaffDetailsToolStripMenuItem.Name = "StaffDetailsToolStripMenuItem"
        Me.StaffDetailsToolStripMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.StaffDetailsToolStripMenuItem.Text = "Staff Details"
        Me.StaffDetailsToolStripMenuItem.Visible = False
        '
        'FacultyBatchAssociationToolStripMenuItem
        '
        Me.FacultyBatchAssociationToolStripMenuItem.Name = "FacultyBatchAssociationToolStripMenuItem"
        Me.FacultyBatchAssociationToolStripMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.FacultyBatchAssociationToolStripMenuItem.Text = "Faculty Batch Association"
        '
        'ActivitiesToolStripMenuItem
        '
        Me.ActivitiesToolStripMenuItem.Name = "ActivitiesToolStripMenuItem"
        Me.ActivitiesToolStripMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.ActivitiesToolStripMenuItem.Text = "Activities"
        '
        'CalendarToolStripMenuItem
        '
        Me.CalendarToolStripMenuItem.Name = "CalendarToolStripMenuItem"
        Me.CalendarToolStripMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.CalendarToolStripMenuItem.Text = "Calendar"
        '
        'CheckLinksToolStripMenuItem
        '
        Me.CheckLinksToolStripMenuItem.Name = "CheckLinksToolStripMenuItem"
        Me.CheckLinksToolStripMenuItem.Size = New System.Drawing.Size(96, 20)
        Me.CheckLinksToolStripMenuItem.Text = "Check Links"
        '
        'TimeTableToolStripMenuItem
        '
        Me.TimeTableToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CreateToolStripMenuItem})
        Me.TimeTableToolStripMenuItem.Name = "TimeTableToolStripMenuItem"
        Me.TimeTableToolStripMenuItem.Size = New System.Drawing.Size(91, 20)
        Me.TimeTableToolStripMenuItem.Text = "Time Table"
        '
        'CreateToolStripMenuItem
        '
        Me.CreateToolStripMenuItem.Name = "CreateToolStripMenuItem"
        Me.CreateToolStripMenuItem.Size = New System.Drawing.Size(128, 22)
        Me.CreateToolStripMenuItem.Text = "Create"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(71, 20)
        Me.ExitToolStripMenuItem.Text = "Go Back"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.Panel2.Controls.Add(Me.GroupBox3)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 701)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1028, 45)
        Me.Panel2.TabIndex = 1
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.S5)
        Me.GroupBox3.Controls.Add(Me.S1)
        Me.GroupBox3.Controls.Add(Me.S4)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.S3)
        Me.GroupBox3.Controls.Add(Me.S2)
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox3.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(1028, 39)
        Me.GroupBox3.TabIndex = 11
        Me.GroupBox3.TabStop = False
        '
        'S5
        '
        Me.S5.BackColor = System.Drawing.Color.LawnGreen
        Me.S5.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.S5.ForeColor = System.Drawing.Color.Indigo
        Me.S5.Location = New System.Drawing.Point(1212, 11)
        Me.S5.Name = "S5"
        Me.S5.Size = New System.Drawing.Size(150, 21)
        Me.S5.TabIndex = 24
        Me.S5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'S1
        '
        Me.S1.BackColor = System.Drawing.Color.LawnGreen
        Me.S1.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.S1.ForeColor = System.Drawing.Color.Indigo
        Me.S1.Location = New System.Drawing.Point(121, 10)
        Me.S1.Name = "S1"
        Me.S1.Size = New System.Drawing.Size(197, 21)
        Me.S1.TabIndex = 17
        Me.S1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'S4
        '
        Me.S4.BackColor = System.Drawing.Color.LawnGreen
        Me.S4.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.S4.ForeColor = System.Drawing.Color.Indigo
        Me.S4.Location = New System.Drawing.Point(989, 11)
        Me.S4.Name = "S4"
        Me.S4.Size = New System.Drawing.Size(219, 21)
        Me.S4.TabIndex = 23
        Me.S4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.LawnGreen
        Me.Label5.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Indigo
        Me.Label5.Location = New System.Drawing.Point(-2, 10)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(117, 22)
        Me.Label5.TabIndex = 16
        Me.Label5.Text = "Status Bar"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'S3
        '
        Me.S3.BackColor = System.Drawing.Color.LawnGreen
        Me.S3.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.S3.ForeColor = System.Drawing.Color.Indigo
        Me.S3.Location = New System.Drawing.Point(660, 11)
        Me.S3.Name = "S3"
        Me.S3.Size = New System.Drawing.Size(323, 21)
        Me.S3.TabIndex = 22
        Me.S3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'S2
        '
        Me.S2.BackColor = System.Drawing.Color.LawnGreen
        Me.S2.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.S2.ForeColor = System.Drawing.Color.Indigo
        Me.S2.Location = New System.Drawing.Point(324, 11)
        Me.S2.Name = "S2"
        Me.S2.Size = New System.Drawing.Size(330, 21)
        Me.S2.TabIndex = 19
        Me.S2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Transparent
        Me.Panel3.Controls.Add(Me.Gfindreplace)
        Me.Panel3.Controls.Add(Me.GroupBox4)
        Me.Panel3.Controls.Add(Me.GroupBox5)
        Me.Panel3.Controls.Add(Me.GroupBox1)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel3.Location = New System.Drawing.Point(0, 25)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(284, 676)
        Me.Panel3.TabIndex = 2
        '
        'Gfindreplace
        '
        Me.Gfindreplace.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(164, Byte), Integer), CType(CType(66, Byte), Integer))
        Me.Gfindreplace.Controls.Add(Me.Bfindreplace)
        Me.Gfindreplace.Controls.Add(Me.treplace)
        Me.Gfindreplace.Controls.Add(Me.Label2)
        Me.Gfindreplace.Controls.Add(Me.tfind)
        Me.Gfindreplace.Controls.Add(Me.Label1)
        Me.Gfindreplace.Dock = System.Windows.Forms.DockStyle.Top
        Me.Gfindreplace.Location = New System.Drawing.Point(0, 369)
        Me.Gfindreplace.Name = "Gfindreplace"
        Me.Gfindreplace.Size = New System.Drawing.Size(284, 100)
        Me.Gfindreplace.TabIndex = 11
        Me.Gfindreplace.TabStop = False
        Me.Gfindreplace.Visible = False
        '
        'Bfindreplace
        '
        Me.Bfindreplace.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Bfindreplace.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Bfindreplace.FlatAppearance.BorderSize = 5
        Me.Bfindreplace.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bfindreplace.ForeColor = System.Drawing.Color.Yellow
        Me.Bfindreplace.Location = New System.Drawing.Point(190, 65)
        Me.Bfindreplace.Name = "Bfindreplace"
        Me.Bfindreplace.Size = New System.Drawing.Size(75, 31)
        Me.Bfindreplace.TabIndex = 4
        Me.Bfindreplace.Text = "Proceed"
        Me.Bfindreplace.UseVisualStyleBackColor = False
        '
        'treplace
        '
        Me.treplace.Location = New System.Drawing.Point(77, 39)
        Me.treplace.Name = "treplace"
        Me.treplace.Size = New System.Drawing.Size(188, 20)
        Me.treplace.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(4, 41)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(67, 18)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Replace"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tfind
        '
        Me.tfind.Location = New System.Drawing.Point(77, 14)
        Me.tfind.Name = "tfind"
        Me.tfind.Size = New System.Drawing.Size(188, 20)
        Me.tfind.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(4, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(67, 18)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Find"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(164, Byte), Integer), CType(CType(66, Byte), Integer))
        Me.GroupBox4.Controls.Add(Me.Button4)
        Me.GroupBox4.Controls.Add(Me.Button1)
        Me.GroupBox4.Controls.Add(Me.Button2)
        Me.GroupBox4.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox4.Location = New System.Drawing.Point(0, 322)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(284, 47)
        Me.GroupBox4.TabIndex = 10
        Me.GroupBox4.TabStop = False
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Button4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.ForeColor = System.Drawing.Color.Yellow
        Me.Button4.Location = New System.Drawing.Point(197, 10)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(61, 31)
        Me.Button4.TabIndex = 24
        Me.Button4.Text = "Exit"
        Me.Button4.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.Yellow
        Me.Button1.Location = New System.Drawing.Point(130, 9)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(61, 31)
        Me.Button1.TabIndex = 3
        Me.Button1.Text = "Edit"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.Yellow
        Me.Button2.Location = New System.Drawing.Point(63, 9)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(61, 31)
        Me.Button2.TabIndex = 4
        Me.Button2.Text = "View"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'GroupBox5
        '
        Me.GroupBox5.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(164, Byte), Integer), CType(CType(66, Byte), Integer))
        Me.GroupBox5.Controls.Add(Me.Label9)
        Me.GroupBox5.Controls.Add(Me.Label8)
        Me.GroupBox5.Controls.Add(Me.TextBox1)
        Me.GroupBox5.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox5.Location = New System.Drawing.Point(0, 235)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(284, 87)
        Me.GroupBox5.TabIndex = 9
        Me.GroupBox5.TabStop = False
        '
        'Label9
        '
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Yellow
        Me.Label9.Location = New System.Drawing.Point(6, 50)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(311, 20)
        Me.Label9.TabIndex = 2
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Navy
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
        Me.TextBox1.Size = New System.Drawing.Size(229, 20)
        Me.TextBox1.TabIndex = 2
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(164, Byte), Integer), CType(CType(66, Byte), Integer))
        Me.GroupBox1.Controls.Add(Me.ListBox2)
        Me.GroupBox1.Controls.Add(Me.Label34)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox1.ForeColor = System.Drawing.Color.LavenderBlush
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(284, 235)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'ListBox2
        '
        Me.ListBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(164, Byte), Integer), CType(CType(66, Byte), Integer))
        Me.ListBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.ListBox2.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox2.ForeColor = System.Drawing.Color.Navy
        Me.ListBox2.FormattingEnabled = True
        Me.ListBox2.Location = New System.Drawing.Point(3, 43)
        Me.ListBox2.MultiColumn = True
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(278, 186)
        Me.ListBox2.TabIndex = 7
        '
        'Label34
        '
        Me.Label34.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label34.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.Navy
        Me.Label34.Location = New System.Drawing.Point(3, 16)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(278, 27)
        Me.Label34.TabIndex = 4
        Me.Label34.Text = "Columns in the selected table"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.Transparent
        Me.Panel4.Controls.Add(Me.GroupBox2)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(284, 25)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(744, 283)
        Me.Panel4.TabIndex = 3
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.Panel7)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox2.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(744, 284)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.Transparent
        Me.Panel7.Controls.Add(Me.DataGridView1)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel7.Location = New System.Drawing.Point(3, 16)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(738, 265)
        Me.Panel7.TabIndex = 0
        '
        'DataGridView1
        '
        Me.DataGridView1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DataGridView1.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(164, Byte), Integer), CType(CType(66, Byte), Integer))
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(164, Byte), Integer), CType(CType(66, Byte), Integer))
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.DefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView1.GridColor = System.Drawing.Color.MistyRose
        Me.DataGridView1.Location = New System.Drawing.Point(0, 0)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(738, 265)
        Me.DataGridView1.TabIndex = 0
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.Transparent
        Me.Panel5.Controls.Add(Me.GroupBox6)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(284, 308)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(744, 78)
        Me.Panel5.TabIndex = 4
        '
        'GroupBox6
        '
        Me.GroupBox6.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(164, Byte), Integer), CType(CType(66, Byte), Integer))
        Me.GroupBox6.Controls.Add(Me.Button18)
        Me.GroupBox6.Controls.Add(Me.Button5)
        Me.GroupBox6.Controls.Add(Me.Label7)
        Me.GroupBox6.Controls.Add(Me.Label6)
        Me.GroupBox6.Controls.Add(Me.Button3)
        Me.GroupBox6.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox6.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(744, 52)
        Me.GroupBox6.TabIndex = 5
        Me.GroupBox6.TabStop = False
        '
        'Button18
        '
        Me.Button18.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Button18.Enabled = False
        Me.Button18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button18.ForeColor = System.Drawing.Color.Yellow
        Me.Button18.Location = New System.Drawing.Point(568, 12)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(75, 31)
        Me.Button18.TabIndex = 24
        Me.Button18.Text = "Delete"
        Me.Button18.UseVisualStyleBackColor = False
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Button5.Enabled = False
        Me.Button5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.ForeColor = System.Drawing.Color.Yellow
        Me.Button5.Location = New System.Drawing.Point(416, 12)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(146, 31)
        Me.Button5.TabIndex = 23
        Me.Button5.Text = "Find Replace Column"
        Me.Button5.UseVisualStyleBackColor = False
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
        Me.Button3.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Button3.Enabled = False
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ForeColor = System.Drawing.Color.Yellow
        Me.Button3.Location = New System.Drawing.Point(335, 12)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(75, 31)
        Me.Button3.TabIndex = 5
        Me.Button3.Text = "Save "
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.Transparent
        Me.Panel6.Controls.Add(Me.GroupBox8)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel6.Location = New System.Drawing.Point(284, 408)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(744, 293)
        Me.Panel6.TabIndex = 5
        '
        'GroupBox8
        '
        Me.GroupBox8.BackColor = System.Drawing.Color.DarkGreen
        Me.GroupBox8.Controls.Add(Me.Panel8)
        Me.GroupBox8.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupBox8.Location = New System.Drawing.Point(0, -26)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(744, 319)
        Me.GroupBox8.TabIndex = 8
        Me.GroupBox8.TabStop = False
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(164, Byte), Integer), CType(CType(66, Byte), Integer))
        Me.Panel8.Controls.Add(Me.TabControl1)
        Me.Panel8.Controls.Add(Me.Lerror)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel8.Location = New System.Drawing.Point(3, 16)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(738, 301)
        Me.Panel8.TabIndex = 0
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
        Me.TabControl1.Controls.Add(Me.TabPage9)
        Me.TabControl1.Controls.Add(Me.TabPage10)
        Me.TabControl1.Controls.Add(Me.TabPage11)
        Me.TabControl1.Controls.Add(Me.TabPage12)
        Me.TabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(7, 13)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1068, 261)
        Me.TabControl1.TabIndex = 21
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.Yellow
        Me.TabPage1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TabPage1.Controls.Add(Me.GroupBox11)
        Me.TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage1.ForeColor = System.Drawing.Color.DarkGreen
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1060, 232)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Phase Names"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBox11
        '
        Me.GroupBox11.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GroupBox11.Controls.Add(Me.cpname1)
        Me.GroupBox11.Controls.Add(Me.Button14)
        Me.GroupBox11.Controls.Add(Me.cseq)
        Me.GroupBox11.Controls.Add(Me.Label55)
        Me.GroupBox11.Controls.Add(Me.Label57)
        Me.GroupBox11.Dock = System.Windows.Forms.DockStyle.Left
        Me.GroupBox11.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(1059, 222)
        Me.GroupBox11.TabIndex = 0
        Me.GroupBox11.TabStop = False
        '
        'cpname1
        '
        Me.cpname1.DropDownHeight = 100
        Me.cpname1.FormattingEnabled = True
        Me.cpname1.IntegralHeight = False
        Me.cpname1.ItemHeight = 15
        Me.cpname1.Location = New System.Drawing.Point(135, 13)
        Me.cpname1.MaxDropDownItems = 5
        Me.cpname1.Name = "cpname1"
        Me.cpname1.Size = New System.Drawing.Size(156, 23)
        Me.cpname1.TabIndex = 51
        '
        'Button14
        '
        Me.Button14.BackColor = System.Drawing.Color.DarkGreen
        Me.Button14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button14.ForeColor = System.Drawing.Color.Yellow
        Me.Button14.Location = New System.Drawing.Point(179, 69)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(71, 31)
        Me.Button14.TabIndex = 50
        Me.Button14.Text = "Insert"
        Me.Button14.UseVisualStyleBackColor = False
        '
        'cseq
        '
        Me.cseq.DropDownHeight = 100
        Me.cseq.FormattingEnabled = True
        Me.cseq.IntegralHeight = False
        Me.cseq.ItemHeight = 15
        Me.cseq.Location = New System.Drawing.Point(135, 39)
        Me.cseq.MaxDropDownItems = 5
        Me.cseq.Name = "cseq"
        Me.cseq.Size = New System.Drawing.Size(156, 23)
        Me.cseq.TabIndex = 49
        '
        'Label55
        '
        Me.Label55.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.Location = New System.Drawing.Point(3, 44)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(133, 19)
        Me.Label55.TabIndex = 48
        Me.Label55.Text = "Sequence"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label57
        '
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(3, 17)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(133, 19)
        Me.Label57.TabIndex = 46
        Me.Label57.Text = "Phase names"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.Yellow
        Me.TabPage2.Controls.Add(Me.GroupBox12)
        Me.TabPage2.ForeColor = System.Drawing.Color.DarkGreen
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1060, 232)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Phase Plan Code"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'GroupBox12
        '
        Me.GroupBox12.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(164, Byte), Integer), CType(CType(66, Byte), Integer))
        Me.GroupBox12.Controls.Add(Me.cpplot1)
        Me.GroupBox12.Controls.Add(Me.cclass1)
        Me.GroupBox12.Controls.Add(Me.cplot1)
        Me.GroupBox12.Controls.Add(Me.csccode1)
        Me.GroupBox12.Controls.Add(Me.Label38)
        Me.GroupBox12.Controls.Add(Me.Button10)
        Me.GroupBox12.Controls.Add(Me.tnoh)
        Me.GroupBox12.Controls.Add(Me.Label40)
        Me.GroupBox12.Controls.Add(Me.cpname)
        Me.GroupBox12.Controls.Add(Me.Label42)
        Me.GroupBox12.Controls.Add(Me.Label43)
        Me.GroupBox12.Controls.Add(Me.Label44)
        Me.GroupBox12.Controls.Add(Me.Label46)
        Me.GroupBox12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox12.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(1054, 226)
        Me.GroupBox12.TabIndex = 1
        Me.GroupBox12.TabStop = False
        '
        'cpplot1
        '
        Me.cpplot1.FormattingEnabled = True
        Me.cpplot1.Location = New System.Drawing.Point(140, 122)
        Me.cpplot1.Name = "cpplot1"
        Me.cpplot1.Size = New System.Drawing.Size(156, 24)
        Me.cpplot1.TabIndex = 58
        '
        'cclass1
        '
        Me.cclass1.DropDownHeight = 100
        Me.cclass1.FormattingEnabled = True
        Me.cclass1.IntegralHeight = False
        Me.cclass1.ItemHeight = 16
        Me.cclass1.Location = New System.Drawing.Point(140, 13)
        Me.cclass1.MaxDropDownItems = 5
        Me.cclass1.Name = "cclass1"
        Me.cclass1.Size = New System.Drawing.Size(156, 24)
        Me.cclass1.TabIndex = 57
        '
        'cplot1
        '
        Me.cplot1.DropDownHeight = 100
        Me.cplot1.FormattingEnabled = True
        Me.cplot1.IntegralHeight = False
        Me.cplot1.ItemHeight = 16
        Me.cplot1.Location = New System.Drawing.Point(140, 68)
        Me.cplot1.MaxDropDownItems = 5
        Me.cplot1.Name = "cplot1"
        Me.cplot1.Size = New System.Drawing.Size(156, 24)
        Me.cplot1.TabIndex = 56
        '
        'csccode1
        '
        Me.csccode1.DropDownHeight = 100
        Me.csccode1.FormattingEnabled = True
        Me.csccode1.IntegralHeight = False
        Me.csccode1.ItemHeight = 16
        Me.csccode1.Location = New System.Drawing.Point(140, 41)
        Me.csccode1.MaxDropDownItems = 5
        Me.csccode1.Name = "csccode1"
        Me.csccode1.Size = New System.Drawing.Size(156, 24)
        Me.csccode1.TabIndex = 55
        '
        'Label38
        '
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(9, 70)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(133, 19)
        Me.Label38.TabIndex = 53
        Me.Label38.Text = "Topic lot"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button10
        '
        Me.Button10.BackColor = System.Drawing.Color.DarkGreen
        Me.Button10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button10.ForeColor = System.Drawing.Color.Yellow
        Me.Button10.Location = New System.Drawing.Point(320, 70)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(71, 31)
        Me.Button10.TabIndex = 52
        Me.Button10.Text = "Insert"
        Me.Button10.UseVisualStyleBackColor = False
        '
        'tnoh
        '
        Me.tnoh.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tnoh.ForeColor = System.Drawing.Color.DarkRed
        Me.tnoh.Location = New System.Drawing.Point(140, 149)
        Me.tnoh.Name = "tnoh"
        Me.tnoh.Size = New System.Drawing.Size(156, 21)
        Me.tnoh.TabIndex = 51
        '
        'Label40
        '
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(8, 152)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(133, 19)
        Me.Label40.TabIndex = 50
        Me.Label40.Text = "No. of hours"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cpname
        '
        Me.cpname.FormattingEnabled = True
        Me.cpname.Location = New System.Drawing.Point(140, 95)
        Me.cpname.Name = "cpname"
        Me.cpname.Size = New System.Drawing.Size(156, 24)
        Me.cpname.TabIndex = 48
        '
        'Label42
        '
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(8, 98)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(133, 19)
        Me.Label42.TabIndex = 47
        Me.Label42.Text = "Phase name"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label43
        '
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(8, 46)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(133, 19)
        Me.Label43.TabIndex = 46
        Me.Label43.Text = "Subject code"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label44
        '
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(8, 123)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(133, 19)
        Me.Label44.TabIndex = 44
        Me.Label44.Text = "Phase plan lot"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label46
        '
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(8, 19)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(133, 19)
        Me.Label46.TabIndex = 42
        Me.Label46.Text = "Class"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.Yellow
        Me.TabPage3.Controls.Add(Me.GroupBox10)
        Me.TabPage3.ForeColor = System.Drawing.Color.DarkGreen
        Me.TabPage3.Location = New System.Drawing.Point(4, 25)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(1060, 232)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Batch Lot Detail"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'GroupBox10
        '
        Me.GroupBox10.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(164, Byte), Integer), CType(CType(66, Byte), Integer))
        Me.GroupBox10.Controls.Add(Me.tblot)
        Me.GroupBox10.Controls.Add(Me.cprogram)
        Me.GroupBox10.Controls.Add(Me.Label3)
        Me.GroupBox10.Controls.Add(Me.Button6)
        Me.GroupBox10.Controls.Add(Me.cpplot)
        Me.GroupBox10.Controls.Add(Me.Label12)
        Me.GroupBox10.Controls.Add(Me.tdayweek)
        Me.GroupBox10.Controls.Add(Me.Label11)
        Me.GroupBox10.Controls.Add(Me.thrsday)
        Me.GroupBox10.Controls.Add(Me.Label10)
        Me.GroupBox10.Controls.Add(Me.cslotlot)
        Me.GroupBox10.Controls.Add(Me.Label4)
        Me.GroupBox10.Controls.Add(Me.Label23)
        Me.GroupBox10.Controls.Add(Me.dtp1)
        Me.GroupBox10.Controls.Add(Me.Label26)
        Me.GroupBox10.Controls.Add(Me.lstudy)
        Me.GroupBox10.Controls.Add(Me.Label28)
        Me.GroupBox10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox10.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(1060, 232)
        Me.GroupBox10.TabIndex = 21
        Me.GroupBox10.TabStop = False
        '
        'tblot
        '
        Me.tblot.DropDownHeight = 100
        Me.tblot.FormattingEnabled = True
        Me.tblot.IntegralHeight = False
        Me.tblot.ItemHeight = 16
        Me.tblot.Location = New System.Drawing.Point(141, 41)
        Me.tblot.MaxDropDownItems = 5
        Me.tblot.Name = "tblot"
        Me.tblot.Size = New System.Drawing.Size(156, 24)
        Me.tblot.TabIndex = 39
        '
        'cprogram
        '
        Me.cprogram.DropDownHeight = 100
        Me.cprogram.FormattingEnabled = True
        Me.cprogram.IntegralHeight = False
        Me.cprogram.ItemHeight = 16
        Me.cprogram.Location = New System.Drawing.Point(142, 97)
        Me.cprogram.MaxDropDownItems = 5
        Me.cprogram.Name = "cprogram"
        Me.cprogram.Size = New System.Drawing.Size(156, 24)
        Me.cprogram.TabIndex = 38
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(10, 100)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(133, 19)
        Me.Label3.TabIndex = 37
        Me.Label3.Text = "Program  code"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.DarkGreen
        Me.Button6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.ForeColor = System.Drawing.Color.Yellow
        Me.Button6.Location = New System.Drawing.Point(321, 61)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(71, 31)
        Me.Button6.TabIndex = 36
        Me.Button6.Text = "Insert"
        Me.Button6.UseVisualStyleBackColor = False
        '
        'cpplot
        '
        Me.cpplot.FormattingEnabled = True
        Me.cpplot.Location = New System.Drawing.Point(141, 206)
        Me.cpplot.Name = "cpplot"
        Me.cpplot.Size = New System.Drawing.Size(156, 24)
        Me.cpplot.TabIndex = 35
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(9, 209)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(133, 19)
        Me.Label12.TabIndex = 34
        Me.Label12.Text = "Phase plan lot"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tdayweek
        '
        Me.tdayweek.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tdayweek.ForeColor = System.Drawing.Color.DarkRed
        Me.tdayweek.Location = New System.Drawing.Point(141, 180)
        Me.tdayweek.Name = "tdayweek"
        Me.tdayweek.Size = New System.Drawing.Size(156, 21)
        Me.tdayweek.TabIndex = 33
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(9, 183)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(133, 19)
        Me.Label11.TabIndex = 32
        Me.Label11.Text = "Avg. days in a week"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'thrsday
        '
        Me.thrsday.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.thrsday.ForeColor = System.Drawing.Color.DarkRed
        Me.thrsday.Location = New System.Drawing.Point(141, 154)
        Me.thrsday.Name = "thrsday"
        Me.thrsday.Size = New System.Drawing.Size(156, 21)
        Me.thrsday.TabIndex = 31
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(9, 157)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(133, 19)
        Me.Label10.TabIndex = 30
        Me.Label10.Text = "Avg. Hrs. in a day"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cslotlot
        '
        Me.cslotlot.FormattingEnabled = True
        Me.cslotlot.Location = New System.Drawing.Point(141, 125)
        Me.cslotlot.Name = "cslotlot"
        Me.cslotlot.Size = New System.Drawing.Size(156, 24)
        Me.cslotlot.TabIndex = 29
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(9, 128)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(133, 19)
        Me.Label4.TabIndex = 28
        Me.Label4.Text = "Slot lot"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(9, 46)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(133, 19)
        Me.Label23.TabIndex = 26
        Me.Label23.Text = "Batch lot"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtp1
        '
        Me.dtp1.Location = New System.Drawing.Point(141, 70)
        Me.dtp1.Name = "dtp1"
        Me.dtp1.Size = New System.Drawing.Size(156, 22)
        Me.dtp1.TabIndex = 25
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(9, 70)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(133, 19)
        Me.Label26.TabIndex = 24
        Me.Label26.Text = "Start date"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lstudy
        '
        Me.lstudy.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstudy.Location = New System.Drawing.Point(141, 19)
        Me.lstudy.Name = "lstudy"
        Me.lstudy.Size = New System.Drawing.Size(156, 19)
        Me.lstudy.TabIndex = 21
        Me.lstudy.Text = "."
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(9, 19)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(133, 19)
        Me.Label28.TabIndex = 20
        Me.Label28.Text = "Study centre code"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.Color.Yellow
        Me.TabPage4.Controls.Add(Me.GroupBox13)
        Me.TabPage4.ForeColor = System.Drawing.Color.DarkGreen
        Me.TabPage4.Location = New System.Drawing.Point(4, 25)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(1060, 232)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Slots"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'GroupBox13
        '
        Me.GroupBox13.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(164, Byte), Integer), CType(CType(66, Byte), Integer))
        Me.GroupBox13.Controls.Add(Me.GroupBox21)
        Me.GroupBox13.Controls.Add(Me.GroupBox20)
        Me.GroupBox13.Controls.Add(Me.Button11)
        Me.GroupBox13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox13.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(1060, 232)
        Me.GroupBox13.TabIndex = 1
        Me.GroupBox13.TabStop = False
        '
        'GroupBox21
        '
        Me.GroupBox21.Controls.Add(Me.cslotcode3)
        Me.GroupBox21.Controls.Add(Me.Label53)
        Me.GroupBox21.Controls.Add(Me.lstudy3)
        Me.GroupBox21.Controls.Add(Me.dtp9)
        Me.GroupBox21.Controls.Add(Me.Label51)
        Me.GroupBox21.Controls.Add(Me.cdaycode)
        Me.GroupBox21.Controls.Add(Me.dtp8)
        Me.GroupBox21.Controls.Add(Me.Label41)
        Me.GroupBox21.Controls.Add(Me.Label50)
        Me.GroupBox21.Controls.Add(Me.Label47)
        Me.GroupBox21.Location = New System.Drawing.Point(15, 36)
        Me.GroupBox21.Name = "GroupBox21"
        Me.GroupBox21.Size = New System.Drawing.Size(313, 158)
        Me.GroupBox21.TabIndex = 60
        Me.GroupBox21.TabStop = False
        Me.GroupBox21.Visible = False
        '
        'cslotcode3
        '
        Me.cslotcode3.FormattingEnabled = True
        Me.cslotcode3.Location = New System.Drawing.Point(150, 124)
        Me.cslotcode3.Name = "cslotcode3"
        Me.cslotcode3.Size = New System.Drawing.Size(156, 24)
        Me.cslotcode3.TabIndex = 58
        '
        'Label53
        '
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.Location = New System.Drawing.Point(6, 18)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(133, 19)
        Me.Label53.TabIndex = 40
        Me.Label53.Text = "Study centre code"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lstudy3
        '
        Me.lstudy3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstudy3.Location = New System.Drawing.Point(150, 18)
        Me.lstudy3.Name = "lstudy3"
        Me.lstudy3.Size = New System.Drawing.Size(149, 19)
        Me.lstudy3.TabIndex = 41
        Me.lstudy3.Text = "."
        '
        'dtp9
        '
        Me.dtp9.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.dtp9.Location = New System.Drawing.Point(150, 97)
        Me.dtp9.Name = "dtp9"
        Me.dtp9.Size = New System.Drawing.Size(156, 22)
        Me.dtp9.TabIndex = 57
        '
        'Label51
        '
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(15, 69)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(133, 19)
        Me.Label51.TabIndex = 42
        Me.Label51.Text = "Start time"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cdaycode
        '
        Me.cdaycode.DropDownHeight = 100
        Me.cdaycode.FormattingEnabled = True
        Me.cdaycode.IntegralHeight = False
        Me.cdaycode.ItemHeight = 16
        Me.cdaycode.Location = New System.Drawing.Point(150, 40)
        Me.cdaycode.MaxDropDownItems = 5
        Me.cdaycode.Name = "cdaycode"
        Me.cdaycode.Size = New System.Drawing.Size(156, 24)
        Me.cdaycode.TabIndex = 56
        '
        'dtp8
        '
        Me.dtp8.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.dtp8.Location = New System.Drawing.Point(150, 69)
        Me.dtp8.Name = "dtp8"
        Me.dtp8.Size = New System.Drawing.Size(156, 22)
        Me.dtp8.TabIndex = 43
        '
        'Label41
        '
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(19, 99)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(133, 19)
        Me.Label41.TabIndex = 54
        Me.Label41.Text = "End time"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label50
        '
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(18, 45)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(133, 19)
        Me.Label50.TabIndex = 44
        Me.Label50.Text = "Day code"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label47
        '
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(18, 129)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(133, 19)
        Me.Label47.TabIndex = 49
        Me.Label47.Text = "Slot code"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox20
        '
        Me.GroupBox20.Controls.Add(Me.ComboBox1)
        Me.GroupBox20.Controls.Add(Me.Label79)
        Me.GroupBox20.Controls.Add(Me.Label74)
        Me.GroupBox20.Controls.Add(Me.Label78)
        Me.GroupBox20.Controls.Add(Me.cslotlot3)
        Me.GroupBox20.Controls.Add(Me.Label49)
        Me.GroupBox20.Location = New System.Drawing.Point(29, 21)
        Me.GroupBox20.Name = "GroupBox20"
        Me.GroupBox20.Size = New System.Drawing.Size(305, 171)
        Me.GroupBox20.TabIndex = 59
        Me.GroupBox20.TabStop = False
        Me.GroupBox20.Visible = False
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(142, 67)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(156, 24)
        Me.ComboBox1.TabIndex = 60
        '
        'Label79
        '
        Me.Label79.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label79.Location = New System.Drawing.Point(10, 72)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(133, 19)
        Me.Label79.TabIndex = 59
        Me.Label79.Text = "Slot code"
        Me.Label79.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label74
        '
        Me.Label74.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label74.Location = New System.Drawing.Point(142, 15)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(34, 19)
        Me.Label74.TabIndex = 43
        Me.Label74.Text = "."
        '
        'Label78
        '
        Me.Label78.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label78.Location = New System.Drawing.Point(10, 15)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(133, 19)
        Me.Label78.TabIndex = 42
        Me.Label78.Text = "Study centre code"
        Me.Label78.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cslotlot3
        '
        Me.cslotlot3.FormattingEnabled = True
        Me.cslotlot3.Location = New System.Drawing.Point(142, 37)
        Me.cslotlot3.Name = "cslotlot3"
        Me.cslotlot3.Size = New System.Drawing.Size(156, 24)
        Me.cslotlot3.TabIndex = 46
        '
        'Label49
        '
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(53, 39)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(90, 19)
        Me.Label49.TabIndex = 45
        Me.Label49.Text = "Slot lot"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button11
        '
        Me.Button11.BackColor = System.Drawing.Color.DarkGreen
        Me.Button11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button11.ForeColor = System.Drawing.Color.Yellow
        Me.Button11.Location = New System.Drawing.Point(334, 129)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(71, 31)
        Me.Button11.TabIndex = 53
        Me.Button11.Text = "Insert"
        Me.Button11.UseVisualStyleBackColor = False
        '
        'TabPage5
        '
        Me.TabPage5.BackColor = System.Drawing.Color.Yellow
        Me.TabPage5.Controls.Add(Me.GroupBox9)
        Me.TabPage5.ForeColor = System.Drawing.Color.DarkGreen
        Me.TabPage5.Location = New System.Drawing.Point(4, 25)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(1060, 232)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Batchdetails"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'GroupBox9
        '
        Me.GroupBox9.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(164, Byte), Integer), CType(CType(66, Byte), Integer))
        Me.GroupBox9.Controls.Add(Me.Tbcode)
        Me.GroupBox9.Controls.Add(Me.tblot1)
        Me.GroupBox9.Controls.Add(Me.dtp3)
        Me.GroupBox9.Controls.Add(Me.Label13)
        Me.GroupBox9.Controls.Add(Me.Button7)
        Me.GroupBox9.Controls.Add(Me.trem)
        Me.GroupBox9.Controls.Add(Me.Label15)
        Me.GroupBox9.Controls.Add(Me.Label16)
        Me.GroupBox9.Controls.Add(Me.cvenue)
        Me.GroupBox9.Controls.Add(Me.Label17)
        Me.GroupBox9.Controls.Add(Me.Label18)
        Me.GroupBox9.Controls.Add(Me.dtp2)
        Me.GroupBox9.Controls.Add(Me.Label19)
        Me.GroupBox9.Controls.Add(Me.lstudy1)
        Me.GroupBox9.Controls.Add(Me.Label21)
        Me.GroupBox9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox9.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(1060, 232)
        Me.GroupBox9.TabIndex = 40
        Me.GroupBox9.TabStop = False
        '
        'Tbcode
        '
        Me.Tbcode.DropDownHeight = 100
        Me.Tbcode.FormattingEnabled = True
        Me.Tbcode.IntegralHeight = False
        Me.Tbcode.ItemHeight = 16
        Me.Tbcode.Location = New System.Drawing.Point(141, 68)
        Me.Tbcode.MaxDropDownItems = 5
        Me.Tbcode.Name = "Tbcode"
        Me.Tbcode.Size = New System.Drawing.Size(156, 24)
        Me.Tbcode.TabIndex = 41
        '
        'tblot1
        '
        Me.tblot1.DropDownHeight = 100
        Me.tblot1.FormattingEnabled = True
        Me.tblot1.IntegralHeight = False
        Me.tblot1.ItemHeight = 16
        Me.tblot1.Location = New System.Drawing.Point(141, 41)
        Me.tblot1.MaxDropDownItems = 5
        Me.tblot1.Name = "tblot1"
        Me.tblot1.Size = New System.Drawing.Size(156, 24)
        Me.tblot1.TabIndex = 40
        '
        'dtp3
        '
        Me.dtp3.Location = New System.Drawing.Point(141, 149)
        Me.dtp3.Name = "dtp3"
        Me.dtp3.Size = New System.Drawing.Size(156, 22)
        Me.dtp3.TabIndex = 39
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(10, 70)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(133, 19)
        Me.Label13.TabIndex = 37
        Me.Label13.Text = "Batch code"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button7
        '
        Me.Button7.BackColor = System.Drawing.Color.DarkGreen
        Me.Button7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7.ForeColor = System.Drawing.Color.Yellow
        Me.Button7.Location = New System.Drawing.Point(321, 70)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(71, 31)
        Me.Button7.TabIndex = 36
        Me.Button7.Text = "Insert"
        Me.Button7.UseVisualStyleBackColor = False
        '
        'trem
        '
        Me.trem.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.trem.ForeColor = System.Drawing.Color.DarkRed
        Me.trem.Location = New System.Drawing.Point(141, 175)
        Me.trem.Name = "trem"
        Me.trem.Size = New System.Drawing.Size(156, 21)
        Me.trem.TabIndex = 33
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(9, 178)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(133, 19)
        Me.Label15.TabIndex = 32
        Me.Label15.Text = "Remark"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(9, 149)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(133, 19)
        Me.Label16.TabIndex = 30
        Me.Label16.Text = "End date"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cvenue
        '
        Me.cvenue.FormattingEnabled = True
        Me.cvenue.Location = New System.Drawing.Point(141, 95)
        Me.cvenue.Name = "cvenue"
        Me.cvenue.Size = New System.Drawing.Size(156, 24)
        Me.cvenue.TabIndex = 29
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(9, 98)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(133, 19)
        Me.Label17.TabIndex = 28
        Me.Label17.Text = "Venue"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(9, 46)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(133, 19)
        Me.Label18.TabIndex = 26
        Me.Label18.Text = "Batch lot"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtp2
        '
        Me.dtp2.Location = New System.Drawing.Point(141, 122)
        Me.dtp2.Name = "dtp2"
        Me.dtp2.Size = New System.Drawing.Size(156, 22)
        Me.dtp2.TabIndex = 25
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(9, 122)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(133, 19)
        Me.Label19.TabIndex = 24
        Me.Label19.Text = "Start date"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lstudy1
        '
        Me.lstudy1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstudy1.Location = New System.Drawing.Point(141, 19)
        Me.lstudy1.Name = "lstudy1"
        Me.lstudy1.Size = New System.Drawing.Size(159, 19)
        Me.lstudy1.TabIndex = 21
        Me.lstudy1.Text = "."
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(9, 19)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(133, 19)
        Me.Label21.TabIndex = 20
        Me.Label21.Text = "Study centre code"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TabPage6
        '
        Me.TabPage6.BackColor = System.Drawing.Color.Yellow
        Me.TabPage6.Controls.Add(Me.GroupBox14)
        Me.TabPage6.ForeColor = System.Drawing.Color.DarkGreen
        Me.TabPage6.Location = New System.Drawing.Point(4, 25)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(1060, 232)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "Venue"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'GroupBox14
        '
        Me.GroupBox14.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(164, Byte), Integer), CType(CType(66, Byte), Integer))
        Me.GroupBox14.Controls.Add(Me.Button12)
        Me.GroupBox14.Controls.Add(Me.cvenue1)
        Me.GroupBox14.Controls.Add(Me.Label45)
        Me.GroupBox14.Controls.Add(Me.lstudy4)
        Me.GroupBox14.Controls.Add(Me.Label52)
        Me.GroupBox14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox14.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(1060, 232)
        Me.GroupBox14.TabIndex = 1
        Me.GroupBox14.TabStop = False
        '
        'Button12
        '
        Me.Button12.BackColor = System.Drawing.Color.DarkGreen
        Me.Button12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button12.ForeColor = System.Drawing.Color.Yellow
        Me.Button12.Location = New System.Drawing.Point(180, 70)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(71, 31)
        Me.Button12.TabIndex = 45
        Me.Button12.Text = "Insert"
        Me.Button12.UseVisualStyleBackColor = False
        '
        'cvenue1
        '
        Me.cvenue1.DropDownHeight = 100
        Me.cvenue1.FormattingEnabled = True
        Me.cvenue1.IntegralHeight = False
        Me.cvenue1.ItemHeight = 16
        Me.cvenue1.Location = New System.Drawing.Point(136, 40)
        Me.cvenue1.MaxDropDownItems = 5
        Me.cvenue1.Name = "cvenue1"
        Me.cvenue1.Size = New System.Drawing.Size(156, 24)
        Me.cvenue1.TabIndex = 44
        '
        'Label45
        '
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(4, 45)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(133, 19)
        Me.Label45.TabIndex = 43
        Me.Label45.Text = "Venue"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lstudy4
        '
        Me.lstudy4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstudy4.Location = New System.Drawing.Point(136, 18)
        Me.lstudy4.Name = "lstudy4"
        Me.lstudy4.Size = New System.Drawing.Size(159, 19)
        Me.lstudy4.TabIndex = 42
        Me.lstudy4.Text = "."
        '
        'Label52
        '
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.Location = New System.Drawing.Point(4, 18)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(133, 19)
        Me.Label52.TabIndex = 41
        Me.Label52.Text = "Study centre code"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TabPage7
        '
        Me.TabPage7.BackColor = System.Drawing.Color.Yellow
        Me.TabPage7.Controls.Add(Me.GroupBox15)
        Me.TabPage7.ForeColor = System.Drawing.Color.DarkGreen
        Me.TabPage7.Location = New System.Drawing.Point(4, 25)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(1060, 232)
        Me.TabPage7.TabIndex = 6
        Me.TabPage7.Text = "Staffdetails"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'GroupBox15
        '
        Me.GroupBox15.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(164, Byte), Integer), CType(CType(66, Byte), Integer))
        Me.GroupBox15.Controls.Add(Me.Label73)
        Me.GroupBox15.Controls.Add(Me.cdbelong)
        Me.GroupBox15.Controls.Add(Me.cerep)
        Me.GroupBox15.Controls.Add(Me.cecat)
        Me.GroupBox15.Controls.Add(Me.tclasses)
        Me.GroupBox15.Controls.Add(Me.Label64)
        Me.GroupBox15.Controls.Add(Me.Label61)
        Me.GroupBox15.Controls.Add(Me.Label62)
        Me.GroupBox15.Controls.Add(Me.Label59)
        Me.GroupBox15.Controls.Add(Me.tename)
        Me.GroupBox15.Controls.Add(Me.Label60)
        Me.GroupBox15.Controls.Add(Me.Button15)
        Me.GroupBox15.Controls.Add(Me.teid)
        Me.GroupBox15.Controls.Add(Me.Label56)
        Me.GroupBox15.Controls.Add(Me.tecode)
        Me.GroupBox15.Controls.Add(Me.Label58)
        Me.GroupBox15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox15.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(1060, 232)
        Me.GroupBox15.TabIndex = 1
        Me.GroupBox15.TabStop = False
        '
        'Label73
        '
        Me.Label73.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label73.ForeColor = System.Drawing.Color.Red
        Me.Label73.Location = New System.Drawing.Point(298, 174)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(133, 19)
        Me.Label73.TabIndex = 58
        Me.Label73.Text = "Eg. 61,62,68,69"
        Me.Label73.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cdbelong
        '
        Me.cdbelong.DropDownHeight = 100
        Me.cdbelong.FormattingEnabled = True
        Me.cdbelong.IntegralHeight = False
        Me.cdbelong.ItemHeight = 16
        Me.cdbelong.Location = New System.Drawing.Point(136, 148)
        Me.cdbelong.MaxDropDownItems = 5
        Me.cdbelong.Name = "cdbelong"
        Me.cdbelong.Size = New System.Drawing.Size(156, 24)
        Me.cdbelong.TabIndex = 54
        '
        'cerep
        '
        Me.cerep.DropDownHeight = 100
        Me.cerep.FormattingEnabled = True
        Me.cerep.IntegralHeight = False
        Me.cerep.ItemHeight = 16
        Me.cerep.Location = New System.Drawing.Point(136, 121)
        Me.cerep.MaxDropDownItems = 5
        Me.cerep.Name = "cerep"
        Me.cerep.Size = New System.Drawing.Size(156, 24)
        Me.cerep.TabIndex = 53
        '
        'cecat
        '
        Me.cecat.DropDownHeight = 100
        Me.cecat.FormattingEnabled = True
        Me.cecat.IntegralHeight = False
        Me.cecat.ItemHeight = 16
        Me.cecat.Location = New System.Drawing.Point(136, 95)
        Me.cecat.MaxDropDownItems = 5
        Me.cecat.Name = "cecat"
        Me.cecat.Size = New System.Drawing.Size(156, 24)
        Me.cecat.TabIndex = 52
        '
        'tclasses
        '
        Me.tclasses.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tclasses.ForeColor = System.Drawing.Color.DarkRed
        Me.tclasses.Location = New System.Drawing.Point(136, 174)
        Me.tclasses.Name = "tclasses"
        Me.tclasses.Size = New System.Drawing.Size(156, 21)
        Me.tclasses.TabIndex = 51
        '
        'Label64
        '
        Me.Label64.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.Location = New System.Drawing.Point(4, 177)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(133, 19)
        Me.Label64.TabIndex = 50
        Me.Label64.Text = "Classes taken at"
        Me.Label64.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label61
        '
        Me.Label61.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.Location = New System.Drawing.Point(4, 150)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(133, 19)
        Me.Label61.TabIndex = 48
        Me.Label61.Text = "Dept. belongs to"
        Me.Label61.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label62
        '
        Me.Label62.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.Location = New System.Drawing.Point(4, 124)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(133, 19)
        Me.Label62.TabIndex = 46
        Me.Label62.Text = "Reporting centre"
        Me.Label62.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label59
        '
        Me.Label59.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.Location = New System.Drawing.Point(4, 100)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(133, 19)
        Me.Label59.TabIndex = 44
        Me.Label59.Text = "Employee category"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tename
        '
        Me.tename.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tename.ForeColor = System.Drawing.Color.DarkRed
        Me.tename.Location = New System.Drawing.Point(136, 71)
        Me.tename.Name = "tename"
        Me.tename.Size = New System.Drawing.Size(156, 21)
        Me.tename.TabIndex = 43
        '
        'Label60
        '
        Me.Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.Location = New System.Drawing.Point(4, 74)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(133, 19)
        Me.Label60.TabIndex = 42
        Me.Label60.Text = "Employee name"
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button15
        '
        Me.Button15.BackColor = System.Drawing.Color.DarkGreen
        Me.Button15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button15.ForeColor = System.Drawing.Color.Yellow
        Me.Button15.Location = New System.Drawing.Point(308, 100)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(71, 31)
        Me.Button15.TabIndex = 41
        Me.Button15.Text = "Insert"
        Me.Button15.UseVisualStyleBackColor = False
        '
        'teid
        '
        Me.teid.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.teid.ForeColor = System.Drawing.Color.DarkRed
        Me.teid.Location = New System.Drawing.Point(136, 44)
        Me.teid.Name = "teid"
        Me.teid.Size = New System.Drawing.Size(156, 21)
        Me.teid.TabIndex = 40
        '
        'Label56
        '
        Me.Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.Location = New System.Drawing.Point(4, 47)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(133, 19)
        Me.Label56.TabIndex = 39
        Me.Label56.Text = "Stafff id"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tecode
        '
        Me.tecode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tecode.ForeColor = System.Drawing.Color.DarkRed
        Me.tecode.Location = New System.Drawing.Point(136, 18)
        Me.tecode.Name = "tecode"
        Me.tecode.Size = New System.Drawing.Size(156, 21)
        Me.tecode.TabIndex = 38
        '
        'Label58
        '
        Me.Label58.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.Location = New System.Drawing.Point(4, 21)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(133, 19)
        Me.Label58.TabIndex = 37
        Me.Label58.Text = "Employee code"
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TabPage8
        '
        Me.TabPage8.BackColor = System.Drawing.Color.Yellow
        Me.TabPage8.Controls.Add(Me.GroupBox16)
        Me.TabPage8.ForeColor = System.Drawing.Color.DarkGreen
        Me.TabPage8.Location = New System.Drawing.Point(4, 25)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Size = New System.Drawing.Size(1060, 232)
        Me.TabPage8.TabIndex = 7
        Me.TabPage8.Text = "Facultybatchassociation"
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'GroupBox16
        '
        Me.GroupBox16.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(164, Byte), Integer), CType(CType(66, Byte), Integer))
        Me.GroupBox16.Controls.Add(Me.Label63)
        Me.GroupBox16.Controls.Add(Me.Button16)
        Me.GroupBox16.Controls.Add(Me.tclasses1)
        Me.GroupBox16.Controls.Add(Me.Label72)
        Me.GroupBox16.Controls.Add(Me.tchange)
        Me.GroupBox16.Controls.Add(Me.Label71)
        Me.GroupBox16.Controls.Add(Me.dtp11)
        Me.GroupBox16.Controls.Add(Me.Label70)
        Me.GroupBox16.Controls.Add(Me.dtp10)
        Me.GroupBox16.Controls.Add(Me.Label69)
        Me.GroupBox16.Controls.Add(Me.ceid)
        Me.GroupBox16.Controls.Add(Me.Label68)
        Me.GroupBox16.Controls.Add(Me.csub2)
        Me.GroupBox16.Controls.Add(Me.Label67)
        Me.GroupBox16.Controls.Add(Me.cbcode2)
        Me.GroupBox16.Controls.Add(Me.Label66)
        Me.GroupBox16.Controls.Add(Me.lstudy5)
        Me.GroupBox16.Controls.Add(Me.Label65)
        Me.GroupBox16.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox16.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(1060, 232)
        Me.GroupBox16.TabIndex = 1
        Me.GroupBox16.TabStop = False
        '
        'Label63
        '
        Me.Label63.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.ForeColor = System.Drawing.Color.Red
        Me.Label63.Location = New System.Drawing.Point(297, 197)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(133, 19)
        Me.Label63.TabIndex = 57
        Me.Label63.Text = "Eg. 61,62,68,69"
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button16
        '
        Me.Button16.BackColor = System.Drawing.Color.DarkGreen
        Me.Button16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button16.ForeColor = System.Drawing.Color.Yellow
        Me.Button16.Location = New System.Drawing.Point(306, 95)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(71, 31)
        Me.Button16.TabIndex = 56
        Me.Button16.Text = "Insert"
        Me.Button16.UseVisualStyleBackColor = False
        '
        'tclasses1
        '
        Me.tclasses1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tclasses1.ForeColor = System.Drawing.Color.DarkRed
        Me.tclasses1.Location = New System.Drawing.Point(135, 198)
        Me.tclasses1.Name = "tclasses1"
        Me.tclasses1.Size = New System.Drawing.Size(156, 21)
        Me.tclasses1.TabIndex = 55
        '
        'Label72
        '
        Me.Label72.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label72.Location = New System.Drawing.Point(3, 197)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(133, 19)
        Me.Label72.TabIndex = 54
        Me.Label72.Text = "Classes taken at"
        Me.Label72.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tchange
        '
        Me.tchange.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tchange.ForeColor = System.Drawing.Color.DarkRed
        Me.tchange.Location = New System.Drawing.Point(135, 173)
        Me.tchange.Name = "tchange"
        Me.tchange.Size = New System.Drawing.Size(156, 21)
        Me.tchange.TabIndex = 53
        '
        'Label71
        '
        Me.Label71.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.Location = New System.Drawing.Point(3, 174)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(133, 19)
        Me.Label71.TabIndex = 52
        Me.Label71.Text = "Change no"
        Me.Label71.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtp11
        '
        Me.dtp11.Location = New System.Drawing.Point(135, 147)
        Me.dtp11.Name = "dtp11"
        Me.dtp11.Size = New System.Drawing.Size(156, 22)
        Me.dtp11.TabIndex = 51
        '
        'Label70
        '
        Me.Label70.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.Location = New System.Drawing.Point(3, 147)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(133, 19)
        Me.Label70.TabIndex = 50
        Me.Label70.Text = "Ended on"
        Me.Label70.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtp10
        '
        Me.dtp10.Location = New System.Drawing.Point(135, 121)
        Me.dtp10.Name = "dtp10"
        Me.dtp10.Size = New System.Drawing.Size(156, 22)
        Me.dtp10.TabIndex = 49
        '
        'Label69
        '
        Me.Label69.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.Location = New System.Drawing.Point(3, 121)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(133, 19)
        Me.Label69.TabIndex = 48
        Me.Label69.Text = "Allotted on"
        Me.Label69.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ceid
        '
        Me.ceid.DropDownHeight = 100
        Me.ceid.FormattingEnabled = True
        Me.ceid.IntegralHeight = False
        Me.ceid.ItemHeight = 16
        Me.ceid.Location = New System.Drawing.Point(135, 93)
        Me.ceid.MaxDropDownItems = 5
        Me.ceid.Name = "ceid"
        Me.ceid.Size = New System.Drawing.Size(156, 24)
        Me.ceid.TabIndex = 47
        '
        'Label68
        '
        Me.Label68.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.Location = New System.Drawing.Point(4, 95)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(133, 19)
        Me.Label68.TabIndex = 46
        Me.Label68.Text = "Employee  id"
        Me.Label68.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'csub2
        '
        Me.csub2.DropDownHeight = 100
        Me.csub2.FormattingEnabled = True
        Me.csub2.IntegralHeight = False
        Me.csub2.ItemHeight = 16
        Me.csub2.Location = New System.Drawing.Point(135, 65)
        Me.csub2.MaxDropDownItems = 5
        Me.csub2.Name = "csub2"
        Me.csub2.Size = New System.Drawing.Size(156, 24)
        Me.csub2.TabIndex = 45
        '
        'Label67
        '
        Me.Label67.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label67.Location = New System.Drawing.Point(4, 67)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(133, 19)
        Me.Label67.TabIndex = 44
        Me.Label67.Text = "Subject code"
        Me.Label67.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbcode2
        '
        Me.cbcode2.DropDownHeight = 100
        Me.cbcode2.FormattingEnabled = True
        Me.cbcode2.IntegralHeight = False
        Me.cbcode2.ItemHeight = 16
        Me.cbcode2.Location = New System.Drawing.Point(135, 37)
        Me.cbcode2.MaxDropDownItems = 5
        Me.cbcode2.Name = "cbcode2"
        Me.cbcode2.Size = New System.Drawing.Size(156, 24)
        Me.cbcode2.TabIndex = 43
        '
        'Label66
        '
        Me.Label66.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.Location = New System.Drawing.Point(4, 39)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(133, 19)
        Me.Label66.TabIndex = 42
        Me.Label66.Text = "Batch code"
        Me.Label66.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lstudy5
        '
        Me.lstudy5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstudy5.Location = New System.Drawing.Point(135, 14)
        Me.lstudy5.Name = "lstudy5"
        Me.lstudy5.Size = New System.Drawing.Size(156, 19)
        Me.lstudy5.TabIndex = 23
        Me.lstudy5.Text = "."
        '
        'Label65
        '
        Me.Label65.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.Location = New System.Drawing.Point(3, 14)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(133, 19)
        Me.Label65.TabIndex = 22
        Me.Label65.Text = "Study centre code"
        Me.Label65.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TabPage9
        '
        Me.TabPage9.BackColor = System.Drawing.Color.Yellow
        Me.TabPage9.Controls.Add(Me.GroupBox17)
        Me.TabPage9.ForeColor = System.Drawing.Color.DarkGreen
        Me.TabPage9.Location = New System.Drawing.Point(4, 25)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Size = New System.Drawing.Size(1060, 232)
        Me.TabPage9.TabIndex = 8
        Me.TabPage9.Text = "Activities"
        Me.TabPage9.UseVisualStyleBackColor = True
        '
        'GroupBox17
        '
        Me.GroupBox17.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(164, Byte), Integer), CType(CType(66, Byte), Integer))
        Me.GroupBox17.Controls.Add(Me.cacode)
        Me.GroupBox17.Controls.Add(Me.caname)
        Me.GroupBox17.Controls.Add(Me.Label76)
        Me.GroupBox17.Controls.Add(Me.Label77)
        Me.GroupBox17.Controls.Add(Me.Button17)
        Me.GroupBox17.Controls.Add(Me.lstudy6)
        Me.GroupBox17.Controls.Add(Me.Label75)
        Me.GroupBox17.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox17.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(1060, 232)
        Me.GroupBox17.TabIndex = 1
        Me.GroupBox17.TabStop = False
        '
        'cacode
        '
        Me.cacode.DropDownHeight = 100
        Me.cacode.FormattingEnabled = True
        Me.cacode.IntegralHeight = False
        Me.cacode.ItemHeight = 16
        Me.cacode.Location = New System.Drawing.Point(140, 41)
        Me.cacode.MaxDropDownItems = 5
        Me.cacode.Name = "cacode"
        Me.cacode.Size = New System.Drawing.Size(156, 24)
        Me.cacode.TabIndex = 60
        '
        'caname
        '
        Me.caname.DropDownHeight = 100
        Me.caname.FormattingEnabled = True
        Me.caname.IntegralHeight = False
        Me.caname.ItemHeight = 16
        Me.caname.Location = New System.Drawing.Point(140, 67)
        Me.caname.MaxDropDownItems = 5
        Me.caname.Name = "caname"
        Me.caname.Size = New System.Drawing.Size(156, 24)
        Me.caname.TabIndex = 59
        '
        'Label76
        '
        Me.Label76.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label76.Location = New System.Drawing.Point(8, 72)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(133, 19)
        Me.Label76.TabIndex = 58
        Me.Label76.Text = "Name of activity"
        Me.Label76.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label77
        '
        Me.Label77.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label77.Location = New System.Drawing.Point(8, 45)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(133, 19)
        Me.Label77.TabIndex = 57
        Me.Label77.Text = "Activity code"
        Me.Label77.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button17
        '
        Me.Button17.BackColor = System.Drawing.Color.DarkGreen
        Me.Button17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button17.ForeColor = System.Drawing.Color.Yellow
        Me.Button17.Location = New System.Drawing.Point(181, 97)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(71, 31)
        Me.Button17.TabIndex = 56
        Me.Button17.Text = "Insert"
        Me.Button17.UseVisualStyleBackColor = False
        '
        'lstudy6
        '
        Me.lstudy6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstudy6.Location = New System.Drawing.Point(140, 19)
        Me.lstudy6.Name = "lstudy6"
        Me.lstudy6.Size = New System.Drawing.Size(156, 19)
        Me.lstudy6.TabIndex = 55
        Me.lstudy6.Text = "."
        '
        'Label75
        '
        Me.Label75.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label75.Location = New System.Drawing.Point(8, 19)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(133, 19)
        Me.Label75.TabIndex = 54
        Me.Label75.Text = "Study centre code"
        Me.Label75.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TabPage10
        '
        Me.TabPage10.BackColor = System.Drawing.Color.Yellow
        Me.TabPage10.Controls.Add(Me.GroupBox7)
        Me.TabPage10.ForeColor = System.Drawing.Color.DarkGreen
        Me.TabPage10.Location = New System.Drawing.Point(4, 25)
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.Size = New System.Drawing.Size(1060, 232)
        Me.TabPage10.TabIndex = 9
        Me.TabPage10.Text = "Calendar"
        Me.TabPage10.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(164, Byte), Integer), CType(CType(66, Byte), Integer))
        Me.GroupBox7.Controls.Add(Me.dtp7)
        Me.GroupBox7.Controls.Add(Me.Label30)
        Me.GroupBox7.Controls.Add(Me.dtp6)
        Me.GroupBox7.Controls.Add(Me.Label29)
        Me.GroupBox7.Controls.Add(Me.tactivity)
        Me.GroupBox7.Controls.Add(Me.tblot2)
        Me.GroupBox7.Controls.Add(Me.ispublic)
        Me.GroupBox7.Controls.Add(Me.dtp5)
        Me.GroupBox7.Controls.Add(Me.Label14)
        Me.GroupBox7.Controls.Add(Me.Button9)
        Me.GroupBox7.Controls.Add(Me.trem1)
        Me.GroupBox7.Controls.Add(Me.Label20)
        Me.GroupBox7.Controls.Add(Me.Label22)
        Me.GroupBox7.Controls.Add(Me.Label24)
        Me.GroupBox7.Controls.Add(Me.dtp4)
        Me.GroupBox7.Controls.Add(Me.Label25)
        Me.GroupBox7.Controls.Add(Me.lstudy2)
        Me.GroupBox7.Controls.Add(Me.Label27)
        Me.GroupBox7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox7.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(1060, 232)
        Me.GroupBox7.TabIndex = 41
        Me.GroupBox7.TabStop = False
        '
        'dtp7
        '
        Me.dtp7.Location = New System.Drawing.Point(140, 162)
        Me.dtp7.Name = "dtp7"
        Me.dtp7.Size = New System.Drawing.Size(156, 22)
        Me.dtp7.TabIndex = 47
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(8, 162)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(133, 19)
        Me.Label30.TabIndex = 46
        Me.Label30.Text = "End date Actual"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtp6
        '
        Me.dtp6.Location = New System.Drawing.Point(141, 110)
        Me.dtp6.Name = "dtp6"
        Me.dtp6.Size = New System.Drawing.Size(156, 22)
        Me.dtp6.TabIndex = 45
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(9, 110)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(133, 19)
        Me.Label29.TabIndex = 44
        Me.Label29.Text = "Start date Actual"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tactivity
        '
        Me.tactivity.DropDownHeight = 100
        Me.tactivity.FormattingEnabled = True
        Me.tactivity.IntegralHeight = False
        Me.tactivity.ItemHeight = 16
        Me.tactivity.Location = New System.Drawing.Point(141, 59)
        Me.tactivity.MaxDropDownItems = 5
        Me.tactivity.Name = "tactivity"
        Me.tactivity.Size = New System.Drawing.Size(156, 24)
        Me.tactivity.TabIndex = 43
        '
        'tblot2
        '
        Me.tblot2.DropDownHeight = 100
        Me.tblot2.FormattingEnabled = True
        Me.tblot2.IntegralHeight = False
        Me.tblot2.ItemHeight = 16
        Me.tblot2.Location = New System.Drawing.Point(141, 32)
        Me.tblot2.MaxDropDownItems = 5
        Me.tblot2.Name = "tblot2"
        Me.tblot2.Size = New System.Drawing.Size(156, 24)
        Me.tblot2.TabIndex = 42
        '
        'ispublic
        '
        Me.ispublic.AutoSize = True
        Me.ispublic.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ispublic.Location = New System.Drawing.Point(171, 210)
        Me.ispublic.Name = "ispublic"
        Me.ispublic.Size = New System.Drawing.Size(74, 17)
        Me.ispublic.TabIndex = 40
        Me.ispublic.Text = "Is public"
        Me.ispublic.UseVisualStyleBackColor = True
        '
        'dtp5
        '
        Me.dtp5.Location = New System.Drawing.Point(141, 137)
        Me.dtp5.Name = "dtp5"
        Me.dtp5.Size = New System.Drawing.Size(156, 22)
        Me.dtp5.TabIndex = 39
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(10, 61)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(133, 19)
        Me.Label14.TabIndex = 37
        Me.Label14.Text = "Activity"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.Color.DarkGreen
        Me.Button9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button9.ForeColor = System.Drawing.Color.Yellow
        Me.Button9.Location = New System.Drawing.Point(325, 73)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(71, 31)
        Me.Button9.TabIndex = 36
        Me.Button9.Text = "Insert"
        Me.Button9.UseVisualStyleBackColor = False
        '
        'trem1
        '
        Me.trem1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.trem1.ForeColor = System.Drawing.Color.DarkRed
        Me.trem1.Location = New System.Drawing.Point(141, 186)
        Me.trem1.Name = "trem1"
        Me.trem1.Size = New System.Drawing.Size(156, 21)
        Me.trem1.TabIndex = 33
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(9, 189)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(133, 19)
        Me.Label20.TabIndex = 32
        Me.Label20.Text = "Remark"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(9, 137)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(133, 19)
        Me.Label22.TabIndex = 30
        Me.Label22.Text = "End date Planned"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(9, 37)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(133, 19)
        Me.Label24.TabIndex = 26
        Me.Label24.Text = "Batch lot"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtp4
        '
        Me.dtp4.Location = New System.Drawing.Point(141, 85)
        Me.dtp4.Name = "dtp4"
        Me.dtp4.Size = New System.Drawing.Size(156, 22)
        Me.dtp4.TabIndex = 25
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(9, 85)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(133, 19)
        Me.Label25.TabIndex = 24
        Me.Label25.Text = "Start date Planned"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lstudy2
        '
        Me.lstudy2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstudy2.Location = New System.Drawing.Point(141, 10)
        Me.lstudy2.Name = "lstudy2"
        Me.lstudy2.Size = New System.Drawing.Size(156, 19)
        Me.lstudy2.TabIndex = 21
        Me.lstudy2.Text = "."
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(9, 10)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(133, 19)
        Me.Label27.TabIndex = 20
        Me.Label27.Text = "Study centre code"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TabPage11
        '
        Me.TabPage11.BackColor = System.Drawing.Color.Yellow
        Me.TabPage11.Controls.Add(Me.GroupBox18)
        Me.TabPage11.ForeColor = System.Drawing.Color.DarkGreen
        Me.TabPage11.Location = New System.Drawing.Point(4, 25)
        Me.TabPage11.Name = "TabPage11"
        Me.TabPage11.Size = New System.Drawing.Size(1060, 232)
        Me.TabPage11.TabIndex = 10
        Me.TabPage11.Text = "Subjects"
        Me.TabPage11.UseVisualStyleBackColor = True
        '
        'GroupBox18
        '
        Me.GroupBox18.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(164, Byte), Integer), CType(CType(66, Byte), Integer))
        Me.GroupBox18.Controls.Add(Me.csname)
        Me.GroupBox18.Controls.Add(Me.Label54)
        Me.GroupBox18.Controls.Add(Me.Button13)
        Me.GroupBox18.Controls.Add(Me.csccode2)
        Me.GroupBox18.Controls.Add(Me.Label48)
        Me.GroupBox18.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox18.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Size = New System.Drawing.Size(1060, 232)
        Me.GroupBox18.TabIndex = 1
        Me.GroupBox18.TabStop = False
        '
        'csname
        '
        Me.csname.DropDownHeight = 100
        Me.csname.FormattingEnabled = True
        Me.csname.IntegralHeight = False
        Me.csname.ItemHeight = 16
        Me.csname.Location = New System.Drawing.Point(138, 10)
        Me.csname.MaxDropDownItems = 5
        Me.csname.Name = "csname"
        Me.csname.Size = New System.Drawing.Size(156, 24)
        Me.csname.TabIndex = 52
        '
        'Label54
        '
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(6, 15)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(133, 19)
        Me.Label54.TabIndex = 51
        Me.Label54.Text = "Name of the subject"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button13
        '
        Me.Button13.BackColor = System.Drawing.Color.DarkGreen
        Me.Button13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button13.ForeColor = System.Drawing.Color.Yellow
        Me.Button13.Location = New System.Drawing.Point(182, 70)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(71, 31)
        Me.Button13.TabIndex = 50
        Me.Button13.Text = "Insert"
        Me.Button13.UseVisualStyleBackColor = False
        '
        'csccode2
        '
        Me.csccode2.DropDownHeight = 100
        Me.csccode2.FormattingEnabled = True
        Me.csccode2.IntegralHeight = False
        Me.csccode2.ItemHeight = 16
        Me.csccode2.Location = New System.Drawing.Point(138, 40)
        Me.csccode2.MaxDropDownItems = 5
        Me.csccode2.Name = "csccode2"
        Me.csccode2.Size = New System.Drawing.Size(156, 24)
        Me.csccode2.TabIndex = 49
        '
        'Label48
        '
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(6, 45)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(133, 19)
        Me.Label48.TabIndex = 48
        Me.Label48.Text = "Subject code"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TabPage12
        '
        Me.TabPage12.BackColor = System.Drawing.Color.Yellow
        Me.TabPage12.Controls.Add(Me.GroupBox19)
        Me.TabPage12.ForeColor = System.Drawing.Color.DarkGreen
        Me.TabPage12.Location = New System.Drawing.Point(4, 25)
        Me.TabPage12.Name = "TabPage12"
        Me.TabPage12.Size = New System.Drawing.Size(1060, 232)
        Me.TabPage12.TabIndex = 11
        Me.TabPage12.Text = "Topics"
        Me.TabPage12.UseVisualStyleBackColor = True
        '
        'GroupBox19
        '
        Me.GroupBox19.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(164, Byte), Integer), CType(CType(66, Byte), Integer))
        Me.GroupBox19.Controls.Add(Me.clinkprev)
        Me.GroupBox19.Controls.Add(Me.cconceptcode)
        Me.GroupBox19.Controls.Add(Me.ctpdesc)
        Me.GroupBox19.Controls.Add(Me.cclass)
        Me.GroupBox19.Controls.Add(Me.csccode)
        Me.GroupBox19.Controls.Add(Me.clevel)
        Me.GroupBox19.Controls.Add(Me.Label31)
        Me.GroupBox19.Controls.Add(Me.Button8)
        Me.GroupBox19.Controls.Add(Me.Label32)
        Me.GroupBox19.Controls.Add(Me.Label33)
        Me.GroupBox19.Controls.Add(Me.cplot)
        Me.GroupBox19.Controls.Add(Me.Label35)
        Me.GroupBox19.Controls.Add(Me.Label36)
        Me.GroupBox19.Controls.Add(Me.Label37)
        Me.GroupBox19.Controls.Add(Me.Label39)
        Me.GroupBox19.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox19.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.Size = New System.Drawing.Size(1060, 232)
        Me.GroupBox19.TabIndex = 1
        Me.GroupBox19.TabStop = False
        '
        'clinkprev
        '
        Me.clinkprev.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.clinkprev.FormattingEnabled = True
        Me.clinkprev.Location = New System.Drawing.Point(138, 183)
        Me.clinkprev.Name = "clinkprev"
        Me.clinkprev.Size = New System.Drawing.Size(156, 24)
        Me.clinkprev.TabIndex = 60
        '
        'cconceptcode
        '
        Me.cconceptcode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cconceptcode.FormattingEnabled = True
        Me.cconceptcode.Location = New System.Drawing.Point(138, 156)
        Me.cconceptcode.Name = "cconceptcode"
        Me.cconceptcode.Size = New System.Drawing.Size(156, 24)
        Me.cconceptcode.TabIndex = 59
        '
        'ctpdesc
        '
        Me.ctpdesc.FormattingEnabled = True
        Me.ctpdesc.Location = New System.Drawing.Point(138, 129)
        Me.ctpdesc.Name = "ctpdesc"
        Me.ctpdesc.Size = New System.Drawing.Size(156, 24)
        Me.ctpdesc.TabIndex = 58
        '
        'cclass
        '
        Me.cclass.DropDownHeight = 100
        Me.cclass.FormattingEnabled = True
        Me.cclass.IntegralHeight = False
        Me.cclass.ItemHeight = 16
        Me.cclass.Location = New System.Drawing.Point(138, 21)
        Me.cclass.MaxDropDownItems = 5
        Me.cclass.Name = "cclass"
        Me.cclass.Size = New System.Drawing.Size(156, 24)
        Me.cclass.TabIndex = 57
        '
        'csccode
        '
        Me.csccode.DropDownHeight = 100
        Me.csccode.FormattingEnabled = True
        Me.csccode.IntegralHeight = False
        Me.csccode.ItemHeight = 16
        Me.csccode.Location = New System.Drawing.Point(138, 75)
        Me.csccode.MaxDropDownItems = 5
        Me.csccode.Name = "csccode"
        Me.csccode.Size = New System.Drawing.Size(156, 24)
        Me.csccode.TabIndex = 56
        '
        'clevel
        '
        Me.clevel.DropDownHeight = 100
        Me.clevel.FormattingEnabled = True
        Me.clevel.IntegralHeight = False
        Me.clevel.ItemHeight = 16
        Me.clevel.Location = New System.Drawing.Point(138, 48)
        Me.clevel.MaxDropDownItems = 5
        Me.clevel.Name = "clevel"
        Me.clevel.Size = New System.Drawing.Size(156, 24)
        Me.clevel.TabIndex = 55
        '
        'Label31
        '
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(7, 77)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(133, 19)
        Me.Label31.TabIndex = 53
        Me.Label31.Text = "Subject code"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button8
        '
        Me.Button8.BackColor = System.Drawing.Color.DarkGreen
        Me.Button8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button8.ForeColor = System.Drawing.Color.Yellow
        Me.Button8.Location = New System.Drawing.Point(318, 77)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(71, 31)
        Me.Button8.TabIndex = 52
        Me.Button8.Text = "Insert"
        Me.Button8.UseVisualStyleBackColor = False
        '
        'Label32
        '
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(6, 185)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(133, 19)
        Me.Label32.TabIndex = 50
        Me.Label32.Text = "Link previous"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label33
        '
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(6, 156)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(133, 19)
        Me.Label33.TabIndex = 49
        Me.Label33.Text = "Concept code"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cplot
        '
        Me.cplot.FormattingEnabled = True
        Me.cplot.Location = New System.Drawing.Point(138, 102)
        Me.cplot.Name = "cplot"
        Me.cplot.Size = New System.Drawing.Size(156, 24)
        Me.cplot.TabIndex = 48
        '
        'Label35
        '
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(6, 105)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(133, 19)
        Me.Label35.TabIndex = 47
        Me.Label35.Text = "Topic lot"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label36
        '
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(6, 53)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(133, 19)
        Me.Label36.TabIndex = 46
        Me.Label36.Text = "Level"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label37
        '
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(6, 129)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(133, 19)
        Me.Label37.TabIndex = 44
        Me.Label37.Text = "Topic description"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label39
        '
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(6, 26)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(133, 19)
        Me.Label39.TabIndex = 42
        Me.Label39.Text = "Class"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Lerror
        '
        Me.Lerror.BackColor = System.Drawing.Color.LawnGreen
        Me.Lerror.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lerror.ForeColor = System.Drawing.Color.Indigo
        Me.Lerror.Location = New System.Drawing.Point(4, 277)
        Me.Lerror.Name = "Lerror"
        Me.Lerror.Size = New System.Drawing.Size(1071, 20)
        Me.Lerror.TabIndex = 20
        Me.Lerror.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'controltable1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(164, Byte), Integer), CType(CType(66, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1028, 746)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.ForeColor = System.Drawing.Color.Yellow
        Me.Name = "controltable1"
        Me.Text = "controltable1"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Gfindreplace.ResumeLayout(False)
        Me.Gfindreplace.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox11.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox21.ResumeLayout(False)
        Me.GroupBox20.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.GroupBox14.ResumeLayout(False)
        Me.TabPage7.ResumeLayout(False)
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox15.PerformLayout()
        Me.TabPage8.ResumeLayout(False)
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox16.PerformLayout()
        Me.TabPage9.ResumeLayout(False)
        Me.GroupBox17.ResumeLayout(False)
        Me.TabPage10.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.TabPage11.ResumeLayout(False)
        Me.GroupBox18.ResumeLayout(False)
        Me.TabPage12.ResumeLayout(False)
        Me.GroupBox19.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
