<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ClassRearrangedRep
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ClassRearrangedRep))
        Me.CRViewer91 = New CrystalDecisions.Windows.Forms.CrystalReportViewer()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.DF = New System.Windows.Forms.DateTimePicker()
        Me.DT = New System.Windows.Forms.DateTimePicker()
        Me.lblDT = New System.Windows.Forms.Label()
        Me.cmbCC = New System.Windows.Forms.ComboBox()
        Me.lblCC = New System.Windows.Forms.Label()
        Me.lblCRR = New System.Windows.Forms.Label()
        Me.cmdDisplay = New System.Windows.Forms.Button()
        Me.lblDF = New System.Windows.Forms.Label()
        Me.PBox1 = New System.Windows.Forms.PictureBox()
        Me.Panel1.SuspendLayout()
        CType(Me.PBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CRViewer91
        '
        Me.CRViewer91.ActiveViewIndex = -1
        Me.CRViewer91.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CRViewer91.DisplayGroupTree = False
        Me.CRViewer91.Location = New System.Drawing.Point(1, 82)
        Me.CRViewer91.Name = "CRViewer91"
        Me.CRViewer91.SelectionFormula = ""
        Me.CRViewer91.Size = New System.Drawing.Size(800, 664)
        Me.CRViewer91.TabIndex = 103
        Me.CRViewer91.ViewTimeSelectionFormula = ""
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Maroon
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.DF)
        Me.Panel1.Controls.Add(Me.DT)
        Me.Panel1.Controls.Add(Me.lblDT)
        Me.Panel1.Controls.Add(Me.cmbCC)
        Me.Panel1.Controls.Add(Me.lblCC)
        Me.Panel1.Controls.Add(Me.lblCRR)
        Me.Panel1.Controls.Add(Me.cmdDisplay)
        Me.Panel1.Controls.Add(Me.lblDF)
        Me.Panel1.Location = New System.Drawing.Point(1, 2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(800, 74)
        Me.Panel1.TabIndex = 102
        '
        'DF
        '
        Me.DF.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DF.Location = New System.Drawing.Point(284, 36)
        Me.DF.Name = "DF"
        Me.DF.Size = New System.Drawing.Size(119, 20)
        Me.DF.TabIndex = 2
        '
        'DT
        '
        Me.DT.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DT.Location = New System.Drawing.Point(472, 37)
        Me.DT.Name = "DT"
        Me.DT.Size = New System.Drawing.Size(123, 20)
        Me.DT.TabIndex = 4
        '
        'lblDT
        '
        Me.lblDT.AutoSize = True
        Me.lblDT.BackColor = System.Drawing.Color.Maroon
        Me.lblDT.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDT.ForeColor = System.Drawing.Color.White
        Me.lblDT.Location = New System.Drawing.Point(409, 42)
        Me.lblDT.Name = "lblDT"
        Me.lblDT.Size = New System.Drawing.Size(57, 13)
        Me.lblDT.TabIndex = 19
        Me.lblDT.Text = "Date To"
        '
        'cmbCC
        '
        Me.cmbCC.FormattingEnabled = True
        Me.cmbCC.Location = New System.Drawing.Point(129, 36)
        Me.cmbCC.Name = "cmbCC"
        Me.cmbCC.Size = New System.Drawing.Size(68, 21)
        Me.cmbCC.TabIndex = 0
        '
        'lblCC
        '
        Me.lblCC.AutoSize = True
        Me.lblCC.BackColor = System.Drawing.Color.Maroon
        Me.lblCC.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCC.ForeColor = System.Drawing.Color.White
        Me.lblCC.Location = New System.Drawing.Point(37, 39)
        Me.lblCC.Name = "lblCC"
        Me.lblCC.Size = New System.Drawing.Size(86, 13)
        Me.lblCC.TabIndex = 13
        Me.lblCC.Text = "Centre Code"
        '
        'lblCRR
        '
        Me.lblCRR.AutoSize = True
        Me.lblCRR.Font = New System.Drawing.Font("Bodoni MT Black", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCRR.ForeColor = System.Drawing.Color.Yellow
        Me.lblCRR.Location = New System.Drawing.Point(302, 0)
        Me.lblCRR.Name = "lblCRR"
        Me.lblCRR.Size = New System.Drawing.Size(217, 19)
        Me.lblCRR.TabIndex = 0
        Me.lblCRR.Text = "Class Rearranged Report"
        '
        'cmdDisplay
        '
        Me.cmdDisplay.BackColor = System.Drawing.Color.White
        Me.cmdDisplay.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDisplay.ForeColor = System.Drawing.Color.Maroon
        Me.cmdDisplay.Location = New System.Drawing.Point(601, 36)
        Me.cmdDisplay.Name = "cmdDisplay"
        Me.cmdDisplay.Size = New System.Drawing.Size(152, 22)
        Me.cmdDisplay.TabIndex = 10
        Me.cmdDisplay.Text = "&Display Report"
        Me.cmdDisplay.UseVisualStyleBackColor = False
        '
        'lblDF
        '
        Me.lblDF.AutoSize = True
        Me.lblDF.BackColor = System.Drawing.Color.Maroon
        Me.lblDF.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDF.ForeColor = System.Drawing.Color.White
        Me.lblDF.Location = New System.Drawing.Point(203, 40)
        Me.lblDF.Name = "lblDF"
        Me.lblDF.Size = New System.Drawing.Size(75, 13)
        Me.lblDF.TabIndex = 8
        Me.lblDF.Text = "Date From"
        '
        'PBox1
        '
        Me.PBox1.Image = CType(resources.GetObject("PBox1.Image"), System.Drawing.Image)
        Me.PBox1.Location = New System.Drawing.Point(351, 319)
        Me.PBox1.Name = "PBox1"
        Me.PBox1.Size = New System.Drawing.Size(100, 108)
        Me.PBox1.TabIndex = 104
        Me.PBox1.TabStop = False
        '
        'ClassRearrangedRep
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(802, 746)
        Me.Controls.Add(Me.PBox1)
        Me.Controls.Add(Me.CRViewer91)
        Me.Controls.Add(Me.Panel1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ClassRearrangedRep"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "ClassRearrangedRep"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CRViewer91 As CrystalDecisions.Windows.Forms.CrystalReportViewer
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents DF As System.Windows.Forms.DateTimePicker
    Friend WithEvents DT As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblDT As System.Windows.Forms.Label
    Friend WithEvents cmbCC As System.Windows.Forms.ComboBox
    Friend WithEvents lblCC As System.Windows.Forms.Label
    Friend WithEvents lblCRR As System.Windows.Forms.Label
    Friend WithEvents cmdDisplay As System.Windows.Forms.Button
    Friend WithEvents lblDF As System.Windows.Forms.Label
    Friend WithEvents PBox1 As System.Windows.Forms.PictureBox
End Class
