<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TimeTableStop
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
        Me.OptSel = New System.Windows.Forms.RadioButton()
        Me.OptComp = New System.Windows.Forms.RadioButton()
        Me.cmbCC = New System.Windows.Forms.ComboBox()
        Me.lblCC = New System.Windows.Forms.Label()
        Me.Calendar2 = New System.Windows.Forms.DateTimePicker()
        Me.txtED = New System.Windows.Forms.TextBox()
        Me.lblED = New System.Windows.Forms.Label()
        Me.Calendar1 = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtSD = New System.Windows.Forms.TextBox()
        Me.lblSD = New System.Windows.Forms.Label()
        Me.cmdProceed = New System.Windows.Forms.Button()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.OptSel)
        Me.Panel1.Controls.Add(Me.OptComp)
        Me.Panel1.Controls.Add(Me.cmbCC)
        Me.Panel1.Controls.Add(Me.lblCC)
        Me.Panel1.Controls.Add(Me.Calendar2)
        Me.Panel1.Controls.Add(Me.txtED)
        Me.Panel1.Controls.Add(Me.lblED)
        Me.Panel1.Controls.Add(Me.Calendar1)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.txtSD)
        Me.Panel1.Controls.Add(Me.lblSD)
        Me.Panel1.Controls.Add(Me.cmdProceed)
        Me.Panel1.Location = New System.Drawing.Point(190, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(666, 121)
        Me.Panel1.TabIndex = 30
        '
        'OptSel
        '
        Me.OptSel.AutoSize = True
        Me.OptSel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptSel.ForeColor = System.Drawing.Color.Lime
        Me.OptSel.Location = New System.Drawing.Point(442, 40)
        Me.OptSel.Name = "OptSel"
        Me.OptSel.Size = New System.Drawing.Size(191, 19)
        Me.OptSel.TabIndex = 45
        Me.OptSel.TabStop = True
        Me.OptSel.Text = "Stop for a selected Centre"
        Me.OptSel.UseVisualStyleBackColor = True
        '
        'OptComp
        '
        Me.OptComp.AutoSize = True
        Me.OptComp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptComp.ForeColor = System.Drawing.Color.Lime
        Me.OptComp.Location = New System.Drawing.Point(30, 40)
        Me.OptComp.Name = "OptComp"
        Me.OptComp.Size = New System.Drawing.Size(267, 19)
        Me.OptComp.TabIndex = 44
        Me.OptComp.TabStop = True
        Me.OptComp.Text = "Stop for Complete Controlling Centres"
        Me.OptComp.UseVisualStyleBackColor = True
        '
        'cmbCC
        '
        Me.cmbCC.FormattingEnabled = True
        Me.cmbCC.Location = New System.Drawing.Point(118, 83)
        Me.cmbCC.Name = "cmbCC"
        Me.cmbCC.Size = New System.Drawing.Size(60, 21)
        Me.cmbCC.TabIndex = 34
        '
        'lblCC
        '
        Me.lblCC.AutoSize = True
        Me.lblCC.BackColor = System.Drawing.Color.Maroon
        Me.lblCC.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCC.ForeColor = System.Drawing.Color.White
        Me.lblCC.Location = New System.Drawing.Point(26, 87)
        Me.lblCC.Name = "lblCC"
        Me.lblCC.Size = New System.Drawing.Size(86, 13)
        Me.lblCC.TabIndex = 35
        Me.lblCC.Text = "Centre Code"
        '
        'Calendar2
        '
        Me.Calendar2.Location = New System.Drawing.Point(528, 83)
        Me.Calendar2.Name = "Calendar2"
        Me.Calendar2.Size = New System.Drawing.Size(17, 20)
        Me.Calendar2.TabIndex = 33
        '
        'txtED
        '
        Me.txtED.Location = New System.Drawing.Point(442, 83)
        Me.txtED.Name = "txtED"
        Me.txtED.Size = New System.Drawing.Size(87, 20)
        Me.txtED.TabIndex = 32
        '
        'lblED
        '
        Me.lblED.AutoSize = True
        Me.lblED.BackColor = System.Drawing.Color.Maroon
        Me.lblED.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblED.ForeColor = System.Drawing.Color.White
        Me.lblED.Location = New System.Drawing.Point(371, 86)
        Me.lblED.Name = "lblED"
        Me.lblED.Size = New System.Drawing.Size(65, 13)
        Me.lblED.TabIndex = 31
        Me.lblED.Text = "End Date"
        '
        'Calendar1
        '
        Me.Calendar1.Location = New System.Drawing.Point(348, 83)
        Me.Calendar1.Name = "Calendar1"
        Me.Calendar1.Size = New System.Drawing.Size(17, 20)
        Me.Calendar1.TabIndex = 30
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Maroon
        Me.Label2.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Yellow
        Me.Label2.Location = New System.Drawing.Point(209, 4)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(308, 23)
        Me.Label2.TabIndex = 29
        Me.Label2.Text = "Stop Timetable On the Web"
        '
        'txtSD
        '
        Me.txtSD.Location = New System.Drawing.Point(270, 83)
        Me.txtSD.Name = "txtSD"
        Me.txtSD.Size = New System.Drawing.Size(80, 20)
        Me.txtSD.TabIndex = 15
        '
        'lblSD
        '
        Me.lblSD.AutoSize = True
        Me.lblSD.BackColor = System.Drawing.Color.Maroon
        Me.lblSD.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSD.ForeColor = System.Drawing.Color.White
        Me.lblSD.Location = New System.Drawing.Point(191, 87)
        Me.lblSD.Name = "lblSD"
        Me.lblSD.Size = New System.Drawing.Size(73, 13)
        Me.lblSD.TabIndex = 14
        Me.lblSD.Text = "Start Date"
        '
        'cmdProceed
        '
        Me.cmdProceed.BackColor = System.Drawing.Color.White
        Me.cmdProceed.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdProceed.ForeColor = System.Drawing.Color.Maroon
        Me.cmdProceed.Location = New System.Drawing.Point(551, 81)
        Me.cmdProceed.Name = "cmdProceed"
        Me.cmdProceed.Size = New System.Drawing.Size(67, 22)
        Me.cmdProceed.TabIndex = 3
        Me.cmdProceed.Text = "&Proceed"
        Me.cmdProceed.UseVisualStyleBackColor = False
        '
        'ProgressBar1
        '
        Me.ProgressBar1.BackColor = System.Drawing.Color.White
        Me.ProgressBar1.Location = New System.Drawing.Point(221, 130)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(604, 21)
        Me.ProgressBar1.TabIndex = 40
        '
        'TimeTableStop
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Maroon
        Me.ClientSize = New System.Drawing.Size(1028, 153)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.Panel1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "TimeTableStop"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "TimeTableStop"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents OptComp As System.Windows.Forms.RadioButton
    Friend WithEvents cmbCC As System.Windows.Forms.ComboBox
    Friend WithEvents lblCC As System.Windows.Forms.Label
    Friend WithEvents Calendar2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtED As System.Windows.Forms.TextBox
    Friend WithEvents lblED As System.Windows.Forms.Label
    Friend WithEvents Calendar1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtSD As System.Windows.Forms.TextBox
    Friend WithEvents lblSD As System.Windows.Forms.Label
    Friend WithEvents cmdProceed As System.Windows.Forms.Button
    Friend WithEvents OptSel As System.Windows.Forms.RadioButton
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
End Class
