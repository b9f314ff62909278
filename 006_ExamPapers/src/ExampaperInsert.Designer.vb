<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ExampaperInsert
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
        Me.lblExamPapers = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.DataGrid1 = New System.Windows.Forms.DataGridView()
        Me.cmbCC = New System.Windows.Forms.ComboBox()
        Me.cmdSubmit = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmdNext = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.DataGrid2 = New System.Windows.Forms.DataGridView()
        Me.lst1 = New System.Windows.Forms.ListBox()
        Me.cmdRemove = New System.Windows.Forms.Button()
        Me.cmdInsert = New System.Windows.Forms.Button()
        Me.cmbFN = New System.Windows.Forms.ComboBox()
        Me.lblFO = New System.Windows.Forms.Label()
        Me.lst2 = New System.Windows.Forms.ListBox()
        Me.DataGrid3 = New System.Windows.Forms.DataGridView()
        Me.cmdShow = New System.Windows.Forms.Button()
        Me.cmdUpdate = New System.Windows.Forms.Button()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.txtID = New System.Windows.Forms.TextBox()
        Me.cmdAllot = New System.Windows.Forms.Button()
        Me.cmdValid = New System.Windows.Forms.Button()
        Me.lblAllot = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        CType(Me.DataGrid2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGrid3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Maroon
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.lblExamPapers)
        Me.Panel1.Location = New System.Drawing.Point(12, 2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1004, 28)
        Me.Panel1.TabIndex = 22
        '
        'lblExamPapers
        '
        Me.lblExamPapers.AutoSize = True
        Me.lblExamPapers.Font = New System.Drawing.Font("Wide Latin", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExamPapers.ForeColor = System.Drawing.Color.Yellow
        Me.lblExamPapers.Location = New System.Drawing.Point(358, 0)
        Me.lblExamPapers.Name = "lblExamPapers"
        Me.lblExamPapers.Size = New System.Drawing.Size(283, 19)
        Me.lblExamPapers.TabIndex = 0
        Me.lblExamPapers.Text = "Exam Papers Insert"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Maroon
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.DataGrid1)
        Me.Panel2.Controls.Add(Me.cmbCC)
        Me.Panel2.Controls.Add(Me.cmdSubmit)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Location = New System.Drawing.Point(12, 28)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(226, 353)
        Me.Panel2.TabIndex = 23
        '
        'DataGrid1
        '
        Me.DataGrid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGrid1.Location = New System.Drawing.Point(6, 33)
        Me.DataGrid1.Name = "DataGrid1"
        Me.DataGrid1.Size = New System.Drawing.Size(212, 313)
        Me.DataGrid1.TabIndex = 3
        '
        'cmbCC
        '
        Me.cmbCC.FormattingEnabled = True
        Me.cmbCC.Location = New System.Drawing.Point(92, 3)
        Me.cmbCC.Name = "cmbCC"
        Me.cmbCC.Size = New System.Drawing.Size(62, 21)
        Me.cmbCC.TabIndex = 0
        '
        'cmdSubmit
        '
        Me.cmdSubmit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSubmit.ForeColor = System.Drawing.Color.Maroon
        Me.cmdSubmit.Location = New System.Drawing.Point(160, 2)
        Me.cmdSubmit.Name = "cmdSubmit"
        Me.cmdSubmit.Size = New System.Drawing.Size(58, 22)
        Me.cmdSubmit.TabIndex = 1
        Me.cmdSubmit.Text = "Submit"
        Me.cmdSubmit.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(3, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(83, 14)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Centre Code"
        '
        'cmdNext
        '
        Me.cmdNext.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNext.ForeColor = System.Drawing.Color.Maroon
        Me.cmdNext.Location = New System.Drawing.Point(376, 187)
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.Size = New System.Drawing.Size(126, 22)
        Me.cmdNext.TabIndex = 4
        Me.cmdNext.Text = "Insert for Next Test"
        Me.cmdNext.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Maroon
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel3.Controls.Add(Me.DataGrid2)
        Me.Panel3.Location = New System.Drawing.Point(508, 30)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(213, 327)
        Me.Panel3.TabIndex = 25
        '
        'DataGrid2
        '
        Me.DataGrid2.AllowUserToAddRows = False
        Me.DataGrid2.AllowUserToDeleteRows = False
        Me.DataGrid2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGrid2.Location = New System.Drawing.Point(3, 5)
        Me.DataGrid2.Name = "DataGrid2"
        Me.DataGrid2.Size = New System.Drawing.Size(202, 315)
        Me.DataGrid2.TabIndex = 8
        '
        'lst1
        '
        Me.lst1.FormattingEnabled = True
        Me.lst1.Location = New System.Drawing.Point(244, 31)
        Me.lst1.Name = "lst1"
        Me.lst1.Size = New System.Drawing.Size(126, 329)
        Me.lst1.TabIndex = 26
        '
        'cmdRemove
        '
        Me.cmdRemove.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRemove.ForeColor = System.Drawing.Color.Maroon
        Me.cmdRemove.Location = New System.Drawing.Point(244, 359)
        Me.cmdRemove.Name = "cmdRemove"
        Me.cmdRemove.Size = New System.Drawing.Size(126, 22)
        Me.cmdRemove.TabIndex = 27
        Me.cmdRemove.Text = "Remove"
        Me.cmdRemove.UseVisualStyleBackColor = True
        '
        'cmdInsert
        '
        Me.cmdInsert.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdInsert.ForeColor = System.Drawing.Color.Maroon
        Me.cmdInsert.Location = New System.Drawing.Point(586, 358)
        Me.cmdInsert.Name = "cmdInsert"
        Me.cmdInsert.Size = New System.Drawing.Size(74, 22)
        Me.cmdInsert.TabIndex = 5
        Me.cmdInsert.Text = "Insert"
        Me.cmdInsert.UseVisualStyleBackColor = True
        '
        'cmbFN
        '
        Me.cmbFN.FormattingEnabled = True
        Me.cmbFN.Items.AddRange(New Object() {"Lot", "Class", "PROGRAMTYPE", "PaperType", "TESTNo", "Subject", "Author", "DatofAllot", "DueDOS", "ActDOS", "Validator", "DatOfAllotV", "DueDOSV", "ActDOSV"})
        Me.cmbFN.Location = New System.Drawing.Point(791, 38)
        Me.cmbFN.Name = "cmbFN"
        Me.cmbFN.Size = New System.Drawing.Size(225, 21)
        Me.cmbFN.TabIndex = 6
        '
        'lblFO
        '
        Me.lblFO.AutoSize = True
        Me.lblFO.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFO.ForeColor = System.Drawing.Color.White
        Me.lblFO.Location = New System.Drawing.Point(727, 40)
        Me.lblFO.Name = "lblFO"
        Me.lblFO.Size = New System.Drawing.Size(58, 14)
        Me.lblFO.TabIndex = 30
        Me.lblFO.Text = "Filter On"
        '
        'lst2
        '
        Me.lst2.FormattingEnabled = True
        Me.lst2.Location = New System.Drawing.Point(791, 65)
        Me.lst2.Name = "lst2"
        Me.lst2.Size = New System.Drawing.Size(225, 290)
        Me.lst2.TabIndex = 7
        '
        'DataGrid3
        '
        Me.DataGrid3.AllowUserToAddRows = False
        Me.DataGrid3.AllowUserToDeleteRows = False
        Me.DataGrid3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGrid3.Location = New System.Drawing.Point(12, 411)
        Me.DataGrid3.Name = "DataGrid3"
        Me.DataGrid3.Size = New System.Drawing.Size(1004, 261)
        Me.DataGrid3.TabIndex = 32
        '
        'cmdShow
        '
        Me.cmdShow.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdShow.ForeColor = System.Drawing.Color.Maroon
        Me.cmdShow.Location = New System.Drawing.Point(870, 358)
        Me.cmdShow.Name = "cmdShow"
        Me.cmdShow.Size = New System.Drawing.Size(82, 22)
        Me.cmdShow.TabIndex = 8
        Me.cmdShow.Text = "Show"
        Me.cmdShow.UseVisualStyleBackColor = True
        '
        'cmdUpdate
        '
        Me.cmdUpdate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUpdate.ForeColor = System.Drawing.Color.Maroon
        Me.cmdUpdate.Location = New System.Drawing.Point(363, 678)
        Me.cmdUpdate.Name = "cmdUpdate"
        Me.cmdUpdate.Size = New System.Drawing.Size(88, 22)
        Me.cmdUpdate.TabIndex = 9
        Me.cmdUpdate.Text = "Update"
        Me.cmdUpdate.UseVisualStyleBackColor = True
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(12, 382)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(226, 23)
        Me.ProgressBar1.TabIndex = 33
        '
        'txtID
        '
        Me.txtID.Location = New System.Drawing.Point(268, 680)
        Me.txtID.Name = "txtID"
        Me.txtID.Size = New System.Drawing.Size(89, 20)
        Me.txtID.TabIndex = 34
        '
        'cmdAllot
        '
        Me.cmdAllot.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAllot.ForeColor = System.Drawing.Color.Maroon
        Me.cmdAllot.Location = New System.Drawing.Point(457, 678)
        Me.cmdAllot.Name = "cmdAllot"
        Me.cmdAllot.Size = New System.Drawing.Size(167, 22)
        Me.cmdAllot.TabIndex = 35
        Me.cmdAllot.Text = "Paper Allotment Proforma"
        Me.cmdAllot.UseVisualStyleBackColor = True
        '
        'cmdValid
        '
        Me.cmdValid.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdValid.ForeColor = System.Drawing.Color.Maroon
        Me.cmdValid.Location = New System.Drawing.Point(630, 678)
        Me.cmdValid.Name = "cmdValid"
        Me.cmdValid.Size = New System.Drawing.Size(167, 22)
        Me.cmdValid.TabIndex = 36
        Me.cmdValid.Text = "Paper Validation Proforma"
        Me.cmdValid.UseVisualStyleBackColor = True
        '
        'lblAllot
        '
        Me.lblAllot.AutoSize = True
        Me.lblAllot.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAllot.ForeColor = System.Drawing.Color.White
        Me.lblAllot.Location = New System.Drawing.Point(159, 682)
        Me.lblAllot.Name = "lblAllot"
        Me.lblAllot.Size = New System.Drawing.Size(103, 14)
        Me.lblAllot.TabIndex = 4
        Me.lblAllot.Text = "Allotment Code"
        '
        'ExampaperInsert
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Maroon
        Me.ClientSize = New System.Drawing.Size(1028, 746)
        Me.Controls.Add(Me.lblAllot)
        Me.Controls.Add(Me.cmdValid)
        Me.Controls.Add(Me.cmdAllot)
        Me.Controls.Add(Me.txtID)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.cmdUpdate)
        Me.Controls.Add(Me.cmdShow)
        Me.Controls.Add(Me.DataGrid3)
        Me.Controls.Add(Me.lst2)
        Me.Controls.Add(Me.cmbFN)
        Me.Controls.Add(Me.lblFO)
        Me.Controls.Add(Me.cmdInsert)
        Me.Controls.Add(Me.cmdRemove)
        Me.Controls.Add(Me.lst1)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.cmdNext)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.MaximizeBox = False
        Me.Name = "ExampaperInsert"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ExampaperInsert"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        CType(Me.DataGrid2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGrid3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblExamPapers As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents cmbCC As System.Windows.Forms.ComboBox
    Friend WithEvents cmdSubmit As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DataGrid1 As System.Windows.Forms.DataGridView
    Friend WithEvents cmdNext As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents DataGrid2 As System.Windows.Forms.DataGridView
    Friend WithEvents lst1 As System.Windows.Forms.ListBox
    Friend WithEvents cmdRemove As System.Windows.Forms.Button
    Friend WithEvents cmdInsert As System.Windows.Forms.Button
    Friend WithEvents cmbFN As System.Windows.Forms.ComboBox
    Friend WithEvents lblFO As System.Windows.Forms.Label
    Friend WithEvents lst2 As System.Windows.Forms.ListBox
    Friend WithEvents DataGrid3 As System.Windows.Forms.DataGridView
    Friend WithEvents cmdShow As System.Windows.Forms.Button
    Friend WithEvents cmdUpdate As System.Windows.Forms.Button
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents txtID As System.Windows.Forms.TextBox
    Friend WithEvents cmdAllot As System.Windows.Forms.Button
    Friend WithEvents cmdValid As System.Windows.Forms.Button
    Friend WithEvents lblAllot As System.Windows.Forms.Label
End Class
