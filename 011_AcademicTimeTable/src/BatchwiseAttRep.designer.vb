<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BatchwiseAttRep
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BatchwiseAttRep))
        Me.GB1 = New System.Windows.Forms.GroupBox
        Me.lblDT = New System.Windows.Forms.Label
        Me.lblDF = New System.Windows.Forms.Label
        Me.txtED = New System.Windows.Forms.TextBox
        Me.txtSD = New System.Windows.Forms.TextBox
        Me.Calendar2 = New System.Windows.Forms.DateTimePicker
        Me.Calendar1 = New System.Windows.Forms.DateTimePicker
        Me.cmbBC = New System.Windows.Forms.ComboBox
        Me.lblBC = New System.Windows.Forms.Label
        Me.cmbSubmit = New System.Windows.Forms.Button
        Me.cmbCC = New System.Windows.Forms.ComboBox
        Me.lblCC = New System.Windows.Forms.Label
        Me.CRViewer91 = New CrystalDecisions.Windows.Forms.CrystalReportViewer
        Me.CRViewer92 = New CrystalDecisions.Windows.Forms.CrystalReportViewer
        Me.CRViewer93 = New CrystalDecisions.Windows.Forms.CrystalReportViewer
        Me.CRViewer94 = New CrystalDecisions.Windows.Forms.CrystalReportViewer
        Me.PBox1 = New System.Windows.Forms.PictureBox
        Me.PBox2 = New System.Windows.Forms.PictureBox
        Me.PBox3 = New System.Windows.Forms.PictureBox
        Me.PBox4 = New System.Windows.Forms.PictureBox
        Me.GB1.SuspendLayout()
        CType(Me.PBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GB1
        '
        Me.GB1.BackColor = System.Drawing.Color.Maroon
        Me.GB1.Controls.Add(Me.lblDT)
        Me.GB1.Controls.Add(Me.lblDF)
        Me.GB1.Controls.Add(Me.txtED)
        Me.GB1.Controls.Add(Me.txtSD)
        Me.GB1.Controls.Add(Me.Calendar2)
        Me.GB1.Controls.Add(Me.Calendar1)
        Me.GB1.Controls.Add(Me.cmbBC)
        Me.GB1.Controls.Add(Me.lblBC)
        Me.GB1.Controls.Add(Me.cmbSubmit)
        Me.GB1.Controls.Add(Me.cmbCC)
        Me.GB1.Controls.Add(Me.lblCC)
        Me.GB1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GB1.ForeColor = System.Drawing.Color.Yellow
        Me.GB1.Location = New System.Drawing.Point(1, 2)
        Me.GB1.Name = "GB1"
        Me.GB1.Size = New System.Drawing.Size(1026, 58)
        Me.GB1.TabIndex = 3
        Me.GB1.TabStop = False
        Me.GB1.Text = "Batchwise Attendance Report"
        '
        'lblDT
        '
        Me.lblDT.AutoSize = True
        Me.lblDT.BackColor = System.Drawing.Color.Maroon
        Me.lblDT.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDT.ForeColor = System.Drawing.Color.White
        Me.lblDT.Location = New System.Drawing.Point(689, 31)
        Me.lblDT.Name = "lblDT"
        Me.lblDT.Size = New System.Drawing.Size(65, 13)
        Me.lblDT.TabIndex = 77
        Me.lblDT.Text = "End Date"
        '
        'lblDF
        '
        Me.lblDF.AutoSize = True
        Me.lblDF.BackColor = System.Drawing.Color.Maroon
        Me.lblDF.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDF.ForeColor = System.Drawing.Color.White
        Me.lblDF.Location = New System.Drawing.Point(515, 29)
        Me.lblDF.Name = "lblDF"
        Me.lblDF.Size = New System.Drawing.Size(73, 13)
        Me.lblDF.TabIndex = 76
        Me.lblDF.Text = "Start Date"
        '
        'txtED
        '
        Me.txtED.BackColor = System.Drawing.Color.White
        Me.txtED.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtED.Location = New System.Drawing.Point(755, 29)
        Me.txtED.Name = "txtED"
        Me.txtED.Size = New System.Drawing.Size(85, 21)
        Me.txtED.TabIndex = 74
        '
        'txtSD
        '
        Me.txtSD.BackColor = System.Drawing.Color.White
        Me.txtSD.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSD.Location = New System.Drawing.Point(588, 26)
        Me.txtSD.Name = "txtSD"
        Me.txtSD.Size = New System.Drawing.Size(81, 21)
        Me.txtSD.TabIndex = 73
        '
        'Calendar2
        '
        Me.Calendar2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Calendar2.Location = New System.Drawing.Point(840, 29)
        Me.Calendar2.Name = "Calendar2"
        Me.Calendar2.Size = New System.Drawing.Size(20, 21)
        Me.Calendar2.TabIndex = 75
        '
        'Calendar1
        '
        Me.Calendar1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Calendar1.Location = New System.Drawing.Point(668, 26)
        Me.Calendar1.Name = "Calendar1"
        Me.Calendar1.Size = New System.Drawing.Size(20, 21)
        Me.Calendar1.TabIndex = 72
        '
        'cmbBC
        '
        Me.cmbBC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBC.FormattingEnabled = True
        Me.cmbBC.Location = New System.Drawing.Point(398, 25)
        Me.cmbBC.Name = "cmbBC"
        Me.cmbBC.Size = New System.Drawing.Size(110, 24)
        Me.cmbBC.TabIndex = 70
        '
        'lblBC
        '
        Me.lblBC.AutoSize = True
        Me.lblBC.BackColor = System.Drawing.Color.Maroon
        Me.lblBC.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBC.ForeColor = System.Drawing.Color.White
        Me.lblBC.Location = New System.Drawing.Point(316, 29)
        Me.lblBC.Name = "lblBC"
        Me.lblBC.Size = New System.Drawing.Size(79, 13)
        Me.lblBC.TabIndex = 71
        Me.lblBC.Text = "Batch Code"
        '
        'cmbSubmit
        '
        Me.cmbSubmit.BackColor = System.Drawing.Color.White
        Me.cmbSubmit.ForeColor = System.Drawing.Color.Navy
        Me.cmbSubmit.Location = New System.Drawing.Point(866, 27)
        Me.cmbSubmit.Name = "cmbSubmit"
        Me.cmbSubmit.Size = New System.Drawing.Size(74, 23)
        Me.cmbSubmit.TabIndex = 69
        Me.cmbSubmit.Text = "&Submit"
        Me.cmbSubmit.UseVisualStyleBackColor = False
        '
        'cmbCC
        '
        Me.cmbCC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCC.FormattingEnabled = True
        Me.cmbCC.Location = New System.Drawing.Point(258, 24)
        Me.cmbCC.Name = "cmbCC"
        Me.cmbCC.Size = New System.Drawing.Size(52, 23)
        Me.cmbCC.TabIndex = 14
        '
        'lblCC
        '
        Me.lblCC.AutoSize = True
        Me.lblCC.BackColor = System.Drawing.Color.Maroon
        Me.lblCC.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCC.ForeColor = System.Drawing.Color.White
        Me.lblCC.Location = New System.Drawing.Point(166, 27)
        Me.lblCC.Name = "lblCC"
        Me.lblCC.Size = New System.Drawing.Size(86, 13)
        Me.lblCC.TabIndex = 15
        Me.lblCC.Text = "Centre Code"
        '
        'CRViewer91
        '
        Me.CRViewer91.ActiveViewIndex = -1
        Me.CRViewer91.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CRViewer91.DisplayGroupTree = False
        Me.CRViewer91.Location = New System.Drawing.Point(1, 57)
        Me.CRViewer91.Name = "CRViewer91"
        Me.CRViewer91.SelectionFormula = ""
        Me.CRViewer91.Size = New System.Drawing.Size(522, 327)
        Me.CRViewer91.TabIndex = 38
        Me.CRViewer91.ViewTimeSelectionFormula = ""
        '
        'CRViewer92
        '
        Me.CRViewer92.ActiveViewIndex = -1
        Me.CRViewer92.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CRViewer92.DisplayGroupTree = False
        Me.CRViewer92.Location = New System.Drawing.Point(519, 58)
        Me.CRViewer92.Name = "CRViewer92"
        Me.CRViewer92.SelectionFormula = ""
        Me.CRViewer92.Size = New System.Drawing.Size(502, 326)
        Me.CRViewer92.TabIndex = 39
        Me.CRViewer92.ViewTimeSelectionFormula = ""
        '
        'CRViewer93
        '
        Me.CRViewer93.ActiveViewIndex = -1
        Me.CRViewer93.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CRViewer93.DisplayGroupTree = False
        Me.CRViewer93.Location = New System.Drawing.Point(1, 381)
        Me.CRViewer93.Name = "CRViewer93"
        Me.CRViewer93.SelectionFormula = ""
        Me.CRViewer93.Size = New System.Drawing.Size(522, 364)
        Me.CRViewer93.TabIndex = 40
        Me.CRViewer93.ViewTimeSelectionFormula = ""
        '
        'CRViewer94
        '
        Me.CRViewer94.ActiveViewIndex = -1
        Me.CRViewer94.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CRViewer94.DisplayGroupTree = False
        Me.CRViewer94.Location = New System.Drawing.Point(519, 381)
        Me.CRViewer94.Name = "CRViewer94"
        Me.CRViewer94.SelectionFormula = ""
        Me.CRViewer94.Size = New System.Drawing.Size(508, 364)
        Me.CRViewer94.TabIndex = 41
        Me.CRViewer94.ViewTimeSelectionFormula = ""
        '
        'PBox1
        '
        Me.PBox1.Image = CType(resources.GetObject("PBox1.Image"), System.Drawing.Image)
        Me.PBox1.Location = New System.Drawing.Point(170, 161)
        Me.PBox1.Name = "PBox1"
        Me.PBox1.Size = New System.Drawing.Size(100, 108)
        Me.PBox1.TabIndex = 94
        Me.PBox1.TabStop = False
        '
        'PBox2
        '
        Me.PBox2.Image = CType(resources.GetObject("PBox2.Image"), System.Drawing.Image)
        Me.PBox2.Location = New System.Drawing.Point(693, 161)
        Me.PBox2.Name = "PBox2"
        Me.PBox2.Size = New System.Drawing.Size(100, 108)
        Me.PBox2.TabIndex = 95
        Me.PBox2.TabStop = False
        '
        'PBox3
        '
        Me.PBox3.Image = CType(resources.GetObject("PBox3.Image"), System.Drawing.Image)
        Me.PBox3.Location = New System.Drawing.Point(170, 515)
        Me.PBox3.Name = "PBox3"
        Me.PBox3.Size = New System.Drawing.Size(100, 108)
        Me.PBox3.TabIndex = 96
        Me.PBox3.TabStop = False
        '
        'PBox4
        '
        Me.PBox4.Image = CType(resources.GetObject("PBox4.Image"), System.Drawing.Image)
        Me.PBox4.Location = New System.Drawing.Point(693, 515)
        Me.PBox4.Name = "PBox4"
        Me.PBox4.Size = New System.Drawing.Size(100, 108)
        Me.PBox4.TabIndex = 97
        Me.PBox4.TabStop = False
        '
        'BatchwiseAttRep
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1028, 746)
        Me.Controls.Add(Me.PBox4)
        Me.Controls.Add(Me.PBox3)
        Me.Controls.Add(Me.PBox2)
        Me.Controls.Add(Me.PBox1)
        Me.Controls.Add(Me.CRViewer94)
        Me.Controls.Add(Me.CRViewer93)
        Me.Controls.Add(Me.CRViewer92)
        Me.Controls.Add(Me.CRViewer91)
        Me.Controls.Add(Me.GB1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "BatchwiseAttRep"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "BatchwiseAttRep"
        Me.GB1.ResumeLayout(False)
        Me.GB1.PerformLayout()
        CType(Me.PBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GB1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblDT As System.Windows.Forms.Label
    Friend WithEvents lblDF As System.Windows.Forms.Label
    Friend WithEvents txtED As System.Windows.Forms.TextBox
    Friend WithEvents txtSD As System.Windows.Forms.TextBox
    Friend WithEvents Calendar2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Calendar1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents cmbBC As System.Windows.Forms.ComboBox
    Friend WithEvents lblBC As System.Windows.Forms.Label
    Friend WithEvents cmbSubmit As System.Windows.Forms.Button
    Friend WithEvents cmbCC As System.Windows.Forms.ComboBox
    Friend WithEvents lblCC As System.Windows.Forms.Label
    Friend WithEvents CRViewer91 As CrystalDecisions.Windows.Forms.CrystalReportViewer
    Friend WithEvents CRViewer92 As CrystalDecisions.Windows.Forms.CrystalReportViewer
    Friend WithEvents CRViewer93 As CrystalDecisions.Windows.Forms.CrystalReportViewer
    Friend WithEvents CRViewer94 As CrystalDecisions.Windows.Forms.CrystalReportViewer
    Friend WithEvents PBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PBox4 As System.Windows.Forms.PictureBox
End Class
