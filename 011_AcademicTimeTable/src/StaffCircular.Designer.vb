<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class StaffCircular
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
        Me.optN = New System.Windows.Forms.RadioButton
        Me.optY = New System.Windows.Forms.RadioButton
        Me.Label4 = New System.Windows.Forms.Label
        Me.lblCount = New System.Windows.Forms.Label
        Me.cmdProceed = New System.Windows.Forms.Button
        Me.cmdBrowse = New System.Windows.Forms.Button
        Me.txtFile = New System.Windows.Forms.TextBox
        Me.lblCnt = New System.Windows.Forms.Label
        Me.lblNote1 = New System.Windows.Forms.Label
        Me.lblNote = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.GB2 = New System.Windows.Forms.GroupBox
        Me.cmdSave = New System.Windows.Forms.Button
        Me.GB3 = New System.Windows.Forms.GroupBox
        Me.txtCC = New System.Windows.Forms.ComboBox
        Me.lblEID = New System.Windows.Forms.Label
        Me.txtEID = New System.Windows.Forms.TextBox
        Me.cmbTW = New System.Windows.Forms.ComboBox
        Me.txtCircular = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblTW = New System.Windows.Forms.Label
        Me.cmbSubject = New System.Windows.Forms.TextBox
        Me.lblCC = New System.Windows.Forms.Label
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.Label19 = New System.Windows.Forms.Label
        Me.GB1.SuspendLayout()
        Me.GB2.SuspendLayout()
        Me.GB3.SuspendLayout()
        Me.SuspendLayout()
        '
        'GB1
        '
        Me.GB1.Controls.Add(Me.optN)
        Me.GB1.Controls.Add(Me.optY)
        Me.GB1.Controls.Add(Me.Label4)
        Me.GB1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GB1.ForeColor = System.Drawing.Color.Yellow
        Me.GB1.Location = New System.Drawing.Point(138, 94)
        Me.GB1.Name = "GB1"
        Me.GB1.Size = New System.Drawing.Size(754, 46)
        Me.GB1.TabIndex = 6
        Me.GB1.TabStop = False
        Me.GB1.Text = "Circular Upload Confirmation"
        '
        'optN
        '
        Me.optN.AutoSize = True
        Me.optN.ForeColor = System.Drawing.Color.Lime
        Me.optN.Location = New System.Drawing.Point(617, 14)
        Me.optN.Name = "optN"
        Me.optN.Size = New System.Drawing.Size(46, 20)
        Me.optN.TabIndex = 0
        Me.optN.TabStop = True
        Me.optN.Text = "No"
        Me.optN.UseVisualStyleBackColor = True
        '
        'optY
        '
        Me.optY.AutoSize = True
        Me.optY.ForeColor = System.Drawing.Color.Lime
        Me.optY.Location = New System.Drawing.Point(493, 14)
        Me.optY.Name = "optY"
        Me.optY.Size = New System.Drawing.Size(53, 20)
        Me.optY.TabIndex = 1
        Me.optY.TabStop = True
        Me.optY.Text = "Yes"
        Me.optY.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Maroon
        Me.Label4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(227, 18)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(224, 13)
        Me.Label4.TabIndex = 16
        Me.Label4.Text = "Do you want to upload a pdf File?"
        '
        'lblCount
        '
        Me.lblCount.AutoSize = True
        Me.lblCount.BackColor = System.Drawing.Color.Maroon
        Me.lblCount.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCount.ForeColor = System.Drawing.Color.GreenYellow
        Me.lblCount.Location = New System.Drawing.Point(457, 443)
        Me.lblCount.Name = "lblCount"
        Me.lblCount.Size = New System.Drawing.Size(241, 13)
        Me.lblCount.TabIndex = 76
        Me.lblCount.Text = "Total Number of characters entered"
        '
        'cmdProceed
        '
        Me.cmdProceed.BackColor = System.Drawing.Color.White
        Me.cmdProceed.ForeColor = System.Drawing.Color.Navy
        Me.cmdProceed.Location = New System.Drawing.Point(669, 25)
        Me.cmdProceed.Name = "cmdProceed"
        Me.cmdProceed.Size = New System.Drawing.Size(79, 25)
        Me.cmdProceed.TabIndex = 4
        Me.cmdProceed.Text = "&Proceed"
        Me.cmdProceed.UseVisualStyleBackColor = False
        '
        'cmdBrowse
        '
        Me.cmdBrowse.BackColor = System.Drawing.Color.White
        Me.cmdBrowse.ForeColor = System.Drawing.Color.Navy
        Me.cmdBrowse.Location = New System.Drawing.Point(589, 25)
        Me.cmdBrowse.Name = "cmdBrowse"
        Me.cmdBrowse.Size = New System.Drawing.Size(74, 25)
        Me.cmdBrowse.TabIndex = 3
        Me.cmdBrowse.Text = "&Browse"
        Me.cmdBrowse.UseVisualStyleBackColor = False
        '
        'txtFile
        '
        Me.txtFile.BackColor = System.Drawing.Color.White
        Me.txtFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFile.Location = New System.Drawing.Point(132, 26)
        Me.txtFile.Name = "txtFile"
        Me.txtFile.Size = New System.Drawing.Size(451, 21)
        Me.txtFile.TabIndex = 2
        '
        'lblCnt
        '
        Me.lblCnt.AutoSize = True
        Me.lblCnt.BackColor = System.Drawing.Color.Maroon
        Me.lblCnt.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCnt.ForeColor = System.Drawing.Color.GreenYellow
        Me.lblCnt.Location = New System.Drawing.Point(694, 443)
        Me.lblCnt.Name = "lblCnt"
        Me.lblCnt.Size = New System.Drawing.Size(28, 13)
        Me.lblCnt.TabIndex = 75
        Me.lblCnt.Text = "Cnt"
        '
        'lblNote1
        '
        Me.lblNote1.AutoSize = True
        Me.lblNote1.BackColor = System.Drawing.Color.Maroon
        Me.lblNote1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNote1.ForeColor = System.Drawing.Color.LightGray
        Me.lblNote1.Location = New System.Drawing.Point(221, 85)
        Me.lblNote1.Name = "lblNote1"
        Me.lblNote1.Size = New System.Drawing.Size(325, 13)
        Me.lblNote1.TabIndex = 74
        Me.lblNote1.Text = "Your circular should not exceed 7500 Characters"
        '
        'lblNote
        '
        Me.lblNote.AutoSize = True
        Me.lblNote.BackColor = System.Drawing.Color.Maroon
        Me.lblNote.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNote.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.lblNote.Location = New System.Drawing.Point(10, 56)
        Me.lblNote.Name = "lblNote"
        Me.lblNote.Size = New System.Drawing.Size(457, 13)
        Me.lblNote.TabIndex = 73
        Me.lblNote.Text = "Note: * - Refers to ALL, Use a comma for more than one Employee ID"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Maroon
        Me.Label5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(10, 31)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(116, 13)
        Me.Label5.TabIndex = 16
        Me.Label5.Text = "Select a PDF File"
        '
        'GB2
        '
        Me.GB2.Controls.Add(Me.cmdProceed)
        Me.GB2.Controls.Add(Me.cmdBrowse)
        Me.GB2.Controls.Add(Me.txtFile)
        Me.GB2.Controls.Add(Me.Label5)
        Me.GB2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GB2.ForeColor = System.Drawing.Color.Yellow
        Me.GB2.Location = New System.Drawing.Point(138, 146)
        Me.GB2.Name = "GB2"
        Me.GB2.Size = New System.Drawing.Size(754, 63)
        Me.GB2.TabIndex = 8
        Me.GB2.TabStop = False
        Me.GB2.Text = "Circular Upload File"
        '
        'cmdSave
        '
        Me.cmdSave.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSave.ForeColor = System.Drawing.Color.Navy
        Me.cmdSave.Location = New System.Drawing.Point(363, 436)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(74, 26)
        Me.cmdSave.TabIndex = 10
        Me.cmdSave.Text = "&Save"
        Me.cmdSave.UseVisualStyleBackColor = False
        '
        'GB3
        '
        Me.GB3.Controls.Add(Me.txtCC)
        Me.GB3.Controls.Add(Me.lblEID)
        Me.GB3.Controls.Add(Me.txtEID)
        Me.GB3.Controls.Add(Me.cmbTW)
        Me.GB3.Controls.Add(Me.lblCount)
        Me.GB3.Controls.Add(Me.lblCnt)
        Me.GB3.Controls.Add(Me.lblNote1)
        Me.GB3.Controls.Add(Me.lblNote)
        Me.GB3.Controls.Add(Me.cmdSave)
        Me.GB3.Controls.Add(Me.txtCircular)
        Me.GB3.Controls.Add(Me.Label1)
        Me.GB3.Controls.Add(Me.lblTW)
        Me.GB3.Controls.Add(Me.cmbSubject)
        Me.GB3.Controls.Add(Me.lblCC)
        Me.GB3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GB3.ForeColor = System.Drawing.Color.Yellow
        Me.GB3.Location = New System.Drawing.Point(138, 215)
        Me.GB3.Name = "GB3"
        Me.GB3.Size = New System.Drawing.Size(754, 468)
        Me.GB3.TabIndex = 7
        Me.GB3.TabStop = False
        Me.GB3.Text = "Circular Part "
        '
        'txtCC
        '
        Me.txtCC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCC.FormattingEnabled = True
        Me.txtCC.Location = New System.Drawing.Point(93, 29)
        Me.txtCC.Name = "txtCC"
        Me.txtCC.Size = New System.Drawing.Size(63, 23)
        Me.txtCC.TabIndex = 5
        '
        'lblEID
        '
        Me.lblEID.AutoSize = True
        Me.lblEID.BackColor = System.Drawing.Color.Maroon
        Me.lblEID.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEID.ForeColor = System.Drawing.Color.White
        Me.lblEID.Location = New System.Drawing.Point(340, 35)
        Me.lblEID.Name = "lblEID"
        Me.lblEID.Size = New System.Drawing.Size(90, 13)
        Me.lblEID.TabIndex = 79
        Me.lblEID.Text = "Employee ID"
        '
        'txtEID
        '
        Me.txtEID.BackColor = System.Drawing.Color.White
        Me.txtEID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtEID.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEID.Location = New System.Drawing.Point(432, 30)
        Me.txtEID.Name = "txtEID"
        Me.txtEID.Size = New System.Drawing.Size(98, 21)
        Me.txtEID.TabIndex = 7
        '
        'cmbTW
        '
        Me.cmbTW.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTW.FormattingEnabled = True
        Me.cmbTW.Items.AddRange(New Object() {"FACULTY", "NON-FACULTY", "ALL"})
        Me.cmbTW.Location = New System.Drawing.Point(224, 30)
        Me.cmbTW.Name = "cmbTW"
        Me.cmbTW.Size = New System.Drawing.Size(115, 23)
        Me.cmbTW.TabIndex = 6
        '
        'txtCircular
        '
        Me.txtCircular.BackColor = System.Drawing.Color.White
        Me.txtCircular.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCircular.Location = New System.Drawing.Point(6, 101)
        Me.txtCircular.Multiline = True
        Me.txtCircular.Name = "txtCircular"
        Me.txtCircular.Size = New System.Drawing.Size(742, 300)
        Me.txtCircular.TabIndex = 9
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Maroon
        Me.Label1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(532, 33)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 13)
        Me.Label1.TabIndex = 64
        Me.Label1.Text = "Subject"
        '
        'lblTW
        '
        Me.lblTW.AutoSize = True
        Me.lblTW.BackColor = System.Drawing.Color.Maroon
        Me.lblTW.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTW.ForeColor = System.Drawing.Color.White
        Me.lblTW.Location = New System.Drawing.Point(158, 35)
        Me.lblTW.Name = "lblTW"
        Me.lblTW.Size = New System.Drawing.Size(67, 13)
        Me.lblTW.TabIndex = 61
        Me.lblTW.Text = "To Whom"
        '
        'cmbSubject
        '
        Me.cmbSubject.BackColor = System.Drawing.Color.White
        Me.cmbSubject.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbSubject.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSubject.Location = New System.Drawing.Point(591, 30)
        Me.cmbSubject.Name = "cmbSubject"
        Me.cmbSubject.Size = New System.Drawing.Size(157, 21)
        Me.cmbSubject.TabIndex = 8
        '
        'lblCC
        '
        Me.lblCC.AutoSize = True
        Me.lblCC.BackColor = System.Drawing.Color.Maroon
        Me.lblCC.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCC.ForeColor = System.Drawing.Color.White
        Me.lblCC.Location = New System.Drawing.Point(6, 33)
        Me.lblCC.Name = "lblCC"
        Me.lblCC.Size = New System.Drawing.Size(86, 13)
        Me.lblCC.TabIndex = 15
        Me.lblCC.Text = "Centre Code"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Yellow
        Me.Label19.Location = New System.Drawing.Point(442, 33)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(199, 24)
        Me.Label19.TabIndex = 9
        Me.Label19.Text = "Staff Circular Upload"
        '
        'StaffCircular
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Maroon
        Me.ClientSize = New System.Drawing.Size(1028, 746)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.GB1)
        Me.Controls.Add(Me.GB2)
        Me.Controls.Add(Me.GB3)
        Me.Name = "StaffCircular"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "StaffCircular"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.GB1.ResumeLayout(False)
        Me.GB1.PerformLayout()
        Me.GB2.ResumeLayout(False)
        Me.GB2.PerformLayout()
        Me.GB3.ResumeLayout(False)
        Me.GB3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GB1 As System.Windows.Forms.GroupBox
    Friend WithEvents optN As System.Windows.Forms.RadioButton
    Friend WithEvents optY As System.Windows.Forms.RadioButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblCount As System.Windows.Forms.Label
    Friend WithEvents cmdProceed As System.Windows.Forms.Button
    Friend WithEvents cmdBrowse As System.Windows.Forms.Button
    Friend WithEvents txtFile As System.Windows.Forms.TextBox
    Friend WithEvents lblCnt As System.Windows.Forms.Label
    Friend WithEvents lblNote1 As System.Windows.Forms.Label
    Friend WithEvents lblNote As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GB2 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents GB3 As System.Windows.Forms.GroupBox
    Friend WithEvents txtCircular As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblTW As System.Windows.Forms.Label
    Friend WithEvents cmbSubject As System.Windows.Forms.TextBox
    Friend WithEvents lblCC As System.Windows.Forms.Label
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents cmbTW As System.Windows.Forms.ComboBox
    Friend WithEvents lblEID As System.Windows.Forms.Label
    Friend WithEvents txtEID As System.Windows.Forms.TextBox
    Friend WithEvents txtCC As System.Windows.Forms.ComboBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
End Class
