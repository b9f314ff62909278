<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ImportStaffTTInAndOut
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
        Me.lblPercent = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.cmbCC = New System.Windows.Forms.ComboBox
        Me.lblCC = New System.Windows.Forms.Label
        Me.Calendar2 = New System.Windows.Forms.DateTimePicker
        Me.txtED = New System.Windows.Forms.TextBox
        Me.lblED = New System.Windows.Forms.Label
        Me.Calendar1 = New System.Windows.Forms.DateTimePicker
        Me.txtSD = New System.Windows.Forms.TextBox
        Me.lblSD = New System.Windows.Forms.Label
        Me.cmdProceed = New System.Windows.Forms.Button
        Me.GB1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GB1
        '
        Me.GB1.Controls.Add(Me.lblPercent)
        Me.GB1.Controls.Add(Me.Label3)
        Me.GB1.Controls.Add(Me.ProgressBar1)
        Me.GB1.Controls.Add(Me.cmbCC)
        Me.GB1.Controls.Add(Me.lblCC)
        Me.GB1.Controls.Add(Me.Calendar2)
        Me.GB1.Controls.Add(Me.txtED)
        Me.GB1.Controls.Add(Me.lblED)
        Me.GB1.Controls.Add(Me.Calendar1)
        Me.GB1.Controls.Add(Me.txtSD)
        Me.GB1.Controls.Add(Me.lblSD)
        Me.GB1.Controls.Add(Me.cmdProceed)
        Me.GB1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GB1.ForeColor = System.Drawing.Color.Yellow
        Me.GB1.Location = New System.Drawing.Point(12, 12)
        Me.GB1.Name = "GB1"
        Me.GB1.Size = New System.Drawing.Size(622, 108)
        Me.GB1.TabIndex = 25
        Me.GB1.TabStop = False
        Me.GB1.Text = "Staff TimeTable In And Out - Import"
        '
        'lblPercent
        '
        Me.lblPercent.AutoSize = True
        Me.lblPercent.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPercent.ForeColor = System.Drawing.Color.GreenYellow
        Me.lblPercent.Location = New System.Drawing.Point(543, 65)
        Me.lblPercent.Name = "lblPercent"
        Me.lblPercent.Size = New System.Drawing.Size(28, 15)
        Me.lblPercent.TabIndex = 53
        Me.lblPercent.Text = "per"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.GreenYellow
        Me.Label3.Location = New System.Drawing.Point(570, 65)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(19, 15)
        Me.Label3.TabIndex = 52
        Me.Label3.Text = "%"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.BackColor = System.Drawing.SystemColors.Control
        Me.ProgressBar1.Location = New System.Drawing.Point(21, 59)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(516, 21)
        Me.ProgressBar1.TabIndex = 51
        '
        'cmbCC
        '
        Me.cmbCC.FormattingEnabled = True
        Me.cmbCC.Location = New System.Drawing.Point(110, 32)
        Me.cmbCC.Name = "cmbCC"
        Me.cmbCC.Size = New System.Drawing.Size(60, 24)
        Me.cmbCC.TabIndex = 49
        '
        'lblCC
        '
        Me.lblCC.AutoSize = True
        Me.lblCC.BackColor = System.Drawing.Color.Maroon
        Me.lblCC.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCC.ForeColor = System.Drawing.Color.White
        Me.lblCC.Location = New System.Drawing.Point(18, 36)
        Me.lblCC.Name = "lblCC"
        Me.lblCC.Size = New System.Drawing.Size(86, 13)
        Me.lblCC.TabIndex = 50
        Me.lblCC.Text = "Centre Code"
        '
        'Calendar2
        '
        Me.Calendar2.Location = New System.Drawing.Point(520, 32)
        Me.Calendar2.Name = "Calendar2"
        Me.Calendar2.Size = New System.Drawing.Size(17, 22)
        Me.Calendar2.TabIndex = 48
        '
        'txtED
        '
        Me.txtED.Location = New System.Drawing.Point(434, 32)
        Me.txtED.Name = "txtED"
        Me.txtED.Size = New System.Drawing.Size(87, 22)
        Me.txtED.TabIndex = 47
        '
        'lblED
        '
        Me.lblED.AutoSize = True
        Me.lblED.BackColor = System.Drawing.Color.Maroon
        Me.lblED.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblED.ForeColor = System.Drawing.Color.White
        Me.lblED.Location = New System.Drawing.Point(363, 35)
        Me.lblED.Name = "lblED"
        Me.lblED.Size = New System.Drawing.Size(65, 13)
        Me.lblED.TabIndex = 46
        Me.lblED.Text = "End Date"
        '
        'Calendar1
        '
        Me.Calendar1.Location = New System.Drawing.Point(340, 32)
        Me.Calendar1.Name = "Calendar1"
        Me.Calendar1.Size = New System.Drawing.Size(17, 22)
        Me.Calendar1.TabIndex = 45
        '
        'txtSD
        '
        Me.txtSD.Location = New System.Drawing.Point(262, 32)
        Me.txtSD.Name = "txtSD"
        Me.txtSD.Size = New System.Drawing.Size(80, 22)
        Me.txtSD.TabIndex = 44
        '
        'lblSD
        '
        Me.lblSD.AutoSize = True
        Me.lblSD.BackColor = System.Drawing.Color.Maroon
        Me.lblSD.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSD.ForeColor = System.Drawing.Color.White
        Me.lblSD.Location = New System.Drawing.Point(183, 36)
        Me.lblSD.Name = "lblSD"
        Me.lblSD.Size = New System.Drawing.Size(73, 13)
        Me.lblSD.TabIndex = 43
        Me.lblSD.Text = "Start Date"
        '
        'cmdProceed
        '
        Me.cmdProceed.BackColor = System.Drawing.SystemColors.Control
        Me.cmdProceed.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdProceed.ForeColor = System.Drawing.Color.Maroon
        Me.cmdProceed.Location = New System.Drawing.Point(543, 30)
        Me.cmdProceed.Name = "cmdProceed"
        Me.cmdProceed.Size = New System.Drawing.Size(67, 22)
        Me.cmdProceed.TabIndex = 42
        Me.cmdProceed.Text = "&Proceed"
        Me.cmdProceed.UseVisualStyleBackColor = False
        '
        'ImportStaffTTInAndOut
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Maroon
        Me.ClientSize = New System.Drawing.Size(641, 135)
        Me.Controls.Add(Me.GB1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ImportStaffTTInAndOut"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "ImportStaffTTInAndOut"
        Me.GB1.ResumeLayout(False)
        Me.GB1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GB1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblPercent As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents cmbCC As System.Windows.Forms.ComboBox
    Friend WithEvents lblCC As System.Windows.Forms.Label
    Friend WithEvents Calendar2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtED As System.Windows.Forms.TextBox
    Friend WithEvents lblED As System.Windows.Forms.Label
    Friend WithEvents Calendar1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtSD As System.Windows.Forms.TextBox
    Friend WithEvents lblSD As System.Windows.Forms.Label
    Friend WithEvents cmdProceed As System.Windows.Forms.Button
End Class
