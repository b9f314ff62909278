<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class eCampaign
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
        Me.cmdSubject = New System.Windows.Forms.Button
        Me.EMailSubjects = New System.Windows.Forms.CheckedListBox
        Me.PB1 = New System.Windows.Forms.ProgressBar
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmdSubmit = New System.Windows.Forms.Button
        Me.Calendar2 = New System.Windows.Forms.DateTimePicker
        Me.Calendar1 = New System.Windows.Forms.DateTimePicker
        Me.lblED = New System.Windows.Forms.Label
        Me.lblSD = New System.Windows.Forms.Label
        Me.DG1 = New System.Windows.Forms.DataGridView
        Me.cmdExport = New System.Windows.Forms.Button
        Me.lblCnt = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        CType(Me.DG1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Maroon
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.cmdSubject)
        Me.Panel1.Controls.Add(Me.EMailSubjects)
        Me.Panel1.Controls.Add(Me.PB1)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.cmdSubmit)
        Me.Panel1.Controls.Add(Me.Calendar2)
        Me.Panel1.Controls.Add(Me.Calendar1)
        Me.Panel1.Controls.Add(Me.lblED)
        Me.Panel1.Controls.Add(Me.lblSD)
        Me.Panel1.Location = New System.Drawing.Point(2, 2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(825, 137)
        Me.Panel1.TabIndex = 11
        '
        'cmdSubject
        '
        Me.cmdSubject.BackColor = System.Drawing.Color.White
        Me.cmdSubject.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSubject.ForeColor = System.Drawing.Color.Maroon
        Me.cmdSubject.Location = New System.Drawing.Point(102, 83)
        Me.cmdSubject.Name = "cmdSubject"
        Me.cmdSubject.Size = New System.Drawing.Size(140, 22)
        Me.cmdSubject.TabIndex = 14
        Me.cmdSubject.Text = "&Show Email Subjects"
        Me.cmdSubject.UseVisualStyleBackColor = False
        '
        'EMailSubjects
        '
        Me.EMailSubjects.ColumnWidth = 300
        Me.EMailSubjects.FormattingEnabled = True
        Me.EMailSubjects.Location = New System.Drawing.Point(248, 26)
        Me.EMailSubjects.MultiColumn = True
        Me.EMailSubjects.Name = "EMailSubjects"
        Me.EMailSubjects.Size = New System.Drawing.Size(485, 79)
        Me.EMailSubjects.TabIndex = 13
        '
        'PB1
        '
        Me.PB1.BackColor = System.Drawing.Color.White
        Me.PB1.Location = New System.Drawing.Point(3, 111)
        Me.PB1.Name = "PB1"
        Me.PB1.Size = New System.Drawing.Size(810, 19)
        Me.PB1.TabIndex = 10
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Yellow
        Me.Label1.Location = New System.Drawing.Point(300, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(245, 23)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "eCampaign Download"
        '
        'cmdSubmit
        '
        Me.cmdSubmit.BackColor = System.Drawing.Color.White
        Me.cmdSubmit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSubmit.ForeColor = System.Drawing.Color.Maroon
        Me.cmdSubmit.Location = New System.Drawing.Point(739, 83)
        Me.cmdSubmit.Name = "cmdSubmit"
        Me.cmdSubmit.Size = New System.Drawing.Size(74, 22)
        Me.cmdSubmit.TabIndex = 3
        Me.cmdSubmit.Text = "&Proceed"
        Me.cmdSubmit.UseVisualStyleBackColor = False
        '
        'Calendar2
        '
        Me.Calendar2.Location = New System.Drawing.Point(102, 59)
        Me.Calendar2.Name = "Calendar2"
        Me.Calendar2.Size = New System.Drawing.Size(140, 20)
        Me.Calendar2.TabIndex = 2
        '
        'Calendar1
        '
        Me.Calendar1.Location = New System.Drawing.Point(102, 33)
        Me.Calendar1.Name = "Calendar1"
        Me.Calendar1.Size = New System.Drawing.Size(140, 20)
        Me.Calendar1.TabIndex = 1
        '
        'lblED
        '
        Me.lblED.AutoSize = True
        Me.lblED.BackColor = System.Drawing.Color.Maroon
        Me.lblED.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblED.ForeColor = System.Drawing.Color.White
        Me.lblED.Location = New System.Drawing.Point(31, 62)
        Me.lblED.Name = "lblED"
        Me.lblED.Size = New System.Drawing.Size(65, 13)
        Me.lblED.TabIndex = 9
        Me.lblED.Text = "End Date"
        '
        'lblSD
        '
        Me.lblSD.AutoSize = True
        Me.lblSD.BackColor = System.Drawing.Color.Maroon
        Me.lblSD.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSD.ForeColor = System.Drawing.Color.White
        Me.lblSD.Location = New System.Drawing.Point(23, 37)
        Me.lblSD.Name = "lblSD"
        Me.lblSD.Size = New System.Drawing.Size(73, 13)
        Me.lblSD.TabIndex = 8
        Me.lblSD.Text = "Start Date"
        '
        'DG1
        '
        Me.DG1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DG1.Location = New System.Drawing.Point(2, 145)
        Me.DG1.Name = "DG1"
        Me.DG1.Size = New System.Drawing.Size(825, 415)
        Me.DG1.TabIndex = 12
        '
        'cmdExport
        '
        Me.cmdExport.BackColor = System.Drawing.Color.White
        Me.cmdExport.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExport.ForeColor = System.Drawing.Color.Maroon
        Me.cmdExport.Location = New System.Drawing.Point(372, 566)
        Me.cmdExport.Name = "cmdExport"
        Me.cmdExport.Size = New System.Drawing.Size(105, 22)
        Me.cmdExport.TabIndex = 13
        Me.cmdExport.Text = "&Export To Excel"
        Me.cmdExport.UseVisualStyleBackColor = False
        '
        'lblCnt
        '
        Me.lblCnt.AutoSize = True
        Me.lblCnt.BackColor = System.Drawing.Color.Transparent
        Me.lblCnt.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCnt.ForeColor = System.Drawing.Color.Maroon
        Me.lblCnt.Location = New System.Drawing.Point(12, 566)
        Me.lblCnt.Name = "lblCnt"
        Me.lblCnt.Size = New System.Drawing.Size(174, 13)
        Me.lblCnt.TabIndex = 14
        Me.lblCnt.Text = "Total Number of records :"
        '
        'eCampaign
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(829, 600)
        Me.Controls.Add(Me.lblCnt)
        Me.Controls.Add(Me.cmdExport)
        Me.Controls.Add(Me.DG1)
        Me.Controls.Add(Me.Panel1)
        Me.MaximizeBox = False
        Me.Name = "eCampaign"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "eCampaign"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.DG1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdSubmit As System.Windows.Forms.Button
    Friend WithEvents Calendar2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Calendar1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblED As System.Windows.Forms.Label
    Friend WithEvents lblSD As System.Windows.Forms.Label
    Friend WithEvents DG1 As System.Windows.Forms.DataGridView
    Friend WithEvents PB1 As System.Windows.Forms.ProgressBar
    Friend WithEvents cmdExport As System.Windows.Forms.Button
    Friend WithEvents EMailSubjects As System.Windows.Forms.CheckedListBox
    Friend WithEvents cmdSubject As System.Windows.Forms.Button
    Friend WithEvents lblCnt As System.Windows.Forms.Label
End Class
