<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Syllabus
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
        Me.GB1 = New System.Windows.Forms.GroupBox()
        Me.lblSub = New System.Windows.Forms.Label()
        Me.txtSub = New System.Windows.Forms.TextBox()
        Me.lblTNo = New System.Windows.Forms.Label()
        Me.txtTNo = New System.Windows.Forms.TextBox()
        Me.txtPT = New System.Windows.Forms.TextBox()
        Me.lblPT = New System.Windows.Forms.Label()
        Me.txtProgT = New System.Windows.Forms.TextBox()
        Me.lblProgT = New System.Windows.Forms.Label()
        Me.txtClass = New System.Windows.Forms.TextBox()
        Me.lblClass = New System.Windows.Forms.Label()
        Me.lblLot = New System.Windows.Forms.Label()
        Me.txtLot = New System.Windows.Forms.TextBox()
        Me.txtPPL = New System.Windows.Forms.TextBox()
        Me.lblPPL = New System.Windows.Forms.Label()
        Me.lblAllot = New System.Windows.Forms.Label()
        Me.txtID = New System.Windows.Forms.TextBox()
        Me.GB2 = New System.Windows.Forms.GroupBox()
        Me.cmbPh = New System.Windows.Forms.ListBox()
        Me.lblPh = New System.Windows.Forms.Label()
        Me.chkMid = New System.Windows.Forms.CheckBox()
        Me.chkAllSub = New System.Windows.Forms.CheckBox()
        Me.cmbSub = New System.Windows.Forms.ListBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.chkAllPh = New System.Windows.Forms.CheckBox()
        Me.cmdProceed = New System.Windows.Forms.Button()
        Me.GB3 = New System.Windows.Forms.GroupBox()
        Me.cmdSubmit = New System.Windows.Forms.Button()
        Me.chkCon = New System.Windows.Forms.CheckBox()
        Me.cmbCon = New System.Windows.Forms.ListBox()
        Me.lblConcepts = New System.Windows.Forms.Label()
        Me.chkChapAll = New System.Windows.Forms.CheckBox()
        Me.cmbChC = New System.Windows.Forms.ListBox()
        Me.lblChCode = New System.Windows.Forms.Label()
        Me.cmdProceedChap = New System.Windows.Forms.Button()
        Me.GB1.SuspendLayout()
        Me.GB2.SuspendLayout()
        Me.GB3.SuspendLayout()
        Me.SuspendLayout()
        '
        'GB1
        '
        Me.GB1.BackColor = System.Drawing.Color.Maroon
        Me.GB1.Controls.Add(Me.lblSub)
        Me.GB1.Controls.Add(Me.txtSub)
        Me.GB1.Controls.Add(Me.lblTNo)
        Me.GB1.Controls.Add(Me.txtTNo)
        Me.GB1.Controls.Add(Me.txtPT)
        Me.GB1.Controls.Add(Me.lblPT)
        Me.GB1.Controls.Add(Me.txtProgT)
        Me.GB1.Controls.Add(Me.lblProgT)
        Me.GB1.Controls.Add(Me.txtClass)
        Me.GB1.Controls.Add(Me.lblClass)
        Me.GB1.Controls.Add(Me.lblLot)
        Me.GB1.Controls.Add(Me.txtLot)
        Me.GB1.Controls.Add(Me.txtPPL)
        Me.GB1.Controls.Add(Me.lblPPL)
        Me.GB1.Controls.Add(Me.lblAllot)
        Me.GB1.Controls.Add(Me.txtID)
        Me.GB1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GB1.ForeColor = System.Drawing.Color.Yellow
        Me.GB1.Location = New System.Drawing.Point(3, 1)
        Me.GB1.Name = "GB1"
        Me.GB1.Size = New System.Drawing.Size(1023, 82)
        Me.GB1.TabIndex = 44
        Me.GB1.TabStop = False
        Me.GB1.Text = "Syllabus"
        '
        'lblSub
        '
        Me.lblSub.AutoSize = True
        Me.lblSub.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSub.ForeColor = System.Drawing.Color.White
        Me.lblSub.Location = New System.Drawing.Point(762, 56)
        Me.lblSub.Name = "lblSub"
        Me.lblSub.Size = New System.Drawing.Size(54, 14)
        Me.lblSub.TabIndex = 59
        Me.lblSub.Text = "Subject"
        '
        'txtSub
        '
        Me.txtSub.Enabled = False
        Me.txtSub.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSub.Location = New System.Drawing.Point(822, 52)
        Me.txtSub.Name = "txtSub"
        Me.txtSub.Size = New System.Drawing.Size(116, 22)
        Me.txtSub.TabIndex = 60
        '
        'lblTNo
        '
        Me.lblTNo.AutoSize = True
        Me.lblTNo.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTNo.ForeColor = System.Drawing.Color.White
        Me.lblTNo.Location = New System.Drawing.Point(598, 56)
        Me.lblTNo.Name = "lblTNo"
        Me.lblTNo.Size = New System.Drawing.Size(53, 14)
        Me.lblTNo.TabIndex = 57
        Me.lblTNo.Text = "Test No"
        '
        'txtTNo
        '
        Me.txtTNo.Enabled = False
        Me.txtTNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTNo.Location = New System.Drawing.Point(657, 52)
        Me.txtTNo.Name = "txtTNo"
        Me.txtTNo.Size = New System.Drawing.Size(99, 22)
        Me.txtTNo.TabIndex = 58
        '
        'txtPT
        '
        Me.txtPT.Enabled = False
        Me.txtPT.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPT.Location = New System.Drawing.Point(433, 52)
        Me.txtPT.Name = "txtPT"
        Me.txtPT.Size = New System.Drawing.Size(159, 22)
        Me.txtPT.TabIndex = 56
        '
        'lblPT
        '
        Me.lblPT.AutoSize = True
        Me.lblPT.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPT.ForeColor = System.Drawing.Color.White
        Me.lblPT.Location = New System.Drawing.Point(337, 52)
        Me.lblPT.Name = "lblPT"
        Me.lblPT.Size = New System.Drawing.Size(75, 14)
        Me.lblPT.TabIndex = 55
        Me.lblPT.Text = "Paper Type"
        '
        'txtProgT
        '
        Me.txtProgT.Enabled = False
        Me.txtProgT.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProgT.Location = New System.Drawing.Point(191, 48)
        Me.txtProgT.Name = "txtProgT"
        Me.txtProgT.Size = New System.Drawing.Size(140, 22)
        Me.txtProgT.TabIndex = 54
        '
        'lblProgT
        '
        Me.lblProgT.AutoSize = True
        Me.lblProgT.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProgT.ForeColor = System.Drawing.Color.White
        Me.lblProgT.Location = New System.Drawing.Point(82, 52)
        Me.lblProgT.Name = "lblProgT"
        Me.lblProgT.Size = New System.Drawing.Size(92, 14)
        Me.lblProgT.TabIndex = 53
        Me.lblProgT.Text = "Program Type"
        '
        'txtClass
        '
        Me.txtClass.Enabled = False
        Me.txtClass.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtClass.Location = New System.Drawing.Point(822, 19)
        Me.txtClass.Name = "txtClass"
        Me.txtClass.Size = New System.Drawing.Size(116, 22)
        Me.txtClass.TabIndex = 52
        '
        'lblClass
        '
        Me.lblClass.AutoSize = True
        Me.lblClass.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClass.ForeColor = System.Drawing.Color.White
        Me.lblClass.Location = New System.Drawing.Point(762, 23)
        Me.lblClass.Name = "lblClass"
        Me.lblClass.Size = New System.Drawing.Size(37, 14)
        Me.lblClass.TabIndex = 51
        Me.lblClass.Text = "Class"
        '
        'lblLot
        '
        Me.lblLot.AutoSize = True
        Me.lblLot.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLot.ForeColor = System.Drawing.Color.White
        Me.lblLot.Location = New System.Drawing.Point(598, 23)
        Me.lblLot.Name = "lblLot"
        Me.lblLot.Size = New System.Drawing.Size(28, 14)
        Me.lblLot.TabIndex = 49
        Me.lblLot.Text = "Lot"
        '
        'txtLot
        '
        Me.txtLot.Enabled = False
        Me.txtLot.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLot.Location = New System.Drawing.Point(657, 19)
        Me.txtLot.Name = "txtLot"
        Me.txtLot.Size = New System.Drawing.Size(99, 22)
        Me.txtLot.TabIndex = 50
        '
        'txtPPL
        '
        Me.txtPPL.Enabled = False
        Me.txtPPL.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPPL.Location = New System.Drawing.Point(433, 19)
        Me.txtPPL.Name = "txtPPL"
        Me.txtPPL.Size = New System.Drawing.Size(159, 22)
        Me.txtPPL.TabIndex = 48
        '
        'lblPPL
        '
        Me.lblPPL.AutoSize = True
        Me.lblPPL.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPPL.ForeColor = System.Drawing.Color.White
        Me.lblPPL.Location = New System.Drawing.Point(337, 21)
        Me.lblPPL.Name = "lblPPL"
        Me.lblPPL.Size = New System.Drawing.Size(90, 14)
        Me.lblPPL.TabIndex = 47
        Me.lblPPL.Text = "PhasePlanLot"
        '
        'lblAllot
        '
        Me.lblAllot.AutoSize = True
        Me.lblAllot.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAllot.ForeColor = System.Drawing.Color.White
        Me.lblAllot.Location = New System.Drawing.Point(82, 21)
        Me.lblAllot.Name = "lblAllot"
        Me.lblAllot.Size = New System.Drawing.Size(103, 14)
        Me.lblAllot.TabIndex = 38
        Me.lblAllot.Text = "Allotment Code"
        '
        'txtID
        '
        Me.txtID.Enabled = False
        Me.txtID.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtID.Location = New System.Drawing.Point(191, 16)
        Me.txtID.Name = "txtID"
        Me.txtID.Size = New System.Drawing.Size(140, 22)
        Me.txtID.TabIndex = 40
        '
        'GB2
        '
        Me.GB2.BackColor = System.Drawing.Color.Maroon
        Me.GB2.Controls.Add(Me.cmbPh)
        Me.GB2.Controls.Add(Me.lblPh)
        Me.GB2.Controls.Add(Me.chkMid)
        Me.GB2.Controls.Add(Me.chkAllSub)
        Me.GB2.Controls.Add(Me.cmbSub)
        Me.GB2.Controls.Add(Me.Label1)
        Me.GB2.Controls.Add(Me.chkAllPh)
        Me.GB2.Controls.Add(Me.cmdProceed)
        Me.GB2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GB2.ForeColor = System.Drawing.Color.Yellow
        Me.GB2.Location = New System.Drawing.Point(3, 81)
        Me.GB2.Name = "GB2"
        Me.GB2.Size = New System.Drawing.Size(1023, 115)
        Me.GB2.TabIndex = 45
        Me.GB2.TabStop = False
        Me.GB2.Text = "Phase Plan - Subject/Phase"
        '
        'cmbPh
        '
        Me.cmbPh.ColumnWidth = 50
        Me.cmbPh.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPh.FormattingEnabled = True
        Me.cmbPh.ItemHeight = 15
        Me.cmbPh.Location = New System.Drawing.Point(397, 19)
        Me.cmbPh.MultiColumn = True
        Me.cmbPh.Name = "cmbPh"
        Me.cmbPh.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.cmbPh.Size = New System.Drawing.Size(195, 79)
        Me.cmbPh.TabIndex = 71
        '
        'lblPh
        '
        Me.lblPh.AutoSize = True
        Me.lblPh.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPh.ForeColor = System.Drawing.Color.White
        Me.lblPh.Location = New System.Drawing.Point(343, 21)
        Me.lblPh.Name = "lblPh"
        Me.lblPh.Size = New System.Drawing.Size(43, 14)
        Me.lblPh.TabIndex = 70
        Me.lblPh.Text = "Phase"
        '
        'chkMid
        '
        Me.chkMid.AutoSize = True
        Me.chkMid.ForeColor = System.Drawing.Color.Lime
        Me.chkMid.Location = New System.Drawing.Point(601, 23)
        Me.chkMid.Name = "chkMid"
        Me.chkMid.Size = New System.Drawing.Size(179, 20)
        Me.chkMid.TabIndex = 69
        Me.chkMid.Text = "MidPhase Topic  Only"
        Me.chkMid.UseVisualStyleBackColor = True
        '
        'chkAllSub
        '
        Me.chkAllSub.AutoSize = True
        Me.chkAllSub.ForeColor = System.Drawing.Color.Lime
        Me.chkAllSub.Location = New System.Drawing.Point(85, 76)
        Me.chkAllSub.Name = "chkAllSub"
        Me.chkAllSub.Size = New System.Drawing.Size(45, 20)
        Me.chkAllSub.TabIndex = 68
        Me.chkAllSub.Text = "All"
        Me.chkAllSub.UseVisualStyleBackColor = True
        '
        'cmbSub
        '
        Me.cmbSub.ColumnWidth = 72
        Me.cmbSub.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSub.FormattingEnabled = True
        Me.cmbSub.ItemHeight = 15
        Me.cmbSub.Location = New System.Drawing.Point(136, 21)
        Me.cmbSub.MultiColumn = True
        Me.cmbSub.Name = "cmbSub"
        Me.cmbSub.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.cmbSub.Size = New System.Drawing.Size(195, 79)
        Me.cmbSub.TabIndex = 67
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(82, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(54, 14)
        Me.Label1.TabIndex = 66
        Me.Label1.Text = "Subject"
        '
        'chkAllPh
        '
        Me.chkAllPh.AutoSize = True
        Me.chkAllPh.ForeColor = System.Drawing.Color.Lime
        Me.chkAllPh.Location = New System.Drawing.Point(346, 80)
        Me.chkAllPh.Name = "chkAllPh"
        Me.chkAllPh.Size = New System.Drawing.Size(45, 20)
        Me.chkAllPh.TabIndex = 65
        Me.chkAllPh.Text = "All"
        Me.chkAllPh.UseVisualStyleBackColor = True
        '
        'cmdProceed
        '
        Me.cmdProceed.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdProceed.ForeColor = System.Drawing.Color.Maroon
        Me.cmdProceed.Location = New System.Drawing.Point(601, 76)
        Me.cmdProceed.Name = "cmdProceed"
        Me.cmdProceed.Size = New System.Drawing.Size(73, 22)
        Me.cmdProceed.TabIndex = 39
        Me.cmdProceed.Text = "Proceed"
        Me.cmdProceed.UseVisualStyleBackColor = True
        '
        'GB3
        '
        Me.GB3.BackColor = System.Drawing.Color.Maroon
        Me.GB3.Controls.Add(Me.cmdSubmit)
        Me.GB3.Controls.Add(Me.chkCon)
        Me.GB3.Controls.Add(Me.cmbCon)
        Me.GB3.Controls.Add(Me.lblConcepts)
        Me.GB3.Controls.Add(Me.chkChapAll)
        Me.GB3.Controls.Add(Me.cmbChC)
        Me.GB3.Controls.Add(Me.lblChCode)
        Me.GB3.Controls.Add(Me.cmdProceedChap)
        Me.GB3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GB3.ForeColor = System.Drawing.Color.Yellow
        Me.GB3.Location = New System.Drawing.Point(3, 187)
        Me.GB3.Name = "GB3"
        Me.GB3.Size = New System.Drawing.Size(1023, 552)
        Me.GB3.TabIndex = 46
        Me.GB3.TabStop = False
        Me.GB3.Text = "Chapter Codes / Concepts"
        '
        'cmdSubmit
        '
        Me.cmdSubmit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSubmit.ForeColor = System.Drawing.Color.Maroon
        Me.cmdSubmit.Location = New System.Drawing.Point(418, 500)
        Me.cmdSubmit.Name = "cmdSubmit"
        Me.cmdSubmit.Size = New System.Drawing.Size(174, 22)
        Me.cmdSubmit.TabIndex = 73
        Me.cmdSubmit.Text = "Save Syllabus"
        Me.cmdSubmit.UseVisualStyleBackColor = True
        '
        'chkCon
        '
        Me.chkCon.AutoSize = True
        Me.chkCon.ForeColor = System.Drawing.Color.Lime
        Me.chkCon.Location = New System.Drawing.Point(30, 474)
        Me.chkCon.Name = "chkCon"
        Me.chkCon.Size = New System.Drawing.Size(45, 20)
        Me.chkCon.TabIndex = 72
        Me.chkCon.Text = "All"
        Me.chkCon.UseVisualStyleBackColor = True
        '
        'cmbCon
        '
        Me.cmbCon.ColumnWidth = 300
        Me.cmbCon.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCon.FormattingEnabled = True
        Me.cmbCon.ItemHeight = 15
        Me.cmbCon.Location = New System.Drawing.Point(81, 250)
        Me.cmbCon.MultiColumn = True
        Me.cmbCon.Name = "cmbCon"
        Me.cmbCon.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.cmbCon.Size = New System.Drawing.Size(932, 244)
        Me.cmbCon.TabIndex = 71
        '
        'lblConcepts
        '
        Me.lblConcepts.AutoSize = True
        Me.lblConcepts.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblConcepts.ForeColor = System.Drawing.Color.White
        Me.lblConcepts.Location = New System.Drawing.Point(11, 378)
        Me.lblConcepts.Name = "lblConcepts"
        Me.lblConcepts.Size = New System.Drawing.Size(64, 14)
        Me.lblConcepts.TabIndex = 70
        Me.lblConcepts.Text = "Concepts"
        '
        'chkChapAll
        '
        Me.chkChapAll.AutoSize = True
        Me.chkChapAll.ForeColor = System.Drawing.Color.Lime
        Me.chkChapAll.Location = New System.Drawing.Point(30, 198)
        Me.chkChapAll.Name = "chkChapAll"
        Me.chkChapAll.Size = New System.Drawing.Size(45, 20)
        Me.chkChapAll.TabIndex = 65
        Me.chkChapAll.Text = "All"
        Me.chkChapAll.UseVisualStyleBackColor = True
        '
        'cmbChC
        '
        Me.cmbChC.ColumnWidth = 260
        Me.cmbChC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbChC.FormattingEnabled = True
        Me.cmbChC.ItemHeight = 15
        Me.cmbChC.Location = New System.Drawing.Point(81, 34)
        Me.cmbChC.MultiColumn = True
        Me.cmbChC.Name = "cmbChC"
        Me.cmbChC.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.cmbChC.Size = New System.Drawing.Size(932, 184)
        Me.cmbChC.TabIndex = 64
        '
        'lblChCode
        '
        Me.lblChCode.AutoSize = True
        Me.lblChCode.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChCode.ForeColor = System.Drawing.Color.White
        Me.lblChCode.Location = New System.Drawing.Point(430, 18)
        Me.lblChCode.Name = "lblChCode"
        Me.lblChCode.Size = New System.Drawing.Size(97, 14)
        Me.lblChCode.TabIndex = 38
        Me.lblChCode.Text = "Chapter Codes"
        '
        'cmdProceedChap
        '
        Me.cmdProceedChap.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdProceedChap.ForeColor = System.Drawing.Color.Maroon
        Me.cmdProceedChap.Location = New System.Drawing.Point(475, 221)
        Me.cmdProceedChap.Name = "cmdProceedChap"
        Me.cmdProceedChap.Size = New System.Drawing.Size(73, 22)
        Me.cmdProceedChap.TabIndex = 39
        Me.cmdProceedChap.Text = "Proceed"
        Me.cmdProceedChap.UseVisualStyleBackColor = True
        '
        'Syllabus
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1028, 746)
        Me.Controls.Add(Me.GB3)
        Me.Controls.Add(Me.GB2)
        Me.Controls.Add(Me.GB1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Syllabus"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Syllabus"
        Me.GB1.ResumeLayout(False)
        Me.GB1.PerformLayout()
        Me.GB2.ResumeLayout(False)
        Me.GB2.PerformLayout()
        Me.GB3.ResumeLayout(False)
        Me.GB3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GB1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblPPL As System.Windows.Forms.Label
    Friend WithEvents lblAllot As System.Windows.Forms.Label
    Friend WithEvents txtID As System.Windows.Forms.TextBox
    Friend WithEvents txtClass As System.Windows.Forms.TextBox
    Friend WithEvents lblClass As System.Windows.Forms.Label
    Friend WithEvents lblLot As System.Windows.Forms.Label
    Friend WithEvents txtLot As System.Windows.Forms.TextBox
    Friend WithEvents txtPPL As System.Windows.Forms.TextBox
    Friend WithEvents txtPT As System.Windows.Forms.TextBox
    Friend WithEvents lblPT As System.Windows.Forms.Label
    Friend WithEvents txtProgT As System.Windows.Forms.TextBox
    Friend WithEvents lblProgT As System.Windows.Forms.Label
    Friend WithEvents lblSub As System.Windows.Forms.Label
    Friend WithEvents txtSub As System.Windows.Forms.TextBox
    Friend WithEvents lblTNo As System.Windows.Forms.Label
    Friend WithEvents txtTNo As System.Windows.Forms.TextBox
    Friend WithEvents GB2 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdProceed As System.Windows.Forms.Button
    Friend WithEvents chkAllPh As System.Windows.Forms.CheckBox
    Friend WithEvents chkAllSub As System.Windows.Forms.CheckBox
    Friend WithEvents cmbSub As System.Windows.Forms.ListBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chkMid As System.Windows.Forms.CheckBox
    Friend WithEvents cmbPh As System.Windows.Forms.ListBox
    Friend WithEvents lblPh As System.Windows.Forms.Label
    Friend WithEvents GB3 As System.Windows.Forms.GroupBox
    Friend WithEvents chkChapAll As System.Windows.Forms.CheckBox
    Friend WithEvents cmbChC As System.Windows.Forms.ListBox
    Friend WithEvents lblChCode As System.Windows.Forms.Label
    Friend WithEvents cmdProceedChap As System.Windows.Forms.Button
    Friend WithEvents cmdSubmit As System.Windows.Forms.Button
    Friend WithEvents chkCon As System.Windows.Forms.CheckBox
    Friend WithEvents cmbCon As System.Windows.Forms.ListBox
    Friend WithEvents lblConcepts As System.Windows.Forms.Label
End Class
