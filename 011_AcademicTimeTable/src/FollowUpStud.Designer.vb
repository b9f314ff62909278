<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FollowUpStud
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
        Me.GB1 = New System.Windows.Forms.GroupBox
        Me.cmbCC = New System.Windows.Forms.ComboBox
        Me.lblCC = New System.Windows.Forms.Label
        Me.cmdClear = New System.Windows.Forms.Button
        Me.cmdStart = New System.Windows.Forms.Button
        Me.lblBat = New System.Windows.Forms.Label
        Me.lblNote = New System.Windows.Forms.Label
        Me.lblCnt = New System.Windows.Forms.Label
        Me.lblCntNo = New System.Windows.Forms.Label
        Me.lblAlreadyCnt = New System.Windows.Forms.Label
        Me.lblAlreadyBat = New System.Windows.Forms.Label
        Me.DataGrid1 = New System.Windows.Forms.DataGridView
        Me.lblSelect = New System.Windows.Forms.Label
        Me.DataGrid4 = New System.Windows.Forms.DataGridView
        Me.lblAlready = New System.Windows.Forms.Label
        Me.cmdProceed = New System.Windows.Forms.Button
        Me.txtClassDat = New System.Windows.Forms.TextBox
        Me.Calendar1 = New System.Windows.Forms.DateTimePicker
        Me.lblClassDat = New System.Windows.Forms.Label
        Me.lblENo = New System.Windows.Forms.Label
        Me.cmbENo = New System.Windows.Forms.ComboBox
        Me.lblMoveCnt = New System.Windows.Forms.Label
        Me.txtMoveCnt = New System.Windows.Forms.TextBox
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.lblHistoryCnt = New System.Windows.Forms.Label
        Me.lblAbsentHistory = New System.Windows.Forms.Label
        Me.lblPreviousHistory = New System.Windows.Forms.Label
        Me.DataGrid3 = New System.Windows.Forms.DataGridView
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.cmdUpdate = New System.Windows.Forms.Button
        Me.lblBL = New System.Windows.Forms.Label
        Me.lblCntAbsent = New System.Windows.Forms.Label
        Me.lblTNR = New System.Windows.Forms.Label
        Me.cmbFollowup = New System.Windows.Forms.ComboBox
        Me.txtFollowup = New System.Windows.Forms.TextBox
        Me.lblFollowup = New System.Windows.Forms.Label
        Me.lblTBF = New System.Windows.Forms.Label
        Me.DataGrid2 = New System.Windows.Forms.DataGridView
        Me.txtMP = New System.Windows.Forms.TextBox
        Me.lblMP = New System.Windows.Forms.Label
        Me.txtMM = New System.Windows.Forms.TextBox
        Me.lblMM = New System.Windows.Forms.Label
        Me.txtFP = New System.Windows.Forms.TextBox
        Me.lblFP = New System.Windows.Forms.Label
        Me.txtFMN = New System.Windows.Forms.TextBox
        Me.lblFMN = New System.Windows.Forms.Label
        Me.txtSMN = New System.Windows.Forms.TextBox
        Me.lblSMN = New System.Windows.Forms.Label
        Me.txtFN = New System.Windows.Forms.TextBox
        Me.lblFN = New System.Windows.Forms.Label
        Me.txtName = New System.Windows.Forms.TextBox
        Me.lblName = New System.Windows.Forms.Label
        Me.txtENo = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.GB1.SuspendLayout()
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGrid4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        CType(Me.DataGrid3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.DataGrid2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GB1
        '
        Me.GB1.Controls.Add(Me.cmbCC)
        Me.GB1.Controls.Add(Me.lblCC)
        Me.GB1.Controls.Add(Me.cmdClear)
        Me.GB1.Controls.Add(Me.cmdStart)
        Me.GB1.Controls.Add(Me.lblBat)
        Me.GB1.Controls.Add(Me.lblNote)
        Me.GB1.Controls.Add(Me.lblCnt)
        Me.GB1.Controls.Add(Me.lblCntNo)
        Me.GB1.Controls.Add(Me.lblAlreadyCnt)
        Me.GB1.Controls.Add(Me.lblAlreadyBat)
        Me.GB1.Controls.Add(Me.DataGrid1)
        Me.GB1.Controls.Add(Me.lblSelect)
        Me.GB1.Controls.Add(Me.DataGrid4)
        Me.GB1.Controls.Add(Me.lblAlready)
        Me.GB1.Controls.Add(Me.cmdProceed)
        Me.GB1.Controls.Add(Me.txtClassDat)
        Me.GB1.Controls.Add(Me.Calendar1)
        Me.GB1.Controls.Add(Me.lblClassDat)
        Me.GB1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GB1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GB1.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.GB1.Location = New System.Drawing.Point(0, 0)
        Me.GB1.Name = "GB1"
        Me.GB1.Size = New System.Drawing.Size(1028, 214)
        Me.GB1.TabIndex = 30
        Me.GB1.TabStop = False
        Me.GB1.Text = "Get Informations"
        '
        'cmbCC
        '
        Me.cmbCC.FormattingEnabled = True
        Me.cmbCC.Location = New System.Drawing.Point(101, 18)
        Me.cmbCC.Name = "cmbCC"
        Me.cmbCC.Size = New System.Drawing.Size(60, 21)
        Me.cmbCC.TabIndex = 35
        '
        'lblCC
        '
        Me.lblCC.AutoSize = True
        Me.lblCC.BackColor = System.Drawing.Color.Maroon
        Me.lblCC.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCC.ForeColor = System.Drawing.Color.White
        Me.lblCC.Location = New System.Drawing.Point(9, 22)
        Me.lblCC.Name = "lblCC"
        Me.lblCC.Size = New System.Drawing.Size(86, 13)
        Me.lblCC.TabIndex = 36
        Me.lblCC.Text = "Centre Code"
        '
        'cmdClear
        '
        Me.cmdClear.BackColor = System.Drawing.Color.White
        Me.cmdClear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClear.ForeColor = System.Drawing.Color.Maroon
        Me.cmdClear.Location = New System.Drawing.Point(860, 182)
        Me.cmdClear.Name = "cmdClear"
        Me.cmdClear.Size = New System.Drawing.Size(153, 22)
        Me.cmdClear.TabIndex = 34
        Me.cmdClear.Text = "&Clear Selected Batches"
        Me.cmdClear.UseVisualStyleBackColor = False
        '
        'cmdStart
        '
        Me.cmdStart.BackColor = System.Drawing.Color.White
        Me.cmdStart.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdStart.ForeColor = System.Drawing.Color.Maroon
        Me.cmdStart.Location = New System.Drawing.Point(786, 182)
        Me.cmdStart.Name = "cmdStart"
        Me.cmdStart.Size = New System.Drawing.Size(67, 22)
        Me.cmdStart.TabIndex = 33
        Me.cmdStart.Text = "&Start"
        Me.cmdStart.UseVisualStyleBackColor = False
        '
        'lblBat
        '
        Me.lblBat.AutoSize = True
        Me.lblBat.Location = New System.Drawing.Point(783, 48)
        Me.lblBat.Name = "lblBat"
        Me.lblBat.Size = New System.Drawing.Size(53, 13)
        Me.lblBat.TabIndex = 32
        Me.lblBat.Text = "Batches"
        '
        'lblNote
        '
        Me.lblNote.AutoSize = True
        Me.lblNote.BackColor = System.Drawing.Color.Maroon
        Me.lblNote.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNote.ForeColor = System.Drawing.Color.White
        Me.lblNote.Location = New System.Drawing.Point(783, 25)
        Me.lblNote.Name = "lblNote"
        Me.lblNote.Size = New System.Drawing.Size(144, 13)
        Me.lblNote.TabIndex = 31
        Me.lblNote.Text = "Selected batches are"
        '
        'lblCnt
        '
        Me.lblCnt.AutoSize = True
        Me.lblCnt.BackColor = System.Drawing.Color.Maroon
        Me.lblCnt.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCnt.ForeColor = System.Drawing.Color.LavenderBlush
        Me.lblCnt.Location = New System.Drawing.Point(722, 191)
        Me.lblCnt.Name = "lblCnt"
        Me.lblCnt.Size = New System.Drawing.Size(44, 13)
        Me.lblCnt.TabIndex = 30
        Me.lblCnt.Text = "Count"
        '
        'lblCntNo
        '
        Me.lblCntNo.AutoSize = True
        Me.lblCntNo.BackColor = System.Drawing.Color.Maroon
        Me.lblCntNo.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCntNo.ForeColor = System.Drawing.Color.Cyan
        Me.lblCntNo.Location = New System.Drawing.Point(584, 191)
        Me.lblCntNo.Name = "lblCntNo"
        Me.lblCntNo.Size = New System.Drawing.Size(138, 13)
        Me.lblCntNo.TabIndex = 29
        Me.lblCntNo.Text = "Total No. Of Batches"
        '
        'lblAlreadyCnt
        '
        Me.lblAlreadyCnt.AutoSize = True
        Me.lblAlreadyCnt.BackColor = System.Drawing.Color.Maroon
        Me.lblAlreadyCnt.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAlreadyCnt.ForeColor = System.Drawing.Color.LavenderBlush
        Me.lblAlreadyCnt.Location = New System.Drawing.Point(517, 191)
        Me.lblAlreadyCnt.Name = "lblAlreadyCnt"
        Me.lblAlreadyCnt.Size = New System.Drawing.Size(44, 13)
        Me.lblAlreadyCnt.TabIndex = 28
        Me.lblAlreadyCnt.Text = "Count"
        '
        'lblAlreadyBat
        '
        Me.lblAlreadyBat.AutoSize = True
        Me.lblAlreadyBat.BackColor = System.Drawing.Color.Maroon
        Me.lblAlreadyBat.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAlreadyBat.ForeColor = System.Drawing.Color.Cyan
        Me.lblAlreadyBat.Location = New System.Drawing.Point(379, 191)
        Me.lblAlreadyBat.Name = "lblAlreadyBat"
        Me.lblAlreadyBat.Size = New System.Drawing.Size(138, 13)
        Me.lblAlreadyBat.TabIndex = 27
        Me.lblAlreadyBat.Text = "Total No. Of Batches"
        '
        'DataGrid1
        '
        Me.DataGrid1.AllowUserToAddRows = False
        Me.DataGrid1.AllowUserToDeleteRows = False
        Me.DataGrid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGrid1.Location = New System.Drawing.Point(573, 44)
        Me.DataGrid1.Name = "DataGrid1"
        Me.DataGrid1.ReadOnly = True
        Me.DataGrid1.Size = New System.Drawing.Size(204, 144)
        Me.DataGrid1.TabIndex = 26
        '
        'lblSelect
        '
        Me.lblSelect.AutoSize = True
        Me.lblSelect.BackColor = System.Drawing.Color.Maroon
        Me.lblSelect.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSelect.ForeColor = System.Drawing.Color.White
        Me.lblSelect.Location = New System.Drawing.Point(595, 22)
        Me.lblSelect.Name = "lblSelect"
        Me.lblSelect.Size = New System.Drawing.Size(127, 13)
        Me.lblSelect.TabIndex = 25
        Me.lblSelect.Text = "Select the batches"
        '
        'DataGrid4
        '
        Me.DataGrid4.AllowUserToAddRows = False
        Me.DataGrid4.AllowUserToDeleteRows = False
        Me.DataGrid4.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGrid4.Location = New System.Drawing.Point(367, 44)
        Me.DataGrid4.Name = "DataGrid4"
        Me.DataGrid4.ReadOnly = True
        Me.DataGrid4.Size = New System.Drawing.Size(194, 144)
        Me.DataGrid4.TabIndex = 24
        '
        'lblAlready
        '
        Me.lblAlready.AutoSize = True
        Me.lblAlready.BackColor = System.Drawing.Color.Maroon
        Me.lblAlready.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAlready.ForeColor = System.Drawing.Color.White
        Me.lblAlready.Location = New System.Drawing.Point(375, 21)
        Me.lblAlready.Name = "lblAlready"
        Me.lblAlready.Size = New System.Drawing.Size(171, 13)
        Me.lblAlready.TabIndex = 23
        Me.lblAlready.Text = "Batches already followed"
        '
        'cmdProceed
        '
        Me.cmdProceed.BackColor = System.Drawing.Color.White
        Me.cmdProceed.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdProceed.ForeColor = System.Drawing.Color.Maroon
        Me.cmdProceed.Location = New System.Drawing.Point(256, 48)
        Me.cmdProceed.Name = "cmdProceed"
        Me.cmdProceed.Size = New System.Drawing.Size(67, 22)
        Me.cmdProceed.TabIndex = 22
        Me.cmdProceed.Text = "&Proceed"
        Me.cmdProceed.UseVisualStyleBackColor = False
        '
        'txtClassDat
        '
        Me.txtClassDat.Location = New System.Drawing.Point(241, 22)
        Me.txtClassDat.Name = "txtClassDat"
        Me.txtClassDat.Size = New System.Drawing.Size(99, 20)
        Me.txtClassDat.TabIndex = 21
        '
        'Calendar1
        '
        Me.Calendar1.Location = New System.Drawing.Point(332, 22)
        Me.Calendar1.Name = "Calendar1"
        Me.Calendar1.Size = New System.Drawing.Size(26, 20)
        Me.Calendar1.TabIndex = 19
        '
        'lblClassDat
        '
        Me.lblClassDat.AutoSize = True
        Me.lblClassDat.BackColor = System.Drawing.Color.Maroon
        Me.lblClassDat.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClassDat.ForeColor = System.Drawing.Color.White
        Me.lblClassDat.Location = New System.Drawing.Point(167, 25)
        Me.lblClassDat.Name = "lblClassDat"
        Me.lblClassDat.Size = New System.Drawing.Size(75, 13)
        Me.lblClassDat.TabIndex = 14
        Me.lblClassDat.Text = "Class Date"
        '
        'lblENo
        '
        Me.lblENo.AutoSize = True
        Me.lblENo.BackColor = System.Drawing.Color.Maroon
        Me.lblENo.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblENo.ForeColor = System.Drawing.Color.Yellow
        Me.lblENo.Location = New System.Drawing.Point(13, 226)
        Me.lblENo.Name = "lblENo"
        Me.lblENo.Size = New System.Drawing.Size(197, 13)
        Me.lblENo.TabIndex = 31
        Me.lblENo.Text = "Select an Enrollment Number"
        '
        'cmbENo
        '
        Me.cmbENo.FormattingEnabled = True
        Me.cmbENo.Location = New System.Drawing.Point(216, 223)
        Me.cmbENo.Name = "cmbENo"
        Me.cmbENo.Size = New System.Drawing.Size(126, 21)
        Me.cmbENo.TabIndex = 36
        '
        'lblMoveCnt
        '
        Me.lblMoveCnt.AutoSize = True
        Me.lblMoveCnt.BackColor = System.Drawing.Color.Maroon
        Me.lblMoveCnt.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMoveCnt.ForeColor = System.Drawing.Color.Yellow
        Me.lblMoveCnt.Location = New System.Drawing.Point(377, 226)
        Me.lblMoveCnt.Name = "lblMoveCnt"
        Me.lblMoveCnt.Size = New System.Drawing.Size(144, 13)
        Me.lblMoveCnt.TabIndex = 37
        Me.lblMoveCnt.Text = "Total No. Of Students"
        '
        'txtMoveCnt
        '
        Me.txtMoveCnt.Location = New System.Drawing.Point(520, 223)
        Me.txtMoveCnt.Name = "txtMoveCnt"
        Me.txtMoveCnt.Size = New System.Drawing.Size(53, 20)
        Me.txtMoveCnt.TabIndex = 38
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel3.Controls.Add(Me.lblHistoryCnt)
        Me.Panel3.Controls.Add(Me.lblAbsentHistory)
        Me.Panel3.Controls.Add(Me.lblPreviousHistory)
        Me.Panel3.Controls.Add(Me.DataGrid3)
        Me.Panel3.Location = New System.Drawing.Point(6, 480)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1019, 236)
        Me.Panel3.TabIndex = 40
        '
        'lblHistoryCnt
        '
        Me.lblHistoryCnt.AutoSize = True
        Me.lblHistoryCnt.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHistoryCnt.ForeColor = System.Drawing.Color.Navy
        Me.lblHistoryCnt.Location = New System.Drawing.Point(199, 205)
        Me.lblHistoryCnt.Name = "lblHistoryCnt"
        Me.lblHistoryCnt.Size = New System.Drawing.Size(51, 16)
        Me.lblHistoryCnt.TabIndex = 22
        Me.lblHistoryCnt.Text = "Count"
        '
        'lblAbsentHistory
        '
        Me.lblAbsentHistory.AutoSize = True
        Me.lblAbsentHistory.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAbsentHistory.ForeColor = System.Drawing.Color.Navy
        Me.lblAbsentHistory.Location = New System.Drawing.Point(3, 205)
        Me.lblAbsentHistory.Name = "lblAbsentHistory"
        Me.lblAbsentHistory.Size = New System.Drawing.Size(190, 16)
        Me.lblAbsentHistory.TabIndex = 21
        Me.lblAbsentHistory.Text = "Total Number of Records:"
        '
        'lblPreviousHistory
        '
        Me.lblPreviousHistory.AutoSize = True
        Me.lblPreviousHistory.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPreviousHistory.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblPreviousHistory.Location = New System.Drawing.Point(411, 0)
        Me.lblPreviousHistory.Name = "lblPreviousHistory"
        Me.lblPreviousHistory.Size = New System.Drawing.Size(271, 16)
        Me.lblPreviousHistory.TabIndex = 17
        Me.lblPreviousHistory.Text = "Previous History (Already Followed)"
        '
        'DataGrid3
        '
        Me.DataGrid3.AllowUserToAddRows = False
        Me.DataGrid3.AllowUserToDeleteRows = False
        Me.DataGrid3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGrid3.Location = New System.Drawing.Point(7, 19)
        Me.DataGrid3.Name = "DataGrid3"
        Me.DataGrid3.ReadOnly = True
        Me.DataGrid3.Size = New System.Drawing.Size(1004, 179)
        Me.DataGrid3.TabIndex = 16
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.cmdUpdate)
        Me.Panel2.Controls.Add(Me.lblBL)
        Me.Panel2.Controls.Add(Me.lblCntAbsent)
        Me.Panel2.Controls.Add(Me.lblTNR)
        Me.Panel2.Controls.Add(Me.cmbFollowup)
        Me.Panel2.Controls.Add(Me.txtFollowup)
        Me.Panel2.Controls.Add(Me.lblFollowup)
        Me.Panel2.Controls.Add(Me.lblTBF)
        Me.Panel2.Controls.Add(Me.DataGrid2)
        Me.Panel2.Controls.Add(Me.txtMP)
        Me.Panel2.Controls.Add(Me.lblMP)
        Me.Panel2.Controls.Add(Me.txtMM)
        Me.Panel2.Controls.Add(Me.lblMM)
        Me.Panel2.Controls.Add(Me.txtFP)
        Me.Panel2.Controls.Add(Me.lblFP)
        Me.Panel2.Controls.Add(Me.txtFMN)
        Me.Panel2.Controls.Add(Me.lblFMN)
        Me.Panel2.Controls.Add(Me.txtSMN)
        Me.Panel2.Controls.Add(Me.lblSMN)
        Me.Panel2.Controls.Add(Me.txtFN)
        Me.Panel2.Controls.Add(Me.lblFN)
        Me.Panel2.Controls.Add(Me.txtName)
        Me.Panel2.Controls.Add(Me.lblName)
        Me.Panel2.Controls.Add(Me.txtENo)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Location = New System.Drawing.Point(6, 249)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1019, 229)
        Me.Panel2.TabIndex = 39
        '
        'cmdUpdate
        '
        Me.cmdUpdate.BackColor = System.Drawing.Color.White
        Me.cmdUpdate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUpdate.ForeColor = System.Drawing.Color.MediumBlue
        Me.cmdUpdate.Location = New System.Drawing.Point(790, 201)
        Me.cmdUpdate.Name = "cmdUpdate"
        Me.cmdUpdate.Size = New System.Drawing.Size(67, 22)
        Me.cmdUpdate.TabIndex = 24
        Me.cmdUpdate.Text = "&Update"
        Me.cmdUpdate.UseVisualStyleBackColor = False
        '
        'lblBL
        '
        Me.lblBL.AutoSize = True
        Me.lblBL.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBL.ForeColor = System.Drawing.Color.Red
        Me.lblBL.Location = New System.Drawing.Point(424, 204)
        Me.lblBL.Name = "lblBL"
        Me.lblBL.Size = New System.Drawing.Size(173, 16)
        Me.lblBL.TabIndex = 23
        Me.lblBL.Text = "Block Listed Candidate"
        '
        'lblCntAbsent
        '
        Me.lblCntAbsent.AutoSize = True
        Me.lblCntAbsent.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCntAbsent.ForeColor = System.Drawing.Color.Navy
        Me.lblCntAbsent.Location = New System.Drawing.Point(211, 201)
        Me.lblCntAbsent.Name = "lblCntAbsent"
        Me.lblCntAbsent.Size = New System.Drawing.Size(51, 16)
        Me.lblCntAbsent.TabIndex = 22
        Me.lblCntAbsent.Text = "Count"
        '
        'lblTNR
        '
        Me.lblTNR.AutoSize = True
        Me.lblTNR.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTNR.ForeColor = System.Drawing.Color.Navy
        Me.lblTNR.Location = New System.Drawing.Point(15, 201)
        Me.lblTNR.Name = "lblTNR"
        Me.lblTNR.Size = New System.Drawing.Size(190, 16)
        Me.lblTNR.TabIndex = 21
        Me.lblTNR.Text = "Total Number of Records:"
        '
        'cmbFollowup
        '
        Me.cmbFollowup.FormattingEnabled = True
        Me.cmbFollowup.Location = New System.Drawing.Point(597, 66)
        Me.cmbFollowup.Name = "cmbFollowup"
        Me.cmbFollowup.Size = New System.Drawing.Size(414, 21)
        Me.cmbFollowup.TabIndex = 20
        '
        'txtFollowup
        '
        Me.txtFollowup.Location = New System.Drawing.Point(597, 93)
        Me.txtFollowup.Multiline = True
        Me.txtFollowup.Name = "txtFollowup"
        Me.txtFollowup.Size = New System.Drawing.Size(414, 102)
        Me.txtFollowup.TabIndex = 19
        '
        'lblFollowup
        '
        Me.lblFollowup.AutoSize = True
        Me.lblFollowup.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFollowup.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblFollowup.Location = New System.Drawing.Point(705, 47)
        Me.lblFollowup.Name = "lblFollowup"
        Me.lblFollowup.Size = New System.Drawing.Size(217, 16)
        Me.lblFollowup.TabIndex = 18
        Me.lblFollowup.Text = "Select the Followup Remarks"
        '
        'lblTBF
        '
        Me.lblTBF.AutoSize = True
        Me.lblTBF.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTBF.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblTBF.Location = New System.Drawing.Point(246, 44)
        Me.lblTBF.Name = "lblTBF"
        Me.lblTBF.Size = New System.Drawing.Size(116, 16)
        Me.lblTBF.TabIndex = 17
        Me.lblTBF.Text = "To be Followed"
        '
        'DataGrid2
        '
        Me.DataGrid2.AllowUserToAddRows = False
        Me.DataGrid2.AllowUserToDeleteRows = False
        Me.DataGrid2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGrid2.Location = New System.Drawing.Point(7, 66)
        Me.DataGrid2.Name = "DataGrid2"
        Me.DataGrid2.ReadOnly = True
        Me.DataGrid2.Size = New System.Drawing.Size(584, 129)
        Me.DataGrid2.TabIndex = 16
        '
        'txtMP
        '
        Me.txtMP.Location = New System.Drawing.Point(913, 21)
        Me.txtMP.Name = "txtMP"
        Me.txtMP.Size = New System.Drawing.Size(98, 20)
        Me.txtMP.TabIndex = 15
        '
        'lblMP
        '
        Me.lblMP.AutoSize = True
        Me.lblMP.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMP.Location = New System.Drawing.Point(917, 5)
        Me.lblMP.Name = "lblMP"
        Me.lblMP.Size = New System.Drawing.Size(96, 13)
        Me.lblMP.TabIndex = 14
        Me.lblMP.Text = "Mother Phone"
        '
        'txtMM
        '
        Me.txtMM.Location = New System.Drawing.Point(809, 21)
        Me.txtMM.Name = "txtMM"
        Me.txtMM.Size = New System.Drawing.Size(98, 20)
        Me.txtMM.TabIndex = 13
        '
        'lblMM
        '
        Me.lblMM.AutoSize = True
        Me.lblMM.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMM.Location = New System.Drawing.Point(811, 5)
        Me.lblMM.Name = "lblMM"
        Me.lblMM.Size = New System.Drawing.Size(98, 13)
        Me.lblMM.TabIndex = 12
        Me.lblMM.Text = "Mother Mobile"
        '
        'txtFP
        '
        Me.txtFP.Location = New System.Drawing.Point(701, 21)
        Me.txtFP.Name = "txtFP"
        Me.txtFP.Size = New System.Drawing.Size(98, 20)
        Me.txtFP.TabIndex = 11
        '
        'lblFP
        '
        Me.lblFP.AutoSize = True
        Me.lblFP.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFP.Location = New System.Drawing.Point(705, 5)
        Me.lblFP.Name = "lblFP"
        Me.lblFP.Size = New System.Drawing.Size(94, 13)
        Me.lblFP.TabIndex = 10
        Me.lblFP.Text = "Father Phone"
        '
        'txtFMN
        '
        Me.txtFMN.Location = New System.Drawing.Point(597, 21)
        Me.txtFMN.Name = "txtFMN"
        Me.txtFMN.Size = New System.Drawing.Size(98, 20)
        Me.txtFMN.TabIndex = 9
        '
        'lblFMN
        '
        Me.lblFMN.AutoSize = True
        Me.lblFMN.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFMN.Location = New System.Drawing.Point(599, 5)
        Me.lblFMN.Name = "lblFMN"
        Me.lblFMN.Size = New System.Drawing.Size(96, 13)
        Me.lblFMN.TabIndex = 8
        Me.lblFMN.Text = "Father Mobile"
        '
        'txtSMN
        '
        Me.txtSMN.Location = New System.Drawing.Point(493, 21)
        Me.txtSMN.Name = "txtSMN"
        Me.txtSMN.Size = New System.Drawing.Size(98, 20)
        Me.txtSMN.TabIndex = 7
        '
        'lblSMN
        '
        Me.lblSMN.AutoSize = True
        Me.lblSMN.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSMN.Location = New System.Drawing.Point(490, 5)
        Me.lblSMN.Name = "lblSMN"
        Me.lblSMN.Size = New System.Drawing.Size(103, 13)
        Me.lblSMN.TabIndex = 6
        Me.lblSMN.Text = "Student Mobile"
        '
        'txtFN
        '
        Me.txtFN.Location = New System.Drawing.Point(293, 21)
        Me.txtFN.Name = "txtFN"
        Me.txtFN.Size = New System.Drawing.Size(194, 20)
        Me.txtFN.TabIndex = 5
        '
        'lblFN
        '
        Me.lblFN.AutoSize = True
        Me.lblFN.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFN.Location = New System.Drawing.Point(342, 5)
        Me.lblFN.Name = "lblFN"
        Me.lblFN.Size = New System.Drawing.Size(91, 13)
        Me.lblFN.TabIndex = 4
        Me.lblFN.Text = "Father Name"
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(132, 21)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(155, 20)
        Me.txtName.TabIndex = 3
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.Location = New System.Drawing.Point(158, 5)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(98, 13)
        Me.lblName.TabIndex = 2
        Me.lblName.Text = "Student Name"
        '
        'txtENo
        '
        Me.txtENo.Location = New System.Drawing.Point(7, 21)
        Me.txtENo.Name = "txtENo"
        Me.txtENo.Size = New System.Drawing.Size(119, 20)
        Me.txtENo.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(17, 5)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(99, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Enrollment No"
        '
        'FollowUpStud
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Maroon
        Me.ClientSize = New System.Drawing.Size(1028, 746)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.txtMoveCnt)
        Me.Controls.Add(Me.lblMoveCnt)
        Me.Controls.Add(Me.cmbENo)
        Me.Controls.Add(Me.lblENo)
        Me.Controls.Add(Me.GB1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FollowUpStud"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "FollowUp - Enrollmentwise"
        Me.GB1.ResumeLayout(False)
        Me.GB1.PerformLayout()
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGrid4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.DataGrid3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.DataGrid2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GB1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbCC As System.Windows.Forms.ComboBox
    Friend WithEvents lblCC As System.Windows.Forms.Label
    Friend WithEvents cmdClear As System.Windows.Forms.Button
    Friend WithEvents cmdStart As System.Windows.Forms.Button
    Friend WithEvents lblBat As System.Windows.Forms.Label
    Friend WithEvents lblNote As System.Windows.Forms.Label
    Friend WithEvents lblCnt As System.Windows.Forms.Label
    Friend WithEvents lblCntNo As System.Windows.Forms.Label
    Friend WithEvents lblAlreadyCnt As System.Windows.Forms.Label
    Friend WithEvents lblAlreadyBat As System.Windows.Forms.Label
    Friend WithEvents DataGrid1 As System.Windows.Forms.DataGridView
    Friend WithEvents lblSelect As System.Windows.Forms.Label
    Friend WithEvents DataGrid4 As System.Windows.Forms.DataGridView
    Friend WithEvents lblAlready As System.Windows.Forms.Label
    Friend WithEvents cmdProceed As System.Windows.Forms.Button
    Friend WithEvents txtClassDat As System.Windows.Forms.TextBox
    Friend WithEvents Calendar1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblClassDat As System.Windows.Forms.Label
    Friend WithEvents lblENo As System.Windows.Forms.Label
    Friend WithEvents cmbENo As System.Windows.Forms.ComboBox
    Friend WithEvents lblMoveCnt As System.Windows.Forms.Label
    Friend WithEvents txtMoveCnt As System.Windows.Forms.TextBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents lblPreviousHistory As System.Windows.Forms.Label
    Friend WithEvents DataGrid3 As System.Windows.Forms.DataGridView
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents cmdUpdate As System.Windows.Forms.Button
    Friend WithEvents lblBL As System.Windows.Forms.Label
    Friend WithEvents lblCntAbsent As System.Windows.Forms.Label
    Friend WithEvents lblTNR As System.Windows.Forms.Label
    Friend WithEvents cmbFollowup As System.Windows.Forms.ComboBox
    Friend WithEvents txtFollowup As System.Windows.Forms.TextBox
    Friend WithEvents lblFollowup As System.Windows.Forms.Label
    Friend WithEvents lblTBF As System.Windows.Forms.Label
    Friend WithEvents DataGrid2 As System.Windows.Forms.DataGridView
    Friend WithEvents txtMP As System.Windows.Forms.TextBox
    Friend WithEvents lblMP As System.Windows.Forms.Label
    Friend WithEvents txtMM As System.Windows.Forms.TextBox
    Friend WithEvents lblMM As System.Windows.Forms.Label
    Friend WithEvents txtFP As System.Windows.Forms.TextBox
    Friend WithEvents lblFP As System.Windows.Forms.Label
    Friend WithEvents txtFMN As System.Windows.Forms.TextBox
    Friend WithEvents lblFMN As System.Windows.Forms.Label
    Friend WithEvents txtSMN As System.Windows.Forms.TextBox
    Friend WithEvents lblSMN As System.Windows.Forms.Label
    Friend WithEvents txtFN As System.Windows.Forms.TextBox
    Friend WithEvents lblFN As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents txtENo As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblHistoryCnt As System.Windows.Forms.Label
    Friend WithEvents lblAbsentHistory As System.Windows.Forms.Label
End Class
