<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InsertPhaseTest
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(InsertPhaseTest))
        Me.cmdSubmit = New System.Windows.Forms.Button()
        Me.cmbCC = New System.Windows.Forms.ComboBox()
        Me.lblCC = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.PB1 = New System.Windows.Forms.PictureBox()
        Me.cmdInsert = New System.Windows.Forms.Button()
        Me.ChkLst = New System.Windows.Forms.CheckedListBox()
        Me.lblBL = New System.Windows.Forms.Label()
        Me.lblTot = New System.Windows.Forms.Label()
        Me.lblCnt = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PB1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdSubmit
        '
        Me.cmdSubmit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSubmit.ForeColor = System.Drawing.Color.Maroon
        Me.cmdSubmit.Location = New System.Drawing.Point(327, 30)
        Me.cmdSubmit.Name = "cmdSubmit"
        Me.cmdSubmit.Size = New System.Drawing.Size(161, 22)
        Me.cmdSubmit.TabIndex = 17
        Me.cmdSubmit.Text = "Show BatchLots"
        Me.cmdSubmit.UseVisualStyleBackColor = True
        '
        'cmbCC
        '
        Me.cmbCC.FormattingEnabled = True
        Me.cmbCC.Location = New System.Drawing.Point(259, 30)
        Me.cmbCC.Name = "cmbCC"
        Me.cmbCC.Size = New System.Drawing.Size(62, 24)
        Me.cmbCC.TabIndex = 15
        '
        'lblCC
        '
        Me.lblCC.AutoSize = True
        Me.lblCC.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCC.ForeColor = System.Drawing.Color.White
        Me.lblCC.Location = New System.Drawing.Point(97, 32)
        Me.lblCC.Name = "lblCC"
        Me.lblCC.Size = New System.Drawing.Size(156, 14)
        Me.lblCC.TabIndex = 16
        Me.lblCC.Text = "Select your Centre Code"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Maroon
        Me.GroupBox1.Controls.Add(Me.cmdSubmit)
        Me.GroupBox1.Controls.Add(Me.lblCC)
        Me.GroupBox1.Controls.Add(Me.cmbCC)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.Yellow
        Me.GroupBox1.Location = New System.Drawing.Point(4, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(595, 66)
        Me.GroupBox1.TabIndex = 18
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Insert for Phase Test - All"
        '
        'PB1
        '
        Me.PB1.Image = CType(resources.GetObject("PB1.Image"), System.Drawing.Image)
        Me.PB1.InitialImage = Nothing
        Me.PB1.Location = New System.Drawing.Point(250, 108)
        Me.PB1.Name = "PB1"
        Me.PB1.Size = New System.Drawing.Size(103, 103)
        Me.PB1.TabIndex = 19
        Me.PB1.TabStop = False
        '
        'cmdInsert
        '
        Me.cmdInsert.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdInsert.ForeColor = System.Drawing.Color.Maroon
        Me.cmdInsert.Location = New System.Drawing.Point(199, 484)
        Me.cmdInsert.Name = "cmdInsert"
        Me.cmdInsert.Size = New System.Drawing.Size(204, 22)
        Me.cmdInsert.TabIndex = 21
        Me.cmdInsert.Text = "Insert for Phase Test"
        Me.cmdInsert.UseVisualStyleBackColor = True
        '
        'ChkLst
        '
        Me.ChkLst.FormattingEnabled = True
        Me.ChkLst.Location = New System.Drawing.Point(12, 98)
        Me.ChkLst.MultiColumn = True
        Me.ChkLst.Name = "ChkLst"
        Me.ChkLst.Size = New System.Drawing.Size(587, 379)
        Me.ChkLst.TabIndex = 22
        '
        'lblBL
        '
        Me.lblBL.AutoSize = True
        Me.lblBL.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBL.ForeColor = System.Drawing.Color.DarkBlue
        Me.lblBL.Location = New System.Drawing.Point(220, 81)
        Me.lblBL.Name = "lblBL"
        Me.lblBL.Size = New System.Drawing.Size(146, 14)
        Me.lblBL.TabIndex = 23
        Me.lblBL.Text = "Select your Batch Lots"
        '
        'lblTot
        '
        Me.lblTot.AutoSize = True
        Me.lblTot.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTot.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblTot.Location = New System.Drawing.Point(9, 484)
        Me.lblTot.Name = "lblTot"
        Me.lblTot.Size = New System.Drawing.Size(158, 14)
        Me.lblTot.TabIndex = 24
        Me.lblTot.Text = "Total Batchlots Available"
        '
        'lblCnt
        '
        Me.lblCnt.AutoSize = True
        Me.lblCnt.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCnt.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblCnt.Location = New System.Drawing.Point(164, 484)
        Me.lblCnt.Name = "lblCnt"
        Me.lblCnt.Size = New System.Drawing.Size(29, 14)
        Me.lblCnt.TabIndex = 25
        Me.lblCnt.Text = "Cnt"
        '
        'InsertPhaseTest
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(602, 509)
        Me.Controls.Add(Me.lblCnt)
        Me.Controls.Add(Me.lblTot)
        Me.Controls.Add(Me.lblBL)
        Me.Controls.Add(Me.cmdInsert)
        Me.Controls.Add(Me.PB1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ChkLst)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "InsertPhaseTest"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Insert Phase Test - All"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PB1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdSubmit As System.Windows.Forms.Button
    Friend WithEvents cmbCC As System.Windows.Forms.ComboBox
    Friend WithEvents lblCC As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents PB1 As System.Windows.Forms.PictureBox
    Friend WithEvents cmdInsert As System.Windows.Forms.Button
    Friend WithEvents ChkLst As System.Windows.Forms.CheckedListBox
    Friend WithEvents lblBL As System.Windows.Forms.Label
    Friend WithEvents lblTot As System.Windows.Forms.Label
    Friend WithEvents lblCnt As System.Windows.Forms.Label
End Class
