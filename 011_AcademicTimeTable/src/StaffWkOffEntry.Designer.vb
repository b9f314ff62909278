<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class StaffWkOffEntry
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
        Me.cmdUpdate = New System.Windows.Forms.Button
        Me.DataGrid1 = New System.Windows.Forms.DataGridView
        Me.GB1 = New System.Windows.Forms.GroupBox
        Me.cmbDat = New System.Windows.Forms.ComboBox
        Me.cmbSubmit = New System.Windows.Forms.Button
        Me.lblDat = New System.Windows.Forms.Label
        Me.cmbYr = New System.Windows.Forms.ComboBox
        Me.lblYr = New System.Windows.Forms.Label
        Me.cmbMon = New System.Windows.Forms.ComboBox
        Me.lblMon = New System.Windows.Forms.Label
        Me.cmbCC = New System.Windows.Forms.ComboBox
        Me.lblCC = New System.Windows.Forms.Label
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GB1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdUpdate
        '
        Me.cmdUpdate.BackColor = System.Drawing.Color.White
        Me.cmdUpdate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUpdate.ForeColor = System.Drawing.Color.Navy
        Me.cmdUpdate.Location = New System.Drawing.Point(475, 475)
        Me.cmdUpdate.Name = "cmdUpdate"
        Me.cmdUpdate.Size = New System.Drawing.Size(74, 26)
        Me.cmdUpdate.TabIndex = 13
        Me.cmdUpdate.Text = "&Update"
        Me.cmdUpdate.UseVisualStyleBackColor = False
        '
        'DataGrid1
        '
        Me.DataGrid1.AllowUserToAddRows = False
        Me.DataGrid1.AllowUserToDeleteRows = False
        Me.DataGrid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGrid1.Location = New System.Drawing.Point(182, 114)
        Me.DataGrid1.Name = "DataGrid1"
        Me.DataGrid1.Size = New System.Drawing.Size(640, 355)
        Me.DataGrid1.TabIndex = 12
        '
        'GB1
        '
        Me.GB1.Controls.Add(Me.cmbDat)
        Me.GB1.Controls.Add(Me.cmbSubmit)
        Me.GB1.Controls.Add(Me.lblDat)
        Me.GB1.Controls.Add(Me.cmbYr)
        Me.GB1.Controls.Add(Me.lblYr)
        Me.GB1.Controls.Add(Me.cmbMon)
        Me.GB1.Controls.Add(Me.lblMon)
        Me.GB1.Controls.Add(Me.cmbCC)
        Me.GB1.Controls.Add(Me.lblCC)
        Me.GB1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GB1.ForeColor = System.Drawing.Color.Yellow
        Me.GB1.Location = New System.Drawing.Point(182, 16)
        Me.GB1.Name = "GB1"
        Me.GB1.Size = New System.Drawing.Size(640, 92)
        Me.GB1.TabIndex = 11
        Me.GB1.TabStop = False
        Me.GB1.Text = "Staff Weekly Off Entry"
        '
        'cmbDat
        '
        Me.cmbDat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbDat.FormattingEnabled = True
        Me.cmbDat.Location = New System.Drawing.Point(545, 30)
        Me.cmbDat.Name = "cmbDat"
        Me.cmbDat.Size = New System.Drawing.Size(89, 23)
        Me.cmbDat.TabIndex = 62
        '
        'cmbSubmit
        '
        Me.cmbSubmit.BackColor = System.Drawing.Color.White
        Me.cmbSubmit.ForeColor = System.Drawing.Color.Navy
        Me.cmbSubmit.Location = New System.Drawing.Point(293, 59)
        Me.cmbSubmit.Name = "cmbSubmit"
        Me.cmbSubmit.Size = New System.Drawing.Size(74, 26)
        Me.cmbSubmit.TabIndex = 8
        Me.cmbSubmit.Text = "&Submit"
        Me.cmbSubmit.UseVisualStyleBackColor = False
        '
        'lblDat
        '
        Me.lblDat.AutoSize = True
        Me.lblDat.BackColor = System.Drawing.Color.Maroon
        Me.lblDat.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDat.ForeColor = System.Drawing.Color.White
        Me.lblDat.Location = New System.Drawing.Point(432, 35)
        Me.lblDat.Name = "lblDat"
        Me.lblDat.Size = New System.Drawing.Size(107, 13)
        Me.lblDat.TabIndex = 61
        Me.lblDat.Text = "Week Starts On"
        '
        'cmbYr
        '
        Me.cmbYr.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbYr.FormattingEnabled = True
        Me.cmbYr.Location = New System.Drawing.Point(193, 30)
        Me.cmbYr.Name = "cmbYr"
        Me.cmbYr.Size = New System.Drawing.Size(59, 23)
        Me.cmbYr.TabIndex = 1
        '
        'lblYr
        '
        Me.lblYr.AutoSize = True
        Me.lblYr.BackColor = System.Drawing.Color.Maroon
        Me.lblYr.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblYr.ForeColor = System.Drawing.Color.White
        Me.lblYr.Location = New System.Drawing.Point(150, 35)
        Me.lblYr.Name = "lblYr"
        Me.lblYr.Size = New System.Drawing.Size(37, 13)
        Me.lblYr.TabIndex = 19
        Me.lblYr.Text = "Year"
        '
        'cmbMon
        '
        Me.cmbMon.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbMon.FormattingEnabled = True
        Me.cmbMon.Location = New System.Drawing.Point(310, 30)
        Me.cmbMon.Name = "cmbMon"
        Me.cmbMon.Size = New System.Drawing.Size(116, 23)
        Me.cmbMon.TabIndex = 2
        '
        'lblMon
        '
        Me.lblMon.AutoSize = True
        Me.lblMon.BackColor = System.Drawing.Color.Maroon
        Me.lblMon.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMon.ForeColor = System.Drawing.Color.White
        Me.lblMon.Location = New System.Drawing.Point(258, 35)
        Me.lblMon.Name = "lblMon"
        Me.lblMon.Size = New System.Drawing.Size(46, 13)
        Me.lblMon.TabIndex = 17
        Me.lblMon.Text = "Month"
        '
        'cmbCC
        '
        Me.cmbCC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCC.FormattingEnabled = True
        Me.cmbCC.Location = New System.Drawing.Point(98, 30)
        Me.cmbCC.Name = "cmbCC"
        Me.cmbCC.Size = New System.Drawing.Size(46, 23)
        Me.cmbCC.TabIndex = 0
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
        'StaffWkOffEntry
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Maroon
        Me.ClientSize = New System.Drawing.Size(1028, 746)
        Me.Controls.Add(Me.cmdUpdate)
        Me.Controls.Add(Me.DataGrid1)
        Me.Controls.Add(Me.GB1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "StaffWkOffEntry"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "StaffWkOffEntry"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GB1.ResumeLayout(False)
        Me.GB1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdUpdate As System.Windows.Forms.Button
    Friend WithEvents DataGrid1 As System.Windows.Forms.DataGridView
    Friend WithEvents GB1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbSubmit As System.Windows.Forms.Button
    Friend WithEvents lblDat As System.Windows.Forms.Label
    Friend WithEvents cmbYr As System.Windows.Forms.ComboBox
    Friend WithEvents lblYr As System.Windows.Forms.Label
    Friend WithEvents cmbMon As System.Windows.Forms.ComboBox
    Friend WithEvents lblMon As System.Windows.Forms.Label
    Friend WithEvents cmbCC As System.Windows.Forms.ComboBox
    Friend WithEvents lblCC As System.Windows.Forms.Label
    Friend WithEvents cmbDat As System.Windows.Forms.ComboBox
End Class
