Partial Class MeetingFollowup
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.GB3 = New System.Windows.Forms.GroupBox
        Me.cmdLast = New System.Windows.Forms.Button
        Me.cmdPrevious = New System.Windows.Forms.Button
        Me.lblMoveCnt = New System.Windows.Forms.Label
        Me.cmdNext = New System.Windows.Forms.Button
        Me.txtMoveCnt = New System.Windows.Forms.TextBox
        Me.cmdFirst = New System.Windows.Forms.Button
        Me.GB2 = New System.Windows.Forms.GroupBox
        Me.lblCnt = New System.Windows.Forms.Label
        Me.lblNo = New System.Windows.Forms.Label
        Me.cmdReply = New System.Windows.Forms.Button
        Me.cmdEditSched = New System.Windows.Forms.Button
        Me.cmdEdit = New System.Windows.Forms.Button
        Me.cmdConfirm = New System.Windows.Forms.Button
        Me.txtMsg = New System.Windows.Forms.TextBox
        Me.txtRem = New System.Windows.Forms.TextBox
        Me.lblRem = New System.Windows.Forms.Label
        Me.chkNo = New System.Windows.Forms.CheckBox
        Me.chkYes = New System.Windows.Forms.CheckBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtSeat = New System.Windows.Forms.TextBox
        Me.lblSeat = New System.Windows.Forms.Label
        Me.lblConfirm = New System.Windows.Forms.Label
        Me.txtConfirm = New System.Windows.Forms.TextBox
        Me.txtMT = New System.Windows.Forms.TextBox
        Me.lblMT1 = New System.Windows.Forms.Label
        Me.txtType = New System.Windows.Forms.TextBox
        Me.lblType1 = New System.Windows.Forms.Label
        Me.lblEmail = New System.Windows.Forms.Label
        Me.txtEMail = New System.Windows.Forms.TextBox
        Me.txtMD = New System.Windows.Forms.TextBox
        Me.lblMD1 = New System.Windows.Forms.Label
        Me.txtRN = New System.Windows.Forms.TextBox
        Me.lblRN = New System.Windows.Forms.Label
        Me.lblCN = New System.Windows.Forms.Label
        Me.txtCN = New System.Windows.Forms.TextBox
        Me.txtPIN = New System.Windows.Forms.TextBox
        Me.lblPIN = New System.Windows.Forms.Label
        Me.txtState = New System.Windows.Forms.TextBox
        Me.lblState = New System.Windows.Forms.Label
        Me.lblMA = New System.Windows.Forms.Label
        Me.txtMA = New System.Windows.Forms.TextBox
        Me.txtCity = New System.Windows.Forms.TextBox
        Me.lblCity = New System.Windows.Forms.Label
        Me.txtFN = New System.Windows.Forms.TextBox
        Me.lblFN = New System.Windows.Forms.Label
        Me.lblSA = New System.Windows.Forms.Label
        Me.txtSA = New System.Windows.Forms.TextBox
        Me.txtName = New System.Windows.Forms.TextBox
        Me.lblName = New System.Windows.Forms.Label
        Me.lblSch = New System.Windows.Forms.Label
        Me.txtSch = New System.Windows.Forms.TextBox
        Me.txtCls = New System.Windows.Forms.TextBox
        Me.txtMob = New System.Windows.Forms.TextBox
        Me.lblMob = New System.Windows.Forms.Label
        Me.lblCls = New System.Windows.Forms.Label
        Me.lblNote = New System.Windows.Forms.Label
        Me.GB1 = New System.Windows.Forms.GroupBox
        Me.lblSearch = New System.Windows.Forms.Label
        Me.cmbMD = New System.Windows.Forms.ComboBox
        Me.cmdSearch = New System.Windows.Forms.Button
        Me.txtSearch = New System.Windows.Forms.TextBox
        Me.lblMT = New System.Windows.Forms.Label
        Me.cmbMT = New System.Windows.Forms.ComboBox
        Me.cmdSubmit = New System.Windows.Forms.Button
        Me.cmbType = New System.Windows.Forms.ComboBox
        Me.lblMD = New System.Windows.Forms.Label
        Me.lblType = New System.Windows.Forms.Label
        Me.lblMeet = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        Me.GB3.SuspendLayout()
        Me.GB2.SuspendLayout()
        Me.GB1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Maroon
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.GB3)
        Me.Panel1.Controls.Add(Me.GB2)
        Me.Panel1.Controls.Add(Me.lblNote)
        Me.Panel1.Controls.Add(Me.GB1)
        Me.Panel1.Controls.Add(Me.lblMeet)
        Me.Panel1.Location = New System.Drawing.Point(120, 30)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(811, 452)
        Me.Panel1.TabIndex = 13
        '
        'GB3
        '
        Me.GB3.Controls.Add(Me.cmdLast)
        Me.GB3.Controls.Add(Me.cmdPrevious)
        Me.GB3.Controls.Add(Me.lblMoveCnt)
        Me.GB3.Controls.Add(Me.cmdNext)
        Me.GB3.Controls.Add(Me.txtMoveCnt)
        Me.GB3.Controls.Add(Me.cmdFirst)
        Me.GB3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GB3.ForeColor = System.Drawing.Color.Cyan
        Me.GB3.Location = New System.Drawing.Point(8, 387)
        Me.GB3.Name = "GB3"
        Me.GB3.Size = New System.Drawing.Size(796, 55)
        Me.GB3.TabIndex = 24
        Me.GB3.TabStop = False
        Me.GB3.Text = "Record Navigation"
        '
        'cmdLast
        '
        Me.cmdLast.BackColor = System.Drawing.Color.White
        Me.cmdLast.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdLast.ForeColor = System.Drawing.Color.Blue
        Me.cmdLast.Location = New System.Drawing.Point(682, 19)
        Me.cmdLast.Name = "cmdLast"
        Me.cmdLast.Size = New System.Drawing.Size(109, 25)
        Me.cmdLast.TabIndex = 34
        Me.cmdLast.Text = "&Last"
        Me.cmdLast.UseVisualStyleBackColor = False
        '
        'cmdPrevious
        '
        Me.cmdPrevious.BackColor = System.Drawing.Color.White
        Me.cmdPrevious.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrevious.ForeColor = System.Drawing.Color.Blue
        Me.cmdPrevious.Location = New System.Drawing.Point(566, 19)
        Me.cmdPrevious.Name = "cmdPrevious"
        Me.cmdPrevious.Size = New System.Drawing.Size(109, 25)
        Me.cmdPrevious.TabIndex = 33
        Me.cmdPrevious.Text = "&Previous"
        Me.cmdPrevious.UseVisualStyleBackColor = False
        '
        'lblMoveCnt
        '
        Me.lblMoveCnt.AutoSize = True
        Me.lblMoveCnt.BackColor = System.Drawing.Color.Maroon
        Me.lblMoveCnt.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMoveCnt.ForeColor = System.Drawing.Color.Khaki
        Me.lblMoveCnt.Location = New System.Drawing.Point(9, 26)
        Me.lblMoveCnt.Name = "lblMoveCnt"
        Me.lblMoveCnt.Size = New System.Drawing.Size(223, 16)
        Me.lblMoveCnt.TabIndex = 64
        Me.lblMoveCnt.Text = "Total Number of Registrations"
        '
        'cmdNext
        '
        Me.cmdNext.BackColor = System.Drawing.Color.White
        Me.cmdNext.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNext.ForeColor = System.Drawing.Color.Blue
        Me.cmdNext.Location = New System.Drawing.Point(451, 19)
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.Size = New System.Drawing.Size(109, 25)
        Me.cmdNext.TabIndex = 32
        Me.cmdNext.Text = "&Next"
        Me.cmdNext.UseVisualStyleBackColor = False
        '
        'txtMoveCnt
        '
        Me.txtMoveCnt.Location = New System.Drawing.Point(256, 22)
        Me.txtMoveCnt.Name = "txtMoveCnt"
        Me.txtMoveCnt.Size = New System.Drawing.Size(73, 20)
        Me.txtMoveCnt.TabIndex = 65
        '
        'cmdFirst
        '
        Me.cmdFirst.BackColor = System.Drawing.Color.White
        Me.cmdFirst.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdFirst.ForeColor = System.Drawing.Color.Blue
        Me.cmdFirst.Location = New System.Drawing.Point(336, 19)
        Me.cmdFirst.Name = "cmdFirst"
        Me.cmdFirst.Size = New System.Drawing.Size(109, 25)
        Me.cmdFirst.TabIndex = 31
        Me.cmdFirst.Text = "&First"
        Me.cmdFirst.UseVisualStyleBackColor = False
        '
        'GB2
        '
        Me.GB2.Controls.Add(Me.lblCnt)
        Me.GB2.Controls.Add(Me.lblNo)
        Me.GB2.Controls.Add(Me.cmdReply)
        Me.GB2.Controls.Add(Me.cmdEditSched)
        Me.GB2.Controls.Add(Me.cmdEdit)
        Me.GB2.Controls.Add(Me.cmdConfirm)
        Me.GB2.Controls.Add(Me.txtMsg)
        Me.GB2.Controls.Add(Me.txtRem)
        Me.GB2.Controls.Add(Me.lblRem)
        Me.GB2.Controls.Add(Me.chkNo)
        Me.GB2.Controls.Add(Me.chkYes)
        Me.GB2.Controls.Add(Me.Label1)
        Me.GB2.Controls.Add(Me.txtSeat)
        Me.GB2.Controls.Add(Me.lblSeat)
        Me.GB2.Controls.Add(Me.lblConfirm)
        Me.GB2.Controls.Add(Me.txtConfirm)
        Me.GB2.Controls.Add(Me.txtMT)
        Me.GB2.Controls.Add(Me.lblMT1)
        Me.GB2.Controls.Add(Me.txtType)
        Me.GB2.Controls.Add(Me.lblType1)
        Me.GB2.Controls.Add(Me.lblEmail)
        Me.GB2.Controls.Add(Me.txtEMail)
        Me.GB2.Controls.Add(Me.txtMD)
        Me.GB2.Controls.Add(Me.lblMD1)
        Me.GB2.Controls.Add(Me.txtRN)
        Me.GB2.Controls.Add(Me.lblRN)
        Me.GB2.Controls.Add(Me.lblCN)
        Me.GB2.Controls.Add(Me.txtCN)
        Me.GB2.Controls.Add(Me.txtPIN)
        Me.GB2.Controls.Add(Me.lblPIN)
        Me.GB2.Controls.Add(Me.txtState)
        Me.GB2.Controls.Add(Me.lblState)
        Me.GB2.Controls.Add(Me.lblMA)
        Me.GB2.Controls.Add(Me.txtMA)
        Me.GB2.Controls.Add(Me.txtCity)
        Me.GB2.Controls.Add(Me.lblCity)
        Me.GB2.Controls.Add(Me.txtFN)
        Me.GB2.Controls.Add(Me.lblFN)
        Me.GB2.Controls.Add(Me.lblSA)
        Me.GB2.Controls.Add(Me.txtSA)
        Me.GB2.Controls.Add(Me.txtName)
        Me.GB2.Controls.Add(Me.lblName)
        Me.GB2.Controls.Add(Me.lblSch)
        Me.GB2.Controls.Add(Me.txtSch)
        Me.GB2.Controls.Add(Me.txtCls)
        Me.GB2.Controls.Add(Me.txtMob)
        Me.GB2.Controls.Add(Me.lblMob)
        Me.GB2.Controls.Add(Me.lblCls)
        Me.GB2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GB2.ForeColor = System.Drawing.Color.Cyan
        Me.GB2.Location = New System.Drawing.Point(8, 108)
        Me.GB2.Name = "GB2"
        Me.GB2.Size = New System.Drawing.Size(796, 273)
        Me.GB2.TabIndex = 23
        Me.GB2.TabStop = False
        Me.GB2.Text = "Student Details"
        '
        'lblCnt
        '
        Me.lblCnt.AutoSize = True
        Me.lblCnt.BackColor = System.Drawing.Color.Maroon
        Me.lblCnt.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCnt.ForeColor = System.Drawing.Color.Khaki
        Me.lblCnt.Location = New System.Drawing.Point(400, 244)
        Me.lblCnt.Name = "lblCnt"
        Me.lblCnt.Size = New System.Drawing.Size(33, 16)
        Me.lblCnt.TabIndex = 61
        Me.lblCnt.Text = "Cnt"
        '
        'lblNo
        '
        Me.lblNo.AutoSize = True
        Me.lblNo.BackColor = System.Drawing.Color.Maroon
        Me.lblNo.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNo.ForeColor = System.Drawing.Color.Khaki
        Me.lblNo.Location = New System.Drawing.Point(166, 244)
        Me.lblNo.Name = "lblNo"
        Me.lblNo.Size = New System.Drawing.Size(228, 16)
        Me.lblNo.TabIndex = 60
        Me.lblNo.Text = "Total Seats Already Confirmed"
        '
        'cmdReply
        '
        Me.cmdReply.BackColor = System.Drawing.Color.White
        Me.cmdReply.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdReply.ForeColor = System.Drawing.Color.Maroon
        Me.cmdReply.Location = New System.Drawing.Point(682, 240)
        Me.cmdReply.Name = "cmdReply"
        Me.cmdReply.Size = New System.Drawing.Size(108, 25)
        Me.cmdReply.TabIndex = 30
        Me.cmdReply.Text = "Send E&Mail"
        Me.cmdReply.UseVisualStyleBackColor = False
        '
        'cmdEditSched
        '
        Me.cmdEditSched.BackColor = System.Drawing.Color.White
        Me.cmdEditSched.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEditSched.ForeColor = System.Drawing.Color.Maroon
        Me.cmdEditSched.Location = New System.Drawing.Point(536, 242)
        Me.cmdEditSched.Name = "cmdEditSched"
        Me.cmdEditSched.Size = New System.Drawing.Size(140, 25)
        Me.cmdEditSched.TabIndex = 29
        Me.cmdEditSched.Text = "Edit &Schedule"
        Me.cmdEditSched.UseVisualStyleBackColor = False
        '
        'cmdEdit
        '
        Me.cmdEdit.BackColor = System.Drawing.Color.White
        Me.cmdEdit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEdit.ForeColor = System.Drawing.Color.Maroon
        Me.cmdEdit.Location = New System.Drawing.Point(451, 242)
        Me.cmdEdit.Name = "cmdEdit"
        Me.cmdEdit.Size = New System.Drawing.Size(79, 25)
        Me.cmdEdit.TabIndex = 28
        Me.cmdEdit.Text = "&Edit"
        Me.cmdEdit.UseVisualStyleBackColor = False
        '
        'cmdConfirm
        '
        Me.cmdConfirm.BackColor = System.Drawing.Color.White
        Me.cmdConfirm.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdConfirm.ForeColor = System.Drawing.Color.Maroon
        Me.cmdConfirm.Location = New System.Drawing.Point(9, 240)
        Me.cmdConfirm.Name = "cmdConfirm"
        Me.cmdConfirm.Size = New System.Drawing.Size(130, 25)
        Me.cmdConfirm.TabIndex = 27
        Me.cmdConfirm.Text = "&Click To Confirm"
        Me.cmdConfirm.UseVisualStyleBackColor = False
        '
        'txtMsg
        '
        Me.txtMsg.Location = New System.Drawing.Point(256, 205)
        Me.txtMsg.Name = "txtMsg"
        Me.txtMsg.Size = New System.Drawing.Size(73, 20)
        Me.txtMsg.TabIndex = 59
        '
        'txtRem
        '
        Me.txtRem.Location = New System.Drawing.Point(335, 174)
        Me.txtRem.Multiline = True
        Me.txtRem.Name = "txtRem"
        Me.txtRem.Size = New System.Drawing.Size(455, 60)
        Me.txtRem.TabIndex = 24
        '
        'lblRem
        '
        Me.lblRem.AutoSize = True
        Me.lblRem.BackColor = System.Drawing.Color.Maroon
        Me.lblRem.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRem.ForeColor = System.Drawing.Color.Lime
        Me.lblRem.Location = New System.Drawing.Point(253, 183)
        Me.lblRem.Name = "lblRem"
        Me.lblRem.Size = New System.Drawing.Size(71, 16)
        Me.lblRem.TabIndex = 57
        Me.lblRem.Text = "Remarks"
        '
        'chkNo
        '
        Me.chkNo.AutoSize = True
        Me.chkNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkNo.ForeColor = System.Drawing.Color.LavenderBlush
        Me.chkNo.Location = New System.Drawing.Point(106, 214)
        Me.chkNo.Name = "chkNo"
        Me.chkNo.Size = New System.Drawing.Size(47, 20)
        Me.chkNo.TabIndex = 26
        Me.chkNo.Text = "No"
        Me.chkNo.UseVisualStyleBackColor = True
        '
        'chkYes
        '
        Me.chkYes.AutoSize = True
        Me.chkYes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkYes.ForeColor = System.Drawing.Color.LavenderBlush
        Me.chkYes.Location = New System.Drawing.Point(12, 214)
        Me.chkYes.Name = "chkYes"
        Me.chkYes.Size = New System.Drawing.Size(54, 20)
        Me.chkYes.TabIndex = 25
        Me.chkYes.Text = "Yes"
        Me.chkYes.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Maroon
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Lime
        Me.Label1.Location = New System.Drawing.Point(8, 183)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(187, 16)
        Me.Label1.TabIndex = 54
        Me.Label1.Text = "Do You want to Confirm?"
        '
        'txtSeat
        '
        Me.txtSeat.Location = New System.Drawing.Point(335, 148)
        Me.txtSeat.Name = "txtSeat"
        Me.txtSeat.Size = New System.Drawing.Size(98, 20)
        Me.txtSeat.TabIndex = 22
        '
        'lblSeat
        '
        Me.lblSeat.AutoSize = True
        Me.lblSeat.BackColor = System.Drawing.Color.Maroon
        Me.lblSeat.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSeat.ForeColor = System.Drawing.Color.White
        Me.lblSeat.Location = New System.Drawing.Point(253, 151)
        Me.lblSeat.Name = "lblSeat"
        Me.lblSeat.Size = New System.Drawing.Size(43, 13)
        Me.lblSeat.TabIndex = 52
        Me.lblSeat.Text = "Seats"
        '
        'lblConfirm
        '
        Me.lblConfirm.AutoSize = True
        Me.lblConfirm.BackColor = System.Drawing.Color.Maroon
        Me.lblConfirm.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblConfirm.ForeColor = System.Drawing.Color.White
        Me.lblConfirm.Location = New System.Drawing.Point(439, 151)
        Me.lblConfirm.Name = "lblConfirm"
        Me.lblConfirm.Size = New System.Drawing.Size(136, 13)
        Me.lblConfirm.TabIndex = 51
        Me.lblConfirm.Text = "Already Confirmed?"
        '
        'txtConfirm
        '
        Me.txtConfirm.Location = New System.Drawing.Point(581, 147)
        Me.txtConfirm.Name = "txtConfirm"
        Me.txtConfirm.Size = New System.Drawing.Size(209, 20)
        Me.txtConfirm.TabIndex = 23
        '
        'txtMT
        '
        Me.txtMT.Location = New System.Drawing.Point(106, 148)
        Me.txtMT.Name = "txtMT"
        Me.txtMT.Size = New System.Drawing.Size(144, 20)
        Me.txtMT.TabIndex = 21
        '
        'lblMT1
        '
        Me.lblMT1.AutoSize = True
        Me.lblMT1.BackColor = System.Drawing.Color.Maroon
        Me.lblMT1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMT1.ForeColor = System.Drawing.Color.White
        Me.lblMT1.Location = New System.Drawing.Point(8, 152)
        Me.lblMT1.Name = "lblMT1"
        Me.lblMT1.Size = New System.Drawing.Size(94, 13)
        Me.lblMT1.TabIndex = 48
        Me.lblMT1.Text = "Meeting Time"
        '
        'txtType
        '
        Me.txtType.Location = New System.Drawing.Point(335, 122)
        Me.txtType.Name = "txtType"
        Me.txtType.Size = New System.Drawing.Size(98, 20)
        Me.txtType.TabIndex = 19
        '
        'lblType1
        '
        Me.lblType1.AutoSize = True
        Me.lblType1.BackColor = System.Drawing.Color.Maroon
        Me.lblType1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblType1.ForeColor = System.Drawing.Color.White
        Me.lblType1.Location = New System.Drawing.Point(253, 125)
        Me.lblType1.Name = "lblType1"
        Me.lblType1.Size = New System.Drawing.Size(74, 13)
        Me.lblType1.TabIndex = 46
        Me.lblType1.Text = "Meet.Type"
        '
        'lblEmail
        '
        Me.lblEmail.AutoSize = True
        Me.lblEmail.BackColor = System.Drawing.Color.Maroon
        Me.lblEmail.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmail.ForeColor = System.Drawing.Color.White
        Me.lblEmail.Location = New System.Drawing.Point(439, 125)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Size = New System.Drawing.Size(41, 13)
        Me.lblEmail.TabIndex = 45
        Me.lblEmail.Text = "EMail"
        '
        'txtEMail
        '
        Me.txtEMail.Location = New System.Drawing.Point(552, 121)
        Me.txtEMail.Name = "txtEMail"
        Me.txtEMail.Size = New System.Drawing.Size(238, 20)
        Me.txtEMail.TabIndex = 20
        '
        'txtMD
        '
        Me.txtMD.Location = New System.Drawing.Point(106, 122)
        Me.txtMD.Name = "txtMD"
        Me.txtMD.Size = New System.Drawing.Size(144, 20)
        Me.txtMD.TabIndex = 18
        '
        'lblMD1
        '
        Me.lblMD1.AutoSize = True
        Me.lblMD1.BackColor = System.Drawing.Color.Maroon
        Me.lblMD1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMD1.ForeColor = System.Drawing.Color.White
        Me.lblMD1.Location = New System.Drawing.Point(8, 126)
        Me.lblMD1.Name = "lblMD1"
        Me.lblMD1.Size = New System.Drawing.Size(92, 13)
        Me.lblMD1.TabIndex = 42
        Me.lblMD1.Text = "Meeting Date"
        '
        'txtRN
        '
        Me.txtRN.Location = New System.Drawing.Point(335, 96)
        Me.txtRN.Name = "txtRN"
        Me.txtRN.Size = New System.Drawing.Size(98, 20)
        Me.txtRN.TabIndex = 16
        '
        'lblRN
        '
        Me.lblRN.AutoSize = True
        Me.lblRN.BackColor = System.Drawing.Color.Maroon
        Me.lblRN.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRN.ForeColor = System.Drawing.Color.White
        Me.lblRN.Location = New System.Drawing.Point(253, 99)
        Me.lblRN.Name = "lblRN"
        Me.lblRN.Size = New System.Drawing.Size(53, 13)
        Me.lblRN.TabIndex = 40
        Me.lblRN.Text = "Ref. No"
        '
        'lblCN
        '
        Me.lblCN.AutoSize = True
        Me.lblCN.BackColor = System.Drawing.Color.Maroon
        Me.lblCN.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCN.ForeColor = System.Drawing.Color.White
        Me.lblCN.Location = New System.Drawing.Point(439, 99)
        Me.lblCN.Name = "lblCN"
        Me.lblCN.Size = New System.Drawing.Size(111, 13)
        Me.lblCN.TabIndex = 39
        Me.lblCN.Text = "Contact Number"
        '
        'txtCN
        '
        Me.txtCN.Location = New System.Drawing.Point(552, 95)
        Me.txtCN.Name = "txtCN"
        Me.txtCN.Size = New System.Drawing.Size(238, 20)
        Me.txtCN.TabIndex = 17
        '
        'txtPIN
        '
        Me.txtPIN.Location = New System.Drawing.Point(106, 96)
        Me.txtPIN.Name = "txtPIN"
        Me.txtPIN.Size = New System.Drawing.Size(144, 20)
        Me.txtPIN.TabIndex = 15
        '
        'lblPIN
        '
        Me.lblPIN.AutoSize = True
        Me.lblPIN.BackColor = System.Drawing.Color.Maroon
        Me.lblPIN.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPIN.ForeColor = System.Drawing.Color.White
        Me.lblPIN.Location = New System.Drawing.Point(8, 100)
        Me.lblPIN.Name = "lblPIN"
        Me.lblPIN.Size = New System.Drawing.Size(30, 13)
        Me.lblPIN.TabIndex = 36
        Me.lblPIN.Text = "PIN"
        '
        'txtState
        '
        Me.txtState.Location = New System.Drawing.Point(335, 70)
        Me.txtState.Name = "txtState"
        Me.txtState.Size = New System.Drawing.Size(98, 20)
        Me.txtState.TabIndex = 13
        '
        'lblState
        '
        Me.lblState.AutoSize = True
        Me.lblState.BackColor = System.Drawing.Color.Maroon
        Me.lblState.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblState.ForeColor = System.Drawing.Color.White
        Me.lblState.Location = New System.Drawing.Point(253, 73)
        Me.lblState.Name = "lblState"
        Me.lblState.Size = New System.Drawing.Size(41, 13)
        Me.lblState.TabIndex = 34
        Me.lblState.Text = "State"
        '
        'lblMA
        '
        Me.lblMA.AutoSize = True
        Me.lblMA.BackColor = System.Drawing.Color.Maroon
        Me.lblMA.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMA.ForeColor = System.Drawing.Color.White
        Me.lblMA.Location = New System.Drawing.Point(439, 73)
        Me.lblMA.Name = "lblMA"
        Me.lblMA.Size = New System.Drawing.Size(110, 13)
        Me.lblMA.TabIndex = 33
        Me.lblMA.Text = "Mailing Address"
        '
        'txtMA
        '
        Me.txtMA.Location = New System.Drawing.Point(552, 69)
        Me.txtMA.Name = "txtMA"
        Me.txtMA.Size = New System.Drawing.Size(238, 20)
        Me.txtMA.TabIndex = 14
        '
        'txtCity
        '
        Me.txtCity.Location = New System.Drawing.Point(106, 70)
        Me.txtCity.Name = "txtCity"
        Me.txtCity.Size = New System.Drawing.Size(144, 20)
        Me.txtCity.TabIndex = 12
        '
        'lblCity
        '
        Me.lblCity.AutoSize = True
        Me.lblCity.BackColor = System.Drawing.Color.Maroon
        Me.lblCity.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCity.ForeColor = System.Drawing.Color.White
        Me.lblCity.Location = New System.Drawing.Point(8, 74)
        Me.lblCity.Name = "lblCity"
        Me.lblCity.Size = New System.Drawing.Size(32, 13)
        Me.lblCity.TabIndex = 30
        Me.lblCity.Text = "City"
        '
        'txtFN
        '
        Me.txtFN.Location = New System.Drawing.Point(335, 44)
        Me.txtFN.Name = "txtFN"
        Me.txtFN.Size = New System.Drawing.Size(98, 20)
        Me.txtFN.TabIndex = 10
        '
        'lblFN
        '
        Me.lblFN.AutoSize = True
        Me.lblFN.BackColor = System.Drawing.Color.Maroon
        Me.lblFN.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFN.ForeColor = System.Drawing.Color.White
        Me.lblFN.Location = New System.Drawing.Point(253, 47)
        Me.lblFN.Name = "lblFN"
        Me.lblFN.Size = New System.Drawing.Size(87, 13)
        Me.lblFN.TabIndex = 28
        Me.lblFN.Text = "FatherName"
        '
        'lblSA
        '
        Me.lblSA.AutoSize = True
        Me.lblSA.BackColor = System.Drawing.Color.Maroon
        Me.lblSA.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSA.ForeColor = System.Drawing.Color.White
        Me.lblSA.Location = New System.Drawing.Point(439, 47)
        Me.lblSA.Name = "lblSA"
        Me.lblSA.Size = New System.Drawing.Size(107, 13)
        Me.lblSA.TabIndex = 27
        Me.lblSA.Text = "School Address"
        '
        'txtSA
        '
        Me.txtSA.Location = New System.Drawing.Point(552, 43)
        Me.txtSA.Name = "txtSA"
        Me.txtSA.Size = New System.Drawing.Size(238, 20)
        Me.txtSA.TabIndex = 11
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(106, 44)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(144, 20)
        Me.txtName.TabIndex = 9
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.BackColor = System.Drawing.Color.Maroon
        Me.lblName.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.ForeColor = System.Drawing.Color.White
        Me.lblName.Location = New System.Drawing.Point(8, 48)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(44, 13)
        Me.lblName.TabIndex = 24
        Me.lblName.Text = "Name"
        '
        'lblSch
        '
        Me.lblSch.AutoSize = True
        Me.lblSch.BackColor = System.Drawing.Color.Maroon
        Me.lblSch.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSch.ForeColor = System.Drawing.Color.White
        Me.lblSch.Location = New System.Drawing.Point(439, 21)
        Me.lblSch.Name = "lblSch"
        Me.lblSch.Size = New System.Drawing.Size(91, 13)
        Me.lblSch.TabIndex = 23
        Me.lblSch.Text = "School Name"
        '
        'txtSch
        '
        Me.txtSch.Location = New System.Drawing.Point(552, 19)
        Me.txtSch.Name = "txtSch"
        Me.txtSch.Size = New System.Drawing.Size(238, 20)
        Me.txtSch.TabIndex = 8
        '
        'txtCls
        '
        Me.txtCls.Location = New System.Drawing.Point(335, 19)
        Me.txtCls.Name = "txtCls"
        Me.txtCls.Size = New System.Drawing.Size(98, 20)
        Me.txtCls.TabIndex = 7
        '
        'txtMob
        '
        Me.txtMob.Location = New System.Drawing.Point(106, 18)
        Me.txtMob.Name = "txtMob"
        Me.txtMob.Size = New System.Drawing.Size(144, 20)
        Me.txtMob.TabIndex = 6
        '
        'lblMob
        '
        Me.lblMob.AutoSize = True
        Me.lblMob.BackColor = System.Drawing.Color.Maroon
        Me.lblMob.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMob.ForeColor = System.Drawing.Color.White
        Me.lblMob.Location = New System.Drawing.Point(8, 22)
        Me.lblMob.Name = "lblMob"
        Me.lblMob.Size = New System.Drawing.Size(70, 13)
        Me.lblMob.TabIndex = 16
        Me.lblMob.Text = "Mobile No"
        '
        'lblCls
        '
        Me.lblCls.AutoSize = True
        Me.lblCls.BackColor = System.Drawing.Color.Maroon
        Me.lblCls.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCls.ForeColor = System.Drawing.Color.White
        Me.lblCls.Location = New System.Drawing.Point(253, 22)
        Me.lblCls.Name = "lblCls"
        Me.lblCls.Size = New System.Drawing.Size(41, 13)
        Me.lblCls.TabIndex = 17
        Me.lblCls.Text = "Class"
        '
        'lblNote
        '
        Me.lblNote.AutoSize = True
        Me.lblNote.BackColor = System.Drawing.Color.Maroon
        Me.lblNote.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNote.ForeColor = System.Drawing.Color.Aqua
        Me.lblNote.Location = New System.Drawing.Point(441, 105)
        Me.lblNote.Name = "lblNote"
        Me.lblNote.Size = New System.Drawing.Size(37, 13)
        Me.lblNote.TabIndex = 22
        Me.lblNote.Text = "Note"
        '
        'GB1
        '
        Me.GB1.Controls.Add(Me.lblSearch)
        Me.GB1.Controls.Add(Me.cmbMD)
        Me.GB1.Controls.Add(Me.cmdSearch)
        Me.GB1.Controls.Add(Me.txtSearch)
        Me.GB1.Controls.Add(Me.lblMT)
        Me.GB1.Controls.Add(Me.cmbMT)
        Me.GB1.Controls.Add(Me.cmdSubmit)
        Me.GB1.Controls.Add(Me.cmbType)
        Me.GB1.Controls.Add(Me.lblMD)
        Me.GB1.Controls.Add(Me.lblType)
        Me.GB1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GB1.ForeColor = System.Drawing.Color.Cyan
        Me.GB1.Location = New System.Drawing.Point(8, 22)
        Me.GB1.Name = "GB1"
        Me.GB1.Size = New System.Drawing.Size(796, 80)
        Me.GB1.TabIndex = 21
        Me.GB1.TabStop = False
        Me.GB1.Text = "Meeting Details"
        '
        'lblSearch
        '
        Me.lblSearch.AutoSize = True
        Me.lblSearch.BackColor = System.Drawing.Color.Maroon
        Me.lblSearch.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSearch.ForeColor = System.Drawing.Color.White
        Me.lblSearch.Location = New System.Drawing.Point(439, 22)
        Me.lblSearch.Name = "lblSearch"
        Me.lblSearch.Size = New System.Drawing.Size(163, 13)
        Me.lblSearch.TabIndex = 21
        Me.lblSearch.Text = "Enter a Search Keyword"
        '
        'cmbMD
        '
        Me.cmbMD.FormattingEnabled = True
        Me.cmbMD.Location = New System.Drawing.Point(106, 19)
        Me.cmbMD.Name = "cmbMD"
        Me.cmbMD.Size = New System.Drawing.Size(144, 21)
        Me.cmbMD.TabIndex = 0
        '
        'cmdSearch
        '
        Me.cmdSearch.BackColor = System.Drawing.Color.White
        Me.cmdSearch.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSearch.ForeColor = System.Drawing.Color.Maroon
        Me.cmdSearch.Location = New System.Drawing.Point(442, 46)
        Me.cmdSearch.Name = "cmdSearch"
        Me.cmdSearch.Size = New System.Drawing.Size(348, 25)
        Me.cmdSearch.TabIndex = 5
        Me.cmdSearch.Text = "S&earch"
        Me.cmdSearch.UseVisualStyleBackColor = False
        '
        'txtSearch
        '
        Me.txtSearch.Location = New System.Drawing.Point(602, 19)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(188, 20)
        Me.txtSearch.TabIndex = 4
        '
        'lblMT
        '
        Me.lblMT.AutoSize = True
        Me.lblMT.BackColor = System.Drawing.Color.Maroon
        Me.lblMT.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMT.ForeColor = System.Drawing.Color.White
        Me.lblMT.Location = New System.Drawing.Point(253, 22)
        Me.lblMT.Name = "lblMT"
        Me.lblMT.Size = New System.Drawing.Size(94, 13)
        Me.lblMT.TabIndex = 13
        Me.lblMT.Text = "Meeting Time"
        '
        'cmbMT
        '
        Me.cmbMT.FormattingEnabled = True
        Me.cmbMT.Location = New System.Drawing.Point(353, 19)
        Me.cmbMT.Name = "cmbMT"
        Me.cmbMT.Size = New System.Drawing.Size(80, 21)
        Me.cmbMT.TabIndex = 1
        '
        'cmdSubmit
        '
        Me.cmdSubmit.BackColor = System.Drawing.Color.White
        Me.cmdSubmit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSubmit.ForeColor = System.Drawing.Color.Maroon
        Me.cmdSubmit.Location = New System.Drawing.Point(256, 46)
        Me.cmdSubmit.Name = "cmdSubmit"
        Me.cmdSubmit.Size = New System.Drawing.Size(177, 25)
        Me.cmdSubmit.TabIndex = 3
        Me.cmdSubmit.Text = "&Submit"
        Me.cmdSubmit.UseVisualStyleBackColor = False
        '
        'cmbType
        '
        Me.cmbType.FormattingEnabled = True
        Me.cmbType.Location = New System.Drawing.Point(106, 46)
        Me.cmbType.Name = "cmbType"
        Me.cmbType.Size = New System.Drawing.Size(144, 21)
        Me.cmbType.TabIndex = 2
        '
        'lblMD
        '
        Me.lblMD.AutoSize = True
        Me.lblMD.BackColor = System.Drawing.Color.Maroon
        Me.lblMD.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMD.ForeColor = System.Drawing.Color.White
        Me.lblMD.Location = New System.Drawing.Point(8, 22)
        Me.lblMD.Name = "lblMD"
        Me.lblMD.Size = New System.Drawing.Size(92, 13)
        Me.lblMD.TabIndex = 16
        Me.lblMD.Text = "Meeting Date"
        '
        'lblType
        '
        Me.lblType.AutoSize = True
        Me.lblType.BackColor = System.Drawing.Color.Maroon
        Me.lblType.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblType.ForeColor = System.Drawing.Color.White
        Me.lblType.Location = New System.Drawing.Point(6, 49)
        Me.lblType.Name = "lblType"
        Me.lblType.Size = New System.Drawing.Size(94, 13)
        Me.lblType.TabIndex = 17
        Me.lblType.Text = "Meeting Type"
        '
        'lblMeet
        '
        Me.lblMeet.AutoSize = True
        Me.lblMeet.Font = New System.Drawing.Font("Bodoni MT", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMeet.ForeColor = System.Drawing.Color.Yellow
        Me.lblMeet.Location = New System.Drawing.Point(322, -2)
        Me.lblMeet.Name = "lblMeet"
        Me.lblMeet.Size = New System.Drawing.Size(166, 25)
        Me.lblMeet.TabIndex = 0
        Me.lblMeet.Text = "Meeting Followup"
        '
        'MeetingFollowup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1028, 746)
        Me.Controls.Add(Me.Panel1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "MeetingFollowup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "MeetingFollowup"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GB3.ResumeLayout(False)
        Me.GB3.PerformLayout()
        Me.GB2.ResumeLayout(False)
        Me.GB2.PerformLayout()
        Me.GB1.ResumeLayout(False)
        Me.GB1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
