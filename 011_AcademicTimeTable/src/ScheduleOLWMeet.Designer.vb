<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ScheduleOLWMeet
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
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.txtSchedDat = New System.Windows.Forms.TextBox
        Me.cmdClear = New System.Windows.Forms.Button
        Me.txtDet = New System.Windows.Forms.TextBox
        Me.lblDetails = New System.Windows.Forms.Label
        Me.cmbMeetType = New System.Windows.Forms.ComboBox
        Me.lblMeetType = New System.Windows.Forms.Label
        Me.txtDurHr = New System.Windows.Forms.TextBox
        Me.lblDurHr = New System.Windows.Forms.Label
        Me.txtClass = New System.Windows.Forms.TextBox
        Me.lblCls = New System.Windows.Forms.Label
        Me.lblTime = New System.Windows.Forms.Label
        Me.Calendar1 = New System.Windows.Forms.DateTimePicker
        Me.txtTS = New System.Windows.Forms.TextBox
        Me.lblTS = New System.Windows.Forms.Label
        Me.lblAll = New System.Windows.Forms.Label
        Me.lblWebMeeting = New System.Windows.Forms.Label
        Me.cmdSubmit = New System.Windows.Forms.Button
        Me.lblSD = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Maroon
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.txtSchedDat)
        Me.Panel1.Controls.Add(Me.cmdClear)
        Me.Panel1.Controls.Add(Me.txtDet)
        Me.Panel1.Controls.Add(Me.lblDetails)
        Me.Panel1.Controls.Add(Me.cmbMeetType)
        Me.Panel1.Controls.Add(Me.lblMeetType)
        Me.Panel1.Controls.Add(Me.txtDurHr)
        Me.Panel1.Controls.Add(Me.lblDurHr)
        Me.Panel1.Controls.Add(Me.txtClass)
        Me.Panel1.Controls.Add(Me.lblCls)
        Me.Panel1.Controls.Add(Me.lblTime)
        Me.Panel1.Controls.Add(Me.Calendar1)
        Me.Panel1.Controls.Add(Me.txtTS)
        Me.Panel1.Controls.Add(Me.lblTS)
        Me.Panel1.Controls.Add(Me.lblAll)
        Me.Panel1.Controls.Add(Me.lblWebMeeting)
        Me.Panel1.Controls.Add(Me.cmdSubmit)
        Me.Panel1.Controls.Add(Me.lblSD)
        Me.Panel1.Location = New System.Drawing.Point(146, 12)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(724, 178)
        Me.Panel1.TabIndex = 11
        '
        'txtSchedDat
        '
        Me.txtSchedDat.Location = New System.Drawing.Point(109, 59)
        Me.txtSchedDat.MaxLength = 5
        Me.txtSchedDat.Name = "txtSchedDat"
        Me.txtSchedDat.Size = New System.Drawing.Size(108, 20)
        Me.txtSchedDat.TabIndex = 0
        '
        'cmdClear
        '
        Me.cmdClear.BackColor = System.Drawing.Color.White
        Me.cmdClear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClear.ForeColor = System.Drawing.Color.Maroon
        Me.cmdClear.Location = New System.Drawing.Point(416, 141)
        Me.cmdClear.Name = "cmdClear"
        Me.cmdClear.Size = New System.Drawing.Size(60, 22)
        Me.cmdClear.TabIndex = 7
        Me.cmdClear.Text = "&Clear"
        Me.cmdClear.UseVisualStyleBackColor = False
        '
        'txtDet
        '
        Me.txtDet.Location = New System.Drawing.Point(320, 91)
        Me.txtDet.MaxLength = 2000
        Me.txtDet.Multiline = True
        Me.txtDet.Name = "txtDet"
        Me.txtDet.Size = New System.Drawing.Size(388, 44)
        Me.txtDet.TabIndex = 5
        '
        'lblDetails
        '
        Me.lblDetails.AutoSize = True
        Me.lblDetails.BackColor = System.Drawing.Color.Maroon
        Me.lblDetails.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDetails.ForeColor = System.Drawing.Color.White
        Me.lblDetails.Location = New System.Drawing.Point(240, 93)
        Me.lblDetails.Name = "lblDetails"
        Me.lblDetails.Size = New System.Drawing.Size(52, 13)
        Me.lblDetails.TabIndex = 44
        Me.lblDetails.Text = "Details"
        '
        'cmbMeetType
        '
        Me.cmbMeetType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMeetType.FormattingEnabled = True
        Me.cmbMeetType.Location = New System.Drawing.Point(109, 90)
        Me.cmbMeetType.Name = "cmbMeetType"
        Me.cmbMeetType.Size = New System.Drawing.Size(125, 21)
        Me.cmbMeetType.TabIndex = 4
        '
        'lblMeetType
        '
        Me.lblMeetType.AutoSize = True
        Me.lblMeetType.BackColor = System.Drawing.Color.Maroon
        Me.lblMeetType.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMeetType.ForeColor = System.Drawing.Color.White
        Me.lblMeetType.Location = New System.Drawing.Point(8, 93)
        Me.lblMeetType.Name = "lblMeetType"
        Me.lblMeetType.Size = New System.Drawing.Size(94, 13)
        Me.lblMeetType.TabIndex = 43
        Me.lblMeetType.Text = "Meeting Type"
        '
        'txtDurHr
        '
        Me.txtDurHr.Location = New System.Drawing.Point(664, 60)
        Me.txtDurHr.MaxLength = 2
        Me.txtDurHr.Name = "txtDurHr"
        Me.txtDurHr.Size = New System.Drawing.Size(44, 20)
        Me.txtDurHr.TabIndex = 3
        '
        'lblDurHr
        '
        Me.lblDurHr.AutoSize = True
        Me.lblDurHr.BackColor = System.Drawing.Color.Maroon
        Me.lblDurHr.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDurHr.ForeColor = System.Drawing.Color.White
        Me.lblDurHr.Location = New System.Drawing.Point(557, 63)
        Me.lblDurHr.Name = "lblDurHr"
        Me.lblDurHr.Size = New System.Drawing.Size(101, 13)
        Me.lblDurHr.TabIndex = 41
        Me.lblDurHr.Text = "Duration (Hrs)"
        '
        'txtClass
        '
        Me.txtClass.Location = New System.Drawing.Point(475, 60)
        Me.txtClass.MaxLength = 5
        Me.txtClass.Name = "txtClass"
        Me.txtClass.Size = New System.Drawing.Size(77, 20)
        Me.txtClass.TabIndex = 2
        '
        'lblCls
        '
        Me.lblCls.AutoSize = True
        Me.lblCls.BackColor = System.Drawing.Color.Maroon
        Me.lblCls.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCls.ForeColor = System.Drawing.Color.White
        Me.lblCls.Location = New System.Drawing.Point(401, 63)
        Me.lblCls.Name = "lblCls"
        Me.lblCls.Size = New System.Drawing.Size(68, 13)
        Me.lblCls.TabIndex = 39
        Me.lblCls.Text = "Class(es)"
        '
        'lblTime
        '
        Me.lblTime.AutoSize = True
        Me.lblTime.BackColor = System.Drawing.Color.Maroon
        Me.lblTime.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblTime.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTime.ForeColor = System.Drawing.Color.Gold
        Me.lblTime.Location = New System.Drawing.Point(240, 44)
        Me.lblTime.Name = "lblTime"
        Me.lblTime.Size = New System.Drawing.Size(106, 13)
        Me.lblTime.TabIndex = 37
        Me.lblTime.Text = "4Digits (24Hrs)"
        '
        'Calendar1
        '
        Me.Calendar1.Location = New System.Drawing.Point(213, 59)
        Me.Calendar1.Name = "Calendar1"
        Me.Calendar1.Size = New System.Drawing.Size(21, 20)
        Me.Calendar1.TabIndex = 0
        '
        'txtTS
        '
        Me.txtTS.Location = New System.Drawing.Point(321, 60)
        Me.txtTS.MaxLength = 5
        Me.txtTS.Name = "txtTS"
        Me.txtTS.Size = New System.Drawing.Size(76, 20)
        Me.txtTS.TabIndex = 1
        Me.txtTS.Text = "hh:mm"
        '
        'lblTS
        '
        Me.lblTS.AutoSize = True
        Me.lblTS.BackColor = System.Drawing.Color.Maroon
        Me.lblTS.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTS.ForeColor = System.Drawing.Color.White
        Me.lblTS.Location = New System.Drawing.Point(240, 63)
        Me.lblTS.Name = "lblTS"
        Me.lblTS.Size = New System.Drawing.Size(75, 13)
        Me.lblTS.TabIndex = 16
        Me.lblTS.Text = "Time Start"
        '
        'lblAll
        '
        Me.lblAll.AutoSize = True
        Me.lblAll.BackColor = System.Drawing.Color.Maroon
        Me.lblAll.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAll.ForeColor = System.Drawing.Color.Lime
        Me.lblAll.Location = New System.Drawing.Point(89, 31)
        Me.lblAll.Name = "lblAll"
        Me.lblAll.Size = New System.Drawing.Size(588, 13)
        Me.lblAll.TabIndex = 14
        Me.lblAll.Text = "Note: * - Refers to All Classes, For more than one classes, put a comma between " & _
            "classes."
        '
        'lblWebMeeting
        '
        Me.lblWebMeeting.AutoSize = True
        Me.lblWebMeeting.Font = New System.Drawing.Font("Bodoni MT Black", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWebMeeting.ForeColor = System.Drawing.Color.Yellow
        Me.lblWebMeeting.Location = New System.Drawing.Point(188, 0)
        Me.lblWebMeeting.Name = "lblWebMeeting"
        Me.lblWebMeeting.Size = New System.Drawing.Size(263, 18)
        Me.lblWebMeeting.TabIndex = 0
        Me.lblWebMeeting.Text = "Schedule for Online Web Meeting"
        '
        'cmdSubmit
        '
        Me.cmdSubmit.BackColor = System.Drawing.Color.White
        Me.cmdSubmit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSubmit.ForeColor = System.Drawing.Color.Maroon
        Me.cmdSubmit.Location = New System.Drawing.Point(350, 141)
        Me.cmdSubmit.Name = "cmdSubmit"
        Me.cmdSubmit.Size = New System.Drawing.Size(60, 22)
        Me.cmdSubmit.TabIndex = 6
        Me.cmdSubmit.Text = "&Submit"
        Me.cmdSubmit.UseVisualStyleBackColor = False
        '
        'lblSD
        '
        Me.lblSD.AutoSize = True
        Me.lblSD.BackColor = System.Drawing.Color.Maroon
        Me.lblSD.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSD.ForeColor = System.Drawing.Color.White
        Me.lblSD.Location = New System.Drawing.Point(8, 60)
        Me.lblSD.Name = "lblSD"
        Me.lblSD.Size = New System.Drawing.Size(100, 13)
        Me.lblSD.TabIndex = 8
        Me.lblSD.Text = "Schedule Date"
        '
        'ScheduleOLWMeet
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1028, 233)
        Me.Controls.Add(Me.Panel1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ScheduleOLWMeet"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ScheduleOLWMeet"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Calendar1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtTS As System.Windows.Forms.TextBox
    Friend WithEvents lblTS As System.Windows.Forms.Label
    Friend WithEvents lblAll As System.Windows.Forms.Label
    Friend WithEvents lblWebMeeting As System.Windows.Forms.Label
    Friend WithEvents cmdSubmit As System.Windows.Forms.Button
    Friend WithEvents lblSD As System.Windows.Forms.Label
    Friend WithEvents txtClass As System.Windows.Forms.TextBox
    Friend WithEvents lblCls As System.Windows.Forms.Label
    Friend WithEvents txtDurHr As System.Windows.Forms.TextBox
    Friend WithEvents lblDurHr As System.Windows.Forms.Label
    Friend WithEvents cmbMeetType As System.Windows.Forms.ComboBox
    Friend WithEvents lblMeetType As System.Windows.Forms.Label
    Friend WithEvents lblTime As System.Windows.Forms.Label
    Friend WithEvents txtDet As System.Windows.Forms.TextBox
    Friend WithEvents lblDetails As System.Windows.Forms.Label
    Friend WithEvents cmdClear As System.Windows.Forms.Button
    Friend WithEvents txtSchedDat As System.Windows.Forms.TextBox
End Class
