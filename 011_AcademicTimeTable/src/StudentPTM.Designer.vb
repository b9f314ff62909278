<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class StudentPTM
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
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.cmbFID = New System.Windows.Forms.ComboBox
        Me.lblFID = New System.Windows.Forms.Label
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
        Me.GB1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GB1
        '
        Me.GB1.Controls.Add(Me.ProgressBar1)
        Me.GB1.Controls.Add(Me.cmbFID)
        Me.GB1.Controls.Add(Me.lblFID)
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
        Me.GB1.Location = New System.Drawing.Point(250, 12)
        Me.GB1.Name = "GB1"
        Me.GB1.Size = New System.Drawing.Size(508, 148)
        Me.GB1.TabIndex = 2
        Me.GB1.TabStop = False
        Me.GB1.Text = "Student PTM Entry Form"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(9, 123)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(490, 19)
        Me.ProgressBar1.TabIndex = 80
        '
        'cmbFID
        '
        Me.cmbFID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFID.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFID.FormattingEnabled = True
        Me.cmbFID.Location = New System.Drawing.Point(77, 61)
        Me.cmbFID.Name = "cmbFID"
        Me.cmbFID.Size = New System.Drawing.Size(73, 23)
        Me.cmbFID.TabIndex = 78
        '
        'lblFID
        '
        Me.lblFID.AutoSize = True
        Me.lblFID.BackColor = System.Drawing.Color.Maroon
        Me.lblFID.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFID.ForeColor = System.Drawing.Color.White
        Me.lblFID.Location = New System.Drawing.Point(6, 63)
        Me.lblFID.Name = "lblFID"
        Me.lblFID.Size = New System.Drawing.Size(70, 13)
        Me.lblFID.TabIndex = 79
        Me.lblFID.Text = "FacultyID"
        '
        'lblDT
        '
        Me.lblDT.AutoSize = True
        Me.lblDT.BackColor = System.Drawing.Color.Maroon
        Me.lblDT.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDT.ForeColor = System.Drawing.Color.White
        Me.lblDT.Location = New System.Drawing.Point(329, 68)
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
        Me.lblDF.Location = New System.Drawing.Point(155, 66)
        Me.lblDF.Name = "lblDF"
        Me.lblDF.Size = New System.Drawing.Size(73, 13)
        Me.lblDF.TabIndex = 76
        Me.lblDF.Text = "Start Date"
        '
        'txtED
        '
        Me.txtED.BackColor = System.Drawing.Color.White
        Me.txtED.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtED.Location = New System.Drawing.Point(395, 66)
        Me.txtED.Name = "txtED"
        Me.txtED.Size = New System.Drawing.Size(85, 21)
        Me.txtED.TabIndex = 74
        '
        'txtSD
        '
        Me.txtSD.BackColor = System.Drawing.Color.White
        Me.txtSD.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSD.Location = New System.Drawing.Point(228, 63)
        Me.txtSD.Name = "txtSD"
        Me.txtSD.Size = New System.Drawing.Size(81, 21)
        Me.txtSD.TabIndex = 73
        '
        'Calendar2
        '
        Me.Calendar2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Calendar2.Location = New System.Drawing.Point(480, 66)
        Me.Calendar2.Name = "Calendar2"
        Me.Calendar2.Size = New System.Drawing.Size(20, 21)
        Me.Calendar2.TabIndex = 75
        '
        'Calendar1
        '
        Me.Calendar1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Calendar1.Location = New System.Drawing.Point(308, 63)
        Me.Calendar1.Name = "Calendar1"
        Me.Calendar1.Size = New System.Drawing.Size(20, 21)
        Me.Calendar1.TabIndex = 72
        '
        'cmbBC
        '
        Me.cmbBC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBC.FormattingEnabled = True
        Me.cmbBC.Location = New System.Drawing.Point(241, 29)
        Me.cmbBC.Name = "cmbBC"
        Me.cmbBC.Size = New System.Drawing.Size(259, 24)
        Me.cmbBC.TabIndex = 70
        '
        'lblBC
        '
        Me.lblBC.AutoSize = True
        Me.lblBC.BackColor = System.Drawing.Color.Maroon
        Me.lblBC.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBC.ForeColor = System.Drawing.Color.White
        Me.lblBC.Location = New System.Drawing.Point(156, 35)
        Me.lblBC.Name = "lblBC"
        Me.lblBC.Size = New System.Drawing.Size(79, 13)
        Me.lblBC.TabIndex = 71
        Me.lblBC.Text = "Batch Code"
        '
        'cmbSubmit
        '
        Me.cmbSubmit.BackColor = System.Drawing.Color.White
        Me.cmbSubmit.ForeColor = System.Drawing.Color.Navy
        Me.cmbSubmit.Location = New System.Drawing.Point(228, 90)
        Me.cmbSubmit.Name = "cmbSubmit"
        Me.cmbSubmit.Size = New System.Drawing.Size(74, 26)
        Me.cmbSubmit.TabIndex = 69
        Me.cmbSubmit.Text = "&Submit"
        Me.cmbSubmit.UseVisualStyleBackColor = False
        '
        'cmbCC
        '
        Me.cmbCC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCC.FormattingEnabled = True
        Me.cmbCC.Location = New System.Drawing.Point(98, 30)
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
        Me.lblCC.Location = New System.Drawing.Point(6, 33)
        Me.lblCC.Name = "lblCC"
        Me.lblCC.Size = New System.Drawing.Size(86, 13)
        Me.lblCC.TabIndex = 15
        Me.lblCC.Text = "Centre Code"
        '
        'StudentPTM
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Maroon
        Me.ClientSize = New System.Drawing.Size(1028, 289)
        Me.Controls.Add(Me.GB1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "StudentPTM"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "StudentPTM"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.GB1.ResumeLayout(False)
        Me.GB1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GB1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbSubmit As System.Windows.Forms.Button
    Friend WithEvents cmbCC As System.Windows.Forms.ComboBox
    Friend WithEvents lblCC As System.Windows.Forms.Label
    Friend WithEvents cmbBC As System.Windows.Forms.ComboBox
    Friend WithEvents lblBC As System.Windows.Forms.Label
    Friend WithEvents cmbFID As System.Windows.Forms.ComboBox
    Friend WithEvents lblFID As System.Windows.Forms.Label
    Friend WithEvents lblDT As System.Windows.Forms.Label
    Friend WithEvents lblDF As System.Windows.Forms.Label
    Friend WithEvents txtED As System.Windows.Forms.TextBox
    Friend WithEvents txtSD As System.Windows.Forms.TextBox
    Friend WithEvents Calendar2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Calendar1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
End Class
