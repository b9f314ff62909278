<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UploadPerformanceInterviewRep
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
        Me.lblP = New System.Windows.Forms.Label
        Me.lblPercent = New System.Windows.Forms.Label
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.cmdImport = New System.Windows.Forms.Button
        Me.lblNote = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtFileName = New System.Windows.Forms.TextBox
        Me.cmdBrows = New System.Windows.Forms.Button
        Me.GB2 = New System.Windows.Forms.GroupBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.lblBN = New System.Windows.Forms.Label
        Me.txtBN = New System.Windows.Forms.TextBox
        Me.cmdImportFolder = New System.Windows.Forms.Button
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.lblNote2 = New System.Windows.Forms.Label
        Me.GB1.SuspendLayout()
        Me.GB2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GB1
        '
        Me.GB1.BackColor = System.Drawing.Color.Maroon
        Me.GB1.Controls.Add(Me.lblNote2)
        Me.GB1.Controls.Add(Me.LinkLabel1)
        Me.GB1.Controls.Add(Me.lblP)
        Me.GB1.Controls.Add(Me.lblPercent)
        Me.GB1.Controls.Add(Me.ProgressBar1)
        Me.GB1.Controls.Add(Me.cmdImport)
        Me.GB1.Controls.Add(Me.lblNote)
        Me.GB1.Controls.Add(Me.Label3)
        Me.GB1.Controls.Add(Me.txtFileName)
        Me.GB1.Controls.Add(Me.cmdBrows)
        Me.GB1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GB1.ForeColor = System.Drawing.Color.Yellow
        Me.GB1.Location = New System.Drawing.Point(12, 10)
        Me.GB1.Name = "GB1"
        Me.GB1.Size = New System.Drawing.Size(671, 142)
        Me.GB1.TabIndex = 27
        Me.GB1.TabStop = False
        Me.GB1.Text = "Performance Interview Report - Import Excel File"
        '
        'lblP
        '
        Me.lblP.AutoSize = True
        Me.lblP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblP.ForeColor = System.Drawing.Color.White
        Me.lblP.Location = New System.Drawing.Point(648, 115)
        Me.lblP.Name = "lblP"
        Me.lblP.Size = New System.Drawing.Size(16, 13)
        Me.lblP.TabIndex = 34
        Me.lblP.Text = "%"
        '
        'lblPercent
        '
        Me.lblPercent.AutoSize = True
        Me.lblPercent.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPercent.ForeColor = System.Drawing.Color.White
        Me.lblPercent.Location = New System.Drawing.Point(624, 115)
        Me.lblPercent.Name = "lblPercent"
        Me.lblPercent.Size = New System.Drawing.Size(26, 13)
        Me.lblPercent.TabIndex = 32
        Me.lblPercent.Text = "Per"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.BackColor = System.Drawing.SystemColors.Control
        Me.ProgressBar1.Location = New System.Drawing.Point(6, 112)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(616, 19)
        Me.ProgressBar1.TabIndex = 33
        '
        'cmdImport
        '
        Me.cmdImport.BackColor = System.Drawing.Color.White
        Me.cmdImport.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdImport.ForeColor = System.Drawing.Color.Maroon
        Me.cmdImport.Location = New System.Drawing.Point(598, 17)
        Me.cmdImport.Name = "cmdImport"
        Me.cmdImport.Size = New System.Drawing.Size(66, 27)
        Me.cmdImport.TabIndex = 30
        Me.cmdImport.Text = "&Import"
        Me.cmdImport.UseVisualStyleBackColor = False
        '
        'lblNote
        '
        Me.lblNote.AutoSize = True
        Me.lblNote.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNote.ForeColor = System.Drawing.Color.Wheat
        Me.lblNote.Location = New System.Drawing.Point(17, 47)
        Me.lblNote.Name = "lblNote"
        Me.lblNote.Size = New System.Drawing.Size(647, 13)
        Me.lblNote.TabIndex = 31
        Me.lblNote.Text = "Note 1: Before Clicking Import button please make sure that the File has not yet " & _
            "been imported before as of now."
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(5, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(205, 13)
        Me.Label3.TabIndex = 27
        Me.Label3.Text = "Select an Excel File to be imported"
        '
        'txtFileName
        '
        Me.txtFileName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFileName.Location = New System.Drawing.Point(234, 19)
        Me.txtFileName.Name = "txtFileName"
        Me.txtFileName.Size = New System.Drawing.Size(286, 22)
        Me.txtFileName.TabIndex = 29
        '
        'cmdBrows
        '
        Me.cmdBrows.BackColor = System.Drawing.Color.White
        Me.cmdBrows.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBrows.ForeColor = System.Drawing.Color.Maroon
        Me.cmdBrows.Location = New System.Drawing.Point(526, 17)
        Me.cmdBrows.Name = "cmdBrows"
        Me.cmdBrows.Size = New System.Drawing.Size(66, 27)
        Me.cmdBrows.TabIndex = 28
        Me.cmdBrows.Text = "&Browse"
        Me.cmdBrows.UseVisualStyleBackColor = False
        '
        'GB2
        '
        Me.GB2.BackColor = System.Drawing.Color.Maroon
        Me.GB2.Controls.Add(Me.PictureBox1)
        Me.GB2.Controls.Add(Me.lblBN)
        Me.GB2.Controls.Add(Me.txtBN)
        Me.GB2.Controls.Add(Me.cmdImportFolder)
        Me.GB2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GB2.ForeColor = System.Drawing.Color.Yellow
        Me.GB2.Location = New System.Drawing.Point(12, 147)
        Me.GB2.Name = "GB2"
        Me.GB2.Size = New System.Drawing.Size(671, 143)
        Me.GB2.TabIndex = 28
        Me.GB2.TabStop = False
        Me.GB2.Text = "Performance Interview Report - Import Image Files"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.please_wait
        Me.PictureBox1.InitialImage = My.Resources.Resources.wait
        Me.PictureBox1.Location = New System.Drawing.Point(234, 68)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(189, 70)
        Me.PictureBox1.TabIndex = 41
        Me.PictureBox1.TabStop = False
        '
        'lblBN
        '
        Me.lblBN.AutoSize = True
        Me.lblBN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBN.ForeColor = System.Drawing.Color.White
        Me.lblBN.Location = New System.Drawing.Point(6, 45)
        Me.lblBN.Name = "lblBN"
        Me.lblBN.Size = New System.Drawing.Size(76, 13)
        Me.lblBN.TabIndex = 39
        Me.lblBN.Text = "Batch Name"
        '
        'txtBN
        '
        Me.txtBN.Enabled = False
        Me.txtBN.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBN.Location = New System.Drawing.Point(88, 40)
        Me.txtBN.Name = "txtBN"
        Me.txtBN.Size = New System.Drawing.Size(278, 22)
        Me.txtBN.TabIndex = 40
        '
        'cmdImportFolder
        '
        Me.cmdImportFolder.BackColor = System.Drawing.Color.White
        Me.cmdImportFolder.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdImportFolder.ForeColor = System.Drawing.Color.Maroon
        Me.cmdImportFolder.Location = New System.Drawing.Point(372, 38)
        Me.cmdImportFolder.Name = "cmdImportFolder"
        Me.cmdImportFolder.Size = New System.Drawing.Size(292, 27)
        Me.cmdImportFolder.TabIndex = 38
        Me.cmdImportFolder.Text = "&Import Image files"
        Me.cmdImportFolder.UseVisualStyleBackColor = False
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel1.ForeColor = System.Drawing.Color.Gold
        Me.LinkLabel1.LinkColor = System.Drawing.Color.Gold
        Me.LinkLabel1.Location = New System.Drawing.Point(231, 87)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(214, 16)
        Me.LinkLabel1.TabIndex = 35
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Click Here for Excel Template"
        '
        'lblNote2
        '
        Me.lblNote2.AutoSize = True
        Me.lblNote2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNote2.ForeColor = System.Drawing.Color.Wheat
        Me.lblNote2.Location = New System.Drawing.Point(17, 60)
        Me.lblNote2.Name = "lblNote2"
        Me.lblNote2.Size = New System.Drawing.Size(618, 13)
        Me.lblNote2.TabIndex = 36
        Me.lblNote2.Text = "Note 2: For Windows 7 users, Keep your Excel File under C->Program Files->SOLRENOR" & _
            "->Sovereign2012 folder"
        '
        'UploadPerformanceInterviewRep
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(689, 295)
        Me.Controls.Add(Me.GB2)
        Me.Controls.Add(Me.GB1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "UploadPerformanceInterviewRep"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "UploadPerformanceInterviewRep"
        Me.GB1.ResumeLayout(False)
        Me.GB1.PerformLayout()
        Me.GB2.ResumeLayout(False)
        Me.GB2.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GB1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblP As System.Windows.Forms.Label
    Friend WithEvents lblPercent As System.Windows.Forms.Label
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents cmdImport As System.Windows.Forms.Button
    Friend WithEvents lblNote As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtFileName As System.Windows.Forms.TextBox
    Friend WithEvents cmdBrows As System.Windows.Forms.Button
    Friend WithEvents GB2 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdImportFolder As System.Windows.Forms.Button
    Friend WithEvents lblBN As System.Windows.Forms.Label
    Friend WithEvents txtBN As System.Windows.Forms.TextBox
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents lblNote2 As System.Windows.Forms.Label
End Class
