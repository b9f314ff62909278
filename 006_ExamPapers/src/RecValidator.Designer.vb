<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RecValidator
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
        Me.GB3 = New System.Windows.Forms.GroupBox()
        Me.txtDisc = New System.Windows.Forms.TextBox()
        Me.lblDisc = New System.Windows.Forms.Label()
        Me.OptN = New System.Windows.Forms.RadioButton()
        Me.OptY = New System.Windows.Forms.RadioButton()
        Me.lblPap = New System.Windows.Forms.Label()
        Me.DatSub = New System.Windows.Forms.DateTimePicker()
        Me.cmdUpdate = New System.Windows.Forms.Button()
        Me.txtDatSub = New System.Windows.Forms.TextBox()
        Me.lblSubmit = New System.Windows.Forms.Label()
        Me.GB1 = New System.Windows.Forms.GroupBox()
        Me.cmdShow = New System.Windows.Forms.Button()
        Me.txtAID = New System.Windows.Forms.TextBox()
        Me.lblAID = New System.Windows.Forms.Label()
        Me.GB2 = New System.Windows.Forms.GroupBox()
        Me.txtSub = New System.Windows.Forms.TextBox()
        Me.txtCls = New System.Windows.Forms.TextBox()
        Me.txtCC = New System.Windows.Forms.TextBox()
        Me.txtPrT = New System.Windows.Forms.TextBox()
        Me.lblPrT = New System.Windows.Forms.Label()
        Me.txtVD = New System.Windows.Forms.TextBox()
        Me.lblVD = New System.Windows.Forms.Label()
        Me.txtAD = New System.Windows.Forms.TextBox()
        Me.lblAD = New System.Windows.Forms.Label()
        Me.txtSDE = New System.Windows.Forms.TextBox()
        Me.SDE = New System.Windows.Forms.DateTimePicker()
        Me.lblSDE = New System.Windows.Forms.Label()
        Me.txtDOI = New System.Windows.Forms.TextBox()
        Me.DOI = New System.Windows.Forms.DateTimePicker()
        Me.lblDOI = New System.Windows.Forms.Label()
        Me.txtADOSV = New System.Windows.Forms.TextBox()
        Me.ADOSV = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtDDOSV = New System.Windows.Forms.TextBox()
        Me.DDOSV = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtDAV = New System.Windows.Forms.TextBox()
        Me.DAV = New System.Windows.Forms.DateTimePicker()
        Me.lblDAV = New System.Windows.Forms.Label()
        Me.txtDAA = New System.Windows.Forms.TextBox()
        Me.DAA = New System.Windows.Forms.DateTimePicker()
        Me.lblDAA = New System.Windows.Forms.Label()
        Me.txtVal = New System.Windows.Forms.TextBox()
        Me.lblVal = New System.Windows.Forms.Label()
        Me.txtADOS = New System.Windows.Forms.TextBox()
        Me.ADOS = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtDDOS = New System.Windows.Forms.TextBox()
        Me.DDOS = New System.Windows.Forms.DateTimePicker()
        Me.lblDDOS = New System.Windows.Forms.Label()
        Me.txtAut = New System.Windows.Forms.TextBox()
        Me.lblAut = New System.Windows.Forms.Label()
        Me.lblSub = New System.Windows.Forms.Label()
        Me.txtTN = New System.Windows.Forms.TextBox()
        Me.lblTN = New System.Windows.Forms.Label()
        Me.txtPT = New System.Windows.Forms.TextBox()
        Me.lblPT = New System.Windows.Forms.Label()
        Me.lblCls = New System.Windows.Forms.Label()
        Me.txtBL = New System.Windows.Forms.TextBox()
        Me.lblBL = New System.Windows.Forms.Label()
        Me.lblCC = New System.Windows.Forms.Label()
        Me.GB3.SuspendLayout()
        Me.GB1.SuspendLayout()
        Me.GB2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GB3
        '
        Me.GB3.BackColor = System.Drawing.Color.Maroon
        Me.GB3.Controls.Add(Me.txtDisc)
        Me.GB3.Controls.Add(Me.lblDisc)
        Me.GB3.Controls.Add(Me.OptN)
        Me.GB3.Controls.Add(Me.OptY)
        Me.GB3.Controls.Add(Me.lblPap)
        Me.GB3.Controls.Add(Me.DatSub)
        Me.GB3.Controls.Add(Me.cmdUpdate)
        Me.GB3.Controls.Add(Me.txtDatSub)
        Me.GB3.Controls.Add(Me.lblSubmit)
        Me.GB3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GB3.ForeColor = System.Drawing.Color.Lime
        Me.GB3.Location = New System.Drawing.Point(1, 310)
        Me.GB3.Name = "GB3"
        Me.GB3.Size = New System.Drawing.Size(731, 139)
        Me.GB3.TabIndex = 25
        Me.GB3.TabStop = False
        Me.GB3.Text = "Receivings - Validator - Update"
        '
        'txtDisc
        '
        Me.txtDisc.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDisc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDisc.Location = New System.Drawing.Point(173, 52)
        Me.txtDisc.Multiline = True
        Me.txtDisc.Name = "txtDisc"
        Me.txtDisc.Size = New System.Drawing.Size(548, 45)
        Me.txtDisc.TabIndex = 5
        '
        'lblDisc
        '
        Me.lblDisc.AutoSize = True
        Me.lblDisc.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDisc.ForeColor = System.Drawing.Color.White
        Me.lblDisc.Location = New System.Drawing.Point(9, 66)
        Me.lblDisc.Name = "lblDisc"
        Me.lblDisc.Size = New System.Drawing.Size(162, 14)
        Me.lblDisc.TabIndex = 70
        Me.lblDisc.Text = "If No, What discrepancies"
        '
        'OptN
        '
        Me.OptN.AutoSize = True
        Me.OptN.Location = New System.Drawing.Point(675, 26)
        Me.OptN.Name = "OptN"
        Me.OptN.Size = New System.Drawing.Size(46, 20)
        Me.OptN.TabIndex = 4
        Me.OptN.TabStop = True
        Me.OptN.Text = "No"
        Me.OptN.UseVisualStyleBackColor = True
        '
        'OptY
        '
        Me.OptY.AutoSize = True
        Me.OptY.Location = New System.Drawing.Point(594, 24)
        Me.OptY.Name = "OptY"
        Me.OptY.Size = New System.Drawing.Size(53, 20)
        Me.OptY.TabIndex = 3
        Me.OptY.TabStop = True
        Me.OptY.Text = "Yes"
        Me.OptY.UseVisualStyleBackColor = True
        '
        'lblPap
        '
        Me.lblPap.AutoSize = True
        Me.lblPap.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPap.ForeColor = System.Drawing.Color.White
        Me.lblPap.Location = New System.Drawing.Point(352, 28)
        Me.lblPap.Name = "lblPap"
        Me.lblPap.Size = New System.Drawing.Size(214, 14)
        Me.lblPap.TabIndex = 67
        Me.lblPap.Text = "Is paper completed in all aspects?"
        '
        'DatSub
        '
        Me.DatSub.Location = New System.Drawing.Point(322, 24)
        Me.DatSub.Name = "DatSub"
        Me.DatSub.Size = New System.Drawing.Size(19, 22)
        Me.DatSub.TabIndex = 66
        '
        'cmdUpdate
        '
        Me.cmdUpdate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUpdate.ForeColor = System.Drawing.Color.Maroon
        Me.cmdUpdate.Location = New System.Drawing.Point(348, 103)
        Me.cmdUpdate.Name = "cmdUpdate"
        Me.cmdUpdate.Size = New System.Drawing.Size(95, 22)
        Me.cmdUpdate.TabIndex = 6
        Me.cmdUpdate.Text = "Update"
        Me.cmdUpdate.UseVisualStyleBackColor = True
        '
        'txtDatSub
        '
        Me.txtDatSub.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDatSub.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDatSub.Location = New System.Drawing.Point(173, 24)
        Me.txtDatSub.Name = "txtDatSub"
        Me.txtDatSub.ReadOnly = True
        Me.txtDatSub.Size = New System.Drawing.Size(149, 22)
        Me.txtDatSub.TabIndex = 2
        '
        'lblSubmit
        '
        Me.lblSubmit.AutoSize = True
        Me.lblSubmit.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSubmit.ForeColor = System.Drawing.Color.White
        Me.lblSubmit.Location = New System.Drawing.Point(9, 28)
        Me.lblSubmit.Name = "lblSubmit"
        Me.lblSubmit.Size = New System.Drawing.Size(162, 14)
        Me.lblSubmit.TabIndex = 63
        Me.lblSubmit.Text = "Submitted On (Validator)"
        '
        'GB1
        '
        Me.GB1.BackColor = System.Drawing.Color.Maroon
        Me.GB1.Controls.Add(Me.cmdShow)
        Me.GB1.Controls.Add(Me.txtAID)
        Me.GB1.Controls.Add(Me.lblAID)
        Me.GB1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GB1.ForeColor = System.Drawing.Color.Yellow
        Me.GB1.Location = New System.Drawing.Point(1, 0)
        Me.GB1.Name = "GB1"
        Me.GB1.Size = New System.Drawing.Size(731, 47)
        Me.GB1.TabIndex = 24
        Me.GB1.TabStop = False
        Me.GB1.Text = "Receivings - Validator"
        '
        'cmdShow
        '
        Me.cmdShow.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdShow.ForeColor = System.Drawing.Color.Maroon
        Me.cmdShow.Location = New System.Drawing.Point(451, 16)
        Me.cmdShow.Name = "cmdShow"
        Me.cmdShow.Size = New System.Drawing.Size(95, 22)
        Me.cmdShow.TabIndex = 1
        Me.cmdShow.Text = "Show"
        Me.cmdShow.UseVisualStyleBackColor = True
        '
        'txtAID
        '
        Me.txtAID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAID.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAID.Location = New System.Drawing.Point(375, 16)
        Me.txtAID.Name = "txtAID"
        Me.txtAID.Size = New System.Drawing.Size(70, 22)
        Me.txtAID.TabIndex = 0
        '
        'lblAID
        '
        Me.lblAID.AutoSize = True
        Me.lblAID.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAID.ForeColor = System.Drawing.Color.White
        Me.lblAID.Location = New System.Drawing.Point(221, 18)
        Me.lblAID.Name = "lblAID"
        Me.lblAID.Size = New System.Drawing.Size(148, 14)
        Me.lblAID.TabIndex = 63
        Me.lblAID.Text = "Enter the Allotment ID"
        '
        'GB2
        '
        Me.GB2.BackColor = System.Drawing.Color.Maroon
        Me.GB2.Controls.Add(Me.txtSub)
        Me.GB2.Controls.Add(Me.txtCls)
        Me.GB2.Controls.Add(Me.txtCC)
        Me.GB2.Controls.Add(Me.txtPrT)
        Me.GB2.Controls.Add(Me.lblPrT)
        Me.GB2.Controls.Add(Me.txtVD)
        Me.GB2.Controls.Add(Me.lblVD)
        Me.GB2.Controls.Add(Me.txtAD)
        Me.GB2.Controls.Add(Me.lblAD)
        Me.GB2.Controls.Add(Me.txtSDE)
        Me.GB2.Controls.Add(Me.SDE)
        Me.GB2.Controls.Add(Me.lblSDE)
        Me.GB2.Controls.Add(Me.txtDOI)
        Me.GB2.Controls.Add(Me.DOI)
        Me.GB2.Controls.Add(Me.lblDOI)
        Me.GB2.Controls.Add(Me.txtADOSV)
        Me.GB2.Controls.Add(Me.ADOSV)
        Me.GB2.Controls.Add(Me.Label2)
        Me.GB2.Controls.Add(Me.txtDDOSV)
        Me.GB2.Controls.Add(Me.DDOSV)
        Me.GB2.Controls.Add(Me.Label3)
        Me.GB2.Controls.Add(Me.txtDAV)
        Me.GB2.Controls.Add(Me.DAV)
        Me.GB2.Controls.Add(Me.lblDAV)
        Me.GB2.Controls.Add(Me.txtDAA)
        Me.GB2.Controls.Add(Me.DAA)
        Me.GB2.Controls.Add(Me.lblDAA)
        Me.GB2.Controls.Add(Me.txtVal)
        Me.GB2.Controls.Add(Me.lblVal)
        Me.GB2.Controls.Add(Me.txtADOS)
        Me.GB2.Controls.Add(Me.ADOS)
        Me.GB2.Controls.Add(Me.Label1)
        Me.GB2.Controls.Add(Me.txtDDOS)
        Me.GB2.Controls.Add(Me.DDOS)
        Me.GB2.Controls.Add(Me.lblDDOS)
        Me.GB2.Controls.Add(Me.txtAut)
        Me.GB2.Controls.Add(Me.lblAut)
        Me.GB2.Controls.Add(Me.lblSub)
        Me.GB2.Controls.Add(Me.txtTN)
        Me.GB2.Controls.Add(Me.lblTN)
        Me.GB2.Controls.Add(Me.txtPT)
        Me.GB2.Controls.Add(Me.lblPT)
        Me.GB2.Controls.Add(Me.lblCls)
        Me.GB2.Controls.Add(Me.txtBL)
        Me.GB2.Controls.Add(Me.lblBL)
        Me.GB2.Controls.Add(Me.lblCC)
        Me.GB2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GB2.ForeColor = System.Drawing.Color.Lime
        Me.GB2.Location = New System.Drawing.Point(1, 53)
        Me.GB2.Name = "GB2"
        Me.GB2.Size = New System.Drawing.Size(731, 256)
        Me.GB2.TabIndex = 23
        Me.GB2.TabStop = False
        Me.GB2.Text = "Receivings - Validator - Details"
        '
        'txtSub
        '
        Me.txtSub.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSub.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSub.Location = New System.Drawing.Point(236, 60)
        Me.txtSub.Name = "txtSub"
        Me.txtSub.Size = New System.Drawing.Size(105, 22)
        Me.txtSub.TabIndex = 64
        '
        'txtCls
        '
        Me.txtCls.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCls.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCls.Location = New System.Drawing.Point(404, 30)
        Me.txtCls.MaxLength = 2
        Me.txtCls.Name = "txtCls"
        Me.txtCls.Size = New System.Drawing.Size(37, 22)
        Me.txtCls.TabIndex = 63
        '
        'txtCC
        '
        Me.txtCC.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCC.Location = New System.Drawing.Point(96, 30)
        Me.txtCC.Name = "txtCC"
        Me.txtCC.Size = New System.Drawing.Size(70, 22)
        Me.txtCC.TabIndex = 62
        '
        'txtPrT
        '
        Me.txtPrT.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPrT.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrT.Location = New System.Drawing.Point(96, 60)
        Me.txtPrT.Name = "txtPrT"
        Me.txtPrT.Size = New System.Drawing.Size(70, 22)
        Me.txtPrT.TabIndex = 5
        '
        'lblPrT
        '
        Me.lblPrT.AutoSize = True
        Me.lblPrT.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrT.ForeColor = System.Drawing.Color.White
        Me.lblPrT.Location = New System.Drawing.Point(6, 64)
        Me.lblPrT.Name = "lblPrT"
        Me.lblPrT.Size = New System.Drawing.Size(92, 14)
        Me.lblPrT.TabIndex = 61
        Me.lblPrT.Text = "Program Type"
        '
        'txtVD
        '
        Me.txtVD.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtVD.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVD.Location = New System.Drawing.Point(173, 229)
        Me.txtVD.Multiline = True
        Me.txtVD.Name = "txtVD"
        Me.txtVD.Size = New System.Drawing.Size(548, 22)
        Me.txtVD.TabIndex = 18
        '
        'lblVD
        '
        Me.lblVD.AutoSize = True
        Me.lblVD.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVD.ForeColor = System.Drawing.Color.White
        Me.lblVD.Location = New System.Drawing.Point(6, 233)
        Me.lblVD.Name = "lblVD"
        Me.lblVD.Size = New System.Drawing.Size(141, 14)
        Me.lblVD.TabIndex = 59
        Me.lblVD.Text = "Validator Descriptions"
        '
        'txtAD
        '
        Me.txtAD.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAD.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAD.Location = New System.Drawing.Point(173, 201)
        Me.txtAD.Multiline = True
        Me.txtAD.Name = "txtAD"
        Me.txtAD.Size = New System.Drawing.Size(548, 22)
        Me.txtAD.TabIndex = 17
        '
        'lblAD
        '
        Me.lblAD.AutoSize = True
        Me.lblAD.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAD.ForeColor = System.Drawing.Color.White
        Me.lblAD.Location = New System.Drawing.Point(7, 205)
        Me.lblAD.Name = "lblAD"
        Me.lblAD.Size = New System.Drawing.Size(130, 14)
        Me.lblAD.TabIndex = 57
        Me.lblAD.Text = "Author Descriptions"
        '
        'txtSDE
        '
        Me.txtSDE.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSDE.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSDE.Location = New System.Drawing.Point(532, 172)
        Me.txtSDE.Name = "txtSDE"
        Me.txtSDE.Size = New System.Drawing.Size(173, 22)
        Me.txtSDE.TabIndex = 16
        '
        'SDE
        '
        Me.SDE.Location = New System.Drawing.Point(703, 172)
        Me.SDE.Name = "SDE"
        Me.SDE.Size = New System.Drawing.Size(19, 22)
        Me.SDE.TabIndex = 55
        '
        'lblSDE
        '
        Me.lblSDE.AutoSize = True
        Me.lblSDE.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSDE.ForeColor = System.Drawing.Color.White
        Me.lblSDE.Location = New System.Drawing.Point(348, 176)
        Me.lblSDE.Name = "lblSDE"
        Me.lblSDE.Size = New System.Drawing.Size(149, 14)
        Me.lblSDE.TabIndex = 54
        Me.lblSDE.Text = "Schedule Date Of Exam"
        '
        'txtDOI
        '
        Me.txtDOI.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDOI.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDOI.Location = New System.Drawing.Point(532, 144)
        Me.txtDOI.Name = "txtDOI"
        Me.txtDOI.Size = New System.Drawing.Size(173, 22)
        Me.txtDOI.TabIndex = 14
        '
        'DOI
        '
        Me.DOI.Location = New System.Drawing.Point(703, 144)
        Me.DOI.Name = "DOI"
        Me.DOI.Size = New System.Drawing.Size(19, 22)
        Me.DOI.TabIndex = 52
        '
        'lblDOI
        '
        Me.lblDOI.AutoSize = True
        Me.lblDOI.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDOI.ForeColor = System.Drawing.Color.White
        Me.lblDOI.Location = New System.Drawing.Point(348, 148)
        Me.lblDOI.Name = "lblDOI"
        Me.lblDOI.Size = New System.Drawing.Size(95, 14)
        Me.lblDOI.TabIndex = 51
        Me.lblDOI.Text = "Date Of Insert"
        '
        'txtADOSV
        '
        Me.txtADOSV.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtADOSV.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtADOSV.Location = New System.Drawing.Point(173, 172)
        Me.txtADOSV.Name = "txtADOSV"
        Me.txtADOSV.Size = New System.Drawing.Size(149, 22)
        Me.txtADOSV.TabIndex = 15
        '
        'ADOSV
        '
        Me.ADOSV.Location = New System.Drawing.Point(322, 172)
        Me.ADOSV.Name = "ADOSV"
        Me.ADOSV.Size = New System.Drawing.Size(19, 22)
        Me.ADOSV.TabIndex = 49
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(6, 176)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(157, 14)
        Me.Label2.TabIndex = 48
        Me.Label2.Text = "Act Dat Of Submission V"
        '
        'txtDDOSV
        '
        Me.txtDDOSV.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDDOSV.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDDOSV.Location = New System.Drawing.Point(173, 144)
        Me.txtDDOSV.Name = "txtDDOSV"
        Me.txtDDOSV.Size = New System.Drawing.Size(149, 22)
        Me.txtDDOSV.TabIndex = 13
        '
        'DDOSV
        '
        Me.DDOSV.Location = New System.Drawing.Point(322, 144)
        Me.DDOSV.Name = "DDOSV"
        Me.DDOSV.Size = New System.Drawing.Size(19, 22)
        Me.DDOSV.TabIndex = 46
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(6, 148)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(160, 14)
        Me.Label3.TabIndex = 45
        Me.Label3.Text = "Due Dat Of Submission V"
        '
        'txtDAV
        '
        Me.txtDAV.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDAV.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDAV.Location = New System.Drawing.Point(532, 116)
        Me.txtDAV.Name = "txtDAV"
        Me.txtDAV.Size = New System.Drawing.Size(173, 22)
        Me.txtDAV.TabIndex = 12
        '
        'DAV
        '
        Me.DAV.Location = New System.Drawing.Point(703, 116)
        Me.DAV.Name = "DAV"
        Me.DAV.Size = New System.Drawing.Size(19, 22)
        Me.DAV.TabIndex = 43
        '
        'lblDAV
        '
        Me.lblDAV.AutoSize = True
        Me.lblDAV.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDAV.ForeColor = System.Drawing.Color.White
        Me.lblDAV.Location = New System.Drawing.Point(348, 120)
        Me.lblDAV.Name = "lblDAV"
        Me.lblDAV.Size = New System.Drawing.Size(171, 14)
        Me.lblDAV.TabIndex = 42
        Me.lblDAV.Text = "Dat Of Allotment Validator"
        '
        'txtDAA
        '
        Me.txtDAA.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDAA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDAA.Location = New System.Drawing.Point(532, 88)
        Me.txtDAA.Name = "txtDAA"
        Me.txtDAA.Size = New System.Drawing.Size(173, 22)
        Me.txtDAA.TabIndex = 10
        '
        'DAA
        '
        Me.DAA.Location = New System.Drawing.Point(703, 88)
        Me.DAA.Name = "DAA"
        Me.DAA.Size = New System.Drawing.Size(19, 22)
        Me.DAA.TabIndex = 40
        '
        'lblDAA
        '
        Me.lblDAA.AutoSize = True
        Me.lblDAA.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDAA.ForeColor = System.Drawing.Color.White
        Me.lblDAA.Location = New System.Drawing.Point(348, 92)
        Me.lblDAA.Name = "lblDAA"
        Me.lblDAA.Size = New System.Drawing.Size(160, 14)
        Me.lblDAA.TabIndex = 39
        Me.lblDAA.Text = "Dat Of Allotment Author"
        '
        'txtVal
        '
        Me.txtVal.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtVal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVal.Location = New System.Drawing.Point(616, 60)
        Me.txtVal.Name = "txtVal"
        Me.txtVal.Size = New System.Drawing.Size(106, 22)
        Me.txtVal.TabIndex = 8
        '
        'lblVal
        '
        Me.lblVal.AutoSize = True
        Me.lblVal.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVal.ForeColor = System.Drawing.Color.White
        Me.lblVal.Location = New System.Drawing.Point(536, 64)
        Me.lblVal.Name = "lblVal"
        Me.lblVal.Size = New System.Drawing.Size(62, 14)
        Me.lblVal.TabIndex = 37
        Me.lblVal.Text = "Validator"
        '
        'txtADOS
        '
        Me.txtADOS.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtADOS.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtADOS.Location = New System.Drawing.Point(173, 116)
        Me.txtADOS.Name = "txtADOS"
        Me.txtADOS.Size = New System.Drawing.Size(149, 22)
        Me.txtADOS.TabIndex = 11
        '
        'ADOS
        '
        Me.ADOS.Location = New System.Drawing.Point(322, 116)
        Me.ADOS.Name = "ADOS"
        Me.ADOS.Size = New System.Drawing.Size(19, 22)
        Me.ADOS.TabIndex = 35
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(6, 120)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(170, 14)
        Me.Label1.TabIndex = 34
        Me.Label1.Text = "Actual Date Of Submission"
        '
        'txtDDOS
        '
        Me.txtDDOS.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDDOS.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDDOS.Location = New System.Drawing.Point(173, 88)
        Me.txtDDOS.Name = "txtDDOS"
        Me.txtDDOS.Size = New System.Drawing.Size(149, 22)
        Me.txtDDOS.TabIndex = 9
        '
        'DDOS
        '
        Me.DDOS.Location = New System.Drawing.Point(322, 88)
        Me.DDOS.Name = "DDOS"
        Me.DDOS.Size = New System.Drawing.Size(19, 22)
        Me.DDOS.TabIndex = 32
        '
        'lblDDOS
        '
        Me.lblDDOS.AutoSize = True
        Me.lblDDOS.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDDOS.ForeColor = System.Drawing.Color.White
        Me.lblDDOS.Location = New System.Drawing.Point(6, 92)
        Me.lblDDOS.Name = "lblDDOS"
        Me.lblDDOS.Size = New System.Drawing.Size(155, 14)
        Me.lblDDOS.TabIndex = 31
        Me.lblDDOS.Text = "Due Date Of Submission"
        '
        'txtAut
        '
        Me.txtAut.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAut.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAut.Location = New System.Drawing.Point(404, 60)
        Me.txtAut.Name = "txtAut"
        Me.txtAut.Size = New System.Drawing.Size(126, 22)
        Me.txtAut.TabIndex = 7
        '
        'lblAut
        '
        Me.lblAut.AutoSize = True
        Me.lblAut.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAut.ForeColor = System.Drawing.Color.White
        Me.lblAut.Location = New System.Drawing.Point(347, 64)
        Me.lblAut.Name = "lblAut"
        Me.lblAut.Size = New System.Drawing.Size(51, 14)
        Me.lblAut.TabIndex = 29
        Me.lblAut.Text = "Author"
        '
        'lblSub
        '
        Me.lblSub.AutoSize = True
        Me.lblSub.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSub.ForeColor = System.Drawing.Color.White
        Me.lblSub.Location = New System.Drawing.Point(170, 64)
        Me.lblSub.Name = "lblSub"
        Me.lblSub.Size = New System.Drawing.Size(54, 14)
        Me.lblSub.TabIndex = 27
        Me.lblSub.Text = "Subject"
        '
        'txtTN
        '
        Me.txtTN.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTN.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTN.Location = New System.Drawing.Point(500, 30)
        Me.txtTN.MaxLength = 2
        Me.txtTN.Name = "txtTN"
        Me.txtTN.Size = New System.Drawing.Size(30, 22)
        Me.txtTN.TabIndex = 3
        '
        'lblTN
        '
        Me.lblTN.AutoSize = True
        Me.lblTN.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTN.ForeColor = System.Drawing.Color.White
        Me.lblTN.Location = New System.Drawing.Point(443, 34)
        Me.lblTN.Name = "lblTN"
        Me.lblTN.Size = New System.Drawing.Size(53, 14)
        Me.lblTN.TabIndex = 25
        Me.lblTN.Text = "Test No"
        '
        'txtPT
        '
        Me.txtPT.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPT.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPT.Location = New System.Drawing.Point(616, 30)
        Me.txtPT.Name = "txtPT"
        Me.txtPT.Size = New System.Drawing.Size(106, 22)
        Me.txtPT.TabIndex = 4
        '
        'lblPT
        '
        Me.lblPT.AutoSize = True
        Me.lblPT.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPT.ForeColor = System.Drawing.Color.White
        Me.lblPT.Location = New System.Drawing.Point(536, 34)
        Me.lblPT.Name = "lblPT"
        Me.lblPT.Size = New System.Drawing.Size(75, 14)
        Me.lblPT.TabIndex = 23
        Me.lblPT.Text = "Paper Type"
        '
        'lblCls
        '
        Me.lblCls.AutoSize = True
        Me.lblCls.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCls.ForeColor = System.Drawing.Color.White
        Me.lblCls.Location = New System.Drawing.Point(347, 34)
        Me.lblCls.Name = "lblCls"
        Me.lblCls.Size = New System.Drawing.Size(37, 14)
        Me.lblCls.TabIndex = 20
        Me.lblCls.Text = "Class"
        '
        'txtBL
        '
        Me.txtBL.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtBL.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBL.Location = New System.Drawing.Point(236, 30)
        Me.txtBL.Name = "txtBL"
        Me.txtBL.Size = New System.Drawing.Size(105, 22)
        Me.txtBL.TabIndex = 1
        '
        'lblBL
        '
        Me.lblBL.AutoSize = True
        Me.lblBL.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBL.ForeColor = System.Drawing.Color.White
        Me.lblBL.Location = New System.Drawing.Point(170, 34)
        Me.lblBL.Name = "lblBL"
        Me.lblBL.Size = New System.Drawing.Size(67, 14)
        Me.lblBL.TabIndex = 18
        Me.lblBL.Text = "Batch Lot"
        '
        'lblCC
        '
        Me.lblCC.AutoSize = True
        Me.lblCC.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCC.ForeColor = System.Drawing.Color.White
        Me.lblCC.Location = New System.Drawing.Point(6, 34)
        Me.lblCC.Name = "lblCC"
        Me.lblCC.Size = New System.Drawing.Size(83, 14)
        Me.lblCC.TabIndex = 16
        Me.lblCC.Text = "Centre Code"
        '
        'RecValidator
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(735, 457)
        Me.Controls.Add(Me.GB3)
        Me.Controls.Add(Me.GB1)
        Me.Controls.Add(Me.GB2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "RecValidator"
        Me.Text = "RecValidator"
        Me.GB3.ResumeLayout(False)
        Me.GB3.PerformLayout()
        Me.GB1.ResumeLayout(False)
        Me.GB1.PerformLayout()
        Me.GB2.ResumeLayout(False)
        Me.GB2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GB3 As System.Windows.Forms.GroupBox
    Friend WithEvents txtDisc As System.Windows.Forms.TextBox
    Friend WithEvents lblDisc As System.Windows.Forms.Label
    Friend WithEvents OptN As System.Windows.Forms.RadioButton
    Friend WithEvents OptY As System.Windows.Forms.RadioButton
    Friend WithEvents lblPap As System.Windows.Forms.Label
    Friend WithEvents DatSub As System.Windows.Forms.DateTimePicker
    Friend WithEvents cmdUpdate As System.Windows.Forms.Button
    Friend WithEvents txtDatSub As System.Windows.Forms.TextBox
    Friend WithEvents lblSubmit As System.Windows.Forms.Label
    Friend WithEvents GB1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdShow As System.Windows.Forms.Button
    Friend WithEvents txtAID As System.Windows.Forms.TextBox
    Friend WithEvents lblAID As System.Windows.Forms.Label
    Friend WithEvents GB2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtSub As System.Windows.Forms.TextBox
    Friend WithEvents txtCls As System.Windows.Forms.TextBox
    Friend WithEvents txtCC As System.Windows.Forms.TextBox
    Friend WithEvents txtPrT As System.Windows.Forms.TextBox
    Friend WithEvents lblPrT As System.Windows.Forms.Label
    Friend WithEvents txtVD As System.Windows.Forms.TextBox
    Friend WithEvents lblVD As System.Windows.Forms.Label
    Friend WithEvents txtAD As System.Windows.Forms.TextBox
    Friend WithEvents lblAD As System.Windows.Forms.Label
    Friend WithEvents txtSDE As System.Windows.Forms.TextBox
    Friend WithEvents SDE As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblSDE As System.Windows.Forms.Label
    Friend WithEvents txtDOI As System.Windows.Forms.TextBox
    Friend WithEvents DOI As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblDOI As System.Windows.Forms.Label
    Friend WithEvents txtADOSV As System.Windows.Forms.TextBox
    Friend WithEvents ADOSV As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtDDOSV As System.Windows.Forms.TextBox
    Friend WithEvents DDOSV As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtDAV As System.Windows.Forms.TextBox
    Friend WithEvents DAV As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblDAV As System.Windows.Forms.Label
    Friend WithEvents txtDAA As System.Windows.Forms.TextBox
    Friend WithEvents DAA As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblDAA As System.Windows.Forms.Label
    Friend WithEvents txtVal As System.Windows.Forms.TextBox
    Friend WithEvents lblVal As System.Windows.Forms.Label
    Friend WithEvents txtADOS As System.Windows.Forms.TextBox
    Friend WithEvents ADOS As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtDDOS As System.Windows.Forms.TextBox
    Friend WithEvents DDOS As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblDDOS As System.Windows.Forms.Label
    Friend WithEvents txtAut As System.Windows.Forms.TextBox
    Friend WithEvents lblAut As System.Windows.Forms.Label
    Friend WithEvents lblSub As System.Windows.Forms.Label
    Friend WithEvents txtTN As System.Windows.Forms.TextBox
    Friend WithEvents lblTN As System.Windows.Forms.Label
    Friend WithEvents txtPT As System.Windows.Forms.TextBox
    Friend WithEvents lblPT As System.Windows.Forms.Label
    Friend WithEvents lblCls As System.Windows.Forms.Label
    Friend WithEvents txtBL As System.Windows.Forms.TextBox
    Friend WithEvents lblBL As System.Windows.Forms.Label
    Friend WithEvents lblCC As System.Windows.Forms.Label
End Class
