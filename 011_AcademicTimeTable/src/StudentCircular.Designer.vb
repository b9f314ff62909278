<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class StudentCircular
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
        Me.optN = New System.Windows.Forms.RadioButton()
        Me.optY = New System.Windows.Forms.RadioButton()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GB3 = New System.Windows.Forms.GroupBox()
        Me.lblCount = New System.Windows.Forms.Label()
        Me.lblCnt = New System.Windows.Forms.Label()
        Me.lblNote1 = New System.Windows.Forms.Label()
        Me.lblNote = New System.Windows.Forms.Label()
        Me.txtCC = New System.Windows.Forms.TextBox()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.txtCircular = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblBC = New System.Windows.Forms.Label()
        Me.cmbSubject = New System.Windows.Forms.TextBox()
        Me.txtBC = New System.Windows.Forms.TextBox()
        Me.lblCC = New System.Windows.Forms.Label()
        Me.GB2 = New System.Windows.Forms.GroupBox()
        Me.cmdProceed = New System.Windows.Forms.Button()
        Me.cmdBrowse = New System.Windows.Forms.Button()
        Me.txtFile = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.GB1.SuspendLayout()
        Me.GB3.SuspendLayout()
        Me.GB2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GB1
        '
        Me.GB1.Controls.Add(Me.optN)
        Me.GB1.Controls.Add(Me.optY)
        Me.GB1.Controls.Add(Me.Label4)
        Me.GB1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GB1.ForeColor = System.Drawing.Color.Yellow
        Me.GB1.Location = New System.Drawing.Point(12, 12)
        Me.GB1.Name = "GB1"
        Me.GB1.Size = New System.Drawing.Size(632, 46)
        Me.GB1.TabIndex = 3
        Me.GB1.TabStop = False
        Me.GB1.Text = "Circular Upload Confirmation"
        '
        'optN
        '
        Me.optN.AutoSize = True
        Me.optN.ForeColor = System.Drawing.Color.Lime
        Me.optN.Location = New System.Drawing.Point(580, 14)
        Me.optN.Name = "optN"
        Me.optN.Size = New System.Drawing.Size(46, 20)
        Me.optN.TabIndex = 18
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
        Me.optY.TabIndex = 17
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
        Me.Label4.Location = New System.Drawing.Point(215, 18)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(224, 13)
        Me.Label4.TabIndex = 16
        Me.Label4.Text = "Do you want to upload a pdf File?"
        '
        'GB3
        '
        Me.GB3.Controls.Add(Me.lblCount)
        Me.GB3.Controls.Add(Me.lblCnt)
        Me.GB3.Controls.Add(Me.lblNote1)
        Me.GB3.Controls.Add(Me.lblNote)
        Me.GB3.Controls.Add(Me.txtCC)
        Me.GB3.Controls.Add(Me.cmdSave)
        Me.GB3.Controls.Add(Me.txtCircular)
        Me.GB3.Controls.Add(Me.Label1)
        Me.GB3.Controls.Add(Me.lblBC)
        Me.GB3.Controls.Add(Me.cmbSubject)
        Me.GB3.Controls.Add(Me.txtBC)
        Me.GB3.Controls.Add(Me.lblCC)
        Me.GB3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GB3.ForeColor = System.Drawing.Color.Yellow
        Me.GB3.Location = New System.Drawing.Point(12, 133)
        Me.GB3.Name = "GB3"
        Me.GB3.Size = New System.Drawing.Size(632, 468)
        Me.GB3.TabIndex = 4
        Me.GB3.TabStop = False
        Me.GB3.Text = "Circular Part "
        '
        'lblCount
        '
        Me.lblCount.AutoSize = True
        Me.lblCount.BackColor = System.Drawing.Color.Maroon
        Me.lblCount.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCount.ForeColor = System.Drawing.Color.GreenYellow
        Me.lblCount.Location = New System.Drawing.Point(351, 443)
        Me.lblCount.Name = "lblCount"
        Me.lblCount.Size = New System.Drawing.Size(241, 13)
        Me.lblCount.TabIndex = 76
        Me.lblCount.Text = "Total Number of characters entered"
        '
        'lblCnt
        '
        Me.lblCnt.AutoSize = True
        Me.lblCnt.BackColor = System.Drawing.Color.Maroon
        Me.lblCnt.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCnt.ForeColor = System.Drawing.Color.GreenYellow
        Me.lblCnt.Location = New System.Drawing.Point(588, 443)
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
        Me.lblNote1.Location = New System.Drawing.Point(151, 80)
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
        Me.lblNote.Size = New System.Drawing.Size(442, 13)
        Me.lblNote.TabIndex = 73
        Me.lblNote.Text = "Note: * - Refers to ALL, Use a comma for more than one BatchCode"
        '
        'txtCC
        '
        Me.txtCC.BackColor = System.Drawing.Color.White
        Me.txtCC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCC.Location = New System.Drawing.Point(89, 30)
        Me.txtCC.Name = "txtCC"
        Me.txtCC.Size = New System.Drawing.Size(66, 21)
        Me.txtCC.TabIndex = 4
        '
        'cmdSave
        '
        Me.cmdSave.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSave.ForeColor = System.Drawing.Color.Navy
        Me.cmdSave.Location = New System.Drawing.Point(271, 436)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(74, 26)
        Me.cmdSave.TabIndex = 8
        Me.cmdSave.Text = "&Save"
        Me.cmdSave.UseVisualStyleBackColor = False
        '
        'txtCircular
        '
        Me.txtCircular.BackColor = System.Drawing.Color.White
        Me.txtCircular.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCircular.Location = New System.Drawing.Point(6, 101)
        Me.txtCircular.Multiline = True
        Me.txtCircular.Name = "txtCircular"
        Me.txtCircular.Size = New System.Drawing.Size(620, 329)
        Me.txtCircular.TabIndex = 7
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Maroon
        Me.Label1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(351, 35)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 13)
        Me.Label1.TabIndex = 64
        Me.Label1.Text = "Subject"
        '
        'lblBC
        '
        Me.lblBC.AutoSize = True
        Me.lblBC.BackColor = System.Drawing.Color.Maroon
        Me.lblBC.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBC.ForeColor = System.Drawing.Color.White
        Me.lblBC.Location = New System.Drawing.Point(161, 35)
        Me.lblBC.Name = "lblBC"
        Me.lblBC.Size = New System.Drawing.Size(75, 13)
        Me.lblBC.TabIndex = 61
        Me.lblBC.Text = "BatchCode"
        '
        'cmbSubject
        '
        Me.cmbSubject.BackColor = System.Drawing.Color.White
        Me.cmbSubject.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cmbSubject.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSubject.Location = New System.Drawing.Point(413, 32)
        Me.cmbSubject.Name = "cmbSubject"
        Me.cmbSubject.Size = New System.Drawing.Size(213, 21)
        Me.cmbSubject.TabIndex = 6
        '
        'txtBC
        '
        Me.txtBC.BackColor = System.Drawing.Color.White
        Me.txtBC.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtBC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBC.Location = New System.Drawing.Point(239, 32)
        Me.txtBC.Name = "txtBC"
        Me.txtBC.Size = New System.Drawing.Size(106, 21)
        Me.txtBC.TabIndex = 5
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
        'GB2
        '
        Me.GB2.Controls.Add(Me.cmdProceed)
        Me.GB2.Controls.Add(Me.cmdBrowse)
        Me.GB2.Controls.Add(Me.txtFile)
        Me.GB2.Controls.Add(Me.Label5)
        Me.GB2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GB2.ForeColor = System.Drawing.Color.Yellow
        Me.GB2.Location = New System.Drawing.Point(12, 64)
        Me.GB2.Name = "GB2"
        Me.GB2.Size = New System.Drawing.Size(632, 63)
        Me.GB2.TabIndex = 5
        Me.GB2.TabStop = False
        Me.GB2.Text = "Circular Upload File"
        '
        'cmdProceed
        '
        Me.cmdProceed.BackColor = System.Drawing.Color.White
        Me.cmdProceed.ForeColor = System.Drawing.Color.Navy
        Me.cmdProceed.Location = New System.Drawing.Point(547, 24)
        Me.cmdProceed.Name = "cmdProceed"
        Me.cmdProceed.Size = New System.Drawing.Size(79, 25)
        Me.cmdProceed.TabIndex = 3
        Me.cmdProceed.Text = "&Proceed"
        Me.cmdProceed.UseVisualStyleBackColor = False
        '
        'cmdBrowse
        '
        Me.cmdBrowse.BackColor = System.Drawing.Color.White
        Me.cmdBrowse.ForeColor = System.Drawing.Color.Navy
        Me.cmdBrowse.Location = New System.Drawing.Point(467, 24)
        Me.cmdBrowse.Name = "cmdBrowse"
        Me.cmdBrowse.Size = New System.Drawing.Size(74, 25)
        Me.cmdBrowse.TabIndex = 2
        Me.cmdBrowse.Text = "&Browse"
        Me.cmdBrowse.UseVisualStyleBackColor = False
        '
        'txtFile
        '
        Me.txtFile.BackColor = System.Drawing.Color.White
        Me.txtFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFile.Location = New System.Drawing.Point(132, 26)
        Me.txtFile.Name = "txtFile"
        Me.txtFile.Size = New System.Drawing.Size(329, 21)
        Me.txtFile.TabIndex = 1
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
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'StudentCircular
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Maroon
        Me.ClientSize = New System.Drawing.Size(653, 613)
        Me.Controls.Add(Me.GB2)
        Me.Controls.Add(Me.GB3)
        Me.Controls.Add(Me.GB1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "StudentCircular"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Important  Student Circular"
        Me.GB1.ResumeLayout(False)
        Me.GB1.PerformLayout()
        Me.GB3.ResumeLayout(False)
        Me.GB3.PerformLayout()
        Me.GB2.ResumeLayout(False)
        Me.GB2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GB1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GB3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblBC As System.Windows.Forms.Label
    Friend WithEvents cmbSubject As System.Windows.Forms.TextBox
    Friend WithEvents txtBC As System.Windows.Forms.TextBox
    Friend WithEvents lblCC As System.Windows.Forms.Label
    Friend WithEvents optN As System.Windows.Forms.RadioButton
    Friend WithEvents optY As System.Windows.Forms.RadioButton
    Friend WithEvents GB2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtFile As System.Windows.Forms.TextBox
    Friend WithEvents cmdProceed As System.Windows.Forms.Button
    Friend WithEvents cmdBrowse As System.Windows.Forms.Button
    Friend WithEvents txtCC As System.Windows.Forms.TextBox
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents txtCircular As System.Windows.Forms.TextBox
    Friend WithEvents lblNote As System.Windows.Forms.Label
    Friend WithEvents lblNote1 As System.Windows.Forms.Label
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents lblCount As System.Windows.Forms.Label
    Friend WithEvents lblCnt As System.Windows.Forms.Label
End Class
