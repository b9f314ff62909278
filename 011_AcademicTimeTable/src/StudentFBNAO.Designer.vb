<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class StudentFBNAO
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
        Me.GB2 = New System.Windows.Forms.GroupBox
        Me.lblMove = New System.Windows.Forms.Label
        Me.cmdLast = New System.Windows.Forms.Button
        Me.cmdPrevious = New System.Windows.Forms.Button
        Me.cmdNext = New System.Windows.Forms.Button
        Me.lblNavi = New System.Windows.Forms.Label
        Me.cmdFirst = New System.Windows.Forms.Button
        Me.lblCnt = New System.Windows.Forms.Label
        Me.lblTot = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.cmdSub = New System.Windows.Forms.Button
        Me.txtActBy = New System.Windows.Forms.TextBox
        Me.lblActBy = New System.Windows.Forms.Label
        Me.txtActMsg = New System.Windows.Forms.TextBox
        Me.lblAct = New System.Windows.Forms.Label
        Me.txtActOn = New System.Windows.Forms.TextBox
        Me.lblActOn = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.lblFBId = New System.Windows.Forms.Label
        Me.txtfbid = New System.Windows.Forms.TextBox
        Me.cmdMail = New System.Windows.Forms.Button
        Me.txtFBMSG = New System.Windows.Forms.TextBox
        Me.lblFollowup = New System.Windows.Forms.Label
        Me.txtMail = New System.Windows.Forms.TextBox
        Me.lblMail = New System.Windows.Forms.Label
        Me.txtDat = New System.Windows.Forms.TextBox
        Me.lblDat = New System.Windows.Forms.Label
        Me.txtSubject = New System.Windows.Forms.TextBox
        Me.lblSubject = New System.Windows.Forms.Label
        Me.txtMob = New System.Windows.Forms.TextBox
        Me.lblMob = New System.Windows.Forms.Label
        Me.txtBC = New System.Windows.Forms.TextBox
        Me.lblBC = New System.Windows.Forms.Label
        Me.txtName = New System.Windows.Forms.TextBox
        Me.lblName = New System.Windows.Forms.Label
        Me.txtENo = New System.Windows.Forms.TextBox
        Me.lblEno = New System.Windows.Forms.Label
        Me.GB1 = New System.Windows.Forms.GroupBox
        Me.cmdProceed = New System.Windows.Forms.Button
        Me.cmbCC = New System.Windows.Forms.ComboBox
        Me.lblCC = New System.Windows.Forms.Label
        Me.GB2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GB1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GB2
        '
        Me.GB2.Controls.Add(Me.lblMove)
        Me.GB2.Controls.Add(Me.cmdLast)
        Me.GB2.Controls.Add(Me.cmdPrevious)
        Me.GB2.Controls.Add(Me.cmdNext)
        Me.GB2.Controls.Add(Me.lblNavi)
        Me.GB2.Controls.Add(Me.cmdFirst)
        Me.GB2.Controls.Add(Me.lblCnt)
        Me.GB2.Controls.Add(Me.lblTot)
        Me.GB2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GB2.ForeColor = System.Drawing.Color.Gold
        Me.GB2.Location = New System.Drawing.Point(96, 468)
        Me.GB2.Name = "GB2"
        Me.GB2.Size = New System.Drawing.Size(835, 49)
        Me.GB2.TabIndex = 46
        Me.GB2.TabStop = False
        Me.GB2.Text = "Record Movement"
        '
        'lblMove
        '
        Me.lblMove.AutoSize = True
        Me.lblMove.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMove.ForeColor = System.Drawing.Color.Cyan
        Me.lblMove.Location = New System.Drawing.Point(769, 20)
        Me.lblMove.Name = "lblMove"
        Me.lblMove.Size = New System.Drawing.Size(42, 14)
        Me.lblMove.TabIndex = 41
        Me.lblMove.Text = "Move"
        '
        'cmdLast
        '
        Me.cmdLast.BackColor = System.Drawing.Color.White
        Me.cmdLast.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdLast.ForeColor = System.Drawing.Color.Maroon
        Me.cmdLast.Location = New System.Drawing.Point(501, 14)
        Me.cmdLast.Name = "cmdLast"
        Me.cmdLast.Size = New System.Drawing.Size(67, 22)
        Me.cmdLast.TabIndex = 35
        Me.cmdLast.Text = "&Last"
        Me.cmdLast.UseVisualStyleBackColor = False
        '
        'cmdPrevious
        '
        Me.cmdPrevious.BackColor = System.Drawing.Color.White
        Me.cmdPrevious.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrevious.ForeColor = System.Drawing.Color.Maroon
        Me.cmdPrevious.Location = New System.Drawing.Point(428, 14)
        Me.cmdPrevious.Name = "cmdPrevious"
        Me.cmdPrevious.Size = New System.Drawing.Size(67, 22)
        Me.cmdPrevious.TabIndex = 34
        Me.cmdPrevious.Text = "&Previous"
        Me.cmdPrevious.UseVisualStyleBackColor = False
        '
        'cmdNext
        '
        Me.cmdNext.BackColor = System.Drawing.Color.White
        Me.cmdNext.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNext.ForeColor = System.Drawing.Color.Maroon
        Me.cmdNext.Location = New System.Drawing.Point(355, 14)
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.Size = New System.Drawing.Size(67, 22)
        Me.cmdNext.TabIndex = 33
        Me.cmdNext.Text = "&Next"
        Me.cmdNext.UseVisualStyleBackColor = False
        '
        'lblNavi
        '
        Me.lblNavi.AutoSize = True
        Me.lblNavi.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNavi.ForeColor = System.Drawing.Color.Cyan
        Me.lblNavi.Location = New System.Drawing.Point(615, 20)
        Me.lblNavi.Name = "lblNavi"
        Me.lblNavi.Size = New System.Drawing.Size(148, 14)
        Me.lblNavi.TabIndex = 31
        Me.lblNavi.Text = "Record Navigation is:"
        '
        'cmdFirst
        '
        Me.cmdFirst.BackColor = System.Drawing.Color.White
        Me.cmdFirst.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdFirst.ForeColor = System.Drawing.Color.Maroon
        Me.cmdFirst.Location = New System.Drawing.Point(282, 14)
        Me.cmdFirst.Name = "cmdFirst"
        Me.cmdFirst.Size = New System.Drawing.Size(67, 22)
        Me.cmdFirst.TabIndex = 28
        Me.cmdFirst.Text = "&First"
        Me.cmdFirst.UseVisualStyleBackColor = False
        '
        'lblCnt
        '
        Me.lblCnt.AutoSize = True
        Me.lblCnt.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCnt.ForeColor = System.Drawing.Color.Cyan
        Me.lblCnt.Location = New System.Drawing.Point(191, 22)
        Me.lblCnt.Name = "lblCnt"
        Me.lblCnt.Size = New System.Drawing.Size(45, 14)
        Me.lblCnt.TabIndex = 30
        Me.lblCnt.Text = "Count"
        '
        'lblTot
        '
        Me.lblTot.AutoSize = True
        Me.lblTot.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTot.ForeColor = System.Drawing.Color.Cyan
        Me.lblTot.Location = New System.Drawing.Point(10, 22)
        Me.lblTot.Name = "lblTot"
        Me.lblTot.Size = New System.Drawing.Size(175, 14)
        Me.lblTot.TabIndex = 29
        Me.lblTot.Text = "Total Number of Records:"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Ivory
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.cmdSub)
        Me.Panel1.Controls.Add(Me.txtActBy)
        Me.Panel1.Controls.Add(Me.lblActBy)
        Me.Panel1.Controls.Add(Me.txtActMsg)
        Me.Panel1.Controls.Add(Me.lblAct)
        Me.Panel1.Controls.Add(Me.txtActOn)
        Me.Panel1.Controls.Add(Me.lblActOn)
        Me.Panel1.Location = New System.Drawing.Point(96, 336)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(835, 126)
        Me.Panel1.TabIndex = 45
        '
        'cmdSub
        '
        Me.cmdSub.BackColor = System.Drawing.Color.White
        Me.cmdSub.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSub.ForeColor = System.Drawing.Color.Maroon
        Me.cmdSub.Location = New System.Drawing.Point(709, 96)
        Me.cmdSub.Name = "cmdSub"
        Me.cmdSub.Size = New System.Drawing.Size(118, 22)
        Me.cmdSub.TabIndex = 41
        Me.cmdSub.Text = "&Action Submit"
        Me.cmdSub.UseVisualStyleBackColor = False
        '
        'txtActBy
        '
        Me.txtActBy.Enabled = False
        Me.txtActBy.Location = New System.Drawing.Point(709, 27)
        Me.txtActBy.Name = "txtActBy"
        Me.txtActBy.Size = New System.Drawing.Size(119, 20)
        Me.txtActBy.TabIndex = 7
        '
        'lblActBy
        '
        Me.lblActBy.AutoSize = True
        Me.lblActBy.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblActBy.ForeColor = System.Drawing.Color.Navy
        Me.lblActBy.Location = New System.Drawing.Point(715, 5)
        Me.lblActBy.Name = "lblActBy"
        Me.lblActBy.Size = New System.Drawing.Size(112, 13)
        Me.lblActBy.TabIndex = 6
        Me.lblActBy.Text = "Action Taken By"
        '
        'txtActMsg
        '
        Me.txtActMsg.Location = New System.Drawing.Point(136, 27)
        Me.txtActMsg.Multiline = True
        Me.txtActMsg.Name = "txtActMsg"
        Me.txtActMsg.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtActMsg.Size = New System.Drawing.Size(567, 91)
        Me.txtActMsg.TabIndex = 5
        '
        'lblAct
        '
        Me.lblAct.AutoSize = True
        Me.lblAct.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAct.ForeColor = System.Drawing.Color.Navy
        Me.lblAct.Location = New System.Drawing.Point(283, 5)
        Me.lblAct.Name = "lblAct"
        Me.lblAct.Size = New System.Drawing.Size(96, 13)
        Me.lblAct.TabIndex = 4
        Me.lblAct.Text = "Action Taken "
        '
        'txtActOn
        '
        Me.txtActOn.Enabled = False
        Me.txtActOn.Location = New System.Drawing.Point(11, 27)
        Me.txtActOn.Name = "txtActOn"
        Me.txtActOn.Size = New System.Drawing.Size(119, 20)
        Me.txtActOn.TabIndex = 3
        '
        'lblActOn
        '
        Me.lblActOn.AutoSize = True
        Me.lblActOn.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblActOn.ForeColor = System.Drawing.Color.Navy
        Me.lblActOn.Location = New System.Drawing.Point(17, 5)
        Me.lblActOn.Name = "lblActOn"
        Me.lblActOn.Size = New System.Drawing.Size(113, 13)
        Me.lblActOn.TabIndex = 2
        Me.lblActOn.Text = "Action Taken On"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.lblFBId)
        Me.Panel2.Controls.Add(Me.txtfbid)
        Me.Panel2.Controls.Add(Me.cmdMail)
        Me.Panel2.Controls.Add(Me.txtFBMSG)
        Me.Panel2.Controls.Add(Me.lblFollowup)
        Me.Panel2.Controls.Add(Me.txtMail)
        Me.Panel2.Controls.Add(Me.lblMail)
        Me.Panel2.Controls.Add(Me.txtDat)
        Me.Panel2.Controls.Add(Me.lblDat)
        Me.Panel2.Controls.Add(Me.txtSubject)
        Me.Panel2.Controls.Add(Me.lblSubject)
        Me.Panel2.Controls.Add(Me.txtMob)
        Me.Panel2.Controls.Add(Me.lblMob)
        Me.Panel2.Controls.Add(Me.txtBC)
        Me.Panel2.Controls.Add(Me.lblBC)
        Me.Panel2.Controls.Add(Me.txtName)
        Me.Panel2.Controls.Add(Me.lblName)
        Me.Panel2.Controls.Add(Me.txtENo)
        Me.Panel2.Controls.Add(Me.lblEno)
        Me.Panel2.Location = New System.Drawing.Point(96, 80)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(835, 250)
        Me.Panel2.TabIndex = 44
        '
        'lblFBId
        '
        Me.lblFBId.AutoSize = True
        Me.lblFBId.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFBId.Location = New System.Drawing.Point(4, 53)
        Me.lblFBId.Name = "lblFBId"
        Me.lblFBId.Size = New System.Drawing.Size(89, 13)
        Me.lblFBId.TabIndex = 46
        Me.lblFBId.Text = "Feedback ID"
        '
        'txtfbid
        '
        Me.txtfbid.Enabled = False
        Me.txtfbid.Location = New System.Drawing.Point(100, 50)
        Me.txtfbid.Name = "txtfbid"
        Me.txtfbid.Size = New System.Drawing.Size(119, 20)
        Me.txtfbid.TabIndex = 45
        '
        'cmdMail
        '
        Me.cmdMail.BackColor = System.Drawing.Color.White
        Me.cmdMail.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdMail.ForeColor = System.Drawing.Color.Maroon
        Me.cmdMail.Location = New System.Drawing.Point(721, 53)
        Me.cmdMail.Name = "cmdMail"
        Me.cmdMail.Size = New System.Drawing.Size(105, 22)
        Me.cmdMail.TabIndex = 42
        Me.cmdMail.Text = "&Send E-Mail"
        Me.cmdMail.UseVisualStyleBackColor = False
        '
        'txtFBMSG
        '
        Me.txtFBMSG.Location = New System.Drawing.Point(7, 81)
        Me.txtFBMSG.Multiline = True
        Me.txtFBMSG.Name = "txtFBMSG"
        Me.txtFBMSG.ReadOnly = True
        Me.txtFBMSG.Size = New System.Drawing.Size(821, 163)
        Me.txtFBMSG.TabIndex = 19
        '
        'lblFollowup
        '
        Me.lblFollowup.AutoSize = True
        Me.lblFollowup.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFollowup.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblFollowup.Location = New System.Drawing.Point(326, 62)
        Me.lblFollowup.Name = "lblFollowup"
        Me.lblFollowup.Size = New System.Drawing.Size(146, 16)
        Me.lblFollowup.TabIndex = 18
        Me.lblFollowup.Text = "Feedback Message"
        '
        'txtMail
        '
        Me.txtMail.Location = New System.Drawing.Point(554, 30)
        Me.txtMail.Name = "txtMail"
        Me.txtMail.Size = New System.Drawing.Size(274, 20)
        Me.txtMail.TabIndex = 15
        '
        'lblMail
        '
        Me.lblMail.AutoSize = True
        Me.lblMail.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMail.Location = New System.Drawing.Point(473, 30)
        Me.lblMail.Name = "lblMail"
        Me.lblMail.Size = New System.Drawing.Size(41, 13)
        Me.lblMail.TabIndex = 14
        Me.lblMail.Text = "EMail"
        '
        'txtDat
        '
        Me.txtDat.Location = New System.Drawing.Point(100, 28)
        Me.txtDat.Name = "txtDat"
        Me.txtDat.Size = New System.Drawing.Size(119, 20)
        Me.txtDat.TabIndex = 13
        '
        'lblDat
        '
        Me.lblDat.AutoSize = True
        Me.lblDat.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDat.Location = New System.Drawing.Point(4, 31)
        Me.lblDat.Name = "lblDat"
        Me.lblDat.Size = New System.Drawing.Size(37, 13)
        Me.lblDat.TabIndex = 12
        Me.lblDat.Text = "Date"
        '
        'txtSubject
        '
        Me.txtSubject.Location = New System.Drawing.Point(276, 28)
        Me.txtSubject.Name = "txtSubject"
        Me.txtSubject.Size = New System.Drawing.Size(196, 20)
        Me.txtSubject.TabIndex = 9
        '
        'lblSubject
        '
        Me.lblSubject.AutoSize = True
        Me.lblSubject.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSubject.Location = New System.Drawing.Point(219, 31)
        Me.lblSubject.Name = "lblSubject"
        Me.lblSubject.Size = New System.Drawing.Size(56, 13)
        Me.lblSubject.TabIndex = 8
        Me.lblSubject.Text = "Subject"
        '
        'txtMob
        '
        Me.txtMob.Location = New System.Drawing.Point(721, 5)
        Me.txtMob.Name = "txtMob"
        Me.txtMob.Size = New System.Drawing.Size(107, 20)
        Me.txtMob.TabIndex = 7
        '
        'lblMob
        '
        Me.lblMob.AutoSize = True
        Me.lblMob.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMob.Location = New System.Drawing.Point(654, 8)
        Me.lblMob.Name = "lblMob"
        Me.lblMob.Size = New System.Drawing.Size(70, 13)
        Me.lblMob.TabIndex = 6
        Me.lblMob.Text = "Mobile No"
        '
        'txtBC
        '
        Me.txtBC.Location = New System.Drawing.Point(554, 5)
        Me.txtBC.Name = "txtBC"
        Me.txtBC.Size = New System.Drawing.Size(95, 20)
        Me.txtBC.TabIndex = 5
        '
        'lblBC
        '
        Me.lblBC.AutoSize = True
        Me.lblBC.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBC.Location = New System.Drawing.Point(473, 8)
        Me.lblBC.Name = "lblBC"
        Me.lblBC.Size = New System.Drawing.Size(75, 13)
        Me.lblBC.TabIndex = 4
        Me.lblBC.Text = "BatchCode"
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(269, 3)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(203, 20)
        Me.txtName.TabIndex = 3
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.Location = New System.Drawing.Point(219, 5)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(44, 13)
        Me.lblName.TabIndex = 2
        Me.lblName.Text = "Name"
        '
        'txtENo
        '
        Me.txtENo.Location = New System.Drawing.Point(100, 2)
        Me.txtENo.Name = "txtENo"
        Me.txtENo.Size = New System.Drawing.Size(119, 20)
        Me.txtENo.TabIndex = 1
        '
        'lblEno
        '
        Me.lblEno.AutoSize = True
        Me.lblEno.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEno.Location = New System.Drawing.Point(4, 5)
        Me.lblEno.Name = "lblEno"
        Me.lblEno.Size = New System.Drawing.Size(99, 13)
        Me.lblEno.TabIndex = 0
        Me.lblEno.Text = "Enrollment No"
        '
        'GB1
        '
        Me.GB1.Controls.Add(Me.cmdProceed)
        Me.GB1.Controls.Add(Me.cmbCC)
        Me.GB1.Controls.Add(Me.lblCC)
        Me.GB1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GB1.ForeColor = System.Drawing.Color.Yellow
        Me.GB1.Location = New System.Drawing.Point(96, 28)
        Me.GB1.Name = "GB1"
        Me.GB1.Size = New System.Drawing.Size(835, 46)
        Me.GB1.TabIndex = 43
        Me.GB1.TabStop = False
        Me.GB1.Text = "Student's Feedback  To NAO"
        '
        'cmdProceed
        '
        Me.cmdProceed.BackColor = System.Drawing.Color.White
        Me.cmdProceed.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdProceed.ForeColor = System.Drawing.Color.Maroon
        Me.cmdProceed.Location = New System.Drawing.Point(498, 16)
        Me.cmdProceed.Name = "cmdProceed"
        Me.cmdProceed.Size = New System.Drawing.Size(77, 22)
        Me.cmdProceed.TabIndex = 39
        Me.cmdProceed.Text = "&Proceed"
        Me.cmdProceed.UseVisualStyleBackColor = False
        '
        'cmbCC
        '
        Me.cmbCC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCC.FormattingEnabled = True
        Me.cmbCC.Location = New System.Drawing.Point(432, 16)
        Me.cmbCC.Name = "cmbCC"
        Me.cmbCC.Size = New System.Drawing.Size(60, 24)
        Me.cmbCC.TabIndex = 37
        '
        'lblCC
        '
        Me.lblCC.AutoSize = True
        Me.lblCC.BackColor = System.Drawing.Color.Maroon
        Me.lblCC.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCC.ForeColor = System.Drawing.Color.White
        Me.lblCC.Location = New System.Drawing.Point(340, 18)
        Me.lblCC.Name = "lblCC"
        Me.lblCC.Size = New System.Drawing.Size(86, 13)
        Me.lblCC.TabIndex = 38
        Me.lblCC.Text = "Centre Code"
        '
        'StudentFBNAO
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Maroon
        Me.ClientSize = New System.Drawing.Size(1028, 746)
        Me.Controls.Add(Me.GB2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.GB1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "StudentFBNAO"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Student FeedBack National Academic Operations"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.GB2.ResumeLayout(False)
        Me.GB2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.GB1.ResumeLayout(False)
        Me.GB1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GB2 As System.Windows.Forms.GroupBox
    Friend WithEvents lblMove As System.Windows.Forms.Label
    Friend WithEvents cmdLast As System.Windows.Forms.Button
    Friend WithEvents cmdPrevious As System.Windows.Forms.Button
    Friend WithEvents cmdNext As System.Windows.Forms.Button
    Friend WithEvents lblNavi As System.Windows.Forms.Label
    Friend WithEvents cmdFirst As System.Windows.Forms.Button
    Friend WithEvents lblCnt As System.Windows.Forms.Label
    Friend WithEvents lblTot As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cmdSub As System.Windows.Forms.Button
    Friend WithEvents txtActBy As System.Windows.Forms.TextBox
    Friend WithEvents lblActBy As System.Windows.Forms.Label
    Friend WithEvents txtActMsg As System.Windows.Forms.TextBox
    Friend WithEvents lblAct As System.Windows.Forms.Label
    Friend WithEvents txtActOn As System.Windows.Forms.TextBox
    Friend WithEvents lblActOn As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents cmdMail As System.Windows.Forms.Button
    Friend WithEvents txtFBMSG As System.Windows.Forms.TextBox
    Friend WithEvents lblFollowup As System.Windows.Forms.Label
    Friend WithEvents txtMail As System.Windows.Forms.TextBox
    Friend WithEvents lblMail As System.Windows.Forms.Label
    Friend WithEvents txtDat As System.Windows.Forms.TextBox
    Friend WithEvents lblDat As System.Windows.Forms.Label
    Friend WithEvents txtSubject As System.Windows.Forms.TextBox
    Friend WithEvents lblSubject As System.Windows.Forms.Label
    Friend WithEvents txtMob As System.Windows.Forms.TextBox
    Friend WithEvents lblMob As System.Windows.Forms.Label
    Friend WithEvents txtBC As System.Windows.Forms.TextBox
    Friend WithEvents lblBC As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents txtENo As System.Windows.Forms.TextBox
    Friend WithEvents lblEno As System.Windows.Forms.Label
    Friend WithEvents GB1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdProceed As System.Windows.Forms.Button
    Friend WithEvents cmbCC As System.Windows.Forms.ComboBox
    Friend WithEvents lblCC As System.Windows.Forms.Label
    Friend WithEvents lblFBId As System.Windows.Forms.Label
    Friend WithEvents txtfbid As System.Windows.Forms.TextBox
End Class
