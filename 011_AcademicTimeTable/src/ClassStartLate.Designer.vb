<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ClassStartLate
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
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.lblSelCID = New System.Windows.Forms.Label
        Me.txtCID = New System.Windows.Forms.TextBox
        Me.cmdConfirm = New System.Windows.Forms.Button
        Me.DataGrid1 = New System.Windows.Forms.DataGridView
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.cmbBC = New System.Windows.Forms.ComboBox
        Me.lblBC = New System.Windows.Forms.Label
        Me.cmbCC = New System.Windows.Forms.ComboBox
        Me.lblCC = New System.Windows.Forms.Label
        Me.lblRea = New System.Windows.Forms.Label
        Me.cmdProceed = New System.Windows.Forms.Button
        Me.Calendar1 = New System.Windows.Forms.DateTimePicker
        Me.lblDat = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.cmdSave = New System.Windows.Forms.Button
        Me.lblLEB = New System.Windows.Forms.Label
        Me.txtLEB = New System.Windows.Forms.TextBox
        Me.lblLSB = New System.Windows.Forms.Label
        Me.txtLSB = New System.Windows.Forms.TextBox
        Me.lblATE = New System.Windows.Forms.Label
        Me.txtATE = New System.Windows.Forms.TextBox
        Me.lblATS = New System.Windows.Forms.Label
        Me.txtATS = New System.Windows.Forms.TextBox
        Me.lblTE = New System.Windows.Forms.Label
        Me.txtTE = New System.Windows.Forms.TextBox
        Me.lblTS = New System.Windows.Forms.Label
        Me.txtTS = New System.Windows.Forms.TextBox
        Me.lblNote = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(522, 239)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(494, 19)
        Me.ProgressBar1.TabIndex = 31
        '
        'lblSelCID
        '
        Me.lblSelCID.AutoSize = True
        Me.lblSelCID.BackColor = System.Drawing.Color.Maroon
        Me.lblSelCID.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSelCID.ForeColor = System.Drawing.Color.White
        Me.lblSelCID.Location = New System.Drawing.Point(77, 242)
        Me.lblSelCID.Name = "lblSelCID"
        Me.lblSelCID.Size = New System.Drawing.Size(131, 13)
        Me.lblSelCID.TabIndex = 30
        Me.lblSelCID.Text = "Selected ClassID is"
        '
        'txtCID
        '
        Me.txtCID.Location = New System.Drawing.Point(214, 239)
        Me.txtCID.Name = "txtCID"
        Me.txtCID.Size = New System.Drawing.Size(85, 20)
        Me.txtCID.TabIndex = 29
        '
        'cmdConfirm
        '
        Me.cmdConfirm.BackColor = System.Drawing.Color.White
        Me.cmdConfirm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdConfirm.ForeColor = System.Drawing.Color.Maroon
        Me.cmdConfirm.Location = New System.Drawing.Point(449, 236)
        Me.cmdConfirm.Name = "cmdConfirm"
        Me.cmdConfirm.Size = New System.Drawing.Size(67, 22)
        Me.cmdConfirm.TabIndex = 28
        Me.cmdConfirm.Text = "&Confirm"
        Me.cmdConfirm.UseVisualStyleBackColor = False
        '
        'DataGrid1
        '
        Me.DataGrid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGrid1.Location = New System.Drawing.Point(12, 75)
        Me.DataGrid1.Name = "DataGrid1"
        Me.DataGrid1.Size = New System.Drawing.Size(1004, 156)
        Me.DataGrid1.TabIndex = 27
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.cmbBC)
        Me.Panel1.Controls.Add(Me.lblBC)
        Me.Panel1.Controls.Add(Me.cmbCC)
        Me.Panel1.Controls.Add(Me.lblCC)
        Me.Panel1.Controls.Add(Me.lblRea)
        Me.Panel1.Controls.Add(Me.cmdProceed)
        Me.Panel1.Controls.Add(Me.Calendar1)
        Me.Panel1.Controls.Add(Me.lblDat)
        Me.Panel1.Location = New System.Drawing.Point(12, 12)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1004, 57)
        Me.Panel1.TabIndex = 26
        '
        'cmbBC
        '
        Me.cmbBC.FormattingEnabled = True
        Me.cmbBC.Location = New System.Drawing.Point(382, 28)
        Me.cmbBC.Name = "cmbBC"
        Me.cmbBC.Size = New System.Drawing.Size(113, 21)
        Me.cmbBC.TabIndex = 14
        '
        'lblBC
        '
        Me.lblBC.AutoSize = True
        Me.lblBC.BackColor = System.Drawing.Color.Maroon
        Me.lblBC.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBC.ForeColor = System.Drawing.Color.White
        Me.lblBC.Location = New System.Drawing.Point(288, 31)
        Me.lblBC.Name = "lblBC"
        Me.lblBC.Size = New System.Drawing.Size(79, 13)
        Me.lblBC.TabIndex = 15
        Me.lblBC.Text = "Batch Code"
        '
        'cmbCC
        '
        Me.cmbCC.FormattingEnabled = True
        Me.cmbCC.Location = New System.Drawing.Point(200, 28)
        Me.cmbCC.Name = "cmbCC"
        Me.cmbCC.Size = New System.Drawing.Size(73, 21)
        Me.cmbCC.TabIndex = 0
        '
        'lblCC
        '
        Me.lblCC.AutoSize = True
        Me.lblCC.BackColor = System.Drawing.Color.Maroon
        Me.lblCC.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCC.ForeColor = System.Drawing.Color.White
        Me.lblCC.Location = New System.Drawing.Point(99, 31)
        Me.lblCC.Name = "lblCC"
        Me.lblCC.Size = New System.Drawing.Size(86, 13)
        Me.lblCC.TabIndex = 13
        Me.lblCC.Text = "Centre Code"
        '
        'lblRea
        '
        Me.lblRea.AutoSize = True
        Me.lblRea.Font = New System.Drawing.Font("Bodoni MT Black", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRea.ForeColor = System.Drawing.Color.Yellow
        Me.lblRea.Location = New System.Drawing.Point(410, 0)
        Me.lblRea.Name = "lblRea"
        Me.lblRea.Size = New System.Drawing.Size(138, 19)
        Me.lblRea.TabIndex = 0
        Me.lblRea.Text = "Class Start Late"
        '
        'cmdProceed
        '
        Me.cmdProceed.BackColor = System.Drawing.Color.White
        Me.cmdProceed.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdProceed.ForeColor = System.Drawing.Color.Maroon
        Me.cmdProceed.Location = New System.Drawing.Point(793, 28)
        Me.cmdProceed.Name = "cmdProceed"
        Me.cmdProceed.Size = New System.Drawing.Size(67, 22)
        Me.cmdProceed.TabIndex = 3
        Me.cmdProceed.Text = "&Proceed"
        Me.cmdProceed.UseVisualStyleBackColor = False
        '
        'Calendar1
        '
        Me.Calendar1.Location = New System.Drawing.Point(622, 27)
        Me.Calendar1.Name = "Calendar1"
        Me.Calendar1.Size = New System.Drawing.Size(152, 20)
        Me.Calendar1.TabIndex = 2
        '
        'lblDat
        '
        Me.lblDat.AutoSize = True
        Me.lblDat.BackColor = System.Drawing.Color.Maroon
        Me.lblDat.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDat.ForeColor = System.Drawing.Color.White
        Me.lblDat.Location = New System.Drawing.Point(501, 31)
        Me.lblDat.Name = "lblDat"
        Me.lblDat.Size = New System.Drawing.Size(115, 13)
        Me.lblDat.TabIndex = 9
        Me.lblDat.Text = "Attendance Date"
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.cmdSave)
        Me.Panel2.Controls.Add(Me.lblLEB)
        Me.Panel2.Controls.Add(Me.txtLEB)
        Me.Panel2.Controls.Add(Me.lblLSB)
        Me.Panel2.Controls.Add(Me.txtLSB)
        Me.Panel2.Controls.Add(Me.lblATE)
        Me.Panel2.Controls.Add(Me.txtATE)
        Me.Panel2.Controls.Add(Me.lblATS)
        Me.Panel2.Controls.Add(Me.txtATS)
        Me.Panel2.Controls.Add(Me.lblTE)
        Me.Panel2.Controls.Add(Me.txtTE)
        Me.Panel2.Controls.Add(Me.lblTS)
        Me.Panel2.Controls.Add(Me.txtTS)
        Me.Panel2.Location = New System.Drawing.Point(449, 283)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(353, 144)
        Me.Panel2.TabIndex = 32
        '
        'cmdSave
        '
        Me.cmdSave.BackColor = System.Drawing.Color.White
        Me.cmdSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ForeColor = System.Drawing.Color.Maroon
        Me.cmdSave.Location = New System.Drawing.Point(140, 105)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(67, 22)
        Me.cmdSave.TabIndex = 34
        Me.cmdSave.Text = "&Save"
        Me.cmdSave.UseVisualStyleBackColor = False
        '
        'lblLEB
        '
        Me.lblLEB.AutoSize = True
        Me.lblLEB.BackColor = System.Drawing.Color.Maroon
        Me.lblLEB.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLEB.ForeColor = System.Drawing.Color.White
        Me.lblLEB.Location = New System.Drawing.Point(249, 54)
        Me.lblLEB.Name = "lblLEB"
        Me.lblLEB.Size = New System.Drawing.Size(83, 13)
        Me.lblLEB.TabIndex = 42
        Me.lblLEB.Text = "Late End BY"
        '
        'txtLEB
        '
        Me.txtLEB.Location = New System.Drawing.Point(252, 70)
        Me.txtLEB.Name = "txtLEB"
        Me.txtLEB.Size = New System.Drawing.Size(85, 20)
        Me.txtLEB.TabIndex = 41
        '
        'lblLSB
        '
        Me.lblLSB.AutoSize = True
        Me.lblLSB.BackColor = System.Drawing.Color.Maroon
        Me.lblLSB.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLSB.ForeColor = System.Drawing.Color.White
        Me.lblLSB.Location = New System.Drawing.Point(246, 6)
        Me.lblLSB.Name = "lblLSB"
        Me.lblLSB.Size = New System.Drawing.Size(91, 13)
        Me.lblLSB.TabIndex = 40
        Me.lblLSB.Text = "Late Start BY"
        '
        'txtLSB
        '
        Me.txtLSB.Location = New System.Drawing.Point(249, 22)
        Me.txtLSB.Name = "txtLSB"
        Me.txtLSB.Size = New System.Drawing.Size(85, 20)
        Me.txtLSB.TabIndex = 39
        '
        'lblATE
        '
        Me.lblATE.AutoSize = True
        Me.lblATE.BackColor = System.Drawing.Color.Maroon
        Me.lblATE.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblATE.ForeColor = System.Drawing.Color.White
        Me.lblATE.Location = New System.Drawing.Point(128, 54)
        Me.lblATE.Name = "lblATE"
        Me.lblATE.Size = New System.Drawing.Size(108, 13)
        Me.lblATE.TabIndex = 38
        Me.lblATE.Text = "Actual TimeEnd"
        '
        'txtATE
        '
        Me.txtATE.Location = New System.Drawing.Point(131, 70)
        Me.txtATE.Name = "txtATE"
        Me.txtATE.Size = New System.Drawing.Size(85, 20)
        Me.txtATE.TabIndex = 33
        '
        'lblATS
        '
        Me.lblATS.AutoSize = True
        Me.lblATS.BackColor = System.Drawing.Color.Maroon
        Me.lblATS.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblATS.ForeColor = System.Drawing.Color.White
        Me.lblATS.Location = New System.Drawing.Point(128, 6)
        Me.lblATS.Name = "lblATS"
        Me.lblATS.Size = New System.Drawing.Size(116, 13)
        Me.lblATS.TabIndex = 36
        Me.lblATS.Text = "Actual TimeStart"
        '
        'txtATS
        '
        Me.txtATS.Location = New System.Drawing.Point(131, 22)
        Me.txtATS.Name = "txtATS"
        Me.txtATS.Size = New System.Drawing.Size(85, 20)
        Me.txtATS.TabIndex = 32
        '
        'lblTE
        '
        Me.lblTE.AutoSize = True
        Me.lblTE.BackColor = System.Drawing.Color.Maroon
        Me.lblTE.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTE.ForeColor = System.Drawing.Color.White
        Me.lblTE.Location = New System.Drawing.Point(23, 54)
        Me.lblTE.Name = "lblTE"
        Me.lblTE.Size = New System.Drawing.Size(67, 13)
        Me.lblTE.TabIndex = 34
        Me.lblTE.Text = "Time End"
        '
        'txtTE
        '
        Me.txtTE.Location = New System.Drawing.Point(14, 70)
        Me.txtTE.Name = "txtTE"
        Me.txtTE.Size = New System.Drawing.Size(85, 20)
        Me.txtTE.TabIndex = 33
        '
        'lblTS
        '
        Me.lblTS.AutoSize = True
        Me.lblTS.BackColor = System.Drawing.Color.Maroon
        Me.lblTS.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTS.ForeColor = System.Drawing.Color.White
        Me.lblTS.Location = New System.Drawing.Point(15, 6)
        Me.lblTS.Name = "lblTS"
        Me.lblTS.Size = New System.Drawing.Size(75, 13)
        Me.lblTS.TabIndex = 32
        Me.lblTS.Text = "Time Start"
        '
        'txtTS
        '
        Me.txtTS.Location = New System.Drawing.Point(14, 22)
        Me.txtTS.Name = "txtTS"
        Me.txtTS.Size = New System.Drawing.Size(85, 20)
        Me.txtTS.TabIndex = 31
        '
        'lblNote
        '
        Me.lblNote.AutoSize = True
        Me.lblNote.BackColor = System.Drawing.Color.Maroon
        Me.lblNote.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNote.ForeColor = System.Drawing.Color.Lime
        Me.lblNote.Location = New System.Drawing.Point(3, 7)
        Me.lblNote.Name = "lblNote"
        Me.lblNote.Size = New System.Drawing.Size(41, 13)
        Me.lblNote.TabIndex = 37
        Me.lblNote.Text = "Note:"
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.lblNote)
        Me.Panel3.Location = New System.Drawing.Point(15, 283)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(428, 144)
        Me.Panel3.TabIndex = 38
        '
        'ClassStartLate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Maroon
        Me.ClientSize = New System.Drawing.Size(1028, 460)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.lblSelCID)
        Me.Controls.Add(Me.txtCID)
        Me.Controls.Add(Me.cmdConfirm)
        Me.Controls.Add(Me.DataGrid1)
        Me.Controls.Add(Me.Panel1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ClassStartLate"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "ClassStartLate"
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents lblSelCID As System.Windows.Forms.Label
    Friend WithEvents txtCID As System.Windows.Forms.TextBox
    Friend WithEvents cmdConfirm As System.Windows.Forms.Button
    Friend WithEvents DataGrid1 As System.Windows.Forms.DataGridView
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cmbBC As System.Windows.Forms.ComboBox
    Friend WithEvents lblBC As System.Windows.Forms.Label
    Friend WithEvents cmbCC As System.Windows.Forms.ComboBox
    Friend WithEvents lblCC As System.Windows.Forms.Label
    Friend WithEvents lblRea As System.Windows.Forms.Label
    Friend WithEvents cmdProceed As System.Windows.Forms.Button
    Friend WithEvents Calendar1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblDat As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lblTS As System.Windows.Forms.Label
    Friend WithEvents txtTS As System.Windows.Forms.TextBox
    Friend WithEvents lblATS As System.Windows.Forms.Label
    Friend WithEvents txtATS As System.Windows.Forms.TextBox
    Friend WithEvents lblTE As System.Windows.Forms.Label
    Friend WithEvents txtTE As System.Windows.Forms.TextBox
    Friend WithEvents lblATE As System.Windows.Forms.Label
    Friend WithEvents txtATE As System.Windows.Forms.TextBox
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents lblLEB As System.Windows.Forms.Label
    Friend WithEvents txtLEB As System.Windows.Forms.TextBox
    Friend WithEvents lblLSB As System.Windows.Forms.Label
    Friend WithEvents txtLSB As System.Windows.Forms.TextBox
    Friend WithEvents lblNote As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
End Class
