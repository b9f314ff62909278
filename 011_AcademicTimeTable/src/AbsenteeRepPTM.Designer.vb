<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AbsenteeRepPTM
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AbsenteeRepPTM))
        Me.CRViewer91 = New CrystalDecisions.Windows.Forms.CrystalReportViewer
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.txtBC = New System.Windows.Forms.TextBox
        Me.lblEno = New System.Windows.Forms.Label
        Me.Calendar2 = New System.Windows.Forms.DateTimePicker
        Me.txtED = New System.Windows.Forms.TextBox
        Me.lblED = New System.Windows.Forms.Label
        Me.Calendar1 = New System.Windows.Forms.DateTimePicker
        Me.lblNotEnt = New System.Windows.Forms.Label
        Me.txtSD = New System.Windows.Forms.TextBox
        Me.lblSD = New System.Windows.Forms.Label
        Me.cmdProceed = New System.Windows.Forms.Button
        Me.PBox1 = New System.Windows.Forms.PictureBox
        Me.Panel1.SuspendLayout()
        CType(Me.PBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CRViewer91
        '
        Me.CRViewer91.ActiveViewIndex = -1
        Me.CRViewer91.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CRViewer91.DisplayGroupTree = False
        Me.CRViewer91.Location = New System.Drawing.Point(4, 58)
        Me.CRViewer91.Name = "CRViewer91"
        Me.CRViewer91.SelectionFormula = ""
        Me.CRViewer91.Size = New System.Drawing.Size(1021, 692)
        Me.CRViewer91.TabIndex = 40
        Me.CRViewer91.ViewTimeSelectionFormula = ""
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Maroon
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.txtBC)
        Me.Panel1.Controls.Add(Me.lblEno)
        Me.Panel1.Controls.Add(Me.Calendar2)
        Me.Panel1.Controls.Add(Me.txtED)
        Me.Panel1.Controls.Add(Me.lblED)
        Me.Panel1.Controls.Add(Me.Calendar1)
        Me.Panel1.Controls.Add(Me.lblNotEnt)
        Me.Panel1.Controls.Add(Me.txtSD)
        Me.Panel1.Controls.Add(Me.lblSD)
        Me.Panel1.Controls.Add(Me.cmdProceed)
        Me.Panel1.Location = New System.Drawing.Point(4, -4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1021, 61)
        Me.Panel1.TabIndex = 39
        '
        'txtBC
        '
        Me.txtBC.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtBC.Location = New System.Drawing.Point(322, 23)
        Me.txtBC.Name = "txtBC"
        Me.txtBC.Size = New System.Drawing.Size(181, 20)
        Me.txtBC.TabIndex = 36
        '
        'lblEno
        '
        Me.lblEno.AutoSize = True
        Me.lblEno.BackColor = System.Drawing.Color.Maroon
        Me.lblEno.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEno.ForeColor = System.Drawing.Color.White
        Me.lblEno.Location = New System.Drawing.Point(68, 27)
        Me.lblEno.Name = "lblEno"
        Me.lblEno.Size = New System.Drawing.Size(248, 13)
        Me.lblEno.TabIndex = 35
        Me.lblEno.Text = "Enter BatchCode/Enrollment Number"
        '
        'Calendar2
        '
        Me.Calendar2.Location = New System.Drawing.Point(846, 23)
        Me.Calendar2.Name = "Calendar2"
        Me.Calendar2.Size = New System.Drawing.Size(17, 20)
        Me.Calendar2.TabIndex = 33
        '
        'txtED
        '
        Me.txtED.Location = New System.Drawing.Point(760, 23)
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
        Me.lblED.Location = New System.Drawing.Point(689, 26)
        Me.lblED.Name = "lblED"
        Me.lblED.Size = New System.Drawing.Size(65, 13)
        Me.lblED.TabIndex = 31
        Me.lblED.Text = "End Date"
        '
        'Calendar1
        '
        Me.Calendar1.Location = New System.Drawing.Point(666, 23)
        Me.Calendar1.Name = "Calendar1"
        Me.Calendar1.Size = New System.Drawing.Size(17, 20)
        Me.Calendar1.TabIndex = 30
        '
        'lblNotEnt
        '
        Me.lblNotEnt.AutoSize = True
        Me.lblNotEnt.BackColor = System.Drawing.Color.Maroon
        Me.lblNotEnt.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNotEnt.ForeColor = System.Drawing.Color.Yellow
        Me.lblNotEnt.Location = New System.Drawing.Point(374, 0)
        Me.lblNotEnt.Name = "lblNotEnt"
        Me.lblNotEnt.Size = New System.Drawing.Size(275, 16)
        Me.lblNotEnt.TabIndex = 29
        Me.lblNotEnt.Text = "Absentees - Studentwise PTM Report"
        '
        'txtSD
        '
        Me.txtSD.Location = New System.Drawing.Point(588, 23)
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
        Me.lblSD.Location = New System.Drawing.Point(509, 27)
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
        Me.cmdProceed.Location = New System.Drawing.Point(869, 21)
        Me.cmdProceed.Name = "cmdProceed"
        Me.cmdProceed.Size = New System.Drawing.Size(67, 22)
        Me.cmdProceed.TabIndex = 3
        Me.cmdProceed.Text = "&Proceed"
        Me.cmdProceed.UseVisualStyleBackColor = False
        '
        'PBox1
        '
        Me.PBox1.Image = CType(resources.GetObject("PBox1.Image"), System.Drawing.Image)
        Me.PBox1.Location = New System.Drawing.Point(464, 284)
        Me.PBox1.Name = "PBox1"
        Me.PBox1.Size = New System.Drawing.Size(100, 108)
        Me.PBox1.TabIndex = 100
        Me.PBox1.TabStop = False
        '
        'AbsenteeRepPTM
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1028, 746)
        Me.Controls.Add(Me.PBox1)
        Me.Controls.Add(Me.CRViewer91)
        Me.Controls.Add(Me.Panel1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AbsenteeRepPTM"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "AbsenteeRepPTM"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CRViewer91 As CrystalDecisions.Windows.Forms.CrystalReportViewer
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtBC As System.Windows.Forms.TextBox
    Friend WithEvents lblEno As System.Windows.Forms.Label
    Friend WithEvents Calendar2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtED As System.Windows.Forms.TextBox
    Friend WithEvents lblED As System.Windows.Forms.Label
    Friend WithEvents Calendar1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblNotEnt As System.Windows.Forms.Label
    Friend WithEvents txtSD As System.Windows.Forms.TextBox
    Friend WithEvents lblSD As System.Windows.Forms.Label
    Friend WithEvents cmdProceed As System.Windows.Forms.Button
    Friend WithEvents PBox1 As System.Windows.Forms.PictureBox
End Class
