<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LeaveApplication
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblTime = New System.Windows.Forms.Label()
        Me.DF = New System.Windows.Forms.DateTimePicker()
        Me.txtApproveName = New System.Windows.Forms.TextBox()
        Me.lblApproveName = New System.Windows.Forms.Label()
        Me.cmbApproveBy = New System.Windows.Forms.ComboBox()
        Me.lblApproveBy = New System.Windows.Forms.Label()
        Me.txtGround = New System.Windows.Forms.TextBox()
        Me.lblGround = New System.Windows.Forms.Label()
        Me.cmbApplyBy = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtTT = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.DT = New System.Windows.Forms.DateTimePicker()
        Me.lblDT = New System.Windows.Forms.Label()
        Me.txtTF = New System.Windows.Forms.TextBox()
        Me.lblTF = New System.Windows.Forms.Label()
        Me.txtENo = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbCC = New System.Windows.Forms.ComboBox()
        Me.lblCC = New System.Windows.Forms.Label()
        Me.lblLeave = New System.Windows.Forms.Label()
        Me.cmdSubmit = New System.Windows.Forms.Button()
        Me.lblDF = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.lblTime)
        Me.Panel1.Controls.Add(Me.DF)
        Me.Panel1.Controls.Add(Me.txtApproveName)
        Me.Panel1.Controls.Add(Me.lblApproveName)
        Me.Panel1.Controls.Add(Me.cmbApproveBy)
        Me.Panel1.Controls.Add(Me.lblApproveBy)
        Me.Panel1.Controls.Add(Me.txtGround)
        Me.Panel1.Controls.Add(Me.lblGround)
        Me.Panel1.Controls.Add(Me.cmbApplyBy)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.txtTT)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.DT)
        Me.Panel1.Controls.Add(Me.lblDT)
        Me.Panel1.Controls.Add(Me.txtTF)
        Me.Panel1.Controls.Add(Me.lblTF)
        Me.Panel1.Controls.Add(Me.txtENo)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.cmbCC)
        Me.Panel1.Controls.Add(Me.lblCC)
        Me.Panel1.Controls.Add(Me.lblLeave)
        Me.Panel1.Controls.Add(Me.cmdSubmit)
        Me.Panel1.Controls.Add(Me.lblDF)
        Me.Panel1.Location = New System.Drawing.Point(4, 1)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(653, 207)
        Me.Panel1.TabIndex = 10
        '
        'lblTime
        '
        Me.lblTime.AutoSize = True
        Me.lblTime.BackColor = System.Drawing.Color.Maroon
        Me.lblTime.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblTime.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTime.ForeColor = System.Drawing.Color.Gold
        Me.lblTime.Location = New System.Drawing.Point(387, 160)
        Me.lblTime.Name = "lblTime"
        Me.lblTime.Size = New System.Drawing.Size(193, 13)
        Me.lblTime.TabIndex = 37
        Me.lblTime.Text = "24Hr Format (hhmm / hmm)"
        '
        'DF
        '
        Me.DF.Location = New System.Drawing.Point(157, 61)
        Me.DF.Name = "DF"
        Me.DF.Size = New System.Drawing.Size(125, 20)
        Me.DF.TabIndex = 2
        '
        'txtApproveName
        '
        Me.txtApproveName.Location = New System.Drawing.Point(431, 137)
        Me.txtApproveName.Name = "txtApproveName"
        Me.txtApproveName.Size = New System.Drawing.Size(149, 20)
        Me.txtApproveName.TabIndex = 9
        '
        'lblApproveName
        '
        Me.lblApproveName.AutoSize = True
        Me.lblApproveName.BackColor = System.Drawing.Color.Maroon
        Me.lblApproveName.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblApproveName.ForeColor = System.Drawing.Color.White
        Me.lblApproveName.Location = New System.Drawing.Point(307, 141)
        Me.lblApproveName.Name = "lblApproveName"
        Me.lblApproveName.Size = New System.Drawing.Size(127, 13)
        Me.lblApproveName.TabIndex = 28
        Me.lblApproveName.Text = "ApprovedBy Name"
        '
        'cmbApproveBy
        '
        Me.cmbApproveBy.FormattingEnabled = True
        Me.cmbApproveBy.Location = New System.Drawing.Point(156, 137)
        Me.cmbApproveBy.Name = "cmbApproveBy"
        Me.cmbApproveBy.Size = New System.Drawing.Size(126, 21)
        Me.cmbApproveBy.TabIndex = 8
        '
        'lblApproveBy
        '
        Me.lblApproveBy.AutoSize = True
        Me.lblApproveBy.BackColor = System.Drawing.Color.Maroon
        Me.lblApproveBy.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblApproveBy.ForeColor = System.Drawing.Color.White
        Me.lblApproveBy.Location = New System.Drawing.Point(64, 140)
        Me.lblApproveBy.Name = "lblApproveBy"
        Me.lblApproveBy.Size = New System.Drawing.Size(90, 13)
        Me.lblApproveBy.TabIndex = 27
        Me.lblApproveBy.Text = "Approved By"
        '
        'txtGround
        '
        Me.txtGround.Location = New System.Drawing.Point(431, 112)
        Me.txtGround.Name = "txtGround"
        Me.txtGround.Size = New System.Drawing.Size(149, 20)
        Me.txtGround.TabIndex = 7
        '
        'lblGround
        '
        Me.lblGround.AutoSize = True
        Me.lblGround.BackColor = System.Drawing.Color.Maroon
        Me.lblGround.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGround.ForeColor = System.Drawing.Color.White
        Me.lblGround.Location = New System.Drawing.Point(307, 115)
        Me.lblGround.Name = "lblGround"
        Me.lblGround.Size = New System.Drawing.Size(93, 13)
        Me.lblGround.TabIndex = 24
        Me.lblGround.Text = "On Ground Of"
        '
        'cmbApplyBy
        '
        Me.cmbApplyBy.FormattingEnabled = True
        Me.cmbApplyBy.Location = New System.Drawing.Point(156, 111)
        Me.cmbApplyBy.Name = "cmbApplyBy"
        Me.cmbApplyBy.Size = New System.Drawing.Size(126, 21)
        Me.cmbApplyBy.TabIndex = 6
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Maroon
        Me.Label4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(64, 114)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(76, 13)
        Me.Label4.TabIndex = 23
        Me.Label4.Text = "Applied By"
        '
        'txtTT
        '
        Me.txtTT.Location = New System.Drawing.Point(431, 86)
        Me.txtTT.Name = "txtTT"
        Me.txtTT.Size = New System.Drawing.Size(149, 20)
        Me.txtTT.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Maroon
        Me.Label2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(307, 89)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 13)
        Me.Label2.TabIndex = 20
        Me.Label2.Text = "Time To"
        '
        'DT
        '
        Me.DT.Location = New System.Drawing.Point(156, 85)
        Me.DT.Name = "DT"
        Me.DT.Size = New System.Drawing.Size(126, 20)
        Me.DT.TabIndex = 4
        '
        'lblDT
        '
        Me.lblDT.AutoSize = True
        Me.lblDT.BackColor = System.Drawing.Color.Maroon
        Me.lblDT.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDT.ForeColor = System.Drawing.Color.White
        Me.lblDT.Location = New System.Drawing.Point(64, 90)
        Me.lblDT.Name = "lblDT"
        Me.lblDT.Size = New System.Drawing.Size(57, 13)
        Me.lblDT.TabIndex = 19
        Me.lblDT.Text = "Date To"
        '
        'txtTF
        '
        Me.txtTF.Location = New System.Drawing.Point(431, 60)
        Me.txtTF.MaxLength = 5
        Me.txtTF.Name = "txtTF"
        Me.txtTF.Size = New System.Drawing.Size(149, 20)
        Me.txtTF.TabIndex = 3
        '
        'lblTF
        '
        Me.lblTF.AutoSize = True
        Me.lblTF.BackColor = System.Drawing.Color.Maroon
        Me.lblTF.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTF.ForeColor = System.Drawing.Color.White
        Me.lblTF.Location = New System.Drawing.Point(307, 63)
        Me.lblTF.Name = "lblTF"
        Me.lblTF.Size = New System.Drawing.Size(77, 13)
        Me.lblTF.TabIndex = 16
        Me.lblTF.Text = "Time From"
        '
        'txtENo
        '
        Me.txtENo.Location = New System.Drawing.Point(431, 34)
        Me.txtENo.Name = "txtENo"
        Me.txtENo.Size = New System.Drawing.Size(149, 20)
        Me.txtENo.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Maroon
        Me.Label1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(307, 37)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(99, 13)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "Enrollment No"
        '
        'cmbCC
        '
        Me.cmbCC.FormattingEnabled = True
        Me.cmbCC.Location = New System.Drawing.Point(156, 34)
        Me.cmbCC.Name = "cmbCC"
        Me.cmbCC.Size = New System.Drawing.Size(126, 21)
        Me.cmbCC.TabIndex = 0
        '
        'lblCC
        '
        Me.lblCC.AutoSize = True
        Me.lblCC.BackColor = System.Drawing.Color.Maroon
        Me.lblCC.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCC.ForeColor = System.Drawing.Color.White
        Me.lblCC.Location = New System.Drawing.Point(64, 37)
        Me.lblCC.Name = "lblCC"
        Me.lblCC.Size = New System.Drawing.Size(86, 13)
        Me.lblCC.TabIndex = 13
        Me.lblCC.Text = "Centre Code"
        '
        'lblLeave
        '
        Me.lblLeave.AutoSize = True
        Me.lblLeave.Font = New System.Drawing.Font("Bodoni MT Black", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLeave.ForeColor = System.Drawing.Color.Yellow
        Me.lblLeave.Location = New System.Drawing.Point(244, 0)
        Me.lblLeave.Name = "lblLeave"
        Me.lblLeave.Size = New System.Drawing.Size(156, 19)
        Me.lblLeave.TabIndex = 0
        Me.lblLeave.Text = "Leave Application"
        '
        'cmdSubmit
        '
        Me.cmdSubmit.BackColor = System.Drawing.Color.White
        Me.cmdSubmit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSubmit.ForeColor = System.Drawing.Color.Maroon
        Me.cmdSubmit.Location = New System.Drawing.Point(310, 178)
        Me.cmdSubmit.Name = "cmdSubmit"
        Me.cmdSubmit.Size = New System.Drawing.Size(60, 22)
        Me.cmdSubmit.TabIndex = 10
        Me.cmdSubmit.Text = "&Submit"
        Me.cmdSubmit.UseVisualStyleBackColor = False
        '
        'lblDF
        '
        Me.lblDF.AutoSize = True
        Me.lblDF.BackColor = System.Drawing.Color.Maroon
        Me.lblDF.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDF.ForeColor = System.Drawing.Color.White
        Me.lblDF.Location = New System.Drawing.Point(64, 63)
        Me.lblDF.Name = "lblDF"
        Me.lblDF.Size = New System.Drawing.Size(75, 13)
        Me.lblDF.TabIndex = 8
        Me.lblDF.Text = "Date From"
        '
        'LeaveApplication
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Maroon
        Me.ClientSize = New System.Drawing.Size(663, 216)
        Me.Controls.Add(Me.Panel1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "LeaveApplication"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "LeaveApplication"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cmbCC As System.Windows.Forms.ComboBox
    Friend WithEvents lblCC As System.Windows.Forms.Label
    Friend WithEvents lblLeave As System.Windows.Forms.Label
    Friend WithEvents cmdSubmit As System.Windows.Forms.Button
    Friend WithEvents lblDF As System.Windows.Forms.Label
    Friend WithEvents txtENo As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtTF As System.Windows.Forms.TextBox
    Friend WithEvents lblTF As System.Windows.Forms.Label
    Friend WithEvents txtTT As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents DT As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblDT As System.Windows.Forms.Label
    Friend WithEvents txtGround As System.Windows.Forms.TextBox
    Friend WithEvents lblGround As System.Windows.Forms.Label
    Friend WithEvents cmbApplyBy As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtApproveName As System.Windows.Forms.TextBox
    Friend WithEvents lblApproveName As System.Windows.Forms.Label
    Friend WithEvents cmbApproveBy As System.Windows.Forms.ComboBox
    Friend WithEvents lblApproveBy As System.Windows.Forms.Label
    Friend WithEvents DF As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblTime As System.Windows.Forms.Label
End Class
