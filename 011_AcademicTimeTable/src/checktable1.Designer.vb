Partial Class checktable1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ControlTablesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProgramsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StudyCentresToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SubjectsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TopicsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PhaseNamesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PhasePlanCodeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BatchlotDetailToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SlotsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BatchDetailsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VenuesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StaffDetailsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FacultyBatchAssociationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ActivitiesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CalendarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CheckLinksToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TimeTableToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CreateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.CheckedListBox1 = New System.Windows.Forms.CheckedListBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Button21 = New System.Windows.Forms.Button()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.dgbatch3 = New System.Windows.Forms.DataGridView()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Button20 = New System.Windows.Forms.Button()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.dgbatch2 = New System.Windows.Forms.DataGridView()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Button19 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.dgbatch1 = New System.Windows.Forms.DataGridView()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.ispublic = New System.Windows.Forms.CheckBox()
        Me.dtp5 = New System.Windows.Forms.DateTimePicker()
        Me.tactivity = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.trem1 = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.tblot2 = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.dtp4 = New System.Windows.Forms.DateTimePicker()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.lstudy2 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.dtp3 = New System.Windows.Forms.DateTimePicker()
        Me.tbcode = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.trem = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.cvenue = New System.Windows.Forms.ComboBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.tblot1 = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.dtp2 = New System.Windows.Forms.DateTimePicker()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.lstudy1 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.cprogram = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.cpplot = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.tdayweek = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.thrsday = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.cslotlot = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.tblot = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.dtp1 = New System.Windows.Forms.DateTimePicker()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lstudy = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.tclasses1 = New System.Windows.Forms.TextBox()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.tchange = New System.Windows.Forms.TextBox()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.dtp11 = New System.Windows.Forms.DateTimePicker()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.dtp10 = New System.Windows.Forms.DateTimePicker()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.ceid = New System.Windows.Forms.ComboBox()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.csub2 = New System.Windows.Forms.ComboBox()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.cbcode2 = New System.Windows.Forms.ComboBox()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.lstudy4 = New System.Windows.Forms.Label()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.dtp13 = New System.Windows.Forms.DateTimePicker()
        Me.Tbcode5 = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.Trem5 = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Cvenue5 = New System.Windows.Forms.ComboBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Tblot5 = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.dtp12 = New System.Windows.Forms.DateTimePicker()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.lstudy5 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.cpplot1 = New System.Windows.Forms.ComboBox()
        Me.cclass1 = New System.Windows.Forms.ComboBox()
        Me.cplot1 = New System.Windows.Forms.ComboBox()
        Me.csccode1 = New System.Windows.Forms.ComboBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.tnoh = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.cpname = New System.Windows.Forms.ComboBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.GroupBox15 = New System.Windows.Forms.GroupBox()
        Me.GroupBox16 = New System.Windows.Forms.GroupBox()
        Me.cpplot2 = New System.Windows.Forms.ComboBox()
        Me.cclass2 = New System.Windows.Forms.ComboBox()
        Me.ctplot2 = New System.Windows.Forms.ComboBox()
        Me.csccode2 = New System.Windows.Forms.ComboBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.tnoh2 = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.cpname2 = New System.Windows.Forms.ComboBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.GroupBox18 = New System.Windows.Forms.GroupBox()
        Me.cblot3 = New System.Windows.Forms.ComboBox()
        Me.cpc3 = New System.Windows.Forms.ComboBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Button18 = New System.Windows.Forms.Button()
        Me.cpplot4 = New System.Windows.Forms.ComboBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.tavgw = New System.Windows.Forms.TextBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.tavgh = New System.Windows.Forms.TextBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.cslot3 = New System.Windows.Forms.ComboBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.dtp14 = New System.Windows.Forms.DateTimePicker()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.lstudy12 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.GroupBox17 = New System.Windows.Forms.GroupBox()
        Me.GroupBox19 = New System.Windows.Forms.GroupBox()
        Me.cpplot3 = New System.Windows.Forms.ComboBox()
        Me.cclass3 = New System.Windows.Forms.ComboBox()
        Me.ctplot3 = New System.Windows.Forms.ComboBox()
        Me.csccode3 = New System.Windows.Forms.ComboBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Button17 = New System.Windows.Forms.Button()
        Me.tnoh3 = New System.Windows.Forms.TextBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.cpname3 = New System.Windows.Forms.ComboBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.GroupBox22 = New System.Windows.Forms.GroupBox()
        Me.GroupBox20 = New System.Windows.Forms.GroupBox()
        Me.cblot4 = New System.Windows.Forms.ComboBox()
        Me.cpc4 = New System.Windows.Forms.ComboBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Button22 = New System.Windows.Forms.Button()
        Me.cpplot5 = New System.Windows.Forms.ComboBox()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.tavgw1 = New System.Windows.Forms.TextBox()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.tavgh1 = New System.Windows.Forms.TextBox()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.cslot4 = New System.Windows.Forms.ComboBox()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.dtp15 = New System.Windows.Forms.DateTimePicker()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.lstudy13 = New System.Windows.Forms.Label()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.GroupBox21 = New System.Windows.Forms.GroupBox()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.GroupBox23 = New System.Windows.Forms.GroupBox()
        Me.Button24 = New System.Windows.Forms.Button()
        Me.cslotcode3 = New System.Windows.Forms.ComboBox()
        Me.dtp9 = New System.Windows.Forms.DateTimePicker()
        Me.cdaycode = New System.Windows.Forms.ComboBox()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.cslotlot3 = New System.Windows.Forms.ComboBox()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.dtp8 = New System.Windows.Forms.DateTimePicker()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.lstudy15 = New System.Windows.Forms.Label()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.GroupBox24 = New System.Windows.Forms.GroupBox()
        Me.cblot5 = New System.Windows.Forms.ComboBox()
        Me.cpc5 = New System.Windows.Forms.ComboBox()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.Button23 = New System.Windows.Forms.Button()
        Me.cpplot6 = New System.Windows.Forms.ComboBox()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.tavgw2 = New System.Windows.Forms.TextBox()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.tavgh2 = New System.Windows.Forms.TextBox()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.cslot5 = New System.Windows.Forms.ComboBox()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.dtp16 = New System.Windows.Forms.DateTimePicker()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.lstudy14 = New System.Windows.Forms.Label()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.GroupBox25 = New System.Windows.Forms.GroupBox()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.GroupBox29 = New System.Windows.Forms.GroupBox()
        Me.Button27 = New System.Windows.Forms.Button()
        Me.Label104 = New System.Windows.Forms.Label()
        Me.tclass6 = New System.Windows.Forms.TextBox()
        Me.Label105 = New System.Windows.Forms.Label()
        Me.tchange6 = New System.Windows.Forms.TextBox()
        Me.Label106 = New System.Windows.Forms.Label()
        Me.dtp18 = New System.Windows.Forms.DateTimePicker()
        Me.Label107 = New System.Windows.Forms.Label()
        Me.dtp17 = New System.Windows.Forms.DateTimePicker()
        Me.Label108 = New System.Windows.Forms.Label()
        Me.csid6 = New System.Windows.Forms.ComboBox()
        Me.Label109 = New System.Windows.Forms.Label()
        Me.cscode7 = New System.Windows.Forms.ComboBox()
        Me.Label110 = New System.Windows.Forms.Label()
        Me.cbcode6 = New System.Windows.Forms.ComboBox()
        Me.Label111 = New System.Windows.Forms.Label()
        Me.lstudy16 = New System.Windows.Forms.Label()
        Me.Label113 = New System.Windows.Forms.Label()
        Me.GroupBox27 = New System.Windows.Forms.GroupBox()
        Me.cpplot7 = New System.Windows.Forms.ComboBox()
        Me.cclass6 = New System.Windows.Forms.ComboBox()
        Me.ctplot6 = New System.Windows.Forms.ComboBox()
        Me.cscode6 = New System.Windows.Forms.ComboBox()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.Button26 = New System.Windows.Forms.Button()
        Me.tnh6 = New System.Windows.Forms.TextBox()
        Me.Label99 = New System.Windows.Forms.Label()
        Me.cpname6 = New System.Windows.Forms.ComboBox()
        Me.Label100 = New System.Windows.Forms.Label()
        Me.Label101 = New System.Windows.Forms.Label()
        Me.Label102 = New System.Windows.Forms.Label()
        Me.Label103 = New System.Windows.Forms.Label()
        Me.GroupBox26 = New System.Windows.Forms.GroupBox()
        Me.clinkprev = New System.Windows.Forms.ComboBox()
        Me.cconceptcode = New System.Windows.Forms.ComboBox()
        Me.ctpdesc = New System.Windows.Forms.ComboBox()
        Me.cclass = New System.Windows.Forms.ComboBox()
        Me.csccode = New System.Windows.Forms.ComboBox()
        Me.clevel = New System.Windows.Forms.ComboBox()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.cplot = New System.Windows.Forms.ComboBox()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.Button25 = New System.Windows.Forms.Button()
        Me.GroupBox28 = New System.Windows.Forms.GroupBox()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Button28 = New System.Windows.Forms.Button()
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.GroupBox31 = New System.Windows.Forms.GroupBox()
        Me.Button30 = New System.Windows.Forms.Button()
        Me.cvenue1 = New System.Windows.Forms.ComboBox()
        Me.Label121 = New System.Windows.Forms.Label()
        Me.lstudy17 = New System.Windows.Forms.Label()
        Me.Label123 = New System.Windows.Forms.Label()
        Me.GroupBox30 = New System.Windows.Forms.GroupBox()
        Me.dtp20 = New System.Windows.Forms.DateTimePicker()
        Me.tbcode18 = New System.Windows.Forms.TextBox()
        Me.Label112 = New System.Windows.Forms.Label()
        Me.Button29 = New System.Windows.Forms.Button()
        Me.trem18 = New System.Windows.Forms.TextBox()
        Me.Label114 = New System.Windows.Forms.Label()
        Me.Label115 = New System.Windows.Forms.Label()
        Me.cvenue18 = New System.Windows.Forms.ComboBox()
        Me.Label116 = New System.Windows.Forms.Label()
        Me.tblot18 = New System.Windows.Forms.TextBox()
        Me.Label117 = New System.Windows.Forms.Label()
        Me.dtp19 = New System.Windows.Forms.DateTimePicker()
        Me.Label118 = New System.Windows.Forms.Label()
        Me.lstudy18 = New System.Windows.Forms.Label()
        Me.Label120 = New System.Windows.Forms.Label()
        Me.TabPage10 = New System.Windows.Forms.TabPage()
        Me.Lupdate1 = New System.Windows.Forms.Label()
        Me.lupdate = New System.Windows.Forms.Label()
        Me.Button31 = New System.Windows.Forms.Button()
        Me.GroupBox32 = New System.Windows.Forms.GroupBox()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.dgupdate = New System.Windows.Forms.DataGridView()
        Me.Panel1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.dgbatch3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.dgbatch2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.dgbatch1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.GroupBox18.SuspendLayout()
        Me.GroupBox19.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.GroupBox20.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.GroupBox23.SuspendLayout()
        Me.GroupBox24.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.GroupBox29.SuspendLayout()
        Me.GroupBox27.SuspendLayout()
        Me.GroupBox26.SuspendLayout()
        Me.GroupBox28.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage9.SuspendLayout()
        Me.GroupBox31.SuspendLayout()
        Me.GroupBox30.SuspendLayout()
        Me.TabPage10.SuspendLayout()
        Me.GroupBox32.SuspendLayout()
        Me.Panel6.SuspendLayout()
        CType(Me.dgupdate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.MenuStrip1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1370, 27)
        Me.Panel1.TabIndex = 0
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ControlTablesToolStripMenuItem, Me.CheckLinksToolStripMenuItem, Me.TimeTableToolStripMenuItem, Me.ExitToolStripMenuItem})
        Me.MenuStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1370, 24)
        Me.MenuStrip1.TabIndex = 1
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ControlTablesToolStripMenuItem
        '
        Me.ControlTablesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ProgramsToolStripMenuItem, Me.StudyCentresToolStripMenuItem, Me.SubjectsToolStripMenuItem, Me.TopicsToolStripMenuItem, Me.PhaseNamesToolStripMenuItem, Me.PhasePlanCodeToolStripMenuItem, Me.BatchlotDetailToolStripMenuItem, Me.SlotsToolStripMenuItem, Me.BatchDetailsToolStripMenuItem, Me.VenuesToolStripMenuItem, Me.StaffDetailsToolStripMenuItem, Me.FacultyBatchAssociationToolStripMenuItem, Me.ActivitiesToolStripMenuItem, Me.CalendarToolStripMenuItem})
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
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.Button5)
        Me.Panel8.Controls.Add(Me.Label34)
        Me.Panel8.Controls.Add(Me.Button3)
        Me.Panel8.Controls.Add(Me.CheckedListBox1)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel8.Location = New System.Drawing.Point(0, 27)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(323, 719)
        Me.Panel8.TabIndex = 1
        '
        'Button5
        '
        Me.Button5.AutoEllipsis = True
        Me.Button5.BackColor = System.Drawing.Color.Yellow
        Me.Button5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.ForeColor = System.Drawing.Color.DarkGreen
        Me.Button5.Location = New System.Drawing.Point(9, 215)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(75, 31)
        Me.Button5.TabIndex = 8
        Me.Button5.Text = "Back"
        Me.Button5.UseVisualStyleBackColor = False
        '
        'Label34
        '
        Me.Label34.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label34.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.LavenderBlush
        Me.Label34.Location = New System.Drawing.Point(0, 0)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(323, 27)
        Me.Label34.TabIndex = 7
        Me.Label34.Text = "Select one  and Click Proceed"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Button3
        '
        Me.Button3.AutoEllipsis = True
        Me.Button3.BackColor = System.Drawing.Color.Yellow
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ForeColor = System.Drawing.Color.DarkGreen
        Me.Button3.Location = New System.Drawing.Point(239, 215)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(75, 31)
        Me.Button3.TabIndex = 6
        Me.Button3.Text = "Proceed"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'CheckedListBox1
        '
        Me.CheckedListBox1.BackColor = System.Drawing.Color.DarkGreen
        Me.CheckedListBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckedListBox1.ForeColor = System.Drawing.Color.Yellow
        Me.CheckedListBox1.FormattingEnabled = True
        Me.CheckedListBox1.Location = New System.Drawing.Point(9, 26)
        Me.CheckedListBox1.MultiColumn = True
        Me.CheckedListBox1.Name = "CheckedListBox1"
        Me.CheckedListBox1.Size = New System.Drawing.Size(305, 184)
        Me.CheckedListBox1.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.GroupBox3)
        Me.Panel2.Controls.Add(Me.GroupBox2)
        Me.Panel2.Controls.Add(Me.GroupBox1)
        Me.Panel2.Location = New System.Drawing.Point(323, 27)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1047, 369)
        Me.Panel2.TabIndex = 2
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Button21)
        Me.GroupBox3.Controls.Add(Me.Button14)
        Me.GroupBox3.Controls.Add(Me.Button4)
        Me.GroupBox3.Controls.Add(Me.dgbatch3)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Right
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.LavenderBlush
        Me.GroupBox3.Location = New System.Drawing.Point(706, 0)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(341, 369)
        Me.GroupBox3.TabIndex = 108
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "GroupBox3"
        '
        'Button21
        '
        Me.Button21.AutoEllipsis = True
        Me.Button21.BackColor = System.Drawing.Color.Yellow
        Me.Button21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button21.ForeColor = System.Drawing.Color.DarkGreen
        Me.Button21.Location = New System.Drawing.Point(129, 243)
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(97, 25)
        Me.Button21.TabIndex = 109
        Me.Button21.Text = "UPDATE"
        Me.Button21.UseVisualStyleBackColor = False
        '
        'Button14
        '
        Me.Button14.AutoEllipsis = True
        Me.Button14.BackColor = System.Drawing.Color.Yellow
        Me.Button14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button14.ForeColor = System.Drawing.Color.DarkGreen
        Me.Button14.Location = New System.Drawing.Point(30, 243)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(99, 25)
        Me.Button14.TabIndex = 108
        Me.Button14.Text = "DELETE"
        Me.Button14.UseVisualStyleBackColor = False
        '
        'Button4
        '
        Me.Button4.AutoEllipsis = True
        Me.Button4.BackColor = System.Drawing.Color.Yellow
        Me.Button4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.ForeColor = System.Drawing.Color.DarkGreen
        Me.Button4.Location = New System.Drawing.Point(227, 243)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(99, 25)
        Me.Button4.TabIndex = 107
        Me.Button4.Text = "ADD"
        Me.Button4.UseVisualStyleBackColor = False
        '
        'dgbatch3
        '
        Me.dgbatch3.AllowUserToAddRows = False
        Me.dgbatch3.AllowUserToDeleteRows = False
        Me.dgbatch3.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgbatch3.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCells
        Me.dgbatch3.BackgroundColor = System.Drawing.Color.DarkGreen
        Me.dgbatch3.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        Me.dgbatch3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgbatch3.ColumnHeadersVisible = False
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.DarkGreen
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.LavenderBlush
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgbatch3.DefaultCellStyle = DataGridViewCellStyle4
        Me.dgbatch3.EnableHeadersVisualStyles = False
        Me.dgbatch3.GridColor = System.Drawing.Color.Yellow
        Me.dgbatch3.Location = New System.Drawing.Point(19, 16)
        Me.dgbatch3.Name = "dgbatch3"
        Me.dgbatch3.RowHeadersVisible = False
        Me.dgbatch3.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgbatch3.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgbatch3.Size = New System.Drawing.Size(304, 221)
        Me.dgbatch3.TabIndex = 106
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.LavenderBlush
        Me.Label3.Location = New System.Drawing.Point(14, 291)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(286, 35)
        Me.Label3.TabIndex = 105
        Me.Label3.Text = "."
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Button20)
        Me.GroupBox2.Controls.Add(Me.Button12)
        Me.GroupBox2.Controls.Add(Me.Button2)
        Me.GroupBox2.Controls.Add(Me.dgbatch2)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.LavenderBlush
        Me.GroupBox2.Location = New System.Drawing.Point(338, 0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(709, 369)
        Me.GroupBox2.TabIndex = 107
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "GroupBox2"
        '
        'Button20
        '
        Me.Button20.AutoEllipsis = True
        Me.Button20.BackColor = System.Drawing.Color.Yellow
        Me.Button20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button20.ForeColor = System.Drawing.Color.DarkGreen
        Me.Button20.Location = New System.Drawing.Point(134, 246)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(97, 25)
        Me.Button20.TabIndex = 108
        Me.Button20.Text = "UPDATE"
        Me.Button20.UseVisualStyleBackColor = False
        '
        'Button12
        '
        Me.Button12.AutoEllipsis = True
        Me.Button12.BackColor = System.Drawing.Color.Yellow
        Me.Button12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button12.ForeColor = System.Drawing.Color.DarkGreen
        Me.Button12.Location = New System.Drawing.Point(36, 246)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(99, 25)
        Me.Button12.TabIndex = 107
        Me.Button12.Text = "DELETE"
        Me.Button12.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.AutoEllipsis = True
        Me.Button2.BackColor = System.Drawing.Color.Yellow
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.DarkGreen
        Me.Button2.Location = New System.Drawing.Point(233, 246)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(99, 25)
        Me.Button2.TabIndex = 106
        Me.Button2.Text = "ADD"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'dgbatch2
        '
        Me.dgbatch2.AllowUserToAddRows = False
        Me.dgbatch2.AllowUserToDeleteRows = False
        Me.dgbatch2.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgbatch2.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCells
        Me.dgbatch2.BackgroundColor = System.Drawing.Color.DarkGreen
        Me.dgbatch2.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        Me.dgbatch2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgbatch2.ColumnHeadersVisible = False
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.DarkGreen
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.LavenderBlush
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgbatch2.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgbatch2.EnableHeadersVisualStyles = False
        Me.dgbatch2.GridColor = System.Drawing.Color.Yellow
        Me.dgbatch2.Location = New System.Drawing.Point(30, 19)
        Me.dgbatch2.Name = "dgbatch2"
        Me.dgbatch2.RowHeadersVisible = False
        Me.dgbatch2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgbatch2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgbatch2.Size = New System.Drawing.Size(304, 221)
        Me.dgbatch2.TabIndex = 106
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.LavenderBlush
        Me.Label2.Location = New System.Drawing.Point(14, 294)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(286, 35)
        Me.Label2.TabIndex = 105
        Me.Label2.Text = "."
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Button19)
        Me.GroupBox1.Controls.Add(Me.Button10)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Controls.Add(Me.dgbatch1)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Left
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.LavenderBlush
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(338, 369)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "GroupBox1"
        '
        'Button19
        '
        Me.Button19.AutoEllipsis = True
        Me.Button19.BackColor = System.Drawing.Color.Yellow
        Me.Button19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button19.ForeColor = System.Drawing.Color.DarkGreen
        Me.Button19.Location = New System.Drawing.Point(113, 246)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(97, 25)
        Me.Button19.TabIndex = 107
        Me.Button19.Text = "UPDATE"
        Me.Button19.UseVisualStyleBackColor = False
        '
        'Button10
        '
        Me.Button10.AutoEllipsis = True
        Me.Button10.BackColor = System.Drawing.Color.Yellow
        Me.Button10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button10.ForeColor = System.Drawing.Color.DarkGreen
        Me.Button10.Location = New System.Drawing.Point(12, 246)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(97, 25)
        Me.Button10.TabIndex = 106
        Me.Button10.Text = "DELETE"
        Me.Button10.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.LavenderBlush
        Me.Label1.Location = New System.Drawing.Point(9, 294)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(286, 35)
        Me.Label1.TabIndex = 105
        Me.Label1.Text = "."
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Button1
        '
        Me.Button1.AutoEllipsis = True
        Me.Button1.BackColor = System.Drawing.Color.Yellow
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.DarkGreen
        Me.Button1.Location = New System.Drawing.Point(213, 246)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(97, 25)
        Me.Button1.TabIndex = 8
        Me.Button1.Text = "ADD"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'dgbatch1
        '
        Me.dgbatch1.AllowUserToAddRows = False
        Me.dgbatch1.AllowUserToDeleteRows = False
        Me.dgbatch1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgbatch1.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCells
        Me.dgbatch1.BackgroundColor = System.Drawing.Color.DarkGreen
        Me.dgbatch1.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        Me.dgbatch1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgbatch1.ColumnHeadersVisible = False
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.DarkGreen
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.LavenderBlush
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgbatch1.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgbatch1.EnableHeadersVisualStyles = False
        Me.dgbatch1.GridColor = System.Drawing.Color.Yellow
        Me.dgbatch1.Location = New System.Drawing.Point(17, 19)
        Me.dgbatch1.Name = "dgbatch1"
        Me.dgbatch1.RowHeadersVisible = False
        Me.dgbatch1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgbatch1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgbatch1.Size = New System.Drawing.Size(304, 221)
        Me.dgbatch1.TabIndex = 104
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.TabControl1)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(323, 391)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1047, 355)
        Me.Panel3.TabIndex = 3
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
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(0, 55)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1047, 300)
        Me.TabControl1.TabIndex = 1
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.DarkGreen
        Me.TabPage1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TabPage1.Controls.Add(Me.GroupBox6)
        Me.TabPage1.Controls.Add(Me.GroupBox5)
        Me.TabPage1.Controls.Add(Me.GroupBox4)
        Me.TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage1.ForeColor = System.Drawing.Color.Yellow
        Me.TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1039, 272)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Batch Lot"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.ispublic)
        Me.GroupBox6.Controls.Add(Me.dtp5)
        Me.GroupBox6.Controls.Add(Me.tactivity)
        Me.GroupBox6.Controls.Add(Me.Label14)
        Me.GroupBox6.Controls.Add(Me.Button9)
        Me.GroupBox6.Controls.Add(Me.trem1)
        Me.GroupBox6.Controls.Add(Me.Label20)
        Me.GroupBox6.Controls.Add(Me.Label22)
        Me.GroupBox6.Controls.Add(Me.tblot2)
        Me.GroupBox6.Controls.Add(Me.Label24)
        Me.GroupBox6.Controls.Add(Me.dtp4)
        Me.GroupBox6.Controls.Add(Me.Label25)
        Me.GroupBox6.Controls.Add(Me.lstudy2)
        Me.GroupBox6.Controls.Add(Me.Label27)
        Me.GroupBox6.Dock = System.Windows.Forms.DockStyle.Right
        Me.GroupBox6.Enabled = False
        Me.GroupBox6.ForeColor = System.Drawing.Color.Yellow
        Me.GroupBox6.Location = New System.Drawing.Point(710, 3)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(322, 262)
        Me.GroupBox6.TabIndex = 40
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Calendar"
        '
        'ispublic
        '
        Me.ispublic.AutoSize = True
        Me.ispublic.ForeColor = System.Drawing.Color.Yellow
        Me.ispublic.Location = New System.Drawing.Point(146, 175)
        Me.ispublic.Name = "ispublic"
        Me.ispublic.Size = New System.Drawing.Size(80, 19)
        Me.ispublic.TabIndex = 40
        Me.ispublic.Text = "Is public"
        Me.ispublic.UseVisualStyleBackColor = True
        '
        'dtp5
        '
        Me.dtp5.Location = New System.Drawing.Point(141, 120)
        Me.dtp5.Name = "dtp5"
        Me.dtp5.Size = New System.Drawing.Size(156, 21)
        Me.dtp5.TabIndex = 39
        '
        'tactivity
        '
        Me.tactivity.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tactivity.ForeColor = System.Drawing.Color.DarkRed
        Me.tactivity.Location = New System.Drawing.Point(141, 68)
        Me.tactivity.Name = "tactivity"
        Me.tactivity.Size = New System.Drawing.Size(156, 21)
        Me.tactivity.TabIndex = 38
        '
        'Label14
        '
        Me.Label14.ForeColor = System.Drawing.Color.Yellow
        Me.Label14.Location = New System.Drawing.Point(10, 70)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(133, 19)
        Me.Label14.TabIndex = 37
        Me.Label14.Text = "Activity"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.Color.Yellow
        Me.Button9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button9.ForeColor = System.Drawing.Color.DarkGreen
        Me.Button9.Location = New System.Drawing.Point(226, 234)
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
        Me.trem1.Location = New System.Drawing.Point(141, 145)
        Me.trem1.Name = "trem1"
        Me.trem1.Size = New System.Drawing.Size(156, 21)
        Me.trem1.TabIndex = 33
        '
        'Label20
        '
        Me.Label20.ForeColor = System.Drawing.Color.Yellow
        Me.Label20.Location = New System.Drawing.Point(9, 148)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(133, 19)
        Me.Label20.TabIndex = 32
        Me.Label20.Text = "Remark"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label22
        '
        Me.Label22.ForeColor = System.Drawing.Color.Yellow
        Me.Label22.Location = New System.Drawing.Point(9, 120)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(133, 19)
        Me.Label22.TabIndex = 30
        Me.Label22.Text = "End date"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tblot2
        '
        Me.tblot2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tblot2.ForeColor = System.Drawing.Color.DarkRed
        Me.tblot2.Location = New System.Drawing.Point(141, 43)
        Me.tblot2.Name = "tblot2"
        Me.tblot2.Size = New System.Drawing.Size(159, 21)
        Me.tblot2.TabIndex = 27
        '
        'Label24
        '
        Me.Label24.ForeColor = System.Drawing.Color.Yellow
        Me.Label24.Location = New System.Drawing.Point(9, 46)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(133, 19)
        Me.Label24.TabIndex = 26
        Me.Label24.Text = "Batch lot"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtp4
        '
        Me.dtp4.Location = New System.Drawing.Point(141, 94)
        Me.dtp4.Name = "dtp4"
        Me.dtp4.Size = New System.Drawing.Size(156, 21)
        Me.dtp4.TabIndex = 25
        '
        'Label25
        '
        Me.Label25.ForeColor = System.Drawing.Color.Yellow
        Me.Label25.Location = New System.Drawing.Point(9, 94)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(133, 19)
        Me.Label25.TabIndex = 24
        Me.Label25.Text = "Start date"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lstudy2
        '
        Me.lstudy2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstudy2.Location = New System.Drawing.Point(141, 19)
        Me.lstudy2.Name = "lstudy2"
        Me.lstudy2.Size = New System.Drawing.Size(159, 19)
        Me.lstudy2.TabIndex = 21
        Me.lstudy2.Text = "."
        '
        'Label27
        '
        Me.Label27.ForeColor = System.Drawing.Color.Yellow
        Me.Label27.Location = New System.Drawing.Point(9, 19)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(133, 19)
        Me.Label27.TabIndex = 20
        Me.Label27.Text = "Study centre code"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.dtp3)
        Me.GroupBox5.Controls.Add(Me.tbcode)
        Me.GroupBox5.Controls.Add(Me.Label13)
        Me.GroupBox5.Controls.Add(Me.Button7)
        Me.GroupBox5.Controls.Add(Me.trem)
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
    End Sub

End Class
