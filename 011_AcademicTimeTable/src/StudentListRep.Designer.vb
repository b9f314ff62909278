<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class StudentListRep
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(StudentListRep))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cmdSubmit = New System.Windows.Forms.Button()
        Me.cmbCC = New System.Windows.Forms.ComboBox()
        Me.lblCC = New System.Windows.Forms.Label()
        Me.cmbBC = New System.Windows.Forms.ComboBox()
        Me.lblBC = New System.Windows.Forms.Label()
        Me.lblSL = New System.Windows.Forms.Label()
        Me.CRViewer91 = New CrystalDecisions.Windows.Forms.CrystalReportViewer()
        Me.PBox1 = New System.Windows.Forms.PictureBox()
        Me.Panel1.SuspendLayout()
        CType(Me.PBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Maroon
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.cmdSubmit)
        Me.Panel1.Controls.Add(Me.cmbCC)
        Me.Panel1.Controls.Add(Me.lblCC)
        Me.Panel1.Controls.Add(Me.cmbBC)
        Me.Panel1.Controls.Add(Me.lblBC)
        Me.Panel1.Controls.Add(Me.lblSL)
        Me.Panel1.Location = New System.Drawing.Point(1, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1015, 61)
        Me.Panel1.TabIndex = 13
        '
        'cmdSubmit
        '
        Me.cmdSubmit.BackColor = System.Drawing.Color.White
        Me.cmdSubmit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSubmit.ForeColor = System.Drawing.Color.Maroon
        Me.cmdSubmit.Location = New System.Drawing.Point(635, 28)
        Me.cmdSubmit.Name = "cmdSubmit"
        Me.cmdSubmit.Size = New System.Drawing.Size(78, 26)
        Me.cmdSubmit.TabIndex = 17
        Me.cmdSubmit.Text = "&Submit"
        Me.cmdSubmit.UseVisualStyleBackColor = False
        '
        'cmbCC
        '
        Me.cmbCC.FormattingEnabled = True
        Me.cmbCC.Location = New System.Drawing.Point(375, 30)
        Me.cmbCC.Name = "cmbCC"
        Me.cmbCC.Size = New System.Drawing.Size(58, 21)
        Me.cmbCC.TabIndex = 0
        '
        'lblCC
        '
        Me.lblCC.AutoSize = True
        Me.lblCC.BackColor = System.Drawing.Color.Maroon
        Me.lblCC.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCC.ForeColor = System.Drawing.Color.White
        Me.lblCC.Location = New System.Drawing.Point(283, 33)
        Me.lblCC.Name = "lblCC"
        Me.lblCC.Size = New System.Drawing.Size(86, 13)
        Me.lblCC.TabIndex = 16
        Me.lblCC.Text = "Centre Code"
        '
        'cmbBC
        '
        Me.cmbBC.FormattingEnabled = True
        Me.cmbBC.Location = New System.Drawing.Point(524, 30)
        Me.cmbBC.Name = "cmbBC"
        Me.cmbBC.Size = New System.Drawing.Size(105, 21)
        Me.cmbBC.TabIndex = 1
        '
        'lblBC
        '
        Me.lblBC.AutoSize = True
        Me.lblBC.BackColor = System.Drawing.Color.Maroon
        Me.lblBC.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBC.ForeColor = System.Drawing.Color.White
        Me.lblBC.Location = New System.Drawing.Point(439, 33)
        Me.lblBC.Name = "lblBC"
        Me.lblBC.Size = New System.Drawing.Size(79, 13)
        Me.lblBC.TabIndex = 13
        Me.lblBC.Text = "Batch Code"
        '
        'lblSL
        '
        Me.lblSL.AutoSize = True
        Me.lblSL.Font = New System.Drawing.Font("Bodoni MT Black", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSL.ForeColor = System.Drawing.Color.Yellow
        Me.lblSL.Location = New System.Drawing.Point(438, -2)
        Me.lblSL.Name = "lblSL"
        Me.lblSL.Size = New System.Drawing.Size(108, 19)
        Me.lblSL.TabIndex = 0
        Me.lblSL.Text = "Student List"
        '
        'CRViewer91
        '
        Me.CRViewer91.ActiveViewIndex = -1
        Me.CRViewer91.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CRViewer91.DisplayGroupTree = False
        Me.CRViewer91.Location = New System.Drawing.Point(1, 62)
        Me.CRViewer91.Name = "CRViewer91"
        Me.CRViewer91.SelectionFormula = ""
        Me.CRViewer91.Size = New System.Drawing.Size(1015, 672)
        Me.CRViewer91.TabIndex = 14
        Me.CRViewer91.ViewTimeSelectionFormula = ""
        '
        'PBox1
        '
        Me.PBox1.Image = CType(resources.GetObject("PBox1.Image"), System.Drawing.Image)
        Me.PBox1.Location = New System.Drawing.Point(371, 295)
        Me.PBox1.Name = "PBox1"
        Me.PBox1.Size = New System.Drawing.Size(100, 108)
        Me.PBox1.TabIndex = 100
        Me.PBox1.TabStop = False
        '
        'StudentListRep
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1028, 746)
        Me.Controls.Add(Me.PBox1)
        Me.Controls.Add(Me.CRViewer91)
        Me.Controls.Add(Me.Panel1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "StudentListRep"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "StudentListRep"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cmdSubmit As System.Windows.Forms.Button
    Friend WithEvents cmbCC As System.Windows.Forms.ComboBox
    Friend WithEvents lblCC As System.Windows.Forms.Label
    Friend WithEvents cmbBC As System.Windows.Forms.ComboBox
    Friend WithEvents lblBC As System.Windows.Forms.Label
    Friend WithEvents lblSL As System.Windows.Forms.Label
    Friend WithEvents CRViewer91 As CrystalDecisions.Windows.Forms.CrystalReportViewer
    Friend WithEvents PBox1 As System.Windows.Forms.PictureBox
End Class
