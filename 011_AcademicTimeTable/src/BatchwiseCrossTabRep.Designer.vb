<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BatchwiseCrossTabRep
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BatchwiseCrossTabRep))
        Me.CRViewer91 = New CrystalDecisions.Windows.Forms.CrystalReportViewer
        Me.GB1 = New System.Windows.Forms.GroupBox
        Me.cmdClear = New System.Windows.Forms.Button
        Me.txtDept = New System.Windows.Forms.TextBox
        Me.lblNote = New System.Windows.Forms.Label
        Me.DataGrid1 = New System.Windows.Forms.DataGridView
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmdSubmit = New System.Windows.Forms.Button
        Me.cmdProceed = New System.Windows.Forms.Button
        Me.lblDF = New System.Windows.Forms.Label
        Me.txtED = New System.Windows.Forms.TextBox
        Me.txtSD = New System.Windows.Forms.TextBox
        Me.Calendar2 = New System.Windows.Forms.DateTimePicker
        Me.Calendar1 = New System.Windows.Forms.DateTimePicker
        Me.cmbCC = New System.Windows.Forms.ComboBox
        Me.lblCC = New System.Windows.Forms.Label
        Me.lblDT = New System.Windows.Forms.Label
        Me.PBox1 = New System.Windows.Forms.PictureBox
        Me.GB1.SuspendLayout()
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CRViewer91
        '
        Me.CRViewer91.ActiveViewIndex = -1
        Me.CRViewer91.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CRViewer91.DisplayGroupTree = False
        Me.CRViewer91.Location = New System.Drawing.Point(0, 155)
        Me.CRViewer91.Name = "CRViewer91"
        Me.CRViewer91.SelectionFormula = ""
        Me.CRViewer91.Size = New System.Drawing.Size(1022, 591)
        Me.CRViewer91.TabIndex = 9
        Me.CRViewer91.ViewTimeSelectionFormula = ""
        '
        'GB1
        '
        Me.GB1.BackColor = System.Drawing.Color.Maroon
        Me.GB1.Controls.Add(Me.cmdClear)
        Me.GB1.Controls.Add(Me.txtDept)
        Me.GB1.Controls.Add(Me.lblNote)
        Me.GB1.Controls.Add(Me.DataGrid1)
        Me.GB1.Controls.Add(Me.Label1)
        Me.GB1.Controls.Add(Me.cmdSubmit)
        Me.GB1.Controls.Add(Me.cmdProceed)
        Me.GB1.Controls.Add(Me.lblDF)
        Me.GB1.Controls.Add(Me.txtED)
        Me.GB1.Controls.Add(Me.txtSD)
        Me.GB1.Controls.Add(Me.Calendar2)
        Me.GB1.Controls.Add(Me.Calendar1)
        Me.GB1.Controls.Add(Me.cmbCC)
        Me.GB1.Controls.Add(Me.lblCC)
        Me.GB1.Controls.Add(Me.lblDT)
        Me.GB1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GB1.ForeColor = System.Drawing.Color.Yellow
        Me.GB1.Location = New System.Drawing.Point(0, 1)
        Me.GB1.Name = "GB1"
        Me.GB1.Size = New System.Drawing.Size(1022, 157)
        Me.GB1.TabIndex = 8
        Me.GB1.TabStop = False
        Me.GB1.Text = "TimeTable Batchwise CrossTab - Report"
        '
        'cmdClear
        '
        Me.cmdClear.BackColor = System.Drawing.Color.White
        Me.cmdClear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClear.ForeColor = System.Drawing.Color.Maroon
        Me.cmdClear.Location = New System.Drawing.Point(775, 129)
        Me.cmdClear.Name = "cmdClear"
        Me.cmdClear.Size = New System.Drawing.Size(229, 22)
        Me.cmdClear.TabIndex = 84
        Me.cmdClear.Text = "&Clear Selected Departments"
        Me.cmdClear.UseVisualStyleBackColor = False
        '
        'txtDept
        '
        Me.txtDept.BackColor = System.Drawing.Color.White
        Me.txtDept.Enabled = False
        Me.txtDept.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDept.ForeColor = System.Drawing.Color.Blue
        Me.txtDept.Location = New System.Drawing.Point(690, 34)
        Me.txtDept.Multiline = True
        Me.txtDept.Name = "txtDept"
        Me.txtDept.Size = New System.Drawing.Size(314, 93)
        Me.txtDept.TabIndex = 83
        '
        'lblNote
        '
        Me.lblNote.AutoSize = True
        Me.lblNote.BackColor = System.Drawing.Color.Maroon
        Me.lblNote.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNote.ForeColor = System.Drawing.Color.Lime
        Me.lblNote.Location = New System.Drawing.Point(760, 17)
        Me.lblNote.Name = "lblNote"
        Me.lblNote.Size = New System.Drawing.Size(181, 13)
        Me.lblNote.TabIndex = 82
        Me.lblNote.Text = "Selected  Departments are"
        '
        'DataGrid1
        '
        Me.DataGrid1.AllowUserToAddRows = False
        Me.DataGrid1.AllowUserToDeleteRows = False
        Me.DataGrid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGrid1.Location = New System.Drawing.Point(484, 34)
        Me.DataGrid1.Name = "DataGrid1"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.DataGrid1.RowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGrid1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGrid1.Size = New System.Drawing.Size(200, 114)
        Me.DataGrid1.TabIndex = 81
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Maroon
        Me.Label1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Lime
        Me.Label1.Location = New System.Drawing.Point(514, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(140, 13)
        Me.Label1.TabIndex = 80
        Me.Label1.Text = "Select a Department"
        '
        'cmdSubmit
        '
        Me.cmdSubmit.BackColor = System.Drawing.Color.White
        Me.cmdSubmit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSubmit.ForeColor = System.Drawing.Color.Maroon
        Me.cmdSubmit.Location = New System.Drawing.Point(258, 94)
        Me.cmdSubmit.Name = "cmdSubmit"
        Me.cmdSubmit.Size = New System.Drawing.Size(77, 22)
        Me.cmdSubmit.TabIndex = 79
        Me.cmdSubmit.Text = "&Submit"
        Me.cmdSubmit.UseVisualStyleBackColor = False
        '
        'cmdProceed
        '
        Me.cmdProceed.BackColor = System.Drawing.Color.White
        Me.cmdProceed.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdProceed.ForeColor = System.Drawing.Color.Maroon
        Me.cmdProceed.Location = New System.Drawing.Point(125, 94)
        Me.cmdProceed.Name = "cmdProceed"
        Me.cmdProceed.Size = New System.Drawing.Size(124, 22)
        Me.cmdProceed.TabIndex = 78
        Me.cmdProceed.Text = "&Departmentwise"
        Me.cmdProceed.UseVisualStyleBackColor = False
        '
        'lblDF
        '
        Me.lblDF.AutoSize = True
        Me.lblDF.BackColor = System.Drawing.Color.Maroon
        Me.lblDF.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDF.ForeColor = System.Drawing.Color.White
        Me.lblDF.Location = New System.Drawing.Point(255, 23)
        Me.lblDF.Name = "lblDF"
        Me.lblDF.Size = New System.Drawing.Size(73, 13)
        Me.lblDF.TabIndex = 76
        Me.lblDF.Text = "Start Date"
        '
        'txtED
        '
        Me.txtED.BackColor = System.Drawing.Color.White
        Me.txtED.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtED.Location = New System.Drawing.Point(367, 50)
        Me.txtED.Name = "txtED"
        Me.txtED.Size = New System.Drawing.Size(83, 21)
        Me.txtED.TabIndex = 74
        '
        'txtSD
        '
        Me.txtSD.BackColor = System.Drawing.Color.White
        Me.txtSD.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSD.Location = New System.Drawing.Point(240, 50)
        Me.txtSD.Name = "txtSD"
        Me.txtSD.Size = New System.Drawing.Size(95, 21)
        Me.txtSD.TabIndex = 73
        '
        'Calendar2
        '
        Me.Calendar2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Calendar2.Location = New System.Drawing.Point(448, 50)
        Me.Calendar2.Name = "Calendar2"
        Me.Calendar2.Size = New System.Drawing.Size(20, 21)
        Me.Calendar2.TabIndex = 75
        '
        'Calendar1
        '
        Me.Calendar1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Calendar1.Location = New System.Drawing.Point(332, 50)
        Me.Calendar1.Name = "Calendar1"
        Me.Calendar1.Size = New System.Drawing.Size(20, 21)
        Me.Calendar1.TabIndex = 72
        '
        'cmbCC
        '
        Me.cmbCC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCC.FormattingEnabled = True
        Me.cmbCC.Location = New System.Drawing.Point(125, 50)
        Me.cmbCC.Name = "cmbCC"
        Me.cmbCC.Size = New System.Drawing.Size(93, 23)
        Me.cmbCC.TabIndex = 14
        '
        'lblCC
        '
        Me.lblCC.AutoSize = True
        Me.lblCC.BackColor = System.Drawing.Color.Maroon
        Me.lblCC.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCC.ForeColor = System.Drawing.Color.White
        Me.lblCC.Location = New System.Drawing.Point(132, 23)
        Me.lblCC.Name = "lblCC"
        Me.lblCC.Size = New System.Drawing.Size(86, 13)
        Me.lblCC.TabIndex = 15
        Me.lblCC.Text = "Centre Code"
        '
        'lblDT
        '
        Me.lblDT.AutoSize = True
        Me.lblDT.BackColor = System.Drawing.Color.Maroon
        Me.lblDT.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDT.ForeColor = System.Drawing.Color.White
        Me.lblDT.Location = New System.Drawing.Point(385, 23)
        Me.lblDT.Name = "lblDT"
        Me.lblDT.Size = New System.Drawing.Size(65, 13)
        Me.lblDT.TabIndex = 77
        Me.lblDT.Text = "End Date"
        '
        'PBox1
        '
        Me.PBox1.Image = CType(resources.GetObject("PBox1.Image"), System.Drawing.Image)
        Me.PBox1.Location = New System.Drawing.Point(448, 334)
        Me.PBox1.Name = "PBox1"
        Me.PBox1.Size = New System.Drawing.Size(100, 108)
        Me.PBox1.TabIndex = 95
        Me.PBox1.TabStop = False
        '
        'BatchwiseCrossTabRep
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1028, 746)
        Me.Controls.Add(Me.PBox1)
        Me.Controls.Add(Me.CRViewer91)
        Me.Controls.Add(Me.GB1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "BatchwiseCrossTabRep"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "BatchwiseCrossTabRep"
        Me.GB1.ResumeLayout(False)
        Me.GB1.PerformLayout()
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CRViewer91 As CrystalDecisions.Windows.Forms.CrystalReportViewer
    Friend WithEvents GB1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdClear As System.Windows.Forms.Button
    Friend WithEvents txtDept As System.Windows.Forms.TextBox
    Friend WithEvents lblNote As System.Windows.Forms.Label
    Friend WithEvents DataGrid1 As System.Windows.Forms.DataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdSubmit As System.Windows.Forms.Button
    Friend WithEvents cmdProceed As System.Windows.Forms.Button
    Friend WithEvents lblDF As System.Windows.Forms.Label
    Friend WithEvents txtED As System.Windows.Forms.TextBox
    Friend WithEvents txtSD As System.Windows.Forms.TextBox
    Friend WithEvents Calendar2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Calendar1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents cmbCC As System.Windows.Forms.ComboBox
    Friend WithEvents lblCC As System.Windows.Forms.Label
    Friend WithEvents lblDT As System.Windows.Forms.Label
    Friend WithEvents PBox1 As System.Windows.Forms.PictureBox
End Class
