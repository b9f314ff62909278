Partial Class StaffDetailsEdit
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.Personal = New System.Windows.Forms.TabPage()
        Me.GB2 = New System.Windows.Forms.GroupBox()
        Me.lblDept = New System.Windows.Forms.Label()
        Me.lblCat = New System.Windows.Forms.Label()
        Me.txtActCon = New System.Windows.Forms.TextBox()
        Me.txtDept = New System.Windows.Forms.TextBox()
        Me.txtActProb = New System.Windows.Forms.TextBox()
        Me.cmbCat = New System.Windows.Forms.ComboBox()
        Me.txtDueCon = New System.Windows.Forms.TextBox()
        Me.lblCCentre = New System.Windows.Forms.Label()
        Me.txtDueProb = New System.Windows.Forms.TextBox()
        Me.txtCCentre = New System.Windows.Forms.TextBox()
        Me.txtLTO = New System.Windows.Forms.TextBox()
        Me.lblCDesign = New System.Windows.Forms.Label()
        Me.txtDoJF = New System.Windows.Forms.TextBox()
        Me.txtCDesign = New System.Windows.Forms.TextBox()
        Me.txtDoJC = New System.Windows.Forms.TextBox()
        Me.lblDoJC = New System.Windows.Forms.Label()
        Me.ActCon = New System.Windows.Forms.DateTimePicker()
        Me.DoJC = New System.Windows.Forms.DateTimePicker()
        Me.lblActCon = New System.Windows.Forms.Label()
        Me.lblDoJF = New System.Windows.Forms.Label()
        Me.DueCon = New System.Windows.Forms.DateTimePicker()
        Me.DoJF = New System.Windows.Forms.DateTimePicker()
        Me.lblDueCon = New System.Windows.Forms.Label()
        Me.lblWO = New System.Windows.Forms.Label()
        Me.ActProb = New System.Windows.Forms.DateTimePicker()
        Me.cmbWO = New System.Windows.Forms.ComboBox()
        Me.lblActProb = New System.Windows.Forms.Label()
        Me.lblSSA = New System.Windows.Forms.Label()
        Me.DueProb = New System.Windows.Forms.DateTimePicker()
        Me.txtSSA = New System.Windows.Forms.TextBox()
        Me.lblDueProb = New System.Windows.Forms.Label()
        Me.optY = New System.Windows.Forms.RadioButton()
        Me.LTO = New System.Windows.Forms.DateTimePicker()
        Me.lblCont = New System.Windows.Forms.Label()
        Me.lblLTO = New System.Windows.Forms.Label()
        Me.optN = New System.Windows.Forms.RadioButton()
        Me.GB1 = New System.Windows.Forms.GroupBox()
        Me.txtDobA = New System.Windows.Forms.TextBox()
        Me.DobA = New System.Windows.Forms.DateTimePicker()
        Me.txtEC = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtEID = New System.Windows.Forms.TextBox()
        Me.lblEC = New System.Windows.Forms.Label()
        Me.optF = New System.Windows.Forms.RadioButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtDobP = New System.Windows.Forms.TextBox()
        Me.txtEN = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtShN = New System.Windows.Forms.TextBox()
        Me.optM = New System.Windows.Forms.RadioButton()
        Me.lblGen = New System.Windows.Forms.Label()
        Me.lblDobA = New System.Windows.Forms.Label()
        Me.DobP = New System.Windows.Forms.DateTimePicker()
        Me.lblDobP = New System.Windows.Forms.Label()
        Me.txtEM = New System.Windows.Forms.TextBox()
        Me.lblEM = New System.Windows.Forms.Label()
        Me.Communication = New System.Windows.Forms.TabPage()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtPM = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtPPh = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtPP = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtPS = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtPC = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtPA = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtCM = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtCPh = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtCP = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtCS = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtCC = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtCA = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lblMM = New System.Windows.Forms.Label()
        Me.txtMM = New System.Windows.Forms.TextBox()
        Me.lblMPh = New System.Windows.Forms.Label()
        Me.txtMPh = New System.Windows.Forms.TextBox()
        Me.lblMP = New System.Windows.Forms.Label()
        Me.txtMP = New System.Windows.Forms.TextBox()
        Me.lblMS = New System.Windows.Forms.Label()
        Me.txtMS = New System.Windows.Forms.TextBox()
        Me.lblMC = New System.Windows.Forms.Label()
        Me.txtMC = New System.Windows.Forms.TextBox()
        Me.lblMA = New System.Windows.Forms.Label()
        Me.txtMA = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Family = New System.Windows.Forms.TabPage()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblCh4LL2 = New System.Windows.Forms.Label()
        Me.txtCh4LL2 = New System.Windows.Forms.TextBox()
        Me.lblCh4LL1 = New System.Windows.Forms.Label()
        Me.txtCh4LL1 = New System.Windows.Forms.TextBox()
        Me.lblChN4 = New System.Windows.Forms.Label()
        Me.txtChN4 = New System.Windows.Forms.TextBox()
        Me.lblCh3LL2 = New System.Windows.Forms.Label()
        Me.txtCh3LL2 = New System.Windows.Forms.TextBox()
        Me.lblCh3LL1 = New System.Windows.Forms.Label()
        Me.txtCh3LL1 = New System.Windows.Forms.TextBox()
        Me.lblChN3 = New System.Windows.Forms.Label()
        Me.txtChN3 = New System.Windows.Forms.TextBox()
        Me.lblCh2LL2 = New System.Windows.Forms.Label()
        Me.txtCh2LL2 = New System.Windows.Forms.TextBox()
        Me.lblCh2LL1 = New System.Windows.Forms.Label()
        Me.txtCh2LL1 = New System.Windows.Forms.TextBox()
        Me.lblChN2 = New System.Windows.Forms.Label()
        Me.txtChN2 = New System.Windows.Forms.TextBox()
        Me.lblCh1LL2 = New System.Windows.Forms.Label()
        Me.txtCh1LL2 = New System.Windows.Forms.TextBox()
        Me.lblCh1LL1 = New System.Windows.Forms.Label()
        Me.txtCh1LL1 = New System.Windows.Forms.TextBox()
        Me.lblChN1 = New System.Windows.Forms.Label()
        Me.txtChN1 = New System.Windows.Forms.TextBox()
        Me.lblSLL2 = New System.Windows.Forms.Label()
        Me.txtSLL2 = New System.Windows.Forms.TextBox()
        Me.lblSLL1 = New System.Windows.Forms.Label()
        Me.txtSLL1 = New System.Windows.Forms.TextBox()
        Me.lblSE2 = New System.Windows.Forms.Label()
        Me.txtSE2 = New System.Windows.Forms.TextBox()
        Me.lblSE1 = New System.Windows.Forms.Label()
        Me.txtSE1 = New System.Windows.Forms.TextBox()
        Me.lblSM2 = New System.Windows.Forms.Label()
        Me.txtSM2 = New System.Windows.Forms.TextBox()
        Me.lblSM1 = New System.Windows.Forms.Label()
        Me.txtSM1 = New System.Windows.Forms.TextBox()
        Me.lblSN = New System.Windows.Forms.Label()
        Me.txtSN = New System.Windows.Forms.TextBox()
        Me.optUn = New System.Windows.Forms.RadioButton()
        Me.OptMa = New System.Windows.Forms.RadioButton()
        Me.lblMary = New System.Windows.Forms.Label()
        Me.lblMLL2 = New System.Windows.Forms.Label()
        Me.txtMLL2 = New System.Windows.Forms.TextBox()
        Me.lblMLL1 = New System.Windows.Forms.Label()
        Me.txtMLL1 = New System.Windows.Forms.TextBox()
        Me.lblME2 = New System.Windows.Forms.Label()
        Me.txtME2 = New System.Windows.Forms.TextBox()
        Me.lblME1 = New System.Windows.Forms.Label()
        Me.txtME1 = New System.Windows.Forms.TextBox()
        Me.lblMMo2 = New System.Windows.Forms.Label()
        Me.txtMMo2 = New System.Windows.Forms.TextBox()
        Me.lblMMo1 = New System.Windows.Forms.Label()
        Me.txtMMo1 = New System.Windows.Forms.TextBox()
        Me.lblMN = New System.Windows.Forms.Label()
        Me.txtMN = New System.Windows.Forms.TextBox()
        Me.lblFLL2 = New System.Windows.Forms.Label()
        Me.txtFLL2 = New System.Windows.Forms.TextBox()
        Me.lblFLL1 = New System.Windows.Forms.Label()
        Me.txtFLL1 = New System.Windows.Forms.TextBox()
        Me.lblFE2 = New System.Windows.Forms.Label()
        Me.txtFE2 = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txtFE1 = New System.Windows.Forms.TextBox()
        Me.lblFM = New System.Windows.Forms.Label()
        Me.txtFM2 = New System.Windows.Forms.TextBox()
        Me.lblFM1 = New System.Windows.Forms.Label()
        Me.txtFM1 = New System.Windows.Forms.TextBox()
        Me.lblFN = New System.Windows.Forms.Label()
        Me.txtFN = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.lblMove = New System.Windows.Forms.Label()
        Me.lblNavi = New System.Windows.Forms.Label()
        Me.cmdDelete = New System.Windows.Forms.Button()
        Me.cmdEdit = New System.Windows.Forms.Button()
        Me.cmdLast = New System.Windows.Forms.Button()
        Me.cmdPrevious = New System.Windows.Forms.Button()
        Me.cmdNext = New System.Windows.Forms.Button()
        Me.cmdFirst = New System.Windows.Forms.Button()
        Me.cmdView = New System.Windows.Forms.Button()
        Me.lblCnt = New System.Windows.Forms.Label()
        Me.lblTot = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TabControl1.SuspendLayout()
        Me.Personal.SuspendLayout()
        Me.GB2.SuspendLayout()
        Me.GB1.SuspendLayout()
        Me.Communication.SuspendLayout()
        Me.Family.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.TabControl1.Controls.Add(Me.Personal)
        Me.TabControl1.Controls.Add(Me.Communication)
        Me.TabControl1.Controls.Add(Me.Family)
        Me.TabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(201, 35)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(592, 569)
        Me.TabControl1.TabIndex = 1
        '
        'Personal
        '
        Me.Personal.Controls.Add(Me.GB2)
        Me.Personal.Controls.Add(Me.GB1)
        Me.Personal.ForeColor = System.Drawing.Color.Navy
        Me.Personal.Location = New System.Drawing.Point(4, 25)
        Me.Personal.Name = "Personal"
        Me.Personal.Padding = New System.Windows.Forms.Padding(3)
        Me.Personal.Size = New System.Drawing.Size(584, 540)
        Me.Personal.TabIndex = 0
        Me.Personal.Text = "Personal/Job Details"
        Me.Personal.UseVisualStyleBackColor = True
        '
        'GB2
        '
        Me.GB2.Controls.Add(Me.lblDept)
        Me.GB2.Controls.Add(Me.lblCat)
        Me.GB2.Controls.Add(Me.txtActCon)
        Me.GB2.Controls.Add(Me.txtDept)
        Me.GB2.Controls.Add(Me.txtActProb)
        Me.GB2.Controls.Add(Me.cmbCat)
        Me.GB2.Controls.Add(Me.txtDueCon)
        Me.GB2.Controls.Add(Me.lblCCentre)
        Me.GB2.Controls.Add(Me.txtDueProb)
        Me.GB2.Controls.Add(Me.txtCCentre)
        Me.GB2.Controls.Add(Me.txtLTO)
        Me.GB2.Controls.Add(Me.lblCDesign)
        Me.GB2.Controls.Add(Me.txtDoJF)
        Me.GB2.Controls.Add(Me.txtCDesign)
        Me.GB2.Controls.Add(Me.txtDoJC)
        Me.GB2.Controls.Add(Me.lblDoJC)
        Me.GB2.Controls.Add(Me.ActCon)
        Me.GB2.Controls.Add(Me.DoJC)
        Me.GB2.Controls.Add(Me.lblActCon)
        Me.GB2.Controls.Add(Me.lblDoJF)
        Me.GB2.Controls.Add(Me.DueCon)
        Me.GB2.Controls.Add(Me.DoJF)
        Me.GB2.Controls.Add(Me.lblDueCon)
        Me.GB2.Controls.Add(Me.lblWO)
        Me.GB2.Controls.Add(Me.ActProb)
        Me.GB2.Controls.Add(Me.cmbWO)
        Me.GB2.Controls.Add(Me.lblActProb)
        Me.GB2.Controls.Add(Me.lblSSA)
        Me.GB2.Controls.Add(Me.DueProb)
        Me.GB2.Controls.Add(Me.txtSSA)
        Me.GB2.Controls.Add(Me.lblDueProb)
        Me.GB2.Controls.Add(Me.optY)
        Me.GB2.Controls.Add(Me.LTO)
        Me.GB2.Controls.Add(Me.lblCont)
        Me.GB2.Controls.Add(Me.lblLTO)
        Me.GB2.Controls.Add(Me.optN)
        Me.GB2.Location = New System.Drawing.Point(5, 231)
        Me.GB2.Name = "GB2"
        Me.GB2.Size = New System.Drawing.Size(584, 233)
        Me.GB2.TabIndex = 79
        Me.GB2.TabStop = False
        Me.GB2.Text = "JOB DETAILS"
        '
        'lblDept
        '
        Me.lblDept.AutoSize = True
        Me.lblDept.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDept.Location = New System.Drawing.Point(11, 67)
        Me.lblDept.Name = "lblDept"
        Me.lblDept.Size = New System.Drawing.Size(117, 13)
        Me.lblDept.TabIndex = 40
        Me.lblDept.Text = "Current Department"
        '
        'lblCat
        '
        Me.lblCat.AutoSize = True
        Me.lblCat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCat.Location = New System.Drawing.Point(295, 40)
        Me.lblCat.Name = "lblCat"
        Me.lblCat.Size = New System.Drawing.Size(57, 13)
        Me.lblCat.TabIndex = 39
        Me.lblCat.Text = "Category"
        '
        'txtActCon
        '
        Me.txtActCon.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtActCon.Location = New System.Drawing.Point(462, 196)
        Me.txtActCon.Name = "txtActCon"
        Me.txtActCon.Size = New System.Drawing.Size(102, 20)
        Me.txtActCon.TabIndex = 77
        '
        'txtDept
        '
        Me.txtDept.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDept.Location = New System.Drawing.Point(149, 64)
        Me.txtDept.Name = "txtDept"
        Me.txtDept.Size = New System.Drawing.Size(136, 20)
        Me.txtDept.TabIndex = 10
        '
        'txtActProb
        '
        Me.txtActProb.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtActProb.Location = New System.Drawing.Point(462, 170)
        Me.txtActProb.Name = "txtActProb"
        Me.txtActProb.Size = New System.Drawing.Size(102, 20)
        Me.txtActProb.TabIndex = 76
        '
        'cmbCat
        '
        Me.cmbCat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCat.FormattingEnabled = True
        Me.cmbCat.Items.AddRange(New Object() {"FACULTY", "NON FACULTY"})
        Me.cmbCat.Location = New System.Drawing.Point(406, 37)
        Me.cmbCat.Name = "cmbCat"
        Me.cmbCat.Size = New System.Drawing.Size(177, 21)
        Me.cmbCat.TabIndex = 9
        '
        'txtDueCon
        '
        Me.txtDueCon.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDueCon.Location = New System.Drawing.Point(162, 192)
        Me.txtDueCon.Name = "txtDueCon"
        Me.txtDueCon.Size = New System.Drawing.Size(106, 20)
        Me.txtDueCon.TabIndex = 75
        '
        'lblCCentre
        '
        Me.lblCCentre.AutoSize = True
        Me.lblCCentre.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCCentre.Location = New System.Drawing.Point(11, 40)
        Me.lblCCentre.Name = "lblCCentre"
        Me.lblCCentre.Size = New System.Drawing.Size(77, 13)
        Me.lblCCentre.TabIndex = 43
        Me.lblCCentre.Text = "Centre Code"
        '
        'txtDueProb
        '
        Me.txtDueProb.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDueProb.Location = New System.Drawing.Point(162, 166)
        Me.txtDueProb.Name = "txtDueProb"
        Me.txtDueProb.Size = New System.Drawing.Size(106, 20)
        Me.txtDueProb.TabIndex = 74
        '
        'txtCCentre
        '
        Me.txtCCentre.BackColor = System.Drawing.Color.White
        Me.txtCCentre.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCCentre.Location = New System.Drawing.Point(149, 39)
        Me.txtCCentre.Name = "txtCCentre"
        Me.txtCCentre.Size = New System.Drawing.Size(136, 20)
        Me.txtCCentre.TabIndex = 8
        '
        'txtLTO
        '
        Me.txtLTO.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtLTO.Location = New System.Drawing.Point(462, 143)
        Me.txtLTO.Name = "txtLTO"
        Me.txtLTO.Size = New System.Drawing.Size(102, 20)
        Me.txtLTO.TabIndex = 73
        '
        'lblCDesign
        '
        Me.lblCDesign.AutoSize = True
        Me.lblCDesign.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCDesign.Location = New System.Drawing.Point(295, 66)
        Me.lblCDesign.Name = "lblCDesign"
        Me.lblCDesign.Size = New System.Drawing.Size(91, 13)
        Me.lblCDesign.TabIndex = 45
        Me.lblCDesign.Text = "Current Design"
        '
        'txtDoJF
        '
        Me.txtDoJF.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDoJF.Location = New System.Drawing.Point(462, 117)
        Me.txtDoJF.Name = "txtDoJF"
        Me.txtDoJF.Size = New System.Drawing.Size(102, 20)
        Me.txtDoJF.TabIndex = 72
        '
        'txtCDesign
        '
        Me.txtCDesign.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCDesign.Location = New System.Drawing.Point(406, 63)
        Me.txtCDesign.Name = "txtCDesign"
        Me.txtCDesign.Size = New System.Drawing.Size(177, 20)
        Me.txtCDesign.TabIndex = 11
        '
        'txtDoJC
        '
        Me.txtDoJC.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDoJC.Location = New System.Drawing.Point(149, 117)
        Me.txtDoJC.Name = "txtDoJC"
        Me.txtDoJC.Size = New System.Drawing.Size(119, 20)
        Me.txtDoJC.TabIndex = 71
        '
        'lblDoJC
        '
        Me.lblDoJC.AutoSize = True
        Me.lblDoJC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDoJC.Location = New System.Drawing.Point(11, 122)
        Me.lblDoJC.Name = "lblDoJC"
        Me.lblDoJC.Size = New System.Drawing.Size(125, 13)
        Me.lblDoJC.TabIndex = 47
        Me.lblDoJC.Text = "DOJ@Current Centre"
        '
        'ActCon
        '
        Me.ActCon.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActCon.Location = New System.Drawing.Point(563, 196)
        Me.ActCon.Name = "ActCon"
        Me.ActCon.Size = New System.Drawing.Size(20, 20)
        Me.ActCon.TabIndex = 21
        '
        'DoJC
        '
        Me.DoJC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DoJC.Location = New System.Drawing.Point(265, 117)
        Me.DoJC.Name = "DoJC"
        Me.DoJC.Size = New System.Drawing.Size(20, 20)
        Me.DoJC.TabIndex = 14
        '
        'lblActCon
        '
        Me.lblActCon.AutoSize = True
        Me.lblActCon.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblActCon.Location = New System.Drawing.Point(294, 196)
        Me.lblActCon.Name = "lblActCon"
        Me.lblActCon.Size = New System.Drawing.Size(163, 13)
        Me.lblActCon.TabIndex = 66
        Me.lblActCon.Text = "Actual Date of Confirmation"
        '
        'lblDoJF
        '
        Me.lblDoJF.AutoSize = True
        Me.lblDoJF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDoJF.Location = New System.Drawing.Point(295, 121)
        Me.lblDoJF.Name = "lblDoJF"
        Me.lblDoJF.Size = New System.Drawing.Size(88, 13)
        Me.lblDoJF.TabIndex = 49
        Me.lblDoJF.Text = "DOJ@SOLRENOR"
        '
        'DueCon
        '
        Me.DueCon.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DueCon.Location = New System.Drawing.Point(265, 192)
        Me.DueCon.Name = "DueCon"
        Me.DueCon.Size = New System.Drawing.Size(20, 20)
        Me.DueCon.TabIndex = 20
        '
        'DoJF
        '
        Me.DoJF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DoJF.Location = New System.Drawing.Point(563, 117)
        Me.DoJF.Name = "DoJF"
        Me.DoJF.Size = New System.Drawing.Size(20, 20)
        Me.DoJF.TabIndex = 15
        '
        'lblDueCon
        '
        Me.lblDueCon.AutoSize = True
        Me.lblDueCon.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDueCon.Location = New System.Drawing.Point(11, 196)
        Me.lblDueCon.Name = "lblDueCon"
        Me.lblDueCon.Size = New System.Drawing.Size(150, 13)
        Me.lblDueCon.TabIndex = 64
        Me.lblDueCon.Text = "Due Date of Confirmation"
        '
        'lblWO
        '
        Me.lblWO.AutoSize = True
        Me.lblWO.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWO.Location = New System.Drawing.Point(11, 94)
        Me.lblWO.Name = "lblWO"
        Me.lblWO.Size = New System.Drawing.Size(90, 13)
        Me.lblWO.TabIndex = 51
        Me.lblWO.Text = "Weekly Off On"
        '
        'ActProb
        '
        Me.ActProb.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActProb.Location = New System.Drawing.Point(563, 170)
        Me.ActProb.Name = "ActProb"
        Me.ActProb.Size = New System.Drawing.Size(20, 20)
        Me.ActProb.TabIndex = 19
        '
        'cmbWO
        '
        Me.cmbWO.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbWO.FormattingEnabled = True
        Me.cmbWO.Items.AddRange(New Object() {"SUNDAY", "MONDAY", "TUESDAY", "WEDNESDAY", "THURSDAY", "FRIDAY", "SATURDAY"})
        Me.cmbWO.Location = New System.Drawing.Point(149, 90)
        Me.cmbWO.Name = "cmbWO"
        Me.cmbWO.Size = New System.Drawing.Size(136, 21)
        Me.cmbWO.TabIndex = 12
        '
        'lblActProb
        '
        Me.lblActProb.AutoSize = True
        Me.lblActProb.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblActProb.Location = New System.Drawing.Point(294, 173)
        Me.lblActProb.Name = "lblActProb"
        Me.lblActProb.Size = New System.Drawing.Size(147, 13)
        Me.lblActProb.TabIndex = 62
        Me.lblActProb.Text = "Actual Date of Probation"
        '
        'lblSSA
        '
        Me.lblSSA.AutoSize = True
        Me.lblSSA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSSA.Location = New System.Drawing.Point(295, 93)
        Me.lblSSA.Name = "lblSSA"
        Me.lblSSA.Size = New System.Drawing.Size(131, 13)
        Me.lblSSA.TabIndex = 53
        Me.lblSSA.Text = "Shift Start @ (4Digits)"
        '
        'DueProb
        '
        Me.DueProb.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DueProb.Location = New System.Drawing.Point(265, 166)
        Me.DueProb.Name = "DueProb"
        Me.DueProb.Size = New System.Drawing.Size(20, 20)
        Me.DueProb.TabIndex = 18
        '
        'txtSSA
        '
        Me.txtSSA.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSSA.Location = New System.Drawing.Point(462, 89)
        Me.txtSSA.MaxLength = 5
        Me.txtSSA.Name = "txtSSA"
        Me.txtSSA.Size = New System.Drawing.Size(121, 20)
        Me.txtSSA.TabIndex = 13
        '
        'lblDueProb
        '
        Me.lblDueProb.AutoSize = True
        Me.lblDueProb.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDueProb.Location = New System.Drawing.Point(11, 170)
        Me.lblDueProb.Name = "lblDueProb"
        Me.lblDueProb.Size = New System.Drawing.Size(134, 13)
        Me.lblDueProb.TabIndex = 60
        Me.lblDueProb.Text = "Due Date of Probation"
        '
        'optY
        '
        Me.optY.AutoSize = True
        Me.optY.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optY.ForeColor = System.Drawing.Color.DodgerBlue
        Me.optY.Location = New System.Drawing.Point(169, 143)
        Me.optY.Name = "optY"
        Me.optY.Size = New System.Drawing.Size(46, 17)
        Me.optY.TabIndex = 16
        Me.optY.TabStop = True
        Me.optY.Text = "Yes"
        Me.optY.UseVisualStyleBackColor = True
        '
        'LTO
        '
        Me.LTO.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LTO.Location = New System.Drawing.Point(563, 143)
        Me.LTO.Name = "LTO"
        Me.LTO.Size = New System.Drawing.Size(20, 20)
        Me.LTO.TabIndex = 17
        '
        'lblCont
        '
        Me.lblCont.AutoSize = True
        Me.lblCont.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCont.Location = New System.Drawing.Point(11, 147)
        Me.lblCont.Name = "lblCont"
        Me.lblCont.Size = New System.Drawing.Size(122, 13)
        Me.lblCont.TabIndex = 56
        Me.lblCont.Text = "Continue @ SOLRENOR"
        '
        'lblLTO
        '
        Me.lblLTO.AutoSize = True
        Me.lblLTO.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLTO.Location = New System.Drawing.Point(295, 146)
        Me.lblLTO.Name = "lblLTO"
        Me.lblLTO.Size = New System.Drawing.Size(146, 13)
        Me.lblLTO.TabIndex = 58
        Me.lblLTO.Text = "Left the Organisation On"
        '
        'optN
        '
        Me.optN.AutoSize = True
        Me.optN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optN.ForeColor = System.Drawing.Color.DodgerBlue
        Me.optN.Location = New System.Drawing.Point(244, 143)
        Me.optN.Name = "optN"
        Me.optN.Size = New System.Drawing.Size(41, 17)
        Me.optN.TabIndex = 57
        Me.optN.TabStop = True
        Me.optN.Text = "No"
        Me.optN.UseVisualStyleBackColor = True
        '
        'GB1
        '
        Me.GB1.Controls.Add(Me.txtDobA)
        Me.GB1.Controls.Add(Me.DobA)
        Me.GB1.Controls.Add(Me.txtEC)
        Me.GB1.Controls.Add(Me.Label1)
        Me.GB1.Controls.Add(Me.txtEID)
        Me.GB1.Controls.Add(Me.lblEC)
        Me.GB1.Controls.Add(Me.optF)
        Me.GB1.Controls.Add(Me.Label3)
        Me.GB1.Controls.Add(Me.txtDobP)
        Me.GB1.Controls.Add(Me.txtEN)
        Me.GB1.Controls.Add(Me.Label4)
        Me.GB1.Controls.Add(Me.txtShN)
        Me.GB1.Controls.Add(Me.optM)
        Me.GB1.Controls.Add(Me.lblGen)
        Me.GB1.Controls.Add(Me.lblDobA)
        Me.GB1.Controls.Add(Me.DobP)
        Me.GB1.Controls.Add(Me.lblDobP)
        Me.GB1.Controls.Add(Me.txtEM)
        Me.GB1.Controls.Add(Me.lblEM)
        Me.GB1.Location = New System.Drawing.Point(5, 3)
        Me.GB1.Name = "GB1"
        Me.GB1.Size = New System.Drawing.Size(581, 234)
        Me.GB1.TabIndex = 78
        Me.GB1.TabStop = False
        Me.GB1.Text = "PERSONAL DETAILS"
        '
        'txtDobA
        '
        Me.txtDobA.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDobA.Location = New System.Drawing.Point(117, 120)
        Me.txtDobA.Name = "txtDobA"
        Me.txtDobA.Size = New System.Drawing.Size(148, 20)
        Me.txtDobA.TabIndex = 69
        '
        'DobA
        '
        Me.DobA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DobA.Location = New System.Drawing.Point(262, 120)
        Me.DobA.Name = "DobA"
        Me.DobA.Size = New System.Drawing.Size(20, 20)
        Me.DobA.TabIndex = 5
        '
        'txtEC
        '
        Me.txtEC.BackColor = System.Drawing.Color.Red
        Me.txtEC.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtEC.Location = New System.Drawing.Point(413, 38)
        Me.txtEC.MaxLength = 8
        Me.txtEC.Name = "txtEC"
        Me.txtEC.Size = New System.Drawing.Size(167, 20)
        Me.txtEC.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(13, 41)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(78, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Employee ID"
        '
        'txtEID
        '
        Me.txtEID.BackColor = System.Drawing.Color.White
        Me.txtEID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtEID.Location = New System.Drawing.Point(116, 38)
        Me.txtEID.MaxLength = 8
        Me.txtEID.Name = "txtEID"
        Me.txtEID.Size = New System.Drawing.Size(166, 20)
        Me.txtEID.TabIndex = 0
        '
        'lblEC
        '
        Me.lblEC.AutoSize = True
        Me.lblEC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEC.Location = New System.Drawing.Point(296, 41)
        Me.lblEC.Name = "lblEC"
        Me.lblEC.Size = New System.Drawing.Size(94, 13)
        Me.lblEC.TabIndex = 2
        Me.lblEC.Text = "Employee Code"
        '
        'optF
        '
        Me.optF.AutoSize = True
        Me.optF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optF.ForeColor = System.Drawing.Color.DodgerBlue
        Me.optF.Location = New System.Drawing.Point(478, 90)
        Me.optF.Name = "optF"
        Me.optF.Size = New System.Drawing.Size(65, 17)
        Me.optF.TabIndex = 10
        Me.optF.TabStop = True
        Me.optF.Text = "Female"
        Me.optF.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(13, 67)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(97, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Employee Name"
        '
        'txtDobP
        '
        Me.txtDobP.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDobP.Location = New System.Drawing.Point(413, 119)
        Me.txtDobP.Name = "txtDobP"
        Me.txtDobP.Size = New System.Drawing.Size(148, 20)
        Me.txtDobP.TabIndex = 70
        '
        'txtEN
        '
        Me.txtEN.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtEN.Location = New System.Drawing.Point(116, 64)
        Me.txtEN.Name = "txtEN"
        Me.txtEN.Size = New System.Drawing.Size(464, 20)
        Me.txtEN.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(13, 92)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(73, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Short Name"
        '
        'txtShN
        '
        Me.txtShN.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtShN.Location = New System.Drawing.Point(116, 92)
        Me.txtShN.Name = "txtShN"
        Me.txtShN.Size = New System.Drawing.Size(166, 20)
        Me.txtShN.TabIndex = 3
        '
        'optM
        '
        Me.optM.AutoSize = True
        Me.optM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optM.ForeColor = System.Drawing.Color.DodgerBlue
        Me.optM.Location = New System.Drawing.Point(420, 91)
        Me.optM.Name = "optM"
        Me.optM.Size = New System.Drawing.Size(52, 17)
        Me.optM.TabIndex = 4
        Me.optM.TabStop = True
        Me.optM.Text = "Male"
        Me.optM.UseVisualStyleBackColor = True
        '
        'lblGen
        '
        Me.lblGen.AutoSize = True
        Me.lblGen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGen.Location = New System.Drawing.Point(296, 94)
        Me.lblGen.Name = "lblGen"
        Me.lblGen.Size = New System.Drawing.Size(48, 13)
        Me.lblGen.TabIndex = 9
        Me.lblGen.Text = "Gender"
        '
        'lblDobA
        '
        Me.lblDobA.AutoSize = True
        Me.lblDobA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDobA.Location = New System.Drawing.Point(13, 123)
        Me.lblDobA.Name = "lblDobA"
        Me.lblDobA.Size = New System.Drawing.Size(73, 13)
        Me.lblDobA.TabIndex = 11
        Me.lblDobA.Text = "DOB Actual"
        '
        'DobP
        '
        Me.DobP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DobP.Location = New System.Drawing.Point(560, 119)
        Me.DobP.Name = "DobP"
        Me.DobP.Size = New System.Drawing.Size(20, 20)
        Me.DobP.TabIndex = 6
        '
        'lblDobP
        '
        Me.lblDobP.AutoSize = True
        Me.lblDobP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDobP.Location = New System.Drawing.Point(296, 123)
        Me.lblDobP.Name = "lblDobP"
        Me.lblDobP.Size = New System.Drawing.Size(90, 13)
        Me.lblDobP.TabIndex = 13
        Me.lblDobP.Text = "DOB On Paper"
        '
        'txtEM
        '
        Me.txtEM.Location = New System.Drawing.Point(116, 146)
        Me.txtEM.Name = "txtEM"
        Me.txtEM.Size = New System.Drawing.Size(464, 20)
        Me.txtEM.TabIndex = 7
        '
        'lblEM
        '
        Me.lblEM.AutoSize = True
        Me.lblEM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEM.Location = New System.Drawing.Point(13, 146)
        Me.lblEM.Name = "lblEM"
        Me.lblEM.Size = New System.Drawing.Size(55, 13)
        Me.lblEM.TabIndex = 15
        Me.lblEM.Text = "EMail ID"
        '
        'Communication
        '
        Me.Communication.Controls.Add(Me.Label12)
        Me.Communication.Controls.Add(Me.txtPM)
        Me.Communication.Controls.Add(Me.Label13)
        Me.Communication.Controls.Add(Me.txtPPh)
        Me.Communication.Controls.Add(Me.Label14)
        Me.Communication.Controls.Add(Me.txtPP)
        Me.Communication.Controls.Add(Me.Label15)
        Me.Communication.Controls.Add(Me.txtPS)
        Me.Communication.Controls.Add(Me.Label16)
        Me.Communication.Controls.Add(Me.txtPC)
        Me.Communication.Controls.Add(Me.Label17)
        Me.Communication.Controls.Add(Me.txtPA)
        Me.Communication.Controls.Add(Me.Label18)
        Me.Communication.Controls.Add(Me.Label5)
        Me.Communication.Controls.Add(Me.txtCM)
        Me.Communication.Controls.Add(Me.Label6)
        Me.Communication.Controls.Add(Me.txtCPh)
        Me.Communication.Controls.Add(Me.Label7)
        Me.Communication.Controls.Add(Me.txtCP)
        Me.Communication.Controls.Add(Me.Label8)
        Me.Communication.Controls.Add(Me.txtCS)
        Me.Communication.Controls.Add(Me.Label9)
        Me.Communication.Controls.Add(Me.txtCC)
        Me.Communication.Controls.Add(Me.Label10)
        Me.Communication.Controls.Add(Me.txtCA)
        Me.Communication.Controls.Add(Me.Label11)
        Me.Communication.Controls.Add(Me.lblMM)
        Me.Communication.Controls.Add(Me.txtMM)
        Me.Communication.Controls.Add(Me.lblMPh)
        Me.Communication.Controls.Add(Me.txtMPh)
        Me.Communication.Controls.Add(Me.lblMP)
        Me.Communication.Controls.Add(Me.txtMP)
        Me.Communication.Controls.Add(Me.lblMS)
        Me.Communication.Controls.Add(Me.txtMS)
        Me.Communication.Controls.Add(Me.lblMC)
        Me.Communication.Controls.Add(Me.txtMC)
        Me.Communication.Controls.Add(Me.lblMA)
        Me.Communication.Controls.Add(Me.txtMA)
        Me.Communication.Controls.Add(Me.Label2)
        Me.Communication.ForeColor = System.Drawing.Color.DarkBlue
        Me.Communication.Location = New System.Drawing.Point(4, 25)
        Me.Communication.Name = "Communication"
        Me.Communication.Size = New System.Drawing.Size(584, 540)
        Me.Communication.TabIndex = 2
        Me.Communication.Text = "Communication Details "
        Me.Communication.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(11, 515)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(142, 13)
        Me.Label12.TabIndex = 50
        Me.Label12.Text = "Enter Permanent Mobile"
        '
        'txtPM
        '
        Me.txtPM.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPM.Location = New System.Drawing.Point(167, 512)
        Me.txtPM.Name = "txtPM"
        Me.txtPM.Size = New System.Drawing.Size(408, 20)
        Me.txtPM.TabIndex = 39
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(11, 489)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(141, 13)
        Me.Label13.TabIndex = 48
        Me.Label13.Text = "Enter Permanent Phone"
        '
        'txtPPh
        '
        Me.txtPPh.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPPh.Location = New System.Drawing.Point(167, 486)
        Me.txtPPh.Name = "txtPPh"
        Me.txtPPh.Size = New System.Drawing.Size(408, 20)
        Me.txtPPh.TabIndex = 38
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(11, 463)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(126, 13)
        Me.Label14.TabIndex = 46
        Me.Label14.Text = "Enter Permanent PIN"
        '
        'txtPP
        '
        Me.txtPP.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPP.Location = New System.Drawing.Point(167, 460)
        Me.txtPP.Name = "txtPP"
        Me.txtPP.Size = New System.Drawing.Size(408, 20)
        Me.txtPP.TabIndex = 37
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(11, 437)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(135, 13)
        Me.Label15.TabIndex = 44
        Me.Label15.Text = "Enter Permanent State"
        '
        'txtPS
        '
        Me.txtPS.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPS.Location = New System.Drawing.Point(167, 434)
        Me.txtPS.Name = "txtPS"
        Me.txtPS.Size = New System.Drawing.Size(408, 20)
        Me.txtPS.TabIndex = 36
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(11, 411)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(126, 13)
        Me.Label16.TabIndex = 42
        Me.Label16.Text = "Enter Permanent City"
        '
        'txtPC
        '
        Me.txtPC.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPC.Location = New System.Drawing.Point(167, 408)
        Me.txtPC.Name = "txtPC"
        Me.txtPC.Size = New System.Drawing.Size(408, 20)
        Me.txtPC.TabIndex = 35
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(11, 385)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(150, 13)
        Me.Label17.TabIndex = 40
        Me.Label17.Text = "Enter Permanent Address"
        '
        'txtPA
        '
        Me.txtPA.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPA.Location = New System.Drawing.Point(167, 382)
        Me.txtPA.Name = "txtPA"
        Me.txtPA.Size = New System.Drawing.Size(408, 20)
        Me.txtPA.TabIndex = 34
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.DarkRed
        Me.Label18.Location = New System.Drawing.Point(237, 363)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(170, 16)
        Me.Label18.TabIndex = 38
        Me.Label18.Text = "PERMANENT DETAILS"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(11, 337)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(123, 13)
        Me.Label5.TabIndex = 37
        Me.Label5.Text = "Enter Current Mobile"
        '
        'txtCM
        '
        Me.txtCM.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCM.Location = New System.Drawing.Point(167, 334)
        Me.txtCM.Name = "txtCM"
        Me.txtCM.Size = New System.Drawing.Size(408, 20)
        Me.txtCM.TabIndex = 33
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(11, 311)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(122, 13)
        Me.Label6.TabIndex = 35
        Me.Label6.Text = "Enter Current Phone"
        '
        'txtCPh
        '
        Me.txtCPh.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCPh.Location = New System.Drawing.Point(167, 308)
        Me.txtCPh.Name = "txtCPh"
        Me.txtCPh.Size = New System.Drawing.Size(408, 20)
        Me.txtCPh.TabIndex = 32
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(11, 285)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(107, 13)
        Me.Label7.TabIndex = 33
        Me.Label7.Text = "Enter Current PIN"
        '
        'txtCP
        '
        Me.txtCP.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCP.Location = New System.Drawing.Point(167, 282)
        Me.txtCP.Name = "txtCP"
        Me.txtCP.Size = New System.Drawing.Size(408, 20)
        Me.txtCP.TabIndex = 31
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(11, 259)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(116, 13)
        Me.Label8.TabIndex = 31
        Me.Label8.Text = "Enter Current State"
        '
        'txtCS
        '
        Me.txtCS.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCS.Location = New System.Drawing.Point(167, 256)
        Me.txtCS.Name = "txtCS"
        Me.txtCS.Size = New System.Drawing.Size(408, 20)
        Me.txtCS.TabIndex = 30
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(11, 233)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(107, 13)
        Me.Label9.TabIndex = 29
        Me.Label9.Text = "Enter Current City"
        '
        'txtCC
        '
        Me.txtCC.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCC.Location = New System.Drawing.Point(167, 230)
        Me.txtCC.Name = "txtCC"
        Me.txtCC.Size = New System.Drawing.Size(408, 20)
        Me.txtCC.TabIndex = 29
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(11, 207)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(131, 13)
        Me.Label10.TabIndex = 27
        Me.Label10.Text = "Enter Current Address"
        '
        'txtCA
        '
        Me.txtCA.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCA.Location = New System.Drawing.Point(167, 204)
        Me.txtCA.Name = "txtCA"
        Me.txtCA.Size = New System.Drawing.Size(408, 20)
        Me.txtCA.TabIndex = 28
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.DarkRed
        Me.Label11.Location = New System.Drawing.Point(237, 185)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(149, 16)
        Me.Label11.TabIndex = 25
        Me.Label11.Text = "CURRENT DETAILS"
        '
        'lblMM
        '
        Me.lblMM.AutoSize = True
        Me.lblMM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMM.Location = New System.Drawing.Point(11, 161)
        Me.lblMM.Name = "lblMM"
        Me.lblMM.Size = New System.Drawing.Size(122, 13)
        Me.lblMM.TabIndex = 24
        Me.lblMM.Text = "Enter Mailing Mobile"
        '
        'txtMM
        '
        Me.txtMM.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMM.Location = New System.Drawing.Point(167, 158)
        Me.txtMM.Name = "txtMM"
        Me.txtMM.Size = New System.Drawing.Size(408, 20)
        Me.txtMM.TabIndex = 27
        '
        'lblMPh
        '
        Me.lblMPh.AutoSize = True
        Me.lblMPh.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMPh.Location = New System.Drawing.Point(11, 135)
        Me.lblMPh.Name = "lblMPh"
        Me.lblMPh.Size = New System.Drawing.Size(121, 13)
        Me.lblMPh.TabIndex = 22
        Me.lblMPh.Text = "Enter Mailing Phone"
        '
        'txtMPh
        '
        Me.txtMPh.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMPh.Location = New System.Drawing.Point(167, 132)
        Me.txtMPh.Name = "txtMPh"
        Me.txtMPh.Size = New System.Drawing.Size(408, 20)
        Me.txtMPh.TabIndex = 26
        '
        'lblMP
        '
        Me.lblMP.AutoSize = True
        Me.lblMP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMP.Location = New System.Drawing.Point(11, 109)
        Me.lblMP.Name = "lblMP"
        Me.lblMP.Size = New System.Drawing.Size(106, 13)
        Me.lblMP.TabIndex = 20
        Me.lblMP.Text = "Enter Mailing PIN"
        '
        'txtMP
        '
        Me.txtMP.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMP.Location = New System.Drawing.Point(167, 106)
        Me.txtMP.Name = "txtMP"
        Me.txtMP.Size = New System.Drawing.Size(408, 20)
        Me.txtMP.TabIndex = 25
        '
        'lblMS
        '
        Me.lblMS.AutoSize = True
        Me.lblMS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMS.Location = New System.Drawing.Point(11, 83)
        Me.lblMS.Name = "lblMS"
        Me.lblMS.Size = New System.Drawing.Size(115, 13)
        Me.lblMS.TabIndex = 18
        Me.lblMS.Text = "Enter Mailing State"
        '
        'txtMS
        '
        Me.txtMS.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMS.Location = New System.Drawing.Point(167, 80)
        Me.txtMS.Name = "txtMS"
        Me.txtMS.Size = New System.Drawing.Size(408, 20)
        Me.txtMS.TabIndex = 24
        '
        'lblMC
        '
        Me.lblMC.AutoSize = True
        Me.lblMC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMC.Location = New System.Drawing.Point(11, 57)
        Me.lblMC.Name = "lblMC"
        Me.lblMC.Size = New System.Drawing.Size(106, 13)
        Me.lblMC.TabIndex = 16
        Me.lblMC.Text = "Enter Mailing City"
        '
        'txtMC
        '
        Me.txtMC.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMC.Location = New System.Drawing.Point(167, 54)
        Me.txtMC.Name = "txtMC"
        Me.txtMC.Size = New System.Drawing.Size(408, 20)
        Me.txtMC.TabIndex = 23
        '
        'lblMA
        '
        Me.lblMA.AutoSize = True
        Me.lblMA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMA.Location = New System.Drawing.Point(11, 31)
        Me.lblMA.Name = "lblMA"
        Me.lblMA.Size = New System.Drawing.Size(130, 13)
        Me.lblMA.TabIndex = 14
        Me.lblMA.Text = "Enter Mailing Address"
        '
        'txtMA
        '
        Me.txtMA.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMA.Location = New System.Drawing.Point(167, 28)
        Me.txtMA.Name = "txtMA"
        Me.txtMA.Size = New System.Drawing.Size(408, 20)
        Me.txtMA.TabIndex = 22
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.DarkRed
        Me.Label2.Location = New System.Drawing.Point(237, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(135, 16)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "MAILING DETAILS"
        '
        'Family
        '
        Me.Family.Controls.Add(Me.Panel1)
        Me.Family.Controls.Add(Me.optUn)
        Me.Family.Controls.Add(Me.OptMa)
        Me.Family.Controls.Add(Me.lblMary)
        Me.Family.Controls.Add(Me.lblMLL2)
        Me.Family.Controls.Add(Me.txtMLL2)
        Me.Family.Controls.Add(Me.lblMLL1)
        Me.Family.Controls.Add(Me.txtMLL1)
        Me.Family.Controls.Add(Me.lblME2)
        Me.Family.Controls.Add(Me.txtME2)
        Me.Family.Controls.Add(Me.lblME1)
        Me.Family.Controls.Add(Me.txtME1)
        Me.Family.Controls.Add(Me.lblMMo2)
        Me.Family.Controls.Add(Me.txtMMo2)
        Me.Family.Controls.Add(Me.lblMMo1)
        Me.Family.Controls.Add(Me.txtMMo1)
        Me.Family.Controls.Add(Me.lblMN)
        Me.Family.Controls.Add(Me.txtMN)
        Me.Family.Controls.Add(Me.lblFLL2)
        Me.Family.Controls.Add(Me.txtFLL2)
        Me.Family.Controls.Add(Me.lblFLL1)
        Me.Family.Controls.Add(Me.txtFLL1)
        Me.Family.Controls.Add(Me.lblFE2)
        Me.Family.Controls.Add(Me.txtFE2)
        Me.Family.Controls.Add(Me.Label23)
        Me.Family.Controls.Add(Me.txtFE1)
        Me.Family.Controls.Add(Me.lblFM)
        Me.Family.Controls.Add(Me.txtFM2)
        Me.Family.Controls.Add(Me.lblFM1)
        Me.Family.Controls.Add(Me.txtFM1)
        Me.Family.Controls.Add(Me.lblFN)
        Me.Family.Controls.Add(Me.txtFN)
        Me.Family.Controls.Add(Me.Label22)
        Me.Family.ForeColor = System.Drawing.Color.DarkBlue
        Me.Family.Location = New System.Drawing.Point(4, 25)
        Me.Family.Name = "Family"
        Me.Family.Size = New System.Drawing.Size(584, 540)
        Me.Family.TabIndex = 3
        Me.Family.Text = "Family Details"
        Me.Family.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lblCh4LL2)
        Me.Panel1.Controls.Add(Me.txtCh4LL2)
        Me.Panel1.Controls.Add(Me.lblCh4LL1)
        Me.Panel1.Controls.Add(Me.txtCh4LL1)
        Me.Panel1.Controls.Add(Me.lblChN4)
        Me.Panel1.Controls.Add(Me.txtChN4)
        Me.Panel1.Controls.Add(Me.lblCh3LL2)
        Me.Panel1.Controls.Add(Me.txtCh3LL2)
        Me.Panel1.Controls.Add(Me.lblCh3LL1)
        Me.Panel1.Controls.Add(Me.txtCh3LL1)
        Me.Panel1.Controls.Add(Me.lblChN3)
        Me.Panel1.Controls.Add(Me.txtChN3)
        Me.Panel1.Controls.Add(Me.lblCh2LL2)
        Me.Panel1.Controls.Add(Me.txtCh2LL2)
        Me.Panel1.Controls.Add(Me.lblCh2LL1)
        Me.Panel1.Controls.Add(Me.txtCh2LL1)
        Me.Panel1.Controls.Add(Me.lblChN2)
        Me.Panel1.Controls.Add(Me.txtChN2)
        Me.Panel1.Controls.Add(Me.lblCh1LL2)
        Me.Panel1.Controls.Add(Me.txtCh1LL2)
        Me.Panel1.Controls.Add(Me.lblCh1LL1)
        Me.Panel1.Controls.Add(Me.txtCh1LL1)
        Me.Panel1.Controls.Add(Me.lblChN1)
        Me.Panel1.Controls.Add(Me.txtChN1)
        Me.Panel1.Controls.Add(Me.lblSLL2)
        Me.Panel1.Controls.Add(Me.txtSLL2)
        Me.Panel1.Controls.Add(Me.lblSLL1)
        Me.Panel1.Controls.Add(Me.txtSLL1)
        Me.Panel1.Controls.Add(Me.lblSE2)
        Me.Panel1.Controls.Add(Me.txtSE2)
        Me.Panel1.Controls.Add(Me.lblSE1)
        Me.Panel1.Controls.Add(Me.txtSE1)
        Me.Panel1.Controls.Add(Me.lblSM2)
        Me.Panel1.Controls.Add(Me.txtSM2)
        Me.Panel1.Controls.Add(Me.lblSM1)
        Me.Panel1.Controls.Add(Me.txtSM1)
        Me.Panel1.Controls.Add(Me.lblSN)
        Me.Panel1.Controls.Add(Me.txtSN)
        Me.Panel1.Location = New System.Drawing.Point(8, 234)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(581, 286)
        Me.Panel1.TabIndex = 47
        '
        'lblCh4LL2
        '
        Me.lblCh4LL2.AutoSize = True
        Me.lblCh4LL2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCh4LL2.Location = New System.Drawing.Point(332, 262)
        Me.lblCh4LL2.Name = "lblCh4LL2"
        Me.lblCh4LL2.Size = New System.Drawing.Size(113, 13)
        Me.lblCh4LL2.TabIndex = 81
        Me.lblCh4LL2.Text = "Child-4 LandLine-2"
        '
        'txtCh4LL2
        '
        Me.txtCh4LL2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCh4LL2.Location = New System.Drawing.Point(448, 260)
        Me.txtCh4LL2.Name = "txtCh4LL2"
        Me.txtCh4LL2.Size = New System.Drawing.Size(129, 20)
        Me.txtCh4LL2.TabIndex = 74
        '
        'lblCh4LL1
        '
        Me.lblCh4LL1.AutoSize = True
        Me.lblCh4LL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCh4LL1.Location = New System.Drawing.Point(13, 260)
        Me.lblCh4LL1.Name = "lblCh4LL1"
        Me.lblCh4LL1.Size = New System.Drawing.Size(113, 13)
        Me.lblCh4LL1.TabIndex = 79
        Me.lblCh4LL1.Text = "Child-4 LandLine-1"
        '
        'txtCh4LL1
        '
        Me.txtCh4LL1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCh4LL1.Location = New System.Drawing.Point(148, 259)
        Me.txtCh4LL1.Name = "txtCh4LL1"
        Me.txtCh4LL1.Size = New System.Drawing.Size(178, 20)
        Me.txtCh4LL1.TabIndex = 73
        '
        'lblChN4
        '
        Me.lblChN4.AutoSize = True
        Me.lblChN4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChN4.ForeColor = System.Drawing.Color.Blue
        Me.lblChN4.Location = New System.Drawing.Point(13, 239)
        Me.lblChN4.Name = "lblChN4"
        Me.lblChN4.Size = New System.Drawing.Size(95, 13)
        Me.lblChN4.TabIndex = 77
        Me.lblChN4.Text = "Name Of Child4"
        '
        'txtChN4
        '
        Me.txtChN4.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtChN4.Location = New System.Drawing.Point(148, 236)
        Me.txtChN4.Name = "txtChN4"
        Me.txtChN4.Size = New System.Drawing.Size(429, 20)
        Me.txtChN4.TabIndex = 72
        '
        'lblCh3LL2
        '
        Me.lblCh3LL2.AutoSize = True
        Me.lblCh3LL2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCh3LL2.Location = New System.Drawing.Point(332, 216)
        Me.lblCh3LL2.Name = "lblCh3LL2"
        Me.lblCh3LL2.Size = New System.Drawing.Size(113, 13)
        Me.lblCh3LL2.TabIndex = 75
        Me.lblCh3LL2.Text = "Child-3 LandLine-2"
        '
        'txtCh3LL2
        '
        Me.txtCh3LL2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCh3LL2.Location = New System.Drawing.Point(448, 214)
        Me.txtCh3LL2.Name = "txtCh3LL2"
        Me.txtCh3LL2.Size = New System.Drawing.Size(129, 20)
        Me.txtCh3LL2.TabIndex = 71
        '
        'lblCh3LL1
        '
        Me.lblCh3LL1.AutoSize = True
        Me.lblCh3LL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCh3LL1.Location = New System.Drawing.Point(13, 214)
        Me.lblCh3LL1.Name = "lblCh3LL1"
        Me.lblCh3LL1.Size = New System.Drawing.Size(113, 13)
        Me.lblCh3LL1.TabIndex = 73
        Me.lblCh3LL1.Text = "Child-3 LandLine-1"
        '
        'txtCh3LL1
        '
        Me.txtCh3LL1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCh3LL1.Location = New System.Drawing.Point(148, 213)
        Me.txtCh3LL1.Name = "txtCh3LL1"
        Me.txtCh3LL1.Size = New System.Drawing.Size(178, 20)
        Me.txtCh3LL1.TabIndex = 70
        '
        'lblChN3
        '
        Me.lblChN3.AutoSize = True
        Me.lblChN3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChN3.ForeColor = System.Drawing.Color.Blue
        Me.lblChN3.Location = New System.Drawing.Point(13, 193)
        Me.lblChN3.Name = "lblChN3"
        Me.lblChN3.Size = New System.Drawing.Size(95, 13)
        Me.lblChN3.TabIndex = 71
        Me.lblChN3.Text = "Name Of Child3"
        '
        'txtChN3
        '
        Me.txtChN3.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtChN3.Location = New System.Drawing.Point(148, 190)
        Me.txtChN3.Name = "txtChN3"
        Me.txtChN3.Size = New System.Drawing.Size(429, 20)
        Me.txtChN3.TabIndex = 69
        '
        'lblCh2LL2
        '
        Me.lblCh2LL2.AutoSize = True
        Me.lblCh2LL2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCh2LL2.Location = New System.Drawing.Point(332, 170)
        Me.lblCh2LL2.Name = "lblCh2LL2"
        Me.lblCh2LL2.Size = New System.Drawing.Size(113, 13)
        Me.lblCh2LL2.TabIndex = 69
        Me.lblCh2LL2.Text = "Child-2 LandLine-2"
        '
        'txtCh2LL2
        '
        Me.txtCh2LL2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCh2LL2.Location = New System.Drawing.Point(448, 168)
        Me.txtCh2LL2.Name = "txtCh2LL2"
        Me.txtCh2LL2.Size = New System.Drawing.Size(129, 20)
        Me.txtCh2LL2.TabIndex = 68
        '
        'lblCh2LL1
        '
        Me.lblCh2LL1.AutoSize = True
        Me.lblCh2LL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCh2LL1.Location = New System.Drawing.Point(13, 168)
        Me.lblCh2LL1.Name = "lblCh2LL1"
        Me.lblCh2LL1.Size = New System.Drawing.Size(113, 13)
        Me.lblCh2LL1.TabIndex = 67
        Me.lblCh2LL1.Text = "Child-2 LandLine-1"
        '
        'txtCh2LL1
        '
        Me.txtCh2LL1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCh2LL1.Location = New System.Drawing.Point(148, 167)
        Me.txtCh2LL1.Name = "txtCh2LL1"
        Me.txtCh2LL1.Size = New System.Drawing.Size(178, 20)
        Me.txtCh2LL1.TabIndex = 67
        '
        'lblChN2
        '
        Me.lblChN2.AutoSize = True
        Me.lblChN2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChN2.ForeColor = System.Drawing.Color.Blue
        Me.lblChN2.Location = New System.Drawing.Point(13, 147)
        Me.lblChN2.Name = "lblChN2"
        Me.lblChN2.Size = New System.Drawing.Size(95, 13)
        Me.lblChN2.TabIndex = 65
        Me.lblChN2.Text = "Name Of Child2"
        '
        'txtChN2
        '
        Me.txtChN2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtChN2.Location = New System.Drawing.Point(148, 144)
        Me.txtChN2.Name = "txtChN2"
        Me.txtChN2.Size = New System.Drawing.Size(429, 20)
        Me.txtChN2.TabIndex = 66
        '
        'lblCh1LL2
        '
        Me.lblCh1LL2.AutoSize = True
        Me.lblCh1LL2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCh1LL2.Location = New System.Drawing.Point(332, 124)
        Me.lblCh1LL2.Name = "lblCh1LL2"
        Me.lblCh1LL2.Size = New System.Drawing.Size(113, 13)
        Me.lblCh1LL2.TabIndex = 63
        Me.lblCh1LL2.Text = "Child-1 LandLine-2"
        '
        'txtCh1LL2
        '
        Me.txtCh1LL2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCh1LL2.Location = New System.Drawing.Point(448, 122)
        Me.txtCh1LL2.Name = "txtCh1LL2"
        Me.txtCh1LL2.Size = New System.Drawing.Size(129, 20)
        Me.txtCh1LL2.TabIndex = 65
        '
        'lblCh1LL1
        '
        Me.lblCh1LL1.AutoSize = True
        Me.lblCh1LL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCh1LL1.Location = New System.Drawing.Point(13, 122)
        Me.lblCh1LL1.Name = "lblCh1LL1"
        Me.lblCh1LL1.Size = New System.Drawing.Size(113, 13)
        Me.lblCh1LL1.TabIndex = 61
        Me.lblCh1LL1.Text = "Child-1 LandLine-1"
        '
        'txtCh1LL1
        '
        Me.txtCh1LL1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCh1LL1.Location = New System.Drawing.Point(148, 121)
        Me.txtCh1LL1.Name = "txtCh1LL1"
        Me.txtCh1LL1.Size = New System.Drawing.Size(178, 20)
        Me.txtCh1LL1.TabIndex = 64
        '
        'lblChN1
        '
        Me.lblChN1.AutoSize = True
        Me.lblChN1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChN1.ForeColor = System.Drawing.Color.Blue
        Me.lblChN1.Location = New System.Drawing.Point(13, 101)
        Me.lblChN1.Name = "lblChN1"
        Me.lblChN1.Size = New System.Drawing.Size(95, 13)
        Me.lblChN1.TabIndex = 59
        Me.lblChN1.Text = "Name Of Child1"
        '
        'txtChN1
        '
        Me.txtChN1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtChN1.Location = New System.Drawing.Point(148, 98)
        Me.txtChN1.Name = "txtChN1"
        Me.txtChN1.Size = New System.Drawing.Size(429, 20)
        Me.txtChN1.TabIndex = 63
        '
        'lblSLL2
        '
        Me.lblSLL2.AutoSize = True
        Me.lblSLL2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSLL2.Location = New System.Drawing.Point(332, 78)
        Me.lblSLL2.Name = "lblSLL2"
        Me.lblSLL2.Size = New System.Drawing.Size(116, 13)
        Me.lblSLL2.TabIndex = 57
        Me.lblSLL2.Text = "Spouse LandLine-2"
        '
        'txtSLL2
        '
        Me.txtSLL2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSLL2.Location = New System.Drawing.Point(448, 75)
        Me.txtSLL2.Name = "txtSLL2"
        Me.txtSLL2.Size = New System.Drawing.Size(129, 20)
        Me.txtSLL2.TabIndex = 62
        '
        'lblSLL1
        '
        Me.lblSLL1.AutoSize = True
        Me.lblSLL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSLL1.Location = New System.Drawing.Point(13, 78)
        Me.lblSLL1.Name = "lblSLL1"
        Me.lblSLL1.Size = New System.Drawing.Size(116, 13)
        Me.lblSLL1.TabIndex = 55
        Me.lblSLL1.Text = "Spouse LandLine-1"
        '
        'txtSLL1
        '
        Me.txtSLL1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSLL1.Location = New System.Drawing.Point(148, 75)
        Me.txtSLL1.Name = "txtSLL1"
        Me.txtSLL1.Size = New System.Drawing.Size(178, 20)
        Me.txtSLL1.TabIndex = 61
        '
        'lblSE2
        '
        Me.lblSE2.AutoSize = True
        Me.lblSE2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSE2.Location = New System.Drawing.Point(332, 55)
        Me.lblSE2.Name = "lblSE2"
        Me.lblSE2.Size = New System.Drawing.Size(95, 13)
        Me.lblSE2.TabIndex = 53
        Me.lblSE2.Text = "Spouse EMail-2"
        '
        'txtSE2
        '
        Me.txtSE2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSE2.Location = New System.Drawing.Point(448, 52)
        Me.txtSE2.Name = "txtSE2"
        Me.txtSE2.Size = New System.Drawing.Size(129, 20)
        Me.txtSE2.TabIndex = 60
        '
        'lblSE1
        '
        Me.lblSE1.AutoSize = True
        Me.lblSE1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSE1.Location = New System.Drawing.Point(13, 55)
        Me.lblSE1.Name = "lblSE1"
        Me.lblSE1.Size = New System.Drawing.Size(129, 13)
        Me.lblSE1.TabIndex = 51
        Me.lblSE1.Text = "Enter Spouse EMail-1"
        '
        'txtSE1
        '
        Me.txtSE1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSE1.Location = New System.Drawing.Point(148, 52)
        Me.txtSE1.Name = "txtSE1"
        Me.txtSE1.Size = New System.Drawing.Size(178, 20)
        Me.txtSE1.TabIndex = 59
        '
        'lblSM2
        '
        Me.lblSM2.AutoSize = True
        Me.lblSM2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSM2.Location = New System.Drawing.Point(332, 32)
        Me.lblSM2.Name = "lblSM2"
        Me.lblSM2.Size = New System.Drawing.Size(101, 13)
        Me.lblSM2.TabIndex = 49
        Me.lblSM2.Text = "Spouse Mobile-2"
        '
        'txtSM2
        '
        Me.txtSM2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSM2.Location = New System.Drawing.Point(448, 29)
        Me.txtSM2.Name = "txtSM2"
        Me.txtSM2.Size = New System.Drawing.Size(129, 20)
        Me.txtSM2.TabIndex = 58
        '
        'lblSM1
        '
        Me.lblSM1.AutoSize = True
        Me.lblSM1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSM1.Location = New System.Drawing.Point(13, 32)
        Me.lblSM1.Name = "lblSM1"
        Me.lblSM1.Size = New System.Drawing.Size(135, 13)
        Me.lblSM1.TabIndex = 47
        Me.lblSM1.Text = "Enter Spouse Mobile-1"
        '
        'txtSM1
        '
        Me.txtSM1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSM1.Location = New System.Drawing.Point(148, 29)
        Me.txtSM1.Name = "txtSM1"
        Me.txtSM1.Size = New System.Drawing.Size(178, 20)
        Me.txtSM1.TabIndex = 57
        '
        'lblSN
        '
        Me.lblSN.AutoSize = True
        Me.lblSN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSN.ForeColor = System.Drawing.Color.Blue
        Me.lblSN.Location = New System.Drawing.Point(13, 9)
        Me.lblSN.Name = "lblSN"
        Me.lblSN.Size = New System.Drawing.Size(119, 13)
        Me.lblSN.TabIndex = 45
        Me.lblSN.Text = "Enter Spouse Name"
        '
        'txtSN
        '
        Me.txtSN.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSN.Location = New System.Drawing.Point(148, 6)
        Me.txtSN.Name = "txtSN"
        Me.txtSN.Size = New System.Drawing.Size(429, 20)
        Me.txtSN.TabIndex = 56
        '
        'optUn
        '
        Me.optUn.AutoSize = True
        Me.optUn.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optUn.ForeColor = System.Drawing.Color.DodgerBlue
        Me.optUn.Location = New System.Drawing.Point(245, 216)
        Me.optUn.Name = "optUn"
        Me.optUn.Size = New System.Drawing.Size(82, 17)
        Me.optUn.TabIndex = 54
        Me.optUn.TabStop = True
        Me.optUn.Text = "Unmarried"
        Me.optUn.UseVisualStyleBackColor = True
        '
        'OptMa
        '
        Me.OptMa.AutoSize = True
        Me.OptMa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptMa.ForeColor = System.Drawing.Color.DodgerBlue
        Me.OptMa.Location = New System.Drawing.Point(151, 218)
        Me.OptMa.Name = "OptMa"
        Me.OptMa.Size = New System.Drawing.Size(67, 17)
        Me.OptMa.TabIndex = 55
        Me.OptMa.TabStop = True
        Me.OptMa.Text = "Married"
        Me.OptMa.UseVisualStyleBackColor = True
        '
        'lblMary
        '
        Me.lblMary.AutoSize = True
        Me.lblMary.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMary.ForeColor = System.Drawing.Color.Blue
        Me.lblMary.Location = New System.Drawing.Point(16, 218)
        Me.lblMary.Name = "lblMary"
        Me.lblMary.Size = New System.Drawing.Size(85, 13)
        Me.lblMary.TabIndex = 44
        Me.lblMary.Text = "Marital Status"
        '
        'lblMLL2
        '
        Me.lblMLL2.AutoSize = True
        Me.lblMLL2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMLL2.Location = New System.Drawing.Point(335, 194)
        Me.lblMLL2.Name = "lblMLL2"
        Me.lblMLL2.Size = New System.Drawing.Size(113, 13)
        Me.lblMLL2.TabIndex = 43
        Me.lblMLL2.Text = "Mother LandLine-2"
        '
        'txtMLL2
        '
        Me.txtMLL2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMLL2.Location = New System.Drawing.Point(451, 191)
        Me.txtMLL2.Name = "txtMLL2"
        Me.txtMLL2.Size = New System.Drawing.Size(129, 20)
        Me.txtMLL2.TabIndex = 53
        '
        'lblMLL1
        '
        Me.lblMLL1.AutoSize = True
        Me.lblMLL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMLL1.Location = New System.Drawing.Point(16, 194)
        Me.lblMLL1.Name = "lblMLL1"
        Me.lblMLL1.Size = New System.Drawing.Size(113, 13)
        Me.lblMLL1.TabIndex = 41
        Me.lblMLL1.Text = "Mother LandLine-1"
        '
        'txtMLL1
        '
        Me.txtMLL1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMLL1.Location = New System.Drawing.Point(151, 191)
        Me.txtMLL1.Name = "txtMLL1"
        Me.txtMLL1.Size = New System.Drawing.Size(178, 20)
        Me.txtMLL1.TabIndex = 52
        '
        'lblME2
        '
        Me.lblME2.AutoSize = True
        Me.lblME2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblME2.Location = New System.Drawing.Point(335, 171)
        Me.lblME2.Name = "lblME2"
        Me.lblME2.Size = New System.Drawing.Size(92, 13)
        Me.lblME2.TabIndex = 39
        Me.lblME2.Text = "Mother EMail-2"
        '
        'txtME2
        '
        Me.txtME2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtME2.Location = New System.Drawing.Point(451, 168)
        Me.txtME2.Name = "txtME2"
        Me.txtME2.Size = New System.Drawing.Size(129, 20)
        Me.txtME2.TabIndex = 51
        '
        'lblME1
        '
        Me.lblME1.AutoSize = True
        Me.lblME1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblME1.Location = New System.Drawing.Point(16, 171)
        Me.lblME1.Name = "lblME1"
        Me.lblME1.Size = New System.Drawing.Size(126, 13)
        Me.lblME1.TabIndex = 37
        Me.lblME1.Text = "Enter Mother EMail-1"
        '
        'txtME1
        '
        Me.txtME1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtME1.Location = New System.Drawing.Point(151, 168)
        Me.txtME1.Name = "txtME1"
        Me.txtME1.Size = New System.Drawing.Size(178, 20)
        Me.txtME1.TabIndex = 50
        '
        'lblMMo2
        '
        Me.lblMMo2.AutoSize = True
        Me.lblMMo2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMMo2.Location = New System.Drawing.Point(335, 148)
        Me.lblMMo2.Name = "lblMMo2"
        Me.lblMMo2.Size = New System.Drawing.Size(98, 13)
        Me.lblMMo2.TabIndex = 35
        Me.lblMMo2.Text = "Mother Mobile-2"
        '
        'txtMMo2
        '
        Me.txtMMo2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMMo2.Location = New System.Drawing.Point(451, 145)
        Me.txtMMo2.Name = "txtMMo2"
        Me.txtMMo2.Size = New System.Drawing.Size(129, 20)
        Me.txtMMo2.TabIndex = 49
        '
        'lblMMo1
        '
        Me.lblMMo1.AutoSize = True
        Me.lblMMo1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMMo1.Location = New System.Drawing.Point(16, 148)
        Me.lblMMo1.Name = "lblMMo1"
        Me.lblMMo1.Size = New System.Drawing.Size(132, 13)
        Me.lblMMo1.TabIndex = 33
        Me.lblMMo1.Text = "Enter Mother Mobile-1"
        '
        'txtMMo1
        '
        Me.txtMMo1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMMo1.Location = New System.Drawing.Point(151, 145)
        Me.txtMMo1.Name = "txtMMo1"
        Me.txtMMo1.Size = New System.Drawing.Size(178, 20)
        Me.txtMMo1.TabIndex = 48
        '
        'lblMN
        '
        Me.lblMN.AutoSize = True
        Me.lblMN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMN.ForeColor = System.Drawing.Color.Blue
        Me.lblMN.Location = New System.Drawing.Point(16, 125)
        Me.lblMN.Name = "lblMN"
        Me.lblMN.Size = New System.Drawing.Size(116, 13)
        Me.lblMN.TabIndex = 31
        Me.lblMN.Text = "Enter Mother Name"
        '
        'txtMN
        '
        Me.txtMN.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMN.Location = New System.Drawing.Point(151, 122)
        Me.txtMN.Name = "txtMN"
        Me.txtMN.Size = New System.Drawing.Size(429, 20)
        Me.txtMN.TabIndex = 47
        '
        'lblFLL2
        '
        Me.lblFLL2.AutoSize = True
        Me.lblFLL2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFLL2.Location = New System.Drawing.Point(335, 102)
        Me.lblFLL2.Name = "lblFLL2"
        Me.lblFLL2.Size = New System.Drawing.Size(110, 13)
        Me.lblFLL2.TabIndex = 29
        Me.lblFLL2.Text = "Father LandLine-2"
        '
        'txtFLL2
        '
        Me.txtFLL2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFLL2.Location = New System.Drawing.Point(451, 99)
        Me.txtFLL2.Name = "txtFLL2"
        Me.txtFLL2.Size = New System.Drawing.Size(129, 20)
        Me.txtFLL2.TabIndex = 46
        '
        'lblFLL1
        '
        Me.lblFLL1.AutoSize = True
        Me.lblFLL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFLL1.Location = New System.Drawing.Point(16, 102)
        Me.lblFLL1.Name = "lblFLL1"
        Me.lblFLL1.Size = New System.Drawing.Size(110, 13)
        Me.lblFLL1.TabIndex = 27
        Me.lblFLL1.Text = "Father LandLine-1"
        '
        'txtFLL1
        '
        Me.txtFLL1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFLL1.Location = New System.Drawing.Point(151, 99)
        Me.txtFLL1.Name = "txtFLL1"
        Me.txtFLL1.Size = New System.Drawing.Size(178, 20)
        Me.txtFLL1.TabIndex = 45
        '
        'lblFE2
        '
        Me.lblFE2.AutoSize = True
        Me.lblFE2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFE2.Location = New System.Drawing.Point(335, 79)
        Me.lblFE2.Name = "lblFE2"
        Me.lblFE2.Size = New System.Drawing.Size(89, 13)
        Me.lblFE2.TabIndex = 25
        Me.lblFE2.Text = "Father EMail-2"
        '
        'txtFE2
        '
        Me.txtFE2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFE2.Location = New System.Drawing.Point(451, 76)
        Me.txtFE2.Name = "txtFE2"
        Me.txtFE2.Size = New System.Drawing.Size(129, 20)
        Me.txtFE2.TabIndex = 44
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(16, 79)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(123, 13)
        Me.Label23.TabIndex = 23
        Me.Label23.Text = "Enter Father EMail-1"
        '
        'txtFE1
        '
        Me.txtFE1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFE1.Location = New System.Drawing.Point(151, 76)
        Me.txtFE1.Name = "txtFE1"
        Me.txtFE1.Size = New System.Drawing.Size(178, 20)
        Me.txtFE1.TabIndex = 43
        '
        'lblFM
        '
        Me.lblFM.AutoSize = True
        Me.lblFM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFM.Location = New System.Drawing.Point(335, 56)
        Me.lblFM.Name = "lblFM"
        Me.lblFM.Size = New System.Drawing.Size(95, 13)
        Me.lblFM.TabIndex = 21
        Me.lblFM.Text = "Father Mobile-2"
        '
        'txtFM2
        '
        Me.txtFM2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFM2.Location = New System.Drawing.Point(451, 53)
        Me.txtFM2.Name = "txtFM2"
        Me.txtFM2.Size = New System.Drawing.Size(129, 20)
        Me.txtFM2.TabIndex = 42
        '
        'lblFM1
        '
        Me.lblFM1.AutoSize = True
        Me.lblFM1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFM1.Location = New System.Drawing.Point(16, 56)
        Me.lblFM1.Name = "lblFM1"
        Me.lblFM1.Size = New System.Drawing.Size(129, 13)
        Me.lblFM1.TabIndex = 19
        Me.lblFM1.Text = "Enter Father Mobile-1"
        '
        'txtFM1
        '
        Me.txtFM1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFM1.Location = New System.Drawing.Point(151, 53)
        Me.txtFM1.Name = "txtFM1"
        Me.txtFM1.Size = New System.Drawing.Size(178, 20)
        Me.txtFM1.TabIndex = 41
        '
        'lblFN
        '
        Me.lblFN.AutoSize = True
        Me.lblFN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFN.ForeColor = System.Drawing.Color.Blue
        Me.lblFN.Location = New System.Drawing.Point(16, 33)
        Me.lblFN.Name = "lblFN"
        Me.lblFN.Size = New System.Drawing.Size(113, 13)
        Me.lblFN.TabIndex = 17
        Me.lblFN.Text = "Enter Father Name"
        '
        'txtFN
        '
        Me.txtFN.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFN.Location = New System.Drawing.Point(151, 30)
        Me.txtFN.Name = "txtFN"
        Me.txtFN.Size = New System.Drawing.Size(429, 20)
        Me.txtFN.TabIndex = 40
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.DarkRed
        Me.Label22.Location = New System.Drawing.Point(242, 11)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(128, 16)
        Me.Label22.TabIndex = 15
        Me.Label22.Text = "FAMILY DETAILS"
        '
        'lblMove
        '
        Me.lblMove.AutoSize = True
        Me.lblMove.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMove.ForeColor = System.Drawing.Color.Yellow
        Me.lblMove.Location = New System.Drawing.Point(736, 652)
        Me.lblMove.Name = "lblMove"
        Me.lblMove.Size = New System.Drawing.Size(38, 13)
        Me.lblMove.TabIndex = 101
        Me.lblMove.Text = "Move"
        '
        'lblNavi
        '
        Me.lblNavi.AutoSize = True
        Me.lblNavi.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNavi.ForeColor = System.Drawing.Color.White
        Me.lblNavi.Location = New System.Drawing.Point(622, 652)
        Me.lblNavi.Name = "lblNavi"
        Me.lblNavi.Size = New System.Drawing.Size(113, 13)
        Me.lblNavi.TabIndex = 100
        Me.lblNavi.Text = "Record Navigation"
        '
        'cmdDelete
        '
        Me.cmdDelete.BackColor = System.Drawing.Color.Khaki
        Me.cmdDelete.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDelete.ForeColor = System.Drawing.Color.Maroon
        Me.cmdDelete.Location = New System.Drawing.Point(530, 644)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(77, 28)
        Me.cmdDelete.TabIndex = 99
        Me.cmdDelete.Text = "Delete"
        Me.cmdDelete.UseVisualStyleBackColor = False
        '
        'cmdEdit
        '
        Me.cmdEdit.BackColor = System.Drawing.Color.Khaki
        Me.cmdEdit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEdit.ForeColor = System.Drawing.Color.Maroon
        Me.cmdEdit.Location = New System.Drawing.Point(455, 644)
        Me.cmdEdit.Name = "cmdEdit"
        Me.cmdEdit.Size = New System.Drawing.Size(69, 28)
        Me.cmdEdit.TabIndex = 98
        Me.cmdEdit.Text = "Edit"
        Me.cmdEdit.UseVisualStyleBackColor = False
        '
        'cmdLast
        '
        Me.cmdLast.BackColor = System.Drawing.SystemColors.Control
        Me.cmdLast.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdLast.ForeColor = System.Drawing.Color.Maroon
        Me.cmdLast.Location = New System.Drawing.Point(588, 610)
        Me.cmdLast.Name = "cmdLast"
        Me.cmdLast.Size = New System.Drawing.Size(87, 28)
        Me.cmdLast.TabIndex = 97
        Me.cmdLast.Text = "Last"
        Me.cmdLast.UseVisualStyleBackColor = False
        '
        'cmdPrevious
        '
        Me.cmdPrevious.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPrevious.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrevious.ForeColor = System.Drawing.Color.Maroon
        Me.cmdPrevious.Location = New System.Drawing.Point(498, 610)
        Me.cmdPrevious.Name = "cmdPrevious"
        Me.cmdPrevious.Size = New System.Drawing.Size(84, 28)
        Me.cmdPrevious.TabIndex = 96
        Me.cmdPrevious.Text = "Previous"
        Me.cmdPrevious.UseVisualStyleBackColor = False
        '
        'cmdNext
        '
        Me.cmdNext.BackColor = System.Drawing.SystemColors.Control
        Me.cmdNext.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNext.ForeColor = System.Drawing.Color.Maroon
        Me.cmdNext.Location = New System.Drawing.Point(409, 610)
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.Size = New System.Drawing.Size(83, 28)
        Me.cmdNext.TabIndex = 95
        Me.cmdNext.Text = "Next"
        Me.cmdNext.UseVisualStyleBackColor = False
        '
        'cmdFirst
        '
        Me.cmdFirst.BackColor = System.Drawing.SystemColors.Control
        Me.cmdFirst.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdFirst.ForeColor = System.Drawing.Color.Maroon
        Me.cmdFirst.Location = New System.Drawing.Point(318, 609)
        Me.cmdFirst.Name = "cmdFirst"
        Me.cmdFirst.Size = New System.Drawing.Size(85, 28)
        Me.cmdFirst.TabIndex = 94
        Me.cmdFirst.Text = "First"
        Me.cmdFirst.UseVisualStyleBackColor = False
        '
        'cmdView
        '
        Me.cmdView.BackColor = System.Drawing.Color.Khaki
        Me.cmdView.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdView.ForeColor = System.Drawing.Color.Maroon
        Me.cmdView.Location = New System.Drawing.Point(384, 644)
        Me.cmdView.Name = "cmdView"
        Me.cmdView.Size = New System.Drawing.Size(65, 28)
        Me.cmdView.TabIndex = 93
        Me.cmdView.Text = "View"
        Me.cmdView.UseVisualStyleBackColor = False
        '
        'lblCnt
        '
        Me.lblCnt.AutoSize = True
        Me.lblCnt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCnt.ForeColor = System.Drawing.Color.Yellow
        Me.lblCnt.Location = New System.Drawing.Point(305, 652)
        Me.lblCnt.Name = "lblCnt"
        Me.lblCnt.Size = New System.Drawing.Size(26, 13)
        Me.lblCnt.TabIndex = 92
        Me.lblCnt.Text = "Cnt"
        '
        'lblTot
        '
        Me.lblTot.AutoSize = True
        Me.lblTot.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTot.ForeColor = System.Drawing.Color.White
        Me.lblTot.Location = New System.Drawing.Point(209, 652)
        Me.lblTot.Name = "lblTot"
        Me.lblTot.Size = New System.Drawing.Size(100, 13)
        Me.lblTot.TabIndex = 91
        Me.lblTot.Text = "Total Employees"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Yellow
        Me.Label19.Location = New System.Drawing.Point(423, 3)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(159, 24)
        Me.Label19.TabIndex = 102
        Me.Label19.Text = "Staff Details Edit"
        '
        'StaffDetailsEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Maroon
        Me.ClientSize = New System.Drawing.Size(1028, 693)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.lblMove)
        Me.Controls.Add(Me.lblNavi)
        Me.Controls.Add(Me.cmdDelete)
        Me.Controls.Add(Me.cmdEdit)
        Me.Controls.Add(Me.cmdLast)
        Me.Controls.Add(Me.cmdPrevious)
        Me.Controls.Add(Me.cmdNext)
        Me.Controls.Add(Me.cmdFirst)
        Me.Controls.Add(Me.cmdView)
        Me.Controls.Add(Me.lblCnt)
        Me.Controls.Add(Me.lblTot)
        Me.Controls.Add(Me.TabControl1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "StaffDetailsEdit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "StaffDetailsEdit"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TabControl1.ResumeLayout(False)
        Me.Personal.ResumeLayout(False)
        Me.GB2.ResumeLayout(False)
        Me.GB2.PerformLayout()
        Me.GB1.ResumeLayout(False)
        Me.GB1.PerformLayout()
        Me.Communication.ResumeLayout(False)
        Me.Communication.PerformLayout()
        Me.Family.ResumeLayout(False)
        Me.Family.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
